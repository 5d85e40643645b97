' Converts a pipe-delimited fiscal register file chosen by the user into one or more rewritten
' output files by reading the input twice. The first pass checks the 0000 header against the
' period and inbox on the form and collects the C400 and C800 keys that later decide how C4xx
' lines are spread across files; any warning stops the run. After the user confirms, product tax
' rules and buffered C400, C800, C170, C500, D101 and D500 data are loaded into one DataSet. The
' second pass rewrites each line from those tables, appends generated child registers, and inserts
' blocks A and F from stored procedures. Form controls, Ano, Mes, SQL, cmd, RS and DB are shared
' by every step, so the steps must run in the order written.
Option Explicit On
Imports System.Data.OleDb
Imports TORROREXFuncoes

Partial Public Class frmIntFisc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The whole conversion runs synchronously on the UI thread, and the Application.DoEvents calls
    ''' keep the status label and progress bar repainting. It returns early, writing nothing, when
    ''' the file dialog is cancelled, when the header check produces a warning, when an old output
    ''' file cannot be deleted, or when the user answers No.
    ''' </summary>
    Private Sub GerarCONTMATIC_PVA()
        Dim ArquivoLido As String = ""
        Dim ArquivoDestino As String = ""
        ' 1-based number of the output file that receives the current C4xx line. It is recomputed
        ' for each routed line from the key's position in C200_ASSOCIADOS.
        Dim ArquivoDestino2 As Integer = 1

        ' The *_TMP values hold the fields of the most recent C100, and NUM_CFE_TMP holds that of
        ' the most recent C800, so later child lines and the second Select Case can filter by
        ' them. They are never cleared between documents, so a C170 always sees the last C100 read
        ' before it.
        Dim IND_OPER_TMP As String = ""
        Dim IND_EMIT_TMP As String = ""
        Dim COD_PART_TMP As String = ""
        Dim COD_MOD_TMP As String = ""
        Dim COD_SIT_TMP As String = ""
        Dim SER_TMP As String = ""
        Dim NUM_DOC_TMP As String = ""
        ' These three keys remember the latest C400, C405 and C460 lines. Together with the item
        ' code they locate the buffered PIS/COFINS values for each C470, and ECF_FAB_C400 also
        ' drives the routing of C4xx lines to output files.
        Dim ECF_FAB_C400 As String = ""
        Dim C405_DT_DOC_C400 As String = ""
        Dim C460_NUM_DOC_C400 As String = ""
        Dim NUM_CFE_TMP As String = ""

        Dim TabelaBuffer_C400 As DataTable
        Dim TabelaBuffer_C800 As DataTable
        Dim LinhaBuffer As DataRow
        Dim LinhaBufferC800 As DataRow

        ' Registros first collects header warnings, then the confirmation text, then the final
        ' message. It is also reused for the delete-error text passed to the logging call.
        Dim Registros As String
        ' Counts the lines read in the first pass, up to and including 9999, and becomes the
        ' progress bar maximum for the second pass.
        Dim LinhasExcel As Long
        ' Comma-separated routing keys in file order. The trailing comma is removed once reading
        ' ends.
        Dim C200_ASSOCIADOS As String
        Dim Linha As String
        Dim DadosCabecalho() As String
        Dim DadosLinha() As String
        Dim TOT_QTDE As Integer
        ' bIncluir_C400 becomes True once any C800 opens a generated C400 group, and TOT_C400
        ' counts those groups. Both feed the replacement 9900 lines.
        Dim bIncluir_C400 As Boolean
        Dim TOT_C400 As Integer
        ' Antes and Depois are the start and end times shown in the final message. Depois is set
        ' again after the second pass.
        Dim Antes As Date
        Dim Depois As Date

        ' "TXT" is the extension added when the user types a name without one. The filter offers
        ' .txt and .dat first.
        ofd.DefaultExt = "TXT"
        ofd.Filter = "Text (*.txt;*.dat)|*.txt;*.dat|All files (*.*)|*.*"

        If ofd.ShowDialog = DialogResult.OK Then
            ArquivoLido = ofd.FileName
            ' Output paths are built as ArquivoDestino + two-digit file number + "_" + the
            ' original file name. For an input named arq.txt, the first output is the same folder
            ' plus the fixed prefix plus "01_arq.txt".
            ArquivoDestino = ofd.FileName.Replace(ofd.SafeFileName, "CONTMATIC_")
        Else
            Exit Sub
        End If

        ' Starting with only a line break lets the later Trim test treat "no warnings" as empty.
        ' vbCrLf trims to a zero-length string, while any appended warning leaves text behind.
        Registros = vbCrLf
        Antes = Now
        Depois = Now
        LinhasExcel = 0
        C200_ASSOCIADOS = ""

        ' These hold the register code and the header's start and end dates, rebuilt as yyyy/MM/dd
        ' for IsDate and CDate.
        Dim NumeroRegistro As String
        Dim InicioCompetencia As String
        Dim FimCompetencia As String

        ' Encoding.Default reads the file in the system's ANSI code page. Every output write uses
        ' the same encoding, so characters are written back in the code page they were read in.
        Dim MyStream As New System.IO.StreamReader(ArquivoLido, System.Text.Encoding.Default)
        Try
            ' The first pass only acts on 0000, C400, C800 and 9999. Every other register is
            ' counted and otherwise ignored.
            Do Until MyStream.EndOfStream
                Linha = MyStream.ReadLine
                LinhasExcel += 1
                ' Lines begin with "|", so element 0 of the split is empty and element 1 is the
                ' register code. For example, "|0000|x|" gives "", "0000", "x", "". A line with no
                ' pipe at all leaves element 1 out of range.
                DadosCabecalho = Linha.Split("|")
                NumeroRegistro = DadosCabecalho(1).Trim

                ' The 0000 header is the only register validated. Its date and inbox fields decide
                ' whether the run may continue.
                If NumeroRegistro = "0000" Then
                    ' Fields 4 and 5 are expected as ddMMyyyy and are rearranged by position. Day
                    ' 15 and month 03 of year YYYY become "YYYY/03/15", which IsDate and CDate
                    ' accept.
                    InicioCompetencia = Mid(DadosCabecalho(4), 5, 4) & "/" & Mid(DadosCabecalho(4), 3, 2) & "/" & Mid(DadosCabecalho(4), 1, 2)
                    FimCompetencia = Mid(DadosCabecalho(5), 5, 4) & "/" & Mid(DadosCabecalho(5), 3, 2) & "/" & Mid(DadosCabecalho(5), 1, 2)

                    ' Or evaluates both sides. If either date is invalid, only this warning is
                    ' added and the month comparison in the ElseIf is skipped, so CDate never sees
                    ' an invalid string.
                    If Not IsDate(InicioCompetencia) Or Not IsDate(FimCompetencia) Then
                        Registros += vbCrLf & "- Arquivo não possui Data de Movimento válida"

                    ElseIf Format(CDate(InicioCompetencia), "yyyyMM") <> Format(txtPeriodoDe.Value, "yyyyMM") Or Format(CDate(FimCompetencia), "yyyyMM") <> Format(txtPeriodoDe.Value, "yyyyMM") Then
                        ' Both the start month and the end month must equal the month picked in
                        ' txtPeriodoDe. A header spanning two months, or one from another month,
                        ' produces this warning and blocks the run.
                        Registros = Registros & vbCrLf & vbCrLf & "- Arquivo pertence ao período entre " & Format(CDate(InicioCompetencia), "dd/MM/yyyy") & " a " & Format(CDate(FimCompetencia), "dd/MM/yyyy") & " e não pertence à competência selecionada na tela"
                    End If

                    '--VERIFICANDO SE A CAIXA ENTRADA NO REGISTRO É IGUAL A CAIXA ENTRADA SELECIONADA NA TELA
                    If DadosCabecalho(7) <> CaixaEntrada Then
                        ' Field 7 is compared untrimmed and exactly to CaixaEntrada, so extra
                        ' spaces in the file also produce this warning.
                        Registros += vbCrLf & vbCrLf & "- Arquivo não pertence à Caixa de Entrada selecionada"
                    End If
                ElseIf NumeroRegistro = "C400" Then
                    ' Keys are collected in file order: ECF_FAB (field 4) of each C400 and
                    ' NUM_CFE (field 4) of each C800. A key's position in this list later
                    ' decides which output file gets its lines.
                    C200_ASSOCIADOS += DadosCabecalho(4).Trim & ","
                ElseIf NumeroRegistro = "C800" Then
                    C200_ASSOCIADOS += DadosCabecalho(4).Trim & ","
                ElseIf NumeroRegistro = "9999" Then
                    ' Stops at the 9999 trailer, so nothing after it is counted or scanned.
                    Exit Do
                End If
            Loop
            ' The explicit Close ends reading before the key list is trimmed. The Finally block
            ' below still runs.
            MyStream.Close()

            ' Removing the trailing comma makes Split return exactly one element per key. "K1,K2,"
            ' becomes "K1,K2", which splits into 2; without this step a final empty key would be
            ' counted.
            If C200_ASSOCIADOS.Length > 0 Then
                C200_ASSOCIADOS = Mid(C200_ASSOCIADOS, 1,
                                        C200_ASSOCIADOS.Length - 1)
            End If

        Finally
            ' Runs whether or not reading threw, so the file handle is released even on failure.
            If MyStream IsNot Nothing Then
                CType(MyStream, IDisposable).Dispose()
            End If
        End Try

        ' Any warning is shown and the method ends, because the whole conversion lives in the Else
        ' branch.
        If Registros.Trim.Length > 0 Then
            MsgBox("ALERTA:" & vbCrLf & Registros, MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            ' Registros is rebuilt from scratch as the confirmation text listing the input file
            ' and the output files.
            Registros = vbCrLf & "Serão adicionados dados do PIS/COFINS, portanto, certifique-se de que o Cálculo da Apuração esteja concluído." & vbCrLf
            Registros += vbCrLf
            Registros += vbCrLf & "Arquivo Lido: " & vbCrLf & ArquivoLido
            Registros += vbCrLf
            Registros += vbCrLf & "Arquivo(s) Destino: " & vbCrLf
            Dim ExcedenteDoBloco_C400_C800 As Integer
            If C200_ASSOCIADOS.Length > 0 Then
                ExcedenteDoBloco_C400_C800 = C200_ASSOCIADOS.Split(",").Count
                ' An empty file-count box is set to 1, so the later CInt conversions always have a
                ' number.
                If txtQtdeDeArquivosCriados.Text.Trim.Length = 0 Then
                    txtQtdeDeArquivosCriados.Text = 1
                End If
                ' cbDividirBlocoC400 decides whether the keys are spread across several files or
                ' all kept in file 01.
                If cbDividirBlocoC400.Checked Then
                    ' With the split option, the file count is lowered to the number of keys, so
                    ' no file is planned without at least one key. For 3 keys and 5 requested
                    ' files, the box becomes 3.
                    If C200_ASSOCIADOS.Split(",").Count < txtQtdeDeArquivosCriados.Text Then
                        txtQtdeDeArquivosCriados.Text = C200_ASSOCIADOS.Split(",").Count
                    End If
                    ' The Double quotient is rounded half-to-even when stored in the Integer. 10
                    ' keys over 3 files gives 3.33, stored as 3: keys 0-2 go to file 1, 3-5 to
                    ' file 2, 6-8 to file 3, and key 9 computes file 4, which is capped to 3. 10
                    ' keys over 4 files gives 2.5, stored as 2.
                    ExcedenteDoBloco_C400_C800 = C200_ASSOCIADOS.Split(",").Count / Int(txtQtdeDeArquivosCriados.Text)
                End If

                ' Every write below appends, so any output file left from an earlier run is
                ' deleted first. Otherwise the new lines would be added after its old content.
                For I As Integer = 0 To CInt(txtQtdeDeArquivosCriados.Text) - 1
                    If System.IO.File.Exists(ArquivoDestino & Format(I + 1, "00") & "_" & ofd.SafeFileName) Then
                        Try
                            System.IO.File.Delete(ArquivoDestino & Format(I + 1, "00") & "_" & ofd.SafeFileName)
                        Catch ex As Exception
                            ' A failed delete ends the run before anything is written. The same
                            ' message is also passed to the logging call when the two settings
                            ' flags allow it.
                            Registros = "Erro ao excluir o arquivo. Provavelmente o mesmo encontra-se aberto por outro programa/aplicativo"
                            MsgBox(Registros, MsgBoxStyle.Exclamation, "MENSAGEM")
                            ' The logging object is used only when MySettingsEstaServidorHistorico
                            ' is not "S" and TSPED is "S". It receives the inbox, the year, the
                            ' two-digit month, the tag "INTF", the message and the logged-in user.
                            If MySettingsEstaServidorHistorico <> "S" Then
                                If TSPED = "S" Then
                                    Dim Malote As New TSPEDMalote(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
                                    Malote.ProcessarMaloteEntrega(CaixaEntrada, txtPeriodoDe.Value.Year, Format(Val(txtPeriodoDe.Value.Month), "00"), "INTF", Registros, MySettingsUsuarioLogin)
                                End If
                            End If

                            ' Ends the run with no output written. Any deletions already made stay
                            ' in effect.
                            Exit Sub
                        End Try
                    End If
                Next
                ' Appends each planned output path to the confirmation text, one per line.
                For I As Integer = 0 To CInt(txtQtdeDeArquivosCriados.Text) - 1
                    Registros &= ArquivoDestino & Format(I + 1, "00") & "_" & ofd.SafeFileName & vbCrLf
                Next

            ElseIf txtQtdeDeArquivosCriados.Text.Trim.Length = 0 Then
                ' A file with no C400 or C800 key still gets exactly one output file.
                txtQtdeDeArquivosCriados.Text = 1
            End If

            ' The user confirms before any database work starts.
            Registros &= vbCrLf & vbCrLf & "Continua?"
            ' DefaultButton2 makes No the default answer. Choosing No ends the run before any
            ' database access, although old output files may already have been deleted.
            If MsgBox(Registros, MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "MENSAGEM") = vbNo Then
                Exit Sub
            End If

            Dim TodosOsProdutosObj As New DataSet
            Dim cmd1 As New OleDbDataAdapter
            ' First day of the selected month in the form yyyy/MM/01. It is the reference date
            ' tested against each product's VigenciaInicio and VigenciaFinal.
            Dim Periodo As String = Format(Year(txtPeriodoDe.Value), "0000") & "/" & Format(Month(txtPeriodoDe.Value), "00") & "/01"

            ' DB is closed before its ConnectionString is changed and reopened afterwards. PRD =
            ' "S" selects ConnectionStringSPED for the product query; any other value uses the
            ' centralizador string.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            If PRD = "S" Then
                DB.ConnectionString = ConnectionStringSPED
            Else
                DB.ConnectionString = MySettingsConnectionStringCENTRALIZADOR
            End If
            cmd.Connection = DB
            ' A CommandTimeout of 0 removes the time limit for every command run through cmd in
            ' this method.
            cmd.CommandTimeout = 0
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            lblStatus.Text = "Status: Pesquisando Produtos Federal..."
            Application.DoEvents()

            SQL = "SELECT"
            SQL += " f.Produto, f.CSTPis, f.CSTPisSaida, f.NatRecPIS, f.CSTCofins, f.CSTCofinsSaida, f.NatRecCOFINS"
            ' RegimeTributario "R" takes the LReal rate columns and any other value takes the
            ' LPres columns. Both are aliased ALIQ_PIS and ALIQ_COFINS, so readers see the same
            ' names either way.
            If RegimeTributario = "R" Then
                SQL += " ,ALIQ_PIS=f.LRealPISAliq, ALIQ_COFINS=f.LRealCOFINSAliq"
            Else
                SQL += " ,ALIQ_PIS=f.LPresPISAliq, ALIQ_COFINS=f.LPresCOFINSAliq"
            End If
            ' CodigoServico comes from Produtos, joined on Produto and CnpjCpfMandatorio. Both
            ' tables are restricted to the fixed CnpjCpfMandatorio literal below.
            SQL += " ,CodigoServico = p.CodigoServico"
            SQL += " FROM" & vbTab & "ProdutosFederal f WITH (NOLOCK), Produtos p WITH (NOLOCK)"
            SQL += " WHERE" & vbTab & "p.Produto = f.Produto"
            ' Only rules whose validity range contains the first day of the selected month are
            ' returned.
            SQL += " AND    " & Funcoes.aspas(Periodo) & " BETWEEN f.VigenciaInicio AND f.VigenciaFinal"
            SQL += " AND    p.CnpjCpfMandatorio = f.CnpjCpfMandatorio"
            SQL += " AND    f.CnpjCpfMandatorio = '99999999999999'"
            ' Funcoes.AjustaAtividade appends further SQL text built from IndAtiv and the alias f.
            SQL += Funcoes.AjustaAtividade(IndAtiv, "f")
            cmd.CommandText = SQL
            cmd1.SelectCommand = cmd
            cmd1.Fill(TodosOsProdutosObj, "ProdutosFederal")

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            ' Every later query, including the buffer tables and the block A and F procedures,
            ' runs against the centralizador connection string.
            DB.ConnectionString = MySettingsConnectionStringCENTRALIZADOR
            cmd.Connection = DB
            cmd.CommandTimeout = 0
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' Crono runs from here until the end of a completed run.
            Crono.Start()

            Dim CaixaEntradaMatriz As String = ""

            ' The lowest Identificacao among inboxes whose first eight characters match the
            ' current inbox becomes the @CaixaEntradaMatriz argument of the block A and F
            ' procedures. It stays empty if no row is read.
            SQL = "SELECT CaixaEntradaMatriz = MIN(Identificacao)"
            SQL += " FROM TORROREXCaixaEntrada WITH (NOLOCK)"
            SQL &= " WHERE LEFT(Identificacao,8)=" & Funcoes.aspas(Mid(CaixaEntrada, 1, 8))
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            If RS.Read Then
                CaixaEntradaMatriz = RS("CaixaEntradaMatriz").ToString.Trim
            End If
            RS.Close()

            '--RESGATAR PARA CAMPO ANO/MES NO FORMATO YYYY/MM
            Periodo = Format(Year(txtPeriodoDe.Value), "0000") & "/" & Format(Month(txtPeriodoDe.Value), "00") & "/01"

            ' Ano and Mes are cut from yyyy/MM/01, so Ano has four digits and Mes has two with a
            ' leading zero. They filter every buffer query and form the fallback document date.
            Ano = Periodo.Split("/")(0)
            Mes = Periodo.Split("/")(1)
            lblStatus.Text = "Status: Pesquisando pela Internet no Banco de Dados os Registros C470"
            Application.DoEvents()
            ' Columns added by name only are string-typed. Every value is therefore stored as
            ' text, and the later Select filters compare text.
            TabelaBuffer_C400 = New DataTable("TabelaBuffer_C400")
            TabelaBuffer_C400.Columns.Add("C481_CST_PIS")
            TabelaBuffer_C400.Columns.Add("NatRecPIS")
            TabelaBuffer_C400.Columns.Add("C481_ALIQ_PIS")
            TabelaBuffer_C400.Columns.Add("C485_CST_COFINS")
            TabelaBuffer_C400.Columns.Add("NatRecCOFINS")
            TabelaBuffer_C400.Columns.Add("C485_ALIQ_COFINS")
            TabelaBuffer_C400.Columns.Add("ECF_FAB")
            TabelaBuffer_C400.Columns.Add("C405_DT_DOC")
            TabelaBuffer_C400.Columns.Add("C460_NUM_DOC")
            TabelaBuffer_C400.Columns.Add("C470_COD_ITEM")

            ' Only rows of the current inbox, year and month are copied into the temporary table
            ' #tBuffer_C400.
            SQL = "SELECT"
            SQL += " ECF_FAB,"
            SQL += " C405_DT_DOC,"
            SQL += " C460_NUM_DOC,"
            SQL += " C470_COD_ITEM,"
            SQL += " C481_CST_PIS,"
            SQL += " NatRecPIS = NatRec,"
            SQL += " NatRecCOFINS = NatRec,"
            SQL += " C481_ALIQ_PIS,"
            SQL += " C485_CST_COFINS,"
            SQL += " C485_ALIQ_COFINS"
            SQL += " into #tBuffer_C400"
            SQL += " FROM Buffer_C400 (NOLOCK)"
            SQL += " WHERE  CaixaEntrada    =" & Funcoes.aspas(CaixaEntrada)
            SQL += " AND    ANO             =" & Funcoes.aspas(Ano)
            SQL += " AND    MES             =" & Funcoes.aspas(Mes)
            SQL += " " & vbLf
            ' Counting the temporary table first lets every returned row carry the total as
            ' QtdeLinhasAfetadas. The loop below uses that total for its progress percentage.
            SQL += " declare    @QtdeLinhasAfetadas int = (select count(*) from #tBuffer_C400 (NOLOCK) )"
            SQL += " select  QtdeLinhasAfetadas = @QtdeLinhasAfetadas, * from #tBuffer_C400 (NOLOCK)" & vbLf

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader

            Do While RS.Read
                ' The percentage uses the rows added so far plus one. With 49 of 200 rows already
                ' added, the label shows 50 / 200 and 25.0 percent. The body runs only when a row
                ' exists, so the total is at least 1.
                lblStatus.Text = "Status: Registros C470 - Anexando registro: " & TabelaBuffer_C400.Rows.Count + 1 & " / " & RS("QtdeLinhasAfetadas").ToString & "  (" & Format((TabelaBuffer_C400.Rows.Count + 1) / RS("QtdeLinhasAfetadas") * 100, "#0.0") & "%)"
                Application.DoEvents()

                LinhaBuffer = TabelaBuffer_C400.NewRow
                LinhaBuffer.Item("C481_CST_PIS") = RS("C481_CST_PIS").ToString
                LinhaBuffer.Item("NatRecPIS") = RS("NatRecPIS").ToString
                LinhaBuffer.Item("C481_ALIQ_PIS") = RS("C481_ALIQ_PIS").ToString
                LinhaBuffer.Item("C485_CST_COFINS") = RS("C485_CST_COFINS").ToString
                LinhaBuffer.Item("NatRecCOFINS") = RS("NatRecCOFINS").ToString
                LinhaBuffer.Item("C485_ALIQ_COFINS") = RS("C485_ALIQ_COFINS").ToString
                LinhaBuffer.Item("ECF_FAB") = RS("ECF_FAB").ToString
                ' The date is stored as yyyy-MM-dd because the second pass rebuilds each C405 date
                ' in that same form before looking up C470 values. A different format here would
                ' make every lookup miss.
                LinhaBuffer.Item("C405_DT_DOC") = Format(RS("C405_DT_DOC"), "yyyy-MM-dd")
                LinhaBuffer.Item("C460_NUM_DOC") = RS("C460_NUM_DOC").ToString
                LinhaBuffer.Item("C470_COD_ITEM") = RS("C470_COD_ITEM").ToString
                TabelaBuffer_C400.Rows.Add(LinhaBuffer)

            Loop

            RS.Close()
            ' The table is added under its own name, "TabelaBuffer_C400", which is how the C470
            ' branch finds it. The local variable is then released.
            TodosOsProdutosObj.Tables.Add(TabelaBuffer_C400)
            TabelaBuffer_C400 = Nothing

            lblStatus.Text = "Status: Pesquisando pela Internet no Banco de Dados os Registros do SATs"
            Application.DoEvents()
            ' This table is added to the DataSet even when IncluiSAT is off, in which case it
            ' stays empty.
            TabelaBuffer_C800 = New DataTable("TabelaBuffer_C800")
            TabelaBuffer_C800.Columns.Add("CHV_CFE")
            TabelaBuffer_C800.Columns.Add("COD_SIT")
            TabelaBuffer_C800.Columns.Add("NR_SAT")
            TabelaBuffer_C800.Columns.Add("NUM_CFE")
            TabelaBuffer_C800.Columns.Add("DT_DOC")
            TabelaBuffer_C800.Columns.Add("COD_ITEM")
            TabelaBuffer_C800.Columns.Add("QTD_ITEM")
            TabelaBuffer_C800.Columns.Add("UNID")
            TabelaBuffer_C800.Columns.Add("CFOP")
            TabelaBuffer_C800.Columns.Add("VL_ITEM")
            TabelaBuffer_C800.Columns.Add("ALIQ_ICMS")
            TabelaBuffer_C800.Columns.Add("CST_ICMS")

            TabelaBuffer_C800.Columns.Add("VL_PIS")
            TabelaBuffer_C800.Columns.Add("CST_PIS")
            TabelaBuffer_C800.Columns.Add("VL_BC_PIS")
            TabelaBuffer_C800.Columns.Add("ALIQ_PIS")
            TabelaBuffer_C800.Columns.Add("QUANT_BC_PIS")
            TabelaBuffer_C800.Columns.Add("ALIQ_PIS_QUANT")

            TabelaBuffer_C800.Columns.Add("VL_COFINS")
            TabelaBuffer_C800.Columns.Add("CST_COFINS")
            TabelaBuffer_C800.Columns.Add("VL_BC_COFINS")
            TabelaBuffer_C800.Columns.Add("ALIQ_COFINS")
            TabelaBuffer_C800.Columns.Add("QUANT_BC_COFINS")
            TabelaBuffer_C800.Columns.Add("ALIQ_COFINS_QUANT")

            TabelaBuffer_C800.Columns.Add("NatRec")
            TabelaBuffer_C800.Columns.Add("COD_CTA")
            TabelaBuffer_C800.Columns.Add("VL_DESC")
            TabelaBuffer_C800.Columns.Add("numeroCaixa")

            TabelaBuffer_C800.Columns.Add("NFECanceladora")
            If IncluiSAT Then
                SQL = vbTab & "SELECT CHV_CFE,COD_SIT,NR_SAT,NUM_CFE,DT_DOC,"
                SQL += vbTab & vbTab & "COD_ITEM,QTD_ITEM,UNID,CFOP,VL_ITEM,"
                SQL += vbTab & vbTab & "ALIQ_ICMS,CST_ICMS,"
                SQL += vbTab & vbTab & "VL_PIS,CST_PIS,VL_BC_PIS,ALIQ_PIS,QUANT_BC_PIS,ALIQ_PIS_QUANT,"
                SQL += vbTab & vbTab & "VL_COFINS,CST_COFINS,VL_BC_COFINS,ALIQ_COFINS,QUANT_BC_COFINS,ALIQ_COFINS_QUANT,"
                ' NFECanceladora is created as an empty varchar(44) column, so the UPDATE below
                ' has a column to write into.
                SQL += vbTab & vbTab & "NatRec,COD_CTA,VL_DESC,numeroCaixa, NFECanceladora = convert(varchar(44),'')"
                SQL += " into #tBuffer_C800"
                SQL += " FROM Buffer_C800 (NOLOCK)"
                SQL += " WHERE  CaixaEntrada    =" & Funcoes.aspas(CaixaEntrada)
                SQL += " AND    ANO             =" & Funcoes.aspas(Ano)
                SQL += " AND    MES             =" & Funcoes.aspas(Mes)
                SQL += " order by NR_SAT" & vbLf
                ' Rows with COD_SIT 2 whose CHV_CFE matches a ChaveAcessoNFE of the same inbox in
                ' RFDSAT receive, in NFECanceladora, six characters starting at position 32 of
                ' ChaveAcessoNFECanceladora. Every other row keeps the empty string.
                SQL += " Update #tBuffer_C800" & vbLf
                SQL += " Set NFECanceladora = substring(s.ChaveAcessoNFECanceladora,32,6)" & vbLf
                SQL += " From RFDSAT s (NOLOCK)" & vbLf
                SQL += " Where CHV_CFE = s.ChaveAcessoNFE" & vbLf
                SQL += " and s.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & vbLf
                SQL += " and COD_SIT = 2" & vbLf 'CANCELAMENTO
                SQL += " declare    @QtdeLinhasAfetadas int = (select count(*) from #tBuffer_C800 (NOLOCK) )"
                SQL += " select  QtdeLinhasAfetadas = @QtdeLinhasAfetadas, * from #tBuffer_C800 (NOLOCK)" & vbLf
                cmd.CommandText = SQL
                RS = cmd.ExecuteReader

                ' Each row's columns are copied into the text-typed table one by one. The C800
                ' branch later finds these rows by CHV_CFE.
                Do While RS.Read

                    lblStatus.Text = "Status: Registros do SAT - Anexando registro: " & TabelaBuffer_C800.Rows.Count + 1 & " / " & RS("QtdeLinhasAfetadas").ToString & "  (" & Format((TabelaBuffer_C800.Rows.Count + 1) / RS("QtdeLinhasAfetadas") * 100, "#0.0") & "%)"
                    Application.DoEvents()
                    Application.DoEvents()

                    LinhaBufferC800 = TabelaBuffer_C800.NewRow
                    LinhaBufferC800.Item("CHV_CFE") = RS("CHV_CFE").ToString
                    LinhaBufferC800.Item("COD_SIT") = RS("COD_SIT").ToString
                    LinhaBufferC800.Item("NR_SAT") = RS("NR_SAT").ToString
                    LinhaBufferC800.Item("NUM_CFE") = RS("NUM_CFE").ToString
                    LinhaBufferC800.Item("DT_DOC") = RS("DT_DOC").ToString
                    LinhaBufferC800.Item("COD_ITEM") = RS("COD_ITEM").ToString
                    LinhaBufferC800.Item("QTD_ITEM") = RS("QTD_ITEM").ToString
                    LinhaBufferC800.Item("UNID") = RS("UNID").ToString
                    LinhaBufferC800.Item("CFOP") = RS("CFOP").ToString
                    LinhaBufferC800.Item("VL_ITEM") = RS("VL_ITEM").ToString
                    LinhaBufferC800.Item("ALIQ_ICMS") = RS("ALIQ_ICMS").ToString
                    LinhaBufferC800.Item("CST_ICMS") = RS("CST_ICMS").ToString

                    LinhaBufferC800.Item("VL_PIS") = RS("VL_PIS").ToString
                    LinhaBufferC800.Item("CST_PIS") = RS("CST_PIS").ToString
                    LinhaBufferC800.Item("VL_BC_PIS") = RS("VL_BC_PIS").ToString
                    LinhaBufferC800.Item("ALIQ_PIS") = RS("ALIQ_PIS").ToString
                    LinhaBufferC800.Item("QUANT_BC_PIS") = RS("QUANT_BC_PIS").ToString
                    LinhaBufferC800.Item("ALIQ_PIS_QUANT") = RS("ALIQ_PIS_QUANT").ToString

                    LinhaBufferC800.Item("VL_COFINS") = RS("VL_COFINS").ToString
                    LinhaBufferC800.Item("CST_COFINS") = RS("CST_COFINS").ToString
                    LinhaBufferC800.Item("VL_BC_COFINS") = RS("VL_BC_COFINS").ToString
                    LinhaBufferC800.Item("ALIQ_COFINS") = RS("ALIQ_COFINS").ToString
                    LinhaBufferC800.Item("QUANT_BC_COFINS") = RS("QUANT_BC_COFINS").ToString
                    LinhaBufferC800.Item("ALIQ_COFINS_QUANT") = RS("ALIQ_COFINS_QUANT").ToString

                    LinhaBufferC800.Item("NatRec") = RS("NatRec").ToString
                    LinhaBufferC800.Item("COD_CTA") = RS("COD_CTA").ToString
                    LinhaBufferC800.Item("VL_DESC") = RS("VL_DESC").ToString
                    LinhaBufferC800.Item("numeroCaixa") = RS("numeroCaixa").ToString

                    ' The cancelling-document text is empty for every coupon the UPDATE did not
                    ' touch.
                    LinhaBufferC800.Item("NFECanceladora") = RS("NFECanceladora").ToString
                    TabelaBuffer_C800.Rows.Add(LinhaBufferC800)

                Loop
                RS.Close()
            End If
            ' Added under the name "TabelaBuffer_C800", which the C800 branch uses for its
            ' lookups.
            TodosOsProdutosObj.Tables.Add(TabelaBuffer_C800)

            TabelaBuffer_C800 = Nothing
            ' The counters for generated C400 groups and C470 lines start at zero before the
            ' second pass.
            bIncluir_C400 = False
            TOT_C400 = 0
            TOT_QTDE = 0
            lblStatus.Text = "Status: Pesquisando e Retornando a C170 com COD_MOD '55'"
            Application.DoEvents()
            ' RetornaTabela is called with a quoted COD_MOD list, a name and an empty string. The
            ' tables it returns must carry the names "C170", "C500", "D101" and "D500", because
            ' the second pass selects from them by those names.
            TodosOsProdutosObj.Tables.Add(RetornaTabela("'01','55','65'", "C170", ""))
            lblStatus.Text = "Status: Pesquisando e Retornando a C500 com COD_MOD '06','28','29'"
            Application.DoEvents()
            TodosOsProdutosObj.Tables.Add(RetornaTabela("'06','28','29'", "C500", ""))
            lblStatus.Text = "Status: Pesquisando e Retornando a D101 com COD_MOD ,'57'"
            Application.DoEvents()
            TodosOsProdutosObj.Tables.Add(RetornaTabela("'57', '67'", "D101", ""))
            lblStatus.Text = "Status: Pesquisando e Retornando a C500 com COD_MOD '21','22'"
            Application.DoEvents()
            TodosOsProdutosObj.Tables.Add(RetornaTabela("'21','22'", "D500", ""))

            ' The maximum is the first-pass line count. Both passes stop at 9999, so for an
            ' unchanged file the value never passes the maximum.
            ProgressBar1.Visible = True
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = LinhasExcel
            ProgressBar1.Value = 0

            ' In the second pass, each line is rewritten in Linha by the first Select Case, then
            ' written, routed or dropped. The second Select Case then appends lines built from the
            ' buffers, and blocks A and F are inserted after 0990 and E990.
            Dim MyStreamLeitura As New System.IO.StreamReader(ArquivoLido, System.Text.Encoding.Default)
            Try
                Do Until MyStreamLeitura.EndOfStream
                    Linha = MyStreamLeitura.ReadLine
                    ' Same split as the first pass: element 1 is the register code, and the field
                    ' numbers below count from it.
                    DadosLinha = Linha.Split("|")

                    ' Advanced once per line read, matching the per-line count of the first pass.
                    ProgressBar1.Value += 1
                    ' The status shows only the file names of the input and of output 01, taken as
                    ' the text after the last backslash.
                    lblStatus.Text = "Consolidando " & ArquivoLido.Split("\")(ArquivoLido.Split("\").Length - 1) & " em " & (ArquivoDestino & "01_" & ofd.SafeFileName).Split("\")((ArquivoDestino & "01_" & ofd.SafeFileName).Split("\").Length - 1) & " - Reg: " & DadosLinha(1).Trim & " - Linha: " & ProgressBar1.Value & "/" & ProgressBar1.Maximum & "  (" & Format(ProgressBar1.Value / ProgressBar1.Maximum * 100, "#0.00") & "%)"
                    Application.DoEvents()
                    ' Each Case leaves the text to be written in Linha. Registers without a Case
                    ' are written exactly as read.
                    Select Case DadosLinha(1).Trim()
                        Case "0200"
                            Dim COD_ITEM_0200 As String = ""
                            Dim DT_E_S_0200 As String = ""
                            Dim NUM_DOC_0200 As String = ""
                            Dim DT_DOC_0200 As String = ""
                            Dim IND_APUR_0200 As String = ""
                            Dim COD_INF_ITEM_0200 As String = ""
                            ' The original 0200 line, which already ends with "|", gets 34 more
                            ' pipes, that is 34 extra empty fields. The six local variables are
                            ' always empty, so they add nothing.
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= COD_ITEM_0200 & "|"
                            Linha &= DT_E_S_0200 & "|"
                            Linha &= NUM_DOC_0200 & "|"
                            Linha &= "|"
                            Linha &= DT_DOC_0200 & "|"
                            Linha &= IND_APUR_0200 & "|"
                            Linha &= COD_INF_ITEM_0200 & "|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                        Case "C100"
                            '
                            'REGISTRO C100
                            '
                            IND_OPER_TMP = DadosLinha(2).Trim
                            ' These C100 fields are kept in the *_TMP variables because the
                            ' following C170 lines, and the C100 case of the second Select Case,
                            ' filter by them.
                            IND_EMIT_TMP = DadosLinha(3).Trim
                            COD_PART_TMP = DadosLinha(4).Trim
                            COD_MOD_TMP = DadosLinha(5).Trim
                            ' Val turns the code into a number rendered as text, so "02" becomes
                            ' "2" and "00" becomes "0". The filters below and the comparison with
                            ' "2" depend on this form.
                            COD_SIT_TMP = Val(DadosLinha(6).Trim)
                            SER_TMP = DadosLinha(7).Trim
                            NUM_DOC_TMP = DadosLinha(8).Trim

                            ' The filter selects the C170 buffer rows of this document. When
                            ' COD_SIT is 2 the COD_PART condition is left out, so such documents
                            ' match regardless of participant.
                            Dim Filtro As String = ""
                            Filtro &= " Ano                   =" & Funcoes.aspas(Ano)
                            Filtro &= " AND Mes               =" & Funcoes.aspas(Mes)
                            Filtro &= " AND CaixaEntrada      =" & Funcoes.aspas(CaixaEntrada)
                            Filtro &= " AND IND_OPER          =" & Funcoes.aspas(IND_OPER_TMP)
                            Filtro &= " AND IND_EMIT          =" & Funcoes.aspas(IND_EMIT_TMP)
                            If COD_SIT_TMP <> "2" Then
                                Filtro &= " AND COD_PART          =" & Funcoes.aspas(COD_PART_TMP)
                            End If
                            Filtro &= " AND COD_MOD           =" & Funcoes.aspas(COD_MOD_TMP)
                            Filtro &= " AND COD_SIT           =" & Funcoes.aspas(COD_SIT_TMP)
                            Filtro &= " AND NUM_DOC           =" & Funcoes.aspas(NUM_DOC_TMP)
                            ' All matching rows are kept. The first row supplies the dates, and
                            ' every row contributes to the VL_ICMS_ST_Txt adjustment.
                            Dim DR() As DataRow = TodosOsProdutosObj.Tables("C170").Select(Filtro)

                            Dim DT_DOC_Txt As String = ""
                            Dim DT_E_S_Txt As String = ""
                            If DR.Length > 0 Then
                                ' Buffer dates are reformatted to ddMMyyyy. A value that IsDate
                                ' rejects leaves the text empty, so the fallback applies.
                                If IsDate(DR(0).Item("DT_DOC").ToString.Trim) Then
                                    DT_DOC_Txt = Format(CDate(DR(0).Item("DT_DOC").ToString.Trim), "ddMMyyyy")
                                End If
                                If IsDate(DR(0).Item("DT_E_S").ToString.Trim) Then
                                    DT_E_S_Txt = Format(CDate(DR(0).Item("DT_E_S").ToString.Trim), "ddMMyyyy")
                                End If
                            End If

                            ' The fallback DT_DOC is the first day of the period: "01" followed by
                            ' Mes and Ano. Mes "07" gives "0107" plus the four-digit year.
                            If DT_DOC_Txt.Length = 0 Then
                                DT_DOC_Txt = "01" & Mes & Ano
                            End If
                            ' DT_E_S falls back to whatever DT_DOC_Txt holds at this point, either
                            ' the buffer date or the first day of the period.
                            If DT_E_S_Txt.Length = 0 Then
                                DT_E_S_Txt = DT_DOC_Txt
                            End If
                            ' Starts as field 16 of the input line, which is the value later
                            ' written in the VL_MERC position.
                            Dim VL_ICMS_ST_Txt As String = DadosLinha(16).Trim
                            Dim VL_ICMS_ST_Original As String
                            Dim VL_IPI_Original As String
                            ' When IndAtiv is not "0", each matching buffer row's VL_IPI_Original
                            ' and VL_ICMS_ST_Original are subtracted. Starting from 1000,00 with
                            ' rows (50,00; 30,00) and (20,00; 0,00), the result is 1000 - 50 - 30
                            ' - 20 - 0 = 900, stored back as text.
                            If IndAtiv <> "0" Then
                                For I As Integer = 0 To DR.Length - 1
                                    VL_ICMS_ST_Original = DR(I).Item("VL_ICMS_ST_Original").ToString.Trim
                                    VL_IPI_Original = DR(I).Item("VL_IPI_Original").ToString.Trim
                                    VL_ICMS_ST_Txt = Funcoes.MyVal(VL_ICMS_ST_Txt) - Funcoes.MyVal(VL_IPI_Original) - Funcoes.MyVal(VL_ICMS_ST_Original)
                                Next
                            End If

                            ' The output C100 is rebuilt field by field from the input, in the
                            ' same order. Only the date, VL_MERC and VL_SEG positions and the two
                            ' trailing fields differ.
                            Dim DadosLinhaC100 As String = ""
                            DadosLinhaC100 = "|" & DadosLinha(1).Trim        '|REG
                            DadosLinhaC100 &= "|" & DadosLinha(2).Trim       '|IND_OPER
                            DadosLinhaC100 &= "|" & DadosLinha(3).Trim       '|IND_EMIT
                            DadosLinhaC100 &= "|" & DadosLinha(4).Trim       '|COD_PART
                            DadosLinhaC100 &= "|" & DadosLinha(5).Trim       '|COD_MOD
                            DadosLinhaC100 &= "|" & DadosLinha(6).Trim       '|COD_SIT
                            DadosLinhaC100 &= "|" & DadosLinha(7).Trim       '|SER
                            DadosLinhaC100 &= "|" & DadosLinha(8).Trim       '|NUM_DOC
                            DadosLinhaC100 &= "|" & DadosLinha(9).Trim       '|CHV_NFE
                            ' A non-empty input DT_DOC is kept. Otherwise the buffer date or the
                            ' first day of the period is used.
                            DadosLinhaC100 &= "|" & IIf(DadosLinha(10).Trim.Length > 0, DadosLinha(10).Trim, DT_DOC_Txt)      '|DT_DOC
                            ' Only for IND_OPER "1" with IND_EMIT "0" is a non-empty input DT_E_S
                            ' kept. In every other combination, the buffer date or the fallback
                            ' date replaces it.
                            If IND_OPER_TMP = "1" And IND_EMIT_TMP = "0" Then
                                DadosLinhaC100 &= "|" & IIf(DadosLinha(11).Trim.Length > 0, DadosLinha(11).Trim, DT_E_S_Txt)             '|DT_E_S
                            Else
                                DadosLinhaC100 &= "|" & DT_E_S_Txt
                            End If
                            DadosLinhaC100 &= "|" & DadosLinha(12).Trim                              '|VL_DOC
                            DadosLinhaC100 &= "|" & DadosLinha(13).Trim                              '|IND_PGTO
                            DadosLinhaC100 &= "|" & DadosLinha(14).Trim                              '|VL_DESC
                            DadosLinhaC100 &= "|" & DadosLinha(15).Trim                              '|VL_ABAT_NT
                            ' The adjusted value is used only when it formats above zero. A result
                            ' of zero or below, for example 1000,00 minus 1200,00, falls back to
                            ' the original field 16.
                            DadosLinhaC100 &= "|" & IIf(Format(Val(VL_ICMS_ST_Txt.Replace(",", ".")), "#0.00") > 0, VL_ICMS_ST_Txt, DadosLinha(16).Trim)   '|VL_MERC
                            DadosLinhaC100 &= "|" & DadosLinha(17).Trim                              '|IND_FRT
                            DadosLinhaC100 &= "|" & DadosLinha(18).Trim                              '|VL_FRT
                            ' VL_SEG is always written as 0,00, whatever field 19 holds.
                            DadosLinhaC100 &= "|0,00"                                                '|VL_SEG
                            DadosLinhaC100 &= "|" & DadosLinha(20).Trim                              '|VL_OUT_DA
                            DadosLinhaC100 &= "|" & DadosLinha(21).Trim                              '|VL_BC_ICMS
                            DadosLinhaC100 &= "|" & DadosLinha(22).Trim                              '|VL_ICMS
                            DadosLinhaC100 &= "|" & DadosLinha(23).Trim                              '|VL_BC_ICMS_ST
                            DadosLinhaC100 &= "|" & DadosLinha(24).Trim                              '|VL_ICMS_ST
                            DadosLinhaC100 &= "|" & DadosLinha(25).Trim                              '|VL_IPI
                            DadosLinhaC100 &= "|" & DadosLinha(26).Trim                              '|VL_PIS
                            DadosLinhaC100 &= "|" & DadosLinha(27).Trim                              '|VL_COFINS
                            DadosLinhaC100 &= "|" & DadosLinha(28).Trim                              '|VL_PIS_ST
                            DadosLinhaC100 &= "|" & DadosLinha(29).Trim                              '|VL_COFINS_ST
                            ' Two empty fields follow VL_COFINS_ST before the closing pipe.
                            DadosLinhaC100 &= "|"
                            DadosLinhaC100 &= "|"
                            Linha = DadosLinhaC100
                        Case "C101"
                            'REGISTRO C101
                            Dim DadosLinhaC101 As String = ""
                            ' C101 is cut down to its first three data fields plus the closing
                            ' pipe. Any later fields are dropped.
                            DadosLinhaC101 = "|" & DadosLinha(1).Trim '|REG
                            DadosLinhaC101 &= "|" & DadosLinha(2).Trim
                            DadosLinhaC101 &= "|" & DadosLinha(3).Trim
                            DadosLinhaC101 &= "|" & DadosLinha(4).Trim
                            Linha = DadosLinhaC101 & "|"

                        Case "C170"
                            'REGISTRO C170
                            Dim NatRecPISC170 As String = ""
                            ' The C170 extension fields default to 0,00, and NatRec to empty. They
                            ' keep these values when no buffer row matches.
                            Dim NatRecCOFINSC170 As String = ""
                            Dim VL_FRT_C170 As String = "0,00"
                            Dim VL_SEG_C170 As String = "0,00"
                            Dim VL_OUT_DA_C170 As String = "0,00"
                            Dim ALIQ_ICMS_FCP_C170 As String = "0,00"
                            Dim VL_ICMS_FCP_C170 As String = "0,00"
                            Dim VL_ABAT_NT_C170 As String = "0,00"
                            Dim VL_ICMS_UF_DEST_C170 As String = "0,00"
                            Dim VL_ICMS_UF_REM_C170 As String = "0,00"
                            Dim VL_BC_ICMS_FCP_C170 As String = "0,00"
                            Dim VL_BC_ICMS_ST_FCP_C170 As String = "0,00"
                            Dim ALIQ_ICMS_ST_FCP_C170 As String = "0,00"
                            Dim VL_ICMS_ST_FCP_C170 As String = "0,00"

                            ' VB's And binds tighter than Or, so the first group reads (IND_OPER
                            ' "0" And IND_EMIT "1") Or IND_OPER "1". Val(COD_MOD_TMP) = 1 accepts
                            ' both "01" and "1". Items outside this test keep their input text and
                            ' only get the extension fields appended.
                            If (IND_OPER_TMP = "0" And IND_EMIT_TMP = "1" Or IND_OPER_TMP = "1") And (COD_MOD_TMP = "55" Or Val(COD_MOD_TMP) = 1) Then
                                Dim DadosLinhaC170 As String = ""
                                Dim Filtro As String = ""
                                Filtro &= " Ano                   =" & Funcoes.aspas(Ano)
                                Filtro &= " AND Mes               =" & Funcoes.aspas(Mes)
                                Filtro &= " AND CaixaEntrada      =" & Funcoes.aspas(CaixaEntrada)
                                Filtro &= " AND IND_OPER          =" & Funcoes.aspas(IND_OPER_TMP)
                                Filtro &= " AND IND_EMIT          =" & Funcoes.aspas(IND_EMIT_TMP)
                                Filtro &= " AND COD_PART          =" & Funcoes.aspas(COD_PART_TMP)
                                Filtro &= " AND COD_MOD           =" & Funcoes.aspas(COD_MOD_TMP)
                                Filtro &= " AND COD_SIT           =" & Funcoes.aspas(COD_SIT_TMP)
                                Filtro &= " AND NUM_DOC           =" & Funcoes.aspas(NUM_DOC_TMP)
                                ' Fields 2 and 3, the item number and the item code, are passed
                                ' untrimmed, unlike the C100 keys.
                                Filtro &= " AND C170_NUM_ITEM     =" & Funcoes.aspas(DadosLinha(2))
                                Filtro &= " AND COD_ITEM          =" & Funcoes.aspas(DadosLinha(3))

                                Dim VL_ITEM_C170 As String = "0,00"
                                Dim VL_BC_ICMS_ST As String = "0,00"
                                Dim VL_ICMS_ST As String = "0,00"
                                Dim VL_BC_PIS_C170 As String = "0,00"
                                Dim ALIQ_PIS_C170 As String = "0,00"
                                Dim QUANT_BC_PIS_C170 As String = "0,00"
                                Dim ALIQ_PIS_V_C170 As String = "0,00"
                                Dim VL_PIS_C170 As String = "0,00"
                                Dim VL_BC_COFINS_C170 As String = "0,00"
                                Dim ALIQ_COFINS_C170 As String = "0,00"
                                Dim QUANT_BC_COFINS_C170 As String = "0,00"
                                Dim ALIQ_COFINS_V_C170 As String = "0,00"
                                Dim VL_COFINS_C170 As String = "0,00"
                                Dim VL_BC_IPI_C170 As String = "0,00"
                                Dim VL_IPI_C170 As String = "0,00"

                                Dim DR_C170 As DataRow() = TodosOsProdutosObj.Tables("C170").Select(Filtro)

                                ' With no match every value stays 0,00, so every IIf below keeps
                                ' the input field. Only the first matching row is used.
                                If DR_C170.Length > 0 Then
                                    VL_ITEM_C170 = DR_C170(0).Item("VL_ITEM").ToString.Trim
                                    VL_IPI_C170 = DR_C170(0).Item("VL_IPI").ToString.Trim
                                    VL_BC_ICMS_ST = DR_C170(0).Item("VL_BC_ICMS_ST").ToString.Trim
                                    VL_BC_IPI_C170 = DR_C170(0).Item("VL_BC_IPI_Original").ToString.Trim
                                    ' VL_ICMS_ST holds the numeric result of Funcoes.MyVal
                                    ' converted back to text. Its format therefore follows the
                                    ' current culture rather than the buffer's original text.
                                    VL_ICMS_ST = Funcoes.MyVal(DR_C170(0).Item("VL_ICMS_ST").ToString.Trim)

                                    VL_BC_PIS_C170 = DR_C170(0).Item("VL_BC_PIS").ToString.Trim
                                    ALIQ_PIS_C170 = DR_C170(0).Item("ALIQ_PIS").ToString.Trim
                                    QUANT_BC_PIS_C170 = DR_C170(0).Item("QUANT_BC_PIS").ToString.Trim
                                    ALIQ_PIS_V_C170 = DR_C170(0).Item("ALIQ_PIS_V").ToString.Trim
                                    VL_PIS_C170 = DR_C170(0).Item("VL_PIS").ToString.Trim
                                    VL_BC_COFINS_C170 = DR_C170(0).Item("VL_BC_COFINS").ToString.Trim
                                    ALIQ_COFINS_C170 = DR_C170(0).Item("ALIQ_COFINS").ToString.Trim
                                    QUANT_BC_COFINS_C170 = DR_C170(0).Item("QUANT_BC_COFINS").ToString.Trim
                                    ALIQ_COFINS_V_C170 = DR_C170(0).Item("ALIQ_COFINS_V").ToString.Trim
                                    VL_COFINS_C170 = DR_C170(0).Item("VL_COFINS").ToString.Trim
                                    NatRecPISC170 = DR_C170(0).Item("NatRecPIS").ToString.Trim
                                    NatRecCOFINSC170 = DR_C170(0).Item("NatRecCOFINS").ToString.Trim
                                    VL_FRT_C170 = DR_C170(0).Item("VL_FRT").ToString.Trim
                                    VL_SEG_C170 = DR_C170(0).Item("VL_SEG").ToString.Trim
                                    VL_OUT_DA_C170 = DR_C170(0).Item("VL_OUT_DA").ToString.Trim

                                    ALIQ_ICMS_FCP_C170 = DR_C170(0).Item("ALIQ_ICMS_FCP").ToString.Trim
                                    VL_ICMS_FCP_C170 = DR_C170(0).Item("VL_ICMS_FCP").ToString.Trim
                                    VL_ABAT_NT_C170 = DR_C170(0).Item("VL_ABAT_NT").ToString.Trim
                                    VL_ICMS_UF_DEST_C170 = DR_C170(0).Item("VL_ICMS_UF_DEST").ToString.Trim
                                    VL_ICMS_UF_REM_C170 = DR_C170(0).Item("VL_ICMS_UF_REM").ToString.Trim

                                    VL_BC_ICMS_FCP_C170 = DR_C170(0).Item("VL_BC_ICMS_FCP").ToString.Trim
                                    VL_BC_ICMS_ST_FCP_C170 = DR_C170(0).Item("VL_BC_ICMS_ST_FCP").ToString.Trim
                                    ALIQ_ICMS_ST_FCP_C170 = DR_C170(0).Item("ALIQ_ICMS_ST_FCP").ToString.Trim
                                    VL_ICMS_ST_FCP_C170 = DR_C170(0).Item("VL_ICMS_ST_FCP").ToString.Trim

                                End If

                                ' Each overridden field follows one rule. The buffer value
                                ' replaces the input field only when Val of it, with commas turned
                                ' into dots, formats above zero; "0,00" or an empty buffer value
                                ' keeps the input. A buffer VL_ITEM of 150,00 overrides an input
                                ' of 100,00.
                                DadosLinhaC170 = "|" & DadosLinha(1).Trim              '|REG
                                DadosLinhaC170 &= "|" & DadosLinha(2).Trim            '|NUM_ITEM
                                DadosLinhaC170 &= "|" & DadosLinha(3).Trim            '|COD_ITEM
                                DadosLinhaC170 &= "|" & DadosLinha(4).Trim            '|DESCR_COMPL
                                DadosLinhaC170 &= "|" & DadosLinha(5).Trim            '|QTD
                                DadosLinhaC170 &= "|" & DadosLinha(6).Trim            '|UNID
                                ' Format returns text, and comparing that text with 0 converts it
                                ' back to a number under the current culture before the test.
                                DadosLinhaC170 &= "|" & IIf(Format(Val(VL_ITEM_C170.Replace(",", ".")), "#0.00") > 0, VL_ITEM_C170, DadosLinha(7).Trim)           '|VL_ITEM
                                DadosLinhaC170 &= "|" & DadosLinha(8).Trim            '|VL_DESC
                                DadosLinhaC170 &= "|" & DadosLinha(9).Trim            '|IND_MOV
                                DadosLinhaC170 &= "|" & DadosLinha(10).Trim           '|CST_ICMS
                                DadosLinhaC170 &= "|" & DadosLinha(11).Trim           '|CFOP
                                DadosLinhaC170 &= "|" & DadosLinha(12).Trim           '|COD_NAT
                                DadosLinhaC170 &= "|" & DadosLinha(13).Trim           '|VL_BC_ICMS
                                DadosLinhaC170 &= "|" & DadosLinha(14).Trim           '|ALIQ_ICMS
                                DadosLinhaC170 &= "|" & DadosLinha(15).Trim           '|VL_ICMS
                                DadosLinhaC170 &= "|" & IIf(Format(Val(VL_BC_ICMS_ST.Replace(",", ".")), "#0.00") > 0, VL_BC_ICMS_ST, DadosLinha(16).Trim)            '|VL_BC_ICMS_ST
                                DadosLinhaC170 &= "|" & DadosLinha(17).Trim           '|ALIQ_ST
                                DadosLinhaC170 &= "|" & IIf(Format(Val(VL_ICMS_ST.Replace(",", ".")), "#0.00") > 0, VL_ICMS_ST, DadosLinha(18).Trim)        '|VL_ICMS_ST
                                DadosLinhaC170 &= "|" & DadosLinha(19).Trim           '|IND_APUR
                                DadosLinhaC170 &= "|" & DadosLinha(20).Trim           '|CST_IPI
                                DadosLinhaC170 &= "|" & DadosLinha(21).Trim           '|COD_ENQ
                                DadosLinhaC170 &= "|" & IIf(Format(Val(VL_BC_IPI_C170.Replace(",", ".")), "#0.00") > 0, VL_BC_IPI_C170, DadosLinha(22).Trim)        '|VL_BC_IPI
                                DadosLinhaC170 &= "|" & DadosLinha(23).Trim           '|ALIQ_IPI
                                DadosLinhaC170 &= "|" & IIf(Format(Val(VL_IPI_C170.Replace(",", ".")), "#0.00") > 0, VL_IPI_C170, DadosLinha(24).Trim)      '|VL_IPI
                                DadosLinhaC170 &= "|" & DadosLinha(25).Trim           '|CST_PIS
                                DadosLinhaC170 &= "|" & IIf(Format(Val(VL_BC_PIS_C170.Replace(",", ".")), "#0.00") > 0, VL_BC_PIS_C170, DadosLinha(26).Trim)            '|VL_BC_PIS
                                DadosLinhaC170 &= "|" & IIf(Format(Val(ALIQ_PIS_C170.Replace(",", ".")), "#0.00") > 0, ALIQ_PIS_C170, DadosLinha(27).Trim)    '|ALIQ_PIS
                                DadosLinhaC170 &= "|" & IIf(Format(Val(QUANT_BC_PIS_C170.Replace(",", ".")), "#0.00") > 0, QUANT_BC_PIS_C170, DadosLinha(28).Trim)            '|QUANT_BC_PIS
                                DadosLinhaC170 &= "|" & IIf(Format(Val(ALIQ_PIS_V_C170.Replace(",", ".")), "#0.00") > 0, ALIQ_PIS_V_C170, DadosLinha(29).Trim)            '|ALIQ_PIS_V
                                DadosLinhaC170 &= "|" & IIf(Format(Val(VL_PIS_C170.Replace(",", ".")), "#0.00") > 0, VL_PIS_C170, DadosLinha(30).Trim)            '|VL_PIS
                                DadosLinhaC170 &= "|" & DadosLinha(31).Trim           '|CST_COFINS
                                DadosLinhaC170 &= "|" & IIf(Format(Val(VL_BC_COFINS_C170.Replace(",", ".")), "#0.00") > 0, VL_BC_COFINS_C170, DadosLinha(32).Trim)           '|VL_BC_COFINS
                                DadosLinhaC170 &= "|" & IIf(Format(Val(ALIQ_COFINS_C170.Replace(",", ".")), "#0.00") > 0, ALIQ_COFINS_C170, DadosLinha(33).Trim)        '|ALIQ_COFINS
                                DadosLinhaC170 &= "|" & IIf(Format(Val(QUANT_BC_COFINS_C170.Replace(",", ".")), "#0.00") > 0, QUANT_BC_COFINS_C170, DadosLinha(34).Trim)        '|QUANT_BC_COFINS
                                DadosLinhaC170 &= "|" & IIf(Format(Val(ALIQ_COFINS_V_C170.Replace(",", ".")), "#0.00") > 0, ALIQ_COFINS_V_C170, DadosLinha(35).Trim)    '|ALIQ_COFINS_V
                                DadosLinhaC170 &= "|" & IIf(Format(Val(VL_COFINS_C170.Replace(",", ".")), "#0.00") > 0, VL_COFINS_C170, DadosLinha(36).Trim)   '|VL_COFINS
                                DadosLinhaC170 &= "|" & DadosLinha(37).Trim           '|COD_CTA
                                ' The line ends with the pipe after COD_CTA, so the extension
                                ' fields below can be appended directly.
                                Linha = DadosLinhaC170 & "|"
                            End If

                            '--BUFFER ORIGINAL
                            Dim DR_Produto() As DataRow = TodosOsProdutosObj.Tables("ProdutosFederal").Select("Produto=" & Funcoes.aspas(DadosLinha(3).Trim))

                            ' Without a product match, the buffer's NatRec values, or empty
                            ' strings, remain.
                            If DR_Produto.Length > 0 Then
                                NatRecPISC170 = DR_Produto(0).Item("NatRecPIS").ToString.Trim
                                NatRecCOFINSC170 = DR_Produto(0).Item("NatRecCOFINS").ToString.Trim
                            End If

                            ' Extension fields are appended to every C170 line. Lines kept as read
                            ' receive the defaults.
                            Linha &= VL_ABAT_NT_C170 & "|"
                            Linha &= NatRecPISC170 & "|"
                            Linha &= NatRecCOFINSC170 & "|"
                            Linha &= VL_FRT_C170 & "|" '|VL_FRT
                            Linha &= VL_SEG_C170 & "|" '|VL_SEG
                            Linha &= VL_OUT_DA_C170 & "|" '|VL_OUT_DA
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                            ' Three fixed 0,00 fields follow three empty ones.
                            Linha &= "0,00|"
                            Linha &= "0,00|"
                            Linha &= "0,00|"
                            Linha &= ALIQ_ICMS_FCP_C170 & "|" '|ALIQ_ICMS_FCP|
                            Linha &= VL_ICMS_FCP_C170 & "|" '|VL_ICMS_FCP|
                            Linha &= VL_ICMS_UF_DEST_C170 & "|" '|VL_ICMS_UF_DEST|
                            Linha &= VL_ICMS_UF_REM_C170 & "|" '|VL_ICMS_UF_REM|
                            ' ALIQ_ICMS_FCP and VL_ICMS_FCP are written twice: once before
                            ' VL_ICMS_UF_DEST and again after VL_BC_ICMS_FCP.
                            Linha &= "|"
                            Linha &= VL_BC_ICMS_FCP_C170 & "|" '|VL_BC_ICMS_FCP|
                            Linha &= ALIQ_ICMS_FCP_C170 & "|" '|ALIQ_ICMS_FCP|
                            Linha &= VL_ICMS_FCP_C170 & "|" '|VL_ICMS_FCP|
                            Linha &= VL_BC_ICMS_ST_FCP_C170 & "|" '|VL_BC_ICMS_ST_FCP|
                            Linha &= ALIQ_ICMS_ST_FCP_C170 & "|" '|ALIQ_ICMS_ST_FCP|
                            Linha &= VL_ICMS_ST_FCP_C170 & "|" '|VL_ICMS_ST_FCP|
                        ' The C400 line itself is written as read. Only its key is remembered.
                        Case "C400"
                            ' Kept for the C470 lookups and for routing this C400, and the C405,
                            ' C460 and C470 lines that follow it, to an output file.
                            ECF_FAB_C400 = DadosLinha(4).Trim
                        Case "C405"
                            C405_DT_DOC_C400 = DadosLinha(2).Trim
                            ' C405 dates arrive as ddMMyyyy and are converted to yyyy-MM-dd, the
                            ' form stored in TabelaBuffer_C400, so the C470 filter can match.
                            C405_DT_DOC_C400 = Mid(C405_DT_DOC_C400, 5, 4) & "-" & Mid(C405_DT_DOC_C400, 3, 2) & "-" & Mid(C405_DT_DOC_C400, 1, 2)

                        Case "C460"
                            ' Field 4 is kept as the document-number key for the C470 lookups.
                            C460_NUM_DOC_C400 = DadosLinha(4).Trim

                            ' When field 3 is "02", the C460 text is replaced by a C470 line whose
                            ' fields are all empty except 5102 in the seventh field. NumRegistro
                            ' still reads C460, so the replacement is routed like any C4 line.
                            If DadosLinha(3) = "02" Then
                                Linha = "|C470|"
                                Linha &= "||||||5102|||||||||||||||||||"
                            End If
                        Case "C470"

                            ' These values default to empty and stay empty when no buffer row
                            ' matches the four keys.
                            Dim C481_CST_PIS_C400 As String = ""
                            Dim NatRecPISC400 As String = ""
                            Dim C481_ALIQ_PIS_C400 As String = ""
                            Dim C485_CST_COFINS_C400 As String = ""
                            Dim NatRecCOFINSC400 As String = ""
                            Dim C485_ALIQ_COFINS_C400 As String = ""

                            Dim Filtro As String = ""
                            Filtro &= " ECF_FAB           =" & Funcoes.aspas(ECF_FAB_C400)
                            Filtro &= " AND C405_DT_DOC   =" & Funcoes.aspas(C405_DT_DOC_C400)
                            Filtro &= " AND C460_NUM_DOC  =" & Funcoes.aspas(C460_NUM_DOC_C400)
                            Filtro &= " AND C470_COD_ITEM =" & Funcoes.aspas(DadosLinha(2).Trim)

                            ' The most recent C400, C405 and C460 keys plus this line's item code
                            ' identify the buffered row. Only the first match is used.
                            Dim DR_C400() As DataRow = TodosOsProdutosObj.Tables("TabelaBuffer_C400").Select(Filtro)

                            If DR_C400.Length > 0 Then
                                C481_CST_PIS_C400 = DR_C400(0).Item("C481_CST_PIS").ToString.Trim
                                NatRecPISC400 = DR_C400(0).Item("NatRecPIS").ToString.Trim
                                C481_ALIQ_PIS_C400 = DR_C400(0).Item("C481_ALIQ_PIS").ToString.Trim

                                C485_CST_COFINS_C400 = DR_C400(0).Item("C485_CST_COFINS").ToString.Trim
                                NatRecCOFINSC400 = DR_C400(0).Item("NatRecCOFINS").ToString.Trim
                                C485_ALIQ_COFINS_C400 = DR_C400(0).Item("C485_ALIQ_COFINS").ToString.Trim
                            End If

                            ' Seventeen fields are appended to the line as read: six for PIS, six
                            ' for COFINS, and five more. The PIS base is field 6 when field 10 is
                            ' above zero, otherwise 0,00. For example, field 6 = 100,00 with field
                            ' 10 = 1,65 gives a base of 100,00.
                            Linha &= C481_CST_PIS_C400.Trim & "|"
                            Linha &= NatRecPISC400.Trim & "|"
                            Linha &= IIf(Funcoes.MyVal(DadosLinha(10).Trim) > 0.0, DadosLinha(6).Trim, "0,00") & "|"
                            Linha &= C481_ALIQ_PIS_C400.Trim & "|"
                            ' The two quantity-based PIS fields are fixed at "0".
                            Linha &= "0|"
                            Linha &= "0|"

                            Linha &= C485_CST_COFINS_C400.Trim & "|"
                            Linha &= NatRecCOFINSC400.Trim & "|"
                            ' The COFINS base follows the same rule, tested on field 11 instead of
                            ' field 10.
                            Linha &= IIf(Funcoes.MyVal(DadosLinha(11).Trim) > 0.0, DadosLinha(6).Trim, "0,00") & "|"
                            Linha &= C485_ALIQ_COFINS_C400.Trim & "|"
                            Linha &= "0|"
                            Linha &= "0|"

                            Linha &= "|"

                            ' A fixed "1" is followed by three empty fields.
                            Linha &= "1|"
                            Linha &= "|"
                            Linha &= "|"
                            Linha &= "|"
                        Case "C800"
                            '
                            'REGISTRO C800
                            '
                            If IncluiSAT Then
                                ' With IncluiSAT on, each C800 is replaced by generated C400 text
                                ' (only when the SAT number changes), C405, C460 and C470 text.
                                ' With IncluiSAT off, the C800 line is written as read.
                                Dim COD_MOD_C800 As String = ""
                                Dim CHV_CFE_TMP As String = ""
                                Dim DT_DOC_C800 As String = ""
                                Dim NR_SAT_TMP As String = ""
                                Dim COD_SIT_C800 As String = ""
                                Dim VL_CFE_C800 As String = ""
                                Dim VL_PIS_C800 As String = ""
                                Dim VL_COFINS_C800 As String = ""
                                Dim CNPJ_CPF_C800 As String = ""

                                ' These positional fields of the C800 line feed the generated
                                ' registers. CHV_CFE_TMP is the lookup key into TabelaBuffer_C800.
                                COD_MOD_C800 = DadosLinha(2).Trim
                                COD_SIT_C800 = DadosLinha(3).Trim
                                NUM_CFE_TMP = DadosLinha(4).Trim
                                DT_DOC_C800 = DadosLinha(5).Trim
                                VL_CFE_C800 = DadosLinha(6).Trim
                                VL_PIS_C800 = DadosLinha(7).Trim
                                VL_COFINS_C800 = DadosLinha(8).Trim
                                CNPJ_CPF_C800 = DadosLinha(9).Trim
                                NR_SAT_TMP = DadosLinha(10).Trim
                                CHV_CFE_TMP = DadosLinha(11).Trim

                                ' Linha is cleared because the C800 line is not written as such.
                                ' The generated registers are joined with line breaks into one
                                ' text, which keeps NumRegistro "C800" for the write step.
                                Dim DadosLinhaC400 As String = ""
                                Linha = ""
                                ' The first buffer row for the coupon key supplies NumeroCaixa,
                                ' the date of a cancelled coupon, and NFECanceladora.
                                Dim DR_C800() As DataRow = TodosOsProdutosObj.Tables("TabelaBuffer_C800").Select(" CHV_CFE =" & Funcoes.aspas(CHV_CFE_TMP))

                                ' NR_SAT_ANT keeps the SAT number of the previous C800, so a new
                                ' C400 is opened only when that number changes. Consecutive
                                ' coupons with numbers A, A, B give two C400 lines and TOT_C400 =
                                ' 2.
                                If NR_SAT_ANT <> NR_SAT_TMP Then
                                    DadosLinhaC400 = "|C400|"       '|REG
                                    DadosLinhaC400 &= COD_MOD_C800 & "|"       '|COD_MOD
                                    DadosLinhaC400 &= "|"       '|ECF_MOD
                                    DadosLinhaC400 &= "|"       '|ECF_FAB
                                    DadosLinhaC400 &= DR_C800(0).Item("NumeroCaixa").ToString.Trim & "|"       '|ECF_CX
                                    Linha = DadosLinhaC400 & vbCrLf
                                    NR_SAT_ANT = NR_SAT_TMP

                                    bIncluir_C400 = True
                                    TOT_C400 += 1
                                End If

                                DadosLinhaC400 = "|C405|"       '|REG
                                ' For COD_SIT "02" the date comes from the buffer row, reformatted
                                ' to ddMMyyyy. Otherwise the C800's own DT_DOC is used. COD_SIT is
                                ' compared as text, so only the exact "02" takes this path.
                                DadosLinhaC400 &= IIf(COD_SIT_C800 = "02", Format(CDate(DR_C800(0).Item("DT_DOC").ToString.Trim), "ddMMyyyy"), DT_DOC_C800) & "|" '|DT_DOC
                                DadosLinhaC400 &= "|" '|CRO
                                DadosLinhaC400 &= "|" '|CRZ
                                ' The coupon number is padded to six digits with zeros, so "123"
                                ' becomes "000123". The C460 NUM_DOC uses the same padding.
                                DadosLinhaC400 &= NUM_CFE_TMP.PadLeft(6, "0"c) & "|" '|NUM_COO_FIN
                                DadosLinhaC400 &= "|"
                                DadosLinhaC400 &= "|"
                                Linha &= DadosLinhaC400 & vbCrLf

                                DadosLinhaC400 = "|C460|" '|REG
                                DadosLinhaC400 &= COD_MOD_C800 & "|"       '|COD_MOD
                                DadosLinhaC400 &= COD_SIT_C800 & "|"       '|COD_SIT
                                DadosLinhaC400 &= NUM_CFE_TMP.PadLeft(6, "0"c) & "|"       '|NUM_DOC
                                DadosLinhaC400 &= IIf(COD_SIT_C800 = "02", Format(CDate(DR_C800(0).Item("DT_DOC").ToString.Trim), "ddMMyyyy"), DT_DOC_C800) & "|" '|DT_DOC
                                ' Cancelled coupons ("02") get empty VL_DOC, VL_PIS and VL_COFINS.
                                DadosLinhaC400 &= IIf(COD_SIT_C800 = "02", "", VL_CFE_C800) & "|"       '|VL_DOC
                                DadosLinhaC400 &= IIf(COD_SIT_C800 = "02", "", VL_PIS_C800) & "|"       '|VL_PIS
                                DadosLinhaC400 &= IIf(COD_SIT_C800 = "02", "", VL_COFINS_C800) & "|"       '|VL_COFINS
                                DadosLinhaC400 &= CNPJ_CPF_C800 & "|"
                                DadosLinhaC400 &= "|"
                                DadosLinhaC400 &= NR_SAT_TMP & "|"       '|NR_SAT
                                DadosLinhaC400 &= CHV_CFE_TMP & "|"       '|CHV_CFE
                                ' Only cancelled coupons carry the six characters stored in
                                ' NFECanceladora.
                                DadosLinhaC400 &= IIf(COD_SIT_C800 = "02", DR_C800(0).Item("NFECanceladora").ToString.Trim, "") & "|"
                                DadosLinhaC400 &= "|"

                                ' A cancelled coupon's text ends without a line break because no
                                ' C470 follows it. The write step adds the final break.
                                Linha = Linha & DadosLinhaC400 & IIf(COD_SIT_C800 <> "02", vbCrLf, "")

                                Dim Filtro As String = ""
                                Filtro &= " CHV_CFE =" & Funcoes.aspas(CHV_CFE_TMP)
                                ' Buffer rows with COD_SIT '2' are excluded, so cancelled coupons
                                ' produce no C470.
                                Filtro &= " and COD_SIT <>'2'"
                                Dim DR3() As DataRow = TodosOsProdutosObj.Tables("TabelaBuffer_C800").Select(Filtro)

                                If DR3.Count > 0 Then
                                    For I As Integer = 0 To DR3.Count - 1

                                        ' One C470 is built for each buffered item of the coupon,
                                        ' taking every value from the buffer row.
                                        DadosLinhaC400 = "|C470|" '|REG
                                        DadosLinhaC400 &= DR3(I).Item("COD_ITEM").ToString.Trim & "|"
                                        DadosLinhaC400 &= DR3(I).Item("QTD_ITEM").ToString.Trim & "|"
                                        ' The fourth field is fixed at 0,000. After COD_CTA, the
                                        ' line closes with "1", an empty field, VL_DESC and a
                                        ' fixed 0,00.
                                        DadosLinhaC400 &= "0,000|"
                                        DadosLinhaC400 &= DR3(I).Item("UNID").ToString.Trim & "|"
                                        DadosLinhaC400 &= DR3(I).Item("VL_ITEM").ToString.Trim & "|"
                                        DadosLinhaC400 &= DR3(I).Item("CST_ICMS").ToString.Trim & "|"
                                        DadosLinhaC400 &= DR3(I).Item("CFOP").ToString.Trim & "|"
                                        DadosLinhaC400 &= DR3(I).Item("ALIQ_ICMS").ToString.Trim & "|"
                                        DadosLinhaC400 &= DR3(I).Item("VL_PIS").ToString.Trim & "|"
                                        DadosLinhaC400 &= DR3(I).Item("VL_COFINS").ToString.Trim & "|"
                                        DadosLinhaC400 &= DR3(I).Item("CST_PIS").ToString.Trim & "|"
                                        DadosLinhaC400 &= DR3(I).Item("NatRec").ToString.Trim & "|"
                                        DadosLinhaC400 &= DR3(I).Item("VL_BC_PIS").ToString.Trim & "|"
                                        DadosLinhaC400 &= DR3(I).Item("ALIQ_PIS").ToString.Trim & "|"
                                        DadosLinhaC400 &= DR3(I).Item("QUANT_BC_PIS").ToString.Trim & "|"
                                        DadosLinhaC400 &= DR3(I).Item("ALIQ_PIS_QUANT").ToString.Trim & "|"
                                        DadosLinhaC400 &= DR3(I).Item("CST_COFINS").ToString.Trim & "|"
                                        DadosLinhaC400 &= DR3(I).Item("NatRec").ToString.Trim & "|"
                                        DadosLinhaC400 &= DR3(I).Item("VL_BC_COFINS").ToString.Trim & "|"
                                        DadosLinhaC400 &= DR3(I).Item("ALIQ_COFINS").ToString.Trim & "|"
                                        DadosLinhaC400 &= DR3(I).Item("QUANT_BC_COFINS").ToString.Trim & "|"
                                        DadosLinhaC400 &= DR3(I).Item("ALIQ_COFINS_QUANT").ToString.Trim & "|"
                                        DadosLinhaC400 &= DR3(I).Item("COD_CTA").ToString.Trim & "|" '|COD_CTA
                                        DadosLinhaC400 &= "1|"
                                        DadosLinhaC400 &= "|"
                                        DadosLinhaC400 &= DR3(I).Item("VL_DESC").ToString.Trim & "|"
                                        DadosLinhaC400 &= "0,00|"

                                        ' Line breaks separate the generated C470 lines, but none
                                        ' follows the last one, because the write step appends it.
                                        Linha = Linha & DadosLinhaC400 & IIf(I <> DR3.Count - 1, vbCrLf, "")

                                        ' TOT_QTDE counts the generated C470 lines for the
                                        ' 9900 totals. It is set to 0 before the second pass
                                        ' and back to 0 once its 9900 line is built.
                                        TOT_QTDE += 1
                                    Next
                                End If

                            End If

                        ' C850 lines are dropped: jumping to PROXIMO_REGISTRO skips every write.
                        Case "C850"
                            GoTo PROXIMO_REGISTRO

                    End Select

                    ' Taken from the input fields, not from Linha. Routing and the writes below
                    ' therefore use the register code as read, even when Linha was replaced.
                    Dim NumRegistro As String = DadosLinha(1).Trim

                    ' The 9900 count for C800 is replaced by counts for the generated
                    ' registers. C400 takes the number of groups started, when there is one.
                    ' C405 and C460 take the C800 count, and C470 takes TOT_QTDE.
                    If DadosLinha(1).Trim() = "9900" Then

                        Select Case DadosLinha(2).Trim
                            Case "C800"
                                ' When IncluiSAT is off, the 9900 line for C800 is written
                                ' unchanged, matching the C800 lines that were kept.
                                If IncluiSAT Then
                                    Linha = ""
                                    If bIncluir_C400 Then
                                        Linha = "|9900|C400|" & CStr(TOT_C400) & "|" & vbCrLf
                                    End If

                                    ' Field 3 of the C800 count line is the number of C800 lines.
                                    ' It is reused for C405 and C460 because each C800 produces
                                    ' one of each. For example, 5 C800 lines in 2 SAT groups with
                                    ' 12 items give C400 2, C405 5, C460 5 and C470 12.
                                    Dim QTD_REG_9900 As String = ""
                                    QTD_REG_9900 = DadosLinha(3).Trim
                                    Linha &= "|9900|C405|" & QTD_REG_9900 & "|" & vbCrLf
                                    Linha &= "|9900|C460|" & QTD_REG_9900 & "|" & vbCrLf
                                    Linha &= "|9900|C470|" & CStr(TOT_QTDE) & "|"

                                    TOT_QTDE = 0
                                End If

                            ' The count line for C850 is dropped, matching the C850 lines removed
                            ' above.
                            Case "C850"
                                GoTo PROXIMO_REGISTRO
                        End Select

                    End If

                    If Mid(NumRegistro, 1, 2) <> "C4" Then '--TODOS OS BLOCOS SAO ADICIONADOS EXCETO O BLOCO C400
                        ' C170 items of documents with IND_EMIT "0" and model 55 or 01 are not
                        ' written from the input. The C100 case below writes those items from
                        ' Buffer_C100 instead, directly after their C100.
                        If NumRegistro = "C170" And IND_EMIT_TMP = "0" And (COD_MOD_TMP = "55" Or Val(COD_MOD_TMP) = 1) Then
                            GoTo PROXIMO_REGISTRO
                        End If
                        ' Every non-C4 line that reaches this point goes to file 01, the file
                        ' holding the complete structure.
                        IO.File.AppendAllText(ArquivoDestino & "01_" & ofd.SafeFileName, Linha & vbCrLf, System.Text.Encoding.Default)
                        ' Files 02 onward receive only the 0000, 0001, 0005 and 0100 lines, so
                        ' each starts with the same opening registers. The I + 1 > 1 test skips
                        ' file 01, which was just written.
                        For I As Integer = 0 To CInt(txtQtdeDeArquivosCriados.Text) - 1
                            If I + 1 > 1 Then
                                If NumRegistro = "0000" Or NumRegistro = "0001" Or NumRegistro = "0005" Or NumRegistro = "0100" Then
                                    IO.File.AppendAllText(ArquivoDestino & Format(I + 1, "00") & "_" & ofd.SafeFileName, Linha & vbCrLf, System.Text.Encoding.Default)
                                End If
                            End If
                        Next
                    Else
                        ' C4xx lines are routed by key: the current ECF_FAB_C400 or NUM_CFE_TMP is
                        ' searched in the key list, and its position picks the file. A C4 line
                        ' whose key is not in the list, or any C4 line when the list is empty, is
                        ' not written to any file.
                        If Not C200_ASSOCIADOS.Trim = "" Then
                            Dim ListaAssociados() As String = C200_ASSOCIADOS.Split(",")
                            For I As Integer = 0 To ListaAssociados.Length - 1
                                If ECF_FAB_C400 = ListaAssociados(I) Or NUM_CFE_TMP = ListaAssociados(I) Then
                                    ' File number = Int(position / keys per file + 1). With 3 keys
                                    ' per file, position 7 gives Int(3.33) = 3, and position 9
                                    ' gives 4, which the cap below reduces to the last file.
                                    ArquivoDestino2 = Int(I / ExcedenteDoBloco_C400_C800 + 1)

                                    If ArquivoDestino2 > CInt(txtQtdeDeArquivosCriados.Text) Then
                                        ArquivoDestino2 = CInt(txtQtdeDeArquivosCriados.Text)
                                    End If

                                    ' Jumping to PROXIMO_REGISTRO after the first match stops the
                                    ' search and skips the rest of the loop body. None of the
                                    ' remaining steps has a case for C4 registers.
                                    IO.File.AppendAllText(ArquivoDestino & Format(ArquivoDestino2, "00") & "_" & ofd.SafeFileName, Linha & vbCrLf, System.Text.Encoding.Default)
                                    GoTo PROXIMO_REGISTRO
                                End If
                            Next
                        End If
                    End If

                    ' The 9999 trailer was already written to file 01 above, so it is the last
                    ' line there before the loop is left.
                    If DadosLinha(1).Trim() = "9999" Then
                        GoTo FECHAR_LEITURA
                    End If

                    ' Runs after the current line has been written, so the generated lines land
                    ' directly below their parent register in file 01.
                    Select Case DadosLinha(1).Trim
                        Case "C100"
                            ' Models 55, 01 and 65 with IND_EMIT "0" get their items from
                            ' Buffer_C100, with one query per C100 and the Val form of
                            ' COD_SIT_TMP.
                            If IND_EMIT_TMP = "0" And (COD_MOD_TMP = "55" Or Val(COD_MOD_TMP) = 1 Or
                                COD_MOD_TMP = "65") Then
                                lblStatus.Text = "Status: Pesquisando a C170 - Linha: " & ProgressBar1.Value & " / " & ProgressBar1.Maximum
                                Application.DoEvents()

                                ' Two computed columns are listed ahead of *: C170_VL_IPI_OUT_DA,
                                ' which is C170_VL_IPI plus C170_VL_OUT_DA, and C170_VL_ITEM as
                                ' item value plus C170_VL_SEG. VL_ITEM 100,00 with VL_SEG 5,00
                                ' gives 105,00.
                                SQL = "SELECT C170_VL_IPI_OUT_DA = C170_VL_IPI + C170_VL_OUT_DA, C170_VL_ITEM = C170_VL_ITEM + C170_VL_SEG, * FROM Buffer_C100 (NOLOCK)"
                                SQL += " WHERE  CaixaEntrada    =" & Funcoes.aspas(CaixaEntrada)
                                SQL += " AND    ANO             =" & Funcoes.aspas(Ano)
                                SQL += " AND    MES             =" & Funcoes.aspas(Mes)
                                SQL += " AND    IND_OPER        =" & Funcoes.aspas(IND_OPER_TMP)
                                SQL += " AND    IND_EMIT        =" & Funcoes.aspas(IND_EMIT_TMP)
                                SQL += " AND    COD_PART        =" & Funcoes.aspas(COD_PART_TMP)
                                SQL += " AND    COD_MOD         =" & Funcoes.aspas(COD_MOD_TMP)
                                SQL += " AND    COD_SIT         =" & Funcoes.aspas(COD_SIT_TMP)
                                ' SER is zero-padded to three characters before the comparison. A
                                ' stored series 1 becomes "001" and matches only an input series
                                ' written as "001".
                                SQL += " AND REPLACE(STR(SER, 3), SPACE(1), '0') = " & Funcoes.aspas(SER_TMP)
                                SQL += " AND    NUM_DOC         =" & Funcoes.aspas(NUM_DOC_TMP)

                                cmd.CommandText = SQL
                                RS = cmd.ExecuteReader

                                Do While RS.Read
                                    Dim bValorizar As Boolean = True
                                    ' Items with CFOP 5929 are written with zeroed values: amounts
                                    ' become 0,00, CST ICMS becomes 000 and CST IPI becomes 00,
                                    ' while quantities, codes and PIS/COFINS CSTs are kept.
                                    If RS("C170_CFOP").ToString.Trim = "5929" Then
                                        bValorizar = False
                                    End If

                                    lblStatus.Text = "Status: Copiando Registros da C170 - Linha: " & ProgressBar1.Value & " / " & ProgressBar1.Maximum
                                    Application.DoEvents()

                                    ' The item line is built from the buffer row alone. The
                                    ' input's own C170 lines for this document were skipped above.
                                    Dim LinhaC170 As String = ""
                                    LinhaC170 = "|C170|"
                                    LinhaC170 &= RS("C170_NUM_ITEM") & "|"
                                    LinhaC170 &= RS("C170_COD_ITEM").ToString.Trim & "|"
                                    LinhaC170 &= RS("C170_DESCR_COMPL").ToString.Trim & "|"
                                    LinhaC170 &= RS("C170_QTD").ToString.Trim & "|"
                                    LinhaC170 &= RS("C170_UNID").ToString.Trim & "|"
                                    LinhaC170 &= IIf(bValorizar, RS("C170_VL_ITEM").ToString.Trim, "0,00") & "|"
                                    LinhaC170 &= IIf(bValorizar, RS("C170_VL_DESC").ToString.Trim, "0,00") & "|"
                                    LinhaC170 &= RS("C170_IND_MOV").ToString.Trim & "|"
                                    ' CST ICMS is 000 for unvalued items, and 070 when the ICMS
                                    ' base is above zero and the CFOP is 5411. Otherwise the
                                    ' stored CST is used.
                                    If Not bValorizar Then
                                        LinhaC170 &= "000|"
                                    ElseIf Funcoes.MyVal(RS("C170_VL_BC_ICMS").ToString.Trim) > 0 And RS("C170_CFOP").ToString.Trim = "5411" Then
                                        LinhaC170 &= "070|"
                                    Else
                                        LinhaC170 &= RS("C170_CST_ICMS").ToString.Trim & "|"
                                    End If
                                    LinhaC170 &= RS("C170_CFOP").ToString.Trim & "|"
                                    LinhaC170 &= RS("C170_COD_NAT").ToString.Trim & "|"
                                    LinhaC170 &= IIf(bValorizar, RS("C170_VL_BC_ICMS").ToString.Trim, "0,00") & "|"
                                    LinhaC170 &= IIf(bValorizar, RS("C170_ALIQ_ICMS").ToString.Trim, "0,00") & "|"
                                    LinhaC170 &= IIf(bValorizar, RS("C170_VL_ICMS").ToString.Trim, "0,00") & "|"
                                    LinhaC170 &= IIf(bValorizar, RS("C170_VL_BC_ICMS_ST").ToString.Trim, "0,00") & "|"
                                    LinhaC170 &= IIf(bValorizar, RS("C170_ALIQ_ST").ToString.Trim, "0,00") & "|"
                                    LinhaC170 &= IIf(bValorizar, RS("C170_VL_ICMS_ST").ToString.Trim, "0,00") & "|"
                                    LinhaC170 &= RS("C170_IND_APUR").ToString.Trim & "|"
                                    ' CST IPI is chosen in this order: an unvalued item gives 00;
                                    ' VL_OUT_DA above zero gives 99 and sets bOutrasIPI; otherwise
                                    ' VL_IPI above zero keeps the stored CST; otherwise 00. With
                                    ' VL_OUT_DA 10,00 and VL_IPI 5,00 the result is 99.
                                    Dim bOutrasIPI As Boolean = False
                                    If Not bValorizar Then
                                        LinhaC170 &= "00|"
                                    ElseIf Funcoes.MyVal(RS("C170_VL_OUT_DA").ToString.Trim) > 0 Then
                                        LinhaC170 &= "99|"
                                        bOutrasIPI = True
                                    ElseIf Funcoes.MyVal(RS("C170_VL_IPI").ToString.Trim) > 0 Then
                                        LinhaC170 &= RS("C170_CST_IPI").ToString.Trim & "|"
                                    Else
                                        LinhaC170 &= "00|"
                                    End If
                                    LinhaC170 &= RS("C170_COD_ENQ").ToString.Trim & "|"
                                    ' VL_BC_IPI follows its own order. A valued item with IPI
                                    ' above zero keeps its base even when bOutrasIPI is set, so
                                    ' the example above writes the base. Only OUT_DA without IPI
                                    ' leaves the field empty; everything else gets 0,00.
                                    If bValorizar And Funcoes.MyVal(RS("C170_VL_IPI").ToString.Trim) > 0 Then
                                        LinhaC170 &= RS("C170_VL_BC_IPI").ToString.Trim & "|"
                                    ElseIf bOutrasIPI Then
                                        LinhaC170 &= "|"
                                    Else
                                        LinhaC170 &= "0,00|"
                                    End If
                                    LinhaC170 &= IIf(bValorizar, RS("C170_ALIQ_IPI").ToString.Trim, "0,00") & "|"
                                    ' VL_IPI receives the computed C170_VL_IPI_OUT_DA sum, not
                                    ' C170_VL_IPI alone: IPI 5 plus OUT_DA 10 writes 15.
                                    LinhaC170 &= IIf(bValorizar, RS("C170_VL_IPI_OUT_DA").ToString.Trim, "0,00") & "|"
                                    LinhaC170 &= RS("C170_CST_PIS").ToString.Trim & "|"
                                    LinhaC170 &= IIf(bValorizar, RS("C170_VL_BC_PIS").ToString.Trim, "0,00") & "|"
                                    LinhaC170 &= IIf(bValorizar, RS("C170_ALIQ_PIS").ToString.Trim, "0,00") & "|"
                                    LinhaC170 &= RS("C170_QUANT_BC_PIS").ToString.Trim & "|"
                                    LinhaC170 &= RS("C170_ALIQ_PIS_V").ToString.Trim & "|"
                                    LinhaC170 &= IIf(bValorizar, RS("C170_VL_PIS").ToString.Trim, "0,00") & "|"
                                    LinhaC170 &= RS("C170_CST_COFINS").ToString.Trim & "|"
                                    LinhaC170 &= IIf(bValorizar, RS("C170_VL_BC_COFINS").ToString.Trim, "0,00") & "|"
                                    LinhaC170 &= IIf(bValorizar, RS("C170_ALIQ_COFINS").ToString.Trim, "0,00") & "|"
                                    LinhaC170 &= RS("C170_QUANT_BC_COFINS").ToString.Trim & "|"
                                    LinhaC170 &= RS("C170_ALIQ_COFINS_V").ToString.Trim & "|"
                                    LinhaC170 &= IIf(bValorizar, RS("C170_VL_COFINS").ToString.Trim, "0,00") & "|"
                                    LinhaC170 &= RS("C170_COD_CTA").ToString.Trim & "|"
                                    LinhaC170 &= RS("VL_ABAT_NT").ToString.Trim & "|"
                                    ' The single NatRec column fills both the PIS and the COFINS
                                    ' nature fields.
                                    LinhaC170 &= RS("NatRec").ToString.Trim & "|"
                                    LinhaC170 &= RS("NatRec").ToString.Trim & "|"
                                    LinhaC170 &= RS("C170_VL_FRT").ToString.Trim & "|"
                                    LinhaC170 &= RS("C170_VL_SEG").ToString.Trim & "|"
                                    LinhaC170 &= RS("C170_VL_OUT_DA").ToString.Trim & "|"
                                    LinhaC170 &= "|"
                                    LinhaC170 &= "|"
                                    LinhaC170 &= "|"
                                    LinhaC170 &= "|"
                                    LinhaC170 &= "|"
                                    LinhaC170 &= "|"
                                    LinhaC170 &= RS("ALIQ_ICMS_FCP").ToString.Trim & "|"
                                    LinhaC170 &= RS("VL_ICMS_FCP").ToString.Trim & "|"
                                    LinhaC170 &= "|"
                                    LinhaC170 &= "|"
                                    LinhaC170 &= "|"
                                    LinhaC170 &= RS("VL_BC_ICMS_FCP").ToString.Trim & "|"
                                    LinhaC170 &= RS("ALIQ_ICMS_FCP").ToString.Trim & "|"
                                    LinhaC170 &= RS("VL_ICMS_FCP").ToString.Trim & "|"
                                    LinhaC170 &= RS("VL_BC_ICMS_ST_FCP").ToString.Trim & "|"
                                    LinhaC170 &= RS("ALIQ_ICMS_ST_FCP").ToString.Trim & "|"
                                    LinhaC170 &= RS("VL_ICMS_ST_FCP").ToString.Trim & "|"
                                    Linha = LinhaC170
                                    ' Each generated item is appended to file 01 as soon as it is
                                    ' built, keeping the buffer's row order.
                                    IO.File.AppendAllText(ArquivoDestino & "01_" & ofd.SafeFileName, Linha & vbCrLf, System.Text.Encoding.Default)
                                Loop
                                RS.Close()
                            End If
                        ' C510 lines come from the preloaded C500 table rather than from a query.
                        ' The filter uses the C500 fields untrimmed and takes NUM_DOC from field
                        ' 10.
                        Case "C500"
                            lblStatus.Text = "Status: Filtrando Registros da C500 - Linha: " & ProgressBar1.Value & " / " & ProgressBar1.Maximum
                            Application.DoEvents()

                            Dim Filtro As String = ""
                            Filtro &= " Ano                =" & Funcoes.aspas(Ano)
                            Filtro &= " AND Mes            =" & Funcoes.aspas(Mes)
                            Filtro &= " AND CaixaEntrada   =" & Funcoes.aspas(CaixaEntrada)
                            Filtro &= " AND IND_OPER       =" & Funcoes.aspas(DadosLinha(2))
                            Filtro &= " AND IND_EMIT       =" & Funcoes.aspas(DadosLinha(3))
                            Filtro &= " AND COD_PART       =" & Funcoes.aspas(DadosLinha(4))
                            Filtro &= " AND COD_MOD        =" & Funcoes.aspas(DadosLinha(5))
                            Filtro &= " AND COD_SIT        =" & Funcoes.aspas(DadosLinha(6))
                            Filtro &= " AND SER            =" & Funcoes.aspas(DadosLinha(7))
                            Filtro &= " AND NUM_DOC        =" & Funcoes.aspas(DadosLinha(10))

                            Dim DR() As DataRow = TodosOsProdutosObj.Tables("C500").Select(Filtro)

                            For I As Integer = 0 To DR.Length - 1
                                lblStatus.Text = "Status: Copiando Registros da C510 - Linha: " & ProgressBar1.Value & " / " & ProgressBar1.Maximum
                                Application.DoEvents()
                                Linha = "|C510|"       '|REG
                                ' The item number column keeps the name C170_NUM_ITEM in this
                                ' table.
                                Linha &= DR(I).Item("C170_NUM_ITEM") & "|"       '|NUM_ITEM
                                Linha &= DR(I).Item("COD_ITEM").ToString.Trim & "|"   '|COD_ITEM
                                Linha &= "|" '|COD_CLASS
                                Linha &= DR(I).Item("QTD").ToString.Trim & "|"   '|QTD
                                Linha &= DR(I).Item("UNID").ToString.Trim & "|"   '|UNID
                                Linha &= DR(I).Item("VL_ITEM").ToString.Trim & "|"   '|VL_ITEM
                                Linha &= DR(I).Item("VL_DESC").ToString.Trim & "|"   '|VL_DESC
                                Linha &= DR(I).Item("CST_ICMS").ToString.Trim & "|"   '|CST_ICMS
                                Linha &= DR(I).Item("CFOP").ToString.Trim & "|"   '|CFOP
                                Linha &= DR(I).Item("VL_BC_ICMS").ToString.Trim & "|"   '|VL_BC_ICMS
                                Linha &= DR(I).Item("ALIQ_ICMS").ToString.Trim & "|"  '|ALIQ_ICMS
                                Linha &= DR(I).Item("VL_ICMS").ToString.Trim & "|"  '|VL_ICMS
                                Linha &= DR(I).Item("VL_BC_ICMS_ST").ToString.Trim & "|"  '|VL_BC_ICMS_ST
                                Linha &= "|"
                                Linha &= "|"
                                Linha &= "|"
                                Linha &= "|"
                                Linha &= DR(I).Item("VL_PIS").ToString.Trim & "|"   '|VL_PIS
                                Linha &= DR(I).Item("VL_COFINS").ToString.Trim & "|"   '|VL_COFINS
                                Linha &= DR(I).Item("COD_CTA").ToString.Trim & "|"   '|COD_CTA
                                Linha &= DR(I).Item("CST_PIS").ToString.Trim & "|"   '|CST_PIS
                                Linha &= DR(I).Item("NatRecPIS").ToString.Trim & "|"   '|NatRecPIS
                                Linha &= DR(I).Item("VL_BC_PIS").ToString.Trim & "|" '|VL_BC_PIS
                                Linha &= DR(I).Item("ALIQ_PIS").ToString.Trim & "|" '|ALIQ_PIS
                                Linha &= DR(I).Item("CST_COFINS").ToString.Trim & "|"   '|CST_COFINS
                                Linha &= DR(I).Item("NatRecCOFINS").ToString.Trim & "|"  '|NatRecCOFINS
                                Linha &= DR(I).Item("VL_BC_COFINS").ToString.Trim & "|"  '|VL_BC_COFINS
                                Linha &= DR(I).Item("ALIQ_COFINS").ToString.Trim & "|"   '|ALIQ_COFINS
                                ' Every C510 closes with a fixed 2.
                                Linha &= "2|"

                                IO.File.AppendAllText(ArquivoDestino & "01_" & ofd.SafeFileName, Linha & vbCrLf, System.Text.Encoding.Default)
                            Next
                        ' D101 lines come from the preloaded D101 table, matched on the D100
                        ' fields, with NUM_DOC taken from field 9.
                        Case "D100"
                            lblStatus.Text = "Status: Pesquisando a D101 - Linha: " & ProgressBar1.Value & " / " & ProgressBar1.Maximum
                            Application.DoEvents()

                            Dim Filtro As String = ""
                            Filtro &= " Ano                =" & Funcoes.aspas(Ano)
                            Filtro &= " AND Mes            =" & Funcoes.aspas(Mes)
                            Filtro &= " AND CaixaEntrada   =" & Funcoes.aspas(CaixaEntrada)
                            Filtro &= " AND IND_OPER       =" & Funcoes.aspas(DadosLinha(2))
                            Filtro &= " AND IND_EMIT       =" & Funcoes.aspas(DadosLinha(3))
                            Filtro &= " AND COD_PART       =" & Funcoes.aspas(DadosLinha(4))
                            Filtro &= " AND COD_MOD        =" & Funcoes.aspas(DadosLinha(5))
                            Filtro &= " AND COD_SIT        =" & Funcoes.aspas(DadosLinha(6))
                            Filtro &= " AND SER            =" & Funcoes.aspas(DadosLinha(7))
                            Filtro &= " AND NUM_DOC        =" & Funcoes.aspas(DadosLinha(9))

                            Dim DR() As DataRow = TodosOsProdutosObj.Tables("D101").Select(Filtro)

                            For I As Integer = 0 To DR.Length - 1
                                lblStatus.Text = "Status: Copiando Registros da D101"
                                Application.DoEvents()
                                Linha = "|D101|" '|REG
                                Linha &= DR(I).Item("IND_NAT_FRT").ToString.Trim & "|"
                                Linha &= DR(I).Item("VL_ITEM").ToString.Trim & "|"
                                Linha &= DR(I).Item("CST_PIS").ToString.Trim & "|"
                                Linha &= DR(I).Item("NAT_BC_CRED").ToString.Trim & "|"
                                Linha &= DR(I).Item("VL_BC_PIS").ToString.Trim & "|"
                                Linha &= DR(I).Item("ALIQ_PIS").ToString.Trim & "|"
                                Linha &= DR(I).Item("VL_PIS").ToString.Trim & "|"
                                Linha &= DR(I).Item("COD_CTA").ToString.Trim & "|"
                                Linha &= DR(I).Item("CST_COFINS").ToString.Trim & "|"
                                Linha &= DR(I).Item("VL_BC_COFINS").ToString.Trim & "|"
                                Linha &= DR(I).Item("ALIQ_COFINS").ToString.Trim & "|"
                                Linha &= DR(I).Item("VL_COFINS").ToString.Trim & "|"
                                ' COD_CTA is written twice, once after VL_PIS and again after
                                ' VL_COFINS.
                                Linha &= DR(I).Item("COD_CTA").ToString.Trim & "|"
                                Linha &= DR(I).Item("NatRecPIS").ToString.Trim & "|"
                                Linha &= DR(I).Item("NatRecCOFINS").ToString.Trim & "|"
                                Linha &= DR(I).Item("VL_BC_ICMS").ToString.Trim & "|" '|VL_BC_ICMS
                                Linha &= DR(I).Item("ALIQ_ICMS").ToString.Trim & "|" '|ALIQ_ICMS
                                ' VL_ICMS is always 0,00, while the base and rate are copied.
                                Linha &= "0,00|" '|VL_ICMS
                                Linha &= DR(I).Item("ALIQ_ICMS_FCP").ToString.Trim & "|"
                                Linha &= DR(I).Item("VL_ICMS_FCP").ToString.Trim & "|"
                                Linha &= DR(I).Item("VL_ICMS_UF_DEST").ToString.Trim & "|" '|VL_ICMS_UF_DEST
                                Linha &= DR(I).Item("VL_ICMS_UF_REM").ToString.Trim & "|" '|VL_ICMS_UF_REM

                                IO.File.AppendAllText(ArquivoDestino & "01_" & ofd.SafeFileName, Linha & vbCrLf, System.Text.Encoding.Default)
                            Next
                        ' D510 lines come from the D500 table, matched like D100 with NUM_DOC from
                        ' field 9.
                        Case "D500"

                            lblStatus.Text = "Status: Filtrando Registros da D500 - Linha: " & ProgressBar1.Value & " / " & ProgressBar1.Maximum
                            Application.DoEvents()

                            Dim Filtro As String = ""
                            Filtro &= " Ano                =" & Funcoes.aspas(Ano)
                            Filtro &= " AND Mes            =" & Funcoes.aspas(Mes)
                            Filtro &= " AND CaixaEntrada   =" & Funcoes.aspas(CaixaEntrada)
                            Filtro &= " AND IND_OPER       =" & Funcoes.aspas(DadosLinha(2))
                            Filtro &= " AND IND_EMIT       =" & Funcoes.aspas(DadosLinha(3))
                            Filtro &= " AND COD_PART       =" & Funcoes.aspas(DadosLinha(4))
                            Filtro &= " AND COD_MOD        =" & Funcoes.aspas(DadosLinha(5))
                            Filtro &= " AND COD_SIT        =" & Funcoes.aspas(DadosLinha(6))
                            Filtro &= " AND SER            =" & Funcoes.aspas(DadosLinha(7))
                            Filtro &= " AND NUM_DOC        =" & Funcoes.aspas(DadosLinha(9))

                            Dim DR() As DataRow = TodosOsProdutosObj.Tables("D500").Select(Filtro)

                            For I As Integer = 0 To DR.Length - 1
                                lblStatus.Text = "Status: Copiando Registros da D510 - Linha: " & ProgressBar1.Value & " / " & ProgressBar1.Maximum
                                Application.DoEvents()
                                Linha = "|D510|"       '|REG
                                Linha &= DR(I).Item("C170_NUM_ITEM") & "|"       '|NUM_ITEM
                                Linha &= DR(I).Item("COD_ITEM").ToString.Trim & "|"   '|COD_ITEM
                                Linha &= "|" '|COD_CLASS
                                Linha &= DR(I).Item("QTD").ToString.Trim & "|"   '|QTD
                                Linha &= DR(I).Item("UNID").ToString.Trim & "|"   '|UNID
                                Linha &= DR(I).Item("VL_ITEM").ToString.Trim & "|"   '|VL_ITEM
                                Linha &= DR(I).Item("VL_DESC").ToString.Trim & "|"   '|VL_DESC
                                Linha &= DR(I).Item("CST_ICMS").ToString.Trim & "|"   '|CST_ICMS
                                Linha &= DR(I).Item("CFOP").ToString.Trim & "|"   '|CFOP
                                ' D510 leaves VL_BC_ICMS empty, unlike C510, and has one fewer
                                ' empty field before VL_PIS.
                                Linha &= "|" '|VL_BC_ICMS
                                Linha &= DR(I).Item("ALIQ_ICMS").ToString.Trim & "|"  '|ALIQ_ICMS
                                Linha &= DR(I).Item("VL_ICMS").ToString.Trim & "|"  '|VL_ICMS
                                Linha &= DR(I).Item("VL_BC_ICMS_ST").ToString.Trim & "|"  '|VL_BC_ICMS_ST
                                Linha &= "|"
                                Linha &= "|"
                                Linha &= "|"
                                Linha &= DR(I).Item("VL_PIS").ToString.Trim & "|"   '|VL_PIS
                                Linha &= DR(I).Item("VL_COFINS").ToString.Trim & "|"   '|VL_COFINS
                                Linha &= DR(I).Item("COD_CTA").ToString.Trim & "|"   '|COD_CTA
                                Linha &= DR(I).Item("CST_PIS").ToString.Trim & "|"   '|CST_PIS
                                Linha &= DR(I).Item("NatRecPIS").ToString.Trim & "|"   '|NatRecPIS
                                Linha &= DR(I).Item("VL_BC_PIS").ToString.Trim & "|" '|VL_BC_PIS
                                Linha &= DR(I).Item("ALIQ_PIS").ToString.Trim & "|" '|ALIQ_PIS
                                Linha &= DR(I).Item("CST_COFINS").ToString.Trim & "|"   '|CST_COFINS
                                Linha &= DR(I).Item("NatRecCOFINS").ToString.Trim & "|"  '|NatRecCOFINS
                                Linha &= DR(I).Item("VL_BC_COFINS").ToString.Trim & "|"  '|VL_BC_COFINS
                                Linha &= DR(I).Item("ALIQ_COFINS").ToString.Trim & "|"   '|ALIQ_COFINS
                                ' Every D510 closes with a fixed 2, like C510.
                                Linha &= "2|"

                                IO.File.AppendAllText(ArquivoDestino & "01_" & ofd.SafeFileName, Linha & vbCrLf, System.Text.Encoding.Default)
                            Next
                    End Select

                    ' Block A is inserted right after the 0990 line, which has already been
                    ' written, so it comes before the next block of the input.
                    If DadosLinha(1).Trim() = "0990" Then
                        Dim RegistroA As String = ""
                        ' The procedure runs for the matriz inbox found earlier, with Ano and Mes
                        ' as the remaining parameters.
                        SQL = "exec PrTORROREXGadgetFederalList_A "
                        SQL = SQL & "@CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz) & ","
                        SQL = SQL & "@Ano = " & Funcoes.aspas(Ano) & ","
                        SQL = SQL & "@Mes = " & Funcoes.aspas(Mes)
                        cmd.CommandText = SQL
                        Dim DadosBlocoA As New DataSet
                        Dim AdaptadorBlocoA As New OleDbDataAdapter
                        AdaptadorBlocoA.SelectCommand = cmd
                        AdaptadorBlocoA.Fill(DadosBlocoA)
                        Dim LinhaBlocoA As String = ""
                        ' GeradorA.DT_FIN is set to Ano & Mes, giving yyyyMM.
                        Dim GeradorA As New ValdaNoGerarTXTFederalRegistros
                        GeradorA.DT_FIN = Ano & Mes
                        ' Every table returned by the procedure is walked, with its rows in order.
                        For IndiceTabela As Integer = 0 To DadosBlocoA.Tables.Count - 1
                            lblStatus.Text = "Status: Copiando Registros Bloco A"
                            Application.DoEvents()
                            For IndiceLinha As Integer = 0 To DadosBlocoA.Tables(IndiceTabela).Rows.Count - 1
                                Dim RowA As DataRow = DadosBlocoA.Tables(IndiceTabela).Rows(IndiceLinha)
                                RegistroA = RowA("Registro").ToString.Trim
                                ' A001 and A990 are written whatever their inbox. Every other row
                                ' whose CaixaEntrada differs from the current one is skipped.
                                If RegistroA <> "A001" And RegistroA <> "A990" Then
                                    If RowA("CaixaEntrada").ToString.Trim <> CaixaEntrada Then
                                        Continue For
                                    End If
                                End If
                                ' Registers without a branch below leave LinhaBlocoA empty, so
                                ' appending it writes nothing.
                                LinhaBlocoA = ""
                                If RegistroA = "A001" Then
                                    LinhaBlocoA = LinhaBlocoA & "|" & GeradorA.A001(RowA, Nothing) & vbCrLf
                                ElseIf RegistroA = "A010" Then
                                    LinhaBlocoA = LinhaBlocoA & "|" & GeradorA.A010(RowA, Nothing) & vbCrLf
                                ElseIf RegistroA = "A100" Then
                                    ' A100 gets no line break yet, because more fields are
                                    ' appended below. After the leading pipe, indexes 2 to 8 of
                                    ' the split text are read as IND_OPER through NUM_DOC to find
                                    ' the document in Buffer_A100.
                                    LinhaBlocoA = LinhaBlocoA & "|" & GeradorA.A100(RowA, Nothing)
                                    Dim CodigoServico As String = ""
                                    Dim CodItemA170 As String = ""
                                    SQL = "SELECT A170_COD_ITEM as COD_ITEM"
                                    SQL += " FROM Buffer_A100 (NOLOCK)"
                                    SQL += " WHERE  CaixaEntrada =" & Funcoes.aspas(CaixaEntrada)
                                    SQL += " AND    ANO          =" & Funcoes.aspas(Ano)
                                    SQL += " AND    MES          =" & Funcoes.aspas(Mes)
                                    SQL += " AND    IND_OPER     =" & Funcoes.aspas(LinhaBlocoA.Split("|")(2).Trim)
                                    SQL += " AND    IND_EMIT     =" & Funcoes.aspas(LinhaBlocoA.Split("|")(3).Trim)
                                    SQL += " AND    COD_PART     =" & Funcoes.aspas(LinhaBlocoA.Split("|")(4).Trim)
                                    SQL += " AND    COD_SIT      =" & Funcoes.aspas(LinhaBlocoA.Split("|")(5).Trim)
                                    SQL += " AND    SER          =" & Funcoes.aspas(LinhaBlocoA.Split("|")(6).Trim)
                                    SQL += " AND    SUB          =" & Funcoes.aspas(LinhaBlocoA.Split("|")(7).Trim)
                                    SQL += " AND    NUM_DOC      =" & Funcoes.aspas(LinhaBlocoA.Split("|")(8).Trim)
                                    cmd.CommandText = SQL
                                    RS = cmd.ExecuteReader
                                    ' Only the first item's code is used. With no row, CodItemA170
                                    ' stays empty and so does CodigoServico.
                                    If RS.Read Then
                                        CodItemA170 = RS("COD_ITEM").ToString.Trim
                                    End If
                                    RS.Close()
                                    Dim DR_Servico() As DataRow = TodosOsProdutosObj.Tables("ProdutosFederal").Select("Produto=" & Funcoes.aspas(CodItemA170))
                                    If DR_Servico.Length > 0 Then
                                        CodigoServico = DR_Servico(0).Item("CodigoServico").ToString.Trim
                                    End If
                                    ' VL_DOC is written only when VL_ISS is non-zero. Otherwise
                                    ' the field is left empty.
                                    If Funcoes.MyVal(RowA("VL_ISS").ToString.Replace(",", ".")) <> 0 Then
                                        LinhaBlocoA = LinhaBlocoA & RowA("VL_DOC").ToString & "|"
                                    Else
                                        LinhaBlocoA &= "|"
                                    End If
                                    ' ISS rate = VL_ISS / VL_DOC * 100, with two decimals. 50,00
                                    ' over 1000,00 gives 5, printed with the current culture's
                                    ' decimal separator.
                                    Dim AliquotaISS As String = Format(Val(RowA("VL_ISS").ToString.Replace(",", ".")) / Val(RowA("VL_DOC").ToString.Replace(",", ".")) * 100, "#0.00")
                                    LinhaBlocoA = LinhaBlocoA & AliquotaISS & "|"
                                    LinhaBlocoA &= "|"
                                    LinhaBlocoA &= "|"
                                    ' CodigoServico is followed by 22 empty fields, the last one
                                    ' closing the line.
                                    LinhaBlocoA = LinhaBlocoA & CodigoServico & "|"
                                    LinhaBlocoA &= "|"
                                    LinhaBlocoA &= "|"
                                    LinhaBlocoA &= "|"
                                    LinhaBlocoA &= "|"
                                    LinhaBlocoA &= "|"
                                    LinhaBlocoA &= "|"
                                    LinhaBlocoA &= "|"
                                    LinhaBlocoA &= "|"
                                    LinhaBlocoA &= "|"
                                    LinhaBlocoA &= "|"
                                    LinhaBlocoA &= "|"
                                    LinhaBlocoA &= "|"
                                    LinhaBlocoA &= "|"
                                    LinhaBlocoA &= "|"
                                    LinhaBlocoA &= "|"
                                    LinhaBlocoA &= "|"
                                    LinhaBlocoA &= "|"
                                    LinhaBlocoA &= "|"
                                    LinhaBlocoA &= "|"
                                    LinhaBlocoA &= "|"
                                    LinhaBlocoA &= "|"
                                    LinhaBlocoA &= "|" & vbCrLf
                                ElseIf RegistroA = "A110" Then
                                    LinhaBlocoA = LinhaBlocoA & "|" & GeradorA.A110(RowA, Nothing) & vbCrLf
                                ElseIf RegistroA = "A111" Then
                                    LinhaBlocoA = LinhaBlocoA & "|" & GeradorA.A111(RowA, Nothing) & vbCrLf
                                ElseIf RegistroA = "A120" Then
                                    LinhaBlocoA = LinhaBlocoA & "|" & GeradorA.A120(RowA, Nothing) & vbCrLf
                                ElseIf RegistroA = "A170" Then
                                    ' A170 is built directly from the row's columns instead of
                                    ' through GeradorA.
                                    LinhaBlocoA = "|A170"
                                    LinhaBlocoA &= "|" & RowA("NUM_ITEM").ToString.Trim
                                    LinhaBlocoA &= "|" & RowA("COD_ITEM").ToString.Trim
                                    LinhaBlocoA &= "|" & RowA("DESCR_COMPL").ToString.Trim
                                    LinhaBlocoA &= "|" & RowA("VL_ITEM").ToString.Trim
                                    LinhaBlocoA &= "|" & RowA("VL_DESC").ToString.Trim
                                    LinhaBlocoA &= "|" & RowA("NAT_BC_CRED").ToString.Trim
                                    LinhaBlocoA &= "|" & RowA("IND_ORIG_CRED").ToString.Trim
                                    LinhaBlocoA &= "|" & RowA("CST_PIS").ToString.Trim
                                    LinhaBlocoA &= "|" & RowA("NatRecPIS").ToString.Trim
                                    LinhaBlocoA &= "|" & RowA("VL_BC_PIS").ToString.Trim
                                    LinhaBlocoA &= "|" & RowA("ALIQ_PIS").ToString.Trim
                                    LinhaBlocoA &= "|" & RowA("VL_PIS").ToString.Trim
                                    LinhaBlocoA &= "|" & RowA("CST_COFINS").ToString.Trim
                                    LinhaBlocoA &= "|" & RowA("NatRecCOFINS").ToString.Trim
                                    LinhaBlocoA &= "|" & RowA("VL_BC_COFINS").ToString.Trim
                                    LinhaBlocoA &= "|" & RowA("ALIQ_COFINS").ToString.Trim
                                    LinhaBlocoA &= "|" & RowA("VL_COFINS").ToString.Trim & vbCrLf
                                ElseIf RegistroA = "A990" Then
                                    LinhaBlocoA = LinhaBlocoA & "|" & GeradorA.A990(RowA, Nothing) & vbCrLf
                                End If
                                ' No extra line break is added here, because each branch already
                                ' ends its text with one.
                                IO.File.AppendAllText(ArquivoDestino & "01_" & ofd.SafeFileName, LinhaBlocoA, System.Text.Encoding.Default)
                            Next
                        Next
                    End If

                    ' Block F follows the E990 line the same way block A follows 0990. All rows
                    ' except F001 and F990 use the same inbox filter.
                    If DadosLinha(1).Trim() = "E990" Then
                        Dim RegistroF As String = ""
                        SQL = "exec PrTORROREXGadgetFederalList_F "
                        SQL = SQL & "@CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz) & ","
                        SQL = SQL & "@Ano = " & Funcoes.aspas(Ano) & ","
                        SQL = SQL & "@Mes = " & Funcoes.aspas(Mes)
                        cmd.CommandText = SQL
                        Dim DadosBlocoF As New DataSet
                        Dim AdaptadorBlocoF As New OleDbDataAdapter
                        AdaptadorBlocoF.SelectCommand = cmd
                        AdaptadorBlocoF.Fill(DadosBlocoF)
                        Dim LinhaBlocoF As String = ""
                        Dim GeradorF As New ValdaNoGerarTXTFederalRegistros
                        GeradorF.DT_FIN = Ano & Mes
                        For IndiceTabela As Integer = 0 To DadosBlocoF.Tables.Count - 1
                            lblStatus.Text = "Status: Copiando Registros Bloco F"
                            Application.DoEvents()
                            For IndiceLinha As Integer = 0 To DadosBlocoF.Tables(IndiceTabela).Rows.Count - 1
                                Dim RowF As DataRow = DadosBlocoF.Tables(IndiceTabela).Rows(IndiceLinha)
                                RegistroF = RowF("Registro").ToString.Trim
                                If RegistroF <> "F001" And RegistroF <> "F990" Then
                                    If RowF("CaixaEntrada").ToString.Trim <> CaixaEntrada Then
                                        Continue For
                                    End If
                                End If
                                LinhaBlocoF = ""
                                If RegistroF = "F001" Then
                                    LinhaBlocoF = LinhaBlocoF & "|" & GeradorF.F001(RowF, Nothing) & vbCrLf
                                ElseIf RegistroF = "F010" Then
                                    LinhaBlocoF = LinhaBlocoF & "|" & GeradorF.F010(RowF, Nothing) & vbCrLf
                                ElseIf RegistroF = "F100" Then
                                    ' F100 and F120 get an extra trailing pipe after the generated
                                    ' text.
                                    LinhaBlocoF = LinhaBlocoF & "|" & GeradorF.F100(RowF, Nothing) & "|" & vbCrLf
                                ElseIf RegistroF = "F111" Then
                                    LinhaBlocoF = LinhaBlocoF & "|" & GeradorF.F111(RowF, Nothing) & vbCrLf
                                ElseIf RegistroF = "F120" Then
                                    LinhaBlocoF = LinhaBlocoF & "|" & GeradorF.F120(RowF, Nothing) & "|" & vbCrLf
                                ElseIf RegistroF = "F129" Then
                                    LinhaBlocoF = LinhaBlocoF & "|" & GeradorF.F129(RowF, Nothing) & vbCrLf
                                ElseIf RegistroF = "F130" Then
                                    LinhaBlocoF = LinhaBlocoF & "|" & GeradorF.F130(RowF, Nothing) & vbCrLf
                                ElseIf RegistroF = "F139" Then
                                    LinhaBlocoF = LinhaBlocoF & "|" & GeradorF.F139(RowF, Nothing) & vbCrLf
                                ElseIf RegistroF = "F150" Then
                                    LinhaBlocoF = LinhaBlocoF & "|" & GeradorF.F150(RowF, Nothing) & vbCrLf
                                ElseIf RegistroF = "F200" Then
                                    LinhaBlocoF = LinhaBlocoF & "|" & GeradorF.F200(RowF, Nothing) & vbCrLf
                                ElseIf RegistroF = "F205" Then
                                    LinhaBlocoF = LinhaBlocoF & "|" & GeradorF.F205(RowF, Nothing) & vbCrLf
                                ElseIf RegistroF = "F210" Then
                                    LinhaBlocoF = LinhaBlocoF & "|" & GeradorF.F210(RowF, Nothing) & vbCrLf
                                ElseIf RegistroF = "F211" Then
                                    LinhaBlocoF = LinhaBlocoF & "|" & GeradorF.F211(RowF, Nothing) & vbCrLf
                                ElseIf RegistroF = "F600" Then
                                    LinhaBlocoF = LinhaBlocoF & "|" & GeradorF.F600(RowF, Nothing) & vbCrLf
                                ElseIf RegistroF = "F700" Then
                                    LinhaBlocoF = LinhaBlocoF & "|" & GeradorF.F700(RowF, Nothing) & vbCrLf
                                ElseIf RegistroF = "F990" Then
                                    LinhaBlocoF = LinhaBlocoF & "|" & GeradorF.F990(RowF, Nothing) & vbCrLf
                                End If
                                IO.File.AppendAllText(ArquivoDestino & "01_" & ofd.SafeFileName, LinhaBlocoF, System.Text.Encoding.Default)
                            Next
                        Next
                    End If

' Target for lines that must not be written, or that must skip the remaining steps. The loop then
' reads the next line.
PROXIMO_REGISTRO:
                Loop
' Reached by the 9999 jump, and also when the file ends without a 9999 line.
FECHAR_LEITURA:
                MyStreamLeitura.Close()
            Finally
                ' Runs even when the second pass throws, so the input file is released.
                If MyStreamLeitura IsNot Nothing Then
                    CType(MyStreamLeitura, IDisposable).Dispose()
                End If
            End Try

            ' Depois marks the end of processing for the final message.
            Depois = Now
            ' "(s) " is added only when more than one file was requested.
            Registros = "Arquivo" & IIf(CInt(txtQtdeDeArquivosCriados.Text) > 1, "(s) ", "")
            Registros = Registros & " criado" & IIf(CInt(txtQtdeDeArquivosCriados.Text) > 1, "(s) ", "")
            Registros &= " com sucesso: "
            ' Only files that exist are listed, so a planned file that received no line does not
            ' appear.
            For I As Integer = 0 To CInt(txtQtdeDeArquivosCriados.Text) - 1
                If System.IO.File.Exists(ArquivoDestino & Format(I + 1, "00") & "_" & ofd.SafeFileName) Then
                    Registros &= ArquivoDestino & Format(I + 1, "00") & "_" & ofd.SafeFileName & vbCrLf
                End If
            Next
            MsgBox(Registros & vbCrLf & "Data/Hora início do processo : " & Antes & vbCrLf & "Data/Hora final do processo : " & Depois & vbCrLf, MsgBoxStyle.Exclamation, "MENSAGEM")

            ' Same logging conditions as for the delete failure. Here StatusComplemento is set
            ' first and an empty message is passed.
            If MySettingsEstaServidorHistorico <> "S" Then
                If TSPED = "S" Then
                    Dim Malote As New TSPEDMalote(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
                    Malote.StatusComplemento = "CONTMATIC_PVA (DOC FISCAL) | "
                    Malote.ProcessarMaloteEntrega(CaixaEntrada, txtPeriodoDe.Value.Year, Format(Val(txtPeriodoDe.Value.Month), "00"), "INTF", "", MySettingsUsuarioLogin)
                End If
            End If

            ' Stops the timer started before the buffer queries.
            Crono.Stop()

        End If

    End Sub

End Class
