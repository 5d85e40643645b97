''' <summary>
''' A help window of one option of the inbox registration (frm02): the option and what it does,
''' in a read-only text.
''' </summary>
Public Class frmAjudaOpcao
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtAjuda As TextBox
    Friend WithEvents btnOK As Button

    Public Sub New(ByVal Titulo As String, ByVal Texto As String)
        txtAjuda = New TextBox With {.Name = "txtAjuda", .Multiline = True, .ReadOnly = True, .Dock = DockStyle.Fill,
            .ScrollBars = ScrollBars.Vertical, .Text = Texto}
        btnOK = New Button With {.Name = "btnOK", .Text = "OK", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
        Controls.Add(txtAjuda)
        Controls.Add(btnOK)
        AcceptButton = btnOK
        Text = Titulo
        ClientSize = New Size(480, 220)
        StartPosition = FormStartPosition.CenterParent
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
    End Sub
End Class

''' <summary>Help of the special ICMS regime group (gpRegimeEspecialICMS).</summary>
Public Class FlagRegimeICMS_Help
    Inherits frmAjudaOpcao
    Public Sub New()
        MyBase.New("Ajuda - Regime Especial ICMS",
                   "Regra Regime Especial: marque ""Regime ICMS"" quando a Caixa de Entrada apura o ICMS pelo regime especial " &
                   "(débitos de 3,20% ou 3,69%; 4,00% onde a UF o prevê), e ""Com Regra De/Para"" quando o regime vale com as " &
                   "regras de conversão De/Para. ""Possui Regime Especial ICMS (4,50%, 4,70% ou 5,50%)"" marca o segundo regime, " &
                   "cuja alíquota sai nos Relatórios Auxiliares de Faturamento.")
    End Sub
End Class

''' <summary>Help of chkAssumir70_PisCofins_ProdutorRural.</summary>
Public Class chkAssumir70_PisCofins_ProdutorRural_Help
    Inherits frmAjudaOpcao
    Public Sub New()
        MyBase.New("Ajuda - CST 70 PIS/COFINS Produtor Rural",
                   "Assumir CST 70 para PIS/COFINS nas notas de Produtor Rural: os itens dessas notas cujos produtos são " &
                   "tributados no Cadastro de Produtos entram com o CST 70 de PIS/COFINS.")
    End Sub
End Class

''' <summary>Help of chkAssumirCNPJPLU.</summary>
Public Class chkAssumirCNPJPLU_Help
    Inherits frmAjudaOpcao
    Public Sub New()
        MyBase.New("Ajuda - Assumir CNPJ+PLU",
                   "Assumir CNPJ+PLU como Código do Produto: libera, na importação do movimento (Turbo SPED), a opção que " &
                   "assume o CNPJ do emitente mais o PLU do item como código do produto.")
    End Sub
End Class
