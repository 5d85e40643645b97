' Builds a PIS/COFINS divergence report for entry documents of one month by comparing the codes
' and rates read from each XML with those on the bookkeeping lines. A single method runs three
' commands in a fixed order on the shared connection. The first is a SELECT INTO that fills the
' session temporary table #t from Buffer_C100 and Participante. The second is a batch that
' enriches #t from the product tables and deletes rows whose code pairs are accepted. The third is
' a final SELECT whose result becomes the grid's data source. The form's filter controls and the
' form-level values CaixaEntrada, RegimeTributario, UF and IndAtiv are concatenated into the SQL
' text, and each command relies on the #t left by the one before it.
Imports System.Data.OleDb

Partial Public Class frmTORROREXDivergencias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Overwrites the form-level SQL and cmd.CommandText at each step, so nothing built before this
    ''' call survives. dtg gets new data only after all three commands succeed; on any exception the
    ''' grid keeps what it showed before.
    ''' </summary>
    Private Sub MontaSelect_XML_VERSUS_Escrituracao_Entradas()
        Try
            Dim ano As String
            Dim mes As String
            ' Opens DB only when it is closed. #t is a temporary table tied to this connection's
            ' session, so the SELECT INTO, the cleanup batch and the final read must all run on
            ' the same open connection, which Finally closes at the end.
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' Month and year are zero-padded text because the WHERE compares them with b.Mes and
            ' b.Ano as strings. For a date in March, mes becomes "03" and ano the four-digit year.
            mes = Format(dtpCompetencia.Value.Month, "00")
            ano = Format(dtpCompetencia.Value.Year, "0000")
            ' Copies each bookkeeping line with its XML counterparts into #t. Columns created here
            ' as empty placeholders get their values from the UPDATE statements further down.
            SQL = "SELECT"
            SQL += " TRY_CONVERT(char(10),SER) SER,"
            SQL += " NUM_DOC,"
            ' Turns the model code into a label capped at char(10). Any code other than the six
            ' listed, NULL included, falls into ELSE and shows as 'NFE'.
            SQL += " COD_MOD = TRY_CONVERT(char(10),CASE WHEN b.COD_MOD ='06' THEN 'NF-mod 06' "
            SQL += " WHEN b.COD_MOD ='01' THEN 'NF-mod 01' "
            SQL += " WHEN b.COD_MOD ='22' THEN 'NF-mod 22'"
            SQL += " WHEN b.COD_MOD ='57' THEN 'CTE' "
            SQL += " WHEN b.COD_MOD ='29' THEN 'NF-mod 29' "
            SQL += " WHEN b.COD_MOD ='07' THEN 'NF-mod 07'"
            SQL += " ELSE 'NFE'"
            SQL += " END    ),"
            SQL += " COD_PART,"
            SQL += " R150_PART_NOME,"
            SQL += " p.UF,"
            ' The entry date falls back to the document date when DT_E_S is NULL or empty, so
            ' every row has a date for the validity-range match in the ProdutosFederal update.
            SQL += " DT_E_S = CASE WHEN ISNULL(DT_E_S,'') = '' THEN DT_DOC ELSE DT_E_S END,"
            SQL += " C170_NUM_ITEM,"
            SQL += " C170_COD_ITEM,"
            ' Reserves a varchar(120) column holding '0'. Rows whose item finds no match in
            ' Produtos keep that '0' as their description.
            SQL += " C170_DESCR_COMPL = CONVERT(VARCHAR(120),0),"
            SQL += " C170_CFOP = try_convert(char(4),C170_CFOP),"
            SQL += " XML_CFOPItem,"
            SQL += " XMLCST_PIS,"
            SQL += " C170_CST_PIS,"
            SQL += " XML_ALIQ_PIS,"
            SQL += " C170_ALIQ_PIS,"
            SQL += " XMLCST_COFINS,"
            SQL += " C170_CST_COFINS,"
            SQL += " XML_ALIQ_COFINS,"
            SQL += " C170_ALIQ_COFINS,"
            ' p is the participant matched on COD_PART. Its Ativ39icms, RegimeTributario and
            ' OptanteSimplesSublimiteReceitaBruta describe the counterpart of each note, and
            ' several delete rules read them per row.
            SQL += " p.Ativ39icms,"
            ' Atividade comes from p2, the participant left-joined on CaixaEntrada. It is NULL
            ' when that participant is missing, and the row is kept.
            SQL += " Atividade=p2.Ativ39icms,"
            SQL += " UsoNFEntrada,"
            ' TipoItem and ProdutoEssencial start as '' rather than NULL. For items not found in
            ' Produtos they stay '', so a test such as ProdutoEssencial <> 'S' is true for them.
            SQL += " TipoItem = CONVERT(char(2),''),"
            SQL += " ProdutoEssencial = CONVERT(char(1),''),"
            ' The same fixed explanatory text is stored on every row so both report layouts can
            ' show it; the summary layout carries it through with MAX.
            SQL += " Observacao = 'Neste Relatório são apresentados Notas Fiscais de Entrada que apresentam diferença de CST E Aliquota de PIS/COFINS entre a emissão(XML) e o Cadastro de produtos '" & vbCr & "+ ' Serão apresentadas somente notas com o COD SIT diferente de 02,03 e 06 ( Canceladas, Denegadas e Complementares).',"


            SQL += " p.RegimeTributario,"
            SQL += " p.OptanteSimplesSublimiteReceitaBruta,"
            ' These start empty and are filled only from ProdutosFederal records valid on DT_E_S.
            ' Without such a record they stay '', and the rules that compare them with codes never
            ' match.
            SQL += " CSTPIS_CADPROD = CONVERT(char(2),''),"
            SQL += " CSTCOFINS_CADPROD = CONVERT(char(2),''),"
            SQL += " CaixaEntrada,"
            SQL += " CNPJCPFEmitentePK"
            ' SELECT INTO creates #t at run time. Running it again while #t still exists in the
            ' same session would fail.
            SQL += " INTO #t"
            SQL += " FROM Buffer_C100 b (NOLOCK)"
            ' The mixed syntax gives two joins. p2 is an outer join on CaixaEntrada, while p is
            ' joined through the WHERE condition below, so a line whose COD_PART has no
            ' Participante row is left out of #t entirely.
            SQL += " LEFT JOIN Participante p2 on b.CaixaEntrada = p2.cnpjcpf,"
            SQL += " Participante p"
            SQL += " WHERE b.COD_PART = p.cnpjcpf "
            ' Restricts the rows to the form's CaixaEntrada and the chosen year and month, and
            ' only lines with IND_OPER '0' are taken.
            SQL += " AND b.CaixaEntrada = " & aspas(CaixaEntrada)
            SQL += " AND b.Ano = " & aspas(ano)
            SQL += " AND b.Mes = " & aspas(mes)
            SQL += " AND b.IND_OPER ='0'"
            ' The document number filter is added only when Val gives a nonzero value; blank or
            ' non-numeric text in txtNroNF adds nothing.
            If Val(txtNroNF.Text) <> 0 Then
                SQL += "AND NUM_DOC = " & Val(txtNroNF.Text)
            End If

            SQL += " AND b.Status = 'C'"
            ' Keeps only status 'C' and leaves out COD_SIT '02', '03' and '06', as the Observacao
            ' text tells the user.
            SQL += " AND b.COD_SIT NOT IN ('02','03','06')"
            ' Any non-empty txtCFOP restricts the rows to exactly that CFOP after trimming.
            If txtCFOP.Text.Length > 0 Then
                SQL += " AND C170_CFOP = " & aspas(txtCFOP.Text.Trim)
            End If
            If txtCFOPNAO.Text.Trim.Length <> 0 Then
                Dim ListaCfopNAO As String = ""
                Dim cfop_Nao() As String

                ' The text without double quotes is written back into the box, so the user sees
                ' what was applied.
                txtCFOPNAO.Text = txtCFOPNAO.Text.Replace("""", "").Trim
                cfop_Nao = txtCFOPNAO.Text.Trim.Split(",")

                ' A single value is compared numerically through Val, while two or more go into an
                ' IN list. For "1102, 2102" the split gives two nonzero parts, so the filter
                ' becomes NOT IN with both values.
                If cfop_Nao.Count = 1 Then
                    SQL += " AND C170_CFOP <> " & Val(txtCFOPNAO.Text.Trim)
                Else

                    ListaCfopNAO = ""
                    For I = 0 To cfop_Nao.Count - 1
                        ' Parts that Val reads as zero are skipped, such as the empty piece left
                        ' by a trailing comma. If every part is skipped, no exclusion is added.
                        If Val(cfop_Nao(I).Trim) <> 0 Then
                            ListaCfopNAO = ListaCfopNAO & aspas(cfop_Nao(I).Trim) & ","
                        End If
                    Next I
                    If ListaCfopNAO.Trim.Length <> 0 Then
                        ' Mid drops the trailing comma left by the loop, so "a,b," becomes "a,b".
                        ListaCfopNAO = Mid(ListaCfopNAO, 1, Len(ListaCfopNAO) - 1)
                        SQL += " AND C170_CFOP NOT IN (" & ListaCfopNAO & ")"
                    End If
                End If
            End If
            cmd.CommandText = SQL
            ' After the first command, #t holds one row per selected item line.
            cmd.ExecuteNonQuery()

            ' Fills the columns from the product register. This must run before the cleanup batch,
            ' whose rules read TipoItem and ProdutoEssencial.
            SQL = " UPDATE #t SET "
            SQL += " #t.C170_DESCR_COMPL               = p.Descricao,"
            SQL += " #t.ProdutoEssencial               = ISNULL(p.ProdutoEssencial,'N'),"
            SQL += " #t.TipoItem                       = p.TipoItem"
            SQL += " FROM Produtos p (NOLOCK), #t"
            ' Only the first 25 characters of the item code are compared with Produto, so longer
            ' codes that share a 25-character prefix get the same product data. The match is also
            ' limited to the cnpjcpfMandatorio value shown.
            SQL += " WHERE LEFT(#t.C170_COD_ITEM,25)	= p.Produto"
            SQL += " AND	p.cnpjcpfMandatorio			= '99999999999999'"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' The second command is sent as one batch. Each DELETE removes rows whose XML and book
            ' codes or rates form a combination the report accepts, so what survives is a
            ' candidate divergence. The statements run in order, and the UPDATE in the middle
            ' separates rules that use only copied data from rules that need the ProdutosFederal
            ' codes.
            SQL = " DELETE FROM #t WHERE (XML_ALIQ_PIS = '0.6500' AND C170_ALIQ_PIS = '1.6500') AND (XML_ALIQ_COFINS = '3.0000' AND C170_ALIQ_COFINS = '7.6000')"
            SQL += vbCr & vbLf
            ' Reads the participant's UF column in #t, not the form-level UF used further down in
            ' the batch.
            SQL += " DELETE FROM #t Where UF = 'AM' and #t.C170_CST_PIS = '50' "
            SQL += vbCr & vbLf
            SQL += " DELETE FROM #t Where C170_CFOP in ('1202','1411','2202','2411') and #t.C170_CST_PIS = '99' "
            SQL += vbCr & vbLf
            ' Removes every line with these CFOPs, whatever its CST or rate.
            SQL += " Delete #t"
            SQL += " Where C170_CFOP in ('1551','1406','2551','2406');"
            SQL += vbCr & vbLf
            ' These rules also require XMLCST_COFINS = XMLCST_PIS. A row whose XML PIS and COFINS
            ' codes differ is never removed by them and still reaches the final filter.
            SQL += " Delete #t"
            SQL += " Where UsoNFEntrada in ('4','7')"
            SQL += " and C170_CST_PIS  = '70'"
            SQL += " and XMLCST_COFINS = XMLCST_PIS"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where TipoItem in ('02','07','2','7')"
            SQL += " and C170_CST_PIS  = '70'"
            SQL += " and XMLCST_COFINS = XMLCST_PIS"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where TipoItem in ('02','07','2','7')"
            SQL += " and C170_CST_PIS  = '70'"
            SQL += " and XMLCST_COFINS = XMLCST_PIS"
            SQL += vbCr & vbLf
            ' Items missing from Produtos have TipoItem '' and so fail the TipoItem test here and
            ' are kept.
            SQL += " Delete #t"
            SQL += " Where ProdutoEssencial <> 'S'"
            SQL += " and C170_CST_PIS  = '70'"
            SQL += " and TipoItem in ('07','08','7','8')"
            SQL += " and XMLCST_COFINS = XMLCST_PIS"
            SQL += vbCr & vbLf
            ' The CFOP rules that follow share one pattern: book PIS code '98' paired with XML PIS
            ' '08' or '49', or with '49' alone for some pairs. COFINS codes are not checked in
            ' these rules.
            SQL += " Delete #t"
            SQL += " Where C170_CFOP in ('1949', '2949')"
            SQL += " and XMLCST_PIS in ('08','49')"
            SQL += " and C170_CST_PIS  = '98'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where C170_CFOP in ('1910', '2910')"
            SQL += " and XMLCST_PIS in ('08','49')"
            SQL += " and C170_CST_PIS  = '98'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where C170_CFOP in ('1908', '2908')"
            SQL += " and XMLCST_PIS in ('08','49')"
            SQL += " and C170_CST_PIS  = '98'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where C170_CFOP in ('1915', '2915')"
            SQL += " and XMLCST_PIS in ('08','49')"
            SQL += " and C170_CST_PIS  = '98'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where C170_CFOP in ('1916', '2916')"
            SQL += " and XMLCST_PIS in ('08','49')"
            SQL += " and C170_CST_PIS  = '98'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where C170_CFOP in ('1920', '2920')"
            SQL += " and XMLCST_PIS in ('08','49')"
            SQL += " and C170_CST_PIS  = '98'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where C170_CFOP in ('1923', '2923')"
            SQL += " and XMLCST_PIS in ('08','49')"
            SQL += " and C170_CST_PIS  = '98'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where C170_CFOP in ('1152', '2152')"
            SQL += " and XMLCST_PIS in ('49')"
            SQL += " and C170_CST_PIS  = '98'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where C170_CFOP in ('1557', '2557')"
            SQL += " and XMLCST_PIS in ('49')"
            SQL += " and C170_CST_PIS  = '98'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where C170_CFOP in ('1911', '2911')"
            SQL += " and XMLCST_PIS in ('08','49')"
            SQL += " and C170_CST_PIS  = '98'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where C170_CFOP in ('1209', '2209')"
            SQL += " and XMLCST_PIS in ('49')"
            SQL += " and C170_CST_PIS  = '98'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where C170_CFOP in ('1552', '2552')"
            SQL += " and XMLCST_PIS in ('08','49')"
            SQL += " and C170_CST_PIS  = '98'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where C170_CFOP in ('1409', '2409')"
            SQL += " and XMLCST_PIS in ('49')"
            SQL += " and C170_CST_PIS  = '98'"
            SQL += vbCr & vbLf
            ' These two rules list only the 1xxx CFOP and only XML code '08'.
            SQL += " Delete #t"
            SQL += " Where C170_CFOP in ('1602')"
            SQL += " and XMLCST_PIS in ('08')"
            SQL += " and C170_CST_PIS  = '98'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where C170_CFOP in ('1605')"
            SQL += " and XMLCST_PIS in ('08')"
            SQL += " and C170_CST_PIS  = '98'"
            SQL += vbCr & vbLf
            ' The regime and Simples columns here are read from each row of #t, so they vary per
            ' note, and a NULL option counts as 'N'.
            SQL += " Delete #t"
            SQL += " Where Ativ39icms ='I'"
            SQL += " and (RegimeTributario = 'S' or IsNull(OptanteSimplesSublimiteReceitaBruta,'N') = 'S')"
            SQL += " and ( (XMLCST_PIS = '49' and C170_CST_PIS  = '50')"
            SQL += "    OR (XMLCST_PIS = '02' and C170_CST_PIS  = '70')"
            SQL += "    OR (XMLCST_PIS = '03' and C170_CST_PIS  = '70')"
            SQL += "    OR (XMLCST_PIS = '04' and C170_CST_PIS  = '70')"
            SQL += "    OR (XMLCST_PIS = '49' and C170_CST_PIS  = '73'))"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where Ativ39icms in ('A','V')"
            SQL += " and (RegimeTributario = 'S' or IsNull(OptanteSimplesSublimiteReceitaBruta,'N') = 'S')"
            SQL += " and ( (XMLCST_PIS = '49' and C170_CST_PIS  = '50')"
            SQL += "    OR (XMLCST_PIS = '49' and C170_CST_PIS  = '70')"
            SQL += "    OR (XMLCST_PIS = '49' and C170_CST_PIS  = '73'))"
            SQL += vbCr & vbLf
            ' Removes XML '02' against book '70' for every row, whatever the regime or activity.
            SQL += " Delete #t"
            SQL += " Where XMLCST_PIS = '02'"
            SQL += " and C170_CST_PIS = '70'"
            SQL += vbCr & vbLf

            ' Fills the register codes only where DT_E_S lies inclusively between VigenciaInicio
            ' and VigenciaFinal for the same 25-character item prefix.
            SQL += " UPDATE #t SET "
            SQL += " #t.CSTPIS_CADPROD                 = p.CSTPIS,"
            SQL += " #t.CSTCOFINS_CADPROD              = p.CSTCOFINS"
            SQL += " FROM ProdutosFederal p (NOLOCK), #t"
            SQL += " WHERE LEFT(#t.C170_COD_ITEM,25)	= p.Produto"
            SQL += " AND	p.cnpjcpfMandatorio			= '99999999999999'"
            SQL += " AND	#t.DT_E_S					>= p.VigenciaInicio"
            SQL += " AND	#t.DT_E_S					<= p.VigenciaFinal"
            ' AjustaAtividade returns SQL text for alias "p" that is appended right after the
            ' validity range, so it becomes part of this UPDATE before the next DELETE begins.
            SQL += AjustaAtividade(IndAtiv, "p")

            SQL += vbCr & vbLf
            ' These rules compare the XML codes with the register codes filled above, not with the
            ' book codes, so they only match rows that found a valid ProdutosFederal record.
            SQL += " Delete #t"
            SQL += " Where  (IsNull(RegimeTributario,'N') = 'S' or  IsNull(OptanteSimplesSublimiteReceitaBruta,'N') = 'S')"
            SQL += " and   XMLCST_PIS = '49'"
            SQL += " and   XMLCST_COFINS = '49'"
            SQL += " and   CSTCOFINS_CADPROD = '50'"
            SQL += " and   CSTPIS_CADPROD = '50'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where  (IsNull(RegimeTributario,'N') = 'S' or  IsNull(OptanteSimplesSublimiteReceitaBruta,'N') = 'S')"
            SQL += " and   XMLCST_PIS = '99'"
            SQL += " and   XMLCST_COFINS = '99'"
            SQL += " and   CSTCOFINS_CADPROD = '50'"
            SQL += " and   CSTPIS_CADPROD = '50'"
            SQL += vbCr & vbLf


            SQL += " Delete #t"
            SQL += " Where  (IsNull(RegimeTributario,'N') = 'S' or  IsNull(OptanteSimplesSublimiteReceitaBruta,'N') = 'S')"
            SQL += " and   XMLCST_PIS = '02'"
            SQL += " and   XMLCST_COFINS = '02'"
            SQL += " and   CSTCOFINS_CADPROD = '70'"
            SQL += " and   CSTPIS_CADPROD = '70'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where  (IsNull(RegimeTributario,'N') = 'S' or  IsNull(OptanteSimplesSublimiteReceitaBruta,'N') = 'S')"
            SQL += " and   XMLCST_PIS = '03'"
            SQL += " and   XMLCST_COFINS = '03'"
            SQL += " and   CSTCOFINS_CADPROD = '70'"
            SQL += " and   CSTPIS_CADPROD = '70'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where  (IsNull(RegimeTributario,'N') = 'S' or  IsNull(OptanteSimplesSublimiteReceitaBruta,'N') = 'S')"
            SQL += " and   XMLCST_PIS = '04'"
            SQL += " and   XMLCST_COFINS = '04'"
            SQL += " and   CSTCOFINS_CADPROD = '70'"
            SQL += " and   CSTPIS_CADPROD = '70'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where  (IsNull(RegimeTributario,'N') = 'S' or  IsNull(OptanteSimplesSublimiteReceitaBruta,'N') = 'S')"
            SQL += " and   XMLCST_PIS = '06'"
            SQL += " and   XMLCST_COFINS = '06'"
            SQL += " and   CSTCOFINS_CADPROD = '73'"
            SQL += " and   CSTPIS_CADPROD = '73'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where  (IsNull(RegimeTributario,'N') = 'S' or  IsNull(OptanteSimplesSublimiteReceitaBruta,'N') = 'S')"
            SQL += " and   XMLCST_PIS = '05'"
            SQL += " and   XMLCST_COFINS = '05'"
            SQL += " and   CSTCOFINS_CADPROD = '75'"
            SQL += " and   CSTPIS_CADPROD = '75'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where  (IsNull(RegimeTributario,'N') = 'S' or  IsNull(OptanteSimplesSublimiteReceitaBruta,'N') = 'S')"
            SQL += " and   XMLCST_PIS = '07'"
            SQL += " and   XMLCST_COFINS = '07'"
            SQL += " and   CSTCOFINS_CADPROD = '71'"
            SQL += " and   CSTPIS_CADPROD = '71'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where  (IsNull(RegimeTributario,'N') = 'S' or  IsNull(OptanteSimplesSublimiteReceitaBruta,'N') = 'S')"
            SQL += " and   XMLCST_PIS = '08'"
            SQL += " and   XMLCST_COFINS = '08'"
            SQL += " and   CSTCOFINS_CADPROD = '74'"
            SQL += " and   CSTPIS_CADPROD = '74'"
            SQL += vbCr & vbLf


            ' Here RegimeTributario is the form-level value turned into a literal, not the #t
            ' column. Each such statement removes matching rows from all of #t when that value is
            ' 'P' and removes nothing otherwise.
            SQL += " Delete #t"
            SQL += " Where  " & aspas(RegimeTributario) & "='P'"
            SQL += " and   XMLCST_PIS = '01'"
            SQL += " and   XMLCST_COFINS = '01'"
            SQL += " and   C170_CST_COFINS = '70'"
            SQL += " and   C170_CST_PIS = '70'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where  " & aspas(RegimeTributario) & "='P'"
            SQL += " and   XMLCST_PIS = '02'"
            SQL += " and   XMLCST_COFINS = '02'"
            SQL += " and   C170_CST_COFINS = '70'"
            SQL += " and   C170_CST_PIS = '70'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where  " & aspas(RegimeTributario) & "='P'"
            SQL += " and   XMLCST_PIS = '03'"
            SQL += " and   XMLCST_COFINS = '03'"
            SQL += " and   C170_CST_COFINS = '70'"
            SQL += " and   C170_CST_PIS = '70'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where  " & aspas(RegimeTributario) & "='P'"
            SQL += " and   XMLCST_PIS = '04'"
            SQL += " and   XMLCST_COFINS = '04'"
            SQL += " and   C170_CST_COFINS = '70'"
            SQL += " and   C170_CST_PIS = '70'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where  " & aspas(RegimeTributario) & "='P'"
            SQL += " and   XMLCST_PIS = '05'"
            SQL += " and   XMLCST_COFINS = '05'"
            SQL += " and   C170_CST_COFINS = '75'"
            SQL += " and   C170_CST_PIS = '75'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where  " & aspas(RegimeTributario) & "='P'"
            SQL += " and   XMLCST_PIS = '06'"
            SQL += " and   XMLCST_COFINS = '06'"
            SQL += " and   C170_CST_COFINS = '73'"
            SQL += " and   C170_CST_PIS = '73'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where  " & aspas(RegimeTributario) & "='P'"
            SQL += " and   XMLCST_PIS = '07'"
            SQL += " and   XMLCST_COFINS = '07'"
            SQL += " and   C170_CST_COFINS = '71'"
            SQL += " and   C170_CST_PIS = '71'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where  " & aspas(RegimeTributario) & "='P'"
            SQL += " and   XMLCST_PIS = '08'"
            SQL += " and   XMLCST_COFINS = '08'"
            SQL += " and   C170_CST_COFINS = '74'"
            SQL += " and   C170_CST_PIS = '74'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where  " & aspas(RegimeTributario) & "='P'"
            SQL += " and   XMLCST_PIS = '09'"
            SQL += " and   XMLCST_COFINS = '09'"
            SQL += " and   C170_CST_COFINS = '72'"
            SQL += " and   C170_CST_PIS = '72'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where  " & aspas(RegimeTributario) & "='P'"
            SQL += " and   XMLCST_PIS = '49'"
            SQL += " and   XMLCST_COFINS = '49'"
            SQL += " and   C170_CST_COFINS = '98'"
            SQL += " and   C170_CST_PIS = '98'"
            SQL += vbCr & vbLf

            ' These three rules pair XML CFOPs with book CFOPs and also test the XML rates. The
            ' '50' pair is removed only when both rates are above zero, and the '73' and '70'
            ' pairs only when both are zero.
            SQL += " Delete #t"
            SQL += " Where XML_CFOPItem in ('5202','6202','5411','6411')"
            SQL += " and C170_CFOP in ('1202','2202','1411','2411')"
            SQL += " and XMLCST_PIS = '49'"
            SQL += " and XMLCST_COFINS = '49'"
            SQL += " and C170_CST_PIS = '50'"
            SQL += " and C170_CST_COFINS = '50'"
            SQL += " and XML_ALIQ_PIS > 0 "
            SQL += " and XML_ALIQ_COFINS > 0 "
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where XML_CFOPItem in ('5202','6202','5411','6411')"
            SQL += " and C170_CFOP in ('1202','2202','1411','2411')"
            SQL += " and XMLCST_PIS = '49'"
            SQL += " and XMLCST_COFINS = '49'"
            SQL += " and C170_CST_PIS = '73'"
            SQL += " and C170_CST_COFINS = '73'"
            SQL += " and XML_ALIQ_PIS = 0 "
            SQL += " and XML_ALIQ_COFINS = 0 "
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where XML_CFOPItem in ('5202','6202','5411','6411')"
            SQL += " and C170_CFOP in ('1202','2202','1411','2411')"
            SQL += " and XMLCST_PIS = '49'"
            SQL += " and XMLCST_COFINS = '49'"
            SQL += " and C170_CST_PIS = '70'"
            SQL += " and C170_CST_COFINS = '70'"
            SQL += " and XML_ALIQ_PIS = 0 "
            SQL += " and XML_ALIQ_COFINS = 0 "
            SQL += vbCr & vbLf
            ' Uses the participant's Ativ39icms copied into #t, not the Atividade column taken
            ' from p2.
            SQL += " Delete #t"
            SQL += " Where XMLCST_PIS = '06'"
            SQL += " and XMLCST_COFINS = '06'"
            SQL += " and C170_CST_PIS = '70'"
            SQL += " and C170_CST_COFINS = '70'"
            SQL += " and Ativ39icms in ('A','V')"
            SQL += vbCr & vbLf
            ' Compares the form-level UF with 'RJ', so outside that UF this rule removes nothing;
            ' the last condition requires equal XML PIS and COFINS codes.
            SQL += " Delete #t"
            SQL += " Where Ativ39icms = 'P'"
            SQL += " and XMLCST_PIS  = '49'"
            SQL += " and C170_CST_PIS  in ('70','73')"
            SQL += " and " & aspas(UF) & " = 'RJ'"
            SQL += " and not (XMLCST_PIS <> XMLCST_COFINS) "
            SQL += vbCr & vbLf
            ' Decided in VB: the two extra deletes join the batch only when the form-level regime
            ' is "R".
            If RegimeTributario = "R" Then
                SQL += " Delete From #t"
                SQL += " Where ((XMLCST_PIS = '01' and C170_CST_PIS = '50')"
                SQL += "   or  (XMLCST_PIS = '02' and C170_CST_PIS = '70')"
                SQL += "   or  (XMLCST_PIS = '03' and C170_CST_PIS = '70')"
                SQL += "   or  (XMLCST_PIS = '04' and C170_CST_PIS = '70')"
                SQL += "   or  (XMLCST_PIS = '05' and C170_CST_PIS = '75')"
                SQL += "   or  (XMLCST_PIS = '06' and C170_CST_PIS = '70')"
                SQL += "   or  (XMLCST_PIS = '06' and C170_CST_PIS = '73')"
                SQL += "   or  (XMLCST_PIS = '07' and C170_CST_PIS = '71')"
                SQL += "   or  (XMLCST_PIS = '08' and C170_CST_PIS = '74')"
                SQL += "   or  (XMLCST_PIS = '09' and C170_CST_PIS = '72')"
                SQL += "   or  (XMLCST_PIS = '49' and C170_CST_PIS = '98'))"
                SQL += "   and  XML_ALIQ_PIS = C170_ALIQ_PIS"
                SQL += "   and  XML_ALIQ_COFINS = C170_ALIQ_COFINS"
                SQL += vbCr & vbLf
                ' Drops every row whose XML and book PIS codes are already equal, whatever the
                ' rates or COFINS codes.
                SQL += " Delete From #t"
                SQL += " Where XMLCST_PIS = C170_CST_PIS"
                SQL += vbCr & vbLf
            End If
            ' ProdutoEssencial is 'S' only after a Produtos match, so this rule never touches
            ' items missing from the register.
            SQL += " Delete #t"
            SQL += " Where ProdutoEssencial ='S' "
            SQL += " and   XMLCST_PIS in ('02','03','04','05')"
            SQL += " and   XMLCST_COFINS in ('02','03','04','05')"
            SQL += " and   C170_CST_COFINS = '50'"
            SQL += " and   C170_CST_PIS = '50'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where (IsNull(RegimeTributario,'N') = 'S' or  IsNull(OptanteSimplesSublimiteReceitaBruta,'N') = 'S')"
            SQL += " and   XMLCST_PIS = '49'"
            SQL += " and   XMLCST_COFINS = '49'"
            SQL += " and   C170_CST_COFINS = '50'"
            SQL += " and   C170_CST_PIS = '50'"
            SQL += vbCr & vbLf
            SQL += " Delete #t"
            SQL += " Where (IsNull(RegimeTributario,'N') = 'S' or  IsNull(OptanteSimplesSublimiteReceitaBruta,'N') = 'S')"
            SQL += " and   XMLCST_PIS = '49'"
            SQL += " and   XMLCST_COFINS = '49'"
            SQL += " and   C170_CST_COFINS = '70'"
            SQL += " and   C170_CST_PIS = '70'"
            SQL += vbCr & vbLf
            ' One ExecuteNonQuery runs the whole batch. If any statement raises an error, control
            ' jumps to the Catch blocks and the grid is not loaded.
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()


            ' Any report type text other than "Analítico" gives the per-item summary instead of
            ' the per-line result.
            If cmbTipoRelatorio.Text = "Analítico" Then

                SQL = "SELECT *"
                SQL += " FROM #t"
                SQL += " WHERE ("
                ' A surviving row is shown if, with regime 'P', its book CST differs from the XML
                ' CST for PIS or COFINS, if its XML PIS and COFINS codes differ, or if either rate
                ' differs. With regime 'R' every remaining row passes. Under any other regime, a
                ' row with equal rates and matching XML PIS and COFINS codes is hidden.
                SQL += "      (C170_CST_PIS <> XMLCST_PIS and " & aspas(RegimeTributario) & "='P') "
                SQL += "   or (C170_CST_COFINS <> XMLCST_COFINS and " & aspas(RegimeTributario) & "='P') "
                SQL += "   or XMLCST_COFINS <> XMLCST_PIS "
                SQL += "   or C170_ALIQ_PIS <> XML_ALIQ_PIS "
                SQL += "   or C170_ALIQ_COFINS <> XML_ALIQ_COFINS "
                SQL += "   or " & aspas(RegimeTributario) & "='R'"
                SQL += " )"
            Else

                SQL = "SELECT DISTINCT"
                ' Document fields are blanked to '' so that lines from different notes fold into
                ' one row per item, participant name and code/rate combination, and the other
                ' columns are taken with MAX within each group.
                SQL += " COD_PART = '',"
                SQL += " SER = '',"
                SQL += " NUM_DOC = '',"
                SQL += " COD_MOD = MAX(COD_MOD),"
                SQL += " DT_E_S = '',"
                SQL += " C170_COD_ITEM,"
                SQL += " R150_PART_NOME,"
                SQL += " C170_DESCR_COMPL = MAX(C170_DESCR_COMPL),"
                SQL += " C170_CST_PIS = MAX(C170_CST_PIS),"
                ' In this layout the XML columns are renamed CSTPIS, CSTCOFINS, LRealPISAliq and
                ' LRealCOFINSAliq, so the grid shows different headings than in the per-line
                ' report.
                SQL += " CSTPIS = MAX(XMLCST_PIS),"
                SQL += " C170_CST_COFINS = MAX(C170_CST_COFINS),"
                SQL += " CSTCOFINS = MAX(XMLCST_COFINS),"
                SQL += " C170_ALIQ_PIS = MAX(C170_ALIQ_PIS),"
                SQL += " LRealPISAliq = MAX(XML_ALIQ_PIS),"
                SQL += " C170_ALIQ_COFINS = MAX(C170_ALIQ_COFINS),"
                SQL += " LRealCOFINSAliq  = MAX(XML_ALIQ_COFINS),"
                SQL += " Observacao = MAX(Observacao)"
                SQL += " FROM #t"
                SQL += " WHERE ("
                SQL += "      (C170_CST_PIS <> XMLCST_PIS and " & aspas(RegimeTributario) & "='P') "
                SQL += "   or (C170_CST_COFINS <> XMLCST_COFINS and " & aspas(RegimeTributario) & "='P') "
                SQL += "   or XMLCST_COFINS <> XMLCST_PIS "
                SQL += "   or C170_ALIQ_PIS <> XML_ALIQ_PIS "
                SQL += "   or C170_ALIQ_COFINS <> XML_ALIQ_COFINS "
                SQL += "   or " & aspas(RegimeTributario) & "='R'"
                SQL += " )"
                SQL += " GROUP BY C170_COD_ITEM, R150_PART_NOME, C170_CST_PIS, XMLCST_PIS, C170_CST_COFINS, XMLCST_COFINS, C170_ALIQ_PIS, XML_ALIQ_PIS, C170_ALIQ_COFINS, XML_ALIQ_COFINS"

            End If


            cmd.CommandText = SQL
            Dim ds As New DataSet
            Dim da As New OleDb.OleDbDataAdapter
            da.SelectCommand = cmd
            ' Fill runs the final SELECT through cmd on the still-open connection into a table
            ' named "Tabela", which the grid binds to through DataMember.
            da.Fill(ds, "Tabela")
            dtg.DataSource = ds
            dtg.DataMember = "Tabela"
        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' Closes DB after success or failure, which ends the session that owns #t, so the next
            ' call can create it again.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

End Class
