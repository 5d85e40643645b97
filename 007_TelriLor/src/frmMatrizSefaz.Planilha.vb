' Added to join the toolbar, form and grid events of the screen that no file handles, as the federal
' matrix (frmMatrizFederal.ValidacaoEnqIPI.vb) does the same jobs: export and import of the sheet, the clipboard
' guard, the filters, the popup of the grid (copy a referential, duplicate a row), check and exit.
Partial Public Class frmMatrizSefaz
    Inherits System.Windows.Forms.Form

    Private Sub btnExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click
        If Not Diversos.MatrizExportarSefaz Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", vbInformation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Dependendo do Numero de Linhas x Colunas Esta Operação Pode Levar Algum Tempo." & vbNewLine & vbNewLine & _
                "Exportar?", MsgBoxStyle.Exclamation + vbYesNo, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        Dim Cabec As Boolean = False
        If MsgBox("Deseja Exportar Com o Nome da Coluna ao Inves do Cabeçalho?", MsgBoxStyle.Question + vbYesNo + vbDefaultButton2, "MENSAGEM") = vbYes Then Cabec = True

        ' Column names replace the headers and the hidden control columns are shown, so the
        ' exported file can be imported back by name.
        If Cabec Then
            For i = 0 To DataGridView1.Columns.Count - 1
                DataGridView1.Columns(i).HeaderText = DataGridView1.Columns(i).Name
            Next
            DataGridView1.Columns("VigenciaInicioPK").Visible = True
            DataGridView1.Columns("FlagSalvar").Visible = True
            DataGridView1.Columns("FlagProducao").Visible = True
        End If

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Funcoes.ExportToExcel(DataGridView1, "", False, False)
        Me.Cursor = Cursors.Default

        If Cabec Then
            DataGridView1.Columns.Clear()
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    Private Sub btnUploadExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUploadExcel.Click
        If Not Diversos.MatrizImportarSefaz Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", vbInformation, "MENSAGEM")
            Exit Sub
        End If
        openFileDialog.Filter = "Planilha Excel|*.xls;*.xlsx"

        LimpaGrid()

        Dim FileName As String = ""
        If openFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            FileName = openFileDialog.FileName

            Dim txt As String
            txt = "Deseja Importar para a Grid os Dados da Panilha como especificado:" & vbNewLine
            txt = txt & vbNewLine & "Origem: " & FileName
            txt &= vbNewLine & "Dados na Aba: [Plan1$]"
            txt &= vbNewLine & "Excel Versão: 2007"
            txt &= vbNewLine & vbNewLine & "Continua?"
            If MsgBox(txt, vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub

            Dim External_Provider As String = Funcoes.RetornaProviderExcel(FileName)
            Dim SqlImport As New OleDb.OleDbDataAdapter("SELECT plan.* FROM [Plan1$] as plan", External_Provider)
            Dim dtImport As New DataTable
            Try
                Try
                    SqlImport.Fill(dtImport)
                Catch ex As Exception
                    Try
                        Dim Planilha As New TORROREXFuncoes.ExportarExcelUsingOpenXml
                        Planilha.ImportExcel(dtImport, FileName, Nothing, Nothing)
                    Catch ex2 As Exception
                        Throw New Exception(ex2.Message)
                    End Try
                End Try

                ' The sheet's columns are bound to the screen's own columns by name, as the search does.
                CriaColunasDataGrid(DataGridView1)
                Dim DadosBindingSource As New BindingSource
                DadosBindingSource.DataSource = dtImport
                DataGridView1.DataSource = DadosBindingSource
                Dim MatrizProdutos As New MatrizProdutos(Diversos.ConnectionStringRFDCAT)
                MatrizProdutos.AtivarColunasGrid(DataGridView1, chkInter, chkIndustria, chkAtacado, chkVarejo, chkIndustriaInter, chkVarejoInter, chkAtacadoInter)

                If Not DataGridView1.Rows.Count = 0 Then
                    btnEditar.Enabled = True
                    btnSalvar.Enabled = False
                End If

            Catch ee As Exception
                MsgBox("Erro Na Leitura do XLS: " & ee.Message, MsgBoxStyle.Critical, "MENSAGEM")
            End Try

        End If
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        pesquisasefaz = CByte("0")
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Handles both KeyDown and KeyUp: without export permission Ctrl+C leaves a fixed text on the
    ''' clipboard; with it, Ctrl+V in the grid writes the clipboard text into every selected cell
    ''' and marks each row touched to be saved.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown, MyBase.KeyUp
        If Not Diversos.MatrizExportarSefaz Then
            If e.Control And e.KeyCode = Keys.C Then
                Try
                    Windows.Forms.Clipboard.Clear()
                    Application.DoEvents()
                    Windows.Forms.Clipboard.SetDataObject("copia_não_autorizada")
                    Application.DoEvents()
                Catch ex As Exception
                    If ex.Message.ToUpper.IndexOf("OutOfMemory".ToUpper) >= 0 Then
                        MsgBox(ex.Message)
                    Else
                        MsgBox("Erro no Clipboard: " & ex.Message)
                    End If
                End Try
            End If
        Else
            If e.Control And e.KeyCode = Keys.V And Me.ActiveControl IsNot Nothing AndAlso Me.ActiveControl.Name = "DataGridView1" Then
                For i = 0 To DataGridView1.SelectedCells.Count - 1
                    DataGridView1.SelectedCells(i).Value = Windows.Forms.Clipboard.GetText
                    DataGridView1.Rows(DataGridView1.SelectedCells(i).RowIndex).Cells("FlagSalvar").Value = "S"
                Next
            End If
        End If
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Deactivate
        If Not Diversos.MatrizConsultarSefaz Then
            Try
                Windows.Forms.Clipboard.Clear()
                Application.DoEvents()
                Windows.Forms.Clipboard.SetDataObject("copia_não_autorizada")
                Application.DoEvents()
            Catch ex As System.Runtime.InteropServices.ExternalException
            End Try
        End If
    End Sub

    Private Sub btnFiltros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltros.Click
        If FormFiltro.TabelaFiltro.Rows.Count = 0 Then Exit Sub
        FormFiltro.ShowDialog()
        If FormFiltro.ExpressaoLogicaSQLFiltro.Trim.Length = 0 Then
            btnFiltros.ToolTipText = "Filtros"
        Else
            btnFiltros.ToolTipText = "Filtro: " & FormFiltro.ExpressaoLogicaSQLFiltro.Trim
        End If
    End Sub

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

    ''' <summary>
    ''' Fills the selected row with the columns of a referential already stored for the UF of that
    ''' row, with the start date typed.
    ''' </summary>
    Private Sub mnuCopiarReferencial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopiarReferencial.Click
        Dim Produto As String = ""

        Produto = InputBox("Entre Referencial:", "COPIAR REFERENCIA")
        If Produto.Trim.Length = 0 Then Exit Sub

        Dim VigenciaInicio As String = ""
        VigenciaInicio = InputBox("Entre Vigencia Inicial para Esta Inclusão:", "COPIAR REFERENCIA")
        If Not IsDate(VigenciaInicio) Then Exit Sub

        Dim Linha As Integer = DataGridView1.SelectedCells(0).RowIndex
        Dim UF As String = DataGridView1.Rows(Linha).Cells("UF").Value.ToString.Trim
        If UF.Length = 0 Then UF = cmbUF.Text.Trim

        Dim sSQL As String = ""
        Dim Field As String = ""

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            Dim dbProd As New MatrizProdutos(Diversos.ConnectionStringRFDCAT)
            sSQL = dbProd.MontaColunasSelectSQLProdutosSefaz("")
            sSQL = sSQL & " from EFDMatrizProdutosSefaz f (nolock)"
            sSQL = sSQL & " where Produto = ? and UF = ?"

            cmd.CommandText = sSQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Produto", Produto)
            cmd.Parameters.AddWithValue("@UF", UF)
            Dim Leitor As OleDb.OleDbDataReader = cmd.ExecuteReader
            If Leitor.Read Then
                For i = 1 To Leitor.FieldCount - 1
                    Field = Leitor.GetName(i)
                    If Not DataGridView1.Columns.Contains(Field) Then Continue For
                    If Field = "VigenciaInicio" Or Field = "VigenciaInicioPK" Then
                        DataGridView1.Rows(Linha).Cells(Field).Value = Format(CDate(VigenciaInicio), "dd/MM/yyyy")
                    Else
                        DataGridView1.Rows(Linha).Cells(Field).Value = Leitor(i)
                    End If
                Next
                DataGridView1.Rows(Linha).Cells("FlagSalvar").Value = "S"
            End If
            Leitor.Close()

        Catch rse As OleDb.OleDbException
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

    ''' <summary>Adds empty rows at the end of the DataTable behind the grid's BindingSource.</summary>
    Private Sub AdicionaLinhaGrid(ByVal QtdeLinhasAdicionar As Integer)
        Dim dtBind As BindingSource = DataGridView1.DataSource
        Dim dt As DataTable = dtBind.DataSource

        Dim drNew As DataRow
        For i = 1 To QtdeLinhasAdicionar
            drNew = dt.NewRow()
            dt.Rows.Add(drNew)
        Next
        DataGridView1.ReadOnly = False
    End Sub

    ''' <summary>
    ''' Copies the selected row into a new row (or the last empty one below it); when the same
    ''' referential of the same UF has a period with an end date, the copy starts on the next day.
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
        For i = Linha + 1 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(i).Cells("VigenciaInicioPK").Value.ToString.Trim.Length = 0 Then
                NovaLinha = i
            End If
        Next
        If NovaLinha = 0 Then
            AdicionaLinhaGrid(1)
            NovaLinha = DataGridView1.Rows.Count - 1
        End If

        For i = 0 To DataGridView1.Columns.Count - 1
            If Not DataGridView1.Columns(i).Name = "VigenciaInicio" And Not DataGridView1.Columns(i).Name = "VigenciaFinal" Then
                DataGridView1.Rows(NovaLinha).Cells(i).Value = DataGridView1.Rows(Linha).Cells(i).Value
            End If
        Next
        DataGridView1.Rows(NovaLinha).Cells("FlagSalvar").Value = "S"

        Dim VigFinal As String = ""
        For r = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(r).Cells("Produto").Value.ToString.Trim = DataGridView1.Rows(Linha).Cells("Produto").Value.ToString.Trim _
               And DataGridView1.Rows(r).Cells("UF").Value.ToString.Trim = DataGridView1.Rows(Linha).Cells("UF").Value.ToString.Trim Then
                If IsDate(DataGridView1.Rows(r).Cells("VigenciaFinal").Value.ToString.Trim) Then VigFinal = DataGridView1.Rows(r).Cells("VigenciaFinal").Value.ToString.Trim
            End If
        Next
        If Not VigFinal.Trim.Length = 0 Then
            DataGridView1.Rows(NovaLinha).Cells("VigenciaInicio").Value = CDate(Format(CDate(VigFinal).AddDays(1), "dd/MM/yyyy"))
            DataGridView1.Rows(NovaLinha).Cells("VigenciaInicioPK").Value = DataGridView1.Rows(NovaLinha).Cells("VigenciaInicio").Value
        End If
    End Sub

    Private Sub btnConsistir_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnConsistir.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Nenhuma Linha na GRID para Consistencia.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Dim strErros As String = ""
        ConsisteDados(strErros, False)

        If Not strErros.Trim.Length = 0 Then
            Dim Msg As New TORROREXFuncoes.frmMsg
            Msg.Texto = "RELATÓRIO DE INCONSITÊNCIAS SEFAZ: " & strErros
            Msg.ShowDialog()
        Else
            MsgBox("Nenhuma Inconsistência Encontrada nas Linhas da Grid.", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If
    End Sub

    Private Sub txtNCM_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNCM.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            btnPesquisar_Click(btnPesquisar, e)
        End If
    End Sub

    ''' <summary>Rows loaded under another date filter are dropped, so they are not edited or saved under this one.</summary>
    Private Sub cmbFiltroData_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFiltroData.SelectedIndexChanged
        LimpaGrid()
    End Sub

End Class
