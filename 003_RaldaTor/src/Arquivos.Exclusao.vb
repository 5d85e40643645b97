' Removes a received file from the database and looks up its error sequences, using one shared
' connection DB and command cmd whose parameters are cleared before and after each use.
' LocalizarSequenciaisComErro runs the audit procedure PrRFDAuditoriaECF with function 'E' and
' joins the SeqRegistro values it returns into a pipe-separated string. ExcluirArquivo works
' inside one transaction: it first copies the file's RFDArquivos row into RFDArquivos_LOG with
' action 'E', then deletes the matching rows from RFDRegistros, RFDArquivos and
' RFDArquivosAuditLogAlteracao. Both methods take the file's key from the current Identificacao,
' NroFabricacao, DataMovimento and SeqRecepcao values (ExcluirArquivo also uses Modelo and
' DataMovimentoAte), so these must be set before the call. Errors are shown in a message box
' rather than raised, and both methods close the connection when they finish.
Partial Public Class Arquivos

    ' /---------------------------------------------------------------------------------------
    ' | Procedure : LocalizarSequenciaisComErro
    ' | DataHora  : 04/10/2018 16:45
    ' \---------------------------------------------------------------------------------------
    '
    Public Function LocalizarSequenciaisComErro(CodigoErro As String, WorkStation As String, Usuario As String) As String
        '
        Dim Retorno As String = ""
        ' The procedure takes the movement date as separate zero-padded text parts, so month 3 is
        ' passed as "03".
        Dim Ano As String
        Dim Dia As String
        Dim Mes As String
        '
        Try
            '
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' DataMovimento must convert with CDate; if it does not, the general handler reports
            ' the error and an empty string is returned.
            Ano = Format(CDate(DataMovimento), "yyyy")
            Mes = Format(CDate(DataMovimento), "MM")
            Dia = Format(CDate(DataMovimento), "dd")
            '
            SQL = "exec PrRFDAuditoriaECF "
            ' OleDb binds "?" by position, not by name, so the AdicionarParametro calls below must
            ' follow this order: Estacao, Ano, Mes, Identificacao, Usuario, Dia, NroFabricacao,
            ' LocalizarSequencialErro.
            SQL = SQL & " @Estacao = ?,"
            SQL = SQL & " @Funcao = 'E',"
            SQL = SQL & " @Ano = ?,"
            SQL = SQL & " @Mes = ?,"
            SQL = SQL & " @Identificacao = ?,"
            SQL = SQL & " @Usuario = ?,"
            SQL = SQL & " @Dia = ?,"
            SQL = SQL & " @NroFabricacao = ?,"
            ' SeqRecepcao is written into the text through Val, which reads only leading digits,
            ' so "12a" gives 12 and "abc" gives 0; it takes no placeholder.
            SQL = SQL & " @SeqRecepcao = " & Val(SeqRecepcao) & ","
            SQL = SQL & " @LocalizarSequencialErro = ?"
            '
            cmd.Parameters.Clear()
            AdicionarParametro(WorkStation)
            AdicionarParametro(Ano)
            AdicionarParametro(Mes)
            AdicionarParametro(Identificacao)
            AdicionarParametro(Usuario)
            AdicionarParametro(Dia)
            AdicionarParametro(NroFabricacao)
            AdicionarParametro(CodigoErro)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader()
            ' Each row appends its SeqRegistro and a pipe, so rows 5 and 9 build "5|9|".
            Do While RS.Read
                Retorno = Retorno & RS("SeqRegistro").ToString & "|"
            Loop
            ' The reader is closed before the connection. The trailing pipe is then dropped:
            ' "5|9|" has a trimmed length of 4, and Mid from 1 for 3 characters gives "5|9". With
            ' no rows the result stays empty.
            RS.Close()
            '
            If Not Retorno.Trim.Length = 0 Then Retorno = Mid(Retorno, 1, Retorno.Trim.Length - 1)
            '
        Catch ex As OleDb.OleDbException
            ' After a failure the function returns Retorno as built so far, which is empty if the
            ' error came before the reading loop.
            Dim Mensagem As String = ex.Message
            MsgBox("Aviso do Banco de Dados: " & Mensagem, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            Dim Mensagem As String = ex.Message
            MsgBox(Mensagem, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' This runs on success and on error, so each call opens and closes its own connection.
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        '
        Return Retorno
        '
    End Function
    ' /---------------------------------------------------------------------------------------
    ' | Procedure : ExcluirArquivo
    ' | DataHora  : 04/10/2018 15:48
    ' | Purpose   : Efetua a exclusão dos arquivos e LOG
    ' \---------------------------------------------------------------------------------------
    '
    Public Function ExcluirArquivo(ByRef Motivo As String, Usuario As String) As Boolean
        '
        Dim Retorno As Boolean = False
        '
        Try
            '
            objTran = Nothing
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' The log insert and the three deletes commit or roll back together as one unit.
            objTran = DB.BeginTransaction()
            ' OleDb requires every command on a connection with a pending transaction to carry
            ' that transaction, or execution fails.
            cmd.Transaction = objTran
            '
            SQL = "insert RFDArquivos_LOG ("
            ' The column order here must match the select list below, because the insert maps
            ' values by position.
            SQL = SQL & "DataHora,"
            SQL = SQL & "Acao,"
            SQL = SQL & "UsuarioAcao,"
            SQL = SQL & "Motivo,"
            SQL = SQL & "Identificacao,"
            SQL = SQL & "modelo,"
            SQL = SQL & "DataMovimento,"
            SQL = SQL & "DataMovimentoAte,"
            SQL = SQL & "SeqRecepcao,"
            SQL = SQL & "DataHoraRecepcao,"
            SQL = SQL & "Microcomputador,"
            SQL = SQL & "NomeArquivo,"
            SQL = SQL & "QtdeRegistros,"
            SQL = SQL & "DataHoraGeracao,"
            SQL = SQL & "ProtocoloSefaz,"
            SQL = SQL & "DataHoraSefaz,"
            SQL = SQL & "DataHoraProcessamentoSefaz,"
            SQL = SQL & "WebService,"
            SQL = SQL & "NroFabricacao,"
            SQL = SQL & "QtdeCupomProcesadoSefaz,"
            SQL = SQL & "UltimaMensagemSefaz,"
            SQL = SQL & "DataHoraImpSPED,"
            SQL = SQL & "UsuarioImpSPED,"
            SQL = SQL & "LogSubida,"
            SQL = SQL & "LogAuditoriaJust )"
            '
            SQL = SQL & "select DataHora = Getdate(),"
            ' 'E' marks the log row as a deletion; DataHora takes the server clock.
            SQL = SQL & "Acao = 'E',"
            ' UsuarioAcao and Motivo are the first two placeholders, so Usuario and Motivo are
            ' bound first, ahead of the key values.
            SQL = SQL & "UsuarioAcao = ?,"
            SQL = SQL & "Motivo = ?,"
            '
            SQL = SQL & "Identificacao,"
            SQL = SQL & "modelo,"
            SQL = SQL & "DataMovimento,"
            SQL = SQL & "DataMovimentoAte,"
            SQL = SQL & "SeqRecepcao,"
            SQL = SQL & "DataHoraRecepcao,"
            SQL = SQL & "Microcomputador,"
            SQL = SQL & "NomeArquivo,"
            SQL = SQL & "QtdeRegistros,"
            SQL = SQL & "DataHoraGeracao,"
            SQL = SQL & "ProtocoloSefaz,"
            SQL = SQL & "DataHoraSefaz,"
            SQL = SQL & "DataHoraProcessamentoSefaz,"
            SQL = SQL & "WebService,"
            SQL = SQL & "NroFabricacao,"
            SQL = SQL & "QtdeCupomProcesadoSefaz,"
            SQL = SQL & "UltimaMensagemSefaz,"
            SQL = SQL & "DataHoraImpSPED,"
            SQL = SQL & "UsuarioImpSPED,"
            SQL = SQL & "LogSubida,"
            SQL = SQL & "LogAuditoriaJust"
            SQL = SQL & " from RFDArquivos with (NOLOCK)"
            SQL = SQL & " where identificacao = ?"
            SQL = SQL & " and   Modelo = ?"
            SQL = SQL & " and   NroFabricacao = ?"
            SQL = SQL & " and   DataMovimento = ?"
            SQL = SQL & " and   DataMovimentoAte = ?"
            ' SeqRecepcao is formatted by Funcoes.SQLDecimal and written into the text, so it adds
            ' no placeholder to the count.
            SQL = SQL & " and   SeqRecepcao   = " & Funcoes.SQLDecimal(SeqRecepcao)
            cmd.Parameters.Clear()
            AdicionarParametro(Usuario)
            AdicionarParametro(Motivo)
            AdicionarParametro(Identificacao)
            AdicionarParametro(Modelo)
            AdicionarParametro(NroFabricacao)
            ' Dates are passed as yyyy/MM/dd text.
            AdicionarParametro(Format(CDate(DataMovimento), "yyyy/MM/dd"))
            AdicionarParametro(Format(CDate(DataMovimentoAte), "yyyy/MM/dd"))
            cmd.CommandText = SQL
            ' If no RFDArquivos row matches, nothing is logged, but the deletes below still run
            ' and the call can still return True.
            cmd.ExecuteNonQuery()
            '
            SQL = "delete RFDRegistros with (rowlock)"
            ' Detail records in RFDRegistros are deleted before their header row in RFDArquivos.
            SQL = SQL & " where identificacao = ?"
            SQL = SQL & " and   Modelo = ?"
            SQL = SQL & " and   NroFabricacao = ?"
            SQL = SQL & " and   DataMovimento = ?"
            SQL = SQL & " and   DataMovimentoAte = ?"
            SQL = SQL & " and   SeqRecepcao   = " & Funcoes.SQLDecimal(SeqRecepcao)
            cmd.Parameters.Clear()
            AdicionarParametro(Identificacao)
            AdicionarParametro(Modelo)
            AdicionarParametro(NroFabricacao)
            AdicionarParametro(Format(CDate(DataMovimento), "yyyy/MM/dd"))
            AdicionarParametro(Format(CDate(DataMovimentoAte), "yyyy/MM/dd"))
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            '
            SQL = "delete RFDArquivos "
            SQL = SQL & " where identificacao = ?"
            SQL = SQL & " and   Modelo = ?"
            SQL = SQL & " and   NroFabricacao = ?"
            SQL = SQL & " and   DataMovimento = ?"
            SQL = SQL & " and   DataMovimentoAte = ?"
            SQL = SQL & " and   SeqRecepcao   = " & Funcoes.SQLDecimal(SeqRecepcao)
            cmd.Parameters.Clear()
            AdicionarParametro(Identificacao)
            AdicionarParametro(Modelo)
            AdicionarParametro(NroFabricacao)
            AdicionarParametro(Format(CDate(DataMovimento), "yyyy/MM/dd"))
            AdicionarParametro(Format(CDate(DataMovimentoAte), "yyyy/MM/dd"))
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            '
            SQL = "delete RFDArquivosAuditLogAlteracao "
            ' This table is matched without DataMovimentoAte, so it has four placeholders, not
            ' five.
            SQL = SQL & " where identificacao = ?"
            SQL = SQL & " and   Modelo = ?"
            SQL = SQL & " and   NroFabricacao = ?"
            SQL = SQL & " and   DataMovimento = ?"
            SQL = SQL & " and   SeqRecepcao   = " & Funcoes.SQLDecimal(SeqRecepcao)
            cmd.Parameters.Clear()
            AdicionarParametro(Identificacao)
            AdicionarParametro(Modelo)
            AdicionarParametro(NroFabricacao)
            AdicionarParametro(Format(CDate(DataMovimento), "yyyy/MM/dd"))
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            '
            objTran.Commit()
            ' The connection is closed here, and the state check in Finally prevents a second
            ' close.
            If DB.State = ConnectionState.Open Then DB.Close()
            '
            Retorno = True
            '
        Catch ex As OleDb.OleDbException
            Dim Mensagem As String = ex.Message
            ' objTran is reset to Nothing at the start, so a failure before BeginTransaction skips
            ' the rollback; the method then returns False.
            If Not objTran Is Nothing Then
                objTran.Rollback()
            End If
            MsgBox("Aviso do Banco de Dados: " & Mensagem, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            Dim Mensagem As String = ex.Message
            If Not objTran Is Nothing Then
                objTran.Rollback()
            End If
            MsgBox(Mensagem, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            cmd.Parameters.Clear()
            ' Detaches the finished transaction so later commands on the shared cmd do not carry
            ' it.
            cmd.Transaction = Nothing
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        '
        Return Retorno
        '
    End Function

    Private Sub AdicionarParametro(Valor As String)
        ' The "?" name is ignored because binding is positional; a Nothing value is sent as an
        ' empty string.
        cmd.Parameters.AddWithValue("?", If(Valor, ""))
    End Sub
End Class
