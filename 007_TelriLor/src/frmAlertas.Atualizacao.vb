' Drives an alert dashboard form whose counters are filled by separate timers that query a
' database, each timer with its own panel. Loading the form runs the refresh handler, which stops
' every timer, clears the panels, and restarts the timers with a 100 ms interval so each one fires
' almost at once. Each tick handler stops its own timer, runs its query, and updates its counts
' and status picture. It then restarts the timer with its normal interval, so the panel refreshes
' on a cycle.
Imports System.Data.OleDb
Partial Public Class frmAlertas
    Inherits System.Windows.Forms.Form

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 1278
        Me.Height = 656

        ' Reuses the refresh handler so the first load and a manual refresh go through the same
        ' reset path.
        btnRefresh_Click(sender, e)

    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' The close handler runs first, before any timer is stopped or reset.
        btnFechar_Click(btnFechar, e)

        ' All timers are stopped before their intervals change, so none ticks against half-reset
        ' panels.
        Timer1.Stop()
        Timer3.Stop()
        Timer5.Stop()
        Timer7.Stop()
        Timer8.Stop()
        Timer9.Stop()
        TimerPend.Stop()
        TimerREV.Stop()
        TimerIMPC.Stop()

        ' A 100 ms interval makes each panel load right after the reset; each tick replaces it
        ' with its own longer interval.
        Timer1.Interval = 100

        Timer3.Interval = 100
        Timer5.Interval = 100
        Timer7.Interval = 100
        Timer8.Interval = 100
        Timer9.Interval = 100
        TimerPend.Interval = 100
        TimerREV.Interval = 100
        TimerIMPC.Interval = 100

        lblP1.Text = "Processando ..."
        lblP1_P.Text = ""

        lblP3.Text = "Processando ..."
        lblP3_P.Text = ""

        lblP5.Text = "Processando ..."
        lblP5_P.Text = ""

        lblP7.Text = "Processando ..."
        lblP7_P.Text = ""

        lblTPend.Text = "Processando ..."
        lblTPend_P.Text = ""

        lblRev.Text = "Processando ..."
        lblRev_P.Text = ""

        lblIMPC.Text = "Processando ..."
        lblIMPC_P.Text = ""

        txtT1.Text = "0"
        txtT1_Verde.Text = "0"
        txtT1_Amarelo.Text = "0"
        txtT1_Vermelho.Text = "0"
        txtT3.Text = "0"
        txtT3_Verde.Text = "0"
        txtT3_Amarelo.Text = "0"
        txtT3_Vermelho.Text = "0"
        txtT5.Text = "0"
        txtT7.Text = "0"
        txtTPend.Text = "0"
        txtTPend_Verde.Text = "0"
        txtTPend_Amarelo.Text = "0"
        txtTPend_Vermelho.Text = "0"
        txtTNaoEncon.Text = "0"
        txtTNaoEncon_Verde.Text = "0"
        txtTNaoEncon_Amarelo.Text = "0"
        txtTNaoEncon_Vermelho.Text = "0"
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


        txtRefSemFedSefaz.Text = "0"

        pct1.Image = Nothing
        pct3.Image = Nothing
        pct5.Image = Nothing
        pct7.Image = Nothing
        pctPend.Image = Nothing
        pctRev.Image = Nothing
        pctIMPC_EAN.Image = Nothing

        ' Restarting here makes every timer fire once shortly after the refresh.
        Timer1.Start()
        Timer3.Start()
        Timer5.Start()
        Timer7.Start()
        Timer8.Start()
        Timer9.Start()
        TimerPend.Start()
        TimerREV.Start()
        TimerIMPC.Start()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping first keeps the timer from ticking again while this slow query runs and
        ' DoEvents pumps messages.
        Timer1.Stop()
        lblP1.Text = "Processando ..."
        ' Lets the "Processando" label repaint before the blocking database call.
        Application.DoEvents()

        txtT1.Text = "0"
        txtT1_Verde.Text = "0"
        txtT1_Amarelo.Text = "0"
        txtT1_Vermelho.Text = "0"

        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim dr As OleDbDataReader
        Dim Query As String = ""

        cn.ConnectionString = Diversos.ConnectionStringPretoRFDCAT
        cmd.Connection = cn
        ' OleDb counts CommandTimeout in seconds, so this allows a very long-running query.
        cmd.CommandTimeout = 60000

        Try

            If cn.State = ConnectionState.Closed Then cn.Open()


            ' Produces one row per EAN with the largest number of hours since
            ' DataHoraStatusIndustria. It keeps only rows with an empty or null
            ' ProdutoReferencialSPED, a last digit that matches dbo.NovoCalculaDigitoEAN, and a
            ' first seven characters other than '7890000'.
            Query = "select EAN,"
            Query += " Tempo = max(datediff(hour, DataHoraStatusIndustria, GETDATE()))"
            Query += " FROM EFDProdutoEmitente pe WITH (NOLOCK)"
            Query += " where isnull(pe.ProdutoReferencialSPED,'') = ''"
            Query += " and dbo.NovoCalculaDigitoEAN(pe.EAN) = right(rtrim(convert(varchar(14),pe.EAN)),1)"
            Query += " and left(rtrim(convert(varchar(14),pe.EAN)),7) <> '7890000'"
            Query += " group by EAN "


            cmd.CommandText = Query
            dr = cmd.ExecuteReader()

            While dr.Read

                ' Sorts each EAN by age. For example, Tempo 30 falls in the 24–48 band and counts
                ' as yellow. A null Tempo becomes an empty string, which Val reads as 0, so it
                ' counts as green.
                If Val(dr("Tempo").ToString.Trim) <= 24 Then
                    txtT1_Verde.Text = Val(txtT1_Verde.Text) + 1
                ElseIf Val(dr("Tempo").ToString.Trim) > 24 And Val(dr("Tempo").ToString.Trim) <= 48 Then
                    txtT1_Amarelo.Text = Val(txtT1_Amarelo.Text) + 1
                Else
                    txtT1_Vermelho.Text = Val(txtT1_Vermelho.Text) + 1
                End If


            End While

            dr.Close()

            ' The total is always the sum of the three bands.
            txtT1.Text = Val(txtT1_Verde.Text) + Val(txtT1_Amarelo.Text) + Val(txtT1_Vermelho.Text)

            ' The worst band present picks the picture: image 2 if any row is red, else image 1 if
            ' any is yellow, else image 0.
            If Val(txtT1_Vermelho.Text) <> 0 Then
                pct1.Image = ImageList1.Images(2)
            ElseIf Val(txtT1_Amarelo.Text) <> 0 Then
                pct1.Image = ImageList1.Images(1)
            Else
                pct1.Image = ImageList1.Images(0)
            End If


        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub

        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
            Timer1.Interval = TempoTimer1
            Timer1.Start()
            lblP1.Text = "Último: " & Format(Now, "HH:mm:ss")
            lblP1_P.Text = "Próximo: " & Format(Now.AddMilliseconds(TempoTimer1), "HH:mm:ss")
            Application.DoEvents()

        End Try


    End Sub

End Class
