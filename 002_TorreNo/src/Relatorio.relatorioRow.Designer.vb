Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class relatorioRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property obs() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.obsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'obs' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.obsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property codigoacesso() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.codigoacessoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'codigoacesso' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.codigoacessoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property email() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.emailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'email' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.emailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fone() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.foneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fone' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.foneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property contato() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.contatoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'contato' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.contatoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ECF() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.ECFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECF' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.ECFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NFVC() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.NFVCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NFVC' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.NFVCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContaDebito() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.ContaDebitoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContaDebito' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.ContaDebitoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContaCredito() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.ContaCreditoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContaCredito' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.ContaCreditoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PastaTORROREXCli() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.PastaRFDCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PastaRFDCli' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.PastaRFDCliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Notificacao() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.NotificacaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Notificacao' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.NotificacaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Status() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.StatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Status' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property modelo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.modeloColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'modelo' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.modeloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataMovimento() As Date
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.DataMovimentoColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataMovimento' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.DataMovimentoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataMovimentoAte() As Date
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.DataMovimentoAteColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataMovimentoAte' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.DataMovimentoAteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SeqRecepcao() As Byte
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.SeqRecepcaoColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SeqRecepcao' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.SeqRecepcaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataHoraRecepcao() As Date
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.DataHoraRecepcaoColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataHoraRecepcao' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.DataHoraRecepcaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Microcomputador() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.MicrocomputadorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Microcomputador' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.MicrocomputadorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NomeArquivo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.NomeArquivoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NomeArquivo' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.NomeArquivoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property QtdeRegistros() As Short
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.QtdeRegistrosColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QtdeRegistros' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.QtdeRegistrosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataHoraGeracao() As Date
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.DataHoraGeracaoColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataHoraGeracao' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.DataHoraGeracaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CaminhoGeracao() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.CaminhoGeracaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CaminhoGeracao' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.CaminhoGeracaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UsuarioGeração() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.UsuarioGeraçãoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UsuarioGeração' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.UsuarioGeraçãoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property obs1() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.obs1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'obs1' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.obs1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property obs2() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.obs2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'obs2' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.obs2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valor() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.valorColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'valor' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.valorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valor2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.valor2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'valor2' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.valor2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valor3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.valor3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'valor3' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.valor3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valor4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.valor4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'valor4' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.valor4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valuni() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.valuniColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'valuni' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.valuniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property qtde() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.qtdeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'qtde' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.qtdeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property qtde2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.qtde2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'qtde2' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.qtde2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GTInicial() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.GTInicialColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GTInicial' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.GTInicialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GTFinal() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.GTFinalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GTFinal' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.GTFinalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Inicial() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.InicialColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Inicial' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.InicialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Final() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.FinalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Final' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.FinalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valor5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.valor5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'valor5' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.valor5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valor6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.valor6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'valor6' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.valor6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valor7() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.valor7Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'valor7' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.valor7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valor8() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.valor8Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'valor8' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.valor8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valor9() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.valor9Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'valor9' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.valor9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valor10() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.valor10Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'valor10' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.valor10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valor11() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.valor11Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'valor11' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.valor11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ComGrandTotal() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.ComGrandTotalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ComGrandTotal' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.ComGrandTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CRZ() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.CRZColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CRZ' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.CRZColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valor12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.valor12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'valor12' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.valor12Column) = value
            End Set
        End Property
        
    End Class
    
End Class
