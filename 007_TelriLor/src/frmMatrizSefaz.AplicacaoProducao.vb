' Imports an Excel sheet into DataGridView2, shows details of the referential row entered in
' DataGridView1, and publishes the referentials selected in DataGridView1 to production.
' Publishing runs in a fixed order: it copies the tag tables, logs the differences through
' GeraHistoricoAlteracoesReferenciais, merges the selected staging rows through
' Funcoes.MergeTabelasComPK, and finally flags the matching ImpostoSolicitacao rows. The steps
' share the selected grid rows, ConnectionStringDB2, the login in My.Settings.UsuarioLogin and the
' form-level DB and cmd objects. SQL temp tables are used throughout, and each one only lives as
' long as the session that created it, so the batches that use a temp table run on one open
' connection.
Imports TORROREXFuncoes
Imports System.Windows.Forms

Partial Public Class frmMatrizSefaz
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the first sheet, [Plan1$], of a chosen .xls or .xlsx file into DataGridView2. It tries
    ''' an OLE DB query first and falls back to ExportarExcelUsingOpenXml when that throws. If rows
    ''' are loaded, txtNCM is set to "&lt;multiplos&gt;".
    ''' </summary>
    Private Sub btnMultiplos_Click(sender As Object, e As EventArgs) Handles btnMultiplos.Click

        openFileDialog.Filter = "Planilha Excel|*.xls;*.xlsx"

        ' Both grids are reset before the dialog opens, so cancelling the dialog or answering No
        ' still leaves DataGridView2 empty.
        LimpaGrid()

        ' The data source must be detached before Rows.Clear, because clearing the rows of a bound
        ' DataGridView throws InvalidOperationException.
        DataGridView2.DataSource = Nothing
        DataGridView2.Rows.Clear()
        DataGridView2.Columns.Clear()

        Dim FileFullName As String = ""

        If openFileDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            FileFullName = openFileDialog.FileName

            Dim Msg As String = "Deseja Importar para a Grid os Dados da Panilha como especificado:" & vbCrLf
            Msg = Msg & vbCrLf & "Origem: " & FileFullName
            Msg = Msg & vbCrLf & "Dados na Aba: [Plan1$]"
            Msg = Msg & vbCrLf & "Excel Versão: 2007"
            Msg = Msg & vbCrLf & vbCrLf & "Continua?"

            If MsgBox(Msg, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

            ' The provider string comes from Funcoes.RetornaProviderExcel, built from the file
            ' path alone.
            Dim conex As String = Funcoes.RetornaProviderExcel(FileFullName)

            ' No connection is opened here; Fill opens and closes it itself.
            Dim ABC As New System.Data.OleDb.OleDbDataAdapter("SELECT plan.* FROM [Plan1$] as plan", conex)
            Dim dt As New System.Data.DataTable

            Try
                Try
                    'Pega os Primeiros registros para ver se o Arquivo é do tipo XLS ou XLSX(caso não der certo em XLS)
                    ABC.Fill(dt)

                Catch ex As Exception
                    ' The fallback fills the same dt, so the binding below does not depend on
                    ' which reader succeeded.
                    Try
                        'Importando o Excel usando a Lib OpenXML
                        Dim obj As New ExportarExcelUsingOpenXml
                        obj.ImportExcel(dt, FileFullName, Nothing, Nothing)

                    Catch ex2 As Exception
                        ' Only the message of the OpenXML failure is passed on, so the outer
                        ' handler reports that error and the first OLE DB error is not shown.
                        Throw New Exception(ex2.Message)

                    End Try
                End Try

                DataGridView2.DataSource = dt

                ' The grid is bound to the DefaultView, replacing the assignment just above, so
                ' later sorting in the grid works through that view.
                DataGridView2.DataSource = dt.DefaultView
                ' DBNull cells display as blank text instead of the default null representation.
                DataGridView2.DefaultCellStyle.NullValue = ""

                'Setando Formação da Grid
                For Col As Integer = 0 To DataGridView2.ColumnCount - 1
                    'Deixando o Tamanho da ultima Coluna mais Flexível
                    If Col = DataGridView2.ColumnCount - 1 Then
                        ' The last column fills the remaining width, while every other column
                        ' sizes to the cells currently displayed.
                        DataGridView2.Columns(Col).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    Else
                        DataGridView2.Columns(Col).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    End If
                Next

                DataGridView2.ScrollBars = ScrollBars.Both
                DataGridView2.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                ' The grid is display-only: no add or delete row, one selected cell at a time, and
                ' alternate rows tinted light blue.
                DataGridView2.AllowUserToAddRows = False
                DataGridView2.AllowUserToDeleteRows = False
                DataGridView2.AllowUserToResizeColumns = True
                DataGridView2.AllowUserToResizeRows = False
                Dim objlinha As New DataGridViewCellStyle
                objlinha.BackColor = Color.FromArgb(216, 228, 248)
                DataGridView2.AlternatingRowsDefaultCellStyle = objlinha
                DataGridView2.MultiSelect = False
                DataGridView2.ReadOnly = True
                DataGridView2.SelectionMode = DataGridViewSelectionMode.CellSelect
                DataGridView2.RowHeadersVisible = False

            Catch ex As Exception
                ' A failure in either reader ends here with a message, and the grid keeps whatever
                ' binding it reached.
                MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            End Try


        End If

        ' When nothing was loaded, txtNCM keeps its previous text.
        If DataGridView2.Rows.Count <> 0 Then txtNCM.Text = "<multiplos>"

    End Sub

    ''' <summary>
    ''' Refreshes the detail labels for the row being entered. All five labels are blanked first, so
    ''' a header event (RowIndex below zero) or a row without a Produto value leaves them empty.
    ''' </summary>
    Private Sub DataGridView1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.RowEnter

        lblDescricaoCapitulo.Text = ""
        lblDescricaoItem.Text = ""
        lblOBS.Text = ""
        lblBebida.Text = ""
        lblDataHoraRevisaoIntegral.Text = ""

        If e.RowIndex < 0 Then Exit Sub
        If DataGridView1.Rows(e.RowIndex).Cells("Produto").Value Is Nothing Then Exit Sub

        ' OBS is read with ToString, so the OBS column must exist in DataGridView1 and hold a
        ' non-Nothing value on any row that has a Produto.
        lblOBS.Text = DataGridView1.Rows(e.RowIndex).Cells("OBS").Value.ToString().Trim()

        Dim objMatriz As New MatrizProdutos(ConnectionStringRFDCAT)
        ' Label Text properties are passed as arguments. If the matching parameters are ByRef, VB
        ' copies the values back into those properties after the call, which is how the labels can
        ' be filled from here.
        objMatriz.SelectReferencial(DataGridView1.Rows(e.RowIndex).Cells("Produto").Value.ToString().Trim(), lblDescricaoCapitulo.Text, lblDescricaoItem.Text, lblBebida.Text, Nothing, lblDataHoraRevisaoIntegral.Text)

    End Sub

    ''' <summary>
    ''' Publishes the selected referentials. The user needs the MatrizAplicarProducaoSefaz
    ''' permission, at least one selected row, and a Yes answer before anything runs.
    ''' </summary>
    Private Sub btnAplicarParaProducao_Click(sender As Object, e As EventArgs) Handles btnAplicarParaProducao.Click

        If MatrizAplicarProducaoSefaz = False Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        ElseIf DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Não Existem Referenciais Selecionados para Aplicar na Produção.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Aplicar as Alterações para o ambiente de Produção?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Try
            ' This connection is local and used only for the two tag copies. A CommandTimeout of 0
            ' makes the commands wait without limit.
            Dim DBTags As New OleDb.OleDbConnection
            Dim cmdTags As New OleDb.OleDbCommand
            Dim strSQLDB2 As String = ""

            DBTags.ConnectionString = ConnectionStringDB2
            cmdTags.Connection = DBTags
            cmdTags.CommandTimeout = 0

            Try
                If DBTags.State = ConnectionState.Closed Then DBTags.Open()

                'Atualizando as Tags do Banco de Produção
                strSQLDB2 = " BEGIN TRAN"
                ' Every row of production EFDTag is replaced with the full RFDCAT copy inside one
                ' transaction, whichever rows are selected. The unqualified name resolves in the
                ' database of ConnectionStringDB2.
                strSQLDB2 += " delete EFDTag"
                strSQLDB2 += " insert EFDTag (Tag) "
                strSQLDB2 += " select Tag from RFDCAT.dbo.EFDTag (NOLOCK)"
                strSQLDB2 += " COMMIT TRAN"
                cmdTags.CommandText = strSQLDB2
                cmdTags.ExecuteNonQuery()

                strSQLDB2 = " BEGIN TRAN"
                ' Product-to-tag links are copied the same way, again for all products and not
                ' just the selected ones.
                strSQLDB2 += " delete EFDMatrizProdutosTags"
                strSQLDB2 += " insert EFDMatrizProdutosTags (Produto,Tag) "
                strSQLDB2 += " select Produto,Tag from RFDCAT.dbo.EFDMatrizProdutosTags (NOLOCK)"
                strSQLDB2 += " COMMIT TRAN"
                cmdTags.CommandText = strSQLDB2
                cmdTags.ExecuteNonQuery()


            Catch ex As Exception
                ' The error text goes on to the outer handler, which shows it as a database
                ' message. The Finally block still closes DBTags.
                Throw New Exception(ex.Message)

            Finally
                If DBTags.State = ConnectionState.Open Then DBTags.Close()
            End Try

            '--Adicionado para gerar o Histórico de Alterações dos Referenciais. Isso é feito aqui, antes de executado o MergeTabelaComPk
            '--para que a comparação dos parâmetros seja efetuada entre a tabela EFDMatrizProdutosSefaz que estão na PRODUÇÃO versus na HOMOLOGAÇÃO
            If Not GeraHistoricoAlteracoesReferenciais() Then Exit Sub

            ' strProdutos opens a transaction, builds #tProduto from the selected rows, and copies
            ' the matching staging rows into #tFinal. strProdutosUpdate holds the only COMMIT, so
            ' the two strings only balance when both are executed in order on the same connection.
            Dim strProdutos As String = ""
            Dim strProdutosUpdate As String = ""

            strProdutos = " BEGIN TRAN" & vbCrLf
            strProdutos += " create table #tProduto ( Produto varchar(25), UF char(2) )" & vbCrLf
            ' Each selected row adds one insert with Produto and UF trimmed. The Produto and UF
            ' cells therefore must not be Nothing.
            For intCont As Integer = 0 To DataGridView1.SelectedRows.Count - 1
                strProdutos += " insert #tProduto(Produto, UF) values (" & _
                                Funcoes.aspas(DataGridView1.SelectedRows(intCont).Cells("Produto").Value.ToString().Trim()) & "," & _
                                Funcoes.aspas(DataGridView1.SelectedRows(intCont).Cells("UF").Value.ToString().Trim()) & ")" & vbCrLf
            Next

            strProdutos += " select * into #tFinal  from [RFDCAT].[dbo].[EFDMatrizProdutosSefaz] s (NOLOCK)" & vbCrLf
            strProdutos += " where exists (select 1 from #tProduto t where t.Produto = s.Produto and t.UF = s.UF)" & vbCrLf
            ' This update has no WHERE clause, so every row copied into #tFinal gets the current
            ' server time and the login from settings.
            strProdutos += " update  #tFinal set DataHoraAlteracao = GETDATE(), UsuarioAlteracao = " & Funcoes.aspas(My.Settings.UsuarioLogin)     '->Aqui vai o codigo do analista

            ' Staging rows for the selected Produto/UF pairs are marked as published with
            ' flagProducao 'S'.
            strProdutosUpdate = " update [RFDCAT].[dbo].[EFDMatrizProdutosSefaz] SET flagProducao = 'S'"
            strProdutosUpdate += " where exists (select 1 from #tProduto t where [RFDCAT].[dbo].[EFDMatrizProdutosSefaz].Produto = t.Produto "
            strProdutosUpdate += " and [RFDCAT].[dbo].[EFDMatrizProdutosSefaz].UF = t.UF)" & vbCrLf
            strProdutosUpdate += " update EFDMatrizProdutos set "
            strProdutosUpdate += " DataHoraRevisaoIntegral = NULL,"
            strProdutosUpdate += " UsuarioRevisaoIntegral = NULL "      '->Aqui torna pendente a proxima revisao integral nos referencias
            ' Integral review is cleared for every product sharing the first eight characters. For
            ' example, selecting 12345678C also clears 12345678A and 12345678B.
            strProdutosUpdate += " where exists (select 1 from #tProduto t where left(EFDMatrizProdutos.Produto,8) = left(t.Produto,8) )" & vbCrLf
            strProdutosUpdate += " COMMIT TRAN" & vbCrLf

            ' The target keeps its RFDCAT qualification even though the connection is
            ' ConnectionStringDB2. The source #tFinal exists only on the connection that ran
            ' strProdutos.
            Funcoes.MergeTabelasComPK(ConnectionStringDB2, _
                            "[RFDCAT].[dbo].[EFDMatrizProdutosSefaz]", _
                            "#tFinal", _
                            "EFDMatrizProdutosSefaz", _
                            "FlagProducao", "FlagProducao", "", strProdutos, strProdutosUpdate, False)

            'Função Nova para Marcar as Solicitação de Imposto com Flag de aplicada em produçao
            'Garante que não esteja retornando em uma nova avaliação e que o monitoramento saiba isso      
            Try
                ' The form-level DB and cmd objects are reused here with a 180-second timeout.
                DB.ConnectionString = ConnectionStringDB2
                cmd.Connection = DB
                cmd.CommandTimeout = 180

                If DB.State = ConnectionState.Closed Then DB.Open()

                ' #tProduto1 is created and used in the same batch as the update, so it only needs
                ' to live for this one ExecuteNonQuery.
                strSQLDB2 = " create table #tProduto1 ( Produto varchar(25), UF char(2) )" & vbCrLf
                For intCont As Integer = 0 To DataGridView1.SelectedRows.Count - 1
                    strSQLDB2 += " insert #tProduto1(Produto, UF) values (" & _
                                 Funcoes.aspas(DataGridView1.SelectedRows(intCont).Cells("Produto").Value.ToString().Trim()) & "," & _
                                 Funcoes.aspas(DataGridView1.SelectedRows(intCont).Cells("UF").Value.ToString().Trim()) & ")" & vbCrLf
                Next

                strSQLDB2 += " Update ImpostoSolicitacao" & vbCrLf
                strSQLDB2 += " set FlagSefazAplicadoProducao = 1" & vbCrLf
                strSQLDB2 += " ,DataHoraSefazAplicadoProducao = GETDATE()" & vbCrLf
                strSQLDB2 += " ,UsuarioAtendimentoSefazAplicadoProducao = " & Funcoes.aspas(My.Settings.UsuarioLogin)
                ' Solicitations are matched on ProdutoReferencialSPED and cenDestUF. Only rows not
                ' yet flagged are touched, so publishing again keeps the first publication time
                ' and user.
                strSQLDB2 += " where exists (select 1 from #tProduto1 t where t.Produto = ImpostoSolicitacao.ProdutoReferencialSPED and t.UF = ImpostoSolicitacao.cenDestUF)" & vbCrLf
                strSQLDB2 += " and FlagSefazAplicadoProducao = 0 " & vbCrLf
                ' The Ano/Mes filter applies only when both values are non-blank; otherwise all
                ' periods are updated.
                If Not ImpostoSolicitacaoAno.Trim().Length = 0 And _
                   Not ImpostoSolicitacaoMes.Trim().Length = 0 Then
                    strSQLDB2 += " and Ano =  " & Funcoes.aspas(ImpostoSolicitacaoAno) & vbCrLf
                    strSQLDB2 += " and Mes =  " & Funcoes.aspas(ImpostoSolicitacaoMes) & vbCrLf
                End If
                cmd.CommandText = strSQLDB2
                cmd.ExecuteNonQuery()

            Catch ex As OleDb.OleDbException
                ' These handlers exit before the success message, but the tag copy, the history
                ' and the merge have already run by this point.
                MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub

            Finally
                If DB.State = ConnectionState.Open Then DB.Close()
            End Try

            MsgBox("Processamento Efetuado Com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")

        Catch ex As Exception
            ' Failures from the tag copy, and any exception that reaches this level, are reported
            ' here.
            MsgBox("Mensagem Database: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try


    End Sub

    ''' <summary>
    ''' Logs what publishing the selected rows will change, by comparing staging (RFDCAT) with
    ''' production (LANROBEX). The temp tables are spread over several ExecuteNonQuery calls and stay
    ''' visible only because every call uses this one open connection. Returns True only if every
    ''' step ran.
    ''' </summary>
    Function GeraHistoricoAlteracoesReferenciais() As Boolean

        ' This local connection hides the form-level DB field, so the form's connection is left
        ' alone. Dispose in Finally closes it, which also drops every temp table created below.
        Dim DB As New OleDb.OleDbConnection
        Try
            Dim cmd As New OleDb.OleDbCommand
            Dim strSQL As String = ""

            DB.ConnectionString = ConnectionStringDB2
            cmd.Connection = DB
            cmd.CommandTimeout = 0

            If DB.State = ConnectionState.Closed Then DB.Open()

            '--Gera a data da alteração a ser usada em todas as entradas de alteração
            Dim dtAlteracao As DateTime = DateTime.Now

            ' The same table name is used for the RFDCAT snapshot, the LANROBEX snapshot and the
            ' sys.columns lookup.
            Dim NomeTabelaGeral As String = "EFDMatrizProdutosSefaz"
            ' objProduto is used only to turn column names into log descriptions.
            Dim objProduto As New Produtos(ConnectionStringRFDCAT, "", "")

            '--OK. Em uma primeira parte do SQL, implementará uma tabela temporária com os produtos Referenciais que sofreram alguma alteração
            strSQL = " create table #tReferenciaisAlterados ( Produto varchar(25), UF char(2), VigenciaInicio smalldatetime, VigenciaFinal smalldatetime)" & vbCrLf
            ' Vigência values are taken as cell text and converted by Funcoes.SQLDate; "" + "DATE"
            ' is simply "DATE".
            For Each row As DataGridViewRow In DataGridView1.SelectedRows
                Dim nomeProd As String = row.Cells("Produto").Value.ToString().Trim()
                Dim nomeUF As String = row.Cells("UF").Value.ToString().Trim()
                Dim dtVigenciaInicio As String = row.Cells("VigenciaInicio").Value.ToString().Trim()
                Dim dtVigenciaFinal As String = row.Cells("VigenciaFinal").Value.ToString().Trim()

                strSQL += " insert #tReferenciaisAlterados(Produto, UF, VigenciaInicio, VigenciaFinal) values (" & _
                Funcoes.aspas(nomeProd) & "," & _
                Funcoes.aspas(nomeUF) & "," & _
                Funcoes.SQLDate(dtVigenciaInicio, "S", "" + "DATE") & "," & _
                Funcoes.SQLDate(dtVigenciaFinal, "S", "" + "DATE") & ")" & vbCrLf
            Next
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            '--Dá um select, separando em duas tabelas temporárias, o que está no ambiente de HOMOLOGAÇÃO e PRODUÇÃO
            strSQL = " SELECT * into #ReferencialEntrandoEmProducao "
            ' Both snapshots match on Produto, UF and both vigência dates. A production row with a
            ' different period is therefore absent from #ReferencialEmProducao.
            strSQL += " FROM [RFDCAT].[dbo].[" & NomeTabelaGeral & "] s (NOLOCK)"
            strSQL += " WHERE EXISTS ( SELECT 1 FROM #tReferenciaisAlterados t "
            strSQL += "        WHERE  s.Produto = t.Produto "
            strSQL += "        AND    s.UF = t.UF "
            strSQL += "        AND    s.VigenciaInicio = t.VigenciaInicio "
            strSQL += "        AND    s.VigenciaFinal = t.VigenciaFinal "
            strSQL += " )"
            strSQL += vbCrLf

            strSQL += " SELECT * into #ReferencialEmProducao "
            strSQL += " FROM [LANROBEX].[dbo].[" & NomeTabelaGeral & "] s (NOLOCK)" & vbCrLf
            strSQL += " WHERE EXISTS ( SELECT 1 FROM #tReferenciaisAlterados t "
            strSQL += "        WHERE  s.Produto = t.Produto "
            strSQL += "        AND    s.UF = t.UF "
            strSQL += "        AND    s.VigenciaInicio = t.VigenciaInicio "
            strSQL += "        AND    s.VigenciaFinal = t.VigenciaFinal "
            strSQL += " )"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            '--Inicia o processamento das mudanças de cada Referencial para gerar um histórico de alterações
            strSQL = " create table #LogAlteracao ("
            strSQL += " Produto varchar(25), "
            strSQL += " UF char(2), "
            strSQL += " TipoAlteracao char(1), "
            strSQL += " DescricaoAlteracao varchar(max))"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            '-Produto já existe na tabela de Referenciais de Produção e está sendo uma nova Vigência de Calendário que está chegando
            strSQL = " INSERT #LogAlteracao ("
            strSQL += " Produto, "
            strSQL += " UF, "
            strSQL += " TipoAlteracao, "
            strSQL += " DescricaoAlteracao) "
            strSQL += "SELECT "
            strSQL += " Produto = n.Produto, "
            strSQL += " UF = n.UF, "
            ' Type V records a staging period that has no exact Produto/UF/period match in
            ' production, which covers both a new vigência and a product new to production.
            strSQL += " TipoAlteracao = " & Funcoes.aspas("V") & ","
            strSQL += " DescricaoAlteracao = " & Funcoes.aspas("Nova Vigência ") & " + convert(varchar, format(VigenciaInicio,'dd/MM/yyyy')) + ' - ' + convert(varchar, format(VigenciaFinal,'dd/MM/yyyy')) "
            strSQL += " FROM #ReferencialEntrandoEmProducao n "
            strSQL += " WHERE NOT EXISTS ( "
            strSQL += "        SELECT 1 FROM #ReferencialEmProducao a "
            strSQL += "        WHERE  a.Produto        = n.Produto "
            strSQL += "        AND    a.UF             = n.UF "
            strSQL += "        AND    a.VigenciaInicio = n.VigenciaInicio "
            strSQL += "        AND    a.VigenciaFinal  = n.VigenciaFinal "
            strSQL += " )"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            ' Changes in these columns are not written to the log.
            Dim ColunasIgnorarLogAlteracao As String = "FlagProducao,UsuarioAlteracao, DataHoraAlteracao, GerarLog "

            '-Para processar as alterações de parametros nos Referenciais que estão sendo Mudados, verificará um por um dos Campos para
            '-ver as alterações que ocorreram.
            strSQL = "SELECT name FROM sys.columns WHERE object_name(object_id) = " & Funcoes.aspas(NomeTabelaGeral) & "  order by column_id"
            cmd.CommandText = strSQL
            Dim ds As New DataSet
            Dim da As New OleDb.OleDbDataAdapter
            da.SelectCommand = cmd
            da.Fill(ds, "ColunasParaComparar")

            '-Aqui, pega uma coluna da tabela de Produto
            For Each col As DataRow In ds.Tables(0).Rows
                ' Each column is compared separately, producing one INSERT per column that passes
                ' the filter below.
                Dim textColumn As String = col.Item("name").ToString().Trim()

                '-Pega a descrição de alteração para colocar no Log
                Dim strSolicAlteracao As String = objProduto.DicionarioColunasGridSefaz(textColumn, "Matriz")

                ' The test is a case-insensitive substring search in the whole list. A column
                ' called Flag or Usuario would also be skipped, because it appears inside
                ' FlagProducao or UsuarioAlteracao.
                If Not ColunasIgnorarLogAlteracao.Trim().ToUpper().IndexOf(textColumn.ToUpper()) > -1 Then
                    '-Verifica coluna por coluna nas tabelas Temporárias de produção
                    strSQL = " INSERT #LogAlteracao ("
                    strSQL += " Produto, "
                    strSQL += " UF, "
                    strSQL += " TipoAlteracao, "
                    strSQL += " DescricaoAlteracao) "
                    strSQL += "SELECT "
                    strSQL += " Produto = n.Produto, "
                    strSQL += " UF = n.UF, "
                    strSQL += " TipoAlteracao = " & Funcoes.aspas("T") & ","
                    strSQL += " DescricaoAlteracao = " & Funcoes.aspas(strSolicAlteracao)
                    strSQL += " FROM #ReferencialEntrandoEmProducao n "
                    strSQL += " INNER JOIN #ReferencialEmProducao a "
                    strSQL += " ON     a.Produto        = n.Produto "
                    strSQL += " AND    a.UF             = n.UF "
                    strSQL += " AND    a.VigenciaInicio = n.VigenciaInicio "
                    strSQL += " AND    a.VigenciaFinal  = n.VigenciaFinal "
                    strSQL += " WHERE "
                    ' A row counts as changed only when both values are non-NULL and different,
                    ' because <> against NULL is never true.
                    strSQL += " a." + textColumn + " <> n." + textColumn
                    ' Grouping gives at most one entry per Produto/UF for each column, even when
                    ' several matched periods differ in it.
                    strSQL += " GROUP BY n.Produto, n.UF"
                    cmd.CommandText = strSQL
                    cmd.ExecuteNonQuery()
                End If
            Next

            strSQL = "SELECT "
            strSQL += " Produto, "
            strSQL += " UF, "
            strSQL += " TipoAlteracao,"
            ' STRING_AGG joins all descriptions of one Produto/UF/type with '|'. Two changed
            ' columns give "descA|descB", in no guaranteed order.
            strSQL += " DescricaoAlteracao = STRING_AGG(DescricaoAlteracao,'|') "
            strSQL += " INTO #LogAlteracaoFinal "
            strSQL += " FROM #LogAlteracao "
            strSQL += " GROUP BY Produto, UF, TipoAlteracao "
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            strSQL = " INSERT EFDMatrizProdutosHistoricoAlteracoes ("
            strSQL += " DataHoraAlteracao, "
            strSQL += " Produto, "
            strSQL += " UF, "
            strSQL += " TipoImposto, "
            strSQL += " TipoAlteracao, "
            strSQL += " DescricaoAlteracao) "
            strSQL += "SELECT "
            ' Every history row of this run gets the single timestamp taken at the start.
            strSQL += " DataHoraAlteracao = " & Funcoes.SQLDate(dtAlteracao, "S", "datetime") & ","
            strSQL += " Produto, "
            strSQL += " UF, "
            strSQL += " TipoImposto = " & Funcoes.aspas("S") & ","
            strSQL += " TipoAlteracao,"
            strSQL += " DescricaoAlteracao "
            strSQL += " FROM #LogAlteracaoFinal l "
            ' A Produto/UF is skipped entirely, T entries included, when the history already holds
            ' a V entry of type S for it on the same day. A second publication of a new period on
            ' the same day therefore adds nothing.
            strSQL += " WHERE NOT EXISTS ( "
            strSQL += "        SELECT 1 FROM EFDMatrizProdutosHistoricoAlteracoes h with (NOLOCK) "
            strSQL += "        WHERE  h.Produto       = l.Produto "
            strSQL += "        AND    h.UF            = l.UF "
            strSQL += "        AND    CONVERT(DATE,h.DataHoraAlteracao) = " & Funcoes.SQLDate(dtAlteracao, "S", "DATE")
            strSQL += "        AND    h.TipoImposto   = " & Funcoes.aspas("S")
            strSQL += "        AND    h.TipoAlteracao = " & Funcoes.aspas("V")
            strSQL += " )"
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

            ' True is reached only after every batch has run without an exception.
            GeraHistoricoAlteracoesReferenciais = True

        Catch ex As Exception
            MsgBox("Erro ao gerar o Histórico de Alteração dos Referenciais: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            ' On failure the user sees the message and the caller exits before the merge.
            Return False
        Finally
            DB.Dispose()
        End Try

    End Function

End Class
