' Refreshes the review panel of the alerts form on each timer tick. It stops the timer and zeroes
' every counter. It then runs four queries in order over one OleDb connection, reusing a single
' command object. The first two queries fill per-status totals and green, yellow and red age
' buckets, and the second adds onto what the first wrote. The third builds temporary tables and
' binds the oldest pending names to the grid, and the fourth counts tickets. The counters then
' pick the status image, and the Finally block closes the connection and restarts the timer, so an
' error does not stop polling.
Imports System.Data.OleDb
Imports TORROREXFuncoes

Partial Public Class frmAlertas
    Inherits System.Windows.Forms.Form

Private Sub TimerREV_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerREV.Tick

    ' Stopping first keeps new ticks from firing while the slow queries run; Finally starts the
    ' timer again.
    TimerREV.Stop()

    lblRev.Text = "Processando ..."
    ' DoEvents lets the label repaint before the UI thread blocks on the database.
    Application.DoEvents()

    ' Every counter is reset so a status that returns no row shows 0 rather than last tick's
    ' value; the second query also adds onto these values.
    txtTS.Text = "0"
    txtTS_Verde.Text = "0"
    txtTS_Amarelo.Text = "0"
    txtTS_Vermelho.Text = "0"

    txtTL.Text = "0"
    txtTL_Verde.Text = "0"
    txtTL_Amarelo.Text = "0"
    txtTL_Vermelho.Text = "0"

    txtTR.Text = "0"
    txtTR_Verde.Text = "0"
    txtTR_Amarelo.Text = "0"
    txtTR_Vermelho.Text = "0"

    txtTicket.Text = "0"
    lblTicket.BackColor = Color.Black

    ' Clearing the columns lets the grid rebuild them from the third query's result when it is
    ' rebound.
    DataGridView1.Columns.Clear()

    Dim MeuConnectionDB2 As New OleDbConnection
    Dim MeuCommand As New OleDbCommand
    Dim MeuReader As OleDbDataReader
    Dim MeuSQL As String = ""


    MeuConnectionDB2.ConnectionString = ConnectionStringDB2
    MeuCommand.Connection = MeuConnectionDB2
    ' CommandTimeout is in seconds and applies to all four queries because the same command object
    ' is reused.
    MeuCommand.CommandTimeout = 60000

    Try


        If MeuConnectionDB2.State = ConnectionState.Closed Then MeuConnectionDB2.Open()


        ' Groups requests by status. QtdeCadastros counts distinct buffers, while the buckets
        ' count rows by age: 15 days is Amarelo (>10 and <=20), exactly 10 is Verde, and 21 is
        ' Vermelho. datediff(day) counts calendar-day boundaries, so a request from late yesterday
        ' is 1 day old.
        MeuSQL = "select s.Status,"
        MeuSQL += " 		QtdeCadastros = count(distinct NomeBuffer),"
        MeuSQL += " 		Verde		= sum( case when datediff(day, DataHoraSolicitacao,getdate()) <= 10 then 1 else 0 end),"
        MeuSQL += "   		Amarelo	= sum( case when datediff(day, DataHoraSolicitacao,getdate()) > 10 and datediff(day, DataHoraSolicitacao,getdate()) <= 20 then 1 else 0 end),"
        MeuSQL += "  		Vermelho  = sum( case when datediff(day, DataHoraSolicitacao,getdate()) > 20 then 1 else 0 end)"
        MeuSQL += " from	EFDProdutoSolicitacao s (NOLOCK),"
        MeuSQL += " RFDCentralizador c (NOLOCK),"
        MeuSQL += " RFDCaixaEntrada e (NOLOCK)"
        MeuSQL += " where	s.NomeBuffer	= e.NomeDatabaseSPED"
        MeuSQL += " and c.identificacao = e.centralizador"
        MeuSQL += " and ("
        ' A box matches either when its identification equals the database name, or when its first
        ' eight characters equal that name with 'SPED' removed.
        MeuSQL += " e.Identificacao = e.NomeDatabaseSPED OR left(e.Identificacao,8) = replace(e.NomeDatabaseSPED,'SPED','')"
        MeuSQL += " )"
        MeuSQL += " and s.Status  in ('S','L')"
        MeuSQL += " and e.Status = 'A'"


        ' The text returned for the upper-cased, trimmed login is spliced between the last where
        ' condition and the group by, so it must be valid SQL in that position.
        MeuSQL += Funcoes.ExcluiCaixasElsariaResponsavelRevisao(My.Settings.UsuarioLogin.ToUpper.Trim(), True, False)

        MeuSQL += " group by s.Status"

        MeuCommand.CommandText = MeuSQL
        MeuReader = MeuCommand.ExecuteReader

        Do While MeuReader.Read
            If MeuReader.Item("Status").ToString.Trim = "S" Then
                ' Val yields 0 for empty or non-numeric text, and the resulting Double is
                ' converted back to text for the box.
                txtTS.Text = Val(MeuReader.Item("QtdeCadastros").ToString.Trim)
                txtTS_Verde.Text = Val(MeuReader.Item("Verde").ToString.Trim)
                txtTS_Amarelo.Text = Val(MeuReader.Item("Amarelo").ToString.Trim)
                txtTS_Vermelho.Text = Val(MeuReader.Item("Vermelho").ToString.Trim)
            ElseIf MeuReader.Item("Status").ToString.Trim = "L" Then
                txtTL.Text = Val(MeuReader.Item("QtdeCadastros").ToString.Trim)
                txtTL_Verde.Text = Val(MeuReader.Item("Verde").ToString.Trim)
                txtTL_Amarelo.Text = Val(MeuReader.Item("Amarelo").ToString.Trim)
                txtTL_Vermelho.Text = Val(MeuReader.Item("Vermelho").ToString.Trim)
            ElseIf MeuReader.Item("Status").ToString.Trim = "R" Then
                txtTR.Text = Val(MeuReader.Item("QtdeCadastros").ToString.Trim)
                txtTR_Verde.Text = Val(MeuReader.Item("Verde").ToString.Trim)
                txtTR_Amarelo.Text = Val(MeuReader.Item("Amarelo").ToString.Trim)
                txtTR_Vermelho.Text = Val(MeuReader.Item("Vermelho").ToString.Trim)
            End If
        Loop

        ' The reader is closed before the command runs again, because an OleDb connection allows
        ' only one open reader.
        MeuReader.Close()


        ' Counts only status 'R' rows with the same age buckets and box matching, and adds its
        ' results to the counters instead of overwriting them.
        MeuSQL = "select s.Status,"
        MeuSQL += " 		QtdeCadastros = count(distinct NomeBuffer),"
        MeuSQL += " 		Verde		= sum( case when datediff(day, DataHoraSolicitacao,getdate()) <= 10 then 1 else 0 end),"
        MeuSQL += "   		Amarelo	= sum( case when datediff(day, DataHoraSolicitacao,getdate()) > 10 and datediff(day, DataHoraSolicitacao,getdate()) <= 20 then 1 else 0 end),"
        MeuSQL += "  		Vermelho  = sum( case when datediff(day, DataHoraSolicitacao,getdate()) > 20 then 1 else 0 end)"
        MeuSQL += " from	EFDProdutoSolicitacao s (NOLOCK),"
        MeuSQL += " RFDCentralizador c (NOLOCK),"
        MeuSQL += " RFDCaixaEntrada e (NOLOCK)"
        MeuSQL += " where	s.NomeBuffer	= e.NomeDatabaseSPED"
        MeuSQL += " and c.identificacao = e.centralizador"
        MeuSQL += " and ("
        MeuSQL += " e.Identificacao = e.NomeDatabaseSPED OR left(e.Identificacao,8) = replace(e.NomeDatabaseSPED,'SPED','')"
        MeuSQL += " )"
        MeuSQL += " and s.Status = 'R'"
        MeuSQL += " and e.Status = 'A'"

        MeuSQL += " group by s.Status"

        MeuCommand.CommandText = MeuSQL
        MeuReader = MeuCommand.ExecuteReader

        Do While MeuReader.Read
            If MeuReader.Item("Status").ToString.Trim = "S" Then
                ' Adding keeps any value already written by the first query; for example, 3 from
                ' before plus 2 here shows 5.
                txtTS.Text = Val(txtTS.Text) + Val(MeuReader.Item("QtdeCadastros").ToString.Trim)
                txtTS_Verde.Text = Val(txtTS_Verde.Text) + Val(MeuReader.Item("Verde").ToString.Trim)
                txtTS_Amarelo.Text = Val(txtTS_Amarelo.Text) + Val(MeuReader.Item("Amarelo").ToString.Trim)
                txtTS_Vermelho.Text = Val(txtTS_Vermelho.Text) + Val(MeuReader.Item("Vermelho").ToString.Trim)
            ElseIf MeuReader.Item("Status").ToString.Trim = "L" Then
                txtTL.Text = Val(txtTL.Text) + Val(MeuReader.Item("QtdeCadastros").ToString.Trim)
                txtTL_Verde.Text = Val(txtTL_Verde.Text) + Val(MeuReader.Item("Verde").ToString.Trim)
                txtTL_Amarelo.Text = Val(txtTL_Amarelo.Text) + Val(MeuReader.Item("Amarelo").ToString.Trim)
                txtTL_Vermelho.Text = Val(txtTL_Vermelho.Text) + Val(MeuReader.Item("Vermelho").ToString.Trim)
            ElseIf MeuReader.Item("Status").ToString.Trim = "R" Then
                txtTR.Text = Val(txtTR.Text) + Val(MeuReader.Item("QtdeCadastros").ToString.Trim)
                txtTR_Verde.Text = Val(txtTR_Verde.Text) + Val(MeuReader.Item("Verde").ToString.Trim)
                txtTR_Amarelo.Text = Val(txtTR_Amarelo.Text) + Val(MeuReader.Item("Amarelo").ToString.Trim)
                txtTR_Vermelho.Text = Val(txtTR_Vermelho.Text) + Val(MeuReader.Item("Vermelho").ToString.Trim)
            End If
        Loop
        MeuReader.Close()

        Dim MeuDataSet As New DataSet
        Dim MeuDataAdapter As New OleDbDataAdapter

        ' A three-statement batch separated by line breaks. #m keeps the earliest request time per
        ' buffer across S, L and R. #f joins those buffers to active boxes and keeps the smallest
        ' box name. The final select lists each name with its days of delay, oldest first.
        MeuSQL = "select  NomeBuffer,"
        MeuSQL += " DataHoraSolicitacao = min(DataHoraSolicitacao)"
        MeuSQL += " into	#m"
        MeuSQL += " from	EFDProdutoSolicitacao s (NOLOCK) "
        MeuSQL += " where	s.Status  in ('S','L','R')"
        MeuSQL += " group by NomeBuffer"
        MeuSQL += vbCrLf
        MeuSQL += " select	#m.NomeBuffer,"
        MeuSQL += " Nome = min(e.Nome),"
        MeuSQL += " #m.DataHoraSolicitacao"
        MeuSQL += " into	#f"
        MeuSQL += " from	#m (NOLOCK),RFDCentralizador c (NOLOCK), RFDCaixaEntrada e (NOLOCK)"
        MeuSQL += " where	#m.NomeBuffer = e.NomeDatabaseSPED"
        MeuSQL += " and    c.identificacao = e.centralizador"
        MeuSQL += " and ("
        MeuSQL += " e.Identificacao = e.NomeDatabaseSPED OR left(e.Identificacao,8) = replace(e.NomeDatabaseSPED,'SPED','')"
        MeuSQL += " )"
        MeuSQL += " and e.Status = 'A'"

        MeuSQL += Funcoes.ExcluiCaixasElsariaResponsavelRevisao(My.Settings.UsuarioLogin.ToUpper.Trim(), True, False)

        MeuSQL += " group by  #m.NomeBuffer, #m.DataHoraSolicitacao"
        MeuSQL += vbCrLf
        MeuSQL += " select	Nome,"
        MeuSQL += " Atraso = datediff(day,DataHoraSolicitacao,GETDATE())"

        MeuSQL += " from	#f"
        MeuSQL += " group by Nome,DataHoraSolicitacao"
        MeuSQL += " order by DataHoraSolicitacao"

        MeuCommand.CommandText = MeuSQL
        MeuDataAdapter.SelectCommand = MeuCommand
        ' Fill runs the whole batch and stores the final select's rows as table "Tabela".
        MeuDataAdapter.Fill(MeuDataSet, "Tabela")
        DataGridView1.DataSource = MeuDataSet
        DataGridView1.DataMember = "Tabela"
        ' Formatting runs only when binding produced columns.
        If DataGridView1.Columns.Count <> 0 Then FormataGrid()

        ' Counts requests in status '3' for this task and origin; a nonzero count marks the ticket
        ' indicator red.
        MeuSQL = " SELECT Qtde = count(*) "
        MeuSQL += " FROM ValdaNoSolicitacoes s (NOLOCK) "
        MeuSQL += " WHERE Status='3'"
        MeuSQL += " AND Tarefa = 'IncluirProdutoLote'"
        MeuSQL += " AND OrigemSolicitacao ='RFDWS'"

        MeuCommand.CommandText = MeuSQL
        MeuReader = MeuCommand.ExecuteReader
        ' When no row is read, the ticket box keeps the "0" set during the reset.
        If MeuReader.Read Then txtTicket.Text = Val(MeuReader.Item("Qtde").ToString.Trim)
        MeuReader.Close()

        If Val(txtTicket.Text) <> 0 Then
            txtTicket.ForeColor = Color.Red
            lblTicket.BackColor = Color.Red
        Else
            txtTicket.ForeColor = Color.White
            lblTicket.BackColor = Color.Black
        End If


        ' Severity order: any red bucket or any ticket selects image 2, otherwise any yellow
        ' bucket selects image 1, otherwise image 0. For example, no red, no tickets and
        ' TL_Amarelo = 4 gives image 1.
        If Val(txtTS_Vermelho.Text) <> 0 Or Val(txtTL_Vermelho.Text) <> 0 Or Val(txtTR_Vermelho.Text) <> 0 Or Val(txtTicket.Text) <> 0 Then
            pctRev.Image = ImageList1.Images(2)
        ElseIf Val(txtTS_Amarelo.Text) <> 0 Or Val(txtTL_Amarelo.Text) <> 0 Or Val(txtTR_Amarelo.Text) <> 0 Then
            pctRev.Image = ImageList1.Images(1)
        Else
            pctRev.Image = ImageList1.Images(0)
        End If

    Catch ex1 As OleDbException
        ' Exit Sub still runs the Finally block, so the timer restarts after a database error.
        MsgBox("Erro No Banco de Dados: " & ex1.Message, vbCritical, "MENSAGEM DE ERRO")
        Exit Sub

    Catch ex As Exception
        MsgBox(ex.Message, vbCritical, "MENSAGEM DE ERRO")
        Exit Sub


    Finally
        ' The connection is closed only if it is open, because the Open call itself may have
        ' failed.
        If MeuConnectionDB2.State = ConnectionState.Open Then MeuConnectionDB2.Close()

        ' TempoTimerREV is used as milliseconds here and in AddMilliseconds below, so both stay in
        ' step.
        TimerREV.Interval = TempoTimerREV
        TimerREV.Start()

        ' The labels show when this run finished and the expected next run based on the same
        ' interval.
        lblRev.Text = "Último: " & Format(Now, "HH:mm:ss")
        lblRev_P.Text = "Próximo: " & Format(Now.AddMilliseconds(TempoTimerREV), "HH:mm:ss")
        Application.DoEvents()
    End Try
End Sub

End Class
