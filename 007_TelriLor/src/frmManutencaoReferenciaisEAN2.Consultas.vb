' Builds a product query from the filter controls, runs it against the shared DB connection and
' cmd command, and binds the result to dgvEAN, where double-clicks can fill in a SPED referential
' for a row. The query runs in two steps: a SELECT ... INTO #final gathers the filtered rows, and
' a second SELECT reads #final back with an extra revision-date column. Because #final is a SQL
' Server session temp table, both commands must run on the same open connection. The Finally block
' closes that connection, which also discards the table. The double-click handler writes new NCM
' or ProdutoReferencialSPED values into the bound rows and marks them Salvar = "SIM".
Imports System.Data.OleDb

Partial Public Class frmManutencaoReferenciaisEAN2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The checks below run before any database work, and each failing check returns without
    ''' querying; only after they pass is the SQL assembled piece by piece from the combo and option
    ''' values.
    ''' </summary>
    Private Sub btnConsultar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConsultar.Click

        Dim Sql As String
        Dim DataAdapter As OleDb.OleDbDataAdapter
        Dim DataSet As Data.DataSet
        Dim DataView As Data.DataView

        LimpaGrids()

        ' "Imposto Certo" and "Medicamentos" work without a typed value; any other detail filter
        ' that is enabled and chosen needs txtFiltroValor filled.
        If cmbFiltroDetalhes.Enabled = True And cmbFiltroDetalhes.Text <> "Imposto Certo" And cmbFiltroDetalhes.Text <> "Medicamentos" Then
            If cmbFiltroDetalhes.Text.Trim().Length() <> 0 And txtFiltroValor.Text.Trim().Length() = 0 Then
                MsgBox("Selecione uma Opção do Filtro.", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub
            End If
        End If

        ' Val returns 0 for empty or non-numeric text, so "abc" also counts as zero here; the
        ' confirmation defaults to No.
        If Val(txtTOP.Text.Trim()) = 0 And cmbFiltroDetalhes.Text.Length = 0 Then
            If MsgBox("Parametro para a Opção 'TOP' com valor ZERO. Deseja Prosseguir ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "MENSAGEM DE ERRO") = MsgBoxResult.No Then Exit Sub
        End If

        ' One of the two solicitation options must be checked; otherwise only a message is shown
        ' and no query runs.
        If optExistentesSolicitacoes.Checked = False And optNaoExistentesSolicitacoes.Checked = False Then
            MsgBox("Selecione a Opção de Filtro Relativo a Existir ou Não nas Solicitações Pendentes", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else

            DataSet = New Data.DataSet
            DataAdapter = New OleDb.OleDbDataAdapter

            Sql = ""

            Try

                'Abro a conexao com o banco de dados
                If DB.State = ConnectionState.Closed Then DB.Open()

                Sql = "SELECT DISTINCT"

                ' TOP is added only for a non-zero value, e.g. "500" gives "SELECT DISTINCT TOP
                ' 500"; Val("12abc") yields 12.
                If Val(txtTOP.Text.Trim()) <> 0 Then Sql = Sql & " TOP " & Val(txtTOP.Text.Trim())
                Sql = Sql & " pe.EAN, pe.Descricao, pe.Unidade, pe.NCM, pe.ProdutoReferencialSPED,"

                ' TempoEmHoras is the number of whole hours between DataHoraStatusIndustria and
                ' the server's current time.
                Sql = Sql & " TempoEmHoras = datediff(hour, DataHoraStatusIndustria, GETDATE()),"

                ' Every row starts with Salvar = 'N'; the double-click handler changes it to "SIM"
                ' on rows it edits.
                Sql = Sql & " pe.CNPJCPFEmitente, pe.ProdutoEmitente, Salvar = 'N'"

                If cmbFiltroDetalhes.Text = "Medicamentos" Then
                    ' These extra columns come from the med alias, so they must stay paired with
                    ' the INNER JOIN added under the same condition further down.
                    Sql = Sql & ", med.PRODUTO, med.TIPO_PRODUTO, med.LISTA_CONCESSAO_PISCOFINS, med.SUBSTANCIA"
                End If

                ' NCM_De and ProdutoReferencialSPED_De keep the loaded values beside the NCM and
                ' ProdutoReferencialSPED cells that the double-click handler overwrites.
                Sql = Sql & ", NCM_De = pe.NCM,"
                Sql = Sql & " ProdutoReferencialSPED_De = pe.ProdutoReferencialSPED"

                ' The SEFAZ columns come from a LEFT JOIN on EAN, so they are NULL for products
                ' with no match.
                Sql = Sql & " ,[NCM - GTIN] = CSefaz.cNCM "
                Sql = Sql & " ,[CEST - GTIN] = CSefaz.cCEST "
                Sql = Sql & " ,[DESCRIÇÃO GTIN] = CSefaz.xProd "
                Sql = Sql & " ,[nº do xMotivo] = CSefaz.cStat  "
                Sql = Sql & " ,[DescricaoXmotivo] = CSefaz.xMotivo  "

                ' INTO #final makes this statement create a temp table instead of returning rows,
                ' which is why it is run with ExecuteNonQuery.
                Sql = Sql & " into #final"

                Sql = Sql & " FROM EFDProdutoEmitente pe WITH (NOLOCK)"
                Sql = Sql & " LEFT JOIN EFDCOLECAO_SEFAZ CSefaz with (NOLOCK) ON (CSefaz.EAN = pe.EAN )"

                ' With "Medicamentos", the INNER JOIN keeps only EANs present in
                ' EFDMatrizMedicamentos.
                If cmbFiltroDetalhes.Text = "Medicamentos" Then Sql = Sql & " INNER JOIN EFDMatrizMedicamentos med with (NOLOCK) ON (med.EAN = pe.EAN )"

                ' The always-true condition lets every later clause start with " and"; it also
                ' drops rows whose EAN is NULL.
                Sql = Sql & " WHERE pe.EAN = pe.EAN"
                Sql = Sql & " and (Versao IS NULL OR Versao in (90,99))"

                ' The first character of the combo text selects the filter; e.g. "1..." keeps
                ' products with no referential, a valid check digit per dbo.NovoCalculaDigitoEAN,
                ' and an EAN not starting with 7890000. Other leading characters add nothing.
                If Mid(cmbFiltros.Text.Trim(), 1, 1) = "1" Then
                    Sql = Sql & " and isnull(pe.ProdutoReferencialSPED,'') = ''"
                    Sql = Sql & " and dbo.NovoCalculaDigitoEAN(pe.EAN) = right(rtrim(convert(varchar(14),pe.EAN)),1)"
                    Sql = Sql & " and left(rtrim(convert(varchar(14),pe.EAN)),7) <> '7890000'"
                ElseIf Mid(cmbFiltros.Text.Trim(), 1, 1) = "2" Then
                    Sql = Sql & " and isnull(pe.ProdutoReferencialSPED,'') <> ''"
                ElseIf Mid(cmbFiltros.Text.Trim(), 1, 1) = "3" Then
                    Sql = Sql & " and  pe.NecessitaRevisao = 'S'"
                ElseIf Mid(cmbFiltros.Text, 1, 1) = "5" Then
                    Sql = Sql & "  and pe.NCM <> ''"
                    Sql = Sql & " and not exists (select 1 from EFDMatrizNCM n WITH (NOLOCK)"
                    Sql = Sql & " where n.NCM = pe.NCM)"
                ElseIf Mid(cmbFiltros.Text, 1, 1) = "7" Then
                    Sql = Sql & " and isnull(pe.ProdutoReferencialSPED,'') <> ''"
                    Sql = Sql & " and not exists (select 1 from EFDMatrizProdutos p with (NOLOCK) where p.Produto = pe.ProdutoReferencialSPED) "
                End If

                'Parte Origem
                If Mid(cmbFiltroOrigem.Text, 1, 1) = "1" Then
                    Sql = Sql & " AND    pe.Origem = 'I'"
                ElseIf Mid(cmbFiltroOrigem.Text, 1, 1) = "3" Then
                    Sql = Sql & " AND    pe.Origem = 'S'"
                ElseIf Mid(cmbFiltroOrigem.Text, 1, 1) = "4" Then
                    Sql = Sql & " AND    pe.Origem IN ('I','S')"
                End If

                ' Inside this Else branch one of the two options is always checked, so an exists
                ' or not-exists subquery on EFDProdutoSolicitacao is always appended.
                If optExistentesSolicitacoes.Checked = True Or optNaoExistentesSolicitacoes.Checked = True Then
                    If optExistentesSolicitacoes.Checked = True Then
                        Sql = Sql & " and exists (select 1 from EFDProdutoSolicitacao s (NOLOCK) "
                    Else
                        If optNaoExistentesSolicitacoes.Checked = True Then
                            Sql = Sql & " and not exists (select 1 from EFDProdutoSolicitacao s (NOLOCK) "
                        End If
                    End If
                    ' try_convert yields NULL for a non-numeric CB, so such requests never match
                    ' an EAN.
                    Sql = Sql & " where try_convert(bigint, s.CB) = pe.EAN"
                    ' The "Cx Entrada Na Solic" filters sit inside the solicitation subquery and
                    ' tie each request to an inbox row through s.NomeBuffer.
                    If cmbFiltroDetalhes.Text = "Cx Entrada Na Solic =" Then
                        Sql = Sql & " and exists (select 1 from TORROREXCaixaEntrada e with (NOLOCK)"
                        Sql = Sql & " where	e.NomeDatabaseSPED = s.NomeBuffer"
                        Sql = Sql & " AND  e.Identificacao = " & Funcoes.aspas(txtFiltroValor.Text.Trim()) & ")"
                    Else
                        If cmbFiltroDetalhes.Text = "Cx Entrada Na Solic <>" Then
                            Sql = Sql & " and not exists (select 1 from TORROREXCaixaEntrada e with (NOLOCK)"
                            Sql = Sql & " where	e.NomeDatabaseSPED = s.NomeBuffer"
                            Sql = Sql & " AND  e.Identificacao = " & Funcoes.aspas(txtFiltroValor.Text.Trim()) & ")"
                        End If
                    End If
                    ' This closes the subquery opened above; requests with Status 'A' are ignored.
                    Sql = Sql & " and s.Status <> 'A' )"
                End If

                ' The "Cx Entrada Origem" filters test the product's own CaixaEntrada, outside the
                ' solicitation subquery.
                If cmbFiltroDetalhes.Text = "Cx Entrada Origem =" Then
                    Sql = Sql & " and pe.CaixaEntrada = " & Funcoes.aspas(txtFiltroValor.Text.Trim())
                Else
                    If cmbFiltroDetalhes.Text = "Cx Entrada Origem <>" Then
                        Sql = Sql & " and pe.CaixaEntrada <> " & Funcoes.aspas(txtFiltroValor.Text.Trim())
                    End If
                End If

                'Parte de serie
                If optExcluirImpostoCerto.Checked = True And cmbFiltroDetalhes.Text <> "Imposto Certo" Then Sql = Sql & " AND pe.Serie <> '990'"

                ' Funcoes appends a permission clause for the logged-in user, applied to the first
                ' four digits of the NCM.
                Sql = Sql & Funcoes.AdicionarClausulaPermissaoCapituloUsuario(My.Settings.UsuarioLogin, "left(pe.NCM,4)")

                ' "Imposto Certo" keeps only series 990 and ignores txtFiltroValor; the series-990
                ' exclusion above is skipped for this choice, so the two clauses never meet.
                If cmbFiltroDetalhes.Text = "Imposto Certo" Then
                    Sql = Sql & " AND pe.Serie = '990'"
                ElseIf txtFiltroValor.Text.Trim().Length > 0 Then

                    If cmbFiltroDetalhes.Text = "Medicamentos" Then

                        ' Under "Medicamentos" the typed value filters NCM. A comma list is split,
                        ' blank pieces are skipped, and surrounding single quotes are stripped
                        ' before quoting, e.g. "3004, '30049099'," becomes '3004','30049099', plus
                        ' a trailing comma.
                        If txtFiltroValor.Text.Trim().IndexOf(",") >= 0 Then
                            Dim VetorEAN() As String
                            Dim Final As String
                            Dim Contador As Integer

                            VetorEAN = txtFiltroValor.Text.Trim().Split(",")
                            Final = ""

                            For Contador = 0 To VetorEAN.Length - 1

                                If VetorEAN(Contador).Trim().Length <> 0 Then
                                    If VetorEAN(Contador).Trim().IndexOf("'") >= 0 Then
                                        Final = Final + Funcoes.aspas(VetorEAN(Contador).Trim().Trim("'"c)) & ","
                                    Else
                                        Final = Final + Funcoes.aspas(VetorEAN(Contador).Trim()) & ","
                                    End If
                                End If

                            Next

                            ' This drops the trailing comma. If every piece was blank, Final is
                            ' empty, the length becomes -1, Mid throws, and the generic Catch
                            ' shows the message.
                            Final = Mid(Final, 1, Final.Trim().Length() - 1)

                            Sql = Sql & " AND  pe.NCM IN (" & Final & ")"
                        Else

                            ' A single value is a prefix match: "3004" becomes LIKE '3004%', while
                            ' a value already containing % is used as typed.
                            Sql = Sql & " AND pe.NCM LIKE " & Funcoes.aspas(txtFiltroValor.Text.Trim() & IIf(txtFiltroValor.Text.Trim().IndexOf("%") >= 0, "", "%"))

                        End If

                    Else
                        ' Each EAN piece passes through Val, so "7891234567895" stays numeric
                        ' while a non-numeric piece becomes 0 before quoting.
                        If cmbFiltroDetalhes.Text = "EAN" Then

                            If txtFiltroValor.Text.Trim().IndexOf(",") >= 0 Then
                                Dim VetorEAN() As String
                                Dim Final As String
                                Dim Contador As Integer

                                VetorEAN = txtFiltroValor.Text.Trim().Split(",")
                                Final = ""

                                For Contador = 0 To VetorEAN.Length - 1

                                    If VetorEAN(Contador).Trim().Length <> 0 Then
                                        Final = Final + Funcoes.aspas(Val(VetorEAN(Contador).Trim())) & ","
                                    End If

                                Next

                                Final = Mid(Final, 1, Final.Trim().Length() - 1)

                                Sql = Sql & " AND pe.EAN IN (" & Final & ")"
                            Else
                                ' A single EAN is converted by Funcoes.SQLDecimal and then
                                ' compared with an exact match.
                                Sql = Sql & " AND pe.EAN = " & Funcoes.aspas(Funcoes.SQLDecimal(txtFiltroValor.Text.Trim()))
                            End If
                        Else
                            If cmbFiltroDetalhes.Text = "NCM" Then

                                ' The NCM filter builds an IN list or a prefix LIKE the same way
                                ' as the Medicamentos branch.
                                If txtFiltroValor.Text.Trim().IndexOf(",") >= 0 Then
                                    Dim VetorEAN() As String
                                    Dim Final As String
                                    Dim Contador As Integer

                                    VetorEAN = txtFiltroValor.Text.Trim().Split(",")
                                    Final = ""

                                    For Contador = 0 To VetorEAN.Length - 1

                                        If VetorEAN(Contador).Trim().Length <> 0 Then
                                            If VetorEAN(Contador).Trim().IndexOf("'") >= 0 Then
                                                Final = Final + Funcoes.aspas(VetorEAN(Contador).Trim().Trim("'"c)) & ","
                                            Else
                                                Final = Final + Funcoes.aspas(VetorEAN(Contador).Trim()) & ","
                                            End If
                                        End If

                                    Next

                                    Final = Mid(Final, 1, Final.Trim().Length() - 1)

                                    Sql = Sql & " AND  pe.NCM IN (" & Final & ")"
                                Else

                                    Sql = Sql & " AND pe.NCM LIKE " & Funcoes.aspas(txtFiltroValor.Text.Trim() & IIf(txtFiltroValor.Text.Trim().IndexOf("%") >= 0, "", "%"))

                                End If

                            Else
                                ' ProdutoReferencialSPED uses an IN list or an exact match, with
                                ' no wildcard.
                                If cmbFiltroDetalhes.Text = "ProdutoReferencialSPED" Then


                                    If txtFiltroValor.Text.Trim().IndexOf(",") >= 0 Then
                                        Dim VetorEAN() As String
                                        Dim Final As String
                                        Dim Contador As Integer

                                        VetorEAN = txtFiltroValor.Text.Trim().Split(",")
                                        Final = ""

                                        For Contador = 0 To VetorEAN.Length - 1

                                            If VetorEAN(Contador).Trim().Length <> 0 Then
                                                If VetorEAN(Contador).Trim().IndexOf("'") >= 0 Then
                                                    Final = Final + Funcoes.aspas(VetorEAN(Contador).Trim().Trim("'"c)) & ","
                                                Else
                                                    Final = Final + Funcoes.aspas(VetorEAN(Contador).Trim()) & ","
                                                End If
                                            End If

                                        Next

                                        Final = Mid(Final, 1, Final.Trim().Length() - 1)

                                        Sql = Sql & " AND pe.ProdutoReferencialSPED IN (" & Final & ")"
                                    Else

                                        Sql = Sql & " AND pe.ProdutoReferencialSPED = " & Funcoes.aspas(txtFiltroValor.Text.Trim())

                                    End If
                                Else
                                    ' Description is a prefix LIKE unless the user typed a %. The
                                    ' remaining detail choices were applied earlier and add
                                    ' nothing here.
                                    If cmbFiltroDetalhes.Text = "Descricao" Then
                                        Sql = Sql & " AND pe.Descricao LIKE " & Funcoes.aspas(txtFiltroValor.Text.Trim() & IIf(txtFiltroValor.Text.Trim().IndexOf("%") >= 0, "", "%"))
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

                ' The first statement creates #final; the 600-second timeout is set again for the
                ' read below, since the same cmd object is reused.
                cmd.CommandText = Sql
                cmd.CommandTimeout = 600

                cmd.ExecuteNonQuery()


                ' The second query returns every column of #final plus DataHoraRevisaoIntegral,
                ' the earliest such date among EFDMatrizProdutos rows whose capitulo+item equals
                ' the row's NCM.
                Sql = "select f.*, "

                Sql = Sql & " DataHoraRevisaoIntegral = (select min(DataHoraRevisaoIntegral) from EFDMatrizProdutos p with (NOLOCK) where p.capitulo+p.item = f.NCM)"

                Sql = Sql & " from #final f with (NOLOCK)"

                ' Rows reach the grid sorted by EAN.
                Sql = Sql & " order by EAN"

                cmd.CommandText = Sql
                cmd.CommandTimeout = 600

                'Passo o Select Para a Variavel
                DataAdapter.SelectCommand = cmd

                'Preencho a tabela juntamente com o dataadapter
                DataAdapter.Fill(DataSet, "Tabela")

                'crio a visualização
                DataView = New Data.DataView(DataSet.Tables(0))

                'adiciono a visualização ao datagridview
                dgvEAN.DataSource = DataView

                'formato o grid
                FormataDataGridView(dgvEAN)

                ' Counts the distinct NCM values in the loaded table; ToString turns DBNull into
                ' "", so every NULL NCM counts as one value.
                Dim ListaDistinctcNCM = (From firstGroup In DataSet.Tables(0).AsEnumerable() Select NCM = firstGroup.Item("NCM").ToString()).Distinct()

                lblQtdeNCMGrid.Text = ListaDistinctcNCM.Count()

                ' The EAN total shown is the grid's row count, not a distinct count.
                lblQtdeEANGrid.Text = dgvEAN.Rows.Count

                MsgBox(lblQtdeEANGrid.Text & " registros na GRID", MsgBoxStyle.Exclamation, "MENSAGEM")
                lblMudanca.Text = ""

                ' AtualizaGMUDAberta runs only while btnRetornar is hidden.
                If btnRetornar.Visible = False Then AtualizaGMUDAberta()

            Catch ex As OleDbException
                ' Both handlers show the error and leave; Finally still closes the connection.
                MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub
            Finally
                ' Closing the connection ends the session, so #final must be recreated on the next
                ' search.
                If DB.State = ConnectionState.Open Then DB.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking an NCM cell looks up a referential for that NCM, and double-clicking a
    ''' Descricao cell opens a search dialog; both write their results into the bound row.
    ''' </summary>
    Private Sub dgvEAN_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEAN.CellContentDoubleClick

        Dim EAN As String
        Dim Descricao As String
        Dim Capitulo As String
        Dim Item As String
        Dim Hierarquia As String
        Dim Referencial As String
        Dim Valida As Boolean
        Dim FiltroEAN As String
        Dim Form As frmManutencaoReferenciaisEAN

        ' Header clicks arrive with a negative index and are ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            'NÃO EXECUTA A ROTINA CASO O USUÁRIO CLIQUE NO CABEÇALHO
        Else
            If dgvEAN.Columns(e.ColumnIndex).Name.ToUpper = "NCM".ToUpper Then

                ' Only an 8-character NCM is looked up; it is split into chapter and item, e.g.
                ' "30049099" gives "3004" and "9099".
                If dgvEAN.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.Trim().Length = 8 Then

                    EAN = dgvEAN.Rows(e.RowIndex).Cells("EAN").Value.ToString.Trim()
                    Capitulo = Mid(dgvEAN.Rows(e.RowIndex).Cells("NCM").Value.ToString.Trim(), 1, 4)
                    Item = Mid(dgvEAN.Rows(e.RowIndex).Cells("NCM").Value.ToString.Trim(), 5, 4)
                    Hierarquia = Capitulo & Item
                    Descricao = dgvEAN.Rows(e.RowIndex).Cells("Descricao").Value.ToString.Trim()

                    Referencial = EAN & " - " & Descricao
                    Valida = False

                    ' Hierarquia is read again after this call; a non-empty value becomes the
                    ' row's ProdutoReferencialSPED and marks the row for saving.
                    Funcoes.btnValidar_Click(Hierarquia, Valida, Capitulo, Item, Referencial, False, "", Diversos.ConnectionStringDB2, My.Settings.UsuarioLogin)

                    If Hierarquia.Trim().Length <> 0 Then
                        dgvEAN.Rows(e.RowIndex).Cells("ProdutoReferencialSPED").Value = Hierarquia
                        dgvEAN.Rows(e.RowIndex).Cells("Salvar").Value = "SIM"
                    Else
                        MsgBox("Não Localizado Nenhum Referencial Para o NCM Selecionado!", MsgBoxStyle.Information, "MENSAGEM")
                    End If

                End If

            End If

            ' The description is offered as the default search text; clearing it or cancelling
            ' returns an empty string, and the handler then exits.
            If dgvEAN.Columns(e.ColumnIndex).Name.ToUpper = "Descricao".ToUpper Then


                If dgvEAN.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.Trim().Length <> 0 Then

                    FiltroEAN = InputBox("Entre parte da Descrição:", "Pesquisar Industria/Status Industria", dgvEAN.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.Trim())

                    If FiltroEAN.Trim().Length = 0 Then Exit Sub

                    ' The dialog's public fields must be set before ShowDialog, and its return
                    ' fields are read only after it closes.
                    Form = New frmManutencaoReferenciaisEAN

                    Form.DashboardCampo = "Solicitacao"
                    Form.DashboardFiltroEAN = FiltroEAN.Trim()

                    Form.ShowDialog()

                    ' A non-zero total length means at least one value came back; both cells are
                    ' then overwritten, even if one of the returned values is empty.
                    If Form.SolicitacaoRetornoNCM.Trim().Length() + Form.SolicitacaoRetornoProdutoReferencialSPED.Trim.Length() <> 0 Then
                        dgvEAN.Rows(e.RowIndex).Cells("NCM").Value = Form.SolicitacaoRetornoNCM.Trim()
                        dgvEAN.Rows(e.RowIndex).Cells("ProdutoReferencialSPED").Value = Form.SolicitacaoRetornoProdutoReferencialSPED.Trim()
                        dgvEAN.Rows(e.RowIndex).Cells("Salvar").Value = "SIM"
                    End If

                    ' The form is disposed only after its return values have been copied into the
                    ' grid.
                    Form.Dispose()

                End If

            End If

        End If


    End Sub


End Class
