' Manages the EAN grids of this form: it renames and deletes EFDProdutoEmitente rows, lists state
' hint rows for a product, opens the federal or SEFAZ matrix forms, copies a referential code into
' the EAN grid and fills the filter box from a spreadsheet. The handlers that query the database
' share the form-level DB connection and cmd command. Each one opens DB if it is closed and closes
' it in Finally. dgvEAN picks the product, dgvDetalhes shows that EAN's emitter rows, and the
' dgvUF row in focus feeds the labels, the matrix forms and the double-click copy. Writes need
' RevisarColecaoIndustria and an origin filter starting with "4".
Option Strict Off
Imports System.Data
Imports System.Data.OleDb
Partial Public Class frmManutencaoReferenciaisEAN2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Renames one product. It takes the EAN and current description from the current dgvEAN row,
    ''' asks twice for confirmation and then updates every matching row in EFDProdutoEmitente. The
    ''' grid itself is not changed, so the closing message asks the user to refresh it.
    ''' </summary>
    Private Sub btnAlterarDescricao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterarDescricao.Click
        Dim Descricao As String
        Dim EAN As String
        Dim Mensagem As String
        Dim NovoProdutoReferencialSPED As String
        Dim SQL As String

        If RevisarColecaoIndustria = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If Me.dgvEAN.Rows.Count = 0 Then
            MsgBox("Nao Existem Registro na Grid para Alterar!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        ' Only the first character of the origin combo text is checked, so any entry starting with
        ' "4" passes.
        If Mid(cmbFiltroOrigem.Text, 1, 1) <> "4" Then
            MsgBox("Atribuição somente no Status '4-Indústria + Status Indústria'", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        EAN = Me.dgvEAN.CurrentRow.Cells("EAN").Value.ToString.Trim
        Descricao = Me.dgvEAN.CurrentRow.Cells("Descricao").Value.ToString.Trim

        If MsgBox("Deseja Alterar a Descrição do:" & vbCrLf _
                  & vbCrLf & "EAN: " & EAN _
                  & vbCrLf & "Descricao: " & Descricao _
                  & vbCrLf & vbCrLf & "ALTERAR ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' InputBox returns an empty string when the user cancels, so a cancel is rejected by the
        ' length check below just like a blank entry.
        NovoProdutoReferencialSPED = InputBox("Entre com a Descrição para o EAN Selecionado", EAN & " - " & Descricao)

        If NovoProdutoReferencialSPED.Trim.Length = 0 Then
            MsgBox("Descrição Inválida!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        Mensagem = "EAN: " & EAN & vbCrLf
        Mensagem &= vbCrLf & "Anterior: " & Descricao & vbCrLf
        Mensagem &= vbCrLf & "Nova : " & NovoProdutoReferencialSPED & vbCrLf
        Mensagem &= vbCrLf & "CONFIRMA ALTERAÇÃO ?"

        If MsgBox(Mensagem, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        SQL = ""
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' The update clears DataHoraEntradaColecao along with the new Descricao. It reaches
            ' every emitter row of the EAN whose Versao is NULL, 90 or 99, not only one row.
            SQL = "UPDATE EFDProdutoEmitente SET"
            SQL += " Descricao  = ?, "
            SQL += " DataHoraEntradaColecao     = NULL "

            SQL += " WHERE  EAN = ?"
            SQL += " and (Versao IS NULL OR Versao in (90,99))"

            cmd.CommandText = SQL
            ' OleDb binds "?" placeholders by position and ignores the parameter names. The two
            ' AddWithValue calls must therefore stay in the same order as Descricao and EAN appear
            ' in the SQL.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Descricao", NovoProdutoReferencialSPED)
            cmd.Parameters.AddWithValue("@EAN", Funcoes.SQLDecimal(EAN))

            cmd.ExecuteNonQuery()
            MsgBox("Registro(s) Atualizado(s) no Banco de Dados. Faça um Refresh da GRID!", MsgBoxStyle.Information, "MENSAGEM")

        Catch ex As Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            ' cmd is shared with the other handlers, so its parameters are cleared even after a
            ' failure. This keeps stale values from binding to the next statement.
            cmd.Parameters.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes emitter rows for every EAN selected in dgvEAN. Each EAN is requeried into
    ''' dgvDetalhes, and then one DELETE runs for each selected detail row. The rows are keyed by
    ''' emitter, EAN and ProdutoEmitente, limited to Versao NULL, 90 or 99.
    ''' </summary>
    Private Sub btnExcluirGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluirGrid.Click
        Dim CNPJCPF As String
        Dim EAN As String
        Dim SQLDelete As String


        If RevisarColecaoIndustria = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        ' Either grid having a selected row lets the delete go on. The extra confirmation below
        ' appears only when more than one detail row is selected.
        If Me.dgvDetalhes.SelectedRows.Count = 0 And Me.dgvEAN.SelectedRows.Count = 0 Then
            MsgBox("Selecione uma Linha na Grid de Detalhes dos Emitentes!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If Me.dgvDetalhes.SelectedRows.Count > 1 Then
            If MsgBox("Deseseja Excluir TODAS as LINHAS SELECIONADAS ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        If Mid(cmbFiltroOrigem.Text, 1, 1) <> "4" Then
            MsgBox("Atribuição somente no Status '4-Indústria + Status Indústria'", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        SQLDelete = ""
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            ' For each selected EAN, the detail grid is rebound to that EAN's emitter records. The
            ' selected detail rows are then deleted one by one.
            ' The rows the user chose in the detail grid are kept by emitter, EAN and emitter
            ' product, since the rebinding drops the selection.
            Dim Escolhidos As New List(Of String)
            For Each Linha As DataGridViewRow In dgvDetalhes.SelectedRows
                ' Each key joins the three trimmed cell values with "|". For example, emitter "A",
                ' EAN "7" and product "P1" give "A|7|P1", and the same form is rebuilt to match
                ' rows after each rebind.
                Escolhidos.Add(Linha.Cells("CNPJCPFEmitente").Value.ToString.Trim & "|" & Linha.Cells("EAN").Value.ToString.Trim & "|" & Linha.Cells("ProdutoEmitente").Value.ToString.Trim)
            Next
            For i As Integer = 0 To dgvEAN.SelectedRows.Count - 1
                Dim ds As New DataSet
                Dim da As New OleDb.OleDbDataAdapter
                Dim SQL As String = ""
                Dim dsDetalheEmitente As New DataSet
                Dim Descricao As String
                Dim ProdutoEmitente As String
                Dim j As Integer

                ' Clearing the columns lets the rebind build the columns from the new query's
                ' result set.
                dgvDetalhes.Columns.Clear()

                If DB.State = ConnectionState.Closed Then
                    DB.Open()
                End If

                SQL = "SELECT"
                SQL += " CNPJCPFEmitente, RazaoSocialEmitente, CaixaEntrada, ProdutoEmitente, EAN, NCM, Serie, NumeroNFE, Origem,"
                ' The CASE only turns the listed Serie codes into display text for the detail
                ' grid. Any other Serie shows an empty string, and the column plays no part in the
                ' delete.
                SQL += " MotivoEmissaoPrilaVo = case"
                SQL += " when Serie = '999' then 'Comercio p/ Status Industria'"
                SQL += " when Serie = '998' then 'Migracao da _COLECAO'"
                SQL += " when Serie = '997' then 'Não Existia Comercio e/ou Industria'"
                SQL += " when Serie = '996' then 'Produtos  referenciais Proprios - Sem EANs do Fabricante'"
                SQL += " when Serie = '995' then 'FLV - referenciais Proprios'"
                SQL += " when Serie = '990' then 'Solicitação Imposto Certo'"
                SQL += " else '' end"
                SQL += " FROM EFDProdutoEmitente WITH (NOLOCK)"
                SQL += " WHERE  EAN = ?"
                SQL += " and (Versao IS NULL OR Versao in (90,99))"

                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@EAN", dgvEAN.SelectedRows(i).Cells("EAN").Value.ToString.Trim)

                da.SelectCommand = cmd


                da.Fill(ds, "Tabela")

                dgvDetalhes.DataSource = ds
                dgvDetalhes.DataMember = "Tabela"

                FormataDataGridView(dgvDetalhes)

                Descricao = dgvEAN.CurrentRow.Cells("Descricao").Value.ToString.Trim

                If dgvDetalhes.Rows.Count > 0 Then
                    ' Setting the current cell moves the selection to the first detail row before
                    ' the deletes run; the rows the user chose for this EAN, if any, take its place.
                    dgvDetalhes.CurrentCell = dgvDetalhes.Rows(0).Cells("EAN")
                    Dim Linhas = dgvDetalhes.Rows.Cast(Of DataGridViewRow).Where(Function(Linha) Escolhidos.Contains(Linha.Cells("CNPJCPFEmitente").Value.ToString.Trim & "|" & Linha.Cells("EAN").Value.ToString.Trim & "|" & Linha.Cells("ProdutoEmitente").Value.ToString.Trim)).ToList
                    If Linhas.Count > 0 Then
                        dgvDetalhes.ClearSelection()
                        Linhas.ForEach(Sub(Linha) Linha.Selected = True)
                    End If
                Else
                    ' An EAN with no emitter rows is skipped, so nothing is deleted for it.
                    Continue For
                End If

                ' The DELETEs do not remove rows from the bound DataSet, so SelectedRows keeps its
                ' count and indices while this loop runs. Each statement runs on its own with no
                ' enclosing transaction. An exception ends both loops, and the rows deleted before
                ' it stay deleted.
                For j = 0 To dgvDetalhes.SelectedRows.Count - 1
                    EAN = dgvDetalhes.SelectedRows(j).Cells("EAN").Value.ToString.Trim
                    CNPJCPF = dgvDetalhes.SelectedRows(j).Cells("CNPJCPFEmitente").Value.ToString.Trim
                    ProdutoEmitente = dgvDetalhes.SelectedRows(j).Cells("ProdutoEmitente").Value.ToString.Trim

                    SQLDelete = "DELETE EFDProdutoEmitente"
                    SQLDelete += " WHERE  CNPJCPFEmitente = ?"
                    SQLDelete += " AND  EAN = ?"
                    SQLDelete += " AND  ProdutoEmitente = ?"
                    SQLDelete += " and (Versao IS NULL OR Versao in (90,99))"

                    cmd.CommandText = SQLDelete
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@CNPJCPFEmitente", CNPJCPF)
                    cmd.Parameters.AddWithValue("@EAN", EAN)
                    cmd.Parameters.AddWithValue("@ProdutoEmitente", ProdutoEmitente)
                    cmd.ExecuteNonQuery()
                Next j

            Next i
            MsgBox("Registro(s) Atualizado(s) no Banco de Dados. Faça um Refresh da GRID!", MsgBoxStyle.Information, "MENSAGEM")

        Catch ex As Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            cmd.Parameters.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Fills dgvUF with hint rows for the dgvEAN row at e.RowIndex. It matches the first 8
    ''' characters of that row's ProdutoReferencialSPED against chapter plus item in
    ''' EFDMatrizProdutos. Only EFDMatrizProdutosSefaz rows valid at the current date are kept.
    ''' </summary>
    Private Sub dgvDicas_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim ds As New DataSet
        Dim da As New OleDb.OleDbDataAdapter
        Dim SQL As String = ""

        Try
            ' The labels are cleared first so that values from the previous row do not stay on
            ' screen while the new query runs or if it fails.
            Me.lblUF.Text = ""
            Me.lblTIPI.Text = ""

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ''Efetivar Select
            SQL = "select distinct codigo = s.Produto, Descricao = isnull(s.OBS,''), UF, TIPI = convert(varchar(610),'')"
            ' #dica is a session temp table. Its creation, the TIPI update and the final select
            ' are sent as one batch on the same open connection, so all three steps see the table.
            SQL += " into	#dica "
            SQL += " from	EFDMatrizProdutosSefaz s (nolock), "
            SQL += "		EFDMatrizProdutos p (nolock) "
            SQL += " where	s.produto = p.produto and GetDate() between s.VigenciaInicio and s.VigenciaFinal "
            SQL += " and p.capitulo + p.item = " & Funcoes.aspas(Mid(Me.dgvEAN.Rows(e.RowIndex).Cells("ProdutoReferencialSPED").Value.ToString.Trim, 1, 8))
            If Not My.Settings.UsuarioLogin.Trim.Length = 0 Then
                ' When a login is configured, an extra clause from
                ' Funcoes.AdicionarClausulaPermissaoCapituloUsuario is appended to limit
                ' p.capitulo.
                SQL += Funcoes.AdicionarClausulaPermissaoCapituloUsuario(My.Settings.UsuarioLogin, "p.capitulo")
            End If
            SQL += vbCrLf
            SQL += " update #dica set "
            ' TIPI starts empty and is filled here with the chapter and item descriptions whose
            ' chapter plus item equal the first 8 characters of the code.
            SQL += " TIPI = 'TIPI: ' + rtrim(c.descricao) + ' / ' + rtrim(i.descricao)"
            SQL += " from	EFDMatrizNCMCapitulo c with (NOLOCK), EFDMatrizNCM i with (NOLOCK)"
            SQL += " where	c.capitulo = i.capitulo"
            SQL += " and    left(#dica.codigo,8) = i.capitulo+ i.item"
            SQL += vbCrLf
            SQL += ";WITH CTE AS"
            SQL += " ("
            SQL += " SELECT	DISTINCT "
            SQL += "		codigo, Descricao, TIPI"
            SQL += " FROM	#dica"
            SQL += " )"

            SQL += " SELECT	ProdutoReferencialSPED = codigo,"
            SQL += "        Descricao,"
            SQL += "        TIPI,"
            ' FOR XML PATH('') joins each code and description's UFs in UF order, each with a
            ' leading comma, and STUFF removes the first character. For example, MG, RJ and SP
            ' become ",MG,RJ,SP" and then "MG,RJ,SP".
            SQL += "		Estados = STUFF(("
            SQL += "					SELECT	',' + UF"
            SQL += "                    FROM	#dica"
            SQL += "                    WHERE	codigo		= CTE.codigo"
            SQL += "                    and		Descricao	= CTE.Descricao"
            SQL += "                    ORDER BY UF"
            SQL += "						FOR XML PATH(''), "
            SQL += "								TYPE).value('.','varchar(max)'),1,1,'')"

            SQL += " FROM	CTE"
            SQL += " ORDER BY codigo, Descricao;"

            cmd.CommandText = SQL
            da.SelectCommand = cmd
            da.Fill(ds, "Tabela")

            dgvUF.DataSource = ds
            dgvUF.DataMember = "Tabela"

            FormataDataGridView(dgvUF)

        Catch ex As Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Copies the focused dgvUF row's Estados, TIPI, CEST and Segmento cells into the labels below
    ''' the grid.
    ''' </summary>
    Private Sub dgvUF_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvUF.RowEnter
        Me.lblUF.Text = Me.dgvUF.Rows(e.RowIndex).Cells("Estados").Value.ToString.Trim
        Me.lblTIPI.Text = Me.dgvUF.Rows(e.RowIndex).Cells("TIPI").Value.ToString.Trim
        Me.lblCEST.Text = Me.dgvUF.Rows(e.RowIndex).Cells("CEST").Value.ToString.Trim
        Me.lblSegmento.Text = Me.dgvUF.Rows(e.RowIndex).Cells("Segmento").Value.ToString.Trim
    End Sub


    ''' <summary>
    ''' Opens the federal matrix form as a modal dialog, filtered to the focused dgvUF row. It uses
    ''' that row's ProdutoReferencialSPED, or its NCM when the referential cell is blank.
    ''' </summary>
    Private Sub btnConsultaFederal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultaFederal.Click
        Dim FormMatrizFederal As frmMatrizFederal

        If Me.dgvUF.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        FormMatrizFederal = New frmMatrizFederal()
        FormMatrizFederal.Text = "(TelriLor) - Manutenção da Matriz de Impostos Federais"
        FormMatrizFederal.lblWorkstation = frmTelriLor.lblWorkstation.Text.Trim
        If Me.dgvUF.CurrentRow.Cells("ProdutoReferencialSPED").Value.ToString.Trim.Length = 0 Then
            FormMatrizFederal.FiltroNCMTelaReadOnly = Me.dgvUF.CurrentRow.Cells("NCM").Value.ToString.Trim
        Else
            FormMatrizFederal.FiltroNCMTelaReadOnly = Me.dgvUF.CurrentRow.Cells("ProdutoReferencialSPED").Value.ToString.Trim
        End If
        ' Setting the wait cursor and calling DoEvents lets the form repaint before ShowDialog
        ' blocks this handler.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        FormMatrizFederal.ShowDialog()
    End Sub

    ''' <summary>
    ''' Works like the federal lookup but opens the SEFAZ matrix form, with the same fallback from
    ''' ProdutoReferencialSPED to NCM.
    ''' </summary>
    Private Sub btnConsultaSefaz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultaSefaz.Click
        Dim FormMatrizSefaz As frmMatrizSefaz

        If Me.dgvUF.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        FormMatrizSefaz = New frmMatrizSefaz()
        FormMatrizSefaz.Text = "(TelriLor) - Manutenção da Matriz de Impostos SEFAZ"
        FormMatrizSefaz.lblWorkstation = frmTelriLor.lblWorkstation.Text.Trim
        If Me.dgvUF.CurrentRow.Cells("ProdutoReferencialSPED").Value.ToString.Trim.Length = 0 Then
            FormMatrizSefaz.FiltroNCMTelaReadOnly = Me.dgvUF.CurrentRow.Cells("NCM").Value.ToString.Trim
        Else
            FormMatrizSefaz.FiltroNCMTelaReadOnly = Me.dgvUF.CurrentRow.Cells("ProdutoReferencialSPED").Value.ToString.Trim
        End If
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        FormMatrizSefaz.ShowDialog()
    End Sub

    Private Sub dgvUF_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvUF.CellDoubleClick
        ' A negative row index means the header row was double-clicked, which has no data.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        If Me.dgvEAN.CurrentRow Is Nothing Then
            Exit Sub
        End If

        ' Characters 10 to 12 of the code are compared as text. For example, "12345678.901" yields
        ' "901", which is at least "900" and is refused, while "12345678.123" yields "123" and is
        ' copied. A code shorter than 10 characters yields "", which sorts below "900" and is
        ' accepted.
        If Mid(Me.dgvUF.CurrentRow.Cells("ProdutoReferencialSPED").Value.ToString.Trim, 10, 3) >= "900" Then
            MsgBox("Coleção Não Pode Ter Referencial >= '.900'" & vbCrLf & vbCrLf & _
                   "Processamento de Salvar Atribuições Não Será Continuado", _
                   MsgBoxStyle.Information, "MENSAGEM")
        Else
            ' Only the dgvEAN cell changes here. Nothing is written to the database by this
            ' handler.
            Me.dgvEAN.CurrentRow.Cells("ProdutoReferencialSPED").Value = Me.dgvUF.CurrentRow.Cells("ProdutoReferencialSPED").Value.ToString.Trim
        End If
    End Sub

    ''' <summary>
    ''' Builds a comma-separated filter value from the first column of sheet Plan1$ of a chosen
    ''' Excel file. This is allowed only when filtering by EAN, NCM or ProdutoReferencialSPED.
    ''' </summary>
    Private Sub btnImportarFiltroPlanilha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportarFiltroPlanilha.Click
        Dim ArquivoCompletoExportacaoExcel As String
        Dim mensagem As String

        If cmbFiltroDetalhes.Text <> "EAN" And cmbFiltroDetalhes.Text <> "NCM" And cmbFiltroDetalhes.Text <> "ProdutoReferencialSPED" Then
            MsgBox("Funcionalidade Disponivel Apenas para filtro por EAN, NCM ou ProdutoReferencialSPED", _
                   MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Me.openFileDialog.Filter = "Planilha Excel|*.xls;*.xlsx"
        ' The filter text is cleared before the dialog opens, so cancelling or a failed read
        ' leaves it empty rather than holding old values.
        Me.txtFiltroValor.Text = ""
        ArquivoCompletoExportacaoExcel = ""

        If Me.openFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ArquivoCompletoExportacaoExcel = Me.openFileDialog.FileName
            mensagem = "Deseja Importar para a Grid os Dados da Panilha como especificado:" & vbCrLf
            mensagem &= vbCrLf & "Origem: " & ArquivoCompletoExportacaoExcel
            mensagem &= vbCrLf & "Dados na Aba: [Plan1$]"
            mensagem &= vbCrLf & "Excel Versão: 2007"
            mensagem &= vbCrLf & vbCrLf & "Continua?"
            If MsgBox(mensagem, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If

            Dim stConexao As String = Funcoes.RetornaProviderExcel(ArquivoCompletoExportacaoExcel)
            Dim dtPlanilha As New OleDbDataAdapter("SELECT plan.* FROM [Plan1$] as plan", stConexao)
            Dim dsPlan As New DataTable

            Try
                Try
                    ' The OleDb read through the provider string from Funcoes.RetornaProviderExcel
                    ' is tried first. If it throws, the OpenXml importer fills the same table, and
                    ' a second failure goes to the outer handler as a new Exception with only the
                    ' message.
                    dtPlanilha.Fill(dsPlan)
                Catch ex1 As Exception
                    Try
                        Dim ExportarExcelUsingOpenXml As New TORROREXFuncoes.ExportarExcelUsingOpenXml()
                        ExportarExcelUsingOpenXml.ImportExcel(dsPlan, ArquivoCompletoExportacaoExcel, Nothing, Nothing)
                    Catch ex2 As Exception
                        Throw New Exception(ex2.Message)
                    End Try
                End Try

                For i As Integer = 0 To dsPlan.Rows.Count - 1
                    If cmbFiltroDetalhes.Text = "EAN" Then
                        ' EAN values pass through Val, so they are written as bare numbers:
                        ' leading zeros are dropped and text that is not numeric becomes 0. NCM
                        ' and referential values are instead wrapped by Funcoes.aspas.
                        Me.txtFiltroValor.Text &= Val(dsPlan.Rows(i)(0).ToString.Trim) & ","
                    ElseIf cmbFiltroDetalhes.Text = "NCM" Then
                        Me.txtFiltroValor.Text &= Funcoes.aspas(dsPlan.Rows(i)(0).ToString.Trim) & ","
                    ElseIf cmbFiltroDetalhes.Text = "ProdutoReferencialSPED" Then
                        Me.txtFiltroValor.Text &= Funcoes.aspas(dsPlan.Rows(i)(0).ToString.Trim) & ","
                    End If
                Next i
                If Not Me.txtFiltroValor.Text.Trim.Length = 0 Then
                    ' This removes the trailing comma left by the loop. For example, "1,2," has
                    ' trimmed length 4, and Mid keeps the first 3 characters, "1,2".
                    Me.txtFiltroValor.Text = Mid(Me.txtFiltroValor.Text, 1, Me.txtFiltroValor.Text.Trim.Length - 1)
                End If

            Catch ex As Exception
                MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            End Try
        End If
    End Sub

End Class
