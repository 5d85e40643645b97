Partial Public Class frmMonitorCentralSATVisaoSit2

    ' Status that btnOk applies to every day of the period typed in panReserva: "S" puts the SAT in
    ' "Sem Movimento", "" takes it out (ManutencaoSAT only clears the day when the status is blank).
    Private StatusPeriodo As String = ""

    Private Sub mnuSem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSem.Click
        SubEfetuarManutencao("S", sender, e, "")
        btnConsultar_Click(sender, e)
    End Sub

    Private Sub mnuTirarSem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTirarSem.Click
        SubEfetuarManutencao("", sender, e, "")
        btnConsultar_Click(sender, e)
    End Sub

    Private Sub mnuSemPeriodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSemPeriodo.Click, mnuTirarSemPeriodo.Click
        If NSerie Is Nothing OrElse NSerie.Trim.Length = 0 Then
            MsgBox("Nro. de Serie da SAT Não Identificado", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        StatusPeriodo = IIf(sender Is mnuSemPeriodo, "S", "")
        txtDtInicio.Value = txtCompetencia.Value
        txtDtFim.Value = txtCompetencia.Value
        panReserva.Visible = True
        panReserva.BringToFront()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If txtDtFim.Value.Date < txtDtInicio.Value.Date Then
            MsgBox("Período Inválido", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Try
            Dim Dia As Date = txtDtInicio.Value.Date
            Do While Dia <= txtDtFim.Value.Date
                SubEfetuarManutencao(StatusPeriodo, sender, e, Format(Dia, "dd/MM/yyyy"))
                Dia = Dia.AddDays(1)
            Loop
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Cursor = Cursors.Default
        End Try
        panReserva.Visible = False
        btnConsultar_Click(sender, e)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        panReserva.Visible = False
    End Sub

    Private Sub btnCalcMapaSAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcMapaSAT.Click
        If txtAteSAT.Value.Date < txtDeSAT.Value.Date Then
            MsgBox("Período Inválido", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Dim Arq As New Arquivos
        Arq.Identificacao = Identificacao
        Arq.DataMovimento = Format(txtDeSAT.Value, "dd/MM/yyyy")
        Arq.DataMovimentoAte = Format(txtAteSAT.Value, "dd/MM/yyyy")
        Cursor = Cursors.WaitCursor
        Dim Recalculado As Boolean = Arq.RecalcularMapaSat()
        Cursor = Cursors.Default
        If Not Recalculado Then Exit Sub
        pnlCalcSAT.Visible = False
        MsgBox("Mapa SAT Recalculado!", MsgBoxStyle.Information, "MENSAGEM")
        btnConsultar_Click(sender, e)
    End Sub

    Private Sub btnCancelarCalcSAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelarCalcSAT.Click
        pnlCalcSAT.Visible = False
    End Sub

    ''' <summary>
    ''' The sequence gaps of the month of every SAT listed: each day of the device's summary map
    ''' (ExibicaoMapaSATDia) whose FaixasAusentes is not empty, printed in rptQuebraSeqSAT.
    ''' </summary>
    Private Sub btnRelatorioQuebraSequencial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRelatorioQuebraSequencial.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não existe dados na Grid para ser Impresso!")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Try
            Dim Inicio As Date = CDate("01/" & txtCompetencia.Text)
            Dim Fim As Date = Inicio.AddMonths(1).AddDays(-1)
            Dim QuebrasRelatorio As New ZALSALIX_Relatorios.ZALSALIX_RelQuebraSeqSATDataTable
            QuebrasRelatorio.Namespace = "QuebradeSequencial"
            For Each Linha As DataGridViewRow In DataGridView1.Rows
                Dim Caixa As String = IIf(VisaoTodasCaixasEntrada, Linha.Cells("CaixaEntrada").Value.ToString.Trim, Identificacao)
                Dim tab As New DataTable
                Funcoes.ExibicaoMapaSATDia(tab, Caixa, Linha.Cells("NSerieSAT").Value.ToString.Trim, My.Settings.ConnectionStringDB, Inicio, Fim, "S")
                For Each Dia As DataRow In tab.Rows
                    If Dia("FaixasAusentes").ToString.Trim.Length = 0 Then Continue For
                    Dim Lin As ZALSALIX_Relatorios.ZALSALIX_RelQuebraSeqSATRow = QuebrasRelatorio.NewRow()
                    Lin.DataEmissao = Format(CDate(Dia("DataEmissao")), "dd/MM/yyyy")
                    Lin.NSerieSAT = Dia("NSerieSAT").ToString
                    Lin.UltimoCFeAnterior = Dia("UltimoCfEAnt").ToString
                    Lin.PrimeiroCFe = Dia("PrimeiroCFE").ToString
                    Lin.FaixasAusentes = Dia("FaixasAusentes").ToString
                    QuebrasRelatorio.Rows.Add(Lin)
                Next
            Next
            Dim Ds As New DataSet
            Ds.Tables.Add(QuebrasRelatorio)
            Dim rptdemo As CrystalDecisions.CrystalReports.Engine.ReportClass = New rptQuebraSeqSAT
            rptdemo.SetDataSource(Ds)
            rptdemo.DataDefinition.FormulaFields.Item("Data").Text = "'" + txtCompetencia.Text.Trim + "'"
            rptdemo.DataDefinition.FormulaFields.Item("NomeEmpresa").Text = "'" + "( " + Identificacao + " ) - " + NomeCaixaEntrada.Replace("'", "''") + "'"
            Dim rptView As New TorreNo.rptViewer
            rptView.rptDocument = rptdemo
            rptView.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ' The key-management grid shows the period, filter and series it was read with: any change
    ' drops it, so it is read again (as btnIncluiDesativadas does for the situation grid).
    Private Sub FiltroGestao_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDe.ValueChanged, txtAte.ValueChanged, cmbFiltroNserieSAT.SelectedIndexChanged
        DataGridView2.Columns.Clear()
    End Sub

    Private Sub cmbFiltro_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFiltro.SelectedIndexChanged
        DataGridView2.Columns.Clear()
        ' Saving, informing and deleting typed keys depend on the filter chosen (CarregarPermissoes).
        CarregarPermissoes()
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        If DataGridView2.Rows.Count = 0 Then
            MsgBox("Não Há Registros Listados/Selecionados Para Expotar", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Funcoes.ExportToExcel(DataGridView2, "", False, False)
        Cursor = Cursors.Default
    End Sub

End Class
