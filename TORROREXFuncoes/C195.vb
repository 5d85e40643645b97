''' <summary>
''' Registers C195 (observações do lançamento fiscal) and C197 (ajustes do documento fiscal) of
''' the EFD ICMS/IPI, written by the divergence screens for each adjusted document.
''' </summary>
Public Class C195
#Region "Declaracao das Variables CLASSE"
#Region "Declaracao das Variables DA CLASSE"

    ''' <summary>
    ''' The command, SQL text and reader are fields shared by every method. An instance
    ''' must therefore run one call at a time. Each call opens DB if it is closed and closes it in
    ''' Finally.
    ''' </summary>
    Dim DB As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    Dim DB2 As New OleDb.OleDbConnection
    Dim cmd2 As New OleDb.OleDbCommand

    Dim RS As OleDb.OleDbDataReader
    Dim SQL As String


    Dim ConnectionStringSPED As String = ""
    Dim ConnectionStringCENTRALIZADOR As String = ""
    Dim ConnectionStringLANROBEX As String = ""
    Dim CaixaEntrada As String = ""

    ''' <summary>
    ''' Ano and Mes are turned into numbers with Val and passed as parameters of the statements.
    ''' Val("12abc") gives 12 and Val("") gives 0.
    ''' </summary>
    Public Ano As String = ""
    Public Mes As String = ""
    ''' <summary>
    ''' ExcluirRegistroC195C197OriremTela reads this field. The other methods take
    ''' an OrigemTela parameter that hides it.
    ''' </summary>
    Public OrigemTela As String = ""


    ''' <summary>
    ''' These fields form the document key, plus the item key for C197. Set them before calling any
    ''' method that selects, adds or deletes.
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

#End Region
#End Region

    Public Sub New(_ConnectionStringLANROBEX As String, _ConnectionStringCENTRALIZADOR As String, _ConnectionStringSPED As String, _CaixaEntrada As String)
        ' DB points at the SPED database when that string is non-blank after trimming, and at the
        ' central one otherwise. DB2 is always set to the central string before each use.
        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringLANROBEX = _ConnectionStringLANROBEX
        CaixaEntrada = _CaixaEntrada
        DB.ConnectionString = ConnectionStringCENTRALIZADOR
        If ConnectionStringSPED.Trim.Length > 0 Then
            DB.ConnectionString = ConnectionStringSPED
        End If
        cmd.Connection = DB
    End Sub

#Region "Registros C195 e C197"
    ''' <summary>
    ''' Errors here are rethrown rather than shown, so the caller must catch them. It returns False
    ''' only when the record already exists.
    ''' </summary>
    Public Function IncluirRegistroC195(ByVal OrigemTela As String) As Boolean
        Dim Retorno As Boolean = False
        Dim DESCR_COMPL_AJ As String = ""
        Dim Observacao As String = ""
        Dim FundamentacaoLegalParaGIA As String = ""
        ' The default lookup runs only for a positive numeric origin. Val("") and non-numeric text
        ' give 0, so both skip it.
        If Val(OrigemTela) > 0 Then
            ComplementoPadrao(COD_AJ_APUR, COD_AJ_APUR, DESCR_COMPL_AJ, Observacao, FundamentacaoLegalParaGIA, OrigemTela)
        End If
        ' An empty default keeps the description the caller set. A found default overwrites the
        ' field, so the caller sees the value that gets stored.
        If DESCR_COMPL_AJ.Trim.Length = 0 Then
            DESCR_COMPL_AJ = Me.DESCR_COMPL_AJ
        Else
            Me.DESCR_COMPL_AJ = DESCR_COMPL_AJ
        End If
        If Not Observacao = "" Then
            ' COD_OBS is the first six characters of the trimmed observation, padded with spaces,
            ' and TXT_COMPL is everything from the eighth character on. For example "AB1234 texto"
            ' gives "AB1234" and "texto", while "AB" gives "AB    " and an empty text.
            COD_OBS = Mid(Observacao.ToString.Trim & Space(6), 1, 6)
            TXT_COMPL = Mid(Observacao.ToString.Trim, 8)
        End If
        ' This is set even when no lookup ran, which clears any earlier legal basis.
        Me.FundamentacaoLegal = FundamentacaoLegalParaGIA
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            '******************************
            cmd.Parameters.Clear()
            SQL = "SELECT COUNT(*) FROM C195 "
            SQL &= " where CaixaEntrada = " & Parametro(cmd, CaixaEntrada)
            SQL &= " and ANO=" & Parametro(cmd, CInt(Val(Ano)))
            SQL &= " AND MES=" & Parametro(cmd, CInt(Val(Mes)))
            SQL &= " AND IND_OPER=" & Parametro(cmd, IND_OPER)
            SQL &= " AND IND_EMIT=" & Parametro(cmd, IND_EMIT)
            SQL &= " AND COD_PART=" & Parametro(cmd, COD_PART)
            SQL &= " AND COD_MOD=" & Parametro(cmd, COD_MOD)
            SQL &= " AND COD_SIT=" & Parametro(cmd, COD_SIT)
            SQL &= " AND SER=" & Parametro(cmd, SER)
            SQL &= " AND NUM_DOC=" & Parametro(cmd, NUM_DOC)
            SQL &= " AND OrigemTela=" & Parametro(cmd, OrigemTela)
            ' The duplicate check includes COD_OBS, so it must run after the observation split
            ' above. Otherwise it would test the value left from an earlier call.
            SQL &= " AND COD_OBS=" & Parametro(cmd, COD_OBS)
            cmd.CommandText = SQL
            ' A match stops the insert and returns False. The Finally block still closes the
            ' connection.
            If Val(cmd.ExecuteScalar.ToString) > 0 Then
                MsgBox("Lançamento já existente!", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Function
            End If
            '******************************
            cmd.Parameters.Clear()
            SQL = "INSERT INTO C195("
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
    ''' There is no duplicate check, so repeated calls insert repeated item rows.
    ''' </summary>
    Public Function IncluirRegistroC197(ByVal OrigemTela As String) As Boolean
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
            SQL = "INSERT INTO C197("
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
            SQL &= Parametro(cmd, TORROREXMonitorFuncoes.ParametroSQLDecimal(VL_BC_ICMS)) & ","
            SQL &= Parametro(cmd, TORROREXMonitorFuncoes.ParametroSQLDecimal(ALIQ_ICMS)) & ","
            SQL &= Parametro(cmd, TORROREXMonitorFuncoes.ParametroSQLDecimal(VL_ICMS)) & ","
            SQL &= Parametro(cmd, TORROREXMonitorFuncoes.ParametroSQLDecimal(VL_OUTROS)) & ","
            SQL &= Parametro(cmd, UF) & ","
            SQL &= Parametro(cmd, CaixaEntrada) & ","
            SQL &= Parametro(cmd, COD_OBS) & ","
            SQL &= Parametro(cmd, OrigemTela) & ","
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
    ''' Errors are rethrown to the caller, as in the insert methods.
    ''' </summary>
    Public Function ExcluirRegistroC195(ByVal OrigemTela As String, ByVal VerificaC197 As Boolean) As Boolean
        Dim Retorno As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            SQL = "DELETE C195"
            SQL &= " where CaixaEntrada = " & Parametro(cmd, CaixaEntrada)
            SQL &= " and ANO=" & Parametro(cmd, CInt(Val(Ano)))
            SQL &= " AND MES=" & Parametro(cmd, CInt(Val(Mes)))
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
            ' The NOT EXISTS clause keeps the C195 row while any C197 row with the same key and
            ' origin still refers to it.
            If VerificaC197 Then
                SQL &= " AND not exists (  SELECT  1 FROM C197 A"
                SQL &= " 					WHERE	C195.Ano = A.Ano"
                SQL &= " 					AND		C195.Mes = A.Mes"
                SQL &= " 					AND		C195.CaixaEntrada = A.CaixaEntrada"
                SQL &= " 					AND		C195.IND_OPER = A.IND_OPER"
                SQL &= " 					AND		C195.IND_EMIT = A.IND_EMIT"
                SQL &= " 					AND		C195.COD_PART = A.COD_PART"
                SQL &= " 					AND		C195.COD_MOD = A.COD_MOD"
                SQL &= " 					AND		C195.COD_SIT = A.COD_SIT"
                SQL &= " 					AND		C195.SER = A.SER"
                SQL &= " 					AND		C195.NUM_DOC = A.NUM_DOC"
                SQL &= " 					AND		C195.OrigemTela = A.OrigemTela)"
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

    Public Function ExcluirRegistroC197(ByVal OrigemTela As String) As Boolean
        Dim Retorno As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            SQL = " DELETE FROM C197 "
            SQL &= " where CaixaEntrada = " & Parametro(cmd, CaixaEntrada)
            SQL &= " and ANO=" & Parametro(cmd, CInt(Val(Ano)))
            SQL &= " AND MES=" & Parametro(cmd, CInt(Val(Mes)))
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
            ' Item filters apply only when both NUM_ITEM and COD_ITEM are filled. If either is
            ' empty, every C197 row of the document and origin is deleted.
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

    Private Function Parametro(ByVal Comando As OleDb.OleDbCommand, ByVal Valor As Object) As String
        ' Parameters bind by position under OLE DB, so every "?" in the SQL text must be added in
        ' the same order it appears. Each statement clears the collection first so the names
        ' restart at @p0 and no stale value shifts the binding. A Nothing value is sent as DBNull.
        Comando.Parameters.AddWithValue("@p" & Comando.Parameters.Count.ToString, If(Valor, CObj(DBNull.Value)))
        Return "?"
    End Function

    ''' <summary>
    ''' This always reads the central database through DB2, even when DB points at the SPED
    ''' database. Only the first matching row is used. When no row matches or an error is shown, the
    ''' outputs keep the values they came in with.
    ''' </summary>
    Public Sub ComplementoPadrao(ByVal CodigoAjuste As String, ByRef COD_AJ_APUR As String, ByRef DESCR_COMPL_AJ As String, ByRef Observacao As String, ByRef FundamentacaoLegalParaGIA As String, ByVal OrigemTela As String)
        Try
            DB2.ConnectionString = ConnectionStringCENTRALIZADOR
            If DB2.State = ConnectionState.Closed Then DB2.Open()
            cmd2.Connection = DB2
            cmd2.Parameters.Clear()
            SQL = "SELECT a.DESCR_COMPL_AJ, a.Observacao, a.FundamentacaoLegalParaGIA "
            SQL &= " FROM TORROREXCodAjusteE111 a, TORROREXCaixaEntrada b"
            SQL &= " WHERE b.Identificacao = " & Parametro(cmd2, CaixaEntrada)
            ' OrigemTela picks which COD_AJ_APUR_nn column of the inbox row is matched against the
            ' adjustment code. Any origin not listed clears all three outputs and returns without
            ' a query.
            ' The origin names the column of the inbox row matched against the adjustment
            ' code: origin 48 reads COD_AJ_APUR_48. An origin that is not a positive number
            ' clears all three outputs and returns without a query.
            If Val(OrigemTela) <= 0 Then
                DESCR_COMPL_AJ = ""
                Observacao = ""
                FundamentacaoLegalParaGIA = ""
                Exit Sub
            End If
            SQL &= " AND b.COD_AJ_APUR_" & CInt(Val(OrigemTela)).ToString & " = a.CodigoAjuste"
            cmd2.CommandText = SQL
            ' The reader field is shared with DB queries. This lookup runs before the insert
            ' methods open DB, so only one reader is ever open.
            RS = cmd2.ExecuteReader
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
    ''' This removes every C197 and C195 row of the period, inbox, IND_OPER and OrigemTela field,
    ''' across all documents, with the child table first.
    ''' </summary>
    Public Function ExcluirRegistroC195C197OriremTela() As Boolean
        Dim Retorno As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            SQL = " DELETE FROM C197 "
            SQL &= " where CaixaEntrada = " & Parametro(cmd, CaixaEntrada)
            SQL &= " and ANO=" & Parametro(cmd, CInt(Val(Ano)))
            SQL &= " AND MES=" & Parametro(cmd, CInt(Val(Mes)))
            SQL &= " AND IND_OPER=" & Parametro(cmd, IND_OPER)
            SQL &= " AND OrigemTela =" & Parametro(cmd, OrigemTela)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            SQL = "DELETE C195"
            SQL &= " where CaixaEntrada = " & Parametro(cmd, CaixaEntrada)
            SQL &= " and ANO=" & Parametro(cmd, CInt(Val(Ano)))
            SQL &= " AND MES=" & Parametro(cmd, CInt(Val(Mes)))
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
