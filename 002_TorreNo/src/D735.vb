' Reads, inserts and deletes D735 rows (observation code and text per document) and D737 rows
' (item-level adjustment values) for one inbox, and fills grids from them. Callers set the public
' key fields (Ano, Mes, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, and item
' fields for D737) before each call. Every method builds its SQL from those fields plus the
' CaixaEntrada given to the constructor, opens the shared connection DB and closes it in Finally.
' When OrigemTela is positive, the inserts first fetch a standard description, observation and
' legal basis through ComplementoPadrao on a second connection. Reading methods and the combined
' deletes show a message box and return normally on error, while the inserts and single-table
' deletes throw a new Exception to the caller.
Imports System.Data.OleDb
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Public Class D735
    ''' <summary>
    ''' Helper instance whose aspas and SQLDecimal results are spliced into every statement text
    ''' below.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Connection for all D735/D737 statements. Each method opens it only if it is closed and
    ''' closes it in Finally, so it is closed again between calls.
    ''' </summary>
    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim objTran As OleDbTransaction
    ''' <summary>
    ''' Second connection, used only by ComplementoPadrao and Recupera_CodAjuste and always pointed
    ''' at the CENTRALIZADOR database, whatever DB uses.
    ''' </summary>
    Dim DB2 As New OleDbConnection
    Dim cmd2 As New OleDbCommand
    Dim DataSet As New DataSet
    Dim dtAdapter As New OleDbDataAdapter
    ''' <summary>
    ''' Reader field shared by the select methods and ComplementoPadrao. The inserts call
    ''' ComplementoPadrao before DB is opened, so the two uses never overlap.
    ''' </summary>
    Dim RS As OleDbDataReader
    ''' <summary>
    ''' Statement text shared by every method, including ComplementoPadrao. The inserts therefore
    ''' run the lookup first and only then rebuild SQL for their own statement.
    ''' </summary>
    Dim SQL As String
    Dim ConnectionStringSPED As String = ""
    Dim ConnectionStringCENTRALIZADOR As String = ""
    Dim ConnectionStringLANROBEX As String = ""
    Dim CaixaEntrada As String = ""
    ''' <summary>
    ''' Kept as text. WHERE clauses compare Val of these values, so Mes "03" is sent as 3 and a
    ''' non-numeric value as 0, while the inserts store them quoted as given.
    ''' </summary>
    Public Ano As String = ""
    Public Mes As String = ""
    ''' <summary>
    ''' Read only by PopulaGridD735 and ExcluirRegistroD735D737OriremTela. Every other method takes
    ''' an OrigemTela parameter that hides this field.
    ''' </summary>
    Public OrigemTela As String = ""
    ''' <summary>
    ''' Document key shared by all D735 and D737 statements. A changed value makes later selects and
    ''' deletes target a different document.
    ''' </summary>
    Public IND_OPER As String = ""
    Public IND_EMIT As String = ""
    Public COD_PART As String = ""
    Public COD_MOD As String = ""
    Public COD_SIT As String = ""
    Public SER As String = ""
    Public NUM_DOC As String = ""
    Public COD_OBS As String = ""
    Public TXT_COMPL As String = ""
    Public NUM_ITEM As String = ""
    Public COD_ITEM As String = ""
    Public VL_BC_ICMS As String = ""
    Public ALIQ_ICMS As String = ""
    Public VL_ICMS As String = ""
    Public VL_OUTROS As String = ""
    Public UF As String = ""
    Public COD_AJ_APUR As String = ""
    Public DESCR_COMPL_AJ As String = ""
    Public FundamentacaoLegal As String = ""
    ''' <summary>
    ''' Uses the SPED connection string when it is not blank and falls back to CENTRALIZADOR
    ''' otherwise. For example, an SPED value of "  " trims to length 0, so CENTRALIZADOR is used.
    ''' </summary>
    Public Sub New(ByVal _ConnectionStringLANROBEX As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)
        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringLANROBEX = _ConnectionStringLANROBEX
        CaixaEntrada = _CaixaEntrada
        DB.ConnectionString = ConnectionStringCENTRALIZADOR
        If ConnectionStringSPED.Trim.Length > 0 Then
            DB.ConnectionString = ConnectionStringSPED
        End If
        ' The single command is bound to DB once here. Each method only swaps its CommandText.
        cmd.Connection = DB
    End Sub
    ''' <summary>
    ''' Loads COD_OBS and TXT_COMPL for the document key and the given origin. It returns True when
    ''' the query runs, even if no row matched, in which case both fields keep their earlier values.
    ''' After an error it shows a message and returns False.
    ''' </summary>
    Public Function SelectRegistroD735(ByVal OrigemTela As String) As Boolean
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            ' The (nolock) table hint makes SQL Server read without taking shared locks, so
            ' uncommitted rows can be seen.
            SQL = "SELECT * FROM D735 (nolock)"
            SQL &= " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " and ANO=" & CStr(Val(Ano))
            SQL &= " AND MES=" & CStr(Val(Mes))
            SQL &= " AND IND_OPER=" & Funcoes.aspas(IND_OPER)
            SQL &= " AND IND_EMIT=" & Funcoes.aspas(IND_EMIT)
            SQL &= " AND COD_PART=" & Funcoes.aspas(COD_PART)
            SQL &= " AND COD_MOD=" & Funcoes.aspas(COD_MOD)
            SQL &= " AND COD_SIT=" & Funcoes.aspas(COD_SIT)
            SQL &= " AND SER=" & Funcoes.aspas(SER)
            SQL &= " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
            SQL &= " AND OrigemTela=" & Funcoes.aspas(OrigemTela)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ' Only the first matching row is read. A DBNull column turns into "" through ToString.
            If RS.Read Then
                COD_OBS = RS("COD_OBS").ToString.Trim
                TXT_COMPL = RS("TXT_COMPL").ToString.Trim
            End If
            RS.Close()
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Same pattern as SelectRegistroD735, narrowed further by NUM_ITEM and COD_ITEM. It fills the
    ''' seven value and adjustment fields as trimmed text.
    ''' </summary>
    Public Function SelectRegistroD737(ByVal OrigemTela As String) As Boolean
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            SQL = "SELECT * FROM D737 (nolock)"
            SQL &= " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " and ANO=" & CStr(Val(Ano))
            SQL &= " AND MES=" & CStr(Val(Mes))
            SQL &= " AND IND_OPER=" & Funcoes.aspas(IND_OPER)
            SQL &= " AND IND_EMIT=" & Funcoes.aspas(IND_EMIT)
            SQL &= " AND COD_PART=" & Funcoes.aspas(COD_PART)
            SQL &= " AND COD_MOD=" & Funcoes.aspas(COD_MOD)
            SQL &= " AND COD_SIT=" & Funcoes.aspas(COD_SIT)
            SQL &= " AND SER=" & Funcoes.aspas(SER)
            SQL &= " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
            SQL &= " AND OrigemTela=" & Funcoes.aspas(OrigemTela)
            SQL &= " AND NUM_ITEM=" & Funcoes.aspas(NUM_ITEM)
            SQL &= " AND COD_ITEM=" & Funcoes.aspas(COD_ITEM)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            If RS.Read Then
                VL_BC_ICMS = RS("VL_BC_ICMS").ToString.Trim
                ALIQ_ICMS = RS("ALIQ_ICMS").ToString.Trim
                VL_ICMS = RS("VL_ICMS").ToString.Trim
                VL_OUTROS = RS("VL_OUTROS").ToString.Trim
                UF = RS("UF").ToString.Trim
                COD_AJ_APUR = RS("COD_AJ_APUR").ToString.Trim
                DESCR_COMPL_AJ = RS("DESCR_COMPL_AJ").ToString.Trim
            End If
            RS.Close()
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Inserts one D735 row after an optional standard-complement lookup and a duplicate check. It
    ''' returns False if a duplicate exists and True after the insert, and throws on database
    ''' errors.
    ''' </summary>
    Public Function IncluirRegistroD735(ByVal OrigemTela As String) As Boolean
        IncluirRegistroD735 = False
        Dim COD_OBS_Temp = ""
        Dim Observacao As String = ""
        Dim FundamentacaoLegalParaGIA As String = ""
        ' Val maps "15" to 15, so the lookup runs. "", "0" and "abc" give 0 and skip it.
        If Val(OrigemTela) > 0 Then
            ' COD_AJ_APUR is passed twice. ComplementoPadrao never assigns its ByRef COD_AJ_APUR,
            ' so the field stays as it was, while the looked-up description lands in COD_OBS_Temp.
            ComplementoPadrao(Me.COD_AJ_APUR, Me.COD_AJ_APUR, COD_OBS_Temp, Observacao, FundamentacaoLegalParaGIA, OrigemTela)
        End If
        ' A looked-up description replaces the DESCR_COMPL_AJ field, which a later
        ' IncluirRegistroD737 on this instance then inserts. Without one, the field keeps the
        ' caller's value.
        If COD_OBS_Temp.Trim.Length = 0 Then
            COD_OBS_Temp = DESCR_COMPL_AJ
        Else
            DESCR_COMPL_AJ = COD_OBS_Temp
        End If
        ' Splits the standard observation: its first six characters, padded with spaces, become
        ' COD_OBS; the text from position 8 becomes TXT_COMPL; position 7 is dropped. "AB" gives
        ' "AB    " and "". An empty observation leaves both fields as the caller set them.
        If Observacao <> ("") Then
            COD_OBS = Mid(Observacao.ToString.Trim & Space(6), 1, 6)
            TXT_COMPL = Mid(Observacao.ToString.Trim, 8)
        End If
        ' Kept on the instance because IncluirRegistroD737 writes this field when its own lookup
        ' finds no legal basis.
        FundamentacaoLegal = FundamentacaoLegalParaGIA
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            ' Counts existing rows with the same key, origin and COD_OBS. COD_OBS already holds
            ' the value derived above, so the check matches what would be inserted.
            SQL = "SELECT COUNT(*) FROM D735 "
            SQL &= " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " and ANO=" & CStr(Val(Ano))
            SQL &= " AND MES=" & CStr(Val(Mes))
            SQL &= " AND IND_OPER=" & Funcoes.aspas(IND_OPER)
            SQL &= " AND IND_EMIT=" & Funcoes.aspas(IND_EMIT)
            SQL &= " AND COD_PART=" & Funcoes.aspas(COD_PART)
            SQL &= " AND COD_MOD=" & Funcoes.aspas(COD_MOD)
            SQL &= " AND COD_SIT=" & Funcoes.aspas(COD_SIT)
            SQL &= " AND SER=" & Funcoes.aspas(SER)
            SQL &= " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
            SQL &= " AND OrigemTela=" & Funcoes.aspas(OrigemTela)
            SQL &= " AND COD_OBS=" & Funcoes.aspas(COD_OBS)
            cmd.CommandText = SQL
            ' Exit Function here still runs Finally, which closes DB, and the return value stays
            ' False.
            If Val(cmd.ExecuteScalar.ToString) > 0 Then
                MsgBox("Lançamento já existente!", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Function
            End If
            SQL = "INSERT INTO D735("
            SQL &= "Ano,"
            SQL &= "Mes,"
            SQL &= "IND_OPER,"
            SQL &= "IND_EMIT,"
            SQL &= "COD_PART,"
            SQL &= "COD_MOD,"
            SQL &= "COD_SIT,"
            SQL &= "SER,"
            SQL &= "NUM_DOC,"
            SQL &= "COD_OBS,"
            SQL &= "TXT_COMPL,"
            SQL &= "CaixaEntrada,"
            SQL &= "OrigemTela"
            SQL &= ") VALUES ("
            SQL &= Funcoes.aspas(Ano) & ","
            SQL &= Funcoes.aspas(Mes) & ","
            SQL &= Funcoes.aspas(IND_OPER) & ","
            SQL &= Funcoes.aspas(IND_EMIT) & ","
            SQL &= Funcoes.aspas(COD_PART) & ","
            SQL &= Funcoes.aspas(COD_MOD) & ","
            SQL &= Funcoes.aspas(COD_SIT) & ","
            SQL &= Funcoes.aspas(SER) & ","
            SQL &= Funcoes.aspas(NUM_DOC) & ","
            SQL &= Funcoes.aspas(COD_OBS) & ","
            SQL &= Funcoes.aspas(TXT_COMPL) & ","
            SQL &= Funcoes.aspas(CaixaEntrada) & ","
            SQL &= Funcoes.aspas(OrigemTela)
            SQL &= ")"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
        Catch ex As OleDb.OleDbException
            ' Callers receive a plain Exception that carries only the prefixed message, whatever
            ' the original exception type.
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        IncluirRegistroD735 = True
    End Function
    ''' <summary>
    ''' Inserts one D737 item row with the same lookup and field updates as IncluirRegistroD735 but
    ''' without a COUNT check. The return value is True after the insert, and database errors are
    ''' thrown.
    ''' </summary>
    Public Function IncluirRegistroD737(ByVal OrigemTela As String) As Boolean
        Dim COD_OBS_Temp = ""
        Dim Observacao As String = ""
        Dim FundamentacaoLegalParaGIA As String = ""
        If Val(OrigemTela) > 0 Then
            ComplementoPadrao(Me.COD_AJ_APUR, Me.COD_AJ_APUR, COD_OBS_Temp, Observacao, FundamentacaoLegalParaGIA, OrigemTela)
        End If
        If COD_OBS_Temp.Trim.Length = 0 Then
            COD_OBS_Temp = DESCR_COMPL_AJ
        Else
            DESCR_COMPL_AJ = COD_OBS_Temp
        End If
        ' Same split as in IncluirRegistroD735. Only COD_OBS is inserted into D737; TXT_COMPL is
        ' only stored on the instance.
        If Observacao <> ("") Then
            COD_OBS = Mid(Observacao.ToString.Trim & Space(6), 1, 6)
            TXT_COMPL = Mid(Observacao.ToString.Trim, 8)
        End If
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            SQL = "INSERT INTO D737("
            SQL &= "Ano,"
            SQL &= "Mes,"
            SQL &= "IND_OPER,"
            SQL &= "IND_EMIT,"
            SQL &= "COD_PART,"
            SQL &= "COD_MOD,"
            SQL &= "COD_SIT,"
            SQL &= "SER,"
            SQL &= "NUM_DOC,"
            SQL &= "NUM_ITEM,"
            SQL &= "COD_AJ,"
            SQL &= "DESCR_COMPL_AJ,"
            SQL &= "COD_ITEM,"
            SQL &= "VL_BC_ICMS,"
            SQL &= "ALIQ_ICMS,"
            SQL &= "VL_ICMS,"
            SQL &= "VL_OUTROS,"
            SQL &= "UF,"
            SQL &= "CaixaEntrada,"
            SQL &= "COD_OBS,"
            SQL &= "OrigemTela,"
            SQL &= "FundamentacaoLegalParaGIA"
            SQL &= ") VALUES ("
            SQL &= Funcoes.aspas(Ano) & ","
            SQL &= Funcoes.aspas(Mes) & ","
            SQL &= Funcoes.aspas(IND_OPER) & ","
            SQL &= Funcoes.aspas(IND_EMIT) & ","
            SQL &= Funcoes.aspas(COD_PART) & ","
            SQL &= Funcoes.aspas(COD_MOD) & ","
            SQL &= Funcoes.aspas(COD_SIT) & ","
            SQL &= Funcoes.aspas(SER) & ","
            SQL &= Funcoes.aspas(NUM_DOC) & ","
            SQL &= Funcoes.aspas(NUM_ITEM) & ","
            ' The COD_AJ_APUR field is written to the column named COD_AJ.
            SQL &= Funcoes.aspas(COD_AJ_APUR) & ","
            SQL &= Funcoes.aspas(DESCR_COMPL_AJ) & ","
            SQL &= Funcoes.aspas(COD_ITEM) & ","
            ' Numeric values are formatted by SQLDecimal and spliced in without aspas.
            SQL &= Funcoes.SQLDecimal(VL_BC_ICMS) & ","
            SQL &= Funcoes.SQLDecimal(ALIQ_ICMS) & ","
            SQL &= Funcoes.SQLDecimal(VL_ICMS) & ","
            SQL &= Funcoes.SQLDecimal(VL_OUTROS) & ","
            SQL &= Funcoes.aspas(UF) & ","
            SQL &= Funcoes.aspas(CaixaEntrada) & ","
            SQL &= Funcoes.aspas(COD_OBS) & ","
            SQL &= Funcoes.aspas(OrigemTela) & ","
            ' The only positional OleDb placeholder. Its value is supplied by the single parameter
            ' added below.
            SQL &= "?"
            SQL &= ")"
            cmd.CommandText = SQL
            ' Uses the legal basis found by the lookup above. Without one, it holds the value set by
            ' the last IncluirRegistroD735 on this instance, or by the caller.
            cmd.Parameters.AddWithValue("?", If(FundamentacaoLegalParaGIA.Trim.Length > 0, FundamentacaoLegalParaGIA, FundamentacaoLegal))
            cmd.ExecuteNonQuery()
        Catch ex As OleDb.OleDbException
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            ' Clearing in Finally stops the shared command from carrying this parameter into later
            ' statements, whose text has no placeholder.
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        IncluirRegistroD737 = True
    End Function
    ''' <summary>
    ''' Removes a whole document: D737 items first, then D735 rows. The filter has no COD_SIT or
    ''' OrigemTela, so rows of every situation and origin for that document are removed. It returns
    ''' True on success; on error it shows a message and returns False.
    ''' </summary>
    Public Function ExcluirRegistroD735D737() As Boolean
        ExcluirRegistroD735D737 = False
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            SQL = " DELETE FROM D737 "
            SQL &= " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " and ANO=" & CStr(Val(Ano))
            SQL &= " AND MES=" & CStr(Val(Mes))
            SQL &= " AND IND_OPER=" & Funcoes.aspas(IND_OPER)
            SQL &= " AND IND_EMIT=" & Funcoes.aspas(IND_EMIT)
            SQL &= " AND COD_PART=" & Funcoes.aspas(COD_PART)
            SQL &= " AND COD_MOD=" & Funcoes.aspas(COD_MOD)
            SQL &= " AND SER=" & Funcoes.aspas(SER)
            SQL &= " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
            cmd.CommandText = SQL
            ' Each delete runs on its own. If the D735 delete fails, the D737 rows removed here
            ' stay removed.
            cmd.ExecuteNonQuery()
            SQL = "DELETE D735"
            SQL &= " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " and ANO=" & CStr(Val(Ano))
            SQL &= " AND MES=" & CStr(Val(Mes))
            SQL &= " AND IND_OPER=" & Funcoes.aspas(IND_OPER)
            SQL &= " AND IND_EMIT=" & Funcoes.aspas(IND_EMIT)
            SQL &= " AND COD_PART=" & Funcoes.aspas(COD_PART)
            SQL &= " AND COD_MOD=" & Funcoes.aspas(COD_MOD)
            SQL &= " AND SER=" & Funcoes.aspas(SER)
            SQL &= " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            ' Returning inside Try still runs Finally, which closes DB.
            Return True
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Deletes the D735 rows for the key and origin and throws on database errors. VerificaD737
    ''' decides whether rows that still have D737 items are kept.
    ''' </summary>
    Public Function ExcluirRegistroD735(ByVal OrigemTela As String, ByVal VerificaD737 As Boolean) As Boolean
        ExcluirRegistroD735 = False
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            SQL = "DELETE D735"
            SQL &= " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " and ANO=" & CStr(Val(Ano))
            SQL &= " AND MES=" & CStr(Val(Mes))
            SQL &= " AND IND_OPER=" & Funcoes.aspas(IND_OPER)
            SQL &= " AND IND_EMIT=" & Funcoes.aspas(IND_EMIT)
            SQL &= " AND COD_PART=" & Funcoes.aspas(COD_PART)
            SQL &= " AND COD_MOD=" & Funcoes.aspas(COD_MOD)
            SQL &= " AND COD_SIT=" & Funcoes.aspas(COD_SIT)
            SQL &= " AND SER=" & Funcoes.aspas(SER)
            SQL &= " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
            SQL &= " AND OrigemTela=" & Funcoes.aspas(OrigemTela)
            ' With a zero origin (for example "" or "0"), only the row with the current COD_OBS is
            ' removed. A positive origin removes every observation of that origin for the
            ' document.
            If Val(OrigemTela) = 0 Then
                SQL &= " AND COD_OBS=" & Funcoes.aspas(COD_OBS)
            End If
            ' A correlated NOT EXISTS against the outer D735 row keeps any row that still has a
            ' D737 item with the same key and origin. The match ignores COD_OBS.
            If VerificaD737 Then
                SQL &= " AND not exists (  SELECT  1 FROM D737 A"
                SQL &= " 					WHERE	D735.Ano = A.Ano"
                SQL &= " 					AND		D735.Mes = A.Mes"
                SQL &= " 					AND		D735.CaixaEntrada = A.CaixaEntrada"
                SQL &= " 					AND		D735.IND_OPER = A.IND_OPER"
                SQL &= " 					AND		D735.IND_EMIT = A.IND_EMIT"
                SQL &= " 					AND		D735.COD_PART = A.COD_PART"
                SQL &= " 					AND		D735.COD_MOD = A.COD_MOD"
                SQL &= " 					AND		D735.COD_SIT = A.COD_SIT"
                SQL &= " 					AND		D735.SER = A.SER"
                SQL &= " 					AND		D735.NUM_DOC = A.NUM_DOC"
                SQL &= " 					AND		D735.OrigemTela = A.OrigemTela)"
            End If
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            ExcluirRegistroD735 = True
        Catch ex As OleDb.OleDbException
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Deletes D737 items for the key and origin, using the same zero-origin COD_OBS rule as
    ''' ExcluirRegistroD735. It throws on database errors and returns True otherwise.
    ''' </summary>
    Public Function ExcluirRegistroD737(ByVal OrigemTela As String) As Boolean
        ExcluirRegistroD737 = False
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            SQL = " DELETE FROM D737 "
            SQL &= " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " and ANO=" & CStr(Val(Ano))
            SQL &= " AND MES=" & CStr(Val(Mes))
            SQL &= " AND IND_OPER=" & Funcoes.aspas(IND_OPER)
            SQL &= " AND IND_EMIT=" & Funcoes.aspas(IND_EMIT)
            SQL &= " AND COD_PART=" & Funcoes.aspas(COD_PART)
            SQL &= " AND COD_MOD=" & Funcoes.aspas(COD_MOD)
            SQL &= " AND COD_SIT=" & Funcoes.aspas(COD_SIT)
            SQL &= " AND SER=" & Funcoes.aspas(SER)
            SQL &= " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
            SQL &= " AND OrigemTela=" & Funcoes.aspas(OrigemTela)
            If Val(OrigemTela) = 0 Then
                SQL &= " AND COD_OBS=" & Funcoes.aspas(COD_OBS)
            End If
            ' The item filter applies only when both values are set. NUM_ITEM "1" with COD_ITEM ""
            ' removes every item of the document.
            If (NUM_ITEM <> "") And (COD_ITEM <> "") Then
                SQL &= " AND NUM_ITEM=" & Funcoes.aspas(NUM_ITEM)
                SQL &= " AND COD_ITEM=" & Funcoes.aspas(COD_ITEM)
            End If
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
        Catch ex As OleDb.OleDbException
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        ExcluirRegistroD737 = True
    End Function
    ''' <summary>
    ''' Binds the grid to the D735 rows of the current document. The filter reads the instance
    ''' fields, including the OrigemTela field, not the _Mes, _Ano or ListaCombo arguments.
    ''' </summary>
    Public Sub PopulaGridD735(ByRef dgv As DataGridView, ByVal _Mes As String, ByVal _Ano As String, ByVal ListaCombo As String)
        Try
            ' Clearing the columns lets the grid regenerate them from the new table.
            dgv.Columns.Clear()
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            SQL = "SELECT * FROM D735 (nolock)"
            SQL &= " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " and ANO=" & CStr(Val(Ano))
            SQL &= " AND MES=" & CStr(Val(Mes))
            SQL &= " AND IND_OPER=" & Funcoes.aspas(IND_OPER)
            SQL &= " AND IND_EMIT=" & Funcoes.aspas(IND_EMIT)
            SQL &= " AND COD_PART=" & Funcoes.aspas(COD_PART)
            SQL &= " AND COD_MOD=" & Funcoes.aspas(COD_MOD)
            SQL &= " AND COD_SIT=" & Funcoes.aspas(COD_SIT)
            SQL &= " AND SER=" & Funcoes.aspas(SER)
            SQL &= " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
            SQL &= " AND OrigemTela=" & Funcoes.aspas(OrigemTela)
            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            ' A fresh DataSet on each call, so rows from an earlier fill are not merged in. Fill
            ' finds DB already open and leaves closing it to Finally.
            DataSet = New DataSet
            dtAdapter.Fill(DataSet, "Tabela")
            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Same as PopulaGridD735 for D737, using the OrigemTela argument and the same both-or-nothing
    ''' item filter as ExcluirRegistroD737.
    ''' </summary>
    Public Sub PopulaGridD737(ByRef dgv As DataGridView, ByVal _Mes As String, ByVal _Ano As String, ByVal OrigemTela As String)
        Try
            dgv.Columns.Clear()
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            SQL = "SELECT * FROM D737 (nolock)"
            SQL &= " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " and ANO=" & CStr(Val(Ano))
            SQL &= " AND MES=" & CStr(Val(Mes))
            SQL &= " AND IND_OPER=" & Funcoes.aspas(IND_OPER)
            SQL &= " AND IND_EMIT=" & Funcoes.aspas(IND_EMIT)
            SQL &= " AND COD_PART=" & Funcoes.aspas(COD_PART)
            SQL &= " AND COD_MOD=" & Funcoes.aspas(COD_MOD)
            SQL &= " AND COD_SIT=" & Funcoes.aspas(COD_SIT)
            SQL &= " AND SER=" & Funcoes.aspas(SER)
            SQL &= " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
            SQL &= " AND OrigemTela=" & Funcoes.aspas(OrigemTela)
            If (NUM_ITEM <> "") And (COD_ITEM <> "") Then
                SQL &= " AND NUM_ITEM=" & Funcoes.aspas(NUM_ITEM)
                SQL &= " AND COD_ITEM=" & Funcoes.aspas(COD_ITEM)
            End If
            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            DataSet = New DataSet
            dtAdapter.Fill(DataSet, "Tabela")
            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the standard description, observation and legal basis for the inbox and origin.
    ''' Results come back through the ByRef arguments; when no row matches, those arguments keep the
    ''' values passed in. Errors show a message and return without throwing, so the insert goes on
    ''' with the caller's values.
    ''' </summary>
    Private Sub ComplementoPadrao(ByVal CodigoAjuste As String, ByRef COD_AJ_APUR As String, ByRef DESCR_COMPL_AJ As String, ByRef Observacao As String, ByRef FundamentacaoLegalParaGIA As String, ByVal OrigemTela As String)
        Try
            DB2.ConnectionString = ConnectionStringCENTRALIZADOR
            If DB2.State = ConnectionState.Closed Then
                DB2.Open()
            End If
            cmd2.Connection = DB2
            SQL = "SELECT a.DESCR_COMPL_AJ, a.Observacao, a.FundamentacaoLegalParaGIA "
            ' Joins the adjustment-code table to the inbox row. The origin decides which
            ' COD_AJ_APUR_nn column of the inbox must equal CodigoAjuste.
            SQL &= " FROM TORROREXCodAjusteE111 a, TORROREXCaixaEntrada b"
            SQL &= " WHERE b.Identificacao = " & Funcoes.aspas(CaixaEntrada)
            ' The string origin is converted for comparison with the integer cases, so "15"
            ' selects Case 15.
            Select Case OrigemTela
                Case 15
                    SQL &= " AND COD_AJ_APUR_15 = a.CodigoAjuste"
                Case 16
                    SQL &= " AND COD_AJ_APUR_16 = a.CodigoAjuste"
                Case 19
                    SQL &= " AND COD_AJ_APUR_19 = a.CodigoAjuste"
                Case 25
                    SQL &= " AND COD_AJ_APUR_25 = a.CodigoAjuste"
                Case 26
                    SQL &= " AND COD_AJ_APUR_26 = a.CodigoAjuste"
                Case 27
                    SQL &= " AND COD_AJ_APUR_27 = a.CodigoAjuste"
                Case 28
                    SQL &= " AND COD_AJ_APUR_28 = a.CodigoAjuste"
                Case 30
                    SQL &= " AND COD_AJ_APUR_30 = a.CodigoAjuste"
                Case 31
                    SQL &= " AND COD_AJ_APUR_31 = a.CodigoAjuste"
                Case 32
                    SQL &= " AND COD_AJ_APUR_32 = a.CodigoAjuste"
                Case 33
                    SQL &= " AND COD_AJ_APUR_33 = a.CodigoAjuste"
                Case 34
                    SQL &= " AND COD_AJ_APUR_34 = a.CodigoAjuste"
                Case 35
                    SQL &= " AND COD_AJ_APUR_35 = a.CodigoAjuste"
                ' Origins without a column clear all three outputs. Exit Sub still runs Finally,
                ' which closes DB2.
                Case Else
                    DESCR_COMPL_AJ = ""
                    Observacao = ""
                    FundamentacaoLegalParaGIA = ""
                    Exit Sub
            End Select
            cmd2.CommandText = SQL
            RS = cmd2.ExecuteReader
            ' Only the first matching row is used.
            If RS.Read Then
                DESCR_COMPL_AJ = RS("DESCR_COMPL_AJ").ToString.Trim
                FundamentacaoLegalParaGIA = RS("FundamentacaoLegalParaGIA").ToString.Trim
                Observacao = RS("Observacao").ToString.Trim
            End If
            RS.Close()
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB2.State = ConnectionState.Open Then
                DB2.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Returns the first configured adjustment row for the inbox and origin as its column values,
    ''' each followed by " | ". With the six selected columns this gives six values and a trailing
    ''' separator. If nothing is configured or an error occurs, it shows a message and returns what
    ''' was built so far, normally "".
    ''' </summary>
    Public Function Recupera_CodAjuste(ByVal OrigemTela As String, ByVal CaixaEntrada As String) As String
        Recupera_CodAjuste = ""
        Try
            ' The origin is placed into the column name COD_AJ_APUR_nn, so only digit strings are
            ' accepted: "15" becomes COD_AJ_APUR_15.
            If Not OrigemTelaNumerica(OrigemTela) Then
                Throw New Exception("Código de Ajuste para a OrigemTela " & OrigemTela & " não Cadastrado.")
            End If
            DB2.ConnectionString = ConnectionStringCENTRALIZADOR
            If DB2.State = ConnectionState.Closed Then
                DB2.Open()
            End If
            cmd2.Connection = DB2
            SQL = " Select  "
            SQL &= " r.COD_AJ_APUR_" & OrigemTela & ", "
            SQL &= " e.DescricaoPropria,"
            SQL &= " e.COD_AJ_APUR,"
            SQL &= " e.DESCR_COMPL_AJ,"
            SQL &= " e.FundamentacaoLegalParaGIA,"
            SQL &= " e.Observacao"
            SQL &= " From TORROREXCodAjusteE111 e"
            ' The Where clause below drops rows whose COD_AJ_APUR_nn is empty or null.
            SQL += " Left join TORROREXCaixaEntrada r on " & " e.CodigoAjuste = COD_AJ_APUR_" & OrigemTela & "   and r.Identificacao =" & Funcoes.aspas(CaixaEntrada)
            SQL &= " Where COD_AJ_APUR_" & OrigemTela & "  <>  '' and COD_AJ_APUR_" & OrigemTela & " is not null "
            ' This local DataSet hides the class field, so the grid data is left untouched.
            Dim DataSet As New Data.DataSet
            cmd2.CommandText = SQL
            dtAdapter.SelectCommand = cmd2
            dtAdapter.Fill(DataSet)
            If DataSet.Tables(0).Rows.Count = 0 Then
                Throw New Exception("Código de Ajuste para a OrigemTela " & OrigemTela & " não Cadastrado.")
            Else
                For Qt = 0 To DataSet.Tables(0).Columns.Count - 1
                    Recupera_CodAjuste &= DataSet.Tables(0).Rows(0)(Qt).ToString & " | "
                Next
                Recupera_CodAjuste &= ""
            End If
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB2.State = ConnectionState.Open Then
                DB2.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' True only for a non-empty string made up entirely of the characters 0 through 9. "15"
    ''' passes; "", "1 5" and "-1" fail.
    ''' </summary>
    Private Shared Function OrigemTelaNumerica(ByVal Valor As String) As Boolean
        If Valor Is Nothing OrElse Valor.Length = 0 Then
            Return False
        End If
        For Each c As Char In Valor
            If c < "0"c OrElse c > "9"c Then
                Return False
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Removes D737 and then D735 rows for the inbox, year, month, IND_OPER and the OrigemTela
    ''' field, across every document of that period. It returns True on success; on error it shows a
    ''' message and returns False.
    ''' </summary>
    Public Function ExcluirRegistroD735D737OriremTela() As Boolean
        ExcluirRegistroD735D737OriremTela = False
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            SQL = " DELETE FROM D737 "
            SQL &= " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " and ANO=" & CStr(Val(Ano))
            SQL &= " AND MES=" & CStr(Val(Mes))
            SQL &= " AND IND_OPER=" & Funcoes.aspas(IND_OPER)
            SQL &= " AND OrigemTela =" & Funcoes.aspas(OrigemTela)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            SQL = "DELETE D735"
            SQL &= " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " and ANO=" & CStr(Val(Ano))
            SQL &= " AND MES=" & CStr(Val(Mes))
            SQL &= " AND IND_OPER=" & Funcoes.aspas(IND_OPER)
            SQL &= " AND IND_OPER=" & Funcoes.aspas(IND_OPER)
            SQL &= " AND OrigemTela =" & Funcoes.aspas(OrigemTela)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Function
End Class
