' Partial form frm08 turns the rows selected in DataGridView1 into XML files in an output folder,
' one routine per document kind. Each routine works out the folder, may first delete earlier
' tmp*.xml files, opens one OleDb connection from My.Settings.ConnectionStringDB and reuses a
' single command for every query in the run. It then walks the selected rows, collects per-row
' failures in MsgErros and reports them only after the connection is closed. The form's
' NomeSimplificadoXML, GerarXMLEventos, GerarXMLConsultaEmit, Identificacao and cmbSistema values
' steer naming and which extra files are made. Every written name starts with "tmp", so the
' cleanup pattern catches exactly these files on a later run.
Partial Public Class frm08
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one archived NFCom XML per selected row and counts how many files were produced. The
    ''' count is shown only when no row failed.
    ''' </summary>
    Private Sub NFCom_ProcessaArquivos(ByVal ArquivoSaida As String, ByVal ExcluiArquivosAnteriores As Boolean)
        Dim tmpArquivos = ArquivoSaida.Split("\")
        Dim tmpDirSaida As String = ""
        ' The loop stops before the last path part, so ArquivoSaida is read as a file path. For
        ' example, "C:\Saida\x.xml" splits into three parts, only "C:" and "Saida" are joined to
        ' give "C:\Saida\", and the trim below leaves "C:\Saida".
        For i = 0 To tmpArquivos.Length - 1 - 1
            tmpDirSaida = tmpDirSaida & tmpArquivos(i) & "\"
        Next
        ' ArquivoSaida needs at least one backslash, so that tmpDirSaida has a character for
        ' Substring to remove.
        tmpDirSaida = tmpDirSaida.Substring(0, tmpDirSaida.Length - 1)

        ' limpar arquivos anteriores
        If ExcluiArquivosAnteriores = True Then
            Dim DirFiles As String() = IO.Directory.GetFiles(tmpDirSaida, "tmp*.xml")
            For i = 0 To UBound(DirFiles)
                IO.File.Delete(DirFiles(i))
            Next
        End If

        ' The connection and command are shared by every row and are closed only in the Finally
        ' block.
        Dim objFuncoesDB As New OleDb.OleDbConnection
        Dim objComandoDB As New OleDb.OleDbCommand
        ' preparar conexao com banco
        Dim MsgErros As String = ""

        Me.Cursor = Cursors.WaitCursor

        ' Cont rises only when a non-empty XML was actually written, so rows with no archived XML
        ' do not count.
        Dim Cont As Integer = 0

        Try
            ' Conectar DB
            objFuncoesDB.ConnectionString = My.Settings.ConnectionStringDB
            objComandoDB.Connection = objFuncoesDB
            If objFuncoesDB.State = ConnectionState.Closed Then
                objFuncoesDB.Open()
            End If

            lblStatusProgressBar.Minimum = 0
            lblStatusProgressBar.Maximum = DataGridView1.SelectedRows.Count
            lblStatusProgressBar.Visible = True

            objComandoDB.CommandTimeout = 90

            For Indice = 0 To DataGridView1.SelectedRows.Count - 1
                ' Str puts a leading space before non-negative numbers, and the subtraction binds
                ' tighter than &. With five selected rows, the first pass shows "Registro:  0/4".
                lblStatus.Text = "Registro: " & Str(Indice) & "/" & DataGridView1.SelectedRows.Count - 1
                lblStatusProgressBar.Value = Indice
                ' DoEvents lets the label and bar repaint inside this synchronous loop, and also
                ' lets other queued UI events run between rows.
                Application.DoEvents()

                Dim xmlDocCTE As New Xml.XmlDocument
                Dim xmlDocCTECons As New Xml.XmlDocument
                Dim varArquivoXML As String = ""
                Dim varConsultaCadEmitenteXML As String = ""

                ' These cell reads sit outside the per-row Try, so an exception here goes to the
                ' outer handlers and ends the loop for all remaining rows.
                Dim strChaveAcessoNFCom As String = DataGridView1.SelectedRows(Indice).Cells("ChaveAcessoNFCom").Value.ToString.Trim
                Dim strNumeroNFCom As String = DataGridView1.SelectedRows(Indice).Cells("NumeroNFCom").Value.ToString.Trim

                Try

                    ' The archived text is read back from varArquivoXML after this call. If it
                    ' stays empty, nothing is written for the row.
                    Dim NFComLida As New TORROREXFuncoes.NFComLida
                    ' buscar XML Arquivado
                    NFComLida.ARCHIVE_XMLNFCom(objComandoDB, strChaveAcessoNFCom, varArquivoXML)
                    ' gerar arquivo XML
                    If varArquivoXML.Trim.Length <> 0 Then
                        Dim arquivoXML As String = ""
                        ' With simplified names the file uses the NFCom number, e.g.
                        ' "tmp1234.xml"; otherwise it uses the access key.
                        If NomeSimplificadoXML = True Then
                            arquivoXML = tmpDirSaida & "\tmp" & strNumeroNFCom.Trim & ".xml"
                        Else
                            arquivoXML = tmpDirSaida & "\tmp" & strChaveAcessoNFCom & ".xml"
                        End If

                        ' WriteAllText replaces any existing file. With simplified names, two rows
                        ' sharing a number end with the last row's XML.
                        IO.File.WriteAllText(arquivoXML, varArquivoXML)

                        Cont += 1

                    End If


                Catch ex As Exception
                    ' The row's failure is recorded and the loop moves on to the next selected
                    ' row.
                    MsgErros &= vbCrLf & " -> Numero NFCom: " & strNumeroNFCom & " - Mensagem: " & ex.Message
                End Try
            Next
        Catch Excecao As OleDb.OleDbException
            ' These handlers stop the whole run; rows not yet reached get no file and no MsgErros
            ' entry.
            MsgBox("Aviso do Banco de Dados: " & Excecao.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox("Mensagem do Processamento: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' desconectar DB
            If objFuncoesDB.State = ConnectionState.Open Then
                objFuncoesDB.Close()
            End If
            Me.Cursor = Cursors.Default
            lblStatus.Text = ""
            lblStatusProgressBar.Visible = False
        End Try

        ' On any recorded failure the error list replaces the file-count message.
        If MsgErros.Trim.Length <> 0 Then
            Dim strErro As String = "As NFCom Abaixo tiveram Problemas na Geração no XML: " & vbCrLf & vbCrLf & MsgErros
            strErro &= vbCrLf & vbCrLf & "Verifique se Outros XMLs foram Gerados"
            MsgBox(strErro, MsgBoxStyle.Critical, "MENSAGEM")
        Else
            MsgBox("Gerado(s) " & Cont.ToString & " arquivo(s).", MsgBoxStyle.Information, "MENSAGEM")
        End If

        ' This is shown after every run, even one cut short by the outer handlers.
        MsgBox("Processameto Concluído!", MsgBoxStyle.Exclamation, "MENSAGEM")
    End Sub

    ''' <summary>
    ''' Exports each selected NF-e (Modelo 55) and CT-e (57 or 67) row, plus event and
    ''' emitter-consultation files when the form flags ask for them. Rows of any other Modelo are
    ''' skipped without a message. PreservaCFOPItemOriginal is not read here.
    ''' </summary>
    Private Sub NFouCTE_MontaArquivoXML(ByVal ArquivoSaida As String, ByVal PreservaCFOPItemOriginal As Boolean, ByVal ExcluiArquivosAnteriores As Boolean)
        Dim tmpArquivos = ArquivoSaida.Split("\")
        Dim tmpDirSaida As String = ""
        For i = 0 To tmpArquivos.Length - 1 - 1
            tmpDirSaida = tmpDirSaida & tmpArquivos(i) & "\"
        Next
        tmpDirSaida = tmpDirSaida.Substring(0, tmpDirSaida.Length - 1)

        ' limpar arquivos anteriores
        If ExcluiArquivosAnteriores = True Then
            Dim DirFiles As String() = IO.Directory.GetFiles(tmpDirSaida, "tmp*.xml")
            For i = 0 To UBound(DirFiles)
                IO.File.Delete(DirFiles(i))
            Next
        End If

        Dim objFuncoesDB As New OleDb.OleDbConnection
        Dim objComandoDB As New OleDb.OleDbCommand
        ' preparar conexao com banco
        Dim varCmd As String
        Dim result As OleDb.OleDbDataReader
        Dim MsgErros As String = ""

        Me.Cursor = Cursors.WaitCursor

        Try
            ' Conectar DB
            objFuncoesDB.ConnectionString = My.Settings.ConnectionStringDB
            objComandoDB.Connection = objFuncoesDB
            If objFuncoesDB.State = ConnectionState.Closed Then objFuncoesDB.Open()

            lblStatusProgressBar.Minimum = 0
            lblStatusProgressBar.Maximum = DataGridView1.SelectedRows.Count
            lblStatusProgressBar.Visible = True

            objComandoDB.CommandTimeout = 90

            For Indice = 0 To DataGridView1.SelectedRows.Count - 1
                lblStatus.Text = "Registro: " & Str(Indice) & "/" & DataGridView1.SelectedRows.Count - 1
                lblStatusProgressBar.Value = Indice
                Application.DoEvents()

                ' The whole 55 branch runs outside a per-row Try. A failed query or cell read here
                ' ends the run; only the XML build and the file writes record row errors.
                If DataGridView1.SelectedRows(Indice).Cells("Modelo").Value.ToString.Trim = "55" Then
                    varCmd = "select "
                    varCmd &= "NumeroNFE," ' 00
                    varCmd &= "RazaoSocial," ' 01
                    varCmd &= "Serie," ' 02
                    varCmd &= "Numero," ' 03
                    varCmd &= "ChaveAcessoNFE," ' 04
                    varCmd &= "CNPJCPFEmitente," ' 05
                    varCmd &= "Status" ' 06
                    varCmd &= " from RFDNFE (nolock)"
                    varCmd &= " where ChaveAcessoNFE = ?"
                    ' SeqRecepcao is turned into a number with Val before being joined into the
                    ' SQL text. Val reads leading digits and gives 0 for text without them, e.g.
                    ' "12a" gives 12.
                    varCmd &= " and SeqRecepcao = " & Val(DataGridView1.SelectedRows(Indice).Cells("SeqRecepcao").Value.ToString.Trim)
                    varCmd &= " and CaixaEntrada = ?"

                    ' executa
                    objComandoDB.CommandText = varCmd
                    objComandoDB.Parameters.Clear()
                    ' OleDb binds "?" markers by position, not by name. ChaveAcessoNFE must be
                    ' added before CaixaEntrada to match the marker order in the where clause.
                    objComandoDB.Parameters.AddWithValue("ChaveAcessoNFE", DataGridView1.SelectedRows(Indice).Cells("ChaveAcessoNFE").Value.ToString.Trim)
                    objComandoDB.Parameters.AddWithValue("CaixaEntrada", If(Identificacao, ""))
                    result = objComandoDB.ExecuteReader
                    ' Clearing right after execution leaves the shared command empty for the next
                    ' query on this row.
                    objComandoDB.Parameters.Clear()

                    If result.Read Then
                        ' NumeroNFE is padded to nine digits, e.g. 1234 becomes "000001234". That
                        ' padded text is used for the simplified name and for error lines.
                        Dim varNumeroNFE As String = Format(result.Item("NumeroNFE"), "000000000")
                        Dim varRazaoSocial As String = result.Item("RazaoSocial").ToString.Trim
                        Dim varSerie As String = result.Item("Serie").ToString.Trim
                        Dim varNumero As String = result.Item("Numero").ToString.Trim
                        ' The access key comes from the grid cell, not from the query row.
                        Dim varChaveAcesso As String = DataGridView1.SelectedRows(Indice).Cells("ChaveAcessoNFE").Value.ToString.Trim
                        Dim varCNPJCPFEmitente As String = result.Item("CNPJCPFEmitente").ToString.Trim
                        Dim varStatusNota As String = result.Item("Status").ToString.Trim

                        ' The reader is closed before the same command and connection run the
                        ' archive lookup.
                        result.Close()
                        ' buscar XML Arquivado
                        Dim xmlDocNFE As String = "", dataEnvioReceb As String = ""
                        Funcoes.ARCHIVE_XMLNFE(objComandoDB, varChaveAcesso, xmlDocNFE, dataEnvioReceb)

                        ' Identificar versoes
                        Dim VersaoLayoutXML As String = "1.10" ' padrao
                        If xmlDocNFE.IndexOf("versao") >= 0 Then
                            ' IndexOf is zero-based and Mid is one-based, so start idx+9 is
                            ' zero-based idx+8. That skips the six letters of "versao", the "="
                            ' and the opening quote. For `versao="4.00"` found at index 10, Mid
                            ' reads from zero-based 18 and returns "4.00". Only the first "versao"
                            ' in the text is used, and "1.10" stays when none is found.
                            VersaoLayoutXML = Mid(xmlDocNFE, xmlDocNFE.IndexOf("versao") + 9, 4)
                        End If

                        ' gerar arquivo
                        Dim arquivoXML As String = ""
                        If NomeSimplificadoXML = True Then
                            arquivoXML = tmpDirSaida & "\tmp" & varNumeroNFE.Trim & ".xml"
                        Else
                            arquivoXML = tmpDirSaida & "\tmp" & varChaveAcesso & ".xml"
                        End If

                        Dim NotaFiscalEletronica As New TORROREXFuncoes.NFE

                        Try

                            ' A False result is added to MsgErros and the loop goes on with the
                            ' next row.
                            If NotaFiscalEletronica.MontarXMLCompleto(arquivoXML, xmlDocNFE, dataEnvioReceb, VersaoLayoutXML, VersaoLayoutXML, "", "") = False Then
                                MsgErros &= vbCrLf & " -> Numero NFE: " & varNumeroNFE & " - Mensagem: XML não gerado"
                            End If

                        Catch ex As Exception
                            MsgErros &= vbCrLf & " -> Numero NFE: " & varNumeroNFE & " - Mensagem: " & ex.Message
                        End Try
                    End If
                    ' When the query found no row, the reader is still open at this point and must
                    ' be closed before the command runs again.
                    If result.IsClosed = False Then
                        result.Close()
                    End If

                    ' Eventos
                    If GerarXMLEventos = True Then
                        ' Event files are fetched only when the grid's QtdeEventos is above zero.
                        ' Val gives 0 for empty or non-numeric text, so such rows are skipped.
                        If Val(DataGridView1.SelectedRows(Indice).Cells("QtdeEventos").Value.ToString.Trim) > 0 Then
                            ' -------------------
                            ' buscar xml de eventos
                            varCmd = "select tpEvento, nSeqEvento, EventoXML from RFDNFEEVE (nolock)"
                            varCmd &= " where CaixaEntrada = ?"
                            ' Here CaixaEntrada is added first, matching the order of the "?"
                            ' markers in this query.
                            varCmd &= " AND ChaveAcessoNFE = ?"

                            ' executa
                            objComandoDB.CommandText = varCmd
                            objComandoDB.Parameters.Clear()
                            objComandoDB.Parameters.AddWithValue("CaixaEntrada", If(Identificacao, ""))
                            objComandoDB.Parameters.AddWithValue("ChaveAcessoNFE", DataGridView1.SelectedRows(Indice).Cells("ChaveAcessoNFE").Value.ToString.Trim)
                            result = objComandoDB.ExecuteReader
                            objComandoDB.Parameters.Clear()

                            'gerar arquivo XML de Eventos
                            While result.Read
                                ' Carriage returns and line feeds are removed, so each event file
                                ' is written as a single line of text.
                                Dim strTextoEventoXML As String = result.Item("EventoXML").ToString.Replace(vbCr, "").Replace(vbLf, "")
                                Dim strTipoEvento As String = result.Item("tpEvento").ToString.Trim
                                Dim strNumeroSeqEvento As String = result.Item("nSeqEvento").ToString.Trim
                                Dim varArquivoXMLEve As String = ""

                                If NomeSimplificadoXML = True Then
                                    ' The name joins the padded number, the event type and the
                                    ' sequence. For number 1234, tpEvento "100" and nSeqEvento
                                    ' "2", it gives "tmp000001234-Evento-100-2.xml".
                                    varArquivoXMLEve = tmpDirSaida & "\tmp" & Format(Val(DataGridView1.SelectedRows(Indice).Cells("NumeroNFE").Value.ToString.Trim), "000000000") & "-Evento-" & strTipoEvento & "-" & strNumeroSeqEvento & ".xml"
                                Else
                                    varArquivoXMLEve = tmpDirSaida & "\tmp" & DataGridView1.SelectedRows(Indice).Cells("ChaveAcessoNFE").Value.ToString.Trim & "-Evento-" & strTipoEvento & "-" & strNumeroSeqEvento & ".xml"
                                End If

                                ' gravar arquivo
                                Try
                                    ' A failed write is added to MsgErros.
                                    IO.File.WriteAllText(varArquivoXMLEve, strTextoEventoXML)

                                Catch ex As Exception
                                    MsgErros &= vbCrLf & " -> Numero NFE: " & DataGridView1.SelectedRows(Indice).Cells("NumeroNFE").Value.ToString.Trim & " - Mensagem: " & ex.Message
                                End Try

                            End While

                            result.Close()
                        End If
                    End If

                    ' Consultar Emitente
                    If GerarXMLConsultaEmit = True Then
                        ' buscar xml de Consulta Emitente
                        varCmd = "select isnull(ConsultaCadEmitXML,'') as 'ConsultaCadEmitXML' from RFDNFE with (nolock)"
                        ' This query filters only by access key, and isnull turns a null column
                        ' into an empty string, so an empty file is written rather than an
                        ' exception.
                        varCmd &= " WHERE ChaveAcessoNFE = ?"

                        ' executa
                        objComandoDB.CommandText = varCmd
                        objComandoDB.Parameters.Clear()
                        objComandoDB.Parameters.AddWithValue("ChaveAcessoNFE", DataGridView1.SelectedRows(Indice).Cells("ChaveAcessoNFE").Value.ToString.Trim)
                        result = objComandoDB.ExecuteReader
                        objComandoDB.Parameters.Clear()

                        'gerar arquivo XML de Consulta Emitente
                        Dim varArquivoXMLConsEmit As String
                        ' Every matching row writes to the same file name, so when several rows
                        ' match, the last one read stays on disk.
                        While result.Read
                            Dim varArquivoXMLConsultaEmitente As String = result.Item("ConsultaCadEmitXML").ToString
                            varArquivoXMLConsEmit = ""

                            If NomeSimplificadoXML = True Then
                                varArquivoXMLConsEmit = tmpDirSaida & "\tmp" & Format(Val(DataGridView1.SelectedRows(Indice).Cells("NumeroNFE").Value.ToString.Trim), "000000000") & "-ConsCad.xml"
                            Else
                                varArquivoXMLConsEmit = tmpDirSaida & "\tmp" & DataGridView1.SelectedRows(Indice).Cells("ChaveAcessoNFE").Value.ToString.Trim & "-ConsCad.xml"
                            End If

                            ' gravar arquivo
                            Try
                                IO.File.WriteAllText(varArquivoXMLConsEmit, varArquivoXMLConsultaEmitente)
                            Catch ex As Exception
                                MsgErros &= vbCrLf & " -> Numero NFE: " & DataGridView1.SelectedRows(Indice).Cells("NumeroNFE").Value.ToString.Trim & " - Mensagem: " & ex.Message
                            End Try
                        End While

                        result.Close()
                    End If

                ElseIf DataGridView1.SelectedRows(Indice).Cells("Modelo").Value.ToString.Trim = "57" Or DataGridView1.SelectedRows(Indice).Cells("Modelo").Value.ToString.Trim = "67" Then  ' CTE
                    Dim xmlDocCTE As New Xml.XmlDocument
                    Dim xmlDocCTECons As New Xml.XmlDocument
                    Dim varArquivoXML As String = ""
                    Dim varConsultaCadEmitenteXML As String = ""

                    ' CT-e rows are read through the grid's ChaveAcessoNFE and NumeroNFE columns,
                    ' the same columns as the 55 branch.
                    Dim strChaveAcessoCTE As String = DataGridView1.SelectedRows(Indice).Cells("ChaveAcessoNFE").Value.ToString.Trim
                    Dim strNumeroCTE As String = DataGridView1.SelectedRows(Indice).Cells("NumeroNFE").Value.ToString.Trim

                    ' Everything in this branch is covered by one Try, so a failure in either file
                    ' records one CT-e error and the loop continues.
                    Try

                        ' buscar XML Arquivado
                        Funcoes.ARCHIVE_XMLCTE(objComandoDB, strChaveAcessoCTE, varArquivoXML)
                        ' gerar arquivo XML

                        If varArquivoXML.Trim.Length <> 0 Then
                            Dim arquivoXML As String = ""
                            If NomeSimplificadoXML = True Then
                                arquivoXML = tmpDirSaida & "\tmp" & strNumeroCTE.Trim & ".xml"
                            Else
                                ' With full names the main file ends in "-ConsultaEmitente.xml"
                                ' and the consultation file in "-ConsCad.xml", so the two never
                                ' share a name.
                                arquivoXML = tmpDirSaida & "\tmp" & strChaveAcessoCTE & "-ConsultaEmitente.xml"
                            End If

                            IO.File.WriteAllText(arquivoXML, varArquivoXML)
                        End If

                        ' BUSCAR CONSULTA ENDEREÇO EMITENTE
                        If GerarXMLConsultaEmit = True Then
                            ' buscar XML Consulta Emitente Arquivado
                            Funcoes.ARCHIVE_XMLCTEConsultaEmitente(objComandoDB, strChaveAcessoCTE, varConsultaCadEmitenteXML)
                            ' gerar arquivo XML

                            If varConsultaCadEmitenteXML.Trim.Length <> 0 Then
                                Dim arquivoCadEmitenteXML As String = ""
                                If NomeSimplificadoXML = True Then
                                    arquivoCadEmitenteXML = tmpDirSaida & "\tmp" & strNumeroCTE.Trim & "-ConsCad.xml"
                                Else
                                    arquivoCadEmitenteXML = tmpDirSaida & "\tmp" & strChaveAcessoCTE & "-ConsCad.xml"
                                End If

                                IO.File.WriteAllText(arquivoCadEmitenteXML, varConsultaCadEmitenteXML)
                            End If
                        End If

                    Catch ex As Exception
                        ' Error lines for CT-e rows use the unpadded number from the grid.
                        MsgErros &= vbCrLf & " -> Numero CTE: " & strNumeroCTE & " - Mensagem: " & ex.Message
                    End Try
                End If
            Next
        Catch Excecao As OleDb.OleDbException
            MsgBox("Aviso do Banco de Dados: " & Excecao.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox("Mensagem do Processamento: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' desconectar DB
            If objFuncoesDB.State = ConnectionState.Open Then
                objFuncoesDB.Close()
            End If
            Me.Cursor = Cursors.Default
            lblStatus.Text = ""
            lblStatusProgressBar.Visible = False
        End Try


        ' Unlike the other two routines, nothing is shown when no row failed: no count and no
        ' completion message.
        If MsgErros.Trim.Length <> 0 Then
            Dim strErro As String = "As NFe Abaixo tiveram Problemas na Geração no XML: " & vbCrLf & vbCrLf & MsgErros
            strErro &= vbCrLf & vbCrLf & "Verifique se Outros XMLs foram Gerados"
            MsgBox(strErro, MsgBoxStyle.Critical, "MENSAGEM")
        End If

    End Sub

    ''' <summary>
    ''' Exports each selected CT-e's archived XML and, optionally, its emitter-consultation XML,
    ''' optionally re-indented. When cmbSistema is "XML + PDF", it also runs an external helper to
    ''' produce a PDF per row.
    ''' </summary>
    Private Sub CTE_ProcessaArquivos(ByVal ArquivoSaida As String, ByVal FormatadoIdentado As Boolean, ByVal ExcluirArquivosAnteriores As Boolean)
        Dim tmpArquivos = ArquivoSaida.Split("\")
        Dim tmpDirSaida As String = ""
        ' This loop includes the last part, so ArquivoSaida is read as a folder. For example,
        ' "C:\Saida" becomes "C:\Saida\" and then "C:\Saida" after the trim.
        For i = 0 To tmpArquivos.Length - 1
            tmpDirSaida = tmpDirSaida & tmpArquivos(i) & "\"
        Next
        tmpDirSaida = tmpDirSaida.Substring(0, tmpDirSaida.Length - 1)
        Dim tmpDirPDF = tmpDirSaida & "\PDF\"
        'para gerar o PDF
        If cmbSistema.Text = "XML + PDF" Then
            If Not IO.Directory.Exists(tmpDirPDF) Then
                IO.Directory.CreateDirectory(tmpDirPDF)
            End If
            ' In PDF mode the trailing backslash is dropped, because later paths add their own
            ' "\".
            tmpDirPDF = tmpDirPDF.Substring(0, tmpDirPDF.Length - 1)
        End If

        ' limpar arquivos anteriores
        Dim DirFiles As String() = IO.Directory.GetFiles(tmpDirSaida, "tmp*.xml")
        If ExcluirArquivosAnteriores = True Then
            For i = 0 To UBound(DirFiles)
                IO.File.Delete(DirFiles(i))
            Next
            If cmbSistema.Text = "XML + PDF" Then
                ' PDFs are removed only in PDF mode, the only mode in which the PDF folder is
                ' known to exist.
                Dim DirFilesPDF As String() = IO.Directory.GetFiles(tmpDirPDF, "*.pdf")
                For i = 0 To UBound(DirFilesPDF)
                    IO.File.Delete(DirFilesPDF(i))
                Next
            End If
        End If

        Dim objFuncoesDB As New OleDb.OleDbConnection
        Dim objComandoDB As New OleDb.OleDbCommand
        ' preparar conexao com banco
        Dim MsgErros As String = ""

        Me.Cursor = Cursors.WaitCursor

        Try
            ' Conectar DB
            objFuncoesDB.ConnectionString = My.Settings.ConnectionStringDB
            objComandoDB.Connection = objFuncoesDB
            If objFuncoesDB.State = ConnectionState.Closed Then
                objFuncoesDB.Open()
            End If

            ' Both documents are reused for every row; each LoadXml call replaces the previous
            ' row's content.
            Dim xmlDoc As New Xml.XmlDocument
            Dim xmlDoc_Status As New Xml.XmlDocument

            ' varArquivoXML is declared outside the loop and is not reset between rows. It carries
            ' its value into the next row's archive call and into the PDF draft.
            Dim varArquivoXML As String = ""
            Dim varConsultaCadEmitenteXML As String = ""

            For Indice = 0 To DataGridView1.SelectedRows.Count - 1

                ' This routine reads the grid's ChaveAcessoCTE and NumeroCTE columns, unlike the
                ' combined routine, which uses the NFE column names.
                Dim strChaveAcessoCTE As String = DataGridView1.SelectedRows(Indice).Cells("ChaveAcessoCTE").Value.ToString.Trim
                Dim strNumeroCTE As String = DataGridView1.SelectedRows(Indice).Cells("NumeroCTE").Value.ToString.Trim

                Try
                    ' buscar XML Arquivado
                    Funcoes.ARCHIVE_XMLCTE(objComandoDB, strChaveAcessoCTE, varArquivoXML)
                    ' gerar arquivo XML

                    If varArquivoXML.Trim.Length <> 0 Then
                        Dim arquivoXML As String = ""
                        If NomeSimplificadoXML = True Then
                            arquivoXML = tmpDirSaida & "\tmp" & strNumeroCTE.Trim & ".xml"
                        Else
                            arquivoXML = tmpDirSaida & "\tmp" & strChaveAcessoCTE & "-ConsultaEmitente.xml"
                        End If

                        If FormatadoIdentado Then
                            ' LoadXml throws on text that is not well-formed XML; that lands in
                            ' the per-row catch. Save then writes the document indented, since
                            ' PreserveWhitespace is left false.
                            xmlDoc.LoadXml(varArquivoXML)
                            xmlDoc.Save(arquivoXML)
                        Else
                            ' Without formatting, the archived text is written exactly as stored.
                            IO.File.WriteAllText(arquivoXML, varArquivoXML)
                        End If
                    End If

                    ' BUSCAR CONSULTA ENDEREÇO EMITENTE
                    If GerarXMLConsultaEmit = True Then
                        ' buscar XML Consulta Emitente Arquivado
                        Funcoes.ARCHIVE_XMLCTEConsultaEmitente(objComandoDB, strChaveAcessoCTE, varConsultaCadEmitenteXML)
                        ' gerar arquivo XML

                        If varConsultaCadEmitenteXML.Trim.Length <> 0 Then
                            Dim arquivoCadEmitenteXML As String = ""
                            If NomeSimplificadoXML = True Then
                                arquivoCadEmitenteXML = tmpDirSaida & "\tmp" & strNumeroCTE.Trim & "-ConsCad.xml"
                            Else
                                arquivoCadEmitenteXML = tmpDirSaida & "\tmp" & strChaveAcessoCTE & "-ConsCad.xml"
                            End If

                            If FormatadoIdentado Then
                                xmlDoc_Status.LoadXml(varConsultaCadEmitenteXML)
                                xmlDoc_Status.Save(arquivoCadEmitenteXML)
                            Else
                                IO.File.WriteAllText(arquivoCadEmitenteXML, varConsultaCadEmitenteXML)
                            End If
                        End If
                    End If

                    If cmbSistema.Text = "XML + PDF" Then
                        Try
                            'para montar o PDF foi passado o conteudo do arquivo XML numa pasta Pdf,excutar o HelperPDF, e no final deleta-lo.
                            IO.File.WriteAllText(tmpDirPDF & "\rascunho_pdf.xml", varArquivoXML)

                            Dim varComando As String
                            ' The helper is looked up next to the running application in the
                            ' AppDomain base directory.
                            varComando = System.AppDomain.CurrentDomain.BaseDirectory & "TORROREXHelpers45.exe"
                            Dim varParametros As String
                            ' The helper receives one pipe-separated argument: "2", the draft XML
                            ' path and the PDF folder, e.g.
                            ' "2|C:\Saida\PDF\rascunho_pdf.xml|C:\Saida\PDF".
                            varParametros = "2|" & tmpDirPDF & "\rascunho_pdf.xml" & "|" & tmpDirPDF
                            ' The executable path and the argument are each wrapped in double
                            ' quotes, so paths with spaces stay whole.
                            Dim varFinal As String = """" & varComando & """ """ & varParametros & """"
                            ' Wait set to True blocks until the hidden helper exits. This keeps
                            ' the fixed draft file in place while the helper reads it, before the
                            ' delete below and before the next row overwrites it.
                            Shell(varFinal, AppWinStyle.Hide, True)
                        Catch ex As Exception
                            ' PDF failures are shown at once for each row and are not added to
                            ' MsgErros; the draft is still deleted and the loop continues.
                            MsgBox("Erro na Montagem do Arquivo PDF: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                        End Try

                        ' limpar pasta PDF
                        IO.File.Delete(tmpDirPDF & "\rascunho_pdf.xml")
                    End If

                Catch ex As Exception
                    ' Any other failure, including an XML parse error or a failed draft delete, is
                    ' recorded here and the next row is processed.
                    MsgErros &= vbCrLf & " -> Numero CTE: " & strNumeroCTE & " - Mensagem: " & ex.Message
                End Try
            Next
        Catch Excecao As OleDb.OleDbException
            MsgBox("Aviso do Banco de Dados: " & Excecao.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox("Mensagem do Processamento: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' desconectar DB
            If objFuncoesDB.State = ConnectionState.Open Then
                objFuncoesDB.Close()
            End If
            Me.Cursor = Cursors.Default
        End Try

        ' The error list is shown first, then the completion message, which appears in every case.
        If MsgErros.Trim.Length <> 0 Then
            Dim strErro As String = "As NFe Abaixo tiveram Problemas na Geração no XML: " & vbCrLf & vbCrLf & MsgErros
            strErro &= vbCrLf & vbCrLf & "Verifique se Outros XMLs foram Gerados"
            MsgBox(strErro, MsgBoxStyle.Critical, "MENSAGEM")
        End If
        MsgBox("Processameto Concluído!", MsgBoxStyle.Exclamation, "MENSAGEM")

    End Sub

End Class
