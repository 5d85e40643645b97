''' <summary>
''' Handlers moved here verbatim from the pieces named above each one, because the class they use is
''' still left out of the build (the line above each says which). This piece stays in the left-out
''' block; once that class builds, the handler goes back to its piece.
''' </summary>
Partial Public Class frmA100

    ' btnImportar_Click, from frmA100.3.vb: uses a class still left out: NFSCidade
    Private Sub btnImportar_Click(sender As System.Object, e As System.EventArgs) Handles btnImportar.Click
        If CodigoCidadeCaixaEntrada <> "3550308" Then
            MsgBox("Não Existe Importação para o Municipio da Caixa de Entrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Iniciar o Processo de Importação das Notas Fiscais de Serviço para a Caixa de Entrada Selecionada?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim NFS As New NFSCidade
        If CodigoCidadeCaixaEntrada = "3550308" Then
            NFS.ProcessaSaoPaulo(Me, CaixaEntrada, InscricaoMunicipal, RegimeTributario, TSPED)
        End If
    End Sub

End Class
