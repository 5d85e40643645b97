' Shows fiscal totals grouped by CFOP for a chosen date range, with entries ("E") and exits ("S")
' in separate grids. Form_Load sets the date limits and fills the CFOP combo. Refresh builds a
' ValoresFiscaisPorCFOP from the stored connection settings, fills and formats both grids, then
' copies each CFOP's description from that combo into the grid. Double-clicking a row fills the
' matching detail grid for that CFOP, and export sends the grid of the selected tab to Excel.
' Form_Load must run before refresh, because the descriptions come from the combo it loads.
Imports System.Data.SqlClient
Imports System.data.OleDB
Imports System.Globalization.CultureInfo
Imports RaldaTor.DataSetSpedTableAdapters

Partial Public Class frmValoresFiscaisPorCFOP
    Inherits System.Windows.Forms.Form

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' On the historical server with a chosen year, the pickers are held inside that year: the
        ' start date defaults to and cannot go below 1 January, and the end date cannot pass 31
        ' December.
        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            dtpDataIncial.Value = CDate("01/01/" + MySettingsExercicioEscolhido)
            dtpDataIncial.MinDate = CDate("01/01/" + MySettingsExercicioEscolhido)
            dtpDataFinal.MaxDate = CDate("31/12/" + MySettingsExercicioEscolhido)
        Else
            ' Otherwise the start date defaults to the first day of the current month, and the end
            ' date cannot go below DataMinima.
            CompetenciaInicial = CDate("01/" + Format$(Now(), "MM/yyyy"))
            dtpDataFinal.MinDate = DataMinima
            dtpDataIncial.Value = CompetenciaInicial
        End If
        ' Refresh reads the item values and texts of this combo to find each CFOP's description.
        Call Funcoes.CriaComboCFOP(cmbCFOP, "", False, MySettingsConnectionStringCENTRALIZADOR)
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim ViewMasterPageBase As New ValoresFiscaisPorCFOP(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        With ViewMasterPageBase
            .PopulaGridTotais(dtgEntrada, "E", dtpDataIncial.Value, dtpDataFinal.Value)
            Call FormataDataGridView(dtgEntrada)

            .PopulaGridTotais(dtgSaida, "S", dtpDataIncial.Value, dtpDataFinal.Value)
            Call FormataDataGridView(dtgSaida)
        End With

        Dim Item As New TORROREXFuncoes.ComboItem.ItemTextValue()
        ' Each grid row is matched against every combo item by its trimmed CFOP. The first match
        ' wins, and a row with no match keeps its Descricao cell as it was.
        For intRow As Integer = 0 To dtgEntrada.Rows.Count - 1
            For intCont As Integer = 0 To cmbCFOP.Items.Count - 1
                Item = cmbCFOP.Items(intCont)
                If dtgEntrada.Rows(intRow).Cells("CFOP").Value.ToString().Trim() = Item.getValue Then
                    ' The second hyphen-separated piece becomes the description, so an item text
                    ' "5102-Venda" gives "Venda". Any text after a further hyphen is dropped.
                    Dim Descricao() As String = Item.getText.Trim().Split("-")
                    dtgEntrada.Rows(intRow).Cells("Descricao").Value = Descricao(1)
                    Exit For
                End If
            Next

        Next

        ' Same lookup as above, for the exit grid.
        For intRow As Integer = 0 To dtgSaida.Rows.Count - 1
            For intCont As Integer = 0 To cmbCFOP.Items.Count - 1
                Item = cmbCFOP.Items(intCont)
                If dtgSaida.Rows(intRow).Cells("CFOP").Value.ToString().Trim() = Item.getValue Then
                    Dim Descricao() As String = Item.getText.Trim().Split("-")
                    dtgSaida.Rows(intRow).Cells("Descricao").Value = Descricao(1)
                    Exit For
                End If
            Next

        Next

    End Sub

    Private Sub btnExportarExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportarExcel.Click
        If MsgBox("Deseja exportar para excel ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.Yes Then
            ' Tab index 0 holds the entry grid, and any other tab index exports the exit grid.
            Call Funcoes.ExportToExcel(IIf(tcContainer.SelectedIndex = 0, dtgEntrada, dtgSaida), "", False, False)
            Me.Cursor = Cursors.Default
        Else
            MsgBox("Nenhuma Pasta/Diretorio Selecionado para Gerar a Planilha!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

    End Sub

    Private Sub dtgDetalhes_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgEntrada.CellDoubleClick, dtgSaida.CellDoubleClick
        ' A negative row index means the header was clicked, so there is no data row to expand.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ' The row whose CFOP reads "TOTAL" has no detail to show.
        If sender.Rows(e.RowIndex).Cells("CFOP").Value.ToString().Trim() = "TOTAL" Then
            Exit Sub
        End If
        Dim ViewMasterPageBase As New ValoresFiscaisPorCFOP(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Dim CFOP As String = sender.Rows(e.RowIndex).Cells("CFOP").Value.ToString().Trim()

        ' The grid's name decides both the direction code and which detail grid gets filled.
        If sender.name = "dtgEntrada" Then
            With ViewMasterPageBase
                .PopulaGridTotaisDetalhe(dtgEntradaDetalhe, "E", dtpDataIncial.Value, dtpDataFinal.Value, CFOP)
            End With
            Call FormataDataGridView(dtgEntradaDetalhe)

        ElseIf sender.name = "dtgSaida" Then
            With ViewMasterPageBase
                .PopulaGridTotaisDetalhe(dtgSaidaDetalhe, "S", dtpDataIncial.Value, dtpDataFinal.Value, CFOP)
            End With
            Call FormataDataGridView(dtgSaidaDetalhe)

        End If
    End Sub


    Private Sub FormataDataGridView(ByRef dgv As DataGridView)
        dgv.DefaultCellStyle.NullValue = ""
        For CntColuna As Integer = 0 To dgv.Columns.Count - 1
            ' Column names are compared in upper case. Every column other than CFOP, Descricao and
            ' CST is right-aligned.
            If dgv.Columns(CntColuna).Name.ToUpper() <> "CFOP" And dgv.Columns(CntColuna).Name.ToUpper() <> "Descricao".ToUpper() And dgv.Columns(CntColuna).Name.ToUpper() <> "CST" Then
                dgv.Columns(CntColuna).DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleRight
            Else
                ' The text columns are bolded only in the last row, which the refresh and detail
                ' grids use for the TOTAL line. A grid named dtgIPI is left unbolded.
                If dgv.Rows.Count > 0 And dgv.Name <> "dtgIPI" Then
                    dgv.Rows(dgv.Rows.Count - 1).Cells(CntColuna).Style.Font = New Font(dgv.Font, FontStyle.Bold)
                End If
            End If
        Next

        For I As Integer = 0 To dgv.ColumnCount - 1
            If I = dgv.ColumnCount - 1 Then
                dgv.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                dgv.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        ' The grid is read-only, allows one full-row selection at a time, and shades alternate
        ' rows light blue.
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False

        'Define grid list format
        Dim dgvStyle As New DataGridViewCellStyle
        dgvStyle.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = dgvStyle
        dgv.MultiSelect = False
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.RowHeadersVisible = False

    End Sub

End Class
