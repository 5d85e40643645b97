' Sets the look and behaviour of the item grid DataGridItens on the frmNFCom form, one column at a
' time and then for the grid as a whole. The single method looks up each column by name, so it
' must run only after the grid already has every named column, for instance after its data source
' has been bound. The name lookups hold no state of their own: every setting is written straight
' onto the grid and stays until something else changes it. Text columns are aligned left, codes
' are centred and most value columns are aligned right, while every header is centred.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Security.Cryptography.X509Certificates

Partial Public Class frmNFCom
    Inherits System.Windows.Forms.Form

#Region "Métodos da Classe"

#Region "Métodos de Formatação"

    ''' <summary>
    ''' Works through the grid's columns in display order, setting for each the header alignment, a
    ''' fixed width in pixels, an empty format string and the cell alignment, then applies grid-wide
    ''' style and interaction settings. Every column name must match a column that exists at call
    ''' time, because a missing one breaks the chained member access and stops the method partway,
    ''' leaving the later columns and the grid-wide settings unapplied. The widths add up to 5364
    ''' pixels over 48 columns, far wider than a typical form, so the user has to scroll sideways to
    ''' reach the later tax columns.
    ''' </summary>
    Private Sub FormataDataGridItens()
        'formatar DataGridItens
        With DataGridItens
            ' The header alignment only affects the header cell; the DefaultCellStyle lines below
            ' set the data cells separately, so the two can differ, as they do for Descricao and
            ' the value columns.
            .Columns("Sequencial").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Sequencial").Width = 60
            ' An empty format string means the cell shows the value's plain text with no numeric
            ' or date pattern, so a value of 12.5 is shown as it is rather than padded to two
            ' decimals; the same holds for every column here.
            .Columns("Sequencial").DefaultCellStyle.Format = ""
            .Columns("Sequencial").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' Product and classification codes are centred like the sequence number, keeping short
            ' identifiers visually apart from the left-aligned text columns.
            .Columns("CodigoProduto").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("CodigoProduto").Width = 100
            .Columns("CodigoProduto").DefaultCellStyle.Format = ""
            .Columns("CodigoProduto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' Descricao is one of the wide columns, at 300 pixels, and is left-aligned so long
            ' descriptions read from their start; with wrapping turned off further down, longer
            ' text is cut off at the cell edge.
            .Columns("Descricao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Descricao").Width = 300
            .Columns("Descricao").DefaultCellStyle.Format = ""
            .Columns("Descricao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns("CodigoClassificacao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("CodigoClassificacao").Width = 90
            .Columns("CodigoClassificacao").DefaultCellStyle.Format = ""
            .Columns("CodigoClassificacao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns("CFOPItem").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("CFOPItem").Width = 60
            .Columns("CFOPItem").DefaultCellStyle.Format = ""
            .Columns("CFOPItem").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' UnidadeMedida gets 250 pixels and left alignment, the same treatment as the other
            ' free-text columns rather than the narrow centred codes.
            .Columns("UnidadeMedida").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("UnidadeMedida").Width = 250
            .Columns("UnidadeMedida").DefaultCellStyle.Format = ""
            .Columns("UnidadeMedida").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            ' QtdeFaturada is centred, unlike the monetary columns that follow it, which are all
            ' right-aligned so their digits line up.
            .Columns("QtdeFaturada").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("QtdeFaturada").Width = 100
            .Columns("QtdeFaturada").DefaultCellStyle.Format = ""
            .Columns("QtdeFaturada").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' From here the discount, other, unit and total value columns are right-aligned; the
            ' unit and total columns get 120 pixels against 90 for the discount and other values.
            .Columns("ValDesconto").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValDesconto").Width = 90
            .Columns("ValDesconto").DefaultCellStyle.Format = ""
            .Columns("ValDesconto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("ValOutro").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValOutro").Width = 90
            .Columns("ValOutro").DefaultCellStyle.Format = ""
            .Columns("ValOutro").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("ValUni").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValUni").Width = 120
            .Columns("ValUni").DefaultCellStyle.Format = ""
            .Columns("ValUni").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("ValTot").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValTot").Width = 120
            .Columns("ValTot").DefaultCellStyle.Format = ""
            .Columns("ValTot").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ' infAdProd is the widest column at 400 pixels and left-aligned, yet with WrapMode
            ' False set below any text past that width is still clipped in the cell.
            .Columns("infAdProd").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("infAdProd").Width = 400
            .Columns("infAdProd").DefaultCellStyle.Format = ""
            .Columns("infAdProd").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            ' Tributacao, TributacaoPIS and TributacaoCOFINS all share 300 pixels and left
            ' alignment, each opening its own block of base, rate and value columns.
            .Columns("Tributacao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Tributacao").Width = 300
            .Columns("Tributacao").DefaultCellStyle.Format = ""
            .Columns("Tributacao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            ' The three columns from ValorBaseICMS to ReducaoBaseICMS use 86 pixels; the ICMS
            ' value column after them and the FCP, destination and emission columns drop to 82.
            .Columns("ValorBaseICMS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorBaseICMS").Width = 86
            .Columns("ValorBaseICMS").DefaultCellStyle.Format = ""
            .Columns("ValorBaseICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("AliquotaICMS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("AliquotaICMS").Width = 86
            .Columns("AliquotaICMS").DefaultCellStyle.Format = ""
            .Columns("AliquotaICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("ReducaoBaseICMS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ReducaoBaseICMS").Width = 86
            .Columns("ReducaoBaseICMS").DefaultCellStyle.Format = ""
            .Columns("ReducaoBaseICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("ValorICMS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorICMS").Width = 82
            .Columns("ValorICMS").DefaultCellStyle.Format = ""
            .Columns("ValorICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("ValorFCP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorFCP").Width = 82
            .Columns("ValorFCP").DefaultCellStyle.Format = ""
            .Columns("ValorFCP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("AliquotaFCP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("AliquotaFCP").Width = 82
            .Columns("AliquotaFCP").DefaultCellStyle.Format = ""
            .Columns("AliquotaFCP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("ValorICMSDesonerado").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorICMSDesonerado").Width = 82
            .Columns("ValorICMSDesonerado").DefaultCellStyle.Format = ""
            .Columns("ValorICMSDesonerado").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ' cBenef is right-aligned like the value columns around it, even though the next
            ' column, indSN, is left-aligned.
            .Columns("cBenef").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("cBenef").Width = 82
            .Columns("cBenef").DefaultCellStyle.Format = ""
            .Columns("cBenef").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("indSN").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("indSN").Width = 82
            .Columns("indSN").DefaultCellStyle.Format = ""
            .Columns("indSN").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            ' UFDestino is right-aligned and sized at 82 pixels like the destination value columns
            ' that follow it, forming one run of 82-pixel columns through ValorICMSUFEmissao.
            .Columns("UFDestino").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("UFDestino").Width = 82
            .Columns("UFDestino").DefaultCellStyle.Format = ""
            .Columns("UFDestino").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("ValorBaseICMSUFDestino").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorBaseICMSUFDestino").Width = 82
            .Columns("ValorBaseICMSUFDestino").DefaultCellStyle.Format = ""
            .Columns("ValorBaseICMSUFDestino").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("ValorICMSUFDestino").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorICMSUFDestino").Width = 82
            .Columns("ValorICMSUFDestino").DefaultCellStyle.Format = ""
            .Columns("ValorICMSUFDestino").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("AliquotaUFDestino").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("AliquotaUFDestino").Width = 82
            .Columns("AliquotaUFDestino").DefaultCellStyle.Format = ""
            .Columns("AliquotaUFDestino").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("AliquotaFCPUFDestino").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("AliquotaFCPUFDestino").Width = 82
            .Columns("AliquotaFCPUFDestino").DefaultCellStyle.Format = ""
            .Columns("AliquotaFCPUFDestino").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("ValorFCPUFDestino").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorFCPUFDestino").Width = 82
            .Columns("ValorFCPUFDestino").DefaultCellStyle.Format = ""
            .Columns("ValorFCPUFDestino").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("ValorICMSUFEmissao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorICMSUFEmissao").Width = 82
            .Columns("ValorICMSUFEmissao").DefaultCellStyle.Format = ""
            .Columns("ValorICMSUFEmissao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ' The PIS and COFINS blocks each pair a 300-pixel left-aligned Tributacao column with
            ' three 80-pixel right-aligned columns for base, rate and value.
            .Columns("TributacaoPIS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("TributacaoPIS").Width = 300
            .Columns("TributacaoPIS").DefaultCellStyle.Format = ""
            .Columns("TributacaoPIS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns("ValorBasePIS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorBasePIS").Width = 80
            .Columns("ValorBasePIS").DefaultCellStyle.Format = ""
            .Columns("ValorBasePIS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("AliquotaPIS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("AliquotaPIS").Width = 80
            .Columns("AliquotaPIS").DefaultCellStyle.Format = ""
            .Columns("AliquotaPIS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("ValorPIS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorPIS").Width = 80
            .Columns("ValorPIS").DefaultCellStyle.Format = ""
            .Columns("ValorPIS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("TributacaoCOFINS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("TributacaoCOFINS").Width = 300
            .Columns("TributacaoCOFINS").DefaultCellStyle.Format = ""
            .Columns("TributacaoCOFINS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns("ValorBaseCOFINS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorBaseCOFINS").Width = 80
            .Columns("ValorBaseCOFINS").DefaultCellStyle.Format = ""
            .Columns("ValorBaseCOFINS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("AliquotaCOFINS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("AliquotaCOFINS").Width = 80
            .Columns("AliquotaCOFINS").DefaultCellStyle.Format = ""
            .Columns("AliquotaCOFINS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("ValorCOFINS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorCOFINS").Width = 80
            .Columns("ValorCOFINS").DefaultCellStyle.Format = ""
            .Columns("ValorCOFINS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ' The FUST and FUNTTEL blocks repeat the base, rate and value pattern at 80 pixels
            ' each, right-aligned.
            .Columns("ValorBaseFUST").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorBaseFUST").Width = 80
            .Columns("ValorBaseFUST").DefaultCellStyle.Format = ""
            .Columns("ValorBaseFUST").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("AliquotaFUST").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("AliquotaFUST").Width = 80
            .Columns("AliquotaFUST").DefaultCellStyle.Format = ""
            .Columns("AliquotaFUST").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("ValorFUST").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorFUST").Width = 80
            .Columns("ValorFUST").DefaultCellStyle.Format = ""
            .Columns("ValorFUST").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("ValorBaseFUNTTEL").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorBaseFUNTTEL").Width = 80
            .Columns("ValorBaseFUNTTEL").DefaultCellStyle.Format = ""
            .Columns("ValorBaseFUNTTEL").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("AliquotaFUNTTEL").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("AliquotaFUNTTEL").Width = 80
            .Columns("AliquotaFUNTTEL").DefaultCellStyle.Format = ""
            .Columns("AliquotaFUNTTEL").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("ValorFUNTTEL").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorFUNTTEL").Width = 80
            .Columns("ValorFUNTTEL").DefaultCellStyle.Format = ""
            .Columns("ValorFUNTTEL").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ' The withheld amounts for PIS, COFINS and CSLL, followed by the IRRF base and
            ' withheld value, close the grid as five more 80-pixel right-aligned columns.
            .Columns("ValorPISRetido").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorPISRetido").Width = 80
            .Columns("ValorPISRetido").DefaultCellStyle.Format = ""
            .Columns("ValorPISRetido").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("ValorCOFINSRetido").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorCOFINSRetido").Width = 80
            .Columns("ValorCOFINSRetido").DefaultCellStyle.Format = ""
            .Columns("ValorCOFINSRetido").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("ValorCSLLRetida").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorCSLLRetida").Width = 80
            .Columns("ValorCSLLRetida").DefaultCellStyle.Format = ""
            .Columns("ValorCSLLRetida").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("ValorBaseIRRF").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorBaseIRRF").Width = 80
            .Columns("ValorBaseIRRF").DefaultCellStyle.Format = ""
            .Columns("ValorBaseIRRF").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("ValorIRRFRetido").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorIRRFRetido").Width = 80
            .Columns("ValorIRRFRetido").DefaultCellStyle.Format = ""
            .Columns("ValorIRRFRetido").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ' Set on the grid-wide style, so every column inherits it, since none of the column
            ' styles above set their own NullValue; a null or DBNull cell then shows as blank
            ' text.
            .DefaultCellStyle.NullValue = ""
            ' With wrapping off, each row keeps a single line of height and long text is clipped
            ' rather than making rows grow; this matches AllowUserToResizeRows being turned off
            ' below.
            .DefaultCellStyle.WrapMode = DataGridViewTriState.False

            ' Turning off user row adding removes the empty new-row placeholder at the bottom, so
            ' the grid shows only the bound item rows.
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            ' Column resizing stays allowed, so the fixed widths above are only starting widths
            ' that the user can drag wider to read clipped text.
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            ' A new cell style is created here and assigned to AlternatingRowsDefaultCellStyle, so
            ' only BackColor differs on every second row while all other properties fall back to
            ' the normal styles.
            Dim dgvAlternate As New DataGridViewCellStyle()
            ' The colour is given as explicit red, green and blue values, a light blue tint for
            ' the banded rows.
            dgvAlternate.BackColor = Color.FromArgb(216, 228, 248)
            .AlternatingRowsDefaultCellStyle = dgvAlternate
            ' Together with the read-only setting, the grid works only as a display list where the
            ' user can have one selection at a time and cannot edit any value in place.
            .MultiSelect = False
            ' Setting ReadOnly on the grid blocks editing in every cell, whatever the individual
            ' columns allow.
            .ReadOnly = True
            ' In RowHeaderSelect mode a whole row is selected only by clicking its row header, and
            ' a click on a cell selects just that cell.
            .SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            ' Hiding the row headers frees their width for data, and it also removes the header
            ' cells that RowHeaderSelect uses to select whole rows.
            .RowHeadersVisible = False
        End With
    End Sub

#End Region

#End Region

End Class
