''' <summary>
''' Maintains tax conversion rules in two databases through OleDb. RetornaServidor looks up a
''' centralizer's server address in the database named by the second connection setting.
''' IncluirRegraDePara copies existing ICMS, IPI and PIS/COFINS rule rows under new names into the
''' centralizer's own database, then records the new names on an inbox entry. Both methods share one
''' connection and one command, so IncluirRegraDePara calls RetornaServidor first and switches the
''' connection string only after that. Database errors are shown in a message box instead of being
''' thrown.
''' </summary>
Public Class RegraDePara

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' Every method shares one connection and one command. Each method sets the connection string
    ''' it needs, opens the connection and closes it in its Finally block, so calls must not
    ''' overlap.
    ''' </summary>
    Dim DB As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    Dim objTran As OleDb.OleDbTransaction

    Public DataSet As New DataSet
    Dim dtAdapter As New OleDb.OleDbDataAdapter
    Dim RS As OleDb.OleDbDataReader
    Dim SQL As String

    ''' <summary>
    ''' The command is bound to the shared connection once, so later methods only change its text
    ''' and parameters.
    ''' </summary>
    Public Sub New()
        cmd.Connection = DB
    End Sub

    ''' <summary>
    ''' OleDb placeholders are positional, so calls must come in the same order as the ? marks in
    ''' the SQL. A Nothing string is sent as DBNull.
    ''' </summary>
    Private Sub AdicionaParametro(ByVal Valor As String)
        cmd.Parameters.AddWithValue("?", If(CObj(Valor), DBNull.Value))
    End Sub

    Public Function RetornaServidor(ByVal Centralizador As String) As String
        Dim Res As String = ""
        Try
            Dim dt As New DataTable

            DB.ConnectionString = My.Settings.ConnectionStringDB2
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            SQL = "Select IpServidorNovo From TorrorexCentralizador"
            SQL += " Where Identificacao = ?"
            cmd.Parameters.Clear()
            AdicionaParametro(Centralizador)

            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(dt)

            ' If no row matches, Rows(0) throws. The Catch then shows the message and the method
            ' returns the empty string.
            Res = dt.Rows(0).Item("IpServidorNovo").ToString()

        Catch ex As Exception
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        Return Res
    End Function


    Public Function IncluirRegraDePara(ByVal CaixaEntrada As String, ByVal Centralizador As String, ByVal ICMSNova As String, ByVal IPINova As String, ByVal PISCONFINSNova As String, ByVal ICMS As String, ByVal IPI As String, ByVal PISCONFINS As String) As Boolean

        IncluirRegraDePara = False
        Try

            Dim DataTable As New DataTable
            Dim IPCentralizador As String = ""
            ' This must run before the connection string changes below, because it uses the same
            ' connection and command and closes the connection when done.
            IPCentralizador = RetornaServidor(Centralizador)

            DB.ConnectionString = My.Settings.ConnectionStringDB
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = ""
            cmd.Parameters.Clear()

            ' Each non-blank old rule name adds one INSERT ... SELECT that copies every row of
            ' that rule for the given tax type into the centralizer's database under the new name.
            ' Trim on a Nothing argument throws, ends in the Catch and returns False.
            If ICMS.ToString.Trim.Length > 0 Then
                ' A database name cannot be passed as a parameter, so it is bracket-quoted, and
                ' any ']' inside it is doubled.
                SQL = "Insert [" & Centralizador.Replace("]", "]]") & "].dbo.TORROREXRegrasConvCFOP "
                SQL += " (TipoImposto,"
                SQL += " NomeRegra,"
                SQL += " CFOP,"
                SQL += " CST,"
                SQL += " Aplicacao,"
                SQL += " CFOPPara,"
                SQL += " CSTPara,"
                SQL += " CodContIntegracao"
                SQL += " )"
                SQL += " Select "
                SQL += " TipoImposto,"
                ' In T-SQL, 'alias = expression' in a select list names that column. INSERT maps
                ' select columns to its column list by position, so this value fills NomeRegra.
                SQL += " NomeRegra = ?,"
                AdicionaParametro(ICMSNova)
                SQL += " CFOP,"
                SQL += " CST,"
                SQL += " Aplicacao,"
                SQL += " CFOPPara,"
                SQL += " CSTPara,"
                SQL += " CodContIntegracao"
                SQL += " From TORROREXRegrasConvCFOP"
                SQL += " Where NomeRegra = ?"
                AdicionaParametro(ICMS)
                SQL += " And TipoImposto = 'ICMS'"
            End If

            If IPI.ToString.Trim.Length > 0 Then
                ' Blocks are appended with a leading space so that up to three statements run as
                ' one batch. Their parameters build up in block order: ICMSNova, ICMS, IPINova,
                ' IPI, PISCONFINSNova, PISCONFINS.
                SQL += " Insert [" & Centralizador.Replace("]", "]]") & "].dbo.TORROREXRegrasConvCFOP "
                SQL += " (TipoImposto,"
                SQL += " NomeRegra,"
                SQL += " CFOP,"
                SQL += " CST,"
                SQL += " Aplicacao,"
                SQL += " CFOPPara,"
                SQL += " CSTPara,"
                SQL += " CodContIntegracao"
                SQL += " )"
                SQL += " Select "
                SQL += " TipoImposto,"
                SQL += " NovaRegra = ?, "
                AdicionaParametro(IPINova)
                SQL += " CFOP,"
                SQL += " CST,"
                SQL += " Aplicacao,"
                SQL += " CFOPPara,"
                SQL += " CSTPara,"
                SQL += " CodContIntegracao"
                SQL += " From TORROREXRegrasConvCFOP"
                SQL += " Where NomeRegra = ?"
                AdicionaParametro(IPI)
                SQL += " And TipoImposto = 'IPI'"

            End If

            If PISCONFINS.ToString.Trim.Length > 0 Then
                SQL += " Insert [" & Centralizador.Replace("]", "]]") & "].dbo.TORROREXRegrasConvCFOP "
                SQL += " (TipoImposto,"
                SQL += " NomeRegra,"
                SQL += " CFOP,"
                SQL += " CST,"
                SQL += " Aplicacao,"
                SQL += " CFOPPara,"
                SQL += " CSTPara,"
                SQL += " CodContIntegracao"
                SQL += " )"
                SQL += " Select "
                SQL += " TipoImposto,"
                SQL += " NomeRegra =  ?,"
                AdicionaParametro(PISCONFINSNova)
                SQL += " CFOP,"
                SQL += " CST,"
                SQL += " Aplicacao,"
                SQL += " CFOPPara,"
                SQL += " CSTPara,"
                SQL += " CodContIntegracao"
                SQL += " From TORROREXRegrasConvCFOP"
                SQL += " Where NomeRegra = ?"
                AdicionaParametro(PISCONFINS)
                SQL += " And TipoImposto = 'PIS/COFINS'"

            End If


            ' When all three old names are blank, no copy runs, but the inbox update below still
            ' does.
            If SQL.Length > 0 Then
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            End If

            cmd.Parameters.Clear()
            ' All three new names are written, even for taxes whose copy was skipped. The row is
            ' chosen by both the inbox identification and the centralizer.
            SQL = "Update TORROREXCaixaEntrada set"
            SQL += " NomeRegraConversaoIPI = ?"
            AdicionaParametro(IPINova)
            SQL += " ,NomeRegraConversaoPISCOFINS = ?"
            AdicionaParametro(PISCONFINSNova)
            SQL += " ,NomeRegraConversaoICMS = ?"
            AdicionaParametro(ICMSNova)
            SQL += " Where Identificacao = ?"
            AdicionaParametro(CaixaEntrada)
            SQL += " And   Centralizador = ?"
            AdicionaParametro(Centralizador)

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            ' The result is True only when the copies and the update have both finished; any
            ' exception leaves it False.
            IncluirRegraDePara = True

        Catch ex As Exception
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        End Try
    End Function


End Class
