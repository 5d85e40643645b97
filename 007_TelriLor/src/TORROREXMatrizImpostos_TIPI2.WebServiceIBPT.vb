' Fetches per-state tax rates for every NCM code from an HTTP web service, stages them in a buffer
' table and later moves the staged rows into the live table. The processing handler first clears
' the buffer. It then loops over each selected UF and each chapter/item row, calls ExecutaIBPTWS
' to download and parse the four rates, and inserts them into EFDMatrizNCMIBPT_Buffer. CarregaUFs
' then rebuilds the state list and tags each UF that has buffered rows with the
' '<registros_carregados>' marker. That marker is the shared state the commit handler reads to
' decide which UFs to move into EFDMatrizNCMIBPT inside one transaction, while a stopwatch and a
' timer show elapsed time during the long loop.
Imports System.Windows.Forms
Imports System.IO
Imports System.Net

Partial Public Class TORROREXMatrizImpostos_TIPI2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Measures the elapsed time of a processing run; the processing handler resets and starts it,
    ''' Cronometro_Tick reads it, and the Finally blocks of CarregaUFs and the processing handler
    ''' stop it.
    ''' </summary>
    Dim Crono As New Stopwatch
    ''' <summary>
    ''' Base address of the web service; it is joined directly to "&amp;codigo=...", so it must
    ''' already carry a query string with at least one parameter.
    ''' </summary>
    Dim URLRaiz As String

    ''' <summary>
    ''' Holds one entry per UF in the form "XX - NAME"; every handler takes the text before the
    ''' first dash as the two-letter code, so an appended marker suffix never changes the extracted
    ''' code.
    ''' </summary>
    Friend WithEvents lstUF As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Ticks during a run only to refresh the elapsed-time label; it gets to fire inside the long
    ''' loops because they call Application.DoEvents.
    ''' </summary>
    Friend WithEvents Cronometro As System.Windows.Forms.Timer
    ''' <summary>
    ''' Enabled only when CarregaUFs finds at least one list UF with rows in the buffer table.
    ''' </summary>
    Friend WithEvents btnEfetivarProcessamento As System.Windows.Forms.Button


    ''' <summary>
    ''' Rebuilds the UF list from scratch and then marks each UF that still has staged rows in
    ''' EFDMatrizNCMIBPT_Buffer, so after each call the markers mirror the buffer contents; it runs
    ''' after both the processing and the commit handlers.
    ''' </summary>
    Private Sub CarregaUFs()
        ' Clearing first keeps the marker suffix from piling up on an item across repeated calls,
        ' and it also drops the current selection.
        lstUF.Items.Clear()

        lstUF.Items.Add("AC - ACRE")
        lstUF.Items.Add("AL - ALAGOAS")
        lstUF.Items.Add("AP - AMAPÁ")
        lstUF.Items.Add("AM - AMAZONAS")
        lstUF.Items.Add("BA - BAHIA")
        lstUF.Items.Add("CE - CEARÁ")
        lstUF.Items.Add("DF - DISTRITO FEDERAL")
        lstUF.Items.Add("ES - ESPIRITO SANTO")
        lstUF.Items.Add("GO - GOIAS")
        lstUF.Items.Add("MA - MARANHAO")
        lstUF.Items.Add("MT - MATO GROSSO")
        lstUF.Items.Add("MS - MATO GROSSO DO SUL")
        lstUF.Items.Add("MG - MINAS GERAIS")
        lstUF.Items.Add("PA - PARÁ")
        lstUF.Items.Add("PB - PARAÍBA")
        lstUF.Items.Add("PR - PARANÁ")
        lstUF.Items.Add("PE - PERNAMBUCO")
        lstUF.Items.Add("PI - PIAUÍ")
        lstUF.Items.Add("RJ - RIO DE JANEIRO")
        lstUF.Items.Add("RN - RIO GRANDE DO NORTE")
        lstUF.Items.Add("RS - RIO GRANDE DO SUL")
        lstUF.Items.Add("RO - RONDÔNIA")
        lstUF.Items.Add("RR - RORAIMA")
        lstUF.Items.Add("SC - SANTA CATARINA")
        lstUF.Items.Add("SP - SÃO PAULO")
        lstUF.Items.Add("SE - SERGIPE")
        lstUF.Items.Add("TO - TOCANTINS")

        ' Starts disabled and is switched on below only if a buffered UF matches a list item, so
        ' an empty buffer leaves the commit button off.
        btnEfetivarProcessamento.Enabled = False
        ' Extended selection lets the user pick several UFs with Shift/Ctrl, and both handlers
        ' iterate them through SelectedItems.
        lstUF.SelectionMode = SelectionMode.MultiExtended


        Dim DB2 As New OleDb.OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        Dim Reader As OleDb.OleDbDataReader
        Dim SQL As String = ""
        Dim StrAux As String
        Dim Iaux As Integer


        Try
            DB2.ConnectionString = ConnectionStringDB2
            Cmd.Connection = DB2

            If DB2.State = ConnectionState.Closed Then
                DB2.Open()
            End If

            StrAux = ""


            SQL = "select distinct UF from  EFDMatrizNCMIBPT_Buffer WITH (NOLOCK)"

            Cmd.CommandText = SQL
            Reader = Cmd.ExecuteReader
            While Reader.Read()
                For Iaux = 0 To lstUF.Items.Count - 1 Step 1
                    ' Compares the first two characters of the item with the buffered UF, e.g. "SP
                    ' - SÃO PAULO" gives "SP"; Exit For stops at the first match since each code
                    ' appears once in the list.
                    If Mid(lstUF.Items(Iaux).ToString.Trim, 1, 2) = Reader("UF").ToString.Trim Then
                        ' Rewriting the item in place keeps its position, so the list keeps the
                        ' fixed order added above.
                        lstUF.Items(Iaux) = lstUF.Items(Iaux).ToString.Trim & "     <registros_carregados>"
                        btnEfetivarProcessamento.Enabled = True
                        Exit For
                    End If
                Next
            End While

            Reader.Close()


        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' The connection is closed here whether or not the query failed, and the stopwatch
            ' stops, which freezes the elapsed-time label.
            If DB2.State = ConnectionState.Open Then DB2.Close()
            Crono.Stop()
        End Try

    End Sub


    ''' <summary>
    ''' For every selected UF and every chapter/item row of EFDMatrizNCM, queries the web service
    ''' once and inserts one buffer row, so three UFs and 10,000 NCM rows mean 30,000 calls and
    ''' inserts. Results stay in the buffer until btnEfetivarProcessamento_Click promotes them.
    ''' </summary>
    Private Sub bntExecutarWebServicesIBPT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If MatrizManutencaoReferencial = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        Dim DB2 As New OleDb.OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        Dim SQL As String = ""
        Dim ConsultaInsert As Boolean


        If lstUF.SelectedItems.Count = 0 Then
            MsgBox("Não Existe(m) UF(s) Selecionada(s) para Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If


        ' Both dates are formatted as fixed-width yyyyMMdd text so that string comparison follows
        ' date order, e.g. "20240131" < "20240201"; an end date equal to the start date passes.
        If Format(txtAte.Value, "yyyyMMdd") < Format(txtDe.Value, "yyyyMMdd") Then
            MsgBox("Data de Vigência Final Deve ser Igual ou maior a Inicial!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        MsgBox("ATENÇÃO: Certifique-se que ao Consultar/Carregar com esta Vigência Informada " & _
               "Não vá produzir sobreposição de datas/períodos para os NCMs", MsgBoxStyle.Information, "MENSAGEM")

        If MsgBox("Deseja Iniciar o Processamento com Estas Datas de Vigência Informadas ?", MsgBoxStyle.Question + _
                           MsgBoxStyle.YesNo, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        txtLOG.Text = ""
        lblInicio.Text = Format(Now, "dd/MM/yyyy HH:mm")
        ProgressBar2.Value = 0
        ProgressBar3.Value = 0
        ' ProgressBar3 counts UFs, while ProgressBar2, sized below, counts NCM rows within the
        ' current UF and is reset for each UF.
        ProgressBar3.Maximum = lstUF.SelectedItems.Count


        'Consultas/Cargas IBPT

        Try
            DB2.ConnectionString = ConnectionStringDB2
            Cmd.Connection = DB2

            If DB2.State = ConnectionState.Closed Then
                DB2.Open()
            End If


            ConsultaInsert = False

            ' Scans all list items, not only the selected ones, because the DELETE below empties
            ' the whole buffer and would discard staged rows of every UF.
            For I = 0 To lstUF.Items.Count - 1 Step 1
                If lstUF.Items(I).ToString.Trim.IndexOf("<registros_carregados>") >= 0 Then
                    ConsultaInsert = True
                    Exit For
                End If
            Next


            If ConsultaInsert Then
                MsgBox("Existem UFs ao lado com indicador '<registros_carregados>' do último processamento ainda não Salvos.", MsgBoxStyle.Information, "MENSAGEM")

                If MsgBox("Deseja Prosseguir e Descarta-las ?", MsgBoxStyle.Question + _
                           MsgBoxStyle.YesNo + _
                           MsgBoxStyle.DefaultButton2, "MENSAGEM") = vbNo Then
                    Exit Sub
                End If

                ' A second confirmation, with No as the default button, stands before the buffer
                ' wipe.
                If MsgBox("Confirma Descartar as UFs Não salvas e prosseguir ?", MsgBoxStyle.Question + _
                           MsgBoxStyle.YesNo + _
                           MsgBoxStyle.DefaultButton2, "MENSAGEM") = vbNo Then
                    Exit Sub
                End If
            End If

            ' Timer and Stopwatch start only after all confirmations, so time spent in the dialogs
            ' is not counted.
            Me.Cronometro.Enabled = True
            Me.Cronometro.Start()
            Crono.Reset()
            Crono.Start()


            ' Clears every staged row for every UF before new ones are inserted; without it, rows
            ' from an earlier run would be mixed into the next commit.
            SQL = "DELETE EFDMatrizNCMIBPT_Buffer"
            Cmd.CommandText = SQL
            Cmd.ExecuteNonQuery()

            ' Loaded into a DataSet up front so the same NCM rows are reused for each UF, with no
            ' reader held open while Cmd is reused for the inserts.
            SQL = "Select capitulo, item from EFDMatrizNCM WITH (NOLOCK)"
            SQL = SQL & " order by capitulo, item"

            Cmd.CommandText = SQL
            Dim DT_TIPI As New DataSet
            Dim DA_TIPI As New OleDb.OleDbDataAdapter
            DA_TIPI.SelectCommand = Cmd
            DA_TIPI.Fill(DT_TIPI, "TIPI")

            ProgressBar2.Value = 0
            ProgressBar2.Maximum = DT_TIPI.Tables("TIPI").Rows.Count

            For I_UF = 0 To lstUF.SelectedItems.Count - 1 Step 1
                ' The counter is zero-based, so while the first of three UFs runs it reads "0/3",
                ' whereas the NCM counter below uses I + 1.
                lblQtdeUF.Text = I_UF & "/" & lstUF.SelectedItems.Count
                ' Splitting on the first dash and trimming yields the bare code, e.g. "RS - RIO
                ' GRANDE DO SUL     <registros_carregados>" gives "RS".
                Dim StrUF As String = lstUF.SelectedItems(I_UF).ToString.Trim.Split("-")(0).Trim
                ProgressBar2.Value = 0

                For I = 0 To DT_TIPI.Tables("TIPI").Rows.Count - 1 Step 1
                    lblQtdeNCM.Text = I + 1 & "/" & DT_TIPI.Tables("TIPI").Rows.Count
                    ' DoEvents keeps the form repainting and lets the Timer tick during this long
                    ' synchronous loop; it also dispatches any other queued UI events.
                    Application.DoEvents()

                    ' The code sent to the service is chapter and item joined as text, e.g.
                    ' chapter "2827" and item "393" give "2827393".
                    lblNCM.Text = DT_TIPI.Tables("TIPI").Rows(I).Item("capitulo").ToString.Trim & DT_TIPI.Tables("TIPI").Rows(I).Item("item").ToString.Trim

                    Dim URL As String
                    Dim AliqIBPTEst As String
                    Dim AliqIBPTFMunicipal As String
                    Dim AliqIBPTFedNac As String
                    Dim AliqIBPTFedImp As String
                    Dim sourcecode As String

                    URL = URLRaiz
                    URL = URL & "&codigo=" & lblNCM.Text
                    URL = URL & "&uf=" & StrUF
                    ' The exception code is sent as 0 here, whereas the ad hoc query takes it from
                    ' the grid row.
                    URL = URL & "&ex=" & "0"

                    ' This per-NCM Try limits a failed call or insert to that row: the error is
                    ' appended to txtLOG and the loop moves on to the next NCM.
                    Try

                        sourcecode = ""
                        AliqIBPTEst = ""
                        AliqIBPTFedImp = ""
                        AliqIBPTFedNac = ""
                        AliqIBPTFMunicipal = ""
                        ' The four rates are reset to empty first because ExecutaIBPTWS assigns
                        ' only those whose key it finds in the response; a rate left empty reaches
                        ' Funcoes.SQLDecimal as an empty string.
                        ExecutaIBPTWS(URL, AliqIBPTFedNac, AliqIBPTFedImp, AliqIBPTEst, AliqIBPTFMunicipal, sourcecode)

                        SQL = "insert EFDMatrizNCMIBPT_Buffer ("
                        SQL = SQL & "capitulo,"
                        SQL = SQL & "item,"
                        SQL = SQL & "UF,"
                        SQL = SQL & "VigenciaInicio,"
                        SQL = SQL & "VigenciaFinal,"
                        SQL = SQL & "AliqIBPTFedNac,"
                        SQL = SQL & "AliqIBPTFedImp,"
                        SQL = SQL & "AliqIBPTEst, "
                        SQL = SQL & "AliqIBPTMun"
                        SQL = SQL & ") values ("

                        SQL = SQL & Funcoes.aspas(DT_TIPI.Tables("TIPI").Rows(I).Item("capitulo").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(DT_TIPI.Tables("TIPI").Rows(I).Item("item").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(StrUF) & ","
                        ' Both period dates come from the form, so every row of the run gets the
                        ' same start and end date.
                        SQL = SQL & Funcoes.aspas(Format(txtDe.Value, "yyyy/MM/dd")) & ","
                        SQL = SQL & Funcoes.aspas(Format(txtAte.Value, "yyyy/MM/dd")) & ","
                        SQL = SQL & Funcoes.SQLDecimal(AliqIBPTFedNac) & ","
                        SQL = SQL & Funcoes.SQLDecimal(AliqIBPTFedImp) & ","
                        SQL = SQL & Funcoes.SQLDecimal(AliqIBPTEst) & ","
                        SQL = SQL & Funcoes.SQLDecimal(AliqIBPTFMunicipal) & ")"

                        Cmd.CommandText = SQL
                        Cmd.ExecuteNonQuery()

                    Catch ex As Exception
                        txtLOG.Text = txtLOG.Text & "UF: " & StrUF & "  - NCM: " & lblNCM.Text & "   - Erro: " & ex.Message & vbCrLf
                    End Try

                    Application.DoEvents()
                    ProgressBar2.Value = ProgressBar2.Value + 1
                Next

                ' Advanced once per UF, after all of its NCM rows are done.
                ProgressBar3.Value = ProgressBar3.Value + 1

            Next

            lblFim.Text = Format(Now, "dd/MM/yyyy HH:mm")
            MsgBox("Fim do Processamento", MsgBoxStyle.Exclamation, "MENSAGEM")

        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB2.State = ConnectionState.Open Then DB2.Close()
            Crono.Stop()
        End Try

        ' Refreshes the list so UFs just loaded into the buffer show the marker and the commit
        ' button is enabled; this also runs after a caught error, but not when the user cancels at
        ' a confirmation, since Exit Sub leaves before this call.
        CarregaUFs()

    End Sub

    ''' <summary>
    ''' Shows Crono.Elapsed as hh:mm:ss from its Hours, Minutes and Seconds components, e.g. 3,725
    ''' seconds show as 01:02:05; Hours drops whole days, so a 25-hour run would read 01:00:00.
    ''' </summary>
    Private Sub Cronometro_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cronometro.Tick
        If Crono.IsRunning Then
            Dim ts As TimeSpan = Me.Crono.Elapsed
            lblCronometro.Text = String.Format("{0:00}:{1:00}:{2:00}", ts.Hours, ts.Minutes, ts.Seconds)
            Application.DoEvents()
        End If
    End Sub


    ''' <summary>
    ''' Performs one GET on the given URL, stores the raw body in sourcecode and pulls the four
    ''' rates out by plain string handling, returning them through the ByRef parameters. Network
    ''' errors and timeouts propagate to the caller, whose Try decides whether to log or show them.
    ''' </summary>
    Private Sub ExecutaIBPTWS(ByVal URL As String, ByRef AliqIBPTFedNac As String, ByRef AliqIBPTFedImp As String, ByRef AliqIBPTEst As String, ByRef AliqIBPTFMunicipal As String, ByRef sourcecode As String)
        '************** Exemplo URL ****************
        '
        ' URL WebServices IBPT:
        '
        ' https://apidoni.ibpt.org.br/api/v1/produtos?token=<TOKEN>&codigo=2827393&uf=sp&ex=0
        '
        '*******************************************

        Dim retornoSplit() As String
        Dim retornoSplitUmExtra() As String

        Dim requisicao As HttpWebRequest = HttpWebRequest.Create(URL)
        requisicao.KeepAlive = False
        requisicao.ContentType = "text/xml charset=utf8"
        ' Timeout is in milliseconds, so a call that has not answered within 10 seconds throws.
        requisicao.Timeout = 10000
        ' GetResponse also throws a WebException for an HTTP error status, so sourcecode is set
        ' only for successful responses; Using disposes the response and reader even if reading
        ' fails.
        Using resposta As HttpWebResponse = requisicao.GetResponse()
            Using objStream As New StreamReader(resposta.GetResponseStream())
                sourcecode = objStream.ReadToEnd
            End Using
        End Using

        ' Removing braces and turning commas into "|" flattens the object into key:value pieces,
        ' e.g. {"Nacional":13.45,"Estadual":18} becomes "Nacional":13.45|"Estadual":18; a value
        ' containing a comma ends up split across pieces, and nested objects are flattened into
        ' the same list.
        Dim retorno1 = sourcecode.Replace("{", "").Replace("}", "").Replace(",", "|").Replace("""" & ",", """" & "|")

        retornoSplit = retorno1.Split("|")

        Dim retornoSplitUltimoItem = retornoSplit(retornoSplit.Length - 1)
        retornoSplitUmExtra = retornoSplitUltimoItem.Split(",")

        ' Each piece is split on ":", and its key is uppercased and stripped of quotes so matching
        ' ignores case, e.g. "Nacional":13.45 yields NACIONAL and 13.45. The value is the text
        ' between the first and second colon, a string value keeps its quotes, and a repeated key
        ' keeps its last value.
        For I = 0 To retornoSplit.Length - 1 Step 1

            If retornoSplit(I).Split(":")(0).ToUpper.Replace("""", "") = "Nacional".ToUpper() Then
                AliqIBPTFedNac = retornoSplit(I).Split(":")(1)
            ElseIf retornoSplit(I).Split(":")(0).ToUpper.Replace("""", "") = "Estadual".ToUpper() Then
                AliqIBPTEst = retornoSplit(I).Split(":")(1)
            ElseIf retornoSplit(I).Split(":")(0).ToUpper.Replace("""", "") = "Importado".ToUpper() Then
                AliqIBPTFedImp = retornoSplit(I).Split(":")(1)
            ElseIf retornoSplit(I).Split(":")(0).ToUpper.Replace("""", "") = "Municipal".ToUpper() Then
                AliqIBPTFMunicipal = retornoSplit(I).Split(":")(1)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Queries the service for the single NCM row selected in the grid and shows the parsed rates
    ''' beside the raw response, writing nothing to the database.
    ''' </summary>
    Private Sub btnConsultarAdHocWS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultarAdHocWS.Click
        ' Exactly one selected row is required because the URL is built from that row's capitulo,
        ' item, UF and Ex cells.
        If dgvEFDMatrizNCMIBPT2.SelectedRows.Count <> 1 Then
            MsgBox("Selecione um NCM para a Consulta", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Dim URL As String

        URL = URLRaiz
        URL = URL & "&codigo=" & dgvEFDMatrizNCMIBPT2.SelectedRows(0).Cells("capitulo").Value.ToString.Trim & dgvEFDMatrizNCMIBPT2.SelectedRows(0).Cells("item").Value.ToString.Trim
        URL = URL & "&uf=" & dgvEFDMatrizNCMIBPT2.SelectedRows(0).Cells("UF").Value.ToString.Trim
        URL = URL & "&ex=" & dgvEFDMatrizNCMIBPT2.SelectedRows(0).Cells("Ex").Value.ToString.Trim


        Try


            Dim sourcecode As String = ""
            Dim AliqIBPTEst As String = ""
            Dim AliqIBPTFedImp As String = ""
            Dim AliqIBPTFedNac As String = ""
            Dim AliqIBPTFMunicipal As String = ""

            ExecutaIBPTWS(URL, AliqIBPTFedNac, AliqIBPTFedImp, AliqIBPTEst, AliqIBPTFMunicipal, sourcecode)


            ' A failed call is caught below and only shown in a message box.
            MsgBox("AliqIBPTFedNac: " & AliqIBPTFedNac & vbNewLine & _
                   "AliqIBPTFedImp: " & AliqIBPTFedImp & vbNewLine & _
                   "AliqIBPTEst: " & AliqIBPTEst & vbNewLine & vbNewLine & _
                   "Retorno: " & sourcecode, MsgBoxStyle.Information, "MENSAGEM")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try


    End Sub


    ''' <summary>
    ''' Moves staged rows of the selected, marked UFs from the buffer into EFDMatrizNCMIBPT inside
    ''' one transaction, then removes them from the buffer.
    ''' </summary>
    Private Sub btnEfetivarProcessamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEfetivarProcessamento.Click
        If MatrizManutencaoReferencial = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        Dim DB2 As New OleDb.OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        Dim SQL As String = ""
        Dim ConsultaInsert As Boolean


        ConsultaInsert = False

        ' Only selected items are checked here; selected UFs without the marker are skipped again
        ' in the loop below.
        For I = 0 To lstUF.SelectedItems.Count - 1 Step 1
            If lstUF.SelectedItems(I).ToString.Trim.IndexOf("<registros_carregados>") >= 0 Then
                ConsultaInsert = True
                Exit For
            End If
        Next

        If ConsultaInsert = False Then
            MsgBox("Não Existem UFs Selecionadas com com indicador '<registros_carregados>' para serem Salvos.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If


        If MsgBox("Deseja Efetivar/Alterar a Atual Tabela com os Dados Carregados do Processamento do Web Services ?", MsgBoxStyle.Question + _
                   MsgBoxStyle.YesNo, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        Dim Tabs As OleDb.OleDbTransaction
        Dim UF_selecionada As String


        'Executando Update em Lote

        Try
            DB2.ConnectionString = ConnectionStringDB2
            Cmd.Connection = DB2

            If DB2.State = ConnectionState.Closed Then
                DB2.Open()
            End If

            ' One transaction covers every UF, so a failure on any UF rolls back the work of all
            ' UFs handled before it in this click.
            Tabs = DB2.BeginTransaction
            Cmd.Transaction = Tabs

            Try

                lblUltimoRegistro.Visible = True

                For I = 0 To lstUF.SelectedItems.Count - 1 Step 1


                    If lstUF.SelectedItems(I).ToString.Trim.IndexOf("<registros_carregados>") >= 0 Then

                        UF_selecionada = lstUF.SelectedItems(I).ToString.Trim.Split("-")(0).Trim
                        lblUltimoRegistro.Text = "Processando a UF: " & lstUF.SelectedItems(I).ToString.Trim
                        Application.DoEvents()

                        ' Removes live rows that share chapter, item, UF and start date with a
                        ' buffered row of this UF, so reloading the same period replaces those
                        ' rows instead of duplicating them; rows with other start dates are kept.
                        SQL = "DELETE EFDMatrizNCMIBPT "
                        SQL = SQL & "WHERE Exists ( SELECT 1 FROM EFDMatrizNCMIBPT_Buffer b "
                        SQL = SQL & "WHERE b.UF = " & Funcoes.aspas(UF_selecionada) & " "
                        SQL = SQL & "AND EFDMatrizNCMIBPT.capitulo = b.capitulo "
                        SQL = SQL & "AND EFDMatrizNCMIBPT.item = b.item "
                        SQL = SQL & "AND EFDMatrizNCMIBPT.UF = b.UF "
                        SQL = SQL & "AND EFDMatrizNCMIBPT.VigenciaInicio = b.VigenciaInicio )"

                        Cmd.CommandText = SQL
                        Cmd.ExecuteNonQuery()

                        ' Copies every buffered row of this UF into the live table; after the
                        ' DELETE above, no live row shares its four-column key.
                        SQL = "insert EFDMatrizNCMIBPT ("
                        SQL = SQL & "capitulo,"
                        SQL = SQL & "item,"
                        SQL = SQL & "UF,"
                        SQL = SQL & "VigenciaInicio,"
                        SQL = SQL & "VigenciaFinal,"
                        SQL = SQL & "AliqIBPTFedNac,"
                        SQL = SQL & "AliqIBPTFedImp,"
                        SQL = SQL & "AliqIBPTEst, "
                        SQL = SQL & "AliqIBPTMun )"
                        SQL = SQL & " select "
                        SQL = SQL & "b.capitulo,"
                        SQL = SQL & "b.item,"
                        SQL = SQL & "b.UF,"
                        SQL = SQL & "b.VigenciaInicio,"
                        SQL = SQL & "b.VigenciaFinal,"
                        SQL = SQL & "b.AliqIBPTFedNac,"
                        SQL = SQL & "b.AliqIBPTFedImp,"
                        SQL = SQL & "b.AliqIBPTEst,"
                        SQL = SQL & "b.AliqIBPTMun"

                        SQL = SQL & " from EFDMatrizNCMIBPT_Buffer b with (NOLOCK)"
                        SQL = SQL & " where b.UF = " & Funcoes.aspas(UF_selecionada)

                        Cmd.CommandText = SQL
                        Cmd.ExecuteNonQuery()


                        ' Matches live rows to buffered rows on the same four columns and copies
                        ' the listed columns from the buffer.
                        SQL = "update EFDMatrizNCMIBPT set "
                        SQL = SQL & "VigenciaFinal = b.VigenciaFinal,"
                        SQL = SQL & "AliqIBPTFedNac = b.AliqIBPTFedNac,"
                        SQL = SQL & "AliqIBPTFedImp = b.AliqIBPTFedImp,"
                        SQL = SQL & "AliqIBPTEst = b.AliqIBPTEst "
                        SQL = SQL & " from EFDMatrizNCMIBPT_Buffer b with (NOLOCK)"
                        SQL = SQL & " where b.UF = " & Funcoes.aspas(UF_selecionada)

                        SQL = SQL & " and b.UF = EFDMatrizNCMIBPT.UF"
                        SQL = SQL & " and b.capitulo = EFDMatrizNCMIBPT.capitulo"
                        SQL = SQL & " and b.item = EFDMatrizNCMIBPT.item"
                        SQL = SQL & " and b.VigenciaInicio = EFDMatrizNCMIBPT.VigenciaInicio"

                        Cmd.CommandText = SQL
                        Cmd.ExecuteNonQuery()


                        ' Removing this UF's buffer rows is what drops its marker on the next
                        ' CarregaUFs; inside the transaction, a rollback keeps them staged.
                        SQL = "delete EFDMatrizNCMIBPT_Buffer"
                        SQL = SQL & " where UF = " & Funcoes.aspas(UF_selecionada)

                        Cmd.CommandText = SQL
                        Cmd.ExecuteNonQuery()

                    End If

                Next


                ' Reached only after every selected, marked UF succeeded.
                Tabs.Commit()

                MsgBox("Fim do Processamento", MsgBoxStyle.Exclamation, "MENSAGEM")


            Catch ex As OleDb.OleDbException
                ' The inner handlers roll back and rethrow a plain Exception, with the database
                ' prefix added here, so the outer OleDbException handler is never reached and the
                ' outer generic handler displays the message.
                If Not Tabs Is Nothing Then Tabs.Rollback()
                Throw New System.Exception("Erro No Banco de Dados: " & ex.Message)
            Catch ex As Exception
                If Not Tabs Is Nothing Then Tabs.Rollback()
                Throw New System.Exception(ex.Message)
            Finally
                ' The connection is closed here and again in the outer Finally; the State check
                ' makes the second close do nothing.
                If DB2.State = ConnectionState.Open Then DB2.Close()
                lblUltimoRegistro.Visible = False
            End Try
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB2.State = ConnectionState.Open Then DB2.Close()
            lblUltimoRegistro.Visible = False
        End Try

        ' Rebuilding the list clears the marker from UFs whose buffer rows were moved, while
        ' unselected or rolled-back UFs keep it.
        CarregaUFs()
    End Sub

End Class
