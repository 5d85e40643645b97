''' <summary>
''' Daily closing readings of the nozzles (R1320) of the inbox through the LMC class: for one
''' closing date, all nozzles ("D") or one nozzle over the month ("B"), edited in the grid and saved
''' back; a row can be split for another tank (desdobra) and a date's readings deleted.
''' </summary>
Public Class frmTORROREXMonitorLMC1320
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Public CaixaEntrada As String = ""
    Public MySettingsEstaServidorHistorico As String = ""

    Private Sub frmTORROREXMonitorLMC1320_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not TemConexao() Then Exit Sub
        ' No movement may come before the first tank's opening date.
        Dim MenorData As String = RegistroDaTela().MenorDataValidaMovto("")
        If MenorData.Length <> 0 Then dtpDT_FECH.MinDate = CDate(MenorData)
    End Sub

    Private Sub Modo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbBico.CheckedChanged
        txtBico.Enabled = rdbBico.Checked
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim Mensagem As String = Consistencias()
        If Mensagem.Length <> 0 Then
            MsgBox(Mensagem, MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        DataGridView1.DataSource = Nothing
        If Not TemConexao() Then Exit Sub
        RegistroDaTela().PopulaGridR1320(DataGridView1, dtpDT_FECH.Value.ToString("dd/MM/yyyy"), txtBico.Text.Trim, Modo())
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        If Historico() Then Exit Sub
        If DataGridView1.Rows.Count = 0 Then Exit Sub
        If MsgBox("Deseja Salvar os Registros?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        If RegistroDaTela().SalvarRegistroR1320(DataGridView1, "", Me.Name, dtpDT_FECH.Value.ToString("dd/MM/yyyy"), txtBico.Text.Trim, Modo()) Then
            btnRefresh_Click(sender, e)
        End If
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If Historico() Then Exit Sub
        If MsgBox("Deseja Excluir os Encerrantes (e o C171) de " & dtpDT_FECH.Value.ToString("dd/MM/yyyy") & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        If RegistroDaTela().ExcluirRegistroR1320(dtpDT_FECH.Value.ToString("dd/MM/yyyy")) Then btnRefresh_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The current row is split: a row that is already a split (desdobra -1) is removed ("E"),
    ''' any other gets a split row for its item, tank and nozzle ("G").
    ''' </summary>
    Private Sub btnDesdobrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesdobrar.Click
        If Historico() Then Exit Sub
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim Linha As DataGridViewRow = DataGridView1.CurrentRow
        Dim Acao As String = If(Val(Linha.Cells("desdobra").Value.ToString) = -1, "E", "G")
        If RegistroDaTela().DesdobrarRegistroR1320(Linha.Cells("DT_FECH").Value.ToString.Trim, Linha.Cells("COD_ITEM").Value.ToString.Trim, _
                                                   Linha.Cells("NUM_TANQUE").Value.ToString.Trim, Linha.Cells("NUM_BICO").Value.ToString.Trim, Acao) Then
            btnRefresh_Click(sender, e)
        End If
    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        If e.RowIndex >= 0 Then CalculaVendas(DataGridView1.Rows(e.RowIndex))
    End Sub

    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        MsgBox("Valor Inválido!", MsgBoxStyle.Exclamation, "MENSAGEM")
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>Sales of the nozzle: closing reading less opening reading less the gauged volume.</summary>
    Private Sub CalculaVendas(ByVal Linha As DataGridViewRow)
        Linha.Cells("VOL_VENDAS").Value = CDec(Funcoes.MyVal(Linha.Cells("VAL_FECHA").Value) - Funcoes.MyVal(Linha.Cells("VAL_ABERT").Value) - Funcoes.MyVal(Linha.Cells("VOL_AFERI").Value))
    End Sub

    ''' <summary>The LMC of the inbox for the month of the closing date.</summary>
    Private Function RegistroDaTela() As LMC
        Return New LMC(CaixaEntrada, dtpDT_FECH.Value.ToString("yyyy"), dtpDT_FECH.Value.ToString("MM"))
    End Function

    Private Function Modo() As String
        Return If(rdbBico.Checked, "B", "D")
    End Function

    ''' <summary>The first rule the filter breaks, as the message to show, or "".</summary>
    Private Function Consistencias() As String
        If Modo() = "B" And Val(txtBico.Text) = 0 Then Return "Informe o Bico!"
        Return ""
    End Function

    Private Function TemConexao() As Boolean
        Return My.Settings.ConnectionStringDB.Trim.Length <> 0
    End Function

    Private Function Historico() As Boolean
        If MySettingsEstaServidorHistorico <> "S" Then Return False
        MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
        Return True
    End Function
End Class
