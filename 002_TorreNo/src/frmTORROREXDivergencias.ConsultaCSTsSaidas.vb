' Builds a PIS/COFINS divergence check for the outgoing documents of one period and shows the
' result in the form's grid. It loads the period's goods items, and service items from one of two
' source layouts, into the session temp table #t. It then fills in the CSTs, rates and NatRec
' expected by the federal product register, applies fixed overrides and exclusions, and selects
' either item-level rows or rows grouped per item. Each step is a separate command built in the
' form-level SQL string and run through cmd while DB is open, and each reads what the step before
' it left in #t, so the statement order is part of the logic.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb

Partial Public Class frmTORROREXDivergencias
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The form's filter controls, together with the form-level values CaixaEntrada, BaseSPED,
    ''' RegimeTributario and IndAtiv, shape every statement. Nothing is returned: the result ends up
    ''' as table "Tabela" bound to dtg, and any error is shown in a message box instead of being
    ''' raised.
    ''' </summary>
    Private Sub MontaSelect_DivergenciaCSTsFederaisXMLEscrituracao_Saidas()

        ' Defaults to True and is asked about only for the Analítico + Saída combination. Every
        ' other report shape therefore always runs with the divergence filter.
        Dim vSomenteDivergencias As Boolean = True
        If cmbTipoRelatorio.Text = "Analítico" And cmbTipoDocumento.Text = "Saída" Then
            If MsgBox("Deseja Imprimir Somente as Divergências?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                vSomenteDivergencias = False
            End If
        End If

        Try
            Dim Competencia, Ano, Mes As String

            ' #t is a session temp table, so every statement below has to run in the session of
            ' the SELECT INTO that creates it. The Finally block closes the connection at the end
            ' of every run.
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' Both parts are zero-padded strings because b.Ano and b.Mes are compared as quoted
            ' text. For example, month 3 becomes "03" and the year is padded to four digits.
            Competencia = Format(CInt(dtpCompetencia.Value.Month), "00")
            Ano = Format(CInt(dtpCompetencia.Value.Year), "0000")

            ' SELECT INTO sets the column order, types and widths of #t. The later INSERT INTO #t
            ' SELECT statements list no columns, so they must supply the same 32 values in this
            ' exact order.
            SQL = "SELECT"
            SQL = SQL & " convert(varchar(5),SER) SER,"
            SQL = SQL & " NUM_DOC,"
            SQL = SQL & " COD_MOD = TRY_CONVERT(char(10),CASE WHEN b.COD_MOD = '06' THEN 'NF-mod 06'"
            SQL = SQL & " WHEN b.COD_MOD ='01' THEN 'NF-mod 01'"
            SQL = SQL & " WHEN b.COD_MOD ='22' THEN 'NF-mod 22'"
            SQL = SQL & " WHEN b.COD_MOD ='57' THEN 'CTE'"
            SQL = SQL & " WHEN b.COD_MOD ='29' THEN 'NF-mod 29'"
            SQL = SQL & " WHEN b.COD_MOD ='07' THEN 'NF-mod 07'"
            SQL = SQL & " ELSE 'NFE'"
            SQL = SQL & " END    ),"
            SQL = SQL & " COD_PART,"
            SQL = SQL & " R150_PART_NOME,"
            ' An empty or NULL entry/exit date falls back to the document date. The vigência range
            ' checks in the UPDATEs depend on this column having a value.
            SQL = SQL & " DT_E_S = CASE WHEN ISNULL(DT_E_S,'') = '' THEN DT_DOC ELSE DT_E_S END,"
            SQL = SQL & " C170_COD_ITEM,"
            SQL = SQL & " C170_DESCR_COMPL ,"
            ' Both NatRec columns start with the document's value. NatRecCad is later cleared and
            ' refilled from the register, so only rows that match the register keep a register
            ' value.
            SQL = SQL & " NatRecNota = NatRec, "
            SQL = SQL & " NatRecCad = NatRec, "
            SQL = SQL & " C170_CFOP = convert(char(6),C170_CFOP),"
            SQL = SQL & " XMLCST_PIS,"
            ' The blank two-character CSTs and the DECIMAL(8,4) zero rates are placeholders, typed
            ' here so the later UPDATEs can store register values. Rows that no UPDATE matches
            ' keep these values, and the final filters then see them as different from the
            ' document's CST and any nonzero rate.
            SQL = SQL & " CSTPISSaida = SPACE(2),"
            SQL = SQL & " C170_CST_PIS,"
            ' C170_VL_IPI_DEVOL, taken as 0 when NULL, is added only when the PIS base is
            ' positive. A base of 100 with 5 returned is stored as 105, while a base of 0 stays 0.
            ' The COFINS base on the next block gets the same addition, gated by the PIS base.
            SQL = SQL & " C170_VL_BC_PIS = C170_VL_BC_PIS + case when C170_VL_BC_PIS > 0  then ISNULL(C170_VL_IPI_DEVOL,0) else 0 end ,"
            SQL = SQL & " C170_ALIQ_PIS,"
            SQL = SQL & " C170_VL_PIS,"
            SQL = SQL & " LRealPISAliq = CONVERT(DECIMAL(8,4),0),"
            SQL = SQL & " XMLCST_COFINS,"
            SQL = SQL & " CSTCOFINSSaida = SPACE(2),"
            SQL = SQL & " C170_CST_COFINS,"
            SQL = SQL & " C170_VL_BC_COFINS = C170_VL_BC_COFINS + case when C170_VL_BC_PIS > 0  then ISNULL(C170_VL_IPI_DEVOL,0) else 0 end ,"
            SQL = SQL & " C170_ALIQ_COFINS,"
            SQL = SQL & " C170_VL_COFINS ,"
            SQL = SQL & " LRealCOFINSAliq = CONVERT(DECIMAL(8,4),0),"
            ' Atividade comes from the participant matching CaixaEntrada through a LEFT JOIN and
            ' may be NULL. Ativ39icms comes from the document's participant p, and the later
            ' Delete tests that column.
            SQL = SQL & " Atividade=p2.Ativ39icms,"
            SQL = SQL & " p.Ativ39icms,"
            SQL = SQL & " CodigoCidade = ISNULL(p.CodigoCidade,''),"
            SQL = SQL & " UF = ISNULL(p.UF,''),"
            SQL = SQL & " XML_ALIQ_PIS,"
            SQL = SQL & " XML_ALIQ_COFINS,"
            ' The same explanatory text is repeated on every row. vbCr only splits the SQL text;
            ' the T-SQL + joins the two literals into one value.
            SQL = SQL & " Observacao = 'Neste Relatório são apresentados Notas Fiscais de Saidas que apresentam diferença de CST E Aliquota de PIS/COFINS entre a Escrituração e o Cadastro de produtos '" & vbCr & _
                                    "+ ' Serão apresentadas somente notas com o COD SIT diferente de 02,03 e 06 ( Canceladas, Denegadas e Complementares).'"
            SQL = SQL & " INTO #t"

            ' p is an inner (comma) join, so goods items whose COD_PART has no Participante row
            ' are left out of #t.
            SQL = SQL & " FROM Buffer_C100 b (NOLOCK)"
            SQL = SQL & " LEFT JOIN Participante p2 on b.CaixaEntrada = p2.cnpjcpf,"
            SQL = SQL & " Participante p"
            SQL = SQL & " WHERE b.COD_PART = p.cnpjcpf "
            SQL = SQL & " AND b.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " AND b.Ano = " & Funcoes.aspas(Ano)
            SQL = SQL & " AND b.Mes = " & Funcoes.aspas(Competencia)
            SQL = SQL & " AND b.IND_OPER ='1'"
            SQL = SQL & " AND b.COD_MOD = '55'"
            SQL = SQL & " AND b.Status = 'C'"
            SQL = SQL & " AND b.COD_SIT NOT IN ('02','03','06')"
            SQL = SQL & " AND (b.C170_CFOP IN ('5102','5202','5405','5411','5556','6102','6202','6404','6411','5412','6412','5413','6413','5555','6555','5556','6556'))"
            ' A zero or non-numeric document number adds no filter, because Val returns 0 for
            ' both.
            If Val(txtNroNF.Text) <> 0 Then SQL = SQL & "AND NUM_DOC = " & Val(txtNroNF.Text)
            If txtCFOP.Text.Length > 0 Then
                SQL = SQL & " AND C170_CFOP = " & Funcoes.aspas(txtCFOP.Text.Trim)
            End If
            ' The cleaned text is written back into txtCFOPNAO, so the user sees the input without
            ' double quotes after the run.
            If txtCFOPNAO.Text.Trim.Length <> 0 Then
                txtCFOPNAO.Text = txtCFOPNAO.Text.Replace("""", "").Trim()
                Dim Mylist() As String
                Dim valor, CFOPNAO As String
                valor = txtCFOPNAO.Text.Trim
                Mylist = valor.Split(New Char() {","c})
                ' A single entry is compared as a number through Val. With several entries, each
                ' one whose Val is nonzero is wrapped by Funcoes.aspas and comma-joined.
                ' "5102,,abc" keeps only 5102, and if every entry is dropped no filter is added.
                If Mylist.Count = 1 Then
                    SQL = SQL & " AND C170_CFOP <> " & Val(txtCFOPNAO.Text.Trim)
                Else
                    CFOPNAO = ""
                    For i = 0 To Mylist.Count - 1
                        If Val(Mylist(i).Trim) <> 0 Then
                            CFOPNAO = CFOPNAO & Funcoes.aspas(Mylist(i).Trim) & ","
                        End If
                    Next
                    If CFOPNAO.Trim.Length <> 0 Then
                        ' Removes the trailing comma left by the loop above.
                        CFOPNAO = Mid(CFOPNAO, 1, Len(CFOPNAO) - 1)
                        SQL = SQL & " AND C170_CFOP NOT IN (" & CFOPNAO & ")"
                    End If
                End If
            End If

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Adds service items to #t, both branches with CFOP 'SERV' and zero XML rates. When
            ' BaseSPED is False they come from Buffer_A100, whose rows already carry the item
            ' columns. When it is True, A100 headers are joined to their A170 items.
            If BaseSPED = False Then
                SQL = " Insert Into #t"
                SQL = SQL & " 	Select"
                ' Values go in by position, so the repeated A170_CST_PIS fills both XMLCST_PIS and
                ' C170_CST_PIS, CSTPIS fills CSTPISSaida, and DT_DOC fills DT_E_S.
                SQL = SQL & " 	SER,"
                SQL = SQL & " 	NUM_DOC,"
                SQL = SQL & " 	COD_MOD =  TRY_CONVERT(char(10),'NFS'),"
                SQL = SQL & " 	COD_PART,"
                SQL = SQL & "   p.RazaoSocial,"
                SQL = SQL & " 	DT_DOC ,"
                SQL = SQL & " 	A170_COD_ITEM,"
                SQL = SQL & "   A170_DESCR_COMPL = CONVERT(VARCHAR(120),a.A170_DESCR_COMPL), "
                SQL = SQL & " NatRecNota = a.A170_NAT_BC_CRED, "
                SQL = SQL & " NatRecCad = '', "
                SQL = SQL & " 	CFOP = 'SERV', "
                SQL = SQL & " 	A170_CST_PIS,"
                SQL = SQL & " 	CSTPIS = SPACE(2),"
                SQL = SQL & " 	A170_CST_PIS,"
                SQL = SQL & " 	A170_VL_BC_PIS,"
                SQL = SQL & " 	A170_ALIQ_PIS,"
                SQL = SQL & " 	A170_VL_PIS,"
                SQL = SQL & " 	LRealPISAliq = CONVERT(DECIMAL(8,4),0),"
                SQL = SQL & " 	A170_CST_COFINS,"
                SQL = SQL & " 	CSTCOFINS = SPACE(2),"
                SQL = SQL & " 	A170_CST_COFINS,"
                SQL = SQL & " 	A170_VL_BC_COFINS,"
                SQL = SQL & " 	A170_ALIQ_COFINS,"
                SQL = SQL & " 	A170_VL_COFINS,"
                SQL = SQL & " 	LRealCOFINSAliq = CONVERT(DECIMAL(8,4),0),  "
                SQL = SQL & "   Atividade=p2.Ativ39icms,"
                SQL = SQL & " 	p.Ativ39icms, "
                SQL = SQL & "   CodigoCidade = ISNULL(p.CodigoCidade,''),"
                SQL = SQL & "   UF = ISNULL(p.UF,''),"
                SQL = SQL & "   XML_ALIQ_PIS=0,"
                SQL = SQL & "   XML_ALIQ_COFINS=0,"
                SQL = SQL & "   Observacao = 'Neste Relatório são apresentados Notas Fiscais de Saidas que apresentam diferença de CST E Aliquota de PIS/COFINS entre a Escrituração e o Cadastro de produtos '" & vbCr & _
                         "+ ' Serão apresentadas somente notas com o COD SIT diferente de 02,03 e 06 ( Canceladas, Denegadas e Complementares).'"
                SQL = SQL & " 	From Buffer_A100 a (NOLOCK)  "
                SQL = SQL & " 	LEFT JOIN Participante p2 on a.CaixaEntrada = p2.cnpjcpf"
                ' Both participant joins are LEFT here, so service rows survive without a
                ' participant, and UF and CodigoCidade become ''.
                SQL = SQL & " 	LEFT JOIN Participante p  on a.COD_PART = p.cnpjcpf   "
                SQL = SQL & " 	WHERE a.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL = SQL & " AND a.Ano = " & Funcoes.aspas(Ano)
                SQL = SQL & " AND a.Mes = " & Funcoes.aspas(Competencia)
                SQL = SQL & " AND a.IND_OPER ='1' "

            Else
                SQL = " Insert Into #t"
                SQL = SQL & " SELECT  a.SER, "
                SQL = SQL & " a.NUM_DOC,  "
                SQL = SQL & " COD_MOD = 'NFTS', "
                SQL = SQL & " a.COD_PART, "
                SQL = SQL & " p.razaosocial, "
                SQL = SQL & " DT_DOC , "
                ' In this layout the item columns are read from A170 (alias i). The output names
                ' only document the positions they fill in #t.
                SQL = SQL & " A170_COD_ITEM = i.COD_ITEM, "
                SQL = SQL & " A170_DESCR_COMPL = CONVERT(VARCHAR(120),i.DESCR_COMPL),  "
                SQL = SQL & " NatRecNota = '', "
                SQL = SQL & " NatRecCad = '', "
                SQL = SQL & " CFOP = 'SERV', "
                SQL = SQL & " A170_CST_PIS = i.CST_PIS, "
                SQL = SQL & " CSTPIS = SPACE(2),  "
                SQL = SQL & " A170_CST_PIS = i.CST_PIS, "
                SQL = SQL & " A170_VL_BC_PIS = i.VL_BC_PIS, "
                SQL = SQL & " A170_ALIQ_PIS = i.ALIQ_PIS, "
                SQL = SQL & " A170_VL_PIS = i.VL_PIS,  "
                SQL = SQL & " LRealPISAliq = CONVERT(DECIMAL(8,4),0), "
                SQL = SQL & " A170_CST_COFINS = i.CST_COFINS,  "
                SQL = SQL & " CSTCOFINS = SPACE(2), "
                SQL = SQL & " A170_CST_COFINS = i.CST_COFINS,  "
                SQL = SQL & " A170_VL_BC_COFINS = i.VL_BC_COFINS,  "
                SQL = SQL & " A170_ALIQ_COFINS = i.ALIQ_COFINS,  "
                SQL = SQL & " A170_VL_COFINS = i.VL_COFINS, "
                SQL = SQL & " LRealCOFINSAliq = CONVERT(DECIMAL(8,4),0),  "
                SQL = SQL & " Atividade=p2.Ativ39icms, "
                SQL = SQL & " p.Ativ39icms ,"
                SQL = SQL & " CodigoCidade = ISNULL(p.CodigoCidade,''),"
                SQL = SQL & " UF = ISNULL(p.UF,''),"
                SQL = SQL & " XML_ALIQ_PIS=0,"
                SQL = SQL & " XML_ALIQ_COFINS=0,"
                SQL = SQL & " Observacao = 'Neste Relatório são apresentados Notas Fiscais de Saidas que apresentam diferença de CST E Aliquota de PIS/COFINS entre a Escrituração e o Cadastro de produtos '" & vbCr & _
                         " +' Serão apresentadas somente notas com o COD SIT diferente de 02,03 e 06 ( Canceladas, Denegadas e Complementares).'"

                SQL = SQL & " From A100 a (NOLOCK) "
                SQL = SQL & " LEFT JOIN Participante p2 on a.CaixaEntrada = p2.cnpjcpf, " & " Participante p  "
                SQL = SQL & " , A170 i (NOLOCK)"
                ' Each item is tied to its header by the full key: period, CaixaEntrada,
                ' operation, emitter, participant, situation, series, subseries and number.
                SQL = SQL & " WHERE  i.Ano = a.Ano and " & _
                              "  i.Mes = a.Mes and " & _
                              "  i.CaixaEntrada = a.CaixaEntrada and " & _
                              "  i.IND_OPER = a.IND_OPER and " & _
                              "  i.IND_EMIT = a.IND_EMIT and " & _
                              "  i.COD_PART= a.COD_PART and " & _
                              "  i.COD_SIT = a.COD_SIT and " & _
                              "  i.SER = a.SER and " & _
                              "  i.SUB = a.SUB and " & _
                              "  i.NUM_DOC = a.NUM_DOC "

                SQL = SQL & " AND a.COD_PART = p.cnpjcpf  "
                SQL = SQL & " AND a.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL = SQL & " AND a.Ano = " & Funcoes.aspas(Ano)
                SQL = SQL & " AND a.Mes = " & Funcoes.aspas(Competencia)
                SQL = SQL & " AND a.IND_OPER ='1' "

            End If
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            '***************************************************************************
            '************************UPDATES CST / ALIQ / NATUREZA
            '***************************************************************************
            If RegimeTributario = "P" Then
                ' The three updates are concatenated into one batch and run together. The first
                ' fills the expected CSTs from the CSTPisSaida and CSTCofinsSaida columns and the
                ' rates from the LPres columns for every item with a register row valid on DT_E_S.
                ' The second overwrites the CSTs with CSTPis and CSTCofins, and the rates again,
                ' only for the CFOPs it lists.
                SQL = " UPDATE #t"
                SQL = SQL & " SET	#t.CSTPISSaida				=	p.CSTPisSaida,"
                SQL = SQL & " #t.CSTCOFINSSaida			        =	p.CSTCofinsSaida,"
                SQL = SQL & " #t.LRealPISAliq			        =	p.LPresPISAliq,"
                SQL = SQL & " #t.LRealCOFINSAliq			    =	p.LPresCOFINSAliq"
                SQL = SQL & " FROM ProdutosFederal p (nolock), #t, Produtos r"
                ' The item code is cut to 25 characters to match p.Produto, so longer codes can
                ' match on their first 25 characters only.
                SQL = SQL & " WHERE LEFT(#t.C170_COD_ITEM,25)	= p.Produto"
                SQL = SQL & " AND	p.cnpjcpfMandatorio			= '99999999999999'"
                SQL = SQL & " AND	#t.DT_E_S					>= p.VigenciaInicio"
                SQL = SQL & " AND	#t.DT_E_S					<= p.VigenciaFinal"
                ' The text returned by AjustaAtividade is appended straight after the last
                ' condition and is written against alias p. It therefore has to begin with its own
                ' separator.
                SQL = SQL & Funcoes.AjustaAtividade(IndAtiv, "p")

                SQL = SQL & " UPDATE #t "
                SQL = SQL & " SET	#t.CSTPISSaida				=	p.CSTPis, "
                SQL = SQL & " #t.CSTCOFINSSaida			        =	p.CSTCofins, "
                SQL = SQL & " #t.LRealPISAliq			        =	p.LPresPISAliq, "
                SQL = SQL & " #t.LRealCOFINSAliq			    =	p.LPresCOFINSAliq "
                SQL = SQL & " FROM ProdutosFederal p (nolock), #t, Produtos r "
                SQL = SQL & " WHERE LEFT(#t.C170_COD_ITEM,25)	= p.Produto "
                SQL = SQL & " AND	p.cnpjcpfMandatorio			= '99999999999999' "
                SQL = SQL & " AND	#t.DT_E_S					>= p.VigenciaInicio "
                SQL = SQL & " AND	#t.DT_E_S					<= p.VigenciaFinal "
                SQL = SQL & Funcoes.AjustaAtividade(IndAtiv, "p")
                SQL = SQL & " and  #t.C170_CFOP in ('5202','5411','5412','6412','5413','6413','5555','6555','5556','6556')"
                SQL = SQL & " "

                ' NatRecCad is cleared before being refilled. Without this, an item with no valid
                ' register row would keep the document's NatRec from the first insert and never
                ' show a NatRec difference.
                SQL = SQL & " UPDATE #t "
                SQL = SQL & " SET	#t.NatRecCad = '' "

                SQL = SQL & " UPDATE #t "
                SQL = SQL & " SET	#t.NatRecCad =	p.NatRecPIS "
                SQL = SQL & " FROM ProdutosFederal p (nolock), #t, Produtos r "
                SQL = SQL & " WHERE LEFT(#t.C170_COD_ITEM,25)	= p.Produto "
                SQL = SQL & " AND	p.cnpjcpfMandatorio			= '99999999999999' "
                SQL = SQL & " AND	#t.DT_E_S					>= p.VigenciaInicio "
                SQL = SQL & " AND	#t.DT_E_S					<= p.VigenciaFinal "
                SQL = SQL & Funcoes.AjustaAtividade(IndAtiv, "p")
            Else
                ' Same sequence as the branch above, but the rates come from the LReal columns.
                ' The CST override is limited to CFOPs 5202 and 5411.
                SQL = " UPDATE #t"
                SQL = SQL & " SET	#t.CSTPISSaida				=	p.CSTPisSaida,"
                SQL = SQL & " #t.CSTCOFINSSaida			        =	p.CSTCofinsSaida,"
                SQL = SQL & " #t.LRealPISAliq			        =	p.LRealPISAliqSaida,"
                SQL = SQL & " #t.LRealCOFINSAliq			    =	p.LRealCOFINSAliqSaida"
                SQL = SQL & " FROM ProdutosFederal p (nolock), #t, Produtos r"
                SQL = SQL & " WHERE LEFT(#t.C170_COD_ITEM,25)	= p.Produto"
                SQL = SQL & " AND	p.cnpjcpfMandatorio			= '99999999999999'"
                SQL = SQL & " AND	#t.DT_E_S					>= p.VigenciaInicio"
                SQL = SQL & " AND	#t.DT_E_S					<= p.VigenciaFinal"
                SQL = SQL & Funcoes.AjustaAtividade(IndAtiv, "p")

                SQL = SQL & " UPDATE #t "
                SQL = SQL & " SET	#t.CSTPISSaida				=	p.CSTPis, "
                SQL = SQL & " #t.CSTCOFINSSaida			        =	p.CSTCofins, "
                SQL = SQL & " #t.LRealPISAliq			        =	p.LRealPISAliq, "
                SQL = SQL & " #t.LRealCOFINSAliq			    =	p.LRealCOFINSAliq "
                SQL = SQL & " FROM ProdutosFederal p (nolock), #t, Produtos r "
                SQL = SQL & " WHERE LEFT(#t.C170_COD_ITEM,25)	= p.Produto "
                SQL = SQL & " AND	p.cnpjcpfMandatorio			= '99999999999999' "
                SQL = SQL & " AND	#t.DT_E_S					>= p.VigenciaInicio "
                SQL = SQL & " AND	#t.DT_E_S					<= p.VigenciaFinal "
                SQL = SQL & Funcoes.AjustaAtividade(IndAtiv, "p")
                SQL = SQL & " and  #t.C170_CFOP in ('5202','5411')"
                SQL = SQL & " "

                SQL = SQL & " UPDATE #t "
                SQL = SQL & " SET	#t.NatRecCad = '' "

                SQL = SQL & " UPDATE #t "
                SQL = SQL & " SET	#t.NatRecCad =	p.NatRecPIS "
                SQL = SQL & " FROM ProdutosFederal p (nolock), #t, Produtos r "
                SQL = SQL & " WHERE LEFT(#t.C170_COD_ITEM,25)	= p.Produto "
                SQL = SQL & " AND	p.cnpjcpfMandatorio			= '99999999999999' "
                SQL = SQL & " AND	#t.DT_E_S					>= p.VigenciaInicio "
                SQL = SQL & " AND	#t.DT_E_S					<= p.VigenciaFinal "
                SQL = SQL & Funcoes.AjustaAtividade(IndAtiv, "p")
            End If

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            '*********ISENTAS/NÃO TRIB/OUTRAS OPERAÇÕES

            SQL = " UPDATE #t"
            ' Runs after the register updates, so for these CFOPs the expected CST is 49 whatever
            ' the register holds.
            SQL = SQL & " SET CSTPISSaida =49,"
            SQL = SQL & " CSTCOFINSSaida =49 "
            SQL = SQL & " Where C170_CFOP in ('5411', '6411', '5202', '6202','5412','6412','5413','6413','5555','6555','5556','6556') "

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Removes rows whose document participant has Ativ39icms 'P' and whose recorded PIS
            ' rate and PIS value are both zero.
            SQL = " Delete #t"
            SQL = SQL & " Where Ativ39icms = 'P'"
            SQL = SQL & " and C170_ALIQ_PIS = 0  and  C170_VL_PIS = 0 "

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Removes one fixed combination of UF, city code, recorded rates and XML rates.
            ' Service rows have XML rates of 0, so only goods items can match.
            SQL = " Delete #t"
            SQL = SQL & " Where UF = " & Funcoes.aspas("AM")
            SQL = SQL & " and CodigoCidade = " & Funcoes.aspas("1302603")
            SQL = SQL & " and C170_ALIQ_PIS = " & Funcoes.SQLDecimal(1.0)
            SQL = SQL & " and C170_ALIQ_COFINS = " & Funcoes.SQLDecimal(4.6)
            SQL = SQL & " and XML_ALIQ_PIS = " & Funcoes.SQLDecimal(0.65)
            SQL = SQL & " and XML_ALIQ_COFINS = " & Funcoes.SQLDecimal(3.0)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Analítico + Saída returns item-level rows. When the user answered No, every row left
            ' in #t is returned.
            If cmbTipoRelatorio.Text = "Analítico" And cmbTipoDocumento.Text = "Saída" Then
                SQL = "  SELECT *"
                SQL = SQL & " FROM #t "
                If vSomenteDivergencias = True Then
                    SQL = SQL & "WHERE "
                    SQL = SQL & " ("
                    ' The two CFOP branches test the same rate and value conditions, so together
                    ' they apply them to every row. The value test rounds base × expected rate to
                    ' two decimals and flags only when the recorded value is more than 0.05
                    ' higher. For example, base 1000 at 1.65 gives 16.50: a recorded 16.60 is
                    ' flagged, a recorded 16.40 is not.
                    SQL = SQL & "        C170_CFOP in ('5411', '6411', '5202', '6202','5412','6412','5413','6413','5555','6555','5556','6556','6404') "
                    SQL = SQL & "   and (    C170_ALIQ_PIS <> LRealPISAliq "
                    SQL = SQL & "       or 	 C170_ALIQ_COFINS <> LRealCOFINSAliq "
                    SQL = SQL & "       or  (C170_VL_PIS - format(C170_VL_BC_PIS * (LRealPISAliq/100),'0.00')) >0.05 "
                    SQL = SQL & "       or  (C170_VL_COFINS - format(C170_VL_BC_COFINS * (LRealCOFINSAliq/100),'0.00'))>0.05"
                    SQL = SQL & "       )"
                    SQL = SQL & " ) "
                    SQL = SQL & " or ("
                    SQL = SQL & "        C170_CFOP not in ('5411', '6411', '5202', '6202','5412','6412','5413','6413','5555','6555','5556','6556','6404') "
                    SQL = SQL & "   and (    C170_ALIQ_PIS <> LRealPISAliq "
                    SQL = SQL & "       or   C170_ALIQ_COFINS <> LRealCOFINSAliq "
                    SQL = SQL & "       or  (C170_VL_PIS - format(C170_VL_BC_PIS * (LRealPISAliq/100),'0.00')) >0.05 "
                    SQL = SQL & "       or  (C170_VL_COFINS - format(C170_VL_BC_COFINS * (LRealCOFINSAliq/100),'0.00'))>0.05"
                    SQL = SQL & "       )"
                    SQL = SQL & " )"
                    ' A NatRec difference counts only when the CST is not 01 or 49 and both sides
                    ' are non-empty. A blank on either side is ignored.
                    SQL = SQL & " or ("
                    SQL = SQL & "            C170_CST_PIS not in ('01','49') "
                    SQL = SQL & "   and (    isnull(NatRecCad,'') <> isnull(NatRecNota,'') "
                    SQL = SQL & "       and (isnull(NatRecCad,'') <> '' and isnull(NatRecNota,'') <> '') "
                    SQL = SQL & "       ) "
                    SQL = SQL & " )"
                    ' Any CST that differs from the expected value flags the row, including rows
                    ' left with the blank placeholder CST.
                    SQL = SQL & " or ("
                    SQL = SQL & "        C170_CST_PIS <> CSTPISSaida "
                    SQL = SQL & "     Or C170_CST_COFINS <> CSTCOFINSSAida "
                    SQL = SQL & " )"

                End If
            Else
                ' Synthetic output: the document fields are blanked and one row is produced per
                ' item and per combination of CSTs and rates. The columns are renamed to the
                ' analytical names so both shapes expose the same fields.
                SQL = "SELECT DISTINCT"
                SQL = SQL & " COD_PART = '',"
                SQL = SQL & " SER = '',"
                SQL = SQL & " NUM_DOC = '',"
                SQL = SQL & " COD_MOD = MAX(COD_MOD),"
                SQL = SQL & " DT_E_S = '',"
                SQL = SQL & " C170_COD_ITEM,"
                SQL = SQL & " C170_DESCR_COMPL = MAX(C170_DESCR_COMPL),"
                SQL = SQL & " NatRecCad = MAX(NatRecCad),"
                SQL = SQL & " NatRecNota = MAX(NatRecNota),"
                SQL = SQL & " XMLCST_PIS = MAX(C170_CST_PIS),"
                SQL = SQL & " CSTPISSaida = MAX(CSTPISSaida),"
                SQL = SQL & " XML_ALIQ_PIS = MAX(C170_ALIQ_PIS),"
                SQL = SQL & " LRealPISAliq = MAX(LRealPISAliq),"
                SQL = SQL & " XMLCST_COFINS = MAX(C170_CST_COFINS),"
                SQL = SQL & " CSTCOFINSSaida = MAX(CSTCOFINSSaida),"
                SQL = SQL & " XML_ALIQ_COFINS = MAX(C170_ALIQ_COFINS),"
                SQL = SQL & " LRealCOFINSAliq  = MAX(LRealCOFINSAliq),"
                SQL = SQL & " Observacao  = MAX(Observacao)"
                SQL = SQL & " FROM #t"
                ' Only rows where a CST or rate differs are considered, before the extra filter
                ' below.
                SQL = SQL & " WHERE (C170_CST_PIS <> CSTPISSaida Or C170_CST_COFINS <> CSTCOFINSSAida or C170_ALIQ_PIS <> LRealPISAliq or C170_ALIQ_COFINS <> LRealCOFINSAliq )"
                ' In this branch vSomenteDivergencias is always True, because the question is
                ' asked only for Analítico + Saída.
                If vSomenteDivergencias = True Then
                    SQL = SQL & " and (("
                    SQL = SQL & "            C170_CFOP in ('5411', '6411', '5202', '6202','5412','6412','5413','6413','5555','6555','5556','6556','6404') "
                    SQL = SQL & "       and (    C170_ALIQ_PIS <> LRealPISAliq "
                    SQL = SQL & "           or 	 C170_ALIQ_COFINS <> LRealCOFINSAliq "
                    SQL = SQL & "           or  (C170_VL_PIS - format(C170_VL_BC_PIS * (LRealPISAliq/100),'0.00')) >0.05 "
                    SQL = SQL & "           or  (C170_VL_COFINS - format(C170_VL_BC_COFINS * (LRealCOFINSAliq/100),'0.00'))>0.05"
                    SQL = SQL & "           )"
                    SQL = SQL & " ) "
                    SQL = SQL & " or ("
                    SQL = SQL & "            C170_CFOP not in ('5411', '6411', '5202', '6202','5412','6412','5413','6413','5555','6555','5556','6556','6404') "
                    SQL = SQL & "       and (    C170_ALIQ_PIS <> LRealPISAliq "
                    SQL = SQL & "           or   C170_ALIQ_COFINS <> LRealCOFINSAliq "
                    SQL = SQL & "           or  (C170_VL_PIS - format(C170_VL_BC_PIS * (LRealPISAliq/100),'0.00')) >0.05 "
                    SQL = SQL & "           or  (C170_VL_COFINS - format(C170_VL_BC_COFINS * (LRealCOFINSAliq/100),'0.00'))>0.05"
                    SQL = SQL & "           )"
                    SQL = SQL & " )"
                    SQL = SQL & " or ("
                    SQL = SQL & "       C170_CST_PIS not in ('01','49') "
                    ' Unlike the analytical filter, a NatRec blank on only one side also counts as
                    ' a difference here.
                    SQL = SQL & "       and isnull(NatRecCad,'') <> isnull(NatRecNota,'')"
                    SQL = SQL & " )) "
                End If
                ' The grouping uses the #t columns, not the output aliases, so items are split by
                ' their XML CSTs and their recorded and expected rates.
                SQL = SQL & " GROUP BY C170_COD_ITEM, XMLCST_PIS, CSTPISSaida, XMLCST_COFINS, CSTCOFINSSAida, C170_ALIQ_PIS, LRealPISAliq, C170_ALIQ_COFINS, LRealCOFINSAliq"
            End If
            ' cmd becomes the adapter's SelectCommand, and Fill reads the result into a new
            ' DataSet under the name "Tabela".
            cmd.CommandText = SQL
            Dim DS As New DataSet
            Dim DA As New OleDb.OleDbDataAdapter
            DA.SelectCommand = cmd
            DA.Fill(DS, "Tabela")
            ' The grid binds to the DataSet with DataMember "Tabela", the name used by Fill above.
            dtg.DataSource = DS
            dtg.DataMember = "Tabela"


        Catch ex As OleDbException
            ' Database errors and other errors get different message prefixes. In both cases the
            ' method ends without rethrowing.
            MsgBox("Mensagem do Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' Closes the connection on every path, including errors, even when it was already open
            ' before the method ran. Because SELECT INTO fails if #t still exists in the session,
            ' closing here is what lets the next run create it again.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

End Class
