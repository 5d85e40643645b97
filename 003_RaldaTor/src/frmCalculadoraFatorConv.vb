''' <summary>
''' The stock conversion factor of an item of the validation monitor (frmRFDMonitorValidacaoNova,
''' a double click on its FatorConvEstoque cell): shows the grid's factor (FatorConvGrid) and the
''' item's quantity (QtdeProduto), takes the same quantity in the stock unit and gives back in
''' FatorConvCalc that quantity divided by QtdeProduto; zero when cancelled or left empty, so the
''' caller keeps the old factor.
''' </summary>
Public Class frmCalculadoraFatorConv
    Inherits System.Windows.Forms.Form

    Public FatorConvGrid As Decimal = 0
    Public QtdeProduto As Decimal = 0
    Public FatorConvCalc As Decimal = 0

    Friend WithEvents lblFatorConvGrid As Label
    Friend WithEvents lblQtdeProduto As Label
    Friend WithEvents txtQtdeEstoque As TextBox
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancelar As Button

    Public Sub New()
        lblFatorConvGrid = New Label With {.Name = "lblFatorConvGrid", .AutoSize = True, .Location = New Point(12, 12)}
        lblQtdeProduto = New Label With {.Name = "lblQtdeProduto", .AutoSize = True, .Location = New Point(12, 36)}
        Dim lblQtdeEstoque As New Label With {.AutoSize = True, .Location = New Point(12, 63), .Text = "Qtde na Unidade de Estoque:"}
        txtQtdeEstoque = New TextBox With {.Name = "txtQtdeEstoque", .Location = New Point(180, 60), .Size = New Size(110, 20)}
        btnOK = New Button With {.Name = "btnOK", .Text = "OK", .Location = New Point(134, 95), .DialogResult = DialogResult.OK}
        btnCancelar = New Button With {.Name = "btnCancelar", .Text = "Cancelar", .Location = New Point(215, 95), .DialogResult = DialogResult.Cancel}
        Controls.AddRange(New Control() {lblFatorConvGrid, lblQtdeProduto, lblQtdeEstoque, txtQtdeEstoque, btnOK, btnCancelar})
        AcceptButton = btnOK
        CancelButton = btnCancelar
        ClientSize = New Size(304, 130)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        Text = "Calculadora do Fator de Conversão"
    End Sub

    Private Sub frmCalculadoraFatorConv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblFatorConvGrid.Text = "Fator de Conversão Atual: " & FatorConvGrid
        lblQtdeProduto.Text = "Qtde do Item na Nota: " & QtdeProduto
    End Sub

    Private Sub frmCalculadoraFatorConv_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        FatorConvCalc = 0
        If DialogResult = DialogResult.OK And IsNumeric(txtQtdeEstoque.Text) And QtdeProduto <> 0 Then FatorConvCalc = CDec(txtQtdeEstoque.Text) / QtdeProduto
    End Sub

End Class
