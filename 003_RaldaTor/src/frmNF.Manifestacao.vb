Partial Public Class frmNF

    ''' <summary>
    ''' The recipient's manifestation of the note on screen (aba Eventos): each button sends its event
    ''' to the Ambiente Nacional, as btnEnviarEventoInsucessoEntrega does for the delivery failure.
    ''' </summary>
    Private Sub btnManifestacao_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnConfirmar.Click, btnCiencia.Click, btnDesconhecimento.Click, btnNaoRealizada.Click

        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Me.txtChaveAcessoNFE.Text.Trim.Length = 0 Then
            MsgBox("Nenhuma Nota Selecionada para Manifestação", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Dim tpEvento As String = TipoEventoManifestacao(DirectCast(sender, Control).Name)
        Dim xJust As String = ""

        If tpEvento = "210240" Then
            xJust = InputBox("Informe a Justificativa da Operação Não Realizada:", "Manifestação").Trim
            If xJust.Length = 0 Then Exit Sub
        End If

        If MsgBox("Deseja Manifestar '" & TORROREXFuncoes.NFEEVE.DescricaoEvento(tpEvento) & "' para a Chave de Acesso " & Me.txtChaveAcessoNFE.Text.Trim & " ?", MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Dim Enviado As Boolean = EnviarEventoManifestacao(tpEvento, xJust)
        Me.Cursor = Cursors.Default

        If Enviado Then MsgBox("Evento enviado com sucesso!", MsgBoxStyle.Information, "MENSAGEM")

    End Sub

    ''' <summary>The manifestation event of each button of grpManifestacao.</summary>
    Friend Shared Function TipoEventoManifestacao(ByVal NomeBotao As String) As String
        Select Case NomeBotao
            Case "btnConfirmar" : Return "210200"
            Case "btnCiencia" : Return "210210"
            Case "btnDesconhecimento" : Return "210220"
            Case "btnNaoRealizada" : Return "210240"
            Case Else : Return ""
        End Select
    End Function

    Public Function EnviarEventoManifestacao(ByVal tpEvento As String, ByVal xJust As String) As Boolean
        Dim ChaveNFe As String = Me.txtChaveAcessoNFE.Text.Trim()
        Try
            Dim Evento As New TORROREXFuncoes.NFEEVE(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB, "S", Identificacao)
            Dim Certificado As New System.Security.Cryptography.X509Certificates.X509Certificate2()
            Funcoes.RecuperaCertificadoProprioNoServidor(GCD, Certificado, My.Settings.IDCentralizador, Mid(Identificacao, 1, 8), "", My.Settings.ConnectionStringDB2, Identificacao)

            Dim VersaoEvento As String = "", VersaoServico As String = "", URLServico As String = "", NamespaceServico As String = ""
            Evento.DefineParametrosVersaoWebServiceManifestacao(VersaoEvento, VersaoServico, URLServico, NamespaceServico)

            ' The next sequence is the events of this type already registered (135) or duplicate (573), plus one.
            Evento.tpEvento = tpEvento
            Evento.ChaveAcessoNFE = ChaveNFe
            Dim nSeqEvento As Integer = CInt(Val(Evento.VerificaQtdeEventosNoStatus("135")) + Val(Evento.VerificaQtdeEventosNoStatus("573"))) + 1

            Dim XMLRetorno As String = ""
            Evento.TransmitirEvento(Identificacao, "", VersaoEvento, vUF, Me.txtNumeroNFE.Text.Trim, ChaveNFe, "0", "", "0", "", tpEvento, nSeqEvento.ToString,
                                    TORROREXFuncoes.NFEEVE.DescricaoEvento(tpEvento), xJust, My.Settings.PathNFeWSDL, My.Settings.PathNFeXML,
                                    URLServico, VersaoServico, NamespaceServico, "", "", "", "", "", "", "", "", Certificado, My.Settings.UsuarioLogin,
                                    "", "", XMLRetorno, "ZALSALIX", "", "", "", "")
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("Erro ao Enviar o Evento de Manifestação para a Chave de Acesso: " & ChaveNFe & vbCrLf & vbCrLf & ex.Message.Trim, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
        Return True
    End Function

End Class
