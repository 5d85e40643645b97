''' <summary>
''' Lists, adds, edits and deletes the observation codes of the fiscal entries (register 0460,
''' TabelaObservacoes) through TORROREXFuncoes.TORROREXObservacoes. Acao tracks insert ("I")
''' versus edit ("A"); the historic database allows no changes.
''' </summary>
Public Class frmObservacoes
    Public CaixaEntrada As String = ""
    Public ConnectionStringSPED As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsEstaServidorHistorico As String = ""
    Public Acao As String = ""

    Private Sub frmObservacoes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gp.Enabled = False
        btnRefresh_Click(Nothing, Nothing)
    End Sub

    Private Function Observacoes() As TORROREXFuncoes.TORROREXObservacoes
        Return New TORROREXFuncoes.TORROREXObservacoes(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
    End Function

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Acao = "I"
        gp.Enabled = True
        LimpaTela()
        txtCOD_OBS.Enabled = True
        txtCOD_OBS.Focus()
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
        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim Tabela As TORROREXFuncoes.TORROREXObservacoes = Observacoes()
        If Acao = "I" Then
            If Tabela.SelectRegistro(txtCOD_OBS.Text.Trim) IsNot Nothing Then
                MsgBox("Código de Observação Já Cadastrado!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
            If Not Tabela.IncluirRegistro(txtCOD_OBS.Text.Trim, txtTXT.Text.Trim) Then MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf Acao = "A" Then
            If Not Tabela.AlterarRegistro(txtCOD_OBS.Text.Trim, txtTXT.Text.Trim) Then MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        End If
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If
        If Not Observacoes().ExcluirRegistro(txtCOD_OBS.Text.Trim) Then MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LimpaTela()
        gp.Enabled = False
        dtg.DataSource = Nothing
        If ConnectionStringSPED.Trim.Length = 0 And MySettingsConnectionStringCENTRALIZADOR.Trim.Length = 0 Then Exit Sub
        Observacoes().PopulaGrid(dtg)
    End Sub

    Private Sub dtg_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellEnter
        If e.RowIndex < 0 Then Exit Sub
        Acao = "A"
        gp.Enabled = True
        txtCOD_OBS.Text = dtg.Rows(e.RowIndex).Cells("COD_OBS").Value.ToString.Trim
        txtTXT.Text = dtg.Rows(e.RowIndex).Cells("TXT").Value.ToString.Trim
        ' The code is the key and can not change once an entry is loaded.
        txtCOD_OBS.Enabled = False
        btnExcluir.Enabled = True
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>The first rule the panel breaks, as the message to show, or "" when it may be saved.</summary>
    Private Function Consistencias() As String
        If txtCOD_OBS.Text.Trim.Length = 0 Then Return "Informe o Código da Observação!"
        If txtTXT.Text.Trim.Length = 0 Then Return "Informe a Descrição da Observação!"
        Return ""
    End Function

    Private Sub LimpaTela()
        txtCOD_OBS.Text = ""
        txtTXT.Text = ""
        btnExcluir.Enabled = False
        btnSalvar.Enabled = True
    End Sub
End Class
