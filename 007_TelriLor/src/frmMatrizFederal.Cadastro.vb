' Added to join the toolbar and checkbox events of the screen that no file handles: adding,
' editing, deleting and saving the federal rows, and the column groups shown.
Partial Public Class frmMatrizFederal
    Inherits System.Windows.Forms.Form

    ''' <summary>Adds an empty row for a new referential and puts the screen in edit mode.</summary>
    Private Sub btnAdicionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdicionar.Click
        If Not Diversos.MatrizManutencaoFederal Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", vbInformation, "MENSAGEM")
            Exit Sub
        End If
        If DataGridView1.Columns.Count = 0 OrElse Not TypeOf DataGridView1.DataSource Is BindingSource Then
            MsgBox("Efetue a Pesquisa Antes de Adicionar.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        AdicionaLinhaGrid(1)
        Acao = "A"
        DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
        btnSalvar.Enabled = True
        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells("Produto")
    End Sub

    ''' <summary>Opens the rows shown for editing; only the rows changed are saved.</summary>
    Private Sub btnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditar.Click
        If Not Diversos.MatrizManutencaoFederal Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", vbInformation, "MENSAGEM")
            Exit Sub
        End If
        If DataGridView1.Rows.Count = 0 Then Exit Sub
        Acao = "A"
        DataGridView1.ReadOnly = False
        DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
        btnSalvar.Enabled = True
    End Sub

    ''' <summary>Deletes the period of the selected row (referential and start date) and searches again.</summary>
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If Not Diversos.MatrizManutencaoFederal Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", vbInformation, "MENSAGEM")
            Exit Sub
        End If
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim Produto As String = DataGridView1.CurrentRow.Cells("Produto").Value.ToString.Trim
        Dim VigenciaInicioPK As String = DataGridView1.CurrentRow.Cells("VigenciaInicioPK").Value.ToString.Trim
        If Produto.Length = 0 Or Not IsDate(VigenciaInicioPK) Then Exit Sub
        If MsgBox("Excluir o Referencial " & Produto & " com Vigência Inicial em " & Format(CDate(VigenciaInicioPK), "dd/MM/yyyy") & "?", _
                  MsgBoxStyle.Question + vbYesNo + vbDefaultButton2, "MENSAGEM") = vbNo Then Exit Sub
        If New MatrizProdutos(Diversos.ConnectionStringRFDCAT).ExcluirFederal(Produto, VigenciaInicioPK) Then
            btnPesquisar_Click(btnPesquisar, e)
        End If
    End Sub

    ''' <summary>Checks the rows marked to be saved and saves them; a fault found stops the save.</summary>
    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        If DataGridView1.Rows.Count = 0 Then Exit Sub
        DataGridView1.EndEdit()
        Dim strErros As String = ""
        ConsisteDados(strErros, True)
        If Not strErros.Trim.Length = 0 Then
            Dim Msg As New TORROREXFuncoes.frmMsg
            Msg.Texto = "RELATÓRIO DE INCONSITÊNCIAS FEDERAL: " & strErros
            Msg.ShowDialog()
            Exit Sub
        End If
        If MsgBox("Salvar as Linhas Alteradas?", MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim Salvou As Boolean = New MatrizProdutos(Diversos.ConnectionStringRFDCAT).SalvarFederal(DataGridView1, My.Settings.UsuarioLogin)
        Me.Cursor = Cursors.Default
        If Salvou Then
            Acao = ""
            btnSalvar.Enabled = False
            btnPesquisar_Click(btnPesquisar, e)
        End If
    End Sub

    ''' <summary>Shows or hides the column group of the checkbox changed.</summary>
    Private Sub chkSegmentos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkComuns.CheckedChanged, chkIndustria.CheckedChanged, chkAtacado.CheckedChanged, chkVarejo.CheckedChanged
        AtivarColunasGrid()
    End Sub

    ''' <summary>Rows loaded under another date filter are dropped, so they are not edited or saved under this one.</summary>
    Private Sub FiltroData_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFiltroData.SelectedIndexChanged, txtData.TextChanged
        LimpaGrid()
    End Sub

End Class
