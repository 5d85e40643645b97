' Form code for printing fiscal entry and exit books. The load handler sets both competence
' pickers to the first day of the current month. One shared print handler confirms the period and
' resets the page and table fields for the run. It picks the book from the clicked button's name
' and builds it with RegistroDeEntradas or RegistroDeSaidas, then shows a Crystal report or
' exports a grid to Excel. CarregaLivro fills the "Livro" table in DS from a stored procedure, and
' FormataDataGridView uses DicionarioColunas for readable headers.
Imports System.Data.OleDb
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class TORROREXGadgetLivrosFiscais
    Inherits LivrosFiscaisBase

    Private Sub RFDGadgetLivrosFiscais_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Builds a day-first text date, so in month 3 it yields "01/3/" followed by the year; the
        ' control's Value setter converts the string.
        txtCompetenciaDe.Value = "01/" & Now.Month & "/" & Now.Year
        txtCompetenciaAte.Value = "01/" & Now.Month & "/" & Now.Year
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnGerarLivro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub CarregaLivro(ByVal CaixaEntrada As String, ByVal Mes As String, ByVal Ano As String, ByVal IND_OPER As String)

        Try

            ' Opens only when closed; the Finally block closes it again, so the connection is left
            ' closed whether the call succeeds or fails.
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' Clears every table in DS so rows from an earlier book do not mix with the new fill.
            DS.Clear()

            ' The ? markers are positional: OleDb binds parameters by the order they are added,
            ' not by name, so the four AddWithValue calls must keep this order.
            SQL = "exec PR_RFD_LivroFiscalEntradas"
            SQL += " @CaixaEntrada = ?,"
            SQL += " @Mes = ?,"
            SQL += " @Ano = ?,"
            SQL += " @IND_OPER = ?"

            cmd.Parameters.Clear()
            ' If(x, "") passes an empty string in place of Nothing.
            cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
            cmd.Parameters.AddWithValue("@Mes", If(Mes, ""))
            cmd.Parameters.AddWithValue("@Ano", If(Ano, ""))
            cmd.Parameters.AddWithValue("@IND_OPER", If(IND_OPER, ""))

            ' A timeout of 0 makes the command wait with no limit, as long books can run for a
            ' long time.
            cmd.CommandTimeout = 0
            cmd.CommandText = SQL
            DA.SelectCommand = cmd
            DA.Fill(DS, "Livro")

        Catch DBErro As Data.OleDb.OleDbException
            ' Callers receive only the message text, with a prefix that tells database errors
            ' apart from other errors.
            Throw New Exception("Aviso do Banco de Dados: " & DBErro.Message)
        Catch erro As Exception
            Throw New Exception("Mensagem do Processamento: " & erro.Message)
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Each column is sized to its displayed cells and titled through DicionarioColunas; a name
    ''' with no mapping keeps its own name as the header.
    ''' </summary>
    Private Sub FormataDataGridView(ByRef dgv As DataGridView)
        'Fromata Grid
        For I As Integer = 0 To dgv.ColumnCount - 1
            If I = dgv.ColumnCount - 1 Then
                dgv.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                dgv.Columns(I).HeaderText = DicionarioColunas(dgv.Columns(I).Name, "")
            Else
                dgv.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                dgv.Columns(I).HeaderText = DicionarioColunas(dgv.Columns(I).Name, "")
            End If
        Next
        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False
        dgv.RowHeadersVisible = False
        Dim ColorAlternate As New DataGridViewCellStyle
        ' Gives alternating rows a light blue background.
        ColorAlternate.BackColor = Color.FromArgb(CInt(216), CInt(228), CInt(248))
        dgv.AlternatingRowsDefaultCellStyle = ColorAlternate
        dgv.MultiSelect = True
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Sub

    ''' <summary>
    ''' Maps a column name to a display title, for example "VALOR_ICMS" becomes "Valor Imposto
    ''' ICMS", while an unknown name such as "XYZ" is returned as is. The dictionary is rebuilt on
    ''' every call and uses case-sensitive keys.
    ''' </summary>
    Public Function DicionarioColunas(ByVal NomeColuna As String, ByVal Origem As String) As String

        DicionarioColunas = NomeColuna
        Dim Dict As Dictionary(Of String, String) = New Dictionary(Of String, String)

        Dict.Add("NUM_DOC", "Numero Documento")
        Dict.Add("DT_DOC", "Data emissão")
        Dict.Add("DT_E_S", "Data Entrada/Saída")
        Dict.Add("COD_PART", "CNPJ Fornecedor/Cliente")
        Dict.Add("R150_PART_NOME", "Razão Social")
        Dict.Add("R150_PART_IE", "Inscrição Estadual")
        Dict.Add("UF", "UF Fornecedor/Cliente")
        Dict.Add("Modelo", "Modelo do Documento")
        Dict.Add("COD_SIT", "Codigo Situacao Documento")
        Dict.Add("CodValorFiscal", "Cod. Valor Fiscal")
        Dict.Add("CFOP", "CFOP")
        Dict.Add("CST", "CST")
        Dict.Add("SER", "Serie")
        Dict.Add("NFeReferenciadas", "Chaves Referenciadas")
        Dict.Add("Observaces", "Observações")
        Dict.Add("ALIQ_ICMS", "% ICMS")
        Dict.Add("VALOR_CONTABIL", "Valor Contabil")
        Dict.Add("VALOR_BASE", "Valor Base ICMS")
        Dict.Add("VALOR_ICMS", "Valor Imposto ICMS")
        Dict.Add("VALOR_ISENTO", "Valor Isento ICMS")
        Dict.Add("VALOR_OUTRAS", "Valor Outros ICMS")
        Dict.Add("BASE_IPI", "Valor BC IPI")
        Dict.Add("VALOR_IPI", "Valor Imposto IPI")
        Dict.Add("ISENTOS_IPI", "Valor Isento IPI")
        Dict.Add("OUTRAS_IPI", "Valor Outros IPI")
        Dict.Add("VL_BC_ICMS_ST", "Valor BC ICMSST")
        Dict.Add("VALOR_ST", "Valor ICMSST")
        Dict.Add("VL_ICMS_FCP", "Valor ICMS FCP")
        Dict.Add("VL_ICMS_ST_FCP", "Valor ICMS FCP ST")
        Dict.Add("VL_DESC", "Valor Desconto")
        If Dict.ContainsKey(NomeColuna) Then
            DicionarioColunas = Dict(NomeColuna)
        End If
    End Function

    Private Sub btnExportarExcel_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Choosing No leaves before the cursor changes.
        If MsgBox("Dependendo do Numero de Linhas x Colunas Esta Operação Pode Levar Algum Tempo." & vbCrLf & vbCrLf & "Exportar?", CType(MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, MsgBoxStyle), "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Four buttons share this handler. Their Name decides both the book (entries or exits) and the
    ''' output (report viewer or Excel). Reading Text and Name from an Object relies on late
    ''' binding.
    ''' </summary>
    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimirRegistroDeEntradas.Click, btnImprimirRegistroDeSaidas.Click, btnImprimirRegistroDeEntradasExcel.Click, btnImprimirRegistroDeSaidasExcel.Click

        Dim Header As String = sender.Text
        Dim MyName As String = sender.Name
        Dim Vazio As String = ""
        Dim Msg As String
        Msg = "Deseja imprimir o Livro Fiscal denominado "
        ' Both ends of the period are shown as month-year, for example "03-" followed by the year.
        Dim Msg2 As String = " no Período entre " & Format(txtCompetenciaDe.Value, "MM-yyyy") & " e " & Format(txtCompetenciaAte.Value, "MM-yyyy") & " ?"

        If MsgBox(Msg & Header & Msg2, CType(MsgBoxStyle.Question + MsgBoxStyle.YesNo, MsgBoxStyle), "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' These fields are reset on every click, so each run starts at page 0 with new tables.
        QtdeColunas = 140
        ' Val yields 0 for empty or non-numeric text, which gives no margin; "5" gives five
        ' spaces.
        MargemEsquerda = Space(CInt(Val(txtMargemEsquerda.Text)))
        Pagina = 0
        UltimaFolha = CInt(Val(txtUltimaFolha.Text.Trim))
        Tabela = New Relatorio.Livro_E_SDataTable
        Tabela.Namespace = "Livro_E_S"
        ' TabelaExcel has no name, so the DataSet it is added to later names it "Table1", which is
        ' the DataMember used below.
        TabelaExcel = New DataTable
        TabelaExcel.Columns.Add("Texto")
        PeriodoDe = txtCompetenciaDe.Value
        PeriodoAte = txtCompetenciaAte.Value
        QtdeLinhasUteis = CInt(Val(txtQtdeLinhasUteis.Text))
        NumeroDaOrdem = CInt(Val(txtNumeroDaOrdem.Text.Trim))

        ' IND_OPER is "0" for entries and "1" for exits, and Vazio holds the code later passed to
        ' the malote step.
        If sender.Name = "btnImprimirRegistroDeEntradas" Or sender.Name = "btnImprimirRegistroDeEntradasExcel" Then
            IND_OPER = "0"
            Vazio = "LVM1"
            RegistroDeEntradas()
        ElseIf sender.Name = "btnImprimirRegistroDeSaidas" Or sender.Name = "btnImprimirRegistroDeSaidasExcel" Then
            IND_OPER = "1"
            Vazio = "LVM2"
            RegistroDeSaidas()
        End If

        ' Errors raised by the book routines above happen outside this Try, so they do not reach
        ' this Catch or Finally.
        Try

            ' Only the two non-Excel buttons open the report; the Excel buttons take the Else
            ' branch.
            If sender.Name = "btnImprimirRegistroDeEntradas" Or sender.Name = "btnImprimirRegistroDeSaidas" Then
                Dim DsRelatorio As New DataSet
                DsRelatorio.Tables.Add(Tabela)
                Dim Rpt As New rpt_Livro
                Rpt.SetDataSource(DsRelatorio)
                Dim FormVisor As New rptViewer
                FormVisor.rptDocument = Rpt
                ' ShowDialog blocks until the viewer is closed, so the malote step runs after
                ' viewing.
                FormVisor.ShowDialog()
            Else
                Dim DsExcel As New DataSet
                DsExcel.Tables.Add(TabelaExcel)
                dtgExpExcel.DataSource = DsExcel
                dtgExpExcel.DataMember = "Table1"
                Funcoes.ExportToExcel(dtgExpExcel, "", False, False)
            End If

            ' The year and month come from the start competence, padded as "0000" and "00", so
            ' month 3 gives "03". Success sends an empty error text.
            If TSPED = "S" Then

                Dim TS As TORROREXFuncoes.TSPEDMalote = New TORROREXFuncoes.TSPEDMalote(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
                TS.ProcessarMaloteEntrega(CaixaEntrada, Format(txtCompetenciaDe.Value.Year, "0000"), Format(txtCompetenciaDe.Value.Month, "00"), Vazio, "", MySettingsUsuarioLogin)

            End If

            lblStatus.Text = ""
            Application.DoEvents()
            ' Empties the report table only after a successful run.
            Tabela.Clear()

        Catch Erro As Exception

            MsgBox("Mensagem: " & Erro.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            If TSPED = "S" Then

                Dim TS As TORROREXFuncoes.TSPEDMalote = New TORROREXFuncoes.TSPEDMalote(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
                ' On failure the same malote call receives the full exception text.
                TS.ProcessarMaloteEntrega(CaixaEntrada, Format(txtCompetenciaDe.Value.Year, "0000"), Format(txtCompetenciaDe.Value.Month, "00"), Vazio, Erro.ToString(), MySettingsUsuarioLogin)
            End If

        Finally

            ' Runs on success and on failure, leaving the status label empty and the progress bar
            ' reset and hidden.
            lblStatus.Text = ""
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = 0
            ProgressBar1.Value = 0
            ProgressBar1.Visible = False

        End Try

    End Sub


End Class
