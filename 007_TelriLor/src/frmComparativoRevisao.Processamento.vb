' Runs, prints and charts a product tax comparison for the spreadsheet inbox chosen in
' cmbCaixaEntradaPlanilha, using tax data from either the "<COLECAO>" source or a supplier inbox.
' The processing handler checks that saved products exist, asks for a reference date, runs a
' stored procedure on a connection chosen by the supplier centralizer, and then refreshes the grid
' through btnConsultar_Click. Printing copies the rows already in DataGridView1 into a report
' table, and the statistics button draws the four total labels as a pie in Panel1. Changing the
' supplier centralizer fills cmbCaixaEntradaFornecedor and lstBaseSPEDFornecedor in step, so an
' index in the combo also selects the server and database in the list. The shared cmd and DB are
' opened inside each handler, and each Finally clears the parameters and closes them.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports TORROREXFuncoes
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports System.math
Imports System.Data.OleDb

Partial Public Class frmComparativoRevisao
    Inherits System.Windows.Forms.Form

#Region "BOTOES"

    ''' <summary>
    ''' Any validation failure, a cancelled date or a "No" answer exits before the database is
    ''' touched. An error inside the Try shows a message and also skips the final grid refresh; only
    ''' a procedure run that succeeds reaches btnConsultar_Click.
    ''' </summary>
    Private Sub btnProcessarComparativo_Click(sender As System.Object, e As System.EventArgs) Handles btnProcessarComparativo.Click, btnProcessarComparativo2.Click
        Dim cmdComparar As OleDbCommand
        Dim Data As String
        Dim ConnComparativo As OleDbConnection
        Dim bancoPlanilha As String
        Dim DbString As String
        Dim sqlString As String
        Dim rsComparativo As OleDbDataReader
        Dim CaixaEntradaComparativo As String
        Dim CentralizadorComparativoPlanilha As String
        Dim CentralizadorComparativoFornecedor As String

        '########################################################
        'LIMPA OS DADOS QUE ESTAO NAS GRIDS
        '########################################################
        LimpaGrids()

        '#######################################################################
        'VALIDACAO
        '#######################################################################
        If Me.cmbCaixaEntradaPlanilha.Text.Trim.Length = 0 Then
            MsgBox("Nenhuma Caixa de Entrada da Planilha a Ser Comparada Selecionada!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' A supplier inbox may be left empty only for "<COLECAO>", because only the other branch
        ' reads cmbCaixaEntradaFornecedor and lstBaseSPEDFornecedor.
        If Me.cmbCaixaEntradaFornecedor.Text.Trim.Length = 0 And Me.cmbCentralizadorFornecedor.Text <> "<COLECAO>" Then
            MsgBox("Nenhuma Caixa de Entrada que Fornecerá os Impostos para a Comparação Selecionada!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        '#############################################################################
        'VALIDA SE AS COMBOS ESTAO VISIVEIS
        '#############################################################################
        If Me.cmbCaixaEntradaPlanilha.Text = "<COMERCIAL>|LANROBEX" Then

            ' UF, regime and activity indicator are required whenever the spreadsheet inbox is the
            ' "<COMERCIAL>|LANROBEX" entry, although they are sent to the procedure only on the
            ' "<COLECAO>" path.
            If Me.cmbUF.Text.Trim.Length = 0 Then
                MsgBox("Selecione a UF", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If


            If Me.cmbRegimeTributario.Text.Trim.Length = 0 Then
                MsgBox("Selecione o Regime Tributario", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If


            If Me.cmbIndAtiv.Text.Trim.Length = 0 Then
                MsgBox("Selecione o Indicador de Atividade Sefaz", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

        End If

        '#############################################################################
        'PEGA A PLANILHA E A CAIXA DE ENTRADA DA PLANILHA
        '#############################################################################
        bancoPlanilha = Me.lstBaseSPEDPlanilha.Items(Me.cmbCaixaEntradaPlanilha.SelectedIndex).ToString.Split("|")(1)

        '#############################################################################
        'ENTRA COM A DATA
        '#############################################################################
        Data = ""
        ' Repeats until the input is empty or passes IsDate. A cancelled InputBox returns an empty
        ' string, so Cancel also exits. IsDate follows the current culture, so "31/02/2024" fails,
        ' shows the message and prompts again.
        Do
            Data = InputBox("formato dd/mm/aaaa", "Entre Data Referencia Para Vigencia dos Impostos")
            If Data.Trim.Length = 0 Then
                Exit Sub
            ElseIf Not IsDate(Data) Then
                MsgBox("Data Referencia Inválida!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Else
                Exit Do
            End If
        Loop

        'PERGUNTA SE CONTINUA

        If MsgBox("Deseja Processar Comparativo com Impostos Vigentes em " & Data & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub

        End If

        '#######################################################################

        'DEFINE A CONEXAO
        ConnComparativo = New OleDbConnection
        'DEFINE O COMANDO
        cmdComparar = New OleDbCommand
        ' The command is bound to ConnComparativo now, but the connection string is set only after
        ' the branch below picks the target database. The timeout is 60 seconds.
        cmdComparar.Connection = ConnComparativo
        cmdComparar.CommandTimeout = 60

        sqlString = ""
        Try

            'ABRE A CONEXAO
            If DB.State = ConnectionState.Closed Then DB.Open()

            'DEFINE A VARIAVEL PARA INSERT DA VENDA
            CentralizadorComparativoPlanilha = ""

            ' bancoPlanilha is the second "|" field of the lstBaseSPEDPlanilha item at the
            ' spreadsheet combo's index. This query returns that name only when saved comparison
            ' products exist for it, so CentralizadorComparativoPlanilha stays empty when there
            ' are none.
            sqlString = "SELECT distinct NomeDatabaseSPED"
            sqlString = sqlString & " FROM EFDBufferProdutosComparativo c with (NOLOCK)"
            sqlString = sqlString + " where  NomeDatabaseSPED = ?"

            'ABRE O READER DA CONECXAO
            'EXECUTA O READER
            cmd.CommandText = sqlString
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@NomeDatabaseSPED", bancoPlanilha)
            rsComparativo = cmd.ExecuteReader
            While rsComparativo.Read
                CentralizadorComparativoPlanilha = rsComparativo("NomeDatabaseSPED").ToString.Trim
            End While
            'FECHA A CONEXAO COM O BD
            rsComparativo.Close()

            'VALIDACAO
            If CentralizadorComparativoPlanilha.Trim.Length = 0 Then
                ' Thrown so that the generic Catch shows the message and the procedure is not run.
                Throw New Exception("ATENÇÂO: Não Existe Produtos Importados e Salvos para Comparativo da Caixa de Entrada Selecionada!")
            End If

            DbString = ""
            ' "<COLECAO>" runs PrComparativoCadastroColecao on Diversos.ConnectionStringDB2. Any
            ' other centralizer runs PrSPEDCadProdutos on the database of the selected supplier
            ' inbox.
            If Me.cmbCentralizadorFornecedor.Text = "<COLECAO>" Then

                'DEFINE O SQL
                sqlString = "exec PrComparativoCadastroColecao "
                ' OleDb binds "?" markers by position, not by name, so the order of AddWithValue
                ' calls must match the order of the markers in the text.
                sqlString = sqlString & " @DataReferencia    = ?,"
                sqlString = sqlString & " @NomeDatabaseSPEDPlanilha  = ?"
                ' Sent as yyyy/MM/dd text. With a day-first culture, an entry of "05/03/2024"
                ' becomes "2024/03/05".
                cmdComparar.Parameters.AddWithValue("@DataReferencia", Format(CDate(Data), "yyyy/MM/dd"))
                cmdComparar.Parameters.AddWithValue("@NomeDatabaseSPEDPlanilha", bancoPlanilha)

                'Se for Comercial: Colocar o UF, Indicador de Atividade e Regime Tributario
                If Me.cmbCaixaEntradaPlanilha.Text = "<COMERCIAL>|LANROBEX" Then
                    ' These markers are appended after the two base ones, and their values are
                    ' added below in the same order to keep the positions matched.
                    sqlString = sqlString & ", @UF =  ?"
                    sqlString = sqlString & ", @RegimeTributario =  ?"
                    sqlString = sqlString & ", @IndAtiv =  ?"
                    cmdComparar.Parameters.AddWithValue("@UF", Me.cmbUF.Text)
                    ' A regime text beginning with "1" sends "R"; any other first character sends
                    ' "P".
                    cmdComparar.Parameters.AddWithValue("@RegimeTributario", CStr(IIf(Mid(Me.cmbRegimeTributario.Text, 1, 1) = "1", "R", "P")))
                    ' Only the first character of the activity indicator text is sent.
                    cmdComparar.Parameters.AddWithValue("@IndAtiv", Mid(Me.cmbIndAtiv.Text, 1, 1))
                End If

                'DEFINE A STRING DA CONEXAO
                DbString = Diversos.ConnectionStringDB2

            Else

                'DEFINE O SQL
                sqlString = "exec PrSPEDCadProdutos "
                ' @Funcao is written into the SQL as a literal, so this branch binds only two "?"
                ' values.
                sqlString = sqlString & " @Funcao            = 'C',"
                sqlString = sqlString & " @DataReferencia    = ?,"
                sqlString = sqlString & " @NomeDatabaseSPEDPlanilha  = ?"
                cmdComparar.Parameters.AddWithValue("@DataReferencia", Format(CDate(Data), "yyyy/MM/dd"))
                cmdComparar.Parameters.AddWithValue("@NomeDatabaseSPEDPlanilha", bancoPlanilha)

                'DEFINE AS VARIAVEIS
                CentralizadorComparativoFornecedor = lstBaseSPEDFornecedor.Items(Me.cmbCaixaEntradaFornecedor.SelectedIndex).ToString.Split("|")(0)
                ' Both fields come from the lstBaseSPEDFornecedor entry at the supplier combo's
                ' index, which was stored as server|database.
                ' Funcoes.RetornaProviderDatabaseGenericoNoProvedor turns them into the connection
                ' string.
                CaixaEntradaComparativo = lstBaseSPEDFornecedor.Items(Me.cmbCaixaEntradaFornecedor.SelectedIndex).ToString.Split("|")(1)
                DbString = Funcoes.RetornaProviderDatabaseGenericoNoProvedor(CentralizadorComparativoFornecedor, CaixaEntradaComparativo, "")

            End If


            'ABRE A CONEXAO
            If ConnComparativo.State = ConnectionState.Open Then ConnComparativo.Close()
            ' The connection is closed just before this line because an OleDbConnection does not
            ' accept a new ConnectionString while it is open.
            ConnComparativo.ConnectionString = DbString

            If ConnComparativo.State = ConnectionState.Closed Then ConnComparativo.Open()

            'EXECUTA
            cmdComparar.CommandText = sqlString
            ' The procedure returns no rows here; the grid is filled afterwards by
            ' btnConsultar_Click.
            cmdComparar.ExecuteNonQuery()

        Catch ex As OleDbException
            ' OleDbException is caught before Exception because it derives from it. Both handlers
            ' exit, but Finally still runs.
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            'FECHA AS CONEXOES
            If cmd IsNot Nothing Then cmd.Parameters.Clear()
            ' Runs on success, on failure and on Exit Sub, so both connections are closed and the
            ' progress bar is hidden on every path out of the Try.
            If DB.State = ConnectionState.Open Then DB.Close()
            If ConnComparativo.State = ConnectionState.Open Then ConnComparativo.Close()
            Me.ProgressBar1.Visible = False
        End Try

        '# APOS O PROCESSAMENTO JA LISTA A GRID #########################################################
        Call Me.btnConsultar_Click(sender, e)


    End Sub

    ''' <summary>
    ''' Builds the report from the rows currently in the grid rather than querying again, so the
    ''' grid must be filled first.
    ''' </summary>
    Private Sub btnImprimirRelatorio_Click(sender As System.Object, e As System.EventArgs) Handles btnImprimirRelatorio.Click, btnImprimirRelatorio2.Click
        Dim CaixaEntrada As String
        Dim Projeto As String
        Dim BaseSPED As String
        Dim DS As DataSet
        Dim RowItem As Relatorio.ComparativoRow
        Dim DT As Relatorio.ComparativoDataTable
        Dim Rpt As rpt_Comparativo 'CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim frm As TorreNo.rptViewer

        '###########################################################################################
        'VALIDA
        '###########################################################################################
        If Me.cmbCaixaEntradaPlanilha.Text.Trim.Length = 0 Then
            MsgBox("Nenhuma Caixa de Entrada Selecionada!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        ' Stops here when the grid has no rows.
        If Me.DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Existem Dados na GRID para Serem Impressos!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        '# PARAMETROS DO COMPARATIVO ######################################
        BaseSPED = Me.lstBaseSPEDPlanilha.Items(Me.cmbCaixaEntradaPlanilha.SelectedIndex).ToString.Split("|")(0)
        ' Projeto is set again two lines below from the combo text, so the report title uses the
        ' combo's "inbox|project" text. For example, "<COMERCIAL>|LANROBEX" gives CaixaEntrada
        ' "<COMERCIAL>" and Projeto "LANROBEX". Text without "|" makes index 1 raise an exception.
        Projeto = Me.lstBaseSPEDPlanilha.Items(Me.cmbCaixaEntradaPlanilha.SelectedIndex).ToString.Split("|")(1)
        CaixaEntrada = Me.cmbCaixaEntradaPlanilha.Text.Trim.Split("|")(0).Trim
        Projeto = Me.cmbCaixaEntradaPlanilha.Text.Trim.Split("|")(1).Trim

        '# PERGUNTA SE IMPRIME PRIMEIRO OU PROSSEGUE
        If MsgBox("Deseja Imprimir o Conteúdo da GRID ? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        'MOSTRA O PROGRESSO
        Me.ProgressBar1.Visible = True
        ' Maximum equals the row count and Value is set to I + 1, so the bar is full on the last
        ' row.
        Me.ProgressBar1.Maximum = Me.DataGridView1.Rows.Count
        '# FAZ O LOOP NO GRID ##########################################################
        DT = New Relatorio.ComparativoDataTable
        DT.Namespace = "Comparativo"
        For I As Integer = 0 To Me.DataGridView1.Rows.Count - 1

            'INICIAR O INC DA BARRA
            Me.ProgressBar1.Value = I + 1
            ' Lets the form repaint the progress bar during the loop.
            Application.DoEvents()

            RowItem = DT.NewRow
            ' Cells are looked up by column name, so each of these columns must exist in the grid.
            ' A cell whose Value is Nothing makes ToString throw, and the error is not caught
            ' here.
            RowItem.Produto = Me.DataGridView1.Rows(I).Cells("Produto").Value.ToString.Trim
            RowItem.EAN = Me.DataGridView1.Rows(I).Cells("CB").Value.ToString.Trim
            RowItem.Descricao = Me.DataGridView1.Rows(I).Cells("Descricao").Value.ToString.Trim
            RowItem.Cl_NCM = Me.DataGridView1.Rows(I).Cells("Cl_NCM").Value.ToString.Trim
            RowItem.It_NCM = Me.DataGridView1.Rows(I).Cells("It_NCM").Value.ToString.Trim
            RowItem.Cl_SaidaCST = Me.DataGridView1.Rows(I).Cells("Cl_SaidaCST").Value.ToString.Trim
            RowItem.It_SaidaCST = Me.DataGridView1.Rows(I).Cells("It_SaidaCST").Value.ToString.Trim
            ' ICMS, IPI, PIS and COFINS rates for the Cl_ and It_ pairs are converted to numbers
            ' with Funcoes.MyVal before they go into the typed fields.
            RowItem.Cl_SaidaICMSAliqECF = Funcoes.MyVal(Me.DataGridView1.Rows(I).Cells("Cl_SaidaICMSAliqECF").Value.ToString.Trim)
            RowItem.It_SaidaICMSAliqECF = Funcoes.MyVal(Me.DataGridView1.Rows(I).Cells("It_SaidaICMSAliqECF").Value.ToString.Trim)
            RowItem.Cl_CSTIpi = Me.DataGridView1.Rows(I).Cells("Cl_CSTIpi").Value.ToString.Trim
            RowItem.It_CSTIpi = Me.DataGridView1.Rows(I).Cells("It_CSTIpi").Value.ToString.Trim
            RowItem.Cl_Ipi = Funcoes.MyVal(Me.DataGridView1.Rows(I).Cells("Cl_Ipi").Value.ToString.Trim)
            RowItem.It_Ipi = Funcoes.MyVal(Me.DataGridView1.Rows(I).Cells("It_Ipi").Value.ToString.Trim)
            RowItem.Cl_CSTPisSaida = Me.DataGridView1.Rows(I).Cells("Cl_CSTPisSaida").Value.ToString.Trim
            RowItem.It_CSTPisSaida = Me.DataGridView1.Rows(I).Cells("It_CSTPisSaida").Value.ToString.Trim
            RowItem.Cl_AliqPisSaida = Funcoes.MyVal(Me.DataGridView1.Rows(I).Cells("Cl_AliqPisSaida").Value.ToString.Trim)
            RowItem.It_AliqPisSaida = Funcoes.MyVal(Me.DataGridView1.Rows(I).Cells("It_AliqPisSaida").Value.ToString.Trim)
            RowItem.Cl_CSTCofinsSaida = Me.DataGridView1.Rows(I).Cells("Cl_CSTCofinsSaida").Value.ToString.Trim
            RowItem.It_CSTCofinsSaida = Me.DataGridView1.Rows(I).Cells("It_CSTCofinsSaida").Value.ToString.Trim
            RowItem.Cl_AliqCofinsSaida = Funcoes.MyVal(Me.DataGridView1.Rows(I).Cells("Cl_AliqCofinsSaida").Value.ToString.Trim)
            RowItem.It_AliqCofinsSaida = Funcoes.MyVal(Me.DataGridView1.Rows(I).Cells("It_AliqCofinsSaida").Value.ToString.Trim)
            ' The f-prefixed columns are copied as trimmed text without numeric conversion.
            RowItem.fCSTIcms = Me.DataGridView1.Rows(I).Cells("fCSTIcms").Value.ToString.Trim
            RowItem.fAliqIcms = Me.DataGridView1.Rows(I).Cells("fAliqIcms").Value.ToString.Trim
            RowItem.fCSTIpi = Me.DataGridView1.Rows(I).Cells("fCSTIpi").Value.ToString.Trim
            RowItem.fAliqIpi = Me.DataGridView1.Rows(I).Cells("fAliqIpi").Value.ToString.Trim
            RowItem.fCSTPis = Me.DataGridView1.Rows(I).Cells("fCSTPis").Value.ToString.Trim
            RowItem.fAliqPis = Me.DataGridView1.Rows(I).Cells("fAliqPis").Value.ToString.Trim
            RowItem.fCSTCofins = Me.DataGridView1.Rows(I).Cells("fCSTCofins").Value.ToString.Trim
            RowItem.fAliqCofins = Me.DataGridView1.Rows(I).Cells("fAliqCofins").Value.ToString.Trim

            DT.Rows.Add(RowItem)

        Next

        'OCULTA A BARRA DE INC
        Me.ProgressBar1.Visible = False

        DS = New DataSet
        ' The typed table is wrapped in a DataSet so it can be given to the report as its data
        ' source.
        DS.Tables.Add(DT)

        Rpt = New rpt_Comparativo
        Rpt.SetDataSource(DS)
        ' The value is wrapped in single quotes so that Crystal reads the formula as a string
        ' literal, for example "'( LANROBEX ) - <COMERCIAL>'".
        Rpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'( " & Projeto & " ) - " & CaixaEntrada & "'"

        frm = New TorreNo.rptViewer
        frm.rptDocument = Rpt
        ' The viewer opens as a modal dialog, so the handler resumes only after it is closed.
        frm.ShowDialog()


    End Sub

    ''' <summary>
    ''' The point indexes 0 to 3 match the order of the AddY calls, so each label and colour goes to
    ''' the right slice. Clearing and re-adding "Series1" lets repeated clicks redraw the chart
    ''' instead of adding more points.
    ''' </summary>
    Private Sub btnEstatistica_Click(sender As System.Object, e As System.EventArgs) Handles btnEstatistica.Click, btnEstatistica2.Click

        Chart1.Series.Clear()
        Chart1.Series.Add("Series1")

        ' Val reads the label text only up to the first character that is not numeric and always
        ' uses "." as the decimal separator. For example, "1.234,56" becomes 1.234.
        Chart1.Series("Series1").Points.AddY(Val(Me.lblTotICMS.Text))
        Chart1.Series("Series1").Points(0).AxisLabel = "ICMS"
        ' Each slice takes the ForeColor of its total label, so the chart colours match the labels
        ' on the form.
        Chart1.Series("Series1").Points(0).Color = Me.lblTotICMS.ForeColor

        Chart1.Series("Series1").Points.AddY(Val(Me.lblTotIPI.Text))
        Chart1.Series("Series1").Points(1).AxisLabel = "IPI"
        Chart1.Series("Series1").Points(1).Color = Me.lblTotIPI.ForeColor

        Chart1.Series("Series1").Points.AddY(Val(Me.lblTotPIS.Text))
        Chart1.Series("Series1").Points(2).AxisLabel = "PIS"
        Chart1.Series("Series1").Points(2).Color = Me.lblTotPIS.ForeColor

        Chart1.Series("Series1").Points.AddY(Val(Me.lblTotCOFINS.Text))
        Chart1.Series("Series1").Points(3).AxisLabel = "COFINS"
        Chart1.Series("Series1").Points(3).Color = Me.lblTotCOFINS.ForeColor


        Chart1.Series("Series1").ChartType = DataVisualization.Charting.SeriesChartType.Pie
        Chart1.Series("Series1")("BarLabelStyle") = "Center"

        '''''''' Below statements will change the chart type to Pie as 3d
        Chart1.ChartAreas("ChartArea1").Area3DStyle.Enable3D = True
        Chart1.Series("Series1")("DrawingStyle") = "Cylinder"
        Chart1.Series("Series1").IsVisibleInLegend = True
        Chart1.Series("Series1").IsValueShownAsLabel = True

        Chart1.Titles.Clear()
        Chart1.Titles.Add("Composição dos Erros")
        Chart1.Titles(0).Font = New Font(Chart1.Titles(0).Font, FontStyle.Bold)

        ' Centers Panel1 on the form. With a width of 800 and a panel width of 300, Left becomes
        ' 250.
        Me.Panel1.Left = (Me.Width - Me.Panel1.Width) / 2
        Me.Panel1.Top = (Me.Height - Me.Panel1.Height) / 2
        Me.Panel1.Visible = True

    End Sub

    Private Sub btnFechar_Click(sender As System.Object, e As System.EventArgs) Handles btnFechar.Click
        ' Only hides the statistics panel; the chart keeps its points until the next statistics
        ' click.
        Me.Panel1.Visible = False
    End Sub

#End Region

#Region "COMBOS"

    ''' <summary>
    ''' Clears the grids and reloads the supplier inbox combo and its parallel list for the new
    ''' centralizer. "&lt;COLECAO&gt;" gets a single fixed entry; any other non-empty centralizer
    ''' gets the active production inboxes from the database, limited by the user's permissions.
    ''' </summary>
    Private Sub cmbCentralizadorFornecedor_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbCentralizadorFornecedor.SelectedIndexChanged
        Dim rs As OleDbDataReader
        Dim sqlAux As String
        Dim sqlString As String
        Dim CaixasLiberasUsuariosAdmin As String
        Dim RestricaoCxAdministrativo As String
        Dim CaixasLiberadas As New List(Of String)

        '########################################################
        'LIMPA OS DADOS QUE ESTAO NAS GRIDS
        '########################################################
        LimpaGrids()

        '########################################################
        'INICIALIZA AS COMBOS
        '########################################################
        Me.cmbCaixaEntradaFornecedor.Items.Clear()
        Me.lstBaseSPEDFornecedor.Items.Clear()

        '########################################################
        'LIMPA ITENS DE COMBOS NAO USADOS
        '########################################################
        'DEIXA EM BRANCO AS INFORMACOES DAS SEGUINTES COMBOS
        If Me.cmbUF.Items.Count <> 0 Then
            ' These combos are reset to their first item only when they have items, because
            ' setting SelectedIndex 0 on an empty combo throws. They stay disabled unless
            ' "<COLECAO>" enables them below.
            Me.cmbUF.SelectedIndex = 0
            Me.cmbUF.Enabled = False
        End If

        If Me.cmbRegimeTributario.Items.Count <> 0 Then
            Me.cmbRegimeTributario.SelectedIndex = 0
            Me.cmbRegimeTributario.Enabled = False
        End If

        If Me.cmbIndAtiv.Items.Count <> 0 Then
            Me.cmbIndAtiv.SelectedIndex = 0
            Me.cmbIndAtiv.Enabled = False
        End If

        '########################################################
        'EXECUTA APENAS SE FOR A COLECAO DE CNPJS===================
        '########################################################
        If Me.cmbCentralizadorFornecedor.Text = "<COLECAO>" Then

            'HABILITA AS COMBOS
            Me.cmbUF.Enabled = True
            Me.cmbRegimeTributario.Enabled = True
            Me.cmbIndAtiv.Enabled = True

            ' The combo and the list each receive one item, keeping them aligned at index 0, which
            ' is then selected automatically.
            Me.cmbCaixaEntradaFornecedor.Items.Add("<COMERCIAL>|LANROBEX")
            ' Stored as server|database, the same layout that processing splits into fields 0 and
            ' 1.
            Me.lstBaseSPEDFornecedor.Items.Add("sql.servidor.example,21433|LANROBEX")

        End If

        'INICIALIZA A VARIAVEL
        Me.cmbCaixaEntradaFornecedor.Text = ""
        'SELECIONA O PRIMEIRO ITEM
        If Me.cmbCentralizadorFornecedor.Text = "<COLECAO>" Then Me.cmbCaixaEntradaFornecedor.SelectedIndex = 0


        'SAI SE FOR A COLECAO DE CNPJS
        If Me.cmbCentralizadorFornecedor.Text.Trim.Length = 0 Or Me.cmbCentralizadorFornecedor.Text = "<COLECAO>" Then Exit Sub

        ' RestricaoCxAdministrativo defaults to "N", so a user with no row in the admin table sees
        ' every inbox of the centralizer.
        sqlAux = ""
        sqlString = ""
        CaixasLiberasUsuariosAdmin = ""
        RestricaoCxAdministrativo = "N"

        Try

            'ABRIR A CONEXAO DO BD
            If DB.State = ConnectionState.Closed Then DB.Open()

            'VERIFICA SE O USUARIO EH UM SUPER USUARIO
            If My.Settings.UsuarioLogin.ToUpper <> "ZKWQ".ToUpper Then

                'PEGA O SQL AUX
                'VERIFICA SE TEM RESTRICAO COM CAIXAS LIBERADAS
                sqlAux = "select RestricaoCx = isnull(RestricaoCx,'N') from TORROREXUsuariosAdminCentralizadores u (nolock)"
                ' The centralizer value is the last "|" field of the combo text: "A|B" gives "B",
                ' and text without "|" is used whole.
                sqlAux = sqlAux & " where CPF = ?"
                sqlAux = sqlAux & " and Centralizador = ?"
                'ABRE O COMANDO
                cmd.CommandText = sqlAux
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@CPF", My.Settings.UsuarioLogin.Trim)
                cmd.Parameters.AddWithValue("@Centralizador", Me.cmbCentralizadorFornecedor.Text.Trim.Split("|")(Me.cmbCentralizadorFornecedor.Text.Trim.Split("|").Length - 1))
                rs = cmd.ExecuteReader
                ' Only the first matching row is read.
                If rs.Read Then
                    RestricaoCxAdministrativo = rs("RestricaoCx").ToString.Trim
                End If
                'FECHA O BD
                rs.Close()


                ' "S" limits the list to the inboxes recorded for this user and centralizer.
                If RestricaoCxAdministrativo = "S" Then

                    'PEGA O SQL AUX
                    'VERIFICA SE TEM RESTRICAO COM CAIXAS LIBERADAS
                    sqlAux = "select CaixaEntrada  from TORROREXUsuariosAdminCaixasEntradas u (nolock)"
                    sqlAux = sqlAux & " where CPF = ?"
                    sqlAux = sqlAux & " and Centralizador = ?"

                    'ABRE O COMANDO
                    cmd.CommandText = sqlAux
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@CPF", My.Settings.UsuarioLogin.Trim)
                    cmd.Parameters.AddWithValue("@Centralizador", Me.cmbCentralizadorFornecedor.Text.Trim.Split("|")(Me.cmbCentralizadorFornecedor.Text.Trim.Split("|").Length - 1))
                    rs = cmd.ExecuteReader
                    While rs.Read
                        ' Adds one "?," per allowed inbox, and the trailing comma is removed after
                        ' the loop. Three rows give "?,?,?". The values are kept in
                        ' CaixasLiberadas and bound later in the same order.
                        CaixasLiberasUsuariosAdmin = CaixasLiberasUsuariosAdmin & "?,"
                        CaixasLiberadas.Add(rs("CaixaEntrada").ToString.Trim)
                    End While
                    'FECHA O BD
                    rs.Close()

                    'VALIDA
                    If CaixasLiberasUsuariosAdmin.Trim.Length > 0 Then CaixasLiberasUsuariosAdmin = CaixasLiberasUsuariosAdmin.Substring(0, CaixasLiberasUsuariosAdmin.Trim.Length - 1)

                End If

            End If


            'PEGA O SQL
            sqlString = "SELECT"
            sqlString = sqlString & " Identificacao, Nome, IPServidorSPED, NomeDatabaseSPED"
            sqlString = sqlString & " FROM TORROREXCaixaEntrada (NOLOCK)"
            sqlString = sqlString + " where Centralizador = ?"
            sqlString = sqlString & " and Status = 'A'"
            sqlString = sqlString & " and PRD = 'S'"
            sqlString = sqlString & " and isnull(IPServidorSPED,'') <> ''"
            sqlString = sqlString & " and isnull(NomeDatabaseSPED,'') <> ''"
            ' The IN list comes after "Centralizador = ?" in the text, so its values are added
            ' after @Centralizador below, keeping the positions matched.
            If CaixasLiberasUsuariosAdmin.Trim.Length <> 0 Then sqlString = sqlString & " and Identificacao in (" & CaixasLiberasUsuariosAdmin.Trim & ")"
            ' A restricted user with no allowed inboxes gets an always-false condition, so the
            ' list comes back empty instead of unrestricted.
            If CaixasLiberasUsuariosAdmin.Trim.Length = 0 And RestricaoCxAdministrativo = "S" Then sqlString = sqlString & " and 1 = 0"
            sqlString = sqlString & " ORDER BY Nome ASC"

            'ABRE O COMANDO
            cmd.CommandText = sqlString
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Centralizador", Me.cmbCentralizadorFornecedor.Text.Trim.Split("|")(Me.cmbCentralizadorFornecedor.Text.Trim.Split("|").Length - 1))
            If CaixasLiberasUsuariosAdmin.Trim.Length <> 0 Then
                For Each Caixa As String In CaixasLiberadas
                    cmd.Parameters.AddWithValue("@Identificacao", Caixa)
                Next
            End If
            rs = cmd.ExecuteReader
            While rs.Read
                ' Pads or cuts the name to exactly 35 characters before "|" and the
                ' identification. For example, "ABC" becomes "ABC" plus 32 spaces, then "|" and
                ' the id.
                Me.cmbCaixaEntradaFornecedor.Items.Add(Mid(rs("Nome").ToString.Trim & Space(35), 1, 35) & "|" & rs("Identificacao").ToString.Trim)
                ' Added in the same loop pass as the combo item, so both lists share the same
                ' index for each inbox.
                Me.lstBaseSPEDFornecedor.Items.Add(rs("IPServidorSPED").ToString.Trim & "|" & rs("NomeDatabaseSPED").ToString.Trim)
            End While
            'FECHA O BD
            rs.Close()

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If cmd IsNot Nothing Then cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        ' Leaves no supplier inbox selected, so the user must choose one before processing. An
        ' exception exits before this line and skips it.
        Me.cmbCaixaEntradaFornecedor.SelectedIndex = -1

    End Sub


#End Region

End Class
