Imports System.Data.OleDb
Imports RaldaTor

Partial Public Class frmTORROREXDivergenciasICMSRelatorios
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the CFOP totals query into dtg2 under the "Notas" table and returns the per-document
    ''' query text without running it. For any other button name it returns an empty string and only
    ''' the cleared dataset is left.
    ''' </summary>
    Private Function MontaSelect(ByVal btn As String) As String

        Dim SQL As String = ""
        Dim SQL2 As String = ""
        Dim Mes As String
        Dim Ano As String
        Dim Campo As String
        ' Month and year are formatted as zero-padded text (month 3 becomes "03") because both are
        ' compared as quoted strings against i.mes and i.Ano.
        Mes = Format(dtpCompetencia.Value.Month, "00")
        Ano = Format(dtpCompetencia.Value.Year, "0000")
        Campo = ""
        Campo = "DtUltGIACalculo"
        ' Fill appends rows to an existing table, so the dataset is cleared first to keep rows
        ' from an earlier month out of the grid.
        Dataset.Clear()

        If btn = "btnGIAInconsistenciasCFOP" Then

            Dim TORROREXGiaObj As New TORROREXGia(ConnectionStringSPED, CaixaEntrada, Ano, Mes)
            TORROREXGiaObj.TSPED = TSPED
            TORROREXGiaObj.CampoUltimoCalculo = Campo

            ' When OperacaoProibida is True, no recalculation happens and the report reads
            ' whatever Buffer_C100 already holds.
            If Not OperacaoProibida Then
                If TORROREXGiaObj.RecalculaApuracao Then

                    lblStatus.Text = " Cálculo da Apuração de ICMS. Operação pode demorar vários minutos."
                    ' Lets the status text paint before Calcular blocks the UI thread.
                    Application.DoEvents()

                    ' AlteraDataRecalculoApuracao is called only when Calcular("G") returns False.
                    If Not TORROREXGiaObj.Calcular("G") Then TORROREXGiaObj.AlteraDataRecalculoApuracao()
                End If

            End If

            ' Rows with IND_OPER '1' use the document date. Other rows use DT_E_S, falling back to
            ' DT_DOC when it is null.
            SQL = "	SELECT	DT_DOC	= MAX(CASE WHEN i.IND_OPER = '1' THEN i.DT_DOC ELSE ISNULL(i.DT_E_S, i.DT_DOC) END),"
            SQL = SQL & "			i.COD_MOD,"
            SQL = SQL & "			COD_SIT,"
            SQL = SQL & "			NUM_DOC			= CONVERT(VARCHAR(15),i.NUM_DOC),"
            SQL = SQL & "			i.COD_PART,"
            SQL = SQL & "			i.R150_PART_NOME,"
            SQL = SQL & "			CST_ICMS		= MAX(i.C170_CST_ICMS),"
            SQL = SQL & "			CFOP			= i.C170_CFOP,"
            SQL = SQL & "			UF				= MAX(i.R150_PART_UF),"
            SQL = SQL & "			Aliquota		= i.C170_ALIQ_ICMS,"
            SQL = SQL & "			Produto			= C170_COD_ITEM,"
            SQL = SQL & "			Descricao		=max(C170_DESCR_COMPL),"
            ' Accounting value is every addition minus the discount. For example, item 100 +
            ' freight 10 + IPI 5 - discount 2 gives 113.
            SQL = SQL & "			ValorContabil	= SUM(	ISNULL(i.C170_VL_ITEM,0) +"
            SQL = SQL & "									ISNULL(i.C170_VL_FRT,0) +"
            SQL = SQL & "									ISNULL(i.C170_VL_SEG,0) +"
            SQL = SQL & "									ISNULL(i.C170_VL_OUT_DA,0) +"
            SQL = SQL & "									ISNULL(i.C170_ValorII,0) +"
            SQL = SQL & "									ISNULL(i.C170_VL_ICMS_ST,0) +"
            SQL = SQL & "									ISNULL(i.VL_ICMS_ST_FCP,0) +"
            SQL = SQL & "									ISNULL(i.C170_VL_IPI,0) +"
            SQL = SQL & "									ISNULL(i.C170_VL_IPI_DEVOL,0) -"
            SQL = SQL & "									ISNULL(i.C170_VL_DESC,0)),"
            ' Only the last two CST characters are tested, so a leading origin digit is ignored
            ' ("000" and "100" both match '00'). Any other CST contributes no base.
            SQL = SQL & "	 		ValorBase		= SUM(CASE	WHEN i.C170_CFOP in ('5202', '5411', '6202', '6411') AND right(i.C170_CST_ICMS,2) in ('00','90') AND i.C170_VL_BC_ICMS <> 0 then i.C170_VL_BC_ICMS"
            SQL = SQL & "										WHEN right(i.C170_CST_ICMS,2) IN ('00','10','20','70', '90') THEN i.C170_VL_BC_ICMS "
            SQL = SQL & "										ELSE 0 END ),"
            SQL = SQL & "			ValorImposto	= SUM(CASE	WHEN i.C170_CFOP in ('5202', '5411', '6202', '6411') AND right(i.C170_CST_ICMS,2) in ('00','90')  AND i.C170_VL_BC_ICMS <> 0 then i.C170_VL_ICMS + ISNULL(i.VL_ICMS_FCP,0) "
            SQL = SQL & "										WHEN right(i.C170_CST_ICMS,2) IN ('00','10','20','70','90') THEN i.C170_VL_ICMS + ISNULL(i.VL_ICMS_FCP,0)"
            SQL = SQL & "										ELSE 0 END ),										"
            ' A CST 20 row with COD_SIT '06' counts its whole gross value as exempt. Other CST 20
            ' rows subtract the base, so item 100 with base 60 gives 40 exempt.
            SQL = SQL & "			ValorIsento		= SUM(CASE	WHEN right(i.C170_CST_ICMS,2) = '20' and i.COD_SIT in ('06') THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0)"
            SQL = SQL & "										WHEN right(i.C170_CST_ICMS,2) = '20'	THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VALORII,0)+isnull(C170_VL_OUT_DA,0)-isnull(C170_VL_DESC,0)-isnull(C170_VL_BC_ICMS,0) "
            SQL = SQL & "										WHEN right(i.C170_CST_ICMS,2) = '30'	THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0)"
            SQL = SQL & "										WHEN right(i.C170_CST_ICMS,2) = '40'	THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VALORII,0)+isnull(C170_VL_OUT_DA,0)-isnull(C170_VL_DESC,0)"
            SQL = SQL & "										WHEN right(i.C170_CST_ICMS,2) = '41'	THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0)"
            SQL = SQL & "										WHEN right(i.C170_CST_ICMS,2) = '70'	THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0)-isnull(C170_VL_BC_ICMS,0)"
            ' A CST 90 row with a base only counts the part of the gross value above the base. Any
            ' other CST 90 row adds nothing here.
            SQL = SQL & "										WHEN right(i.C170_CST_ICMS,2) = '90'	AND		i.C170_VL_BC_ICMS <> 0 "
            SQL = SQL & "																				AND (	isnull(C170_VL_ITEM,0)+"
            SQL = SQL & "																						isnull(C170_VL_FRT,0)	+ "
            SQL = SQL & "																						isnull(C170_VL_SEG,0)	+"
            SQL = SQL & "																						isnull(C170_VALORII,0)	-"
            SQL = SQL & "																						isnull(C170_VL_DESC,0) ) > i.C170_VL_BC_ICMS "
            SQL = SQL & "																				THEN (	isnull(C170_VL_ITEM,0)+"
            SQL = SQL & "																						isnull(C170_VL_FRT,0)	+"
            SQL = SQL & "																						isnull(C170_VL_SEG,0)	+"
            SQL = SQL & "																						isnull(C170_VALORII,0)	-"
            SQL = SQL & "																						isnull(C170_VL_DESC,0) ) - i.C170_VL_BC_ICMS "
            SQL = SQL & "										ELSE 0 END),"
            ' This branch subtracts base and ST from the gross value, so it can go negative. A
            ' negative ValorOutras is flagged as a divergence on its own.
            SQL = SQL & " ValorOutras		= SUM(CASE	WHEN (i.cod_sit <> '6' and i.C170_CFOP in ('5202','6202','5556') AND RIGHT(rtrim(i.C170_CST_ICMS),2) in ('00') AND i.C170_VL_BC_ICMS <> 0) then (	ISNULL(i.C170_VL_ITEM,0) +"
            SQL = SQL & " (Case when C170_CFOP in ('5553','5556','6556','6553','5412','5413','6412','6413') then C170_VL_IPI_DEVOL else 0 end ) +"
            SQL = SQL & " ISNULL(i.C170_VL_FRT,0) +"
            SQL = SQL & " ISNULL(i.C170_VL_SEG,0) +"
            SQL = SQL & " ISNULL(i.C170_VL_OUT_DA,0) +"
            SQL = SQL & " ISNULL(i.C170_ValorII,0) -"
            SQL = SQL & " ISNULL(i.C170_VL_DESC,0) ) - ( ISNULL(i.C170_VL_BC_ICMS,0) + ISNULL(i.C170_VL_ICMS_ST,0) )"
            SQL = SQL & " WHEN right(rtrim(i.C170_CST_ICMS),2) = '10' THEN isnull(C170_VL_OUT_DA,0)"
            SQL = SQL & " WHEN right(rtrim(i.C170_CST_ICMS),2) = '50' THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VL_OUT_DA,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0)"
            SQL = SQL & " WHEN right(rtrim(i.C170_CST_ICMS),2) = '51' THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VL_OUT_DA,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0) "
            SQL = SQL & " WHEN right(rtrim(i.C170_CST_ICMS),2) = '60' THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VL_OUT_DA,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0) "
            SQL = SQL & " WHEN right(rtrim(i.C170_CST_ICMS),2) = '90' THEN CASE	WHEN i.C170_VL_BC_ICMS = 0 THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VL_OUT_DA,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0)"
            SQL = SQL & " WHEN i.C170_VL_BC_ICMS <> 0 THEN isnull(C170_VL_OUT_DA,0)"
            SQL = SQL & " END"
            SQL = SQL & " ELSE 0 END" + " + (case when " + " " + "'N'" + " = 'S' then  ISNULL(i.VL_ICMS_ST_FCP,0) + ISNULL(i.C170_VL_ICMS_ST,0) + ISNULL(i.C170_VL_IPI,0) else 0 end) ),	"
            SQL = SQL & "			ValorST	= SUM(i.C170_VL_ICMS_ST + ISNULL(i.VL_ICMS_ST_FCP,0)),"
            SQL = SQL & "			ValorDesconto	= SUM(ISNULL(i.C170_VL_DESC,0)),"
            SQL = SQL & " 			ValorIPI		= SUM(ISNULL(i.C170_VL_IPI,0)),"
            SQL = SQL & "            ValorIPIDevolucao = SUM(Case when C170_CFOP in ('5553','5556','6556','6553','5412','5413','6412','6413') then 0 else isnull(C170_VL_IPI_DEVOL,0) end),"
            SQL = SQL & "			ValorCanceladas	= 0.00"

            ' #nDetalhe exists only for this session, so the DELETE and final SELECT must run in
            ' the same batch as this SELECT INTO.
            SQL = SQL & "	INTO	#nDetalhe"
            SQL = SQL & "	FROM	Buffer_C100 i WITH (NOLOCK)"
            SQL += "	WHERE	i.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)
            SQL += "	And i.mes	 = " & Funcoes.aspas(Mes)
            SQL += "	And i.Ano	 = " & Funcoes.aspas(Ano)
            SQL += "	And i.Status = " & Funcoes.aspas("C")
            ' Documents with COD_SIT 2, 4 or 5 are excluded from both queries.
            SQL = SQL & "	AND		i.COD_SIT NOT IN ('2','4','5')"
            ' Produces one row per document, CFOP, rate, item and COD_SIT.
            SQL = SQL & "	GROUP BY i.Ano, i.Mes, i.CaixaEntrada, i.COD_MOD, i.SER, i.NUM_DOC, i.COD_PART,i.R150_PART_NOME, i.C170_CFOP, i.C170_ALIQ_ICMS,C170_COD_ITEM,COD_SIT"
            SQL = SQL & "    Delete  from #nDetalhe"
            ' Keeps only rows where the parts do not add up to the accounting value, or where
            ' ValorOutras is negative. For example, ValorContabil 113 against base 100 plus IPI 5
            ' leaves 8, so that row stays.
            SQL = SQL & "    where not ((ValorContabil - (ValorBase +  ValorIsento + ValorOutras + ValorST + ValorIPI + ValorIPIDevolucao)) <> 0 or ValorOutras < 0) "
            SQL = SQL & " Select DT_DOC"
            SQL = SQL & " ,COD_MOD"
            SQL = SQL & " ,COD_SIT"
            SQL = SQL & " ,NUM_DOC"
            SQL = SQL & " ,COD_PART"
            SQL = SQL & " ,R150_PART_NOME"
            SQL = SQL & " ,CST_ICMS"
            SQL = SQL & " ,CFOP"
            SQL = SQL & " ,UF"
            SQL = SQL & " ,Aliquota"
            SQL = SQL & " ,Produto"
            SQL = SQL & " ,Descricao"
            SQL = SQL & " ,ValorContabil"
            SQL = SQL & " ,ValorBase"
            SQL = SQL & " ,ValorImposto"
            SQL = SQL & " ,ValorIsento"
            ' A negative ValorOutras is shown as zero. Its value moves into the difference column
            ' below.
            SQL = SQL & " ,ValorOutras = Case When ValorOutras < 0 Then 0.00 Else ValorOutras End"
            SQL = SQL & " ,ValorST"
            SQL = SQL & " ,ValorDesconto"
            SQL = SQL & " ,ValorIPI"
            SQL = SQL & " ,ValorIPIDevolucao"
            SQL = SQL & " ,ValorCanceladas"
            ' When ValorOutras is negative the difference shows that amount; otherwise it shows
            ' the unexplained part of the accounting value.
            SQL = SQL & " ,[Diferença] = Case When ValorOutras < 0 then ValorOutras"
            SQL = SQL & " Else ValorContabil - (ValorBase +  ValorIsento + ValorOutras + ValorST + ValorIPI + ValorIPIDevolucao) End"
            SQL = SQL & " From #nDetalhe"
            ' Starts the filter with an always-true condition so the optional document filter can
            ' be appended.
            SQL = SQL & " Where 1=1"
            ' Val returns 0 for empty or non-numeric text, so the filter applies only when a
            ' nonzero number is typed. Val("123abc") gives 123.
            If Val(txtNroNF.Text) <> 0 Then
                SQL = SQL + "And NUM_DOC = " + CType(Val(txtNroNF.Text), String)
            End If
            SQL = SQL & " Order by CFOP,NUM_DOC"
            ' Same value formulas as the detail query, but summed per CFOP only, so its totals and
            ' flags are comparable with the detail rows.
            SQL2 = "	SELECT	i.Ano,"
            SQL2 = SQL2 & "		i.Mes,"
            SQL2 = SQL2 & "		i.CaixaEntrada,"
            SQL2 = SQL2 & "		DT_DOC			= MAX(CASE WHEN i.IND_OPER = '1' THEN i.DT_DOC ELSE ISNULL(i.DT_E_S, i.DT_DOC) END),"
            SQL2 = SQL2 & "		CFOP			= i.C170_CFOP,"
            SQL2 = SQL2 & "		ValorContabil	= SUM(	ISNULL(i.C170_VL_ITEM,0) +"
            SQL2 = SQL2 & "								ISNULL(i.C170_VL_FRT,0) +"
            SQL2 = SQL2 & "								ISNULL(i.C170_VL_SEG,0) +"
            SQL2 = SQL2 & "								ISNULL(i.C170_VL_OUT_DA,0) +"
            SQL2 = SQL2 & "								ISNULL(i.C170_ValorII,0) +"
            SQL2 = SQL2 & "								ISNULL(i.C170_VL_ICMS_ST,0) +"
            SQL2 = SQL2 & "								ISNULL(i.VL_ICMS_ST_FCP,0) +"
            SQL2 = SQL2 & "								ISNULL(i.C170_VL_IPI,0) +"
            SQL2 = SQL2 & "								ISNULL(i.C170_VL_IPI_DEVOL,0) -"
            SQL2 = SQL2 & "								ISNULL(i.C170_VL_DESC,0)),"
            SQL2 = SQL2 & "		ValorBase		= SUM(CASE	WHEN i.C170_CFOP in ('5202', '5411', '6202', '6411') AND right(i.C170_CST_ICMS,2) in ('00','90') AND i.C170_VL_BC_ICMS <> 0 then i.C170_VL_BC_ICMS"
            SQL2 = SQL2 & "									WHEN right(i.C170_CST_ICMS,2) IN ('00','10','20','70', '90') THEN i.C170_VL_BC_ICMS "
            SQL2 = SQL2 & "									ELSE 0 END ),"
            SQL2 = SQL2 & "		ValorImposto	= SUM(CASE	WHEN i.C170_CFOP in ('5202', '5411', '6202', '6411') AND right(i.C170_CST_ICMS,2) in ('00','90')  AND i.C170_VL_BC_ICMS <> 0 then i.C170_VL_ICMS + ISNULL(i.VL_ICMS_FCP,0)"
            SQL2 = SQL2 & "									WHEN right(i.C170_CST_ICMS,2) IN ('00','10','20','70','90') THEN i.C170_VL_ICMS + ISNULL(i.VL_ICMS_FCP,0) "
            SQL2 = SQL2 & "									ELSE 0 END ),										"
            SQL2 = SQL2 & "		ValorIsento		= SUM(CASE	WHEN right(i.C170_CST_ICMS,2) = '20' and i.COD_SIT in ('06') THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0)"
            SQL2 = SQL2 & "									WHEN right(i.C170_CST_ICMS,2) = '20'	THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VALORII,0)+isnull(C170_VL_OUT_DA,0)-isnull(C170_VL_DESC,0)-isnull(C170_VL_BC_ICMS,0)"
            SQL2 = SQL2 & "									WHEN right(i.C170_CST_ICMS,2) = '30'	THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0)"
            SQL2 = SQL2 & "									WHEN right(i.C170_CST_ICMS,2) = '40'	THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VALORII,0)+isnull(C170_VL_OUT_DA,0)-isnull(C170_VL_DESC,0)"
            SQL2 = SQL2 & "									WHEN right(i.C170_CST_ICMS,2) = '41'	THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0)"
            SQL2 = SQL2 & "									WHEN right(i.C170_CST_ICMS,2) = '70'	THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0)-isnull(C170_VL_BC_ICMS,0)"
            SQL2 = SQL2 & "									WHEN right(i.C170_CST_ICMS,2) = '90'	AND		i.C170_VL_BC_ICMS <> 0 "
            SQL2 = SQL2 & "																			AND (	isnull(C170_VL_ITEM,0)+"
            SQL2 = SQL2 & "																					isnull(C170_VL_FRT,0)	+ "
            SQL2 = SQL2 & "																					isnull(C170_VL_SEG,0)	+"
            SQL2 = SQL2 & "																					isnull(C170_VALORII,0)	-"
            SQL2 = SQL2 & "																					isnull(C170_VL_DESC,0) ) > i.C170_VL_BC_ICMS "
            SQL2 = SQL2 & "																			THEN (	isnull(C170_VL_ITEM,0)+"
            SQL2 = SQL2 & "																					isnull(C170_VL_FRT,0)	+"
            SQL2 = SQL2 & "																					isnull(C170_VL_SEG,0)	+"
            SQL2 = SQL2 & "																					isnull(C170_VALORII,0)	-"
            SQL2 = SQL2 & "																					isnull(C170_VL_DESC,0) ) - i.C170_VL_BC_ICMS "
            SQL2 = SQL2 & "									ELSE 0 END),"
            SQL2 = SQL2 & " ValorOutras		= SUM(CASE	WHEN (i.cod_sit <> '6' and i.C170_CFOP in ('5202','6202','5556') AND RIGHT(rtrim(i.C170_CST_ICMS),2) in ('00') AND i.C170_VL_BC_ICMS <> 0) then (	ISNULL(i.C170_VL_ITEM,0) +"
            SQL2 = SQL2 & " (Case when C170_CFOP in ('5553','5556','6556','6553','5412','5413','6412','6413') then C170_VL_IPI_DEVOL else 0 end ) +"
            SQL2 = SQL2 & " ISNULL(i.C170_VL_FRT,0) +"
            SQL2 = SQL2 & " ISNULL(i.C170_VL_SEG,0) +"
            SQL2 = SQL2 & " ISNULL(i.C170_VL_OUT_DA,0) +"
            SQL2 = SQL2 & " ISNULL(i.C170_ValorII,0) -"
            SQL2 = SQL2 & " ISNULL(i.C170_VL_DESC,0) ) - ( ISNULL(i.C170_VL_BC_ICMS,0) + ISNULL(i.C170_VL_ICMS_ST,0) )"
            SQL2 = SQL2 & " WHEN right(rtrim(i.C170_CST_ICMS),2) = '10' THEN isnull(C170_VL_OUT_DA,0)"
            SQL2 = SQL2 & " WHEN right(rtrim(i.C170_CST_ICMS),2) = '50' THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VL_OUT_DA,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0) "
            SQL2 = SQL2 & " WHEN right(rtrim(i.C170_CST_ICMS),2) = '51' THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VL_OUT_DA,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0) "
            SQL2 = SQL2 & " WHEN right(rtrim(i.C170_CST_ICMS),2) = '60' THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VL_OUT_DA,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0) "
            SQL2 = SQL2 & " WHEN right(rtrim(i.C170_CST_ICMS),2) = '90' THEN CASE	WHEN i.C170_VL_BC_ICMS = 0 THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VL_OUT_DA,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0)"
            SQL2 = SQL2 & " WHEN i.C170_VL_BC_ICMS <> 0 THEN isnull(C170_VL_OUT_DA,0)"
            SQL2 = SQL2 & " END"
            SQL2 = SQL2 & " ELSE 0 END" + " + (case when " + " " + "'N'" + " = 'S' then  ISNULL(i.VL_ICMS_ST_FCP,0) + ISNULL(i.C170_VL_ICMS_ST,0) + ISNULL(i.C170_VL_IPI,0) else 0 end) ),"
            SQL2 = SQL2 & "		ValorST			=  SUM(i.C170_VL_ICMS_ST + ISNULL(i.VL_ICMS_ST_FCP,0)), "
            SQL2 = SQL2 & "	 	ValorIPI		= SUM(i.C170_VL_IPI), "
            SQL2 = SQL2 & "	 	ValorIPIDevolucao		= SUM(Case when C170_CFOP in ('5553','5556','6556','6553','5412','5413','6412','6413') then 0 else isnull(C170_VL_IPI_DEVOL,0) end), "
            SQL2 = SQL2 & "		Divergencia     = 'N' "
            SQL2 = SQL2 & " INTO	#n "
            SQL2 = SQL2 & " FROM	Buffer_C100 i WITH (NOLOCK) "
            SQL2 += " WHERE	i.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)
            SQL2 += " And i.mes	 = " & Funcoes.aspas(Mes)
            SQL2 += " And i.Ano	 = " & Funcoes.aspas(Ano)
            SQL2 += " and i.Status = " & Funcoes.aspas("C")
            ' Unlike the detail query, CFOPs 5929 and 6929 are left out of the totals.
            SQL2 = SQL2 & " AND		i.C170_CFOP NOT IN ('5929','6929') "
            SQL2 = SQL2 & " AND		i.COD_SIT NOT IN ('2','4','5') "
            ' Month, year and CaixaEntrada are fixed by the WHERE clause, so this yields one row
            ' per CFOP.
            SQL2 = SQL2 & " GROUP BY i.Ano, i.Mes, i.CaixaEntrada,i.C170_CFOP "

            ' Every row starts as 'N' and is set to 'S' by either of the two updates. Both
            ' conditions feed the final WHERE, so neither update can be dropped alone.
            SQL2 = SQL2 & " UPDATE #n "
            SQL2 = SQL2 & " SET Divergencia = 'S' "
            SQL2 = SQL2 & " WHERE ValorOutras < 0 "

            SQL2 = SQL2 & " UPDATE #n "
            SQL2 = SQL2 & " SET Divergencia = 'S' "
            SQL2 = SQL2 & " WHERE (ValorContabil - (ValorBase  + ValorIsento + ValorOutras + ValorST + ValorIPI + ValorIPIDevolucao)) <> 0 "

            SQL2 = SQL2 & " SELECT CFOP,ValorContabil,ValorBase,ValorImposto,ValorIsento,ValorOutras,ValorST,ValorIPI,ValorIPIDevolucao,"
            SQL2 = SQL2 & " Diferenca = CASE WHEN ValorOutras < 0  THEN ValorOutras"
            SQL2 = SQL2 & "             ELSE ValorContabil - (ValorBase  + ValorIsento + ValorOutras + ValorST + ValorIPI + ValorIPIDevolucao) END"
            SQL2 = SQL2 & " FROM #n "
            SQL2 = SQL2 & " WHERE Divergencia ='S'"
            SQL2 = SQL2 & " ORDER BY CFOP"

            ' Only the last SELECT of the batch returns rows, so Fill gets a single result table,
            ' named "Notas".
            cmd.CommandText = SQL2
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(Dataset, "Notas")
            dtg2.DataSource = Dataset
            dtg2.DataMember = "Notas"

        End If

        ' The caller is responsible for running this detail query.
        Return SQL

    End Function

End Class
