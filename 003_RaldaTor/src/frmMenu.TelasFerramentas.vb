Imports System.Security.Principal
Imports RalvaNia
Imports System.IO
Imports System.Xml
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.SqlClient
Imports HtmlAgilityPack
Imports vb = Microsoft.VisualBasic
Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

    Private Sub DetalharRessarcimentoMenuItem36_Click_Click(sender As Object, e As EventArgs) Handles DetalharRessarcimentoMenuItem36_Click.Click
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Not Seguranca.TelaAutorizada(My.Settings.ConnectionStringDB2, sender, My.Settings.PerfilUsuario) Then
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
        Dim CaixaEntradaNome As String = ""
        Dim CaixaEntradaIE As String = ""
        Dim CaixaEntradaCodigoCidade As String = ""
        Dim CaixaEntradaObj As New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)
        CaixaEntradaObj.Identificacao = CaixaEntradaSelecionada
        CaixaEntradaObj.Nome = CaixaEntradaNome
        CaixaEntradaObj.IE = CaixaEntradaIE
        CaixaEntradaObj.CodigoCidade = CaixaEntradaCodigoCidade
        If Not CaixaEntradaObj.SelectRegistro Then
            Exit Sub
        End If

        Dim RaldaTorDetalharRessarcimentoObj As New RaldaTorDetalharRessarcimento
        RaldaTorDetalharRessarcimentoObj.Text = "Detalhar Ressarcimento - " & "(" & cmbCaixaEntrada.Text.Trim & ")"
        RaldaTorDetalharRessarcimentoObj.Identificacao = CaixaEntradaSelecionada

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        RaldaTorDetalharRessarcimentoObj.ShowDialog()

    End Sub

    Private Sub btnSimuladorTributario_Click(sender As Object, e As EventArgs) Handles btnSimuladorTributario.Click
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Not Seguranca.TelaAutorizada(My.Settings.ConnectionStringDB2, sender, My.Settings.PerfilUsuario) Then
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

        If PRD <> "S" Then
            MsgBox("Esta Caixa de Entrada Não Possui Permissão/Contrato para Executar Operações ou Funcionalidades com Cadastro Tributário!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada Then
            Exit Sub
        End If
        Dim CaixaEntradaNome As String = ""
        Dim CaixaEntradaIE As String = ""
        Dim CaixaEntradaCodigoCidade As String = ""
        Dim CaixaEntradaRegimeEspecialICMS As Boolean
        Dim CaixaEntradaRegimeEspecialICMS2 As Boolean
        Dim CaixaEntradaObj As New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)
        CaixaEntradaObj.Identificacao = CaixaEntradaSelecionada
        CaixaEntradaObj.Nome = CaixaEntradaNome
        CaixaEntradaObj.IE = CaixaEntradaIE
        CaixaEntradaObj.CodigoCidade = CaixaEntradaCodigoCidade
        CaixaEntradaObj.RegimeEspecialICMS = CaixaEntradaRegimeEspecialICMS
        CaixaEntradaObj.RegimeEspecialICMS2 = CaixaEntradaRegimeEspecialICMS2
        If Not CaixaEntradaObj.SelectRegistro Then
            Exit Sub
        End If

        Dim RaldaTorSimuladorTributarioObj As New RaldaTorSimuladorTributario
        RaldaTorSimuladorTributarioObj.Text = "Simulador Tributário - " & "(" & cmbCaixaEntrada.Text.Trim & ")"
        RaldaTorSimuladorTributarioObj.CaixaEntrada = CaixaEntradaSelecionada

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        RaldaTorSimuladorTributarioObj.ShowDialog()

    End Sub

    Private Sub btnConsultaNFEEventosSaida_Click(sender As Object, e As EventArgs) Handles btnConsultaNFEEventosSaida.Click

        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Not Seguranca.TelaAutorizada(My.Settings.ConnectionStringDB2, sender, My.Settings.PerfilUsuario) Then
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

        Dim frmRFDConsultaNFEEventosSaidasObj As New TORROREXFuncoes.frmRFDConsultaNFEEventosSaidas
        frmRFDConsultaNFEEventosSaidasObj.CaixaEntrada = CaixaEntradaSelecionada
        frmRFDConsultaNFEEventosSaidasObj.MySettingsConnectionStringDB2 = My.Settings.ConnectionStringDB2
        frmRFDConsultaNFEEventosSaidasObj.MySettingsConnectionStringDB = My.Settings.ConnectionStringDB

        'BUSCA A RAZAO SOCIAL
        Dim CaixaEntradaHistorico As New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)
        CaixaEntradaHistorico.Identificacao = frmRFDConsultaNFEEventosSaidasObj.CaixaEntrada
        If Not CaixaEntradaHistorico.SelectRegistro Then Exit Sub
        frmRFDConsultaNFEEventosSaidasObj.CaixaEntradaNome = CaixaEntradaHistorico.Nome

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        frmRFDConsultaNFEEventosSaidasObj.ShowDialog()

    End Sub

    Private Sub btnMonitorShadow_Click(sender As Object, e As EventArgs) Handles btnMonitorShadow.Click

        If My.Settings.ShadowCenter <> "5" And My.Settings.ShadowCenter <> "6" Then
            MsgBox("Seu Usuário Não Tem Permissão para Executar Esta Funcionalidade!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Dim ListProcessEMaloteMonitorTMF = Process.GetProcessesByName("eMaloteMonitorTMF")
        If ListProcessEMaloteMonitorTMF.Length > 2 Then
            MsgBox("Ja Existem 3 Instancia do Shadow Center Em Execução", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim PathPrincipal As String = "C:\eMaloteMonitorTMF\"
        Dim Path2Monitor As String = PathPrincipal & "eMaloteMonitorTMF.exe"
        Dim Path2Robo As String = PathPrincipal & "eMaloteRoboTMF.exe"
        Dim Path2DLL As String = PathPrincipal & "eMaloteFuncoesTMF.dll"

        Dim Parametro As String = My.Settings.UsuarioLogin & "|" & _
                                  My.Settings.PerfilUsuario & "|" & _
                                  My.Settings.ShadowCenter

        Dim ParametroBAT As String = Path2Monitor & " " & My.Settings.UsuarioLogin & "|"
        ParametroBAT &= My.Settings.PerfilUsuario & "|"
        ParametroBAT &= My.Settings.ShadowCenter

        If Not Directory.Exists(PathPrincipal) Then
            Directory.CreateDirectory(PathPrincipal)
        End If

        If Not File.Exists(Path2Monitor) Or Not File.Exists(Path2Robo) Or Not File.Exists(Path2DLL) Then
            'Fazer o Download dos Arquivos da Pasta download para o Path 
            Me.Cursor = Cursors.WaitCursor

            Dim PathDownload As String = "https://downloads.example/download/eMaloteTMF/"
            Dim ListArquivosDestino As String = "eMaloteMonitorTMF.exe|" & _
                                                "eMaloteRoboTMF.exe|" & _
                                                "eMaloteFuncoesTMF.dll|" & _
                                                "PdfSharp.Charting.dll|" & _
                                                "PdfSharp.Charting.xml|" & _
                                                "PdfSharp.dll|" & _
                                                "PdfSharp.xml"

            Dim Path2BAT As String = PathPrincipal & "eMaloteMonitorTMF.BAT"

            Dim DisplayDownload As TORROREXFuncoes.DisplayDownload = Nothing
            Try
                Me.Refresh()
                Application.DoEvents()

                For i = 0 To ListArquivosDestino.Trim.Split("|").Length - 1

                    DisplayDownload = New TORROREXFuncoes.DisplayDownload
                    With DisplayDownload
                        .URLArquivoDownload = PathDownload & ListArquivosDestino.Trim.Split("|")(i).Trim
                        .PathArquivoDestino = PathPrincipal & ListArquivosDestino.Trim.Split("|")(i).Trim

                        .TituloTela = "AGUARDE! Baixando Arquivo de Atualização: " & ListArquivosDestino.Trim.Split("|")(i).Trim.Trim
                        .PodeInterromperComESC = False
                        .MostrarMensagemNoErro = False

                        .ShowDialog()

                        If Not .DownloadOK Then
                            Throw New Exception(.MensagemErro)
                        End If

                    End With
                Next

            Catch ex As Exception
                Dim Msg As String = "Erro ao Fazer o Download para o Arquivo " & PathPrincipal & "\" & ListArquivosDestino
                Msg &= vbNewLine & vbNewLine & "Verifique sua conexão com a Internet e tente novamente."
                Msg &= vbNewLine & vbNewLine & "Caso não haja problema com sua conexão internet, entre em contato com o Suporte Técnico."
                Msg &= vbNewLine & vbNewLine & "Mensagem: " & ex.Message
                Throw New Exception(Msg)
            Finally
                Me.Cursor = System.Windows.Forms.Cursors.Default
                DisplayDownload = Nothing
            End Try

        End If

        Process.Start(Path2Monitor, Parametro)

    End Sub

    Private Sub mnuImpExp_Click(sender As Object, e As EventArgs) Handles mnuImpExp.Click

        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Not Seguranca.TelaAutorizada(My.Settings.ConnectionStringDB2, sender, My.Settings.PerfilUsuario) Then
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

        'SOMENTE PARA EMPRESA EM PRD=N + INTE=S + TSPED=N
        If PRD = "N" And INTE = "S" And TSPED = "N" Then
        Else
            MsgBox("Utilize Esta Funcionalidade Existente nas Aplicações Originais! Atalho Exclusivo para Não Escrituração TSPED/SPED/GADGET.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Dim frmImpExpObj As New TORROREXFuncoes.frmImpExp

        'BUSCA A RAZAO SOCIAL
        Dim CaixaEntradaObj As New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)
        CaixaEntradaObj.Identificacao = CaixaEntradaSelecionada
        If Not CaixaEntradaObj.SelectRegistro Then Exit Sub

        frmImpExpObj.Text = "Importação e Exportação  -   (" & CaixaEntradaSelecionada & ")"
        frmImpExpObj.CaixaEntrada = CaixaEntradaSelecionada
        frmImpExpObj.ConnectionStringSPED = My.Settings.ConnectionStringDB
        frmImpExpObj.EstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmImpExpObj.PRD = PRD
        frmImpExpObj.INTE = INTE
        frmImpExpObj.TSPED = TSPED

        frmImpExpObj.MySettingsPerfilUsuario = My.Settings.PerfilUsuario
        frmImpExpObj.MySettingsUsuarioLogin = My.Settings.UsuarioLogin

        frmImpExpObj.RegimeEspecialICMS2 = CaixaEntradaObj.RegimeEspecialICMS2

        'PARA SEREM USADAS NA EXPORTACAO DO INTE
        frmImpExpObj.MySettingsConnectionStringMYGASGER = My.Settings.ConnectionStringDB2
        frmImpExpObj.MySettingsConnectionStringCENTRALIZADOR = My.Settings.ConnectionStringDB
        frmImpExpObj.MySettingsIDCentralizador = My.Settings.IDCentralizador
        frmImpExpObj.RegimeTributario = CaixaEntradaObj.RegimeTributario
        frmImpExpObj.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frmImpExpObj.CaixaEntradaBaseRelacionaProduto = ""
        frmImpExpObj.IndAtiv = CaixaEntradaObj.IndAtiv
        frmImpExpObj.TelaOrigem = "SomenteExportarINTE"
        frmImpExpObj.WSProducaoPRD = WSProducaoPRD

        frmImpExpObj.ShowDialog()

    End Sub

    Private Sub POCAnalisarChaveDeAcessoEentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles POCAnalisarChaveDeAcessoEentosToolStripMenuItem.Click
        Dim frmPOCObj As New frmPOC
        frmPOCObj.Text = "POC - Analisar Chave de Acesso Eentos" & "   (" & cmbCaixaEntrada.Text.Trim & ")"

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        frmPOCObj.ShowDialog()
    End Sub

    Private Sub mnuNFServico_Click(sender As Object, e As EventArgs) Handles mnuNFServico.Click
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Not Seguranca.TelaAutorizada(My.Settings.ConnectionStringDB2, sender, My.Settings.PerfilUsuario) Then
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

        Dim CaixaEntradaObj As New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)
        CaixaEntradaObj.DB.ConnectionString = My.Settings.ConnectionStringDB
        CaixaEntradaObj.Identificacao = CaixaEntradaSelecionada
        If Not CaixaEntradaObj.SelectRegistro Then Exit Sub

        If CaixaEntradaObj.RegimeTributario.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Regime Tributário. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim frmNFServicoObj As New TorreNo.frmNFServico
        frmNFServicoObj.Text = "Notas Fiscais de Serviço (Série A) -    (" & cmbCaixaEntrada.Text.Trim & ")"
        frmNFServicoObj.CaixaEntrada = CaixaEntradaSelecionada
        frmNFServicoObj.BaseSPED = False
        frmNFServicoObj.ConnectionStringSPED = ConnectionStringSPED
        frmNFServicoObj.TSPED = TSPED
        frmNFServicoObj.GCD = GCD
        frmNFServicoObj.MySettingsPermNotaServico = My.Settings.PermNotaServico
        frmNFServicoObj.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmNFServicoObj.MySettingsExercicioEscolhido = My.Settings.ExercicioEscolhido

        frmNFServicoObj.MySettingsConnectionStringMYGASGER = My.Settings.ConnectionStringDB2
        frmNFServicoObj.MySettingsConnectionStringCENTRALIZADOR = My.Settings.ConnectionStringDB
        frmNFServicoObj.MySettingsIDCentralizador = My.Settings.IDCentralizador
        frmNFServicoObj.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frmNFServicoObj.MySettingsPathNFeXML = My.Settings.PathNFeXML
        frmNFServicoObj.OpcaoCertificadoPublico = My.Settings.OpcaoCertificadoPublico
        frmNFServicoObj.MySettingsCertificadoSerial = My.Settings.CertificadoSerial
        frmNFServicoObj.CodContribuicao = CaixaEntradaObj.CodContribuicao

        frmNFServicoObj.CodigoCidadeCaixaEntrada = CaixaEntradaObj.CodigoCidadeCaixaEntrada
        frmNFServicoObj.InscricaoMunicipal = CaixaEntradaObj.InscricaoMunicipal
        If CaixaEntradaObj.CodigoGenericoNFServico.Trim.Length > 0 Then
            frmNFServicoObj.CodigoGenericoNFServicoPrestado = CaixaEntradaObj.CodigoGenericoNFServico
        End If
        frmNFServicoObj.CodigoGenericoNFServicoContratado = CaixaEntradaObj.CodigoGenericoNFServicoContratado

        If frmNFServicoObj.CodContribuicao.Trim.Length = 0 Then
            MsgBox("Codigo de Contribuição PIS/COFINS Default Não Especificado na Caixa de Entrada", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        frmNFServicoObj.CpfResponsavel = CaixaEntradaObj.CpfResponsavel
        frmNFServicoObj.NomeResponsavel = CaixaEntradaObj.NomeResponsavel
        frmNFServicoObj.EMailResponsavel = CaixaEntradaObj.EMailResponsavel
        frmNFServicoObj.CodigoUsuario = CaixaEntradaObj.CodigoUsuario
        frmNFServicoObj.CodigoContribuinte = CaixaEntradaObj.CodigoContribuinte
        frmNFServicoObj.NatRendPadraoR4080 = CaixaEntradaObj.NatRendPadraoR4080

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        frmNFServicoObj.ShowDialog()

    End Sub

    Private Sub mnuCAT42IxsaLor_Click(sender As Object, e As EventArgs) Handles mnuCAT42IxsaLor.Click

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim frmCAT42IxsaLorOBJ As New frmCAT42IxsaLor
        frmCAT42IxsaLorOBJ.CaixaEntrada = CaixaEntradaSelecionada
        frmCAT42IxsaLorOBJ.NomeCaixaEntrada = NomeCaixaEntradaSelecionada
        frmCAT42IxsaLorOBJ.Text = frmCAT42IxsaLorOBJ.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        frmCAT42IxsaLorOBJ.ShowDialog()

    End Sub

End Class
