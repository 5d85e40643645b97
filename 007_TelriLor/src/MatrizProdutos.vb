' Reads and maintains product reference rows in EFDMatrizProdutos and their federal rows, and
' reads the valid outgoing ICMS rate text for a state. Each public method builds its own
' OleDbConnection from the connection string given to the constructor. It opens the connection
' only when closed, runs one or two commands with positional "?" parameters, and closes the
' connection in Finally. Errors are shown in a critical message box and swallowed, so callers see
' only the default result ("" or False). SalvarReferencial calls SelectReferencial first to choose
' insert or update, then sends the product write and the federal update as one batch.
Imports System.Data.OleDb

Partial Public Class MatrizProdutos

    ''' <summary>
    ''' Helper instance whose aspas and SQLDate return SQL fragments that are concatenated into
    ''' statements instead of being bound as parameters.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Set once by the constructor; every method copies it into a fresh connection, so no
    ''' connection is shared between calls.
    ''' </summary>
    Dim _ConnectionStringDB As String = ""
    Public ImpostoSolicitacaoAno As String = ""
    Public ImpostoSolicitacaoMes As String = ""

    Public Sub New(ByVal ConnectionStringDB As String)
        _ConnectionStringDB = ConnectionStringDB
    End Sub

    ''' <summary>
    ''' Returns the trimmed SaidaICMSAliqValidas of the first matching row. It returns "" when no
    ''' row matches, and also after an error once the message box has been shown.
    ''' </summary>
    Public Function SelectSaidaICMSAliqValidas(ByVal UF As String) As String
        Dim MeuStatus As Integer
        Dim DataDrComando As Data.OleDb.OleDbDataReader
        Dim ConexaoDB As New Data.OleDb.OleDbConnection
        Dim Cmd As New OleDbCommand
        Dim Sql As String = ""
        Dim SaidaICMSAliqValidas As String = ""

        ConexaoDB.ConnectionString = _ConnectionStringDB
        Cmd.Connection = ConexaoDB
        Try
            ' State 0 is ConnectionState.Closed; a connection created a few lines above is always
            ' closed, so this always opens it.
            If ConexaoDB.State = 0 Then
                ConexaoDB.Open()
            End If
            Sql = "select SaidaICMSAliqValidas from TORROREXAliquotaICMSInterUF with (NOLOCK)"
            Sql += " where UFOrigem = ?"
            ' OLE DB binds "?" by position, so each AddWithValue must follow the order in which
            ' placeholders appear in Sql. Here the same UF fills both, selecting the row whose
            ' origin and destination are the same state; a Nothing UF is sent as "".
            Cmd.Parameters.AddWithValue("?", If(UF, ""))
            Sql += " and UF = ?"
            Cmd.Parameters.AddWithValue("?", If(UF, ""))
            Cmd.CommandText = Sql
            DataDrComando = Cmd.ExecuteReader
            If DataDrComando.Read Then
                SaidaICMSAliqValidas = DataDrComando("SaidaICMSAliqValidas").ToString.Trim
            End If
            DataDrComando.Close()
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' State 1 is ConnectionState.Open; this close runs after success and after a caught
            ' error alike.
            If ConexaoDB.State = 1 Then
                ConexaoDB.Close()
            End If
        End Try
        Return SaidaICMSAliqValidas
    End Function

    ''' <summary>
    ''' Returns True only when the product row exists. DescricaoCapitulo, DescricaoItem and
    ''' flagBebidas are reset first, so they come back empty when nothing is found.
    ''' DataHoraRevisaoIntegral is not reset and keeps the caller's value in that case. Passing
    ''' Nothing for OBS skips the SEFAZ query and leaves OBS as Nothing.
    ''' </summary>
    Public Function SelectReferencial(ByVal Produto As String _
                                    , Optional ByRef DescricaoCapitulo As String = "" _
                                    , Optional ByRef DescricaoItem As String = "" _
                                    , Optional ByRef flagBebidas As String = "" _
                                    , Optional ByRef OBS As String = "" _
                                    , Optional ByRef DataHoraRevisaoIntegral As String = "") As Boolean
        Dim MeuStatus As Integer
        Dim DataDrComando As Data.OleDb.OleDbDataReader
        Dim ConexaoDB As New Data.OleDb.OleDbConnection
        Dim Cmd As New OleDbCommand
        Dim Sql As String = ""
        Dim Retorno As Boolean = False

        DescricaoCapitulo = ""
        DescricaoItem = ""
        flagBebidas = ""

        ConexaoDB.ConnectionString = _ConnectionStringDB
        Cmd.Connection = ConexaoDB
        Try
            If ConexaoDB.State = 0 Then
                ConexaoDB.Open()
            End If
            Sql = "select Produto,"
            Sql += " DescricaoCapitulo = c.Descricao,"
            Sql += " DescricaoItem = n.Descricao,"
            ' Isnull maps a null flag to 'N', which is later shown as "NÃO".
            Sql += " flagBebidas = " & " Isnull(p.flagBebidas,'N'),"
            Sql += " DataHoraRevisaoIntegral,"
            Sql += " UsuarioRevisaoIntegral = " & " Isnull(p.UsuarioRevisaoIntegral,'')"
            Sql += " from EFDMatrizProdutos p with (NOLOCK)"
            ' Left joins keep the product even without a matching NCM or chapter row; the
            ' descriptions then arrive as DBNull and become "" after ToString.
            Sql += " left join EFDMatrizNCM n with (NOLOCK)"
            Sql += "   ON ( n.capitulo = p.capitulo and n.item = p.item )"
            Sql += " left join EFDMatrizNCMCapitulo c with (NOLOCK)"
            Sql += "   ON ( c.capitulo = n.capitulo )"
            Sql += " where Produto = ?"
            Cmd.Parameters.AddWithValue("?", If(Produto, ""))
            Cmd.CommandText = Sql
            DataDrComando = Cmd.ExecuteReader
            If DataDrComando.Read Then
                Retorno = True
                DescricaoCapitulo = DataDrComando("DescricaoCapitulo").ToString.Trim
                DescricaoItem = DataDrComando("DescricaoItem").ToString.Trim
                ' Produces display text rather than the raw flag: 'S' gives "Produto Envolve
                ' Bebidas = SIM", and any other value, including 'N', gives "Produto Envolve
                ' Bebidas = NÃO".
                flagBebidas = "Produto Envolve Bebidas = " & IIf(DataDrComando("flagBebidas").ToString.Trim = "S", "SIM", "NÃO")
                ' A DBNull date turns into an empty string, so the placeholder text is used.
                ' Otherwise the value is formatted as two-digit day and month, four-digit year and
                ' 24-hour time with seconds.
                If DataDrComando("DataHoraRevisaoIntegral").ToString.Trim.Length <> 0 Then
                    DataHoraRevisaoIntegral = Format(DataDrComando("DataHoraRevisaoIntegral"), "dd/MM/yyyy HH:mm:ss")
                Else
                    DataHoraRevisaoIntegral = "<nunca revisado>"
                End If
            End If
            ' The reader must be closed before the same command and connection can execute again.
            DataDrComando.Close()
            If Not OBS Is Nothing Then
                OBS = ""
                ' Removes the product parameter of the first query so the second query binds
                ' exactly one "?".
                Cmd.Parameters.Clear()
                Sql = "select distinct UF, OBS"
                Sql += " from EFDMatrizProdutosSefaz s with (NOLOCK)"
                Sql += " where s.Produto = ?"
                Cmd.Parameters.AddWithValue("?", If(Produto, ""))
                Sql += " order by s.UF DESC"
                Cmd.CommandText = Sql
                DataDrComando = Cmd.ExecuteReader
                Do While DataDrComando.Read
                    ' Adds one line per distinct UF/OBS pair in descending UF order, for example
                    ' "SP - text" before "RJ - text", each ending in a newline. With no rows OBS
                    ' stays "".
                    OBS += DataDrComando("UF").ToString.Trim & " - " & DataDrComando("OBS").ToString.Trim & vbNewLine
                Loop
                DataDrComando.Close()
            End If
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If ConexaoDB.State = 1 Then
                ConexaoDB.Close()
            End If
        End Try
        Return Retorno
    End Function

    ''' <summary>
    ''' Deletes the product only when no EFDMatrizProdutosFederal or EFDMatrizProdutosSefaz row
    ''' references it. Returns True whenever the statement runs without error, even if nothing was
    ''' deleted because references exist or the product is absent.
    ''' </summary>
    Public Function ExcluirReferencial(ByVal Produto As String) As Boolean
        Dim MeuStatus As Integer
        Dim ConexaoDB As New Data.OleDb.OleDbConnection
        Dim Cmd As New OleDbCommand
        Dim Sql As String = ""
        Dim Retorno As Boolean = False

        ConexaoDB.ConnectionString = _ConnectionStringDB
        Cmd.Connection = ConexaoDB
        Try
            If ConexaoDB.State = 0 Then
                ConexaoDB.Open()
            End If
            Sql = " Delete  EFDMatrizProdutos"
            Sql += " where Produto = ?"
            Cmd.Parameters.AddWithValue("?", If(Produto, ""))
            Sql += " and not exists (select 1 from EFDMatrizProdutosFederal f where f.produto = EFDMatrizProdutos.Produto)"
            Sql += " and not exists (select 1 from EFDMatrizProdutosSefaz s where s.produto = EFDMatrizProdutos.Produto)"
            Cmd.CommandText = Sql
            Cmd.ExecuteNonQuery()
            Retorno = True
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If ConexaoDB.State = 1 Then
                ConexaoDB.Close()
            End If
        End Try
        Return Retorno
    End Function

    ''' <summary>
    ''' Inserts the product when SelectReferencial finds no row and otherwise updates its flag and
    ''' audit fields. In both cases it also marks the product's federal rows with flagProducao 'N',
    ''' and returns True only when the combined batch executes.
    ''' </summary>
    Public Function SalvarReferencial(ByVal Produto As String _
                                    , ByVal NCM As String _
                                    , ByVal flagBebidas As String _
                                    , ByVal UsuarioLogin As String) As Boolean
        Dim MeuStatus As Integer
        Dim ConexaoDB As New Data.OleDb.OleDbConnection
        Dim Cmd As New OleDbCommand
        Dim Sql As String = ""
        Dim Retorno As Boolean = False

        ConexaoDB.ConnectionString = _ConnectionStringDB
        Cmd.Connection = ConexaoDB
        Try
            If ConexaoDB.State = 0 Then
                ConexaoDB.Open()
            End If

            ' produtos

            If Not SelectReferencial(Produto, "", "", "", Nothing, "") Then
                ' Reached when SelectReferencial, which uses its own connection, returns False.
                ' Nothing for OBS skips its SEFAZ query, and the "" literals go to ByRef
                ' parameters as temporaries, so those outputs are discarded. A lookup error also
                ' returns False and therefore leads to this insert.
                Sql = "insert EFDMatrizProdutos ("
                Sql += "Produto,"
                Sql += "EX_IPI,"
                Sql += "DataCadastramento,"
                Sql += "capitulo,"
                Sql += "item,"
                Sql += "flagCombustivel,"
                Sql += "DataHoraMudanca,"
                Sql += "Marca,"
                Sql += "flagBebidas,"
                Sql += "UsuarioAlteracao,"
                Sql += "DataHoraAlteracao"
                Sql += ") values ("
                Sql += "?" & ","
                Cmd.Parameters.AddWithValue("?", If(Produto, ""))
                ' EX_IPI, flagCombustivel and Marca are written inline through Funcoes.aspas, so
                ' they add no entries to the positional parameter list.
                Sql += Funcoes.aspas("") & ","
                Sql += "getdate()" & ","
                Sql += "?" & ","
                ' NCM is split by position: "22030000" gives capitulo "2203" and item "0000",
                ' while a four-character NCM such as "2203" gives an empty item.
                Cmd.Parameters.AddWithValue("?", If(Mid(NCM, 1, 4), ""))
                Sql += "?" & ","
                Cmd.Parameters.AddWithValue("?", If(Mid(NCM, 5, 4), ""))
                Sql += Funcoes.aspas("N") & ","
                Sql += "NULL" & ","
                Sql += Funcoes.aspas("") & ","
                Sql += "?" & ","
                Cmd.Parameters.AddWithValue("?", If(flagBebidas, ""))
                Sql += "?" & ","
                Cmd.Parameters.AddWithValue("?", If(UsuarioLogin, ""))
                Sql += "getdate())"
            Else
                ' The update changes only flagBebidas and the audit columns; capitulo and item
                ' keep their stored values even if a different NCM is passed.
                Sql = "update EFDMatrizProdutos set "
                Sql += " flagBebidas = ?" & ","
                Cmd.Parameters.AddWithValue("?", If(flagBebidas, ""))
                Sql += " UsuarioAlteracao = ?" & ","
                Cmd.Parameters.AddWithValue("?", If(UsuarioLogin, ""))
                Sql += " DataHoraAlteracao = getdate()"
                Sql += " where Produto = ?"
                Cmd.Parameters.AddWithValue("?", If(Produto, ""))
            End If

            ' federal

            Sql += " update EFDMatrizProdutosFederal set "
            ' Appended to the same Sql, so the product write and this update run in one
            ' ExecuteNonQuery batch. Every federal row of the product gets flagProducao 'N'. Six
            ' parameters are bound after an insert and five after an update, matching the
            ' placeholders in order.
            Sql += " flagProducao = 'N',"
            Sql += " UsuarioAlteracao = ?" & ","
            Cmd.Parameters.AddWithValue("?", If(UsuarioLogin, ""))
            Sql += " DataHoraAlteracao = getdate()"
            Sql += " where Produto = ?"
            Cmd.Parameters.AddWithValue("?", If(Produto, ""))

            Try
                ' Rethrows with the full SQL text appended; the outer Catch then shows it, and
                ' Retorno stays False.
                Cmd.CommandText = Sql
                Cmd.ExecuteNonQuery()
            Catch ex As Exception
                Throw New Exception("Erro No Banco de Dados: " & ex.Message & " - SQL: " & Sql)
            End Try

            Retorno = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If ConexaoDB.State = 1 Then
                ConexaoDB.Close()
            End If
        End Try
        Return Retorno
    End Function

    ''' <summary>
    ''' Returns True when a federal row exists for the product and start date. Produto is bound,
    ''' while VigenciaInicio is converted by Funcoes.SQLDate and concatenated into Sql.
    ''' </summary>
    Public Function SelectFederal(ByVal Produto As String, ByVal VigenciaInicio As String) As Boolean
        Dim MeuStatus As Integer
        Dim DataDrComando As Data.OleDb.OleDbDataReader
        Dim ConexaoDB As New Data.OleDb.OleDbConnection
        Dim Cmd As New OleDbCommand
        Dim Sql As String = ""
        Dim Retorno As Boolean = False

        ConexaoDB.ConnectionString = _ConnectionStringDB
        Cmd.Connection = ConexaoDB
        Try
            If ConexaoDB.State = 0 Then
                ConexaoDB.Open()
            End If
            Sql = "select Produto from EFDMatrizProdutosFederal with (NOLOCK)"
            Sql += " where Produto = ?"
            Cmd.Parameters.AddWithValue("?", If(Produto, ""))
            Sql += " and VigenciaInicio = " & Funcoes.SQLDate(VigenciaInicio, "S", "")
            Cmd.CommandText = Sql
            DataDrComando = Cmd.ExecuteReader
            If DataDrComando.Read Then
                Retorno = True
            End If
            DataDrComando.Close()
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If ConexaoDB.State = 1 Then
                ConexaoDB.Close()
            End If
        End Try
        Return Retorno
    End Function

    ''' <summary>
    ''' Deletes the federal row keyed by product and start date. Returns True once the statement
    ''' runs without error, whether or not a row matched.
    ''' </summary>
    Public Function ExcluirFederal(ByVal Produto As String, ByVal VigenciaInicioPK As String) As Boolean
        Dim MeuStatus As Integer
        Dim ConexaoDB As New Data.OleDb.OleDbConnection
        Dim Cmd As New OleDbCommand
        Dim Sql As String = ""
        Dim Retorno As Boolean = False

        ConexaoDB.ConnectionString = _ConnectionStringDB
        Cmd.Connection = ConexaoDB
        Try
            If ConexaoDB.State = 0 Then
                ConexaoDB.Open()
            End If
            Sql = "delete EFDMatrizProdutosFederal "
            Sql += " where Produto = ?"
            Cmd.Parameters.AddWithValue("?", If(Produto, ""))
            Sql += " and VigenciaInicio = " & Funcoes.SQLDate(VigenciaInicioPK, "S", "")
            Cmd.CommandText = Sql
            Cmd.ExecuteNonQuery()
            Retorno = True
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If ConexaoDB.State = 1 Then
                ConexaoDB.Close()
            End If
        End Try
        Return Retorno
    End Function

End Class
