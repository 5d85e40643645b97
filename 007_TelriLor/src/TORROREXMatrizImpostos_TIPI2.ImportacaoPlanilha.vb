' Loads Excel sheets into the grids on the tabs of tc, formats those grids, checks cell edits on
' the NCM and chapter grids, and resets the IBPT web-service panel. btnBrowse_Click picks a file
' and asks the user to confirm. Tab index 4 then goes to the Gestão NCM grid with a column layout
' check, and index 2 goes to dgvEFDMatrizNCMIBPT2 with percentage conversion. Every other index
' goes through ImportarPlanilhaGrid. Each import path ends in FormataDataGridView, whose per-tab
' tweaks read the tab selected at call time. OrigemPlanilha is shared state: an import that loads
' at least one row sets it to True, and nothing here sets it back to False.
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System
Imports System.Linq
Imports Sql = System.Data.SqlClient
Imports System.Timers
Imports System.Threading.Timer
Imports System.Windows.Forms.DataVisualization.Charting
Imports TORROREXFuncoes

Partial Public Class TORROREXMatrizImpostos_TIPI2
    Inherits System.Windows.Forms.Form

    Friend WithEvents tpEFDMatrizNCM As System.Windows.Forms.TabPage
    Friend WithEvents dgvEFDMatrizNCM As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Both tc.SelectedIndex and tc.SelectedTab.Name pick the branches in importing, formatting and
    ''' editing, so the tab order and tab names must stay in step with those checks.
    ''' </summary>
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents tpEFDMatrizNCMCapitulo As System.Windows.Forms.TabPage
    Friend WithEvents dgvEFDMatrizNCMCapitulo As System.Windows.Forms.DataGridView
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtPathPlanilha As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tpEFDMatrizNCMIBPT As System.Windows.Forms.TabPage
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblFim As System.Windows.Forms.Label
    Friend WithEvents lblInicio As System.Windows.Forms.Label
    Friend WithEvents lblNCM As System.Windows.Forms.Label
    Friend WithEvents lblQtdeUF As System.Windows.Forms.Label
    Friend WithEvents lblQtdeNCM As System.Windows.Forms.Label
    Friend WithEvents ProgressBar3 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblUF As System.Windows.Forms.Label
    Friend WithEvents txtAte As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtDe As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCronometro As System.Windows.Forms.Label
    Friend WithEvents txtLOG As System.Windows.Forms.TextBox
    Friend WithEvents tbEFDGestaoNCM As System.Windows.Forms.TabPage
    Friend WithEvents lblQuantidadeGridGestaoNCM As System.Windows.Forms.Label

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        ' Clearing FileName keeps the last pick from being offered again. The "*.XLS*" pattern
        ' accepts both .xls and .xlsx files.
        ofd.FileName = ""
        ofd.DefaultExt = ""
        ofd.Filter = "Planilha Excel|*.XLS*"

        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then

            txtPathPlanilha.Text = ofd.FileName

            Dim Pergunta As String = "Deseja importar para a Grid os dados da planilha como especificado:" & vbNewLine
            Pergunta += vbNewLine & "Origem: " & txtPathPlanilha.Text
            ' Nested IIf calls turn the selected tab's name into the destination text. Any tab
            ' that matches none of the three names gets the last text.
            Pergunta = Pergunta & vbNewLine & "Destino: " & IIf(tc.SelectedTab.Name = "tpEFDMatrizNCM", "Tabela EFDMatrizNCM", IIf(tc.SelectedTab.Name = "tpEFDMatrizNCMIBPT", "Tabela EFDMatrizNCMCapitulo", IIf(tc.SelectedTab.Name = "tbEFDGestaoNCM", "Tabela EFDGestao NCM", "Tabela EFDMatrizNCMIBPT")))
            Pergunta += vbNewLine & "Dados na Aba: [Plan1$]"
            Pergunta += vbNewLine & "Excel Versão: 2007" & vbNewLine

            ' The column names listed for index 1 and index 2 are the ones that
            ' ImportarPlanilhaGrid and the percentage loop below read by name. A sheet with other
            ' headers fails at the SELECT or at the cell lookup.
            If tc.SelectedIndex = 1 Then
                Pergunta += vbNewLine & "Remova as linhas da planilha cuja coluna TIPO seja diferente de ZERO"
                Pergunta += vbNewLine & ""
                Pergunta += vbNewLine & "Certifique-se de que as colunas a serem utilizadas sejam nomeadas como:"
                Pergunta += vbNewLine & ""
                Pergunta += vbNewLine & "Codigo, Descricao, AliqIBPTFedNac, AliqIBPTFedImp, AliqIBPTEst, AliqIBPTMun"
            ElseIf tc.SelectedIndex = 2 Then
                Pergunta += vbNewLine & "Remova as linhas da planilha cuja coluna TIPO seja diferente de ZERO"
                Pergunta += vbNewLine & ""
                Pergunta += vbNewLine & "Certifique-se de que as colunas a serem utilizadas sejam nomeadas como:"
                Pergunta += vbNewLine & ""
                Pergunta += vbNewLine & "UF, Ex, Codigo, Descricao, NacionalFederal, ImportadosFederal, Estadual, Municipal, VigenciaInicio, VigenciaFim"
            End If

            Pergunta += vbNewLine & vbNewLine & "Continua?"

            ' Answering No clears the path and leaves before any grid is touched.
            If MsgBox(Pergunta, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                txtPathPlanilha.Text = ""
                Exit Sub
            End If

            ' The Gestão NCM tab loads through the shared helper. A read error shows a message and
            ' ends the handler before the tab switch at the bottom.
            If tc.SelectedIndex = 4 Then
                Try
                    ImportarPlanilhaExcelGrid(txtPathPlanilha.Text, dgvEFDGestaoNCM)
                Catch ex As Exception
                    MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
                    Exit Sub
                End Try

                ' With fewer than 5 columns the loop gets an upper bound of -1 and never runs, so
                ' Item(0) to Item(4) are never indexed out of range. Otherwise each pass checks
                ' the same first five names. For example, EAN, REFERENCIAL_DE, REFERENCIAL_PARA,
                ' DATA_INICIO, DATA_FIM, OBS passes, because columns after the fifth are not
                ' checked.
                Dim LayoutIncorreto As Boolean = dgvEFDGestaoNCM.Columns.Count < 5
                For I As Integer = 0 To If(LayoutIncorreto, -1, dgvEFDGestaoNCM.Columns.Count - 1)
                    If Not dgvEFDGestaoNCM.Columns.Item(0).Name = "EAN" Then
                        LayoutIncorreto = True
                    End If
                    If Not dgvEFDGestaoNCM.Columns.Item(1).Name = "REFERENCIAL_DE" Then
                        LayoutIncorreto = True
                    End If
                    If Not dgvEFDGestaoNCM.Columns.Item(2).Name = "REFERENCIAL_PARA" Then
                        LayoutIncorreto = True
                    End If
                    If Not dgvEFDGestaoNCM.Columns.Item(3).Name = "DATA_INICIO" Then
                        LayoutIncorreto = True
                    End If
                    If Not dgvEFDGestaoNCM.Columns.Item(4).Name = "DATA_FIM" Then
                        LayoutIncorreto = True
                    End If
                Next

                ' A wrong layout clears the columns so no partly matching sheet stays on screen.
                If LayoutIncorreto Then
                    MsgBox("Layout da planilha importada diferente do esperado!" & vbNewLine & "Operação Cancelada.", MsgBoxStyle.Critical, "Layout Incorreto")
                    dgvEFDGestaoNCM.Columns.Clear()
                    Exit Sub
                Else
                    ' RowCount is an Integer and is converted to text when assigned to the label.
                    lblQuantidadeGridGestaoNCM.Text = dgvEFDGestaoNCM.RowCount
                End If

            ElseIf tc.SelectedIndex = 2 Then

                ' DefaultButton2 makes No the default answer, so pressing Enter keeps the
                ' multiply-by-100 conversion on.
                Dim OrigemAliquotaPercentual As Boolean = False
                Dim Mensagem As String = "Verificar se no EXCEL as colunas dos impostos estão no formato de PERCENTUAL (%)" & vbNewLine
                Mensagem += vbNewLine & vbNewLine & "Os Impostos na Planilha Já Estão no formato de Percentual?"
                If MsgBox(Mensagem, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "MENSAGEM") = MsgBoxResult.Yes Then
                    OrigemAliquotaPercentual = True
                End If

                Try
                    ImportarPlanilhaExcelGrid(txtPathPlanilha.Text, dgvEFDMatrizNCMIBPT2)

                    ' Each of the four tax cells is multiplied by 100 and formatted with two
                    ' decimals. For example, 0.0413 becomes 4.13, with the decimal separator taken
                    ' from the current culture. A cell that cannot be multiplied throws, and the
                    ' Catch below reports it as a read error.
                    If OrigemAliquotaPercentual = False Then
                        '//Formata os Impostos para Percentual
                        For Each Linha As DataGridViewRow In dgvEFDMatrizNCMIBPT2.Rows
                            For Each Coluna As String In New String() {"NacionalFederal", "ImportadosFederal", "Estadual", "Municipal"}
                                Linha.Cells(Coluna).Value = Format((Linha.Cells(Coluna).Value * 100), "#0.00")
                            Next
                        Next
                    End If
                Catch ex As Exception
                    MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
                    Exit Sub
                End Try

                ' OrigemPlanilha is only ever set to True here, and only when at least one row was
                ' loaded.
                If dgvEFDMatrizNCMIBPT2.Rows.Count > 0 Then OrigemPlanilha = True

                ' Formatting runs while the IBPT tab is still selected, because the tab switch
                ' happens only after this block.
                If Not dgvEFDMatrizNCMIBPT2.Columns.Count = 0 Then FormataDataGridView(dgvEFDMatrizNCMIBPT2)
            Else
                ' Tab indexes other than 2 and 4 (0, 1, 3 and beyond) fall through to the OleDb
                ' import.
                ImportarPlanilhaGrid()
            End If

            ' The error and wrong-layout exits above leave with Exit Sub, so the user stays on the
            ' current tab whenever an import fails.
            If tc.SelectedIndex = 1 Then
                tc.SelectedTab = tpEFDMatrizNCM
            ElseIf tc.SelectedIndex = 4 Then
                tc.SelectedTab = tbEFDGestaoNCM
            Else
                tc.SelectedTab = tpEFDMatrizNCMIBPT
            End If
        Else
            ' Cancelling the file dialog clears any path left from an earlier pick.
            txtPathPlanilha.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Reads [Plan1$] from the file in txtPathPlanilha through OleDb, using a SELECT chosen by
    ''' tc.SelectedIndex. It can convert fraction columns to percentages, then binds the result to
    ''' dgvEFDMatrizNCM when the index is 1 and to dgvEFDMatrizNCMIBPT2 otherwise. The path must be
    ''' set before this is called.
    ''' </summary>
    Private Sub ImportarPlanilhaGrid()

        Dim OrigemAliquotaPercentual As Boolean = False
        Dim Mensagem As String = "Verificar se no EXCEL as colunas dos impostos estão no formato de PERCENTUAL (%)" & vbNewLine
        Mensagem += vbNewLine & vbNewLine & "Os Impostos na Planilha Já Estão no formato de Percentual?"
        If MsgBox(Mensagem, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "MENSAGEM") = MsgBoxResult.Yes Then
            OrigemAliquotaPercentual = True
        End If

        ' Only the NCM grid is unbound and emptied first, so columns from an earlier load do not
        ' mix with the new ones. The IBPT2 grid just gets its DataSource replaced later.
        If tc.SelectedIndex = 1 Then
            dgvEFDMatrizNCM.DataSource = Nothing
            dgvEFDMatrizNCM.Rows.Clear()
            dgvEFDMatrizNCM.Columns.Clear()
        End If

        Dim NomeArquivo As String = ""

        ' The returned text is passed as the adapter's connection string, so it must describe a
        ' provider that can open this workbook.
        Dim ProviderOleDb As String = Funcoes.RetornaProviderExcel(txtPathPlanilha.Text)

        If tc.SelectedIndex = 1 Then
            ' NomeArquivo holds SQL text. The code is left-padded to 8 characters: "1012100"
            ' becomes "000000001012100", and RIGHT keeps "01012100". The description is
            ' upper-cased and cut to 300 characters.
            NomeArquivo = "SELECT RIGHT('00000000' + RTRIM(pl.Codigo),8) AS Codigo, UCASE(LEFT(pl.Descricao,300)) AS Descricao, pl.AliqIBPTFedNac, pl.AliqIBPTFedImp, pl.AliqIBPTEst, pl.AliqIBPTMun FROM [Plan1$] pl"
        Else
            ' This query pads with a single "0", so only 7-digit codes reach 8 characters. For
            ' example, "12100" becomes "012100". The lower-case column names still match the
            ' mixed-case names used below, because DataTable column lookup ignores case when there
            ' is no exact match.
            NomeArquivo = "SELECT pl.uf as UF,pl.Ex as Ex, right('0' & pl.codigo,8) AS Codigo,pl.Descricao, pl.nacionalfederal, pl.importadosfederal, pl.estadual, pl.municipal, pl.vigenciainicio, pl.vigenciafim FROM [Plan1$] pl"
        End If

        ' Fill opens and closes the connection itself, so no explicit Open or Close is needed.
        Dim eDs As New OleDbDataAdapter(NomeArquivo, ProviderOleDb)

        Dim dt As New DataTable

        Try
            '//Preenche datatable
            eDs.Fill(dt)

            ' A fraction from the sheet becomes a percentage, e.g. 0.175 becomes "17.50" (decimal
            ' separator follows the current culture). The column names used here follow the
            ' SELECT for the current tab.
            If OrigemAliquotaPercentual = False Then
                '//Formata os Impostos para Percentual
                For I As Integer = 0 To dt.Rows.Count - 1
                    If tc.SelectedIndex = 1 Then
                        dt.Rows(I).Item("AliqIBPTFedNac") = Format((dt.Rows(I).Item("AliqIBPTFedNac") * 100), "#0.00")
                        dt.Rows(I).Item("AliqIBPTFedImp") = Format((dt.Rows(I).Item("AliqIBPTFedImp") * 100), "#0.00")
                        dt.Rows(I).Item("AliqIBPTEst") = Format((dt.Rows(I).Item("AliqIBPTEst") * 100), "#0.00")
                        dt.Rows(I).Item("AliqIBPTMun") = Format((dt.Rows(I).Item("AliqIBPTMun") * 100), "#0.00")
                    Else
                        dt.Rows(I).Item("NacionalFederal") = Format((dt.Rows(I).Item("NacionalFederal") * 100), "#0.00")
                        dt.Rows(I).Item("ImportadosFederal") = Format((dt.Rows(I).Item("ImportadosFederal") * 100), "#0.00")
                        dt.Rows(I).Item("Estadual") = Format((dt.Rows(I).Item("Estadual") * 100), "#0.00")
                        dt.Rows(I).Item("Municipal") = Format((dt.Rows(I).Item("Municipal") * 100), "#0.00")
                    End If
                Next
            End If

            If tc.SelectedIndex = 1 Then
                dgvEFDMatrizNCM.DataSource = dt

                ' The row check runs before FormataDataGridView sets AllowUserToAddRows to False.
                If dgvEFDMatrizNCM.Rows.Count > 0 Then OrigemPlanilha = True

                FormataDataGridView(dgvEFDMatrizNCM)
            Else
                dgvEFDMatrizNCMIBPT2.DataSource = dt

                If dgvEFDMatrizNCMIBPT2.Rows.Count > 0 Then OrigemPlanilha = True

                If Not dgvEFDMatrizNCMIBPT2.Columns.Count = 0 Then FormataDataGridView(dgvEFDMatrizNCMIBPT2)
            End If

        Catch ex As Exception
            ' A failure in Fill, the conversion or binding only shows a message. For index 1 the
            ' grid was already cleared, so it stays empty.
            MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try                    '//Tratamento de exceção
    End Sub
    ''' <summary>
    ''' Applies a common look to any grid: auto-sized columns, alternating row colour, full-row
    ''' selection and editable cells. The per-tab tweaks at the end check tc.SelectedTab, not the
    ''' grid that was passed in, so callers must have the grid's own tab selected.
    ''' </summary>
    Private Sub FormataDataGridView(ByVal dgv As DataGridView)

        Dim estilo As DataGridViewCellStyle

        ' Null and DBNull cells show as empty text instead of the grid's default.
        dgv.DefaultCellStyle.NullValue = ""

        For i As Integer = 0 To dgv.ColumnCount - 1
            ' AllCells measures every row, so on large sheets sizing costs time on each call.
            dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            dgv.Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next

        dgv.ScrollBars = ScrollBars.Both
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        ' With no new-row placeholder, Rows.Count equals the number of data rows.
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False

        estilo = New DataGridViewCellStyle
        estilo.BackColor = Color.FromArgb(216, 228, 248)

        dgv.AlternatingRowsDefaultCellStyle = estilo
        dgv.MultiSelect = True
        ' The grid is left editable after formatting, the same state that btnEditar_Click sets.
        dgv.ReadOnly = False
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        dgv.RowHeadersVisible = False

        If tc.SelectedTab.Name = "tpEFDMatrizNCMCapitulo" Then
            ' DisplayIndex only moves the column on screen. Code that reads cells by name or by
            ' data index is not affected.
            If dgv.Columns.Contains("Descricao") Then dgv.Columns("Descricao").DisplayIndex = 1
        ElseIf tc.SelectedTab.Name = "tpEFDMatrizNCM" Then
            If dgv.Columns.Contains("Descricao") Then dgv.Columns("Descricao").DisplayIndex = 2
            ' On this tab the DataHoraRevisaoIntegral column, when the grid has it, is locked.
            If dgv.Columns.Contains("DataHoraRevisaoIntegral") Then dgv.Columns("DataHoraRevisaoIntegral").ReadOnly = True
        ElseIf tc.SelectedTab.Name = "tbEFDGestaoNCM" Then
            ' A sheet without the DATA_INICIO column goes on to the import layout check, which
            ' turns it down.
            If dgv.Columns.Contains("DATA_INICIO") Then dgv.Columns("DATA_INICIO").DefaultCellStyle.Format = "dd/MM/yyyy"
        End If

    End Sub
    ''' <summary>
    ''' Checks an edit only while the cell is in edit mode, and lets the "&lt;digite&gt;"
    ''' placeholder pass. A Capitulo or Item shorter than 4 characters is refused, but longer text
    ''' passes. The length is measured before trimming, so "12  " passes and is stored as "12". A
    ''' valid chapter is looked up (still untrimmed). If the lookup fails, or returns an empty
    ''' description, the editable columns are unlocked so the user can type the values by hand.
    ''' </summary>
    Private Sub dgvEFDMatrizNCM_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvEFDMatrizNCM.CellValidating

        Dim Capitulo As String = ""
        Dim Descricao As String = ""

        If (Not dgvEFDMatrizNCM.IsCurrentCellInEditMode) Then
            Exit Sub
        ElseIf (dgvEFDMatrizNCM.Columns(e.ColumnIndex).Name = "Capitulo") Then
            If e.FormattedValue.ToString() = "<digite>" Then
                Exit Sub
            ElseIf (e.FormattedValue.ToString().Length < 4) Then
                dgvEFDMatrizNCM.Rows(e.RowIndex).ErrorText = "Capítulo possui exatamente 4 caracteres"
                e.Cancel = True
            Else
                dgvEFDMatrizNCM.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString().Trim()
                Capitulo = e.FormattedValue.ToString()
                ' During validation CurrentRow is the row being edited, so the old description is
                ' cleared before the lookup can fill it again.
                dgvEFDMatrizNCM.Rows(dgvEFDMatrizNCM.CurrentRow.Index).Cells("Descricao").Value = ""
                If Not Capitulo.Trim.Length = 0 Then
                    ' On a False return the lookup has already shown any database error, and
                    ' Descricao stays empty.
                    If BuscaDescricaoCapitulo(Capitulo, Descricao) = False Then
                        dgvEFDMatrizNCM.Columns("Item").ReadOnly = False
                        dgvEFDMatrizNCM.Columns("Descricao").ReadOnly = False
                        dgvEFDMatrizNCM.Columns("FlagIsento").ReadOnly = False
                        dgvEFDMatrizNCM.Columns("FlagSemIncidencia").ReadOnly = False
                        dgvEFDMatrizNCM.Columns("FlagSuspenso").ReadOnly = False
                        dgvEFDMatrizNCM.Columns("AliqContrPrev").ReadOnly = False
                    Else
                        dgvEFDMatrizNCM.Rows(dgvEFDMatrizNCM.CurrentRow.Index).Cells("Descricao").Value = Descricao.Trim.ToUpper
                        dgvEFDMatrizNCM.Columns("Descricao").ReadOnly = False
                        If Descricao.Trim.Length = 0 Then
                            dgvEFDMatrizNCM.Columns("Item").ReadOnly = False
                            dgvEFDMatrizNCM.Columns("Descricao").ReadOnly = False
                            dgvEFDMatrizNCM.Columns("FlagIsento").ReadOnly = False
                            dgvEFDMatrizNCM.Columns("FlagSemIncidencia").ReadOnly = False
                            dgvEFDMatrizNCM.Columns("FlagSuspenso").ReadOnly = False
                            dgvEFDMatrizNCM.Columns("AliqContrPrev").ReadOnly = False
                        End If
                        dgvEFDMatrizNCM.Refresh()
                    End If
                End If
            End If
        ElseIf (dgvEFDMatrizNCM.Columns(e.ColumnIndex).Name = "Item") Then
            If e.FormattedValue.ToString() = "<digite>" Then
                Exit Sub
            ElseIf (e.FormattedValue.ToString().Length < 4) Then
                dgvEFDMatrizNCM.Rows(e.RowIndex).ErrorText = "Item possui exatamente 4 caracteres"
                e.Cancel = True
            Else
                dgvEFDMatrizNCM.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString().Trim()
            End If
        ElseIf dgvEFDMatrizNCM.Columns(e.ColumnIndex).Name = "Descricao" Then
            If e.FormattedValue.ToString() = "<digite>" Then
                Exit Sub
            Else
                dgvEFDMatrizNCM.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString().Trim()
            End If
        End If

        ' A refused edit shows its row error once and then clears it. An accepted edit calls
        ' RefreshEdit so the editor shows the trimmed value written into the cell.
        If (dgvEFDMatrizNCM.Rows(e.RowIndex).ErrorText.Trim().Length > 0) Then
            If e.Cancel Then
                MsgBox(dgvEFDMatrizNCM.Rows(e.RowIndex).ErrorText, MsgBoxStyle.Information, "MENSAGEM")
                dgvEFDMatrizNCM.Rows(e.RowIndex).ErrorText = String.Empty
            End If
        Else
            dgvEFDMatrizNCM.RefreshEdit()
        End If
    End Sub

    Private Sub dgvEFDMatrizNCM_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEFDMatrizNCM.CellEndEdit
        ' Clears any error text left on the row once editing ends.
        dgvEFDMatrizNCM.Rows(e.RowIndex).ErrorText = String.Empty
    End Sub

    ''' <summary>
    ''' Handling DataError at all stops the grid from showing its default error dialog. Setting
    ''' Cancel keeps the bad value from being committed.
    ''' </summary>
    Private Sub dgvEFDMatrizNCM_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvEFDMatrizNCM.DataError
        Try
            e.Cancel = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub dgvEFDMatrizNCM_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEFDMatrizNCM.CellClick

        ' Clicks on the header row (index -1) end here, and the handler does nothing for any other
        ' row either.
        If e.RowIndex < 0 Then Exit Sub

    End Sub
    ''' <summary>
    ''' Works like the NCM grid check, but a chapter that is not found leaves the row as it is. Only
    ''' Descricao is unlocked, and only when the lookup returns an empty description. Description
    ''' edits are trimmed, with no placeholder check.
    ''' </summary>
    Private Sub dgvEFDMatrizNCMCapitulo_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvEFDMatrizNCMCapitulo.CellValidating

        Dim Capitulo As String = ""
        Dim Descricao As String = ""

        If (Not dgvEFDMatrizNCMCapitulo.IsCurrentCellInEditMode) Then
            Exit Sub
        ElseIf (dgvEFDMatrizNCMCapitulo.Columns(e.ColumnIndex).Name = "Capitulo") Then
            If e.FormattedValue.ToString() = "<digite>" Then
                Exit Sub
            ElseIf (e.FormattedValue.ToString().Length < 4) Then
                dgvEFDMatrizNCMCapitulo.Rows(e.RowIndex).ErrorText = "Capítulo possui exatamente 4 caracteres"
                e.Cancel = True
            Else
                dgvEFDMatrizNCMCapitulo.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString().Trim()
                Capitulo = e.FormattedValue.ToString()
                dgvEFDMatrizNCMCapitulo.Rows(dgvEFDMatrizNCMCapitulo.CurrentRow.Index).Cells("Descricao").Value = ""
                If Not Capitulo.Trim.Length = 0 Then
                    If BuscaDescricaoCapitulo(Capitulo, Descricao) = False Then
                    Else
                        dgvEFDMatrizNCMCapitulo.Rows(dgvEFDMatrizNCMCapitulo.CurrentRow.Index).Cells("Descricao").Value = Descricao.Trim.ToUpper
                        If Descricao.Trim.Length = 0 Then
                            dgvEFDMatrizNCMCapitulo.Columns("Descricao").ReadOnly = False
                        End If
                        dgvEFDMatrizNCMCapitulo.Refresh()
                    End If
                End If
            End If
        ElseIf (dgvEFDMatrizNCMCapitulo.Columns(e.ColumnIndex).Name = "Descricao") Then
            dgvEFDMatrizNCMCapitulo.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString().Trim()
        End If

        If (dgvEFDMatrizNCMCapitulo.Rows(e.RowIndex).ErrorText.Trim().Length > 0) Then
            If e.Cancel Then
                MsgBox(dgvEFDMatrizNCMCapitulo.Rows(e.RowIndex).ErrorText, MsgBoxStyle.Information, "MENSAGEM")
                dgvEFDMatrizNCMCapitulo.Rows(e.RowIndex).ErrorText = String.Empty
            End If
        Else
            dgvEFDMatrizNCMCapitulo.RefreshEdit()
        End If
    End Sub
    Private Sub dgvEFDMatrizNCMCapitulo_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEFDMatrizNCMCapitulo.CellEndEdit
        dgvEFDMatrizNCMCapitulo.Rows(e.RowIndex).ErrorText = String.Empty
    End Sub
    Private Sub dgvEFDMatrizNCMCapitulo_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvEFDMatrizNCMCapitulo.DataError
        Try
            e.Cancel = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub dgvEFDMatrizNCMCapitulo_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEFDMatrizNCMCapitulo.CellClick

        If e.RowIndex < 0 Then Exit Sub

    End Sub

    Public Function BuscaDescricaoCapitulo(ByVal Capitulo As String, ByRef Descricao As String) As Boolean

        BuscaDescricaoCapitulo = False

        Dim cnDB As New OleDbConnection
        Dim cmdDB As New OleDbCommand
        Dim daDB As New OleDbDataAdapter
        Dim drDB As OleDbDataReader
        Dim SQL As String = ""

        Try

            cnDB.ConnectionString = ConnectionStringDB2
            cmdDB.Connection = cnDB
            If cnDB.State = ConnectionState.Closed Then cnDB.Open()

            SQL = "SELECT Descricao FROM EFDMatrizNCMCapitulo"
            SQL += " WHERE Capitulo = ?"
            cmdDB.CommandText = SQL
            cmdDB.Parameters.AddWithValue("@Capitulo", Capitulo)
            drDB = cmdDB.ExecuteReader

            If drDB.Read Then
                Descricao = drDB.Item("Descricao").ToString.Trim
                BuscaDescricaoCapitulo = True
            End If

            drDB.Close()

        Catch oleEx As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & oleEx.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' The Finally block closes the connection on every path, including the error paths
            ' where the reader is never closed.
            If cnDB.State = ConnectionState.Open Then cnDB.Close()
        End Try

    End Function

    Private Sub btnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditar.Click

        ' Every edit first needs the MatrizManutencaoReferencial permission flag.
        If Not MatrizManutencaoReferencial Then
            MsgBox("Seu Usuário Não Tem Permissão Para esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If tc.SelectedTab.Name = "tpEFDMatrizNCMCapitulo" Then
            If dgvEFDMatrizNCMCapitulo.Rows.Count = 0 Then
                MsgBox("Nenhum registro listados/selecionados para edição", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
        ElseIf tc.SelectedTab.Name = "tpEFDMatrizNCM" Then
            If dgvEFDMatrizNCM.Rows.Count = 0 Then
                MsgBox("Nenhum registro listados/selecionados para edição", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
        End If

        ' On a tab other than the two handled below, the settings land on this new grid, which is
        ' not on the form, so nothing visible changes.
        Dim dgv As New DataGridView

        If tc.SelectedTab.Name = "tpEFDMatrizNCMCapitulo" Then
            '---------------------------------------------------
            'Defini os campos podem ser editados
            '---------------------------------------------------
            dgv = dgvEFDMatrizNCMCapitulo
            dgv.Columns("Capitulo").ReadOnly = False
            dgv.Columns("Descricao").ReadOnly = False
        ElseIf tc.SelectedTab.Name = "tpEFDMatrizNCM" Then
            dgv = dgvEFDMatrizNCM
        End If
        dgv.ReadOnly = False
        ' CellSelect replaces the FullRowSelect set by FormataDataGridView, so single cells can be
        ' put into edit mode.
        dgv.SelectionMode = DataGridViewSelectionMode.CellSelect

    End Sub

    ''' <summary>
    ''' Resets the IBPT web-service panel. Labels and the log are emptied, both progress bars go to
    ''' zero, both dates are set to the current moment, the UF list is reloaded through CarregaUFs
    ''' and lblUltimoRegistro is hidden.
    ''' </summary>
    Private Sub LimparCamposWebServicesIBPT()
        lblNCM.Text = ""
        lblInicio.Text = ""
        lblFim.Text = ""
        lblCronometro.Text = ""
        lblUF.Text = ""
        lblQtdeNCM.Text = ""
        lblQtdeUF.Text = ""
        ProgressBar2.Value = 0
        ProgressBar3.Value = 0
        txtLOG.Text = ""

        txtDe.Value = Now
        txtAte.Value = Now
        CarregaUFs()
        lblUltimoRegistro.Visible = False
    End Sub

End Class
