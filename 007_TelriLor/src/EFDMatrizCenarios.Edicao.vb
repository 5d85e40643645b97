' Drives the scenario grid's edit, Excel export and Excel import modes, and maps internal column
' names to display captions. Edit mode copies each row's hidden source values into the c_ columns,
' hides the source columns and sets Acao to "E". Import loads sheet Plan1 into a DataTable, binds
' it, formats the grid and sets Acao to "I". Export renames headers to column names, writes the
' grid out and then empties it. Each export or import button checks a permission flag on Diversos
' before doing anything.
Partial Public Class EFDMatrizCenarios
    Inherits System.Windows.Forms.Form


    Private Sub btnEditar_Click(sender As System.Object, e As System.EventArgs) Handles btnEditar.Click
        txtReferencial.Text = ""
        ' The combos load before the copy loop so that the c_ columns are ready to take the copied
        ' values.
        CarregaComboCST()
        CarregaComboAliquota()
        CarregaComboFCP()
        CarregaComboReducao()
        CarregaComboIVA()
        CarregaComboAliqST()
        CarregaComboFCPST()
        CarregaComboReducST()
        CarregaComboConsultarProtocolo()
        CarregaCombopRedBCEfetiva()
        CarregaCombopAliqICMSEfetiva()
        CarregaCombopICMSUFDest()
        dtgCenario.Columns("c_CST").Width = 250
        dtgCenario.Columns("c_Aliquota").Width = 250
        dtgCenario.Columns("c_FCP").Width = 250
        dtgCenario.Columns("c_Reducao").Width = 250
        dtgCenario.Columns("c_IVA").Width = 250
        dtgCenario.Columns("c_AliquotaST").Width = 250
        dtgCenario.Columns("c_FCPST").Width = 250
        dtgCenario.Columns("c_ReducaoST").Width = 250
        dtgCenario.Columns("c_ConsultarProtocolo").Width = 100
        dtgCenario.Columns("c_pRedBCEfetiva").Width = 250
        dtgCenario.Columns("c_pAliqICMSEfetiva").Width = 250
        dtgCenario.Columns("c_pICMSUFDest").Width = 250

        '--- Caregar Progress Bar
        ProgressBar1.Maximum = dtgCenario.RowCount
        ' Lets the form repaint before the loop starts.
        Application.DoEvents()
        ' Row indexes run from 0 to RowCount-1, so the bar never quite reaches Maximum: with 3
        ' rows, Maximum is 3 and Value takes 0, 1, 2.
        For c = 0 To dtgCenario.RowCount - 1
            ' Each row has its own Try, so a failing row shows its message and the loop goes on to
            ' the next row. A cell holding Nothing throws on ToString, while DBNull gives an empty
            ' string.
            Try
                ProgressBar1.Value = c
                ' Values are trimmed before they go into the c_ cells, so a CST of " 00 " arrives
                ' as "00".
                dtgCenario.Rows(c).Cells("c_CST").Value = dtgCenario.Rows(c).Cells("CST").Value.ToString.Trim()
                dtgCenario.Rows(c).Cells("c_Aliquota").Value = dtgCenario.Rows(c).Cells("pICMS").Value.ToString.Trim
                dtgCenario.Rows(c).Cells("c_FCP").Value = dtgCenario.Rows(c).Cells("pFCP").Value.ToString.Trim
                dtgCenario.Rows(c).Cells("c_Reducao").Value = dtgCenario.Rows(c).Cells("pRedBC").Value.ToString.Trim
                dtgCenario.Rows(c).Cells("c_IVA").Value = dtgCenario.Rows(c).Cells("pMVAST").Value.ToString.Trim
                dtgCenario.Rows(c).Cells("c_AliquotaST").Value = dtgCenario.Rows(c).Cells("pICMSST").Value.ToString.Trim
                dtgCenario.Rows(c).Cells("c_FCPST").Value = dtgCenario.Rows(c).Cells("pFCPST").Value.ToString.Trim
                dtgCenario.Rows(c).Cells("c_ReducaoST").Value = dtgCenario.Rows(c).Cells("pRedBCST").Value.ToString.Trim
                dtgCenario.Rows(c).Cells("c_ConsultarProtocolo").Value = dtgCenario.Rows(c).Cells("ConsultarProtocolo").Value.ToString.Trim
                dtgCenario.Rows(c).Cells("c_pRedBCEfetiva").Value = dtgCenario.Rows(c).Cells("pRedBCEfetiva").Value.ToString.Trim
                dtgCenario.Rows(c).Cells("c_pAliqICMSEfetiva").Value = dtgCenario.Rows(c).Cells("pAliqICMSEfetiva").Value.ToString.Trim
                dtgCenario.Rows(c).Cells("c_pICMSUFDest").Value = dtgCenario.Rows(c).Cells("pICMSUFDest").Value.ToString.Trim
                ' Pumps messages per row so the progress bar and grid keep redrawing during long
                ' loads.
                Application.DoEvents()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
            End Try
        Next

        ' Turns on cell-level editing with no new rows, then leaves enabled only the buttons that
        ' fit edit mode: save, refresh, export, add combo and rules.
        dtgCenario.AllowUserToResizeColumns = False
        dtgCenario.AllowUserToAddRows = False
        dtgCenario.AllowUserToResizeRows = True
        dtgCenario.RowHeadersVisible = True
        dtgCenario.ReadOnly = False
        dtgCenario.SelectionMode = DataGridViewSelectionMode.CellSelect
        btnRefresh.Enabled = True
        btnNovo.Enabled = False
        btnEditar.Enabled = False
        btnSalvar.Enabled = True
        btnExcluir.Enabled = False
        btnExportExcel.Enabled = True
        btnUploadExcel.Enabled = False
        btnaddcombo.Enabled = True
        btnRegras.Enabled = True

        ' Hides the raw columns so only their c_ copies show. VigenciaAlteracao is hidden too,
        ' though it has no c_ copy.
        dtgCenario.Columns("pICMS").Visible = False
        dtgCenario.Columns("pRedBC").Visible = False
        dtgCenario.Columns("pFCP").Visible = False
        dtgCenario.Columns("pMVAST").Visible = False
        dtgCenario.Columns("pICMSST").Visible = False
        dtgCenario.Columns("pRedBCST").Visible = False
        dtgCenario.Columns("pFCPST").Visible = False
        dtgCenario.Columns("CST").Visible = False
        dtgCenario.Columns("ConsultarProtocolo").Visible = False
        dtgCenario.Columns("VigenciaAlteracao").Visible = False
        dtgCenario.Columns("pRedBCEfetiva").Visible = False
        dtgCenario.Columns("pAliqICMSEfetiva").Visible = False
        dtgCenario.Columns("pICMSUFDest").Visible = False
        ' Marks the form as being in edit mode through the shared Acao field, which import sets to
        ' "I".
        Acao = "E"

    End Sub

    Private Sub btnExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click
        ' An empty grid ends the export before the permission check runs.
        If dtgCenario.RowCount = 0 Then Exit Sub

        If Diversos.MatrizExportarSefaz = False Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' Each header becomes the column's internal name, for example "pICMS" rather than a
        ' caption, before the grid goes to the spreadsheet.
        For c = 0 To dtgCenario.Columns.Count - 1
            dtgCenario.Columns(c).HeaderText = dtgCenario.Columns(c).Name
        Next

        Funcoes.ExportToExcel(Me.dtgCenario, "", False, False)
        ' After exporting, the grid loses its columns and data binding, so it has to be reloaded
        ' before further use.
        dtgCenario.Columns.Clear()
        dtgCenario.DataSource = Nothing

    End Sub

    Private Sub btnUploadExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUploadExcel.Click
        If Diversos.MatrizImportarSefaz = False Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        ' Limits the dialog to .xls and .xlsx files.
        openFileDialog.Filter = "Planilha Excel|*.xls;*.xlsx"

        ' Columns are cleared before the dialog opens, so cancelling the dialog or the
        ' confirmation still leaves the grid without columns.
        dtgCenario.Columns.Clear()
        Dim arqorigem As String = ""

        If openFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

            arqorigem = openFileDialog.FileName
            Dim msg As String = "Deseja Importar para a Grid os Dados da Panilha como especificado:" & vbCrLf
            msg = msg & vbCrLf & "Origem: " & arqorigem
            msg = msg & vbCrLf & "Dados na Aba: [Plan1$]"
            msg = msg & vbCrLf & "Excel Versão: 2007"
            msg = msg & vbCrLf & vbCrLf & "Continua?"
            ' Answering No stops the import here, after the grid was already cleared.
            If MsgBox(msg, vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then
                Exit Sub
            End If

            ' Unbinding comes before clearing rows and columns.
            dtgCenario.DataSource = Nothing
            dtgCenario.Rows.Clear()
            dtgCenario.Columns.Clear()

            Dim Provider As String = Funcoes.RetornaProviderExcel(arqorigem)
            ' Selects every column of sheet Plan1, using the connection string that
            ' RetornaProviderExcel builds for the chosen file.
            Dim adaptador1 As New System.Data.OleDb.OleDbDataAdapter("SELECT plan.* FROM [Plan1$] as plan", Provider)

            Dim dTable As New DataTable
            Try
                Try
                    ' OleDb is tried first. If Fill throws, the OpenXml importer fills the same
                    ' table instead.
                    adaptador1.Fill(dTable)
                Catch ex As Exception
                    Try
                        '---- foira origem do arquivo, vou tentar abrir com outro componente...'--
                        Dim Funcao = New TORROREXFuncoes.ExportarExcelUsingOpenXml
                        Funcao.ImportExcel(dTable, arqorigem, Nothing, Nothing)
                    Catch ex2 As Exception
                        ' Only the message of the second failure is passed on. The outer Catch
                        ' shows it as a read error, and Acao is not changed.
                        Throw New Exception(ex2.Message)
                    End Try

                End Try

                '--Atualiza boygrid
                dtgCenario.DataSource = dTable
                ' The second assignment wins, so the grid ends up bound to the table's
                ' DefaultView.
                dtgCenario.DataSource = dTable.DefaultView
                FormataDataGridView(dtgCenario)

                ' Acao becomes "I" only after binding and formatting succeed.
                Acao = "I"
            Catch ex As Exception
                MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Returns the display caption for a known internal column name, and otherwise returns the name
    ''' unchanged. For example, "pMVAST" gives "IVA" and "Xyz" gives "Xyz". The lookup is
    ''' case-sensitive, so "picms" stays as it is.
    ''' </summary>
    Public Function DicionarioColunasGridCenario(ByVal NomeColuna As String, ByVal Origem As String) As String
        Dim Retorno As String = NomeColuna
        ' The dictionary is rebuilt on every call. All keys are distinct, so none of the Add calls
        ' throws.
        Dim dic As New Dictionary(Of String, String)

        dic.Add("IDCenario", "ID Cenário")
        dic.Add("Operacao", "Operação")
        ' Several source names share one caption. Operacao and Descricao both map to "Operação",
        ' as do EmitAtiv and Descricao1.
        dic.Add("Descricao", "Operação")
        dic.Add("EmitUF", "UF do Emitente")
        dic.Add("EmitRegEsp", "Regime Especial do Emitente")
        dic.Add("EmitAtiv", "Atividade do Emitente")
        dic.Add("Descricao1", "Atividade do Emitente")
        dic.Add("EmitSNAC", "Emitente Simples Nacional")
        dic.Add("Destinacao", "Destinação")
        dic.Add("Descricao2", "Destinação")
        dic.Add("DestUF", "Uf do Destinatario")
        dic.Add("DestAtiv", "Atividade do Destinatario")
        dic.Add("Descricao3", "Atividade do Destinatário")
        dic.Add("DestSNAC", "Destinatario Simples Nacional")
        dic.Add("DestRegEsp", "Regime Especial do Destinatário")
        dic.Add("ProdutoImp", "Produto Importado")
        dic.Add("Trib4Perc", "Tributação de 4%")
        dic.Add("CFOP", "CFOP")
        dic.Add("IDFormulaICMS", "Fórmula ICMS")
        dic.Add("pICMS", "Aliquota")
        dic.Add("pFCP", "FCP")
        dic.Add("pRedBC", "Redução")
        dic.Add("pMVAST", "IVA")
        dic.Add("pICMSST", "Aliquota ST")
        dic.Add("pFCPST", "FCP ST")
        dic.Add("pRedBCST", "Redução ST")
        dic.Add("AliqInter", "Alíquota Inter")
        dic.Add("VigenciaAlteracao", "Vigência Alteração")
        dic.Add("pRedBCEfetiva", "Redução BC Efetiva")
        dic.Add("pAliqICMSEfetiva", "Aliquota ICMS Efetiva")
        dic.Add("pICMSUFDest", "ICMS UF Destino")

        ' ContainsKey throws ArgumentNullException when NomeColuna is Nothing.
        If dic.ContainsKey(NomeColuna) <> False Then
            Retorno = dic.Item(NomeColuna)
        End If

        Return Retorno
    End Function
End Class
