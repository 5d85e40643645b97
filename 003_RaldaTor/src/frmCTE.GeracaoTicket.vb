' Lets a user act on the CT-e rows selected in DataGridView1 in three ways: queue import tickets
' in the database, send a disagreement event for each key, or export each document's stored XML
' and have an external helper turn it into a PDF. Each action reads the same grid columns per
' selected row and uses the form's Identificacao value and connection strings from My.Settings.
' The ticket and event actions refuse to run when EstaServidorHistorico is "S". Each action opens
' one OLE DB connection for the whole batch and closes it in Finally, so the connection does not
' stay open after an error.
Imports System.Data
Imports System.Data.OleDb
Imports System.IO
Imports System.Xml

Partial Public Class frmCTE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks permission, connection mode, selection and feature status, in that order, before any
    ''' database write. Every guard ends the click with a message box instead of raising.
    ''' </summary>
    Private Sub btnGerarTicketTSPED_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGerarTicketTSPED.Click


        ' An exception from the permission check is shown and treated like a denial, so nothing
        ' after it runs.
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Seguranca.TelaAutorizada(My.Settings.ConnectionStringDB2, sender, My.Settings.PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Nenhuma Nota Selecionada para Gerar Ticket de Importação no TurboSped", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If


        ' The three strings below are only read after the call, so the TSPED call must fill them.
        ' Only a status of "A" lets ticket generation continue.
        Dim TSPED As New TORROREXFuncoes.TSPED

        Dim TicketTSPEDGeracao As String = ""
        Dim TicketTSPEDGeracaoData As String = ""
        Dim TicketTSPEDGeracaoRecebimento As String = ""

        TSPED.StatusTicketTSPEDAberturaTicket(My.Settings.ConnectionStringDB2, My.Settings.IDCentralizador, Identificacao, TicketTSPEDGeracao, TicketTSPEDGeracaoData, TicketTSPEDGeracaoRecebimento)

        If TicketTSPEDGeracao <> "A" Then
            MsgBox("Opção de Geração de Tickets para Importação de Documentos/Arquivos do TurboSped Não Ativada!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim FlagFiltro As String = ""
        Dim FlagFiltroData As String = ""

        Dim DataFiltro As String = ""

        Dim StatusGeracao As String = ""
        Dim StatusGeracaoData As String = ""
        Dim StatusGeracaoRecebimento As String = ""

        ' A second status decides the mode. If it is "A", FlagFiltro becomes "R" and its own date
        ' is the cutoff. Otherwise FlagFiltro is "A" and the date from the first status call is
        ' used. FlagFiltro is later sent as @Funcao.
        TSPED.StatusTicketTSPEDFilaNFEntradaHabilitado(My.Settings.ConnectionStringDB2, My.Settings.IDCentralizador, Identificacao, StatusGeracao, StatusGeracaoData, StatusGeracaoRecebimento)

        If StatusGeracao = "A" Then
            FlagFiltro = "R"
        Else
            FlagFiltro = "A"
        End If

        If FlagFiltro = "R" Then
            DataFiltro = StatusGeracaoData
        Else
            DataFiltro = TicketTSPEDGeracaoData
        End If

        Dim Mensagem As String = "Deseja Gerar Ticket no TurboSped para as Notas Fiscais Selecionadas ?"
        Mensagem &= vbNewLine
        ' DataFiltro must be text that CDate can parse, because it is formatted here for the
        ' prompt and parsed again for every row.
        Mensagem &= vbNewLine & "IMPORTANTE: Somente Notas Não Importadas para o SPED e Subidas no ZALSALIX anteriormente a Ativação da Opção de Geração de Tickets de Importação (" & Format(CDate(DataFiltro), "dd/MM/yyyy HH:mm:ss") & ") é que serão Processadas."
        If MsgBox(Mensagem & vbNewLine & vbNewLine & "Confirma?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If


        Dim oleDBConn As New OleDbConnection
        Dim oleDBcmd As New OleDbCommand

        Dim Comando As String = ""


        oleDBConn.ConnectionString = My.Settings.ConnectionStringDB2
        oleDBcmd.Connection = oleDBConn

        Try
            If oleDBConn.State = ConnectionState.Closed Then
                oleDBConn.Open()
            End If

            ' The bar's maximum equals the row count and its value is set to i + 1, so the last
            ' row fills it. DoEvents lets the form repaint during the blocking loop.
            lblStatusProgressBar.Maximum = DataGridView1.SelectedRows.Count

            lblStatusProgressBar.Visible = True

            Dim QuantidadeGerar As Integer = 0
            Dim QuantidadeJaProcessado As Integer = 0


            For i As Integer = 0 To DataGridView1.SelectedRows.Count - 1

                lblStatusProgressBar.Value = (i + 1)
                Application.DoEvents()

                ' Cell values are read by column name, so a grid without any of these columns
                ' raises inside the Try and stops the whole batch.
                Dim ChaveCTE As String = DataGridView1.SelectedRows.Item(i).Cells("ChaveAcessoCTE").Value.ToString.Trim
                Dim DataMov As String = DataGridView1.SelectedRows.Item(i).Cells("DataEmissao").Value.ToString.Trim
                Dim CNPJ As String = DataGridView1.SelectedRows.Item(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                Dim Serie As String = DataGridView1.SelectedRows.Item(i).Cells("Serie").Value.ToString.Trim
                Dim Numero As String = DataGridView1.SelectedRows.Item(i).Cells("NumeroCTE").Value.ToString.Trim

                Dim DataHoraGravacao As String = DataGridView1.SelectedRows.Item(i).Cells("DataHoraGravacao").Value.ToString.Trim
                Dim DataHoraImpSPED As String = DataGridView1.SelectedRows.Item(i).Cells("DataHoraImpSPED").Value.ToString.Trim

                Dim FlagProcessar As Boolean = False

                ' Both dates are turned into zero-padded, largest-unit-first text, so plain string
                ' comparison gives the same result as time order (month "09" sorts before "10"). A
                ' row is processed only if it was stored before the cutoff and its import
                ' timestamp cell is blank.
                If Format(CDate(DataHoraGravacao), "yyyy/MM/dd HH:mm:ss") < Format(CDate(DataFiltro), "yyyy/MM/dd HH:mm:ss") And DataHoraImpSPED.Trim.Length = 0 Then
                    FlagProcessar = True
                End If

                If FlagProcessar = True Then

                    ' The same command object is reused for each row, so last row's parameters
                    ' must be cleared before new ones are added.
                    oleDBcmd.Parameters.Clear()

                    Comando = "EXEC PrTORROREXTurboSpedTicket "

                    ' OLE DB binds "?" markers by position, not by name. Each AddWithValue call
                    ' must come in the same order as its marker in Comando, and adding or
                    ' reordering one argument means changing both together.
                    Comando += " @Funcao = ?,"
                    oleDBcmd.Parameters.AddWithValue("@Funcao", FlagFiltro)

                    ' IND_OPER is "1" when the row's emitter CNPJ equals this form's
                    ' Identificacao, and "0" for any other emitter.
                    If Identificacao <> CNPJ Then
                        Comando += " @IND_OPER = ?,"
                        oleDBcmd.Parameters.AddWithValue("@IND_OPER", "0")
                    Else
                        Comando += " @IND_OPER = ?,"
                        oleDBcmd.Parameters.AddWithValue("@IND_OPER", "1")
                    End If

                    Comando += " @TipoArquivo = ?,"
                    oleDBcmd.Parameters.AddWithValue("@TipoArquivo", "CTE")


                    Comando += " @COD_MOD = ?,"
                    ' Mid is 1-based, so this sends the two characters at positions 21 and 22 of
                    ' the access key.
                    oleDBcmd.Parameters.AddWithValue("@COD_MOD", Mid(ChaveCTE, 21, 2))


                    Comando += " @Centralizador = ?,"
                    oleDBcmd.Parameters.AddWithValue("@Centralizador", My.Settings.IDCentralizador)

                    Comando += " @CaixaEntrada = ?,"
                    oleDBcmd.Parameters.AddWithValue("@CaixaEntrada", Identificacao)

                    Comando += " @DataMovimento = ?,"
                    ' The emission date is re-sent as yyyy/MM/dd text, so the cell must hold a
                    ' value CDate can parse.
                    oleDBcmd.Parameters.AddWithValue("@DataMovimento", Format(CDate(DataMov), "yyyy/MM/dd"))

                    ' These two arguments are written into the text as literal NULL. They get no
                    ' marker and no parameter, which keeps the positional binding aligned.
                    Comando += " @NroFabricacao = NULL,"
                    Comando += " @SeqRecepcao = NULL,"

                    Comando += " @CNPJCPFEmitente = ?,"
                    oleDBcmd.Parameters.AddWithValue("@CNPJCPFEmitente", CNPJ)

                    Comando += " @Serie = ?,"
                    oleDBcmd.Parameters.AddWithValue("@Serie", Serie.Trim)
                    Comando += " @Numero = ?,"
                    oleDBcmd.Parameters.AddWithValue("@Numero", Numero)

                    Comando += " @ChaveAcessoDOC = ?"
                    oleDBcmd.Parameters.AddWithValue("@ChaveAcessoDOC", ChaveCTE)

                    oleDBcmd.CommandText = Comando
                    oleDBcmd.ExecuteNonQuery()

                    ' Rows that fail the cutoff or already have an import timestamp are counted as
                    ' ignored, not as errors. The two counters always add up to the number of rows
                    ' the loop reached.
                    QuantidadeGerar += 1
                Else
                    QuantidadeJaProcessado += 1
                End If

            Next

            Dim Mensagem2 As String = "Processado Concluido Com Sucesso: " & vbNewLine
            Mensagem2 &= vbNewLine & " -> Registros Gerados: " & QuantidadeGerar
            Mensagem2 &= vbNewLine & " -> Registros Ignorados: " & QuantidadeJaProcessado

            MsgBox(Mensagem2, MsgBoxStyle.Information, "MENSAGEM")

        Catch exOLEDB As OleDbException
            MsgBox("Aviso do Banco de Dados: " & exOLEDB.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            If oleDBConn.State = ConnectionState.Open Then
                oleDBConn.Close()
            End If
            lblStatusProgressBar.Visible = False
        End Try

    End Sub

    ''' <summary>
    ''' Sends one disagreement event for each selected row, using a single justification text for
    ''' all of them. Per-row results are gathered into one report, not shown one by one.
    ''' </summary>
    Private Sub btnManifestarEventoDesacordo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim Evento As String = "610110"
        Dim DescricaoEvento As String = "Prestação do Serviço em Desacordo"

        Dim Observacoes As String = ""

        ' InputBox returns an empty string on Cancel, which fails the 15-character minimum, so
        ' cancelling shows the same warning. The length is checked on the trimmed text, but the
        ' untrimmed text is what gets sent.
        Observacoes = InputBox("Entre com Texto para Observações (entre 15 e 255 caracteres)", "JUSTIFICATIVA")
        If Observacoes.Trim.Length < 15 Or Observacoes.Trim.Length > 255 Then
            MsgBox("Justificativa é Obrigatória para Manifestação de Prestação do Serviço em Desacordo e deve possuir no mínimo 15 caracteres e no máximo 255.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim Mensagem As String = "Manifestar Evento: " & vbNewLine
        Mensagem &= vbNewLine & " => Evento: " & Evento & " - " & DescricaoEvento
        Mensagem &= vbNewLine & " => Observações: " & Observacoes & vbNewLine

        Mensagem &= vbNewLine & "CONFIRMA ?"

        If MsgBox(Mensagem, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim ClienteCertificado As New System.Security.Cryptography.X509Certificates.X509Certificate2

        Try
            ' The first eight characters of Identificacao are passed as the CNPJ argument. The
            ' full value is also passed as the last argument.
            Dim CNPJ As String = Mid(Identificacao, 1, 8)
            Funcoes.RecuperaCertificadoProprioNoServidor(GCD, ClienteCertificado, My.Settings.IDCentralizador, CNPJ, "", My.Settings.ConnectionStringDB2, Identificacao)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        Dim oleDBConn As New OleDbConnection
        Dim OleDBCmd As New OleDbCommand

        Dim Comando As String = ""

        ' This handler connects with ConnectionStringDB, while the ticket handler uses
        ' ConnectionStringDB2.
        oleDBConn.ConnectionString = My.Settings.ConnectionStringDB
        OleDBCmd.Connection = oleDBConn

        Try

            ' Mensagem is reused to collect the per-row results that are shown once the loop ends.
            Mensagem = ""

            Me.Cursor = Cursors.WaitCursor

            If oleDBConn.State = ConnectionState.Closed Then
                oleDBConn.Open()
            End If

            lblStatusProgressBar.Maximum = DataGridView1.SelectedRows.Count
            lblStatusProgressBar.Visible = True

            For i As Integer = 0 To DataGridView1.SelectedRows.Count - 1

                Dim ChCTE As String = DataGridView1.SelectedRows.Item(i).Cells("ChaveAcessoCTE").Value.ToString.Trim
                Dim CNPJCPF As String = DataGridView1.SelectedRows.Item(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                Dim Serie As String = DataGridView1.SelectedRows.Item(i).Cells("Serie").Value.ToString.Trim
                Dim Numero As String = DataGridView1.SelectedRows.Item(i).Cells("Numero").Value.ToString.Trim
                Dim DataEvento As String = Format(CDate(DataGridView1.SelectedRows.Item(i).Cells("DataEmissao").Value.ToString.Trim), "dd/MM/yyyy")

                Dim NroDesEvento As String = "1"
                Dim TipoAmbienteXML As String = "1"

                ' The inner Try records one row's failure in Mensagem and moves on, so one
                ' rejected key does not stop the others. Only errors outside this block reach the
                ' outer Catch.
                Try
                    Dim CTE_EVE_MANIF As New TORROREXFuncoes.CTEEVE(My.Settings.ConnectionStringDB, My.Settings.NotaFiscalSQL, Identificacao)
                    CTE_EVE_MANIF.ExecutaWebServicesTransmitirEvento(NroDesEvento, My.Settings.IDCentralizador, Identificacao, ChCTE, Evento, TipoAmbienteXML, Observacoes)
                    Mensagem &= "Processamento do CT-e " & ChCTE & " Concluído com sucesso. Resposta SEFAZ: " & CTE_EVE_MANIF.MensagemResposta & vbNewLine
                Catch ex2 As Exception
                    Mensagem &= "Processamento do CT-e " & ChCTE & " possui erro. Detalhes do erro: " & ex2.Message & vbNewLine
                End Try

            Next

            ' All row outcomes go into one modal frmMsg window. The closing message box appears
            ' only after that window is closed.
            Dim Result As New TORROREXFuncoes.frmMsg
            Result.Texto = Mensagem
            Result.TituloTela = "Resultado da Manifestação de Desacordo"
            Result.ShowDialog()

            MsgBox("Processamento Concluído!", MsgBoxStyle.Exclamation, "MENSAGEM")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
            If oleDBConn.State = ConnectionState.Open Then
                oleDBConn.Close()
            End If
            lblStatusProgressBar.Visible = False
        End Try

    End Sub

    ''' <summary>
    ''' Asks for an output folder, adds Identificacao as a subfolder under it, and passes the path
    ''' to CTE_ProcessaArquivos with formatting turned off.
    ''' </summary>
    Private Sub btnExportarCTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Favor selecionar os documentos para exportar padrão PDF.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim Pasta As String = ""
        Dim Serie As String = ""
        Dim Numero As String = ""
        Dim ChaveAcesso As String = ""
        Dim DataEmissao As String = ""

        Dim FlagExportacao As Boolean = False
        Dim FlagAppendArquivo As Boolean = False
        Dim FlagNomear As Boolean = True

        Dim PadrãoInicialNomeCTE As String = ""
        Dim TipoAmbiente As String = "4"

        Dim XMLCancelado As Boolean = False

        fbd.Description = "Diretorio Para Salvar os Arquivos a Serem Gravados"

        If fbd.ShowDialog = DialogResult.OK Then
            Pasta = fbd.SelectedPath & "\"
        Else
            Pasta = ""
        End If

        If Pasta.Trim.Length = 0 Then
            MsgBox("Nenhuma Pasta/Diretório Selecionado para Gerar os XMLs!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Dim Resultado As String = ""
        Dim PastaGravar As Boolean = True

        Pasta &= "\" & Identificacao

        Resultado = "  - Pasta onde será Gerado os Arquivos: " & Pasta.Trim

        Dim FormatadoIdentado As Boolean = False

        CTE_ProcessaArquivos(Pasta, FormatadoIdentado)

    End Sub


    ''' <summary>
    ''' Writes each selected row's XML to a temporary file, then calls an external helper that
    ''' builds a PDF from a draft copy of it. Per-row failures are collected in LogErro and reported
    ''' after all rows.
    ''' </summary>
    Private Sub CTE_ProcessaArquivos(ByVal ArquivoSaida As String, ByVal FormatadoIdentado As Boolean)
        Dim PastaSalvar As String = ""

        ' Splits the path on backslashes, joins the pieces again, and drops the separator added
        ' after the last piece.
        For Each parte As String In ArquivoSaida.Split("\"c)
            PastaSalvar &= parte & "\"
        Next
        PastaSalvar = PastaSalvar.Substring(0, PastaSalvar.Length - 1)

        ' CreateDirectory also creates any missing parent folders, so a new Identificacao
        ' subfolder works on the first export.
        If Not System.IO.Directory.Exists(PastaSalvar) Then
            System.IO.Directory.CreateDirectory(PastaSalvar)
        End If

        ' Leftover tmp*.xml files and every .pdf already in the target folder are deleted before
        ' export, including PDFs from earlier runs.
        Dim Arquivos() As String = System.IO.Directory.GetFiles(PastaSalvar, "tmp*.xml")
        For i As Integer = 0 To UBound(Arquivos)
            File.Delete(Arquivos(i))
        Next

        Dim ArquivosPdf() As String = System.IO.Directory.GetFiles(PastaSalvar, "*.pdf")
        For i As Integer = 0 To UBound(ArquivosPdf)
            File.Delete(ArquivosPdf(i))
        Next

        Dim oleDBConn As New OleDbConnection
        Dim OleDBCmd As New OleDbCommand


        Dim LogErro As String = ""

        Me.Cursor = Cursors.WaitCursor

        Try

            oleDBConn.ConnectionString = My.Settings.ConnectionStringDB
            OleDBCmd.Connection = oleDBConn

            If oleDBConn.State = ConnectionState.Closed Then
                oleDBConn.Open()
            End If

            Dim Doc As New XmlDocument
            Dim CTECorp As New XmlDocument

            Dim XML As String = ""
            Dim ChaveAcessoSubstituido As String = ""
            Dim Arquivo As String

            Dim ChaveAcesso As String
            Dim Numero As String

            For i As Integer = 0 To DataGridView1.SelectedRows.Count - 1

                ChaveAcesso = DataGridView1.SelectedRows.Item(i).Cells("ChaveAcessoCTE").Value.ToString.Trim
                Numero = DataGridView1.SelectedRows.Item(i).Cells("NumeroCTE").Value.ToString.Trim

                Try
                    ' The command is bound to a connection opened above, which this archive call
                    ' uses to fill XML by reference for the given key.
                    Funcoes.ARCHIVE_XMLCTE(OleDBCmd, ChaveAcesso, XML)
                    If XML.Trim.Length <> 0 Then
                        Arquivo = ""
                        Arquivo = PastaSalvar & "\tmp" & Numero.Trim & ".xml"
                        ' With FormatadoIdentado, the text is parsed and saved through
                        ' XmlDocument, so malformed XML raises here. Otherwise the text is written
                        ' exactly as received.
                        If FormatadoIdentado = True Then
                            Doc.LoadXml(XML)
                            Doc.Save(Arquivo)
                        Else
                            System.IO.File.WriteAllText(Arquivo, XML)
                        End If
                    End If

                    Try
                        ' The draft file always uses the same name, so rows are handled one at a
                        ' time and each draft is overwritten before the helper reads it.
                        File.WriteAllText(PastaSalvar & "\" & "rascunho_pdf.xml", XML)

                        Dim ConversorApp As String = AppDomain.CurrentDomain.BaseDirectory & "TORROREXHelpers45.exe"
                        ' The helper gets one pipe-separated argument, "2", the draft path and the
                        ' output folder. The whole argument is wrapped in quotes so spaces in the
                        ' folder path do not split it.
                        Dim Params As String = "2|" & PastaSalvar & "\rascunho_pdf.xml|" & PastaSalvar
                        Dim Programa As String = """" & ConversorApp & """ """ & Params & """"
                        ' With Wait set to True, Shell blocks until the helper exits, so the
                        ' deletions below never remove the draft while it is still being read.
                        Shell(Programa, AppWinStyle.Hide, True)

                    Catch ex As Exception
                        ' A PDF failure is shown right away but not added to LogErro, and the loop
                        ' goes on to the cleanup and the next row.
                        MsgBox("Erro na Montagem do Arquivo PDF: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                    End Try

                    ' File.Delete does not raise when a file is missing, so this cleanup also
                    ' works for rows whose XML came back empty.
                    File.Delete(PastaSalvar & "\" & "rascunho_pdf.xml")
                    File.Delete(PastaSalvar & "\" & "tmp" & Numero.Trim & ".xml")

                Catch ex2 As Exception
                    ' Errors from the archive read, the temp write or the cleanup end only the
                    ' current row, and are listed with the CT-e number.
                    LogErro &= vbNewLine & " -> Numero CTE: " & Numero & " - Mensagem: " & ex2.Message
                End Try

            Next

        Catch exOLEDB As OleDbException
            MsgBox("Aviso do Banco de Dados: " & exOLEDB.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox("Mensagem do Processamento: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If oleDBConn.State = ConnectionState.Open Then
                oleDBConn.Close()
            End If
            Me.Cursor = Cursors.Default
        End Try

        ' The error summary comes after the Finally block, so it shows only once the connection is
        ' closed and the cursor is reset.
        If LogErro.Trim.Length <> 0 Then
            Dim MsgError As String = "As CTEs Abaixo tiveram Problemas na Geração no XML: " & vbNewLine
            MsgError &= vbNewLine & LogErro
            MsgError &= vbNewLine
            MsgError &= vbNewLine & "Verifique se Outros CTEs foram Gerados"
            MsgBox(MsgError, MsgBoxStyle.Critical, "MENSAGEM")
        End If

        ' This closing message is shown on every path, including after a database error was
        ' already reported.
        MsgBox("Processameto Concluído!", MsgBoxStyle.Exclamation, "MENSAGEM")

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
