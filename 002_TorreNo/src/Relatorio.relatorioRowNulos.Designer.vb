Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class relatorioRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Totalizador() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.TotalizadorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Totalizador' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.TotalizadorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsestacaoNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.estacaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetestacaoNull()
            Me(Me.tablerelatorio.estacaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIdentificacaoNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.IdentificacaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIdentificacaoNull()
            Me(Me.tablerelatorio.IdentificacaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNomeNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.NomeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNomeNull()
            Me(Me.tablerelatorio.NomeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd1Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd1Null()
            Me(Me.tablerelatorio.d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd2Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd2Null()
            Me(Me.tablerelatorio.d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd3Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd3Null()
            Me(Me.tablerelatorio.d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd4Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd4Null()
            Me(Me.tablerelatorio.d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd5Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd5Null()
            Me(Me.tablerelatorio.d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd6Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd6Null()
            Me(Me.tablerelatorio.d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd7Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd7Null()
            Me(Me.tablerelatorio.d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd8Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd8Null()
            Me(Me.tablerelatorio.d8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd9Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd9Null()
            Me(Me.tablerelatorio.d9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd10Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd10Null()
            Me(Me.tablerelatorio.d10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd11Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd11Null()
            Me(Me.tablerelatorio.d11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd12Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd12Null()
            Me(Me.tablerelatorio.d12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd13Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d13Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd13Null()
            Me(Me.tablerelatorio.d13Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd14Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d14Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd14Null()
            Me(Me.tablerelatorio.d14Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd15Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d15Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd15Null()
            Me(Me.tablerelatorio.d15Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd16Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d16Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd16Null()
            Me(Me.tablerelatorio.d16Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd17Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d17Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd17Null()
            Me(Me.tablerelatorio.d17Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd18Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d18Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd18Null()
            Me(Me.tablerelatorio.d18Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd19Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d19Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd19Null()
            Me(Me.tablerelatorio.d19Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd20Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d20Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd20Null()
            Me(Me.tablerelatorio.d20Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd21Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d21Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd21Null()
            Me(Me.tablerelatorio.d21Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd22Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d22Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd22Null()
            Me(Me.tablerelatorio.d22Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd23Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d23Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd23Null()
            Me(Me.tablerelatorio.d23Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd24Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d24Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd24Null()
            Me(Me.tablerelatorio.d24Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd25Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d25Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd25Null()
            Me(Me.tablerelatorio.d25Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd26Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d26Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd26Null()
            Me(Me.tablerelatorio.d26Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd27Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d27Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd27Null()
            Me(Me.tablerelatorio.d27Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd28Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d28Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd28Null()
            Me(Me.tablerelatorio.d28Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd29Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d29Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd29Null()
            Me(Me.tablerelatorio.d29Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd30Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d30Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd30Null()
            Me(Me.tablerelatorio.d30Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd31Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.d31Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd31Null()
            Me(Me.tablerelatorio.d31Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdataNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.dataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdataNull()
            Me(Me.tablerelatorio.dataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNroFabricacaoNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.NroFabricacaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNroFabricacaoNull()
            Me(Me.tablerelatorio.NroFabricacaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsobsNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.obsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetobsNull()
            Me(Me.tablerelatorio.obsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscodigoacessoNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.codigoacessoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcodigoacessoNull()
            Me(Me.tablerelatorio.codigoacessoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsemailNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.emailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetemailNull()
            Me(Me.tablerelatorio.emailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfoneNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.foneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfoneNull()
            Me(Me.tablerelatorio.foneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscontatoNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.contatoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcontatoNull()
            Me(Me.tablerelatorio.contatoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsECFNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.ECFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetECFNull()
            Me(Me.tablerelatorio.ECFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNFVCNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.NFVCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNFVCNull()
            Me(Me.tablerelatorio.NFVCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContaDebitoNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.ContaDebitoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContaDebitoNull()
            Me(Me.tablerelatorio.ContaDebitoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContaCreditoNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.ContaCreditoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContaCreditoNull()
            Me(Me.tablerelatorio.ContaCreditoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPastaTORROREXCliNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.PastaRFDCliColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPastaTORROREXCliNull()
            Me(Me.tablerelatorio.PastaRFDCliColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotificacaoNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.NotificacaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotificacaoNull()
            Me(Me.tablerelatorio.NotificacaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.StatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusNull()
            Me(Me.tablerelatorio.StatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmodeloNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.modeloColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmodeloNull()
            Me(Me.tablerelatorio.modeloColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataMovimentoNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.DataMovimentoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataMovimentoNull()
            Me(Me.tablerelatorio.DataMovimentoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataMovimentoAteNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.DataMovimentoAteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataMovimentoAteNull()
            Me(Me.tablerelatorio.DataMovimentoAteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSeqRecepcaoNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.SeqRecepcaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSeqRecepcaoNull()
            Me(Me.tablerelatorio.SeqRecepcaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataHoraRecepcaoNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.DataHoraRecepcaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataHoraRecepcaoNull()
            Me(Me.tablerelatorio.DataHoraRecepcaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMicrocomputadorNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.MicrocomputadorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMicrocomputadorNull()
            Me(Me.tablerelatorio.MicrocomputadorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNomeArquivoNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.NomeArquivoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNomeArquivoNull()
            Me(Me.tablerelatorio.NomeArquivoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQtdeRegistrosNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.QtdeRegistrosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQtdeRegistrosNull()
            Me(Me.tablerelatorio.QtdeRegistrosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataHoraGeracaoNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.DataHoraGeracaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataHoraGeracaoNull()
            Me(Me.tablerelatorio.DataHoraGeracaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCaminhoGeracaoNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.CaminhoGeracaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCaminhoGeracaoNull()
            Me(Me.tablerelatorio.CaminhoGeracaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUsuarioGeraçãoNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.UsuarioGeraçãoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUsuarioGeraçãoNull()
            Me(Me.tablerelatorio.UsuarioGeraçãoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isobs1Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.obs1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setobs1Null()
            Me(Me.tablerelatorio.obs1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isobs2Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.obs2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setobs2Null()
            Me(Me.tablerelatorio.obs2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.valorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorNull()
            Me(Me.tablerelatorio.valorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isvalor2Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.valor2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setvalor2Null()
            Me(Me.tablerelatorio.valor2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isvalor3Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.valor3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setvalor3Null()
            Me(Me.tablerelatorio.valor3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isvalor4Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.valor4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setvalor4Null()
            Me(Me.tablerelatorio.valor4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvaluniNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.valuniColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvaluniNull()
            Me(Me.tablerelatorio.valuniColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsqtdeNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.qtdeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetqtdeNull()
            Me(Me.tablerelatorio.qtdeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isqtde2Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.qtde2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setqtde2Null()
            Me(Me.tablerelatorio.qtde2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGTInicialNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.GTInicialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGTInicialNull()
            Me(Me.tablerelatorio.GTInicialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGTFinalNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.GTFinalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGTFinalNull()
            Me(Me.tablerelatorio.GTFinalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInicialNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.InicialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInicialNull()
            Me(Me.tablerelatorio.InicialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFinalNull() As Boolean
            Return Me.IsNull(Me.tablerelatorio.FinalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFinalNull()
            Me(Me.tablerelatorio.FinalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isvalor5Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.valor5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setvalor5Null()
            Me(Me.tablerelatorio.valor5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isvalor6Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.valor6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setvalor6Null()
            Me(Me.tablerelatorio.valor6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isvalor7Null() As Boolean
            Return Me.IsNull(Me.tablerelatorio.valor7Column)
        End Function
        
    End Class
    
End Class
