' Builds and runs SQL that checks, for the month and year picked in dtpCompetencia and the current
' CaixaEntrada, whether each Buffer_C100 row's accounting value is fully split into base, exempt,
' other, ST, IPI and IPI-return amounts. When the button name matches, it may first recalculate
' through TORROREXGia, then build two T-SQL batches over the same rows. One is a per-document,
' per-item detail batch that is returned to the caller as text and not run here. The other is a
' per-CFOP summary that runs at once through cmd and dtAdapter into the "Notas" table of Dataset,
' which dtg2 shows. Both keep only groups whose amounts do not add up or whose other amount is
' negative.
Imports VB = Microsoft.VisualBasic
Imports System.Security.Cryptography
Imports TORROREXFuncoes



Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns the detail SQL without running it, and runs the per-CFOP summary itself. For any
    ''' other btn value nothing is built or run and an empty string comes back, but Dataset has
    ''' still been cleared.
    ''' </summary>
    Private Function MontaSelect(ByVal btn As String) As String

        Dim select1 As String = ""
        Dim select2 As String = ""
        Dim mes, ano As String
        Dim Diferencas As String
        ' Month and year become zero-padded text (month 3 gives "03"), and the WHERE clauses below
        ' compare the Mes and Ano columns against this text.
        mes = Format(dtpCompetencia.Value.Month, "00")
        ano = Format(dtpCompetencia.Value.Year, "0000")
        Diferencas = ""
        ' The value is handed to GIA as CampoUltimoCalculo below.
        Diferencas = "DtUltGIACalculo" 'A LOGICA DO BTN CALCULAR DESSA FUNCAO FOI TRANSFERIDA PARA A TELA DE RECALCULAR APURACAO
        ' Clearing removes the rows of every table, so the Fill below does not add to an earlier
        ' result. A call with another button value therefore leaves the grid empty.
        Dataset.Clear()
            If btn = "btnGIAInconsistenciasCFOP" Then

#Region "DIVERGÊNCIA DE BASE DE CÁLCULO E ICMS POR CFOP"
                ' GIA gets the same ano and mes as the queries, so any recalculation covers the
                ' period the queries read next.
                Dim GIA As New TORROREXGia(ConnectionStringSPED, CaixaEntrada, ano, mes)
                GIA.TSPED = TSPED
                GIA.CampoUltimoCalculo = Diferencas
                ' Recalculation is skipped when OperacaoProibida is set or RecalculaApuracao
                ' returns False. The queries then read Buffer_C100 as it stands.
                If Not OperacaoProibida Then
                    If GIA.RecalculaApuracao() Then
                        lblStatus.Text = " Cálculo da Apuração de ICMS. Operação pode demorar vários minutos."
                        ' DoEvents lets the status label repaint before Calcular holds the UI
                        ' thread for a long time.
                        Application.DoEvents()
                        Dim recalculado As Boolean = GIA.Calcular("G")
                        If Not recalculado Then
                            ' This runs only when Calcular("G") returns False.
                            GIA.AlteraDataRecalculoApuracao()
                        End If
                    End If
                End If

                ' The first stage copies the period's rows into #Notas and tags each with
                ' QuantidadeItensNota: the number of Buffer_C100 rows that share its document key
                ' (year, month, CaixaEntrada, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER,
                ' NUM_DOC). The count has no Status filter, and with READPAST it skips rows that
                ' other sessions have locked.
                select1 = "	SELECT	*,"
                select1 += "	QuantidadeItensNota = "
                select1 += "	(	select count(*) from Buffer_C100 a (readpast)"
                select1 += "		where	a.Ano			= i.Ano"
                select1 += "		and		a.Mes			= i.Mes"
                select1 += "		and		a.CaixaEntrada	= i.CaixaEntrada"
                select1 += "		and		a.IND_OPER		= i.IND_OPER"
                select1 += "		and		a.IND_EMIT		= i.IND_EMIT"
                select1 += "		and		a.COD_PART		= i.COD_PART"
                select1 += "		and		a.COD_MOD		= i.COD_MOD"
                select1 += "		and		a.COD_SIT		= i.COD_SIT"
                select1 += "		and		a.SER			= i.SER"
                select1 += "		and		a.NUM_DOC		= i.NUM_DOC"
                select1 += "	) "
                select1 += "	INTO #Notas "
                select1 += "	FROM	Buffer_C100 i WITH (NOLOCK)"
                ' Only rows of this CaixaEntrada and period with Status 'C' are read, and COD_SIT
                ' values 2, 4 and 5 are left out. Each value is inserted through Funcoes.aspas.
                select1 += "	WHERE	i.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)
                select1 += "	And i.mes	 = " & Funcoes.aspas(mes)
                select1 += "	And i.Ano	 = " & Funcoes.aspas(ano)
                select1 += "	And i.Status = " & Funcoes.aspas("C")
                select1 += "	AND		i.COD_SIT NOT IN ('2','4','5')"
                select1 += vbCrLf
                ' For IND_OPER '1' the date is DT_DOC; otherwise it is DT_E_S, falling back to
                ' DT_DOC when that is NULL. The latest date in the group is shown.
                select1 += "	SELECT	DT_DOC	= MAX(CASE WHEN i.IND_OPER = '1' THEN i.DT_DOC ELSE ISNULL(i.DT_E_S, i.DT_DOC) END),"
                select1 += "			i.COD_MOD,"
                select1 += "			COD_SIT,"
                ' NUM_DOC is turned into VARCHAR(15), so in the later temp tables the column is
                ' text.
                select1 += "			NUM_DOC			= CONVERT(VARCHAR(15),i.NUM_DOC),"
                select1 += "			i.COD_PART,"
                select1 += "			i.R150_PART_NOME,"
                select1 += "			CST_ICMS		= MAX(i.C170_CST_ICMS),"
                select1 += "			CFOP			= i.C170_CFOP,"
                select1 += "			UF				= MAX(i.R150_PART_UF),"
                select1 += "			Aliquota		= i.C170_ALIQ_ICMS,"
                select1 += "			Produto			= C170_COD_ITEM,"
                select1 += "			Descricao		=max(C170_DESCR_COMPL),"
                ' For CFOPs starting with '3', each row gets an equal share of VL_DOC, so 900.00
                ' over 3 rows gives 300.00 each. Otherwise the item value plus freight, insurance,
                ' other charges, II, ST, FCP ST, IPI and returned IPI, minus discount, is used.
                ' ISNULL makes a missing part count as 0.
                select1 += "			ValorContabil	= SUM(	"
                select1 += "	                                case when left(i.C170_CFOP,1) = '3'"
                select1 += "		                                then convert(decimal(12,2),i.VL_DOC / i.QuantidadeItensNota )"
                select1 += "									else"
                select1 += "									    ISNULL(i.C170_VL_ITEM,0) +"
                select1 += "									    ISNULL(i.C170_VL_FRT,0) +"
                select1 += "									    ISNULL(i.C170_VL_SEG,0) +"
                select1 += "									    ISNULL(i.C170_VL_OUT_DA,0) +"
                select1 += "									    ISNULL(i.C170_ValorII,0) +"
                select1 += "									    ISNULL(i.C170_VL_ICMS_ST,0) +"
                select1 += "									    ISNULL(i.VL_ICMS_ST_FCP,0) +"
                select1 += "									    ISNULL(i.C170_VL_IPI,0) +"
                select1 += "									    ISNULL(i.C170_VL_IPI_DEVOL,0) -"
                select1 += "									    ISNULL(i.C170_VL_DESC,0)"
                select1 += "								    end"
                select1 += "								),"
                ' Both WHEN branches return C170_VL_BC_ICMS. The result is therefore the base
                ' whenever the last two CST characters are 00, 10, 20, 70 or 90, and 0 for any
                ' other CST, such as one ending in 60.
                select1 += "	 		ValorBase		= SUM(CASE	WHEN i.C170_CFOP in ('5202', '5411', '6202', '6411') AND right(i.C170_CST_ICMS,2) in ('00','90') AND i.C170_VL_BC_ICMS <> 0 then i.C170_VL_BC_ICMS"
                select1 += "										WHEN right(i.C170_CST_ICMS,2) IN ('00','10','20','70', '90') THEN i.C170_VL_BC_ICMS "
                select1 += "										ELSE 0 END ),"
                ' ICMS plus FCP is summed for the same CSTs as the base. This column is reported
                ' but is not part of the balance check below.
                select1 += "			ValorImposto	= SUM(CASE	WHEN i.C170_CFOP in ('5202', '5411', '6202', '6411') AND right(i.C170_CST_ICMS,2) in ('00','90')  AND i.C170_VL_BC_ICMS <> 0 then i.C170_VL_ICMS + ISNULL(i.VL_ICMS_FCP,0) "
                select1 += "										WHEN right(i.C170_CST_ICMS,2) IN ('00','10','20','70','90') THEN i.C170_VL_ICMS + ISNULL(i.VL_ICMS_FCP,0)"
                select1 += "										ELSE 0 END ),										"
                ' For CST 20, the exempt part is the gross minus the base. For example, item 1000,
                ' base 600 and no other amounts give 400. When COD_SIT is '06', the whole gross
                ' without other charges is taken and the base is not subtracted.
                select1 += "			ValorIsento		= SUM(CASE	WHEN right(i.C170_CST_ICMS,2) = '20' and i.COD_SIT in ('06') THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0)"
                select1 += "										WHEN right(i.C170_CST_ICMS,2) = '20'	THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VALORII,0)+isnull(C170_VL_OUT_DA,0)-isnull(C170_VL_DESC,0)-isnull(C170_VL_BC_ICMS,0) "
                select1 += "										WHEN right(i.C170_CST_ICMS,2) = '30'	THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0)"
                select1 += "										WHEN right(i.C170_CST_ICMS,2) = '40'	THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VALORII,0)+isnull(C170_VL_OUT_DA,0)-isnull(C170_VL_DESC,0)"
                select1 += "										WHEN right(i.C170_CST_ICMS,2) = '41'	THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VL_OUT_DA,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0)"
                select1 += "										WHEN right(i.C170_CST_ICMS,2) = '70'	THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0)-isnull(C170_VL_BC_ICMS,0)"
                ' CST 90 counts as exempt only the part of a non-zero base that the gross exceeds.
                ' Gross 1000 with base 700 gives 300; a gross at or below the base gives 0.
                select1 += "										WHEN right(i.C170_CST_ICMS,2) = '90'	AND		i.C170_VL_BC_ICMS <> 0 "
                select1 += "																				AND (	isnull(C170_VL_ITEM,0)+"
                select1 += "																						isnull(C170_VL_FRT,0)	+ "
                select1 += "																						isnull(C170_VL_SEG,0)	+"
                select1 += "																						isnull(C170_VALORII,0)	-"
                select1 += "																						isnull(C170_VL_DESC,0) ) > i.C170_VL_BC_ICMS "
                select1 += "																				THEN (	isnull(C170_VL_ITEM,0)+"
                select1 += "																						isnull(C170_VL_FRT,0)	+"
                select1 += "																						isnull(C170_VL_SEG,0)	+"
                select1 += "																						isnull(C170_VALORII,0)	-"
                select1 += "																						isnull(C170_VL_DESC,0) ) - i.C170_VL_BC_ICMS "
                select1 += "										ELSE 0 END),"
                ' The first WHEN that matches decides the amount. A CFOP starting with '3'
                ' therefore takes only the other charges, whatever its CST.
                select1 += "             ValorOutras	= SUM(CASE	"
                select1 += "                                        WHEN left(i.C170_CFOP,1) = '3' THEN isnull(C170_VL_OUT_DA,0) "
                ' For CFOPs 5202, 6202 and 5556 with CST 00 and a non-zero base, the other amount
                ' is the gross minus base and ST. Item 1000 with base 800 and no ST gives 200. It
                ' can go negative: item 1000, base 1000 and ST 50 give -50, which the later steps
                ' flag.
                select1 += "                                        WHEN (i.cod_sit <> '6' and i.C170_CFOP in ('5202','6202','5556') AND RIGHT(rtrim(i.C170_CST_ICMS),2) in ('00') AND i.C170_VL_BC_ICMS <> 0) then (	ISNULL(i.C170_VL_ITEM,0) +"
                ' Of the CFOPs the outer branch allows, only 5556 is in this list. For it, the
                ' returned IPI is put into ValorOutras, with NULL taken as 0.
                select1 += "                                         (  Case when C170_CFOP in ('5553','5556','6556','6553','5412','5413','6412','6413') then ISNULL(C170_VL_IPI_DEVOL,0) else 0 end ) +"
                select1 += "                                            ISNULL(i.C170_VL_FRT,0) +"
                select1 += "                                            ISNULL(i.C170_VL_SEG,0) +"
                select1 += "                                            ISNULL(i.C170_VL_OUT_DA,0) +"
                select1 += "                                            ISNULL(i.C170_ValorII,0) -"
                select1 += "                                            ISNULL(i.C170_VL_DESC,0) ) - ( ISNULL(i.C170_VL_BC_ICMS,0) + ISNULL(i.C170_VL_ICMS_ST,0) )"
                ' CSTs 10 and 70 keep only the other charges, while 50, 51, 60 and 61 take the
                ' whole gross. These WHENs trim trailing spaces before taking the last two CST
                ' characters; the base, tax and exempt expressions do not.
                select1 += "                                         WHEN right(rtrim(i.C170_CST_ICMS),2) = '10' THEN isnull(C170_VL_OUT_DA,0)"
                select1 += "                                         WHEN right(rtrim(i.C170_CST_ICMS),2) = '50' THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VL_OUT_DA,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0)"
                select1 += "                                         WHEN right(rtrim(i.C170_CST_ICMS),2) = '51' THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VL_OUT_DA,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0) "
                select1 += "                                         WHEN right(rtrim(i.C170_CST_ICMS),2) = '60' THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VL_OUT_DA,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0) "
                select1 += "                                         WHEN right(rtrim(i.C170_CST_ICMS),2) = '61' THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VL_OUT_DA,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0) "
                select1 += "                                         WHEN right(rtrim(i.C170_CST_ICMS),2) = '70' THEN isnull(C170_VL_OUT_DA,0)"
                ' For CST 90 with a zero base, the whole gross is taken. With a base, only the
                ' other charges are taken, because the part above the base went to ValorIsento.
                select1 += "                                         WHEN right(rtrim(i.C170_CST_ICMS),2) = '90' THEN "
                select1 += "                                            CASE    WHEN i.C170_VL_BC_ICMS = 0 THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VL_OUT_DA,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0)"
                select1 += "                                                    WHEN i.C170_VL_BC_ICMS <> 0 THEN isnull(C170_VL_OUT_DA,0)"
                select1 += "                                                    END"
                select1 += "                                        ELSE 0 "
                select1 += "                                        END "
                ' The added term compares two different literals, so it always adds 0.
                select1 += "                                        + (case when  'N' = 'S' then  ISNULL(i.VL_ICMS_ST_FCP,0) + ISNULL(i.C170_VL_ICMS_ST,0) + ISNULL(i.C170_VL_IPI,0) else 0 end) ),	"
                ' ValorST includes FCP ST, matching the ST parts added into ValorContabil.
                ' ValorDesconto is shown only, because ValorContabil already subtracts the
                ' discount.
                select1 += "			ValorST	= SUM(ISNULL(i.C170_VL_ICMS_ST,0) + ISNULL(i.VL_ICMS_ST_FCP,0)),"
                select1 += "			ValorDesconto	= SUM(ISNULL(i.C170_VL_DESC,0)),"
                select1 += " 			ValorIPI		= SUM(ISNULL(i.C170_VL_IPI,0)),"
                ' For 5556 under the branch above, the column is 0, as the amount is already in
                ' ValorOutras, so it is not counted twice.
                select1 += "            ValorIPIDevolucao = SUM(Case when i.cod_sit <> '6' and C170_CFOP = '5556' AND RIGHT(rtrim(i.C170_CST_ICMS),2) in ('00') AND i.C170_VL_BC_ICMS <> 0 then 0 else isnull(C170_VL_IPI_DEVOL,0) end),"
                ' ValorCanceladas is always 0.00 in this batch.
                select1 += "			ValorCanceladas	= 0.00"
                select1 += "	INTO	#nDetalhe"
                select1 += "	FROM	#Notas i WITH (NOLOCK)"
                ' There is one row per document, participant, CFOP, rate, product and COD_SIT.
                ' CST_ICMS and UF are taken with MAX, so a group holding several CSTs shows only
                ' the highest.
                select1 += "	GROUP BY i.Ano, i.Mes, i.CaixaEntrada, i.COD_MOD, i.SER, i.NUM_DOC, i.COD_PART,i.R150_PART_NOME, i.C170_CFOP, i.C170_ALIQ_ICMS,C170_COD_ITEM,COD_SIT"
                select1 += vbCrLf
                ' Only groups whose accounting value differs from the sum of base, exempt, other,
                ' ST, IPI and returned IPI, or whose other amount is negative, are kept. Contabil
                ' 1000, base 800 and other 200 give 0, so that row is deleted.
                select1 += "    Delete  from #nDetalhe"
                select1 += "    where not ((ValorContabil - (ValorBase +  ValorIsento + ValorOutras + ValorST + ValorIPI + ValorIPIDevolucao)) <> 0 or ValorOutras < 0) "
                select1 += vbCrLf
                select1 += " Select DT_DOC"
                select1 += " ,COD_MOD"
                select1 += " ,COD_SIT"
                select1 += " ,NUM_DOC"
                select1 += " ,COD_PART"
                select1 += " ,R150_PART_NOME"
                select1 += " ,CST_ICMS"
                select1 += " ,CFOP"
                select1 += " ,UF"
                select1 += " ,Aliquota"
                select1 += " ,Produto"
                select1 += " ,Descricao"
                select1 += " ,ValorContabil"
                select1 += " ,ValorBase"
                select1 += " ,ValorImposto"
                select1 += " ,ValorIsento"
                ' A negative other amount is shown as 0.00 while Diferenca carries the negative
                ' figure. Other -50 shows ValorOutras 0.00 and Diferenca -50. Otherwise Diferenca
                ' is the imbalance.
                select1 += " ,ValorOutras = Case When ValorOutras < 0 Then 0.00 Else ValorOutras End"
                select1 += " ,ValorST "
                select1 += " ,ValorDesconto"
                select1 += " ,ValorIPI"
                select1 += " ,ValorIPIDevolucao"
                select1 += " ,ValorCanceladas"
                select1 += " ,Diferenca = Case When ValorOutras < 0 then ValorOutras"
                select1 += " Else ValorContabil - (ValorBase +  ValorIsento + ValorOutras + ValorST + ValorIPI + ValorIPIDevolucao) End"
                select1 += " into #nDetalheFinal"
                select1 += " From #nDetalhe"
                select1 += " Where 1=1"
                ' Val reads leading digits, so empty or non-numeric text gives 0 and no filter is
                ' added, while "123abc" filters on 123. The number is appended unquoted and
                ' compared with the text NUM_DOC column.
                If Val(txtNroNF.Text) <> 0 Then
                    select1 += "And NUM_DOC = " & Val(txtNroNF.Text)
                End If
                select1 += vbCrLf
                ' The other amounts are already non-negative here, so the CASE leaves them as they
                ' are. The difference column is renamed to [Diferença] and rows are sorted by
                ' CFOP, then document number.
                select1 += " Select DT_DOC"
                select1 += " ,COD_MOD"
                select1 += " ,COD_SIT"
                select1 += " ,NUM_DOC"
                select1 += " ,COD_PART"
                select1 += " ,R150_PART_NOME"
                select1 += " ,CST_ICMS"
                select1 += " ,CFOP"
                select1 += " ,UF"
                select1 += " ,Aliquota"
                select1 += " ,Produto"
                select1 += " ,Descricao"
                select1 += " ,ValorContabil"
                select1 += " ,ValorBase"
                select1 += " ,ValorImposto"
                select1 += " ,ValorIsento"
                select1 += " ,ValorOutras = Case When ValorOutras < 0 Then 0.00 Else ValorOutras End"
                select1 += " ,ValorST"
                select1 += " ,ValorDesconto"
                select1 += " ,ValorIPI"
                select1 += " ,ValorIPIDevolucao"
                select1 += " ,ValorCanceladas"
                select1 += " ,[Diferença] = Diferenca"
                select1 += " From #nDetalheFinal"
                select1 += " Order by CFOP,NUM_DOC"

                'Select2
                select2 = "	SELECT	*,"
                select2 += "	QuantidadeItensNota = "
                select2 += "	(	select count(*) from Buffer_C100 a (readpast)"
                select2 += "		where	a.Ano			= i.Ano"
                select2 += "		and		a.Mes			= i.Mes"
                select2 += "		and		a.CaixaEntrada	= i.CaixaEntrada"
                select2 += "		and		a.IND_OPER		= i.IND_OPER"
                select2 += "		and		a.IND_EMIT		= i.IND_EMIT"
                select2 += "		and		a.COD_PART		= i.COD_PART"
                select2 += "		and		a.COD_MOD		= i.COD_MOD"
                select2 += "		and		a.COD_SIT		= i.COD_SIT"
                select2 += "		and		a.SER			= i.SER"
                select2 += "		and		a.NUM_DOC		= i.NUM_DOC"
                select2 += "	) "
                select2 += "	INTO #Notas2 "
                select2 += "   FROM	Buffer_C100 i WITH (NOLOCK) "
                select2 += "   WHERE	i.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)
                select2 += "   And i.mes	 = " & Funcoes.aspas(mes)
                select2 += "   And i.Ano	 = " & Funcoes.aspas(ano)
                select2 += "   and i.Status = " & Funcoes.aspas("C")
                select2 += "   AND		i.C170_CFOP NOT IN ('5929','6929') "
                select2 += "   AND		i.COD_SIT NOT IN ('2','4','5') "
                select2 += vbCrLf
                ' Grouping only by year, month, CaixaEntrada and CFOP gives one row per CFOP. The
                ' amount formulas repeat the detail batch, with ValorDesconto left out.
                select2 += "	SELECT	i.Ano,"
                select2 += "		i.Mes,"
                select2 += "		i.CaixaEntrada,"
                select2 += "		DT_DOC			= MAX(CASE WHEN i.IND_OPER = '1' THEN i.DT_DOC ELSE ISNULL(i.DT_E_S, i.DT_DOC) END),"
                select2 += "		CFOP			= i.C170_CFOP,"
                select2 += "		ValorContabil	= SUM(	"
                select2 += "		                        case when left(i.C170_CFOP,1) = '3'"
                select2 += "		                            then convert(decimal(12,2),i.VL_DOC / i.QuantidadeItensNota )"
                select2 += "								else"
                select2 += "								    ISNULL(i.C170_VL_ITEM,0) +"
                select2 += "								    ISNULL(i.C170_VL_FRT,0) +"
                select2 += "								    ISNULL(i.C170_VL_SEG,0) +"
                select2 += "								    ISNULL(i.C170_VL_OUT_DA,0) +"
                select2 += "								    ISNULL(i.C170_ValorII,0) +"
                select2 += "								    ISNULL(i.C170_VL_ICMS_ST,0) +"
                select2 += "								    ISNULL(i.VL_ICMS_ST_FCP,0) +"
                select2 += "								    ISNULL(i.C170_VL_IPI,0) +"
                select2 += "								    ISNULL(i.C170_VL_IPI_DEVOL,0) -"
                select2 += "								    ISNULL(i.C170_VL_DESC,0)"
                select2 += "							    end"
                select2 += "							),"
                select2 += "		ValorBase		= SUM(CASE	WHEN i.C170_CFOP in ('5202', '5411', '6202', '6411') AND right(i.C170_CST_ICMS,2) in ('00','90') AND i.C170_VL_BC_ICMS <> 0 then i.C170_VL_BC_ICMS"
                select2 += "									WHEN right(i.C170_CST_ICMS,2) IN ('00','10','20','70', '90') THEN i.C170_VL_BC_ICMS "
                select2 += "									ELSE 0 END ),"
                select2 += "		ValorImposto	= SUM(CASE	WHEN i.C170_CFOP in ('5202', '5411', '6202', '6411') AND right(i.C170_CST_ICMS,2) in ('00','90')  AND i.C170_VL_BC_ICMS <> 0 then i.C170_VL_ICMS + ISNULL(i.VL_ICMS_FCP,0)"
                select2 += "									WHEN right(i.C170_CST_ICMS,2) IN ('00','10','20','70','90') THEN i.C170_VL_ICMS + ISNULL(i.VL_ICMS_FCP,0) "
                select2 += "									ELSE 0 END ),										"
                select2 += "		ValorIsento		= SUM(CASE	WHEN right(i.C170_CST_ICMS,2) = '20' and i.COD_SIT in ('06') THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0)"
                select2 += "									WHEN right(i.C170_CST_ICMS,2) = '20'	THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VALORII,0)+isnull(C170_VL_OUT_DA,0)-isnull(C170_VL_DESC,0)-isnull(C170_VL_BC_ICMS,0)"
                select2 += "									WHEN right(i.C170_CST_ICMS,2) = '30'	THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0)"
                select2 += "									WHEN right(i.C170_CST_ICMS,2) = '40'	THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VALORII,0)+isnull(C170_VL_OUT_DA,0)-isnull(C170_VL_DESC,0)"
                select2 += "									WHEN right(i.C170_CST_ICMS,2) = '41'	THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VL_OUT_DA,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0)"
                select2 += "									WHEN right(i.C170_CST_ICMS,2) = '70'	THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0)-isnull(C170_VL_BC_ICMS,0)"
                select2 += "									WHEN right(i.C170_CST_ICMS,2) = '90'	AND		i.C170_VL_BC_ICMS <> 0 "
                select2 += "																			AND (	isnull(C170_VL_ITEM,0)+"
                select2 += "																					isnull(C170_VL_FRT,0)	+ "
                select2 += "																					isnull(C170_VL_SEG,0)	+"
                select2 += "																					isnull(C170_VALORII,0)	-"
                select2 += "																					isnull(C170_VL_DESC,0) ) > i.C170_VL_BC_ICMS "
                select2 += "																			THEN (	isnull(C170_VL_ITEM,0)+"
                select2 += "																					isnull(C170_VL_FRT,0)	+"
                select2 += "																					isnull(C170_VL_SEG,0)	+"
                select2 += "																					isnull(C170_VALORII,0)	-"
                select2 += "																					isnull(C170_VL_DESC,0) ) - i.C170_VL_BC_ICMS "
                select2 += "									ELSE 0 END),"
                select2 += "       ValorOutras		= SUM(CASE	"
                select2 += "                                    WHEN left(i.C170_CFOP,1) = '3' THEN isnull(C170_VL_OUT_DA,0) "
                select2 += "                                    WHEN (i.cod_sit <> '6' and i.C170_CFOP in ('5202','6202','5556') AND RIGHT(rtrim(i.C170_CST_ICMS),2) in ('00') AND i.C170_VL_BC_ICMS <> 0) then "
                select2 += "                                     (	    ISNULL(i.C170_VL_ITEM,0) +"
                select2 += "                                           (Case when C170_CFOP in ('5553','5556','6556','6553','5412','5413','6412','6413') then ISNULL(C170_VL_IPI_DEVOL,0) else 0 end ) +"
                select2 += "                                           ISNULL(i.C170_VL_FRT,0) +"
                select2 += "                                           ISNULL(i.C170_VL_SEG,0) +"
                select2 += "                                           ISNULL(i.C170_VL_OUT_DA,0) +"
                select2 += "                                           ISNULL(i.C170_ValorII,0) -"
                select2 += "                                           ISNULL(i.C170_VL_DESC,0) ) - ( ISNULL(i.C170_VL_BC_ICMS,0) + ISNULL(i.C170_VL_ICMS_ST,0) )"
                select2 += "                                    WHEN right(rtrim(i.C170_CST_ICMS),2) = '10' THEN isnull(C170_VL_OUT_DA,0)"
                select2 += "                                    WHEN right(rtrim(i.C170_CST_ICMS),2) = '50' THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VL_OUT_DA,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0) "
                select2 += "                                    WHEN right(rtrim(i.C170_CST_ICMS),2) = '51' THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VL_OUT_DA,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0) "
                select2 += "                                    WHEN right(rtrim(i.C170_CST_ICMS),2) = '60' THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VL_OUT_DA,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0) "
                select2 += "                                    WHEN right(rtrim(i.C170_CST_ICMS),2) = '61' THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VL_OUT_DA,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0) "
                select2 += "                                    WHEN right(rtrim(i.C170_CST_ICMS),2) = '70' THEN isnull(C170_VL_OUT_DA,0)"
                select2 += "                                    WHEN right(rtrim(i.C170_CST_ICMS),2) = '90' THEN "
                select2 += "                                       CASE    WHEN i.C170_VL_BC_ICMS = 0 THEN isnull(C170_VL_ITEM,0)+isnull(C170_VL_FRT,0)+isnull(C170_VL_SEG,0)+isnull(C170_VL_OUT_DA,0)+isnull(C170_VALORII,0)-isnull(C170_VL_DESC,0)"
                select2 += "                                               WHEN i.C170_VL_BC_ICMS <> 0 THEN isnull(C170_VL_OUT_DA,0)"
                select2 += "                                               END"
                select2 += "                                    ELSE 0 "
                select2 += "                                    END "
                select2 += "                                    + (case when  'N' = 'S' then  ISNULL(i.VL_ICMS_ST_FCP,0) + ISNULL(i.C170_VL_ICMS_ST,0) + ISNULL(i.C170_VL_IPI,0) else 0 end) ),"
                ' As in the item query, C170_VL_ICMS_ST and C170_VL_IPI are wrapped in ISNULL
                ' here, so a NULL value counts as 0.
                select2 += "		ValorST			= SUM(ISNULL(i.C170_VL_ICMS_ST,0) + ISNULL(i.VL_ICMS_ST_FCP,0)), "
                select2 += "	 	ValorIPI		= SUM(ISNULL(i.C170_VL_IPI,0)), "
                ' As in the detail batch, returned IPI is 0 for the 5556 rows whose amount already
                ' went into ValorOutras.
                select2 += "	 	ValorIPIDevolucao		= SUM(Case when i.cod_sit <> '6' and C170_CFOP = '5556' AND RIGHT(rtrim(i.C170_CST_ICMS),2) in ('00') AND i.C170_VL_BC_ICMS <> 0 then 0 else isnull(C170_VL_IPI_DEVOL,0) end), "
                ' Every CFOP starts as 'N', and the two UPDATEs below mark it 'S'. Either
                ' condition is enough.
                select2 += "		Divergencia     = 'N' "
                select2 += " INTO	#n "
                select2 += " FROM	#Notas2 i WITH (NOLOCK) "
                select2 += " GROUP BY i.Ano, i.Mes, i.CaixaEntrada,i.C170_CFOP "
                select2 += vbCrLf
                ' A negative other amount marks the CFOP even when the totals balance.
                select2 += " UPDATE #n "
                select2 += " SET Divergencia = 'S' "
                select2 += " WHERE ValorOutras < 0 "
                select2 += vbCrLf
                ' Any non-zero imbalance marks the CFOP.
                select2 += " UPDATE #n "
                select2 += " SET Divergencia = 'S' "
                select2 += " WHERE (ValorContabil - (ValorBase  + ValorIsento + ValorOutras + ValorST + ValorIPI + ValorIPIDevolucao)) <> 0 "
                select2 += vbCrLf
                ' Only marked CFOPs are returned. Unlike the detail batch, ValorOutras is not
                ' clamped here, so a negative amount appears both in ValorOutras and in Diferenca.
                select2 += " SELECT CFOP,ValorContabil,ValorBase,ValorImposto,ValorIsento,ValorOutras,ValorST,ValorIPI,ValorIPIDevolucao,"
                select2 += " Diferenca = CASE WHEN ValorOutras < 0  THEN ValorOutras"
                select2 += "             ELSE ValorContabil - (ValorBase  + ValorIsento + ValorOutras + ValorST + ValorIPI + ValorIPIDevolucao) END"
                select2 += " FROM #n "
                select2 += " WHERE Divergencia ='S'"
                select2 += " ORDER BY CFOP"
                ' Only select2 runs here. Its rows fill the "Notas" table of Dataset, which was
                ' cleared above, and dtg2 is bound to that table.
                cmd.CommandText = select2
                dtAdapter.SelectCommand = cmd
                dtAdapter.Fill(Dataset, "Notas")
                dtg2.DataSource = Dataset
                dtg2.DataMember = "Notas"

#End Region

            End If
        ' The detail SQL goes back unexecuted; it is an empty string when btn did not match.
        Return select1

    End Function



End Class
