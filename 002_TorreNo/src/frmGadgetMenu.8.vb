Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Net

Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Opens the IPI divergence screen for the selected inbox. It uses the same permission and
    ''' inbox guards as the other menu actions.
    ''' </summary>
    Private Sub mnuDivergenciasIPI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDivergenciasIPI.Click
        'Usado para tratar permissão de usuário
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)

            If Seguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) = False Then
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

        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If


        ' The inbox key goes into the constructor, so the form has it before any property below is
        ' set.
        Dim frmTORROREXDivergenciasIPI As New frmTORROREXDivergenciasIPI(ConnectionStringDB2, ConnectionStringDB, ConnectionStringSPED, CaixaEntradaSelecionada)
        frmTORROREXDivergenciasIPI.Text = "Divergências IPI -  (" & cmbCaixaEntrada.Text.Trim & ")"
        frmTORROREXDivergenciasIPI.MySettingsDigitarProdutoRelacionado = My.Settings.DigitarProdutoRelacionado
        frmTORROREXDivergenciasIPI.MySettingsPermSincronizacaoCad = My.Settings.PermSincronizacaoCad
        frmTORROREXDivergenciasIPI.MySettingsUsuarioLogin = Diversos.UsuarioLogin
        frmTORROREXDivergenciasIPI.MySettingsIDCentralizador = Diversos.IDCentralizador
        frmTORROREXDivergenciasIPI.MySettingsNomeCentralizador = Diversos.NomeCentralizador
        frmTORROREXDivergenciasIPI.MySettingsPermCadastroProdutos = My.Settings.PermCadastroProdutos
        frmTORROREXDivergenciasIPI.MySettingsValidaNCM = My.Settings.ValidaNCM
        frmTORROREXDivergenciasIPI.MySettingsPerfilUsuario = Diversos.PerfilUsuario
        frmTORROREXDivergenciasIPI.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmTORROREXDivergenciasIPI.MySettingsExercicioEscolhido = Diversos.ExercicioEscolhido
        ' Mid keeps at most the first 33 characters. For example, a 40-character inbox name passes
        ' its first 33, and a 20-character name passes whole.
        frmTORROREXDivergenciasIPI.MySettingsNomeCxEntrada = Mid(cmbCaixaEntrada.Text.Trim, 1, 33)
        frmTORROREXDivergenciasIPI.PRD = PRD
        frmTORROREXDivergenciasIPI.INTE = INTE
        frmTORROREXDivergenciasIPI.TSPED = TSPED
        frmTORROREXDivergenciasIPI.INV = INV
        frmTORROREXDivergenciasIPI.WSProducaoPRD = WSProducaoPRD
        ' Only the first label of the host name is kept, in upper case. For example,
        ' "pc01.corp.local" becomes "PC01".
        frmTORROREXDivergenciasIPI.NomeComputador = NomeComputador.HostName.Split("."c)(0).ToUpper
        frmTORROREXDivergenciasIPI.MySettingsClassificarSolicitacao = My.Settings.ClassificarSolicitacao
        frmTORROREXDivergenciasIPI.MySettingsAtenderSolicitacao = My.Settings.AtenderSolicitacao
        frmTORROREXDivergenciasIPI.MySettingsCriarProdutosCAT = My.Settings.CriarProdutosCAT

        'Baseada na Chave da Caixa de Entrada
        Dim logCxEntrada As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)

        logCxEntrada.DB.ConnectionString = Diversos.ConnectionStringDB
        ' The key for the lookup is read back from the form, so the lookup uses the inbox the form
        ' was built for.
        logCxEntrada.Identificacao = frmTORROREXDivergenciasIPI.CaixaEntrada
        If logCxEntrada.SelectRegistro = False Then
            Exit Sub
        End If
        ' The dialog is reached only when the inbox record loads. Otherwise the built form is
        ' never shown.
        frmTORROREXDivergenciasIPI.ShowDialog()
    End Sub


    ''' <summary>
    ''' Opens the electronic-invoice events screen. This handler does not load the inbox record, so
    ''' it relies only on the permission and inbox guards.
    ''' </summary>
    Private Sub btnEventos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEventos.Click
        'Usado para tratar permissão de usuário
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)

            If Seguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) = False Then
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

        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim frmNFEEventos As New frmNFEEventos

        frmNFEEventos.Text = "Eventos -   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmNFEEventos.CaixaEntrada = CaixaEntradaSelecionada
        frmNFEEventos.ConnectionStringSPED = ConnectionStringSPED
        frmNFEEventos.CaixaEntradaNome = CaixaEntradaNome
        frmNFEEventos.UF = CaixaEntradaUF
        frmNFEEventos.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frmNFEEventos.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        frmNFEEventos.ShowDialog()
    End Sub




End Class
