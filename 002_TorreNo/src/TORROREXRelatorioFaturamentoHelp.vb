''' <summary>
''' Ajuda do Relatório de Faturamento (frmRelatorioFaturamento, botão Help): descreve o que a
''' tela pede e o que ela confere antes de montar o demonstrativo.
''' </summary>
Public Class TORROREXRelatorioFaturamentoHelp
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtAjuda As System.Windows.Forms.TextBox
    Friend WithEvents btnFechar As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.txtAjuda = New System.Windows.Forms.TextBox()
        Me.btnFechar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtAjuda
        '
        Me.txtAjuda.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAjuda.Location = New System.Drawing.Point(12, 12)
        Me.txtAjuda.Multiline = True
        Me.txtAjuda.Name = "txtAjuda"
        Me.txtAjuda.ReadOnly = True
        Me.txtAjuda.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAjuda.Size = New System.Drawing.Size(510, 220)
        Me.txtAjuda.TabIndex = 0
        Me.txtAjuda.Text = "Demonstrativo de Faturamento" & vbCrLf & vbCrLf &
            "- Período ( De ) e Período ( Até ): são usados o mês e o ano. O período vai do primeiro dia do mês inicial ao último dia do mês final e não pode passar de 12 meses; a data final não pode ser anterior à inicial." & vbCrLf & vbCrLf &
            "- Usuário Contabilista: obrigatório. Nome, CRC e CPF do usuário escolhido saem impressos no demonstrativo." & vbCrLf & vbCrLf &
            "- Somar valores de filiais na Matriz: só fica disponível na matriz (0001) e soma as caixas de entrada de mesmo CNPJ base." & vbCrLf & vbCrLf &
            "- Processar: monta o demonstrativo mês a mês com a receita de vendas, os serviços e o faturamento."
        '
        'btnFechar
        '
        Me.btnFechar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFechar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnFechar.Location = New System.Drawing.Point(447, 242)
        Me.btnFechar.Name = "btnFechar"
        Me.btnFechar.Size = New System.Drawing.Size(75, 23)
        Me.btnFechar.TabIndex = 1
        Me.btnFechar.Text = "Fechar"
        '
        'TORROREXRelatorioFaturamentoHelp
        '
        Me.AcceptButton = Me.btnFechar
        Me.CancelButton = Me.btnFechar
        Me.ClientSize = New System.Drawing.Size(534, 277)
        Me.Controls.Add(Me.txtAjuda)
        Me.Controls.Add(Me.btnFechar)
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.Name = "TORROREXRelatorioFaturamentoHelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Help - Relatorio de Faturamento"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
