' Handles the federal reference matrix screen: it loads a product list from an Excel sheet into
' DataGridView2, shows the reference details of the row entered in DataGridView1, and applies the
' rows selected in DataGridView1 to production. Applying runs in a fixed order. A permission check
' and a selection check come first, then GeraHistoricoAlteracoesReferenciais writes the change
' history; only if it returns True do two Funcoes.MergeTabelasComPK calls run, for
' EFDMatrizProdutos and then EFDMatrizProdutosFederal. Last, the matching ImpostoSolicitacao rows
' are marked as applied. The selected rows of DataGridView1 feed every step, and the last step
' uses the form-level DB, cmd and SQL.
Partial Public Class frmMatrizFederal
    Inherits System.Windows.Forms.Form


#Region "Declaracoes"

#End Region

    Private Sub btnMultiplos_Click(sender As System.Object, e As System.EventArgs) Handles btnMultiplos.Click

        openFileDialog.Filter = "Planilha Excel|*.xls;*.xlsx"

        LimpaGrid()


        ' The DataSource is released before Rows.Clear because a bound DataGridView throws when
        ' its rows are cleared directly.
        Me.DataGridView2.DataSource = Nothing
        Me.DataGridView2.Rows.Clear()
        Me.DataGridView2.Columns.Clear()
        ' The mark of a list read before goes with it, so that a search does not take the empty
        ' grid for that list.
        If txtNCM.Text.Trim = "<multiplos>" Then txtNCM.Text = ""


        Dim pathPlanilha As String = ""

        ' On Cancel nothing is read and control falls through to the row check at the end, which
        ' finds the emptied grid.
        If openFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            pathPlanilha = openFileDialog.FileName

            Dim msguser As String =
                "Deseja Importar para a Grid os Dados da Panilha como especificado:" & vbCrLf
            msguser &= vbCrLf & "Origem: " & pathPlanilha
            msguser &= vbCrLf & "Dados na Aba: [Plan1$]"
            msguser &= vbCrLf & "Excel Versão: 2007"
            msguser &= vbCrLf & vbCrLf & "Continua?"
            ' Answering No leaves the method at once, so the final row check is skipped and the
            ' grid stays empty.
            If MsgBox(msguser, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

            '-- Preparando Importação
            Dim providerExcel As String = Funcoes.RetornaProviderExcel(pathPlanilha)
            ' The sheet name is fixed as Plan1, the same name shown in the confirmation message,
            ' and every column of that sheet is selected.
            Dim dataAdapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("SELECT plan.* FROM [Plan1$] as plan", providerExcel)
            Dim dTableExcel As DataTable = New DataTable

            Try

                '-- Tenta importar via OLEDB; se falhar, importa com o OpenXml
                Try
                    dataAdapter.Fill(dTableExcel)
                Catch ex As Exception
                    ' The fallback importer fills the same DataTable that the failed OLE DB Fill
                    ' was given.
                    Try
                        Dim exportarExcel3 As New TORROREXFuncoes.ExportarExcelUsingOpenXml
                        exportarExcel3.ImportExcel(dTableExcel, pathPlanilha, Nothing, Nothing)
                    Catch ex3 As Exception
                        ' Only the OpenXml error's message goes on to the outer handler, so the
                        ' user sees that message and not the OLE DB one.
                        Throw New Exception(ex3.Message)
                    End Try

                End Try


                Me.DataGridView2.DataSource = dTableExcel

                ' The grid ends up bound to the table's DefaultView, so any sort or filter on that
                ' view shows in the grid.
                Me.DataGridView2.DataSource = dTableExcel.DefaultView

                ' Null cells display as empty text.
                Me.DataGridView2.DefaultCellStyle.NullValue = ""


                ' Only the last column fills the leftover width and every other column sizes to
                ' its visible cells. With three columns, 0 and 1 get DisplayedCells and 2 gets
                ' Fill; with no columns the loop does not run.
                For i As Integer = 0 To Me.DataGridView2.ColumnCount - 1

                    If i = Me.DataGridView2.ColumnCount - 1 Then
                        Me.DataGridView2.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    Else
                        Me.DataGridView2.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    End If
                Next

                Me.DataGridView2.ScrollBars = ScrollBars.Both

                Me.DataGridView2.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                Me.DataGridView2.AllowUserToAddRows = False
                Me.DataGridView2.AllowUserToDeleteRows = False
                Me.DataGridView2.AllowUserToResizeColumns = True
                Me.DataGridView2.AllowUserToResizeRows = False
                Dim style2 As New DataGridViewCellStyle()
                style2.BackColor = Color.FromArgb(216, 228, 248)                    '-- Deixa as Cores do Grid de Acordo com o Sistema
                Me.DataGridView2.AlternatingRowsDefaultCellStyle = style2

                Me.DataGridView2.MultiSelect = False
                Me.DataGridView2.ReadOnly = True
                Me.DataGridView2.SelectionMode = DataGridViewSelectionMode.CellSelect
                Me.DataGridView2.RowHeadersVisible = False

            Catch ex As Exception
                ' Any failure from either reader lands here before the grid is bound, so the grid
                ' stays empty.
                MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            End Try
        End If


        ' Runs even when the dialog is cancelled or the read fails. The grid was emptied above, so
        ' in those cases it has no rows and txtNCM is left as set above.
        If Me.DataGridView2.Rows.Count <> 0 Then
            txtNCM.Text = "<multiplos>"
        End If

    End Sub

    Private Sub DataGridView1_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter

        ' The detail fields are cleared first, so a header row or a failed lookup leaves them
        ' blank instead of showing the previous product.
        lblDescricaoCapitulo.Text = ""

        lblDescricaoItem.Text = ""

        lblBebida.Text = ""

        txtOBS.Text = ""

        lblDataHoraRevisaoIntegral.Text = ""


        ' A negative RowIndex has no data row to read.
        If e.RowIndex < 0 Then Exit Sub

        ' A new MatrizProdutos is created on every row entry.
        Dim mProdutos As New MatrizProdutos(ConnectionStringRFDCAT)

        ' The trimmed Produto cell is the lookup key, and the five detail fields are passed along
        ' with it.
        mProdutos.SelectReferencial(DataGridView1.Rows(e.RowIndex).Cells("Produto").Value.ToString.Trim,
                                                 lblDescricaoCapitulo.Text,
                                                 lblDescricaoItem.Text,
                                                 lblBebida.Text,
                                                 txtOBS.Text,
                                                 lblDataHoraRevisaoIntegral.Text)


    End Sub

    Private Sub btnAplicarParaProducao_Click(sender As System.Object, e As System.EventArgs) Handles btnAplicarParaProducao.Click


        ' Without this permission flag the method stops before any database work.
        If Not MatrizAplicarProducaoFederal Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Não Existem Referenciais Selecionados para Aplicar na Produção.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' vbNo is the same value as MsgBoxResult.No.
        If MsgBox("Deseja Aplicar as Alterações para o ambiente de Produção?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = vbNo Then Exit Sub

        ' This outer handler catches failures from the two merge calls; the ImpostoSolicitacao
        ' update has its own handler below.
        Try

            '-- Este Script é Usado Tanto para Atualizacao quanto para Exclusao

            If Not GeraHistoricoAlteracoesReferenciais() Then Exit Sub

            ' The insert script is built once and reused by both merge scripts, each of which
            ' creates its own #tProduto.
            Dim produtosSelecionados As String = ""

            Dim mergetProducao As String = ""
            Dim mergetProducao2 As String = ""


            produtosSelecionados &= " create table #tProduto ( Produto varchar(25) )" & vbCrLf

            ' One insert is added per selected row. Two selected products give the create
            ' statement followed by two inserts.
            For l = 0 To DataGridView1.SelectedRows.Count - 1

                produtosSelecionados += " insert #tProduto(Produto) values (" & _
                                       Funcoes.aspas(DataGridView1.SelectedRows(l).Cells("Produto").Value.ToString.Trim) & _
                                       ")" & vbCrLf


            Next


            '-- Merge das tabelas de produção a partir dos produtos selecionados
            mergetProducao = " BEGIN TRAN" & vbCrLf
            mergetProducao &= produtosSelecionados
            ' #tFinal copies the current RFDCAT rows of the selected products, read with NOLOCK.
            mergetProducao &= " select * into #tFinal " & _
                              " from [RFDCAT].[dbo].[EFDMatrizProdutos] p (NOLOCK)" & vbCrLf
            mergetProducao &= " where exists (select 1 from #tProduto t where t.Produto = p.Produto)" & vbCrLf


            ' The copied rows are stamped with the current server time and the login from
            ' My.Settings before they are handed on.
            mergetProducao += " update  #tFinal set DataHoraAlteracao = GETDATE(), UsuarioAlteracao = " & _
                                                         Funcoes.aspas(My.Settings.UsuarioLogin)


            ' This string holds only the COMMIT for the BEGIN TRAN that opens mergetProducao.
            mergetProducao2 &= " COMMIT TRAN" & vbCrLf

            ' The call gets ConnectionStringDB2, the RFDCAT table name, #tFinal and both scripts;
            ' its trailing arguments differ from the Federal call only in the FlagProducao values.
            Funcoes.MergeTabelasComPK(ConnectionStringDB2, "[RFDCAT].[dbo].[EFDMatrizProdutos]", "#tFinal", "EFDMatrizProdutos", "", "", "", mergetProducao, mergetProducao2, False)

            ' The "=" starts a fresh script, reusing only the product inserts.
            mergetProducao = " BEGIN TRAN" & vbCrLf
            mergetProducao &= produtosSelecionados
            mergetProducao &= " select * into #tFinal " & _
                              " from [RFDCAT].[dbo].[EFDMatrizProdutosFederal] f (NOLOCK)" & vbCrLf
            mergetProducao &= " where exists (select 1 from #tProduto t where t.Produto = f.Produto)" & vbCrLf


            mergetProducao += " update  #tFinal set DataHoraAlteracao = GETDATE(), UsuarioAlteracao = " & _
                                                         Funcoes.aspas(My.Settings.UsuarioLogin)

            ' The "=" also resets the second script. Its first step sets flagProducao to 'S' on
            ' the RFDCAT Federal rows of the selected products.
            mergetProducao2 = " update [RFDCAT].[dbo].[EFDMatrizProdutosFederal] SET flagProducao = 'S'"
            mergetProducao2 &= " where exists (select 1 from #tProduto t where [RFDCAT].[dbo].[EFDMatrizProdutosFederal].Produto = t.Produto)" & vbCrLf

            ' Names without a database prefix resolve in the database the connection opens. The
            ' revision stamp is cleared for every product sharing the first eight characters of a
            ' selected one, so selecting 12345678AB also clears 12345678CD.
            mergetProducao2 &= " update EFDMatrizProdutos set "
            mergetProducao2 &= " DataHoraRevisaoIntegral = NULL,"
            mergetProducao2 &= " UsuarioRevisaoIntegral = NULL "
            mergetProducao2 &= " where exists (select 1 from #tProduto t where left(EFDMatrizProdutos.Produto,8) = left(t.Produto,8) )" & vbCrLf


            ' This delete has no #tProduto filter. It removes every Federal row whose Produto and
            ' VigenciaInicio pair no longer exists in RFDCAT.
            mergetProducao2 &= " delete EFDMatrizProdutosFederal"
            mergetProducao2 &= " where not exists (select 1 from [RFDCAT].[dbo].[EFDMatrizProdutosFederal] orig"
            mergetProducao2 &= " where" & vbTab & "orig.Produto = EFDMatrizProdutosFederal.Produto"
            mergetProducao2 &= " and" & vbTab & vbTab & "orig.VigenciaInicio = EFDMatrizProdutosFederal.VigenciaInicio )" & vbCrLf

            ' The Sefaz rows are matched on UF as well as Produto and VigenciaInicio, again across
            ' the whole table.
            mergetProducao2 &= " delete EFDMatrizProdutosSefaz"
            mergetProducao2 &= " where not exists (select 1 from [RFDCAT].[dbo].[EFDMatrizProdutosSefaz] orig"
            mergetProducao2 &= " where" & vbTab & "orig.Produto = EFDMatrizProdutosSefaz.Produto"
            mergetProducao2 &= " and" & vbTab & vbTab & "orig.UF = EFDMatrizProdutosSefaz.UF"
            mergetProducao2 &= " and" & vbTab & vbTab & "orig.VigenciaInicio = EFDMatrizProdutosSefaz.VigenciaInicio )" & vbCrLf

            ' Products are removed when their Produto no longer exists in RFDCAT at all.
            mergetProducao2 &= " delete EFDMatrizProdutos"
            mergetProducao2 &= " where not exists (select 1 from [RFDCAT].[dbo].[EFDMatrizProdutos] orig"
            mergetProducao2 &= " where orig.Produto = EFDMatrizProdutos.Produto )" & vbCrLf

            ' A single COMMIT ends the transaction covering both scripts of this merge.
            mergetProducao2 &= " COMMIT TRAN" & vbCrLf

            Funcoes.MergeTabelasComPK(ConnectionStringDB2, "[RFDCAT].[dbo].[EFDMatrizProdutosFederal]", "#tFinal", "EFDMatrizProdutosFederal", "FlagProducao", "FlagProducao", "", mergetProducao, mergetProducao2, False)

            ' Errors here show a message and leave the method, skipping the success message, while
            ' the merges above have already run.
            Try

                DB.ConnectionString = ConnectionStringDB2
                cmd.Connection = DB
                ' The command waits up to 180 seconds.
                cmd.CommandTimeout = 180

                If DB.State = ConnectionState.Closed Then DB.Open()

                ' The "=" discards any earlier form-level SQL. #tProduto1 is built from the same
                ' selected rows.
                SQL = " create table #tProduto1 ( Produto varchar(25) )" & vbCrLf

                For k = 0 To DataGridView1.SelectedRows.Count - 1

                    SQL += " insert #tProduto1(Produto) values (" & _
                                           Funcoes.aspas(DataGridView1.SelectedRows(k).Cells("Produto").Value.ToString.Trim) & _
                                           ")" & vbCrLf


                Next


                ' Only solicitations whose ProdutoReferencialSPED is selected and whose flag is
                ' still 0 are stamped, so running it again keeps the first stamp.
                SQL &= " Update ImpostoSolicitacao" & vbCrLf
                SQL &= " set FlagFederalAplicadoProducao = 1" & vbCrLf
                SQL &= " ,DataHoraFederalAplicadoProducao = GETDATE()" & vbCrLf
                SQL += " ,UsuarioAtendimentoFederalAplicadoProducao = " & Funcoes.aspas(
            My.Settings.UsuarioLogin)

                SQL += " where exists (select 1 from #tProduto1 t where t.Produto = ImpostoSolicitacao.ProdutoReferencialSPED )" & vbCrLf
                SQL += " and FlagFederalAplicadoProducao = 0 " & vbCrLf
                ' The period filter applies only when both Ano and Mes are non-empty; if either is
                ' empty, open rows of every period are stamped.
                If ImpostoSolicitacaoAno.Trim.Length <> 0 And ImpostoSolicitacaoMes.Trim.Length <> 0 Then
                    SQL += " and Ano =  " & Funcoes.aspas(ImpostoSolicitacaoAno) & vbCrLf
                    SQL += " and Mes =  " & Funcoes.aspas(ImpostoSolicitacaoMes) & vbCrLf
                End If


                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

            Catch ex As OleDb.OleDbException

                MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub

            Catch ex As Exception

                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub

            Finally
                ' The Finally also runs on the Exit Sub paths above, so the connection is closed
                ' either way.
                If DB.State = ConnectionState.Open Then DB.Close()

            End Try

            MsgBox("Processamento Efetuado Com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")

        Catch ex As Exception

            MsgBox("Mensagem Database: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub

        End Try

    End Sub

    ''' <summary>
    ''' Returns True once the history rows are inserted. On any error it shows a message and returns
    ''' False, which makes the caller stop before merging. It uses its own connection, so its temp
    ''' tables live only in that session.
    ''' </summary>
    Function GeraHistoricoAlteracoesReferenciais() As Boolean

        Dim conn2 As New OleDb.OleDbConnection

        Try

            Dim cmd2 As New OleDb.OleDbCommand
            Dim SQL2 As String = ""


            conn2.ConnectionString = ConnectionStringDB2


            cmd2.Connection = conn2
            ' A timeout of 0 makes the commands wait without limit.
            cmd2.CommandTimeout = 0

            If conn2.State = ConnectionState.Closed Then conn2.Open()

            ' The time is taken once, so the inserted timestamp and the same-day check below use
            ' the same value.
            Dim agora As DateTime = DateTime.Now

            Dim tabelaReferencial As String = "EFDMatrizProdutosFederal"


            ' diccGrid supplies the display description of each column name for the log text.
            Dim diccGrid As New TORROREXFuncoes.Produtos(ConnectionStringRFDCAT, "", "")

            SQL2 = " create table #tReferenciaisAlterados ( Produto varchar(25), VigenciaInicio smalldatetime, VigenciaFinal smalldatetime)" & vbCrLf

            ' Each selected row adds one insert carrying its product and both validity dates,
            ' formatted through Funcoes.SQLDate.
            For Each linha As DataGridViewRow In DataGridView1.SelectedRows

                Dim Produto As String = linha.Cells("Produto").Value.ToString.Trim

                Dim VigenciaInicio As String = linha.Cells("VigenciaInicio").Value.ToString.Trim

                Dim VigenciaFinal As String = linha.Cells("VigenciaFinal").Value.ToString.Trim

                SQL2 += " insert #tReferenciaisAlterados(Produto, VigenciaInicio, VigenciaFinal) values (" & _
                                   Funcoes.aspas(Produto) & _
                                   "," & Funcoes.SQLDate(VigenciaInicio, "S", "DATE") & _
                                   "," & Funcoes.SQLDate(VigenciaFinal, "S", "DATE") & _
                                   ")" & vbCrLf


            Next

            cmd2.CommandText = SQL2
            cmd2.ExecuteNonQuery()


            ' Buscando o Estado dos Dados na Producao Antes da Alteracao de Cada Produto Alterado
            SQL2 = " SELECT * into #ReferencialEntrandoEmProducao "
            ' The incoming state is read from RFDCAT and matched on Produto and both validity
            ' dates.
            SQL2 &= " FROM [RFDCAT].[dbo].[" & tabelaReferencial & "] s (NOLOCK)"
            SQL2 &= " WHERE EXISTS ( SELECT 1 FROM #tReferenciaisAlterados t "
            SQL2 &= "        WHERE  s.Produto = t.Produto "
            SQL2 &= "        AND    s.VigenciaInicio = t.VigenciaInicio "
            SQL2 &= "        AND    s.VigenciaFinal = t.VigenciaFinal "
            SQL2 &= " )"
            SQL2 &= vbCrLf

            SQL2 &= " SELECT * into #ReferencialEmProducao "
            ' The current production state is read from MYGASGER with the same three-key match.
            SQL2 &= " FROM [MYGASGER].[dbo].[" & tabelaReferencial & "] s (NOLOCK)" & vbCrLf
            SQL2 &= " WHERE EXISTS ( SELECT 1 FROM #tReferenciaisAlterados t "
            SQL2 &= "        WHERE  s.Produto = t.Produto "
            SQL2 &= "        AND    s.VigenciaInicio = t.VigenciaInicio "
            SQL2 &= "        AND    s.VigenciaFinal = t.VigenciaFinal "
            SQL2 &= " )"

            cmd2.CommandText = SQL2
            cmd2.ExecuteNonQuery()


            SQL2 = " create table #LogAlteracao ("
            SQL2 &= " Produto varchar(25), "
            SQL2 &= " TipoAlteracao char(1), "
            SQL2 &= " DescricaoAlteracao varchar(max))"

            cmd2.CommandText = SQL2
            cmd2.ExecuteNonQuery()

            ' 'V' rows are incoming rows with no production row of the same three keys, that is, a
            ' new validity period. Each description holds both dates formatted dd/MM/yyyy.
            SQL2 = " INSERT #LogAlteracao ("
            SQL2 &= " Produto, "
            SQL2 &= " TipoAlteracao, "
            SQL2 &= " DescricaoAlteracao) "
            SQL2 &= "SELECT "
            SQL2 &= " Produto = n.Produto, "
            SQL2 += " TipoAlteracao = " & Funcoes.aspas("V") & ","
            SQL2 += " DescricaoAlteracao = " & Funcoes.aspas("Nova Vigência ") & " + convert(varchar, format(VigenciaInicio,'dd/MM/yyyy')) + ' - ' + convert(varchar, format(VigenciaFinal,'dd/MM/yyyy')) "
            SQL2 &= " FROM #ReferencialEntrandoEmProducao n "
            SQL2 &= " WHERE NOT EXISTS ( "
            SQL2 &= "        SELECT 1 FROM #ReferencialEmProducao a "
            SQL2 &= "        WHERE  a.Produto        = n.Produto "
            SQL2 &= "        AND    a.VigenciaInicio = n.VigenciaInicio "
            SQL2 &= "        AND    a.VigenciaFinal  = n.VigenciaFinal "
            SQL2 &= " )"

            cmd2.CommandText = SQL2
            cmd2.ExecuteNonQuery()

            ' Buscando em Quais Colunas Existem Diferencas Para Cada Produto Alterado
            Dim ForaAuditoria1 As String = "FlagProducao,UsuarioAlteracao, DataHoraAlteracao, GerarLog "
            ' Column names of the reference table are read from sys.columns in the connection's
            ' database, in column order.
            SQL2 = "SELECT name FROM sys.columns WHERE object_name(object_id) = " & Funcoes.aspas(tabelaReferencial) & "  order by column_id"

            cmd2.CommandText = SQL2
            Dim dSet As New DataSet
            Dim da As New OleDb.OleDbDataAdapter

            da.SelectCommand = cmd2

            da.Fill(dSet, "ColunasParaComparar")

            For Each df As DataRow In dSet.Tables(0).Rows

                Dim nomeCampo As String = df.Item("name").ToString.Trim

                ' The description is looked up for every column, including the ones skipped by the
                ' test below.
                Dim descricaoCampo As String = diccGrid.DicionarioColunasGridFederal(nomeCampo)

                ' The test is a substring search in the list of excluded columns. Any column whose
                ' name appears inside that text, such as one named Flag inside FlagProducao, is
                ' skipped as well.
                If ForaAuditoria1.Trim.ToUpper.IndexOf(nomeCampo.ToUpper) = -1 Then

                    ' Adds one 'T' row per product whose matched rows differ in this column. Under
                    ' SQL's <> rule, a change to or from NULL produces no row.
                    SQL2 = " INSERT #LogAlteracao ("
                    SQL2 &= " Produto, "
                    SQL2 &= " TipoAlteracao, "
                    SQL2 &= " DescricaoAlteracao) "
                    SQL2 &= "SELECT "
                    SQL2 &= " Produto = n.Produto, "
                    SQL2 += " TipoAlteracao = " & Funcoes.aspas("T") & ","
                    SQL2 += " DescricaoAlteracao = " & Funcoes.aspas(descricaoCampo)
                    SQL2 &= " FROM #ReferencialEntrandoEmProducao n "
                    SQL2 &= " INNER JOIN #ReferencialEmProducao a "
                    SQL2 &= " ON     a.Produto        = n.Produto "
                    SQL2 &= " AND    a.VigenciaInicio = n.VigenciaInicio "
                    SQL2 &= " AND    a.VigenciaFinal  = n.VigenciaFinal "
                    SQL2 &= " WHERE "
                    SQL2 &= " a." & nomeCampo & " <> n." & nomeCampo
                    SQL2 &= " GROUP BY n.Produto "

                    cmd2.CommandText = SQL2
                    cmd2.ExecuteNonQuery()

                End If

            Next

            ' STRING_AGG merges each product's descriptions per change type with '|'. Changes in
            ' columns A and B give one 'T' row reading A|B.
            SQL2 = "SELECT "
            SQL2 &= " Produto, "
            SQL2 &= " TipoAlteracao,"
            SQL2 &= " DescricaoAlteracao = STRING_AGG(DescricaoAlteracao,'|') "
            SQL2 &= " INTO #LogAlteracaoFinal "
            SQL2 &= " FROM #LogAlteracao "
            SQL2 &= " GROUP BY Produto, TipoAlteracao "

            cmd2.CommandText = SQL2
            cmd2.ExecuteNonQuery()

            ' History rows are written with TipoImposto 'F' and the timestamp taken at the start.
            SQL2 = " INSERT EFDMatrizProdutosHistoricoAlteracoes ("
            SQL2 &= " DataHoraAlteracao, "
            SQL2 &= " Produto, "
            SQL2 &= " TipoImposto, "
            SQL2 &= " TipoAlteracao, "
            SQL2 &= " DescricaoAlteracao) "
            SQL2 &= "SELECT "
            SQL2 &= " DataHoraAlteracao = " & Funcoes.SQLDate(CStr(agora), "S", "datetime") & ","
            SQL2 &= " Produto, "
            SQL2 += " TipoImposto = " & Funcoes.aspas("F") & ","
            SQL2 &= " TipoAlteracao,"
            SQL2 &= " DescricaoAlteracao "
            SQL2 &= " FROM #LogAlteracaoFinal l "
            ' The check looks only for a 'V' row. Once a product has a 'V' history row for 'F' on
            ' this day, both its 'V' and 'T' rows are skipped.
            SQL2 &= " WHERE NOT EXISTS ( "
            SQL2 &= "        SELECT 1 FROM EFDMatrizProdutosHistoricoAlteracoes h with (NOLOCK) "
            SQL2 &= "        WHERE  h.Produto       = l.Produto "
            SQL2 &= "        AND    CONVERT(DATE,h.DataHoraAlteracao) = " & Funcoes.SQLDate(CStr(agora), "S", "DATE")
            SQL2 += "        AND    h.TipoImposto   = " & Funcoes.aspas("F")
            SQL2 += "        AND    h.TipoAlteracao = " & Funcoes.aspas("V")
            SQL2 &= " )"

            cmd2.CommandText = SQL2
            cmd2.ExecuteNonQuery()


            Return True

        Catch ex As Exception

            MsgBox("Erro ao gerar o Histórico de Alteração dos Referenciais: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False

        Finally
            ' Disposing the connection ends its session and the temp tables built above.
            conn2.Dispose()

        End Try



    End Function

End Class
