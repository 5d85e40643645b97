''' <summary>
''' The grid fill, the filter menu, the document type and the print button of the NF-e events
''' screen: the manifestation events (confirmação, ciência, desconhecimento, não realizada) may be
''' chosen together; every other filter is chosen alone.
''' </summary>
Partial Public Class frmNFEEventos

    ''' <summary>The four manifestation events that may be chosen together.</summary>
    Private ReadOnly Property FiltrosManifestacao() As ToolStripMenuItem()
        Get
            Return {btnManifestacaoConfirmacao, btnManifestacaoCiencia, btnManifestacaoDesconhecimento, btnManifestacaoNaoRealizada}
        End Get
    End Property

    ''' <summary>Every filter of the menu, each of which (outside the manifestation group) stands alone.</summary>
    Private ReadOnly Property FiltrosExclusivos() As ToolStripMenuItem()
        Get
            Return {btnTodosOsEventosDeManifestacoes, btnNenhumEventoDeManifestacao, btnEventoDeCartasDeCorrecao, btnEventoDeCancelamento,
                    btnXMLCienciaManifestacaoTodos, btnXMLCienciaManifestacaoValidadas, btnXMLCienciaManifestacaoNaoValidadas,
                    btnXMLManifestacaoDefinitivaConfirmacao, btnXMLManifestacaoDefinitivaDesconhecimento, btnXMLManifestacaoDefinitivaOperacaoNaoRealizada,
                    btnXMLManifestacaoDefinitivaTodos, optRetificacaoEventos, btnNfEventosRecusa, btnEventoManifestacaoVsCancelamento, btnEventoInsucessoEntregaNFe}
        End Get
    End Property

    ''' <summary>Runs the query or procedure on the connection and shows its rows; printing is allowed when there are rows.</summary>
    Private Sub PopularGrid(ByVal selectSQL As String, ByVal ConnectionString As String)
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Tabela As New DataTable
            Using Conexao As New OleDbConnection(ConnectionString)
                Conexao.Open()
                Using Comando As New OleDbCommand(selectSQL, Conexao)
                    Comando.CommandTimeout = 0
                    Using Adaptador As New OleDbDataAdapter(Comando)
                        Adaptador.Fill(Tabela)
                    End Using
                End Using
            End Using
            dtg.DataSource = Tabela
            lblStatus.Text = "Observação: " & Tabela.Rows.Count & " Registro(s)"
            btnImprimir.Enabled = Tabela.Rows.Count > 0
        Catch ex As Exception
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>Model 55; the operation is 0 (entrada) or 1 (saída) as the document type says.</summary>
    Private Sub cmbTipoDocumento_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoDocumento.SelectedIndexChanged
        COD_MOD = Mid(cmbTipoDocumento.Text, 1, 2)
        IND_OPER = If(cmbTipoDocumento.Text.Contains("Saída"), "1", "0")
        ' The issued notes have no XML ciência filters and have the delivery failure event.
        Bloqueiafiltro(IND_OPER = "1")
        dtg.DataSource = Nothing
        btnImprimir.Enabled = False
    End Sub

    ''' <summary>A manifestation event joins the others of its group and ends any lone filter.</summary>
    Private Sub FiltroManifestacao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnManifestacaoConfirmacao.Click, btnManifestacaoCiencia.Click, btnManifestacaoDesconhecimento.Click, btnManifestacaoNaoRealizada.Click
        For Each Item As ToolStripMenuItem In FiltrosExclusivos
            Item.Checked = False
        Next
    End Sub

    ''' <summary>All four manifestation events.</summary>
    Private Sub btnTodosOsEventosDeManifestacoes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTodosOsEventosDeManifestacoes.Click
        MarcarSomente(btnTodosOsEventosDeManifestacoes)
        For Each Item As ToolStripMenuItem In FiltrosManifestacao
            Item.Checked = btnTodosOsEventosDeManifestacoes.Checked
        Next
    End Sub

    ''' <summary>A lone filter: chosen, it clears every other filter.</summary>
    Private Sub FiltroExclusivo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNenhumEventoDeManifestacao.Click, btnEventoDeCartasDeCorrecao.Click, btnEventoDeCancelamento.Click,
            btnXMLCienciaManifestacaoTodos.Click, btnXMLCienciaManifestacaoValidadas.Click, btnXMLCienciaManifestacaoNaoValidadas.Click,
            btnXMLManifestacaoDefinitivaConfirmacao.Click, btnXMLManifestacaoDefinitivaDesconhecimento.Click, btnXMLManifestacaoDefinitivaOperacaoNaoRealizada.Click,
            optRetificacaoEventos.Click, btnNfEventosRecusa.Click, btnEventoManifestacaoVsCancelamento.Click, btnEventoInsucessoEntregaNFe.Click
        MarcarSomente(DirectCast(sender, ToolStripMenuItem))
    End Sub

    ''' <summary>All three definitive manifestations of the XML.</summary>
    Private Sub btnXMLManifestacaoDefinitivaTodos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnXMLManifestacaoDefinitivaTodos.Click
        MarcarSomente(btnXMLManifestacaoDefinitivaTodos)
    End Sub

    ''' <summary>Leaves Escolhido as the only filter checked (when it is checked at all).</summary>
    Private Sub MarcarSomente(ByVal Escolhido As ToolStripMenuItem)
        If Not Escolhido.CheckOnClick Then Escolhido.Checked = Not Escolhido.Checked
        If Not Escolhido.Checked Then Exit Sub
        For Each Item As ToolStripMenuItem In FiltrosManifestacao.Concat(FiltrosExclusivos)
            If Item IsNot Escolhido Then Item.Checked = False
        Next
    End Sub

    ''' <summary>Prints the grid with the report of the filter that filled it.</summary>
    Private Sub btnImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImprimir.Click
        If btnEventoDeCancelamento.Checked Then
            RelCancelamentos()
        ElseIf btnEventoDeCartasDeCorrecao.Checked Then
            RelCartaDeCorrecao()
        ElseIf btnEventoManifestacaoVsCancelamento.Checked Then
            RelManifestacaoVsCancelamento()
        ElseIf btnEventoInsucessoEntregaNFe.Checked Then
            RelInsucessoEntrega()
        ElseIf optRetificacaoEventos.Checked Or btnXMLCienciaManifestacaoTodos.Checked Or btnXMLCienciaManifestacaoValidadas.Checked Or btnXMLCienciaManifestacaoNaoValidadas.Checked Then
            RelManifestacoesRetificacao_Validadas(TituloFiltro())
        Else
            RelManifestacoesDefinitiva(TituloFiltro())
        End If
    End Sub

    ''' <summary>The title of the listing: the texts of the checked filters.</summary>
    Private Function TituloFiltro() As String
        Dim Textos As New List(Of String)
        For Each Item As ToolStripMenuItem In FiltrosManifestacao.Concat(FiltrosExclusivos)
            If Item.Checked Then Textos.Add(Item.Text.Replace("&", "").Trim)
        Next
        If Textos.Count = 0 Then Return "Listagem de Eventos"
        Return "Listagem de Eventos - " & String.Join(", ", Textos)
    End Function

    ''' <summary>Sorts the grid by the clicked column, turning the order at each click.</summary>
    Private Sub dtg_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dtg.ColumnHeaderMouseClick
        Dim Coluna As DataGridViewColumn = dtg.Columns(e.ColumnIndex)
        If dtg.DataSource Is Nothing OrElse Coluna.SortMode = DataGridViewColumnSortMode.NotSortable Then Exit Sub
        Dim Ordem As System.ComponentModel.ListSortDirection = System.ComponentModel.ListSortDirection.Ascending
        If dtg.SortedColumn Is Coluna AndAlso dtg.SortOrder = SortOrder.Ascending Then Ordem = System.ComponentModel.ListSortDirection.Descending
        dtg.Sort(Coluna, Ordem)
    End Sub

End Class
