Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class GAREICMSRow
        Inherits Global.System.Data.DataRow
        
        Private tableGAREICMS As GAREICMSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Municipio() As String
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.MunicipioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Municipio' in table 'GAREICMS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.MunicipioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Endereco() As String
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.EnderecoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Endereco' in table 'GAREICMS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.EnderecoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RazaoSocial() As String
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.RazaoSocialColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RazaoSocial' in table 'GAREICMS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.RazaoSocialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Bloco1() As String
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.Bloco1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Bloco1' in table 'GAREICMS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.Bloco1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Bloco2() As String
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.Bloco2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Bloco2' in table 'GAREICMS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.Bloco2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Bloco3() As String
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.Bloco3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Bloco3' in table 'GAREICMS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.Bloco3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Bloco4() As String
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.Bloco4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Bloco4' in table 'GAREICMS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.Bloco4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CodigoBarraLinhaDigitavel() As String
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.CodigoBarraLinhaDigitavelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CodigoBarraLinhaDigitavel' in table 'GAREICMS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.CodigoBarraLinhaDigitavelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CodigoBarraImprimivel() As String
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.CodigoBarraImprimivelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CodigoBarraImprimivel' in table 'GAREICMS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.CodigoBarraImprimivelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CNAE() As String
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.CNAEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CNAE' in table 'GAREICMS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.CNAEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorTotalNull() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.ValorTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorTotalNull()
            Me(Me.tableGAREICMS.ValorTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorHonorariosAdvocaticiosNull() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.ValorHonorariosAdvocaticiosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorHonorariosAdvocaticiosNull()
            Me(Me.tableGAREICMS.ValorHonorariosAdvocaticiosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorAcrescFinanceiroNull() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.ValorAcrescFinanceiroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorAcrescFinanceiroNull()
            Me(Me.tableGAREICMS.ValorAcrescFinanceiroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorMultaMoraNull() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.ValorMultaMoraColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorMultaMoraNull()
            Me(Me.tableGAREICMS.ValorMultaMoraColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorJuroMoraNull() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.ValorJuroMoraColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorJuroMoraNull()
            Me(Me.tableGAREICMS.ValorJuroMoraColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorReceitaNull() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.ValorReceitaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorReceitaNull()
            Me(Me.tableGAREICMS.ValorReceitaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataReferenciaNull() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.DataReferenciaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataReferenciaNull()
            Me(Me.tableGAREICMS.DataReferenciaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodReceitaNull() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.CodReceitaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodReceitaNull()
            Me(Me.tableGAREICMS.CodReceitaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataVencimentoNull() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.DataVencimentoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataVencimentoNull()
            Me(Me.tableGAREICMS.DataVencimentoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsObservacoesNull() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.ObservacoesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetObservacoesNull()
            Me(Me.tableGAREICMS.ObservacoesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIENull() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.IEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIENull()
            Me(Me.tableGAREICMS.IEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCNPJNull() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.CNPJColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCNPJNull()
            Me(Me.tableGAREICMS.CNPJColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTelefoneNull() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.TelefoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTelefoneNull()
            Me(Me.tableGAREICMS.TelefoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUFNull() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.UFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUFNull()
            Me(Me.tableGAREICMS.UFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMunicipioNull() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.MunicipioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMunicipioNull()
            Me(Me.tableGAREICMS.MunicipioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEnderecoNull() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.EnderecoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEnderecoNull()
            Me(Me.tableGAREICMS.EnderecoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRazaoSocialNull() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.RazaoSocialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRazaoSocialNull()
            Me(Me.tableGAREICMS.RazaoSocialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBloco1Null() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.Bloco1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBloco1Null()
            Me(Me.tableGAREICMS.Bloco1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBloco2Null() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.Bloco2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBloco2Null()
            Me(Me.tableGAREICMS.Bloco2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBloco3Null() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.Bloco3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBloco3Null()
            Me(Me.tableGAREICMS.Bloco3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBloco4Null() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.Bloco4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBloco4Null()
            Me(Me.tableGAREICMS.Bloco4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodigoBarraLinhaDigitavelNull() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.CodigoBarraLinhaDigitavelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodigoBarraLinhaDigitavelNull()
            Me(Me.tableGAREICMS.CodigoBarraLinhaDigitavelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodigoBarraImprimivelNull() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.CodigoBarraImprimivelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodigoBarraImprimivelNull()
            Me(Me.tableGAREICMS.CodigoBarraImprimivelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCNAENull() As Boolean
            Return Me.IsNull(Me.tableGAREICMS.CNAEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCNAENull()
            Me(Me.tableGAREICMS.CNAEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CPRB_ReceitasRow
        Inherits Global.System.Data.DataRow
        
        Private tableCPRB_Receitas As CPRB_ReceitasDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCPRB_Receitas = CType(Me.Table,CPRB_ReceitasDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL01() As String
            Get
                Try 
                    Return CType(Me(Me.tableCPRB_Receitas.COL01Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL01' in table 'CPRB_Receitas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCPRB_Receitas.COL01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL02() As String
            Get
                Try 
                    Return CType(Me(Me.tableCPRB_Receitas.COL02Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL02' in table 'CPRB_Receitas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCPRB_Receitas.COL02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL03() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCPRB_Receitas.COL03Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL03' in table 'CPRB_Receitas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCPRB_Receitas.COL03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL04() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCPRB_Receitas.COL04Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL04' in table 'CPRB_Receitas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCPRB_Receitas.COL04Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL05() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCPRB_Receitas.COL05Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL05' in table 'CPRB_Receitas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCPRB_Receitas.COL05Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL06() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCPRB_Receitas.COL06Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL06' in table 'CPRB_Receitas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCPRB_Receitas.COL06Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL07() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCPRB_Receitas.COL07Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL07' in table 'CPRB_Receitas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCPRB_Receitas.COL07Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL01Null() As Boolean
            Return Me.IsNull(Me.tableCPRB_Receitas.COL01Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL01Null()
            Me(Me.tableCPRB_Receitas.COL01Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL02Null() As Boolean
            Return Me.IsNull(Me.tableCPRB_Receitas.COL02Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL02Null()
            Me(Me.tableCPRB_Receitas.COL02Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL03Null() As Boolean
            Return Me.IsNull(Me.tableCPRB_Receitas.COL03Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL03Null()
            Me(Me.tableCPRB_Receitas.COL03Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL04Null() As Boolean
            Return Me.IsNull(Me.tableCPRB_Receitas.COL04Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL04Null()
            Me(Me.tableCPRB_Receitas.COL04Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL05Null() As Boolean
            Return Me.IsNull(Me.tableCPRB_Receitas.COL05Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL05Null()
            Me(Me.tableCPRB_Receitas.COL05Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL06Null() As Boolean
            Return Me.IsNull(Me.tableCPRB_Receitas.COL06Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL06Null()
            Me(Me.tableCPRB_Receitas.COL06Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL07Null() As Boolean
            Return Me.IsNull(Me.tableCPRB_Receitas.COL07Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL07Null()
            Me(Me.tableCPRB_Receitas.COL07Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class CPRB_ResumoRow
        Inherits Global.System.Data.DataRow
        
        Private tableCPRB_Resumo As CPRB_ResumoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCPRB_Resumo = CType(Me.Table,CPRB_ResumoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL01() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCPRB_Resumo.COL01Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL01' in table 'CPRB_Resumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCPRB_Resumo.COL01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL02() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCPRB_Resumo.COL02Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL02' in table 'CPRB_Resumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCPRB_Resumo.COL02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL03() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCPRB_Resumo.COL03Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL03' in table 'CPRB_Resumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCPRB_Resumo.COL03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL04() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCPRB_Resumo.COL04Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL04' in table 'CPRB_Resumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCPRB_Resumo.COL04Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL05() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCPRB_Resumo.COL05Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL05' in table 'CPRB_Resumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCPRB_Resumo.COL05Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL06() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCPRB_Resumo.COL06Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL06' in table 'CPRB_Resumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCPRB_Resumo.COL06Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL07() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCPRB_Resumo.COL07Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL07' in table 'CPRB_Resumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCPRB_Resumo.COL07Column) = value
            End Set
        End Property
        
    End Class
    
End Class
