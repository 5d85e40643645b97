' Exports stored NFCom and CT-e XML documents to files, one per access key listed in the form's
' grid, and records each file written as a row in the report DataTable passed by the caller. Both
' routines walk DataGridView1 in order, skip rows of the other document type, read ConteudoXML
' from the shared DB connection through the shared cmd/RS objects, and write the text to
' txtDiretorio. The CT-e routine also writes that document's events. Each routine ends by
' inserting one summary row into TbDBAExpurgoGDFELOG through a separate connection, and it closes
' DB in every case. The caller must therefore reopen DB before using it again.
Imports System.Data.OleDb
Imports System.IO
Partial Public Class frmExpurgoXML
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes each NFCom row's XML to "&lt;key&gt;-NFCom.XML" and appends one report row per file.
    ''' msgErro comes back True if any key, file or the final log insert failed. Processing
    ''' continues past individual failures.
    ''' </summary>
    Private Sub ExportaNFCom(ByRef Tabela As ZALSALIX_Relatorios.ZALSALIX_RelExpurgoXMLECFDataTable, ByRef msgErro As Boolean)
        Dim insert As OleDbCommand
        Dim conecta As OleDbConnection
        Dim TabelaRow As ZALSALIX_Relatorios.ZALSALIX_RelExpurgoXMLECFRow
        Dim Arquivo As String
        Dim i As Integer
        ' Reset first, so the flag reflects only this run. Every failure path below only ever sets
        ' it to True.
        msgErro = False
        Dim Conteudo As String
        Dim msgDeErro As String

        ' cmd runs on DB and needs it open. It is closed again in the Finally block at the end
        ' whether or not it was open here.
        If DB.State = ConnectionState.Closed Then
            DB.Open()
        End If

        ' Both counts come from the grid's total row count, not from the NFCom rows alone.
        GravaLOG("Iniciando Extração NFCom de " + CType(DataGridView1.Rows.Count, String) + " Chaves Selecionadas de " + CType(DataGridView1.Rows.Count, String) + " presentes na Grid", ArquivoLOG)

        Arquivo = ""
        For i = 0 To DataGridView1.Rows.Count - 1
            ' The pause prompt is shown only when SemaforProcesso is "R" and Semaforo is "E".
            ' Answering No stops the loop but still falls through to the summary insert. Answering
            ' Yes clears Semaforo so the prompt does not repeat on the next row.
            If SemaforProcesso = "R" Then
                If Semaforo = "E" Then
                    If MsgBox("Processamento PAUSADO! Deseja Prosseguir ?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then
                        Exit For
                    Else
                        Semaforo = ""
                    End If
                End If
            End If

            ' The grid can mix document types. Rows whose trimmed TipoDocumento is not exactly
            ' "NFCom" are passed over without a log line.
            If DataGridView1.Rows(i).Cells("TipoDocumento").Value.ToString().Trim() = "NFCom" Then
                GravaLOG("Chave de Acesso: " + DataGridView1.Rows(i).Cells("ChaveAcessoNFE").Value.ToString() + "  - Dia: " + Format(CDate(DataGridView1.Rows(i).Cells("DataEmissao").Value.ToString().Trim()), "dd/MM/yyyy") + " ...", ArquivoLOG)
                Try
                    'XML Original
                    ProgressBar1.Value = i + 1
                    ' Lets the form repaint the progress bar and handle pending UI events, such as
                    ' a change to Semaforo, during the long loop. The progress value is the grid
                    ' index, so it also jumps over skipped rows.
                    Application.DoEvents()

                    ' The key is quoted through Funcoes.aspas and concatenated into the SQL.
                    ' NOLOCK reads without waiting on locks held by other sessions.
                    SQL = "select ConteudoXML "
                    SQL = SQL + " from NFCom with (nolock)"
                    SQL = SQL + " where ChaveAcessoNFE = " & Funcoes.aspas(DataGridView1.Rows(i).Cells("ChaveAcessoNFE").Value.ToString().Trim)
                    cmd.CommandText = SQL
                    RS = cmd.ExecuteReader

                    Do While (RS.Read())
                        ' CR and LF are removed, so each file is written as a single line of XML.
                        Conteudo = RS("ConteudoXML").ToString.Replace(vbCr, "").Replace(vbLf, "")
                        ' Rows whose content is empty or only whitespace produce neither a file
                        ' nor a report row.
                        If Conteudo.Trim.Length <> 0 Then
                            'Gerando o seu arquivo
                            Arquivo = DataGridView1.Rows(i).Cells("ChaveAcessoNFE").Value.ToString().Trim + "-NFCom.XML"
                            ' If the key returns more than one XML row, each one overwrites the
                            ' same file and adds another report row. The file is written before
                            ' the row is added, so a failed write leaves no report row behind.
                            Try
                                System.IO.File.WriteAllText(txtDiretorio.Text + "\" + Arquivo, Conteudo)

                                ' NroFabricacao holds the access key and DataMovimento holds the
                                ' emission date as dd/MM/yyyy text.
                                TabelaRow = DirectCast(Tabela.NewRow, ZALSALIX_Relatorios.ZALSALIX_RelExpurgoXMLECFRow)
                                TabelaRow.DataMovimento = Format(CDate(DataGridView1.Rows(i).Cells("DataEmissao").Value.ToString().Trim()), "dd/MM/yyyy")
                                TabelaRow.NroFabricacao = DataGridView1.Rows(i).Cells("ChaveAcessoNFE").Value.ToString.Trim()
                                TabelaRow.NomeArquivoPasta = Arquivo
                                TabelaRow.TipoArquivo = "NFCom"
                                Tabela.Rows.Add(TabelaRow)
                            Catch ex As Exception
                                ' A failed write or row add is logged and flagged here, and the
                                ' reader loop moves on to the next XML row.
                                GravaLOG("Erro no ConteudoXML: " + DataGridView1.Rows(i).Cells("ChaveAcessoNFE").Value.ToString().Trim + "  - Dia: " + Format(CDate(DataGridView1.Rows(i).Cells("DataEmissao").Value.ToString().Trim()), "dd/MM/yyyy") + " -> " + ex.Message.Trim, ArquivoLOG)
                                msgErro = True
                            End Try
                        End If
                    Loop
                    ' RS must be closed before the next key runs, because cmd and RS are reused
                    ' for every key.
                    RS.Close()
                Catch ex As Exception
                    ' Query or reader failures for one key are logged here. The reader is closed
                    ' if it is still open, so the next key can reuse cmd on DB.
                    GravaLOG("Erro no XML: " + DataGridView1.Rows(i).Cells("ChaveAcessoNFE").Value.ToString().Trim + "  - Dia: " + Format(CDate(DataGridView1.Rows(i).Cells("DataEmissao").Value.ToString().Trim()), "dd/MM/yyyy") + " -> " + ex.Message.Trim, ArquivoLOG)
                    msgErro = True
                    If RS IsNot Nothing AndAlso Not RS.IsClosed Then RS.Close()
                End Try
            End If
        Next i
        ' Clears any pending pause request so it does not carry over into the next run.
        Semaforo = ""

        GravaLOG("Registrando o Processamento de Extração no Contrato...", ArquivoLOG)
        '-------------------------------------------------------------------------------
        'Grava o Log da extração na Base TaldaToGER
        conecta = New OleDbConnection
        ' The summary row goes to the database named by ConnectionStringDB2 over its own
        ' connection, separate from DB.
        insert = New OleDbCommand
        conecta.ConnectionString = My.Settings.ConnectionStringDB2
        insert.Connection = conecta
        Try
            If conecta.State = ConnectionState.Closed Then
                conecta.Open()
            End If
            ' Builds a single INSERT from quoted literals. Tipo marks which exporter ran.
            SQL = "insert TbDBAExpurgoGDFELOG ("
            SQL = SQL + "Centralizador,"
            SQL = SQL + "CaixaEntrada,"
            SQL = SQL + "DataHoraProcessamento,"
            SQL = SQL + "Tipo,"
            SQL = SQL + "DataInicioUtilizada,"
            SQL = SQL + "DataFinalUtilizada,"
            SQL = SQL + "Usuario,"
            SQL = SQL + "Msg"
            SQL = SQL + ") values ("
            SQL = SQL & Funcoes.aspas(My.Settings.IDCentralizador) & ","
            SQL = SQL & Funcoes.aspas(CaixaEntrada) & ","
            ' DataHoraInicioExtracao must be convertible by CDate. In this format the / is the
            ' current culture's date separator.
            SQL = SQL & Funcoes.aspas(Format(CDate(DataHoraInicioExtracao), "yyyy/MM/dd HH:mm:ss")) & ","
            ' "NCO" marks NFCom runs. ExportaCTE writes "CTE" in the same column.
            SQL = SQL & Funcoes.aspas("NCO") & ","
            SQL = SQL & Funcoes.aspas(Format(txtDe.Value, "yyyy/MM/dd")) & ","
            SQL = SQL & Funcoes.aspas(Format(txtAte.Value, "yyyy/MM/dd")) & ","
            SQL = SQL & Funcoes.aspas(My.Settings.UsuarioLogin) & ","
            ' Tabela.Rows.Count counts every row in the table, including any rows the caller added
            ' before this call, so it is not limited to this run's files.
            msgDeErro = "Qtde de Registros Extraidos:  " + CType(Tabela.Rows.Count, String)
            msgDeErro = msgDeErro + " - Selecionados: " + CType(DataGridView1.Rows.Count, String)
            msgDeErro = msgDeErro + " - Existente na Grid: " + CType(DataGridView1.Rows.Count, String)
            msgDeErro = msgDeErro + " - Lidos p/ Grid em: " + Format(CDate(DataHoraChavesLidaParaProcessamentoDBAExpurgo), "dd/MM/yyyy HH:mm:ss")
            SQL = SQL & Funcoes.aspas(msgDeErro) & ")"
            insert.CommandText = SQL
            insert.ExecuteNonQuery()
        Catch ex As Exception
            GravaLOG("Erro na Inclusão da Tabela de Log TaldaToGER..TbDBAExpurgoGDFELOG:  -> " + ex.Message.Trim, ArquivoLOG)
            msgErro = True
        Finally
            ' Both connections are closed even after a failed insert.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            If conecta.State = ConnectionState.Open Then
                conecta.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Works like ExportaNFCom for rows typed "CTE", writing "&lt;key&gt;-CTE.XML". For each XML
    ''' row read, it also exports that key's events from RFDCTEEVE as separate files. Each event
    ''' file gets its own report row, typed "CTE".
    ''' </summary>
    Private Sub ExportaCTE(ByRef Tabela As ZALSALIX_Relatorios.ZALSALIX_RelExpurgoXMLECFDataTable, ByRef msgErro As Boolean)
        Dim insert As OleDbCommand
        Dim conecta As OleDbConnection
        Dim cmdRelItens As New OleDbCommand
        Dim TabelaRow As ZALSALIX_Relatorios.ZALSALIX_RelExpurgoXMLECFRow
        Dim Arquivo, tpEvento, nSeqEvento As String
        Dim i As Integer
        msgErro = False
        Dim Conteudo As String
        Dim msgDeErro As String
        Dim RSItens As OleDbDataReader

        ' A second command on the same DB connection reads the events while RS is still open on
        ' the outer query. A CommandTimeout of 0 removes the time limit for those event reads.
        cmdRelItens.Connection = DB
        cmdRelItens.CommandTimeout = 0

        If DB.State = ConnectionState.Closed Then
            DB.Open()
        End If

        GravaLOG("Iniciando Extração CTE de " + CType(DataGridView1.Rows.Count, String) + " Chaves Selecionadas de " + CType(DataGridView1.Rows.Count, String) + " presentes na Grid", ArquivoLOG)

        Arquivo = ""
        For i = 0 To DataGridView1.Rows.Count - 1
            If SemaforProcesso = "R" Then
                If Semaforo = "E" Then
                    If MsgBox("Processamento PAUSADO! Deseja Prosseguir ?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then
                        Exit For
                    Else
                        Semaforo = ""
                    End If
                End If
            End If
            ' Only rows whose trimmed TipoDocumento equals "CTE" are processed.
            If DataGridView1.Rows(i).Cells("TipoDocumento").Value.ToString().Trim() = "CTE" Then
                GravaLOG("Chave de Acesso: " + DataGridView1.Rows(i).Cells("ChaveAcessoNFE").Value.ToString() + "  - Dia: " + Format(CDate(DataGridView1.Rows(i).Cells("DataEmissao").Value.ToString().Trim()), "dd/MM/yyyy") + " ...", ArquivoLOG)
                Try
                    'XML Original
                    SQL = "select ConteudoXML"
                    SQL = SQL + " from CTE with (nolock)"
                    ' The grid column ChaveAcessoNFE supplies the key that is matched against
                    ' ChaveAcessoCTE.
                    SQL = SQL + " where ChaveAcessoCTE = " & Funcoes.aspas(DataGridView1.Rows(i).Cells("ChaveAcessoNFE").Value.ToString().Trim)
                    cmd.CommandText = SQL
                    RS = cmd.ExecuteReader
                    ' Unlike the NFCom loop, the progress bar and DoEvents are not updated here.
                    Do While (RS.Read())
                        Conteudo = RS("ConteudoXML").ToString.Replace(vbCr, "").Replace(vbLf, "")
                        If Conteudo.Trim.Length <> 0 Then
                            'Gerando o seu arquivo
                            Arquivo = DataGridView1.Rows(i).Cells("ChaveAcessoNFE").Value.ToString().Trim + "-CTE.XML"
                            Try
                                System.IO.File.WriteAllText(txtDiretorio.Text + "\" + Arquivo, Conteudo)

                                TabelaRow = DirectCast(Tabela.NewRow, ZALSALIX_Relatorios.ZALSALIX_RelExpurgoXMLECFRow)
                                TabelaRow.DataMovimento = Format(CDate(DataGridView1.Rows(i).Cells("DataEmissao").Value.ToString().Trim()), "dd/MM/yyyy")
                                TabelaRow.NroFabricacao = DataGridView1.Rows(i).Cells("ChaveAcessoNFE").Value.ToString.Trim()
                                TabelaRow.NomeArquivoPasta = Arquivo
                                TabelaRow.TipoArquivo = "CTE"
                                Tabela.Rows.Add(TabelaRow)
                            Catch ex As Exception
                                GravaLOG("Erro no ConteudoXML: " + DataGridView1.Rows(i).Cells("ChaveAcessoNFE").Value.ToString().Trim + "  - Dia: " + Format(CDate(DataGridView1.Rows(i).Cells("DataEmissao").Value.ToString().Trim()), "dd/MM/yyyy") + " -> " + ex.Message.Trim, ArquivoLOG)
                                msgErro = True
                            End Try
                        End If

                        '----------------------------------------------------------------------------------------------
                        'Eventos do CTE
                        '----------------------------------------------------------------------------------------------
                        If Val(DataGridView1.Rows(i).Cells("QtdeEventos").Value.ToString().Trim) > 0 Then
                            ' The event query runs only when the grid's QtdeEventos parses through
                            ' Val to a value above 0. It runs once for each XML row returned by
                            ' the outer query. It filters on the form's CaixaEntrada as well as on
                            ' the key.
                            SQL = "select tpEvento, nSeqEvento, EventoXML from RFDCTEEVE (nolock)"
                            SQL = SQL + " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                            SQL = SQL + " AND ChaveAcessoCTE = " & Funcoes.aspas(DataGridView1.Rows(i).Cells("ChaveAcessoNFE").Value.ToString().Trim())
                            cmdRelItens.CommandText = SQL
                            RSItens = cmdRelItens.ExecuteReader
                            Do While (RSItens.Read())
                                Conteudo = RSItens("EventoXML").ToString.Replace(vbCr, "").Replace(vbLf, "")
                                tpEvento = RSItens("tpEvento").ToString.Trim
                                nSeqEvento = RSItens("nSeqEvento").ToString.Trim
                                ' The name combines key, event type and sequence. For example, key
                                ' K with tpEvento 110110 and nSeqEvento 1 gives
                                ' "K-CTE-Eve-110110_1.XML". Two events with the same type and
                                ' sequence overwrite the same file.
                                Arquivo = DataGridView1.Rows(i).Cells("ChaveAcessoNFE").Value.ToString().Trim + "-CTE-Eve-" + tpEvento.Trim + "_" + nSeqEvento.Trim + ".XML"
                                Try
                                    System.IO.File.WriteAllText(txtDiretorio.Text + "\" + Arquivo, Conteudo)

                                    TabelaRow = DirectCast(Tabela.NewRow, ZALSALIX_Relatorios.ZALSALIX_RelExpurgoXMLECFRow)
                                    TabelaRow.DataMovimento = Format(CDate(DataGridView1.Rows(i).Cells("DataEmissao").Value.ToString().Trim()), "dd/MM/yyyy")
                                    TabelaRow.NroFabricacao = DataGridView1.Rows(i).Cells("ChaveAcessoNFE").Value.ToString.Trim()
                                    TabelaRow.NomeArquivoPasta = Arquivo
                                    TabelaRow.TipoArquivo = "CTE"
                                    Tabela.Rows.Add(TabelaRow)
                                Catch ex As Exception
                                    GravaLOG("Erro no EventoXML: " + DataGridView1.Rows(i).Cells("ChaveAcessoNFE").Value.ToString().Trim + "  - Dia: " + Format(CDate(DataGridView1.Rows(i).Cells("DataEmissao").Value.ToString().Trim()), "dd/MM/yyyy") + " -> " + ex.Message.Trim, ArquivoLOG)
                                    msgErro = True
                                End Try
                            Loop
                            ' Closed after each key's events, so cmdRelItens can open a new reader
                            ' for the next key.
                            RSItens.Close()
                        End If
                        '----------------------------------------------------------------------------------------------
                        'Eventos do CTE - Fim
                        '----------------------------------------------------------------------------------------------
                    Loop
                    RS.Close()
                Catch ex As Exception
                    GravaLOG("Erro no XML: " + DataGridView1.Rows(i).Cells("ChaveAcessoNFE").Value.ToString().Trim + "  - Dia: " + Format(CDate(DataGridView1.Rows(i).Cells("DataEmissao").Value.ToString().Trim()), "dd/MM/yyyy") + " -> " + ex.Message.Trim, ArquivoLOG)
                    msgErro = True
                    ' Both readers are closed here when a failure leaves them open. This frees DB
                    ' for the next key.
                    If RSItens IsNot Nothing AndAlso Not RSItens.IsClosed Then RSItens.Close()
                    If RS IsNot Nothing AndAlso Not RS.IsClosed Then RS.Close()
                End Try
            End If
        Next i
        ' Clears any pending pause request once the loop ends or is stopped.
        Semaforo = ""

        GravaLOG("Registrando o Processamento de Extração no Contrato...", ArquivoLOG)
        '-------------------------------------------------------------------------------
        'Grava o Log da extração na Base TaldaToGER
        conecta = New OleDbConnection
        insert = New OleDbCommand
        conecta.ConnectionString = My.Settings.ConnectionStringDB2
        insert.Connection = conecta
        Try
            If conecta.State = ConnectionState.Closed Then
                conecta.Open()
            End If
            SQL = "insert TbDBAExpurgoGDFELOG ("
            SQL = SQL + "Centralizador,"
            SQL = SQL + "CaixaEntrada,"
            SQL = SQL + "DataHoraProcessamento,"
            SQL = SQL + "Tipo,"
            SQL = SQL + "DataInicioUtilizada,"
            SQL = SQL + "DataFinalUtilizada,"
            SQL = SQL + "Usuario,"
            SQL = SQL + "Msg"
            SQL = SQL + ") values ("
            SQL = SQL & Funcoes.aspas(My.Settings.IDCentralizador) & ","
            SQL = SQL & Funcoes.aspas(CaixaEntrada) & ","
            SQL = SQL & Funcoes.aspas(Format(CDate(DataHoraInicioExtracao), "yyyy/MM/dd HH:mm:ss")) & ","
            ' "CTE" identifies this exporter in the log table's Tipo column.
            SQL = SQL & Funcoes.aspas("CTE") & ","
            SQL = SQL & Funcoes.aspas(Format(txtDe.Value, "yyyy/MM/dd")) & ","
            SQL = SQL & Funcoes.aspas(Format(txtAte.Value, "yyyy/MM/dd")) & ","
            SQL = SQL & Funcoes.aspas(My.Settings.UsuarioLogin) & ","
            ' As in the NFCom summary, the extracted count includes event files and any rows
            ' Tabela held before this call.
            msgDeErro = "Qtde de Registros Extraidos:  " + CType(Tabela.Rows.Count, String)
            msgDeErro = msgDeErro + " - Selecionados: " + CType(DataGridView1.Rows.Count, String)
            msgDeErro = msgDeErro + " - Existente na Grid: " + CType(DataGridView1.Rows.Count, String)
            msgDeErro = msgDeErro + " - Lidos p/ Grid em: " + Format(CDate(DataHoraChavesLidaParaProcessamentoDBAExpurgo), "dd/MM/yyyy HH:mm:ss")
            SQL = SQL & Funcoes.aspas(msgDeErro) & ")"
            insert.CommandText = SQL
            insert.ExecuteNonQuery()
        Catch ex As Exception
            GravaLOG("Erro na Inclusão da Tabela de Log TaldaToGER..TbDBAExpurgoGDFELOG:  -> " + ex.Message.Trim, ArquivoLOG)
            msgErro = True
        Finally
            ' DB is closed here no matter how it was found on entry.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            If conecta.State = ConnectionState.Open Then
                conecta.Close()
            End If
        End Try
    End Sub
End Class
