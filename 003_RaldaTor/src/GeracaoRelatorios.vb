' Builds and shows four Crystal Reports from fixed-width register lines in the RFDRegistros table
' and from stored procedures, all through the shared OleDb connection DB and command cmd. Each
' public function reopens DB from My.Settings.ConnectionStringDB and fills a typed DataTable from
' ZALSALIX_Relatorios or TorreNo.Relatorio, often grouping and summing rows in memory. It then
' binds that table to a report, fills the report's formula fields and passes it to
' TorreNo.rptViewer.ShowDialog. The caller must set Identificacao and NomeCaixaEntrada first, and
' also DataGridView1 for the methods that read the class field. Errors go to a message box and the
' function returns False; a completed run returns True.
Imports System.Data.OleDb
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports TORROREXFuncoes.My.Resources
Imports System.Data.Common

''' <summary>
''' Keeps its connection, command, reader and SQL text in fields shared by every report function, so
''' two report calls on one instance must not run at the same time.
''' </summary>
Public Class GeracaoRelatorios
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Each report function closes this connection if it is open, assigns the configured connection
    ''' string and opens it again, so state left over from an earlier call does not carry into the
    ''' next query.
    ''' </summary>
    Public DB As New OleDbConnection
    ''' <summary>
    ''' OleDb matches "?" placeholders by position, so every function clears Parameters before a new
    ''' statement and adds values in exactly the order the placeholders appear in the SQL text.
    ''' </summary>
    Public cmd As New OleDbCommand
    ''' <summary>
    ''' Reader reused by every function; each Finally block that touches it closes it only when it
    ''' is still open, so an exception thrown while reading does not leave it attached to the
    ''' connection.
    ''' </summary>
    Public RS As OleDbDataReader
    ''' <summary>
    ''' Rebuilt from scratch before each statement; GerarMapaContabil instead appends one EXEC per
    ''' grid row to it so the whole batch runs as a single command.
    ''' </summary>
    Public SQL As String = ""
    ''' <summary>
    ''' Must be assigned by the caller before ImprimeFitaDetalhe or GerarMapaContabil runs.
    ''' ImprimeRelItensVendidos takes a parameter with the same name, which shadows this field
    ''' inside that method.
    ''' </summary>
    Public DataGridView1 As DataGridView

    ''' <summary>
    ''' Used as the first query or procedure parameter in every report and written into report
    ''' header fields, so it must be set before any report function is called.
    ''' </summary>
    Public Identificacao As String = ""
    ''' <summary>
    ''' Apostrophes are removed from this name wherever it goes into a formula field, because the
    ''' value is wrapped in single quotes to form a Crystal string literal.
    ''' </summary>
    Public NomeCaixaEntrada As String = ""
    ''' <summary>
    ''' These fields are overwritten by the report functions as they walk grid rows or records, so
    ''' after a call they hold the values from the last row or record processed.
    ''' </summary>
    Dim NroFabricacao As String = ""
    Dim IE As String = ""
    Dim DataMovimento As String = ""
    Dim DataMovimentoAte As String = ""
    Dim SeqRecepcao As String = ""
    ''' <summary>
    ''' Written only by GerarMapaContabil for SP; the value from the last result row decides the
    ''' tOutro and t07 header labels after the loop.
    ''' </summary>
    Dim Cab As String = ""
#Region "Recupera flagsTributárias"

#End Region

#Region "Relatórios"

#Region "ImprimeFitaDetalhe"
    ''' <summary>
    ''' Parses the register lines of the single selected grid row into detail rows (ECF "1"), then
    ''' appends one summary row per distinct E21 description (ECF "2") and one per distinct E13 code
    ''' (ECF "3"). All of them go into one table for rptCen11. Records are read in SeqRegistro
    ''' order, and later records depend on values kept from earlier ones.
    ''' </summary>
    Public Function ImprimeFitaDetalhe(ByRef lblStatusProgressBar As ToolStripProgressBar) As Boolean

        ' marca, modelo and Aliq are parallel arrays grown together by each E14 record, so index n
        ' in all three belongs to the same record.
        Dim marca() As String = Nothing, modelo() As String = Nothing
        ' Totalizador and Vl_Tot are parallel: a code read from an E13 record and its running
        ' total, stored as text.
        Dim Totalizador() As String = Nothing, Aliq() As String = Nothing, Vl_Tot() As String = Nothing

        ' TModelo and Base are parallel: a description read from an E21 record and its running
        ' total, stored as text.
        Dim TModelo() As String = Nothing, Base() As String = Nothing

        Dim Iconf As Integer

        Dim xRegistro As String
        Dim xData As String, xhora As String
        Dim xGrandeTotal As String
        Dim xTIni As String, xTFin As String, xRCoo As String
        Dim xCDC As String, xIcm As String, xISS As String, xNroFab As String
        Dim xValor As String, xQtde As String, xAliq As String, xVlAliq As String, xISentos As String
        Dim sn_Encontrou As Boolean
        Dim xOperacoesNaoFiscais As String, xValorOpNFis As String
        Dim rw As ZALSALIX_Relatorios.ZALSALIX_relatorioRow

        ' Opened before the Try, so a failure to open is not caught by the handlers below and
        ' reaches the caller.
        If DB.State = ConnectionState.Open Then DB.Close()
        Me.DB.ConnectionString = My.Settings.ConnectionStringDB
        Me.cmd.Connection = Me.DB
        If DB.State = ConnectionState.Closed Then DB.Open()

        ' Namespace is set to match what the report expects for this table.
        Dim oTabelaX11 As New ZALSALIX_Relatorios.ZALSALIX_relatorioDataTable
        oTabelaX11.Namespace = "Relatorio"

        Dim xmarcalaser As String = ""
        Dim xmodelolaser As String = ""

        Try

            ' Maximum is sized to the grid's row count, and the bar is hidden again in Finally
            ' whatever the outcome.
            lblStatusProgressBar.Maximum = DataGridView1.Rows.Count
            lblStatusProgressBar.Value = 0
            lblStatusProgressBar.Visible = True

            ' SelectedRows.Item(0) needs a selected row; with none, the exception goes to the
            ' generic Catch and the function returns False.
            NroFabricacao = DataGridView1.SelectedRows.Item(0).Cells("NroFabricacao").Value.ToString.Trim
            DataMovimento = DataGridView1.SelectedRows.Item(0).Cells("DataMovimento").Value.ToString.Trim
            DataMovimentoAte = DataGridView1.SelectedRows.Item(0).Cells("DataMovimentoAte").Value.ToString.Trim

            ' Resets every parsed value so nothing from a previous report call survives into this
            ' one.
            xmarcalaser = ""
            xmodelolaser = ""
            IE = ""
            xData = ""
            xhora = ""
            xGrandeTotal = ""
            xIcm = ""
            xValor = ""
            xCDC = ""
            xTIni = ""
            xTFin = ""
            xRCoo = ""
            xISS = ""
            xNroFab = ""
            xQtde = ""
            xAliq = ""
            xVlAliq = ""
            xISentos = ""
            xOperacoesNaoFiscais = ""
            xValorOpNFis = ""
            ' Each array starts with one empty slot at index 0, so real entries start at index 1
            ' and the output loops below start at 1.
            ReDim TModelo(0)
            ReDim Base(0)
            ReDim Totalizador(0)
            ReDim Vl_Tot(0)
            ReDim marca(0)
            ReDim Preserve modelo(0)
            ReDim Preserve Aliq(0)

            ' Pulls every register line of one reception, ordered by SeqRegistro, because the
            ' parse below relies on E14 records arriving before the E15 records that look them up.
            SQL = "select registro from RFDRegistros (nolock)"
            SQL = SQL & " where Identificacao = ?"
            SQL = SQL & " and NroFabricacao = ?"
            SQL = SQL & " and modelo = ?"
            SQL = SQL & " and DataMovimento = ?"
            SQL = SQL & " and DataMovimentoAte = ?"
            SQL = SQL & " and SeqRecepcao   = ?"
            SQL = SQL & " order by SeqRegistro"
            cmd.Parameters.Clear()
            ' The six values must stay in the same order as the six placeholders above:
            ' Identificacao, NroFabricacao, model, both dates, SeqRecepcao.
            cmd.Parameters.AddWithValue("?", Identificacao)
            cmd.Parameters.AddWithValue("?", NroFabricacao)
            ' Column 0 of the selected row supplies the model, and column 5 below supplies
            ' SeqRecepcao, both by position rather than by name.
            cmd.Parameters.AddWithValue("?", DataGridView1.SelectedRows.Item(0).Cells(0).Value.ToString.Trim)
            ' CDate reads the grid text with the current culture and Format rewrites it as
            ' yyyy/MM/dd for the comparison in the query.
            cmd.Parameters.AddWithValue("?", Format(CDate(DataMovimento), "yyyy/MM/dd"))
            cmd.Parameters.AddWithValue("?", Format(CDate(DataMovimentoAte), "yyyy/MM/dd"))
            cmd.Parameters.AddWithValue("?", Funcoes.SQLDecimal(DataGridView1.SelectedRows.Item(0).Cells(5).Value.ToString.Trim))
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ' Parameters can be cleared once ExecuteReader has returned; the open reader does not
            ' need them.
            cmd.Parameters.Clear()
            Do While RS.Read
                ' Mid is 1-based: Mid(x, 32, 20) takes characters 32 through 51. The first three
                ' characters pick the record type.
                xRegistro = RS.Item("Registro").trim
                If Left(xRegistro, 3) = "E01" Then
                    ' The two values kept here go only to the Marca and Modelo header fields of
                    ' the report.
                    xmarcalaser = Mid(xRegistro, 32, 20)
                    xmodelolaser = Mid(xRegistro, 52, 20)
                ElseIf Left(xRegistro, 3) = "E02" Then
                    ' IE is a class field, so the value from the last E02 record read is the one
                    ' printed in the header.
                    IE = Mid(xRegistro, 59, 14)
                ElseIf Left(xRegistro, 3) = "E12" Then
                    ' Builds "yyyy/MM/dd HH:mm" text from characters 73-84 so CDate can parse it
                    ' later for each output row.
                    xData = Mid(xRegistro, 73, 4) & "/" & Mid(xRegistro, 77, 2) & "/" & Mid(xRegistro, 79, 2)
                    xhora = Mid(xRegistro, 81, 2) & ":" & Mid(xRegistro, 83, 2)
                    xData = xData & " " & xhora
                    ' Fixed-width amounts carry two implied decimals: "00000000012345" gives Val
                    ' 12345, divided by 100 is 123.45. Format then writes the current culture's
                    ' decimal separator.
                    xGrandeTotal = Format(Val(Mid(xRegistro, 87, 14)) / 100, "##########0.00")
                ElseIf Left(xRegistro, 3) = "E13" Then
                    ' E13 amounts are summed per code; a code not yet seen gets a new slot at the
                    ' end of both arrays.
                    xRCoo = Mid(xRegistro, 53, 7)
                    xValor = Format(Val(Mid(xRegistro, 60, 13)) / 100, "#########0.00")
                    sn_Encontrou = False
                    ' Linear search by upper-cased code; on a hit Iconf is left at the matching
                    ' index for the update below.
                    For Iconf = 0 To UBound(Totalizador)
                        If Totalizador(Iconf) = UCase(xRCoo) Then
                            sn_Encontrou = True
                            Exit For
                        End If
                    Next
                    ' Grows both arrays by one and points Iconf at the new last index, so the
                    ' assignment below fills a fresh slot.
                    If Not sn_Encontrou Then
                        ReDim Preserve Totalizador(UBound(Totalizador) + 1)
                        ReDim Preserve Vl_Tot(UBound(Vl_Tot) + 1)
                        Iconf = UBound(Totalizador)
                        Totalizador(Iconf) = "0,00"
                        Vl_Tot(Iconf) = "0,00"
                    End If
                    Totalizador(Iconf) = UCase(xRCoo)
                    ' Vl_Tot holds text. The Double sum is stored back through implicit
                    ' conversion, which may use a comma separator, so both sides swap "," for "."
                    ' before Val: "12,34" plus "0,66" gives 13, stored as "13".
                    Vl_Tot(Iconf) = Val(Vl_Tot(Iconf).Replace(",", ".")) + Val(xValor.Replace(",", "."))
                ElseIf Left(xRegistro, 3) = "E14" Then
                    ' Appends one entry to all three parallel arrays at the same new index, keyed
                    ' by characters 53-58.
                    ReDim Preserve marca(UBound(marca) + 1)
                    ReDim Preserve modelo(UBound(modelo) + 1)
                    ReDim Preserve Aliq(UBound(Aliq) + 1)
                    marca(UBound(marca)) = Mid(xRegistro, 53, 6)
                    modelo(UBound(modelo)) = Mid(xRegistro, 178, 14)
                    ' Same two-implied-decimal rule as above, read from characters 109-122.
                    Aliq(UBound(Aliq)) = Format(Val(Mid(xRegistro, 109, 14)) / 100, "##########0.00")
                ElseIf Left(xRegistro, 3) = "E15" Then
                    ' Each E15 record becomes one detail row. Values from E01, E12 and E14 are
                    ' taken as they stand at this point in the read order.
                    xCDC = Mid(xRegistro, 47, 6)

                    xTIni = Mid(xRegistro, 53, 6)
                    xTFin = ""
                    xIcm = ""
                    ' Finds the E14 entry whose key is numerically equal to characters 47-52, so
                    ' "000012" matches "12". When nothing matches, xTFin and xIcm stay empty.
                    For Iconf = 0 To UBound(marca)
                        If Val(marca(Iconf)) = Val(xCDC) Then
                            xTFin = modelo(Iconf)
                            xIcm = Aliq(Iconf)
                            Exit For
                        End If
                    Next
                    xISS = Mid(xRegistro, 59, 3)
                    xNroFab = Mid(xRegistro, 76, 30)
                    ' Quantity has three implied decimals: "0001500" gives 1500 / 1000 = 1.500.
                    xQtde = Format(Val(Mid(xRegistro, 176, 7)) / 1000, "##0.000")
                    xAliq = Mid(xRegistro, 183, 3)
                    ' Characters 186-193 with two implied decimals: "00001990" gives 19.90.
                    xVlAliq = Format(Val(Mid(xRegistro, 186, 8)) / 100, "####0.00")
                    xISentos = Format(Val(Mid(xRegistro, 210, 14)) / 100, "##########0.00")
                    ' Reuses xRCoo for characters 224-230 of this record; the E13 value it held
                    ' before is already stored in Totalizador.
                    xRCoo = Mid(xRegistro, 224, 7)

                    ' Several report columns are filled from parsed fields under different names,
                    ' for example Inicial gets xCDC and Final gets xTIni. Any change must keep the
                    ' report's expectations for each column.
                    rw = oTabelaX11.NewRow
                    rw.ECF = "1"
                    rw.DataMovimento = Format(CDate(DataMovimento), "yyyy/MM/dd")
                    ' The date column is written only after an E12 record has been read; otherwise
                    ' it is left unset for this row.
                    If xData.Length <> 0 Then rw.data = Format(CDate(xData), "yyyy/MM/dd HH:mm:ss")
                    rw.valor = Val(xGrandeTotal.Replace(",", "."))
                    rw.Inicial = xCDC
                    rw.Final = xTIni
                    rw.Identificacao = xTFin
                    ' CShort and CDec throw on non-numeric text, which sends the whole report to
                    ' the generic Catch.
                    rw.QtdeRegistros = CShort(xISS)
                    rw.Microcomputador = xNroFab
                    rw.qtde = CDec(xQtde)
                    rw.valuni = CDec(xVlAliq)
                    rw.valor2 = CDec(xISentos)
                    rw.modelo = xAliq
                    rw.Totalizador = xRCoo
                    oTabelaX11.Rows.Add(rw)

                ElseIf Left(xRegistro, 3) = "E21" Then
                    ' E21 descriptions from characters 65-79 are summed the same way as the E13
                    ' codes, in TModelo and Base.
                    xOperacoesNaoFiscais = Mid(xRegistro, 65, 15)
                    xValorOpNFis = Format(Val(Mid(xRegistro, 80, 13)) / 100, "#########0.00")
                    sn_Encontrou = False
                    For Iconf = 0 To UBound(TModelo)
                        If TModelo(Iconf) = UCase(xOperacoesNaoFiscais) Then
                            sn_Encontrou = True
                            Exit For
                        End If
                    Next
                    ' Only Base is seeded with "0,00"; TModelo gets its value on the next line,
                    ' before anything reads it.
                    If Not sn_Encontrou Then
                        ReDim Preserve TModelo(UBound(TModelo) + 1)
                        ReDim Preserve Base(UBound(Base) + 1)
                        Iconf = UBound(TModelo)
                        Base(Iconf) = "0,00"
                    End If
                    TModelo(Iconf) = UCase(xOperacoesNaoFiscais)
                    ' The comma-to-period swap lets Val read a total stored under a comma-decimal
                    ' culture, as for Vl_Tot above.
                    Base(Iconf) = Val(Base(Iconf).Replace(",", ".")) + Val(xValorOpNFis.Replace(",", "."))
                End If
            Loop
            RS.Close()

            ' Starts at 1 to skip the placeholder slot. Each distinct E21 description becomes one
            ' ECF "2" row, with its total in valor2 and the description in Microcomputador.
            For i = 1 To UBound(TModelo)
                rw = oTabelaX11.NewRow
                rw.ECF = "2"
                rw.DataMovimento = Format(CDate(DataMovimento), "yyyy/MM/dd")
                If xData.Length <> 0 Then rw.data = Format(CDate(xData), "yyyy/MM/dd HH:mm:ss")
                rw.valor = Val(xGrandeTotal.Replace(",", "."))
                rw.Inicial = ""
                rw.Final = ""
                ' xTFin is whatever the last E15 lookup left, so every summary row carries that
                ' same value.
                rw.Identificacao = xTFin
                rw.QtdeRegistros = 0
                rw.Microcomputador = TModelo(i)
                rw.qtde = 0
                rw.valuni = 0
                rw.valor2 = CDec(Val(Base(i).Replace(",", ".")))
                rw.modelo = ""
                rw.Totalizador = ""
                oTabelaX11.Rows.Add(rw)
            Next

            ' Each distinct E13 code becomes one ECF "3" row, again skipping slot 0.
            For i = 1 To UBound(Totalizador)
                rw = oTabelaX11.NewRow
                rw.ECF = "3"
                rw.DataMovimento = Format(CDate(DataMovimento), "yyyy/MM/dd")
                If xData.Length <> 0 Then rw.data = Format(CDate(xData), "yyyy/MM/dd HH:mm:ss")
                rw.valor = Val(xGrandeTotal.Replace(",", "."))
                rw.Inicial = ""
                rw.Final = ""
                rw.Identificacao = xTFin
                rw.QtdeRegistros = 0
                rw.Microcomputador = Totalizador(i)
                rw.qtde = 0
                rw.valuni = 0
                rw.valor2 = CDec(Val(Vl_Tot(i).Replace(",", ".")))
                rw.modelo = ""
                rw.Totalizador = ""
                oTabelaX11.Rows.Add(rw)
            Next

            ' The data is fully in memory by now, so the connection is closed before the viewer
            ' opens.
            If DB.State = ConnectionState.Open Then DB.Close()

            Dim X11 As New DataTable("Tabela")
            ' The variable now refers to the typed table itself; the DataTable created on the line
            ' above is discarded.
            X11 = oTabelaX11

            Dim oTab11 As New rptCen11
            oTab11.SetDataSource(X11)
            ' Each value is wrapped in single quotes so the Crystal formula is a string literal.
            ' Only NomeCaixaEntrada has its apostrophes stripped.
            oTab11.DataDefinition.FormulaFields("NomeContribuinte").Text = "'" & NomeCaixaEntrada.Replace("'", "") & "'"
            oTab11.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & Identificacao & "'"
            oTab11.DataDefinition.FormulaFields("IE").Text = "'" & IE & "'"
            oTab11.DataDefinition.FormulaFields("NroFabricacao").Text = "'" & NroFabricacao & "'"
            oTab11.DataDefinition.FormulaFields("Marca").Text = "'" & xmarcalaser & "'"
            oTab11.DataDefinition.FormulaFields("Modelo").Text = "'" & xmodelolaser & "'"

            ' The function goes on to return True only after ShowDialog returns.
            Dim rptViewer As New TorreNo.rptViewer
            rptViewer.rptDocument = oTab11
            rptViewer.ShowDialog()

        Catch ex As OleDbException
            ' Exit Function skips the True assignment, so the caller gets False; Finally still
            ' runs first.
            MsgBox("Aviso do Banco de Dados: " & ex.Message, vbCritical, "MENSAGEM")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM")
            Exit Function
        Finally
            ' Runs on success, on error and on Exit Function: it hides the bar, closes any open
            ' reader and closes the connection.
            lblStatusProgressBar.Visible = False
            If RS IsNot Nothing AndAlso Not RS.IsClosed Then RS.Close()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        ' Reached only when the Try block finished without an exception.
        ImprimeFitaDetalhe = True

    End Function
#End Region

#Region "ImprimeRelItensVendidos"
    ''' <summary>
    ''' For every grid row passed in, copies the E15 records of that reception into temp table #item
    ''' and the E14 records into #canc. Items whose COO has a cancelled E14 record are flagged, then
    ''' everything is appended to one table for rptECF_ItensVendidos. The temp tables live only in
    ''' this connection's session, so DB stays open across all the commands of one row.
    ''' </summary>
    Public Function ImprimeRelItensVendidos(ByRef DataGridView1 As DataGridView, ByRef lblStatusProgressBar As ToolStripProgressBar) As Boolean
        Dim rw As ZALSALIX_Relatorios.ZALSALIX_ItensVendidosRow
        Dim oTabelaItens As ZALSALIX_Relatorios.ZALSALIX_ItensVendidosDataTable
        Dim i As Integer
        Dim CamposItem As String, CamposCanc As String

        ' Opened before the Try, so a failure here reaches the caller instead of the message box.
        If DB.State = ConnectionState.Open Then DB.Close()
        Me.DB.ConnectionString = My.Settings.ConnectionStringDB
        Me.cmd.Connection = Me.DB
        If DB.State = ConnectionState.Closed Then DB.Open()

        oTabelaItens = New ZALSALIX_Relatorios.ZALSALIX_ItensVendidosDataTable
        oTabelaItens.Namespace = "ItensVendidos"

        Try
            lblStatusProgressBar.Maximum = DataGridView1.Rows.Count
            lblStatusProgressBar.Value = 0
            lblStatusProgressBar.Visible = True

            ' Processes every row of the grid, not just the selected ones.
            For i = 0 To DataGridView1.Rows.Count - 1
                ' Scrolls the grid to the row being processed; DoEvents lets the window repaint
                ' during the long loop.
                DataGridView1.FirstDisplayedScrollingRowIndex = i
                Application.DoEvents()

                ' Cells are read by column name, so the grid must have NroFabricacao,
                ' DataMovimento, DataMovimentoAte and SeqRecepcao columns.
                NroFabricacao = DataGridView1.Rows(i).Cells("NroFabricacao").Value.ToString.Trim
                DataMovimento = DataGridView1.Rows(i).Cells("DataMovimento").Value.ToString.Trim
                DataMovimentoAte = DataGridView1.Rows(i).Cells("DataMovimentoAte").Value.ToString.Trim
                SeqRecepcao = DataGridView1.Rows(i).Cells("SeqRecepcao").Value.ToString.Trim

                ' One column list serves both the empty SELECT INTO and the INSERT ... SELECT
                ' below, so the temp table's shape always matches the inserted rows.
                CamposItem = "NroFabricacao" & vbTab & "= r.NroFabricacao,"
                CamposItem += vbTab & vbTab & "DataMovimento" & vbTab & "= r.DataMovimento,"
                CamposItem += vbTab & vbTab & "SeqRecepcao" & vbTab & vbTab & "= r.SeqRecepcao,"
                ' SQL substring is 1-based like Mid: substring(r.Registro, 224, 7) takes
                ' characters 224-230.
                CamposItem += vbTab & vbTab & "Totalizador" & vbTab & vbTab & "= ltrim(rtrim(substring(r.Registro, 224, 7))),"
                CamposItem += vbTab & vbTab & "COO" & vbTab & vbTab & vbTab & vbTab & "= substring(r.Registro, 47, 6),"
                CamposItem += vbTab & vbTab & "Produto" & vbTab & vbTab & vbTab & "= ltrim(rtrim(substring(r.Registro, 62, 14))),"
                CamposItem += vbTab & vbTab & "Descricao" & vbTab & vbTab & "= substring(r.Registro, 76, 100),"
                CamposItem += vbTab & vbTab & "SequencialItem" & vbTab & "= substring(r.Registro, 59,3),"
                ' Character 266 picks the scale: "0001500" is 1.500 when it is '3' and 15.000
                ' otherwise. Qtde_Canc uses the same rule on characters 232-238.
                CamposItem += vbTab & vbTab & "Qtde" & vbTab & vbTab & vbTab & "= convert(decimal(9,3), convert(float, substring(r.Registro, 176, 7)) / case when substring(r.Registro, 266, 1) = '3' then 1000 else 100 end),"
                CamposItem += vbTab & vbTab & "Qtde_Canc" & vbTab & vbTab & "= convert(decimal(9,3), convert(float, substring(r.Registro, 232, 7)) / case when substring(r.Registro, 266, 1) = '3' then 1000 else 100 end),"
                ' Falls back to 'UN' when characters 183-185 are blank.
                CamposItem += vbTab & vbTab & "Unidade" & vbTab & vbTab & vbTab & "= ltrim(rtrim(case when len(rtrim(substring(Registro, 183, 3))) <> 0 then substring(Registro, 183, 3) else 'UN' end)),"
                ' Two implied decimals: "00000000001990" becomes 19.90.
                CamposItem += vbTab & vbTab & "ValorItem" & vbTab & vbTab & "= convert(decimal(12,2), convert(float, substring(r.Registro, 210, 14)) / 100),"
                ' Starts as the raw character 231; the UPDATE below may overwrite it with 'S'.
                CamposItem += "        IndicadorCancel = substring(r.Registro, 231, 1)"

                cmd.Parameters.Clear()
                ' WHERE 1 = 0 makes SELECT INTO create an empty #item with the column types of the
                ' expressions, without copying any row.
                SQL = "SELECT" & vbTab & CamposItem
                SQL += " INTO" & vbTab & "#item"
                SQL += " FROM" & vbTab & "RFDRegistros r WITH (NOLOCK)"
                SQL += " WHERE" & vbTab & "1 = 0"
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                SQL = "INSERT INTO" & vbTab & "#item"
                SQL += " SELECT" & vbTab & CamposItem
                SQL += " FROM" & vbTab & "RFDRegistros r WITH (NOLOCK)"
                ' Placeholders are bound in this order: Identificacao, NroFabricacao,
                ' DataMovimento, DataMovimentoAte, SeqRecepcao. The dates use yyyy-MM-dd here.
                SQL += " WHERE" & vbTab & "r.Identificacao" & vbTab & vbTab & "= ?"
                SQL += " AND    r.Modelo" & vbTab & vbTab & vbTab & "='ECF'"
                SQL += " AND    r.NroFabricacao" & vbTab & vbTab & "= ?"
                SQL += " AND    r.DataMovimento" & vbTab & vbTab & "= ?"
                SQL += " AND    r.DataMovimentoAte" & vbTab & "= ?"
                SQL += " AND    r.SeqRecepcao" & vbTab & vbTab & "= ?"
                ' Only E15 records go into #item; the E14 records go into #canc below.
                SQL += " AND    r.Tipo" & vbTab & vbTab & vbTab & vbTab & "='E15'"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("?", Identificacao)
                cmd.Parameters.AddWithValue("?", NroFabricacao)
                cmd.Parameters.AddWithValue("?", Format(CDate(DataMovimento), "yyyy-MM-dd"))
                cmd.Parameters.AddWithValue("?", Format(CDate(DataMovimentoAte), "yyyy-MM-dd"))
                cmd.Parameters.AddWithValue("?", SeqRecepcao)
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                CamposCanc = "NroFabricacao" & vbTab & "= r.NroFabricacao,"
                CamposCanc += vbTab & vbTab & "DataMovimento" & vbTab & "= r.DataMovimento,"
                CamposCanc += vbTab & vbTab & "SeqRecepcao" & vbTab & vbTab & "= r.SeqRecepcao,"
                ' In E14 records the COO sits at characters 53-58, and the cancel indicator at
                ' character 123.
                CamposCanc += vbTab & vbTab & "COO" & vbTab & "= substring(Registro, 53, 6),"
                CamposCanc += vbTab & vbTab & "IndicadorCancel" & vbTab & "= substring(Registro, 123, 1)"

                SQL = "SELECT" & vbTab & CamposCanc
                SQL += " INTO" & vbTab & "#canc"
                SQL += " FROM" & vbTab & "RFDRegistros r with (nolock)"
                SQL += " WHERE" & vbTab & "1 = 0"
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                ' Same five parameters in the same order as the #item insert, but filtering on E14
                ' records.
                SQL = "INSERT INTO" & vbTab & "#canc"
                SQL += " SELECT" & vbTab & CamposCanc
                SQL += " FROM" & vbTab & "RFDRegistros r with (nolock)"
                SQL += " WHERE" & vbTab & "r.Identificacao" & vbTab & vbTab & "= ?"
                SQL += " AND" & vbTab & "r.Modelo" & vbTab & vbTab & vbTab & "= 'ECF'"
                SQL += " AND" & vbTab & "r.NroFabricacao" & vbTab & vbTab & "= ?"
                SQL += " AND    r.DataMovimento" & vbTab & vbTab & "= ?"
                SQL += " AND    r.DataMovimentoAte" & vbTab & "= ?"
                SQL += " AND" & vbTab & "r.SeqRecepcao" & vbTab & vbTab & "= ?"
                SQL += " AND" & vbTab & "r.Tipo" & vbTab & vbTab & vbTab & vbTab & "= 'E14'"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("?", Identificacao)
                cmd.Parameters.AddWithValue("?", NroFabricacao)
                cmd.Parameters.AddWithValue("?", Format(CDate(DataMovimento), "yyyy-MM-dd"))
                cmd.Parameters.AddWithValue("?", Format(CDate(DataMovimentoAte), "yyyy-MM-dd"))
                cmd.Parameters.AddWithValue("?", SeqRecepcao)
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                ' Any item whose COO matches a #canc row flagged 'S' for the same ECF, date and
                ' reception is flagged 'S' too. Other items keep their raw indicator.
                SQL = "UPDATE   #item"
                SQL += " SET    IndicadorCancel = 'S'"
                SQL += " FROM   #canc"
                SQL += " WHERE  #item.NroFabricacao" & vbTab & vbTab & "= #canc.NroFabricacao"
                SQL += " AND    #item.DataMovimento" & vbTab & vbTab & "= #canc.DataMovimento"
                SQL += " AND    #item.SeqRecepcao" & vbTab & vbTab & "= #canc.SeqRecepcao"
                SQL += " AND    #item.COO" & vbTab & vbTab & vbTab & vbTab & "= #canc.COO"
                SQL += " AND    #canc.IndicadorCancel" & vbTab & "= 'S'"
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                ' Reads the finished #item back and converts each column into the typed row,
                ' formatting the date as dd-MM-yyyy for display.
                SQL = "SELECT * FROM #item"
                cmd.CommandText = SQL
                RS = cmd.ExecuteReader
                Do While RS.Read
                    rw = oTabelaItens.NewRow
                    rw.NroFabricacao = RS("NroFabricacao").ToString.Trim
                    rw.DataMovimento = Format(CDate(RS("DataMovimento").ToString.Trim), "dd-MM-yyyy")
                    rw.SeqRecepcao = RS("SeqRecepcao").ToString.Trim
                    rw.Totalizador = RS("Totalizador").ToString.Trim
                    rw.COO = RS("COO").ToString.Trim
                    rw.Produto = RS("Produto").ToString.Trim
                    rw.Descricao = RS("Descricao").ToString.Trim
                    rw.SequencialItem = RS("SequencialItem").ToString.Trim
                    ' CDec on the text of a decimal column parses it under the current culture,
                    ' which produced that text.
                    rw.Qtde = CDec(RS("Qtde").ToString.Trim)
                    rw.Qtde_Canc = CDec(RS("Qtde_Canc").ToString.Trim)
                    rw.Unidade = RS("Unidade").ToString.Trim
                    rw.ValorItem = CDec(RS("ValorItem").ToString.Trim)
                    rw.IndicadorCancel = RS("IndicadorCancel").ToString.Trim
                    oTabelaItens.Rows.Add(rw)
                Loop
                RS.Close()

                ' Both temp tables are dropped so that the SELECT INTO for the next grid row can
                ' create them again; SELECT INTO fails if the table already exists.
                SQL = "DROP TABLE #item"
                SQL += " DROP TABLE #canc"
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            Next

            ' The loop is done and all rows are in memory, so the connection is closed before the
            ' report is shown.
            If DB.State = ConnectionState.Open Then DB.Close()

            Dim Itens As New DataTable("Tabela")
            Itens = oTabelaItens

            Dim oItens As New rptECF_ItensVendidos
            oItens.SetDataSource(Itens)
            ' This report gets an empty string literal in its CaixaEntrada field.
            oItens.DataDefinition.FormulaFields("CaixaEntrada").Text = "''"

            Dim oViewer As New TorreNo.rptViewer
            oViewer.rptDocument = oItens
            oViewer.ShowDialog()

        Catch ex As OleDbException
            ' Exit Function leaves the return value False; Finally hides the bar and closes the
            ' reader and connection.
            MsgBox("Aviso do Banco de Dados: " & ex.Message, vbCritical, "MENSAGEM")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM")
            Exit Function
        Finally
            lblStatusProgressBar.Visible = False
            If RS IsNot Nothing AndAlso Not RS.IsClosed Then RS.Close()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        ' Reached only after the report was shown without an exception.
        ImprimeRelItensVendidos = True

    End Function
#End Region

#Region "ImprimeRelOperacoesNaoFiscais"
    ''' <summary>
    ''' Runs PrRFDFaturamentoECF for a date range and groups its rows twice in memory. First it
    ''' groups by ECF and day, splitting values into recarga and cupom columns. Then it groups by
    ''' ECF alone for a subreport. Competência is taken from the month and year of DataDe.
    ''' </summary>
    Public Function ImprimeRelOperacoesNaoFiscais(ByRef lblStatusProgressBar As ToolStripProgressBar, ByRef lblStatus As ToolStripStatusLabel, ByVal DataDe As String, ByVal DataAte As String) As Boolean
        Dim Ano As String
        ' CDate parses DataDe with the current culture, and Mes and Ano go into the Competencia
        ' formula as MM/yyyy.
        Dim Mes As String = Format(CDate(DataDe), "MM")
        Ano = Format(CDate(DataDe), "yyyy")

        Dim dsOperacoes As DataSet, dsSub As DataSet
        Dim rw As ZALSALIX_Relatorios.ZALSALIX_OperacoesNaoFiscaisRow
        Dim rwSub As ZALSALIX_Relatorios.ZALSALIX_OperacoesNaoFiscaisSUBRow
        Dim oRelatorio As rptECF_OperacoesNaoFiscais
        Dim oRelatorioSub As rptECF_OperacoesNaoFiscaisSUB
        Dim oViewer As TorreNo.rptViewer
        Dim oTabela As ZALSALIX_Relatorios.ZALSALIX_OperacoesNaoFiscaisDataTable
        Dim oTabelaSub As ZALSALIX_Relatorios.ZALSALIX_OperacoesNaoFiscaisSUBDataTable
        Dim i As Integer, iOp As Integer, iSub As Integer

        Try
            ' Unlike the other functions, opening happens inside the Try, so a connection failure
            ' is shown in the message box.
            If DB.State = ConnectionState.Open Then DB.Close()
            Me.DB.ConnectionString = My.Settings.ConnectionStringDB
            Me.cmd.Connection = Me.DB
            If DB.State = ConnectionState.Closed Then DB.Open()

            oTabela = New ZALSALIX_Relatorios.ZALSALIX_OperacoesNaoFiscaisDataTable
            oTabela.Namespace = "OperacoesNaoFiscais"

            ' @Funcao is written straight into the text through Funcoes.aspas, while the other
            ' three values are bound to positional placeholders in the order Identificacao,
            ' DataInicio, DataFinal.
            SQL = "EXEC PrRFDFaturamentoECF "
            SQL = SQL & " @Funcao = " & Funcoes.aspas("O") & ","
            SQL = SQL & " @Identificacao = ?,"
            SQL = SQL & " @DataInicio = ?,"
            SQL = SQL & " @DataFinal = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", Identificacao)
            cmd.Parameters.AddWithValue("?", Format(CDate(DataDe), "yyyy-MM-dd"))
            cmd.Parameters.AddWithValue("?", Format(CDate(DataAte), "yyyy-MM-dd"))
            ' 0 removes the time limit for this procedure. The shared cmd keeps that setting for
            ' any later call on this instance.
            cmd.CommandTimeout = 0
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            cmd.Parameters.Clear()

            ' The status label is shown only when the procedure returned rows; DoEvents lets it
            ' paint before the loop starts.
            If RS.HasRows Then
                lblStatus.Text = "Processando as ECFs..."
                lblStatus.Visible = True
                Application.DoEvents()
            End If

            Do While RS.Read
                ' Linear search for an existing row with the same ECF and the same day, formatted
                ' as dd/MM/yyyy. Both sides use that format, so the comparison is consistent.
                For i = 0 To oTabela.Rows.Count - 1
                    If oTabela.Rows(i)("NroFabricacao").ToString.Trim = RS("NroFabricacao").ToString.Trim And oTabela.Rows(i)("DataMovimento").ToString.Trim = Format(CDate(RS("DataMovimento").ToString.Trim), "dd/MM/yyyy") Then
                        ' A Tipo containing "Recarga" adds to the recarga columns; any other Tipo
                        ' adds to the cupom columns. Valor and Cancelado are added in both cases.
                        If RS("Tipo").ToString.Trim.Contains("Recarga") Then
                            oTabela.Rows(i)("Vl_RecargaCelular") = Funcoes.MyVal(CStr(oTabela.Rows(i)("Vl_RecargaCelular"))) + Funcoes.MyVal(RS("Valor").ToString.Trim)
                            oTabela.Rows(i)("Vl_RecargaCelularCanc") = Funcoes.MyVal(CStr(oTabela.Rows(i)("Vl_RecargaCelularCanc"))) + Funcoes.MyVal(RS("Cancelado").ToString.Trim)
                        ElseIf Not RS("Tipo").ToString.Trim.Contains("Recarga") Then
                            oTabela.Rows(i)("Vl_CupomFiscal") = Funcoes.MyVal(CStr(oTabela.Rows(i)("Vl_CupomFiscal"))) + Funcoes.MyVal(RS("Valor").ToString.Trim)
                            oTabela.Rows(i)("Vl_CupomFiscalCanc") = Funcoes.MyVal(CStr(oTabela.Rows(i)("Vl_CupomFiscalCanc"))) + Funcoes.MyVal(RS("Cancelado").ToString.Trim)
                        End If
                        ' Vl_Total sums Valor across both kinds, but not Cancelado.
                        oTabela.Rows(i)("Vl_Total") = Funcoes.MyVal(CStr(oTabela.Rows(i)("Vl_Total"))) + Funcoes.MyVal(RS("Valor").ToString.Trim)
                        ' Continue Do moves to the next reader row, so the new-row code below runs
                        ' only when no match was found.
                        Continue Do
                    End If
                Next

                ' First row for this ECF and day; PDV is taken from this first row only.
                rw = oTabela.NewRow
                rw.NroFabricacao = RS("NroFabricacao").ToString.Trim
                rw.DataMovimento = Format(CDate(RS("DataMovimento").ToString.Trim), "dd/MM/yyyy")
                rw.PDV = RS("PDV").ToString.Trim
                If RS("Tipo").ToString.Trim.Contains("Recarga") Then
                    ' Only the pair of columns matching Tipo is set; the other pair keeps the
                    ' typed table's default.
                    rw.Vl_RecargaCelular = CDec(RS("Valor").ToString.Trim)
                    rw.Vl_RecargaCelularCanc = CDec(RS("Cancelado").ToString.Trim)
                ElseIf Not RS("Tipo").ToString.Trim.Contains("Recarga") Then
                    rw.Vl_CupomFiscal = CDec(Funcoes.MyVal(RS("Valor").ToString.Trim))
                    rw.Vl_CupomFiscalCanc = CDec(RS("Cancelado").ToString.Trim)
                End If
                rw.Vl_Total = CDec(Funcoes.MyVal(RS("Valor").ToString.Trim))
                oTabela.Rows.Add(rw)
            Loop
            RS.Close()

            ' Second pass: one subreport row per NroFabricacao, summing all its daily rows.
            oTabelaSub = New ZALSALIX_Relatorios.ZALSALIX_OperacoesNaoFiscaisSUBDataTable
            oTabelaSub.Namespace = "OperacoesNaoFiscaisSUB"

            For iOp = 0 To oTabela.Rows.Count - 1
                ' Linear search by NroFabricacao only, so different days of the same ECF fall into
                ' one sub row.
                For iSub = 0 To oTabelaSub.Rows.Count - 1
                    If oTabelaSub.Rows(iSub)("NroFabricacao").ToString.Trim = oTabela.Rows(iOp)("NroFabricacao").ToString.Trim Then
                        oTabelaSub.Rows(iSub)("Vl_RecargaCelular") = Funcoes.MyVal(CStr(oTabelaSub.Rows(iSub)("Vl_RecargaCelular"))) + Funcoes.MyVal(CStr(oTabela.Rows(iOp)("Vl_RecargaCelular")))
                        oTabelaSub.Rows(iSub)("Vl_CupomFiscal") = Funcoes.MyVal(CStr(oTabelaSub.Rows(iSub)("Vl_CupomFiscal"))) + Funcoes.MyVal(CStr(oTabela.Rows(iOp)("Vl_CupomFiscal")))
                        oTabelaSub.Rows(iSub)("Vl_RecargaCelularCanc") = Funcoes.MyVal(CStr(oTabelaSub.Rows(iSub)("Vl_RecargaCelularCanc"))) + Funcoes.MyVal(CStr(oTabela.Rows(iOp)("Vl_RecargaCelularCanc")))
                        oTabelaSub.Rows(iSub)("Vl_CupomFiscalCanc") = Funcoes.MyVal(CStr(oTabelaSub.Rows(iSub)("Vl_CupomFiscalCanc"))) + Funcoes.MyVal(CStr(oTabela.Rows(iOp)("Vl_CupomFiscalCanc")))
                        oTabelaSub.Rows(iSub)("Vl_Total") = Funcoes.MyVal(CStr(oTabelaSub.Rows(iSub)("Vl_Total"))) + Funcoes.MyVal(CStr(oTabela.Rows(iOp)("Vl_Total")))
                        ' Jumps past the new-row code, to the label at the end of the outer loop
                        ' body.
                        GoTo ProximaOperacao
                    End If
                Next

                ' First daily row of this ECF: copies its values and keeps its PDV.
                rwSub = oTabelaSub.NewRow
                rwSub.NroFabricacao = oTabela.Rows(iOp)("NroFabricacao").ToString.Trim
                rwSub.PDV = oTabela.Rows(iOp)("PDV").ToString.Trim
                rwSub.Vl_RecargaCelular = CDec(oTabela.Rows(iOp)("Vl_RecargaCelular").ToString.Trim)
                rwSub.Vl_CupomFiscal = CDec(oTabela.Rows(iOp)("Vl_CupomFiscal").ToString.Trim)
                rwSub.Vl_RecargaCelularCanc = CDec(oTabela.Rows(iOp)("Vl_RecargaCelularCanc").ToString.Trim)
                rwSub.Vl_CupomFiscalCanc = CDec(oTabela.Rows(iOp)("Vl_CupomFiscalCanc").ToString.Trim)
                ' The new sub row's Vl_Total ends up equal to the daily row's Vl_Total.
                rwSub.Vl_Total = CDec(Funcoes.MyVal(CStr(Funcoes.MyVal(CStr(rwSub.Vl_Total)))) + Funcoes.MyVal(CStr(oTabela.Rows(iOp)("Vl_Total"))))
                oTabelaSub.Rows.Add(rwSub)
ProximaOperacao:
            Next

            ' Each table goes into its own DataSet, one for the main report and one for the
            ' subreport.
            dsOperacoes = New DataSet
            dsSub = New DataSet
            dsOperacoes.Tables.Add(oTabela)
            dsSub.Tables.Add(oTabelaSub)

            oRelatorio = New rptECF_OperacoesNaoFiscais
            oRelatorioSub = New rptECF_OperacoesNaoFiscaisSUB
            oRelatorio.SetDataSource(dsOperacoes)
            ' The subreport is bound through the main report's Subreports collection by name, so
            ' the name must match the subreport inside rptECF_OperacoesNaoFiscais.
            oRelatorio.Subreports("rptECF_OperacoesNaoFiscaisSUB").SetDataSource(dsSub)
            ' Header fields are single-quoted Crystal literals; NomeCaixaEntrada has apostrophes
            ' removed so the literal stays intact.
            oRelatorio.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & Identificacao & " (" & NomeCaixaEntrada.Replace("'", "") & ") '"
            oRelatorio.DataDefinition.FormulaFields("Periodo").Text = "'" & DataDe & " e " & DataAte & "'"
            ' Competencia comes from DataDe alone, even when DataAte falls in another month.
            oRelatorio.DataDefinition.FormulaFields("Competencia").Text = "'" & Mes & "/" & Ano & "'"
            oRelatorio.Subreports("rptECF_OperacoesNaoFiscaisSUB").DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & Identificacao & " (" & NomeCaixaEntrada.Replace("'", "") & ") '"
            oRelatorio.Subreports("rptECF_OperacoesNaoFiscaisSUB").DataDefinition.FormulaFields("Competencia").Text = "'" & Mes & "/" & Ano & "'"

            oViewer = New TorreNo.rptViewer
            oViewer.rptDocument = oRelatorio
            oViewer.ShowDialog()

        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, vbCritical, "MENSAGEM")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM")
            Exit Function
        Finally
            ' Clears the status label whether the report succeeded or failed, then closes the
            ' connection.
            lblStatus.Text = ""
            lblStatus.Visible = False
            Application.DoEvents()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        ' Reached only when the report was shown without an exception.
        ImprimeRelOperacoesNaoFiscais = True

    End Function
#End Region

#Region "GerarMapaContabil"
    ''' <summary>
    ''' Runs PrRFDMapaResumoCaixaECF once for each grid row whose first cell is "ECF", in one
    ''' batched command. It turns each result set into a MapaResumo row, with the rate columns
    ''' chosen by UF and, for SP, by the tax flags. It totals those rows per ECF for the subreport
    ''' and picks the report layout from btnOrigem and UF. Header values such as Endereco, IE and
    ''' Cab come from the last row read.
    ''' </summary>
    Public Function GerarMapaContabil(ByRef lblStatusProgressBar As ToolStripProgressBar, ByRef lblStatus As ToolStripStatusLabel, ByVal UF As String, ByVal btnOrigem As String, ByVal Funcao As String, ByVal NomeResponsavel As String, ByVal Numeracao As Integer) As Boolean
        Dim xFlagC As String, xFlagG As String
        Dim xEndereco As String
        Dim xFlagB As String
        Dim rwMapa As TorreNo.Relatorio.MapaResumoRow
        Dim xFlagD As String, xFlagF As String, xFlagAliq320 As String, xFlagAliq450 As String, xFlagE As String, xFlagA As String
        Dim oTabelaMapa As TorreNo.Relatorio.MapaResumoDataTable
        Dim xFlagH As String
        Dim da As OleDbDataAdapter
        Dim ds As DataSet, dsMapa As DataSet, dsSub As DataSet
        Dim rwSub As TorreNo.Relatorio.MapaResumoSubRow
        Dim oRelatorio As CrystalDecisions.CrystalReports.Engine.ReportClass
        Dim oFaturamento As rptECF_Faturamento
        Dim oMapaDF As TORROREXFuncoes.rptECF_MapaResumo_DF
        Dim oMapaRJ As TORROREXFuncoes.rptECF_MapaResumo_RJ
        Dim oMapaSP As rptECF_MapaResumoZALSALIX
        Dim oMapaSub As TORROREXFuncoes.rptECF_MapaResumoSUB
        Dim oViewer As TorreNo.rptViewer
        Dim oTabelaSub As TorreNo.Relatorio.MapaResumoSubDataTable
        Dim dvSub As DataView, dvMapa As DataView
        Dim iLinha As Integer, iTab As Integer, iReg As Integer, iMapa As Integer, iSub As Integer

        ' Opened before the Try, so a failure to open reaches the caller without the message box.
        If DB.State = ConnectionState.Open Then DB.Close()
        Me.DB.ConnectionString = My.Settings.ConnectionStringDB
        Me.cmd.Connection = Me.DB
        If DB.State = ConnectionState.Closed Then DB.Open()

        ' Every flag starts empty before the lookup; the SP branches below compare xFlagAliq450
        ' and xFlagAliq320 with "S" after this call.
        xFlagA = ""
        xFlagB = ""
        xFlagC = ""
        xFlagD = ""
        xFlagAliq320 = ""
        xFlagE = ""
        xFlagAliq450 = ""
        xFlagF = ""
        xFlagG = ""
        xFlagH = ""
        Funcoes.RecuperaFlagsTributarias(My.Settings.ConnectionStringDB, Identificacao, xFlagA, xFlagB, UF, xFlagC, xFlagD, xFlagAliq320, xFlagE, xFlagAliq450, xFlagF, xFlagG, False, xFlagH)

        xEndereco = ""
        oTabelaMapa = New TorreNo.Relatorio.MapaResumoDataTable
        oTabelaMapa.Namespace = "MapaResumo"

        ' Status and progress are shown before the Try, and the Finally block below resets them.
        lblStatus.Text = "Processando as ECFs..."
        lblStatus.Visible = True
        lblStatusProgressBar.Maximum = DataGridView1.Rows.Count
        lblStatusProgressBar.Visible = True
        Application.DoEvents()

        Try
            ' Parameters are cleared once and then added across all grid rows, five per EXEC, so
            ' their order must follow the order of the EXECs in the text.
            cmd.Parameters.Clear()
            SQL = ""
            For iLinha = 0 To DataGridView1.Rows.Count - 1
                lblStatusProgressBar.Value = iLinha + 1
                Application.DoEvents()
                ' Rows whose first cell is not "ECF" add nothing to the batch.
                If DataGridView1.Rows(iLinha).Cells(0).Value.ToString.Trim = "ECF" Then
                    NroFabricacao = DataGridView1.Rows(iLinha).Cells("NroFabricacao").Value.ToString.Trim
                    DataMovimento = DataGridView1.Rows(iLinha).Cells("DataMovimento").Value.ToString.Trim
                    DataMovimentoAte = DataGridView1.Rows(iLinha).Cells("DataMovimentoAte").Value.ToString.Trim
                    SeqRecepcao = DataGridView1.Rows(iLinha).Cells("SeqRecepcao").Value.ToString.Trim

                    ' Each ECF row appends one full EXEC with five placeholders. With three ECF
                    ' rows the text holds three EXECs and fifteen parameters.
                    SQL &= " EXEC PrRFDMapaResumoCaixaECF"
                    SQL = SQL & " @Identificacao= ?,"
                    cmd.Parameters.AddWithValue("?", Identificacao)
                    SQL = SQL & " @NroFabricacao= ?,"
                    cmd.Parameters.AddWithValue("?", NroFabricacao)
                    SQL = SQL & " @DataMovimento= ?,"
                    cmd.Parameters.AddWithValue("?", Format(CDate(DataMovimento), "yyyy/MM/dd"))
                    SQL = SQL & " @DataMovimentoAte=?,"
                    cmd.Parameters.AddWithValue("?", Format(CDate(DataMovimentoAte), "yyyy/MM/dd"))
                    SQL = SQL & " @SeqRecepcao=?"
                    cmd.Parameters.AddWithValue("?", SeqRecepcao)
                End If
            Next

            ' No ECF rows means no command. Exit Function returns False, and Finally still closes
            ' the connection and resets the status.
            If SQL.ToString.Trim.Length = 0 Then Exit Function

            ds = New DataSet
            ds.Tables.Clear()
            cmd.CommandText = SQL
            da = New OleDbDataAdapter(cmd)
            ' Fill creates one DataTable per result set, so each EXEC in the batch produces its
            ' own table in ds.
            da.Fill(ds)
            cmd.Parameters.Clear()

            ' Rows from every result table go into the same MapaResumo table.
            For iTab = 0 To ds.Tables.Count - 1
                For iReg = 0 To ds.Tables(iTab).Rows.Count - 1
                    rwMapa = oTabelaMapa.NewRow
                    rwMapa.Identificacao = Identificacao
                    rwMapa.DataMovimento = CDate(ds.Tables(iTab).Rows(iReg)("DataMovimento").ToString.Trim)
                    rwMapa.NroFabricacao = ds.Tables(iTab).Rows(iReg)("NroFabricacao").ToString.Trim
                    rwMapa.Nome = NomeCaixaEntrada
                    rwMapa.PDV = ds.Tables(iTab).Rows(iReg)("PDV").ToString.Trim
                    ' Each CDec throws on empty or non-numeric text, which aborts the whole report
                    ' into the generic Catch.
                    rwMapa.GT = CDec(ds.Tables(iTab).Rows(iReg)("GTFinalDia").ToString.Trim)
                    rwMapa.CRZ = ds.Tables(iTab).Rows(iReg)("CRZ").ToString.Trim
                    rwMapa.COOCuponsPrimeiro = ds.Tables(iTab).Rows(iReg)("COOCuponsPrimeiro").ToString.Trim
                    rwMapa.COOCuponsUltimo = ds.Tables(iTab).Rows(iReg)("COOCuponsUltimo").ToString.Trim
                    rwMapa.tDia = CDec(ds.Tables(iTab).Rows(iReg)("tDia").ToString.Trim)
                    ' tDinheiro and tOutroMeio are read only for the auxiliary report, because the
                    ' btnOrigem check is the only gate on these columns.
                    If btnOrigem = "btnImprimirRelatorioAuxiliar" Then
                        rwMapa.tDinheiro = CDec(ds.Tables(iTab).Rows(iReg)("tDinheiro").ToString.Trim)
                        rwMapa.tOutroMeio = CDec(ds.Tables(iTab).Rows(iReg)("tOutroMeio").ToString.Trim)
                    End If
                    If UF = "SP" Then
                        ' Cab starts as the Cab_tOutro label. The 4,5% or 3,2% flag replaces it
                        ' with the t0450 or t0320 value and loads that column into tOutro, with
                        ' the flag for 4,5% checked first.
                        Cab = ds.Tables(iTab).Rows(iReg)("Cab_tOutro").ToString.Trim
                        If xFlagAliq450 = "S" Then
                            Cab = ds.Tables(iTab).Rows(iReg)("t0450").ToString.Trim
                            rwMapa.tOutro = CDec(ds.Tables(iTab).Rows(iReg)("t0450").ToString)
                            rwMapa.t07 = CDec(ds.Tables(iTab).Rows(iReg)("t07").ToString)
                        ElseIf xFlagAliq320 = "S" Then
                            Cab = ds.Tables(iTab).Rows(iReg)("t0320").ToString.Trim
                            rwMapa.tOutro = CDec(ds.Tables(iTab).Rows(iReg)("t0320").ToString)
                            rwMapa.t07 = CDec(ds.Tables(iTab).Rows(iReg)("t07").ToString)
                        ElseIf Cab = "11%" Then
                            ' When the label is "11%" or "8,40%", t07 and tOutro are swapped, so
                            ' tOutro holds the t07 column and t07 holds the tOutro column. This
                            ' matches the header labels set further down.
                            rwMapa.tOutro = CDec(ds.Tables(iTab).Rows(iReg)("t07").ToString)
                            rwMapa.t07 = CDec(ds.Tables(iTab).Rows(iReg)("tOutro").ToString)
                        ElseIf Cab = "8,40%" Then
                            rwMapa.tOutro = CDec(ds.Tables(iTab).Rows(iReg)("t07").ToString)
                            rwMapa.t07 = CDec(ds.Tables(iTab).Rows(iReg)("tOutro").ToString)
                        End If
                        rwMapa.t12 = CDec(ds.Tables(iTab).Rows(iReg)("t12").ToString)
                        rwMapa.t18 = CDec(ds.Tables(iTab).Rows(iReg)("t18").ToString)
                        rwMapa.t25 = CDec(ds.Tables(iTab).Rows(iReg)("t25").ToString)
                    ElseIf UF = "RJ" Then
                        ' RJ, DF and SC each read their own set of rate columns; any other UF
                        ' reads none of them.
                        rwMapa.t08 = CDec(ds.Tables(iTab).Rows(iReg)("t08").ToString)
                        rwMapa.t13 = CDec(ds.Tables(iTab).Rows(iReg)("t13").ToString)
                        rwMapa.t19 = CDec(ds.Tables(iTab).Rows(iReg)("t19").ToString)
                        rwMapa.t26 = CDec(ds.Tables(iTab).Rows(iReg)("t26").ToString)
                    ElseIf UF = "DF" Then
                        rwMapa.t12 = CDec(ds.Tables(iTab).Rows(iReg)("t12").ToString)
                        rwMapa.t17 = CDec(ds.Tables(iTab).Rows(iReg)("t17").ToString)
                        rwMapa.t25 = CDec(ds.Tables(iTab).Rows(iReg)("t25").ToString)
                    ElseIf UF = "SC" Then
                        rwMapa.t17 = CDec(ds.Tables(iTab).Rows(iReg)("t17").ToString)
                    End If
                    rwMapa.tSUBST = CDec(ds.Tables(iTab).Rows(iReg)("tSUBST").ToString)
                    rwMapa.tISENTO = CDec(ds.Tables(iTab).Rows(iReg)("tISENTO").ToString)
                    rwMapa.tNTrib = CDec(ds.Tables(iTab).Rows(iReg)("tNTrib").ToString)
                    ' tCAN and tDesconto are added after swapping commas for periods so Val can
                    ' read them: "1,50" and "2,25" give 3.75.
                    rwMapa.tCANtDesc = CDec(Val(ds.Tables(iTab).Rows(iReg)("tCAN").ToString.Replace(",", ".")) + Val(ds.Tables(iTab).Rows(iReg)("tDesconto").ToString.Replace(",", ".")))
                    rwMapa.tISS = CDec(ds.Tables(iTab).Rows(iReg)("tISS").ToString)
                    rwMapa.tContabil = CDec(ds.Tables(iTab).Rows(iReg)("tContabil").ToString)
                    rwMapa.tDebitado = CDec(ds.Tables(iTab).Rows(iReg)("tDebitado").ToString)
                    ' Endereco and IE are overwritten on every row, so the header shows the values
                    ' of the last row read.
                    xEndereco = ds.Tables(iTab).Rows(iReg)("Endereco").ToString.Trim
                    IE = ds.Tables(iTab).Rows(iReg)("IE").ToString.Trim
                    oTabelaMapa.Rows.Add(rwMapa)
                Next
            Next

            ' Second pass: one subreport row per NroFabricacao, with GT, tDia and the rate columns
            ' summed across days.
            lblStatus.Text = "Totalizando as ECFs..."
            lblStatusProgressBar.Maximum = oTabelaMapa.Rows.Count
            Application.DoEvents()

            oTabelaSub = New TorreNo.Relatorio.MapaResumoSubDataTable
            oTabelaSub.Namespace = "MapaResumoSub"
            lblStatusProgressBar.Maximum = oTabelaMapa.Rows.Count

            ' Linear search of the sub table for each mapa row, so the cost grows with the product
            ' of the two row counts.
            For iMapa = 0 To oTabelaMapa.Rows.Count - 1
                lblStatusProgressBar.Value = iMapa + 1
                Application.DoEvents()
                For iSub = 0 To oTabelaSub.Rows.Count - 1
                    If oTabelaSub.Rows(iSub)("NroFabricacao").ToString.Trim = oTabelaMapa.Rows(iMapa)("NroFabricacao").ToString.Trim Then
                        ' GT is summed over every day of the ECF.
                        oTabelaSub.Rows(iSub)("GT") = Funcoes.MyVal(CStr(oTabelaSub.Rows(iSub)("GT"))) + Funcoes.MyVal(CStr(oTabelaMapa.Rows(iMapa)("GT")))
                        ' Keeps the stored value up to its first slash and appends the
                        ' current number without leading zeros. For example, "12" followed by
                        ' "013" gives "12/13".
                        oTabelaSub.Rows(iSub)("CRZ") = Split(CStr(oTabelaSub.Rows(iSub)("CRZ")), "/")(0) & "/" & CStr(Val(oTabelaMapa.Rows(iMapa)("CRZ").ToString.Trim))
                        oTabelaSub.Rows(iSub)("tDia") = Funcoes.MyVal(CStr(oTabelaSub.Rows(iSub)("tDia"))) + Funcoes.MyVal(CStr(oTabelaMapa.Rows(iMapa)("tDia")))
                        ' tDinheiro and tOutroMeio are summed only when they were loaded, for the
                        ' auxiliary report.
                        If btnOrigem = "btnImprimirRelatorioAuxiliar" Then
                            oTabelaSub.Rows(iSub)("tDinheiro") = Funcoes.MyVal(oTabelaSub.Rows(iSub)("tDinheiro").ToString.Trim) + Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("tDinheiro").ToString.Trim)
                            oTabelaSub.Rows(iSub)("tOutroMeio") = Funcoes.MyVal(oTabelaSub.Rows(iSub)("tOutroMeio").ToString.Trim) + Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("tOutroMeio").ToString.Trim)
                        End If
                        ' The summed rate columns follow the same UF choice as the loading loop
                        ' above; SC has no branch here, so its t17 is not summed.
                        If UF = "SP" Then
                            oTabelaSub.Rows(iSub)("tOutro") = Funcoes.MyVal(oTabelaSub.Rows(iSub)("tOutro").ToString.Trim) + Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("tOutro").ToString.Trim)
                            oTabelaSub.Rows(iSub)("t07") = Funcoes.MyVal(oTabelaSub.Rows(iSub)("t07").ToString.Trim) + Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("t07").ToString.Trim)
                            oTabelaSub.Rows(iSub)("t12") = Funcoes.MyVal(oTabelaSub.Rows(iSub)("t12").ToString.Trim) + Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("t12").ToString.Trim)
                            oTabelaSub.Rows(iSub)("t18") = Funcoes.MyVal(oTabelaSub.Rows(iSub)("t18").ToString.Trim) + Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("t18").ToString.Trim)
                            oTabelaSub.Rows(iSub)("t25") = Funcoes.MyVal(oTabelaSub.Rows(iSub)("t25").ToString.Trim) + Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("t25").ToString.Trim)
                        ElseIf UF = "RJ" Then
                            oTabelaSub.Rows(iSub)("t08") = Funcoes.MyVal(oTabelaSub.Rows(iSub)("t08").ToString.Trim) + Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("t08").ToString.Trim)
                            oTabelaSub.Rows(iSub)("t13") = Funcoes.MyVal(oTabelaSub.Rows(iSub)("t13").ToString.Trim) + Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("t13").ToString.Trim)
                            oTabelaSub.Rows(iSub)("t19") = Funcoes.MyVal(oTabelaSub.Rows(iSub)("t19").ToString.Trim) + Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("t19").ToString.Trim)
                            oTabelaSub.Rows(iSub)("t26") = Funcoes.MyVal(oTabelaSub.Rows(iSub)("t26").ToString.Trim) + Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("t26").ToString.Trim)
                        ElseIf UF = "DF" Then
                            oTabelaSub.Rows(iSub)("t12") = Funcoes.MyVal(oTabelaSub.Rows(iSub)("t12").ToString.Trim) + Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("t12").ToString.Trim)
                            oTabelaSub.Rows(iSub)("t17") = Funcoes.MyVal(oTabelaSub.Rows(iSub)("t17").ToString.Trim) + Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("t17").ToString.Trim)
                            oTabelaSub.Rows(iSub)("t25") = Funcoes.MyVal(oTabelaSub.Rows(iSub)("t25").ToString.Trim) + Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("t25").ToString.Trim)
                        End If
                        oTabelaSub.Rows(iSub)("tSUBST") = Funcoes.MyVal(oTabelaSub.Rows(iSub)("tSUBST").ToString.Trim) + Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("tSUBST").ToString.Trim)
                        oTabelaSub.Rows(iSub)("tISENTO") = Funcoes.MyVal(oTabelaSub.Rows(iSub)("tISENTO").ToString.Trim) + Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("tISENTO").ToString.Trim)
                        oTabelaSub.Rows(iSub)("tNTrib") = Funcoes.MyVal(oTabelaSub.Rows(iSub)("tNTrib").ToString.Trim) + Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("tNTrib").ToString.Trim)
                        oTabelaSub.Rows(iSub)("tCANtDesc") = Funcoes.MyVal(oTabelaSub.Rows(iSub)("tCANtDesc").ToString.Trim) + Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("tCANtDesc").ToString.Trim)
                        oTabelaSub.Rows(iSub)("tISS") = Funcoes.MyVal(oTabelaSub.Rows(iSub)("tISS").ToString.Trim) + Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("tISS").ToString.Trim)
                        oTabelaSub.Rows(iSub)("tContabil") = Funcoes.MyVal(oTabelaSub.Rows(iSub)("tContabil").ToString.Trim) + Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("tContabil").ToString.Trim)
                        oTabelaSub.Rows(iSub)("tDebitado") = Funcoes.MyVal(oTabelaSub.Rows(iSub)("tDebitado").ToString.Trim) + Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("tDebitado").ToString.Trim)
                        GoTo ProximaECF
                    End If
                Next

                ' First day of this ECF: PDV, the COO range and CRZ come from this row. Later days
                ' only change CRZ and the sums.
                rwSub = oTabelaSub.NewRow
                rwSub.NroFabricacao = oTabelaMapa.Rows(iMapa)("NroFabricacao").ToString.Trim
                rwSub.PDV = oTabelaMapa.Rows(iMapa)("PDV").ToString.Trim
                rwSub.GT = CDec(oTabelaMapa.Rows(iMapa)("GT").ToString.Trim)
                ' Val drops leading zeros: "0013" becomes "13".
                rwSub.CRZ = CStr(Val(oTabelaMapa.Rows(iMapa)("CRZ").ToString.Trim))
                rwSub.COOCuponsPrimeiro = oTabelaMapa.Rows(iMapa)("COOCuponsPrimeiro").ToString.Trim
                rwSub.COOCuponsUltimo = oTabelaMapa.Rows(iMapa)("COOCuponsUltimo").ToString.Trim
                rwSub.tDia = CDec(oTabelaMapa.Rows(iMapa)("tDia").ToString.Trim)
                If btnOrigem = "btnImprimirRelatorioAuxiliar" Then
                    rwSub.tDinheiro = CDec(oTabelaMapa.Rows(iMapa)("tDinheiro").ToString)
                    rwSub.tOutroMeio = CDec(oTabelaMapa.Rows(iMapa)("tOutroMeio").ToString)
                End If
                If UF = "SP" Then
                    rwSub.tOutro = CDec(Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("tOutro").ToString))
                    rwSub.t07 = CDec(Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("t07").ToString))
                    rwSub.t12 = CDec(Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("t12").ToString))
                    rwSub.t18 = CDec(Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("t18").ToString))
                    rwSub.t25 = CDec(Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("t25").ToString))
                ElseIf UF = "RJ" Then
                    rwSub.t08 = CDec(Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("t08").ToString))
                    rwSub.t13 = CDec(Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("t13").ToString))
                    rwSub.t19 = CDec(Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("t19").ToString))
                    rwSub.t26 = CDec(Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("t26").ToString))
                ElseIf UF = "DF" Then
                    rwSub.t12 = CDec(Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("t12").ToString))
                    rwSub.t17 = CDec(Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("t17").ToString))
                    rwSub.t25 = CDec(Funcoes.MyVal(oTabelaMapa.Rows(iMapa)("t25").ToString))
                End If
                rwSub.tSUBST = CDec(oTabelaMapa.Rows(iMapa)("tSUBST").ToString)
                rwSub.tISENTO = CDec(oTabelaMapa.Rows(iMapa)("tISENTO").ToString)
                rwSub.tNTrib = CDec(oTabelaMapa.Rows(iMapa)("tNTrib").ToString)
                rwSub.tCANtDESC = CDec(oTabelaMapa.Rows(iMapa)("tCANtDesc").ToString)
                rwSub.tISS = CDec(oTabelaMapa.Rows(iMapa)("tISS").ToString)
                rwSub.tContabil = CDec(oTabelaMapa.Rows(iMapa)("tContabil").ToString)
                rwSub.tDebitado = CDec(oTabelaMapa.Rows(iMapa)("tDebitado").ToString)
                oTabelaSub.Rows.Add(rwSub)
ProximaECF:
            Next

            ' Both tables are sorted through DataViews, and ToTable copies each into a new table
            ' in sorted order before it is bound to the reports.
            dsMapa = New DataSet
            dsSub = New DataSet
            dvMapa = New DataView(oTabelaMapa)
            ' The main report lists rows by day, then by PDV; the subreport is ordered by PDV
            ' alone.
            dvMapa.Sort = "DataMovimento, PDV"
            dvSub = New DataView(oTabelaSub)
            dvSub.Sort = "PDV"
            dsMapa.Tables.Add(dvMapa.ToTable)
            dsSub.Tables.Add(dvSub.ToTable)

            ' Default for the layout choice below. It is replaced for the two known btnOrigem
            ' values, and any other value keeps this plain ReportClass.
            oRelatorio = New CrystalDecisions.CrystalReports.Engine.ReportClass
            oMapaSub = New TORROREXFuncoes.rptECF_MapaResumoSUB
            oMapaSP = New rptECF_MapaResumoZALSALIX
            oMapaRJ = New TORROREXFuncoes.rptECF_MapaResumo_RJ
            oMapaDF = New TORROREXFuncoes.rptECF_MapaResumo_DF
            oFaturamento = New rptECF_Faturamento

            ' btnOrigem is compared with button names as text, so renaming those buttons changes
            ' which report is chosen.
            If btnOrigem = "btnImprimirMapaContabil" Then
                If UF = "SP" Then
                    oRelatorio = oMapaSP
                ElseIf UF = "RJ" Then
                    oRelatorio = oMapaRJ
                ElseIf UF = "DF" Then
                    oRelatorio = oMapaDF
                Else
                    ' Any UF other than SP, RJ or DF also uses the DF layout.
                    oRelatorio = oMapaDF
                End If
            ElseIf btnOrigem = "btnImprimirRelatorioAuxiliar" Then
                ' The auxiliary report uses rptECF_Faturamento for every UF.
                oRelatorio = oFaturamento
            End If

            ' Every chosen layout must have a subreport named rptECF_MapaResumoSUB, because it is
            ' bound and filled by that name.
            oRelatorio.SetDataSource(dsMapa)
            oRelatorio.Subreports("rptECF_MapaResumoSUB").SetDataSource(dsSub)
            ' Apostrophes are removed from the address so the quoted Crystal literal is not cut
            ' short; IE is passed as it stands.
            oRelatorio.DataDefinition.FormulaFields("Endereco").Text = "'" & xEndereco.Replace("'", "") & "'"
            oRelatorio.DataDefinition.FormulaFields("IE").Text = "'" & IE & "'"

            ' The title prefix 1 or 2 is set on both the report and the subreport, from the same
            ' btnOrigem test as the layout choice.
            If btnOrigem = "btnImprimirMapaContabil" Then
                oRelatorio.DataDefinition.FormulaFields("Title").Text = "'1 - Mapa Resumo de Caixa (GFE)'"
                oRelatorio.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("Title").Text = "'1 - Mapa Resumo de Caixa (GFE)'"
            ElseIf btnOrigem = "btnImprimirRelatorioAuxiliar" Then
                oRelatorio.DataDefinition.FormulaFields("Title").Text = "'2 - Mapa Resumo de Caixa (GFE)'"
                oRelatorio.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("Title").Text = "'2 - Mapa Resumo de Caixa (GFE)'"
            Else
                oRelatorio.DataDefinition.FormulaFields("Title").Text = "'Mapa Resumo de Caixa (GFE)'"
                oRelatorio.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("Title").Text = "'Mapa Resumo de Caixa (GFE)'"
            End If

            oRelatorio.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("Endereco").Text = "'" & xEndereco.Replace("'", "") & "'"
            oRelatorio.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("IE").Text = "'" & IE & "'"
            oRelatorio.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("Nome").Text = "'" & NomeCaixaEntrada.Replace("'", "") & "'"
            oRelatorio.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("Identificacao").Text = "'" & Identificacao & "'"

            ' Takes characters 4-10 of the last ECF row's DataMovimento text; for a dd/MM/yyyy
            ' value this is MM/yyyy.
            If UF = "SP" Or UF = "RJ" Then oRelatorio.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("Competencia").Text = "'" & Mid(DataMovimento, 4, 7) & "'"

            ' SP headers name the two swapped columns, following the same flag and Cab order used
            ' when the rows were loaded.
            If UF = "SP" Then
                If xFlagAliq450 = "S" Then
                    oRelatorio.DataDefinition.FormulaFields("tOutro").Text = "'4,5%'"
                    oRelatorio.DataDefinition.FormulaFields("t07").Text = "'7%'"
                    oRelatorio.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("tOutro").Text = "'4,5%'"
                    oRelatorio.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("t07").Text = "'7%'"
                ElseIf xFlagAliq320 = "S" Then
                    oRelatorio.DataDefinition.FormulaFields("tOutro").Text = "'3,2%'"
                    oRelatorio.DataDefinition.FormulaFields("t07").Text = "'7%'"
                    oRelatorio.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("tOutro").Text = "'3,2%'"
                    oRelatorio.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("t07").Text = "'7%'"
                ElseIf Cab = "11%" Then
                    ' For the "11%" and "8,40%" labels the data was swapped, so tOutro is labelled
                    ' 7% and t07 gets Cab's label.
                    oRelatorio.DataDefinition.FormulaFields("tOutro").Text = "'7%'"
                    oRelatorio.DataDefinition.FormulaFields("t07").Text = "'" & Cab & "'"
                    oRelatorio.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("tOutro").Text = "'7%'"
                    oRelatorio.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("t07").Text = "'" & Cab & "'"
                ElseIf Cab = "8,40%" Then
                    oRelatorio.DataDefinition.FormulaFields("tOutro").Text = "'7%'"
                    oRelatorio.DataDefinition.FormulaFields("t07").Text = "'" & Cab & "'"
                    oRelatorio.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("tOutro").Text = "'7%'"
                    oRelatorio.Subreports("rptECF_MapaResumoSUB").DataDefinition.FormulaFields("t07").Text = "'" & Cab & "'"
                End If

                ' Blank values still yield a quoted literal of spaces, so the formula stays valid;
                ' other values lose their apostrophes.
                If Funcao.ToString.Trim.Length <> 0 Then
                    oRelatorio.DataDefinition.FormulaFields("Funcao").Text = "'" & Funcao.Replace("'", "") & "'"
                Else
                    oRelatorio.DataDefinition.FormulaFields("Funcao").Text = "'   '"
                End If

                If NomeResponsavel.ToString.Trim.Length <> 0 Then
                    oRelatorio.DataDefinition.FormulaFields("nomeFuncionario").Text = "'" & NomeResponsavel.Replace("'", "") & "'"
                Else
                    oRelatorio.DataDefinition.FormulaFields("nomeFuncionario").Text = "' '"
                End If

                If Numeracao.ToString.Trim.Length <> 0 Then
                    oRelatorio.DataDefinition.FormulaFields("Numeracao").Text = "'" & CStr(Numeracao) & "'"
                Else
                    oRelatorio.DataDefinition.FormulaFields("Numeracao").Text = "' '"
                End If
            End If

            ' The function returns True only after ShowDialog returns without an exception.
            oViewer = New TorreNo.rptViewer
            oViewer.rptDocument = oRelatorio
            oViewer.ShowDialog()

        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, vbCritical, "MENSAGEM")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM")
            Exit Function
        Finally
            ' Runs on success, on error and on the early exit: closes the connection and resets
            ' the status label and progress bar.
            If DB.State = ConnectionState.Open Then DB.Close()
            lblStatus.Text = ""
            lblStatus.Visible = False
            lblStatusProgressBar.Value = 0
            lblStatusProgressBar.Maximum = 0
            lblStatusProgressBar.Visible = False
            Application.DoEvents()
        End Try

        ' Reached only after the report was shown; the early exit and both Catch blocks leave the
        ' result False.
        GerarMapaContabil = True

    End Function
#End Region

#End Region

End Class
