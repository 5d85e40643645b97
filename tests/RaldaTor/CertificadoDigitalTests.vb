''' <summary>
''' The digital certificate screen of 003 (frmCertDigitalManut): reading an A1 certificate file.
''' </summary>
Public Class CertificadoDigitalTests

    Private Const Privado As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic

    <Fact>
    Public Sub LerA1_ArquivoInexistenteAvisaENaoLiberaSalvar()
        Using Tela As New RaldaTor.frmCertDigitalManut, Respostas As New RespostasMensagens(DialogResult.OK)
            CType(Tela.GetType().GetProperty("txtPathCertificado", Privado).GetValue(Tela), TextBox).Text = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString("N") & ".pfx")
            CType(Tela.GetType().GetProperty("txtSenhaCertificado", Privado).GetValue(Tela), TextBox).Text = "1234"
            Tela.GetType().GetMethod("btnLerA1_Click", Privado).Invoke(Tela, New Object() {Tela, EventArgs.Empty})
            Assert.StartsWith("Erro: ", Assert.Single(Respostas.Mensagens))
            Assert.False(CType(Tela.GetType().GetProperty("btnSalvar", Privado).GetValue(Tela), ToolStripButton).Enabled)
        End Using
    End Sub

End Class
