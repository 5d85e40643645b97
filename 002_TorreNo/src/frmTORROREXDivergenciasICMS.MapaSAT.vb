' Builds and shows three Crystal reports for the ICMS divergence form: a SAT summary map, a list
' of insumo/consumo inbound note items with ICMS credit, and a help page with that list's rules.
' Each method copies source rows into a typed Relatorio DataTable, wraps it in a DataSet, binds it
' to a report class, fills the report's formula fields with quoted text and opens the report
' modally in rptViewer. The SAT map reads everything from its parameters, while the inbound list
' reads the form's dtg grid, dtpCompetencia, CaixaEntrada and NomeCaixaEntrada. Errors are
' rethrown by the first method, shown in a message box by the second and discarded by the third.
Imports System.Data.OleDb
Imports TORROREXFuncoes
Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Expects DT to hold a table named "Table" with one row per day and a table named "Table1"
    ''' with totals, both with the same SAT column names. The daily rows feed the main report and
    ''' the totals feed its subreport. When SomenteTotais is set, the totals report is shown
    ''' instead.
    ''' </summary>
    Public Sub RelatorioSATMapa_Novo(ByVal DT As DataSet, ByVal txtDe As String, ByVal txtAte As String, ByVal CaixaEntrada As String, ByVal NomeCaixaEntrada As String, ByVal IE As String, ByVal Endereco As String, ByVal RegimeEspecialICMS2 As String, ByVal SomenteTotais As Boolean, ByVal lstFiltrosSATs As ListBox)
        Try


            ' Receives one row per row of "Table". Values read as text are stored as text, while
            ' money fields that are combined or converted pass through Funcoes.MyVal first.
            Dim YMapaResumo As New Relatorio.MapaResumoDataTable
            YMapaResumo.Namespace = "MapaResumoSat"
            Dim YmapaResumoRow As Relatorio.MapaResumoRow
            Dim YMapaResumoSubRow As Relatorio.MapaResumoSubRow
            Dim I As Int32

            For I = 0 To DT.Tables("Table").Rows.Count - 1

                YmapaResumoRow = YMapaResumo.NewRow
                YmapaResumoRow.NroFabricacao = DT.Tables("Table").Rows(I)("NSerieSat").ToString.Trim
                YmapaResumoRow.COOCuponsPrimeiro = DT.Tables("Table").Rows(I)("PrimeiroCFe").ToString
                YmapaResumoRow.COOCuponsUltimo = DT.Tables("Table").Rows(I)("UltimoCFe").ToString
                YmapaResumoRow.tDia = DT.Tables("Table").Rows(I)("Movimento").ToString.Trim
                ' Per-day cancellations and discounts come pre-summed in the tCANtDesc column,
                ' while the totals loop adds Descontos and Cancelados itself.
                YmapaResumoRow.tCANtDesc = Funcoes.MyVal(DT.Tables("Table").Rows(I)("tCANtDesc").ToString)
                YmapaResumoRow.tContabil = DT.Tables("Table").Rows(I)("ValorContabil").ToString.Trim
                ' CDate throws on a blank or unparseable DataEmissao, and that error ends the
                ' whole report through the Catch below.
                YmapaResumoRow.DataMovimento = Format(CDate(DT.Tables("Table").Rows(I)("DataEmissao").ToString), "dd/MM/yyyy")
                YmapaResumoRow.tSUBST = DT.Tables("Table").Rows(I)("Substrib").ToString.Trim
                YmapaResumoRow.tISENTO = DT.Tables("Table").Rows(I)("Isento").ToString.Trim
                YmapaResumoRow.tNTrib = DT.Tables("Table").Rows(I)("NaoTrib").ToString.Trim
                YmapaResumoRow.tISS = DT.Tables("Table").Rows(I)("ISS").ToString.Trim
                ' Net cash is cash received minus change. For example, Dinheiro 150.00 and Troco
                ' 20.00 give tDinheiro 130.00.
                YmapaResumoRow.tDinheiro = Funcoes.MyVal(DT.Tables("Table").Rows(I)("Dinheiro").ToString.Trim) - Funcoes.MyVal(DT.Tables("Table").Rows(I)("Troco").ToString.Trim)
                ' All non-cash payments are summed into one field. For example, Cheque 10,
                ' Eletronicos 50, Vales 5 and Outros 0 give tOutroMeio 65.
                YmapaResumoRow.tOutroMeio = Funcoes.MyVal(DT.Tables("Table").Rows(I)("Cheque").ToString.Trim) + Funcoes.MyVal(DT.Tables("Table").Rows(I)("Eletronicos").ToString.Trim) + Funcoes.MyVal(DT.Tables("Table").Rows(I)("Vales").ToString.Trim) + Funcoes.MyVal(DT.Tables("Table").Rows(I)("Outros").ToString.Trim)
                YmapaResumoRow.tOutro = DT.Tables("Table").Rows(I)("Base").ToString.Trim
                YmapaResumoRow.t07 = DT.Tables("Table").Rows(I)("Aliquota").ToString
                YmapaResumoRow.tDebitado = Funcoes.MyVal(DT.Tables("Table").Rows(I)("TotalICMS").ToString.Trim)
                YmapaResumoRow.t20 = DT.Tables("Table").Rows(I)("TotalDinheiro").ToString
                YmapaResumoRow.t27 = DT.Tables("Table").Rows(I)("TotalOutrosMeiosPgtos").ToString
                ' Every row is set to point of sale 1 because the SAT source has no per-terminal
                ' column here.
                YmapaResumoRow.PDV = 1
                ' In the daily rows, CRZ repeats the emission date, so the report's CRZ column
                ' shows the day in dd/MM/yyyy.
                YmapaResumoRow.CRZ = Format(CDate(DT.Tables("Table").Rows(I)("DataEmissao").ToString), "dd/MM/yyyy").ToString
                YmapaResumoRow.Identificacao = CaixaEntrada
                YmapaResumoRow.Nome = NomeCaixaEntrada
                YMapaResumo.Rows.Add(YmapaResumoRow)

            Next I

            ' Totals table for the subreport and the totals-only report, filled from "Table1" with
            ' the same mappings as the daily loop.
            Dim YMapaResumoSub As New Relatorio.MapaResumoSubDataTable
            YMapaResumo.Namespace = "MapaResumoSubSat"

            For I = 0 To DT.Tables("Table1").Rows.Count - 1

                YMapaResumoSubRow = YMapaResumoSub.NewRow
                YMapaResumoSubRow.NroFabricacao = DT.Tables("Table1").Rows(I)("NSerieSat").ToString.Trim
                YMapaResumoSubRow.COOCuponsPrimeiro = DT.Tables("Table1").Rows(I)("PrimeiroCFe").ToString
                YMapaResumoSubRow.COOCuponsUltimo = DT.Tables("Table1").Rows(I)("UltimoCFe").ToString
                YMapaResumoSubRow.tDia = DT.Tables("Table1").Rows(I)("Movimento").ToString.Trim

                ' Discounts and cancellations are added here. For example, Descontos 3.50 and
                ' Cancelados 10.00 give tCANtDESC 13.50.
                YMapaResumoSubRow.tCANtDESC = Funcoes.MyVal(DT.Tables("Table1").Rows(I)("Descontos").ToString) + Funcoes.MyVal(DT.Tables("Table1").Rows(I)("Cancelados").ToString)
                YMapaResumoSubRow.tContabil = DT.Tables("Table1").Rows(I)("ValorContabil").ToString.Trim
                YMapaResumoSubRow.tSUBST = DT.Tables("Table1").Rows(I)("Substrib").ToString.Trim
                YMapaResumoSubRow.tISENTO = DT.Tables("Table1").Rows(I)("Isento").ToString.Trim
                YMapaResumoSubRow.tNTrib = DT.Tables("Table1").Rows(I)("NaoTrib").ToString.Trim
                YMapaResumoSubRow.tISS = DT.Tables("Table1").Rows(I)("ISS").ToString.Trim
                YMapaResumoSubRow.tDinheiro = Funcoes.MyVal(DT.Tables("Table1").Rows(I)("Dinheiro").ToString.Trim) - Funcoes.MyVal(DT.Tables("Table1").Rows(I)("Troco").ToString.Trim)
                YMapaResumoSubRow.tOutroMeio = Funcoes.MyVal(DT.Tables("Table1").Rows(I)("Cheque").ToString.Trim) + Funcoes.MyVal(DT.Tables("Table1").Rows(I)("Eletronicos").ToString.Trim) + Funcoes.MyVal(DT.Tables("Table1").Rows(I)("Vales").ToString.Trim) + Funcoes.MyVal(DT.Tables("Table1").Rows(I)("Outros").ToString.Trim)
                YMapaResumoSubRow.tOutro = DT.Tables("Table1").Rows(I)("Base").ToString.Trim
                YMapaResumoSubRow.t07 = DT.Tables("Table1").Rows(I)("Aliquota").ToString
                YMapaResumoSubRow.tDebitado = Funcoes.MyVal(DT.Tables("Table1").Rows(I)("TotalICMS").ToString.Trim)
                YMapaResumoSubRow.t20 = DT.Tables("Table1").Rows(I)("TotalDinheiro").ToString
                YMapaResumoSubRow.t27 = DT.Tables("Table1").Rows(I)("TotalOutrosMeiosPgtos").ToString
                YMapaResumoSubRow.PDV = 1
                ' For the totals, CRZ holds the whole period as the start date and end date joined
                ' by " a ". Both txtDe and txtAte must parse as dates, or CDate throws.
                YMapaResumoSubRow.CRZ = Format(CDate(txtDe), "dd/MM/yyyy").ToString & " a " & Format(CDate(txtAte), "dd/MM/yyyy").ToString
                YMapaResumoSub.Rows.Add(YMapaResumoSubRow)

            Next I

            Dim DS1 As New DataSet
            DS1.Clear()
            DS1.Tables.Add(YMapaResumoSub)
            ' Both typed tables go into one DataSet so the reports can look them up by table name.
            ' DataSet name lookup ignores case when only one table matches, so "MapaResumoSUB"
            ' below still finds the sub table.
            DS1.Tables.Add(YMapaResumo)


            ' rpt holds whichever report is finally shown. Both concrete reports are created up
            ' front so the totals branch can swap rpt without building anything else.
            Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim RPT2 As New TORROREXFuncoes.rptSAT_MapaResumo_Novo2
            Dim RPT3 As New TORROREXFuncoes.rptSAT_MapaResumo_Novo_Totais

            ' Relatório Sintético

            rpt = RPT2
            ' The main report gets the daily table, and its subreport, addressed by its .rpt file
            ' name, gets the totals table.
            rpt.SetDataSource(DS1.Tables("MapaResumo"))
            rpt.Subreports("rptSAT_MapaResumoSub_Novo2.rpt").SetDataSource(DS1.Tables("MapaResumoSUB"))

            ' Crystal formula text must be a quoted literal, so each value is wrapped in single
            ' quotes.
            rpt.DataDefinition.FormulaFields("Title").Text = "'1 - Relatório Auxiliar de Faturamento SAT (TSPED)'"
            rpt.DataDefinition.FormulaFields("IE").Text = "'" & IE & "'"
            ' Apostrophes are removed from the address and the name because one inside the value
            ' would end the Crystal string literal early.
            rpt.DataDefinition.FormulaFields("Endereco").Text = "'" & Endereco.Replace("'", "") & "'"
            rpt.DataDefinition.FormulaFields("Nome").Text = "'" & NomeCaixaEntrada.Replace("'", "") & "'"
            rpt.DataDefinition.FormulaFields("Identificacao").Text = "'" & CaixaEntrada & "'"
            rpt.Subreports("rptSAT_MapaResumoSub_Novo2.rpt").DataDefinition.FormulaFields("Title").Text = "'Relatório Auxiliar de Faturamento SAT (TSPED)'"
            rpt.Subreports("rptSAT_MapaResumoSub_Novo2.rpt").DataDefinition.FormulaFields("Endereco").Text = "'" & Endereco.Replace("'", "") & "'"
            rpt.Subreports("rptSAT_MapaResumoSub_Novo2.rpt").DataDefinition.FormulaFields("IE").Text = "'" & IE & "'"
            rpt.Subreports("rptSAT_MapaResumoSub_Novo2.rpt").DataDefinition.FormulaFields("Nome").Text = "'" & NomeCaixaEntrada.Replace("'", "") & "'"
            rpt.Subreports("rptSAT_MapaResumoSub_Novo2.rpt").DataDefinition.FormulaFields("Identificacao").Text = "'" & CaixaEntrada & "'"

            ' In totals-only mode, rpt is replaced by the totals report bound to the sub table
            ' alone. The main report configured above is then not shown.
            If SomenteTotais = True Then
                ' Relatório Sintético-Totais

                rpt = RPT3
                rpt.SetDataSource(DS1.Tables("MapaResumoSUB"))
                rpt.DataDefinition.FormulaFields("Title").Text = "'1 - Relatório Auxiliar de Faturamento SAT (TSPED)'"
                rpt.DataDefinition.FormulaFields("IE").Text = "'" & IE & "'"
                rpt.DataDefinition.FormulaFields("Endereco").Text = "'" & Endereco.Replace("'", "") & "'"
                rpt.DataDefinition.FormulaFields("Nome").Text = "'" & NomeCaixaEntrada.Replace("'", "") & "'"
                rpt.DataDefinition.FormulaFields("Identificacao").Text = "'" & CaixaEntrada & "'"
            End If

            'Exibe o relatório

            Dim frm As New rptViewer
            ' ShowDialog blocks until the viewer closes, so the method returns only after the user
            ' leaves the report.
            frm.rptDocument = rpt
            frm.ShowDialog()

        Catch ex As Exception
            ' Only the message is kept in the new exception, and the caller must handle it.
            Throw New Exception(ex.Message)
        End Try

    End Sub




    ''' <summary>
    ''' Turns the rows currently in the dtg grid into report rows. Several typed columns are reused
    ''' for other data, such as CFOPs and CSTs stored in PIS/COFINS columns. The trailing comments
    ''' give what each reused field really holds, and the report layout reads them by these column
    ''' names.
    ''' </summary>
    Public Sub RelNFEEntradasInsumoCreditosICMS()
        Dim MES As String
        Dim ANO As String
        ' The month is padded to two digits and the year to four. For example, month 3 becomes
        ' "03", giving a competence printed as "03/" followed by the year.
        MES = Format(dtpCompetencia.Value.Month, "00")
        ANO = Format(dtpCompetencia.Value.Year, "0000")
        Try
            Dim Relatorio1 As New Relatorio.DIVERGENCIASDataTable
            Relatorio1.Namespace = "Divergencias"
            Dim RelatorioRow1 As Relatorio.DIVERGENCIASRow
            Dim DS As DataSet
            Dim I As Int32

            ' Preenchendo a tabela do relatório
            For I = 0 To dtg.Rows.Count - 1

                ' Every cell read assumes the column exists in dtg. Only the observation and
                ' Ativ39ICMS columns are checked with Columns.Contains before use.
                RelatorioRow1 = Relatorio1.NewRow()
                ' CDate throws on an empty or invalid DT_DOC, and the Catch below shows that as a
                ' message box with no report.
                RelatorioRow1.DT_DOC = Format(CDate(dtg.Rows(I).Cells("DT_DOC").Value.ToString), "dd/MM/yyyy")  'Data Emissão e Data Saída
                RelatorioRow1.NUM_DOC = dtg.Rows(I).Cells("NUM_DOC").Value.ToString  'N. Documento
                ' Joins the document number and the participant code with 20 spaces, so both show
                ' in one field.
                RelatorioRow1.ECF_FAB = dtg.Rows(I).Cells("NUM_DOC").Value.ToString & Space(20) & dtg.Rows(I).Cells("COD_PART").Value.ToString
                RelatorioRow1.COD_PART = dtg.Rows(I).Cells("COD_PART").Value.ToString()  ' Cód. Particp.
                RelatorioRow1.R150_PART_NOME = dtg.Rows(I).Cells("R150_PART_NOME").Value.ToString()  ' Nome Participante
                RelatorioRow1.COD_ITEM = dtg.Rows(I).Cells("C170_COD_ITEM").Value.ToString()  ' Item Nota
                RelatorioRow1.C170_DESCR_COMPL = dtg.Rows(I).Cells("C170_DESCR_COMPL").Value.ToString()  ' Descrição do Produto
                RelatorioRow1.C170_CFOP = dtg.Rows(I).Cells("XML_CFOPItem").Value.ToString()  ' CFOP XML Arquivo
                ' The XML item CFOP goes to C170_CFOP while the bookkeeping CFOP goes to
                ' C481_CST_COFINS. Swapping these would swap the report's two CFOP columns.
                RelatorioRow1.C481_CST_COFINS = dtg.Rows(I).Cells("C170_CFOP").Value.ToString()  ' CFOP Item Nota
                RelatorioRow1.XMLCST_ICMS = dtg.Rows(I).Cells("XMLCST_ICMS").Value.ToString()  ' CST ICMS
                RelatorioRow1.XML_CSTPis = dtg.Rows(I).Cells("C170_CST_ICMS").Value.ToString()  ' CST Tomado da Nota
                RelatorioRow1.C481_CST_PIS = dtg.Rows(I).Cells("CADPROD_CST_ICMS").Value.ToString()  ' CST Cadastro Produtos
                RelatorioRow1.C170_VL_PIS = dtg.Rows(I).Cells("C170_VL_ITEM").Value.ToString()  ' Valor do Item
                RelatorioRow1.VL_BC_ICMS_CADPROD = dtg.Rows(I).Cells("C170_VL_BC_ICMS").Value.ToString()  ' Valor BC ICMS
                RelatorioRow1.C170_ALIQ_ICMS_CADPROD = dtg.Rows(I).Cells("C170_ALIQ_ICMS").Value.ToString()  ' Alíq. ICMS
                RelatorioRow1.VL_ICMS_CADPROD = dtg.Rows(I).Cells("C170_VL_ICMS").Value.ToString()  ' Valor ICMS
                ' The reduction percentage is set only when the cell has text. Otherwise the typed
                ' field stays unset and the report shows it as blank.
                If Not dtg.Rows(I).Cells("CADPROD_ICMSReducOpeInt").Value.ToString = "" Then
                    RelatorioRow1.C170_ALIQ_COFINS = dtg.Rows(I).Cells("CADPROD_ICMSReducOpeInt").Value.ToString  ' Redução
                End If
                ' The same CST observation goes into both CAIXAENTRADA and COD_MOD, so both report
                ' fields bound to them show it.
                If dtg.Columns.Contains("CADPROD_CST_ICMS_Observacao") Then
                    RelatorioRow1.CAIXAENTRADA = dtg.Rows(I).Cells("CADPROD_CST_ICMS_Observacao").Value.ToString
                    RelatorioRow1.COD_MOD = dtg.Rows(I).Cells("CADPROD_CST_ICMS_Observacao").Value.ToString
                End If
                If dtg.Columns.Contains("CADPROD_C170_ALIQ_ICMS_Observacao") Then
                    RelatorioRow1.ConvenioProtocolo = dtg.Rows(I).Cells("CADPROD_C170_ALIQ_ICMS_Observacao").Value.ToString
                End If
                If dtg.Columns.Contains("CADPROD_VL_BC_ICMS_Observacao") Then
                    RelatorioRow1.R200_COD_NCM = dtg.Rows(I).Cells("CADPROD_VL_BC_ICMS_Observacao").Value.ToString
                End If
                If dtg.Columns.Contains("Ativ39ICMS") Then
                    RelatorioRow1.Ativ39ICMS = dtg.Rows(I).Cells("Ativ39ICMS").Value.ToString
                End If
                Relatorio1.Rows.Add(RelatorioRow1)

            Next I

            ' Preenchimento do Relatório
            DS = New DataSet
            DS.Tables.Add(Relatorio1)

            Dim rpt As New rpt_Diverge_NFEntrada_Insumo_MateriaPrimaST
            rpt.SetDataSource(DS)

            ' Preenchendo Títulos (Text) do Relatório
            rpt.DataDefinition.FormulaFields("Title").Text = "'21- Notas Fiscais de Entradas - Insumo/Consumo com Crédito ICMS'"
            ' An empty grid still produces a report, with a notice in SubMensagem instead of
            ' detail lines.
            If Relatorio1.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"

            End If

            ' The header shows the entry name without apostrophes, followed by the code in
            ' parentheses, all inside one quoted Crystal literal.
            rpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & NomeCaixaEntrada.Replace("'", "") & " (" & CaixaEntrada & ") '"
            rpt.DataDefinition.FormulaFields("Competencia").Text = "'" & MES & "/" & ANO & "'"

            ' Exibe o relatório formatado
            Dim frm As New rptViewer
            frm.rptDocument = rpt
            frm.ShowDialog()

        Catch ex As Exception
            ' Errors are reported to the user here rather than rethrown, so callers continue
            ' normally after a failure.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

    End Sub

    ''' <summary>
    ''' Shows the selection and column rules of report 21 as a one-row help report. The whole
    ''' explanatory text is stored in the COD_PART field of a DTE113 row, which rpt_Help_Regras
    ''' prints.
    ''' </summary>
    Public Sub HelpNFEEntradasInsumoCreditosICMS()

        Dim rc3 As Relatorio.DTE113Row
        Dim Titulo As String

        ' Preenchimento do DataSet

        Titulo = "21 – Notas Fiscais de Entradas Insumo/Consumo com crédito ICMS"
        Dim Texto As String = ""
        ' Each rule is followed by blank lines so the report prints it as a separate spaced
        ' paragraph.
        Texto = " Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbNewLine & vbNewLine & vbNewLine
        Texto = Texto + " 1- Critérios/Regras de listagem das Notas no Relatório: " & vbNewLine & vbNewLine & vbNewLine
        Texto = Texto + "    a-  Notas Fiscais de Entradas Modelo 1 e 55;  " & vbNewLine & vbNewLine & vbNewLine
        Texto = Texto + "    b-  Produtos que a CST do Cadastro de Produtos sejam iguais a 10,60 ou 70 ( Substituição Tributária);   " & vbNewLine & vbNewLine & vbNewLine
        Texto = Texto + "    c – Participantes que não sejam  optantes do Simples Nacional no Cadastro de Participantes; " & vbNewLine & vbNewLine & vbNewLine
        Texto = Texto + "    d – Somente Produtos que estejam com a botão ' Insumo/Consumo com crédito de ICMS' Marcado no Cadastro de Produtos; " & vbNewLine & vbNewLine & vbNewLine
        Texto = Texto + "    c-  Não são consideradas Notas Fiscais Canceladas, Denegadas e Inutilizadas. " & vbNewLine & vbNewLine & vbNewLine
        Texto = Texto + "" & vbNewLine & vbNewLine
        Texto = Texto + " 2- Como são Preenchidas as Colunas;  " & vbNewLine & vbNewLine & vbNewLine
        Texto = Texto + "    a-  As Colunas Numero Nota, Data Emissão, Item, Descrição são preenchidas de acordo com a escrituração;     " & vbNewLine & vbNewLine & vbNewLine
        Texto = Texto + "    b-  As colunas da sessão 'CFOP' são preenchidas de acordo com o XML e Escrituração;  " & vbNewLine & vbNewLine & vbNewLine
        Texto = Texto + "    c-  As colunas da sessão 'CST' são preenchidas de acordo com o XML, Escrituração e Cadastro de Produtos; " & vbNewLine & vbNewLine & vbNewLine
        Texto = Texto + "    d- A coluna Red% ( Redução) é preenchida de acordo com a Visão da Indústria do Cadastro de Produtos ( Somente na visão da Indústria teremos esta informação quando o Produto é Substituição Tributária); " & vbNewLine & vbNewLine & vbNewLine
        Texto = Texto + "    e- As colunas Valor do Item, Base ICMS, Alíquota ICMS e Valor ICMS são preenchidas de acordo com a escrituração; " & vbNewLine & vbNewLine & vbNewLine

        Dim Relatorio1 As New Relatorio.DTE113DataTable
        Relatorio1.Namespace = "DTE113"

        ' Exactly one row is added, so the help report always has content to print.
        rc3 = Relatorio1.NewRow()
        rc3.COD_PART = Texto
        Relatorio1.Rows.Add(rc3)

        Try

            Dim ds As New DataSet
            ds.Tables.Add(Relatorio1)
            Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim RPT1 As New rpt_Help_Regras
            ' Gerando o relatório a ser exibido

            rpt = RPT1
            rpt.SetDataSource(ds)

            ' Preenchendo Títulos (Text) do Relatório
            rpt.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(Titulo)

            If Relatorio1.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"

            End If

            ' Exibe o relatório formatado
            Dim frm As New rptViewer
            frm.rptDocument = rpt
            frm.ShowDialog()
            ' The viewer and the report are disposed right after the modal dialog closes, because
            ' nothing else refers to them. Any exception before this point is caught by the empty
            ' Catch and dropped, so the caller gets no report and no error.
            frm.Dispose()
            rpt.Dispose()

        Catch ex As Exception
        End Try
    End Sub


End Class
