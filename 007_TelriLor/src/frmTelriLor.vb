' Main menu window of the TelriLor program: it fills its status labels at startup and opens each
' working screen from a menu item or button. Load resolves the local host through DNS, stores the
' first label of the host name in My.Settings.WorkStation and shows it with the internal IP,
' version and logged user. Most handlers follow one pattern: test one or more permission flags
' from Diversos and show a message and return when none is granted; otherwise build the child
' form, set its caption, switch the cursor, show the form modally, dispose it and restore the
' cursor. Closing the window saves My.Settings and ends the process with End.
Imports System
Imports System.Data.SqlClient
Imports System.Net
Imports System.Net.Dns

Imports Microsoft
Imports Microsoft.VisualBasic
Imports Microsoft.Win32

Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports TelriLor.Diversos

Public Class frmTelriLor
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes  'objeto para usar na funçoes do banco

    ''' <summary>
    ''' Close raises FormClosing, which saves the settings, and then FormClosed, whose End stops the
    ''' whole process.
    ''' </summary>
    Private Sub mnuSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSair.Click
        Me.Close()
        Me.Dispose()
        End
    End Sub

    ''' <summary>
    ''' Save writes every user-scoped setting to disk, including the WorkStation value set in Load,
    ''' so the next start reads the last stored values.
    ''' </summary>
    Private Sub frmGadgetMenu_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'salvando as settings de conexão

        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' End stops the process at once, so closing this window by any route, including the system
    ''' close box, terminates the program and any other windows it owns.
    ''' </summary>
    Private Sub frmMenu_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        End
    End Sub

    ''' <summary>
    ''' Runs before the window first appears, so every label is filled and the menus are set up
    ''' before the user sees the form.
    ''' </summary>
    Private Sub frmMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'respondendo o nome do computador local (cliente)
        Dim myIp As IPHostEntry
        Dim vetNomeRede() As String

        ' GetHostName gives the local machine name and GetHostEntry resolves it through DNS into a
        ' host name plus the list of addresses that the label further down reads.
        myIp = Net.Dns.GetHostEntry(GetHostName()) 'Preenchendo as informações da rede

        ' Splits the resolved name at each dot, so "ws01.corp.local" gives ("ws01", "corp",
        ' "local"); a name with no dot gives one element holding the whole name.
        vetNomeRede = myIp.HostName.Split(".") 'pegando o nome path da workstation

        ' Keeps only the first label, "ws01" in that example, and the value is persisted by the
        ' Save call in FormClosing.
        My.Settings.WorkStation = vetNomeRede(0).Trim

        ' The label text keeps the "Estação: " prefix, and the matrix screens receive this full
        ' text, prefix included.
        lblWorkstation.Text = "Estação: " & My.Settings.WorkStation.Trim
        ' Reads the second entry of the resolved address list, not the first. A host that resolves
        ' to a single address shows that one.
        lblIPInterno.Text = "IP Interno: " & myIp.AddressList(If(myIp.AddressList.Length > 1, 1, 0)).ToString.Trim
        lblVersao.Text = "Versão: " & VersaoExecutavelTelriLor()   'FUNCAO QUE ESTA NO MODULO DE DIVERSOS DESTE PROJETO

        ' Shows whatever login value is currently held in My.Settings; this form does not set it.
        lblUsuario.Text = "Usuário: " & My.Settings.UsuarioLogin

        'utilizado no fiscal amigo para ter acesso aos cadastros Revisado dos clientes
        If UsuarioLoginExecucaoFiscalAmigoCadProd.Trim.Length <> 0 Then
            ' A non-empty login in UsuarioLoginExecucaoFiscalAmigoCadProd switches the menu to a
            ' reduced layout: the tax matrix, collection, comparison and Imposto Certo entries are
            ' hidden.
            Me.mnuGestaoMatrizImpostos.Visible = False
            Me.mnuGestaoColecao.Visible = False
            Me.sepGerarComparativoCadastroCliente.Visible = False
            Me.mnuGerarComparativoCadastroCliente.Visible = False
            Me.mnuImpostoCerto.Visible = False
            ' Calls the solicitation handler directly with its menu item as sender, so it goes
            ' through the same three-flag permission check; since Load is still running, the modal
            ' screen opens before the main window is shown, and Load resumes only after it is
            ' closed.
            mnuAtendimentoSolicitacao_Click(sender:=Me.mnuAtendimentoSolicitacao3, e:=e)
        End If

        ' These three lines run after the If, so in both layouts the references item and the new
        ' protocol association item are shown while the older protocol association item stays
        ' hidden.
        Me.mnuAtribuicoesReferenciais.Visible = True
        Me.CadastroGeralDeProtocolosToolStripMenuItem2.Visible = True
        Me.CadastroGeralDeProtocolosToolStripMenuItem.Visible = False
    End Sub

    ''' <summary>
    ''' Requires RevisarColecaoIndustria; the same flag also guards the version 2 screen below.
    ''' </summary>
    Private Sub mnuAtribuicoesReferenciais_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAtribuicoesReferenciais.Click

        If Diversos.RevisarColecaoIndustria = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim FrmMatrizRef As New frmManutencaoReferenciaisEAN

        FrmMatrizRef.Text = "(TelriLor) - Atribuições de Referenciais"

        ' The form is created before the cursor changes; DoEvents pumps pending messages so the
        ' wait cursor is painted before the child's Load work starts inside ShowDialog.
        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()

        ' ShowDialog blocks until the child closes, and a form shown modally is not disposed on
        ' close, so the explicit Dispose releases its window and controls.
        FrmMatrizRef.ShowDialog()
        FrmMatrizRef.Dispose()
        ' Restored only after the modal screen returns, so the wait cursor stays on this form for
        ' the whole time the child is open.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow and same permission flag as the handler above, but it opens the version 2
    ''' references screen.
    ''' </summary>
    Private Sub mnuAtribuicoesReferenciais2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAtribuicoesReferenciais2.Click

        If Diversos.RevisarColecaoIndustria = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim FrmMatrizRef As New frmManutencaoReferenciaisEAN2

        FrmMatrizRef.Text = "(TelriLor) - Atribuições de Referenciais - VERSÃO 2"

        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()

        FrmMatrizRef.ShowDialog()
        FrmMatrizRef.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Denies access only when all three flags are False, so any one of AtenderSolicitacao,
    ''' CriarProdutosCAT or ClassificarSolicitacao is enough; And evaluates all three flags, with no
    ''' short-circuit.
    ''' </summary>
    Private Sub mnuAtendimentoSolicitacao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAtendimentoSolicitacao3.Click
        If Diversos.AtenderSolicitacao = False And Diversos.CriarProdutosCAT = False And Diversos.ClassificarSolicitacao = False Then

            MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim frmAtendSoli As New frmSolicitacao3

        frmAtendSoli.Text = "(TelriLor) - Atendimento de Solicitações de Referenciais (VERSÃO 3)"

        Me.Cursor = Cursors.WaitCursor

        System.Windows.Forms.Application.DoEvents()

        frmAtendSoli.ShowDialog()
        frmAtendSoli.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Guarded by the single SolicImpostoCerto flag.
    ''' </summary>
    Private Sub mnuImpostoCertoSolicitacao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImpostoCertoSolicitacao.Click
        If Diversos.SolicImpostoCerto = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim FrmSoliImpostoCerto As New frmSolicImpostoCerto

        FrmSoliImpostoCerto.Text = "(TelriLor) - Atendimento de Solicitações do Imposto Certo"

        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()

        FrmSoliImpostoCerto.ShowDialog()
        FrmSoliImpostoCerto.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Requires RenomearNCM; unlike the other handlers it shows an Information message, leaves the
    ''' default caption and does not change the cursor.
    ''' </summary>
    Private Sub btnEscalarReferencias000_001_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEscalarReferencias000_001.Click

        ' esta rotina usada depois da Circular 482
        If Diversos.RenomearNCM = False Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Information, "MENSAGEM")
            Return
        End If

        Dim frmEscalaLista As New frmEscalaRef000_001
        frmEscalaLista.ShowDialog()
        frmEscalaLista.Dispose()
    End Sub

    ''' <summary>
    ''' Only AtenderSolicitacao opens this screen, a narrower rule than the three-flag check on the
    ''' solicitation handler.
    ''' </summary>
    Private Sub mnuGerarComparativoCadastroCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGerarComparativoCadastroCliente.Click
        If Diversos.AtenderSolicitacao = False Then

            MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim frmComparativoRev As New frmComparativoRevisao
        frmComparativoRev.Text = "(TelriLor) - Gerar Comparativo Cadastro do Cliente x Revisado"

        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()

        frmComparativoRev.ShowDialog()
        frmComparativoRev.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the collection lookup with no permission check, no caption change and no cursor
    ''' change.
    ''' </summary>
    Private Sub ConsultaGeralToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsultaGeralToolStripMenuItem.Click
        Dim frmColecao As New frmTORROREXConsultaColecao
        frmColecao.ShowDialog()
        frmColecao.Dispose()
    End Sub

    ''' <summary>
    ''' Any one of the three federal matrix flags (consult, maintain or export) opens the screen;
    ''' the child itself receives the full workstation text.
    ''' </summary>
    Private Sub mnuManutencaoMatrizFederal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManutencaoMatrizFederal.Click
        If Diversos.MatrizConsultarFederal = False And Diversos.MatrizManutencaoFederal = False And Diversos.MatrizExportarFederal = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Nenhuma da Opções desta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim frmMatriz As New frmMatrizFederal

        frmMatriz.Text = "(TelriLor) - Manutenção da Matriz de Impostos Federais"
        ' Passes the trimmed label text, for example "Estação: ws01", into a string member of the
        ' child that shares the label's name.
        frmMatriz.lblWorkstation = Me.lblWorkstation.Text.Trim

        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()

        frmMatriz.ShowDialog()
        frmMatriz.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same rule as the federal screen, applied to the three SEFAZ flags, and it passes the
    ''' workstation text in the same way.
    ''' </summary>
    Private Sub mnuManutencaoMatrizSefaz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManutencaoMatrizSefaz.Click
        If Diversos.MatrizConsultarSefaz = False And Diversos.MatrizManutencaoSefaz = False And Diversos.MatrizExportarSefaz = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Nenhuma da Opções desta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim frmMatrizSefaz As New frmMatrizSefaz

        frmMatrizSefaz.Text = "(TelriLor) - Manutenção da Matriz de Impostos SEFAZ"
        frmMatrizSefaz.lblWorkstation = Me.lblWorkstation.Text.Trim

        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()

        frmMatrizSefaz.ShowDialog()
        frmMatrizSefaz.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Guarded by MatrizManutencaoProtocolos, a flag separate from the SEFAZ flags that guard the
    ''' protocol association screens.
    ''' </summary>
    Private Sub mnuManutProtocolos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProtocolos.Click

        If Diversos.MatrizManutencaoProtocolos = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim frmTORROREXMatrizProtocolos As New TORROREXMatrizProtocolos

        frmTORROREXMatrizProtocolos.Text = "(TelriLor) - Cadastro de Protocolos"

        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()

        frmTORROREXMatrizProtocolos.ShowDialog()
        frmTORROREXMatrizProtocolos.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the same screen as mnufrmMatrizConsultaRefxUFs_Click but requires
    ''' MatrizManutencaoSefaz, and it keeps the form's default caption.
    ''' </summary>
    Private Sub btnReferenciaisEntreUF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Diversos.MatrizManutencaoSefaz = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Nenhuma da Opções desta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim FrmInexUFRef As New MatrizConsultaRefInexistentesUF
        FrmInexUFRef.ShowDialog()
        FrmInexUFRef.Dispose()
    End Sub

    ''' <summary>
    ''' Batch SEFAZ maintenance needs the maintain flag itself; consult or export rights alone are
    ''' not enough here, unlike the single SEFAZ screen.
    ''' </summary>
    Private Sub mnuManutencaoMatrizSefazLote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManutencaoMatrizSefazLote.Click
        If Diversos.MatrizManutencaoSefaz = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Nenhuma da Opções desta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim frmMatrizSefaz As New frmMatrizSefazLote

        frmMatrizSefaz.Text = "(TelriLor) - Manutenção da Matriz de Impostos SEFAZ - em LOTE"
        frmMatrizSefaz.lblWorkstation = Me.lblWorkstation.Text.Trim

        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()

        frmMatrizSefaz.ShowDialog()
        frmMatrizSefaz.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Either consult flag, federal or SEFAZ, opens the log screen.
    ''' </summary>
    Private Sub mnufrmMatrizConsultaLOG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnufrmMatrizConsultaLOG.Click

        If Diversos.MatrizConsultarFederal = False And Diversos.MatrizConsultarSefaz = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Nenhuma da Opções desta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim frmMatrizLOG As New frmMatrizConsultaLOG

        frmMatrizLOG.Text = "(TelriLor) - Consultar LOG da Matriz de Impostos"

        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()

        frmMatrizLOG.ShowDialog()
        frmMatrizLOG.Dispose()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' SEFAZ consult or maintain opens the valid ICMS rates screen; the export flag alone does not.
    ''' </summary>
    Private Sub btnManutAliqICMSValidas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManutAliqICMSValidas.Click
        If Diversos.MatrizConsultarSefaz = False And Diversos.MatrizManutencaoSefaz = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Nenhuma da Opções desta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If
        Dim frmMatrizAliq As New frmMatrizAliqICMSValida


        frmMatrizAliq.Text = "(TelriLor) - Matriz das Alíquotas do ICMS Válidas (Estadual e Inter)"

        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()

        frmMatrizAliq.ShowDialog()
        frmMatrizAliq.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Guarded by MatrizManutencaoReferencial.
    ''' </summary>
    Private Sub mnuManutencaoMatrizTIPI2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManutencaoMatrizTIPI2.Click
        If Diversos.MatrizManutencaoReferencial = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Nenhuma da Opções desta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim frmMatrizTIPI As New TORROREXMatrizImpostos_TIPI2

        frmMatrizTIPI.Text = "(TelriLor) - Manutenção da Tabela TIPI"

        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()

        frmMatrizTIPI.ShowDialog()
        frmMatrizTIPI.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same three SEFAZ flags as the SEFAZ matrix screen.
    ''' </summary>
    Private Sub btnPautaTemporaria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPautaTemporaria.Click
        If Diversos.MatrizConsultarSefaz = False And Diversos.MatrizManutencaoSefaz = False And Diversos.MatrizExportarSefaz = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Nenhuma da Opções desta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim frmPauta As New frmTORROREXPautaUniversalProvisoria

        frmPauta.Text = "(TelriLor) - Manutenção Tabela Temporaria da Pauta"

        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()

        frmPauta.ShowDialog()
        frmPauta.Dispose()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the alerts screen for every user, with no permission check.
    ''' </summary>
    Private Sub btnAlertas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlertas.Click

        Dim frmAlertas As New frmAlertas

        frmAlertas.Text = "(TelriLor) - ALERTAS"

        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()

        frmAlertas.ShowDialog()
        frmAlertas.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the accounting test screen with no permission check.
    ''' </summary>
    Private Sub mnuTrialContabilidade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTrialContabilidade.Click
        Dim frmTesteDrive As New frmTORROREXTesteDriveContabilidade
        frmTesteDrive.Text = "(TelriLor) - Teste Drive Contabilidade"
        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()
        frmTesteDrive.ShowDialog()
        frmTesteDrive.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Guarded by OffLineMensageria; the cursor is set to Default rather than the wait cursor, so
    ''' nothing has to be restored after the dialog closes.
    ''' </summary>
    Private Sub mnuNotificacoes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotificacoes.Click

        If Diversos.OffLineMensageria = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim FrmMatrizNotif As New frmMatrizNotificacoes

        FrmMatrizNotif.Text = "(TelriLor) - Manutenção das Notificações & Mensagens aos Usuários"

        Me.Cursor = Cursors.Default
        Windows.Forms.Application.DoEvents()

        FrmMatrizNotif.ShowDialog()
        FrmMatrizNotif.Dispose()
    End Sub

    ''' <summary>
    ''' Handler of the older protocol association item, which Load hides; it still checks
    ''' MatrizManutencaoSefaz if the item becomes reachable.
    ''' </summary>
    Private Sub CadastroGeralDeProtocolosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CadastroGeralDeProtocolosToolStripMenuItem.Click
        If Diversos.MatrizManutencaoSefaz = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim frmMatrizPR As New TORROREXMatrizProtocolosImpostos

        frmMatrizPR.Text = "(TelriLor) - Associação de Produtos Referenciais a UFs"

        Me.Cursor = Cursors.Default
        Windows.Forms.Application.DoEvents()

        frmMatrizPR.ShowDialog()
        frmMatrizPR.Dispose()
    End Sub

    ''' <summary>
    ''' No permission check, and the caption carries its own prefix instead of "(TelriLor)".
    ''' </summary>
    Private Sub CadastroCenáriosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CadastroCenáriosToolStripMenuItem.Click
        Dim frmEFDMatrizCenarios As New EFDMatrizCenarios

        frmEFDMatrizCenarios.Text = "(EFDMatrizCenários) - Manutenção de Cenários ICMS"

        Me.Cursor = Cursors.Default
        Windows.Forms.Application.DoEvents()

        frmEFDMatrizCenarios.ShowDialog()
        frmEFDMatrizCenarios.Dispose()
    End Sub

    ''' <summary>
    ''' Either consult flag opens the screen that lists referentials missing from the UFs, and the
    ''' cursor stays at Default.
    ''' </summary>
    Private Sub mnufrmMatrizConsultaRefxUFs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnufrmMatrizConsultaRefxUFs.Click
        If Diversos.MatrizConsultarFederal = False And Diversos.MatrizConsultarSefaz = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Nenhuma da Opções desta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim frmMatrizConsultaRefxUFs As New MatrizConsultaRefInexistentesUF

        frmMatrizConsultaRefxUFs.Text = "(TelriLor) - Consultar Referenciais Inexistentes as UFs"

        Me.Cursor = Cursors.Default
        Windows.Forms.Application.DoEvents()

        frmMatrizConsultaRefxUFs.ShowDialog()
        frmMatrizConsultaRefxUFs.Dispose()
    End Sub

    ''' <summary>
    ''' Any of the three SEFAZ flags opens segment maintenance.
    ''' </summary>
    Private Sub MnuManutencaoSegmentos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuManutencaoSegmentos.Click
        If Diversos.MatrizConsultarSefaz = False And Diversos.MatrizManutencaoSefaz = False And Diversos.MatrizExportarSefaz = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Nenhuma da Opções desta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim FrmMatrizSegm As New frmManutencaoSegmento

        FrmMatrizSegm.Text = "(TelriLor) - Manutenção de Segmento"

        Me.Cursor = Cursors.WaitCursor
        Windows.Forms.Application.DoEvents()

        FrmMatrizSegm.ShowDialog()
        FrmMatrizSegm.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handler of the newer protocol association item made visible in Load; it needs the same
    ''' MatrizManutencaoSefaz flag as the older one.
    ''' </summary>
    Private Sub CadastroGeralDeProtocolosToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CadastroGeralDeProtocolosToolStripMenuItem2.Click
        If Diversos.MatrizManutencaoSefaz = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End If

        Dim frmMatrizPR As New TORROREXMatrizProtocolosImpostos2

        frmMatrizPR.Text = "(TelriLor) - Associação de Produtos Referenciais a UFs - NOVO"

        Me.Cursor = Cursors.Default
        Windows.Forms.Application.DoEvents()

        frmMatrizPR.ShowDialog()
        frmMatrizPR.Dispose()
    End Sub
End Class
