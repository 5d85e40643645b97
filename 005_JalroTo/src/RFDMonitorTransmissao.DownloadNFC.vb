' Exports NFC-e consumer receipts for each inbox a configured user may access, either as
' spreadsheet rows or as XML files in per-store, per-month folders, and can pass each XML to an
' external BuddyWin importer. The routine first checks the user through TORROREXFuncoes.Seguranca.
' It then walks the permitted inboxes, pointing one shared OleDbConnection at each store's
' database and querying RFDNFC for rows in the configured time window. Spreadsheet rows collect in
' one DataSet that SalvaExcelNFC writes either per store or once at the end, while XML mode
' fetches each document through Funcoes.ARCHIVE_XMLNFC. Progress and errors go to the log file
' passed in, and the early exits jump to the closing log line.
Imports System.Data.OleDb
Imports RalvaNia
Imports System.IO
Imports System.Xml
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports System.Net.Mail
Imports Ionic.Utils.Zip

Partial Public Class RFDMonitorTransmissao

    ''' <summary>
    ''' Runs one full extraction pass. The destination, mode and time window come from class-level
    ''' settings (DownloadPathSATNFC, TipoExtracaoSATNFC, DataHoraUltimoDownloadSATNFC and the
    ''' others), not from the parameters, which only name the log file and the execution stamp
    ''' handed on to SalvaExcelNFC.
    ''' </summary>
    Private Sub ProcessarDownloadExtracaoNFC(ByVal ArquivoLogOperacaoDownloadSATNFC As String, ByVal datahoraExecucaoSATNFC As String)
        Funcoes.GravaLogOperacao("", "", "===INICIO DE PROCESSAMENTO===(Sub -> ProcessarDownloadExtracaoNFC)======================================================================================================", ArquivoLogOperacaoDownloadSATNFC)
        Funcoes.GravaLogOperacao("", "", "Executando para o Destino: " & IIf(DownloadDestinoSATNFC = "PASTA", DownloadPathSATNFC, DownloadEmailSATNFC), ArquivoLogOperacaoDownloadSATNFC)

        ' This value is used only to build EmailTitulo, so every spreadsheet saved in this pass
        ' carries the same title.
        Dim dt As String = Format(Now, "dd/MM/yyyy HH:mm") ' Fixa a data do processamento inteiro (porque podem nao ser processadas todas as lojas no mesmo dia)
        Funcoes.GravaLogOperacao("", "", "Fixando a Data de Processamento da Extração das NFC: " & dt, ArquivoLogOperacaoDownloadSATNFC)

        Funcoes.GravaLogOperacao("", "", "Selecionando Caixas de Entrada do Usuario: " & DownloadUsuarioSATNFC, ArquivoLogOperacaoDownloadSATNFC)

        ' The same provider string serves both the user check and the inbox list below, so both
        ' read the same database.
        Dim ProviderGAS As String = Funcoes.RetornaProviderDatabaseMYGASGER(ServidorTelveza, "Robo DownloadXML", LogadoAmbienteHomologacao)
        Dim Seg As New TORROREXFuncoes.Seguranca("")
        With Seg
            ' A user that cannot be loaded, or whose Status is anything other than "A", ends the
            ' run before any inbox or connection is touched.
            If .TrazerPermissoesDefault(ProviderGAS, DownloadUsuarioSATNFC, Nothing) = False Then
                Funcoes.GravaLogOperacao("", "", "Usuario Não Mais Existente: " & DownloadUsuarioSATNFC, ArquivoLogOperacaoDownloadSATNFC)
                GoTo FimProcessamento
            Else
                If .Status <> "A" Then
                    Funcoes.GravaLogOperacao("", "", "Status do Usuario Não Está Ativo: " & DownloadUsuarioSATNFC, ArquivoLogOperacaoDownloadSATNFC)
                    GoTo FimProcessamento
                End If
            End If
        End With

        ' Only the inboxes in ListaCaixaEntradaPermitidas are processed, and the order of this
        ' list is the order in which stores are handled.
        Dim U As New TORROREXFuncoes.UniversoCaixasEntradasPermitidas(ProviderGAS, "GFE", DownloadUsuarioSATNFC, Seg.PerfilUsuario)
        Funcoes.GravaLogOperacao("", "", "Qtde de Caixas Permitias ao Usuario a serem Processadas: " & U.ListaCaixaEntradaPermitidas.Count, ArquivoLogOperacaoDownloadSATNFC)

        Dim ConDestino As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Dim strSQL As String = ""
        Dim Cmd2 As New OleDbCommand
        ' Cmd and Cmd2 share ConDestino, so both follow it when it is switched to each store's
        ' database. A CommandTimeout of 0 lets a query wait without limit.
        Cmd.Connection = ConDestino
        Cmd.CommandTimeout = 0
        Cmd2.Connection = ConDestino
        Cmd2.CommandTimeout = 0

        Dim EmailTitulo As String = "Segue Anexo referente ao Processamento Ocorrido em:  ATE " & Format(CDate(dt), "dd/MM/yyyy HH:mm")

        Dim Qtdenotas As Integer = 0
        Dim newdirectory As String = ""
        Dim newdirectory1 As String = ""
        Dim newdirectory2 As String = ""


        ' Folder setup happens only when a path is configured. Any failure here aborts the whole
        ' run, because later steps write under these folders.
        If DownloadPathSATNFC.Trim.Length <> 0 Then
            Try
                Funcoes.GravaLogOperacao("", "", "Tentando Abrir Pastas em : " & DownloadPathSATNFC & ".", ArquivoLogOperacaoDownloadSATNFC)
                If Directory.Exists(DownloadPathSATNFC) = False Then
                    Directory.CreateDirectory(DownloadPathSATNFC)
                End If
                If ExecutarBuddyWin = "S" Then
                    newdirectory = DownloadPathSATNFC & "\BuddyWinNFC"
                    newdirectory.Replace("\\", "\").Replace("\\", "\")
                    If Directory.Exists(newdirectory) = False Then
                        Directory.CreateDirectory(newdirectory)
                        Funcoes.GravaLogOperacao("", "", "Criado Diretório " & newdirectory & " .", ArquivoLogOperacaoDownloadSATNFC)
                    End If

                    ' newdirectory1 is the ERROS folder that receives a copy of each XML whose
                    ' BuddyWin launch throws. It is set only here, under the same conditions that
                    ' enable the BuddyWin block.
                    newdirectory1 = newdirectory & "\ERROS"
                    If Directory.Exists(newdirectory1) = False Then
                        Directory.CreateDirectory(newdirectory1)
                        Funcoes.GravaLogOperacao("", "", "Criado Diretório " & newdirectory1 & " .", ArquivoLogOperacaoDownloadSATNFC)
                    End If
                End If
            Catch ex As Exception
                Funcoes.GravaLogOperacao("", "", "Erro ao Criar o Diretorio: " & DownloadPathSATNFC & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadSATNFC)
                Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadSATNFC)
                GoTo FimProcessamento
            End Try
        End If

        ' The column names are only labels. Rows are added by position, so the first column
        ' receives the CaixaEntrada value from the query, not a separately looked-up CNPJ.
        Dim excelDs As New DataSet
        excelDs.Tables.Add("Tabela")
        With excelDs.Tables("Tabela")
            .Columns.Add("CNPJLoja")
            .Columns.Add("NroCupom")
            .Columns.Add("Data")
            .Columns.Add("Chave")
            .Columns.Add("Valor")
        End With

        Try
            ' Each inbox is handled in isolation. A failure while querying or exporting one store
            ' is logged by the inner Catch, and the loop moves on to the next.
            For Each CaixaEntrada In U.ListaCaixaEntradaPermitidas
                Dim DataBaseLojaOrigem As String = Funcoes.RetornaProviderDatabaseCentralizador(CaixaEntrada.Centralizador, CaixaEntrada.TipoBase, CaixaEntrada.ServidorLocalRemoto, "", DownloadUsuarioSATNFC, "", "")
                ' The list is created fresh for each store, so the BuddyWin block only scans
                ' integration folders written for the current inbox.
                Dim PastasIntegracao As New List(Of String)

                Funcoes.GravaLogOperacao("", "", "INICIO do Processamento  do Centralizador: " & CaixaEntrada.Centralizador & " - CaixaEntrada: " & CaixaEntrada.CaixaEntrada & " - " & CaixaEntrada.NomeCaixaEntrada, ArquivoLogOperacaoDownloadSATNFC)

                If DownloadPathSATNFC.Trim.Length <> 0 Then
                    Try
                        Funcoes.GravaLogOperacao("", "", "Tentando Abrir Pastas em : " & DownloadPathSATNFC & ".", ArquivoLogOperacaoDownloadSATNFC)
                        If Directory.Exists(DownloadPathSATNFC) = False Then
                            Directory.CreateDirectory(DownloadPathSATNFC)
                        End If
                    Catch ex As Exception
                        Funcoes.GravaLogOperacao("", "", "Erro ao Criar a Pasta para a Caixa de Entrada: " & DownloadPathSATNFC & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadSATNFC)
                        Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadSATNFC)
                        ' Leaving the outer Try with GoTo still runs its Finally, so the
                        ' connection is closed before the end log line.
                        GoTo FimProcessamento
                    End Try
                End If

                Try
                    Funcoes.GravaLogOperacao("", "", "Tentando Abrir Banco de Dados.", ArquivoLogOperacaoDownloadSATNFC)

                    ' The connection is reused across stores, so it must be closed before its
                    ' ConnectionString can point to the next store's database.
                    If ConDestino.State = ConnectionState.Open Then
                        ConDestino.Close()
                    End If
                    ConDestino.ConnectionString = DataBaseLojaOrigem

                    If ConDestino.State = ConnectionState.Closed Then
                        ConDestino.Open()
                    End If

                    Funcoes.GravaLogOperacao("", "", "Abertura de Banco de Dados OK.", ArquivoLogOperacaoDownloadSATNFC)

                    ' convert style 103 returns DataEmissao as day/month/year text. The XML branch
                    ' parses that text back into a date to build the month folder.
                    strSQL = "select distinct CaixaEntrada, NumeroNFE, convert(NVARCHAR, DataEmissao, 103) as DataEmissao, ChaveAcessoNFE, ValorTotal "
                    strSQL += " from RFDNFC with (NOLOCK)"
                    strSQL += " where CaixaEntrada = ?"
                    strSQL += " and Status <> 'E'" ' Apenas Excluidos logicamente estao em Status 'E' , chave primaria eh CaixaEntrada, ChaveAcessoNFE
                    ' The first placeholder always limits rows to those recorded from the
                    ' implantation date onward. When a last-download time exists, the rows must
                    ' also fall between that time and now.
                    strSQL += " and DataHoraGravacao >= ?"
                    If DataHoraUltimoDownloadSATNFC.Length <> 0 Then
                        strSQL += " and DataHoraGravacao between ?"
                        strSQL += " and ?"
                    End If
                    strSQL += " order by CaixaEntrada, ChaveAcessoNFE"

                    Cmd.CommandText = strSQL
                    ' OleDb binds "?" placeholders by position, and the parameter names are
                    ' ignored. The order of the AddWithValue calls must therefore match the SQL:
                    ' implantation date, then last download, then now. Without a last download
                    ' there is one placeholder and one parameter.
                    Cmd.Parameters.Clear()
                    Cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada.CaixaEntrada)
                    ' Dates are sent as text in year/month/day order with hours and minutes, so
                    ' seconds are not part of the comparison.
                    Cmd.Parameters.AddWithValue("@DataImplantacao", Format(CDate(DataHoraImplantacaoDownloadSATNFC), "yyyy/MM/dd HH:mm"))
                    If DataHoraUltimoDownloadSATNFC.Length <> 0 Then
                        Cmd.Parameters.AddWithValue("@DataInicio", Format(CDate(DataHoraUltimoDownloadSATNFC), "yyyy/MM/dd HH:mm"))
                        Cmd.Parameters.AddWithValue("@DataFim", Format(Now, "yyyy/MM/dd HH:mm"))
                    End If

                    Dim Ds As New DataSet
                    Dim Da As New OleDbDataAdapter
                    Da.SelectCommand = Cmd
                    Da.Fill(Ds, "Tabela")

                    ' Continue For skips the rest of this store's body, including the BuddyWin
                    ' block, so an empty store triggers no import.
                    If Ds.Tables("Tabela").Rows.Count = 0 Then
                        Funcoes.GravaLogOperacao("", "", "Não Foram Encontrado Cupons NFCe na Base : " & CaixaEntrada.CaixaEntrada, ArquivoLogOperacaoDownloadSATNFC)
                        Continue For
                    End If

                    Funcoes.GravaLogOperacao("", "", "Foram Encontrado(s)" & Ds.Tables("Tabela").Rows.Count & "Cupons NFCe na Base : " & CaixaEntrada.CaixaEntrada, ArquivoLogOperacaoDownloadSATNFC)

                    ' Any TipoExtracaoSATNFC value other than PLANILHA or XML fetches the rows but
                    ' exports nothing.
                    If TipoExtracaoSATNFC = "PLANILHA" Then
                        For Each Tabela As DataRow In Ds.Tables("Tabela").Rows
                            excelDs.Tables("Tabela").Rows.Add(Tabela("CaixaEntrada"), Tabela("NumeroNFE"), Tabela("DataEmissao"), Tabela("ChaveAcessoNFE"), Tabela("ValorTotal"))
                            ' Qtdenotas is never reset between stores, so each log of it reports
                            ' the running total for the whole pass.
                            Qtdenotas += 1
                        Next

                        ' With "S" each store gets its own spreadsheet, and the shared table is
                        ' cleared so the next store starts empty. Otherwise rows keep accumulating
                        ' for the single save after the loop.
                        If ArquivosCaixaEntrada = "S" Then
                            Funcoes.GravaLogOperacao("", "", "Salvando no Excel...", ArquivoLogOperacaoDownloadSATNFC)
                            SalvaExcelNFC(excelDs, ArquivoLogOperacaoDownloadSATNFC, EmailTitulo, datahoraExecucaoSATNFC)
                            excelDs.Tables("Tabela").Rows.Clear()
                        End If

                    ElseIf TipoExtracaoSATNFC = "XML" Then
                        Dim XML As String
                        Dim Chave As String
                        Dim DataEmissao As String
                        Dim iXML As Integer

                        For iXML = 0 To Ds.Tables("Tabela").Rows.Count - 1
                            XML = ""
                            Chave = Ds.Tables("Tabela").Rows(iXML).Item("ChaveAcessoNFE").ToString.Trim
                            ' Turns the day/month/year text into a month-year folder name
                            ' (MM-yyyy), grouping each store's XMLs by month of issue.
                            DataEmissao = Format(CDate(Ds.Tables("Tabela").Rows(iXML).Item("DataEmissao").ToString.Trim), "MM-yyyy")
                            ' The call must run while ConDestino is open on this store, since Cmd2
                            ' uses that connection. The code reads XML afterwards, and an empty
                            ' result means the key was not found.
                            Funcoes.ARCHIVE_XMLNFC(Cmd2, Chave, XML)

                            If XML.Trim.Length = 0 Then
                                Funcoes.GravaLogOperacao("", "", "Erro ao Buscar o XML no Archive da CaixaEntrada: " & CaixaEntrada.CaixaEntrada & " - Chave Acesso NFE: " & Chave & " - Erro:  XML Não Localizado", ArquivoLogOperacaoDownloadSATNFC)
                                Continue For
                            End If

                            Try
                                ' The folder tree is Lojas\<inbox>\<MM-yyyy>\NFC\INTEGRACAO. Each
                                ' level is created when missing, so a first receipt for a new
                                ' month builds the whole branch.
                                If Not Directory.Exists(DownloadPathSATNFC & "\Lojas\" & CaixaEntrada.CaixaEntrada & "\" & DataEmissao) Then
                                    Directory.CreateDirectory(DownloadPathSATNFC & "\Lojas\" & CaixaEntrada.CaixaEntrada & "\" & DataEmissao)
                                    Funcoes.GravaLogOperacao("", "", "Pasta Criada em  : " & DownloadPathSATNFC & "\Lojas\" & CaixaEntrada.CaixaEntrada, ArquivoLogOperacaoDownloadSATNFC)
                                End If

                                If Not Directory.Exists(DownloadPathSATNFC & "\Lojas\" & CaixaEntrada.CaixaEntrada & "\" & DataEmissao & "\NFC\") Then
                                    Directory.CreateDirectory(DownloadPathSATNFC & "\Lojas\" & CaixaEntrada.CaixaEntrada & "\" & DataEmissao & "\NFC\")
                                    Funcoes.GravaLogOperacao("", "", "Pasta Criada em  : " & DownloadPathSATNFC & "\Lojas\" & CaixaEntrada.CaixaEntrada, ArquivoLogOperacaoDownloadSATNFC)
                                End If

                                If Not Directory.Exists(DownloadPathSATNFC & "\Lojas\" & CaixaEntrada.CaixaEntrada & "\" & DataEmissao & "\NFC\INTEGRACAO\") Then
                                    Directory.CreateDirectory(DownloadPathSATNFC & "\Lojas\" & CaixaEntrada.CaixaEntrada & "\" & DataEmissao & "\NFC\INTEGRACAO\")
                                    Funcoes.GravaLogOperacao("", "", "Pasta Criada em  : " & DownloadPathSATNFC & "\Lojas\" & CaixaEntrada.CaixaEntrada, ArquivoLogOperacaoDownloadSATNFC)
                                End If

                                ' The file is named after the access key. A key exported again in
                                ' a later pass overwrites the earlier file rather than adding a
                                ' copy.
                                File.WriteAllText(DownloadPathSATNFC & "\Lojas\" & CaixaEntrada.CaixaEntrada & "\" & DataEmissao & "\NFC\" & Chave & "-NFCe.XML", XML)
                                Funcoes.GravaLogOperacao("", "", "Salvando o XML" & Chave & " Na Pasta " & DownloadPathSATNFC & "\Lojas\" & CaixaEntrada.CaixaEntrada & "\" & DataEmissao & "\NFC\" & ".", ArquivoLogOperacaoDownloadSATNFC)

                                Qtdenotas += 1

                                ' newdirectory is reassigned here per receipt, so from now on it
                                ' names this NFC folder rather than the BuddyWinNFC folder set
                                ' before the loop.
                                newdirectory = DownloadPathSATNFC & "\Lojas\" & CaixaEntrada.CaixaEntrada & "\" & DataEmissao & "\NFC\"
                                newdirectory.Replace("\\", "\").Replace("\\", "\")

                                ' newdirectory2 is added to the folders the BuddyWin block scans after
                                ' this store.
                                newdirectory2 = DownloadPathSATNFC & "\Lojas\" & CaixaEntrada.CaixaEntrada & "\" & DataEmissao & "\NFC\INTEGRACAO\"
                                newdirectory2.Replace("\\", "\").Replace("\\", "\")

                                Funcoes.GravaLogOperacao("", "", "XML Salvo " & Chave & " Na Pasta " & DownloadPathSATNFC & "\Lojas\" & CaixaEntrada.CaixaEntrada & "\" & DataEmissao & "\NFC\" & ".", ArquivoLogOperacaoDownloadSATNFC)

                                If ExecutarBuddyWin = "S" Then
                                    ' newdirectory is the same NFC folder written above, so this
                                    ' rewrites that file. The copy in INTEGRACAO is the one the
                                    ' BuddyWin block picks up.
                                    File.WriteAllText(newdirectory & "\" & Chave & "-NFCe.XML", XML)
                                    File.WriteAllText(newdirectory2 & "\" & Chave & "-NFCe.XML", XML)
                                    If Not PastasIntegracao.Contains(newdirectory2) Then PastasIntegracao.Add(newdirectory2)
                                End If

                            Catch ex As Exception
                                Funcoes.GravaLogOperacao("", "", "Erro ao Salvar o XML da Chave" & Chave & " da CaixaEntrada: " & CaixaEntrada.CaixaEntrada & " - Erro: " & ex.Message, ArquivoLogOperacaoDownloadSATNFC)
                                ' A write failure skips only this access key. The loop continues
                                ' with the next row of the same store.
                                Continue For
                            End Try
                        Next
                        Funcoes.GravaLogOperacao("", "", "Foram Extraidos " & Qtdenotas & " XMLs Na Pasta.", ArquivoLogOperacaoDownloadSATNFC)
                    End If

                Catch ex As Exception
                    Funcoes.GravaLogOperacao("", "", "Erro ao buscar os dados da CaixaEntrada: " & CaixaEntrada.CaixaEntrada & " - Erro: " & ex.Message, ArquivoLogOperacaoDownloadSATNFC)
                End Try

                'inicio do bloco de buddywin
                If (Not DownloadPathSATNFC.Trim.Length = 0) And (ExecutarBuddyWin = "S") Then
                    Dim ListaBuddyFiles As New List(Of String)
                    For Each PastaIntegracao As String In PastasIntegracao
                        ' The scan takes every XML already in each folder, not just those written
                        ' in this pass, so files left from an earlier interrupted run are imported
                        ' too.
                        ListaBuddyFiles.AddRange(Directory.GetFiles(PastaIntegracao.Trim(), "*.XML", SearchOption.TopDirectoryOnly))
                    Next
                    Dim BuddyFiles() As String = ListaBuddyFiles.ToArray()
                    Funcoes.GravaLogOperacao("", "", "Iniciando BuddyWin.", ArquivoLogOperacaoDownloadSATNFC)

                    ' Each setting is read from the BUDDYWIN section of IniFile, and the literal
                    ' is the fallback when the key is absent.
                    Dim arBuddywinCaminho As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Caminho", "Z:\Buddywin\Aplicativos\Importacao.UI.Windows.exe"))
                    Dim arBuddywinServer As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Server", "192.168.16.3"))
                    Dim arBuddywinPorta As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Porta", "5432"))
                    Dim arBuddywinUsuario As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Usuario", "postgres"))
                    Dim arBuddywinSenha As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Senha", ""))
                    Dim arBuddywinBancoDados As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "BancoDados", "bancoloja"))
                    Dim arBuddywinAutomatica As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Automatica", "true"))

                    ' Each file is imported by its own process run. With Wait set to True, Shell
                    ' blocks until that process exits, so files are imported one at a time, in
                    ' folder-listing order.
                    For ArquivoNFCe = 0 To BuddyFiles.Length - 1
                        Funcoes.GravaLogOperacao("", "", "BuddyWin Producessando o Documento " & BuddyFiles(ArquivoNFCe), ArquivoLogOperacaoDownloadSATNFC)
                        Dim cmd1 As String = ""
                        cmd1 += arBuddywinCaminho & " "
                        ' The command line carries three quoted arguments, each a pipe-separated
                        ' list of key=value pairs: the import type, the database connection
                        ' pieces, and the automatic flag plus the file path.
                        cmd1 += """|tipoimportacao=1"" "
                        cmd1 += """|server=" & arBuddywinServer
                        cmd1 += "|porta=" & arBuddywinPorta
                        cmd1 += "|usuario=" & arBuddywinUsuario
                        cmd1 += "|senha=" & arBuddywinSenha
                        cmd1 += "|bancodados=" & arBuddywinBancoDados & """ "
                        cmd1 += """|automatica=" & arBuddywinAutomatica
                        cmd1 += "|arquivo=" & BuddyFiles(ArquivoNFCe) & """"
                        Try
                            Shell(cmd1, AppWinStyle.NormalFocus, True)
                        Catch ex As Exception
                            ' Takes the text after the last backslash, which is the bare file
                            ' name, so the error copy keeps the same name inside ERROS.
                            Dim novo As String = BuddyFiles(ArquivoNFCe).Split("\")(BuddyFiles(ArquivoNFCe).Split("\").Length - 1)
                            ' Only an exception from Shell, such as the program failing to start,
                            ' sends the file to ERROS. The copy overwrites an earlier error copy
                            ' of the same name.
                            File.Copy(BuddyFiles(ArquivoNFCe), newdirectory1 & "\" & novo, True)
                            Funcoes.GravaLogOperacao("", "", "BuddyWin ERRO no Documento " & BuddyFiles(ArquivoNFCe), ArquivoLogOperacaoDownloadSATNFC)
                            ' Finally still runs before control reaches proximo, so the original
                            ' is deleted whether the launch succeeded or failed, and the ERROS
                            ' copy is the only one left after a failure.
                            GoTo proximo
                        Finally
                            File.Delete(BuddyFiles(ArquivoNFCe))
                            Funcoes.GravaLogOperacao("", "", "BuddyWin Finalizou o Documento " & BuddyFiles(ArquivoNFCe), ArquivoLogOperacaoDownloadSATNFC)
                        End Try
proximo:
                    Next
                    Funcoes.GravaLogOperacao("", "", "BuddyWin Finalizado.", ArquivoLogOperacaoDownloadSATNFC)
                End If
                'Fim do bloco buddywin
            Next

            ' With "N", the rows gathered from all stores go into one spreadsheet. Every other
            ' case, including "S" where each store was already saved and cleared, takes the Else
            ' branch.
            If TipoExtracaoSATNFC = "PLANILHA" Then
                If ArquivosCaixaEntrada = "N" And excelDs.Tables("Tabela").Rows.Count > 0 Then
                    Funcoes.GravaLogOperacao("", "", "Salvando no Excel...", ArquivoLogOperacaoDownloadSATNFC)
                    SalvaExcelNFC(excelDs, ArquivoLogOperacaoDownloadSATNFC, EmailTitulo, datahoraExecucaoSATNFC)
                Else
                    Funcoes.GravaLogOperacao("", "", "Não há registros para criação do arquivo.", ArquivoLogOperacaoDownloadSATNFC)
                End If
            End If

            Funcoes.GravaLogOperacao("", "", "FIM do Processamento - Qtde de notas Extraidas: " & Qtdenotas.ToString.Trim, ArquivoLogOperacaoDownloadSATNFC)

        Catch ex As Exception
            ' This catch sees errors outside the per-store handlers, such as a failed final
            ' spreadsheet save, and the loop does not resume after it.
            Funcoes.GravaLogOperacao("", "", "Erro ao Processar Centralizador:  - CaixaEntrada:  - Erro: " & ex.Message.Trim, ArquivoLogOperacaoDownloadSATNFC)
        Finally
            ' The connection may be closed already, or never opened if no inbox was processed, so
            ' it is closed only when open.
            If ConDestino.State = ConnectionState.Open Then
                ConDestino.Close()
            End If
        End Try

' The early exits for an invalid user or a folder failure jump here, so the run log always gets
' its closing marker on those paths.
FimProcessamento:
        Funcoes.GravaLogOperacao("", "", "===FIM DE PROCESSAMENTO===(Sub -> ProcessarDownloadExtracaoNFC)======================================================================================================", ArquivoLogOperacaoDownloadSATNFC)


    End Sub

End Class
