' Form for managing the screen permissions of one CPF using two list views, lstCxNao and lstCxSim,
' filtered by screen type. All reads and writes go through ADM. Adding saves selected lstCxNao
' items with "I", deleting saves selected lstCxSim items with "D", and both then reload the lists.
Imports TORROREXFuncoes

Public Class frmRFDPermissaoTelas

    Dim Funcoes As New TORROREXMonitorFuncoes
    ''' <summary>
    ''' Built from My.Settings.UsuarioLogin when the form is created, so it is ready before
    ''' Form_Load runs.
    ''' </summary>
    Dim ADM As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)

    ''' <summary>
    ''' Callers must set CPF and perfilusu before the form loads, because every save and refresh
    ''' reads them.
    ''' </summary>
    Public CPF As String = ""
    Public perfilusu As String = ""

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.txtCPF.Text = CPF

        Me.cmbFiltroTipoTelas.Items.Clear()
        Me.cmbFiltroTipoTelas.Items.Add("<todos>")
        Me.cmbFiltroTipoTelas.Items.Add("Gestão Documentos")
        Me.cmbFiltroTipoTelas.Items.Add("Turbo Sped")
        ' Moving from no selection to index 0 raises SelectedIndexChanged, which runs the first
        ' refresh and fills both lists on load.
        Me.cmbFiltroTipoTelas.SelectedIndex = 0

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click

        Me.Close()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Reloads both list views from the trimmed CPF, the filter text and perfilusu.
    ''' </summary>
    Private Sub btnRefreshPermissao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshPermissao.Click

        ' -- vamos atualizar as informações de permissao do usuario selecionado

        ADM.PopularListViewTelasAutorizados(lstCxSim, lstCxNao, Me.CPF.Trim, Me.cmbFiltroTipoTelas.Text.Trim, My.Settings.ConnectionStringDB2, My.Settings.ZALSALIXLight, perfilusu)

    End Sub

    Private Sub btnAddCx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCx.Click

        ' Makes one save call per selected item, using its trimmed text. With no selection nothing
        ' is saved, but the lists still reload.
        For lin As Integer = 0 To Me.lstCxNao.SelectedItems.Count - 1

            ' -- primeiro salvar a nova permissao
            ADM.SalvarUsuarioOperacionalTelaAutorizados(My.Settings.ConnectionStringDB2, "I", Me.CPF.Trim, Me.lstCxNao.SelectedItems.Item(lin).Text.Trim)

        Next

        ' -- agora atualizar 
        btnRefreshPermissao_Click(sender, e)


    End Sub

    Private Sub btnDelCx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelCx.Click

        ' Mirrors btnAddCx_Click, using "D" on the selected lstCxSim items.
        For lin As Integer = 0 To Me.lstCxSim.SelectedItems.Count - 1

            ' -- remover a permissao
            ADM.SalvarUsuarioOperacionalTelaAutorizados(My.Settings.ConnectionStringDB2, "D", Me.CPF.Trim, Me.lstCxSim.SelectedItems.Item(lin).Text.Trim)

        Next

        ' -- agora atualizar
        btnRefreshPermissao_Click(sender, e)

    End Sub

    Private Sub cmbFiltroTipoTelas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFiltroTipoTelas.SelectedIndexChanged

        ' -- chamar refresh
        btnRefreshPermissao_Click(sender, e)

    End Sub
End Class
