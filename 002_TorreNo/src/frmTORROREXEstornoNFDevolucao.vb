' Lists returned and devolution invoices for one period and one head-office inbox so that the user
' can select them and post reversal adjustments. The caller sets the public fields (Ano, Mes,
' CaixaEntradaMatriz, CaixaEntrada, IND_OPER, COD_MOD, CodContribuicaoDefault) before use. Refresh
' runs the query from MontaSelect through PopularGrid into the grid. Save reads only the selected
' grid rows and turns each one into a PIS adjustment and a COFINS adjustment through the M220M620
' or M110M510 helper, depending on IND_OPER. The database connection is shared and opened only for
' the duration of PopularGrid.
Imports RaldaTor.Diversos
Imports TORROREXFuncoes
Imports System.Data.OleDb
Public Class frmTORROREXEstornoNFDevolucao
    Private Funcoes As New TORROREXMonitorFuncoes

    ''' <summary>
    ''' The connection is set up once in Form_Load and reused by cmd. PopularGrid opens it when it
    ''' is closed and always closes it in its Finally block.
    ''' </summary>
    Private DB As New OleDbConnection
    Private cmd As New OleDbCommand
    Private RS As OleDbDataReader
    ''' <summary>
    ''' This field is shared: MontaSelect overwrites it and also returns it, and btnRefresh_Click
    ''' stores the result back into it.
    ''' </summary>
    Private SQL As String = ""
    ''' <summary>
    ''' These CFOPs are inlined verbatim into an SQL IN clause and are split on commas for the user
    ''' message. Each entry must therefore stay quoted and comma separated.
    ''' </summary>
    Private ListaCFOPDevolucaoSaidas As String = "'5201','5202','5203','5204' ,'5410','5411','5660','5661','5662','6201','6202','6410','6411','6660','6661','6662'"
    Private ListaCFOPDevolucaoEntradas As String = "'1201','1202','1203','1204' ,'1410','1411','1660','1661','1662','2201','2202','2410','2411','2660','2661','2662'"

    ''' <summary>
    ''' Used as COD_CONT for the M220/M620 adjustments. It is not used in the IND_OPER = "1" path.
    ''' </summary>
    Public CodContribuicaoDefault As String = ""
    Public CaixaEntradaMatriz As String = ""
    Public CaixaEntrada As String = ""
    Public IND_OPER As String = ""
    Public COD_MOD As String = ""
    Public NomeCaixaEntrada As String = ""
    Public UF As String = ""
    Public Ano As String = ""
    Public Mes As String = ""

    ''' <summary>
    ''' Ctrl+S selects every grid row. This matters because btnSalvar_Click processes only the
    ''' selected rows.
    ''' </summary>
    Private Sub frmImpMovDOC_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If (e.Control And e.KeyCode = Keys.S) Then
            For m As Integer = 0 To dtg.Rows.Count - 1
                dtg.Rows(m).Selected = True
            Next
        End If

    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DB.ConnectionString = ConnectionStringDB
        cmd.Connection = DB
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Nothing is queried until the caller has set COD_MOD. Blank or whitespace-only values
        ' make the button do nothing.
        If COD_MOD.Trim.Length = 0 Then Exit Sub
        SQL = MontaSelect(COD_MOD)
        PopularGrid(SQL)
    End Sub

    ''' <summary>
    ''' The reader is copied into a DataTable whose columns are added without a type, so every value
    ''' is stored as text. For that reason, grid sorting compares strings, so "10" comes before "9".
    ''' The whole form is disabled while the load runs, and the Finally block re-enables it even
    ''' when an error is caught.
    ''' </summary>
    Private Sub PopularGrid(ByVal SQLString As String)
        Dim DT As New DataSet
        Dim SDA As New OleDbDataAdapter
        Dim DR As DataRow
        Dim DTR As DataTable
        Dim Res As String
        Dim ColName As String
        Dim i, j As Integer
        Try
            LimpaGrid()
            If DB.State = ConnectionState.Closed Then DB.Open()
            Me.Cursor = Cursors.WaitCursor
            Me.Enabled = False

            cmd.CommandTimeout = 600
            ' ORDER BY is appended here rather than in MontaSelect, so it follows the GROUP BY
            ' that MontaSelect ends with.
            SQLString &= " ORDER BY NUM_DOC"
            cmd.CommandText = SQLString
            RS = cmd.ExecuteReader
            DTR = New DataTable("Tabela")
            'Pega o nome das colunas
            For i = 0 To (RS.FieldCount() - 1)
                ColName = RS.GetName(i)
                DTR.Columns.Add(ColName)
            Next i
            'Carrega os Itens
            While RS.Read = True
                DR = DTR.NewRow
                For j = 0 To (RS.FieldCount() - 1)
                    ColName = RS.GetName(j)
                    DR(ColName) = RS.Item(j)
                Next j
                DTR.Rows.Add(DR)
                ' DoEvents keeps the window repainting during long reads. The form is disabled, so
                ' the user cannot click anything meanwhile.
                Application.DoEvents()
            End While
            RS.Close()
            DT.Tables.Add(DTR)
            dtg.DataSource = DT
            dtg.DataMember = "Tabela"
            FormataGrid()
            'Mensagens
            Res = "Seleção Feita de Itens que estão com uma das CFOPs abaixo:" & vbNewLine & vbNewLine
            If IND_OPER = "1" Then
                Dim ListaDevolucaoSaidas() As String = ListaCFOPDevolucaoSaidas.Split(","c)
                For i = 0 To ListaDevolucaoSaidas.Length - 1
                    Res &= vbNewLine & " -> " & ListaDevolucaoSaidas(i)
                Next
            Else
                Dim ListaDevolucaoEntradas() As String = ListaCFOPDevolucaoEntradas.Split(","c)
                For i = 0 To ListaDevolucaoEntradas.Length - 1
                    Res &= vbNewLine & " -> " & ListaDevolucaoEntradas(i)
                Next
            End If
            ' Any IND_OPER other than "0" gets the shorter text. The SQL condition on CST >= '70'
            ' is applied for every IND_OPER value, though.
            If IND_OPER = "0" Then
                Res &= vbNewLine & " -> Para C170_VL_PIS e C170_VL_COFINS diferentes de ZERO, ou se for Regime Cumulativo CSTs do PIS/COFINS maior ou igual a '70'"
            Else
                Res &= vbNewLine & " -> Para C170_VL_PIS e C170_VL_COFINS diferentes de ZERO"
            End If
            MsgBox(Res, MsgBoxStyle.Exclamation, "MENSAGEM")
        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
            Me.Cursor = Cursors.Default
            Me.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Builds one row per document (COD_MOD, SER, NUM_DOC, COD_PART) and per pair of PIS/COFINS
    ''' rates. A document whose items carry different rates therefore appears once per rate pair.
    ''' The TipoDocumento argument is not read; the filter uses the COD_MOD field.
    ''' </summary>
    Private Function MontaSelect(ByVal TipoDocumento As String) As String
        SQL = "SELECT"
        SQL &= " SER,"
        SQL &= " NUM_DOC,"
        SQL &= " COD_MOD,"
        SQL &= " COD_PART,"
        SQL &= " R150_PART_NOME = MAX(UPPER(R150_PART_NOME)),"
        SQL &= " DT_DOC = MAX(DT_DOC),"
        SQL &= " C170_VL_BC_PIS = SUM(C170_VL_BC_PIS),"
        SQL &= " C170_VL_BC_COFINS = SUM(C170_VL_BC_COFINS),"
        SQL &= " C170_CST_PIS = MAX(C170_CST_PIS),"
        SQL &= " C170_CST_COFINS = MAX(C170_CST_COFINS),"
        ' For items with CST >= '70', PIS is recomputed at 0.65% of item + IPI + freight +
        ' insurance + other charges − discount. For example, 1000 + 100 + 50 + 0 + 0 − 150 = 1000
        ' gives 6.50. COFINS below uses 3.0% of the same base, giving 30.00. Other items keep
        ' their stored value.
        SQL &= " C170_VL_PIS = SUM( case when C170_CST_PIS >= '70' then convert(decimal(12,2),(C170_VL_ITEM + C170_VL_IPI + C170_VL_FRT + C170_VL_SEG + C170_VL_OUT_DA - C170_VL_DESC) * 0.65 / 100) "
        SQL &= " else C170_VL_PIS end ),"
        ' CST is compared as text. With two-digit codes, '70' through '99' pass and '01' through
        ' '69' do not.
        SQL &= " C170_ALIQ_PIS = case when max(C170_CST_PIS) >= '70' then 0.65 else C170_ALIQ_PIS end,"
        SQL &= " C170_VL_COFINS = SUM( case when C170_CST_COFINS >= '70' then convert(decimal(12,2),(C170_VL_ITEM + C170_VL_IPI + C170_VL_FRT + C170_VL_SEG + C170_VL_OUT_DA - C170_VL_DESC) * 3.0 / 100) "
        SQL &= " else C170_VL_COFINS end ),"
        SQL &= " C170_ALIQ_COFINS = case when max(C170_CST_COFINS) >= '70' then 3.0 else C170_ALIQ_COFINS end"
        SQL &= " FROM Buffer_C100 (NOLOCK)"

        SQL &= " WHERE Ano=" & Funcoes.aspas(Ano)
        SQL &= " AND Mes=" & Funcoes.aspas(Mes)
        SQL &= " AND CaixaEntradaMatriz=" & Funcoes.aspas(CaixaEntradaMatriz)
        ' IND_OPER "1" selects the outgoing devolution CFOPs (5xxx/6xxx). Every other value,
        ' including blank, selects the incoming list (1xxx/2xxx).
        If IND_OPER = "1" Then
            SQL &= " AND C170_CFOP IN (" & ListaCFOPDevolucaoSaidas & ")"
        Else
            SQL &= " AND C170_CFOP IN (" & ListaCFOPDevolucaoEntradas & ")"
        End If
        SQL &= " AND Status='C'"
        SQL &= " AND IND_OPER=" & Funcoes.aspas(IND_OPER)
        SQL &= " AND COD_MOD=" & Funcoes.aspas(COD_MOD)
        ' A row is kept when both stored values are non-zero, or when the PIS CST is '70' or above
        ' even if the values are zero. In the second case the recomputed amounts above provide the
        ' values.
        SQL &= " AND ( (C170_VL_PIS <> 0 AND C170_VL_COFINS <> 0) or C170_CST_PIS >= '70' )"

        SQL &= " GROUP BY COD_MOD, SER, NUM_DOC, COD_PART, C170_ALIQ_PIS, C170_ALIQ_COFINS"

        Return SQL
    End Function

    ''' <summary>
    ''' Both branches of the last-column test set the same mode. Programmatic sort mode hands
    ''' sorting to dtg_ColumnHeaderMouseClick.
    ''' </summary>
    Private Sub FormataGrid()
        For i = 0 To dtg.ColumnCount - 1
            If i = dtg.ColumnCount - 1 Then
                dtg.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                dtg.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
            dtg.Columns(i).SortMode = DataGridViewColumnSortMode.Programmatic
        Next
        dtg.ScrollBars = ScrollBars.Both
        dtg.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        dtg.AllowUserToAddRows = False
        dtg.AllowUserToDeleteRows = False
        dtg.AllowUserToResizeColumns = True
        dtg.AllowUserToResizeRows = False
        Dim _alternatingCellStyle As DataGridViewCellStyle = New DataGridViewCellStyle
        _alternatingCellStyle.BackColor = Color.FromArgb(216, 228, 248)
        dtg.AlternatingRowsDefaultCellStyle = _alternatingCellStyle

        'Seleção da Linha Inteira
        dtg.MultiSelect = True
        dtg.ReadOnly = True
        dtg.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        'Remover o indicados de linha
        dtg.RowHeadersVisible = False
    End Sub

    ''' <summary>
    ''' The direction toggles from the grid's current sort order, not per column. If column A is
    ''' sorted ascending, clicking column B sorts B descending first.
    ''' </summary>
    Private Sub dtg_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dtg.ColumnHeaderMouseClick
        Dim newColumn As DataGridViewColumn = dtg.Columns.Item(e.ColumnIndex)
        'Ordena por um Coluna Especifica
        If dtg.SortOrder = SortOrder.Ascending Then
            dtg.Sort(newColumn, System.ComponentModel.ListSortDirection.Descending)
        Else
            dtg.Sort(newColumn, System.ComponentModel.ListSortDirection.Ascending)
        End If
    End Sub

    ''' <summary>
    ''' Columns are cleared as well as the source, so a new query with a different column set does
    ''' not leave stale columns behind.
    ''' </summary>
    Private Sub LimpaGrid()
        dtg.DataSource = Nothing
        dtg.Columns.Clear()
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        If dtg.SelectedRows.Count = 0 Then
            MsgBox("Não Existem Registros Relacionados/Selecionados Na Tela Para Salvar", MsgBoxStyle.Exclamation, "MENSÄGEM")
            Exit Sub
        End If

        ' Answering No cancels before anything is removed or inserted.
        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim M220M620 As New M220M620(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)
        Dim M110M510 As New M110M510(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)

        ' The removal calls run once, before any insert. A False stops the save with nothing
        ' inserted. If the M620 removal fails, the M220 removal has already been called. For an
        ' IND_OPER other than "0" or "1", no removal happens and the loop below inserts nothing,
        ' but the success message is still shown.
        If IND_OPER = "0" Then
            If M220M620.ExcluirRegistroM220(True) = False Then
                MsgBox("Exclusão dos Registros Anteriores da Tabel M220 Não Efetuada! Processamento Interrompido", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
            If M220M620.ExcluirRegistroM620(True) = False Then
                MsgBox("Exclusão dos Registros Anteriores da Tabel M620 Não Efetuada! Processamento Interrompido", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
        ElseIf IND_OPER = "1" Then
            If M110M510.ExcluirRegistroM110(True, "Estorno gerado automaticamente pela tela TORROREXEstornoNFDevolucao") = False Then
                MsgBox("Exclusão dos Registros Anteriores da Tabel M110 Não Efetuada! Processamento Interrompido", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
            If M110M510.ExcluirRegistroM510(True, "Estorno gerado automaticamente pela tela TORROREXEstornoNFDevolucao") = False Then
                MsgBox("Exclusão dos Registros Anteriores da Tabel M510 Não Efetuada! Processamento Interrompido", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
        End If
        Try
            Dim NomeChave As String = ""
            ' The same helper object is reused for every row, so every property is set again
            ' before each insert. A failed insert only shows a message, and the loop continues
            ' with the next row and the next insert.
            For i As Integer = 0 To dtg.SelectedRows.Count - 1
                If IND_OPER = "0" Then
                    M220M620.COD_CONT = CodContribuicaoDefault
                    M220M620.COD_AJ = "06"
                    ' The document key joins participant, model, series and number with slashes.
                    ' For example, F001, 55, 1 and 123 become "F001/55/1/123".
                    NomeChave = dtg.SelectedRows.Item(i).Cells("COD_PART").Value.ToString.Trim & "/" & dtg.SelectedRows.Item(i).Cells("COD_MOD").Value.ToString.Trim & "/" & dtg.SelectedRows.Item(i).Cells("SER").Value.ToString.Trim & "/" & dtg.SelectedRows.Item(i).Cells("NUM_DOC").Value.ToString.Trim
                    M220M620.NUM_DOC = NomeChave
                    M220M620.IND_AJ = "0"
                    ' The amount is the grid text produced by the query: the summed PIS,
                    ' recomputed at 0.65% where the CST is '70' or above. A null cell becomes an
                    ' empty string through ToString.
                    M220M620.VL_AJ = dtg.SelectedRows.Item(i).Cells("C170_VL_PIS").Value.ToString.Trim
                    M220M620.DESCR_AJ = "Estorno gerado automaticamente pela tela TORROREXEstornoNFDevolucao"
                    M220M620.DT_REF = dtg.SelectedRows.Item(i).Cells("DT_DOC").Value.ToString.Trim
                    If M220M620.IncluirRegistroM220 = False Then
                        MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                    End If
                    M220M620.COD_CONT = CodContribuicaoDefault
                    M220M620.COD_AJ = "06"
                    NomeChave = dtg.SelectedRows.Item(i).Cells("COD_PART").Value.ToString.Trim & "/" & dtg.SelectedRows.Item(i).Cells("COD_MOD").Value.ToString.Trim & "/" & dtg.SelectedRows.Item(i).Cells("SER").Value.ToString.Trim & "/" & dtg.SelectedRows.Item(i).Cells("NUM_DOC").Value.ToString.Trim
                    M220M620.NUM_DOC = NomeChave
                    M220M620.IND_AJ = "0"
                    M220M620.VL_AJ = dtg.SelectedRows.Item(i).Cells("C170_VL_COFINS").Value.ToString.Trim
                    M220M620.DESCR_AJ = "Estorno gerado automaticamente pela tela TORROREXEstornoNFDevolucao"
                    M220M620.DT_REF = dtg.SelectedRows.Item(i).Cells("DT_DOC").Value.ToString.Trim
                    If M220M620.IncluirRegistroM620 = False Then
                        MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                    End If
                ElseIf IND_OPER = "1" Then
                    ' For IND_OPER "1", each selected row produces an M110 insert carrying the PIS
                    ' rate and value, followed by an M510 insert carrying the COFINS rate and
                    ' value. Both use the same document key and date.
                    M110M510.COD_CRED = "101"
                    M110M510.IND_CRED_ORI = "0"
                    M110M510.ALIQ_PIS = dtg.SelectedRows.Item(i).Cells("C170_ALIQ_PIS").Value.ToString.Trim
                    M110M510.COD_AJ = "06"
                    M110M510.IND_AJ = "0"
                    M110M510.VL_AJ = dtg.SelectedRows.Item(i).Cells("C170_VL_PIS").Value.ToString.Trim
                    NomeChave = dtg.SelectedRows.Item(i).Cells("COD_PART").Value.ToString.Trim & "/" & dtg.SelectedRows.Item(i).Cells("COD_MOD").Value.ToString.Trim & "/" & dtg.SelectedRows.Item(i).Cells("SER").Value.ToString.Trim & "/" & dtg.SelectedRows.Item(i).Cells("NUM_DOC").Value.ToString.Trim
                    M110M510.NUM_DOC = NomeChave
                    M110M510.DESCR_AJ = "Estorno gerado automaticamente pela tela TORROREXEstornoNFDevolucao"
                    M110M510.DT_REF = dtg.SelectedRows.Item(i).Cells("DT_DOC").Value.ToString.Trim
                    If M110M510.IncluirRegistroM110 = False Then
                        MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                    End If
                    M110M510.COD_CRED = "101"
                    M110M510.IND_CRED_ORI = "0"
                    M110M510.ALIQ_COFINS = dtg.SelectedRows.Item(i).Cells("C170_ALIQ_COFINS").Value.ToString.Trim
                    M110M510.COD_AJ = "06"
                    M110M510.IND_AJ = "0"
                    M110M510.VL_AJ = dtg.SelectedRows.Item(i).Cells("C170_VL_COFINS").Value.ToString.Trim
                    NomeChave = dtg.SelectedRows.Item(i).Cells("COD_PART").Value.ToString.Trim & "/" & dtg.SelectedRows.Item(i).Cells("COD_MOD").Value.ToString.Trim & "/" & dtg.SelectedRows.Item(i).Cells("SER").Value.ToString.Trim & "/" & dtg.SelectedRows.Item(i).Cells("NUM_DOC").Value.ToString.Trim
                    M110M510.NUM_DOC = NomeChave
                    M110M510.DESCR_AJ = "Estorno gerado automaticamente pela tela TORROREXEstornoNFDevolucao"
                    M110M510.DT_REF = dtg.SelectedRows.Item(i).Cells("DT_DOC").Value.ToString.Trim
                    If M110M510.IncluirRegistroM510 = False Then
                        MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                    End If
                End If
            Next
            MsgBox("Processamento Concluído Com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "MENSAGEM")
        End Try
    End Sub
End Class
