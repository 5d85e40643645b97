Partial Public Class TSPED_Relatorio
    Inherits Global.System.Data.DataSet

    Partial Public Class TSPED_RessarcimentoFase2Row
        Inherits Global.System.Data.DataRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAtividadeNull()
            Me(Me.tableTSPED_RessarcimentoFase2.AtividadeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsC170_UNIDNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_UNIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetC170_UNIDNull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_UNIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsR150_PART_UFNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.R150_PART_UFColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetR150_PART_UFNull()
            Me(Me.tableTSPED_RessarcimentoFase2.R150_PART_UFColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsC170_VL_DESCNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_VL_DESCColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetC170_VL_DESCNull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_DESCColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsC170_VL_FRTNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_VL_FRTColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetC170_VL_FRTNull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_FRTColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsC170_VL_SEGNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_VL_SEGColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetC170_VL_SEGNull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_SEGColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsC170_VL_OUT_DANull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_VL_OUT_DAColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetC170_VL_OUT_DANull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_OUT_DAColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsC170_VL_IPINull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_VL_IPIColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetC170_VL_IPINull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_IPIColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsIVA_XMLNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.IVA_XMLColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetIVA_XMLNull()
            Me(Me.tableTSPED_RessarcimentoFase2.IVA_XMLColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsC170_CST_ICMS_XMLNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_CST_ICMS_XMLColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetC170_CST_ICMS_XMLNull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_CST_ICMS_XMLColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsC170_VL_BC_ICMS_XMLNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_VL_BC_ICMS_XMLColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetC170_VL_BC_ICMS_XMLNull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_BC_ICMS_XMLColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsC170_VL_BC_ICMS_ST_XMLNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_VL_BC_ICMS_ST_XMLColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetC170_VL_BC_ICMS_ST_XMLNull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_BC_ICMS_ST_XMLColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsC170_ALIQ_ICMS_XMLNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_ALIQ_ICMS_XMLColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetC170_ALIQ_ICMS_XMLNull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_ALIQ_ICMS_XMLColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsICMSReducOpeIntNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.ICMSReducOpeIntColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetICMSReducOpeIntNull()
            Me(Me.tableTSPED_RessarcimentoFase2.ICMSReducOpeIntColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsIVAOpeIntNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.IVAOpeIntColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetIVAOpeIntNull()
            Me(Me.tableTSPED_RessarcimentoFase2.IVAOpeIntColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsVL_ICMS_ST_UNITNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.VL_ICMS_ST_UNITColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetVL_ICMS_ST_UNITNull()
            Me(Me.tableTSPED_RessarcimentoFase2.VL_ICMS_ST_UNITColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsVL_BC_ICMS_ST_UNITNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.VL_BC_ICMS_ST_UNITColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetVL_BC_ICMS_ST_UNITNull()
            Me(Me.tableTSPED_RessarcimentoFase2.VL_BC_ICMS_ST_UNITColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class ConsultaLogAlteracaoRow
        Inherits Global.System.Data.DataRow

        Private tableConsultaLogAlteracao As ConsultaLogAlteracaoDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableConsultaLogAlteracao = CType(Me.Table, ConsultaLogAlteracaoDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CaixaEntrada() As String
            Get
                Try
                    Return CType(Me(Me.tableConsultaLogAlteracao.CaixaEntradaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CaixaEntrada' in table 'ConsultaLogAlteracao' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableConsultaLogAlteracao.CaixaEntradaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property NomeCaixaEntrada() As String
            Get
                Try
                    Return CType(Me(Me.tableConsultaLogAlteracao.NomeCaixaEntradaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NomeCaixaEntrada' in table 'ConsultaLogAlteracao' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableConsultaLogAlteracao.NomeCaixaEntradaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Ano() As String
            Get
                Try
                    Return CType(Me(Me.tableConsultaLogAlteracao.AnoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ano' in table 'ConsultaLogAlteracao' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableConsultaLogAlteracao.AnoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Mes() As String
            Get
                Try
                    Return CType(Me(Me.tableConsultaLogAlteracao.MesColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Mes' in table 'ConsultaLogAlteracao' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableConsultaLogAlteracao.MesColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property IND_OPER() As String
            Get
                Try
                    Return CType(Me(Me.tableConsultaLogAlteracao.IND_OPERColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IND_OPER' in table 'ConsultaLogAlteracao' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableConsultaLogAlteracao.IND_OPERColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property COD_PART() As String
            Get
                Try
                    Return CType(Me(Me.tableConsultaLogAlteracao.COD_PARTColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_PART' in table 'ConsultaLogAlteracao' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableConsultaLogAlteracao.COD_PARTColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property RazaoSocial() As String
            Get
                Try
                    Return CType(Me(Me.tableConsultaLogAlteracao.RazaoSocialColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RazaoSocial' in table 'ConsultaLogAlteracao' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableConsultaLogAlteracao.RazaoSocialColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property COD_SIT() As String
            Get
                Try
                    Return CType(Me(Me.tableConsultaLogAlteracao.COD_SITColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_SIT' in table 'ConsultaLogAlteracao' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableConsultaLogAlteracao.COD_SITColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property COD_MOD() As String
            Get
                Try
                    Return CType(Me(Me.tableConsultaLogAlteracao.COD_MODColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_MOD' in table 'ConsultaLogAlteracao' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableConsultaLogAlteracao.COD_MODColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SER() As String
            Get
                Try
                    Return CType(Me(Me.tableConsultaLogAlteracao.SERColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SER' in table 'ConsultaLogAlteracao' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableConsultaLogAlteracao.SERColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property NUM_DOC() As String
            Get
                Try
                    Return CType(Me(Me.tableConsultaLogAlteracao.NUM_DOCColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_DOC' in table 'ConsultaLogAlteracao' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableConsultaLogAlteracao.NUM_DOCColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property C170_NUM_ITEM() As String
            Get
                Try
                    Return CType(Me(Me.tableConsultaLogAlteracao.C170_NUM_ITEMColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_NUM_ITEM' in table 'ConsultaLogAlteracao' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableConsultaLogAlteracao.C170_NUM_ITEMColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Descricao() As String
            Get
                Try
                    Return CType(Me(Me.tableConsultaLogAlteracao.DescricaoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descricao' in table 'ConsultaLogAlteracao' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableConsultaLogAlteracao.DescricaoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CamposSalvos() As String
            Get
                Try
                    Return CType(Me(Me.tableConsultaLogAlteracao.CamposSalvosColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CamposSalvos' in table 'ConsultaLogAlteracao' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableConsultaLogAlteracao.CamposSalvosColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Usuario() As String
            Get
                Try
                    Return CType(Me(Me.tableConsultaLogAlteracao.UsuarioColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Usuario' in table 'ConsultaLogAlteracao' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableConsultaLogAlteracao.UsuarioColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property NomeUsuario() As String
            Get
                Try
                    Return CType(Me(Me.tableConsultaLogAlteracao.NomeUsuarioColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NomeUsuario' in table 'ConsultaLogAlteracao' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableConsultaLogAlteracao.NomeUsuarioColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCaixaEntradaNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracao.CaixaEntradaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCaixaEntradaNull()
            Me(Me.tableConsultaLogAlteracao.CaixaEntradaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNomeCaixaEntradaNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracao.NomeCaixaEntradaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNomeCaixaEntradaNull()
            Me(Me.tableConsultaLogAlteracao.NomeCaixaEntradaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAnoNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracao.AnoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAnoNull()
            Me(Me.tableConsultaLogAlteracao.AnoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMesNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracao.MesColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMesNull()
            Me(Me.tableConsultaLogAlteracao.MesColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsIND_OPERNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracao.IND_OPERColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetIND_OPERNull()
            Me(Me.tableConsultaLogAlteracao.IND_OPERColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCOD_PARTNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracao.COD_PARTColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCOD_PARTNull()
            Me(Me.tableConsultaLogAlteracao.COD_PARTColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsRazaoSocialNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracao.RazaoSocialColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetRazaoSocialNull()
            Me(Me.tableConsultaLogAlteracao.RazaoSocialColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCOD_SITNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracao.COD_SITColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCOD_SITNull()
            Me(Me.tableConsultaLogAlteracao.COD_SITColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCOD_MODNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracao.COD_MODColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCOD_MODNull()
            Me(Me.tableConsultaLogAlteracao.COD_MODColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSERNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracao.SERColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSERNull()
            Me(Me.tableConsultaLogAlteracao.SERColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNUM_DOCNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracao.NUM_DOCColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNUM_DOCNull()
            Me(Me.tableConsultaLogAlteracao.NUM_DOCColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsC170_NUM_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracao.C170_NUM_ITEMColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetC170_NUM_ITEMNull()
            Me(Me.tableConsultaLogAlteracao.C170_NUM_ITEMColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDescricaoNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracao.DescricaoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDescricaoNull()
            Me(Me.tableConsultaLogAlteracao.DescricaoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCamposSalvosNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracao.CamposSalvosColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCamposSalvosNull()
            Me(Me.tableConsultaLogAlteracao.CamposSalvosColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsUsuarioNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracao.UsuarioColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetUsuarioNull()
            Me(Me.tableConsultaLogAlteracao.UsuarioColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNomeUsuarioNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracao.NomeUsuarioColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNomeUsuarioNull()
            Me(Me.tableConsultaLogAlteracao.NomeUsuarioColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class ConsultaLogAlteracaoSATRow
        Inherits Global.System.Data.DataRow

        Private tableConsultaLogAlteracaoSAT As ConsultaLogAlteracaoSATDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableConsultaLogAlteracaoSAT = CType(Me.Table, ConsultaLogAlteracaoSATDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CaixaEntrada() As String
            Get
                Try
                    Return CType(Me(Me.tableConsultaLogAlteracaoSAT.CaixaEntradaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CaixaEntrada' in table 'ConsultaLogAlteracaoSAT' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableConsultaLogAlteracaoSAT.CaixaEntradaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property NomeCaixaEntrada() As String
            Get
                Try
                    Return CType(Me(Me.tableConsultaLogAlteracaoSAT.NomeCaixaEntradaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NomeCaixaEntrada' in table 'ConsultaLogAlteracaoSAT' is DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableConsultaLogAlteracaoSAT.NomeCaixaEntradaColumn) = value
            End Set
        End Property

    End Class

End Class
