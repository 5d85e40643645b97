' Windows form that reads product references from a spreadsheet, builds a proposed next validity
' row per product for the chosen UF from the latest rows in EFDMatrizProdutosSefaz, lets the user
' edit those rows with per-cell checks and passes the grid to MatrizProdutos.SalvarSefaz. Control
' runs in order: btnCarregarPlanilha_Click fills DataGridView2 from sheet Plan1$,
' btnCriarUltimaVigencia_Click uses that grid's first column to query and fill DataGridView1, and
' btnSalvar_Click validates and saves. Typing or pasting sets a row's FlagSalvar cell to "S", and
' only those rows get the save-time date checks. Changing the UF clears both grids, and without
' export permission the clipboard is overwritten with a fixed text.
Imports TORROREXFuncoes
Imports TORROREXFuncoes.ExportarExcelUsingOpenXml
Imports System.Data.OleDb
Public Class frmMatrizSefazLote
    ''' <summary>
    ''' Shared across handlers: btnCriarUltimaVigencia_Click runs every statement through this one
    ''' command on this one connection, which Form_Load binds together, so the # temporary tables it
    ''' creates stay visible from one step to the next.
    ''' </summary>
    Dim Funcoes As New TORROREXMonitorFuncoes
    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim RS As OleDbDataReader
    Dim SQL As String = ""
    Dim Acao As String = ""
    Public lblWorkstation As String = ""

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        DB.ConnectionString = ConnectionStringRFDCAT
        cmd.Connection = DB
        btnSalvar.Enabled = False
        Acao = ""
        cmbUF.Items.Clear()
        ' MatrizUFAutorizado is a pipe-separated list, and blank entries are skipped, so "A|B||"
        ' adds only A and B.
        For I = 0 To MatrizUFAutorizado.Split("|").Length - 1
            If MatrizUFAutorizado.Split("|")(I).Trim.Length <> 0 Then
                cmbUF.Items.Add(MatrizUFAutorizado.Split("|")(I).Trim)
            End If
        Next
        If cmbUF.Items.Count <> 0 Then
            ' Selecting an item raises cmbUF_SelectedIndexChanged, which clears both grids.
            cmbUF.SelectedIndex = 0
        Else
            cmbUF.SelectedIndex = -1
        End If
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Try
            ' Leaving the form replaces the clipboard with a fixed text, so grid data copied here
            ' cannot be pasted elsewhere. The clipboard can be busy in another process, which
            ' raises ExternalException, and that case is ignored.
            System.Windows.Forms.Clipboard.Clear()
            Application.DoEvents()
            System.Windows.Forms.Clipboard.SetDataObject("copia_não_autorizada")
            Application.DoEvents()
        Catch ex As System.Runtime.InteropServices.ExternalException
        End Try
    End Sub

    Private Sub DataGridView1_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        If e.RowIndex >= 0 Then
            ' This also fires when CellValidating writes a cleaned value back into a cell, so any
            ' committed edit marks the row for btnSalvar_Click.
            DataGridView1.Rows(e.RowIndex).Cells("FlagSalvar").Value = "S"
        End If
    End Sub

    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            ' Handling this event replaces the grid's default error dialog when a typed value
            ' cannot be stored in the bound column.
            e.Cancel = True
        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try
    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Clears the row message once editing ends, so a message from an earlier rejected edit
        ' does not stay on the row.
        DataGridView1.Rows(e.RowIndex).ErrorText = String.Empty
    End Sub

    Private Sub DataGridView1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView1.CellValidating
        ' Runs only on user edits. Moving through cells without typing also raises this event, but
        ' then FormattedValue is not new input and there is nothing to check.
        If Not DataGridView1.IsCurrentCellInEditMode Then Exit Sub
        Dim ColunaAtual = DataGridView1.Columns(e.ColumnIndex).Name.Trim
        If ColunaAtual = "Produto" Then
            If e.FormattedValue.ToString.Trim.Length <> 0 Then
                Dim OBJEFDMatrizProdutoSefaz As New TelriLor.MatrizProdutos(ConnectionStringRFDCAT)
                ' A False result is treated as the referenced product not existing, so the edit is
                ' rejected and the cell stays in edit mode.
                If Not OBJEFDMatrizProdutoSefaz.SelectReferencial(e.FormattedValue.ToString.Trim) Then
                    DataGridView1.Rows(e.RowIndex).ErrorText = "Produto Referencial Não Existe no Cadastro"
                    e.Cancel = True
                Else
                    DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.Trim
                End If
            End If

        ElseIf ColunaAtual = "VigenciaInicio" Then
            If Not IsDate(e.FormattedValue.ToString.Trim) Then
                DataGridView1.Rows(e.RowIndex).ErrorText = "Data Vigencia Inicio Inválida"
                e.Cancel = True
            Else
                ' The uniqueness lookup runs only when the typed text differs from the text of the
                ' stored value. The comparison is on text, so the same date typed in another form
                ' still triggers the lookup.
                If e.FormattedValue.ToString.Trim <> DataGridView1.Rows(e.RowIndex).Cells("VigenciaInicio").Value.ToString.Trim Then
                    Dim OBJEFDMatrizProdutoSefaz As New TelriLor.MatrizProdutos(ConnectionStringRFDCAT)
                    ' True means a row already exists for this product, UF and start date, which
                    ' would clash with the row being created.
                    If OBJEFDMatrizProdutoSefaz.SelectSefaz(DataGridView1.Rows(e.RowIndex).Cells("Produto").Value.ToString.Trim, cmbUF.Text.Trim, e.FormattedValue.ToString.Trim) Then
                        DataGridView1.Rows(e.RowIndex).ErrorText = "Vigencia Inicial Ja Existe para o Referencial no Banco de Dados."
                        e.Cancel = True
                        GoTo Fim
                    End If
                End If
                ' Writes the date back as dd/MM/yyyy text, whatever form CDate accepted under the
                ' current culture.
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(CDate(e.FormattedValue.ToString.Trim), "dd/MM/yyyy")
            End If

        ElseIf ColunaAtual = "VigenciaFinal" Then
            If Not IsDate(e.FormattedValue.ToString.Trim) Then
                DataGridView1.Rows(e.RowIndex).ErrorText = "Data Vigencia Final Inválida"
                e.Cancel = True
            Else
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(CDate(e.FormattedValue.ToString.Trim), "dd/MM/yyyy")
            End If

        ElseIf ColunaAtual = "CST" _
            Or ColunaAtual = "CSTInd" _
            Or ColunaAtual = "CSTVar" _
            Or ColunaAtual = "CSTAtc" _
            Or ColunaAtual = "SaidaCST" _
            Or ColunaAtual = "SaidaCSTECF" _
            Or ColunaAtual = "SaidaCST0" _
            Or ColunaAtual = "SaidaCST2" _
            Or ColunaAtual = "SaidaCSTRE" _
            Or ColunaAtual = "CSTBenefEspEntradaAtc" _
            Or ColunaAtual = "CSTBenefEspSaida2" _
            Or ColunaAtual = "CSTBenefEspSaida0" _
            Or ColunaAtual = "CSTBenefEspEntradaInd" Then

            ' An empty CST is allowed and stored as empty text. Only non-empty codes are checked
            ' as ICMS situation codes.
            If e.FormattedValue.ToString.Trim.Length <> 0 Then
                If Not Funcoes.ValidaSituacaoTributaria("ICMS", e.FormattedValue.ToString.Trim) Then
                    DataGridView1.Rows(e.RowIndex).ErrorText = "CST Informado Invalido."
                    e.Cancel = True
                    GoTo Fim
                End If
            End If
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.Trim

        ElseIf ColunaAtual = "ICMSAliqOpeInt" _
            Or ColunaAtual = "ICMSAliqOpeIntFCP" _
            Or ColunaAtual = "ICMSReducOpeInt" _
            Or ColunaAtual = "ICMSAliqFinalOpeInt" _
            Or ColunaAtual = "IVAOpeInt" _
            Or ColunaAtual = "ICMSValorPautaOpeInt" _
            Or ColunaAtual = "IVAAjustado" _
            Or ColunaAtual = "IVAAjustadoImp" _
            Or ColunaAtual = "ICMSAliqOpeIntVar" _
            Or ColunaAtual = "ICMSAliqOpeIntFCPVar" _
            Or ColunaAtual = "ICMSReducOpeIntVar" _
            Or ColunaAtual = "ICMSAliqFinalOpeIntVar" _
            Or ColunaAtual = "IVAOpeIntVar" _
            Or ColunaAtual = "ICMSValorPautaOpeIntVar" _
            Or ColunaAtual = "IVAAjustadoVar" _
            Or ColunaAtual = "IVAAjustadoImpVar" _
            Or ColunaAtual = "ICMSAliqOpeIntAtc" _
            Or ColunaAtual = "ICMSAliqOpeIntFCPAtc" _
            Or ColunaAtual = "AliqBenefEspSaida2" _
            Or ColunaAtual = "AliqBenefEspEntradaAtc" _
            Or ColunaAtual = "ICMSReducOpeIntAtc" _
            Or ColunaAtual = "ICMSAliqFinalOpeIntAtc" _
            Or ColunaAtual = "IVAOpeIntAtc" _
            Or ColunaAtual = "ICMSValorPautaOpeIntAtc" _
            Or ColunaAtual = "IVAAjustadoAtc" _
            Or ColunaAtual = "IVAAjustadoImpAtc" _
            Or ColunaAtual = "ICMSAliqConfaz" _
            Or ColunaAtual = "IVAConfaz" _
            Or ColunaAtual = "SaidaICMSAliq" _
            Or ColunaAtual = "SaidaICMSAliqFCP" _
            Or ColunaAtual = "SaidaICMSAliqReducao" _
            Or ColunaAtual = "SaidaICMSAliqECF" _
            Or ColunaAtual = "SaidaLeiICMSFCP" _
            Or ColunaAtual = "SaidaICMSAliq0" _
            Or ColunaAtual = "SaidaICMSAliqFCP0" _
            Or ColunaAtual = "SaidaICMSAliqReducao0" _
            Or ColunaAtual = "SaidaICMSAliqECF0" _
            Or ColunaAtual = "SaidaLeiICMSFCP0" _
            Or ColunaAtual = "SaidaICMSAliq2" _
            Or ColunaAtual = "SaidaICMSAliqFCP2" _
            Or ColunaAtual = "SaidaICMSAliqReducao2" _
            Or ColunaAtual = "SaidaICMSAliqECF2" _
            Or ColunaAtual = "SaidaLeiICMSFCP2" _
            Or ColunaAtual = "AliqBenefEspSaida0" _
            Or ColunaAtual = "AliqBenefEspEntradaInd" _
            Or ColunaAtual = "SaidaICMSAliqECFRE" _
            Or ColunaAtual = "ICMSReducOpeInterEst" _
            Or ColunaAtual = "ICMSAliqOpeInterEst" _
            Or ColunaAtual = "ICMSAliqEfetiva" Then

            If e.FormattedValue.ToString.Trim.Length <> 0 Then
                ' Only negative values are rejected. Zero and empty input pass this check.
                If Funcoes.MyVal(e.FormattedValue.ToString.Trim) < 0 Then
                    DataGridView1.Rows(e.RowIndex).ErrorText = "Valores Devem Se Igual ou maior que zero."
                    e.Cancel = True
                    GoTo Fim
                End If
            End If
            ' The cell receives the numeric result of MyVal and not the typed text, so what is
            ' stored is the parsed number.
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Funcoes.MyVal(e.FormattedValue.ToString.Trim)

        ElseIf ColunaAtual = "Artigo" Or ColunaAtual = "ArtigoVar" Or ColunaAtual = "ArtigoAtc" Then
            If e.FormattedValue.ToString.Trim.Length <> 0 Then
                If Funcoes.MyVal(e.FormattedValue.ToString.Trim) < 0 Then
                    DataGridView1.Rows(e.RowIndex).ErrorText = "Artigo Deve Ser Igual ou maior que zero."
                    e.Cancel = True
                    GoTo Fim
                End If
            End If
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.Trim

        ElseIf ColunaAtual = "flagFEEF" Then
            If e.FormattedValue.ToString.Trim.Length <> 0 Then
                If e.FormattedValue.ToString.Trim.ToUpper <> "S" And e.FormattedValue.ToString.Trim.ToUpper <> "N" Then
                    DataGridView1.Rows(e.RowIndex).ErrorText = "Preencher o campo com 'S' ou 'N'."
                    e.Cancel = True
                    GoTo Fim
                End If
            End If
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.Trim.ToUpper
        Else
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.Trim
        End If

Fim:
        ' Every rejection sets both the row message and Cancel. The message is shown once and then
        ' cleared, while Cancel keeps the user in the cell. An accepted value instead refreshes
        ' the editing control so it shows the cleaned value, such as a reformatted date or the
        ' parsed number.
        If DataGridView1.Rows(e.RowIndex).ErrorText.Trim.Length > 0 Then
            If e.Cancel Then
                MsgBox(DataGridView1.Rows(e.RowIndex).ErrorText, MsgBoxStyle.Information, "MENSAGEM")
                DataGridView1.Rows(e.RowIndex).ErrorText = String.Empty
            End If
        Else
            DataGridView1.RefreshEdit()
        End If

    End Sub

    Private Sub chkIndustria_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIndustria.CheckedChanged, chkAtacado.CheckedChanged, chkVarejo.CheckedChanged, chkEntradas.CheckedChanged, chkSaidas.CheckedChanged, chkInter.CheckedChanged, chkAtacadoInter.CheckedChanged, chkVarejoInter.CheckedChanged, chkIndustriaInter.CheckedChanged
        ' Each of the nine checkboxes triggers the same refresh of visible grid columns, built
        ' from the current state of the seven checkboxes passed in.
        Dim OBJMatrizProdutos As New MatrizProdutos(ConnectionStringRFDCAT)
        OBJMatrizProdutos.AtivarColunasGrid(DataGridView1, chkInter, chkIndustria, chkAtacado, chkVarejo, chkIndustriaInter, chkVarejoInter, chkAtacadoInter)
    End Sub

    ''' <summary>
    ''' Removes the columns as well as the data source, so the next bind builds its columns again.
    ''' </summary>
    Private Sub LimpaGrid()
        DataGridView1.DataSource = Nothing
        DataGridView1.Columns.Clear()
        DataGridView2.DataSource = Nothing
        DataGridView2.Columns.Clear()
    End Sub

    Private Sub cmbUF_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUF.SelectedIndexChanged
        ' Rows loaded for one UF are never left on screen, and so never saved under another,
        ' because btnSalvar_Click saves with whatever cmbUF shows.
        LimpaGrid()
    End Sub

    Private Sub FormataDataGridView()

        Dim OBJProdutos As New Produtos(ConnectionStringRFDCAT, "", "")

        For I = 0 To DataGridView1.Columns.Count - 1
            ' Header captions come from DicionarioColunasGridSefaz using each column's field name
            ' and the "Matriz" context. The Name stays the field name that the rest of this form
            ' uses as a key.
            DataGridView1.Columns(I).HeaderText = OBJProdutos.DicionarioColunasGridSefaz(DataGridView1.Columns(I).Name, "Matriz")
        Next

        For I = 0 To DataGridView1.Columns.Count - 1
            ' Produto and VigenciaInicioPK identify the row and are locked. UF is only made
            ' visible, so its ReadOnly setting is left unchanged, and every other column becomes
            ' editable.
            If DataGridView1.Columns(I).Name.ToUpper = "Produto".ToUpper Then
                DataGridView1.Columns(I).ReadOnly = True
            ElseIf DataGridView1.Columns(I).Name.ToUpper = "VigenciaInicioPK".ToUpper Then
                DataGridView1.Columns(I).ReadOnly = True
            ElseIf DataGridView1.Columns(I).Name.ToUpper = "UF".ToUpper Then
                DataGridView1.Columns("UF").Visible = True
            Else
                DataGridView1.Columns(I).ReadOnly = False
            End If
        Next

        DataGridView1.Columns("FlagSalvar").Visible = True
        ' Freezing VigenciaFinal also freezes every column to its left, so they stay in view while
        ' scrolling sideways.
        DataGridView1.Columns("VigenciaFinal").Frozen = True
        DataGridView1.DefaultCellStyle.NullValue = "" ' zera conteudo para celulas vazias
        For I = 0 To DataGridView1.ColumnCount - 1
            If I = DataGridView1.ColumnCount - 1 Then
                DataGridView1.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                DataGridView1.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next
        DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Both

        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False

        Dim StyleGridView As New DataGridViewCellStyle

        DataGridView1.MultiSelect = True
        DataGridView1.ReadOnly = False
        DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
        DataGridView1.RowHeadersVisible = False

        Dim OBJEFDMatrizProdutoSefaz As New TelriLor.MatrizProdutos(ConnectionStringRFDCAT)
        ' Runs last so the checkbox-driven visibility overrides the Visible settings made above.
        OBJEFDMatrizProdutoSefaz.AtivarColunasGrid(DataGridView1, chkInter, chkIndustria, chkAtacado, chkVarejo, chkIndustriaInter, chkVarejoInter, chkAtacadoInter)
    End Sub

    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        ' Saving needs the maintenance permission flag, which is separate from the consult
        ' permission that btnCriarUltimaVigencia_Click checks.
        If Not MatrizManutencaoSefaz Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If cmbUF.Text.Trim.Length = 0 Then
            MsgBox("Selecione uma UF.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        For I = 0 To DataGridView1.Rows.Count - 1
            ' Only rows with a product that are flagged as changed are checked, and the first bad
            ' row stops the whole save before anything is written.
            If DataGridView1.Rows(I).Cells("Produto").Value.ToString.Trim.Length <> 0 And DataGridView1.Rows(I).Cells("FlagSalvar").Value.ToString.Trim = "S" Then
                If Not IsDate(DataGridView1.Rows(I).Cells("VigenciaInicio").Value.ToString) Or Not IsDate(DataGridView1.Rows(I).Cells("VigenciaFinal").Value.ToString) Then
                    MsgBox("Vigencia Inciou e/ou Vigencia Final Inválido no Produto " & DataGridView1.Rows(I).Cells("Produto").Value.ToString.Trim, MsgBoxStyle.Critical, "MENSAGEM")
                    Exit Sub
                End If
                ' A final date equal to the start date passes, while a final date one day before
                ' the start is rejected.
                If CDate(DataGridView1.Rows(I).Cells("VigenciaFinal").Value.ToString) < CDate(DataGridView1.Rows(I).Cells("VigenciaInicio").Value.ToString) Then
                    MsgBox("Vigencia Final Não Pode ser inferior a Vigencia Inicial" & DataGridView1.Rows(I).Cells("Produto").Value.ToString.Trim, MsgBoxStyle.Critical, "MENSAGEM")
                    Exit Sub
                End If
            End If
        Next
        If MsgBox("Deseja Salvar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim OBJEFDMatrizProdutoSefaz As New TelriLor.MatrizProdutos(ConnectionStringRFDCAT)
        ' SalvarSefaz receives the whole grid together with the UF, the login and the column
        ' checkboxes. A False result ends the handler without the success message.
        If Not OBJEFDMatrizProdutoSefaz.SalvarSefaz(DataGridView1, cmbUF.Text.Trim, My.Settings.UsuarioLogin, chkInter, chkIndustria, chkAtacado, chkVarejo, chkIndustriaInter, chkVarejoInter, chkAtacadoInter) Then
            Exit Sub
        End If
        MsgBox("Processamento Efetuado Com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")

    End Sub

    ''' <summary>
    ''' Wired to both KeyDown and KeyUp, so either branch runs once on press and once on release.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, Me.KeyUp
        If Not MatrizExportarSefaz Then
            ' Without export permission, Ctrl+C overwrites the clipboard with the fixed text. An
            ' out-of-memory failure shows its raw message, and any other failure is prefixed as a
            ' clipboard error.
            If e.Control And e.KeyCode = Keys.C Then 'copiar
                Try
                    System.Windows.Forms.Clipboard.Clear()
                    Application.DoEvents()
                    System.Windows.Forms.Clipboard.SetDataObject("copia_não_autorizada")
                    Application.DoEvents()
                Catch Ex As Exception
                    If Ex.Message.ToUpper.IndexOf("OutOfMemory".ToUpper) >= 0 Then
                        MsgBox(Ex.Message)
                    Else
                        MsgBox("Erro no Clipboard: " & Ex.Message)
                    End If
                End Try
            End If

        Else
            ' Pasting works only when DataGridView1 has focus and cells are selected.
            If e.Control And e.KeyCode = Keys.V And Me.ActiveControl.Name = "DataGridView1" And DataGridView1.SelectedCells.Count > 0 Then 'colar
                Dim ColunaAtual = DataGridView1.Columns(DataGridView1.SelectedCells(0).ColumnIndex).Name
                For II = 0 To DataGridView1.SelectedCells.Count - 1
                    ' Every selected cell gets the whole clipboard text as one value, so copying 5
                    ' and selecting ten cells fills all ten with 5. Values set this way do not
                    ' pass through CellValidating.
                    DataGridView1.SelectedCells.Item(II).Value = System.Windows.Forms.Clipboard.GetText
                    DataGridView1.Rows(DataGridView1.SelectedCells.Item(II).RowIndex).Cells("FlagSalvar").Value = "S"
                Next
            ElseIf e.Control And e.KeyCode = Keys.C Then 'copiar
            End If
        End If
    End Sub

    Private Sub btnCarregarPlanilha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCarregarPlanilha.Click
        ' A new load cancels any pending save: the button is disabled and both grids are cleared
        ' before the file is chosen.
        btnSalvar.Enabled = False
        Acao = ""
        openFileDialog.Filter = "Planilha Excel|*.xls;*.xlsx"
        LimpaGrid()
        Dim strFileName As String = ""
        If openFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim cnnStr As String
            strFileName = openFileDialog.FileName
            Dim Msg As String = "Deseja Importar para a Grid os Dados da Panilha como especificado:" & vbCrLf
            Msg = Msg & vbCrLf & "Origem: " & strFileName
            Msg = Msg & vbCrLf & "Dados na Aba: [Plan1$]"
            Msg = Msg & vbCrLf & "Excel Versão: 2007"
            Msg = Msg & vbCrLf & vbCrLf & "Continua?"
            If MsgBox(Msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If
            DataGridView2.DataSource = Nothing
            DataGridView2.Rows.Clear()
            DataGridView2.Columns.Clear()
            cnnStr = Funcoes.RetornaProviderExcel(strFileName)
            ' Reads every column of sheet Plan1$, using the provider string that
            ' RetornaProviderExcel picks for the file.
            Dim adap As New OleDbDataAdapter("SELECT plan.* FROM [Plan1$] as plan", cnnStr)
            Dim dt As New DataTable
            Try
                Try
                    ' If the OleDb read fails, the OpenXml importer fills the same table. Its
                    ' failure is rethrown with only its message, which the outer Catch then shows
                    ' as a read error.
                    adap.Fill(dt)
                Catch ex As Exception
                    Try
                        Dim OBJImportacao As New TORROREXFuncoes.ExportarExcelUsingOpenXml
                        OBJImportacao.ImportExcel(dt, strFileName)
                    Catch ExImportacao As Exception
                        Throw New System.Exception(ExImportacao.Message)
                    End Try
                End Try
                DataGridView2.DataSource = dt
                ' The second assignment replaces the first, so the grid is bound to the table's
                ' default view.
                DataGridView2.DataSource = dt.DefaultView

                DataGridView2.DefaultCellStyle.NullValue = "" ' zera conteudo para celulas vazias
                For I = 0 To DataGridView2.ColumnCount - 1
                    If I = DataGridView2.ColumnCount - 1 Then
                        DataGridView2.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    Else
                        DataGridView2.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    End If
                Next
                DataGridView2.ScrollBars = System.Windows.Forms.ScrollBars.Both

                DataGridView2.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                DataGridView2.AllowUserToAddRows = False
                DataGridView2.AllowUserToDeleteRows = False
                DataGridView2.AllowUserToResizeColumns = True
                DataGridView2.AllowUserToResizeRows = False

                Dim StyleGridView As New DataGridViewCellStyle
                StyleGridView.BackColor = Color.FromArgb(216, 228, 248)
                DataGridView2.AlternatingRowsDefaultCellStyle = StyleGridView

                DataGridView2.MultiSelect = False
                ' The loaded sheet is shown read-only. Only its first column is used later, as the
                ' product prefixes in btnCriarUltimaVigencia_Click.
                DataGridView2.ReadOnly = True
                DataGridView2.SelectionMode = DataGridViewSelectionMode.CellSelect
                DataGridView2.RowHeadersVisible = False
            Catch ex As Exception
                MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            End Try
        End If
    End Sub

    Private Sub btnCriarUltimaVigencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCriarUltimaVigencia.Click
        ' The result grid is cleared before any check, so a refused or cancelled run still leaves
        ' DataGridView1 empty.
        DataGridView1.DataSource = Nothing
        DataGridView1.Columns.Clear()

        If Not MatrizConsultarSefaz Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If cmbUF.Text.Trim.Length = 0 Then
            MsgBox("Selecione uma UF.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If DataGridView2.Rows.Count = 0 Then
            MsgBox("Não Exitem NCMs/Referenciais na Grid ao Lado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        btnSalvar.Enabled = False
        Acao = ""
        Dim I As Integer
        Dim Param As String = ""
        Param = InputBox("Entre Nova Última Vigëncia", "NOVA ÚLTIMA VIGENCIA", "")
        ' A cancelled InputBox returns empty text, which ends the handler here.
        If Param.Trim.Length = 0 Then
            Exit Sub
        End If
        If Not IsDate(Param) Then
            MsgBox("Data Inválida!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        ElseIf CDate(Param) <= Now Then
            MsgBox("Nova Última Vigëncia Deve Ser Maior que a Data de Hoje!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Confirma Última Vigëncia Como Sendo " & Param & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            ' #t lives in this connection's session. Closing the connection in Finally lets the
            ' next click create it again.
            SQL = "create table #t (Produto varchar(25) ) "
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            For I = 0 To DataGridView2.Rows.Count - 1
                If DataGridView2.Rows(I).Cells(0).Value.ToString.Trim.Length <> 0 Then 'Coluna A
                    SQL = "insert #t (Produto) values (?)"
                    Dim cmdInsert As New OleDbCommand(SQL, DB)
                    ' A % is appended so each spreadsheet value acts as a prefix, and 123 matches
                    ' products 123 and 1234. OleDb binds the ? placeholder by position, so the
                    ' parameter name has no effect.
                    cmdInsert.Parameters.AddWithValue("@Produto", DataGridView2.Rows(I).Cells(0).Value.ToString.Trim & "%") 'Coluna A
                    cmdInsert.ExecuteNonQuery()
                End If
            Next
            ' For each product matching any prefix, keeps its latest VigenciaFinal for this UF in
            ' #p. A product matched by two overlapping prefixes appears twice in the join, but
            ' GROUP BY collapses it to one row.
            SQL = " WITH" & vbTab & "Dados AS ("
            SQL = SQL & " select" & vbTab & "f.Produto, VigenciaFinal = max(f.VigenciaFinal) "
            SQL = SQL & " from" & vbTab & "EFDMatrizProdutosSefaz f (NOLOCK), #t (NOLOCK)"
            SQL = SQL & " where" & vbTab & "f.Produto like #t.Produto "
            SQL = SQL & " and    f.UF = " & Funcoes.aspas(cmbUF.Text)
            SQL = SQL & " group by f.Produto )"
            SQL = SQL & " "
            SQL = SQL & " select ProdutoSelecionado = d.Produto, UltimaVigenciaFinal = d.VigenciaFinal "
            SQL = SQL & " into #p"
            SQL = SQL & " from Dados d"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            Dim OBJEFDMatrizProdutoSefaz As New TelriLor.MatrizProdutos(ConnectionStringRFDCAT)
            ' The returned text must be the SELECT column list, because INTO, FROM and WHERE are
            ' appended to it here.
            SQL = OBJEFDMatrizProdutoSefaz.MontaColunasSelectSQLProdutosSefaz("")
            SQL = SQL & " into #final"
            SQL = SQL & " from EFDMatrizProdutosSefaz f (nolock), #p (NOLOCK)"
            SQL = SQL & " where f.UF = " & Funcoes.aspas(cmbUF.Text)
            ' Joining on both product and latest final date copies only each product's most recent
            ' row, which becomes the template for the new period.
            SQL = SQL & " and  #p.ProdutoSelecionado = f.Produto"
            SQL = SQL & " and  #p.UltimaVigenciaFinal = f.VigenciaFinal"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "update #final set "
            ' The new period starts the day after the old one ends, so a row ending on day D
            ' yields a start of D+1. The key column gets the same value.
            SQL = SQL & " VigenciaInicio = dateadd(day, 1, VigenciaFinal),"
            SQL = SQL & " VigenciaInicioPK = dateadd(day, 1, VigenciaFinal)"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Every copied row gets the date the user entered as its final date, written as
            ' yyyy/MM/dd text.
            SQL = "update #final set VigenciaFinal = " & Funcoes.aspas(Format(CDate(Param), "yyyy/MM/dd"))
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "select * from #final order by Produto"
            cmd.CommandText = SQL
            Dim ds As New DataSet
            Dim DataAdapter As New OleDb.OleDbDataAdapter
            DataAdapter.SelectCommand = cmd
            ' The same command fills the result, so it sees #final on this still-open connection.
            DataAdapter.Fill(ds, "EFDMatrizProdutosSefaz")
            Dim DadosBindingSource = New BindingSource
            DadosBindingSource.DataSource = ds.Tables("EFDMatrizProdutosSefaz")
            DataGridView1.DataSource = DadosBindingSource
            ' Formatting is skipped when the query returns no columns, because FormataDataGridView
            ' addresses columns such as FlagSalvar by name.
            If DataGridView1.Columns.Count <> 0 Then
                FormataDataGridView()
            End If
            ' Saving is enabled only after the grid is filled. Each earlier step that fails jumps
            ' to Catch with the button still disabled.
            btnSalvar.Enabled = True
            Acao = "I"
        Catch ex As OleDb.OleDbException
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DO BANCO DE DADOS")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            ' Runs on success and failure alike, and ends this session's use of the # temporary
            ' tables.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

End Class
