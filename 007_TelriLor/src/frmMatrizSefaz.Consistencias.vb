' Validates the tax-matrix rows loaded in DataGridView1 and builds one text report of every rule
' they break. ConsisteDados walks the grid once and runs the checks for each segment whose
' checkbox is ticked. Each failing row adds a message from AdicionaMensagemErro to one accumulator
' string per rule. After the loop, every non-empty accumulator is added to ListaErroGeral under a
' numbered "Regra" heading, in a fixed order. Form-level state read here includes ArrAliquotaICMS,
' ConnectionStringRFDCAT, the segment checkboxes, cmbUF and two protocol flags, and one of those
' flags is set so the protocol notice appears only once.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports TORROREXFuncoes.funcoes
Imports TORROREXFuncoes.Produtos
Imports TORROREXFuncoes.ProdutoFunctions
Imports System.Data.OleDb

Partial Public Class frmMatrizSefaz
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ListaErroGeral is emptied first, so an empty string on return means no rule fired for the
    ''' rows examined. When Salvando is True, only rows with a non-blank Produto and FlagSalvar "S"
    ''' are checked; when it is False, every row is checked. Any exception ends the whole run: a
    ''' missing column, a Nothing cell value or text CDate cannot read are examples. A critical
    ''' message box is then shown and ListaErroGeral is overwritten with "Erro de Tabelas",
    ''' discarding the messages gathered so far, so a caller can test for that exact text.
    ''' </summary>
    Private Sub ConsisteDados(ByRef ListaErroGeral As String, ByVal Salvando As Boolean)
        Dim ArrCST() As String
        ' v_CST is a scratch copy of whichever code is being tested. It is reassigned before
        ' nearly every check, and the protocol test relies on the value left in it by the IVA
        ' check just before it.
        Dim v_CST As String

        ' Each v_ string below gathers the messages for one report section. They start empty and
        ' only grow, so a row that fails the same rule in several columns or segments appears
        ' several times in that section.
        Dim v_CSTErro As String
        Dim v_CSTAliqessErro As String
        Dim v_IVAErro As String
        Dim v_LeiErro As String
        Dim v_ErroVigencia As String
        Dim v_ArtigoErro As String
        ' In report order, v_AliqAcessoria, v_AliqSaidaECF, v_AliqAcessoriaVar,
        ' v_AliqFinalNormalVar, v_AliqSaidaECFVar, v_AliqAcessoriaRE, v_AliqAcessoriaAtc and
        ' v_AliqFinalNormalAtc feed the sections headed Regra 8 through Regra 15.
        Dim v_AliqAcessoria As String
        Dim v_AliqSaidaECF As String
        Dim v_AliqAcessoriaAtc As String
        Dim v_AliqFinalNormalAtc As String
        Dim v_AliqAcessoriaVar As String
        Dim v_AliqFinalNormalVar As String
        Dim v_AliqSaidaECFVar As String
        Dim v_AliqAcessoriaRE As String
        ' v_CEST feeds Regra 16, v_CST_BenefEspecifico feeds Regra 18, v_aliq_CST20 feeds Regra 3
        ' and v_Protocolos feeds the Regra 19 notice.
        Dim v_CEST As String
        Dim v_CST_BenefEspecifico As String
        Dim v_aliq_CST20 As String
        Dim v_RegraCreditoOutorgado As String
        Dim v_SEFAZ As String
        Dim v_Protocolos As String
        Dim v_Diversa As String

        ' FlagErro is shared by every allowed-rate search. It is reset to False before each search
        ' and set True when the cell's rate equals a list entry, so "Not FlagErro" means the rate
        ' was found nowhere in the list.
        Dim FlagErro As Boolean

        Dim oProduto As TORROREXFuncoes.Produtos
        Try
            ListaErroGeral = ""

            ' ArrAliquotaICMS is a pipe-separated list of permitted rates. It is split once here
            ' and reused for every row and segment. An empty string splits into a single empty
            ' entry. A Nothing value makes Split throw, which sends control to the Catch before
            ' any row is read.
            ArrCST = ArrAliquotaICMS.Split("|")
            v_ErroVigencia = ""
            v_CSTErro = ""
            v_CSTAliqessErro = ""
            v_IVAErro = ""
            v_RegraCreditoOutorgado = ""
            v_LeiErro = ""
            v_ArtigoErro = ""
            v_AliqAcessoria = ""
            v_AliqSaidaECF = ""
            v_AliqAcessoriaAtc = ""
            v_AliqFinalNormalAtc = ""
            v_AliqAcessoriaVar = ""
            v_AliqFinalNormalVar = ""
            v_AliqSaidaECFVar = ""
            v_AliqAcessoriaRE = ""
            v_CST_BenefEspecifico = ""

            ' In this method the Produtos object is used only through DicionarioColunasGridSefaz.
            ' That call receives a grid column name together with "Matriz" and supplies the field
            ' label placed in each error message.
            oProduto = New TORROREXFuncoes.Produtos(ConnectionStringRFDCAT, "", "")

            v_CST = ""
            v_CEST = ""
            v_aliq_CST20 = ""
            v_SEFAZ = ""
            v_Protocolos = ""
            v_Diversa = ""


            ' Rows are visited in grid order, so the messages within every section follow the
            ' order of the rows on screen.
            For iRegistro As Integer = 0 To _
                DataGridView1.Rows.Count - 1
                ' Scrolling to the current row and calling Application.DoEvents let the grid
                ' repaint and show progress on long sheets. While DoEvents runs, other queued UI
                ' events can be handled in the middle of the validation, including clicks that
                ' change the grid or the checkboxes.
                DataGridView1.FirstDisplayedScrollingRowIndex = iRegistro
                Application.DoEvents()

                ' In VB, And binds tighter than Or, so this reads (Produto not blank And
                ' FlagSalvar = "S") Or Not Salvando. While saving, a row with FlagSalvar "N" is
                ' skipped. When not saving, a row is checked even if its Produto is blank. And
                ' does not short-circuit, so the FlagSalvar cell is read on every row and must
                ' exist.
                If (Not DataGridView1.Rows(iRegistro).Cells("Produto").Value.ToString.Trim.Length = 0) And _
                    DataGridView1.Rows(iRegistro).Cells("FlagSalvar").Value.ToString.Trim = "S" Or _
                    Not Salvando Then
                    'Regra 0 : Validando se o Produto esta apto em relação a Expiração do NCM
                    If Not DataGridView1.Rows(iRegistro).Cells("DataExpiracao").Value.ToString.Trim.Length = 0 Then
                        ' Both dates are formatted as yyyy/MM/dd text and compared as strings.
                        ' Every part is zero-padded and ordered year, month, day, so text order
                        ' matches date order. A start date equal to the NCM expiry already counts
                        ' as an error. An unreadable date makes CDate throw, which ends the run
                        ' through the Catch.
                        If Format(CDate(DataGridView1.Rows(iRegistro).Cells("VigenciaInicio").Value.ToString.Trim), "yyyy/MM/dd") >= _
                            Format(CDate(DataGridView1.Rows(iRegistro).Cells("DataExpiracao").Value.ToString.Trim), "yyyy/MM/dd") Then
                            v_ErroVigencia = v_ErroVigencia & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- VigenciaInicio: " & Format(CDate(DataGridView1.Rows(iRegistro).Cells("VigenciaInicio").Value.ToString.Trim), "yyyy/MM/dd") & " - Expiracao do NCM: " & Format(CDate(DataGridView1.Rows(iRegistro).Cells("DataExpiracao").Value.ToString.Trim), "yyyy/MM/dd"))
                        End If
                        ' The end date is tested independently of the start date. A row whose
                        ' start and end both reach the expiry therefore produces two Regra 0
                        ' messages.
                        If Format(CDate(DataGridView1.Rows(iRegistro).Cells("VigenciaFinal").Value.ToString.Trim), "yyyy/MM/dd") >= _
                            Format(CDate(DataGridView1.Rows(iRegistro).Cells("DataExpiracao").Value.ToString.Trim), "yyyy/MM/dd") Then
                            v_ErroVigencia = v_ErroVigencia & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- VigenciaFinal: " & Format(CDate(DataGridView1.Rows(iRegistro).Cells("VigenciaFinal").Value.ToString.Trim), "yyyy/MM/dd") & " - Expiracao do NCM: " & Format(CDate(DataGridView1.Rows(iRegistro).Cells("DataExpiracao").Value.ToString.Trim), "yyyy/MM/dd"))
                        End If
                    End If

                    'Regra 1 
                    v_SEFAZ = DataGridView1.Rows(iRegistro).Cells("UF").Value.ToString.Trim
                    ' v_SEFAZ comes from this row's UF cell and drives the PR/RS and SP/RJ
                    ' branches in every segment below. This block runs when either Industria
                    ' checkbox is ticked. The Atacado and Varejo blocks are independent of it, so
                    ' a single row can be checked by all three segments.
                    If (chkIndustria.Checked Or chkIndustriaInter.Checked) Then
                        v_CST = DataGridView1.Rows(iRegistro).Cells("CSTInd").Value.ToString.Trim
                        ' ValidaSituacaoTributaria decides whether the code is accepted for ICMS.
                        ' Blank CSTInd and SaidaCST0 values are passed to it unchanged, so whether
                        ' a blank is reported depends entirely on that function.
                        If Not ValidaSituacaoTributaria("ICMS", v_CST) Then
                            v_CSTErro = v_CSTErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("CSTInd", "Matriz"))
                        End If

                        v_CST = DataGridView1.Rows(iRegistro).Cells("SaidaCST0").Value.ToString.Trim
                        If Not ValidaSituacaoTributaria("ICMS", v_CST) Then
                            v_CSTErro = v_CSTErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaCST0", "Matriz"))
                        End If

                        'Regra 2
                        v_CST = DataGridView1.Rows(iRegistro).Cells("CSTInd").Value.ToString.Trim
                        ' CST codes are compared as strings. The "30" to "60" range therefore
                        ' holds codes such as "30", "40", "41", "50" and "60", while "20" and "70"
                        ' fall outside it. In PR and RS, code "51" is exempt: "51" with a non-zero
                        ' ICMSAliqOpeInt passes there but is reported under Regra 2 in any other
                        ' UF.
                        If v_SEFAZ = "PR" Or v_SEFAZ = "RS" Then
                            If ((v_CST >= "30" And v_CST <= "60") And (v_CST <> "51") And _
                                 MyVal(DataGridView1.Rows(iRegistro).Cells("ICMSAliqOpeInt").Value.ToString.Trim) <> 0.0) Then
                                v_CSTAliqessErro = v_CSTAliqessErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("CSTInd", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("ICMSAliqOpeInt", "Matriz"))
                            End If
                        Else
                            ' Outside PR and RS, "51" gets no exemption. Any code inside the range
                            ' with a rate that MyVal reads as non-zero is reported.
                            If ((v_CST >= "30" And v_CST <= "60") And _
                                MyVal(DataGridView1.Rows(iRegistro).Cells("ICMSAliqOpeInt").Value.ToString.Trim) <> 0.0) Then
                                v_CSTAliqessErro = v_CSTAliqessErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("CSTInd", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("ICMSAliqOpeInt", "Matriz"))
                            End If
                        End If

                        ' The output code SaidaCST0 gets the same range test against
                        ' SaidaICMSAliq0, including the PR/RS exemption, and its messages go to
                        ' the same Regra 2 section.
                        v_CST = DataGridView1.Rows(iRegistro).Cells("SaidaCST0").Value.ToString.Trim
                        If v_SEFAZ = "PR" Or v_SEFAZ = "RS" Then
                            If ((v_CST >= "30" And v_CST <= "60") And (v_CST <> "51") And _
                                 MyVal(DataGridView1.Rows(iRegistro).Cells("SaidaICMSAliq0").Value.ToString.Trim) <> 0.0) Then
                                v_CSTAliqessErro = v_CSTAliqessErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaCST0", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliq0", "Matriz"))
                            End If
                        Else
                            If ((v_CST >= "30" And v_CST <= "60") And _
                                 MyVal(DataGridView1.Rows(iRegistro).Cells("SaidaICMSAliq0").Value.ToString.Trim) <> 0.0) Then
                                v_CSTAliqessErro = v_CSTAliqessErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaCST0", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliq0", "Matriz"))
                            End If
                        End If

                        v_CST = DataGridView1.Rows(iRegistro).Cells("CSTInd").Value.ToString.Trim
                        ' A CST of exactly "20" must carry a non-zero reduction. For example,
                        ' CSTInd "20" with ICMSReducOpeInt 0 is reported under Regra 3. The test
                        ' is an exact text match after trimming, so "020" is not treated as "20".
                        If (DataGridView1.Rows(iRegistro).Cells("CSTInd").Value.ToString.Trim = "20" And _
                             MyVal(DataGridView1.Rows(iRegistro).Cells("ICMSReducOpeInt").Value.ToString.Trim) = 0.0) Then
                            v_aliq_CST20 = v_aliq_CST20 & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("CSTInd", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("ICMSReducOpeInt", "Matriz"))
                        End If
                        v_CST = DataGridView1.Rows(iRegistro).Cells("SaidaCST0").Value.ToString.Trim
                        ' The output side applies the same CST 20 rule, pairing SaidaCST0 with
                        ' SaidaICMSAliqReducao0.
                        If (DataGridView1.Rows(iRegistro).Cells("SaidaCST0").Value.ToString.Trim = "20" And _
                             MyVal(DataGridView1.Rows(iRegistro).Cells("SaidaICMSAliqReducao0").Value.ToString.Trim) = 0.0) Then
                            v_aliq_CST20 = v_aliq_CST20 & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaCST0", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliqReducao0", "Matriz"))
                        End If

                        ' Any CST other than "10", "60" or "70" must leave all three IVA fields at
                        ' zero, and one non-zero field is enough for a report. For example, CSTInd
                        ' "00" with a non-zero IVAAjustado is reported under the IVA section,
                        ' Regra 4.
                        v_CST = DataGridView1.Rows(iRegistro).Cells("CSTInd").Value.ToString.Trim
                        If (v_CST <> "10" And v_CST <> "60" And v_CST <> "70") And _
                              (MyVal(DataGridView1.Rows(iRegistro).Cells("IVAOpeInt").Value.ToString.Trim) <> 0.0 Or _
                                MyVal(DataGridView1.Rows(iRegistro).Cells("IVAAjustado").Value.ToString.Trim) <> 0.0 Or _
                               MyVal(DataGridView1.Rows(iRegistro).Cells("IVAAjustadoImp").Value.ToString.Trim) <> 0.0) Then
                            ' Only the Industria block lets "51" through here. The Atacado and
                            ' Varejo IVA checks report "51" like any other code.
                            If v_CST <> "51" Then
                                v_IVAErro = v_IVAErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("CSTInd", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("IVAOpeInt", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("IVAAjustado", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("IVAAjustadoImp", "Matriz"))
                            End If

                        End If

                        ' v_CST still holds CSTInd from the IVA check above, so this test depends
                        ' on that assignment coming first.
                        If (v_CST = "10" Or v_CST = "70") Then

                            ' When the form flag SalvouDadosProtocolosAcessandoPelaSefaz is True,
                            ' the protocol reminder is skipped. Otherwise, a CST 10 or 70 row
                            ' whose ProtocolosSalvos cell is blank is listed for Regra 19, with no
                            ' detail text after the row identification.
                            If Not SalvouDadosProtocolosAcessandoPelaSefaz Then

                                If DataGridView1.Rows(iRegistro).Cells("ProtocolosSalvos").Value.ToString.Trim = "" Then
                                    v_Protocolos = v_Protocolos & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "")
                                End If
                            End If

                        End If


                        ' The article check runs only when the row's UF is SP or RJ and Artigo is
                        ' non-blank with a non-zero Val. Val returns 0 for a blank value, for "0"
                        ' and for text starting with a letter, so all of those skip the check.
                        If (v_SEFAZ = "SP" Or v_SEFAZ = "RJ") Then
                            If DataGridView1.Rows(iRegistro).Cells("Artigo").Value.ToString.Trim.Length <> 0 And Val(DataGridView1.Rows(iRegistro).Cells("Artigo").Value.ToString.Trim) <> 0 Then
                                Dim ArrArtigoValido() As String
                                Dim FlagArtigoValido As Boolean
                                ' The accepted articles are a literal pipe-separated list. The
                                ' Atacado and Varejo blocks each hold their own list, and the
                                ' three lists are not identical, so a change to the accepted
                                ' articles has to be made in each block separately.
                                ArrArtigoValido = "3|8|12|14|17|27|28|30|32|33|34|36|37|39|43|50|51|52|54|58|60|61|65|66|70|71|74|79|103|123|350|391|9025|27815|36453|44498|32161|24037|45607|35418|47437".Split("|")
                                FlagArtigoValido = False
                                For iArtigoValido As Integer = 0 To ArrArtigoValido.Length - 1
                                    ' Val is applied to both sides, so "012" and "12abc" both
                                    ' compare equal to the entry "12". The first match ends the
                                    ' search and leaves the article accepted.
                                    If Val(DataGridView1.Rows(iRegistro).Cells("Artigo").Value.ToString) = Val(ArrArtigoValido(iArtigoValido)) Then
                                        FlagArtigoValido = True
                                        Exit For
                                    End If
                                Next
                                If Not FlagArtigoValido Then
                                    v_ArtigoErro = v_ArtigoErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "no Campo " & oProduto.DicionarioColunasGridSefaz("Artigo", "Matriz"))
                                End If
                            End If

                        End If

                        'Regra 3
                        If Not DataGridView1.Rows(iRegistro).Cells("LeiICMSOpetInt").Value.ToString.Trim.Length >= 5 Then
                            ' A law reference shorter than five characters after trimming is
                            ' reported under Regra 7, and a blank one counts as length zero. The
                            ' message names all three law columns, whichever segment failed.
                            v_LeiErro = v_LeiErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "no Campo " & oProduto.DicionarioColunasGridSefaz("LeiICMSOpetInt", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("LeiICMSOpetIntVar", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("LeiICMSOpetIntAtc", "Matriz"))
                        End If

                        ' The output law SaidaLeiICMS0 has the same five-character minimum. For
                        ' example, "Art" with three characters fails, while "Art 5" with five
                        ' passes.
                        If Not DataGridView1.Rows(iRegistro).Cells("SaidaLeiICMS0").Value.ToString.Trim.Length >= 5 Then
                            v_LeiErro = v_LeiErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaLeiICMS", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaLeiICMS0", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaLeiICMS2", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaLeiICMSRE", "Matriz"))
                        End If

                        'Regra 4
                        v_CST = DataGridView1.Rows(iRegistro).Cells("CSTInd").Value.ToString.Trim
                        ' For CST "00", "20", "30" or "70", the rate must equal one of the
                        ' ArrAliquotaICMS entries as read by MyVal. For example, with a list of
                        ' "7|12|18", a CSTInd "00" whose rate reads as 12 matches the second entry
                        ' and passes. A rate of 17 matches none and goes to Regra 8.
                        If v_CST = "00" Or v_CST = "20" Or v_CST = "30" Or v_CST = "70" Then
                            FlagErro = False
                            For iAliq As Integer = 0 To _
                                ArrCST.Length - 1
                                If MyVal(DataGridView1.Rows(iRegistro).Cells("ICMSAliqOpeInt").Value.ToString.Trim) = MyVal(ArrCST(iAliq)) Then
                                    FlagErro = True
                                    Exit For
                                End If
                            Next
                            If Not FlagErro Then
                                v_AliqAcessoria = v_AliqAcessoria & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("CSTInd", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("ICMSAliqOpeInt", "Matriz"))
                            End If
                        End If

                        v_CST = DataGridView1.Rows(iRegistro).Cells("SaidaCST0").Value.ToString.Trim
                        ' Code "30" is also inside the Regra 2 range, which requires a zero rate.
                        ' A "30" row with rate 0 therefore passes Regra 2, but passes this list
                        ' search only if some list entry also reads as 0.
                        If v_CST = "00" Or v_CST = "20" Or v_CST = "30" Or v_CST = "70" Then
                            FlagErro = False
                            For iAliq As Integer = 0 To _
                                ArrCST.Length - 1
                                If MyVal(DataGridView1.Rows(iRegistro).Cells("SaidaICMSAliq0").Value.ToString.Trim) = MyVal(ArrCST(iAliq)) Then
                                    FlagErro = True
                                    Exit For
                                End If
                            Next
                            If Not FlagErro Then
                                v_AliqSaidaECF = v_AliqSaidaECF & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaCST0", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliq0", "Matriz"))
                            End If
                        End If

                        ' The benefit rule is one-sided. A blank CSTBenefEspSaida0 with any
                        ' non-blank LeiBenefEspSaida0 is reported under Regra 18, while a filled
                        ' code with a blank law is not. MyVal receives the character count of the
                        ' trimmed law text, not the text itself.
                        v_CST = DataGridView1.Rows(iRegistro).Cells("CSTBenefEspSaida0").Value.ToString.Trim
                        If (v_CST = "") Then
                            If MyVal(DataGridView1.Rows(iRegistro).Cells("LeiBenefEspSaida0").Value.ToString.Trim.Length) > 0 Then
                                v_CST_BenefEspecifico = v_CST_BenefEspecifico & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST Ind : " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("CSTBenefEspSaida0", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("LeiBenefEspSaida0", "Matriz"))
                            End If
                        End If


                        ' The entry-side benefit pair is checked the same way and adds to the same
                        ' Regra 18 section.
                        v_CST = DataGridView1.Rows(iRegistro).Cells("CSTBenefEspEntradaInd").Value.ToString.Trim
                        If (v_CST = "") Then
                            If MyVal(DataGridView1.Rows(iRegistro).Cells("LeiBenefEspEntradaInd").Value.ToString.Trim.Length) > 0 Then
                                v_CST_BenefEspecifico = v_CST_BenefEspecifico & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST Ind: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("CSTBenefEspEntradaInd", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("LeiBenefEspEntradaInd", "Matriz"))
                            End If
                        End If

                    End If
                    'Regra 1 Atacado
                    If (chkAtacado.Checked Or chkAtacadoInter.Checked) Then
                        ' The Atacado block repeats the Industria checks on its own columns:
                        ' CSTAtc, SaidaCST2 and SaidaCSTECF2. It writes into the shared sections,
                        ' except that its rate-list failures go to Regra 14 and Regra 15.
                        v_CST = DataGridView1.Rows(iRegistro).Cells("CSTAtc").Value.ToString.Trim
                        If Not ValidaSituacaoTributaria("ICMS", v_CST) Then
                            v_CSTErro = v_CSTErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & "  no Campo " & oProduto.DicionarioColunasGridSefaz("CSTAtc", "Matriz"))
                        End If
                        v_CST = DataGridView1.Rows(iRegistro).Cells("SaidaCST2").Value.ToString.Trim
                        If Not ValidaSituacaoTributaria("ICMS", v_CST) Then
                            v_CSTErro = v_CSTErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaCST2", "Matriz"))
                        End If
                        'Regra 2
                        v_CST = DataGridView1.Rows(iRegistro).Cells("CSTAtc").Value.ToString.Trim
                        If v_SEFAZ = "PR" Or v_SEFAZ = "RS" Then
                            ' Two rate fields are tested here. A code in the 30 to 60 range is
                            ' reported if either ICMSAliqOpeIntAtc or ICMSAliqFinalOpeIntAtc reads
                            ' as non-zero, with "51" exempt only in PR and RS.
                            If ((v_CST >= "30" And v_CST <= "60") And (v_CST <> "51") And _
                                 (MyVal(DataGridView1.Rows(iRegistro).Cells("ICMSAliqOpeIntAtc").Value.ToString.Trim) <> 0.0 Or _
                                 MyVal(DataGridView1.Rows(iRegistro).Cells("ICMSAliqFinalOpeIntAtc").Value.ToString.Trim) <> 0.0)) Then
                                v_CSTAliqessErro = v_CSTAliqessErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("CSTAtc", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("ICMSAliqOpeIntAtc", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("ICMSAliqFinalOpeIntAtc", "Matriz"))
                            End If

                        Else
                            If ((v_CST >= "30" And v_CST <= "60") And _
                                (MyVal(DataGridView1.Rows(iRegistro).Cells("ICMSAliqOpeIntAtc").Value.ToString.Trim) <> 0.0 Or _
                                MyVal(DataGridView1.Rows(iRegistro).Cells("ICMSAliqFinalOpeIntAtc").Value.ToString.Trim) <> 0.0)) Then
                                v_CSTAliqessErro = v_CSTAliqessErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("CSTAtc", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("ICMSAliqOpeIntAtc", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("ICMSAliqFinalOpeIntAtc", "Matriz"))
                            End If
                        End If

                        ' SaidaCST2 is tested against SaidaICMSAliq2 with the same range and the
                        ' same PR/RS exemption.
                        v_CST = DataGridView1.Rows(iRegistro).Cells("SaidaCST2").Value.ToString.Trim
                        If v_SEFAZ = "PR" Or v_SEFAZ = "RS" Then
                            If ((v_CST >= "30" And v_CST <= "60") And (v_CST <> "51") And _
                                 MyVal(DataGridView1.Rows(iRegistro).Cells("SaidaICMSAliq2").Value.ToString.Trim) <> 0.0) Then
                                v_CSTAliqessErro = v_CSTAliqessErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaCST2", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliq2", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliqECF2", "Matriz"))
                            End If
                        Else
                            If ((v_CST >= "30" And v_CST <= "60") And _
                                  MyVal(DataGridView1.Rows(iRegistro).Cells("SaidaICMSAliq2").Value.ToString.Trim) <> 0.0) Then
                                v_CSTAliqessErro = v_CSTAliqessErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaCST2", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliq2", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliqECF2", "Matriz"))
                            End If
                        End If

                        ' The ECF output code SaidaCSTECF2 gets the same range test against
                        ' SaidaICMSAliqECF2.
                        v_CST = DataGridView1.Rows(iRegistro).Cells("SaidaCSTECF2").Value.ToString.Trim
                        If v_SEFAZ = "PR" Or v_SEFAZ = "RS" Then
                            If ((v_CST >= "30" And v_CST <= "60") And (v_CST <> "51") And _
                                MyVal(DataGridView1.Rows(iRegistro).Cells("SaidaICMSAliqECF2").Value.ToString.Trim) <> 0.0) Then
                                v_CSTAliqessErro = v_CSTAliqessErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaCST2", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliq2", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliqECF2", "Matriz"))
                            End If
                        Else
                            If ((v_CST >= "30" And v_CST <= "60") And _
                                 MyVal(DataGridView1.Rows(iRegistro).Cells("SaidaICMSAliqECF2").Value.ToString.Trim) <> 0.0) Then
                                v_CSTAliqessErro = v_CSTAliqessErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaCST2", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliq2", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliqECF2", "Matriz"))
                            End If
                        End If

                        v_CST = DataGridView1.Rows(iRegistro).Cells("CSTAtc").Value.ToString.Trim
                        ' Both Atacado codes, CSTAtc and SaidaCST2, must carry a non-zero
                        ' reduction when they are exactly "20".
                        If (DataGridView1.Rows(iRegistro).Cells("CSTAtc").Value.ToString.Trim = "20" And _
                             MyVal(DataGridView1.Rows(iRegistro).Cells("ICMSReducOpeIntAtc").Value.ToString.Trim) = 0.0) Then
                            v_aliq_CST20 = v_aliq_CST20 & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("CSTAtc", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("ICMSReducOpeIntAtc", "Matriz"))
                        End If
                        v_CST = DataGridView1.Rows(iRegistro).Cells("SaidaCST2").Value.ToString.Trim
                        If (DataGridView1.Rows(iRegistro).Cells("SaidaCST2").Value.ToString.Trim = "20" And _
                             MyVal(DataGridView1.Rows(iRegistro).Cells("SaidaICMSAliqReducao2").Value.ToString.Trim) = 0.0) Then
                            v_aliq_CST20 = v_aliq_CST20 & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaCST2", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliqReducao2", "Matriz"))
                        End If

                        v_CST = DataGridView1.Rows(iRegistro).Cells("CSTAtc").Value.ToString.Trim

                        ' Unlike the Industria block, this check has no exception for "51". CSTAtc
                        ' "51" with any non-zero IVA field is reported.
                        If (v_CST <> "10" And v_CST <> "60" And v_CST <> "70") And _
                              (MyVal(DataGridView1.Rows(iRegistro).Cells("IVAOpeIntAtc").Value.ToString.Trim) <> 0.0 Or _
                                MyVal(DataGridView1.Rows(iRegistro).Cells("IVAAjustadoAtc").Value.ToString.Trim) <> 0.0 Or _
                               MyVal(DataGridView1.Rows(iRegistro).Cells("IVAAjustadoImpAtc").Value.ToString.Trim) <> 0.0) _
                               Then
                            v_IVAErro = v_IVAErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("CSTAtc", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("IVAOpeIntAtc", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("IVAAjustadoAtc", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("IVAAjustadoImpAtc", "Matriz"))
                        End If

                        'Regra 2 Atacado

                        If (v_SEFAZ = "SP" Or v_SEFAZ = "RJ") Then
                            ' ArtigoAtc follows the same SP/RJ, non-blank and non-zero-Val gate as
                            ' Artigo in the Industria block.
                            If DataGridView1.Rows(iRegistro).Cells("ArtigoAtc").Value.ToString.Trim.Length <> 0 And Val(DataGridView1.Rows(iRegistro).Cells("ArtigoAtc").Value.ToString.Trim) <> 0 Then
                                Dim ArrArtigoValido() As String
                                Dim FlagArtigoValido As Boolean
                                ' This Atacado list is separate from the Industria and Varejo
                                ' lists, and matching uses Val in the same way as there.
                                ArrArtigoValido = "3|8|12|14|17|27|28|30|32|33|34|36|39|43|50|51|52|54|58|60|61|65|66|70|71|74|79|103|123|350|391|9025|27815|36453|44498|32161|24037|45417|35418|47437".Split("|")
                                FlagArtigoValido = False

                                For iArtigoValido As Integer = 0 To _
                                    ArrArtigoValido.Length - 1
                                    If Val(DataGridView1.Rows(iRegistro).Cells("ArtigoAtc").Value.ToString) = Val(ArrArtigoValido(iArtigoValido)) Then
                                        FlagArtigoValido = True
                                        Exit For
                                    End If
                                Next
                                If Not FlagArtigoValido Then
                                    v_ArtigoErro = v_ArtigoErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "no Campo " & oProduto.DicionarioColunasGridSefaz("ArtigoAtc", "Matriz"))
                                End If
                            End If

                        End If

                        'Regra 3

                        If Not DataGridView1.Rows(iRegistro).Cells("LeiICMSOpetIntAtc").Value.ToString.Trim.Length >= 5 Then
                            ' A short or blank LeiICMSOpetIntAtc is reported under the same Regra
                            ' 7 wording as the Industria law.
                            v_LeiErro = v_LeiErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "no Campo " & oProduto.DicionarioColunasGridSefaz("LeiICMSOpetInt", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("LeiICMSOpetIntVar", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("LeiICMSOpetIntAtc", "Matriz"))
                        End If

                        ' SaidaLeiICMS2 has the same five-character minimum.
                        If Not DataGridView1.Rows(iRegistro).Cells("SaidaLeiICMS2").Value.ToString.Trim.Length >= 5 Then
                            v_LeiErro = v_LeiErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaLeiICMS", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaLeiICMS0", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaLeiICMS2", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaLeiICMSRE", "Matriz"))
                        End If
                        'Regra 4
                        v_CST = DataGridView1.Rows(iRegistro).Cells("CSTAtc").Value.ToString.Trim
                        ' CSTAtc rates that are absent from the allowed list go to Regra 14 rather
                        ' than to Regra 8.
                        If v_CST = "00" Or v_CST = "20" Or v_CST = "30" Or v_CST = "70" Then
                            FlagErro = False
                            For iAliq As Integer = 0 To _
                                ArrCST.Length - 1
                                If MyVal(DataGridView1.Rows(iRegistro).Cells("ICMSAliqOpeIntAtc").Value.ToString.Trim) = MyVal(ArrCST(iAliq)) Then
                                    FlagErro = True
                                    Exit For
                                End If
                            Next
                            If Not FlagErro Then
                                v_AliqAcessoriaAtc = v_AliqAcessoriaAtc & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("CSTAtc", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("ICMSAliqOpeIntAtc", "Matriz"))
                            End If
                        End If
                        v_CST = DataGridView1.Rows(iRegistro).Cells("SaidaCST2").Value.ToString.Trim
                        ' SaidaCST2 rates that are absent from the list go to Regra 15.
                        If v_CST = "00" Or v_CST = "20" Or v_CST = "30" Or v_CST = "70" Then
                            FlagErro = False
                            For iAliq As Integer = 0 To _
                                ArrCST.Length - 1
                                If MyVal(DataGridView1.Rows(iRegistro).Cells("SaidaICMSAliq2").Value.ToString.Trim) = MyVal(ArrCST(iAliq)) Then
                                    FlagErro = True
                                    Exit For
                                End If
                            Next
                            If Not FlagErro Then
                                v_AliqFinalNormalAtc = v_AliqFinalNormalAtc & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaCST2", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliq2", "Matriz"))
                            End If
                        End If

                        ' Both Atacado benefit pairs use the one-sided blank-code test and report
                        ' under Regra 18.
                        v_CST = DataGridView1.Rows(iRegistro).Cells("CSTBenefEspSaida2").Value.ToString.Trim
                        If (v_CST = "") Then
                            If MyVal(DataGridView1.Rows(iRegistro).Cells("LeiBenefEspSaida2").Value.ToString.Trim.Length) > 0 Then
                                v_CST_BenefEspecifico = v_CST_BenefEspecifico & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST Atc: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("CSTBenefEspSaida2", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("LeiBenefEspSaida2", "Matriz"))
                            End If
                        End If

                        v_CST = DataGridView1.Rows(iRegistro).Cells("CSTBenefEspEntradaAtc").Value.ToString.Trim
                        If (v_CST = "") Then
                            If MyVal(DataGridView1.Rows(iRegistro).Cells("LeiBenefEspEntradaAtc").Value.ToString.Trim.Length) > 0 Then
                                v_CST_BenefEspecifico = v_CST_BenefEspecifico & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST Atc: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("CSTBenefEspEntradaAtc", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("LeiBenefEspEntradaAtc", "Matriz"))
                            End If
                        End If
                    End If
                    'Regra 1 Varejo
                    If (chkVarejo.Checked Or chkVarejoInter.Checked) Then
                        'Regra 1
                        v_CST = DataGridView1.Rows(iRegistro).Cells("CSTVar").Value.ToString.Trim
                        ' The Varejo block validates four codes: CSTVar, SaidaCSTECF, SaidaCSTRE
                        ' and SaidaCST. Its rate-list failures go to Regras 10 to 13.
                        If Not ValidaSituacaoTributaria("ICMS", v_CST) Then
                            v_CSTErro = v_CSTErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("CSTVar", "Matriz"))
                        End If

                        v_CST = DataGridView1.Rows(iRegistro).Cells("SaidaCSTECF").Value.ToString.Trim
                        If Not ValidaSituacaoTributaria("ICMS", v_CST) Then
                            v_CSTErro = v_CSTErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaCSTECF", "Matriz"))
                        End If

                        ' SaidaCSTRE may be left blank. A blank value is not reported even if
                        ' ValidaSituacaoTributaria rejects it, while a non-blank rejected code is
                        ' reported. Its rate is checked separately for Regra 13 further down.
                        v_CST = DataGridView1.Rows(iRegistro).Cells("SaidaCSTRE").Value.ToString.Trim
                        If Not ValidaSituacaoTributaria("ICMS", v_CST) Then
                            If v_CST <> "" Then
                                v_CSTErro = v_CSTErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaCSTRE", "Matriz"))
                            End If
                        End If

                        v_CST = DataGridView1.Rows(iRegistro).Cells("SaidaCST").Value.ToString.Trim
                        If Not ValidaSituacaoTributaria("ICMS", v_CST) Then
                            v_CSTErro = v_CSTErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaCST", "Matriz"))
                        End If

                        'Regra 2
                        v_CST = DataGridView1.Rows(iRegistro).Cells("SaidaCST").Value.ToString.Trim
                        ' SaidaCST is range-tested against SaidaICMSAliq, with "51" exempt only in
                        ' PR and RS.
                        If v_SEFAZ = "PR" Or v_SEFAZ = "RS" Then
                            If ((v_CST >= "30" And v_CST <= "60") And (v_CST <> "51") And _
                                 MyVal(DataGridView1.Rows(iRegistro).Cells("SaidaICMSAliq").Value.ToString.Trim) <> 0.0) Then
                                v_CSTAliqessErro = v_CSTAliqessErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaCST", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliq", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliqECF", "Matriz"))
                            End If
                        Else
                            If ((v_CST >= "30" And v_CST <= "60") And _
                                 MyVal(DataGridView1.Rows(iRegistro).Cells("SaidaICMSAliq").Value.ToString.Trim) <> 0.0) Then
                                v_CSTAliqessErro = v_CSTAliqessErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaCST", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliq", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliqECF", "Matriz"))
                            End If
                        End If

                        ' A SaidaCST of exactly "20" needs a non-zero SaidaICMSAliqReducao.
                        v_CST = DataGridView1.Rows(iRegistro).Cells("SaidaCST").Value.ToString.Trim
                        If (DataGridView1.Rows(iRegistro).Cells("SaidaCST").Value.ToString.Trim = "20" And _
                             MyVal(DataGridView1.Rows(iRegistro).Cells("SaidaICMSAliqReducao").Value.ToString.Trim) = 0.0) Then
                            v_aliq_CST20 = v_aliq_CST20 & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaCST", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliqReducao", "Matriz"))
                        End If

                        ' CSTVar is range-tested against ICMSAliqOpeIntVar only, even though the
                        ' message also names ICMSAliqFinalOpeIntVar.
                        v_CST = DataGridView1.Rows(iRegistro).Cells("CSTVar").Value.ToString.Trim
                        If v_SEFAZ = "PR" Or v_SEFAZ = "RS" Then
                            If ((v_CST >= "30" And v_CST <= "60") And (v_CST <> "51") And _
                                 MyVal(DataGridView1.Rows(iRegistro).Cells("ICMSAliqOpeIntVar").Value.ToString.Trim) <> 0.0) Then
                                v_CSTAliqessErro = v_CSTAliqessErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("CSTVar", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("ICMSAliqOpeIntVar", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("ICMSAliqFinalOpeIntVar", "Matriz"))
                            End If
                        Else
                            If ((v_CST >= "30" And v_CST <= "60") And _
                                 MyVal(DataGridView1.Rows(iRegistro).Cells("ICMSAliqOpeIntVar").Value.ToString.Trim) <> 0.0) Then
                                v_CSTAliqessErro = v_CSTAliqessErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("CSTVar", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("ICMSAliqOpeIntVar", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("ICMSAliqFinalOpeIntVar", "Matriz"))
                            End If
                        End If

                        ' SaidaCSTECF is range-tested against SaidaICMSAliqECF.
                        v_CST = DataGridView1.Rows(iRegistro).Cells("SaidaCSTECF").Value.ToString.Trim
                        If v_SEFAZ = "PR" Or v_SEFAZ = "RS" Then
                            If ((v_CST >= "30" And v_CST <= "60") And (v_CST <> "51") And _
                                 MyVal(DataGridView1.Rows(iRegistro).Cells("SaidaICMSAliqECF").Value.ToString.Trim) <> 0.0) Then
                                v_CSTAliqessErro = v_CSTAliqessErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaCSTECF", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliqECF", "Matriz"))
                            End If
                        Else
                            If ((v_CST >= "30" And v_CST <= "60") And _
                                 MyVal(DataGridView1.Rows(iRegistro).Cells("SaidaICMSAliqECF").Value.ToString.Trim) <> 0.0) Then
                                v_CSTAliqessErro = v_CSTAliqessErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaCSTECF", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliqECF", "Matriz"))
                            End If
                        End If

                        v_CST = DataGridView1.Rows(iRegistro).Cells("CSTVar").Value.ToString.Trim
                        ' CSTVar "20" needs a non-zero ICMSReducOpeIntVar, or the row is reported
                        ' under Regra 3.
                        If (DataGridView1.Rows(iRegistro).Cells("CSTVar").Value.ToString.Trim = "20" And _
                             MyVal(DataGridView1.Rows(iRegistro).Cells("ICMSReducOpeIntVar").Value.ToString.Trim) = 0.0) Then
                            v_aliq_CST20 = v_aliq_CST20 & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & _
oProduto.DicionarioColunasGridSefaz("CSTVar", "Matriz") & " x " & _
oProduto.DicionarioColunasGridSefaz("ICMSReducOpeIntVar", "Matriz"))

                        End If

                        v_CST = DataGridView1.Rows(iRegistro).Cells("CSTVar").Value.ToString.Trim

                        ' Varejo has no "51" exception. CSTVar values other than "10", "60" or
                        ' "70" with any non-zero IVA field are reported under Regra 4.
                        If (v_CST <> "10" And v_CST <> "60" And v_CST <> "70") And _
                            (MyVal(DataGridView1.Rows(iRegistro).Cells("IVAOpeIntVar").Value.ToString.Trim) <> 0.0 Or _
                            MyVal(DataGridView1.Rows(iRegistro).Cells("IVAAjustadoVar").Value.ToString.Trim) <> 0.0 Or _
                             MyVal(DataGridView1.Rows(iRegistro).Cells("IVAAjustadoImpVar").Value.ToString.Trim) <> 0.0) Then

                            v_IVAErro = v_IVAErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("CSTVar", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("IVAOpeIntVar", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("IVAAjustadoVar", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("IVAAjustadoImpVar", "Matriz"))

                        End If

                        If (v_SEFAZ = "SP" Or v_SEFAZ = "RJ") Then
                            ' ArtigoVar uses the same SP/RJ gate and Val matching as the other two
                            ' segments, but against the Varejo list below.
                            If DataGridView1.Rows(iRegistro).Cells("ArtigoVar").Value.ToString.Trim.Length <> 0 And Val(DataGridView1.Rows(iRegistro).Cells("ArtigoVar").Value.ToString.Trim) <> 0 Then
                                Dim ArrArtigoValido() As String
                                Dim FlagArtigoValido As Boolean
                                ' The Varejo list is the third separate literal list and differs
                                ' from the Industria and Atacado ones.
                                ArrArtigoValido = "3|8|12|14|17|27|28|33|34|36|39|43|50|51|52|54|58|60|61|65|66|70|71|74|79|103|123|350|391|9025|27815|36453|44498|32161|38938|45417|35418".Split("|")
                                FlagArtigoValido = False
                                For iArtigoValido As Integer = 0 To ArrArtigoValido.Length - 1
                                    If Val(DataGridView1.Rows(iRegistro).Cells("ArtigoVar").Value.ToString) = Val(ArrArtigoValido(iArtigoValido)) Then
                                        FlagArtigoValido = True
                                        Exit For
                                    End If
                                Next
                                If Not FlagArtigoValido Then
                                    v_ArtigoErro = v_ArtigoErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "no Campo " & oProduto.DicionarioColunasGridSefaz("ArtigoVar", "Matriz"))
                                End If
                            End If

                        End If

                        'Regra 3
                        If Not DataGridView1.Rows(iRegistro).Cells("LeiICMSOpetIntVar").Value.ToString.Trim.Length >= 5 Then
                            ' A short or blank LeiICMSOpetIntVar is reported under Regra 7.
                            v_LeiErro = v_LeiErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "no Campo " & oProduto.DicionarioColunasGridSefaz("LeiICMSOpetInt", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("LeiICMSOpetIntVar", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("LeiICMSOpetIntAtc", "Matriz"))
                        End If

                        ' SaidaLeiICMS must also have at least five characters after trimming.
                        If Not DataGridView1.Rows(iRegistro).Cells("SaidaLeiICMS").Value.ToString.Trim.Length >= 5 Then
                            v_LeiErro = v_LeiErro & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaLeiICMS", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaLeiICMS0", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaLeiICMS2", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaLeiICMSRE", "Matriz"))
                        End If

                        'Regra 4
                        v_CST = DataGridView1.Rows(iRegistro).Cells("CSTVar").Value.ToString.Trim
                        ' CSTVar rates that are absent from the allowed list go to Regra 10.
                        If v_CST = "00" Or v_CST = "20" Or v_CST = "30" Or v_CST = "70" Then
                            FlagErro = False
                            For iAliq As Integer = 0 To _
                                ArrCST.Length - 1
                                If MyVal(DataGridView1.Rows(iRegistro).Cells("ICMSAliqOpeIntVar").Value.ToString.Trim) = MyVal(ArrCST(iAliq)) Then
                                    FlagErro = True
                                    Exit For
                                End If
                            Next
                            If Not FlagErro Then
                                v_AliqAcessoriaVar = v_AliqAcessoriaVar & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("CSTVar", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("ICMSAliqOpeIntVar", "Matriz"))
                            End If
                        End If
                        v_CST = DataGridView1.Rows(iRegistro).Cells("SaidaCST").Value.ToString.Trim
                        ' SaidaCST rates that are absent from the list go to Regra 11.
                        If v_CST = "00" Or v_CST = "20" Or v_CST = "30" Or v_CST = "70" Then
                            FlagErro = False
                            For iAliq As Integer = 0 To _
                                ArrCST.Length - 1
                                If MyVal(DataGridView1.Rows(iRegistro).Cells("SaidaICMSAliq").Value.ToString.Trim) = MyVal(ArrCST(iAliq)) Then
                                    FlagErro = True
                                    Exit For
                                End If
                            Next
                            If Not FlagErro Then
                                v_AliqFinalNormalVar = v_AliqFinalNormalVar & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaCST", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliq", "Matriz"))
                            End If
                        End If

                        v_CST = DataGridView1.Rows(iRegistro).Cells("SaidaCSTRE").Value.ToString.Trim
                        ' A blank SaidaCSTRE with a SaidaICMSAliqECFRE that reads above zero is
                        ' reported under Regra 13. When the code is filled, its rate is not
                        ' checked here.
                        If (v_CST = "") Then
                            If (MyVal(DataGridView1.Rows(iRegistro).Cells("SaidaICMSAliqECFRE").Value.ToString.Trim)) > 0 Then
                                v_AliqAcessoriaRE = v_AliqAcessoriaRE & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaCSTRE", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliqECFRE", "Matriz"))
                            End If
                        End If


                        ' This block checks the SaidaCSTECF code against SaidaICMSAliqECF and
                        ' reports under Regra 12.
                        v_CST = DataGridView1.Rows(iRegistro).Cells("SaidaCSTECF").Value.ToString.Trim
                        ' SaidaCSTECF codes "00", "20", "30" and "70" need a SaidaICMSAliqECF
                        ' found in the allowed list. When cmbUF shows SP, a rate equal to
                        ' MyVal("3,2") is accepted as well. That test reads the form's cmbUF, not
                        ' this row's UF cell.
                        If v_CST = "00" Or v_CST = "20" Or v_CST = "30" Or v_CST = "70" Then
                            FlagErro = False
                            'aqui é codigo de teste nao tem tabela de regras.
                            If cmbUF.Text = "SP" Then
                                If MyVal(DataGridView1.Rows(iRegistro).Cells("SaidaICMSAliqECF").Value.ToString.Trim) = MyVal("3,2") Then
                                    FlagErro = True
                                End If
                            End If
                            ' The loop can only set FlagErro to True, so an SP match made just
                            ' above survives the search even when no list entry matches.
                            For iAliq As Integer = 0 To _
                                ArrCST.Length - 1
                                If MyVal(DataGridView1.Rows(iRegistro).Cells("SaidaICMSAliqECF").Value.ToString.Trim) = MyVal(ArrCST(iAliq)) Then
                                    FlagErro = True
                                    Exit For
                                End If
                            Next
                            If Not FlagErro Then
                                v_AliqSaidaECFVar = v_AliqSaidaECFVar & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("SaidaCSTECF", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("SaidaICMSAliqECF", "Matriz"))
                            End If
                        End If

                        ' The interstate benefit pair and the two Varejo benefit pairs below use
                        ' the same one-sided blank-code test and report under Regra 18.
                        v_CST = DataGridView1.Rows(iRegistro).Cells("CSTBenefEspSaidaInterEst").Value.ToString.Trim
                        If (v_CST = "") Then
                            If MyVal(DataGridView1.Rows(iRegistro).Cells("LeiBenefEspSaidaInterEst").Value.ToString.Trim.Length) > 0 Then
                                v_CST_BenefEspecifico = v_CST_BenefEspecifico & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST InterEst : " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("CSTBenefEspSaidaInterEst", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("LeiBenefEspSaidaInterEst", "Matriz"))
                            End If
                        End If

                        v_CST = DataGridView1.Rows(iRegistro).Cells("CSTBenefEspEntradaVar").Value.ToString.Trim
                        If (v_CST = "") Then
                            If MyVal(DataGridView1.Rows(iRegistro).Cells("LeiBenefEspEntradaVar").Value.ToString.Trim.Length) > 0 Then
                                v_CST_BenefEspecifico = v_CST_BenefEspecifico & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST Var: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("CSTBenefEspEntradaVar", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("LeiBenefEspEntradaVar", "Matriz"))
                            End If
                        End If

                        v_CST = DataGridView1.Rows(iRegistro).Cells("CSTBenefEspSaida").Value.ToString.Trim
                        If (v_CST = "") Then
                            If MyVal(DataGridView1.Rows(iRegistro).Cells("LeiBenefEspSaida").Value.ToString.Trim.Length) > 0 Then
                                v_CST_BenefEspecifico = v_CST_BenefEspecifico & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "- CST Var: " & v_CST & " no Campo " & oProduto.DicionarioColunasGridSefaz("CSTBenefEspSaida", "Matriz") & " x " & oProduto.DicionarioColunasGridSefaz("LeiBenefEspSaida", "Matriz"))
                            End If
                        End If

                    End If
                    ' Regra 16
                    If (chkInter.Checked) Then
                        ' The cEST check runs only when chkInter is ticked and the cell is
                        ' non-blank. A blank cEST is never reported.
                        If Not DataGridView1.Rows(iRegistro).Cells("CEST").Value.ToString.Trim.Length = 0 Then

                            Dim Parte() As String = DataGridView1.Rows(iRegistro).Cells("CEST").Value.ToString.Trim.Split(".")

                            ' A valid cEST has three numeric groups of 2, 3 and 2 characters
                            ' separated by dots. "12.345.67" passes. "1234567" splits into one
                            ' part, and "12.34.567" has lengths 2, 2 and 3, so both are reported
                            ' under Regra 16 with no detail text. The part-count test comes first
                            ' in the If/ElseIf, so Parte(2) is indexed only once three parts
                            ' exist.
                            If Parte.Length <> 3 Then
                                v_CEST = v_CEST & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "")

                            ElseIf Parte(0).Length <> 2 Or Not IsNumeric(Parte(0)) Or
                                Parte(1).Length <> 3 Or Not IsNumeric(Parte(1)) Or
                                Parte(2).Length <> 2 Or Not IsNumeric(Parte(2)) Then
                                v_CEST = v_CEST & AdicionaMensagemErro(DataGridView1.Rows(iRegistro), "")
                            End If

                        End If
                    End If


                End If


            Next

            ' The report sections are built after the loop in a fixed order. Each is preceded by
            ' two line breaks and added only when its accumulator holds non-blank text. The
            ' section numbers differ from the "Regra" labels inside the loop: the law checks
            ' labelled Regra 3 there report as Regra 7, and the rate-list checks labelled Regra 4
            ' report as Regras 8 to 15.
            If Not v_ErroVigencia.Trim.Length = 0 Then
                ListaErroGeral = ListaErroGeral & vbCrLf & vbCrLf & "Regra 0 - Os Produtos Abaixo Estão com Vigencia Inicial ou Final Superior a Expiração do NCM:" & v_ErroVigencia
            End If

            If Not v_CSTErro.Trim.Length = 0 Then
                ' This section collects every code rejected by ValidaSituacaoTributaria in all
                ' three segments, plus non-blank SaidaCSTRE values.
                ListaErroGeral = ListaErroGeral & vbCrLf & vbCrLf & "Regra 1 - Os Produtos Abaixo Estão com CST(s) do ICMS Inválido(s):" & v_CSTErro
            End If

            If Not v_CSTAliqessErro.Trim.Length = 0 Then
                ' This section collects the range 30 to 60 checks with non-zero rates from all
                ' segments, including the PR/RS "51" exemption.
                ListaErroGeral = ListaErroGeral & vbCrLf & vbCrLf & "Regra 2 - Os Produtos Abaixo Estão com Valores Indevidos nos campos com relação a respectiva CST:" & v_CSTAliqessErro
            End If

            ' This section collects the exact "20" codes with a zero reduction from all three
            ' segments.
            If Not v_aliq_CST20.Trim.Length = 0 Then
                ListaErroGeral = ListaErroGeral & vbCrLf & vbCrLf & "Regra 3 - Os Produtos Abaixo Possui CST(s) 20 sem as Respectivas Aliquotas de Redução:" & v_aliq_CST20
            End If
            ' This section collects the IVA checks from all three segments.
            If Not v_IVAErro.Trim.Length = 0 Then
                ListaErroGeral = ListaErroGeral & vbCrLf & vbCrLf & "Regra 4 - Os Produtos Abaixo Possui CST(s) diferentes de 10 e 70 e estão com valores de IVA e/ou ICMSValorPautaOpeInt " & _
                 "(Ind e/ou Var e/ou Atc) Informados:" & v_IVAErro
            End If
            If Not v_RegraCreditoOutorgado.Trim.Length = 0 Then
                ListaErroGeral = ListaErroGeral & vbCrLf & vbCrLf & "Regra 5 - Os Produtos Abaixo Não estão com a indicação de S ou N (Sim/Não) no Campo CreditoOutorgado:" & v_RegraCreditoOutorgado
            End If
            ' This section collects the article checks, which run only for rows whose UF is SP or
            ' RJ.
            If Not v_ArtigoErro.Trim.Length = 0 Then
                ListaErroGeral = ListaErroGeral & vbCrLf & vbCrLf & "Regra 6 - Os Produtos Abaixo estão com Artigo e/ou ArtigoVar e/ou ArtigoAtc Inválidos:" & v_ArtigoErro
            End If
            ' This section collects the law fields that are shorter than five characters, from all
            ' three segments.
            If Not v_LeiErro.Trim.Length = 0 Then
                ListaErroGeral = ListaErroGeral & vbCrLf & vbCrLf & "Regra 7 - Os Produtos Abaixo Não possui Campo de Lei Inválido ou com menos de 5 caracteres:" & v_LeiErro
            End If


            ' This section and the Regra 9 to Regra 15 sections that follow each hold one column's
            ' rate-list failures, in the order set by the accumulators.
            If Not v_AliqAcessoria.Trim.Length = 0 Then
                ListaErroGeral = ListaErroGeral & vbCrLf & vbCrLf & "Regra 8 - Os Produtos Abaixo Estão Alíquotas Inválidas para o CSTInd:" & v_AliqAcessoria
            End If

            If Not v_AliqSaidaECF.Trim.Length = 0 Then
                ListaErroGeral = ListaErroGeral & vbCrLf & vbCrLf & "Regra 9 - Os Produtos Abaixo Estão Alíquotas Inválidas para o SaidaCST0:" & v_AliqSaidaECF
            End If

            If Not v_AliqAcessoriaVar.Trim.Length = 0 Then
                ListaErroGeral = ListaErroGeral & vbCrLf & vbCrLf & "Regra 10 - Os Produtos Abaixo Estão Alíquotas Inválidas para o CSTVar:" & v_AliqAcessoriaVar
            End If

            If Not v_AliqFinalNormalVar.Trim.Length = 0 Then
                ListaErroGeral = ListaErroGeral & vbCrLf & vbCrLf & "Regra 11 - Os Produtos Abaixo Estão Alíquotas Inválidas para o SaidaCST:" & v_AliqFinalNormalVar
            End If

            If Not v_AliqSaidaECFVar.Trim.Length = 0 Then
                ListaErroGeral = ListaErroGeral & vbCrLf & vbCrLf & "Regra 12 - Os Produtos Abaixo Estão Alíquotas Inválidas para o SaidaCSTECF:" & v_AliqSaidaECFVar
            End If

            ' This section is filled only from blank SaidaCSTRE rows that have a positive rate.
            If Not v_AliqAcessoriaRE.Trim.Length = 0 Then
                ListaErroGeral = ListaErroGeral & vbCrLf & vbCrLf & "Regra 13 - Os Produtos Abaixo Estão Alíquotas Inválidas em SaidaICMSAliqECFRE:" & v_AliqAcessoriaRE
            End If


            If Not v_AliqAcessoriaAtc.Trim.Length = 0 Then
                ListaErroGeral = ListaErroGeral & vbCrLf & vbCrLf & "Regra 14 - Os Produtos Abaixo Estão Alíquotas Inválidas para o CSTAtc:" & v_AliqAcessoriaAtc
            End If

            If Not v_AliqFinalNormalAtc.Trim.Length = 0 Then
                ListaErroGeral = ListaErroGeral & vbCrLf & vbCrLf & "Regra 15 - Os Produtos Abaixo Estão Alíquotas Inválidas para o SaidaCST2:" & v_AliqFinalNormalAtc
            End If
            ' This section is filled only when chkInter was ticked during the loop.
            If Not v_CEST.Trim.Length = 0 Then
                ListaErroGeral = ListaErroGeral & vbCrLf & vbCrLf & "Regra 16 - Os Produtos Abaixo Estão com o cEST Informado Inválido:" & v_CEST
            End If
            'Não está informado e nem validado.
            If Not v_Diversa.Trim.Length = 0 Then
                ListaErroGeral = ListaErroGeral & vbCrLf & vbCrLf & "Regra 17 - Os Produtos Abaixo Estão com o Divegencia Entre Aliquota do ICMS com a Aliquota do ECF:" & v_Diversa
            End If
            ' This section holds the benefit pairs where the law is filled but the CST is blank,
            ' from every segment.
            If Not v_CST_BenefEspecifico.Trim.Length = 0 Then
                ListaErroGeral = ListaErroGeral & vbCrLf & vbCrLf & "Regra 18 - Os Produtos Abaixo Estão com o Divegencia Entre os a CST do Benef e a Lei Preenchida:" & v_CST_BenefEspecifico
            End If

            ' ValidacaoDoProtocoloJaApresentada is a form-level flag. Once the Regra 19 notice has
            ' been added, the flag is set to True, so later calls on the same form leave the
            ' notice out even if protocol rows remain. The notice is always the last section of
            ' the report.
            If Not ValidacaoDoProtocoloJaApresentada Then
                If Not v_Protocolos.Trim.Length = 0 Then
                    ListaErroGeral = ListaErroGeral & vbCrLf & vbCrLf & "Regra 19 - Os Produtos Abaixo tem CST 10 e 70, Por favor se atentar se há necessidade do preenchimento do protocolo:" & v_Protocolos
                    ValidacaoDoProtocoloJaApresentada = True
                End If
            End If

        Catch ex As Exception
            ' Any exception raised in the row loop or while building the report lands here. The
            ' message points to a mismatch between the sheet and the ticked segments, and the
            ' exception details are neither shown nor kept.
            MsgBox("Os Dados da Planilha Não Conferem com os Segmentos Selecionados.", MsgBoxStyle.Critical)
            ' The report gathered so far is replaced rather than appended to, so callers see only
            ' this marker text.
            ListaErroGeral = "Erro de Tabelas"
        Finally
        End Try
    End Sub


End Class
