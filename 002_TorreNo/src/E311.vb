Imports System.Data.OleDb

''' <summary>
''' Keeps one record of tables E311, E313 and E316 in public string fields, and runs select, insert,
''' update, delete and grid queries that build their filters from those fields. Callers set the key
''' fields first and then call a method. Each method opens the shared connection only if it is
''' closed and closes it in Finally, so each call stands alone. A method returns False only when it
''' exits early or an exception is caught and shown in a message box; otherwise it returns True.
''' </summary>
Public Class E311

    ''' <summary>
    ''' Helper object whose aspas and SQLDecimal methods turn field values into the fragments
    ''' spliced into every SQL string below.
    ''' </summary>
    Private Funcoes As TORROREXFuncoes.TORROREXMonitorFuncoes = New TORROREXFuncoes.TORROREXMonitorFuncoes()

    ''' <summary>
    ''' Connection shared by every method except ComplementoPadrao. The constructor points it at the
    ''' SPED database when one is given and at the centralizador database otherwise.
    ''' Converte_Cod_Ajuste switches it to the centralizador database for one lookup and then
    ''' restores it.
    ''' </summary>
    Private DB As OleDbConnection = New OleDbConnection()
    ''' <summary>
    ''' Single command reused for every statement. CommandText is overwritten at each step, and any
    ''' Parameters added must be cleared afterwards, or they would ride along with the next
    ''' statement.
    ''' </summary>
    Private cmd As OleDbCommand = New OleDbCommand()
    Private objTran As OleDbTransaction
    ''' <summary>
    ''' Second connection and command, used only by ComplementoPadrao against the centralizador
    ''' database. They let that lookup run while DB is still open, which happens during the rebuild
    ''' methods.
    ''' </summary>
    Private DB2 As OleDbConnection = New OleDbConnection()
    Private cmd2 As OleDbCommand = New OleDbCommand()


    ''' <summary>
    ''' Replaced with a new DataSet before each grid fill, so a grid never binds to rows left over
    ''' from an earlier query.
    ''' </summary>
    Private DataSet As DataSet = New DataSet
    Private dtAdapter As OleDbDataAdapter = New OleDbDataAdapter
    ''' <summary>
    ''' Shared reader, also used by ComplementoPadrao. Each method closes it before issuing the next
    ''' command, because one connection cannot run a new command while a reader on it is still open.
    ''' </summary>
    Private RS As OleDbDataReader

    ''' <summary>
    ''' Scratch buffer rebuilt from scratch for every statement. ComplementoPadrao also writes it,
    ''' so callers set SQL again after calling it.
    ''' </summary>
    Private SQL As String
    ''' <summary>
    ''' Connection strings and inbox identifier come from the constructor. CaixaEntrada is the first
    ''' filter of every query, so one instance only ever touches rows of one inbox.
    ''' </summary>
    Private ConnectionStringSPED As String = ""
    Private ConnectionStringCENTRALIZADOR As String = ""
    Private ConnectionStringMYGASGER As String = ""
    Private CaixaEntrada As String = ""

    ''' <summary>
    ''' Record fields hold both input and output. Callers fill ANO, MES and the key columns before a
    ''' call, and the Select methods copy values found in the database back into them. Most
    ''' statements splice ANO and MES in without quotes, so they must hold numeric text; an empty
    ''' value would leave a broken comparison such as "ANO= AND".
    ''' </summary>
    Public REG As String = ""
    Public IND_APUR_ICMS As String = ""
    Public DESCR_COMPL_OUT_APUR As String = ""
    Public DT_INI As String = ""
    Public DT_FIN As String = ""
    Public VL_TOT_TRANSF_DEBITOS_OA As String = ""
    Public VL_TOT_AJ_DEBITOS_OA As String = ""
    Public VL_ESTORNOS_CRED_OA As String = ""
    Public VL_TOT_TRANSF_CREDITOS_OA As String = ""
    Public VL_TOT_AJ_CREDITOS_OA As String = ""
    Public VL_ESTORNOS_DEB_OA As String = ""
    Public VL_SLD_CREDOR_ANT_OA As String = ""
    Public VL_SLD_APURADO_OA As String = ""
    Public VL_TOT_DED As String = ""
    Public VL_ICMS_RECOLHER_OA As String = ""
    Public VL_SLD_CREDOR_TRANSP_OA As String = ""
    Public DEB_ESP_OA As String = ""
    Public COD_AJ_APUR As String = ""
    Public DESCR_COMPL_AJ As String = ""
    Public VL_AJ_APUR As String = ""
    Public NUM_DA As String = ""
    Public NUM_PROC As String = ""
    Public IND_PROC As String = ""
    Public PROCESSO As String = ""
    Public TXT_COMPL As String = ""
    Public COD_PART As String = ""
    Public COD_MOD As String = ""
    Public SER As String = ""
    ''' <summary>
    ''' Feeds the SUB column in every E313 statement.
    ''' </summary>
    Public oSUB As String = ""
    Public NUM_DOC As String = ""
    Public DT_DOC As String = ""
    Public NUM_ITEM As String = ""
    Public COD_ITEM As String = ""
    Public VL_AJ_ITEM As String = ""
    Public COD_INF_ADIC As String = ""
    Public VL_INF_ADIC As String = ""
    ''' <summary>
    ''' Row number of an E316 entry within inbox, year, month, COD_OR and UF. IncluirRegistroE316
    ''' assigns it and AlterarRegistroE316 uses it as part of its key.
    ''' </summary>
    Public Sequencial As String = ""
    Public COD_OR As String = ""
    Public VL_OR As String = ""
    Public DT_VCTO As String = ""
    Public COD_REC As String = ""
    Public MES As String = ""
    Public ANO As String = ""
    Public IND_OPER As String = ""
    ''' <summary>
    ''' Within methods that take an OrigemTela argument, the argument hides this field, so those
    ''' methods filter by the value passed in.
    ''' </summary>
    Public OrigemTela As String = ""
    Public FundamentacaoLegalParaGIA As String = ""
    ''' <summary>
    ''' IncluirRegistroE311, AlterarRegistroE311 and ReconstituiRegistroE311Geral take their own UF
    ''' argument, which hides this field. ReconstituiRegistroE311 receives _UF, but its statements
    ''' read this field.
    ''' </summary>
    Public UF As String = ""
    Public CHV_DOCe As String = ""

#Region "Construtores"
    ''' <summary>
    ''' Stores the connection strings and inbox and binds cmd to DB. DB starts on the centralizador
    ''' string and is switched to the SPED string when that string is not blank. For example, a SPED
    ''' string of "   " counts as blank after Trim, so the tables are read from the centralizador
    ''' database.
    ''' </summary>
    Public Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)
        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        CaixaEntrada = _CaixaEntrada
        DB.ConnectionString = ConnectionStringCENTRALIZADOR
        If ConnectionStringSPED.Trim().Length > 0 Then
            DB.ConnectionString = ConnectionStringSPED
        End If
        cmd.Connection = DB
    End Sub
#End Region

#Region "Feature - Inclusão"
    ''' <summary>
    ''' Loads description, value and legal basis of one E311 adjustment identified by inbox, ANO,
    ''' MES, COD_AJ_APUR and the origin passed in. When no row matches, the three fields keep their
    ''' previous values and the result is still True, so True means the query ran, not that a row
    ''' was found.
    ''' </summary>
    Public Function SelectRegistroE311(ByVal OrigemTela As String) As Boolean
        SelectRegistroE311 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT * FROM E311 (nolock)"
            SQL = SQL & " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " and ANO=" & ANO
            SQL = SQL & " AND MES=" & MES
            SQL = SQL & " AND COD_AJ_APUR=" & Funcoes.aspas(COD_AJ_APUR)
            ' Val turns the origin text into a number and stops at the first non-numeric
            ' character. "12" becomes 12, and "" or "x" becomes 0, which matches only rows stored
            ' with origin 0.
            SQL = SQL & " AND OrigemTela=" & Val(OrigemTela)

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ' Only the first matching row is read; any further matches are ignored.
            If RS.Read Then
                DESCR_COMPL_AJ = RS("DESCR_COMPL_AJ").ToString.Trim
                VL_AJ_APUR = RS("VL_AJ_APUR").ToString.Trim
                FundamentacaoLegalParaGIA = RS("FundamentacaoLegalParaGIA").ToString.Trim
            End If
            RS.Close()

            SelectRegistroE311 = True
        Catch myerror As OleDbException
            MsgBox("Erro No Banco de Dados: " + myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch myerror As Exception
            MsgBox(myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' Runs on success, early exit and after a caught exception alike, so DB is always
            ' closed when the method returns.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Loads date, value and operation indicator of one E313 item. The key covers code, origin,
    ''' participant, model, series, SUB, document number, item code and item number, so every one of
    ''' those fields must already hold the stored values.
    ''' </summary>
    Public Function SelectRegistroE313(ByVal OrigemTela As String) As Boolean
        SelectRegistroE313 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT * FROM E313 (nolock)"
            SQL = SQL & " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " and ANO=" & ANO
            SQL = SQL & " AND MES=" & MES
            SQL = SQL & " AND COD_AJ_APUR=" & Funcoes.aspas(COD_AJ_APUR)
            SQL = SQL & " AND OrigemTela=" & Val(OrigemTela)
            SQL = SQL & " AND COD_PART=" & Funcoes.aspas(COD_PART)
            SQL = SQL & " AND COD_MOD=" & Funcoes.aspas(COD_MOD)
            SQL = SQL & " AND SER=" & Funcoes.aspas(SER)
            SQL = SQL & " AND SUB=" & Funcoes.aspas(oSUB)
            SQL = SQL & " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
            SQL = SQL & " AND COD_ITEM=" & Funcoes.aspas(COD_ITEM)
            SQL = SQL & " AND NUM_ITEM=" & Funcoes.aspas(NUM_ITEM)

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            If RS.Read Then
                DT_DOC = RS("DT_DOC").ToString.Trim
                VL_AJ_ITEM = RS("VL_AJ_ITEM").ToString.Trim
                IND_OPER = RS("IND_OPER").ToString.Trim
            End If
            RS.Close()

            SelectRegistroE313 = True
        Catch myerror As OleDbException
            MsgBox("Erro No Banco de Dados: " + myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch myerror As Exception
            MsgBox(myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Finds one E316 entry by COD_OR and Sequencial within the period and copies all its columns
    ''' into the fields. ANO, MES, Sequencial and COD_OR are overwritten too, with the trimmed
    ''' stored text.
    ''' </summary>
    Public Function SelectRegistroE316() As Boolean
        SelectRegistroE316 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT * FROM E316 (nolock)"
            SQL = SQL & " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " and ANO=" & ANO
            SQL = SQL & " AND MES=" & MES
            SQL = SQL & " AND COD_OR=" & Funcoes.aspas(COD_OR)
            SQL = SQL & " AND Sequencial=" & Funcoes.aspas(Sequencial)

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            If RS.Read Then
                Sequencial = RS("Sequencial").ToString.Trim
                COD_OR = RS("COD_OR").ToString.Trim
                VL_OR = RS("VL_OR").ToString.Trim
                DT_VCTO = RS("DT_VCTO").ToString.Trim
                COD_REC = RS("COD_REC").ToString.Trim
                NUM_PROC = RS("NUM_PROC").ToString.Trim
                IND_PROC = RS("IND_PROC").ToString.Trim
                PROCESSO = RS("PROCESSO").ToString.Trim
                TXT_COMPL = RS("TXT_COMPL").ToString.Trim
                ' ANO and MES are replaced by the stored values, so later statements on this
                ' instance use the row's period even if the caller had typed it differently, for
                ' example "3" against a stored "03".
                ANO = RS("ANO").ToString.Trim
                MES = RS("MES").ToString.Trim
            End If
            RS.Close()

            SelectRegistroE316 = True
        Catch myerror As OleDbException
            MsgBox("Erro No Banco de Dados: " + myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch myerror As Exception
            MsgBox(myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Counts E311 rows for this inbox, period, UF and code whose origin lies between 200 and 250,
    ''' inclusive at both ends. Returns True only when that count is not zero. It also returns False
    ''' when the query fails, because the result is never set to True in that path.
    ''' </summary>
    Public Function ExisteE311ComE313GeradosAutomaticamente() As Boolean
        ExisteE311ComE313GeradosAutomaticamente = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select qtde = count(*) from E311 with (NOLOCK)"
            SQL = SQL & " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND ANO=" & ANO
            SQL = SQL & " and MES=" & MES
            SQL = SQL & " AND UF=" & Funcoes.aspas(UF)
            SQL = SQL & " AND COD_AJ_APUR=" & Funcoes.aspas(COD_AJ_APUR)
            SQL = SQL & " AND OrigemTela between 200 and 250"

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            If RS.Read Then
                ' COUNT(*) with no GROUP BY always yields one row, so Read succeeds, and Val of
                ' the count text decides the result.
                If Val(RS("qtde").ToString.Trim) <> 0 Then ExisteE311ComE313GeradosAutomaticamente = True
            End If
            RS.Close()
        Catch myerror As OleDbException
            MsgBox("Erro No Banco de Dados: " + myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch myerror As Exception
            MsgBox(myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Inserts one E311 row after checking that no row already has the same inbox, year, month, UF
    ''' argument, COD_AJ_APUR and origin. When a duplicate is found, it shows a message and returns
    ''' False without writing.
    ''' </summary>
    Public Function IncluirRegistroE311(ByVal OrigemTela As String, ByVal UF As String) As Boolean
        IncluirRegistroE311 = False

        Dim _COD_AJ_APUR As String = ""
        Dim _DESCR_COMPL_AJ As String = ""

        ' _DESCR_COMPL_AJ is empty at this point, so this always copies the DESCR_COMPL_AJ field
        ' into it.
        If _DESCR_COMPL_AJ.Trim.Length = 0 Then _DESCR_COMPL_AJ = DESCR_COMPL_AJ

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT COUNT(*) FROM E311 "
            SQL = SQL & " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND Ano=" & ANO
            SQL = SQL & " AND Mes=" & MES
            SQL = SQL & " AND UF=" & Funcoes.aspas(UF)
            SQL = SQL & " AND COD_AJ_APUR=" & Funcoes.aspas(COD_AJ_APUR)
            SQL = SQL & " AND OrigemTela=" & Val(OrigemTela)

            cmd.CommandText = SQL
            ' ExecuteScalar returns the count. Exit Function leaves the result False, and the
            ' Finally block still clears parameters and closes DB.
            If Val(cmd.ExecuteScalar.ToString) > 0 Then
                MsgBox("Lançamento já existente!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Function
            End If

            SQL = "INSERT INTO E311("
            SQL = SQL & "CaixaEntrada,"
            SQL = SQL & "ANO,"
            SQL = SQL & "MES,"
            SQL = SQL & "COD_AJ_APUR,"
            SQL = SQL & "OrigemTela,"
            SQL = SQL & "DESCR_COMPL_AJ,"
            SQL = SQL & "FundamentacaoLegalParaGIA,"
            SQL = SQL & "VL_AJ_APUR,"
            SQL = SQL & "UF"
            SQL = SQL & ") VALUES ("
            SQL = SQL & Funcoes.aspas(CaixaEntrada) & ","
            SQL = SQL & ANO & ","
            SQL = SQL & MES & ","
            SQL = SQL & Funcoes.aspas(COD_AJ_APUR) & ","
            SQL = SQL & Val(OrigemTela) & ","
            SQL = SQL & Funcoes.aspas(_DESCR_COMPL_AJ) & ","
            ' Positional OleDb placeholder. It is the only "?" in the statement, so the single
            ' parameter added below binds to the FundamentacaoLegalParaGIA column while every
            ' other value is spliced in as text.
            SQL = SQL & "?,"
            SQL = SQL & Funcoes.SQLDecimal(VL_AJ_APUR) & ","
            SQL = SQL & Funcoes.aspas(UF)
            SQL = SQL & ")"

            cmd.CommandText = SQL
            cmd.Parameters.AddWithValue("?", FundamentacaoLegalParaGIA)
            cmd.ExecuteNonQuery()

            IncluirRegistroE311 = True
        Catch myerror As OleDbException
            MsgBox("Erro No Banco de Dados: " + myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch myerror As Exception
            MsgBox(myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' Clearing here, rather than after ExecuteNonQuery, also removes the parameter when
            ' the insert throws or the duplicate check exits early. That keeps later statements on
            ' the shared cmd free of a stray parameter.
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Replaces one E313 item. It first deletes any item with the same key, then confirms that the
    ''' document item exists in Buffer_C100, and only then inserts. The deletion runs before the
    ''' existence check, so a refused insert still leaves the earlier item removed.
    ''' </summary>
    Public Function IncluirRegistroE313(ByVal OrigemTela As String) As Boolean
        IncluirRegistroE313 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' The delete key omits UF and COD_ITEM. An item with the same document and item number
            ' is therefore removed whatever its UF or item code.
            SQL = "DELETE E313"
            SQL = SQL & " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND ANO=" & ANO
            SQL = SQL & " AND MES=" & MES
            SQL = SQL & " AND COD_AJ_APUR=" & Funcoes.aspas(COD_AJ_APUR)
            SQL = SQL & " AND OrigemTela=" & Val(OrigemTela)
            SQL = SQL & " AND COD_PART=" & Funcoes.aspas(COD_PART)
            SQL = SQL & " AND COD_MOD=" & Funcoes.aspas(COD_MOD)
            SQL = SQL & " AND SER=" & Funcoes.aspas(SER)
            SQL = SQL & " AND SUB=" & Funcoes.aspas(oSUB)
            SQL = SQL & " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
            SQL = SQL & " AND NUM_ITEM=" & Funcoes.aspas(NUM_ITEM)

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Counts matching document lines in Buffer_C100 by number, item number, participant,
            ' model, series and operation indicator. Unlike the other queries, ANO and MES are
            ' passed through aspas here.
            SQL = "SELECT count(*) "
            SQL = SQL + " FROM Buffer_C100 e (Nolock)"
            SQL = SQL + " WHERE e.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL + " AND e.Ano = " & Funcoes.aspas(ANO)
            SQL = SQL + " AND e.Mes = " & Funcoes.aspas(MES)
            SQL = SQL + " AND e.NUM_DOC=" & Funcoes.aspas(NUM_DOC)
            SQL = SQL + " AND e.C170_NUM_ITEM=" & Funcoes.aspas(NUM_ITEM)
            SQL = SQL & " AND e.COD_PART=" & Funcoes.aspas(COD_PART)
            SQL = SQL & " AND e.COD_MOD=" & Funcoes.aspas(COD_MOD)
            SQL = SQL & " AND e.SER=" & Funcoes.aspas(SER)
            SQL = SQL & " AND e.IND_OPER=" & Funcoes.aspas(IND_OPER)
            cmd.CommandText = SQL
            ' The scalar count is compared with 0 through late binding. A count of 0 shows the
            ' message and returns False, and DB is still closed in Finally.
            If cmd.ExecuteScalar = 0 Then
                MsgBox("Erro ao Incluir: Nota não Existente", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "MENSAGEM DE ERRO")
                Exit Function
            End If

            SQL = "INSERT INTO E313("
            SQL = SQL & "CaixaEntrada,"
            SQL = SQL & "ANO,"
            SQL = SQL & "MES,"
            SQL = SQL & "COD_AJ_APUR,"
            SQL = SQL & "OrigemTela,"
            SQL = SQL & "COD_PART,"
            SQL = SQL & "COD_MOD,"
            SQL = SQL & "SER,"
            SQL = SQL & "SUB,"
            SQL = SQL & "NUM_DOC,"
            SQL = SQL & "DT_DOC,"
            SQL = SQL & "COD_ITEM,"
            SQL = SQL & "NUM_ITEM,"
            SQL = SQL & "VL_AJ_ITEM,"
            SQL = SQL & "UF,"
            SQL = SQL & "IND_OPER,"
            SQL = SQL & "CHV_DOCe"
            SQL = SQL & ") VALUES ("
            SQL = SQL & Funcoes.aspas(CaixaEntrada) & ","
            SQL = SQL & ANO & ","
            SQL = SQL & MES & ","
            SQL = SQL & Funcoes.aspas(COD_AJ_APUR) & ","
            SQL = SQL & Val(OrigemTela) & ","
            SQL = SQL & Funcoes.aspas(COD_PART) & ","
            SQL = SQL & Funcoes.aspas(COD_MOD) & ","
            SQL = SQL & Funcoes.aspas(SER) & ","
            SQL = SQL & Funcoes.aspas(oSUB) & ","
            SQL = SQL & Funcoes.aspas(NUM_DOC) & ","
            ' CDate parses DT_DOC using the current culture, and Format rewrites it as yyyy/MM/dd
            ' before it is spliced in. A blank or unparseable DT_DOC throws, lands in the general
            ' handler, and leaves the method returning False after the delete has already run.
            SQL = SQL & Funcoes.aspas(Format(CDate(DT_DOC), "yyyy/MM/dd")) & ","
            SQL = SQL & Funcoes.aspas(COD_ITEM) & ","
            SQL = SQL & Funcoes.aspas(NUM_ITEM) & ","
            SQL = SQL & Funcoes.SQLDecimal(VL_AJ_ITEM) & ","
            SQL = SQL & Funcoes.aspas(UF) & ","
            SQL = SQL & Funcoes.aspas(IND_OPER) & ","
            SQL = SQL & Funcoes.aspas(CHV_DOCe)
            SQL = SQL & ")"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            IncluirRegistroE313 = True
        Catch myerror As OleDbException
            MsgBox("Erro No Banco de Dados: " + myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch myerror As Exception
            MsgBox(myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Adds a new E316 entry with the next free Sequencial for inbox, year, month, COD_OR and UF.
    ''' The number is one more than the current maximum, so an empty group starts at 1 and a group
    ''' holding 1, 2 and 3 gets 4.
    ''' </summary>
    Public Function IncluirRegistroE316() As Boolean
        IncluirRegistroE316 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' isnull turns the NULL maximum of an empty group into 0, and an aggregate with no
            ' GROUP BY always returns one row, so the reader below always has a value.
            SQL = "SELECT UltimoSequencial = isnull(max(Sequencial),0) FROM E316 (nolock)"
            SQL = SQL & " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " and ANO=" & ANO
            SQL = SQL & " AND MES=" & MES
            SQL = SQL & " AND COD_OR=" & Funcoes.aspas(COD_OR)
            SQL = SQL & " AND UF = " & Funcoes.aspas(UF)

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            If RS.Read Then Sequencial = RS("UltimoSequencial").ToString
            RS.Close()

            ' Val gives a Double, and assigning it back to the string field stores its text. For
            ' example, "3" becomes "4", which is then quoted into the insert.
            Sequencial = Val(Sequencial) + 1

            SQL = "INSERT INTO E316 ("
            SQL = SQL & "CaixaEntrada,"
            SQL = SQL & "ANO,"
            SQL = SQL & "MES,"
            SQL = SQL & "Sequencial,"
            SQL = SQL & "COD_OR,"
            SQL = SQL & "VL_OR,"
            SQL = SQL & "DT_VCTO,"
            SQL = SQL & "COD_REC,"
            SQL = SQL & "NUM_PROC,"
            SQL = SQL & "IND_PROC,"
            SQL = SQL + "PROCESSO,"
            SQL = SQL + "TXT_COMPL,"
            SQL = SQL + "MES_REF,"
            SQL = SQL + "UF"
            SQL = SQL & ") VALUES ("
            SQL = SQL & Funcoes.aspas(CaixaEntrada) & ","
            SQL = SQL & ANO & ","
            SQL = SQL & MES & ","
            SQL = SQL & Funcoes.aspas(Sequencial) & ","
            SQL = SQL & Funcoes.aspas(COD_OR) & ","
            SQL = SQL & Funcoes.SQLDecimal(VL_OR) & ","
            ' A blank or unparseable DT_VCTO throws here before the insert runs, so no row is
            ' written and the method returns False. Sequencial has already been advanced in the
            ' field by then.
            SQL = SQL & Funcoes.aspas(Format(CDate(DT_VCTO), "yyyy/MM/dd")) & ","
            SQL = SQL & Funcoes.aspas(COD_REC) & ","
            SQL = SQL & Funcoes.aspas(NUM_PROC) & ","
            SQL = SQL & Funcoes.aspas(IND_PROC) & ","
            SQL = SQL & Funcoes.aspas(PROCESSO) & ","
            SQL = SQL & Funcoes.aspas(TXT_COMPL) & ","
            ' MES_REF is MES followed directly by ANO as text, with no separator. A month stored
            ' without a leading zero therefore gives a value one character shorter.
            SQL = SQL & Funcoes.aspas(MES + ANO) & ","
            SQL = SQL & Funcoes.aspas(UF)
            SQL = SQL & ")"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            IncluirRegistroE316 = True
        Catch myerror As OleDbException
            MsgBox("Erro No Banco de Dados: " + myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch myerror As Exception
            MsgBox(myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function
#End Region

#Region "Feature - Reconstituição"
    ''' <summary>
    ''' Rebuilds one E311 total from its E313 items. It deletes the E311 row, sums VL_AJ_ITEM over
    ''' the matching items, and inserts a fresh row only when that sum is positive. Description and
    ''' legal basis come from ComplementoPadrao, with DESCR_COMPL_AJ as the fallback. Filters use
    ''' _COD_AJ_APUR, the origin argument and the UF field.
    ''' </summary>
    Public Function ReconstituiRegistroE311(ByVal CodigoAjuste As String, ByVal _COD_AJ_APUR As String, ByVal OrigemTela As String, ByVal _UF As String) As Boolean
        ReconstituiRegistroE311 = False
        ' This local hides the VL_AJ_APUR field, so the rebuilt total never overwrites the
        ' caller's value.
        Dim VL_AJ_APUR As String = ""
        Dim Dummy1 As String = ""
        Dim Dummy2 As String = ""
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' Deleting first means that when the items sum to zero, are negative or are missing,
            ' no E311 row for this key remains afterwards.
            SQL = "DELETE E311"
            SQL = SQL & " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND ANO=" & ANO
            SQL = SQL & " AND MES=" & MES
            SQL = SQL & " AND COD_AJ_APUR=" & Funcoes.aspas(_COD_AJ_APUR)
            SQL = SQL & " AND OrigemTela=" & Val(OrigemTela)
            SQL = SQL & " AND UF = " & Funcoes.aspas(UF)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' SUM over no rows is NULL. Its text is "", Val turns that into 0, and the total
            ' becomes "0.00", so nothing is inserted.
            SQL = "SELECT VL_AJ_APUR=SUM(VL_AJ_ITEM) FROM E313 (nolock)"
            SQL = SQL & " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND ANO=" & ANO
            SQL = SQL & " AND MES=" & MES
            SQL = SQL & " AND COD_AJ_APUR=" & Funcoes.aspas(_COD_AJ_APUR)
            SQL = SQL & " AND OrigemTela=" & Val(OrigemTela)
            SQL = SQL & " AND UF = " & Funcoes.aspas(UF)

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            If RS.Read Then
                ' Commas become dots because Val only accepts a period as the decimal point, so
                ' "123,45" yields 123.45. Format "#0.00" then applies the current culture and may
                ' put a comma back, which is why the test below replaces it again.
                VL_AJ_APUR = Format(Val(RS("VL_AJ_APUR").ToString.Trim.Replace(",", ".")), "#0.00")
            End If
            RS.Close()
            ' Only a strictly positive total creates a row. A net negative adjustment is treated
            ' like zero.
            If Val(VL_AJ_APUR.Trim.Replace(",", ".")) > 0 Then

                Dummy1 = ""
                Dummy2 = ""
                ' Dummy1 and Dummy2 are passed ByRef, so they receive the description and legal
                ' basis found for the code and origin. They stay blank when no configuration row
                ' matches or the lookup fails, because the lookup's errors are shown in a message
                ' box and not rethrown.
                ComplementoPadrao(_COD_AJ_APUR, _COD_AJ_APUR, Dummy1, Dummy2, OrigemTela)
                ' Falls back to the instance's DESCR_COMPL_AJ when the configuration has no
                ' description.
                If Dummy1.Trim.Length = 0 Then Dummy1 = DESCR_COMPL_AJ

                SQL = "INSERT INTO E311("
                SQL = SQL & "CaixaEntrada,"
                SQL = SQL & "ANO,"
                SQL = SQL & "MES,"
                SQL = SQL & "COD_AJ_APUR,"
                SQL = SQL & "OrigemTela,"
                SQL = SQL & "DESCR_COMPL_AJ,"
                SQL = SQL & "FundamentacaoLegalParaGIA,"
                SQL = SQL & "VL_AJ_APUR,"
                SQL = SQL & "UF"
                SQL = SQL & ") VALUES ("
                SQL = SQL & Funcoes.aspas(CaixaEntrada) & ","
                SQL = SQL & ANO & ","
                SQL = SQL & MES & ","
                SQL = SQL & Funcoes.aspas(_COD_AJ_APUR) & ","
                SQL = SQL & Val(OrigemTela) & ","
                SQL = SQL & Funcoes.aspas(Dummy1) & ","
                SQL = SQL & Funcoes.aspas(Dummy2) & ","
                SQL = SQL & Funcoes.SQLDecimal(VL_AJ_APUR) & ","
                SQL = SQL & Funcoes.aspas(UF)
                SQL = SQL & ")"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            End If

            ReconstituiRegistroE311 = True
        Catch myerror As OleDbException
            MsgBox("Erro No Banco de Dados: " + myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch myerror As Exception
            MsgBox(myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds every E311 total for this inbox, period and UF argument, one row at a time, using
    ''' the same delete, sum and insert steps as ReconstituiRegistroE311. Rows with origin 200 to
    ''' 250 or origin 14 are left untouched.
    ''' </summary>
    Public Function ReconstituiRegistroE311Geral(ByVal UF As String) As Boolean
        ReconstituiRegistroE311Geral = False
        Dim Dummy As String = ""
        Dim VL_AJ_APUR As String = ""
        Dim xOrigemTela As String = ""
        Dim xCOD_AJ_APUR As String = ""
        Dim xDESCR_COMPL_AJ As String = ""
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select OrigemTela, COD_AJ_APUR, DESCR_COMPL_AJ"
            SQL = SQL + " from E311 with (nolock)"
            SQL = SQL & " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND ANO=" & ANO
            SQL = SQL & " AND MES=" & MES
            SQL = SQL + " AND NOT ((OrigemTela >= '200' and OrigemTela <= '250') or OrigemTela = '14')"
            SQL = SQL & " AND UF = " & Funcoes.aspas(UF)

            cmd.CommandText = SQL
            ' All matching rows are loaded into the DataSet before the loop starts. The loop
            ' therefore walks a fixed snapshot while the shared cmd is reused for the deletes and
            ' inserts inside it. Fill leaves an already open DB open.
            dtAdapter.SelectCommand = cmd
            DataSet = New DataSet
            dtAdapter.Fill(DataSet, "Tabela")
            For X = 0 To DataSet.Tables(0).Rows.Count - 1

                xOrigemTela = DataSet.Tables(0).Rows(X)("OrigemTela").ToString.Trim
                xCOD_AJ_APUR = DataSet.Tables(0).Rows(X)("COD_AJ_APUR").ToString.Trim
                xDESCR_COMPL_AJ = DataSet.Tables(0).Rows(X)("DESCR_COMPL_AJ").ToString.Trim

                SQL = "DELETE E311"
                SQL = SQL & " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL = SQL & " AND ANO=" & ANO
                SQL = SQL & " AND MES=" & MES
                SQL = SQL & " AND COD_AJ_APUR=" & Funcoes.aspas(xCOD_AJ_APUR)
                SQL = SQL & " AND OrigemTela=" & Val(xOrigemTela)
                SQL = SQL & " AND UF = " & Funcoes.aspas(UF)
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                SQL = "SELECT VL_AJ_APUR=SUM(VL_AJ_ITEM) FROM E313 (nolock)"
                SQL = SQL & " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL = SQL & " AND ANO=" & ANO
                SQL = SQL & " AND MES=" & MES
                SQL = SQL & " AND COD_AJ_APUR=" & Funcoes.aspas(xCOD_AJ_APUR)
                SQL = SQL & " AND OrigemTela=" & Val(xOrigemTela)
                SQL = SQL & " AND UF = " & Funcoes.aspas(UF)
                cmd.CommandText = SQL
                RS = cmd.ExecuteReader
                If RS.Read Then
                    ' The aggregate always returns one row, so VL_AJ_APUR is reassigned on every
                    ' pass and never carries over a total from the previous row.
                    VL_AJ_APUR = Format(Val(RS("VL_AJ_APUR").ToString.Trim.Replace(",", ".")), "#0.00")
                End If
                RS.Close()
                If Val(VL_AJ_APUR.Trim.Replace(",", ".")) > 0 Then

                    Dummy = ""
                    ' The legal-basis output goes to a string literal, so whatever
                    ' ComplementoPadrao finds for it is dropped. The insert below has no
                    ' FundamentacaoLegalParaGIA column.
                    ComplementoPadrao(COD_AJ_APUR, COD_AJ_APUR, Dummy, "", xOrigemTela)
                    ' Keeps the description the row had before it was deleted when the
                    ' configuration supplies none, so a rebuild preserves text the user entered.
                    If Dummy.Trim.Length = 0 Then Dummy = xDESCR_COMPL_AJ
                    SQL = "INSERT INTO E311("
                    SQL = SQL & "CaixaEntrada,"
                    SQL = SQL & "ANO,"
                    SQL = SQL & "MES,"
                    SQL = SQL & "COD_AJ_APUR,"
                    SQL = SQL & "OrigemTela,"
                    SQL = SQL & "DESCR_COMPL_AJ,"
                    SQL = SQL & "VL_AJ_APUR,"
                    SQL = SQL & "UF"
                    SQL = SQL & ") VALUES ("
                    SQL = SQL & Funcoes.aspas(CaixaEntrada) & ","
                    SQL = SQL & ANO & ","
                    SQL = SQL & MES & ","
                    SQL = SQL & Funcoes.aspas(xCOD_AJ_APUR) & ","
                    SQL = SQL & Val(xOrigemTela) & ","
                    SQL = SQL & Funcoes.aspas(Dummy) & ","
                    SQL = SQL & Funcoes.SQLDecimal(VL_AJ_APUR) & ","
                    SQL = SQL & Funcoes.aspas(UF)
                    SQL = SQL & ")"

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                End If

            Next

            ReconstituiRegistroE311Geral = True
        Catch myerror As OleDbException
            MsgBox("Erro No Banco de Dados: " + myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch myerror As Exception
            MsgBox(myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function
#End Region

#Region "Feature - Alteração"
    ''' <summary>
    ''' Updates description and value of the E311 row matching the COD_AJ_APUR field, the origin and
    ''' the UF argument. The description always comes from the DESCR_COMPL_AJ field, because the
    ''' local is empty when tested.
    ''' </summary>
    Public Function AlterarRegistroE311(ByVal OrigemTela As String, ByVal UF As String) As Boolean
        AlterarRegistroE311 = False

        Dim _DESCR_COMPL_AJ As String = ""

        If _DESCR_COMPL_AJ.Trim.Length = 0 Then _DESCR_COMPL_AJ = DESCR_COMPL_AJ

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "UPDATE E311"
            SQL = SQL & " SET"
            ' COD_AJ_APUR is set to the same value the WHERE clause matches, so the key never
            ' changes here. Moving a row to another code takes a delete and an insert.
            SQL = SQL & " COD_AJ_APUR=" & Funcoes.aspas(COD_AJ_APUR) & ","
            SQL = SQL & " DESCR_COMPL_AJ=" & Funcoes.aspas(_DESCR_COMPL_AJ) & ","
            SQL = SQL + " VL_AJ_APUR=" & Funcoes.SQLDecimal(VL_AJ_APUR)
            SQL = SQL & " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " and ANO=" & ANO
            SQL = SQL & " AND MES=" & MES
            SQL = SQL & " AND COD_AJ_APUR=" & Funcoes.aspas(COD_AJ_APUR)
            SQL = SQL & " AND OrigemTela=" & Val(OrigemTela)
            SQL = SQL & " AND UF = " & Funcoes.aspas(UF)

            cmd.CommandText = SQL
            ' The affected-row count is not checked, so the method returns True even when no row
            ' matched.
            cmd.ExecuteNonQuery()

            AlterarRegistroE311 = True
        Catch myerror As OleDbException
            MsgBox("Erro No Banco de Dados: " + myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch myerror As Exception
            MsgBox(myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Updates one E313 item. Participant, model, series, SUB and document number appear in both
    ''' SET and WHERE, so they keep their values. Only DT_DOC, COD_ITEM and VL_AJ_ITEM actually
    ''' change, and UF is taken from the field.
    ''' </summary>
    Public Function AlterarRegistroE313(ByVal OrigemTela As String) As Boolean
        AlterarRegistroE313 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "UPDATE E313"
            SQL = SQL & " SET"
            SQL = SQL & " COD_PART=" & Funcoes.aspas(COD_PART) & ","
            SQL = SQL & " COD_MOD=" & Funcoes.aspas(COD_MOD) & ","
            SQL = SQL & " SER=" & Funcoes.aspas(SER) & ","
            SQL = SQL & " SUB=" & Funcoes.aspas(oSUB) & ","
            SQL = SQL & " NUM_DOC=" & Funcoes.aspas(NUM_DOC) & ","
            ' An unparseable DT_DOC throws before the update runs, so the row is left as it was
            ' and the method returns False.
            SQL = SQL & " DT_DOC=" & Funcoes.aspas(Format(CDate(DT_DOC), "yyyy/MM/dd")) & ","
            SQL = SQL & " COD_ITEM=" & Funcoes.aspas(COD_ITEM) & ","
            SQL = SQL & " VL_AJ_ITEM=" & Funcoes.SQLDecimal(VL_AJ_ITEM)
            SQL = SQL & " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND ANO=" & ANO
            SQL = SQL & " AND MES=" & MES
            SQL = SQL & " AND COD_AJ_APUR=" & Funcoes.aspas(COD_AJ_APUR)
            SQL = SQL & " AND OrigemTela=" & Val(OrigemTela)
            SQL = SQL & " AND COD_PART=" & Funcoes.aspas(COD_PART)
            SQL = SQL & " AND COD_MOD=" & Funcoes.aspas(COD_MOD)
            SQL = SQL & " AND SER=" & Funcoes.aspas(SER)
            SQL = SQL & " AND SUB=" & Funcoes.aspas(oSUB)
            SQL = SQL & " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
            SQL = SQL & " AND NUM_ITEM=" & Funcoes.aspas(NUM_ITEM)
            SQL = SQL & " AND UF = " & Funcoes.aspas(UF)

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            AlterarRegistroE313 = True
        Catch myerror As OleDbException
            MsgBox("Erro No Banco de Dados: " + myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch myerror As Exception
            MsgBox(myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Updates the E316 entry identified by COD_OR, Sequencial and the UF field. MES_REF is
    ''' recomputed from MES and ANO in the same way as on insert.
    ''' </summary>
    Public Function AlterarRegistroE316() As Boolean
        AlterarRegistroE316 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "UPDATE E316"
            SQL = SQL & " SET"
            SQL = SQL & " COD_OR=" & Funcoes.aspas(COD_OR) & ","
            SQL = SQL & " VL_OR=" & Funcoes.SQLDecimal(VL_OR) & ","
            SQL = SQL & " DT_VCTO=" & Funcoes.aspas(Format(CDate(DT_VCTO), "yyyy/MM/dd")) & ","
            SQL = SQL & " COD_REC=" & Funcoes.aspas(COD_REC) & ","
            SQL = SQL & " NUM_PROC=" & Funcoes.aspas(NUM_PROC) & ","
            SQL = SQL & " IND_PROC=" & Funcoes.aspas(IND_PROC) & ","
            SQL = SQL & " PROCESSO=" & Funcoes.aspas(PROCESSO) & ","
            SQL = SQL & " TXT_COMPL=" & Funcoes.aspas(TXT_COMPL) & ","
            SQL = SQL & " MES_REF=" & Funcoes.aspas(MES + ANO)
            SQL = SQL & " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " and ANO=" & ANO
            SQL = SQL & " AND MES=" & MES
            SQL = SQL & " AND COD_OR=" & Funcoes.aspas(COD_OR)
            SQL = SQL & " AND Sequencial=" & Funcoes.aspas(Sequencial)
            SQL = SQL & " AND UF = " & Funcoes.aspas(UF)

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            AlterarRegistroE316 = True
        Catch myerror As OleDbException
            MsgBox("Erro No Banco de Dados: " + myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch myerror As Exception
            MsgBox(myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function
#End Region

#Region "Feature - Exclusão"
    ''' <summary>
    ''' Deletes the E311 total and then every E313 item with the same inbox, period, code, origin
    ''' and UF field, so no items are left behind for a removed total. The two deletes run
    ''' separately, without a transaction.
    ''' </summary>
    Public Function ExcluirRegistroE311(ByVal OrigemTela As String) As Boolean
        ExcluirRegistroE311 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "DELETE E311"
            SQL = SQL & " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND ANO=" & ANO
            SQL = SQL & " and MES=" & MES
            SQL = SQL & " AND COD_AJ_APUR=" & Funcoes.aspas(COD_AJ_APUR)
            SQL = SQL & " AND OrigemTela=" & Val(OrigemTela)
            SQL = SQL & " AND UF=" & Funcoes.aspas(UF)

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()


            SQL = "DELETE E313"
            SQL = SQL & " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND ANO=" & ANO
            SQL = SQL & " and MES=" & MES
            SQL = SQL & " AND COD_AJ_APUR=" & Funcoes.aspas(COD_AJ_APUR)
            SQL = SQL & " AND OrigemTela=" & Val(OrigemTela)
            SQL = SQL & " AND UF=" & Funcoes.aspas(UF)

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ExcluirRegistroE311 = True
        Catch myerror As OleDbException
            MsgBox("Erro No Banco de Dados: " + myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch myerror As Exception
            MsgBox(myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    ''' <summary>
    ''' When ExcluirTodoCodigoAjuste is True, this deletes every item of the code and origin. When
    ''' it is False, it narrows the delete to one item by participant, model, series, SUB, document
    ''' number and item number. COD_ITEM is never part of the filter.
    ''' </summary>
    Public Function ExcluirRegistroE313(ByVal ExcluirTodoCodigoAjuste As Boolean, ByVal OrigemTela As String) As Boolean
        ExcluirRegistroE313 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "DELETE E313"
            SQL = SQL & " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND ANO=" & ANO
            SQL = SQL & " AND MES=" & MES
            SQL = SQL & " AND COD_AJ_APUR=" & Funcoes.aspas(COD_AJ_APUR)
            SQL = SQL & " AND OrigemTela=" & Val(OrigemTela)
            SQL = SQL & " AND UF=" & Funcoes.aspas(UF)
            If Not ExcluirTodoCodigoAjuste Then
                SQL = SQL & " AND COD_PART=" & Funcoes.aspas(COD_PART)
                SQL = SQL & " AND COD_MOD=" & Funcoes.aspas(COD_MOD)
                SQL = SQL & " AND SER=" & Funcoes.aspas(SER)
                SQL = SQL & " AND SUB=" & Funcoes.aspas(oSUB)
                SQL = SQL & " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
                SQL = SQL & " AND NUM_ITEM=" & Funcoes.aspas(NUM_ITEM)
            End If
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ExcluirRegistroE313 = True
        Catch myerror As OleDbException
            MsgBox("Erro No Banco de Dados: " + myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch myerror As Exception
            MsgBox(myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Deletes every E313 item of one document, identified by participant, model, series and
    ''' number, across all codes and origins in the period and UF. SUB and item number are not
    ''' filtered.
    ''' </summary>
    Public Function ExcluirRegistroE313Geral() As Boolean
        ExcluirRegistroE313Geral = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "DELETE E313"
            SQL = SQL & " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND ANO=" & ANO
            SQL = SQL & " AND MES=" & MES
            SQL = SQL & " AND UF=" & Funcoes.aspas(UF)
            SQL = SQL & " AND COD_PART=" & Funcoes.aspas(COD_PART)
            SQL = SQL & " AND COD_MOD=" & Funcoes.aspas(COD_MOD)
            SQL = SQL & " AND SER=" & Funcoes.aspas(SER)
            SQL = SQL & " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ExcluirRegistroE313Geral = True
        Catch myerror As OleDbException
            MsgBox("Erro No Banco de Dados: " + myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch myerror As Exception
            MsgBox(myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Deletes every E316 entry with this COD_OR in the period and UF field. Sequencial is not
    ''' filtered, so all entries of the code go at once.
    ''' </summary>
    Public Function ExcluirRegistroE316() As Boolean
        ExcluirRegistroE316 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "DELETE E316"
            SQL = SQL & " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND ANO=" & ANO
            SQL = SQL & " and MES=" & MES
            SQL = SQL & " AND COD_OR=" & Funcoes.aspas(COD_OR)
            SQL = SQL & " AND UF=" & Funcoes.aspas(UF)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ExcluirRegistroE316 = True
        Catch myerror As OleDbException
            MsgBox("Erro No Banco de Dados: " + myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch myerror As Exception
            MsgBox(myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function
#End Region

#Region "Feature - Consultas"
    ''' <summary>
    ''' Fills the grid with E311 rows of the given month and year. Columns are cleared first so the
    ''' grid rebuilds its columns from the new DataSet. ListaCombo is appended directly after "in",
    ''' so the caller must pass a complete parenthesized list, such as "('123456','654321')".
    ''' </summary>
    Public Sub PopulaGridE311(ByRef dgv As DataGridView, ByVal _Mes As String, ByVal _Ano As String, ByVal ListaCombo As String)
        Try
            dgv.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' OrigemTela is shown as two characters padded with zeros: 5 shows as "05" and 12
            ' stays "12".
            SQL = "SELECT COD_AJ_APUR,UF, OrigemTela = right('00' + convert(varchar(2),OrigemTela),2), VL_AJ_APUR FROM E311 (nolock)"
            SQL = SQL & " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " and Ano = " & Funcoes.aspas(_Ano)
            SQL = SQL & " and Mes = " & Funcoes.aspas(_Mes)
            ' Characters 3 to 8 of the code, counting from 1, are matched against the list, so a
            ' code "AB123456" is compared as "123456".
            SQL = SQL & " and substring(COD_AJ_APUR,3,6) in " & ListaCombo

            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            DataSet = New DataSet
            dtAdapter.Fill(DataSet, "Tabela")
            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"
        Catch myerror As OleDbException
            MsgBox("Erro No Banco de Dados: " + myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch myerror As Exception
            MsgBox(myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the grid with the E313 items of the given month, year and origin, for all codes and
    ''' UFs of the inbox. Unlike the record methods, month and year come from the arguments and are
    ''' quoted.
    ''' </summary>
    Public Sub PopulaGridE313(ByRef dgv As DataGridView, ByVal _Mes As String, ByVal _Ano As String, ByVal OrigemTela As String)
        Try
            dgv.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT COD_PART,UF, COD_MOD, SER, SUB, NUM_DOC, DT_DOC, VL_AJ_ITEM, COD_ITEM, NUM_ITEM, NUM_DOC FROM E313 (nolock)"
            SQL = SQL & " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND Ano = " & Funcoes.aspas(_Ano)
            SQL = SQL & " AND Mes = " & Funcoes.aspas(_Mes)
            SQL = SQL & " AND OrigemTela=" & Val(OrigemTela)

            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            DataSet = New DataSet
            dtAdapter.Fill(DataSet, "Tabela")
            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"
        Catch myerror As OleDbException
            MsgBox("Erro No Banco de Dados: " + myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch myerror As Exception
            ' InStr returns 0 when the text is absent. Exceptions whose message contains this
            ' Portuguese text are silently dropped, and all others are shown. The match is on
            ' localized text, so the same error raised in another UI language would be shown.
            If InStr(myerror.Message, "Não é possível executar a operação neste manipulador de eventos.") = 0 Then
                MsgBox(myerror.Message,
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            End If
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the grid with every E316 entry of the inbox for the given month and year, across all
    ''' COD_OR and UF values.
    ''' </summary>
    Public Sub PopulaGridE316(ByRef dgv As DataGridView, ByVal _Mes As String, ByVal _Ano As String)
        Try
            dgv.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT Sequencial,UF, COD_OR, VL_OR, DT_VCTO, NUM_PROC FROM E316 (nolock)"
            SQL = SQL & " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " and Ano = " & Funcoes.aspas(_Ano)
            SQL = SQL & " and Mes = " & Funcoes.aspas(_Mes)

            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            DataSet = New DataSet
            dtAdapter.Fill(DataSet, "Tabela")
            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"
        Catch myerror As OleDbException
            MsgBox("Erro No Banco de Dados: " + myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch myerror As Exception
            MsgBox(myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds to DtResultados the E313 items of the COD_AJ_APUR field for the given month and year,
    ''' each joined to its Buffer_C100 line to pick up C170_CFOP. Because the join is inner, items
    ''' with no matching document line are left out.
    ''' </summary>
    Public Sub Busca_CFOP(ByRef DtResultados As DataSet, ByVal _Mes As String, ByVal _Ano As String)
        Try
            ' DataSet.Clear removes the rows but keeps the tables, so Fill below refills the
            ' existing "Tabela" instead of appending to old results.
            DtResultados.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT e.COD_PART, e.COD_MOD, e.SER, e.SUB, e.NUM_DOC, e.DT_DOC, e.VL_AJ_ITEM, e.COD_ITEM, e.NUM_ITEM, e.NUM_DOC, CFOP = b.C170_CFOP "
            SQL += " FROM E313 e(nolock), Buffer_C100 b (Nolock)"
            SQL += " WHERE e.CaixaEntrada = b.CaixaEntrada"
            SQL += " AND e.Ano = b.Ano"
            SQL += " AND e.Mes = b.Mes"
            SQL += " AND e.NUM_DOC = b.NUM_DOC"
            SQL += " AND e.SER = b.SER"
            SQL += " AND e.COD_PART = b.COD_PART"
            SQL += " AND e.COD_MOD = b.COD_MOD"
            SQL += " AND e.IND_OPER = b.IND_OPER"
            SQL += " AND e.NUM_ITEM = b.C170_NUM_ITEM"
            SQL = SQL & " AND e.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND e.Ano = " & Funcoes.aspas(_Ano)
            SQL = SQL & " AND e.Mes = " & Funcoes.aspas(_Mes)
            SQL = SQL & " AND e.COD_AJ_APUR = " & Funcoes.aspas(COD_AJ_APUR)

            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(DtResultados, "Tabela")
        Catch myerror As OleDbException
            MsgBox("Erro No Banco de Dados: " + myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch myerror As Exception
            MsgBox(myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
#End Region

#Region "Apoio - Funções Auxiliares"
    ''' <summary>
    ''' Looks up description and legal basis for one adjustment in the centralizador database and
    ''' returns them through the ByRef arguments. The Select Case compares the origin text with
    ''' whole numbers through implicit conversion. Non-numeric text or an unlisted number raises an
    ''' exception, which is shown and swallowed, and the outputs are left unchanged.
    ''' </summary>
    Private Sub ComplementoPadrao(ByVal CodigoAjuste As String, ByRef COD_AJ_APUR As String, ByRef DESCR_COMPL_AJ As String, ByRef FundamentacaoLegalParaGIA As String, ByVal OrigemTela As String)
        Try
            ' Changing ConnectionString is allowed here because DB2 is always closed in Finally at
            ' the end of each call.
            DB2.ConnectionString = ConnectionStringCENTRALIZADOR

            If DB2.State = ConnectionState.Closed Then DB2.Open()


            cmd2.Connection = DB2

            SQL = "SELECT a.DESCR_COMPL_AJ, a.FundamentacaoLegalParaGIA "
            SQL += " FROM TORROREXCodAjusteE311 a, TORROREXCaixaEntrada b"
            SQL = SQL & " WHERE b.Identificacao = " & Funcoes.aspas(CaixaEntrada)
            Select Case OrigemTela
                ' Each origin picks which column of the inbox row holds the configured code to
                ' join on. Origin 11 uses b.COD_AJ_APUR, and the other single origins use their
                ' own numbered column.
                Case 11 : SQL += " AND b.COD_AJ_APUR = a.CodigoAjuste"
                Case 12 : SQL += " AND COD_AJ_APUR_ENTRADA = a.CodigoAjuste"
                Case 13 : SQL += " AND COD_AJ_APUR_13 = a.CodigoAjuste"
                ' For these origins, the inbox columns are not used. Configuration rows are
                ' matched on a.COD_AJ_APUR equal to the origin text itself, so "14" looks for code
                ' "14".
                Case 14, 31, 32, 33 : SQL = SQL & " AND a.COD_AJ_APUR = " & Funcoes.aspas(OrigemTela)
                Case 15 : SQL += " AND COD_AJ_APUR_15 = a.CodigoAjuste"
                Case 16 : SQL += " AND COD_AJ_APUR_16 = a.CodigoAjuste"
                Case 17 : SQL += " AND COD_AJ_APUR_17 = a.CodigoAjuste"
                Case 18 : SQL += " AND COD_AJ_APUR_18 = a.CodigoAjuste"
                Case 19 : SQL += " AND COD_AJ_APUR_19 = a.CodigoAjuste"
                Case 21 : SQL += " AND COD_AJ_APUR_21 = a.CodigoAjuste"
                Case 22 : SQL += " AND COD_AJ_APUR_22 = a.CodigoAjuste"
                Case 23 : SQL += " AND COD_AJ_APUR_23 = a.CodigoAjuste"
                Case 24 : SQL += " AND COD_AJ_APUR_24 = a.CodigoAjuste"
                Case 25 : SQL += " AND COD_AJ_APUR_25 = a.CodigoAjuste"
                Case 26 : SQL += " AND COD_AJ_APUR_26 = a.CodigoAjuste"
                Case Else : Throw New Exception("Origem tela não identificada!")
            End Select


            cmd2.CommandText = SQL
            ' Reuses the shared RS field. This is only valid because every caller has closed its
            ' own reader before calling in.
            RS = cmd2.ExecuteReader
            ' Only the first matching configuration row is used. If none matches, the outputs keep
            ' what the caller passed in.
            If RS.Read Then
                DESCR_COMPL_AJ = RS("DESCR_COMPL_AJ").ToString.Trim
                FundamentacaoLegalParaGIA = RS("FundamentacaoLegalParaGIA").ToString.Trim
            End If
            RS.Close()

        Catch myerror As OleDbException
            MsgBox("Erro No Banco de Dados: " + myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch myerror As Exception
            MsgBox(myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB2.State = ConnectionState.Open Then DB2.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every E313 item of one document in the period and UF, identified by operation
    ''' indicator, model, series and number. Unlike ExcluirRegistroE313Geral, it ignores the
    ''' participant and filters on IND_OPER.
    ''' </summary>
    Public Function ExcluirNotaE313() As Boolean
        ExcluirNotaE313 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "DELETE E313"
            SQL = SQL & " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND ANO=" & ANO
            SQL = SQL & " AND MES=" & MES
            SQL = SQL & " AND UF=" & Funcoes.aspas(UF)
            SQL = SQL & " AND IND_OPER=" & Funcoes.aspas(IND_OPER)
            SQL = SQL & " AND COD_MOD=" & Funcoes.aspas(COD_MOD)
            SQL = SQL & " AND SER=" & Funcoes.aspas(SER)
            SQL = SQL & " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ExcluirNotaE313 = True
        Catch myerror As OleDbException
            MsgBox("Erro No Banco de Dados: " + myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch myerror As Exception
            MsgBox(myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Translates an inbox adjustment code into COD_AJ_APUR using the configuration table in the
    ''' centralizador database, and returns "" when the input is blank or no row matches. DB is
    ''' switched to the centralizador string for the lookup, and Finally closes it before switching
    ''' back.
    ''' </summary>
    Public Sub Converte_Cod_Ajuste(ByVal CodigoAjuste_CaixaEntrada As String, ByRef COD_AJ_APUR As String)
        Try
            ' Relies on DB being closed on entry, which every other method guarantees in its
            ' Finally block, because a connection string cannot be changed while the connection is
            ' open.
            DB.ConnectionString = ConnectionStringCENTRALIZADOR
            cmd.Connection = DB

            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT COD_AJ_APUR "
            SQL += " FROM TORROREXCodAjusteE311"
            SQL = SQL & " WHERE CodigoAjuste = " & Funcoes.aspas(CodigoAjuste_CaixaEntrada)

            ' A blank input skips the query entirely and returns "" without touching the database.
            If CodigoAjuste_CaixaEntrada <> "" Then
                cmd.CommandText = SQL
                RS = cmd.ExecuteReader
                If RS.Read Then
                    ' Takes the first column of the first matching row; any further matches are
                    ' ignored.
                    COD_AJ_APUR = RS(0)
                Else
                    COD_AJ_APUR = ""
                End If
                RS.Close()
            Else
                COD_AJ_APUR = ""
            End If
        Catch myerror As OleDbException
            MsgBox("Erro No Banco de Dados: " + myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch myerror As Exception
            MsgBox(myerror.Message,
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
            ' The restore runs after the close, since the connection string can only change on a
            ' closed connection. When no SPED string was given, DB stays on the centralizador
            ' string, which is what the constructor set anyway.
            If ConnectionStringSPED.Trim().Length > 0 Then DB.ConnectionString = ConnectionStringSPED
        End Try
    End Sub
#End Region
End Class
