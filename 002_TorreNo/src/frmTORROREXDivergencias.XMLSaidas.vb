' Builds a PIS/COFINS divergence check for outbound documents of the selected mailbox
' (CaixaEntrada) and month, then prints it. MontaSelect_XML_VERSUS_Escrituracao_Saidas runs
' several statements on one connection: it fills the temporary table #t with NF-e item rows and
' service rows, forces CST 49 for a fixed CFOP set, drops one rate combination, and binds the
' divergent rows to dtg. Relatorio_XML_VERSUS_Escrituracao_Saidas reads its data from dtg, not
' from the database, so it must run after the select method. Both methods use the shared DB
' connection, cmd and SQL and close DB when they finish.
Imports System.Data.OleDb
Partial Public Class frmTORROREXDivergencias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' #t exists only for the database session, so every statement here must run on DB without
    ''' closing it between steps. The Finally block closes DB, which ends the session, so the next
    ''' run can create #t again with SELECT INTO.
    ''' </summary>
    Private Sub MontaSelect_XML_VERSUS_Escrituracao_Saidas()

        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            Dim Ano As String
            Dim Mes As String
            ' Ano and Mes are compared as text, so they are zero-padded: month 3 gives "03".
            Mes = Format(dtpCompetencia.Value.Month, "00")
            Ano = Format(dtpCompetencia.Value.Year, "0000")

            SQL = "SELECT"
            SQL += " convert(varchar(5),SER) SER,"
            SQL += " NUM_DOC,"
            ' The WHERE clause keeps only COD_MOD '55', so every row from this query falls into
            ' ELSE and gets 'NFE'. The other branches never match here.
            SQL += " COD_MOD = TRY_CONVERT(char(10),CASE WHEN b.COD_MOD = '06' THEN 'NF-mod 06'"
            SQL += " WHEN b.COD_MOD ='01' THEN 'NF-mod 01'"
            SQL += " WHEN b.COD_MOD ='22' THEN 'NF-mod 22'"
            SQL += " WHEN b.COD_MOD ='57' THEN 'CTE'"
            SQL += " WHEN b.COD_MOD ='29' THEN 'NF-mod 29'"
            SQL += " WHEN b.COD_MOD ='07' THEN 'NF-mod 07'"
            SQL += " ELSE 'NFE'"
            SQL += " END    ),"
            SQL += " COD_PART,"
            SQL += " R150_PART_NOME,"
            ' If DT_E_S is null or empty, DT_DOC is used instead.
            SQL += " DT_E_S = CASE WHEN ISNULL(DT_E_S,'') = '' THEN DT_DOC ELSE DT_E_S END,"
            SQL += " C170_COD_ITEM,"
            SQL += " C170_DESCR_COMPL ,"
            SQL += " C170_CFOP = try_convert(char(4),C170_CFOP),"
            SQL += " XMLCST_PIS,"
            SQL += " CSTPISSaida=C170_CST_PIS,"
            SQL += " XML_ALIQ_PIS,"
            SQL += " LRealPISAliq = C170_ALIQ_PIS,"
            SQL += " XMLCST_COFINS,"
            SQL += " CSTCOFINSSaida=C170_CST_COFINS,"
            SQL += " XML_ALIQ_COFINS,"
            SQL += " LRealCOFINSAliq = C170_ALIQ_COFINS,"
            SQL += " Atividade=p2.Ativ39icms,"
            SQL += " p.Ativ39icms,"
            SQL += " p.CodigoCidade,"
            SQL += " p.UF,"
            ' Chr(13) is placed outside the SQL string literals, between the closing quote and the
            ' + operator. SQL Server reads it as whitespace, so the stored text has no line break.
            SQL += " Observacao = 'Neste Relatório são apresentados Notas Fiscais de Saidas que apresentam diferença de CST E Aliquota de PIS/COFINS entre a emissão(XML) e o Cadastro de produtos '" & Chr(13) & "+ ' Serão apresentadas somente notas com o COD SIT diferente de 02,03 e 06 ( Canceladas, Denegadas e Complementares).'"
            ' SELECT INTO takes #t's column types and order from this list of 22 columns. The
            ' later INSERTs have no column list, so they must supply 22 values in this same order.
            ' C170_CFOP is char(4), which fits the 'SERV' marker exactly.
            SQL += " INTO #t"
            SQL += " FROM Buffer_C100 b (NOLOCK)"
            ' p2 is a left join on the mailbox's own document number and supplies Atividade; it
            ' may be null. p is an inner join through the comma and the WHERE clause, so documents
            ' whose COD_PART has no Participante row are dropped.
            SQL += " LEFT JOIN Participante p2 on b.CaixaEntrada = p2.cnpjcpf,"
            SQL += " Participante p"
            SQL += " WHERE b.COD_PART = p.cnpjcpf "
            SQL += " AND b.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " AND b.Ano = " & Funcoes.aspas(Ano)
            SQL += " AND b.Mes = " & Funcoes.aspas(Mes)
            SQL += " AND b.IND_OPER ='1'"
            SQL += " AND b.Status = 'C'"
            ' Only COD_SIT 02 and 03 are excluded by this condition.
            SQL += " AND b.COD_SIT NOT IN ('02','03')"
            SQL += " AND (b.C170_CFOP IN ('5102','5152','5202','5405','5409','5411','5556','6102','6202','6404','6411','5412','6412','5413','6413','5555','6555','5556','6556'))"
            SQL += " AND b.COD_MOD = '55'"

            ' The single-CFOP filter is appended only to the NF-e statement; service rows are not
            ' filtered by it. A value outside the fixed list above gives no NF-e rows.
            If txtCFOP.Text.Length > 0 Then
                SQL += " AND C170_CFOP = " & Funcoes.aspas(txtCFOP.Text.Trim)
            End If

            ' Double quotes are stripped and the list is split on commas. With one entry, the
            ' number is appended unquoted through Val, for example "5102" gives <> 5102.
            If txtCFOPNAO.Text.Trim.Length <> 0 Then
                txtCFOPNAO.Text = txtCFOPNAO.Text.Replace("""", "").Trim

                Dim CFOPn As String = txtCFOPNAO.Text.Trim
                Dim CFOPNAO() As String
                CFOPNAO = CFOPn.Split(",")


                If CFOPNAO.Count = 1 Then
                    SQL += " AND C170_CFOP <> " & Val(txtCFOPNAO.Text.Trim)
                Else
                    Dim CFOPX As String = ""
                    ' Entries whose Val is 0 (blank or non-numeric) are skipped, so "5102, x
                    ' ,6102" keeps two entries, each passed through Funcoes.aspas. Mid then cuts
                    ' the trailing comma. If every entry is skipped, no NOT IN clause is added.
                    For I As Integer = 0 To CFOPNAO.Count - 1
                        If Val(CFOPNAO(I).Trim) = 0 Then
                            Continue For
                        End If
                        CFOPX += Funcoes.aspas(CFOPNAO(I).Trim) & ","
                    Next
                    If CFOPX.Trim.Length <> 0 Then
                        CFOPX = Mid(CFOPX, 1, Len(CFOPX) - 1)
                        SQL += " AND C170_CFOP NOT IN (" & CFOPX & ")"
                    End If
                End If

            End If


            ' A timeout of 0 lets the command wait without limit.
            cmd.CommandTimeout = 0
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Without BaseSPED, service rows come from Buffer_A100, which already holds item
            ' columns. With BaseSPED, A100 headers are joined to A170 items. Both branches fill
            ' the CST pair from the same source column, so only the aliquot pairs can differ.
            If BaseSPED = False Then

                SQL = " Insert Into #t "
                SQL += " Select"
                SQL += " TRY_CONVERT(char(10),SER) SER, "
                SQL += " NUM_DOC, "
                SQL += " COD_MOD =  TRY_CONVERT(char(10),'NFS'), "
                SQL += " COD_PART, "
                SQL += " p.RazaoSocial,"
                SQL += " DT_DOC ,"
                SQL += " A170_COD_ITEM, "
                SQL += " A170_DESCR_COMPL = CONVERT(VARCHAR(120),a.A170_DESCR_COMPL), "
                SQL += " CFOP = 'SERV', "
                SQL += " A170_CST_PIS, "
                SQL += " A170_CST_PIS, "
                SQL += " A170_ALIQ_PIS, "
                ' XML_ALIQ_PIS and LRealPISAliq come from the same column, so they differ only
                ' when converting to DECIMAL(8,4) changes the value.
                SQL += " LRealPISAliq = CONVERT(DECIMAL(8,4),A170_ALIQ_PIS),  "
                SQL += " A170_CST_COFINS,"
                SQL += " A170_CST_COFINS,"
                SQL += " A170_ALIQ_COFINS, "
                SQL += " LRealCOFINSAliq = CONVERT(DECIMAL(8,4),A170_ALIQ_COFINS),"
                SQL += " Atividade=p2.Ativ39icms, "
                SQL += " p.Ativ39icms ,"
                SQL += " p.CodigoCidade,"
                SQL += " p.UF,"
                SQL += " Observacao = 'Neste Relatório são apresentados Notas Fiscais de Saidas que apresentam diferença de CST E Aliquota de PIS/COFINS entre a emissão(XML) e o Cadastro de produtos '" & Chr(13) & "+ ' Serão apresentadas somente notas com o COD SIT diferente de 02,03 e 06 ( Canceladas, Denegadas e Complementares).'"

                SQL += " From Buffer_A100 a (NOLOCK)   "
                SQL += " LEFT JOIN Participante p2 on a.CaixaEntrada = p2.cnpjcpf,  "
                SQL += " Participante p   "
                SQL += " WHERE a.COD_PART = p.cnpjcpf   "
                SQL += " AND a.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL += " AND a.Ano = " & Funcoes.aspas(Ano)
                SQL += " AND a.Mes = " & Funcoes.aspas(Mes)
                SQL += " AND a.IND_OPER ='1'"

            Else

                SQL = " Insert Into #t"
                SQL += " SELECT  a.SER, "
                SQL += " a.NUM_DOC,  "
                SQL += " COD_MOD = 'NFTS', "
                SQL += " a.COD_PART, "
                SQL += " p.razaosocial, "
                SQL += " DT_DOC , "
                SQL += " A170_COD_ITEM = i.COD_ITEM, "
                SQL += " A170_DESCR_COMPL = CONVERT(VARCHAR(120),i.DESCR_COMPL),  "
                SQL += " CFOP = 'SERV', "
                SQL += " A170_CST_PIS = i.CST_PIS, "
                SQL += " A170_CST_PIS = i.CST_PIS, "
                SQL += " A170_ALIQ_PIS = i.ALIQ_PIS, "
                ' In the SPED branch, the booked aliquots are fixed at 0. Any nonzero i.ALIQ_PIS
                ' or i.ALIQ_COFINS, such as 0.65 against 0, therefore counts as a divergence.
                SQL += " LRealPISAliq = CONVERT(DECIMAL(8,4),0), "
                SQL += " A170_CST_COFINS = i.CST_COFINS,  "
                SQL += " A170_CST_COFINS = i.CST_COFINS,  "
                SQL += " A170_ALIQ_COFINS = i.ALIQ_COFINS,  "
                SQL += " LRealCOFINSAliq = CONVERT(DECIMAL(8,4),0),  "
                SQL += " Atividade=p2.Ativ39icms, "
                SQL += " p.Ativ39icms, "
                SQL += " p.CodigoCidade,"
                SQL += " p.UF,"
                SQL += " Observacao = 'Neste Relatório são apresentados Notas Fiscais de Saidas que apresentam diferença de CST E Aliquota de PIS/COFINS entre a emissão(XML) e o Cadastro de produtos '" & Chr(13) & "+ ' Serão apresentadas somente notas com o COD SIT diferente de 02,03 e 06 ( Canceladas, Denegadas e Complementares).'"

                SQL += " From A100 a (NOLOCK) "

                SQL += " LEFT JOIN Participante p2 on a.CaixaEntrada = p2.cnpjcpf,  Participante p  "
                SQL += " , A170 i (NOLOCK)"
                ' A170 items are matched to their A100 header on the full document key: period,
                ' mailbox, operation, issuer, participant, situation, series, subseries and
                ' number.
                SQL += " WHERE  i.Ano = a.Ano and   i.Mes = a.Mes and   i.CaixaEntrada = a.CaixaEntrada and   i.IND_OPER = a.IND_OPER " _
                    & "and   i.IND_EMIT = a.IND_EMIT and   i.COD_PART= a.COD_PART and   i.COD_SIT = a.COD_SIT and   i.SER = a.SER " _
                    & "and   i.SUB = a.SUB and   i.NUM_DOC = a.NUM_DOC "
                SQL += " AND a.COD_PART = p.cnpjcpf  "
                SQL += " AND a.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL += " AND a.Ano = " & Funcoes.aspas(Ano)
                SQL += " AND a.Mes = " & Funcoes.aspas(Mes)
                SQL += " AND a.IND_OPER ='1' "

            End If


            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()


            ' For these CFOPs the booked CST is set to 49 for both taxes. The analytic select then
            ' compares only aliquots for the same list, so a CST difference alone never shows
            ' these rows.
            SQL = " UPDATE #t"
            SQL += " SET CSTPISSaida =49,"
            SQL += " CSTCOFINSSaida =49 "
            SQL += " Where C170_CFOP in ('5411', '6411', '5202', '6202','5412','6412','5413','6413','5555','6555','5556','6556') "

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' A row is removed only when all six values match at once. For example, booked
            ' 1.00/4.60 with XML 0.65/3.00 in that city is deleted, but booked 1.65 with the same
            ' XML rates stays.
            SQL = " Delete #t"
            SQL += " Where UF = " & Funcoes.aspas("AM")
            SQL += " and CodigoCidade = " & Funcoes.aspas("1302603")
            SQL += " and LRealPISAliq = " & Funcoes.SQLDecimal(1.0)
            SQL += " and LRealCOFINSAliq = " & Funcoes.SQLDecimal(4.6)
            SQL += " and XML_ALIQ_PIS = " & Funcoes.SQLDecimal(0.65)
            SQL += " and XML_ALIQ_COFINS = " & Funcoes.SQLDecimal(3.0)

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' The synthetic mode blanks the document fields and groups by item plus the eight
            ' compared values, so each distinct divergence per item appears once. MAX picks one
            ' description, CFOP and COD_MOD. It does not select the Atividade or Ativ39icms
            ' columns.
            If cmbTipoRelatorio.Text = "Sintético" Then

                SQL = "SELECT DISTINCT"
                SQL += " COD_PART = '',"
                SQL += " R150_PART_NOME = '',"
                SQL += " SER = '',"
                SQL += " NUM_DOC = '',"
                SQL += " COD_MOD = MAX(COD_MOD),"
                SQL += " DT_E_S = '',"
                SQL += " C170_COD_ITEM,"
                SQL += " C170_DESCR_COMPL = MAX(C170_DESCR_COMPL),"
                SQL += " C170_CFOP = MAX(C170_CFOP),"
                SQL += " XMLCST_PIS = MAX(XMLCST_PIS),"
                SQL += " CSTPISSaida = MAX(CSTPISSaida),"
                SQL += " XMLCST_COFINS = MAX(XMLCST_COFINS),"
                SQL += " CSTCOFINSSaida = MAX(CSTCOFINSSaida),"
                SQL += " XML_ALIQ_PIS = MAX(XML_ALIQ_PIS),"
                SQL += " LRealPISAliq = MAX(LRealPISAliq),"
                SQL += " XML_ALIQ_COFINS = MAX(XML_ALIQ_COFINS),"
                SQL += " LRealCOFINSAliq  = MAX(LRealCOFINSAliq),"
                SQL += " Observacao = max(Observacao)"
                SQL += " FROM #t"
                ' In this mode, all four pairs are compared for every CFOP, including those set to
                ' CST 49 above.
                SQL += " WHERE (XMLCST_PIS <> CSTPISSaida Or XMLCST_COFINS <> CSTCOFINSSAida or XML_ALIQ_PIS <> LRealPISAliq or XML_ALIQ_COFINS <> LRealCOFINSAliq )"
                ' Val returns 0 for empty or non-numeric input, so no number filter is added. The
                ' fragment has no leading space and relies on the previous text ending in ")".
                If Val(txtNroNF.Text) <> 0 Then
                    SQL += "AND NUM_DOC = " & Val(txtNroNF.Text)
                End If
                SQL += " GROUP BY C170_COD_ITEM, XMLCST_PIS, CSTPISSaida, XMLCST_COFINS, CSTCOFINSSAida, XML_ALIQ_PIS, LRealPISAliq, XML_ALIQ_COFINS, LRealCOFINSAliq"

            Else
                SQL = " SELECT * "
                SQL += " FROM #t "
                ' Chr(9) is a tab used only as whitespace. The analytic filter splits rows by the
                ' CST-49 CFOP list: aliquots only inside the list, CSTs and aliquots outside it.
                SQL += " WHERE" & Chr(9) & "((C170_CFOP in ('5411', '6411', '5202','6202','5412','6412','5413','6413','5555','6555','5556','6556') "
                SQL += " and (XML_ALIQ_PIS <> LRealPISAliq "
                SQL += " or " & Chr(9) & "XML_ALIQ_COFINS <> LRealCOFINSAliq )) or "
                SQL += " (C170_CFOP not in ('5411', '6411', '5202', '6202','5412','6412','5413','6413','5555','6555','5556','6556') "
                SQL += " and (XMLCST_PIS <> CSTPISSaida "
                SQL += " Or XMLCST_COFINS <> CSTCOFINSSAida "
                SQL += " or XML_ALIQ_PIS <> LRealPISAliq  "
                SQL += " or XML_ALIQ_COFINS <> LRealCOFINSAliq))) "
                If Val(txtNroNF.Text) <> 0 Then
                    SQL += "AND NUM_DOC = " & Val(txtNroNF.Text)
                End If
            End If

            cmd.CommandText = SQL
            Dim Tabela As New DataSet
            Dim da As New OleDbDataAdapter
            ' The adapter reuses cmd, so it runs on the same session where #t still exists.
            da.SelectCommand = cmd
            da.Fill(Tabela, "Tabela")

            ' The grid is bound to the "Tabela" table. The report method later reads the cells by
            ' the column names produced here.
            dtg.DataSource = Tabela
            dtg.DataMember = ("Tabela")

        Catch ex As OleDbException
            ' On any error, a message box is shown and dtg keeps whatever it was bound to before.
            MsgBox("Mensagem do Banco de Dados: " + ex.Message + "", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " + ex.Message + "", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Copies the rows currently in dtg into a DIVERGENCIAS table and shows one of two Crystal
    ''' reports, chosen by cmbTipoRelatorio. The title texts differ per mode. Mes and Ano are
    ''' rebuilt from dtpCompetencia only for the report header.
    ''' </summary>
    Private Sub Relatorio_XML_VERSUS_Escrituracao_Saidas()
        Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")
        Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")
        Dim posL As Relatorio.DIVERGENCIASRow
        Dim posP As Relatorio.DIVERGENCIASDataTable
        posP = New Relatorio.DIVERGENCIASDataTable
        posP.Namespace = "DIVERGENCIAS"


        Try

            ' The bar's maximum equals the row count and grows by one per copied row. DoEvents
            ' keeps the form repainting during long copies.
            ProgressBar1.Maximum = dtg.Rows.Count
            ProgressBar1.Value = 0
            ProgressBar1.Visible = True
            For I As Integer = 0 To dtg.Rows.Count - 1
                ProgressBar1.Value = ProgressBar1.Value + 1
                Application.DoEvents()

                posL = posP.NewRow
                posL.COD_PART = dtg.Rows(I).Cells("COD_PART").Value.ToString.Trim
                posL.R150_PART_NOME = dtg.Rows(I).Cells("R150_PART_NOME").Value.ToString.Trim
                posL.COD_MOD = dtg.Rows(I).Cells("COD_MOD").Value.ToString.Trim
                posL.SER = dtg.Rows(I).Cells("SER").Value.ToString.Trim
                ' NUM_DOC goes through Val, so the blank NUM_DOC of synthetic rows becomes 0.
                posL.NUM_DOC = Val(dtg.Rows(I).Cells("NUM_DOC").Value.ToString.Trim)

                posL.DT_E_S = ""
                ' The date is written as dd/MM/yyyy only when it parses; otherwise it stays empty,
                ' as in the blank synthetic rows.
                If IsDate(dtg.Rows(I).Cells("DT_E_S").Value.ToString.Trim) Then
                    posL.DT_E_S = Format(CDate(dtg.Rows(I).Cells("DT_E_S").Value.ToString.Trim), "dd/MM/yyyy")
                End If
                posL.C170_CFOP = dtg.Rows(I).Cells("C170_CFOP").Value.ToString.Trim

                posL.COD_ITEM = dtg.Rows(I).Cells("C170_COD_ITEM").Value.ToString.Trim
                posL.C170_DESCR_COMPL = dtg.Rows(I).Cells("C170_DESCR_COMPL").Value.ToString.Trim

                posL.XML_CSTPis = dtg.Rows(I).Cells("XMLCST_PIS").Value.ToString.Trim
                posL.CSTPisSaida = dtg.Rows(I).Cells("CSTPISSaida").Value.ToString.Trim
                posL.XML_CSTCofins = dtg.Rows(I).Cells("XMLCST_COFINS").Value.ToString.Trim
                posL.CSTCofinsSaida = dtg.Rows(I).Cells("CSTCOFINSSaida").Value.ToString.Trim

                ' An empty or non-numeric aliquot cell makes the Decimal conversion throw. The
                ' generic Catch then reports the error and no report is shown.
                posL.C170_ALIQ_PIS = CType(dtg.Rows(I).Cells("XML_ALIQ_PIS").Value.ToString.Trim, Decimal)
                posL.LRealPISAliq = CType(dtg.Rows(I).Cells("LRealPISAliq").Value.ToString.Trim, Decimal)

                posL.C170_ALIQ_COFINS = CType(dtg.Rows(I).Cells("XML_ALIQ_COFINS").Value.ToString.Trim, Decimal)
                posL.LRealCOFINSAliq = CType(dtg.Rows(I).Cells("LRealCOFINSAliq").Value.ToString.Trim, Decimal)

                ' Only the analytic SELECT * output has this column, so the synthetic mode leaves
                ' Ativ39ICMS unset.
                If dtg.Columns.Contains("Ativ39ICMS") Then
                    posL.Ativ39ICMS = dtg.Rows(I).Cells("Ativ39ICMS").Value.ToString.Trim
                End If

                posP.Rows.Add(posL)


            Next


            Dim ds As New DataSet()
            ds.Tables.Add(posP)

            Dim relat As New CrystalDecisions.CrystalReports.Engine.ReportClass

            ' Formula field texts are written as Crystal string literals wrapped in single quotes.
            If cmbTipoRelatorio.Text = "Sintético" Then

                Dim rpt As New rpt_Diverge_XML_Saida_PorItem()
                rpt.DataDefinition.FormulaFields("Titulo").Text = "'2 - Divergências dos CSTs Federais dos XMLs versus Escrituração (Sintético) - SAÍDAS'"
                rpt.DataDefinition.FormulaFields("TitPIS").Text = "'XML'"
                rpt.DataDefinition.FormulaFields("TitCOF").Text = "'XML'"

                rpt.DataDefinition.FormulaFields("TitPISa").Text = "'% XML'"
                rpt.DataDefinition.FormulaFields("TitCOFa").Text = "'% XML'"

                rpt.DataDefinition.FormulaFields("xTitPis").Text = "'Escr%'"
                rpt.DataDefinition.FormulaFields("xTitCOF").Text = "'Escr%'"

                rpt.DataDefinition.FormulaFields("xTitPISa").Text = "'Escr%'"
                rpt.DataDefinition.FormulaFields("xTitCOFa").Text = "'Escr%'"

                relat = rpt
            Else

                Dim rpt As New rpt_Diverge_XML_Escr()
                rpt.DataDefinition.FormulaFields("Titulo").Text = "'2 - Divergências dos CSTs Federais dos XMLs versus Escriturado (Analítico) - SAÍDAS'"

                rpt.DataDefinition.FormulaFields("TitPIS").Text = "'XML%'"
                rpt.DataDefinition.FormulaFields("TitCOF").Text = "'XML%'"

                rpt.DataDefinition.FormulaFields("TitPISa").Text = "'XML%'"
                rpt.DataDefinition.FormulaFields("TitCOFa").Text = "'XML%'"

                relat = rpt
            End If


            ' With no rows, SubMensagem tells the reader that nothing was found, instead of
            ' printing an empty report.
            If posP.Rows.Count = 0 Then
                relat.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If
            ' Single quotes are removed from NomeCaixaEntrada so they cannot end the surrounding
            ' literal early.
            relat.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" + CaixaEntrada + " (" + NomeCaixaEntrada.Replace("'", "").Trim + ")'"
            relat.DataDefinition.FormulaFields("Competencia").Text = "'" + Mes + "/" + Ano + "'"

            relat.SetDataSource(ds)
            Dim formViewer As New rptViewer()

            formViewer.rptDocument = relat
            formViewer.ShowDialog()


        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " + ex.Message + "", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " + ex.Message + "", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' DB is closed here even though this method never opens it.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

End Class
