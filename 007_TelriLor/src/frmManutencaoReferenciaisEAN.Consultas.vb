Partial Public Class frmManutencaoReferenciaisEAN
    Inherits Form

    Private Sub btnConsultar_Click(sender As Object, e As EventArgs) Handles btnConsultar.Click
        LimpaGrids()

        Dim dsFiliais As New DataSet
        Dim dap As New OleDb.OleDbDataAdapter
        Dim SQL As String = ""
        Dim dv As DataView

        If cmbFiltroDetalhes.Enabled And (cmbFiltroDetalhes.Text <> "Imposto Certo" And cmbFiltroDetalhes.Text <> "Medicamentos") Then
            If cmbFiltroDetalhes.Text.Trim.Length <> 0 And txtFiltroValor.Text.Trim.Length = 0 Then
                MsgBox("Selecione uma Opção do Filtro.", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub
            End If
        End If

        If (Val(txtTOP.Text.Trim)) = 0 And cmbFiltroDetalhes.Text.Length = 0 Then
            If MsgBox("Parametro para a Opção 'TOP' com valor ZERO. Deseja Prosseguir ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "MENSAGEM DE ERRO") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        If optExistentesSolicitacoes.Checked = False And optNaoExistentesSolicitacoes.Checked = False Then
            MsgBox("Selecione a Opção de Filtro Relativo a Existir ou Não nas Solicitações Pendentes", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "SELECT DISTINCT"
            If Val(txtTOP.Text.Trim) <> 0 Then
                SQL &= " TOP " & Val(txtTOP.Text.Trim)
            End If
            SQL &= " pe.EAN, pe.Descricao, pe.Unidade, pe.NCM, pe.ProdutoReferencialSPED,"
            SQL &= " TempoEmHoras = datediff(hour, DataHoraStatusIndustria, GETDATE()),"
            SQL &= " pe.CNPJCPFEmitente, pe.ProdutoEmitente, Salvar = 'N'"
            If cmbFiltroDetalhes.Text = "Medicamentos" Then
                SQL &= ", med.PRODUTO, med.TIPO_PRODUTO, med.LISTA_CONCESSAO_PISCOFINS, med.SUBSTANCIA"
            End If
            SQL &= ", NCM_De = pe.NCM,"
            SQL &= " ProdutoReferencialSPED_De = pe.ProdutoReferencialSPED"
            SQL &= " into #final"
            SQL &= " FROM EFDProdutoEmitente pe WITH (NOLOCK)"
            If cmbFiltroDetalhes.Text = "Medicamentos" Then
                SQL &= " INNER JOIN EFDMatrizMedicamentos med with (NOLOCK) ON (med.EAN = pe.EAN )"
            End If
            SQL &= " WHERE pe.EAN = pe.EAN"
            If Mid(cmbFiltros.Text.Trim, 1, 1) = "1" Then
                SQL &= " and isnull(pe.ProdutoReferencialSPED,'') = ''"
                SQL &= " and dbo.NovoCalculaDigitoEAN(pe.EAN) = right(rtrim(convert(varchar(14),pe.EAN)),1)"
                SQL &= " and left(rtrim(convert(varchar(14),pe.EAN)),7) <> '7890000'"
            ElseIf Mid(cmbFiltros.Text.Trim, 1, 1) = "2" Then
                SQL &= " and isnull(pe.ProdutoReferencialSPED,'') <> ''"
            ElseIf Mid(cmbFiltros.Text.Trim, 1, 1) = "3" Then
                SQL &= " and  pe.NecessitaRevisao = 'S'"
            ElseIf Mid(cmbFiltros.Text, 1, 1) = "5" Then
                SQL &= "  and pe.NCM <> ''"
                SQL &= " and not exists (select 1 from EFDMatrizNCM n WITH (NOLOCK)"
                SQL &= " where n.NCM = pe.NCM)"
            ElseIf Mid(cmbFiltros.Text, 1, 1) = "7" Then
                SQL &= " and isnull(pe.ProdutoReferencialSPED,'') <> ''"
                SQL &= " and not exists (select 1 from EFDMatrizProdutos p with (NOLOCK) where p.Produto = pe.ProdutoReferencialSPED) "
            End If

            If Mid(cmbFiltroOrigem.Text, 1, 1) = "1" Then
                SQL &= " AND    pe.Origem = 'I'"
            ElseIf Mid(cmbFiltroOrigem.Text, 1, 1) = "3" Then
                SQL &= " AND    pe.Origem = 'S'"
            ElseIf Mid(cmbFiltroOrigem.Text, 1, 1) = "4" Then
                SQL &= " AND    pe.Origem IN ('I','S')"
            End If

            If optExistentesSolicitacoes.Checked Or optNaoExistentesSolicitacoes.Checked Then
                If optExistentesSolicitacoes.Checked Then
                    SQL &= " and exists (select 1 from EFDProdutoSolicitacao s (NOLOCK) "
                ElseIf optNaoExistentesSolicitacoes.Checked Then
                    SQL &= " and not exists (select 1 from EFDProdutoSolicitacao s (NOLOCK) "
                End If
                SQL &= " where try_convert(bigint, s.CB) = pe.EAN"
                If cmbFiltroDetalhes.Text = "Cx Entrada Na Solic =" Then
                    SQL &= " and exists (select 1 from TORROREXCaixaEntrada e with (NOLOCK)"
                    SQL &= " where" & vbTab & "e.NomeDatabaseSPED = s.NomeBuffer"
                    SQL += " AND  e.Identificacao = " & aspas(txtFiltroValor.Text.Trim) & ")"
                ElseIf cmbFiltroDetalhes.Text = "Cx Entrada Na Solic <>" Then
                    SQL &= " and not exists (select 1 from TORROREXCaixaEntrada e with (NOLOCK)"
                    SQL &= " where" & vbTab & "e.NomeDatabaseSPED = s.NomeBuffer"
                    SQL += " AND  e.Identificacao = " & aspas(txtFiltroValor.Text.Trim) & ")"
                End If
                SQL &= " and s.Status <> 'A' )"
            End If

            If cmbFiltroDetalhes.Text = "Cx Entrada Origem =" Then
                SQL += " and pe.CaixaEntrada = " & aspas(txtFiltroValor.Text.Trim)
            ElseIf cmbFiltroDetalhes.Text = "Cx Entrada Origem <>" Then
                SQL += " and pe.CaixaEntrada <> " & aspas(txtFiltroValor.Text.Trim)
            End If
            If optExcluirImpostoCerto.Checked = True And cmbFiltroDetalhes.Text <> "Imposto Certo" Then
                SQL &= " AND pe.Serie <> '990'"
            End If
            SQL &= AdicionarClausulaPermissaoCapituloUsuario(My.Settings.UsuarioLogin, "left(pe.NCM,4)")

            If cmbFiltroDetalhes.Text = "Imposto Certo" Then
                SQL &= " AND pe.Serie = '990'"

            ElseIf txtFiltroValor.Text.Trim.Length > 0 Then
                If cmbFiltroDetalhes.Text = "Medicamentos" Then
                    If Not txtFiltroValor.Text.Trim.IndexOf(",") < 0 Then
                        Dim vt() As String = txtFiltroValor.Text.Trim.Split(CChar(","))
                        Dim i As Integer
                        Dim texto As String = ""
                        For i = 0 To vt.Length - 1
                            If vt(i).Trim.Length = 0 Then
                                Continue For
                            End If


                            texto &= (aspas(vt(i).Trim.Trim("'"c)) & ",")
                        Next
                        texto = Mid(texto, 1, texto.Trim.Length - 1)
                        SQL &= " AND  pe.NCM IN (" & texto & ")"

                    Else
                        SQL &= (" AND pe.NCM LIKE " & aspas(txtFiltroValor.Text.Trim & IIf(txtFiltroValor.Text.Trim.IndexOf("%") >= 0, "", "%")))
                    End If


                ElseIf cmbFiltroDetalhes.Text = "EAN" Then
                    If txtFiltroValor.Text.Trim.IndexOf(",") >= 0 Then
                        Dim vt() As String = txtFiltroValor.Text.Trim.Split(CChar(","))
                        Dim i As Integer
                        Dim texto As String = ""
                        For i = 0 To vt.Length - 1
                            If vt(i).Trim.Length = 0 Then
                                Continue For
                            End If

                            texto &= aspas(Val(vt(i).Trim)) & ","
                        Next
                        texto = Mid(texto, 1, texto.Trim.Length - 1)
                        SQL &= " AND pe.EAN IN (" & texto & ")"

                    Else
                        SQL &= " AND pe.EAN = " & aspas(SQLDecimal(txtFiltroValor.Text.Trim))
                    End If

                ElseIf cmbFiltroDetalhes.Text = "NCM" Then
                    If txtFiltroValor.Text.Trim.IndexOf(",") >= 0 Then
                        Dim vt() As String = txtFiltroValor.Text.Trim.Split(CChar(","))
                        Dim i As Integer
                        Dim texto As String = ""
                        For i = 0 To vt.Length - 1
                            If vt(i).Trim.Length = 0 Then
                                Continue For
                            End If


                            texto &= (aspas(vt(i).Trim.Trim("'"c)) & ",")
                        Next
                        texto = Mid(texto, 1, texto.Trim.Length - 1)
                        SQL &= " AND  pe.NCM IN (" & texto & ")"

                    Else
                        SQL &= (" AND pe.NCM LIKE " & aspas(txtFiltroValor.Text.Trim & IIf(txtFiltroValor.Text.Trim.IndexOf("%") >= 0, "", "%")))
                    End If

                ElseIf cmbFiltroDetalhes.Text = "ProdutoReferencialSPED" Then
                    If txtFiltroValor.Text.Trim.IndexOf(",") >= 0 Then
                        Dim vt() As String = txtFiltroValor.Text.Trim.Split(CChar(","))
                        Dim i As Integer
                        Dim texto As String = ""
                        For i = 0 To vt.Length - 1
                            If vt(i).Trim.Length = 0 Then
                                Continue For
                            End If


                            texto &= (aspas(vt(i).Trim.Trim("'"c)) & ",")
                        Next
                        texto = Mid(texto, 1, texto.Trim.Length - 1)
                        SQL &= " AND pe.ProdutoReferencialSPED IN (" & texto & ")"

                    Else
                        SQL &= " AND pe.ProdutoReferencialSPED = " & aspas(txtFiltroValor.Text.Trim)
                    End If

                ElseIf cmbFiltroDetalhes.Text = "Descricao" Then
                    SQL &= " AND pe.Descricao LIKE " & aspas(txtFiltroValor.Text.Trim & IIf(txtFiltroValor.Text.Trim.IndexOf("%") >= 0, "", "%"))
                End If

            End If

            cmd.CommandText = SQL
            cmd.CommandTimeout = 600
            cmd.ExecuteNonQuery()

            SQL = "select f.*, "

            SQL &= " DataHoraRevisaoIntegral = (select min(DataHoraRevisaoIntegral) from EFDMatrizProdutos p with (NOLOCK) where p.capitulo+p.item = f.NCM)"

            SQL &= " from #final f with (NOLOCK)"
            SQL &= " order by EAN"
            cmd.CommandText = SQL
            cmd.CommandTimeout = 600

            dap.SelectCommand = cmd
            dap.Fill(dsFiliais, "Tabela")

            dv = New DataView(dsFiliais.Tables(0))
            dgvEAN.DataSource = dv
            FormataDataGridView(dgvEAN)

            Dim distinct As Integer = (From rows In dsFiliais.Tables(0) Select rows("NCM")).Distinct().Count()

            lblQtdeNCMGrid.Text = distinct
            lblQtdeEANGrid.Text = dgvEAN.Rows.Count
            MsgBox(lblQtdeEANGrid.Text & " registros na GRID", MsgBoxStyle.Exclamation, "MENSAGEM")
            lblMudanca.Text = ""

            If btnRetornar.Visible = False Then
                AtualizaGMUDAberta()
            End If


        Catch exDB As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & exDB.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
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

    Private Sub dgvEAN_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvEAN.CellContentDoubleClick
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Return
        End If

        If dgvEAN.Columns(e.ColumnIndex).Name.ToUpper = "NCM".ToUpper Then
            If dgvEAN.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.Trim.Length = 8 Then
                Dim ean As String = dgvEAN.Rows(e.RowIndex).Cells("EAN").Value.ToString.Trim
                Dim capitulo As String = Mid(dgvEAN.Rows(e.RowIndex).Cells("NCM").Value.ToString.Trim, 1, 4)
                Dim item As String = Mid(dgvEAN.Rows(e.RowIndex).Cells("NCM").Value.ToString.Trim, 5, 4)
                Dim referencial As String = capitulo & item
                Dim descricao As String = dgvEAN.Rows(e.RowIndex).Cells("Descricao").Value.ToString.Trim
                Dim titulo As String = ean & " - " & descricao
                Dim validado As Boolean = False
                Funcoes.btnValidar_Click(referencial, validado, capitulo, item, titulo, False, "", Diversos.ConnectionStringDB2, My.Settings.UsuarioLogin)
                If referencial.Trim.Length <> 0 Then
                    dgvEAN.Rows(e.RowIndex).Cells("ProdutoReferencialSPED").Value = referencial
                    dgvEAN.Rows(e.RowIndex).Cells("Salvar").Value = "SIM"
                Else
                    MsgBox("Não Localizado Nenhum Referencial Para o NCM Selecionado!", MsgBoxStyle.Information, "MENSAGEM")
                End If
            End If
        End If

        If dgvEAN.Columns(e.ColumnIndex).Name.ToUpper = "Descricao".ToUpper Then
            If dgvEAN.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.Trim.Length = 0 Then
                Return
            End If
            Dim u As String = InputBox("Entre parte da Descrição:", "Pesquisar Industria/Status Industria", dgvEAN.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.Trim)
            If u.Trim.Length = 0 Then Return
            Using telaPesquisaEANNCM As New frmManutencaoReferenciaisEAN
            With telaPesquisaEANNCM
                .DashboardCampo = "Solicitacao"
                .DashboardFiltroEAN = u.Trim
                .ShowDialog()
                If (.SolicitacaoRetornoNCM.Trim.Length + .SolicitacaoRetornoProdutoReferencialSPED.Trim.Length) <> 0 Then
                    dgvEAN.Rows(e.RowIndex).Cells("NCM").Value = .SolicitacaoRetornoNCM.Trim
                    dgvEAN.Rows(e.RowIndex).Cells("ProdutoReferencialSPED").Value = .SolicitacaoRetornoProdutoReferencialSPED.Trim
                    dgvEAN.Rows(e.RowIndex).Cells("Salvar").Value = "SIM"
                End If

            End With
            End Using
        End If
    End Sub

    Private Sub dgvEAN_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvEAN.CellEnter
        Dim ds As New DataSet
        Dim ds2 As New DataSet
        Dim dap As New OleDb.OleDbDataAdapter
        Dim SQL As String = ""

        Try
            dgvDetalhes.Columns.Clear()
            dgvDicas.Columns.Clear()
            dgvUF.Columns.Clear()
            lblOBS.Text = ""
            lblUF.Text = ""
            lblTIPI.Text = ""

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "SELECT"
            SQL &= (" CNPJCPFEmitente, RazaoSocialEmitente, CaixaEntrada, ProdutoEmitente, EAN, NCM, Serie, NumeroNFE, Origem,")
            SQL &= " MotivoEmissaoPrilaVo = case"
            SQL &= " when Serie = '999' then 'Comercio p/ Status Industria'"
            SQL &= " when Serie = '998' then 'Migracao da _COLECAO'"
            SQL &= " when Serie = '997' then 'Não Existia Comercio e/ou Industria'"
            SQL &= " when Serie = '996' then 'Produtos  referenciais Proprios - Sem EANs do Fabricante'"
            SQL &= " when Serie = '995' then 'FLV - referenciais Proprios'"
            SQL &= " when Serie = '990' then 'Solicitação Imposto Certo'"
            SQL &= " else '' end"
            SQL &= " FROM EFDProdutoEmitente WITH (NOLOCK)"
            SQL += " WHERE EAN =" & aspas(dgvEAN.Rows(e.RowIndex).Cells("EAN").Value.ToString.Trim)
            cmd.CommandText = SQL
            dap.SelectCommand = cmd
            dap.Fill(ds, "Tabela")
            dgvDetalhes.DataSource = ds
            dgvDetalhes.DataMember = "Tabela"
            FormataDataGridView(dgvDetalhes)

            SQL = "select distinct ProdutoReferencialSPED = Produto, UF"
            SQL &= " from  EFDMatrizProdutosSefaz (NOLOCK)"
            SQL &= (" where left(Produto,8) = " & aspas(dgvEAN.Rows(e.RowIndex).Cells("NCM").Value.ToString.Trim))
            SQL &= " order by Produto, UF"
            cmd.CommandText = SQL
            dap.SelectCommand = cmd
            dap.Fill(ds2, "TabelaDicas")
            dgvDicas.DataSource = ds2
            dgvDicas.DataMember = "TabelaDicas"
            FormataDataGridView(dgvDicas)

        Catch exDB As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & exDB.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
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

End Class
