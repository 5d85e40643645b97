' Moves CFOP codes between two list views. lstCxNao holds codes that can be added and lstCxSim
' holds codes that can be removed. The add buttons send each chosen code to F.SalvarCFOP_FECP with
' "I", and the delete buttons send it with "D", making one call per code. After each batch,
' btnRefreshPermissao rebuilds both lists through F.PopularListViewCFOPSAutorizados_FECP using the
' txtFiltro text. It also runs on load and on every filter change.
Imports RaldaTor.TORROREXMonitorCFOP

Public Class frmRFDFECP_CFOP

    Dim F As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Public TipoES As String = "E"

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAddCFOP.Click
        For i As Integer = 0 To lstCxNao.SelectedItems.Count - 1
            'O Parametro 2 será I -> INSERT
            'o parametro 3 é o CFOP
            F.SalvarCFOP_FECP(Diversos.ConnectionStringDB, "I", lstCxNao.SelectedItems(i).Text.Trim())
        Next
        ' Refresh runs only after the loop, because rebuilding the lists inside it would change
        ' SelectedItems while it is still being indexed.
        btnRefreshPermissao(sender, e)
    End Sub
    Private Sub btnAddALL_Click(sender As Object, e As EventArgs) Handles btnAddALLCFOP.Click
        For i As Integer = 0 To lstCxNao.Items.Count - 1
            'O Parametro 2 será I -> INSERT
            'o parametro 3 é o CFOP
            F.SalvarCFOP_FECP(Diversos.ConnectionStringDB, "I", lstCxNao.Items(i).Text.Trim())
        Next
        btnRefreshPermissao(sender, e)
    End Sub
    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDelCFOP.Click
        For i As Integer = 0 To lstCxSim.SelectedItems.Count - 1
            'O Parametro 2 será D -> DELETE
            'o parametro 3 é o CFOP
            F.SalvarCFOP_FECP(Diversos.ConnectionStringDB, "D", lstCxSim.SelectedItems(i).Text.Trim())
        Next
        btnRefreshPermissao(sender, e)
    End Sub
    Private Sub btnDelALL_Click(sender As Object, e As EventArgs) Handles btnDelALLCFOP.Click
        For i As Integer = 0 To lstCxSim.Items.Count - 1
            'O Parametro 2 será D -> DELETE
            'o parametro 3 é o CFOP
            F.SalvarCFOP_FECP(Diversos.ConnectionStringDB, "D", lstCxSim.Items(i).Text.Trim())
        Next
        btnRefreshPermissao(sender, e)
    End Sub

    ''' <summary>
    ''' Despite its name, this is not wired to any button, and sender and e are ignored.
    ''' </summary>
    Private Sub btnRefreshPermissao(sender As Object, e As EventArgs)
        F.PopularListViewCFOPSAutorizados_FECP(lstCxSim, lstCxNao, txtFiltro.Text, Diversos.ConnectionStringDB)
    End Sub

    Private Sub frmTORROREXExclusaoICMSPISCOFOFINS_CFOP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btnRefreshPermissao(sender, e)
    End Sub

    ''' <summary>
    ''' Wired to TextChanged, so each keystroke repopulates both lists.
    ''' </summary>
    Private Sub txtFiltro_Validating(sender As Object, e As EventArgs) Handles txtFiltro.TextChanged
        btnRefreshPermissao(sender, e)
    End Sub
End Class
