' Menu and button handlers on the main form. Each one opens a fiscal screen for the inbox picked
' in the toolbar: the fiscal books (two variants), the log centre, ICMS divergences, the GIA and
' aggregated values. Every handler runs the same gates in the same order: a permission check, then
' two checks that a specific inbox is selected, then the blocked-inbox flag. Only after those does
' it build the target form, copy in connection strings and inbox data held by this form, and show
' it modally. Four of the handlers also reload the inbox record through
' CaixaEntrada.SelectRegistro and return silently when it fails.
Imports System.Data.SqlClient
Imports TORROREXFuncoes
Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form

#Region "VARIÁVEIS GLOBAIS"

#End Region





    ''' <summary>
    ''' Opens the log consultation for the selected inbox. It passes a pipe-separated list of the
    ''' codes of the users tied to that inbox.
    ''' </summary>
    Private Sub btnCentralLogs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCentralLogs.Click
        Dim UsuarioNaoTemAcesso As Boolean

        Try
            ' VERIFICAR PERMISSÃO DE ACESSO A ESTA FUNCIONALIDADE
            Dim oSeg As Seguranca = New Seguranca(My.Settings.UsuarioLogin)

            ' The clicked control (sender) is handed to TelaAutorizada, so the permission lookup
            ' is keyed by whichever control raised the event. If building Seguranca or running the
            ' check throws, the message is shown and the screen is not opened.
            UsuarioNaoTemAcesso = Not oSeg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario)

            If UsuarioNaoTemAcesso = True Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try


        'VERIFICA SE ESTÁ SELECIONADA UMA CAIXA DE ENTRADA 
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            ' The placeholder entry stands for all permitted inboxes at once. These screens need a
            ' single inbox, so both that entry and an empty selection are rejected.
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' This is a second guard, for when the combo shows a specific entry but the stored inbox
        ' identifier is blank or only spaces.
        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' A blocked inbox ends the handler here without showing any message.
        If Me.CaixaEntradaBloqueada = True Then
            Exit Sub
        End If
        Dim oUsuarios As Usuarios = New Usuarios(My.Settings.UsuarioLogin)
        oUsuarios.DB.ConnectionString = ConnectionStringDB
        ' cmbUsuarios is passed to SelectUsuarios together with the inbox identifier. The loop
        ' below reads that same combo's items straight after the call.
        oUsuarios.SelectUsuarios(CaixaEntradaSelecionada, cmbUsuarios, Nothing, False, False)

        Dim Usuarios As String
        Usuarios = ""
        ' Each item's text is cut at the first "-" and the left part is trimmed, then a "|" is
        ' appended. For example, items "ABC - First" and "XYZ - Second" build "ABC|XYZ|".
        For i = 0 To cmbUsuarios.Items.Count - 1
            Usuarios = Usuarios & cmbUsuarios.Items(i).ToString.Split("-")(0).Trim & "|"
        Next
        ' Removes the trailing pipe, so "ABC|XYZ|" becomes "ABC|XYZ". The guard matters with an
        ' empty combo: the length would be 0, and Mid would be called with a length of -1, which
        ' it rejects.
        If Usuarios.Trim.Length > 0 Then
            Usuarios = Mid(Usuarios, 1, Usuarios.Length - 1)
        End If
        ' The three connection strings go in through the constructor. ShowDialog blocks this form
        ' until the log screen closes.
        Dim CentralLOg As frmSPEDConsultaLOG = New frmSPEDConsultaLOG(ConnectionStringDB2, ConnectionStringDB, ConnectionStringSPED)
        CentralLOg.CaixaEntrada = CaixaEntradaSelecionada
        CentralLOg.ListaUsuarios = Usuarios
        CentralLOg.TSPED = TSPED
        CentralLOg.ShowDialog()

    End Sub


    ''' <summary>
    ''' Public handler for the fiscal books screen. Address and registration fields come from this
    ''' form's state. The inbox record is reloaded only to read IncluirSTLivroFiscal.
    ''' </summary>
    Public Sub mnuLivrosFiscais_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLivrosFiscais.Click

        Dim UsuarioNaoTemAcesso As Boolean

        Try
            ' VERIFICAR PERMISSÃO DE ACESSO A ESTA FUNCIONALIDADE
            Dim oSeg As Seguranca = New Seguranca(My.Settings.UsuarioLogin)

            UsuarioNaoTemAcesso = Not oSeg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario)

            If UsuarioNaoTemAcesso = True Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        'VERIFICA SE ESTÁ SELECIONADA UMA CAIXA DE ENTRADA 
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim myForm As frmLivrosFiscais = New frmLivrosFiscais()
        myForm.Text = "Livros Fiscais -   (" & cmbCaixaEntrada.Text.Trim & ")"
        myForm.ConnectionStringDB = ConnectionStringDB
        myForm.ConnectionStringSPED = ConnectionStringSPED
        ' As in the other handlers, the CENTRALIZADOR string gets the same value as
        ' ConnectionStringDB and the MYGASGER string gets ConnectionStringDB2.
        myForm.ConnectionStringCENTRALIZADOR = ConnectionStringDB
        myForm.ConnectionStringMYGASGER = ConnectionStringDB2
        myForm.MySettingsUsuarioLogin = UsuarioLogin
        myForm.CaixaEntradaNome = CaixaEntradaNome
        myForm.CaixaEntradaEndereco = CaixaEntradaEndereco
        myForm.CaixaEntradaNumero = CaixaEntradaNumero
        myForm.CaixaEntradaBairro = CaixaEntradaBairro
        myForm.CaixaEntradaCidade = CaixaEntradaCidade
        myForm.CaixaEntradaUF = CaixaEntradaUF
        myForm.CaixaEntradaIE = CaixaEntradaIE
        myForm.CaixaEntrada = CaixaEntradaSelecionada
        myForm.CaixaEntradaSegmento = CaixaEntradaSegmento
        myForm.TSPED = TSPED
        myForm.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        myForm.MySettingsExercicioEscolhido = ExercicioEscolhido

        ' The connection string is set explicitly on DB after construction. The identifier is read
        ' back from myForm.CaixaEntrada, so it must keep coming after the assignment of
        ' CaixaEntradaSelecionada above. Moving that assignment later would query with an unset
        ' identifier.
        Dim oCX As CaixaEntrada = New CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
        oCX.DB.ConnectionString = ConnectionStringDB
        oCX.Identificacao = myForm.CaixaEntrada
        ' If the record cannot be loaded, the handler leaves with no message. The form built above
        ' is never shown.
        If oCX.SelectRegistro = False Then
            Exit Sub
        End If


        'LIVROS FISCAIS
        myForm.IncluirSTLivroFiscal = oCX.IncluirSTLivroFiscal


        ' DoEvents lets the wait cursor repaint before the modal form starts its own loading.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        myForm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Handles the ICMS divergence (cadastro versus escriturado) menu item. This path needs the
    ''' most data from the inbox record.
    ''' </summary>
    Private Sub mnuDivergenciasICMS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDivergenciasICMSHomologacao.Click

        Dim UsuarioNaoTemAcesso As Boolean

        Try
            ' VERIFICAR PERMISSÃO DE ACESSO A ESTA FUNCIONALIDADE
            Dim oSeg As Seguranca = New Seguranca(My.Settings.UsuarioLogin)

            UsuarioNaoTemAcesso = Not oSeg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario)

            If UsuarioNaoTemAcesso = True Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        'VERIFICA SE ESTÁ SELECIONADA UMA CAIXA DE ENTRADA 
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        ' This runs only once the earlier gates pass. An inbox flagged to ignore Sefaz is refused
        ' outright. Otherwise, when PRD is "N" only profile "2" may continue: PRD "N" with profile
        ' "1" is refused, PRD "N" with profile "2" passes, and PRD "S" passes for any profile.
        If Me.VerificarSeIgnoraSefaz = True Then
            Beep()
            MsgBox("Caixa de Entrada Esta Com o Indicador 'Ignorar Sefaz' como 'SIM'." & vbCrLf &
                   "Impossível Operar Esta Funcionalidade!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        Else
            If PRD = "N" And PerfilUsuario <> "2" Then
                MsgBox("Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        End If

        ' The inbox identifier reaches this form only through its constructor. No property
        ' assignment in this handler sets CaixaEntrada.
        Dim myForm As frmTORROREXDivergenciasICMS = New frmTORROREXDivergenciasICMS(ConnectionStringDB2, ConnectionStringDB, ConnectionStringSPED, CaixaEntradaSelecionada)
        myForm.Text = "Divergências ICMS Cadastro versus Escriturado -     (" & cmbCaixaEntrada.Text.Trim & ")"
        myForm.TSPED = Me.TSPED
        myForm.PRD = Me.PRD
        myForm.INV = Me.INV
        myForm.WSProducaoPRD = Me.WSProducaoPRD
        myForm.ConnectionStringSPED = Me.ConnectionStringSPED
        myForm.ConnectionStringCENTRALIZADOR = ConnectionStringDB
        myForm.ConnectionStringMYGASGER = ConnectionStringDB2
        myForm.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        myForm.MySettingsExercicioEscolhido = ExercicioEscolhido
        myForm.NomeDatabaseSPED = NomeDatabaseSPED
        myForm.CaixaEntradaUF = CaixaEntradaUF
        ' This name taken from the form's state is later replaced by oCX.Nome once the record
        ' loads. The stored record therefore wins whenever loading succeeds.
        myForm.NomeCaixaEntrada = CaixaEntradaNome
        myForm.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        myForm.MySettingsClassificarSolicitacao = My.Settings.ClassificarSolicitacao
        myForm.MySettingsAtenderSolicitacao = My.Settings.AtenderSolicitacao
        myForm.MySettingsCriarProdutosCAT = My.Settings.CriarProdutosCAT

        Dim oCX As CaixaEntrada = New CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
        oCX.DB.ConnectionString = ConnectionStringDB


        ' The identifier is read from the new form, which received CaixaEntradaSelecionada in its
        ' constructor.
        oCX.Identificacao = myForm.CaixaEntrada

        If oCX.SelectRegistro = False Then
            Exit Sub
        End If

        ' UF comes from the loaded record, while CaixaEntradaUF above came from this form's state.
        ' The target form receives both.
        myForm.UF = oCX.UF
        myForm.NomeCaixaEntrada = oCX.Nome

        myForm.IndAtiv = oCX.IndAtiv
        ' The mapping is not uniform. Code 11 goes to COD_AJ_APUR, code 12 goes to
        ' COD_AJ_APUR_ENTRADA, and the others keep their numeric suffix. The numbers are not
        ' contiguous, so any new code needs its own line here.
        myForm.COD_AJ_APUR = oCX.COD_AJ_APUR_11
        myForm.COD_AJ_APUR_ENTRADA = oCX.COD_AJ_APUR_12
        myForm.COD_AJ_APUR_13 = oCX.COD_AJ_APUR_13
        myForm.COD_AJ_APUR_16 = oCX.COD_AJ_APUR_16
        myForm.COD_AJ_APUR_19 = oCX.COD_AJ_APUR_19
        myForm.COD_AJ_APUR_15 = oCX.COD_AJ_APUR_15
        myForm.COD_AJ_APUR_21 = oCX.COD_AJ_APUR_21
        myForm.COD_AJ_APUR_22 = oCX.COD_AJ_APUR_22
        myForm.COD_AJ_APUR_23 = oCX.COD_AJ_APUR_23
        myForm.COD_AJ_APUR_24 = oCX.COD_AJ_APUR_24
        myForm.COD_AJ_APUR_25 = oCX.COD_AJ_APUR_25
        myForm.COD_AJ_APUR_26 = oCX.COD_AJ_APUR_26
        myForm.COD_AJ_APUR_27 = oCX.COD_AJ_APUR_27
        myForm.COD_AJ_APUR_28 = oCX.COD_AJ_APUR_28
        myForm.COD_AJ_APUR_38 = oCX.COD_AJ_APUR_38
        myForm.COD_AJ_APUR_39 = oCX.COD_AJ_APUR_39
        myForm.COD_AJ_APUR_40 = oCX.COD_AJ_APUR_40
        myForm.COD_AJ_APUR_41 = oCX.COD_AJ_APUR_41
        myForm.COD_AJ_APUR_42 = oCX.COD_AJ_APUR_42
        myForm.COD_AJ_APUR_43 = oCX.COD_AJ_APUR_43
        myForm.COD_AJ_APUR_44 = oCX.COD_AJ_APUR_44
        myForm.COD_AJ_APUR_45 = oCX.COD_AJ_APUR_45
        myForm.COD_AJ_APUR_46 = oCX.COD_AJ_APUR_46
        myForm.COD_AJ_APUR_47 = oCX.COD_AJ_APUR_47
        myForm.COD_AJ_APUR_52 = oCX.COD_AJ_APUR_52
        myForm.COD_AJ_APUR_53 = oCX.COD_AJ_APUR_53
        myForm.COD_AJ_APUR_54 = oCX.COD_AJ_APUR_54
        myForm.CX_Data_Vencimento = oCX.Dt_vencimento


        myForm.VL_PADRAO_DIVERGENCIA = oCX.VL_PADRAO_DIVERGENCIA
        ' The boolean flags become the strings "S" or "N". For example, a True RegimeEspecialICMS2
        ' yields "S". IIf returns Object, which is converted on assignment.
        myForm.RegimeEspecialICMS2 = IIf(oCX.RegimeEspecialICMS2 = True, "S", "N")
        myForm.CaixaEntradaIE = oCX.IE
        myForm.CaixaEntradaEndereco = oCX.Endereco
        myForm.LimiteCredito = IIf(oCX.LimiteCredito = True, "S", "N")

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        myForm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens the newer fiscal books screen. The flow matches mnuLivrosFiscais, but this form
    ''' receives no DB or SPED connection strings and no segment.
    ''' </summary>
    Public Sub mnuNovoLivrosFiscais_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNovoLivrosFiscais.Click

        Dim UsuarioNaoTemAcesso As Boolean

        Try
            ' VERIFICAR PERMISSÃO DE ACESSO A ESTA FUNCIONALIDADE
            Dim oSeg As Seguranca = New Seguranca(My.Settings.UsuarioLogin)

            UsuarioNaoTemAcesso = Not oSeg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario)

            If UsuarioNaoTemAcesso = True Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        'VERIFICA SE ESTÁ SELECIONADA UMA CAIXA DE ENTRADA 
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim myForm As TORROREXGadgetLivrosFiscais = New TORROREXGadgetLivrosFiscais()
        myForm.Text = "Livros Fiscais -   (" & cmbCaixaEntrada.Text.Trim & ")"
        myForm.ConnectionStringCENTRALIZADOR = ConnectionStringDB
        myForm.ConnectionStringMYGASGER = ConnectionStringDB2
        myForm.MySettingsUsuarioLogin = UsuarioLogin
        myForm.CaixaEntradaNome = CaixaEntradaNome
        myForm.CaixaEntradaEndereco = CaixaEntradaEndereco
        myForm.CaixaEntradaNumero = CaixaEntradaNumero
        myForm.CaixaEntradaBairro = CaixaEntradaBairro
        myForm.CaixaEntradaCidade = CaixaEntradaCidade
        myForm.CaixaEntradaUF = CaixaEntradaUF
        myForm.CaixaEntradaIE = CaixaEntradaIE
        myForm.CaixaEntrada = CaixaEntradaSelecionada
        myForm.TSPED = TSPED
        myForm.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        myForm.MySettingsExercicioEscolhido = ExercicioEscolhido

        Dim oCX As CaixaEntrada = New CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
        oCX.DB.ConnectionString = ConnectionStringDB
        ' The identifier again comes from myForm.CaixaEntrada, so it depends on the assignment of
        ' CaixaEntradaSelecionada made earlier in this handler.
        oCX.Identificacao = myForm.CaixaEntrada
        ' A failed load aborts silently. IncluirSTLivroFiscal is read only after a successful
        ' load.
        If oCX.SelectRegistro = False Then
            Exit Sub
        End If

        'LIVROS FISCAIS
        myForm.IncluirSTLivroFiscal = oCX.IncluirSTLivroFiscal


        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        myForm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens the GIA screen. Unlike the fiscal-book handlers, it does not reload the inbox record.
    ''' Every value, including CNAE and IDCentralizador, comes from this form's state, so the screen
    ''' opens without SelectRegistro confirming the inbox.
    ''' </summary>
    Private Sub mnuGeraGIA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGeraGIA.Click
        Dim UsuarioNaoTemAcesso As Boolean

        Try
            ' VERIFICAR PERMISSÃO DE ACESSO A ESTA FUNCIONALIDADE
            Dim oSeg As Seguranca = New Seguranca(My.Settings.UsuarioLogin)

            UsuarioNaoTemAcesso = Not oSeg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario)

            If UsuarioNaoTemAcesso = True Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        'VERIFICA SE ESTÁ SELECIONADA UMA CAIXA DE ENTRADA 
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim myForm As frmGia2 = New frmGia2()
        myForm.ConnectionStringDB = ConnectionStringDB
        myForm.ConnectionStringSPED = ConnectionStringSPED
        myForm.ConnectionStringCENTRALIZADOR = ConnectionStringDB
        myForm.ConnectionStringMyGASGER = ConnectionStringDB2
        myForm.CaixaEntradaNome = CaixaEntradaNome
        myForm.CaixaEntradaEndereco = CaixaEntradaEndereco
        myForm.CaixaEntradaNumero = CaixaEntradaNumero
        myForm.CaixaEntradaBairro = CaixaEntradaBairro
        myForm.CaixaEntradaCidade = CaixaEntradaCidade
        myForm.CaixaEntradaUF = CaixaEntradaUF
        myForm.CaixaEntradaIE = CaixaEntradaIE
        myForm.CaixaEntrada = CaixaEntradaSelecionada
        myForm.CaixaEntradaSegmento = CaixaEntradaSegmento
        myForm.CaixaEntradaCNAE = CaixaEntradaCNAE
        myForm.TSPED = TSPED
        myForm.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        myForm.MySettingsExercicioEscolhido = ExercicioEscolhido
        myForm.Centralizador = IDCentralizador
        myForm.MySettingsUsuarioLogin = My.Settings.UsuarioLogin


        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        myForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the aggregated-values screen (frmR1400). The inbox record is loaded before any
    ''' property of the new form is set.
    ''' </summary>
    Private Sub mnuInfoSobreValoresAgregados_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInfoSobreValoresAgregados.Click
        Dim UsuarioNaoTemAcesso As Boolean

        Try
            ' VERIFICAR PERMISSÃO DE ACESSO A ESTA FUNCIONALIDADE
            Dim oSeg As Seguranca = New Seguranca(My.Settings.UsuarioLogin)

            UsuarioNaoTemAcesso = Not oSeg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario)

            If UsuarioNaoTemAcesso = True Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        'VERIFICA SE ESTÁ SELECIONADA UMA CAIXA DE ENTRADA 
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim myForm As frmR1400 = New frmR1400()

        Dim oCX As CaixaEntrada = New CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
        oCX.DB.ConnectionString = ConnectionStringDB
        ' The identifier is taken directly from CaixaEntradaSelecionada, because nothing has been
        ' assigned to the new form yet.
        oCX.Identificacao = CaixaEntradaSelecionada
        ' If the load fails, the handler leaves silently, and the form created above is discarded
        ' without any property having been set.
        If oCX.SelectRegistro = False Then
            Exit Sub
        End If

        myForm.Text = "Informação sobre valores agregados -   (" & cmbCaixaEntrada.Text.Trim & ")"
        myForm.CaixaEntrada = CaixaEntradaSelecionada
        ' The name comes from this form's NomeCaixaEntrada, not from CaixaEntradaNome as in the
        ' other handlers.
        myForm.NomeCaixaEntrada = NomeCaixaEntrada
        myForm.MySettingsConnectionStringSPED = ConnectionStringDB
        myForm.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        myForm.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        myForm.MySettingsIDCentralizador = IDCentralizador
        myForm.MySettingsUsuarioLogin = UsuarioLogin
        myForm.Origem = "T" 'tsped
        myForm.BaseSPED = "N"
        myForm.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        myForm.MySettingsExercicioEscolhido = ExercicioEscolhido
        ' From the loaded record, only UF and adjustment code 36 are passed on. Everything else
        ' comes from this form's state.
        myForm.UF = oCX.UF
        myForm.COD_AJ_APUR_36 = oCX.COD_AJ_APUR_36
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        myForm.ShowDialog()

    End Sub

End Class
