''' <summary>
''' Help of frmTORROREXInvGestao for one criterion of the stock value: Opcao "CMP" (average cost
''' of purchases), "MEDIA" (average sale unit value less markup) or "ULTIMO" (last sale unit value
''' less markup).
''' </summary>
Public Class frmTORROREXInvHelp
    Inherits Form

    Public Opcao As String = ""

    Friend WithEvents txtAjuda As New TextBox
    Friend WithEvents btnFechar As New Button

    Public Sub New()
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Size = New Size(560, 300)
        Me.MinimizeBox = False
        Me.MaximizeBox = False

        txtAjuda.Multiline = True
        txtAjuda.ReadOnly = True
        txtAjuda.ScrollBars = ScrollBars.Vertical
        txtAjuda.Dock = DockStyle.Fill

        btnFechar.Text = "Fechar"
        btnFechar.Dock = DockStyle.Bottom
        Me.CancelButton = btnFechar

        Me.Controls.Add(txtAjuda)
        Me.Controls.Add(btnFechar)
    End Sub

    ''' <summary>The help text of each criterion.</summary>
    Public Shared Function TextoAjuda(ByVal Opcao As String) As String
        Select Case Opcao
            Case "CMP"
                Return "Custo Médio das Compras (CMP)" & vbCrLf & vbCrLf &
                       "O valor unitário de cada produto é o valor total das entradas do período dividido pela quantidade " &
                       "total das entradas. O valor do estoque é a quantidade em estoque vezes esse valor unitário. " &
                       "Não se aplica markup."
            Case "MEDIA"
                Return "Média do Valor Unitário de Venda no Período" & vbCrLf & vbCrLf &
                       "O valor unitário de cada produto é a média dos valores unitários das saídas do período, " &
                       "subtraindo o markup (geral, ou o do sub-grupo do produto, com o default para produtos não classificados)."
            Case "ULTIMO"
                Return "Último Valor Unitário de Venda no Período" & vbCrLf & vbCrLf &
                       "O valor unitário de cada produto é o valor unitário da última saída do período, " &
                       "subtraindo o markup (geral, ou o do sub-grupo do produto, com o default para produtos não classificados)."
        End Select
        Return ""
    End Function

    Private Sub frmTORROREXInvHelp_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = "(INV) - Ajuda: Critério para Determinação do Valor do Estoque"
        txtAjuda.Text = TextoAjuda(Opcao)
    End Sub

    Private Sub btnFechar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFechar.Click
        Me.Close()
    End Sub

End Class
