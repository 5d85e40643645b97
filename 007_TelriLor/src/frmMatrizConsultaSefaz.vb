Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMatrizConsultaSefaz
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each Aliq n field pairs with the Reduc n field of the same number, for n from 1 to 6. The
    ''' number ties the two together, not the order of declaration.
    ''' </summary>
    Friend WithEvents txtICMSReducOpeInterReduc6 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each Aliq box comes right after its Reduc partner, and the pairs run from 6 down to 1. A
    ''' loop that follows declaration order meets the highest number first, so it must not assume
    ''' the pairs come in ascending order.
    ''' </summary>
    Friend WithEvents txtICMSReducOpeInterAliq6 As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSReducOpeInterReduc5 As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSReducOpeInterAliq5 As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSReducOpeInterReduc4 As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSReducOpeInterAliq4 As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSReducOpeInterReduc3 As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSReducOpeInterAliq3 As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSReducOpeInterReduc2 As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSReducOpeInterAliq2 As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSReducOpeInterReduc1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These twelve boxes have no InterEst suffix. Their Var InterEst counterparts below put Var
    ''' before Aliq or Reduc and InterEst after the number, so adding a suffix to the end of one of
    ''' these names does not give the name of its counterpart.
    ''' </summary>
    Friend WithEvents txtICMSReducOpeInterAliq1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These five boxes sit beside the numbered pairs but carry no number. A 1-to-6 loop that
    ''' builds pair names never reaches them, so code that fills the pairs by number has to handle
    ''' these separately.
    ''' </summary>
    Friend WithEvents txtLeiICMSOpeInterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtLeiICMSConfaz As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSAliqOpeInterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSReducOpeInterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSAliqConfaz As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Labels are named only by a number, and the numbers in this run skip values such as 10, 12
    ''' and 13. A label's number says nothing about which text box it stands beside.
    ''' </summary>
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' Friend makes each of these controls reachable from any code in the same assembly. Another
    ''' form can read or set these boxes directly, without going through this form's methods.
    ''' </summary>
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' GroupIndustriaInter and GroupVarejoInter are declared next to each other. GroupAtacadoInter
    ''' is declared later, with the Atc InterEst fields.
    ''' </summary>
    Friend WithEvents GroupIndustriaInter As System.Windows.Forms.GroupBox
    Friend WithEvents GroupVarejoInter As System.Windows.Forms.GroupBox
    Friend WithEvents lblFlagSalvar As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' Being a Label, this control cannot be edited by the user, so whatever it shows can only come
    ''' from code setting its properties.
    ''' </summary>
    Friend WithEvents lblDataHoraRevisaoIntegral As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' Labels from 122 to 133 are declared out of numeric order, and this list skips numbers such
    ''' as 123 and 125. Building Label names from a counter would produce names this list does not
    ''' declare.
    ''' </summary>
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label142 As System.Windows.Forms.Label
    ''' <summary>
    ''' The run from 160 down to 151 has no gaps, unlike the label runs before it.
    ''' </summary>
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    ''' <summary>
    ''' Most Saida fields of the three state blocks have a copy with an InterEst suffix. Some have
    ''' none: txtSaidaICMSAliq0, txtSaidaICMSAliqECF0, txtSaidaICMSAliqReducao0 and txtSaidaCSTECF0,
    ''' their 2 and unsuffixed forms, and the ConsFinalReducao fields. Code that pairs a field with
    ''' its InterEst copy by name must allow for a missing partner.
    ''' </summary>
    Friend WithEvents txtCSTBenefEspSaida0InterEst As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The block number 0 comes before the InterEst suffix, the same order the other 0InterEst
    ''' boxes below use.
    ''' </summary>
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents Label163 As System.Windows.Forms.Label
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents txtSaidaICMSAliqFCP0InterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtSaidaICMSAliqReducaoBenefEsp0InterEst As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Saida sits in different places in these names: first in txtSaidaICMSAliqFCP0InterEst but
    ''' after BenefEsp in txtAliqBenefEspSaida0InterEst. Any lookup by a built name needs each exact
    ''' form.
    ''' </summary>
    Friend WithEvents txtAliqBenefEspSaida0InterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtLeiBenefEspSaida0InterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtSaidaLeiICMS0InterEst As System.Windows.Forms.TextBox
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents Label183 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Label187 As System.Windows.Forms.Label
    Friend WithEvents Label188 As System.Windows.Forms.Label
    Friend WithEvents Label189 As System.Windows.Forms.Label
    Friend WithEvents Label198 As System.Windows.Forms.Label
    Friend WithEvents Label199 As System.Windows.Forms.Label
    Friend WithEvents Label201 As System.Windows.Forms.Label
    Friend WithEvents Label202 As System.Windows.Forms.Label
    Friend WithEvents Label203 As System.Windows.Forms.Label
    Friend WithEvents Label204 As System.Windows.Forms.Label
    Friend WithEvents Label205 As System.Windows.Forms.Label
    Friend WithEvents Label207 As System.Windows.Forms.Label
    Friend WithEvents Label209 As System.Windows.Forms.Label
    ''' <summary>
    ''' Here too the block number 2 comes before InterEst, matching the 0InterEst boxes above.
    ''' </summary>
    Friend WithEvents txtSaidaCST2InterEst As System.Windows.Forms.TextBox
    Friend WithEvents Label210 As System.Windows.Forms.Label
    ''' <summary>
    ''' The fields declared from here to the Var RE InterEst fields are the Var InterEst group. They
    ''' have the same six numbered pairs.
    ''' </summary>
    Friend WithEvents txtICMSReducOpeInterVarReduc6InterEst As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Names in this group follow the shape txtICMSReducOpeInterVar plus Aliq or Reduc, then the
    ''' number, then InterEst. For example, Aliq with 3 gives txtICMSReducOpeInterVarAliq3InterEst.
    ''' </summary>
    Friend WithEvents txtICMSReducOpeInterVarAliq6InterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSReducOpeInterVarReduc5InterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSReducOpeInterVarAliq5InterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSReducOpeInterVarReduc4InterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSReducOpeInterVarAliq4InterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSReducOpeInterVarReduc3InterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSReducOpeInterVarAliq3InterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSReducOpeInterVarReduc2InterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSReducOpeInterVarAliq2InterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSReducOpeInterVarReduc1InterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSReducOpeInterVarAliq1InterEst As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These Var InterEst boxes carry no number. Like the five unnumbered boxes at the top, they
    ''' fall outside any 1-to-6 loop over pair names.
    ''' </summary>
    Friend WithEvents txtLeiBenefEspEntradaVarInterEst As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The Lei boxes spell OpetInt with a t, while txtICMSAliqOpeIntFCPVarInterEst and
    ''' txtICMSValorPautaOpeIntVarInterEst use OpeInt. A name built with one spelling will not match
    ''' a box declared with the other.
    ''' </summary>
    Friend WithEvents txtLeiICMSOpetIntFCPVarInterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtAliqBenefEspEntradaVarInterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtLeiICMSOpetIntVarInterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSReducBenefEspEntradaVarInterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSAliqOpeIntFCPVarInterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtCSTBenefEspEntradaVarInterEst As System.Windows.Forms.TextBox
    ''' <summary>
    ''' In txtCSTVarInterEst and txtArtigoVarInterEst, Var comes directly before InterEst. In the
    ''' BenefEsp boxes, Entrada comes before Var instead.
    ''' </summary>
    Friend WithEvents txtCSTVarInterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtArtigoVarInterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtICMSValorPautaOpeIntVarInterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtCargaLiquidaVarInterEst As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These Saida InterEst boxes carry no block number, so they are separate boxes from
    ''' txtSaidaLeiICMS0InterEst and the other 0InterEst forms above.
    ''' </summary>
    Friend WithEvents txtSaidaLeiICMSInterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtSaidaLeiICMSFCPInterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtSaidaICMSAliqReducaoBenefEspInterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtSaidaICMSAliqFCPInterEst As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Labels 211 to 255 run upward with gaps, for example 227 and 235 through 242, so their
    ''' numbers cannot be counted through one by one.
    ''' </summary>
    Friend WithEvents Label211 As System.Windows.Forms.Label
    Friend WithEvents Label212 As System.Windows.Forms.Label
    Friend WithEvents Label213 As System.Windows.Forms.Label
    Friend WithEvents Label214 As System.Windows.Forms.Label
    Friend WithEvents Label215 As System.Windows.Forms.Label
    Friend WithEvents Label216 As System.Windows.Forms.Label
    Friend WithEvents Label217 As System.Windows.Forms.Label
    Friend WithEvents Label218 As System.Windows.Forms.Label
    Friend WithEvents Label219 As System.Windows.Forms.Label
    Friend WithEvents Label220 As System.Windows.Forms.Label
    Friend WithEvents Label221 As System.Windows.Forms.Label
    Friend WithEvents Label222 As System.Windows.Forms.Label
    Friend WithEvents Label223 As System.Windows.Forms.Label
    Friend WithEvents Label224 As System.Windows.Forms.Label
    Friend WithEvents Label225 As System.Windows.Forms.Label
    Friend WithEvents Label226 As System.Windows.Forms.Label
    Friend WithEvents Label228 As System.Windows.Forms.Label
    Friend WithEvents Label230 As System.Windows.Forms.Label
    Friend WithEvents Label232 As System.Windows.Forms.Label
    Friend WithEvents Label233 As System.Windows.Forms.Label
    Friend WithEvents Label234 As System.Windows.Forms.Label
    Friend WithEvents Label243 As System.Windows.Forms.Label
    Friend WithEvents Label244 As System.Windows.Forms.Label
    Friend WithEvents Label246 As System.Windows.Forms.Label
    Friend WithEvents Label247 As System.Windows.Forms.Label
    Friend WithEvents Label248 As System.Windows.Forms.Label
    Friend WithEvents Label249 As System.Windows.Forms.Label
    Friend WithEvents Label250 As System.Windows.Forms.Label
    Friend WithEvents Label252 As System.Windows.Forms.Label
    Friend WithEvents Label254 As System.Windows.Forms.Label
    Friend WithEvents Label255 As System.Windows.Forms.Label
    ''' <summary>
    ''' Here RE comes directly before InterEst. These two RE boxes close the Var InterEst group that
    ''' begins with the numbered pairs.
    ''' </summary>
    Friend WithEvents txtSaidaLeiICMSREInterEst As System.Windows.Forms.TextBox
    Friend WithEvents txtSaidaCSTREInterEst As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The _cBenef suffix follows the block number 2, so the full order in these names is base,
    ''' number, then _cBenef.
    ''' </summary>
    Friend WithEvents txtSaidaCSTECF2_cBenef As System.Windows.Forms.TextBox
    Friend WithEvents txtCSTBenefEspSaida2_cBenef As System.Windows.Forms.TextBox
    Friend WithEvents Label290 As System.Windows.Forms.Label
    Friend WithEvents Label289 As System.Windows.Forms.Label
    Friend WithEvents Label292 As System.Windows.Forms.Label
    Friend WithEvents Label291 As System.Windows.Forms.Label
    ''' <summary>
    ''' Here _cBenef comes after InterEst. Code that forms these names must add InterEst first and
    ''' _cBenef last, or it will not find the box.
    ''' </summary>
    Friend WithEvents txtCSTBenefEspSaidaInterEst_cBenef As System.Windows.Forms.TextBox
    Friend WithEvents txtSaidaCSTInterEst_cBenef As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These _cBenef boxes carry no block number. Together with the 2 forms above, they give
    ''' separate boxes for the unnumbered and the 2 blocks. No 0 _cBenef form appears in this list.
    ''' </summary>
    Friend WithEvents txtSaidaCSTECF_cBenef As System.Windows.Forms.TextBox
    Friend WithEvents txtCSTBenefEspSaida_cBenef As System.Windows.Forms.TextBox
    Friend WithEvents txtSaidaCST_cBenef As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label295 down to Label293 are declared in descending order after the _cBenef boxes. As
    ''' elsewhere, the number does not tie a label to any particular box.
    ''' </summary>
    Friend WithEvents Label295 As System.Windows.Forms.Label
    Friend WithEvents Label294 As System.Windows.Forms.Label
    ''' <summary>
    ''' WithEvents lets each of these fields be used in Handles clauses. Assigning a different
    ''' control to one of the fields drops those handlers from the old control and attaches them to
    ''' the new one.
    ''' </summary>
    Friend WithEvents Label293 As System.Windows.Forms.Label

    ''' <summary>
    ''' As a field, i keeps its value between calls and is shared by every method of the form that
    ''' uses it. A method that calls another method also using i will see i changed on return.
    ''' </summary>
    Private i As Integer

End Class
