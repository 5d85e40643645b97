' Lists the files of an input folder, lets the user move chosen files into a second list, and runs
' a processing pass over them while logging progress to a file and to the screen. The caller sets
' CaixaEntrada and Formato before the form loads, and Me_Load uses Formato ("PVA" or "SAT-XLS") to
' pick the titles, the log file name and, for SAT-XLS, the shared column list. ListView1 holds the
' available files and ListView2 the selected ones. btnRefresh_Click rebuilds ListView1 from the
' folder and skips paths already in ListView2, while double-click and drag-and-drop move rows
' between the two lists. btnProcessar_Click walks ListView2 and hands each path to CrawlerFile,
' whose GravaLOG_ECF writes every log line.
Imports System.Runtime.CompilerServices
Imports Microsoft.VisualBasic.CompilerServices
Imports System.Web
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.IO

Public Class frmCAT42IxsaLorECF
    ''' <summary>
    ''' Set by the caller before Load; it becomes part of the log file name, appears in log messages
    ''' and is passed to each crawler call.
    ''' </summary>
    Public CaixaEntrada As String = ""
    ''' <summary>
    ''' Only "PVA" and "SAT-XLS" are recognised; any other value leaves the title and NomeArquivoLOG
    ''' unset, and processing calls no crawler method.
    ''' </summary>
    Public Formato As String = ""
    ''' <summary>
    ''' Shared, so the list assigned by one instance's Load is seen by every instance; it is only
    ''' assigned in the SAT-XLS branch.
    ''' </summary>
    Private Shared Colunas As String = ""
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' Holds the file name only and is joined to txtDiretorio with "\" on each use; for example,
    ''' CaixaEntrada "X" with PVA gives "CAT42_X_ECF_LOG.TXT".
    ''' </summary>
    Private NomeArquivoLOG As String = ""

    ''' <summary>
    ''' Saving the input folder lets the next Load prefill both folder boxes from it.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        My.Settings.UltimaPastaSelecaoValidacao = txtPathCaixaEntrada.Text
        My.Settings.Save()
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Formato = "PVA" Then
            Me.Text = "CAT42IxsaLor - Projeto Ressarcimento IXSALOR - ECF"
            lblTitulo.Text = "Arquivos PVA SEFAZ Selecionados Para a Processamento"
            NomeArquivoLOG = "CAT42_" + CaixaEntrada + "_ECF_LOG.TXT"
        ElseIf Formato = "SAT-XLS" Then
            Me.Text = "CAT42IxsaLor - Projeto Ressarcimento IXSALOR - SAT - Excel"
            lblTitulo.Text = "Arquivos XLS de SAT Selecionados Para a Processamento"
            NomeArquivoLOG = "CAT42_" + CaixaEntrada + "_SAT-XLS_LOG.TXT"
            ' Pipe-separated header names in their required order; btnProcessar_Click splits them
            ' on "|" and numbers them 1 to 21 in its warning.
            Colunas = "FILIAL|" +
                      "DT_PERIODO|" +
                      "EMITENTE|" +
                      "COD_ESTAB|" +
                      "DESTINATARIO|" +
                      "DATA_EMISSAO|" +
                      "ECF_NR|" +
                      "MODELO|" +
                      "NUMERO|" +
                      "SERIE|" +
                      "CHAVENFE|" +
                      "ITEM|" +
                      "ID_CODIGOPRODUTO|" +
                      "QTD|" +
                      "UNIT|" +
                      "VL_DESC|" +
                      "VL_TOTALITEM|" +
                      "CFOP|" +
                      "CST|" +
                      "NBM|" +
                      "NCM"
        End If

        lblMsg.Text = "Mensagem:"
        ProgressBar1.Visible = False

        FormatListView(ListView1)
        FormatListView(ListView2)

        ' The input folder and the log folder start from the same saved setting, and an existing
        ' log there is shown in txtLOG so earlier runs stay visible.
        txtPathCaixaEntrada.Text = My.Settings.UltimaPastaSelecaoValidacao.Trim
        txtDiretorio.Text = My.Settings.UltimaPastaSelecaoValidacao.Trim
        If txtDiretorio.Text.Trim.Length <> 0 Then
            If System.IO.File.Exists(txtDiretorio.Text + "\" + NomeArquivoLOG) Then
                txtLOG.Text = System.IO.File.ReadAllText(txtDiretorio.Text + "\" + NomeArquivoLOG)
            End If
        End If

        ' Fills ListView1 at once; the refresh returns early when no folder is set.
        btnRefresh_Click(sender, e)
    End Sub


    Private Sub cmdPathCaixaEntrada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPathCaixaEntrada.Click

        fbd.Description = "Selecione uma pasta para a Caixa de Entrada"
        fbd.RootFolder = Environment.SpecialFolder.MyComputer
        fbd.ShowNewFolderButton = False

        If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtPathCaixaEntrada.Text = fbd.SelectedPath
        Else
            ' On cancel the path is cleared and no refresh runs, so ListView1 keeps its old
            ' listing until the next refresh.
            txtPathCaixaEntrada.Text = ""
            Return
        End If

        btnRefresh_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Clears rows and columns, then rebuilds the three columns (file, size, last modified) that
    ''' btnRefresh_Click fills in that same order; btnLimpar_Click uses it to empty ListView2.
    ''' </summary>
    Private Sub FormatListView(ByRef ListView As System.Windows.Forms.ListView)

        ListView.Items.Clear()

        ListView.Items.Clear()
        ListView.HideSelection = False
        ListView.MultiSelect = True
        ListView.FullRowSelect = True
        ListView.AllowColumnReorder = True
        ListView.AllowDrop = True
        ListView.View = Windows.Forms.View.Details
        ListView.Columns.Clear()

        ListView.Columns.Add("Arquivo")
        ListView.Columns.Add("Tamanho")
        ListView.Columns.Add("Ultima Modificação")

        ListView.Columns(0).Width = 335
        ListView.Columns(1).Width = 75
        ListView.Columns(2).Width = 120

        ListView.Columns(0).TextAlign = Windows.Forms.HorizontalAlignment.Left
        ListView.Columns(1).TextAlign = Windows.Forms.HorizontalAlignment.Left
        ListView.Columns(2).TextAlign = Windows.Forms.HorizontalAlignment.Left
    End Sub

    Private Sub ListView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles ListView1.DoubleClick, _
            ListView2.DoubleClick

        ' Only the first selected row is taken, so a double-click moves one row even when several
        ' are selected.
        Dim ItemSelect As ListViewItem = sender.SelectedItems.Item(0)

        If sender Is ListView1 Then

            ' Subitems are copied from index 1 because subitem 0 is the item text already added.
            ListView2.Items.Add(ItemSelect.Text)

            For i As Integer = 1 To ItemSelect.SubItems.Count - 1
                ListView2.Items(ListView2.Items.Count - 1).SubItems.Add(ItemSelect.SubItems(i).Text)
            Next

        Else

            ListView1.Items.Add(ItemSelect.Text)

            For i As Integer = 1 To ItemSelect.SubItems.Count - 1
                ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(ItemSelect.SubItems(i).Text)
            Next

        End If
        ' sender is late-bound, so this removes the row from whichever list was double-clicked,
        ' which completes the move.
        sender.Items.Remove(sender.SelectedItems.Item(0))

    End Sub

    Private Sub ListView_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) _
    Handles ListView1.ItemDrag, _
            ListView2.ItemDrag

        'dicionando itens selecionados a um array 
        'sender = ListView que originou o evento.

        Dim items(sender.SelectedItems.Count - 1) As ListViewItem
        ' Gathers every selected row into the array that becomes the drag payload.
        Dim i As Integer = 0
        For Each itm As ListViewItem In sender.SelectedItems
            items(i) = itm
            i += 1
        Next

        'Como preciso de uma referência para a listview que mantém os itens no evento DragDrop, 
        'eu aproveito para colocar o nome da ListView no Tag do primeiro item. 
        items(0).Tag = sender.name

        'confirmando o DragDrop 
        sender.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", items), DragDropEffects.Move)
    End Sub

    Private Sub ListView_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) _
    Handles ListView1.DragEnter, _
    ListView2.DragEnter
        ' Only the format string used by ItemDrag is accepted, so drops from other sources show no
        ' effect.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' The Tag written on the first dragged item names the source list, which lets a drop back onto
    ''' that same list exit without changes.
    ''' </summary>
    Private Sub ListView_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) _
    Handles ListView1.DragDrop, _
    ListView2.DragDrop

        'recuperando objetos arrastados 
        Dim items() As ListViewItem = CType(e.Data.GetData("System.Windows.Forms.ListViewItem()"), ListViewItem())

        'se arrastamos na mesma lv... cancelo... 
        If items(0).Tag = sender.name Then Exit Sub

        ' Each dragged row is copied into the target, then the first selected row of the other
        ' list is removed; with three rows dragged, three removals each take the current first
        ' selected row.
        For x As Integer = 0 To items.Length - 1
            'utilizando o retorno de Items.Add para pegar o ListViewItem adicionado 
            'e assim adicionar os subitens...
            Dim itm As ListViewItem = sender.Items.Add(items(x).Text) 'sender eh uma listview... 
            For i As Integer = 1 To items(x).SubItems.Count - 1
                itm.SubItems.Add(items(x).SubItems(i).Text)
            Next
            'removendo item arrastado... 

            If sender Is ListView1 Then
                ' Removal goes by the source list's current selection rather than by items(x), so
                ' it depends on the dragged rows still being selected there.
                ListView2.Items.Remove(ListView2.SelectedItems.Item(0))
            Else
                ListView1.Items.Remove(ListView1.SelectedItems.Item(0))
            End If

        Next

    End Sub

    Private Sub btnLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpar.Click

        ' After ListView2 is emptied, the refresh lists every folder file in ListView1 again,
        ' because no selected paths remain to skip.
        If MsgBox("Limpar a Seleção de Arquivos para Processamento ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.Yes Then

            FormatListView(ListView2)
            btnRefresh_Click(sender, e)

        End If
    End Sub
    Private Sub btnProcessar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcessar.Click

        ' For SAT-XLS the sheet and column requirements are shown on every run, before the folder
        ' and selection checks.
        If Formato = "SAT-XLS" Then
            Dim msg As String = "ATENÇÃO:" + vbCrLf
            msg += vbCrLf + "A ABA com os Dados na Planilha deverá se chamar 'Plan1'" + vbCrLf
            msg += vbCrLf + "As colunas deverão estar com o seguinte nomes e nesta ordem exata:" + vbCrLf
            For i As Integer = 0 To Colunas.Split("|").Length - 1
                msg += vbCrLf + (i + 1).ToString + " -  " + Colunas.Split("|")(i).Trim
            Next
            MsgBox(msg, MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

        ' A log folder is required because CrawlerFile writes to txtDiretorio plus NomeArquivoLOG.
        If txtDiretorio.Text.Trim.Length = 0 Then

            MsgBox("Selecione Primeiro uma Pasta para o LOG que será Gerado!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub

        End If

        If ListView2.Items.Count = 0 Then

            MsgBox("Nenhum Arquivo Selecionado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Iniciar o Processamento ? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The connection is created but not opened here; it is passed to each crawler call, and
        ' Finally closes it only if it is open.
        Dim cnn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        cnn.ConnectionString = My.Settings.ConnectionStringDB

        Dim crawler As New CrawlerFile(txtDiretorio.Text + "\" + NomeArquivoLOG)
        crawler.GravaLOG_ECF("*** Inicio do Processamento - CaixaEntrada: " + CaixaEntrada + " - Qtde Arquivos Selecionados: " + ListView2.Items.Count.ToString + " Arquivos ***", txtLOG)

        ' cont counts the files whose crawler call returned without an exception, and the closing
        ' log line reports it.
        Dim cont As Integer = 0
        Dim NomeArquivoSelecionado As String = ""
        Dim EmpresaSelecionada As Integer = 0

        Try

            For i As Integer = 0 To ListView2.Items.Count - 1

                NomeArquivoSelecionado = ListView2.Items(i).Text

                crawler.GravaLOG_ECF(">> Processando Arquivo: " + NomeArquivoSelecionado, txtLOG)
                crawler.GravaLOG_ECF("Passo 1: Lendo o Arquivo...", txtLOG)
                ' The inner Try keeps failures per file: the error is logged and the loop goes on,
                ' so one bad file does not stop the rest.
                Try
                    If Formato = "PVA" Then
                        crawler.CrawlerPVA3(NomeArquivoSelecionado, CaixaEntrada, lblMsg, cnn, txtLOG)
                    ElseIf Formato = "SAT-XLS" Then
                        crawler.CrawlerSATXLS(NomeArquivoSelecionado, CaixaEntrada, lblMsg, cnn, txtLOG)
                    End If
                    cont = cont + 1
                Catch ex As Exception
                    crawler.GravaLOG_ECF(">> ERRO: " + ex.Message, txtLOG)
                    crawler.GravaLOG_ECF(">> O Processamento Continuará para o Proximo Arquivo ...", txtLOG)
                End Try

                crawler.GravaLOG_ECF(">> Final do Processamento do Arquivo: " + NomeArquivoSelecionado, txtLOG)

            Next

            ' This runs after the loop even when some files failed inside the inner Try.
            MsgBox("Processamento Concluído Com Sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")

        Catch ex As Exception
            ' Only exceptions raised outside the per-file call reach here; Return still runs
            ' Finally.
            crawler.GravaLOG_ECF(">> ERRO Processando o Arquivo: " + ex.Message, txtLOG)
            Return
        Finally
            ' Finally always writes the closing summary, closes the connection if it is open and
            ' resets the label and progress bar.
            crawler.GravaLOG_ECF("*** Final do Processamento - CaixaEntrada: " + CaixaEntrada + " - Qtde Arquivos Efetivamente Processados Com Sucesso: " + cont.ToString + " Arquivos ***", txtLOG)
            If cnn.State = ConnectionState.Open Then
                cnn.Close()
            End If

            lblMsg.Text = "Mensagem:"
            ProgressBar1.Visible = False
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 from the input folder. An empty path leaves it cleared, and a GetFiles
    ''' failure such as a missing folder exits silently with the list empty.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        FormatListView(ListView1)

        Dim sFile As String
        Dim arrFiles() As String
        Dim item As ListViewItem
        Dim subitem As String
        Dim subitems() As String
        Dim mask As String

        If txtPathCaixaEntrada.Text.Trim.Length = 0 Then
            Exit Sub
        End If

        Try
            mask = ""

            ' PVA lists every file, while SAT-XLS uses "*.XLS"; Directory.GetFiles matches
            ' case-insensitively on Windows and, with a three-letter extension, also matches
            ' longer extensions that begin with it.
            If Formato = "PVA" Then
                mask = "*.*"
            ElseIf Formato = "SAT-XLS" Then
                mask = "*.XLS"
            End If


            arrFiles = System.IO.Directory.GetFiles(txtPathCaixaEntrada.Text, mask)
        Catch ex As Exception
            Exit Sub
        End Try

        Try
            For i As Integer = 0 To UBound(arrFiles)

                sFile = arrFiles(i)
                subitems = Split(sFile, "\")
                subitem = subitems(UBound(subitems))

                ' Files already in ListView2 are skipped by full-path comparison, so a file never
                ' appears in both lists.
                For ii As Integer = 0 To ListView2.Items.Count - 1

                    If ListView2.Items(ii).Text = sFile Then
                        GoTo Pula
                    End If

                Next

                Dim oFileInfo As New System.IO.FileInfo(sFile)

                item = ListView1.Items.Add(oFileInfo.FullName)
                ' CInt rounds half to even, so 1536 bytes (1.5) shows as "2 KB" and 2560 bytes
                ' (2.5) as "2 KB".
                item.SubItems.Add(Format(CInt(oFileInfo.Length / 1024), "###,##0") & " KB")
                item.SubItems.Add(oFileInfo.LastWriteTime)

' Target of the GoTo that skips already-selected files.
Pula:
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

    End Sub

    ''' <summary>
    ''' Picks the log folder and loads any existing log from it; cancelling clears the folder, which
    ''' blocks processing until one is chosen again.
    ''' </summary>
    Private Sub btnBrowseDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseDownload.Click

        fbd.Description = "Selecione a Pasta Para Geração do(s) Arquivo(s)"
        fbd.RootFolder = Environment.SpecialFolder.MyComputer
        fbd.ShowNewFolderButton = True

        If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtDiretorio.Text = fbd.SelectedPath
        Else
            txtDiretorio.Text = ""
        End If

        If txtDiretorio.Text.Trim.Length = 0 Then
            MsgBox("Nenhum Pasta do Projeto Foi Selecionada!", MsgBoxStyle.Information, "MENSAGEM")
        Else
            If System.IO.File.Exists(txtDiretorio.Text + "\" + NomeArquivoLOG) Then
                txtLOG.Text = System.IO.File.ReadAllText(txtDiretorio.Text + "\" + NomeArquivoLOG)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the first file in ListView2, keeps the lines whose record code is 0200, C405, C460 or
    ''' C470, stops at the first code at or above "C500", and inserts the kept text as a single row.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim ArquivoNome As String = ListView2.Items(0).Text
        Dim Conteudo As String = ""
        Conteudo = ""
        Dim linhas() As String = System.IO.File.ReadAllLines(ArquivoNome)
        Dim dataIni As DateTime = Now()
        Dim texto As String
        Dim UltimaDataHora As Date
        Dim TempoPercorrido As Integer
        Dim ITENSporMinuto As Long
        Dim qtd As Long
        Dim tempoRestante As Integer

        Conteudo = ""

        For i As Integer = 0 To linhas.Length - 1

            ' Mid is 1-based, so for a trimmed line "|C405|..." Mid(..., 2, 4) returns "C405".
            If Mid(linhas(i).Trim, 2, 4) = "0200" Or Mid(linhas(i).Trim, 2, 4) = "C405" Or Mid(linhas(i).Trim, 2, 4) = "C460" Or Mid(linhas(i).Trim, 2, 4) = "C470" Then
                Conteudo += linhas(i) + vbLf
            ElseIf Mid(linhas(i).Trim, 2, 4) >= "C500" Then
                Exit For
            End If

            ' Every 100 lines the rate in lines per minute is estimated and used to project a
            ' finish time.
            If i Mod 100 = 0 Then

                TempoPercorrido = DateDiff(DateInterval.Minute, dataIni, Now)
                ITENSporMinuto = 0

                If TempoPercorrido <> 0 Then
                    ' For example, with i = 999 after 2 minutes, 1000 / 2 = 500 lines per minute;
                    ' 9000 lines left then give 18 minutes, so the projected time is now plus 18
                    ' minutes.
                    ITENSporMinuto = CLng((i + 1) / TempoPercorrido)
                End If

                qtd = linhas.Length - (i + 1)

                tempoRestante = 0
                If ITENSporMinuto <> 0 Then
                    tempoRestante = CInt(qtd / ITENSporMinuto)
                End If

                UltimaDataHora = DateAdd(DateInterval.Minute, tempoRestante, Now())

                lblMsg.Text = "Mensagem: " + (i + 1).ToString + "/" + linhas.Length.ToString + "  - " + Format((i + 1) / linhas.Length * 100, "#0.00") + "  - Minutos Passados: " + TempoPercorrido.ToString & IIf(tempoRestante <> 0, " - HorarioProjetado: " + Format(UltimaDataHora, "HH:mm"), "")
                ' DoEvents lets the form repaint the label while the loop keeps the UI thread
                ' busy.
                Application.DoEvents()

            End If
        Next

        Dim conexao_string As String = My.Settings.ConnectionStringDB

        ' Removes the OLE DB-only keywords so that the same setting can feed SqlConnection, and
        ' turns off Encrypt.
        conexao_string = conexao_string.Replace("Provider=SQLOLEDB.1;", "").Replace("Use Procedure for Prepare=1;", "").Replace("Encrypt=yes", "Encrypt=no")

        Using conexao As New SqlClient.SqlConnection(conexao_string)

        Dim strSQL As String = ""

        conexao.Open()
        strSQL = "INSERT INTO DBA.dbo.LIXO ("
        strSQL += "CaixaEntrada, Conteudo"
        strSQL += ") VALUES ("
        strSQL += "@CaixaEntrada, @Conteudo )"

        Using cmd As New SqlClient.SqlCommand(strSQL, conexao)

        cmd.Parameters.Clear()

        cmd.Parameters.Add("@CaixaEntrada", SqlDbType.VarChar)
        ' The CaixaEntrada column gets a fixed literal here rather than the form's CaixaEntrada
        ' field.
        cmd.Parameters("@CaixaEntrada").Value = "11222333000181"

        cmd.Parameters.Add("@Conteudo", SqlDbType.VarChar)
        cmd.Parameters("@Conteudo").Value = Conteudo

        Dim RecordCount As Integer = cmd.ExecuteNonQuery()
        End Using
        End Using


        MsgBox("CONCLUIDO AS " + Format(Now, "dd/MM/yyyy HH:mm:ss"))

    End Sub

#Region "Classe para Processar os Arquivos Existentes"

    ''' <summary>
    ''' Holds the log file path passed to its constructor; the form creates one instance per run and
    ''' routes every log line through GravaLOG_ECF.
    ''' </summary>
    Public Class CrawlerFile

        Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
        Private CNPJ_Contribuinte As String = ""
        Private DT_Periodo As String = ""
        Private DATA_Emissao As String = ""
        Private NroFabricacao As String = ""
        Private Modelo As String = ""
        Private Numero As String = ""
        Private Sequencial As Integer = 0
        Private QtdeItensLidos As Integer = 0

        Private ArquivoLOG As String = ""

        Public Sub New(DiretorioArquivoLOG As String)
            ArquivoLOG = DiretorioArquivoLOG
        End Sub

        ''' <summary>
        ''' Each call opens the log in Append mode, which creates the file if it is missing, writes
        ''' one line prefixed with the local time and closes the file, so every line is on disk at
        ''' once; FileShare.ReadWrite allows others to read the file in the meantime.
        ''' </summary>
        Public Sub GravaLOG_ECF(ByVal Texto As String, ByRef txtLOG As System.Windows.Forms.TextBox)

            Dim timeStamp As String = My.Computer.Clock.LocalTime.ToString + " -> " + Texto
            Dim fs As New System.IO.FileStream(ArquivoLOG, System.IO.FileMode.Append, System.IO.FileAccess.Write, System.IO.FileShare.ReadWrite)

            Dim s As New System.IO.StreamWriter(fs)

            s.WriteLine(timeStamp)
            s.Flush()
            s.Close()

            ' The text box gets the text without the timestamp, so the screen differs from the
            ' file until the log is reloaded from disk.
            txtLOG.Text += Texto + vbCrLf

        End Sub

    End Class

#End Region

End Class
