Imports TORROREXFuncoes

Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Output-side counterpart of the CFOP x item-type review, with the same inbox checks and the
    ''' same data passed.
    ''' </summary>
    Private Sub mnuIntervencaoCFOPTipoItemSaida_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuIntervencaoCFOPTipoItemSaida.Click
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada Then
            Exit Sub
        End If

        Dim objCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        objCaixaEntrada.Identificacao = Me.CaixaEntradaSelecionada
        If Not objCaixaEntrada.SelectRegistro Then
            Exit Sub
        End If

        Dim objfrmTORROREXIntervencaoCFOPTipoItemSaida As New TORROREXIntervencaoCFOPTipoItemSaida

        objfrmTORROREXIntervencaoCFOPTipoItemSaida.Text = "TORROREXIntervenção CFOP x TipoItem Cadastro (Saídas)"
        objfrmTORROREXIntervencaoCFOPTipoItemSaida.CaixaEntrada = Me.CaixaEntradaSelecionada
        objfrmTORROREXIntervencaoCFOPTipoItemSaida.MySettingsConnectionStringSPED = ConnectionStringSPED
        objfrmTORROREXIntervencaoCFOPTipoItemSaida.IndAtiv = objCaixaEntrada.IndAtiv

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        objfrmTORROREXIntervencaoCFOPTipoItemSaida.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the Simples Nacional settings. Only screen permission is checked, and no inbox needs
    ''' to be selected.
    ''' </summary>
    Private Sub mnuParametrosSN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuParametrosSN.Click
        Try
            Dim Seguranca As New Seguranca(My.Settings.UsuarioLogin)

            If Not Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try


        Dim frm As New frmConfigSimplesNacional

        frm.ShowDialog()
    End Sub





End Class
