Imports TORROREXFuncoes
Imports System.Data.OleDb

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Imports System.Windows.Forms.DataVisualization.Charting


Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form





    ''' <summary>
    ''' DT must contain "Table" (one row per day) and "Table1" (period rows for the subreport), with
    ''' every column named below. A missing column or a date CDate cannot parse aborts the whole
    ''' report. Inside this method, txtDe, txtAte, CaixaEntrada and lstFiltrosSATs refer to the
    ''' parameters, not the form fields of the same name.
    ''' </summary>
    Public Sub RelatorioSATMapa_Novo(ByVal DT As DataSet, ByVal txtDe As String, ByVal txtAte As String, ByVal CaixaEntrada As String, ByVal NomeCaixaEntrada As String, ByVal IE As String, ByVal Endereco As String, ByVal RegimeEspecialICMS2 As String, ByVal SomenteTotais As Boolean, ByVal lstFiltrosSATs As ListBox)

        Try

            Dim linha As Relatorio.MapaResumoRow
            Dim linha2 As Relatorio.MapaResumoSubRow
            Dim relatorio As Relatorio.MapaResumoDataTable
            Dim relatoriosub As Relatorio.MapaResumoSubDataTable
            relatorio = New Relatorio.MapaResumoDataTable
            relatorio.Namespace = "MapaResumoSat"
            Dim i As Integer
            For i = 0 To DT.Tables("Table").Rows.Count - 1
                linha = DirectCast(relatorio.NewRow, Relatorio.MapaResumoRow)
                linha.NroFabricacao = DT.Tables("Table").Rows(i).Item("NSerieSat").ToString.Trim
                linha.COOCuponsPrimeiro = DT.Tables("Table").Rows(i).Item("PrimeiroCFe").ToString
                linha.COOCuponsUltimo = DT.Tables("Table").Rows(i).Item("UltimoCFe").ToString
                linha.tDia = DT.Tables("Table").Rows(i).Item("Movimento").ToString.Trim
                ' Discounts and cancellations are shown as one column. For example, 5.00 + 12.50 =
                ' 17.50.
                linha.tCANtDesc = Funcoes.MyVal(DT.Tables("Table").Rows(i).Item("Descontos").ToString) + Funcoes.MyVal(DT.Tables("Table").Rows(i).Item("Cancelados").ToString)
                linha.tContabil = DT.Tables("Table").Rows(i).Item("ValorContabil").ToString.Trim()
                ' DataEmissao goes through ToString and CDate, so parsing follows the current
                ' culture. A DBNull becomes "" and makes CDate throw.
                linha.DataMovimento = Format(CDate(DT.Tables("Table").Rows(i).Item("DataEmissao").ToString), "dd/MM/yyyy") ' => Data
                linha.tSUBST = DT.Tables("Table").Rows(i).Item("Substrib").ToString.Trim
                linha.tISENTO = DT.Tables("Table").Rows(i).Item("Isento").ToString.Trim
                linha.tNTrib = DT.Tables("Table").Rows(i).Item("NaoTrib").ToString.Trim
                linha.tISS = DT.Tables("Table").Rows(i).Item("ISS").ToString.Trim
                ' Cash is shown net of change. For example, Dinheiro 100.00 − Troco 15.00 = 85.00.
                linha.tDinheiro = Funcoes.MyVal(DT.Tables("Table").Rows(i).Item("Dinheiro").ToString.Trim) - Funcoes.MyVal(DT.Tables("Table").Rows(i).Item("Troco").ToString.Trim)
                ' Every non-cash means is summed into one column. For example, Cheque 10 +
                ' Eletronicos 40 + Vales 0 + Outros 5 = 55.
                linha.tOutroMeio = Funcoes.MyVal(DT.Tables("Table").Rows(i).Item("Cheque").ToString.Trim) + Funcoes.MyVal(DT.Tables("Table").Rows(i).Item("Eletronicos").ToString.Trim) + Funcoes.MyVal(DT.Tables("Table").Rows(i).Item("Vales").ToString.Trim) + Funcoes.MyVal(DT.Tables("Table").Rows(i).Item("Outros").ToString.Trim)
                linha.tOutro = DT.Tables("Table").Rows(i).Item("Base").ToString.Trim
                linha.t07 = DT.Tables("Table").Rows(i).Item("Aliquota").ToString
                linha.tDebitado = Funcoes.MyVal(DT.Tables("Table").Rows(i).Item("TotalICMS").ToString.Trim)
                linha.t20 = DT.Tables("Table").Rows(i).Item("TotalDinheiro").ToString
                linha.t27 = DT.Tables("Table").Rows(i).Item("TotalOutrosMeiosPgtos").ToString
                ' PDV is fixed at 1 for every SAT row.
                linha.PDV = 1
                ' Daily rows put the emission date in CRZ. The subreport rows instead put the
                ' whole period there, in the form "de a ate".
                linha.CRZ = Format(CDate(DT.Tables("Table").Rows(i).Item("DataEmissao").ToString), "dd/MM/yyyy").ToString
                linha.Identificacao = CaixaEntrada
                linha.Nome = NomeCaixaEntrada

                relatorio.Rows.Add(linha)
            Next
            'Subreports
            relatoriosub = New Relatorio.MapaResumoSubDataTable
            relatorio.Namespace = "MapaResumoSubSat"
            For i = 0 To DT.Tables("Table1").Rows.Count - 1
                linha2 = DirectCast(relatoriosub.NewRow, Relatorio.MapaResumoSubRow)
                linha2.NroFabricacao = DT.Tables("Table1").Rows(i).Item("NSerieSat").ToString.Trim
                linha2.COOCuponsPrimeiro = DT.Tables("Table1").Rows(i).Item("PrimeiroCFe").ToString
                linha2.COOCuponsUltimo = DT.Tables("Table1").Rows(i).Item("UltimoCFe").ToString
                linha2.tDia = DT.Tables("Table1").Rows(i).Item("Movimento").ToString.Trim
                linha2.tCANtDESC = Funcoes.MyVal(DT.Tables("Table1").Rows(i).Item("Descontos").ToString) + Funcoes.MyVal(DT.Tables("Table1").Rows(i).Item("Cancelados").ToString)
                linha2.tContabil = DT.Tables("Table1").Rows(i).Item("ValorContabil").ToString.Trim()

                linha2.tSUBST = DT.Tables("Table1").Rows(i).Item("Substrib").ToString.Trim

                linha2.tISENTO = DT.Tables("Table1").Rows(i).Item("Isento").ToString.Trim
                linha2.tNTrib = DT.Tables("Table1").Rows(i).Item("NaoTrib").ToString.Trim
                linha2.tISS = DT.Tables("Table1").Rows(i).Item("ISS").ToString.Trim
                linha2.tDinheiro = Funcoes.MyVal(DT.Tables("Table1").Rows(i).Item("Dinheiro").ToString.Trim) - Funcoes.MyVal(DT.Tables("Table1").Rows(i).Item("Troco").ToString.Trim)
                linha2.tOutroMeio = Funcoes.MyVal(DT.Tables("Table1").Rows(i).Item("Cheque").ToString.Trim) + Funcoes.MyVal(DT.Tables("Table1").Rows(i).Item("Eletronicos").ToString.Trim) + Funcoes.MyVal(DT.Tables("Table1").Rows(i).Item("Vales").ToString.Trim) + Funcoes.MyVal(DT.Tables("Table1").Rows(i).Item("Outros").ToString.Trim)
                linha2.tOutro = DT.Tables("Table1").Rows(i).Item("Base").ToString.Trim
                linha2.t07 = DT.Tables("Table1").Rows(i).Item("Aliquota").ToString
                linha2.tDebitado = Funcoes.MyVal(DT.Tables("Table1").Rows(i).Item("TotalICMS").ToString.Trim)

                linha2.t20 = DT.Tables("Table1").Rows(i).Item("TotalDinheiro").ToString
                linha2.t27 = DT.Tables("Table1").Rows(i).Item("TotalOutrosMeiosPgtos").ToString
                linha2.PDV = 1
                linha2.CRZ = Format(CDate(txtDe), "dd/MM/yyyy").ToString + " a " + Format(CDate(txtAte), "dd/MM/yyyy").ToString
                relatoriosub.Rows.Add(linha2)
            Next
            Dim relatorioCompleto As DataSet = New DataSet()
            relatorioCompleto.Clear()
            relatorioCompleto.Tables.Add(relatoriosub)
            relatorioCompleto.Tables.Add(relatorio)
            Dim rptrelRelatorio As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim report As rptSAT_MapaResumo_Novo2 = New rptSAT_MapaResumo_Novo2
            Dim reportTotais As rptSAT_MapaResumo_Novo_Totais = New rptSAT_MapaResumo_Novo_Totais

            rptrelRelatorio = report
            ' Both reports are bound by table name. DataTableCollection falls back to a
            ' case-insensitive match, so "MapaResumoSUB" finds the typed table when only one name
            ' matches. The subreport name must match the name embedded in rptSAT_MapaResumo_Novo2
            ' exactly.
            rptrelRelatorio.SetDataSource(relatorioCompleto.Tables("MapaResumo"))
            rptrelRelatorio.Subreports("rptSAT_MapaResumoSub_Novo2.rpt").SetDataSource(relatorioCompleto.Tables("MapaResumoSUB"))


            ' Formula field text is a Crystal formula, so each value is wrapped in single quotes
            ' as a string literal. Quotes are removed from the name because one would close the
            ' literal early.
            rptrelRelatorio.DataDefinition.FormulaFields("Title").Text = "'1 - Relatório Auxiliar de Faturamento SAT (TSPED)'"
            rptrelRelatorio.DataDefinition.FormulaFields("IE").Text = "'" + IE + "'"
            rptrelRelatorio.DataDefinition.FormulaFields("Endereco").Text = "'" + Endereco + "'"
            rptrelRelatorio.DataDefinition.FormulaFields("Nome").Text = "'" + NomeCaixaEntrada.Replace("'", "") + "'"
            rptrelRelatorio.DataDefinition.FormulaFields("Identificacao").Text = "'" + CaixaEntrada + "'"
            rptrelRelatorio.DataDefinition.FormulaFields("Competencia").Text = "'" + Format(CDate(txtDe), "dd/MM/yyyy").ToString + " a " + Format(CDate(txtAte), "dd/MM/yyyy").ToString + "'"

            rptrelRelatorio.Subreports("rptSAT_MapaResumoSub_Novo2.rpt").DataDefinition.FormulaFields("Title").Text = "'Relatório Auxiliar de Faturamento SAT (TSPED)'"
            rptrelRelatorio.Subreports("rptSAT_MapaResumoSub_Novo2.rpt").DataDefinition.FormulaFields("Endereco").Text = "'" + Endereco + "'"
            rptrelRelatorio.Subreports("rptSAT_MapaResumoSub_Novo2.rpt").DataDefinition.FormulaFields("IE").Text = "'" + IE + "'"
            rptrelRelatorio.Subreports("rptSAT_MapaResumoSub_Novo2.rpt").DataDefinition.FormulaFields("Nome").Text = "'" + NomeCaixaEntrada.Replace("'", "") + "'"
            rptrelRelatorio.Subreports("rptSAT_MapaResumoSub_Novo2.rpt").DataDefinition.FormulaFields("Identificacao").Text = "'" + CaixaEntrada + "'"

            ' With SomenteTotais the detail report built above is dropped and the totals report is
            ' bound only to the period table "MapaResumoSUB". Its formula fields are a separate
            ' set, so each one is assigned again.
            If SomenteTotais = True Then
                rptrelRelatorio = reportTotais
                rptrelRelatorio.SetDataSource(relatorioCompleto.Tables("MapaResumoSUB"))


                rptrelRelatorio.DataDefinition.FormulaFields("Title").Text = "'1 - Relatório Auxiliar de Faturamento SAT (TSPED)'"
                rptrelRelatorio.DataDefinition.FormulaFields("IE").Text = "'" + IE + "'"
                rptrelRelatorio.DataDefinition.FormulaFields("Endereco").Text = "'" + Endereco + "'"
                rptrelRelatorio.DataDefinition.FormulaFields("Nome").Text = "'" + NomeCaixaEntrada.Replace("'", "") + "'"
                rptrelRelatorio.DataDefinition.FormulaFields("Identificacao").Text = "'" + CaixaEntrada + "'"
                rptrelRelatorio.DataDefinition.FormulaFields("Competencia").Text = "'" + Format(CDate(txtDe), "dd/MM/yyyy").ToString + " a " + Format(CDate(txtAte), "dd/MM/yyyy").ToString + "'"
            End If
            Dim telaVisualizacao As rptViewer = New rptViewer()
            telaVisualizacao.rptDocument = rptrelRelatorio
            ' ShowDialog blocks until the viewer is closed.
            telaVisualizacao.ShowDialog()

        Catch ex As Exception
            ' Callers receive a plain Exception that carries only the message text.
            Throw New Exception(ex.Message)
        End Try


    End Sub

    Private Sub MnuFiltrosSATs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrosSATs.Click
        ' Shows the SAT serial filter list, which is filled by PopulaMnuDDNserieSAT.
        lstFiltrosSATs.Visible = True
    End Sub

    Public Sub PopulaMnuDDNserieSAT(ByRef lstFiltrosSATs As ListBox, ByVal CaixaEntrada As String, ByVal IncluirOpcaoTodos As Boolean)
        Dim CommandDB As OleDbCommand
        Dim consulta As String

        If IncluirOpcaoTodos = True Then
            lstFiltrosSATs.Items.Add("Todos")
            lstFiltrosSATs.SetSelected(0, True)
        End If
        Dim ConnectionDB As OleDbConnection = New OleDbConnection
        CommandDB = New OleDbCommand
        Dim Adaptador As OleDbDataAdapter = New OleDbDataAdapter
        Try
            ConnectionDB.ConnectionString = Diversos.ConnectionStringDB
            CommandDB.Connection = ConnectionDB
            If ConnectionDB.State = ConnectionState.Closed Then
                ConnectionDB.Open()
            End If
            consulta = "select distinct nserieSAT"
            ' The SQL Server nolock hint reads without waiting on locks, so uncommitted rows can
            ' appear. Distinct with order by gives one sorted entry per serial.
            consulta = consulta & " from TORROREXCaixaEntradaEquipamentoSAT  with (nolock) "
            consulta = consulta & " where CaixaEntrada = ?"
            consulta = consulta & " order by nserieSAT"
            CommandDB.CommandText = consulta
            ' OleDb binds by position to the "?" placeholder, so the parameter name is ignored and
            ' parameter order must follow the placeholders. If(CaixaEntrada, "") binds an empty
            ' string instead of Nothing.
            CommandDB.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
            ' RS is a form-level field, so this reader is shared with the rest of the form.
            RS = CommandDB.ExecuteReader()
            Do While RS.Read
                lstFiltrosSATs.Items.Add(RS("nserieSAT").ToString.Trim)
            Loop
            RS.Close()
            ' The Finally block still runs after Exit Sub, so the connection is closed on every
            ' path.
            Exit Sub

        Catch oledb As OleDbException
            MsgBox("Aviso do Banco de Dados: " & oledb.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Catch ex As Exception
            MsgBox("Mensagem do Processamento: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            If ConnectionDB.State = ConnectionState.Open Then
                ConnectionDB.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Builds report 21 from the rows currently in dtg. Every column named without a
    ''' Columns.Contains check must exist in the grid, or the Cells lookup throws.
    ''' </summary>
    Public Sub RelNFEEntradasInsumoCreditosICMS()

        ' The month is padded to two digits and the year to four. For example, month 3 prints as
        ' "03", giving a competence of the form "03/yyyy".
        Dim mesComp2 As String = (Format(Me.dtpCompetencia.Value.Month, "00"))
        Dim AnoComp2 As String = (Format(Me.dtpCompetencia.Value.Year, "0000"))

        Try
            Dim rsRelatorio As DataSet
            Dim linha As Relatorio.DIVERGENCIASRow

            Dim relatorio As Relatorio.DIVERGENCIASDataTable
            relatorio = New Relatorio.DIVERGENCIASDataTable
            relatorio.Namespace = "Divergencias"
            Dim i As Integer
            For i = 0 To dtg.Rows.Count - 1
                linha = DirectCast(relatorio.NewRow, Relatorio.DIVERGENCIASRow)
                linha.DT_DOC = Format(CDate(dtg.Rows(i).Cells("DT_DOC").Value.ToString), "dd/MM/yyyy") '=>Data
                linha.NUM_DOC = dtg.Rows(i).Cells("NUM_DOC").Value.ToString '=>Nota
                ' ECF_FAB joins the invoice number and participant code with 20 spaces between
                ' them. For example, "1234" + 20 spaces + "F001".
                linha.ECF_FAB = dtg.Rows(i).Cells("NUM_DOC").Value.ToString + Space(20) + dtg.Rows(i).Cells("COD_PART").Value.ToString
                linha.COD_PART = dtg.Rows(i).Cells("COD_PART").Value.ToString 'Participante
                Linha.R150_PART_NOME = dtg.Rows(i).Cells("R150_PART_NOME").Value.ToString 'Nome Participante
                Linha.COD_ITEM = dtg.Rows(i).Cells("C170_COD_ITEM").Value.ToString '=> Item
                Linha.C170_DESCR_COMPL = dtg.Rows(i).Cells("C170_DESCR_COMPL").Value.ToString ' Descrição
                ' Several report fields carry columns other than their names. C481_CST_COFINS
                ' holds the header CFOP, XML_CSTPis holds the invoice item CST, and C481_CST_PIS
                ' holds the product-register CST. C170_VL_PIS and the *_CADPROD fields hold the
                ' bookkeeping item value, base, rate and ICMS. The report layout reads these field
                ' names, so keep the mapping in step with it.
                Linha.C170_CFOP = dtg.Rows(i).Cells("XML_CFOPItem").Value.ToString ' CFOP
                linha.C481_CST_COFINS = dtg.Rows(i).Cells("C170_CFOP").Value.ToString ' CFOP Cabeçalho
                linha.XMLCST_ICMS = dtg.Rows(i).Cells("XMLCST_ICMS").Value.ToString 'CST Item do Produto
                linha.XML_CSTPis = dtg.Rows(i).Cells("C170_CST_ICMS").Value.ToString 'CST Item Nota Fiscal
                Linha.C481_CST_PIS = dtg.Rows(i).Cells("CADPROD_CST_ICMS").Value.ToString 'CST no Cadatro de Produtos
                linha.C170_VL_PIS = dtg.Rows(i).Cells("C170_VL_ITEM").Value.ToString 'Valor do Item
                linha.VL_BC_ICMS_CADPROD = dtg.Rows(i).Cells("C170_VL_BC_ICMS").Value.ToString 'Valor da Base ICMS
                linha.C170_ALIQ_ICMS_CADPROD = dtg.Rows(i).Cells("C170_ALIQ_ICMS").Value.ToString 'Valor da Alíquota ICMS
                linha.VL_ICMS_CADPROD = dtg.Rows(i).Cells("C170_VL_ICMS").Value.ToString 'Valor do ICMS
                ' Redução is assigned only when the grid cell is not empty. Otherwise the field
                ' keeps the typed row's default.
                If Not dtg.Rows(i).Cells("CADPROD_ICMSReducOpeInt").Value.ToString = "" Then
                    linha.C170_ALIQ_COFINS = dtg.Rows(i).Cells("CADPROD_ICMSReducOpeInt").Value.ToString 'Redução
                End If

                ' The observation columns exist only in some grid layouts, hence the Contains
                ' checks. CAIXAENTRADA and COD_MOD both receive the same CST observation.
                If dtg.Columns.Contains("CADPROD_CST_ICMS_Observacao") Then
                    linha.CAIXAENTRADA = dtg.Rows(i).Cells("CADPROD_CST_ICMS_Observacao").Value.ToString
                    linha.COD_MOD = dtg.Rows(i).Cells("CADPROD_CST_ICMS_Observacao").Value.ToString
                End If
                If dtg.Columns.Contains("CADPROD_C170_ALIQ_ICMS_Observacao") Then
                    linha.ConvenioProtocolo = dtg.Rows(i).Cells("CADPROD_C170_ALIQ_ICMS_Observacao").Value.ToString
                End If
                If dtg.Columns.Contains("CADPROD_VL_BC_ICMS_Observacao") Then
                    linha.R200_COD_NCM = dtg.Rows(i).Cells("CADPROD_VL_BC_ICMS_Observacao").Value.ToString
                End If
                If dtg.Columns.Contains("Ativ39ICMS") Then
                    linha.Ativ39ICMS = dtg.Rows(i).Cells("Ativ39ICMS").Value.ToString
                End If


                relatorio.Rows.Add(linha)
            Next
            rsRelatorio = New DataSet
            rsRelatorio.Tables.Add(relatorio)

            Dim rptrelRelatorio As rpt_Diverge_NFEntrada_Insumo_MateriaPrimaST = New rpt_Diverge_NFEntrada_Insumo_MateriaPrimaST

            rptrelRelatorio.SetDataSource(rsRelatorio)
            rptrelRelatorio.DataDefinition.FormulaFields("Title").Text = "'21- Notas Fiscais de Entradas - Insumo/Consumo com Crédito ICMS'"
            ' SubMensagem is set only when no grid rows were copied.
            If relatorio.Rows.Count = 0 Then
                rptrelRelatorio.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If
            ' Only one of the two checkbox formulas is marked "X". The other keeps the value
            ' defined in the report.
            If btnNFEEntradasInsumoCreditosICMS_SomenteItensST = True Then
                rptrelRelatorio.DataDefinition.FormulaFields("chkSomenteItensComST").Text = "'X'"
            Else
                rptrelRelatorio.DataDefinition.FormulaFields("chkTodosItens").Text = "'X'"
            End If
            ' The taxpayer shows as "Name (code) " with a trailing space.
            rptrelRelatorio.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" + NomeCaixaEntrada + " (" + CaixaEntrada + ") '"
            rptrelRelatorio.DataDefinition.FormulaFields("Competencia").Text = "'" + mesComp2 + "/" + AnoComp2 + "'"

            Dim telaVisualizacao As New rptViewer
            telaVisualizacao.rptDocument = rptrelRelatorio
            telaVisualizacao.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

    End Sub

    ''' <summary>
    ''' The help page passes the whole text through COD_PART of a single DTE113 row, which
    ''' rpt_Help_Regras prints. Line breaks come from vbCrLf inside that one value.
    ''' </summary>
    Public Sub HelpNFEEntradasInsumoCreditosICMS()
        Dim Titulo As String = "21 – Notas Fiscais de Entradas Insumo/Consumo com crédito ICMS"
        Dim txt As String = ""

        txt = " Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf
        txt = txt & " 1- Critérios/Regras de listagem das Notas no Relatório: " & vbCrLf & vbCrLf & vbCrLf
        txt = txt & "    a-  Notas Fiscais de Entradas Modelo 1 e 55;  " & vbCrLf & vbCrLf & vbCrLf
        txt = txt & "    c – Participantes que não sejam  optantes do Simples Nacional no Cadastro de Participantes; " & vbCrLf & vbCrLf & vbCrLf
        txt = txt & "    d – Somente Produtos que estejam com a botão ' Insumo/Consumo com crédito de ICMS' Marcado no Cadastro de Produtos; " & vbCrLf & vbCrLf & vbCrLf
        txt = txt & "    c-  Não são consideradas Notas Fiscais Canceladas, Denegadas e Inutilizadas. " & vbCrLf & vbCrLf & vbCrLf
        txt = txt & vbCrLf & vbCrLf

        txt = txt & " 2- Como são Preenchidas as Colunas;  " & vbCrLf & vbCrLf & vbCrLf
        txt = txt & "    a-  As Colunas Numero Nota, Data Emissão, Item, Descrição são preenchidas de acordo com a escrituração;     " & vbCrLf & vbCrLf & vbCrLf
        txt = txt & "    b-  As colunas da sessão 'CFOP' são preenchidas de acordo com o XML e Escrituração;  " & vbCrLf & vbCrLf & vbCrLf
        txt = txt & "    c-  As colunas da sessão 'CST' são preenchidas de acordo com o XML, Escrituração e Cadastro de Produtos; " & vbCrLf & vbCrLf & vbCrLf
        txt = txt & "    d- A coluna Red% ( Redução) é preenchida de acordo com a Visão da Indústria do Cadastro de Produtos ( Somente na visão da Indústria teremos esta informação quando o Produto é Substituição Tributária); " & vbCrLf & vbCrLf & vbCrLf
        txt = txt & "    e- As colunas Valor do Item, Base ICMS, Alíquota ICMS e Valor ICMS são preenchidas de acordo com a escrituração; " & vbCrLf & vbCrLf & vbCrLf

        Dim relatorio As Relatorio.DTE113DataTable
        Dim linha As Relatorio.DTE113Row

        relatorio = New Relatorio.DTE113DataTable
        relatorio.Namespace = "DTE113"

        linha = DirectCast(relatorio.NewRow, Relatorio.DTE113Row)
        linha.COD_PART = txt
        relatorio.Rows.Add(linha)

        Try

            Dim rsRelatorio As DataSet = New DataSet
            rsRelatorio.Tables.Add(relatorio)

            Dim rptrelRelatorio As CrystalDecisions.CrystalReports.Engine.ReportClass
            rptrelRelatorio = New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim report As rpt_Help_Regras = New rpt_Help_Regras
            rptrelRelatorio = report

            rptrelRelatorio.SetDataSource(rsRelatorio)
            rptrelRelatorio.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(Titulo)
            If relatorio.Rows.Count = 0 Then
                rptrelRelatorio.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If
            Dim telaVisualizacao As rptViewer = New rptViewer()
            telaVisualizacao.rptDocument = rptrelRelatorio
            telaVisualizacao.ShowDialog()

        Catch ex As Exception
        End Try

    End Sub

End Class
