' Left out of the build: opens screens that exist nowhere (frmMatrizTag, frmMudancaAbertura, frmGeraEANITWorks, frmMatrizReferenciais, TORROREXMatrizProtocolosProdutos, frmReferenClientesSemUF, TORROREXMatrizProtocolosUF, TORROREXMatrizProtocolosProdutosUF, frmMatrizExplorarReferenciais, EFDParametrosCenario, EFDMatrizCenariosPISCOFINS, EFDMatrizCenariosIPI, frmRFDprodutividadeEquipeCAT, frmSolicitacaoImposto).
' Moved here whole from the class's other files; the menu items / buttons stay, unjoined.
Partial Public Class frmTelriLor

    Private Sub mnuTAG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTAG.Click
        If Diversos.MatrizManutencaoReferencial = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Nenhuma da Opções desta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        'atualiza as TAGs com os indicadores de imposto pela matriz de imposto do federal
        Dim frmtag As New frmMatrizTag
        ' Set before ShowDialog so the TAG form already has its caller's origin when it loads.
        frmtag.OrigemTela = "MENU"
        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()
        frmtag.ShowDialog()
    End Sub

    Private Sub btnGestaoMudanca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGestaoMudanca.Click
        If Diversos.AberturaMudanca = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim FrmMudanca As New frmMudancaAbertura

        FrmMudanca.Text = "(TelriLor) - Gestão de Mudança"

        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()

        FrmMudanca.ShowDialog()
    End Sub

    Private Sub mnuCadastrarFLV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCadastrarFLV.Click
        If Diversos.CadastrarFLV = False Then

            MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim FrmGeraEANITWorks As frmGeraEANITWorks

        FrmGeraEANITWorks = New frmGeraEANITWorks()
        FrmGeraEANITWorks.Text = "(TelriLor) - Cadastrar FLV"
        ' This form is shared with the "Cadastrar Produtos EAN ITWorks" entry. The series value
        ' passed before ShowDialog is the only thing that distinguishes the two uses. Both entries
        ' are gated by the same CadastrarFLV flag.
        FrmGeraEANITWorks.SerieOrigem = "995"

        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()

        FrmGeraEANITWorks.ShowDialog()
    End Sub

    Private Sub mnuManutencaoMatrizReferenciais_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManutencaoMatrizReferenciais.Click
        ' The same rule applies to every check that joins flags with And: a user who can only
        ' consult, and not maintain, still gets in. The opened form has to limit what that user
        ' can do.
        If Diversos.MatrizConsultarReferencial = False And Diversos.MatrizManutencaoReferencial = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Nenhuma da Opções desta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim FrmMatrizRef As New frmMatrizReferenciais

        FrmMatrizRef.Text = "(TelriLor) - Manutenção da Matriz de Referenciais"

        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()

        FrmMatrizRef.ShowDialog()
    End Sub

    Private Sub mnuManutAssociarProtocolosReferenciais_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProtocolosReferenciaias.Click

        ' This protocol screen is gated by the SEFAZ maintenance flag, not by the protocol flag
        ' used for the protocol and UF registration screens.
        If Diversos.MatrizManutencaoSefaz = False Then

            MsgBox("Seu Usuário Não Tem Permissão Para esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim frmMatrizPR As New TORROREXMatrizProtocolosProdutos

        frmMatrizPR.Text = "(TelriLor) - Cadastro de Referenciais ref. Protocolos"

        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()

        frmMatrizPR.ShowDialog()
    End Sub

    Private Sub btnReferenciaisSemUF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReferenciaisSemUF.Click

        If Diversos.MatrizManutencaoSefaz = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Nenhuma da Opções desta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim frmRef As New frmReferenClientesSemUF

        frmRef.Text = "(TelriLor) - Referenciais Existentes no Cadastro do Cliente Sem Imposto para a UF do Mesmo"
        frmRef.ShowDialog()
    End Sub

    Private Sub mnuCadastrarEANITworks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCadastrarEANITworks.Click
        If Diversos.CadastrarFLV = False Then

            MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim FrmGeraEANITWorks As frmGeraEANITWorks

        FrmGeraEANITWorks = New frmGeraEANITWorks()
        FrmGeraEANITWorks.Text = "(TelriLor) - Cadastrar Produtos EAN ITWorks"
        ' Same form as "Cadastrar FLV", with a different series value. Set it before ShowDialog so
        ' the form has it during its Load.
        FrmGeraEANITWorks.SerieOrigem = "996"

        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()

        FrmGeraEANITWorks.ShowDialog()
    End Sub

    Private Sub mnuManutAssociarProtocolosUF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProtocolosUFs.Click
        If Diversos.MatrizManutencaoProtocolos = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim frmTORROREXMatrizProtocolosUF As New TORROREXMatrizProtocolosUF

        frmTORROREXMatrizProtocolosUF.Text = "(TelriLor) - Cadastro UFs ref. Protocolos"

        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()

        frmTORROREXMatrizProtocolosUF.ShowDialog()
    End Sub

    Private Sub mnuAssociarReferenciaisUFs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAssociarReferenciaisUFs.Click
        If Diversos.MatrizManutencaoSefaz = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim frmMatrizPR As New TORROREXMatrizProtocolosProdutosUF

        frmMatrizPR.Text = "(TelriLor) - Associação de Produtos Referenciais a UFs"

        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()

        frmMatrizPR.ShowDialog()
    End Sub

    ''' <summary>
    ''' No permission flag is checked, and the dialog keeps its own title.
    ''' </summary>
    Private Sub btnExplorarReferenciais_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExplorarReferenciais.Click

        Dim frmExplorar As New frmMatrizExplorarReferenciais

        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()

        frmExplorar.ShowDialog()
    End Sub

    Private Sub ParametrosCenariosToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametrosCenariosToolStripMenuItem.Click
        Dim frmEFDParametros As New EFDParametrosCenario

        frmEFDParametros.Text = "(EFDParametrosCenario) - Manutenção Parâmetros Cenários"

        Me.Cursor = Cursors.Default
        Windows.Forms.Application.DoEvents()

        frmEFDParametros.ShowDialog()
    End Sub

    Private Sub CadastroCenariosPISCOFINSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CadastroCenariosPISCOFINSToolStripMenuItem.Click
        Dim frmEFDMatrizCenariosPISCOFINS As New EFDMatrizCenariosPISCOFINS

        frmEFDMatrizCenariosPISCOFINS.Text = "(EFDMatrizCenáriosPISCOFINS) - Manutenção de Cenários PIS / COFINS"

        Me.Cursor = Cursors.Default
        Windows.Forms.Application.DoEvents()

        frmEFDMatrizCenariosPISCOFINS.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CadastroCenariosIPIToolStripMenuItem.Click
        Dim frmEFDMatrizCenariosIPI As New EFDMatrizCenariosIPI

        frmEFDMatrizCenariosIPI.Text = "(EFDMatrizCenáriosIPI) - Manutenção de Cenários IPI"

        Me.Cursor = Cursors.Default
        Windows.Forms.Application.DoEvents()

        frmEFDMatrizCenariosIPI.ShowDialog()
    End Sub

    Private Sub btnProdutividadeCAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdutividadeCAT.Click

        ' Only two fixed logins pass this check. The second is compared after ToUpper, so any
        ' casing matches. The first must match exactly.
        If My.Settings.UsuarioLogin <> "12345678900" And My.Settings.UsuarioLogin.ToUpper <> "USRA" Then

            MsgBox("Seiu Usuário Não Tem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MESNAGEM")
            Return
        End If

        Dim frmProdCAD As New frmRFDprodutividadeEquipeCAT
        frmProdCAD.ShowDialog()
    End Sub

    ''' <summary>
    ''' Gated by the SEFAZ maintenance flag, not by the Imposto Certo request flag used under
    ''' Imposto Certo.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuTORROREXSolicitacoesImposto.Click
        If Diversos.MatrizManutencaoSefaz = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim FrmSolImposto As New frmSolicitacaoImposto

        FrmSolImposto.Text = "(TelriLor) - Atendimento de Solicitações do ImpostoGrama e ImpostoCerto"

        Me.Cursor = Cursors.Default
        Windows.Forms.Application.DoEvents()

        FrmSolImposto.ShowDialog()
    End Sub
End Class
