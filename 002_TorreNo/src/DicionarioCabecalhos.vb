Imports System.Data.SqlClient
Imports System.Windows.Forms

''' <summary>
''' Maps database column names to grid header texts, with one list per document kind. Each
''' ColunasXXX method returns the input name unchanged when its list has no entry for it.
''' </summary>
Public Class DicionarioCabecalhos

    ''' <summary>
    ''' Shared by every ColunasXXX method: each call clears and refills it, so calls on one instance
    ''' must not overlap, and the whole table is rebuilt for every column name looked up.
    ''' </summary>
    Private Dic As New Dictionary(Of String, String)

    ''' <summary>
    ''' Hides internal columns by name. It only sets Visible to False and never back, so a column
    ''' hidden by an earlier call stays hidden after a later one.
    ''' </summary>
    Public Sub AjustarInvisibilidade(ByRef DataGridView1 As DataGridView, ByVal IND_OPER As String)
        ' Each column's Name, not its HeaderText, is matched below, so headers already renamed by
        ' a ColunasXXX method do not change which columns are hidden.
        Dim ColumnName As String = ""
        ' Runs from index 0 to Count - 1. A grid with no columns skips the loop, and NatRec is
        ' then absent too, so nothing changes. Example: for columns Serie, Status and Valor, only
        ' index 1 is hidden.
        For I As Integer = 0 To DataGridView1.Columns.Count - 1
            ColumnName = DataGridView1.Columns(I).Name
            ' Both sides are upper-cased, so "numero", "Numero" and "NUMERO" are all hidden.
            If ColumnName.ToUpper = "VisaoSit".ToUpper _
                 Or ColumnName.ToUpper = "VisaoSitSPED".ToUpper _
                 Or ColumnName.ToUpper = "LogSubida".ToUpper _
                 Or ColumnName.ToUpper = "LogAuditoria".ToUpper _
                 Or ColumnName.ToUpper = "Numero".ToUpper _
                 Or ColumnName.ToUpper = "CaixaEntrada".ToUpper _
                 Or ColumnName.ToUpper = "Status".ToUpper _
                 Or ColumnName.ToUpper = "NUM_DOC".ToUpper _
                 Or ColumnName.ToUpper = "R150_PART_CNPJ".ToUpper _
                 Or ColumnName.ToUpper = "R150_PART_CPF".ToUpper _
                 Or ColumnName.ToUpper = "OKCalculoPIS".ToUpper _
                 Or ColumnName.ToUpper = "OKCalculoCOFINS".ToUpper _
                 Or ColumnName.ToUpper = "OKNaoConverteDePara".ToUpper _
                 Or ColumnName.ToUpper = "FlagSalvar".ToUpper _
                 Or ColumnName.ToUpper = "IND_OPER".ToUpper Then

                ' Only the display changes: the column stays in Columns, so code that reads cells
                ' by this name still finds it.
                DataGridView1.Columns(I).Visible = False
            End If
        Next

        ' NatRec is hidden only when IND_OPER is exactly "0"; for any other value its current
        ' visibility is left as it is.
        If DataGridView1.Columns.Contains("NatRec") And IND_OPER = "0" Then
            ' Contains guards the lookup, so a grid without a NatRec column is left untouched.
            ' IND_OPER is compared as an exact string, so "00" or " 0" do not hide it.
            DataGridView1.Columns("NatRec").Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the ECF list in Dic and looks up NomeColuna by exact key, since the Dictionary uses
    ''' the default case-sensitive comparer. For example, "C470_QTD" gives "Qtde", while "c470_qtd"
    ''' is returned unchanged. A Nothing argument makes ContainsKey throw ArgumentNullException.
    ''' </summary>
    Public Function ColunasECF(ByVal NomeColuna As String) As String
        ' Starting from the input means every path returns a string, and it can be Nothing only
        ' when the input was Nothing.
        Dim TextoCabecalho As String = NomeColuna
        ' Dictionary.Add throws ArgumentException for a key already present, so a repeated key in
        ' this list makes every call fail. Texts may repeat; only keys must be unique. Keys match
        ' the column name exactly, including case.
        Dic.Clear()

        ' NroFabricacao and ECF_FAB both give "Nro Fabricacao", so a grid holding both columns
        ' shows two identical headers.
        Dic.Add("NroFabricacao", "Nro Fabricacao")
        Dic.Add("DataMovimento", "Data Movimento")
        Dic.Add("SeqRecepcao", "Seq Recepcao")
        Dic.Add("DataHoraRecepcao", "Data/Hora Recepcao")
        Dic.Add("UltimaMensagemSefaz", "Ultima Mensagem Sefaz")
        Dic.Add("DataHoraImpSPED", "Data/Hora Imp SPED")
        ' Entries whose text equals the key, such as Ano and NCM, leave the header as it was; an
        ' unmapped name gives the same result.
        Dic.Add("Ano", "Ano")
        Dic.Add("Mes", "Mes")

        ' Keys in this group carry their record prefix, so only "C470_QTD" matches. A bare "QTD"
        ' or the SAT name "QTD_ITEM" returns unchanged from this method.
        Dic.Add("C405_DT_DOC", "Data movimento")
        Dic.Add("NCM", "NCM")
        Dic.Add("C470_COD_ITEM", "Codigo Produto")
        Dic.Add("DescricaoECF", "Descricao Produto")
        Dic.Add("C470_QTD", "Qtde")
        Dic.Add("C470_VL_ITEM", "Valor Item")
        Dic.Add("C470_CST_ICMS", "CST ICMS")
        Dic.Add("C470_CFOP", "CFOP")
        Dic.Add("C470_ALIQ_ICMS", "Aliquota ICMS")
        Dic.Add("C470_VL_ICMS", "Valor ICMS")
        Dic.Add("C420_COD_TOT_PAR", "Totalizador")


        ' CodContribuicao gets "Codigo contribuição" here, "Codigo contribuicao" in ColunasSAT and
        ' "Codigo Contribuição" in ColunasDOC, so its header depends on which method the caller
        ' uses.
        Dic.Add("CodContribuicao", "Codigo contribuição")
        Dic.Add("NatRec", "Natureza da Receita")
        Dic.Add("C481_CST_PIS", "CST PIS")
        Dic.Add("C481_ALIQ_PIS", "Aliquota PIS")
        Dic.Add("C481_VL_BC_PIS", "Base PIS")
        Dic.Add("C481_ALIQ_PIS_QUANT", "Aliquota PIS Quant")
        Dic.Add("C481_QUANT_BC_PIS", "Base PIS Quant")
        Dic.Add("C470_VL_PIS", "Valor PIS")
        Dic.Add("C485_CST_COFINS", "CST COFINS")
        Dic.Add("C485_ALIQ_COFINS", "Aliquota COFINS")
        Dic.Add("C485_VL_BC_COFINS", "Base COFINS")
        Dic.Add("C485_ALIQ_COFINS_QUANT", "Aliquota COFINS Quant")
        Dic.Add("C485_QUANT_BC_COFINS", "Base COFINS Quant")
        Dic.Add("C470_VL_COFINS", "Valor COFINS")
        ' C405_CRZ is a different key from C405_CRO below, so each column gets its own text.
        Dic.Add("C405_CRZ", "Contador Redução Z")
        Dic.Add("COD_MOD", "Modelo")
        Dic.Add("ECF_FAB", "Nro Fabricacao")
        Dic.Add("ECF_CX", "Numero Caixa")
        Dic.Add("C460_NUM_DOC", "Numero Documento")
        Dic.Add("C405_CRO", "Contador reinicio operacao")
        Dic.Add("C405_NUM_COO_FIN", "Numero Cupom Final")
        Dic.Add("C405_GT_FIN", "Valor Total Final")
        Dic.Add("C405_VL_BRT", "Venda Bruta")
        Dic.Add("C420_VLR_ACUM_TOT", "Valor Totalizador")
        Dic.Add("C420_NR_TOT", "Sequencial do totalizador")
        Dic.Add("C420_DESCR_NR_TOT", "Descrição do totalizador")
        Dic.Add("C460_COD_SIT", "Codigo situação documento")
        Dic.Add("C460_VL_DOC", "Valor Documento")
        Dic.Add("C460_CPF_CNPJ", "CNPJ/CPF ADQ")
        Dic.Add("C460_NOM_ADQ", "Nome ADQ")
        Dic.Add("C470_QTD_CANC", "Qtde Cancelada")
        Dic.Add("C470_UNID", "Unidade")
        Dic.Add("P100_COD_ATIV_ECON", "Cod Ativ Econômica")
        Dic.Add("DataHoraImportacao", "Data/Hora Importacao")

        ' C470_COD_CTA shows "Conta Contábil", while the SAT list maps the unprefixed COD_CTA to
        ' "Conta contabil".
        Dic.Add("C470_COD_CTA", "Conta Contábil")

        ' The _Original columns reuse the base text plus " Original", so a grid showing both
        ' values can tell them apart.
        Dic.Add("C481_CST_PIS_Original", "CST PIS Original")
        Dic.Add("C481_ALIQ_PIS_Original", "Aliquota PIS Original")
        Dic.Add("C481_VL_BC_PIS_Original", "Base PIS Original")
        Dic.Add("C470_VL_PIS_Original", "Valor PIS Original")
        Dic.Add("C485_CST_COFINS_Original", "CST COFINS Original")
        Dic.Add("C485_ALIQ_COFINS_Original", "Aliquota COFINS Original")
        Dic.Add("C485_VL_BC_COFINS_Original", "Base COFINS Original")
        Dic.Add("C470_VL_COFINS_Original", "Valor COFINS Original")

        Dic.Add("C481_VL_DESC", "Exclusão ICMS C491")
        Dic.Add("C485_VL_DESC", "Exclusão ICMS C495")

        ' ContainsKey is checked before indexing, so an unmapped name returns itself instead of
        ' raising KeyNotFoundException.
        If Dic.ContainsKey(NomeColuna) = True Then
            ' Dic keeps the ECF list after this returns, until the next ColunasXXX call clears it.
            ' Between calls, its contents belong to whichever method ran last.
            TextoCabecalho = Dic(NomeColuna)
        End If

        ' Example: "ECF_CX" returns "Numero Caixa", and "Foo" returns "Foo".
        Return TextoCabecalho


    End Function

    ''' <summary>
    ''' Follows the same clear, fill and look up sequence as ColunasECF, with 18 entries for NF
    ''' grids. Any other name, such as "Numero", comes back unchanged.
    ''' </summary>
    Public Function ColunasNF(ByVal NomeColuna As String) As String
        Dim TextoCabecalho As String = NomeColuna
        ' Clearing first is what lets the Adds below succeed across calls. Without it, keys such
        ' as SeqRecepcao left by an earlier ColunasECF or ColunasCTE call would be added a second
        ' time and throw ArgumentException.
        Dic.Clear()
        ' Several texts in this list end with a space, and that space is part of the header shown.
        Dic.Add("Serie", "Serie ")
        Dic.Add("NumeroNFE", "Numero NFE ")
        Dic.Add("DataEmissao", "Data emissão")
        ' Lookup is case-sensitive, so "CnpjCpf" here and "CNPJCPFEmitente" below are separate
        ' keys. A column named "CNPJCPF" matches neither and keeps its name.
        Dic.Add("CnpjCpf", "CNPJ/CPF Destinatario ")
        Dic.Add("RazaoSocial", "Razão Social Destinatário ")
        Dic.Add("ValorTotal", "Valor Total ")
        Dic.Add("ChaveAcessoNFE", "Chave Acesso ")
        Dic.Add("SeqRecepcao", "Seq Recepcao")
        Dic.Add("CodigoResposta", "Codigo Resposta")
        Dic.Add("MensagemResposta", "Mensagem Resposta")
        Dic.Add("CNPJCPFEmitente", "CNPJ/CPF Emitente ")
        Dic.Add("RazaoSocialEmitente", "Razão Social Emitente ")
        Dic.Add("StatusConsultaNFe", "Status Consulta NFe")
        Dic.Add("DataEntradaSaidaApuracao", "Data Entrada/Saida Apuracao")
        Dic.Add("DataHoraImpSPED", "Data/Hora Imp SPED")
        ' TudoCertoParaSPED is mapped in the NF and NFC lists but not in ColunasCTE, so a CTE grid
        ' with that column shows the raw name.
        Dic.Add("TudoCertoParaSPED", "Correto para SPED")
        Dic.Add("UsuarioImpSPED", "Usuario Imp SPED")
        Dic.Add("IdentificacaoUsuarioImpSPED", "Identificacao Usuario Imp SPED")

        If Dic.ContainsKey(NomeColuna) = True Then
            TextoCabecalho = Dic(NomeColuna)
        End If

        Return TextoCabecalho

    End Function

    ''' <summary>
    ''' Uses the same sequence with 15 entries. Most keys are shared with the NF list, but the texts
    ''' here have no trailing space, so "Serie" maps to "Serie" and not to "Serie ".
    ''' </summary>
    Public Function ColunasCTE(ByVal NomeColuna As String) As String
        Dim TextoCabecalho As String = NomeColuna
        ' This clear removes the NF or ECF entries left by the previous call before this list is
        ' added.
        Dic.Clear()
        Dic.Add("Serie", "Serie")
        ' The same key can map to different texts in different lists: DataEmissao is "Data
        ' emissão" for NF and "Data Emissão" here, so the header depends on which method the
        ' caller picks.
        Dic.Add("NumeroCTE", "Numero CTE")
        Dic.Add("DataEmissao", "Data Emissão")
        Dic.Add("CNPJCPFEmitente", "CNPJ/CPF Emitente")
        Dic.Add("RazaoSocialEmitente", "Razao Social Emitente")
        Dic.Add("ValorPrestacao", "Valor da Prestacao")
        Dic.Add("ChaveAcessoCTE", "Chave acessa CTE")
        Dic.Add("SeqRecepcao", "Seq Recepcao")
        Dic.Add("CodigoResposta", "Codigo Resposta")
        Dic.Add("MensagemResposta", "Mensagem Resposta")
        ' StatusConsultaNFe has the same key and text as in the NF list, so both grids show the
        ' same header for it.
        Dic.Add("StatusConsultaNFe", "Status Consulta NFe")
        Dic.Add("DataEntradaSaidaApuracao", "Data Entrada/Saida Apuracao")
        Dic.Add("DataHoraImpSPED", "Data/Hora Imp SPED")
        Dic.Add("UsuarioImpSPED", "Usuario Imp SPED")
        Dic.Add("IdentificacaoUsuarioImpSPED", "Identificacao Usuario Imp SPED")

        If Dic.ContainsKey(NomeColuna) = True Then
            TextoCabecalho = Dic(NomeColuna)
        End If

        Return TextoCabecalho
    End Function

    ''' <summary>
    ''' SAT keys are mostly unprefixed, such as CST_PIS and VL_ITEM. "VL_ITEM" therefore gives
    ''' "Valor Item" here, while ColunasECF returns it unchanged because that list uses
    ''' C470_VL_ITEM.
    ''' </summary>
    Public Function ColunasSAT(ByVal NomeColuna As String) As String
        Dim TextoCabecalho As String = NomeColuna
        ' Clearing keeps the Ano, Mes and NCM entries from an earlier ECF call from colliding with
        ' the Adds below.
        Dic.Clear()

        Dic.Add("CHV_CFE", "Chave Acesso SAT")
        Dic.Add("NR_SAT", "Numero Série SAT")
        Dic.Add("NUM_CFE", "Numero Cupom")
        Dic.Add("DT_DOC", "Data Emissão")
        Dic.Add("Ano", "Ano")
        ' This list shows "Mês" where ECF and DOC show "Mes" for the same column name.
        Dic.Add("Mes", "Mês")
        Dic.Add("CNPJ_CPF", "CNPJ/CPF")
        ' This key starts in lower case, so a column named "NumeroCaixa" would not match it.
        Dic.Add("numeroCaixa", "Numero caixa")
        Dic.Add("COD_CTA", "Conta contabil")
        Dic.Add("COD_ITEM", "Codigo Produto")
        Dic.Add("COD_ITEM_REF_SPED", "Codigo Produto Ref SPED")
        Dic.Add("QTD_ITEM", "Qtde Item")
        Dic.Add("UNID", "Unidade")
        Dic.Add("NCM", "NCM")
        Dic.Add("EAN", "EAN")
        Dic.Add("Descricao", "Descricao Produto")
        Dic.Add("CFOP", "CFOP")
        Dic.Add("VL_CFE", "Valor Total Cupom")
        Dic.Add("VL_ITEM", "Valor Item")
        Dic.Add("VL_DESC", "Valor Desconto")
        Dic.Add("CST_ICMS", "CST ICMS")
        Dic.Add("VL_BC_ICMS", "Base ICMS")
        Dic.Add("ALIQ_ICMS", "Aliquota ICMS")
        Dic.Add("VL_ICMS", "Valor ICMS")
        Dic.Add("NatRec", "Natureza da Receita")
        Dic.Add("CodContribuicao", "Codigo contribuicao")
        Dic.Add("CST_PIS", "CST PIS")
        Dic.Add("VL_BC_PIS", "Base PIS")
        ' The quantity-based texts here end with "Quant." including a period, whereas the ECF list
        ' writes "Quant" without one.
        Dic.Add("QUANT_BC_PIS", "Base PIS Quant.")
        Dic.Add("ALIQ_PIS", "Aliquota PIS")
        Dic.Add("ALIQ_PIS_QUANT", "Aliquota PIS Quant.")
        Dic.Add("VL_PIS", "Valor PIS")
        Dic.Add("CST_COFINS", "CST COFINS")
        Dic.Add("VL_BC_COFINS", "Base COFINS")
        Dic.Add("QUANT_BC_COFINS", "Base COFINS Quant.")
        Dic.Add("ALIQ_COFINS", "Aliquota COFINS")
        Dic.Add("ALIQ_COFINS_QUANT", "Aliquota COFINS Quant.")
        Dic.Add("VL_COFINS", "Valor COFINS")

        ' The C800 totals are keyed with their prefix, so C800_VL_PIS ("Valor PIS Total") stays
        ' separate from the item-level VL_PIS ("Valor PIS").
        Dic.Add("C800_VL_PIS", "Valor PIS Total")
        Dic.Add("C800_VL_COFINS", "Valor COFINS Total")
        Dic.Add("C800_VL_DESC", "Valor Desconto Total")
        Dic.Add("C800_VL_MERC", "Valor Mercadoria Total")
        Dic.Add("C800_VL_OUT_DA", "Valor Outras Desp Acessorias Total")
        Dic.Add("C800_VL_ICMS", "Valor ICMS Total")
        Dic.Add("C800_VL_PIS_ST", "Valor PIS ST Total")
        Dic.Add("C800_VL_COFINS_ST", "Valor COFINS ST Total")

        ' COD_SIT becomes "Status E-Malote" here but "Codigo Situacao Documento" in ColunasDOC, so
        ' the same column name reads differently by document kind.
        Dic.Add("COD_SIT", "Status E-Malote")
        Dic.Add("COD_OBS", "codigo observação")
        Dic.Add("P100_COD_ATIV_ECON", "Cod Ativ Econômica")
        Dic.Add("EditadoDadosCadastroFederais", "Editado Dados Cadastro Federais")
        Dic.Add("DataHoraImportacao", "Data/Hora Importacao")
        ' Each _Original key adds " Original" to its base text, for example VL_PIS "Valor PIS"
        ' becomes "Valor PIS Original".
        Dic.Add("CST_PIS_Original", "CST PIS Original")
        Dic.Add("VL_BC_PIS_Original", "Base PIS Original")
        Dic.Add("ALIQ_PIS_Original", "Aliquota PIS Original")
        Dic.Add("VL_PIS_Original", "Valor PIS Original")
        Dic.Add("CST_COFINS_Original", "CST COFINS Original")
        Dic.Add("VL_BC_COFINS_Original", "Base COFINS Original")
        Dic.Add("ALIQ_COFINS_Original", "Aliquota COFINS Original")
        Dic.Add("VL_COFINS_Original", "Valor COFINS Original")
        ' C870_VL_DESC is the only exclusion column in this list, and its text names its record.
        Dic.Add("C870_VL_DESC", "Exclusão ICMS C870")

        If Dic.ContainsKey(NomeColuna) = True Then
            TextoCabecalho = Dic(NomeColuna)
        End If

        Return TextoCabecalho
    End Function

    ''' <summary>
    ''' Uses the same sequence with 12 entries for NFC grids.
    ''' </summary>
    Public Function ColunasNFC(ByVal NomeColuna As String) As String
        Dim TextoCabecalho As String = NomeColuna
        ' The clear matters here as well, because Serie, DataEmissao and CnpjCpf also exist in the
        ' NF list.
        Dic.Clear()

        Dic.Add("Serie", "Serie")
        ' Numero and Status are mapped here, but AjustarInvisibilidade hides columns with those
        ' names, so these texts only show in grids where that method is not applied.
        Dic.Add("Numero", "Numero NFC")
        Dic.Add("DataEmissao", "Data Emissão")
        Dic.Add("CnpjCpf", "CNPJ/CPF Destinatario")
        Dic.Add("CNPJCPFEmitente", "CNPJ/CPF Emitente")
        ' RazaoSocial gets "Razão Social Emitente" here but "Razão Social Destinatário " in
        ' ColunasNF, so the meaning shown for that column differs between the two grids.
        Dic.Add("RazaoSocial", "Razão Social Emitente")
        Dic.Add("ValorTotal", "Valor Total")
        ' The same key reads "Data Entrada/Saida Apuracao" in the NF and CTE lists but only "Data
        ' Saida" here.
        Dic.Add("DataEntradaSaidaApuracao", "Data Saida")
        Dic.Add("TudoCertoParaSPED", "Correto para SPED")
        Dic.Add("DataHoraImpSPED", "Data/Hora Imp SPED")
        Dic.Add("UsuarioImpSPED", "Usuario Imp SPED")
        ' This entry maps Status to itself, so it returns the same result as an unmapped name.
        Dic.Add("Status", "Status")

        If Dic.ContainsKey(NomeColuna) = True Then
            TextoCabecalho = Dic(NomeColuna)
        End If

        Return TextoCabecalho
    End Function

    ''' <summary>
    ''' The list mixes item fields with the C170_ prefix, participant and product fields (R150_,
    ''' R200_), XML comparison fields, product-register fields, and C112, C199, C500 and D700
    ''' groups. For example, "C170_ALIQ_PIS" gives "Aliquota PIS %", while "C170_ALIQ_PIS_V" gives
    ''' "Aliquota PIS em Reais".
    ''' </summary>
    Public Function ColunasDOC(ByVal NomeColuna As String) As String
        Dim TextoCabecalho As String = NomeColuna
        ' The clear is needed because keys such as Ano, Mes, COD_MOD and NatRec also appear in the
        ' ECF or SAT lists.
        Dic.Clear()
        ' This is the largest list, and it is rebuilt in full on every call, so header lookups for
        ' a wide grid repeat all these additions once per column.
        Dic.Add("Ano", "Ano")
        Dic.Add("Mes", "Mes")
        Dic.Add("COD_MOD", "Modelo")
        Dic.Add("SER", "Serie")
        Dic.Add("NUM_DOCTO", "Numero Documento")
        Dic.Add("DT_DOC", "Data emissão")
        Dic.Add("DT_E_S", "Data Entrada/Saída")
        Dic.Add("DataApuracao", "Data Apuração")
        ' R150_PART_CNPJ and R150_PART_CPF have no entry here, and AjustarInvisibilidade hides
        ' them. The other R150_ fields in this block are given texts.
        Dic.Add("COD_PART", "Código do Participante")
        Dic.Add("R150_PART_NOME", "Razão Social")
        Dic.Add("R150_PART_IE", "Inscrição Estadual")
        Dic.Add("R150_PART_INDATIV", "Atividade Fornecedor/Cliente")
        Dic.Add("R150_PART_UF", "UF Fornecedor/Cliente")
        Dic.Add("CHV_NFE", "Chave Acesso")
        Dic.Add("C170_NUM_ITEM", "Numero Item")
        Dic.Add("UsoNFEntrada", "Uso Item")
        Dic.Add("C170_COD_NAT", "Codigo Natureza")
        Dic.Add("R200_COD_BARRA", "Codigo de Barra")
        ' The R200 product-register fields use their own prefix, so they never clash with the C170
        ' item fields, even where both describe a unit or code.
        Dic.Add("R200_UNID_INV", "Unidade do Inventário")
        Dic.Add("R200_COD_NCM", "NCM (Cadastro)")
        Dic.Add("C170_QTD", "Qtde")
        Dic.Add("FatorConvEstoque", "Fator Conversão")
        Dic.Add("C170_UNID", "Unidade")
        Dic.Add("C170_COD_CTA", "Conta Contábil")
        Dic.Add("CodigoProdutoXML", "Codigo Produto XML")
        Dic.Add("C170_COD_ITEM", "Codigo Produto")
        Dic.Add("C170_COD_ITEM_REF_SPED", "Codigo Produto Ref SPED")
        Dic.Add("C170_DESCR_COMPL", "Descrição Produto (Cadastro)")
        Dic.Add("VL_DOC", "Valor Documento")
        Dic.Add("C170_VL_ITEM", "Valor Item")
        Dic.Add("C170_VL_DESC", "Valor Desconto")
        Dic.Add("C170_VL_FRT", "Valor Frete")
        Dic.Add("C170_VL_SEG", "Valor Seguro")
        Dic.Add("C170_VL_OUT_DA", "Valor Outras Despesas")
        Dic.Add("C170_ValorII", "Valor Imposto Importação")
        Dic.Add("C170_CFOP", "CFOP")
        Dic.Add("C170_CST_ICMS", "CST ICMS")
        Dic.Add("C170_VL_BC_ICMS", "Base ICMS")
        Dic.Add("C170_ALIQ_ICMS", "Aliquota ICMS")
        ' Each rate key with a _CADPROD suffix gets its base text plus " Cadastro". This lets the
        ' document rate and the product-register rate appear side by side under distinct headers.
        Dic.Add("C170_ALIQ_ICMS_CADPROD", "Aliquota ICMS Cadastro")
        Dic.Add("C170_VL_ICMS", "Valor ICMS")
        ' There is one RF_TomarCredito key per tax (ICMS, ICMS ST, IPI, PIS, COFINS), each shown
        ' as "Tomar Crédito" followed by the tax.
        Dic.Add("RF_TomarCreditoICMS", "Tomar Crédito ICMS")
        Dic.Add("C170_VL_BC_ICMS_ST", "Base ICMS ST")
        Dic.Add("C170_ALIQ_ST", "Aliquota ST")
        Dic.Add("C170_VL_ICMS_ST", "Valor ICMS ST")
        Dic.Add("RF_TomarCreditoICMSST", "Tomar Crédito ICMS ST")
        Dic.Add("AliqCredICMSSimplesNac", "Aliquota Simples Nacional")
        Dic.Add("ValorCredICMSSimplesNac", "Credito Simples Nacional")
        Dic.Add("VL_FCP_UF_DEST", "Valor FCP UF Destinatário")
        Dic.Add("VL_ICMS_UF_DEST", "Valor ICMS UF Destinatário")
        Dic.Add("VL_ICMS_UF_REM", "Valor ICMS UF Remetente")
        Dic.Add("C170_COD_ENQ", "Cod Enquadramento")
        Dic.Add("C170_IND_APUR", "Periodo Apuração IPI")
        Dic.Add("C170_CST_IPI", "CST IPI")
        Dic.Add("C170_VL_BC_IPI", "Base IPI")
        Dic.Add("C170_ALIQ_IPI", "Aliquota IPI")
        Dic.Add("C170_ALIQ_IPI_CADPROD", "Aliquota IPI Cadastro")
        Dic.Add("C170_VL_IPI", "Valor IPI")
        Dic.Add("C170_VL_IPI_DEVOL", "Valor IPI (Devol.)")
        Dic.Add("RF_TomarCreditoIPI", "Tomar Crédito IPI")

        Dic.Add("NatBCCred", "Natureza Base Credito")
        Dic.Add("CodCred", "Codigo Credito")
        Dic.Add("CodContribuicao", "Codigo Contribuição")
        Dic.Add("C170_CST_PIS", "CST PIS")
        Dic.Add("C170_VL_BC_PIS", "Base PIS em reais")
        Dic.Add("C170_ALIQ_PIS", "Aliquota PIS %")
        Dic.Add("C170_ALIQ_PIS_CADPROD", "Aliquota PIS % Cadastro")
        ' The _V keys carry rates in currency and are labeled "em Reais", while the plain rate
        ' keys are labeled "%". The suffix alone decides which text a column gets.
        Dic.Add("C170_ALIQ_PIS_V", "Aliquota PIS em Reais")
        Dic.Add("C170_ALIQ_PIS_V_CADPROD", "Aliquota PIS em Reais Cadastro")
        Dic.Add("C170_QUANT_BC_PIS", "Base PIS em Quantidade")
        Dic.Add("C170_VL_PIS", "Valor PIS")
        Dic.Add("RF_TomarCreditoPIS", "Tomar Crédito PIS")
        Dic.Add("C170_CST_COFINS", "CST COFINS")
        Dic.Add("C170_VL_BC_COFINS", "Base COFINS")
        Dic.Add("C170_ALIQ_COFINS", "Aliquota COFINS %")
        Dic.Add("C170_ALIQ_COFINS_CADPROD", "Aliquota COFINS % Cadastro")
        Dic.Add("C170_ALIQ_COFINS_V", "Aliquota COFINS em Reais")
        Dic.Add("C170_ALIQ_COFINS_V_CADPROD", "Aliquota COFINS em Reais Cadastro")
        Dic.Add("C170_QUANT_BC_COFINS", "Base COFINS Quant")
        Dic.Add("C170_VL_COFINS", "Valor COFINS")
        Dic.Add("RF_TomarCreditoCOFINS", "Tomar Crédito COFINS")

        ' The XML keys use both "XML_" and "XMLCST_" prefixes, and matching is exact, so
        ' "XML_CST_ICMS" would not match the entry "XMLCST_ICMS".
        Dic.Add("XML_CFOPItem", "CFOP XML")
        Dic.Add("XMLCST_ICMS", "CST ICMS XML")
        Dic.Add("XML_REducaoBaseICMS", "Redução Base ICMS XML")
        Dic.Add("XML_IVA", "IVA XML")
        Dic.Add("XMLCST_IPI", "CST IPI XML")
        Dic.Add("XMLCST_PIS", "CST PIS XML")
        Dic.Add("XML_ALIQ_PIS", "Aliquota PIS XML")
        Dic.Add("XMLCST_COFINS", "CST COFINS XML")
        Dic.Add("XML_ALIQ_COFINS", "Aliquota COFINS XML")
        ' The product-register keys in this group end their texts with "(Cad. Produto)", while
        ' IVAUsado_Item and PautaUsada_Item, which follow them, do not carry that suffix.
        Dic.Add("CADPROD_SaidaCST", "CST (Cad. Produto)")
        Dic.Add("CADPROD_EntradaCST", "CST Entrada (Cad. Produto)")
        Dic.Add("CADPROD_LeiEntrada", "Lei Entrada (Cad. Produto)")
        Dic.Add("IVAOriginal_Item", "IVA Original (Cad. Produto)")
        Dic.Add("IVAAjustado_Item", "IVA Ajustado (Cad. Produto)")
        Dic.Add("IVAImportado_Item", "IVA Importado (Cad. Produto)")
        Dic.Add("PautaOriginal_Item", "Pauta Original (Cad. Produto)")
        Dic.Add("PautaCalculada_Item", "Pauta Calculada (Cad. Produto)")
        Dic.Add("IVAUsado_Item", "IVA Utilizado")
        Dic.Add("PautaUsada_Item", "Pauta Utilizada")
        Dic.Add("vICMSSubstituto", "Valor do ICMS Próprio do Substituto")
        Dic.Add("CADPROD_IVAOpeInt", "IVA/MVA (Cad. Produto)")
        Dic.Add("CADPROD_ICMSReducOpeInt", "Redução (Cad. Produto)")
        Dic.Add("CADPROD_SaidaICMSAliqReducao", "Aliquota (Cad. Produto)")

        ' NatRec also appears in the ECF and SAT lists; AjustarInvisibilidade hides it when
        ' IND_OPER is "0", whichever list named it.
        Dic.Add("NatRec", "Natureza da Receita")
        ' Every C112 text ends in "(C112)", and every C199 text below ends in "(C199/C120)". The
        ' headers therefore show the record each value came from.
        Dic.Add("C112_COD_DA", "Cod Documento Arrecadação (C112)")
        Dic.Add("C112_UF", "UF Beneficiaria (C112)")
        Dic.Add("C112_NUM_DA", "Número Doc Arrecadação (C112)")
        Dic.Add("C112_COD_AUT", "Autenticação Bancaria (C112)")
        Dic.Add("C112_VL_DA", "Valor Total Doc ( C112)")
        Dic.Add("C112_DT_VCTO", "Data Vencto (C112)")
        Dic.Add("C112_DT_PGTO", "Data Pagto (C112)")

        Dic.Add("C199_COD_DOC_IMP", "Cod Documento Importação (C199/C120)")
        Dic.Add("C199_NUM_DOC_IMP", "Numero Doc Arrecadação (C199/C120)")
        Dic.Add("C199_DT_DOC_IMP", "Data Doc Importação (C199/C120)")
        Dic.Add("C199_VL_PIS_IMP", "Valor PIS Importação (C199/C120)")
        Dic.Add("C199_VL_COFINS_IMP", "Valor COFINS Importação (C199/C120)")
        Dic.Add("C199_NUM_ACDRAW", "Número Ato Concessório Drawback (C199/C120)")

        Dic.Add("TipoCTE", "Tipo CTE")
        ' COD_SIT here is "Codigo Situacao Documento", which differs from the SAT list, where the
        ' same key reads "Status E-Malote".
        Dic.Add("COD_SIT", "Codigo Situacao Documento")
        Dic.Add("IND_PAGTO", "Indicador de Pagamento")
        Dic.Add("IND_EMIT", "Emissao Propria/Terceiros")

        Dic.Add("IND_FRT", "Modalidade do Frete")
        Dic.Add("P100_COD_ATIV_ECON", "Cod Ativ Econômica")
        Dic.Add("EditadoDadosCadastroFederais", "Editado Dados Cadastro Federais")
        Dic.Add("DataHoraImportacao", "Data/Hora Importacao")
        ' DataHoraSalvoSPED is only in this list, so other grids show the raw name for it.
        Dic.Add("DataHoraSalvoSPED", "Data/Hora Salvo Status Corretos")

        Dic.Add("VL_OPR", "Valor Contábil")
        Dic.Add("ColecaoErros", "Carta(s) de Correção/Alterações Manuais")

        ' For the rate columns, " Original" is placed before the "%", so "Aliquota PIS %" becomes
        ' "Aliquota PIS Original %".
        Dic.Add("C170_CST_PIS_Original", "CST PIS Original")
        Dic.Add("C170_VL_BC_PIS_Original", "Base PIS em reais Original")
        Dic.Add("C170_ALIQ_PIS_Original", "Aliquota PIS Original %")
        Dic.Add("C170_VL_PIS_Original", "Valor PIS Original")
        Dic.Add("C170_CST_COFINS_Original", "CST COFINS Original")
        Dic.Add("C170_VL_BC_COFINS_Original", "Base COFINS Original")
        Dic.Add("C170_ALIQ_COFINS_Original", "Aliquota COFINS Original %")
        Dic.Add("C170_VL_COFINS_Original", "Valor COFINS Original")

        ' Each exclusion column names its record in the header text, so columns from different
        ' records stay distinct in the grid.
        Dic.Add("C175_VL_DESC", "Exclusão ICMS C175")
        Dic.Add("C181_VL_DESC", "Exclusão ICMS C181")
        Dic.Add("C185_VL_DESC", "Exclusão ICMS C185")
        Dic.Add("C191_VL_DESC", "Exclusão ICMS C191")
        Dic.Add("C195_VL_DESC", "Exclusão ICMS C195")
        Dic.Add("170_VL_DESC", "Exclusão ICMS C170")
        Dic.Add("C500_VL_DESC", "Exclusão ICMS C500")
        Dic.Add("D500_VL_DESC", "Exclusão ICMS D500")


        ' Texts marked "(C500/D700)" label fields this list presents as shared by both records.
        ' Fields marked only "(C500)" or "(D700)" belong to that single record.
        Dic.Add("C500_TP_LIGACAO", "Código de tipo de Ligação (C500)")
        Dic.Add("C500_COD_GRUPO_TENSAO", "Código de grupo de tensão (C500)")
        Dic.Add("C500_FIN_DOCe", "Finalidade da emissão (C500/D700)")
        Dic.Add("C500_CHV_DOCe_REF", "Chave da nota referenciada (C500/D700)")
        Dic.Add("C500_IND_DEST", "Indicador do Destinatário/Acessante (C500)")
        Dic.Add("C500_COD_MOD_DOC_REF", "Cód. Mod. Doc. referenciado (C500/D700)")
        Dic.Add("C500_HASH_DOC_REF", "Código de autenticação (C500/D700)")
        Dic.Add("C500_SER_DOC_REF", "Série Doc. referenciado (C500/D700)")
        Dic.Add("C500_NUM_DOC_REF", "Número Doc. referenciado (C500/D700)")
        Dic.Add("C500_MES_DOC_REF", "Mês/Ano Emissão Doc. referenciado (C500/D700)")
        Dic.Add("C500_ENER_INJET", "Energia injetada (C500)")
        Dic.Add("C500_OUTRAS_DED", "Outras deduções (C500)")
        Dic.Add("D700_TIP_FAT", "Tipo de faturamento (D700)")
        Dic.Add("XML_VL_ICMS", "Valor de ICMS XML)")

        ' After this method, Dic holds the DOC list until some ColunasXXX call clears it again.
        If Dic.ContainsKey(NomeColuna) = True Then
            TextoCabecalho = Dic(NomeColuna)
        End If

        ' Example: "C112_DT_PGTO" returns "Data Pagto (C112)", and an unmapped name such as
        ' "FlagSalvar" is returned as given.
        Return TextoCabecalho
    End Function

End Class
