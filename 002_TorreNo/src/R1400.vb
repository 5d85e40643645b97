Imports System.Data.OleDb
Public Class R1400
    ''' <summary>
    ''' Helper instance whose aspas and SQLDecimal calls wrap every value concatenated into the SQL
    ''' text built below.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' One connection shared by every method. Each method opens it only when it is closed and
    ''' closes it in its Finally block, so no method leaves it open between calls.
    ''' </summary>
    Private DB As New OleDb.OleDbConnection
    ''' <summary>
    ''' Bound to DB in the constructor and reused by all methods. Each statement overwrites
    ''' CommandText before it runs.
    ''' </summary>
    Private cmd As New OleDbCommand
    ''' <summary>
    ''' Reader used by SelectRegistro and RecalculaApuracao. It is closed before the method's
    ''' Finally closes the connection.
    ''' </summary>
    Private RS As OleDbDataReader
    ''' <summary>
    ''' Scratch buffer for the statement being built. Every method starts it again from its first
    ''' assignment.
    ''' </summary>
    Private SQL As String = ""
    ''' <summary>
    ''' Adapter shared by every grid and calculation method. Its SelectCommand is always cmd, so it
    ''' runs whatever CommandText was set last.
    ''' </summary>
    Private dtAdapter As New OleDbDataAdapter
    ''' <summary>
    ''' Holds named tables across calls: TabelaR1400, TabelaR1400SLD, Tabela, Notas and
    ''' NotasDevolucoes. Fill adds rows to a table that already exists, so methods clear their table
    ''' before filling it again.
    ''' </summary>
    Private Dataset As New DataSet

    ''' <summary>
    ''' Only the SPED and CENTRALIZADOR strings can become DB's connection string, chosen once in
    ''' the constructor.
    ''' </summary>
    Private ConnectionStringSPED As String = ""
    Private ConnectionStringCENTRALIZADOR As String = ""
    Private ConnectionStringLANROBEX As String = ""

    ''' <summary>
    ''' First key column in every WHERE clause and every insert. It is fixed for the object's
    ''' lifetime.
    ''' </summary>
    Private CaixaEntrada As String = ""

    ''' <summary>
    ''' Callers set ANO, MES, COD_ITEM_IPM and MUN before calling the record methods. Together with
    ''' CaixaEntrada they form the row key used by the select, insert, update and delete statements.
    ''' </summary>
    Public REG As String = ""
    Public ANO As String = ""
    Public MES As String = ""
    Public COD_ITEM_IPM As String = ""
    Public MUN As String = ""
    ''' <summary>
    ''' Kept as text and passed through Funcoes.SQLDecimal when written. SelectRegistro reloads it
    ''' from the row it finds.
    ''' </summary>
    Public VALOR As String = ""

    ''' <summary>
    ''' Running totals that CalcularR1400 resets and overwrites while it builds rows. After that
    ''' method returns they keep the values from the last row it processed.
    ''' </summary>
    Public VL_FINAL As Decimal = 0
    Public VL_ENTRADA As Decimal = 0
    Public VL_DEVOLUCAO As Decimal = 0
    Public VL_SLD_ANTERIOR As Decimal = 0
    Public VL_SLD_PERIODO As Decimal = 0

    ''' <summary>
    ''' Rows written by IncluirRegistro carry 'T' and rows written by CalcularR1400 carry 'I'.
    ''' Deletes filter on it so each writer replaces only its own rows.
    ''' </summary>
    Public Origem As String = ""

    ''' <summary>
    ''' CodigoUF is compared with the first two characters of the participant's CodigoCidade. UF
    ''' picks the COD_ITEM prefix in CalcularR1400 and the ProdutosSefaz rows in
    ''' PopulaGridItensNotas.
    ''' </summary>
    Public CodigoUF As String = ""
    Public UF As String = ""

    ''' <summary>
    ''' Stores the connection strings and the CaixaEntrada key, then points DB at the base chosen by
    ''' BaseSPED. BaseSPED must be "S" or "N".
    ''' </summary>
    Public Sub New(ByVal _ConnectionStringLANROBEX As String, _
                   ByVal _ConnectionStringCENTRALIZADOR As String, _
                   ByVal _ConnectionStringSPED As String, _
                   ByVal _CaixaEntrada As String, ByVal BaseSPED As String)

        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringLANROBEX = _ConnectionStringLANROBEX

        CaixaEntrada = _CaixaEntrada

        ' With any other BaseSPED the connection string stays unset. The first DB.Open in a later
        ' method then throws, and that method's catch shows the error.
        If BaseSPED = "S" Then
            DB.ConnectionString = ConnectionStringSPED
        ElseIf BaseSPED = "N" Then
            DB.ConnectionString = ConnectionStringCENTRALIZADOR
        End If

        ' Binding cmd to DB once lets every method reuse the same command object.
        cmd.Connection = DB

    End Sub

    ''' <summary>
    ''' Loads the first R1400 row matching the current key into the public fields. When no row
    ''' matches, the fields keep their earlier values and the result is still True. Only a thrown
    ''' error gives False.
    ''' </summary>
    Public Function SelectRegistro(ByVal OrigemTela As String) As Boolean
        ' False is set first so that the Exit Function in either catch returns failure.
        SelectRegistro = False
        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' The NOLOCK hint reads without waiting on locks held by other writers of R1400.
            SQL = "SELECT * FROM R1400 (NOLOCK)"

            SQL = SQL & " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND ANO=" & Funcoes.aspas(ANO)
            SQL = SQL & " AND MES=" & Funcoes.aspas(MES)
            SQL = SQL & " AND COD_ITEM=" & Funcoes.aspas(COD_ITEM_IPM)
            SQL = SQL & " AND MUN=" & Funcoes.aspas(MUN)

            cmd.CommandText = SQL

            RS = cmd.ExecuteReader

            ' Only the first matching row is read. A key that has both a 'T' and an 'I' row loads
            ' whichever one the server returns first.
            If RS.Read Then

                COD_ITEM_IPM = RS("COD_ITEM").ToString.Trim
                MUN = RS("MUN").ToString.Trim
                VALOR = RS("VALOR").ToString.Trim

                ' A NULL column becomes "" through ToString. The check skips converting an empty
                ' string into the Decimal, which would throw. When the column is empty, the
                ' previous total is kept.
                If Not RS("VL_ENTRADA").ToString.Trim = "" Then VL_ENTRADA = RS("VL_ENTRADA").ToString.Trim
                If Not RS("VL_DEVOLUCAO").ToString.Trim = "" Then VL_DEVOLUCAO = RS("VL_DEVOLUCAO").ToString.Trim

                Origem = RS("Origem").ToString.Trim

            End If

            ' The reader must be closed before cmd can run another statement on the same
            ' connection.
            RS.Close()

            SelectRegistro = True

        Catch ex As OleDbException
            ' Database errors and other errors are reported the same way: a message box, then a
            ' False result.
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch E As Exception
            MsgBox(E.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            ' Runs on success and on error, so the connection never stays open after the method.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Replaces the manual ('T') row for the current key with the current VALOR. It deletes first
    ''' and then inserts, so repeated calls leave one 'T' row. Rows of other origins with the same
    ''' key are not touched.
    ''' </summary>
    Public Function IncluirRegistro() As Boolean
        IncluirRegistro = False
        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' T-SQL accepts DELETE without FROM. The Origem='T' filter keeps the calculated 'I'
            ' rows intact.
            SQL = "DELETE R1400"
            SQL = SQL & " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND ANO=" & Funcoes.aspas(ANO)
            SQL = SQL & " AND MES=" & Funcoes.aspas(MES)
            SQL = SQL & " AND COD_ITEM=" & Funcoes.aspas(COD_ITEM_IPM)
            SQL = SQL & " AND MUN=" & Funcoes.aspas(MUN)
            SQL = SQL & " AND Origem='T'"

            cmd.CommandText = SQL

            ' The delete and the insert are separate statements with no transaction around them.
            ' If the insert throws, the old 'T' row is already gone and the method returns False.
            cmd.ExecuteNonQuery()

            SQL = "INSERT INTO R1400("
            SQL = SQL & "CaixaEntrada,"
            SQL = SQL & "ANO,"
            SQL = SQL & "MES,"
            SQL = SQL & "COD_ITEM,"
            SQL = SQL & "MUN,"
            SQL = SQL & "VALOR,"
            SQL = SQL & "Origem"
            SQL = SQL & ") VALUES ("
            SQL = SQL & Funcoes.aspas(CaixaEntrada) & ","
            SQL = SQL & Funcoes.aspas(ANO) & ","
            SQL = SQL & Funcoes.aspas(MES) & ","
            SQL = SQL & Funcoes.aspas(COD_ITEM_IPM) & ","
            SQL = SQL & Funcoes.aspas(MUN) & ","
            ' VALOR is the only amount written. The VL_* columns are left to their defaults in the
            ' table.
            SQL = SQL & Funcoes.SQLDecimal(VALOR) & ","
            SQL = SQL & "'T'"
            SQL = SQL & ")"

            cmd.CommandText = SQL

            cmd.ExecuteNonQuery()

            IncluirRegistro = True

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch E As Exception
            MsgBox(E.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Sets VALOR on every row matching the key, whatever its Origem, so a 'T' row and an 'I' row
    ''' for the same key both receive the new value.
    ''' </summary>
    Public Function AlterarRegistro(ByVal OrigemTela As String) As Boolean
        AlterarRegistro = False
        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "UPDATE R1400"
            SQL = SQL & " SET"
            ' The value comes from the public VALOR text, converted by Funcoes.SQLDecimal.
            SQL = SQL & " VALOR=" & Funcoes.SQLDecimal(VALOR)

            SQL = SQL & " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND ANO=" & Funcoes.aspas(ANO)
            SQL = SQL & " AND MES=" & Funcoes.aspas(MES)
            SQL = SQL & " AND COD_ITEM=" & Funcoes.aspas(COD_ITEM_IPM)
            SQL = SQL & " AND MUN=" & Funcoes.aspas(MUN)

            cmd.CommandText = SQL

            cmd.ExecuteNonQuery()

            AlterarRegistro = True

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch E As Exception
            MsgBox(E.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Deletes only the rows for the current key whose Origem equals OrigemTela. For example,
    ''' passing "T" removes the manual row and leaves the calculated one.
    ''' </summary>
    Public Function ExcluirRegistro(ByVal OrigemTela As String) As Boolean
        ExcluirRegistro = False
        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "DELETE R1400"

            SQL = SQL & " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND ANO=" & Funcoes.aspas(ANO)
            SQL = SQL & " AND MES=" & Funcoes.aspas(MES)
            SQL = SQL & " AND COD_ITEM=" & Funcoes.aspas(COD_ITEM_IPM)
            SQL = SQL & " AND MUN=" & Funcoes.aspas(MUN)
            ' Without this filter, both manual and calculated rows for the key would be removed.
            SQL = SQL & " AND Origem=" & Funcoes.aspas(OrigemTela)

            cmd.CommandText = SQL

            cmd.ExecuteNonQuery()

            ExcluirRegistro = True

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch E As Exception
            MsgBox(E.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Reports whether the ICMS book of the current period must be recalculated. The result is True
    ''' when no calculation date is recorded, or when any integration date is later than it; the
    ''' second case also warns the user. The method also empties the two work tables that
    ''' CalcularR1400 fills.
    ''' </summary>
    Public Function RecalculaApuracao(ByVal CampoUltimoCalculo As String, ByVal TSPED As String) As Boolean
        RecalculaApuracao = False

        ' Both tables are created by CalcularR1400, TabelaR1400 first. They are emptied here
        ' because a later Fill would otherwise add to the rows of the previous run.
        If Dataset.Tables.Contains("TabelaR1400") Then
            Dataset.Tables("TabelaR1400").Clear()
            Dataset.Tables("TabelaR1400SLD").Clear()
        End If

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "SELECT" & Space(1)
            ' DtUltCalculoLivroICMS is returned under the column name passed in
            ' CampoUltimoCalculo, bracketed by QuoteIdentifier, so the reader lookups below use
            ' that name. ISNULL turns missing dates into a fixed default that is easy to
            ' recognise.
            SQL = SQL & QuoteIdentifier(CampoUltimoCalculo) & "  = ISNULL(DtUltCalculoLivroICMS,'1900-01-01')," & Space(1)
            SQL = SQL & "DtUltIntegracaoXMLEnt  = ISNULL(DtUltIntegracaoXMLEnt,'1900-01-01')," & Space(1)
            SQL = SQL & "DtUltIntegracaoXMLSai  = ISNULL(DtUltIntegracaoXMLSai,'1900-01-01')," & Space(1)
            SQL = SQL & "DtUltIntegracaoNFEnt   = ISNULL(DtUltIntegracaoNFEnt,'1900-01-01')," & Space(1)
            SQL = SQL & "DtUltIntegracaoNFSai   = ISNULL(DtUltIntegracaoNFSai,'1900-01-01')," & Space(1)
            SQL = SQL & "DtUltIntegracaoCTEEnt  = ISNULL(DtUltIntegracaoCTEEnt,'1900-01-01')," & Space(1)
            SQL = SQL & "DtUltIntegracaoCTESai  = ISNULL(DtUltIntegracaoCTESai,'1900-01-01')," & Space(1)
            SQL = SQL & "DtUltIntegracaoECF     = ISNULL(DtUltIntegracaoECF,'1900-01-01')" & Space(1)
            ' Reads the dates from TORROREXGadGetCompetencia for the current CaixaEntrada, ANO and
            ' MES. When no row exists, nothing is read and the result stays False.
            SQL = SQL & "FROM TORROREXGadGetCompetencia WITH (NOLOCK)" & Space(1)

            SQL = SQL & "WHERE  CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & Space(1)
            SQL = SQL & "AND    Ano = " & Funcoes.aspas(ANO) & Space(1)
            SQL = SQL & "AND    Mes = " & Funcoes.aspas(MES) & Space(1)

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader

            If RS.Read Then

                ' The default date means no calculation has ever been recorded. Recalculation is
                ' then required, and no message is shown.
                If Format(CDate(RS(CampoUltimoCalculo)), "yyyy-MM-dd") = "1900-01-01" Then

                    RecalculaApuracao = True

                Else

                    ' Any integration newer than the last calculation forces a recalculation. An
                    ' integration column that was NULL holds the old default date, so it can never
                    ' trigger this branch.
                    If CDate(RS(CampoUltimoCalculo.ToString.Trim)) < CDate(RS("DtUltIntegracaoXMLEnt").ToString.Trim) Or _
                    CDate(RS(CampoUltimoCalculo.ToString.Trim)) < CDate(RS("DtUltIntegracaoXMLSai").ToString.Trim) Or _
                    CDate(RS(CampoUltimoCalculo.ToString.Trim)) < CDate(RS("DtUltIntegracaoNFEnt").ToString.Trim) Or _
                    CDate(RS(CampoUltimoCalculo.ToString.Trim)) < CDate(RS("DtUltIntegracaoNFSai").ToString.Trim) Or _
                    CDate(RS(CampoUltimoCalculo.ToString.Trim)) < CDate(RS("DtUltIntegracaoCTEEnt").ToString.Trim) Or _
                    CDate(RS(CampoUltimoCalculo.ToString.Trim)) < CDate(RS("DtUltIntegracaoCTESai").ToString.Trim) Or _
                    CDate(RS(CampoUltimoCalculo.ToString.Trim)) < CDate(RS("DtUltIntegracaoECF").ToString.Trim) Then
                        RecalculaApuracao = True

                        Dim Msg As String = "ATENÇÃO:" & vbCrLf
                        ' The message names the period as MES/ANO so the user knows where
                        ' recalculation starts.
                        Msg = Msg & vbCrLf & "A partir da Competência " & MES & "/" & ANO & " será recalculado o Livro do ICMS pois houve re-importação de Documentos."
                        MsgBox(Msg, MsgBoxStyle.Exclamation, "MENSAGEM")
                    End If

                End If

            End If

            ' Closed before Finally closes the connection. It is reached only on the success path.
            RS.Close()

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch E As Exception
            MsgBox(E.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Rebuilds the calculated ('I') R1400 rows for the period in five steps. It sums entries and
    ''' returns per municipality, appends the prior month's positive carry-forward rows, deletes
    ''' this period's 'I' rows, writes one row per work row into a session temp table, and finally
    ''' inserts grouped sums into R1400. ANO and MES here are the parameters, while CaixaEntrada, UF
    ''' and CodigoUF come from the fields. The temp table lives only in this open connection's
    ''' session.
    ''' </summary>
    Public Function CalcularR1400(ByVal ANO As String, ByVal MES As String) As Boolean
        CalcularR1400 = False

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' The COD_ITEM written on every new row is UF plus a suffix that depends on the state.
            ' For example, UF "MG" falls to the default branch and gives "MGDIPAM11".
            Dim CodItemIPI As String
            Select Case UF
                Case "SP"
                    CodItemIPI = UF + "DIPAM11"
                Case "ES"
                    CodItemIPI = UF + "IPM01"
                Case "BA"
                    CodItemIPI = UF + "E01"

                Case Else
                    CodItemIPI = UF + "DIPAM11"
            End Select

            SQL = "SELECT"
            SQL = SQL & " COD_ITEM                          = " & Funcoes.aspas(CodItemIPI) & ","
            SQL = SQL & " MUN                               = p.CodigoCidade,"
            ' Per municipality, each item adds its value minus discount plus freight, insurance,
            ' other charges, ValorII, ICMS ST and IPI. For example, 100 - 10 + 5 + 2 gives 97.
            ' Items whose Excluir1400 is set to anything other than 'N' add zero, and a NULL flag
            ' counts as 'N'.
            SQL = SQL & " VL_ENTRADA                        = SUM(case when isnull(c.Excluir1400, 'N') = 'N' then (	"
            SQL = SQL & " 						 				  				  	 	ISNULL(c.C170_VL_ITEM,0) - "
            SQL = SQL & " 						 				  				  	 	ISNULL(c.C170_VL_DESC,0) + "
            SQL = SQL & " 						 				  				  	 	ISNULL(c.C170_VL_FRT,0) +"
            SQL = SQL & " 						 				  				  	 	ISNULL(c.C170_VL_SEG,0) + "
            SQL = SQL & " 						 				  				  	 	ISNULL(c.C170_VL_OUT_DA,0) + "
            SQL = SQL & " 						 				  				  	 	ISNULL(c.C170_ValorII,0) + "
            SQL = SQL & " 						 				  				  	 	ISNULL(c.C170_VL_ICMS_ST,0) + "
            SQL = SQL & " 						 				  				  	 	ISNULL(c.C170_VL_IPI,0))"
            SQL = SQL & " 											else '0.00' end),"
            SQL = SQL & " VL_DEVOLUCAO                      =0,"
            SQL = SQL & " VL_SLD_ANTERIOR                   =0,"
            SQL = SQL & " VL_SLD_PERIODO                    =0,"
            SQL = SQL & " VALOR                             =0"
            ' An implicit join: the WHERE clause matches the participant's cnpjcpf to the
            ' document's COD_PART.
            SQL = SQL & " FROM  Buffer_C100 c, Participante p"
            SQL = SQL & " WHERE CaixaEntrada                =" & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND   ANO                         =" & Funcoes.aspas(ANO)
            SQL = SQL & " AND   MES                         =" & Funcoes.aspas(MES)
            SQL = SQL & " AND   p.cnpjcpf                   = c.COD_PART"
            ' The first branch takes IND_OPER '0' documents for the entry sum. The second branch
            ' below takes '1' for the return sum.
            SQL = SQL & " AND   IND_OPER                    = '0'"
            SQL = SQL & " AND   COD_SIT NOT IN ('02','03')"
            SQL = SQL & " AND   p.Ativ39ICMS                = 'P'"
            ' Keeps only municipalities whose code starts with CodigoUF, so every row belongs to
            ' the state of this object.
            SQL = SQL & " AND   LEFT(p.CodigoCidade,2) = " & Funcoes.aspas(CodigoUF)
            SQL = SQL & " AND C170_CFOP in ('1102', '1101', '2102', '2101', '1401', '1403', '1949', '2401', '1401', '1910', '2910',"
            SQL = SQL & " '1202', '1556','2556','1551','2551') "
            SQL = SQL & " GROUP BY p.CodigoCidade"
            ' The second branch applies the same item formula into VL_DEVOLUCAO with entries zero.
            ' A municipality with both kinds of document therefore gives two rows. The result
            ' columns take the names of the first SELECT. UNION drops identical rows, which can
            ' happen only when both sums are zero.
            SQL = SQL & " UNION SELECT		COD_ITEM						    = " & Funcoes.aspas(CodItemIPI) & ","
            SQL = SQL & " 		        MUN										= p.CodigoCidade,"
            SQL = SQL & " 		        VL_ENTTRADA                             = 0,"
            SQL = SQL & "               VL_DEVOLUCAO                            = SUM(case when isnull(c.Excluir1400, 'N') = 'N' then (	"
            SQL = SQL & " 						 				  				  	 	ISNULL(c.C170_VL_ITEM,0) - "
            SQL = SQL & " 						 				  				  	 	ISNULL(c.C170_VL_DESC,0) + "
            SQL = SQL & " 						 				  				  	 	ISNULL(c.C170_VL_FRT,0) +"
            SQL = SQL & " 						 				  				  	 	ISNULL(c.C170_VL_SEG,0) + "
            SQL = SQL & " 						 				  				  	 	ISNULL(c.C170_VL_OUT_DA,0) + "
            SQL = SQL & " 						 				  				  	 	ISNULL(c.C170_ValorII,0) + "
            SQL = SQL & " 						 				  				  	 	ISNULL(c.C170_VL_ICMS_ST,0) + "
            SQL = SQL & " 						 				  				  	 	ISNULL(c.C170_VL_IPI,0))"
            SQL = SQL & " 											else '0.00' end),"
            SQL = SQL & " 		        VL_SLD_ANTERIOR                         = 0,"
            SQL = SQL & " 		        VL_SLD_PERIODO                          = 0,"
            SQL = SQL & " 		        VALOR                                   = 0"
            SQL = SQL & " 		FROM  Buffer_C100 c, Participante p"
            SQL = SQL & " WHERE CaixaEntrada                =" & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND   ANO                         =" & Funcoes.aspas(ANO)
            SQL = SQL & " AND   MES                         =" & Funcoes.aspas(MES)
            SQL = SQL & " AND   p.cnpjcpf                   = c.COD_PART"
            SQL = SQL & " AND   IND_OPER                    = '1'"
            SQL = SQL & " AND   COD_SIT NOT IN ('02','03') "
            SQL = SQL & " AND	  C170_cfop in ('5202','6202','5411','6411') "
            SQL = SQL & " AND   p.Ativ39ICMS                = 'P' "
            SQL = SQL & " AND   LEFT(p.CodigoCidade,2) = " & Funcoes.aspas(CodigoUF)
            SQL = SQL & " GROUP BY p.CodigoCidade "

            cmd.CommandText = SQL

            dtAdapter.SelectCommand = cmd

            ' Creates TabelaR1400 on first use with the columns of the first SELECT. Rows come in
            ' no set order because the query has no ORDER BY.
            dtAdapter.Fill(Dataset, "TabelaR1400")

            ' Looks up the previous month. Month 1 maps to month 12 of year Val(ANO)-1; any other
            ' month maps to MES-1 in the same year.
            SQL = "SELECT * FROM R1400"
            SQL = SQL & " WHERE ANO                         =" & Funcoes.aspas(IIf(Val(MES) = 1, Val(ANO) - 1, ANO))

            SQL = SQL & " AND   MES                         =" & Funcoes.aspas(IIf(Val(MES) = 1, 12, MES - 1))
            SQL = SQL & " AND   CaixaEntrada                =" & Funcoes.aspas(CaixaEntrada)
            ' Only calculated rows with a positive carry-forward are brought in, and the P_RURAL
            ' municipality is left out.
            SQL = SQL & " AND   Origem                      ='I'"
            SQL = SQL & " AND   ISNULL(VL_SLD_PERIODO,0)    >0"
            SQL = SQL & " AND   MUN <> 'P_RURAL'"

            cmd.CommandText = SQL

            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(Dataset, "TabelaR1400SLD")

            Dim R As DataRow

            ' Each carried row is appended to TabelaR1400 with zero entries and returns. It brings
            ' the prior month's COD_ITEM, MUN, balances and Valor, so the later grouping adds its
            ' balance to the same municipality.
            For X As Integer = 0 To Dataset.Tables("TabelaR1400SLD").Rows.Count - 1

                ' NewRow follows TabelaR1400's columns. DataTable column lookup ignores case, so
                ' "COD_Item" reaches COD_ITEM.
                R = Dataset.Tables("TabelaR1400").NewRow

                R("COD_Item") = Dataset.Tables("TabelaR1400SLD").Rows(X)("COD_ITEM").ToString.Trim
                R("MUN") = Dataset.Tables("TabelaR1400SLD").Rows(X)("MUN").ToString.Trim

                R("VL_ENTRADA") = 0
                R("VL_DEVOLUCAO") = 0
                R("VL_SLD_ANTERIOR") = Dataset.Tables("TabelaR1400SLD").Rows(X)("VL_SLD_ANTERIOR")
                R("VL_SLD_PERIODO") = Dataset.Tables("TabelaR1400SLD").Rows(X)("VL_SLD_PERIODO")
                R("Valor") = Dataset.Tables("TabelaR1400SLD").Rows(X)("Valor")

                Dataset.Tables("TabelaR1400").Rows.Add(R)

            Next

            ' Holds the MUN of the previous loop row so the running totals can reset when the
            ' municipality changes.
            Dim DescItem As String = ""

            'DELETA DADOS
            SQL = "DELETE FROM R1400"
            ' Only this period's 'I' rows are removed. Manual 'T' rows survive and sit next to the
            ' new calculated rows.
            SQL = SQL & " WHERE ANO             =" & Funcoes.aspas(ANO)
            SQL = SQL & " AND   MES             =" & Funcoes.aspas(MES)
            SQL = SQL & " AND   CaixaEntrada    =" & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND   Origem          ='I'"

            cmd.CommandText = SQL

            cmd.ExecuteNonQuery()


            ' The WHERE 1=2 clause makes SELECT INTO copy R1400's column types into an empty
            ' #R1400 without copying rows.
            SQL = "Select  ANO, MES, CaixaEntrada, COD_ITEM, MUN , VALOR,  Origem, VL_DEVOLUCAO, VL_ENTRADA , VL_SLD_ANTERIOR, VL_SLD_PERIODO, ValorItem into #R1400"
            SQL = SQL & " From R1400"
            SQL = SQL & " WHERE 1=2 "

            cmd.CommandText = SQL

            cmd.ExecuteNonQuery()

            ' The totals start at zero, so the first municipality does not inherit values from an
            ' earlier call.
            VL_ENTRADA = 0
            VL_DEVOLUCAO = 0
            VL_SLD_ANTERIOR = 0
            VL_FINAL = 0

            ' Totals carry only across consecutive rows with the same MUN. A municipality whose
            ' rows are not adjacent starts again from zero at each run of rows.
            For cc As Integer = 0 To Dataset.Tables("TabelaR1400").Rows.Count - 1

                ' Resets the running totals when this row's MUN differs from the previous row's.
                If Not DescItem = Dataset.Tables("TabelaR1400").Rows(cc)("MUN").ToString.Trim Then
                    VL_ENTRADA = 0
                    VL_DEVOLUCAO = 0
                    VL_SLD_ANTERIOR = 0
                    VL_FINAL = 0
                End If

                'ENTRADA RECALCULO
                DescItem = Dataset.Tables("TabelaR1400").Rows(cc)("MUN").ToString.Trim

                ' The value order below must follow this column list. ValorItem comes just before
                ' Origem.
                SQL = " INSERT INTO #R1400 ( ANO, MES, CaixaEntrada, COD_ITEM, MUN, VALOR, VL_ENTRADA,VL_DEVOLUCAO,VL_SLD_ANTERIOR,VL_SLD_PERIODO, ValorItem, Origem "
                SQL = SQL & ") VALUES ("

                SQL = SQL & Funcoes.aspas(ANO) & ","
                SQL = SQL & Funcoes.aspas(MES) & ","
                SQL = SQL & Funcoes.aspas(CaixaEntrada) & ","
                SQL = SQL & Funcoes.aspas(Dataset.Tables("TabelaR1400").Rows(cc)("COD_ITEM").ToString.Trim) & ","
                SQL = SQL & Funcoes.aspas(Dataset.Tables("TabelaR1400").Rows(cc)("MUN").ToString.Trim) & ","

                ' The work table's sums are read back as text and converted with CDec for the
                ' arithmetic on the following lines.
                VL_ENTRADA = CDec(Dataset.Tables("TabelaR1400").Rows(cc)("VL_ENTRADA").ToString.Trim)
                VL_DEVOLUCAO = CDec(Dataset.Tables("TabelaR1400").Rows(cc)("VL_DEVOLUCAO").ToString.Trim)

                ' VALOR for the temp row is entries minus returns of this row alone.
                SQL = SQL & Funcoes.SQLDecimal(VL_ENTRADA - VL_DEVOLUCAO) & ","
                SQL = SQL & Funcoes.SQLDecimal(Dataset.Tables("TabelaR1400").Rows(cc)("VL_ENTRADA").ToString.Trim) & ","
                SQL = SQL & Funcoes.SQLDecimal(Dataset.Tables("TabelaR1400").Rows(cc)("VL_DEVOLUCAO").ToString.Trim) & ","

                ' The row's own VL_SLD_ANTERIOR column is written. The running total of the same
                ' name below is not.
                SQL = SQL & Funcoes.SQLDecimal(Dataset.Tables("TabelaR1400").Rows(cc)("VL_SLD_ANTERIOR").ToString.Trim) & ","

                ' The running total adds up this municipality's returns. For example, an entry row
                ' (1000, 0) then a return row (0, 200) gives ValorItem 1000, then 0 - 200 = -200,
                ' so the summed ValorItem is 800.
                VL_SLD_ANTERIOR = VL_SLD_ANTERIOR + VL_DEVOLUCAO
                ' VL_FINAL receives the same value that is written as ValorItem, and keeps the
                ' last one after the loop.
                VL_FINAL = VL_ENTRADA - VL_SLD_ANTERIOR

                ' The period balance is written as zero. Only rows carried from the prior month
                ' contribute a non-zero VL_SLD_PERIODO to the grouped sum.
                SQL = SQL & Funcoes.SQLDecimal(0) & ","
                SQL = SQL & Funcoes.SQLDecimal(VL_ENTRADA - VL_SLD_ANTERIOR) & ","
                SQL = SQL & "'I'"
                SQL = SQL & ")"

                cmd.CommandText = SQL

                cmd.ExecuteNonQuery()

            Next

            ' Collapses the temp rows into one R1400 row per period key, COD_ITEM, MUN and Origem
            ' by summing every amount. For example, the 1000/0 and 0/200 rows above become VALOR
            ' 800, entries 1000, returns 200. A carried row adds only its balances, which affects
            ' VALOR by zero.
            SQL = "Insert R1400( ANO, MES, CaixaEntrada, COD_ITEM, MUN , VALOR,  Origem, VL_DEVOLUCAO, VL_ENTRADA , VL_SLD_ANTERIOR, VL_SLD_PERIODO, ValorItem) "
            SQL = SQL & " Select ANO, "
            SQL = SQL & " MES, "
            SQL = SQL & " CaixaEntrada, "
            SQL = SQL & " COD_ITEM, "
            SQL = SQL & " MUN,"
            SQL = SQL & " VALOR	  = sum(VL_ENTRADA - VL_DEVOLUCAO),"
            SQL = SQL & " Origem,"
            SQL = SQL & " VL_DEVOLUCAO	  = sum(VL_DEVOLUCAO),"
            SQL = SQL & " VL_ENTRADA		  = sum(VL_ENTRADA),"
            SQL = SQL & " VL_SLD_ANTERIOR  = sum(VL_SLD_ANTERIOR),"
            SQL = SQL & " VL_SLD_PERIODO	  = sum(VL_SLD_PERIODO),"
            SQL = SQL & " ValorItem		  = sum(ValorItem)"
            SQL = SQL & " From #R1400"
            SQL = SQL & " group by  ANO, MES, CaixaEntrada, COD_ITEM, MUN, Origem"


            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' True only after the final insert succeeds. Earlier steps are not undone when a later
            ' one throws.
            CalcularR1400 = True

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch E As Exception
            MsgBox(E.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Stamps the server's current time into the column named by CampoUltimoCalculo for the current
    ''' period. This is the date RecalculaApuracao later compares with the integration dates.
    ''' </summary>
    Public Sub AlteraDataRecalculoApuracao(ByVal CampoUltimoCalculo As String, ByVal SPED As String, ByVal GGET As String, ByVal TSPED As String)

        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            ' The column name is bracketed by QuoteIdentifier because it is spliced into the
            ' statement as an identifier, not as a value.
            SQL = "UPDATE SPEDCompetencia SET " & QuoteIdentifier(CampoUltimoCalculo) & " = GETDATE()" & Space(1)
            SQL = SQL & "WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & Space(1)
            SQL = SQL & "AND Ano = " & Funcoes.aspas(ANO) & Space(1)
            SQL = SQL & "AND Mes = " & Funcoes.aspas(MES) & Space(1)

            ' When GGET or TSPED is "S", this statement replaces the SPEDCompetencia one instead
            ' of running in addition to it. Exactly one of the two tables is updated.
            If GGET = "S" Or TSPED = "S" Then
                SQL = "UPDATE TORROREXGadGetCompetencia SET " & QuoteIdentifier(CampoUltimoCalculo) & " = GETDATE()" & Space(1)
                SQL = SQL & "WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & Space(1)
                SQL = SQL & "AND Ano = " & Funcoes.aspas(ANO) & Space(1)
                SQL = SQL & "AND Mes = " & Funcoes.aspas(MES) & Space(1)

            End If

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch E As Exception
            MsgBox(E.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Shows the period's R1400 totals per COD_ITEM and MUN in the grid. The sums cover both 'T'
    ''' and 'I' rows of a key.
    ''' </summary>
    Public Sub PopulaGrid(ByRef dgv As DataGridView)

        Try

            ' Dropping the columns lets the grid rebuild its columns from the freshly filled
            ' table.
            dgv.Columns.Clear()

            If Dataset.Tables.Contains("Tabela") Then
                Dataset.Tables("Tabela").Clear()
            End If

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "		  SELECT "
            SQL = SQL & "	   r.COD_ITEM, "
            SQL = SQL & "	   r.MUN,"
            ' A correlated subquery takes the largest Cidade name among participants with that
            ' municipality code. It yields NULL when no participant matches.
            SQL = SQL & "	   DescricaoMunicipio = (select UPPER(max(p.Cidade)) from participante p where r.mun = p.codigocidade ),"
            SQL = SQL & "	   sum(r.VL_ENTRADA) ""Valor Entrada"","
            SQL = SQL & "	   sum(r.VL_DEVOLUCAO) ""Valor Devolucao"","
            SQL = SQL & "	   sum(r.VL_SLD_ANTERIOR) ""Saldo Periodos Anteriores"","
            SQL = SQL & "	   sum(r.VL_SLD_PERIODO) ""Saldo Para Os Proximos Periodos"", "
            SQL = SQL & "	   sum(r.VALOR) ValorFinal"
            SQL = SQL & " FROM R1400 r(NOLOCK)"
            SQL = SQL & " WHERE	r.CaixaEntrada		=" & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & "		AND Ano				=" & Funcoes.aspas(ANO)
            SQL = SQL & "		AND Mes				=" & Funcoes.aspas(MES)
            SQL = SQL & " GROUP BY r.ANo, r.mes, r.caixaentrada, r.cod_item, r.mun"

            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(Dataset, "Tabela")
            ' Binding through DataSource plus DataMember selects the named table inside the shared
            ' Dataset.
            dgv.DataSource = Dataset
            dgv.DataMember = "Tabela"


        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch E As Exception
            MsgBox(E.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Lists the documents of the single municipality in MUN that feed the entry sum, one row per
    ''' document, with the Excluir1400 flag. ValorFinal uses the same item formula as CalcularR1400
    ''' but counts excluded items too.
    ''' </summary>
    Public Sub PopulaGridNotas(ByRef dgv As DataGridView)

        Try

            If Dataset.Tables.Contains("Notas") Then
                Dataset.Tables("Notas").Clear()
            End If

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "SELECT DISTINCT IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER,NUM_DOC, "
            SQL = SQL & " MUN                               = p.CodigoCidade,"
            SQL = SQL & " DescricaoMunicipio                = UPPER(p.Cidade),"
            ' A NULL flag is shown as 'N', the same reading CalcularR1400 uses.
            SQL = SQL & " Excluir1400                       = isnull(Excluir1400, 'N'),"
            SQL = SQL & " ValorFinal                        = SUM((ISNULL(c.C170_VL_ITEM,0) - ISNULL(c.C170_VL_DESC,0) + ISNULL(c.C170_VL_FRT,0) + ISNULL(c.C170_VL_SEG,0) + ISNULL(c.C170_VL_OUT_DA,0) + ISNULL(c.C170_ValorII,0) + ISNULL(c.C170_VL_ICMS_ST,0) + ISNULL(c.C170_VL_IPI,0)))"
            SQL = SQL & " FROM  Buffer_C100 c, Participante p"
            SQL = SQL & " WHERE CaixaEntrada                =" & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND   ANO                         =" & Funcoes.aspas(ANO)
            SQL = SQL & " AND   MES                         =" & Funcoes.aspas(MES)
            SQL = SQL & " AND   p.cnpjcpf                   = c.COD_PART"
            SQL = SQL & " AND   IND_OPER                    = '0'"
            SQL = SQL & " AND   COD_SIT NOT IN ('02','03')"
            SQL = SQL & " AND   p.Ativ39ICMS                = 'P'"
            SQL = SQL & " AND   p.CodigoCidade          = " & Funcoes.aspas(MUN) & Space(1)
            SQL = SQL & " AND   C170_CFOP in ('1102', '1101', '2102', '2101', '1401', '1403', '1949', '2401', '1401', '1910', '2910','1556','2556','1551','2551')"
            SQL = SQL & " GROUP BY IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, p.CodigoCidade, p.Cidade, c.Excluir1400"

            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(Dataset, "Notas")

            dgv.DataSource = Dataset
            dgv.DataMember = "Notas"

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch E As Exception
            MsgBox(E.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Same document list as PopulaGridNotas, but for every municipality selected in dgvMun. With
    ''' no selected rows the IN list is empty, the server rejects the statement, and the database
    ''' catch reports it.
    ''' </summary>
    Public Sub PopulaGridNotasExcel(ByRef dgv As DataGridView, ByVal dgvMun As DataGridView)

        Try

            If Dataset.Tables.Contains("Notas") Then
                Dataset.Tables("Notas").Clear()
            End If

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "SELECT DISTINCT IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER,NUM_DOC, "
            SQL = SQL & " MUN                               = p.CodigoCidade,"
            SQL = SQL & " DescricaoMunicipio                = UPPER(p.Cidade),"
            SQL = SQL & " Excluir1400                       = isnull(Excluir1400, 'N'),"
            SQL = SQL & " ValorFinal                        = SUM((ISNULL(c.C170_VL_ITEM,0) - ISNULL(c.C170_VL_DESC,0) + ISNULL(c.C170_VL_FRT,0) + ISNULL(c.C170_VL_SEG,0) + ISNULL(c.C170_VL_OUT_DA,0) + ISNULL(c.C170_ValorII,0) + ISNULL(c.C170_VL_ICMS_ST,0) + ISNULL(c.C170_VL_IPI,0)))"
            SQL = SQL & " FROM  Buffer_C100 c, Participante p"
            SQL = SQL & " WHERE CaixaEntrada                =" & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND   ANO                         =" & Funcoes.aspas(ANO)
            SQL = SQL & " AND   MES                         =" & Funcoes.aspas(MES)
            SQL = SQL & " AND   p.cnpjcpf                   = c.COD_PART"
            SQL = SQL & " AND   IND_OPER                    = '0'"
            SQL = SQL & " AND   COD_SIT NOT IN ('02','03')"
            SQL = SQL & " AND   p.Ativ39ICMS                = 'P'"
            SQL = SQL & " AND p.CodigoCidade in ("

            Dim Virgula As Boolean = False

            ' The Virgula flag puts a comma before every value except the first. For example,
            ' selecting two rows gives 'A' ,'B'.
            For Each RowM As DataGridViewRow In dgvMun.SelectedRows
                If Virgula Then
                    SQL = SQL & "," & Funcoes.aspas(RowM.Cells("MUN").Value) & Space(1)
                Else
                    SQL = SQL & Funcoes.aspas(RowM.Cells("MUN").Value) & Space(1)
                    Virgula = True
                End If
            Next

            SQL = SQL & ")"
            SQL = SQL & " AND   C170_CFOP in ('1102', '1101', '2102', '2101', '1401', '1403', '1949', '2401', '1401', '1910', '2910')"
            SQL = SQL & " GROUP BY IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, p.CodigoCidade, p.Cidade, c.Excluir1400"

            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(Dataset, "Notas")

            dgv.DataSource = Dataset
            dgv.DataMember = "Notas"

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch E As Exception
            MsgBox(E.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Builds item-level rows for the selected municipalities in the temp table #t. It then
    ''' overwrites the base, the ICMS and the rate of some CFOPs from ProdutosSefaz, and fills the
    ''' caller's dataset table "Tabela". Errors are rethrown as a new Exception carrying the
    ''' message, so the caller must handle them.
    ''' </summary>
    Public Sub PopulaGridItensNotas(ByRef dt As DataSet, ByVal dgv As DataGridView)

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "SELECT"
            SQL = SQL & " C170_COD_ITEM, "
            SQL = SQL & " NUM_DOC, "
            SQL = SQL & " C170_DESCR_COMPL, "
            SQL = SQL & " C170_CFOP, "
            SQL = SQL & " sum(C170_VL_ITEM) as C170_VL_ITEM, "
            SQL = SQL & " sum(C170_VL_BC_ICMS) as C170_VL_BC_ICMS, "
            SQL = SQL & " C170_ALIQ_ICMS, "
            SQL = SQL & " sum(C170_VL_ICMS) as C170_VL_ICMS,  "
            SQL = SQL & " MUN = p.CodigoCidade, "
            SQL = SQL & " DescricaoMunicipio = UPPER(p.Cidade), "
            SQL = SQL & " ValorFinalItem                    = SUM((ISNULL(c.C170_VL_ITEM,0) - ISNULL(c.C170_VL_DESC,0) + ISNULL(c.C170_VL_FRT,0) + ISNULL(c.C170_VL_SEG,0) + ISNULL(c.C170_VL_OUT_DA,0) + ISNULL(c.C170_ValorII,0) + ISNULL(c.C170_VL_ICMS_ST,0) + ISNULL(c.C170_VL_IPI,0))),"
            ' VBIP is item value minus discount plus freight and insurance. It becomes the
            ' replacement ICMS base in the update below.
            SQL = SQL & " VBIP  = SUM((ISNULL(c.C170_VL_ITEM,0) - ISNULL(c.C170_VL_DESC,0) + ISNULL(c.C170_VL_FRT,0) + ISNULL(c.C170_VL_SEG,0)))"

            ' SELECT INTO creates #t in this connection's session. The update and select below
            ' must run before the connection is closed.
            SQL = SQL & " into #t"

            SQL = SQL & " FROM  Buffer_C100 c, Participante p"
            SQL = SQL & " WHERE (CaixaEntrada                =" & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND   ANO                         =" & Funcoes.aspas(ANO)
            SQL = SQL & " AND   MES                         =" & Funcoes.aspas(MES)
            SQL = SQL & " AND   p.cnpjcpf                   = c.COD_PART"
            SQL = SQL & " AND   IND_OPER                    = '0'"
            SQL = SQL & " AND   COD_SIT NOT IN ('02','03')"
            SQL = SQL & " AND   p.Ativ39ICMS                = 'P'"
            SQL = SQL & " AND ("

            Dim Ok As Boolean = False

            ' Each selected municipality adds an OR term. With none selected, the parentheses stay
            ' empty and the statement fails.
            For Each RowM As DataGridViewRow In dgv.SelectedRows

                If Ok Then
                    SQL = SQL & " OR "
                End If

                SQL = SQL & "p.CodigoCidade        = " & Funcoes.aspas(RowM.Cells("MUN").Value) & Space(1)

                Ok = True

            Next

            ' Items with a CFOP in the long list qualify only when C170_VL_ICMS > 0. The four
            ' codes repeated after the OR qualify whatever their ICMS.
            SQL = SQL & " )) AND   ((C170_CFOP in ('1102', '1101', '2102', '2101', '1401', '1403', '1949', '2401', '1401', '1910', '2910','1556','2556','1551','2551')"
            SQL = SQL & " and C170_VL_ICMS > 0) "
            SQL = SQL & " or  C170_CFOP in ('1556','2556','1551','2551'))"

            ' The grouping includes the summed item columns, so SUM merges only lines that share
            ' those values.
            SQL = SQL & " GROUP BY C170_COD_ITEM, C170_DESCR_COMPL, NUM_DOC,C170_CFOP,C170_VL_ITEM, "
            SQL = SQL & " C170_VL_BC_ICMS,C170_ALIQ_ICMS,C170_VL_ICMS,p.CodigoCidade,p.Cidade"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()


            ' For the four CFOPs, matching active products of this UF whose validity covers the
            ' period's first day get base = VBIP, ICMS = VBIP * rate / 100 and the product's rate.
            ' For example, VBIP 1000 at rate 18 gives ICMS 180.
            SQL = " UPDATE #t "
            SQL += " SET C170_VL_BC_ICMS = VBIP, "
            SQL += " C170_VL_ICMS = VBIP * (SaidaICMSAliq/100), "
            SQL += " C170_ALIQ_ICMS = SaidaICMSAliq"
            SQL += " From ProdutosSefaz"
            SQL += " Where C170_COD_ITEM = Produto "
            SQL += " and  IndAtivProd = '1' "
            SQL += " and  C170_CFOP in ('1556','2556','1551','2551')"

            SQL += " and  UF = " & Funcoes.aspas(UF)
            ' The first day of the period is built as ANO-MES-01 and compared with each product's
            ' validity range.
            SQL += " and " & Funcoes.aspas(ANO & "-" & MES & "-01") & " between VigenciaInicio and VigenciaFinal"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = " Select * from  #t "

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            dtAdapter.SelectCommand = cmd
            ' Fill adds to "Tabela" in the caller's dataset. A table left from an earlier call
            ' keeps its old rows.
            dtAdapter.Fill(dt, "Tabela")

        Catch ex As OleDbException
            Throw New Exception(ex.Message)
        Catch E As Exception
            Throw New Exception(E.Message)
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Loads one row per document item with ICMS above zero, for every municipality of the period,
    ''' into the caller's "Tabela" with no grouping. Errors are rethrown to the caller.
    ''' </summary>
    Public Sub PopulaItensNotasE113(ByRef dt As DataSet)

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "SELECT"
            SQL = SQL & " Ano, Mes, CaixaEntrada, COD_PART, IND_OPER, COD_MOD, SER, NUM_DOC, DT_DOC, CHV_NFE, c170_NUM_ITEM, c170_COD_ITEM, C170_VL_ICMS "
            SQL = SQL & " FROM  Buffer_C100 c, Participante p"
            SQL = SQL & " WHERE CaixaEntrada                =" & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND   ANO                         =" & Funcoes.aspas(ANO)
            SQL = SQL & " AND   MES                         =" & Funcoes.aspas(MES)
            SQL = SQL & " AND   p.cnpjcpf                   = c.COD_PART"
            SQL = SQL & " AND   IND_OPER                    = '0'"
            SQL = SQL & " AND   COD_SIT NOT IN ('02','03')"
            SQL = SQL & " AND   p.Ativ39ICMS                = 'P'"
            SQL = SQL & " AND   C170_CFOP in ('1102', '1101', '2102', '2101', '1401', '1403', '1949', '2401', '1401', '1910', '2910')"
            SQL = SQL & " and	C170_VL_ICMS > 0 "

            cmd.CommandText = SQL

            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(dt, "Tabela")

        Catch ex As OleDbException
            Throw New Exception(ex.Message)
        Catch E As Exception
            Throw New Exception(E.Message)
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Lists the return documents (IND_OPER '1' with the return CFOP list) of the municipality in
    ''' MUN. These are the documents that feed VL_DEVOLUCAO in CalcularR1400's second branch.
    ''' </summary>
    Public Sub PopulaGridNotasDevolucoes(ByRef dgv As DataGridView)

        Try

            dgv.Columns.Clear()

            If Dataset.Tables.Contains("NotasDevolucoes") Then
                Dataset.Tables("NotasDevolucoes").Clear()
            End If

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "SELECT DISTINCT IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER,NUM_DOC, "
            SQL = SQL & " MUN                               = p.CodigoCidade,"
            SQL = SQL & " DescricaoMunicipio                = UPPER(p.Cidade),"
            SQL = SQL & " Excluir1400                       = isnull(Excluir1400, 'N'),"
            ' This total includes excluded items. The Excluir1400 column shows which ones
            ' CalcularR1400 leaves out.
            SQL = SQL & " ValorFinal                        = SUM((ISNULL(c.C170_VL_ITEM,0) - ISNULL(c.C170_VL_DESC,0) + ISNULL(c.C170_VL_FRT,0) + ISNULL(c.C170_VL_SEG,0) + ISNULL(c.C170_VL_OUT_DA,0) + ISNULL(c.C170_ValorII,0) + ISNULL(c.C170_VL_ICMS_ST,0) + ISNULL(c.C170_VL_IPI,0)))"
            SQL = SQL & " 		FROM  Buffer_C100 c, Participante p"
            SQL = SQL & " WHERE CaixaEntrada                =" & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND   ANO                         =" & Funcoes.aspas(ANO)
            SQL = SQL & " AND   MES                         =" & Funcoes.aspas(MES)
            SQL = SQL & " AND   p.cnpjcpf                   = c.COD_PART"
            SQL = SQL & " AND   IND_OPER                    = '1'"
            SQL = SQL & " AND   COD_SIT NOT IN ('02','03') "
            SQL = SQL & " AND	  C170_cfop in ('5202','6202','5411','6411') "
            SQL = SQL & " AND   p.Ativ39ICMS                = 'P' "
            SQL = SQL & " AND   p.CodigoCidade        =" & Funcoes.aspas(MUN)
            SQL = SQL & " GROUP BY IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, p.CodigoCidade, p.Cidade, c.Excluir1400"

            cmd.CommandText = SQL

            dtAdapter.SelectCommand = cmd

            dtAdapter.Fill(Dataset, "NotasDevolucoes")

            dgv.DataSource = Dataset
            dgv.DataMember = "NotasDevolucoes"

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch E As Exception
            MsgBox(E.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Sets the Excluir1400 flag on every item line of one document of the current period,
    ''' identified by all the given document fields. R1400 totals change only when CalcularR1400
    ''' runs again and reads the flag.
    ''' </summary>
    Public Sub Atualiza_ExcluirR1400(ByVal Excluir1400 As String, ByVal Num_doc As String, ByVal Ind_Oper As String, _
                                     ByVal Ind_Emit As String, ByVal Cod_part As String, ByVal Cod_mod As String, ByVal Cod_sit As String, _
                                     ByVal Ser As String)

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "UPDATE Buffer_C100 SET"
            SQL = SQL & " Excluir1400           = " & Funcoes.aspas(Excluir1400)
            SQL = SQL & " WHERE CaixaEntrada    =" & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND   ANO             =" & Funcoes.aspas(ANO)
            SQL = SQL & " AND   MES             =" & Funcoes.aspas(MES)
            SQL = SQL & " AND   NUM_DOC         =" & Funcoes.aspas(Num_doc)
            SQL = SQL & " AND   IND_OPER        =" & Funcoes.aspas(Ind_Oper)
            SQL = SQL & " AND   IND_EMIT        =" & Funcoes.aspas(Ind_Emit)
            SQL = SQL & " AND   COD_PART        =" & Funcoes.aspas(Cod_part)
            SQL = SQL & " AND   COD_MOD         =" & Funcoes.aspas(Cod_mod)
            SQL = SQL & " AND   COD_SIT         =" & Funcoes.aspas(Cod_sit)
            SQL = SQL & " AND   SER             =" & Funcoes.aspas(Ser)

            cmd.CommandText = SQL

            cmd.ExecuteNonQuery()

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch E As Exception
            MsgBox(E.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Wraps a name in brackets and doubles every ']' inside it, so the name stays one identifier.
    ''' For example, "a]b" becomes "[a]]b]".
    ''' </summary>
    Private Function QuoteIdentifier(ByVal Nome As String) As String
        Return "[" & Nome.Replace("]", "]]") & "]"
    End Function

End Class
