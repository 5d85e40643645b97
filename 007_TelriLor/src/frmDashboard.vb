' Backs a dashboard form that counts product records by origin code in the EFD tables and shows
' each count on a pair of labels, one without and one with a ProdutoReferencialSPED value.
' Clicking Consultar clears the screen, then runs the checked group queries, the NCM and request
' queries, and finally Totalizar. Totalizar derives totals and red highlights by parsing the label
' text back into numbers, so the labels themselves are the only place results are kept. Every
' query method shares one connection and one command, opens the connection on entry and closes it
' in Finally.
Imports System.Data.OleDb
Imports TORROREXFuncoes

Public Class frmDashboard
    Dim Funcoes As TORROREXMonitorFuncoes = New TORROREXMonitorFuncoes()
    ''' <summary>
    ''' Shared by every Processar method. Each one opens it only when it is closed and closes it in
    ''' its Finally block, so one method's failure does not leave it open for the next.
    ''' </summary>
    Dim DB As OleDbConnection = New OleDbConnection
    ''' <summary>
    ''' One command object serves all queries. Each step overwrites CommandText before it executes,
    ''' so statements must run in the order written.
    ''' </summary>
    Dim cmd As OleDbCommand = New OleDbCommand

    Private Sub Form_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        DB.ConnectionString = Diversos.ConnectionStringDB2
        cmd.Connection = DB
        ' Five minutes, because the count queries scan whole EFD tables.
        cmd.CommandTimeout = 300

        LimparTela()
    End Sub

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        ' Close runs first so that the form's closing events fire before its resources are
        ' released.
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Blanks every result label so that stale figures from an earlier run never mix with new ones.
    ''' </summary>
    Private Sub LimparTela()
        lblMensagem.Text = ""

        lblA_Sem.Text = ""
        lblA_Com.Text = ""
        lblB_Sem.Text = ""
        lblB_Com.Text = ""
        lblC_Sem.Text = ""
        lblC_Com.Text = ""
        lblD_Sem.Text = ""
        lblD_Com.Text = ""
        lblE_Sem.Text = ""
        lblE_Com.Text = ""
        lblF_Sem.Text = ""
        lblF_Com.Text = ""
        lblG_Sem.Text = ""
        lblG_Com.Text = ""
        lblH_Sem.Text = ""
        lblH_Com.Text = ""
        lblI_Sem.Text = ""
        lblI_Com.Text = ""

        lblTotUnicos_Sem.Text = ""
        lblTotUnicos_Com.Text = ""

        lblTotEmit_Sem.Text = ""
        lblTotEmit_Com.Text = ""

        lblNCMInexistentes.Text = ""

        ' With the labels empty, Val returns 0. The totals therefore show "0" and every highlight
        ' goes back to black and hidden.
        Totalizar()

        ' These are cleared after Totalizar, so the request-age labels stay blank rather than
        ' being touched by its 72-hour check.
        lblSolicitacaoPendenteAntigaQtde.Text = ""
        lblSolicitacaoPendenteAntigaHoras.Text = ""
        lblSolicitacaoStartupAntigaQtde.Text = ""
        lblSolicitacaoStartupAntigaHoras.Text = ""
    End Sub

    ''' <summary>
    ''' Each group method fills its own labels. Unchecked groups leave their labels blank, and
    ''' Totalizar then reads them as 0.
    ''' </summary>
    Private Sub btnConsultar_Click(sender As System.Object, e As System.EventArgs) Handles btnConsultar.Click
        Me.Cursor = Cursors.WaitCursor

        LimparTela()

        If chkGrupo1.Checked Then
            lblMensagem.Text = "Calculando EANs Origem da INDUSTRIA..."
            ' Lets the form repaint the new message before the blocking query ties up the UI
            ' thread.
            Application.DoEvents()
            Processar_Industria()
        End If

        If chkGrupo2.Checked Then
            lblMensagem.Text = "Calculando EANs Status da Industria..."
            Application.DoEvents()
            Processar_StatusIndustria()
        End If

        If chkGrupo3.Checked Then
            lblMensagem.Text = "Calculando EANs Origem Comercio..."
            Application.DoEvents()
            Processar_Comercio()
        End If

        lblMensagem.Text = "Calculando TOTAIS..."
        Application.DoEvents()
        ' Runs whatever the checkboxes say. Each method catches its own errors with a message box,
        ' so a failure still lets the later steps and Totalizar run.
        Processar_NCMInexistentes()


        lblMensagem.Text = "Calculando Solicitações..."
        Application.DoEvents()
        Processar_SolicitacaoAntiga()

        lblMensagem.Text = ""
        Me.Cursor = Cursors.Default

        ' Must come after every Processar method, because it reads the numbers back from the label
        ' text they wrote.
        Totalizar()
    End Sub

    ''' <summary>
    ''' Turns label text back into numbers by removing "." thousands separators before Val. For
    ''' example "1.234" becomes "1234", which gives 1234. Text such as "&lt;n/a&gt;" or "" gives 0.
    ''' </summary>
    Private Sub Totalizar()

        ' Adds the A, D and H counts. For example "1.200", "35" and "<n/a>" give 1200 + 35 + 0 =
        ' 1235, shown as "1.235" under a culture that groups with dots.
        lblTotUnicos_Sem.Text = Format(Val(lblA_Sem.Text.Replace(".", "")) + _
                                       Val(lblD_Sem.Text.Replace(".", "")) + _
                                       Val(lblH_Sem.Text.Replace(".", "")), "###,###,##0")

        lblTotUnicos_Com.Text = Format(Val(lblA_Com.Text.Replace(".", "")) + _
                                       Val(lblD_Com.Text.Replace(".", "")) + _
                                       Val(lblH_Com.Text.Replace(".", "")), "###,###,##0")

        lblTotEmit_Sem.Text = "<n/a>"
        lblTotEmit_Com.Text = "<n/a>"

        ' A count above zero paints the label red and shows its companion _X marker. Zero, blank
        ' or "<n/a>" resets it to black with the marker hidden.
        If Val(lblA_Sem.Text.Replace(".", "")) > 0 Then
            lblA_Sem.ForeColor = Color.Red
            lblA_Sem_X.Visible = True
        Else
            lblA_Sem.ForeColor = Color.Black
            lblA_Sem_X.Visible = False
        End If

        If Val(lblC_Com.Text.Replace(".", "")) > 0 Then
            lblC_Com.ForeColor = Color.Red
            lblC_Com_X.Visible = True
        Else
            lblC_Com.ForeColor = Color.Black
            lblC_Com_X.Visible = False
        End If

        If Val(lblD_Sem.Text.Replace(".", "")) > 0 Then
            lblD_Sem.ForeColor = Color.Red
            lblD_Sem_X.Visible = True
        Else
            lblD_Sem.ForeColor = Color.Black
            lblD_Sem_X.Visible = False
        End If

        If Val(lblE_Sem.Text.Replace(".", "")) > 0 Then
            lblE_Sem.ForeColor = Color.Red
            lblE_Sem_X.Visible = True
        Else
            lblE_Sem.ForeColor = Color.Black
            lblE_Sem_X.Visible = False
        End If

        If Val(lblE_Com.Text.Replace(".", "")) > 0 Then
            lblE_Com.ForeColor = Color.Red
            lblE_Com_X.Visible = True
        Else
            lblE_Com.ForeColor = Color.Black
            lblE_Com_X.Visible = False
        End If

        If Val(lblF_Sem.Text.Replace(".", "")) > 0 Then
            lblF_Sem.ForeColor = Color.Red
            lblF_Sem_X.Visible = True
        Else
            lblF_Sem.ForeColor = Color.Black
            lblF_Sem_X.Visible = False
        End If

        If Val(lblF_Com.Text.Replace(".", "")) > 0 Then
            lblF_Com.ForeColor = Color.Red
            lblF_Com_X.Visible = True
        Else
            lblF_Com.ForeColor = Color.Black
            lblF_Com_X.Visible = False
        End If

        If Val(lblH_Sem.Text.Replace(".", "")) > 0 Then
            lblH_Sem.ForeColor = Color.Red
            lblH_Sem_X.Visible = True
        Else
            lblH_Sem.ForeColor = Color.Black
            lblH_Sem_X.Visible = False
        End If

        If Val(lblH_Com.Text.Replace(".", "")) > 0 Then
            lblH_Com.ForeColor = Color.Red
            lblH_Com_X.Visible = True
        Else
            lblH_Com.ForeColor = Color.Black
            lblH_Com_X.Visible = False
        End If

        Dim SolicitacaoPendenteAntigaMaxHorasAtraso As Integer
        SolicitacaoPendenteAntigaMaxHorasAtraso = 72
        ' The oldest pending request's age in hours turns red once it exceeds 72. For example, 80
        ' is red and exactly 72 stays black.
        If Val(lblSolicitacaoPendenteAntigaHoras.Text.Replace(".", "")) > SolicitacaoPendenteAntigaMaxHorasAtraso Then
            lblSolicitacaoPendenteAntigaHoras.ForeColor = Color.Red
        Else
            lblSolicitacaoPendenteAntigaHoras.ForeColor = Color.Black
        End If

        Dim SolicitacaoStartupAntigaMaxHorasAtraso As Integer
        SolicitacaoStartupAntigaMaxHorasAtraso = 72
        ' The same 72-hour limit applies to the other request statuses shown in the startup
        ' labels.
        If Val(lblSolicitacaoStartupAntigaHoras.Text.Replace(".", "")) > SolicitacaoStartupAntigaMaxHorasAtraso Then
            lblSolicitacaoStartupAntigaHoras.ForeColor = Color.Red
        Else
            lblSolicitacaoStartupAntigaHoras.ForeColor = Color.Black
        End If
    End Sub

    Private Sub Processar_Industria()
        Dim dr As OleDbDataReader
        Dim sSql As String = ""

        Try
            ' The close in Finally means the connection is normally closed here, so each call
            ' opens its own session.
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' #t is a session temporary table. It must be created on this open connection before
            ' the batch below inserts into it and reads from it.
            sSql = "create table #t (label varchar(10), qtde int )"
            cmd.CommandText = sSql
            cmd.ExecuteNonQuery()

            sSql = ""
            sSql &= " insert	#t (label, qtde)"
            ' A_Sem counts Origem 'I' rows, not distinct EANs, that have no reference. It skips
            ' any EAN where some 'I' or 'S' row already has one, and keeps only rows whose NCM
            ' exists in EFDMatrizNCM.
            sSql &= " select 'lblA_Sem', qtde = count(1) from EFDCOLECAO a WITH (NOLOCK) where Origem = 'I' and a.ProdutoReferencialSPED is null"
            sSql &= " and not exists (select 1 from EFDCOLECAO b WITH (NOLOCK) where b.Origem in ('I','S') and b.EAN = a.EAN and b.ProdutoReferencialSPED is not null )"
            sSql &= " and exists (select 1 from EFDMatrizNCM n where n.NCM = a.NCM)"
            ' EM 06/09/2017 - foi solicitado que não mais ignore NCMs de ST ou Serv que o conceito de NCM de Serv perdeu o sentido pois SEFAZ aceita valor Serv.

            sSql &= " insert	#t (label, qtde)"
            ' A_Com counts every Origem 'I' row that has a reference, with no NCM filter.
            sSql &= " select 'lblA_Com', qtde=count(1) from EFDCOLECAO WITH (NOLOCK) where Origem = 'I' and ProdutoReferencialSPED is not null"

            sSql &= " insert	#t (label, qtde)"
            ' C_Com is the subset of A_Com rows flagged NecessitaRevisao = 'S'. Totalizar
            ' highlights it when it is non-zero.
            sSql &= " select 'lblC_Com', qtde=count(1) from EFDCOLECAO WITH (NOLOCK) where Origem = 'I' and ProdutoReferencialSPED is not null and NecessitaRevisao = 'S'"

            ' The inserts and the final select travel as one batch. The reader receives the
            ' select's rows, one per label name.
            sSql &= " select * from #t"
            cmd.CommandText = sSql
            dr = cmd.ExecuteReader()
            ' Rows are routed to labels by the stored label name, which is trimmed before
            ' comparing. A name with no matching branch is ignored.
            While dr.Read
                If dr("label").ToString.Trim = "lblA_Sem" Then
                    lblA_Sem.Text = Format(dr("qtde"), "###,###,##0")
                ElseIf dr("label").ToString.Trim = "lblA_Com" Then
                    lblA_Com.Text = Format(dr("qtde"), "###,###,##0")
                ElseIf dr("label").ToString.Trim = "lblC_Com" Then
                    lblC_Com.Text = Format(dr("qtde"), "###,###,##0")
                End If
            End While
            dr.Close()

            ' These cells of the grid have no query here and always show "<n/a>", which Totalizar
            ' reads as 0.
            lblB_Sem.Text = "<n/a>"
            lblB_Com.Text = "<n/a>"
            lblC_Sem.Text = "<n/a>"

        Catch oleEX As OleDbException
            MsgBox("Erro No Banco de Dados: " & oleEX.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    Private Sub Processar_StatusIndustria()
        Dim dr As OleDbDataReader
        Dim sSql As String = ""

        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            sSql = "create table #t (label varchar(10), qtde int )"
            cmd.CommandText = sSql
            cmd.ExecuteNonQuery()

            sSql = ""
            sSql &= " insert	#t (label, qtde)"
            ' D_Sem counts distinct EANs of Origem 'S' without a reference. It leaves out EANs
            ' where any 'I' or 'S' row has one and keeps only NCMs present in EFDMatrizNCM.
            sSql &= " select 'lblD_Sem', qtde=count(distinct a.EAN) from EFDProdutoEmitente a WITH (NOLOCK) where a.Origem = 'S' and a.ProdutoReferencialSPED is null"
            sSql &= " and not exists (select 1 from EFDProdutoEmitente b WITH (NOLOCK) where b.Origem in ('I','S') and b.EAN = a.EAN and b.ProdutoReferencialSPED is not null )"
            sSql &= " and exists (select 1 from EFDMatrizNCM n where n.NCM = a.NCM)"
            ' EM 06/09/2017 - foi solicitado que não mais ignore NCMs de ST ou Serv que o conceito de NCM de Serv perdeu o sentido pois SEFAZ aceita valor Serv.

            sSql &= " insert	#t (label, qtde)"
            ' D_Com counts distinct Origem 'S' EANs that have a reference. It leaves out EANs that
            ' also have a referenced Origem 'I' row, which A_Com already counts.
            sSql &= " select 'lblD_Com', qtde=count(distinct a.EAN) from EFDProdutoEmitente a WITH (NOLOCK) where a.Origem = 'S' and a.ProdutoReferencialSPED is not null"
            sSql &= " and not exists (select 1 from EFDProdutoEmitente b WITH (NOLOCK) where b.Origem = 'I'  and b.EAN = a.EAN and b.ProdutoReferencialSPED is not null )"

            sSql &= " select * from #t"
            cmd.CommandText = sSql
            dr = cmd.ExecuteReader()
            While dr.Read
                If dr("label").ToString.Trim = "lblD_Sem" Then
                    lblD_Sem.Text = Format(dr("qtde"), "###,###,##0")
                ElseIf dr("label").ToString.Trim = "lblD_Com" Then
                    lblD_Com.Text = Format(dr("qtde"), "###,###,##0")
                End If
            End While
            dr.Close()

            ' The E and F cells show "<n/a>", so their red checks in Totalizar stay black.
            lblE_Sem.Text = "<n/a>"
            lblE_Com.Text = "<n/a>"
            lblF_Sem.Text = "<n/a>"
            lblF_Com.Text = "<n/a>"

        Catch oleEX As OleDbException
            MsgBox("Erro No Banco de Dados: " & oleEX.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    Private Sub Processar_Comercio()
        Dim dr As OleDbDataReader
        Dim sSql As String = ""

        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' #u collects, for each EAN and NCM, the number of Origem 'C' rows. Only NCMs found in
            ' EFDMatrizNCM are kept, and only EANs that have no 'I' or 'S' row at all. QtdeTotal
            ' starts at 0 and is filled in the next step.
            sSql = " SELECT EAN, NCM, Qtde = COUNT(*), QtdeTotal = convert(int,0) "
            sSql &= " INTO #u "
            sSql &= " FROM EFDProdutoEmitente a WITH (NOLOCK)"
            sSql &= " where a.Origem    = 'C'"
            sSql &= " and exists (select 1 from EFDMatrizNCM n where n.NCM = a.NCM)"
            ' EM 06/09/2017 - foi solicitado que não mais ignore NCMs de ST ou Serv que o conceito de NCM de Serv perdeu o sentido pois SEFAZ aceita valor Serv.
            sSql &= " and not exists (select 1 FROM EFDProdutoEmitente b WITH (NOLOCK) where b.EAN = a.EAN and b.Origem in ('I','S'))"
            sSql &= " group by  EAN, NCM"
            cmd.CommandText = sSql
            cmd.ExecuteNonQuery()

            ' QtdeTotal becomes the EAN's total Origem 'C' rows over all matrix NCMs. It is always
            ' at least Qtde, because every row counted in Qtde meets the same conditions, so the
            ' division in the next step never divides by zero.
            sSql = "update #u set "
            sSql &= "QtdeTotal = (select count(*) FROM EFDProdutoEmitente a WITH (NOLOCK) where a.Origem = 'C'"
            sSql &= " and a.EAN = #u.EAN "
            sSql &= " and exists (select 1 from EFDMatrizNCM n where n.NCM = a.NCM)"
            sSql &= ")"
            cmd.CommandText = sSql
            cmd.ExecuteNonQuery()

            ' Keeps only an NCM that holds more than half of the EAN's rows. For example, an EAN
            ' with 10 rows split 6 and 4 keeps the 60% pair and drops the 40% one. A 5 and 5 split
            ' drops both.
            sSql = "delete from #u"
            sSql &= " where (convert(decimal,Qtde) / convert(decimal,QtdeTotal) * 100) <= 50"
            cmd.CommandText = sSql
            cmd.ExecuteNonQuery()

            ' Drops EANs whose last character differs from the value dbo.NovoCalculaDigitoEAN
            ' returns for them.
            sSql = "delete from #u"
            sSql &= " where  dbo.NovoCalculaDigitoEAN(#u.EAN) <> right(rtrim(convert(varchar(14),#u.EAN)),1)"
            cmd.CommandText = sSql
            cmd.ExecuteNonQuery()

            ' This #t is separate from the other methods' #t, because each method works on its own
            ' newly opened session.
            sSql = "create table #t (label varchar(10), qtde int )"
            cmd.CommandText = sSql
            cmd.ExecuteNonQuery()

            sSql = ""
            sSql &= " insert	#t (label, qtde)"
            ' H_Sem counts distinct Origem 'C' EANs that have no reference and survived both
            ' filters on #u.
            sSql &= " select 'lblH_Sem', qtde=count(distinct EAN) from EFDProdutoEmitente a WITH (NOLOCK ) where Origem = 'C' and ProdutoReferencialSPED is null"
            sSql &= " and EXISTS (select 1 from #u where #u.EAN = a.EAN)"

            sSql &= " select * from #t"
            cmd.CommandText = sSql
            dr = cmd.ExecuteReader()
            While dr.Read
                If dr("label").ToString.Trim = "lblH_Sem" Then
                    lblH_Sem.Text = Format(dr("qtde"), "###,###,##0")
                End If
            End While
            dr.Close()

            lblG_Sem.Text = "<n/a>"
            lblG_Com.Text = "<n/a>"
            lblH_Com.Text = "<n/a>"
            lblI_Sem.Text = "<n/a>"
            lblI_Com.Text = "<n/a>"

        Catch oleEX As OleDbException
            MsgBox("Erro No Banco de Dados: " & oleEX.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    Private Sub Processar_NCMInexistentes()
        Dim dr As OleDbDataReader
        Dim sSql As String = ""

        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' Counts distinct EANs in EFDProdutoEmitente whose NCM has no row in EFDMatrizNCM,
            ' across every origin.
            sSql = "select Qtde = count(distinct EAN) from EFDProdutoEmitente pe (NOLOCK)"
            sSql &= " where not exists (select 1 from EFDMatrizNCM n (NOLOCK)"
            sSql &= " where n.NCM = pe.NCM)"
            cmd.CommandText = sSql
            dr = cmd.ExecuteReader()
            ' The aggregate always returns one row, so the label shows a count even when it is
            ' zero.
            If dr.Read Then
                lblNCMInexistentes.Text = Format(dr("qtde"), "###,###,##0")
            End If
            dr.Close()


        Catch oleEX As OleDbException
            MsgBox("Erro No Banco de Dados: " & oleEX.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    Private Sub Processar_SolicitacaoAntiga()
        Dim dr As OleDbDataReader
        Dim sSql As String = ""

        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' The Horas labels are not reset here. They are filled only when a matching status row
            ' arrives, and LimparTela has already blanked them.
            lblSolicitacaoPendenteAntigaQtde.Text = ""
            lblSolicitacaoStartupAntigaQtde.Text = ""
            ' Hold running sums across rows, because statuses 'P' and 'I' are merged into a single
            ' pending figure.
            Dim nPendenteQtde As Long = 0
            Dim nPendenteHoras As Long = 0

            ' Returns one row per status other than 'A', with the row count and the age in hours
            ' of the oldest request in that status.
            sSql = "select Status, Qtde = count(*),  Horas = max(datediff(hour, DataHoraSolicitacao,getdate()))"
            sSql &= " from EFDProdutoSolicitacao s (NOLOCK)"
            sSql &= " where Status  <> 'A'"
            sSql &= " group by Status"
            cmd.CommandText = sSql
            dr = cmd.ExecuteReader()
            While dr.Read
                If dr("Status").ToString.Trim = "P" Or dr("Status").ToString.Trim = "I" Then
                    nPendenteQtde += CLng(dr("Qtde"))
                    ' A NULL Horas leaves the running maximum unchanged, so a null request time
                    ' cannot raise the shown age.
                    If Not IsDBNull(dr("Horas")) AndAlso CLng(dr("Horas")) > nPendenteHoras Then nPendenteHoras = CLng(dr("Horas"))
                    lblSolicitacaoPendenteAntigaQtde.Text = Format(nPendenteQtde, "###,###,##0")
                    lblSolicitacaoPendenteAntigaHoras.Text = Format(nPendenteHoras, "###,###,##0")
                Else
                    ' Any other status writes its own count and age straight to the startup
                    ' labels. Each further such status replaces what an earlier row wrote.
                    lblSolicitacaoStartupAntigaQtde.Text = Format(dr("Qtde"), "###,###,##0")
                    lblSolicitacaoStartupAntigaHoras.Text = Format(dr("Horas"), "###,###,##0")
                End If
            End While
            dr.Close()


        Catch oleEX As OleDbException
            MsgBox("Erro No Banco de Dados: " & oleEX.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves every highlighted count label and tells them apart by sender.name. The
    ''' work runs only when bDisponivel is False.
    ''' </summary>
    Private Sub lblVermelhos_DoubleClick(sender As Object, e As System.EventArgs) Handles lblF_Com.DoubleClick, lblE_Sem.DoubleClick, lblE_Com.DoubleClick, lblF_Sem.DoubleClick, lblC_Com.DoubleClick, lblA_Sem.DoubleClick, lblH_Com.DoubleClick, lblH_Sem.DoubleClick
        Dim bDisponivel As Boolean
        bDisponivel = True

        If bDisponivel = False Then
            Dim sValorClick As String
            sValorClick = sender.text.ToString
            ' A label showing 0 opens nothing. Val stops at the first non-digit, so "1.234" is
            ' read as 1 here.
            If Val(sValorClick) = 0 Then Exit Sub

            If sender.name = "lblC_Com" Then
                Dim obj As frmManutencaoReferenciaisEAN
                obj = New frmManutencaoReferenciaisEAN()

                obj.DashboardCampo = sender.name.ToString.Trim
                Dim [sTop] As String
                [sTop] = ""

                ' The TOP value limits how many EANs the maintenance form loads for the clicked
                ' dashboard cell.
                [sTop] = InputBox("Entre com valor para a opção 'TOP'", "FILTRO", "")
                ' Empty or non-numeric input gives Val 0, so the value is rejected before the form
                ' opens.
                If Val([sTop]) = 0 Then
                    MsgBox("Valor para a Opção 'TOP' Inválida")
                    Exit Sub
                End If
                ' Accepted range is 1 to 5000. Values from 501 to 5000 need a Yes on the
                ' confirmation prompt. For example, 800 asks first and 6000 is refused.
                If Val([sTop]) > 5000 Then
                    MsgBox("Valor Não pode ser superior a 'TOP' 5000")
                    Exit Sub
                End If
                If Val([sTop]) > 500 Then
                    If MsgBox("Valor Superior a 'TOP' 500 pode representar um processamento mais demorado dependendo das condições de Internet," & vbCrLf & vbCrLf & "Prosseguir com Este Valor 'TOP' " & [sTop].Trim, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
                ' The maintenance form receives both the clicked label's name and the TOP value
                ' before it opens modally.
                obj.DashboardFiltroEAN = Val([sTop])
                obj.ShowDialog()

            ElseIf sender.name = "lblA_Sem" Then
                Dim obj As frmManutencaoReferenciaisEAN
                obj = New frmManutencaoReferenciaisEAN()

                obj.DashboardCampo = sender.name.ToString.Trim
                Dim [sTop] As String
                [sTop] = ""

                [sTop] = InputBox("Entre com valor para a opção 'TOP'", "FILTRO", "")
                ' Same TOP validation as the lblC_Com branch, applied to lblA_Sem.
                If Val([sTop]) = 0 Then
                    MsgBox("Valor para a Opção 'TOP' Inválida")
                    Exit Sub
                End If
                If Val([sTop]) > 5000 Then
                    MsgBox("Valor Não pode ser superior a 'TOP' 5000")
                    Exit Sub
                End If
                If Val([sTop]) > 500 Then
                    If MsgBox("Valor Superior a 'TOP' 500 pode representar um processamento mais demorado dependendo das condições de Internet," & vbCrLf & vbCrLf & "Prosseguir com Este Valor 'TOP' " & [sTop].Trim, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
                obj.DashboardFiltroEAN = Val([sTop])
                obj.ShowDialog()
            ElseIf sender.name = "lblF_Sem" Or sender.name = "lblF_Com" Then
                ' F labels only show an information message.
                MsgBox("A ser definido com o Usuario o Processo!", MsgBoxStyle.Information, "MENSAGEM")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the collection query form modally. The dashboard stays blocked until it closes.
    ''' </summary>
    Private Sub btnConsultaColecao_Click(sender As System.Object, e As System.EventArgs) Handles btnConsultaColecao.Click
        Dim oFrmTORROREXConsultaColecao As frmTORROREXConsultaColecao
        oFrmTORROREXConsultaColecao = New frmTORROREXConsultaColecao()
        oFrmTORROREXConsultaColecao.ShowDialog()
    End Sub
End Class
