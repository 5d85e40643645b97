' Shows or hides the tax columns of a product-matrix grid according to seven checkboxes, and
' paints each column in the colors of the checkbox that governs it. The partial class
' MatrizProdutos does all of this in one method that makes two passes over the same column names.
' The first pass copies each checkbox's Checked into Visible. The second puts on each column a
' DefaultCellStyle built from that checkbox's BackColor and ForeColor. The only state touched is
' the grid's column collection, and where a column name appears in two groups, the later
' assignment decides its final visibility and color.
Imports System.Windows.Forms

Partial Public Class MatrizProdutos

    ''' <summary>
    ''' Reads only Checked, BackColor and ForeColor of the checkboxes and never reassigns a
    ''' parameter, so the caller's variables still point at the same controls afterwards; every
    ''' change lands on the columns of DataGridView1. Nothing here subscribes to the checkboxes, so
    ''' the grid reflects their state only as of this call. After a checkbox is ticked or recolored,
    ''' the method has to be called again for the grid to follow. The grid and all seven checkboxes
    ''' must be non-Nothing, since each is dereferenced without a check.
    ''' </summary>
    Public Sub AtivarColunasGrid(ByRef DataGridView1 As DataGridView,
                                 ByRef chkInter As CheckBox,
                                 ByRef chkIndustria As CheckBox,
                                 ByRef chkAtacado As CheckBox,
                                 ByRef chkVarejo As CheckBox,
                                 ByRef chkIndustriaInter As CheckBox,
                                 ByRef chkVarejoInter As CheckBox,
                                 ByRef chkAtacadoInter As CheckBox)

        ' A grid that has not yet received its columns has nothing to hide or color, and this exit
        ' keeps the first lookup below from failing. The guard covers only that empty case. Once
        ' any column exists, every name used below must exist too: a name the grid lacks yields
        ' Nothing, and setting Visible or DefaultCellStyle on it throws. In that case the columns
        ' handled before the failing line keep their new settings and the rest are left as they
        ' were.
        If DataGridView1.Columns.Count = 0 Then Exit Sub
        ' Visibility pass. Each column mirrors Checked, so with chkInter ticked this block sets
        ' Visible = True on its twenty-one columns, and unticked it sets False on all of them. The
        ' group therefore moves together, apart from the one column that a later block overrides.
        DataGridView1.Columns("ICMSAliqConfaz").Visible = chkInter.Checked
        DataGridView1.Columns("IVAConfaz").Visible = chkInter.Checked
        DataGridView1.Columns("IVAAjustadoConfaz").Visible = chkInter.Checked
        DataGridView1.Columns("IVAAjustadoImpConfaz").Visible = chkInter.Checked
        DataGridView1.Columns("LeiICMSConfaz").Visible = chkInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterEst").Visible = chkInter.Checked
        DataGridView1.Columns("ICMSAliqOpeInterEst").Visible = chkInter.Checked
        ' LeiBenefEspSaidaInterEst is set again in the chkVarejoInter block, and that later line
        ' wins. For example, with chkInter ticked and chkVarejoInter unticked, this line shows the
        ' column and the later one hides it, so it ends hidden. After the call it is visible
        ' exactly when chkVarejoInter is ticked, whatever chkInter says. Moving either block
        ' changes which checkbox controls it.
        DataGridView1.Columns("LeiBenefEspSaidaInterEst").Visible = chkInter.Checked
        DataGridView1.Columns("LeiICMSOpeInterEst").Visible = chkInter.Checked
        ' Six numbered Aliq/Reduc pairs, 1 to 6, follow and are shown or hidden with the rest of
        ' the group. The same six-pair pattern recurs in each InterEst group below, with Ind, Var
        ' or Atc inserted after ICMSReducOpeInter. Adding a seventh pair means adding its line
        ' here and its line in the style pass.
        DataGridView1.Columns("ICMSReducOpeInterAliq1").Visible = chkInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterReduc1").Visible = chkInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterAliq2").Visible = chkInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterReduc2").Visible = chkInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterAliq3").Visible = chkInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterReduc3").Visible = chkInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterAliq4").Visible = chkInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterReduc4").Visible = chkInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterAliq5").Visible = chkInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterReduc5").Visible = chkInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterAliq6").Visible = chkInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterReduc6").Visible = chkInter.Checked

        ' Columns ending in InterEst whose names carry a 0 or Ind follow chkIndustriaInter,
        ' independently of chkInter. Ticking this box shows these thirty-one columns even while
        ' the chkInter group stays hidden, and the reverse holds too. The InterEst groups are not
        ' copies of the plain groups: they have CargaLiquida but no CargaMedia, and no IVA
        ' columns. Among the InterEst-named sets, only the chkInter group holds IVA columns.
        DataGridView1.Columns("SaidaCST0InterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("CSTBenefEspSaida0InterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("SaidaICMSAliqFCP0InterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("SaidaICMSAliqReducaoBenefEsp0InterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("AliqBenefEspSaida0InterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("SaidaLeiICMSFCP0InterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("SaidaLeiICMS0InterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("LeiBenefEspSaida0InterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("CargaLiquidaIndInterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("ICMSValorPautaOpeIntInterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("ArtigoInterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("CSTIndInterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("CSTBenefEspEntradaIndInterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("ICMSAliqOpeIntFCPInterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("ICMSReducBenefEspEntradaIndInterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("AliqBenefEspEntradaIndInterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("LeiICMSOpetIntFCPInterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("LeiICMSOpetIntInterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("LeiBenefEspEntradaIndInterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterIndAliq1InterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterIndReduc1InterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterIndAliq2InterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterIndReduc2InterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterIndAliq3InterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterIndReduc3InterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterIndAliq4InterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterIndReduc4InterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterIndAliq5InterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterIndReduc5InterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterIndAliq6InterEst").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterIndReduc6InterEst").Visible = chkIndustriaInter.Checked


        ' Columns with the digit 0 in the name follow chkIndustria. The same naming scheme maps
        ' the other plain groups: the digit 2 or the Atc marker goes with chkAtacado, and names
        ' with no digit or with Var go with chkVarejo. A new column has to be placed in the block
        ' of its checkbox both here and in the style pass. Otherwise it keeps whatever visibility
        ' and color it had before the call.
        DataGridView1.Columns("SaidaCST0").Visible = chkIndustria.Checked
        DataGridView1.Columns("SaidaICMSAliq0").Visible = chkIndustria.Checked
        DataGridView1.Columns("SaidaICMSAliqFCP0").Visible = chkIndustria.Checked
        DataGridView1.Columns("SaidaICMSAliqReducao0").Visible = chkIndustria.Checked
        DataGridView1.Columns("SaidaICMSAliqReducaoBenefEsp0").Visible = chkIndustria.Checked
        DataGridView1.Columns("SaidaICMSAliqECF0").Visible = chkIndustria.Checked
        DataGridView1.Columns("SaidaLeiICMSFCP0").Visible = chkIndustria.Checked
        DataGridView1.Columns("SaidaLeiICMS0").Visible = chkIndustria.Checked
        DataGridView1.Columns("CSTBenefEspSaida0").Visible = chkIndustria.Checked
        DataGridView1.Columns("SaidaCSTECF0").Visible = chkIndustria.Checked
        DataGridView1.Columns("AliqBenefEspSaida0").Visible = chkIndustria.Checked
        DataGridView1.Columns("LeiBenefEspSaida0").Visible = chkIndustria.Checked

        ' The entry-side and IVA columns of this group are driven by the same chkIndustria as the
        ' Saida columns above, so the method never splits the two halves of the group. They are
        ' marked by Ind, by no marker at all (IVAOpeInt, Artigo), or by a trailing 7.
        DataGridView1.Columns("IVAOpeInt").Visible = chkIndustria.Checked
        DataGridView1.Columns("ICMSValorPautaOpeInt").Visible = chkIndustria.Checked
        DataGridView1.Columns("IVAAjustado").Visible = chkIndustria.Checked
        DataGridView1.Columns("IVAAjustadoImp").Visible = chkIndustria.Checked
        DataGridView1.Columns("Artigo").Visible = chkIndustria.Checked
        DataGridView1.Columns("CSTInd").Visible = chkIndustria.Checked
        DataGridView1.Columns("ICMSAliqOpeInt").Visible = chkIndustria.Checked
        DataGridView1.Columns("ICMSAliqOpeIntFCP").Visible = chkIndustria.Checked
        DataGridView1.Columns("ICMSReducOpeInt").Visible = chkIndustria.Checked
        DataGridView1.Columns("ICMSReducBenefEspEntradaInd").Visible = chkIndustria.Checked
        DataGridView1.Columns("ICMSAliqFinalOpeInt").Visible = chkIndustria.Checked
        DataGridView1.Columns("LeiICMSOpetIntFCP").Visible = chkIndustria.Checked
        DataGridView1.Columns("LeiICMSOpetInt").Visible = chkIndustria.Checked
        DataGridView1.Columns("CSTBenefEspEntradaInd").Visible = chkIndustria.Checked
        DataGridView1.Columns("AliqBenefEspEntradaInd").Visible = chkIndustria.Checked
        DataGridView1.Columns("LeiBenefEspEntradaInd").Visible = chkIndustria.Checked
        DataGridView1.Columns("SaidaICMSAliqConsFinalReducao0").Visible = chkIndustria.Checked
        ' CargaMediaInd and CargaLiquidaInd have counterparts with Var and Atc in the other plain
        ' groups. Only CargaLiquida has InterEst counterparts.
        DataGridView1.Columns("CargaMediaInd").Visible = chkIndustria.Checked
        DataGridView1.Columns("CargaLiquidaInd").Visible = chkIndustria.Checked
        DataGridView1.Columns("IVAReduzidoOpeInt").Visible = chkIndustria.Checked
        DataGridView1.Columns("IVAReduzidoAjustado").Visible = chkIndustria.Checked
        DataGridView1.Columns("IVAReduzidoImp").Visible = chkIndustria.Checked
        DataGridView1.Columns("IVAAjustado7").Visible = chkIndustria.Checked
        DataGridView1.Columns("IVAReduzidoAjustado7").Visible = chkIndustria.Checked

        ' chkVarejo group, whose output columns carry no digit, such as SaidaCST, SaidaICMSAliq
        ' and SaidaLeiICMS. Unlike the 0 and 2 groups, this group also holds columns with an RE
        ' marker (SaidaCSTRE, SaidaICMSAliqECFRE, SaidaLeiICMSRE). Those have counterparts only in
        ' the chkVarejoInter group.
        DataGridView1.Columns("SaidaCST").Visible = chkVarejo.Checked
        DataGridView1.Columns("CSTBenefEspSaida").Visible = chkVarejo.Checked
        DataGridView1.Columns("SaidaCSTECF").Visible = chkVarejo.Checked
        DataGridView1.Columns("SaidaICMSAliq").Visible = chkVarejo.Checked

        DataGridView1.Columns("SaidaICMSAliqFCP").Visible = chkVarejo.Checked
        DataGridView1.Columns("SaidaICMSAliqReducao").Visible = chkVarejo.Checked
        DataGridView1.Columns("SaidaICMSAliqReducaoBenefEsp").Visible = chkVarejo.Checked
        DataGridView1.Columns("SaidaICMSAliqECF").Visible = chkVarejo.Checked
        DataGridView1.Columns("AliqBenefEspSaida").Visible = chkVarejo.Checked
        DataGridView1.Columns("SaidaLeiICMSFCP").Visible = chkVarejo.Checked
        DataGridView1.Columns("SaidaLeiICMS").Visible = chkVarejo.Checked
        DataGridView1.Columns("LeiBenefEspSaida").Visible = chkVarejo.Checked

        ' The entry and IVA part of the chkVarejo group uses the Var marker, either at the end or
        ' before a trailing 7, as in IVAAjustadoVar7.
        DataGridView1.Columns("IVAOpeIntVar").Visible = chkVarejo.Checked
        DataGridView1.Columns("ICMSValorPautaOpeIntVar").Visible = chkVarejo.Checked
        DataGridView1.Columns("IVAAjustadoVar").Visible = chkVarejo.Checked
        DataGridView1.Columns("IVAAjustadoImpVar").Visible = chkVarejo.Checked
        DataGridView1.Columns("ArtigoVar").Visible = chkVarejo.Checked
        DataGridView1.Columns("SaidaCSTRE").Visible = chkVarejo.Checked
        DataGridView1.Columns("SaidaICMSAliqECFRE").Visible = chkVarejo.Checked
        DataGridView1.Columns("SaidaLeiICMSRE").Visible = chkVarejo.Checked
        DataGridView1.Columns("CSTVar").Visible = chkVarejo.Checked
        DataGridView1.Columns("CSTBenefEspEntradaVar").Visible = chkVarejo.Checked
        DataGridView1.Columns("ICMSAliqOpeIntVar").Visible = chkVarejo.Checked
        DataGridView1.Columns("ICMSAliqOpeIntFCPVar").Visible = chkVarejo.Checked
        DataGridView1.Columns("ICMSReducOpeIntVar").Visible = chkVarejo.Checked
        DataGridView1.Columns("ICMSReducBenefEspEntradaVar").Visible = chkVarejo.Checked
        DataGridView1.Columns("ICMSAliqFinalOpeIntVar").Visible = chkVarejo.Checked
        DataGridView1.Columns("AliqBenefEspEntradaVar").Visible = chkVarejo.Checked
        DataGridView1.Columns("LeiICMSOpetIntFCPVar").Visible = chkVarejo.Checked
        DataGridView1.Columns("LeiICMSOpetIntVar").Visible = chkVarejo.Checked
        DataGridView1.Columns("LeiBenefEspEntradaVar").Visible = chkVarejo.Checked
        DataGridView1.Columns("SaidaICMSAliqConsFinalReducao").Visible = chkVarejo.Checked
        DataGridView1.Columns("CargaMediaVar").Visible = chkVarejo.Checked
        DataGridView1.Columns("CargaLiquidaVar").Visible = chkVarejo.Checked
        DataGridView1.Columns("IVAReduzidoVar").Visible = chkVarejo.Checked
        DataGridView1.Columns("IVAReduzidoAjustadoVar").Visible = chkVarejo.Checked
        DataGridView1.Columns("IVAReduzidoImpVar").Visible = chkVarejo.Checked
        DataGridView1.Columns("IVAAjustadoVar7").Visible = chkVarejo.Checked
        DataGridView1.Columns("IVAReduzidoAjustadoVar7").Visible = chkVarejo.Checked

        ' chkVarejoInter group: thirty-three columns ending in InterEst, with no digit or with
        ' Var. It is the only InterEst group that carries the RE columns.
        DataGridView1.Columns("SaidaCSTInterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("CSTBenefEspSaidaInterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("SaidaICMSAliqFCPInterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("SaidaICMSAliqReducaoBenefEspInterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("SaidaLeiICMSFCPInterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("SaidaLeiICMSInterEst").Visible = chkVarejoInter.Checked
        ' This is the last write of LeiBenefEspSaidaInterEst's Visible in the method, so this
        ' checkbox, not chkInter, decides whether that column shows.
        DataGridView1.Columns("LeiBenefEspSaidaInterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("SaidaCSTREInterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("SaidaICMSAliqECFREInterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("SaidaLeiICMSREInterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("CargaLiquidaVarInterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("ICMSValorPautaOpeIntVarInterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("ArtigoVarInterEst").Visible = chkVarejoInter.Checked
        ' The string must match the column's Name in the grid, including its double r. This name
        ' also appears in the style pass, so changing it in one place alone makes that lookup
        ' return Nothing and the call fail.
        DataGridView1.Columns("CSTVarrInterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("CSTBenefEspEntradaVarInterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("ICMSAliqOpeIntFCPVarInterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("ICMSReducBenefEspEntradaVarInterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("AliqBenefEspEntradaVarInterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("LeiICMSOpetIntFCPVarInterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("LeiICMSOpetIntVarInterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("LeiBenefEspEntradaVarInterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterVarAliq1InterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterVarReduc1InterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterVarAliq2InterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterVarReduc2InterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterVarAliq3InterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterVarReduc3InterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterVarAliq4InterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterVarReduc4InterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterVarAliq5InterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterVarReduc5InterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterVarAliq6InterEst").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterVarReduc6InterEst").Visible = chkVarejoInter.Checked

        ' chkAtacado group. It lists the same kinds of columns as the chkIndustria group, in the
        ' same order, with 2 or Atc in place of 0 or Ind, so comparing the two blocks shows
        ' whether a sibling is missing. For example, with chkIndustria ticked and chkAtacado
        ' unticked, SaidaCST0 ends visible and SaidaCST2 hidden.
        DataGridView1.Columns("SaidaCST2").Visible = chkAtacado.Checked
        DataGridView1.Columns("SaidaICMSAliq2").Visible = chkAtacado.Checked
        DataGridView1.Columns("SaidaICMSAliqFCP2").Visible = chkAtacado.Checked
        DataGridView1.Columns("SaidaICMSAliqReducao2").Visible = chkAtacado.Checked
        DataGridView1.Columns("SaidaICMSAliqReducaoBenefEsp2").Visible = chkAtacado.Checked
        DataGridView1.Columns("SaidaICMSAliqECF2").Visible = chkAtacado.Checked
        DataGridView1.Columns("SaidaLeiICMSFCP2").Visible = chkAtacado.Checked
        DataGridView1.Columns("SaidaLeiICMS2").Visible = chkAtacado.Checked
        DataGridView1.Columns("CSTBenefEspSaida2").Visible = chkAtacado.Checked
        DataGridView1.Columns("SaidaCSTECF2").Visible = chkAtacado.Checked
        DataGridView1.Columns("AliqBenefEspSaida2").Visible = chkAtacado.Checked
        DataGridView1.Columns("LeiBenefEspSaida2").Visible = chkAtacado.Checked

        DataGridView1.Columns("IVAOpeIntAtc").Visible = chkAtacado.Checked
        DataGridView1.Columns("ICMSValorPautaOpeIntAtc").Visible = chkAtacado.Checked
        DataGridView1.Columns("IVAAjustadoAtc").Visible = chkAtacado.Checked
        DataGridView1.Columns("IVAAjustadoImpAtc").Visible = chkAtacado.Checked
        DataGridView1.Columns("ArtigoAtc").Visible = chkAtacado.Checked
        DataGridView1.Columns("CSTAtc").Visible = chkAtacado.Checked
        DataGridView1.Columns("ICMSAliqOpeIntAtc").Visible = chkAtacado.Checked
        DataGridView1.Columns("ICMSAliqOpeIntFCPAtc").Visible = chkAtacado.Checked
        DataGridView1.Columns("ICMSReducOpeIntAtc").Visible = chkAtacado.Checked
        DataGridView1.Columns("ICMSReducBenefEspEntradaAtc").Visible = chkAtacado.Checked
        DataGridView1.Columns("ICMSAliqFinalOpeIntAtc").Visible = chkAtacado.Checked
        DataGridView1.Columns("LeiICMSOpetIntFCPAtc").Visible = chkAtacado.Checked
        DataGridView1.Columns("LeiICMSOpetIntAtc").Visible = chkAtacado.Checked
        DataGridView1.Columns("CSTBenefEspEntradaAtc").Visible = chkAtacado.Checked
        DataGridView1.Columns("AliqBenefEspEntradaAtc").Visible = chkAtacado.Checked
        DataGridView1.Columns("LeiBenefEspEntradaAtc").Visible = chkAtacado.Checked
        DataGridView1.Columns("SaidaICMSAliqConsFinalReducao2").Visible = chkAtacado.Checked
        DataGridView1.Columns("CargaMediaAtc").Visible = chkAtacado.Checked
        DataGridView1.Columns("CargaLiquidaAtc").Visible = chkAtacado.Checked
        DataGridView1.Columns("IVAReduzidoAtc").Visible = chkAtacado.Checked
        DataGridView1.Columns("IVAReduzidoAjustadoAtc").Visible = chkAtacado.Checked
        DataGridView1.Columns("IVAReduzidoImpAtc").Visible = chkAtacado.Checked
        DataGridView1.Columns("IVAAjustadoAtc7").Visible = chkAtacado.Checked
        DataGridView1.Columns("IVAReduzidoAjustadoAtc7").Visible = chkAtacado.Checked

        ' chkAtacadoInter group: thirty-one columns ending in InterEst with 2 or Atc. It parallels
        ' the chkIndustriaInter group line for line, the six Aliq/Reduc pairs included.
        DataGridView1.Columns("SaidaCST2InterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("CSTBenefEspSaida2InterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("SaidaICMSAliqFCP2InterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("SaidaICMSAliqReducaoBenefEsp2InterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("AliqBenefEspSaida2InterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("SaidaLeiICMSFCP2InterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("SaidaLeiICMS2InterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("LeiBenefEspSaida2InterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("CargaLiquidaAtcInterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("ICMSValorPautaOpeIntAtcInterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("ArtigoAtcInterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("CSTAtcInterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("CSTBenefEspEntradaAtcInterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("ICMSAliqOpeIntFCPAtcInterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("ICMSReducBenefEspEntradaAtcInterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("AliqBenefEspEntradaAtcInterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("LeiICMSOpetIntFCPAtcInterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("LeiICMSOpetIntAtcInterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("LeiBenefEspEntradaAtcInterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterAtcAliq1InterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterAtcReduc1InterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterAtcAliq2InterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterAtcReduc2InterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterAtcAliq3InterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterAtcReduc3InterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterAtcAliq4InterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterAtcReduc4InterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterAtcAliq5InterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterAtcReduc5InterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterAtcAliq6InterEst").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("ICMSReducOpeInterAtcReduc6InterEst").Visible = chkAtacadoInter.Checked

        ' The _cBenef columns come last and are split by checkbox. In each block of five, the two
        ' InterEst names follow the Inter checkbox of their group and the other three follow the
        ' plain one. For example, with chkIndustria ticked and chkIndustriaInter unticked, the
        ' call shows SaidaCST0_cBenef, CSTBenefEspSaida0_cBenef and SaidaCSTECF0_cBenef, and hides
        ' the two 0InterEst_cBenef columns. The InterEst pair has no SaidaCSTECF column.
        DataGridView1.Columns("SaidaCST0InterEst_cBenef").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("CSTBenefEspSaida0InterEst_cBenef").Visible = chkIndustriaInter.Checked
        DataGridView1.Columns("SaidaCST0_cBenef").Visible = chkIndustria.Checked
        DataGridView1.Columns("CSTBenefEspSaida0_cBenef").Visible = chkIndustria.Checked
        DataGridView1.Columns("SaidaCSTECF0_cBenef").Visible = chkIndustria.Checked

        ' Same split for the 2 columns: the two InterEst names follow chkAtacadoInter, the other
        ' three follow chkAtacado.
        DataGridView1.Columns("SaidaCST2InterEst_cBenef").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("CSTBenefEspSaida2InterEst_cBenef").Visible = chkAtacadoInter.Checked
        DataGridView1.Columns("SaidaCST2_cBenef").Visible = chkAtacado.Checked
        DataGridView1.Columns("CSTBenefEspSaida2_cBenef").Visible = chkAtacado.Checked
        DataGridView1.Columns("SaidaCSTECF2_cBenef").Visible = chkAtacado.Checked

        ' Same split for the names without a digit: chkVarejoInter for the InterEst pair,
        ' chkVarejo for the other three.
        DataGridView1.Columns("SaidaCSTInterEst_cBenef").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("CSTBenefEspSaidaInterEst_cBenef").Visible = chkVarejoInter.Checked
        DataGridView1.Columns("SaidaCST_cBenef").Visible = chkVarejo.Checked
        DataGridView1.Columns("CSTBenefEspSaida_cBenef").Visible = chkVarejo.Checked
        DataGridView1.Columns("SaidaCSTECF_cBenef").Visible = chkVarejo.Checked

        ' Style pass. Each call builds a fresh DataGridViewCellStyle for each of the seven
        ' checkboxes, holding that checkbox's current BackColor and ForeColor. A column's cells
        ' are thus painted like the box that toggles it, and a color changed on a checkbox reaches
        ' the grid at the next call. Only these two properties are set; the rest of each style
        ' stays unset and is inherited. Hidden columns are styled as well, so they already carry
        ' their colors when a later call shows them.
        Dim estiloInter As New DataGridViewCellStyle
        ' BackColor and ForeColor are ambient on a control: a checkbox with no color of its own
        ' reports its parent's color, and that inherited value is what gets copied here.
        estiloInter.BackColor = chkInter.BackColor
        estiloInter.ForeColor = chkInter.ForeColor
        Dim estiloIndustria As New DataGridViewCellStyle
        estiloIndustria.BackColor = chkIndustria.BackColor
        estiloIndustria.ForeColor = chkIndustria.ForeColor
        Dim estiloIndustriaInter As New DataGridViewCellStyle
        estiloIndustriaInter.BackColor = chkIndustriaInter.BackColor
        estiloIndustriaInter.ForeColor = chkIndustriaInter.ForeColor
        Dim estiloVarejo As New DataGridViewCellStyle
        estiloVarejo.BackColor = chkVarejo.BackColor
        estiloVarejo.ForeColor = chkVarejo.ForeColor
        Dim estiloVarejoInter As New DataGridViewCellStyle
        estiloVarejoInter.BackColor = chkVarejoInter.BackColor
        estiloVarejoInter.ForeColor = chkVarejoInter.ForeColor
        Dim estiloAtacado As New DataGridViewCellStyle
        estiloAtacado.BackColor = chkAtacado.BackColor
        estiloAtacado.ForeColor = chkAtacado.ForeColor
        Dim estiloAtacadoInter As New DataGridViewCellStyle
        estiloAtacadoInter.BackColor = chkAtacadoInter.BackColor
        estiloAtacadoInter.ForeColor = chkAtacadoInter.ForeColor

        ' Assigning DefaultCellStyle replaces the column's whole default style, not just its
        ' colors. Any Format, Alignment or Font set on these columns' own default style beforehand
        ' is gone after the call, and the values inherited from the grid apply instead. Row-level
        ' and cell-level styles still take precedence over a column's style, so a BackColor set
        ' there hides these colors.
        DataGridView1.Columns("ICMSAliqConfaz").DefaultCellStyle = estiloInter
        DataGridView1.Columns("IVAConfaz").DefaultCellStyle = estiloInter
        DataGridView1.Columns("IVAAjustadoConfaz").DefaultCellStyle = estiloInter
        DataGridView1.Columns("IVAAjustadoImpConfaz").DefaultCellStyle = estiloInter
        DataGridView1.Columns("LeiICMSConfaz").DefaultCellStyle = estiloInter
        DataGridView1.Columns("ICMSReducOpeInterEst").DefaultCellStyle = estiloInter
        DataGridView1.Columns("ICMSAliqOpeInterEst").DefaultCellStyle = estiloInter
        ' LeiBenefEspSaidaInterEst gets estiloInter here and estiloVarejoInter later in the
        ' chkVarejoInter block. The later assignment wins, so its cells carry chkVarejoInter's
        ' colors, the same checkbox that decides its visibility.
        DataGridView1.Columns("LeiBenefEspSaidaInterEst").DefaultCellStyle = estiloInter
        DataGridView1.Columns("LeiICMSOpeInterEst").DefaultCellStyle = estiloInter
        DataGridView1.Columns("ICMSReducOpeInterAliq1").DefaultCellStyle = estiloInter
        DataGridView1.Columns("ICMSReducOpeInterReduc1").DefaultCellStyle = estiloInter
        DataGridView1.Columns("ICMSReducOpeInterAliq2").DefaultCellStyle = estiloInter
        DataGridView1.Columns("ICMSReducOpeInterReduc2").DefaultCellStyle = estiloInter
        DataGridView1.Columns("ICMSReducOpeInterAliq3").DefaultCellStyle = estiloInter
        DataGridView1.Columns("ICMSReducOpeInterReduc3").DefaultCellStyle = estiloInter
        DataGridView1.Columns("ICMSReducOpeInterAliq4").DefaultCellStyle = estiloInter
        DataGridView1.Columns("ICMSReducOpeInterReduc4").DefaultCellStyle = estiloInter
        DataGridView1.Columns("ICMSReducOpeInterAliq5").DefaultCellStyle = estiloInter
        DataGridView1.Columns("ICMSReducOpeInterReduc5").DefaultCellStyle = estiloInter
        DataGridView1.Columns("ICMSReducOpeInterAliq6").DefaultCellStyle = estiloInter
        DataGridView1.Columns("ICMSReducOpeInterReduc6").DefaultCellStyle = estiloInter

        ' Colors for the thirty-one chkIndustriaInter columns, listed in the same order as their
        ' visibility block.
        DataGridView1.Columns("SaidaCST0InterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("CSTBenefEspSaida0InterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("SaidaICMSAliqFCP0InterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("SaidaICMSAliqReducaoBenefEsp0InterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("AliqBenefEspSaida0InterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("SaidaLeiICMSFCP0InterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("SaidaLeiICMS0InterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("LeiBenefEspSaida0InterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("CargaLiquidaIndInterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("ICMSValorPautaOpeIntInterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("ArtigoInterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("CSTIndInterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("CSTBenefEspEntradaIndInterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("ICMSAliqOpeIntFCPInterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("ICMSReducBenefEspEntradaIndInterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("AliqBenefEspEntradaIndInterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("LeiICMSOpetIntFCPInterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("LeiICMSOpetIntInterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("LeiBenefEspEntradaIndInterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("ICMSReducOpeInterIndAliq1InterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("ICMSReducOpeInterIndReduc1InterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("ICMSReducOpeInterIndAliq2InterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("ICMSReducOpeInterIndReduc2InterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("ICMSReducOpeInterIndAliq3InterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("ICMSReducOpeInterIndReduc3InterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("ICMSReducOpeInterIndAliq4InterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("ICMSReducOpeInterIndReduc4InterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("ICMSReducOpeInterIndAliq5InterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("ICMSReducOpeInterIndReduc5InterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("ICMSReducOpeInterIndAliq6InterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("ICMSReducOpeInterIndReduc6InterEst").DefaultCellStyle = estiloIndustriaInter

        ' Colors for the chkIndustria columns. Order inside a block does not matter here, because
        ' a column's final style depends only on the last line that names it. This block lists the
        ' entry-side columns first and the Saida columns after, the reverse of the visibility
        ' pass.
        DataGridView1.Columns("SaidaCST0").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("CSTInd").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("ICMSAliqOpeInt").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("ICMSAliqOpeIntFCP").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("ICMSReducOpeInt").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("ICMSReducBenefEspEntradaInd").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("ICMSAliqFinalOpeInt").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("IVAOpeInt").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("ICMSValorPautaOpeInt").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("IVAAjustado").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("IVAAjustadoImp").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("Artigo").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("LeiICMSOpetIntFCP").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("LeiICMSOpetInt").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("CSTBenefEspEntradaInd").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("AliqBenefEspEntradaInd").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("LeiBenefEspEntradaInd").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("SaidaCST0InterEst").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("SaidaCST0").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("SaidaICMSAliq0").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("SaidaICMSAliqFCP0").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("SaidaICMSAliqReducao0").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("SaidaICMSAliqReducaoBenefEsp0").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("SaidaICMSAliqECF0").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("SaidaLeiICMSFCP0").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("SaidaLeiICMS0").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("CSTBenefEspSaida0").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("SaidaCSTECF0").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("AliqBenefEspSaida0").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("LeiBenefEspSaida0").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("SaidaICMSAliqConsFinalReducao0").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("CargaMediaInd").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("CargaLiquidaInd").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("IVAReduzidoOpeInt").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("IVAReduzidoAjustado").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("IVAReduzidoImp").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("IVAAjustado7").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("IVAReduzidoAjustado7").DefaultCellStyle = estiloIndustria

        ' Colors for the thirty-three chkVarejoInter columns. The RE columns come later in this
        ' block than in the visibility pass.
        DataGridView1.Columns("SaidaCSTInterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("CSTBenefEspSaidaInterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("SaidaICMSAliqFCPInterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("SaidaICMSAliqReducaoBenefEspInterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("SaidaLeiICMSFCPInterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("SaidaLeiICMSInterEst").DefaultCellStyle = estiloVarejoInter
        ' This later assignment is what leaves estiloVarejoInter on LeiBenefEspSaidaInterEst, over
        ' the estiloInter it received in the chkInter block.
        DataGridView1.Columns("LeiBenefEspSaidaInterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("CargaLiquidaVarInterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("ICMSValorPautaOpeIntVarInterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("ArtigoVarInterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("CSTVarrInterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("CSTBenefEspEntradaVarInterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("ICMSAliqOpeIntFCPVarInterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("ICMSReducBenefEspEntradaVarInterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("AliqBenefEspEntradaVarInterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("LeiICMSOpetIntFCPVarInterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("LeiICMSOpetIntVarInterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("LeiBenefEspEntradaVarInterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("SaidaCSTREInterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("SaidaICMSAliqECFREInterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("SaidaLeiICMSREInterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("ICMSReducOpeInterVarAliq1InterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("ICMSReducOpeInterVarReduc1InterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("ICMSReducOpeInterVarAliq2InterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("ICMSReducOpeInterVarReduc2InterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("ICMSReducOpeInterVarAliq3InterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("ICMSReducOpeInterVarReduc3InterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("ICMSReducOpeInterVarAliq4InterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("ICMSReducOpeInterVarReduc4InterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("ICMSReducOpeInterVarAliq5InterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("ICMSReducOpeInterVarReduc5InterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("ICMSReducOpeInterVarAliq6InterEst").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("ICMSReducOpeInterVarReduc6InterEst").DefaultCellStyle = estiloVarejoInter

        ' chkVarejo colors come in two blocks, the entry and IVA columns with the Var marker
        ' first, then the Saida columns including the RE ones. Both blocks take the same
        ' estiloVarejo.
        DataGridView1.Columns("CSTVar").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("CSTBenefEspEntradaVar").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("ICMSAliqOpeIntVar").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("ICMSAliqOpeIntFCPVar").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("ICMSReducOpeIntVar").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("ICMSReducBenefEspEntradaVar").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("ICMSAliqFinalOpeIntVar").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("AliqBenefEspEntradaVar").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("IVAOpeIntVar").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("ICMSValorPautaOpeIntVar").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("IVAAjustadoVar").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("IVAAjustadoImpVar").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("ArtigoVar").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("LeiICMSOpetIntFCPVar").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("LeiICMSOpetIntVar").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("LeiBenefEspEntradaVar").DefaultCellStyle = estiloVarejo

        DataGridView1.Columns("SaidaCST").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("CSTBenefEspSaida").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("SaidaCSTECF").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("SaidaICMSAliq").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("SaidaICMSAliqFCP").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("SaidaICMSAliqReducao").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("SaidaICMSAliqReducaoBenefEsp").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("SaidaICMSAliqECF").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("AliqBenefEspSaida").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("SaidaLeiICMSFCP").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("SaidaLeiICMS").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("LeiBenefEspSaida").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("SaidaCSTRE").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("SaidaICMSAliqECFRE").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("SaidaLeiICMSRE").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("SaidaICMSAliqConsFinalReducao").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("CargaMediaVar").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("CargaLiquidaVar").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("IVAReduzidoVar").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("IVAReduzidoAjustadoVar").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("IVAReduzidoImpVar").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("IVAAjustadoVar7").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("IVAReduzidoAjustadoVar7").DefaultCellStyle = estiloVarejo

        ' Colors for the thirty-one chkAtacadoInter columns, matching their visibility block one
        ' for one, including all six Aliq/Reduc pairs.
        DataGridView1.Columns("SaidaCST2InterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("CSTBenefEspSaida2InterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("SaidaICMSAliqFCP2InterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("SaidaICMSAliqReducaoBenefEsp2InterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("AliqBenefEspSaida2InterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("SaidaLeiICMSFCP2InterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("SaidaLeiICMS2InterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("LeiBenefEspSaida2InterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("CargaLiquidaAtcInterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("ICMSValorPautaOpeIntAtcInterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("ArtigoAtcInterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("CSTAtcInterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("CSTBenefEspEntradaAtcInterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("ICMSAliqOpeIntFCPAtcInterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("ICMSReducBenefEspEntradaAtcInterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("AliqBenefEspEntradaAtcInterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("LeiICMSOpetIntFCPAtcInterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("LeiICMSOpetIntAtcInterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("LeiBenefEspEntradaAtcInterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("ICMSReducOpeInterAtcAliq1InterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("ICMSReducOpeInterAtcReduc1InterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("ICMSReducOpeInterAtcAliq2InterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("ICMSReducOpeInterAtcReduc2InterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("ICMSReducOpeInterAtcAliq3InterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("ICMSReducOpeInterAtcReduc3InterEst").DefaultCellStyle = estiloAtacadoInter

        DataGridView1.Columns("ICMSReducOpeInterAtcAliq4InterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("ICMSReducOpeInterAtcReduc4InterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("ICMSReducOpeInterAtcAliq5InterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("ICMSReducOpeInterAtcReduc5InterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("ICMSReducOpeInterAtcAliq6InterEst").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("ICMSReducOpeInterAtcReduc6InterEst").DefaultCellStyle = estiloAtacadoInter

        ' chkAtacado colors: the entry-side Atc columns first, then the digit-2 Saida columns,
        ' then the remaining Atc columns such as CargaMediaAtc and the IVA ones.
        DataGridView1.Columns("CSTAtc").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("ICMSAliqOpeIntAtc").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("ICMSAliqOpeIntFCPAtc").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("ICMSReducOpeIntAtc").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("ICMSReducBenefEspEntradaAtc").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("ICMSAliqFinalOpeIntAtc").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("IVAOpeIntAtc").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("ICMSValorPautaOpeIntAtc").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("IVAAjustadoAtc").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("IVAAjustadoImpAtc").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("ArtigoAtc").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("LeiICMSOpetIntFCPAtc").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("LeiICMSOpetIntAtc").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("CSTBenefEspEntradaAtc").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("AliqBenefEspEntradaAtc").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("LeiBenefEspEntradaAtc").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("SaidaCST2").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("SaidaICMSAliq2").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("SaidaICMSAliqFCP2").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("SaidaICMSAliqReducao2").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("SaidaICMSAliqReducaoBenefEsp2").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("SaidaICMSAliqECF2").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("SaidaLeiICMSFCP2").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("SaidaLeiICMS2").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("CSTBenefEspSaida2").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("SaidaCSTECF2").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("AliqBenefEspSaida2").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("LeiBenefEspSaida2").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("SaidaICMSAliqConsFinalReducao2").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("CargaMediaAtc").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("CargaLiquidaAtc").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("IVAReduzidoAtc").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("IVAReduzidoAjustadoAtc").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("IVAReduzidoImpAtc").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("IVAAjustadoAtc7").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("IVAReduzidoAjustadoAtc7").DefaultCellStyle = estiloAtacado

        ' The _cBenef colors follow the same split as their visibility. The InterEst names take
        ' the Inter style of their group and the rest take the plain style, so each of these
        ' columns is colored like the checkbox that shows it.
        DataGridView1.Columns("SaidaCST0InterEst_cBenef").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("CSTBenefEspSaida0InterEst_cBenef").DefaultCellStyle = estiloIndustriaInter
        DataGridView1.Columns("SaidaCST0_cBenef").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("CSTBenefEspSaida0_cBenef").DefaultCellStyle = estiloIndustria
        DataGridView1.Columns("SaidaCSTECF0_cBenef").DefaultCellStyle = estiloIndustria

        ' The two InterEst names take estiloAtacadoInter and the other three take estiloAtacado,
        ' matching the checkboxes that set their visibility.
        DataGridView1.Columns("SaidaCST2InterEst_cBenef").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("CSTBenefEspSaida2InterEst_cBenef").DefaultCellStyle = estiloAtacadoInter
        DataGridView1.Columns("SaidaCST2_cBenef").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("CSTBenefEspSaida2_cBenef").DefaultCellStyle = estiloAtacado
        DataGridView1.Columns("SaidaCSTECF2_cBenef").DefaultCellStyle = estiloAtacado

        ' The InterEst pair takes estiloVarejoInter and the other three take estiloVarejo,
        ' matching the checkboxes that set their visibility.
        DataGridView1.Columns("SaidaCSTInterEst_cBenef").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("CSTBenefEspSaidaInterEst_cBenef").DefaultCellStyle = estiloVarejoInter
        DataGridView1.Columns("SaidaCST_cBenef").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("CSTBenefEspSaida_cBenef").DefaultCellStyle = estiloVarejo
        DataGridView1.Columns("SaidaCSTECF_cBenef").DefaultCellStyle = estiloVarejo

    End Sub

End Class
