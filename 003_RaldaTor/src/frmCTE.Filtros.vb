Partial Public Class frmCTE

    ''' <summary>
    ''' A period handed over in RFD.INI (MALOTE, CompetenciaVindaMalote; TipoDOC CTEE entries, CTES
    ''' exits) opens the screen on that month, as the NF-e screen does. The keys are cleared once
    ''' read, so each handover refreshes once.
    ''' </summary>
    Private Sub frmCTE_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        Dim NomeIni As String = AppDomain.CurrentDomain.BaseDirectory() & "RFD.INI"
        Dim Competencia As String = Funcoes.INIRead(NomeIni, "MALOTE", "CompetenciaVindaMalote", "")
        If Competencia.Trim.Length = 0 Then Exit Sub
        Dim TipoDoc As String = Funcoes.INIRead(NomeIni, "MALOTE", "TipoDOC", "")
        txtDe.Value = CDate(Competencia)
        txtAte.Value = CDate(Competencia).AddMonths(1).AddDays(-1)
        If TipoDoc = "CTEE" Then
            cmbTipoMovimento.SelectedIndex = cmbTipoMovimento.FindString("Entrada")
        ElseIf TipoDoc = "CTES" Then
            cmbTipoMovimento.SelectedIndex = cmbTipoMovimento.FindString("Saída")
        End If
        cmbStatus.SelectedIndex = cmbStatus.FindString("<todos os status>")
        Funcoes.INIWrite(NomeIni, "MALOTE", "CompetenciaVindaMalote", "")
        Funcoes.INIWrite(NomeIni, "MALOTE", "TipoDOC", "")
        btnRefresh_Click(btnRefresh, e)
    End Sub

    ' The grid lists the CT-e of the filters it was read with: a new status or movement drops it
    ' until the next refresh.
    Private Sub Filtro_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbStatus.SelectedIndexChanged, cmbTipoMovimento.SelectedIndexChanged
        DataGridView1.Columns.Clear()
    End Sub

End Class
