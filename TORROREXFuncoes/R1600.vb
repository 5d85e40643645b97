''' <summary>
''' Register 1600 of the EFD ICMS/IPI (total of card operations, credit and debit, per
''' participant and period), kept in the R1600 table of the SPED database. 009's external R1600
''' sync rewrites a period with it; 002's screen frmR1600 does the same from its grid.
''' </summary>
Public Class R1600

    ''' <summary>
    ''' The command and SQL text are shared by the methods, so an instance runs one call at a
    ''' time. Each call opens DB if it is closed and closes it in Finally.
    ''' </summary>
    Dim DB As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    Dim SQL As String = ""

    Dim ConnectionStringMYGASGER As String = ""
    Dim ConnectionStringCENTRALIZADOR As String = ""
    Dim ConnectionStringSPED As String = ""

    Public CaixaEntrada As String = ""
    ''' <summary>
    ''' The period. ANO and MES are written as numbers (Val), so "03" and "3" are the same month.
    ''' </summary>
    Public ANO As String = ""
    Public MES As String = ""
    Public COD_PART As String = ""
    ''' <summary>
    ''' Amounts as text in the current culture (the callers run in pt-BR: "1.234,56").
    ''' </summary>
    Public TOT_CREDITO As String = "0"
    Public TOT_DEBITO As String = "0"
    ''' <summary>
    ''' Where the row came from: "I" for an integration (009's sync), empty for the screen.
    ''' </summary>
    Public Origem As String = ""

    Public Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringSPED = _ConnectionStringSPED
        CaixaEntrada = _CaixaEntrada
        ' The register lives in the SPED database; the central one is used only when no SPED
        ' string is given.
        DB.ConnectionString = ConnectionStringCENTRALIZADOR
        If ConnectionStringSPED.Trim.Length > 0 Then
            DB.ConnectionString = ConnectionStringSPED
        End If
        cmd.Connection = DB
    End Sub

    ''' <summary>
    ''' Deletes every R1600 row of the inbox for ANO/MES. Errors are rethrown to the caller.
    ''' </summary>
    Public Function ExcluirRegistroR1600() As Boolean
        Dim Retorno As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            SQL = "DELETE R1600"
            SQL &= " where CaixaEntrada = " & Parametro(CaixaEntrada)
            SQL &= " and ANO = " & Parametro(CInt(Val(ANO)))
            SQL &= " and MES = " & Parametro(CInt(Val(MES)))
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            Retorno = True
        Catch ex As OleDb.OleDbException
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return Retorno
    End Function

    ''' <summary>
    ''' Inserts one R1600 row (inbox, period, participant, credit and debit totals, origin).
    ''' </summary>
    Public Function IncluirRegistroR1600() As Boolean
        Dim Retorno As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            SQL = "INSERT INTO R1600 (CaixaEntrada, ANO, MES, COD_PART, TOT_CREDITO, TOT_DEBITO, Origem)"
            SQL &= " values (" & Parametro(CaixaEntrada)
            SQL &= ", " & Parametro(CInt(Val(ANO)))
            SQL &= ", " & Parametro(CInt(Val(MES)))
            SQL &= ", " & Parametro(COD_PART)
            SQL &= ", " & Parametro(Valor(TOT_CREDITO))
            SQL &= ", " & Parametro(Valor(TOT_DEBITO))
            SQL &= ", " & Parametro(Origem) & ")"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            Retorno = True
        Catch ex As OleDb.OleDbException
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return Retorno
    End Function

    ''' <summary>
    ''' An amount typed or computed in the current culture; blank counts as zero.
    ''' </summary>
    Private Shared Function Valor(ByVal Texto As String) As Decimal
        If Texto Is Nothing OrElse Texto.Trim.Length = 0 Then Return 0D
        Return CDec(Texto.Trim)
    End Function

    ''' <summary>
    ''' OLE DB binds "?" by position, so parameters are added in the order of the marks.
    ''' </summary>
    Private Function Parametro(ByVal Valor As Object) As String
        cmd.Parameters.AddWithValue("@p" & cmd.Parameters.Count.ToString, If(Valor, CObj(DBNull.Value)))
        Return "?"
    End Function

End Class
