Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CPRB_ResumoRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL08() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCPRB_Resumo.COL08Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL08' in table 'CPRB_Resumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCPRB_Resumo.COL08Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL09() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCPRB_Resumo.COL09Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL09' in table 'CPRB_Resumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCPRB_Resumo.COL09Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL10() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCPRB_Resumo.COL10Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL10' in table 'CPRB_Resumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCPRB_Resumo.COL10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL11() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCPRB_Resumo.COL11Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL11' in table 'CPRB_Resumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCPRB_Resumo.COL11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCPRB_Resumo.COL12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL12' in table 'CPRB_Resumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCPRB_Resumo.COL12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL13() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCPRB_Resumo.COL13Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL13' in table 'CPRB_Resumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCPRB_Resumo.COL13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL14() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCPRB_Resumo.COL14Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL14' in table 'CPRB_Resumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCPRB_Resumo.COL14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL15() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCPRB_Resumo.COL15Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL15' in table 'CPRB_Resumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCPRB_Resumo.COL15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL16() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCPRB_Resumo.COL16Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL16' in table 'CPRB_Resumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCPRB_Resumo.COL16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL01Null() As Boolean
            Return Me.IsNull(Me.tableCPRB_Resumo.COL01Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL01Null()
            Me(Me.tableCPRB_Resumo.COL01Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL02Null() As Boolean
            Return Me.IsNull(Me.tableCPRB_Resumo.COL02Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL02Null()
            Me(Me.tableCPRB_Resumo.COL02Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL03Null() As Boolean
            Return Me.IsNull(Me.tableCPRB_Resumo.COL03Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL03Null()
            Me(Me.tableCPRB_Resumo.COL03Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL04Null() As Boolean
            Return Me.IsNull(Me.tableCPRB_Resumo.COL04Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL04Null()
            Me(Me.tableCPRB_Resumo.COL04Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL05Null() As Boolean
            Return Me.IsNull(Me.tableCPRB_Resumo.COL05Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL05Null()
            Me(Me.tableCPRB_Resumo.COL05Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL06Null() As Boolean
            Return Me.IsNull(Me.tableCPRB_Resumo.COL06Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL06Null()
            Me(Me.tableCPRB_Resumo.COL06Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL07Null() As Boolean
            Return Me.IsNull(Me.tableCPRB_Resumo.COL07Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL07Null()
            Me(Me.tableCPRB_Resumo.COL07Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL08Null() As Boolean
            Return Me.IsNull(Me.tableCPRB_Resumo.COL08Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL08Null()
            Me(Me.tableCPRB_Resumo.COL08Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL09Null() As Boolean
            Return Me.IsNull(Me.tableCPRB_Resumo.COL09Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL09Null()
            Me(Me.tableCPRB_Resumo.COL09Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL10Null() As Boolean
            Return Me.IsNull(Me.tableCPRB_Resumo.COL10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL10Null()
            Me(Me.tableCPRB_Resumo.COL10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL11Null() As Boolean
            Return Me.IsNull(Me.tableCPRB_Resumo.COL11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL11Null()
            Me(Me.tableCPRB_Resumo.COL11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL12Null() As Boolean
            Return Me.IsNull(Me.tableCPRB_Resumo.COL12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL12Null()
            Me(Me.tableCPRB_Resumo.COL12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL13Null() As Boolean
            Return Me.IsNull(Me.tableCPRB_Resumo.COL13Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL13Null()
            Me(Me.tableCPRB_Resumo.COL13Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL14Null() As Boolean
            Return Me.IsNull(Me.tableCPRB_Resumo.COL14Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL14Null()
            Me(Me.tableCPRB_Resumo.COL14Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL15Null() As Boolean
            Return Me.IsNull(Me.tableCPRB_Resumo.COL15Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL15Null()
            Me(Me.tableCPRB_Resumo.COL15Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL16Null() As Boolean
            Return Me.IsNull(Me.tableCPRB_Resumo.COL16Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL16Null()
            Me(Me.tableCPRB_Resumo.COL16Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class RelNFEntradasRecebidasDORMENIARow
        Inherits Global.System.Data.DataRow
        
        Private tableRelNFEntradasRecebidasDORMENIA As RelNFEntradasRecebidasDORMENIADataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
         Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRelNFEntradasRecebidasDORMENIA = CType(Me.Table,RelNFEntradasRecebidasDORMENIADataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUM_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelNFEntradasRecebidasDORMENIA.NUM_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_DOC' in table 'RelNFEntradasRecebidasDORMENIA' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableRelNFEntradasRecebidasDORMENIA.NUM_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataEmissao() As Date
            Get
                Try 
                    Return CType(Me(Me.tableRelNFEntradasRecebidasDORMENIA.DataEmissaoColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataEmissao' in table 'RelNFEntradasRecebidasDORMENIA' is DBNull" & _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableRelNFEntradasRecebidasDORMENIA.DataEmissaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_PART() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelNFEntradasRecebidasDORMENIA.COD_PARTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_PART' in table 'RelNFEntradasRecebidasDORMENIA' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableRelNFEntradasRecebidasDORMENIA.COD_PARTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R150_PART_NOME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelNFEntradasRecebidasDORMENIA.R150_PART_NOMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R150_PART_NOME' in table 'RelNFEntradasRecebidasDORMENIA' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelNFEntradasRecebidasDORMENIA.R150_PART_NOMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_DOC() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableRelNFEntradasRecebidasDORMENIA.VL_DOCColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_DOC' in table 'RelNFEntradasRecebidasDORMENIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelNFEntradasRecebidasDORMENIA.VL_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumeroNFE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelNFEntradasRecebidasDORMENIA.NumeroNFEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumeroNFE' in table 'RelNFEntradasRecebidasDORMENIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelNFEntradasRecebidasDORMENIA.NumeroNFEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChaveAcessoNFE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelNFEntradasRecebidasDORMENIA.ChaveAcessoNFEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChaveAcessoNFE' in table 'RelNFEntradasRecebidasDORMENIA' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelNFEntradasRecebidasDORMENIA.ChaveAcessoNFEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R150_PART_UF() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelNFEntradasRecebidasDORMENIA.R150_PART_UFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R150_PART_UF' in table 'RelNFEntradasRecebidasDORMENIA' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelNFEntradasRecebidasDORMENIA.R150_PART_UFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CNPJCPFEmitente() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelNFEntradasRecebidasDORMENIA.CNPJCPFEmitenteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CNPJCPFEmitente' in table 'RelNFEntradasRecebidasDORMENIA' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelNFEntradasRecebidasDORMENIA.CNPJCPFEmitenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RazaoSocialEmitente() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelNFEntradasRecebidasDORMENIA.RazaoSocialEmitenteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RazaoSocialEmitente' in table 'RelNFEntradasRecebidasDORMENIA' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelNFEntradasRecebidasDORMENIA.RazaoSocialEmitenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UFEmitente() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelNFEntradasRecebidasDORMENIA.UFEmitenteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UFEmitente' in table 'RelNFEntradasRecebidasDORMENIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelNFEntradasRecebidasDORMENIA.UFEmitenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Status() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelNFEntradasRecebidasDORMENIA.StatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Status' in table 'RelNFEntradasRecebidasDORMENIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelNFEntradasRecebidasDORMENIA.StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Operacao() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelNFEntradasRecebidasDORMENIA.OperacaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Operacao' in table 'RelNFEntradasRecebidasDORMENIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelNFEntradasRecebidasDORMENIA.OperacaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUM_DOCNull() As Boolean
            Return Me.IsNull(Me.tableRelNFEntradasRecebidasDORMENIA.NUM_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUM_DOCNull()
            Me(Me.tableRelNFEntradasRecebidasDORMENIA.NUM_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataEmissaoNull() As Boolean
            Return Me.IsNull(Me.tableRelNFEntradasRecebidasDORMENIA.DataEmissaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataEmissaoNull()
            Me(Me.tableRelNFEntradasRecebidasDORMENIA.DataEmissaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_PARTNull() As Boolean
            Return Me.IsNull(Me.tableRelNFEntradasRecebidasDORMENIA.COD_PARTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_PARTNull()
            Me(Me.tableRelNFEntradasRecebidasDORMENIA.COD_PARTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR150_PART_NOMENull() As Boolean
            Return Me.IsNull(Me.tableRelNFEntradasRecebidasDORMENIA.R150_PART_NOMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR150_PART_NOMENull()
            Me(Me.tableRelNFEntradasRecebidasDORMENIA.R150_PART_NOMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_DOCNull() As Boolean
            Return Me.IsNull(Me.tableRelNFEntradasRecebidasDORMENIA.VL_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_DOCNull()
            Me(Me.tableRelNFEntradasRecebidasDORMENIA.VL_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumeroNFENull() As Boolean
            Return Me.IsNull(Me.tableRelNFEntradasRecebidasDORMENIA.NumeroNFEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumeroNFENull()
            Me(Me.tableRelNFEntradasRecebidasDORMENIA.NumeroNFEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChaveAcessoNFENull() As Boolean
            Return Me.IsNull(Me.tableRelNFEntradasRecebidasDORMENIA.ChaveAcessoNFEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChaveAcessoNFENull()
            Me(Me.tableRelNFEntradasRecebidasDORMENIA.ChaveAcessoNFEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR150_PART_UFNull() As Boolean
            Return Me.IsNull(Me.tableRelNFEntradasRecebidasDORMENIA.R150_PART_UFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR150_PART_UFNull()
            Me(Me.tableRelNFEntradasRecebidasDORMENIA.R150_PART_UFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCNPJCPFEmitenteNull() As Boolean
            Return Me.IsNull(Me.tableRelNFEntradasRecebidasDORMENIA.CNPJCPFEmitenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCNPJCPFEmitenteNull()
            Me(Me.tableRelNFEntradasRecebidasDORMENIA.CNPJCPFEmitenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRazaoSocialEmitenteNull() As Boolean
            Return Me.IsNull(Me.tableRelNFEntradasRecebidasDORMENIA.RazaoSocialEmitenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRazaoSocialEmitenteNull()
            Me(Me.tableRelNFEntradasRecebidasDORMENIA.RazaoSocialEmitenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUFEmitenteNull() As Boolean
            Return Me.IsNull(Me.tableRelNFEntradasRecebidasDORMENIA.UFEmitenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUFEmitenteNull()
            Me(Me.tableRelNFEntradasRecebidasDORMENIA.UFEmitenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me.tableRelNFEntradasRecebidasDORMENIA.StatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusNull()
            Me(Me.tableRelNFEntradasRecebidasDORMENIA.StatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOperacaoNull() As Boolean
            Return Me.IsNull(Me.tableRelNFEntradasRecebidasDORMENIA.OperacaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOperacaoNull()
            Me(Me.tableRelNFEntradasRecebidasDORMENIA.OperacaoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class FEEFRow
        Inherits Global.System.Data.DataRow
        
        Private tableFEEF As FEEFDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
         Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFEEF = CType(Me.Table,FEEFDataTable)
        End Sub
        
    End Class
    
End Class
