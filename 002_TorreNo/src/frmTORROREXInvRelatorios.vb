''' <summary>
''' Inventory report options form. The caller sets Opcao before showing it, and load enables only
''' the matching group: "POSICAO" or "MOVIMENTO". Any other value leaves both groups disabled. Two
''' radio handlers switch between filtering by product categories and entering a single item code,
''' and they clear every filter on each switch.
''' </summary>
Public Class frmTORROREXInvRelatorios

    Public Opcao As String = ""
    Public CaixaEntrada As String = ""

    Private Sub frmTORROREXInvRelatorios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        optGeral.Checked = True
        ' Setting Checked raises no event when optGeral is already checked, so the handler is
        ' called directly to reset filters and enable state.
        optGeral_CheckedChanged(optGeral, e)

        grpPosicao.Enabled = False
        grpMovimento.Enabled = False

        If Opcao = "POSICAO" Then
            grpPosicao.Enabled = True
        ElseIf Opcao = "MOVIMENTO" Then
            grpMovimento.Enabled = True
        End If

        With cmbTipoMovimento.Items
            .Clear()
            .Add("<todos>")
            .Add("Produtos Corretos p/ H010")
            .Add("Produtos com Qtde Atual Negativo")
            .Add("Produtos com Saldo Atual Negativo")
            .Add("Produtos Sem Entrada")
            .Add("Produtos Sem Saidas")
            .Add("Produtos Sem Saldo Anterior")
            .Add("Produtos com Qtde Zero e Valor diferente de Zero")
            .Add("Produtos com Valor Zero e Qtde diferente de Zero")
        End With
        cmbTipoMovimento.SelectedIndex = 0


    End Sub

    Private Sub optGeral_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optGeral.CheckedChanged
        ' This runs for both the newly checked and the unchecked button, so filters are cleared
        ' whichever way the choice changes.
        cmbDepartamento.SelectedIndex = -1
        cmbSetor.SelectedIndex = -1
        cmbGrupo.SelectedIndex = -1
        cmbFamilia.SelectedIndex = -1
        txtCOD_ITEM.Text = ""
        txtDescricao.Text = ""
        If optGeral.Checked Then
            grpFiltrosProdutos.Enabled = True
            txtCOD_ITEM.Enabled = False
        End If
    End Sub

    Private Sub optEspecifico_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optEspecifico.CheckedChanged
        cmbDepartamento.SelectedIndex = -1
        cmbSetor.SelectedIndex = -1
        cmbGrupo.SelectedIndex = -1
        cmbFamilia.SelectedIndex = -1
        txtCOD_ITEM.Text = ""
        txtDescricao.Text = ""
        If optEspecifico.Checked Then
            grpFiltrosProdutos.Enabled = False
            txtCOD_ITEM.Enabled = True
        End If
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

End Class
