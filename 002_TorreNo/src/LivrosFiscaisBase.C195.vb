Partial Public Class LivrosFiscaisBase

    ''' <summary>
    ''' The model printed on the terms when it is not one of the Registro de Entradas/Saídas (set by
    ''' the terms of the assessment books, e.g. "Modelo P9").
    ''' </summary>
    Protected ModeloDoTermo As String = ""

    ''' <summary>The base that the book queries read; each screen gives its own connection.</summary>
    Protected Overridable ReadOnly Property ConexaoDoLivro As String
        Get
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Appends to Observacoes the observations (C195: code and complementary text) of the document
    ''' NUM_DOC of the participant COD_PART in the competence, operation IND_OPER ("0" entries, "1"
    ''' exits). True when the document has any.
    ''' </summary>
    Protected Function RetornaObservacaoC195(ByVal CaixaEntrada As String, ByRef Observacoes As String, ByVal ANO As String, ByVal MES As String,
                                             ByVal IND_OPER As String, ByVal NUM_DOC As String, ByVal COD_PART As String) As Boolean
        Dim Tabela As New DataTable
        Try
            Using Conexao As New OleDb.OleDbConnection(ConexaoDoLivro)
                Using Comando As New OleDb.OleDbCommand("SELECT COD_OBS, TXT_COMPL FROM C195 WITH (NOLOCK) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND IND_OPER = ? AND NUM_DOC = ? AND COD_PART = ? ORDER BY COD_OBS", Conexao)
                    Comando.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
                    Comando.Parameters.AddWithValue("@Ano", If(ANO, ""))
                    Comando.Parameters.AddWithValue("@Mes", If(MES, ""))
                    Comando.Parameters.AddWithValue("@IND_OPER", If(IND_OPER, ""))
                    Comando.Parameters.AddWithValue("@NUM_DOC", If(NUM_DOC, ""))
                    Comando.Parameters.AddWithValue("@COD_PART", If(COD_PART, ""))
                    Conexao.Open()
                    Using Adaptador As New OleDb.OleDbDataAdapter(Comando)
                        Adaptador.Fill(Tabela)
                    End Using
                End Using
            End Using
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Return False
        End Try
        Observacoes = AcrescentaObservacoesC195(Observacoes, Tabela)
        Return Tabela.Rows.Count > 0
    End Function

    ''' <summary>Observacoes followed by " OBS code: text" for each C195 row (only the code when it has no text).</summary>
    Friend Shared Function AcrescentaObservacoesC195(ByVal Observacoes As String, ByVal C195 As DataTable) As String
        For Each Linha As DataRow In C195.Rows
            Dim Texto As String = Linha("TXT_COMPL").ToString.Trim
            Observacoes &= Space(1) & "OBS " & Linha("COD_OBS").ToString.Trim & If(Texto.Length > 0, ": " & Texto, "")
        Next
        Return Observacoes
    End Function

End Class
