Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet

    Partial Public Class Buffer_C800Row
        Inherits Global.System.Data.DataRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QUANT_BC_PIS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableBuffer_C800.QUANT_BC_PISColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QUANT_BC_PIS' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableBuffer_C800.QUANT_BC_PISColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ALIQ_PIS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableBuffer_C800.ALIQ_PISColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ALIQ_PIS' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableBuffer_C800.ALIQ_PISColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ALIQ_PIS_QUANT() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableBuffer_C800.ALIQ_PIS_QUANTColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ALIQ_PIS_QUANT' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableBuffer_C800.ALIQ_PIS_QUANTColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property VL_PIS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableBuffer_C800.VL_PISColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_PIS' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableBuffer_C800.VL_PISColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CST_COFINS() As String
            Get
                Try
                    Return CType(Me(Me.tableBuffer_C800.CST_COFINSColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CST_COFINS' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBuffer_C800.CST_COFINSColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property VL_BC_COFINS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableBuffer_C800.VL_BC_COFINSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_BC_COFINS' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableBuffer_C800.VL_BC_COFINSColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QUANT_BC_COFINS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableBuffer_C800.QUANT_BC_COFINSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QUANT_BC_COFINS' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableBuffer_C800.QUANT_BC_COFINSColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ALIQ_COFINS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableBuffer_C800.ALIQ_COFINSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ALIQ_COFINS' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableBuffer_C800.ALIQ_COFINSColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ALIQ_COFINS_QUANT() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableBuffer_C800.ALIQ_COFINS_QUANTColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ALIQ_COFINS_QUANT' in table 'Buffer_C800' is DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableBuffer_C800.ALIQ_COFINS_QUANTColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property VL_COFINS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableBuffer_C800.VL_COFINSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_COFINS' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableBuffer_C800.VL_COFINSColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property COD_CTA() As String
            Get
                Try
                    Return CType(Me(Me.tableBuffer_C800.COD_CTAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_CTA' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBuffer_C800.COD_CTAColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property P100_COD_ATIV_ECON() As String
            Get
                Try
                    Return CType(Me(Me.tableBuffer_C800.P100_COD_ATIV_ECONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'P100_COD_ATIV_ECON' in table 'Buffer_C800' is DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBuffer_C800.P100_COD_ATIV_ECONColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property OKNaoConverteDePara() As String
            Get
                Try
                    Return CType(Me(Me.tableBuffer_C800.OKNaoConverteDeParaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OKNaoConverteDePara' in table 'Buffer_C800' is DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBuffer_C800.OKNaoConverteDeParaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property EditadoDadosCadastroFederais() As String
            Get
                Try
                    Return CType(Me(Me.tableBuffer_C800.EditadoDadosCadastroFederaisColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EditadoDadosCadastroFederais' in table 'Buffer_C800' " & _
                            "is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBuffer_C800.EditadoDadosCadastroFederaisColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DataHoraImportacao() As Date
            Get
                Try
                    Return CType(Me(Me.tableBuffer_C800.DataHoraImportacaoColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataHoraImportacao' in table 'Buffer_C800' is DBNull." & _
                            "", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableBuffer_C800.DataHoraImportacaoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Status() As String
            Get
                Try
                    Return CType(Me(Me.tableBuffer_C800.StatusColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Status' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBuffer_C800.StatusColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ColecaoErros() As String
            Get
                Try
                    Return CType(Me(Me.tableBuffer_C800.ColecaoErrosColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ColecaoErros' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBuffer_C800.ColecaoErrosColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property UsuarioIMPSped() As String
            Get
                Try
                    Return CType(Me(Me.tableBuffer_C800.UsuarioIMPSpedColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UsuarioIMPSped' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBuffer_C800.UsuarioIMPSpedColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCHV_CFENull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.CHV_CFEColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCHV_CFENull()
            Me(Me.tableBuffer_C800.CHV_CFEColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCOD_SITNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.COD_SITColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCOD_SITNull()
            Me(Me.tableBuffer_C800.COD_SITColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNR_SATNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.NR_SATColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNR_SATNull()
            Me(Me.tableBuffer_C800.NR_SATColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNUM_CFENull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.NUM_CFEColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNUM_CFENull()
            Me(Me.tableBuffer_C800.NUM_CFEColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDT_DOCNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.DT_DOCColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDT_DOCNull()
            Me(Me.tableBuffer_C800.DT_DOCColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNumeroCaixaNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.NumeroCaixaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNumeroCaixaNull()
            Me(Me.tableBuffer_C800.NumeroCaixaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCNPJ_CPFNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.CNPJ_CPFColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCNPJ_CPFNull()
            Me(Me.tableBuffer_C800.CNPJ_CPFColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsVL_CFENull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.VL_CFEColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetVL_CFENull()
            Me(Me.tableBuffer_C800.VL_CFEColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsC800_VL_PISNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.C800_VL_PISColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetC800_VL_PISNull()
            Me(Me.tableBuffer_C800.C800_VL_PISColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsC800_VL_COFINSNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.C800_VL_COFINSColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetC800_VL_COFINSNull()
            Me(Me.tableBuffer_C800.C800_VL_COFINSColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsC800_VL_DESCNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.C800_VL_DESCColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetC800_VL_DESCNull()
            Me(Me.tableBuffer_C800.C800_VL_DESCColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsC800_VL_MERCNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.C800_VL_MERCColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetC800_VL_MERCNull()
            Me(Me.tableBuffer_C800.C800_VL_MERCColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsC800_VL_OUT_DANull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.C800_VL_OUT_DAColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetC800_VL_OUT_DANull()
            Me(Me.tableBuffer_C800.C800_VL_OUT_DAColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsC800_VL_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.C800_VL_ICMSColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetC800_VL_ICMSNull()
            Me(Me.tableBuffer_C800.C800_VL_ICMSColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsC800_VL_PIS_STNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.C800_VL_PIS_STColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetC800_VL_PIS_STNull()
            Me(Me.tableBuffer_C800.C800_VL_PIS_STColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsC800_VL_COFINS_STNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.C800_VL_COFINS_STColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetC800_VL_COFINS_STNull()
            Me(Me.tableBuffer_C800.C800_VL_COFINS_STColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCST_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.CST_ICMSColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCST_ICMSNull()
            Me(Me.tableBuffer_C800.CST_ICMSColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCFOPNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.CFOPColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCFOPNull()
            Me(Me.tableBuffer_C800.CFOPColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsALIQ_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.ALIQ_ICMSColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetALIQ_ICMSNull()
            Me(Me.tableBuffer_C800.ALIQ_ICMSColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsVL_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.VL_ITEMColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetVL_ITEMNull()
            Me(Me.tableBuffer_C800.VL_ITEMColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsVL_BC_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.VL_BC_ICMSColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetVL_BC_ICMSNull()
            Me(Me.tableBuffer_C800.VL_BC_ICMSColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsVL_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.VL_ICMSColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetVL_ICMSNull()
            Me(Me.tableBuffer_C800.VL_ICMSColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCOD_OBSNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.COD_OBSColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCOD_OBSNull()
            Me(Me.tableBuffer_C800.COD_OBSColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCOD_ITEM_REF_SPEDNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.COD_ITEM_REF_SPEDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCOD_ITEM_REF_SPEDNull()
            Me(Me.tableBuffer_C800.COD_ITEM_REF_SPEDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCOD_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.COD_ITEMColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCOD_ITEMNull()
            Me(Me.tableBuffer_C800.COD_ITEMColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNCMNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.NCMColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNCMNull()
            Me(Me.tableBuffer_C800.NCMColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDescricaoNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.DescricaoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDescricaoNull()
            Me(Me.tableBuffer_C800.DescricaoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsEANNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.EANColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetEANNull()
            Me(Me.tableBuffer_C800.EANColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsUNIDNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.UNIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetUNIDNull()
            Me(Me.tableBuffer_C800.UNIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNatRecNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.NatRecColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNatRecNull()
            Me(Me.tableBuffer_C800.NatRecColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCodContribuicaoNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.CodContribuicaoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCodContribuicaoNull()
            Me(Me.tableBuffer_C800.CodContribuicaoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCST_PISNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.CST_PISColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCST_PISNull()
            Me(Me.tableBuffer_C800.CST_PISColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsVL_BC_PISNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.VL_BC_PISColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetVL_BC_PISNull()
            Me(Me.tableBuffer_C800.VL_BC_PISColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQUANT_BC_PISNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.QUANT_BC_PISColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQUANT_BC_PISNull()
            Me(Me.tableBuffer_C800.QUANT_BC_PISColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsALIQ_PISNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.ALIQ_PISColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetALIQ_PISNull()
            Me(Me.tableBuffer_C800.ALIQ_PISColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsALIQ_PIS_QUANTNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.ALIQ_PIS_QUANTColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetALIQ_PIS_QUANTNull()
            Me(Me.tableBuffer_C800.ALIQ_PIS_QUANTColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsVL_PISNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.VL_PISColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetVL_PISNull()
            Me(Me.tableBuffer_C800.VL_PISColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCST_COFINSNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.CST_COFINSColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCST_COFINSNull()
            Me(Me.tableBuffer_C800.CST_COFINSColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsVL_BC_COFINSNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.VL_BC_COFINSColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetVL_BC_COFINSNull()
            Me(Me.tableBuffer_C800.VL_BC_COFINSColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQUANT_BC_COFINSNull() As Boolean
            Return Me.IsNull(Me.tableBuffer_C800.QUANT_BC_COFINSColumn)
        End Function
    End Class

End Class
