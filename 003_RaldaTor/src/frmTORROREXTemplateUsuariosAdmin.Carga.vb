' Initializes the form on load: it fills the fixed option combos, resolves which centralizers the
' logged-in user administers (falling back to the configured one), and adapts the layout to the
' current mode.
Partial Public Class frmTORROREXTemplateUsuariosAdmin
    Inherits System.Windows.Forms.Form

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Funcoes.CriaComboUF(cmbUF, True)

        cmbManifestacaoDestinatario.Items.Add("N-Não Manifestar")
        cmbManifestacaoDestinatario.Items.Add("C-Ciência Somente")
        cmbManifestacaoDestinatario.Items.Add("S-Manifestar Confirmando")

        cmbGestaoCompetencia.Items.Clear()
        cmbGestaoCompetencia.Items.Add("A-Abre Competência")
        cmbGestaoCompetencia.Items.Add("F-Fecha Competência")
        cmbGestaoCompetencia.Items.Add("N-Não Gerencia")
        cmbGestaoCompetencia.Items.Add("S-Abre e Fecha Competência")

        ListaContextoCentralizadores = ADM.ListaCentralizadoresAdministrador(My.Settings.UsuarioLogin, My.Settings.ConnectionStringDB2, cmbLocalidade)
        ' When the lookup returns nothing, the list becomes the quoted configured ID and
        ' cmbLocalidade holds only that centralizer.
        If ListaContextoCentralizadores.Trim.Length = 0 Then
            ListaContextoCentralizadores = CStr(Funcoes.aspas(My.Settings.IDCentralizador))
            cmbLocalidade.Items.Clear()
            cmbLocalidade.Items.Add(My.Settings.IDCentralizador & " - " & My.Settings.NomeCentralizador)
        End If

        gp.Enabled = False
        LimpaTela()
        ' The list is recomputed without a combo, overwriting the first result, and falls back to
        ' the quoted configured ID again when empty.
        ListaContextoCentralizadores = ADM.ListaCentralizadoresAdministrador(My.Settings.UsuarioLogin, My.Settings.ConnectionStringDB2, Nothing)
        If ListaContextoCentralizadores.Trim.Length = 0 Then
            ListaContextoCentralizadores = CStr(Funcoes.aspas(My.Settings.IDCentralizador))
        End If

        ' Template mode widens the form, shows a code label instead of CPF, and loads data at once
        ' through the refresh handler.
        If OperandoUsuarioTemplate = True Then
            Me.Width = 650
            lblCPF.Text = "COD:"
            btnRefresh_Click(btnRefresh, e)
        End If

        tcPermissoes.TabPages.Remove(tbLog)
        CenterToScreen()

    End Sub
End Class
