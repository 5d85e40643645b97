' Builds the column layout of a data grid from scratch: it detaches any data source, empties rows
' and columns, then adds one column per field, each with its Name, header and DataPropertyName set
' to the same field name, so that a data source assigned afterwards fills cells by name. Two
' columns are drop-down lists rather than text: Segmento, whose choices come from a segment list,
' and BuscarProtocolo, whose choices are loaded for the NCM and UF currently in txtNCM and cmbUF
' together with DataGridView2. Both lists are loaded through one MatrizSegmentosDados object.
' Columns appear in the order of the Add calls, grouped by the suffixes InterEst, Ind, Atc and
' Var, then an unsuffixed set. The grid must be built before rows are bound, and rebuilt when NCM
' or UF change if the protocol choices are to follow them.
Imports TORROREXFuncoes

Partial Public Class frmMatrizSefaz
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces every column of the grid it is given, so columns added to that grid before the call
    ''' do not survive it. The grid is passed ByRef but never reassigned, so the caller sees the
    ''' same object changed in place. The method also reads the form's txtNCM, cmbUF and
    ''' DataGridView2, so their state at call time shapes the protocol list. If either list load
    ''' throws, the grid is left with only the columns added up to that point and no data source.
    ''' </summary>
    Public Sub CriaColunasDataGrid(ByRef DataGridView1 As DataGridView)

        ' Detaching the data source must come first: Rows.Clear raises InvalidOperationException
        ' on a grid that is bound to a data source, so with a previous binding still attached the
        ' next line would fail.
        DataGridView1.DataSource = Nothing

        DataGridView1.Rows.Clear() 'Limpa Previo 
        ' Clearing the columns gives each Add below an empty collection, so the Item lookups by
        ' name can only find columns created in this call and never one left over from an earlier
        ' build.
        DataGridView1.Columns.Clear()

        ' Every text column follows the same two-line pattern. Add(name, header) creates a
        ' text-box column whose Name and HeaderText are both the field name. Item(name) then finds
        ' that column again by Name so DataPropertyName can be set to the same string. The name
        ' given to Item must equal the one given to Add, or the lookup misses the new column.
        ' DataPropertyName must name a field of the data source attached later, or that column
        ' gets no values from it.
        DataGridView1.Columns.Add("Produto", "Produto")
        DataGridView1.Columns.Item("Produto").DataPropertyName = "Produto"
        DataGridView1.Columns.Add("UF", "UF")
        DataGridView1.Columns.Item("UF").DataPropertyName = "UF"
        ' VigenciaInicioPK and VigenciaInicio, added a few lines below, are separate columns bound
        ' to separate fields; an edit to one cell in the grid does not change the other.
        DataGridView1.Columns.Add("VigenciaInicioPK", "VigenciaInicioPK")
        DataGridView1.Columns.Item("VigenciaInicioPK").DataPropertyName = "VigenciaInicioPK"
        ' Both flags are created by Add(name, header), which makes text-box columns, so a Boolean
        ' field shows here as text rather than as a check box. A different cell type would need a
        ' column object built and added the way Segmento is below.
        DataGridView1.Columns.Add("FlagSalvar", "FlagSalvar")
        DataGridView1.Columns.Item("FlagSalvar").DataPropertyName = "FlagSalvar"
        DataGridView1.Columns.Add("FlagProducao", "FlagProducao")
        DataGridView1.Columns.Item("FlagProducao").DataPropertyName = "FlagProducao"
        ' No column in this method gets a DefaultCellStyle.Format, so dates such as these and all
        ' the rate columns further down show in the grid's default text form for the bound values.
        DataGridView1.Columns.Add("VigenciaInicio", "VigenciaInicio")
        DataGridView1.Columns.Item("VigenciaInicio").DataPropertyName = "VigenciaInicio"
        DataGridView1.Columns.Add("VigenciaFinal", "VigenciaFinal")
        DataGridView1.Columns.Item("VigenciaFinal").DataPropertyName = "VigenciaFinal"
        DataGridView1.Columns.Add("OBS", "OBS")
        DataGridView1.Columns.Item("OBS").DataPropertyName = "OBS"
        ' Counting from zero in Add order: Produto 0, UF 1, VigenciaInicioPK 2, FlagSalvar 3,
        ' FlagProducao 4, VigenciaInicio 5, VigenciaFinal 6, OBS 7, and IDSegmento 8. The Segmento
        ' drop-down that follows therefore takes index 9, ProtocolosSalvos 10 and BuscarProtocolo
        ' 11. Inserting a column anywhere above shifts every later index by one.
        DataGridView1.Columns.Add("IDSegmento", "IDSegmento")
        DataGridView1.Columns.Item("IDSegmento").DataPropertyName = "IDSegmento"

        ' Segmento is built as a combo-box column object because Add(name, header) only creates
        ' text-box columns. The object is fully configured, with its list, members and binding
        ' name, before it is handed to the grid.
        Dim ColumnaSegmento As New DataGridViewComboBoxColumn
        ' Local item holder for the segment choices: CarregaComboSegmentos fills it and
        ' BindComboBoxCell passes it to the column. It lives only in this call, so the choices are
        ' those loaded at this moment.
        Dim ComboSegmento As New ComboItem
        ' A single data object, built from Diversos.ConnectionStringDB2, serves both drop-down
        ' loads in this method: the segment list here and the protocol list further down.
        Dim ProdCEST As New MatrizSegmentosDados(Diversos.ConnectionStringDB2)

        ' CarregaComboSegmentos fills ComboSegmento before it is bound to the column, and that
        ' order is kept here. Unlike the protocol list, this load takes no input from the form's
        ' controls.
        ProdCEST.CarregaComboSegmentos(ComboSegmento)
        ' Once bound, the column offers only the entries loaded above. A row attached later whose
        ' Segmento value matches none of their values has no item to show, and the grid raises its
        ' DataError event for that cell.
        ComboSegmento.BindComboBoxCell(ColumnaSegmento)

        ' The Name Segmento is the key used by the Item lookups further down. Changing it here
        ' without changing them would make those lookups miss the column.
        ColumnaSegmento.Name = "Segmento"
        ColumnaSegmento.HeaderText = "(*)        Segmento"
        ' DisplayMember and ValueMember name properties read from each list item. getText gives
        ' the text shown in the cell. getValue gives the value stored in the cell and, through
        ' DataPropertyName, written to the bound Segmento field. Both names must match properties
        ' of the items that BindComboBoxCell supplies.
        ColumnaSegmento.DisplayMember = "getText"
        ColumnaSegmento.ValueMember = "getValue"
        ColumnaSegmento.DataPropertyName = "Segmento"
        ' Adding the prepared object places Segmento directly after IDSegmento, at index 9 in the
        ' count given above.
        DataGridView1.Columns.Add(ColumnaSegmento)

        ' The next three settings go through the collection lookup by Name. The first two assign
        ' the same DataPropertyName and header already set on ColumnaSegmento, so the column keeps
        ' its spaced header text.
        DataGridView1.Columns.Item("Segmento").DataPropertyName = "Segmento"
        DataGridView1.Columns.Item("Segmento").HeaderText = "(*)        Segmento"
        ' Width is a pixel count. The string 200 becomes the integer 200 through Visual Basic's
        ' implicit conversion at run time. No other column's width is set in this method.
        DataGridView1.Columns.Item("Segmento").Width = "200"

        ' ProtocolosSalvos is a plain text column bound to its own field, placed between the two
        ' drop-downs. It is separate from the BuscarProtocolo choice added next, so editing one
        ' cell does not change the other.
        DataGridView1.Columns.Add("ProtocolosSalvos", "ProtocolosSalvos")
        DataGridView1.Columns.Item("ProtocolosSalvos").DataPropertyName = "ProtocolosSalvos"

        ' Second drop-down, built the same way as Segmento but with its own item holder, so the
        ' two lists never share entries.
        Dim ColumnaProt As New DataGridViewComboBoxColumn
        Dim ComboProt As New ComboItem

        ' Unlike the segment list, the protocol choices depend on the form's state when this line
        ' runs: the NCM text with Trim applied, the UF combo text as typed, and DataGridView2. If
        ' txtNCM holds " 1234 ", the call receives "1234", while cmbUF.Text is passed untrimmed.
        ' The list stays fixed after this call, so choices shown after the user edits NCM or UF
        ' reflect the old values until the method runs again.
        ProdCEST.CarregaComboProtocolos(ComboProt, txtNCM.Text.Trim(), cmbUF.Text, DataGridView2)
        ' Because the list is limited by NCM and UF, a row bound later whose BuscarProtocolo value
        ' is not among the loaded values has no matching item, and the grid raises DataError for
        ' that cell.
        ComboProt.BindComboBoxCell(ColumnaProt)

        ColumnaProt.Name = "BuscarProtocolo"
        ColumnaProt.HeaderText = "(*)        BuscarProtocolo"
        ' Same member names as Segmento: getText is shown and getValue is stored and written to
        ' the BuscarProtocolo field.
        ColumnaProt.DisplayMember = "getText"
        ColumnaProt.ValueMember = "getValue"
        ColumnaProt.DataPropertyName = "BuscarProtocolo"
        DataGridView1.Columns.Add(ColumnaProt)

        DataGridView1.Columns.Item("BuscarProtocolo").DataPropertyName = "BuscarProtocolo"
        ' DataPropertyName is set again to the same value, but HeaderText is replaced. The final
        ' header is (*)BuscarProtocolo without the spaces given on ColumnaProt, whereas the
        ' Segmento header keeps its spaces.
        DataGridView1.Columns.Item("BuscarProtocolo").HeaderText = "(*)BuscarProtocolo"

        ' From here to the end, every column is a plain text column created by the Add-then-Item
        ' pattern, so adding a field means adding both lines with the same name three times.
        DataGridView1.Columns.Add("flagFEEF", "flagFEEF")
        DataGridView1.Columns.Item("flagFEEF").DataPropertyName = "flagFEEF"
        ' ICMSAliqEfetiva, CreditoOutorgado, ArtigoCreditoOutorgado and CEST follow flagFEEF at
        ' indexes 13 to 16. They come before all the suffixed groups, so their positions do not
        ' move when those groups change.
        DataGridView1.Columns.Add("ICMSAliqEfetiva", "ICMSAliqEfetiva")
        DataGridView1.Columns.Item("ICMSAliqEfetiva").DataPropertyName = "ICMSAliqEfetiva"
        DataGridView1.Columns.Add("CreditoOutorgado", "CreditoOutorgado")
        DataGridView1.Columns.Item("CreditoOutorgado").DataPropertyName = "CreditoOutorgado"
        DataGridView1.Columns.Add("ArtigoCreditoOutorgado", "ArtigoCreditoOutorgado")
        DataGridView1.Columns.Item("ArtigoCreditoOutorgado").DataPropertyName = "ArtigoCreditoOutorgado"
        DataGridView1.Columns.Add("CEST", "CEST")
        DataGridView1.Columns.Item("CEST").DataPropertyName = "CEST"
        ' First InterEst block, marked 0 in the names, starting at index 17. It has two CST
        ' columns, each immediately followed by a _cBenef partner, then the FCP rate, the
        ' special-benefit reduction and rate, three Lei columns, and a closing trio ending at
        ' ArtigoInterEst, for 13 columns. The 2 block and the unnumbered block further down repeat
        ' this CST-then-_cBenef pairing.
        DataGridView1.Columns.Add("SaidaCST0InterEst", "SaidaCST0InterEst")
        DataGridView1.Columns.Item("SaidaCST0InterEst").DataPropertyName = "SaidaCST0InterEst"
        DataGridView1.Columns.Add("SaidaCST0InterEst_cBenef", "SaidaCST0InterEst_cBenef")
        DataGridView1.Columns.Item("SaidaCST0InterEst_cBenef").DataPropertyName = "SaidaCST0InterEst_cBenef"
        DataGridView1.Columns.Add("CSTBenefEspSaida0InterEst", "CSTBenefEspSaida0InterEst")
        DataGridView1.Columns.Item("CSTBenefEspSaida0InterEst").DataPropertyName = "CSTBenefEspSaida0InterEst"
        DataGridView1.Columns.Add("CSTBenefEspSaida0InterEst_cBenef", "CSTBenefEspSaida0InterEst_cBenef")
        DataGridView1.Columns.Item("CSTBenefEspSaida0InterEst_cBenef").DataPropertyName = "CSTBenefEspSaida0InterEst_cBenef"
        DataGridView1.Columns.Add("SaidaICMSAliqFCP0InterEst", "SaidaICMSAliqFCP0InterEst")
        DataGridView1.Columns.Item("SaidaICMSAliqFCP0InterEst").DataPropertyName = "SaidaICMSAliqFCP0InterEst"
        DataGridView1.Columns.Add("SaidaICMSAliqReducaoBenefEsp0InterEst", "SaidaICMSAliqReducaoBenefEsp0InterEst")
        DataGridView1.Columns.Item("SaidaICMSAliqReducaoBenefEsp0InterEst").DataPropertyName = "SaidaICMSAliqReducaoBenefEsp0InterEst"
        DataGridView1.Columns.Add("AliqBenefEspSaida0InterEst", "AliqBenefEspSaida0InterEst")
        DataGridView1.Columns.Item("AliqBenefEspSaida0InterEst").DataPropertyName = "AliqBenefEspSaida0InterEst"
        DataGridView1.Columns.Add("SaidaLeiICMSFCP0InterEst", "SaidaLeiICMSFCP0InterEst")
        DataGridView1.Columns.Item("SaidaLeiICMSFCP0InterEst").DataPropertyName = "SaidaLeiICMSFCP0InterEst"
        DataGridView1.Columns.Add("SaidaLeiICMS0InterEst", "SaidaLeiICMS0InterEst")
        DataGridView1.Columns.Item("SaidaLeiICMS0InterEst").DataPropertyName = "SaidaLeiICMS0InterEst"
        DataGridView1.Columns.Add("LeiBenefEspSaida0InterEst", "LeiBenefEspSaida0InterEst")
        DataGridView1.Columns.Item("LeiBenefEspSaida0InterEst").DataPropertyName = "LeiBenefEspSaida0InterEst"
        ' Closing trio of the 0 block: only the first name carries the Ind marker. The 2 block
        ' closes with the same trio using Atc, and the unnumbered block with Var.
        DataGridView1.Columns.Add("CargaLiquidaIndInterEst", "CargaLiquidaIndInterEst")
        DataGridView1.Columns.Item("CargaLiquidaIndInterEst").DataPropertyName = "CargaLiquidaIndInterEst"
        DataGridView1.Columns.Add("ICMSValorPautaOpeIntInterEst", "ICMSValorPautaOpeIntInterEst")
        DataGridView1.Columns.Item("ICMSValorPautaOpeIntInterEst").DataPropertyName = "ICMSValorPautaOpeIntInterEst"
        DataGridView1.Columns.Add("ArtigoInterEst", "ArtigoInterEst")
        DataGridView1.Columns.Item("ArtigoInterEst").DataPropertyName = "ArtigoInterEst"
        'Industria
        DataGridView1.Columns.Add("CSTIndInterEst", "CSTIndInterEst")
        ' Industria entry set for InterEst, beginning with CSTIndInterEst just above. It has eight
        ' columns: CST, special-benefit CST, FCP rate, special-benefit reduction, special-benefit
        ' rate, and three Lei columns. ICMSAliqOpeIntFCPInterEst, LeiICMSOpetIntFCPInterEst and
        ' LeiICMSOpetIntInterEst carry no Ind marker, so a search by that marker misses them. The
        ' Atc and Var entry sets use the same eight-column sequence.
        DataGridView1.Columns.Item("CSTIndInterEst").DataPropertyName = "CSTIndInterEst"
        DataGridView1.Columns.Add("CSTBenefEspEntradaIndInterEst", "CSTBenefEspEntradaIndInterEst")
        DataGridView1.Columns.Item("CSTBenefEspEntradaIndInterEst").DataPropertyName = "CSTBenefEspEntradaIndInterEst"
        DataGridView1.Columns.Add("ICMSAliqOpeIntFCPInterEst", "ICMSAliqOpeIntFCPInterEst")
        DataGridView1.Columns.Item("ICMSAliqOpeIntFCPInterEst").DataPropertyName = "ICMSAliqOpeIntFCPInterEst"
        DataGridView1.Columns.Add("ICMSReducBenefEspEntradaIndInterEst", "ICMSReducBenefEspEntradaIndInterEst")
        DataGridView1.Columns.Item("ICMSReducBenefEspEntradaIndInterEst").DataPropertyName = "ICMSReducBenefEspEntradaIndInterEst"
        DataGridView1.Columns.Add("AliqBenefEspEntradaIndInterEst", "AliqBenefEspEntradaIndInterEst")
        DataGridView1.Columns.Item("AliqBenefEspEntradaIndInterEst").DataPropertyName = "AliqBenefEspEntradaIndInterEst"
        DataGridView1.Columns.Add("LeiICMSOpetIntFCPInterEst", "LeiICMSOpetIntFCPInterEst")
        DataGridView1.Columns.Item("LeiICMSOpetIntFCPInterEst").DataPropertyName = "LeiICMSOpetIntFCPInterEst"
        DataGridView1.Columns.Add("LeiICMSOpetIntInterEst", "LeiICMSOpetIntInterEst")
        DataGridView1.Columns.Item("LeiICMSOpetIntInterEst").DataPropertyName = "LeiICMSOpetIntInterEst"
        DataGridView1.Columns.Add("LeiBenefEspEntradaIndInterEst", "LeiBenefEspEntradaIndInterEst")
        DataGridView1.Columns.Item("LeiBenefEspEntradaIndInterEst").DataPropertyName = "LeiBenefEspEntradaIndInterEst"
        ''NOVOS TAGS ICMS50
        DataGridView1.Columns.Add("ICMSReducOpeInterIndAliq1InterEst", "ICMSReducOpeInterIndAliq1InterEst")
        ' Twelve columns from ICMSReducOpeInterIndAliq1InterEst to
        ' ICMSReducOpeInterIndReduc6InterEst form six numbered pairs, each Aliq immediately
        ' followed by the Reduc with the same number. The Atc, Var and unsuffixed pair sets below
        ' use the same 1-to-6 numbering and order.
        DataGridView1.Columns.Item("ICMSReducOpeInterIndAliq1InterEst").DataPropertyName = "ICMSReducOpeInterIndAliq1InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterIndReduc1InterEst", "ICMSReducOpeInterIndReduc1InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterIndReduc1InterEst").DataPropertyName = "ICMSReducOpeInterIndReduc1InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterIndAliq2InterEst", "ICMSReducOpeInterIndAliq2InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterIndAliq2InterEst").DataPropertyName = "ICMSReducOpeInterIndAliq2InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterIndReduc2InterEst", "ICMSReducOpeInterIndReduc2InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterIndReduc2InterEst").DataPropertyName = "ICMSReducOpeInterIndReduc2InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterIndAliq3InterEst", "ICMSReducOpeInterIndAliq3InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterIndAliq3InterEst").DataPropertyName = "ICMSReducOpeInterIndAliq3InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterIndReduc3InterEst", "ICMSReducOpeInterIndReduc3InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterIndReduc3InterEst").DataPropertyName = "ICMSReducOpeInterIndReduc3InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterIndAliq4InterEst", "ICMSReducOpeInterIndAliq4InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterIndAliq4InterEst").DataPropertyName = "ICMSReducOpeInterIndAliq4InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterIndReduc4InterEst", "ICMSReducOpeInterIndReduc4InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterIndReduc4InterEst").DataPropertyName = "ICMSReducOpeInterIndReduc4InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterIndAliq5InterEst", "ICMSReducOpeInterIndAliq5InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterIndAliq5InterEst").DataPropertyName = "ICMSReducOpeInterIndAliq5InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterIndReduc5InterEst", "ICMSReducOpeInterIndReduc5InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterIndReduc5InterEst").DataPropertyName = "ICMSReducOpeInterIndReduc5InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterIndAliq6InterEst", "ICMSReducOpeInterIndAliq6InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterIndAliq6InterEst").DataPropertyName = "ICMSReducOpeInterIndAliq6InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterIndReduc6InterEst", "ICMSReducOpeInterIndReduc6InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterIndReduc6InterEst").DataPropertyName = "ICMSReducOpeInterIndReduc6InterEst"
        DataGridView1.Columns.Add("SaidaCST2InterEst", "SaidaCST2InterEst")
        ' InterEst block 2 follows block 0 column for column, with 2 in place of 0. It has the
        ' same 13 columns, and its closing trio uses the Atc marker: CargaLiquidaAtcInterEst,
        ' ICMSValorPautaOpeIntAtcInterEst and ArtigoAtcInterEst.
        DataGridView1.Columns.Item("SaidaCST2InterEst").DataPropertyName = "SaidaCST2InterEst"
        DataGridView1.Columns.Add("SaidaCST2InterEst_cBenef", "SaidaCST2InterEst_cBenef")
        DataGridView1.Columns.Item("SaidaCST2InterEst_cBenef").DataPropertyName = "SaidaCST2InterEst_cBenef"
        DataGridView1.Columns.Add("CSTBenefEspSaida2InterEst", "CSTBenefEspSaida2InterEst")
        DataGridView1.Columns.Item("CSTBenefEspSaida2InterEst").DataPropertyName = "CSTBenefEspSaida2InterEst"
        DataGridView1.Columns.Add("CSTBenefEspSaida2InterEst_cBenef", "CSTBenefEspSaida2InterEst_cBenef")
        DataGridView1.Columns.Item("CSTBenefEspSaida2InterEst_cBenef").DataPropertyName = "CSTBenefEspSaida2InterEst_cBenef"
        DataGridView1.Columns.Add("SaidaICMSAliqFCP2InterEst", "SaidaICMSAliqFCP2InterEst")
        DataGridView1.Columns.Item("SaidaICMSAliqFCP2InterEst").DataPropertyName = "SaidaICMSAliqFCP2InterEst"
        DataGridView1.Columns.Add("SaidaICMSAliqReducaoBenefEsp2InterEst", "SaidaICMSAliqReducaoBenefEsp2InterEst")
        DataGridView1.Columns.Item("SaidaICMSAliqReducaoBenefEsp2InterEst").DataPropertyName = "SaidaICMSAliqReducaoBenefEsp2InterEst"
        DataGridView1.Columns.Add("AliqBenefEspSaida2InterEst", "AliqBenefEspSaida2InterEst")
        DataGridView1.Columns.Item("AliqBenefEspSaida2InterEst").DataPropertyName = "AliqBenefEspSaida2InterEst"
        DataGridView1.Columns.Add("SaidaLeiICMSFCP2InterEst", "SaidaLeiICMSFCP2InterEst")
        DataGridView1.Columns.Item("SaidaLeiICMSFCP2InterEst").DataPropertyName = "SaidaLeiICMSFCP2InterEst"
        DataGridView1.Columns.Add("SaidaLeiICMS2InterEst", "SaidaLeiICMS2InterEst")
        DataGridView1.Columns.Item("SaidaLeiICMS2InterEst").DataPropertyName = "SaidaLeiICMS2InterEst"
        DataGridView1.Columns.Add("LeiBenefEspSaida2InterEst", "LeiBenefEspSaida2InterEst")
        DataGridView1.Columns.Item("LeiBenefEspSaida2InterEst").DataPropertyName = "LeiBenefEspSaida2InterEst"
        DataGridView1.Columns.Add("CargaLiquidaAtcInterEst", "CargaLiquidaAtcInterEst")
        DataGridView1.Columns.Item("CargaLiquidaAtcInterEst").DataPropertyName = "CargaLiquidaAtcInterEst"
        DataGridView1.Columns.Add("ICMSValorPautaOpeIntAtcInterEst", "ICMSValorPautaOpeIntAtcInterEst")
        DataGridView1.Columns.Item("ICMSValorPautaOpeIntAtcInterEst").DataPropertyName = "ICMSValorPautaOpeIntAtcInterEst"
        DataGridView1.Columns.Add("ArtigoAtcInterEst", "ArtigoAtcInterEst")
        DataGridView1.Columns.Item("ArtigoAtcInterEst").DataPropertyName = "ArtigoAtcInterEst"
        'Atacadista
        DataGridView1.Columns.Add("CSTAtcInterEst", "CSTAtcInterEst")
        DataGridView1.Columns.Item("CSTAtcInterEst").DataPropertyName = "CSTAtcInterEst"
        ' Atacadista entry set for InterEst, beginning with CSTAtcInterEst just above. It repeats
        ' the eight-column Industria sequence with Atc in every name, including the FCP and Lei
        ' columns that lack a marker in the Ind set.
        DataGridView1.Columns.Add("CSTBenefEspEntradaAtcInterEst", "CSTBenefEspEntradaAtcInterEst")
        DataGridView1.Columns.Item("CSTBenefEspEntradaAtcInterEst").DataPropertyName = "CSTBenefEspEntradaAtcInterEst"
        DataGridView1.Columns.Add("ICMSAliqOpeIntFCPAtcInterEst", "ICMSAliqOpeIntFCPAtcInterEst")
        DataGridView1.Columns.Item("ICMSAliqOpeIntFCPAtcInterEst").DataPropertyName = "ICMSAliqOpeIntFCPAtcInterEst"
        DataGridView1.Columns.Add("ICMSReducBenefEspEntradaAtcInterEst", "ICMSReducBenefEspEntradaAtcInterEst")
        DataGridView1.Columns.Item("ICMSReducBenefEspEntradaAtcInterEst").DataPropertyName = "ICMSReducBenefEspEntradaAtcInterEst"
        DataGridView1.Columns.Add("AliqBenefEspEntradaAtcInterEst", "AliqBenefEspEntradaAtcInterEst")
        DataGridView1.Columns.Item("AliqBenefEspEntradaAtcInterEst").DataPropertyName = "AliqBenefEspEntradaAtcInterEst"
        DataGridView1.Columns.Add("LeiICMSOpetIntFCPAtcInterEst", "LeiICMSOpetIntFCPAtcInterEst")
        DataGridView1.Columns.Item("LeiICMSOpetIntFCPAtcInterEst").DataPropertyName = "LeiICMSOpetIntFCPAtcInterEst"
        DataGridView1.Columns.Add("LeiICMSOpetIntAtcInterEst", "LeiICMSOpetIntAtcInterEst")
        DataGridView1.Columns.Item("LeiICMSOpetIntAtcInterEst").DataPropertyName = "LeiICMSOpetIntAtcInterEst"
        DataGridView1.Columns.Add("LeiBenefEspEntradaAtcInterEst", "LeiBenefEspEntradaAtcInterEst")
        DataGridView1.Columns.Item("LeiBenefEspEntradaAtcInterEst").DataPropertyName = "LeiBenefEspEntradaAtcInterEst"
        ' Atc counterpart of the six Ind pairs, with the same numbering and Aliq-then-Reduc order,
        ' so pair n sits at the same offset within each pair set.
        DataGridView1.Columns.Add("ICMSReducOpeInterAtcAliq1InterEst", "ICMSReducOpeInterAtcAliq1InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterAtcAliq1InterEst").DataPropertyName = "ICMSReducOpeInterAtcAliq1InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterAtcReduc1InterEst", "ICMSReducOpeInterAtcReduc1InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterAtcReduc1InterEst").DataPropertyName = "ICMSReducOpeInterAtcReduc1InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterAtcAliq2InterEst", "ICMSReducOpeInterAtcAliq2InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterAtcAliq2InterEst").DataPropertyName = "ICMSReducOpeInterAtcAliq2InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterAtcReduc2InterEst", "ICMSReducOpeInterAtcReduc2InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterAtcReduc2InterEst").DataPropertyName = "ICMSReducOpeInterAtcReduc2InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterAtcAliq3InterEst", "ICMSReducOpeInterAtcAliq3InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterAtcAliq3InterEst").DataPropertyName = "ICMSReducOpeInterAtcAliq3InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterAtcReduc3InterEst", "ICMSReducOpeInterAtcReduc3InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterAtcReduc3InterEst").DataPropertyName = "ICMSReducOpeInterAtcReduc3InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterAtcAliq4InterEst", "ICMSReducOpeInterAtcAliq4InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterAtcAliq4InterEst").DataPropertyName = "ICMSReducOpeInterAtcAliq4InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterAtcReduc4InterEst", "ICMSReducOpeInterAtcReduc4InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterAtcReduc4InterEst").DataPropertyName = "ICMSReducOpeInterAtcReduc4InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterAtcAliq5InterEst", "ICMSReducOpeInterAtcAliq5InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterAtcAliq5InterEst").DataPropertyName = "ICMSReducOpeInterAtcAliq5InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterAtcReduc5InterEst", "ICMSReducOpeInterAtcReduc5InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterAtcReduc5InterEst").DataPropertyName = "ICMSReducOpeInterAtcReduc5InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterAtcAliq6InterEst", "ICMSReducOpeInterAtcAliq6InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterAtcAliq6InterEst").DataPropertyName = "ICMSReducOpeInterAtcAliq6InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterAtcReduc6InterEst", "ICMSReducOpeInterAtcReduc6InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterAtcReduc6InterEst").DataPropertyName = "ICMSReducOpeInterAtcReduc6InterEst"
        DataGridView1.Columns.Add("SaidaCSTInterEst", "SaidaCSTInterEst")
        ' Unnumbered InterEst block, beginning with SaidaCSTInterEst just above. It has the CST
        ' and special-benefit CST, each with its _cBenef partner, then the FCP and reduction rates
        ' and three Lei columns. Its closing trio, under the Varejo marker, carries Var.
        DataGridView1.Columns.Item("SaidaCSTInterEst").DataPropertyName = "SaidaCSTInterEst"
        DataGridView1.Columns.Add("SaidaCSTInterEst_cBenef", "SaidaCSTInterEst_cBenef")
        DataGridView1.Columns.Item("SaidaCSTInterEst_cBenef").DataPropertyName = "SaidaCSTInterEst_cBenef"
        DataGridView1.Columns.Add("CSTBenefEspSaidaInterEst", "CSTBenefEspSaidaInterEst")
        DataGridView1.Columns.Item("CSTBenefEspSaidaInterEst").DataPropertyName = "CSTBenefEspSaidaInterEst"
        DataGridView1.Columns.Add("CSTBenefEspSaidaInterEst_cBenef", "CSTBenefEspSaidaInterEst_cBenef")
        DataGridView1.Columns.Item("CSTBenefEspSaidaInterEst_cBenef").DataPropertyName = "CSTBenefEspSaidaInterEst_cBenef"
        DataGridView1.Columns.Add("SaidaICMSAliqFCPInterEst", "SaidaICMSAliqFCPInterEst")
        DataGridView1.Columns.Item("SaidaICMSAliqFCPInterEst").DataPropertyName = "SaidaICMSAliqFCPInterEst"
        DataGridView1.Columns.Add("SaidaICMSAliqReducaoBenefEspInterEst", "SaidaICMSAliqReducaoBenefEspInterEst")
        DataGridView1.Columns.Item("SaidaICMSAliqReducaoBenefEspInterEst").DataPropertyName = "SaidaICMSAliqReducaoBenefEspInterEst"
        DataGridView1.Columns.Add("SaidaLeiICMSFCPInterEst", "SaidaLeiICMSFCPInterEst")
        DataGridView1.Columns.Item("SaidaLeiICMSFCPInterEst").DataPropertyName = "SaidaLeiICMSFCPInterEst"
        DataGridView1.Columns.Add("SaidaLeiICMSInterEst", "SaidaLeiICMSInterEst")
        DataGridView1.Columns.Item("SaidaLeiICMSInterEst").DataPropertyName = "SaidaLeiICMSInterEst"
        DataGridView1.Columns.Add("LeiBenefEspSaidaInterEst", "LeiBenefEspSaidaInterEst")
        DataGridView1.Columns.Item("LeiBenefEspSaidaInterEst").DataPropertyName = "LeiBenefEspSaidaInterEst"
        'Varejo
        DataGridView1.Columns.Add("CargaLiquidaVarInterEst", "CargaLiquidaVarInterEst")
        DataGridView1.Columns.Item("CargaLiquidaVarInterEst").DataPropertyName = "CargaLiquidaVarInterEst"
        DataGridView1.Columns.Add("ICMSValorPautaOpeIntVarInterEst", "ICMSValorPautaOpeIntVarInterEst")
        DataGridView1.Columns.Item("ICMSValorPautaOpeIntVarInterEst").DataPropertyName = "ICMSValorPautaOpeIntVarInterEst"
        DataGridView1.Columns.Add("ArtigoVarInterEst", "ArtigoVarInterEst")
        DataGridView1.Columns.Item("ArtigoVarInterEst").DataPropertyName = "ArtigoVarInterEst"
        DataGridView1.Columns.Add("CSTVarrInterEst", "CSTVarrInterEst")
        ' Varejo entry set for InterEst. Its CST column is named CSTVarrInterEst, and that same
        ' spelling is used as its Name, header and DataPropertyName, so the Item lookup and the
        ' source field both follow it as written. The other seven columns match the Ind and Atc
        ' sequence with Var.
        DataGridView1.Columns.Item("CSTVarrInterEst").DataPropertyName = "CSTVarrInterEst"
        DataGridView1.Columns.Add("CSTBenefEspEntradaVarInterEst", "CSTBenefEspEntradaVarInterEst")
        DataGridView1.Columns.Item("CSTBenefEspEntradaVarInterEst").DataPropertyName = "CSTBenefEspEntradaVarInterEst"
        DataGridView1.Columns.Add("ICMSAliqOpeIntFCPVarInterEst", "ICMSAliqOpeIntFCPVarInterEst")
        DataGridView1.Columns.Item("ICMSAliqOpeIntFCPVarInterEst").DataPropertyName = "ICMSAliqOpeIntFCPVarInterEst"
        DataGridView1.Columns.Add("ICMSReducBenefEspEntradaVarInterEst", "ICMSReducBenefEspEntradaVarInterEst")
        DataGridView1.Columns.Item("ICMSReducBenefEspEntradaVarInterEst").DataPropertyName = "ICMSReducBenefEspEntradaVarInterEst"
        DataGridView1.Columns.Add("AliqBenefEspEntradaVarInterEst", "AliqBenefEspEntradaVarInterEst")
        DataGridView1.Columns.Item("AliqBenefEspEntradaVarInterEst").DataPropertyName = "AliqBenefEspEntradaVarInterEst"
        DataGridView1.Columns.Add("LeiICMSOpetIntFCPVarInterEst", "LeiICMSOpetIntFCPVarInterEst")
        DataGridView1.Columns.Item("LeiICMSOpetIntFCPVarInterEst").DataPropertyName = "LeiICMSOpetIntFCPVarInterEst"
        DataGridView1.Columns.Add("LeiICMSOpetIntVarInterEst", "LeiICMSOpetIntVarInterEst")
        DataGridView1.Columns.Item("LeiICMSOpetIntVarInterEst").DataPropertyName = "LeiICMSOpetIntVarInterEst"
        DataGridView1.Columns.Add("LeiBenefEspEntradaVarInterEst", "LeiBenefEspEntradaVarInterEst")
        DataGridView1.Columns.Item("LeiBenefEspEntradaVarInterEst").DataPropertyName = "LeiBenefEspEntradaVarInterEst"
        ' RE trio for InterEst: CST, ECF rate and Lei. It is the only Saida CST column in the
        ' method without a _cBenef partner. The same trio appears near the end without the
        ' InterEst suffix.
        DataGridView1.Columns.Add("SaidaCSTREInterEst", "SaidaCSTREInterEst")
        DataGridView1.Columns.Item("SaidaCSTREInterEst").DataPropertyName = "SaidaCSTREInterEst"
        DataGridView1.Columns.Add("SaidaICMSAliqECFREInterEst", "SaidaICMSAliqECFREInterEst")
        DataGridView1.Columns.Item("SaidaICMSAliqECFREInterEst").DataPropertyName = "SaidaICMSAliqECFREInterEst"
        DataGridView1.Columns.Add("SaidaLeiICMSREInterEst", "SaidaLeiICMSREInterEst")
        DataGridView1.Columns.Item("SaidaLeiICMSREInterEst").DataPropertyName = "SaidaLeiICMSREInterEst"
        ' Var counterpart of the six numbered pairs, ending the InterEst columns; all columns
        ' added after these carry no InterEst suffix.
        DataGridView1.Columns.Add("ICMSReducOpeInterVarAliq1InterEst", "ICMSReducOpeInterVarAliq1InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterVarAliq1InterEst").DataPropertyName = "ICMSReducOpeInterVarAliq1InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterVarReduc1InterEst", "ICMSReducOpeInterVarReduc1InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterVarReduc1InterEst").DataPropertyName = "ICMSReducOpeInterVarReduc1InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterVarAliq2InterEst", "ICMSReducOpeInterVarAliq2InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterVarAliq2InterEst").DataPropertyName = "ICMSReducOpeInterVarAliq2InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterVarReduc2InterEst", "ICMSReducOpeInterVarReduc2InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterVarReduc2InterEst").DataPropertyName = "ICMSReducOpeInterVarReduc2InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterVarAliq3InterEst", "ICMSReducOpeInterVarAliq3InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterVarAliq3InterEst").DataPropertyName = "ICMSReducOpeInterVarAliq3InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterVarReduc3InterEst", "ICMSReducOpeInterVarReduc3InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterVarReduc3InterEst").DataPropertyName = "ICMSReducOpeInterVarReduc3InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterVarAliq4InterEst", "ICMSReducOpeInterVarAliq4InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterVarAliq4InterEst").DataPropertyName = "ICMSReducOpeInterVarAliq4InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterVarReduc4InterEst", "ICMSReducOpeInterVarReduc4InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterVarReduc4InterEst").DataPropertyName = "ICMSReducOpeInterVarReduc4InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterVarAliq5InterEst", "ICMSReducOpeInterVarAliq5InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterVarAliq5InterEst").DataPropertyName = "ICMSReducOpeInterVarAliq5InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterVarReduc5InterEst", "ICMSReducOpeInterVarReduc5InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterVarReduc5InterEst").DataPropertyName = "ICMSReducOpeInterVarReduc5InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterVarAliq6InterEst", "ICMSReducOpeInterVarAliq6InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterVarAliq6InterEst").DataPropertyName = "ICMSReducOpeInterVarAliq6InterEst"
        DataGridView1.Columns.Add("ICMSReducOpeInterVarReduc6InterEst", "ICMSReducOpeInterVarReduc6InterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterVarReduc6InterEst").DataPropertyName = "ICMSReducOpeInterVarReduc6InterEst"

        ' The unsuffixed columns start here. First come the rate, operation reduction and
        ' operation rate, two Lei columns, and three IVA values. They are followed by a 12-column
        ' set of six Aliq/Reduc pairs with the same numbering as the three InterEst pair sets.
        DataGridView1.Columns.Add("ICMSAliqConfaz", "ICMSAliqConfaz")
        DataGridView1.Columns.Item("ICMSAliqConfaz").DataPropertyName = "ICMSAliqConfaz"
        DataGridView1.Columns.Add("ICMSReducOpeInterEst", "ICMSReducOpeInterEst")
        DataGridView1.Columns.Item("ICMSReducOpeInterEst").DataPropertyName = "ICMSReducOpeInterEst"
        DataGridView1.Columns.Add("ICMSAliqOpeInterEst", "ICMSAliqOpeInterEst")
        DataGridView1.Columns.Item("ICMSAliqOpeInterEst").DataPropertyName = "ICMSAliqOpeInterEst"
        DataGridView1.Columns.Add("LeiICMSConfaz", "LeiICMSConfaz")
        DataGridView1.Columns.Item("LeiICMSConfaz").DataPropertyName = "LeiICMSConfaz"
        DataGridView1.Columns.Add("LeiICMSOpeInterEst", "LeiICMSOpeInterEst")
        DataGridView1.Columns.Item("LeiICMSOpeInterEst").DataPropertyName = "LeiICMSOpeInterEst"
        DataGridView1.Columns.Add("IVAConfaz", "IVAConfaz")
        DataGridView1.Columns.Item("IVAConfaz").DataPropertyName = "IVAConfaz"
        DataGridView1.Columns.Add("IVAAjustadoConfaz", "IVAAjustadoConfaz")
        DataGridView1.Columns.Item("IVAAjustadoConfaz").DataPropertyName = "IVAAjustadoConfaz"
        DataGridView1.Columns.Add("IVAAjustadoImpConfaz", "IVAAjustadoImpConfaz")
        DataGridView1.Columns.Item("IVAAjustadoImpConfaz").DataPropertyName = "IVAAjustadoImpConfaz"
        ' Unsuffixed pair set: ICMSReducOpeInterAliq1 through ICMSReducOpeInterReduc6, alternating
        ' Aliq and Reduc, with no Ind, Atc or Var marker.
        DataGridView1.Columns.Add("ICMSReducOpeInterAliq1", "ICMSReducOpeInterAliq1")
        DataGridView1.Columns.Item("ICMSReducOpeInterAliq1").DataPropertyName = "ICMSReducOpeInterAliq1"
        DataGridView1.Columns.Add("ICMSReducOpeInterReduc1", "ICMSReducOpeInterReduc1")
        DataGridView1.Columns.Item("ICMSReducOpeInterReduc1").DataPropertyName = "ICMSReducOpeInterReduc1"
        DataGridView1.Columns.Add("ICMSReducOpeInterAliq2", "ICMSReducOpeInterAliq2")
        DataGridView1.Columns.Item("ICMSReducOpeInterAliq2").DataPropertyName = "ICMSReducOpeInterAliq2"
        DataGridView1.Columns.Add("ICMSReducOpeInterReduc2", "ICMSReducOpeInterReduc2")
        DataGridView1.Columns.Item("ICMSReducOpeInterReduc2").DataPropertyName = "ICMSReducOpeInterReduc2"
        DataGridView1.Columns.Add("ICMSReducOpeInterAliq3", "ICMSReducOpeInterAliq3")
        DataGridView1.Columns.Item("ICMSReducOpeInterAliq3").DataPropertyName = "ICMSReducOpeInterAliq3"
        DataGridView1.Columns.Add("ICMSReducOpeInterReduc3", "ICMSReducOpeInterReduc3")
        DataGridView1.Columns.Item("ICMSReducOpeInterReduc3").DataPropertyName = "ICMSReducOpeInterReduc3"
        DataGridView1.Columns.Add("ICMSReducOpeInterAliq4", "ICMSReducOpeInterAliq4")
        DataGridView1.Columns.Item("ICMSReducOpeInterAliq4").DataPropertyName = "ICMSReducOpeInterAliq4"
        DataGridView1.Columns.Add("ICMSReducOpeInterReduc4", "ICMSReducOpeInterReduc4")
        DataGridView1.Columns.Item("ICMSReducOpeInterReduc4").DataPropertyName = "ICMSReducOpeInterReduc4"
        DataGridView1.Columns.Add("ICMSReducOpeInterAliq5", "ICMSReducOpeInterAliq5")
        DataGridView1.Columns.Item("ICMSReducOpeInterAliq5").DataPropertyName = "ICMSReducOpeInterAliq5"
        DataGridView1.Columns.Add("ICMSReducOpeInterReduc5", "ICMSReducOpeInterReduc5")
        DataGridView1.Columns.Item("ICMSReducOpeInterReduc5").DataPropertyName = "ICMSReducOpeInterReduc5"
        DataGridView1.Columns.Add("ICMSReducOpeInterAliq6", "ICMSReducOpeInterAliq6")
        DataGridView1.Columns.Item("ICMSReducOpeInterAliq6").DataPropertyName = "ICMSReducOpeInterAliq6"
        DataGridView1.Columns.Add("ICMSReducOpeInterReduc6", "ICMSReducOpeInterReduc6")
        DataGridView1.Columns.Item("ICMSReducOpeInterReduc6").DataPropertyName = "ICMSReducOpeInterReduc6"

        ''''''''ICMSINTRA
        DataGridView1.Columns.Add("SaidaCST0", "SaidaCST0")
        DataGridView1.Columns.Item("SaidaCST0").DataPropertyName = "SaidaCST0"
        ' Block 0 after the ICMSINTRA marker, beginning with SaidaCST0 just above. It has 16
        ' columns: compared with InterEst block 0, it adds SaidaCSTECF0 with its _cBenef,
        ' SaidaICMSAliq0, SaidaICMSAliqReducao0, SaidaICMSAliqECF0 and
        ' SaidaICMSAliqConsFinalReducao0, and it has no closing trio of its own.
        DataGridView1.Columns.Add("SaidaCST0_cBenef", "SaidaCST0_cBenef")
        DataGridView1.Columns.Item("SaidaCST0_cBenef").DataPropertyName = "SaidaCST0_cBenef"
        DataGridView1.Columns.Add("CSTBenefEspSaida0", "CSTBenefEspSaida0")
        DataGridView1.Columns.Item("CSTBenefEspSaida0").DataPropertyName = "CSTBenefEspSaida0"
        DataGridView1.Columns.Add("CSTBenefEspSaida0_cBenef", "CSTBenefEspSaida0_cBenef")
        DataGridView1.Columns.Item("CSTBenefEspSaida0_cBenef").DataPropertyName = "CSTBenefEspSaida0_cBenef"
        DataGridView1.Columns.Add("SaidaCSTECF0", "SaidaCSTECF0")
        DataGridView1.Columns.Item("SaidaCSTECF0").DataPropertyName = "SaidaCSTECF0"
        DataGridView1.Columns.Add("SaidaCSTECF0_cBenef", "SaidaCSTECF0_cBenef")
        DataGridView1.Columns.Item("SaidaCSTECF0_cBenef").DataPropertyName = "SaidaCSTECF0_cBenef"
        DataGridView1.Columns.Add("SaidaICMSAliq0", "SaidaICMSAliq0")
        DataGridView1.Columns.Item("SaidaICMSAliq0").DataPropertyName = "SaidaICMSAliq0"
        DataGridView1.Columns.Add("SaidaICMSAliqFCP0", "SaidaICMSAliqFCP0")
        DataGridView1.Columns.Item("SaidaICMSAliqFCP0").DataPropertyName = "SaidaICMSAliqFCP0"
        DataGridView1.Columns.Add("SaidaICMSAliqReducao0", "SaidaICMSAliqReducao0")
        DataGridView1.Columns.Item("SaidaICMSAliqReducao0").DataPropertyName = "SaidaICMSAliqReducao0"
        DataGridView1.Columns.Add("SaidaICMSAliqReducaoBenefEsp0", "SaidaICMSAliqReducaoBenefEsp0")
        DataGridView1.Columns.Item("SaidaICMSAliqReducaoBenefEsp0").DataPropertyName = "SaidaICMSAliqReducaoBenefEsp0"
        DataGridView1.Columns.Add("SaidaICMSAliqECF0", "SaidaICMSAliqECF0")
        DataGridView1.Columns.Item("SaidaICMSAliqECF0").DataPropertyName = "SaidaICMSAliqECF0"
        DataGridView1.Columns.Add("SaidaICMSAliqConsFinalReducao0", "SaidaICMSAliqConsFinalReducao0")
        DataGridView1.Columns.Item("SaidaICMSAliqConsFinalReducao0").DataPropertyName = "SaidaICMSAliqConsFinalReducao0"
        DataGridView1.Columns.Add("AliqBenefEspSaida0", "AliqBenefEspSaida0")
        DataGridView1.Columns.Item("AliqBenefEspSaida0").DataPropertyName = "AliqBenefEspSaida0"
        DataGridView1.Columns.Add("SaidaLeiICMSFCP0", "SaidaLeiICMSFCP0")
        DataGridView1.Columns.Item("SaidaLeiICMSFCP0").DataPropertyName = "SaidaLeiICMSFCP0"
        DataGridView1.Columns.Add("SaidaLeiICMS0", "SaidaLeiICMS0")
        DataGridView1.Columns.Item("SaidaLeiICMS0").DataPropertyName = "SaidaLeiICMS0"
        DataGridView1.Columns.Add("LeiBenefEspSaida0", "LeiBenefEspSaida0")
        DataGridView1.Columns.Item("LeiBenefEspSaida0").DataPropertyName = "LeiBenefEspSaida0"

        ' Twelve-column block from CargaMediaInd to Artigo. The Atc and Var blocks below contain
        ' the same twelve in the same order with their marker in each name; for the names ending
        ' in 7, the marker sits before the 7, as in IVAAjustadoAtc7. Here only the first two names
        ' carry Ind. The trailing 7 is part of the field name and must be kept in
        ' DataPropertyName.
        DataGridView1.Columns.Add("CargaMediaInd", "CargaMediaInd")
        DataGridView1.Columns.Item("CargaMediaInd").DataPropertyName = "CargaMediaInd"
        DataGridView1.Columns.Add("CargaLiquidaInd", "CargaLiquidaInd")
        DataGridView1.Columns.Item("CargaLiquidaInd").DataPropertyName = "CargaLiquidaInd"
        DataGridView1.Columns.Add("ICMSValorPautaOpeInt", "ICMSValorPautaOpeInt")
        DataGridView1.Columns.Item("ICMSValorPautaOpeInt").DataPropertyName = "ICMSValorPautaOpeInt"
        DataGridView1.Columns.Add("IVAOpeInt", "IVAOpeInt")
        DataGridView1.Columns.Item("IVAOpeInt").DataPropertyName = "IVAOpeInt"
        DataGridView1.Columns.Add("IVAReduzidoOpeInt", "IVAReduzidoOpeInt")
        DataGridView1.Columns.Item("IVAReduzidoOpeInt").DataPropertyName = "IVAReduzidoOpeInt"
        DataGridView1.Columns.Add("IVAAjustado", "IVAAjustado")
        DataGridView1.Columns.Item("IVAAjustado").DataPropertyName = "IVAAjustado"
        DataGridView1.Columns.Add("IVAReduzidoAjustado", "IVAReduzidoAjustado")
        DataGridView1.Columns.Item("IVAReduzidoAjustado").DataPropertyName = "IVAReduzidoAjustado"
        DataGridView1.Columns.Add("IVAAjustado7", "IVAAjustado7")
        DataGridView1.Columns.Item("IVAAjustado7").DataPropertyName = "IVAAjustado7"
        DataGridView1.Columns.Add("IVAReduzidoAjustado7", "IVAReduzidoAjustado7")
        DataGridView1.Columns.Item("IVAReduzidoAjustado7").DataPropertyName = "IVAReduzidoAjustado7"
        DataGridView1.Columns.Add("IVAAjustadoImp", "IVAAjustadoImp")
        DataGridView1.Columns.Item("IVAAjustadoImp").DataPropertyName = "IVAAjustadoImp"
        DataGridView1.Columns.Add("IVAReduzidoImp", "IVAReduzidoImp")
        DataGridView1.Columns.Item("IVAReduzidoImp").DataPropertyName = "IVAReduzidoImp"
        DataGridView1.Columns.Add("Artigo", "Artigo")
        DataGridView1.Columns.Item("Artigo").DataPropertyName = "Artigo"

        'Industria
        DataGridView1.Columns.Add("CSTInd", "CSTInd")
        ' Industria entry set without the InterEst suffix, beginning with CSTInd just above. It
        ' has 11 columns: the eight of the InterEst entry set plus ICMSAliqOpeInt, ICMSReducOpeInt
        ' and ICMSAliqFinalOpeInt. The Atc and Var entry sets below have the same 11 in the same
        ' order.
        DataGridView1.Columns.Item("CSTInd").DataPropertyName = "CSTInd"
        DataGridView1.Columns.Add("CSTBenefEspEntradaInd", "CSTBenefEspEntradaInd")
        DataGridView1.Columns.Item("CSTBenefEspEntradaInd").DataPropertyName = "CSTBenefEspEntradaInd"
        DataGridView1.Columns.Add("ICMSAliqOpeInt", "ICMSAliqOpeInt")
        DataGridView1.Columns.Item("ICMSAliqOpeInt").DataPropertyName = "ICMSAliqOpeInt"
        DataGridView1.Columns.Add("ICMSAliqOpeIntFCP", "ICMSAliqOpeIntFCP")
        DataGridView1.Columns.Item("ICMSAliqOpeIntFCP").DataPropertyName = "ICMSAliqOpeIntFCP"
        DataGridView1.Columns.Add("ICMSReducOpeInt", "ICMSReducOpeInt")
        DataGridView1.Columns.Item("ICMSReducOpeInt").DataPropertyName = "ICMSReducOpeInt"
        DataGridView1.Columns.Add("ICMSReducBenefEspEntradaInd", "ICMSReducBenefEspEntradaInd")
        DataGridView1.Columns.Item("ICMSReducBenefEspEntradaInd").DataPropertyName = "ICMSReducBenefEspEntradaInd"
        DataGridView1.Columns.Add("ICMSAliqFinalOpeInt", "ICMSAliqFinalOpeInt")
        DataGridView1.Columns.Item("ICMSAliqFinalOpeInt").DataPropertyName = "ICMSAliqFinalOpeInt"
        DataGridView1.Columns.Add("AliqBenefEspEntradaInd", "AliqBenefEspEntradaInd")
        DataGridView1.Columns.Item("AliqBenefEspEntradaInd").DataPropertyName = "AliqBenefEspEntradaInd"
        DataGridView1.Columns.Add("LeiICMSOpetIntFCP", "LeiICMSOpetIntFCP")
        DataGridView1.Columns.Item("LeiICMSOpetIntFCP").DataPropertyName = "LeiICMSOpetIntFCP"
        DataGridView1.Columns.Add("LeiICMSOpetInt", "LeiICMSOpetInt")
        DataGridView1.Columns.Item("LeiICMSOpetInt").DataPropertyName = "LeiICMSOpetInt"
        DataGridView1.Columns.Add("LeiBenefEspEntradaInd", "LeiBenefEspEntradaInd")
        DataGridView1.Columns.Item("LeiBenefEspEntradaInd").DataPropertyName = "LeiBenefEspEntradaInd"
        ' Block 2 without suffix, placed inside the Industria section after its entry set. It has
        ' the same 16 columns as block 0, with 2 in place of 0, including the ECF CST and its
        ' _cBenef.
        DataGridView1.Columns.Add("SaidaCST2", "SaidaCST2")
        DataGridView1.Columns.Item("SaidaCST2").DataPropertyName = "SaidaCST2"
        DataGridView1.Columns.Add("SaidaCST2_cBenef", "SaidaCST2_cBenef")
        DataGridView1.Columns.Item("SaidaCST2_cBenef").DataPropertyName = "SaidaCST2_cBenef"
        DataGridView1.Columns.Add("CSTBenefEspSaida2", "CSTBenefEspSaida2")
        DataGridView1.Columns.Item("CSTBenefEspSaida2").DataPropertyName = "CSTBenefEspSaida2"
        DataGridView1.Columns.Add("CSTBenefEspSaida2_cBenef", "CSTBenefEspSaida2_cBenef")
        DataGridView1.Columns.Item("CSTBenefEspSaida2_cBenef").DataPropertyName = "CSTBenefEspSaida2_cBenef"
        DataGridView1.Columns.Add("SaidaCSTECF2", "SaidaCSTECF2")
        DataGridView1.Columns.Item("SaidaCSTECF2").DataPropertyName = "SaidaCSTECF2"
        DataGridView1.Columns.Add("SaidaCSTECF2_cBenef", "SaidaCSTECF2_cBenef")
        DataGridView1.Columns.Item("SaidaCSTECF2_cBenef").DataPropertyName = "SaidaCSTECF2_cBenef"
        DataGridView1.Columns.Add("SaidaICMSAliq2", "SaidaICMSAliq2")
        DataGridView1.Columns.Item("SaidaICMSAliq2").DataPropertyName = "SaidaICMSAliq2"
        DataGridView1.Columns.Add("SaidaICMSAliqFCP2", "SaidaICMSAliqFCP2")
        DataGridView1.Columns.Item("SaidaICMSAliqFCP2").DataPropertyName = "SaidaICMSAliqFCP2"
        DataGridView1.Columns.Add("SaidaICMSAliqReducao2", "SaidaICMSAliqReducao2")
        DataGridView1.Columns.Item("SaidaICMSAliqReducao2").DataPropertyName = "SaidaICMSAliqReducao2"
        DataGridView1.Columns.Add("SaidaICMSAliqReducaoBenefEsp2", "SaidaICMSAliqReducaoBenefEsp2")
        DataGridView1.Columns.Item("SaidaICMSAliqReducaoBenefEsp2").DataPropertyName = "SaidaICMSAliqReducaoBenefEsp2"
        DataGridView1.Columns.Add("SaidaICMSAliqECF2", "SaidaICMSAliqECF2")
        DataGridView1.Columns.Item("SaidaICMSAliqECF2").DataPropertyName = "SaidaICMSAliqECF2"
        DataGridView1.Columns.Add("SaidaICMSAliqConsFinalReducao2", "SaidaICMSAliqConsFinalReducao2")
        DataGridView1.Columns.Item("SaidaICMSAliqConsFinalReducao2").DataPropertyName = "SaidaICMSAliqConsFinalReducao2"
        DataGridView1.Columns.Add("AliqBenefEspSaida2", "AliqBenefEspSaida2")
        DataGridView1.Columns.Item("AliqBenefEspSaida2").DataPropertyName = "AliqBenefEspSaida2"
        DataGridView1.Columns.Add("SaidaLeiICMSFCP2", "SaidaLeiICMSFCP2")
        DataGridView1.Columns.Item("SaidaLeiICMSFCP2").DataPropertyName = "SaidaLeiICMSFCP2"
        DataGridView1.Columns.Add("SaidaLeiICMS2", "SaidaLeiICMS2")
        DataGridView1.Columns.Item("SaidaLeiICMS2").DataPropertyName = "SaidaLeiICMS2"
        DataGridView1.Columns.Add("LeiBenefEspSaida2", "LeiBenefEspSaida2")
        DataGridView1.Columns.Item("LeiBenefEspSaida2").DataPropertyName = "LeiBenefEspSaida2"

        'Atacadista
        DataGridView1.Columns.Add("CargaMediaAtc", "CargaMediaAtc")
        ' Atacadista counterpart of the CargaMediaInd block, beginning with CargaMediaAtc just
        ' above. It has the same twelve columns in the same order, each carrying Atc.
        DataGridView1.Columns.Item("CargaMediaAtc").DataPropertyName = "CargaMediaAtc"
        DataGridView1.Columns.Add("CargaLiquidaAtc", "CargaLiquidaAtc")
        DataGridView1.Columns.Item("CargaLiquidaAtc").DataPropertyName = "CargaLiquidaAtc"
        DataGridView1.Columns.Add("ICMSValorPautaOpeIntAtc", "ICMSValorPautaOpeIntAtc")
        DataGridView1.Columns.Item("ICMSValorPautaOpeIntAtc").DataPropertyName = "ICMSValorPautaOpeIntAtc"
        DataGridView1.Columns.Add("IVAOpeIntAtc", "IVAOpeIntAtc")
        DataGridView1.Columns.Item("IVAOpeIntAtc").DataPropertyName = "IVAOpeIntAtc"
        DataGridView1.Columns.Add("IVAReduzidoAtc", "IVAReduzidoAtc")
        DataGridView1.Columns.Item("IVAReduzidoAtc").DataPropertyName = "IVAReduzidoAtc"
        DataGridView1.Columns.Add("IVAAjustadoAtc", "IVAAjustadoAtc")
        DataGridView1.Columns.Item("IVAAjustadoAtc").DataPropertyName = "IVAAjustadoAtc"
        DataGridView1.Columns.Add("IVAReduzidoAjustadoAtc", "IVAReduzidoAjustadoAtc")
        DataGridView1.Columns.Item("IVAReduzidoAjustadoAtc").DataPropertyName = "IVAReduzidoAjustadoAtc"
        DataGridView1.Columns.Add("IVAAjustadoAtc7", "IVAAjustadoAtc7")
        DataGridView1.Columns.Item("IVAAjustadoAtc7").DataPropertyName = "IVAAjustadoAtc7"
        DataGridView1.Columns.Add("IVAReduzidoAjustadoAtc7", "IVAReduzidoAjustadoAtc7")
        DataGridView1.Columns.Item("IVAReduzidoAjustadoAtc7").DataPropertyName = "IVAReduzidoAjustadoAtc7"
        DataGridView1.Columns.Add("IVAAjustadoImpAtc", "IVAAjustadoImpAtc")
        DataGridView1.Columns.Item("IVAAjustadoImpAtc").DataPropertyName = "IVAAjustadoImpAtc"
        DataGridView1.Columns.Add("IVAReduzidoImpAtc", "IVAReduzidoImpAtc")
        DataGridView1.Columns.Item("IVAReduzidoImpAtc").DataPropertyName = "IVAReduzidoImpAtc"
        DataGridView1.Columns.Add("ArtigoAtc", "ArtigoAtc")
        DataGridView1.Columns.Item("ArtigoAtc").DataPropertyName = "ArtigoAtc"
        'Atacadista
        DataGridView1.Columns.Add("CSTAtc", "CSTAtc")
        ' Atacadista entry set without suffix: the same 11 columns as the CSTInd set, with Atc in
        ' every name.
        DataGridView1.Columns.Item("CSTAtc").DataPropertyName = "CSTAtc"
        DataGridView1.Columns.Add("CSTBenefEspEntradaAtc", "CSTBenefEspEntradaAtc")
        DataGridView1.Columns.Item("CSTBenefEspEntradaAtc").DataPropertyName = "CSTBenefEspEntradaAtc"
        DataGridView1.Columns.Add("ICMSAliqOpeIntAtc", "ICMSAliqOpeIntAtc")
        DataGridView1.Columns.Item("ICMSAliqOpeIntAtc").DataPropertyName = "ICMSAliqOpeIntAtc"
        DataGridView1.Columns.Add("ICMSAliqOpeIntFCPAtc", "ICMSAliqOpeIntFCPAtc")
        DataGridView1.Columns.Item("ICMSAliqOpeIntFCPAtc").DataPropertyName = "ICMSAliqOpeIntFCPAtc"
        DataGridView1.Columns.Add("ICMSReducOpeIntAtc", "ICMSReducOpeIntAtc")
        DataGridView1.Columns.Item("ICMSReducOpeIntAtc").DataPropertyName = "ICMSReducOpeIntAtc"
        DataGridView1.Columns.Add("ICMSReducBenefEspEntradaAtc", "ICMSReducBenefEspEntradaAtc")
        DataGridView1.Columns.Item("ICMSReducBenefEspEntradaAtc").DataPropertyName = "ICMSReducBenefEspEntradaAtc"
        DataGridView1.Columns.Add("ICMSAliqFinalOpeIntAtc", "ICMSAliqFinalOpeIntAtc")
        DataGridView1.Columns.Item("ICMSAliqFinalOpeIntAtc").DataPropertyName = "ICMSAliqFinalOpeIntAtc"
        DataGridView1.Columns.Add("AliqBenefEspEntradaAtc", "AliqBenefEspEntradaAtc")
        DataGridView1.Columns.Item("AliqBenefEspEntradaAtc").DataPropertyName = "AliqBenefEspEntradaAtc"
        DataGridView1.Columns.Add("LeiICMSOpetIntFCPAtc", "LeiICMSOpetIntFCPAtc")
        DataGridView1.Columns.Item("LeiICMSOpetIntFCPAtc").DataPropertyName = "LeiICMSOpetIntFCPAtc"
        DataGridView1.Columns.Add("LeiICMSOpetIntAtc", "LeiICMSOpetIntAtc")
        DataGridView1.Columns.Item("LeiICMSOpetIntAtc").DataPropertyName = "LeiICMSOpetIntAtc"
        DataGridView1.Columns.Add("LeiBenefEspEntradaAtc", "LeiBenefEspEntradaAtc")
        DataGridView1.Columns.Item("LeiBenefEspEntradaAtc").DataPropertyName = "LeiBenefEspEntradaAtc"

        ' Unnumbered block without suffix. It has the same 16-column shape as blocks 0 and 2: two
        ' CST columns with their _cBenef partners, the ECF CST pair under the ECF marker, six rate
        ' columns, the special-benefit rate, and three Lei columns.
        DataGridView1.Columns.Add("SaidaCST", "SaidaCST")
        DataGridView1.Columns.Item("SaidaCST").DataPropertyName = "SaidaCST"
        DataGridView1.Columns.Add("SaidaCST_cBenef", "SaidaCST_cBenef")
        DataGridView1.Columns.Item("SaidaCST_cBenef").DataPropertyName = "SaidaCST_cBenef"
        DataGridView1.Columns.Add("CSTBenefEspSaida", "CSTBenefEspSaida")
        DataGridView1.Columns.Item("CSTBenefEspSaida").DataPropertyName = "CSTBenefEspSaida"
        DataGridView1.Columns.Add("CSTBenefEspSaida_cBenef", "CSTBenefEspSaida_cBenef")
        DataGridView1.Columns.Item("CSTBenefEspSaida_cBenef").DataPropertyName = "CSTBenefEspSaida_cBenef"
        'ECF
        DataGridView1.Columns.Add("SaidaCSTECF", "SaidaCSTECF")
        DataGridView1.Columns.Item("SaidaCSTECF").DataPropertyName = "SaidaCSTECF"
        DataGridView1.Columns.Add("SaidaCSTECF_cBenef", "SaidaCSTECF_cBenef")
        DataGridView1.Columns.Item("SaidaCSTECF_cBenef").DataPropertyName = "SaidaCSTECF_cBenef"
        'ECF
        DataGridView1.Columns.Add("SaidaICMSAliq", "SaidaICMSAliq")
        DataGridView1.Columns.Item("SaidaICMSAliq").DataPropertyName = "SaidaICMSAliq"
        DataGridView1.Columns.Add("SaidaICMSAliqFCP", "SaidaICMSAliqFCP")
        DataGridView1.Columns.Item("SaidaICMSAliqFCP").DataPropertyName = "SaidaICMSAliqFCP"
        DataGridView1.Columns.Add("SaidaICMSAliqReducao", "SaidaICMSAliqReducao")
        DataGridView1.Columns.Item("SaidaICMSAliqReducao").DataPropertyName = "SaidaICMSAliqReducao"
        DataGridView1.Columns.Add("SaidaICMSAliqReducaoBenefEsp", "SaidaICMSAliqReducaoBenefEsp")
        DataGridView1.Columns.Item("SaidaICMSAliqReducaoBenefEsp").DataPropertyName = "SaidaICMSAliqReducaoBenefEsp"
        DataGridView1.Columns.Add("SaidaICMSAliqECF", "SaidaICMSAliqECF")
        DataGridView1.Columns.Item("SaidaICMSAliqECF").DataPropertyName = "SaidaICMSAliqECF"
        DataGridView1.Columns.Add("SaidaICMSAliqConsFinalReducao", "SaidaICMSAliqConsFinalReducao")
        DataGridView1.Columns.Item("SaidaICMSAliqConsFinalReducao").DataPropertyName = "SaidaICMSAliqConsFinalReducao"
        'Ajustado Inativar essa coluna no banco de dados
        DataGridView1.Columns.Add("AliqBenefEspSaida", "AliqBenefEspSaida")
        DataGridView1.Columns.Item("AliqBenefEspSaida").DataPropertyName = "AliqBenefEspSaida"
        DataGridView1.Columns.Add("SaidaLeiICMSFCP", "SaidaLeiICMSFCP")
        DataGridView1.Columns.Item("SaidaLeiICMSFCP").DataPropertyName = "SaidaLeiICMSFCP"
        DataGridView1.Columns.Add("SaidaLeiICMS", "SaidaLeiICMS")
        DataGridView1.Columns.Item("SaidaLeiICMS").DataPropertyName = "SaidaLeiICMS"
        DataGridView1.Columns.Add("LeiBenefEspSaida", "LeiBenefEspSaida")
        DataGridView1.Columns.Item("LeiBenefEspSaida").DataPropertyName = "LeiBenefEspSaida"

        ' Varejo counterpart of the CargaMediaInd block: the same twelve columns in the same
        ' order, each carrying Var.
        DataGridView1.Columns.Add("CargaMediaVar", "CargaMediaVar")
        DataGridView1.Columns.Item("CargaMediaVar").DataPropertyName = "CargaMediaVar"
        DataGridView1.Columns.Add("CargaLiquidaVar", "CargaLiquidaVar")
        DataGridView1.Columns.Item("CargaLiquidaVar").DataPropertyName = "CargaLiquidaVar"
        DataGridView1.Columns.Add("ICMSValorPautaOpeIntVar", "ICMSValorPautaOpeIntVar")
        DataGridView1.Columns.Item("ICMSValorPautaOpeIntVar").DataPropertyName = "ICMSValorPautaOpeIntVar"
        DataGridView1.Columns.Add("IVAOpeIntVar", "IVAOpeIntVar")
        DataGridView1.Columns.Item("IVAOpeIntVar").DataPropertyName = "IVAOpeIntVar"
        DataGridView1.Columns.Add("IVAReduzidoVar", "IVAReduzidoVar")
        DataGridView1.Columns.Item("IVAReduzidoVar").DataPropertyName = "IVAReduzidoVar"
        DataGridView1.Columns.Add("IVAAjustadoVar", "IVAAjustadoVar")
        DataGridView1.Columns.Item("IVAAjustadoVar").DataPropertyName = "IVAAjustadoVar"
        DataGridView1.Columns.Add("IVAReduzidoAjustadoVar", "IVAReduzidoAjustadoVar")
        DataGridView1.Columns.Item("IVAReduzidoAjustadoVar").DataPropertyName = "IVAReduzidoAjustadoVar"
        DataGridView1.Columns.Add("IVAAjustadoVar7", "IVAAjustadoVar7")
        DataGridView1.Columns.Item("IVAAjustadoVar7").DataPropertyName = "IVAAjustadoVar7"
        DataGridView1.Columns.Add("IVAReduzidoAjustadoVar7", "IVAReduzidoAjustadoVar7")
        DataGridView1.Columns.Item("IVAReduzidoAjustadoVar7").DataPropertyName = "IVAReduzidoAjustadoVar7"
        DataGridView1.Columns.Add("IVAAjustadoImpVar", "IVAAjustadoImpVar")
        DataGridView1.Columns.Item("IVAAjustadoImpVar").DataPropertyName = "IVAAjustadoImpVar"
        DataGridView1.Columns.Add("IVAReduzidoImpVar", "IVAReduzidoImpVar")
        DataGridView1.Columns.Item("IVAReduzidoImpVar").DataPropertyName = "IVAReduzidoImpVar"
        DataGridView1.Columns.Add("ArtigoVar", "ArtigoVar")
        DataGridView1.Columns.Item("ArtigoVar").DataPropertyName = "ArtigoVar"
        'Varejo
        DataGridView1.Columns.Add("CSTVar", "CSTVar")
        ' Varejo entry set without suffix, beginning with CSTVar just above. It has the same 11
        ' columns as the CSTInd and CSTAtc sets, with Var in every name; unlike the InterEst Var
        ' set, the CST name here has a single r.
        DataGridView1.Columns.Item("CSTVar").DataPropertyName = "CSTVar"
        DataGridView1.Columns.Add("CSTBenefEspEntradaVar", "CSTBenefEspEntradaVar")
        DataGridView1.Columns.Item("CSTBenefEspEntradaVar").DataPropertyName = "CSTBenefEspEntradaVar"
        DataGridView1.Columns.Add("ICMSAliqOpeIntVar", "ICMSAliqOpeIntVar")
        DataGridView1.Columns.Item("ICMSAliqOpeIntVar").DataPropertyName = "ICMSAliqOpeIntVar"
        DataGridView1.Columns.Add("ICMSAliqOpeIntFCPVar", "ICMSAliqOpeIntFCPVar")
        DataGridView1.Columns.Item("ICMSAliqOpeIntFCPVar").DataPropertyName = "ICMSAliqOpeIntFCPVar"
        DataGridView1.Columns.Add("ICMSReducOpeIntVar", "ICMSReducOpeIntVar")
        DataGridView1.Columns.Item("ICMSReducOpeIntVar").DataPropertyName = "ICMSReducOpeIntVar"
        DataGridView1.Columns.Add("ICMSReducBenefEspEntradaVar", "ICMSReducBenefEspEntradaVar")
        DataGridView1.Columns.Item("ICMSReducBenefEspEntradaVar").DataPropertyName = "ICMSReducBenefEspEntradaVar"
        DataGridView1.Columns.Add("ICMSAliqFinalOpeIntVar", "ICMSAliqFinalOpeIntVar")
        DataGridView1.Columns.Item("ICMSAliqFinalOpeIntVar").DataPropertyName = "ICMSAliqFinalOpeIntVar"
        DataGridView1.Columns.Add("AliqBenefEspEntradaVar", "AliqBenefEspEntradaVar")
        DataGridView1.Columns.Item("AliqBenefEspEntradaVar").DataPropertyName = "AliqBenefEspEntradaVar"
        DataGridView1.Columns.Add("LeiICMSOpetIntFCPVar", "LeiICMSOpetIntFCPVar")
        DataGridView1.Columns.Item("LeiICMSOpetIntFCPVar").DataPropertyName = "LeiICMSOpetIntFCPVar"
        DataGridView1.Columns.Add("LeiICMSOpetIntVar", "LeiICMSOpetIntVar")
        DataGridView1.Columns.Item("LeiICMSOpetIntVar").DataPropertyName = "LeiICMSOpetIntVar"
        DataGridView1.Columns.Add("LeiBenefEspEntradaVar", "LeiBenefEspEntradaVar")
        DataGridView1.Columns.Item("LeiBenefEspEntradaVar").DataPropertyName = "LeiBenefEspEntradaVar"


        ' RE trio without the InterEst suffix, mirroring SaidaCSTREInterEst,
        ' SaidaICMSAliqECFREInterEst and SaidaLeiICMSREInterEst. Like that trio, it has no _cBenef
        ' partner.
        DataGridView1.Columns.Add("SaidaCSTRE", "SaidaCSTRE")
        DataGridView1.Columns.Item("SaidaCSTRE").DataPropertyName = "SaidaCSTRE"
        DataGridView1.Columns.Add("SaidaICMSAliqECFRE", "SaidaICMSAliqECFRE")
        DataGridView1.Columns.Item("SaidaICMSAliqECFRE").DataPropertyName = "SaidaICMSAliqECFRE"
        DataGridView1.Columns.Add("SaidaLeiICMSRE", "SaidaLeiICMSRE")
        DataGridView1.Columns.Item("SaidaLeiICMSRE").DataPropertyName = "SaidaLeiICMSRE"

        ' Last column, so it sits at the far right. When the method returns, the grid has columns
        ' but no rows, and DataSource is still Nothing. Rows appear only once the caller assigns a
        ' source, and each column then takes the field named by its DataPropertyName.
        DataGridView1.Columns.Add("DataExpiracao", "DataExpiracao")
        DataGridView1.Columns.Item("DataExpiracao").DataPropertyName = "DataExpiracao"

    End Sub

End Class
