' Shows, edits and stores a record's revenue and payroll for the twelve months before a chosen
' competence, from 2018 onward, and runs the Simples Nacional calculation and print through
' CalculoSimplesNacional. Load sets the competence and calls RefreshTela, which fills the three
' grids, formats them and totals them. The anexo radio buttons rebuild the sub-option checklist.
' btnContinuar_Click turns the checked radio and sub-option into an anexo number and a
' classification, calculates, and shows the result lines on the results tab built by
' AddColunasGrid. btnCalcular_Click chains recovery, saving, calculation, refresh and printing.
' All of them share CaixaEntrada, dtpCompetencia, chkConsolidado and
' MySettingsEstaServidorHistorico.
Imports TORROREXAcessoDados.Diversos
Imports TORROREX_DateTimePicker.Funcoes
Imports TorreNo.TORROREXConexao
Imports TORROREXFuncoes
Imports TORROREXAcessoDados.ModuloTORROREX
Imports TORROREXAcessoDados
Imports RaldaTor

Public Class frmCalculoSimplesNacional2018

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Identifier of the record the form works on. Load reads it at once, so the caller must set it
    ''' before the form is shown. Every populate, save, calculate and print call passes it on.
    ''' </summary>
    Public CaixaEntrada As String
    ''' <summary>
    ''' Only the value "S" matters: it makes btnCalcular_Click and btnSalvar_Click stop with a
    ''' message before any data is touched.
    ''' </summary>
    Public MySettingsEstaServidorHistorico As String
    ''' <summary>
    ''' Login passed to SalvarFaturamento and CalculaImposto; it is not checked here.
    ''' </summary>
    Public MySettingsUsuarioLogin As String
    Public Ano As String = ""
    Public Mes As String = ""
    ''' <summary>
    ''' Read by btnImprimir_Click and btnCalcular_Click. btnContinuar_Click works on its own local
    ''' variables instead, and RetornaAnexo writes only to the variable passed to it.
    ''' </summary>
    Dim Anexo As String = "" 'Indice da classificação principal do anexo
    ''' <summary>
    ''' RetornaAba's ByRef parameter has the same name and shadows this field, so that method fills
    ''' the caller's variable, not this one. The field is what btnImprimir_Click and
    ''' btnCalcular_Click pass on.
    ''' </summary>
    Dim Aba As String = "" 'Classificação que compoem um subanexo, ou que compoem o cadastro que o contribuinte possui que abrange mais de uma Classificação. Essa variável deve ser trabalhada em forma de lista, pois pode haver mais de uma classificação para cada CaixaEntradaID
    Dim AnexoCadastro As String = ""
    Dim IndAtivSPEDFederal As String = "" ' O que vem preenchido na tabela Cacixas (IndAtivPrincipalSPEDFederal)
    Dim IndAtivAnexo As String = "" 'O que vem preenchido na tabela CaixaEntradaSimplesNacional (Anexo).
    ''' <summary>
    ''' When True, RefreshTela keeps btnSalvar disabled whatever the consolidated box says.
    ''' btnSalvar_Click does not read it, so the rule lives only in the button's Enabled state.
    ''' </summary>
    Dim OperacaoProibida As Boolean = False
    Private LinhaAtual As Integer = 0
    Dim DataSet As DataSet
    ''' <summary>
    ''' Built in Load as "01/" plus the value from BuscaPrimeiraCompetencia. FormataDataGrid parses
    ''' it with Convert.ToDateTime as the cut-off date from which grid rows become read-only.
    ''' </summary>
    Dim PrimeiraCompetencia As String = ""
    Private DB As New OleDb.OleDbConnection
    Private cmd As New OleDb.OleDbCommand
    Dim objTran As OleDb.OleDbTransaction
    Private RS As OleDb.OleDbDataReader
    Private SQL As String

    Private Sub frmConsultaDeAnexos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.rdbAnexoI.Checked = True

        ' The results tab stays out of the TabControl until btnContinuar_Click has results.
        ' MontaTelaValores adds it back, and TabControl1_SelectedIndexChanged removes it again
        ' when another tab is chosen.
        TabControl1.TabPages.Remove(tabCalculos)

        Dim Calculo As New CalculoSimplesNacional

        ' The "MM/yyyy" text converts to the first day of the current month. This is a provisional
        ' value, replaced below once the current competence is read.
        dtpCompetencia.Value = Format(Now, "MM/yyyy")

        Calculo.PopulaCmbCaixaEntradas(Me.cmbCaixaEntrada, CaixaEntrada)
        Calculo.BuscaAnexoPadrao(CaixaEntrada, IndAtivAnexo, IndAtivSPEDFederal)

        ' Prefixing "01/" lets FormataDataGrid compare it as a full date against the grid rows.
        PrimeiraCompetencia = "01/" & Calculo.BuscaPrimeiraCompetencia(CaixaEntrada)

        ' These locals shadow the public Ano and Mes fields, so CompetenciaAtual fills only the
        ' locals and the fields stay unchanged.
        Dim Ano As String = ""
        Dim Mes As String = ""

        Dim SPEDCompetencia As New TSPEDCompetencia(ConnectionStringDB)

        SPEDCompetencia.CompetenciaAtual(CaixaEntrada, Ano, Mes)

        ' Ano is a String compared with a number, so VB compares it numerically. Any year up to
        ' 2017 is lifted to 2018 while the month is kept, e.g. competence 05/2016 opens as
        ' 05/2018.
        If Ano <= 2017 Then
            Ano = 2018
        End If

        ' CDate parses the text with the current culture, which has to read day first for
        ' "01/05/2018" to mean 1 May 2018.
        dtpCompetencia.Value = CDate("01/" & Mes & "/" & Ano)

        RefreshTela()

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshTela()
    End Sub

    Private Sub RefreshTela()

        Dim Msg As String

        ' Competences before 2018 are refused with a message, and the grids keep their previous
        ' contents.
        If dtpCompetencia.Value.Year <= 2017 Then

            Msg = ""
            Msg = "Essa tela realiza cálculos e operações SOMENTE a partir de 2018."
            Msg = Msg & vbNewLine
            Msg = Msg & "Para calcular anos anteriores, informe a competência na tela inicial, reabrindo o Simples Nacional."
            MsgBox(Msg, MsgBoxStyle.Critical, "ATENÇÃO")

            Exit Sub

        End If

        Dim Calculo As New CalculoSimplesNacional
        Dim DataUltimoDiaMesAnterior As Date
        Dim DataPrimeiroDiaMesAnterior As Date

        ' Twelve months back, formatted as "MM/yyyy" and converted back to Date, which yields the
        ' first day of that month: competence 03/2019 gives 01/03/2018.
        DataPrimeiroDiaMesAnterior = (dtpCompetencia.Value.AddMonths(-12)).ToString("MM/yyyy")
        ' Last day of the month before the competence; the year drops by one only in January. For
        ' 03/2019 this is year 2019, month 2, giving 28/02/2019. For 01/2019 it is year 2018,
        ' month 12, giving 31/12/2018. With the start date this spans the twelve months before the
        ' competence.
        DataUltimoDiaMesAnterior = Func_Ultimo_Dia_Mes(IIf(dtpCompetencia.Value.Month = 1, dtpCompetencia.Value.AddYears(-1).Year, dtpCompetencia.Value.Year), dtpCompetencia.Value.AddMonths(-1).Month)

        ' When PopulaGridFaturamento returns False, CriaLinhasDataGrid puts twelve zero rows in
        ' the grid so it can still be filled in. FormataDataGrid runs in both cases and needs the
        ' Data and Valor columns.
        If Not Calculo.PopulaGridFaturamento(dtgFaturamento, DataPrimeiroDiaMesAnterior, DataUltimoDiaMesAnterior, CaixaEntrada, chkConsolidado.Checked, dtpCompetencia) Then
            CriaLinhasDataGrid(dtgFaturamento)
        End If
        FormataDataGrid(dtgFaturamento)

        If Not Calculo.PopulaGridFolhaPgto(dtgFolhaPgto, CaixaEntrada, chkConsolidado.Checked) Then
            CriaLinhasDataGrid(dtgFolhaPgto)
        End If
        FormataDataGrid(dtgFolhaPgto)

        ' The annual grid gets no fallback rows when population fails; it is only formatted.
        If Not Calculo.PopulaGridFaturamentoAnoAnterior(dtgFaturamentoAnual, DataPrimeiroDiaMesAnterior, DataUltimoDiaMesAnterior, CaixaEntrada, chkConsolidado.Checked, dtpCompetencia) Then

        End If
        FormataDataGrid(dtgFaturamentoAnual)

        ' Saving is enabled only for a non-consolidated view while OperacaoProibida is False.
        ' btnSalvar_Click also refuses consolidated values on its own.
        If Not OperacaoProibida Then
            If Not chkConsolidado.Checked Then
                btnSalvar.Enabled = True
            Else
                btnSalvar.Enabled = False
            End If
        Else
            btnSalvar.Enabled = False
        End If


        ' Totals are read from the grids after they are filled, so they match the screen,
        ' including any zero fallback rows.
        CalculaTotaisGridFaturamento()


    End Sub

    Private Sub CalculaTotaisGridFaturamento()

        Dim i As Integer

        Dim TotalFaturamento As Decimal = 0
        Dim TotalFolhaPgto As Decimal = 0
        Dim TotalFaturamentoAnual As Decimal = 0

        ' Each Valor cell converts implicitly to Decimal, so text such as "0,00" from
        ' CriaLinhasDataGrid is parsed with the current culture. An empty grid gives a total of 0.
        For i = 0 To dtgFaturamento.RowCount - 1
            TotalFaturamento += dtgFaturamento.Rows(i).Cells("Valor").Value
        Next

        For i = 0 To dtgFolhaPgto.RowCount - 1
            TotalFolhaPgto += dtgFolhaPgto.Rows(i).Cells("Valor").Value
        Next

        For i = 0 To dtgFaturamentoAnual.RowCount - 1
            TotalFaturamentoAnual += dtgFaturamentoAnual.Rows(i).Cells("Valor").Value
        Next

        ' Two decimals, leading zero, no parentheses for negatives and digit grouping: 1234567.5
        ' shows as R$1.234.567,50 under a Brazilian culture.
        lblTotalFaturamento.Text = "R$" & FormatNumber(TotalFaturamento, 2, TriState.True, TriState.False, TriState.True)
        lblTotalFolhaPgto.Text = "R$" & FormatNumber(TotalFolhaPgto, 2, TriState.True, TriState.False, TriState.True)
        lblTotalAnual.Text = "R$" & FormatNumber(TotalFaturamentoAnual, 2, TriState.True, TriState.False, TriState.True)

    End Sub

    Private Sub FormataDataGrid(ByRef dtg As DataGridView)

        Dim x As Integer

        ' Origem is hidden only when the source provides it; grids built by CriaLinhasDataGrid
        ' don't have it.
        If dtg.Columns.Contains("Origem") Then
            dtg.Columns("Origem").Visible = False
        End If

        'Bloqueia a edição das linhas das competências já salvas na base de faturamentos
        For Each row As DataGridViewRow In dtg.Rows

            ' Data holds "MM/yyyy", so "01/" is prefixed to form a full date. With
            ' PrimeiraCompetencia "01/05/2018", a row "07/2018" becomes read-only while "03/2018"
            ' stays editable.
            If Convert.ToDateTime("01/" & row.Cells("Data").Value) >= Convert.ToDateTime(PrimeiraCompetencia) Then
                row.ReadOnly = True
            End If

        Next

        dtg.AllowUserToAddRows = False
        dtg.AllowUserToDeleteRows = False
        dtg.AllowUserToResizeColumns = True
        dtg.AllowUserToResizeRows = False
        Dim cs As New DataGridViewCellStyle()
        cs.BackColor = Color.FromArgb(216, 228, 248)
        dtg.AlternatingRowsDefaultCellStyle = cs
        dtg.MultiSelect = False
        dtg.SelectionMode = DataGridViewSelectionMode.CellSelect
        dtg.RowHeadersVisible = False

        ' The last column fills the remaining width; the others size to their content.
        For x = 0 To dtg.ColumnCount - 1
            If x = dtg.ColumnCount - 1 Then
                dtg.Columns(x).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dtg.Columns(x).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End If
            dtg.Columns(x).SortMode = DataGridViewColumnSortMode.Automatic

        Next
        dtg.Columns("Data").ReadOnly = True ' A primeira coluna sempre será apenas Leitura.
        dtg.Columns("Data").HeaderText = "Mês/Ano"
        ' Valor becomes editable with currency format "c" only outside consolidated mode. In
        ' consolidated mode the column keeps whatever read-only state and format it already had.
        If Not chkConsolidado.Checked Then
            dtg.Columns("Valor").ReadOnly = False
            dtg.Columns("Valor").DefaultCellStyle.Format = "c"
        End If

        dtg.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dtg.Columns("Valor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

    End Sub

    Private Sub CriaLinhasDataGrid(ByRef dtg As DataGridView)

        Dim cs As DataGridViewCellStyle
        Dim x As Integer
        Dim colData As DataGridViewTextBoxColumn
        Dim ColValor As DataGridViewTextBoxColumn

        ' When the grid is bound, its DataSource is cast to DataSet and rows go into the first
        ' table; otherwise rows are added to the grid itself.
        Dim ds As DataSet = CType(dtg.DataSource, DataSet)

        Dim row(1) As Object

        ' An unbound grid with no columns gets Data and Valor first, since the steps below and
        ' FormataDataGrid look them up by name.
        If dtg.Columns.Count = 0 Then
            colData = New DataGridViewTextBoxColumn
            ColValor = New DataGridViewTextBoxColumn
            colData.Name = "Data"
            ColValor.Name = "Valor"
            dtg.Columns.Add(colData)
            dtg.Columns.Add(ColValor)
        End If


        ' Rows run from the month before the competence back twelve months, newest first:
        ' competence 03/2019 gives 02/2019, 01/2019 … 03/2018, each with the text "0,00".
        For x = 1 To 12
            row(0) = Format(dtpCompetencia.Value.AddMonths(-x), "MM/yyyy")
            row(1) = "0,00"
            If dtg.DataSource IsNot Nothing Then
                ds.Tables(0).Rows.Add(row)
            Else
                dtg.Rows.Add(row)
            End If

        Next

        dtg.ScrollBars = ScrollBars.Both
        dtg.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        dtg.AllowUserToDeleteRows = False
        dtg.AllowUserToResizeColumns = True
        dtg.AllowUserToResizeRows = False
        cs = New DataGridViewCellStyle()
        cs.BackColor = Color.FromArgb(216, 228, 248)
        dtg.AlternatingRowsDefaultCellStyle = cs
        dtg.RowHeadersVisible = False

        For x = 0 To dtg.ColumnCount - 1
            If x = dtg.ColumnCount - 1 Then
                dtg.Columns(x).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dtg.Columns(x).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End If
            dtg.Columns(x).SortMode = DataGridViewColumnSortMode.Automatic

        Next
        dtg.Columns("Data").ReadOnly = True ' A primeira coluna sempre será apenas Leitura.
        dtg.Columns("Data").HeaderText = "Mês/Ano"
        ' No currency format is set here; RefreshTela runs FormataDataGrid right afterwards, which
        ' adds it.
        If Not chkConsolidado.Checked Then
            dtg.Columns("Valor").ReadOnly = False
        End If

        dtg.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dtg.Columns("Valor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

    End Sub

    Function Func_Ultimo_Dia_Mes(ByVal Ano As String, ByVal Mes As String) As Date
        Dim dt_Data As Date
        ' Takes the first day of the month, adds a month and steps back a day, which covers month
        ' lengths and leap years: (2020, 2) gives 01/03/2020 minus one day, 29/02/2020. DateSerial
        ' converts the String arguments to numbers.
        dt_Data = DateAdd("m", 1, DateSerial(Ano, Mes, 1))
        dt_Data = DateAdd("d", -1, dt_Data)
        Func_Ultimo_Dia_Mes = dt_Data
    End Function

    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click

        Dim Msg As String

        ' Same pre-2018 guard as RefreshTela.
        If dtpCompetencia.Value.Year <= 2017 Then

            Msg = ""
            Msg = "Essa tela imprime o Simples Nacional SOMENTE a partir de 2018."
            Msg = Msg & vbNewLine
            Msg = Msg & "Para anos anteriores, informe a competência na tela inicial, reabrindo o Simples Nacional."
            MsgBox(Msg, MsgBoxStyle.Critical, "ATENÇÃO")

            Exit Sub

        End If

        ' Answering No stops before any data is read.
        If MsgBox("Deseja imprimir as receitas?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim Calculo As New CalculoSimplesNacional
        Dim DataPrimeiroDiaMesAnterior, DataUltimoDiaMesAnterior As Date
        ' Same twelve-month window as RefreshTela.
        DataPrimeiroDiaMesAnterior = (dtpCompetencia.Value.AddMonths(-12)).ToString("MM/yyyy")
        DataUltimoDiaMesAnterior = Func_Ultimo_Dia_Mes(IIf(dtpCompetencia.Value.Month = 1, dtpCompetencia.Value.AddYears(-1).Year, dtpCompetencia.Value.Year), dtpCompetencia.Value.AddMonths(-1).Month)
        Dim Mensagem2 As String = ""

        ' Passes the form-level Anexo and Aba fields, not the values chosen in btnContinuar_Click.
        ' On failure ImprimeReceitas2018 fills Mensagem2, which is shown.
        If Not Calculo.ImprimeReceitas2018(dtpCompetencia.Value.Year, dtpCompetencia.Value.Month, CaixaEntrada, Anexo, Aba, DataPrimeiroDiaMesAnterior, DataUltimoDiaMesAnterior, dtpCompetencia, Mensagem2) Then
            MsgBox(Mensagem2, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Else
            'Se quiser gerar alguma mensagem de sucesso na execução de calculo,verifique o resultado com uma condição e imprima aqui.
        End If

    End Sub

    Private Sub btnCalcular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcular.Click

        Dim Calculo As New CalculoSimplesNacional

        ' Checked before the chained handlers run, so nothing is recovered or saved on the
        ' historical database.
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Order matters: previous revenue is first recovered into the grid, which happens only
        ' when tabAcumulado is selected. Then both grids are saved, and then the tax is
        ' calculated. btnSalvar_Click can return without saving, for example in consolidated mode,
        ' and the calculation still runs.
        Call btnFaturamento_Click(sender, e)
        Call btnSalvar_Click(sender, e)

        Dim DataSet As New DataSet

        ' Unlike the call in btnContinuar_Click, this passes True as the last argument and the
        ' form-level Anexo and Aba instead of the on-screen choice.
        If Not Calculo.CalculaImposto(CaixaEntrada, dtpCompetencia.Value.Year, dtpCompetencia.Value.Month, MySettingsUsuarioLogin, DataSet, Anexo, Aba, True) Then
            Exit Sub
        Else
            ' On success the grids are reloaded and the print routine asks its own confirmation;
            ' the success message comes last.
            RefreshTela()
            Call btnImprimir_Click(sender, e)
            MsgBox("Calculo efetuado com sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

    End Sub

    Private Sub btnFaturamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFaturamento.Click

        ' Does nothing unless the tabAcumulado page is selected, also when called from
        ' btnCalcular_Click.
        If TabControl1.SelectedTab.Name = "tabAcumulado" Then

            Dim Calculo As New CalculoSimplesNacional
            Dim DataPrimeiroDiaMesAnterior As Date
            Dim DataUltimoDiaMesAnterior As Date
            DataPrimeiroDiaMesAnterior = (dtpCompetencia.Value.AddMonths(-12)).ToString("MM/yyyy")
            DataUltimoDiaMesAnterior = Func_Ultimo_Dia_Mes(IIf(dtpCompetencia.Value.Month = 1, dtpCompetencia.Value.AddYears(-1).Year, dtpCompetencia.Value.Year), dtpCompetencia.Value.AddMonths(-1).Month)

            ' Here the record comes before the dates, unlike the Popula calls in RefreshTela.
            Calculo.RecuperaFaturamentoAnteriores(dtgFaturamento, CaixaEntrada, DataPrimeiroDiaMesAnterior, DataUltimoDiaMesAnterior, chkConsolidado.Checked)

        End If

    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click

        'Salva o faturamento e as folhas de pagamento

        If dtgFaturamento.Rows.Count = 0 Or dtgFolhaPgto.Rows.Count = 0 Then
            ' Returns silently when either grid has no rows.
            Exit Sub
        End If

        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta conexão é com o database histórico. Funcionalidade não disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Needed even though RefreshTela disables the button in consolidated mode, because
        ' btnCalcular_Click calls this handler directly and a direct call ignores Enabled.
        If chkConsolidado.Checked Then
            MsgBox("Os valores de faturamento não podem ser salvos consolidados!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim Calculo As New CalculoSimplesNacional

        ' Revenue grid first, then payroll grid, both under the same record identifier.
        Calculo.SalvarFaturamento(dtgFaturamento, CaixaEntrada, MySettingsUsuarioLogin)
        Calculo.SalvarFolhaPgto(dtgFolhaPgto, CaixaEntrada)

    End Sub

    Private Sub rdbOutrosAnexosG_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    rdbOutrosAnexosG.CheckedChanged, _
    rdbOutrosAnexosH.CheckedChanged, _
    rdbOutrosAnexosI.CheckedChanged, _
    rdbOutrosAnexosJ.CheckedChanged, _
    rdbOutrosAnexosK.CheckedChanged, _
    rdbOutrosAnexosL.CheckedChanged, _
    rdbOutrosAnexosM.CheckedChanged, _
    rdbAnexoI.CheckedChanged, _
    rdbAnexoII.CheckedChanged

        ' The list is rebuilt from scratch on every change. CheckedChanged fires both for the
        ' radio being cleared and for the one being set, and each run builds the list for
        ' whichever radio is checked at that moment. Choosing a radio not handled here, such as
        ' rdbAnexoIE or rdbOutrosAnexosE, leaves the list empty: the cleared radio's event clears
        ' it, and no branch matches.
        If cklbSubAnexos.Items.Count > 0 Then
            cklbSubAnexos.Items.Clear()
        End If

        If rdbAnexoI.Checked Or rdbAnexoII.Checked Then

            cklbSubAnexos.Items.Add("Sem substituição tributária/tributação monofásica/antecipação com encerramento de tributação (o substituto tributário do ICMS deve utilizar essa opção)")
            cklbSubAnexos.Items.Add("Com substituição tributária/tributação monofásica/antecipação com encerramento de tributação (o substituído tributário do ICMS deve utilizar essa opção)")

        ElseIf rdbOutrosAnexosG.Checked Then

            ' For these radios the position only becomes the sub-index appended to the radio's
            ' letter, such as "G3". AjustaVisaoColunas lists no such value, so their tax columns
            ' stay hidden.
            cklbSubAnexos.Items.Add("Escritórios de serviços contábeis autorizados pela legislação municipal a pagar o ISS em valor fixo em guia do Município")
            cklbSubAnexos.Items.Add("Sujeitos ao fator 'r', sem retenção/substituição tributária de ISS, com ISS devido a outro(s) Município(s)")
            cklbSubAnexos.Items.Add("Sujeitos ao fator 'r', sem retenção/substituição tributária de ISS, com ISS devido ao próprio Município do estabelecimento")
            cklbSubAnexos.Items.Add("Sujeitos ao fator 'r', com retenção/substituição tributária de ISS")
            cklbSubAnexos.Items.Add("Não sujeitos ao fator 'r' e tributados pelo Anexo III, sem retenção/substituição tributária de ISS, com ISS devido a outro(s) Município(s)")
            cklbSubAnexos.Items.Add("Não sujeitos ao fator 'r' e tributados pelo Anexo III, sem retenção/substituição tributária de ISS, com ISS devido ao próprio Município do estabelecimento")
            cklbSubAnexos.Items.Add("Não sujeitos ao fator 'r' e tributados pelo Anexo III, com retenção/substituição tributária de ISS")
            cklbSubAnexos.Items.Add("Sujeitos ao Anexo IV, sem retenção/substituição tributária de ISS, com ISS devido a outro(s) Município(s)")
            cklbSubAnexos.Items.Add("Sujeitos ao Anexo IV, sem retenção/substituição tributária de ISS, com ISS devido ao próprio Município do estabelecimento")
            cklbSubAnexos.Items.Add("Sujeitos ao Anexo IV, com retenção/substituição tributária de ISS")

        ElseIf rdbOutrosAnexosH.Checked Then

            cklbSubAnexos.Items.Add("Serviços da área da construção civil relacionados nos subitens 7.02 e 7.05 da lista anexa à LC 116/2003 e tributados pelo Anexo III, sem retenção/substituição tributária de ISS, com ISS devido a outro(s) Município(s)")
            cklbSubAnexos.Items.Add("Serviços da área da construção civil relacionados nos subitens 7.02 e 7.05 da lista anexa à LC 116/2003 e tributados pelo Anexo III, sem retenção/substituição tributária de ISS, com ISS devido ao próprio Município do estabelecimento")
            cklbSubAnexos.Items.Add("Serviços da área da construção civil relacionados nos subitens 7.02 e 7.05 da lista anexa à LC 116/2003 e tributados pelo Anexo III, com retenção/substituição tributária de ISS")
            cklbSubAnexos.Items.Add("Serviços da área da construção civil relacionados nos subitens 7.02 e 7.05 da lista anexa à LC 116/2003 e tributados pelo Anexo IV, sem retenção/substituição tributária de ISS, com ISS devido a outro(s) Município(s)")
            cklbSubAnexos.Items.Add("Serviços da área da construção civil relacionados nos subitens 7.02 e 7.05 da lista anexa à LC 116/2003 e tributados pelo Anexo IV, sem retenção/substituição tributária de ISS, com ISS devido ao próprio Município do estabelecimento")
            cklbSubAnexos.Items.Add("Serviços da área da construção civil relacionados nos subitens 7.02 e 7.05 da lista anexa à LC 116/2003 e tributados pelo Anexo IV, com retenção/substituição tributária de ISS")
            cklbSubAnexos.Items.Add("Serviços de transporte coletivo municipal rodoviário, metroviário, ferroviário e aquaviário de passageiros, sem retenção/substituição tributária de ISS, com ISS devido a outro(s) Município(s)")
            cklbSubAnexos.Items.Add("Serviços de transporte coletivo municipal rodoviário, metroviário, ferroviário e aquaviário de passageiros, sem retenção/substituição tributária de ISS, com ISS devido ao próprio Município do estabelecimento")
            cklbSubAnexos.Items.Add("Serviços de transporte coletivo municipal rodoviário, metroviário, ferroviário e aquaviário de passageiros, com retenção/substituição tributária de ISS")

        ElseIf rdbOutrosAnexosI.Checked Then

            cklbSubAnexos.Items.Add("Escritórios de serviços contábeis autorizados pela legislação municipal a pagar o ISS em valor fixo em guia do Município")
            cklbSubAnexos.Items.Add("Sujeitos ao fator 'r'")
            cklbSubAnexos.Items.Add("Não sujeitos ao fator 'r' e tributados pelo Anexo III")
            cklbSubAnexos.Items.Add("Sujeitos ao Anexo IV")

        ElseIf rdbOutrosAnexosJ.Checked Then

            cklbSubAnexos.Items.Add("Serviços da área da construção civil relacionados nos subitens 7.02 e 7.05 da lista anexa à LC 116/2003 e tributados pelo Anexo III")
            cklbSubAnexos.Items.Add("Serviços da área da construção civil relacionados nos subitens 7.02 e 7.05 da lista anexa à LC 116/2003 e tributados pelo Anexo IV")

        ElseIf rdbOutrosAnexosK.Checked Then

            cklbSubAnexos.Items.Add("Transporte sem substituição tributária de ICMS (o substituto tributário deve utilizar essa opção)")
            cklbSubAnexos.Items.Add("Transporte com substituição tributária de ICMS (o substituído tributário deve utilizar essa opção)")
            cklbSubAnexos.Items.Add("Comunicação sem substituição tributária de ICMS (o substituto tributário deve utilizar essa opção)")
            cklbSubAnexos.Items.Add("Comunicação com substituição tributária de ICMS (o substituído tributário deve utilizar essa opção)")

        ElseIf rdbOutrosAnexosL.Checked Then

            cklbSubAnexos.Items.Add("Transporte")
            cklbSubAnexos.Items.Add("Comunicação")

        ElseIf rdbOutrosAnexosM.Checked Then

            cklbSubAnexos.Items.Add("Sem retenção/substituição tributária de ISS, com ISS devido a outro(s) Município(s)")
            cklbSubAnexos.Items.Add("Sem retenção/substituição tributária de ISS, com ISS devido ao próprio Município do estabelecimento")
            cklbSubAnexos.Items.Add("Com retenção/substituição tributária de ISS")

        End If

    End Sub

    Private Sub cklbSubAnexos_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles cklbSubAnexos.ItemCheck

        ' Makes the list single-choice; only a change to Checked acts, and unchecking does nothing
        ' here.
        If e.NewValue = CheckState.Checked Then

            Dim i As Integer = 0

            For i = 0 To cklbSubAnexos.Items.Count - 1

                ' Clearing another item raises ItemCheck again with NewValue Unchecked, which the
                ' outer test ignores, so this does not loop.
                If e.Index <> i Then
                    cklbSubAnexos.SetItemCheckState(i, CheckState.Unchecked)
                Else
                    ' The handler is detached while the chosen item is set, since these calls
                    ' would otherwise re-enter it with NewValue Checked and run the whole loop
                    ' again. It is attached again right after.
                    RemoveHandler cklbSubAnexos.ItemCheck, AddressOf cklbSubAnexos_ItemCheck
                    cklbSubAnexos.SetItemCheckState(i, CheckState.Checked)
                    cklbSubAnexos.SetItemChecked(i, True)
                    ' The checked item's text also becomes the selected item, so check and
                    ' highlight agree.
                    cklbSubAnexos.SelectedItem = cklbSubAnexos.GetItemText(cklbSubAnexos.Items(i))
                    AddHandler cklbSubAnexos.ItemCheck, AddressOf cklbSubAnexos_ItemCheck
                End If

            Next

        End If

    End Sub

    Private Sub RetornaAba(ByVal Anexo As String, ByVal IndiceAba As String, ByRef Aba As String)

        ' For Anexo "1" or "2" the sub-index decides. "1" gives "N", "2" gives "S", and anything
        ' else gives "E", including an empty index when the list had no items. rdbAnexoIE
        ' therefore yields Anexo "1" with Aba "E".
        If Anexo = "1" Or Anexo = "2" Then
            If IndiceAba = "1" Then
                Aba = "N"
            ElseIf IndiceAba = "2" Then
                Aba = "S"
            Else
                Aba = "E"
            End If
        ElseIf rdbOutrosAnexosE.Checked Then
            Aba = "E"
        ElseIf rdbOutrosAnexosF.Checked Then
            Aba = "F"
        ElseIf rdbOutrosAnexosG.Checked Then
            Aba = "G"
        ElseIf rdbOutrosAnexosH.Checked Then
            Aba = "H"
        ElseIf rdbOutrosAnexosI.Checked Then
            Aba = "I"
        ElseIf rdbOutrosAnexosJ.Checked Then
            Aba = "J"
        ElseIf rdbOutrosAnexosK.Checked Then
            Aba = "K"
        ElseIf rdbOutrosAnexosL.Checked Then
            Aba = "L"
        ElseIf rdbOutrosAnexosM.Checked Then
            Aba = "M"
        ElseIf rdbOutrosAnexosN.Checked Then
            Aba = "N"
        End If

    End Sub

    Private Sub RetornaAnexo(ByRef Anexo As String)

        ' Each "E" variant maps to the same number as its base anexo. With none of the four
        ' checked, Anexo keeps the caller's value, which btnContinuar_Click sets to "".
        If True = rdbAnexoI.Checked Then
            Anexo = "1"
        ElseIf True = rdbAnexoIE.Checked Then
            Anexo = "1"
        ElseIf True = rdbAnexoII.Checked Then
            Anexo = "2"
        ElseIf True = rdbAnexoIIE.Checked Then
            Anexo = "2"
        End If

    End Sub

    Private Sub AtualizaTextoTela()

        ' Cleared first so no old text remains when no radio matches.
        lblTextoAba.Text = ""

        If True = rdbAnexoI.Checked Then
            lblTextoAba.Text = rdbAnexoI.Text
        ElseIf True = rdbAnexoIE.Checked Then
            lblTextoAba.Text = rdbAnexoIE.Text
        ElseIf True = rdbAnexoII.Checked Then
            lblTextoAba.Text = rdbAnexoII.Text
        ElseIf True = rdbAnexoIIE.Checked Then
            lblTextoAba.Text = rdbAnexoIIE.Text
        ElseIf True = rdbAnexoIIE.Checked Then
            lblTextoAba.Text = rdbAnexoIIE.Text
        ElseIf True = rdbOutrosAnexosE.Checked Then
            lblTextoAba.Text = rdbOutrosAnexosE.Text
        ElseIf True = rdbOutrosAnexosF.Checked Then
            lblTextoAba.Text = rdbOutrosAnexosF.Text
        ElseIf True = rdbOutrosAnexosG.Checked Then
            lblTextoAba.Text = rdbOutrosAnexosG.Text
        ElseIf True = rdbOutrosAnexosH.Checked Then
            lblTextoAba.Text = rdbOutrosAnexosH.Text
        ElseIf True = rdbOutrosAnexosI.Checked Then
            lblTextoAba.Text = rdbOutrosAnexosI.Text
        ElseIf True = rdbOutrosAnexosJ.Checked Then
            lblTextoAba.Text = rdbOutrosAnexosJ.Text
        ElseIf True = rdbOutrosAnexosK.Checked Then
            lblTextoAba.Text = rdbOutrosAnexosK.Text
        ElseIf True = rdbOutrosAnexosL.Checked Then
            lblTextoAba.Text = rdbOutrosAnexosL.Text
        ElseIf True = rdbOutrosAnexosM.Checked Then
            lblTextoAba.Text = rdbOutrosAnexosM.Text
        ElseIf True = rdbOutrosAnexosN.Checked Then
            lblTextoAba.Text = rdbOutrosAnexosN.Text
        End If

        ' Appends the first checked sub-option. This expects a checked item whenever the list has
        ' items, which btnContinuar_Click ensures before calling.
        If cklbSubAnexos.Items.Count > 0 Then
            lblTextoAba.Text &= " > " & cklbSubAnexos.CheckedItems.Item(0).ToString
        End If

    End Sub


    Private Sub btnContinuar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinuar.Click

        Dim DataSet As DataSet
        Dim NomeAba As String = ""

        Dim IndiceRadio As String: IndiceRadio = ""
        Dim IndiceSubAba As String: IndiceSubAba = ""

        RetornaAnexo(IndiceRadio)

        ' A sub-option is mandatory only when the list has items.
        If cklbSubAnexos.Items.Count > 0 Then
            If cklbSubAnexos.CheckedIndices.Count = 0 Then
                MsgBox("Selecione uma das opções da atividade.", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
            ' One-based position of the checked item, stored as text: the first item gives "1".
            IndiceSubAba = cklbSubAnexos.CheckedIndices.Item(0) + 1
        End If

        RetornaAba(IndiceRadio, IndiceSubAba, NomeAba)

        AtualizaTextoTela()

        DataSet = New DataSet
        Dim Calculo As New CalculoSimplesNacional
        ' Passes False as the last argument, plus the anexo number and classification letter
        ' chosen on screen. On failure nothing is shown.
        If Not Calculo.CalculaImposto(CaixaEntrada, dtpCompetencia.Value.Year, dtpCompetencia.Value.Month, MySettingsUsuarioLogin, DataSet, IndiceRadio, NomeAba, False) Then
            Exit Sub
        Else
            MontaTelaValores(DataSet.Tables(0), NomeAba, IndiceSubAba)
        End If

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

        ' The results tab exists only while it is selected. Leaving it removes it, so showing
        ' results again goes through btnContinuar_Click.
        If TabControl1.SelectedTab.Name <> "tabCalculos" Then
            TabControl1.TabPages.Remove(tabCalculos)
        End If

    End Sub

    Private Sub MontaTelaValores(ByVal dt As DataTable, ByVal OpcaoAba As String, ByVal OpcaoSubAba As String)

        TabControl1.TabPages.Add(tabCalculos)
        ' Selecting the page raises SelectedIndexChanged, which keeps it because its name is
        ' tabCalculos.
        TabControl1.SelectTab(tabCalculos)
        lblTextoAba.Visible = True

        AddColunasGrid(dt, OpcaoAba, OpcaoSubAba)

    End Sub

    Private Sub btnDetalhamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetalhamento.Click

        Dim frm As New TORROREXDetalhamento

        frm.CaixaEntrada = CaixaEntrada
        ' Year and month go as plain numbers in text with no zero padding, e.g. March as "3".
        frm.Ano = dtpCompetencia.Value.Year.ToString
        frm.Mes = dtpCompetencia.Value.Month.ToString
        frm.ShowDialog()

    End Sub

    Private Sub AddItemComboboxColumn(ByRef comboboxcell As DataGridViewComboBoxCell, ByVal texto As String)

        Dim cel As New DataGridViewComboBoxCell

        ' The cell created above is replaced by the argument, so the item goes into the caller's
        ' cell.
        cel = comboboxcell

        cel.Items.Add(texto)

    End Sub

    Private Sub FormataGridSN(ByRef dtg As DataGridView)

        Dim x As Integer

        dtg.AllowUserToAddRows = False
        dtg.AllowUserToDeleteRows = False
        dtg.AllowUserToResizeColumns = True
        dtg.AllowUserToResizeRows = False
        Dim cs As New DataGridViewCellStyle()
        cs.BackColor = Color.FromArgb(216, 228, 248)
        dtg.AlternatingRowsDefaultCellStyle = cs
        dtg.MultiSelect = False
        dtg.SelectionMode = DataGridViewSelectionMode.CellSelect
        dtg.RowHeadersVisible = False

        ' Revenue column 100 pixels wide, every other column 200.
        For x = 0 To dtg.ColumnCount - 1

            If dtg.Columns(x).Name = "colReceita" Then
                dtg.Columns(x).Width = 100
            Else
                dtg.Columns(x).Width = 200
            End If
            dtg.Columns(x).SortMode = DataGridViewColumnSortMode.Automatic

        Next

        dtg.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Requires a column named colReceita; AddColunasGrid calls this only after adding it.
        dtg.Columns("colReceita").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

    End Sub

    Private Sub AddColunasGrid(ByVal dt As DataTable, ByVal OpcaoAba As String, ByVal OpcaoSubAba As String)

        ' Refers to the form's grid control named dtg; the other formatting methods take a
        ' parameter of the same name instead.
        dtg.Rows.Clear()
        dtg.Columns.Clear()

        ' With no source rows the grid is left with no columns, and FormataGridSN is skipped.
        If dt.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim colReceita As New DataGridViewTextBoxColumn
        colReceita.Name = "colReceita"
        colReceita.DefaultCellStyle.Format = "C2"
        colReceita.HeaderText = "Receita (R$)"

        Dim colCOFINS As New DataGridViewComboBoxColumn
        Dim colCSLL As New DataGridViewComboBoxColumn
        Dim colICMS As New DataGridViewComboBoxColumn
        Dim colCPP As New DataGridViewComboBoxColumn
        Dim colIRPJ As New DataGridViewComboBoxColumn
        Dim colPIS As New DataGridViewComboBoxColumn
        colCOFINS.Name = "colCOFINS"
        colCSLL.Name = "colCSLL"
        colICMS.Name = "colICMS"
        colCPP.Name = "colCPP"
        colIRPJ.Name = "colIRPJ"
        colPIS.Name = "colPIS"
        colCOFINS.HeaderText = "COFINS"
        colCSLL.HeaderText = "CSLL"
        colICMS.HeaderText = "ICMS"
        colCPP.HeaderText = "INSS/CPP"
        colIRPJ.HeaderText = "IRPJ"
        colPIS.HeaderText = "PIS"

        ' Every tax column starts hidden; AjustaVisaoColunas shows them and fills their choices
        ' only for the classifications it knows.
        colCOFINS.Visible = False
        colCSLL.Visible = False
        colICMS.Visible = False
        colCPP.Visible = False
        colIRPJ.Visible = False
        colPIS.Visible = False

        dtg.Columns.Add(colReceita)
        dtg.Columns.Add(colCOFINS)
        dtg.Columns.Add(colCSLL)
        dtg.Columns.Add(colICMS)
        dtg.Columns.Add(colCPP)
        dtg.Columns.Add(colIRPJ)
        dtg.Columns.Add(colPIS)

        dtg.AllowUserToAddRows = False

        Dim Classificacao As String

        ' For example "N" & "1" gives "N1".
        Classificacao = OpcaoAba & OpcaoSubAba

        AjustaVisaoColunas(Classificacao, colCOFINS, colCSLL, colICMS, colCPP, colIRPJ, colPIS)

        ' Adds as many blank rows as the table has, then fills them by index.
        dtg.Rows.Add(dt.Rows.Count)

        For i = 0 To dt.Rows.Count - 1

            dtg.Rows(i).Cells("colReceita").Value = dt.Rows(i).Item("BaseCalculo")

            'colCOFINS
            For j = 0 To colCOFINS.Items.Count - 1
                ' Scans the column's choices for this row's value. If the scan reaches the last
                ' choice with no match, the value is appended so the cell can hold it: under "N1",
                ' ICMS "Substituição Tributária" is not among its five choices and is added. With
                ' no choices, as COFINS under "E", the loop body never runs and nothing is added.
                ' The same scan repeats for each tax column below.
                If colCOFINS.Items(j).ToString = dt.Rows(i).Item("OpcaoCOFINS") Then
                    colCOFINS.Selected = j <> 0
                    Exit For
                ElseIf j = colCOFINS.Items.Count - 1 Then
                    colCOFINS.Items.Add(dt.Rows(i).Item("OpcaoCOFINS"))
                    Exit For
                End If
            Next

            'colCSLL
            For k = 0 To colCSLL.Items.Count - 1
                If colCSLL.Items(k).ToString = dt.Rows(i).Item("OpcaoCSLL") Then
                    colCSLL.Selected = k <> 0
                    Exit For
                ElseIf k = colCSLL.Items.Count - 1 Then
                    colCSLL.Items.Add(dt.Rows(i).Item("OpcaoCSLL"))
                    Exit For
                End If
            Next

            'colICMS
            For l = 0 To colICMS.Items.Count - 1
                If colICMS.Items(l).ToString = dt.Rows(i).Item("OpcaoICMS") Then
                    colICMS.Selected = l <> 0
                    Exit For
                ElseIf l = colICMS.Items.Count - 1 Then
                    colICMS.Items.Add(dt.Rows(i).Item("OpcaoICMS"))
                    Exit For
                End If
            Next

            'colCPP
            For m = 0 To colCPP.Items.Count - 1
                If colCPP.Items(m).ToString = dt.Rows(i).Item("OpcaoCPP") Then
                    colCPP.Selected = m <> 0
                    Exit For
                ElseIf m = colCPP.Items.Count - 1 Then
                    colCPP.Items.Add(dt.Rows(i).Item("OpcaoCPP"))
                    Exit For
                End If
            Next

            'colIRPJ
            For n = 0 To colIRPJ.Items.Count - 1
                If colIRPJ.Items(n).ToString = dt.Rows(i).Item("OpcaoIRPJ") Then
                    colIRPJ.Selected = n <> 0
                    Exit For
                ElseIf n = colIRPJ.Items.Count - 1 Then
                    colIRPJ.Items.Add(dt.Rows(i).Item("OpcaoIRPJ"))
                    Exit For
                End If
            Next

            'colPIS
            For o = 0 To colPIS.Items.Count - 1
                If colPIS.Items(o).ToString = dt.Rows(i).Item("OpcaoPIS") Then
                    colPIS.Selected = o <> 0
                    Exit For
                ElseIf o = colPIS.Items.Count - 1 Then
                    colPIS.Items.Add(dt.Rows(i).Item("OpcaoPIS"))
                    Exit For
                End If
            Next

            ' Cell values are set only after each column's choices are complete, since a combo
            ' cell's value is looked up among its column's items.
            dtg.Rows(i).Cells("colCOFINS").Value = dt.Rows(i).Item("OpcaoCOFINS")
            dtg.Rows(i).Cells("colCSLL").Value = dt.Rows(i).Item("OpcaoCSLL")
            dtg.Rows(i).Cells("colICMS").Value = dt.Rows(i).Item("OpcaoICMS")
            dtg.Rows(i).Cells("colCPP").Value = dt.Rows(i).Item("OpcaoCPP")
            dtg.Rows(i).Cells("colIRPJ").Value = dt.Rows(i).Item("OpcaoIRPJ")
            dtg.Rows(i).Cells("colPIS").Value = dt.Rows(i).Item("OpcaoPIS")

        Next

        ' Formatting runs last, once every column exists.
        FormataGridSN(dtg)

    End Sub

    Private Sub AjustaVisaoColunas(ByVal Classificacao As String, _
                                   ByRef colCOFINS As DataGridViewComboBoxColumn, _
                                   ByRef colCSLL As DataGridViewComboBoxColumn, _
                                   ByRef colICMS As DataGridViewComboBoxColumn, _
                                   ByRef colCPP As DataGridViewComboBoxColumn, _
                                   ByRef colIRPJ As DataGridViewComboBoxColumn, _
                                   ByRef colPIS As DataGridViewComboBoxColumn)

        ' Only "N1", "S2" and "E" are handled. Any other classification leaves every tax column
        ' hidden and without choices, so only the revenue column shows.
        Select Case Classificacao

            Case "N1"

                colCOFINS.Items.Add("Exigibilidade Suspensa")
                colCOFINS.Items.Add("Lançamento de Ofício")

                colCSLL.Items.Add("Exigibilidade Suspensa")
                colCSLL.Items.Add("Lançamento de Ofício")

                colICMS.Items.Add("Imunidade")
                colICMS.Items.Add("Exigibilidade Suspensa")
                colICMS.Items.Add("Lançamento de Ofício")
                colICMS.Items.Add("Isenção/Redução")
                colICMS.Items.Add("Isenção/Redução Cesta Básica")

                colCPP.Items.Add("Exigibilidade Suspensa")
                colCPP.Items.Add("Lançamento de Ofício")

                colIRPJ.Items.Add("Exigibilidade Suspensa")
                colIRPJ.Items.Add("Lançamento de Ofício")

                colPIS.Items.Add("Exigibilidade Suspensa")
                colPIS.Items.Add("Lançamento de Ofício")

                colCOFINS.Visible = True
                colCSLL.Visible = True
                colICMS.Visible = True
                colCPP.Visible = True
                colIRPJ.Visible = True
                colPIS.Visible = True

            ' On top of the "N1" set, "S2" adds the substitution and monophasic choices for COFINS
            ' and PIS, and substitution and anticipation for ICMS.
            Case "S2"

                colCOFINS.Items.Add("Exigibilidade Suspensa")
                colCOFINS.Items.Add("Lançamento de Ofício")
                colCOFINS.Items.Add("Substituição Tributária")
                colCOFINS.Items.Add("Tributação Monofásica")

                colCSLL.Items.Add("Exigibilidade Suspensa")
                colCSLL.Items.Add("Lançamento de Ofício")

                colICMS.Items.Add("Imunidade")
                colICMS.Items.Add("Exigibilidade Suspensa")
                colICMS.Items.Add("Lançamento de Ofício")
                colICMS.Items.Add("Isenção/Redução")
                colICMS.Items.Add("Isenção/Redução Cesta Básica")
                colICMS.Items.Add("Substituição Tributária")
                colICMS.Items.Add("Antecipação com Encerramento de Tributação")

                colCPP.Items.Add("Exigibilidade Suspensa")
                colCPP.Items.Add("Lançamento de Ofício")

                colIRPJ.Items.Add("Exigibilidade Suspensa")
                colIRPJ.Items.Add("Lançamento de Ofício")

                colPIS.Items.Add("Exigibilidade Suspensa")
                colPIS.Items.Add("Lançamento de Ofício")
                colPIS.Items.Add("Substituição Tributária")
                colPIS.Items.Add("Tributação Monofásica")

                colCOFINS.Visible = True
                colCSLL.Visible = True
                colICMS.Visible = True
                colCPP.Visible = True
                colIRPJ.Visible = True
                colPIS.Visible = True


            ' "E" shows only CSLL, INSS/CPP and IRPJ; COFINS, ICMS and PIS stay hidden and empty.
            Case "E"

                colCSLL.Items.Add("Exigibilidade Suspensa")
                colCSLL.Items.Add("Lançamento de Ofício")

                colCPP.Items.Add("Exigibilidade Suspensa")
                colCPP.Items.Add("Lançamento de Ofício")

                colIRPJ.Items.Add("Exigibilidade Suspensa")
                colIRPJ.Items.Add("Lançamento de Ofício")

                colCSLL.Visible = True
                colCPP.Visible = True
                colIRPJ.Visible = True

        End Select

    End Sub

End Class
