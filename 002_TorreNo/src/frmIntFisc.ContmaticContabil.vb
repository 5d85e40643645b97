Imports System.Data.OleDb
Imports System.IO
Imports System.Text
Imports System.Data.SqlClient
Imports Arquivos = Microsoft.VisualBasic.FileIO.FileSystem
Imports Diretorios = System.IO.Directory

Partial Public Class frmIntFisc
    Inherits Form

    ''' <summary>
    ''' Reports its outcome only through message boxes, the output file and the optional delivery
    ''' call, not through a return value. It expects txtApelido and txtPrimeiroLançamento to be
    ''' filled, CaixaEntrada, Ano and Mes to be set, and txtPeriodoDe to hold the period. Every exit
    ''' after the Try starts, including the Exit Sub calls on classification errors and on an empty
    ''' result, passes through the Finally block, which restores the cursor, clears the status label
    ''' and closes both connections.
    ''' </summary>
    Sub GerarCONTMATIC_Contabil()
        Dim vDataAte As Date = CDate("01/" + Format(txtPeriodoDe.Value.Month, "00") + "/" + Format(txtPeriodoDe.Value.Year, "0000"))
        vDataAte = vDataAte.AddMonths(1).AddDays(-1)
        Dim vTxtDescricao As String = ""
        Dim vNomeArqTxt As String = ""
        Dim vArquivoGerado As Boolean = False

        ' Both fields are required because txtApelido forms the output file name and
        ' txtPrimeiroLançamento seeds the entry numbering. This check runs before the Try, so
        ' leaving here touches neither the cursor nor any connection.
        If txtApelido.Text.Length = 0 Or txtPrimeiroLançamento.Text.Length = 0 Then
            MsgBox("Apelido e o Numero do Primeiro Lançamento são campos obrigatórios!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Try
            ' The wait cursor stays on for the whole run; the Finally block puts the default
            ' cursor back whatever way the method ends.
            Cursor = Cursors.WaitCursor

            ' Points the shared connection at the central database. Every temp table created below
            ' belongs to this connection's session, so all reads and writes of #nfe, #nfePis,
            ' #nfeCOFINS, #a100, #Gerar and #final must go through cmd on DB.
            DB.ConnectionString = MySettingsConnectionStringCENTRALIZADOR
            cmd.Connection = DB
            ' A CommandTimeout of zero lets each long aggregation run with no time limit. The
            ' connection is opened only when it is closed, so an already open DB is reused as it
            ' is.
            cmd.CommandTimeout = 0
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' Collects every CaixaEntrada whose identifier shares its first eight characters with
            ' the current one, each passed through Funcoes.aspas and followed by a comma, so two
            ' matches give a list ending in a trailing comma. Every later IN (...) clause strips
            ' that comma with Mid(list, 1, Len - 1). If nothing matched, that length would be -1,
            ' Mid would throw, and the run would end in the generic Catch.
            Dim vListaCaixaEntrada As String = ""
            SQL = " SELECT Identificacao "
            SQL += " FROM rfdcaixaentrada "
            SQL += " WHERE LEFT(Identificacao,8) = " + Funcoes.aspas(Mid(CaixaEntrada, 1, 8))
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                vListaCaixaEntrada += (Funcoes.aspas(RS("Identificacao").ToString().Trim()) + ",")
            Loop
            RS.Close()

            ' Output name is the folder text, the nickname and ".M" plus the last two digits of
            ' the year, joined with no separator added. For example folder "C:\Int\", nickname
            ' "LOJA1" and year 2024 give "C:\Int\LOJA1.M24", so txtCaminho has to end with a path
            ' separator.
            vNomeArqTxt = txtCaminho.Text + txtApelido.Text + ".M" + Mid(CStr(txtPeriodoDe.Value.Year), 3, 2)

            ' Every later write to this file appends, so an old file from a previous run is
            ' deleted first; without this the new error report and entries would be added after
            ' the old content. The method then waits three seconds before going on.
            If Arquivos.FileExists(vNomeArqTxt) Then
                Arquivos.DeleteFile(vNomeArqTxt)
                System.Threading.Thread.Sleep(3000)
            End If

            '1 - Buscar codigos contábeis do ICMS & IPI

            SQL = "Select "
            ' SELECT INTO creates #nfe from this first query, so the types of these expressions
            ' become the column types every later insert into #nfe must fit. That is why Valor is
            ' converted to decimal(16,6), Participante to an empty varchar(14), and
            ' SimplesFaturamento is a 250-character blank that the C195 update fills later.
            SQL += " NroFabricacao              = b400.ECF_FAB,"
            SQL += " CFOP	                    = b400.C470_CFOP,"
            SQL += " NumeroDocumento            = b400.C405_NUM_COO_FIN,"
            ' For coupon lines the device fabrication number is used both as NroFabricacao and as
            ' Serie, so later grouping on either keeps each device's postings apart.
            SQL += " Serie                      = b400.ECF_FAB,"
            ' Valor is the sum of item values per group of date, device, CFOP, coupon number, item
            ' and accounts, so one #nfe row is one item of one coupon under one set of accounts.
            SQL += " Valor	                    = convert(decimal(16,6), SUM(b400.C470_VL_ITEM)),"
            SQL += " Participante               = convert(varchar(14),''),"
            SQL += " Produto                    = b400.C470_COD_ITEM,"
            SQL += " DataDocumento              = b400.C405_DT_DOC,"
            SQL += " ContaContabilDebito        = c.ContaContabilDebito,"
            SQL += " ContaContabilCredito       = c.ContaContabilCredito,"
            SQL += " CodigoHistoricoPadrao      = c.CodigoHistoricoPadrao,"
            SQL += " ComplementoHistoricoPadrao = c.ComplementoHistoricoPadrao,"
            ' CaixaEntrada is carried on every row so the later checks and inserts can tell
            ' sibling boxes apart where they join on it.
            SQL += " CaixaEntrada               = b400.CaixaEntrada,"
            SQL += " SimplesFaturamento         = space(250)"
            SQL += " into   #nfe"
            SQL += " From   Buffer_C400 b400 with (Nolock)"
            ' The CFOP join supplies the debit and credit accounts, the history code and the
            ' complement text that every coupon posting uses.
            SQL += " Left   Join RFDCFOP c with (Nolock) ON (c.CFOP = b400.C470_CFOP)"
            SQL += " Where	b400.Ano =" + Funcoes.aspas(Ano)
            SQL += " And	b400.Mes =" + Funcoes.aspas(Mes)
            SQL += " And	b400.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
            SQL += " And    b400.C470_VL_ITEM <> 0  "
            SQL += " And    b400.Status in ('S','C')"
            SQL += " and    b400.C460_COD_SIT IN ('0','1')"
            ' This filter tests a column of the left-joined RFDCFOP, so a coupon line whose CFOP
            ' has no RFDCFOP row fails it and is dropped exactly as with an inner join. Only CFOPs
            ' marked with MovimentaEstoque 'S' reach #nfe; the SAT and NF-e inserts below apply
            ' the same rule.
            SQL += " And    c.MovimentaEstoque = 'S'"
            ' Every non-aggregated column of the select appears in this Group By, which SQL Server
            ' requires; adding a column to the select means adding it here too.
            SQL += " Group By b400.C405_DT_DOC, b400.ECF_FAB, b400.C470_CFOP, c.ContaContabilDebito, c.ContaContabilCredito, c.CodigoHistoricoPadrao, c.ComplementoHistoricoPadrao, b400.C405_NUM_COO_FIN, b400.C470_COD_ITEM, b400.CaixaEntrada"

            ' The status label plus DoEvents lets the form repaint while the thread is busy with a
            ' long query. DoEvents also lets other queued UI events run in the middle of the
            ' export.
            lblStatus.Text = "Buscando dados do ECFs..."
            Application.DoEvents()

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()


            ' Sat Equivalente NFC-e
            If IncluiSAT Then

                ' The inserts into #nfe list their target columns explicitly; INSERT...SELECT
                ' pairs columns by position, so the select below must follow this order and its
                ' aliases are only labels.
                SQL = " Insert #nfe( NroFabricacao,"
                SQL += "CFOP,"
                SQL += "NumeroDocumento,"
                SQL += "Serie,"
                SQL += "Valor,"
                SQL += "Participante,"
                SQL += "Produto,"
                SQL += "DataDocumento,"
                SQL += "ContaContabilDebito,"
                SQL += "ContaContabilCredito,"
                SQL += "CodigoHistoricoPadrao,"
                SQL += "ComplementoHistoricoPadrao,"
                SQL += "CaixaEntrada)"
                SQL += " Select "
                SQL += " NroFabricacao				= b800.NR_SAT,"
                SQL += " CFOP						= b800.CFOP,"
                SQL += " NumeroDocumento			= b800.NUM_CFE,"
                SQL += " Serie			            = b800.NR_SAT,"
                ' No convert is applied here; the sum is stored into the decimal(16,6) Valor
                ' column that the first query gave #nfe.
                SQL += " Valor						= sum(b800.VL_ITEM),"
                SQL += " Participante				= convert(varchar(14),''),"
                SQL += " Produto					= b800.COD_ITEM,"
                SQL += " DataDocumento				= b800.DT_DOC,"
                SQL += " ContaContabilDebito		= c.ContaContabilDebito,"
                SQL += " ContaContabilCredito		= c.ContaContabilCredito,"
                SQL += " CodigoHistoricoPadrao		= c.CodigoHistoricoPadrao,"
                SQL += " ComplementoHistoricoPadrao	= c.ComplementoHistoricoPadrao,"
                SQL += " CaixaEntrada               = b800.CaixaEntrada"
                SQL += " From  Buffer_C800 b800 with (Nolock)"
                SQL += " Left	join  RFDCFOP c with (Nolock) ON (c.CFOP = b800.CFOP)"
                SQL += " Where b800.Ano =" + Funcoes.aspas(Ano)
                SQL += " And   b800.Mes =" + Funcoes.aspas(Mes)
                SQL += " And   b800.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
                SQL += " And   b800.VL_ITEM <> 0"
                SQL += " And   b800.Status in ('S','C')"
                SQL += " and   b800.COD_SIT IN ('0','1')"
                SQL += " And   c.MovimentaEstoque = 'S'"
                ' Grouped on the same keys as the coupon lines, so each SAT row is one item of one
                ' receipt under one set of accounts.
                SQL += " Group By b800.DT_DOC, b800.NR_SAT, b800.CFOP, c.ContaContabilDebito, c.ContaContabilCredito, b800.COD_ITEM, c.CodigoHistoricoPadrao, c.ComplementoHistoricoPadrao, b800.NUM_CFE, b800.CaixaEntrada"

                lblStatus.Text = "Buscando dados do SATs..."
                Application.DoEvents()

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            End If

            ' NF-e documents come from Buffer_C100, whose rows carry both document and item
            ' fields, so each row is one item of one document.
            SQL = " Insert #nfe( NroFabricacao,"
            SQL += "			 CFOP,"
            SQL += "			 NumeroDocumento,"
            SQL += "			 Serie,"
            SQL += "			 Valor,"
            SQL += "			 Participante,"
            SQL += "			 Produto,"
            SQL += "			 DataDocumento,"
            SQL += "			 ContaContabilDebito,"
            SQL += "			 ContaContabilCredito,"
            SQL += "			 CodigoHistoricoPadrao,"
            SQL += "			 ComplementoHistoricoPadrao,"
            SQL += "             CaixaEntrada)"

            ' NF-e rows have no device number, so NroFabricacao is blank and Serie takes the
            ' document series.
            SQL += " Select       '' NroFabricacao,"
            SQL += "			 CFOP            = C170_CFOP,"
            SQL += "			 NumeroDocumento = NUM_DOC,"
            SQL += "			 Serie = SER,"
            SQL += "			 Valor = "
            ' For CFOPs starting with 3 the amount is not built from item fields: the document
            ' total is split evenly over the buffer rows that share the same access key and box.
            ' For example a VL_DOC of 1000 on a document with four buffer rows gives 250 for each
            ' group.
            SQL += "                    case when left(b100.C170_CFOP,1) = '3' then "
            ' The correlated count runs against Buffer_C100 again with max(CHV_NFE) of the current
            ' group; a document whose rows span several groups still divides by all of its rows.
            SQL += "                        convert(decimal(16,6), max(b100.VL_DOC) / (select count(*) from Buffer_C100 (nolock) a where a.CaixaEntrada = b100.CaixaEntrada and a.CHV_NFE = max(b100.CHV_NFE)   )) "
            SQL += "                    else"
            SQL += "                        convert(decimal(16,6),"
            SQL += "                            SUM("
            ' First branch, used when IND_OPER is 1 and there is freight: item value plus II, ICMS
            ' ST, IPI, FCP ST and returned IPI, minus discount, leaving freight, insurance and
            ' other charges out. Those charges are posted by the F100 insert below, whose filter
            ' also requires IND_OPER 1 and freight above zero. For example item 100, freight 10,
            ' IPI 5 and discount 2 give 103 here and 10 there.
            SQL += "                            (case when	IND_OPER = 1 and IsNull(C170_VL_FRT,0) > 0 "
            SQL += "                                then    (IsNull(C170_VL_ITEM,0) + IsNull(C170_ValorII,0) + IsNull(C170_VL_ICMS_ST,0) + IsNull(C170_VL_IPI,0) + IsNull(VL_ICMS_ST_FCP,0) + IsNull(C170_VL_IPI_DEVOL,0)) - IsNull(C170_VL_DESC,0)"
            ' The second and third branches add the same terms, freight, insurance and other
            ' charges included, so whenever the first branch does not apply the row value is item
            ' plus all charges and taxes minus discount.
            SQL += "                                when	 IsNull(C170_VL_ITEM,0) > IsNull(C170_VL_BC_ICMS,0) and IsNull(C170_VL_BC_ICMS,0) > 0"
            SQL += "	                            then	(IsNull(C170_VL_ITEM,0) + IsNull(C170_VL_FRT,0) + IsNull(C170_VL_SEG,0) + IsNull(C170_VL_OUT_DA,0) + IsNull(C170_ValorII,0) + IsNull(C170_VL_ICMS_ST,0) + IsNull(C170_VL_IPI,0) + IsNull(VL_ICMS_ST_FCP,0) + IsNull(C170_VL_IPI_DEVOL,0) ) - IsNull(C170_VL_DESC,0)"
            SQL += "	                            else	(IsNull(C170_VL_ITEM,0) - IsNull(C170_VL_DESC,0) + IsNull(C170_VL_FRT,0) + IsNull(C170_VL_SEG,0) + IsNull(C170_VL_OUT_DA,0) + IsNull(C170_ValorII,0) + IsNull(C170_VL_ICMS_ST,0) + IsNull(C170_VL_IPI,0) + IsNull(VL_ICMS_ST_FCP,0) + IsNull(C170_VL_IPI_DEVOL,0) )"
            SQL += "	                         end) "
            ' The exempted ICMS is subtracted per buffer row inside the SUM when its reason is 7
            ' or 8 or the row is flagged to deduct it. For example a row worth 100 with a
            ' vICMSDeson of 12 and reason 7 contributes 88.
            SQL += "	                        - (case when MotivoICMSDeson in (7,8) or IsNull (FlagAbaterICMSDeson,'N') = 'S' then  IsNull(b100.vICMSDeson,0) else 0 end) "
            SQL += "                            )"
            SQL += "                        )"
            SQL += "                    end,"
            SQL += "			 Participante	 = COD_PART,"
            SQL += "			 Produto		 = C170_COD_ITEM,"
            ' The date from TORROREXNota1 takes precedence. DT_E_S is used only when there is no
            ' Nota1 row or its date is NULL. The freight rows below always use DT_E_S, so an item
            ' and its freight can land on different dates.
            SQL += "			 DataDocumento	 = Isnull(n.DataEntradaSaidaApuracao,DT_E_S),"
            SQL += "			 c.ContaContabilDebito,"
            SQL += "			 c.ContaContabilCredito,"
            SQL += "			 c.CodigoHistoricoPadrao,"
            ' The <COD_PART> placeholder is replaced with the document's participant code right
            ' away; the other participant placeholders are replaced later from the Participante
            ' table.
            SQL += "			 ComplementoHistoricoPadrao = replace(c.ComplementoHistoricoPadrao,'<COD_PART>',COD_PART),    "
            SQL += " CaixaEntrada = b100.CaixaEntrada"

            SQL += " From  Buffer_C100 b100 with (Nolock)"
            SQL += " Left join  RFDCFOP c with (Nolock) ON c.CFOP = b100.C170_CFOP"
            ' TORROREXNota1 is joined on the access key and the box so only its matching note
            ' supplies the alternative date.
            SQL += " Left join  TORROREXNota1 n with (Nolock) ON b100.CHV_NFE = n.ChaveAcessoNfe and b100.CAixaEntrada = n.CAixaEntrada "
            SQL += " Where	b100.Ano =" + Funcoes.aspas(Ano)
            SQL += " And	b100.Mes =" + Funcoes.aspas(Mes)
            SQL += " And	b100.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
            SQL += " And	b100.VL_DOC <> 0"
            SQL += " And    b100.Status in ('S','C')"
            ' NF-e accepts more situation codes than the coupon and SAT inserts, which take only 0
            ' and 1.
            SQL += " and    b100.COD_SIT IN ('0','1','6','7','8')"
            SQL += " And    c.MovimentaEstoque = 'S'"
            ' Both the joined date and DT_E_S are grouping keys, so items of one document that
            ' resolve to different dates stay separate rows.
            SQL += " Group By n.DataEntradaSaidaApuracao, DT_E_S,	b100.C170_CFOP, 	ContaContabilDebito,	ContaContabilCredito, 	C170_COD_ITEM, 	COD_PART,	c.CodigoHistoricoPadrao, b100.CaixaEntrada, 	"
            SQL += " ComplementoHistoricoPadrao,   NUM_DOC, SER"

            lblStatus.Text = "Buscando dados das Notas Fiscais..."
            Application.DoEvents()
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Fretes da Nota
            SQL = " Insert #nfe( NroFabricacao,"
            ' Rows with Produto 'F100' carry the freight, insurance and other charges of entry
            ' documents that the item insert above left out. Their accounts come from
            ' TORROREXCaixaEntrada, not RFDCFOP. That is why the CFOP check skips them and the
            ' F100 check covers them.
            SQL += "			 CFOP,"
            SQL += "			 NumeroDocumento,"
            SQL += "			 Serie,"
            SQL += "			 Valor,"
            SQL += "			 Participante,"
            SQL += "			 Produto,"
            SQL += "			 DataDocumento,"
            SQL += "			 ContaContabilDebito,"
            SQL += "			 ContaContabilCredito,"
            SQL += "			 CodigoHistoricoPadrao,"
            SQL += "			 ComplementoHistoricoPadrao,"
            SQL += "             CaixaEntrada)"

            ' Freight rows take their accounts from the box configuration, so a box with no
            ' TORROREXCaixaEntrada row or with blank F100 accounts produces rows with NULL or
            ' empty accounts; the F100 checks report them and the #final filter drops them.
            SQL += " Select       '' NroFabricacao,			 "
            SQL += " CFOP            = C170_CFOP,			 "
            SQL += " NumeroDocumento = NUM_DOC,			 "
            SQL += " Serie           = SER,"
            ' The charges are summed per document, so for example freight 10, insurance 2 and
            ' other charges 1 give one F100 row of 13.
            SQL += " Valor			 = sum(isnull(C170_VL_FRT,0) + isnull(C170_VL_SEG,0) + isnull(C170_VL_OUT_DA,0)),			 "
            SQL += " Participante	 = COD_PART,			 "
            SQL += " Produto		 = 'F100',			 "
            SQL += " DataDocumento	 = DT_E_S,			 "
            SQL += " cx.ContaContabilDebitoICMSF100,			 "
            SQL += " cx.ContaContabilCreditoICMSF100,			 "
            SQL += " cx.HistoricoICMSF100,			 "
            ' The complement comes from the box's F100 template with <COD_PART> replaced by the
            ' participant code.
            SQL += " ComplementoHistoricoPadrao = replace(cx.ComplementoHistoricoPadraoICMSF100,'<COD_PART>',COD_PART),    "
            SQL += " CaixaEntrada               = c.CaixaEntrada"

            SQL += "  From  Buffer_C100 c with (Nolock) "
            SQL += " left join TORROREXCaixaEntrada cx with (Nolock) ON c.CaixaEntrada = cx.Identificacao  "
            SQL += " Where	c.Ano =" + Funcoes.aspas(Ano)
            SQL += " And	c.Mes =" + Funcoes.aspas(Mes)
            SQL += " And	c.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
            ' Only rows with IND_OPER 1 and freight above zero qualify, which is exactly the case
            ' where the item insert above left these charges out of the item value.
            SQL += "  And c.IND_OPER = '1' "
            SQL += "  And isnull(C170_VL_FRT,0) > 0"
            SQL += "  And c.Status in ('S','C') "
            ' Situation codes here are compared as two-digit strings, while the item insert above
            ' compares one-digit codes.
            SQL += "  and c.COD_SIT not in ('02', '03', '04', '05') "
            ' CFOPs in this list never produce freight rows. The next test also excludes every
            ' CFOP starting with 59 or 69 except 5922 and 6922; for example 5949 is skipped, 5922
            ' and 5102 are kept.
            SQL += "  and c.C170_CFOP not in ( '5202', '6202', '5411', '6411' , '5556', '6556', '5209', '5929', '6929') "
            SQL += "  and ( left(c.C170_CFOP, 2) not in ('59', '69') "
            SQL += "  or c.C170_CFOP	in ('5922', '6922') ) "
            ' Grouped per document, participant and CFOP, so a document with items under two CFOPs
            ' gives two freight rows.
            SQL += "  Group By DT_E_S,	c.C170_CFOP, 	COD_PART, 	NUM_DOC, SER, cx.ContaContabilDebitoICMSF100, cx.ContaContabilCreditoICMSF100, cx.HistoricoICMSF100,ComplementoHistoricoPadraoICMSF100, c.CaixaEntrada"

            lblStatus.Text = "Buscando dados das Valores do F100..."
            Application.DoEvents()
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            'Buscar Contas Contábeis de COFINS, PIS, PIS/COFINS não Cumulativo
            SQL = "Select distinct"
            ' CaixaEntrada is blanked so DISTINCT collapses identical rules configured for several
            ' sibling boxes into one row. Joins to #ContaPISCOFINS below therefore never look at
            ' which box a rule came from.
            SQL += " CaixaEntrada='', "
            SQL += "Codigo, "
            SQL += "TipoCodigo, "
            SQL += "TipoImposto, "
            ' A rule with no rate is stored with rate 0, so it only matches ledger rows whose rate
            ' is also 0 in the rate-based joins below.
            SQL += "Aliquota =  isnull(Aliquota,0), "
            SQL += "ContaContabilDebito, "
            SQL += "ContaContabilCredito, "
            SQL += "Historico, "
            SQL += "ComplementoHistoricoPadrao, "
            SQL += "Descricao "
            SQL += "into #ContaPISCOFINS "
            ' On the historic server the classification table is read from the current database;
            ' elsewhere it is read by three-part name from the database named in Centralizador.
            If MySettingsEstaServidorHistorico = "S" Then
                SQL += "From dbo.RFDclassificacaoPISCOFINS "
            Else
                SQL += "From [" + Centralizador + "].dbo.RFDclassificacaoPISCOFINS "
            End If
            ' Rules are loaded for every sibling box in the list, not only the current one.
            SQL += "Where CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ")"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            lblStatus.Text = "Verificando a ausência dos Parâmetros  Contábeis ..."
            Application.DoEvents()

            'Buscar os campos R # Contas Contábeis da aba PIS/COFINS de Caixa de Entrada
            SQL = "Select Identificacao,"
            SQL += "Nome, "
            SQL += "ContaContabilDebitoPISCredDescApurPer, "
            SQL += "ContaContabilCreditoPISCredDescApurPer, "
            SQL += "HistoricoCreditoPISCredDescApurPer, "
            SQL += "ComplementoHistoricoPISCredDescApurPer, "
            SQL += "ContaContabilDebitoPISCredDescApurAnt, "
            SQL += "ContaContabilCreditoPISCredDescApurAnt, "
            SQL += "HistoricoCreditoPISCredDescApurAnt, "
            SQL += "ComplementoHistoricoPISCredDescApurAnt, "
            SQL += "ContaContabilDebitoCOFINSCredDescApurPer, "
            SQL += "ContaContabilCreditoCOFINSCredDescApurPer, "
            SQL += "HistoricoCreditoCOFINSCredDescApurPer, "
            SQL += "ComplementoHistoricoCOFINSCredDescApurPer, "
            SQL += "ContaContabilDebitoCOFINSCredDescApurAnt, "
            SQL += "ContaContabilCreditoCOFINSCredDescApurAnt, "
            SQL += "HistoricoCreditoCOFINSCredDescApurAnt, "
            SQL += "ComplementoHistoricoCOFINSCredDescApurAnt "
            ' #cxEntPisCofins holds the eight PIS/COFINS credit-discount accounts with their
            ' histories for every sibling box. The completeness check below and the M200 and M600
            ' inserts read it.
            SQL += "into #cxEntPisCofins  "
            If MySettingsEstaServidorHistorico = "S" Then
                SQL += "From dbo.TORROREXCaixaEntrada "
            Else
                SQL += "From [" + Centralizador + "].dbo.TORROREXCaixaEntrada "
            End If
            ' The source database is chosen by the same historic-server rule as the classification
            ' table above.
            SQL += "Where Identificacao in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ")"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Every problem list below follows the same pattern: each found value is prefixed with
            ' a line break, so the list prints one value per line in the report and an empty
            ' string means that check found nothing.
            Dim vCFOP As String = ""
            SQL = " select distinct CFOP "
            SQL += " from #nfe (NOLOCK)"
            ' Looks for #nfe rows where either account came back NULL from RFDCFOP, together with
            ' an RFDCFOP test, and reports their CFOPs once each.
            SQL += " where ( #nfe.ContaContabilDebito is null or #nfe.ContaContabilCredito is null )"
            SQL += " and exists (select 1 from RFDCFOP c with (Nolock) "
            SQL += " where c.CFOP = #nfe.CFOP"
            SQL += " and c.ContaContabilDebito is null or c.ContaContabilCredito is null )"
            ' F100 rows are left out here because their accounts come from the box configuration;
            ' they are checked separately below.
            SQL += " and Produto <> 'F100'"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                vCFOP += vbCrLf + RS("CFOP").ToString().Trim()
            Loop
            RS.Close()

            'Buscar Registro E111
            'Buscar Conta Contábil na Aba E111 Ajustes da Apuração Outros Debitos 
            Dim vContasE111Deb As String = ""
            ' Lists C197 adjustment codes of the month that have no classification with both
            ' accounts. The left join means an adjustment with no
            ' TORROREXClassificacaoContabilE111 row at all has NULL accounts and is flagged by the
            ' ISNULL test below, the same as one with blank accounts.
            SQL = " Select  c.COD_AJ,c.OrigemTela "
            SQL += " from C197 c"
            SQL += " left join TORROREXClassificacaoContabilE111 e 	on e.COD_AJ_APUR =c.COD_AJ"
            SQL += "                                            and     e.OrigemTela = c.origemTela"
            SQL += "                                            and     e.CaixaEntrada = c.CaixaEntrada"
            SQL += "    where	c.Caixaentrada = " + Funcoes.aspas(CaixaEntrada)
            SQL += " and c.Ano = " + Funcoes.aspas(Ano)
            SQL += " and c.Mes = " + Funcoes.aspas(Mes)
            ' C197 codes are split on their fourth character: this query takes every code whose
            ' fourth character is not 1, and the next query takes those where it is 1.
            SQL += " and SUBSTRING(COD_AJ,4,1)<>'1'"
            ' Quais vão pular a Crítica
            SQL += " and COD_AJ not in ('SP90090104','SP90090278','SP90090105','SP90090106','RJ90980001')"
            SQL += " and c.OrigemTela not in ('27', '28')" '' - Saidas e Prestacoes para Zona Franca de Manaus - DIFAL (EC 87/15) - e 28 - ICMS devido por entradas com substituição tributária
            ' For boxes in RJ the origins 71, 72 and 112 are also skipped in this query.
            If CaixaEntradaUF = "RJ" Then
                SQL += " and c.OrigemTela not in ('71', '72', '112')"
            End If
            SQL += " 		and (isnull(ContaContabilCredito,'')='' or isnull(ContaContabilDebito,'')='')"
            ' Grouping lists each code and origin pair once, however many C197 rows share it.
            SQL += " Group by c.COD_AJ,c.OrigemTela"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                ' Each entry reads as the code, a space, a bar and the origin, for example code X
                ' with origin 10 prints as "X |10", matching the heading printed in the report.
                vContasE111Deb += vbCrLf + RS("COD_AJ").ToString().Trim() & Space(1) & "|" & RS("OrigemTela").ToString().Trim()
            Loop
            RS.Close()

            ' Second half of the C197 check for codes whose fourth character is 1; its results go
            ' into the same list, so both halves print under one heading.
            SQL = " Select  c.COD_AJ,c.OrigemTela "
            SQL += " from C197 c"
            SQL += " left join TORROREXClassificacaoContabilE111 e 	on e.COD_AJ_APUR =c.COD_AJ"
            SQL += "                                            and     e.OrigemTela = c.origemTela"
            SQL += "                                            and     e.CaixaEntrada = c.CaixaEntrada"
            SQL += "    where	c.Caixaentrada = " + Funcoes.aspas(CaixaEntrada)
            SQL += " and c.Ano = " + Funcoes.aspas(Ano)
            SQL += " and c.Mes = " + Funcoes.aspas(Mes)
            SQL += " and SUBSTRING(COD_AJ,4,1) = '1'"
            ' Quais vão pular a Crítica
            SQL += " and COD_AJ not in ('SP90090104','SP90090278','SP90090105','SP90090106')"
            SQL += " and c.OrigemTela not in ('27', '28')" '' - Saidas e Prestacoes para Zona Franca de Manaus - DIFAL (EC 87/15) - e 28 - ICMS devido por entradas com substituição tributária
            ' In this half the RJ exclusion covers origins 71 and 72 only.
            If CaixaEntradaUF = "RJ" Then
                SQL += " and c.OrigemTela not in ('71', '72')"
            End If
            SQL += " and (isnull(ContaContabilCredito,'')='' or isnull(ContaContabilDebito,'')='')"
            SQL += " Group by c.COD_AJ,c.OrigemTela"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                vContasE111Deb += vbCrLf + RS("COD_AJ").ToString().Trim() & Space(1) & "|" & RS("OrigemTela").ToString().Trim()
            Loop
            RS.Close()

            ' Buscar Registro E110
            'Buscar Conta Contábil na Aba E110 Ajustes da Apuração Outros Debitos 
            Dim vContasE110Deb As String = ""
            ' This is reported only when the period has debits. Because of the LEFT JOIN, a box
            ' with no TORROREXCaixaEntrada row also shows up: its accounts come back NULL and
            ' ISNULL turns them into ''. The credit, E210 and F100 checks below work the same way.
            SQL = " Select Caixaentrada "
            SQL += " from E110 e left join TORROREXCaixaEntrada cx with (Nolock) ON e.CaixaEntrada = cx.Identificacao "
            SQL += " where e.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
            SQL += " and    e.Ano = " + Funcoes.aspas(Ano)
            SQL += " and    e.Mes = " + Funcoes.aspas(Mes)
            ' A box is reported here only when the month has ICMS debits above zero, so missing
            ' debit accounts do not matter in a month without debits.
            SQL += " and    VL_TOT_DEBITOS > 0"
            SQL += " and	(isnull(ContaContabilDebitoICMSTotalDebitos,'')=''  or isnull(ContaContabilCreditoICMSTotalDebitos,'')='')"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                vContasE110Deb += vbCrLf + RS("CaixaEntrada").ToString().Trim()
            Loop
            RS.Close()

            Dim vContasE110Cred As String = ""
            ' Same check for the credit side, reported only when the month has ICMS credits above
            ' zero.
            SQL = " Select Caixaentrada "
            SQL += " from E110 e left join TORROREXCaixaEntrada cx with (Nolock) ON e.CaixaEntrada = cx.Identificacao "
            SQL += " where e.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
            SQL += " and    e.Ano = " + Funcoes.aspas(Ano)
            SQL += " and    e.Mes = " + Funcoes.aspas(Mes)
            SQL += " and    VL_TOT_CREDITOS > 0"
            SQL += " and	(isnull(ContaContabilDebitoICMSTotalCreditos,'')=''  or isnull(ContaContabilCreditoICMSTotalCreditos,'')='')"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                vContasE110Cred += vbCrLf + RS("CaixaEntrada").ToString().Trim()
            Loop
            RS.Close()

            'Buscar Registro E210
            'Buscar Conta Contábil do Registro E210 na aba ICMS de Caixa de Entrada
            Dim vContasE210Deb As String = ""
            ' ICMS ST check: reported only when the month has an ST retention above zero and the
            ' box lacks either ST debit account.
            SQL = " Select Caixaentrada "
            SQL += " from E210 e left join TORROREXCaixaEntrada cx with (Nolock) ON e.CaixaEntrada = cx.Identificacao "
            SQL += " where e.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
            SQL += " and    e.Ano = " + Funcoes.aspas(Ano)
            SQL += " and    e.Mes = " + Funcoes.aspas(Mes)
            SQL += " and    VL_RETENCAO_ST > 0"
            SQL += " and	(isnull(ContaContabilDebitoICMSSTTotalDebitos,'')=''  or isnull(ContaContabilCreditoICMSSTTotalDebitos,'')='')"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                vContasE210Deb += vbCrLf + RS("CaixaEntrada").ToString().Trim()
            Loop
            RS.Close()

            'F100
            Dim vContasF100 As String = ""
            ' Checks the box's F100 accounts when F100 holds lines with this exact description.
            ' The same literal text selects F100 lines in the M210, M610 and F100 PIS/COFINS
            ' inserts below, so all of them must use the same wording.
            SQL = " Select Caixaentrada "
            SQL += " from F100 e left join TORROREXCaixaEntrada cx with (Nolock) ON e.CaixaEntrada = cx.Identificacao "
            SQL += " where e.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
            SQL += " and    e.Ano = " + Funcoes.aspas(Ano)
            SQL += " and    e.Mes = " + Funcoes.aspas(Mes)
            SQL += " and    DESC_DOC_OPER = '*** despesas frt+seg+outda automatico ***'"
            SQL += " and	(isnull(ContaContabilDebitoICMSF100,'') = ''  or isnull(ContaContabilCreditoICMSF100,'') = '')"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                vContasF100 += vbCrLf + RS("CaixaEntrada").ToString().Trim()
            Loop
            RS.Close()

            ' Also reports boxes that have freight rows in #nfe with a missing account, adding to
            ' the same F100 list.
            SQL = " select distinct Caixaentrada "
            SQL += " from #nfe (NOLOCK)"
            SQL += " where (#nfe.ContaContabilDebito is null or #nfe.ContaContabilCredito is null)"
            SQL += " and exists (select 1 from RFDCFOP c with (Nolock) "
            SQL += " where c.CFOP = #nfe.CFOP"
            SQL += " and c.ContaContabilDebito is null or c.ContaContabilCredito is null )"
            SQL += " and Produto = 'F100'"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                vContasF100 += vbCrLf + RS("Caixaentrada").ToString().Trim()
            Loop
            RS.Close()

            'Buscar Registro E111
            'Buscar Conta Contábil de E111 na aba ICMS Territorial na Caixa de Entrada
            Dim vContasE111Deb2 As String = ""
            ' E111 adjustments are checked against the same classification table, matched on code,
            ' origin and box; unlike the C197 check, no codes or origins are skipped.
            SQL = " Select  c.COD_AJ_APUR,c.OrigemTela  "
            SQL += " from E111 c"
            SQL += " left join TORROREXClassificacaoContabilE111 e 	on e.COD_AJ_APUR =c.COD_AJ_APUR"
            SQL += "                                            and     e.OrigemTela = c.origemTela"
            SQL += "                                            and     e.CaixaEntrada = c.CaixaEntrada"
            SQL += "    where	c.Caixaentrada = " + Funcoes.aspas(CaixaEntrada)
            SQL += " and c.Ano = " + Funcoes.aspas(Ano)
            SQL += " and c.Mes = " + Funcoes.aspas(Mes)
            SQL += " 		and (isnull(ContaContabilCredito,'')='' or isnull(ContaContabilDebito,'')='')"
            SQL += " Group by c.COD_AJ_APUR,c.OrigemTela"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                vContasE111Deb2 += vbCrLf + RS("COD_AJ_APUR").ToString().Trim() & Space(1) & "|" & RS("OrigemTela").ToString().Trim()
            Loop
            RS.Close()

            Dim vListParticipanteInexistente As String = ""
            ' Participants referenced by a placeholder account but missing from the Participante
            ' table. Their placeholders can never be replaced, so the posting would keep the
            ' literal placeholder as its account.
            SQL = " select distinct Participante"
            SQL += " from	#nfe (NOLOCK)"
            SQL += " where	Participante <> '' "
            ' Either placeholder counts, because both are later resolved through the participant
            ' row.
            SQL += " and (ContaContabilDebito  in ('<CTA_PARTICIPANTE>', '<COD_PARTICIPANTE>')"
            SQL += "      OR 	ContaContabilCredito in ('<CTA_PARTICIPANTE>', '<COD_PARTICIPANTE>') )"
            SQL += " and	not exists (select 1 from Participante p with (Nolock)"
            SQL += " where	p.cnpjcpf = #nfe.participante )"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                vListParticipanteInexistente += vbCrLf + RS("Participante").ToString().Trim()
            Loop
            RS.Close()

            Dim vContasContabilInexistentesNoParticipante As String = ""
            ' Participants that exist but have a blank account. Only <CTA_PARTICIPANTE> needs that
            ' account; <COD_PARTICIPANTE> is replaced by the participant's own identifier, so it
            ' is not tested here.
            SQL = " select distinct Participante"
            SQL += " from	#nfe (NOLOCK)"
            SQL += " where	Participante <> '' "
            SQL += " and ( ContaContabilDebito	 = '<CTA_PARTICIPANTE>'	OR 	ContaContabilCredito = '<CTA_PARTICIPANTE>' )"
            SQL += " and	 exists (	select 1 from Participante p with (Nolock)"
            SQL += "  where	p.cnpjcpf = #nfe.participante"
            SQL += " and		isnull(p.ContaContabil,'') = '' )"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                vContasContabilInexistentesNoParticipante += vbCrLf + RS("Participante").ToString().Trim()
            Loop
            RS.Close()

            Dim vContasPISCOFINSICMSNaoCadastrada_NatBcCred As String = ""
            ' PIS credit bases from M105 must have an 'N' type PIS rule for their NAT_BC_CRED code
            ' with both accounts filled.
            SQL = "Select NAT_BC_CRED Codigo "
            SQL += "From M105 M	"
            SQL += "left join #ContaPISCOFINS c on c.codigo = m.nat_bc_cred "
            SQL += "and c.tipocodigo = 'N' "
            SQL += "and c.tipoimposto = 'P' "
            SQL += "Where m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "and Ano = " + Funcoes.aspas(Ano)
            SQL += "and Mes = " + Funcoes.aspas(Mes)
            ' With the left join, a code that has no rule at all shows NULL accounts and is
            ' reported the same way as one whose rule has a blank account.
            SQL += "and (isnull(c.ContaContabilCredito,'') ='' or isnull(c.contacontabilDebito,'')='')"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            RS = cmd.ExecuteReader
            Do While RS.Read
                vContasPISCOFINSICMSNaoCadastrada_NatBcCred += vbCrLf + RS("Codigo").ToString().Trim()
            Loop
            RS.Close()

            ' Same nature-of-credit check for COFINS bases in M505 against 'C' tax rules.
            Dim vContasPISCOFINSICMSNaoCadastrada_NatBcCred2 As String = ""
            SQL = "Select NAT_BC_CRED Codigo "
            SQL += "From M505 M	"
            SQL += "left join #ContaPISCOFINS c on c.codigo = m.nat_bc_cred "
            SQL += "and c.tipocodigo = 'N' "
            SQL += "and c.tipoimposto = 'C' "
            SQL += "Where m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "and Ano = " + Funcoes.aspas(Ano)
            SQL += "and Mes = " + Funcoes.aspas(Mes)
            SQL += "and (isnull(c.ContaContabilCredito,'') ='' or isnull(c.contacontabilDebito,'')='')"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                vContasPISCOFINSICMSNaoCadastrada_NatBcCred2 += vbCrLf + RS("Codigo").ToString().Trim()
            Loop
            RS.Close()

            Dim vContasPISCOFINSICMSNaoCadastrada_CodCont As String = ""
            ' PIS contributions in M210 must have a 'C' type rule matching both the contribution
            ' code and the rate; each gap prints as "code - rate".
            SQL = "Select COD_CONT Codigo, ALIQ_PIS Aliquota "
            SQL += "From M210 M	"
            SQL += "left join #ContaPISCOFINS c on	c.codigo = m.COD_CONT and c.Aliquota = m.ALIQ_PIS "
            SQL += "and c.tipocodigo = 'C' "
            SQL += "and c.tipoimposto = 'P' "
            SQL += "Where m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "and Ano = " + Funcoes.aspas(Ano)
            SQL += "and Mes = " + Funcoes.aspas(Mes)
            SQL += "and (isnull(c.ContaContabilCredito,'') ='' or isnull(c.contacontabilDebito,'')='')"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                vContasPISCOFINSICMSNaoCadastrada_CodCont += vbCrLf + RS("Codigo").ToString().Trim() + " - " + RS("Aliquota").ToString().Trim()
            Loop
            RS.Close()

            Dim vContasPISCOFINSICMSNaoCadastrada_CodCont2 As String = ""
            ' Same code-and-rate check for COFINS contributions in M610.
            SQL = "Select COD_CONT Codigo ,ALIQ_COFINS Aliquota "
            SQL += "From M610 M	"
            SQL += "left join #ContaPISCOFINS c  on	c.codigo = m.COD_CONT and c.Aliquota = m.ALIQ_COFINS "
            SQL += "and c.tipocodigo = 'C' "
            SQL += "and c.tipoimposto = 'C' "
            SQL += "Where m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "and Ano = " + Funcoes.aspas(Ano)
            SQL += "and Mes = " + Funcoes.aspas(Mes)
            SQL += "and (isnull(c.ContaContabilCredito,'') ='' or isnull(c.contacontabilDebito,'')='')"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                vContasPISCOFINSICMSNaoCadastrada_CodCont2 += vbCrLf + RS("Codigo").ToString().Trim() + " - " + RS("Aliquota").ToString().Trim()
            Loop
            RS.Close()

            Dim vContasPISCOFINSICMSNaoCadastrada_AliqCofins As String = ""
            ' COFINS addition adjustments in M500 need an 'A' type rule at the row's own rate.
            SQL = "Select ALIQ_COFINS Aliquota "
            SQL += "From M500 M	"
            SQL += "left join #ContaPISCOFINS c  on c.Aliquota = m.ALIQ_COFINS "
            SQL += "and c.tipocodigo = 'A' "
            SQL += "and c.tipoimposto = 'C' "
            SQL += "Where m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "and Ano = " + Funcoes.aspas(Ano)
            SQL += "and Mes = " + Funcoes.aspas(Mes)
            SQL += "and (isnull(c.ContaContabilCredito,'') ='' or isnull(c.contacontabilDebito,'')='')"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                vContasPISCOFINSICMSNaoCadastrada_AliqCofins += vbCrLf + RS("Aliquota").ToString().Trim()
            Loop
            RS.Close()

            ' This second query tests every M610 row of the month against one 'A' COFINS rule at
            ' the fixed rate 7.6 instead of the row's own rate. If that rule is missing, each M610
            ' row adds its own rate to the same list.
            SQL = "Select Aliq_Cofins Aliquota "
            SQL += "From M610 M	"
            SQL += "left join #ContaPISCOFINS c on	c.Aliquota = 7.6 "
            SQL += "and c.tipocodigo = 'A' "
            SQL += "and c.tipoimposto = 'C' "
            SQL += "Where m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "and Ano = " + Funcoes.aspas(Ano)
            SQL += "and Mes = " + Funcoes.aspas(Mes)
            SQL += "and (isnull(c.ContaContabilCredito,'') ='' or isnull(c.contacontabilDebito,'')='')"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                vContasPISCOFINSICMSNaoCadastrada_AliqCofins += vbCrLf + RS("Aliquota").ToString().Trim()
            Loop
            RS.Close()

            Dim vContasPISCOFINSICMSNaoCadastrada_AliqPis As String = ""
            ' PIS addition adjustments in M100 need an 'A' type PIS rule at the row's own rate.
            SQL = "Select Aliq_Pis Aliquota "
            SQL += "From M100 M	"
            SQL += "left join #ContaPISCOFINS c  on c.Aliquota = m.Aliq_Pis "
            SQL += "and c.tipocodigo = 'A' "
            SQL += "and c.tipoimposto = 'P' "
            SQL += "Where m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "and Ano = " + Funcoes.aspas(Ano)
            SQL += "and Mes = " + Funcoes.aspas(Mes)
            SQL += "and (isnull(c.ContaContabilCredito,'') ='' or isnull(c.contacontabilDebito,'')='')"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                vContasPISCOFINSICMSNaoCadastrada_AliqPis += vbCrLf + RS("Aliquota").ToString().Trim()
            Loop
            RS.Close()

            ' Like the M610 query above, every M110 row is tested against one 'A' PIS rule at the
            ' fixed rate 1.65, and any gap is added to the same PIS list.
            SQL = "Select Aliq_Pis Aliquota "
            SQL += "From M110 M	"
            SQL += "left join #ContaPISCOFINS c on c.Aliquota = 1.65 "
            SQL += "and c.tipocodigo = 'A' "
            SQL += "and c.tipoimposto = 'P' "
            SQL += "Where m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "and Ano = " + Funcoes.aspas(Ano)
            SQL += "and Mes = " + Funcoes.aspas(Mes)
            SQL += "and (isnull(c.ContaContabilCredito,'') ='' or isnull(c.contacontabilDebito,'')='')"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                vContasPISCOFINSICMSNaoCadastrada_AliqPis += vbCrLf + RS("Aliquota").ToString().Trim()
            Loop
            RS.Close()


            Dim vContasPISCOFINSICMSNaoCadastrada_AliqCofins2 As String = ""
            ' COFINS reduction adjustments in M500 need the 'R' type rule with code '01' at the
            ' row's rate; entries print with a "Codigo:01" suffix.
            SQL = "Select ALIQ_COFINS Aliquota "
            SQL += "From M500 M	"
            SQL += "left join #ContaPISCOFINS c  on	c.Aliquota = m.ALIQ_COFINS "
            SQL += "and c.tipocodigo = 'R' "
            SQL += "and c.tipoimposto = 'C' "
            SQL += "and c.Codigo = '01' "
            SQL += "Where m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "and Ano = " + Funcoes.aspas(Ano)
            SQL += "and Mes = " + Funcoes.aspas(Mes)
            SQL += "and (isnull(c.ContaContabilCredito,'') ='' or isnull(c.contacontabilDebito,'')='')"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                vContasPISCOFINSICMSNaoCadastrada_AliqCofins2 += vbCrLf + RS("Aliquota").ToString().Trim() + " Codigo:01 "
            Loop
            RS.Close()

            ' Reductions from M610 use the 'R' rule with code '02', with no rate condition, and
            ' are checked only for rows that have a reduction value above zero.
            SQL = "Select ALIQ_COFINS Aliquota "
            SQL += "From M610 M	"
            SQL += "left join #ContaPISCOFINS c on "
            SQL += "c.tipocodigo = 'R' "
            SQL += "and c.tipoimposto = 'C' "
            SQL += "and c.Codigo = '02' "
            SQL += "Where m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "and Ano = " + Funcoes.aspas(Ano)
            SQL += "and Mes = " + Funcoes.aspas(Mes)
            SQL += "and (isnull(c.ContaContabilCredito,'') ='' or isnull(c.contacontabilDebito,'')='') "
            SQL += "and isnull(VL_AJUS_REDUC,0) > 0 "
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                vContasPISCOFINSICMSNaoCadastrada_AliqCofins2 += vbCrLf + RS("Aliquota").ToString().Trim() + " Codigo: 02"
            Loop
            RS.Close()


            Dim vContasPISCOFINSICMSNaoCadastrada_AliqPis2 As String = ""
            ' PIS reduction mirror of the M500 check: M100 rows against the 'R' rule with code
            ' '01' at their rate.
            SQL = "Select Aliq_pis Aliquota "
            SQL += "From M100 M	"
            SQL += "left join #ContaPISCOFINS c  on	c.Aliquota = m.Aliq_pis "
            SQL += "and c.tipocodigo = 'R' "
            SQL += "and c.tipoimposto = 'P' "
            SQL += "and c.Codigo = '01' "
            SQL += "Where m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "and Ano = " + Funcoes.aspas(Ano)
            SQL += "and Mes = " + Funcoes.aspas(Mes)
            SQL += "and (isnull(c.ContaContabilCredito,'') ='' or isnull(c.contacontabilDebito,'')='')"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                vContasPISCOFINSICMSNaoCadastrada_AliqPis2 += vbCrLf + RS("Aliquota").ToString().Trim() + " Codigo: 01"
            Loop
            RS.Close()

            ' PIS mirror of the M610 reduction check: M210 rows with a reduction above zero need
            ' the 'R' rule with code '02'.
            SQL = "Select Aliq_Pis Aliquota "
            SQL += "From M210 M	"
            SQL += "left join #ContaPISCOFINS c on	"
            SQL += "c.tipocodigo = 'R' "
            SQL += "and c.tipoimposto = 'P' "
            SQL += "and c.Codigo = '02' "
            SQL += "Where m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "and Ano = " + Funcoes.aspas(Ano)
            SQL += "and Mes = " + Funcoes.aspas(Mes)
            SQL += "and (isnull(c.ContaContabilCredito,'') ='' or isnull(c.contacontabilDebito,'')='') "
            SQL += "and isnull(VL_AJUS_REDUC,0) > 0 "
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                vContasPISCOFINSICMSNaoCadastrada_AliqPis2 += vbCrLf + RS("Aliquota").ToString().Trim() + " Codigo: 02"
            Loop
            RS.Close()

            Dim vContasPISCOFINSICMSNaoCadastrada_NaCaixadeentrada As String = ""
            ' Flags any sibling box in #cxEntPisCofins that lacks one of the eight credit-discount
            ' accounts. Only NULL counts as missing here; an account holding an empty string
            ' passes this check.
            SQL = "Select Identificacao "
            SQL += "From #cxEntPisCofins "
            SQL += "where Identificacao in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += " and (ContaContabilDebitoPISCredDescApurPer is null  "
            SQL += "or ContaContabilCreditoPISCredDescApurPer is null "
            SQL += "or ContaContabilDebitoPISCredDescApurAnt is null "
            SQL += "or ContaContabilCreditoPISCredDescApurAnt is null "
            SQL += "or ContaContabilDebitoCOFINSCredDescApurPer is null "
            SQL += "or ContaContabilCreditoCOFINSCredDescApurPer is null "
            SQL += "or ContaContabilDebitoCOFINSCredDescApurAnt is null "
            SQL += "or ContaContabilCreditoCOFINSCredDescApurAnt is null)"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                vContasPISCOFINSICMSNaoCadastrada_NaCaixadeentrada += vbCrLf + RS("Identificacao").ToString().Trim()
            Loop
            RS.Close()

            ' Enters the report when any list has content. The last two lists are tested without
            ' Trim; since each entry begins with a line break, this only differs when a list holds
            ' nothing but blank values.
            If vCFOP.Trim.Length <> 0 Or vListParticipanteInexistente.Trim().Length <> 0 Or vContasContabilInexistentesNoParticipante.Trim().Length <> 0 Or vContasE111Deb.Trim().Length <> 0 _
                Or vContasE111Deb2.Trim().Length <> 0 Or vContasE110Deb.Trim().Length <> 0 Or vContasE110Cred.Trim().Length <> 0 Or vContasPISCOFINSICMSNaoCadastrada_NaCaixadeentrada.Trim().Length <> 0 _
                Or vContasPISCOFINSICMSNaoCadastrada_NatBcCred2.Trim().Length <> 0 Or vContasPISCOFINSICMSNaoCadastrada_CodCont2.Trim().Length <> 0 Or vContasPISCOFINSICMSNaoCadastrada_NatBcCred.Trim().Length <> 0 _
                Or vContasPISCOFINSICMSNaoCadastrada_CodCont.Trim().Length <> 0 Or vContasPISCOFINSICMSNaoCadastrada_AliqPis2.Trim.Length <> 0 Or vContasPISCOFINSICMSNaoCadastrada_AliqCofins2.Trim.Length <> 0 _
                Or vContasPISCOFINSICMSNaoCadastrada_AliqPis.Trim.Length <> 0 Or vContasPISCOFINSICMSNaoCadastrada_AliqCofins.Trim.Length <> 0 _
                Or vContasF100.Length <> 0 Or vContasE210Deb.Length <> 0 Then

                ' If neither optICMS nor optPisCofins is checked, nothing is reported and the
                ' export continues with whatever accounts were found.
                If optICMS.Checked Or optPisCofins.Checked Then

                    ' vInconsistente becomes true in every block that adds text, so a non-empty
                    ' report always means an inconsistency.
                    Dim vInconsistente As Boolean = False
                    Dim vNumeroCriticas As Integer = 0
                    Dim vTexto As String = ""

                    ' The ICMS section covers CFOPs, participants, C197, E110, F100, E111 and
                    ' E210; the PIS/COFINS section below covers the M-register and box checks.
                    If optICMS.Checked Then

                        If vCFOP.Trim.Length <> 0 Then
                            vNumeroCriticas += 1
                            vTexto += vbCrLf
                            ' Numbers run on across both sections, so for example two ICMS
                            ' problems and one PIS problem are numbered 1, 2 and 3.
                            vTexto += vbCrLf + vNumeroCriticas.ToString().Trim() + ". CFOPs Sem Conta Contabil a Débito e/ou Crédito"
                            vTexto += vbCrLf + "-------------------------------------------------"
                            vTexto += vCFOP
                            vTexto += vbCrLf + "-- fim CFOP"
                            vTexto += vbCrLf
                            vInconsistente = True
                        End If

                        If vListParticipanteInexistente.Trim.Length <> 0 Then
                            vNumeroCriticas += 1
                            vTexto += vbCrLf
                            vTexto += vbCrLf + vNumeroCriticas.ToString().Trim() + ". Participantes Inexistentes"
                            vTexto += vbCrLf + "-----------------------------"
                            vTexto += vListParticipanteInexistente
                            vTexto += vbCrLf + "-- fim Participantes Inexistentes"
                            vTexto += vbCrLf
                            vInconsistente = True
                        End If

                        If vContasContabilInexistentesNoParticipante.Trim.Length <> 0 Then
                            vNumeroCriticas += 1
                            vTexto += vbCrLf
                            vTexto += vbCrLf + vNumeroCriticas.ToString().Trim() + ". Conta Contabil Inexistentes nos Participantes"
                            vTexto += vbCrLf + "------------------------------------------"
                            vTexto += vContasContabilInexistentesNoParticipante
                            vTexto += vbCrLf + "-- fim Conta Contabil Inexistentes nos Participantes"
                            vTexto += vbCrLf
                            vInconsistente = True
                        End If

                        If vContasE111Deb.Trim.Length <> 0 Then
                            vNumeroCriticas += 1
                            vTexto += vbCrLf
                            vTexto += vbCrLf + vNumeroCriticas.ToString().Trim() + ". Conta Contabil Inexistentes Nos Parâmetros Contábeis C197"
                            vTexto += vbCrLf + "------------------------------------------"
                            ' This header line describes the "code |origin" layout of the entries
                            ' that follow.
                            vTexto += vbCrLf + "Cod. Ajuste| Origem Tela"
                            vTexto += vContasE111Deb
                            vTexto += vbCrLf + "-- fim Conta Contabil Inexistentes Nos Parâmetros Contábeis C197"
                            vTexto += vbCrLf
                            vInconsistente = True
                        End If

                        If vContasE110Deb.Trim.Length <> 0 Then
                            vNumeroCriticas += 1
                            vTexto += vbCrLf
                            vTexto += vbCrLf + vNumeroCriticas.ToString().Trim() + ". Conta Contabil Inexistentes Nos Parâmetros Contábeis ICMS, Filtro <Débitos>"
                            vTexto += vbCrLf + "------------------------------------------"
                            vTexto += vContasE110Deb
                            vTexto += vbCrLf + "-- fim Conta Contabil Inexistentes Nos Parâmetros Contábeis ICMS"
                            vTexto += vbCrLf
                            vInconsistente = True
                        End If

                        If vContasE110Cred.Trim.Length <> 0 Then
                            vNumeroCriticas += 1
                            vTexto += vbCrLf
                            vTexto += vbCrLf + vNumeroCriticas.ToString().Trim() + ". Conta Contabil Inexistentes Nos Parâmetros Contábeis ICMS, Filtro <Créditos>"
                            vTexto += vbCrLf + "------------------------------------------"
                            vTexto += vContasE110Cred
                            vTexto += vbCrLf + "-- fim Conta Contabil Inexistentes Nos Parâmetros Contábeis ICMS"
                            vTexto += vbCrLf
                            vInconsistente = True
                        End If

                        If vContasF100.Trim.Length <> 0 Then
                            vNumeroCriticas += 1
                            vTexto += vbCrLf
                            vTexto += vbCrLf + vNumeroCriticas.ToString().Trim() + ". Conta Contabil Inexistentes Nos Parâmetros Contábeis ICMS, Filtro <F100>"
                            vTexto += vbCrLf + "------------------------------------------"
                            vTexto += vContasF100
                            vTexto += vbCrLf + "-- fim Conta Contabil Inexistentes Nos Parâmetros Contábeis ICMS"
                            vTexto += vbCrLf
                            vInconsistente = True
                        End If

                        If vContasE111Deb2.Trim.Length <> 0 Then
                            vNumeroCriticas += 1
                            vTexto += vbCrLf
                            vTexto += vbCrLf + vNumeroCriticas.ToString().Trim() + ". Conta Contabil Inexistentes Nos Parâmetros Contábeis E111"
                            vTexto += vbCrLf + "------------------------------------------"
                            vTexto += vbCrLf + "Cod. Ajuste| Origem Tela"
                            vTexto += vContasE111Deb2
                            vTexto += vbCrLf + "-- fim Conta Contabil Inexistentes Nos Parâmetros Contábeis E111"
                            vTexto += vbCrLf
                            vInconsistente = True
                        End If

                        If vContasE210Deb.Trim.Length <> 0 Then
                            vNumeroCriticas += 1
                            vTexto += vbCrLf
                            vTexto += vbCrLf + vNumeroCriticas.ToString().Trim() + ". < ICMS ST Recolher >."
                            vTexto += vbCrLf + "-------------------------------------------------"
                            vTexto += vContasE210Deb
                            vTexto += vbCrLf + "-- fim ICMS ST Recolher."
                            vTexto += vbCrLf
                            vInconsistente = True
                        End If

                    End If

                    ' Each PIS/COFINS block follows the same layout: numbered title, separator,
                    ' entries and a closing marker.
                    If optPisCofins.Checked Then
                        If vContasPISCOFINSICMSNaoCadastrada_CodCont.Trim.Length <> 0 Then
                            vNumeroCriticas += 1
                            vTexto += vbCrLf
                            vTexto += vbCrLf + vNumeroCriticas.ToString().Trim() + ". Conta Contabil Parametros Contabeis de Pis, Filtro <Códigos de Contribuição>"
                            vTexto += vbCrLf + "------------------------------------------"
                            ' The code-and-rate lists get an extra caption line because each entry
                            ' holds two values.
                            vTexto += vbCrLf + "Codigo e Aliquota : "
                            vTexto += vContasPISCOFINSICMSNaoCadastrada_CodCont
                            vTexto += vbCrLf + "-- fim Conta Contabil Parametros Contabeis de Pis"
                            vTexto += vbCrLf
                            vInconsistente = True
                        End If

                        If vContasPISCOFINSICMSNaoCadastrada_NatBcCred.Trim.Length <> 0 Then
                            vNumeroCriticas += 1
                            vTexto += vbCrLf
                            vTexto += vbCrLf + vNumeroCriticas.ToString().Trim() + ". Conta Contabil Parametros Contabeis de Pis, Filtro <Natureza Base Credito>"
                            vTexto += vbCrLf + "------------------------------------------"
                            vTexto += vContasPISCOFINSICMSNaoCadastrada_NatBcCred
                            vTexto += vbCrLf + "-- fim Conta Contabil Parametros Contabeis de Pis"
                            vTexto += vbCrLf
                            vInconsistente = True
                        End If

                        If vContasPISCOFINSICMSNaoCadastrada_CodCont2.Trim.Length <> 0 Then
                            vNumeroCriticas += 1
                            vTexto += vbCrLf
                            vTexto += vbCrLf + vNumeroCriticas.ToString().Trim() + ". Conta Contabil Parametros Contabeis de COFINS, Filtro <Códigos de Contribuição>"
                            vTexto += vbCrLf + "------------------------------------------"
                            vTexto += vbCrLf + "Codigo e Aliquota : "
                            vTexto += vContasPISCOFINSICMSNaoCadastrada_CodCont2
                            vTexto += vbCrLf + "-- fim Conta Contabil Parametros Contabeis de COFINS"
                            vTexto += vbCrLf
                            vInconsistente = True
                        End If

                        If vContasPISCOFINSICMSNaoCadastrada_NatBcCred2.Trim.Length <> 0 Then
                            vNumeroCriticas += 1
                            vTexto += vbCrLf
                            vTexto += vbCrLf + vNumeroCriticas.ToString().Trim() + ". Conta Contabil Parametros Contabeis de COFINS, Filtro <Natureza Base Credito>"
                            vTexto += vbCrLf + "------------------------------------------"
                            vTexto += vContasPISCOFINSICMSNaoCadastrada_NatBcCred2
                            vTexto += vbCrLf + "-- fim Conta Contabil Parametros Contabeis de COFINS"
                            vTexto += vbCrLf
                            vInconsistente = True
                        End If

                        If vContasPISCOFINSICMSNaoCadastrada_NaCaixadeentrada.Trim.Length <> 0 Then
                            vNumeroCriticas += 1
                            vTexto += vbCrLf
                            vTexto += vbCrLf + vNumeroCriticas.ToString().Trim() + ". Conta Contabil na aba PIS/COFINS na Caixa de entrada"
                            vTexto += vbCrLf + "------------------------------------------"
                            vTexto += vContasPISCOFINSICMSNaoCadastrada_NaCaixadeentrada
                            vTexto += vbCrLf + "-- fim Conta Contabil na aba PIS/COFINS na Caixa de entrada"
                            vTexto += vbCrLf
                            vInconsistente = True
                        End If

                        If vContasPISCOFINSICMSNaoCadastrada_AliqPis.Trim.Length <> 0 Then
                            vNumeroCriticas += 1
                            vTexto += vbCrLf
                            vTexto += vbCrLf + vNumeroCriticas.ToString().Trim() + ". Conta Contabil Parametros Contabeis de Pis, Filtro <Ajustes de Acréscimo>"
                            vTexto += vbCrLf + "------------------------------------------"
                            vTexto += vContasPISCOFINSICMSNaoCadastrada_AliqPis
                            vTexto += vbCrLf + "-- fim Conta Contabil Parametros Contabeis de Pis"
                            vTexto += vbCrLf
                            vInconsistente = True
                        End If

                        If vContasPISCOFINSICMSNaoCadastrada_AliqCofins.Trim.Length <> 0 Then
                            vNumeroCriticas += 1
                            vTexto += vbCrLf
                            vTexto += vbCrLf + vNumeroCriticas.ToString().Trim() + ". Conta Contabil Parametros Contabeis de COFINS, Filtro <Ajustes de Acréscimo>"
                            vTexto += vbCrLf + "------------------------------------------"
                            vTexto += vContasPISCOFINSICMSNaoCadastrada_AliqCofins
                            vTexto += vbCrLf + "-- fim Conta Contabil Parametros Contabeis de Pis"
                            vTexto += vbCrLf
                            vInconsistente = True
                        End If

                        If vContasPISCOFINSICMSNaoCadastrada_AliqPis2.Trim.Length <> 0 Then
                            vNumeroCriticas += 1
                            vTexto += vbCrLf
                            vTexto += vbCrLf + vNumeroCriticas.ToString().Trim() + ". Conta Contabil Parametros Contabeis de Pis, Filtro <Ajustes de Redução>"
                            vTexto += vbCrLf + "------------------------------------------"
                            vTexto += vContasPISCOFINSICMSNaoCadastrada_AliqPis2
                            vTexto += vbCrLf + "-- fim Conta Contabil Parametros Contabeis de Pis"
                            vTexto += vbCrLf
                            vInconsistente = True
                        End If

                        If vContasPISCOFINSICMSNaoCadastrada_AliqCofins2.Trim.Length <> 0 Then
                            vNumeroCriticas += 1
                            vTexto += vbCrLf
                            vTexto += vbCrLf + vNumeroCriticas.ToString().Trim() + ". Conta Contabil Parametros Contabeis de COFINS, Filtro <Ajustes de Redução>"
                            vTexto += vbCrLf + "------------------------------------------"
                            vTexto += vContasPISCOFINSICMSNaoCadastrada_AliqCofins2
                            vTexto += vbCrLf + "-- fim Conta Contabil Parametros Contabeis de Pis"
                            vTexto += vbCrLf
                            vInconsistente = True
                        End If

                        If vContasPISCOFINSICMSNaoCadastrada_NatBcCred2.Trim.Length <> 0 Then
                            vNumeroCriticas += 1
                            vTexto += vbCrLf
                            vTexto += vbCrLf + vNumeroCriticas.ToString().Trim() + ". Conta Contabil Parametros Contabeis de COFINS, Filtro <Natureza Base Credito>"
                            vTexto += vbCrLf + "------------------------------------------"
                            vTexto += vContasPISCOFINSICMSNaoCadastrada_NatBcCred2
                            vTexto += vbCrLf + "-- fim Conta Contabil Parametros Contabeis de COFINS"
                            vTexto += vbCrLf
                            vInconsistente = True
                        End If

                        ' The ST retention gap is also listed in this section, so with both
                        ' options checked it appears once under each.
                        If vContasE210Deb.Trim.Length <> 0 Then
                            vNumeroCriticas += 1
                            vTexto += vbCrLf
                            vTexto += vbCrLf + vNumeroCriticas.ToString().Trim() + ". Conta Contabil Debito e/ou Crédito ICMSST Total Recolher, Filtro <Identificacao Recolher ST>"
                            vTexto += vbCrLf + "------------------------------------------"
                            vTexto += vContasE210Deb
                            vTexto += vbCrLf + "-- Conta Contabil Debito e/ou Crédito ICMSST Total Recolher"
                            vTexto += vbCrLf
                            vInconsistente = True
                        End If

                    End If

                    Dim vTitulo As String = ""
                    ' The report is written only when some block added text for the selected
                    ' options.
                    If vTexto.Trim.Length <> 0 Then

                        vTitulo += "ERROS DE CLASSIFICACAO CONTABIL"
                        vTitulo += vbCrLf + "==============================="
                        vTitulo += vTexto

                        ' The report goes into the same file that the text layout appends entries
                        ' to later, so on the historic server, where the run continues, the report
                        ' sits at the top of that file.
                        File.AppendAllText(vNomeArqTxt, vTitulo, System.Text.Encoding.UTF8)
                        If vInconsistente Then

                            ' On the historic server, signalled by "S", the run does not stop: the
                            ' report stays in the file and generation goes on. Elsewhere the
                            ' optional delivery is sent, the user is warned and the method leaves.
                            If MySettingsEstaServidorHistorico <> "S" Then
                                ' With TSPED set to "S", a delivery record tagged "INTC" is sent
                                ' for the box and period with a description of the error.
                                If TSPED = "S" Then
                                    Dim ProcessarMaloteTSPED As New TORROREXFuncoes.TSPEDMalote(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
                                    ProcessarMaloteTSPED.ProcessarMaloteEntrega(CaixaEntrada, Ano, Mes, "INTC", "Erros de Classificação Contábil (Contas Inexistentes)", MySettingsUsuarioLogin)
                                End If

                                MsgBox("Houve Erros de Classificação Contábil (Contas Inexistentes)" + vbCrLf + vbCrLf + "Verifique-as no Arquivo de Integração Gerado", MsgBoxStyle.Exclamation, "MENSAGEM")
                                ' This Exit Sub is inside the Try, so the Finally block still runs
                                ' and closes the connections.
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            End If

            ' Placeholder replacement starts only after all checks, because the participant checks
            ' above look for these placeholders. The match is by equality, so the account must be
            ' exactly the placeholder; rows whose participant is missing from Participante keep
            ' it.
            SQL = " Update #nfe Set "
            SQL += " ContaContabilDebito = replace(ContaContabilDebito,'<CTA_PARTICIPANTE>',p.ContaContabil)"
            SQL += " from Participante p with (NOLOCK)"
            SQL += " where p.cnpjcpf = #nfe.Participante"
            SQL += " and #nfe.ContaContabilDebito = '<CTA_PARTICIPANTE>'"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = " Update #nfe Set "
            SQL += " ContaContabilCredito = replace(ContaContabilCredito,'<CTA_PARTICIPANTE>',p.ContaContabil)"
            SQL += " from Participante p with (NOLOCK)"
            SQL += " where p.cnpjcpf = #nfe.Participante"
            SQL += " and #nfe.ContaContabilCredito = '<CTA_PARTICIPANTE>'"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Complements are matched with LIKE, so the placeholder may sit anywhere inside the
            ' text, for example "Compra <CTA_PARTICIPANTE>" becomes "Compra " followed by the
            ' participant's account.
            SQL = " Update #nfe Set "
            SQL += " ComplementoHistoricoPadrao	= replace(ComplementoHistoricoPadrao, '<CTA_PARTICIPANTE>', p.ContaContabil)"
            SQL += " from Participante p with (NOLOCK)"
            SQL += " where p.cnpjcpf = #nfe.Participante"
            SQL += " and #nfe.ComplementoHistoricoPadrao like '%<CTA_PARTICIPANTE>%'"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' The join already requires cnpjcpf to equal Participante, so this account simply
            ' becomes the participant's own identifier.
            SQL = " Update #nfe Set "
            SQL += " ContaContabilDebito = replace(ContaContabilDebito,'<COD_PARTICIPANTE>',p.cnpjcpf)"
            SQL += " from Participante p with (NOLOCK)"
            SQL += " where p.cnpjcpf = #nfe.Participante"
            SQL += " and #nfe.ContaContabilDebito = '<COD_PARTICIPANTE>'"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = " Update #nfe Set "
            SQL += " ContaContabilCredito = replace(ContaContabilCredito,'<COD_PARTICIPANTE>',p.cnpjcpf)"
            SQL += " from Participante p with (NOLOCK)"
            SQL += " where p.cnpjcpf = #nfe.Participante"
            SQL += " and #nfe.ContaContabilCredito = '<COD_PARTICIPANTE>'"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = " Update #nfe Set "
            SQL += " ComplementoHistoricoPadrao	= replace(ComplementoHistoricoPadrao, '<COD_PARTICIPANTE>', p.cnpjcpf)"
            SQL += " from Participante p with (NOLOCK)"
            SQL += " where p.cnpjcpf = #nfe.Participante"
            SQL += " and #nfe.ComplementoHistoricoPadrao like '%<COD_PARTICIPANTE>%'"
            ' The extra test keeps this replacement to rows that actually have a participant; rows
            ' without one are cleaned below.
            SQL += " and isnull(#nfe.Participante,'') <> '' "
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Puts the participant's company name into the complement wherever <RAZ_SOC> appears.
            SQL = " Update #nfe Set "
            SQL += " ComplementoHistoricoPadrao	= replace(ComplementoHistoricoPadrao, '<RAZ_SOC>', p.razaosocial)"
            SQL += " from Participante p with (NOLOCK)"
            SQL += " where p.cnpjcpf = #nfe.Participante"
            SQL += " and #nfe.ComplementoHistoricoPadrao like '%<RAZ_SOC>%'"
            SQL += " and isnull(#nfe.Participante,'') <> '' "
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            'Buscar COnta COntábil no Produto 
            SQL = " Update #nfe Set "
            ' Product placeholders take the account from Produtos, matched on the product code of
            ' the row; a row whose product is not found keeps the placeholder.
            SQL += " ContaContabilDebito = replace(ContaContabilDebito,'<CTA_PRODUTO>',p.ContaContabil)"
            SQL += " from Produtos p with (NOLOCK)"
            SQL += " where p.Produto = #nfe.produto"
            SQL += " and #nfe.ContaContabilDebito = '<CTA_PRODUTO>'"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = " Update #nfe Set "
            SQL += " ContaContabilCredito = replace(ContaContabilCredito,'<CTA_PRODUTO>',p.ContaContabil)"
            SQL += " from Produtos p with (NOLOCK)"
            SQL += " where p.Produto = #nfe.produto"
            SQL += " and #nfe.ContaContabilCredito = '<CTA_PRODUTO>'"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Para substituir os <NUMERO> no Historico Padrao
            SQL = " Update #nfe Set "
            ' Applies to every row now in #nfe, coupon and SAT numbers included. For example "NF
            ' <NUMERO>" with document 1234 becomes "NF <1234>", the brackets staying around the
            ' number. Rows inserted after this point are not touched.
            SQL += " ComplementoHistoricoPadrao	= replace(ComplementoHistoricoPadrao,'<NUMERO>', '<' + Convert(Varchar(20),NumeroDocumento) + '>')"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = " Update #nfe Set "
            ' Rows with no participant, such as coupon and SAT lines, have the participant
            ' placeholders removed, for example "Venda <RAZ_SOC>" becomes "Venda ". This runs
            ' after the replacements, which only touch rows with a participant.
            SQL += " ComplementoHistoricoPadrao	= replace(replace(replace(ComplementoHistoricoPadrao,'<RAZ_SOC>', ''),'<COD_PARTICIPANTE>',''),'<CTA_PARTICIPANTE>','')"
            SQL += " where Participante = '' "
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            'Buscar Informações no C195 para Observações (COD_OBS), para preencher o campo SimplesFaturamento
            SQL = " Update #nfe Set "
            ' Fills SimplesFaturamento with the observation text of the document; rows with no
            ' matching C195 entry keep the 250-character blank.
            SQL += " SimplesFaturamento = TXT_COMPL"
            SQL += " from C195 p with (NOLOCK)"
            SQL += " Where	p.Ano =" + Funcoes.aspas(Ano)
            SQL += " And	p.Mes =" + Funcoes.aspas(Mes)
            SQL += " And	p.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
            SQL += " And	p.COD_OBS IN ('006','110')"
            ' Matching is by document number and series, which only NF-e rows carry in Serie. If
            ' several observations match one row, SQL Server applies just one of them.
            SQL += " And	p.NUM_DOC = #nfe.NumeroDocumento"
            SQL += " And	p.SER = #nfe.Serie"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            lblStatus.Text = "Buscando dados da Apuração de ICMS..."
            Application.DoEvents()

            ' Apuração de ICMS
            SQL = " Insert #nfe( NroFabricacao,"
            SQL += "		 CFOP,"
            SQL += "		 NumeroDocumento,"
            SQL += "		 Serie,"
            SQL += "		 Participante,"
            SQL += "		 Produto,"
            SQL += "		 Valor,"
            SQL += "		 DataDocumento,"
            SQL += "		 ContaContabilDebito,"
            SQL += "		 ContaContabilCredito,"
            SQL += "		 CodigoHistoricoPadrao,"
            SQL += "		 ComplementoHistoricoPadrao,"
            SQL += "         CaixaEntrada) "

            ' Each ICMS ledger total becomes one posting with blank document fields and the
            ' accounts configured for the box. This column list puts Participante, Produto and
            ' Valor in a different order from the document inserts; because INSERT...SELECT pairs
            ' by position, the select must follow this list and aliases such as HistoricoPadrao
            ' are ignored.
            SQL += " SELECT  '' NroFabricacao,"
            SQL += "		''	CFOP,"
            SQL += "		''	NumeroDocumento,"
            SQL += "		''	Serie,"
            SQL += "		'' Participante,"
            SQL += "		''	Produto,"
            SQL += "		SUM(VL_TOT_DEBITOS) Valor,"
            ' EOMONTH returns the last day of the month of the given date, so Ano "2024" and Mes
            ' "02" date the posting 2024-02-29.
            SQL += "		 EOMONTH('" + Ano + "-" + Mes + "-01')  DataDocumento,"
            SQL += "		ContaContabilDebitoICMSTotalDebitos			ContaContabilDebito,"
            SQL += "		ContaContabilCreditoICMSTotalDebitos		ContaContabilCredito,"
            SQL += "		HistoricoICMSTotalDebitos					HistoricoPadrao,"
            SQL += "		ComplementoHistoricoPadraoICMSTotalDebitos  ComplementohistoricoPadrao,"
            SQL += "		e.CaixaEntrada  "

            SQL += " FROM E110 e with (Nolock) "
            SQL += " left join TORROREXCaixaEntrada cx with (Nolock) ON e.CaixaEntrada = cx.Identificacao  "
            SQL += " Where e.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
            SQL += " And	e.Mes =" + Funcoes.aspas(Mes)
            SQL += " And    e.Ano =" + Funcoes.aspas(Ano)
            ' Debit and credit totals are inserted even when the box has no accounts for them;
            ' such rows keep NULL accounts and are removed by the account filter when #final is
            ' built.
            SQL += " And    VL_TOT_DEBITOS > 0"
            SQL += " Group by cx.ContaContabilDebitoICMSTotalDebitos, cx.ContaContabilCreditoICMSTotalDebitos, e.CaixaEntrada, "
            SQL += " cx.HistoricoICMSTotalDebitos,  cx.ComplementoHistoricoPadraoICMSTotalDebitos  "
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = " Insert #nfe( NroFabricacao,"
            SQL += "			CFOP,"
            SQL += "			NumeroDocumento,"
            SQL += "			Serie,"
            SQL += "			Participante,"
            SQL += "			Produto,"
            SQL += "			Valor,"
            SQL += "			DataDocumento,"
            SQL += "			ContaContabilDebito,"
            SQL += "			ContaContabilCredito,"
            SQL += "			CodigoHistoricoPadrao,"
            SQL += "			ComplementoHistoricoPadrao,"
            SQL += "            CaixaEntrada) "
            SQL += "  SELECT    '',"
            SQL += "			'' CFOP,"
            SQL += "			'' NumeroDocumento,"
            SQL += "			'' Serie,"
            SQL += "			'' Participante,"
            SQL += "			'' Produto,"
            SQL += "			SUM(VL_TOT_CREDITOS) Valor,"
            SQL += "			 EOMONTH('" + Ano + "-" + Mes + "-01') DataDocumento,"
            SQL += "			ContaContabilDebitoICMSTotalCreditos		ContaContabilDebito,"
            SQL += "			ContaContabilCreditoICMSTotalCreditos		ContaContabilCredito,"
            SQL += "			HistoricoICMSTotalCreditos					HistoricoPadrao,"
            SQL += "			ComplementoHistoricoPadraoICMSTotalCreditos 	ComplementohistoricoPadrao,"
            SQL += "            CaixaEntrada = e.CaixaEntrada "
            SQL += " FROM E110 e with (Nolock) "
            SQL += " left join TORROREXCaixaEntrada cx with (Nolock) ON e.CaixaEntrada = cx.Identificacao  "
            SQL += " Where e.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
            SQL += " And	e.Mes =" + Funcoes.aspas(Mes)
            SQL += " And	e.Ano =" + Funcoes.aspas(Ano)
            SQL += " And    VL_TOT_CREDITOS   > 0 "
            SQL += " Group by e.CaixaEntrada, CX.ContaContabilDebitoICMSTotalCreditos, cx.ContaContabilCreditoICMSTotalCreditos, cx.HistoricoICMSTotalCreditos,  cx.ComplementoHistoricoPadraoICMSTotalCreditos"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = " Insert #nfe( NroFabricacao,"
            SQL += "		 CFOP,"
            SQL += "		 NumeroDocumento,"
            SQL += "  		 Serie,"
            SQL += "		 Participante,"
            SQL += "		 Produto,"
            SQL += "		 Valor,"
            SQL += "		 DataDocumento,"
            SQL += "		 ContaContabilDebito,"
            SQL += "		 ContaContabilCredito,"
            SQL += "		 CodigoHistoricoPadrao,"
            SQL += "		 ComplementoHistoricoPadrao,"
            SQL += "         CaixaEntrada) "
            SQL += " SELECT '' NroFabricacao,"
            SQL += "		''	CFOP,"
            SQL += "		''	NumeroDocumento,"
            SQL += "		''	Serie,"
            SQL += "		'' Participante,"
            SQL += "		''	Produto,"
            SQL += "		SUM(VL_ICMS_RECOLHER) Valor,"
            SQL += "		EOMONTH('" + Ano + "-" + Mes + "-01')        DataDocumento,"
            SQL += "		ContaContabilDebitoICMSTotalRecolher	     ContaContabilDebito,"
            SQL += "		ContaContabilCreditoICMSTotalRecolher        ContaContabilCredito,"
            SQL += "		HistoricoICMSTotalRecolher				     HistoricoPadrao,"
            SQL += "		ComplementoHistoricoPadraoICMSTotalRecolher  ComplementohistoricoPadrao,"
            SQL += "        CaixaEntrada = e.CaixaEntrada  "
            SQL += "		FROM E110 e with (Nolock) "
            SQL += " left join TORROREXCaixaEntrada cx with (Nolock) ON e.CaixaEntrada = cx.Identificacao  "
            SQL += "		Where e.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
            SQL += "		And	e.Mes =" + Funcoes.aspas(Mes)
            SQL += "		And	e.Ano = " + Funcoes.aspas(Ano)
            SQL += "		And  VL_ICMS_RECOLHER > 0 "
            ' The amount to pay is posted only when its debit account is configured, so a box
            ' without it adds nothing here.
            SQL += "        And  ISNULL(ContaContabilDebitoICMSTotalRecolher,'') <> '' "
            SQL += "		Group by cx.ContaContabilDebitoICMSTotalRecolher, cx.ContaContabilCreditoICMSTotalRecolher, e.CaixaEntrada, "
            SQL += "		cx.HistoricoICMSTotalRecolher,  cx.ComplementoHistoricoPadraoICMSTotalRecolher   "
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = " Insert #nfe(NroFabricacao,"
            SQL += "			 CFOP,"
            SQL += "			 NumeroDocumento,"
            SQL += "			 Serie,"
            SQL += "			 Participante,"
            SQL += "			 Produto,"
            SQL += "			 Valor,"
            SQL += "			 DataDocumento,"
            SQL += "			 ContaContabilDebito,"
            SQL += "			 ContaContabilCredito,"
            SQL += "			 CodigoHistoricoPadrao,"
            SQL += "			 ComplementoHistoricoPadrao,"
            SQL += "             CaixaEntrada) "
            SQL += " SELECT   '' NroFabricacao,"
            SQL += "	      '' CFOP,"
            SQL += "	      '' NumeroDocumento,"
            SQL += "	      '' Serie,"
            SQL += "	      '' Participante,"
            SQL += "	      '' Produto,"
            SQL += "	      SUM(VL_SLD_CREDOR_TRANSPORTAR) Valor,"
            SQL += "	       EOMONTH('" + Ano + "-" + Mes + "-01')   DataDocumento,"
            SQL += "	      ContaContabilDebitoICMSTotalCompensar      ContaContabilDebito,"
            SQL += "	      ContaContabilCreditoICMSTotalCompensar     ContaContabilCredito,"
            SQL += "	      HistoricoICMSTotalCompensar                HistoricoPadrao,"
            SQL += "	      ComplementoHistoricoPadraoICMSTotalCompensar ComplementohistoricoPadrao,"
            SQL += "          CaixaEntrada = e.CaixaEntrada"
            SQL += " FROM E110 e with (Nolock) "
            SQL += " left join TORROREXCaixaEntrada cx with (Nolock) ON e.CaixaEntrada = cx.Identificacao  "
            SQL += " where e.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
            SQL += " And	e.Mes =" + Funcoes.aspas(Mes)
            SQL += " And	e.Ano =" + Funcoes.aspas(Ano)
            ' The credit balance carried forward is posted only when its debit account is
            ' configured.
            SQL += " And   VL_SLD_CREDOR_TRANSPORTAR > 0 "
            SQL += " And   ISNULL(ContaContabilDebitoICMSTotalCompensar,'') <> '' "
            SQL += " Group by e.Caixaentrada, cx.ContaContabilDebitoICMSTotalCompensar, cx.ContaContabilCreditoICMSTotalCompensar, cx.HistoricoICMSTotalCompensar,  cx.ComplementoHistoricoPadraoICMSTotalCompensar"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            lblStatus.Text = "Buscando dados da Apuração de ICMS ST..."
            Application.DoEvents()

            ' Apuração de ICMS ST
            SQL = " Insert #nfe( NroFabricacao,"
            SQL += "			CFOP,"
            SQL += "			NumeroDocumento,"
            SQL += "			Serie,"
            SQL += "			Participante,"
            SQL += "			Produto,"
            SQL += "			Valor,"
            SQL += "			DataDocumento,"
            SQL += "			ContaContabilDebito,"
            SQL += "			ContaContabilCredito,"
            SQL += "			CodigoHistoricoPadrao,"
            SQL += "			ComplementoHistoricoPadrao,"
            SQL += "            CaixaEntrada) "
            ' The ST rows put the state of the E210 record in NroFabricacao. Since #Gerar and
            ' #final group on that column, totals for two states stay as two postings.
            SQL += "  SELECT    e.UF,"
            SQL += "			'' CFOP,"
            SQL += "			'' NumeroDocumento,"
            SQL += "			'' Serie,"
            SQL += "			'' Participante,"
            SQL += "			'' Produto,"
            ' Returns and other ST credits are added into one value; if either SUM is NULL because
            ' all its rows are NULL, the total is NULL.
            SQL += "			SUM(VL_DEVOLV_ST) + SUM(VL_OUT_CRED_ST) Valor,"
            SQL += "			 EOMONTH('" + Ano + "-" + Mes + "-01') DataDocumento,"
            SQL += "			ContaContabilDebitoICMSSTTotalCreditos		ContaContabilDebito,"
            SQL += "			ContaContabilCreditoICMSSTTotalCreditos		ContaContabilCredito,"
            SQL += "			HistoricoICMSSTTotalCreditos					HistoricoPadrao,"
            SQL += "			ComplementoHistoricoPadraoICMSSTTotalCreditos 	ComplementohistoricoPadrao,"
            SQL += "            e.CaixaEntrada"
            SQL += " FROM E210 e with (Nolock) "
            SQL += " left join TORROREXCaixaEntrada cx with (Nolock) ON e.CaixaEntrada = cx.Identificacao  "
            SQL += " Where e.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
            SQL += " And	e.Mes =" + Funcoes.aspas(Mes)
            SQL += " And	e.Ano =" + Funcoes.aspas(Ano)
            SQL += " And    (VL_DEVOLV_ST   > 0 or VL_OUT_CRED_ST > 0 )"
            SQL += " And  ISNULL(ContaContabilDebitoICMSSTTotalCreditos,'') <> '' "
            SQL += " Group by e.CaixaEntrada, e.UF,CX.ContaContabilDebitoICMSSTTotalCreditos, cx.ContaContabilCreditoICMSSTTotalCreditos, cx.HistoricoICMSSTTotalCreditos,  cx.ComplementoHistoricoPadraoICMSSTTotalCreditos"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = " Insert #nfe( NroFabricacao,"
            SQL += "			CFOP,"
            SQL += "			NumeroDocumento,"
            SQL += "			Serie,"
            SQL += "			Participante,"
            SQL += "			Produto,"
            SQL += "			Valor,"
            SQL += "			DataDocumento,"
            SQL += "			ContaContabilDebito,"
            SQL += "			ContaContabilCredito,"
            SQL += "			CodigoHistoricoPadrao,"
            SQL += "			ComplementoHistoricoPadrao,"
            SQL += "            CaixaEntrada) "
            SQL += "  SELECT    e.UF,"
            SQL += "			'' CFOP,"
            SQL += "			'' NumeroDocumento,"
            SQL += "			'' Serie,"
            SQL += "			'' Participante,"
            SQL += "			'' Produto,"
            ' ST retention total, posted only when its debit account is configured.
            SQL += "			SUM(VL_RETENCAO_ST) Valor,"
            SQL += "			 EOMONTH('" + Ano + "-" + Mes + "-01') DataDocumento,"
            SQL += "			ContaContabilDebitoICMSSTTotalDebitos		ContaContabilDebito,"
            SQL += "			ContaContabilCreditoICMSSTTotalDebitos		ContaContabilCredito,"
            SQL += "			HistoricoICMSSTTotalDebitos					HistoricoPadrao,"
            SQL += "			ComplementoHistoricoPadraoICMSSTTotalDebitos 	ComplementohistoricoPadrao,"
            SQL += "            CaixaEntrada = e.CaixaEntrada"
            SQL += " FROM E210 e with (Nolock) "
            SQL += " left join TORROREXCaixaEntrada cx with (Nolock) ON e.CaixaEntrada = cx.Identificacao  "
            SQL += " Where e.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
            SQL += " And	e.Mes =" + Funcoes.aspas(Mes)
            SQL += " And	e.Ano =" + Funcoes.aspas(Ano)
            SQL += " And    VL_RETENCAO_ST   > 0 "
            SQL += " And  ISNULL(ContaContabilDebitoICMSSTTotalDebitos,'') <> '' "
            SQL += " Group by e.CaixaEntrada, e.UF,CX.ContaContabilDebitoICMSSTTotalDebitos, cx.ContaContabilCreditoICMSSTTotalDebitos, cx.HistoricoICMSSTTotalDebitos,  cx.ComplementoHistoricoPadraoICMSSTTotalDebitos"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = " Insert #nfe(NroFabricacao,"
            SQL += "			 CFOP,"
            SQL += "			 NumeroDocumento,"
            SQL += "			 Serie,"
            SQL += "			 Participante,"
            SQL += "			 Produto,"
            SQL += "			 Valor,"
            SQL += "			 DataDocumento,"
            SQL += "			 ContaContabilDebito,"
            SQL += "			 ContaContabilCredito,"
            SQL += "			 CodigoHistoricoPadrao,"
            SQL += "			 ComplementoHistoricoPadrao,"
            SQL += "             CaixaEntrada) "
            SQL += " SELECT   e.UF,"
            SQL += "	      '' CFOP,"
            SQL += "	      '' NumeroDocumento,"
            SQL += "	      '' Serie,"
            SQL += "	      '' Participante,"
            SQL += "	      '' Produto,"
            ' ST credit balance carried forward, under the same rule.
            SQL += "	      SUM(VL_SLD_CRED_ST_TRANSPORTAR) Valor,"
            SQL += "	       EOMONTH('" + Ano + "-" + Mes + "-01')   DataDocumento,"
            SQL += "	      ContaContabilDebitoICMSSTTotalCompensar      ContaContabilDebito,"
            SQL += "	      ContaContabilCreditoICMSSTTotalCompensar     ContaContabilCredito,"
            SQL += "	      HistoricoICMSSTTotalCompensar                HistoricoPadrao,"
            SQL += "	      ComplementoHistoricoPadraoICMSSTTotalCompensar ComplementohistoricoPadrao,"
            SQL += "          CaixaEntrada = e.CaixaEntrada"
            SQL += " FROM E210 e with (Nolock) "
            SQL += " left join TORROREXCaixaEntrada cx with (Nolock) ON e.CaixaEntrada = cx.Identificacao  "
            SQL += " where e.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
            SQL += " And	e.Mes =" + Funcoes.aspas(Mes)
            SQL += " And	e.Ano =" + Funcoes.aspas(Ano)
            SQL += " And   VL_SLD_CRED_ST_TRANSPORTAR > 0 "
            SQL += " And    ISNULL(ContaContabilDebitoICMSSTTotalCompensar,'') <> '' "
            SQL += " Group by e.CaixaEntrada, e.UF, cx.ContaContabilDebitoICMSSTTotalCompensar, cx.ContaContabilCreditoICMSSTTotalCompensar, cx.HistoricoICMSSTTotalCompensar,  cx.ComplementoHistoricoPadraoICMSSTTotalCompensar"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            lblStatus.Text = "Buscando dados da Apuração de IPI..."
            Application.DoEvents()

            ' Apuração de IPI
            SQL = " Insert #nfe( NroFabricacao,"
            SQL += "		 CFOP,"
            SQL += "		 NumeroDocumento,"
            SQL += "		 Serie,"
            SQL += "		 Participante,"
            SQL += "		 Produto,"
            SQL += "		 Valor,"
            SQL += "		 DataDocumento,"
            SQL += "		 ContaContabilDebito,"
            SQL += "		 ContaContabilCredito,"
            SQL += "		 CodigoHistoricoPadrao,"
            SQL += "		 ComplementoHistoricoPadrao,"
            SQL += "         CaixaEntrada) "

            SQL += " SELECT  '' NroFabricacao,"
            SQL += "		''	CFOP,"
            SQL += "		''	NumeroDocumento,"
            SQL += "		''	Serie,"
            SQL += "		'' Participante,"
            SQL += "		''	Produto,"
            ' IPI ledger totals from E520 follow the same pattern as ICMS: debits, credits,
            ' balance to pay and balance to carry, each needing its debit account.
            SQL += "		SUM(VL_DEB_IPI) Valor,"
            SQL += "		 EOMONTH('" + Ano + "-" + Mes + "-01')      DataDocumento,"
            SQL += "		ContaContabilDebitoIPITotalDebitos			ContaContabilDebito,"
            SQL += "		ContaContabilCreditoIPITotalDebitos		    ContaContabilCredito,"
            SQL += "		HistoricoIPITotalDebitos					HistoricoPadrao,"
            SQL += "		ComplementoHistoricoPadraoIPITotalDebitos   ComplementohistoricoPadrao,"
            SQL += "		e.CaixaEntrada  "

            SQL += " FROM E520 e with (Nolock) "
            SQL += " left join TORROREXCaixaEntrada cx with (Nolock) ON e.CaixaEntrada = cx.Identificacao  "
            SQL += " Where  e.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
            SQL += " And	e.Mes =" + Funcoes.aspas(Mes)
            SQL += " And    e.Ano =" + Funcoes.aspas(Ano)
            SQL += " And    VL_DEB_IPI > 0"
            SQL += " And    ISNULL(ContaContabilDebitoIPITotalDebitos,'') <> '' "
            SQL += " Group by cx.ContaContabilDebitoIPITotalDebitos, cx.ContaContabilCreditoIPITotalDebitos, e.CaixaEntrada, "
            SQL += " cx.HistoricoIPITotalDebitos,  cx.ComplementoHistoricoPadraoIPITotalDebitos  "
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = " Insert #nfe( NroFabricacao,"
            SQL += "			CFOP,"
            SQL += "			NumeroDocumento,"
            SQL += "			Serie,"
            SQL += "			Participante,"
            SQL += "			Produto,"
            SQL += "			Valor,"
            SQL += "			DataDocumento,"
            SQL += "			ContaContabilDebito,"
            SQL += "			ContaContabilCredito,"
            SQL += "			CodigoHistoricoPadrao,"
            SQL += "			ComplementoHistoricoPadrao,"
            SQL += "            CaixaEntrada) "
            SQL += "  SELECT    '',"
            SQL += "			'' CFOP,"
            SQL += "			'' NumeroDocumento,"
            SQL += "			'' Serie,"
            SQL += "			'' Participante,"
            SQL += "			'' Produto,"
            SQL += "			SUM(VL_CRED_IPI) Valor,"
            SQL += "			 EOMONTH('" + Ano + "-" + Mes + "-01')      DataDocumento,"
            SQL += "			ContaContabilDebitoIPITotalCreditos		    ContaContabilDebito,"
            SQL += "			ContaContabilCreditoIPITotalCreditos		ContaContabilCredito,"
            SQL += "			HistoricoIPITotalCreditos					HistoricoPadrao,"
            SQL += "			ComplementoHistoricoPadraoIPITotalCreditos 	ComplementohistoricoPadrao,"
            SQL += "            CaixaEntrada = e.CaixaEntrada "
            SQL += " FROM E520 e with (Nolock) "
            SQL += " left join TORROREXCaixaEntrada cx with (Nolock) ON e.CaixaEntrada = cx.Identificacao  "
            SQL += " Where  e.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
            SQL += " And	e.Mes =" + Funcoes.aspas(Mes)
            SQL += " And	e.Ano =" + Funcoes.aspas(Ano)
            SQL += " And    VL_CRED_IPI > 0 "
            SQL += " And    ISNULL(ContaContabilDebitoIPITotalCreditos,'') <> '' "
            SQL += " Group by e.CaixaEntrada, CX.ContaContabilDebitoIPITotalCreditos, cx.ContaContabilCreditoIPITotalCreditos, cx.HistoricoIPITotalCreditos,  cx.ComplementoHistoricoPadraoIPITotalCreditos"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = " Insert #nfe( NroFabricacao,"
            SQL += "		 CFOP,"
            SQL += "		 NumeroDocumento,"
            SQL += "  		 Serie,"
            SQL += "		 Participante,"
            SQL += "		 Produto,"
            SQL += "		 Valor,"
            SQL += "		 DataDocumento,"
            SQL += "		 ContaContabilDebito,"
            SQL += "		 ContaContabilCredito,"
            SQL += "		 CodigoHistoricoPadrao,"
            SQL += "		 ComplementoHistoricoPadrao,"
            SQL += "         CaixaEntrada) "
            SQL += " SELECT '' NroFabricacao,"
            SQL += "		''	CFOP,"
            SQL += "		''	NumeroDocumento,"
            SQL += "		''	Serie,"
            SQL += "		'' Participante,"
            SQL += "		''	Produto,"
            SQL += "		SUM(VL_SD_IPI) Valor,"
            SQL += "		EOMONTH('" + Ano + "-" + Mes + "-01')       DataDocumento,"
            SQL += "		ContaContabilDebitoIPITotalRecolher	        ContaContabilDebito,"
            SQL += "		ContaContabilCreditoIPITotalRecolher        ContaContabilCredito,"
            SQL += "		HistoricoIPITotalRecolher				    HistoricoPadrao,"
            SQL += "		ComplementoHistoricoPadraoIPITotalRecolher  ComplementohistoricoPadrao,"
            SQL += "        CaixaEntrada = e.CaixaEntrada  "
            SQL += " FROM E520 e with (Nolock) "
            SQL += " left join TORROREXCaixaEntrada cx with (Nolock) ON e.CaixaEntrada = cx.Identificacao  "
            SQL += " Where  e.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
            SQL += " And	e.Mes =" + Funcoes.aspas(Mes)
            SQL += " And	e.Ano = " + Funcoes.aspas(Ano)
            SQL += " And    VL_SD_IPI > 0 "
            SQL += " And    ISNULL(ContaContabilDebitoIPITotalRecolher,'') <> '' "
            SQL += " Group by cx.ContaContabilDebitoIPITotalRecolher, cx.ContaContabilCreditoIPITotalRecolher, e.CaixaEntrada, "
            SQL += " cx.HistoricoIPITotalRecolher,  cx.ComplementoHistoricoPadraoIPITotalRecolher   "
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = " Insert #nfe(NroFabricacao,"
            SQL += "			 CFOP,"
            SQL += "			 NumeroDocumento,"
            SQL += "			 Serie,"
            SQL += "			 Participante,"
            SQL += "			 Produto,"
            SQL += "			 Valor,"
            SQL += "			 DataDocumento,"
            SQL += "			 ContaContabilDebito,"
            SQL += "			 ContaContabilCredito,"
            SQL += "			 CodigoHistoricoPadrao,"
            SQL += "			 ComplementoHistoricoPadrao,"
            SQL += "             CaixaEntrada) "
            SQL += " SELECT   '' NroFabricacao,"
            SQL += "	      '' CFOP,"
            SQL += "	      '' NumeroDocumento,"
            SQL += "	      '' Serie,"
            SQL += "	      '' Participante,"
            SQL += "	      '' Produto,"
            SQL += "	      SUM(VL_SC_IPI) Valor,"
            SQL += "	       EOMONTH('" + Ano + "-" + Mes + "-01')    DataDocumento,"
            SQL += "	      ContaContabilDebitoIPITotalCompensar      ContaContabilDebito,"
            SQL += "	      ContaContabilCreditoIPITotalCompensar     ContaContabilCredito,"
            SQL += "	      HistoricoIPITotalCompensar                HistoricoPadrao,"
            SQL += "	      ComplementoHistoricoPadraoIPITotalCompensar ComplementohistoricoPadrao,"
            SQL += "          CaixaEntrada = e.CaixaEntrada"
            SQL += " FROM E520 e with (Nolock) "
            SQL += " left join TORROREXCaixaEntrada cx with (Nolock) ON e.CaixaEntrada = cx.Identificacao  "
            SQL += " where  e.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
            SQL += " And	e.Mes =" + Funcoes.aspas(Mes)
            SQL += " And	e.Ano =" + Funcoes.aspas(Ano)
            SQL += " And    VL_SC_IPI > 0 "
            SQL += " And    ISNULL(ContaContabilDebitoIPITotalCompensar,'') <> '' "
            SQL += " Group by e.Caixaentrada, cx.ContaContabilDebitoIPITotalCompensar, cx.ContaContabilCreditoIPITotalCompensar, cx.HistoricoIPITotalCompensar,  cx.ComplementoHistoricoPadraoIPITotalCompensar"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Buscar ContaContabil do Debito no Ajuste do C197 no Registro E111
            SQL = " Insert #nfe(NroFabricacao,"
            SQL += "			 CFOP,"
            SQL += "			 NumeroDocumento,"
            SQL += "			 Serie,"
            SQL += "			 Participante,"
            SQL += "			 Produto,"
            SQL += "			 Valor,"
            SQL += "			 DataDocumento,"
            SQL += "			 ContaContabilDebito,"
            SQL += "			 ContaContabilCredito,"
            SQL += "			 CodigoHistoricoPadrao,"
            SQL += "			 ComplementoHistoricoPadrao,"
            SQL += "             CaixaEntrada) "
            ' Each E111 adjustment is posted on its own with its own amount and description. The
            ' left join is filtered on E111's year and month, so only classifications with an E111
            ' row in the period produce postings.
            SQL += " Select      '' NroFabricacao,"
            SQL += "			 '' CFOP,"
            SQL += "			 '' NumeroDocumento,"
            SQL += "			 '' Serie,"
            SQL += "			 '' Participante,"
            SQL += "			 '' Produto,"
            SQL += "			 VL_AJ_APUR  Valor,"
            SQL += "			 EOMONTH('" + Ano + "-" + Mes + "-01') DataDocumento,"
            SQL += "			 ContaContabilDebito,"
            SQL += "			 ContaContabilCredito,"
            SQL += "			 Historico,"
            SQL += "			 DESCR_COMPL_AJ,"
            SQL += "            CaixaEntrada =  e.CaixaEntrada"
            SQL += " FROM TORROREXClassificacaoContabilE111 c with (Nolock)"
            SQL += " left join E111 e with (Nolock) ON c.COD_AJ_APUR = e.COD_AJ_APUR and c.origemtela = e.origemtela and c.caixaentrada = e.CaixaEntrada"
            SQL += " Where c.CaixaEntrada =  " + Funcoes.aspas(CaixaEntrada)
            SQL += " And   e.Ano = " + Funcoes.aspas(Ano)
            SQL += " And   e.Mes = " + Funcoes.aspas(Mes)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            'Buscar Registro C197
            'Buscar Codigo Contábil do ICMS Beneficioamento de Mercadorias Campo Conta Contábil Presumido.
            SQL = " Insert #nfe(NroFabricacao, "
            SQL += "			 CFOP, "
            SQL += "			 NumeroDocumento, "
            SQL += "			 Serie, "
            SQL += "			 Participante, "
            SQL += "			 Produto, "
            SQL += "			 Valor, "
            SQL += "			 DataDocumento, "
            SQL += "			 ContaContabilDebito, "
            SQL += "			 ContaContabilCredito, "
            SQL += "			 CodigoHistoricoPadrao, "
            SQL += "			 ComplementoHistoricoPadrao, "
            SQL += "             CaixaEntrada) "
            SQL += " Select      '' NroFabricacao, "
            SQL += "			 '' CFOP, "
            SQL += "			 '' NumeroDocumento, "
            SQL += "			 '' Serie, "
            SQL += "			 '' Participante, "
            SQL += "			 '' Produto, "
            ' C197 amounts are summed per code, origin, description and classification.
            SQL += "		sum(VL_icms) Valor, "
            ' Whatever day the first two characters of Func_Ultimo_Dia_Mes supply, EOMONTH still
            ' returns the month's last day, as long as the string forms a valid date.
            SQL += "        EOMONTH('" + Ano + "-" + Mes + "-" + Mid(Func_Ultimo_Dia_Mes(Ano, Mes), 1, 2) + "') as DataDocumento, "
            SQL += "		e.ContaContabilDebito ContaContabilDebito, "
            SQL += "        e.ContaContabilCredito ContaContabilCredito, "
            SQL += "		e.Historico CodigoHistoricoPadrao, "
            SQL += "		DESCR_COMPL_AJ ComplementoHistoricoPadrao, "
            SQL += "         CaixaEntrada = c.CaixaEntrada "
            SQL += "from C197 c "
            ' No account test here; codes without a classification get NULL accounts and are
            ' dropped when #final is built, after the check above has listed them.
            SQL += "left join TORROREXClassificacaoContabilE111 e 	on e.COD_AJ_APUR =c.COD_AJ "
            SQL += "				    and     e.OrigemTela = c.origemTela "
            SQL += "				    and     e.CaixaEntrada = c.CaixaEntrada "
            SQL += "	where	c.Caixaentrada = " + Funcoes.aspas(CaixaEntrada)
            SQL += "			and c.Ano = " + Funcoes.aspas(Ano)
            SQL += "			and c.Mes = " + Funcoes.aspas(Mes)
            SQL += "			and SUBSTRING(COD_AJ,4,1)<>'1'"
            ' Quais vão pular a Crítica
            SQL += "            and COD_AJ not in ('SP90090104','SP90090278','SP90090105','SP90090106')"
            SQL += "            and c.OrigemTela not in ('27', '28')" '' - Saidas e Prestacoes para Zona Franca de Manaus - DIFAL (EC 87/15) - e 28 - ICMS devido por entradas com substituição tributária
            ' For RJ boxes origins 71 and 72 are skipped, the same exclusion the second C197 check
            ' uses.
            If CaixaEntradaUF = "RJ" Then
                SQL += "        and c.OrigemTela not in ('71', '72')"
            End If
            SQL += "    group by COD_AJ,DESCR_COMPL_AJ,c.OrigemTela,e.ContaContabilDebito,e.ContaContabilCredito,e.Historico,c.CaixaEntrada"

            lblStatus.Text = "Buscando dados do C197..."
            Application.DoEvents()

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            'Buscar Registro C197
            'Buscar Codigo Contábil do ICMS Beneficioamento de Mercadorias Campo Conta Contábil Presumido.
            SQL = " Insert #nfe(NroFabricacao, "
            SQL += "			 CFOP, "
            SQL += "			 NumeroDocumento, "
            SQL += "			 Serie, "
            SQL += "			 Participante, "
            SQL += "			 Produto, "
            SQL += "			 Valor, "
            SQL += "			 DataDocumento, "
            SQL += "			 ContaContabilDebito, "
            SQL += "			 ContaContabilCredito, "
            SQL += "			 CodigoHistoricoPadrao, "
            SQL += "			 ComplementoHistoricoPadrao, "
            SQL += "             CaixaEntrada) "
            SQL += " Select      '' NroFabricacao, "
            SQL += "			 '' CFOP, "
            SQL += "			 '' NumeroDocumento, "
            SQL += "			 '' Serie, "
            SQL += "			 '' Participante, "
            SQL += "			 '' Produto, "
            SQL += "		sum(VL_icms) Valor, "
            SQL += "        EOMONTH('" + Ano + "-" + Mes + "-" + Mid(Func_Ultimo_Dia_Mes(Ano, Mes), 1, 2) + "') as DataDocumento, "
            SQL += "		e.ContaContabilDebito ContaContabilDebito, "
            SQL += "        e.ContaContabilCredito ContaContabilCredito, "
            SQL += "		e.Historico CodigoHistoricoPadrao, "
            SQL += "		DESCR_COMPL_AJ ComplementoHistoricoPadrao,"
            SQL += "        CaixaEntrada = c.CaixaEntrada "
            SQL += "from C197 c "
            SQL += "left join TORROREXClassificacaoContabilE111 e 	on e.COD_AJ_APUR =c.COD_AJ "
            SQL += "				    and     e.OrigemTela = c.origemTela "
            SQL += "				    and     e.CaixaEntrada = c.CaixaEntrada "
            SQL += "	where	c.Caixaentrada = " + Funcoes.aspas(CaixaEntrada)
            SQL += "			and c.Ano = " + Funcoes.aspas(Ano)
            SQL += "			and c.Mes = " + Funcoes.aspas(Mes)
            ' Second C197 insert, for codes whose fourth character is 1; otherwise it matches the
            ' query above.
            SQL += "			and SUBSTRING(COD_AJ,4,1) = '1'"
            ' Quais vão pular a Crítica
            SQL += "            and COD_AJ not in ('SP90090104','SP90090278','SP90090105','SP90090106')"
            SQL += "            and  c.OrigemTela not in ('27', '28')" '' - Saidas e Prestacoes para Zona Franca de Manaus - DIFAL (EC 87/15) - e 28 - ICMS devido por entradas com substituição tributária
            If CaixaEntradaUF = "RJ" Then
                SQL += "        and c.OrigemTela not in ('71', '72')"
            End If
            SQL += "    group by COD_AJ,DESCR_COMPL_AJ,c.OrigemTela,e.ContaContabilDebito,e.ContaContabilCredito,e.Historico,c.CaixaEntrada"

            lblStatus.Text = "Buscando dados do C197..."
            Application.DoEvents()

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            'Pis e Cofins
            DB2.ConnectionString = ConnectionString
            cmd2.Connection = DB2
            cmd2.CommandTimeout = 0
            If DB2.State = ConnectionState.Closed Then
                DB2.Open()
            End If


            ' SELECT INTO with a condition that is never true copies the column layout of #nfe
            ' into #nfePis without copying any row.
            SQL = "Select  NroFabricacao,"
            SQL += "        DataDocumento, "
            SQL += "		ContaContabilDebito, "
            SQL += "		ContaContabilCredito, "
            SQL += "		Valor, "
            SQL += "		CodigoHistoricoPadrao, "
            SQL += "		ComplementoHistoricoPadrao "
            SQL += "Into #nfePis "
            SQL += "From #nfe "
            SQL += "Where 1=2 "
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "Insert #nfePis( "
            SQL += "            NroFabricacao,"
            SQL += "            DataDocumento,"
            SQL += "            ContaContabilDebito,"
            SQL += "            ContaContabilCredito,"
            SQL += "            Valor,"
            SQL += "            CodigoHistoricoPadrao,"
            SQL += "            ComplementoHistoricoPadrao) "
            SQL += "Select "
            SQL += "            NroFabricacao           = '',"
            ' PIS postings carry no device number and are dated at month end.
            SQL += "			EOMONTH('" + Ano + "-" + Mes + "-" + Mid(Func_Ultimo_Dia_Mes(Ano, Mes), 1, 2) + "') as DataDocumento,"
            SQL += "            ContaContabilDebito		as ContaDebito, "
            SQL += "            COntaCOntabilCredito	as ContaCredito, "
            SQL += "            ValorImposto			as Valor, "
            SQL += "            Historico				as CodigoHistoricoPadrao, "
            SQL += "            ComplementoHistoricoPadrao "
            SQL += "            From M105 M "
            ' M105 credit bases join the 'N' PIS rule of their nature code; a base with no rule
            ' keeps NULL accounts and drops out at #final.
            SQL += "                                        left join #ContaPISCOFINS c  on c.codigo=m.nat_bc_cred "
            SQL += "			                    and c.tipocodigo = 'N' "
            SQL += "			                    and c.tipoimposto = 'P' "
            SQL += "            where			        Ano = " + Funcoes.aspas(Ano)
            SQL += " and m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "				                    and Mes = " + Funcoes.aspas(Mes)

            lblStatus.Text = "Buscando Dados de PIS..."
            Application.DoEvents()

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "Insert #nfePis( "
            SQL += "            NroFabricacao,"
            SQL += "            DataDocumento,"
            SQL += "            ContaContabilDebito,"
            SQL += "            ContaContabilCredito,"
            SQL += "            Valor,"
            SQL += "            CodigoHistoricoPadrao,"
            SQL += "            ComplementoHistoricoPadrao) "
            SQL += "Select "
            ' The rate is stored in NroFabricacao so contributions at different rates stay
            ' separate postings through the grouping in #final; for example two rates give two
            ' lines even with the same accounts.
            SQL += "NroFabricacao           = isnull(Aliquota,0),"
            SQL += "EOMONTH('" + Ano + "-" + Mes + "-" + Mid(Func_Ultimo_Dia_Mes(Ano, Mes), 1, 2) + "') as DataDocumento,"
            SQL += "ContaContabilDebito		as ContaDebito, "
            SQL += "COntaCOntabilCredito	as ContaCredito, "
            ' The PIS of the automatic F100 freight line at the same rate is taken off the
            ' contribution, because the F100 insert below posts it separately. For example 500
            ' contributed with 40 on freight gives 460 here and 40 there.
            SQL += "m.VL_CONT_APUR - isnull(f.VL_PIS,0) as Valor, "
            SQL += "Historico				as CodigoHistoricoPadrao, "
            SQL += "ComplementoHistoricoPadrao "
            SQL += "From m210 m "
            SQL += "left join #ContaPISCOFINS c "
            SQL += " on	c.Codigo = m.COD_CONT and c.Aliquota = m.ALIQ_PIS and c.TipoCodigo = 'C' and c.TipoImposto = 'P' "
            ' If several automatic F100 lines share the rate, the M210 row appears once per
            ' matching line, each time reduced by that line's value.
            SQL += "left join f100 f on m.CaixaEntrada = f.CaixaEntrada and m.Ano = f.Ano and m.Mes = f.mes and m.ALIQ_PIS = f.ALIQ_PIS and f.DESC_DOC_OPER = '*** despesas frt+seg+outda automatico ***'"
            SQL += "where m.Ano = " + Funcoes.aspas(Ano)
            SQL += " and m.Mes = " + Funcoes.aspas(Mes)
            SQL += " and m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "Insert #nfePis( "
            SQL += "            NroFabricacao,"
            SQL += "            DataDocumento,"
            SQL += "            ContaContabilDebito,"
            SQL += "            ContaContabilCredito,"
            SQL += "            Valor,"
            SQL += "            CodigoHistoricoPadrao,"
            SQL += "            ComplementoHistoricoPadrao) "
            SQL += "Select "
            SQL += "NroFabricacao           = '',"
            SQL += "EOMONTH('" + Ano + "-" + Mes + "-" + Mid(Func_Ultimo_Dia_Mes(Ano, Mes), 1, 2) + "') as DataDocumento,"
            SQL += "ContaContabilDebitoPISCredDescApurAnt	as ContaContabilDebito, "
            SQL += "ContaContabilCreditoPISCredDescApurAnt	as ContaContabilCredito, "
            SQL += "VL_TOT_CRED_DESC_ANT						as Valor, "
            SQL += "HistoricoCreditoPISCredDescApurAnt		as CodigoHistoricoPadrao, "
            SQL += "ComplementoHistoricoPISCredDescApurAnt	as CompleementoHistoricoPadrao "
            SQL += "        From M200 "
            ' #cxEntPISCOFINS is joined on the current box identifier, not on the M200 row's box,
            ' so M200 rows of sibling boxes are posted with the current box's accounts.
            SQL += "left join #cxEntPISCOFINS c on Identificacao = " + Funcoes.aspas(CaixaEntrada)
            SQL += " where	Ano = " + Funcoes.aspas(Ano)
            SQL += " and CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "		and Mes = " + Funcoes.aspas(Mes)
            ' Only positive prior-period credits are posted; the next insert does the same for
            ' credits of the period.
            SQL += "		and VL_TOT_CRED_DESC_ANT > 0"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "Insert #nfePis( "
            SQL += "            NroFabricacao,"
            SQL += "            DataDocumento,"
            SQL += "            ContaContabilDebito,"
            SQL += "            ContaContabilCredito,"
            SQL += "            Valor,"
            SQL += "            CodigoHistoricoPadrao,"
            SQL += "            ComplementoHistoricoPadrao) "
            SQL += "Select "
            SQL += "NroFabricacao           = '',"
            SQL += "EOMONTH('" + Ano + "-" + Mes + "-" + Mid(Func_Ultimo_Dia_Mes(Ano, Mes), 1, 2) + "') as DataDocumento,"
            SQL += "ContaContabilDebitoPISCredDescApurPer	as ContaContabilDebito, "
            SQL += "ContaContabilCreditoPISCredDescApurPer	as ContaContabilCredito, "
            SQL += "VL_TOT_CRED_DESC					as Valor, "
            SQL += "HistoricoCreditoPISCredDescApurPer		as CodigoHistoricoPadrao, "
            SQL += "ComplementoHistoricoPISCredDescApurPer	as CompleementoHistoricoPadrao "
            SQL += "        From M200 "
            SQL += "left join #cxEntPISCOFINS c on Identificacao = " + Funcoes.aspas(CaixaEntrada)
            SQL += " Where	Ano = " + Funcoes.aspas(Ano)
            SQL += " and CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "		and Mes = " + Funcoes.aspas(Mes)
            SQL += "		and VL_TOT_CRED_DESC >0"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Ano and Mes are re-read from the period text in "MM/yyyy" form, for example
            ' "03/2024" gives Mes "03" and Ano "2024". Both are shared values, so the later
            ' queries and the delivery calls use these.
            Ano = Mid(txtPeriodoDe.Text.Trim(), 4, 4)
            Mes = Mid(txtPeriodoDe.Text.Trim(), 1, 2)


            SQL = "Insert #nfePis( "
            SQL += "            NroFabricacao,"
            SQL += "            DataDocumento,"
            SQL += "            ContaContabilDebito,"
            SQL += "            ContaContabilCredito,"
            SQL += "            Valor,"
            SQL += "            CodigoHistoricoPadrao,"
            SQL += "            ComplementoHistoricoPadrao) "
            SQL += "Select "
            SQL += "NroFabricacao = '',"
            SQL += "EOMONTH('" + Ano + "-" + Mes + "-" + Mid(Func_Ultimo_Dia_Mes(Ano, Mes), 1, 2) + "') as DataDocumento,"
            SQL += "ContaContabilDebito		as ContaDebito, "
            SQL += "COntaCOntabilCredito	as ContaCredito, "
            ' The alias is only a label; the sum lands in Valor by position.
            SQL += "VL_AJUS_ACRES	= sum(m.VL_AJUS_ACRES),"
            SQL += "Historico				as CodigoHistoricoPadrao, "
            SQL += "ComplementoHistoricoPadrao "
            SQL += " 		from	M100 m "
            ' Addition adjustments use the 'A' PIS rule at the row's rate and are summed per rate
            ' and accounts.
            SQL += "left join #ContaPISCOFINS c on	( c.TipoCodigo = 'A' and c.TipoImposto = 'P' and c.Aliquota = m.ALIQ_PIS )"
            SQL += " where			            Ano = " + Funcoes.aspas(Ano)
            SQL += " and m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "				            and Mes = " + Funcoes.aspas(Mes)
            SQL += " 		and VL_AJUS_ACRES > 0 "
            SQL += " group by ALIQ_PIS,ContaContabilDebito,ContaContabilCredito,Historico,ComplementoHistoricoPadrao"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "Insert #nfePis( "
            SQL += "            NroFabricacao,"
            SQL += "            DataDocumento,"
            SQL += "            ContaContabilDebito,"
            SQL += "            ContaContabilCredito,"
            SQL += "            Valor,"
            SQL += "            CodigoHistoricoPadrao,"
            SQL += "            ComplementoHistoricoPadrao) "
            SQL += "Select "
            SQL += "NroFabricacao = '',"
            SQL += "EOMONTH('" + Ano + "-" + Mes + "-" + Mid(Func_Ultimo_Dia_Mes(Ano, Mes), 1, 2) + "') as DataDocumento,"
            SQL += "ContaContabilDebito		as ContaDebito, "
            SQL += "COntaCOntabilCredito	as ContaCredito, "
            ' M210 additions are inserted without a value filter; rows with zero or NULL amounts
            ' are removed by the Valor > 0 test when copying to #Gerar.
            SQL += "VL_AJUS_ACRES			as Valor, "
            SQL += "Historico				as CodigoHistoricoPadrao, "
            SQL += "ComplementoHistoricoPadrao "
            SQL += "From m210 m "
            SQL += "left join #ContaPISCOFINS c on	( c.TipoCodigo = 'A' and c.TipoImposto = 'P' and c.Aliquota = m.ALIQ_PIS )"
            SQL += "where			            Ano = " + Funcoes.aspas(Ano)
            SQL += " and m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "				            and Mes = " + Funcoes.aspas(Mes)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "Insert #nfePis( "
            SQL += "            NroFabricacao,"
            SQL += "            DataDocumento,"
            SQL += "            ContaContabilDebito,"
            SQL += "            ContaContabilCredito,"
            SQL += "            Valor,"
            SQL += "            CodigoHistoricoPadrao,"
            SQL += "            ComplementoHistoricoPadrao) "
            SQL += "Select "
            SQL += "NroFabricacao = '',"
            SQL += "EOMONTH('" + Ano + "-" + Mes + "-" + Mid(Func_Ultimo_Dia_Mes(Ano, Mes), 1, 2) + "') as DataDocumento,"
            SQL += "ContaContabilDebito		as ContaDebito, "
            SQL += "COntaCOntabilCredito	as ContaCredito, "
            SQL += "VL_AJUS_REDUC	= sum(m.VL_AJUS_REDUC),"
            SQL += "Historico				as CodigoHistoricoPadrao, "
            SQL += "ComplementoHistoricoPadrao "
            SQL += " 		from	M100 m "
            ' M100 reductions use the 'R' PIS rule with code '01', with no rate condition.
            SQL += "left join #ContaPISCOFINS c on ( c.TipoCodigo = 'R' and c.TipoImposto = 'P' and c.Codigo ='01' ) "
            SQL += " where			            Ano = " + Funcoes.aspas(Ano)
            SQL += " and m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "				            and Mes = " + Funcoes.aspas(Mes)
            SQL += " 		and VL_AJUS_REDUC > 0 "
            SQL += " group by ALIQ_PIS,ContaContabilDebito,ContaContabilCredito,Historico,ComplementoHistoricoPadrao"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "Insert #nfePis( "
            SQL += "            NroFabricacao,"
            SQL += "            DataDocumento,"
            SQL += "            ContaContabilDebito,"
            SQL += "            ContaContabilCredito,"
            SQL += "            Valor,"
            SQL += "            CodigoHistoricoPadrao,"
            SQL += "            ComplementoHistoricoPadrao) "
            SQL += "Select "
            SQL += "NroFabricacao = '',"
            SQL += "EOMONTH('" + Ano + "-" + Mes + "-" + Mid(Func_Ultimo_Dia_Mes(Ano, Mes), 1, 2) + "') as DataDocumento,"
            SQL += "ContaContabilDebito		as ContaDebito, "
            SQL += "COntaCOntabilCredito	as ContaCredito, "
            SQL += "VL_AJUS_REDUC			as Valor, "
            SQL += "Historico				as CodigoHistoricoPadrao, "
            SQL += "ComplementoHistoricoPadrao "
            SQL += "From m210 m "
            ' M210 reductions use the 'R' PIS rule with code '02', also with no value filter here.
            SQL += "left join #ContaPISCOFINS c on	( c.TipoCodigo = 'R' and c.TipoImposto = 'P' and c.Codigo ='02' )"
            SQL += "where			            Ano = " + Funcoes.aspas(Ano)
            SQL += " and m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "				            and Mes = " + Funcoes.aspas(Mes)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "Insert #nfePis( "
            SQL += "            NroFabricacao,"
            SQL += "            DataDocumento,"
            SQL += "            ContaContabilDebito,"
            SQL += "            ContaContabilCredito,"
            SQL += "            Valor,"
            SQL += "            CodigoHistoricoPadrao,"
            SQL += "            ComplementoHistoricoPadrao) "
            SQL += "Select "
            SQL += "NroFabricacao = '',"
            SQL += "EOMONTH('" + Ano + "-" + Mes + "-" + Mid(Func_Ultimo_Dia_Mes(Ano, Mes), 1, 2) + "') as DataDocumento,"
            SQL += "ContaContabilDebito		as ContaDebito, "
            SQL += "COntaCOntabilCredito	as ContaCredito, "
            SQL += "VL_PIS			        as Valor, "
            SQL += "Historico				as CodigoHistoricoPadrao, "
            SQL += "ComplementoHistoricoPadrao "
            SQL += "From F100 f "
            ' The automatic F100 PIS is posted with the 'F' PIS rule, joined on type only, so each
            ' F100 line pairs with every 'F' PIS rule loaded.
            SQL += "left join #ContaPISCOFINS c on	( c.TipoCodigo = 'F' and c.TipoImposto = 'P' )"
            SQL += " where Ano = " + Funcoes.aspas(Ano)
            SQL += " and f.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "  and Mes = " + Funcoes.aspas(Mes)
            ' Same literal description as the F100 check and the M210 deduction above.
            SQL += "  and DESC_DOC_OPER = '*** despesas frt+seg+outda automatico ***'"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "Select  NroFabricacao,"
            SQL += "        DataDocumento, "
            SQL += "		ContaContabilDebito, "
            SQL += "		ContaContabilCredito, "
            SQL += "		Valor, "
            SQL += "		CodigoHistoricoPadrao, "
            SQL += "		ComplementoHistoricoPadrao "
            ' #nfeCOFINS gets the same empty copy of the #nfe layout as #nfePis.
            SQL += "Into #nfeCOFINS "
            SQL += "From #nfe "
            SQL += "Where 1=2 "
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            lblStatus.Text = "Buscando Dados de PIS..."
            Application.DoEvents()

            ' COFINS postings mirror the PIS ones, register for register: M505 bases, M610
            ' contributions, M600 credits, M500 and M610 adjustments and F100 freight.
            SQL = "Insert #nfeCOFINS( "
            SQL += "            NroFabricacao,"
            SQL += "            DataDocumento,"
            SQL += "            ContaContabilDebito,"
            SQL += "            ContaContabilCredito,"
            SQL += "            Valor,"
            SQL += "            CodigoHistoricoPadrao,"
            SQL += "            ComplementoHistoricoPadrao) "
            SQL += "Select "
            SQL += "NroFabricacao = '',"
            SQL += "            "
            SQL += "EOMONTH('" + Ano + "-" + Mes + "-" + Mid(Func_Ultimo_Dia_Mes(Ano, Mes), 1, 2) + "') as DataDocumento,"
            SQL += "            ContaContabilDebito		as ContaDebito, "
            SQL += "            COntaCOntabilCredito	as ContaCredito, "
            SQL += "            ValorImposto			as Valor, "
            SQL += "            Historico				as CodigoHistoricoPadrao, "
            SQL += "            ComplementoHistoricoPadrao "
            SQL += "            From M505 M "
            SQL += "            left join #ContaPISCOFINS c  on	(c.codigo=m.nat_bc_cred )"
            SQL += "			                    and c.tipocodigo = 'N' "
            SQL += "			                    and c.tipoimposto = 'C' "
            SQL += "where			            Ano = " + Funcoes.aspas(Ano)
            SQL += " and m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "				            and Mes = " + Funcoes.aspas(Mes)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "Insert #nfeCOFINS( "
            SQL += "            NroFabricacao,"
            SQL += "            DataDocumento,"
            SQL += "            ContaContabilDebito,"
            SQL += "            ContaContabilCredito,"
            SQL += "            Valor,"
            SQL += "            CodigoHistoricoPadrao,"
            SQL += "            ComplementoHistoricoPadrao) "
            SQL += "Select "
            ' As for PIS, the rate goes into NroFabricacao so different rates remain separate
            ' postings.
            SQL += "NroFabricacao           = isnull(Aliquota,0),"
            SQL += "EOMONTH('" + Ano + "-" + Mes + "-" + Mid(Func_Ultimo_Dia_Mes(Ano, Mes), 1, 2) + "') as DataDocumento,"
            SQL += "ContaContabilDebito		as ContaDebito, "
            SQL += "COntaCOntabilCredito	as ContaCredito, "
            ' The COFINS of the automatic F100 line at the same rate is subtracted, since it is
            ' posted on its own below.
            SQL += "m.VL_CONT_APUR - isnull(f.VL_COFINS,0) as Valor, "
            SQL += "Historico				as CodigoHistoricoPadrao, "
            SQL += "ComplementoHistoricoPadrao "
            SQL += "From m610 m "
            SQL += "left join #ContaPISCOFINS c on c.Codigo = m.COD_CONT and c.Aliquota = m.ALIQ_COFINS and c.TipoCodigo = 'C' and c.tipoimposto = 'C' "
            SQL += "left join f100 f on m.CaixaEntrada = f.CaixaEntrada and m.Ano = f.Ano and m.Mes = f.mes and m.ALIQ_COFINS = f.ALIQ_COFINS and f.DESC_DOC_OPER = '*** despesas frt+seg+outda automatico ***'"
            SQL += " where			            m.Ano = " + Funcoes.aspas(Ano)
            SQL += " and m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "				            and m.Mes = " + Funcoes.aspas(Mes)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "Insert #nfeCOFINS( "
            SQL += "            NroFabricacao,"
            SQL += "            DataDocumento,"
            SQL += "            ContaContabilDebito,"
            SQL += "            ContaContabilCredito,"
            SQL += "            Valor,"
            SQL += "            CodigoHistoricoPadrao,"
            SQL += "            ComplementoHistoricoPadrao) "
            SQL += "Select "
            SQL += "NroFabricacao = '',"
            SQL += "EOMONTH('" + Ano + "-" + Mes + "-" + Mid(Func_Ultimo_Dia_Mes(Ano, Mes), 1, 2) + "') as DataDocumento,"
            SQL += "ContaContabilDebitoCOFINSCredDescApurAnt	as ContaContabilDebito, "
            SQL += "ContaContabilCreditoCOFINSCredDescApurAnt	as ContaContabilCredito, "
            SQL += "VL_TOT_CRED_DESC_ANT						as Valor, "
            SQL += "HistoricoCreditoCOFINSCredDescApurAnt		as CodigoHistoricoPadrao, "
            SQL += "ComplementoHistoricoCOFINSCredDescApurAnt	as CompleementoHistoricoPadrao "
            SQL += "        From M600 "
            ' As with PIS, the current box's accounts are used for every sibling box's M600 row.
            SQL += "left join #cxEntPISCOFINS c on Identificacao = " + Funcoes.aspas(CaixaEntrada)
            SQL += " where	Ano = " + Funcoes.aspas(Ano)
            SQL += " and CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "		and Mes = " + Funcoes.aspas(Mes)
            SQL += "		and VL_TOT_CRED_DESC_ANT > 0"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "Insert #nfeCOFINS( "
            SQL += "            NroFabricacao,"
            SQL += "            DataDocumento,"
            SQL += "            ContaContabilDebito,"
            SQL += "            ContaContabilCredito,"
            SQL += "            Valor,"
            SQL += "            CodigoHistoricoPadrao,"
            SQL += "            ComplementoHistoricoPadrao) "
            SQL += "Select "
            SQL += "NroFabricacao = '',"
            SQL += "EOMONTH('" + Ano + "-" + Mes + "-" + Mid(Func_Ultimo_Dia_Mes(Ano, Mes), 1, 2) + "') as DataDocumento,"
            SQL += "ContaContabilDebitoCOFINSCredDescApurPer	as ContaContabilDebito, "
            SQL += "ContaContabilCreditoCOFINSCredDescApurPer	as ContaContabilCredito, "
            SQL += "VL_TOT_CRED_DESC						    as Valor, "
            SQL += "HistoricoCreditoCOFINSCredDescApurPer		as CodigoHistoricoPadrao, "
            SQL += "ComplementoHistoricoCOFINSCredDescApurPer	as CompleementoHistoricoPadrao "
            SQL += "        From M600 "
            SQL += "left join #cxEntPISCOFINS c on Identificacao = " + Funcoes.aspas(CaixaEntrada)
            SQL += " Where	Ano = " + Funcoes.aspas(Ano)
            SQL += " and CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "		and Mes = " + Funcoes.aspas(Mes)
            SQL += "		and VL_TOT_CRED_DESC >0"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' The period text is parsed again, giving the same Ano and Mes as above.
            Ano = Mid(txtPeriodoDe.Text.Trim(), 4, 4)
            Mes = Mid(txtPeriodoDe.Text.Trim(), 1, 2)

            SQL = "Insert #nfeCofins( "
            SQL += "            NroFabricacao,"
            SQL += "            DataDocumento,"
            SQL += "            ContaContabilDebito,"
            SQL += "            ContaContabilCredito,"
            SQL += "            Valor,"
            SQL += "            CodigoHistoricoPadrao,"
            SQL += "            ComplementoHistoricoPadrao) "
            SQL += "Select "
            SQL += "NroFabricacao = '',"
            SQL += "EOMONTH('" + Ano + "-" + Mes + "-" + Mid(Func_Ultimo_Dia_Mes(Ano, Mes), 1, 2) + "') as DataDocumento,"
            SQL += "ContaContabilDebito		as ContaDebito, "
            SQL += "COntaCOntabilCredito	as ContaCredito, "
            SQL += "VL_AJUS_ACRES	= sum(m.VL_AJUS_ACRES),"
            SQL += "Historico				as CodigoHistoricoPadrao, "
            SQL += "ComplementoHistoricoPadrao "
            SQL += " 		from	M500 m "
            ' COFINS additions use the 'A' COFINS rule at the row's rate, summed per rate and
            ' accounts.
            SQL += "left join #ContaPISCOFINS c on	( c.TipoCodigo = 'A' and c.TipoImposto = 'C' and c.Aliquota = m.ALIQ_COFINS) "
            SQL += " where			            Ano = " + Funcoes.aspas(Ano)
            SQL += " and m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "				            and Mes = " + Funcoes.aspas(Mes)
            SQL += " 		and VL_AJUS_ACRES > 0 "
            SQL += " group by Aliq_cofins,ContaContabilDebito,ContaContabilCredito,Historico,ComplementoHistoricoPadrao"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "Insert #nfeCofins( "
            SQL += "            NroFabricacao,"
            SQL += "            DataDocumento,"
            SQL += "            ContaContabilDebito,"
            SQL += "            ContaContabilCredito,"
            SQL += "            Valor,"
            SQL += "            CodigoHistoricoPadrao,"
            SQL += "            ComplementoHistoricoPadrao) "
            SQL += "Select "
            SQL += "NroFabricacao = '',"
            SQL += "EOMONTH('" + Ano + "-" + Mes + "-" + Mid(Func_Ultimo_Dia_Mes(Ano, Mes), 1, 2) + "') as DataDocumento,"
            SQL += "ContaContabilDebito		as ContaDebito, "
            SQL += "COntaCOntabilCredito	as ContaCredito, "
            SQL += "VL_AJUS_ACRES			as Valor, "
            SQL += "Historico				as CodigoHistoricoPadrao, "
            SQL += "ComplementoHistoricoPadrao "
            SQL += "From M610 m "
            SQL += "left join #ContaPISCOFINS c on	( c.TipoCodigo = 'A' and c.TipoImposto = 'C' and c.Aliquota = m.ALIQ_COFINS )"
            SQL += "where			            Ano = " + Funcoes.aspas(Ano)
            SQL += " and m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "				            and Mes = " + Funcoes.aspas(Mes)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "Insert #nfeCofins( "
            SQL += "            NroFabricacao,"
            SQL += "            DataDocumento,"
            SQL += "            ContaContabilDebito,"
            SQL += "            ContaContabilCredito,"
            SQL += "            Valor,"
            SQL += "            CodigoHistoricoPadrao,"
            SQL += "            ComplementoHistoricoPadrao) "
            SQL += "Select "
            SQL += "NroFabricacao = '',"
            SQL += "EOMONTH('" + Ano + "-" + Mes + "-" + Mid(Func_Ultimo_Dia_Mes(Ano, Mes), 1, 2) + "') as DataDocumento,"
            SQL += "ContaContabilDebito		as ContaDebito, "
            SQL += "COntaCOntabilCredito	as ContaCredito, "
            SQL += "VL_AJUS_REDUC	= sum(m.VL_AJUS_REDUC),"
            SQL += "Historico				as CodigoHistoricoPadrao, "
            SQL += "ComplementoHistoricoPadrao "
            SQL += " 		from	M500 m "
            ' COFINS reductions from M500 use the 'R' rule with code '01'; those from M610 below
            ' use code '02'.
            SQL += "left join #ContaPISCOFINS c on	(c.TipoCodigo = 'R'  and c.TipoImposto = 'C'  and c.Codigo ='01' ) "
            SQL += " where			            Ano = " + Funcoes.aspas(Ano)
            SQL += " and m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "				            and Mes = " + Funcoes.aspas(Mes)
            SQL += " 		and VL_AJUS_REDUC > 0 "
            SQL += " group by Aliq_cofins,ContaContabilDebito,ContaContabilCredito,Historico,ComplementoHistoricoPadrao"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "Insert #nfeCofins( "
            SQL += "            NroFabricacao,"
            SQL += "            DataDocumento,"
            SQL += "            ContaContabilDebito,"
            SQL += "            ContaContabilCredito,"
            SQL += "            Valor,"
            SQL += "            CodigoHistoricoPadrao,"
            SQL += "            ComplementoHistoricoPadrao) "
            SQL += "Select "
            SQL += "NroFabricacao = '',"
            SQL += "EOMONTH('" + Ano + "-" + Mes + "-" + Mid(Func_Ultimo_Dia_Mes(Ano, Mes), 1, 2) + "') as DataDocumento,"
            SQL += "ContaContabilDebito		as ContaDebito, "
            SQL += "COntaCOntabilCredito	as ContaCredito, "
            SQL += "VL_AJUS_REDUC			as Valor, "
            SQL += "Historico				as CodigoHistoricoPadrao, "
            SQL += "ComplementoHistoricoPadrao "
            SQL += "From m610 m "
            SQL += "left join #ContaPISCOFINS c on	(c.TipoCodigo = 'R' and c.TipoImposto = 'C' and c.Codigo ='02' )"
            SQL += "where			            Ano = " + Funcoes.aspas(Ano)
            SQL += " and m.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "				            and Mes = " + Funcoes.aspas(Mes)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "Insert #nfeCofins( "
            SQL += "            NroFabricacao,"
            SQL += "            DataDocumento,"
            SQL += "            ContaContabilDebito,"
            SQL += "            ContaContabilCredito,"
            SQL += "            Valor,"
            SQL += "            CodigoHistoricoPadrao,"
            SQL += "            ComplementoHistoricoPadrao) "
            SQL += "Select "
            SQL += "NroFabricacao = '',"
            SQL += "EOMONTH('" + Ano + "-" + Mes + "-" + Mid(Func_Ultimo_Dia_Mes(Ano, Mes), 1, 2) + "') as DataDocumento,"
            SQL += "ContaContabilDebito		as ContaDebito, "
            SQL += "COntaCOntabilCredito	as ContaCredito, "
            SQL += "VL_COFINS			    as Valor, "
            SQL += "Historico				as CodigoHistoricoPadrao, "
            SQL += "ComplementoHistoricoPadrao "
            SQL += "From F100 f "
            ' The automatic F100 COFINS is posted with the 'F' COFINS rule, joined on type only.
            SQL += "left join #ContaPISCOFINS c on ( c.TipoCodigo = 'F'and c.TipoImposto = 'C'  )"
            SQL += " where Ano = " + Funcoes.aspas(Ano)
            SQL += " and f.CaixaEntrada in (" + Mid(vListaCaixaEntrada, 1, Len(vListaCaixaEntrada) - 1) + ") "
            SQL += "  and Mes = " + Funcoes.aspas(Mes)
            SQL += "  and DESC_DOC_OPER = '*** despesas frt+seg+outda automatico ***'"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            '******** INCLUIR NOTAS FISCAIS DE SERVIÇOS **********
            SQL = ""
            ' Services are processed only when chkContimaticServicos is checked; everything from
            ' the table creation to the last delete runs as one batch in a single command.
            If chkContimaticServicos.Checked Then
                ' #a100 holds one row per value kind per service document; Codigo, TipoImposto,
                ' accounts and texts stay NULL until the classification update fills them.
                SQL += "  Create Table #a100  "
                SQL += "(CaixaEntrada					char(14),"
                SQL += " DataDocumento					smalldatetime,"
                SQL += " Valor							Decimal(12,2),"
                SQL += " NUM_DOC						char(20),"
                SQL += " SER						    char(5),"
                SQL += " COD_PART						char(60),"
                SQL += " DescricaoValor					char(60),"
                SQL += " Codigo							char(2),"
                SQL += " TipoCodigo						char(1),"
                SQL += " TipoImposto					char(1),"
                SQL += " ContaContabilDebito			varchar(20),"
                SQL += " ContaContabilCredito			varchar(20),"
                SQL += " CodigoHistoricoPadrao			varchar(5),"
                SQL += " ComplementoHistoricoPadrao		varchar(200),"
                SQL += " Descricao						varchar(200))"

                lblStatus.Text = "Buscando Dados dos Serviços..."
                Application.DoEvents()

                ' There are eight inserts, one for each value kind of every A100 document.
                ' DescricaoValor is the key to the classification. The update below matches it to
                ' TORROREXClassificacaoPISCOFINS.Descricao, so those descriptions must read
                ' exactly 'Valor do Serviço', 'ISS', 'ISS Retido', 'IRRF', 'PIS', 'COFINS', 'CSLL'
                ' and 'INSS'. TipoCodigo is 'T' for IND_OPER 0 and 'P' otherwise, which matches
                ' the taken and provided headings in the report below.
                SQL += " Insert #a100 "
                SQL += " 		(CaixaEntrada,"
                SQL += " 		DataDocumento,"
                SQL += " 		NUM_DOC,"
                SQL += " 		SER,"
                SQL += " 		Valor,"
                SQL += " 		COD_PART,"
                SQL += " 		DescricaoValor,"
                SQL += " 		TipoCodigo)"
                SQL += " Select "
                SQL += " 		a.CaixaEntrada,"
                ' Service postings are dated on the execution date of the service.
                SQL += " 		a.DT_EXE_SERV,"
                SQL += " 		a.NUM_DOC,"
                SQL += " 		a.SER,"
                SQL += " 		isnull(a.VL_DOC,0),"
                SQL += " 		a.COD_PART,"
                SQL += "		'Valor do Serviço',"
                ' IND_OPER 0 gives 'T' and any other value 'P'; the classification update and both
                ' checks below rely on this letter.
                SQL += "		Case When a.IND_OPER = 0  then 'T' else 'P' end"
                SQL += "  from buffer_A100 a"
                SQL += "  Where a.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
                SQL += "  And	 a.Ano			 =" + Funcoes.aspas(Ano)
                SQL += "  And	 a.Mes			 =" + Funcoes.aspas(Mes)
                SQL += "Insert #a100 (CaixaEntrada,"
                SQL += " DataDocumento,"
                SQL += " NUM_DOC,"
                SQL += " SER,"
                SQL += " Valor,"
                SQL += " COD_PART,"
                SQL += " DescricaoValor,"
                SQL += " TipoCodigo)"
                SQL += " Select  a.CaixaEntrada,"
                SQL += " a.DT_EXE_SERV,"
                SQL += " a.NUM_DOC,"
                SQL += " a.SER,"
                SQL += " isnull( a.VL_ISS,0),"
                SQL += "  a.COD_PART,"
                SQL += " 'ISS',"
                SQL += " Case When  a.IND_OPER = 0  then 'T' else 'P' end"
                SQL += "  from buffer_A100 a"
                SQL += "  Where a.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
                SQL += "  And	Ano			 =" + Funcoes.aspas(Ano)
                SQL += "  And	Mes			 =" + Funcoes.aspas(Mes)
                SQL += " Insert #a100 (CaixaEntrada,"
                SQL += " DataDocumento,"
                SQL += " NUM_DOC,"
                SQL += " SER,"
                SQL += " Valor,	"
                SQL += " COD_PART,"
                SQL += " DescricaoValor,"
                SQL += " TipoCodigo)"
                SQL += " Select  a.CaixaEntrada,"
                SQL += " a.DT_EXE_SERV,"
                SQL += " a.NUM_DOC,"
                SQL += " a.SER,"
                SQL += " Isnull( a.ISS_RET,0),"
                SQL += " a.COD_PART,"
                ' For IND_OPER 0 the retained ISS is written as a second 'ISS' row; otherwise it
                ' is 'ISS Retido'.
                SQL += " Case When IND_OPER = 0  then 'ISS' else 'ISS Retido' end ,"
                SQL += " Case When IND_OPER = 0  then 'T'   else 'P'          end"
                SQL += "  from buffer_A100 a"
                SQL += " Where a.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
                SQL += " And	 a.Ano			 =" + Funcoes.aspas(Ano)
                SQL += " And	 a.Mes			 =" + Funcoes.aspas(Mes)
                SQL += " Insert #a100 (CaixaEntrada,"
                SQL += " DataDocumento,"
                SQL += " NUM_DOC,"
                SQL += " SER,"
                SQL += " Valor,"
                SQL += " COD_PART,"
                SQL += " DescricaoValor,"
                SQL += " TipoCodigo)"
                SQL += " Select  a.CaixaEntrada,"
                SQL += " a.DT_EXE_SERV,"
                SQL += " a.NUM_DOC,"
                SQL += " a.SER,"
                SQL += " isnull( a.VL_IRRF_RET,0),"
                SQL += "  a.COD_PART,"
                SQL += " 'IRRF' ,"
                SQL += " Case When IND_OPER = 0  then 'T' else 'P' end"
                SQL += "  from buffer_A100 a"
                SQL += "  Where a.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
                SQL += "  And	 a.Ano			 =" + Funcoes.aspas(Ano)
                SQL += "  And	 a.Mes			 =" + Funcoes.aspas(Mes)
                SQL += " Insert #a100 (CaixaEntrada,"
                SQL += " DataDocumento,"
                SQL += " NUM_DOC,"
                SQL += " SER,"
                SQL += " Valor,	"
                SQL += " COD_PART,"
                SQL += " DescricaoValor,"
                SQL += " TipoCodigo)"
                SQL += " Select  a.CaixaEntrada,"
                SQL += " a.DT_EXE_SERV,"
                SQL += " a.NUM_DOC,"
                SQL += " a.SER,"
                SQL += " isnull( a.VL_PIS_RET,0),"
                SQL += " a.COD_PART,		"
                SQL += " 'PIS'  ,"
                SQL += " Case When  a.IND_OPER = 0  then 'T' else 'P' end"
                SQL += "  from buffer_A100 a"
                SQL += "  Where a.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
                SQL += "  And	 a.Ano			 =" + Funcoes.aspas(Ano)
                SQL += "  And	 a.Mes			 =" + Funcoes.aspas(Mes)
                SQL += " Insert #a100 (CaixaEntrada,"
                SQL += " DataDocumento,"
                SQL += " NUM_DOC,"
                SQL += " SER,"
                SQL += " Valor,	"
                SQL += " COD_PART,"
                SQL += " DescricaoValor,"
                SQL += " TipoCodigo)"
                SQL += " Select  a.CaixaEntrada,"
                SQL += " a.DT_EXE_SERV,"
                SQL += " a.NUM_DOC,"
                SQL += " a.SER,"
                SQL += " isnull( a.VL_COFINS_RET,0),"
                SQL += " a.COD_PART,"
                SQL += " 'COFINS',"
                SQL += " Case When  a.IND_OPER = 0  then 'T' else 'P' end"
                SQL += "  from buffer_A100 a"
                SQL += " Where a.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
                SQL += " And	 a.Ano			 =" + Funcoes.aspas(Ano)
                SQL += " And	 a.Mes			 =" + Funcoes.aspas(Mes)
                SQL += " Insert #a100 (CaixaEntrada,"
                SQL += " DataDocumento,	"
                SQL += " NUM_DOC,"
                SQL += " SER,"
                SQL += " Valor,	"
                SQL += " COD_PART,"
                SQL += " DescricaoValor,"
                SQL += " TipoCodigo)"
                SQL += " Select  a.CaixaEntrada,"
                SQL += " a.DT_EXE_SERV,"
                SQL += " a.NUM_DOC,"
                SQL += " a.SER,"
                SQL += " isnull( a.VL_CSLL_RET,0),"
                SQL += " a.COD_PART,"
                SQL += " 'CSLL',"
                SQL += " Case When  a.IND_OPER = 0  then 'T' else 'P' end"
                SQL += "  from buffer_A100 a"
                SQL += " Where a.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
                SQL += "  And	 a.Ano			 =" + Funcoes.aspas(Ano)
                SQL += "  And	 a.Mes			 =" + Funcoes.aspas(Mes)
                SQL += " Insert #a100 (CaixaEntrada,"
                SQL += " DataDocumento,"
                SQL += " NUM_DOC,"
                SQL += " SER,"
                SQL += " Valor,	"
                SQL += " COD_PART,"
                SQL += " DescricaoValor,"
                SQL += " TipoCodigo"
                SQL += " )"
                SQL += " Select  a.CaixaEntrada,"
                SQL += " a.DT_EXE_SERV,"
                SQL += " a.NUM_DOC,"
                SQL += " a.SER,"
                SQL += " isnull( a.VL_INSS_RET,0),"
                SQL += " a.COD_PART,"
                SQL += " 'INSS'  ,"
                SQL += " Case When  a.IND_OPER = 0  then 'T' else 'P' end"
                SQL += "  from buffer_A100 a"
                SQL += "  Where a.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
                SQL += "  And	 a.Ano			 =" + Funcoes.aspas(Ano)
                SQL += "  And	 a.Mes			 =" + Funcoes.aspas(Mes)
                ' Rows with no matching rule keep NULL Codigo and accounts; the checks below
                ' report them and the #final filter would drop them.
                SQL += "   Update #a100   Set  "
                SQL += " 			Codigo						= r.Codigo,"
                SQL += " 			TipoImposto					= r.TipoImposto,"
                SQL += " 			ContaContabilCredito		= r.ContaContabilCredito,		"
                SQL += " 			ContaContabilDebito			= r.ContaContabilDebito,"
                SQL += " 			CodigoHistoricoPadrao					= r.Historico,"
                SQL += " 			ComplementoHistoricoPadrao	= r.ComplementoHistoricoPadrao,"
                SQL += " 			Descricao					= r.Descricao "
                SQL += " 	        from TORROREXClassificacaoPISCOFINS r"
                SQL += " Where r.CaixaEntrada =" + Funcoes.aspas(CaixaEntrada)
                SQL += " AND   r.Descricao = #a100.DescricaoValor "
                SQL += " AND   #a100.TipoCOdigo = r.TipoCodigo "
                ' Only rules with tax type 'S' classify services.
                SQL += " AND   r.tipoimposto ='S' "
                SQL += " Update #a100 Set "
                ' NUM_DOC*1 turns the character number into a number, dropping leading zeros:
                ' "000123" becomes "<123>". A number with non-digit characters makes this
                ' conversion fail, which aborts the batch with an OleDbException.
                SQL += " ComplementoHistoricoPadrao	= replace(ComplementoHistoricoPadrao,'<NUMERO>', '<' + rtrim(Convert(Varchar(20),NUM_DOC*1)) + '>')"
                SQL += " Update #a100 Set  "
                SQL += " ContaContabilDebito = replace(ContaContabilDebito,'<CTA_PARTICIPANTE>',p.ContaContabil)"
                SQL += " from Participante p with (NOLOCK)"
                SQL += " where p.cnpjcpf = #a100.COD_PART"
                SQL += " and #a100.ContaContabilDebito = '<CTA_PARTICIPANTE>'"
                ' The participant account is used only when it is present and non-empty; otherwise
                ' the placeholder stays and the participant check below reports it.
                SQL += " And p.ContaContabil is not null"
                SQL += " And p.ContaContabil <> ''"
                SQL += " Update #a100 Set"
                SQL += " ContaContabilCredito = replace(ContaContabilCredito,'<CTA_PARTICIPANTE>',p.ContaContabil)"
                SQL += " from Participante p with (NOLOCK)"
                SQL += " where p.cnpjcpf = #a100.COD_PART"
                SQL += " and #a100.ContaContabilCredito = '<CTA_PARTICIPANTE>'"
                SQL += " And p.ContaContabil is not null"
                SQL += " And p.ContaContabil <> ''"
                SQL += " Update #a100  Set "
                SQL += " ComplementoHistoricoPadrao	= replace(ComplementoHistoricoPadrao, '<RAZ_SOC>', p.razaosocial)"
                SQL += " from Participante p with (NOLOCK)"
                SQL += " where p.cnpjcpf = #a100.COD_PART"
                SQL += " and #a100.ComplementoHistoricoPadrao like '%<RAZ_SOC>%' "
                SQL += " Update #a100 Set "
                ' Documents without a participant lose the participant placeholders, the same
                ' cleanup as for #nfe.
                SQL += " ComplementoHistoricoPadrao	= replace(replace(replace(ComplementoHistoricoPadrao,'<RAZ_SOC>', ''),'<COD_PARTICIPANTE>',''),'<CTA_PARTICIPANTE>','') "
                SQL += " where COD_PART = '' "
                ' Zero rows are removed, for example a document with no IRRF, so only value kinds
                ' that actually occurred remain.
                SQL += " Delete From #a100 where Valor = 0"
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                Dim vListaPISCOFINSInex As String = ""
                ' Provided services ('P') whose rule is missing or incomplete. When no rule
                ' matched, Codigo is NULL, so COALESCE lists the value description instead.
                SQL = "Select distinct  coalesce(m.codigo, m.DescricaoValor) codigo "
                SQL += "From #a100 M "
                SQL += "left join TORROREXClassificacaoPISCOFINS c  on	c.caixaentrada=m.caixaentrada "
                SQL += "and c.codigo=m.Codigo "
                SQL += "and c.TipoCodigo = m.TipoCodigo "
                SQL += "and c.tipoimposto = 'S' "
                SQL += "where m.caixaentrada = " + Funcoes.aspas(CaixaEntrada)
                SQL += "and (isnull(c.ContaContabilCredito,'') ='' or isnull(c.contacontabilDebito,'')='')"
                SQL += "and m.tipocodigo in ('P')"
                cmd.CommandText = SQL
                RS = cmd.ExecuteReader

                lblStatus.Text = "Verificando a ausência dos Parâmetros  Contábeis do arquivo..."
                Application.DoEvents()

                Do While RS.Read
                    vListaPISCOFINSInex += vbCrLf + RS("codigo").ToString().Trim()
                Loop
                RS.Close()

                Dim vListaPISCOFINSInex2 As String = ""
                ' Same check for taken services ('T').
                SQL = "Select distinct coalesce(m.codigo, m.DescricaoValor) codigo  "
                SQL += "From #a100 M "
                SQL += "left join TORROREXClassificacaoPISCOFINS c  on	c.caixaentrada=m.caixaentrada "
                SQL += "and c.codigo=m.Codigo "
                SQL += "and c.TipoCodigo = m.TipoCodigo "
                SQL += "and c.tipoimposto = 'S' "
                SQL += "where m.caixaentrada = " + Funcoes.aspas(CaixaEntrada)
                SQL += "and (isnull(c.ContaContabilCredito,'') ='' or isnull(c.contacontabilDebito,'')='')"
                SQL += "and m.tipocodigo in ('T') "
                cmd.CommandText = SQL
                RS = cmd.ExecuteReader
                Do While RS.Read
                    vListaPISCOFINSInex2 += vbCrLf + RS("codigo").ToString().Trim()
                Loop
                RS.Close()

                Dim vListaParticipanteInexistente As String = ""
                SQL = " select distinct COD_PART"
                SQL += " from	#a100 (NOLOCK)"
                SQL += " where	COD_PART <> '' "
                ' Participants whose account is still the placeholder or NULL after the updates.
                SQL += " and (ContaContabilDebito  in ('<CTA_PARTICIPANTE>') or ContaContabilDebito is null    "
                SQL += "      OR 	ContaContabilCredito in ('<CTA_PARTICIPANTE>')  or ContaContabilCredito is null )"
                cmd.CommandText = SQL
                RS = cmd.ExecuteReader
                Do While RS.Read
                    vListaParticipanteInexistente += vbCrLf + RS("COD_PART").ToString().Trim()
                Loop
                RS.Close()


                ' Unlike the ICMS and PIS/COFINS report, any service problem stops the export on
                ' every server, historic one included.
                If vListaParticipanteInexistente.Trim.Length <> 0 Or vListaPISCOFINSInex2.Trim.Length <> 0 Or vListaPISCOFINSInex.Trim.Length <> 0 Then

                    Dim vNumeroCriticas As Integer = 0
                    Dim vMsg As String = ""
                    vMsg += "ERROS DE CLASSIFICACAO CONTABIL"
                    vMsg += vbCrLf + "==============================="

                    If vListaPISCOFINSInex.Trim.Length <> 0 Then
                        vNumeroCriticas += 1
                        vMsg += vbCrLf
                        vMsg += vbCrLf + vNumeroCriticas.ToString().Trim() + ".  Conta Contabil Inexistentes em Serviços Prestados"
                        vMsg += vbCrLf + "------------------------------------------"
                        vMsg += vListaPISCOFINSInex
                        vMsg += vbCrLf + "-- fim Conta Contabil Inexistente  em Serviços Prestados"
                        vMsg += vbCrLf
                    End If

                    If vListaPISCOFINSInex2.Trim.Length <> 0 Then
                        vNumeroCriticas += 1
                        vMsg += vbCrLf
                        vMsg += vbCrLf + vNumeroCriticas.ToString().Trim() + ". Conta Contabil Inexistentes em Serviços Tomados"
                        vMsg += vbCrLf + "------------------------------------------"
                        vMsg += vListaPISCOFINSInex2
                        vMsg += vbCrLf + "-- fim Conta Contabil Inexistentes  em Serviços Tomados"
                        vMsg += vbCrLf
                    End If

                    If vListaParticipanteInexistente.Trim.Length <> 0 Then
                        vNumeroCriticas += 1
                        vMsg += vbCrLf
                        vMsg += vbCrLf + vNumeroCriticas.ToString().Trim() + ".  Conta Contabil Inexistente nos Parâmetros de Serviço."
                        vMsg += vbCrLf + "-----------------------------"
                        vMsg += vListaParticipanteInexistente
                        vMsg += vbCrLf + "-- fim Participantes Inexistentes"
                        vMsg += vbCrLf
                    End If

                    ' The service report is appended to the same integration file.
                    File.AppendAllText(vNomeArqTxt, vMsg, System.Text.Encoding.UTF8)

                    If MySettingsEstaServidorHistorico <> "S" Then
                        If TSPED = "S" Then
                            Dim ProcessarMaloteTSPED As New TORROREXFuncoes.TSPEDMalote(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
                            ProcessarMaloteTSPED.ProcessarMaloteEntrega(CaixaEntrada, Ano, Mes, "INTC", "Erros de Classificação Contábil (Contas Inexistentes)", MySettingsUsuarioLogin)
                        End If
                    End If

                    ' The exception is caught by the generic Catch below, which shows its message
                    ' and, when TSPED is "S", sends a second delivery with the exception text.
                    Throw New Exception("Houve Erros de Classificação Contábil (Contas Inexistentes)" + vbCrLf + vbCrLf + "Verifique-as no Arquivo de Integração Gerado")
                End If

            End If

            ' #Gerar collects the postings of the selected families in one shape before numbering.
            SQL = "	Create Table #Gerar ("
            SQL += "		NroFabricacao char(20),"
            SQL += "		CFOP char(4),"
            SQL += "		Produto varchar(60),"
            SQL += "		DataDocumento smalldatetime,"
            SQL += "		Serie varchar (20) null,"
            SQL += "		ContaContabilDebito varchar(20),"
            SQL += "		ContaContabilCredito varchar(20),"
            SQL += "		Valor decimal(16, 6), "
            SQL += "		CodigoHistoricoPadrao varchar(5) ,"
            SQL += "		ComplementoHistoricoPadrao varchar(200),"
            SQL += "		SimplesFaturamento char(250))"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Geração ICMS
            If optICMS.Checked Then
                SQL = " Insert  #Gerar ("
                SQL += "    NroFabricacao,"
                SQL += "    CFOP,"
                SQL += "    Produto,"
                SQL += "    DataDocumento,"
                SQL += "    ContaContabilDebito,"
                SQL += "    ContaContabilCredito,"
                SQL += "    Valor,"
                SQL += "    Serie,"
                SQL += "    CodigoHistoricoPadrao, "
                SQL += "    ComplementoHistoricoPadrao, "
                SQL += "    SimplesFaturamento )"

                SQL += " SELECT "
                SQL += "    NroFabricacao, "
                SQL += "    CFOP,"
                SQL += "    Produto,"
                SQL += "    DataDocumento, "
                SQL += "	ContaContabilDebito,"
                SQL += "	ContaContabilCredito,"
                ' Coupon, SAT, NF-e, freight and ledger-total rows with the same keys are summed
                ' into one posting.
                SQL += "	SUM(Valor) as Valor,"
                SQL += "    Serie,"
                SQL += "	CodigoHistoricoPadrao,"
                SQL += "	ComplementoHistoricoPadrao, "
                ' MAX picks one trimmed observation when several rows are merged; the rest are
                ' lost.
                SQL += "	SimplesFaturamento = max(rtrim(isnull(SimplesFaturamento, ''))) "
                SQL += " FROM #nfe with (Nolock)"
                ' Produto is a grouping key here but is dropped in #final, so postings differing
                ' only by product merge there.
                SQL += " Group By  DataDocumento, CFOP, Produto,  NroFabricacao,  Serie, ContaContabilCredito,  ContaContabilDebito,  "
                SQL += " CodigoHistoricoPadrao,  ComplementoHistoricoPadrao  "

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

            End If

            ' Geração PIS/COFINS
            If optPisCofins.Checked Then

                ' Only positive PIS and COFINS values are kept, which also removes NULL amounts;
                ' CFOP and Serie stay NULL for these rows.
                SQL = " Insert #Gerar ("
                SQL += "    NroFabricacao,"
                SQL += "    Produto,"
                SQL += "    DataDocumento,"
                SQL += "    ContaContabilDebito,"
                SQL += "    ContaContabilCredito,"
                SQL += "    Valor,"
                SQL += "    CodigoHistoricoPadrao, "
                SQL += "    ComplementoHistoricoPadrao)"
                SQL += " Select "
                SQL += "    NroFabricacao,"
                SQL += "    '',"
                SQL += "    DataDocumento, "
                SQL += "	ContaContabilDebito,"
                SQL += "	ContaContabilCredito,"
                SQL += "	Valor,"
                SQL += "	CodigoHistoricoPadrao,"
                SQL += "	ComplementoHistoricoPadrao "
                SQL += "from #nfePis "
                SQL += "Where #nfePis.Valor > 0 "

                ' The COFINS insert is sent in the same command as the PIS one.
                SQL += " Insert #Gerar ("
                SQL += "    NroFabricacao,"
                SQL += "    Produto,"
                SQL += "    DataDocumento,"
                SQL += "    ContaContabilDebito,"
                SQL += "    ContaContabilCredito,"
                SQL += "    Valor,"
                SQL += "    CodigoHistoricoPadrao, "
                SQL += "    ComplementoHistoricoPadrao)"
                SQL += " Select "
                SQL += "    NroFabricacao,"
                SQL += "    '',"
                SQL += "    DataDocumento, "
                SQL += "	ContaContabilDebito,"
                SQL += "	ContaContabilCredito,"
                SQL += "	Valor,"
                SQL += "	codigoHistoricoPadrao,"
                SQL += "	ComplementoHistoricoPadrao "
                SQL += "from #nfeCOFINS "
                SQL += "Where #nfeCOFINS.Valor > 0 "
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            End If

            ' Serviços
            If chkContimaticServicos.Checked Then
                ' Service postings keep their series and are limited to positive values.
                SQL = " Insert  #Gerar ("
                SQL += "    NroFabricacao,"
                SQL += "    Produto,"
                SQL += "    DataDocumento,"
                SQL += "    ContaContabilDebito,"
                SQL += "    ContaContabilCredito,"
                SQL += "    Valor,"
                SQL += "	Serie,"
                SQL += "    CodigoHistoricoPadrao, "
                SQL += "    ComplementoHistoricoPadrao)"
                SQL += " Select "
                SQL += "    '',"
                SQL += "    '',"
                SQL += "    DataDocumento,"
                SQL += "    ContaContabilDebito,"
                SQL += "    ContaContabilCredito,"
                SQL += "    Valor,"
                SQL += "    SER,"
                SQL += "    CodigoHistoricoPadrao,"
                SQL += "    ComplementoHistoricoPadrao"
                SQL += " from #a100"
                SQL += " Where  Valor > 0 "
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            End If


            SQL = " SELECT"
            ' The IDENTITY seed comes from txtPrimeiroLançamento through Val, which reads leading
            ' digits: "150" gives 150, "15a" gives 15, an empty text gives 0.
            SQL += " Sequencial = identity(int," & Val(txtPrimeiroLançamento.Text.Trim()) & " ,1),"
            SQL += " DataDocumento,"
            SQL += " ContaContabilDebito,"
            SQL += " ContaContabilCredito,"
            ' Values are summed first and then rounded to two decimals, for example 10.333333 and
            ' 10.333333 give 20.67.
            SQL += " Valor = convert(decimal(12,2),SUM(Valor)),"
            SQL += " Serie,"
            SQL += " CodigoHistoricoPadrao,"
            SQL += " ComplementoHistoricoPadrao, "
            SQL += " SimplesFaturamento "
            SQL += " into #final"
            SQL += " FROM #Gerar "
            ' Postings that still lack either account are dropped here, which is where
            ' unconfigured ledger totals and classifications disappear. Placeholder text that was
            ' never replaced is not empty and passes.
            SQL += " WHERE LEN(isnull(ContaContabilDebito,'')) <> 0"
            SQL += " AND LEN(isnull(ContaContabilCredito,'')) <> 0"
            ' NroFabricacao and CFOP are grouping keys though not selected, so rows differing only
            ' by device, state, rate or CFOP stay separate lines.
            SQL += " Group By  DataDocumento,  NroFabricacao,  CFOP, ContaContabilCredito,  ContaContabilDebito, Serie,"
            SQL += " CodigoHistoricoPadrao,  ComplementoHistoricoPadrao, SimplesFaturamento  "
            SQL += " Order By  DataDocumento "

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' SQL keeps this text after execution because the spreadsheet export below reuses it.
            SQL = "select * from #final order by Sequencial"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            Dim ds As DataSet = New DataSet
            ' The adapter uses cmd and so the same connection, which is what makes #final visible
            ' to it.
            Dim adp As New OleDbDataAdapter

            adp.SelectCommand = cmd
            adp.Fill(ds, "Tabela")

            ' With no rows the method leaves; any error report already appended stays in the file.
            If ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Não Houveram dados para Gerar o arquivo!", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If

            ' Any choice other than "Layout Texto" produces the spreadsheet.
            If cmbContimaticContabil.Text <> "Layout Texto" Then

                lblStatus.Text = "Salvando Informações na planilha em Excel..."
                Application.DoEvents()

                ' The spreadsheet is named after the nickname with ".xls", not with the ".M" name
                ' the error report was written to.
                vNomeArqTxt = txtCaminho.Text + txtApelido.Text
                Dim vNomeArquivo As String = vNomeArqTxt + ".xls"

                If Arquivos.FileExists(vNomeArquivo) Then
                    Arquivos.DeleteFile(vNomeArquivo)
                    System.Threading.Thread.Sleep(3000)
                End If
                ' DB is passed so the export runs its query on the session that holds #final.
                Funcoes.ExportSQL2XLS(DB, "", vNomeArqTxt + ".xls", SQL, False)

                vArquivoGerado = True

            ElseIf cmbContimaticContabil.Text = "Layout Texto" Then
                ' IdLanc starts at the typed first number and is increased before each line, so
                ' the first line carries that number plus one.
                Dim IdLanc As String = txtPrimeiroLançamento.Text.Trim()
                Dim vData, vDebito, vCredito, vValor, vHistorico, vHistPadrao As String

                ProgressBar1.Visible = False
                ' Maximum is the last row index, so a single row gives 0 and the bar still accepts
                ' index 0.
                ProgressBar1.Maximum = ds.Tables(0).Rows.Count - 1

                For I As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    ProgressBar1.Value = I
                    Application.DoEvents()
                    ' For example a typed 100 gives "0000101" on the first line, and the numbers
                    ' rise by one per line.
                    IdLanc = (CDbl(IdLanc) + 1)
                    ' The date text follows the machine's culture; with a day/month/year format,
                    ' "31/03/2024 00:00:00" cut to five characters gives "31/03".
                    vData = ds.Tables(0).Rows.Item(I).Item("DataDocumento").ToString().Trim()
                    vDebito = ds.Tables(0).Rows.Item(I).Item("ContaContabilDebito").ToString().Replace(".", Nothing).Trim()
                    vCredito = ds.Tables(0).Rows.Item(I).Item("ContaContabilCredito").ToString().Replace(".", Nothing).Trim()
                    vValor = Funcoes.MyVal(ds.Tables(0).Rows.Item(I).Item("Valor").ToString().Trim())
                    vHistorico = ds.Tables(0).Rows.Item(I).Item("ComplementoHistoricoPadrao").ToString().Trim()
                    vHistPadrao = ds.Tables(0).Rows.Item(I).Item("CodigoHistoricoPadrao").ToString().Trim()

                    ' Each line is fixed width: seven-digit entry number, five-character date,
                    ' seven-character debit and credit, a value of at least seventeen characters,
                    ' five-digit history code, two hundred characters of complement and
                    ' eighty-four spaces.
                    vTxtDescricao = IdLanc.Trim().PadLeft(7, "0"c)
                    vTxtDescricao += ((vData.Trim() + Space(5))).Substring(0, 5)
                    vTxtDescricao += ((vDebito.Trim() + Space(7))).Substring(0, 7)
                    vTxtDescricao += ((vCredito.Trim() + Space(7))).Substring(0, 7)
                    ' PadRight only pads, so a value longer than seventeen characters is kept
                    ' whole and shifts the following fields.
                    vTxtDescricao += vValor.Trim().PadRight(17, " "c)
                    ' The history code is zero-filled on the left, for example "12" becomes
                    ' "00012".
                    vTxtDescricao += vHistPadrao.Trim().PadLeft(5, "0"c)
                    ' The complement is padded or cut to exactly two hundred characters before
                    ' Funcoes.TiraAcento is applied.
                    vTxtDescricao += Funcoes.TiraAcento((vHistorico.Trim() + Space(200)).Substring(0, 200), "")
                    vTxtDescricao += Space(42)
                    vTxtDescricao += Space(42)

                    ' One line is appended per posting, after any error report already in the
                    ' file.
                    File.AppendAllText(vNomeArqTxt, vTxtDescricao + vbCrLf, System.Text.Encoding.UTF8)

                    vArquivoGerado = True
                Next
            End If

            Me.Cursor = Cursors.Default

            ' A delivery record with an empty description is sent when a file was produced and
            ' TSPED is "S" outside the historic server.
            If vArquivoGerado Then
                MsgBox("Arquivo(s) Gerado(s) Com Sucesso no Formato XLSB, Caso Precise, Favor Abrir o Mesmo no Excel e Converter para XLS!", MsgBoxStyle.Exclamation, "MENSAGEM")

                If MySettingsEstaServidorHistorico <> "S" Then
                    If TSPED = "S" Then
                        Dim ProcessarMaloteTSPED As New TORROREXFuncoes.TSPEDMalote(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
                        ProcessarMaloteTSPED.ProcessarMaloteEntrega(CaixaEntrada, Ano, Mes, "INTC", "", MySettingsUsuarioLogin)
                    End If
                End If
            End If

        Catch ex As OleDbException
            ' Database errors restore the cursor, show the provider message and send a delivery
            ' carrying the full exception text.
            Me.Cursor = Cursors.Default
            MsgBox("Mensagem do Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            If MySettingsEstaServidorHistorico <> "S" Then
                If TSPED = "S" Then
                    Dim ProcessarMaloteTSPED As New TORROREXFuncoes.TSPEDMalote(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
                    ProcessarMaloteTSPED.ProcessarMaloteEntrega(CaixaEntrada, Ano, Mes, "INTC", ex.ToString(), MySettingsUsuarioLogin)
                End If
            End If
        Catch ex As Exception
            ' The cursor is not reset here; the Finally block does it.
            MsgBox("Mensagem: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            If MySettingsEstaServidorHistorico <> "S" Then
                If TSPED = "S" Then
                    Dim ProcessarMaloteTSPED As New TORROREXFuncoes.TSPEDMalote(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
                    ProcessarMaloteTSPED.ProcessarMaloteEntrega(CaixaEntrada, Ano, Mes, "INTC", ex.ToString(), MySettingsUsuarioLogin)
                End If
            End If
        Finally
            ' Runs on every exit from the Try, resetting the form state and closing any connection
            ' that is open.
            ProgressBar1.Visible = False
            Me.Cursor = Cursors.Default
            lblStatus.Text = ""
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            If DB2.State = ConnectionState.Open Then
                DB2.Close()
            End If
        End Try
    End Sub

End Class
