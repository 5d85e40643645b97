''' <summary>
''' Help window of the CPRB screens (frmP100, RFDP100Nova): what each numbered field of register
''' P100 holds and how base and contribution are worked out.
''' </summary>
Public Class RFDP100Help
    Inherits Form

    Friend WithEvents txtAjuda As New TextBox
    Friend WithEvents btnFechar As New Button

    Public Sub New()
        Me.Text = "Ajuda - Contribuição Previdenciária Sobre a Receita Bruta (P100)"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Size = New Size(620, 420)
        Me.MinimizeBox = False
        Me.MaximizeBox = False

        txtAjuda.Multiline = True
        txtAjuda.ReadOnly = True
        txtAjuda.ScrollBars = ScrollBars.Vertical
        txtAjuda.Dock = DockStyle.Fill
        txtAjuda.Text = TextoAjuda()

        btnFechar.Text = "Fechar"
        btnFechar.Dock = DockStyle.Bottom
        Me.CancelButton = btnFechar

        Me.Controls.Add(txtAjuda)
        Me.Controls.Add(btnFechar)
    End Sub

    ''' <summary>The help text, one line per field of the register.</summary>
    Public Shared Function TextoAjuda() As String
        Return String.Join(vbCrLf, {
            "Registro P100 - Contribuição Previdenciária Sobre a Receita Bruta",
            "",
            "04 - Valor da receita bruta total do estabelecimento no período.",
            "06 - Valor da receita bruta do estabelecimento na atividade econômica escolhida.",
            "07 - Valor das exclusões da receita bruta da atividade.",
            "08 - Base de cálculo = receita da atividade (06) - exclusões (07).",
            "09 - Alíquota da contribuição (%).",
            "10 - Contribuição apurada = base (08) x alíquota (09) / 100.",
            "",
            "A linha <total> soma todas as atividades da competência e não pode ser excluída.",
            "Calcular reinicia os valores já salvos da competência e consolida o Registro P200.",
            "Excluir remove todo o Bloco P (P100 e P200) da competência.",
            "Só competências abertas podem ser calculadas ou excluídas."})
    End Function

    Private Sub btnFechar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFechar.Click
        Me.Close()
    End Sub

End Class
