' Sets up the look and edit rules of the item grid DataGridItens on the frmNF3e form, one column
' at a time by column name, then applies grid-wide behavior such as row striping, selection and a
' ban on adding or deleting rows. Every named column must already exist in the grid when
' FormataDataGridItens runs, so it has to be called after the grid's columns are created or bound.
' The per-column ReadOnly flags split the grid into a few user-editable identity, price and
' tax-code columns and a larger set of tax and measurement columns that can only be viewed.
Imports RaldaTor.RalvaNia
Imports TORROREXFuncoes.Funcoes
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports System.Data.OleDb


Partial Public Class frmNF3e
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each column block sets the same five properties: centered header text, a starting pixel
    ''' width, an empty format string, body alignment and the ReadOnly flag. Columns are fetched by
    ''' name through the Columns indexer, which yields Nothing for an unknown name, so a renamed or
    ''' missing column makes the next property access throw a NullReferenceException and stops the
    ''' method partway, leaving the remaining columns and the grid-wide settings unapplied. Running
    ''' it twice gives the same result, because every assignment just sets the same value again.
    ''' </summary>
    Private Sub FormataDataGridItens()

        ' Every header cell is centered whatever the body alignment of its column, so headers look
        ' uniform while numbers below them sit right and text sits left.
        DataGridItens.Columns("Sequencial").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("Sequencial").Width = 60
        ' An empty Format means no format string is applied, so a cell shows its value's default
        ' text; numeric columns therefore show however many decimal places the stored value
        ' carries rather than a fixed mask such as two decimals.
        DataGridItens.Columns("Sequencial").DefaultCellStyle.Format = ""
        DataGridItens.Columns("Sequencial").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Sequencial is left editable; nothing here checks that edited values stay unique or in
        ' order, so any such rule has to live in the code that reads the grid back.
        DataGridItens.Columns("Sequencial").ReadOnly = False

        ' OrigemQuantidade is left-aligned like free text rather than right-aligned like the
        ' numeric columns, and stays editable.
        DataGridItens.Columns("OrigemQuantidade").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("OrigemQuantidade").Width = 120
        DataGridItens.Columns("OrigemQuantidade").DefaultCellStyle.Format = ""
        DataGridItens.Columns("OrigemQuantidade").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridItens.Columns("OrigemQuantidade").ReadOnly = False


        ' Product code and description stay editable so a line can be typed or corrected by hand;
        ' the description gets 300 pixels, one of the widest slots, because wrapping is turned off
        ' further down and longer text is cut at the cell edge.
        DataGridItens.Columns("CodigoProduto").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("CodigoProduto").Width = 100
        DataGridItens.Columns("CodigoProduto").DefaultCellStyle.Format = ""
        DataGridItens.Columns("CodigoProduto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("CodigoProduto").ReadOnly = False

        DataGridItens.Columns("Descricao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("Descricao").Width = 300
        DataGridItens.Columns("Descricao").DefaultCellStyle.Format = ""
        DataGridItens.Columns("Descricao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridItens.Columns("Descricao").ReadOnly = False



        ' Classification code and the item CFOP hold short codes, so they get narrow centered
        ' columns (90 and 60 pixels) and remain editable.
        DataGridItens.Columns("CodigoClassificacao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("CodigoClassificacao").Width = 90
        DataGridItens.Columns("CodigoClassificacao").DefaultCellStyle.Format = ""
        DataGridItens.Columns("CodigoClassificacao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("CodigoClassificacao").ReadOnly = False

        DataGridItens.Columns("CFOPItem").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("CFOPItem").Width = 60
        DataGridItens.Columns("CFOPItem").DefaultCellStyle.Format = ""
        DataGridItens.Columns("CFOPItem").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("CFOPItem").ReadOnly = False



        ' UnidadeMedida gets 250 pixels, left-aligned, far wider than the 100-pixel product code
        ' column.
        DataGridItens.Columns("UnidadeMedida").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("UnidadeMedida").Width = 250
        DataGridItens.Columns("UnidadeMedida").DefaultCellStyle.Format = ""
        DataGridItens.Columns("UnidadeMedida").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridItens.Columns("UnidadeMedida").ReadOnly = False

        ' QtdeFaturada is the one read-only column among the item columns: the user can see the
        ' quantity but not type over it, while the unit and total value columns after it stay open
        ' to editing.
        DataGridItens.Columns("QtdeFaturada").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("QtdeFaturada").Width = 100
        DataGridItens.Columns("QtdeFaturada").DefaultCellStyle.Format = ""
        DataGridItens.Columns("QtdeFaturada").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("QtdeFaturada").ReadOnly = True

        ' ValUni and ValTot are both editable and right-aligned; this method does not link them,
        ' so editing one does not recalculate the other here.
        DataGridItens.Columns("ValUni").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValUni").Width = 120
        DataGridItens.Columns("ValUni").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValUni").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValUni").ReadOnly = False

        DataGridItens.Columns("ValTot").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValTot").Width = 120
        DataGridItens.Columns("ValTot").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValTot").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValTot").ReadOnly = False

        ' With infAdProd's 400 pixels, the eleven item columns set up so far add up to
        ' 60+120+100+300+90+60+250+100+120+120+400 = 1720 pixels, so a grid narrower than that
        ' cannot show them all at once.
        DataGridItens.Columns("infAdProd").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("infAdProd").Width = 400
        DataGridItens.Columns("infAdProd").DefaultCellStyle.Format = ""
        DataGridItens.Columns("infAdProd").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridItens.Columns("infAdProd").ReadOnly = False




        'Tributação ICMS
        DataGridItens.Columns("Tributacao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("Tributacao").Width = 300
        DataGridItens.Columns("Tributacao").DefaultCellStyle.Format = ""
        DataGridItens.Columns("Tributacao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridItens.Columns("Tributacao").ReadOnly = False

        ' Of the ICMS group only the Tributacao choice above stays editable; the base, rate and
        ' value columns from here on are read-only, so their contents can come only from code or
        ' the data source, not from typing in the grid.
        DataGridItens.Columns("ValorBaseICMS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorBaseICMS").Width = 86
        DataGridItens.Columns("ValorBaseICMS").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorBaseICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorBaseICMS").ReadOnly = True

        DataGridItens.Columns("AliquotaICMS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("AliquotaICMS").Width = 86
        DataGridItens.Columns("AliquotaICMS").DefaultCellStyle.Format = ""
        DataGridItens.Columns("AliquotaICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("AliquotaICMS").ReadOnly = True

        DataGridItens.Columns("ValorICMS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorICMS").Width = 82
        DataGridItens.Columns("ValorICMS").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorICMS").ReadOnly = True

        ' The ST base, rate and value repeat the 86/86/82 pixel pattern of the plain ICMS trio
        ' above.
        DataGridItens.Columns("ValorBaseICMSST").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorBaseICMSST").Width = 86
        DataGridItens.Columns("ValorBaseICMSST").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorBaseICMSST").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorBaseICMSST").ReadOnly = True

        DataGridItens.Columns("AliquotaICMSST").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("AliquotaICMSST").Width = 86
        DataGridItens.Columns("AliquotaICMSST").DefaultCellStyle.Format = ""
        DataGridItens.Columns("AliquotaICMSST").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("AliquotaICMSST").ReadOnly = True

        DataGridItens.Columns("ValorICMSST").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorICMSST").Width = 82
        DataGridItens.Columns("ValorICMSST").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorICMSST").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorICMSST").ReadOnly = True


        ' The retained-ST and substitute columns narrow to 82 pixels each; like the other numeric
        ' tax columns they are right-aligned and locked.
        DataGridItens.Columns("ValorBaseICMSSTRetido").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorBaseICMSSTRetido").Width = 82
        DataGridItens.Columns("ValorBaseICMSSTRetido").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorBaseICMSSTRetido").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorBaseICMSSTRetido").ReadOnly = True

        DataGridItens.Columns("AliquotaICMSSTRetido").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("AliquotaICMSSTRetido").Width = 82
        DataGridItens.Columns("AliquotaICMSSTRetido").DefaultCellStyle.Format = ""
        DataGridItens.Columns("AliquotaICMSSTRetido").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("AliquotaICMSSTRetido").ReadOnly = True

        DataGridItens.Columns("ValorICMSSubstituto").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorICMSSubstituto").Width = 82
        DataGridItens.Columns("ValorICMSSubstituto").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorICMSSubstituto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorICMSSubstituto").ReadOnly = True

        DataGridItens.Columns("ValorICMSSTRetido").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorICMSSTRetido").Width = 82
        DataGridItens.Columns("ValorICMSSTRetido").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorICMSSTRetido").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorICMSSTRetido").ReadOnly = True

        ' The retained FCP ST trio follows the same layout: read-only, 82 pixels, right-aligned.
        DataGridItens.Columns("ValorBaseFCPSTRetido").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorBaseFCPSTRetido").Width = 82
        DataGridItens.Columns("ValorBaseFCPSTRetido").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorBaseFCPSTRetido").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorBaseFCPSTRetido").ReadOnly = True

        DataGridItens.Columns("AliquotaFCPSTRetido").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("AliquotaFCPSTRetido").Width = 82
        DataGridItens.Columns("AliquotaFCPSTRetido").DefaultCellStyle.Format = ""
        DataGridItens.Columns("AliquotaFCPSTRetido").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("AliquotaFCPSTRetido").ReadOnly = True

        DataGridItens.Columns("ValorFCPSTRetido").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorFCPSTRetido").Width = 82
        DataGridItens.Columns("ValorFCPSTRetido").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorFCPSTRetido").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorFCPSTRetido").ReadOnly = True


        ' The effective-base group (reduction rate, base, rate and value) keeps the same locked
        ' 82-pixel layout.
        DataGridItens.Columns("AliquotaReducaoBaseEfetiva").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("AliquotaReducaoBaseEfetiva").Width = 82
        DataGridItens.Columns("AliquotaReducaoBaseEfetiva").DefaultCellStyle.Format = ""
        DataGridItens.Columns("AliquotaReducaoBaseEfetiva").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("AliquotaReducaoBaseEfetiva").ReadOnly = True


        DataGridItens.Columns("ValorBaseEfetiva").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorBaseEfetiva").Width = 82
        DataGridItens.Columns("ValorBaseEfetiva").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorBaseEfetiva").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorBaseEfetiva").ReadOnly = True

        DataGridItens.Columns("AliquotaICMSEfetiva").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("AliquotaICMSEfetiva").Width = 82
        DataGridItens.Columns("AliquotaICMSEfetiva").DefaultCellStyle.Format = ""
        DataGridItens.Columns("AliquotaICMSEfetiva").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("AliquotaICMSEfetiva").ReadOnly = True

        DataGridItens.Columns("ValorICMSEfetivo").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorICMSEfetivo").Width = 82
        DataGridItens.Columns("ValorICMSEfetivo").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorICMSEfetivo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorICMSEfetivo").ReadOnly = True

        ' tributação PIS/COFINS 
        DataGridItens.Columns("TributacaoPIS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("TributacaoPIS").Width = 300
        DataGridItens.Columns("TributacaoPIS").DefaultCellStyle.Format = ""
        DataGridItens.Columns("TributacaoPIS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridItens.Columns("TributacaoPIS").ReadOnly = False

        ' Once a PIS tax code is chosen in TributacaoPIS, its base, rate and value stay read-only
        ' at 80 pixels each, so the user cannot override them in the grid.
        DataGridItens.Columns("ValorBasePIS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorBasePIS").Width = 80
        DataGridItens.Columns("ValorBasePIS").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorBasePIS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorBasePIS").ReadOnly = True

        DataGridItens.Columns("AliquotaPIS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("AliquotaPIS").Width = 80
        DataGridItens.Columns("AliquotaPIS").DefaultCellStyle.Format = ""
        DataGridItens.Columns("AliquotaPIS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("AliquotaPIS").ReadOnly = True

        DataGridItens.Columns("ValorPIS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorPIS").Width = 80
        DataGridItens.Columns("ValorPIS").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorPIS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorPIS").ReadOnly = True

        ' TributacaoCOFINS mirrors TributacaoPIS: editable, left-aligned and 300 pixels wide,
        ' while the COFINS base, rate and value below it are locked.
        DataGridItens.Columns("TributacaoCOFINS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("TributacaoCOFINS").Width = 300
        DataGridItens.Columns("TributacaoCOFINS").DefaultCellStyle.Format = ""
        DataGridItens.Columns("TributacaoCOFINS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridItens.Columns("TributacaoCOFINS").ReadOnly = False

        DataGridItens.Columns("ValorBaseCOFINS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorBaseCOFINS").Width = 80
        DataGridItens.Columns("ValorBaseCOFINS").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorBaseCOFINS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorBaseCOFINS").ReadOnly = True

        DataGridItens.Columns("AliquotaCOFINS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("AliquotaCOFINS").Width = 80
        DataGridItens.Columns("AliquotaCOFINS").DefaultCellStyle.Format = ""
        DataGridItens.Columns("AliquotaCOFINS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("AliquotaCOFINS").ReadOnly = True

        DataGridItens.Columns("ValorCOFINS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorCOFINS").Width = 80
        DataGridItens.Columns("ValorCOFINS").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorCOFINS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorCOFINS").ReadOnly = True

        ' The effective and retained PIS and COFINS amounts add seven more locked, right-aligned
        ' 80-pixel columns after the regular ones.
        DataGridItens.Columns("ValorBasePISEfetivo").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorBasePISEfetivo").Width = 80
        DataGridItens.Columns("ValorBasePISEfetivo").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorBasePISEfetivo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorBasePISEfetivo").ReadOnly = True

        DataGridItens.Columns("AliquotaPISEfetivo").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("AliquotaPISEfetivo").Width = 80
        DataGridItens.Columns("AliquotaPISEfetivo").DefaultCellStyle.Format = ""
        DataGridItens.Columns("AliquotaPISEfetivo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("AliquotaPISEfetivo").ReadOnly = True

        DataGridItens.Columns("ValorPISEfetivo").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorPISEfetivo").Width = 80
        DataGridItens.Columns("ValorPISEfetivo").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorPISEfetivo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorPISEfetivo").ReadOnly = True

        DataGridItens.Columns("ValorPISRetido").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorPISRetido").Width = 80
        DataGridItens.Columns("ValorPISRetido").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorPISRetido").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorPISRetido").ReadOnly = True

        DataGridItens.Columns("ValorBaseCOFINSEfetivo").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorBaseCOFINSEfetivo").Width = 80
        DataGridItens.Columns("ValorBaseCOFINSEfetivo").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorBaseCOFINSEfetivo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorBaseCOFINSEfetivo").ReadOnly = True

        DataGridItens.Columns("AliquotaCOFINSEfetivo").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("AliquotaCOFINSEfetivo").Width = 80
        DataGridItens.Columns("AliquotaCOFINSEfetivo").DefaultCellStyle.Format = ""
        DataGridItens.Columns("AliquotaCOFINSEfetivo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("AliquotaCOFINSEfetivo").ReadOnly = True

        DataGridItens.Columns("ValorCOFINSEfetivo").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorCOFINSEfetivo").Width = 80
        DataGridItens.Columns("ValorCOFINSEfetivo").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorCOFINSEfetivo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorCOFINSEfetivo").ReadOnly = True

        DataGridItens.Columns("ValorCOFINSRetido").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorCOFINSRetido").Width = 80
        DataGridItens.Columns("ValorCOFINSRetido").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorCOFINSRetido").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorCOFINSRetido").ReadOnly = True


        'aliq fcp
        DataGridItens.Columns("AliquotaFCP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' The FCP and FCP ST rate and value pairs are read-only and 80 pixels wide, matching the
        ' PIS/COFINS widths rather than the 82/86 widths of the ICMS group.
        DataGridItens.Columns("AliquotaFCP").Width = 80
        DataGridItens.Columns("AliquotaFCP").DefaultCellStyle.Format = ""
        DataGridItens.Columns("AliquotaFCP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("AliquotaFCP").ReadOnly = True


        DataGridItens.Columns("ValorFCP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorFCP").Width = 80
        DataGridItens.Columns("ValorFCP").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorFCP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorFCP").ReadOnly = True

        'aliq fcp ST
        DataGridItens.Columns("AliquotaFCPST").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("AliquotaFCPST").Width = 80
        DataGridItens.Columns("AliquotaFCPST").DefaultCellStyle.Format = ""
        DataGridItens.Columns("AliquotaFCPST").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("AliquotaFCPST").ReadOnly = True


        DataGridItens.Columns("ValorFCPST").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorFCPST").Width = 80
        DataGridItens.Columns("ValorFCPST").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorFCPST").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorFCPST").ReadOnly = True


        'Desoneração
        DataGridItens.Columns("ValorICMSDesonerado").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' ValorICMSDesonerado is locked and right-aligned like the other amounts.
        DataGridItens.Columns("ValorICMSDesonerado").Width = 80
        DataGridItens.Columns("ValorICMSDesonerado").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorICMSDesonerado").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorICMSDesonerado").ReadOnly = True

        ' cBenef is read-only and right-aligned, set up like the amounts around it rather than
        ' like the centered code columns such as CFOPItem.
        DataGridItens.Columns("cBenef").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("cBenef").Width = 80
        DataGridItens.Columns("cBenef").DefaultCellStyle.Format = ""
        DataGridItens.Columns("cBenef").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("cBenef").ReadOnly = True

        'CSRF
        DataGridItens.Columns("ValorCSLLRetida").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Like the IRRF columns after it, ValorCSLLRetida is 80 pixels, right-aligned and locked.
        DataGridItens.Columns("ValorCSLLRetida").Width = 80
        DataGridItens.Columns("ValorCSLLRetida").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorCSLLRetida").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorCSLLRetida").ReadOnly = True

        'IRRF
        DataGridItens.Columns("ValorBaseIRRF").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorBaseIRRF").Width = 80
        DataGridItens.Columns("ValorBaseIRRF").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorBaseIRRF").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorBaseIRRF").ReadOnly = True

        ' The retained IRRF value pairs with the IRRF base above, both locked at 80 pixels and
        ' right-aligned.
        DataGridItens.Columns("ValorIRRFRetido").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorIRRFRetido").Width = 80
        DataGridItens.Columns("ValorIRRFRetido").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorIRRFRetido").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorIRRFRetido").ReadOnly = True

        'Medição
        DataGridItens.Columns("NumeroMedicao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("NumeroMedicao").Width = 80
        DataGridItens.Columns("NumeroMedicao").DefaultCellStyle.Format = ""
        DataGridItens.Columns("NumeroMedicao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("NumeroMedicao").ReadOnly = True

        ' Like NumeroMedicao above it, every measurement column through MotivoNaoLeituraMedicao is
        ' read-only, so the whole measurement section can only be viewed in this grid; identifier
        ' columns such as NumeroMedicao and NumeroContratoMedicao are centered and amounts are
        ' right-aligned.
        DataGridItens.Columns("ValorMedicao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorMedicao").Width = 80
        DataGridItens.Columns("ValorMedicao").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorMedicao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorMedicao").ReadOnly = True

        DataGridItens.Columns("ValorAnteriorMedicao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorAnteriorMedicao").Width = 80
        DataGridItens.Columns("ValorAnteriorMedicao").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorAnteriorMedicao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorAnteriorMedicao").ReadOnly = True

        DataGridItens.Columns("ValorIRRFRetido").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorIRRFRetido").Width = 80
        DataGridItens.Columns("ValorIRRFRetido").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorIRRFRetido").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorIRRFRetido").ReadOnly = True

        DataGridItens.Columns("ValorAtualMedicao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorAtualMedicao").Width = 80
        DataGridItens.Columns("ValorAtualMedicao").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorAtualMedicao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorAtualMedicao").ReadOnly = True

        ' FatorMultiplicacaoMedicao is right-aligned and shows its raw stored precision, since its
        ' Format is empty.
        DataGridItens.Columns("FatorMultiplicacaoMedicao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("FatorMultiplicacaoMedicao").Width = 80
        DataGridItens.Columns("FatorMultiplicacaoMedicao").DefaultCellStyle.Format = ""
        DataGridItens.Columns("FatorMultiplicacaoMedicao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("FatorMultiplicacaoMedicao").ReadOnly = True

        DataGridItens.Columns("NumeroContratoMedicao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("NumeroContratoMedicao").Width = 80
        DataGridItens.Columns("NumeroContratoMedicao").DefaultCellStyle.Format = ""
        DataGridItens.Columns("NumeroContratoMedicao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("NumeroContratoMedicao").ReadOnly = True

        ' GrandezaMedicao and PostoTarifarioMedicao hold text-like values and get 130 pixels,
        ' left-aligned; UnidadeMedicao between them is 80 pixels, also left-aligned.
        DataGridItens.Columns("GrandezaMedicao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("GrandezaMedicao").Width = 130
        DataGridItens.Columns("GrandezaMedicao").DefaultCellStyle.Format = ""
        DataGridItens.Columns("GrandezaMedicao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridItens.Columns("GrandezaMedicao").ReadOnly = True

        DataGridItens.Columns("UnidadeMedicao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("UnidadeMedicao").Width = 80
        DataGridItens.Columns("UnidadeMedicao").DefaultCellStyle.Format = ""
        DataGridItens.Columns("UnidadeMedicao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridItens.Columns("UnidadeMedicao").ReadOnly = True


        DataGridItens.Columns("PostoTarifarioMedicao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("PostoTarifarioMedicao").Width = 130
        DataGridItens.Columns("PostoTarifarioMedicao").DefaultCellStyle.Format = ""
        DataGridItens.Columns("PostoTarifarioMedicao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridItens.Columns("PostoTarifarioMedicao").ReadOnly = True


        ' The loss and average-after-loss columns are locked numeric columns at 80 pixels,
        ' right-aligned.
        DataGridItens.Columns("PerdaTransformacaoMedicao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("PerdaTransformacaoMedicao").Width = 80
        DataGridItens.Columns("PerdaTransformacaoMedicao").DefaultCellStyle.Format = ""
        DataGridItens.Columns("PerdaTransformacaoMedicao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("PerdaTransformacaoMedicao").ReadOnly = True

        DataGridItens.Columns("ValorMedioPosPerdaMedicao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorMedioPosPerdaMedicao").Width = 80
        DataGridItens.Columns("ValorMedioPosPerdaMedicao").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorMedioPosPerdaMedicao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorMedioPosPerdaMedicao").ReadOnly = True

        DataGridItens.Columns("ValorMedioPosPerdaTecnicaMedicao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("ValorMedioPosPerdaTecnicaMedicao").Width = 80
        DataGridItens.Columns("ValorMedioPosPerdaTecnicaMedicao").DefaultCellStyle.Format = ""
        DataGridItens.Columns("ValorMedioPosPerdaTecnicaMedicao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridItens.Columns("ValorMedioPosPerdaTecnicaMedicao").ReadOnly = True

        ' MotivoNaoLeituraMedicao is the last column configured and, at 270 pixels, the widest in
        ' the measurement section, left-aligned for reading text.
        DataGridItens.Columns("MotivoNaoLeituraMedicao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridItens.Columns("MotivoNaoLeituraMedicao").Width = 270
        DataGridItens.Columns("MotivoNaoLeituraMedicao").DefaultCellStyle.Format = ""
        DataGridItens.Columns("MotivoNaoLeituraMedicao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridItens.Columns("MotivoNaoLeituraMedicao").ReadOnly = True

        ' NullValue sets what is shown for a null or DBNull cell value; with an empty string such
        ' cells appear blank instead of showing a placeholder, which matters for the many tax and
        ' measurement columns that may have no value for a given item.
        DataGridItens.DefaultCellStyle.NullValue = ""
        ' Wrapping is off for all cells, so text longer than the column width is cut at the edge
        ' and rows keep a single-line height; the user can widen a column to see more.
        DataGridItens.DefaultCellStyle.WrapMode = DataGridViewTriState.[False]
        ' With AllowUserToAddRows false the grid shows no blank new-row line at the bottom, so
        ' every row has to be added by code or come from the data source.
        DataGridItens.AllowUserToAddRows = False
        ' Users also cannot remove rows with the Delete key; removing an item has to be done by
        ' code.
        DataGridItens.AllowUserToDeleteRows = False
        ' The widths set above are only starting sizes because users may drag column borders,
        ' while row heights stay fixed.
        DataGridItens.AllowUserToResizeColumns = True
        DataGridItens.AllowUserToResizeRows = False

        ' A separate cell style supplies only a background color for alternating rows, giving
        ' every second row a light blue tint; its other properties fall back to the grid's
        ' defaults.
        Dim dataGridViewCellStyle2 As New DataGridViewCellStyle()
        dataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        DataGridItens.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle2
        ' With MultiSelect off the selection holds one cell or row at a time, so code reading the
        ' current selection deals with at most one item.
        DataGridItens.MultiSelect = False
        ' The grid itself stays editable, so the per-column ReadOnly flags set above decide which
        ' cells accept input.
        DataGridItens.ReadOnly = False
        ' RowHeaderSelect selects a whole row when its header is clicked and single cells
        ' otherwise; since the next line hides the row headers, selection in practice happens cell
        ' by cell.
        DataGridItens.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.RowHeaderSelect
        ' Hiding the row headers removes the left strip that would otherwise show the row
        ' selector.
        DataGridItens.RowHeadersVisible = False
    End Sub


End Class
