Public Class RelatoriosCrystalTests

    <Fact>
    Public Sub Relatorio_RecebeODataSetEMostraSuasLinhasNoVisualizador()
        ' CalculoSimplesNacional fills a DataSetSNReceita, gives it to rptSNReceita and hands the
        ' report to the viewer.
        Dim dados As New TorreNo.DataSetSNReceita()
        dados.Relatorio.AddRelatorioRow("EMPRESA", "", "I", "COMERCIO", "1000,00", "4,00", "40,00", "03/2024", "4,00")

        Dim relatorio As New TorreNo.rptSNReceita()
        relatorio.SetDataSource(dados)

        Using tela As New Windows.Forms.Form()
            Dim visualizador As New CrystalDecisions.Windows.Forms.CrystalReportViewer()
            visualizador.Dock = Windows.Forms.DockStyle.Fill
            tela.Controls.Add(visualizador)
            visualizador.ReportSource = relatorio
            tela.Show()
            Windows.Forms.Application.DoEvents()

            Dim grade = visualizador.Controls.OfType(Of Windows.Forms.DataGridView)().Single()
            Assert.Equal("EMPRESA", CType(grade.DataSource, DataTable).Rows(0)("nome"))
        End Using
    End Sub

End Class
