Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CONTABILISTARow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CONTATO_NOME() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONTABILISTA.CONTATO_NOMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTATO_NOME' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CONTATO_NOMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CONTATO_CRC() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONTABILISTA.CONTATO_CRCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTATO_CRC' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CONTATO_CRCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CONTATO_CPF() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONTABILISTA.CONTATO_CPFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTATO_CPF' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CONTATO_CPFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CONTATO_ENDERECO() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONTABILISTA.CONTATO_ENDERECOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTATO_ENDERECO' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CONTATO_ENDERECOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CONTATO_NUMERO() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONTABILISTA.CONTATO_NUMEROColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTATO_NUMERO' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CONTATO_NUMEROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CONTATO_BAIRRO() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONTABILISTA.CONTATO_BAIRROColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTATO_BAIRRO' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CONTATO_BAIRROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CONTATO_CIDADE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONTABILISTA.CONTATO_CIDADEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTATO_CIDADE' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CONTATO_CIDADEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CONTATO_UF() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONTABILISTA.CONTATO_UFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTATO_UF' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CONTATO_UFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CONTATO_CEP() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONTABILISTA.CONTATO_CEPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTATO_CEP' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CONTATO_CEPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CONTATO_COMPLEMENTO() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONTABILISTA.CONTATO_COMPLEMENTOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTATO_COMPLEMENTO' in table 'CONTABILISTA' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CONTATO_COMPLEMENTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CONTATO_EMAIL() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONTABILISTA.CONTATO_EMAILColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTATO_EMAIL' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CONTATO_EMAILColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COMPLEMENTO() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONTABILISTA.COMPLEMENTOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMPLEMENTO' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.COMPLEMENTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property INSCESTADUAL() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONTABILISTA.INSCESTADUALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'INSCESTADUAL' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.INSCESTADUALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRAZAOSOCIALNull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.RAZAOSOCIALColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRAZAOSOCIALNull()
            Me(Me.tableCONTABILISTA.RAZAOSOCIALColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsENDERECONull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.ENDERECOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetENDERECONull()
            Me(Me.tableCONTABILISTA.ENDERECOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUMERONull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.NUMEROColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUMERONull()
            Me(Me.tableCONTABILISTA.NUMEROColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBAIRRONull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.BAIRROColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBAIRRONull()
            Me(Me.tableCONTABILISTA.BAIRROColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCIDADENull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CIDADEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCIDADENull()
            Me(Me.tableCONTABILISTA.CIDADEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUFNull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.UFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUFNull()
            Me(Me.tableCONTABILISTA.UFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCEPNull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CEPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCEPNull()
            Me(Me.tableCONTABILISTA.CEPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCNPJNull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CNPJColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCNPJNull()
            Me(Me.tableCONTABILISTA.CNPJColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCONTATO_NOMENull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CONTATO_NOMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCONTATO_NOMENull()
            Me(Me.tableCONTABILISTA.CONTATO_NOMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCONTATO_CRCNull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CONTATO_CRCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCONTATO_CRCNull()
            Me(Me.tableCONTABILISTA.CONTATO_CRCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCONTATO_CPFNull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CONTATO_CPFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCONTATO_CPFNull()
            Me(Me.tableCONTABILISTA.CONTATO_CPFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCONTATO_ENDERECONull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CONTATO_ENDERECOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCONTATO_ENDERECONull()
            Me(Me.tableCONTABILISTA.CONTATO_ENDERECOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCONTATO_NUMERONull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CONTATO_NUMEROColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCONTATO_NUMERONull()
            Me(Me.tableCONTABILISTA.CONTATO_NUMEROColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCONTATO_BAIRRONull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CONTATO_BAIRROColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCONTATO_BAIRRONull()
            Me(Me.tableCONTABILISTA.CONTATO_BAIRROColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCONTATO_CIDADENull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CONTATO_CIDADEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCONTATO_CIDADENull()
            Me(Me.tableCONTABILISTA.CONTATO_CIDADEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCONTATO_UFNull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CONTATO_UFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCONTATO_UFNull()
            Me(Me.tableCONTABILISTA.CONTATO_UFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCONTATO_CEPNull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CONTATO_CEPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCONTATO_CEPNull()
            Me(Me.tableCONTABILISTA.CONTATO_CEPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCONTATO_COMPLEMENTONull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CONTATO_COMPLEMENTOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCONTATO_COMPLEMENTONull()
            Me(Me.tableCONTABILISTA.CONTATO_COMPLEMENTOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCONTATO_EMAILNull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CONTATO_EMAILColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCONTATO_EMAILNull()
            Me(Me.tableCONTABILISTA.CONTATO_EMAILColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOMPLEMENTONull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.COMPLEMENTOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOMPLEMENTONull()
            Me(Me.tableCONTABILISTA.COMPLEMENTOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsINSCESTADUALNull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.INSCESTADUALColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetINSCESTADUALNull()
            Me(Me.tableCONTABILISTA.INSCESTADUALColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class AjusteEstornoImpostoRow
        Inherits Global.System.Data.DataRow
        
        Private tableAjusteEstornoImposto As AjusteEstornoImpostoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAjusteEstornoImposto = CType(Me.Table,AjusteEstornoImpostoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Produto() As String
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto.ProdutoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Produto' in table 'AjusteEstornoImposto' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto.ProdutoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descricao() As String
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto.DescricaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descricao' in table 'AjusteEstornoImposto' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto.DescricaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataMovimento() As String
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto.DataMovimentoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataMovimento' in table 'AjusteEstornoImposto' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto.DataMovimentoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorItem() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto.ValorItemColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorItem' in table 'AjusteEstornoImposto' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto.ValorItemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorPis() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto.ValorPisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorPis' in table 'AjusteEstornoImposto' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto.ValorPisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AliquotaPis() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto.AliquotaPisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AliquotaPis' in table 'AjusteEstornoImposto' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto.AliquotaPisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorCofins() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto.ValorCofinsColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorCofins' in table 'AjusteEstornoImposto' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto.ValorCofinsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AliquotaCofins() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto.AliquotaCofinsColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AliquotaCofins' in table 'AjusteEstornoImposto' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto.AliquotaCofinsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto.ValorICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorICMS' in table 'AjusteEstornoImposto' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto.ValorICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AliquotaICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto.AliquotaICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AliquotaICMS' in table 'AjusteEstornoImposto' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto.AliquotaICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CSTPisCofins() As String
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto.CSTPisCofinsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CSTPisCofins' in table 'AjusteEstornoImposto' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto.CSTPisCofinsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CSTICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto.CSTICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CSTICMS' in table 'AjusteEstornoImposto' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto.CSTICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorBaseICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto.ValorBaseICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorBaseICMS' in table 'AjusteEstornoImposto' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto.ValorBaseICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorBase() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto.ValorBaseColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorBase' in table 'AjusteEstornoImposto' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto.ValorBaseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorBaseCofins() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto.ValorBaseCofinsColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorBaseCofins' in table 'AjusteEstornoImposto' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto.ValorBaseCofinsColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
