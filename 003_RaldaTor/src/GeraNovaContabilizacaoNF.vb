' Loads one invoice through ArquivoNF1 and reshapes the results into DataTables used for
' accounting: item rows, installments, tanks, tax totals and a distinct product list. The
' constructor fills RS, DataItens, TabFaturas and TabTanques. GeraDadosContabilizacao then reads
' DataItens to build TotaisCFOP and TabProdutos, so it depends on the rows the constructor loaded.
' The IPI, PIS and COFINS builders follow the same pattern on the same item rows: each groups by a
' rate and sends amounts to columns chosen by a tax situation code. Amounts are kept as text
' throughout: each is read with Val after turning commas into dots, summed as Double, and written
' back with a comma decimal.
Imports TORROREXFuncoes.TORROREX
Imports RalvaNia.TORROREXMonitor

''' <summary>
''' Holds all state for one invoice in public fields, so callers read the tables and strings
''' directly after the constructor and the build methods have run.
''' </summary>
Public Class GeraNovaContabilizacaoNF
    ''' <summary>
    ''' Item rows of the invoice. This is replaced by the first table that PopulaDadosGeralNF leaves
    ''' in DS. When DS ends up with no tables, it stays an empty table with no columns, and every
    ''' builder loop runs zero times.
    ''' </summary>
    Public DataItens As New DataTable
    ''' <summary>
    ''' Installments copied from grid T1 by the constructor, with Numero, Vencimento and Valor held
    ''' as text.
    ''' </summary>
    Public TabFaturas As New DataTable
    ''' <summary>
    ''' Tank lines keyed by item number and item code, with the quantity kept as trimmed text.
    ''' </summary>
    Public TabTanques As New DataTable
    ''' <summary>
    ''' Loader that carries the invoice keys set in the constructor; MontaTotalGeralCFOP later reads
    ''' RS.ValorTotal from it.
    ''' </summary>
    Public RS As New ArquivoNF1
    ''' <summary>
    ''' Rule code given to the constructor; TrataProdutoConformeRegra acts only on the values "1"
    ''' and "2".
    ''' </summary>
    Private vRegraConversaoCadProdutos As String = ""

    ''' <summary>
    ''' One row per pair of CFOP and ICMS rate, filled by MontaTotalGeralCFOP.
    ''' </summary>
    Public TotaisCFOP As New DataTable("TotaisCFOP")
    ''' <summary>
    ''' One row per IPI rate, filled by MontaTotaisIPI; TotaisPIS and TotaisCOFINS below do the same
    ''' for their rates.
    ''' </summary>
    Public TotaisIPI As New DataTable("TotaisIPI")
    Public TotaisPIS As New DataTable("TotaisPIS")
    Public TotaisCOFINS As New DataTable("TotaisCOFINS")
    ''' <summary>
    ''' One row per distinct resolved product code, filled by MontaTabProdutos.
    ''' </summary>
    Public TabProdutos As New DataTable("TabProdutos")

    ''' <summary>
    ''' Invoice-wide IPI roll-ups written by MontaTotaisIPI as zero-padded, comma-decimal text;
    ''' until that method runs they keep their initial value.
    ''' </summary>
    Public BaseGeralTributadaIPI As String = ""
    Public BaseGeralIsentasIPI As String = ""
    Public BaseGeralOutrasIPI As String = ""
    Public ValorIPITributada As String = ""

    ''' <summary>
    ''' Sets the invoice keys on RS and points its DB at the given connection string. It then lets
    ''' PopulaDadosGeralNF fill the XML dataset, DS and the grids before anything is copied out. The
    ''' grids are created here only to receive that call's output.
    ''' </summary>
    Public Sub New(ByVal ConnectionStringDB As String, ByVal CNPJCPFEmitente As String, ByVal Serie As String, ByVal Numero As String, ByVal NumeroNFe As String, ByVal ChaveAcessoNFE As String, ByVal MySettingsNotaFiscalSQL As String, ByVal MySettingsCaixaEntradaCorrente As String, ByVal NomeRegraConversaoICMS As String, ByVal NomeRegraConversaoIPI As String, ByVal NomeRegraConversaoPISCOFINS As String, ByVal DefaulUsoNFEntrada As String, ByVal RegraConversaoCadProdutos As String)
        Dim Row As DataRow
        Dim i As Integer
        Dim LinhaTab As Integer = 0
        vRegraConversaoCadProdutos = RegraConversaoCadProdutos
        RS.Serie = Serie
        RS.Numero = Numero
        RS.CNPJCPFEmitente = CNPJCPFEmitente
        RS.NumeroNFE = NumeroNFe
        RS.ChaveAcessoNFE = ChaveAcessoNFE
        Dim DS As New DataSet
        Dim T1 As New DataGridView
        Dim T2 As New DataGridView
        Dim MyXMLDataset As DataSet = New DataSet()

        ' The connection string goes on RS.DB before the load call, which receives no connection
        ' argument of its own.
        RS.DB.ConnectionString = ConnectionStringDB

        ' Everything the class later reads comes out of this call, through DS, T1 and
        ' MyXMLDataset, plus RS.ValorTotal.
        RS.PopulaDadosGeralNF(MyXMLDataset, DS, T1, T2, False, False, MySettingsNotaFiscalSQL, MySettingsCaixaEntradaCorrente, NomeRegraConversaoICMS, NomeRegraConversaoIPI, NomeRegraConversaoPISCOFINS, DefaulUsoNFEntrada, "N")

        ' Only the first table is kept; any further tables in DS are ignored.
        If DS.Tables.Count > 0 Then
            DataItens = DS.Tables(0)
        End If
        ' The columns are rebuilt here so the copy below writes into exactly these three text
        ' columns.
        TabFaturas.Columns.Clear()
        TabFaturas.Columns.Add("Numero")
        TabFaturas.Columns.Add("Vencimento")
        TabFaturas.Columns.Add("Valor")
        ' LinhaTab stays zero, so every grid row is examined; rows whose trimmed Numero is empty
        ' are skipped.
        For i = LinhaTab To T1.Rows.Count - 1
            If T1.Rows(i).Cells("Numero").Value.ToString.Trim.Length <> 0 Then
                Row = TabFaturas.NewRow
                Row("Numero") = T1.Rows(i).Cells("Numero").Value.ToString.Trim
                Row("Vencimento") = T1.Rows(i).Cells("Vencimento").Value.ToString.Trim
                ' Valor is normalised before it is stored. A cell holding "1500,5" becomes
                ' "1500.5", Val reads 1500.5, and Format writes it with two decimals. Format uses
                ' the current culture's separator here, unlike the tax totals, which force a
                ' comma.
                Row("Valor") = Format(Val(T1.Rows(i).Cells("Valor").Value.ToString.Trim.Replace(",", ".")), "#0.00")
                TabFaturas.Rows.Add(Row)
            End If
        Next

        ' Without a TabTanques table in the XML dataset this block is skipped entirely, and
        ' TabTanques keeps no columns and no rows.
        If MyXMLDataset.Tables("TabTanques") IsNot Nothing Then
            TabTanques.Columns.Clear()
            TabTanques.Columns.Add("NUM_ITEM")
            TabTanques.Columns.Add("COD_ITEM")
            TabTanques.Columns.Add("NUM_TANQUE")
            TabTanques.Columns.Add("QTDE")
            For i = LinhaTab To MyXMLDataset.Tables("TabTanques").Rows.Count - 1
                ' Rows with an empty NUM_ITEM are skipped. The other three fields are copied as
                ' trimmed text with no numeric conversion, so QTDE keeps whatever decimal
                ' separator the source used.
                If MyXMLDataset.Tables("TabTanques").Rows(i).Item("NUM_ITEM").ToString.Trim.Length <> 0 Then
                    Row = TabTanques.NewRow
                    Row("NUM_ITEM") = MyXMLDataset.Tables("TabTanques").Rows(i).Item("NUM_ITEM").ToString.Trim
                    Row("COD_ITEM") = MyXMLDataset.Tables("TabTanques").Rows(i).Item("COD_ITEM").ToString.Trim
                    Row("NUM_TANQUE") = MyXMLDataset.Tables("TabTanques").Rows(i).Item("NUM_TANQUE").ToString.Trim
                    Row("QTDE") = MyXMLDataset.Tables("TabTanques").Rows(i).Item("QTDE").ToString.Trim
                    TabTanques.Rows.Add(Row)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds TotaisCFOP by walking DataItens once and merging each item into the row whose CFOP
    ''' and ICMS rate both match, adding a new row when none does. The lookup is a linear scan over
    ''' the groups built so far, so the work grows with items times groups.
    ''' </summary>
    Private Sub MontaTotalGeralCFOP()
        Dim i, j As Integer
        Dim Row As DataRow
        Dim tributo As String = ""

        ' Every value column is untyped text. Amounts are stored as zero-padded strings and
        ' converted with Val at each addition.
        TotaisCFOP.Columns.Clear()
        TotaisCFOP.Columns.Add("CFOPItem")
        TotaisCFOP.Columns.Add("ICMS")
        TotaisCFOP.Columns.Add("ValTot")
        TotaisCFOP.Columns.Add("ValorISS")
        TotaisCFOP.Columns.Add("ValorPIS")
        TotaisCFOP.Columns.Add("ValorCOFINS")
        TotaisCFOP.Columns.Add("ValorBaseICMS")
        TotaisCFOP.Columns.Add("ReducaoBaseICMS")
        TotaisCFOP.Columns.Add("ValorICMS")
        TotaisCFOP.Columns.Add("ValorICMSSubs")
        TotaisCFOP.Columns.Add("ValorBaseICMSSubs")
        TotaisCFOP.Columns.Add("ICMSSubs")
        TotaisCFOP.Columns.Add("BaseICMSIsento")
        TotaisCFOP.Columns.Add("BaseOutrasICMS")
        TotaisCFOP.Columns.Add("DespesasAcessorias")
        TotaisCFOP.Columns.Add("BaseIPITributada")
        TotaisCFOP.Columns.Add("BaseIPITributadaAliqZero")
        TotaisCFOP.Columns.Add("BaseIPIIsenta")
        TotaisCFOP.Columns.Add("BaseIPINaoTributada")
        TotaisCFOP.Columns.Add("BaseIPIImune")
        TotaisCFOP.Columns.Add("BaseIPISuspensao")
        TotaisCFOP.Columns.Add("BaseIPIOutras")
        TotaisCFOP.Columns.Add("ValorIPITributada")
        TotaisCFOP.Columns.Add("ValorIPITributadaAliqZero")
        TotaisCFOP.Columns.Add("ValorIPIIsenta")
        TotaisCFOP.Columns.Add("ValorIPINaoTributada")
        TotaisCFOP.Columns.Add("ValorIPIImune")
        TotaisCFOP.Columns.Add("ValorIPISuspensao")
        TotaisCFOP.Columns.Add("ValorIPIOutras")
        TotaisCFOP.Columns.Add("BaseTributada")
        TotaisCFOP.Columns.Add("BaseTributadaAliqZero")
        TotaisCFOP.Columns.Add("BaseIsenta")
        TotaisCFOP.Columns.Add("BaseSemIncidencia")
        TotaisCFOP.Columns.Add("BaseSuspensao")
        TotaisCFOP.Columns.Add("BaseOutras")
        TotaisCFOP.Columns.Add("ValorPISTributada")
        TotaisCFOP.Columns.Add("ValorPISTributadaAliqZero")
        TotaisCFOP.Columns.Add("ValorPISIsenta")
        TotaisCFOP.Columns.Add("ValorPISSemIncidencia")
        TotaisCFOP.Columns.Add("ValorPISSuspensao")
        TotaisCFOP.Columns.Add("ValorPISOutras")
        ' Items are visited in load order, so group rows appear in the order in which their first
        ' item is met.
        For i = 0 To DataItens.Rows.Count - 1
            Dim pos As Integer = -1
            For j = 0 To TotaisCFOP.Rows.Count - 1
                ' CFOP is matched as trimmed text, but the rate is matched numerically. An item
                ' with ICMS "18" and one with "18,00" both read as 18 and share a row, while CFOP
                ' 5102 and 6102 at 18 form two rows.
                If TotaisCFOP.Rows(j)("CFOPItem").ToString.Trim = DataItens.Rows(i)("CFOPItem").ToString.Trim Then
                    ' Val returns 0 for a blank or non-numeric rate, so such items group together
                    ' with rate-0 items of the same CFOP.
                    If Val(TotaisCFOP.Rows(j)("ICMS").ToString.Replace(",", ".")) = Val(DataItens.Rows(i)("ICMS").ToString.Replace(",", ".")) Then
                        pos = j
                        Exit For
                    End If
                End If
            Next
            If pos = -1 Then
                ' A new group starts each listed accumulator at "00,00", which Val reads as 0 once
                ' the comma becomes a dot.
                Row = TotaisCFOP.NewRow
                Row("CFOPItem") = DataItens.Rows(i)("CFOPItem").ToString.Trim
                ' The group's rate is stored in short "00.00" form with a comma, so 7 becomes
                ' "07,00" and 12.5 becomes "12,50".
                Row("ICMS") = Format(Val(DataItens.Rows(i)("ICMS").ToString.Replace(",", ".")), "00.00").Replace(".", ",")
                Row("ValTot") = "00,00"
                Row("ValorISS") = "00,00"
                Row("ValorPIS") = "00,00"
                Row("ValorCOFINS") = "00,00"
                Row("ValorBaseICMS") = "00,00"
                Row("ReducaoBaseICMS") = "00,00"
                Row("ValorICMS") = "00,00"
                Row("ValorICMSSubs") = "00,00"
                Row("ValorBaseICMSSubs") = "00,00"
                Row("ICMSSubs") = "00,00"
                Row("BaseICMSIsento") = "00,00"
                Row("BaseOutrasICMS") = "00,00"
                Row("DespesasAcessorias") = "00,00"
                Row("BaseIPITributada") = "00,00"
                Row("BaseIPITributadaAliqZero") = "00,00"
                Row("BaseIPIIsenta") = "00,00"
                Row("BaseIPINaoTributada") = "00,00"
                Row("BaseIPIImune") = "00,00"
                Row("BaseIPISuspensao") = "00,00"
                Row("BaseIPIOutras") = "00,00"
                Row("ValorIPITributada") = "00,00"
                Row("ValorIPITributadaAliqZero") = "00,00"
                Row("ValorIPIIsenta") = "00,00"
                Row("ValorIPINaoTributada") = "00,00"
                Row("ValorIPIImune") = "00,00"
                Row("ValorIPISuspensao") = "00,00"
                Row("ValorIPIOutras") = "00,00"
                TotaisCFOP.Rows.Add(Row)
                ' From here on, pos points at the row to update, whether it was found or just
                ' added.
                pos = TotaisCFOP.Rows.Count - 1
            End If

            ' Items whose CFOP starts with "3" set ValTot to the invoice total RS.ValorTotal, not
            ' their own ValTot. Every such item sets the same value, so a group holds it once.
            If Not Mid(DataItens.Rows(i)("CFOPItem").ToString.Trim, 1, 1) = "3" Then
                ' Running sum, for example: a group holding "000000100,00" plus an item ValTot of
                ' "50,25" gives 100 + 50.25 = 150.25, stored as "000000150,25".
                TotaisCFOP.Rows(pos)("ValTot") = Format(Val(TotaisCFOP.Rows(pos)("ValTot").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            Else
                TotaisCFOP.Rows(pos)("ValTot") = Format(Val(RS.ValorTotal.ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            End If

            ' ISS, PIS and COFINS are added for every item, whatever its tax codes.
            TotaisCFOP.Rows(pos)("ValorISS") = Format(Val(TotaisCFOP.Rows(pos)("ValorISS").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorISS").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            TotaisCFOP.Rows(pos)("ValorPIS") = Format(Val(TotaisCFOP.Rows(pos)("ValorPIS").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorPIS").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            TotaisCFOP.Rows(pos)("ValorCOFINS") = Format(Val(TotaisCFOP.Rows(pos)("ValorCOFINS").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorCOFINS").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ' Freight, insurance and other charges of each item all add into DespesasAcessorias.
            ' With freight 10,00, insurance 2,50 and others 0, the group grows by 12.50.
            TotaisCFOP.Rows(pos)("DespesasAcessorias") = Format(Val(TotaisCFOP.Rows(pos)("DespesasAcessorias").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorFreteItem").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            TotaisCFOP.Rows(pos)("DespesasAcessorias") = Format(Val(TotaisCFOP.Rows(pos)("DespesasAcessorias").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorSeguroItem").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            TotaisCFOP.Rows(pos)("DespesasAcessorias") = Format(Val(TotaisCFOP.Rows(pos)("DespesasAcessorias").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorOutrasItem").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ' Unlike the sums around them, these two columns are assigned, not added, so a group
            ' ends with the values of its last item. ICMSSubs uses the short rate format and
            ' ReducaoBaseICMS the long amount format.
            TotaisCFOP.Rows(pos)("ICMSSubs") = Format(Val(DataItens.Rows(i)("ICMSSubs").ToString.Replace(",", ".")), "00.00").Replace(".", ",")
            TotaisCFOP.Rows(pos)("ReducaoBaseICMS") = Format(Val(DataItens.Rows(i)("ReducaoBaseICMS").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ' ICMS is routed by the item's Tributacao code. Codes 00 and 20 add base and tax.
            ' Codes 10 and 70 also add the substitution base and value. Code 30 puts the base
            ' under exempt and adds substitution. Codes 40, 41, 50 and 51 put the base under
            ' exempt only. Code 60 adds only substitution, and 90 puts the base under others. Any
            ' other code leaves these columns untouched.
            tributo = DataItens.Rows(i)("Tributacao").ToString.Trim  'ICMS
            If tributo = "00" Or tributo = "20" Then
                TotaisCFOP.Rows(pos)("ValorBaseICMS") = Format(Val(TotaisCFOP.Rows(pos)("ValorBaseICMS").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorBaseICMS").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisCFOP.Rows(pos)("ValorICMS") = Format(Val(TotaisCFOP.Rows(pos)("ValorICMS").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorICMS").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "10" Or tributo = "70" Then
                TotaisCFOP.Rows(pos)("ValorBaseICMS") = Format(Val(TotaisCFOP.Rows(pos)("ValorBaseICMS").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorBaseICMS").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisCFOP.Rows(pos)("ValorICMS") = Format(Val(TotaisCFOP.Rows(pos)("ValorICMS").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorICMS").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisCFOP.Rows(pos)("ValorBaseICMSSubs") = Format(Val(TotaisCFOP.Rows(pos)("ValorBaseICMSSubs").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorBaseICMSSubs").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisCFOP.Rows(pos)("ValorICMSSubs") = Format(Val(TotaisCFOP.Rows(pos)("ValorICMSSubs").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorICMSSubs").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "30" Then
                ' For code 30, the item's ordinary ValorBaseICMS lands in BaseICMSIsento, and its
                ' ValorICMS is added nowhere.
                TotaisCFOP.Rows(pos)("BaseICMSIsento") = Format(Val(TotaisCFOP.Rows(pos)("BaseICMSIsento").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorBaseICMS").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisCFOP.Rows(pos)("ValorBaseICMSSubs") = Format(Val(TotaisCFOP.Rows(pos)("ValorBaseICMSSubs").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorBaseICMSSubs").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisCFOP.Rows(pos)("ValorICMSSubs") = Format(Val(TotaisCFOP.Rows(pos)("ValorICMSSubs").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorICMSSubs").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "40" Or tributo = "41" Or tributo = "50" Or tributo = "51" Then
                ' For these four codes only the base moves; the item's ICMS and substitution
                ' values add to no column.
                TotaisCFOP.Rows(pos)("BaseICMSIsento") = Format(Val(TotaisCFOP.Rows(pos)("BaseICMSIsento").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorBaseICMS").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "60" Then
                TotaisCFOP.Rows(pos)("ValorBaseICMSSubs") = Format(Val(TotaisCFOP.Rows(pos)("ValorBaseICMSSubs").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorBaseICMSSubs").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisCFOP.Rows(pos)("ValorICMSSubs") = Format(Val(TotaisCFOP.Rows(pos)("ValorICMSSubs").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorICMSSubs").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "90" Then
                TotaisCFOP.Rows(pos)("BaseOutrasICMS") = Format(Val(TotaisCFOP.Rows(pos)("BaseOutrasICMS").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorBaseICMS").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            End If

            ' IPI is routed by TributacaoIPI, which pairs each code with the one fifty above it
            ' (00/50, 01/51 through 05/55, and 49/99). The base added is the item's ValTot, and
            ' the item's ValorIPI goes into the matching value column. Codes outside these pairs
            ' add nothing.
            tributo = DataItens.Rows(i)("TributacaoIPI").ToString.Trim  'IPI
            If tributo = "00" Or tributo = "50" Then
                TotaisCFOP.Rows(pos)("BaseIPITributada") = Format(Val(TotaisCFOP.Rows(pos)("BaseIPITributada").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisCFOP.Rows(pos)("ValorIPITributada") = Format(Val(TotaisCFOP.Rows(pos)("ValorIPITributada").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorIPI").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "01" Or tributo = "51" Then
                TotaisCFOP.Rows(pos)("BaseIPITributadaAliqZero") = Format(Val(TotaisCFOP.Rows(pos)("BaseIPITributadaAliqZero").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisCFOP.Rows(pos)("ValorIPITributadaAliqZero") = Format(Val(TotaisCFOP.Rows(pos)("ValorIPITributadaAliqZero").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorIPI").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "02" Or tributo = "52" Then
                TotaisCFOP.Rows(pos)("BaseIPIIsenta") = Format(Val(TotaisCFOP.Rows(pos)("BaseIPIIsenta").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisCFOP.Rows(pos)("ValorIPIIsenta") = Format(Val(TotaisCFOP.Rows(pos)("ValorIPIIsenta").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorIPI").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "03" Or tributo = "53" Then
                TotaisCFOP.Rows(pos)("BaseIPINaoTributada") = Format(Val(TotaisCFOP.Rows(pos)("BaseIPINaoTributada").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisCFOP.Rows(pos)("ValorIPINaoTributada") = Format(Val(TotaisCFOP.Rows(pos)("ValorIPINaoTributada").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorIPI").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "04" Or tributo = "54" Then
                TotaisCFOP.Rows(pos)("BaseIPIImune") = Format(Val(TotaisCFOP.Rows(pos)("BaseIPIImune").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisCFOP.Rows(pos)("ValorIPIImune") = Format(Val(TotaisCFOP.Rows(pos)("ValorIPIImune").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorIPI").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "05" Or tributo = "55" Then
                TotaisCFOP.Rows(pos)("BaseIPISuspensao") = Format(Val(TotaisCFOP.Rows(pos)("BaseIPISuspensao").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisCFOP.Rows(pos)("ValorIPISuspensao") = Format(Val(TotaisCFOP.Rows(pos)("ValorIPISuspensao").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorIPI").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "49" Or tributo = "99" Then
                TotaisCFOP.Rows(pos)("BaseIPIOutras") = Format(Val(TotaisCFOP.Rows(pos)("BaseIPIOutras").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisCFOP.Rows(pos)("ValorIPIOutras") = Format(Val(TotaisCFOP.Rows(pos)("ValorIPIOutras").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorIPI").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Groups items by IPI rate alone and routes each item's ValTot and ValorIPI by the same code
    ''' pairs as MontaTotalGeralCFOP. It then collapses all rate rows into the four public IPI
    ''' strings.
    ''' </summary>
    Private Sub MontaTotaisIPI()
        Dim i, j, Linha As Integer
        Dim Row As DataRow
        Dim tributo As String

        ' These are reset before summing, so a second call does not add onto earlier results.
        BaseGeralTributadaIPI = ""
        BaseGeralIsentasIPI = ""
        BaseGeralOutrasIPI = ""
        ValorIPITributada = ""
        TotaisIPI.Columns.Clear()
        TotaisIPI.Columns.Add("IPI")
        TotaisIPI.Columns.Add("BaseTributada")
        TotaisIPI.Columns.Add("BaseTributadaAliqZero")
        TotaisIPI.Columns.Add("BaseIsenta")
        TotaisIPI.Columns.Add("BaseNaoTributada")
        TotaisIPI.Columns.Add("BaseImune")
        TotaisIPI.Columns.Add("BaseSuspensao")
        TotaisIPI.Columns.Add("BaseOutras")
        TotaisIPI.Columns.Add("ValorIPITributada")
        TotaisIPI.Columns.Add("ValorIPITributadaAliqZero")
        TotaisIPI.Columns.Add("ValorIPIIsenta")
        TotaisIPI.Columns.Add("ValorIPINaoTributada")
        TotaisIPI.Columns.Add("ValorIPIImune")
        TotaisIPI.Columns.Add("ValorIPISuspensao")
        TotaisIPI.Columns.Add("ValorIPIOutras")
        For i = 0 To DataItens.Rows.Count - 1
            Dim pos As Integer = -1
            For j = 0 To TotaisIPI.Rows.Count - 1
                ' Rates are compared numerically, so "5" and "5,00" fall into the same row.
                If Val(TotaisIPI.Rows(j)("IPI").ToString.Replace(",", ".")) = Val(DataItens.Rows(i)("IPI").ToString.Replace(",", ".")) Then
                    pos = j
                    Exit For
                End If
            Next
            If pos = -1 Then
                Row = TotaisIPI.NewRow
                ' The rate key is written in "00.00" form with a comma, for example 5 as "05,00".
                Row("IPI") = Format(Val(DataItens.Rows(i)("IPI").ToString.Replace(",", ".")), "00.00").Replace(".", ",")
                Row("BaseTributada") = "00,00"
                Row("BaseTributadaAliqZero") = "00,00"
                Row("BaseIsenta") = "00,00"
                Row("BaseNaoTributada") = "00,00"
                Row("BaseImune") = "00,00"
                Row("BaseSuspensao") = "00,00"
                Row("BaseOutras") = "00,00"
                Row("ValorIPITributada") = "00,00"
                Row("ValorIPITributadaAliqZero") = "00,00"
                Row("ValorIPIIsenta") = "00,00"
                Row("ValorIPINaoTributada") = "00,00"
                Row("ValorIPIImune") = "00,00"
                Row("ValorIPISuspensao") = "00,00"
                Row("ValorIPIOutras") = "00,00"
                TotaisIPI.Rows.Add(Row)
                pos = TotaisIPI.Rows.Count - 1
            End If

            tributo = DataItens.Rows(i)("TributacaoIPI").ToString.Trim
            ' The column chosen here decides which roll-up figure the amount reaches in the loop
            ' after this one.
            If tributo = "00" Or tributo = "50" Then
                TotaisIPI.Rows(pos)("BaseTributada") = Format(Val(TotaisIPI.Rows(pos)("BaseTributada").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisIPI.Rows(pos)("ValorIPITributada") = Format(Val(TotaisIPI.Rows(pos)("ValorIPITributada").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorIPI").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "01" Or tributo = "51" Then
                TotaisIPI.Rows(pos)("BaseTributadaAliqZero") = Format(Val(TotaisIPI.Rows(pos)("BaseTributadaAliqZero").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisIPI.Rows(pos)("ValorIPITributadaAliqZero") = Format(Val(TotaisIPI.Rows(pos)("ValorIPITributadaAliqZero").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorIPI").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "02" Or tributo = "52" Then
                TotaisIPI.Rows(pos)("BaseIsenta") = Format(Val(TotaisIPI.Rows(pos)("BaseIsenta").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisIPI.Rows(pos)("ValorIPIIsenta") = Format(Val(TotaisIPI.Rows(pos)("ValorIPIIsenta").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorIPI").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "03" Or tributo = "53" Then
                TotaisIPI.Rows(pos)("BaseNaoTributada") = Format(Val(TotaisIPI.Rows(pos)("BaseNaoTributada").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisIPI.Rows(pos)("ValorIPINaoTributada") = Format(Val(TotaisIPI.Rows(pos)("ValorIPINaoTributada").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorIPI").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "04" Or tributo = "54" Then
                TotaisIPI.Rows(pos)("BaseImune") = Format(Val(TotaisIPI.Rows(pos)("BaseImune").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisIPI.Rows(pos)("ValorIPIImune") = Format(Val(TotaisIPI.Rows(pos)("ValorIPIImune").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorIPI").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "05" Or tributo = "55" Then
                TotaisIPI.Rows(pos)("BaseSuspensao") = Format(Val(TotaisIPI.Rows(pos)("BaseSuspensao").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisIPI.Rows(pos)("ValorIPISuspensao") = Format(Val(TotaisIPI.Rows(pos)("ValorIPISuspensao").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorIPI").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "49" Or tributo = "99" Then
                TotaisIPI.Rows(pos)("BaseOutras") = Format(Val(TotaisIPI.Rows(pos)("BaseOutras").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisIPI.Rows(pos)("ValorIPIOutras") = Format(Val(TotaisIPI.Rows(pos)("ValorIPIOutras").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorIPI").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            End If
        Next
        ' BaseGeralTributadaIPI sums BaseTributada, and ValorIPITributada sums the taxed IPI.
        ' BaseGeralIsentasIPI gathers BaseTributadaAliqZero, BaseIsenta, BaseImune and
        ' BaseSuspensao. BaseGeralOutrasIPI gathers BaseNaoTributada and BaseOutras. Example: rate
        ' rows with BaseTributada 1000 and 200 and one BaseIsenta of 50 give 1200 taxed and 50 in
        ' the exempt figure.
        For Linha = 0 To TotaisIPI.Rows.Count - 1
            BaseGeralTributadaIPI = Format(Val(BaseGeralTributadaIPI.Replace(",", ".")) + Val(TotaisIPI.Rows(Linha)("BaseTributada").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ValorIPITributada = Format(Val(ValorIPITributada.Replace(",", ".")) + Val(TotaisIPI.Rows(Linha)("ValorIPITributada").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ' Each addition reformats the running text, so every partial step round-trips through
            ' Val and Format.
            BaseGeralIsentasIPI = Format(Val(BaseGeralIsentasIPI.Replace(",", ".")) + Val(TotaisIPI.Rows(Linha)("BaseTributadaAliqZero").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            BaseGeralIsentasIPI = Format(Val(BaseGeralIsentasIPI.Replace(",", ".")) + Val(TotaisIPI.Rows(Linha)("BaseIsenta").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            BaseGeralIsentasIPI = Format(Val(BaseGeralIsentasIPI.Replace(",", ".")) + Val(TotaisIPI.Rows(Linha)("BaseImune").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            BaseGeralIsentasIPI = Format(Val(BaseGeralIsentasIPI.Replace(",", ".")) + Val(TotaisIPI.Rows(Linha)("BaseSuspensao").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            BaseGeralOutrasIPI = Format(Val(BaseGeralOutrasIPI.Replace(",", ".")) + Val(TotaisIPI.Rows(Linha)("BaseNaoTributada").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            BaseGeralOutrasIPI = Format(Val(BaseGeralOutrasIPI.Replace(",", ".")) + Val(TotaisIPI.Rows(Linha)("BaseOutras").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
        Next
    End Sub

    ''' <summary>
    ''' Groups items by PIS rate and routes ValTot and ValorPIS by TributacaoPIS. Codes 01, 02 and
    ''' 03 go to the taxed columns, 04 and 06 to zero-rate, 07 to exempt, 08 to no-incidence, 09 to
    ''' suspension and 99 to others. Unlisted codes such as 05 add nothing, though a row for their
    ''' rate is still created.
    ''' </summary>
    Private Sub MontaTotaisPIS()
        Dim i, j As Integer
        Dim Row As DataRow
        Dim tributo As String

        TotaisPIS.Columns.Clear()
        TotaisPIS.Columns.Add("PIS")
        TotaisPIS.Columns.Add("BaseTributada")
        TotaisPIS.Columns.Add("BaseTributadaAliqZero")
        TotaisPIS.Columns.Add("BaseIsenta")
        TotaisPIS.Columns.Add("BaseSemIncidencia")
        TotaisPIS.Columns.Add("BaseSuspensao")
        TotaisPIS.Columns.Add("BaseOutras")
        TotaisPIS.Columns.Add("ValorPISTributada")
        TotaisPIS.Columns.Add("ValorPISTributadaAliqZero")
        TotaisPIS.Columns.Add("ValorPISIsenta")
        TotaisPIS.Columns.Add("ValorPISSemIncidencia")
        TotaisPIS.Columns.Add("ValorPISSuspensao")
        TotaisPIS.Columns.Add("ValorPISOutras")
        For i = 0 To DataItens.Rows.Count - 1
            Dim pos As Integer = -1
            For j = 0 To TotaisPIS.Rows.Count - 1
                ' The rate is matched numerically, as in the other builders; a rate of 1.65 is
                ' stored as "01,65".
                If Val(TotaisPIS.Rows(j)("PIS").ToString.Replace(",", ".")) = Val(DataItens.Rows(i)("PIS").ToString.Replace(",", ".")) Then
                    pos = j
                    Exit For
                End If
            Next
            If pos = -1 Then
                Row = TotaisPIS.NewRow
                Row("PIS") = Format(Val(DataItens.Rows(i)("PIS").ToString.Replace(",", ".")), "00.00").Replace(".", ",")
                Row("BaseTributada") = "00,00"
                Row("BaseTributadaAliqZero") = "00,00"
                Row("BaseIsenta") = "00,00"
                Row("BaseSemIncidencia") = "00,00"
                Row("BaseSuspensao") = "00,00"
                Row("BaseOutras") = "00,00"
                Row("ValorPISTributada") = "00,00"
                Row("ValorPISTributadaAliqZero") = "00,00"
                Row("ValorPISIsenta") = "00,00"
                Row("ValorPISSemIncidencia") = "00,00"
                Row("ValorPISSuspensao") = "00,00"
                Row("ValorPISOutras") = "00,00"
                TotaisPIS.Rows.Add(Row)
                pos = TotaisPIS.Rows.Count - 1
            End If

            ' The code is trimmed, so a padded value such as " 01" still matches.
            tributo = DataItens.Rows(i)("TributacaoPIS").ToString.Trim
            If tributo = "01" Or tributo = "02" Or tributo = "03" Then
                ' Example: an item with code 01, ValTot 200 and ValorPIS 3,30 adds 200 to
                ' BaseTributada and 3.30 to ValorPISTributada of its rate row.
                TotaisPIS.Rows(pos)("BaseTributada") = Format(Val(TotaisPIS.Rows(pos)("BaseTributada").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisPIS.Rows(pos)("ValorPISTributada") = Format(Val(TotaisPIS.Rows(pos)("ValorPISTributada").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorPIS").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "04" Or tributo = "06" Then
                TotaisPIS.Rows(pos)("BaseTributadaAliqZero") = Format(Val(TotaisPIS.Rows(pos)("BaseTributadaAliqZero").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisPIS.Rows(pos)("ValorPISTributadaAliqZero") = Format(Val(TotaisPIS.Rows(pos)("ValorPISTributadaAliqZero").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorPIS").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "07" Then
                TotaisPIS.Rows(pos)("BaseIsenta") = Format(Val(TotaisPIS.Rows(pos)("BaseIsenta").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisPIS.Rows(pos)("ValorPISIsenta") = Format(Val(TotaisPIS.Rows(pos)("ValorPISIsenta").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorPIS").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "08" Then
                TotaisPIS.Rows(pos)("BaseSemIncidencia") = Format(Val(TotaisPIS.Rows(pos)("BaseSemIncidencia").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisPIS.Rows(pos)("ValorPISSemIncidencia") = Format(Val(TotaisPIS.Rows(pos)("ValorPISSemIncidencia").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorPIS").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "09" Then
                TotaisPIS.Rows(pos)("BaseSuspensao") = Format(Val(TotaisPIS.Rows(pos)("BaseSuspensao").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisPIS.Rows(pos)("ValorPISSuspensao") = Format(Val(TotaisPIS.Rows(pos)("ValorPISSuspensao").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorPIS").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "99" Then
                TotaisPIS.Rows(pos)("BaseOutras") = Format(Val(TotaisPIS.Rows(pos)("BaseOutras").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisPIS.Rows(pos)("ValorPISOutras") = Format(Val(TotaisPIS.Rows(pos)("ValorPISOutras").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorPIS").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Mirrors MontaTotaisPIS for COFINS. It uses the same rate grouping and the same
    ''' code-to-column routing, but reads the COFINS rate, TributacaoCOFINS and ValorCOFINS instead.
    ''' </summary>
    Private Sub MontaTotaisCOFINS()
        Dim i, j As Integer
        Dim Row As DataRow
        Dim tributo As String

        TotaisCOFINS.Columns.Clear()
        TotaisCOFINS.Columns.Add("COFINS")
        TotaisCOFINS.Columns.Add("BaseTributada")
        TotaisCOFINS.Columns.Add("BaseTributadaAliqZero")
        TotaisCOFINS.Columns.Add("BaseIsenta")
        TotaisCOFINS.Columns.Add("BaseSemIncidencia")
        TotaisCOFINS.Columns.Add("BaseSuspensao")
        TotaisCOFINS.Columns.Add("BaseOutras")
        TotaisCOFINS.Columns.Add("ValorCOFINSTributada")
        TotaisCOFINS.Columns.Add("ValorCOFINSTributadaAliqZero")
        TotaisCOFINS.Columns.Add("ValorCOFINSIsenta")
        TotaisCOFINS.Columns.Add("ValorCOFINSSemIncidencia")
        TotaisCOFINS.Columns.Add("ValorCOFINSSuspensao")
        TotaisCOFINS.Columns.Add("ValorCOFINSOutras")
        For i = 0 To DataItens.Rows.Count - 1
            Dim pos As Integer = -1
            For j = 0 To TotaisCOFINS.Rows.Count - 1
                ' The same rate can give different groups here and in TotaisPIS, since each table
                ' keys on its own tax's rate column.
                If Val(TotaisCOFINS.Rows(j)("COFINS").ToString.Replace(",", ".")) = Val(DataItens.Rows(i)("COFINS").ToString.Replace(",", ".")) Then
                    pos = j
                    Exit For
                End If
            Next
            If pos = -1 Then
                Row = TotaisCOFINS.NewRow
                Row("COFINS") = Format(Val(DataItens.Rows(i)("COFINS").ToString.Replace(",", ".")), "00.00").Replace(".", ",")
                Row("BaseTributada") = "00,00"
                Row("BaseTributadaAliqZero") = "00,00"
                Row("BaseIsenta") = "00,00"
                Row("BaseSemIncidencia") = "00,00"
                Row("BaseSuspensao") = "00,00"
                Row("BaseOutras") = "00,00"
                Row("ValorCOFINSTributada") = "00,00"
                Row("ValorCOFINSTributadaAliqZero") = "00,00"
                Row("ValorCOFINSIsenta") = "00,00"
                Row("ValorCOFINSSemIncidencia") = "00,00"
                Row("ValorCOFINSSuspensao") = "00,00"
                Row("ValorCOFINSOutras") = "00,00"
                TotaisCOFINS.Rows.Add(Row)
                pos = TotaisCOFINS.Rows.Count - 1
            End If

            tributo = DataItens.Rows(i)("TributacaoCOFINS").ToString.Trim
            If tributo = "01" Or tributo = "02" Or tributo = "03" Then
                ' Example: an item at rate 7.6 with code 01, ValTot 100 and ValorCOFINS 7,60 adds
                ' 100 to BaseTributada and 7.60 to ValorCOFINSTributada of the "07,60" row.
                TotaisCOFINS.Rows(pos)("BaseTributada") = Format(Val(TotaisCOFINS.Rows(pos)("BaseTributada").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisCOFINS.Rows(pos)("ValorCOFINSTributada") = Format(Val(TotaisCOFINS.Rows(pos)("ValorCOFINSTributada").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorCOFINS").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "04" Or tributo = "06" Then
                TotaisCOFINS.Rows(pos)("BaseTributadaAliqZero") = Format(Val(TotaisCOFINS.Rows(pos)("BaseTributadaAliqZero").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisCOFINS.Rows(pos)("ValorCOFINSTributadaAliqZero") = Format(Val(TotaisCOFINS.Rows(pos)("ValorCOFINSTributadaAliqZero").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorCOFINS").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "07" Then
                TotaisCOFINS.Rows(pos)("BaseIsenta") = Format(Val(TotaisCOFINS.Rows(pos)("BaseIsenta").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisCOFINS.Rows(pos)("ValorCOFINSIsenta") = Format(Val(TotaisCOFINS.Rows(pos)("ValorCOFINSIsenta").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorCOFINS").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "08" Then
                TotaisCOFINS.Rows(pos)("BaseSemIncidencia") = Format(Val(TotaisCOFINS.Rows(pos)("BaseSemIncidencia").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisCOFINS.Rows(pos)("ValorCOFINSSemIncidencia") = Format(Val(TotaisCOFINS.Rows(pos)("ValorCOFINSSemIncidencia").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorCOFINS").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "09" Then
                TotaisCOFINS.Rows(pos)("BaseSuspensao") = Format(Val(TotaisCOFINS.Rows(pos)("BaseSuspensao").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisCOFINS.Rows(pos)("ValorCOFINSSuspensao") = Format(Val(TotaisCOFINS.Rows(pos)("ValorCOFINSSuspensao").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorCOFINS").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            ElseIf tributo = "99" Then
                TotaisCOFINS.Rows(pos)("BaseOutras") = Format(Val(TotaisCOFINS.Rows(pos)("BaseOutras").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValTot").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
                TotaisCOFINS.Rows(pos)("ValorCOFINSOutras") = Format(Val(TotaisCOFINS.Rows(pos)("ValorCOFINSOutras").ToString.Replace(",", ".")) + Val(DataItens.Rows(i)("ValorCOFINS").ToString.Replace(",", ".")), "000000000.00").Replace(".", ",")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Picks the product code used as the TabProdutos key, and a non-blank CodigoProdutoEfetivado
    ''' always wins. Otherwise rule "1" takes CodigoProduto, rule "2" takes EAN and falls back to
    ''' CodigoProduto when EAN is blank, and any other rule returns the blank effective code
    ''' unchanged. Example: effective code blank, rule "2", EAN blank and code "A10" give "A10".
    ''' </summary>
    Public Function TrataProdutoConformeRegra(ByVal CodigoProdutoEfetivado As String, ByVal CodigoProduto As String, ByVal EAN As String) As String
        Dim xResult As String = ""
        xResult = CodigoProdutoEfetivado
        ' The blank test trims, but the returned value is not trimmed itself; MontaTabProdutos
        ' passes already-trimmed values, so its later comparisons stay consistent.
        If xResult.Trim.Length = 0 Then
            If vRegraConversaoCadProdutos = "1" Then
                xResult = CodigoProduto
            ElseIf vRegraConversaoCadProdutos = "2" Then
                xResult = EAN
                If xResult.Trim.Length = 0 Then
                    xResult = CodigoProduto
                End If
            End If
        End If
        Return xResult
    End Function

    ''' <summary>
    ''' Builds one TabProdutos row per distinct resolved product code. When several items share a
    ''' code, the first item supplies the description, unit, NCM, accounting codes and UsoNFEntrada,
    ''' and later items add nothing.
    ''' </summary>
    Private Sub MontaTabProdutos()
        Dim i, j As Integer
        Dim Row As DataRow
        Dim CodigoProduto As String

        TabProdutos.Columns.Clear()
        TabProdutos.Columns.Add("Produto")
        TabProdutos.Columns.Add("Descricao")
        TabProdutos.Columns.Add("Unidade")
        TabProdutos.Columns.Add("NCM")
        TabProdutos.Columns.Add("CodContIntegracao")
        TabProdutos.Columns.Add("CodContAux1")
        TabProdutos.Columns.Add("UsoNFEntrada")
        For i = 0 To DataItens.Rows.Count - 1
            Dim pos As Integer = -1

            ' The code comes through TrataProdutoConformeRegra, so the rule given to the
            ' constructor decides whether items are keyed by effective code, supplier code or EAN.
            CodigoProduto = TrataProdutoConformeRegra(DataItens.Rows(i)("CodigoProdutoEfetivado").ToString.Trim, DataItens.Rows(i)("CodigoProduto").ToString.Trim, DataItens.Rows(i)("EAN").ToString.Trim)
            If CodigoProduto.Trim.Length = 0 Then
            End If

            For j = 0 To TabProdutos.Rows.Count - 1
                ' Codes are compared as exact text after trimming, so codes that differ only in
                ' letter case form separate rows.
                If TabProdutos.Rows(j)("Produto").ToString.Trim = CodigoProduto Then
                    pos = j
                    Exit For
                End If
            Next
            If pos = -1 Then
                Row = TabProdutos.NewRow
                Row("Produto") = CodigoProduto
                Row("Descricao") = DataItens.Rows(i)("Descricao").ToString.Trim
                Row("Unidade") = DataItens.Rows(i)("Unidade").ToString.Trim
                Row("NCM") = DataItens.Rows(i)("NCM").ToString.Trim
                Row("CodContIntegracao") = DataItens.Rows(i)("CodContIntegracao").ToString.Trim
                Row("CodContAux1") = DataItens.Rows(i)("CodContAux1").ToString.Trim
                Row("UsoNFEntrada") = DataItens.Rows(i)("UsoNFEntrada").ToString.Trim
                TabProdutos.Rows.Add(Row)
                pos = TabProdutos.Rows.Count - 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Entry point after construction. It builds TotaisCFOP and then TabProdutos from DataItens.
    ''' Neither step reads the other's output, but both need the item rows loaded by the
    ''' constructor.
    ''' </summary>
    Public Sub GeraDadosContabilizacao()
        MontaTotalGeralCFOP()
        MontaTabProdutos()
    End Sub

End Class
