' Runs a one-off, operator-driven distribution query for the selected centralizer and the selected
' inbox, then hands the work to BACALHAU_NFEManifestDestFuturo.ConsultarBaixaChavesNFEs. The
' centralizer row is read first; for each matching inbox, the stored NSU and UF are read from the
' centralizer's own database and a default NSU is derived from a log table. The operator is then
' asked to confirm or replace that NSU before the web service class runs. Progress and errors go
' to a daily text log through Funcoes and to the DBA log table through
' GravarDBALogOperacaoManutencao. The public string fields must be set before
' ConsultarDistribuicaoNFE is called.
Imports System.Data.OleDb
Imports System.Threading

Public Class BACALHAU_ConsultarDistribuicaoNFE

    ''' <summary>
    ''' One helper instance serves both methods for text logging, wrapping SQL literals through
    ''' aspas and building provider connection strings.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    Public ConnectionStringDB2 As String = ""
    Public ServidorTaldaToGer As String = ""
    ''' <summary>
    ''' Server used to build both the DBA log connection string and each centralizer's own
    ''' connection string.
    ''' </summary>
    Public ServidorCentralizadores As String = ""
    Public TipoBase As String = ""
    Public MySettingsPathNFeWSDL As String = ""
    Public MySettingsPathNFeXML As String = ""
    Public IDServidorAPP As String = ""
    Public RodandoLocalmenteCelera As String = ""
    ''' <summary>
    ''' Both OleDb connections in ConsultarDistribuicaoNFE use this string; the per-centralizer
    ''' tables are reached through bracketed three-part names rather than by switching connection.
    ''' </summary>
    Public ConnectionStringDB As String = ""
    ''' <summary>
    ''' Filters the inbox query, so at most the inboxes with exactly this identifier are processed.
    ''' </summary>
    Public CaixaEntradaSelecionada As String = ""
    ''' <summary>
    ''' Filters the centralizer query, so the outer loop only sees rows with exactly this
    ''' identifier.
    ''' </summary>
    Public CentralizadorSelecionado As String = ""
    Public GET_DO_GIO As String = ""

    Public Sub ConsultarDistribuicaoNFE()

        Dim cultFromSrvr As Thread = Thread.CurrentThread
        ' The thread culture is forced to pt-BR with explicit separators, so later implicit
        ' conversions read and write comma decimals and dd/MM/yyyy dates; for example 1234.5
        ' renders as "1.234,5".
        Dim _
            CI As _
                New Globalization.CultureInfo("pt-BR")
        With CI.DateTimeFormat
            .ShortDatePattern = _
                "dd/MM/yyyy"
        End With
        With CI.NumberFormat
            .CurrencyDecimalSeparator = _
                ","
        End With
        With CI.NumberFormat
            .NumberDecimalSeparator = ","
        End With
        With CI.NumberFormat
            .CurrencyGroupSeparator =
                "."
        End With
        With CI.NumberFormat
            .NumberGroupSeparator =
                "."
        End With
        Thread.CurrentThread.CurrentCulture =
            CI
        Thread.CurrentThread.CurrentUICulture =
            CI

        ' The log file name starts with the current date as eight digits, year then month then
        ' day, so each day's runs append to a new file.
        Dim ArquivoLogOperacao As String = Format(Now, "yyyyMMdd") & "_LogOperacao_ConsultarDistribuicaoNFE.txt"

        ' Points at the DBA database on the centralizer server; every
        ' GravarDBALogOperacaoManutencao call reuses it.
        Dim connectionstringdba As String = Funcoes.RetornaProviderDatabaseGenericoNoProvedor(ServidorCentralizadores, "DBA", "RFDJob")

        Dim oledbConnRFD As New OleDbConnection
        Dim oledbCmdConsultarDistribuicao As New OleDbCommand
        Dim SQL As String = ""

        oledbConnRFD.ConnectionString = ConnectionStringDB
        oledbCmdConsultarDistribuicao.Connection = oledbConnRFD
        ' A timeout of 0 lets the command wait without limit.
        oledbCmdConsultarDistribuicao.CommandTimeout = 0

        ' Starts empty, so if the centralizer query below fails, the loop at 120 runs zero times
        ' and only the end message is logged.
        Dim TabCliente As New DataTable

        Try
            If oledbConnRFD.State = ConnectionState.Closed Then
                oledbConnRFD.Open()
            End If

            GravarDBALogOperacaoManutencao(connectionstringdba,
                                           ArquivoLogOperacao,
                                           "JOB_WSDistribuicaoNFE",
                                           "",
                                           "INICIO DO PROCESSAMENTO CONSULTAR DISTRIBUICAO NFEs - Origem: RFDJob")

            ' Keeps centralizers that have at least one inbox with SPK 'S' in status A or B, and
            ' whose database exists on the server and is ONLINE.
            SQL = "select * from BRANCO.MYGASGER.dbo.RFDCentralizador c (nolock)"
            SQL += " where exists (select 1 from BRANCO.MYGASGER.dbo.RFDCaixaEntrada e (nolock) where e.centralizador = c.identificacao and isnull(SPK,'N') = 'S' and e.Status in ('A','B'))"
            SQL += " and exists (select 1 from sys.databases d where d.name = c.identificacao and d.state_desc = 'ONLINE')"
            SQL += " and identificacao = " & Funcoes.aspas(CentralizadorSelecionado)
            SQL += " order by identificacao"

            oledbCmdConsultarDistribuicao.CommandText = SQL
            oledbCmdConsultarDistribuicao.CommandTimeout = 0

            Funcoes.GravaLogOperacao("", "", "Comando Executado: " & SQL, ArquivoLogOperacao)

            Dim DsClientes As New DataSet
            Dim odapClientes As New OleDbDataAdapter
            DsClientes.Clear()

            odapClientes.SelectCommand = oledbCmdConsultarDistribuicao
            odapClientes.Fill(DsClientes, "TabCentralizadores")

            ' Copy detaches the table from the dataset, so TabCliente stays usable after the
            ' connection closes in Finally.
            TabCliente = DsClientes.Tables("TabCentralizadores").Copy()

        Catch ex As Exception
            Funcoes.GravaLogOperacao("", "", "Erro ao Selecionar os Centralizadores: " & ex.Message, ArquivoLogOperacao)
        Finally
            If oledbConnRFD.State = ConnectionState.Open Then
                oledbConnRFD.Close()
            End If
        End Try

        Dim DS As New DataSet
        Dim odap As New OleDbDataAdapter
        Dim Tab As New DataTable
        Dim oledbConn As New OleDbConnection
        Dim oledbCmd As New OleDbCommand
        Dim CMD As New OleDbCommand
        Dim connectionstring As String
        Dim CNPJ As String
        Dim DB As String
        Dim Base As String

        oledbConn.ConnectionString = ConnectionStringDB
        oledbCmd.Connection = oledbConn
        oledbCmd.CommandTimeout = 0

        For i = 0 To TabCliente.Rows.Count - 1
            Dim TabDatabases As DataRow = TabCliente.Rows(i)

            ' The same trimmed identifier is used three ways: bracketed for the three-part names
            ' at 176 and 190, plain for the filter at 141, and as the CNPJ argument at 224.
            DB = "[" & TabDatabases("Identificacao").ToString.Trim & "]"
            Base = TabDatabases("Identificacao").ToString.Trim
            CNPJ = TabDatabases("Identificacao").ToString.Trim
            ' Connection string for the centralizer's own database, passed only to the web service
            ' class.
            connectionstring = Funcoes.RetornaProviderDatabaseGenericoNoProvedor(ServidorCentralizadores, Base, "RFDJob")

            oledbConn.ConnectionString = ConnectionStringDB

            ' The Open sits outside the Try, so a failure here leaves the method without a log
            ' entry.
            If oledbConn.State = ConnectionState.Closed Then
                oledbConn.Open()
            End If

            ' This Try has only a Finally, so an error in the inbox query below closes the
            ' connection and propagates out, and the remaining centralizers are not processed.
            Try
            Funcoes.GravaLogOperacao("", "", "Iniciando Processamento Consulta das Chaves para o Destinatarios do Centralizador: " & DB, ArquivoLogOperacao)
            GravarDBALogOperacaoManutencao(connectionstringdba, ArquivoLogOperacao, "JOB_WSDistribuicaoNFE", DB, "Iniciando Processamento Consulta das Chaves para o Destinatarios do Centralizador: " & DB & " - Origem: RFDJob")

            Funcoes.AtualizaValdaNoMonitor(ConnectionStringDB2, IDServidorAPP, "START", "Base: " & DB)
            ' Selects only active ('A') inboxes of this centralizer with both GCD and SPK set to
            ' 'S'; missing TSPED defaults to 'N' and missing ZALSALIXLight defaults to 0.
            SQL = "select e.Identificacao, GCD = isnull(e.GCD,'N'), TSPED = isnull(e.TSPED,'N'), ZALSALIXLight = isnull(e.ZALSALIXLight,0), e.DataInicioEnvioXML"
            SQL += " from BRANCO.MYGASGER.dbo.RFDCaixaEntrada e (nolock)"
            SQL += " where e.Centralizador = " & Funcoes.aspas(Base)
            SQL += " and e.Status = 'A'"
            SQL += " and isnull(e.GCD,'N') = 'S'"
            SQL += " and isnull(e.SPK,'N') = 'S'"
            SQL += " and identificacao = " & Funcoes.aspas(CaixaEntradaSelecionada)
            SQL += " order by e.identificacao"

            oledbCmd.CommandText = SQL

            ' DS is reused across centralizers, and clearing it drops the previous rows before
            ' Fill.
            DS.Clear()
            odap.SelectCommand = oledbCmd
            odap.Fill(DS, "TabCaixaEntradas")
            Tab = DS.Tables("TabCaixaEntradas").Copy()

            For c = 0 To Tab.Rows.Count - 1
                Dim TabCaixaEntrada As DataRow = Tab.Rows(c)

                Dim CaixaEntradaDestinatario As String = TabCaixaEntrada("Identificacao").ToString.Trim
                Dim IndicadorProcessamentoGCD As String = TabCaixaEntrada("GCD").ToString.Trim
                Dim IndicadorProcessamentoCTE As String = TabCaixaEntrada("TSPED").ToString.Trim
                Dim IndicadorProcessamentoZALSALIX As String = TabCaixaEntrada("ZALSALIXLight").ToString.Trim
                ' A NULL column becomes an empty string; a date is rendered with the culture set
                ' above, so its date part reads day/month/year.
                Dim DataInicioEnvioXML As String = TabCaixaEntrada("DataInicioEnvioXML").ToString.Trim

                Funcoes.GravaLogOperacao("", CaixaEntradaDestinatario, "Iniciando Processamento da Caixa de Entrada: " & CaixaEntradaDestinatario, ArquivoLogOperacao)
                GravarDBALogOperacaoManutencao(connectionstringdba, ArquivoLogOperacao, "JOB_WSDistribuicaoNFE", DB, "Iniciando Processamento da Caixa de Entrada: " & CaixaEntradaDestinatario & " - Origem: RFDJob")

                Try

                    Funcoes.GravaLogOperacao("", CaixaEntradaDestinatario, "Buscando a UF e o UltNSURec na Caixa de Entrada para a processar a Consulta.", ArquivoLogOperacao)

                    Dim UltNSURec As String = ""
                    Dim UltNSURecCTE As String = ""
                    Dim UF As String = ""

                    ' Both NSUs default to 0 when NULL; if no row matches, UltNSURec and UF stay
                    ' empty strings.
                    SQL = "select UltNSURec = isnull(UltNSURec,0), UltNSURecCTE = isnull(UltNSURecCTE,0), UF"
                    SQL += " from " & DB & "..RFDCaixaEntrada (nolock)"
                    SQL += " WHERE Identificacao = " & Funcoes.aspas(CaixaEntradaDestinatario)

                    oledbCmd.CommandText = SQL
                    Dim TdrPesquisaNFES As OleDbDataReader = oledbCmd.ExecuteReader(CommandBehavior.SingleResult)
                    If TdrPesquisaNFES.Read Then
                        UltNSURec = TdrPesquisaNFES("UltNSURec")
                        UltNSURecCTE = TdrPesquisaNFES("UltNSURecCTE")
                        UF = TdrPesquisaNFES("UF")
                    End If

                    ' The reader must be closed before oledbCmd executes again on the same
                    ' connection.
                    TdrPesquisaNFES.Close()

                    ' Takes the smallest ultNSUEnv logged on the centralizer database within a
                    ' fixed year and month, from a fixed starting day up to today's day of the
                    ' month, across all inboxes in that log.
                    SQL = "select UltNSURec = min(isnull(ultNSUEnv,0))"
                    SQL += " from " & DB & "..RFDNFEConsultaDestLOG (nolock)"
                    SQL += " WHERE year(DataHoraConsulta) = '2021'"
                    SQL += " AND month(DataHoraConsulta) = '07'"
                    SQL += " AND day(DataHoraConsulta) between '14' and day(getdate())"

                    oledbCmd.CommandText = SQL
                    TdrPesquisaNFES = oledbCmd.ExecuteReader(CommandBehavior.SingleResult)
                    If TdrPesquisaNFES.Read Then
                        ' MIN over no rows yields NULL, so the inbox's stored NSU is kept. For
                        ' example, stored 500 with a log minimum of 480 gives 480, while no log
                        ' rows keeps 500.
                        If IsDBNull(TdrPesquisaNFES("UltNSURec")) Then
                            UltNSURec = UltNSURec
                        Else
                            UltNSURec = TdrPesquisaNFES("UltNSURec")
                        End If
                    End If

                    TdrPesquisaNFES.Close()

                    ' The computed NSU is only a default. Whatever the operator enters replaces
                    ' it, and Cancel (an empty string) skips this inbox.
                    Dim valor As String = InputBox("Insira o NSU que sera usado na busca:", "NSU", UltNSURec)
                    If valor = "" Then Continue For
                    UltNSURec = valor

                    ' This message box is modal, so processing waits until the operator closes it.
                    MsgBox("Busca Iniciada no NSU " & UltNSURec & vbCrLf & vbCrLf & "Essa operação pode levar alguns minutos!", MsgBoxStyle.Information)

                    Try

                        Funcoes.GravaLogOperacao("", CaixaEntradaDestinatario, "Iniciando a Consulta (NFE) na SEFAZ com UltNSURec: " & UltNSURec, ArquivoLogOperacao)
                        GravarDBALogOperacaoManutencao(connectionstringdba,
                                                               ArquivoLogOperacao,
                                                               "JOB_WSDistribuicaoNFE",
                                                               DB,
                                                               "Caixa de Entrada: " & CaixaEntradaDestinatario & " - Iniciando a Consulta (NFE) na SEFAZ com UltNSURec: " & UltNSURec & " - Origem: RFDJob")

                        ' The centralizer identifier goes in as the CNPJ argument, and the TSPED
                        ' indicator is passed as the last argument.
                        Dim ConsultaWebService As New BACALHAU_NFEManifestDestFuturo(CNPJ,
                                                                                     CaixaEntradaDestinatario,
                                                                                     UF,
                                                                                     ConnectionStringDB2,
                                                                                     connectionstring,
                                                                                     IDServidorAPP,
                                                                                     MySettingsPathNFeWSDL,
                                                                                     MySettingsPathNFeXML,
                                                                                     "",
                                                                                     IndicadorProcessamentoCTE)
                        Try

                            ' Because the query at 143 requires GCD = 'S', the GCD indicator
                            ' passed here is always "S".
                            ConsultaWebService.ConsultarBaixaChavesNFEs(IndicadorProcessamentoGCD,
                                                                        UltNSURec,
                                                                        ArquivoLogOperacao,
                                                                        "Robo-WSDistrituicaoNFE",
                                                                        DataInicioEnvioXML,
                                                                        "RFDJob")

                            Funcoes.GravaLogOperacao("", CaixaEntradaDestinatario, "Finalizado a Consulta (NFE) na SEFAZ com Sucesso!", ArquivoLogOperacao)
                        Catch ex As Exception
                            ' Only the message survives the rethrow, and it is handled by the
                            ' Catch at 250, which skips the second success log at 248.
                            Throw New Exception(ex.Message)
                        End Try

                        ' Reports the NSU that the web service object holds after the call, which
                        ' can differ from the operator-entered value.
                        Funcoes.GravaLogOperacao("", CaixaEntradaDestinatario, "Finalizado a Consulta (NFE) na SEFAZ Recebendo como UltNSURec: " & ConsultaWebService.UltNSURecRetornoProcessado, ArquivoLogOperacao)

                    Catch ex As Exception

                        ' A failed query for one inbox is logged to both sinks, and the loop
                        ' continues with the next inbox.
                        Funcoes.GravaLogOperacao("", CaixaEntradaDestinatario, "Erro ao Efetuar a Consulta (NFE): " & ex.Message, ArquivoLogOperacao)
                        GravarDBALogOperacaoManutencao(connectionstringdba,
                                                               ArquivoLogOperacao,
                                                               "JOB_WSDistribuicaoNFE",
                                                               DB,
                                                               "Erro ao Efetuar a Consulta (NFE) da Caixa de Entrada: " & CaixaEntradaDestinatario & " - Erro: " & ex.Message & " - Origem: RFDJob")
                    End Try

                Catch ex As Exception
                    ' Errors reading the stored or default NSU go only to the text log, not to the
                    ' DBA table.
                    Dim erro As String = "Erro ao Buscar o  UltNSURec na Caixa de Entrada: " & ex.Message

                    Funcoes.GravaLogOperacao("", CaixaEntradaDestinatario, erro, ArquivoLogOperacao)

                End Try

            Next c

            Finally
            If oledbConn.State = ConnectionState.Open Then
                oledbConn.Close()
            End If
            End Try

        Next i

        ' Reached only when no exception escaped the loop, and written only to the text file.
        Funcoes.GravaLogOperacao("", "", "FIM DO PROCESSAMENTO CONSULTAR DISTRIBUICAO NFEs.", ArquivoLogOperacao)

    End Sub

    ''' <summary>
    ''' Opens its own connection per call and inserts one row stamped with the server's GETDATE().
    ''' Any failure is written to the text log and swallowed, so logging never interrupts the
    ''' caller.
    ''' </summary>
    Sub GravarDBALogOperacaoManutencao(ByVal ConnectionStringDBA As String, ByVal ArquivoLogOperacao As String, ByVal Tarefa As String, ByVal NomeDB As String, ByVal Texto As String)

        Dim oledbConn As New OleDbConnection
        Dim CMD As New OleDbCommand
        Dim SQL As String = ""

        oledbConn.ConnectionString = ConnectionStringDBA
        CMD.Connection = oledbConn

        Try
            If oledbConn.State = ConnectionState.Closed Then
                oledbConn.Open()
            End If

            SQL = "insert DBA.dbo.DBALogOperacaoManutencao ("
            SQL += "DataHora,"
            SQL += "Tarefa,"
            SQL += "NomeDB,"
            SQL += "Texto"
            SQL += ") values ("
            SQL += "GETDATE(),"
            SQL += Funcoes.aspas(Tarefa) & ","
            SQL += Funcoes.aspas(NomeDB) & ","
            SQL += Funcoes.aspas(Texto) & ")"

            CMD.CommandText = SQL
            CMD.CommandTimeout = 0
            CMD.ExecuteNonQuery()
        Catch ex As Exception
            Funcoes.GravaLogOperacao("", "", "Erro ao Gravar DBALogOperacaoManutencao: " & ex.Message, ArquivoLogOperacao)
        Finally
            If oledbConn.State = ConnectionState.Open Then
                oledbConn.Close()
            End If
        End Try

    End Sub

End Class
