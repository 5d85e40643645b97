' Two menu handlers work from the inbox chosen on the toolbar. The product handler checks screen
' permission, inbox selection and the inbox's product contract. It then copies settings and form
' state such as PRD, TSPED and CaixaEntradaSelecionada into a product dialog and shows it modally.
' The group handler clears the inbox parameters and refills the inbox combo for the chosen
' economic group. When the "<filtrar>" entry is chosen, it narrows the list kept in the combo's
' Tag with a typed regex.
Imports System.Text.RegularExpressions

Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

    Private Sub mnuCadastroProdutos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCadastroProdutos.Click
        ' If the permission lookup throws, its message is shown and the dialog is not opened, the
        ' same as a denied screen.
        Try
            'INICIO - VERIFICA PERMISSAO USUARIO
            Dim objSeguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Not objSeguranca.TelaAutorizada(My.Settings.ConnectionStringDB2, sender, My.Settings.PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
            'FIM - VERIFICA PERMISSAO USUARIO
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        ' Or evaluates both sides. The placeholder text stands for all permitted inboxes, so it is
        ' rejected just like having no selection.
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
        ElseIf CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
        Else

            ' A blocked inbox exits here without any message of its own.
            If CaixaEntradaBloqueada Then Exit Sub

            ' Access is refused only when PRD is "N" and TSPED is not "S". For example, PRD "N"
            ' with TSPED "S" still opens the dialog.
            If PRD = "N" And TSPED <> "S" Then
                MsgBox("Esta Caixa de Entrada Não Possui Permissão/Contrato para Executar Operações ou Funcionalidades com Cadastro/Cesta de Produtos!", MsgBoxStyle.Critical, "MENSAGEM")
                Exit Sub
            End If

            ' The dialog receives all its connection strings, permissions and flags through
            ' properties, so each one must be assigned before ShowDialog.
            Dim frmProduto As New TORROREXFuncoes.frmProduto
            frmProduto.MySettingsDigitarProdutoRelacionado = My.Settings.DigitarProdutoRelacionado
            frmProduto.MySettingsPermSincronizacaoCad = My.Settings.PermSincronizacaoCad
            frmProduto.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
            frmProduto.MySettingsIDCentralizador = My.Settings.IDCentralizador
            frmProduto.MySettingsNomeCentralizador = My.Settings.NomeCentralizador
            frmProduto.MySettingsConnectionStringMYGASGER = My.Settings.ConnectionStringDB2
            frmProduto.MySettingsConnectionStringCENTRALIZADOR = My.Settings.ConnectionStringDB
            frmProduto.MySettingsPermCadastroProdutos = My.Settings.PermCadastroProdutos
            frmProduto.ConnectionStringSPED = Me.ConnectionStringSPED
            frmProduto.NomeDatabaseSPED = Me.NomeDatabaseSPED
            frmProduto.PRD = PRD
            frmProduto.INTE = INTE
            frmProduto.TSPED = TSPED
            frmProduto.INV = INV
            frmProduto.WSProducaoPRD = WSProducaoPRD
            frmProduto.MySettingsPerfilUsuario = My.Settings.PerfilUsuario
            frmProduto.EstaServidorHistorico = My.Settings.EstaServidorHistorico
            frmProduto.MySettingsValidaNCM = My.Settings.ValidaNCM
            ' This value is overwritten with "C" further down, so "C" is what the dialog has when
            ' it opens.
            frmProduto.TelaOrigemNaoMenu = "M"
            frmProduto.MySettingsClassificarSolicitacao = My.Settings.ClassificarSolicitacao
            frmProduto.MySettingsAtenderSolicitacao = My.Settings.AtenderSolicitacao
            frmProduto.MySettingsCriarProdutosCAT = My.Settings.CriarProdutosCAT
            frmProduto.Centralizador = My.Settings.IDCentralizador
            frmProduto.Text = frmProduto.Text & " -    (" & Me.CaixaEntradaSelecionada & ")"
            frmProduto.CaixaEntrada = Me.CaixaEntradaSelecionada
            Dim objCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)
            objCaixaEntrada.Identificacao = frmProduto.CaixaEntrada
            ' If the inbox record cannot be loaded, the unshown dialog is disposed and nothing
            ' opens.
            If Not objCaixaEntrada.SelectRegistro Then
                frmProduto.Dispose()
                Exit Sub
            End If

            frmProduto.IndAtiv = objCaixaEntrada.IndAtiv
            frmProduto.NomeCaixaEntrada = objCaixaEntrada.Nome
            frmProduto.TelaOrigemNaoMenu = "C"
            ' The Boolean from the inbox record is turned into the "S"/"N" text the dialog
            ' expects.
            frmProduto.RelacionarProdutosNaoCadastrados = IIf(objCaixaEntrada.RelacionarProdutosNaoCadastrados, "S", "N")
            frmProduto.CaixaEntradaUF = objCaixaEntrada.UF

            Me.Cursor = Cursors.WaitCursor
            ' DoEvents lets the wait cursor repaint before the modal dialog blocks. The cursor is
            ' set back to default only after the dialog closes.
            Application.DoEvents()
            frmProduto.ShowDialog()
            frmProduto.Dispose()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub cmbGrupoEconomico_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGrupoEconomico.SelectedIndexChanged
        LimpaParametrosCaixaEntrada()
        Dim objCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)
        ' Val yields 0 for "0", an empty string or non-numeric text. Only a nonzero numeric
        ' AdminUser uses the second populate method.
        If Val(My.Settings.AdminUser) = 0 Then
            objCaixaEntrada.PopulaComboCaixaEntrada(cmbCaixaEntrada, cmbGrupoEconomico.Text, My.Settings.UsuarioLogin, False, My.Settings.AdminUser, My.Settings.CaixasEntradasRestritas, My.Settings.EstaServidorHistorico)
        Else
            objCaixaEntrada.PopulaComboCaixaEntrada2(cmbCaixaEntrada, cmbGrupoEconomico.Text, My.Settings.UsuarioLogin, False, My.Settings.AdminUser, My.Settings.CaixasEntradasRestritas, My.Settings.EstaServidorHistorico)
        End If
        ' The refilled combo starts with no selection, so the product handler asks for a specific
        ' inbox until one is picked.
        cmbCaixaEntrada.SelectedIndex = -1
        cmbCaixaEntrada.Text = ""

        If (cmbGrupoEconomico.Text = "<filtrar>") Then
            Dim TextoDigitado As String = InputBox("Digite Texto:", "FILTRAR CAIXAS DE ENTRADA")
            ' InputBox returns an empty string on Cancel, so cancelling leaves the refilled list
            ' unfiltered.
            If TextoDigitado.Trim.Length = 0 Then Exit Sub

            ' The typed text is a regex pattern. Characters like "." or "(" act as syntax, and
            ' an invalid pattern is reported and leaves the list unfiltered.
            Dim PadraoProcurar As Regex
            Try
                PadraoProcurar = New Regex(TextoDigitado, RegexOptions.IgnoreCase)
            Catch ex As ArgumentException
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End Try
            Dim Lista As New List(Of String)
            ' The empty list created above is replaced by the full inbox list kept in the Tag.
            ' Filtering from it means each new pattern searches every inbox, not just the items
            ' currently shown.
            Lista = CType(Me.cmbCaixaEntrada.Tag, List(Of String))
            Me.cmbCaixaEntrada.Items.Clear()

            For Each itemCaixaEntrada As String In Lista
                Dim match As Match = PadraoProcurar.Match(itemCaixaEntrada)
                ' An empty match counts as no match. With pattern "x*", "abc" matches only the
                ' empty string at position 0 and is dropped, while "xa" matches "x" and is kept.
                If match.Value <> "" Then
                    Me.cmbCaixaEntrada.Items.Add(itemCaixaEntrada)
                End If
            Next
        End If

        ' When the group or filter leaves exactly one inbox, it is selected automatically.
        If cmbCaixaEntrada.Items.Count = 1 Then
            cmbCaixaEntrada.SelectedIndex = 0
        End If
    End Sub

End Class
