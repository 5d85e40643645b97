' Sets up the user administration screen and reloads its user grid. On load it fills the fixed
' combo options and gets the list of centralizers the logged-in administrator may manage. It then
' adjusts the layout for light mode, template-user mode and a history server. The Refresh and New
' handlers depend on state set during load: ListaContextoCentralizadores is the scope passed to
' the grid query, and OperandoUsuarioTemplate selects which users are listed. New puts the form
' into insert mode by setting Acao to "I".
Imports TORROREXFuncoes
Imports System.Data.OleDb

Partial Public Class frmUsuariosAdmin
    Inherits System.Windows.Forms.Form

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Funcoes.CriaComboUF(cmbUF, True)

        cmbStatus.Items.Clear()
        cmbStatus.Items.Add("Ativo")
        cmbStatus.Items.Add("Bloqueado")

        cmbFiltroStatus.Items.Clear()
        cmbFiltroStatus.Items.Add("<todos>")
        cmbFiltroStatus.Items.Add("Ativo")
        cmbFiltroStatus.Items.Add("Bloqueado")
        cmbFiltroStatus.SelectedIndex = 0

        cmbManifestacaoDestinatario.Items.Add("N-Não Manifestar")
        cmbManifestacaoDestinatario.Items.Add("C-Ciência Somente")
        cmbManifestacaoDestinatario.Items.Add("S-Manifestar Confirmando")

        cmbGestaoCompetencia.Items.Clear()
        cmbGestaoCompetencia.Items.Add("A-Abre Competência")
        cmbGestaoCompetencia.Items.Add("F-Fecha Competência")
        cmbGestaoCompetencia.Items.Add("N-Não Gerencia")
        cmbGestaoCompetencia.Items.Add("S-Abre e Fecha Competência")

        cmbShadowCenter.Items.Clear()
        cmbShadowCenter.Items.Add(" ")
        cmbShadowCenter.Items.Add("5-Administrador")
        cmbShadowCenter.Items.Add("6-Operacional")

        pnlShadowCenter.Visible = False
        ' The Shadow Center panel appears only when the configured centralizer ID matches this one
        ' literal.
        If My.Settings.IDCentralizador = "60409075012673" Then
            pnlShadowCenter.Visible = True
        End If

        ' The call returns the permitted centralizer list as a string and also fills
        ' cmbLocalidade; an empty or blank result falls back to the user's own centralizer alone.
        ListaContextoCentralizadores = ADM.ListaCentralizadoresAdministrador(My.Settings.UsuarioLogin, _
                                                        My.Settings.ConnectionStringDB2, _
                                                        cmbLocalidade)
        If ListaContextoCentralizadores.Trim.Length = 0 Then
            ListaContextoCentralizadores = Funcoes.aspas(My.Settings.IDCentralizador)
            cmbLocalidade.Items.Clear()
            cmbLocalidade.Items.Add(My.Settings.IDCentralizador & " - " & My.Settings.NomeCentralizador)
        End If
        ' The edit group and password reset stay disabled until a record is chosen or New is
        ' pressed.
        gp.Enabled = False
        btnResetSenha.Enabled = False
        btnRetornar.Visible = False
        sepRetornar.Visible = btnRetornar.Visible
        btnCopiarUsuarioTemplate.Visible = False

        LimpaTela()

        ' Val gives 0 for empty or non-numeric text, so light mode runs only for a nonzero numeric
        ' setting such as "1". Light mode replaces whatever list the ADM call returned with the
        ' own centralizer alone.
        If Val(My.Settings.ZALSALIXLight) <> 0 Then
            gp.Height = 155
            Me.Width = 650
            Me.Height = 380
            TelaOrigem = "SecurityManagerZALSALIXLight"
            ListaContextoCentralizadores = Funcoes.aspas(My.Settings.IDCentralizador)
            cmbLocalidade.Items.Clear()
            cmbLocalidade.Items.Add(My.Settings.IDCentralizador & " - " & My.Settings.NomeCentralizador)

            btnCaixaEntrada2.Visible = True
        Else
            TelaOrigem = "SecurityManager"
            btnCaixaEntrada2.Visible = False
            btnCopiarUsuarioTemplate.Visible = True

            ' Template records reuse the CPF field as a code, so password, e-mail and permission
            ' controls are hidden.
            If OperandoUsuarioTemplate Then
                Me.Width = 650

                lblCPF.Text = "COD:"

                lblSenha.Visible = False
                txtSenha.Visible = False
                btnEnviarEmail.Visible = False

                lblEmail.Visible = False
                txtEmail.Visible = False
                btnEnviarEmail.Visible = False

                btnPermissaoTelas.Visible = False

                btnCaixaEntrada.Visible = False

                btnReplicarFlagPermissoes.Visible = False
                btnRefreshPermissao.Visible = False

                btnCopiarUsuarioTemplate.Visible = False

                ' When a template is being picked, the grid loads at once by calling the Refresh
                ' handler directly.
                If SelecionarUsuarioTemplate Then
                    btnRetornar.Visible = True
                    sepRetornar.Visible = btnRetornar.Visible
                    btnRefresh_Click(btnRefresh, e)
                End If

            End If
        End If

        btnReplicarFlagPermissoes.Text = "Replicar Dados/Flags Permissões"
        ' On a history server "S", adding and deleting users are blocked.
        If My.Settings.EstaServidorHistorico = "S" Then
            btnAdd.Enabled = False
            btnDel.Enabled = False
            btnReplicarFlagPermissoes.Text = "Trazer Permissões Centralizador"
        End If

        ' The log tab is removed from the permissions tabs on every load.
        tcPermissoes.TabPages.Remove(tbLog)

        Me.CenterToScreen()

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LimpaTela()

        ADM.PopularGridUsuarios(DataGridView1, My.Settings.ConnectionStringDB2, ListaContextoCentralizadores, cmbFiltroStatus.Text.Trim, My.Settings.PerfilUsuario, OperandoUsuarioTemplate)

        ' Formatting runs only when the population produced columns.
        If DataGridView1.Columns.Count > 0 Then
            FormataDataGridView(DataGridView1)
        End If

    End Sub


    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        Acao = "I"

        gp.Enabled = True
        btnResetSenha.Enabled = False

        LimpaTela()

        ' CPF and user name become editable here for a new record.
        txtCPF.ReadOnly = False
        txtUsuario.Enabled = True

        txtCPF.Focus()

        ' Contabilista, permission, e-mail and inbox actions stay disabled while a new user is
        ' being entered.
        tbContabilista.Enabled = False
        btnRefreshPermissao.Enabled = False
        btnPermissaoTelas.Enabled = False
        btnEnviarEmail.Enabled = False
        btnCaixaEntrada.Enabled = False

    End Sub

End Class
