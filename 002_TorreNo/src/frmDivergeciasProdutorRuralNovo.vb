' For a chosen month and CaixaEntrada, the form lists a participant's documents from Buffer_C100
' and builds a spreadsheet of contribution values for the participants picked in DataGridView1.
' Only participants whose Participante row has Ativ39ICMS = 'P' are included. Clicking a row in
' DataGridView1 fills the text boxes and runs PopulaGridNotas, which loads two grids: one for
' IND_OPER '0' documents and one for IND_OPER '1' return documents. The Excel button runs
' PopulaGridNotasExcel into dgvNotasExcel and then exports that grid. That step relies on
' FalhaExcel, which PopulaGridNotasExcel resets and sets before the button reads it. Every method
' shares one connection, command, adapter, SQL buffer and DataSet; each opens the connection if
' needed and closes it in Finally.
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports System.Data
Imports System.Data.OleDb
Partial Public Class frmDivergeciasProdutorRuralNovo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Funcoes supplies aspas, which quotes every value spliced into the SQL text, and
    ''' ExportToExcel.
    ''' </summary>
    Dim Funcoes As TORROREXFuncoes.TORROREXMonitorFuncoes
    Dim DB As OleDb.OleDbConnection
    Dim cmd As OleDb.OleDbCommand
    ''' <summary>
    ''' Shared text buffer that each query rebuilds from its first assignment, so no query keeps
    ''' text from an earlier one.
    ''' </summary>
    Dim SQL As String
    Dim dtAdapter As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Holds the tables Notas, NotasDevolucoes and NotasExcel. Each table is cleared before it is
    ''' refilled, because Fill adds rows to a table that already exists.
    ''' </summary>
    Dim Dataset As DataSet
    Public CaixaEntrada As String
    ''' <summary>
    ''' Set to True only inside PopulaGridNotasExcel's error handlers; brtnExcel_Click reads it to
    ''' skip the export.
    ''' </summary>
    Private FalhaExcel As Boolean

    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtCNPJ As System.Windows.Forms.TextBox
    Friend WithEvents dgvNotas As System.Windows.Forms.DataGridView
    Friend WithEvents dgvNotasDevolucoes As System.Windows.Forms.DataGridView
    Friend WithEvents txtRazaoSocial As System.Windows.Forms.TextBox
    Friend WithEvents txtValor As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents dgvNotasExcel As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' An empty COD_PART drops the participant filter, so documents of every 'P' participant for
    ''' the month are listed.
    ''' </summary>
    Private Sub PopulaGridNotas(ByVal COD_PART As String)
        ' Year and month are zero-padded and compared as quoted text. For example, March 2024
        ' gives "2024" and "03".
        Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")
        Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")

        ' Each grid is unbound first so Rows.Clear works on it, and its table is emptied so the
        ' new query does not stack on the last participant's rows.
        dgvNotas.DataSource = Nothing
        dgvNotas.Rows.Clear()
        If Dataset.Tables.Contains("Notas") = True Then
            Dataset.Tables("Notas").Clear()
        End If
        dgvNotasDevolucoes.DataSource = Nothing
        dgvNotasDevolucoes.Rows.Clear()
        If Dataset.Tables.Contains("NotasDevolucoes") = True Then
            Dataset.Tables("NotasDevolucoes").Clear()
        End If
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = " SELECT DISTINCT IND_OPER,     "
            SQL += " IND_EMIT,"
            SQL += " COD_PART,"
            SQL += " COD_MOD,"
            SQL += " COD_SIT,"
            SQL += " SER,"
            SQL += " NUM_DOC,"
            ' ISNULL turns each missing component into zero. ValorFinal is item minus discount
            ' plus freight, insurance, other charges, ValorII, ICMS ST and IPI. Example: item 100,
            ' discount 10, freight 5 and nothing else gives 95.
            SQL += " ValorItem                         = SUM(ISNULL(c.C170_VL_ITEM,0)),"
            SQL += " ValorTotalICMS                    = SUM(ISNULL(c.C170_VL_ICMS,0)),"
            SQL += " ValorFinal                        = SUM((ISNULL(c.C170_VL_ITEM,0) - ISNULL(c.C170_VL_DESC,0) + ISNULL(c.C170_VL_FRT,0) + ISNULL(c.C170_VL_SEG,0) + ISNULL(c.C170_VL_OUT_DA,0) + ISNULL(c.C170_ValorII,0) + ISNULL(c.C170_VL_ICMS_ST,0) + ISNULL(c.C170_VL_IPI,0)))"
            ' Comma join matched on p.cnpjcpf = c.COD_PART, so a document whose participant has no
            ' Participante row is left out.
            SQL += " FROM  Buffer_C100 c, Participante p "
            SQL += " WHERE CaixaEntrada                = " & Funcoes.aspas(CaixaEntrada)
            SQL += " AND   ANO                         = " & Funcoes.aspas(Ano)
            SQL += " AND   MES                         = " & Funcoes.aspas(Mes)
            SQL += " AND   p.cnpjcpf                   = c.COD_PART "
            If COD_PART <> "" Then
                SQL += " AND c.COD_PART = " & Funcoes.aspas(COD_PART)
            End If
            SQL += " AND   IND_OPER                    = '0' "
            SQL += " AND   COD_SIT NOT IN ('02','03') "
            SQL += " AND   p.Ativ39ICMS                = 'P' "
            ' Grouping by the document key gives one row per document, with its item lines summed
            ' into the three totals.
            SQL += " GROUP BY  IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER,NUM_DOC"

            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            ' The first Fill creates the Notas table; later calls refill the table that was
            ' cleared above.
            dtAdapter.Fill(Dataset, "Notas")
            dgvNotas.DataSource = Dataset
            dgvNotas.DataMember = "Notas"
            FormataDataGridView(dgvNotas)
            '
            SQL = " SELECT DISTINCT IND_OPER,"
            SQL += " IND_EMIT, "
            SQL += " COD_PART, "
            SQL += " COD_MOD,"
            SQL += " COD_SIT,"
            SQL += " SER,"
            SQL += " NUM_DOC,"
            SQL += " ValorItem             = SUM(ISNULL(c.C170_VL_ITEM,0)),"
            SQL += " ValorTotalICMS        = SUM(ISNULL(c.C170_VL_ICMS,0)),"
            SQL += " ValorFinal            = SUM((ISNULL(c.C170_VL_ITEM,0) - ISNULL(c.C170_VL_DESC,0) + ISNULL(c.C170_VL_FRT,0) + ISNULL(c.C170_VL_SEG,0) + ISNULL(c.C170_VL_OUT_DA,0) + ISNULL(c.C170_ValorII,0) + ISNULL(c.C170_VL_ICMS_ST,0) + ISNULL(c.C170_VL_IPI,0)))"
            SQL += " FROM  Buffer_C100 c, Participante p "
            SQL += " WHERE CaixaEntrada    = " & Funcoes.aspas(CaixaEntrada)
            SQL += " AND   ANO             = " & Funcoes.aspas(Ano)
            SQL += " AND   MES             = " & Funcoes.aspas(Mes)
            SQL += " AND   p.cnpjcpf       = c.COD_PART "
            If COD_PART <> "" Then
                SQL += " AND c.COD_PART = " & Funcoes.aspas(COD_PART)
            End If
            ' The second query differs from the first only in IND_OPER '1' and the CFOP list, and
            ' it feeds dgvNotasDevolucoes.
            SQL += " AND   IND_OPER                    = '1' "
            SQL += " AND   COD_SIT NOT IN ('02','03')  "
            SQL += " AND	  C170_cfop in ('5202','6202','5411','6411')  "
            SQL += " AND   p.Ativ39ICMS                = 'P'  "
            SQL += " GROUP BY  IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER,NUM_DOC"

            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(Dataset, "NotasDevolucoes")
            dgvNotasDevolucoes.DataSource = Dataset
            dgvNotasDevolucoes.DataMember = "NotasDevolucoes"
            FormataDataGridView(dgvNotasDevolucoes)
        Catch OleEx As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & OleEx.Message, vbCritical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' COD_ITEM in DataGridView1 holds the participant code, which is used both as the CNPJ shown
    ''' and as the COD_PART filter.
    ''' </summary>
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataGridView1.SelectedRows.Count = 0 Then Exit Sub
        ' Clicks on the header row arrive with RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub

        txtCNPJ.Text = DataGridView1.Rows(e.RowIndex).Cells("COD_ITEM").Value.ToString.Trim
        txtRazaoSocial.Text = DataGridView1.Rows(e.RowIndex).Cells("RazaoSocial").Value.ToString.Trim
        txtValor.Text = DataGridView1.Rows(e.RowIndex).Cells("VALOR").Value.ToString.Trim
        PopulaGridNotas(DataGridView1.Rows(e.RowIndex).Cells("COD_ITEM").Value.ToString.Trim)
    End Sub

    Private Sub brtnExcel_Click(sender As Object, e As EventArgs) Handles brtnExcel.Click

        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Selecione pelo menos 1 (um) participante para exportar.", vbInformation, "MENSAGEM")
            Exit Sub
        End If
        ' dgvNotas reflects only the last clicked participant, but the export below covers every
        ' selected row in DataGridView1.
        If dgvNotas.Rows.Count = 0 Then
            MsgBox("Não Há Registros Listados/Selecionados Para Expotar", vbInformation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Dependendo do Numero de Linhas x Colunas Esta Operação Pode Levar Algum Tempo." & vbCrLf & vbCrLf & "Exportar?", vbQuestion + vbCritical + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor paint before the long query blocks the UI thread.
        Application.DoEvents()
        PopulaGridNotasExcel(dgvNotasExcel, DataGridView1)
        ' The error message has already been shown by PopulaGridNotasExcel, so the handler only
        ' restores the cursor.
        If FalhaExcel Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Funcoes.ExportToExcel(dgvNotasExcel, "", False, False)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' One SQL batch does all the work. It selects into temp table #R1400, applies rates and net
    ''' values through UPDATEs, drops helper columns, floors negative contributions at zero and
    ''' returns the table. The result is bound to dgv.
    ''' </summary>
    Sub PopulaGridNotasExcel(ByRef dgv As DataGridView, dgvMun As DataGridView)
        Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")
        Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")
        Try
            FalhaExcel = False
            If Dataset.Tables.Contains("NotasExcel") = True Then Dataset.Tables("NotasExcel").Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT DISTINCT NUM_DOC, DT_DOC, SER, COD_PART = '''' + c.COD_PART, RazaoSocial = max(p.RazaoSocial), CPFProdutorRural = '''' + max(p.CPFProdutorRural), "
            ' The three sums split each document's lines. The note total counts CFOPs starting
            ' with 1, 2 or 3; the item total counts IND_OPER '0'; VAlorDevolucao counts the listed
            ' CFOPs.
            SQL += " [Valor Total da Nota]             = SUM( case When left (C170_cfop,1) in ('1','2','3') then  (ISNULL(c.C170_VL_ITEM,0) - ISNULL(c.C170_VL_DESC,0) + ISNULL(c.C170_VL_FRT,0) + ISNULL(c.C170_VL_SEG,0) + ISNULL(c.C170_VL_OUT_DA,0) + ISNULL(c.C170_ValorII,0) + ISNULL(c.C170_VL_ICMS_ST,0) + ISNULL(c.C170_VL_IPI,0)) else 0  end) ,"
            SQL += " [Valor Total do Item]             = SUM( case When IND_OPER = '0' then ISNULL(c.C170_VL_ITEM,0) else 0 end), "
            SQL += " VAlorDevolucao                    = SUM( case When C170_cfop in ('5202','6202','5411','6411')  then (ISNULL(c.C170_VL_ITEM,0) - ISNULL(c.C170_VL_DESC,0) + ISNULL(c.C170_VL_FRT,0) + ISNULL(c.C170_VL_SEG,0) + ISNULL(c.C170_VL_OUT_DA,0) + ISNULL(c.C170_ValorII,0) + ISNULL(c.C170_VL_ICMS_ST,0) + ISNULL(c.C170_VL_IPI,0)) else 0  end),"
            ' Zero DECIMAL(12,2) columns are placeholders that fix the column types for the
            ' UPDATEs below.
            SQL += " [Valor Total da Nota (Total Nota - Devolução)] = CONVERT(DECIMAL(12,2),0),"
            SQL += " [Valor Liquido (Valor Item - Devolução)]                   = CONVERT(DECIMAL(12,2),0),"
            ' The default rate is the text '1,5'. The second UPDATE recognises rows still holding
            ' this exact text as having no ParticipanteProdutorRural rate.
            SQL += "	   [Alíquota] = Convert(varchar(10),'1,5'),"
            SQL += "	   [Valor Calculado] = CONVERT(DECIMAL(12,2),0),"
            ' TIPO and the three ALIQUOTA_* columns exist only inside the batch and are dropped
            ' before the final SELECT.
            SQL += "	   TIPO = CASE  WHEN ISNULL(p.CPFProdutorRural,'') <> '' THEN 'Pessoa Física' "
            SQL += "	                WHEN LEN(p.cnpjcpf) = 14 THEN 'Pessoa Juridica' ELSE 'Pessoa Física' END,"
            SQL += "	   ALIQUOTA_INSS = Convert(varchar(10),'1,2'),"
            SQL += "	   [Valor da Contribuição INSS 1,2%] = CONVERT(DECIMAL(12,2),0),"
            SQL += "	   ALIQUOTA_RAT = Convert(varchar(10),'0,1'),"
            SQL += "	   [Valor da Contribuição RAT 0,1%] = CONVERT(DECIMAL(12,2),0),"
            SQL += "	   ALIQUOTA_SENAR = Convert(varchar(10),'0,2'),"
            SQL += "	   [Valor da Contribuição SENAR 0,2%] = CONVERT(DECIMAL(12,2),0)"
            SQL += " Into #R1400 "
            SQL += " FROM  Buffer_C100 c, Participante p"
            SQL += " WHERE CaixaEntrada                =" & Funcoes.aspas(CaixaEntrada)
            SQL += " AND   ANO                         =" & Funcoes.aspas(Ano)
            SQL += " AND   MES                         =" & Funcoes.aspas(Mes)
            SQL += " AND   p.cnpjcpf                   = c.COD_PART"
            SQL += " AND   COD_SIT NOT IN ('02','03')"
            SQL += " AND   p.Ativ39ICMS                = 'P'"
            SQL += " AND ( left (C170_cfop,1) in ('1','2','3') or C170_cfop in ('5202','6202','5411','6411'))"
            ' The IN list is built from the selected rows, with a comma before every code except
            ' the first. brtnExcel_Click only calls this after checking that at least one row is
            ' selected.
            SQL += " AND c.COD_PART in ("
            Dim PrimeiraPassagem As Boolean = False
            For Each row As DataGridViewRow In dgvMun.SelectedRows
                If PrimeiraPassagem = True Then
                    SQL += "," & Funcoes.aspas(row.Cells("COD_ITEM").Value) & Space(1)
                Else
                    SQL += Funcoes.aspas(row.Cells("COD_ITEM").Value) & Space(1)
                    PrimeiraPassagem = True
                End If
            Next
            SQL += ")"
            ' IND_OPER is grouped but not selected, so the same NUM_DOC can appear in more than
            ' one row when its lines have different IND_OPER values.
            SQL += " GROUP BY  IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER,NUM_DOC, DT_DOC, SER, p.cnpjcpf, p.CPFProdutorRural"
            ' This UPDATE applies to participants whose ParticipanteProdutorRural validity range
            ' contains the first day of the month. Valor Calculado is (item - return) × rate /
            ' 100; for example, item 1000, return 200 and rate 2 give 16.00.
            SQL += " UPDATE #R1400 "
            SQL += " SET [Alíquota] = Convert(varchar(10),pr.Aliquota),"
            SQL += " [Valor Calculado] = CONVERT(DECIMAL(12,2),([Valor Total do Item] - VAlorDevolucao) * (ISNULL(pr.Aliquota,1.5)/100))"
            SQL += " FROM  ParticipanteProdutorRural pr " &
                        " Where COD_PART = '''' + Convert(varchar(14),pr.cnpjcpf) and '" & _
                        Ano & "-" & Mes & "-01' between pr.VigenciaInicio and pr.VigenciaFinal "

            ' Net columns are filled for every row, and the 1.5% rate is applied where Alíquota is
            ' still '1,5'. With net 800, INSS is 9.60, RAT 0.80 and SENAR 1.60.
            SQL += " UPDATE #R1400 SET "
            SQL += "	   [Valor Total da Nota (Total Nota - Devolução)] = CONVERT(DECIMAL(12,2),([Valor Total da Nota] - VAlorDevolucao)),"
            SQL += "	   [Valor Liquido (Valor Item - Devolução)] = CONVERT(DECIMAL(12,2),([Valor Total do Item] - VAlorDevolucao)),"
            SQL += "	   [Valor Calculado] = CASE WHEN [Alíquota] = '1,5' THEN CONVERT(DECIMAL(12,2),([Valor Total do Item] - VAlorDevolucao) * (1.5/100)) ELSE [Valor Calculado] END,"
            SQL += "	   [Valor da Contribuição INSS 1,2%] = CONVERT(DECIMAL(12,2),([Valor Total do Item] - VAlorDevolucao) * (1.2/100)),"
            SQL += "	   [Valor da Contribuição RAT 0,1%] = CONVERT(DECIMAL(12,2),([Valor Total do Item] - VAlorDevolucao) * (0.1/100)),"
            SQL += "	   [Valor da Contribuição SENAR 0,2%] = CONVERT(DECIMAL(12,2),([Valor Total do Item] - VAlorDevolucao) * (0.2/100))"
            ' Dropping the helper columns keeps them out of the grid and out of the exported
            ' sheet.
            SQL += " Alter Table #R1400 Drop Column TIPO, ALIQUOTA_INSS, ALIQUOTA_RAT ,ALIQUOTA_SENAR "
            ' A return larger than the items gives a negative net; these four UPDATEs floor each
            ' computed contribution at zero, while the net columns can stay negative.
            SQL += " Update #R1400 "
            SQL += " Set [Valor Calculado] = 0.00"
            SQL += " Where [Valor Calculado] < 0"
            SQL += " Update #R1400 "
            SQL += " Set [Valor da Contribuição INSS 1,2%] = 0.00"
            SQL += " Where [Valor da Contribuição INSS 1,2%] < 0"
            SQL += " Update #R1400 "
            SQL += " Set [Valor da Contribuição RAT 0,1%] = 0.00"
            SQL += " Where [Valor da Contribuição RAT 0,1%] < 0"
            SQL += " Update #R1400 "
            SQL += " Set [Valor da Contribuição SENAR 0,2%] = 0.00"
            SQL += " Where [Valor da Contribuição SENAR 0,2%] < 0"
            ' Only this final SELECT returns a result set, and the adapter fills NotasExcel from
            ' it.
            SQL += " SELECT * FROM #R1400"

            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(Dataset, "NotasExcel")
            dgv.DataSource = Dataset
            dgv.DataMember = "NotasExcel"
        Catch OleEx As OleDb.OleDbException
            ' Setting the flag stops brtnExcel_Click from exporting a grid that was not refreshed.
            FalhaExcel = True
            MsgBox("Erro No Banco de Dados: " & OleEx.Message, vbCritical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            FalhaExcel = True
            MsgBox(ex.Message, vbCritical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

End Class
