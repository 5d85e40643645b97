' Sets up the form's item grid, in three parts: per-column appearance and edit permissions, then
' grid-wide display defaults, then grid-wide interaction defaults. Each column is looked up by its
' name through Columns("..."), and then its header alignment, cell alignment, pixel width, format
' string and ReadOnly flag are set. Every named column must already be in DataGridItens when
' FormataDataGridItens runs, so the grid's columns or data binding have to exist first. The
' grid-wide defaults cover the null placeholder, wrapping, adding, deleting and resizing rows,
' alternating row colour, selection and row headers. Because this is a partial class, other parts
' of the form share the same DataGridItens field.
Imports System.Net.Sockets
Imports HtmlAgilityPack
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.Web.UI.WebControls
Imports TORROREX.FuncoesXMLNFe
Imports System.Web
Imports System.Windows

Partial Public Class TORROREXMonitorClienteSAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because the field is WithEvents, event handlers written with Handles
    ''' DataGridItens.&lt;Event&gt; in any part of this partial class attach to whatever grid
    ''' instance is assigned here.
    ''' </summary>
    Friend WithEvents DataGridItens As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Applies the same five settings to each column in turn, then the grid-level options. Column
    ''' settings are written directly, so running it again just reapplies the same values. A column
    ''' name missing from the grid makes Columns(name) return Nothing, and the next property access
    ''' throws, so every name below must match the grid's column names exactly.
    ''' </summary>
    Private Sub FormataDataGridItens()

        ' Text-like columns share a pattern: the header is centred, the cells are left-aligned,
        ' and the cells are editable.
        Me.DataGridItens.Columns("TipoItem").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("TipoItem").Width = 75
        ' An empty Format string applies no format pattern, so values appear with the default
        ' conversion for their type, with no fixed decimal places for amounts.
        Me.DataGridItens.Columns("TipoItem").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("TipoItem").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' ReadOnly False on a column only allows editing while the grid itself is editable, which
        ' is set further down.
        Me.DataGridItens.Columns("TipoItem").ReadOnly = False

        Me.DataGridItens.Columns("CodigoProduto").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("CodigoProduto").Width = 100
        Me.DataGridItens.Columns("CodigoProduto").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("CodigoProduto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridItens.Columns("CodigoProduto").ReadOnly = False

        Me.DataGridItens.Columns("EAN").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("EAN").Width = 100
        Me.DataGridItens.Columns("EAN").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("EAN").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridItens.Columns("EAN").ReadOnly = False

        Me.DataGridItens.Columns("NCM").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("NCM").Width = 60
        Me.DataGridItens.Columns("NCM").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("NCM").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridItens.Columns("NCM").ReadOnly = False

        Me.DataGridItens.Columns("Descricao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("Descricao").Width = 250
        Me.DataGridItens.Columns("Descricao").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("Descricao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridItens.Columns("Descricao").ReadOnly = False

        Me.DataGridItens.Columns("Unidade").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("Unidade").Width = 67
        Me.DataGridItens.Columns("Unidade").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("Unidade").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridItens.Columns("Unidade").ReadOnly = False

        ' Qtde is the only column whose header is right-aligned instead of centred, so its header
        ' lines up with its right-aligned numbers.
        Me.DataGridItens.Columns("Qtde").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DataGridItens.Columns("Qtde").Width = 70
        Me.DataGridItens.Columns("Qtde").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("Qtde").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DataGridItens.Columns("Qtde").ReadOnly = False

        ' Numeric value columns centre the header but right-align the cells, so digits line up on
        ' the right edge.
        Me.DataGridItens.Columns("ValUni").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("ValUni").Width = 95
        Me.DataGridItens.Columns("ValUni").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("ValUni").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DataGridItens.Columns("ValUni").ReadOnly = False

        Me.DataGridItens.Columns("ValBrt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("ValBrt").Width = 90
        Me.DataGridItens.Columns("ValBrt").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("ValBrt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' ValBrt is the first read-only column. From here on, some value columns can be edited and
        ' others cannot, and each ReadOnly line decides it for that column alone. Changing one
        ' flag changes only what the user can type in that column.
        Me.DataGridItens.Columns("ValBrt").ReadOnly = True

        Me.DataGridItens.Columns("DescontoItem").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("DescontoItem").Width = 80
        Me.DataGridItens.Columns("DescontoItem").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("DescontoItem").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' DescontoItem is editable, while its neighbour ValorOutrasItem is read-only. Likewise
        ' vRatDesc is editable and vRatAcr is read-only.
        Me.DataGridItens.Columns("DescontoItem").ReadOnly = False

        Me.DataGridItens.Columns("ValorOutrasItem").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("ValorOutrasItem").Width = 80
        Me.DataGridItens.Columns("ValorOutrasItem").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("ValorOutrasItem").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DataGridItens.Columns("ValorOutrasItem").ReadOnly = True

        Me.DataGridItens.Columns("vRatDesc").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("vRatDesc").Width = 80
        Me.DataGridItens.Columns("vRatDesc").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("vRatDesc").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DataGridItens.Columns("vRatDesc").ReadOnly = False

        Me.DataGridItens.Columns("vRatAcr").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("vRatAcr").Width = 80
        Me.DataGridItens.Columns("vRatAcr").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("vRatAcr").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DataGridItens.Columns("vRatAcr").ReadOnly = True

        Me.DataGridItens.Columns("ValTot").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("ValTot").Width = 90
        Me.DataGridItens.Columns("ValTot").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("ValTot").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' ValTot is read-only, so users cannot type a value into this column.
        Me.DataGridItens.Columns("ValTot").ReadOnly = True

        Me.DataGridItens.Columns("CFOPItem").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("CFOPItem").Width = 40
        Me.DataGridItens.Columns("CFOPItem").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("CFOPItem").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridItens.Columns("CFOPItem").ReadOnly = False

        Me.DataGridItens.Columns("OrigemMercadoria").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("OrigemMercadoria").Width = 230
        Me.DataGridItens.Columns("OrigemMercadoria").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("OrigemMercadoria").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridItens.Columns("OrigemMercadoria").ReadOnly = False

        Me.DataGridItens.Columns("Tributacao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("Tributacao").Width = 265
        Me.DataGridItens.Columns("Tributacao").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("Tributacao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridItens.Columns("Tributacao").ReadOnly = False

        Me.DataGridItens.Columns("ValorBaseICMS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("ValorBaseICMS").Width = 86
        Me.DataGridItens.Columns("ValorBaseICMS").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("ValorBaseICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' In the ICMS group, all three columns (base, rate and amount) are read-only. In the PIS,
        ' COFINS and ISS groups, only the rate columns (PIS, COFINS, ISS) accept edits.
        Me.DataGridItens.Columns("ValorBaseICMS").ReadOnly = True

        Me.DataGridItens.Columns("ICMS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("ICMS").Width = 52
        Me.DataGridItens.Columns("ICMS").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("ICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DataGridItens.Columns("ICMS").ReadOnly = True

        Me.DataGridItens.Columns("ValorICMS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("ValorICMS").Width = 82
        Me.DataGridItens.Columns("ValorICMS").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("ValorICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DataGridItens.Columns("ValorICMS").ReadOnly = True

        Me.DataGridItens.Columns("TributacaoPIS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' TributacaoPIS and TributacaoCOFINS are 355 pixels wide, the widest columns after
        ' infAdProd at 500. Wide columns like these make the grid scroll horizontally rather than
        ' shrink.
        Me.DataGridItens.Columns("TributacaoPIS").Width = 355
        Me.DataGridItens.Columns("TributacaoPIS").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("TributacaoPIS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridItens.Columns("TributacaoPIS").ReadOnly = False

        Me.DataGridItens.Columns("ValorBasePIS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("ValorBasePIS").Width = 82
        Me.DataGridItens.Columns("ValorBasePIS").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("ValorBasePIS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DataGridItens.Columns("ValorBasePIS").ReadOnly = True

        Me.DataGridItens.Columns("PIS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("PIS").Width = 65
        Me.DataGridItens.Columns("PIS").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("PIS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DataGridItens.Columns("PIS").ReadOnly = False

        Me.DataGridItens.Columns("ValorPIS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("ValorPIS").Width = 80
        Me.DataGridItens.Columns("ValorPIS").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("ValorPIS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DataGridItens.Columns("ValorPIS").ReadOnly = True

        Me.DataGridItens.Columns("TributacaoCOFINS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("TributacaoCOFINS").Width = 355
        Me.DataGridItens.Columns("TributacaoCOFINS").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("TributacaoCOFINS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridItens.Columns("TributacaoCOFINS").ReadOnly = False

        Me.DataGridItens.Columns("ValorBaseCOFINS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("ValorBaseCOFINS").Width = 82
        Me.DataGridItens.Columns("ValorBaseCOFINS").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("ValorBaseCOFINS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DataGridItens.Columns("ValorBaseCOFINS").ReadOnly = True

        Me.DataGridItens.Columns("COFINS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("COFINS").Width = 65
        Me.DataGridItens.Columns("COFINS").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("COFINS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DataGridItens.Columns("COFINS").ReadOnly = False

        Me.DataGridItens.Columns("ValorCOFINS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("ValorCOFINS").Width = 80
        Me.DataGridItens.Columns("ValorCOFINS").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("ValorCOFINS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DataGridItens.Columns("ValorCOFINS").ReadOnly = True

        Me.DataGridItens.Columns("CodigoServicoISS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("CodigoServicoISS").Width = 56
        Me.DataGridItens.Columns("CodigoServicoISS").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("CodigoServicoISS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridItens.Columns("CodigoServicoISS").ReadOnly = False

        Me.DataGridItens.Columns("ISSQNvDeduc").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("ISSQNvDeduc").Width = 80
        Me.DataGridItens.Columns("ISSQNvDeduc").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("ISSQNvDeduc").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' ISSQNvDeduc and ISSQNvBC are read-only, like the ValorBase columns of the other taxes.
        Me.DataGridItens.Columns("ISSQNvDeduc").ReadOnly = True

        Me.DataGridItens.Columns("ISSQNvBC").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("ISSQNvBC").Width = 80
        Me.DataGridItens.Columns("ISSQNvBC").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("ISSQNvBC").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DataGridItens.Columns("ISSQNvBC").ReadOnly = True

        Me.DataGridItens.Columns("ISS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("ISS").Width = 48
        Me.DataGridItens.Columns("ISS").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("ISS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DataGridItens.Columns("ISS").ReadOnly = False

        Me.DataGridItens.Columns("ValorISS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("ValorISS").Width = 80
        Me.DataGridItens.Columns("ValorISS").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("ValorISS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DataGridItens.Columns("ValorISS").ReadOnly = True

        Me.DataGridItens.Columns("infAdProd").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' infAdProd is 500 pixels wide. Because of the no-wrap setting below, text longer than
        ' that is cut off at the cell edge rather than shown on extra lines.
        Me.DataGridItens.Columns("infAdProd").Width = 500
        Me.DataGridItens.Columns("infAdProd").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("infAdProd").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridItens.Columns("infAdProd").ReadOnly = False

        Me.DataGridItens.Columns("xCampoDet").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("xCampoDet").Width = 80
        Me.DataGridItens.Columns("xCampoDet").DefaultCellStyle.Format = ""
        ' xCampoDet and xTextoDet are text columns, yet their cells are right-aligned, unlike the
        ' other text columns that use MiddleLeft.
        Me.DataGridItens.Columns("xCampoDet").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DataGridItens.Columns("xCampoDet").ReadOnly = False

        Me.DataGridItens.Columns("xTextoDet").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("xTextoDet").Width = 180
        Me.DataGridItens.Columns("xTextoDet").DefaultCellStyle.Format = ""
        Me.DataGridItens.Columns("xTextoDet").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DataGridItens.Columns("xTextoDet").ReadOnly = False

        Me.DataGridItens.Columns("CEST").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridItens.Columns("CEST").Width = 60
        Me.DataGridItens.Columns("CEST").DefaultCellStyle.Format = ""
        ' CEST follows the text pattern and is the last column configured. Any column added to the
        ' grid later keeps the default appearance unless a block like these is added for it.
        Me.DataGridItens.Columns("CEST").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.DataGridItens.Columns("CEST").ReadOnly = False

        ' Set on the grid's default style, so every cell whose value is null or DBNull shows this
        ' placeholder, numeric columns included. The column styles above never set NullValue and
        ' the alternating style below sets only BackColor, so all cells inherit the placeholder.
        ' It changes only what is displayed; the stored value stays null.
        Me.DataGridItens.DefaultCellStyle.NullValue = "<digite>"
        ' No wrapping keeps each cell on one line. Together with the ban on resizing rows below,
        ' every row stays the same height however long the text is.
        Me.DataGridItens.DefaultCellStyle.WrapMode = DataGridViewTriState.False

        ' With AllowUserToAddRows False, the grid shows no empty new row at the bottom. Together
        ' with the delete ban, the set of rows changes only through code, so other code can count
        ' on rows not appearing or disappearing through the grid.
        Me.DataGridItens.AllowUserToAddRows = False
        Me.DataGridItens.AllowUserToDeleteRows = False
        ' Users may drag column borders, so the widths set above are only starting sizes and code
        ' should not rely on them staying fixed.
        Me.DataGridItens.AllowUserToResizeColumns = True
        Me.DataGridItens.AllowUserToResizeRows = False

        ' This is a fresh style object, so only the properties set on it override anything. All
        ' other values still come from the row, column and grid defaults.
        Dim novoEstilo As DataGridViewCellStyle = New DataGridViewCellStyle

        With novoEstilo
            ' Each value is cast to Byte, which would throw if it were outside 0 to 255, and then
            ' back to Integer for FromArgb. The colour is therefore RGB 216, 228, 248, with full
            ' opacity because the alpha value is left at its default.
            .BackColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        End With

        ' Alternating rows are the odd-indexed rows. With five rows, rows 1 and 3 get this
        ' background, and rows 0, 2 and 4 keep the default background. The cell alignments set per
        ' column still apply to alternating rows, because this style sets only BackColor.
        Me.DataGridItens.AlternatingRowsDefaultCellStyle = novoEstilo

        ' With MultiSelect False, the selection never holds more than one cell or row, so code
        ' that reads the current selection sees at most one entry.
        Me.DataGridItens.MultiSelect = False
        ' If the grid itself were read-only, every column would be locked whatever its own flag
        ' says. Keeping it editable is what lets the per-column ReadOnly False settings above take
        ' effect.
        Me.DataGridItens.ReadOnly = False

        ' RowHeaderSelect selects single cells on a cell click and a whole row only on a
        ' row-header click. Because the next line hides the row headers, mouse clicks in this grid
        ' select single cells.
        Me.DataGridItens.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        Me.DataGridItens.RowHeadersVisible = False

    End Sub

End Class
