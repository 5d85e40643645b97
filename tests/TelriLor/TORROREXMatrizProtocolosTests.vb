''' <summary>The protocols screen (without its database) with a protocol of the test's own in its grid.</summary>
Public Class TORROREXMatrizProtocolosTests

    <Fact>
    Public Sub LinhaEscolhidaAposNovo_TravaAVigenciaInicio_ENovoAVoltaParaHoje()
        Dim Tela = TelaSemConexao(Of TelriLor.TORROREXMatrizProtocolos)()
        Dim Protocolos As New DataTable
        For Each Coluna As String In New String() {"Protocolo", "VigenciaInicio", "VigenciaFinal", "LeiIcmsOpeInterEstProtoc", "LinkWeb"}
            Protocolos.Columns.Add(Coluna)
        Next
        Protocolos.Rows.Add("041_2008", "01/06/2008", "31/12/2050", "Protocolo ICMS 41/08", "")
        Dim Respostas As New RespostasMensagens(DialogResult.OK)
        Try
            Tela.Show()
            Dim Grid = Membro(Of DataGridView)(Tela, "DataGridView1")
            Dim Inicio = Membro(Of DateTimePicker)(Tela, "txtVigenciaInicio")
            Grid.DataSource = Protocolos
            Grid.CurrentCell = Nothing
            Membro(Of ToolStripButton)(Tela, "btnNovo").PerformClick()
            Grid.CurrentCell = Grid.Rows(0).Cells(0)
            Application.DoEvents()
            Assert.Equal("", String.Join("|", Respostas.Mensagens))
            Assert.Equal(New Date(2008, 6, 1), Inicio.Value.Date)
            Assert.False(Inicio.Enabled)
            Membro(Of ToolStripButton)(Tela, "btnNovo").PerformClick()
            Assert.Equal(Date.Today, Inicio.Value.Date)
        Finally
            Respostas.Dispose()
            Tela.Close()
            Tela.Dispose()
        End Try
    End Sub

End Class
