' Added to join the toolbar, popup, button and grid events of the screen that no file handles:
' adding, editing, deleting and saving the SEFAZ rows, copying a referential to a new UF, copying
' the observation, CEST and segment of a row to the other UF of its referential, the list of
' referentials to leave out of the search, the segment boxes and the combo editors of the grid.
Partial Public Class frmMatrizSefaz
    Inherits System.Windows.Forms.Form

    ''' <summary>Adds an empty row of the UF chosen for a new referential and puts the screen in edit mode.</summary>
    Private Sub btnAdicionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdicionar.Click
        If Not Diversos.MatrizManutencaoSefaz Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", vbInformation, "MENSAGEM")
            Exit Sub
        End If
        If cmbUF.Text.Trim.Length = 0 Or cmbUF.Text = "<*>" Then
            MsgBox("Selecione uma UF.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If DataGridView1.Columns.Count = 0 OrElse Not TypeOf DataGridView1.DataSource Is BindingSource Then
            MsgBox("Efetue a Pesquisa Antes de Adicionar.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        AdicionaLinhaGrid(1)
        Acao = "A"
        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("UF").Value = cmbUF.Text.Trim
        DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
        btnSalvar.Enabled = True
        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("Produto")
    End Sub

    ''' <summary>Opens the rows shown for editing; only the rows changed are saved.</summary>
    Private Sub btnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditar.Click
        If Not Diversos.MatrizManutencaoSefaz Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", vbInformation, "MENSAGEM")
            Exit Sub
        End If
        If DataGridView1.Rows.Count = 0 Then Exit Sub
        Acao = "A"
        DataGridView1.ReadOnly = False
        DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
        btnSalvar.Enabled = True
    End Sub

    ''' <summary>Deletes the period of the selected row (referential, UF and start date) and searches again.</summary>
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If Not Diversos.MatrizManutencaoSefaz Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", vbInformation, "MENSAGEM")
            Exit Sub
        End If
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim Produto As String = DataGridView1.CurrentRow.Cells("Produto").Value.ToString.Trim
        Dim UF As String = DataGridView1.CurrentRow.Cells("UF").Value.ToString.Trim
        Dim VigenciaInicioPK As String = DataGridView1.CurrentRow.Cells("VigenciaInicioPK").Value.ToString.Trim
        If Produto.Length = 0 Or UF.Length = 0 Or Not IsDate(VigenciaInicioPK) Then Exit Sub
        If MsgBox("Excluir o Referencial " & Produto & " da UF " & UF & " com Vigência Inicial em " & Format(CDate(VigenciaInicioPK), "dd/MM/yyyy") & "?", _
                  MsgBoxStyle.Question + vbYesNo + vbDefaultButton2, "MENSAGEM") = vbNo Then Exit Sub
        If New MatrizProdutos(Diversos.ConnectionStringRFDCAT).ExcluirSefaz(Produto, UF, VigenciaInicioPK) Then
            btnPesquisar_Click(btnPesquisar, e)
        End If
    End Sub

    ''' <summary>Checks the rows marked to be saved and saves them under the UF chosen; a fault found stops the save.</summary>
    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        If Not Diversos.MatrizManutencaoSefaz Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", vbInformation, "MENSAGEM")
            Exit Sub
        End If
        If DataGridView1.Rows.Count = 0 Then Exit Sub
        ' New rows are written under the UF of the screen, so the save needs one UF chosen.
        If cmbUF.Text.Trim.Length = 0 Or cmbUF.Text = "<*>" Then
            MsgBox("Selecione uma UF.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        DataGridView1.EndEdit()
        Dim strErros As String = ""
        ConsisteDados(strErros, True)
        If Not strErros.Trim.Length = 0 Then
            Dim Msg As New TORROREXFuncoes.frmMsg
            Msg.Texto = "RELATÓRIO DE INCONSITÊNCIAS SEFAZ: " & strErros
            Msg.ShowDialog()
            Exit Sub
        End If
        If MsgBox("Salvar as Linhas Alteradas?", MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim Salvou As Boolean = New MatrizProdutos(Diversos.ConnectionStringRFDCAT).SalvarSefaz(DataGridView1, cmbUF.Text.Trim, My.Settings.UsuarioLogin, _
                                    chkInter, chkIndustria, chkAtacado, chkVarejo, chkIndustriaInter, chkVarejoInter, chkAtacadoInter)
        Me.Cursor = Cursors.Default
        If Salvou Then
            Acao = ""
            btnSalvar.Enabled = False
            btnAdicionar.Enabled = True
            btnExcluir.Enabled = True
            btnPesquisar_Click(btnPesquisar, e)
        End If
    End Sub

    ''' <summary>
    ''' Copies the rows shown (the referential as stored in the UF chosen) to a new UF typed: each
    ''' row takes the new UF and is saved there; the new UF is then shown.
    ''' </summary>
    Private Sub btnCopyPasteUF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyPasteUF.Click
        If Not Diversos.MatrizManutencaoSefaz Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", vbInformation, "MENSAGEM")
            Exit Sub
        End If
        If DataGridView1.Rows.Count = 0 Or cmbUF.Text = "<*>" Then Exit Sub
        Dim NovaUF As String = InputBox("Entre a NOVA UF para o Referencial da UF " & cmbUF.Text.Trim & ":", "COPIAR REFERENCIAL PARA NOVA UF").Trim.ToUpper
        If NovaUF.Length = 0 Then Exit Sub
        If NovaUF = cmbUF.Text.Trim Or cmbUF.FindStringExact(NovaUF) <= 0 Then
            MsgBox("UF " & NovaUF & " Inválida ou Não Autorizada.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Copiar as " & DataGridView1.Rows.Count & " Linhas da UF " & cmbUF.Text.Trim & " para a UF " & NovaUF & "?", _
                  MsgBoxStyle.Question + vbYesNo + vbDefaultButton2, "MENSAGEM") = vbNo Then Exit Sub
        For Each Linha As DataGridViewRow In DataGridView1.Rows
            Linha.Cells("UF").Value = NovaUF
            Linha.Cells("FlagSalvar").Value = "S"
            Linha.Cells("FlagProducao").Value = "N"
        Next
        Me.Cursor = Cursors.WaitCursor
        Dim Salvou As Boolean = New MatrizProdutos(Diversos.ConnectionStringRFDCAT).SalvarSefaz(DataGridView1, NovaUF, My.Settings.UsuarioLogin, _
                                    chkInter, chkIndustria, chkAtacado, chkVarejo, chkIndustriaInter, chkVarejoInter, chkAtacadoInter)
        Me.Cursor = Cursors.Default
        btnCopyPasteUF.Enabled = False
        If Salvou Then
            ' Choosing the new UF clears the grid; the search then shows the rows copied.
            cmbUF.Text = NovaUF
            btnPesquisar_Click(btnPesquisar, e)
        End If
    End Sub

    Private Sub btnCopiarObservaçãoParaOutrasUFDoReferencial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopiarObservaçãoParaOutrasUFDoReferencial.Click
        CopiaColunasOutrasUF(New String() {"OBS"}, "Observação")
    End Sub

    Private Sub btnCopiarCESTSaidaDoReferencial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopiarCESTSaidaDoReferencial.Click
        CopiaColunasOutrasUF(New String() {"CEST"}, "CEST Saída")
    End Sub

    Private Sub btnCopiarSegmentoDoReferencial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopiarSegmentoDoReferencial.Click
        CopiaColunasOutrasUF(New String() {"Segmento", "IDSegmento"}, "Segmento")
    End Sub

    ''' <summary>
    ''' Copies the columns named from the selected row to the rows of the grid of the same
    ''' referential in other UF, and marks them to be saved. Returns how many rows took the copy.
    ''' </summary>
    Private Function CopiaColunasOutrasUF(ByVal Colunas() As String, ByVal Descricao As String) As Integer
        If Not Acao = "A" Then
            MsgBox("Voce Não Esta no Modo de Edição", MsgBoxStyle.Exclamation, "MENSAGEM")
            Return 0
        End If
        If DataGridView1.SelectedCells.Count = 0 Then Return 0
        Dim Linha As Integer = DataGridView1.SelectedCells(0).RowIndex
        Dim Produto As String = DataGridView1.Rows(Linha).Cells("Produto").Value.ToString.Trim
        Dim UF As String = DataGridView1.Rows(Linha).Cells("UF").Value.ToString.Trim
        If Produto.Length = 0 Then Return 0
        Dim Copiadas As Integer = 0
        For Each Destino As DataGridViewRow In DataGridView1.Rows
            If Destino.Index = Linha Then Continue For
            If Not Destino.Cells("Produto").Value.ToString.Trim = Produto Then Continue For
            If Destino.Cells("UF").Value.ToString.Trim = UF Then Continue For
            For Each Coluna As String In Colunas
                If DataGridView1.Columns.Contains(Coluna) Then Destino.Cells(Coluna).Value = DataGridView1.Rows(Linha).Cells(Coluna).Value
            Next
            Destino.Cells("FlagSalvar").Value = "S"
            Copiadas += 1
        Next
        If Copiadas = 0 Then
            MsgBox("Nenhuma Linha de Outra UF do Referencial " & Produto & " na Grid (Pesquise com UF <*>).", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            btnSalvar.Enabled = True
        End If
        Return Copiadas
    End Function

    ''' <summary>
    ''' Reads from a sheet (tab Plan1) the referentials to leave out of the search; the list stands
    ''' in DataGridView3 and the field shows "&lt;multiplos&gt;".
    ''' </summary>
    Private Sub btnDesconsiderar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesconsiderar.Click
        openFileDialog.Filter = "Planilha Excel|*.xls;*.xlsx"
        LimpaGrid()
        DataGridView3.DataSource = Nothing
        DataGridView3.Rows.Clear()
        DataGridView3.Columns.Clear()
        If openFileDialog.ShowDialog() = DialogResult.OK Then
            Dim Arquivo As String = openFileDialog.FileName
            Dim mensagem As String = "Deseja Importar para a Grid os Dados da Panilha como especificado:" & vbCrLf
            mensagem &= vbCrLf & "Origem: " & Arquivo
            mensagem &= vbCrLf & "Dados na Aba: [Plan1$]"
            mensagem &= vbCrLf & "Excel Versão: 2007"
            mensagem &= vbCrLf & vbCrLf & "Continua?"
            If MsgBox(mensagem, vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub
            Dim da As New OleDb.OleDbDataAdapter("SELECT plan.* FROM [Plan1$] as plan", Funcoes.RetornaProviderExcel(Arquivo))
            Dim dt As New DataTable
            Try
                Try
                    da.Fill(dt)
                Catch ex As Exception
                    Try
                        Dim imp As New TORROREXFuncoes.ExportarExcelUsingOpenXml
                        imp.ImportExcel(dt, Arquivo, Nothing, Nothing)
                    Catch exxx As Exception
                        Throw New Exception(exxx.Message)
                    End Try
                End Try
                DataGridView3.DataSource = dt.DefaultView
                DataGridView3.DefaultCellStyle.NullValue = ""
                DataGridView3.AllowUserToAddRows = False
                DataGridView3.AllowUserToDeleteRows = False
                DataGridView3.ReadOnly = True
                DataGridView3.RowHeadersVisible = False
            Catch ex As Exception
                MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            End Try
        End If
        If DataGridView3.Rows.Count <> 0 Then
            txtNCMDesconsiderar.Text = "<multiplos>"
        End If
    End Sub

    ''' <summary>Unticks every segment box (button "Unchecked") or ticks them all again (button "Checked").</summary>
    Private Sub btnchk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchk.Click
        Dim Marcar As Boolean = (btnchk.Text = "Checked")
        For Each Caixa As CheckBox In New CheckBox() {chkIndustria, chkAtacado, chkVarejo, chkIndustriaInter, chkAtacadoInter, chkVarejoInter}
            Caixa.Checked = Marcar
        Next
        btnchk.Text = If(Marcar, "Unchecked", "Checked")
    End Sub

    ''' <summary>
    ''' Makes the combo editors of the grid (segment, protocol) typeable, with suggestions drawn
    ''' from their item lists.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        If TypeOf e.Control Is DataGridViewComboBoxEditingControl Then
            CType(e.Control, ComboBox).DropDownStyle = ComboBoxStyle.DropDown
            CType(e.Control, ComboBox).AutoCompleteSource = AutoCompleteSource.ListItems
            CType(e.Control, ComboBox).AutoCompleteMode = AutoCompleteMode.Suggest
        End If
    End Sub

End Class
