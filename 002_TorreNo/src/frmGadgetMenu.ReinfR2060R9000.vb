' Menu and button handlers on the main gadget form open the tax and register screens as modal
' dialogs, each after a run of guards. Most handlers follow one path: a per-menu-item permission
' check, then checks that one concrete inbox is chosen, set and not blocked, then any
' screen-specific rule, then a new dialog filled with connection strings and inbox data and shown
' with ShowDialog. The handlers share form state set elsewhere in the class, such as
' CaixaEntradaSelecionada, CaixaEntradaUF, TSPED and CaixaEntradaBloqueada, plus connection
' strings from Diversos. A blinking timer marks pending notifications until the notifications
' button is clicked. A helper query finds the inbox flagged as federal matrix.
Imports System.Drawing
Imports System.Linq
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb

Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the R9000 screen for the inbox chosen in the toolbar. The guards run in a fixed order,
    ''' and the screen is built only after every one passes.
    ''' </summary>
    Private Sub mnuR9000_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim AutorizacaoUsuario As New TORROREXFuncoes.Seguranca(My.MySettings.Default.UsuarioLogin)
            ' The clicked menu item is passed as sender, so the permission is checked per item
            ' against the user's profile in the DB2 database. A denial shows a message and stops.
            If Not AutorizacaoUsuario.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            ' An exception thrown by the permission check is shown and treated as a denial, so no
            ' screen opens when the check itself fails.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        ' Rejects both an empty selection (index -1) and the placeholder entry that stands for
        ' every permitted inbox, because the screen works on a single inbox. Or evaluates both
        ' sides, which is harmless here.
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        ' Checks the stored identifier separately from the combo box, because the dialog receives
        ' CaixaEntradaSelecionada and not the combo text. A value made only of spaces counts as
        ' empty.
        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' A blocked inbox ends the handler without any message from this method.
        If CaixaEntradaBloqueada Then
            Exit Sub
        End If

        Dim frmR9000 As New R9000

        ' The mapping matters: the MYGASGER property gets ConnectionStringDB2 and the
        ' CENTRALIZADOR property gets ConnectionStringDB.
        frmR9000.ConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frmR9000.ConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        frmR9000.CaixaEntrada = CaixaEntradaSelecionada
        ' The login comes from Diversos.UsuarioLogin here, while several other screens in this
        ' class read My.MySettings.Default.UsuarioLogin.
        frmR9000.MySettingsUsuarioLogin = Diversos.UsuarioLogin
        ' ShowDialog blocks until the user closes the R9000 screen.
        frmR9000.ShowDialog()

    End Sub

#Region "EFD REINF"


#End Region

#Region "DECLAN"

    ''' <summary>
    ''' Runs the same guards as the other inbox screens, then adds a state rule before it opens the
    ''' DECLAN form.
    ''' </summary>
    Private Sub mnuDeclan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDeclan.Click
        Try
            Dim AutorizacaoUsuario As New TORROREXFuncoes.Seguranca(My.MySettings.Default.UsuarioLogin)
            If Not AutorizacaoUsuario.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) Then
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

        If CaixaEntradaBloqueada Then
            Exit Sub
        End If

        ' The comparison is an exact, case-sensitive match on "RJ". A UF of "rj" or an empty UF is
        ' rejected.
        If CaixaEntradaUF <> "RJ" Then
            MsgBox("Funcionalidade disponível apenas para UF RJ.", MsgBoxStyle.Critical, "ATENÇÃO")
            Exit Sub
        End If

        Dim frmDeclan2 As New frmDeclan2

        ' Both ConnectionStringDB and ConnectionStringCENTRALIZADOR get
        ' Diversos.ConnectionStringDB. The SPED string comes from the form's own
        ' ConnectionStringSPED field.
        frmDeclan2.ConnectionStringDB = Diversos.ConnectionStringDB
        frmDeclan2.ConnectionStringSPED = ConnectionStringSPED
        frmDeclan2.ConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        frmDeclan2.ConnectionStringMyGASGER = Diversos.ConnectionStringDB2
        ' The inbox name, address, IE and UF are copied as plain values when the form opens, so
        ' the dialog works on what the form held at click time.
        frmDeclan2.CaixaEntradaNome = CaixaEntradaNome
        frmDeclan2.CaixaEntradaEndereco = CaixaEntradaEndereco
        frmDeclan2.CaixaEntradaNumero = CaixaEntradaNumero
        frmDeclan2.CaixaEntradaBairro = CaixaEntradaBairro
        frmDeclan2.CaixaEntradaCidade = CaixaEntradaCidade
        frmDeclan2.CaixaEntradaUF = CaixaEntradaUF
        frmDeclan2.CaixaEntradaIE = CaixaEntradaIE
        frmDeclan2.CaixaEntrada = CaixaEntradaSelecionada
        frmDeclan2.TSPED = TSPED
        frmDeclan2.MySettingsEstaServidorHistorico = My.MySettings.Default.EstaServidorHistorico
        frmDeclan2.MySettingsExercicioEscolhido = Diversos.ExercicioEscolhido
        frmDeclan2.MySettingsUsuarioLogin = My.MySettings.Default.UsuarioLogin
        ' The wait cursor is set, and DoEvents lets it repaint before the dialog loads. The
        ' default cursor comes back only after the dialog closes.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        frmDeclan2.ShowDialog()
        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region "OBRIGACOES CENTRALIZADOR"

    ''' <summary>
    ''' Opens the R2060 screen after the same permission and inbox guards as R9000, with the same
    ''' connection-string mapping.
    ''' </summary>
    Private Sub mnuR2060_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuR2060.Click
        Try
            Dim AutorizacaoUsuario As New TORROREXFuncoes.Seguranca(My.MySettings.Default.UsuarioLogin)
            If Not AutorizacaoUsuario.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) Then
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

        If CaixaEntradaBloqueada Then
            Exit Sub
        End If

        ' R2060 receives the same four values as R9000 and nothing else.
        Dim frmR2060 As New R2060

        frmR2060.ConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frmR2060.ConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        frmR2060.CaixaEntrada = CaixaEntradaSelecionada
        frmR2060.MySettingsUsuarioLogin = Diversos.UsuarioLogin
        frmR2060.ShowDialog()
    End Sub

#End Region

#Region "SPED FISCAL"

    ''' <summary>
    ''' Opens the consolidated billing screen. On top of the shared guards, the inbox must have
    ''' TSPED equal to "S".
    ''' </summary>
    Private Sub FaturamentoConsolidadoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FaturamentoConsolidadoToolStripMenuItem.Click
        Try
            Dim AutorizacaoUsuario As New TORROREXFuncoes.Seguranca(My.MySettings.Default.UsuarioLogin)
            If Not AutorizacaoUsuario.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) Then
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

        If CaixaEntradaBloqueada Then
            Exit Sub
        End If

        ' Any value other than "S" is rejected here, including an empty string and "N". This is
        ' stricter than the centralized-assessment handler, which rejects only "N".
        If TSPED <> "S" Then
            MsgBox("Esta Caixa de Entrada Não Possui Permissão/Contrato para Executar Operações ou Funcionalidades com Cadastro/Cesta de Produtos!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If


        Dim frmFatConsolidado As New TORROREXFaturamentoConsolidado

        frmFatConsolidado.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frmFatConsolidado.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        ' The NCM validation setting is passed through from application settings unchanged.
        frmFatConsolidado.MySettingsValidaNCM = My.MySettings.Default.ValidaNCM
        frmFatConsolidado.UsuarioLogin = My.MySettings.Default.UsuarioLogin
        ' Appends the inbox to the dialog's own caption. For example, a caption "Faturamento" with
        ' inbox "001" becomes "Faturamento -    (001)".
        frmFatConsolidado.Text = frmFatConsolidado.Text & " -    (" & CaixaEntradaSelecionada & ")"
        frmFatConsolidado.CaixaEntrada = CaixaEntradaSelecionada
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        frmFatConsolidado.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub


#End Region

#Region "NOTIFICACOES"

    ''' <summary>
    ''' Stops the blink timer before it resets the color, so the next tick cannot turn the button
    ''' red again.
    ''' </summary>
    Private Sub btnNotificacoes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotificacoes.Click
        tmrPiscarBotao.Stop()
        btnNotificacoes.BackColor = Color.WhiteSmoke

        Dim frmTORROREXNotificacao As New TORROREXFuncoes.frmTORROREXNotificacoes
        frmTORROREXNotificacao.MySettingsConnectionStringDB2 = Diversos.ConnectionStringDB2

        frmTORROREXNotificacao.MySettingsUsuarioLogin = My.MySettings.Default.UsuarioLogin
        ' Sistema and Origem are passed as the fixed values "T" and "MENU".
        frmTORROREXNotificacao.Sistema = "T"
        frmTORROREXNotificacao.Origem = "MENU"
        frmTORROREXNotificacao.ShowDialog()
    End Sub

    ''' <summary>
    ''' Flips between red and WhiteSmoke. From any color other than red, the first tick turns the
    ''' button red, and it then alternates on each interval until the timer stops.
    ''' </summary>
    Private Sub tmrPiscarBotao_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPiscarBotao.Tick
        If btnNotificacoes.BackColor = Color.Red Then
            btnNotificacoes.BackColor = Color.WhiteSmoke
        Else
            btnNotificacoes.BackColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' This screen is gated by the screen permission, TSPED and the inbox's CentralizaValores
    ''' flag, not by the selection checks the other menu items run.
    ''' </summary>
    Private Sub mnuApuracaoCentralizada_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuApuracaoCentralizada.Click
        Try
            Dim AutorizacaoUsuario As New TORROREXFuncoes.Seguranca(My.MySettings.Default.UsuarioLogin)
            If Not AutorizacaoUsuario.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        ' Only the exact value "N" blocks here. An empty TSPED or any other value goes on to the
        ' inbox lookup.
        If TSPED = "N" Then
            MsgBox("Funcionalidade não Disponível!", MsgBoxStyle.Exclamation, "HOMOLOGACAO")
            Exit Sub
        End If

        ' The constructor takes both connection strings, and DB.ConnectionString is then set to
        ' ConnectionStringDB, so the record is read from that database.
        Dim ClsCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        ClsCaixaEntrada.DB.ConnectionString = Diversos.ConnectionStringDB
        ClsCaixaEntrada.Identificacao = CaixaEntradaSelecionada
        ' If the inbox record is not found, the handler returns with no message of its own. With a
        ' blank or placeholder selection, this lookup is what stops the screen.
        If Not ClsCaixaEntrada.SelectRegistro Then
            Return
        End If

        ' Only an inbox whose record has CentralizaValores set may open the centralized-assessment
        ' screen.
        If ClsCaixaEntrada.CentralizaValores = False Then
            MsgBox("Operação Permitida Somente na Caixa de Entrada Centralizadora!", MsgBoxStyle.Exclamation, "ERRO")
            Exit Sub
        End If

        Dim frmApuracaoCentralizada As New TORROREXCentralizaValores

        frmApuracaoCentralizada.MySettingsConnectionString = Diversos.ConnectionStringDB2
        frmApuracaoCentralizada.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        frmApuracaoCentralizada.MySettingsUsuarioLogin = My.MySettings.Default.UsuarioLogin
        frmApuracaoCentralizada.CaixaEntrada = CaixaEntradaSelecionada
        frmApuracaoCentralizada.ShowDialog()

    End Sub

#End Region

#Region "APURACAO CENTRALIZADA"


#End Region

#Region " CADASTROS - CENTRALIZADOR "

    ''' <summary>
    ''' Opens the holiday register. It needs the permission check and the matrix economic group, but
    ''' not a specific inbox selection or an unblocked inbox.
    ''' </summary>
    Private Sub mnuCadastroFeriados_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCadastroFeriados.Click
        Try
            Dim AutorizacaoUsuario As New TORROREXFuncoes.Seguranca(My.MySettings.Default.UsuarioLogin)

            If Not AutorizacaoUsuario.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try


        ' The group text must be "<matriz>" after trimming, and the match is case-sensitive, even
        ' though the message shows it in upper case.
        If cmbGrupoEconomico.Text.Trim <> "<matriz>" Then
            MsgBox("As Caixas de Entrada Devem Estar Selecionadas com o Grupo '<MATRIZ>'", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' The inbox record is loaded only to supply GrupoEconomico to the dialog. If the lookup
        ' fails, the handler returns silently.
        Dim ClsCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        ClsCaixaEntrada.DB.ConnectionString = Diversos.ConnectionStringDB
        ClsCaixaEntrada.Identificacao = CaixaEntradaSelecionada
        If Not ClsCaixaEntrada.SelectRegistro Then
            Return
        End If

        Dim frmCadastroFeriados As New TORROREXGadgetCadastroFeriados
        frmCadastroFeriados.CaixaEntrada = CaixaEntradaSelecionada
        ' UF, city code and city name come from the form's fields, while the economic group comes
        ' from the loaded record.
        frmCadastroFeriados.UF = CaixaEntradaUF
        frmCadastroFeriados.CodigoCidade = CaixaEntradaCodigoCidade
        frmCadastroFeriados.Cidade = CaixaEntradaCidade
        frmCadastroFeriados.CaixaEntradaGrupoEconomico = ClsCaixaEntrada.GrupoEconomico
        frmCadastroFeriados.ShowDialog()

    End Sub

#End Region

    ''' <summary>
    ''' Opens the referenced-process screen (1010) after the shared permission and inbox guards.
    ''' </summary>
    Private Sub mnuR1010_Click(sender As Object, e As EventArgs) Handles mnuR1010.Click
        Try
            Dim AutorizacaoUsuario As New TORROREXFuncoes.Seguranca(My.MySettings.Default.UsuarioLogin)
            If Not AutorizacaoUsuario.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) Then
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
        If CaixaEntradaBloqueada Then
            Exit Sub
        End If

        Dim frmR1010 As New frmR1010F

        ' The caption uses the trimmed combo text. A combo text of " 001 " gives "Processo
        ' Referenciado – Ação Judicial - (1010) (001)".
        frmR1010.Text = "Processo Referenciado – Ação Judicial - (1010)" & " (" & cmbCaixaEntrada.Text.Trim & ")"
        frmR1010.CaixaEntrada = CaixaEntradaSelecionada
        ' Besides the two Diversos connection strings, this screen gets the SPED connection
        ' string, the history-server setting and the chosen fiscal year.
        frmR1010.ConnectionStringSPED = ConnectionStringSPED
        frmR1010.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frmR1010.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        frmR1010.MySettingsEstaServidorHistorico = My.MySettings.Default.EstaServidorHistorico
        frmR1010.MySettingsExercicioEscolhido = Diversos.ExercicioEscolhido

        ' The same wait-cursor pattern as DECLAN: show it, repaint, run the modal dialog, then
        ' restore the cursor once it closes.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        frmR1010.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

#Region "Funcoes Diversas"

    ''' <summary>
    ''' Returns True and writes the Identificacao of the first row flagged 'S' into the ByRef
    ''' argument. When no row is flagged, or an error occurs, it returns False and leaves the
    ''' argument as the caller passed it, unless the error came after the assignment.
    ''' </summary>
    Private Function VerificaConsiderarComoMatrizFederal(ByRef CaixaEntradaMatrizDoGrupo As String) As Boolean

        Dim Conn1 As New OleDb.OleDbConnection
        Dim Cmd1 As New OleDb.OleDbCommand
        Conn1.ConnectionString = Diversos.ConnectionStringDB
        Cmd1.Connection = Conn1

        Dim DR1 As OleDb.OleDbDataReader

        Dim Comando As String
        Dim Resultado As Boolean = False

        Try
            ' The connection is new, so it starts closed and is always opened here. The check only
            ' guards against reuse.
            If Conn1.State = ConnectionState.Closed Then
                Conn1.Open()
            End If


            ' The query text is fully constant and has no parameters. With no ORDER BY, when
            ' several inboxes are flagged the reader decides which one is read first.
            Comando = " Select Identificacao,"
            Comando += " 	   ConsiderarComoMatrizFederal"
            Comando += " From TORROREXCaixaEntrada"
            Comando += " Where ConsiderarComoMatrizFederal = 'S'"

            Cmd1.CommandText = Comando
            DR1 = Cmd1.ExecuteReader

            ' Only one row is read, so any further flagged inboxes are ignored.
            If DR1.Read Then
                CaixaEntradaMatrizDoGrupo = DR1("Identificacao").ToString
                Resultado = True
            End If

            ' The reader is closed before the connection is closed, on the success path.
            DR1.Close()

            If Conn1.State = ConnectionState.Open Then
                Conn1.Close()
            End If

        Catch ex As OleDb.OleDbException
            ' A database error is reported with a "database notice" prefix, so it can be told
            ' apart from other exceptions. Both kinds make the function return False.
            Resultado = False
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            Resultado = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' Finally closes the connection on the exception paths, where the Close inside Try was
            ' skipped. The state check avoids closing it a second time.
            If Conn1.State = ConnectionState.Open Then
                Conn1.Close()
            End If
        End Try
        Return Resultado

    End Function

#End Region

    ''' <summary>
    ''' Opens the main Reinf screen after the shared permission and inbox guards. It passes the two
    ''' Diversos connection strings, the selected inbox and the form's GCD value.
    ''' </summary>
    Private Sub mnu711_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu711.Click
        Try
            Dim AutorizacaoUsuario As New TORROREXFuncoes.Seguranca(My.MySettings.Default.UsuarioLogin)
            If Not AutorizacaoUsuario.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) Then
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

        If CaixaEntradaBloqueada Then
            Exit Sub
        End If

        Dim frmSpedReinf As New TORROREXReinfPrincipal

        frmSpedReinf.ConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frmSpedReinf.ConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB

        frmSpedReinf.CaixaEntrada = CaixaEntradaSelecionada
        frmSpedReinf.GCD = GCD
        frmSpedReinf.ShowDialog()
    End Sub
End Class
