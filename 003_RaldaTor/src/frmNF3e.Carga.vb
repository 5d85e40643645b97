' Sets up and refreshes a form that lists NF3e notes filtered by period, status, movement type and
' series. Load fills the filter and lookup combos and sets the period to run from the first of the
' current month to today. Each activation checks the TORROREX.INI file for a competence passed
' under MALOTE, and if one is found it applies that month's filters and reloads. Refresh clears
' the screen, builds a new ArquivoNF3e on the configured connection and fills DataGridView1 from
' the chosen filters.
Partial Public Class frmNF3e
    Inherits System.Windows.Forms.Form

	Private Sub frmNF3e_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
		Dim txtFileMalote As String = System.AppDomain.CurrentDomain.BaseDirectory & "TORROREX.INI"
		' An empty or missing value means no competence was passed, so the current filters stay as
		' they are.
		Dim CompetenciaMalote As String = Funcoes.INIRead(txtFileMalote, "MALOTE", "CompetenciaVindaMalote", "")
		If (Not (CompetenciaMalote.Trim.Length = 0)) Then
			txtDe.Value = CDate(CompetenciaMalote)
			' The end is the same date next month minus one day, so a first-of-month competence
			' covers exactly that month.
			txtAte.Value = CDate(CompetenciaMalote).AddMonths(1).AddDays(-1)
			cmbTipoMovimentoFiltro.SelectedIndex = cmbTipoMovimentoFiltro.FindString("Saída")
			Me.cmbStatusFiltro.SelectedIndex = cmbStatusFiltro.FindString("<todos os status>")
			' Activated fires every time the form regains focus, so the key is blanked here.
			' Otherwise each return to the form would reset the filters and reload again.
			Funcoes.INIWrite(txtFileMalote, "MALOTE", "CompetenciaVindaMalote", "")
			btnRefresh_Click(btnRefresh, e)
		End If
	End Sub

	Private Sub frmNF3e_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		lblStatusProgressBar.Visible = False
	End Sub

	Private Sub frmNF3e_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		Dim Arquivo As New RaldaTor.ArquivoNF3e
		Arquivo.DB.ConnectionString = My.Settings.ConnectionStringDB

		'atribui o primeiro dia do mes atual a primeira posicao do controle de período que filtra as notas a serem exibidas
		txtDe.Value = CDate("01/" & Format(Now, "MM/yyyy"))
		' The default period ends today.
		txtAte.Value = CDate(Format(Now, "dd/MM/yyyy"))

		DataGridView1.AutoGenerateColumns = True
		DataGridItens.AutoGenerateColumns = False
		cmbStatusFiltro.Items.Clear()
		cmbStatusFiltro.Items.Add("4-Processadas pela SEFAZ")
		cmbStatusFiltro.Items.Add("E-Canceladas via Evento")
		cmbStatusFiltro.Items.Add("<todos os status>")
		' Index 0 selects "4-Processadas pela SEFAZ".
		cmbStatusFiltro.SelectedIndex = 0

		cmbTipoMovimentoFiltro.Items.Clear()
		cmbTipoMovimentoFiltro.Items.Add("<todos>")
		cmbTipoMovimentoFiltro.Items.Add("Saída")
		cmbTipoMovimentoFiltro.Items.Add("Entrada")

		cmbTipoMovimentoFiltro.SelectedIndex = 0


		Arquivo.PopulaComboSerieNF3e(cmbSerieFiltro, Identificacao)
		cmbSerieFiltro.SelectedIndex = 0

		Funcoes.CriaComboUF(cmbUFEmitente, False)
		Funcoes.CriaComboUF(cmbUFDestinatario, False)
		Funcoes.CriaComboUF(cmbUFFatura, False)
		Arquivo.CriaComboFinalidadeNF3e(cmbFinalidadeNF3e)
		Arquivo.CriaComboTipoAcessante(cmbTipoAcessante)
		Arquivo.CriaComboClasseConsumo(cmbClasseConsumo)
		Arquivo.CriaComboSubClasseConsumo(cmbSubClasseConsumo)
		Arquivo.CriaComboTipoFaseLigacao(cmbTipoFaseLigacao)
		Arquivo.CriaComboGrupoTensao(cmbGrupoTensao)
		Arquivo.CriaComboModalidadeTarifa(cmbModalidadeTarifa)
		Arquivo.CriaComboMotivoSubstituicao(cmbMotivoSubstituicaoNF6Referenciada)

	End Sub

	Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
		Me.Close()
	End Sub

	Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
		LimpaTela(sender, e)
		Dim TfinalPeriodoEmissao As String
		Dim TinicioPeriodoEmissao As String = ""
		TfinalPeriodoEmissao = ""
		TinicioPeriodoEmissao = Format(txtDe.Value, "dd/MM/yyyy")
		TfinalPeriodoEmissao = Format(txtAte.Value, "dd/MM/yyyy")
		Try
			Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
			Application.DoEvents()
			Dim Arquivo As New RaldaTor.ArquivoNF3e
			Arquivo.DB.ConnectionString = My.Settings.ConnectionStringDB
			Dim StatusSELECIONADO As String = ""
			' The filter gets only the first character: "4", "E", or "<" for all statuses.
			StatusSELECIONADO = Mid(Me.cmbStatusFiltro.Text, 1, 1)
			' The movement type is also passed as one character: "<", "S" or "E".
			Arquivo.PopulaGridNotas(DataGridView1, StatusSELECIONADO, SerieEspecifico, NumeroEspecifico, Identificacao, TinicioPeriodoEmissao, TfinalPeriodoEmissao, cmbTipoMovimentoFiltro.Text.Substring(0, 1), ProdutoEfetivado)
			' Formatting runs only when the query produced columns.
			If (DataGridView1.Columns.Count <> 0) Then
				FormataDataGridNF3e()
			End If
			Dim T As Integer = 0
			Dim C As Integer = 0
			Dim X As Integer = 0
			Dim Y As Integer = 0
			T = DataGridView1.Rows.Count
			Dim T1 As String = ""
			' The count message and the first-row selection happen only when at least one note was
			' returned.
			If (DataGridView1.Rows.Count <> 0) Then
				T1 = vbNewLine & " -> Qtde Total de Notas: " & CStr(DataGridView1.Rows.Count)
			End If

			If (Not (T1.Trim.Length = 0)) Then
				MsgBox(T1, MsgBoxStyle.Information, "MENSAGEM")
				If (DataGridView1.Rows.Count > 0) Then
					DataGridView1.Rows(0).Selected = True
				End If
			End If
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
		Finally
			' The cursor is restored whether or not the load failed.
			Me.Cursor = Cursors.Default
		End Try
	End Sub

End Class
