' Builds the fixed-width SINTEGRA text file for one taxpayer, identified by CaixaEntrada, covering
' every month from PeriodoDe to PeriodoAte. GerarSINTEGRA calls one stored procedure once per
' selected record type and month. It loads the rows into per-month DataTables and formats each row
' into a line that is appended to the scratch file Efetivo.TXT. After the last month,
' PegaRegistros copies those lines into the final file grouped by record type in a fixed order,
' and a closing record 90 with per-type counts is appended. The connection, command, tables and
' the Linha row are class fields shared by all the methods; tabCompleta, tab74 and tabelinha75
' live for the whole run, while the other tables are rebuilt each month. Callers must set the
' public connection strings, period, taxpayer fields, Caminho and all ten checkboxes before
' calling GerarSINTEGRA.
Imports System.IO
Imports TORROREXFuncoes
Imports System.Data.OleDb
Imports System.Text

Public Class Sintegra
    ''' <summary>
    ''' Helper instance whose aspas and MyRight calls are used when building the procedure calls and
    ''' the CNPJ and number fields.
    ''' </summary>
    Dim Funcoes As New TORROREXMonitorFuncoes
    ''' <summary>
    ''' One connection shared by every query of a run. GerarSINTEGRA opens it before the month loop
    ''' and its Finally block closes it.
    ''' </summary>
    Dim DB As New OleDbConnection
    ''' <summary>
    ''' A single command object is reused for every stored-procedure call. Each call only replaces
    ''' CommandText, so the connection and timeout stay set.
    ''' </summary>
    Dim cmd As New OleDbCommand
    ''' <summary>
    ''' Reader for the record types 50 to 75. It is closed after each loop because the next
    ''' ExecuteReader runs on the same connection.
    ''' </summary>
    Dim RS As OleDbDataReader
    Dim SQL As String = ""
    ''' <summary>
    ''' The adapter and dataset are used only for record 60, where the procedure can return several
    ''' result sets, each landing as its own table in dsRegistro60.
    ''' </summary>
    Dim dtAdapter As New OleDbDataAdapter
    Dim dsRegistro60 As New DataSet


    'Tabelas Produtos e Materiais
    Dim tab50 As DataTable
    Dim tab51 As DataTable

    'Tabela de Substituição Tributária
    Dim tab53 As DataTable

    'Tabela de Itens das Notas Fiscais
    Dim tab54 As DataTable

    'Tabelas de Produtos
    Dim tabProdutos As DataTable

    'Tabela de Serv. Transporte
    Dim tab70 As DataTable

    'Tabela de Estoque
    Dim tab74 As DataTable

    'Tabela de Códigos de Produtos
    Dim tab75 As DataTable

    ''' <summary>
    ''' Collects the 14-digit product codes written in the 54, 60I and 74 lines of every month.
    ''' PegaRegistros then keeps only the record 75 lines whose code appears here.
    ''' </summary>
    Dim tabCompleta As DataTable
    ''' <summary>
    ''' Holds the product codes already copied as record 75 lines, so each product is written once.
    ''' Its row count becomes the 75 total in record 90.
    ''' </summary>
    Dim tabelinha75 As DataTable

    '************************************************

    Dim Linha As DataRow


    '************************************************
    Public ConnectionStringDB As String = ""
    ''' <summary>
    ''' When ConnectionStringDB is blank, GerarSINTEGRA falls back to this string.
    ''' </summary>
    Public ConnectionStringSPED As String = ""
    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionString As String = ""
    Public Procedure As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public MySettingsUsuarioLogin As String = ""

    ''' <summary>
    ''' Only the year and month of PeriodoDe and PeriodoAte matter: they drive the month loop, the
    ''' file name and the period dates in records 10 and 75.
    ''' </summary>
    Public PeriodoDe As Date
    Public PeriodoAte As Date

    ''' <summary>
    ''' Written unpadded into records 10 and 90 and used in the output file name. The record 90
    ''' padding arithmetic assumes the field is 14 characters long.
    ''' </summary>
    Public CaixaEntrada As String = ""
    Public CaixaEntradaIE As String = ""
    Public CaixaEntradaNome As String = ""
    Public CaixaEntradaCidade As String = ""
    Public CaixaEntradaUF As String = ""
    Public CaixaEntradaFone As String = ""
    Public CaixaEntradaEndereco As String = ""
    Public CaixaEntradaNro As String = ""
    Public CaixaEntradaComplemento As String = ""
    Public CaixaEntradaBairro As String = ""
    Public CaixaEntradaCEP As String = ""
    Public CaixaEntradaContato As String = ""
    '************************************************
    Public Caminho As String = ""

    ''' <summary>
    ''' Every checkbox is read with .Checked without a Nothing test, so all ten must be assigned
    ''' before GerarSINTEGRA runs. Each one decides whether its record type is queried and written.
    ''' </summary>
    Public cbRegistro50 As CheckBox
    Public cbRegistro51 As CheckBox
    Public cbRegistro53 As CheckBox
    Public cbRegistro54 As CheckBox

    Public cbRegistro6M As CheckBox
    Public cbRegistro6A As CheckBox
    Public cbRegistro6I As CheckBox

    Public cbRegistro70 As CheckBox
    Public cbRegistro74 As CheckBox
    Public cbRegistro75 As CheckBox

    ''' <summary>
    ''' When set to "S", each exit of GerarSINTEGRA reports the outcome through
    ''' TSPEDMalote.ProcessarMaloteEntrega with code "SINT". The report carries an empty message on
    ''' success and the error text on failure.
    ''' </summary>
    Public TSPED As String = "N"
    Public SPEDX As String = "N"
    Public GGETX As String = "N"

    ''' <summary>
    ''' Runs the whole generation. It deletes old output, loops month by month querying and
    ''' formatting the selected record types into Efetivo.TXT, then regroups those lines into the
    ''' final file and appends record 90. ProgressBar and Label are updated throughout, and the
    ''' Finally block resets the bar, closes the connection and releases every table, whichever way
    ''' the method ends.
    ''' </summary>
    Public Sub GerarSINTEGRA(ByRef ProgressBar As ToolStripProgressBar, ByRef Label As Label)
        Dim DateTemp As Date = PeriodoDe

        Label.Text = ""
        ' DoEvents lets the form repaint the cleared label before the long-running work starts;
        ' the same call follows every later label or progress update.
        System.Windows.Forms.Application.DoEvents()

        Dim ArquivoDestinoAuxiliar As String
        Dim ArquivoEfetivo As String = "Efetivo.TXT"

        Dim PeriodoDeAux As String

        Dim PeriodoAteAux As String

        ' Counts record 74 rows across all months, because tab74 is never cleared inside the month
        ' loop.
        Dim TotalReg74 As Integer = 0

        'REG. 10 E 11
        Dim TotReg50 As Boolean = False

        ' These totals accumulate month by month and feed the per-type counts of record 90.
        Dim QTDE50 As Integer = 0
        Dim QTDE51 As Integer = 0
        Dim QTDE53 As Integer = 0
        Dim QTDE54 As Integer = 0

        ' The 60M, 60A and 60I counters are kept apart but are summed into a single "60" total in
        ' record 90.
        Dim QTDEMArg As Integer = 0
        Dim QTDEDArg As Integer = 0

        Dim QTDEInt As Integer = 0

        'REG. 70
        Dim QTDE70 As Integer = 0

        'REG. 75
        Dim QTDE75 As Integer = 0

        Try
            ' ConnectionString is a public field, so this choice also stays visible to the caller
            ' after the run.
            ConnectionString = ConnectionStringDB.Trim

            If ConnectionString.Trim.Length = 0 Then ConnectionString = ConnectionStringSPED

            Dim Registro As String = ""

            ' The start is always day 01 of PeriodoDe's month, and the end is the last day of
            ' PeriodoAte's month taken from DaysInMonth. For example, PeriodoAte in February of a
            ' common year ends in 28.
            PeriodoDeAux = PeriodoDe.Year & Format(PeriodoDe.Month, "00") & "01"
            PeriodoAteAux = PeriodoAte.Year & Format(PeriodoAte.Month, "00") & System.DateTime.DaysInMonth(PeriodoAte.Year, PeriodoAte.Month)
            ' Caminho is concatenated directly, so it must already end with a path separator. The
            ' name carries the padded period and CaixaEntrada, so reruns for the same taxpayer and
            ' period target the same file.
            ArquivoDestinoAuxiliar = Caminho & "SINTEGRA_Periodo_" & PeriodoDeAux & "_" & PeriodoAteAux & "_" & CaixaEntrada.Trim & ".TXT"
            ' The scratch file sits in the same folder. All lines of every month are appended here
            ' first, and only the regrouped copy ends up in the final file.
            ArquivoEfetivo = Caminho & "Efetivo.TXT"

            ' Both files are deleted up front because every later write uses File.AppendAllText. A
            ' leftover file would otherwise keep old lines.
            Try
                If File.Exists(ArquivoDestinoAuxiliar) Then
                    File.Delete(ArquivoDestinoAuxiliar)
                End If

                If File.Exists(ArquivoEfetivo) Then
                    File.Delete(ArquivoEfetivo)
                End If

            Catch ex As Exception
                Dim vErro As String
                vErro = "ERRO excluindo o arquivo! Certifique-se de que o mesmo esteja sendo usado por outro aplicativo."
                MsgBox(vErro, vbExclamation, "MENSAGEM")

                ' On a failed delete the failure is reported when TSPED is "S", and the method
                ' leaves before any query runs.
                If TSPED = "S" Then
                    Dim TSPEDMalote As New TORROREXFuncoes.TSPEDMalote(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
                    TSPEDMalote.ProcessarMaloteEntrega(CaixaEntrada, PeriodoDe.Year, Format(Val(PeriodoDe.Month), "00"), "SINT", vErro, MySettingsUsuarioLogin)
                End If
                ' Exit Sub still passes through the outer Finally, so the progress bar reset and
                ' the table cleanup run here too.
                Exit Sub
            End Try

            '************************************************
            QTDE50 = 0
            QTDE51 = 0
            QTDE53 = 0
            QTDE54 = 0

            QTDE70 = 0

            QTDE75 = 0

            TotReg50 = False

            Dim Competencia As String

            ' Created once per run, before the month loop, because tabCompleta, tab74 and
            ' tabelinha75 must gather data from every month.
            CriaTabelasAuxiliares()

            DB.ConnectionString = ConnectionString
            cmd.Connection = DB

            ' The connection field persists between calls, so it is opened only when closed. The
            ' Finally block closes it again.
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' The loop makes one pass per month from PeriodoDe to PeriodoAte. The yyyy-MM
            ' strings compare months in the same order as the dates. DateTemp keeps the day of PeriodoDe,
            ' and AddMonths clamps it to the last day of a shorter month: day 31 becomes 28 or 29
            ' in February and stays at that day afterwards.
            Do Until Format(DateTemp, "yyyy-MM") > Format(PeriodoAte, "yyyy-MM")
                ' Competencia is the MM/yyyy text shown in the label. Next, all monthly tables are
                ' discarded and rebuilt so each month starts empty, while the tables built by
                ' CriaTabelasAuxiliares keep their rows.
                Competencia = Format(DateTemp.Month, "00") & "/" & DateTemp.Year

                '************************************************
                LimpaRegistrosDasTabelas(True)
                '************************************************

                CriaTabelas()
                '************************************************
                'Tabela de Produtos e Serv. ICMS/IPI
                If cbRegistro50.Checked Then
                    ' The same procedure serves every record type. CaixaEntrada, year, two-digit
                    ' month and UF are passed, and @Registro picks the record.
                    SQL = "EXEC " & Procedure & Space(1)
                    SQL += "@CaixaEntrada=" & Funcoes.aspas(CaixaEntrada) & ","
                    SQL += "@Ano=" & Funcoes.aspas(DateTemp.Year) & ","
                    SQL += "@Mes=" & Funcoes.aspas(Format(Val(DateTemp.Month), "00")) & ","
                    SQL += "@UF=" & Funcoes.aspas(CaixaEntradaUF) & ","
                    SQL += "@Registro='50'"

                    Label.Text = "Competência: " & Competencia & " - " & "Capturando os dados do Registro 50"

                    cmd.CommandText = SQL
                    ' A CommandTimeout of 0 means the command waits with no time limit, so slow
                    ' monthly queries are not cut off.
                    cmd.CommandTimeout = 0
                    RS = cmd.ExecuteReader

                    Do While RS.Read

                        Linha = tab50.NewRow

                        Linha.Item("CNPJ") = RS("CNPJ").ToString
                        Linha.Item("IE") = RS("IE").ToString
                        ' The issue date is parsed with CDate using the current culture and stored
                        ' as yyyyMMdd. The writer then appends it as-is as the 8-character date
                        ' field.
                        Linha.Item("DataEmissao") = Format(CDate(RS("DataEmissao").ToString), "yyyyMMdd")
                        Linha.Item("UF") = RS("UF").ToString
                        Linha.Item("Modelo") = RS("Modelo").ToString
                        ' The series is trimmed, padded with three spaces and cut to three
                        ' characters. For example, "1" becomes "1  ".
                        Linha.Item("Serie") = Mid((RS("Serie").ToString.Trim & Space(3)), 1, 3)
                        Linha.Item("Numero") = RS("Numero").ToString
                        Linha.Item("CFOPItem") = RS("CFOPItem").ToString
                        Linha.Item("Emitente") = RS("Emitente").ToString
                        Linha.Item("ValorTotal") = RS("ValorTotal").ToString
                        Linha.Item("ValorBaseICMS") = RS("ValorBaseICMS").ToString
                        Linha.Item("ValorICMS") = RS("ValorICMS").ToString
                        Linha.Item("IsentoICMS") = RS("IsentoICMS").ToString
                        Linha.Item("OutrasICMS") = RS("OutrasICMS").ToString
                        Linha.Item("ICMS") = RS("ICMS").ToString
                        Linha.Item("Situacao") = RS("Situacao").ToString

                        tab50.Rows.Add(Linha)

                    Loop

                    ' The reader must be closed here; otherwise the next ExecuteReader on the
                    ' shared connection fails.
                    RS.Close()
                End If

                '************************************************
                'Tabela de Produtos e Serv. IPI
                If cbRegistro51.Checked Then
                    ' Same call shape as record 50; only @Registro differs. The columns read below
                    ' must match those created for tab51 in CriaTabelas.
                    SQL = "EXEC " & Procedure & Space(1)
                    SQL += "@CaixaEntrada=" & Funcoes.aspas(CaixaEntrada) & ","
                    SQL += "@Ano=" & Funcoes.aspas(DateTemp.Year) & ","
                    SQL += "@Mes=" & Funcoes.aspas(Format(Val(DateTemp.Month), "00")) & ","
                    SQL += "@UF=" & Funcoes.aspas(CaixaEntradaUF) & ","
                    SQL += "@Registro='51'"

                    Label.Text = "Competência: " & Competencia & " - " & "Capturando os dados do Registro 51"

                    cmd.CommandText = SQL
                    cmd.CommandTimeout = 0
                    RS = cmd.ExecuteReader

                    Do While RS.Read

                        Linha = tab51.NewRow

                        Linha.Item("CNPJ") = RS("CNPJ").ToString
                        Linha.Item("IE") = RS("IE").ToString
                        Linha.Item("DataEmissao") = Format(CDate(RS("DataEmissao").ToString), "yyyyMMdd")
                        Linha.Item("UF") = RS("UF").ToString
                        Linha.Item("Serie") = Mid((RS("Serie").ToString.Trim & Space(3)), 1, 3)
                        Linha.Item("Numero") = RS("Numero").ToString
                        Linha.Item("CFOPItem") = RS("CFOPItem").ToString
                        Linha.Item("ValorTotal") = RS("ValorTotal").ToString
                        Linha.Item("ValorIPI") = RS("ValorIPI").ToString
                        Linha.Item("ValorIsentas") = RS("ValorIsentas").ToString
                        Linha.Item("ValorOutras") = RS("ValorOutras").ToString
                        Linha.Item("Situacao") = RS("Situacao").ToString

                        tab51.Rows.Add(Linha)

                    Loop

                    RS.Close()
                End If

                '************************************************
                'Tabela de Substituição Tributária
                If cbRegistro53.Checked Then

                    SQL = "EXEC " & Procedure & Space(1)
                    SQL += "@CaixaEntrada=" & Funcoes.aspas(CaixaEntrada) & ","
                    SQL += "@Ano=" & Funcoes.aspas(DateTemp.Year) & ","
                    SQL += "@Mes=" & Funcoes.aspas(Format(Val(DateTemp.Month), "00")) & ","
                    SQL += "@UF=" & Funcoes.aspas(CaixaEntradaUF) & ","
                    SQL += "@Registro='53'"

                    Label.Text = "Competência: " & Competencia & " - " & "Capturando os dados do Registro 53"

                    cmd.CommandText = SQL
                    cmd.CommandTimeout = 0
                    RS = cmd.ExecuteReader

                    Do While RS.Read

                        Linha = tab53.NewRow

                        Linha.Item("CNPJ") = RS("CNPJ").ToString
                        Linha.Item("IE") = RS("IE").ToString
                        Linha.Item("DataEmissao") = Format(CDate(RS("DataEmissao").ToString), "yyyyMMdd")
                        Linha.Item("UF") = RS("UF").ToString
                        Linha.Item("Modelo") = RS("Modelo").ToString
                        Linha.Item("Serie") = Mid((RS("Serie").ToString.Trim & Space(3)), 1, 3)
                        Linha.Item("Numero") = RS("Numero").ToString
                        Linha.Item("CFOPItem") = RS("CFOPItem").ToString
                        Linha.Item("Emitente") = RS("Emitente").ToString
                        Linha.Item("ValorBaseICMSSubs") = RS("ValorBaseICMSSubs").ToString
                        Linha.Item("ValorICMSSubs") = RS("ValorICMSSubs").ToString
                        Linha.Item("DespesasAcessorias") = RS("DespesasAcessorias").ToString
                        Linha.Item("Situacao") = RS("Situacao").ToString

                        tab53.Rows.Add(Linha)

                    Loop

                    RS.Close()
                End If

                '************************************************
                'Tabela de Itens das Notas Fiscais
                If cbRegistro54.Checked Then

                    SQL = "EXEC " & Procedure & Space(1)
                    SQL += "@CaixaEntrada=" & Funcoes.aspas(CaixaEntrada) & ","
                    SQL += "@Ano=" & Funcoes.aspas(DateTemp.Year) & ","
                    SQL += "@Mes=" & Funcoes.aspas(Format(Val(DateTemp.Month), "00")) & ","
                    SQL += "@UF=" & Funcoes.aspas(CaixaEntradaUF) & ","
                    SQL += "@Registro='54'"

                    Label.Text = "Competência: " & Competencia & " - " & "Capturando os dados do Registro 54"

                    cmd.CommandText = SQL
                    cmd.CommandTimeout = 0
                    RS = cmd.ExecuteReader

                    Do While RS.Read

                        Linha = tab54.NewRow

                        Linha.Item("CNPJ") = RS("CNPJ").ToString
                        Linha.Item("Modelo") = RS("Modelo").ToString
                        Linha.Item("Serie") = Mid((RS("Serie").ToString.Trim & Space(3)), 1, 3)
                        Linha.Item("Numero") = RS("Numero").ToString
                        Linha.Item("CFOPItem") = RS("CFOPItem").ToString
                        Linha.Item("CST") = RS("CST").ToString
                        Linha.Item("Sequencial") = RS("Sequencial").ToString
                        Linha.Item("CodigoProduto") = RS("CodigoProduto").ToString
                        Linha.Item("Qtde") = RS("Qtde").ToString
                        Linha.Item("ValorTotal") = RS("ValorTotal").ToString
                        Linha.Item("DescontoItem") = RS("DescontoItem").ToString
                        Linha.Item("ValorBaseICMS") = RS("ValorBaseICMS").ToString
                        Linha.Item("ValorBaseICMSSubs") = RS("ValorBaseICMSSubs").ToString
                        Linha.Item("ValorIPI") = RS("ValorIPI").ToString
                        Linha.Item("ICMS") = RS("ICMS").ToString

                        tab54.Rows.Add(Linha)

                    Loop

                    RS.Close()
                End If

                '************************************************
                'Tabela de Serv. Transporte
                If cbRegistro70.Checked Then

                    SQL = "EXEC " & Procedure & Space(1)
                    SQL += "@CaixaEntrada=" & Funcoes.aspas(CaixaEntrada) & ","
                    SQL += "@Ano=" & Funcoes.aspas(DateTemp.Year) & ","
                    SQL += "@Mes=" & Funcoes.aspas(Format(Val(DateTemp.Month), "00")) & ","
                    SQL += "@UF=" & Funcoes.aspas(CaixaEntradaUF) & ","
                    SQL += "@Registro='70'"

                    Label.Text = "Competência: " & Competencia & " - " & "Capturando os dados do Registro 70"

                    cmd.CommandText = SQL
                    cmd.CommandTimeout = 0
                    RS = cmd.ExecuteReader

                    Do While RS.Read

                        Linha = tab70.NewRow

                        Linha.Item("CNPJ") = RS("CNPJ").ToString
                        Linha.Item("IE") = RS("IE").ToString
                        ' Unlike records 50, 51 and 53, the record 70 date is stored raw and
                        ' converted to yyyyMMdd only when the line is written.
                        Linha.Item("DataEmissao") = RS("DataEmissao").ToString
                        Linha.Item("UF") = RS("UF").ToString
                        Linha.Item("Modelo") = RS("Modelo").ToString
                        Linha.Item("Serie") = Mid((RS("Serie").ToString.Trim & Space(3)), 1, 3)
                        Linha.Item("Numero") = RS("Numero").ToString
                        Linha.Item("CFOPItem") = RS("CFOPItem").ToString
                        Linha.Item("ValorTotal") = RS("ValorTotal").ToString
                        Linha.Item("ValorBaseICMS") = RS("ValorBaseICMS").ToString
                        Linha.Item("ValorICMS") = RS("ValorICMS").ToString
                        Linha.Item("ValorIsentas") = RS("ValorIsentas").ToString
                        Linha.Item("ValorOutras") = RS("ValorOutras").ToString
                        Linha.Item("ModalidadeFrete") = RS("ModalidadeFrete").ToString
                        Linha.Item("Situacao") = RS("Situacao").ToString

                        tab70.Rows.Add(Linha)

                    Loop

                    RS.Close()
                End If

                '************************************************
                'Tabela de Estoque
                If cbRegistro74.Checked Then

                    SQL = "EXEC " & Procedure & Space(1)
                    SQL += "@CaixaEntrada=" & Funcoes.aspas(CaixaEntrada) & ","
                    SQL += "@Ano=" & Funcoes.aspas(DateTemp.Year) & ","
                    SQL += "@Mes=" & Funcoes.aspas(Format(Val(DateTemp.Month), "00")) & ","
                    ' Record 74 is the only query without @UF.
                    SQL += "@Registro='74'"

                    Label.Text = "Competência: " & Competencia & " - " & "Capturando os dados do Registro 74"

                    cmd.CommandText = SQL
                    cmd.CommandTimeout = 0
                    RS = cmd.ExecuteReader

                    Do While RS.Read

                        ' tab74 is not rebuilt per month, so rows from every month pile up here.
                        ' Their lines are written once, after the month loop.
                        Linha = tab74.NewRow

                        Linha.Item("Data") = RS("Data").ToString
                        Linha.Item("CodigoProduto") = RS("CodigoProduto").ToString
                        Linha.Item("QTDE") = RS("QTDE").ToString
                        Linha.Item("Valor") = RS("Valor").ToString
                        Linha.Item("PossuidorCodigo") = RS("PossuidorCodigo").ToString
                        Linha.Item("PossuidorCNPJ") = RS("PossuidorCNPJ").ToString
                        Linha.Item("PossuidorIE") = RS("PossuidorIE").ToString
                        Linha.Item("PossuidorUF") = RS("PossuidorUF").ToString

                        tab74.Rows.Add(Linha)
                        TotalReg74 += 1
                    Loop

                    RS.Close()
                End If

                '************************************************
                'Tabela de Produtos
                If cbRegistro75.Checked Then
                    SQL = "EXEC " & Procedure & Space(1)
                    SQL += "@CaixaEntrada=" & Funcoes.aspas(CaixaEntrada) & ","
                    SQL += "@Ano=" & Funcoes.aspas(DateTemp.Year) & ","
                    SQL += "@Mes=" & Funcoes.aspas(Format(Val(DateTemp.Month), "00")) & ","
                    ' @Reg51 is "S" when any of the 50, 51 or 54 boxes is checked, whether or not
                    ' record 51 itself is checked.
                    SQL += "@Reg51=" & IIf(cbRegistro50.Checked Or cbRegistro51.Checked Or cbRegistro54.Checked, Funcoes.aspas("S"), Funcoes.aspas("N")) & ","
                    ' @RegI mirrors the 60I checkbox, so the product list can depend on whether
                    ' ECF item lines are being generated.
                    SQL += "@RegI=" & IIf(cbRegistro6I.Checked, Funcoes.aspas("S"), Funcoes.aspas("N")) & ","
                    SQL += "@Registro='75'"

                    Label.Text = "Competência: " & Competencia & " - " & "Capturando os dados do Registro 75"

                    cmd.CommandText = SQL
                    cmd.CommandTimeout = 0
                    RS = cmd.ExecuteReader

                    Do While RS.Read

                        Linha = tab75.NewRow

                        Linha.Item("CodigoProduto") = RS("CodigoProduto").ToString
                        Linha.Item("Descricao") = RS("Descricao").ToString
                        Linha.Item("Unidade") = RS("Unidade").ToString
                        Linha.Item("AliqICMS") = RS("AliqICMS").ToString
                        Linha.Item("NCM") = RS("NCM").ToString
                        Linha.Item("IPI") = RS("IPI").ToString
                        Linha.Item("ReducaoBaseICMS") = RS("ReducaoBaseICMS").ToString

                        tab75.Rows.Add(Linha)

                    Loop

                    RS.Close()
                End If

                '********************************************************************************************
                'INICIO DA MONTAGEM DO ARQUIVO FINAL
                '********************************************************************************************

                If Not TotReg50 Then
                    ' Records 10 and 11 are written only in the first month and use the
                    ' whole-period dates. TotReg50 keeps later months from writing them again.
                    File.AppendAllText(ArquivoEfetivo, RetornaRegistro10_11(PeriodoDeAux, PeriodoAteAux) & vbCrLf, System.Text.Encoding.Default)
                    TotReg50 = True
                End If

                If cbRegistro50.Checked Then
                    If tab50.Rows.Count - 1 > 0 Then
                        ProgressBar.Maximum = tab50.Rows.Count - 1
                        ProgressBar.Visible = True
                        Label.Text = "Competência: " & Competencia & " - " & "Montando as linhas do Registro 50 ..."
                        System.Windows.Forms.Application.DoEvents()
                    End If

                    '********************************************************************************************
                    'Dados do Reg 50
                    For I As Integer = 0 To tab50.Rows.Count - 1
                        ProgressBar.Value = I
                        System.Windows.Forms.Application.DoEvents()
                        Registro = "50"
                        ' Dots, slashes and hyphens are stripped from the CNPJ and fourteen zeros
                        ' are prefixed before MyRight is applied with width 14.
                        Registro += Funcoes.MyRight("00000000000000" & Trim(Replace(Replace(Replace(tab50.Rows(I).Item("CNPJ").ToString, ".", ""), "/", ""), "-", "")), 14)
                        ' The state registration is padded with spaces and cut to exactly 14
                        ' characters.
                        Registro += (tab50.Rows(I).Item("IE").ToString & Space(14)).Substring(0, 14)
                        Registro += tab50.Rows(I).Item("DataEmissao").ToString
                        Registro += (tab50.Rows(I).Item("UF").ToString & Space(2)).Substring(0, 2)
                        ' Modelo, Emitente and Situacao are appended unpadded, so the line width
                        ' depends on the procedure returning them at their exact widths.
                        Registro += tab50.Rows(I).Item("Modelo").ToString
                        Registro += (tab50.Rows(I).Item("Serie").ToString & Space(3)).Substring(0, 3)
                        ' Val reads the note number and Format pads it to six digits. For example,
                        ' "123" becomes "000123".
                        Registro += Funcoes.MyRight((Format(Val(tab50.Rows(I).Item("Numero").ToString), "000000")), 6)
                        Registro += (tab50.Rows(I).Item("CFOPItem").ToString & Space(4)).Substring(0, 4)
                        Registro += tab50.Rows(I).Item("Emitente").ToString
                        ' Val only accepts "." as decimal point, hence the comma-to-dot swap.
                        ' Format then writes 11 integer and 2 decimal digits with the culture's
                        ' separator, and both separators are stripped, leaving 13 digits with two
                        ' implied decimals. For example, "1234,5" becomes 1234.5, then
                        ' "00000001234.50", then "0000000123450".
                        Registro += Format(Val(tab50.Rows(I).Item("ValorTotal").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                        Registro += Format(Val(tab50.Rows(I).Item("ValorBaseICMS").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                        Registro += Format(Val(tab50.Rows(I).Item("ValorICMS").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                        Registro += Format(Val(tab50.Rows(I).Item("IsentoICMS").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                        Registro += Format(Val(tab50.Rows(I).Item("OutrasICMS").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                        ' The rate uses a 4-digit field with two implied decimals. For example, 18
                        ' becomes "18.00" and then "1800".
                        Registro += Format(Val(tab50.Rows(I).Item("ICMS").ToString.Replace(",", ".")), "00.00").Replace(".", "").Replace(",", "")
                        Registro += tab50.Rows(I).Item("Situacao").ToString

                        File.AppendAllText(ArquivoEfetivo, Registro & vbCrLf, System.Text.Encoding.Default)
                    Next
                End If

                If cbRegistro51.Checked Then
                    If tab51.Rows.Count - 1 > 0 Then
                        ProgressBar.Maximum = tab51.Rows.Count - 1
                        ProgressBar.Visible = True
                        Label.Text = "Competência: " & Competencia & " - " & "Montando as linhas do Registro 51 ..."
                        System.Windows.Forms.Application.DoEvents()
                    End If

                    '********************************************************************************************
                    'Dados do Reg 51
                    For I As Integer = 0 To tab51.Rows.Count - 1
                        ProgressBar.Value = I
                        System.Windows.Forms.Application.DoEvents()
                        Registro = "51"
                        Registro += Funcoes.MyRight("00000000000000" & Trim(Replace(Replace(Replace(tab51.Rows(I).Item("CNPJ").ToString, ".", ""), "/", ""), "-", "")), 14)
                        Registro += (tab51.Rows(I).Item("IE").ToString & Space(14)).Substring(0, 14)
                        Registro += tab51.Rows(I).Item("DataEmissao").ToString
                        Registro += (tab51.Rows(I).Item("UF").ToString & Space(2)).Substring(0, 2)
                        Registro += (tab51.Rows(I).Item("Serie").ToString & Space(3)).Substring(0, 3)
                        Registro += Funcoes.MyRight(Format(Val(tab51.Rows(I).Item("Numero").ToString), "000000"), 6)
                        Registro += (tab51.Rows(I).Item("CFOPItem").ToString & Space(4)).Substring(0, 4)
                        Registro += Format(Val(tab51.Rows(I).Item("ValorTotal").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                        Registro += Format(Val(tab51.Rows(I).Item("ValorIPI").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                        Registro += Format(Val(tab51.Rows(I).Item("ValorIsentas").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                        Registro += Format(Val(tab51.Rows(I).Item("ValorOutras").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                        ' Twenty blanks fill the gap between the last value and the situation code
                        ' in record 51.
                        Registro += Space(20)
                        Registro += tab51.Rows(I).Item("Situacao").ToString

                        File.AppendAllText(ArquivoEfetivo, Registro & vbCrLf, System.Text.Encoding.Default)
                    Next
                End If

                If cbRegistro53.Checked Then
                    If tab53.Rows.Count - 1 > 0 Then
                        ProgressBar.Maximum = tab53.Rows.Count - 1
                        ProgressBar.Visible = True
                        Label.Text = "Competência: " & Competencia & " - " & "Montando as linhas do Registro 53 ..."
                        System.Windows.Forms.Application.DoEvents()
                    End If

                    '********************************************************************************************
                    'Dados do Reg 53
                    For I As Integer = 0 To tab53.Rows.Count - 1
                        ProgressBar.Value = I
                        System.Windows.Forms.Application.DoEvents()
                        Registro = "53"
                        Registro += Funcoes.MyRight("00000000000000" & Trim(Replace(Replace(Replace(tab53.Rows(I).Item("CNPJ").ToString, ".", ""), "/", ""), "-", "")), 14)
                        Registro += (tab53.Rows(I).Item("IE").ToString & Space(14)).Substring(0, 14)
                        Registro += tab53.Rows(I).Item("DataEmissao").ToString
                        Registro += (tab53.Rows(I).Item("UF").ToString & Space(2)).Substring(0, 2)
                        Registro += tab53.Rows(I).Item("Modelo").ToString
                        Registro += (tab53.Rows(I).Item("Serie").ToString & Space(3)).Substring(0, 3)
                        Registro += Funcoes.MyRight(Format(Val(tab53.Rows(I).Item("Numero").ToString), "000000"), 6)
                        Registro += (tab53.Rows(I).Item("CFOPItem").ToString & Space(4)).Substring(0, 4)
                        Registro += tab53.Rows(I).Item("Emitente").ToString
                        Registro += Format(Val(tab53.Rows(I).Item("ValorBaseICMSSubs").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                        Registro += Format(Val(tab53.Rows(I).Item("ValorICMSSubs").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                        Registro += Format(Val(tab53.Rows(I).Item("DespesasAcessorias").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                        Registro += tab53.Rows(I).Item("Situacao").ToString
                        ' In record 53 the situation code is followed by thirty trailing blanks.
                        Registro += Space(30)

                        File.AppendAllText(ArquivoEfetivo, Registro & vbCrLf, System.Text.Encoding.Default)
                    Next
                End If

                If cbRegistro54.Checked Then
                    If tab54.Rows.Count - 1 > 0 Then
                        ProgressBar.Maximum = tab54.Rows.Count - 1
                        ProgressBar.Visible = True
                        Label.Text = "Competência: " & Competencia & " - " & "Montando as linhas do Registro 54 ..."
                        System.Windows.Forms.Application.DoEvents()
                    End If

                    ' These keys identify the note of the previous item. They are declared inside
                    ' the month loop, so the numbering restarts each month.
                    Dim CNPJAnt As String = ""
                    Dim ModeloAnt As String = ""
                    Dim SerieAnt As String = ""
                    Dim NumeroAnt As String = ""
                    Dim IDSEquencia As Integer = 0

                    For I As Integer = 0 To tab54.Rows.Count - 1
                        ProgressBar.Value = I
                        System.Windows.Forms.Application.DoEvents()

                        ' Any change of CNPJ, model, series or number starts a new note and resets
                        ' the item counter. Rows must therefore arrive grouped by note; a note
                        ' split across non-adjacent rows gets its numbering restarted.
                        If _
                            tab54.Rows(I).Item("CNPJ").ToString <> CNPJAnt Or
                           tab54.Rows(I).Item("Modelo").ToString <> ModeloAnt Or
                           tab54.Rows(I).Item("Serie").ToString <> SerieAnt Or
                           tab54.Rows(I).Item("Numero").ToString <> NumeroAnt Then

                            CNPJAnt = tab54.Rows(I).Item("CNPJ").ToString
                            ModeloAnt = tab54.Rows(I).Item("Modelo").ToString
                            SerieAnt = tab54.Rows(I).Item("Serie").ToString
                            NumeroAnt = tab54.Rows(I).Item("Numero").ToString

                            IDSEquencia = 0
                        End If

                        ' Items of one note are numbered 1, 2, 3 in row order. For example, a note
                        ' with three items yields 001, 002 and 003.
                        IDSEquencia += 1

                        ' The Sequencial text is compared numerically with 900. Above 900 the
                        ' source value replaces the running counter, so a row with Sequencial 991
                        ' is written as 991.
                        If tab54.Rows(I).Item("Sequencial").ToString > 900 Then
                            IDSEquencia = tab54.Rows(I).Item("Sequencial").ToString
                        End If

                        '********************************************************************************************
                        'Dados do Reg 54
                        Registro = "54"
                        Registro += Funcoes.MyRight("00000000000000" & Trim(Replace(Replace(Replace(tab54.Rows(I).Item("CNPJ").ToString, ".", ""), "/", ""), "-", "")), 14)
                        Registro += tab54.Rows(I).Item("Modelo").ToString
                        Registro += (tab54.Rows(I).Item("Serie").ToString & Space(3)).Substring(0, 3)
                        Registro += Funcoes.MyRight(Format(Val(tab54.Rows(I).Item("Numero").ToString), "000000"), 6)
                        Registro += (tab54.Rows(I).Item("CFOPItem").ToString & Space(4)).Substring(0, 4)
                        Registro += (tab54.Rows(I).Item("CST").ToString & Space(3)).Substring(0, 3)
                        ' The item number is always written with three digits.
                        Registro += Format(Val(IDSEquencia), "000")
                        ' A blank product code becomes fourteen spaces. Other codes are
                        ' left-padded with zeros; PadLeft never truncates, so codes longer than 14
                        ' widen the line.
                        Registro += IIf(tab54.Rows(I).Item("CodigoProduto").ToString.Trim.Length = 0, Space(14), tab54.Rows(I).Item("CodigoProduto").ToString.Trim.PadLeft(14, "0"))
                        ' Quantity uses three implied decimals in 11 digits. For example, 2,5
                        ' becomes "00000002.500" and then "00000002500".
                        Registro += Format(Val(tab54.Rows(I).Item("Qtde").ToString.Replace(",", ".")), "00000000.000").Replace(".", "").Replace(",", "")
                        ' Record 54 amounts are 12 digits with two implied decimals, one digit
                        ' narrower than the record 50 amounts.
                        Registro += Format(Val(tab54.Rows(I).Item("ValorTotal").ToString.Replace(",", ".")), "0000000000.00").Replace(".", "").Replace(",", "")
                        Registro += Format(Val(tab54.Rows(I).Item("DescontoItem").ToString.Replace(",", ".")), "0000000000.00").Replace(".", "").Replace(",", "")
                        Registro += Format(Val(tab54.Rows(I).Item("ValorBaseICMS").ToString.Replace(",", ".")), "0000000000.00").Replace(".", "").Replace(",", "")
                        Registro += Format(Val(tab54.Rows(I).Item("ValorBaseICMSSubs").ToString.Replace(",", ".")), "0000000000.00").Replace(".", "").Replace(",", "")
                        Registro += Format(Val(tab54.Rows(I).Item("ValorIPI").ToString.Replace(",", ".")), "0000000000.00").Replace(".", "").Replace(",", "")
                        Registro += Format(Val(tab54.Rows(I).Item("ICMS").ToString.Replace(",", ".")), "00.00").Replace(".", "").Replace(",", "")
                        File.AppendAllText(ArquivoEfetivo, Registro & vbCrLf, System.Text.Encoding.Default)

                        '********************************************************************************************
                        'Guarda codigo do produto em tabCompleta
                        '********************************************************************************************

                        Linha = tabCompleta.NewRow
                        ' Every item's code is remembered, zero-padded to 14 as in the line.
                        ' Record 75 lines are later kept only for codes collected here, from 60I
                        ' or from 74.
                        Linha.Item("CodigoProduto") = tab54.Rows(I).Item("CodigoProduto").ToString.Trim.PadLeft(14, "0")
                        tabCompleta.Rows.Add(Linha)

                    Next
                End If


                ' Each table exists every month because CriaTabelas runs each time, so unchecked
                ' types add 0.
                QTDE50 += tab50.Rows.Count
                QTDE51 += tab51.Rows.Count
                QTDE53 += tab53.Rows.Count
                QTDE54 += tab54.Rows.Count

                QTDE70 += tab70.Rows.Count
                ' This 75 sum is later overwritten by the number of 75 lines actually copied.
                ' After this step, tables 50 to 54 are released, while 70 and 75 are kept because
                ' their lines are written further down in this month.
                QTDE75 += tab75.Rows.Count

                '************************************************
                LimpaRegistrosDasTabelas(False)
                '************************************************

                If cbRegistro6M.Checked Or cbRegistro6A.Checked Or cbRegistro6I.Checked Then
                    '************************************************
                    'Tabela de Cupons Fiscais (ECF)
                    SQL = "EXEC " & Procedure & Space(1)
                    ' The record 60 call passes one flag per 60M, 60A and 60I checkbox instead of
                    ' the UF.
                    SQL += "@CaixaEntrada=" & Funcoes.aspas(CaixaEntrada) & ","
                    SQL += "@Ano=" & Funcoes.aspas(DateTemp.Year) & ","
                    SQL += "@Mes=" & Funcoes.aspas(Format(Val(DateTemp.Month), "00")) & ","
                    SQL += "@RegM=" & IIf(cbRegistro6M.Checked, Funcoes.aspas("S"), Funcoes.aspas("N")) & ","
                    SQL += "@RegA=" & IIf(cbRegistro6A.Checked, Funcoes.aspas("S"), Funcoes.aspas("N")) & ","
                    SQL += "@RegI=" & IIf(cbRegistro6I.Checked, Funcoes.aspas("S"), Funcoes.aspas("N")) & ","
                    SQL += "@Registro='60'"

                    Label.Text = "Competência: " & Competencia & " - " & "Capturando os dados do Registro 60"

                    cmd.CommandText = SQL
                    cmd.CommandTimeout = 0

                    ' The adapter reuses cmd. Clear empties the rows left from the previous month
                    ' before Fill loads this month's result sets.
                    dtAdapter.SelectCommand = cmd
                    dsRegistro60.Clear()
                    dtAdapter.Fill(dsRegistro60)

                    ' These outputs of TrataTotalizadoresECFSintegra live through every result set
                    ' of the month. SitTrib set by the latest 60A row is the one written into
                    ' later 60I lines.
                    Dim CodFiscalECF As String = ""
                    Dim SitTrib As String = ""
                    Dim AliqICMS As String = ""

                    ' The bar tracks result sets, not rows, and is reconfigured only when there
                    ' are at least two tables.
                    If dsRegistro60.Tables.Count - 1 > 0 Then
                        ProgressBar.Maximum = dsRegistro60.Tables.Count - 1
                        ProgressBar.Visible = True
                        System.Windows.Forms.Application.DoEvents()
                    End If

                    ' Holds the previous 60I row's padded COO, not a product code. The item
                    ' counter restarts when the COO changes.
                    Dim CodigoProdutoAnt As String = ""
                    Dim Sequencial As Integer = 0

                    For i As Integer = 0 To dsRegistro60.Tables.Count - 1
                        ProgressBar.Value = i
                        System.Windows.Forms.Application.DoEvents()

                        For j As Integer = 0 To dsRegistro60.Tables(i).Rows.Count - 1

                            ' Rows are dispatched on their Registro column. A row whose checkbox
                            ' is unchecked, or whose type is none of the three, is skipped and not
                            ' counted.
                            If dsRegistro60.Tables(i).Rows(j).Item("Registro") = "60M" And cbRegistro6M.Checked Then

                                Label.Text = "Competência: " & Competencia & " - " & "Montando as linhas do Registro 60M ..."
                                System.Windows.Forms.Application.DoEvents()

                                QTDEMArg += 1

                                Registro = "60"
                                Registro += "M"
                                ' The movement date is parsed with CDate using the current
                                ' culture. The fabrication number is appended unpadded in 60M and
                                ' 60A, but padded to 20 in 60I.
                                Registro += Format(CDate(dsRegistro60.Tables(i).Rows(j).Item("DataMovimento").ToString), "yyyyMMdd")
                                Registro += dsRegistro60.Tables(i).Rows(j).Item("NroFabricacao").ToString
                                Registro += Format(Val(dsRegistro60.Tables(i).Rows(j).Item("NumeroSequencialECF").ToString), "000")
                                Registro += "2D"
                                Registro += Format(Val(dsRegistro60.Tables(i).Rows(j).Item("COOCuponsPrimeiro").ToString), "000000")
                                Registro += Format(Val(dsRegistro60.Tables(i).Rows(j).Item("COOLeituraZ").ToString), "000000")
                                Registro += Format(Val(dsRegistro60.Tables(i).Rows(j).Item("NroLeituraZ").ToString), "000000")
                                Registro += Format(Val(dsRegistro60.Tables(i).Rows(j).Item("ContadorReinicioOperacao").ToString), "000")
                                ' The daily total's comma is dropped and the text is left-padded
                                ' to 16. For example, "1234,56" becomes "0000000000123456". The
                                ' field is right only when the text carries exactly two decimals.
                                Registro += dsRegistro60.Tables(i).Rows(j).Item("TotalDia").ToString.Replace(",", "").PadLeft(16, "0")
                                Registro += dsRegistro60.Tables(i).Rows(j).Item("GrandTotal").ToString.Replace(",", "").PadLeft(16, "0")
                                ' Thirty-seven trailing blanks close the 60M line.
                                Registro += Space(37)

                                File.AppendAllText(ArquivoEfetivo, Registro & vbCrLf, System.Text.Encoding.Default)

                            ElseIf dsRegistro60.Tables(i).Rows(j).Item("Registro") = "60A" And cbRegistro6A.Checked Then

                                Label.Text = "Competência: " & Competencia & " - " & "Montando as linhas do Registro 60A ..."
                                System.Windows.Forms.Application.DoEvents()

                                QTDEDArg += 1

                                Registro = "60"
                                Registro += "A"
                                Registro += Format(CDate(dsRegistro60.Tables(i).Rows(j).Item("DataMovimento").ToString), "yyyyMMdd")
                                Registro += dsRegistro60.Tables(i).Rows(j).Item("NroFabricacao").ToString

                                ' Converts the raw totalizer into the 4-character code used by the
                                ' 60A line. It also sets SitTrib, which later 60I lines reuse.
                                TrataTotalizadoresECFSintegra(dsRegistro60.Tables(i).Rows(j).Item("Totalizador").ToString.Trim, CodFiscalECF, SitTrib, AliqICMS)

                                Registro += (CodFiscalECF & Space(4)).Substring(0, 4)
                                ' The totalizer value drops its comma and is zero-padded to 12,
                                ' under the same two-decimal assumption as TotalDia.
                                Registro += dsRegistro60.Tables(i).Rows(j).Item("ValorTotalizador").ToString.Replace(",", "").PadLeft(12, "0")
                                Registro += Space(79)

                                File.AppendAllText(ArquivoEfetivo, Registro & vbCrLf, System.Text.Encoding.Default)

                            ElseIf dsRegistro60.Tables(i).Rows(j).Item("Registro") = "60I" And cbRegistro6I.Checked Then

                                Label.Text = "Competência: " & Competencia & " - " & "Montando as linhas do Registro 60I ..."
                                System.Windows.Forms.Application.DoEvents()

                                QTDEInt += 1

                                Registro = "60"
                                Registro += "I"
                                Registro += Format(CDate(dsRegistro60.Tables(i).Rows(j).Item("DataMovimento").ToString), "yyyyMMdd")
                                ' Here the fabrication number is trimmed and fixed at 20
                                ' characters.
                                Registro += (dsRegistro60.Tables(i).Rows(j).Item("NroFabricacao").ToString.Trim & Space(20)).Substring(0, 20)
                                Registro += "2D"
                                Registro += dsRegistro60.Tables(i).Rows(j).Item("COO").ToString.Trim.PadLeft(6, "0")

                                ' When the COO of this row equals the previous one, the item
                                ' number continues. For example, COOs 15, 15, 16 get 001, 002,
                                ' 001. Rows of one coupon must therefore be adjacent.
                                If CodigoProdutoAnt <> dsRegistro60.Tables(i).Rows(j).Item("COO").ToString.Trim.PadLeft(6, "0") Then
                                    Sequencial = 0
                                End If

                                CodigoProdutoAnt = dsRegistro60.Tables(i).Rows(j).Item("COO").ToString.Trim.PadLeft(6, "0")
                                Sequencial += 1

                                Registro += Sequencial.ToString.PadLeft(3, "0")
                                Registro += dsRegistro60.Tables(i).Rows(j).Item("CodigoProduto").ToString.Trim.PadLeft(14, "0")
                                Registro += dsRegistro60.Tables(i).Rows(j).Item("QTDE").ToString.Replace(",", "").PadLeft(13, "0")
                                Registro += dsRegistro60.Tables(i).Rows(j).Item("ValorProduto").ToString.Trim.Replace(",", "").PadLeft(13, "0")
                                Registro += dsRegistro60.Tables(i).Rows(j).Item("BaseICMS").ToString.Trim.Replace(",", "").PadLeft(12, "0")
                                ' SitTrib is whatever the most recent 60A row of this month left,
                                ' padded to 4. If no 60A row came earlier, it is empty and becomes
                                ' four blanks.
                                Registro += (SitTrib & Space(4)).Substring(0, 4)
                                Registro += dsRegistro60.Tables(i).Rows(j).Item("ValorICMS").ToString.Replace(",", "").PadLeft(12, "0")
                                Registro += Space(16)

                                File.AppendAllText(ArquivoEfetivo, Registro & vbCrLf, System.Text.Encoding.Default)

                                '********************************************************************************************
                                'Guarda codigo do produto em tabCompleta
                                '********************************************************************************************
                                Linha = tabCompleta.NewRow
                                ' 60I product codes are remembered too, so their record 75 lines
                                ' survive the filter in PegaRegistros.
                                Linha.Item("CodigoProduto") = dsRegistro60.Tables(i).Rows(j).Item("CodigoProduto").ToString.Trim.PadLeft(14, "0")
                                tabCompleta.Rows.Add(Linha)
                            End If

                        Next
                    Next

                End If

                If cbRegistro70.Checked Then
                    If tab70.Rows.Count - 1 > 0 Then
                        ProgressBar.Maximum = tab70.Rows.Count - 1
                        ProgressBar.Visible = True
                        Label.Text = "Competência: " & Competencia & " - " & "Montando as linhas do Registro 70 ..."
                        System.Windows.Forms.Application.DoEvents()
                    End If

                    '********************************************************************************************
                    'Dados do Reg 70
                    For I As Integer = 0 To tab70.Rows.Count - 1
                        ProgressBar.Value = I
                        System.Windows.Forms.Application.DoEvents()
                        Registro = "70"
                        ' Same CNPJ handling as the other records. The date is converted here
                        ' because tab70 stores it raw.
                        Registro += Funcoes.MyRight("00000000000000" & Trim(Replace(Replace(Replace(tab70.Rows(I).Item("CNPJ").ToString, ".", ""), "/", ""), "-", "")), 14)
                        Registro += (tab70.Rows(I).Item("IE").ToString & Space(14)).Substring(0, 14)
                        Registro += Format(CDate(tab70.Rows(I).Item("DataEmissao").ToString), "yyyyMMdd")
                        Registro += (tab70.Rows(I).Item("UF").ToString & Space(2)).Substring(0, 2)
                        ' Model gets 2 characters and series only 1, taking the first of the three
                        ' captured. Two blanks follow in place of a subseries.
                        Registro += (tab70.Rows(I).Item("Modelo").ToString & Space(2)).Substring(0, 2)
                        Registro += (tab70.Rows(I).Item("Serie").ToString & Space(1)).Substring(0, 1)
                        Registro += Space(2)
                        Registro += Funcoes.MyRight(Format(Val(tab70.Rows(I).Item("Numero").ToString), "000000"), 6)
                        Registro += (tab70.Rows(I).Item("CFOPItem").ToString & Space(4)).Substring(0, 4)
                        ' Record 70 amounts are not re-formatted: the comma is dropped and the
                        ' text is zero-padded, so the source must supply two decimals. ValorTotal
                        ' is 13 wide and the others 14.
                        Registro += tab70.Rows(I).Item("ValorTotal").ToString.Trim.Replace(",", "").PadLeft(13, "0")
                        Registro += tab70.Rows(I).Item("ValorBaseICMS").ToString.Trim.Replace(",", "").PadLeft(14, "0")
                        Registro += tab70.Rows(I).Item("ValorICMS").ToString.Trim.Replace(",", "").PadLeft(14, "0")
                        Registro += tab70.Rows(I).Item("ValorIsentas").ToString.Trim.Replace(",", "").PadLeft(14, "0")
                        Registro += tab70.Rows(I).Item("ValorOutras").ToString.Trim.Replace(",", "").PadLeft(14, "0")
                        Registro += (tab70.Rows(I).Item("ModalidadeFrete").ToString & Space(1)).Substring(0, 1)
                        Registro += (tab70.Rows(I).Item("Situacao").ToString & Space(1)).Substring(0, 1)

                        File.AppendAllText(ArquivoEfetivo, Registro & vbCrLf, System.Text.Encoding.Default)
                    Next
                End If

                If cbRegistro75.Checked Then
                    If tab75.Rows.Count - 1 > 0 Then
                        ProgressBar.Maximum = tab75.Rows.Count - 1
                        ProgressBar.Visible = True
                        Label.Text = "Competência: " & Competencia & " - " & "Montando as linhas do Registro 75 ..."
                        System.Windows.Forms.Application.DoEvents()
                    End If

                    '********************************************************************************************
                    'Dados do Reg 75
                    For I As Integer = 0 To tab75.Rows.Count - 1
                        ProgressBar.Value = I
                        System.Windows.Forms.Application.DoEvents()
                        Registro = "75"
                        ' Every 75 line carries the whole-period dates, so "75" plus 8 plus 8
                        ' places the product code at characters 19 to 32. PegaRegistros relies on
                        ' that offset.
                        Registro += PeriodoDeAux
                        Registro += PeriodoAteAux
                        ' A blank code gives fourteen spaces; otherwise the code is zero-padded to
                        ' 14, the same form stored in tabCompleta.
                        Registro += IIf(tab75.Rows(I).Item("CodigoProduto").ToString.Trim.Length = 0, Space(14), tab75.Rows(I).Item("CodigoProduto").ToString.Trim.PadLeft(14, "0"))
                        Registro += (tab75.Rows(I).Item("NCM").ToString.Trim & Space(8)).Substring(0, 8)
                        Registro += (tab75.Rows(I).Item("Descricao").ToString.Trim & Space(53)).Substring(0, 53)
                        Registro += (tab75.Rows(I).Item("Unidade").ToString.Trim.ToUpper() & Space(6)).Substring(0, 6)
                        ' IPI gets 5 digits with two implied decimals (for example, 5 becomes
                        ' "00500"). The ICMS rate gets 4 digits and the base reduction 5.
                        Registro += Format(Val(tab75.Rows(I).Item("IPI").ToString.Trim.Replace(",", ".")), "000.00").Replace(".", "").Replace(",", "")
                        Registro += Format(Val(tab75.Rows(I).Item("AliqICMS").ToString.Trim.Replace(",", ".")), "00.00").Replace(".", "").Replace(",", "")
                        Registro += Format(Val(tab75.Rows(I).Item("ReducaoBaseICMS").ToString.Trim.Replace(",", ".")), "000.00").Replace(".", "").Replace(",", "")
                        ' The line closes with a fixed field of thirteen zero characters.
                        Registro += "0000000000000"

                        File.AppendAllText(ArquivoEfetivo, Registro & vbCrLf, System.Text.Encoding.Default)
                    Next
                End If

                ' Advances to the next month; the loop's existing comment covers the day clamping.
                DateTemp = DateTemp.AddMonths(1)
            Loop

            '********************************************************************************************
            'Primeiro Registro 10
            '********************************************************************************************

            PegaRegistros("10", ArquivoEfetivo, ArquivoDestinoAuxiliar)
            ' Copies lines into the final file one record type per call, in the order written
            ' here. Records 10 and 11 come first, then 50, 51, 53, 54, 60 and 70. Within a type,
            ' lines keep the order they had in the scratch file, which is month by month.
            PegaRegistros("11", ArquivoEfetivo, ArquivoDestinoAuxiliar)

            '********************************************************************************************
            'Ordena e resume o REG 50
            '********************************************************************************************
            Label.Text = "Ordenando Registro 50"
            System.Windows.Forms.Application.DoEvents()
            ' PegaRegistros does not reorder lines; it only groups them by their first two
            ' characters.
            PegaRegistros("50", ArquivoEfetivo, ArquivoDestinoAuxiliar)

            '********************************************************************************************
            'Ordena e resume o REG 51
            '********************************************************************************************
            Label.Text = "Ordenando Registro 51"
            System.Windows.Forms.Application.DoEvents()
            PegaRegistros("51", ArquivoEfetivo, ArquivoDestinoAuxiliar)

            '********************************************************************************************
            'Ordena e resume o REG 53
            '********************************************************************************************
            Label.Text = "Ordenando Registro 53"
            System.Windows.Forms.Application.DoEvents()
            PegaRegistros("53", ArquivoEfetivo, ArquivoDestinoAuxiliar)

            '********************************************************************************************
            'Ordena e resume o REG 54
            '********************************************************************************************
            Label.Text = "Ordenando Registro 54"
            System.Windows.Forms.Application.DoEvents()
            PegaRegistros("54", ArquivoEfetivo, ArquivoDestinoAuxiliar)

            '********************************************************************************************
            'Ordena e resume o REG 60
            '********************************************************************************************
            Label.Text = "Ordenando Registro 60"
            System.Windows.Forms.Application.DoEvents()
            ' The prefix "60" takes the 60M, 60A and 60I lines together, in their scratch-file
            ' order.
            PegaRegistros("60", ArquivoEfetivo, ArquivoDestinoAuxiliar)

            '********************************************************************************************
            'Ordena e resume o REG 70
            '********************************************************************************************
            Label.Text = "Ordenando Registro 70"
            System.Windows.Forms.Application.DoEvents()
            PegaRegistros("70", ArquivoEfetivo, ArquivoDestinoAuxiliar)

            '********************************************************************************************
            'Montando Registro 74
            '********************************************************************************************

            If cbRegistro74.Checked Then
                ' Record 74 lines are produced only now, from the rows of every month in tab74.
                ' They are appended to the scratch file after the earlier types have already been
                ' copied out.
                If tab74.Rows.Count - 1 > 0 Then
                    ProgressBar.Maximum = tab74.Rows.Count - 1
                    ProgressBar.Visible = True
                    Label.Text = "Montando as linhas do Registro 74 ..."
                    System.Windows.Forms.Application.DoEvents()
                End If

                For I As Integer = 0 To tab74.Rows.Count - 1
                    ProgressBar.Value = I
                    System.Windows.Forms.Application.DoEvents()

                    Registro = "74"
                    ' The stock date is parsed with CDate using the current culture. The code is
                    ' zero-padded to 14, and quantity and value drop their comma and are padded to
                    ' 13.
                    Registro += Format(CDate(tab74.Rows(I).Item("Data").ToString), "yyyyMMdd")
                    Registro += tab74.Rows(I).Item("CodigoProduto").ToString.Trim.PadLeft(14, "0")
                    Registro += tab74.Rows(I).Item("QTDE").ToString.Replace(",", "").PadLeft(13, "0")
                    Registro += tab74.Rows(I).Item("Valor").ToString.Trim.Replace(",", "").PadLeft(13, "0")
                    ' The holder fields are appended as the procedure returns them, so their
                    ' widths must already be exact. Forty-five blanks follow.
                    Registro += tab74.Rows(I).Item("PossuidorCodigo").ToString.Trim
                    Registro += tab74.Rows(I).Item("PossuidorCNPJ").ToString.Trim
                    Registro += tab74.Rows(I).Item("PossuidorIE").ToString
                    Registro += tab74.Rows(I).Item("PossuidorUF").ToString
                    Registro += Space(45)
                    File.AppendAllText(ArquivoEfetivo, Registro & vbCrLf, System.Text.Encoding.Default)

                    '********************************************************************************************
                    'Guarda codigo do produto em tabCompleta
                    '********************************************************************************************
                    Linha = tabCompleta.NewRow
                    ' Stock product codes join tabCompleta before the record 75 copy, so products
                    ' held in stock keep their 75 line.
                    Linha.Item("CodigoProduto") = tab74.Rows(I).Item("CodigoProduto").ToString.Trim.PadLeft(14, "0")
                    tabCompleta.Rows.Add(Linha)

                Next
            End If

            '********************************************************************************************
            'Ordena e resume o REG 74
            '********************************************************************************************
            Label.Text = "Ordenando Registro 74"
            System.Windows.Forms.Application.DoEvents()
            ' The scratch file now also ends with the 74 lines, so this call finds them.
            PegaRegistros("74", ArquivoEfetivo, ArquivoDestinoAuxiliar)

            '********************************************************************************************
            'Regravando Registro 75
            '********************************************************************************************
            Label.Text = "Remontando Registro 75"
            System.Windows.Forms.Application.DoEvents()
            ' Record 75 is copied last. A line is kept only if its product appears in tabCompleta
            ' and has not been copied yet. If neither 54, 60I nor 74 is checked, tabCompleta is
            ' empty and no 75 line is copied.
            PegaRegistros("75", ArquivoEfetivo, ArquivoDestinoAuxiliar)

            Registro = "90"
            ' The closing record repeats CaixaEntrada unpadded and the state registration fixed at
            ' 14.
            Registro += CaixaEntrada
            Registro += (CaixaEntradaIE.Trim & Space(14)).Substring(0, 14)

            Dim strTotais As String = ""
            ' The 75 count is the number of lines actually copied after filtering and
            ' de-duplication, not the sum of monthly tab75 rows.
            QTDE75 = tabelinha75.Rows.Count

            ' Each type with a count above zero adds "type" plus 8 digits; types with zero are
            ' left out.
            strTotais += IIf(QTDE50 > 0, "50" & QTDE50.ToString.PadLeft(8, "0"), "")
            strTotais += IIf(QTDE51 > 0, "51" & QTDE51.ToString.PadLeft(8, "0"), "")
            strTotais += IIf(QTDE53 > 0, "53" & QTDE53.ToString.PadLeft(8, "0"), "")
            strTotais += IIf(QTDE54 > 0, "54" & QTDE54.ToString.PadLeft(8, "0"), "")

            strTotais += IIf(QTDEMArg + QTDEDArg + QTDEInt > 0, "60" & (QTDEMArg + QTDEDArg + QTDEInt).ToString.Trim.PadLeft(8, "0"), "")
            strTotais += IIf(QTDE70 > 0, "70" & QTDE70.ToString.PadLeft(8, "0"), "")
            strTotais += IIf(TotalReg74 > 0, "74" & TotalReg74.ToString.PadLeft(8, "0"), "")
            strTotais += IIf(QTDE75 > 0, "75" & QTDE75.ToString.PadLeft(8, "0"), "")

            strTotais += "99"
            ' The grand total adds 3 to the counted lines, for the single 10, 11 and 90 lines that
            ' the counters do not include. For example, 12 lines of record 50 and 30 of record 54
            ' give 45.
            strTotais += Format(QTDE50 + QTDE51 + QTDE53 + QTDE54 + QTDEMArg + QTDEDArg + QTDEInt + QTDE70 + TotalReg74 + QTDE75 + 3, "00000000")

            ' Pads the line to 125 characters, assuming "90", a 14-character CaixaEntrada and the
            ' 14-character IE take 30. With two types, strTotais is 30 long and 65 blanks follow.
            ' With all eight types it reaches 90 characters, so the blank count stays positive.
            Registro += strTotais.Trim & Space(125 - (30 + strTotais.Trim.Length))
            ' The final character closes the 126-character record 90.
            Registro += "1" '1-Final de Arquivo

            ' Record 90 goes straight to the final file, bypassing the scratch file.
            File.AppendAllText(ArquivoDestinoAuxiliar, Registro & vbCrLf, System.Text.Encoding.Default)

            Try
                ' The scratch file is removed only after the final file is complete. If the delete
                ' fails, the final file stays in place and the failure is reported.
                If File.Exists(ArquivoEfetivo) Then
                    File.Delete(ArquivoEfetivo)
                End If

            Catch ex As Exception
                Dim vErro As String
                vErro = "ERRO excluindo o arquivo! Certifique-se de que o mesmo esteja sendo usado por outro aplicativo."
                MsgBox(vErro, vbExclamation, "MENSAGEM")

                If TSPED = "S" Then
                    Dim TSPEDMalote As New TORROREXFuncoes.TSPEDMalote(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
                    TSPEDMalote.ProcessarMaloteEntrega(CaixaEntrada, PeriodoDe.Year, Format(Val(PeriodoDe.Month), "00"), "SINT", vErro, MySettingsUsuarioLogin)
                End If
                Exit Sub
            End Try

            ' The success box is shown before the TSPED report, so the report is sent only after
            ' the user dismisses it.
            MsgBox("Processamento Concluído!", vbExclamation, "MENSAGEM")

            If TSPED = "S" Then
                Dim TSPEDMalote As New TORROREXFuncoes.TSPEDMalote(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
                TSPEDMalote.ProcessarMaloteEntrega(CaixaEntrada, PeriodoDe.Year, Format(Val(PeriodoDe.Month), "00"), "SINT", "", MySettingsUsuarioLogin)
            End If
            Label.Text = "Processamento Concluído!"
            System.Windows.Forms.Application.DoEvents()
            '********************************************************************************************
        Catch exOleDb As OleDbException
            ' Catches database errors before the general Catch, so they get their own message box.
            ' The report receives the exception's full ToString text rather than just Message.
            MsgBox("Mensagem do Banco de Dados: " & exOleDb.Message, vbCritical, "MENSAGEM DE ERRO")

            If TSPED = "S" Then
                Dim TSPEDMalote As New TORROREXFuncoes.TSPEDMalote(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
                TSPEDMalote.ProcessarMaloteEntrega(CaixaEntrada, PeriodoDe.Year, Format(Val(PeriodoDe.Month), "00"), "SINT", exOleDb.ToString, MySettingsUsuarioLogin)
            End If
            Exit Sub
        Catch ex As Exception
            ' Any other failure, including date parse and layout errors in the formatting code,
            ' ends here. Lines already appended to the final or scratch file are not removed.
            MsgBox("Mensagem: " & ex.Message, vbExclamation, "MENSAGEM")
            If TSPED = "S" Then
                Dim TSPEDMalote As New TORROREXFuncoes.TSPEDMalote(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
                TSPEDMalote.ProcessarMaloteEntrega(CaixaEntrada, PeriodoDe.Year, Format(Val(PeriodoDe.Month), "00"), "SINT", ex.ToString, MySettingsUsuarioLogin)
            End If
            Exit Sub
        Finally

            ' Runs on every exit, including the Exit Sub calls inside the Catch blocks.
            ProgressBar.Minimum = 0
            ProgressBar.Maximum = 0
            ProgressBar.Value = 0
            ProgressBar.Visible = False

            ' The connection is closed only if it is open, since an early failure can happen
            ' before DB.Open.
            If DB.State = ConnectionState.Open Then DB.Close()

            ' Releases the monthly tables. The three tables that span the run are released below,
            ' so the next call rebuilds them through CriaTabelasAuxiliares.
            LimpaRegistrosDasTabelas(True)

            If Not tabCompleta Is Nothing Then
                tabCompleta.Rows.Clear()
                tabCompleta = Nothing
            End If

            If Not tab74 Is Nothing Then
                tab74.Rows.Clear()
                tab74 = Nothing
            End If

            If Not tabelinha75 Is Nothing Then
                tabelinha75.Rows.Clear()
                tabelinha75 = Nothing
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Builds fresh monthly tables for records 50, 51, 53, 54, 70 and 75 plus tabProdutos, each
    ''' with untyped columns, which default to String. It is called once per month right after
    ''' LimpaRegistrosDasTabelas(True), so every table exists even when its checkbox is off and its
    ''' row count reads 0. The column names must match the Item names used in GerarSINTEGRA, or the
    ''' row access throws at run time.
    ''' </summary>
    Private Sub CriaTabelas()

        'Registro 50
        tab50 = New DataTable("tab50")

        tab50.Columns.Add("CNPJ")
        tab50.Columns.Add("IE")
        tab50.Columns.Add("DataEmissao")
        tab50.Columns.Add("UF")
        tab50.Columns.Add("Modelo")
        tab50.Columns.Add("Serie")
        tab50.Columns.Add("Numero")
        tab50.Columns.Add("CFOPItem")
        tab50.Columns.Add("Emitente")
        tab50.Columns.Add("ValorTotal")
        tab50.Columns.Add("ValorBaseICMS")
        tab50.Columns.Add("ValorICMS")
        tab50.Columns.Add("IsentoICMS")
        tab50.Columns.Add("OutrasICMS")
        tab50.Columns.Add("ICMS")
        tab50.Columns.Add("Situacao")

        'Registro 51
        tab51 = New DataTable("tab51")

        tab51.Columns.Add("CNPJ")
        tab51.Columns.Add("IE")
        tab51.Columns.Add("DataEmissao")
        tab51.Columns.Add("UF")
        tab51.Columns.Add("Serie")
        tab51.Columns.Add("Numero")
        tab51.Columns.Add("CFOPItem")
        tab51.Columns.Add("ValorTotal")
        tab51.Columns.Add("ValorIPI")
        tab51.Columns.Add("ValorIsentas")
        tab51.Columns.Add("ValorOutras")
        tab51.Columns.Add("Situacao")

        'Registro 53
        tab53 = New DataTable("tab53")

        tab53.Columns.Add("CNPJ")
        tab53.Columns.Add("IE")
        tab53.Columns.Add("DataEmissao")
        tab53.Columns.Add("UF")
        tab53.Columns.Add("Modelo")
        tab53.Columns.Add("Serie")
        tab53.Columns.Add("Numero")
        tab53.Columns.Add("CFOPItem")
        tab53.Columns.Add("Emitente")
        tab53.Columns.Add("ValorBaseICMSSubs")
        tab53.Columns.Add("ValorICMSSubs")
        tab53.Columns.Add("DespesasAcessorias")
        tab53.Columns.Add("Situacao")

        'Registro 54
        tab54 = New DataTable("tab54")

        tab54.Columns.Add("CNPJ")
        tab54.Columns.Add("Modelo")
        tab54.Columns.Add("Serie")
        tab54.Columns.Add("Numero")
        tab54.Columns.Add("CFOPItem")
        tab54.Columns.Add("CST")
        tab54.Columns.Add("Sequencial")
        tab54.Columns.Add("CodigoProduto")
        tab54.Columns.Add("Qtde")
        tab54.Columns.Add("ValorTotal")
        tab54.Columns.Add("DescontoItem")
        tab54.Columns.Add("ValorBaseICMS")
        tab54.Columns.Add("ValorBaseICMSSubs")
        tab54.Columns.Add("ValorIPI")
        tab54.Columns.Add("ICMS")

        'Tabela Produtos
        tabProdutos = New DataTable("tabProdutos")

        tabProdutos.Columns.Add("CodigoProduto")
        tabProdutos.Columns.Add("Descricao")
        tabProdutos.Columns.Add("Unidade")
        tabProdutos.Columns.Add("AliqICMS")

        'Registro 70
        tab70 = New DataTable("tab70")

        tab70.Columns.Add("CNPJ")
        tab70.Columns.Add("IE")
        tab70.Columns.Add("DataEmissao")
        tab70.Columns.Add("UF")
        tab70.Columns.Add("Modelo")
        tab70.Columns.Add("Serie")
        tab70.Columns.Add("Numero")
        tab70.Columns.Add("CFOPItem")
        tab70.Columns.Add("ValorTotal")
        tab70.Columns.Add("ValorBaseICMS")
        tab70.Columns.Add("ValorICMS")
        tab70.Columns.Add("ValorIsentas")
        tab70.Columns.Add("ValorOutras")
        tab70.Columns.Add("ModalidadeFrete")
        tab70.Columns.Add("Situacao")

        'Registro 75

        tab75 = New DataTable("tab75")

        tab75.Columns.Add("CodigoProduto")
        tab75.Columns.Add("Descricao")
        tab75.Columns.Add("Unidade")
        tab75.Columns.Add("AliqICMS")
        tab75.Columns.Add("NCM")
        tab75.Columns.Add("IPI")
        tab75.Columns.Add("ReducaoBaseICMS")
    End Sub

    ''' <summary>
    ''' Creates the tables whose rows must outlive single months: tabCompleta for the product
    ''' filter, tab74 for stock rows and tabelinha75 for the 75 de-duplication. It must run before
    ''' the month loop; calling it again mid-run would discard everything they gathered.
    ''' </summary>
    Sub CriaTabelasAuxiliares()
        tabCompleta = New DataTable("tabCompleta")
        tabCompleta.Columns.Add("CodigoProduto")

        'Registro 74

        tab74 = New DataTable("tab74")

        tab74.Columns.Add("Data")
        tab74.Columns.Add("CodigoProduto")
        tab74.Columns.Add("QTDE")
        tab74.Columns.Add("Valor")
        tab74.Columns.Add("PossuidorCodigo")
        tab74.Columns.Add("PossuidorCNPJ")
        tab74.Columns.Add("PossuidorIE")
        tab74.Columns.Add("PossuidorUF")

        tabelinha75 = New DataTable("tabelinha75")
        tabelinha75.Columns.Add("CodigoProduto")
    End Sub

    ''' <summary>
    ''' Empties and drops the monthly tables, each only if it exists, so a call before CriaTabelas
    ''' or after a failure is harmless. Completo False keeps tab70 and tab75 because their lines are
    ''' written later in the same month. The run-wide tables are never touched here.
    ''' </summary>
    Private Sub LimpaRegistrosDasTabelas(ByVal Completo As Boolean)

        If Not tab50 Is Nothing Then
            tab50.Rows.Clear()
            tab50 = Nothing
        End If

        If Not tab51 Is Nothing Then
            tab51.Rows.Clear()
            tab51 = Nothing
        End If

        If Not tab53 Is Nothing Then
            tab53.Rows.Clear()
            tab53 = Nothing
        End If

        If Not tab54 Is Nothing Then
            tab54.Rows.Clear()
            tab54 = Nothing
        End If

        If Not tabProdutos Is Nothing Then
            tabProdutos.Rows.Clear()
            tabProdutos = Nothing
        End If

        ' The full clear happens at the top of each month and in the Finally block.
        If Completo = True Then
            If Not tab70 Is Nothing Then
                tab70.Rows.Clear()
                tab70 = Nothing
            End If

            If Not tab75 Is Nothing Then
                tab75.Rows.Clear()
                tab75 = Nothing
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds records 10 and 11 from the taxpayer fields and the period dates given as yyyyMMdd,
    ''' joined by an embedded CrLf. Written to the scratch file, they become two physical lines,
    ''' which PegaRegistros then picks up separately by their prefixes "10" and "11".
    ''' </summary>
    Private Function RetornaRegistro10_11(ByVal DataInicio As String, ByVal DataFinal As String) As String
        Dim _retorno As String = ""
        Dim Registro As String = ""

        ' Registro was just set to "", so this branch always runs.
        If Registro = "" Then
            Registro = "10"
            Registro += CaixaEntrada
            Registro += (CaixaEntradaIE.Trim & Space(14)).Substring(0, 14)
            ' Text fields are trimmed, padded with spaces and cut, so each has an exact width: 35
            ' for the name and 30 for the city.
            Registro += CaixaEntradaNome.Trim.PadRight(35).Substring(0, 35)
            Registro += CaixaEntradaCidade.Trim.PadRight(30).Substring(0, 30)
            Registro += (CaixaEntradaUF.ToString & Space(2)).Substring(0, 2)
            ' Val reads leading digits and skips spaces but stops at other characters, so a phone
            ' starting with "(" yields 0. The number is written with 10 digits here and with 12 in
            ' record 11.
            Registro += Format(Val(CaixaEntradaFone.Trim), "0000000000")
            Registro += DataInicio
            Registro += DataFinal
            Registro += "3"
            Registro += "3"
            Registro += "1"
            Registro += vbCrLf
            Registro += "11"
            Registro += CaixaEntradaEndereco.Trim.PadRight(34).Substring(0, 34)
            ' The house number gets five digits. For example, "123" becomes "00123", a non-numeric
            ' "S/N" becomes "00000", and "123456" is cut to its first five digits "12345".
            Registro += Format(Val(CaixaEntradaNro.Trim), "00000").Substring(0, 5)
            Registro += CaixaEntradaComplemento.Trim.PadRight(22).Substring(0, 22)
            Registro += CaixaEntradaBairro.Trim.PadRight(15).Substring(0, 15)
            ' CEP is padded but not cut, so a longer value widens record 11.
            Registro += CaixaEntradaCEP.Trim.PadRight(8)
            Registro += CaixaEntradaContato.Trim.PadRight(28).Substring(0, 28)
            Registro += Format(Val(CaixaEntradaFone.Trim), "000000000000")

            _retorno = Registro
        End If
        Return _retorno
    End Function

    ''' <summary>
    ''' Maps an ECF totalizer code, compared in upper case, to the 4-character code used in 60A and
    ''' the situation code used in 60I. AliqICMS starts at "0000" and changes only in the rate
    ''' branch. If no branch matches, SitTrib keeps the caller's previous value and vTotalizador
    ''' keeps the upper-cased input.
    ''' </summary>
    Private Sub TrataTotalizadoresECFSintegra(ByVal Coluna17 As String, ByRef vTotalizador As String, ByRef SitTrib As String, ByRef AliqICMS As String)
        ' Retorna o código do totalizador, a situação tributária e a alíquota do ICMS
        AliqICMS = "0000"
        'Tem que vir zerado por default

        vTotalizador = Coluna17.ToUpper

        ' The exact-match tests come before the "contains T" branch, so codes such as "CAN-T",
        ' "DT" or "AT" are never parsed as a rate.
        If vTotalizador = "CAN-T" Or vTotalizador = "CAN-S" Then
            vTotalizador = "CANC"
            SitTrib = (vTotalizador & Space(4)).Substring(0, 4)

        ElseIf vTotalizador = "DT" Or vTotalizador = "DS" Then
            vTotalizador = "DESC"
            SitTrib = (vTotalizador & Space(4)).Substring(0, 4)

        ElseIf vTotalizador = "AT" Or vTotalizador = "AS" Then
            vTotalizador = "N"
            SitTrib = (vTotalizador & Space(4)).Substring(0, 4)

        ElseIf Mid(vTotalizador, 1, 1) = "I" Then
            vTotalizador = "I"
            SitTrib = (vTotalizador & Space(4)).Substring(0, 4)

        ElseIf Mid(vTotalizador, 1, 1) = "N" Or vTotalizador = "OPNF" Or vTotalizador = "DO" Or vTotalizador = "AO" Or vTotalizador = "CAN-O" Or vTotalizador = "IOF" Then
            vTotalizador = "N"
            SitTrib = (vTotalizador & Space(4)).Substring(0, 4)

        ElseIf Mid(vTotalizador, 1, 1) = "F" Then
            vTotalizador = "F"
            SitTrib = (vTotalizador & Space(4)).Substring(0, 4)

        ElseIf vTotalizador.IndexOf("T") >= 0 Then
            Dim TempAliqICMS As String = vTotalizador
            Dim Aliquotas() As String
            Aliquotas = TempAliqICMS.Split("T")
            AliqICMS = Funcoes.MyRight("0000" & Aliquotas(UBound(Aliquotas)).Trim, 4)

            ' A zero rate makes the situation code "I" padded to four, while vTotalizador keeps
            ' the original text.
            If AliqICMS = "0000" Then
                SitTrib = ("I" & Space(4)).Substring(0, 4)
            Else
                vTotalizador = AliqICMS
                SitTrib = AliqICMS
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the whole scratch file and appends to ArquivoDeSaida every line whose first two
    ''' characters equal RegistroTipo, in file order. GerarSINTEGRA calls it once per type, so the
    ''' scratch file is re-read each time. For type 75 it also filters by tabCompleta and
    ''' de-duplicates through tabelinha75.
    ''' </summary>
    Private Sub PegaRegistros(ByVal RegistroTipo As String, ByVal ArquivoEfetivo As String, ByRef ArquivoDeSaida As String)
        'Copia para o arquivo de saída as linhas do tipo de registro informado

        Dim LinhaArquivo As String = ""
        Dim ExisteProduto As Boolean

        ' Reads with Encoding.Default, the same encoding used when the lines were written.
        Using MyReader As New StreamReader(ArquivoEfetivo, Encoding.Default)
            Do While MyReader.EndOfStream = False
                LinhaArquivo = MyReader.ReadLine
                ' The two-character prefix is the record type, so "60" matches 60M, 60A and 60I
                ' alike.
                If Mid(LinhaArquivo, 1, 2) = RegistroTipo Then
                    If RegistroTipo = "75" Then
                        '********************************************************************************************
                        'FILTRO PARA PEGAR SOMENTE OS PRODUTOS DO PERIODO
                        ExisteProduto = False
                        ' Linear scan of tabCompleta: characters 19 to 32 of a 75 line hold the
                        ' product code, which is compared against each stored code.
                        For i As Integer = 0 To tabCompleta.Rows.Count - 1
                            If Mid(LinhaArquivo, 19, 14) = tabCompleta.Rows(i).Item("CodigoProduto").ToString.Trim Then
                                ExisteProduto = True
                                Exit For
                            End If
                        Next

                        If Not ExisteProduto Then Continue Do
                        '********************************************************************************************
                        'FILTRO PARA PEGAR SOMENTE OS PRODUTOS DO PERIODO
                        'GUARDA ESSE REGITRO SOMENTE UMA VEZ PORQUE ESSE FAZ PARTE DO ARQUIVO DE TOTAIS. TEM CHANCE DO PROGRAMA GRAVAR VARIOS
                        '********************************************************************************************
                        For i As Integer = 0 To tabelinha75.Rows.Count - 1
                            ' A product whose 75 line was already copied is skipped. For example,
                            ' a product present in three months has three 75 lines in the scratch
                            ' file, and only the first is copied.
                            If Mid(LinhaArquivo, 19, 14) = tabelinha75.Rows(i).Item("CodigoProduto").ToString.Trim Then
                                Continue Do
                            End If
                        Next

                        ' The code is recorded before the line is written, so the count used by
                        ' record 90 matches the copied lines.
                        Linha = tabelinha75.NewRow
                        Linha.Item("CodigoProduto") = Mid(LinhaArquivo, 19, 14)
                        tabelinha75.Rows.Add(Linha)

                        File.AppendAllText(ArquivoDeSaida, LinhaArquivo & vbCrLf, System.Text.Encoding.Default)

                        '********************************************************************************************
                        'FILTRO PARA PEGAR SOMENTE OS PRODUTOS DO PERIODO
                        '********************************************************************************************

                    End If

                    ' Every other type is copied without filtering.
                    If Not RegistroTipo = "75" Then
                        File.AppendAllText(ArquivoDeSaida, LinhaArquivo & vbCrLf, System.Text.Encoding.Default)
                    End If
                End If
            Loop
            MyReader.Close()
        End Using
    End Sub

End Class
