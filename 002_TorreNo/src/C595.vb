' Reads, inserts and deletes rows of the C595 table and its C597 detail table, using the
' instance's public fields as the document key (inbox, year, month, IND_OPER, IND_EMIT, COD_PART,
' COD_MOD, COD_SIT, SER, NUM_DOC) and as the values to write. Callers set those fields first and
' then call a method. Each database method clears the shared command, builds SQL whose values go
' in through Parametro as positional placeholders, runs it, and closes its connection in Finally.
' When the origin is positive, the insert methods first read a default description, observation
' and legal basis from the centralizer database through ComplementoPadrao, and these fill or
' override the fields. The select, grid and two-table delete methods show errors in a message box
' and return, while the inserts and the single-table deletes rethrow them as a new Exception.
Imports TORROREXFuncoes

Public Class C595
#Region "Declaracao das Variables CLASSE"
#Region "Declaracao das Variables DA CLASSE"

    ''' <summary>
    ''' Used only for SQLDecimal, whose returned text IncluirRegistroC597 writes straight into the
    ''' INSERT for the four ICMS amounts.
    ''' </summary>
    Dim Funcoes As New TORROREXMonitorFuncoes

    ''' <summary>
    ''' Main connection for the C595 and C597 tables. The constructor points it at the SPED or
    ''' centralizer database, and every method opens it on demand and closes it in Finally.
    ''' </summary>
    Dim DB As New OleDb.OleDbConnection
    ''' <summary>
    ''' Shared command on DB. Every statement starts with Parameters.Clear, because Parametro names
    ''' each new parameter from the current count and OleDb binds parameters by position.
    ''' </summary>
    Dim cmd As New OleDb.OleDbCommand
    Dim objTran As OleDb.OleDbTransaction
    ''' <summary>
    ''' Second connection, always pointed at the centralizer database. Only the adjustment-code
    ''' lookups in ComplementoPadrao and Recupera_CodAjuste use it.
    ''' </summary>
    Dim DB2 As New OleDb.OleDbConnection
    Dim cmd2 As New OleDb.OleDbCommand

    Dim DataSet As New DataSet
    ''' <summary>
    ''' Shared by both grid methods and by Recupera_CodAjuste. Each of them reassigns SelectCommand
    ''' before calling Fill.
    ''' </summary>
    Dim dtAdapter As New OleDb.OleDbDataAdapter
    ''' <summary>
    ''' RS and SQL are shared by every method, including ComplementoPadrao. That method overwrites
    ''' SQL, so the inserts call it before building their own statement.
    ''' </summary>
    Dim RS As OleDb.OleDbDataReader
    Dim SQL As String


    Dim ConnectionStringSPED As String = ""
    Dim ConnectionStringCENTRALIZADOR As String = ""
    Dim ConnectionStringLANROBEX As String = ""
    Dim CaixaEntrada As String = ""

    ''' <summary>
    ''' In WHERE clauses Ano and Mes are inlined through Val, so a blank or non-numeric value
    ''' becomes 0 (for example "abc" becomes 0). In the INSERTs they go through Parametro as the
    ''' original strings.
    ''' </summary>
    Public Ano As String = ""
    Public Mes As String = ""
    ''' <summary>
    ''' Only PopulaGridC595 and ExcluirRegistroC595C597OriremTela read this field. The other methods
    ''' take an OrigemTela argument that hides it.
    ''' </summary>
    Public OrigemTela As String = ""


    ''' <summary>
    ''' Together with CaixaEntrada, Ano and Mes, these fields form the key that every query and
    ''' delete filters on. They must be set before any call.
    ''' </summary>
    Public IND_OPER As String = ""
    Public IND_EMIT As String = ""
    Public COD_PART As String = ""
    Public COD_MOD As String = ""
    Public COD_SIT As String = ""
    Public SER As String = ""
    Public NUM_DOC As String = ""
    ''' <summary>
    ''' Filled by SelectRegistroC595, or split out of the looked-up observation by the insert
    ''' methods.
    ''' </summary>
    Public COD_OBS As String = ""
    Public TXT_COMPL As String = ""
    Public NUM_ITEM As String = ""
    Public COD_ITEM As String = ""
    ''' <summary>
    ''' Amounts are kept as text. SelectRegistroC597 fills them from the row, and
    ''' IncluirRegistroC597 writes them through Funcoes.SQLDecimal.
    ''' </summary>
    Public VL_BC_ICMS As String = ""
    Public ALIQ_ICMS As String = ""
    Public VL_ICMS As String = ""
    Public VL_OUTROS As String = ""
    Public UF As String = ""
    Public COD_AJ_APUR As String = ""
    Public DESCR_COMPL_AJ As String = ""
    ''' <summary>
    ''' Set by IncluirRegistroC595 from the lookup, even when the lookup is empty.
    ''' IncluirRegistroC597 falls back to it when its own lookup returns no legal basis.
    ''' </summary>
    Public FundamentacaoLegal As String = ""

#End Region
#End Region

    ''' <summary>
    ''' Keeps the connection strings and the inbox identifier, and binds cmd to DB. The LANROBEX
    ''' string is stored and not read by any method in the class.
    ''' </summary>
    Public Sub New(_ConnectionStringLANROBEX As String, _ConnectionStringCENTRALIZADOR As String, _ConnectionStringSPED As String, _CaixaEntrada As String)
        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringLANROBEX = _ConnectionStringLANROBEX
        CaixaEntrada = _CaixaEntrada
        DB.ConnectionString = ConnectionStringCENTRALIZADOR
        ' A non-blank SPED string wins. A blank or whitespace-only one leaves DB on the
        ' centralizer database.
        If ConnectionStringSPED.Trim.Length > 0 Then
            DB.ConnectionString = ConnectionStringSPED
        End If
        cmd.Connection = DB
    End Sub

#Region "Registros C595 e C597"
    ''' <summary>
    ''' Looks up the C595 row for the current key and origin and copies its COD_OBS and TXT_COMPL
    ''' into the fields. It returns True even when no row matches, and returns False only after an
    ''' error message.
    ''' </summary>
    Public Function SelectRegistroC595(ByVal OrigemTela As String) As Boolean
        '1.20
        Dim Retorno As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            SQL = "SELECT * FROM C595 (nolock)"
            SQL &= " where CaixaEntrada = " & Parametro(cmd, CaixaEntrada)
            SQL &= " and ANO=" & Val(Ano)
            SQL &= " AND MES=" & Val(Mes)
            SQL &= " AND IND_OPER=" & Parametro(cmd, IND_OPER)
            SQL &= " AND IND_EMIT=" & Parametro(cmd, IND_EMIT)
            SQL &= " AND COD_PART=" & Parametro(cmd, COD_PART)
            SQL &= " AND COD_MOD=" & Parametro(cmd, COD_MOD)
            SQL &= " AND COD_SIT=" & Parametro(cmd, COD_SIT)
            SQL &= " AND SER=" & Parametro(cmd, SER)
            SQL &= " AND NUM_DOC=" & Parametro(cmd, NUM_DOC)
            SQL &= " AND OrigemTela=" & Parametro(cmd, OrigemTela)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ' Only the first matching row is read. When nothing matches, COD_OBS and TXT_COMPL
            ' keep whatever they held before.
            If RS.Read Then
                COD_OBS = RS("COD_OBS").ToString.Trim
                TXT_COMPL = RS("TXT_COMPL").ToString.Trim
            End If
            RS.Close()
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            ' Exit Function leaves the function's default return value, False, after Finally has
            ' closed the connection.
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Retorno = True
        Return Retorno
    End Function

    ''' <summary>
    ''' Same lookup as SelectRegistroC595 on C597, with NUM_ITEM and COD_ITEM added to the key. It
    ''' copies the amounts, UF, adjustment code and description of the first match into the fields,
    ''' and leaves them unchanged when nothing matches.
    ''' </summary>
    Public Function SelectRegistroC597(ByVal OrigemTela As String) As Boolean
        '1.20
        Dim Retorno As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            SQL = "SELECT * FROM C597 (nolock)"
            SQL &= " where CaixaEntrada = " & Parametro(cmd, CaixaEntrada)
            SQL &= " and ANO=" & Val(Ano)
            SQL &= " AND MES=" & Val(Mes)
            SQL &= " AND IND_OPER=" & Parametro(cmd, IND_OPER)
            SQL &= " AND IND_EMIT=" & Parametro(cmd, IND_EMIT)
            SQL &= " AND COD_PART=" & Parametro(cmd, COD_PART)
            SQL &= " AND COD_MOD=" & Parametro(cmd, COD_MOD)
            SQL &= " AND COD_SIT=" & Parametro(cmd, COD_SIT)
            SQL &= " AND SER=" & Parametro(cmd, SER)
            SQL &= " AND NUM_DOC=" & Parametro(cmd, NUM_DOC)
            SQL &= " AND OrigemTela=" & Parametro(cmd, OrigemTela)
            SQL &= " AND NUM_ITEM=" & Parametro(cmd, NUM_ITEM)
            SQL &= " AND COD_ITEM=" & Parametro(cmd, COD_ITEM)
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
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Retorno = True
        Return Retorno
    End Function
    ''' <summary>
    ''' Inserts one C595 row from the fields. It first pulls the default complement for the
    ''' adjustment code when the origin is positive, then refuses a duplicate key that has the same
    ''' COD_OBS. It returns False after showing a message for a duplicate, and returns True after
    ''' the insert; database errors are rethrown.
    ''' </summary>
    Public Function IncluirRegistroC595(ByVal OrigemTela As String) As Boolean
        Dim Retorno As Boolean = False
        Dim DESCR_COMPL_AJ As String = ""
        Dim Observacao As String = ""
        Dim FundamentacaoLegalParaGIA As String = ""
        ' Val reads a blank or non-numeric origin as 0, so origin 0 skips the lookup and the
        ' locals stay empty.
        If Val(OrigemTela) > 0 Then
            ComplementoPadrao(COD_AJ_APUR, COD_AJ_APUR, DESCR_COMPL_AJ, Observacao, FundamentacaoLegalParaGIA, OrigemTela)
        End If
        ' The local DESCR_COMPL_AJ hides the field. A blank lookup result keeps the field's value,
        ' and a non-blank one replaces it.
        If DESCR_COMPL_AJ.Trim.Length = 0 Then
            DESCR_COMPL_AJ = Me.DESCR_COMPL_AJ
        Else
            Me.DESCR_COMPL_AJ = DESCR_COMPL_AJ
        End If
        ' The observation's first six characters become COD_OBS and the text from position 8 on
        ' becomes TXT_COMPL, so position 7 is skipped. "ABC123 Texto" gives COD_OBS "ABC123" and
        ' TXT_COMPL "Texto". "AB" gives COD_OBS "AB" padded with spaces to six characters and an
        ' empty TXT_COMPL.
        If Not Observacao = "" Then
            COD_OBS = Mid(Observacao.ToString.Trim & Space(6), 1, 6)
            TXT_COMPL = Mid(Observacao.ToString.Trim, 8)
        End If
        ' This runs even when the lookup found nothing, so the field may become empty.
        ' IncluirRegistroC597 later reads it as its fallback.
        Me.FundamentacaoLegal = FundamentacaoLegalParaGIA
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            '******************************
            cmd.Parameters.Clear()
            ' COD_OBS is part of the duplicate test, so one document can hold several C595 rows
            ' that differ only in observation code.
            SQL = "SELECT COUNT(*) FROM C595 "
            SQL &= " where CaixaEntrada = " & Parametro(cmd, CaixaEntrada)
            SQL &= " and ANO=" & Val(Ano)
            SQL &= " AND MES=" & Val(Mes)
            SQL &= " AND IND_OPER=" & Parametro(cmd, IND_OPER)
            SQL &= " AND IND_EMIT=" & Parametro(cmd, IND_EMIT)
            SQL &= " AND COD_PART=" & Parametro(cmd, COD_PART)
            SQL &= " AND COD_MOD=" & Parametro(cmd, COD_MOD)
            SQL &= " AND COD_SIT=" & Parametro(cmd, COD_SIT)
            SQL &= " AND SER=" & Parametro(cmd, SER)
            SQL &= " AND NUM_DOC=" & Parametro(cmd, NUM_DOC)
            SQL &= " AND OrigemTela=" & Parametro(cmd, OrigemTela)
            SQL &= " AND COD_OBS=" & Parametro(cmd, COD_OBS)
            cmd.CommandText = SQL
            ' COUNT(*) always returns one value, so ExecuteScalar is not Nothing here. Any count
            ' above zero aborts before the INSERT, and Finally still closes DB.
            If Val(cmd.ExecuteScalar.ToString) > 0 Then
                MsgBox("Lançamento já existente!", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Function
            End If
            '******************************
            cmd.Parameters.Clear()
            ' The placeholders below are bound by position, so the Parametro calls must stay in
            ' the same order as the column list.
            SQL = "INSERT INTO C595("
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
            SQL &= Parametro(cmd, Ano) & ","
            SQL &= Parametro(cmd, Mes) & ","
            SQL &= Parametro(cmd, IND_OPER) & ","
            SQL &= Parametro(cmd, IND_EMIT) & ","
            SQL &= Parametro(cmd, COD_PART) & ","
            SQL &= Parametro(cmd, COD_MOD) & ","
            SQL &= Parametro(cmd, COD_SIT) & ","
            SQL &= Parametro(cmd, SER) & ","
            SQL &= Parametro(cmd, NUM_DOC) & ","
            SQL &= Parametro(cmd, COD_OBS) & ","
            SQL &= Parametro(cmd, TXT_COMPL) & ","
            SQL &= Parametro(cmd, CaixaEntrada) & ","
            SQL &= Parametro(cmd, OrigemTela)
            SQL &= ")"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
        Catch ex As OleDb.OleDbException
            ' Only the message is carried into the new Exception, with the database-error prefix
            ' added for OleDb failures. Callers must catch it.
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Retorno = True
        Return Retorno
    End Function

    ''' <summary>
    ''' Inserts one C597 row from the fields, after the same optional lookup and observation split
    ''' as IncluirRegistroC595. Unlike that method, it runs no duplicate check. The adjustment code
    ''' is written to column COD_AJ, the four amounts are written through SQLDecimal, and the legal
    ''' basis comes from the lookup or from the FundamentacaoLegal field.
    ''' </summary>
    Public Function IncluirRegistroC597(ByVal OrigemTela As String) As Boolean
        Dim Retorno As Boolean = False
        Dim DESCR_COMPL_AJ As String = ""
        Dim Observacao As String = ""
        Dim FundamentacaoLegalParaGIA As String = ""
        If Val(OrigemTela) > 0 Then
            ComplementoPadrao(COD_AJ_APUR, COD_AJ_APUR, DESCR_COMPL_AJ, Observacao, FundamentacaoLegalParaGIA, OrigemTela)
        End If
        If DESCR_COMPL_AJ.Trim.Length = 0 Then
            DESCR_COMPL_AJ = Me.DESCR_COMPL_AJ
        Else
            Me.DESCR_COMPL_AJ = DESCR_COMPL_AJ
        End If
        If Not Observacao = "" Then
            COD_OBS = Mid(Observacao.ToString.Trim & Space(6), 1, 6)
            TXT_COMPL = Mid(Observacao.ToString.Trim, 8)
        End If
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            SQL = "INSERT INTO C597("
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
            SQL &= Parametro(cmd, Ano) & ","
            SQL &= Parametro(cmd, Mes) & ","
            SQL &= Parametro(cmd, IND_OPER) & ","
            SQL &= Parametro(cmd, IND_EMIT) & ","
            SQL &= Parametro(cmd, COD_PART) & ","
            SQL &= Parametro(cmd, COD_MOD) & ","
            SQL &= Parametro(cmd, COD_SIT) & ","
            SQL &= Parametro(cmd, SER) & ","
            SQL &= Parametro(cmd, NUM_DOC) & ","
            SQL &= Parametro(cmd, NUM_ITEM) & ","
            SQL &= Parametro(cmd, COD_AJ_APUR) & ","
            SQL &= Parametro(cmd, DESCR_COMPL_AJ) & ","
            SQL &= Parametro(cmd, COD_ITEM) & ","
            ' These four values are spliced into the SQL text rather than added as parameters.
            ' They add no placeholder, so the positional binding of the surrounding Parametro
            ' calls is unaffected.
            SQL &= Funcoes.SQLDecimal(VL_BC_ICMS) & ","
            SQL &= Funcoes.SQLDecimal(ALIQ_ICMS) & ","
            SQL &= Funcoes.SQLDecimal(VL_ICMS) & ","
            SQL &= Funcoes.SQLDecimal(VL_OUTROS) & ","
            SQL &= Parametro(cmd, UF) & ","
            SQL &= Parametro(cmd, CaixaEntrada) & ","
            SQL &= Parametro(cmd, COD_OBS) & ","
            SQL &= Parametro(cmd, OrigemTela) & ","
            ' A non-blank legal basis from this call's lookup wins. Otherwise the
            ' FundamentacaoLegal field is used, which a previous IncluirRegistroC595 on the same
            ' instance may have set.
            SQL &= Parametro(cmd, If(FundamentacaoLegalParaGIA.Trim.Length > 0, FundamentacaoLegalParaGIA, FundamentacaoLegal))
            SQL &= ")"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
        Catch ex As OleDb.OleDbException
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Retorno = True
        Return Retorno
    End Function

    ''' <summary>
    ''' Deletes every C597 and C595 row for the document key, without filtering on COD_SIT or
    ''' OrigemTela, so rows of all origins and situations go. It returns True only after both
    ''' deletes ran, and returns False after showing a message.
    ''' </summary>
    Public Function ExcluirRegistroC595C597() As Boolean
        Dim Retorno As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            ' Detail rows are removed before the C595 rows that share their key.
            SQL = " DELETE FROM C597 "
            SQL &= " where CaixaEntrada = " & Parametro(cmd, CaixaEntrada)
            SQL &= " and ANO=" & Val(Ano)
            SQL &= " AND MES=" & Val(Mes)
            SQL &= " AND IND_OPER=" & Parametro(cmd, IND_OPER)
            SQL &= " AND IND_EMIT=" & Parametro(cmd, IND_EMIT)
            SQL &= " AND COD_PART=" & Parametro(cmd, COD_PART)
            SQL &= " AND COD_MOD=" & Parametro(cmd, COD_MOD)
            SQL &= " AND SER=" & Parametro(cmd, SER)
            SQL &= " AND NUM_DOC=" & Parametro(cmd, NUM_DOC)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            SQL = "DELETE C595"
            SQL &= " where CaixaEntrada = " & Parametro(cmd, CaixaEntrada)
            SQL &= " and ANO=" & Val(Ano)
            SQL &= " AND MES=" & Val(Mes)
            SQL &= " AND IND_OPER=" & Parametro(cmd, IND_OPER)
            SQL &= " AND IND_EMIT=" & Parametro(cmd, IND_EMIT)
            SQL &= " AND COD_PART=" & Parametro(cmd, COD_PART)
            SQL &= " AND COD_MOD=" & Parametro(cmd, COD_MOD)
            SQL &= " AND SER=" & Parametro(cmd, SER)
            SQL &= " AND NUM_DOC=" & Parametro(cmd, NUM_DOC)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            Retorno = True
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return Retorno
    End Function
    ''' <summary>
    ''' Deletes the C595 rows for the key and origin. When VerificaC597 is True, a row that still
    ''' has a C597 row with the same key and origin is kept. It returns True when the statement ran,
    ''' even if no row was deleted, and rethrows database errors.
    ''' </summary>
    Public Function ExcluirRegistroC595(ByVal OrigemTela As String, ByVal VerificaC597 As Boolean) As Boolean
        Dim Retorno As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            SQL = "DELETE C595"
            SQL &= " where CaixaEntrada = " & Parametro(cmd, CaixaEntrada)
            SQL &= " and ANO=" & Val(Ano)
            SQL &= " AND MES=" & Val(Mes)
            SQL &= " AND IND_OPER=" & Parametro(cmd, IND_OPER)
            SQL &= " AND IND_EMIT=" & Parametro(cmd, IND_EMIT)
            SQL &= " AND COD_PART=" & Parametro(cmd, COD_PART)
            SQL &= " AND COD_MOD=" & Parametro(cmd, COD_MOD)
            SQL &= " AND COD_SIT=" & Parametro(cmd, COD_SIT)
            SQL &= " AND SER=" & Parametro(cmd, SER)
            SQL &= " AND NUM_DOC=" & Parametro(cmd, NUM_DOC)
            SQL &= " AND OrigemTela=" & Parametro(cmd, OrigemTela)
            ' OrigemTela is compared as a number here. For origin 0 the delete also matches
            ' COD_OBS, which narrows it to a single observation. Val reads a blank or
            ' non-numeric origin as 0.
            If Val(OrigemTela) = 0 Then
                SQL &= " AND COD_OBS=" & Parametro(cmd, COD_OBS)
            End If
            ' The NOT EXISTS subquery compares C595 with C597 column by column on the full key
            ' plus OrigemTela. It adds no placeholders, so the parameter order above is unchanged.
            If VerificaC597 Then
                SQL &= " AND not exists (  SELECT  1 FROM C597 A"
                SQL &= " 					WHERE	C595.Ano = A.Ano"
                SQL &= " 					AND		C595.Mes = A.Mes"
                SQL &= " 					AND		C595.CaixaEntrada = A.CaixaEntrada"
                SQL &= " 					AND		C595.IND_OPER = A.IND_OPER"
                SQL &= " 					AND		C595.IND_EMIT = A.IND_EMIT"
                SQL &= " 					AND		C595.COD_PART = A.COD_PART"
                SQL &= " 					AND		C595.COD_MOD = A.COD_MOD"
                SQL &= " 					AND		C595.COD_SIT = A.COD_SIT"
                SQL &= " 					AND		C595.SER = A.SER"
                SQL &= " 					AND		C595.NUM_DOC = A.NUM_DOC"
                SQL &= " 					AND		C595.OrigemTela = A.OrigemTela)"
            End If
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            Retorno = True
        Catch ex As OleDb.OleDbException
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return Retorno
    End Function

    ''' <summary>
    ''' Deletes the C597 rows for the key and origin. For origin 0 it also filters by COD_OBS. When
    ''' both NUM_ITEM and COD_ITEM are set, only that item is removed; otherwise every item of the
    ''' document for that origin goes.
    ''' </summary>
    Public Function ExcluirRegistroC597(ByVal OrigemTela As String) As Boolean
        Dim Retorno As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            SQL = " DELETE FROM C597 "
            SQL &= " where CaixaEntrada = " & Parametro(cmd, CaixaEntrada)
            SQL &= " and ANO=" & Val(Ano)
            SQL &= " AND MES=" & Val(Mes)
            SQL &= " AND IND_OPER=" & Parametro(cmd, IND_OPER)
            SQL &= " AND IND_EMIT=" & Parametro(cmd, IND_EMIT)
            SQL &= " AND COD_PART=" & Parametro(cmd, COD_PART)
            SQL &= " AND COD_MOD=" & Parametro(cmd, COD_MOD)
            SQL &= " AND COD_SIT=" & Parametro(cmd, COD_SIT)
            SQL &= " AND SER=" & Parametro(cmd, SER)
            SQL &= " AND NUM_DOC=" & Parametro(cmd, NUM_DOC)
            SQL &= " AND OrigemTela=" & Parametro(cmd, OrigemTela)
            If Val(OrigemTela) = 0 Then
                SQL &= " AND COD_OBS=" & Parametro(cmd, COD_OBS)
            End If
            ' If either NUM_ITEM or COD_ITEM is blank, neither is added to the filter, which
            ' widens the delete to all items.
            If Not NUM_ITEM = "" And Not COD_ITEM = "" Then
                SQL &= " AND NUM_ITEM=" & Parametro(cmd, NUM_ITEM)
                SQL &= " AND COD_ITEM=" & Parametro(cmd, COD_ITEM)
            End If
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
        Catch ex As OleDb.OleDbException
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Retorno = True
        Return Retorno
    End Function

    ''' <summary>
    ''' Binds the C595 rows for the current key to the grid. Every filter value comes from the
    ''' instance's fields, including the OrigemTela field, so they must be set before the call.
    ''' </summary>
    Public Sub PopulaGridC595(ByRef dgv As DataGridView, ByVal _Mes As String, ByVal _Ano As String, ByVal ListaCombo As String)
        Try
            ' Clearing the columns lets the grid rebuild them from the new table's schema when it
            ' is bound.
            dgv.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            SQL = "SELECT * FROM C595 (nolock)"
            SQL &= " where CaixaEntrada = " & Parametro(cmd, CaixaEntrada)
            SQL &= " and ANO=" & Val(Ano)
            SQL &= " AND MES=" & Val(Mes)
            SQL &= " AND IND_OPER=" & Parametro(cmd, IND_OPER)
            SQL &= " AND IND_EMIT=" & Parametro(cmd, IND_EMIT)
            SQL &= " AND COD_PART=" & Parametro(cmd, COD_PART)
            SQL &= " AND COD_MOD=" & Parametro(cmd, COD_MOD)
            SQL &= " AND COD_SIT=" & Parametro(cmd, COD_SIT)
            SQL &= " AND SER=" & Parametro(cmd, SER)
            SQL &= " AND NUM_DOC=" & Parametro(cmd, NUM_DOC)
            SQL &= " AND OrigemTela=" & Parametro(cmd, OrigemTela)
            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            ' A fresh DataSet on each call keeps rows from an earlier fill from piling up in table
            ' "Tabela".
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
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Binds the C597 rows for the key and the given origin to the grid. It narrows to a single
    ''' item only when both NUM_ITEM and COD_ITEM are set.
    ''' </summary>
    Public Sub PopulaGridC597(ByRef dgv As DataGridView, ByVal _Mes As String, ByVal _Ano As String, ByVal OrigemTela As String)
        '1.20
        Try
            dgv.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            SQL = "SELECT * FROM C597 (nolock)"
            SQL &= " where CaixaEntrada = " & Parametro(cmd, CaixaEntrada)
            SQL &= " and ANO=" & Val(Ano)
            SQL &= " AND MES=" & Val(Mes)
            SQL &= " AND IND_OPER=" & Parametro(cmd, IND_OPER)
            SQL &= " AND IND_EMIT=" & Parametro(cmd, IND_EMIT)
            SQL &= " AND COD_PART=" & Parametro(cmd, COD_PART)
            SQL &= " AND COD_MOD=" & Parametro(cmd, COD_MOD)
            SQL &= " AND COD_SIT=" & Parametro(cmd, COD_SIT)
            SQL &= " AND SER=" & Parametro(cmd, SER)
            SQL &= " AND NUM_DOC=" & Parametro(cmd, NUM_DOC)
            SQL &= " AND OrigemTela=" & Parametro(cmd, OrigemTela)
            If Not NUM_ITEM = "" And Not COD_ITEM = "" Then
                SQL &= " AND NUM_ITEM=" & Parametro(cmd, NUM_ITEM)
                SQL &= " AND COD_ITEM=" & Parametro(cmd, COD_ITEM)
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
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    Private Function Parametro(ByVal Comando As OleDb.OleDbCommand, ByVal Valor As Object) As String
        ' A Nothing value is sent as DBNull.Value instead of being passed as a null object.
        Comando.Parameters.AddWithValue("@p" & Comando.Parameters.Count.ToString, If(Valor, CObj(DBNull.Value)))
        Return "?"
    End Function

    ''' <summary>
    ''' Reads the default description, observation and legal basis for the inbox's adjustment code
    ''' from the centralizer tables, through DB2 and cmd2, and returns them in the ByRef arguments.
    ''' The origin chooses which COD_AJ_APUR_ column of the inbox is joined to the adjustment table.
    ''' Errors are shown in a message box and leave the outputs as they were.
    ''' </summary>
    Private Sub ComplementoPadrao(ByVal CodigoAjuste As String, ByRef COD_AJ_APUR As String, ByRef DESCR_COMPL_AJ As String, ByRef Observacao As String, ByRef FundamentacaoLegalParaGIA As String, ByVal OrigemTela As String)
        Try
            DB2.ConnectionString = ConnectionStringCENTRALIZADOR
            If DB2.State = ConnectionState.Closed Then DB2.Open()
            cmd2.Connection = DB2
            cmd2.Parameters.Clear()
            SQL = "SELECT a.DESCR_COMPL_AJ, a.Observacao, a.FundamentacaoLegalParaGIA "
            SQL &= " FROM TORROREXCodAjusteE111 a, TORROREXCaixaEntrada b"
            SQL &= " WHERE b.Identificacao = " & Parametro(cmd2, CaixaEntrada)
            ' OrigemTela is a string compared with numeric cases, so "15" matches Case 15 and
            ' joins on the column COD_AJ_APUR_15.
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
                ' An origin without a column blanks all three outputs and leaves through Finally,
                ' which closes DB2. No query runs.
                Case Else
                    DESCR_COMPL_AJ = ""
                    Observacao = ""
                    FundamentacaoLegalParaGIA = ""
                    Exit Sub
            End Select
            cmd2.CommandText = SQL
            RS = cmd2.ExecuteReader
            ' Only the first joined row is used. When none matches, the outputs keep their
            ' incoming values, which the insert methods pass in empty.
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
            If DB2.State = ConnectionState.Open Then DB2.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Returns the inbox's configured adjustment code for an origin together with the adjustment
    ''' table's columns, as one string. The inbox is given as an argument, not read from the field.
    ''' It returns an empty string after showing a message when the query fails or finds no row.
    ''' </summary>
    Public Function Recupera_CodAjuste(OrigemTela As String, CaixaEntrada As String) As String
        Dim Itens As String = ""
        Try
            DB2.ConnectionString = ConnectionStringCENTRALIZADOR
            If DB2.State = ConnectionState.Closed Then DB2.Open()
            cmd2.Connection = DB2
            cmd2.Parameters.Clear()
            SQL = " Select  "
            ' The column name is built from Val(OrigemTela), so "15" selects r.COD_AJ_APUR_15. An
            ' origin without such a column makes the query fail with a database error.
            SQL &= " r.COD_AJ_APUR_" & Val(OrigemTela) & ", "
            SQL &= " e.DescricaoPropria,"
            SQL &= " e.COD_AJ_APUR,"
            SQL &= " e.DESCR_COMPL_AJ,"
            SQL &= " e.FundamentacaoLegalParaGIA,"
            SQL &= " e.Observacao"
            SQL &= " From TORROREXCodAjusteE111 e"
            ' The filter in the WHERE line below drops every row with a blank or null code, so
            ' only adjustment rows that matched the inbox remain.
            SQL &= " Left join TORROREXCaixaEntrada r on  e.CodigoAjuste = COD_AJ_APUR_" & Val(OrigemTela) & "   and r.Identificacao =" & Parametro(cmd2, CaixaEntrada)
            SQL &= " Where COD_AJ_APUR_" & Val(OrigemTela) & "  <>  '' and COD_AJ_APUR_" & Val(OrigemTela) & " is not null "
            Dim dsAjuste As DataSet = New DataSet
            cmd2.CommandText = SQL
            dtAdapter.SelectCommand = cmd2
            dtAdapter.Fill(dsAjuste)
            ' This exception is caught by the general Catch below, which shows it in a message box
            ' and returns an empty string.
            If dsAjuste.Tables(0).Rows.Count = 0 Then
                Throw New Exception("Código de Ajuste para a OrigemTela " & OrigemTela & " não Cadastrado.")
            End If
            ' The first row's values are joined with " | ", including a trailing one. For example,
            ' values A and B give "A | B | ". With the six columns selected here, the result has
            ' six segments.
            For index As Integer = 0 To dsAjuste.Tables(0).Columns.Count - 1
                Itens &= dsAjuste.Tables(0).Rows(0)(index).ToString() & " | "
            Next
            Return Itens
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            ' GoTo jumps past Finally, which still closes DB2, and returns the text built so far,
            ' which is empty when the query or the row check failed.
            GoTo EndOfFunction
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            GoTo EndOfFunction
        Finally
            If DB2.State = ConnectionState.Open Then DB2.Close()
        End Try
EndOfFunction:
        Return Itens
    End Function

    ''' <summary>
    ''' Deletes all C597 rows and then all C595 rows for the inbox, year, month, IND_OPER and the
    ''' OrigemTela field, across every participant and document. It returns True only after both
    ''' deletes ran, and returns False after showing a message.
    ''' </summary>
    Public Function ExcluirRegistroC595C597OriremTela() As Boolean
        Dim Retorno As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            ' This delete uses no IND_EMIT, COD_PART or NUM_DOC filter, so the whole origin for
            ' the period and operation is cleared.
            SQL = " DELETE FROM C597 "
            SQL &= " where CaixaEntrada = " & Parametro(cmd, CaixaEntrada)
            SQL &= " and ANO=" & Val(Ano)
            SQL &= " AND MES=" & Val(Mes)
            SQL &= " AND IND_OPER=" & Parametro(cmd, IND_OPER)
            SQL &= " AND OrigemTela =" & Parametro(cmd, OrigemTela)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            SQL = "DELETE C595"
            SQL &= " where CaixaEntrada = " & Parametro(cmd, CaixaEntrada)
            SQL &= " and ANO=" & Val(Ano)
            SQL &= " AND MES=" & Val(Mes)
            SQL &= " AND IND_OPER=" & Parametro(cmd, IND_OPER)
            SQL &= " AND IND_OPER=" & Parametro(cmd, IND_OPER)
            SQL &= " AND OrigemTela =" & Parametro(cmd, OrigemTela)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            Retorno = True
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return Retorno
    End Function

#End Region

End Class
