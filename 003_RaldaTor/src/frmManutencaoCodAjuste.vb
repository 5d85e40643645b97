''' <summary>
''' Lists, adds, edits and deletes the adjustment codes of one state through ManutencaoCodAjuste.
''' Registro picks the register the codes serve: "C197" (10-character codes) or "E111" (E111/E220,
''' 8-character codes), as ManutencaoCodAjuste.PopulaGrid filters them. Acao tracks insert ("I")
''' versus edit ("A").
''' </summary>
Public Class frmManutencaoCodAjuste
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsEstaServidorHistorico As String = ""
    Public Registro As String = "E111"
    Public Acao As String = ""
    Private CodigoAjuste As String = ""

    Private Sub frmManutencaoCodAjuste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gp.Enabled = False
        txtCOD_AJ_APUR.MaxLength = TamanhoDoCodigo()
        If MySettingsConnectionStringCENTRALIZADOR.Trim.Length = 0 Then Exit Sub
        RegistroDaTela().Traz_UFs(cmbUF)
    End Sub

    Private Sub cmbUF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUF.SelectedIndexChanged
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Acao = "I"
        CodigoAjuste = ""
        LimpaTela()
        gp.Enabled = True
        txtCOD_AJ_APUR.Text = cmbUF.Text.Trim
        txtCOD_AJ_APUR.Focus()
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Dim Mensagem As String = Consistencias()
        If Mensagem.Length <> 0 Then
            MsgBox(Mensagem, MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim CurrCodAjuste As ManutencaoCodAjuste = RegistroDaTela()
        If Acao = "I" Then
            If Not CurrCodAjuste.SalvarManutCodAjuste Then MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf Acao = "A" Then
            If Not CurrCodAjuste.AtualizarManutCodAjuste Then MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        End If
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        If Not RegistroDaTela().ExcluirRegistro Then MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Acao = ""
        CodigoAjuste = ""
        LimpaTela()
        gp.Enabled = False
        dtg.DataSource = Nothing
        If MySettingsConnectionStringCENTRALIZADOR.Trim.Length = 0 Then Exit Sub
        RegistroDaTela().PopulaGrid(dtg, cmbUF.Text.Trim, Registro)
    End Sub

    Private Sub dtg_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellEnter
        If e.RowIndex < 0 Then Exit Sub
        Dim CurrCodAjuste As New ManutencaoCodAjuste(MySettingsConnectionStringCENTRALIZADOR)
        CurrCodAjuste.CodigoAjuste = dtg.Rows(e.RowIndex).Cells("CodigoAjuste").Value.ToString.Trim
        If CurrCodAjuste.SelectItem().Length = 0 Then Exit Sub

        Acao = "A"
        CodigoAjuste = CurrCodAjuste.CodigoAjuste
        gp.Enabled = True
        MostraRegistro(CurrCodAjuste)
        btnExcluir.Enabled = True
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>The code the panel shows, on the connection the menu handed over.</summary>
    Private Function RegistroDaTela() As ManutencaoCodAjuste
        Return PreencheRegistro(New ManutencaoCodAjuste(MySettingsConnectionStringCENTRALIZADOR))
    End Function

    ''' <summary>Copies the panel, the code loaded from the grid and the state picked into the entry.</summary>
    Private Function PreencheRegistro(ByVal CurrCodAjuste As ManutencaoCodAjuste) As ManutencaoCodAjuste
        CurrCodAjuste.CodigoAjuste = CodigoAjuste
        CurrCodAjuste.UF = cmbUF.Text.Trim
        CurrCodAjuste.COD_AJ_APUR = txtCOD_AJ_APUR.Text.Trim.ToUpper
        CurrCodAjuste.DescricaoPropria = txtDescricaoPropria.Text.Trim
        CurrCodAjuste.DESCRI_COMPL_AJ = txtDESCR_COMPL_AJ.Text.Trim
        CurrCodAjuste.Observacoes = txtObservacao.Text.Trim
        CurrCodAjuste.FundamentacaoLegalParaGIA = txtFundamentacaoLegalParaGIA.Text.Trim
        Return CurrCodAjuste
    End Function

    Private Sub MostraRegistro(ByVal CurrCodAjuste As ManutencaoCodAjuste)
        txtCOD_AJ_APUR.Text = CurrCodAjuste.COD_AJ_APUR
        txtDescricaoPropria.Text = CurrCodAjuste.DescricaoPropria
        txtDESCR_COMPL_AJ.Text = CurrCodAjuste.DESCRI_COMPL_AJ
        txtObservacao.Text = CurrCodAjuste.Observacoes
        txtFundamentacaoLegalParaGIA.Text = CurrCodAjuste.FundamentacaoLegalParaGIA
    End Sub

    ''' <summary>8 characters for E111/E220, 10 for C197 (the lengths PopulaGrid lists).</summary>
    Private Function TamanhoDoCodigo() As Integer
        If Registro = "C197" Then Return 10
        Return 8
    End Function

    ''' <summary>
    ''' The first rule the panel breaks, as the message to show, or "" when it may be saved. The grid
    ''' lists only codes of the state picked with the register's length, so a code must have both.
    ''' </summary>
    Private Function Consistencias() As String
        Dim Codigo As String = txtCOD_AJ_APUR.Text.Trim.ToUpper
        If cmbUF.Text.Trim.Length = 0 Then Return "Selecione a UF!"
        If Codigo.Length <> TamanhoDoCodigo() Then Return "O Código de Ajuste do Registro " & Registro & " Deve Ter " & TamanhoDoCodigo() & " Caracteres!"
        If Mid(Codigo, 1, 2) <> cmbUF.Text.Trim.ToUpper Then Return "O Código de Ajuste Deve Começar pela UF " & cmbUF.Text.Trim & "!"
        If txtDescricaoPropria.Text.Trim.Length = 0 Then Return "Informe a Descrição!"
        Return ""
    End Function

    Private Sub LimpaTela()
        txtCOD_AJ_APUR.Text = ""
        txtDescricaoPropria.Text = ""
        txtDESCR_COMPL_AJ.Text = ""
        txtObservacao.Text = ""
        txtFundamentacaoLegalParaGIA.Text = ""
        btnExcluir.Enabled = False
    End Sub
End Class
