Partial Public Class frmNFC

    ''' <summary>
    ''' A period handed over in TORROREX.INI (MALOTE, CompetenciaVindaMalote) opens the screen on
    ''' that month with every status, as the NFCom and NF3e screens do; the key is cleared once read.
    ''' </summary>
    Private Sub frmNFC_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        Dim NomeIni As String = AppDomain.CurrentDomain.BaseDirectory & "TORROREX.INI"
        Dim Competencia As String = Funcoes.INIRead(NomeIni, "MALOTE", "CompetenciaVindaMalote", "")
        If Competencia.Trim.Length = 0 Then Exit Sub
        txtDe.Value = CDate(Competencia)
        txtAte.Value = CDate(Competencia).AddMonths(1).AddDays(-1)
        cmbTipoMovimento.SelectedIndex = cmbTipoMovimento.FindString("Saída")
        cmbStatus.SelectedIndex = cmbStatus.FindString("<todos os status>")
        Funcoes.INIWrite(NomeIni, "MALOTE", "CompetenciaVindaMalote", "")
        btnRefresh_Click(btnRefresh, e)
    End Sub

    ' The grid lists the notes of the filters it was read with: a new status or movement drops it
    ' until the next refresh.
    Private Sub Filtro_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbStatus.SelectedIndexChanged, cmbTipoMovimento.SelectedIndexChanged
        DataGridView1.Columns.Clear()
    End Sub

End Class
