' Refreshes four alert panels on the form from the database, each on its own self-rescheduling
' timer. Each Tick handler stops its timer, resets its text boxes to zero, opens a fresh OleDb
' connection from Diversos.ConnectionStringDB2, runs aggregate SQL, writes the counts into text
' boxes and picks an ImageList1 image by severity. In Finally, every handler closes the
' connection, restarts its timer with the matching TempoTimer value and shows the last and next
' run times, so the cycle continues even after a failed query. Errors are only reported in a
' message box; the panel then keeps the zeros set at the start.
#Region " Imports "

Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms

#End Region

Partial Public Class frmAlertas
    Inherits System.Windows.Forms.Form

#Region " Declarações "

#End Region

#Region " TIMERS "

    ''' <summary>
    ''' Counts EANs flagged for review and buckets each one by how many hours it has waited since
    ''' DataHoraNecessitaRevisao.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick

        ' Stopping first keeps this Tick from firing again while the query runs, including during
        ' the DoEvents calls, which pump pending messages. Finally restarts the timer.
        Timer3.Stop()
        lblP3.Text = "Processando ..."
        ' Lets the form repaint "Processando ..." before the UI thread blocks on the database.
        Application.DoEvents()
        ' Zera os valores das Labels
        txtT3.Text = "0"
        ' The colour boxes start at zero so an error or an empty result leaves a consistent zero
        ' display.
        txtT3_Verde.Text = "0"
        txtT3_Amarelo.Text = "0"
        txtT3_Vermelho.Text = "0"

        Dim RFDConnection As New OleDbConnection
        Dim RFDCommand As New OleDbCommand
        Dim RFDDataReader As OleDbDataReader
        Dim SQL As String = ""

        RFDConnection.ConnectionString = Diversos.ConnectionStringDB2
        RFDCommand.Connection = RFDConnection
        ' OleDbCommand.CommandTimeout is in seconds, so 60000 lets a query run far longer than the
        ' default.
        RFDCommand.CommandTimeout = 60000

        Try

            ' The connection is always new here, so this check only guards the Open call.
            If RFDConnection.State = ConnectionState.Closed Then
                RFDConnection.Open()
            End If

            SQL = "select EAN,"
            ' Takes the largest hour difference per EAN, so an EAN with several flagged rows is
            ' bucketed by its oldest one. The result goes into the session temp table #t.
            SQL += " Tempo = max(datediff(hour, DataHoraNecessitaRevisao, GETDATE()))"
            SQL += " into #t"
            SQL += " FROM EFDProdutoEmitente pe WITH (NOLOCK)"
            ' Rows with a null or empty ProdutoReferencialSPED are ignored.
            SQL += " where isnull(pe.ProdutoReferencialSPED,'') <> ''"
            SQL += " and  pe.NecessitaRevisao = 'S'"
            SQL += " group by EAN "
            ' Both statements go in one batch on the same connection, so the second select can see
            ' #t; the final select is the only one that returns rows.
            SQL += vbNewLine
            SQL += " select "
            ' An EAN whose Tempo is null (no DataHoraNecessitaRevisao) counts as red. Each case
            ' has no Else, so a bucket with no matches sums to NULL rather than 0.
            SQL += " Vermelho = sum(case when Tempo is null or Tempo > 48 then 1 end),"
            SQL += " Amarelo = sum(case when Tempo > 24 and Tempo <= 48 then 1 end),"
            ' For example, Tempo 10 falls in Verde, 30 in Amarelo, and 49 in Vermelho. Exactly 24
            ' is still Verde and exactly 48 is still Amarelo.
            SQL += " Verde = sum(case when Tempo <= 24  then 1 end)"
            SQL += " from #t"

            RFDCommand.CommandText = SQL
            RFDDataReader = RFDCommand.ExecuteReader

            ' The aggregate select always yields one row, but NULL sums come back as DBNull.
            If RFDDataReader.Read Then

                ' DBNull.ToString gives an empty string and Val of that is 0, so a NULL bucket
                ' shows "0".
                txtT3_Verde.Text = Val(RFDDataReader.Item("Verde").ToString.Trim)
                txtT3_Amarelo.Text = Val(RFDDataReader.Item("Amarelo").ToString.Trim)
                txtT3_Vermelho.Text = Val(RFDDataReader.Item("Vermelho").ToString.Trim)

            End If

            RFDDataReader.Close()

            ' Val turns the box texts back into numbers. For example, 3 + 1 + 0 gives 4, which is
            ' then written back as text.
            txtT3.Text = Val(txtT3_Verde.Text) + Val(txtT3_Amarelo.Text) + Val(txtT3_Vermelho.Text)

            ' Red takes precedence over yellow. With Verde 3, Amarelo 1 and Vermelho 0, image
            ' index 1 is chosen; index 0 is used only when both red and yellow are zero.
            If Val(txtT3_Vermelho.Text) <> 0 Then
                pct3.Image = ImageList1.Images.Item(2)
            ElseIf Val(txtT3_Amarelo.Text) <> 0 Then
                pct3.Image = ImageList1.Images.Item(1)
            Else
                pct3.Image = ImageList1.Images.Item(0)
            End If

        Catch ex As OleDbException

            ' The message box blocks until dismissed, so the timer restart in Finally waits for
            ' the user.
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Catch excSys As Exception

            MsgBox(excSys.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Finally

            ' Closes the connection whether or not the query succeeded.
            If RFDConnection.State = ConnectionState.Open Then
                RFDConnection.Close()
            End If
            ' The interval is reassigned on every tick, so a change to TempoTimer3 takes effect
            ' from the next cycle.
            Timer3.Interval = TempoTimer3
            Timer3.Start()
            lblP3.Text = "Último: " & Format(Now, "HH:mm:ss")
            ' The "next" time is computed from Now plus the interval, matching when the restarted
            ' timer will fire.
            lblP3_P.Text = "Próximo: " & Format(Now.AddMilliseconds(TempoTimer3), "HH:mm:ss")

            Application.DoEvents()

        End Try

    End Sub

    ''' <summary>
    ''' Counts product rows that have a SPED reference but whose NCM has no entry in EFDMatrizNCM.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick

        ' The same stop, process and restart pattern as Timer3_Tick.
        Timer5.Stop()
        lblP5.Text = "Processando ..."
        Application.DoEvents()
        ' Zera o valor da Label
        txtT5.Text = "0"

        Dim RFDConnection As New OleDbConnection
        Dim RFDCommand As New OleDbCommand
        Dim RFDDataReader As OleDbDataReader
        Dim SQL As String = ""

        RFDConnection.ConnectionString = Diversos.ConnectionStringDB2
        RFDCommand.Connection = RFDConnection
        RFDCommand.CommandTimeout = 60000

        Try

            If RFDConnection.State = ConnectionState.Closed Then
                RFDConnection.Open()
            End If

            ' Pega a quantidade total de EANs de diolada que não consta na tabela de NCM

            SQL = "select Qtde = count(1) "
            ' count(1) counts rows, not distinct EANs, so the same EAN from several rows is
            ' counted more than once.
            SQL += " FROM EFDProdutoEmitente pe WITH (NOLOCK)"
            SQL += " where isnull(pe.ProdutoReferencialSPED,'') <> ''"
            SQL += " and not exists (select 1 from EFDMatrizNCM n WITH (NOLOCK)"
            ' A row with a null NCM never matches n.NCM, so it is always counted as missing.
            SQL += " where n.NCM = pe.NCM)"

            RFDCommand.CommandText = SQL
            RFDDataReader = RFDCommand.ExecuteReader

            If RFDDataReader.Read Then
                ' count never returns NULL, so Qtde is always a number, possibly 0.
                txtT5.Text = Val(RFDDataReader.Item("Qtde").ToString.Trim)
            End If

            RFDDataReader.Close()

            ' This panel has only two states: index 0 when the count is zero, otherwise index 2,
            ' with no yellow level.
            If Val(txtT5.Text) = 0 Then
                pct5.Image = ImageList1.Images.Item(0)
            Else
                pct5.Image = ImageList1.Images.Item(2)
            End If

        Catch ex As OleDbException

            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Catch excSys As Exception

            MsgBox(excSys.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Finally

            If RFDConnection.State = ConnectionState.Open Then
                RFDConnection.Close()
            End If
            Timer5.Interval = TempoTimer5
            Timer5.Start()
            lblP5.Text = "Último: " & Format(Now, "HH:mm:ss")
            lblP5_P.Text = "Próximo: " & Format(Now.AddMilliseconds(TempoTimer5), "HH:mm:ss")

            Application.DoEvents()

        End Try

    End Sub

    ''' <summary>
    ''' Counts distinct EANs whose ProdutoReferencialSPED has no matching Produto in
    ''' EFDMatrizProdutos.
    ''' </summary>
    Private Sub Timer7_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer7.Tick

        Timer7.Stop()
        lblP7.Text = "Processando ..."
        Application.DoEvents()
        ' Zera o valor da Label
        txtT7.Text = "0"

        Dim RFDConnection As New OleDbConnection
        Dim RFDCommand As New OleDbCommand
        Dim RFDDataReader As OleDbDataReader
        Dim SQL As String = ""

        RFDConnection.ConnectionString = Diversos.ConnectionStringDB2
        RFDCommand.Connection = RFDConnection
        RFDCommand.CommandTimeout = 60000

        Try

            If RFDConnection.State = ConnectionState.Closed Then
                RFDConnection.Open()
            End If

            ' Unlike Timer5_Tick, this uses count(distinct EAN), so duplicate rows for one EAN add
            ' 1.
            SQL = "select Qtde = count(distinct EAN)"
            SQL += " FROM EFDProdutoEmitente pe WITH (NOLOCK)"
            SQL += " where isnull(pe.ProdutoReferencialSPED,'') <> ''"
            SQL += " and not exists (select 1 from EFDMatrizProdutos p with (NOLOCK) where p.Produto = pe.ProdutoReferencialSPED)"

            RFDCommand.CommandText = SQL
            RFDDataReader = RFDCommand.ExecuteReader

            If RFDDataReader.Read Then
                txtT7.Text = Val(RFDDataReader.Item("Qtde").ToString.Trim)
            End If

            RFDDataReader.Close()

            ' Any nonzero count selects image index 2; zero selects index 0.
            If Val(txtT7.Text) = 0 Then
                pct7.Image = ImageList1.Images.Item(0)
            Else
                pct7.Image = ImageList1.Images.Item(2)
            End If

        Catch ex As OleDbException

            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Catch excSys As Exception

            MsgBox(excSys.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Finally

            If RFDConnection.State = ConnectionState.Open Then
                RFDConnection.Close()
            End If
            Timer7.Interval = TempoTimer7
            Timer7.Start()
            lblP7.Text = "Último: " & Format(Now, "HH:mm:ss")
            lblP7_P.Text = "Próximo: " & Format(Now.AddMilliseconds(TempoTimer7), "HH:mm:ss")

            Application.DoEvents()

        End Try

    End Sub

    ''' <summary>
    ''' Counts product requests with status P and with status N for active inbox boxes, bucketing
    ''' them by hours since DataHoraSolicitacao. Both result sets feed one shared image.
    ''' </summary>
    Private Sub TimerTP_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerPend.Tick

        ' Both sets of boxes are zeroed below, so a status with no rows still shows 0.
        TimerPend.Stop()
        lblTPend.Text = "Processando ..."
        Application.DoEvents()
        ' Zera os valores das Labels
        txtTPend.Text = "0"
        txtTPend_Verde.Text = "0"
        txtTPend_Amarelo.Text = "0"
        txtTPend_Vermelho.Text = "0"

        txtTNaoEncon.Text = "0"
        txtTNaoEncon_Verde.Text = "0"
        txtTNaoEncon_Amarelo.Text = "0"
        txtTNaoEncon_Vermelho.Text = "0"

        Dim RFDConnection As New OleDbConnection
        Dim RFDCommand As New OleDbCommand
        Dim RFDDataReader As OleDbDataReader
        Dim SQL As String = ""

        RFDConnection.ConnectionString = Diversos.ConnectionStringDB2
        RFDCommand.Connection = RFDConnection
        RFDCommand.CommandTimeout = 60000

        Try

            If RFDConnection.State = ConnectionState.Closed Then
                RFDConnection.Open()
            End If

            ' Primeiro Pegar as Solicitações com Status = P

            SQL = "SELECT distinct"
            ' Style 121 converts to the text form yyyy-mm-dd hh:mi:ss.mmm. Because #t stores it as
            ' varchar, the later datediff works on text that SQL Server converts back to a
            ' datetime.
            SQL += " DataHoraSolicitacao = convert(varchar(30),s.DataHoraSolicitacao,121),"
            SQL += " s.Produto,"
            SQL += " s.CB,"
            SQL += " s.TipoItem,"
            SQL += " s.Apelido,"
            SQL += " RegimeEspecialICMS = isnull(e.RegimeEspecialICMS,'N'),"
            SQL += " Descricao = rtrim(s.descricao),"
            SQL += " s.Unidade,"
            SQL += " UFCaixaEntrada = e.UF,"
            SQL += " s.NCM,"
            SQL += " s.ProdutoReferencialSPED,"
            SQL += " TrazerColecao = 'NAO',"
            SQL += " s.NomeBuffer,"
            SQL += " e.IPServidorSPED,"
            ' Correlated subqueries choose one identification and one name per NomeBuffer, so
            ' several inboxes sharing a database name do not change the row count.
            SQL += " CaixaEntrada = (select min(Identificacao) from RFDCaixaEntrada ee (NOLOCK) where ee.NomeDatabaseSPED = s.NomeBuffer),"
            SQL += " NomeCaixaEntrada = (select max(Nome) from RFDCaixaEntrada ee (NOLOCK) where ee.NomeDatabaseSPED = s.NomeBuffer),"
            SQL += " NomeCentralizador = c.nome,"
            SQL += " s.Status,"
            SQL += " s.UsuarioSolicitante,"
            SQL += " s.UsuarioAtendimento,"
            SQL += " s.DataHoraAtendimento,"
            SQL += " flagCombustivel = isnull(s.flagCombustivel,'N'),"
            SQL += " s.cProdANP,"
            SQL += " SALVAR = 'NAO'"
            SQL += " into #t"
            ' This uses an old-style comma join filtered in the WHERE clause. Only requests whose
            ' NomeBuffer matches an inbox with Status 'A' and a valid centralizer remain.
            SQL += " from	EFDProdutoSolicitacao s (NOLOCK),"
            SQL += " RFDCentralizador c (NOLOCK),"
            SQL += " RFDCaixaEntrada e (NOLOCK)"
            SQL += " where	s.NomeBuffer	= e.NomeDatabaseSPED"
            SQL += " and c.identificacao = e.centralizador"
            SQL += " and e.Status = 'A'"
            SQL += " and s.Status = 'P'"

            ' Aqui foram incluidas as caixas sucursais que o usario logado é responsavel pela análise
            SQL += Funcoes.ExcluiCaixasElsariaResponsavelRevisao(My.Settings.UsuarioLogin.ToUpper.Trim, True, False)

            ' The text returned by Funcoes.ExcluiCaixasElsariaResponsavelRevisao, for the trimmed
            ' upper-case login, was appended right after the status filter, so it becomes part of
            ' this WHERE clause. Its last argument is False here and True for the N pass.
            RFDCommand.CommandText = SQL
            ' SELECT INTO returns no rows, so ExecuteNonQuery only fills #t for the next statement
            ' on this same connection.
            RFDCommand.ExecuteNonQuery()

            Dim Status As String

            ' Pega a quantidade total de EANs Com RFD = P
            SQL = "select	Status,"
            ' These thresholds are 48 and 72 hours, not Timer3's 24 and 48. For example, a request
            ' 50 hours old counts as Amarelo; exactly 48 is Verde and exactly 72 is Amarelo.
            SQL += "        Verde = sum( case when datediff(hour, DataHoraSolicitacao,getdate()) <= 48 then 1 else 0 end),"
            SQL += " 		Amarelo	= sum( case when datediff(hour, DataHoraSolicitacao,getdate()) > 48 and datediff(hour, DataHoraSolicitacao,getdate()) <= 72 then 1 else 0 end),"
            SQL += " 		Vermelho  = sum( case when datediff(hour, DataHoraSolicitacao,getdate()) > 72  then 1 else 0 end)"
            SQL += " from	#t (NOLOCK)"
            SQL += " group by Status"

            RFDCommand.CommandText = SQL
            RFDDataReader = RFDCommand.ExecuteReader

            ' #t holds only status P rows, so at most one row comes back. The Status check still
            ' ignores any other value.
            While RFDDataReader.Read

                Status = RFDDataReader.Item("Status").ToString.Trim

                If Status = "P" Then
                    txtTPend_Verde.Text = Val(RFDDataReader.Item("Verde").ToString.Trim)
                    txtTPend_Amarelo.Text = Val(RFDDataReader.Item("Amarelo").ToString.Trim)
                    txtTPend_Vermelho.Text = Val(RFDDataReader.Item("Vermelho").ToString.Trim)
                End If

            End While

            RFDDataReader.Close()

            ' Elimina a tabela temporária com os registro do RDF = P
            SQL = "drop table #t"
            ' #t must be dropped before the next SELECT INTO #t on the same session, because
            ' creating a temp table with an existing name fails.
            RFDCommand.CommandText = SQL
            RFDCommand.ExecuteNonQuery()

            ' Second Pegar as Solicitações com Status = N

            SQL = "SELECT distinct"
            SQL += " DataHoraSolicitacao = convert(varchar(30),s.DataHoraSolicitacao,121),"
            SQL += " s.Produto,"
            SQL += " s.CB,"
            SQL += " s.TipoItem,"
            SQL += " s.Apelido,"
            SQL += " RegimeEspecialICMS = isnull(e.RegimeEspecialICMS,'N'),"
            SQL += " Descricao = rtrim(s.descricao),"
            SQL += " s.Unidade,"
            SQL += " UFCaixaEntrada = e.UF,"
            SQL += " s.NCM,"
            SQL += " s.ProdutoReferencialSPED,"
            SQL += " TrazerColecao = 'NAO',"
            SQL += " s.NomeBuffer,"
            SQL += " e.IPServidorSPED,"
            SQL += " CaixaEntrada = (select min(Identificacao) from RFDCaixaEntrada ee (NOLOCK) where ee.NomeDatabaseSPED = s.NomeBuffer),"
            SQL += " NomeCaixaEntrada = (select max(Nome) from RFDCaixaEntrada ee (NOLOCK) where ee.NomeDatabaseSPED = s.NomeBuffer),"
            SQL += " NomeCentralizador = c.nome,"
            SQL += " s.Status,"
            SQL += " s.UsuarioSolicitante,"
            SQL += " s.UsuarioAtendimento,"
            SQL += " s.DataHoraAtendimento,"
            SQL += " flagCombustivel = isnull(s.flagCombustivel,'N'),"
            SQL += " s.cProdANP,"
            SQL += " SALVAR = 'NAO'"
            SQL += " into #t"
            SQL += " from	EFDProdutoSolicitacao s (NOLOCK),"
            SQL += " RFDCentralizador c (NOLOCK),"
            SQL += " RFDCaixaEntrada e (NOLOCK)"
            SQL += " where	s.NomeBuffer	= e.NomeDatabaseSPED"
            SQL += " and c.identificacao = e.centralizador"
            SQL += " and e.Status = 'A'"
            SQL += " and s.Status = 'N'"

            ' Aqui foram incluidas as caixas sucursais que o usario logado é responsavel pela análise
            SQL += Funcoes.ExcluiCaixasElsariaResponsavelRevisao(My.Settings.UsuarioLogin.ToUpper.Trim, True, True)

            RFDCommand.CommandText = SQL
            RFDCommand.ExecuteNonQuery()

            ' Pega a quantidade total de EANs Com RFD = N
            SQL = "select	Status,"
            SQL += "        Verde = sum( case when datediff(hour, DataHoraSolicitacao,getdate()) <= 48 then 1 else 0 end),"
            SQL += " 		Amarelo	= sum( case when datediff(hour, DataHoraSolicitacao,getdate()) > 48 and datediff(hour, DataHoraSolicitacao,getdate()) <= 72 then 1 else 0 end),"
            SQL += " 		Vermelho  = sum( case when datediff(hour, DataHoraSolicitacao,getdate()) > 72  then 1 else 0 end)"
            SQL += " from	#t (NOLOCK)"
            SQL += " group by Status"
            RFDCommand.CommandText = SQL
            ' If no N rows exist, the loop does not run and the N boxes keep the zeros set at the
            ' start.
            RFDDataReader = RFDCommand.ExecuteReader

            While RFDDataReader.Read

                Status = RFDDataReader.Item("Status").ToString.Trim

                If Status = "N" Then
                    txtTNaoEncon_Verde.Text = Val(RFDDataReader.Item("Verde").ToString.Trim)
                    txtTNaoEncon_Amarelo.Text = Val(RFDDataReader.Item("Amarelo").ToString.Trim)
                    txtTNaoEncon_Vermelho.Text = Val(RFDDataReader.Item("Vermelho").ToString.Trim)
                End If

            End While

            RFDDataReader.Close()

            ' Completa a Quantidade Pendente
            txtTPend.Text = Val(txtTPend_Verde.Text) + Val(txtTPend_Amarelo.Text) + Val(txtTPend_Vermelho.Text)
            ' Completa a Quantidade Não Encontrado
            txtTNaoEncon.Text = Val(txtTNaoEncon_Verde.Text) + Val(txtTNaoEncon_Amarelo.Text) + Val(txtTNaoEncon_Vermelho.Text)

            ' The image reflects the worse of the two statuses: red if either has red items, then
            ' yellow if either has yellow, otherwise index 0.
            If Val(txtTPend_Vermelho.Text) <> 0 Or Val(txtTNaoEncon_Vermelho.Text) <> 0 Then
                pctPend.Image = ImageList1.Images.Item(2)
            ElseIf Val(txtTPend_Amarelo.Text) <> 0 Or Val(txtTNaoEncon_Amarelo.Text) <> 0 Then
                pctPend.Image = ImageList1.Images.Item(1)
            Else
                pctPend.Image = ImageList1.Images.Item(0)
            End If

        Catch ex As OleDbException

            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Catch excSys As Exception

            MsgBox(excSys.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Finally

            If RFDConnection.State = ConnectionState.Open Then
                RFDConnection.Close()
            End If
            ' The restart happens even if the first pass failed, so a broken query is retried on
            ' the next interval.
            TimerPend.Interval = TempoTimerPend
            TimerPend.Start()
            lblTPend.Text = "Último: " & Format(Now, "HH:mm:ss")
            lblTPend_P.Text = "Próximo: " & Format(Now.AddMilliseconds(TempoTimerPend), "HH:mm:ss")

            Application.DoEvents()

        End Try

    End Sub

#End Region

End Class
