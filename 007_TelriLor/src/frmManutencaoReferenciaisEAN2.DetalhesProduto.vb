' Shows details for the EAN row the user enters on the form and keeps the grids consistent with
' the filter combos. Entering a new dgvEAN row runs two queries on the shared DB connection and
' cmd command and binds both results into one DataSet. The first query fills dgvDetalhes with the
' issuing records for that EAN, and the second fills dgvUF with reference products for its NCM,
' grouped by state. FormataDataGridView styles each grid after binding and uses the current filter
' text to decide selection and editing. Any change to a filter combo calls LimpaGrids, which
' empties every grid and resets the remembered row so that the next row entered reloads its
' details.
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Object
Imports Microsoft.VisualBasic.Strings
Imports System.IO
Imports System.Security.Cryptography
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports TORROREXFuncoes.TORROREXMonitorLog


Partial Public Class frmManutencaoReferenciaisEAN2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every cell entry, but only does work when the row index differs from
    ''' LinhaAnteriordtgEAN. Moving between cells of the same row therefore does not query the
    ''' database again.
    ''' </summary>
    Private Sub dgvEAN_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEAN.CellEnter

        If e.RowIndex = LinhaAnteriordtgEAN Then

            'para entrar, precisa trocar de linha..
        Else

            ' The row is stored before the queries run, so a row whose load failed is not retried
            ' until the user leaves it and comes back.
            LinhaAnteriordtgEAN = e.RowIndex

            ' This one DataSet holds both result tables, "Tabela" and "TabelaUF", and each grid is
            ' bound to it through its own DataMember.
            Dim Tabela As New DataSet
            Dim da As New OleDbDataAdapter
            Dim Sql As String = ""

            Dim DSData As New DataSet
            Try

                ' Dropping the columns clears the old binding before the new data arrives, so the
                ' previous row's details never stay on screen if a query fails.
                dgvDetalhes.Columns.Clear()
                dgvUF.Columns.Clear()
                lblUF.Text = ""
                lblTIPI.Text = ""
                lblCEST.Text = ""
                lblSegmento.Text = ""
                lblDescricaoMotivo.Text = "Descrição do xMotivo: " & dgvEAN.Rows(e.RowIndex).Cells("DescricaoxMotivo").Value.ToString.Trim

                ' The connection is opened only when it is closed, and the Finally block closes it
                ' again after both queries.
                If DB.State = Data.ConnectionState.Closed Then DB.Open()

                'POPULA OS DETALHES DO PRODUTO SELECIONADO EM ABAIXO...
                Sql = "SELECT"
                Sql &= " CNPJCPFEmitente, RazaoSocialEmitente, CaixaEntrada, ProdutoEmitente, EAN, NCM, Serie, NumeroNFE, Origem,"
                ' The CASE turns known Serie codes into a readable reason. Any other Serie gives
                ' an empty string.
                Sql &= " MotivoEmissaoPrilaVo = case"
                Sql &= " when Serie = '999' then 'Comercio p/ Status Industria'"
                Sql &= " when Serie = '998' then 'Migracao da _COLECAO'"
                Sql &= " when Serie = '997' then 'Não Existia Comercio e/ou Industria'"
                Sql &= " when Serie = '996' then 'Produtos  referenciais Proprios - Sem EANs do Fabricante'"
                Sql &= " when Serie = '995' then 'FLV - referenciais Proprios'"
                Sql &= " when Serie = '990' then 'Solicitação Imposto Certo'"
                Sql &= " else '' end"
                Sql &= " FROM EFDProdutoEmitente WITH (NOLOCK)"
                ' OleDb binds "?" markers by position, so the single parameter added below fills
                ' this marker and its name "@EAN" is not used for matching.
                Sql &= " WHERE EAN = ?"
                ' Rows are kept when Versao is null, 90 or 99. Every other version is left out of
                ' the details.
                Sql &= " and (Versao IS NULL OR Versao in (90,99))" 'NÃO MOSTRAR COMO DETALHE AS NOTAS COM VERSAO QUE NÃO 9000 OU 9900..
                cmd.CommandText = Sql
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@EAN", dgvEAN.Rows(e.RowIndex).Cells("EAN").Value.ToString.Trim)
                da.SelectCommand = cmd
                da.Fill(Tabela, "Tabela")
                dgvDetalhes.DataSource = Tabela
                dgvDetalhes.DataMember = "Tabela"
                Call FormataDataGridView(dgvDetalhes)

                'POPULA AS UF QUE OS COMERCIOS REFERENCIAIS DEVOLVEM IMPOSTOS CERTOS NAS NOTAS..
                Sql = "select distinct codigo = s.Produto, Descricao = isnull(s.OBS,''), UF, TIPI = convert(varchar(610),'')" 'ex: SO O NCM
                ' TIPI, CEST and Segmento start as empty strings of fixed width and are filled by
                ' the UPDATE statements later in the same batch.
                Sql &= " ,CEST = convert(varchar(15),''), Segmento = convert(varchar(600),'')" 'ex: SO O NCM
                Sql &= " into	#dica "
                Sql &= " from	EFDMatrizProdutosSefaz s (nolock) "
                Sql &= "		inner join EFDMatrizProdutos p (nolock) "
                Sql &= "            on	s.produto = p.produto and GetDate() between s.VigenciaInicio and s.VigenciaFinal "
                ' Reference products match when chapter plus item equals the first eight
                ' characters of the row's NCM, and only while the current date falls inside the
                ' product's validity period.
                Sql &= "            and p.capitulo + p.item = ?"
                Sql &= " WHERE"
                ' Products in segment 59 are excluded. A null segment counts as 0 and is kept.
                Sql &= " isnull(s.IDSegmento,0) <> '59' "
                Sql &= vbNewLine

                'PEGA SEGMENTO..
                Sql &= " select s.Produto,"
                Sql &= " 		UF,"
                ' If a product has several segments in one state, only the highest IDSegmento is
                ' kept.
                Sql &= " 		IDSegmento = max(s.IDSegmento)"
                Sql &= " into #t_Seg"
                Sql &= " from  EFDMatrizProdutosSefaz s (nolock)   "
                Sql &= " Where exists (select 1 from #dica d where d.codigo = s.Produto and d.uf = s.UF)"
                Sql &= " group by s.Produto,  s.UF"
                Sql &= vbNewLine

                Sql &= " Update #dica"
                ' This builds "id - name", for example IDSegmento 12 gives "12 - " plus that
                ' segment's name. When the segment is null, isnull yields 0 and the left join
                ' finds no name, so the result is "0 - ".
                Sql &= " set Segmento = convert(varchar(3),isnull(t.IDSegmento,'')) + ' - ' + isnull(o.Segmento,'')"
                Sql &= " From #t_Seg t"
                Sql &= " left join EFDMatrizSegmento o (nolock)"
                Sql &= " 	 on t.IDSegmento = o.IDSegmento"
                Sql &= " Where  t.Produto   = #dica.codigo"
                Sql &= " and    t.UF        = #dica.UF"
                Sql &= vbNewLine

                ' Clears the "0 - " value produced above for products that have no segment.
                Sql &= " update #dica set Segmento = '' where Segmento = '0 - ' "
                Sql &= vbNewLine

                'PEGA CEST ..
                Sql &= " select s.Produto,"
                ' Like the segment, the CEST is reduced to its maximum per product and state, but
                ' only among rows in force today.
                Sql &= " 		CEST = max(CEST),"
                Sql &= " 		UF"
                Sql &= " into #t_CEST"
                Sql &= " from  EFDMatrizProdutosSefaz s (nolock)   "
                Sql &= " Where exists (select 1 from #dica d where d.codigo = s.Produto"
                Sql &= " and d.uf = s.UF"
                Sql &= " and getdate() between s.VigenciaInicio and s.VigenciaFinal)"
                Sql &= " group by s.Produto,  s.UF"
                Sql &= vbNewLine

                Sql &= " Update #dica"
                Sql &= " set CEST = isnull(convert(varchar(15),t.CEST),'')"
                Sql &= " From #t_CEST t"
                Sql &= " Where  t.Produto   = #dica.codigo"
                Sql &= " and    t.UF        = #dica.UF"
                Sql &= vbNewLine

                'INSERE DESCRICAO DO NCM
                Sql &= " update #dica set "
                Sql &= " TIPI = rtrim(c.descricao) + ' / ' + rtrim(i.descricao)"
                Sql &= " from	EFDMatrizNCMCapitulo c with (NOLOCK), EFDMatrizNCM i with (NOLOCK)"
                Sql &= " where	c.capitulo = i.capitulo"
                ' The TIPI text joins the chapter description and the item description, matched on
                ' the first eight characters of the reference product code.
                Sql &= " and    left(#dica.codigo,8) = i.capitulo+ i.item"
                Sql &= vbNewLine

                ' The leading semicolon ends the previous statement before the CTE. Each distinct
                ' combination of product, description, TIPI, CEST and segment becomes one output
                ' row.
                Sql &= ";WITH CTE AS"
                Sql &= " ("
                Sql &= " SELECT	DISTINCT "
                Sql &= "		codigo, Descricao, TIPI, CEST, Segmento "
                Sql &= " FROM	#dica"
                Sql &= " )"
                Sql &= " SELECT	ProdutoReferencialSPED = codigo,"
                Sql &= "        Descricao,"
                Sql &= "        TIPI,"
                ' FOR XML PATH('') joins the matching states in order as ",RJ,SP", and STUFF
                ' removes the first comma to give "RJ,SP".
                Sql &= "		Estados = STUFF(("
                Sql &= "					SELECT	',' + UF"
                Sql &= "                    FROM	#dica"
                Sql &= "                    WHERE	codigo		= CTE.codigo"
                Sql &= "                    and		Descricao	= CTE.Descricao"
                Sql &= "                    and		CEST	    = CTE.CEST"
                Sql &= "                    and		Segmento	= CTE.Segmento"
                Sql &= "                    ORDER BY UF"
                Sql &= "						FOR XML PATH(''), "
                Sql &= "								TYPE).value('.','varchar(max)'),1,1,''),"
                Sql &= "        CEST,"
                Sql &= "        Segmento"
                Sql &= " FROM	CTE"
                Sql &= " ORDER BY codigo, Descricao;"

                cmd.CommandText = Sql
                cmd.Parameters.Clear()
                ' Mid keeps the first eight characters of the NCM, which fills the single "?" in
                ' the batch above. A shorter NCM is passed whole.
                cmd.Parameters.AddWithValue("@NCM", Mid(dgvEAN.Rows(e.RowIndex).Cells("NCM").Value.ToString.Trim, 1, 8))
                da.SelectCommand = cmd
                da.Fill(Tabela, "TabelaUF")
                dgvUF.DataSource = Tabela
                dgvUF.DataMember = "TabelaUF"
                Call FormataDataGridView(dgvUF)
                ' When results exist, the first state row is selected so that a row is highlighted
                ' after loading.
                If dgvUF.RowCount > 0 Then
                    dgvUF.Rows(0).Selected = True
                End If

            Catch ex As OleDbException
                MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Finally
                ' The parameters are cleared and the connection is closed whether the queries
                ' succeeded or failed, because cmd and DB are shared with other code.
                cmd.Parameters.Clear()
                If DB.State = Data.ConnectionState.Open Then DB.Close()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Applies column sizing, hidden columns and selection rules according to the grid's Name, so
    ''' it must be called after the grid has been bound and its columns exist.
    ''' </summary>
    Private Sub FormataDataGridView(ByRef dgv As DataGridView)

        For i As Integer = 0 To dgv.ColumnCount - 1
            ' Only dgvDetalhes stretches its last column to fill the width. Every other column in
            ' every grid is sized to the cells currently displayed.
            If i = dgv.ColumnCount - 1 Then
                If dgv.Name = "dgvDetalhes" Then
                    dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                Else
                    dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                End If
            Else
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next i

        If dgv.Name = "dgvEAN" Then

            dgv.Columns("CNPJCPFEmitente").Visible = False
            dgv.Columns("ProdutoEmitente").Visible = False
            dgv.Columns("NCM_De").Visible = False
            dgv.Columns("ProdutoReferencialSPED_De").Visible = False
            dgv.Columns("DescricaoXmotivo").Visible = False

            dgv.Columns("NCM - GTIN").Width = 60
            dgv.Columns("CEST - GTIN").Width = 60
            dgv.Columns("DESCRIÇÃO GTIN").Width = 470
            dgv.Columns("nº do xMotivo").Width = 60


        End If

        ' TIPI, CEST and Segmento are hidden in the grid but stay in the bound table.
        If dgv.Name = "dgvUF" Then 'TABELA DE UF's DISPONÍVEL PARA SELEÇÃO..
            dgv.Columns("TIPI").Visible = False
            dgv.Columns("CEST").Visible = False
            dgv.Columns("Segmento").Visible = False
        End If

        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False
        Dim style As DataGridViewCellStyle = New DataGridViewCellStyle
        style.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = style
        dgv.MultiSelect = True
        dgv.ReadOnly = True


        ' Origins that start with anything other than "1" or "4" use full-row selection. The final
        ' block below overrides this for dgvDetalhes, dgvUF and dgvDicas, so this choice only
        ' lasts for other grids such as dgvEAN.
        If Not Mid(cmbFiltroOrigem.Text, 1, 1) = "1" And Not Mid(cmbFiltroOrigem.Text, 1, 1) = "4" Then
            dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Else
            dgv.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            If Mid(cmbFiltros.Text, 1, 1) = "5" Then

                If dgv.Name = "dgvEAN" Then


                    ' With filter "5", dgvEAN becomes editable except for the columns listed
                    ' below. NCM is explicitly editable, and any column not listed also stays
                    ' editable.
                    dgv.ReadOnly = False
                    dgv.Columns("NCM").ReadOnly = False

                    dgv.Columns("EAN").ReadOnly = True
                    dgv.Columns("Descricao").ReadOnly = True
                    dgv.Columns("Unidade").ReadOnly = True
                    dgv.Columns("ProdutoReferencialSPED").ReadOnly = True
                    dgv.Columns("CNPJCPFEmitente").ReadOnly = True
                    dgv.Columns("ProdutoEmitente").ReadOnly = True
                    dgv.Columns("Salvar").ReadOnly = True


                End If 'dgvEAN


            End If 'Letra=5
        End If

        ' This block runs last, so its selection mode replaces the one chosen from the origin
        ' filter for these grids.
        If dgv.Name = "dgvEAN" Then
            dgv.RowHeadersVisible = True
        ElseIf dgv.Name = "dgvDetalhes" Or dgv.Name = "dgvDicas" Or dgv.Name = "dgvUF" Then
            dgv.RowHeadersVisible = False

            If dgv.Name = "dgvDetalhes" Or dgv.Name = "dgvUF" Then
                dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Else
                dgv.SelectionMode = DataGridViewSelectionMode.CellSelect
            End If

        End If

    End Sub

    Private Sub cmbFiltroOrigem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFiltroOrigem.SelectedIndexChanged

        LimpaGrids()

    End Sub


    Private Sub cmbFiltros_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFiltros.SelectedIndexChanged

        LimpaGrids()
        txtFiltroValor.Text = ""
        ' Setting the index to -1 can raise cmbFiltroDetalhes_SelectedIndexChanged, which calls
        ' LimpaGrids a second time.
        cmbFiltroDetalhes.SelectedIndex = -1

        'PARA NAO INTERFERIR NO PERFIL DO CLIENTE - NESSE PERFIL, K INTERNO SEMPRE TEM QUE TER O PRODUTO REFERENCIAL PREENCHIDO
        If Mid(cmbFiltros.Text.Trim, 1, 1) = "1" Then 'EANS COM REFERENCIAIS..COM CAIXA DE ENTRADA ATRIBUIDA EM PRODUTOS PARA AVALIAR .....
            ' FindString with an empty string matches the first item whose text starts with "",
            ' which is the first item in the list.
            cmbFiltroDetalhes.SelectedIndex = cmbFiltroDetalhes.FindString("")

        ElseIf DashboardCampo <> "Solicitacao" And Mid(cmbFiltros.Text.Trim, 1, 1) = "2" And lblMudanca.Text.Trim.Length = 0 Then
            MsgBox("Selecionar EANs Já com Referenciais é necessário ter uma Mudança Aberta para Aplicar as alterações nas bases SPED dos Clientes!", MsgBoxStyle.Exclamation, "MENSAGEM")
            ' Resetting to index 0 raises this handler again for the first option. The Return
            ' stops this call before it enables cmbFiltroDetalhes.
            cmbFiltros.SelectedIndex = 0
            Return

        ElseIf Mid(cmbFiltros.Text.Trim, 1, 1) = "3" And lblMudanca.Text.Trim.Length = 0 Then
            MsgBox("Selecionar EANs com NCMs alterados pelo XML e com Referenciais é necessário ter uma Mudança Aberta para Aplicar as alterações nas bases SPED dos Clientes!", MsgBoxStyle.Exclamation, "MENSAGEM")
            cmbFiltros.SelectedIndex = 0
            Return
        End If


        cmbFiltroDetalhes.Enabled = True


    End Sub

    Private Sub cmbFiltroDetalhes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFiltroDetalhes.SelectedIndexChanged

        LimpaGrids()

    End Sub

    Private Sub LimpaGrids()

        dgvEAN.Columns.Clear()
        dgvDetalhes.Columns.Clear()
        dgvUF.Columns.Clear()
        lblQtdeEANAtribSalvar.Text = ""
        lblQtdeEANGrid.Text = ""
        lblQtdeNCMGrid.Text = ""
        lblUF.Text = ""
        lblTIPI.Text = ""
        lblCEST.Text = ""
        lblSegmento.Text = ""
        ' Setting the row to -1, which no real row has, makes the next CellEnter reload details
        ' even if it lands on the same row index as before.
        LinhaAnteriordtgEAN = -1

        ' AjustaOpcoes is called only after the grids and counters have been emptied.
        AjustaOpcoes()

    End Sub

End Class
