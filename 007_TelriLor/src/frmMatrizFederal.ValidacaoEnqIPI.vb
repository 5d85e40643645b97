' Handles the federal product grid on this form. It exports the grid to Excel and imports the
' first sheet of a spreadsheet into it. It also limits clipboard use by permission, copies a
' referencial's stored row into the selected line, duplicates a line with the next start date, and
' checks a cEnq code against a CST. An import fills a DataTable, binds it to DataGridView1 and
' passes it to FormataDataGridView, which sets headers and hides the control columns. Most
' handlers assume the grid is bound and has the columns VigenciaInicioPK, Produto, FlagSalvar,
' VigenciaInicio and VigenciaFinal.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports TelriLor.Diversos
Imports TORROREXFuncoes

Partial Public Class frmMatrizFederal
    Inherits System.Windows.Forms.Form


#Region "BOTÕES DE MENU"

#Region "BOTÕES DE IMPORTAÇÃO E EXPORTAÇÃO DE PLANILHAS EXCEL"

    ''' <summary>
    ''' Export needs MatrizExportarFederal permission and a Yes to the time warning. A second
    ''' question decides whether headers show the internal column names instead of the formatted
    ''' header text.
    ''' </summary>
    Private Sub btnExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click
        If Not Diversos.MatrizExportarFederal Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", vbInformation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Dependendo do Numero de Linhas x Colunas Esta Operação Pode Levar Algum Tempo." & vbNewLine & vbNewLine & _
                "Exportar?", MsgBoxStyle.Exclamation + vbYesNo, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        Dim Cabec As Boolean = False
        ' vbDefaultButton2 makes No the default button, so pressing Enter keeps the formatted
        ' headers and Cabec stays False.
        If MsgBox("Deseja Exportar Com o Nome da Coluna ao Inves do Cabeçalho?", MsgBoxStyle.Question + vbYesNo + vbDefaultButton2, "MENSAGEM") = vbYes Then Cabec = True

        ' Switches every header to its column Name and shows the four control columns that
        ' FormataDataGridView hides, so the exported sheet carries the names and columns an import
        ' expects.
        If Cabec Then
            For i = 0 To DataGridView1.Columns.Count - 1
                DataGridView1.Columns(i).HeaderText = DataGridView1.Columns(i).Name
            Next
            DataGridView1.Columns("VigenciaInicioPK").Visible = True
            DataGridView1.Columns("FlagSalvar").Visible = True
            DataGridView1.Columns("FlagProducao").Visible = True
            DataGridView1.Columns("DataExpiracao").Visible = True
        End If

        Me.Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor paint before ExportToExcel blocks the UI thread.
        Application.DoEvents()
        Funcoes.ExportToExcel(DataGridView1, "", False, False)
        Me.Cursor = Cursors.Default

        ' The header texts were overwritten, so the grid is emptied instead of restored; the data
        ' must be loaded again after this kind of export.
        If Cabec Then
            DataGridView1.Columns.Clear()
            DataGridView1.DataSource = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Import needs MatrizImportarFederal permission. It reads sheet Plan1 of the chosen .xls/.xlsx
    ''' into a new DataTable, binds it to the grid, formats it and enables editing.
    ''' </summary>
    Private Sub btnUploadExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUploadExcel.Click
        If Not Diversos.MatrizImportarFederal Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", vbInformation, "MENSAGEM")
            Exit Sub
        End If
        openFileDialog.Filter = "Planilha Excel|*.xls;*.xlsx"

        ' LimpaGrid runs before the file dialog opens, so it runs even when the user then cancels
        ' or answers No.
        LimpaGrid()

        Dim FileName As String = ""
        If openFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            FileName = openFileDialog.FileName

            'VERIFICANDO SE É PARA SOBREPOR OS DADOS QUE JÁ EXISTEM NA GRID
            Dim txt As String
            txt = "Deseja Importar para a Grid os Dados da Panilha como especificado:" & vbNewLine
            txt = txt & vbNewLine & "Origem: " & FileName
            txt &= vbNewLine & "Dados na Aba: [Plan1$]"
            txt &= vbNewLine & "Excel Versão: 2007"
            txt &= vbNewLine & vbNewLine & "Continua?"
            If MsgBox(txt, vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub


            ' Binding, rows and columns are all cleared so the columns of the incoming table
            ' replace the old grid schema instead of merging with it.
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            DataGridView1.Columns.Clear()

            'lê o arquivo direto da pasta, sem precisar abrir a planilha
            Dim External_Provider As String = Funcoes.RetornaProviderExcel(FileName)
            ' The OLE DB query reads every column of the sheet named Plan1, through the connection
            ' string that RetornaProviderExcel builds for this file.
            Dim SqlImport As New OleDbDataAdapter("SELECT plan.* FROM [Plan1$] as plan", External_Provider)
            Dim dtImport As New DataTable
            Try
                Try
                    ' If the OLE DB read throws for any reason, the same table is filled by
                    ' ExportarExcelUsingOpenXml.ImportExcel. If that also fails, only its message
                    ' is rethrown, and the outer Catch shows it as a read error.
                    SqlImport.Fill(dtImport)
                Catch ex As Exception
                    Try
                        Dim Planilha As New ExportarExcelUsingOpenXml
                        Planilha.ImportExcel(dtImport, FileName, Nothing, Nothing)
                    Catch ex2 As Exception
                        Throw New Exception(ex2.Message)
                    End Try
                End Try

                DataGridView1.DataSource = dtImport
                ' The second assignment replaces the first, so the grid ends up bound to the
                ' table's DefaultView rather than the DataTable itself.
                DataGridView1.DataSource = dtImport.DefaultView

                ' FormataDataGridView looks up fixed column names. A sheet without them makes it
                ' throw, and the outer Catch reports that as a read error.
                If Not DataGridView1.Columns.Count = 0 Then FormataDataGridView()

                ' After a non-empty import, Editar is enabled and Salvar disabled, so the user has
                ' to go through edit mode before saving.
                If Not DataGridView1.Rows.Count = 0 Then
                    btnEditar.Enabled = True
                    btnSalvar.Enabled = False
                End If

            Catch ee As Exception
                MsgBox("Erro Na Leitura do XLS: " & ee.Message, MsgBoxStyle.Critical, "MENSAGEM")
            End Try

        End If 'openfiledialog

    End Sub

#End Region

#End Region

#Region "FUNÇÕES"

    ''' <summary>
    ''' Gets each header text from Produtos.DicionarioColunasGridFederal keyed by the column Name.
    ''' It hides FlagSalvar, FlagProducao and DataExpiracao but keeps VigenciaInicioPK visible. It
    ''' freezes VigenciaFinal, which also freezes every column to its left during horizontal scroll.
    ''' It then makes the grid read-only with single full-row selection, and calls AtivarColunasGrid
    ''' last.
    ''' </summary>
    Private Sub FormataDataGridView()
        Dim dtCarga As New Produtos(ConnectionStringDB2, "", "")

        For i = 0 To DataGridView1.Columns.Count - 1
            DataGridView1.Columns(i).HeaderText = dtCarga.DicionarioColunasGridFederal(DataGridView1.Columns(i).Name)
        Next
        DataGridView1.Columns("VigenciaInicioPK").Visible = True
        DataGridView1.Columns("FlagSalvar").Visible = False
        DataGridView1.Columns("FlagProducao").Visible = False
        DataGridView1.Columns("DataExpiracao").Visible = False
        DataGridView1.Columns("VigenciaFinal").Frozen = True

        ' NullValue "" makes DBNull cells show as empty text.
        DataGridView1.DefaultCellStyle.NullValue = ""
        For i = 0 To DataGridView1.ColumnCount - 1
            If i = DataGridView1.ColumnCount - 1 Then
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next
        DataGridView1.ScrollBars = ScrollBars.Both
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True

        ' Users cannot add or delete rows in the grid. New rows come only from AdicionaLinhaGrid,
        ' which also turns ReadOnly off.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False
        Dim CabecalhoGrid As New DataGridViewCellStyle()

        DataGridView1.MultiSelect = False
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False

        AtivarColunasGrid()

    End Sub

#Region "BOTÕES DE MENU"

    ''' <summary>
    ''' pesquisafederal is reset to "0" before the form closes and is disposed.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        pesquisafederal = "0"
        Me.Close()
        Me.Dispose()
    End Sub

#End Region

    ''' <summary>
    ''' Bound to both KeyDown and KeyUp, so a key combination can run this body twice. Without
    ''' export permission, Ctrl+C replaces the clipboard with a fixed placeholder text. With
    ''' permission, Ctrl+V in the grid writes the clipboard text into every selected cell.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown, MyBase.KeyUp
        If Not Diversos.MatrizExportarFederal Then
            If e.Control And e.KeyCode = Keys.C Then
                Try
                    Windows.Forms.Clipboard.Clear()
                    Application.DoEvents()
                    Windows.Forms.Clipboard.SetDataObject("copia_não_autorizada")
                    Application.DoEvents()
                Catch ex As Exception
                    ' Out-of-memory messages are shown as they are; every other clipboard error is
                    ' shown with the "Erro no Clipboard" prefix.
                    If ex.Message.ToUpper.IndexOf("OutOfMemory".ToUpper) >= 0 Then
                        MsgBox(ex.Message)
                    Else
                        MsgBox("Erro no Clipboard: " & ex.Message)
                    End If
                End Try
            End If
        Else
            ' Pasting needs the grid to be the active control and at least one selected cell. The
            ' same text goes into every selected cell, whatever its column.
            If e.Control And e.KeyCode = Keys.V And Me.ActiveControl.Name = "DataGridView1" And DataGridView1.SelectedCells.Count > 0 Then
                Dim ColunaColada As String = DataGridView1.Columns(DataGridView1.SelectedCells(0).ColumnIndex).Name
                For i = 0 To DataGridView1.SelectedCells.Count - 1
                    DataGridView1.SelectedCells(i).Value = Windows.Forms.Clipboard.GetText
                    ' FlagSalvar "S" marks each touched row as changed.
                    DataGridView1.Rows(DataGridView1.SelectedCells(i).RowIndex).Cells("FlagSalvar").Value = "S"
                Next
            ElseIf e.Control And e.KeyCode = Keys.C Then
            End If
        End If
    End Sub

    ''' <summary>
    ''' When the form loses focus and the user lacks MatrizConsultarFederal, the clipboard is
    ''' overwritten with the placeholder. An ExternalException from a busy clipboard is ignored.
    ''' </summary>
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Deactivate
        If Not Diversos.MatrizConsultarFederal Then
            Try
                Windows.Forms.Clipboard.Clear()
                Application.DoEvents()
                Windows.Forms.Clipboard.SetDataObject("copia_não_autorizada")
                Application.DoEvents()
            Catch ex As System.Runtime.InteropServices.ExternalException
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds a dictionary that maps each accepted cEnq code to the CST it requires. It returns
    ''' True only when cEnq is a key and its mapped value equals CST. CST 02, 04 or 05 selects the
    ''' first table; any other CST selects the second. Example: cEnq "105" with CST "05" maps to
    ''' "05" and gives True. "105" with "04" gives False. "105" with "55" uses the second table and
    ''' gives True. An unlisted code such as "200" gives False.
    ''' </summary>
    Public Function ValidarEnqIPI(ByVal cEnq As String, ByVal CST As String) As Boolean
        Dim bRet As Boolean = False
        Dim Enq As New Dictionary(Of String, String)
        ' Matching is exact string equality, so "5" or " 05" never selects the first table.
        If CST = "04" Or CST = "05" Or CST = "02" Then
            Enq.Add("001", "04")
            Enq.Add("002", "04")
            Enq.Add("003", "04")
            Enq.Add("004", "04")
            Enq.Add("005", "04")
            Enq.Add("006", "04")
            Enq.Add("007", "04")
            Enq.Add("101", "05")
            Enq.Add("102", "05")
            Enq.Add("103", "05")
            Enq.Add("104", "05")
            Enq.Add("105", "05")
            Enq.Add("106", "05")
            Enq.Add("107", "05")
            Enq.Add("108", "05")
            Enq.Add("109", "05")
            Enq.Add("110", "05")
            Enq.Add("111", "05")
            Enq.Add("112", "05")
            Enq.Add("113", "05")
            Enq.Add("114", "05")
            Enq.Add("115", "05")
            Enq.Add("116", "05")
            Enq.Add("117", "05")
            Enq.Add("118", "05")
            Enq.Add("119", "05")
            Enq.Add("120", "05")
            Enq.Add("121", "05")
            Enq.Add("122", "05")
            Enq.Add("123", "05")
            Enq.Add("124", "05")
            Enq.Add("125", "05")
            Enq.Add("126", "05")
            Enq.Add("127", "05")
            Enq.Add("128", "05")
            Enq.Add("129", "05")
            Enq.Add("130", "05")
            Enq.Add("131", "05")
            Enq.Add("132", "05")
            Enq.Add("133", "05")
            Enq.Add("134", "05")
            Enq.Add("135", "05")
            Enq.Add("136", "05")
            Enq.Add("137", "05")
            Enq.Add("138", "05")
            Enq.Add("139", "05")
            Enq.Add("140", "05")
            Enq.Add("141", "05")
            Enq.Add("142", "05")
            Enq.Add("143", "05")
            Enq.Add("144", "05")
            Enq.Add("145", "05")
            Enq.Add("146", "05")
            Enq.Add("147", "05")
            Enq.Add("148", "05")
            Enq.Add("149", "05")
            Enq.Add("150", "05")
            Enq.Add("151", "05")
            Enq.Add("152", "05")
            Enq.Add("153", "05")
            Enq.Add("154", "05")
            Enq.Add("155", "05")
            Enq.Add("156", "05")
            Enq.Add("157", "05")
            Enq.Add("158", "05")
            Enq.Add("159", "05")
            Enq.Add("301", "02")
            Enq.Add("302", "02")
            Enq.Add("303", "02")
            Enq.Add("304", "02")
            Enq.Add("305", "02")
            Enq.Add("306", "02")
            Enq.Add("307", "02")
            Enq.Add("308", "02")
            Enq.Add("309", "02")
            Enq.Add("310", "02")
            Enq.Add("311", "02")
            Enq.Add("312", "02")
            Enq.Add("313", "02")
            Enq.Add("314", "02")
            Enq.Add("315", "02")
            Enq.Add("316", "02")
            Enq.Add("317", "02")
            Enq.Add("318", "02")
            Enq.Add("319", "02")
            Enq.Add("320", "02")
            Enq.Add("321", "02")
            Enq.Add("322", "02")
            Enq.Add("323", "02")
            Enq.Add("324", "02")
            Enq.Add("325", "02")
            Enq.Add("326", "02")
            Enq.Add("327", "02")
            Enq.Add("328", "02")
            Enq.Add("329", "02")
            Enq.Add("330", "02")
            Enq.Add("331", "02")
            Enq.Add("332", "02")
            Enq.Add("333", "02")
            Enq.Add("334", "02")
            Enq.Add("335", "02")
            Enq.Add("336", "02")
            Enq.Add("337", "02")
            Enq.Add("338", "02")
            Enq.Add("339", "02")
            Enq.Add("340", "02")
            Enq.Add("341", "02")
            Enq.Add("342", "02")
            Enq.Add("343", "02")
            Enq.Add("344", "02")
            Enq.Add("345", "02")
            Enq.Add("346", "02")
            Enq.Add("347", "02")
            Enq.Add("348", "02")
            Enq.Add("349", "02")
            Enq.Add("350", "02")
            Enq.Add("351", "02")
            ' The codes 601–608, 843 and 999 map to CST itself, so they pass for any CST. Example:
            ' cEnq "999" with CST "99" gives True.
            Enq.Add("601", CST)
            Enq.Add("602", CST)
            Enq.Add("603", CST)
            Enq.Add("604", CST)
            Enq.Add("605", CST)
            Enq.Add("606", CST)
            Enq.Add("607", CST)
            Enq.Add("608", CST)
            Enq.Add("843", CST)
            Enq.Add("999", CST)
        Else
            ' Same key set as the first table. Here the three groups require "54", "55" and "52"
            ' instead of "04", "05" and "02".
            Enq.Add("001", "54")
            Enq.Add("002", "54")
            Enq.Add("003", "54")
            Enq.Add("004", "54")
            Enq.Add("005", "54")
            Enq.Add("006", "54")
            Enq.Add("007", "54")
            Enq.Add("101", "55")
            Enq.Add("102", "55")
            Enq.Add("103", "55")
            Enq.Add("104", "55")
            Enq.Add("105", "55")
            Enq.Add("106", "55")
            Enq.Add("107", "55")
            Enq.Add("108", "55")
            Enq.Add("109", "55")
            Enq.Add("110", "55")
            Enq.Add("111", "55")
            Enq.Add("112", "55")
            Enq.Add("113", "55")
            Enq.Add("114", "55")
            Enq.Add("115", "55")
            Enq.Add("116", "55")
            Enq.Add("117", "55")
            Enq.Add("118", "55")
            Enq.Add("119", "55")
            Enq.Add("120", "55")
            Enq.Add("121", "55")
            Enq.Add("122", "55")
            Enq.Add("123", "55")
            Enq.Add("124", "55")
            Enq.Add("125", "55")
            Enq.Add("126", "55")
            Enq.Add("127", "55")
            Enq.Add("128", "55")
            Enq.Add("129", "55")
            Enq.Add("130", "55")
            Enq.Add("131", "55")
            Enq.Add("132", "55")
            Enq.Add("133", "55")
            Enq.Add("134", "55")
            Enq.Add("135", "55")
            Enq.Add("136", "55")
            Enq.Add("137", "55")
            Enq.Add("138", "55")
            Enq.Add("139", "55")
            Enq.Add("140", "55")
            Enq.Add("141", "55")
            Enq.Add("142", "55")
            Enq.Add("143", "55")
            Enq.Add("144", "55")
            Enq.Add("145", "55")
            Enq.Add("146", "55")
            Enq.Add("147", "55")
            Enq.Add("148", "55")
            Enq.Add("149", "55")
            Enq.Add("150", "55")
            Enq.Add("151", "55")
            Enq.Add("152", "55")
            Enq.Add("153", "55")
            Enq.Add("154", "55")
            Enq.Add("155", "55")
            Enq.Add("156", "55")
            Enq.Add("157", "55")
            Enq.Add("158", "55")
            Enq.Add("159", "55")
            Enq.Add("301", "52")
            Enq.Add("302", "52")
            Enq.Add("303", "52")
            Enq.Add("304", "52")
            Enq.Add("305", "52")
            Enq.Add("306", "52")
            Enq.Add("307", "52")
            Enq.Add("308", "52")
            Enq.Add("309", "52")
            Enq.Add("310", "52")
            Enq.Add("311", "52")
            Enq.Add("312", "52")
            Enq.Add("313", "52")
            Enq.Add("314", "52")
            Enq.Add("315", "52")
            Enq.Add("316", "52")
            Enq.Add("317", "52")
            Enq.Add("318", "52")
            Enq.Add("319", "52")
            Enq.Add("320", "52")
            Enq.Add("321", "52")
            Enq.Add("322", "52")
            Enq.Add("323", "52")
            Enq.Add("324", "52")
            Enq.Add("325", "52")
            Enq.Add("326", "52")
            Enq.Add("327", "52")
            Enq.Add("328", "52")
            Enq.Add("329", "52")
            Enq.Add("330", "52")
            Enq.Add("331", "52")
            Enq.Add("332", "52")
            Enq.Add("333", "52")
            Enq.Add("334", "52")
            Enq.Add("335", "52")
            Enq.Add("336", "52")
            Enq.Add("337", "52")
            Enq.Add("338", "52")
            Enq.Add("339", "52")
            Enq.Add("340", "52")
            Enq.Add("341", "52")
            Enq.Add("342", "52")
            Enq.Add("343", "52")
            Enq.Add("344", "52")
            Enq.Add("345", "52")
            Enq.Add("346", "52")
            Enq.Add("347", "52")
            Enq.Add("348", "52")
            Enq.Add("349", "52")
            Enq.Add("350", "52")
            Enq.Add("351", "52")
            Enq.Add("601", CST)
            Enq.Add("602", CST)
            Enq.Add("603", CST)
            Enq.Add("604", CST)
            Enq.Add("605", CST)
            Enq.Add("606", CST)
            Enq.Add("607", CST)
            Enq.Add("608", CST)
            Enq.Add("843", CST)
            Enq.Add("999", CST)
        End If
        ' Keys are compared by exact ordinal string match, so a cEnq without its leading zeros
        ' (for example "1") is not found and the function returns False.
        If Enq.ContainsKey(cEnq) Then
            If CST = Enq.Item(cEnq) Then
                bRet = True
            End If
        End If

        ValidarEnqIPI = bRet
    End Function

#Region "BOTÕES DE MENU"

    ''' <summary>
    ''' The filter dialog opens only when FormFiltro has filter rows. Afterwards the button tooltip
    ''' shows the chosen expression, or plain "Filtros" when it is empty.
    ''' </summary>
    Private Sub btnFiltros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltros.Click
        If FormFiltro.TabelaFiltro.Rows.Count = 0 Then Exit Sub
        FormFiltro.ShowDialog()
        If FormFiltro.ExpressaoLogicaSQLFiltro.Trim.Length = 0 Then
            btnFiltros.ToolTipText = "Filtros"
        Else
            btnFiltros.ToolTipText = "Filtro: " & FormFiltro.ExpressaoLogicaSQLFiltro.Trim
        End If
    End Sub

    ''' <summary>
    ''' The popup opens on right-click only when the grid has rows, selected cells and CellSelect
    ''' mode. FormataDataGridView sets FullRowSelect, so the mode must be switched before this menu
    ''' can appear.
    ''' </summary>
    Private Sub DataGridView1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If DataGridView1.Rows.Count = 0 Then Exit Sub

            If DataGridView1.SelectedCells.Count = 0 Or Not DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect Then
                MsgBox("Não Existem Celulas (linhas/colunas) selecionadas", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

            mnuPopup.Show(DataGridView1, New Point(e.X, e.Y))

        End If
    End Sub

#Region "COPIAR REFERENCIA FEDERAL NA INCLUSÃO MANUAL"
    ''' <summary>
    ''' Asks for a referencial and a start date; an empty referencial or a non-date input cancels
    ''' the copy. The first matching EFDMatrizProdutosFederal row is copied, field by field, into
    ''' the grid row of the first selected cell.
    ''' </summary>
    Private Sub mnuCopiarReferencial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopiarReferencial.Click

        'Inserir dados de uma referencia já existente no banco para a referencia que está sendo Incluida
        Dim Produto As String = ""

        Produto = InputBox("Entre Referencial:", "COPIAR REFERENCIA")
        If Produto.Trim.Length = 0 Then Exit Sub

        Dim VigenciaInicio As String = ""
        VigenciaInicio = InputBox("Entre Vigencia Inicial para Esta Inclusão:", "COPIAR REFERENCIA")

        If Not IsDate(VigenciaInicio) Then Exit Sub

        Dim sSQL As String = ""
        Dim Field As String = ""

        Try

            ' DB and cmd are shared form members. DB is opened only when closed, and Finally
            ' clears cmd's parameters and closes DB on every path.
            If DB.State = ConnectionState.Closed Then DB.Open()
            Dim dbProd As New MatrizProdutos(ConnectionStringRFDCAT)
            ' The column list comes from MontaColunasSelectSQLProdutosFederal, given the form's
            ' Top value. The single ? placeholder takes the @Produto value by position, since OLE
            ' DB ignores parameter names.
            sSQL = dbProd.MontaColunasSelectSQLProdutosFederal(Me.Top)
            sSQL = sSQL & " from EFDMatrizProdutosFederal f (nolock)"
            sSQL = sSQL & " where Produto = ?"

            cmd.CommandText = sSQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Produto", Produto)
            Dim RS As OleDb.OleDbDataReader = cmd.ExecuteReader
            If RS.Read Then
                ' Field index 0 is skipped. Each later field name must also be a grid column, or
                ' the lookup throws and the message is shown.
                For i = 1 To RS.FieldCount - 1
                    Field = RS.GetName(i)
                    ' Both start-date fields get the date that was typed in, formatted dd/MM/yyyy,
                    ' instead of the stored value.
                    If Field = "VigenciaInicio" Or Field = "VigenciaInicioPK" Then
                        DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells(Field).Value = Format(CDate(VigenciaInicio), "dd/MM/yyyy")
                    Else
                        DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells(Field).Value = RS(i)
                    End If
                Next
            End If
            RS.Close()

        Catch rse As OleDbException
            MsgBox(rse.Message, MsgBoxStyle.Critical, "MENSAGEM DO BANCO DE DADOS")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try


    End Sub
#End Region

#Region "Duplicar"
    ''' <summary>
    ''' DataGridView1.DataSource must be a BindingSource wrapping a DataTable. New blank DataRows
    ''' are added to that table so the grid shows them through the binding, and then the grid is
    ''' made editable. A count of zero or less adds nothing.
    ''' </summary>
    Private Sub AdicionaLinhaGrid(ByVal QtdeLinhasAdicionar As Integer)

        Dim dtBind As New BindingSource
        dtBind = DataGridView1.DataSource
        Dim dt As New DataTable
        dt = dtBind.DataSource

        Dim drNew As DataRow
        For i = 1 To QtdeLinhasAdicionar
            drNew = dt.NewRow()
            dt.Rows.Add(drNew)
        Next
        DataGridView1.ReadOnly = False
    End Sub


    ''' <summary>
    ''' Works only in edit mode (Acao "A") and when the current row has a VigenciaInicioPK. It
    ''' copies every column except VigenciaInicio and VigenciaFinal into a blank row, and sets the
    ''' start date to the day after the referencial's latest final date found.
    ''' </summary>
    Private Sub mnuDuplicarLinha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDuplicarLinha.Click

        If Not Acao = "A" Then
            MsgBox("Voce Não Esta no Modo de Edição", MsgBoxStyle.Exclamation, "MENAGEM")
            Exit Sub
        End If

        If DataGridView1.CurrentRow.Cells("VigenciaInicioPK").Value.ToString.Trim.Length = 0 Then
            MsgBox("Voce Não esta em Uma Linha da Grid", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim Linha As Integer = DataGridView1.SelectedCells(0).RowIndex
        Dim NovaLinha As Integer = 0
        ' The loop keeps overwriting NovaLinha, so the target is the last blank-PK row below the
        ' source. Because the scan starts at Linha + 1, NovaLinha = 0 can only mean none was
        ' found.
        For i = Linha + 1 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(i).Cells("VigenciaInicioPK").Value.ToString.Trim.Length = 0 Then
                NovaLinha = i
            End If
        Next
        If NovaLinha = 0 Then
            'adiciona 1 linha na grid para rodar o duplicar
            AdicionaLinhaGrid(1)
            NovaLinha = DataGridView1.Rows.Count - 1
        End If

        ' VigenciaInicioPK is copied along with the rest here. It is overwritten below only when a
        ' final date is found.
        For i = 0 To DataGridView1.Columns.Count - 1
            If Not DataGridView1.Columns(i).Name = "VigenciaInicio" And Not DataGridView1.Columns(i).Name = "VigenciaFinal" Then
                DataGridView1.Rows(NovaLinha).Cells(i).Value = DataGridView1.Rows(Linha).Cells(i).Value
            End If
        Next

        'pesquisar se existe a mesma referencia em outras linhas da grid
        '       caso haja deverá trazer a maior vigencia para otimizar a inclusão desta nova vigencia aqui
        Dim VigFinal As String = ""
        ' Scans every row, including the source. VigFinal ends as the date-valued VigenciaFinal of
        ' the last row in grid order with the same Produto.
        For r = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(r).Cells("Produto").Value.ToString.Trim = DataGridView1.Rows(Linha).Cells("Produto").Value.ToString.Trim Then
                If IsDate(DataGridView1.Rows(r).Cells("VigenciaFinal").Value.ToString.Trim) Then VigFinal = DataGridView1.Rows(r).Cells("VigenciaFinal").Value.ToString.Trim
            End If
        Next
        If Not VigFinal.Trim.Length = 0 Then
            ' AddDays(1) turns a final date on the last day of a month into the first day of the
            ' next month. The result is stored as a Date in both VigenciaInicio and
            ' VigenciaInicioPK.
            DataGridView1.Rows(NovaLinha).Cells("VigenciaInicio").Value = CDate(Format(CDate(VigFinal).AddDays(1), "dd/MM/yyyy"))
            DataGridView1.Rows(NovaLinha).Cells("VigenciaInicioPK").Value = DataGridView1.Rows(NovaLinha).Cells("VigenciaInicio").Value
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Builds one report line: a newline, the trimmed Produto and VigenciaInicioPK as dd/MM/yyyy,
    ''' then the message. A PK that is not a date makes CDate throw.
    ''' </summary>
    Private Function AdicionaMensagemErro(ByRef CurrenteRow As DataGridViewRow, ByVal Mensagem As String) As String
        Return vbNewLine & "  -> " & CurrenteRow.Cells("Produto").Value.ToString.Trim & "  - VigenciaInicioPK: " & _
                Format(CDate(CurrenteRow.Cells("VigenciaInicioPK").Value.ToString), "dd/MM/yyyy") & Mensagem
    End Function

    ''' <summary>
    ''' ConsisteDados receives strErros and the False flag. Any text left in strErros is shown as a
    ''' report in frmMsg; otherwise a message says no inconsistencies were found.
    ''' </summary>
    Private Sub btnConsistir_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnConsistir.Click

        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Nenhuma Linha na GRID para Consistencia.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Dim strErros As String = ""
        ConsisteDados(strErros, False)

        If Not strErros.Trim.Length = 0 Then
            Dim Msg As New frmMsg
            Msg.Texto = "RELATÓRIO DE INCONSITÊNCIAS FEDERAL: " & strErros
            Msg.ShowDialog()
        Else
            MsgBox("Nenhuma Inconsistência Encontrada nas Linhas da Grid.", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

    End Sub

#End Region

#End Region

End Class
