' Builds T-SQL batches for monthly divergence reports, each filtered by a CaixaEntrada value, a
' month and a year. Each method overwrites the ByRef sql string with several statements separated
' by vbNewLine. Each batch copies the candidate rows into #temp, narrows them into a second set,
' and ends with a SELECT that returns the report rows. Later statements read the temp tables that
' earlier ones created, so the whole string has to run as one batch on one session.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports TorreNo.Relatorio
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds CFOP 5102 item lines on notes with TipoSaida 'X' whose PIS/COFINS base or value
    ''' differs from a recalculated figure. The base is taken from another note in the same
    ''' CaixaEntrada that has the same product and TipoEntrada 'X'.
    ''' </summary>
    Private Sub MontaSelectVeiculosUsados(ByRef sql As String, ByVal CaixaEntrada As String, Ano As String, Mes As String)
        sql = " SELECT "
        sql = sql + " n.Numero, "
        sql = sql + " n.DataEmissao, "
        sql = sql + " i.CodigoProduto, "
        sql = sql + " i.Descricao, "
        sql = sql + " CFOP             = i.CFOPItem, "
        sql = sql + " BasePisXML       = isnull(i.vBCPis,0),"
        sql = sql + " AliqPIS          = isnull(i.PIS,0), "
        sql = sql + " ValorPIS         = isnull(i.ValorPIS,0), "
        sql = sql + " BaseCofinsXML    = isnull(i.vBCCofins,0), "
        sql = sql + " AliqCOFINS       = isnull(i.COFINS,0), "
        sql = sql + " ValorCOFINS      = isnull(i.ValorCOFINS,0), "
        ' The subquery takes one matching item from a different note number whose header has
        ' TipoEntrada 'X'. If nothing matches, isnull makes the calculated base 0, so any nonzero
        ' XML base then shows up as a difference.
        sql = sql + " BasePisCalculada = isnull((select top 1 x.vBCPis from TORROREXNota1Item x,  TORROREXNota1 y  where x.CaixaEntrada = n.CaixaEntrada and x.CodigoProduto = i.CodigoProduto and x.Numero <> n.Numero and x.Numero = y.Numero and y.TipoEntrada = 'X'),0),  "
        sql = sql + " AliqPisCadastro     = case p.Apelido when 'P-Presumido' then isnull(f.LPresPISAliq,0) else isnull(f.LRealPISAliq,0) end, "
        ' The calculated value applies the item's own rate i.PIS, not the register rate, to the
        ' borrowed base. For example, a base of 1000 and i.PIS 0.65 give 1000 * 0.0065 = 6.50,
        ' stored as DECIMAL(10,2).
        sql = sql + " ValorPisCalculado   =  CONVERT(DECIMAL(10,2),(isnull((select top 1 x.vBCPis from TORROREXNota1Item x,  TORROREXNota1 y  where x.CaixaEntrada = n.CaixaEntrada and x.CodigoProduto = i.CodigoProduto and x.Numero <> n.Numero and x.Numero = y.Numero and y.TipoEntrada = 'X'),0) * (i.PIS/100))), "
        sql = sql + " BaseCofinsCalculada = isnull((select top 1 x.vBCCofins from TORROREXNota1Item x, TORROREXNota1 y  "
        sql = sql + " where x.CaixaEntrada = n.CaixaEntrada and x.CodigoProduto = i.CodigoProduto and x.Numero <> n.Numero and x.Numero = y.Numero and y.TipoEntrada = 'X'),0),"
        sql = sql + " AliqCofinsCadastro  = case p.Apelido when 'P-Presumido' then isnull(f.LPresCOFINSAliq,0) else isnull(f.LRealCOFINSAliq,0) end,  "
        sql = sql + " ValorCofinsCalculado = CONVERT(DECIMAL(10,2),(isnull((select top 1 x.vBCCofins from TORROREXNota1Item x, TORROREXNota1 y   where x.CaixaEntrada = n.CaixaEntrada and x.CodigoProduto = i.CodigoProduto and x.Numero <> n.Numero and x.Numero = y.Numero and y.TipoEntrada = 'X'),0) * (i.COFINS/100))), "
        ' Each Diferenca column repeats the full subquery, because a SELECT alias such as
        ' BasePisCalculada cannot be referenced inside the same SELECT.
        sql = sql + " DiferencaBasePis = ROUND((isnull(i.vBCPis,0) - isnull((select top 1 x.vBCPis from TORROREXNota1Item x,  TORROREXNota1 y  where x.CaixaEntrada = n.CaixaEntrada and x.CodigoProduto = i.CodigoProduto and x.Numero <> n.Numero and x.Numero = y.Numero and y.TipoEntrada = 'X'),0)),2), "
        sql = sql + " DiferencaValorPis = ROUND((ValorPIS - CONVERT(DECIMAL(10,2),(isnull((select top 1 x.vBCPis from TORROREXNota1Item x,  TORROREXNota1 y  where x.CaixaEntrada = n.CaixaEntrada and x.CodigoProduto = i.CodigoProduto and x.Numero <> n.Numero and x.Numero = y.Numero and y.TipoEntrada = 'X'),0) * (i.PIS/100)))),2), "
        sql = sql + " DiferencaBaseCofins  = ROUND((isnull(i.vBCCofins,0) - isnull((select top 1 x.vBCCofins from TORROREXNota1Item x, TORROREXNota1 y   where x.CaixaEntrada = n.CaixaEntrada and x.CodigoProduto = i.CodigoProduto and x.Numero <> n.Numero and x.Numero = y.Numero and y.TipoEntrada = 'X'),0)),2), "
        sql = sql + " DiferencaValorCofins  = ROUND((isnull(i.ValorCOFINS,0) - CONVERT(DECIMAL(10,2),(isnull((select top 1 x.vBCCofins from TORROREXNota1Item x, TORROREXNota1 y   where x.CaixaEntrada = n.CaixaEntrada and x.CodigoProduto = i.CodigoProduto and x.Numero <> n.Numero and x.Numero = y.Numero and y.TipoEntrada = 'X'),0) * (i.COFINS/100)))),2) "
        sql = sql + " into #temp "
        ' Comma joins and a LEFT JOIN are mixed. The LEFT JOIN attaches Participante to n only,
        ' and the other tables are tied together by the WHERE conditions.
        sql = sql + " FROM	Produtos p WITH (NOLOCK), ProdutosFederal f WITH (NOLOCK), TORROREXNota1 n WITH (NOLOCK) "

        sql = sql + " LEFT JOIN Participante a ON (a.CnpjCpf = n.CNPJCPFEmitente), "
        sql = sql + " TORROREXNota1Item i WITH (NOLOCK) "

        ' The parameters are concatenated into the SQL text through Funcoes.aspas rather than
        ' passed as command parameters.
        sql += " WHERE n.CaixaEntrada          = " & Funcoes.aspas(CaixaEntrada)
        sql = sql + " AND	n.CaixaEntrada		    = i.CaixaEntrada "
        sql = sql + " AND	n.CNPJCPFEmitente	    = i.CNPJCPFEmitente "
        sql = sql + " AND	n.Serie				    = i.Serie "
        sql = sql + " AND	n.Numero			    = i.Numero "
        sql = sql + " AND	p.CnpjCpfMandatorio	    = '99999999999999' "
        sql = sql + " AND	p.Produto			    = i.CodigoProduto "
        sql = sql + " AND   f.Produto			    = p.Produto "
        sql = sql + " AND   i.CFOPItem			    = '5102'"
        sql = sql + " AND	n.TipoSaida			    = 'X'"

        ' The period is matched on the month and year of the issue date DataEmissao.
        sql = sql + " AND   month(n.DataEmissao)     = " & Funcoes.aspas(Mes)
        sql = sql + " AND   year(n.DataEmissao)      = " & Funcoes.aspas(Ano)
        sql = sql + " AND   p.Apelido			    = 'P-Presumido' "

        sql = sql + " ORDER BY p.Descricao, n.RazaoSocial"
        ' The newline only separates the statements; all three still travel in the same string.
        sql = sql + vbNewLine
        sql = sql + " select * "
        sql = sql + " into #temp2 "
        sql = sql + " from #temp "
        ' A row is kept when at least one of the four differences is nonzero. A row whose
        ' differences are all exactly zero is dropped.
        sql = sql + " where DiferencaBasePis <> 0 or DiferencaValorPis <> 0 "
        sql = sql + " or DiferencaBaseCofins <> 0 or DiferencaValorCofins <> 0 "
        sql = sql + vbNewLine
        ' The final projection fixes the output precision: rates become decimal(9,2) and bases,
        ' values and differences become decimal(12,2).
        sql = sql + " select "
        sql = sql + " Numero, "
        sql = sql + " DataEmissao, "
        sql = sql + " CodigoProduto, "
        sql = sql + " Descricao, "
        sql = sql + " CFOP, "
        sql = sql + " CAST((BasePisXML) as decimal(12,2)) as BasePisXML, "
        sql = sql + " CAST((AliqPIS) as decimal(9,2)) as AliqPIS, "
        sql = sql + " CAST((ValorPIS) as decimal(12,2)) as ValorPIS, "
        sql = sql + " CAST((BaseCofinsXML) as decimal(12,2)) as BaseCofinsXML, "
        sql = sql + " CAST((AliqCOFINS) as decimal(9,2)) as AliqCOFINS, "
        sql = sql + " CAST((ValorCOFINS) as decimal(12,2)) as ValorCOFINS, "
        sql = sql + " CAST((AliqPISCadastro) as decimal(9,2)) as AliqPISCadastro,"
        sql = sql + " CAST((BasePisCalculada) as decimal(12,2)) as BasePisCalculada, "
        sql = sql + " CAST((ValorPisCalculado) as decimal(12,2)) as ValorPisCalculado, "
        sql = sql + " CAST((AliqCofinsCadastro) as decimal(9,2)) as AliqCofinsCadastro, "
        sql = sql + " CAST((BaseCofinsCalculada) as decimal(12,2)) as BaseCofinsCalculada, "
        sql = sql + " CAST((ValorCofinsCalculado) as decimal(12,2)) as ValorCofinsCalculado, "
        sql = sql + " CAST((DiferencaBasePis) as decimal(12,2)) as DiferencaBasePis, "
        sql = sql + " CAST((DiferencaValorPis) as decimal(12,2)) as DiferencaValorPis, "
        sql = sql + " CAST((DiferencaBaseCofins) as decimal(12,2)) as DiferencaBaseCofins, "
        sql = sql + " CAST((DiferencaValorCofins) as decimal(12,2)) as DiferencaValorCofins "
        sql = sql + " from #temp2 "
    End Sub

    ''' <summary>
    ''' Lists inbound items (IND_OPER '0') from Buffer_C100 where the item type in the product
    ''' register does not fit the use recorded in the bookkeeping, UsoNFEntrada.
    ''' </summary>
    Private Sub MontaSelectTipoItem(ByRef sql As String, ByVal CaixaEntrada As String, Ano As String, Mes As String)
        sql = " SELECT "
        sql = sql + " n.COD_PART as [CNPJ/CPF do Emitente], "
        sql = sql + " n.NUM_DOC as [Numero], "
        sql = sql + " n.SER as [Serie], "

        sql = sql + " FORMAT(n.DT_DOC,'dd/MM/yyyy', 'en-US') as [Data da Emissao], "

        sql = sql + " n.C170_COD_ITEM as [Produto], "
        sql = sql + " n.C170_DESCR_COMPL as [Descricao], "
        sql = sql + " n.XML_CFOPItem as [CFOP], "
        sql = sql + " isnull(n.XML_COD_NCM,'') as [NCM], "
        sql = sql + " n.UsoNFEntrada as [Uso do Item Escrit],  "
        sql = sql + " p.TipoItem as [Tipo do Item Cad], "
        ' A constant explanatory text column repeated on every row, so the explanation travels
        ' with the report output.
        sql = sql + " Observacao = 'Esta análise é realizada em produtos que esteja com o Tipo Item 00,01,02,03,04,07 ou 08 no Cadastro de Produtos E Somente serão apresentadas Notas que o COD_SIT sejam diferentes de 02,03,04,05 ( Canceladas, Denegadas e Inutilizadas).'"
        sql = sql + " into #temp "
        ' Both joins are LEFT, but the WHERE test on p.CnpjCpfMandatorio discards rows without a
        ' product match, so unmatched items never appear.
        sql = sql + " FROM	Buffer_C100 n WITH (NOLOCK) left join Produtos p WITH (NOLOCK) "
        sql = sql + " on p.Produto			    = n.C170_COD_ITEM   "
        sql = sql + " left join Participante a with (nolock) "
        sql = sql + " on a.CnpjCpf = n.COD_PART"
        sql += " WHERE n.CaixaEntrada           = " & Funcoes.aspas(CaixaEntrada)
        sql = sql + " AND	p.CnpjCpfMandatorio	    = '99999999999999' "
        sql = sql + " AND	n.IND_OPER				= '0' "
        sql += " AND    n.Mes    = " & Funcoes.aspas(Mes)
        sql += " AND    n.Ano    = " & Funcoes.aspas(Ano)

        sql = sql + " and n.UsoNFEntrada is not null  "
        sql = sql + " and n.COD_SIT NOT IN ('02', '03')   "
        sql = sql + " ORDER BY p.Descricao, n.COD_PART"

        sql = sql + vbNewLine 'primeiro separo em nova tebela somente as nota que NÃO podem fazer parte da verificação 
        sql = sql + " select * into #temp2 from #temp "
        sql = sql + " where not ([Tipo do Item Cad] = '00' and [Uso do Item Escrit] = '1') "
        sql = sql + " and not ([Tipo do Item Cad] = '01' and [Uso do Item Escrit] = '2') "
        sql = sql + " and not ([Tipo do Item Cad] = '07' and [Uso do Item Escrit] = '3') "
        sql = sql + " and not ([Tipo do Item Cad] = '08' and [Uso do Item Escrit] = '4') "
        sql = sql + " and not ([Tipo do Item Cad] = '02' and [Uso do Item Escrit] = '2') "
        sql = sql + " and [Tipo do Item Cad] in ('00','01','02','07','08') "
        sql = sql + " and [Uso do Item Escrit] in ('1','2','3','4')"
        sql = sql + vbNewLine
        ' DISTINCT collapses identical rows, such as repeated lines of the same item on one note.
        ' The ordering column is the formatted text date.
        sql = sql + " select distinct * from #temp2 "
        sql = sql + " order by [Data da Emissao], Numero, [CNPJ/CPF do Emitente]"
    End Sub

    ''' <summary>
    ''' Compares the stored stock conversion factor with one derived from the XML for inbound notes
    ''' (IND_OPER '0') with Status 'C' and IND_EMIT other than '0'.
    ''' </summary>
    Private Sub MontaSelectDivergFatorConvxFatorXML(ByRef sql As String, ByVal CaixaEntrada As String, Ano As String, Mes As String)
        sql = "SELECT [Numero] = n.NUM_DOC, "
        sql = sql + "[Data da Emissao] = FORMAT(n.DT_DOC,'dd/MM/yyyy', 'en-US'),  "
        sql = sql + "[CodFornecedor] = n.COD_PART, "
        sql = sql + "[Fornecedor] = n.R150_PART_NOME, "
        sql = sql + "[Produto] = n.C170_COD_ITEM ,  "
        sql = sql + "[Descricao] = n.C170_DESCR_COMPL,  "
        sql = sql + "[Fator Escrituracao] = n.FatorConvEstoque,  "
        ' The XML factor is the taxable quantity divided by the bookkeeping quantity. For example,
        ' qTrib 24 over C170_QTD 2 gives 12.000000. If the conversion fails, TRY_CONVERT yields
        ' NULL.
        sql = sql + "[Fator XML]  = TRY_CONVERT(decimal(20,6),n.XML_qTrib / C170_QTD) "
        sql = sql + "into #temp  "
        sql = sql + "FROM	Buffer_C100 n WITH (NOLOCK)  "

        sql += "WHERE n.CaixaEntrada        = " & Funcoes.aspas(CaixaEntrada)
        sql = sql + " AND	n.IND_OPER			= '0'"
        ' The period is matched on the entry/exit date DT_E_S, while the report shows the issue
        ' date DT_DOC.
        sql += " AND    month(n.DT_E_S)     = " & Funcoes.aspas(Mes)
        sql += " AND    year(n.DT_E_S)      = " & Funcoes.aspas(Ano)
        sql = sql + " AND	n.IND_EMIT		    <> '0'"
        sql = sql + " AND	n.Status		    = 'C'"

        sql = sql + " ORDER BY Numero, [Data da Emissao]"
        sql = sql + vbNewLine
        sql = sql + "select * from #temp  "
        ' A comparison with a NULL on either side is not true, so rows without a factor on one
        ' side are not returned.
        sql = sql + "where [Fator Escrituracao] <> [Fator XML] "
        sql = sql + "order by Numero, [Data da Emissao]"
    End Sub


End Class
