''' <summary>
''' Handlers moved here verbatim from the pieces named above each one, because the screen they open
''' exists nowhere (the line above each says which). This piece stays in the left-out block; once
''' the screen builds, the handler goes back to its piece.
''' </summary>
Partial Public Class frmTurboSpedImpMovDOC

    ' btnAjustarECF_Click, from frmTurboSpedImpMovDOC.DiferencaCanT.vb: opens screens that exist nowhere: TorreNoATAjusFederal, TORROREXGadgetNFCAjusFederal, frmECFAjus
    Private Sub btnAjustarECF_Click(sender As Object, e As EventArgs) Handles btnAjustarECF.Click
        If OperacaoProibida = True Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' This runs the same handling as leaving txtAte, so the day range is settled before the
        ' dialog opens. The "59" SEFAZ dialog reads txtDe and txtAte.
        txtAte_Leave_LostFocus(Nothing, Nothing)
        ' TipoDocumento "59" and "65" each open their own dialog. Any other value, including
        ' empty, falls through to frmECFAjus.
        If TipoDocumento = "59" Then
            Dim frmECFAjusFederalNaoCumulativo As New TorreNoATAjusFederal
            frmECFAjusFederalNaoCumulativo.Text = frmECFAjusFederalNaoCumulativo.Text & " - Reclassificação Manual de CST PIS/COFINS"
            frmECFAjusFederalNaoCumulativo.CaixaEntrada = CaixaEntrada
            frmECFAjusFederalNaoCumulativo.RegimeTributario = RegimeTributario
            ' Ano and Mes are passed as zero-padded strings. For example, month 3 is sent as "03".
            frmECFAjusFederalNaoCumulativo.Ano = Format(txtCompetencia.Value.Year, "0000")
            frmECFAjusFederalNaoCumulativo.Mes = Format(txtCompetencia.Value.Month, "00")
            frmECFAjusFederalNaoCumulativo.ConnectionStringDB = ConnectionStringDB
            frmECFAjusFederalNaoCumulativo.ShowDialog()
        Else
            If TipoDocumento = "65" Then
                Dim frmECFAjusFederalNaoCumulativo As New TORROREXGadgetNFCAjusFederal
                frmECFAjusFederalNaoCumulativo.Text = frmECFAjusFederalNaoCumulativo.Text & " - Reclassificação Manual de CST PIS/COFINS"
                frmECFAjusFederalNaoCumulativo.CaixaEntrada = CaixaEntrada
                frmECFAjusFederalNaoCumulativo.RegimeTributario = RegimeTributario
                frmECFAjusFederalNaoCumulativo.Ano = Format(txtCompetencia.Value.Year, "0000")
                frmECFAjusFederalNaoCumulativo.Mes = Format(txtCompetencia.Value.Month, "00")
                frmECFAjusFederalNaoCumulativo.ConnectionStringDB = ConnectionStringDB
                frmECFAjusFederalNaoCumulativo.ShowDialog()
            Else
                Dim frmECFAjusFederalNaoCumulativo As New frmECFAjus
                frmECFAjusFederalNaoCumulativo.Text = frmECFAjusFederalNaoCumulativo.Text & " - Reclassificação Manual de CST PIS/COFINS"
                frmECFAjusFederalNaoCumulativo.CaixaEntrada = CaixaEntrada
                frmECFAjusFederalNaoCumulativo.RegimeTributario = RegimeTributario
                frmECFAjusFederalNaoCumulativo.Ano = Format(txtCompetencia.Value.Year, "0000")
                frmECFAjusFederalNaoCumulativo.Mes = Format(txtCompetencia.Value.Month, "00")
                frmECFAjusFederalNaoCumulativo.ConnectionStringDB = ConnectionStringDB
                frmECFAjusFederalNaoCumulativo.ShowDialog()
            End If
        End If
    End Sub

    ' ReclassificaçãoManualDeCSTToolStripMenuItem_Click, from frmTurboSpedImpMovDOC.DiferencaCanT.vb: opens screens that exist nowhere: frmImpMovSATAjusSefaz, frmImpMovECFAjusSefaz
    Private Sub ReclassificaçãoManualDeCSTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles btnAjustarECFSEFAZ.Click
        If OperacaoProibida = True Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        txtAte_Leave_LostFocus(Nothing, Nothing)
        If TipoDocumento = "59" Then
            Dim frmECFAjusFederalNaoCumulativo As New frmImpMovSATAjusSefaz
            ' Text is replaced here rather than appended to the form's own caption, as the
            ' PIS/COFINS dialogs do.
            frmECFAjusFederalNaoCumulativo.Text = " - Reclassificação Manual de CST SEFAZ"
            frmECFAjusFederalNaoCumulativo.CaixaEntrada = CaixaEntrada
            frmECFAjusFederalNaoCumulativo.CaixaEntradaUF = UF
            frmECFAjusFederalNaoCumulativo.RegimeTributario = RegimeTributario
            frmECFAjusFederalNaoCumulativo.Ano = Format(txtCompetencia.Value.Year, "0000")
            frmECFAjusFederalNaoCumulativo.Mes = Format(txtCompetencia.Value.Month, "00")
            frmECFAjusFederalNaoCumulativo.ConnectionStringSPED = ConnectionStringSPED
            frmECFAjusFederalNaoCumulativo.MySettingsConnectionStringCENTRALIZADOR = MySettingsConnectionStringCENTRALIZADOR
            frmECFAjusFederalNaoCumulativo.TSPED = TSPED
            frmECFAjusFederalNaoCumulativo.IndAtiv = IndAtiv
            ' Only the "59" dialog receives the day range. The other dialog gets the whole
            ' competence month.
            frmECFAjusFederalNaoCumulativo.DiaDe = txtDe.Text
            frmECFAjusFederalNaoCumulativo.DiaAte = txtAte.Text

            frmECFAjusFederalNaoCumulativo.ShowDialog()
        Else
            Dim frmECFAjusFederalNaoCumulativo As New frmImpMovECFAjusSefaz
            frmECFAjusFederalNaoCumulativo.Text = " - Reclassificação Manual de CST SEFAZ"
            frmECFAjusFederalNaoCumulativo.CaixaEntrada = CaixaEntrada
            frmECFAjusFederalNaoCumulativo.CaixaEntradaUF = UF
            frmECFAjusFederalNaoCumulativo.RegimeTributario = RegimeTributario
            frmECFAjusFederalNaoCumulativo.Ano = Format(txtCompetencia.Value.Year, "0000")
            frmECFAjusFederalNaoCumulativo.Mes = Format(txtCompetencia.Value.Month, "00")
            frmECFAjusFederalNaoCumulativo.ConnectionStringSPED = ConnectionStringSPED
            frmECFAjusFederalNaoCumulativo.MySettingsConnectionStringCENTRALIZADOR = MySettingsConnectionStringCENTRALIZADOR
            frmECFAjusFederalNaoCumulativo.TSPED = TSPED
            frmECFAjusFederalNaoCumulativo.IndAtiv = IndAtiv
            frmECFAjusFederalNaoCumulativo.ShowDialog()
        End If
    End Sub

    ' SubstituirC170CODITEMPorNovoCódigoDeProdutoRelacionadoToolStripMenuItem_Click, from frmTurboSpedImpMovDOC.DiferencaCanT.vb: opens a screen that exists nowhere: frmSubsCodProd
    Private Sub SubstituirC170CODITEMPorNovoCódigoDeProdutoRelacionadoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SubstituirC170CODITEMPorNovoCódigoDeProdutoRelacionadoToolStripMenuItem.Click
        If OperacaoProibida = True Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim frmSubsCodProd As New frmSubsCodProd
        frmSubsCodProd.Text = " - Reclassificação de Código de Produto Real"
        frmSubsCodProd.CaixaEntrada = CaixaEntrada
        frmSubsCodProd.RegimeTributario = RegimeTributario
        ' This dialog takes the competence as a DateTime, not as separate Ano and Mes strings.
        frmSubsCodProd.Competencia = txtCompetencia.Value
        frmSubsCodProd.ConnectionStringSPED = ConnectionStringSPED
        frmSubsCodProd.IndAtiv = IndAtiv
        frmSubsCodProd.PRD = PRD
        frmSubsCodProd.INV = INV
        frmSubsCodProd.ShowDialog()

    End Sub

    ' btnEditaC113_Click, from frmTurboSpedImpMovDOC.DiferencaTotalItens.vb: opens a screen that exists nowhere: TORROREXAjustaC113
    Private Sub btnEditaC113_Click(sender As Object, e As EventArgs) Handles btnEditaC113.Click

        ' A closed month still opens the editor. CompetenciaFechada tells it that changes are not
        ' allowed.
        Dim CompetenciaFechada As Boolean = False

        If OperacaoProibida Then
            MsgBox("Competência Selecionada JÁ se Encontra Fechada/Encerrada, Alterações Não Serão Permitidas!", MsgBoxStyle.Information, "MENSAGEM")
            CompetenciaFechada = True
        End If

        Dim frm As New TORROREXAjustaC113


        frm.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frm.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        frm.MySettingsIDCentralizador = Diversos.IDCentralizador
        frm.MySettingsUsuarioLogin = Diversos.UsuarioLogin
        frm.EstaServidorHistorico = My.Settings.EstaServidorHistorico
        frm.Ano = txtCompetencia.Value.Year
        frm.Mes = txtCompetencia.Value.Month

        frm.Text = "Edição do Registro C113 / C116 -     (" + NomeCaixaEntrada + ")"

        frm.CaixaEntrada = CaixaEntrada
        frm.Competencia = txtCompetencia.Value
        frm.IND_OPER = IND_OPER
        frm.CompetenciaFechada = CompetenciaFechada

        ' Corretos is set only for the "Corretos" view. Otherwise it keeps the editor's own
        ' default.
        If cmbStatus.Text = "Corretos" Then
            frm.Corretos = "S"
        End If

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        frm.ShowDialog()

        ' After editing, documents are validated again unless only correct ones were shown.
        ' Nothing is passed as sender and e.
        If cmbStatus.Text <> "Corretos" Then
            Call btnRevalidar_Click(Nothing, Nothing)
        End If


    End Sub

    ' btnConsultaLog_Click, from frmTurboSpedImpMovDOC.UFParticipanteCTe.vb: opens a screen that exists nowhere: frmSPEDConsultaLOGAlteracaoBuffer
    Private Sub btnConsultaLog_Click(sender As System.Object, e As System.EventArgs) Handles btnConsultaLog.Click
        Dim H As New frmSPEDConsultaLOGAlteracaoBuffer(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB, ConnectionStringSPED)
        H.CaixaEntrada = CaixaEntrada
        H.NomeCaixaEntrada = NomeCaixaEntrada
        H.TSPED = TSPED
        H.Competencia = txtCompetencia.Text
        H.ShowDialog()
    End Sub

    ' btnCriaCIAP_Click, from frmTurboSpedImpMovDOC.UFParticipanteCTe.vb: opens a screen that exists nowhere: RFDAjustaBlocoG
    Private Sub btnCriaCIAP_Click(sender As System.Object, e As System.EventArgs) Handles btnCriaCIAP.Click
        Dim D As New RFDAjustaBlocoG
        D.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        D.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        D.MySettingsIDCentralizador = Diversos.IDCentralizador
        D.MySettingsUsuarioLogin = Diversos.UsuarioLogin
        D.EstaServidorHistorico = My.Settings.EstaServidorHistorico
        D.CriterioPeriodoCalculoBlocoG = CriterioPeriodoCalculoBlocoG
        D.IndAtiv = IndAtiv

        ' The period comes from the date picker, not from the Ano and Mes fields.
        D.Ano = txtCompetencia.Value.Year
        D.Mes = txtCompetencia.Value.Month
        D.UF = UF
        ' No closed-period check is made here. The flag is handed to the RFDAjustaBlocoG form
        ' instead.
        D.OperacaoProibida = OperacaoProibida
        D.Text = "Registro 0300/Bloco G (CIAP) - " & "(" & NomeCaixaEntrada & ")"
        D.CaixaEntrada = CaixaEntrada
        D.Competencia = txtCompetencia.Value
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        D.ShowDialog()
    End Sub

    ' btnRelatorioAlteracoesEscrituracao_Click, from frmTurboSpedImpMovDOC.CNPJDestinatario.vb: opens a screen that exists nowhere: TORROREXAlteracoesEscrituracao
    Private Sub btnRelatorioAlteracoesEscrituracao_Click(sender As Object, e As EventArgs) Handles btnRelatorioAlteracoesEscrituracao.Click
        Dim frm As New TORROREXAlteracoesEscrituracao(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB, ConnectionStringSPED)
        frm.CaixaEntrada = Me.CaixaEntrada
        frm.NomeCaixaEntrada = Me.NomeCaixaEntrada
        ' The period is passed as the picker's displayed text, not as a Date.
        frm.Competencia = Me.txtCompetencia.Text
        frm.ShowDialog()
    End Sub

End Class
