Imports System.Drawing.Printing

Imports TORROREXFuncoes
Imports System.Web.UI

Partial Public Class frmCAT42IxsaLor
    Inherits System.Windows.Forms.Form

#Region " Form Eventos "

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        cmbModelo.Items.Clear()
        cmbModelo.Items.Add("<todos>")
        cmbModelo.Items.Add("NFE")
        cmbModelo.Items.Add("SAT")
        cmbModelo.Items.Add("NFC")
        cmbModelo.SelectedIndex = 0

        LimpaTela()

        ' The name is built from CaixaEntrada, so "X" would give CAT42_X_LOG.TXT.
        NomeArquivoLOG = "CAT42_" & CaixaEntrada & "_LOG.TXT"

    End Sub


#End Region

End Class
