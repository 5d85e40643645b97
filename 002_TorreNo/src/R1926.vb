Imports System.Data.OleDb
Public Class R1926
    ''' <summary>
    ''' Shared helper whose aspas and SQLDecimal methods wrap each value before it is spliced into
    ''' the SQL text.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' One connection and one command serve every method. Each method opens the connection only if
    ''' it is closed and closes it again in Finally, so no method leaves it open for the next.
    ''' </summary>
    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim objTran As OleDb.OleDbTransaction
    ''' <summary>
    ''' Holds the "Tabela" table that PopulaGridR1926 refills and that the grid stays bound to
    ''' between calls.
    ''' </summary>
    Dim DataSet As New DataSet
    Dim dtAdapter As New OleDbDataAdapter
    Dim RS As OleDbDataReader
    Dim SQL As String
    Dim ConnectionStringSPED As String = ""
    Dim ConnectionStringCENTRALIZADOR As String = ""
    Dim ConnectionStringMYGASGER As String = ""
    ''' <summary>
    ''' Set once by the constructor and added to every WHERE clause and insert, so this instance
    ''' only reads and writes rows carrying that one value.
    ''' </summary>
    Dim CaixaEntrada As String = ""
    ' Variaveis do Registro R1926
    Public REG As String = "", IND_APUR_ICMS As String = "", DESCR_COMPL_OUT_APUR As String = "", DT_INI As String = "", DT_FIN As String = ""
    ''' <summary>
    ''' These public string fields act as the record buffer. Callers fill ANO, MES, IND_APUR_ICMS,
    ''' DT_INI, DT_FIN and COD_OR as the key, plus the value fields, then call a method; only the
    ''' fields named in the SQL below are read or written.
    ''' </summary>
    Public VL_TOT_TRANSF_DEBITOS_OA As String = "", VL_TOT_AJ_DEBITOS_OA As String = "", VL_ESTORNOS_CRED_OA As String = ""
    Public VL_TOT_TRANSF_CREDITOS_OA As String = "", VL_TOT_AJ_CREDITOS_OA As String = "", VL_ESTORNOS_DEB_OA As String = ""
    Public VL_SLD_CREDOR_ANT_OA As String = "", VL_SLD_APURADO_OA As String = "", VL_TOT_DED As String = ""
    Public VL_ICMS_RECOLHER_OA As String = "", VL_SLD_CREDOR_TRANSP_OA As String = "", DEB_ESP_OA As String = "", COD_AJ_APUR As String = "", DESCR_COMPL_AJ As String = ""
    Public VL_AJ_APUR As String = "", NUM_DA As String = "", NUM_PROC As String = "", IND_PROC As String = "", PROCESSO As String = "", TXT_COMPL As String = "", COD_PART As String = "", COD_MOD As String = "", SER As String = "", oSUB As String = ""
    Public NUM_DOC As String = "", DT_DOC As String = "", COD_ITEM As String = "", VL_AJ_ITEM As String = "", COD_INF_ADIC As String = "", VL_INF_ADIC As String = "", COD_OR As String = "", VL_OR As String = "", DT_VCTO As String = "", COD_REC As String = ""
    ''' <summary>
    ''' MES and ANO must hold integer text, because CInt converts them for the numeric key columns.
    ''' Text such as "" or "mar" throws, and the method then returns False.
    ''' </summary>
    Public MES As String = "", ANO As String = ""

    ''' <summary>
    ''' Only the SPED connection string is bound to the connection here; the other two are stored.
    ''' </summary>
    Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)
        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        CaixaEntrada = _CaixaEntrada
        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB
    End Sub
    ''' <summary>
    ''' Looks up one row by the full key and copies its columns back into the public fields. It
    ''' returns True whenever the query runs, even if no row matched; in that case the fields keep
    ''' what the caller set.
    ''' </summary>
    Function SelectRegistroR1926() As Boolean
        SelectRegistroR1926 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "SELECT * FROM R1926 (nolock)"
            SQL = SQL & " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND ANO=" & CInt(ANO)
            SQL = SQL & " AND MES=" & CInt(MES)
            SQL = SQL & " and IND_APUR_ICMS=" & Funcoes.aspas(IND_APUR_ICMS)
            ' CDate parses the text under the current culture and Format renders it year first, so
            ' a date of 1 March 2024 is sent as "2024/03/01". Unparsable text throws.
            SQL = SQL & " AND DT_INI=" & Funcoes.aspas(Format(CDate(DT_INI), "yyyy/MM/dd"))
            SQL = SQL & " AND DT_FIN=" & Funcoes.aspas(Format(CDate(DT_FIN), "yyyy/MM/dd"))
            SQL = SQL & " AND COD_OR=" & Funcoes.aspas(COD_OR)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ' Only the first row is read. DT_INI and DT_FIN are not copied back, so they keep the
            ' caller's values.
            If RS.Read Then
                COD_OR = RS("COD_OR").ToString.Trim
                VL_OR = RS("VL_OR").ToString.Trim
                DT_VCTO = RS("DT_VCTO").ToString.Trim
                COD_REC = RS("COD_REC").ToString.Trim
                NUM_PROC = RS("NUM_PROC").ToString.Trim
                IND_PROC = RS("IND_PROC").ToString.Trim
                PROCESSO = RS("PROCESSO").ToString.Trim
                TXT_COMPL = RS("TXT_COMPL").ToString.Trim
                IND_APUR_ICMS = RS("IND_APUR_ICMS").ToString.Trim
                ANO = RS("ANO").ToString.Trim
                MES = RS("MES").ToString.Trim
            End If
            RS.Close()
            If DB.State = ConnectionState.Open Then DB.Close()
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If RS IsNot Nothing AndAlso Not RS.IsClosed Then RS.Close()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        SelectRegistroR1926 = True
    End Function
    ''' <summary>
    ''' Inserts the buffer as a new row. DT_VCTO is also passed through CDate, so it must hold a
    ''' valid date, and VL_OR goes through SQLDecimal rather than aspas.
    ''' </summary>
    Function IncluirRegistroR1926() As Boolean
        IncluirRegistroR1926 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "INSERT INTO R1926("
            SQL = SQL & "CaixaEntrada,"
            SQL = SQL & "ANO,"
            SQL = SQL & "MES,"
            SQL = SQL & "IND_APUR_ICMS,"
            SQL = SQL & "DT_INI,"
            SQL = SQL & "DT_FIN,"
            SQL = SQL & "COD_OR,"
            SQL = SQL & "VL_OR,"
            SQL = SQL & "DT_VCTO,"
            SQL = SQL & "COD_REC,"
            SQL = SQL & "NUM_PROC,"
            SQL = SQL & "IND_PROC,"
            SQL = SQL & "PROCESSO,"
            SQL = SQL & "TXT_COMPL,"
            SQL = SQL & "MES_REF"
            SQL = SQL & ") VALUES ("
            SQL = SQL & Funcoes.aspas(CaixaEntrada) & ","
            SQL = SQL & CInt(ANO) & ","
            SQL = SQL & CInt(MES) & ","
            SQL = SQL & Funcoes.aspas(IND_APUR_ICMS) & ","
            SQL = SQL & Funcoes.aspas(Format(CDate(DT_INI), "yyyy/MM/dd")) & ","
            SQL = SQL & Funcoes.aspas(Format(CDate(DT_FIN), "yyyy/MM/dd")) & ","
            SQL = SQL & Funcoes.aspas(COD_OR) & ","
            SQL = SQL & Funcoes.SQLDecimal(VL_OR) & ","
            SQL = SQL & Funcoes.aspas(Format(CDate(DT_VCTO), "yyyy/MM/dd")) & ","
            SQL = SQL & Funcoes.aspas(COD_REC) & ","
            SQL = SQL & Funcoes.aspas(NUM_PROC) & ","
            SQL = SQL & Funcoes.aspas(IND_PROC) & ","
            SQL = SQL & Funcoes.aspas(PROCESSO) & ","
            SQL = SQL & Funcoes.aspas(TXT_COMPL) & ","
            ' MES_REF is the plain concatenation of the two strings, so MES "03" and ANO "2024"
            ' give "032024", while MES "3" gives "32024".
            SQL = SQL & Funcoes.aspas(MES & ANO)
            SQL = SQL & ")"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            If DB.State = ConnectionState.Open Then DB.Close()
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        ' Reached only when no exception was thrown; a failure returns False after the message
        ' box.
        IncluirRegistroR1926 = True
    End Function
    ''' <summary>
    ''' Rewrites the value columns of the row matched by the same key used in SelectRegistroR1926.
    ''' Because COD_OR appears in both SET and WHERE with one value, this method cannot move a row
    ''' to a different COD_OR.
    ''' </summary>
    Function AlterarRegistroR1926() As Boolean
        AlterarRegistroR1926 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "UPDATE R1926"
            SQL = SQL & " SET"
            SQL = SQL & " COD_OR=" & Funcoes.aspas(COD_OR) & ","
            SQL = SQL & " VL_OR=" & Funcoes.SQLDecimal(VL_OR) & ","
            SQL = SQL & " DT_VCTO=" & Funcoes.aspas(Format(CDate(DT_VCTO), "yyyy/MM/dd")) & ","
            SQL = SQL & " COD_REC=" & Funcoes.aspas(COD_REC) & ","
            SQL = SQL & " NUM_PROC=" & Funcoes.aspas(NUM_PROC) & ","
            SQL = SQL & " IND_PROC=" & Funcoes.aspas(IND_PROC) & ","
            SQL = SQL & " PROCESSO=" & Funcoes.aspas(PROCESSO) & ","
            SQL = SQL & " TXT_COMPL=" & Funcoes.aspas(TXT_COMPL) & ","
            SQL = SQL & " MES_REF=" & Funcoes.aspas(MES & ANO)
            SQL = SQL & " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND ANO=" & CInt(ANO)
            SQL = SQL & " AND MES=" & CInt(MES)
            SQL = SQL & " and IND_APUR_ICMS=" & Funcoes.aspas(IND_APUR_ICMS)
            SQL = SQL & " AND DT_INI=" & Funcoes.aspas(Format(CDate(DT_INI), "yyyy/MM/dd"))
            SQL = SQL & " AND DT_FIN=" & Funcoes.aspas(Format(CDate(DT_FIN), "yyyy/MM/dd"))
            SQL = SQL & " AND COD_OR=" & Funcoes.aspas(COD_OR)
            cmd.CommandText = SQL
            ' The affected-row count is ignored, so a key that matches nothing still returns True.
            cmd.ExecuteNonQuery()
            If DB.State = ConnectionState.Open Then DB.Close()
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        AlterarRegistroR1926 = True
    End Function
    ''' <summary>
    ''' Removes the rows matching the full key. As with the update, True means the statement ran,
    ''' not that a row was deleted.
    ''' </summary>
    Function ExcluirRegistroR1926() As Boolean
        ExcluirRegistroR1926 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "DELETE R1926"
            SQL = SQL & " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND ANO=" & CInt(ANO)
            SQL = SQL & " AND MES=" & CInt(MES)
            SQL = SQL & " and IND_APUR_ICMS=" & Funcoes.aspas(IND_APUR_ICMS)
            SQL = SQL & " AND DT_INI=" & Funcoes.aspas(Format(CDate(DT_INI), "yyyy/MM/dd"))
            SQL = SQL & " AND DT_FIN=" & Funcoes.aspas(Format(CDate(DT_FIN), "yyyy/MM/dd"))
            SQL = SQL & " AND COD_OR=" & Funcoes.aspas(COD_OR)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            If DB.State = ConnectionState.Open Then DB.Close()
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        ExcluirRegistroR1926 = True
    End Function
    ''' <summary>
    ''' Binds the grid to the COD_OR, IND_APUR_ICMS and VL_OR columns of every row for this
    ''' CaixaEntrada and the given month and year. Errors are only shown in a message box, and
    ''' nothing is returned.
    ''' </summary>
    Sub PopulaGridR1926(ByRef dgv As DataGridView, ByVal _Mes As String, ByVal _Ano As String)
        Try
            ' Dropping the columns lets the grid regenerate them from the new data source.
            dgv.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "SELECT COD_OR, IND_APUR_ICMS, VL_OR FROM R1926 (nolock)"
            SQL = SQL & " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            ' Unlike the other methods, Ano and Mes are sent here as quoted text, not through
            ' CInt.
            SQL = SQL & " and Ano = " & Funcoes.aspas(_Ano)
            SQL = SQL & " and Mes = " & Funcoes.aspas(_Mes)
            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            ' Fill adds rows to an existing table, so the old rows are cleared first to keep
            ' repeated calls from accumulating duplicates.
            If DataSet.Tables.Contains("Tabela") Then DataSet.Tables("Tabela").Clear()
            dtAdapter.Fill(DataSet, "Tabela")
            If DB.State = ConnectionState.Open Then DB.Close()
            ' The grid is bound through DataMember to the shared DataSet, so the next call's Clear
            ' and Fill update the same table it shows.
            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
End Class
