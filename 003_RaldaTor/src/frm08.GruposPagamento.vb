' Builds Crystal Reports for the partner-invoice screen from the SPED database over OLE DB: a
' payment-group reconciliation of issued notes, a report of missing ICMS-ST retention tags and a
' report of issued notes refused by the recipient. Each report method asks for confirmation, runs
' SQL or a stored procedure, copies the rows into a typed report DataTable, sets the report's
' formula fields and shows it modally in the viewer. They all read the period from txtDe and
' txtAte, and the branch from Identificacao and CaixaEntradaNome. Any exception in a report is
' caught and shown in a message box. Menu handlers pick the report variant or toggle filter
' options.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports TORROREXFuncoes

Partial Public Class frm08
    Inherits System.Windows.Forms.Form

#Region "Variaveis"
#End Region

#Region " NOTAS EMITIDAS (SAIDAS) "

    ''' <summary>
    ''' Divergencias is "S" to keep only notes whose invoice total differs from the sum of
    ''' duplicates and payments; any other value lists every note. The SQL is one batch sent as a
    ''' single command, so both temp tables live in the same session and are read by later
    ''' statements in that batch.
    ''' </summary>
    Sub RelNotasGrupoPagamentos(ByVal Divergencias As String)
        If MsgBox("Deseja imprimir o Relatório de Grupo de Pagamentos?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub
        Dim ConnectionSPED As New OleDbConnection
        Dim CommandSPED As New OleDbCommand
        ConnectionSPED.ConnectionString = ConnectionStringSPED
        CommandSPED.Connection = ConnectionSPED
        Try
            Dim DT_Relatorio As New TorreNo.Relatorio.DIVERGENCIASDataTable
            DT_Relatorio.Namespace = "DIVERGENCIAS"
            Dim DS As New DataSet
            Dim Sql As String = ""
            Sql = ""
            Sql = Sql + "  select n.Numero as nNF, "
            Sql = Sql + "  CONVERT(varchar(10), n.DataEmissao, 103) as dhEmi, "
            Sql = Sql + "  p.razaosocial as RazaoSocial, "
            Sql = Sql + "  n.ChaveAcessoNFE, "
            Sql = Sql + "  n.ValorTotal as vNF,  "
            ' The stored XML text is converted to nvarchar and its declared encoding is rewritten
            ' to UTF-16 to match, so the XML cast can read it. try_convert gives NULL instead of
            ' an error when the text still fails to parse.
            Sql = Sql + "  CamposXML = (try_convert(XML,replace(convert(nvarchar(max),x.ConteudoXML), 'UTF-8', 'UTF-16'))) "
            Sql = Sql + "  into #notasTEMP "
            Sql = Sql + "  from TORROREXNota1 n (nolock), Participante p, NFEXML x (NOLOCK) "
            ' The period bounds come from the text of the two date controls, so both ends are
            ' inclusive on DataEmissao.
            Sql = Sql + "  where DataEmissao >= " & Funcoes.SQLDate(txtDe.Text, "S", "date")
            Sql = Sql + "  and DataEmissao <= " & Funcoes.SQLDate(txtAte.Text, "S", "date")
            Sql = Sql + "  and TipoSaida = 'X'"
            Sql = Sql + "  and n.CaixaEntrada = " & Funcoes.aspas(Identificacao)
            Sql = Sql + "  and x.ChaveAcessoNFE = n.ChaveAcessoNFE  "
            ' Only notes with a non-empty Faturas field enter the temp table.
            Sql = Sql + "  and LEN(CAST(n.Faturas as varchar(max))) > 0"
            Sql = Sql + "  and n.CNPJCPFEmitente = p.cnpjcpf "

            ' The XML sums are read as float. They become decimal(12,2) when inserted here.
            Sql = Sql + "  create table #notasTEMP2 (nNF int, dhEmi varchar(10), RazaoSocial char(100), vNF decimal(12,2), vDup decimal(12,2), vPag decimal(12,2), vDif decimal(12,2)) "

            ' The leading semicolon ends the previous statement, which T-SQL requires before WITH.
            ' The default namespace lets the sum() paths below name NFe elements without prefixes.
            Sql = Sql + "  ;WITH XMLNAMESPACES(DEFAULT 'http://www.portalfiscal.inf.br/nfe') "
            Sql = Sql + "  insert" & vbTab & "#notasTEMP2 (nNF, dhEmi, RazaoSocial, vNF, vDup, vPag, vDif) "
            Sql = Sql + "  SELECT" & vbTab & "nNF, dhEmi, RazaoSocial, vNF, "
            ' Every dup and every detPag is summed. A missing element or unparsed XML becomes 0.
            Sql = Sql + "  vDup = isnull(CamposXML.value('sum(nfeProc/NFe/infNFe/cobr/dup/vDup)', 'float'),0), "
            Sql = Sql + "  vPag = isnull(CamposXML.value('sum(nfeProc/NFe/infNFe/pag/detPag/vPag)', 'float'),0),"
            Sql = Sql + "  0"
            Sql = Sql + "  FROM" & vbTab & "#notasTEMP "

            Sql = Sql + " update #notasTEMP2 "
            ' vDif is computed after the insert, as the invoice total minus both sums. For
            ' example, vNF 100.00, vDup 60.00 and vPag 40.00 give 0, and the row is dropped in
            ' divergence mode; with vPag 30.00 the result is 10.00 and the row is kept.
            Sql = Sql + " set vDif = vNF - (vPag + vDup) "
            ' The insert and update return only row counts, so this SELECT supplies the rows that
            ' Fill loads into the "DIVERGENCIAS" table.
            Sql = Sql + " select * from #notasTEMP2"

            ' The WHERE clause must be appended before ORDER BY, so the order of these two lines
            ' matters.
            If Divergencias = "S" Then Sql = Sql + " where vDif <> 0"
            Sql = Sql + " order by nNF"


            CommandSPED.CommandText = Sql

            Dim dtAdp As New OleDbDataAdapter
            dtAdp.SelectCommand = CommandSPED
            ' Fill opens and closes the connection itself when it is closed, which is why the
            ' connection is never opened explicitly.
            dtAdp.Fill(DS, "DIVERGENCIAS")

            For i = 0 To DS.Tables("DIVERGENCIAS").Rows.Count - 1
                Dim DT_rowRel As TorreNo.Relatorio.DIVERGENCIASRow = DT_Relatorio.NewRow
                With DT_rowRel
                    ' The report dataset reuses generic SPED columns: the document number, date
                    ' and partner name go to NUM_DOC, DT_DOC and R150_PART_NOME. The four amounts
                    ' go to the ICMS/PIS/COFINS fields below, which the report layout shows under
                    ' its own captions.
                    .NUM_DOC = DS.Tables("DIVERGENCIAS").Rows(i).Item("nNF").ToString.Trim
                    .DT_DOC = DS.Tables("DIVERGENCIAS").Rows(i).Item("dhEmi").ToString.Trim
                    .R150_PART_NOME = DS.Tables("DIVERGENCIAS").Rows(i).Item("RazaoSocial").ToString.Trim
                    ' CDec parses the text in the current culture, the same culture ToString used.
                    ' A NULL column becomes an empty string, and CDec then throws, which ends in
                    ' the Catch.
                    .C170_VL_BC_ICMS = CDec(DS.Tables("DIVERGENCIAS").Rows(i).Item("vNF").ToString.Trim)
                    .C170_VL_BC_PIS = CDec(DS.Tables("DIVERGENCIAS").Rows(i).Item("vDup").ToString.Trim)
                    .C170_VL_COFINS = CDec(DS.Tables("DIVERGENCIAS").Rows(i).Item("vPag").ToString.Trim)
                    .C170_VL_ICMS = CDec(DS.Tables("DIVERGENCIAS").Rows(i).Item("vDif").ToString.Trim)
                End With
                DT_Relatorio.Rows.Add(DT_rowRel)
            Next

            Dim Ds_rpt As New DataSet
            Ds_rpt.Tables.Add(DT_Relatorio)

            Dim CR_Relatorio As New rptNFe_Grupo_Pagamentos
            CR_Relatorio.SetDataSource(Ds_rpt)
            ' Formula field text must be a quoted string literal, so single quotes in the branch
            ' name are doubled to keep the literal intact.
            CR_Relatorio.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & Replace(CaixaEntradaNome, "'", "''") & " (" & Identificacao & ") '"
            ' Mid assumes the control text is dd/MM/yyyy: characters 4–5 give the month and 7–10
            ' the year, so the filter shows only month/year. The closing quote of the literal is
            ' inside each IIf branch.
            CR_Relatorio.DataDefinition.FormulaFields("Filtro").Text = "'Competência: " & Mid(txtDe.Text, 4, 2) & "/" & Mid(txtDe.Text, 7, 4) & " até " & Mid(txtAte.Text, 4, 2) & "/" & Mid(txtAte.Text, 7, 4) & " - " & IIf(Divergencias = "S", "Somente Divergências'", "Completo'")
            CR_Relatorio.DataDefinition.FormulaFields("Title").Text = "'17 - Relatório de Grupo de Pagamentos (Notas de Saída Modelo 55)'"

            Dim View As New TorreNo.rptViewer
            View.rptDocument = CR_Relatorio
            ' ShowDialog blocks until the viewer closes, so each report is viewed one at a time.
            View.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        End Try

    End Sub

    ''' <summary>
    ''' Both menu items share this handler; the clicked item's Name is read late-bound.
    ''' "mnuGrupoPgtoCompleto" maps to "N" for the full list, and the divergences item maps to "S".
    ''' </summary>
    Private Sub btnRelGruposPagamentos_Click(sender As Object, e As EventArgs) Handles mnuGrupoPgtoCompleto.Click, mnuGrupoPgtoDivergencias.Click
        Dim opt As String = ""
        If sender.Name = "mnuGrupoPgtoCompleto" Then
            opt = "N"
        Else
            opt = "S"
        End If
        Call RelNotasGrupoPagamentos(opt)

    End Sub

    Private Sub FiltrarCNPJCPFEmitenteopcionalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltrarCNPJCPFEmitenteopcionalToolStripMenuItem.Click

    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click

    End Sub

    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click

    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click

    End Sub

    Private Sub UsoItemToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Flips the Checked state of its menu item on each click; the name test always matches because
    ''' this is the item's only handler.
    ''' </summary>
    Private Sub mnuFiltrarPorDataDeEmissao_Click(sender As Object, e As EventArgs) Handles mnuFiltrarPorDataDeEmissao.Click
        If sender.name = "mnuFiltrarPorDataDeEmissao" Then
            If mnuFiltrarPorDataDeEmissao.Checked Then
                mnuFiltrarPorDataDeEmissao.Checked = False
            Else
                mnuFiltrarPorDataDeEmissao.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as above, for the output-date filter item.
    ''' </summary>
    Private Sub mnuFiltrarPorDataDeSaida_Click(sender As Object, e As EventArgs) Handles mnuFiltrarPorDataDeSaida.Click
        If sender.name = "mnuFiltrarPorDataDeSaida" Then
            If mnuFiltrarPorDataDeSaida.Checked Then
                mnuFiltrarPorDataDeSaida.Checked = False
            Else
                mnuFiltrarPorDataDeSaida.Checked = True
            End If
        End If

    End Sub

    Private Sub btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Saidas_Click(sender As Object, e As EventArgs) Handles btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Saidas.Click
        ' The report exists only for the NFe model; any other text in cmbModelo stops here.
        If cmbModelo.Text <> "NFe" Then
            MsgBox("Relatório Disponivel Apenas Para Modelo NFe.", vbInformation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja imprimir o Relatório de Retenções de ICMS-ST não Preenchidas?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub
        Dim ConnectionSPED As New OleDbConnection
        Dim CommandSPED As New OleDbCommand
        ConnectionSPED.ConnectionString = ConnectionStringSPED
        CommandSPED.Connection = ConnectionSPED
        Try
            Dim DT_Relatorio As New TorreNo.Relatorio.RetencoesNaoPreenchidasDataTable
            DT_Relatorio.Namespace = "RetencoesNaoPreenchidas"
            Dim DS As New DataSet
            Dim Sql As String = ""
            Sql = ""
            ' The procedure gets report type '1', the branch and the period. Dates are formatted
            ' yyyy-MM-dd from the controls' Value rather than their display text, which keeps the
            ' literal independent of the display format.
            Sql = "EXEC PrTORROREXDivergNFSaidas_N "
            Sql = Sql + " @TipoRelatorio = '1', "
            Sql = Sql + " @CaixaEntrada = " & Funcoes.aspas(Identificacao) & ", "
            Sql = Sql + " @DataInicial = " & Funcoes.aspas(Format(txtDe.Value, "yyyy-MM-dd")) & ", "
            Sql = Sql + " @DataFinal = " & Funcoes.aspas(Format(txtAte.Value, "yyyy-MM-dd"))
            CommandSPED.CommandText = Sql

            Dim dtAdp As New OleDbDataAdapter
            dtAdp.SelectCommand = CommandSPED
            dtAdp.Fill(DS, "RetencoesNaoPreenchidas")

            For i = 0 To DS.Tables("RetencoesNaoPreenchidas").Rows.Count - 1
                Dim DT_rowRel As TorreNo.Relatorio.RetencoesNaoPreenchidasRow = DT_Relatorio.NewRow
                With DT_rowRel
                    .NumeroNFE = DS.Tables("RetencoesNaoPreenchidas").Rows(i).Item("NumeroNFE").ToString.Trim
                    .CNPJCPFEmitente = DS.Tables("RetencoesNaoPreenchidas").Rows(i).Item("CNPJCPFEmitente").ToString.Trim
                    .razaosocial = DS.Tables("RetencoesNaoPreenchidas").Rows(i).Item("razaosocial").ToString.Trim
                    .CodigoProduto = DS.Tables("RetencoesNaoPreenchidas").Rows(i).Item("CodigoProduto").ToString.Trim
                    .Ativ39ICMS = DS.Tables("RetencoesNaoPreenchidas").Rows(i).Item("Ativ39ICMS").ToString.Trim
                    .DataEmissao = DS.Tables("RetencoesNaoPreenchidas").Rows(i).Item("DataEmissao").ToString.Trim
                    .Descricao = DS.Tables("RetencoesNaoPreenchidas").Rows(i).Item("Descricao").ToString.Trim
                    .CFOPItem = DS.Tables("RetencoesNaoPreenchidas").Rows(i).Item("CFOPItem").ToString.Trim
                    ' The procedure's "Tributacao" column fills the CSTUsadoCalculo report field;
                    ' the names differ.
                    .CSTUsadoCalculo = DS.Tables("RetencoesNaoPreenchidas").Rows(i).Item("Tributacao").ToString.Trim
                    ' The three ST amounts go through CDec, so a NULL in any of them raises an
                    ' exception and no report is shown.
                    .vBCSTRet = CDec(DS.Tables("RetencoesNaoPreenchidas").Rows(i).Item("vBCSTRet").ToString.Trim)
                    .vICMSSubstituto = CDec(DS.Tables("RetencoesNaoPreenchidas").Rows(i).Item("vICMSSubstituto").ToString.Trim)
                    .vICMSSTRet = CDec(DS.Tables("RetencoesNaoPreenchidas").Rows(i).Item("vICMSSTRet").ToString.Trim)
                End With
                DT_Relatorio.Rows.Add(DT_rowRel)
            Next

            Dim Ds_rpt As New DataSet
            Ds_rpt.Tables.Add(DT_Relatorio)

            Dim CR_Relatorio As New rpt_RetencoesNaoPreenchidas
            CR_Relatorio.SetDataSource(Ds_rpt)
            CR_Relatorio.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & Replace(CaixaEntradaNome, "'", "''") & " (" & Identificacao & ") '"
            ' Unlike the payment-group report, this filter text ends the literal directly, with no
            ' mode suffix.
            CR_Relatorio.DataDefinition.FormulaFields("Filtro").Text = "'Competência: " & Mid(txtDe.Text, 4, 2) & "/" & Mid(txtDe.Text, 7, 4) & " até " & Mid(txtAte.Text, 4, 2) & "/" & Mid(txtAte.Text, 7, 4) & "'"

            CR_Relatorio.DataDefinition.FormulaFields("Title").Text = "'23 - Analise XMLs Emitidos com as Tags de Retenções de ICMS-ST Não Preenchidas (Saídas)'"

            Dim View As New TorreNo.rptViewer
            View.rptDocument = CR_Relatorio
            View.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    ''' <summary>
    ''' Either date option runs the same report. Both options are then unchecked, so the next click
    ''' starts with neither checked.
    ''' </summary>
    Private Sub btnNfeDevolucaoICMSST_EmissaoPropria_Click(sender As Object, e As EventArgs) Handles OptICMSST_DataEmissao_EmissaoPropria.Click, OptICMSST_DataEntrada_EmissaoPropria.Click
        RelDivergenciasICMSSTEmissaoPropria()
        OptICMSST_DataEmissao_EmissaoPropria.Checked = False
        OptICMSST_DataEntrada_EmissaoPropria.Checked = False
    End Sub

    Private Sub btnImprimirRelatorioSimplificadoCreditosApropriarCIAP_Click(sender As Object, e As EventArgs) Handles btnImprimirRelatorioSimplificadoCreditosApropriarCIAP.Click
        ' Year and month must both match; for example, a range spanning two months in one year
        ' fails on the month test.
        If txtDe.Value.Year <> txtAte.Value.Year Or txtDe.Value.Month <> txtAte.Value.Month Then
            MsgBox("Para Impressão deste Relatório, informe o Período de apenas uma Competência.", vbInformation, "MENSAGEM")
            Exit Sub
        End If
        ' Year and month are passed as zero-padded text, so month 3 becomes "03" and the year
        ' keeps four digits.
        Call Funcoes.RelatorioCIAPCreditosApropriarNoPeriodo(Format(txtDe.Value.Year, "0000"), Format(txtDe.Value.Month, "00"), Identificacao, CaixaEntradaNome, ConnectionStringSPED)
    End Sub

    Private Sub btnNotasEmitidasSaidas_Click(sender As Object, e As EventArgs) Handles btnNotasEmitidasSaidas.Click
        If cmbModelo.Text <> "NFe" Then
            MsgBox("Relatório Disponivel Apenas Para Modelo NFe.", vbInformation, "MENSAGEM")
            Exit Sub
        End If
        ' This same-month check compares the month and year substrings of the display text
        ' (positions 4–5 and 7–10), not the Value dates.
        If Mid(txtDe.Text, 4, 2) <> Mid(txtAte.Text, 4, 2) Or Mid(txtDe.Text, 7, 4) <> Mid(txtAte.Text, 7, 4) Then
            MsgBox("Selecione um intervalo de datas dentro do mesmo mês e mesmo ano para gerar o relatório.")
            Exit Sub
        End If
        If MsgBox("Deseja imprimir o Relatório de Notas Emitidas Saídas - Recusada Pelo Destinatário?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub
        Dim ConnectionSPED As New OleDbConnection
        Dim CommandSPED As New OleDbCommand
        ConnectionSPED.ConnectionString = ConnectionStringSPED
        CommandSPED.Connection = ConnectionSPED
        Try
            Dim DS As New DataSet
            Dim Sql As String = ""
            Sql = ""
            ' The procedure receives year and month as numbers. Val turns the substrings into
            ' integers, so "03" becomes 3. It also receives model "55" and SemNotaCasada "N".
            Sql = "EXEC PrTORROREXDivergNFSaidas_K @TipoRelatorio = 'K',"
            Sql = Sql + " @CaixaEntrada = " & Funcoes.aspas(Identificacao) & ","
            Sql = Sql + " @Ano = " & Val(Mid(txtDe.Text, 7, 4)) & ","
            Sql = Sql + " @Mes = " & Val(Mid(txtDe.Text, 4, 2)) & ","
            Sql = Sql + " @COD_MOD = " & Funcoes.aspas("55") & ","
            Sql = Sql + " @SemNotaCasada = " & Funcoes.aspas("N")
            CommandSPED.CommandText = Sql
            Dim dtAdp As New OleDbDataAdapter
            dtAdp.SelectCommand = CommandSPED
            dtAdp.Fill(DS, "RecusaPeloDestinatario")

            Dim DT_Relatorio As New TorreNo.Relatorio.RelNFEntradasRecebidasDORMENIADataTable
            DT_Relatorio.Namespace = "RecusaPeloDestinatario"
            For i = 0 To DS.Tables("RecusaPeloDestinatario").Rows.Count - 1
                Dim DT_rowRel As TorreNo.Relatorio.RelNFEntradasRecebidasDORMENIARow = DT_Relatorio.NewRow
                With DT_rowRel
                    .NUM_DOC = DS.Tables("RecusaPeloDestinatario").Rows(i).Item("Numero").ToString.Trim
                    .DataEmissao = DS.Tables("RecusaPeloDestinatario").Rows(i).Item("DataEmissao").ToString.Trim
                    .CNPJCPFEmitente = DS.Tables("RecusaPeloDestinatario").Rows(i).Item("CNPJCPFEmitente").ToString.Trim
                    .RazaoSocialEmitente = DS.Tables("RecusaPeloDestinatario").Rows(i).Item("RazaoSocialEmitente").ToString.Trim
                    .UFEmitente = DS.Tables("RecusaPeloDestinatario").Rows(i).Item("UFEmitente").ToString.Trim
                    .COD_PART = DS.Tables("RecusaPeloDestinatario").Rows(i).Item("CnpjCpf").ToString.Trim
                    .R150_PART_NOME = DS.Tables("RecusaPeloDestinatario").Rows(i).Item("RazaoSocial").ToString.Trim
                    .R150_PART_UF = DS.Tables("RecusaPeloDestinatario").Rows(i).Item("UF").ToString.Trim
                    .VL_DOC = CDec(DS.Tables("RecusaPeloDestinatario").Rows(i).Item("ValorTotal").ToString.Trim)
                    .Operacao = DS.Tables("RecusaPeloDestinatario").Rows(i).Item("Operacao").ToString.Trim
                    ' Observacao is copied only when the procedure's result includes that column;
                    ' otherwise Status is left unset.
                    If DS.Tables("RecusaPeloDestinatario").Columns.Contains("Observacao") Then .Status = DS.Tables("RecusaPeloDestinatario").Rows(i).Item("Observacao").ToString.Trim
                End With
                DT_Relatorio.Rows.Add(DT_rowRel)
            Next

            Dim Ds_rpt As New DataSet
            Ds_rpt.Tables.Add(DT_Relatorio)

            Dim CR_Relatorio As New ReportClass
            Dim rpt_doc As New rpt_NFSaidasRecebidasGrupoDormenia
            CR_Relatorio = rpt_doc
            CR_Relatorio.SetDataSource(Ds_rpt)
            CR_Relatorio.DataDefinition.FormulaFields("Title").Text = "'18 - Relatório de Notas Emitidas Saídas - Recusada Pelo Destinatário '"
            ' With zero rows the subtitle tells the user there was nothing to print. Otherwise it
            ' explains that outgoing notes with no events in the XML are compared against the
            ' receiving store's incoming notes.
            If DT_Relatorio.Rows.Count = 0 Then
                CR_Relatorio.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            Else
                CR_Relatorio.DataDefinition.FormulaFields("SubMensagem").Text = "'As Notas Fiscais de Saídas que não possuírem Eventos vinculados no XML, serão confrontadas com as Notas Fiscais de Entradas ( Loja Destinatária).'"

            End If
            CR_Relatorio.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & Replace(CaixaEntradaNome, "'", "''") & " (" & Identificacao & ") '"
            ' This report names its period field "Competencia" where the others use "Filtro",
            ' because each report definition declares its own formula names.
            CR_Relatorio.DataDefinition.FormulaFields("Competencia").Text = "'Competência: " & Mid(txtDe.Text, 4, 2) & "/" & Mid(txtDe.Text, 7, 4) & " até " & Mid(txtAte.Text, 4, 2) & "/" & Mid(txtAte.Text, 7, 4) & "'"
            CR_Relatorio.DataDefinition.FormulaFields("Title").Text = "'18 - Relatório de Notas Emitidas Saídas - Recusada Pelo Destinatário '"

            Dim View As New TorreNo.rptViewer
            View.rptDocument = CR_Relatorio
            View.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        End Try

    End Sub

#End Region

End Class
