Partial Public Class frmTORROREXDivergencias

    ''' <summary>
    ''' Report 1 for entries: items of incoming documents (every model) whose PIS/COFINS CST or rate
    ''' differs from the product registry, or that carry CST 50 with no PIS/COFINS value. Fills dtg
    ''' with the columns Relatorio_DivergenciaCSTsFederaisXMLEscrituracao_Entradas prints.
    ''' </summary>
    Private Sub MontaSelect_DivergenciaCSTsFederaisXMLEscrituracao_Entradas()
        Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")
        Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")
        ' Presumed-profit companies read the presumed rates of the registry.
        Dim AliqPIS As String = IIf(RegimeTributario = "P", "p.LPresPISAliq", "p.LRealPISAliq")
        Dim AliqCOFINS As String = IIf(RegimeTributario = "P", "p.LPresCOFINSAliq", "p.LRealCOFINSAliq")

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            Dim Valores As New List(Of String) From {CaixaEntrada, Ano, Mes}

            SQL = "SELECT"
            SQL &= " SER = convert(varchar(5),b.SER), b.NUM_DOC,"
            SQL &= " COD_MOD = TRY_CONVERT(char(10),CASE WHEN b.COD_MOD = '06' THEN 'NF-mod 06' WHEN b.COD_MOD = '01' THEN 'NF-mod 01' WHEN b.COD_MOD = '22' THEN 'NF-mod 22'"
            SQL &= " WHEN b.COD_MOD = '57' THEN 'CTE' WHEN b.COD_MOD = '29' THEN 'NF-mod 29' WHEN b.COD_MOD = '07' THEN 'NF-mod 07' ELSE 'NFE' END),"
            SQL &= " b.COD_PART, b.R150_PART_NOME,"
            SQL &= " DT_E_S = CASE WHEN ISNULL(b.DT_E_S,'') = '' THEN b.DT_DOC ELSE b.DT_E_S END,"
            SQL &= " b.C170_COD_ITEM, b.C170_DESCR_COMPL, C170_CFOP = convert(char(6),b.C170_CFOP),"
            SQL &= " b.C170_CST_PIS, CSTPIS = ISNULL(p.CSTPis,''), b.C170_VL_BC_PIS, b.C170_ALIQ_PIS, b.C170_VL_PIS,"
            SQL &= " LRealPISAliq = CONVERT(DECIMAL(8,4),ISNULL(" & AliqPIS & ",0)),"
            SQL &= " b.C170_CST_COFINS, CSTCOFINS = ISNULL(p.CSTCofins,''), b.C170_VL_BC_COFINS, b.C170_ALIQ_COFINS, b.C170_VL_COFINS,"
            SQL &= " LRealCOFINSAliq = CONVERT(DECIMAL(8,4),ISNULL(" & AliqCOFINS & ",0)),"
            SQL &= " Observacao = 'Neste Relatório são apresentadas Notas Fiscais de Entradas que apresentam diferença de CST e Alíquota de PIS/COFINS entre a Escrituração e o Cadastro de Produtos.'"
            SQL &= " FROM Buffer_C100 b (NOLOCK)"
            ' The registry row valid on the entry date; items with no registry row show blanks and
            ' zero rates, and so appear as divergent.
            SQL &= " LEFT JOIN ProdutosFederal p (NOLOCK) ON LEFT(b.C170_COD_ITEM,25) = p.Produto"
            SQL &= " AND p.cnpjcpfMandatorio = '99999999999999'"
            SQL &= " AND (CASE WHEN ISNULL(b.DT_E_S,'') = '' THEN b.DT_DOC ELSE b.DT_E_S END) BETWEEN p.VigenciaInicio AND p.VigenciaFinal"
            SQL &= Funcoes.AjustaAtividade(IndAtiv, "p")
            SQL &= " WHERE b.CaixaEntrada = ? AND b.Ano = ? AND b.Mes = ?"
            SQL &= " AND b.IND_OPER = '0' AND b.Status = 'C'"
            ' Cancelled, denied, voided and complementary documents are left out.
            SQL &= " AND b.COD_SIT NOT IN ('02','03','04','05','06')"
            SQL &= FiltroDocumentoCFOP("b.NUM_DOC", "b.C170_CFOP", Valores)

            Dim Interno As String = SQL
            If cmbTipoRelatorio.Text = "Analítico" Then
                SQL = "SELECT * FROM (" & Interno & ") t"
                SQL &= " WHERE (t.C170_CST_PIS <> t.CSTPIS OR t.C170_CST_COFINS <> t.CSTCOFINS"
                SQL &= " OR t.C170_ALIQ_PIS <> t.LRealPISAliq OR t.C170_ALIQ_COFINS <> t.LRealCOFINSAliq"
                SQL &= " OR (t.C170_CST_PIS = '50' AND ISNULL(t.C170_VL_PIS,0) = 0)"
                SQL &= " OR (t.C170_CST_COFINS = '50' AND ISNULL(t.C170_VL_COFINS,0) = 0))"
                SQL &= " ORDER BY t.DT_E_S, t.NUM_DOC, t.C170_COD_ITEM"
            Else
                ' Grouped view: one row per item and combination of CSTs and rates.
                SQL = "SELECT COD_PART = '', SER = '', NUM_DOC = '', COD_MOD = MAX(t.COD_MOD), DT_E_S = '',"
                SQL &= " t.C170_COD_ITEM, C170_DESCR_COMPL = MAX(t.C170_DESCR_COMPL),"
                SQL &= " t.C170_CST_PIS, t.CSTPIS, t.C170_ALIQ_PIS, t.LRealPISAliq,"
                SQL &= " t.C170_CST_COFINS, t.CSTCOFINS, t.C170_ALIQ_COFINS, t.LRealCOFINSAliq,"
                SQL &= " Observacao = MAX(t.Observacao)"
                SQL &= " FROM (" & Interno & ") t"
                SQL &= " WHERE (t.C170_CST_PIS <> t.CSTPIS OR t.C170_CST_COFINS <> t.CSTCOFINS"
                SQL &= " OR t.C170_ALIQ_PIS <> t.LRealPISAliq OR t.C170_ALIQ_COFINS <> t.LRealCOFINSAliq)"
                SQL &= " GROUP BY t.C170_COD_ITEM, t.C170_CST_PIS, t.CSTPIS, t.C170_ALIQ_PIS, t.LRealPISAliq, t.C170_CST_COFINS, t.CSTCOFINS, t.C170_ALIQ_COFINS, t.LRealCOFINSAliq"
            End If

            PreencheGrade(Valores)
        Catch ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Report 3 for entries: model 55 entry items with PIS/COFINS credit whose item was imported as
    ''' an essential product or is marked so in the product registry. Registry CSTs 06 to 09 keep the
    ''' essential-product rule off. Fills dtg with the columns
    ''' Relatorio_NFEntradasComCreditoProdutoEssencial prints.
    ''' </summary>
    Private Sub MontaSelect_NFEntradasComCreditoProdutoEssencial()
        Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")
        Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            Dim Valores As New List(Of String) From {CaixaEntrada, Ano, Mes}

            SQL = "SELECT b.DT_DOC, b.COD_PART, b.R150_PART_NOME, SER = convert(varchar(5),b.SER), b.NUM_DOC,"
            SQL &= " COD_ITEM = b.C170_COD_ITEM, Descricao = ISNULL(r.Descricao, b.C170_DESCR_COMPL),"
            SQL &= " CFOP_XML = b.XML_CFOPItem, CFOP = b.C170_CFOP,"
            SQL &= " CST_PIS_ESCRT = b.C170_CST_PIS, CST_COFINS_ESCRT = b.C170_CST_COFINS,"
            SQL &= " VL_ITEM = ISNULL(b.C170_VL_ITEM,0),"
            SQL &= " VL_BC_PIS_ESCRT = ISNULL(b.C170_VL_BC_PIS,0), ALIQ_PIS_ESCRT = ISNULL(b.C170_ALIQ_PIS,0), VL_PIS_ESCRT = ISNULL(b.C170_VL_PIS,0),"
            SQL &= " VL_BC_COFINS_ESCRT = ISNULL(b.C170_VL_BC_COFINS,0), ALIQ_COFINS_ESCRT = ISNULL(b.C170_ALIQ_COFINS,0), VL_COFINS_ESCRT = ISNULL(b.C170_VL_COFINS,0),"
            SQL &= " FlagProdutoEssencial = ISNULL(r.ProdutoEssencial,'N')"
            SQL &= " FROM Buffer_C100 b (NOLOCK)"
            SQL &= " LEFT JOIN Produtos r (NOLOCK) ON LEFT(b.C170_COD_ITEM,25) = r.Produto AND r.cnpjcpfMandatorio = '99999999999999'"
            SQL &= " LEFT JOIN ProdutosFederal f (NOLOCK) ON LEFT(b.C170_COD_ITEM,25) = f.Produto AND f.cnpjcpfMandatorio = '99999999999999'"
            SQL &= " AND b.DT_DOC BETWEEN f.VigenciaInicio AND f.VigenciaFinal"
            SQL &= " WHERE b.CaixaEntrada = ? AND b.Ano = ? AND b.Mes = ?"
            SQL &= " AND b.IND_OPER = '0' AND b.COD_MOD = '55' AND b.Status = 'C'"
            SQL &= " AND b.COD_SIT NOT IN ('02','03','04','05')"
            ' Items with credit: a credit CST (50 to 66) or a PIS/COFINS value taken.
            SQL &= " AND (b.C170_CST_PIS BETWEEN '50' AND '66' OR ISNULL(b.C170_VL_PIS,0) > 0 OR ISNULL(b.C170_VL_COFINS,0) > 0)"
            ' Imported as essential (the type-07 item of the import rule) or marked in the registry,
            ' unless the registry CST is 06, 07, 08 or 09.
            SQL &= " AND ISNULL(r.ProdutoEssencial,'N') = 'S'"
            SQL &= " AND ISNULL(f.CSTPis,'') NOT IN ('06','07','08','09')"
            SQL &= FiltroDocumentoCFOP("b.NUM_DOC", "b.C170_CFOP", Valores)
            SQL &= " ORDER BY b.DT_DOC, b.NUM_DOC, b.C170_COD_ITEM"

            PreencheGrade(Valores)
        Catch ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Report 6 (exclusion of ICMS from the PIS/COFINS base) for the chosen document type. The base
    ''' is recalculated as item value + freight + insurance + other expenses - discount - ICMS (other
    ''' expenses are not added for CFOP 5411/6411, a substitution operation). 6.1 lists items whose
    ''' recorded base differs from the calculated one; 6.2 lists items whose recorded PIS or COFINS
    ''' differs from calculated base x recorded rate. Differences up to 0,05 are ignored. Only CSTs
    ''' 01, 02, 03 and 49 with ICMS above zero are analysed.
    ''' </summary>
    Private Sub Divergencias_PISCOFINS_ExclusaoICMS()
        Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")
        Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")
        Dim Tipo As String = cmbTipoDocumento.Text

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            Dim Valores As New List(Of String) From {CaixaEntrada, Ano, Mes}
            If Not Tipo.Contains("SAT") Then
                Valores.Add(IIf(Tipo.Contains("Entrada"), "0", "1"))
                Valores.Add(IIf(Tipo.Contains("NFC"), "65", "55"))
            End If

            Dim Origem As String
            If Tipo.Contains("SAT") Then
                ' Coupon items: no freight, insurance or other expenses, and no participant.
                Origem = "SELECT COD_MOD = '59', SER = convert(varchar(10),b.NR_SAT), NUM_DOC = b.NUM_CFE, b.DT_DOC, COD_PART = '', R150_PART_NOME = '',"
                Origem &= " COD_ITEM = b.COD_ITEM, C170_DESCR_COMPL = b.Descricao, C170_CFOP = b.CFOP,"
                Origem &= " C170_CST_PIS = b.CST_PIS, C170_CST_COFINS = b.CST_COFINS,"
                Origem &= " VL_OPER = ISNULL(b.VL_ITEM,0), VL_DESC = ISNULL(b.VL_DESC,0), C170_VL_FRT = 0, C170_VL_SEG = 0, C170_VL_OUT_DA = 0,"
                Origem &= " C170_VL_ICMS = ISNULL(b.VL_ICMS,0), C170_VL_BC_PIS = ISNULL(b.VL_BC_PIS,0), C170_ALIQ_PIS = ISNULL(b.ALIQ_PIS,0), C170_VL_PIS = ISNULL(b.VL_PIS,0),"
                Origem &= " C170_VL_BC_COFINS = ISNULL(b.VL_BC_COFINS,0), C170_ALIQ_COFINS = ISNULL(b.ALIQ_COFINS,0), C170_VL_COFINS = ISNULL(b.VL_COFINS,0)"
                Origem &= " FROM Buffer_C800 b (NOLOCK)"
                Origem &= " WHERE b.CaixaEntrada = ? AND b.Ano = ? AND b.Mes = ? AND b.Status = 'C' AND b.COD_SIT NOT IN ('02','03','04','05')"
                Origem &= FiltroDocumentoCFOP("b.NUM_CFE", "b.CFOP", Valores)
            Else
                Origem = "SELECT COD_MOD = b.COD_MOD, SER = convert(varchar(10),b.SER), b.NUM_DOC, b.DT_DOC, b.COD_PART, b.R150_PART_NOME,"
                Origem &= " COD_ITEM = b.C170_COD_ITEM, b.C170_DESCR_COMPL, C170_CFOP = convert(char(4),b.C170_CFOP),"
                Origem &= " b.C170_CST_PIS, b.C170_CST_COFINS,"
                Origem &= " VL_OPER = ISNULL(b.C170_VL_ITEM,0), VL_DESC = ISNULL(b.C170_VL_DESC,0), C170_VL_FRT = ISNULL(b.C170_VL_FRT,0), C170_VL_SEG = ISNULL(b.C170_VL_SEG,0),"
                Origem &= " C170_VL_OUT_DA = CASE WHEN b.C170_CFOP IN ('5411','6411') THEN 0 ELSE ISNULL(b.C170_VL_OUT_DA,0) END,"
                Origem &= " C170_VL_ICMS = ISNULL(b.C170_VL_ICMS,0), C170_VL_BC_PIS = ISNULL(b.C170_VL_BC_PIS,0), C170_ALIQ_PIS = ISNULL(b.C170_ALIQ_PIS,0), C170_VL_PIS = ISNULL(b.C170_VL_PIS,0),"
                Origem &= " C170_VL_BC_COFINS = ISNULL(b.C170_VL_BC_COFINS,0), C170_ALIQ_COFINS = ISNULL(b.C170_ALIQ_COFINS,0), C170_VL_COFINS = ISNULL(b.C170_VL_COFINS,0)"
                Origem &= " FROM Buffer_C100 b (NOLOCK)"
                Origem &= " WHERE b.CaixaEntrada = ? AND b.Ano = ? AND b.Mes = ? AND b.Status = 'C' AND b.COD_SIT NOT IN ('02','03','04','05')"
                Origem &= " AND b.IND_OPER = ? AND b.COD_MOD = ?"
                Origem &= FiltroDocumentoCFOP("b.NUM_DOC", "b.C170_CFOP", Valores)
            End If

            SQL = "SELECT t.*, BC_CALC = t.BC, DIF_BC = t.C170_VL_BC_PIS - t.BC,"
            SQL &= " CALC_PIS = ROUND(t.BC * t.C170_ALIQ_PIS / 100, 2), DIF_PIS = t.C170_VL_PIS - ROUND(t.BC * t.C170_ALIQ_PIS / 100, 2),"
            SQL &= " CALC_COFINS = ROUND(t.BC * t.C170_ALIQ_COFINS / 100, 2), DIF_COFINS = t.C170_VL_COFINS - ROUND(t.BC * t.C170_ALIQ_COFINS / 100, 2)"
            SQL &= " FROM (SELECT o.*, BC = o.VL_OPER + o.C170_VL_FRT + o.C170_VL_SEG + o.C170_VL_OUT_DA - o.VL_DESC - o.C170_VL_ICMS FROM (" & Origem & ") o) t"
            SQL &= " WHERE t.C170_CST_PIS IN ('01','02','03','49') AND t.C170_VL_ICMS > 0"
            If optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Checked Then
                SQL &= " AND ABS(t.C170_VL_BC_PIS - t.BC) > 0.05"
            Else
                SQL &= " AND (ABS(t.C170_VL_PIS - ROUND(t.BC * t.C170_ALIQ_PIS / 100, 2)) > 0.05"
                SQL &= " OR ABS(t.C170_VL_COFINS - ROUND(t.BC * t.C170_ALIQ_COFINS / 100, 2)) > 0.05)"
            End If
            SQL &= " ORDER BY t.DT_DOC, t.NUM_DOC, t.COD_ITEM"

            PreencheGrade(Valores)
        Catch ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The number, CFOP and ignored-CFOP filters of the screen as SQL with "?" placeholders; their
    ''' values are added to Valores in the order the placeholders stand. Ignored CFOPs are typed
    ''' separated by commas; entries that are not a number are skipped.
    ''' </summary>
    Friend Function FiltroDocumentoCFOP(ByVal ColunaDocumento As String, ByVal ColunaCFOP As String, ByVal Valores As List(Of String)) As String
        Dim Filtro As String = ""
        If Val(txtNroNF.Text) <> 0 Then
            Filtro &= " AND " & ColunaDocumento & " = ?"
            Valores.Add(CStr(Val(txtNroNF.Text)))
        End If
        If txtCFOP.Text.Trim.Length > 0 Then
            Filtro &= " AND " & ColunaCFOP & " = ?"
            Valores.Add(txtCFOP.Text.Trim)
        End If
        Dim Ignorar As New List(Of String)
        For Each Item As String In txtCFOPNAO.Text.Replace("""", "").Split(","c)
            If Val(Item.Trim) <> 0 Then Ignorar.Add(Item.Trim)
        Next
        If Ignorar.Count > 0 Then
            Filtro &= " AND " & ColunaCFOP & " NOT IN (" & String.Join(",", Ignorar.ConvertAll(Function(x) "?").ToArray) & ")"
            Valores.AddRange(Ignorar)
        End If
        Return Filtro
    End Function

    ''' <summary>
    ''' Runs SQL on the open connection, with Valores as its "?" parameters in order, and binds the
    ''' result to dtg as table "Tabela".
    ''' </summary>
    Private Sub PreencheGrade(ByVal Valores As List(Of String))
        cmd.Parameters.Clear()
        For i As Integer = 0 To Valores.Count - 1
            cmd.Parameters.AddWithValue("@p" & i, Valores(i))
        Next
        cmd.CommandTimeout = 0
        cmd.CommandText = SQL
        Dim DS As New DataSet
        Dim DA As New OleDb.OleDbDataAdapter
        DA.SelectCommand = cmd
        DA.Fill(DS, "Tabela")
        dtg.DataSource = DS
        dtg.DataMember = "Tabela"
    End Sub

    ''' <summary>
    ''' Report of the ECF, NFC-e and SAT PIS/COFINS views: the grid filled by the procedures goes to
    ''' the report table column by column.
    ''' </summary>
    Private Sub Relatorio_Divergencia_PISCOFINS()
        Dim Titulo As String
        Dim cr As CrystalDecisions.CrystalReports.Engine.ReportClass
        If cmbTipoDocumento.Text.Contains("NFC") Then
            Titulo = "5 - Divergências PIS/COFINS da NFC-e: Escrituração Versus Cadastro"
            cr = New rpt_Diverge_NFC_Escrituracao_vs_Cadastro
        ElseIf cmbTipoDocumento.Text.Contains("SAT") Then
            Titulo = "4 - Divergências entre os CSTs do PIS/COFINS do XML E-Sat e o Cadastro"
            If cmbTipoRelatorio.Text = "Analítico" Then
                cr = New rpt_Diverge_PISCOFINS_SAT_Analit
            Else
                cr = New rpt_Diverge_PISCOFINS_SAT
            End If
        Else
            Titulo = "3 - Divergências entre os CSTs do PIS/COFINS das ECFs e a Escrituração"
            cr = New rpt_Diverge_PISCOFINS_SAT
        End If
        MostraRelatorioDaGrade(cr, Titulo)
    End Sub

    ''' <summary>
    ''' Report of the 6.1/6.2 views of Divergencias_PISCOFINS_ExclusaoICMS.
    ''' </summary>
    Private Sub Relatorio_Divergencia_PISCOFINS_ExclusaoICMS()
        Dim Titulo As String
        If optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Checked Then
            Titulo = "6.1 - Divergência de Base de Cálculo de Pis/Cofins (Exclusão do ICMS) - " & cmbTipoDocumento.Text
        Else
            Titulo = "6.2 - Divergência de Valor de Pis/Cofins Calculado x Escriturado (Exclusão do ICMS) - " & cmbTipoDocumento.Text
        End If
        Dim xRpt As New rpt_Diverge_XML_Saida
        xRpt.DataDefinition.FormulaFields.Item("TitPIS").Text = "'ESCR'"
        xRpt.DataDefinition.FormulaFields.Item("TitCOF").Text = "'ESCR'"
        xRpt.DataDefinition.FormulaFields.Item("TitPISa").Text = "'% ESCR'"
        xRpt.DataDefinition.FormulaFields.Item("TitCOFa").Text = "'% ESCR'"
        xRpt.DataDefinition.FormulaFields.Item("TitData").Text = "'DATA'"
        MostraRelatorioDaGrade(xRpt, Titulo)
    End Sub

    ''' <summary>
    ''' Copies each grid row into a DIVERGENCIAS row (every grid column whose name the table also has),
    ''' sets the usual formula fields and shows the report.
    ''' </summary>
    Private Sub MostraRelatorioDaGrade(ByVal cr As CrystalDecisions.CrystalReports.Engine.ReportClass, ByVal Titulo As String)
        Dim Diver As Relatorio.DIVERGENCIASDataTable = CopiaGradeParaDivergencias()
        Try
            Dim dset As New DataSet
            dset.Tables.Add(Diver)
            cr.DataDefinition.FormulaFields.Item("Titulo").Text = "'" & Titulo.Replace("'", "") & "'"
            If Diver.Rows.Count = 0 Then
                cr.DataDefinition.FormulaFields.Item("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If
            cr.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" + Me.CaixaEntrada + " (" + Me.NomeCaixaEntrada.Replace("'", "").Trim + ")'"
            cr.DataDefinition.FormulaFields.Item("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000") & "'"
            cr.SetDataSource(dset)

            Dim va As New rptViewer
            va.rptDocument = cr
            va.ShowDialog()
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, vbCritical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    ''' <summary>
    ''' The grid as a DIVERGENCIAS table: for each row, every cell whose column name the table has
    ''' and whose value fits the column's type.
    ''' </summary>
    Friend Function CopiaGradeParaDivergencias() As Relatorio.DIVERGENCIASDataTable
        Dim Diver As New Relatorio.DIVERGENCIASDataTable
        Diver.Namespace = "DIVERGENCIAS"
        For Each Linha As DataGridViewRow In dtg.Rows
            If Linha.IsNewRow Then Continue For
            Dim dr As DataRow = Diver.NewRow
            For Each Coluna As DataGridViewColumn In dtg.Columns
                Dim Nome As String = IIf(Coluna.DataPropertyName <> "", Coluna.DataPropertyName, Coluna.Name)
                If Not Diver.Columns.Contains(Nome) Then Continue For
                Dim Valor As Object = Linha.Cells(Coluna.Index).Value
                If Valor Is Nothing OrElse IsDBNull(Valor) OrElse Valor.ToString.Trim = "" Then Continue For
                Try
                    If Diver.Columns(Nome).DataType Is GetType(String) Then
                        If IsDate(Valor) AndAlso TypeOf Valor Is Date Then
                            dr(Nome) = Format(CDate(Valor), "dd/MM/yyyy")
                        Else
                            dr(Nome) = Valor.ToString.Trim
                        End If
                    Else
                        dr(Nome) = Convert.ChangeType(Valor, Diver.Columns(Nome).DataType)
                    End If
                Catch ex As Exception
                    ' A value that does not fit the column's type stays empty in the report.
                End Try
            Next
            Diver.Rows.Add(dr)
        Next
        Return Diver
    End Function

End Class
