' Refreshes an alert panel on each TimerIMPC tick. The handler stops TimerIMPC and TimerPend and
' zeroes every count box, then runs a series of query stages. Three stages on one connection
' bucket pending requests and product codes by age and count products missing federal or SP rows.
' Two stages on a second connection count EANs with status 7 in two databases. Each stage writes
' text boxes and picks ImageList1 indices 0, 1 or 2 for the status pictures; any exception shows a
' message box, restarts TimerIMPC and returns, leaving later boxes at zero. FormataGrid lays out
' DataGridView1, and one click handler hides or centers a panel.
Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class frmAlertas
    Inherits System.Windows.Forms.Form

    Private Sub TimerIMPC_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerIMPC.Tick
        ' Stopped first because the DoEvents calls below pump messages, and a running timer could
        ' raise another Tick while this one is still waiting on the database.
        TimerIMPC.Stop()
        ' Set before any query, so a tick that fails restarts at the normal period and not at the
        ' 100 ms of the first tick. A Windows Forms Timer rejects an Interval below 1, so TempoIMC
        ' must be positive when this line runs.
        TimerIMPC.Interval = TempoIMC
        lblIMPC.Text = "Processando ..."
        ' Lets the label repaint before the blocking queries freeze the UI thread.
        Application.DoEvents()

        Dim CommandMovel As New OleDbCommand
        Dim ConnectionMovel As New OleDbConnection
        Dim CommandCron As OleDbCommand
        Dim _adp As OleDbDataAdapter
        Dim ds As DataSet
        Dim dr As OleDb.OleDbDataReader
        Dim sql As String = ""

        ds = New DataSet
        _adp = New OleDbDataAdapter
        ConnectionMovel.ConnectionString = Diversos.ConnectionStringDB2
        CommandMovel.Connection = ConnectionMovel
        ' CommandTimeout is in seconds, so the queries on this connection may run for a very long
        ' time before failing.
        CommandMovel.CommandTimeout = 60000

        TimerPend.Stop()
        lblTPend.Text = "Processando ..."
        Application.DoEvents()

        ' The reset matters beyond display: the reference counters below add 1 to the current
        ' text, so without it they would keep growing from tick to tick.
        txtTPendIMPC.Text = "0"
        txtTPendIMPC_Verde.Text = "0"
        txtTPendIMPC_Amarelo.Text = "0"
        txtTPendIMPC_Vermelho.Text = "0"
        txtTRefIMPC.Text = "0"
        txtTRefIMPC_Verde.Text = "0"
        txtTRefIMPC_Amarelo.Text = "0"
        txtTRefIMPC_Vermelho.Text = "0"
        txtCenariosParadosIG.Text = "0"
        txtCenariosParadosIC.Text = "0"

        Try
            If ConnectionMovel.State = ConnectionState.Closed Then ConnectionMovel.Open()
            ' The batch fills the session temp table #t, which exists only while this connection
            ' stays open, so the next query must run before the connection is closed. In LIKE
            ' 'IC_%' the underscore is a single-character wildcard, not a literal.
            sql = "SELECT distinct"
            sql += " DataHoraSolicitacao = convert(varchar(30),s.DataHoraSolicitacao,121),"
            sql += " s.Produto"
            sql += " into #t"
            sql += " from	EFDProdutoSolicitacao s (NOLOCK)"
            sql += " where s.Status = 'P'"
            sql += " AND s.NomeBuffer LIKE 'IC_%'"

            CommandMovel.CommandText = sql
            CommandMovel.ExecuteNonQuery()

            ' Age buckets in hours: up to 48 counts in Verde, 49 to 72 in Amarelo, above 72 in
            ' Vermelho, so a request 50 hours old is Amarelo. Over an empty #t each SUM is NULL,
            ' which ToString turns into "" and Val into 0.
            sql = "select	Verde = sum( case when datediff(hour, DataHoraSolicitacao,getdate()) <= 48 then 1 else 0 end),"
            sql += " 		Amarelo	= sum( case when datediff(hour, DataHoraSolicitacao,getdate()) > 48 and datediff(hour, DataHoraSolicitacao,getdate()) <= 72 then 1 else 0 end),"
            sql += " 		Vermelho  = sum( case when datediff(hour, DataHoraSolicitacao,getdate()) > 72  then 1 else 0 end)"
            sql += " from	#t (NOLOCK)"

            CommandMovel.CommandText = sql
            dr = CommandMovel.ExecuteReader()
            While dr.Read
                txtTPendIMPC_Verde.Text = Val(dr("Verde").ToString.Trim)
                txtTPendIMPC_Amarelo.Text = Val(dr("Amarelo").ToString.Trim)
                txtTPendIMPC_Vermelho.Text = Val(dr("Vermelho").ToString.Trim)
            End While
            dr.Close()
            ' Total is the sum of the three buckets, e.g. 3 + 1 + 2 gives 6.
            txtTPendIMPC.Text = Val(txtTPendIMPC_Verde.Text) + Val(txtTPendIMPC_Amarelo.Text) + Val(txtTPendIMPC_Vermelho.Text)

            ' One row per EAN with the largest age in hours since the industry status changed.
            ' Only rows with no referential code, Serie 990 and a last character equal to what
            ' dbo.NovoCalculaDigitoEAN returns are counted.
            sql = "select EAN,"
            sql += " Tempo = max(datediff(hour, DataHoraStatusIndustria, GETDATE()))"
            sql += " FROM EFDProdutoEmitente pe WITH (NOLOCK)"
            sql += " where isnull(pe.ProdutoReferencialSPED,'') = ''"
            sql += " and dbo.NovoCalculaDigitoEAN(pe.EAN) = right(rtrim(convert(varchar(14),pe.EAN)),1)"
            sql += " AND pe.Serie = '990'"
            sql += " group by EAN "
            CommandMovel.CommandText = sql
            dr = CommandMovel.ExecuteReader()
            While dr.Read
                ' Thresholds here are 24 and 48 hours, tighter than the 48/72 of the pending
                ' query; Tempo 30 falls in Amarelo, and a NULL Tempo becomes 0 and counts as
                ' Verde.
                If Val(dr("Tempo").ToString.Trim) <= 24 Then
                    txtTRefIMPC_Verde.Text = Val(txtTRefIMPC_Verde.Text) + 1
                ElseIf Val(dr("Tempo").ToString.Trim) > 24 And Val(dr("Tempo").ToString.Trim) <= 48 Then
                    txtTRefIMPC_Amarelo.Text = Val(txtTRefIMPC_Amarelo.Text) + 1
                Else
                    txtTRefIMPC_Vermelho.Text = Val(txtTRefIMPC_Vermelho.Text) + 1
                End If
            End While
            dr.Close()
            txtTRefIMPC.Text = Val(txtTRefIMPC_Verde.Text) + Val(txtTRefIMPC_Amarelo.Text) + Val(txtTRefIMPC_Vermelho.Text)
            ' The worst bucket across both groups decides the picture: any third-bucket count
            ' gives index 2, else any second-bucket count gives 1, else 0.
            If Val(txtTPendIMPC_Vermelho.Text) + Val(txtTRefIMPC_Vermelho.Text) <> 0 Then
                pctIMPC_EAN.Image = ImageList1.Images(2)
            ElseIf Val(txtTPendIMPC_Amarelo.Text) + Val(txtTRefIMPC_Amarelo.Text) <> 0 Then
                pctIMPC_EAN.Image = ImageList1.Images(1)
            Else
                pctIMPC_EAN.Image = ImageList1.Images(0)
            End If


        Catch OleDbEx As OleDbException
            ' On failure the method returns with lblIMPC still showing the processing text, and
            ' TimerIMPC restarts at the normal interval.
            MsgBox("Erro No Banco de Dados: " + OleDbEx.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            TimerIMPC.Start()
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            TimerIMPC.Start()
            Exit Sub
        Finally
            ' Finally runs even on the Exit Sub paths, so the connection is closed whichever
            ' branch leaves the block.
            If ConnectionMovel.State = ConnectionState.Open Then ConnectionMovel.Close()
        End Try
        txtRefSemFedSefaz.Text = "0"
        Try
            If ConnectionMovel.State = ConnectionState.Closed Then ConnectionMovel.Open()
            ' A pair of chapter and item lands in #t once for each table it lacks a match in,
            ' matching on the first 8 characters of Produto; COUNT(DISTINCT) makes a pair missing
            ' from both count once. Both columns are char(4), so the concatenation is fixed-width
            ' and two different pairs cannot produce the same key.
            sql = "create table #t (capitulo char(4), item char(4))"
            sql += " insert #t (capitulo, item)"
            sql += " select  capitulo, item from EFDMatrizProdutos p (NOLOCK)"
            sql += " where  not exists (select 1 from EFDMatrizProdutosFederal f with (NOLOCK) where left(f.Produto,8) = left(p.Produto,8) )"
            sql += " insert #t (capitulo, item)"
            sql += " select  capitulo, item from EFDMatrizProdutos p (NOLOCK)"
            sql += " where  not exists (select 1 from EFDMatrizProdutosSefaz s with (NOLOCK) where left(s.Produto,8) = left(p.Produto,8) and s.UF = 'SP' )"
            sql += " select Qtde = count(distinct capitulo+item) from EFDMatrizProdutos p (NOLOCK)"
            sql += " where exists (select 1 from #t where #t.capitulo = p.capitulo and #t.item = p.item )"
            CommandMovel.CommandText = sql
            dr = CommandMovel.ExecuteReader()
            If dr.Read Then
                txtRefSemFedSefaz.Text = dr("Qtde").ToString.Trim
            End If
            dr.Close()
            ' This indicator has only two states, index 2 for any count and index 0 for none.
            If Val(txtRefSemFedSefaz.Text) <> 0 Then
                pctIMPC_NCM.Image = ImageList1.Images(2)
            Else
                pctIMPC_NCM.Image = ImageList1.Images(0)
            End If


        Catch OleDbEx As OleDbException
            MsgBox("Erro No Banco de Dados: " + OleDbEx.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            TimerIMPC.Start()
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            TimerIMPC.Start()
            Exit Sub
        Finally
            If ConnectionMovel.State = ConnectionState.Open Then ConnectionMovel.Close()
        End Try

        ' Second connection to a fixed server, with its string built by Funcoes for each database
        ' in turn.
        Dim ConnectionCron As New OleDbConnection
        CommandCron = New OleDbCommand
        Dim _servidor As String = "db.servidor.example,21433" : Dim _base As String = ""
        _base = "REV01"
        ConnectionCron.ConnectionString = Funcoes.RetornaProviderDatabaseGenericoNoProvedor(_servidor, _base, "")
        CommandCron.Connection = ConnectionCron
        CommandCron.CommandTimeout = 60
        Try
            If ConnectionCron.State = ConnectionState.Closed Then ConnectionCron.Open()
            ' Counts distinct EANs whose status equals the literal built by Funcoes.aspas.
            sql = "select Qtde = count(distinct i.EAN) from IGNFEItem i With (NOLOCK)"
            sql += " where i.Status = " & Funcoes.aspas("7")
            CommandCron.CommandText = sql
            dr = CommandCron.ExecuteReader()
            If dr.Read Then
                txtCenariosParadosIG.Text = dr("Qtde").ToString.Trim
            End If
            dr.Close()
        Catch mySQLEx As System.Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " + mySQLEx.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            TimerIMPC.Start()
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            TimerIMPC.Start()
            Exit Sub
        Finally
            If ConnectionCron.State = ConnectionState.Open Then ConnectionCron.Close()
        End Try

        ' The connection string can be changed here only because the Finally above closed the
        ' connection; changing it on an open OleDbConnection throws.
        _base = "CAT01"
        ConnectionCron.ConnectionString = Funcoes.RetornaProviderDatabaseGenericoNoProvedor(_servidor, _base, "")
        CommandCron.Connection = ConnectionCron
        CommandCron.CommandTimeout = 60
        Try
            If ConnectionCron.State = ConnectionState.Closed Then ConnectionCron.Open()
            sql = "select Qtde = count(distinct i.EAN) from IGNFEItem i With (NOLOCK)"
            sql += " where i.Status = " & Funcoes.aspas("7")
            CommandCron.CommandText = sql
            dr = CommandCron.ExecuteReader()
            If dr.Read Then
                txtCenariosParadosIC.Text = dr("Qtde").ToString.Trim
            End If
            dr.Close()
        Catch mySQLEx As System.Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " + mySQLEx.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            TimerIMPC.Start()
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            TimerIMPC.Start()
            Exit Sub
        Finally
            If ConnectionCron.State = ConnectionState.Open Then ConnectionCron.Close()
        End Try
        ' Runs after the earlier choice of picture and can only raise pctIMPC_EAN to index 2,
        ' never lower it.
        If Val(txtCenariosParadosIG.Text) <> 0 Or Val(txtCenariosParadosIC.Text) <> 0 Then
            pctIMPC_EAN.Image = ImageList1.Images(2)
        End If

        ' Restarted only on the success path here; the error branches restart it themselves. The
        ' next-run label assumes TempoIMC is in milliseconds, as the timer interval is.
        TimerIMPC.Start()
        lblIMPC.Text = "Último: " + Format(Now, "HH:mm:ss")
        lblIMPC_P.Text = "Próximo: " + Format(Now.AddMilliseconds(TempoIMC), "HH:mm:ss")
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Gives the last column the leftover width and sizes every other column to its displayed
    ''' cells. A grid with no columns skips the loop but then fails on the Atraso lookup, so the
    ''' method expects columns to exist, one of them named Atraso.
    ''' </summary>
    Private Sub FormataGrid()
        Dim dataGridStyle As DataGridViewCellStyle
        Dim i As Integer
        For i = 0 To DataGridView1.ColumnCount - 1
            If i = DataGridView1.ColumnCount - 1 Then
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next
        DataGridView1.Columns("Atraso").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.DefaultCellStyle.NullValue = ""                                                              'valores NULL sao exibidos como ""
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False                                       'quebra de linha desativada
        DataGridView1.AllowUserToAddRows = False                                                                   'Impede o usuario de adicionar linhas no grid
        DataGridView1.AllowUserToDeleteRows = False                                                                'Impede o usuario de excluir linhas no grid
        DataGridView1.AllowUserToResizeColumns = True                                                              'Permite que o usuário redimensione as colunas.
        DataGridView1.AllowUserToResizeRows = False                                                                'Impede o usuário de redimensionar as linhas
        dataGridStyle = New DataGridViewCellStyle                                                                  'Formato das linhas alteradas
        dataGridStyle.BackColor = Color.FromArgb(216, 228, 248)                                                    'Cor das linhas alteradas
        DataGridView1.AlternatingRowsDefaultCellStyle = dataGridStyle                                              'Aplicao estilo no grid
        DataGridView1.MultiSelect = True                                                                           'Permite que o usuário selecione varias linhas
        DataGridView1.ReadOnly = True                                                                              'Impede o usuario de editar qualquer célula
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect                                      'define que o usuario podera selecionar a linha inteira
        DataGridView1.RowHeadersVisible = False                                                                    'Define se uma coluna esquerda será exibida para servir de indicador de linha
        ' 6-point font keeps more rows visible in the panel.
        DataGridView1.DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 6, FontStyle.Regular)               'Formata o tipo de fonte da coluna
    End Sub

    ''' <summary>
    ''' Shared by two buttons and branches on the late-bound sender.name, so the button names must
    ''' stay exactly as written.
    ''' </summary>
    Private Sub btnFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFechar.Click, btnVisualizar.Click
        If sender.name = "btnFechar" Then
            pnlCadastrosAbertos.Visible = False
        ElseIf sender.name = "btnVisualizar" Then
            ' Centers the panel horizontally. The result of / is a Double rounded on assignment,
            ' e.g. form width 801 and panel width 400 give 200.5, which rounds to 200.
            pnlCadastrosAbertos.Left = (Me.Width - pnlCadastrosAbertos.Width) / 2
            pnlCadastrosAbertos.Top = 5
            pnlCadastrosAbertos.Visible = True
        End If
    End Sub
End Class
