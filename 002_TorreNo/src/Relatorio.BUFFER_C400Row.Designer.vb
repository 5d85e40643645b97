Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class R1400Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_SLD_PERIODO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableR1400.VL_SLD_PERIODOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_SLD_PERIODO' in table 'R1400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableR1400.VL_SLD_PERIODOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_SLD_ANTERIOR() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableR1400.VL_SLD_ANTERIORColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_SLD_ANTERIOR' in table 'R1400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableR1400.VL_SLD_ANTERIORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_CALCULADO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableR1400.VL_CALCULADOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_CALCULADO' in table 'R1400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableR1400.VL_CALCULADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ALIQ() As String
            Get
                Try 
                    Return CType(Me(Me.tableR1400.ALIQColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ALIQ' in table 'R1400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableR1400.ALIQColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VALOR_ITEM() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableR1400.VALOR_ITEMColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VALOR_ITEM' in table 'R1400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableR1400.VALOR_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VALOR_TOTAL_DEVOLUCAO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableR1400.VALOR_TOTAL_DEVOLUCAOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VALOR_TOTAL_DEVOLUCAO' in table 'R1400' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableR1400.VALOR_TOTAL_DEVOLUCAOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COMPETENCIA() As String
            Get
                Try 
                    Return CType(Me(Me.tableR1400.COMPETENCIAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMPETENCIA' in table 'R1400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableR1400.COMPETENCIAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VALORCALCULADO_INSS() As String
            Get
                Try 
                    Return CType(Me(Me.tableR1400.VALORCALCULADO_INSSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VALORCALCULADO_INSS' in table 'R1400' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableR1400.VALORCALCULADO_INSSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VALORCALCULADO_RAT() As String
            Get
                Try 
                    Return CType(Me(Me.tableR1400.VALORCALCULADO_RATColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VALORCALCULADO_RAT' in table 'R1400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableR1400.VALORCALCULADO_RATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VALORCALCULADO_SENAR() As String
            Get
                Try 
                    Return CType(Me(Me.tableR1400.VALORCALCULADO_SENARColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VALORCALCULADO_SENAR' in table 'R1400' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableR1400.VALORCALCULADO_SENARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUM_DOCNull() As Boolean
            Return Me.IsNull(Me.tableR1400.NUM_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUM_DOCNull()
            Me(Me.tableR1400.NUM_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_PARTNull() As Boolean
            Return Me.IsNull(Me.tableR1400.COD_PARTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_PARTNull()
            Me(Me.tableR1400.COD_PARTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMUNNull() As Boolean
            Return Me.IsNull(Me.tableR1400.MUNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMUNNull()
            Me(Me.tableR1400.MUNColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoMunicipioNull() As Boolean
            Return Me.IsNull(Me.tableR1400.DescricaoMunicipioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoMunicipioNull()
            Me(Me.tableR1400.DescricaoMunicipioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorNull() As Boolean
            Return Me.IsNull(Me.tableR1400.ValorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorNull()
            Me(Me.tableR1400.ValorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ENTRADANull() As Boolean
            Return Me.IsNull(Me.tableR1400.VL_ENTRADAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ENTRADANull()
            Me(Me.tableR1400.VL_ENTRADAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_DEVOLUCAONull() As Boolean
            Return Me.IsNull(Me.tableR1400.VL_DEVOLUCAOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_DEVOLUCAONull()
            Me(Me.tableR1400.VL_DEVOLUCAOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_SLD_PERIODONull() As Boolean
            Return Me.IsNull(Me.tableR1400.VL_SLD_PERIODOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_SLD_PERIODONull()
            Me(Me.tableR1400.VL_SLD_PERIODOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_SLD_ANTERIORNull() As Boolean
            Return Me.IsNull(Me.tableR1400.VL_SLD_ANTERIORColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_SLD_ANTERIORNull()
            Me(Me.tableR1400.VL_SLD_ANTERIORColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_CALCULADONull() As Boolean
            Return Me.IsNull(Me.tableR1400.VL_CALCULADOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_CALCULADONull()
            Me(Me.tableR1400.VL_CALCULADOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsALIQNull() As Boolean
            Return Me.IsNull(Me.tableR1400.ALIQColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetALIQNull()
            Me(Me.tableR1400.ALIQColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVALOR_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableR1400.VALOR_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVALOR_ITEMNull()
            Me(Me.tableR1400.VALOR_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVALOR_TOTAL_DEVOLUCAONull() As Boolean
            Return Me.IsNull(Me.tableR1400.VALOR_TOTAL_DEVOLUCAOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVALOR_TOTAL_DEVOLUCAONull()
            Me(Me.tableR1400.VALOR_TOTAL_DEVOLUCAOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOMPETENCIANull() As Boolean
            Return Me.IsNull(Me.tableR1400.COMPETENCIAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOMPETENCIANull()
            Me(Me.tableR1400.COMPETENCIAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVALORCALCULADO_INSSNull() As Boolean
            Return Me.IsNull(Me.tableR1400.VALORCALCULADO_INSSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVALORCALCULADO_INSSNull()
            Me(Me.tableR1400.VALORCALCULADO_INSSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVALORCALCULADO_RATNull() As Boolean
            Return Me.IsNull(Me.tableR1400.VALORCALCULADO_RATColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVALORCALCULADO_RATNull()
            Me(Me.tableR1400.VALORCALCULADO_RATColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVALORCALCULADO_SENARNull() As Boolean
            Return Me.IsNull(Me.tableR1400.VALORCALCULADO_SENARColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVALORCALCULADO_SENARNull()
            Me(Me.tableR1400.VALORCALCULADO_SENARColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class BUFFER_C400Row
        Inherits Global.System.Data.DataRow
        
        Private tableBUFFER_C400 As BUFFER_C400DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBUFFER_C400 = CType(Me.Table,BUFFER_C400DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ECF_FAB() As String
            Get
                Try 
                    Return CType(Me(Me.tableBUFFER_C400.ECF_FABColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECF_FAB' in table 'BUFFER_C400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBUFFER_C400.ECF_FABColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C405_DT_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableBUFFER_C400.C405_DT_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C405_DT_DOC' in table 'BUFFER_C400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBUFFER_C400.C405_DT_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C470_COD_ITEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableBUFFER_C400.C470_COD_ITEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C470_COD_ITEM' in table 'BUFFER_C400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBUFFER_C400.C470_COD_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DESCRICAOECF() As String
            Get
                Try 
                    Return CType(Me(Me.tableBUFFER_C400.DESCRICAOECFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESCRICAOECF' in table 'BUFFER_C400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBUFFER_C400.DESCRICAOECFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C470_CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableBUFFER_C400.C470_CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C470_CFOP' in table 'BUFFER_C400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBUFFER_C400.C470_CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C420_COD_TOT_PAR() As String
            Get
                Try 
                    Return CType(Me(Me.tableBUFFER_C400.C420_COD_TOT_PARColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C420_COD_TOT_PAR' in table 'BUFFER_C400' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableBUFFER_C400.C420_COD_TOT_PARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C470_CST_ICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tableBUFFER_C400.C470_CST_ICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C470_CST_ICMS' in table 'BUFFER_C400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBUFFER_C400.C470_CST_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C470_ALIQ_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBUFFER_C400.C470_ALIQ_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C470_ALIQ_ICMS' in table 'BUFFER_C400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBUFFER_C400.C470_ALIQ_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C470_VL_BC_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBUFFER_C400.C470_VL_BC_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C470_VL_BC_ICMS' in table 'BUFFER_C400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBUFFER_C400.C470_VL_BC_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C470_VL_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBUFFER_C400.C470_VL_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C470_VL_ICMS' in table 'BUFFER_C400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBUFFER_C400.C470_VL_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CST_ICMS_CADPROD() As String
            Get
                Try 
                    Return CType(Me(Me.tableBUFFER_C400.CST_ICMS_CADPRODColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CST_ICMS_CADPROD' in table 'BUFFER_C400' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableBUFFER_C400.CST_ICMS_CADPRODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ALIQ_ICMS_CADPROD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBUFFER_C400.ALIQ_ICMS_CADPRODColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ALIQ_ICMS_CADPROD' in table 'BUFFER_C400' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBUFFER_C400.ALIQ_ICMS_CADPRODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_BC_ICMS_CADPROD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBUFFER_C400.VL_BC_ICMS_CADPRODColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_BC_ICMS_CADPROD' in table 'BUFFER_C400' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableBUFFER_C400.VL_BC_ICMS_CADPRODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_ICMS_CADPROD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBUFFER_C400.VL_ICMS_CADPRODColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_ICMS_CADPROD' in table 'BUFFER_C400' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableBUFFER_C400.VL_ICMS_CADPRODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SALDO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBUFFER_C400.SALDOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SALDO' in table 'BUFFER_C400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBUFFER_C400.SALDOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MotivoDivergencia() As String
            Get
                Try 
                    Return CType(Me(Me.tableBUFFER_C400.MotivoDivergenciaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MotivoDivergencia' in table 'BUFFER_C400' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableBUFFER_C400.MotivoDivergenciaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DifMaior() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBUFFER_C400.DifMaiorColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DifMaior' in table 'BUFFER_C400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBUFFER_C400.DifMaiorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DifMenor() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBUFFER_C400.DifMenorColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DifMenor' in table 'BUFFER_C400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBUFFER_C400.DifMenorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsECF_FABNull() As Boolean
            Return Me.IsNull(Me.tableBUFFER_C400.ECF_FABColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetECF_FABNull()
            Me(Me.tableBUFFER_C400.ECF_FABColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC405_DT_DOCNull() As Boolean
            Return Me.IsNull(Me.tableBUFFER_C400.C405_DT_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC405_DT_DOCNull()
            Me(Me.tableBUFFER_C400.C405_DT_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC470_COD_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableBUFFER_C400.C470_COD_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC470_COD_ITEMNull()
            Me(Me.tableBUFFER_C400.C470_COD_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDESCRICAOECFNull() As Boolean
            Return Me.IsNull(Me.tableBUFFER_C400.DESCRICAOECFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDESCRICAOECFNull()
            Me(Me.tableBUFFER_C400.DESCRICAOECFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC470_CFOPNull() As Boolean
            Return Me.IsNull(Me.tableBUFFER_C400.C470_CFOPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC470_CFOPNull()
            Me(Me.tableBUFFER_C400.C470_CFOPColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
End Class
