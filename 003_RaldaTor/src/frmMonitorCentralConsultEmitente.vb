' A Windows form lists the electronic invoices (NFE) of one inbox within a date range and prints
' an issuer registration report for selected rows. Refresh validates the filter, has ArquivoNFE
' fill the grid, then FormataDataGrid sizes and hides columns by name. Printing copies each
' selected grid row into a typed DataTable, adds the recipient data held in the public fields, and
' binds the table to a report shown in a modal viewer. Changing either combo clears the grid, so
' rows from an earlier filter can't be printed under a new one.
Imports System.Data.OleDb
Imports TORROREXFuncoes


Public Class frmMonitorCentralConsultEmitente

    'Objetos de Conexao com o Banco de Dados
    Dim Funcoes As New TORROREXMonitorFuncoes
    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim RS As New OleDbDataAdapter
    Dim SQL As String

    Public ConnectionStringSPED As String = ""

    Public DataEmissao As String = ""
    Public ChaveAcessoNFE As String = ""
    ''' <summary>
    ''' Inbox key passed to the grid query, and also printed as the report's CNPJ formula field.
    ''' </summary>
    Public CaixaEntrada As String = ""
    ''' <summary>
    ''' Used both as the recipient name in every report row and as the quoted report header name.
    ''' </summary>
    Public NomeCaixaEntrada As String = ""
    ''' <summary>
    ''' These address fields and CNPJ are copied unchanged into every printed row as recipient data.
    ''' They stay empty unless set before printing.
    ''' </summary>
    Public Endereco As String = ""
    Public CEP As String = ""
    Public Complemento As String = ""
    Public CNPJ As String = ""
    Public Cidade As String = ""
    Public UF As String = ""
    Public Bairro As String = ""
    Public NumEndereco As String = ""

    Private Sub frmMonitorCentralConsultEmitente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Builds "01/" plus the current month and year and parses it back, giving the first day of
        ' this month. The parse assumes a day-first culture.
        txtDataDe.Value = CDate("01/" & Format(Now, "MM/yyyy"))
        ' Formatting drops the time part, so the range ends at today's date.
        txtDataAte.Value = CDate(Format(Now, "dd/MM/yyyy"))

        cmbOpcao.Items.Clear()
        ' btnImprimir compares these texts literally, so renaming an item changes which rows can
        ' be printed.
        cmbOpcao.Items.Add("<Todos>")
        cmbOpcao.Items.Add("Documentos Consultados")
        cmbOpcao.Items.Add("Documentos Não Consultados")
        cmbOpcao.SelectedIndex = 0


        cmbFiltro.Items.Clear()
        cmbFiltro.Items.Add("<Todos>")
        cmbFiltro.Items.Add("Filtrar Nr.NFE:")
        cmbFiltro.Items.Add("Filtrar CNPJ:")
        cmbFiltro.Items.Add("Razão Social:")

        cmbFiltro.SelectedIndex = 0

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Cleared first so that a failed load or rejected filter leaves no stale rows.
        DataGridView1.Columns.Clear()

        If cmbFiltro.Text <> "<Todos>" And txtValorFiltro.Text.Trim.Length = 0 Then
            MsgBox("Entre com os Dados para o Filtro", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            Dim DataDe As String = ""
            Dim DataAte As String = ""

            ' Both dates go to the query as dd/MM/yyyy strings.
            DataDe = Format(txtDataDe.Value, "dd/MM/yyyy")
            DataAte = Format(txtDataAte.Value, "dd/MM/yyyy")

            Try

                Me.Cursor = Cursors.WaitCursor
                ' Lets the wait cursor paint before the query blocks the UI thread.
                Application.DoEvents()

                Dim Monitor As New ArquivoNFE

                ' The connection comes from application settings, not from ConnectionStringSPED.
                Monitor.DB.ConnectionString = My.Settings.ConnectionStringDB  'CRIADO NO MY_Setting

                'Grava Grid com Arquivos
                Monitor.PopulaGridCadastroEmitente(DataGridView1, CaixaEntrada, DataDe, DataAte, cmbOpcao.Text.Trim, cmbFiltro.Text, txtValorFiltro.Text)

                ' A nonzero column count converts to True. The check is needed because
                ' FormataDataGrid looks up columns by name and would fail if the query produced
                ' none.
                If DataGridView1.Columns.Count Then
                    'Formata Grid de Arquivos
                    FormataDataGrid()
                End If

                ' Once FormataDataGrid has run, AllowUserToAddRows is off, so this count holds
                ' only data rows.
                MsgBox("Total de Registros na Grid: " & DataGridView1.Rows.Count, MsgBoxStyle.Information, "MENSAGEM")

            Catch ex As Exception
                ' Any error from the query or the formatting is only shown. Finally always
                ' restores the cursor.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Finally
                Me.Cursor = Cursors.Default
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Expects the exact column names from PopulaGridCadastroEmitente. A missing name returns
    ''' Nothing, and setting its properties throws.
    ''' </summary>
    Public Sub FormataDataGrid()

        DataGridView1.Columns("ChaveAcessoNFE").Width = 293
        DataGridView1.Columns("NumeroNFE").Width = 100
        DataGridView1.Columns("Serie").Width = 50
        DataGridView1.Columns("DataEmissao").Width = 95
        DataGridView1.Columns("ValorTotal").Width = 90
        DataGridView1.Columns("CNPJCPFEmitente").Width = 120
        DataGridView1.Columns("RazaoSocialEmitente").Width = 270
        DataGridView1.Columns("DataHoraGravacao").Width = 135
        DataGridView1.Columns("DataHoraConsultaConsultaCadEmit").Width = 135
        DataGridView1.Columns("cSit").Width = 120
        DataGridView1.Columns("indCredNFe").Width = 120
        DataGridView1.Columns("OBS").Width = 280

        ' Hidden columns still hold values, and btnImprimir reads them for the address fields.
        DataGridView1.Columns("CaixaEntrada").Visible = False
        DataGridView1.Columns("ConsultaCadEmitXML").Visible = False
        DataGridView1.Columns("NroEmitente").Visible = False
        DataGridView1.Columns("ComplementoEmitente").Visible = False
        DataGridView1.Columns("BairroEmitente").Visible = False
        DataGridView1.Columns("EnderecoEmitente").Visible = False
        DataGridView1.Columns("CidadeEmitente").Visible = False
        DataGridView1.Columns("CEPEmitente").Visible = False

        DataGridView1.Columns("cSit").HeaderText = "Situação Cadastral Vigente"
        DataGridView1.Columns("indCredNFe").HeaderText = "Credenciamento NFE"

        ' Null database values show as blank cells instead of the default null text.
        DataGridView1.DefaultCellStyle.NullValue = ""

        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False

        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False

        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False


        'Altera Cor de Linha Alternada
        Dim DefaultCellStyle As New DataGridViewCellStyle
        DefaultCellStyle.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = DefaultCellStyle

        ' Full-row multi-selection lets the user choose several whole rows, which btnImprimir
        ' reads through SelectedRows.
        DataGridView1.MultiSelect = True
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        'Número de Linhas
        DataGridView1.RowHeadersVisible = False

    End Sub

    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click

        ' Only rows from the "Documentos Consultados" option can be printed.
        If cmbOpcao.Text.Trim <> "Documentos Consultados" Then
            MsgBox("Impressão Somente Disponivel para Registros Filtrados com a Opção 'Documentos Consultados'", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If


        Dim rptCadastroEmitente As New rptConsultaCadastroEmitente_

        Dim dsCadastroEmitente As New ZALSALIX_Relatorios.ZALSALIX_CadastroEmitenteDataTable
        dsCadastroEmitente.Namespace = "CadastroEmitente"

        ' With no row selected, nothing is printed.
        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Selecione as linhas que deseja imprimir!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        Else

            Dim LINHA As ZALSALIX_Relatorios.ZALSALIX_CadastroEmitenteRow
            Dim i As Integer

            'PERCORRE TODAS AS LINHAS SELECIONADAS DO GRID
            For i = 0 To DataGridView1.SelectedRows.Count - 1

                If cmbOpcao.Text.Trim = "<Todos>" And DataGridView1.SelectedRows.Item(i).Cells("DataHoraConsultaConsultaCadEmit").Value.ToString.Trim.Length = 0 Then
                    Continue For
                End If

                'POPULA O DATATABLE PARA VINCULAR COM O RELATÓRIO CRISTAL REPORTS
                LINHA = dsCadastroEmitente.NewRow
                ' Cell values go through ToString and Trim, so a DBNull cell becomes an empty
                ' string in the report row.
                LINHA.ChaveAcesso = DataGridView1.SelectedRows.Item(i).Cells("ChaveAcessoNFE").Value.ToString.Trim
                LINHA.Numero = DataGridView1.SelectedRows.Item(i).Cells("NumeroNFE").Value.ToString.Trim
                LINHA.SER = DataGridView1.SelectedRows.Item(i).Cells("Serie").Value.ToString.Trim
                LINHA.DataEmissao = DataGridView1.SelectedRows.Item(i).Cells("DataEmissao").Value.ToString.Trim
                LINHA.ValorTotal = DataGridView1.SelectedRows.Item(i).Cells("ValorTotal").Value.ToString.Trim
                LINHA.CNPJ = DataGridView1.SelectedRows.Item(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                LINHA.Participante = DataGridView1.SelectedRows.Item(i).Cells("RazaoSocialEmitente").Value.ToString.Trim
                LINHA.DataHoraConsulta = DataGridView1.SelectedRows.Item(i).Cells("DataHoraConsultaConsultaCadEmit").Value.ToString.Trim

                ' The lowercase name still finds the column, because DataGridView column name
                ' lookup ignores case.
                LINHA.consultacademitxml = DataGridView1.SelectedRows.Item(i).Cells("consultacademitxml").Value.ToString.Trim

                LINHA.SitCadastralEmit = DataGridView1.SelectedRows.Item(i).Cells("cSit").Value.ToString.Trim
                LINHA.IndCredSitNfe = DataGridView1.SelectedRows.Item(i).Cells("indCredNFe").Value.ToString.Trim

                'ENDEREÇO EMITENTE
                LINHA.NumEndereco = DataGridView1.SelectedRows.Item(i).Cells("NroEmitente").Value.ToString.Trim
                LINHA.Complemento = DataGridView1.SelectedRows.Item(i).Cells("ComplementoEmitente").Value.ToString.Trim
                LINHA.Bairro = DataGridView1.SelectedRows.Item(i).Cells("BairroEmitente").Value.ToString.Trim
                LINHA.Municipio = DataGridView1.SelectedRows.Item(i).Cells("CidadeEmitente").Value.ToString.Trim
                LINHA.UF = DataGridView1.SelectedRows.Item(i).Cells("UFEmitente").Value.ToString.Trim
                LINHA.CEP = DataGridView1.SelectedRows.Item(i).Cells("CEPEmitente").Value.ToString.Trim
                LINHA.Endereco = DataGridView1.SelectedRows.Item(i).Cells("EnderecoEmitente").Value.ToString.Trim

                'EMPRESA DESTINATÁRIO
                LINHA.CNPJDestinatario = CNPJ
                LINHA.RazaoSocialDestinatario = NomeCaixaEntrada
                LINHA.NumDestinatario = NumEndereco
                LINHA.ComplementoDestinatario = Complemento
                LINHA.BairroDestinatario = Bairro
                LINHA.MunicipioDestinario = Cidade
                LINHA.UFDestinatario = UF
                LINHA.CepDestinatario = CEP
                LINHA.LogradouroDestinatario = Endereco

                dsCadastroEmitente.Rows.Add(LINHA)
            Next

        End If

        ' Leaves silently if no row was added.
        If dsCadastroEmitente.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim dtTabela As New System.Data.DataTable("Tabela")

        dtTabela = dsCadastroEmitente
        ' The report is bound to the filled typed table.
        rptCadastroEmitente.SetDataSource(dtTabela)
        ' Characters 4 to 10 of the dd/MM/yyyy start date give MM/yyyy. For example, "01/03/2024"
        ' gives "03/2024", which is wrapped in single quotes as a formula string literal.
        rptCadastroEmitente.DataDefinition.FormulaFields("Data").Text = "'" & Mid(txtDataDe.Text.Trim, 4, 7) & "'"
        rptCadastroEmitente.DataDefinition.FormulaFields("CNPJ").Text = "'" & CaixaEntrada & "'"
        ' Doubling single quotes keeps a name such as O'Neil a valid quoted formula string.
        rptCadastroEmitente.DataDefinition.FormulaFields("NomeEmpresa").Text = "'" & Replace(NomeCaixaEntrada, "'", "''") & "'"

        ' The viewer is opened modally, so the method returns only after the report window closes.
        Dim rv As New TorreNo.rptViewer
        rv.rptDocument = rptCadastroEmitente
        rv.ShowDialog()

    End Sub

    ''' <summary>
    ''' Clears the grid so an earlier result can't be printed under a new option.
    ''' </summary>
    Private Sub cmbOpcao_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOpcao.SelectedIndexChanged
        DataGridView1.Columns.Clear()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        ' Close followed by Dispose releases the form's resources as soon as it closes.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub cmbFiltro_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFiltro.SelectedIndexChanged
        ' A value typed for the old filter is cleared, and so is the grid.
        txtValorFiltro.Text = ""
        DataGridView1.Columns.Clear()
    End Sub

End Class
