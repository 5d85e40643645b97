' Builds and runs the refresh report of the ICMS crédito outorgado divergence form for the month
' picked in dtpCompetencia. The handler first clears the grid. It then stops on a month outside
' the configured validity range, on the averaged-billing option before April 2022 and on activity
' indicator "0". After that it branches on which of three options is checked. The plain option
' builds one multi-statement SQL batch that fills temp tables #ProdutosSefaz and #t and ends in a
' SELECT, which goes with ConnectionStringSPED to PopularGrid. The averaged option runs a stored
' procedure through the shared cmd and binds its first two result sets to dtg and dtg2, and in
' both query options the E113 button follows whether rows came back.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class frmTORROREXDivergenciasICMSCreditoOutorgado
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every early Exit Sub comes after LimpaGrid, so a rejected run still leaves the grid empty.
    ''' The button updates at the end run only when no check stops the handler.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        Dim I As Integer
        Dim J As Integer
        Dim K As Integer
        Dim ds As DataSet
        Dim DataAdapter As OleDbDataAdapter
        Dim Sql As String
        Dim connectionStringSpedTrans As String
        Dim Mes As String
        Dim Ano As String

        Call LimpaGrid()

        ' Mes and Ano are zero-padded text, e.g. March 2024 gives "03" and "2024". They are reused
        ' both in SQL literals and in "01/MM/YYYY" strings given to CDate in day/month/year order.
        Mes = Format(dtpCompetencia.Value.Month, "00")
        Ano = Format(dtpCompetencia.Value.Year, "0000")

        ' The first day of the chosen month must lie between VigenciaInicialCreditoOutorgado and
        ' VigenciaFinalCreditoOutorgado, inclusive at both ends.
        If CDate("01/" & Mes & "/" & Ano) < VigenciaInicialCreditoOutorgado Or CDate("01/" & Mes & "/" & Ano) > VigenciaFinalCreditoOutorgado Then

            ' For the group named DORMENIA the run still stops here, just without a message.
            If GrupoEconomico <> "DORMENIA" Then
                MsgBox("O período selecionado não tem vigência parametrizada na Caixa de Entrada!", MsgBoxStyle.Critical, "MENSAGEM")
            End If
            Exit Sub
        End If

        If btnCreditoOutorgadoComMediaNoFaturamento.Checked = True Then
            ' Because the test uses <=, March 2022 is still rejected and April 2022 is the first
            ' month accepted.
            If CDate("01/" & Mes & "/" & Ano) <= CDate("01/03/2022") Then
                If GrupoEconomico <> "DORMENIA" Then
                    MsgBox("Esta funcionalidade é permitida a partir de 01/04/2022, conforme Portaria SRE N.09/22 - Artigo 5º", MsgBoxStyle.Critical, "MENSAGEM")
                End If
                Exit Sub
            End If
        End If

        ' Indicator "0" stops every option. Further down only "1" and "2" produce a query.
        If IndAtiv = "0" Then
            If GrupoEconomico <> "DORMENIA" Then
                MsgBox("O Indicador de Atividade da caixa de entrada é '0 - Industrial ou Equiparado a Industria'. O cálculo do Crédito Outorgado não é permitido para este Indicador de Atividade. ", MsgBoxStyle.Critical, "MENSAGEM")
            End If
            Exit Sub
        End If

        dtg.Height = 551

        ' The txtAte leave handler is invoked directly, so its effect on the day fields is in
        ' place before txtDe and txtAte are read into the SQL date ranges.
        txtAte_Leave_LostFocus(sender, e)

        ' Lets the form repaint the cleared grid before the possibly long query starts.
        System.Windows.Forms.Application.DoEvents()

        ' Both strings start empty. When IndAtiv or the document type matches no branch below,
        ' PopularGrid receives an empty Sql.
        Sql = ""
        connectionStringSpedTrans = ""

        ' This check runs after the grid was cleared and resized, so a missing option still leaves
        ' an empty grid.
        If btnCreditoOutorgado.Checked = False And btnDivergenciaCreditoOutorgado.Checked = False And btnCreditoOutorgadoComMediaNoFaturamento.Checked = False Then
            MsgBox("Nenhuma Opção de Divergência Selecionada!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' With CredOutorgado other than "S" no query runs, and only the closing button updates
        ' apply.
        If CredOutorgado = "S" Then

            If btnCreditoOutorgado.Checked = True Then
                ' The answer is kept in CredOutorgadoSintetico and picks between the grouped
                ' SELECT and the row-level SELECT that end the batch.
                If MsgBox("Deseja imprimir o relatório sintético ?", MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.Yes Then
                    CredOutorgadoSintetico = True
                Else
                    CredOutorgadoSintetico = False
                End If

                ' Enabled before the query runs, and disabled again at the end if dtg comes back
                ' with no rows.
                btnGerarEstornoE113.Enabled = True

                ' The automatic E113 step runs only while AjusteCreditoOutorgadoRealizado is
                ' False, and always before the report query is built.
                If AjusteCreditoOutorgadoRealizado = False Then
                    GerarEstornoE113_Automatico()
                End If

                connectionStringSpedTrans = ConnectionStringSPED
                Sql = ""

                If IndAtiv = "1" Or IndAtiv = "2" Then

                    If cmbTipoDocumento.Text.Trim = "Entrada" Then

                        ' The whole batch is one string (CREATE TABLE, SELECT INTO, INSERT,
                        ' DELETE, two UPDATEs, final SELECT) sent in one call, so both temp tables
                        ' exist for every statement that uses them. Each fragment ends in a space
                        ' and carriage return so adjacent fragments never run tokens together.
                        Sql = "  CREATE TABLE #t (" & Space(1) & vbCr
                        Sql = Sql & " DT_DOC smalldatetime," & Space(1) & vbCr
                        Sql = Sql & " DT_E_S smalldatetime," & Space(1) & vbCr
                        Sql = Sql & " NUM_DOC int," & Space(1) & vbCr
                        Sql = Sql & " COD_PART char(14)," & Space(1) & vbCr
                        Sql = Sql & " RazaoSocial varchar(255)," & Space(1) & vbCr
                        Sql = Sql & " Atividade char(1)," & Space(1) & vbCr
                        Sql = Sql & " COD_MOD char(2)," & Space(1) & vbCr
                        Sql = Sql & " COD_ITEM varchar(60)," & Space(1) & vbCr
                        Sql = Sql & " Descricao varchar(100)," & Space(1) & vbCr
                        Sql = Sql & " CFOP char(4)," & Space(1) & vbCr
                        Sql = Sql & " XML_CST_ICMS char(3)," & Space(1) & vbCr
                        Sql = Sql & " VL_ITEM decimal(12,2)," & Space(1) & vbCr
                        Sql = Sql & " XML_VL_BC_ICMS decimal(12,2)," & Space(1) & vbCr
                        Sql = Sql & " XML_ALIQ_ICMS decimal(12,2), " & Space(1) & vbCr
                        Sql = Sql & " XML_ALIQ_REDUC decimal(12,2), " & Space(1) & vbCr
                        Sql = Sql & " XML_VL_ICMS decimal(12,2)," & Space(1) & vbCr
                        Sql = Sql & " VL_DOC decimal(12,2)," & Space(1) & vbCr
                        Sql = Sql & " CST_ICMS char(3)," & Space(1) & vbCr
                        Sql = Sql & " VL_BC_ICMS decimal(12,2)," & Space(1) & vbCr
                        Sql = Sql & " ALIQ_ICMS decimal(12,2), " & Space(1) & vbCr
                        Sql = Sql & " VL_ICMS decimal(12,2)," & Space(1) & vbCr
                        Sql = Sql & " Diferenca decimal(12,2)," & Space(1) & vbCr
                        Sql = Sql & " COD_NCM char(60))" & Space(1) & vbCr

                        ' #ProdutosSefaz keeps catalog products with a positive CreditoOutorgado
                        ' rate for this UF, the fixed cnpjcpfMandatorio literal and
                        ' ArtigoCreditoOutorgado '22'. The joins below let only these products
                        ' into #t.
                        Sql = Sql & "Select s.Produto, CreditoOutorgado , p.Descricao" & Space(1) & vbCr
                        Sql = Sql & " into #ProdutosSefaz " & Space(1) & vbCr
                        Sql = Sql & " from ProdutosSefaz s (NOLOCK), Produtos p (NOLOCK)" & Space(1) & vbCr
                        Sql = Sql & " Where s.Produto = p.Produto " & Space(1) & vbCr

                        Sql = Sql & " and s.cnpjcpfMandatorio = p.cnpjcpfMandatorio" & Space(1) & vbCr

                        Sql += " and UF = " & Funcoes.aspas(UF) & Space(1) & vbCr
                        Sql = Sql & " and s.cnpjcpfMandatorio = '99999999999999'" & Space(1) & vbCr
                        Sql = Sql & " and s.CreditoOutorgado	> 0 " & Space(1) & vbCr
                        Sql = Sql & " and s.ArtigoCreditoOutorgado = '22'" & Space(1) & vbCr

                        ' The fragment from Funcoes.AjustaAtividade for IndAtiv and alias s is
                        ' placed directly after the preceding condition.
                        Sql = Sql & Funcoes.AjustaAtividade(IndAtiv, "s") & Space(1) & vbCr

                        ' Two date conditions: the first day of the month must fall inside the
                        ' product row's own VigenciaInicio..VigenciaFinal and inside the
                        ' configured global range.
                        Sql = Sql & " and " & Funcoes.SQLDate("01/" & Mes & "/" & Ano, "S", "") & " between VigenciaInicio and VigenciaFinal" & Space(1) & vbCr
                        Sql = Sql & " and " & Funcoes.SQLDate("01/" & Mes & "/" & Ano, "S", "") & " between " & Funcoes.SQLDate(CStr(VigenciaInicialCreditoOutorgado), "S", "") & " and " & Funcoes.SQLDate(CStr(VigenciaFinalCreditoOutorgado), "S", "") & Space(1) & vbCr

                        ' Insert and SELECT lists both have 22 entries, matched by position.
                        ' Atividade is left out here and filled by a later UPDATE.
                        Sql = Sql & "INSERT #t (" & Space(1) & vbCr
                        Sql = Sql & "DT_DOC," & Space(1) & vbCr
                        Sql = Sql & "DT_E_S," & Space(1) & vbCr
                        Sql = Sql & "NUM_DOC," & Space(1) & vbCr
                        Sql = Sql & "COD_PART," & Space(1) & vbCr
                        Sql = Sql & "RazaoSocial," & Space(1) & vbCr
                        Sql = Sql & "COD_MOD," & Space(1) & vbCr
                        Sql = Sql & "COD_ITEM," & Space(1) & vbCr
                        Sql = Sql & "Descricao," & Space(1) & vbCr
                        Sql = Sql & "CFOP," & Space(1) & vbCr
                        Sql = Sql & "XML_CST_ICMS," & Space(1) & vbCr
                        Sql = Sql & "VL_ITEM," & Space(1) & vbCr
                        Sql = Sql & "XML_VL_BC_ICMS," & Space(1) & vbCr
                        Sql = Sql & "XML_ALIQ_ICMS," & Space(1) & vbCr
                        Sql = Sql & "XML_ALIQ_REDUC," & Space(1) & vbCr
                        Sql = Sql & "XML_VL_ICMS," & Space(1) & vbCr
                        Sql = Sql & "VL_DOC," & Space(1) & vbCr
                        Sql = Sql & "CST_ICMS," & Space(1) & vbCr
                        Sql = Sql & "VL_BC_ICMS," & Space(1) & vbCr
                        Sql = Sql & "ALIQ_ICMS," & Space(1) & vbCr
                        Sql = Sql & "VL_ICMS," & Space(1) & vbCr
                        Sql = Sql & "Diferenca," & Space(1) & vbCr
                        Sql = Sql & "COD_NCM)" & Space(1) & vbCr

                        Sql = Sql & "SELECT" & Space(1) & vbCr
                        Sql = Sql & "DT_DOC," & Space(1) & vbCr
                        Sql = Sql & "DT_E_S," & Space(1) & vbCr
                        Sql = Sql & "b.NUM_DOC," & Space(1) & vbCr
                        Sql = Sql & "b.COD_PART," & Space(1) & vbCr
                        Sql = Sql & "b.R150_PART_NOME," & Space(1) & vbCr
                        Sql = Sql & "b.COD_MOD," & Space(1) & vbCr
                        Sql = Sql & "C170_COD_ITEM," & Space(1) & vbCr
                        ' This is the T-SQL "alias = expression" form, so the stored description
                        ' is the catalog s.Descricao, not the item's own text.
                        Sql = Sql & "C170_DESCR_COMPL = s.Descricao," & Space(1) & vbCr
                        Sql = Sql & "C170_CFOP," & Space(1) & vbCr
                        Sql = Sql & "XMLCST_ICMS," & Space(1) & vbCr
                        Sql = Sql & "C170_VL_ITEM," & Space(1) & vbCr
                        ' XML_VL_BC_ICMS, XML_ALIQ_ICMS, XML_ALIQ_REDUC and XML_VL_ICMS come from
                        ' RFDNota1Item i, while the plain columns come from the C170 data in
                        ' Buffer_C100. This pairing is what Diferenca compares later.
                        Sql = Sql & "i.ValorBaseICMS," & Space(1) & vbCr
                        Sql = Sql & "i.ICMS," & Space(1) & vbCr
                        Sql = Sql & "i.ReducaoBaseICMS," & Space(1) & vbCr
                        Sql = Sql & "i.ValorICMS," & Space(1) & vbCr
                        ' Subtracts vICMSDeson and C170_VL_DESC from C170_VL_ITEM and adds the
                        ' eight other listed amounts, each null read as zero. E.g. item 100,
                        ' vICMSDeson 10, discount 5, C170_VL_FRT 2 and the rest null gives 87.
                        Sql = Sql & "VL_DOC = (isnull(b.C170_VL_ITEM,0) - isnull(b.vICMSDeson,0) -isnull(b.C170_VL_DESC,0) + isnull(b.C170_VL_FRT,0) + isnull(b.C170_VL_SEG,0) + isnull(b.C170_VL_OUT_DA,0) + isnull(b.C170_ValorII,0) +  isnull(b.C170_VL_ICMS_ST,0) + isnull(b.VL_ICMS_ST_FCP,0) + isnull(b.C170_VL_IPI_DEVOL,0) + isnull(b.C170_VL_IPI,0))," & Space(1) & vbCr

                        Sql = Sql & "C170_CST_ICMS," & Space(1) & vbCr
                        Sql = Sql & "C170_VL_BC_ICMS, " & Space(1) & vbCr
                        Sql = Sql & "C170_ALIQ_ICMS ," & Space(1) & vbCr
                        Sql = Sql & "C170_VL_ICMS ," & Space(1) & vbCr
                        Sql = Sql & "Diferenca = convert(decimal(12,2),0), " & Space(1) & vbCr
                        Sql = Sql & "COD_NCM = R200_COD_NCM " & Space(1) & vbCr
                        ' The comma joins act as inner joins, so a C100 item with no matching
                        ' note, note item, participant or catalog product drops out.
                        Sql = Sql & " FROM Buffer_C100 b WITH (NOLOCK) , #ProdutosSefaz s ,RFDNota1 n WITH (NOLOCK), RFDNota1Item i WITH (NOLOCK),Participante p WITH (NOLOCK)" & Space(1) & vbCr


                        ' Ano and Mes are compared as the zero-padded strings, e.g. '03' rather
                        ' than 3.
                        Sql += " Where b.Ano =" & Funcoes.aspas(Ano) & Space(1) & vbCr
                        Sql += " and b.Mes =" & Funcoes.aspas(Mes) & Space(1) & vbCr
                        Sql += " and b.CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
                        Sql = Sql & " and b.CaixaEntrada = n.CaixaEntrada " & Space(1) & vbCr
                        ' Entry side: only IND_OPER '0' rows with Status 'C'.
                        Sql = Sql & " and b.IND_OPER =  '0'" & Space(1) & vbCr
                        Sql = Sql & " AND b.Status = 'C' " & Space(1) & vbCr

                        Sql = Sql & " and n.CNPJCPFEmitente =  p.cnpjcpf" & Space(1) & vbCr

                        Sql = Sql & " and b.C170_COD_ITEM = s.Produto" & Space(1) & vbCr

                        ' Note items are tied to the C170 line by number, series, inbox and issuer
                        ' plus C170_NUM_ITEM = Sequencial, and the note to the C100 row by access
                        ' key.
                        Sql = Sql & " AND n.Numero	= i.Numero" & Space(1) & vbCr
                        Sql = Sql & " and n.Serie		= i.Serie " & Space(1) & vbCr

                        Sql = Sql & " and n.CaixaEntrada = i.CaixaEntrada" & Space(1) & vbCr
                        Sql = Sql & " and n.CNPJCPFEmitente = i.CNPJCPFEmitente " & Space(1) & vbCr

                        Sql = Sql & " and b.CHV_NFE = n.ChaveAcessoNFE" & Space(1) & vbCr
                        Sql = Sql & " and b.C170_NUM_ITEM = i.Sequencial " & Space(1) & vbCr
                        Sql = Sql & " AND b.C170_CFOP <> '1403'" & Space(1) & vbCr

                        ' Entries are filtered by DT_E_S, built from the day fields. E.g. txtDe
                        ' "1" and txtAte "15" with 03/2024 give "1/03/2024" to "15/03/2024".
                        Sql = Sql & " AND DT_E_S between " & Funcoes.SQLDate(txtDe.Text & "/" & Mes & "/" & Ano, "S", "") & " AND " & Funcoes.SQLDate(txtAte.Text & "/" & Mes & "/" & Ano, "S", "") & Space(1) & vbCr
                        ' Entry documents with COD_SIT '02' or '03' are left out. The exit C100
                        ' part drops '02' to '05', and the C800 part only '02'.
                        Sql = Sql & " AND  COD_SIT NOT IN ('02', '03')" & Space(1) & vbCr

                        ' Removes rows with a CFOP in the list and a CST ending in '41' (last two
                        ' characters of the trimmed value, so '041' matches). The rows must also
                        ' have a zero or null XML base, rate and ICMS and be dated after
                        ' 2024-01-01.
                        Sql = Sql & " delete from #t" & Space(1) & vbCr
                        Sql = Sql & " Where CFOP in ('1152','1209','2152','2209') " & Space(1) & vbCr
                        Sql = Sql & " and right(rtrim(CST_ICMS),2) = '41' " & Space(1) & vbCr
                        Sql = Sql & " and isnull(XML_VL_BC_ICMS,0) = 0 " & Space(1) & vbCr
                        Sql = Sql & " and isnull(XML_ALIQ_ICMS,0) = 0 " & Space(1) & vbCr
                        Sql = Sql & " and isnull(XML_VL_ICMS,0) = 0 " & Space(1) & vbCr
                        Sql = Sql & " and DT_DOC > '2024-01-01' " & Space(1) & vbCr

                        ' Diferenca is XML ICMS minus declared C170 ICMS, e.g. 18.00 against 12.00
                        ' gives 6.00. It turns negative when the C170 figure is higher.
                        Sql = Sql & " Update #t" & Space(1) & vbCr
                        Sql = Sql & " Set Diferenca = XML_VL_ICMS - VL_ICMS  " & Space(1) & vbCr
                        ' Atividade comes from Participante.Ativ39ICMS matched on COD_PART. Rows
                        ' with no matching participant keep a null.
                        Sql = Sql & " Update #t" & Space(1) & vbCr
                        Sql = Sql & " Set Atividade = Ativ39ICMS " & Space(1) & vbCr
                        Sql = Sql & " From Participante " & Space(1) & vbCr
                        Sql = Sql & " Where COD_PART = cnpjcpf" & Space(1) & vbCr

                        ' Grouped output sums the values per item, CFOP, NCM, model, description,
                        ' both CSTs and both rates, so document numbers and dates disappear. The
                        ' NUM_DOC filter exists only in the detailed output.
                        If CredOutorgadoSintetico = True Then
                            Sql = Sql & "SELECT "
                            Sql = Sql & " COD_MOD," & Space(1) & vbCr
                            Sql = Sql & " COD_ITEM," & Space(1) & vbCr
                            Sql = Sql & " Descricao," & Space(1) & vbCr
                            Sql = Sql & " CFOP," & Space(1) & vbCr
                            Sql = Sql & " COD_NCM," & Space(1) & vbCr
                            Sql = Sql & " SUM(VL_DOC) VL_DOC," & Space(1) & vbCr
                            Sql = Sql & " XML_CST_ICMS," & Space(1) & vbCr
                            Sql = Sql & " SUM(XML_VL_BC_ICMS) XML_VL_BC_ICMS," & Space(1) & vbCr
                            Sql = Sql & " XML_ALIQ_ICMS," & Space(1) & vbCr
                            Sql = Sql & " SUM(XML_VL_ICMS) XML_VL_ICMS," & Space(1) & vbCr
                            Sql = Sql & " CST_ICMS, " & Space(1) & vbCr
                            Sql = Sql & " SUM(VL_BC_ICMS) VL_BC_ICMS," & Space(1) & vbCr
                            Sql = Sql & " ALIQ_ICMS, " & Space(1) & vbCr
                            Sql = Sql & " SUM(VL_ICMS) VL_ICMS," & Space(1) & vbCr
                            Sql = Sql & " SUM(Diferenca) Diferenca" & Space(1) & vbCr
                            Sql = Sql & "  FROM #t GROUP  BY COD_ITEM, CFOP, COD_NCM, COD_MOD, Descricao, XML_CST_ICMS, CST_ICMS, XML_ALIQ_ICMS, ALIQ_ICMS" & Space(1) & vbCr
                        Else
                            Sql += "SELECT * FROM #t "

                            ' An empty field lists every row. Otherwise single quotes are doubled
                            ' before the text goes through Funcoes.aspas and is compared with the
                            ' int column NUM_DOC.
                            If txtNroNF.Text.Length <> 0 Then
                                Sql += " WHERE NUM_DOC = " & Funcoes.aspas(txtNroNF.Text.Replace("'", "''"))
                            End If

                            Sql = Sql & " ORDER BY DT_E_S, COD_ITEM" & Space(1) & vbCr
                        End If

                    ElseIf cmbTipoDocumento.Text.Trim = "Saída" Then

                        ' The exit-side #t has 19 columns and takes rows from two sources,
                        ' Buffer_C100 and Buffer_C800, before the catalog rate is applied.
                        Sql = "  CREATE TABLE #t (" & Space(1) & vbCr
                        Sql = Sql & " DT_DOC smalldatetime," & Space(1) & vbCr
                        Sql = Sql & " NR_SAT char(20)," & Space(1) & vbCr
                        Sql = Sql & " NUM_DOC int," & Space(1) & vbCr
                        Sql = Sql & " COD_MOD char(2)," & Space(1) & vbCr
                        Sql = Sql & " COD_ITEM varchar(60)," & Space(1) & vbCr
                        Sql = Sql & " Descricao varchar(100)," & Space(1) & vbCr
                        Sql = Sql & " CFOP char(4)," & Space(1) & vbCr
                        Sql = Sql & " CST_ICMS char(3)," & Space(1) & vbCr
                        Sql = Sql & " VL_OPR decimal(12,2)," & Space(1) & vbCr
                        Sql = Sql & " VL_ITEM decimal(12,2)," & Space(1) & vbCr
                        Sql = Sql & " VL_BC_ICMS decimal(12,2)," & Space(1) & vbCr
                        Sql = Sql & " ALIQ_ICMS decimal(12,2), " & Space(1) & vbCr
                        Sql = Sql & " VL_ICMS decimal(12,2)," & Space(1) & vbCr
                        Sql = Sql & " VL_DOC decimal(12,2)," & Space(1) & vbCr
                        Sql = Sql & " VL_BC_ICMS_CADPROD decimal(12,2), " & Space(1) & vbCr
                        Sql = Sql & " Aliq decimal(5,2)," & Space(1) & vbCr
                        Sql = Sql & " ValorEstorno decimal(12,2)," & Space(1) & vbCr
                        Sql = Sql & " XML_ReducaoBaseICMS decimal(12,2)," & Space(1) & vbCr
                        Sql = Sql & " COD_NCM char(60))" & Space(1) & vbCr


                        ' Same product selection and date conditions as on the entry side.
                        Sql = Sql & "Select s.Produto, CreditoOutorgado, p.Descricao " & Space(1) & vbCr
                        Sql = Sql & " into #ProdutosSefaz " & Space(1) & vbCr
                        Sql = Sql & " from ProdutosSefaz s (NOLOCK) , Produtos p (NOLOCK)" & Space(1) & vbCr
                        Sql = Sql & " Where s.Produto = p.Produto" & Space(1) & vbCr

                        Sql = Sql & " and s.cnpjcpfMandatorio = p.cnpjcpfMandatorio " & Space(1) & vbCr
                        Sql += " and UF = " & Funcoes.aspas(UF) & Space(1) & vbCr
                        Sql = Sql & " and s.cnpjcpfMandatorio = '99999999999999'" & Space(1) & vbCr
                        Sql = Sql & " and s.CreditoOutorgado	> 0 " & Space(1) & vbCr
                        Sql = Sql & " and s.ArtigoCreditoOutorgado = '22'" & Space(1) & vbCr

                        Sql = Sql & Funcoes.AjustaAtividade(IndAtiv, "s") & Space(1) & vbCr

                        Sql = Sql & " and " & Funcoes.SQLDate("01/" & Mes & "/" & Ano, "S", "") & " between VigenciaInicio and VigenciaFinal" & Space(1) & vbCr
                        Sql = Sql & " and " & Funcoes.SQLDate("01/" & Mes & "/" & Ano, "S", "") & " between " & Funcoes.SQLDate(CStr(VigenciaInicialCreditoOutorgado), "S", "") & " and " & Funcoes.SQLDate(CStr(VigenciaFinalCreditoOutorgado), "S", "") & Space(1) & vbCr

                        ' Columns map by position, so the zero constants aliased Aliquota and
                        ' VL_ICMS land in Aliq and ValorEstorno. Both start at 0 and are set by
                        ' the UPDATE from #ProdutosSefaz.
                        Sql = Sql & "INSERT #t (" & Space(1) & vbCr
                        Sql = Sql & "DT_DOC," & Space(1) & vbCr
                        Sql = Sql & "NR_SAT," & Space(1) & vbCr
                        Sql = Sql & "NUM_DOC," & Space(1) & vbCr
                        Sql = Sql & "COD_MOD," & Space(1) & vbCr
                        Sql = Sql & "COD_ITEM," & Space(1) & vbCr
                        Sql = Sql & "Descricao," & Space(1) & vbCr
                        Sql = Sql & "CFOP," & Space(1) & vbCr
                        Sql = Sql & "CST_ICMS," & Space(1) & vbCr
                        Sql = Sql & "VL_OPR," & Space(1) & vbCr
                        Sql = Sql & "VL_ITEM," & Space(1) & vbCr
                        Sql = Sql & "VL_BC_ICMS," & Space(1) & vbCr
                        Sql = Sql & "ALIQ_ICMS," & Space(1) & vbCr
                        Sql = Sql & "VL_ICMS," & Space(1) & vbCr
                        Sql = Sql & "VL_DOC," & Space(1) & vbCr
                        Sql = Sql & "VL_BC_ICMS_CADPROD," & Space(1) & vbCr
                        Sql = Sql & "Aliq," & Space(1) & vbCr
                        Sql = Sql & "ValorEstorno," & Space(1) & vbCr
                        Sql = Sql & "XML_ReducaoBaseICMS," & Space(1) & vbCr
                        Sql = Sql & "COD_NCM)" & Space(1) & vbCr
                        Sql = Sql & "SELECT" & Space(1) & vbCr
                        Sql = Sql & "DT_DOC," & Space(1) & vbCr
                        ' NR_SAT is empty for C100 rows and filled only from Buffer_C800.
                        Sql = Sql & "''," & Space(1) & vbCr
                        Sql = Sql & "b.NUM_DOC," & Space(1) & vbCr
                        Sql = Sql & "b.COD_MOD," & Space(1) & vbCr
                        Sql = Sql & "C170_COD_ITEM," & Space(1) & vbCr
                        Sql = Sql & "C170_DESCR_COMPL," & Space(1) & vbCr
                        ' The stored CFOP is XML_CFOPItem, while the CFOP filters below test
                        ' C170_CFOP, so the value kept in #t can differ from the one filtered on.
                        Sql = Sql & "XML_CFOPItem," & Space(1) & vbCr
                        Sql = Sql & "C170_CST_ICMS," & Space(1) & vbCr
                        ' VL_OPR subtracts vICMSDeson only when MotivoICMSDeson is 7 or 8 or
                        ' FlagAbaterICMSDeson is 'S', whereas VL_DOC below always subtracts it.
                        ' E.g. item 100, vICMSDeson 10, discount 5, C170_VL_FRT 2 gives VL_DOC 87,
                        ' and VL_OPR 87 under motive 7 or 97 otherwise.
                        Sql = Sql & "VL_OPR = (isnull(b.C170_VL_ITEM,0) - (case when MotivoICMSDeson in (7,8) or IsNull (FlagAbaterICMSDeson,'N') = 'S' then  isnull(b.vICMSDeson,0) else 0 end) - isnull(b.C170_VL_DESC,0) + isnull(b.C170_VL_FRT,0) + isnull(b.C170_VL_SEG,0) + isnull(b.C170_VL_OUT_DA,0) + isnull(b.C170_ValorII,0) +  isnull(b.C170_VL_ICMS_ST,0) + isnull(b.VL_ICMS_ST_FCP,0) + isnull(b.C170_VL_IPI_DEVOL,0) + isnull(b.C170_VL_IPI,0))," & Space(1) & vbCr
                        Sql = Sql & "C170_VL_ITEM," & Space(1) & vbCr
                        Sql = Sql & "C170_VL_BC_ICMS," & Space(1) & vbCr
                        Sql = Sql & "C170_ALIQ_ICMS," & Space(1) & vbCr
                        Sql = Sql & "C170_VL_ICMS," & Space(1) & vbCr
                        Sql = Sql & "VL_DOC = (isnull(b.C170_VL_ITEM,0) - isnull(b.vICMSDeson,0) -isnull(b.C170_VL_DESC,0) + isnull(b.C170_VL_FRT,0) + isnull(b.C170_VL_SEG,0) + isnull(b.C170_VL_OUT_DA,0) + isnull(b.C170_ValorII,0) +  isnull(b.C170_VL_ICMS_ST,0) + isnull(b.VL_ICMS_ST_FCP,0) + isnull(b.C170_VL_IPI_DEVOL,0) + isnull(b.C170_VL_IPI,0))," & Space(1) & vbCr
                        ' The credit base uses only item, discount, C170_VL_FRT and C170_VL_OUT_DA
                        ' without isnull. A null in any of the four makes the base null, and the
                        ' later ValorEstorno null as well.
                        Sql = Sql & "VL_BC_ICMS_CADPROD = (C170_VL_ITEM - C170_VL_DESC + C170_VL_FRT + C170_VL_OUT_DA), " & Space(1) & vbCr

                        Sql = Sql & "Aliquota = convert(decimal(12,2),0)," & Space(1) & vbCr
                        Sql = Sql & "VL_ICMS = convert(decimal(12,2),0)," & Space(1) & vbCr

                        Sql = Sql & "XML_ReducaoBaseICMS," & Space(1) & vbCr
                        Sql = Sql & "R200_COD_NCM" & Space(1) & vbCr
                        Sql = Sql & "FROM Buffer_C100 b (NOLOCK) " & Space(1) & vbCr
                        Sql += "INNER JOIN #ProdutosSefaz s on b.C170_COD_ITEM = s.Produto "

                        Sql += "Where b.Ano =" & Funcoes.aspas(Ano) & Space(1) & vbCr
                        Sql += "AND b.Mes =" & Funcoes.aspas(Mes) & Space(1) & vbCr
                        Sql += "AND b.CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr

                        Sql = Sql & "AND b.Status = 'C' " & Space(1) & vbCr

                        ' Exit side: only Ind_Oper '1' rows.
                        Sql = Sql & "AND b.Ind_Oper = '1'" & Space(1) & vbCr

                        ' Months up to March 2022 accept only the fixed CFOP list, and later
                        ' months accept any CFOP starting with '5'. E.g. 02/2022 uses the list and
                        ' 05/2022 the prefix. The date string here is in year/month/day order.
                        If CDate(Ano & "/" & Mes & "/01") <= CDate("2022/03/01") Then
                            Sql = Sql & "AND b.C170_CFOP in ('5101','5102','5105','5106','5109','5114','5152','5401','5405','5910','5922')" & Space(1) & vbCr
                        Else
                            Sql += "AND LEFT(b.C170_CFOP,1) = '5' "
                        End If

                        ' Exit rows are filtered by document date DT_DOC, not by DT_E_S.
                        Sql = Sql & "AND DT_DOC BETWEEN " & Funcoes.SQLDate(txtDe.Text & "/" & Mes & "/" & Ano, "S", "") & " AND " & Funcoes.SQLDate(txtAte.Text & "/" & Mes & "/" & Ano, "S", "") & Space(1) & vbCr
                        Sql = Sql & "AND COD_SIT NOT IN ('02', '03', '04', '05')" & Space(1) & vbCr
                        Sql = Sql & "AND b.C170_CFOP not in ('5929','5927')" & Space(1) & vbCr

                        ' The second insert adds C800 coupon items: NUM_CFE goes to NUM_DOC and
                        ' the model column is fixed at '59'.
                        Sql = Sql & "INSERT #t (" & Space(1) & vbCr
                        Sql = Sql & "DT_DOC," & Space(1) & vbCr
                        Sql = Sql & "NR_SAT," & Space(1) & vbCr
                        Sql = Sql & "NUM_DOC," & Space(1) & vbCr
                        Sql = Sql & "COD_MOD," & Space(1) & vbCr
                        Sql = Sql & "COD_ITEM," & Space(1) & vbCr
                        Sql = Sql & "Descricao," & Space(1) & vbCr
                        Sql = Sql & "CFOP," & Space(1) & vbCr
                        Sql = Sql & "CST_ICMS," & Space(1) & vbCr
                        Sql = Sql & "VL_OPR," & Space(1) & vbCr
                        Sql = Sql & "VL_ITEM," & Space(1) & vbCr
                        Sql = Sql & "VL_BC_ICMS," & Space(1) & vbCr
                        Sql = Sql & "ALIQ_ICMS," & Space(1) & vbCr
                        Sql = Sql & "VL_ICMS," & Space(1) & vbCr
                        Sql = Sql & "VL_DOC," & Space(1) & vbCr
                        Sql = Sql & "VL_BC_ICMS_CADPROD," & Space(1) & vbCr
                        Sql = Sql & "Aliq," & Space(1) & vbCr
                        Sql = Sql & "ValorEstorno," & Space(1) & vbCr
                        Sql = Sql & "XML_ReducaoBaseICMS," & Space(1) & vbCr
                        Sql = Sql & "COD_NCM)" & Space(1) & vbCr

                        Sql = Sql & "SELECT" & Space(1) & vbCr
                        Sql = Sql & "DT_DOC," & Space(1) & vbCr
                        Sql = Sql & "b.NR_SAT," & Space(1) & vbCr
                        Sql = Sql & "b.NUM_CFE," & Space(1) & vbCr
                        Sql = Sql & "'59'," & Space(1) & vbCr
                        Sql = Sql & "COD_ITEM," & Space(1) & vbCr
                        Sql = Sql & "b.Descricao," & Space(1) & vbCr
                        Sql = Sql & "CFOP," & Space(1) & vbCr
                        Sql = Sql & "CST_ICMS," & Space(1) & vbCr
                        ' For coupons, VL_OPR, VL_DOC (the second expression aliased VL_ITEM) and
                        ' the credit base are all item value minus discount. E.g. 50 and 2 give 48
                        ' in all three, while VL_ITEM keeps 50.
                        Sql = Sql & "VL_OPR = isnull(VL_ITEM,0) - isnull(VL_DESC,0)," & Space(1) & vbCr
                        Sql = Sql & "VL_ITEM," & Space(1) & vbCr
                        Sql = Sql & "VL_BC_ICMS," & Space(1) & vbCr
                        Sql = Sql & "ALIQ_ICMS," & Space(1) & vbCr
                        Sql = Sql & "VL_ICMS," & Space(1) & vbCr
                        Sql = Sql & "VL_ITEM = isnull(VL_ITEM,0) - isnull(VL_DESC,0)," & Space(1) & vbCr
                        Sql = Sql & "VL_BC_ICMS_CADPROD = isnull(VL_ITEM,0) - isnull(VL_DESC,0)," & Space(1) & vbCr
                        Sql = Sql & "Aliquota = convert(decimal(12,2),0)," & Space(1) & vbCr
                        Sql = Sql & "VL_ICMS = convert(decimal(12,2),0)," & Space(1) & vbCr
                        ' XML_ReducaoBaseICMS is 0 for every coupon row.
                        Sql = Sql & "0," & Space(1) & vbCr
                        Sql = Sql & "NCM" & Space(1) & vbCr
                        Sql = Sql & "FROM Buffer_C800 b (NOLOCK) " & Space(1) & vbCr
                        Sql += "INNER JOIN #ProdutosSefaz s on b.COD_ITEM = s.Produto "
                        Sql += "Where b.Ano =" & Funcoes.aspas(Ano) & Space(1) & vbCr
                        Sql += "AND b.Mes =" & Funcoes.aspas(Mes) & Space(1) & vbCr
                        Sql += "AND b.CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr

                        Sql = Sql & "AND b.Status = 'C' " & Space(1) & vbCr

                        If CDate(Ano & "/" & Mes & "/01") <= CDate("2022/03/01") Then
                            Sql = Sql & "AND b.CFOP in ('5101','5102','5105','5106','5109','5114','5152','5401','5405','5910','5922')" & Space(1) & vbCr
                        Else
                            Sql += "AND LEFT(b.CFOP,1) = '5' "
                        End If

                        Sql = Sql & "AND DT_DOC BETWEEN " & Funcoes.SQLDate(txtDe.Text & "/" & Mes & "/" & Ano, "S", "") & " AND " & Funcoes.SQLDate(txtAte.Text & "/" & Mes & "/" & Ano, "S", "") & Space(1) & vbCr & vbCr
                        Sql = Sql & "AND COD_SIT <> '02' " & Space(1) & vbCr
                        Sql = Sql & "AND CFOP not in ('5929','5927')" & Space(1) & vbCr

                        ' Same removal rule as on the entry side, here with the exit CFOP list and
                        ' tested on the declared base, rate and ICMS.
                        Sql = Sql & " delete from #t" & Space(1) & vbCr
                        Sql = Sql & " Where CFOP in ('5152','6152','5209','6209') " & Space(1) & vbCr
                        Sql = Sql & " and right(rtrim(CST_ICMS),2) = '41' " & Space(1) & vbCr
                        Sql = Sql & " and isnull(VL_BC_ICMS,0) = 0 " & Space(1) & vbCr
                        Sql = Sql & " and isnull(ALIQ_ICMS,0) = 0 " & Space(1) & vbCr
                        Sql = Sql & " and isnull(VL_ICMS,0) = 0 " & Space(1) & vbCr
                        Sql = Sql & " and DT_DOC > '2024-01-01' " & Space(1) & vbCr

                        ' Sets Descricao and Aliq from the catalog and ValorEstorno = base ×
                        ' CreditoOutorgado / 100, e.g. 1000.00 at rate 3 gives 30.00. Rows whose
                        ' DT_DOC lies outside the configured range keep Aliq and ValorEstorno at 0
                        ' and their source description.
                        Sql = Sql & " Update #t" & Space(1) & vbCr
                        Sql = Sql & " Set Descricao=  #ProdutosSefaz.Descricao," & Space(1) & vbCr
                        Sql = Sql & " Aliq = CreditoOutorgado," & Space(1) & vbCr
                        Sql = Sql & " ValorEstorno =  VL_BC_ICMS_CADPROD * (CreditoOutorgado/100) " & Space(1) & vbCr
                        Sql = Sql & " From #ProdutosSefaz " & Space(1) & vbCr
                        Sql = Sql & " Where #t.COD_ITEM = Produto " & Space(1) & vbCr
                        Sql = Sql & " and DT_DOC between " & Funcoes.SQLDate(CStr(VigenciaInicialCreditoOutorgado), "S", "") & " and " & Funcoes.SQLDate(CStr(VigenciaFinalCreditoOutorgado), "S", "") & Space(1) & vbCr

                        ' Grouped per item, CFOP, NCM, model, description, CST, declared rate,
                        ' catalog rate and reduction, with the money columns summed.
                        If CredOutorgadoSintetico = True Then

                            Sql += "SELECT "
                            Sql = Sql & " COD_MOD," & Space(1) & vbCr
                            Sql = Sql & " COD_ITEM," & Space(1) & vbCr
                            Sql = Sql & " Descricao," & Space(1) & vbCr
                            Sql = Sql & " CFOP," & Space(1) & vbCr
                            Sql = Sql & " COD_NCM," & Space(1) & vbCr
                            Sql = Sql & " CST_ICMS," & Space(1) & vbCr
                            Sql = Sql & " SUM(VL_OPR) VL_OPR," & Space(1) & vbCr
                            Sql = Sql & " SUM(VL_BC_ICMS) VL_BC_ICMS," & Space(1) & vbCr
                            Sql = Sql & " ALIQ_ICMS, " & Space(1) & vbCr
                            Sql = Sql & " SUM(VL_ICMS) VL_ICMS," & Space(1) & vbCr
                            Sql = Sql & " SUM(VL_DOC) VL_DOC," & Space(1) & vbCr
                            Sql = Sql & " XML_ReducaoBaseICMS, " & Space(1) & vbCr
                            Sql = Sql & " SUM(VL_BC_ICMS_CADPROD) VL_BC_ICMS_CADPROD," & Space(1) & vbCr
                            Sql = Sql & " Aliq," & Space(1) & vbCr
                            Sql = Sql & " SUM(ValorEstorno) ValorEstorno" & Space(1) & vbCr
                            Sql = Sql & " FROM #t GROUP  BY COD_ITEM, CFOP, COD_NCM, COD_MOD, Descricao, CST_ICMS, ALIQ_ICMS, Aliq, XML_ReducaoBaseICMS" & Space(1) & vbCr
                        Else
                            Sql += "SELECT * FROM #t "

                            If txtNroNF.Text.Length <> 0 Then
                                Sql += " WHERE NUM_DOC = " & Funcoes.aspas(txtNroNF.Text.Replace("'", "''"))
                            End If

                            Sql = Sql & " ORDER BY DT_DOC, COD_ITEM" & Space(1) & vbCr
                        End If

                    End If

                End If

                ' Only this option hands a batch and ConnectionStringSPED to PopularGrid. The
                ' averaged option binds its grids itself below.
                Call PopularGrid(Sql, connectionStringSpedTrans)

            ElseIf btnDivergenciaCreditoOutorgado.Checked = True Then

                ' No query runs for the divergence option. It only sets btnReprocessarTicket by
                ' document type before the common code at the end.
                If cmbTipoDocumento.Text = "Saída" Then
                    btnReprocessarTicket.Enabled = True
                Else
                    btnReprocessarTicket.Enabled = False
                End If

            ElseIf btnCreditoOutorgadoComMediaNoFaturamento.Checked = True Then

                ' The same automatic E113 step, guarded by its own flag for the averaged option.
                If AjusteCreditoOutorgadoComMediaNoFaturamentoRealizado = False Then
                    GerarEstornoE113_Automatico()
                End If

                connectionStringSpedTrans = ConnectionStringSPED

                btnGerarEstornoE113.Enabled = True

                ' Ano and Mes pass through Val as numbers, e.g. "04" becomes 4, while CaixaEntrada
                ' is passed quoted.
                Sql = "EXEC PrRFDCalculoCreditoOutorgado "
                Sql += " @CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
                Sql += " @Ano = " & Val(Ano) & ","
                Sql += " @Mes = " & Val(Mes)

                ' Runs on the form-level cmd, whose connection is set elsewhere. CommandTimeout 0
                ' lets the procedure run without a time limit.
                cmd.CommandText = Sql

                ds = New DataSet
                DataAdapter = New OleDbDataAdapter
                cmd.CommandTimeout = 0
                DataAdapter.SelectCommand = cmd
                ' Fill names the result sets Table, Table1 and so on. dtg shows the first and dtg2
                ' the second, so the procedure must return at least two.
                DataAdapter.Fill(ds)
                dtg.DataSource = ds
                dtg.DataMember = "table"
                ' The columns named here must exist in the first result set, since each lookup is
                ' used directly with no fallback.
                dtg.Columns("CaixaEntrada").Visible = False
                With dtg

                    .Columns("Mes").Width = 50
                    .Columns("Ano").Width = 50

                    .Columns("ValorSaidasCreditoOutorgado").Width = 200
                    .Columns("ValorSaidasCreditoOutorgado").HeaderText = "Valores Saídas com Benefícios (últimos 12 meses)"
                    .Columns("ValorSaidasCreditoOutorgado").DefaultCellStyle.Format = "###,###,##0.00"

                    .Columns("ValorSaidas").Width = 200
                    .Columns("ValorSaidas").HeaderText = "Valores das Saídas Realizadas (últimos 12 meses)."
                    .Columns("ValorSaidas").DefaultCellStyle.Format = "###,###,##0.00"

                End With

                ' Each column gets DataPropertyName equal to its name, a centred header,
                ' right-aligned cells and read-only state.
                For I = 0 To dtg.Columns.Count - 1
                    dtg.Columns(I).DataPropertyName = dtg.Columns(I).Name
                    dtg.Columns(I).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    dtg.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    dtg.Columns(I).ReadOnly = True
                Next

                ' With Option Strict Off the text is compared numerically with 0, so a Mes of "0"
                ' is shown blank while "4" stays.
                For J = 0 To dtg.Rows.Count - 1
                    If dtg.Rows(J).Cells("Mes").Value.ToString = 0 Then
                        dtg.Rows(J).Cells("Mes").Value = ""
                    End If

                Next


                dtg.ScrollBars = ScrollBars.Both
                dtg.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                dtg.AllowUserToAddRows = False
                dtg.AllowUserToDeleteRows = False
                dtg.AllowUserToResizeColumns = True
                dtg.AllowUserToResizeRows = False

                ' One style object with this background serves as the alternating-row style of
                ' both grids.
                Dim cellStyle As New DataGridViewCellStyle
                cellStyle.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
                'AlternatingRowsDefaultCellStyle fixa a cor alternada
                dtg.AlternatingRowsDefaultCellStyle = cellStyle
                dtg.MultiSelect = True
                dtg.ReadOnly = True
                dtg.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                dtg.RowHeadersVisible = False


                ' The second result set feeds dtg2 through the same DataSet, under the name
                ' table1.
                dtg2.DataSource = ds
                dtg2.DataMember = "table1"

                ' These controls are made visible only on this option.
                dtg2.Visible = True
                lblTotolCreditoOutorgado.Visible = True
                txtRegrasCreditoOutorgado.Visible = True

                With dtg2

                    ' These four column names must exist in the second result set.
                    .Columns("MediaValorSaidasCreditoOutorgado").Width = 200
                    .Columns("MediaValorSaidasCreditoOutorgado").HeaderText = "Valor das saídas com Benefícios - média últimos 12 meses (Letra B)"
                    .Columns("MediaValorSaidasCreditoOutorgado").DefaultCellStyle.Format = "###,###,##0.00"

                    .Columns("MediaValorSaidas").Width = 200
                    .Columns("MediaValorSaidas").HeaderText = "Valor Total das Saídas Realizadas - média últimos 12 meses (Letra T)"
                    .Columns("MediaValorSaidas").DefaultCellStyle.Format = "###,###,##0.00"

                    .Columns("ValorICMS").Width = 150
                    .Columns("ValorICMS").HeaderText = "Valor do Crédito de ICMS Apurado na Competência (Letra C)"
                    .Columns("ValorICMS").DefaultCellStyle.Format = "###,###,##0.00"

                    .Columns("ValorE111").Width = 200
                    .Columns("ValorE111").HeaderText = "Valor do Crédito a ser Estornado Registro E111 (Letra E)"
                    .Columns("ValorE111").DefaultCellStyle.Format = "###,###,##0.00"

                End With

                For K = 0 To dtg2.Columns.Count - 1
                    dtg2.Columns(K).DataPropertyName = dtg2.Columns(K).Name
                    dtg2.Columns(K).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    dtg2.Columns(K).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    dtg2.Columns(K).ReadOnly = True
                Next

                dtg2.ScrollBars = ScrollBars.Both
                dtg2.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                dtg2.AllowUserToAddRows = False
                dtg2.AllowUserToDeleteRows = False
                dtg2.AllowUserToResizeColumns = True
                dtg2.AllowUserToResizeRows = False

                cellStyle.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
                'AlternatingRowsDefaultCellStyle fixa a cor alternada
                dtg2.AlternatingRowsDefaultCellStyle = cellStyle
                dtg2.MultiSelect = True
                dtg2.ReadOnly = True
                dtg2.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                dtg2.RowHeadersVisible = False

            End If

        End If

        ' Reached by every option that passes the checks, so the reprocess button ends disabled
        ' here.
        btnReprocessarTicket.Enabled = False
        If CredOutorgado = "S" Then
            btnHelp.Enabled = True
            btnHelp.Visible = True
        End If

        ' Empty results withdraw the E113 enabling done before the query, for both query options.
        If btnCreditoOutorgado.Checked = True And dtg.Rows.Count = 0 Then
            btnGerarEstornoE113.Enabled = False
        End If

        If btnCreditoOutorgadoComMediaNoFaturamento.Checked = True And dtg2.Rows.Count = 0 Then
            btnGerarEstornoE113.Enabled = False
        End If

        ' txtAte is cleared after each run, so the next refresh starts with an empty upper day.
        txtAte.Text = ""


    End Sub

End Class
