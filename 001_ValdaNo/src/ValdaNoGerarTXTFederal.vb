Imports System.Data.OleDb
Imports System.IO
Imports System.Text
Imports TORROREXFuncoes

''' <summary>
''' Produces a pipe-delimited text file with one record per line, grouped in blocks 0, A, C, D, F,
''' M, P, 1 and 9. GeraLinhasBloco is called once per block and appends the rows returned by that
''' block's stored procedure. MontaArquivoSemMovimento writes a whole file in one pass, mostly from
''' fixed text with computed counts. Every record line starts with "|" and the record code, then the
''' formatted fields, and ends with CRLF.
''' </summary>
Public Class ValdaNoGerarTXTFederal


    ''' <summary>
    ''' Shared helper whose aspas call formats every value that is concatenated into the SQL text
    ''' built by the methods below.
    ''' </summary>
    Dim Funcoes As TORROREXFuncoes.TORROREXMonitorFuncoes = New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' Only local processing changes anything. It points both output folders held in the shared
    ''' Diversos members at C:\Temp, so later DeletaArquivo and remote-mode GeraLinhasBloco calls
    ''' build their paths from that folder. When the flag is False, whatever paths Diversos already
    ''' holds stay in place.
    ''' </summary>
    Public Sub New(ByVal ProcessamentoLocal As Boolean)
        Dim PathArquivosGerados As String

        If ProcessamentoLocal = True Then
            PathArquivosGerados = "C:\Temp"
            ' The folder is created on first use so that later File.AppendAllText calls do not
            ' fail on a missing directory. CreateDirectory would also succeed if the folder
            ' already existed.
            If System.IO.Directory.Exists(PathArquivosGerados) = False Then
                System.IO.Directory.CreateDirectory(PathArquivosGerados)
            End If
            Diversos.PathGeracaoArquivoPVAFederal = PathArquivosGerados
            Diversos.PathGeracaoArquivoPVASefaz = PathArquivosGerados
        End If

    End Sub
    ''' <summary>
    ''' Returns True when the file did not exist or was deleted. It returns False only when Exists
    ''' or Delete throws, and then msgErroRetorno names the full path. The path always comes from
    ''' PathGeracaoArquivoPVAFederal joined with the name, whatever ProcessamentoLocal says.
    ''' </summary>
    Public Function DeletaArquivo(ByVal NomeParaArquivoPVA As String, ByRef msgErroRetorno As String, ByVal ProcessamentoLocal As Boolean) As Boolean

        Dim ret As Boolean = False

        Dim PathEnderecoArquivoPVA As String

        ' Joined with a single backslash. For example, folder "C:\Temp" and name "x.txt" give
        ' "C:\Temp\x.txt", so the folder must not end with a backslash of its own.
        PathEnderecoArquivoPVA = Diversos.PathGeracaoArquivoPVAFederal & "\" & NomeParaArquivoPVA

        Try

            If File.Exists(PathEnderecoArquivoPVA) Then
                File.Delete(PathEnderecoArquivoPVA)
            End If

            ret = True

        Catch ex As Exception
            ' msgErroRetorno is written only on failure and is left as the caller passed it on
            ' success, so callers must check the Boolean result rather than the message.
            msgErroRetorno = "Mensagem: Erro ao Excluir o Arquivo " + PathEnderecoArquivoPVA
        End Try

        Return (ret)

    End Function
    ''' <summary>
    ''' Generates one block per call and appends its lines to the output file. The call for "0"
    ''' deletes any old file and the call for "9" counts what the file already holds, so blocks must
    ''' be requested in file order, starting with 0 and ending with 9. TotalRegistros is ByRef and
    ''' only ever increased here, so it accumulates across the calls for one file. The result is
    ''' True only when the whole block was written. Any other Bloco value leaves SQL empty, and
    ''' ExecuteReader then throws, which the generic Catch turns into a False result with a message.
    ''' </summary>
    Public Function GeraLinhasBloco(ByVal ServidorLocalRemoto As String,
                                    ByVal ConnectionStringDB As String,
                                    ByVal NomeParaArquivoPVA As String,
                                    ByVal CaixaEntradaMatriz As String,
                                    ByVal Ano As String,
                                    ByVal Mes As String,
                                    ByVal Bloco As String,
                                    ByRef TotalRegistros As Long,
                                    ByRef msgErroRetorno As String,
                                    ByVal TIPO_ESCRIT As String,
                                    ByVal IND_SIT_ESP As String,
                                    ByVal NUM_REC_ANTERIOR As String,
                                    ByVal COD_VER As String,
                                    ByVal NOME As String,
                                    ByVal CPF As String,
                                    ByVal CRC As String,
                                    ByVal CNPJ As String,
                                    ByVal CEP As String,
                                    ByVal ENDERECO As String,
                                    ByVal NUM As String,
                                    ByVal COMPL As String,
                                    ByVal BAIRRO As String,
                                    ByVal FONE As String,
                                    ByVal FAX As String,
                                    ByVal EMAIL As String,
                                    ByVal LimparCOD_CTA As String,
                                    ByVal COD_MUN As String,
                                    ByVal ProcessamentoLocal As Boolean) As Boolean


        Dim SQL As String

        Dim PathEnderecoArquivoPVA As String = ""

        ' The meaning of NomeParaArquivoPVA depends on the mode. Remotely it is a file name placed
        ' in the Federal output folder; locally it is used as the full path exactly as passed.
        If ProcessamentoLocal = False Then
            PathEnderecoArquivoPVA = Diversos.PathGeracaoArquivoPVAFederal & "\" & NomeParaArquivoPVA
        Else
            PathEnderecoArquivoPVA = NomeParaArquivoPVA
        End If

        Dim ret As Boolean = False
        Dim DB As OleDbConnection = New OleDbConnection
        Dim cmd As OleDbCommand = New OleDbCommand
        Dim rd As OleDbDataReader

        Dim GeradorRegistros As TORROREXFuncoes.ValdaNoGerarTXTFederalRegistros

        Dim Registro As String

        SQL = ""
        Try
            DB.ConnectionString = ConnectionStringDB
            cmd.Connection = DB
            ' A CommandTimeout of 0 lets the procedure and TotalizaRegistrosGeral's statements run
            ' with no time limit. The same command object is handed to TotalizaRegistrosGeral, so
            ' that method inherits both the connection and this setting.
            cmd.CommandTimeout = 0

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            Dim Registro1 As String = ""

            ' A new formatter is created on every call, so CODVER, DT_FIN and LimparCOD_CTA set
            ' further down never carry over from an earlier block.
            GeradorRegistros = New TORROREXFuncoes.ValdaNoGerarTXTFederalRegistros

            ' Block 0 is the only branch that removes an existing file. Every write below appends,
            ' so without this step a rerun would add a second copy after the old content.
            If Bloco = "0" Then


                Try
                    If File.Exists(PathEnderecoArquivoPVA) Then
                        File.Delete(PathEnderecoArquivoPVA)
                    End If
                Catch ex As Exception
                    ' The original exception is replaced by one carrying only the path. The outer
                    ' generic Catch then returns it as "Mensagem: Erro ao Excluir o Arquivo ..."
                    ' with a False result.
                    Throw New Exception("Erro ao Excluir o Arquivo " + PathEnderecoArquivoPVA)
                End Try

                ' Only block 0 receives the header and contact arguments. CNPJ, FONE and FAX are
                ' sent as empty values whatever the caller passes, and CEP loses its hyphens, so
                ' "12345-678" is sent as "12345678".
                SQL = "exec PrTORROREXGadgetFederalList_0 "

                SQL = SQL + "@CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz) & ","
                SQL = SQL + "@Ano = " & Funcoes.aspas(Ano) & ","
                SQL = SQL + "@Mes = " & Funcoes.aspas(Mes) & ","
                SQL = SQL + "@TIPO_ESCRIT	= " & Funcoes.aspas(TIPO_ESCRIT) & ","
                SQL = SQL + "@IND_SIT_ESP	= " & Funcoes.aspas(IND_SIT_ESP) & ","
                SQL = SQL + "@NUM_REC_ANTERIOR= " & Funcoes.aspas(NUM_REC_ANTERIOR) & ","
                SQL = SQL + "@COD_VER = " & Funcoes.aspas(COD_VER) & ","
                SQL = SQL + "@NOME		= " & Funcoes.aspas(NOME) & ","
                SQL = SQL + "@CPF		= " & Funcoes.aspas(CPF) & ","
                SQL = SQL + "@CRC		= " & Funcoes.aspas(CRC) & ","
                SQL = SQL + "@CNPJ		= " & Funcoes.aspas("") & ","
                SQL = SQL + "@CEP		= " & Funcoes.aspas(CEP.Replace("-", "")) & ","
                SQL = SQL + "@ENDERECO  = " & Funcoes.aspas(ENDERECO) & ","
                SQL = SQL + "@NUM		= " & Funcoes.aspas(NUM) & ","
                SQL = SQL + "@COMPL		= " & Funcoes.aspas(COMPL) & ","
                SQL = SQL + "@BAIRRO	= " & Funcoes.aspas(BAIRRO) & ","
                SQL = SQL + "@FONE		= " & Funcoes.aspas("") & ","
                SQL = SQL + "@FAX		= " & Funcoes.aspas("") & ","
                SQL = SQL + "@EMAIL		= " & Funcoes.aspas(EMAIL) & ","
                SQL = SQL + "@COD_MUN	= " & Funcoes.aspas(COD_MUN) & ","
                SQL = SQL + "@LimparCOD_CTA	= " & Funcoes.aspas(LimparCOD_CTA)

            ElseIf Bloco = "A" Then

                ' Blocks A, C, D, F, M and P all call their own procedure with the same four
                ' arguments: CaixaEntradaMatriz, Ano, Mes and COD_VER.
                SQL = "exec PrTORROREXGadgetFederalList_A "

                SQL = SQL + "@CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz) & ","
                SQL = SQL + "@Ano = " & Funcoes.aspas(Ano) & ","
                SQL = SQL + "@Mes = " & Funcoes.aspas(Mes) & ","
                SQL = SQL + "@COD_VER = " & Funcoes.aspas(COD_VER)

            ElseIf Bloco = "C" Then

                SQL = "exec PrTORROREXGadgetFederalList_C "

                SQL = SQL + "@CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz) & ","
                SQL = SQL + "@Ano = " & Funcoes.aspas(Ano) & ","
                SQL = SQL + "@Mes = " & Funcoes.aspas(Mes) & ","
                SQL = SQL + "@COD_VER = " & Funcoes.aspas(COD_VER)


            ElseIf Bloco = "D" Then

                SQL = "exec PrTORROREXGadgetFederalList_D "

                SQL = SQL + "@CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz) & ","
                SQL = SQL + "@Ano = " & Funcoes.aspas(Ano) & ","
                SQL = SQL + "@Mes = " & Funcoes.aspas(Mes) & ","
                SQL = SQL + "@COD_VER = " & Funcoes.aspas(COD_VER)


            ElseIf Bloco = "F" Then

                SQL = "exec PrTORROREXGadgetFederalList_F "

                SQL = SQL + "@CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz) & ","
                SQL = SQL + "@Ano = " & Funcoes.aspas(Ano) & ","
                SQL = SQL + "@Mes = " & Funcoes.aspas(Mes) & ","
                SQL = SQL + "@COD_VER = " & Funcoes.aspas(COD_VER)

            ElseIf Bloco = "M" Then

                SQL = "exec PrTORROREXGadgetFederalList_M "

                SQL = SQL + "@CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz) & ","
                SQL = SQL + "@Ano = " & Funcoes.aspas(Ano) & ","
                SQL = SQL + "@Mes = " & Funcoes.aspas(Mes) & ","
                SQL = SQL + "@COD_VER = " & Funcoes.aspas(COD_VER)

            ElseIf Bloco = "P" Then

                SQL = "exec PrTORROREXGadgetFederalList_P "

                SQL = SQL + "@CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz) & ","
                SQL = SQL + "@Ano = " & Funcoes.aspas(Ano) & ","
                SQL = SQL + "@Mes = " & Funcoes.aspas(Mes) & ","
                SQL = SQL + "@COD_VER = " & Funcoes.aspas(COD_VER)

            ElseIf Bloco = "1" Then

                SQL = "exec PrTORROREXGadgetFederalList_1 "

                ' Block 1 receives only the first eight characters of CaixaEntradaMatriz. For
                ' example, "12345678000199" is sent as "12345678", so the procedure works on every
                ' identifier sharing that prefix.
                SQL = SQL + "@CaixaEntradaMatriz = " & Funcoes.aspas(Mid(CaixaEntradaMatriz, 1, 8)) & " ,"

                SQL = SQL + "@Ano = " & Funcoes.aspas(Ano) & ","
                SQL = SQL + "@Mes = " & Funcoes.aspas(Mes) & ","
                SQL = SQL + "@COD_VER = " & Funcoes.aspas(COD_VER)

            ElseIf Bloco = "9" Then

                ' Before the block 9 procedure runs, the R9900, R9990 and R9999 tables are rebuilt
                ' from the lines already in the file. The counts therefore cover only blocks
                ' written by earlier calls plus the three block 9 codes seeded there. If this
                ' throws, the procedure is never executed and the method returns False.
                TotalizaRegistrosGeral(DB, cmd, PathEnderecoArquivoPVA, CaixaEntradaMatriz, Ano, Mes)

                SQL = "exec PrTORROREXGadgetFederalList_9 "

                SQL = SQL + "@CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz) & ","
                SQL = SQL + "@Ano = " & Funcoes.aspas(Ano) & ","
                SQL = SQL + "@Mes = " & Funcoes.aspas(Mes) & ","
                SQL = SQL + "@COD_VER = " & Funcoes.aspas(COD_VER)

            End If

            cmd.CommandText = SQL
            cmd.CommandTimeout = 0

            ' The procedure may return several result sets. The loops below drain each one in turn
            ' through this single reader.
            rd = cmd.ExecuteReader

            Registro = ""

            GeradorRegistros.CODVER = COD_VER
            ' DT_FIN is the year string followed by the month string; for example, Ano "2020" and
            ' Mes "01" give "202001". No day is added.
            GeradorRegistros.DT_FIN = Ano + Mes
            GeradorRegistros.LimparCOD_CTA = LimparCOD_CTA

            ' Walks every result set the procedure returns, calling NextResult after each one. It
            ' stops once the reader reports no visible columns, which also ends the loop early if
            ' a result set has no columns.
            While Not rd.VisibleFieldCount = 0

                While rd.Read

                    ' Every result set must expose a column named Registro holding the record
                    ' code. Its value is trimmed and matched exactly, and case-sensitively,
                    ' against the codes below.
                    Registro1 = rd.Item("Registro").ToString.Trim
                    Registro = ""

                    ' Each chain below tests one block's codes, and every code appears in only one
                    ' chain, so at most one line is built per row. The formatter receives Nothing
                    ' for the row and the live reader, so it must read the current row from rd. A
                    ' code found in no chain leaves Registro empty, and nothing is appended.
                    If Registro1 = "0000" Then

                        Registro &= "|" & GeradorRegistros.R_0000(Nothing, rd) & vbCrLf


                    ElseIf Registro1 = "0001" Then

                        Registro &= "|" & GeradorRegistros.R_0001(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "0100" Then

                        Registro &= "|" & GeradorRegistros.R_0100(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "0110" Then

                        Registro &= "|" & GeradorRegistros.R_0110(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "0111" Then

                        Registro &= "|" & GeradorRegistros.R_0111(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "0120" Then

                        Registro &= "|" & GeradorRegistros.R_0120(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "0140" Then

                        Registro &= "|" & GeradorRegistros.R_0140(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "0145" Then

                        Registro &= "|" & GeradorRegistros.R_0145(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "0150" Then

                        Registro &= "|" & GeradorRegistros.R_0150(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "0190" Then

                        Registro &= "|" & GeradorRegistros.R_0190(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "0200" Then

                        Registro &= "|" & GeradorRegistros.R_0200(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "0205" Then

                        Registro &= "|" & GeradorRegistros.R_0205(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "0206" Then

                        Registro &= "|" & GeradorRegistros.R_0206(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "0208" Then

                        Registro &= "|" & GeradorRegistros.R_0208(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "0400" Then

                        Registro &= "|" & GeradorRegistros.R_0400(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "0450" Then

                        Registro &= "|" & GeradorRegistros.R_0450(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "0500" Then

                        Registro &= "|" & GeradorRegistros.R_0500(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "0600" Then

                        Registro &= "|" & GeradorRegistros.R_0600(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "0900" Then

                        Registro &= "|" & GeradorRegistros.R_0900(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "0990" Then

                        Registro &= "|" & GeradorRegistros.R_0990(Nothing, rd) & vbCrLf


                    End If

                    ' A chain handles block A codes. Like every chain here, each line is "|" plus
                    ' the formatter output plus CRLF.
                    If Registro1 = "A001" Then

                        Registro &= "|" & GeradorRegistros.A001(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "A010" Then

                        Registro &= "|" & GeradorRegistros.A010(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "A100" Then

                        Registro &= "|" & GeradorRegistros.A100(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "A110" Then

                        Registro &= "|" & GeradorRegistros.A110(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "A111" Then

                        Registro &= "|" & GeradorRegistros.A111(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "A120" Then

                        Registro &= "|" & GeradorRegistros.A120(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "A170" Then

                        Registro &= "|" & GeradorRegistros.A170(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "A990" Then

                        Registro &= "|" & GeradorRegistros.A990(Nothing, rd) & vbCrLf

                    End If


                    ' C chain. C190 and C195 are formatted by C190F and C195F. C601F is matched
                    ' only when the procedure sends the code with the trailing F.
                    If Registro1 = "C001" Then

                        Registro &= "|" & GeradorRegistros.C001(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C010" Then

                        Registro &= "|" & GeradorRegistros.C010(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C100" Then

                        Registro &= "|" & GeradorRegistros.C100(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C110" Then

                        Registro &= "|" & GeradorRegistros.C110(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C111" Then

                        Registro &= "|" & GeradorRegistros.C111(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C120" Then

                        Registro &= "|" & GeradorRegistros.C120(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C170" Then

                        Registro &= "|" & GeradorRegistros.C170(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C175" Then

                        Registro &= "|" & GeradorRegistros.C175(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C180" Then

                        Registro &= "|" & GeradorRegistros.C180(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C181" Then

                        Registro &= "|" & GeradorRegistros.C181(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C185" Then

                        Registro &= "|" & GeradorRegistros.C185(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C190" Then

                        ' Code C190 is routed to the C190F formatter, not to a C190 method.
                        Registro &= "|" & GeradorRegistros.C190F(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C191" Then

                        Registro &= "|" & GeradorRegistros.C191(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C195" Then

                        Registro &= "|" & GeradorRegistros.C195F(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C198" Then

                        Registro &= "|" & GeradorRegistros.C198(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C199" Then

                        Registro &= "|" & GeradorRegistros.C199(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C380" Then

                        Registro &= "|" & GeradorRegistros.C380(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C381" Then

                        Registro &= "|" & GeradorRegistros.C381(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C385" Then

                        Registro &= "|" & GeradorRegistros.C385(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C395" Then

                        Registro &= "|" & GeradorRegistros.C395(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C396" Then

                        Registro &= "|" & GeradorRegistros.C396(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C400" Then

                        Registro &= "|" & GeradorRegistros.C400(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C405" Then

                        Registro &= "|" & GeradorRegistros.C405(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C481" Then

                        Registro &= "|" & GeradorRegistros.C481(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C485" Then

                        Registro &= "|" & GeradorRegistros.C485(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C489" Then

                        Registro &= "|" & GeradorRegistros.C489(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C490" Then

                        Registro &= "|" & GeradorRegistros.C490F(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C491" Then

                        Registro &= "|" & GeradorRegistros.C491(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C495" Then

                        Registro &= "|" & GeradorRegistros.C495(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C499" Then

                        Registro &= "|" & GeradorRegistros.C499(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C500" Then

                        Registro &= "|" & GeradorRegistros.C500(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C501" Then

                        Registro &= "|" & GeradorRegistros.C501(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C505" Then

                        Registro &= "|" & GeradorRegistros.C505(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C509" Then

                        Registro &= "|" & GeradorRegistros.C509(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C600" Then

                        Registro &= "|" & GeradorRegistros.C600(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C601F" Then

                        ' The procedure must return the code literally as "C601F" for this branch
                        ' to match; a plain "C601" falls through every chain.
                        Registro &= "|" & GeradorRegistros.C601F(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C605" Then

                        Registro &= "|" & GeradorRegistros.C605(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C609" Then

                        Registro &= "|" & GeradorRegistros.C609(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C800" Then

                        Registro &= "|" & GeradorRegistros.C800(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C860" Then

                        Registro &= "|" & GeradorRegistros.C860(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C870" Then

                        Registro &= "|" & GeradorRegistros.C870(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C880" Then

                        Registro &= "|" & GeradorRegistros.C880(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "C990" Then

                        Registro &= "|" & GeradorRegistros.C990(Nothing, rd) & vbCrLf

                    End If


                    ' D chain. D350F and D600F are matched only when the Registro value carries
                    ' the trailing F; the other D codes are plain four-character codes.
                    If Registro1 = "D001" Then

                        Registro &= "|" & GeradorRegistros.D001(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "D010" Then

                        Registro &= "|" & GeradorRegistros.D010(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "D100" Then

                        Registro &= "|" & GeradorRegistros.D100(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "D101" Then

                        Registro &= "|" & GeradorRegistros.D101(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "D105" Then

                        Registro &= "|" & GeradorRegistros.D105(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "D110" Then

                        Registro &= "|" & GeradorRegistros.D110(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "D111" Then

                        Registro &= "|" & GeradorRegistros.D111(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "D200" Then

                        Registro &= "|" & GeradorRegistros.D200(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "D201" Then

                        Registro &= "|" & GeradorRegistros.D201(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "D205" Then

                        Registro &= "|" & GeradorRegistros.D205(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "D209" Then

                        Registro &= "|" & GeradorRegistros.D209(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "D300" Then

                        Registro &= "|" & GeradorRegistros.D300(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "D309" Then

                        Registro &= "|" & GeradorRegistros.D309(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "D350F" Then

                        Registro &= "|" & GeradorRegistros.D350F(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "D359" Then

                        Registro &= "|" & GeradorRegistros.D359(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "D500" Then

                        Registro &= "|" & GeradorRegistros.D500(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "D501" Then

                        Registro &= "|" & GeradorRegistros.D501(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "D505" Then

                        Registro &= "|" & GeradorRegistros.D505(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "D509" Then

                        Registro &= "|" & GeradorRegistros.D509(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "D600F" Then

                        Registro &= "|" & GeradorRegistros.D600F(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "D601" Then

                        Registro &= "|" & GeradorRegistros.D601(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "D605" Then

                        Registro &= "|" & GeradorRegistros.D605(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "D609" Then

                        Registro &= "|" & GeradorRegistros.D609(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "D990" Then

                        Registro &= "|" & GeradorRegistros.D990(Nothing, rd) & vbCrLf

                    End If

                    ' F chain. Every F code here is routed to the formatter of the same name.
                    If Registro1 = "F001" Then

                        Registro &= "|" & GeradorRegistros.F001(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "F010" Then

                        Registro &= "|" & GeradorRegistros.F010(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "F100" Then

                        Registro &= "|" & GeradorRegistros.F100(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "F111" Then

                        Registro &= "|" & GeradorRegistros.F111(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "F120" Then

                        Registro &= "|" & GeradorRegistros.F120(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "F129" Then

                        Registro &= "|" & GeradorRegistros.F129(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "F130" Then

                        Registro &= "|" & GeradorRegistros.F130(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "F139" Then

                        Registro &= "|" & GeradorRegistros.F139(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "F150" Then

                        Registro &= "|" & GeradorRegistros.F150(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "F200" Then

                        Registro &= "|" & GeradorRegistros.F200(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "F205" Then

                        Registro &= "|" & GeradorRegistros.F205(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "F210" Then

                        Registro &= "|" & GeradorRegistros.F210(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "F211" Then

                        Registro &= "|" & GeradorRegistros.F211(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "F600" Then

                        Registro &= "|" & GeradorRegistros.F600(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "F700" Then

                        Registro &= "|" & GeradorRegistros.F700(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "F800" Then

                        Registro &= "|" & GeradorRegistros.F800(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "F990" Then

                        Registro &= "|" & GeradorRegistros.F990(Nothing, rd) & vbCrLf

                    End If

                    ' M chain. The listed M codes each have their own formatter.
                    If Registro1 = "M001" Then

                        Registro &= "|" & GeradorRegistros.M001(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M100" Then

                        Registro &= "|" & GeradorRegistros.M100(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M105" Then

                        Registro &= "|" & GeradorRegistros.M105(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M110" Then

                        Registro &= "|" & GeradorRegistros.M110(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M115" Then

                        Registro &= "|" & GeradorRegistros.M115(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M200" Then

                        Registro &= "|" & GeradorRegistros.M200(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M205" Then

                        Registro &= "|" & GeradorRegistros.M205(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M210" Then

                        Registro &= "|" & GeradorRegistros.M210(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M211" Then

                        Registro &= "|" & GeradorRegistros.M211(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M215" Then

                        Registro &= "|" & GeradorRegistros.M215(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M220" Then

                        Registro &= "|" & GeradorRegistros.M220(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M225" Then

                        Registro &= "|" & GeradorRegistros.M225(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M230" Then

                        Registro &= "|" & GeradorRegistros.M230(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M300" Then

                        Registro &= "|" & GeradorRegistros.M300(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M350" Then

                        Registro &= "|" & GeradorRegistros.M350(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M400" Then

                        Registro &= "|" & GeradorRegistros.M400(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M410" Then

                        Registro &= "|" & GeradorRegistros.M410(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M500" Then

                        Registro &= "|" & GeradorRegistros.M500(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M505" Then

                        Registro &= "|" & GeradorRegistros.M505(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M510" Then

                        Registro &= "|" & GeradorRegistros.M510(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M515" Then

                        Registro &= "|" & GeradorRegistros.M515(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M600" Then

                        Registro &= "|" & GeradorRegistros.M600(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M605" Then

                        Registro &= "|" & GeradorRegistros.M605(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M610" Then

                        Registro &= "|" & GeradorRegistros.M610(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M611" Then

                        Registro &= "|" & GeradorRegistros.M611(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M615" Then

                        Registro &= "|" & GeradorRegistros.M615(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M620" Then

                        Registro &= "|" & GeradorRegistros.M620(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M625" Then

                        Registro &= "|" & GeradorRegistros.M625(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M630" Then

                        Registro &= "|" & GeradorRegistros.M630(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M700" Then

                        Registro &= "|" & GeradorRegistros.M700(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M800" Then

                        Registro &= "|" & GeradorRegistros.M800(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M810" Then

                        Registro &= "|" & GeradorRegistros.M810(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "M990" Then

                        Registro &= "|" & GeradorRegistros.M990(Nothing, rd) & vbCrLf

                    End If

                    ' P chain: opening P001, P010, P100, P200 and closing P990.
                    If Registro1 = "P001" Then

                        Registro &= "|" & GeradorRegistros.P001(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "P010" Then

                        Registro &= "|" & GeradorRegistros.P010(Nothing, rd) & vbCrLf


                    ElseIf Registro1 = "P100" Then

                        Registro &= "|" & GeradorRegistros.P100(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "P200" Then

                        Registro &= "|" & GeradorRegistros.P200(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "P990" Then

                        Registro &= "|" & GeradorRegistros.P990(Nothing, rd) & vbCrLf

                    End If

                    ' Block 1 codes use formatters prefixed with R_, because a member name cannot
                    ' begin with a digit.
                    If Registro1 = "1001" Then

                        Registro &= "|" & GeradorRegistros.R_1001(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "1010" Then

                        Registro &= "|" & GeradorRegistros.R_1010(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "1011" Then

                        Registro &= "|" & GeradorRegistros.R_1011(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "1050" Then

                        Registro &= "|" & GeradorRegistros.R_1050(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "1100" Then

                        Registro &= "|" & GeradorRegistros.R_1100(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "1300" Then

                        Registro &= "|" & GeradorRegistros.R_1300(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "1500" Then

                        Registro &= "|" & GeradorRegistros.R_1500(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "1700" Then

                        Registro &= "|" & GeradorRegistros.R_1700(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "1990" Then

                        Registro &= "|" & GeradorRegistros.R_1990(Nothing, rd) & vbCrLf

                    End If

                    ' Block 9 codes. 9900, 9990 and 9999 are routed to the F-suffixed formatters
                    ' R_9900F, R_9990F and R_9999F.
                    If Registro1 = "9001" Then

                        Registro &= "|" & GeradorRegistros.R_9001(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "9900" Then

                        Registro &= "|" & GeradorRegistros.R_9900F(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "9990" Then

                        Registro &= "|" & GeradorRegistros.R_9990F(Nothing, rd) & vbCrLf

                    ElseIf Registro1 = "9999" Then

                        Registro &= "|" & GeradorRegistros.R_9999F(Nothing, rd) & vbCrLf

                    End If

                    ' The file is opened and closed for every row. Each line is written with
                    ' Encoding.Default, the same encoding TotalizaRegistrosGeral uses to read the
                    ' file back.
                    File.AppendAllText(PathEnderecoArquivoPVA, Registro, System.Text.Encoding.Default)

                    ' The count rises for every row read, including rows whose code matched no
                    ' chain and so wrote nothing.
                    TotalRegistros = TotalRegistros + 1

                End While

                ' The Boolean returned by NextResult is not tested. The outer While ends the loop
                ' through VisibleFieldCount instead.
                rd.NextResult()

            End While

            rd.Close()
            ' ret becomes True only after every result set has been consumed without an exception.
            ret = True

        Catch exRDB As System.Data.OleDb.OleDbException

            Dim msgErro As String = exRDB.Message

            ' A message containing DBNETLIB, checked in upper case, gets a connection-lost
            ' explanation placed before the original text. Any other database message is passed on
            ' unchanged apart from the prefix.
            If exRDB.Message.ToUpper.IndexOf("DBNETLIB") >= 0 Then
                msgErro = "Mensagem do Banco de Dados: " &
                        "Sua Conexão INTERNET com o Banco de Dados Foi Momentaneamente Perdida e/ou Interrompida! " &
                        "Se persistir chame o Administrador da Rede ou seu Provedor." & vbCrLf _
                + exRDB.Message
            End If

            msgErroRetorno = "Mensagem do Banco de Dados: " + msgErro

        Catch ex As Exception

            Dim msgErro As String = ex.Message

            If ex.Message.ToUpper.IndexOf("DBNETLIB") >= 0 Then
                msgErro = "Mensagem do Banco de Dados: " &
                          "Sua Conexão INTERNET com o Banco de Dados Foi Momentaneamente Perdida e/ou Interrompida! " &
                          "Se persistir chame o Administrador da Rede ou seu Provedor." & vbCrLf _
               + ex.Message
            End If

            ' Non-database failures, including the file-deletion and block 9 totalling exceptions,
            ' reach the caller here with the "Mensagem: " prefix.
            msgErroRetorno = "Mensagem: " + msgErro

        Finally

            ' The connection is closed on every exit path. Closing it also ends the session that
            ' owned TotalizaRegistrosGeral's temporary table.
            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

        Return (ret)


    End Function

    ''' <summary>
    ''' Rebuilds the block 9 counting tables from the file written so far. It reads the record code
    ''' of every line, counts lines per code in a temporary table, and derives the 9900, 9990 and
    ''' 9999 rows from those counts. The caller must have opened DB and must run block 9's own
    ''' procedure only afterwards. Any failure is rethrown with its message only.
    ''' </summary>
    Private Function TotalizaRegistrosGeral(ByRef DB As OleDbConnection, ByRef cmd As OleDbCommand, ByVal PathArquivoGeracao As String, ByVal CaixaEntradaMatriz As String, ByVal Ano As String, ByVal Mes As String) As Boolean

        Dim SQL As String = ""
        Dim ret As Boolean = False
        Dim sr As StreamReader = Nothing

        Try

            ' All three statements run in one batch. They remove every earlier row for this
            ' CaixaEntradaMatriz, whatever Ano and Mes those rows carry, before new rows tagged
            ' with the current period are inserted.
            SQL = "delete R9900 "
            SQL = SQL & " where CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz)

            SQL = SQL & " delete R9990 "
            SQL = SQL & " where CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz)

            SQL = SQL & " delete R9999 "
            SQL = SQL & " where CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz)

            cmd.CommandTimeout = 0
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' This is a session temporary table on the caller's open connection. It must be
            ' created by the same connection that runs the inserts and the grouping query below.
            SQL = "create table #totReg (Registros varchar(10) )"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()


            SQL = "insert into #totReg (Registros) values "

            Dim vSqlRegistro As String = ""

            ' Codes 9001, 9990 and 9999 are seeded once each because those lines are not yet in
            ' the file when this runs. The 9900 count is added separately further down.
            cmd.CommandText = SQL + "('9001'),('9990'),('9999')"
            cmd.ExecuteNonQuery()

            sr = New StreamReader(PathArquivoGeracao, System.Text.Encoding.Default)
            Dim TotReg As Long = 0
            Dim Linha As String

            ' Reads one line ahead. The loop then adds the held line and reads the next, so when
            ' EndOfStream turns True the last line is still held in Linha and is handled after the
            ' loop.
            Linha = sr.ReadLine()

            Do Until sr.EndOfStream

                TotReg = TotReg + 1

                ' Characters 2 to 5 of a line are the record code after the leading pipe; for
                ' example, "|C100|..." gives "C100". Each code becomes one "('code')," row
                ' constructor.
                vSqlRegistro &= "(" & Funcoes.aspas(Mid(Linha, 2, 4)) & "),"
                ' Flushes every 999 rows, staying under SQL Server's limit of 1000 row
                ' constructors in one VALUES list. The trailing comma is cut off before the
                ' statement is run.
                If (TotReg Mod 999 = 0) And (TotReg <> 0) Then

                    vSqlRegistro = vSqlRegistro.Substring(0, vSqlRegistro.Length - 1)

                    cmd.CommandText = SQL + vSqlRegistro
                    cmd.ExecuteNonQuery()
                    vSqlRegistro = ""

                End If


                Linha = sr.ReadLine()

            Loop

            sr.Close()

            ' Adds the final line that the read-ahead left in Linha. A blank last line is skipped,
            ' and an empty file gives Nothing here, so nothing is added.
            If Not ((Linha Is Nothing)) Then
                If Linha.Trim.Length <> 0 Then
                    vSqlRegistro = vSqlRegistro + "(" & Funcoes.aspas(Mid(Linha, 2, 4)) & "),"
                End If

            End If

            ' Sends the rows left over after the last full batch of 999. If the line count was an
            ' exact multiple of 999 and nothing else was held, nothing is sent.
            If vSqlRegistro.Trim.Length <> 0 Then
                vSqlRegistro = vSqlRegistro.Substring(0, vSqlRegistro.Length - 1)
                cmd.CommandText = SQL + vSqlRegistro
                cmd.ExecuteNonQuery()
            End If

            ' Writes one R9900 row per distinct code with its line count. For example, three
            ' "|C170|" lines give REG_BLC "C170" with QTD_REG_BLC 3, and each seeded block 9 code
            ' gives a count of 1.
            SQL = "insert R9900 (CaixaEntradaMatriz, Ano, Mes, REG_BLC, QTD_REG_BLC)"
            SQL = SQL & " select CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz) & ","
            SQL = SQL & " Ano = " & Funcoes.aspas(Ano) & ","
            SQL = SQL & " Mes = " & Funcoes.aspas(Mes) & ","

            SQL = SQL & " REG_BLC	    =  Registros,"
            SQL = SQL & " QTD_REG_BLC	=  count(*)"

            SQL = SQL & " from #totReg"
            SQL = SQL & " group by Registros"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Adds the 9900 row itself. Its count is the number of R9900 rows already stored for
            ' this period plus one for this row, so 20 distinct codes give 21.
            SQL = "insert R9900 (CaixaEntradaMatriz, Ano, Mes, REG_BLC, QTD_REG_BLC) select "
            SQL = SQL & " CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz) & ","
            SQL = SQL & " Ano = " & Funcoes.aspas(Ano) & ","
            SQL = SQL & " Mes = " & Funcoes.aspas(Mes) & ","

            SQL = SQL & " REG_BLC	  = '9900',"
            SQL = SQL & " QTD_REG_BLC = ( select count(*) + 1 from R9900 "
            SQL = SQL & " where CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz)
            SQL = SQL & " and Ano = " & Funcoes.aspas(Ano)
            SQL = SQL & " and Mes = " & Funcoes.aspas(Mes) & ")"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' QTD_LIN_9 is the sum of counts for codes starting with '9'. Continuing the example,
            ' 9001 (1) + 9900 (21) + 9990 (1) + 9999 (1) gives 24.
            SQL = "insert R9990 (CaixaEntradaMatriz, Ano, Mes, QTD_LIN_9) select "
            SQL = SQL & " CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz) & ","
            SQL = SQL & " Ano = " & Funcoes.aspas(Ano) & ","
            SQL = SQL & " Mes = " & Funcoes.aspas(Mes) & ","
            SQL = SQL & " QTD_LIN_9	= ( select sum(QTD_REG_BLC) from R9900 "
            SQL = SQL & " where CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz)
            SQL = SQL & " and Ano = " & Funcoes.aspas(Ano)
            SQL = SQL & " and Mes = " & Funcoes.aspas(Mes)
            SQL = SQL & " and left(REG_BLC,1) = '9')"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' The alias QTD_REG_BLC is ignored by INSERT ... SELECT; the value fills QTD_LIN by
            ' position. It is the sum of every count in R9900, which is the total number of lines
            ' in the finished file.
            SQL = "insert R9999 (CaixaEntradaMatriz, Ano, Mes, QTD_LIN) select "
            SQL = SQL & " CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz) & ","
            SQL = SQL & " Ano = " & Funcoes.aspas(Ano) & ","
            SQL = SQL & " Mes = " & Funcoes.aspas(Mes) & ","
            SQL = SQL & " QTD_REG_BLC = (select sum(QTD_REG_BLC) from R9900"
            SQL = SQL & " where CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz)
            SQL = SQL & " and Ano = " & Funcoes.aspas(Ano)
            SQL = SQL & " and Mes = " & Funcoes.aspas(Mes) & ")"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ret = True

        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            ' Closes the reader when an exception occurred before the normal Close. Closing an
            ' already closed StreamReader has no further effect.
            If sr IsNot Nothing Then sr.Close()
        End Try

        Return ret


    End Function
    ''' <summary>
    ''' Writes a complete file for a period with no movement in one pass. The header and
    ''' establishment lines come from queries, block P optionally comes from a procedure, and every
    ''' other block is fixed text. The closing counts in 0990, 9900, 9990 and 9999 are computed by
    ''' hand from the counters kept along the way. It returns True only after the last line is
    ''' written, and False when no informant row exists. Other exceptions reach the caller after the
    ''' Finally closes the reader and the connection.
    ''' </summary>
    Public Function MontaArquivoSemMovimento(ByVal ConnectionStringDB As String _
                                            , ByVal PathArquivoGeracao As String _
                                            , ByVal CaixaEntradaMatriz As String _
                                            , ByVal Ano As String _
                                            , ByVal Mes As String _
                                            , ByVal TIPO_ESCRIT As String _
                                            , ByVal IND_SIT_ESP As String _
                                            , ByVal NUM_REC_ANTERIOR As String _
                                            , ByVal COD_VER As String _
                                            , ByVal NOME As String _
                                            , ByVal CPF As String _
                                            , ByVal CRC As String _
                                            , ByVal CNPJ As String _
                                            , ByVal CEP As String _
                                            , ByVal ENDERECO As String _
                                            , ByVal NUM As String _
                                            , ByVal COMPL As String _
                                            , ByVal BAIRRO As String _
                                            , ByVal FONE As String _
                                            , ByVal FAX As String _
                                            , ByVal EMAIL As String _
                                            , ByVal COD_MUN As String _
                                            , ByVal SomenteBlocoP As Boolean _
                                            , ByVal SistemaOrigemBlocoP As String _
                                            ) As Boolean

        Dim DB As OleDbConnection = New OleDbConnection
        Dim cmd As OleDbCommand = New OleDbCommand
        Dim Tabela As DataSet = New DataSet
        Dim da As OleDbDataAdapter = New OleDbDataAdapter
        Dim Registro1 As String = ""
        Dim Registro As String = ""
        Dim SQL As String
        Dim Row As DataRow
        Dim rd As OleDbDataReader
        Dim DT_FIN As String
        Dim DT_INI As String
        Dim i As Integer, j As Integer, k As Integer
        Dim ContR0145 As Integer
        Dim Cont0120 As Integer
        Dim ContP100 As Integer
        Dim ContP200 As Integer
        Dim ContP300 As Integer
        Dim ContP500 As Integer
        Dim CodIncTrib As String

        Dim ret As Boolean = False

        Dim GeradorRegistros As TORROREXFuncoes.ValdaNoGerarTXTFederalRegistros


        DB.ConnectionString = ConnectionStringDB
        cmd.Connection = DB
        cmd.CommandTimeout = 0

        If DB.State = ConnectionState.Closed Then
            DB.Open()
        End If

        Try

        ' Any existing file is deleted first, because every write in this method appends.
        Try
            If File.Exists(PathArquivoGeracao) Then
                File.Delete(PathArquivoGeracao)
            End If
        Catch ex As Exception
            Throw New Exception("Erro ao Excluir o Arquivo " + PathArquivoGeracao)
        End Try

        GeradorRegistros = New TORROREXFuncoes.ValdaNoGerarTXTFederalRegistros

        DT_INI = "01/" + Mes + "/" + Ano
        ' Builds the first day of the month as "01/MM/yyyy" and takes the last day by adding one
        ' month and subtracting one day; for example, Mes "04" ends on day 30. CDate reads the
        ' text using the current culture, so that culture must accept a day-first format.
        DT_FIN = Format(DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, CDate(DT_INI))), "dd/MM/yyyy")

        ' Selects the header fields for record 0000. It joins the entry row to a Participante row
        ' with the same identification, so no row comes back unless such a participant exists.
        SQL = "select CaixaEntrada = " & Funcoes.aspas(CaixaEntradaMatriz) & ","
        SQL = SQL + "Ano        = " & Funcoes.aspas(Ano) & ","
        SQL = SQL + "Mes        = " & Funcoes.aspas(Mes) & ","
        SQL = SQL + "COD_VER    = " & Funcoes.aspas(COD_VER) & ","
        SQL = SQL + "TIPO_ESCRIT = " & Funcoes.aspas(TIPO_ESCRIT) & ","
        SQL = SQL + "IND_SIT_ESP = " & Funcoes.aspas(IND_SIT_ESP) & ","
        SQL = SQL + "NUM_REC_ANTERIOR = " & Funcoes.aspas(NUM_REC_ANTERIOR) & ","
        SQL = SQL + "DT_INI = convert(smalldatetime," & Funcoes.aspas(Format(CDate(DT_INI), "yyyy/MM/dd")) & "),"
        SQL = SQL + "DT_FIN = convert(smalldatetime," & Funcoes.aspas(Format(CDate(DT_FIN), "yyyy/MM/dd")) & "),"

        SQL = SQL & "NOME = ISNULL(p.razaosocial, c.Nome),"
        SQL = SQL + "CNPJ = " & Funcoes.aspas(CaixaEntradaMatriz) & ","
        SQL = SQL & "UF	 = c.UF,"
        SQL = SQL & "COD_MUN = c.CodigoCidade,"
        SQL = SQL & "SUFRAMA = c.Suframa,"
        SQL = SQL & "IND_NAT_PJ = '00',"
        SQL = SQL & "IND_ATIV = c.IndAtivSPEDFederal,"
        SQL = SQL + " c.CodIncTrib"

        SQL = SQL & " from	TORROREXCaixaEntrada c (nolock), Participante p with (nolock)"
        SQL = SQL & " where	c.Identificacao	= p.cnpjcpf "
        SQL = SQL + " and	c.Identificacao	=  " & Funcoes.aspas(CaixaEntradaMatriz)

        Tabela.Tables.Clear()
        cmd.CommandText = SQL
        da.SelectCommand = cmd
        da.Fill(Tabela)

        ' The same query is run a second time as a reader only to test whether any row exists. The
        ' data itself is taken from Tabela.
        rd = cmd.ExecuteReader

        ' When there is no row, a message box is shown and the function exits with ret still
        ' False. The Finally below still closes the reader and the connection.
        If rd.Read = False Then

            MsgBox("Atenção: Para Gerar o Arquivo PVA com Movimento Zero é necessário antes cadastrar um Participante com os dados do Informante!" _
                   , MsgBoxStyle.Critical, "ERRO")
            Exit Function
        End If
        rd.Close()

        ' CodIncTrib from the header row is kept for record 0110 below.
        CodIncTrib = Tabela.Tables(0).Rows(0).Item("CodIncTrib").ToString.Trim

        'Registro 0000: ABERTURA DO ARQUIVO DIGITAL E IDENTIFICAÇÃO DA ENTIDADE
        Row = Tabela.Tables(0).Rows(0)
        ' The formatters accept a DataRow in place of a reader here, which is the reverse of the
        ' arguments GeraLinhasBloco passes.
        Registro = "|" & GeradorRegistros.R_0000(Row, Nothing) & vbCrLf
        File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)

        'Registro 0001: ABERTURA DO BLOCO 0
        Registro = "|0001|0|" + vbCrLf
        File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)


        'Registro0100:TABELA DE DADOS CADASTRAIS DO CONTADOR
        SQL = "select Registro	= '0100',"
        SQL = SQL + "NOME = " & Funcoes.aspas(NOME) & ","
        SQL = SQL + "CPF =" & Funcoes.aspas(CPF) & ","
        SQL = SQL + "CRC =" & Funcoes.aspas(CRC) & ","
        SQL = SQL + "CNPJ= " & Funcoes.aspas(CNPJ) & ","
        SQL = SQL + "CEP = " & Funcoes.aspas(CEP) & ","
        SQL = SQL + "ENDERECO= " & Funcoes.aspas(ENDERECO) & ","
        SQL = SQL + "NUM = " & Funcoes.aspas(NUM) & ","
        SQL = SQL + "COMPL = " & Funcoes.aspas(COMPL) & ","
        SQL = SQL + "BAIRRO	= " & Funcoes.aspas(BAIRRO) & ","
        SQL = SQL + "FONE	= " & Funcoes.aspas(FONE) & ","
        SQL = SQL + "FAX	= " & Funcoes.aspas(FAX) & ","
        SQL = SQL + "EMAIL	= " & Funcoes.aspas(EMAIL) & ","
        SQL = SQL + "COD_MUN = " & Funcoes.aspas(COD_MUN)

        Tabela.Tables.Clear()
        cmd.CommandText = SQL
        da.SelectCommand = cmd
        da.Fill(Tabela)

        'Registro 0100: TABELA DE DADOS CADASTRAIS DO CONTADOR
        Row = Tabela.Tables(0).Rows(0)
        Registro = "|" & GeradorRegistros.R_0100(Row, Nothing) & vbCrLf
        File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)

        'Registro 0110: REGIMES DE APURAÇÃO DAS CONTRIBUIÇÕES SOCIAIS E DE APURAÇÃO DO IPI

        If COD_VER >= "003" Then
            Registro = "|0110|" + CodIncTrib + "|1|1||" + vbCrLf
        Else
            Registro = "|0110|" + CodIncTrib + "|1|1|" + vbCrLf
        End If

        File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)

        'Registro 0120: FECHAMENTOS DO BLOCO 0 (VERSÃO = 3.0.0)

        If COD_VER >= "003" Then
            Registro = "|0120|" + Mes + Ano + "|04|" + vbCrLf
            File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)
            Cont0120 = 1
        End If

        '0140: TABELA DE CADASTRO DE ESTABELECIMENTOS 

        SQL = "select COD_EST   = c.Identificacao,  "
        SQL = SQL + "NOME       = ISNULL(p.razaosocial, c.Nome),  "
        SQL = SQL + "CNPJ	    = c.Identificacao,  "
        SQL = SQL + "UF		    = c.UF,  "
        SQL = SQL + "IE		    = c.IE,  "
        SQL = SQL + "COD_MUN    = c.CodigoCidade,  "
        SQL = SQL + "IM		    = c.InscricaoMunicipal,  "
        SQL = SQL + "SUFRAMA	= c.Suframa, "
        SQL = SQL + "COD_INC_TRIB = '1',"
        SQL = SQL + "VL_REC_TOT	 = ( select	sum(VL_REC_TOT_EST)		from P100 p where left(p.CaixaEntrada,8) = left(c.Identificacao,8) and Ano = " & Funcoes.aspas(Ano) & " and Mes = " & Funcoes.aspas(Mes) & " ),"
        SQL = SQL + "VL_REC_ATIV = ( select	sum(VL_REC_ATIV_ESTAB)	from P100 p where p.CaixaEntrada = c.Identificacao and Ano = " & Funcoes.aspas(Ano) & " and Mes = " & Funcoes.aspas(Mes) & " ),"
        SQL = SQL + "VL_REC_DEMAIS_ATIV	= 0,"
        SQL = SQL + "INFO_COMPL			= ''"

        SQL = SQL & " from TORROREXCaixaEntrada c (nolock), Participante p with (nolock)  "
        SQL = SQL + " where	c.Identificacao	= p.cnpjcpf "
        SQL = SQL + " and   left(c.Identificacao,8) = " & Funcoes.aspas(Mid(CaixaEntradaMatriz, 1, 8))

        Tabela.Tables.Clear()
        cmd.CommandText = SQL
        da.SelectCommand = cmd
        da.Fill(Tabela)
        ContR0145 = 0

        ' Holds the number of 0140 lines, one per establishment row. That number feeds the 0990,
        ' 9900 and 9999 counts.
        Dim regC190Count As Integer = Tabela.Tables(0).Rows.Count

        'Registro 0140: TABELA DE CADASTRO DE ESTABELECIMENTOS
        For i = 0 To regC190Count - 1
            Row = Tabela.Tables(0).Rows(i)
            Registro = "|" & GeradorRegistros.R_0140(Row, Nothing) & vbCrLf
            File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)
            If SomenteBlocoP Then
                ' A 0145 line follows an establishment only in block P mode and only when its
                ' activity revenue is not zero. The comma is swapped for a dot because Val accepts
                ' only a dot as decimal separator; for example, "1234,56" becomes 1234.56. A null
                ' sum becomes empty text, Val reads that as 0, and no line is written.
                If Val(Row.Item("VL_REC_ATIV").ToString.Replace(",", ".")) <> 0 Then
                    Registro = "|" & GeradorRegistros.R_0145(Row, Nothing) & vbCrLf
                    File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)
                    ContR0145 = ContR0145 + 1
                End If
            End If


        Next i

        'Registro 0990: Encerramento Bloco 0.
        Registro = "|0990|" + Str(5 + Cont0120 + regC190Count + ContR0145).Trim + "|" + vbCrLf
        File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)

        'Registro A001: ABERTURA DO BLOCO A
        Registro = "|A001|1|" + vbCrLf
        File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)


        'Registro A990: Encerramento Bloco A.
        Registro = "|A990|2|" + vbCrLf
        File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)

        'Registro C001: ABERTURA DO BLOCO C
        Registro = "|C001|1|" + vbCrLf
        File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)


        'Registro C990: Encerramento Bloco C.
        Registro = "|C990|2|" + vbCrLf
        File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)

        'Registro D001: ABERTURA DO BLOCO D
        Registro = "|D001|1|" + vbCrLf
        File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)


        'Registro D990: Encerramento Bloco D.
        Registro = "|D990|2|" + vbCrLf
        File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)

        'Registro F001: ABERTURA DO BLOCO F
        Registro = "|F001|1|" + vbCrLf
        File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)


        'Registro F990: Encerramento Bloco F.
        Registro = "|F990|2|" + vbCrLf
        File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)

        'Registro M001: Abertura Bloco M.
        Registro = "|M001|0|" + vbCrLf
        File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)
        Registro = "|M200|0,00|0,00|0,00|0,00|0,00|0,00|0,00|0,00|0,00|0,00|0,00|0,00|" + vbCrLf
        File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)

        Registro = "|M600|0,00|0,00|0,00|0,00|0,00|0,00|0,00|0,00|0,00|0,00|0,00|0,00|" + vbCrLf
        File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)

        'Registro M990: Encerramento Bloco M.
        Registro = "|M990|4|" + vbCrLf
        File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)

        ' The counter names are offset from what they count: ContP100 counts P010 lines, ContP200
        ' counts P100 lines and ContP300 counts P200 lines. ContP500 counts every P row written,
        ' recognised or not.
        ContP100 = 0
        ContP200 = 0
        ContP300 = 0
        ContP500 = 0

        'Registro P001: ABERTURA DO BLOCO P
        If SomenteBlocoP Then

            ' Only these two origin values set the procedure name for block P.
            If SistemaOrigemBlocoP = "TORROREXSped" Then
                SQL = "exec PrSPEDFederalListaBloco_P "
            ElseIf SistemaOrigemBlocoP = "TORROREXGadget" Then
                SQL = "exec PrTORROREXGadgetFederalList_P "
            End If

            SQL = SQL + "@CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz) & ","
            SQL = SQL + "@Ano = " & Funcoes.aspas(Ano) & ","
            SQL = SQL + "@Mes = " & Funcoes.aspas(Mes)

            cmd.CommandText = SQL
            ' Clear removes the rows but keeps the table left by the 0140 query. Fill then loads
            ' the first result set into that table, adding its columns, and any further result
            ' sets into new tables. The loops below walk every table.
            Tabela.Clear()
            da.SelectCommand = cmd
            da.Fill(Tabela)

            GeradorRegistros.CODVER = COD_VER
            GeradorRegistros.DT_FIN = Ano + Mes

            ' Each row's Registro column picks a formatter, which receives the DataRow. Unmatched
            ' codes produce an empty append but are still counted in ContP500.
            For j = 0 To Tabela.Tables.Count - 1
                For k = 0 To Tabela.Tables(j).Rows.Count - 1

                    Row = Tabela.Tables(j).Rows(k)
                    Registro1 = Row.Item("Registro").ToString.Trim
                    Registro = ""

                    If Registro1 = "P001" Then
                        Registro &= "|" & GeradorRegistros.P001(Row, Nothing) & vbCrLf
                    ElseIf Registro1 = "P010" Then
                        Registro &= "|" & GeradorRegistros.P010(Row, Nothing) & vbCrLf
                        ContP100 = ContP100 + 1
                    ElseIf Registro1 = "P100" Then
                        Registro &= "|" & GeradorRegistros.P100(Row, Nothing) & vbCrLf
                        ContP200 = ContP200 + 1
                    ElseIf Registro1 = "P200" Then
                        Registro &= "|" & GeradorRegistros.P200(Row, Nothing) & vbCrLf
                        ContP300 = ContP300 + 1
                    ElseIf Registro1 = "P990" Then
                        Registro &= "|" & GeradorRegistros.P990(Row, Nothing) & vbCrLf
                    End If

                    File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)
                    ContP500 = ContP500 + 1
                Next k
            Next j
        End If

        'Registro 1001: ABERTURA DO BLOCO 1
        Registro = "|1001|1|" + vbCrLf
        File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)

        '1990: Encerramento Bloco 1.
        Registro = "|1990|2|" + vbCrLf
        File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)

        '9001: ABERTURA DO BLOCO 9
        Registro = "|9001|0|" & vbCrLf
        File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)

        '9900: REGISTROS DO ARQUIVO BLOCO 9
        Registro = ""

        ' One 9900 line is written per record code in the file, with its count. Most counts are a
        ' fixed 1; only the 0140, 0145 and P lines vary.
        Registro += "|9900|0000|1|" & vbCrLf
        Registro += "|9900|0001|1|" & vbCrLf
        Registro += "|9900|0100|1|" & vbCrLf
        Registro += "|9900|0110|1|" & vbCrLf
        If Cont0120 > 0 Then
            Registro += "|9900|0120|1|" & vbCrLf
        End If
        Registro += "|9900|0140|" + Str(regC190Count).Trim + "|" & vbCrLf
        If ContR0145 > 0 Then
            Registro += "|9900|0145|" + Str(ContR0145).Trim + "|" & vbCrLf
        End If
        Registro += "|9900|0990|1|" & vbCrLf
        Registro += "|9900|1001|1|" & vbCrLf
        Registro += "|9900|1990|1|" & vbCrLf
        Registro += "|9900|9001|1|" & vbCrLf
        ' Counts the 9900 lines themselves: 24 always written, plus 1 for 0120, 1 for 0145 and 5
        ' for the P lines. For example, with all three present the value is 31.
        Registro += "|9900|9900|" + Str(24 + Cont0120 + If(ContR0145 > 0, 1, 0) + If(ContP500 > 0, 5, 0)).Trim + "|" & vbCrLf
        Registro += "|9900|9990|1|" & vbCrLf
        Registro += "|9900|9999|1|" & vbCrLf
        Registro += "|9900|A001|1|" & vbCrLf
        Registro += "|9900|A990|1|" & vbCrLf
        Registro += "|9900|C001|1|" & vbCrLf
        Registro += "|9900|C990|1|" & vbCrLf
        Registro += "|9900|D001|1|" & vbCrLf
        Registro += "|9900|D990|1|" & vbCrLf
        Registro += "|9900|F001|1|" & vbCrLf
        Registro += "|9900|F990|1|" & vbCrLf
        Registro += "|9900|M001|1|" & vbCrLf
        Registro += "|9900|M200|1|" & vbCrLf
        Registro += "|9900|M600|1|" & vbCrLf
        Registro += "|9900|M990|1|" & vbCrLf

        If ContP500 > 0 Then
            Registro += "|9900|P001|1|" & vbCrLf
            Registro += "|9900|P010|" + Str(ContP100).Trim + "|" & vbCrLf
            Registro += "|9900|P100|" + Str(ContP200).Trim + "|" & vbCrLf
            Registro += "|9900|P200|" + Str(ContP300).Trim + "|" & vbCrLf
            Registro += "|9900|P990|1|" & vbCrLf
        End If

        File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)


        ' 27 is block 9's fixed size: 9001, 24 9900 lines, 9990 and 9999. Cont0120 adds its 9900
        ' line. The other branch adds six more, which matches the 9900 lines for 0145 and the five
        ' P codes.
        If ContR0145 = 0 Then
            Registro = "|9990|" + Str(27 + Cont0120).Trim + "|" & vbCrLf
        Else
            Registro = "|9990|" + Str(33 + Cont0120).Trim + "|" & vbCrLf
        End If

        File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)

        ' 46 is every fixed line in the file: 5 in block 0, 8 in A/C/D/F, 4 in M, 2 in block 1 and
        ' 27 in block 9. Each 0120 adds two lines, its record and its 9900 line. Block P mode adds
        ' 8 more: P001, P990, five P 9900 lines and the 0145 9900 line.
        If SomenteBlocoP = False Then
            Registro = "|9999|" + Str(46 + 2 * Cont0120 + regC190Count + ContR0145 + ContP100 + ContP200 + ContP300).Trim + "|" & vbCrLf
        Else
            Registro = "|9999|" + Str(54 + 2 * Cont0120 + regC190Count + ContR0145 + ContP100 + ContP200 + ContP300).Trim + "|" & vbCrLf
        End If

        File.AppendAllText(PathArquivoGeracao, Registro, System.Text.Encoding.Default)

        ret = True

        Finally
            ' Runs on every exit, including the early Exit Function, and closes the reader and the
            ' connection if they are still open.
            If rd IsNot Nothing AndAlso Not rd.IsClosed Then rd.Close()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        Return (ret)

    End Function

End Class
