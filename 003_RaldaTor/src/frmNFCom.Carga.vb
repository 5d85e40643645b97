' Lists NFCom notes for a date period filtered by status, movement type and series, and clears the
' detail fields whenever the list is reloaded. Load fills the filter and detail combos and sets
' the period from the first day of the current month to today. On activation, a month left in the
' MALOTE section of an INI file beside the executable sets the filters and reloads the list once.
' btnRefresh_Click runs LimpaTela, then asks ArquivoNFCom.PopulaGridNotas to fill DataGridView1,
' formats its columns and shows how many notes came back.
Imports System.Net.Mail
Imports System.Data.SqlClient

Partial Public Class frmNFCom
    Inherits System.Windows.Forms.Form

    Private Sub frmNFCom_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim TORROREXMonitorINIPathFile As String
        Dim CompetenciaVindoMalote As String

        TORROREXMonitorINIPathFile = (AppDomain.CurrentDomain.BaseDirectory) & "TORROREX.INI"
        CompetenciaVindoMalote = Funcoes.INIRead(TORROREXMonitorINIPathFile, "MALOTE", "CompetenciaVindaMalote", "")
        ' An empty or missing INI value means no pending request, and the form keeps its current
        ' filters.
        If Not CompetenciaVindoMalote.Trim.Length = 0 Then
            txtDe.Value = CDate(CompetenciaVindoMalote)
            ' Covers the whole month. A first-of-month value moves forward one month and then back
            ' one day, so a 30-day month gives day 1 through day 30.
            txtAte.Value = CDate(CompetenciaVindoMalote).AddMonths(1).AddDays(-1)

            ' FindString matches by prefix and returns -1 when nothing matches, which leaves the
            ' combo with no selection.
            cmbTipoMovimentoFiltro.SelectedIndex = cmbTipoMovimentoFiltro.FindString("Saída")
            cmbStatusFiltro.SelectedIndex = cmbStatusFiltro.FindString("<todos os status>")

            ' The value is blanked before the refresh so that later Activated events, raised each
            ' time the form regains focus, do not reload the list again.
            Funcoes.INIWrite(TORROREXMonitorINIPathFile, "MALOTE", "CompetenciaVindaMalote", "")

            btnRefresh_Click(btnRefresh, e)
        End If
    End Sub

    Private Sub frmNFCom_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        lblStatusProgressBar.Visible = False
    End Sub

    Private Sub frmNFCom_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim NFCom_1 As New ArquivoNFCom()
        ' This instance is used only to fill the combos below. btnRefresh_Click creates its own
        ' instance for the query.
        NFCom_1.DB.ConnectionString = My.Settings.ConnectionStringDB

        ' The date is built as a day-first string and parsed by CDate under the current culture,
        ' so this parse relies on a day/month/year culture.
        txtDe.Value = CDate("01/" & Format(Now, "MM/yyyy"))
        txtAte.Value = CDate(Format(Now, "dd/MM/yyyy"))

        cmbStatusFiltro.Items.Clear()
        ' Only the first character of each item reaches the query ("4", "E", or "<" for all),
        ' because btnRefresh_Click takes Mid(Text, 1, 1).
        cmbStatusFiltro.Items.Add("4-Processadas pela SEFAZ")
        cmbStatusFiltro.Items.Add("E-Canceladas via Evento")
        cmbStatusFiltro.Items.Add("<todos os status>")
        cmbStatusFiltro.SelectedIndex = 0

        cmbTipoMovimentoFiltro.Items.Clear()
        ' btnRefresh_Click passes only the first character of these items: "<", "S" or "E".
        cmbTipoMovimentoFiltro.Items.Add("<todos>")
        cmbTipoMovimentoFiltro.Items.Add("Saída")
        cmbTipoMovimentoFiltro.Items.Add("Entrada")
        cmbTipoMovimentoFiltro.SelectedIndex = 0

        NFCom_1.PopulaComboSerieNFCom(cmbSerieFiltro, Identificacao)
        cmbSerieFiltro.SelectedIndex = 0

        ' The note list takes its columns from whatever the query returns. The item grid does not
        ' generate its own columns.
        DataGridView1.AutoGenerateColumns = True
        DataGridItens.AutoGenerateColumns = False

        Funcoes.CriaComboUF(cmbUFEmitente, False)
        Funcoes.CriaComboUF(cmbUFDestinatario, False)
        Funcoes.CriaComboUF(cmbUFFatura, False)

        NFCom_1.CriaComboFinalidadeNFCom(cmbFinalidadeNFCom)
        NFCom_1.CriaComboTipoFaturamento(cmbTipoFaturamentoNFCom)
        NFCom_1.CriaComboTipoAssinante(cmbTipoAssinante)
        NFCom_1.CriaComboTipoServicoUtilizado(cmbTipoServicoUtilizado)
        NFCom_1.CriaComboMotivoSubstituicao(cmbMotivoSubstituicaoNFReferenciada)

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Dim Mensagem As String
        Dim De As String
        Dim Ate As String
        Dim TotalNotas As Integer
        Dim TotalProcessadas As Integer
        Dim TotalCanceladas As Integer
        Dim TotalDenegadas As Integer
        Dim StatusNFCom As String
        Dim NFCom_1 As ArquivoNFCom

        ' Clears the detail panels first, so data from a note selected earlier is not left on
        ' screen beside the new list.
        LimpaTela(sender, e)

        De = ""
        Ate = ""

        De = Format(txtDe.Value, "dd/MM/yyyy")
        Ate = Format(txtAte.Value, "dd/MM/yyyy")

        Try
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()

            NFCom_1 = New ArquivoNFCom()
            NFCom_1.DB.ConnectionString = My.Settings.ConnectionStringDB

            StatusNFCom = ""
            StatusNFCom = Mid(cmbStatusFiltro.Text, 1, 1)

            ' The period is passed as dd/MM/yyyy strings. SerieEspecifico, NumeroEspecifico,
            ' Identificacao and ProdutoEfetivado are passed through unchanged.
            NFCom_1.PopulaGridNotas(DataGridView1, StatusNFCom, SerieEspecifico, NumeroEspecifico, Identificacao, De, Ate, cmbTipoMovimentoFiltro.Text.Substring(0, 1), ProdutoEfetivado)

            ' Formatting runs only when the grid has columns, which happens once a result has been
            ' bound.
            If DataGridView1.Columns.Count <> 0 Then
                FormataDataGridNFCom()
            End If

            TotalNotas = 0
            TotalProcessadas = 0
            TotalCanceladas = 0
            TotalDenegadas = 0

            TotalNotas = DataGridView1.Rows.Count
            Mensagem = ""
            ' An empty result shows no message and selects no row.
            If Not DataGridView1.Rows.Count = 0 Then
                Mensagem = vbCrLf & " -> Qtde Total de Notas: " & DataGridView1.Rows.Count
            End If
            If Not Mensagem.Trim.Length = 0 Then
                MsgBox(Mensagem, MsgBoxStyle.Information, "MENSAGEM")

                If DataGridView1.Rows.Count > 0 Then
                    ' Selecting the first row highlights a note straight away after the count is
                    ' shown.
                    DataGridView1.Rows(0).Selected = True
                End If
            End If

        Catch ex As Exception
            ' Any failure in the query or in formatting is shown to the user. The Finally block
            ' still restores the cursor.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub LimpaTela(sender As System.Object, e As System.EventArgs)
        txtChaveAcessoNFCom.Text = ""
        txtNumeroNFCom.Text = ""
        txtSerie.Text = ""
        txtDataEmissao.Text = ""
        cmbFinalidadeNFCom.SelectedIndex = -1
        cmbTipoFaturamentoNFCom.SelectedIndex = -1
        chkIndicadorServicoPrePago.Checked = False

        'Dados do Emitente
        txtCNPJCPFEmitente.Text = ""
        txtRazaoSocialEmitente.Text = ""
        txtEnderecoEmitente.Text = ""
        txtNroEmitente.Text = ""
        txtBairroEmitente.Text = ""
        txtComplementoEmitente.Text = ""
        txtCodigoCidadeEmitente.Text = ""
        txtCidadeEmitente.Text = ""
        txtCEPEmitente.Text = ""
        ' The UF combos go back to "SP" rather than to no selection.
        cmbUFEmitente.SelectedValue = "SP"

        'Dados do Destinatário
        txtCNPJCPFDestinatario.Text = ""
        txtRazaoSocialDestinatario.Text = ""
        txtEnderecoDestinatario.Text = ""
        txtNroDestinatario.Text = ""
        txtBairroDestinatario.Text = ""
        txtComplementoDestinatario.Text = ""
        txtCodigoCidadeDestinatario.Text = ""
        txtCidadeDestinatario.Text = ""
        txtCEPDestinatario.Text = ""
        cmbUFDestinatario.SelectedValue = "SP"
        txtIdentificacaoAssinante.Text = ""
        cmbTipoAssinante.SelectedIndex = -1
        cmbTipoServicoUtilizado.SelectedIndex = -1

        'NF Referenciada
        txtChaveAcessoNFComReferenciada.Text = ""
        txtCNPJEmitenteNFReferenciada.Text = ""
        txtModeloNFReferenciada.Text = ""
        txtSerieNFReferenciada.Text = ""
        txtNumeroNFReferenciada.Text = ""
        txtCompetenciaEmissaoNFReferenciada.Text = ""
        txtHash115NFReferenciada.Text = ""
        cmbMotivoSubstituicaoNFReferenciada.SelectedValue = -1

        'Fatura do Serviço
        txtCompetenciaFatura.Text = ""
        txtDataVencimentoFatura.Text = ""
        txtDataPeriodoUsoInicialFatura.Text = ""
        txtDataPeriodoUsoFinalFatura.Text = ""
        txtEnderecoFatura.Text = ""
        txtNroEnderecoFatura.Text = ""
        txtBairroFatura.Text = ""
        txtComplementoFatura.Text = ""
        txtCodigoCidadeFatura.Text = ""
        txtCidadeFatura.Text = ""
        txtCEPFatura.Text = ""
        cmbUFFatura.SelectedValue = "SP"

        'Informações Adicionais
        txtObsFisco.Text = ""
        txtObsContribuinte1.Text = ""
        txtObsContribuinte2.Text = ""
        txtObsContribuinte3.Text = ""
        txtObsContribuinte4.Text = ""
        txtObsContribuinte5.Text = ""

        'Totais
        txtTotalProduto.Text = ""
        txtTotalBaseICMS.Text = ""
        txtTotalICMS.Text = ""
        txtTotalICMSDesonerado.Text = ""
        txtTotalFCP.Text = ""
        txtTotalPIS.Text = ""
        txtTotalCOFINS.Text = ""
        txtTotalFUST.Text = ""
        txtTotalFUNTTEL.Text = ""
        txtTotalPISRetido.Text = ""
        txtTotalCOFINSRetido.Text = ""
        txtTotalCSLLRetida.Text = ""
        txtTotalIRRFRetido.Text = ""
        txtTotaDesconto.Text = ""
        txtTotalOutros.Text = ""
        txtValorTotal.Text = ""

        txtDataHoraImpSPED.Text = ""
        txtUsuarioImpSPED.Text = ""

        ' The grid is unbound before Rows.Clear, because clearing the rows of a data-bound
        ' DataGridView throws. Its columns are also removed so the next note's items start from an
        ' empty grid.
        DataGridItens.DataSource = Nothing
        DataGridItens.Rows.Clear()
        DataGridItens.Columns.Clear()

        ' Loads a blank page so the browser no longer shows the previous note.
        WebBrowser1.Navigate("about:Blank")

    End Sub

End Class
