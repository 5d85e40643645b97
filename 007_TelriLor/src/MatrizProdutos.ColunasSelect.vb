' Builds the opening of two SQL Server SELECT statements over product tax data: one lists state
' ICMS columns, the other federal IPI, PIS and COFINS columns. Each function returns only SELECT,
' an optional TOP and the column list, with no trailing comma or space. The caller therefore
' appends a FROM clause that starts with whitespace and defines the alias f, because f.Produto is
' qualified in both lists and f.IDSegmento in the first. Both lists share Produto,
' VigenciaInicioPK, FlagSalvar, VigenciaInicio, VigenciaFinal and FlagProducao, though not at the
' same positions. Neither function reads or changes shared state, so they can be called in any
' order.
Partial Public Class MatrizProdutos


    ''' <summary>
    ''' Returns the SELECT clause for the state tax columns. The order of the appends below sets
    ''' each field's ordinal in the result, so any reader that takes columns by index depends on it.
    ''' With TOP left at its default of empty text, the query is not limited and returns every row
    ''' the caller's FROM and WHERE match.
    ''' </summary>
    Public Function MontaColunasSelectSQLProdutosSefaz(Optional ByVal TOP As String = "") As String

        Dim Colunas As String = ""

        ' When TOP is given, it is appended right after this keyword, giving 'SELECT  TOP n' with
        ' a double space that SQL Server ignores.
        Colunas = "SELECT "
        ' Only non-blank TOP text adds a limit; '' or '   ' trims to length 0, so no TOP is
        ' written.
        If TOP.Trim.Length <> 0 Then
            ' Val keeps only the leading number of the text and drops the rest. So '50' gives '
            ' TOP 50', ' 50 rows' also gives ' TOP 50', and 'abc' gives ' TOP 0', which makes SQL
            ' Server return no rows.
            Colunas &= " TOP " & Val(TOP)
        End If

        '--------------------------------------------------
        'Campos gerais
        Colunas &= " f.Produto"
        ' f.Produto, appended just above, is the only entry without a leading comma, and every
        ' later entry starts with one. So f.Produto must stay first and new columns must begin
        ' with a comma. Unqualified names such as UF resolve against whichever tables the caller's
        ' FROM joins, and SQL Server rejects a name that is found in more than one of them.
        Colunas &= ",UF"
        ' Uses the T-SQL 'alias = expression' form, so the start date comes back twice.
        ' VigenciaInicioPK is a separate result column, so it keeps the value as read even if the
        ' VigenciaInicio field of a loaded row is later changed.
        Colunas &= ",VigenciaInicioPK = VigenciaInicio"
        ' A literal, not a table column: every row arrives with FlagSalvar set to 'N'.
        Colunas &= ",FlagSalvar = 'N'"
        Colunas &= ",FlagProducao"
        Colunas &= ",VigenciaInicio"
        Colunas &= ",VigenciaFinal"
        Colunas &= ",OBS"
        Colunas &= ",f.IDSegmento"
        ' A text copy of the segment id, returned next to the raw f.IDSegmento of the line above.
        ' The convert fixes its type as varchar(500) instead of the id's own type.
        Colunas &= ",Segmento = convert(varchar(500),f.IDSegmento)"
        ' A constant placeholder on every row. Converting it to varchar(max) gives the column an
        ' unbounded declared type instead of the literal's own width of 22 characters.
        Colunas &= ",ProtocolosSalvos = convert(varchar(max),'Nenhum Protocolo Salvo')"
        ' An empty string typed varchar(200), so each row starts with a blank BuscarProtocolo that
        ' has that declared width.
        Colunas &= ",BuscarProtocolo = convert(varchar(200),'')"

        ' From here on, each entry has the form Name = Name. In T-SQL this returns the column
        ' under its own name, exactly as listing it bare would.
        Colunas &= ",flagFEEF = flagFEEF"
        Colunas &= ",ICMSAliqEfetiva = ICMSAliqEfetiva"
        Colunas &= ",CreditoOutorgado = CreditoOutorgado"
        Colunas &= ",ArtigoCreditoOutorgado = ArtigoCreditoOutorgado"
        Colunas &= ",CEST = CEST"
        ' The InterEst entries repeat, in the same order, a subset of the Difal groups further
        ' down: suffix 0, Ind, suffix 2, Atc, unsuffixed, Var and RE. Each name carries the
        ' InterEst tag.
        Colunas &= ",SaidaCST0InterEst = SaidaCST0InterEst"
        Colunas &= ",SaidaCST0InterEst_cBenef = SaidaCST0InterEst_cBenef"
        Colunas &= ",CSTBenefEspSaida0InterEst = CSTBenefEspSaida0InterEst"
        Colunas &= ",CSTBenefEspSaida0InterEst_cBenef = CSTBenefEspSaida0InterEst_cBenef"
        Colunas &= ",SaidaICMSAliqFCP0InterEst = SaidaICMSAliqFCP0InterEst"
        Colunas &= ",SaidaICMSAliqReducaoBenefEsp0InterEst = SaidaICMSAliqReducaoBenefEsp0InterEst"
        Colunas &= ",AliqBenefEspSaida0InterEst = AliqBenefEspSaida0InterEst"
        Colunas &= ",SaidaLeiICMSFCP0InterEst = SaidaLeiICMSFCP0InterEst"
        Colunas &= ",SaidaLeiICMS0InterEst = SaidaLeiICMS0InterEst"
        Colunas &= ",LeiBenefEspSaida0InterEst = LeiBenefEspSaida0InterEst"
        ' The Ind group for InterEst; CargaMedia, the IVA columns and ICMSAliqFinalOpeInt from the
        ' Difal Ind group have no copy here.
        Colunas &= ",CargaLiquidaIndInterEst = CargaLiquidaIndInterEst"
        Colunas &= ",ICMSValorPautaOpeIntInterEst = ICMSValorPautaOpeIntInterEst"
        Colunas &= ",ArtigoInterEst = ArtigoInterEst"
        Colunas &= ",CSTIndInterEst = CSTIndInterEst"
        Colunas &= ",CSTBenefEspEntradaIndInterEst = CSTBenefEspEntradaIndInterEst"
        Colunas &= ",ICMSAliqOpeIntFCPInterEst = ICMSAliqOpeIntFCPInterEst"
        Colunas &= ",ICMSReducBenefEspEntradaIndInterEst = ICMSReducBenefEspEntradaIndInterEst"
        Colunas &= ",AliqBenefEspEntradaIndInterEst = AliqBenefEspEntradaIndInterEst"
        Colunas &= ",LeiICMSOpetIntFCPInterEst = LeiICMSOpetIntFCPInterEst"
        Colunas &= ",LeiICMSOpetIntInterEst = LeiICMSOpetIntInterEst"
        Colunas &= ",LeiBenefEspEntradaIndInterEst = LeiBenefEspEntradaIndInterEst"
        ' Six numbered pairs, each an Aliq column followed by the Reduc column with the same
        ' number (1 to 6). The same pattern recurs for Atc, Var and the untagged list further
        ' down.
        Colunas &= ",ICMSReducOpeInterIndAliq1InterEst = ICMSReducOpeInterIndAliq1InterEst"
        Colunas &= ",ICMSReducOpeInterIndReduc1InterEst = ICMSReducOpeInterIndReduc1InterEst"
        Colunas &= ",ICMSReducOpeInterIndAliq2InterEst = ICMSReducOpeInterIndAliq2InterEst"
        Colunas &= ",ICMSReducOpeInterIndReduc2InterEst = ICMSReducOpeInterIndReduc2InterEst"
        Colunas &= ",ICMSReducOpeInterIndAliq3InterEst = ICMSReducOpeInterIndAliq3InterEst"
        Colunas &= ",ICMSReducOpeInterIndReduc3InterEst = ICMSReducOpeInterIndReduc3InterEst"
        Colunas &= ",ICMSReducOpeInterIndAliq4InterEst = ICMSReducOpeInterIndAliq4InterEst"
        Colunas &= ",ICMSReducOpeInterIndReduc4InterEst = ICMSReducOpeInterIndReduc4InterEst"
        Colunas &= ",ICMSReducOpeInterIndAliq5InterEst = ICMSReducOpeInterIndAliq5InterEst"
        Colunas &= ",ICMSReducOpeInterIndReduc5InterEst = ICMSReducOpeInterIndReduc5InterEst"
        Colunas &= ",ICMSReducOpeInterIndAliq6InterEst = ICMSReducOpeInterIndAliq6InterEst"
        Colunas &= ",ICMSReducOpeInterIndReduc6InterEst = ICMSReducOpeInterIndReduc6InterEst"
        ' The suffix 2 InterEst entries follow the suffix 0 ones above name for name, with 2 in
        ' place of 0.
        Colunas &= ",SaidaCST2InterEst = SaidaCST2InterEst"
        Colunas &= ",SaidaCST2InterEst_cBenef = SaidaCST2InterEst_cBenef"
        Colunas &= ",CSTBenefEspSaida2InterEst = CSTBenefEspSaida2InterEst"
        Colunas &= ",CSTBenefEspSaida2InterEst_cBenef = CSTBenefEspSaida2InterEst_cBenef"
        Colunas &= ",SaidaICMSAliqFCP2InterEst = SaidaICMSAliqFCP2InterEst"
        Colunas &= ",SaidaICMSAliqReducaoBenefEsp2InterEst = SaidaICMSAliqReducaoBenefEsp2InterEst"
        Colunas &= ",AliqBenefEspSaida2InterEst = AliqBenefEspSaida2InterEst"
        Colunas &= ",SaidaLeiICMSFCP2InterEst = SaidaLeiICMSFCP2InterEst"
        Colunas &= ",SaidaLeiICMS2InterEst = SaidaLeiICMS2InterEst"
        Colunas &= ",LeiBenefEspSaida2InterEst = LeiBenefEspSaida2InterEst"
        ' The Atc group and its six Aliq/Reduc pairs follow the Ind layout above, with Atc in
        ' place of Ind.
        Colunas &= ",CargaLiquidaAtcInterEst = CargaLiquidaAtcInterEst"
        Colunas &= ",ICMSValorPautaOpeIntAtcInterEst = ICMSValorPautaOpeIntAtcInterEst"
        Colunas &= ",ArtigoAtcInterEst = ArtigoAtcInterEst"
        Colunas &= ",CSTAtcInterEst = CSTAtcInterEst"
        Colunas &= ",CSTBenefEspEntradaAtcInterEst = CSTBenefEspEntradaAtcInterEst"
        Colunas &= ",ICMSAliqOpeIntFCPAtcInterEst = ICMSAliqOpeIntFCPAtcInterEst"
        Colunas &= ",ICMSReducBenefEspEntradaAtcInterEst = ICMSReducBenefEspEntradaAtcInterEst"
        Colunas &= ",AliqBenefEspEntradaAtcInterEst = AliqBenefEspEntradaAtcInterEst"
        Colunas &= ",LeiICMSOpetIntFCPAtcInterEst = LeiICMSOpetIntFCPAtcInterEst"
        Colunas &= ",LeiICMSOpetIntAtcInterEst = LeiICMSOpetIntAtcInterEst"
        Colunas &= ",LeiBenefEspEntradaAtcInterEst = LeiBenefEspEntradaAtcInterEst"
        Colunas &= ",ICMSReducOpeInterAtcAliq1InterEst = ICMSReducOpeInterAtcAliq1InterEst"
        Colunas &= ",ICMSReducOpeInterAtcReduc1InterEst = ICMSReducOpeInterAtcReduc1InterEst"
        Colunas &= ",ICMSReducOpeInterAtcAliq2InterEst = ICMSReducOpeInterAtcAliq2InterEst"
        Colunas &= ",ICMSReducOpeInterAtcReduc2InterEst = ICMSReducOpeInterAtcReduc2InterEst"
        Colunas &= ",ICMSReducOpeInterAtcAliq3InterEst = ICMSReducOpeInterAtcAliq3InterEst"
        Colunas &= ",ICMSReducOpeInterAtcReduc3InterEst = ICMSReducOpeInterAtcReduc3InterEst"
        Colunas &= ",ICMSReducOpeInterAtcAliq4InterEst = ICMSReducOpeInterAtcAliq4InterEst"
        Colunas &= ",ICMSReducOpeInterAtcReduc4InterEst = ICMSReducOpeInterAtcReduc4InterEst"
        Colunas &= ",ICMSReducOpeInterAtcAliq5InterEst = ICMSReducOpeInterAtcAliq5InterEst"
        Colunas &= ",ICMSReducOpeInterAtcReduc5InterEst = ICMSReducOpeInterAtcReduc5InterEst"
        Colunas &= ",ICMSReducOpeInterAtcAliq6InterEst = ICMSReducOpeInterAtcAliq6InterEst"
        Colunas &= ",ICMSReducOpeInterAtcReduc6InterEst = ICMSReducOpeInterAtcReduc6InterEst"
        ' The unsuffixed InterEst entries, placed after the 0 and 2 blocks, as in the Difal
        ' section.
        Colunas &= ",SaidaCSTInterEst = SaidaCSTInterEst"
        Colunas &= ",SaidaCSTInterEst_cBenef = SaidaCSTInterEst_cBenef"
        Colunas &= ",CSTBenefEspSaidaInterEst = CSTBenefEspSaidaInterEst"
        Colunas &= ",CSTBenefEspSaidaInterEst_cBenef = CSTBenefEspSaidaInterEst_cBenef"
        Colunas &= ",SaidaICMSAliqFCPInterEst = SaidaICMSAliqFCPInterEst"
        Colunas &= ",SaidaICMSAliqReducaoBenefEspInterEst = SaidaICMSAliqReducaoBenefEspInterEst"
        Colunas &= ",SaidaLeiICMSFCPInterEst = SaidaLeiICMSFCPInterEst"
        Colunas &= ",SaidaLeiICMSInterEst = SaidaLeiICMSInterEst"
        Colunas &= ",LeiBenefEspSaidaInterEst = LeiBenefEspSaidaInterEst"
        ' The Var group follows the Ind and Atc layout, but its Aliq/Reduc pairs come only after
        ' the three RE entries.
        Colunas &= ",CargaLiquidaVarInterEst = CargaLiquidaVarInterEst"
        Colunas &= ",ICMSValorPautaOpeIntVarInterEst = ICMSValorPautaOpeIntVarInterEst"
        Colunas &= ",ArtigoVarInterEst = ArtigoVarInterEst"
        Colunas &= ",CSTVarrInterEst = CSTVarrInterEst"
        Colunas &= ",CSTBenefEspEntradaVarInterEst = CSTBenefEspEntradaVarInterEst"
        Colunas &= ",ICMSAliqOpeIntFCPVarInterEst = ICMSAliqOpeIntFCPVarInterEst"
        Colunas &= ",ICMSReducBenefEspEntradaVarInterEst = ICMSReducBenefEspEntradaVarInterEst"
        Colunas &= ",AliqBenefEspEntradaVarInterEst = AliqBenefEspEntradaVarInterEst"
        Colunas &= ",LeiICMSOpetIntFCPVarInterEst = LeiICMSOpetIntFCPVarInterEst"
        Colunas &= ",LeiICMSOpetIntVarInterEst = LeiICMSOpetIntVarInterEst"
        Colunas &= ",LeiBenefEspEntradaVarInterEst = LeiBenefEspEntradaVarInterEst"
        ' The RE entries sit between the Var group and its pairs, so moving them would shift the
        ' ordinals of all twelve Var pair columns.
        Colunas &= ",SaidaCSTREInterEst = SaidaCSTREInterEst"
        Colunas &= ",SaidaICMSAliqECFREInterEst = SaidaICMSAliqECFREInterEst"
        Colunas &= ",SaidaLeiICMSREInterEst = SaidaLeiICMSREInterEst"
        Colunas &= ",ICMSReducOpeInterVarAliq1InterEst = ICMSReducOpeInterVarAliq1InterEst"
        Colunas &= ",ICMSReducOpeInterVarReduc1InterEst = ICMSReducOpeInterVarReduc1InterEst"
        Colunas &= ",ICMSReducOpeInterVarAliq2InterEst = ICMSReducOpeInterVarAliq2InterEst"
        Colunas &= ",ICMSReducOpeInterVarReduc2InterEst = ICMSReducOpeInterVarReduc2InterEst"
        Colunas &= ",ICMSReducOpeInterVarAliq3InterEst = ICMSReducOpeInterVarAliq3InterEst"
        Colunas &= ",ICMSReducOpeInterVarReduc3InterEst = ICMSReducOpeInterVarReduc3InterEst"
        Colunas &= ",ICMSReducOpeInterVarAliq4InterEst = ICMSReducOpeInterVarAliq4InterEst"
        Colunas &= ",ICMSReducOpeInterVarReduc4InterEst = ICMSReducOpeInterVarReduc4InterEst"
        Colunas &= ",ICMSReducOpeInterVarAliq5InterEst = ICMSReducOpeInterVarAliq5InterEst"
        Colunas &= ",ICMSReducOpeInterVarReduc5InterEst = ICMSReducOpeInterVarReduc5InterEst"
        Colunas &= ",ICMSReducOpeInterVarAliq6InterEst = ICMSReducOpeInterVarAliq6InterEst"
        Colunas &= ",ICMSReducOpeInterVarReduc6InterEst = ICMSReducOpeInterVarReduc6InterEst"
        ' The Confaz and ICMSAliqOpeInterEst/ICMSReducOpeInterEst columns have no tag and no
        ' counterpart in the Difal section.
        Colunas &= ",ICMSAliqConfaz = ICMSAliqConfaz"
        Colunas &= ",ICMSReducOpeInterEst = ICMSReducOpeInterEst"
        Colunas &= ",ICMSAliqOpeInterEst = ICMSAliqOpeInterEst"
        Colunas &= ",LeiICMSConfaz = LeiICMSConfaz"
        Colunas &= ",LeiICMSOpeInterEst = LeiICMSOpeInterEst"
        Colunas &= ",IVAConfaz = IVAConfaz"
        Colunas &= ",IVAAjustadoConfaz = IVAAjustadoConfaz"
        Colunas &= ",IVAAjustadoImpConfaz = IVAAjustadoImpConfaz"
        ' Untagged Aliq/Reduc pairs 1 to 6 close the general section.
        Colunas &= ",ICMSReducOpeInterAliq1 = ICMSReducOpeInterAliq1"
        Colunas &= ",ICMSReducOpeInterReduc1 = ICMSReducOpeInterReduc1"
        Colunas &= ",ICMSReducOpeInterAliq2 = ICMSReducOpeInterAliq2"
        Colunas &= ",ICMSReducOpeInterReduc2 = ICMSReducOpeInterReduc2"
        Colunas &= ",ICMSReducOpeInterAliq3 = ICMSReducOpeInterAliq3"
        Colunas &= ",ICMSReducOpeInterReduc3 = ICMSReducOpeInterReduc3"
        Colunas &= ",ICMSReducOpeInterAliq4 = ICMSReducOpeInterAliq4"
        Colunas &= ",ICMSReducOpeInterReduc4 = ICMSReducOpeInterReduc4"
        Colunas &= ",ICMSReducOpeInterAliq5 = ICMSReducOpeInterAliq5"
        Colunas &= ",ICMSReducOpeInterReduc5 = ICMSReducOpeInterReduc5"
        Colunas &= ",ICMSReducOpeInterAliq6 = ICMSReducOpeInterAliq6"
        Colunas &= ",ICMSReducOpeInterReduc6 = ICMSReducOpeInterReduc6"

        '--------------------------------------------------
        'Campos Difal
        Colunas &= ",SaidaCST0 = SaidaCST0"
        ' The Difal section starts with SaidaCST0, appended just above. SaidaCSTECF0,
        ' SaidaICMSAliq0, SaidaICMSAliqReducao0, SaidaICMSAliqECF0 and
        ' SaidaICMSAliqConsFinalReducao0 appear here but have no InterEst copy above.
        Colunas &= ",SaidaCST0_cBenef = SaidaCST0_cBenef"
        Colunas &= ",CSTBenefEspSaida0 = CSTBenefEspSaida0"
        Colunas &= ",CSTBenefEspSaida0_cBenef = CSTBenefEspSaida0_cBenef"
        Colunas &= ",SaidaCSTECF0 = SaidaCSTECF0"
        Colunas &= ",SaidaCSTECF0_cBenef = SaidaCSTECF0_cBenef"
        Colunas &= ",SaidaICMSAliq0 = SaidaICMSAliq0"
        Colunas &= ",SaidaICMSAliqFCP0 = SaidaICMSAliqFCP0"
        Colunas &= ",SaidaICMSAliqReducao0 = SaidaICMSAliqReducao0"
        Colunas &= ",SaidaICMSAliqReducaoBenefEsp0 = SaidaICMSAliqReducaoBenefEsp0"
        Colunas &= ",SaidaICMSAliqECF0 = SaidaICMSAliqECF0"
        Colunas &= ",SaidaICMSAliqConsFinalReducao0 = SaidaICMSAliqConsFinalReducao0"
        Colunas &= ",AliqBenefEspSaida0 = AliqBenefEspSaida0"
        Colunas &= ",SaidaLeiICMSFCP0 = SaidaLeiICMSFCP0"
        Colunas &= ",SaidaLeiICMS0 = SaidaLeiICMS0"
        Colunas &= ",LeiBenefEspSaida0 = LeiBenefEspSaida0"

        ' The Ind group. CargaMediaInd, the IVA columns (including the 7-suffixed and Imp forms),
        ' ICMSAliqOpeInt, ICMSReducOpeInt and ICMSAliqFinalOpeInt appear only in this section.
        Colunas &= ",CargaMediaInd = CargaMediaInd"
        Colunas &= ",CargaLiquidaInd = CargaLiquidaInd"
        Colunas &= ",ICMSValorPautaOpeInt = ICMSValorPautaOpeInt"
        Colunas &= ",IVAOpeInt = IVAOpeInt"
        Colunas &= ",IVAReduzidoOpeInt = IVAReduzidoOpeInt"
        Colunas &= ",IVAAjustado = IVAAjustado"
        Colunas &= ",IVAReduzidoAjustado = IVAReduzidoAjustado"
        Colunas &= ",IVAAjustado7 = IVAAjustado7"
        Colunas &= ",IVAReduzidoAjustado7 = IVAReduzidoAjustado7"
        Colunas &= ",IVAAjustadoImp = IVAAjustadoImp"
        Colunas &= ",IVAReduzidoImp = IVAReduzidoImp"
        Colunas &= ",Artigo = Artigo"
        Colunas &= ",CSTInd = CSTInd"
        Colunas &= ",CSTBenefEspEntradaInd = CSTBenefEspEntradaInd"
        Colunas &= ",ICMSAliqOpeInt = ICMSAliqOpeInt"
        Colunas &= ",ICMSAliqOpeIntFCP = ICMSAliqOpeIntFCP"
        Colunas &= ",ICMSReducOpeInt = ICMSReducOpeInt"
        Colunas &= ",ICMSReducBenefEspEntradaInd = ICMSReducBenefEspEntradaInd"
        Colunas &= ",ICMSAliqFinalOpeInt = ICMSAliqFinalOpeInt"
        Colunas &= ",AliqBenefEspEntradaInd = AliqBenefEspEntradaInd"
        Colunas &= ",LeiICMSOpetIntFCP = LeiICMSOpetIntFCP"
        Colunas &= ",LeiICMSOpetInt = LeiICMSOpetInt"
        Colunas &= ",LeiBenefEspEntradaInd = LeiBenefEspEntradaInd"
        ' The suffix 2 block matches the suffix 0 block column for column, in the same order.
        Colunas &= ",SaidaCST2 = SaidaCST2"
        Colunas &= ",SaidaCST2_cBenef = SaidaCST2_cBenef"
        Colunas &= ",CSTBenefEspSaida2 = CSTBenefEspSaida2"
        Colunas &= ",CSTBenefEspSaida2_cBenef = CSTBenefEspSaida2_cBenef"
        Colunas &= ",SaidaCSTECF2 = SaidaCSTECF2"
        Colunas &= ",SaidaCSTECF2_cBenef = SaidaCSTECF2_cBenef"
        Colunas &= ",SaidaICMSAliq2 = SaidaICMSAliq2"
        Colunas &= ",SaidaICMSAliqFCP2 = SaidaICMSAliqFCP2"
        Colunas &= ",SaidaICMSAliqReducao2 = SaidaICMSAliqReducao2"
        Colunas &= ",SaidaICMSAliqReducaoBenefEsp2 = SaidaICMSAliqReducaoBenefEsp2"
        Colunas &= ",SaidaICMSAliqECF2 = SaidaICMSAliqECF2"
        Colunas &= ",SaidaICMSAliqConsFinalReducao2 = SaidaICMSAliqConsFinalReducao2"
        Colunas &= ",AliqBenefEspSaida2 = AliqBenefEspSaida2"
        Colunas &= ",SaidaLeiICMSFCP2 = SaidaLeiICMSFCP2"
        Colunas &= ",SaidaLeiICMS2 = SaidaLeiICMS2"
        Colunas &= ",LeiBenefEspSaida2 = LeiBenefEspSaida2"
        ' The Atc group follows the Ind layout with the Atc tag, except that its second IVA column
        ' is IVAReduzidoAtc where Ind has IVAReduzidoOpeInt.
        Colunas &= ",CargaMediaAtc = CargaMediaAtc"
        Colunas &= ",CargaLiquidaAtc = CargaLiquidaAtc"
        Colunas &= ",ICMSValorPautaOpeIntAtc = ICMSValorPautaOpeIntAtc"
        Colunas &= ",IVAOpeIntAtc = IVAOpeIntAtc"
        Colunas &= ",IVAReduzidoAtc = IVAReduzidoAtc"
        Colunas &= ",IVAAjustadoAtc = IVAAjustadoAtc"
        Colunas &= ",IVAReduzidoAjustadoAtc = IVAReduzidoAjustadoAtc"
        Colunas &= ",IVAAjustadoAtc7 = IVAAjustadoAtc7"
        Colunas &= ",IVAReduzidoAjustadoAtc7 = IVAReduzidoAjustadoAtc7"
        Colunas &= ",IVAAjustadoImpAtc = IVAAjustadoImpAtc"
        Colunas &= ",IVAReduzidoImpAtc = IVAReduzidoImpAtc"
        Colunas &= ",ArtigoAtc = ArtigoAtc"
        Colunas &= ",CSTAtc = CSTAtc"
        Colunas &= ",CSTBenefEspEntradaAtc = CSTBenefEspEntradaAtc"
        Colunas &= ",ICMSAliqOpeIntAtc = ICMSAliqOpeIntAtc"
        Colunas &= ",ICMSAliqOpeIntFCPAtc = ICMSAliqOpeIntFCPAtc"
        Colunas &= ",ICMSReducOpeIntAtc = ICMSReducOpeIntAtc"
        Colunas &= ",ICMSReducBenefEspEntradaAtc = ICMSReducBenefEspEntradaAtc"
        Colunas &= ",ICMSAliqFinalOpeIntAtc = ICMSAliqFinalOpeIntAtc"
        Colunas &= ",AliqBenefEspEntradaAtc = AliqBenefEspEntradaAtc"
        Colunas &= ",LeiICMSOpetIntFCPAtc = LeiICMSOpetIntFCPAtc"
        Colunas &= ",LeiICMSOpetIntAtc = LeiICMSOpetIntAtc"
        Colunas &= ",LeiBenefEspEntradaAtc = LeiBenefEspEntradaAtc"
        ' The unsuffixed block has the same sixteen columns as the 0 and 2 blocks, in the same
        ' order.
        Colunas &= ",SaidaCST = SaidaCST"
        Colunas &= ",SaidaCST_cBenef = SaidaCST_cBenef"
        Colunas &= ",CSTBenefEspSaida = CSTBenefEspSaida"
        Colunas &= ",CSTBenefEspSaida_cBenef = CSTBenefEspSaida_cBenef"
        Colunas &= ",SaidaCSTECF = SaidaCSTECF"
        Colunas &= ",SaidaCSTECF_cBenef = SaidaCSTECF_cBenef"
        Colunas &= ",SaidaICMSAliq = SaidaICMSAliq"
        Colunas &= ",SaidaICMSAliqFCP = SaidaICMSAliqFCP"
        Colunas &= ",SaidaICMSAliqReducao = SaidaICMSAliqReducao"
        Colunas &= ",SaidaICMSAliqReducaoBenefEsp = SaidaICMSAliqReducaoBenefEsp"
        Colunas &= ",SaidaICMSAliqECF = SaidaICMSAliqECF"
        Colunas &= ",SaidaICMSAliqConsFinalReducao = SaidaICMSAliqConsFinalReducao"
        Colunas &= ",AliqBenefEspSaida = AliqBenefEspSaida"
        Colunas &= ",SaidaLeiICMSFCP = SaidaLeiICMSFCP"
        Colunas &= ",SaidaLeiICMS = SaidaLeiICMS"
        Colunas &= ",LeiBenefEspSaida = LeiBenefEspSaida"
        ' The Var group follows the Atc layout name for name, with Var in place of Atc.
        Colunas &= ",CargaMediaVar = CargaMediaVar"
        Colunas &= ",CargaLiquidaVar = CargaLiquidaVar"
        Colunas &= ",ICMSValorPautaOpeIntVar = ICMSValorPautaOpeIntVar"
        Colunas &= ",IVAOpeIntVar = IVAOpeIntVar"
        Colunas &= ",IVAReduzidoVar = IVAReduzidoVar"
        Colunas &= ",IVAAjustadoVar = IVAAjustadoVar"
        Colunas &= ",IVAReduzidoAjustadoVar = IVAReduzidoAjustadoVar"
        Colunas &= ",IVAAjustadoVar7 = IVAAjustadoVar7"
        Colunas &= ",IVAReduzidoAjustadoVar7 = IVAReduzidoAjustadoVar7"
        Colunas &= ",IVAAjustadoImpVar = IVAAjustadoImpVar"
        Colunas &= ",IVAReduzidoImpVar = IVAReduzidoImpVar"
        Colunas &= ",ArtigoVar = ArtigoVar"
        Colunas &= ",CSTVar = CSTVar"
        Colunas &= ",CSTBenefEspEntradaVar = CSTBenefEspEntradaVar"
        Colunas &= ",ICMSAliqOpeIntVar = ICMSAliqOpeIntVar"
        Colunas &= ",ICMSAliqOpeIntFCPVar = ICMSAliqOpeIntFCPVar"
        Colunas &= ",ICMSReducOpeIntVar = ICMSReducOpeIntVar"
        Colunas &= ",ICMSReducBenefEspEntradaVar = ICMSReducBenefEspEntradaVar"
        Colunas &= ",ICMSAliqFinalOpeIntVar = ICMSAliqFinalOpeIntVar"
        Colunas &= ",AliqBenefEspEntradaVar = AliqBenefEspEntradaVar"
        Colunas &= ",LeiICMSOpetIntFCPVar = LeiICMSOpetIntFCPVar"
        Colunas &= ",LeiICMSOpetIntVar = LeiICMSOpetIntVar"
        Colunas &= ",LeiBenefEspEntradaVar = LeiBenefEspEntradaVar"
        ' The RE entries close the list. No comma follows the last one, so the caller's FROM text
        ' must start with a space or a line break.
        Colunas &= ",SaidaCSTRE = SaidaCSTRE"
        Colunas &= ",SaidaICMSAliqECFRE = SaidaICMSAliqECFRE"
        Colunas &= ",SaidaLeiICMSRE = SaidaLeiICMSRE"

        ' The string is rebuilt on every call; nothing is cached between calls.
        Return Colunas

    End Function

    ''' <summary>
    ''' The federal counterpart, with the same TOP handling and the same leading-comma rule. Its
    ''' columns cover IPI, PIS and COFINS, and UF, OBS and the segment and protocol columns are
    ''' absent. Because the two column lists differ, the two results cannot be read with the same
    ''' column ordinals.
    ''' </summary>
    Public Function MontaColunasSelectSQLProdutosFederal(Optional ByVal TOP As String = "") As String

        Dim s As String = ""

        ' As in the state list, the optional TOP follows this keyword, with a double space that
        ' SQL Server ignores.
        s = "SELECT "
        If TOP.Trim.Length <> 0 Then
            ' Val turns TOP into a number, so '20' gives TOP 20 and non-numeric text gives TOP 0,
            ' which returns no rows.
            s &= " TOP " & Val(TOP)
        End If

        '--------------------------------------------------
        'Campos gerais
        s &= " f.Produto"
        ' f.Produto, just above, is the only entry without a leading comma and must stay first.
        ' VigenciaInicioPK again returns the start date a second time under its own name.
        s &= ",VigenciaInicioPK = VigenciaInicio"
        ' A literal, so every federal row also starts with FlagSalvar set to 'N'.
        s &= ",FlagSalvar = 'N'"
        s &= ",VigenciaInicio"
        s &= ",VigenciaFinal"
        ' The bare names from here to UnidPISCOFINS return each column under its own name, the
        ' same as the Name = Name form used after them.
        s &= ",IPI"
        s &= ",cEnq"
        s &= ",ValorIPIPauta"
        s &= ",IndicadorApuracaoIPI"
        ' The LReal and LPres columns come in parallel for PIS and for COFINS, each with a Valor
        ' and a Monofasico entry.
        s &= ",LRealPISValor"
        s &= ",LRealPISMonofasico"
        s &= ",LPresPISValor"
        s &= ",LPresPISMonofasico"
        s &= ",LRealCOFINSValor"
        s &= ",LRealCOFINSMonofasico"
        s &= ",LPresCOFINSValor"
        s &= ",LPresCOFINSMonofasico"
        s &= ",UnidPISCOFINS"
        ' The suffix 0 block has twenty columns: the IPI CST and law, then PIS and COFINS side by
        ' side (NatRec, Saida CST and its LP variant, LReal Saida rate, LPres rate), then
        ' CSTPIS/CSTCOFINS with their LP variants and LReal rates, then the two law columns.
        s &= ",CSTIpi0 = CSTIpi0"
        s &= ",LeiIPI0 = LeiIPI0"
        ' The spaces and tabs padding these alias entries are whitespace inside the SQL text and
        ' do not change the result.
        s &= ",NatRecPIS0         = NatRecPIS0"
        s &= ",CSTPISSaida0      = CSTPISSaida0"
        s &= ",CSTPISSaidaLP0     = CSTPISSaidaLP0"
        s &= ",LRealPISAliqSaida0 = LRealPISAliqSaida0"
        s &= ",LPresPISAliq0      = LPresPISAliq0"
        s &= ",NatRecCOFINS0          = NatRecCOFINS0"
        s &= ",CSTCOFINSSaida0	    = CSTCOFINSSaida0"
        s &= ",CSTCOFINSSaidaLP0	    = CSTCOFINSSaidaLP0"
        s &= ",LRealCOFINSAliqSaida0  = LRealCOFINSAliqSaida0"
        s &= ",LPresCOFINSAliq0 = LPresCOFINSAliq0"
        s &= ",CSTPIS0		= CSTPIS0"
        s &= ",CSTPISLP0		= CSTPISLP0"
        s &= ",LRealPISAliq0  = LRealPISAliq0"
        s &= ",CSTCOFINS0	      = CSTCOFINS0"
        s &= ",CSTCOFINSLP0	  = CSTCOFINSLP0"
        s &= ",LRealCOFINSAliq0 = LRealCOFINSAliq0"
        s &= ",LeiPIS0 = LeiPIS0"
        s &= ",LeiCOFINS0 = LeiCOFINS0"
        ' The suffix 2 block repeats the same twenty columns in the same order, with 2 in place of
        ' 0.
        s &= ",CSTIpi2 = CSTIpi2"
        s &= ",LeiIPI2 = LeiIPI2"
        s &= ",NatRecPIS2         = NatRecPIS2"
        s &= ",CSTPISSaida2       = CSTPISSaida2"
        s &= ",CSTPISSaidaLP2     = CSTPISSaidaLP2"
        s &= ",LRealPISAliqSaida2 = LRealPISAliqSaida2"
        s &= ",LPresPISAliq2  = LPresPISAliq2"
        s &= ",NatRecCOFINS2          = NatRecCOFINS2"
        s &= ",CSTCOFINSSaida2	    = CSTCOFINSSaida2"
        s &= ",CSTCOFINSSaidaLP2	    = CSTCOFINSSaidaLP2"
        s &= ",LRealCOFINSAliqSaida2  = LRealCOFINSAliqSaida2"
        s &= ",LPresCOFINSAliq2 = LPresCOFINSAliq2"
        s &= ",CSTPIS2		= CSTPIS2"
        s &= ",CSTPISLP2		= CSTPISLP2"
        s &= ",LRealPISAliq2  = LRealPISAliq2"
        s &= ",CSTCOFINS2	      = CSTCOFINS2"
        s &= ",CSTCOFINSLP2	      = CSTCOFINSLP2"
        s &= ",LRealCOFINSAliq2 = LRealCOFINSAliq2"
        s &= ",LeiPIS2 = LeiPIS2"
        s &= ",LeiCOFINS2 = LeiCOFINS2"
        ' The unsuffixed block repeats the same twenty columns once more, in the same order.
        s &= ",CSTIpi = CSTIpi"
        s &= ",LeiIPI = LeiIPI"
        s &= ",NatRecPIS         = NatRecPIS"
        s &= ",CSTPISSaida       = CSTPISSaida"
        s &= ",CSTPISSaidaLP     = CSTPISSaidaLP"
        s &= ",LRealPISAliqSaida = LRealPISAliqSaida"
        s &= ",LPresPISAliq  = LPresPISAliq"
        s &= ",NatRecCOFINS          = NatRecCOFINS"
        s &= ",CSTCOFINSSaida	    = CSTCOFINSSaida"
        s &= ",CSTCOFINSSaidaLP	= CSTCOFINSSaidaLP"
        s &= ",LRealCOFINSAliqSaida  = LRealCOFINSAliqSaida"
        s &= ",LPresCOFINSAliq = LPresCOFINSAliq"
        s &= ",CSTPIS		= CSTPIS"
        s &= ",CSTPISLP	= CSTPISLP"
        s &= ",LRealPISAliq  = LRealPISAliq"
        s &= ",CSTCOFINS	      = CSTCOFINS"
        s &= ",CSTCOFINSLP	   = CSTCOFINSLP"
        s &= ",LRealCOFINSAliq = LRealCOFINSAliq"
        s &= ",LeiPIS = LeiPIS"
        s &= ",LeiCOFINS = LeiCOFINS"
        ' FlagProducao comes last here but fifth in the state list, so its ordinal differs between
        ' the two results.
        s &= ",FlagProducao"

        ' The string has no trailing comma or space, so the caller's appended FROM text must begin
        ' with whitespace.
        Return s

    End Function

End Class
