Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class relatorioRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setvalor7Null()
            Me(Me.tablerelatorio.valor7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isvalor8Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.valor8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setvalor8Null()
            Me(Me.tablerelatorio.valor8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isvalor9Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.valor9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setvalor9Null()
            Me(Me.tablerelatorio.valor9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isvalor10Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.valor10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setvalor10Null()
            Me(Me.tablerelatorio.valor10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isvalor11Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.valor11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setvalor11Null()
            Me(Me.tablerelatorio.valor11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsComGrandTotalNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.ComGrandTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetComGrandTotalNull()
            Me(Me.tablerelatorio.ComGrandTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCRZNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.CRZColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCRZNull()
            Me(Me.tablerelatorio.CRZColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isvalor12Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.valor12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setvalor12Null()
            Me(Me.tablerelatorio.valor12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalizadorNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.TotalizadorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalizadorNull()
            Me(Me.tablerelatorio.TotalizadorColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class SubstituicaoExternaRow
        Inherits Global.System.Data.DataRow
        
        Private tableSubstituicaoExterna As SubstituicaoExternaDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSubstituicaoExterna = CType(Me.Table,SubstituicaoExternaDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Numero() As String
            Get
                Try 
                    Return CType(Me(Me.tableSubstituicaoExterna.NumeroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Numero' in table 'SubstituicaoExterna' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubstituicaoExterna.NumeroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RazaoSocial() As String
            Get
                Try 
                    Return CType(Me(Me.tableSubstituicaoExterna.RazaoSocialColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RazaoSocial' in table 'SubstituicaoExterna' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubstituicaoExterna.RazaoSocialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataEmissao() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSubstituicaoExterna.DataEmissaoColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataEmissao' in table 'SubstituicaoExterna' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubstituicaoExterna.DataEmissaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorBaseICMSCalculado() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSubstituicaoExterna.ValorBaseICMSCalculadoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorBaseICMSCalculado' in table 'SubstituicaoExterna' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubstituicaoExterna.ValorBaseICMSCalculadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorICMSCalculado() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSubstituicaoExterna.ValorICMSCalculadoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorICMSCalculado' in table 'SubstituicaoExterna' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableSubstituicaoExterna.ValorICMSCalculadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorBaseICMSSubsCalculado() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSubstituicaoExterna.ValorBaseICMSSubsCalculadoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorBaseICMSSubsCalculado' in table 'SubstituicaoExterna' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubstituicaoExterna.ValorBaseICMSSubsCalculadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorICMSSubsCalculado() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSubstituicaoExterna.ValorICMSSubsCalculadoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorICMSSubsCalculado' in table 'SubstituicaoExterna' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubstituicaoExterna.ValorICMSSubsCalculadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IVAUsadoCalculo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSubstituicaoExterna.IVAUsadoCalculoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IVAUsadoCalculo' in table 'SubstituicaoExterna' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubstituicaoExterna.IVAUsadoCalculoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C112_COD_DA() As String
            Get
                Try 
                    Return CType(Me(Me.tableSubstituicaoExterna.C112_COD_DAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C112_COD_DA' in table 'SubstituicaoExterna' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubstituicaoExterna.C112_COD_DAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C112_UF() As String
            Get
                Try 
                    Return CType(Me(Me.tableSubstituicaoExterna.C112_UFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C112_UF' in table 'SubstituicaoExterna' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubstituicaoExterna.C112_UFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C112_NUM_DA() As String
            Get
                Try 
                    Return CType(Me(Me.tableSubstituicaoExterna.C112_NUM_DAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C112_NUM_DA' in table 'SubstituicaoExterna' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubstituicaoExterna.C112_NUM_DAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C112_COD_AUT() As String
            Get
                Try 
                    Return CType(Me(Me.tableSubstituicaoExterna.C112_COD_AUTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C112_COD_AUT' in table 'SubstituicaoExterna' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubstituicaoExterna.C112_COD_AUTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C112_VL_DA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSubstituicaoExterna.C112_VL_DAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C112_VL_DA' in table 'SubstituicaoExterna' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubstituicaoExterna.C112_VL_DAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C112_DT_VCTO() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSubstituicaoExterna.C112_DT_VCTOColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C112_DT_VCTO' in table 'SubstituicaoExterna' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubstituicaoExterna.C112_DT_VCTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C112_DT_PGTO() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSubstituicaoExterna.C112_DT_PGTOColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C112_DT_PGTO' in table 'SubstituicaoExterna' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubstituicaoExterna.C112_DT_PGTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property E113() As String
            Get
                Try 
                    Return CType(Me(Me.tableSubstituicaoExterna.E113Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'E113' in table 'SubstituicaoExterna' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubstituicaoExterna.E113Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DiffValorICMSSubsCalculado() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSubstituicaoExterna.DiffValorICMSSubsCalculadoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DiffValorICMSSubsCalculado' in table 'SubstituicaoExterna' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubstituicaoExterna.DiffValorICMSSubsCalculadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C112_COD_REC() As String
            Get
                Try 
                    Return CType(Me(Me.tableSubstituicaoExterna.C112_COD_RECColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C112_COD_REC' in table 'SubstituicaoExterna' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubstituicaoExterna.C112_COD_RECColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UF_Part() As String
            Get
                Try 
                    Return CType(Me(Me.tableSubstituicaoExterna.UF_PartColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UF_Part' in table 'SubstituicaoExterna' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubstituicaoExterna.UF_PartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C112_VL_Principal() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSubstituicaoExterna.C112_VL_PrincipalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C112_VL_Principal' in table 'SubstituicaoExterna' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableSubstituicaoExterna.C112_VL_PrincipalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorPauta() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSubstituicaoExterna.ValorPautaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorPauta' in table 'SubstituicaoExterna' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubstituicaoExterna.ValorPautaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IVAUsadoCalculo_ValorPauta() As String
            Get
                Try 
                    Return CType(Me(Me.tableSubstituicaoExterna.IVAUsadoCalculo_ValorPautaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IVAUsadoCalculo_ValorPauta' in table 'SubstituicaoExterna' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubstituicaoExterna.IVAUsadoCalculo_ValorPautaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Observavao() As String
            Get
                Try 
                    Return CType(Me(Me.tableSubstituicaoExterna.ObservavaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Observavao' in table 'SubstituicaoExterna' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubstituicaoExterna.ObservavaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumeroNull() As Boolean
            Return Me.IsNull(Me.tableSubstituicaoExterna.NumeroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumeroNull()
            Me(Me.tableSubstituicaoExterna.NumeroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRazaoSocialNull() As Boolean
            Return Me.IsNull(Me.tableSubstituicaoExterna.RazaoSocialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRazaoSocialNull()
            Me(Me.tableSubstituicaoExterna.RazaoSocialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataEmissaoNull() As Boolean
            Return Me.IsNull(Me.tableSubstituicaoExterna.DataEmissaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataEmissaoNull()
            Me(Me.tableSubstituicaoExterna.DataEmissaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorBaseICMSCalculadoNull() As Boolean
            Return Me.IsNull(Me.tableSubstituicaoExterna.ValorBaseICMSCalculadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorBaseICMSCalculadoNull()
            Me(Me.tableSubstituicaoExterna.ValorBaseICMSCalculadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorICMSCalculadoNull() As Boolean
            Return Me.IsNull(Me.tableSubstituicaoExterna.ValorICMSCalculadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorICMSCalculadoNull()
            Me(Me.tableSubstituicaoExterna.ValorICMSCalculadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorBaseICMSSubsCalculadoNull() As Boolean
            Return Me.IsNull(Me.tableSubstituicaoExterna.ValorBaseICMSSubsCalculadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorBaseICMSSubsCalculadoNull()
            Me(Me.tableSubstituicaoExterna.ValorBaseICMSSubsCalculadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorICMSSubsCalculadoNull() As Boolean
            Return Me.IsNull(Me.tableSubstituicaoExterna.ValorICMSSubsCalculadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorICMSSubsCalculadoNull()
            Me(Me.tableSubstituicaoExterna.ValorICMSSubsCalculadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIVAUsadoCalculoNull() As Boolean
            Return Me.IsNull(Me.tableSubstituicaoExterna.IVAUsadoCalculoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIVAUsadoCalculoNull()
            Me(Me.tableSubstituicaoExterna.IVAUsadoCalculoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC112_COD_DANull() As Boolean
            Return Me.IsNull(Me.tableSubstituicaoExterna.C112_COD_DAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC112_COD_DANull()
            Me(Me.tableSubstituicaoExterna.C112_COD_DAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC112_UFNull() As Boolean
            Return Me.IsNull(Me.tableSubstituicaoExterna.C112_UFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC112_UFNull()
            Me(Me.tableSubstituicaoExterna.C112_UFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC112_NUM_DANull() As Boolean
            Return Me.IsNull(Me.tableSubstituicaoExterna.C112_NUM_DAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC112_NUM_DANull()
            Me(Me.tableSubstituicaoExterna.C112_NUM_DAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC112_COD_AUTNull() As Boolean
            Return Me.IsNull(Me.tableSubstituicaoExterna.C112_COD_AUTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC112_COD_AUTNull()
            Me(Me.tableSubstituicaoExterna.C112_COD_AUTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC112_VL_DANull() As Boolean
            Return Me.IsNull(Me.tableSubstituicaoExterna.C112_VL_DAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC112_VL_DANull()
            Me(Me.tableSubstituicaoExterna.C112_VL_DAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC112_DT_VCTONull() As Boolean
            Return Me.IsNull(Me.tableSubstituicaoExterna.C112_DT_VCTOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC112_DT_VCTONull()
            Me(Me.tableSubstituicaoExterna.C112_DT_VCTOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC112_DT_PGTONull() As Boolean
            Return Me.IsNull(Me.tableSubstituicaoExterna.C112_DT_PGTOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC112_DT_PGTONull()
            Me(Me.tableSubstituicaoExterna.C112_DT_PGTOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsE113Null() As Boolean
            Return Me.IsNull(Me.tableSubstituicaoExterna.E113Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetE113Null()
            Me(Me.tableSubstituicaoExterna.E113Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDiffValorICMSSubsCalculadoNull() As Boolean
            Return Me.IsNull(Me.tableSubstituicaoExterna.DiffValorICMSSubsCalculadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDiffValorICMSSubsCalculadoNull()
            Me(Me.tableSubstituicaoExterna.DiffValorICMSSubsCalculadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC112_COD_RECNull() As Boolean
            Return Me.IsNull(Me.tableSubstituicaoExterna.C112_COD_RECColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC112_COD_RECNull()
            Me(Me.tableSubstituicaoExterna.C112_COD_RECColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUF_PartNull() As Boolean
            Return Me.IsNull(Me.tableSubstituicaoExterna.UF_PartColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUF_PartNull()
            Me(Me.tableSubstituicaoExterna.UF_PartColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC112_VL_PrincipalNull() As Boolean
            Return Me.IsNull(Me.tableSubstituicaoExterna.C112_VL_PrincipalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC112_VL_PrincipalNull()
            Me(Me.tableSubstituicaoExterna.C112_VL_PrincipalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorPautaNull() As Boolean
            Return Me.IsNull(Me.tableSubstituicaoExterna.ValorPautaColumn)
        End Function
        
    End Class
    
End Class
