' Lets the user pick an Excel workbook and loads its [Plan1$] sheet into DataGridView2 for
' checking against the selected month. The file chosen in btnBrowse_Click goes through a Yes/No
' confirmation, and then ImportarPlanilhaGrid reads the sheet through OleDb. The first row's
' DataEntradaSaida must fall in the month chosen in txtCompetencia, or the data is not shown.
' btnExecutar stays disabled from form load until a sheet has been imported and bound with at
' least one column.
Imports TORROREXFuncoes
Imports RaldaTor
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports CrystalDecisions.Windows.Forms
Partial Public Class TORROREXConferenciaLivroApuracao
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtPathPlanilha As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnExecutar As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents txtCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents btnAjustarNotasSelecionadas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbMotivo As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label

    Dim Funcoes As TORROREXFuncoes.TORROREXMonitorFuncoes

    Public CompetenciaInicial As String


    ''' <summary>
    ''' The picker's default is the first day of the current month, built as a day/month/year string
    ''' and passed to CDate. If that conversion fails, the exception is swallowed and the picker
    ''' keeps its prior value.
    ''' </summary>
    Private Sub TORROREXConferenciaLivroApuracao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CompetenciaInicial = "01/" & Format(Now(), "MM/yyyy")
            txtCompetencia.Value = CDate(CompetenciaInicial)
        Catch ex As Exception

        End Try
        txtCompetencia.Visible = True
        btnExecutar.Enabled = False

    End Sub

    ''' <summary>
    ''' The *.XLS* filter matches both .xls and .xlsx files. Answering No clears the path and skips
    ''' the import entirely.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim OFD As New OpenFileDialog

        OFD.FileName = ""
        OFD.DefaultExt = ""
        OFD.Filter = "Planilha Excel|*.XLS*"


        If OFD.ShowDialog = Windows.Forms.DialogResult.OK Then

            txtPathPlanilha.Text = OFD.FileName
            Dim strMsg As String
            strMsg = "Deseja Importar para a Grid os Dados da Panilha como especificado:" & vbNewLine
            strMsg = strMsg & vbNewLine & "Origem: " & txtPathPlanilha.Text
            strMsg = strMsg & vbNewLine & "Destino: Tabela " & txtPathPlanilha.Text
            strMsg = strMsg & vbNewLine & "Dados na Aba: [Plan1$]"
            strMsg = strMsg & vbNewLine & "Excel Versão: 2007"

            strMsg = strMsg & vbNewLine & vbNewLine & "Continua?"

            If MsgBox(strMsg, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = vbNo Then
                Me.txtPathPlanilha.Text = ""
                Return
            Else
                ImportarPlanilhaGrid()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both grids are emptied and btnExecutar is disabled first, so a rejected or failed import
    ''' leaves nothing on screen and nothing to execute.
    ''' </summary>
    Private Sub ImportarPlanilhaGrid()
        btnExecutar.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        DataGridView1.DataSource = Nothing
        DataGridView1.Rows.Clear()
        DataGridView1.Columns.Clear()

        DataGridView2.DataSource = Nothing
        DataGridView2.Rows.Clear()
        DataGridView2.Columns.Clear()

        Dim strConn As String
        ' The connection string comes from the helper, which is given the selected file path.
        strConn = Funcoes.RetornaProviderExcel(txtPathPlanilha.Text)

        Dim strSQL As String
        ' The query adds an empty literal column, StatusNota, after every column of the sheet.
        strSQL = "SELECT plan.*,"
        strSQL = strSQL & " '' AS StatusNota"
        strSQL = strSQL & " FROM [Plan1$] as plan"

        Dim daExcel As New OleDb.OleDbDataAdapter(strSQL, strConn)
        Dim dt As New DataTable

        Try

            daExcel.Fill(dt)
            ' Only the first row's DataEntradaSaida is compared, by year and month, so the other
            ' rows are not checked. An empty sheet skips the check and is still bound.
            If dt.Rows.Count <> 0 Then


                'VALIDACAO DE COMPETENCIA
                If Format(CDate(dt.Rows(0)("DataEntradaSaida").ToString.Trim), "yyyyMM") <> Format(txtCompetencia.Value, "yyyyMM") Then
                    MsgBox("Datas de Entrada/Saida dos Documentos na Planilha Diverge da Competencia Selecionada!", MsgBoxStyle.Exclamation, "MENSAGEM")
                    ' Leaving here still runs the Finally block, so the cursor is restored while
                    ' the grid stays empty and execution stays disabled.
                    Exit Sub
                End If
            End If

            DataGridView2.DataSource = dt
            ' The grid ends up bound to the table's DefaultView.
            DataGridView2.DataSource = dt.DefaultView

            If DataGridView2.Columns.Count <> 0 Then
                FormataDataGridView(DataGridView2)

                btnExecutar.Enabled = True
            End If
            MsgBox("Planilha Importada Com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")

        Catch ex As Exception
            ' This also catches a missing Plan1 sheet and a DataEntradaSaida value that CDate
            ' cannot parse.
            MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    ''' <summary>
    ''' Sizes every column to its displayed cells and hides the helper columns named here, matched
    ''' by exact name. It also makes the grid read-only with full-row multi-selection and light-blue
    ''' alternating rows.
    ''' </summary>
    Private Sub FormataDataGridView(ByVal dgv As DataGridView)
        dgv.DefaultCellStyle.NullValue = ""

        For i As Integer = 0 To dgv.ColumnCount - 1
            If i = dgv.ColumnCount - 1 Then
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If

            If dgv.Columns.Item(i).Name = "C170_VL_ITEM" Then
                dgv.Columns(i).Visible = False
            ElseIf dgv.Columns.Item(i).Name = "DiferencaBaseICMS" Then
                dgv.Columns(i).Visible = False
            ElseIf dgv.Columns.Item(i).Name = "AliquotaICMS_Livro" Then
                dgv.Columns(i).Visible = False
            End If

        Next

        'Formata grid
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False
        Dim Style As New DataGridViewCellStyle
        Style.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = Style

        dgv.MultiSelect = True
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.RowHeadersVisible = False
    End Sub

    ''' <summary>
    ''' The form is closed and then disposed.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
