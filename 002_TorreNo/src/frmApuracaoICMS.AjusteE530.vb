Partial Public Class frmApuracaoICMS

    ''' <summary>Opens frmE530 (adjustments of the IPI assessment) on the month of this screen.</summary>
    Private Sub lnkAjusteE530_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAjusteE530.LinkClicked
        Dim Tela As New frmE530
        Tela.Text = "Ajuste da Apuração do IPI (E530) -    (" & CaixaEntrada & ")"
        Tela.CaixaEntrada = CaixaEntrada
        Tela.NomeCaixaEntrada = NomeCaixaEntrada
        Tela.ConnectionStringSPED = ConnectionStringSPED
        Tela.UF = UF
        Tela.TSPED = TSPED
        Tela.OperacaoProibida = OperacaoProibida
        Tela.CompetenciaHerdada = Format(dtpCompetencia.Value, "dd/MM/yyyy")
        Tela.MySettingsConnectionStringMYGASGER = MySettingsConnectionStringMYGASGER
        Tela.MySettingsConnectionStringCENTRALIZADOR = MySettingsConnectionStringCENTRALIZADOR
        Tela.MySettingsUsuarioLogin = MySettingsUsuarioLogin
        Tela.MySettingsEstaServidorHistorico = MySettingsEstaServidorHistorico
        Tela.MySettingsExercicioEscolhido = MySettingsExercicioEscolhido
        Tela.ShowDialog()
    End Sub

End Class
