' Recomputes which action buttons, the IPI check box and the error panel on this form are usable.
' It reads the document type in TipoDocumento, the status filter in cmbStatus, the
' cmbTipoDocumento entry, IND_OPER, StatusTicketTSPEDFilaNFEntrada and TSPEDGlobal.
' AjustaTabsBotoes first calls LimpaGrid, empties SalvarTabela and disables most buttons. A nested
' If chain on status and document type then turns individual buttons back on. Later assignments
' overwrite earlier ones, so the order matters: the TSPEDGlobal block and the
' btnExclusaoICMS_BasePisCofins rule run last and win over the status branches.
Imports TorreNo.Diversos
Partial Public Class frmTurboSpedImpMovDOC
    Inherits System.Windows.Forms.Form

    Private Sub AjustaTabsBotoes()
        LimpaGrid()
        ' Baseline state: every button set up to btnAssumirPLUCodigoProduto starts disabled,
        ' except btnVisualizarMarcarDesmarcar, which starts enabled. Several controls are not
        ' reset here: btnConsultarRegrasConversao, btnConsultarCodPart,
        ' btnIgnorarUFParticipanteCTE, the C170 menu item, btnSalvarProdutosInexistentesNoCadastro
        ' and chkVisualizaIPI. They keep their previous state unless a branch below sets them.
        btnEditaC113.Enabled = False
        btnCriaCIAP.Enabled = False
        btnMarcarReimportar.Enabled = False
        btnMarcarSATReimportar.Enabled = False
        ProgressBar1.Visible = False
        lblStatus.Visible = False
        SalvarTabela = ""
        btnReenviar.Enabled = False
        btnReenviarSATIntervencao.Enabled = False
        btnImportar.Enabled = False
        btnRevalidar.Enabled = False
        btnExcluirDocSPED.Enabled = False
        btnExcluirEcfSPED.Enabled = False
        btnSelecionarECFParaReimportar.Enabled = False
        btnAjustarECF.Enabled = False
        btnAjustarECFSEFAZ.Enabled = False
        btnExcluirSAT.Enabled = False
        btnVerificarCancelados.Enabled = False
        btnVisualizarMarcarDesmarcar.Enabled = True
        btnCopiarNCM.Enabled = False
        btnTrocarCODSIT.Enabled = False
        btnAssumirDifCanT.Enabled = False
        btnAssumirDifTotSomaItens.Enabled = False
        btnIgnorarIntervencaoCSTICMS20_70.Enabled = False
        btnIgnorarIntervencaoC113.Enabled = False
        btnQtde1Qtde0.Enabled = False
        btnZerarSimplesFaturamento.Enabled = False
        btnBasePISCOFINSDesconto.Enabled = False
        btnAssumirPLUCodigoProduto.Enabled = False
        ' The "<produtos & regras>" entry skips all document type and status logic. Only the rules
        ' query is enabled and marking is disabled, and btnBuscarNFEsInutilizadas is not touched.
        If cmbTipoDocumento.Text = "<produtos & regras>" Then
            btnConsultarRegrasConversao.Enabled = True
            btnVisualizarMarcarDesmarcar.Enabled = False
        Else
            ' The IPI check box is turned off only for type "2D" and on for every other type.
            If TipoDocumento = "2D" Then
                chkVisualizaIPI.Enabled = False
            Else
                chkVisualizaIPI.Enabled = True
            End If
            ' First pass for "Corretos": reimport marking for types 55, 57, 65, 67, 66 and 62,
            ' with C113 editing and CIAP creation only for 55, and the SAT reimport marker for 59.
            ' The Else chain further down also runs for "Corretos" and adds more buttons.
            If cmbStatus.Text = "Corretos" Then
                If TipoDocumento = "55" Or TipoDocumento = "57" Or TipoDocumento = "65" Or TipoDocumento = "67" Or TipoDocumento = "66" Or TipoDocumento = "62" Then
                    btnMarcarReimportar.Enabled = True
                    If TipoDocumento = "55" Then
                        btnEditaC113.Enabled = True
                        btnCriaCIAP.Enabled = True
                    End If
                Else
                    If TipoDocumento = "59" Then
                        btnMarcarSATReimportar.Enabled = True
                    End If
                End If
            End If
            ' Each of the three listing filters allows importing.
            If cmbStatus.Text = "<não importados>" Or cmbStatus.Text = "<importados>" Or cmbStatus.Text = "<todos>" Then
                btnImportar.Enabled = True
                If cmbStatus.Text = "<não importados>" Then
                    btnImportar.Enabled = True
                End If
            Else
                ' For excluded entries, import is allowed when IND_OPER is "1" or the type is 66
                ' or 62. When IND_OPER is "0", import is allowed only if
                ' StatusTicketTSPEDFilaNFEntrada is "A". Example: IND_OPER "0", type 55 and ticket
                ' status "B" leave import disabled.
                If cmbStatus.Text = "<excluidos não impedidos>" Then
                    If IND_OPER = "1" Or TipoDocumento = "66" Or TipoDocumento = "62" Then
                        btnImportar.Enabled = True
                    Else
                        If IND_OPER = "0" And StatusTicketTSPEDFilaNFEntrada = "A" Then
                            btnImportar.Enabled = True 'bloqueia importação de cancelados nas entradas com excessão quando for fora do tspedfila
                        End If
                    End If
                Else
                    ' Under "Intervenção", revalidation and the PIS/COFINS discount base are
                    ' always enabled. Type 2D gets the ECF-level delete and ECF reimport
                    ' selection, while every other type gets the document delete.
                    If cmbStatus.Text = "Intervenção" Then
                        btnRevalidar.Enabled = True
                        btnBasePISCOFINSDesconto.Enabled = True
                        If TipoDocumento = "55" Then
                            btnEditaC113.Enabled = True
                        End If
                        If TipoDocumento = "2D" Then
                            btnExcluirEcfSPED.Enabled = True
                            btnExcluirDocSPED.Enabled = False
                            btnSelecionarECFParaReimportar.Enabled = True
                        Else
                            btnExcluirEcfSPED.Enabled = False
                            btnExcluirDocSPED.Enabled = True
                        End If
                        If TipoDocumento = "55" Or TipoDocumento = "57" Or TipoDocumento = "67" Then
                            btnMarcarReimportar.Enabled = True
                            btnQtde1Qtde0.Enabled = True
                            btnZerarSimplesFaturamento.Enabled = True
                            btnAssumirPLUCodigoProduto.Enabled = True
                        Else
                            ' For type 59 this overrides the delete choice made just above: both
                            ' delete buttons and the ECF selection go off, and only the SAT delete
                            ' is on.
                            If TipoDocumento = "59" Then
                                btnMarcarSATReimportar.Enabled = True
                                btnExcluirEcfSPED.Enabled = False
                                btnSelecionarECFParaReimportar.Enabled = False
                                btnExcluirDocSPED.Enabled = False
                                btnExcluirSAT.Enabled = True
                            Else
                                If TipoDocumento = "65" Then
                                    btnMarcarReimportar.Enabled = True
                                Else
                                    ' Types 66 and 62 get identical settings: reimport and NCM
                                    ' copy on, and the participant query, quantity, UF, CODSIT,
                                    ' C170 menu item and billing-zeroing buttons off.
                                    If TipoDocumento = "66" Then
                                        btnMarcarReimportar.Enabled = True
                                        btnCopiarNCM.Enabled = True
                                        btnConsultarCodPart.Enabled = False
                                        btnQtde1Qtde0.Enabled = False
                                        btnIgnorarUFParticipanteCTE.Enabled = False
                                        btnTrocarCODSIT.Enabled = False
                                        SubstituirC170CODITEMPorNovoCódigoDeProdutoRelacionadoToolStripMenuItem.Enabled = False
                                        btnZerarSimplesFaturamento.Enabled = False
                                    Else
                                        If TipoDocumento = "62" Then
                                            btnMarcarReimportar.Enabled = True
                                            btnCopiarNCM.Enabled = True
                                            btnConsultarCodPart.Enabled = False
                                            btnQtde1Qtde0.Enabled = False
                                            btnIgnorarUFParticipanteCTE.Enabled = False
                                            btnTrocarCODSIT.Enabled = False
                                            SubstituirC170CODITEMPorNovoCódigoDeProdutoRelacionadoToolStripMenuItem.Enabled = False
                                            btnZerarSimplesFaturamento.Enabled = False
                                        End If
                                    End If
                                End If
                            End If
                        End If
                        ' After the type chain, NCM copy and CODSIT swap are enabled for every
                        ' type except 66 and 62, including 2D and 59. Excluding 66 and 62 keeps
                        ' the CODSIT disable set in their branches.
                        If TipoDocumento <> "66" And TipoDocumento <> "62" Then
                            btnCopiarNCM.Enabled = True
                            btnTrocarCODSIT.Enabled = True
                        End If
                    Else
                        ' Second pass for "Corretos". Example: for type 55, the final branch
                        ' enables delete, resend, NCM copy, CODSIT swap and cancelled check. These
                        ' add to reimport, C113 editing and CIAP creation from the first pass.
                        If cmbStatus.Text = "Corretos" Then
                            If TipoDocumento = "2D" Then
                                btnReenviar.Enabled = True
                                btnExcluirEcfSPED.Enabled = True
                                btnSelecionarECFParaReimportar.Enabled = True
                                btnAjustarECF.Enabled = True
                                btnAjustarECFSEFAZ.Enabled = True
                            Else
                                If TipoDocumento = "57" Or TipoDocumento = "67" Then
                                    btnExcluirDocSPED.Enabled = True
                                    btnReenviar.Enabled = True
                                    btnVerificarCancelados.Enabled = True
                                    btnZerarSimplesFaturamento.Enabled = True
                                Else
                                    If TipoDocumento = "65" Then
                                        btnExcluirDocSPED.Enabled = True
                                        btnReenviar.Enabled = True
                                        btnVerificarCancelados.Enabled = True
                                        btnAjustarECF.Enabled = True
                                    Else
                                        If TipoDocumento = "59" Then
                                            btnExcluirEcfSPED.Enabled = False
                                            btnSelecionarECFParaReimportar.Enabled = False
                                            btnExcluirDocSPED.Enabled = False
                                            btnExcluirSAT.Enabled = True
                                            btnVerificarCancelados.Enabled = True
                                            btnReenviarSATIntervencao.Enabled = True
                                            btnAjustarECF.Enabled = True
                                            btnAjustarECFSEFAZ.Enabled = True
                                        Else
                                            If TipoDocumento = "66" Then
                                                btnExcluirDocSPED.Enabled = True
                                                btnReenviar.Enabled = True
                                                btnCopiarNCM.Enabled = True
                                                btnConsultarCodPart.Enabled = False
                                                btnQtde1Qtde0.Enabled = False
                                                btnIgnorarUFParticipanteCTE.Enabled = False
                                                btnTrocarCODSIT.Enabled = False
                                                SubstituirC170CODITEMPorNovoCódigoDeProdutoRelacionadoToolStripMenuItem.Enabled = False
                                                btnZerarSimplesFaturamento.Enabled = False
                                            Else
                                                If TipoDocumento = "62" Then
                                                    btnExcluirDocSPED.Enabled = True
                                                    btnReenviar.Enabled = True
                                                    btnCopiarNCM.Enabled = True
                                                    btnConsultarCodPart.Enabled = False
                                                    btnQtde1Qtde0.Enabled = False
                                                    btnIgnorarUFParticipanteCTE.Enabled = False
                                                    btnTrocarCODSIT.Enabled = False
                                                    SubstituirC170CODITEMPorNovoCódigoDeProdutoRelacionadoToolStripMenuItem.Enabled = False
                                                    btnZerarSimplesFaturamento.Enabled = False
                                                Else
                                                    ' This fallback covers every type not matched above,
                                                    ' so types such as "01" land here as well as 55.
                                                    btnExcluirDocSPED.Enabled = True
                                                    btnReenviar.Enabled = True
                                                    btnCopiarNCM.Enabled = True
                                                    btnTrocarCODSIT.Enabled = True
                                                    If TipoDocumento = "55" Then
                                                        btnVerificarCancelados.Enabled = True
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            btnBuscarNFEsInutilizadas.Enabled = True
            ' And binds tighter than Or, so the test reads IND_OPER = "0" Or (IND_OPER = "1" And
            ' TipoDocumento = "01"). Example: IND_OPER "1" with type "55" leaves the button
            ' enabled; IND_OPER "0" disables it for any type.
            If IND_OPER = "0" Or IND_OPER = "1" And TipoDocumento = "01" Then
                btnBuscarNFEsInutilizadas.Enabled = False 'não faz sentido buscar inutilizadas nas entradas e decs em saidas
            End If
        End If
        ' Default layout is a 520-pixel grid with the error panel hidden. Exceptions are
        ' discarded, so a layout failure does not stop the remaining button rules.
        Try
            pnlErros.Visible = False
            DataGridView1.Height = 520
        Catch ex As Exception
        End Try
        ' "Intervenção" shrinks the grid to 480 pixels to make room for the error panel. This sits
        ' outside the "<produtos & regras>" test, so it applies regardless of that entry.
        If cmbStatus.Text = "Intervenção" Then
            Try
                DataGridView1.Height = 480
                pnlErros.Visible = True
            Catch ex As Exception
            End Try
        End If
        ' This routine only ever disables the denied-NF button; no branch here enables it.
        btnNFEsDenegadas.Enabled = False

        ' Running after every status branch, this block turns these buttons off even if a branch
        ' above enabled them.
        If TSPEDGlobal = True Then
            btnSalvarProdutosInexistentesNoCadastro.Enabled = False
            btnCopiarNCM.Enabled = False
            btnConsultarCodPart.Enabled = False
            btnNFEsDenegadas.Enabled = False
            btnAjustarECF.Enabled = False
            btnAjustarECFSEFAZ.Enabled = False
        End If
        ' This rule ignores status and cmbTipoDocumento: the button is enabled for exactly types
        ' 55, 59 and 65, even under "<produtos & regras>".
        btnExclusaoICMS_BasePisCofins.Enabled = False
        If TipoDocumento = "55" Or TipoDocumento = "59" Or TipoDocumento = "65" Then
            btnExclusaoICMS_BasePisCofins.Enabled = True
        End If
    End Sub
End Class
