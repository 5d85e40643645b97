' Lets a user with collection-review rights assign SPED product referentials to the EANs in dgvEAN
' and write them to EFDProdutoEmitente. Any change to the filter combos clears all grids, and the
' combos also decide which dgvEAN columns can be edited. The batch button fills referentials into
' the selected rows and marks them "SIM" in the Salvar column. The save button checks those marked
' rows and writes them in one transaction, which needs origin 1 or 4 and an open change in
' lblMudanca. Under filters 2 and 3, each saved row is also logged against that change, and the
' return button passes one row's NCM and referential back through form-level fields.
Imports System.Data.OleDb

Partial Public Class frmManutencaoReferenciaisEAN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies layout and edit rules by grid name, so one routine serves dgvEAN, dgvDetalhes,
    ''' dgvDicas and dgvUF. It must run after the grid's columns exist, because it addresses columns
    ''' by name.
    ''' </summary>
    Private Sub FormataDataGridView(ByRef dgv As DataGridView)
        For rowcounter As Integer = 0 To dgv.ColumnCount - 1
            ' Only the last column of dgvDetalhes fills the remaining width; every other column
            ' sizes to its displayed cells.
            If rowcounter = dgv.ColumnCount - 1 Then
                If dgv.Name = "dgvDetalhes" Then
                    dgv.Columns(rowcounter).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                Else
                    dgv.Columns(rowcounter).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                End If
            Else
                dgv.Columns(rowcounter).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next rowcounter
        If dgv.Name = "dgvEAN" Then
            dgv.Columns("CNPJCPFEmitente").Visible = False
            dgv.Columns("ProdutoEmitente").Visible = False
            dgv.Columns("NCM_De").Visible = False
            dgv.Columns("ProdutoReferencialSPED_De").Visible = False
        End If
        If dgv.Name = "dgvUF" Then
            dgv.Columns("TIPI").Visible = False
        End If
        ' Null cells show as empty text, and by default the grid is read-only and rows cannot be
        ' added or deleted; only the filter 5 branch below reopens editing.
        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False
        Dim DataGridViewCellStyle1 As New DataGridViewCellStyle
        DataGridViewCellStyle1.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        dgv.MultiSelect = True
        dgv.ReadOnly = True
        ' The first character of each combo's text serves as its option code. Outside origins 1
        ' and 4, whole rows are selected; inside them, row-header selection is used.
        If Not Mid(cmbFiltroOrigem.Text, 1, 1) = "1" And Not Mid(cmbFiltroOrigem.Text, 1, 1) = "4" Then
            dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Else
            dgv.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            ' SELECAO DO FILTRO PARA MUDAR NCM SEMSPED
            If Mid(cmbFiltros.Text, 1, 1) = "5" Then
                ' With origin 1 or 4 and filter 5, dgvEAN becomes editable, but every listed
                ' column except NCM is locked again one by one, so NCM is the only column that
                ' accepts input.
                If dgv.Name = "dgvEAN" Then
                    dgv.ReadOnly = False
                    dgv.Columns("NCM").ReadOnly = False

                    dgv.Columns("EAN").ReadOnly = True
                    dgv.Columns("Descricao").ReadOnly = True
                    dgv.Columns("Unidade").ReadOnly = True
                    dgv.Columns("ProdutoReferencialSPED").ReadOnly = True
                    dgv.Columns("CNPJCPFEmitente").ReadOnly = True
                    dgv.Columns("ProdutoEmitente").ReadOnly = True
                    dgv.Columns("Salvar").ReadOnly = True
                End If
            End If
        End If
        ' Runs last, so for dgvDetalhes, dgvDicas and dgvUF it overrides the selection mode chosen
        ' above from the origin filter.
        If dgv.Name = "dgvEAN" Then
            dgv.RowHeadersVisible = True
        ElseIf dgv.Name = "dgvDetalhes" Or dgv.Name = "dgvDicas" Or dgv.Name = "dgvUF" Then
            dgv.RowHeadersVisible = False
            If dgv.Name = "dgvDetalhes" Or dgv.Name = "dgvDicas" Then
                dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Else
                dgv.SelectionMode = DataGridViewSelectionMode.CellSelect
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any change of origin discards the loaded grids, so rows loaded under one origin are not kept
    ''' under another.
    ''' </summary>
    Private Sub cmbFiltroOrigem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFiltroOrigem.SelectedIndexChanged
        LimpaGrids()
    End Sub

    ''' <summary>
    ''' Changing the filter clears the grids, the typed value and the detail choice. Filters 2 and 3
    ''' need an open change in lblMudanca, though filter 2 is exempt when DashboardCampo is
    ''' "Solicitacao". Otherwise the combo is reset to index 0, which raises this handler again, and
    ''' Exit Sub skips enabling cmbFiltroDetalhes in this pass.
    ''' </summary>
    Private Sub cmbFiltros_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFiltros.SelectedIndexChanged
        LimpaGrids()
        txtFiltroValor.Text = ""
        cmbFiltroDetalhes.SelectedIndex = -1
        If Mid(cmbFiltros.Text.Trim(), 1, 1) = "1" Then
            cmbFiltroDetalhes.SelectedIndex = cmbFiltroDetalhes.FindString("")
        ElseIf DashboardCampo <> "Solicitacao" And Mid(cmbFiltros.Text.Trim(), 1, 1) = "2" And lblMudanca.Text.Trim.Length = 0 Then
            MsgBox("Selecionar EANs Já com Referenciais é necessário ter uma Mudança Aberta para Aplicar as alterações nas bases SPED dos Clientes!", MsgBoxStyle.Exclamation, "MENSAGEM")
            cmbFiltros.SelectedIndex = 0
            Exit Sub
        ElseIf Mid(cmbFiltros.Text.Trim(), 1, 1) = "3" And lblMudanca.Text.Trim.Length = 0 Then
            MsgBox("Selecionar EANs com NCMs alterados pelo XML e com Referenciais é necessário ter uma Mudança Aberta para Aplicar as alterações nas bases SPED dos Clientes!", MsgBoxStyle.Exclamation, "MENSAGEM")
            cmbFiltros.SelectedIndex = 0
            Exit Sub
        End If
        cmbFiltroDetalhes.Enabled = True
    End Sub

    Private Sub cmbFiltroDetalhes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFiltroDetalhes.SelectedIndexChanged
        LimpaGrids()
    End Sub
    ''' <summary>
    ''' Removing the columns empties each grid, and the count and info labels are blanked to match,
    ''' so they never describe rows that are gone.
    ''' </summary>
    Private Sub LimpaGrids()
        dgvEAN.Columns.Clear()
        dgvDetalhes.Columns.Clear()
        dgvDicas.Columns.Clear()
        dgvUF.Columns.Clear()
        lblQtdeEANAtribSalvar.Text = ""
        lblQtdeEANGrid.Text = ""
        lblQtdeNCMGrid.Text = ""
        lblOBS.Text = ""
        lblUF.Text = ""
        lblTIPI.Text = ""
        AjustaOpcoes()
    End Sub

    ''' <summary>
    ''' Checks run in order: permission, then origin 1 or 4, then AtualizaGMUDAberta is called
    ''' before lblMudanca is tested for an open change. Only rows whose Salvar cell is "SIM" are
    ''' checked and written, and any failed check stops the save before the database is touched.
    ''' </summary>
    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click

        If Not RevisarColecaoIndustria Then
            MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", MsgBoxStyle.Exclamation, "MENSAGEM") : Exit Sub
        End If

        If Not Mid(cmbFiltroOrigem.Text, 1, 1) = "1" And Not Mid(cmbFiltroOrigem.Text, 1, 1) = "4" Then
            MsgBox("Atribuição somente no Status '1-Indústria'ou  '4-Indústria + Status Indústria'", MsgBoxStyle.Exclamation, "MENSAGEM") : Exit Sub
        End If

        AtualizaGMUDAberta()

        If lblMudanca.Text.Trim.Length = 0 Then
            MsgBox("Nenhuma Mudança se Enconta Aberta Neste Momento. Impossível Salvar!", MsgBoxStyle.Exclamation, "MENSAGEM") : Exit Sub
        End If

        Dim LinhasDoGrid As Boolean = False
        Dim ErrosNCMxReferencial As String = ""
        Dim ErrosNCMxReferencial2aCLASSIFICACAO As String = ""
        Dim ErrosReferencial1aX2aClassificacao As String = ""
        ' Each marked row's referential is checked by position: characters 1-8 must equal the NCM,
        ' and characters 10-12 must sort below "900" as text. For "22021000.905" the suffix "905"
        ' stops the whole save at once. An NCM mismatch only collects the EAN, so all mismatches
        ' are reported together.
        For i = 0 To dgvEAN.Rows.Count - 1
            If dgvEAN.Rows(i).Cells("Salvar").Value.ToString.Trim = "SIM" Then
                LinhasDoGrid = True
                If Mid(dgvEAN.Rows(i).Cells("ProdutoReferencialSPED").Value.ToString.Trim, 10, 3) >= "900" Then
                    MsgBox("Coleção Não Pode Ter Referencial >= '.900'" & vbNewLine & vbNewLine & "Processamento de Salvar Atribuições Não Será Continuado", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Sub
                End If
                If Not Mid(dgvEAN.Rows(i).Cells("ProdutoReferencialSPED").Value.ToString.Trim, 1, 8) = dgvEAN.Rows(i).Cells("NCM").Value.ToString.Trim Then
                    ErrosNCMxReferencial = ErrosNCMxReferencial & dgvEAN.Rows(i).Cells("EAN").Value.ToString.Trim & ", "
                End If
            End If
        Next

        If Not LinhasDoGrid Then
            MsgBox("Não Existem Registros Na Grid Para Serem Salvos!", MsgBoxStyle.Critical, "MENSAGEM") : Exit Sub
        End If

        If ErrosNCMxReferencial.Trim.Length <> 0 Then
            ' Drops the trailing separator: "123, 456, " trims to 9 characters, so Mid keeps 8 and
            ' shows "123, 456".
            ErrosNCMxReferencial = Mid(ErrosNCMxReferencial, 1, ErrosNCMxReferencial.Trim.Length - 1)
            MsgBox("EANs abaixo com Divergencia entre NCM e Referencial:" & vbNewLine & vbNewLine & ErrosNCMxReferencial, MsgBoxStyle.Critical, "MENSAGEM") : Exit Sub
        End If

        If ErrosNCMxReferencial2aCLASSIFICACAO.Trim.Length <> 0 Then
            ErrosNCMxReferencial2aCLASSIFICACAO = Mid(ErrosNCMxReferencial2aCLASSIFICACAO, 1, ErrosNCMxReferencial2aCLASSIFICACAO.Trim.Length - 1)
            MsgBox("EANs abaixo com Divergencia entre NCM e Referencial da 2a. Classificação:" & vbNewLine & vbNewLine & ErrosNCMxReferencial2aCLASSIFICACAO, MsgBoxStyle.Critical, "MENSAGEM") : Exit Sub
        End If

        If ErrosReferencial1aX2aClassificacao.Trim.Length <> 0 Then
            ErrosReferencial1aX2aClassificacao = Mid(ErrosReferencial1aX2aClassificacao, 1, ErrosNCMxReferencial.Trim.Length - 1)
            MsgBox("EANs abaixo com ainda Divergencia entre Referencial da 1a. e 2a. Classificação:" & vbNewLine & vbNewLine & ErrosReferencial1aX2aClassificacao, MsgBoxStyle.Critical, "MENSAGEM") : Exit Sub
        End If

        ' Last chance to cancel; after a Yes, every marked row is written.
        If MsgBox("Deseja Salvar as Atribuições ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim sql As String
        sql = ""
        Dim CNPJCPFEmitente As String
        Dim ProdutoEmitente As String
        Dim NCM_Para As String
        Dim DeCapitulo As String
        Dim DeItem As String
        Dim ParaCapitulo As String
        Dim ParaItem As String
        Dim Produto_Para As String
        Dim Produto_De As String
        Dim EAN As String

        ' The update and log inserts for all rows share one transaction on DB and cmd, so the
        ' Catch blocks undo every row if any statement fails. The Finally clause closes DB whether
        ' or not it was open on entry.
        If DB.State = ConnectionState.Closed Then DB.Open()
        Dim oTr As OleDb.OleDbTransaction = DB.BeginTransaction
        cmd.Transaction = oTr

        Try

            For i = 0 To dgvEAN.Rows.Count - 1

                If dgvEAN.Rows(i).Cells("Salvar").Value.ToString.Trim <> "SIM" Then
                    Continue For
                End If

                EAN = dgvEAN.Rows(i).Cells("EAN").Value.ToString.Trim
                ' The old and new NCMs are split into chapter (characters 1-4) and item
                ' (characters 5-8) for the log; for example, "22021000" gives "2202" and "1000".
                DeCapitulo = Mid(dgvEAN.Rows(i).Cells("NCM_De").Value.ToString.Trim, 1, 4)
                DeItem = Mid(dgvEAN.Rows(i).Cells("NCM_De").Value.ToString.Trim, 5, 4)
                Produto_De = dgvEAN.Rows(i).Cells("ProdutoReferencialSPED_De").Value.ToString.Trim
                NCM_Para = dgvEAN.Rows(i).Cells("NCM").Value.ToString.Trim
                Produto_Para = dgvEAN.Rows(i).Cells("ProdutoReferencialSPED").Value.ToString.Trim
                ParaCapitulo = Mid(NCM_Para.Trim, 1, 4)
                ParaItem = Mid(NCM_Para.Trim, 5, 4)
                CNPJCPFEmitente = dgvEAN.Rows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                ProdutoEmitente = dgvEAN.Rows(i).Cells("ProdutoEmitente").Value.ToString.Trim

                ' OleDb binds ? placeholders by position, not by the names given to AddWithValue.
                ' Parameters must therefore be added in the order NCM, referential, user, EAN,
                ' numeric EAN.
                sql = "UPDATE EFDProdutoEmitente SET"
                sql = sql & " NCM                        = ?,"
                sql = sql & " ProdutoReferencialSPED     = ?,"
                sql = sql & " UsuarioAtribuicao          = ?,"
                sql = sql & " DataHoraAtribuicao         = GETDATE(),"
                ' At management level 2, the first-level reviewer columns are filled only when
                ' they are empty. SQL Server reads right-hand columns with their pre-update
                ' values, so these columns take the previous UsuarioAtribuicao and
                ' DataHoraAtribuicao, not the values set in this statement.
                If Diversos.NivelGestaoColecao = "2" Then
                    sql = sql & " UsuarioAtribuicaoNivel1Revisado = case when  UsuarioAtribuicaoNivel1Revisado is null then UsuarioAtribuicao else UsuarioAtribuicaoNivel1Revisado end,"
                    sql = sql & " DataHoraAtribuicaoNivel1Revisado = case when DataHoraAtribuicaoNivel1Revisado is null then DataHoraAtribuicao else DataHoraAtribuicaoNivel1Revisado end,"
                End If
                ' The row leaves the review state: NecessitaRevisao becomes 'N' and
                ' DataHoraEntradaColecao is emptied.
                sql = sql & " NecessitaRevisao           = 'N', "
                sql = sql & " DataHoraEntradaColecao     = NULL "
                sql = sql & " WHERE  EAN = ?"
                sql = sql & " AND  ("
                sql = sql & "  Origem IN ('I','S') OR "
                sql = sql & " (CNPJCPFEmitente = " & Funcoes.aspas("99999999999999") & " AND  try_convert(bigint, ProdutoEmitente) = ? )"
                sql = sql & ")"

                cmd.CommandText = sql
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@NCM", NCM_Para)
                cmd.Parameters.AddWithValue("@ProdutoReferencialSPED", Produto_Para)
                cmd.Parameters.AddWithValue("@UsuarioAtribuicao", My.Settings.UsuarioLogin)
                cmd.Parameters.AddWithValue("@EAN", Funcoes.SQLDecimal(EAN))
                ' The EAN is bound twice: once as returned by Funcoes.SQLDecimal for EAN = ?, and
                ' once converted to Decimal with the invariant culture for the numeric comparison
                ' with ProdutoEmitente.
                cmd.Parameters.AddWithValue("@EANNumerico", Convert.ToDecimal(Funcoes.SQLDecimal(EAN), System.Globalization.CultureInfo.InvariantCulture))
                cmd.ExecuteNonQuery()

                ' Only filters 2 and 3, the ones that required an open change when selected, write
                ' a before/after entry to EFDMotivosMudancaCadastroLOG for each updated EAN.
                If Mid(cmbFiltros.Text.Trim(), 1, 1) = "2" Or Mid(cmbFiltros.Text.Trim(), 1, 1) = "3" Then

                    sql = "insert EFDMotivosMudancaCadastroLOG ("
                    sql = sql & "Mudanca,"
                    sql = sql & "EAN,"
                    sql = sql & "DataHoraCronologicaAplicacao,"
                    sql = sql & "DeCapitulo,"
                    sql = sql & "DeItem,"
                    sql = sql & "DeProdutoReferencialSPED,"
                    sql = sql & "ParaCapitulo,"
                    sql = sql & "ParaItem,"
                    sql = sql & "ParaProdutoReferencialSPED,"
                    sql = sql & "CNPJCPFEmitente,"
                    sql = sql & "ProdutoEmitente,"
                    sql = sql & "UsuarioMudanca"
                    sql = sql & ") values ("

                    sql = sql & "?,"
                    sql = sql & "?,"
                    sql = sql & "GetDate(),"
                    sql = sql & "?,"
                    sql = sql & "?,"
                    sql = sql & "?,"
                    sql = sql & "?,"
                    sql = sql & "?,"
                    sql = sql & "?,"
                    sql = sql & "?,"
                    sql = sql & "?,"
                    sql = sql & "?)"

                    cmd.CommandText = sql
                    cmd.Parameters.Clear()
                    ' The change identifier is the date-time shown in lblMudanca. CDate parses it
                    ' under the current culture, and it is sent as yyyy/MM/dd HH:mm:ss text.
                    cmd.Parameters.AddWithValue("@Mudanca", Format(CDate(lblMudanca.Text), "yyyy/MM/dd HH:mm:ss"))
                    cmd.Parameters.AddWithValue("@EAN", Funcoes.SQLDecimal(EAN))
                    cmd.Parameters.AddWithValue("@DeCapitulo", DeCapitulo)
                    cmd.Parameters.AddWithValue("@DeItem", DeItem)
                    cmd.Parameters.AddWithValue("@DeProdutoReferencialSPED", Produto_De)
                    cmd.Parameters.AddWithValue("@ParaCapitulo", ParaCapitulo)
                    cmd.Parameters.AddWithValue("@ParaItem", ParaItem)
                    cmd.Parameters.AddWithValue("@ParaProdutoReferencialSPED", Produto_Para)
                    cmd.Parameters.AddWithValue("@CNPJCPFEmitente", CNPJCPFEmitente)
                    cmd.Parameters.AddWithValue("@ProdutoEmitente", ProdutoEmitente)
                    cmd.Parameters.AddWithValue("@UsuarioMudanca", My.Settings.UsuarioLogin)
                    cmd.ExecuteNonQuery()

                End If

            Next

            ' The commit happens once, after all rows, so either every marked row is kept or none
            ' is.
            oTr.Commit()
            MsgBox("Registro(s) Atualizado(s) no Banco de Dados", MsgBoxStyle.Information, "MENSAGEM")

        Catch OleEx As OleDbException
            If Not oTr Is Nothing Then
                oTr.Rollback()
            End If
            MsgBox("Erro No Banco de Dados: " & OleEx.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            If Not oTr Is Nothing Then
                oTr.Rollback()
            End If
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Fills referentials into the selected dgvEAN rows without saving; it only sets the grid cells
    ''' that btnSalvar_Click later reads. When chkIgnorarMultiplosReferenciais is unchecked, the
    ''' warning tells the user the lookup may wait for a choice on NCMs with several referentials.
    ''' </summary>
    Private Sub btnAtribuicaoReferencialLote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtribuicaoReferencialLote.Click

        If Not RevisarColecaoIndustria Then
            MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM") : Exit Sub
        End If

        If dgvEAN.SelectedRows.Count = 0 Then
            MsgBox("Não Existem Registros Na Grid Para Serem Atribuidos!", MsgBoxStyle.Critical, "MENSAGEM") : Exit Sub
        End If

        If chkIgnorarMultiplosReferenciais.Checked Then
            MsgBox("ATENÇÂO: Se Houver NCMs com Múltiplos Referencias os Mesmos Serão Ignorados!", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            MsgBox("ATENÇÂO: Se Houver NCMs com Múltiplos Referencias O Processamento irá Esperar Voce Selecionar o Referencial!", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

        If MsgBox("Deseja atribuir o Referencial para todos os Itens da Grid sem Atribuição?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim DescricaoEAN As String
        Dim EAN As String
        Dim Capitulo As String
        Dim Item As String
        Dim NCM_SemPonto As String
        Dim CNPJCPFEmitente As String
        Dim ProdutoEmitente As String
        Dim BuscaReferencial As Boolean

        lblQtdeEANAtribSalvar.Text = ""
        lblQtdeEANGrid.Text = ""

        For i = 0 To dgvEAN.SelectedRows.Count - 1

            ' Scrolls each row into view as it is processed, so the EAN being looked up is
            ' visible.
            dgvEAN.FirstDisplayedScrollingRowIndex = dgvEAN.SelectedRows(i).Index

            EAN = dgvEAN.SelectedRows(i).Cells("EAN").Value.ToString.Trim
            ' The NCM's first eight characters are split into chapter and item and rejoined
            ' without separators; "22021000" gives "2202", "1000" and "22021000".
            Capitulo = Mid(dgvEAN.SelectedRows(i).Cells("NCM").Value.ToString.Trim, 1, 4)
            Item = Mid(dgvEAN.SelectedRows(i).Cells("NCM").Value.ToString.Trim, 5, 4)
            NCM_SemPonto = Capitulo & Item
            CNPJCPFEmitente = dgvEAN.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
            ProdutoEmitente = dgvEAN.SelectedRows(i).Cells("ProdutoEmitente").Value.ToString.Trim
            DescricaoEAN = dgvEAN.SelectedRows(i).Cells("Descricao").Value.ToString.Trim
            DescricaoEAN = EAN & " - " & DescricaoEAN

            BuscaReferencial = False

            ' After Funcoes.btnValidar_Click returns, NCM_SemPonto is read as the referential
            ' found. An empty value leaves the row's cells as they were.
            Funcoes.btnValidar_Click(NCM_SemPonto, BuscaReferencial, Capitulo, Item, DescricaoEAN, chkIgnorarMultiplosReferenciais.Checked, "", ConnectionStringDB2, My.Settings.UsuarioLogin)

            If NCM_SemPonto.Trim.Length <> 0 Then
                dgvEAN.SelectedRows(i).Cells("ProdutoReferencialSPED").Value = NCM_SemPonto
                dgvEAN.SelectedRows(i).Cells("Salvar").Value = "SIM"
            End If

        Next

        ' Recounts over the whole grid, not just the selection. lblQtdeEANGrid shows all rows, and
        ' lblQtdeEANAtribSalvar counts rows marked "SIM" that have a non-empty referential; Val
        ' turns the blank label into 0 for the first increment.
        lblQtdeEANAtribSalvar.Text = ""
        lblQtdeEANGrid.Text = dgvEAN.Rows.Count
        For i = 0 To dgvEAN.Rows.Count - 1
            If dgvEAN.Rows(i).Cells("Salvar").Value = "SIM" And dgvEAN.Rows(i).Cells("ProdutoReferencialSPED").Value.ToString.Trim.Length <> 0 Then
                lblQtdeEANAtribSalvar.Text = Val(lblQtdeEANAtribSalvar.Text) + 1
            End If
        Next

    End Sub

    ''' <summary>
    ''' Requires exactly one selected row. Its NCM and referential are stored in form-level fields
    ''' with BotaoRetornar set to True, and then the exit handler runs.
    ''' </summary>
    Private Sub btnRetornar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetornar.Click
        If dgvEAN.SelectedRows.Count <> 1 Then
            MsgBox("Selecione Uma Linha Para Retorno", MsgBoxStyle.Exclamation, "MENSAGEM") : Exit Sub
        End If
        BotaoRetornar = True
        SolicitacaoRetornoNCM = dgvEAN.SelectedRows(0).Cells("NCM").Value.ToString.Trim
        SolicitacaoRetornoProdutoReferencialSPED = dgvEAN.SelectedRows(0).Cells("ProdutoReferencialSPED").Value.ToString.Trim
        btnSair_Click(sender, e)
    End Sub

End Class
