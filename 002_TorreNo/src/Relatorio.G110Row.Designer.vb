Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class FEEFRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_ITEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableFEEF.COD_ITEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_ITEM' in table 'FEEF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFEEF.COD_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descricao() As String
            Get
                Try 
                    Return CType(Me(Me.tableFEEF.DescricaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descricao' in table 'FEEF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFEEF.DescricaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorContabil() As String
            Get
                Try 
                    Return CType(Me(Me.tableFEEF.ValorContabilColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorContabil' in table 'FEEF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFEEF.ValorContabilColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CST() As String
            Get
                Try 
                    Return CType(Me(Me.tableFEEF.CSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CST' in table 'FEEF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFEEF.CSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BaseICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFEEF.BaseICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BaseICMS' in table 'FEEF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFEEF.BaseICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AliqICMS_Reduc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFEEF.AliqICMS_ReducColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AliqICMS_Reduc' in table 'FEEF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFEEF.AliqICMS_ReducColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AliqICMS_Integral() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFEEF.AliqICMS_IntegralColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AliqICMS_Integral' in table 'FEEF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFEEF.AliqICMS_IntegralColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorICMS_Reduc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFEEF.ValorICMS_ReducColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorICMS_Reduc' in table 'FEEF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFEEF.ValorICMS_ReducColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorICMS_Integral() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFEEF.ValorICMS_IntegralColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorICMS_Integral' in table 'FEEF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFEEF.ValorICMS_IntegralColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BaseCalculo_FEEF() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFEEF.BaseCalculo_FEEFColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BaseCalculo_FEEF' in table 'FEEF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFEEF.BaseCalculo_FEEFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorICMS_FEEF() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFEEF.ValorICMS_FEEFColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorICMS_FEEF' in table 'FEEF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFEEF.ValorICMS_FEEFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lei() As String
            Get
                Try 
                    Return CType(Me(Me.tableFEEF.LeiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lei' in table 'FEEF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFEEF.LeiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableFEEF.COD_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_ITEMNull()
            Me(Me.tableFEEF.COD_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoNull() As Boolean
            Return Me.IsNull(Me.tableFEEF.DescricaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoNull()
            Me(Me.tableFEEF.DescricaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorContabilNull() As Boolean
            Return Me.IsNull(Me.tableFEEF.ValorContabilColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorContabilNull()
            Me(Me.tableFEEF.ValorContabilColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCSTNull() As Boolean
            Return Me.IsNull(Me.tableFEEF.CSTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCSTNull()
            Me(Me.tableFEEF.CSTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaseICMSNull() As Boolean
            Return Me.IsNull(Me.tableFEEF.BaseICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaseICMSNull()
            Me(Me.tableFEEF.BaseICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAliqICMS_ReducNull() As Boolean
            Return Me.IsNull(Me.tableFEEF.AliqICMS_ReducColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAliqICMS_ReducNull()
            Me(Me.tableFEEF.AliqICMS_ReducColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAliqICMS_IntegralNull() As Boolean
            Return Me.IsNull(Me.tableFEEF.AliqICMS_IntegralColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAliqICMS_IntegralNull()
            Me(Me.tableFEEF.AliqICMS_IntegralColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorICMS_ReducNull() As Boolean
            Return Me.IsNull(Me.tableFEEF.ValorICMS_ReducColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorICMS_ReducNull()
            Me(Me.tableFEEF.ValorICMS_ReducColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorICMS_IntegralNull() As Boolean
            Return Me.IsNull(Me.tableFEEF.ValorICMS_IntegralColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorICMS_IntegralNull()
            Me(Me.tableFEEF.ValorICMS_IntegralColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaseCalculo_FEEFNull() As Boolean
            Return Me.IsNull(Me.tableFEEF.BaseCalculo_FEEFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaseCalculo_FEEFNull()
            Me(Me.tableFEEF.BaseCalculo_FEEFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorICMS_FEEFNull() As Boolean
            Return Me.IsNull(Me.tableFEEF.ValorICMS_FEEFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorICMS_FEEFNull()
            Me(Me.tableFEEF.ValorICMS_FEEFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeiNull() As Boolean
            Return Me.IsNull(Me.tableFEEF.LeiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeiNull()
            Me(Me.tableFEEF.LeiColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class G110Row
        Inherits Global.System.Data.DataRow
        
        Private tableG110 As G110DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableG110 = CType(Me.Table,G110DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ANO() As String
            Get
                Try 
                    Return CType(Me(Me.tableG110.ANOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ANO' in table 'G110' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG110.ANOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MES() As String
            Get
                Try 
                    Return CType(Me(Me.tableG110.MESColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MES' in table 'G110' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG110.MESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CAIXAENTRADA() As String
            Get
                Try 
                    Return CType(Me(Me.tableG110.CAIXAENTRADAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CAIXAENTRADA' in table 'G110' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG110.CAIXAENTRADAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DESCCAIXAENTRADA() As String
            Get
                Try 
                    Return CType(Me(Me.tableG110.DESCCAIXAENTRADAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESCCAIXAENTRADA' in table 'G110' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG110.DESCCAIXAENTRADAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_INI() As Date
            Get
                Try 
                    Return CType(Me(Me.tableG110.DT_INIColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DT_INI' in table 'G110' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG110.DT_INIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_FIN() As Date
            Get
                Try 
                    Return CType(Me(Me.tableG110.DT_FINColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DT_FIN' in table 'G110' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG110.DT_FINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VALORBEM() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableG110.VALORBEMColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VALORBEM' in table 'G110' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG110.VALORBEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DATAIMOBILIZACAOBEM() As Date
            Get
                Try 
                    Return CType(Me(Me.tableG110.DATAIMOBILIZACAOBEMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DATAIMOBILIZACAOBEM' in table 'G110' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG110.DATAIMOBILIZACAOBEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_IMOB_ICMS_OP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableG110.VL_IMOB_ICMS_OPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_IMOB_ICMS_OP' in table 'G110' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG110.VL_IMOB_ICMS_OPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_IMOB_ICMS_ST() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableG110.VL_IMOB_ICMS_STColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_IMOB_ICMS_ST' in table 'G110' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG110.VL_IMOB_ICMS_STColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_IMOB_ICMS_FRT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableG110.VL_IMOB_ICMS_FRTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_IMOB_ICMS_FRT' in table 'G110' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG110.VL_IMOB_ICMS_FRTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_IMOB_ICMS_DIF() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableG110.VL_IMOB_ICMS_DIFColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_IMOB_ICMS_DIF' in table 'G110' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG110.VL_IMOB_ICMS_DIFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUM_PARC() As Long
            Get
                Try 
                    Return CType(Me(Me.tableG110.NUM_PARCColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_PARC' in table 'G110' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG110.NUM_PARCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NRPARCELASAPROPRIAR() As Long
            Get
                Try 
                    Return CType(Me(Me.tableG110.NRPARCELASAPROPRIARColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NRPARCELASAPROPRIAR' in table 'G110' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG110.NRPARCELASAPROPRIARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TIPO_MOV() As String
            Get
                Try 
                    Return CType(Me(Me.tableG110.TIPO_MOVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TIPO_MOV' in table 'G110' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG110.TIPO_MOVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_PARC_PASS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableG110.VL_PARC_PASSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_PARC_PASS' in table 'G110' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG110.VL_PARC_PASSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_IND_BEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableG110.COD_IND_BEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_IND_BEM' in table 'G110' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG110.COD_IND_BEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DESCRICAO() As String
            Get
                Try 
                    Return CType(Me(Me.tableG110.DESCRICAOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESCRICAO' in table 'G110' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG110.DESCRICAOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUM_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableG110.NUM_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_DOC' in table 'G110' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG110.NUM_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_PARC_APROP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableG110.VL_PARC_APROPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_PARC_APROP' in table 'G110' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG110.VL_PARC_APROPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsANONull() As Boolean
            Return Me.IsNull(Me.tableG110.ANOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetANONull()
            Me(Me.tableG110.ANOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMESNull() As Boolean
            Return Me.IsNull(Me.tableG110.MESColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMESNull()
            Me(Me.tableG110.MESColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCAIXAENTRADANull() As Boolean
            Return Me.IsNull(Me.tableG110.CAIXAENTRADAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCAIXAENTRADANull()
            Me(Me.tableG110.CAIXAENTRADAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDESCCAIXAENTRADANull() As Boolean
            Return Me.IsNull(Me.tableG110.DESCCAIXAENTRADAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDESCCAIXAENTRADANull()
            Me(Me.tableG110.DESCCAIXAENTRADAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_ININull() As Boolean
            Return Me.IsNull(Me.tableG110.DT_INIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_ININull()
            Me(Me.tableG110.DT_INIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_FINNull() As Boolean
            Return Me.IsNull(Me.tableG110.DT_FINColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_FINNull()
            Me(Me.tableG110.DT_FINColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVALORBEMNull() As Boolean
            Return Me.IsNull(Me.tableG110.VALORBEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVALORBEMNull()
            Me(Me.tableG110.VALORBEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDATAIMOBILIZACAOBEMNull() As Boolean
            Return Me.IsNull(Me.tableG110.DATAIMOBILIZACAOBEMColumn)
        End Function
        
    End Class
    
End Class
