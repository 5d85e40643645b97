' Sends a cancellation event for the NF-e whose number and access key are in the form's text
' boxes, citing the protocol of the row selected in DataGridEventos. It loads the certificate for
' Identificacao, reads the service versions and SEFAZ URLs through one NFEEVE instance, computes
' the lot number with a second one, then transmits through the first. Every failure is shown in a
' message box and returns False.
Imports System.Security.Cryptography.X509Certificates

Partial Public Class frmNF
    Inherits System.Windows.Forms.Form

#Region "Função para Enviar Evento de Cancelamento de Insucesso na Entrega"
    Public Function EnviarEventoCancelamentoInsucessoEntrega() As Boolean
        Try


            Dim Evento As New TORROREXFuncoes.NFEEVE(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB, "S", Identificacao)
            Dim chNFe As String
            Dim NumeroNFe As String
            Dim ProtocoloSefaz As String
            Dim tpEvento As String = "110193"
            Dim Justificativa As String
            Dim Evento2 As TORROREXFuncoes.NFEEVE
            Dim XML As String = ""

            Dim Certificado As New X509Certificate2

            Try

                ' The first 8 characters of Identificacao are passed as the CNPJ.
                Dim cnpj As String = Mid(Identificacao, 1, 8)
                Funcoes.RecuperaCertificadoProprioNoServidor(GCD, Certificado, My.Settings.IDCentralizador, cnpj, "", My.Settings.ConnectionStringDB2, Identificacao)

            Catch ex As Exception
                ' Only the message is kept, so the outer handler reports it as a general failure.
                Throw New Exception(ex.Message)
            End Try


            'BUSCANDO URLS DE SERVICO
            Dim versaoManifestacaoLayout As String = ""
            Dim x_URL_SEFAZ As String = ""
            Dim versaoManifestacaoServico As String = ""
            Dim x_URL_TAMBIENTE_NACIONAL As String = ""

            Evento.DefineParametrosVersaoWebServiceManifestacao(versaoManifestacaoLayout, x_URL_SEFAZ, versaoManifestacaoServico, x_URL_TAMBIENTE_NACIONAL)

            ' With no selected row this throws and lands in the outer handler.
            ProtocoloSefaz = DataGridEventos.SelectedRows(0).Cells("ProtocoloSefaz").Value.ToString.Trim()
            NumeroNFe = txtNumeroNFE.Text.Trim()
            chNFe = txtChaveAcessoNFE.Text.Trim()
            'Registrando Evento
            Evento2 = New TORROREXFuncoes.NFEEVE(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB, "S", Identificacao)
            Evento2.tpEvento = tpEvento
            'Buscando Próximo Lote
            Dim Lote1 As Integer = CInt(Val(Evento2.VerificaQtdeEventosNoStatus("135")) + Val(Evento2.VerificaQtdeEventosNoStatus("573")))
            Dim Lote As Integer = (Lote1 + 1)
            Try
                Evento.TransmitirEvento(Identificacao, "", versaoManifestacaoLayout, vUF, NumeroNFe.Trim(), chNFe.Trim, CStr(0), "", CStr(0), ProtocoloSefaz, tpEvento, Lote.ToString(), "Cancelamento Insucesso na Entrega da NF-e", "", My.Settings.PathNFeWSDL, My.Settings.PathNFeXML, versaoManifestacaoServico, x_URL_SEFAZ, x_URL_TAMBIENTE_NACIONAL, "", "", "", "", "", "", "", "", Certificado, My.Settings.UsuarioLogin, "", "", XML, "ZALSALIX", "", "", "", "Cancelamento do Evento de Protocolo [" & ProtocoloSefaz & "]")
            Catch ex As Exception
                ' The message for a transmission failure names the access key. Other errors reach
                ' the outer handler.
                MsgBox("Erro ao Enviar o Evento de Cancelamento do Insucesso na Entrega para a Chave de Acesso:  " & chNFe.Trim & vbNewLine & vbNewLine & ex.Message.Trim, MsgBoxStyle.Exclamation, "MENSAGEM")
                Return False
            End Try
        Catch ex As Exception
            ' The cursor is reset only on this path.
            Me.Cursor = Cursors.Default
            MsgBox("Erro ao Enviar o Evento de Cancelamento do Insucesso na Entrega: " & ex.Message.Trim, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
        ' True only means TransmitirEvento returned without throwing.
        Return True
    End Function
#End Region

End Class
