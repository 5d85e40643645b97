Partial Public Class frmMenu

    ' from frmMenu.6.vb
    Private Sub mnuCAT42IxsaLor_Click(sender As Object, e As EventArgs) Handles mnuCAT42IxsaLor.Click

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim frmCAT42IxsaLorOBJ As New frmCAT42IxsaLor
        frmCAT42IxsaLorOBJ.CaixaEntrada = CaixaEntradaSelecionada
        frmCAT42IxsaLorOBJ.NomeCaixaEntrada = NomeCaixaEntradaSelecionada
        frmCAT42IxsaLorOBJ.Text = frmCAT42IxsaLorOBJ.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        frmCAT42IxsaLorOBJ.ShowDialog()

    End Sub

    ' from frmMenu.8.vb
    Private Sub btnSATRecebido_Click(sender As Object, e As EventArgs) Handles btnSATRecebido.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmSAT As New TORROREXMonitorClienteSAT
        frmSAT.Text = frmSAT.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmSAT.NomeIdentificacao = NomeCaixaEntradaSelecionada
        frmSAT.Show()
    End Sub

    ' from frmMenu.8.vb
    Private Sub btnVisaoSituacionalSAT_Click(sender As Object, e As EventArgs) Handles btnVisaoSituacionalSAT.Click, btnListagemSAT.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmVisao As New frmMonitorCentralSATVisaoSit2
        frmVisao.Text = frmVisao.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmVisao.Identificacao = CaixaEntradaSelecionada
        frmVisao.GrupoEconomico = cmbGrupoEconomico.Text
        frmVisao.Show()
    End Sub

    ' from frmMenu.8.vb
    Private Sub btnVisaoSituacionalNFC_Click(sender As Object, e As EventArgs) Handles btnVisaoSituacionalNFC.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmVisao As New frmMonitorCentralNFCVisaoSit
        frmVisao.Text = frmVisao.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmVisao.Identificacao = CaixaEntradaSelecionada
        frmVisao.Show()
    End Sub

    ' from frmMenu.8.vb
    Private Sub btnNFServicos_Click(sender As Object, e As EventArgs) Handles btnNFServicos.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmNFSEObj As New frmNFSE
        frmNFSEObj.Text = frmNFSEObj.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmNFSEObj.CaixaEntrada = CaixaEntradaSelecionada
        frmNFSEObj.Centralizador = My.Settings.IDCentralizador
        frmNFSEObj.InscricaoMunicipal = InscricaoMunicipal
        frmNFSEObj.CodigoCidadeCX = CodigoCidadeCaixaEntrada
        frmNFSEObj.GCD = GCD : frmNFSEObj.PRD = PRD : frmNFSEObj.TSPED = TSPED
        frmNFSEObj.Workstation = lblWorkstation.Text
        frmNFSEObj.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frmNFSEObj.MySettingsIDCentralizador = My.Settings.IDCentralizador
        frmNFSEObj.MySettingsPathNFeXML = My.Settings.PathNFeXML
        frmNFSEObj.MySettingsCertificadoSerial = My.Settings.CertificadoSerial
        frmNFSEObj.OpcaoCertificadoPublico = My.Settings.OpcaoCertificadoPublico
        frmNFSEObj.ShowDialog()
    End Sub

    ' from frmMenu.8.vb
    Private Sub btnNFCom_Click(sender As Object, e As EventArgs) Handles btnNFCom.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmNFComObj As New frmNFCom
        frmNFComObj.Text = frmNFComObj.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmNFComObj.Identificacao = CaixaEntradaSelecionada
        frmNFComObj.NomeIdentificacao = NomeCaixaEntradaSelecionada
        frmNFComObj.WorkStation = lblWorkstation.Text
        frmNFComObj.ConnectionStringSPED = ConnectionStringSPED
        frmNFComObj.NomeDatabaseSPED = NomeDatabaseSPED
        frmNFComObj.TSPED = TSPED
        frmNFComObj.Show()
    End Sub

    ' from frmMenu.8.vb
    Private Sub btnNF3e_Click(sender As Object, e As EventArgs) Handles btnNF3e.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmNF3eObj As New frmNF3e
        frmNF3eObj.Text = frmNF3eObj.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmNF3eObj.Identificacao = CaixaEntradaSelecionada
        frmNF3eObj.NomeIdentificacao = NomeCaixaEntradaSelecionada
        frmNF3eObj.WorkStation = lblWorkstation.Text
        frmNF3eObj.ConnectionStringSPED = ConnectionStringSPED
        frmNF3eObj.NomeDatabaseSPED = NomeDatabaseSPED
        frmNF3eObj.TSPED = TSPED
        frmNF3eObj.Show()
    End Sub

    ' from frmMenu.8.vb
    Private Sub btnNFRecebidaNFC_Click(sender As Object, e As EventArgs) Handles btnNFRecebidaNFC.Click, btnListagemNFCe.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmNFCObj As New frmNFC
        frmNFCObj.Text = frmNFCObj.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmNFCObj.Identificacao = CaixaEntradaSelecionada
        frmNFCObj.NomeIdentificacao = NomeCaixaEntradaSelecionada
        frmNFCObj.WorkStation = lblWorkstation.Text
        frmNFCObj.ConnectionStringSPED = ConnectionStringSPED
        frmNFCObj.NomeDatabaseSPED = NomeDatabaseSPED
        frmNFCObj.GCD = GCD
        frmNFCObj.TSPED = TSPED
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        frmNFCObj.Show()
        Me.Cursor = Cursors.Default
    End Sub

    ' from frmMenu.8.vb
    Private Sub btnNFRecebidaNFE_Click(sender As Object, e As EventArgs) Handles btnNFRecebidaNFE.Click, btnAtalhoNFRecebidaNFE.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmNFObj As New frmNF
        frmNFObj.Text = frmNFObj.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmNFObj.Identificacao = CaixaEntradaSelecionada
        frmNFObj.NomeIdentificacao = NomeCaixaEntradaSelecionada
        frmNFObj.WorkStation = lblWorkstation.Text
        frmNFObj.ConnectionStringSPED = ConnectionStringSPED
        frmNFObj.NomeDatabaseSPED = NomeDatabaseSPED
        frmNFObj.BAK = BAK : frmNFObj.PRD = PRD : frmNFObj.INTE = INTE : frmNFObj.GCD = GCD : frmNFObj.SPK = SPK
        frmNFObj.INV = INV : frmNFObj.TSPED = TSPED : frmNFObj.WSProducaoPRD = WSProducaoPRD
        frmNFObj.MySettingsIDCentralizador = My.Settings.IDCentralizador
        frmNFObj.MySettingsPathNFeXML = My.Settings.PathNFeXML
        frmNFObj.MySettingsCertificadoSerial = My.Settings.CertificadoSerial
        frmNFObj.OpcaoCertificadoPublico = My.Settings.OpcaoCertificadoPublico
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        frmNFObj.Show()
        Me.Cursor = Cursors.Default
    End Sub

    ' from frmMenu.8.vb
    Private Sub mnuValidarECF_Click(sender As Object, e As EventArgs) Handles mnuValidarECF.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmValidaObj As New frmValida
        frmValidaObj.Identificacao = CaixaEntradaSelecionada
        frmValidaObj.ShowDialog()
    End Sub

End Class
