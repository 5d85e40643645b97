' Windows form for checking and repairing NF-e event and note records in the database of a chosen
' centralizer. Load reads the list of centralizers from the main database into
' DataSetCentralizadores. Every handler that uses the combo selection maps it back through that
' table to a server and catalog, then opens its own short-lived OleDb connection. DataGridView1
' serves three separate views: RFDNFEEVE event rows (the toolbar button loads them, then they are
' analysed or repaired), notes whose XML carries a reference key not stored in TORROREXNota1
' (Button1, saved by Button2), and products whose OrigemMercadoria differs between two fixed
' databases (Button4, copied by Button5). Each action reads cells by column name, so it must
' follow the load that produced those columns. LiberarDivergencias gates Button5 on an earlier
' Button4 result.
Imports TORROREXFuncoes
Imports System.Web
Imports System.Data.OleDb

Public Class frmPOC

    Public aForm As Form
    ''' <summary>
    ''' Helper instance whose aspas, SQLDate and RetornaNomeInstanciaServidorLocalRemoto calls build
    ''' the SQL values and server names used by every handler below, and whose ExportToExcel backs
    ''' the export button.
    ''' </summary>
    Dim Funcoes As New TORROREXMonitorFuncoes

    ''' <summary>
    ''' Form-level transaction handle used only by btnAjustarNotas. It is replaced for each selected
    ''' row and is committed or rolled back before that row's connection closes.
    ''' </summary>
    Dim objTran As OleDbTransaction

    ''' <summary>
    ''' Filled once by Load into the table TabelaBasesSPED. It is the only source the other handlers
    ''' use to turn the combo text back into a catalog name and a server.
    ''' </summary>
    Dim DataSetCentralizadores As New DataSet
    ''' <summary>
    ''' String flag. Load and Button5 set it to "0". Button4 sets it to "1" when it lists at least
    ''' one divergent product. Button5 refuses to save while it is 0.
    ''' </summary>
    Dim LiberarDivergencias As String = ""

    ''' <summary>
    ''' Prepares the form: the combo gets a blank entry followed by one entry per centralizer, and
    ''' both date pickers are set to the current day.
    ''' </summary>
    Private Sub frmPOC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cmbCentralizadores.Items.Clear()
        ' The blank first entry lets the combo show no centralizer. The toolbar button and Button1
        ' both reject it before any database work.
        cmbCentralizadores.Items.Add("")

        ' Both pickers start on the same day, so a search run without changing them covers that
        ' single day only.
        txtDe.Value = Date.Now
        txtAte.Value = Date.Now

        Dim objConexao As New OleDbConnection
        Dim daGeneric As New OleDbDataAdapter
        Dim objCommand As New OleDbCommand()

        Dim strSQL As String = ""

        Try

            ' The list of centralizers comes from the main database named in the application
            ' settings. All later work uses per-centralizer connections built from that list.
            objConexao.ConnectionString = My.Settings.ConnectionStringDB2
            If objConexao.State = ConnectionState.Closed Then
                objConexao.Open()
            End If

            ' Selects each centralizer that has an inbox row with Status 'A', the fixed
            ' GrupoEconomico value and TSPED 'S' (a null TSPED counts as 'N'). It joins
            ' TORROREXCentralizador for the display name and ServidorLocalRemoto, ordered by name.
            strSQL = " select Distinct "
            strSQL = strSQL & " Centralizador = e.Centralizador,"
            strSQL = strSQL & " c.Nome,"
            strSQL = strSQL & " e.NomeDatabaseSPED,"
            strSQL = strSQL & " e.Centralizador,"
            strSQL = strSQL & " c.ServidorLocalRemoto "
            strSQL = strSQL & " from TORROREXCaixaEntrada e WITH (nolock), TORROREXCentralizador c WITH (nolock) "
            strSQL = strSQL & " where c.identificacao = e.centralizador"
            strSQL = strSQL & " and e.GrupoEconomico = 'DORMENIA'"
            strSQL = strSQL & " and e.Status = 'A' "
            strSQL = strSQL & " and isnull(e.TSPED,'N') = 'S'"
            strSQL = strSQL & " order by c.nome"

            objCommand.CommandText = strSQL
            objCommand.Connection = objConexao
            daGeneric.SelectCommand = objCommand
            ' The table name TabelaBasesSPED is the key every later Select on
            ' DataSetCentralizadores depends on.
            daGeneric.Fill(DataSetCentralizadores, "TabelaBasesSPED")

            ' The state check lets the Finally block below close the connection again without
            ' error whichever path is taken.
            If objConexao.State = ConnectionState.Open Then
                objConexao.Close()
            End If

            ' The flag is set to "0" only when the query succeeds.
            LiberarDivergencias = "0"

        Catch exOle As OleDbException
            ' Both handlers rethrow as a plain Exception carrying the message, so callers no
            ' longer see the OleDbException type. Database errors get an extra prefix.
            Throw New Exception("Aviso do Banco de Dados: " & exOle.Message)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If objConexao.State = ConnectionState.Open Then
                objConexao.Close()
            End If
        End Try

        Dim i As Integer

        ' Each entry is the name cut or padded to 40 characters, a dash, then the centralizer id
        ' padded to 20. For example, name "Loja A" becomes "Loja A" plus 34 spaces, then "-", then
        ' the id plus padding. Later handlers split on "-" and trim the last piece, so the id
        ' comes back even if the name holds dashes. An id containing a dash would come back as
        ' only its last part.
        For i = 0 To DataSetCentralizadores.Tables("TabelaBasesSPED").Rows.Count - 1
            cmbCentralizadores.Items.Add(Mid(DataSetCentralizadores.Tables("TabelaBasesSPED").Rows(i).Item("Nome").ToString & Space(40), 1, 40) & "-" & Mid(DataSetCentralizadores.Tables("TabelaBasesSPED").Rows(i).Item("Centralizador").ToString & Space(20), 1, 20))
        Next

    End Sub

    ''' <summary>
    ''' Loads the RFDNFEEVE event rows sent within the date range from the selected centralizer's
    ''' database into the grid, with an extra StatusAnalise column for the analysis buttons to fill.
    ''' </summary>
    Sub PopulaGrid()

        ' Only the text after the last dash is kept. With the entry format built in Load, that is
        ' the padded centralizer id, which Trim then cleans.
        Dim arrTexto2() As String = cmbCentralizadores.SelectedItem.ToString.Split("-")

        Dim strNomeCentralizador As String = arrTexto2(arrTexto2.Length - 1).Trim

        ' The filter matches the id against the table that produced the combo entry, so at least
        ' one row is expected. RowsSelect(0) needs that row to exist.
        Dim RowsSelect() As DataRow = DataSetCentralizadores.Tables("TabelaBasesSPED").Select("Centralizador = " & Funcoes.aspas(strNomeCentralizador))

        Dim strCentralizador As String = RowsSelect(0).Item("Centralizador").ToString.Trim
        ' ServidorLocalRemoto is passed through the helper to get the instance name, which becomes
        ' part of the host name in the connection string below.
        Dim strServidor As String = Funcoes.RetornaNomeInstanciaServidorLocalRemoto(RowsSelect(0).Item("ServidorLocalRemoto").ToString.Trim)

        Dim strSQL As String = ""


        Dim objConexao As New OleDbConnection
        Dim objCommand As New OleDbCommand()
        Dim objDataSetAux As New DataSet
        Dim daGeneric As New OleDbDataAdapter

        objCommand.Connection = objConexao

        Try
            ' The grid is shared by every view, so its old columns are dropped before the new
            ' result is bound.
            DataGridView1.Columns.Clear()

            ' Each centralizer has its own catalog: the id from TabelaBasesSPED becomes Initial
            ' Catalog, and the resolved instance is placed inside the Data Source host name.
            objConexao.ConnectionString = "Provider=SQLOLEDB.1;Data Source=SQL." & strServidor & ".servidores.example,21433;Initial Catalog=" & strCentralizador & ";User ID=<usuario>;password=<senha>;LANGUAGE=us_english;Use Procedure for Prepare=1;Connection Lifetime=0;Max Pool Size=100;Pooling=True;Encrypt=yes"
            If objConexao.State = ConnectionState.Closed Then
                objConexao.Open()
            End If

            ' StatusAnalise is returned as a blank 250-character column. The analysis handlers
            ' therefore have a bound cell to write their verdict into for every row.
            strSQL = "SELECT *,StatusAnalise = convert(char(250),'') "
            strSQL = strSQL & " from RFDNFEEVE (NOLOCK)"

            ' Rows with an empty EventoXML are excluded, because both analysis handlers load that
            ' text as XML.
            strSQL = strSQL & " Where  EventoXML <> ''"

            ' The range runs from the start of the From day to 23:59:59 of the To day. If both
            ' pickers show the same day, the filter covers that whole day. Both bounds are sent as
            ' yyyy/MM/dd text.
            strSQL = strSQL & " AND  DataHoraEnvio >= " & Funcoes.aspas(Format(CDate(txtDe.Text), "yyyy/MM/dd"))
            strSQL = strSQL & " AND  DataHoraEnvio <= " & Funcoes.aspas(Format(CDate(txtAte.Text), "yyyy/MM/dd") & " 23:59:59")

            objCommand.CommandText = strSQL
            daGeneric.SelectCommand = objCommand

            daGeneric.Fill(objDataSetAux, "Tabela")

            DataGridView1.DataSource = objDataSetAux
            DataGridView1.DataMember = "Tabela"

            Dim i As Integer

            ' Every column gets a centred header and is sized to its displayed cells, whichever
            ' branch of the test below it takes.
            For i = 0 To DataGridView1.ColumnCount - 1

                DataGridView1.Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                If i = DataGridView1.ColumnCount - 1 Then
                    DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                Else
                    DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                End If
            Next

            ' WrapMode True lets long values such as EventoXML wrap inside their cells instead of
            ' widening the row.
            DataGridView1.ScrollBars = ScrollBars.Both
            DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            ' With no new-row placeholder, every row that the analysis loops count is a real data
            ' row with an EventoXML value.
            DataGridView1.AllowUserToAddRows = False 'sem incluir linha
            DataGridView1.AllowUserToDeleteRows = False 'sem Excluir linha e sem checkbox
            DataGridView1.AllowUserToResizeColumns = False 'sem aumentar coluna
            DataGridView1.AllowUserToResizeRows = False 'sem aumentar Linha
            ' Multi-select with full-row selection is what lets btnAjustarNotas work through
            ' DataGridView1.SelectedRows.
            DataGridView1.MultiSelect = True 'permite selecionar varias linhas
            ' ReadOnly only stops user edits. The analysis handlers still write StatusAnalise from
            ' code.
            DataGridView1.ReadOnly = True
            DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            DataGridView1.RowHeadersVisible = False  'SEM A PRIMEIRA COLUNA

        Catch ex As Exception
            ' On any error the message is shown and the grid keeps whatever state it reached,
            ' possibly with its columns already cleared.
            MsgBox(ex.Message, vbCritical, "MENSAGEM")
            Exit Sub
        Finally
            If objConexao.State = ConnectionState.Open Then
                objConexao.Close()
            End If

        End Try


    End Sub

    ''' <summary>
    ''' Runs PopulaGrid only when a non-blank centralizer is selected. Nothing, or the blank entry
    ''' added by Load, shows a message instead.
    ''' </summary>
    Private Sub ToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton.Click

        If cmbCentralizadores.SelectedItem Is Nothing OrElse cmbCentralizadores.SelectedItem.ToString.Trim.Length = 0 Then
            MsgBox("Centralizador não Selecionado!", vbCritical, "MENSAGEM")
            Exit Sub
        End If

        PopulaGrid()

    End Sub

    ''' <summary>
    ''' Read-only analysis of every grid row loaded by PopulaGrid. It parses each EventoXML and
    ''' checks whether the note exists in RFDNFE. It then writes a verdict into StatusAnalise and
    ''' changes nothing in the database.
    ''' </summary>
    Private Sub btnExecutarAnalise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecutarAnalise.Click

        Dim vchave As String = ""
        Dim vtpEvento As String = ""
        Dim vnSeqEvento As String
        Dim vCaixaEntrada As String

        vnSeqEvento = ""
        vCaixaEntrada = ""

        Dim j As Integer

        ' Iterates all rows, not only the selected ones. The cells read below (EventoXML,
        ' ChaveAcessoNFE, tpEvento, nSeqEvento, CaixaEntrada, StatusAnalise) exist only after
        ' PopulaGrid.
        For j = 0 To DataGridView1.Rows.Count - 1

            Dim vXmlEvento As String = DataGridView1.Rows(j).Cells("EventoXML").Value.ToString.Trim
            Dim XmlDocEvento As New Xml.XmlDocument
            ' Setting XmlResolver to Nothing stops the parser from fetching external DTDs or
            ' entities named in the stored XML.
            XmlDocEvento.XmlResolver = Nothing

            XmlDocEvento.LoadXml(vXmlEvento)

            ' GetElementsByTagName finds procEventoNFe elements at any depth. The fields below
            ' keep the values from the last one processed, and stay empty when none is found.
            Dim EventoNFe As Xml.XmlNodeList = XmlDocEvento.GetElementsByTagName("procEventoNFe")

            ' These hold what the XML says. They are compared later with the v-prefixed values
            ' stored in the grid row.
            Dim tpEvento As String = ""
            Dim nSeqEvento As String = ""
            Dim CNPJ As String = ""
            Dim verEventoEventoNFe As String = ""
            Dim detEvento As String = ""
            Dim xCorrecaoEventoNFe As String = ""
            Dim xJustEventoNFe As String = ""
            Dim dhEventoEventoNFe As String = ""
            Dim tpAmbEventoNFe As String = ""
            Dim chNFeEventoNFe As String = ""


            Dim n As Integer
            For n = 0 To EventoNFe.Count - 1

                ' The reset makes each procEventoNFe start empty, so no value can carry over from
                ' an earlier element in the same document.
                tpEvento = ""
                nSeqEvento = ""
                CNPJ = ""
                verEventoEventoNFe = ""
                detEvento = ""
                xCorrecaoEventoNFe = ""
                xJustEventoNFe = ""
                dhEventoEventoNFe = ""
                tpAmbEventoNFe = ""
                chNFeEventoNFe = ""

                Dim ChildNodes As Xml.XmlNode
                ' The first child of procEventoNFe is taken as the event element. Its fields are
                ' read only when that element's first child is named infEvento.
                ChildNodes = EventoNFe(n).ChildNodes(0)

                Dim child As Integer
                '======================================================================================================================================================
                For child = 0 To ChildNodes.ChildNodes.Count - 1
                    ' campos  infEVento = Detalhe
                    If ChildNodes.ChildNodes(0).Name.ToUpper = "infEvento".ToUpper Then

                        Dim ChildsinfEvento As Xml.XmlNode
                        ChildsinfEvento = ChildNodes.ChildNodes(0)

                        ' Children of infEvento are matched by name without regard to case,
                        ' because both sides are converted with ToUpper. Unknown elements are
                        ' ignored.
                        Dim ChildinfEvento As Integer
                        For ChildinfEvento = 0 To ChildsinfEvento.ChildNodes.Count - 1

                            If ChildsinfEvento.ChildNodes(ChildinfEvento).Name.ToUpper = "tpEvento".ToUpper Then
                                tpEvento = ChildsinfEvento.ChildNodes(ChildinfEvento).InnerText.Trim

                            ElseIf ChildsinfEvento.ChildNodes(ChildinfEvento).Name.ToUpper = "nSeqEvento".ToUpper Then
                                nSeqEvento = ChildsinfEvento.ChildNodes(ChildinfEvento).InnerText.Trim

                            ElseIf ChildsinfEvento.ChildNodes(ChildinfEvento).Name.ToUpper = "CNPJ".ToUpper Or ChildsinfEvento.ChildNodes(ChildinfEvento).Name.ToUpper = "CPF".ToUpper Then
                                CNPJ = ChildsinfEvento.ChildNodes(ChildinfEvento).InnerText.Trim

                            ElseIf ChildsinfEvento.ChildNodes(ChildinfEvento).Name.ToUpper = "verEvento".ToUpper Then
                                verEventoEventoNFe = ChildsinfEvento.ChildNodes(ChildinfEvento).InnerText.Trim

                            ElseIf ChildsinfEvento.ChildNodes(ChildinfEvento).Name.ToUpper = "detEvento".ToUpper Then

                                ' tpEvento is filled in this same loop, so this test sees it only
                                ' if tpEvento comes before detEvento among infEvento's children.
                                ' For type 110110 the second child of detEvento is also kept in
                                ' xCorrecaoEventoNFe.
                                If tpEvento = "110110" Then
                                    detEvento = ChildsinfEvento.ChildNodes(ChildinfEvento).ChildNodes(0).InnerText
                                    xCorrecaoEventoNFe = ChildsinfEvento.ChildNodes(ChildinfEvento).ChildNodes(1).InnerText
                                Else
                                    detEvento = ChildsinfEvento.ChildNodes(ChildinfEvento).ChildNodes(0).InnerText
                                End If

                            ElseIf ChildsinfEvento.ChildNodes(ChildinfEvento).Name.ToUpper = "xJust".ToUpper Then
                                xJustEventoNFe = ChildsinfEvento.ChildNodes(ChildinfEvento).InnerText.Trim

                            ElseIf ChildsinfEvento.ChildNodes(ChildinfEvento).Name.ToUpper = "dhEvento".ToUpper Then
                                ' Every "T" is replaced by a space, so a value shaped like
                                ' yyyy-MM-ddThh:mm:ss becomes yyyy-MM-dd hh:mm:ss. Any offset
                                ' after the time is kept.
                                dhEventoEventoNFe = ChildsinfEvento.ChildNodes(ChildinfEvento).InnerText.Trim.Replace("T", " ")

                            ElseIf ChildsinfEvento.ChildNodes(ChildinfEvento).Name.ToUpper = "tpAmb".ToUpper Then
                                tpAmbEventoNFe = ChildsinfEvento.ChildNodes(ChildinfEvento).InnerText.Trim

                            ElseIf ChildsinfEvento.ChildNodes(ChildinfEvento).Name.ToUpper = "chNFe".ToUpper Then
                                chNFeEventoNFe = ChildsinfEvento.ChildNodes(ChildinfEvento).InnerText.Trim


                            End If
                        Next

                    End If
                Next
                '======================================================================================================================================================


            Next

            'campos=S chave de acesso
            vchave = DataGridView1.Rows(j).Cells("ChaveAcessoNFE").Value
            ' These stored values are compared below with the values just read from the XML.
            vtpEvento = DataGridView1.Rows(j).Cells("tpEvento").Value
            vnSeqEvento = DataGridView1.Rows(j).Cells("nSeqEvento").Value
            vCaixaEntrada = DataGridView1.Rows(j).Cells("CaixaEntrada").Value


            '================================================================================================

            Dim arrTexto2() As String = cmbCentralizadores.SelectedItem.ToString.Split("-")
            ' The centralizer is resolved again for each row from the current combo selection. The
            ' combo must still show the centralizer that PopulaGrid loaded, or the lookups hit
            ' another database.
            Dim strNomeCentralizador As String = arrTexto2(arrTexto2.Length - 1).Trim

            Dim RowsSelect() As DataRow = DataSetCentralizadores.Tables("TabelaBasesSPED").Select("Centralizador = " & Funcoes.aspas(strNomeCentralizador))

            Dim strCentralizador As String = RowsSelect(0).Item("Centralizador").ToString.Trim
            Dim strServidor As String = Funcoes.RetornaNomeInstanciaServidorLocalRemoto(RowsSelect(0).Item("ServidorLocalRemoto").ToString.Trim)

            Dim strSQL As String = ""

            Dim objConexao As New OleDbConnection
            Dim objCommand As New OleDbCommand()
            Dim objDataSetAux As New DataSet
            Dim daGeneric As New OleDbDataAdapter


            objCommand.Connection = objConexao

            ' A new connection is opened for each row and closed right after the single lookup.
            objConexao.ConnectionString = "Provider=SQLOLEDB.1;Data Source=SQL." & strServidor & ".servidores.example,21433;Initial Catalog=" & strCentralizador & ";User ID=<usuario>;password=<senha>;LANGUAGE=us_english;Use Procedure for Prepare=1;Connection Lifetime=0;Max Pool Size=100;Pooling=True;Encrypt=yes"
            objCommand.Connection = objConexao
            If objConexao.State = ConnectionState.Closed Then
                objConexao.Open()
            End If

            Dim vEntrouNFE As Boolean = False
            ' Checks whether the note itself exists in RFDNFE for this inbox. The key used here is
            ' the one read from the XML, not the grid's ChaveAcessoNFE.
            strSQL = "select 1 from RFDNFE b with (nolock)"
            strSQL = strSQL & " where b.CaixaEntrada = " & Funcoes.aspas(vCaixaEntrada)
            strSQL = strSQL & " and b.ChaveAcessoNFE = " & Funcoes.aspas(chNFeEventoNFe)

            objCommand.CommandText = strSQL
            Dim Row As OleDb.OleDbDataReader = objCommand.ExecuteReader
            If Row.Read Then
                vEntrouNFE = True
            End If
            ' The reader is closed before the connection, and only the result of the first Read is
            ' kept.
            Row.Close()

            If objConexao.State = ConnectionState.Open Then
                objConexao.Close()
            End If

            ' Any error while writing the verdict is swallowed, and the loop goes on with the next
            ' row.
            Try
                ' The row is OK only when the XML key, type and sequence all equal the stored ones
                ' and the note exists. A missing note gives the RFDNFEEVE message. Otherwise the
                ' note exists but a value differs, for example a stored nSeqEvento of "1" against
                ' "2" in the XML, which gives the EventosPerdidos message.
                If chNFeEventoNFe = vchave And tpEvento = vtpEvento And nSeqEvento = vnSeqEvento And vEntrouNFE = True Then
                    DataGridView1.Rows(j).Cells("StatusAnalise").Value = "Tudo Ok, sem erro entre o conteudo XML e a Chave de Acesso"

                ElseIf vEntrouNFE = False Then
                    DataGridView1.Rows(j).Cells("StatusAnalise").Value = "Gravar o Evento na RFDNFEEVE se ja não existir"

                Else
                    DataGridView1.Rows(j).Cells("StatusAnalise").Value = "Gravar o Evento no DBA.dbo.EventosPerdidos"

                End If
            Catch ex As Exception

            End Try


        Next

    End Sub

    ''' <summary>
    ''' Exports whatever the grid currently shows, so the file's columns depend on which view was
    ''' loaded last.
    ''' </summary>
    Private Sub ExportarExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportarExcel.Click

        Funcoes.ExportToExcel(Me.DataGridView1, "", True, False)

    End Sub


    ''' <summary>
    ''' Repairs the selected event rows. It parses the XML the same way as btnExecutarAnalise, then
    ''' writes RFDNFEEVE or DBA.dbo.EventosPerdidos and deletes the outdated stored row. Each row
    ''' gets its own connection and transaction.
    ''' </summary>
    Private Sub btnAjustarNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjustarNotas.Click

        Dim vchave As String = ""
        Dim vtpEvento As String = ""
        Dim vnSeqEvento As String
        Dim vCaixaEntrada As String

        vnSeqEvento = ""
        vCaixaEntrada = ""

        Dim j As Integer

        ' Only selected rows are processed, each independently. A failure on one row does not stop
        ' the loop over the rest.
        For j = 0 To DataGridView1.SelectedRows.Count - 1

            ' EventoXML must be present on each selected row, because the text is loaded as XML
            ' before any other step.
            Dim vXmlEvento As String = DataGridView1.SelectedRows(j).Cells("EventoXML").Value.ToString.Trim
            Dim XmlDocEvento As New Xml.XmlDocument
            XmlDocEvento.XmlResolver = Nothing

            XmlDocEvento.LoadXml(vXmlEvento)

            ' Same parsing rules as in btnExecutarAnalise: the last procEventoNFe wins, and fields
            ' are read only when the first grandchild is infEvento.
            Dim EventoNFe As Xml.XmlNodeList = XmlDocEvento.GetElementsByTagName("procEventoNFe")

            Dim tpEvento As String = ""
            Dim nSeqEvento As String = ""
            Dim CNPJ As String = ""
            Dim verEventoEventoNFe As String = ""
            Dim detEvento As String = ""
            Dim xCorrecaoEventoNFe As String = ""
            Dim xJustEventoNFe As String = ""
            Dim dhEventoEventoNFe As String = ""
            Dim tpAmbEventoNFe As String = ""
            Dim chNFeEventoNFe As String = ""


            Dim n As Integer
            For n = 0 To EventoNFe.Count - 1

                tpEvento = ""
                nSeqEvento = ""
                CNPJ = ""
                verEventoEventoNFe = ""
                detEvento = ""
                xCorrecaoEventoNFe = ""
                xJustEventoNFe = ""
                dhEventoEventoNFe = ""
                tpAmbEventoNFe = ""
                chNFeEventoNFe = ""

                Dim ChildNodes As Xml.XmlNode
                ChildNodes = EventoNFe(n).ChildNodes(0)

                Dim child As Integer
                '======================================================================================================================================================
                For child = 0 To ChildNodes.ChildNodes.Count - 1
                    ' campos  infEVento = Detalhe
                    If ChildNodes.ChildNodes(0).Name.ToUpper = "infEvento".ToUpper Then

                        Dim ChildsinfEvento As Xml.XmlNode
                        ChildsinfEvento = ChildNodes.ChildNodes(0)

                        Dim ChildinfEvento As Integer
                        For ChildinfEvento = 0 To ChildsinfEvento.ChildNodes.Count - 1

                            If ChildsinfEvento.ChildNodes(ChildinfEvento).Name.ToUpper = "tpEvento".ToUpper Then
                                tpEvento = ChildsinfEvento.ChildNodes(ChildinfEvento).InnerText.Trim

                            ElseIf ChildsinfEvento.ChildNodes(ChildinfEvento).Name.ToUpper = "nSeqEvento".ToUpper Then
                                nSeqEvento = ChildsinfEvento.ChildNodes(ChildinfEvento).InnerText.Trim

                            ElseIf ChildsinfEvento.ChildNodes(ChildinfEvento).Name.ToUpper = "CNPJ".ToUpper Or ChildsinfEvento.ChildNodes(ChildinfEvento).Name.ToUpper = "CPF".ToUpper Then
                                CNPJ = ChildsinfEvento.ChildNodes(ChildinfEvento).InnerText.Trim

                            ElseIf ChildsinfEvento.ChildNodes(ChildinfEvento).Name.ToUpper = "verEvento".ToUpper Then
                                verEventoEventoNFe = ChildsinfEvento.ChildNodes(ChildinfEvento).InnerText.Trim

                            ElseIf ChildsinfEvento.ChildNodes(ChildinfEvento).Name.ToUpper = "detEvento".ToUpper Then

                                ' As in the analysis handler, this depends on tpEvento appearing
                                ' before detEvento in the XML.
                                If tpEvento = "110110" Then
                                    detEvento = ChildsinfEvento.ChildNodes(ChildinfEvento).ChildNodes(0).InnerText
                                    xCorrecaoEventoNFe = ChildsinfEvento.ChildNodes(ChildinfEvento).ChildNodes(1).InnerText
                                Else
                                    detEvento = ChildsinfEvento.ChildNodes(ChildinfEvento).ChildNodes(0).InnerText
                                End If

                            ElseIf ChildsinfEvento.ChildNodes(ChildinfEvento).Name.ToUpper = "xJust".ToUpper Then
                                xJustEventoNFe = ChildsinfEvento.ChildNodes(ChildinfEvento).InnerText.Trim

                            ElseIf ChildsinfEvento.ChildNodes(ChildinfEvento).Name.ToUpper = "dhEvento".ToUpper Then
                                ' The converted date text is not sent to the database below. The
                                ' date columns come from grid cells instead.
                                dhEventoEventoNFe = ChildsinfEvento.ChildNodes(ChildinfEvento).InnerText.Trim.Replace("T", " ")

                            ElseIf ChildsinfEvento.ChildNodes(ChildinfEvento).Name.ToUpper = "tpAmb".ToUpper Then
                                tpAmbEventoNFe = ChildsinfEvento.ChildNodes(ChildinfEvento).InnerText.Trim

                            ElseIf ChildsinfEvento.ChildNodes(ChildinfEvento).Name.ToUpper = "chNFe".ToUpper Then
                                chNFeEventoNFe = ChildsinfEvento.ChildNodes(ChildinfEvento).InnerText.Trim


                            End If
                        Next

                    End If
                Next
                '======================================================================================================================================================


            Next


            'campos=S chave de acesso
            vchave = DataGridView1.SelectedRows(j).Cells("ChaveAcessoNFE").Value
            ' The stored values decide which RFDNFEEVE row is deleted further down. The XML values
            ' decide what is inserted.
            vtpEvento = DataGridView1.SelectedRows(j).Cells("tpEvento").Value
            vnSeqEvento = DataGridView1.SelectedRows(j).Cells("nSeqEvento").Value
            vCaixaEntrada = DataGridView1.SelectedRows(j).Cells("CaixaEntrada").Value


            '================================================================================================

            Dim arrTexto2() As String = cmbCentralizadores.SelectedItem.ToString.Split("-")
            ' Same combo-based lookup as in PopulaGrid, repeated for each row, so the combo must
            ' still match the loaded grid.
            Dim strNomeCentralizador As String = arrTexto2(arrTexto2.Length - 1).Trim

            Dim RowsSelect() As DataRow = DataSetCentralizadores.Tables("TabelaBasesSPED").Select("Centralizador = " & Funcoes.aspas(strNomeCentralizador))

            Dim strCentralizador As String = RowsSelect(0).Item("Centralizador").ToString.Trim
            Dim strServidor As String = Funcoes.RetornaNomeInstanciaServidorLocalRemoto(RowsSelect(0).Item("ServidorLocalRemoto").ToString.Trim)

            Dim strSQL As String = ""

            Dim objConexao As New OleDbConnection
            Dim objCommand As New OleDbCommand()
            Dim objDataSetAux As New DataSet
            Dim daGeneric As New OleDbDataAdapter


            objCommand.Connection = objConexao

            ' Every selected row opens its own connection, which its transaction below depends on.
            objConexao.ConnectionString = "Provider=SQLOLEDB.1;Data Source=SQL." & strServidor & ".servidores.example,21433;Initial Catalog=" & strCentralizador & ";User ID=<usuario>;password=<senha>;LANGUAGE=us_english;Use Procedure for Prepare=1;Connection Lifetime=0;Max Pool Size=100;Pooling=True;Encrypt=yes"
            objCommand.Connection = objConexao
            If objConexao.State = ConnectionState.Closed Then
                objConexao.Open()
            End If
            ' The transaction starts before the first read, and objCommand carries it into every
            ' statement for this row, reads included.
            objTran = objConexao.BeginTransaction()
            objCommand.Transaction = objTran

            Dim vEntrouNFE As Boolean = False
            ' Existence of the note in RFDNFE decides between the two repair paths below.
            strSQL = "select 1 from RFDNFE b with (nolock)"
            strSQL = strSQL & " where b.CaixaEntrada = " & Funcoes.aspas(vCaixaEntrada)
            strSQL = strSQL & " and b.ChaveAcessoNFE = " & Funcoes.aspas(chNFeEventoNFe)

            objCommand.CommandText = strSQL
            Dim Row As OleDb.OleDbDataReader = objCommand.ExecuteReader
            If Row.Read Then
                vEntrouNFE = True
            End If
            ' The reader must be closed before objCommand runs its next statement on this
            ' connection.
            Row.Close()

            ' An exception in any statement ends this row's work with a message, and the loop
            ' moves on. The row's statements share one transaction, so they are undone together.
            Try
                ' Matching rows only get the OK verdict, and the transaction then commits with no
                ' writes.
                If chNFeEventoNFe = vchave And tpEvento = vtpEvento And nSeqEvento = vnSeqEvento And vEntrouNFE = True Then
                    DataGridView1.SelectedRows(j).Cells("StatusAnalise").Value = "Tudo Ok, sem erro entre o conteudo XML e a Chave de Acesso"

                Else
                    If vEntrouNFE = False Then
                        ' This verdict is written before the database work, so it stays on the row
                        ' even if that work is later rolled back.
                        DataGridView1.SelectedRows(j).Cells("StatusAnalise").Value = "Gravar o Evento na RFDNFEEVE se ja não existir"

                        ' Looks for an RFDNFEEVE row that already has the XML's inbox, key, type
                        ' and sequence, so the insert below never adds a second copy.
                        strSQL = "select 1 from RFDNFEEVE b with (nolock)"
                        strSQL = strSQL & " where b.CaixaEntrada = " & Funcoes.aspas(vCaixaEntrada)
                        strSQL = strSQL & " and b.ChaveAcessoNFE = " & Funcoes.aspas(chNFeEventoNFe)
                        strSQL = strSQL & " and  tpEvento = " & Funcoes.aspas(tpEvento)
                        strSQL = strSQL & " and  nSeqEvento = " & Funcoes.aspas(nSeqEvento)

                        objCommand.CommandText = strSQL
                        Row = objCommand.ExecuteReader
                        ' Read's result is kept in a variable because the reader has to be closed
                        ' before the insert can run on the same command.
                        Dim vExisteEvento As Boolean = Row.Read
                        Row.Close()

                        If Not vExisteEvento Then

                            ' The new row takes key, type, sequence, version, author, description,
                            ' correction and justification from the XML. Dates, response fields,
                            ' recipient data, protocol and the XML text come from the selected
                            ' grid row.
                            strSQL = "insert into RFDNFEEVE ("

                            strSQL = strSQL & "CaixaEntrada,"
                            strSQL = strSQL & "ChaveAcessoNFE,"
                            strSQL = strSQL & "tpEvento,"
                            strSQL = strSQL & "nSeqEvento,"
                            strSQL = strSQL & "verEvento,"
                            strSQL = strSQL & "CNPJCPFAutorEvento,"
                            strSQL = strSQL & "descEvento,"
                            strSQL = strSQL & "xCorrecao,"
                            strSQL = strSQL & "xJust,"
                            strSQL = strSQL & "DataEvento,"
                            strSQL = strSQL & "AmbienteSubmetido,"
                            strSQL = strSQL & "CodigoResposta,"
                            strSQL = strSQL & "DataHoraEnvio,"
                            strSQL = strSQL & "VersaoAplicProcesamento,"
                            strSQL = strSQL & "MensagemResposta,"
                            strSQL = strSQL & "CNPJCPFDest,"
                            strSQL = strSQL & "EmailDest,"
                            strSQL = strSQL & "DataHoraRecibo,"
                            strSQL = strSQL & "ProtocoloSefaz,"
                            strSQL = strSQL & "EventoXML"
                            strSQL = strSQL & ") values ("
                            strSQL = strSQL & Funcoes.aspas(vCaixaEntrada) & ","
                            strSQL = strSQL & Funcoes.aspas(chNFeEventoNFe) & ","
                            strSQL = strSQL & Funcoes.aspas(tpEvento) & ","
                            ' Val turns the sequence into an unquoted number: "01" becomes 1, and
                            ' text with no leading digits becomes 0.
                            strSQL = strSQL & Val(nSeqEvento) & ","
                            strSQL = strSQL & Funcoes.aspas(verEventoEventoNFe) & ","
                            strSQL = strSQL & Funcoes.aspas(CNPJ) & ","
                            strSQL = strSQL & Funcoes.aspas(detEvento) & ","
                            strSQL = strSQL & Funcoes.aspas(xCorrecaoEventoNFe) & ","
                            strSQL = strSQL & Funcoes.aspas(xJustEventoNFe) & ","
                            ' The date cells go through SQLDate with the column's SQL type name,
                            ' so each literal matches its target column.
                            strSQL = strSQL & Funcoes.SQLDate(DataGridView1.SelectedRows(j).Cells("DataEvento").Value, "S", "SMALLDATETIME") & ","
                            strSQL = strSQL & Funcoes.aspas(tpAmbEventoNFe) & ","
                            strSQL = strSQL & Funcoes.aspas(DataGridView1.SelectedRows(j).Cells("CodigoResposta").Value) & ","
                            strSQL = strSQL & Funcoes.SQLDate(DataGridView1.SelectedRows(j).Cells("DataHoraEnvio").Value, "S", "DATETIME") & ","
                            strSQL = strSQL & Funcoes.aspas(DataGridView1.SelectedRows(j).Cells("VersaoAplicProcesamento").Value) & ","
                            strSQL = strSQL & Funcoes.aspas(DataGridView1.SelectedRows(j).Cells("MensagemResposta").Value) & ","
                            strSQL = strSQL & Funcoes.aspas(DataGridView1.SelectedRows(j).Cells("CNPJCPFDest").Value) & ","
                            strSQL = strSQL & Funcoes.aspas(DataGridView1.SelectedRows(j).Cells("EmailDest").Value) & ","
                            strSQL = strSQL & Funcoes.SQLDate(DataGridView1.SelectedRows(j).Cells("DataHoraRecibo").Value, "S", "DATETIME") & ","
                            strSQL = strSQL & Funcoes.aspas(DataGridView1.SelectedRows(j).Cells("ProtocoloSefaz").Value) & ","
                            strSQL = strSQL & Funcoes.aspas(DataGridView1.SelectedRows(j).Cells("EventoXML").Value) & ")"

                            objCommand.CommandText = strSQL
                            objCommand.ExecuteNonQuery()
                        End If

                    Else
                        ' Any earlier EventosPerdidos row for the same inbox, key, type and
                        ' sequence is deleted first. Rerunning the repair therefore leaves one
                        ' copy rather than adding duplicates.
                        strSQL = " Delete from DBA.dbo.EventosPerdidos"
                        strSQL += " Where  CaixaEntrada = " & Funcoes.aspas(vCaixaEntrada)
                        strSQL += " and  ChaveAcessoNFE = " & Funcoes.aspas(chNFeEventoNFe)
                        strSQL += " and  tpEvento = " & Funcoes.aspas(tpEvento)
                        strSQL += " and  nSeqEvento = " & Val(nSeqEvento)

                        objCommand.CommandText = strSQL
                        objCommand.ExecuteNonQuery()

                        ' Unlike the RFDNFEEVE insert, this one omits DataHoraEnvio and
                        ' DataHoraRecibo.
                        strSQL = "insert into DBA.dbo.EventosPerdidos ("

                        strSQL = strSQL & "CaixaEntrada,"
                        strSQL = strSQL & "ChaveAcessoNFE,"
                        strSQL = strSQL & "tpEvento,"
                        strSQL = strSQL & "nSeqEvento,"
                        strSQL = strSQL & "verEvento,"
                        strSQL = strSQL & "CNPJCPFAutorEvento,"
                        strSQL = strSQL & "descEvento,"
                        strSQL = strSQL & "xCorrecao,"
                        strSQL = strSQL & "xJust,"
                        strSQL = strSQL & "DataEvento,"
                        strSQL = strSQL & "AmbienteSubmetido,"
                        strSQL = strSQL & "CodigoResposta,"
                        strSQL = strSQL & "VersaoAplicProcesamento,"
                        strSQL = strSQL & "MensagemResposta,"
                        strSQL = strSQL & "CNPJCPFDest,"
                        strSQL = strSQL & "EmailDest,"
                        strSQL = strSQL & "ProtocoloSefaz,"
                        strSQL = strSQL & "EventoXML"
                        strSQL = strSQL & ") values ("
                        strSQL = strSQL & Funcoes.aspas(vCaixaEntrada) & ","
                        strSQL = strSQL & Funcoes.aspas(chNFeEventoNFe) & ","
                        strSQL = strSQL & Funcoes.aspas(tpEvento) & ","
                        strSQL = strSQL & Val(nSeqEvento) & ","
                        strSQL = strSQL & Funcoes.aspas(verEventoEventoNFe) & ","
                        strSQL = strSQL & Funcoes.aspas(CNPJ) & ","
                        strSQL = strSQL & Funcoes.aspas(detEvento) & ","
                        strSQL = strSQL & Funcoes.aspas(xCorrecaoEventoNFe) & ","
                        strSQL = strSQL & Funcoes.aspas(xJustEventoNFe) & ","
                        strSQL = strSQL & Funcoes.SQLDate(DataGridView1.SelectedRows(j).Cells("DataEvento").Value, "S", "SMALLDATETIME") & ","
                        strSQL = strSQL & Funcoes.aspas(tpAmbEventoNFe) & ","
                        strSQL = strSQL & Funcoes.aspas(DataGridView1.SelectedRows(j).Cells("CodigoResposta").Value) & ","
                        ' Only the first 20 characters of VersaoAplicProcesamento are kept here. A
                        ' 25-character value loses its last 5.
                        strSQL = strSQL & Funcoes.aspas(Mid(DataGridView1.SelectedRows(j).Cells("VersaoAplicProcesamento").Value, 1, 20)) & ","
                        strSQL = strSQL & Funcoes.aspas(DataGridView1.SelectedRows(j).Cells("MensagemResposta").Value) & ","
                        strSQL = strSQL & Funcoes.aspas(DataGridView1.SelectedRows(j).Cells("CNPJCPFDest").Value) & ","
                        strSQL = strSQL & Funcoes.aspas(DataGridView1.SelectedRows(j).Cells("EmailDest").Value) & ","
                        strSQL = strSQL & Funcoes.aspas(DataGridView1.SelectedRows(j).Cells("ProtocoloSefaz").Value) & ","
                        strSQL = strSQL & Funcoes.aspas(DataGridView1.SelectedRows(j).Cells("EventoXML").Value) & ")"

                        objCommand.CommandText = strSQL
                        objCommand.ExecuteNonQuery()

                        ' On this path the verdict is written only after both statements succeed.
                        DataGridView1.SelectedRows(j).Cells("StatusAnalise").Value = "Gravar o Evento no DBA.dbo.EventosPerdidos"

                    End If

                    'EXCLUSAO
                    If vchave.Trim.Length = 0 Then

                        ' A row with no stored key is found by its whole EventoXML text together
                        ' with its stored key, tpEvento and nSeqEvento.
                        strSQL = " Delete from RFDNFEEVE"
                        ' EventoXML is compared as a whole text literal, so the stored XML must
                        ' match the grid cell character for character.
                        strSQL += " Where  EventoXML = " & Funcoes.aspas(DataGridView1.SelectedRows(j).Cells("EventoXML").Value)
                        strSQL += " and  ChaveAcessoNFE = " & Funcoes.aspas(vchave)
                        strSQL += " and  tpEvento = " & Funcoes.aspas(vtpEvento)
                        strSQL += " and  nSeqEvento = " & Funcoes.aspas(vnSeqEvento)

                    Else
                        ' The stored row is found by its grid values (vchave, vtpEvento,
                        ' vnSeqEvento), not by the values read from the XML. When the two sets
                        ' agree, the delete is skipped, since the stored row is already correct.
                        strSQL = " Delete from RFDNFEEVE"
                        ' CaixaEntrada comes from the grid row, so only the stored row for this
                        ' inbox can match.
                        strSQL += " Where  CaixaEntrada = " & Funcoes.aspas(vCaixaEntrada)
                        strSQL += " and  ChaveAcessoNFE = " & Funcoes.aspas(vchave)
                        strSQL += " and  tpEvento = " & Funcoes.aspas(vtpEvento)
                        strSQL += " and  nSeqEvento = " & Funcoes.aspas(vnSeqEvento)

                    End If

                    objCommand.CommandText = strSQL
                    ' Example: the grid holds sequence "1" and the XML says "2". The values
                    ' differ, so the row stored under sequence "1" is deleted, after the XML
                    ' version was inserted or logged above.
                    If Not (chNFeEventoNFe = vchave And tpEvento = vtpEvento And nSeqEvento = vnSeqEvento) Then
                        objCommand.ExecuteNonQuery()
                    End If

                End If

                ' Committing only here makes the row's inserts and deletes take effect together.
                objTran.Commit()
            Catch ex As Exception
                ' Rollback undoes this row's statements. The message then names the error, and the
                ' next selected row still gets processed.
                objTran.Rollback()
                MsgBox(ex.Message, vbCritical, "MENSAGEM")
            End Try

            ' The connection is closed for each row whether the row committed or rolled back.
            If objConexao.State = ConnectionState.Open Then
                objConexao.Close()
            End If

        Next

        ' Shown even when some rows failed inside the try block above; each failure was already
        ' reported with its own message.
        MsgBox("Processo Concluido!", vbInformation, "MENSAGEM")


    End Sub


    ''' <summary>
    ''' Lists notes in the date range whose NFeReferenciadas is blank, parses each note's XML for
    ''' NFref entries, and marks a note "Documento Divergente" when its XML holds a 44-character
    ''' reference that the table lacks.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Checks the combo's text, so the blank entry added by Load is rejected before the lookup
        ' below.
        If cmbCentralizadores.Text.ToString.Length = 0 Then
            MsgBox("Favor Selecionar Um Centralizador!", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        Dim arrTexto2() As String = cmbCentralizadores.SelectedItem.ToString.Split("-")
        Dim strNomeCentralizador As String = arrTexto2(arrTexto2.Length - 1).Trim

        Dim RowsSelect() As DataRow = DataSetCentralizadores.Tables("TabelaBasesSPED").Select("Centralizador = " & Funcoes.aspas(strNomeCentralizador))

        Dim strCentralizador As String = RowsSelect(0).Item("Centralizador").ToString.Trim
        Dim strServidor As String = Funcoes.RetornaNomeInstanciaServidorLocalRemoto(RowsSelect(0).Item("ServidorLocalRemoto").ToString.Trim)


        Dim strSQL As String = ""
        Dim objConexao As New OleDbConnection
        Dim objCommand As New OleDbCommand()
        Dim objDataSetAux As New DataSet

        objCommand.Connection = objConexao

        Dim daGeneric As New OleDbDataAdapter


        Try
            DataGridView1.Columns.Clear()

            objConexao.ConnectionString = "Provider=SQLOLEDB.1;Data Source=SQL." & strServidor & ".servidores.example,21433;Initial Catalog=" & strCentralizador & ";User ID=<usuario>;password=<senha>;LANGUAGE=us_english;Use Procedure for Prepare=1;Connection Lifetime=0;Max Pool Size=100;Pooling=True;Encrypt=yes"

            If objConexao.State = ConnectionState.Closed Then
                objConexao.Open()
            End If

            ' ReferenciadanoXML and Status are returned as empty columns, giving the loop below
            ' cells to fill. Button2 later reads both.
            strSQL = "SELECT "
            strSQL = strSQL & " x.CaixaEntrada, "
            strSQL = strSQL & " x.CNPJCPFEmitente, "
            strSQL = strSQL & " x.Serie, "
            strSQL = strSQL & " x.Numero, "
            strSQL = strSQL & " t.ChaveAcessoNFE, "
            strSQL = strSQL & " NFeReferenciadaEMalote = x.NFeReferenciadas, "
            strSQL = strSQL & " t.ConteudoXML, "
            strSQL = strSQL & " ReferenciadanoXML = '', "
            strSQL = strSQL & " Status = '' "
            strSQL = strSQL & " FROM NFEXML as t (NOLOCK)"
            strSQL = strSQL & " INNER JOIN TORROREXNota1 x (NOLOCK) ON (t.ChaveAcessoNFE = x.ChaveAcessoNFE )"
            ' Only notes with no stored reference, null or empty, are listed.
            strSQL = strSQL & " WHERE  ISNULL(x.NFeReferenciadas,'') = ''"

            ' Unlike PopulaGrid, the bounds come from the pickers' Value and go through SQLDate as
            ' DATE values.
            strSQL = strSQL & " AND x.DataEmissao >= " & Funcoes.SQLDate(txtDe.Value, "S", "DATE")
            strSQL = strSQL & " AND x.DataEmissao <= " & Funcoes.SQLDate(txtAte.Value, "S", "DATE")
            objCommand.CommandText = strSQL
            daGeneric.SelectCommand = objCommand

            daGeneric.Fill(objDataSetAux, "Tabela")

            DataGridView1.DataSource = objDataSetAux
            DataGridView1.DataMember = "Tabela"

            Dim vXml As String = ""
            Dim vXNFe As String = ""
            Dim vChaveAcessoNFE As String = ""
            Dim vDataEmissao As String = ""

            Dim j As Integer
            For j = 0 To DataGridView1.Rows.Count - 1

                ' ConteudoXML must be valid XML. A parse error ends the whole scan through the
                ' Catch below.
                Dim vXmlNFE As String = DataGridView1.Rows(j).Cells("ConteudoXML").Value.ToString.Trim
                Dim XmlDocNFe As New Xml.XmlDocument
                XmlDocNFe.XmlResolver = Nothing

                XmlDocNFe.LoadXml(vXmlNFE)

                ' For each infNFe, only NFref elements that are direct children of its first child
                ' are examined.
                Dim infNFe As Xml.XmlNodeList = XmlDocNFe.GetElementsByTagName("infNFe")

                Dim Text As String = ""

                Dim ReferenciadaEMalote As String = ""
                Dim vNFref As String = ""
                Dim refNFe As String = ""
                Dim CNPJCPFEmitente As String = ""

                Dim NumeroNota As String = ""
                Dim SerieNota As String = ""
                Dim DataEmissao As String = ""
                Dim ChaveAcessoNFE As String = ""

                Dim n As Integer
                For n = 0 To infNFe.Count - 1

                    ' These are reset for each infNFe, so when a note holds more than one, only
                    ' the last one's findings count.
                    refNFe = ""
                    CNPJCPFEmitente = ""
                    NumeroNota = ""
                    SerieNota = ""
                    DataEmissao = ""
                    ChaveAcessoNFE = ""

                    ' vNFref starts empty for each infNFe, so a block without NFref leaves it
                    ' empty.
                    vNFref = ""

                    '======================================================================================================================================================
                    Dim ChildNodes As Xml.XmlNode
                    ChildNodes = infNFe(n).ChildNodes(0)

                    Dim child As Integer
                    For child = 0 To ChildNodes.ChildNodes.Count - 1

                        If ChildNodes.ChildNodes(child).Name.ToUpper = "NFref".ToUpper Then
                            Dim ChildNodes1 As Xml.XmlNode
                            ChildNodes1 = ChildNodes.ChildNodes(child)

                            Dim child1 As Integer
                            For child1 = 0 To ChildNodes1.ChildNodes.Count - 1

                                ' Each child's text overwrites the previous one, so with two
                                ' referenced entries only the last one is kept.
                                vNFref = ChildNodes1.ChildNodes(child1).InnerText.Trim

                            Next

                        End If

                    Next
                    '======================================================================================================================================================

                Next

                ' An empty vNFref means no reference was found, and the note is marked OK.
                If vNFref.Length > 0 Then

                    ' The length is stored as text, so the test below compares it with the string
                    ' "44".
                    Dim Valor As String = vNFref.Length

                    ' Only a reference of exactly 44 characters is shown and marked divergent. For
                    ' example, a 44-character value is copied into ReferenciadanoXML, while a
                    ' 10-character value is marked OK.
                    If Valor = "44" Then
                        DataGridView1.Rows(j).Cells("ReferenciadanoXML").Value = vNFref
                        DataGridView1.Rows(j).Cells("Status").Value = "Documento Divergente"

                    Else
                        DataGridView1.Rows(j).Cells("Status").Value = "Documento OK"
                    End If
                Else
                    DataGridView1.Rows(j).Cells("Status").Value = "Documento OK"
                End If

            Next j


        Catch ex As Exception
            ' Exit Sub still runs the Finally block, so the completion message follows this error
            ' message.
            MsgBox(ex.Message, vbCritical, "MENSAGEM")
            Exit Sub

        Finally
            If objConexao.State = ConnectionState.Open Then
                objConexao.Close()
            End If

            ' Because it sits in Finally, the completion message appears after every run, failed
            ' ones included.
            MsgBox("Processamento Concluído!", vbInformation, "MENSAGEM")

        End Try



    End Sub


    ''' <summary>
    ''' Stores the reference key found in the XML into TORROREXNota1 for each selected row not
    ''' marked OK, asking for confirmation first.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Nothing is saved without a selection.
        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Favor Selecionar ao Menos Uma Linha para Salvar!", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        ' Answering No ends the handler before any connection is opened.
        If MsgBox("Deseja Realmente Salvar a(s) Chave(s) Referenciada(s) Selecionada(s) no E-Malote?", vbYesNo, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        ' The combo must still hold the centralizer that Button1 used, or the updates go to
        ' another database.
        Dim arrTexto2() As String = cmbCentralizadores.SelectedItem.ToString.Split("-")
        Dim strNomeCentralizador As String = arrTexto2(arrTexto2.Length - 1).Trim

        Dim RowsSelect() As DataRow = DataSetCentralizadores.Tables("TabelaBasesSPED").Select("Centralizador = " & Funcoes.aspas(strNomeCentralizador))

        Dim strCentralizador As String = RowsSelect(0).Item("Centralizador").ToString.Trim
        Dim strServidor As String = Funcoes.RetornaNomeInstanciaServidorLocalRemoto(RowsSelect(0).Item("ServidorLocalRemoto").ToString.Trim)


        Dim strSQL As String = ""
        Dim ContAtu As Integer = 0
        Dim objConexao As New OleDbConnection
        Dim objCommand As New OleDbCommand()

        objCommand.Connection = objConexao

        Try
            ' One connection serves all updates, with no transaction. Each update stands alone, so
            ' an error stops the loop but keeps the updates already made.
            objConexao.ConnectionString = "Provider=SQLOLEDB.1;Data Source=SQL." & strServidor & ".servidores.example,21433;Initial Catalog=" & strCentralizador & ";User ID=<usuario>;password=<senha>;LANGUAGE=us_english;Use Procedure for Prepare=1;Connection Lifetime=0;Max Pool Size=100;Pooling=True;Encrypt=yes"
            objCommand.Connection = objConexao

            If objConexao.State = ConnectionState.Closed Then
                objConexao.Open()
            End If

            Dim i As Integer

            For i = 0 To DataGridView1.SelectedRows.Count - 1

                ' Rows marked OK are skipped, with one message for each such row.
                If DataGridView1.SelectedRows(i).Cells("Status").Value = "Documento OK" Then
                    MsgBox("Documento Selecionado Com Status OK, Não Será Salvo!", vbInformation, "MENSAGEM")
                Else
                    ' Sets NFeReferenciadas to the key found in the XML. The note is matched on
                    ' inbox, emitter, series, number and access key, all read from the grid row.
                    strSQL = " UPDATE TORROREXNota1"
                    strSQL += " SET NFeReferenciadas = " & Funcoes.aspas(DataGridView1.SelectedRows(i).Cells("ReferenciadanoXML").Value)
                    strSQL += " WHERE CaixaEntrada = " & Funcoes.aspas(DataGridView1.SelectedRows(i).Cells("CaixaEntrada").Value)
                    strSQL += " AND CNPJCPFEmitente = " & Funcoes.aspas(DataGridView1.SelectedRows(i).Cells("CNPJCPFEmitente").Value)
                    strSQL += " AND Serie = " & Funcoes.aspas(DataGridView1.SelectedRows(i).Cells("Serie").Value)
                    strSQL += " AND Numero = " & Funcoes.aspas(DataGridView1.SelectedRows(i).Cells("Numero").Value)
                    strSQL += " AND ChaveAcessoNFE = " & Funcoes.aspas(DataGridView1.SelectedRows(i).Cells("ChaveAcessoNFE").Value)

                    objCommand.CommandText = strSQL
                    objCommand.ExecuteNonQuery()

                    ' Counts executed updates, not rows the database changed.
                    ContAtu += 1

                End If

            Next

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM")
            Exit Sub

        Finally
            If objConexao.State = ConnectionState.Open Then
                objConexao.Close()
            End If

            ' Shown from Finally even after an error. Example: with three rows selected, where the
            ' first is OK, the second saves and the third fails, the message reports 1.
            MsgBox("Foram Salvas " & ContAtu & " Chave(s) Referenciada(s) Com Sucesso!!", vbInformation, "MENSAGEM")

        End Try


    End Sub

    ''' <summary>
    ''' Uses a fixed catalog and server instead of the combo. Lists products whose OrigemMercadoria
    ''' differs from the same product in another fixed database, and enables Button5 when any are
    ''' found.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        ' The same fixed value is used as the catalog name below.
        Dim strNomeCentralizador As String = "15347973000179"

        Dim strCentralizador As String = strNomeCentralizador
        Dim strServidor As String = "ROXO"

        Dim strSQL As String = ""

        Dim ContAtu As Integer = 0

        Dim objConexao As New OleDbConnection
        Dim objCommand As New OleDbCommand()
        Dim objDataSetAux As New DataSet
        Dim daGeneric As New OleDbDataAdapter

        Try
            objConexao.ConnectionString = "Provider=SQLOLEDB.1;Data Source=SQL." & strServidor & ".servidores.example,21433;Initial Catalog=" & strCentralizador & ";User ID=<usuario>;password=<senha>;LANGUAGE=us_english;Use Procedure for Prepare=1;Connection Lifetime=0;Max Pool Size=100;Pooling=True;Encrypt=yes"

            objCommand.Connection = objConexao

            If objConexao.State = ConnectionState.Closed Then
                objConexao.Open()
            End If

            ' Here orig is this catalog's Produtos, and the other database's table is named in
            ' full. Rows join on cnpjcpfMandatorio and Produto, and only those with different
            ' OrigemMercadoria are kept.
            strSQL = " SELECT orig.OrigemMercadoria, * "
            strSQL += " from" & vbTab & "Produtos orig (nolock)"
            strSQL += " INNER JOIN [07705530000184].dbo.Produtos ON ( "
            strSQL += " orig.cnpjcpfMandatorio" & vbTab & "= [07705530000184].dbo.Produtos.cnpjcpfMandatorio"
            strSQL += " and" & vbTab & "orig.Produto" & vbTab & vbTab & vbTab & "= [07705530000184].dbo.Produtos.Produto )"
            strSQL += " WHERE" & vbTab & "orig.OrigemMercadoria  <> [07705530000184].dbo.Produtos.OrigemMercadoria"

            objCommand.CommandText = strSQL
            daGeneric.SelectCommand = objCommand
            daGeneric.Fill(objDataSetAux, "Tabela")

            ' Button5 reads the Produto cell of the selected rows in this result.
            DataGridView1.DataSource = objDataSetAux
            DataGridView1.DataMember = "Tabela"

            ' The count shown is the number of divergent product rows found.
            ContAtu = DataGridView1.Rows.Count

            ' Only a non-empty result enables saving, so Button5 refuses to run after an empty
            ' search.
            If DataGridView1.Rows.Count > 0 Then
                LiberarDivergencias = "1"
            End If


        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM")
            Exit Sub
        Finally
            If objConexao.State = ConnectionState.Open Then
                objConexao.Close()
            End If

            ' Shown from Finally, so it also follows an error message, with a count of 0.
            MsgBox("Foram Selecionados " & ContAtu & " Produtos da Loja 036 a Qual está com a OrigemMercadoria <> da Loja 008!!", vbInformation, "MENSAGEM")

        End Try

    End Sub

    ''' <summary>
    ''' Copies product fields from the other fixed database into this catalog's Produtos, once for
    ''' each selected row from Button4's result. After the save, Button4 has to run again before the
    ''' next one.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        Dim strNomeCentralizador As String = "15347973000179"

        Dim strCentralizador As String = strNomeCentralizador
        Dim strServidor As String = "ROXO"

        Dim strSQL As String = ""

        Dim ContAtu As Integer = 0

        Dim objConexao As New OleDbConnection
        Dim objCommand As New OleDbCommand()
        Dim objDataSetAux As New DataSet
        Dim daGeneric As New OleDbDataAdapter

        ' An empty grid means there is nothing to save.
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Há Divergências para Salvar!", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        ' The string flag is compared with a number here, so "0" matches and blocks the save until
        ' Button4 has found divergences.
        If LiberarDivergencias = 0 Then
            MsgBox("Favor Selecionar as Divergências para Salvar!", vbInformation, "MENSAGEM")
            Exit Sub
        End If


        Try
            objConexao.ConnectionString = "Provider=SQLOLEDB.1;Data Source=SQL." & strServidor & ".servidores.example,21433;Initial Catalog=" & strCentralizador & ";User ID=<usuario>;password=<senha>;LANGUAGE=us_english;Use Procedure for Prepare=1;Connection Lifetime=0;Max Pool Size=100;Pooling=True;Encrypt=yes"

            objCommand.Connection = objConexao

            If objConexao.State = ConnectionState.Closed Then
                objConexao.Open()
            End If

            Dim i As Integer

            ' One UPDATE runs for each selected row on a shared connection, with no transaction.
            ' Updates done before an error are kept.
            For i = 0 To DataGridView1.SelectedRows.Count - 1

                ' In this UPDATE, orig is the other database's Produtos and the target is this
                ' catalog's Produtos, the reverse of Button4's alias. Data flows from the other
                ' database into this one.
                strSQL = "update Produtos set "

                strSQL += "CB" & vbTab & vbTab & vbTab & vbTab & "        = orig.CB, "
                strSQL += "Apelido" & vbTab & vbTab & vbTab & vbTab & vbTab & "= orig.Apelido, "
                strSQL += "ValorRefVenda" & vbTab & vbTab & vbTab & "= orig.ValorRefVenda, "
                strSQL += "ProdutoRegistroSped" & vbTab & vbTab & "= orig.ProdutoRegistroSped, "
                strSQL += "Descricao" & vbTab & vbTab & vbTab & vbTab & "= orig.Descricao, "
                strSQL += "DescricaoFiscal" & vbTab & vbTab & vbTab & "= orig.DescricaoFiscal, "
                strSQL += "UnidadeEstoque" & vbTab & vbTab & vbTab & "= orig.UnidadeEstoque, "
                strSQL += "UnidadeComercial" & vbTab & vbTab & "= orig.UnidadeComercial, "
                strSQL += "FatorConvComercial" & vbTab & vbTab & "= orig.FatorConvComercial, "
                strSQL += "TipoItem" & vbTab & vbTab & vbTab & vbTab & "= orig.TipoItem, "
                strSQL += "GeneroItem" & vbTab & vbTab & vbTab & vbTab & "= orig.GeneroItem, "
                strSQL += "CodigoServico" & vbTab & vbTab & vbTab & "= orig.CodigoServico, "
                strSQL += "OrigemMercadoria" & vbTab & vbTab & "= orig.OrigemMercadoria, "
                strSQL += "ContaContabil" & vbTab & vbTab & vbTab & "= orig.ContaContabil, "
                strSQL += "ContaContabilEntradas" & vbTab & "= orig.ContaContabilEntradas, "
                strSQL += "EX_IPI" & vbTab & vbTab & vbTab & vbTab & vbTab & "= orig.EX_IPI, "
                strSQL += "DataCadastramento" & vbTab & vbTab & "= orig.DataCadastramento, "
                strSQL += "UsuarioAlteracao" & vbTab & vbTab & "= orig.UsuarioAlteracao, "
                strSQL += "Capitulo" & vbTab & vbTab & vbTab & vbTab & "= orig.Capitulo, "
                strSQL += "Item" & vbTab & vbTab & vbTab & vbTab & vbTab & "= orig.Item, "
                strSQL += "DataVigencia" & vbTab & vbTab & vbTab & "= orig.DataVigencia, "
                strSQL += "DataCriacao" & vbTab & vbTab & vbTab & vbTab & "= orig.DataCriacao, "
                strSQL += "UsuarioCriacao" & vbTab & vbTab & vbTab & "= orig.UsuarioCriacao, "
                strSQL += "IndicadorPropriedade" & vbTab & "= orig.IndicadorPropriedade, "
                strSQL += "CnpjCpfPropriedade" & vbTab & vbTab & "= orig.CnpjCpfPropriedade, "
                strSQL += "FlagCombustivel" & vbTab & vbTab & vbTab & "= orig.FlagCombustivel, "
                strSQL += "BloqueadoImpSPED" & vbTab & vbTab & "= orig.BloqueadoImpSPED, "
                strSQL += "cProdANP" & vbTab & vbTab & vbTab & vbTab & "= orig.cProdANP, "
                strSQL += "FormulacaoDireta" & vbTab & vbTab & "= orig.FormulacaoDireta, "
                strSQL += "Desativado" & vbTab & vbTab & vbTab & vbTab & "= orig.Desativado, "
                strSQL += "NaoSincBuffer" & vbTab & vbTab & vbTab & "= orig.NaoSincBuffer, "
                strSQL += "IgnorarDivergICMS" & vbTab & vbTab & "= orig.IgnorarDivergICMS, "
                strSQL += "ArmazemSped" & vbTab & vbTab & vbTab & vbTab & "= orig.ArmazemSped, "
                strSQL += "FlagGenerico" & vbTab & vbTab & vbTab & "= orig.FlagGenerico, "
                strSQL += "FlagControlaEstoque" & vbTab & vbTab & "= orig.FlagControlaEstoque, "
                strSQL += "Ficha" & vbTab & vbTab & vbTab & vbTab & vbTab & "= orig.Ficha, "
                strSQL += "Departamento" & vbTab & vbTab & vbTab & "= orig.Departamento, "
                strSQL += "Setor" & vbTab & vbTab & vbTab & vbTab & vbTab & "= orig.Setor, "
                strSQL += "Grupo" & vbTab & vbTab & vbTab & vbTab & vbTab & "= orig.Grupo, "
                strSQL += "SubGrupo" & vbTab & vbTab & vbTab & vbTab & "= orig.SubGrupo, "
                strSQL += "Familia" & vbTab & vbTab & vbTab & vbTab & vbTab & "= orig.Familia, "
                strSQL += "FlagJaUsadoSPED" & vbTab & vbTab & vbTab & "= orig.FlagJaUsadoSPED, "
                strSQL += "ProdutoInsumoConsumoCreditoICMS = orig.ProdutoInsumoConsumoCreditoICMS, "
                strSQL += "QtdeUnitICMSValorPauta  = orig.QtdeUnitICMSValorPauta "

                ' The UPDATE ... FROM join limits the change to the same mandatory party and
                ' product on both sides.
                strSQL += "from" & vbTab & "[07705530000184].dbo.Produtos orig (nolock) "
                strSQL += "where" & vbTab & "orig.cnpjcpfMandatorio" & vbTab & "= Produtos.cnpjcpfMandatorio "
                ' The Produto cell of the selected row picks the product on both sides. It must
                ' exist as a column in Button4's result.
                strSQL += " and" & vbTab & vbTab & "orig.Produto" & vbTab & vbTab & vbTab & "= " & Funcoes.aspas(DataGridView1.SelectedRows(i).Cells("Produto").Value)
                strSQL += " and" & vbTab & vbTab & "Produtos.Produto" & vbTab & vbTab & vbTab & "= " & Funcoes.aspas(DataGridView1.SelectedRows(i).Cells("Produto").Value)
                strSQL += " and" & vbTab & vbTab & "orig.Produto" & vbTab & vbTab & vbTab & "= Produtos.Produto"
                ' Only products that still differ are touched. Saving the same row twice updates
                ' nothing the second time, though ContAtu is still increased.
                strSQL += " and" & vbTab & vbTab & "orig.OrigemMercadoria  <> Produtos.OrigemMercadoria "

                objCommand.CommandText = strSQL
                objCommand.ExecuteNonQuery()

                ContAtu += 1

            Next

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM")
            Exit Sub

        Finally

            If objConexao.State = ConnectionState.Open Then
                objConexao.Close()
            End If

            ' The flag is reset even after an error, so Button4 must be run again before the next
            ' save.
            LiberarDivergencias = "0"

            ' The count is the number of selected rows processed, not the number of rows the
            ' database changed.
            MsgBox("Foram Salvas " & ContAtu & " Divergência(s) Com Sucesso!!", vbInformation, "MENSAGEM")

        End Try

    End Sub

End Class
