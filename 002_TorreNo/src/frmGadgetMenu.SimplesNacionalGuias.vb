' Opens each child window behind a menu or toolbar item as a modal dialog, after a shared sequence
' of guards. Every handler except the attachment query runs the same checks in the same order: the
' screen-permission check for the clicked control, then that one specific inbox is picked in the
' toolbar combo, then that CaixaEntradaSelecionada is non-blank, then that CaixaEntradaBloqueada
' is false. Only after all of these pass is the child form built. It gets its state through
' property assignments copied from this form's inbox fields, the shared Diversos connection
' strings and fiscal year, and My.Settings. ShowDialog then blocks the menu until the child
' closes.
Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the per-CFOP values window for the selected inbox. It passes the SPED, MYGASGER and
    ''' CENTRALIZADOR connection strings, so the child can read all three databases without knowing
    ''' where they come from.
    ''' </summary>
    Private Sub MnuApuracaoICMSDetalhamentoCFOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuApuracaoICMSDetalhamentoCFOP.Click
        Dim Form As frmValoresFiscaisPorCFOP
        Try
            ' The permission check is keyed by sender, the clicked menu item itself, so the same
            ' call serves every handler in this class.
            Dim oSeguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Not oSeguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try
        ' Index -1 means nothing is selected, and the literal text is the "all inboxes" entry.
        ' Either case leaves no single inbox for the child form to work on, so both are rejected.
        ' Because Or does not short-circuit, both sides are always evaluated.
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        ' This is a second guard on the stored code itself. A combo entry can be selected while
        ' CaixaEntradaSelecionada is still blank, and the child forms receive only that code.
        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        ' This exit shows no message here, unlike the guards above it.
        If Me.CaixaEntradaBloqueada Then Exit Sub
        Form = New frmValoresFiscaisPorCFOP
        ' The title repeats the combo text so the user can see which inbox the dialog was opened
        ' for.
        Form.Text = " Valores Fiscais Por CFOP - (" & Me.cmbCaixaEntrada.Text.Trim & ")"
        Form.CaixaEntrada = Me.CaixaEntradaSelecionada
        Form.ConnectionStringSPED = Me.ConnectionStringSPED
        Form.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        Form.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        Form.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        Form.MySettingsExercicioEscolhido = Diversos.ExercicioEscolhido
        Form.TSPED = Me.TSPED
        ' The wait cursor is set first, and DoEvents lets it repaint before the child form's load
        ' work starts. The default cursor is restored only after ShowDialog returns, that is,
        ' after the child closes.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Form.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the billing report window. Unlike the other handlers, it also copies the inbox's name,
    ''' address, district, city, state and state registration into the child form, presumably for a
    ''' report header.
    ''' </summary>
    Private Sub MnuRelatorioFaturamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuRelatorioFaturamento.Click
        Dim Form As frmRelatorioFaturamento
        Try
            Dim oSeguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Not oSeguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try
        ' Same single-inbox guard as the other handlers. The report is rejected while the "all
        ' inboxes" entry is chosen.
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If Me.CaixaEntradaBloqueada Then Exit Sub
        Form = New frmRelatorioFaturamento
        Form.Text = "Relatório de Faturamento -   (" & Me.cmbCaixaEntrada.Text.Trim & ")"
        ' The three connection strings come from different places: the CENTRALIZADOR and MYGASGER
        ' strings from Diversos, and the SPED string from this form.
        Form.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        Form.MySettingsConnectionStringSPED = Me.ConnectionStringSPED
        Form.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        Form.CaixaEntradaNome = Me.CaixaEntradaNome
        Form.CaixaEntradaEndereco = Me.CaixaEntradaEndereco
        Form.CaixaEntradaNumero = Me.CaixaEntradaNumero
        Form.CaixaEntradaBairro = Me.CaixaEntradaBairro
        Form.CaixaEntradaCidade = Me.CaixaEntradaCidade
        Form.CaixaEntradaUF = Me.CaixaEntradaUF
        Form.CaixaEntradaIE = Me.CaixaEntradaIE
        Form.CaixaEntrada = Me.CaixaEntradaSelecionada
        Form.TSPED = Me.TSPED
        Form.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        Form.MySettingsExercicioEscolhido = Diversos.ExercicioEscolhido
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Form.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the state ICMS payment-guide window. It passes only the two Diversos connection
    ''' strings, the inbox, TSPED and the login; no SPED connection string or fiscal year is passed.
    ''' </summary>
    Private Sub mnuGARE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuGARE.Click
        Dim Form As frmGareICMS
        Try
            Dim oSeguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Not oSeguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If Me.CaixaEntradaBloqueada Then Exit Sub
        Form = New frmGareICMS
        ' The title is fixed and, unlike most sibling handlers, does not include the inbox name.
        Form.Text = "GARE ICMS"
        Form.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        Form.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        Form.CaixaEntrada = Me.CaixaEntradaSelecionada
        Form.TSPED = Me.TSPED
        Form.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        Form.ShowDialog()
        ' This is the only handler in the class that disposes its child form after the dialog
        ' closes.
        Form.Dispose()
    End Sub





    ''' <summary>
    ''' Runs only the permission check, with no inbox guards and no properties set. The attachment
    ''' query therefore opens even when no inbox or the "all inboxes" entry is selected.
    ''' </summary>
    Private Sub btnConsultaDeAnexos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultaDeAnexos.Click
        Dim Form As frmConsultaDeAnexos
        Try
            Dim oSeguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Not oSeguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try
        Form = New frmConsultaDeAnexos
        Form.ShowDialog()
    End Sub


    ''' <summary>
    ''' Opens a Simples Nacional calculation window. Beyond the common guards, it requires both the
    ''' tax regime and the activity indicator to be configured for the inbox. The window opened then
    ''' depends on the logged-in user and on the year that user picks.
    ''' </summary>
    Private Sub btnCalculoSimplesNacional_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculoSimplesNacional.Click
        Dim Form1 As frmCalculoSimplesNacional
        Dim Form2 As frmCalculoSimplesNacional2018
        Dim Form3 As frmCalculoSimplesNacional
        Dim AnoAcessoSN As TORROREXAnoAcessoSN
        Try
            Dim oSeguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Not oSeguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If Me.CaixaEntradaBloqueada Then Exit Sub
        ' A blank regime blocks processing before any form is created, so the calculation windows
        ' can rely on the inbox having a regime set.
        If Me.RegimeTributario.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Regime Tributário. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        ' This checks IndAtivSPEDFederal, a different field from the IndAtiv that the FEEF handler
        ' passes on.
        If Me.IndAtivSPEDFederal.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Indicador de Atividade. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        ' Only this one login name gets the year prompt and the choice between the two calculation
        ' forms. Every other user goes to the else branch.
        If Diversos.UsuarioLogin = "usuarioteste1" Then
            AnoAcessoSN = New TORROREXAnoAcessoSN
            ' The period dialog is modal, so its Ano and Mes are read only after the user closes
            ' it.
            AnoAcessoSN.ShowDialog()
            ' CDbl converts the chosen year to a number: "2017" gives 2017 and opens the older
            ' form, while "2018" gives 2018 and opens the 2018 form. CDbl throws on an empty or
            ' non-numeric Ano, and this line lies outside the Try block above.
            If CDbl(AnoAcessoSN.Ano) <= 2017 Then
                Form1 = New frmCalculoSimplesNacional
                Form1.CaixaEntrada = Me.CaixaEntradaSelecionada
                Form1.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
                Form1.Text = "Simples Nacional - (" & Me.cmbCaixaEntrada.Text.Trim & ")"
                Form1.MySettingsUsuarioLogin = Diversos.UsuarioLogin
                ' The chosen year and month are handed to the form, so the calculation opens on
                ' that period instead of the form choosing its own.
                Form1.Ano = AnoAcessoSN.Ano
                Form1.Mes = AnoAcessoSN.Mes
                Form1.ShowDialog()
            Else
                Form2 = New frmCalculoSimplesNacional2018
                Form2.CaixaEntrada = Me.CaixaEntradaSelecionada
                Form2.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
                Form2.Text = "Simples Nacional - (" & Me.cmbCaixaEntrada.Text.Trim & ")"
                Form2.MySettingsUsuarioLogin = Diversos.UsuarioLogin
                ' The 2018 form receives the same set of properties as the older form, so both
                ' branches start from the same inbox, login and period.
                Form2.Ano = AnoAcessoSN.Ano
                Form2.Mes = AnoAcessoSN.Mes
                Form2.ShowDialog()
            End If
        Else
            ' Users other than that single login always get the older form, without a period
            ' prompt. Ano and Mes are not set on it.
            Form3 = New frmCalculoSimplesNacional
            Form3.CaixaEntrada = Me.CaixaEntradaSelecionada
            Form3.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
            Form3.Text = "Simples Nacional - (" & Me.cmbCaixaEntrada.Text.Trim & ")"
            Form3.MySettingsUsuarioLogin = Diversos.UsuarioLogin
            ' Producao is set to "N" only on this path; neither form in the period-prompt branch
            ' sets it.
            Form3.Producao = "N"
            Form3.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Opens the FEEF calculation window. It passes the inbox's PRD, TSPED, INV, IndAtiv and regime
    ''' flags as they are, without checking them here, so any check on those values is left to the
    ''' child form.
    ''' </summary>
    Private Sub btnCalculoFEEF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculoFEEF.Click
        Dim Form As frmCalculoFEEF
        Try
            Dim oSeguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Not oSeguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If Me.CaixaEntradaBloqueada Then Exit Sub
        Form = New frmCalculoFEEF
        Form.CaixaEntrada = Me.CaixaEntradaSelecionada
        Form.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        Form.Text = "Calculo Fundo Estadual de Equilibrio Fiscal - (FEEF) - (" & Me.cmbCaixaEntrada.Text.Trim & ")"
        Form.NomeCaixaEntrada = Me.NomeCaixaEntrada
        Form.PRD = Me.PRD
        Form.TSPED = Me.TSPED
        Form.INV = Me.INV
        Form.IndAtiv = Me.IndAtiv
        Form.RegimeTributario = Me.RegimeTributario
        Form.ShowDialog()
    End Sub


    ''' <summary>
    ''' Opens the federal PIS/COFINS payment-guide window. It accepts only inboxes listed under the
    ''' "&lt;matriz&gt;" economic group.
    ''' </summary>
    Private Sub MnuDARF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDARFPISCOFINS.Click
        Dim Form As frmDarfPisCofins
        Try
            Dim oSeguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Not oSeguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If Me.CaixaEntradaBloqueada Then Exit Sub
        ' The group combo text is trimmed and then compared with the exact literal "<matriz>". Any
        ' other group, including the combo's other entries, stops the handler with the message.
        If Me.cmbGrupoEconomico.Text.Trim <> "<matriz>" Then
            MsgBox("As Caixas de Entrada Devem Estar Selecionadas com o Grupo '<MATRIZ>'", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Form = New frmDarfPisCofins
        Form.Text = "DARF - PIS/COFINS"
        Form.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        Form.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        Form.CaixaEntrada = Me.CaixaEntradaSelecionada
        ' Mid takes the first 8 characters of the inbox code: "12345678000199" gives "12345678". A
        ' code shorter than 8 characters is passed whole.
        Form.CaixaEntradaMatriz = Mid(Me.CaixaEntradaSelecionada, 1, 8)
        Form.CaixaEntradaCodigoCidade = Me.CaixaEntradaCodigoCidade
        Form.CaixaEntradaUF = Me.CaixaEntradaUF
        Form.TSPED = Me.TSPED
        Form.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        Form.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        Form.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the inventory adjustment window. Besides the common guards, it refuses to run on the
    ''' history database and for inboxes without the INV flag.
    ''' </summary>
    Private Sub btnInvFiscalAjuste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvFiscalAjuste.Click
        Dim Form As frmRFDInvAjustes
        Try
            Dim oSeguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Not oSeguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If Me.CaixaEntradaBloqueada Then Exit Sub
        ' When EstaServidorHistorico is "S", the session is connected to the history database.
        ' This screen is refused there, while the other handlers simply pass the same flag on to
        ' their child forms.
        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        ' Only an INV value of exactly "S" passes. Blank, "N" or any other value shows the message
        ' about the feature not being contracted.
        If Me.INV <> "S" Then
            MsgBox("Caixa de Entrada Não Possui Contratado Esta Funcionalidade", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        ' The only thing the child form receives is the inbox code; no connection strings or
        ' settings are assigned.
        Form = New frmRFDInvAjustes
        Form.CaixaEntrada = Me.CaixaEntradaSelecionada
        Form.CaixaEntrada = Me.CaixaEntradaSelecionada
        Form.ShowDialog()
    End Sub
End Class
