''' <summary>
''' Help window of frmCalculoFEEF (btnHelp): tells how the two kinds of calculation of the screen
''' work.
''' </summary>
Public Class RFDGadgetCalculoFEEFHelp
    Inherits System.Windows.Forms.Form

    Private WithEvents txtAjuda As System.Windows.Forms.TextBox

    Public Sub New()
        txtAjuda = New System.Windows.Forms.TextBox
        txtAjuda.Multiline = True
        txtAjuda.ReadOnly = True
        txtAjuda.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        txtAjuda.Dock = System.Windows.Forms.DockStyle.Fill
        txtAjuda.Text = "Cálculo do FEEF" & vbCrLf & vbCrLf &
            "Mensal: o FEEF da competência escolhida é calculado para a caixa de entrada e mostrado por linha; o total é a soma da coluna do FEEF." & vbCrLf & vbCrLf &
            "Trimestral: são mostrados o trimestre anterior, o trimestre atual e o FEEF do trimestre atual; os valores dos trimestres podem ser corrigidos na grade e os totais são refeitos a cada alteração." & vbCrLf & vbCrLf &
            "Um cálculo já salvo da competência é recuperado; o botão Calcular o refaz."
        Me.Controls.Add(txtAjuda)
        Me.Text = "Ajuda - Cálculo do FEEF"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ClientSize = New System.Drawing.Size(480, 260)
    End Sub

End Class
