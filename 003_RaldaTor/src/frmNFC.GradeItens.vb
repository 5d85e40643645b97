' Sets up how the DataGridItens grid on the frmNFC form looks and which cells can be edited.
' FormataDataGridItens looks up each existing column by name and sets five things on it: header
' alignment, width, display format, cell alignment and whether it can be edited. It then applies
' grid-wide options for rows, selection and row striping. The routine locks 13 columns against
' editing and leaves the other 32 open, so those 13 can only change through code. Every value is
' set outright, so calling the routine again reapplies the same layout.
Partial Public Class frmNFC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each Columns(name) lookup expects the column to be present already. The string indexer
    ''' returns Nothing for an unknown name, and the property access right after it then throws a
    ''' NullReferenceException. So this must run only after the grid's columns exist, and renaming
    ''' or removing a column means changing it here too.
    ''' </summary>
    Private Sub FormataDataGridItens()
        With Me.DataGridItens
            ' Every column gets the same five settings in the same order. An empty Format string
            ' means no format pattern, so values show through their default conversion in the
            ' current culture rather than with fixed decimals. It also replaces any format set
            ' earlier on that column.
            .Columns("TipoItem").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' Widths over all 45 columns add up to 5045 pixels: 4325 from TipoItem through
            ' vTotTrib, plus nine FCP columns at 80 each. At ordinary window sizes only part of
            ' the grid is visible at once.
            .Columns("TipoItem").Width = 75
            .Columns("TipoItem").DefaultCellStyle.Format = ""
            .Columns("TipoItem").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("TipoItem").ReadOnly = False
            .Columns("CodigoProduto").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("CodigoProduto").Width = 100
            .Columns("CodigoProduto").DefaultCellStyle.Format = ""
            .Columns("CodigoProduto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("CodigoProduto").ReadOnly = False
            .Columns("EAN").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("EAN").Width = 100
            .Columns("EAN").DefaultCellStyle.Format = ""
            .Columns("EAN").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("EAN").ReadOnly = False
            .Columns("NCM").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("NCM").Width = 60
            .Columns("NCM").DefaultCellStyle.Format = ""
            .Columns("NCM").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("NCM").ReadOnly = False
            .Columns("Descricao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Descricao").Width = 250
            .Columns("Descricao").DefaultCellStyle.Format = ""
            .Columns("Descricao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Descricao").ReadOnly = False
            .Columns("Unidade").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Unidade").Width = 67
            .Columns("Unidade").DefaultCellStyle.Format = ""
            .Columns("Unidade").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Unidade").ReadOnly = False
            ' Qtde is the only column with a right-aligned header, matching its right-aligned
            ' cells; every other column pairs a centred header with left or right cell alignment.
            .Columns("Qtde").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Qtde").Width = 70
            .Columns("Qtde").DefaultCellStyle.Format = ""
            .Columns("Qtde").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Qtde").ReadOnly = False
            .Columns("ValUni").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValUni").Width = 95
            .Columns("ValUni").DefaultCellStyle.Format = ""
            .Columns("ValUni").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ValUni").ReadOnly = False
            .Columns("ValTot").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValTot").Width = 90
            .Columns("ValTot").DefaultCellStyle.Format = ""
            .Columns("ValTot").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' ValTot is the first column locked here; the user can select its cells but not type
            ' into them.
            .Columns("ValTot").ReadOnly = True
            .Columns("CFOPItem").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("CFOPItem").Width = 40
            .Columns("CFOPItem").DefaultCellStyle.Format = ""
            .Columns("CFOPItem").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("CFOPItem").ReadOnly = False
            .Columns("OrigemMercadoria").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("OrigemMercadoria").Width = 230
            .Columns("OrigemMercadoria").DefaultCellStyle.Format = ""
            .Columns("OrigemMercadoria").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("OrigemMercadoria").ReadOnly = False
            .Columns("Tributacao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Tributacao").Width = 265
            .Columns("Tributacao").DefaultCellStyle.Format = ""
            .Columns("Tributacao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Tributacao").ReadOnly = False
            .Columns("BaseCalculoICMS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("BaseCalculoICMS").Width = 197
            .Columns("BaseCalculoICMS").DefaultCellStyle.Format = ""
            .Columns("BaseCalculoICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("BaseCalculoICMS").ReadOnly = False
            .Columns("ICMS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ICMS").Width = 52
            .Columns("ICMS").DefaultCellStyle.Format = ""
            .Columns("ICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ICMS").ReadOnly = False
            ' ValorBaseICMS and ValorICMS are locked, while the BaseCalculoICMS and ICMS columns
            ' before them stay editable.
            .Columns("ValorBaseICMS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorBaseICMS").Width = 86
            .Columns("ValorBaseICMS").DefaultCellStyle.Format = ""
            .Columns("ValorBaseICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ValorBaseICMS").ReadOnly = True
            .Columns("ValorICMS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorICMS").Width = 82
            .Columns("ValorICMS").DefaultCellStyle.Format = ""
            .Columns("ValorICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ValorICMS").ReadOnly = True
            ' Both SimplesNac columns are locked, although AliqCredICMSSimplesNac is right-aligned
            ' like the editable ICMS column.
            .Columns("AliqCredICMSSimplesNac").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("AliqCredICMSSimplesNac").Width = 65
            .Columns("AliqCredICMSSimplesNac").DefaultCellStyle.Format = ""
            .Columns("AliqCredICMSSimplesNac").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("AliqCredICMSSimplesNac").ReadOnly = True
            .Columns("ValorCredICMSSimplesNac").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorCredICMSSimplesNac").Width = 82
            .Columns("ValorCredICMSSimplesNac").DefaultCellStyle.Format = ""
            .Columns("ValorCredICMSSimplesNac").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ValorCredICMSSimplesNac").ReadOnly = True
            ' PIS and COFINS follow the same layout: the 355-pixel Tributacao column and the rate
            ' column are editable, while the vBC and Valor columns on either side of the rate are
            ' locked.
            .Columns("TributacaoPIS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("TributacaoPIS").Width = 355
            .Columns("TributacaoPIS").DefaultCellStyle.Format = ""
            .Columns("TributacaoPIS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("TributacaoPIS").ReadOnly = False
            .Columns("vBCPis").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("vBCPis").Width = 80
            .Columns("vBCPis").DefaultCellStyle.Format = ""
            .Columns("vBCPis").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("vBCPis").ReadOnly = True
            .Columns("PIS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("PIS").Width = 65
            .Columns("PIS").DefaultCellStyle.Format = ""
            .Columns("PIS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("PIS").ReadOnly = False
            .Columns("ValorPIS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorPIS").Width = 80
            .Columns("ValorPIS").DefaultCellStyle.Format = ""
            .Columns("ValorPIS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ValorPIS").ReadOnly = True
            .Columns("TributacaoCOFINS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("TributacaoCOFINS").Width = 355
            .Columns("TributacaoCOFINS").DefaultCellStyle.Format = ""
            .Columns("TributacaoCOFINS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("TributacaoCOFINS").ReadOnly = False
            .Columns("vBCCofins").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("vBCCofins").Width = 80
            .Columns("vBCCofins").DefaultCellStyle.Format = ""
            .Columns("vBCCofins").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("vBCCofins").ReadOnly = True
            .Columns("COFINS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("COFINS").Width = 65
            .Columns("COFINS").DefaultCellStyle.Format = ""
            .Columns("COFINS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("COFINS").ReadOnly = False
            .Columns("ValorCOFINS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorCOFINS").Width = 80
            .Columns("ValorCOFINS").DefaultCellStyle.Format = ""
            .Columns("ValorCOFINS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ValorCOFINS").ReadOnly = True
            .Columns("ISS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ISS").Width = 48
            .Columns("ISS").DefaultCellStyle.Format = ""
            .Columns("ISS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ISS").ReadOnly = False
            ' ValorISS is locked while ISS and CodigoServicoISS stay editable.
            .Columns("ValorISS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorISS").Width = 80
            .Columns("ValorISS").DefaultCellStyle.Format = ""
            .Columns("ValorISS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ValorISS").ReadOnly = True
            .Columns("CodigoServicoISS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("CodigoServicoISS").Width = 56
            .Columns("CodigoServicoISS").DefaultCellStyle.Format = ""
            .Columns("CodigoServicoISS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("CodigoServicoISS").ReadOnly = False
            .Columns("infAdProd").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' infAdProd is the widest column at 500 pixels. With wrapping turned off below, longer
            ' text is cut off at the column edge.
            .Columns("infAdProd").Width = 500
            .Columns("infAdProd").DefaultCellStyle.Format = ""
            .Columns("infAdProd").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("infAdProd").ReadOnly = False
            ' ValorFreteItem, ValorSeguroItem and ValorOutrasItem are locked, but DescontoItem
            ' after them is editable; ValorOutrasItem is the last column this routine locks.
            .Columns("ValorFreteItem").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorFreteItem").Width = 80
            .Columns("ValorFreteItem").DefaultCellStyle.Format = ""
            .Columns("ValorFreteItem").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ValorFreteItem").ReadOnly = True
            .Columns("ValorSeguroItem").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorSeguroItem").Width = 80
            .Columns("ValorSeguroItem").DefaultCellStyle.Format = ""
            .Columns("ValorSeguroItem").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ValorSeguroItem").ReadOnly = True
            .Columns("ValorOutrasItem").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ValorOutrasItem").Width = 80
            .Columns("ValorOutrasItem").DefaultCellStyle.Format = ""
            .Columns("ValorOutrasItem").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ValorOutrasItem").ReadOnly = True
            .Columns("DescontoItem").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("DescontoItem").Width = 80
            .Columns("DescontoItem").DefaultCellStyle.Format = ""
            .Columns("DescontoItem").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("DescontoItem").ReadOnly = False
            .Columns("indTot").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("indTot").Width = 75
            .Columns("indTot").DefaultCellStyle.Format = ""
            ' indTot is the only column whose cells are centred rather than left- or
            ' right-aligned.
            .Columns("indTot").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("indTot").ReadOnly = False
            .Columns("vTotTrib").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("vTotTrib").Width = 80
            .Columns("vTotTrib").DefaultCellStyle.Format = ""
            .Columns("vTotTrib").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("vTotTrib").ReadOnly = False

            ' The nine FCP columns from here to the end share one layout: 80 pixels wide, centred
            ' header, right-aligned cells, and all left editable.
            .Columns("vBCFCPST").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("vBCFCPST").Width = 80
            .Columns("vBCFCPST").DefaultCellStyle.Format = ""
            .Columns("vBCFCPST").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("vBCFCPST").ReadOnly = False

            .Columns("pFCPST").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("pFCPST").Width = 80
            .Columns("pFCPST").DefaultCellStyle.Format = ""
            .Columns("pFCPST").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("pFCPST").ReadOnly = False

            .Columns("vFCPST").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("vFCPST").Width = 80
            .Columns("vFCPST").DefaultCellStyle.Format = ""
            .Columns("vFCPST").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("vFCPST").ReadOnly = False

            .Columns("vBCFCP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("vBCFCP").Width = 80
            .Columns("vBCFCP").DefaultCellStyle.Format = ""
            .Columns("vBCFCP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("vBCFCP").ReadOnly = False

            .Columns("pFCP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("pFCP").Width = 80
            .Columns("pFCP").DefaultCellStyle.Format = ""
            .Columns("pFCP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("pFCP").ReadOnly = False

            .Columns("vFCP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("vFCP").Width = 80
            .Columns("vFCP").DefaultCellStyle.Format = ""
            .Columns("vFCP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("vFCP").ReadOnly = False

            .Columns("vBCFCPSTRet").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("vBCFCPSTRet").Width = 80
            .Columns("vBCFCPSTRet").DefaultCellStyle.Format = ""
            .Columns("vBCFCPSTRet").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("vBCFCPSTRet").ReadOnly = False

            .Columns("pFCPSTRet").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("pFCPSTRet").Width = 80
            .Columns("pFCPSTRet").DefaultCellStyle.Format = ""
            .Columns("pFCPSTRet").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("pFCPSTRet").ReadOnly = False

            .Columns("vFCPSTRet").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("vFCPSTRet").Width = 80
            .Columns("vFCPSTRet").DefaultCellStyle.Format = ""
            .Columns("vFCPSTRet").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("vFCPSTRet").ReadOnly = False

            ' Cells whose value is Nothing or DBNull.Value show an empty string. Being on the
            ' grid's DefaultCellStyle, this applies to every column that doesn't set its own
            ' NullValue.
            .DefaultCellStyle.NullValue = ""
            ' With wrapping off and row resizing disabled a few lines below, each row stays one
            ' line high and long text is clipped.
            .DefaultCellStyle.WrapMode = DataGridViewTriState.False
            ' With no blank new-row entry at the bottom, rows appear only when code adds them, and
            ' loops over Rows don't meet a trailing IsNewRow entry.
            .AllowUserToAddRows = False
            ' The Delete key doesn't remove rows, so removing rows is left to code.
            .AllowUserToDeleteRows = False
            ' Users can still widen columns to read clipped text; the widths above are only
            ' starting values.
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            ' Assigning a new DataGridViewCellStyle replaces the whole alternating style, and only
            ' BackColor is set in it. Rows at odd indexes (1, 3, 5, ...) get the light blue RGB
            ' 216, 228, 248; the rest keep the default background.
            .AlternatingRowsDefaultCellStyle = New DataGridViewCellStyle With {.BackColor = Color.FromArgb(216, 228, 248)}
            ' With MultiSelect off and RowHeaderSelect mode, at most one cell or row is selected
            ' at a time. Row headers are hidden on the last line, so clicking selects single cells
            ' only. Code that reads the user's position should use CurrentCell or CurrentRow
            ' rather than SelectedRows.
            .MultiSelect = False
            ' The grid itself stays editable, so the per-column ReadOnly flags set above decide
            ' which cells accept input.
            .ReadOnly = False
            .SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            .RowHeadersVisible = False
        End With
    End Sub

End Class
