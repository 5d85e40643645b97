' Lists file-reception records from RFDArquivos in a grid, filtered by the caller's status
' choices, and records a new status message for one record before running an audit procedure for
' it. Both methods use the single shared connection DB and command cmd that the constructor
' configures, and they read their inputs from the public fields, which the caller must set before
' calling. PopulaGrid builds two temporary tables with separate statements on that one open
' connection, so the statements depend on running in order within the same session. Placeholders
' are positional, so parameters must be added in the same order as the "?" marks in each
' statement.
Imports System.Data
Imports System.Data.SqlClient
Imports TORROREXFuncoes ' Pasta TORROREXFuncoes: adicionar a referencia na Solution
Imports System.Data.OleDb
Imports System.Xml.Serialization

Partial Public Class Arquivos
    ''' <summary>
    ''' Used only by AtualizaProtocolo, whose SQLDecimal output is concatenated straight into the
    ''' update text instead of being passed as a parameter.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Public DB As New OleDb.OleDbConnection
    ''' <summary>
    ''' Shared by both methods, so its Parameters collection and CommandTimeout carry over between
    ''' calls unless cleared or reset; each statement clears the parameters before adding its own.
    ''' </summary>
    Public cmd As New OleDbCommand

    Public objTran As OleDbTransaction

    Private DB2 As New OleDb.OleDbConnection
    Private cmd2 As New OleDbCommand

    Private objTran2 As OleDbTransaction

    ''' <summary>
    ''' Replaced on every PopulaGrid call and bound to the grid as its data source.
    ''' </summary>
    Private DataSet As New DataSet

    Private RS As OleDbDataReader
    ''' <summary>
    ''' Kept as a field so the error message in AtualizaProtocolo can show the text of the statement
    ''' that was running.
    ''' </summary>
    Private SQL As String

    ''' <summary>
    ''' Identificacao, DataDe and DataAte are PopulaGrid inputs; DataDe and DataAte must be text
    ''' that CDate can parse, or PopulaGrid fails and shows the error.
    ''' </summary>
    Public Identificacao As String
    Public DataDe As String
    Public DataAte As String

    Public ConnectionStringSPED As String
    Public UF As String

    Public NomeCaixaentrada As String
    ''' <summary>
    ''' Modelo through SeqRecepcao identify the single record that AtualizaProtocolo updates,
    ''' together with Identificacao.
    ''' </summary>
    Public Modelo As String
    Public QtdeCupomProcesadoSefaz As String
    Public UltimaMensagemSefaz As String
    Public NroFabricacao As String
    Public NSerieSAT As String
    Public DataMovimento As String
    Public DataMovimentoAte As String
    Public SeqRecepcao As String
    Public SeqRegistro As String

    Public CPFCNPJ As String
    Public CFOP As String
    Public Descricao As String
    Public MovimentaEstoque As String

    Public ContaContabilDebito As String
    Public ContaContabilCredito As String
    Public CodigoHistoricoPadrao As String
    Public ComplementoHistoricoPadrao As String
    Public ContaContabilSped As String = ""

    Public CaixaEntrada As String
    Public Codigo As String
    Public TipoCodigo As String
    Public TipoImposto As String
    Public Aliquota As Decimal
    Public IndAtiv As String

    ''' <summary>
    ''' Only assigns the connection strings; connections are opened later on demand by each method.
    ''' </summary>
    Public Sub New()
        'conexao principal
        DB.ConnectionString = My.Settings.ConnectionStringDB
        cmd.Connection = DB

        'conexao CaixaEntrada
        DB2.ConnectionString = My.Settings.ConnectionStringDB2
        cmd2.Connection = DB2

    End Sub

    ''' <summary>
    ''' Shows a row only when it falls into at least one of the status categories whose menu flag is
    ''' True; if all four category flags are False, the grid is bound to an empty table.
    ''' </summary>
    Public Sub PopulaGrid(ByRef DataGridView1 As DataGridView, ByVal FiltroNroFabricacao As String, ByVal MenuItemComErros As Boolean, ByVal MenuItemSemVerificacao As Boolean, ByVal MenuItemSemErrosSemAlertas As Boolean, ByVal MenuItemSemErrosComAlertas As Boolean, ByVal MenuItemUltimosSequenciais As Boolean)
        Try
            DataGridView1.Columns.Clear()

            Dim ComErro As Boolean
            Dim Ok As Boolean
            Dim SemVerificacao As Boolean
            Dim SemErrosSemAlertas As Boolean
            Dim SemErrosComAlertas As Boolean

            If DB.State = ConnectionState.Closed Then DB.Open()

            Dim DataTable As New DataTable("Tabela")
            Dim Row As DataRow

            'cria colunas
            DataTable.Columns.Add("modelo")
            DataTable.Columns.Add("DataMovimento")
            DataTable.Columns.Add("DataMovimentoAte")
            DataTable.Columns.Add("DataHoraRecepcao")
            DataTable.Columns.Add("NroFabricacao")
            DataTable.Columns.Add("SeqRecepcao")
            DataTable.Columns.Add("QtdeRegistros")
            DataTable.Columns.Add("ProtocoloSefaz")
            DataTable.Columns.Add("DataHoraProcessamentoSefaz")
            DataTable.Columns.Add("QtdeCupomProcesadoSefaz")
            DataTable.Columns.Add("UltimaMensagemSefaz")
            DataTable.Columns.Add("NomeArquivo")
            DataTable.Columns.Add("DataHoraImpSPED")
            DataTable.Columns.Add("UsuarioImpSPED")
            DataTable.Columns.Add("IdentificacaoUsuarioImpSPED")
            DataTable.Columns.Add("DataHoraUltimaExclusao")
            DataTable.Columns.Add("VisaoSit")
            DataTable.Columns.Add("VisaoSitSPED")
            DataTable.Columns.Add("LogSubida")
            DataTable.Columns.Add("LogAuditoriaJust")
            DataTable.Columns.Add("E12_VendaBrutaNaECF")
            DataTable.Columns.Add("E12_CRZ")

            ' With MenuItemUltimosSequenciais, each key of Identificacao, modelo, NroFabricacao
            ' and the two dates keeps only its highest SeqRecepcao; for example, receptions 1, 2
            ' and 3 for the same device and day reduce to 3.
            Dim Colunas As String = "Identificacao, modelo, NroFabricacao, DataMovimento, DataMovimentoAte,"
            If MenuItemUltimosSequenciais Then
                Colunas = Colunas + "SeqRecepcao = max(SeqRecepcao)"
            Else
                Colunas = Colunas + "SeqRecepcao"
            End If
            Dim Agrupamento As String = ""
            If MenuItemUltimosSequenciais Then
                Agrupamento = " group by Identificacao, modelo, NroFabricacao, DataMovimento, DataMovimentoAte"
            End If

            SQL = "select " + Colunas
            SQL = SQL + " into #t"
            SQL = SQL + " from RFDArquivos a (nolock)"
            ' "where 1 = 0" creates #t empty but with the column shape of the select; the rows are
            ' filled by the next statement.
            SQL = SQL + " where 1 = 0"
            SQL = SQL + Agrupamento
            cmd.Parameters.Clear()
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "insert into #t select " + Colunas
            SQL = SQL + " from RFDArquivos a (nolock)"
            ' Parameters are added in the order of the placeholders: start date, end date,
            ' identification, then the optional device number; dates are sent as yyyy/MM/dd text.
            SQL = SQL + " where a.DataMovimento >= ?"
            SQL = SQL + " and a.DataMovimento <= ?"
            SQL = SQL + " and a.Identificacao = ?"
            SQL = SQL + " and a.modelo in ( 'ECF', 'NF1')"
            AdicionaParametro("@DataDe", Format(CDate(DataDe), "yyyy/MM/dd"))
            AdicionaParametro("@DataAte", Format(CDate(DataAte), "yyyy/MM/dd"))
            AdicionaParametro("@Identificacao", Identificacao)
            If FiltroNroFabricacao.Trim <> "<todos números>" Then
                SQL = SQL + " and a.NroFabricacao = ?"
                AdicionaParametro("@NroFabricacao", FiltroNroFabricacao.Trim)
            End If
            SQL = SQL + Agrupamento
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            ' The remaining statements have no placeholders, so the parameters are cleared once
            ' here.
            cmd.Parameters.Clear()

            SQL = "select a.modelo,"
            SQL = SQL + "a.DataMovimento,"
            SQL = SQL + "a.DataMovimentoAte,"
            SQL = SQL + "a.DataHoraRecepcao,"
            SQL = SQL + "a.NomeArquivo,"
            SQL = SQL + "a.SeqRecepcao,"
            SQL = SQL + "a.QtdeRegistros,"
            SQL = SQL + "a.ProtocoloSefaz,"
            SQL = SQL + "a.DataHoraProcessamentoSefaz,"
            SQL = SQL + "a.QtdeCupomProcesadoSefaz,"
            SQL = SQL + "a.UltimaMensagemSefaz,"
            SQL = SQL + "a.NroFabricacao,"
            SQL = SQL + "a.DataHoraImpSPED,"
            SQL = SQL + "a.UsuarioImpSPED,"
            SQL = SQL + "a.DataHoraUltimaExclusao,"
            SQL = SQL + "a.VisaoSit,"
            SQL = SQL + "a.VisaoSitSPED,"
            SQL = SQL + "a.LogSubida,"
            SQL = SQL + "a.LogAuditoria,"
            SQL = SQL + "a.LogAuditoriaJust,"
            SQL = SQL + "a.E12_VendaBrutaNaECF,"
            SQL = SQL + "a.E12_CRZ "
            SQL = SQL + " Into #t2"
            ' Joining back to RFDArquivos on the full key plus SeqRecepcao brings every column for
            ' the rows chosen in #t; the inner join to RFDCaixaEntrada drops identifications that
            ' have no row there.
            SQL = SQL + " from RFDArquivos a (nolock), RFDCaixaEntrada c (nolock), #t"
            SQL = SQL + " where a.identificacao   = c.identificacao"
            SQL = SQL + " and a.Identificacao     = #t.Identificacao"
            SQL = SQL + " and a.NroFabricacao     = #t.NroFabricacao"
            SQL = SQL + " and a.modelo            = #t.modelo"
            SQL = SQL + " and a.DataMovimento     = #t.DataMovimento"
            SQL = SQL + " and a.DataMovimentoAte  = #t.DataMovimentoAte"
            SQL = SQL + " and a.SeqRecepcao       = #t.SeqRecepcao"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "select modelo,"
            SQL = SQL + "DataMovimento,"
            SQL = SQL + "DataMovimentoAte,"
            SQL = SQL + "DataHoraRecepcao,"
            SQL = SQL + "NomeArquivo,"
            SQL = SQL + "SeqRecepcao,"
            SQL = SQL + "QtdeRegistros,"
            SQL = SQL + "ProtocoloSefaz,"
            SQL = SQL + "DataHoraProcessamentoSefaz,"
            SQL = SQL + "QtdeCupomProcesadoSefaz,"
            SQL = SQL + "UltimaMensagemSefaz,"
            SQL = SQL + "NroFabricacao,"
            SQL = SQL + "DataHoraImpSPED,"
            SQL = SQL + "UsuarioImpSPED,"
            SQL = SQL + "IdentificacaoUsuarioImpSPED = u.nome,"
            SQL = SQL + "DataHoraUltimaExclusao,"
            SQL = SQL + "VisaoSit,"
            SQL = SQL + "VisaoSitSPED,"
            SQL = SQL + "LogSubida,"
            SQL = SQL + "LogAuditoria,"
            SQL = SQL + "LogAuditoriaJust,"
            SQL = SQL + "E12_VendaBrutaNaECF,"
            SQL = SQL + "E12_CRZ "
            SQL = SQL + " FROM #t2 "
            ' The length check stops a blank CPF from matching a blank UsuarioImpSPED; when no
            ' user matches, the name is null and becomes an empty string in the grid.
            SQL = SQL + " left join Usuario u with (NOLOCK) on (u.cpf=#t2.UsuarioImpSPED) and len(rtrim(u.cpf))>0 "

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader

            While RS.Read
                ' The category flags are reset for each record so one row's result cannot carry
                ' over to the next.
                ComErro = False
                SemErrosSemAlertas = False
                SemErrosComAlertas = False
                SemVerificacao = False
                If MenuItemComErros Then
                    ' The test is case-insensitive because the message is upper-cased first; an
                    ' ERRO or FALHA message, a VisaoSit of "E" or a VisaoSitSPED of "C" each
                    ' counts as an error.
                    If InStr(RS("UltimaMensagemSefaz").ToString.Trim.ToUpper, "ERRO") <> 0 _
                        Or InStr(RS("UltimaMensagemSefaz").ToString.Trim.ToUpper, "FALHA") <> 0 _
                        Or RS("VisaoSit").ToString.Trim = "E" _
                        Or RS("VisaoSitSPED").ToString.Trim = "C" Then
                        ComErro = True
                    End If
                End If
                If MenuItemSemVerificacao Then
                    ' A blank message, or one containing RECEBIDO, counts as not yet checked.
                    If InStr(RS("UltimaMensagemSefaz").ToString.Trim.ToUpper, "RECEBIDO") <> 0 _
                        Or RS("UltimaMensagemSefaz").ToString.Trim.Length = 0 Then
                        SemVerificacao = True
                    End If
                End If
                If MenuItemSemErrosSemAlertas Then
                    ' For example, a message containing "alerta" and neither error word falls here
                    ' and lands in the with-alerts branch below, not the without-alerts one.
                    If InStr(RS("UltimaMensagemSefaz").ToString.Trim.ToUpper, "ERRO") = 0 _
                        And InStr(RS("UltimaMensagemSefaz").ToString.Trim.ToUpper, "FALHA") = 0 Then
                        If InStr(RS("UltimaMensagemSefaz").ToString.Trim.ToUpper, "ALERTA") = 0 Then
                            SemErrosSemAlertas = True
                        End If
                    End If
                End If
                If MenuItemSemErrosComAlertas Then
                    If InStr(RS("UltimaMensagemSefaz").ToString.Trim.ToUpper, "ERRO") = 0 _
                        And InStr(RS("UltimaMensagemSefaz").ToString.Trim.ToUpper, "FALHA") = 0 Then
                        If InStr(RS("UltimaMensagemSefaz").ToString.Trim.ToUpper, "ALERTA") <> 0 Then
                            SemErrosComAlertas = True
                        End If
                    End If
                End If

                ' Categories combine with OR, and a record that matches several is still added
                ' once.
                Ok = False
                If MenuItemComErros And ComErro Then Ok = True
                If MenuItemSemErrosSemAlertas And SemErrosSemAlertas Then Ok = True
                If MenuItemSemErrosComAlertas And SemErrosComAlertas Then Ok = True
                If MenuItemSemVerificacao And SemVerificacao Then Ok = True

                If Ok Then
                    Row = DataTable.NewRow
                    Row("modelo") = RS("modelo").ToString.Trim
                    ' Dates are formatted as dd/MM/yyyy for display.
                    Row("DataMovimento") = Format(RS("DataMovimento"), "dd/MM/yyyy")
                    Row("DataMovimentoAte") = Format(RS("DataMovimentoAte"), "dd/MM/yyyy")
                    Row("DataHoraRecepcao") = RS("DataHoraRecepcao").ToString.Trim
                    Row("NomeArquivo") = RS("NomeArquivo").ToString.Trim
                    Row("SeqRecepcao") = RS("SeqRecepcao").ToString.Trim
                    Row("QtdeRegistros") = RS("QtdeRegistros").ToString.Trim
                    Row("ProtocoloSefaz") = RS("ProtocoloSefaz").ToString.Trim
                    Row("DataHoraProcessamentoSefaz") = RS("DataHoraProcessamentoSefaz").ToString.Trim
                    Row("QtdeCupomProcesadoSefaz") = RS("QtdeCupomProcesadoSefaz").ToString.Trim
                    Row("UltimaMensagemSefaz") = RS("UltimaMensagemSefaz").ToString.Trim
                    Row("NroFabricacao") = RS("NroFabricacao").ToString.Trim
                    Row("DataHoraImpSPED") = RS("DataHoraImpSPED").ToString.Trim
                    Row("UsuarioImpSPED") = RS("UsuarioImpSPED").ToString.Trim
                    Row("IdentificacaoUsuarioImpSPED") = RS("IdentificacaoUsuarioImpSPED").ToString.Trim
                    Row("DataHoraUltimaExclusao") = RS("DataHoraUltimaExclusao").ToString.Trim
                    Row("VisaoSit") = RS("VisaoSit").ToString.Trim
                    Row("VisaoSitSPED") = RS("VisaoSitSPED").ToString.Trim
                    Row("LogSubida") = RS("LogSubida").ToString.Trim
                    Row("LogAuditoriaJust") = RS("LogAuditoriaJust").ToString.Trim
                    ' Val reads only a period as the decimal point, so "1234,5" becomes 1234.5 and
                    ' is shown with two decimals.
                    Row("E12_VendaBrutaNaECF") = Format(Val(RS("E12_VendaBrutaNaECF").ToString.Trim.Replace(",", ".")), "#0.00")
                    Row("E12_CRZ") = RS("E12_CRZ").ToString.Trim

                    ' Each non-blank code from LogAuditoria is translated by
                    ' RetornaDescricaoErrosAlertasECF and appended to LogSubida; with an empty
                    ' LogSubida and "A|B", the result is the text for A, then "  /  ", then the
                    ' text for B.
                    Dim C() As String = RS("LogAuditoria").ToString.Trim.Split("|"c)
                    For i = 0 To C.Length - 1
                        If C(i).Trim.Length <> 0 Then
                            If Row("LogSubida").Trim.Length = 0 Then
                                Row("LogSubida") = Row("LogSubida") + RetornaDescricaoErrosAlertasECF(C(i))
                            Else
                                Row("LogSubida") = Row("LogSubida") + "  /  " + RetornaDescricaoErrosAlertasECF(C(i))
                            End If
                        End If
                    Next

                    DataTable.Rows.Add(Row)
                End If
            End While
            ' The reader must be closed before the connection, and both happen before the grid is
            ' bound.
            RS.Close()
            If DB.State = ConnectionState.Open Then DB.Close()

            ' The DataMember "Tabela" must match the name given to the DataTable when it was
            ' created.
            DataSet = New DataSet
            DataSet.Tables.Add(DataTable)
            DataGridView1.DataSource = DataSet
            DataGridView1.DataMember = "Tabela"

        Catch ex As OleDb.OleDbException
            ' After a database error the method stops without rebinding the grid, and its columns
            ' were already cleared at the start.
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

            Exit Sub
        Finally
            ' Runs on every exit path, including the early exits in the handlers, so the reader
            ' and connection are not left open.
            If RS IsNot Nothing AndAlso Not RS.IsClosed Then RS.Close()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when both the update and the audit procedure succeed; any exception shows
    ''' a message and returns False, because the handlers exit before the final assignment.
    ''' </summary>
    Public Function AtualizaProtocolo(ByVal WorkStation As String, ByVal Ano As String, ByVal Mes As String, ByVal Dia As String, ByVal TSPED As String) As Boolean
        AtualizaProtocolo = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "update RFDArquivos set "
            ' QtdeCupomProcesadoSefaz and SeqRecepcao go into the text through SQLDecimal, so the
            ' six parameters below match only the six placeholders.
            SQL = SQL + "QtdeCupomProcesadoSefaz = " + Funcoes.SQLDecimal(QtdeCupomProcesadoSefaz) + ","
            SQL = SQL + "UltimaMensagemSefaz = ?,"
            ' Clearing VisaoSit, VisaoSitSPED and LogAuditoria removes the fields that PopulaGrid
            ' uses, besides the message, to mark a row as an error.
            SQL = SQL + "VisaoSit = '',"
            SQL = SQL + "VisaoSitSPED = '',"
            SQL = SQL + "LogAuditoria = ''"
            SQL = SQL + " where identificacao = ?"
            SQL = SQL + " and   Modelo        = ?"
            SQL = SQL + " and   NroFabricacao = ?"
            SQL = SQL + " and   DataMovimento = ?"
            SQL = SQL + " and   DataMovimentoAte = ?"
            SQL = SQL + " and   SeqRecepcao   = " + Funcoes.SQLDecimal(SeqRecepcao)
            cmd.Parameters.Clear()
            AdicionaParametro("@UltimaMensagemSefaz", UltimaMensagemSefaz)
            AdicionaParametro("@Identificacao", Identificacao)
            AdicionaParametro("@Modelo", Modelo)
            AdicionaParametro("@NroFabricacao", NroFabricacao)
            AdicionaParametro("@DataMovimento", Format(CDate(DataMovimento), "yyyy/MM/dd"))
            AdicionaParametro("@DataMovimentoAte", Format(CDate(DataMovimentoAte), "yyyy/MM/dd"))
            cmd.CommandText = SQL
            Call cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()

            ' @Funcao is fixed to 'P'; the nine placeholders are bound by position, so the names
            ' passed to AdicionaParametro are labels only and the calls must keep this order.
            SQL = "exec PrRFDAuditoriaECF "
            SQL = SQL + "@Estacao = ?,"
            SQL = SQL + " @Funcao = 'P',"
            SQL = SQL + " @Identificacao = ?,"
            SQL = SQL + " @Ano = ?,"
            SQL = SQL + " @Mes = ?,"
            SQL = SQL + " @Usuario = ?,"
            SQL = SQL + " @Dia = ?,"
            SQL = SQL + " @NroFabricacao = ?,"
            SQL = SQL + " @SeqRecepcao = ?,"
            SQL = SQL + " @TSPED = ?"
            AdicionaParametro("@Estacao", WorkStation)
            AdicionaParametro("@Identificacao", Identificacao)
            AdicionaParametro("@Ano", Ano)
            AdicionaParametro("@Mes", Mes)
            AdicionaParametro("@Usuario", My.Settings.UsuarioLogin)
            AdicionaParametro("@Dia", Dia)
            AdicionaParametro("@NroFabricacao", NroFabricacao)
            AdicionaParametro("@SeqRecepcao", SeqRecepcao)
            AdicionaParametro("@TSPED", TSPED)

            cmd.CommandText = SQL
            ' Zero removes the time limit; because cmd is shared, the setting stays in effect for
            ' later statements, including PopulaGrid's.
            cmd.CommandTimeout = 0
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()

            If DB.State = ConnectionState.Open Then DB.Close()

        Catch ex As OleDb.OleDbException
            ' The message includes the statement text so a failure can be traced to the update or
            ' the procedure call.
            MsgBox("Aviso do Banco de Dados: " & ex.Message & vbCrLf & "SQL = " + SQL.Trim, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        AtualizaProtocolo = True

    End Function

    ''' <summary>
    ''' Adds a Unicode text parameter at the end of the list; Nothing is sent as an empty string, so
    ''' no parameter is ever null.
    ''' </summary>
    Private Sub AdicionaParametro(ByVal Nome As String, ByVal Valor As String)
        cmd.Parameters.Add(Nome, OleDbType.VarWChar).Value = If(Valor, String.Empty)
    End Sub

End Class
