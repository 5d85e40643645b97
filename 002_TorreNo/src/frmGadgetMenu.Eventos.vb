''' <summary>
''' Menu items that the designer declares but no method handled: Sair closes the menu (its
''' FormClosed ends the program) and Participante opens the participants' register of the selected
''' inbox, with the same gates as the other inbox screens. A click on the centralizer's label
''' opens the centralizer choice, as its button does, for whom the button is enabled.
''' </summary>
Partial Public Class frmGadgetMenu

    Private Sub mnuSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSair.Click
        Me.Close()
    End Sub

    Private Sub mnuParticipante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuParticipante.Click
        Try
            Dim oSeg As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Not oSeg.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) Then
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

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada = True Then Exit Sub

        Dim frm As New TORROREXFuncoes.frmTORROREXParticipante
        frm.Text = "(SPED) - Cadastro de Participantes -    (" & cmbCaixaEntrada.Text.Trim & ")"
        frm.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frm.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        frm.MySettingsIDCentralizador = Diversos.IDCentralizador
        frm.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frm.MySettingsPathNFeXML = My.Settings.PathNFeXML
        frm.EstaServidorHistorico = My.Settings.EstaServidorHistorico
        frm.CaixaEntrada = CaixaEntradaSelecionada
        frm.GCD = GCD
        frm.ConnectionStringSPED = ConnectionStringSPED
        frm.TSPED = TSPED
        frm.ShowDialog()
    End Sub

    Private Sub lblCentralizador_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCentralizador.Click
        If btnCentralizador.Enabled Then btnCentralizador_Click(btnCentralizador, e)
    End Sub

    ''' <summary>
    ''' Opens the card-operation totals (R1600) of the selected inbox, with the gates of its sibling
    ''' item R1601 (permission, a specific unblocked inbox, 'Ignorar Sefaz' off).
    ''' </summary>
    Private Sub mnuTotaisOperacoesCartoes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTotaisOperacoesCartoes.Click
        Try
            Dim Permissao As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Permissao.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", vbExclamation + vbOKOnly, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "MENSAGEM")
            Exit Sub
        End Try

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", vbInformation + vbOKOnly, "MENSAGEM")
            Exit Sub
        ElseIf CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", vbInformation + vbOKOnly, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        If VerificarSeIgnoraSefaz = True Then
            Beep()
            MsgBox("Caixa de Entrada Esta Com o Indicador 'Ignorar Sefaz' como 'SIM'." + vbCrLf + "Impossível Operar Esta Funcionalidade!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim Gestao As New frmR1600
        Gestao.Text = "Totais das Operações com Cartões de Crédito/Débito (R1600) -     (" + Me.cmbCaixaEntrada.Text.Trim + ")"
        Gestao.CaixaEntrada = CaixaEntradaSelecionada
        Gestao.NomeCaixaEntrada = NomeCaixaEntrada
        Gestao.ConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        Gestao.ConnectionStringSPED = Diversos.ConnectionStringDB
        Gestao.ConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        Gestao.INTENativ = INTENativ
        Gestao.TSPED = TSPED
        Gestao.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        Gestao.MySettingsExercicioEscolhido = Diversos.ExercicioEscolhido

        Me.Cursor = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        Gestao.ShowDialog()
    End Sub

    ''' <summary>
    ''' (T330) opens the ICMS/IPI assessment (E100/E210/E310) of the selected inbox, as the E111
    ''' screen opens it: the inbox record read first gives its IE, block G criterion, due date,
    ''' revenue code and the ST-in-books flag.
    ''' </summary>
    Private Sub mnuGIA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGIA.Click
        Try
            Dim Seg As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Seg.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) = False Then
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
        ElseIf CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada = True Then Exit Sub

        Dim CX As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        CX.DB.ConnectionString = Diversos.ConnectionStringDB
        CX.Identificacao = CaixaEntradaSelecionada
        If CX.SelectRegistro = False Then Exit Sub

        Dim Apuracao As New frmApuracaoICMS()
        Apuracao.Text = "Apuração de Impostos ICMS/IPI (E100/E210/E310) -    (" & cmbCaixaEntrada.Text.Trim & ")"
        Apuracao.CaixaEntrada = CaixaEntradaSelecionada
        Apuracao.ConnectionStringSPED = ConnectionStringSPED
        Apuracao.NomeCaixaEntrada = NomeCaixaEntrada
        Apuracao.IE = CX.IE
        Apuracao.CriterioPeriodoCalculoBlocoG = CX.CriterioPeriodoCalculoBlocoG
        Apuracao.Dt_vencimento = CX.Dt_vencimento
        Apuracao.Cod_Receita = CX.Cod_Receita
        Apuracao.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        Apuracao.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        Apuracao.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        Apuracao.MySettingsNomeUsuarioLogin = Diversos.UsuarioNome
        Apuracao.MySettingsExercicioEscolhido = Diversos.ExercicioEscolhido
        Apuracao.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        Apuracao.TSPED = TSPED
        Apuracao.IncluirSTLivroFiscal = CX.IncluirSTLivroFiscal
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Apuracao.ShowDialog()
    End Sub

    ''' <summary>
    ''' Every tick of the timer the Load starts (9 s) asks the central base for the status of the
    ''' centralizer in use and keeps the time of the question. A centralizer put in maintenance
    ''' (status "M") stops the timer, shows the maintenance message of the centralizer choice and
    ''' closes the menu, which ends the program. A question the base does not answer changes
    ''' nothing; the next tick asks again.
    ''' </summary>
    Private Sub TimerVerificaBaseParada_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerVerificaBaseParada.Tick
        Dim Status As String = ""
        Try
            Using Conexao As New OleDb.OleDbConnection(Diversos.ConnectionStringDB2)
                Using Comando As New OleDb.OleDbCommand("select StatusCentralizador = c.status from TORROREXCentralizador c (nolock) where c.Identificacao = ? AND isnull(c.TipoRegistro,'C') = 'C'", Conexao)
                    Comando.Parameters.AddWithValue("@Identificacao", Diversos.IDCentralizador)
                    Conexao.Open()
                    Dim Resultado As Object = Comando.ExecuteScalar()
                    If Resultado IsNot Nothing AndAlso Not IsDBNull(Resultado) Then Status = Resultado.ToString.Trim
                End Using
            End Using
        Catch ex As Exception
            Exit Sub
        Finally
            UltimaConsultaSeCentralizadorManutencao = Now
        End Try

        If Status = "M" Then
            TimerVerificaBaseParada.Stop()
            TimerVerificaBaseParada.Enabled = False
            MsgBox("Desculpe! A Base de Dados do Centralizador se encontra neste momento em Manutenção/Upgrade." & vbNewLine & vbNewLine & _
                "Tente conexão mais tarde ou entre em contato com o Departamento de Suporte para previsão de conclusão dos trabalhos de Manutenção/Upgrade!" _
                , MsgBoxStyle.Exclamation, "MENSAGEM")
            Me.Close()
        End If
    End Sub

End Class
