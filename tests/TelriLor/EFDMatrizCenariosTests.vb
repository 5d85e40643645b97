''' <summary>
''' The scenarios screen (without its database): the panel that adds an option to the column combos.
''' </summary>
Public Class EFDMatrizCenariosTests

    ''' <summary>
    ''' The back button and the add button leave no column box checked, so the next name saved goes
    ''' to the columns chosen for it alone.
    ''' </summary>
    <Fact>
    Public Sub VoltarEAbrirDeNovo_DesmarcamCSTEICMSUFDest()
        Dim Tela = TelaSemConexao(Of TelriLor.EFDMatrizCenarios)()
        Try
            Dim Caixas = {Membro(Of CheckBox)(Tela, "chkcst"), Membro(Of CheckBox)(Tela, "chkpICMSUFDest")}
            For Each Caixa In Caixas : Caixa.Checked = True : Next
            GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Membro(Of Button)(Tela, "btnvoltarcombo"), New Object() {EventArgs.Empty})
            Assert.All(Caixas, Sub(Caixa) Assert.False(Caixa.Checked, Caixa.Name))

            For Each Caixa In Caixas : Caixa.Checked = True : Next
            Membro(Of ToolStripButton)(Tela, "btnaddcombo").PerformClick()
            Assert.All(Caixas, Sub(Caixa) Assert.False(Caixa.Checked, Caixa.Name))
        Finally
            Tela.Dispose()
        End Try
    End Sub

End Class
