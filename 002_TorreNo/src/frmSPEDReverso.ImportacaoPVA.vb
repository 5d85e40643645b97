' Adds to frmSPEDReverso an event handler that ignores its sender and arguments and just calls
' Importar_PVA.
Imports TORROREXFuncoes.clsBanco
Imports TORROREXFuncoes.clsStrings

Partial Public Class frmSPEDReverso
    Inherits System.Windows.Forms.Form

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Importar_PVA()
    End Sub

End Class
