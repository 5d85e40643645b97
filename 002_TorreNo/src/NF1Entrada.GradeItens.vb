' Builds the column layout of the item grid on an incoming invoice form, so that a data source
' assigned later fills each column by field name. The grid is first emptied, then text and
' combo-box columns are added in the order they appear on screen. Each column's Name and
' DataPropertyName are the same string. Combo columns take their choices from ComboItem lists, or
' from helpers in Funcoes, and use "getText" as the shown member and "getValue" as the stored one.
' The ICMS situation column picks one of two code lists based on the instance's RegimeTributario,
' so that value must be set before the grid is built.
Imports TORROREXFuncoes

Partial Public Class NF1Entrada


    ''' <summary>
    ''' Calling this again rebuilds the grid from scratch: earlier rows, columns and binding are all
    ''' discarded, and the columns are recreated from the current RegimeTributario.
    ''' </summary>
    Public Sub CriaColunasDataGridItens(ByRef DataGridItens As DataGridView)

        ' The data source is removed before clearing rows because DataGridView throws when
        ' Rows.Clear is called on a data-bound grid. Columns are cleared last so that no column
        ' from an earlier call survives.
        DataGridItens.DataSource = Nothing
        DataGridItens.Rows.Clear()
        DataGridItens.Columns.Clear()


        ' Item type choices: the cell shows "Produto" or "Serviço" and stores "P" or "S". A bound
        ' value other than these two is not in the list, and the grid raises its DataError event
        ' for that cell.
        Dim COL_TipoItem As DataGridViewComboBoxColumn = New DataGridViewComboBoxColumn()
        Dim itemsTipoItem As New ComboItem
        itemsTipoItem.add("Produto", "P")
        itemsTipoItem.add("Serviço", "S")
        itemsTipoItem.BindComboBoxCell(COL_TipoItem)
        COL_TipoItem.Name = "TipoItem"
        COL_TipoItem.HeaderText = "(*) Tipo Item"
        ' These member names are read from the items bound by BindComboBoxCell above, so they must
        ' match the properties those items expose. The other combo columns below use the same
        ' pair.
        COL_TipoItem.DisplayMember = "getText"
        COL_TipoItem.ValueMember = "getValue"
        COL_TipoItem.DataPropertyName = "TipoItem"
        DataGridItens.Columns.Add(COL_TipoItem)
        DataGridItens.Columns("TipoItem").DataPropertyName = "TipoItem"

        ' Columns.Add(name, header) creates a text column. The first argument is the Name that the
        ' indexer on the next line looks up. The second is only the visible header.
        DataGridItens.Columns.Add("CodigoProduto", "Codigo")
        DataGridItens.Columns("CodigoProduto").DataPropertyName = "CodigoProduto"

        DataGridItens.Columns.Add("Descricao", "(*) Descrição do Item")
        DataGridItens.Columns("Descricao").DataPropertyName = "Descricao"

        ' Plain text column: the header lists the allowed digits 1 to 7, but nothing here checks
        ' the value.
        DataGridItens.Columns.Add("UsoNFEntrada", "(*) Uso 1/2/3/4/5/6/7)")
        DataGridItens.Columns("UsoNFEntrada").DataPropertyName = "UsoNFEntrada"

        DataGridItens.Columns.Add("NCM", "NCM")
        DataGridItens.Columns("NCM").DataPropertyName = "NCM"

        DataGridItens.Columns.Add("Unidade", "(*) Unidade")
        DataGridItens.Columns("Unidade").DataPropertyName = "Unidade"

        DataGridItens.Columns.Add("Qtde", "(*) Qtde")
        DataGridItens.Columns("Qtde").DataPropertyName = "Qtde"

        DataGridItens.Columns.Add("ValUni", "(*) Valor Unit.")
        DataGridItens.Columns("ValUni").DataPropertyName = "ValUni"

        DataGridItens.Columns.Add("ValTot", "Valor Total")
        DataGridItens.Columns("ValTot").DataPropertyName = "ValTot"

        DataGridItens.Columns.Add("LiminarEnergia", "Base de Cálculo Energia Elétrica")
        DataGridItens.Columns("LiminarEnergia").DataPropertyName = "LiminarEnergia"

        DataGridItens.Columns.Add("CFOPItem", "CFOP")
        DataGridItens.Columns("CFOPItem").DataPropertyName = "CFOPItem"

        Dim cOL_OrigemMercadoria As New DataGridViewComboBoxColumn()
        ' Origin choices come from a shared helper in Funcoes rather than a local list, so they
        ' match wherever else that helper fills a combo.
        Funcoes.CriaComboOrigemMercadoria(cOL_OrigemMercadoria, Nothing)
        cOL_OrigemMercadoria.Name = "OrigemMercadoria"
        cOL_OrigemMercadoria.HeaderText = "(*) Origem Mercadoria"
        cOL_OrigemMercadoria.DisplayMember = "getText"
        cOL_OrigemMercadoria.ValueMember = "getValue"
        cOL_OrigemMercadoria.DataPropertyName = "OrigemMercadoria"
        DataGridItens.Columns.Add(cOL_OrigemMercadoria)
        DataGridItens.Columns("OrigemMercadoria").DataPropertyName = "OrigemMercadoria"

        Dim cOL_Tributacao As New DataGridViewComboBoxColumn()
        ' The comparison is exact, so only the string "S" selects the three-digit list. With
        ' RegimeTributario = "S" the stored values run "101" to "900". With "N", an empty string,
        ' or lowercase "s" under the default binary comparison, they run "00" to "90". A row whose
        ' code belongs to the other list has no matching entry.
        If Me.RegimeTributario = "S" Then
            CriaComboTributacaoICMSSN(cOL_Tributacao)
        Else
            CriaComboTributacaoICMS(cOL_Tributacao)
        End If
        cOL_Tributacao.Name = "Tributacao"
        cOL_Tributacao.HeaderText = "(*) Tributacao"
        cOL_Tributacao.DisplayMember = "getText"
        cOL_Tributacao.ValueMember = "getValue"
        cOL_Tributacao.DataPropertyName = "Tributacao"
        DataGridItens.Columns.Add(cOL_Tributacao)
        DataGridItens.Columns("Tributacao").DataPropertyName = "Tributacao"

        ' The percentage columns and the value columns that follow are plain text columns. No
        ' calculation links them in this method.
        DataGridItens.Columns.Add("ICMS", "(*) % ICMS")
        DataGridItens.Columns("ICMS").DataPropertyName = "ICMS"

        DataGridItens.Columns.Add("ICMSSubs", "% ICMS Subst")
        DataGridItens.Columns("ICMSSubs").DataPropertyName = "ICMSSubs"

        DataGridItens.Columns.Add("ValorBaseICMS", "Valor Base ICMS")
        DataGridItens.Columns("ValorBaseICMS").DataPropertyName = "ValorBaseICMS"

        DataGridItens.Columns.Add("ValorICMS", "Valor ICMS")
        DataGridItens.Columns("ValorICMS").DataPropertyName = "ValorICMS"

        DataGridItens.Columns.Add("ValorBaseICMSSubs", "Valor Base ICMS Subst")
        DataGridItens.Columns("ValorBaseICMSSubs").DataPropertyName = "ValorBaseICMSSubs"

        DataGridItens.Columns.Add("ValorICMSSubs", "Valor ICMS Subst")
        DataGridItens.Columns("ValorICMSSubs").DataPropertyName = "ValorICMSSubs"

        Dim cOL_TributacaoIPI As New DataGridViewComboBoxColumn()
        ' The IPI situation list is built by the shared helper, with both extra arguments passed
        ' as Nothing.
        Funcoes.CriaComboTributacaoIPI(cOL_TributacaoIPI, Nothing, Nothing)
        cOL_TributacaoIPI.Name = "TributacaoIPI"
        cOL_TributacaoIPI.HeaderText = "(*) Tributação IPI"
        cOL_TributacaoIPI.DisplayMember = "getText"
        cOL_TributacaoIPI.ValueMember = "getValue"
        cOL_TributacaoIPI.DataPropertyName = "TributacaoIPI"
        DataGridItens.Columns.Add(cOL_TributacaoIPI)
        DataGridItens.Columns("TributacaoIPI").DataPropertyName = "TributacaoIPI"

        DataGridItens.Columns.Add("IPI", "% IPI")
        DataGridItens.Columns("IPI").DataPropertyName = "IPI"

        DataGridItens.Columns.Add("ValorIPI", "Valor do IPI")
        DataGridItens.Columns("ValorIPI").DataPropertyName = "ValorIPI"

        DataGridItens.Columns.Add("ISS", "% ISS")
        DataGridItens.Columns("ISS").DataPropertyName = "ISS"

        DataGridItens.Columns.Add("ValorISS", "Valor ISS")
        DataGridItens.Columns("ValorISS").DataPropertyName = "ValorISS"

        ' Free text column: the header names four letters, but the grid accepts any entry.
        DataGridItens.Columns.Add("SitTribISSQN", "Sit. Trib. ISS (N/R/S/I)")
        DataGridItens.Columns("SitTribISSQN").DataPropertyName = "SitTribISSQN"

        DataGridItens.Columns.Add("CodigoServicoISS", "Codigo Serviço")
        DataGridItens.Columns("CodigoServicoISS").DataPropertyName = "CodigoServicoISS"

        ' The four columns after this one hold the separate amounts that its header combines.
        DataGridItens.Columns.Add("RateioOutras", "Rateio (Fr+Sg+OD-Ds)")
        DataGridItens.Columns("RateioOutras").DataPropertyName = "RateioOutras"

        DataGridItens.Columns.Add("ValorFreteItem", "Valor Rateio Frete")
        DataGridItens.Columns("ValorFreteItem").DataPropertyName = "ValorFreteItem"

        DataGridItens.Columns.Add("ValorSeguroItem", "Valor Rateio Seguro")
        DataGridItens.Columns("ValorSeguroItem").DataPropertyName = "ValorSeguroItem"

        DataGridItens.Columns.Add("ValorOutrasItem", "Valor Rateio Outras")
        DataGridItens.Columns("ValorOutrasItem").DataPropertyName = "ValorOutrasItem"

        DataGridItens.Columns.Add("DescontoItem", "Desconto Item Rateado")
        DataGridItens.Columns("DescontoItem").DataPropertyName = "DescontoItem"

        Dim cOL_TributacaoPIS As New DataGridViewComboBoxColumn()
        ' The PIS and COFINS combos are built the same way, each passing "D" as the last argument,
        ' so the two columns offer matching choices.
        Funcoes.CriaComboTributacaoPIS(cOL_TributacaoPIS, Nothing, Nothing, "D")
        cOL_TributacaoPIS.Name = "TributacaoPIS"
        cOL_TributacaoPIS.HeaderText = "(*) Tributação PIS"
        cOL_TributacaoPIS.DisplayMember = "getText"
        cOL_TributacaoPIS.ValueMember = "getValue"
        cOL_TributacaoPIS.DataPropertyName = "TributacaoPIS"
        DataGridItens.Columns.Add(cOL_TributacaoPIS)
        DataGridItens.Columns("TributacaoPIS").DataPropertyName = "TributacaoPIS"

        DataGridItens.Columns.Add("PIS", "% PIS")
        DataGridItens.Columns("PIS").DataPropertyName = "PIS"

        DataGridItens.Columns.Add("ValorPIS", "Valor do PIS")
        DataGridItens.Columns("ValorPIS").DataPropertyName = "ValorPIS"

        Dim cOL_TributacaoCOFINS As New DataGridViewComboBoxColumn()
        Funcoes.CriaComboTributacaoCOFINS(cOL_TributacaoCOFINS, Nothing, Nothing, "D")
        cOL_TributacaoCOFINS.Name = "TributacaoCOFINS"
        cOL_TributacaoCOFINS.HeaderText = "(*) Tributação COFINS"
        cOL_TributacaoCOFINS.DisplayMember = "getText"
        cOL_TributacaoCOFINS.ValueMember = "getValue"
        cOL_TributacaoCOFINS.DataPropertyName = "TributacaoCOFINS"
        DataGridItens.Columns.Add(cOL_TributacaoCOFINS)
        DataGridItens.Columns("TributacaoCOFINS").DataPropertyName = "TributacaoCOFINS"

        DataGridItens.Columns.Add("COFINS", "% COFINS")
        DataGridItens.Columns("COFINS").DataPropertyName = "COFINS"

        DataGridItens.Columns.Add("ValorCOFINS", "Valor do COFINS")
        DataGridItens.Columns("ValorCOFINS").DataPropertyName = "ValorCOFINS"

        ' The tank and vehicle columns at the end are plain text columns with no choice list.
        DataGridItens.Columns.Add("Tanques", "Tanques")
        DataGridItens.Columns("Tanques").DataPropertyName = "Tanques"
        DataGridItens.Columns.Add("veicProd_tpOp", "Tp. Oper.")
        DataGridItens.Columns("veicProd_tpOp").DataPropertyName = "veicProd_tpOp"
        DataGridItens.Columns.Add("veicProd_UF", "UF (C175)")
        DataGridItens.Columns("veicProd_UF").DataPropertyName = "veicProd_UF"
        DataGridItens.Columns.Add("veicProd_CNPJ", "CNPJ (C175)")
        DataGridItens.Columns("veicProd_CNPJ").DataPropertyName = "veicProd_CNPJ"
        DataGridItens.Columns.Add("veicProd_chassi", "Chassis")
        DataGridItens.Columns("veicProd_chassi").DataPropertyName = "veicProd_chassi"
    End Sub

    ''' <summary>
    ''' Loads the regular ICMS situation codes into the given column: eleven two-digit entries. Each
    ''' shows the code with its description and stores the bare code, so picking "20-Com Redução
    ''' Base Cálculo" stores "20". The result is set to True on the only path, so the Boolean never
    ''' reports failure.
    ''' </summary>
    Public Function CriaComboTributacaoICMS(ByRef combogrid As DataGridViewComboBoxColumn) As Boolean
        Dim ret As Boolean = False
        Dim itemsICMS As New ComboItem
        itemsICMS.add("00-Tributada Integralmente", "00")
        itemsICMS.add("10-Tributada / Subst. Tributária", "10")
        itemsICMS.add("20-Com Redução Base Cálculo", "20")
        itemsICMS.add("30-Isenta/Não Tributada c/ Cobrança Subst.Trib.", "30")
        itemsICMS.add("40-Isenta", "40")
        itemsICMS.add("41-Nao Tributada", "41")
        itemsICMS.add("50-Suspensão", "50")
        itemsICMS.add("51-Diferimento", "51")
        itemsICMS.add("60-Cobrado Anteriormente por Subst. Tributária", "60")
        itemsICMS.add("70-Redução Base de Cálculo e Cobrança Subst. Tributada", "70")
        itemsICMS.add("90-Outras", "90")
        itemsICMS.BindComboBoxCell(combogrid)
        ret = True
        Return ret
    End Function

    ''' <summary>
    ''' Loads the three-digit ICMS codes used when RegimeTributario is "S": ten entries from "101"
    ''' to "900", each storing just the code. As in the two-digit version, the method always returns
    ''' True.
    ''' </summary>
    Public Function CriaComboTributacaoICMSSN(ByRef combogrid As DataGridViewComboBoxColumn) As Boolean
        Dim ret As Boolean = False
        Dim itemsICMS As New ComboItem
        itemsICMS.add("101–Tributada pelo Simples Nacional com permissão de crédito", "101")
        itemsICMS.add("102–Tributada pelo Simples Nacional sem permissão de crédito", "102")
        itemsICMS.add("103–Isenção do ICMS no Simples Nacional para faixa de receita bruta", "103")
        itemsICMS.add("201–Tributada S.Nac. com Permissão Crédito com Cobr. ICMS Subst.Trib.", "201")
        itemsICMS.add("202–Tributada S.Nac. sem Permissão Crédito com Cob. ICMS Subst.Trib.", "202")
        itemsICMS.add("203–Isenção ICMS S.Nac. Faixa Rec.Bruta com Cobr. ICMS Subst.Trib.", "203")
        itemsICMS.add("300–Imune", "300")
        itemsICMS.add("400–Não tributada pelo Simples Nacional", "400")
        itemsICMS.add("500–ICMS Cobr. Anteriormente Subst.Trib. (substituído) ou por antecip.", "500")
        itemsICMS.add("900-Outros", "900")
        itemsICMS.BindComboBoxCell(combogrid)
        ret = True
        Return ret
    End Function

End Class
