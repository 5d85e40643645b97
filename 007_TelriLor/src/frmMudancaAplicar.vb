' Lets the operator apply a registered change, identified by the date-time in Mudanca, to each
' SPED product database and record the outcome. The caller fills the public fields before showing
' the form. Load copies those fields into the controls and fills the centralizer list. Refresh
' lists one grid row per SPED database, along with any earlier execution status. Iniciar then
' walks the selected rows: for each one it connects to that database, copies the change rows into
' a session temp table, rewrites the matching products, writes a log and may sync taxes, then
' upserts the execution log through DB2. When every listed database reports success, the change
' record itself is stamped as released.
Imports System.Data.OleDb

Public Class frmMudancaAplicar

#Region "_Declarations"
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Inputs the caller must set before the form loads. Load only copies them into the text boxes
    ''' and checkbox. LiberacaoClientesDataHora is never shown; it is read only to word the product
    ''' log text.
    ''' </summary>
    Public Mudanca As String = ""
    Public DescricaoMudanca As String = ""
    Public LiberacaoClientesDataHora As String = ""
    Public MudancaLegalNCM As Boolean = False
    Public DataInicioMudancaLegalNCM As String = ""
    ''' <summary>
    ''' Connection to the central database. Load binds cmd2 to it. Each operation opens it if closed
    ''' and closes it in its Finally, so it is never left open between clicks.
    ''' </summary>
    Dim DB2 As New OleDbConnection
    Dim cmd2 As New OleDbCommand
    ''' <summary>
    ''' Reader and SQL text shared by the form's handlers. btnIniciar_Click declares its own local
    ''' SQL, which shadows this field for every statement in that method, including the ones run
    ''' through cmd2.
    ''' </summary>
    Dim RS As OleDbDataReader
    Dim SQL As String = ""
#End Region

#Region "_Load"
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This binding must happen before any query. Refresh and Iniciar reuse cmd2 without
        ' setting its connection again.
        DB2.ConnectionString = Diversos.ConnectionStringDB2
        cmd2.Connection = DB2

        txtMudanca.Text = Mudanca
        txtDescricaoMudanca.Text = DescricaoMudanca
        chkMudancaLegalNCM.Checked = MudancaLegalNCM
        txtDataInicioMudancaLegalNCM.Text = DataInicioMudancaLegalNCM

        cmbCentralizador.Items.Clear()
        cmbCentralizador.Items.Add("<Todos>")

        Try
            If DB2.State = ConnectionState.Closed Then DB2.Open()
            SQL = "SELECT"
            SQL &= " Identificacao, Nome"
            SQL &= " FROM TORROREXCentralizador (NOLOCK)"
            SQL &= " ORDER BY Nome ASC"
            cmd2.CommandText = SQL
            RS = cmd2.ExecuteReader
            Do While RS.Read = True
                ' Each item is the name padded or cut to 35 characters, then "|" and the
                ' identification. For example, name "Loja Norte" and id "0007" give "Loja Norte"
                ' plus 25 spaces, then "|0007". Refresh splits on "|" and takes the last piece, so
                ' a "|" inside a name does not break the id.
                cmbCentralizador.Items.Add(Mid(RS("Nome").ToString.Trim & Space(35), 1, 35) + "|" + RS("Identificacao").ToString.Trim)
            Loop
            RS.Close()
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            ' The value 1 is ConnectionState.Open.
            If DB2.State = 1 Then DB2.Close()
        End Try

        ' This assignment raises SelectedIndexChanged, which resets the grid and labels before the
        ' first Refresh.
        cmbCentralizador.SelectedIndex = 0

    End Sub
#End Region

#Region "_Eventos ToolStrip"
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        ' Dispose follows Close so the form's resources, including the OleDb objects it holds, are
        ' released as soon as it closes.
        Me.Close() : Me.Dispose()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Try
            ' The grid, progress bar and status label are cleared first, so a failed query leaves
            ' an empty grid rather than rows from an earlier list.
            DataGridView1.DataSource = Nothing : DataGridView1.Columns.Clear() : pgbar.Visible = False
            lblProgressBarRef2.Visible = False
            lblStatusProd.Text = "Status:"
            ' DoEvents lets the wait cursor and the cleared grid paint before the blocking queries
            ' run.
            Me.Cursor = Cursors.WaitCursor : Application.DoEvents()
            If DB2.State = ConnectionState.Closed Then DB2.Open()

            SQL = "select "
            ' Grouping by NomeDatabaseSPED and IPServidorSPED gives one row per SPED database. The
            ' max() columns pick one representative inbox and centralizer for that database,
            ' because several active inboxes can share a database.
            SQL &= "Centralizador = max(e.centralizador),"
            SQL &= "NomeCentralizador = max(c.Nome),"
            SQL &= "CaixaEntrada = max(e.Identificacao),"
            SQL &= "Nome = max(e.nome),"
            SQL &= "ZALSALIXLight = max(c.ZALSALIXLight),"
            SQL &= "NomeDatabaseSPED,"
            SQL &= "IPServidorSPED"
            SQL &= " into #t"
            SQL &= " from TORROREXCaixaEntrada e (nolock), TORROREXCentralizador c (nolock) "
            SQL &= " where c.identificacao = e.centralizador"
            SQL &= " and e.status = 'A'"
            ' An inbox qualifies only if it is active, flagged SPED or PRD, or has ZALSALIXLight
            ' 3, and has both a database name and a server IP filled in.
            SQL &= " and ( isnull(e.SPED,'N') = 'S' or isnull(e.PRD,'N') = 'S' or isnull(e.ZALSALIXLight,0) = 3 )"
            SQL &= " and e.Status = 'A'"
            SQL &= " and isnull(NomeDatabaseSPED,'') <> '' and isnull(IPServidorSPED,'') <> '' "
            If cmbCentralizador.Text <> "<Todos>" Then
                ' The filter takes the id after the last "|" of the combo text built in Load.
                SQL = SQL + " and e.Centralizador = " & Funcoes.aspas(cmbCentralizador.Text.Split("|")(cmbCentralizador.Text.Split("|").Length - 1))
            End If
            SQL &= " group by e.NomeDatabaseSPED, e.IPServidorSPED"
            ' #t lives only on the DB2 session. The next query must run on the same connection
            ' before the Finally closes it, and closing drops #t, so each Refresh starts clean.
            cmd2.CommandText = SQL : cmd2.ExecuteNonQuery()

            SQL = "select #t.*,"
            SQL &= " l.LiberacaoClientesDataHora,"
            SQL &= " l.OBS"
            SQL &= " from #t  with (NOLOCK)"
            ' The LEFT JOIN keeps databases with no execution log for this change; their OBS and
            ' LiberacaoClientesDataHora come back null and show as blank cells.
            SQL &= " LEFT JOIN EFDMotivosMudancaCadastroLOGExecutado l with (NOLOCK)"
            SQL &= "  ON ( l.NomeDatabaseSPED = #t.NomeDatabaseSPED "
            ' CDate parses the text with the current culture and throws if it is not a date; the
            ' general Catch reports that. The format drops seconds, and this same key is used
            ' wherever the change is looked up or logged.
            SQL += "  and l.Mudanca = " & Funcoes.aspas(Format(CDate(txtMudanca.Text), "yyyy/MM/dd HH:mm")) & ")"
            SQL &= " ORDER BY #t.Nome"
            cmd2.CommandText = SQL
            Dim DS As New DataSet
            Dim DA As New OleDbDataAdapter
            DA.SelectCommand = cmd2 : DA.Fill(DS, "Tabela")
            DataGridView1.DataSource = DS
            DataGridView1.DataMember = "Tabela"

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
            If DB2.State = 1 Then DB2.Close()
        End Try

        ' Formatting runs only when the fill produced columns, because FormataDataGridView
        ' addresses columns by name and would throw on an empty grid.
        If DataGridView1.Columns.Count > 0 Then FormataDataGridView()

    End Sub
#End Region

#Region "_DataGridView"
    ''' <summary>
    ''' Depends on the exact column names from Refresh's query. ZALSALIXLight stays in the grid but
    ''' hidden, because Iniciar reads it per row to choose the product match key.
    ''' </summary>
    Private Sub FormataDataGridView()

        ' -----------------------------------------------------------
        ' Formata titulo da colunas dataGridView
        ' -----------------------------------------------------------
        With DataGridView1
            .Columns("Centralizador").HeaderText = "Centralizador"
            .Columns("NomeCentralizador").HeaderText = "Nome Centralizador"
            .Columns("CaixaEntrada").HeaderText = "Caixa Entrada"
            .Columns("Nome").HeaderText = "Nome CaixaEntrada"
            .Columns("ZALSALIXLight").Visible = False
            .Columns("NomeDatabaseSPED").HeaderText = "Database SPED"
            .Columns("IPServidorSPED").HeaderText = "IP Servidor SPED"
            .Columns("LiberacaoClientesDataHora").HeaderText = "Data Hora Final Execução"
            .Columns("OBS").HeaderText = "Status"
        End With

        ' NullValue only changes how null cells are displayed; the underlying cell Value is still
        ' the null from the data source.
        DataGridView1.DefaultCellStyle.NullValue = ""

        For I = 0 To DataGridView1.ColumnCount - 1
            If I = DataGridView1.ColumnCount - 1 Then
                DataGridView1.Columns.Item(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                DataGridView1.Columns.Item(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False
        Dim dgvCellStyle3 As New DataGridViewCellStyle()
        dgvCellStyle3.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = dgvCellStyle3
        ' MultiSelect and FullRowSelect let the operator pick several databases; Iniciar processes
        ' exactly the selected rows.
        DataGridView1.MultiSelect = True
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False

    End Sub
#End Region

#Region "_Eventos ComboBox"
    ''' <summary>
    ''' Changing the centralizer discards the listed rows and the start and end labels, so Iniciar
    ''' cannot run against rows left over from a different filter.
    ''' </summary>
    Private Sub cmbCentralizador_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCentralizador.SelectedIndexChanged
        lblInicio.Text = ""
        lblTermino.Text = ""
        DataGridView1.DataSource = Nothing : DataGridView1.Columns.Clear() : pgbar.Visible = False
        lblProgressBarRef2.Visible = False
        lblStatusProd.Text = "Status:"
    End Sub
#End Region

#Region "_MudancaAplicar"
    Private Sub btnIniciar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIniciar.Click
        ' ------------------------------------------------------
        ' Aplicar em Producao 111
        ' ------------------------------------------------------
        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("NÃO EXISTEM CAIXAS SELECIONADAS.", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja Iniciar o Processamento da(s) " & DataGridView1.SelectedRows.Count & " Linha(s) Selecionada(s) ?", _
                  MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        lblInicio.Text = Format(Now, "dd/MM/yyyy HH:mm")
        lblTermino.Text = ""

        ' DB is the per-row connection to each SPED database. It is reused for every row and only
        ' its connection string changes.
        Dim DB As New System.Data.OleDb.OleDbConnection
        Dim cmd As New System.Data.OleDb.OleDbCommand
        Dim RS2 As OleDbDataReader
        Dim SQL As String = ""
        cmd.Connection = DB
        ' A timeout of 0 removes the command time limit, so long product updates are not cut off.
        cmd.CommandTimeout = 0
        ' Both flags are set True here and never changed, so the referential block and, apart from
        ' ZALSALIXLight 3, the tax block run for every row.
        Dim gSincImpostos As Boolean = True
        Dim gSincReferenciais As Boolean = True
        ' One timestamp, taken once, is written to every product and log row in this run, so all
        ' rows share the same DataCadastramento and DataHora.
        Dim DataHora As String = Format(Now, "yyyy/MM/dd HH:mm:ss")
        Dim gErro As Boolean = False
        Dim gIPServidor As String = ""
        ' The form stays disabled until the loop ends or an error in the logging step ends the
        ' method; both paths re-enable it.
        Me.Enabled = False
        For i As Integer = 0 To DataGridView1.SelectedRows.Count - 1

            If chkPularOK.Checked Then
                ' With chkPularOK checked, rows whose status already reads the success text are
                ' skipped entirely, including the execution log upsert at Fim. The comparison
                ' ignores case.
                If DataGridView1.SelectedRows(i).Cells("OBS").Value.ToString.ToUpper = "Processamento Concluido com Sucesso!".ToUpper Then
                    Continue For
                End If
            End If

            Dim gIPServidorSPED As String = DataGridView1.SelectedRows(i).Cells("IPServidorSPED").Value.ToString.Trim
            Dim gNomeDatabaseSPED As String = DataGridView1.SelectedRows(i).Cells("NomeDatabaseSPED").Value.ToString.Trim
            Dim gZALSALIXLight As String = DataGridView1.SelectedRows(i).Cells("ZALSALIXLight").Value.ToString.Trim

            Try
                DataGridView1.SelectedRows(i).Cells("OBS").Value = "Fechando/Abrindo DBSped ..."
                ' The work runs on the UI thread, and DoEvents repaints the status cell. Clicks
                ' made during the run are ignored while the form is disabled.
                Application.DoEvents()

                ' DB is closed first in case the previous row left it open. Its connection string
                ' changes for every row.
                If DB.State = ConnectionState.Open Then DB.Close()
                DB.ConnectionString = Funcoes.RetornaProviderDatabaseGenericoNoProvedor(gIPServidorSPED, gNomeDatabaseSPED, My.Settings.UsuarioLogin)
                If DB.State = ConnectionState.Closed Then DB.Open()
            Catch ex As Exception
                DataGridView1.SelectedRows(i).Cells("OBS").Value = "Erro: - " & ex.Message.Trim
                Application.DoEvents()
                gErro = True
                ' A connection failure skips all product work but still goes to Fim, so the error
                ' text is saved in the execution log for this database.
                GoTo Fim
            End Try

            Try

                DataGridView1.SelectedRows(i).Cells("OBS").Value = "Lendo LOG da Mudança ..."
                Application.DoEvents()
                ' #t lives only on this DB session. Closing DB when each row finishes drops
                ' it, so this "select into #t" does not collide with the previous row's table;
                ' #Produtos_NCM_Novos is dropped the same way.
                SQL = "select * into #t "
                ' Copies every log row of this change from the linked-server table into the
                ' session's #t. All later statements for this row join against this copy.
                SQL &= " from [BRANCO].MYGASGER.dbo.EFDMotivosMudancaCadastroLOG mudanca with (NOLOCK)"
                SQL += " where mudanca.Mudanca = " & Funcoes.aspas(Format(CDate(txtMudanca.Text), "yyyy/MM/dd HH:mm"))
                cmd.CommandText = SQL : cmd.ExecuteNonQuery()

                '-----------------------------------------------------------
                ' Gerar a Tabela dos Novos NCMs
                '-----------------------------------------------------------
                If gSincReferenciais Then
                    If chkMudancaLegalNCM.Checked Then
                        DataGridView1.SelectedRows(i).Cells("OBS").Value = "Gravando Tabela Produtos_NCM ..."
                        Application.DoEvents()
                        SQL = " select distinct "
                        SQL &= " Produto        = p.Produto,"
                        SQL &= " capitulo_Ant   = p.capitulo,"
                        SQL &= " item_Ant       = p.item,"
                        SQL &= " ProdutoReferencialSPED_Ant = p.ProdutoReferencialSPED,"
                        ' The new code splits by position: characters 1-4 become capitulo and 5-8
                        ' become item. For example, "12345678" gives capitulo "1234" and item
                        ' "5678".
                        SQL &= " capitulo = substring(mudanca.ParaProdutoReferencialSPED,1,4),"
                        SQL &= " item = substring(mudanca.ParaProdutoReferencialSPED,5,4),"
                        SQL &= " ProdutoReferencialSPED	= mudanca.ParaProdutoReferencialSPED,"
                        SQL &= " DataInicioMudancaLegalNCM = " & Funcoes.SQLDate(txtDataInicioMudancaLegalNCM.Text, "S", "DATE")
                        SQL &= " into #Produtos_NCM_Novos "
                        SQL &= " from  Produtos p (NOLOCK),"
                        SQL &= " #t mudanca with (NOLOCK)"
                        ' The match key depends on the database type: CB for most, EAN when
                        ' ZALSALIXLight is "3". try_convert yields NULL for a non-numeric code, so
                        ' such products never match.
                        If gZALSALIXLight <> "3" Then
                            SQL &= " where mudanca.EAN = try_convert(bigint,p.CB)"
                        Else
                            SQL &= " where mudanca.EAN = try_convert(bigint,p.EAN)"
                        End If
                        ' Products flagged NaoSincBuffer = 'S' are excluded here and in every
                        ' later statement that matches products.
                        SQL &= " and isnull(p.NaoSincBuffer,'N') <> 'S'"
                        ' Two statements go in one batch: the SELECT INTO creates
                        ' #Produtos_NCM_Novos holding the old and new values, and the INSERT
                        ' copies those rows into Produtos_NCM.
                        SQL &= vbCrLf
                        SQL &= "insert Produtos_NCM ("
                        SQL &= " Produto,"
                        SQL &= " capitulo_Ant,"
                        SQL &= " item_Ant,"
                        SQL &= " ProdutoReferencialSPED_Ant,"
                        SQL &= " capitulo,"
                        SQL &= " item,"
                        SQL &= " ProdutoReferencialSPED,"
                        SQL &= " DataInicioMudancaLegalNCM )"
                        SQL &= " select  "
                        SQL &= " Produto,"
                        SQL &= " capitulo_Ant,"
                        SQL &= " item_Ant,"
                        SQL &= " ProdutoReferencialSPED_Ant,"
                        SQL &= " capitulo,"
                        SQL &= " item,"
                        SQL &= " ProdutoReferencialSPED,"
                        SQL &= " DataInicioMudancaLegalNCM "
                        SQL &= " from  #Produtos_NCM_Novos n "
                        ' This filter makes a reapplication skip products that already have a row
                        ' for the same new chapter, item and start date.
                        SQL &= " where not exists (select 1 from Produtos_NCM pn "
                        SQL &= "        where pn.Produto = n.Produto "
                        SQL &= "        and pn.capitulo = n.capitulo "
                        SQL &= "        and pn.item = n.item "
                        SQL &= "        and pn.DataInicioMudancaLegalNCM = n.DataInicioMudancaLegalNCM) "
                        cmd.CommandText = SQL : cmd.ExecuteNonQuery()
                    End If
                    DataGridView1.SelectedRows(i).Cells("OBS").Value = "Atualizando Referenciais ..."
                    Application.DoEvents()
                    SQL = " update	Produtos set "
                    SQL &= " DataCadastramento = " & Funcoes.aspas(DataHora) & ","
                    ' LogEntrega gets " | ", the server time, NaoSincBuffer, the old chapter and
                    ' item, the old referential code, "F" and "GMUD" appended. SQL Server
                    ' evaluates every SET expression on pre-update values, so the old codes are
                    ' recorded before they are overwritten.
                    SQL &= " LogEntrega = ltrim(rtrim(isnull(LogEntrega,''))) + ' | ' + convert(varchar(20), GETDATE(),120) + '; ' + isnull(Produtos.NaoSincBuffer,'N') + '; ' + isnull(Produtos.Capitulo,'') + isnull(Produtos.Item,'') + '; ' + ltrim(rtrim(isnull(Produtos.ProdutoReferencialSPED,''))) + '; F; ' + " & Funcoes.aspas("GMUD") & ","
                    SQL &= " Capitulo = mudanca.ParaCapitulo,"
                    SQL &= " Item = mudanca.ParaItem,"
                    SQL &= " ProdutoReferencialSPED	= mudanca.ParaProdutoReferencialSPED "
                    SQL &= " from #t mudanca with (NOLOCK)"
                    If gZALSALIXLight <> "3" Then
                        SQL &= " where mudanca.EAN = try_convert(bigint,Produtos.CB)"
                    Else
                        SQL &= " where mudanca.EAN = try_convert(bigint,Produtos.EAN)"
                    End If
                    SQL &= " and isnull(Produtos.NaoSincBuffer,'N') <> 'S'"
                    cmd.CommandText = SQL : cmd.ExecuteNonQuery()

                    Dim LogTexto As String = "NCM e Referenciais Alterados por "
                    ' The text says "Reaplicação" when the caller passed a non-blank
                    ' LiberacaoClientesDataHora, meaning the change was already released.
                    If LiberacaoClientesDataHora.Trim.Length = 0 Then LogTexto = LogTexto & "GMUD: " Else LogTexto = LogTexto & "Reaplicação de GMUD: "
                    LogTexto = LogTexto + txtMudanca.Text & " - De ProdutoReferencialSPED = "

                    DataGridView1.SelectedRows(i).Cells("OBS").Value = "Gravando LOG das Alterações ..."
                    Application.DoEvents()
                    SQL = "INSERT Produtos_Log("
                    SQL &= "Produto,"
                    SQL &= "Descricao,"
                    SQL &= "DataHora,"
                    SQL &= "Usuario,"
                    SQL &= "AcaoExecutada,"
                    SQL &= "Sinc,"
                    SQL &= "Texto,"
                    SQL &= "DataAlteracaoTela,"
                    SQL &= "UsuarioAlteracaoTela)"
                    SQL &= " SELECT distinct"
                    SQL &= " Produto,"
                    SQL &= " Descricao,"
                    SQL &= " DataHora = " & Funcoes.aspas(DataHora) & ","
                    SQL &= " Usuario  = " & Funcoes.aspas(My.Settings.UsuarioLogin) & ","
                    SQL &= " AcaoExecutada = " & Funcoes.aspas("A") & ","
                    SQL &= " Sinc = 'N',"
                    ' This insert runs after the update, but its De and Para codes come from #t,
                    ' so the update does not change them. The product join still works because CB
                    ' and EAN are not altered.
                    SQL &= " Texto = " & Funcoes.aspas(LogTexto) & " + rtrim(DeProdutoReferencialSPED) + ' para ' + rtrim(ParaProdutoReferencialSPED)" & ","
                    SQL &= " DataAlteracaoTela = NULL,"
                    SQL &= " UsuarioAlteracaoTela = NULL"
                    SQL &= " from #t mudanca with (NOLOCK), Produtos with (NOLOCK)"
                    If gZALSALIXLight <> "3" Then
                        SQL &= " where mudanca.EAN = try_convert(bigint,Produtos.CB)"
                    Else
                        SQL &= " where mudanca.EAN = try_convert(bigint,Produtos.EAN)"
                    End If
                    SQL &= " and isnull(Produtos.NaoSincBuffer,'N') <> 'S'"
                    cmd.CommandText = SQL : cmd.ExecuteNonQuery()
                End If

                ' Databases with ZALSALIXLight "3" get the code changes but no tax sync.
                If gZALSALIXLight = "3" Then
                    '' Nao sincroniza
                Else
                    '------------------------------------------------------
                    ' Verifica se precisa sincronizar os impostos
                    '------------------------------------------------------
                    If gSincImpostos Then
                        DataGridView1.SelectedRows(i).Cells("OBS").Value = "Sincronizando os Impostos ..."
                        Application.DoEvents()

                        ' Collects the matched product ids into a comma-list with a trailing
                        ' comma. For example, products 10 and 25 give "10,25,".
                        Dim Produtos As String = ""
                        SQL = "select distinct Produto"
                        SQL &= " from #t mudanca with (NOLOCK), Produtos with (NOLOCK)"
                        If gZALSALIXLight <> "3" Then
                            SQL &= " where mudanca.EAN = try_convert(bigint,Produtos.CB)"
                        Else
                            SQL &= " where mudanca.EAN = try_convert(bigint,Produtos.EAN)"
                        End If
                        SQL &= " and isnull(Produtos.NaoSincBuffer,'N') <> 'S'"
                        cmd.CommandText = SQL : RS2 = cmd.ExecuteReader
                        Do While RS2.Read
                            Produtos += RS2("Produto").ToString.Trim & ","
                        Loop : RS2.Close()

                        ' The sync runs only if at least one product matched. gIPServidor holds
                        ' the connection string for this SPED database and is passed twice;
                        ' lblStatusProd is passed as well.
                        If Not Produtos.Trim.Length = 0 Then
                            gIPServidor = Funcoes.RetornaProviderDatabaseGenericoNoProvedor(gIPServidorSPED, gNomeDatabaseSPED, My.Settings.UsuarioLogin)
                            Dim DadosProduto As TORROREXFuncoes.Produtos = New TORROREXFuncoes.Produtos(Diversos.ConnectionStringDB2, gIPServidor, gIPServidor)
                            DadosProduto.SincronizaImpostos3(True, True, My.Settings.UsuarioLogin, False, "", Produtos, lblStatusProd)
                        End If

                    End If
                End If

                ' Iniciar's final check and the chkPularOK skip compare against this exact text,
                ' ignoring case.
                DataGridView1.SelectedRows(i).Cells("OBS").Value = "Processamento Concluido com Sucesso!"
                Application.DoEvents()

            Catch ex As Exception
                DataGridView1.SelectedRows(i).Cells("OBS").Value = "Erro: - " & ex.Message.Trim
                Application.DoEvents()
                gErro = True
            End Try
' Every processed row reaches this step, whether it succeeded, failed in the product work or
' failed to connect.
Fim:
            Try
                '' Atu LiberacaoClientesDataHora
                DataGridView1.SelectedRows(i).Cells("LiberacaoClientesDataHora").Value = Format(Now, "dd/MM/yyyy HH:mm:ss")

                ' This runs on the central DB2 connection, not on DB. The upsert is keyed by
                ' Mudanca and NomeDatabaseSPED, so each database keeps one execution row per
                ' change.
                If DB2.State = ConnectionState.Closed Then DB2.Open()
                '' Verificar se o LOG já foi gerado para esta database
                Dim vGerarLogExecutado As Boolean = False
                SQL = "select 1 from EFDMotivosMudancaCadastroLOGExecutado with (NOLOCK)"
                SQL += " where Mudanca = " & Funcoes.aspas(Format(CDate(txtMudanca.Text), "yyyy/MM/dd HH:mm"))
                SQL += " and NomeDatabaseSPED = " & Funcoes.aspas(gNomeDatabaseSPED)
                cmd2.CommandText = SQL : RS = cmd2.ExecuteReader
                vGerarLogExecutado = RS.Read()
                RS.Close()
                If Not vGerarLogExecutado Then
                    SQL = "insert EFDMotivosMudancaCadastroLOGExecutado ("
                    SQL &= "Mudanca,"
                    SQL &= "NomeDatabaseSPED,"
                    SQL &= "LiberacaoClientesDataHora,"
                    SQL &= "OBS"
                    SQL &= ") values ("
                    SQL += Funcoes.aspas(Format(CDate(txtMudanca.Text), "yyyy/MM/dd HH:mm")) & ","
                    SQL += Funcoes.aspas(gNomeDatabaseSPED) & ","
                    SQL += Funcoes.aspas(Format(CDate(DataGridView1.SelectedRows(i).Cells("LiberacaoClientesDataHora").Value.ToString), "yyyy/MM/dd HH:mm")) & ","
                    ' OBS holds the row's final status, either the success text or "Erro: - " plus
                    ' the message.
                    SQL += Funcoes.aspas(DataGridView1.SelectedRows(i).Cells("OBS").Value.ToString.Trim) & ")"
                Else
                    SQL = "update EFDMotivosMudancaCadastroLOGExecutado set "
                    SQL += "LiberacaoClientesDataHora = " & Funcoes.aspas(Format(CDate(DataGridView1.SelectedRows(i).Cells("LiberacaoClientesDataHora").Value.ToString), "yyyy/MM/dd HH:mm")) & ","
                    SQL += "OBS = " & Funcoes.aspas(DataGridView1.SelectedRows(i).Cells("OBS").Value.ToString.Trim)
                    SQL += " where Mudanca = " & Funcoes.aspas(Format(CDate(txtMudanca.Text), "yyyy/MM/dd HH:mm"))
                    SQL += " and NomeDatabaseSPED = " & Funcoes.aspas(gNomeDatabaseSPED)
                End If
                cmd2.CommandText = SQL : cmd2.ExecuteNonQuery()

            Catch ex As OleDbException
                ' An error while writing the execution log ends the whole method. Rows after this
                ' one are not processed, and the final refresh, release stamp and messages are
                ' skipped.
                Me.Enabled = True
                MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub
            Catch ex As Exception
                Me.Enabled = True
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub
            Finally
                If DB2.State = 1 Then DB2.Close()
                ' Closing DB ends the SPED session, which drops the temp tables created for this
                ' row.
                If DB.State = ConnectionState.Open Then DB.Close()
            End Try

        Next
        Me.Enabled = True

        '' Atu GMUD Executada
        cmbCentralizador.SelectedIndex = cmbCentralizador.FindString("<Todos>")
        btnRefresh_Click(sender, e)
        ' The check covers every database in the unfiltered list, not only the selected rows. An
        ' empty grid leaves the flag False.
        Dim vExecutada As Boolean = DataGridView1.Columns.Count > 0
        For I = 0 To DataGridView1.Rows.Count - 1
            If Not DataGridView1.Rows(I).Cells("OBS").Value.ToString.ToUpper = "Processamento Concluido com Sucesso!".ToUpper Then
                vExecutada = False : Exit For
            End If
        Next
        If vExecutada Then
            Try
                If DB2.State = ConnectionState.Closed Then DB2.Open()
                ' The change record is stamped as released only when every listed database shows
                ' success. Referential, sync and release times all take the server's GETDATE.
                SQL = "UPDATE EFDMotivosMudancaCadastro SET "
                SQL &= " DataHoraReferenciais = GETDATE(),"
                SQL &= " DataHoraSincronizacao = GETDATE(),"
                SQL &= " LiberacaoClientesDataHora = GETDATE(),"
                SQL &= " LiberacaoClientesUsuario = " & Funcoes.aspas(My.Settings.UsuarioLogin)
                SQL &= " WHERE Mudanca = " & Funcoes.aspas(Format(CDate(txtMudanca.Text), "yyyy/MM/dd HH:mm"))
                cmd2.CommandText = SQL : cmd2.ExecuteNonQuery()
            Catch ex As OleDbException
                MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                ' Exiting here skips the end label and the summary messages.
                Exit Sub
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub
            Finally
                If DB2.State = 1 Then DB2.Close()
            End Try
        End If

        lblTermino.Text = "Termino: " & Format(Now, "dd/MM/yyyy HH:mm")
        ' gErro is set by any row that failed during connection or product work. Rows skipped by
        ' chkPularOK never set it.
        If gErro Then
            MsgBox("HOUVE ERRO DURANTE O PROCESSAMENTO! VERIFIQUE A COLUNA OBSERVAÇÃO!!", MsgBoxStyle.Critical, "MENSAGEM")
        Else
            MsgBox("PROCESSAMENTO CONCLUIDO COM SUCESSO!", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If
        MsgBox("A L E R T A!" & vbCrLf & vbCrLf & "BASES DO FISCAL AMIGO DEVEM SER SINCRONIZADAS PELA FUNCAO EXISTENTE NAS RESPECTIVAS TELAS DE CADASTRO DAS CAIXAS DE ENTRADA!", MsgBoxStyle.Exclamation, "MENSAGEM")

    End Sub

    Private Sub btnSelecionarTodas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelecionarTodas.Click
        ' Selecting every row one by one relies on MultiSelect, which FormataDataGridView turns
        ' on. Iniciar then processes all listed databases.
        For I = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(I).Selected = True
        Next
    End Sub
#End Region

End Class
