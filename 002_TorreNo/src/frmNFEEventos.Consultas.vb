' Builds one query for the NF-e event report picked on the form and hands it, with a connection
' string, to PopularGrid when Refresh is clicked. The handler first insists that some report
' option is chosen, then takes the month and year from the From date and walks an If/ElseIf chain
' where the first true condition wins. Each branch produces either an EXEC of a stored procedure
' with named parameters or an inline SELECT over RFDNFE, RFDNota1, RFDNFEEVE and related tables.
' Every branch reads form-level values (CaixaEntrada, IND_OPER, COD_MOD, UF) and connection
' strings that are not set here.
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports System.Data.SqlClient
Imports RaldaTor
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class frmNFEEventos
    Inherits System.Windows.Forms.Form

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click

        ' Printing is switched off at the start of every search, and nothing in this handler turns
        ' it back on.
        btnImprimir.Enabled = False

        Dim Ano, Mes, ConnectionString, alltpEventos, selectSQL, Confirmacao,
            NaoRealizada, Desconhecimento, ListaChaves As String

        ' Guard over 18 report options; chkManifestacaoVencidas is not among them, so ticking it
        ' alone still shows the message and stops the search.
        If btnManifestacaoCiencia.Checked = False And
           btnManifestacaoConfirmacao.Checked = False And
           btnManifestacaoDesconhecimento.Checked = False And
           btnEventoDeCancelamento.Checked = False And
           btnManifestacaoNaoRealizada.Checked = False And
           btnNenhumEventoDeManifestacao.Checked = False And
           btnTodosOsEventosDeManifestacoes.Checked = False And
           btnEventoDeCartasDeCorrecao.Checked = False And
           btnXMLCienciaManifestacaoTodos.Checked = False And
           btnXMLCienciaManifestacaoNaoValidadas.Checked = False And
           btnXMLCienciaManifestacaoValidadas.Checked = False And
           btnXMLManifestacaoDefinitivaConfirmacao.Checked = False And
           btnXMLManifestacaoDefinitivaDesconhecimento.Checked = False And
           btnXMLManifestacaoDefinitivaOperacaoNaoRealizada.Checked = False And
           optRetificacaoEventos.Checked = False And
           btnNfEventosRecusa.Checked = False And
           btnEventoManifestacaoVsCancelamento.Checked = False And
           btnEventoInsucessoEntregaNFe.Checked = False Then

            MsgBox("Informe Pelo Menos um Filtro Para a Pesquisa !", MsgBoxStyle.Information, "MENSAGEM")

            Exit Sub

        End If
        ' Month and year are zero-padded text taken from the From date only, and Val turns them
        ' back into numbers for the procedure parameters. For example, a From date in March gives
        ' Mes "03" and @Mes = 3, whatever month the To date is in.
        Mes = Format(txtDe.Value.Month, "00")
        Ano = Format(txtDe.Value.Year, "0000")
        ' If no branch below matches (for example only btnTodosOsEventosDeManifestacoes is checked
        ' and chkManifestacaoVencidas is not), selectSQL stays empty and that empty string reaches
        ' PopularGrid.
        selectSQL = ""
        ConnectionString = ""
        ' SPED is the default connection; only the XML-without-manifestation branch replaces it.
        ConnectionString = ConnectionStringSPED
        lblStatus.Text = "Observação:"
        alltpEventos = ""
        ' The overdue-manifestation report takes priority over the plain event reports below, but
        ' only when no XML or rectification option is checked. Any other event option that is also
        ' ticked, such as cancellation, is then ignored, and the G procedure runs.
        If chkManifestacaoVencidas.Checked And
           btnXMLCienciaManifestacaoTodos.Checked = False And
           btnXMLCienciaManifestacaoNaoValidadas.Checked = False And
           btnXMLCienciaManifestacaoValidadas.Checked = False And
           btnXMLManifestacaoDefinitivaConfirmacao.Checked = False And
           btnXMLManifestacaoDefinitivaDesconhecimento.Checked = False And
           btnXMLManifestacaoDefinitivaOperacaoNaoRealizada.Checked = False And
           optRetificacaoEventos.Checked = False Then
            ' Each checked manifestation option adds its code followed by a comma. For example,
            ' Confirmação plus Ciência gives "210200,210210,", and the Mid call below trims the
            ' last comma to "210200,210210". If none of the four is checked, the string stays
            ' empty and @ListaTpEvento is left out.
            alltpEventos = IIf(btnManifestacaoConfirmacao.Checked, "210200,", "") & IIf(btnManifestacaoCiencia.Checked, "210210,", "") &
                            IIf(btnManifestacaoDesconhecimento.Checked, "210220,", "") & IIf(btnManifestacaoNaoRealizada.Checked, "210240,", "")

            selectSQL = "EXEC PrRFDDivergNFESaida_G "

            selectSQL = selectSQL + " @TipoRelatorio = 'G',"

            selectSQL += " @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ","
            ' Every parameter line in this branch ends with a comma and @Status comes last without
            ' one, so the optional parameters can be inserted in between without breaking the EXEC
            ' syntax.
            selectSQL += " @Ano = " & Val(Ano) & ","
            selectSQL += " @Mes = " & Val(Mes) & ","
            selectSQL += " @IND_OPER = " + Funcoes.aspas(IND_OPER) + ","
            selectSQL += " @COD_MOD = " + Funcoes.aspas(COD_MOD) + ","
            selectSQL += " @DataIni = " & Funcoes.SQLDate(txtDe.Value, "S", "smalldatetime") & ","
            selectSQL += " @DataFin =	" & Funcoes.SQLDate(txtAte.Value, "S", "smalldatetime") & ","

            If alltpEventos.Trim.Length > 0 Then
                selectSQL += " @ListaTpEvento = " + Funcoes.aspas(Mid(alltpEventos, 1, alltpEventos.Length - 1)) + ","
            End If

            ' Val reads leading digits only: "123abc" becomes 123, while empty or non-numeric text
            ' gives 0 and the @NUM_DOC filter is left out.
            If Val(txtNroNF.Text) <> 0 Then
                selectSQL += " @NUM_DOC = " & Val(txtNroNF.Text) & ","
            End If

            selectSQL += " @Status = " + Funcoes.aspas("C")

        ElseIf btnManifestacaoConfirmacao.Checked Or btnManifestacaoCiencia.Checked Or btnManifestacaoDesconhecimento.Checked Or btnManifestacaoNaoRealizada.Checked Or btnNenhumEventoDeManifestacao.Checked Then

            ' Same event-code list as the overdue branch. btnNenhumEventoDeManifestacao adds no
            ' code, so with only that option checked @ListaTpEvento is omitted and procedure 8
            ' runs without an event filter.
            alltpEventos = IIf(btnManifestacaoConfirmacao.Checked, "210200,", "") & IIf(btnManifestacaoCiencia.Checked, "210210,", "") &
                            IIf(btnManifestacaoDesconhecimento.Checked, "210220,", "") & IIf(btnManifestacaoNaoRealizada.Checked, "210240,", "")
            selectSQL = "EXEC PrRFDDivergNFESaida_8"

            selectSQL = selectSQL + " @TipoRelatorio = '8',"

            selectSQL += " @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ","
            selectSQL += " @Ano = " & Val(Ano) & ","
            selectSQL += " @Mes = " & Val(Mes) & ","
            selectSQL += " @IND_OPER = " + Funcoes.aspas(IND_OPER) + ","
            selectSQL += " @COD_MOD = " + Funcoes.aspas(COD_MOD) + ","
            selectSQL += " @DataIni = " & Funcoes.SQLDate(txtDe.Value, "S", "smalldatetime") & ","
            ' @DataFin has no trailing comma here, so each optional parameter that follows carries
            ' its own leading comma instead.
            selectSQL += " @DataFin =	" & Funcoes.SQLDate(txtAte.Value, "S", "smalldatetime")
            If alltpEventos.Trim.Length > 0 Then selectSQL += ", @ListaTpEvento = " + Funcoes.aspas(Mid(alltpEventos, 1, alltpEventos.Length - 1))


            If Val(txtNroNF.Text) <> 0 Then selectSQL += " , @NUM_DOC = " & Val(txtNroNF.Text)

            selectSQL += " " + ", @Status = " + Funcoes.aspas("C")

        ElseIf btnEventoDeCartasDeCorrecao.Checked Then

            ' The procedure is chosen by the document-type combo text. Anything not containing
            ' "Saída", including an empty selection, runs the entry-side procedure, and both get
            ' @TipoRelatorio '9'.
            selectSQL = "EXEC " & IIf(cmbTipoDocumento.Text.Contains("Saída"), "PrRFDDivergNFESaida_9", "PrRFDDivergNFEEntrada_9")

            selectSQL = selectSQL + " @TipoRelatorio = '9',"

            selectSQL += " @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ","
            selectSQL += " @Ano = " & Val(Ano) & ","
            selectSQL += " @Mes = " & Val(Mes) & ","
            ' Unlike the G and 8 branches, dates here are sent as quoted yyyy-MM-dd text rather
            ' than through Funcoes.SQLDate. This branch also passes no @COD_MOD, and @IND_OPER
            ' goes last.
            selectSQL += " @DataIni = " + Funcoes.aspas(Format(txtDe.Value, "yyyy-MM-dd")) + ","
            selectSQL += " @DataFin =	" + Funcoes.aspas(Format(txtAte.Value, "yyyy-MM-dd"))
            If Val(txtNroNF.Text) <> 0 Then selectSQL += " , @NUM_DOC = " & Val(txtNroNF.Text)
            selectSQL += " , @Status = " + Funcoes.aspas("C")
            selectSQL += ", @IND_OPER = " + Funcoes.aspas(IND_OPER)

        ElseIf btnEventoDeCancelamento.Checked Then

            ' Cancellation report: same parameter set as procedure 8 except for the event list,
            ' with dates passed as quoted yyyy-MM-dd text.
            selectSQL = "EXEC PrRFDDivergNFESaida_0"

            selectSQL = selectSQL + " @TipoRelatorio = '0',"

            selectSQL += " @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ","
            selectSQL += " @Ano = " & Val(Ano) & ","
            selectSQL += " @Mes = " & Val(Mes) & ","
            selectSQL += " @IND_OPER = " + Funcoes.aspas(IND_OPER) + ","
            selectSQL += " @COD_MOD = " + Funcoes.aspas(COD_MOD) + ","
            selectSQL += " @DataIni = " + Funcoes.aspas(Format(txtDe.Value, "yyyy-MM-dd")) + ","
            selectSQL += " @DataFin =	" + Funcoes.aspas(Format(txtAte.Value, "yyyy-MM-dd"))

            If Val(txtNroNF.Text) <> 0 Then selectSQL += " , @NUM_DOC = " & Val(txtNroNF.Text)

            selectSQL += " , @Status = " + Funcoes.aspas("C")

        ElseIf btnXMLCienciaManifestacaoNaoValidadas.Checked Or btnXMLCienciaManifestacaoTodos.Checked Or btnXMLCienciaManifestacaoValidadas.Checked Then

            ' Lists received XML notes (e.Status '4') matched to their RFDNota1 row by inbox,
            ' emitter, series and number, leaving out rows where the inbox itself is the emitter.
            ' The period is tested on the apuração date, falling back to the emission date when
            ' that is null.
            selectSQL = "select SER               = e.Serie," &
                        " NUM_DOC           = e.Numero," &
                        " DT_DOC            = e.DataEmissao," &
                        " [Data Apuracao]   = n.DataEntradaSaida," &
                        " VL_DOC            = e.ValorTotal," &
                        " e.NumeroNFE," &
                        " R150_PART_UF      = e.UFEmitente," &
                        " COD_PART          = e.CNPJCPFEmitente," &
                        " Participante      = e.RazaoSocialEmitente," &
                        " DiasDoEventoPosEmissao        = CASE WHEN DATEDIFF(Day,  e.DataEmissao, getdate()) BETWEEN 0 AND 9 THEN '0' ELSE '' END + CONVERT(VARCHAR(3), DATEDIFF(Day,  e.DataEmissao, getdate()))," &
                        " [Validado]        = case isnull(e.StatusConsultaNFe, 'N') when 'V' then 'Sim' else 'Não' end " &
                        " from RFDNFE e with (nolock), " &
                        " RFDNota1 n with (nolock)" &
                        " where e.CaixaEntrada = n.CaixaEntrada" &
                        " and e.CNPJCPFEmitente = n.CNPJCPFEmitente" &
                        " and e.Serie = n.Serie" &
                        " and e.Numero = n.Numero" &
                        " and n.CNPJCPFEmitente <> " & Funcoes.aspas(CaixaEntrada) &
                        " and e.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) &
                        " and e.Status = '4'" &
                        " and isnull(n.DataEntradaSaidaApuracao, e.DataEmissao) >= " & Funcoes.aspas(Format(txtDe.Value, "yyyy-MM-dd")) &
                        " and isnull(n.DataEntradaSaidaApuracao, e.DataEmissao) <= " & Funcoes.aspas(Format(txtAte.Value, "yyyy-MM-dd"))

            ' The combo narrows the query to entry or output rows of RFDNota1. Any other text
            ' applies neither filter.
            If cmbTipoDocumento.Text.Contains("Entrada") Then
                selectSQL += " and n.TipoEntrada = 'X' "
            ElseIf cmbTipoDocumento.Text.Contains("Saída") Then
                selectSQL += " and n.TipoSaida = 'X' "
            End If

            ' Unlike the procedure branches, the number is compared as quoted text, and any
            ' non-blank input applies the filter, even input that Val would read as 0.
            If txtNroNF.Text.Trim.Length > 0 Then
                selectSQL += " and e.Numero = " & Funcoes.aspas(txtNroNF.Text.Trim)
            End If

            If btnXMLCienciaManifestacaoNaoValidadas.Checked = True And btnXMLCienciaManifestacaoValidadas.Checked = False Then _
                selectSQL += " And   isnull(e.StatusConsultaNFe,'N') = 'N'"

            If btnXMLCienciaManifestacaoValidadas.Checked = True And btnXMLCienciaManifestacaoNaoValidadas.Checked = False Then _
                selectSQL += " And   isnull(e.StatusConsultaNFe,'N') = 'V'"

            ' Drops every note that already has an event with code 210200, 210220 or 210240 in
            ' RFDNFEEVE, so only notes without any of those three events remain.
            selectSQL += " and not exists (	select 1" &
                         " 					from RFDNFEEVE v with (nolock) " &
                         " 					where v.CaixaEntrada = e.CaixaEntrada " &
                         " 					and v.ChaveAcessoNFE = e.ChaveAcessoNFE " &
                         " 					and v.tpEvento in ('210200','210220','210240') ) " &
                         " order by e.numeroNFE"

            ' This report reads the tables through the centralizer connection instead of SPED.
            ConnectionString = MySettingsConnectionStringCENTRALIZADOR

        ElseIf optRetificacaoEventos.Checked Then
            '--------------- manifestos substituidos
            selectSQL = " Select "
            ' Distinct removes repeats that the optional user and participant joins could
            ' otherwise multiply.
            selectSQL += " Distinct "
            selectSQL += " ES = Case When TipoEntrada = 'X' Then 'E' Else 'S' End,"
            selectSQL += " n.ChaveAcessoNFE,    "
            selectSQL += " SER                       = t.Serie,    "
            selectSQL += " NUM_DOC                   = t.Numero, "
            selectSQL += " DT_DOC				    = e.DataHoraEnvio,"
            selectSQL += " [Data Hora Processamento] = n.DataHoraRecibo,"
            selectSQL += " [Data Entrada Mercadoria] = t.DataEntradaSaida,"

            selectSQL += " VL_DOC                    = e.ValorTotal, "
            selectSQL += " R150_PART_UF              = e.UfEmitente, "

            ' Participant choice: output notes and own-issued non-foreign entry notes show the
            ' counterpart in t.CnpjCpf, and every other note shows the emitter. Participante below
            ' follows the same rule through the pt and p joins.
            selectSQL += " COD_PART			    = case	when TipoSaida = 'X' then t.CnpjCpf "
            selectSQL += " 						        when TipoEntrada = 'X' and t.CNPJCPFEmitente = " & Funcoes.aspas(CaixaEntrada) & " and t.UF <> 'EX' then t.CnpjCpf "
            selectSQL += "                               Else t.CNPJCPFEmitente"
            selectSQL += " 							    end,"

            selectSQL += " Participante			    = case	when TipoSaida = 'X' then pt.RazaoSocial "
            selectSQL += " 						            when TipoEntrada = 'X' and t.CNPJCPFEmitente = " & Funcoes.aspas(CaixaEntrada) & " and t.UF <> 'EX' then pt.RazaoSocial "
            selectSQL += "                                   Else p.RazaoSocial"
            selectSQL += " 							        end,"

            selectSQL += " Codigo_DescricaoEvento    = rtrim(n.descEvento),"
            selectSQL += " DataEvento			    = n.DataHoraEnvio," 'pegar a data do evento
            selectSQL += " [Validado]                = case isnull(e.StatusConsultaNFe, 'N') when 'V' then 'Sim' else 'Não' end,"
            ' The user column is picked by the event's code from RFDNFEConsultaDest. The CASE has
            ' no ELSE, so a code other than the three listed yields NULL; the name column below
            ' does the same through u1, u2 and u3.
            selectSQL += " UsuarioDaManifestacao	    = CASE " & _
                                                      " WHEN (n.tpEvento) = '210200' THEN (UPPER(u.UsuarioConfirmacao)) " & _
                                                      " WHEN (n.tpEvento) = '210220' THEN (UPPER(u.UsuarioDesconhecimento)) " & _
                                                      " WHEN (n.tpEvento) = '210240' THEN (UPPER(u.UsuarioNaoRealizada)) " & _
                                                      "END,  "
            selectSQL += " IdentificacaoUsuarioDaManifestacao	= CASE " & _
                                                      " WHEN (n.tpEvento) = '210200' THEN (UPPER(u1.nome)) " & _
                                                      " WHEN (n.tpEvento) = '210220' THEN (UPPER(u2.nome)) " & _
                                                      " WHEN (n.tpEvento) = '210240' THEN (UPPER(u3.nome)) " & _
                                                      "END,  "
            selectSQL += " Justificativa             = n.xJust, "

            'No relatório deverá ser acrescido a coluna de "Dias do Evento Pós emissão, da mesma forma que 
            'é feito na Apuração das notas em que temos a quantidade de dias da ocorrência do evento com relação 
            'a data da Emissão, exemplo: Emissão 23/09 e Evento 27/09, Coluna deverá ser 4. 
            selectSQL += " DiasDoEventoPosEmissao	=  CONVERT(VARCHAR(3), DATEDIFF(Day,  e.DataEmissao, n.DataEvento))"
            ' Rows go into temporary table #t, and the second SELECT at the end reads it back.
            ' Both statements travel in one string so that #t still exists when the second one
            ' runs.
            selectSQL += " into #t  "
            selectSQL += " From RFDNFE e with (NOLOCK)"
            ' Each LEFT JOIN attaches to the table just before it (p to e, pt to t, u to n), so a
            ' missing participant or user row leaves blank columns instead of dropping the event.
            selectSQL += " LEFT JOIN Participante p ON (e.CnPjCPFEmitente = p.CnPjCPF)"
            selectSQL += " , RFDNOTA1 t with (NOLOCK)"
            selectSQL += "   LEFT JOIN Participante pt ON (pt.CnPjCPF = t.CnpjCpf)"
            selectSQL += " , RFDNFEEVE n with (NOLOCK)"
            selectSQL += " LEFT OUTER JOIN RFDNFEConsultaDest u WITH (NOLOCK) ON (n.CaixaEntrada=u.CaixaEntrada AND n.ChaveAcessoNFE=u.ChaveAcessoNFE) "
            selectSQL += " LEFT JOIN Usuario u1 with (NOLOCK) on (u1.cpf=u.UsuarioConfirmacao) and len(rtrim(u1.cpf))>0  "
            selectSQL += " LEFT JOIN Usuario u2 with (NOLOCK) on (u2.cpf=u.UsuarioDesconhecimento) and len(rtrim(u2.cpf))>0  "
            selectSQL += " LEFT JOIN Usuario u3 with (NOLOCK) on (u3.cpf=u.UsuarioNaoRealizada) and len(rtrim(u3.cpf))>0   "

            selectSQL += " Where n.CaixaEntrada = e.CaixaEntrada"
            selectSQL += " And n.ChaveAcessoNFE = e.ChaveAcessoNFe "
            ' Characters 26 to 34 of the access key must equal the note number padded to nine
            ' digits; for number 1234 the right side is '000001234'.
            selectSQL += " And Substring(n.ChaveAcessoNFE,26,9) = right('000000000' + rtrim(convert(char(10), e.numero)), 9)"
            selectSQL += " and e.CaixaEntrada                = t.CaixaEntrada"
            selectSQL += " and e.CNPJCPFEmitente             = t.CNPJCPFEmitente"
            selectSQL += " and e.Serie                       = t.Serie"
            selectSQL += " and e.Numero                      = t.Numero"
            selectSQL += " and isnull(e.ChaveAcessoNfe, '')  = isnull(t.ChaveAcessoNfe, '')"
            selectSQL += " and n.TpEvento in ('210200', '210220', '210240') "
            selectSQL += " and n.CodigoResposta IN ( '135', '573', '221')"

            selectSQL += " and e.Status not in ('E','7') "                      'Cancelada ou DENEGADAF
            ' The upper bound is the day after the To date with a strict less-than, so a receipt
            ' at any hour on the To day itself is still included.
            selectSQL += " and isnull(e.DataHoraRecibo, '') >= " & Funcoes.aspas(Format(txtDe.Value, "yyyy-MM-dd"))
            selectSQL += " and isnull(e.DataHoraRecibo, '') < " & Funcoes.aspas(Format(txtAte.Value.AddDays(1), "yyyy-MM-dd"))
            selectSQL += " And n.caixaentrada =" & Funcoes.aspas(CaixaEntrada)

            If txtNroNF.Text.Trim <> "" Then selectSQL += " and t.Numero=" & Funcoes.aspas(txtNroNF.Text.Trim)
            selectSQL += " Order By t.Numero, n.DataHoraEnvio   "
            selectSQL += " Select *"
            selectSQL += " from #t"
            ' Keeps only access keys with two or more rows in #t, meaning notes with more than one
            ' manifestation event; a note with a single event is dropped from the report.
            selectSQL += " where ChaveAcessoNFE in ( select ChaveAcessoNFE from   #t group by ChaveAcessoNFE having count(ChaveAcessoNFE) >= 2)"
            selectSQL += " Order By SER, NUM_DOC "

        ElseIf btnXMLManifestacaoDefinitivaConfirmacao.Checked Or btnXMLManifestacaoDefinitivaOperacaoNaoRealizada.Checked Or btnXMLManifestacaoDefinitivaDesconhecimento.Checked Then
            ' Each checked definitive option contributes its event code. At least one of the three
            ' is checked whenever this branch runs, so the list is never empty when its trailing
            ' comma is cut.
            Confirmacao = IIf(btnXMLManifestacaoDefinitivaConfirmacao.Checked, "210200", "")
            NaoRealizada = IIf(btnXMLManifestacaoDefinitivaOperacaoNaoRealizada.Checked, "210240", "")
            Desconhecimento = IIf(btnXMLManifestacaoDefinitivaDesconhecimento.Checked, "210220", "")
            ListaChaves = ""
            If Confirmacao.Trim <> "" Then ListaChaves = ListaChaves & Funcoes.aspas(Confirmacao) & ","
            If NaoRealizada.Trim <> "" Then ListaChaves = ListaChaves & Funcoes.aspas(NaoRealizada) & ","
            If Desconhecimento.Trim <> "" Then ListaChaves = ListaChaves & Funcoes.aspas(Desconhecimento) & ","

            ' For example, Confirmação plus Desconhecimento gives two aspas-wrapped codes joined
            ' by a comma, used in the IN clause below.
            ListaChaves = Mid(ListaChaves, 1, ListaChaves.Length - 1)

            selectSQL = " Select 	"

            selectSQL += " [Chave NFE]			            = e.ChaveAcessoNFE,"
            selectSQL += " SER					            = e.Serie,"
            selectSQL += " NUM_DOC				            = e.Numero,"
            selectSQL += " COD_PART	                        = e.CNPJCPFEmitente,"
            selectSQL += " DT_DOC                            = e.DataEmissao,"
            ' Apuração date and goods-entry date are shown as separate columns, and the user
            ' column follows the event's code.
            selectSQL += " [Data Apuracao]                   = n1.DataEntradaSaidaApuracao,"
            selectSQL += " [Data Entrada Mercadoria]                   = n1.DataEntradaSaida,"
            selectSQL += " [Usuario]                         = CASE WHEN n.tpEvento = '210200' then u.UsuarioConfirmacao"
            selectSQL += "										   WHEN n.tpEvento = '210240' then u.UsuarioNaoRealizada"
            selectSQL += "                                          WHEN n.tpEvento = '210220' then u.UsuarioDesconhecimento"
            selectSQL += "                                          END,  "
            selectSQL += " R150_PART_COD_MUN		            = e.CodigoCidadeEmitente,"
            selectSQL += " R150_PART_UF			            = e.UFEmitente,"
            selectSQL += " VL_DOC                            = e.ValorTotal,"
            selectSQL += " Participante			            = e.RazaoSocialEmitente,"
            selectSQL += " CodigoDoEvento                    = n.tpEvento,"
            selectSQL += " Codigo_DescricaoEvento            = rtrim(n.tpEvento) + ' - ' + rtrim(n.descEvento),"
            selectSQL += " DataEvento			            = n.DataEvento,"
            selectSQL += " DiasDoEventoPosEmissao	        =  CONVERT(VARCHAR(3), DATEDIFF(Day,  e.DataEmissao, n.DataEvento)),"
            selectSQL += " [Validado]                        = case isnull(e.StatusConsultaNFe, 'N') when 'V' then 'Sim' else 'Não' end,"
            selectSQL += " u.Justificativa "
            selectSQL += " From	RFDNFE e with (NOLOCK),	RFDNota1 n1	with (NOLOCK), RFDNFEEVE n with (NOLOCK)"
            selectSQL += " LEFT OUTER JOIN RFDNFEConsultaDest u WITH (NOLOCK) 			ON	(	n.CaixaEntrada=u.CaixaEntrada 					AND n.ChaveAcessoNFE = u.ChaveAcessoNFE ) "
            selectSQL += " Where	n.CaixaEntrada	            = e.CaixaEntrada "
            selectSQL += " and	n.ChaveAcessoNFE            = e.ChaveAcessoNFE "

            selectSQL += " and e.CaixaEntrada                = n1.CaixaEntrada"
            selectSQL += " and e.CNPJCPFEmitente             = n1.CNPJCPFEmitente"
            selectSQL += " and e.Serie                       = n1.Serie"
            selectSQL += " and e.Numero                      = n1.Numero"
            selectSQL += " and isnull(e.ChaveAcessoNfe, '')  = isnull(n1.ChaveAcessoNfe, '')"
            selectSQL += " And n.TpEvento in (" & ListaChaves & ")"

            ' Keeps an event only if no later event of a different code (other than 210210) exists
            ' for the same key, so each note is shown under its latest definitive event. If a
            ' 210200 is followed by a 210220, the note appears only when Desconhecimento is
            ' checked.
            selectSQL += " and not exists (	select	1"
            selectSQL += " 					from	RFDNFEEVE eve1"
            selectSQL += " 					where	eve1.CaixaEntrada	    =	e.CaixaEntrada  "
            selectSQL += " 					and		eve1.ChaveAcessoNFE     =	e.ChaveAcessoNFE"
            selectSQL += " 					and		eve1.tpEvento			<>	n.TpEvento"
            selectSQL += " 					and		eve1.TpEvento			<>	'210210'"
            selectSQL += " 					and		eve1.DataEvento			>	n.DataEvento)"

            'filtrar lendo a DATA DE ENTRADA
            selectSQL += " and isnull(n1.DataEntradaSaidaApuracao, e.DataEmissao) >= " & Funcoes.aspas(Format(txtDe.Value, "yyyy-MM-dd"))
            selectSQL += " and isnull(n1.DataEntradaSaidaApuracao, e.DataEmissao) <= " & Funcoes.aspas(Format(txtAte.Value, "yyyy-MM-dd"))

            selectSQL += " And      e.caixaentrada =" & Funcoes.aspas(CaixaEntrada)
            If cmbTipoDocumento.Text.Contains("Entrada") Then
                selectSQL += " and n1.TipoEntrada = 'X' "
            ElseIf cmbTipoDocumento.Text.Contains("Saída") Then
                selectSQL += " and n1.TipoSaida = 'X' "
            End If

            ' Notes with status C or E are left out of this report.
            selectSQL += " and e.status not in ('C', 'E') "

            If txtNroNF.Text.Trim <> "" Then selectSQL += " and n1.Numero=" & Funcoes.aspas(txtNroNF.Text.Trim)
            selectSQL += " Order by e.Numero "


        ElseIf btnXMLManifestacaoDefinitivaDesconhecimento.Checked Or _
            btnXMLManifestacaoDefinitivaOperacaoNaoRealizada.Checked Then

            ' Builds the same kind of list as the previous branch, limited to the Não Realizada
            ' and Desconhecimento codes.
            ListaChaves = ""
            NaoRealizada = IIf(btnXMLManifestacaoDefinitivaOperacaoNaoRealizada.Checked, "210240", "")
            Desconhecimento = IIf(btnXMLManifestacaoDefinitivaDesconhecimento.Checked, "210220", "")

            If NaoRealizada.Trim <> "" Then ListaChaves = ListaChaves & Funcoes.aspas(NaoRealizada) & ","
            If Desconhecimento.Trim <> "" Then ListaChaves = ListaChaves & Funcoes.aspas(Desconhecimento) & ","

            ListaChaves = Mid(ListaChaves, 1, ListaChaves.Length - 1)

            selectSQL = " Select 	"

            selectSQL += " [Chave NFE]			            = e.ChaveAcessoNFE,"
            selectSQL += " SER					            = e.Serie,"
            selectSQL += " NUM_DOC				            = e.Numero,"
            selectSQL += " COD_PART	                        = e.CNPJCPFEmitente,"
            selectSQL += " DT_DOC                            = e.DataEmissao,"
            ' This variant reads RFDNota1.DataEntradaSaida, not DataEntradaSaidaApuracao, both for
            ' the displayed date and for the period filter below, and it has no user column.
            selectSQL += " [Data Apuracao]                   = n1.DataEntradaSaida,"

            selectSQL += " R150_PART_COD_MUN		            = e.CodigoCidadeEmitente,"
            selectSQL += " R150_PART_UF			            = e.UFEmitente,"
            selectSQL += " VL_DOC                            = e.ValorTotal,"
            selectSQL += " Participante			            = e.RazaoSocialEmitente,"
            selectSQL += " CodigoDoEvento                    = n.tpEvento,"
            selectSQL += " Codigo_DescricaoEvento            = rtrim(n.tpEvento) + ' - ' + rtrim(n.descEvento),"
            selectSQL += " DataEvento			            = n.DataEvento,"
            'No relatório deverá ser acrescido a coluna de "Dias do Evento Pós emissão, da mesma forma que 
            'é feito na Apuração das notas em que temos a quantidade de dias da ocorrência do evento com relação 
            'a data da Emissão, exemplo: Emissão 23/09 e Evento 27/09, Coluna deverá ser 4. 
            selectSQL += " DiasDoEventoPosEmissao	=  CONVERT(VARCHAR(3), DATEDIFF(Day,  e.DataEmissao, n.DataEvento)),"

            selectSQL += " [Validado]                        = case isnull(e.StatusConsultaNFe, 'N') when 'V' then 'Sim' else 'Não' end,"
            selectSQL += " u.Justificativa "
            selectSQL += " From	RFDNFE e with (NOLOCK),	RFDNota1 n1	with (NOLOCK), RFDNFEEVE n with (NOLOCK)"
            selectSQL += " LEFT OUTER JOIN RFDNFEConsultaDest u WITH (NOLOCK) 			ON	(	n.CaixaEntrada=u.CaixaEntrada 					AND n.ChaveAcessoNFE = u.ChaveAcessoNFE ) "
            selectSQL += " Where	n.CaixaEntrada	            = e.CaixaEntrada "
            selectSQL += " and	n.ChaveAcessoNFE            = e.ChaveAcessoNFE "
            selectSQL += " and e.CaixaEntrada                = n1.CaixaEntrada"
            selectSQL += " and e.CNPJCPFEmitente             = n1.CNPJCPFEmitente"
            selectSQL += " and e.Serie                       = n1.Serie"
            selectSQL += " and e.Numero                      = n1.Numero"
            selectSQL += " and isnull(e.ChaveAcessoNfe, '')  = isnull(n1.ChaveAcessoNfe, '')"
            selectSQL += " And n.TpEvento in (" & ListaChaves & ")"

            selectSQL += " and not exists (	select	1"
            selectSQL += " 					from	RFDNFEEVE eve1"
            selectSQL += " 					where	eve1.CaixaEntrada	    =	e.CaixaEntrada  "
            selectSQL += " 					and		eve1.ChaveAcessoNFE     =	e.ChaveAcessoNFE"
            selectSQL += " 					and		eve1.tpEvento			<>	n.TpEvento"
            selectSQL += " 					and		eve1.TpEvento			<>	'210210'"
            selectSQL += " 					and		eve1.DataEvento			>	n.DataEvento)"
            selectSQL += " and isnull(n1.DataEntradaSaida, e.DataEmissao) >= " & Funcoes.aspas(Format(txtDe.Value, "yyyy-MM-dd"))

            selectSQL += " and isnull(n1.DataEntradaSaida, e.DataEmissao) <= " & Funcoes.aspas(Format(txtAte.Value, "yyyy-MM-dd"))

            selectSQL += " And      e.caixaentrada =" & Funcoes.aspas(CaixaEntrada)
            ' Filters on e.cSit rather than on e.status as the previous branch does.
            selectSQL += " And      e.cSit <> '2' "
            If cmbTipoDocumento.Text.Contains("Entrada") Then
                selectSQL += " and n1.TipoEntrada = 'X' "
            ElseIf cmbTipoDocumento.Text.Contains("Saída") Then
                selectSQL += " and n1.TipoSaida = 'X' "
            End If


            If txtNroNF.Text.Trim <> "" Then selectSQL += " and n1.Numero=" & Funcoes.aspas(txtNroNF.Text.Trim)
            selectSQL += " Order by e.Numero "


        ElseIf btnNfEventosRecusa.Checked Then

            ' Refusal report: the entry-side procedure K, with a fixed @DiferencasIgnorar and the
            ' form-level @UF.
            selectSQL = "EXEC PrRFDDivergNFEEntrada_K "

            selectSQL = selectSQL + " @TipoRelatorio = 'K',"

            selectSQL += " @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ","
            selectSQL += " @Ano = " & Val(Ano) & ","
            selectSQL += " @Mes = " & Val(Mes) & ","

            ' Each date uses the year and month of its own control. Only the day comes from each
            ' control's text, and Val reads it up to the first non-digit.
            If txtAte.Text.Trim.Length > 0 Then
                selectSQL += " @DataIni = " & Funcoes.aspas(Val(Ano) & "-" & Val(Mes) & "-" & Val(txtDe.Text.Trim)) & ","
                selectSQL += " @DataFin = " & Funcoes.aspas(txtAte.Value.Year & "-" & txtAte.Value.Month & "-" & Val(txtAte.Text.Trim)) & ","
            End If

            ' @COD_MOD and @UF are always sent, even when the date parameters above are skipped
            ' because the To control's text is blank.
            selectSQL += " @COD_MOD = " + Funcoes.aspas(COD_MOD) + ","
            selectSQL += " @UF = " + Funcoes.aspas(UF) + ","

            ' The threshold is passed as the text '0.3' and cannot be changed from the form.
            selectSQL += " @DiferencasIgnorar = '0.3' , "

            selectSQL += " @Status = 'C'"

        ElseIf btnEventoManifestacaoVsCancelamento.Checked Then

            ' Procedure Q takes no @TipoRelatorio, @Ano or @Mes. Since @IND_OPER carries no
            ' trailing comma, each optional parameter after it starts with its own comma.
            selectSQL = "EXEC PrRFDDivergNFEEntrada_Q "
            selectSQL += " @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ","
            selectSQL += " @IND_OPER = " + Funcoes.aspas(IND_OPER)
            If Val(txtNroNF.Text) <> 0 Then selectSQL += ", @NUM_DOC = " & Val(txtNroNF.Text)

            ' The date pair is sent only when the To control shows text; otherwise the procedure
            ' receives no period.
            If txtAte.Text.Trim.Length > 0 Then
                selectSQL += ", @DataIni = " & Funcoes.aspas(Format(txtDe.Value, "yyyy-MM-dd"))
                selectSQL += ", @DataFin = " & Funcoes.aspas(Format(txtAte.Value, "yyyy-MM-dd"))
            End If

        ElseIf btnEventoInsucessoEntregaNFe.Checked Then

            ' Procedure P is called with @TipoRelatorio '0', the same value the cancellation
            ' branch uses, and @NUM_DOC is appended after @Status.
            selectSQL = "EXEC PrRFDDivergNFESaida_P "
            selectSQL = selectSQL + " @TipoRelatorio = '0',"
            selectSQL += " @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ","
            selectSQL += " @Ano = " & Val(Ano) & ","
            selectSQL += " @Mes = " & Val(Mes) & ","
            selectSQL += " @DataIni = " & Funcoes.aspas(Format(txtDe.Value, "yyyy-MM-dd")) & ","
            selectSQL += " @DataFin =	" & Funcoes.aspas(Format(txtAte.Value, "yyyy-MM-dd")) & ","
            selectSQL += " @Status = " + Funcoes.aspas("C")
            If Val(txtNroNF.Text) <> 0 Then selectSQL += ", @NUM_DOC = " & Val(txtNroNF.Text)

        End If

        ' Every branch ends here with a single statement string and the connection chosen above:
        ' SPED, or the centralizer for the XML-without-manifestation report.
        PopularGrid(selectSQL, ConnectionString)

    End Sub

End Class
