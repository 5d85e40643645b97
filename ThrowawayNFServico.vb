Namespace Global.TORROREXFuncoes
Public Class frmNFServico
 Inherits System.Windows.Forms.Form
 Public CaixaEntrada, ConnectionStringSPED, MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, MySettingsPermNotaServico, TSPED, NomeCaixaEntrada As String
 Public BaseSPED As Boolean
 Public DataGridView1 As New System.Windows.Forms.DataGridView
 Public Sub ImportaViewConsinco()
 End Sub
End Class
End Namespace
