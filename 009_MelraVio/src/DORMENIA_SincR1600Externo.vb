' Reads one month's card-payment rows from an external view, adds them up per inbox and CNPJ, and
' writes the credit and debit totals as R1600 records into each inbox's own SPED database. The
' constructor only stores connection strings and binds DB and DB2 to them. DataHoraUltimaConsulta
' must be set before SpedSincR1600Externo runs, because it is the only filter on the view. The
' method first loads every matching row into a DataSet and closes the external connection. It then
' walks the rows, using the MYGASGER registry on DB2 to find each inbox's target database, and
' replaces that month's R1600 rows there.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports TORROREXFuncoes.Account
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports TORROREXFuncoes.Cripto
Imports TORROREXFuncoes.Diversos
Imports TORROREXFuncoes

Public Class DORMENIA_SincR1600Externo
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Private DB As New OleDbConnection
    Private cmd As New OleDbCommand
    Private objTran As OleDbTransaction
    Private DBExterno As New OleDbConnection
    Private cmdExterno As New OleDbCommand
    Private AdapterExterno As OleDb.OleDbDataAdapter
    Private DB2 As New OleDbConnection
    Private cmd2 As New OleDbCommand
    Private RS2 As OleDb.OleDbDataReader
    Private Reader2 As OleDbDataReader
    Private TabelaBasesSPED As DataTable
    Private SQL As String = ""
    Private BaseSPEDComandando As String = ""
    Private CaixaEntradaBaseRelacionaProduto As String = ""
    Private ConnectionStringSPED As String = ""
    Private ConnectionStringExterna As String = ""
    Private ConnectionStringMYGASGER As String = ""
    ''' <summary>
    ''' Its value goes straight into the view filter as the EMISSAO value to match. When empty, the
    ''' query matches rows only where EMISSAO equals that quoted empty value.
    ''' </summary>
    Public DataHoraUltimaConsulta As String = ""

    Public strMailTo As String = ""

    Public Sub New(ByVal vConnectionStringExterna As String, ByVal vConnectionStringSPED As String, ByVal vConnectionStringMYGASGER As String, ByVal vTabelaBasesSPED As DataTable, ByVal vBaseSPEDComandando As String, ByVal vCaixaEntradaBaseRelacionaProduto As String)
        ConnectionStringSPED = vConnectionStringSPED
        ConnectionStringExterna = vConnectionStringExterna
        ConnectionStringMYGASGER = vConnectionStringMYGASGER
        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB
        DB2.ConnectionString = ConnectionStringMYGASGER
        cmd2.Connection() = DB2
        TabelaBasesSPED = vTabelaBasesSPED
        ' Stored with brackets added, but SpedSincR1600Externo never reads it.
        BaseSPEDComandando = "[" & vBaseSPEDComandando & "]"
        CaixaEntradaBaseRelacionaProduto = vCaixaEntradaBaseRelacionaProduto
    End Sub

    ''' <summary>
    ''' Returns True only when the whole pass finishes without an exception. Any exception is
    ''' written to both logs and False is returned. Records already written for earlier inboxes by
    ''' R1600 calls are not undone here.
    ''' </summary>
    Public Function SpedSincR1600Externo(ByVal ArquivoLogOperacao As String) As Boolean
        Dim ArquivoLogOperacaoDetalhe As String
        Dim SpedSincR1600ExternoOk As Boolean = False
        ' The detail log name starts with today's yyyyMMdd, so all runs on the same day append to
        ' one detail file.
        ArquivoLogOperacaoDetalhe = Format(Now, "yyyyMMdd") & "_LogOperacaoMelraVio_Detalhe_DORMENIA_SincR1600Externo.txt"
        cmd.Connection = DB
        cmd.CommandTimeout = 0
        cmdExterno.Connection = DBExterno
        cmdExterno.CommandTimeout = 0
        cmd2.Connection = DB2
        cmd2.CommandText = 0
        Dim ds As New DataSet
        Try
            Funcoes.GravaLogOperacao("", "", "Pesquisando Informações Externas do Registro 1600", ArquivoLogOperacaoDetalhe)
            AdapterExterno = New OleDb.OleDbDataAdapter
            DBExterno.ConnectionString = ConnectionStringExterna
            If DBExterno.State = ConnectionState.Closed Then
                DBExterno.Open()
            End If
            ds.Tables.Clear()
            SQL = "SELECT *"
            SQL += " FROM consinco.NAGV_CARTOESITWORKS"
            ' Every returned row shares this single EMISSAO value, so all inboxes in one run are
            ' handled for the same month.
            SQL = SQL & " WHERE EMISSAO = " & Funcoes.aspas(DataHoraUltimaConsulta)
            SQL += " AND LENGTH(DIA_EMISSAO) <> 0"
            ' The grouping loop below depends on this order. It keeps all rows of one inbox, and
            ' within it all rows of one CNPJ, next to each other.
            SQL += " ORDER BY CAIXADEENTRADA, CNPJ"
            Funcoes.GravaLogOperacao("", "", "Gravando Log da Execução de Busca na View " & SQL, ArquivoLogOperacaoDetalhe)
            cmdExterno.CommandText = SQL
            AdapterExterno.SelectCommand = cmdExterno
            AdapterExterno.Fill(ds, "R1600")
            Volumetria.PegaRowCount(cmdExterno, 2)
            Funcoes.GravaLogOperacao("", "", "NAGV_CARTOESITWORKS Retornados da Pesquisa: " & ds.Tables("R1600").Rows.Count, ArquivoLogOperacaoDetalhe)
            ' Each fetched row is written to the detail log before anything is written to a target
            ' database, so the raw input of a failed run is still on record.
            For i As Integer = 0 To ds.Tables("R1600").Rows.Count - 1
                Dim strLinha As String

                strLinha = "CAIXAENTRADA: " & ds.Tables("R1600").Rows(i)("CAIXADEENTRADA").ToString()
                strLinha = strLinha & " LOJA: " & ds.Tables("R1600").Rows(i)("LOJA").ToString()
                strLinha = strLinha & " FANTASIA: " & ds.Tables("R1600").Rows(i)("FANTASIA").ToString()
                strLinha = strLinha & " EMISSAO: " & ds.Tables("R1600").Rows(i)("EMISSAO").ToString()
                strLinha = strLinha & " DIA_EMISSAO: " & ds.Tables("R1600").Rows(i)("DIA_EMISSAO").ToString()
                strLinha = strLinha & " CODIGO: " & ds.Tables("R1600").Rows(i)("CODIGO").ToString()
                strLinha = strLinha & " RAZAO: " & ds.Tables("R1600").Rows(i)("RAZAO").ToString()
                strLinha = strLinha & " CNPJ: " & ds.Tables("R1600").Rows(i)("CNPJ").ToString()
                strLinha = strLinha & " MODALIDADE: " & ds.Tables("R1600").Rows(i)("MODALIDADE").ToString()
                strLinha = strLinha & " VALOR: " & ds.Tables("R1600").Rows(i)("VALOR").ToString()
                Funcoes.GravaLogOperacao("", "", "Gravando Log do R1600 na View " & strLinha.Trim(), ArquivoLogOperacaoDetalhe)
            Next
            ' From here on only the in-memory DataSet is used, so the external connection is
            ' released before the slower per-inbox work starts.
            If DBExterno.State = ConnectionState.Open Then
                DBExterno.Close()
            End If
            Funcoes.GravaLogOperacao("", "", "Fim da Consulta Externa", ArquivoLogOperacaoDetalhe)
            Dim CompEmissaoEmMinutos As System.DateTime = Now '//Marca o Horário de Emissão para do Log Final
            If ds.Tables("R1600").Rows.Count = 0 Then
                Funcoes.GravaLogOperacao("", "", "Não existem registros para serem sincronizados desde a última sincronização efetuada!", ArquivoLogOperacaoDetalhe)
            Else
                Funcoes.GravaLogOperacao("", "", "Executando comando 'INSERT/UPDATE R1600' nos Databases Destinos referente a " & ds.Tables("R1600").Rows.Count & " registros captados.", ArquivoLogOperacaoDetalhe)
                Dim StrLineErroR1600 As String = ""
                DB2.ConnectionString = ConnectionStringMYGASGER
                '///Crio um Cursos para buscar o IPSERVIDORSPED e Database da Emp. de SPED que contem a CaixadeEntrada e não mais a Competencia
                '///Se não encontrar a CaixadeEntrada então é porque a empresa não existe ou está inativa
                If DB2.State = ConnectionState.Closed Then
                    DB2.Open()
                End If

                Dim DBMYGASGER_IPSERVIDORSPED, DBMYGASGER_NomeDatabaseSPED As String
                DBMYGASGER_IPSERVIDORSPED = ""
                DBMYGASGER_NomeDatabaseSPED = ""
                Dim CaixadeEntrada As String = ""
                Dim CNPJ As String = ""
                Dim CNPJ_Temp As String = ""
                Dim ValorCREDITO As Decimal = 0.0
                Dim ValorDEBITO As Decimal = 0.0
                ' Control-break loop over the sorted rows. A change of inbox triggers the lookup,
                ' the competence check and the delete. A change of CNPJ or inbox in the next row,
                ' or the last row, triggers an insert of the running totals.
                For i As Integer = 0 To ds.Tables("R1600").Rows.Count - 1
                    '//Verifico se é O primeiro É VALIDO REGISTRO da caixa de entrada.
                    If CaixadeEntrada <> ds.Tables("R1600").Rows(i)("CAIXADEENTRADA").ToString.Trim() Then
                        ' OleDb binds the ? placeholder by position, so the parameter name added
                        ' below is ignored and only the order of Parameters matters.
                        SQL = "SELECT IPSERVIDORSPED, NomeDatabaseSPED FROM RFDCAIXAENTRADA (nolock) WHERE IDENTIFICACAO = ? AND STATUS = 'A'"
                        cmd2.CommandText = SQL
                        cmd2.Parameters.Clear()
                        cmd2.Parameters.AddWithValue("@IDENTIFICACAO", ds.Tables("R1600").Rows(i)("CAIXADEENTRADA").ToString.Trim())
                        Reader2 = cmd2.ExecuteReader
                        Dim CaixaEntradaEncontrada As Boolean = False

                        ' If the registry returns several active rows for the inbox, the values
                        ' from the last row read are the ones used.
                        While Reader2.Read
                            CaixaEntradaEncontrada = True
                            DBMYGASGER_IPSERVIDORSPED = Reader2("IPSERVIDORSPED").ToString()
                            DBMYGASGER_NomeDatabaseSPED = Reader2("NomeDatabaseSPED").ToString()
                        End While
                        Reader2.Close()
                        ' CaixadeEntrada is left unchanged on this path. Every following row of
                        ' the same unknown or inactive inbox repeats the lookup and is skipped
                        ' too.
                        If Not CaixaEntradaEncontrada Then
                            Funcoes.GravaLogOperacao("", CaixaEntradaBaseRelacionaProduto, "Caixa de Entrada " & ds.Tables("R1600").Rows(i)("CAIXADEENTRADA").ToString.Trim() & " Não Encontrada ou Inativa. Registro Ignorado", ArquivoLogOperacaoDetalhe)
                            GoTo ProximoRegistroDoR1600
                        End If
                        ' Overwrites the field with the server and database found for this inbox.
                        ' The R1600 objects created below for this inbox's rows receive it.
                        ConnectionStringSPED = "Provider=SQLOLEDB.1;Data Source=" & DBMYGASGER_IPSERVIDORSPED & ";" & _
                                                "Initial Catalog=" & DBMYGASGER_NomeDatabaseSPED.ToString().Trim() & ";User ID=sincuser;" & _
                                                "password=" & TORROREXFuncoes.Diversos.taldatoSenha & ";LANGUAGE=us_english;Use Procedure for Prepare=1;" & _
                                                "Connection Lifetime=0;Max Pool Size=100;Pooling=True"
                        Dim SPEDCompetencia As New TORROREXFuncoes.TSPEDCompetencia(ConnectionStringSPED)
                        Dim OrigemCaixaEntrada As String = ""
                        Dim StatusCompetencia As String = ""
                        ' Year and month come from fixed positions of EMISSAO: characters 4 to 7
                        ' give the year and characters 1 to 2 give the month. This expects a
                        ' two-digit month, one separator and a four-digit year.
                        SPEDCompetencia.RetornarStatusCompetencia(ds.Tables("R1600").Rows(i)("CAIXADEENTRADA").ToString.Trim(), Mid(ds.Tables("R1600").Rows(i)("EMISSAO").ToString.Trim(), 4, 4), Mid(ds.Tables("R1600").Rows(i)("EMISSAO").ToString.Trim(), 1, 2), OrigemCaixaEntrada, StatusCompetencia)
                        ' StatusCompetencia is read after the call, and only "A" lets the inbox go
                        ' on. Rejected rows leave CaixadeEntrada unchanged, so the next row of
                        ' that inbox is checked again.
                        If StatusCompetencia <> "A" Then
                            Funcoes.GravaLogOperacao("", CaixaEntradaBaseRelacionaProduto, "Competência " & ds.Tables("R1600").Rows(i)("EMISSAO").ToString.Trim() & " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", ArquivoLogOperacaoDetalhe)
                            GoTo ProximoRegistroDoR1600
                        End If
                        ' Set only after both checks pass, so the delete below runs once per
                        ' accepted inbox.
                        CaixadeEntrada = ds.Tables("R1600").Rows(i)("CAIXADEENTRADA").ToString.Trim()
                        '///ApagaR1600PorPeriodo
                        Dim DORMENIA_R1600ApagaOk As New R1600(ConnectionStringMYGASGER, ConnectionStringSPED, ConnectionStringSPED, ds.Tables("R1600").Rows(i)("CAIXADEENTRADA").ToString.Trim())
                        DORMENIA_R1600ApagaOk.ANO = Mid(ds.Tables("R1600").Rows(i)("EMISSAO").ToString.Trim(), 4, 4)
                        DORMENIA_R1600ApagaOk.MES = Mid(ds.Tables("R1600").Rows(i)("EMISSAO").ToString.Trim(), 1, 2)
                        ' Removes the month's existing R1600 rows for this inbox before any total
                        ' is inserted. Rerunning the same month replaces the data instead of
                        ' adding to it.
                        DORMENIA_R1600ApagaOk.ExcluirRegistroR1600()
                        '///Fim do Apaga
                    End If
                    ' An empty CNPJ marks the start of a new group. It is empty at the start and
                    ' after each insert below.
                    If CNPJ = "" Then
                        CNPJ = ds.Tables("R1600").Rows(i)("CNPJ").ToString.Trim()
                    End If
                    '//Se o CNPJ for O mesmo apenas somo 
                    If CNPJ = ds.Tables("R1600").Rows(i)("CNPJ").ToString.Trim() Then
                        ' Only these two exact MODALIDADE texts are summed. Rows with any other
                        ' modality still count as part of the group but add nothing.
                        If ds.Tables("R1600").Rows(i)("MODALIDADE").ToString.Trim() = "CARTAO DE CREDITO" Then
                            ' VALOR text is converted implicitly to a number. A value that cannot
                            ' be converted throws, and the Catch below ends the whole run.
                            ValorCREDITO += ds.Tables("R1600").Rows(i)("VALOR").ToString.Trim()
                        End If
                        If ds.Tables("R1600").Rows(i)("MODALIDADE").ToString.Trim() = "CARTAO DE DEBITO" Then
                            ValorDEBITO += ds.Tables("R1600").Rows(i)("VALOR").ToString.Trim()
                        End If
                    End If
                    '//Se acabar O ARRAY TenhoQueGravar o R1600 nas Dts EMP. SPED da respectiva caixa de Entrada. Então Zerar tudo
                    If i = ds.Tables("R1600").Rows.Count - 1 Then
                        CNPJ = ""
                        Dim DORMENIA_R1600Ok As New R1600(ConnectionStringMYGASGER, ConnectionStringSPED, ConnectionStringSPED, ds.Tables("R1600").Rows(i)("CAIXADEENTRADA").ToString.Trim())
                        DORMENIA_R1600Ok.ANO = Mid(ds.Tables("R1600").Rows(i)("EMISSAO").ToString.Trim(), 4, 4)
                        DORMENIA_R1600Ok.MES = Mid(ds.Tables("R1600").Rows(i)("EMISSAO").ToString.Trim(), 1, 2)
                        DORMENIA_R1600Ok.COD_PART = ds.Tables("R1600").Rows(i)("CNPJ").ToString.Trim()
                        DORMENIA_R1600Ok.TOT_CREDITO = ValorCREDITO
                        DORMENIA_R1600Ok.TOT_DEBITO = ValorDEBITO
                        '///Grava ok   
                        DORMENIA_R1600Ok.Origem = "I"
                        DORMENIA_R1600Ok.IncluirRegistroR1600()
                        ValorCREDITO = 0.0
                        ValorDEBITO = 0.0

                    Else
                        '//SE FOR O ÚLTIMO CNPJ DE UMA LISTA TAMBÉM PRECISO GRAVAR OK e zerar tudo      
                        If (CNPJ <> ds.Tables("R1600").Rows(i + 1)("CNPJ").ToString.Trim()) Or (CaixadeEntrada <> ds.Tables("R1600").Rows(i + 1)("CAIXADEENTRADA").ToString.Trim()) Then
                            CNPJ = ""
                            Dim DORMENIA_R1600Ok As New R1600(ConnectionStringMYGASGER, ConnectionStringSPED, ConnectionStringSPED, ds.Tables("R1600").Rows(i)("CAIXADEENTRADA").ToString.Trim())
                            DORMENIA_R1600Ok.ANO = Mid(ds.Tables("R1600").Rows(i)("EMISSAO").ToString.Trim(), 4, 4)
                            DORMENIA_R1600Ok.MES = Mid(ds.Tables("R1600").Rows(i)("EMISSAO").ToString.Trim(), 1, 2)
                            DORMENIA_R1600Ok.COD_PART = ds.Tables("R1600").Rows(i)("CNPJ").ToString.Trim()
                            DORMENIA_R1600Ok.TOT_CREDITO = ValorCREDITO
                            DORMENIA_R1600Ok.TOT_DEBITO = ValorDEBITO
                            '///Grava ok  
                            DORMENIA_R1600Ok.Origem = "I"
                            DORMENIA_R1600Ok.IncluirRegistroR1600()
                            ValorCREDITO = 0.0
                            ValorDEBITO = 0.0
                        End If
                    End If

' Rows that jump here skip the summing and flush steps, so they add nothing to any group.
ProximoRegistroDoR1600:
                Next
                Funcoes.GravaLogOperacao("", "", "========= Fim do Processamento do Registro r1600 ============", ArquivoLogOperacaoDetalhe)
            End If
            SpedSincR1600ExternoOk = True
        Catch ex As Exception
            ' SQL holds the last statement text built, either the view query or the registry
            ' lookup, which helps tell which step failed.
            Funcoes.GravaLogOperacao("", CaixaEntradaBaseRelacionaProduto, "Erro Banco de Dados: " & ex.Message & "  -  SQL: " & SQL, ArquivoLogOperacaoDetalhe)
            Funcoes.GravaLogOperacao("", "", "Erro na SpedSincR1600Externo - Verifique no LOG de Detalhe nesta Hora/Minuto: " & ex.Message, ArquivoLogOperacao)
        Finally
            ' Runs on success and failure, so no connection stays open between calls. DB is never
            ' opened in this method, but it is checked as well.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            If DBExterno.State = ConnectionState.Open Then
                DBExterno.Close()
            End If
            If DB2.State = ConnectionState.Open Then
                DB2.Close()
            End If
        End Try
        Return SpedSincR1600ExternoOk
    End Function
End Class
