' Validates the item rows of an entry invoice typed into a grid, looks up product data and tax
' rates to fill the item fields, and rebuilds an invoice header's totals from its stored items.
' All three methods share the class-level connection DB, the command cmd, the reader RS and the
' SQL text, and each closes DB when it finishes. BuscaDadosProdutosVIEW reports what it finds only
' through class fields such as TipoItem, NCM, CFOPItem, Tributacao, ICMS, PIS and COFINS.
' ConsistenciasItensGeralVIEW reads the header fields ModeloDocumento, CFOP and UF to check each
' row against the document.
Imports System.Data
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports TORROREXFuncoes

Partial Public Class NF1Entrada

    ''' <summary>
    ''' Returns an empty string when every row passes; otherwise returns messages that each end in
    ''' "|". Checking stops at the first failing field of the first failing row, so at most one item
    ''' message comes back. The one other message is the closing CFOP check, which is added only
    ''' after all rows pass. The grid is changed in place, because "&lt;DIGITE&gt;" placeholder
    ''' cells are blanked before the checks run. For a product row with zero ICMS it may ask the
    ''' user through a MsgBox.
    ''' </summary>
    Public Function ConsistenciasItensGeralVIEW(ByRef DataGridItens As DataGridView, ByVal CaixaEntradaUF As String) As String
        ConsistenciasItensGeralVIEW = ""
        Dim CFOPFoiInformada As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim Mensagem1 As String
        Dim linha As Integer

        ' An empty grid gives a single message and skips both loops.
        If DataGridItens.Rows.Count = 0 Then
            ConsistenciasItensGeralVIEW = ConsistenciasItensGeralVIEW + "Nenhum Item da Nota Informado|"
        Else
            ' Blanks any cell reading "<DIGITE>", in any case and with surrounding spaces, so the
            ' length checks below treat it as not filled in. Only rows whose OrigemMercadoria
            ' holds a value are cleared.
            For i = 0 To DataGridItens.Rows.Count - 1
                ' Rows with no value here are skipped, such as the grid's blank new-entry row.
                If Not IsDBNull(DataGridItens.Rows(i).Cells("OrigemMercadoria").Value) And DataGridItens.Rows(i).Cells("OrigemMercadoria").Value IsNot Nothing Then
                    For j = 0 To DataGridItens.Columns.Count - 1
                        If DataGridItens.Rows(i).Cells(j).Value IsNot Nothing Then
                            If DataGridItens.Rows(i).Cells(j).Value.ToString.Trim.ToUpper = "<DIGITE>" Then
                                DataGridItens.Rows(i).Cells(j).Value = ""
                            End If
                        End If
                    Next
                End If
            Next

            ' Set when at least one checked row carries the document's main CFOP; the check after
            ' the loop needs it.
            CFOPFoiInformada = False
            For linha = 0 To DataGridItens.Rows.Count - 1
                ' Only rows with a TipoItem are checked, so a grid whose rows all lack it gets no
                ' item messages and still fails the CFOP check at the end.
                If Not IsDBNull(DataGridItens.Rows(linha).Cells("TipoItem").Value) And DataGridItens.Rows(linha).Cells("TipoItem").Value IsNot Nothing Then
                    If Convert.ToString(DataGridItens.Rows(linha).Cells("OrigemMercadoria").Value).Trim.Length = 0 Then
                        ConsistenciasItensGeralVIEW = ConsistenciasItensGeralVIEW + "Origem Mercadoria do Item: " + Format(linha + 1, "00") + " Não Informada|"
                        Exit Function
                    End If
                    If Convert.ToString(DataGridItens.Rows(linha).Cells("CodigoProduto").Value).Trim.Length = 0 Then
                        ConsistenciasItensGeralVIEW = ConsistenciasItensGeralVIEW + " Código do Produto no Item: " + Format(linha + 1, "00") + " Não Informado|"
                        Exit Function
                    End If
                    ' An NCM of exactly 2 characters (the product's gender) or 8 is accepted. For
                    ' example "84" and "84713012" pass, while "8471" with 4 characters fails.
                    If Convert.ToString(DataGridItens.Rows(linha).Cells("NCM").Value).Trim.Length <> 2 And Convert.ToString(DataGridItens.Rows(linha).Cells("NCM").Value).Trim.Length <> 8 Then
                        ConsistenciasItensGeralVIEW = ConsistenciasItensGeralVIEW + "NCM do Item na linha: " + Format(linha + 1, "00") + " Código NCM Deve Ter 8 Digitos ou 2 Digitos do Gênero do Produto|"
                        Exit Function
                    End If
                    If Convert.ToString(DataGridItens.Rows(linha).Cells("Tributacao").Value).Trim.Length = 0 Then
                        ConsistenciasItensGeralVIEW = ConsistenciasItensGeralVIEW + "Tributação ICMS do Item: " + Format(linha + 1, "00") + " Não Informada|"
                        Exit Function
                    End If
                    If Convert.ToString(DataGridItens.Rows(linha).Cells("Descricao").Value).Trim.Length = 0 Or Convert.ToString(DataGridItens.Rows(linha).Cells("Descricao").Value).Trim = "<digite>" Then
                        ConsistenciasItensGeralVIEW = ConsistenciasItensGeralVIEW + "Descrição do Item: " + Format(linha + 1, "00") + " Não Informada|"
                        Exit Function
                    End If
                    ' A unit longer than 6 characters fails here too, and gets the same "Não
                    ' Informada" message as a blank unit.
                    If Convert.ToString(DataGridItens.Rows(linha).Cells("Unidade").Value).Trim.Length = 0 Or Convert.ToString(DataGridItens.Rows(linha).Cells("Unidade").Value).Trim.Length > 6 Then
                        ConsistenciasItensGeralVIEW = ConsistenciasItensGeralVIEW + "Unidade do Item: " + Format(linha + 1, "00") + " Não Informada|"
                        Exit Function
                    End If
                    ' The Nothing test has to come first, because the next check calls ToString on
                    ' the value.
                    If DataGridItens.Rows(linha).Cells("CFOPItem").Value Is Nothing Then
                        ConsistenciasItensGeralVIEW = ConsistenciasItensGeralVIEW + "CFOP do Item: " + Format(linha + 1, "00") + " Não Informado|"
                        Exit Function
                    End If
                    ' This empty check also guarantees that the Substring(0, 1) calls below have a
                    ' first character to read.
                    If DataGridItens.Rows(linha).Cells("CFOPItem").Value.ToString.Trim.Length = 0 Then
                        ConsistenciasItensGeralVIEW = ConsistenciasItensGeralVIEW + "CFOP do Item: " + Format(linha + 1, "00") + " Não Informado|"
                        Exit Function
                    End If
                    ' For models other than "08", the CFOP's first digit must match whether the
                    ' class field UF equals CaixaEntradaUF. For example, with UF "SP" and
                    ' CaixaEntradaUF "RJ", CFOP "5102" is rejected, while "6102" passes. For model
                    ' "08", each item's CFOP must instead equal the header CFOP exactly.
                    If ModeloDocumento.Trim <> "08" Then
                        If DataGridItens.Rows(linha).Cells("CFOPItem").Value.ToString.Trim.Substring(0, 1) = "5" And UF <> CaixaEntradaUF Then
                            ConsistenciasItensGeralVIEW = ConsistenciasItensGeralVIEW + "CFOP do Item: " + Format(linha + 1, "00") + " Incoerente Com o UF do Emitente|"
                            Exit Function
                        End If
                        If DataGridItens.Rows(linha).Cells("CFOPItem").Value.ToString.Trim.Substring(0, 1) = "6" And UF = CaixaEntradaUF Then
                            ConsistenciasItensGeralVIEW = ConsistenciasItensGeralVIEW + "CFOP do Item: " + Format(linha + 1, "00") + " Incoerente Com o UF do Emitente|"
                            Exit Function
                        End If
                    Else
                        If DataGridItens.Rows(linha).Cells("CFOPItem").Value.ToString.Trim <> CFOP.Trim Then
                            ConsistenciasItensGeralVIEW = ConsistenciasItensGeralVIEW + "CFOP do Item: " + Format(linha + 1, "00") + " Diverge da CFOP Principal Informada|"
                            Exit Function
                        End If
                    End If
                    ' Comparison is on trimmed text, so " 1102 " matches a header CFOP of "1102".
                    If DataGridItens.Rows(linha).Cells("CFOPItem").Value.ToString.Trim = CFOP.Trim Then
                        CFOPFoiInformada = True
                    End If
                    ' A zero ICMS rate on a product row ("P") is only a warning. Answering Yes
                    ' continues the checks, and answering No returns the message.
                    If Val(DataGridItens.Rows(linha).Cells("ICMS").Value.ToString) = 0 And DataGridItens.Rows(linha).Cells("TipoItem").Value.ToString = "P" Then
                        Mensagem1 = "Aliq. ICMS do Item: " + Format(linha + 1, "00") + " Não Informada"
                        If MsgBox(Mensagem1 + ". Deseja Salvar Assim Mesmo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                            ConsistenciasItensGeralVIEW = ConsistenciasItensGeralVIEW + Mensagem1 + "|"
                            Exit Function
                        End If
                    End If
                    ' Commas are turned into dots because Val reads only a dot as the decimal
                    ' point. "0,50" becomes Val("0.50") = 0.5 and passes, while Val("0,50") would
                    ' give 0 and fail.
                    If Val(DataGridItens.Rows(linha).Cells("Qtde").Value.ToString.Replace(",", ".")) = 0 Then
                        ConsistenciasItensGeralVIEW = ConsistenciasItensGeralVIEW + "Quantidade do Item: " + Format(linha + 1, "00") + " Não Informada|"
                        Exit Function
                    End If
                    If Val(DataGridItens.Rows(linha).Cells("ValUni").Value.ToString.Replace(",", ".")) = 0 Then
                        ConsistenciasItensGeralVIEW = ConsistenciasItensGeralVIEW + "Valor Unitário do Item: " + Format(linha + 1, "00") + " Não Informado|"
                        Exit Function
                    End If
                    If Val(DataGridItens.Rows(linha).Cells("ValTot").Value.ToString.Replace(",", ".")) = 0 Then
                        ConsistenciasItensGeralVIEW = ConsistenciasItensGeralVIEW + "Valor Total do Item: " + Format(linha + 1, "00") + " Não Calculado|"
                        Exit Function
                    End If
                    If DataGridItens.Rows(linha).Cells("TipoItem").Value.ToString.Trim.Length = 0 Then
                        ConsistenciasItensGeralVIEW = ConsistenciasItensGeralVIEW + "Tipo do Item: " + Format(linha + 1, "00") + " Não Informado|"
                        Exit Function
                    End If

                    If DataGridItens.Rows(linha).Cells("TipoItem").Value.ToString.Trim = "S" Then
                    End If

                    ' Only product rows check substitution ICMS, where a negative value is
                    ' rejected and zero is allowed.
                    If DataGridItens.Rows(linha).Cells("TipoItem").Value.ToString.Trim = "P" Then
                        If Val(DataGridItens.Rows(linha).Cells("ValorICMSSubs").Value.ToString.Replace(",", ".")) < 0 Then
                            ConsistenciasItensGeralVIEW = ConsistenciasItensGeralVIEW + "Valor ICMS Subst. Tributária do Item: " + Format(linha + 1, "00") + " Não Pode Ser Negativo|"
                            Exit Function
                        End If
                    End If
                End If
            Next

            ' The main CFOP must appear on at least one checked row. For model "08" the per-row
            ' check above already forces this on every row.
            If CFOPFoiInformada = False Then
                ConsistenciasItensGeralVIEW = ConsistenciasItensGeralVIEW + "Pelo Menos um Item do Documento Deve Ter a sua CFOP igual a CFOP Geral do Documento|"
            Else
            End If
        End If
    End Function
    ''' <summary>
    ''' Fills the class item fields for CodigoItem and returns True on success. It returns False
    ''' when no row is found, and when the tax step leaves TipoItem empty. With PRD = "S" it reads
    ''' the product master joined to the federal tax table and then calls the tax procedure twice.
    ''' Any other PRD copies the fields from the most recently issued earlier invoice item under the
    ''' same CaixaEntrada. Errors are rethrown as a plain Exception that carries only the message.
    ''' </summary>
    Public Function BuscaDadosProdutosVIEW(ByVal CodigoItem As String, ByVal DescItem As String, ByVal PRD As String, ByVal UF As String,
                                              ByVal IndAtiv As String, ByVal DataBase As Date) As Boolean

        ' Stays False on every early exit; it is set to True only after the lookup and the tax
        ' step both complete.
        BuscaDadosProdutosVIEW = False
        Dim ProcurouNotaAnterior As Boolean = False

        ' Only these fields are cleared here, and ICMS, PIS and COFINS before the tax procedures.
        ' EAN, Descricao, NCM and the CSTs keep whatever an earlier call left until a row
        ' overwrites them.
        TipoItem = ""
        CFOPItem = ""
        OrigemMercadoria = ""
        Tributacao = ""
        Unidade = ""
        CodigoServicoISS = ""
        SitTribISSQN = ""
        ICMSReducOpeInt = ""
        ICMSAliqOpeInt = ""

        Try
            ' Runs at most twice. The first product-master pass is limited to rows valid on
            ' DataBase, and if that finds nothing, the loop repeats once without the date limit.
            Do While True
                If PRD = "S" Then
                    SQL = "select " +
                    "TipoItem = case when isnull(CodigoServico,0) = 0 then 'P' else 'S' end," +
                    " CodigoProduto = p.Produto," +
                    " EAN = p.CB," +
                    " p.Descricao," +
                    " NCM = p.capitulo + p.item," +
                    " Unidade = p.UnidadeEstoque," +
                    " CFOPItem = ''," +
                    " OrigemMercadoria = '0'," +
                    " Tributacao = ''," +
                    " CodigoServicoISS = p.CodigoServico," +
                    " SitTribISSQN = ''," +
                    " f.CSTPisSaida, " +
                    " f.CSTCofinsSaida" +
                    " from Produtos p with (nolock), ProdutosFederal f with (nolock)" +
                    " where p.cnpjcpfMandatorio = '99999999999999'" +
                    " and p.Produto = f.Produto" +
                    " and p.Produto = " & Funcoes.aspas(CodigoItem)
                    ' The validity filter applies only on the first pass, so the second pass can
                    ' match a row whose validity period has ended. Either way, the latest
                    ' VigenciaFinal comes first because of the ordering.
                    If ProcurouNotaAnterior = False Then
                        SQL = SQL &
                        " and " & Funcoes.aspas(Format(DataBase, "yyyy/MM/dd")) & " between vigenciainicio and vigenciafinal"
                    End If

                    SQL = SQL +
                    Funcoes.AjustaAtividade(IndAtiv, "f")

                    ' When a description is supplied it must match exactly, so the same code with
                    ' a different description returns no row.
                    If DescItem.Trim.Length <> 0 Then
                        SQL = SQL +
                               " and p.descricao = " & Funcoes.aspas(DescItem)
                    End If

                    SQL = SQL +
                    " order by f.VigenciaFinal desc"
                Else
                    ' Picks one earlier item of the same CaixaEntrada and code, the newest by
                    ' DataEmissao, with ties broken by the highest EAN.
                    SQL = "select top 1 " +
                    "TipoItem," +
                    "CodigoProduto," +
                    "EAN," +
                    "Descricao, " +
                    "NCM," +
                    "Unidade," +
                    "CFOPItem," +
                    "OrigemMercadoria," +
                    "Tributacao," +
                    "CodigoServicoISS," +
                    "SitTribISSQN," +
                    " CSTPisSaida = i.TributacaoPIS, " +
                    " CSTCofinsSaida = i.TributacaoCOFINS" +
                    " from TORROREXNota1Item i, TORROREXNota1 n" +
                    " where i.Serie = n.Serie" +
                    " and i.Numero  = n.Numero" +
                    " and i.CaixaEntrada = n.CaixaEntrada" +
                    " and i.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) &
                    " and i.CodigoProduto = " & Funcoes.aspas(CodigoItem)

                    If DescItem.Trim.Length <> 0 Then
                        SQL = SQL +
                              " and i.descricao = " & Funcoes.aspas(DescItem)
                    End If

                    SQL = SQL +
                    " order by n.DataEmissao DESC, i.EAN DESC"
                End If

                ' The connection may already be open from an earlier call in the same flow, so it
                ' is opened only when closed.
                If DB.State = ConnectionState.Closed Then
                    DB.Open()
                End If

                cmd.CommandText = SQL
                RS = cmd.ExecuteReader
                ' Only the first row is read. On the product-master path that is the row with the
                ' latest VigenciaFinal.
                If RS.Read Then

                    TipoItem = RS("TipoItem").ToString.Trim
                    EAN = RS("EAN").ToString.Trim
                    Descricao = RS("Descricao").ToString.Trim
                    DescItem = RS("Descricao").ToString.Trim
                    NCM = RS("NCM").ToString.Trim
                    Unidade = RS("Unidade").ToString.Trim
                    ' CFOPItem and Tributacao were cleared at the top, so on this path they take
                    ' the row's values. On the product-master path these columns are empty
                    ' strings; Tributacao and the PIS/COFINS CSTs are then replaced by the tax
                    ' step below.
                    If CFOPItem.Trim.Length = 0 Then
                        CFOPItem = RS("CFOPItem").ToString.Trim
                    End If
                    OrigemMercadoria = RS("OrigemMercadoria").ToString.Trim
                    If Tributacao.Trim.Length = 0 Then
                        Tributacao = RS("Tributacao").ToString.Trim
                    End If
                    CodigoServicoISS = RS("CodigoServicoISS").ToString.Trim
                    SitTribISSQN = RS("SitTribISSQN").ToString.Trim
                    CSTPis = RS("CSTPisSaida").ToString.Trim
                    CSTCofins = RS("CSTCofinsSaida").ToString.Trim

                    RS.Close()
                    Exit Do
                End If

                ' The reader is closed before the retry, because the next ExecuteReader on the
                ' same command and connection needs it closed.
                RS.Close()
                If PRD = "S" Then
                    If ProcurouNotaAnterior = False Then
                        ProcurouNotaAnterior = True
                        Continue Do
                    End If
                End If
                ' Reached when nothing was found, either on the invoice-item path or after both
                ' product-master passes. The result is still False.
                Exit Function
            Loop

            'CALCULA TRIBUTOS
            If PRD = "S" Then
                ' ICMS, PIS and COFINS stay empty if the procedure returns no row. Only the
                ' product-master path computes taxes; the invoice-item path returns True without
                ' them.
                ICMS = ""
                PIS = ""
                COFINS = ""
                ' The 'S' call is the only one that passes UF. It supplies the ICMS CST and the
                ' ICMS rates for operations within the UF on DataBase.
                SQL = "exec PrTORROREXRecuperaImpostos2 "
                SQL = SQL +
                       "@Tipo = 'S',"
                SQL = SQL +
                      "@Produto = " & Funcoes.aspas(CodigoItem) & ","
                SQL = SQL +
                      "@UF = " & Funcoes.aspas(UF) & ","
                SQL = SQL +
                      "@DataReferencia = " & Funcoes.aspas(Format(DataBase, "yyyy/MM/dd")) & ","
                SQL = SQL +
                      "@IndAtivProd = " & Funcoes.aspas(IndAtiv)

                cmd.CommandText = SQL
                RS = cmd.ExecuteReader
                If RS.Read Then
                    Tributacao = RS("CST").ToString.Trim
                    ' The final rate is parsed with comma turned into dot and formatted to two
                    ' decimals. For example, "18,00" gives Val("18.00") = 18, which is formatted
                    ' with two decimals.
                    ICMS = Format(Val(RS("ICMSAliqFinalOpeInt").ToString.Trim.Replace(",", ".")), "#0.00")
                    ' A zero or missing reduction gives 0 instead of a formatted number.
                    If Val(RS("ICMSReducOpeInt").ToString.Trim.Replace(",", ".")) <> 0 Then
                        ICMSReducOpeInt = Format(Val(RS("ICMSReducOpeInt").ToString.Trim.Replace(",", ".")), "#0.00")
                    Else
                        ICMSReducOpeInt = 0
                    End If
                    ICMSAliqOpeInt = Format(Val(RS("ICMSAliqOpeInt").ToString.Trim.Replace(",", ".")), "#0.00")
                End If
                RS.Close()

                ' The 'F' call has no UF and replaces the PIS/COFINS CSTs taken from
                ' ProdutosFederal with the procedure's values. The PIS and COFINS rates are copied
                ' as text, unformatted.
                SQL = "exec PrTORROREXRecuperaImpostos2 "
                SQL = SQL +
                       "@Tipo = 'F',"
                SQL = SQL +
                      "@Produto = " & Funcoes.aspas(CodigoItem) & ","
                SQL = SQL +
                      "@DataReferencia = " & Funcoes.aspas(Format(DataBase, "yyyy/MM/dd")) & ","
                SQL = SQL +
                      "@IndAtivProd = " & Funcoes.aspas(IndAtiv)

                cmd.CommandText = SQL
                RS = cmd.ExecuteReader
                If RS.Read Then
                    CSTPis = RS("CSTPisSaida").ToString.Trim
                    CSTCofins = RS("CSTCofinsSaida").ToString.Trim
                    PIS = RS("LRealPISAliq").ToString.Trim
                    COFINS = RS("LRealCOFINSAliq").ToString.Trim
                End If
                RS.Close()

                ' The result stays False if TipoItem is empty at this point, even though a product
                ' row was read.
                If TipoItem.Trim.Length = 0 Then
                    Exit Function
                End If
            End If
            BuscaDadosProdutosVIEW = True

        Catch ex As OleDbException
            ' Both catch blocks rethrow with only the message, so callers see a plain Exception
            ' whatever the source was.
            Throw New Exception(ex.Message)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            ' The connection is closed whether the method succeeds, returns early or fails.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Rebuilds one invoice header's totals from its stored items. It reads every item row of the
    ''' note identified by CaixaEntrada, Numero, Serie and CNPJCPFEmitente, sums the value columns,
    ''' and writes the sums plus the derived invoice total back to TORROREXNota1. A note with no
    ''' items gets all its totals set to 0. Errors are rethrown with a prefix that tells database
    ''' messages apart from processing messages.
    ''' </summary>
    Public Sub ReconstituiNF_SpedSincNF0Externo()
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            ' The accumulators are strings starting at "0". Adding a String and the number from
            ' Funcoes.MyVal is a numeric addition in VB, so "0" + 10.5 gives 10.5, and the result
            ' is stored back as text.
            Dim BaseICMS As String = "0"
            Dim ValorICMS As String = "0"
            Dim BaseICMSSubs As String = "0"
            Dim ValorICMSSubs As String = "0"
            Dim TotalProduto As String = "0"
            Dim ValorFrete As String = "0"
            Dim ValorSeguro As String = "0"
            Dim Desconto As String = "0"
            Dim TotalIPI As String = "0"
            Dim TotalPIS As String = "0"
            Dim TotalCOFINS As String = "0"
            Dim ValorOutras As String = "0"

            ' Items are selected by the same four keys used in the update below, so only the items
            ' of this one note are summed.
            SQL = "select * from TORROREXNota1Item "
            SQL = SQL + " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            ' Numero goes in as an unquoted number through Val, so "000123" becomes 123.
            SQL = SQL + " and Numero  = " + CStr(Val(Numero))
            SQL = SQL + " and Serie = " & Funcoes.aspas(Serie)
            SQL = SQL + " and CNPJCPFEmitente = " & Funcoes.aspas(CNPJCPFEmitente)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader

            ' Each item adds its value to every total. For example, two items with ValTot 60 and
            ' 40 give TotalProduto 100.
            Do While RS.Read
                BaseICMS = BaseICMS + Funcoes.MyVal(RS("ValorBaseICMS").ToString)
                ValorICMS = ValorICMS + Funcoes.MyVal(RS("ValorICMS").ToString)
                BaseICMSSubs = BaseICMSSubs + Funcoes.MyVal(RS("ValorBaseICMSSubs").ToString)
                ValorICMSSubs = ValorICMSSubs + Funcoes.MyVal(RS("ValorICMSSubs").ToString)
                TotalProduto = TotalProduto + Funcoes.MyVal(RS("ValTot").ToString)
                ValorFrete = ValorFrete + Funcoes.MyVal(RS("ValorFreteItem").ToString)
                ValorSeguro = ValorSeguro + Funcoes.MyVal(RS("ValorSeguroItem").ToString)
                ValorOutras = ValorOutras + Funcoes.MyVal(RS("ValorOutrasItem").ToString)
                Desconto = Desconto + Funcoes.MyVal(RS("DescontoItem").ToString)
                TotalIPI = TotalIPI + Funcoes.MyVal(RS("ValorIPI").ToString)
                TotalPIS = TotalPIS + Funcoes.MyVal(RS("ValorPIS").ToString)
                TotalCOFINS = TotalCOFINS + Funcoes.MyVal(RS("ValorCOFINS").ToString)
            Loop

            RS.Close()

            ' The invoice total is worked out as R1400 works out a document's value: products less
            ' discount, plus freight, insurance, other charges, ICMS ST and IPI.
            Dim ValorNota As Double = Funcoes.MyVal(TotalProduto) - Funcoes.MyVal(Desconto) + Funcoes.MyVal(ValorFrete) + Funcoes.MyVal(ValorSeguro) +
                                      Funcoes.MyVal(ValorOutras) + Funcoes.MyVal(ValorICMSSubs) + Funcoes.MyVal(TotalIPI)

            SQL = " Update TORROREXNota1"
            SQL = SQL + " set BaseICMS = " + Funcoes.SQLDecimal(BaseICMS) + ","
            SQL = SQL + " ValorICMS = " + Funcoes.SQLDecimal(ValorICMS) + ","
            SQL = SQL + " BaseICMSSubs = " + Funcoes.SQLDecimal(BaseICMSSubs) + ","
            SQL = SQL + " ValorICMSSubs = " + Funcoes.SQLDecimal(ValorICMSSubs) + ","
            SQL = SQL + " TotalProduto = " + Funcoes.SQLDecimal(TotalProduto) + ","
            SQL = SQL + " ValorFrete = " + Funcoes.SQLDecimal(ValorFrete) + ","
            SQL = SQL + " ValorSeguro = " + Funcoes.SQLDecimal(ValorSeguro) + ","
            SQL = SQL + " ValorOutras = " + Funcoes.SQLDecimal(ValorOutras) + ","
            SQL = SQL + " Desconto = " + Funcoes.SQLDecimal(Desconto) + ","
            SQL = SQL + " TotalIPI = " + Funcoes.SQLDecimal(TotalIPI) + ","
            SQL = SQL + " TotalPIS = " + Funcoes.SQLDecimal(TotalPIS) + ","
            SQL = SQL + " TotalCOFINS = " + Funcoes.SQLDecimal(TotalCOFINS) + ","
            ' ValorTotal and ValorTotalManual both receive the invoice total.
            SQL = SQL + " ValorTotal = " + Funcoes.SQLDecimal(ValorNota) + ","
            SQL = SQL + " ValorTotalManual = " + Funcoes.SQLDecimal(ValorNota)
            ' The update uses the same four keys as the item query, so it writes to the header of
            ' the note whose items were summed.
            SQL = SQL + " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL + " and Numero  = " + CStr(Val(Numero))
            SQL = SQL + " and Serie = " & Funcoes.aspas(Serie)
            SQL = SQL + " and CNPJCPFEmitente = " & Funcoes.aspas(CNPJCPFEmitente)
            cmd.CommandText = SQL
            ' The number of affected rows is not checked, so a note with no matching header
            ' updates nothing and raises no error.
            cmd.ExecuteNonQuery()

        Catch ex As OleDbException
            ' A database error is prefixed "Aviso do Banco de Dados" and any other error "Mensagem
            ' do Processamento"; both keep only the original message.
            Throw New Exception("Aviso do Banco de Dados: " + ex.Message)
        Catch ex As Exception
            Throw New Exception("Mensagem do Processamento: " + ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

End Class
