' Grants selected users access to selected centralizers and inboxes, then creates or updates each
' user's record in every chosen centralizer's own database. Selecting centralizers builds a
' quoted, comma-joined list in the Centralizador field, which drives the loading of the inbox and
' user lists. Saving checks that all three lists have a selection, asks for confirmation, applies
' the permissions through ADM, and then calls AtualizarCentralizadores once per centralizer. That
' call resolves the centralizer's database connection and copies default permissions into each
' user's record there. Usuario must be set by the caller before the form loads, because Form_Load
' already uses it.
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports System.Web.Mail
Imports System.Security.Cryptography

Public Class frmRFDManutencoesEspeciais
    ''' <summary>
    ''' Funcoes resolves servers and connection strings for a centralizer, while ADM, built for the
    ''' logged-in user, fills the lists and applies permissions.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Dim ADM As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
    Public CPF As String = ""
    ''' <summary>
    ''' Passed to every list-population call, so it scopes which centralizers and inboxes appear.
    ''' </summary>
    Public Usuario As String = ""
    ''' <summary>
    ''' Rebuilt on every selection change, never appended to, so it always mirrors the current
    ''' selection.
    ''' </summary>
    Public Centralizador As String = ""

    ''' <summary>
    ''' Only the centralizer list is filled here; the inbox and user lists stay empty until a
    ''' centralizer is selected.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, _
                          ByVal e As System.EventArgs) Handles MyBase.Load
        'Carrega Centralizadores 
        ADM.PopularListaCentralizadores(lstCentralizadores, Usuario, My.Settings.ConnectionStringDB2)
    End Sub

    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.Click
        ' Closes first and then disposes, so the form instance cannot be shown again afterwards.
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The checks run in order and return at the first empty list, so only one error message
    ''' appears per click.
    ''' </summary>
    Private Sub btnRefreshPermissao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvarPermissoes.Click
        If lstCentralizadores.SelectedItems.Count = 0 Then
            MsgBox("Selecione ao Menos um Centralizador para Prosseguir!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ERRO")
            Exit Sub
        End If

        If lstCaixaEntrada.SelectedItems.Count = 0 Then
            MsgBox("Selecione ao Menos uma Caixa de Entrada para Prosseguir!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ERRO")
            Exit Sub
        End If

        If lstUsuarios.SelectedItems.Count = 0 Then
            MsgBox("Selecione ao Menos um Usuário para Prosseguir!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ERRO")
            Exit Sub
        End If

        Dim msg As String = "Serão Aplicadas as Seguintes Permissões: " & vbCrLf & vbCrLf
        msg = msg & "Centralizadores: " & vbCrLf
        For i = 0 To lstCentralizadores.SelectedItems.Count - 1
            ' Centralizer and inbox entries are read through Text, while user entries at the loop
            ' below use ToString, matching how each list holds its items.
            msg = msg & "- " & lstCentralizadores.SelectedItems.Item(i).Text & vbCrLf
        Next
        msg = msg & vbCrLf & "Caixas de Entrada: " & vbCrLf
        For i = 0 To lstCaixaEntrada.SelectedItems.Count - 1
            msg = msg & "- " & lstCaixaEntrada.SelectedItems.Item(i).Text & vbCrLf
        Next
        msg = msg & vbCrLf & "Usuários: " & vbCrLf
        For i = 0 To lstUsuarios.SelectedItems.Count - 1
            msg = msg & "- " & lstUsuarios.SelectedItems.Item(i).ToString & vbCrLf
        Next
        msg = msg & vbCrLf & "Confirma?"

        ' Nothing is written unless the user presses OK; Cancel leaves all three selections as
        ' they are.
        If MsgBox(msg, MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Confirma?") = MsgBoxResult.Ok Then
            Try
                ' The central permission step runs before any per-centralizer update; if it
                ' throws, no centralizer database is touched.
                ADM.AplicarUsuários(lstCentralizadores, lstCaixaEntrada, lstUsuarios, My.Settings.ConnectionStringDB2)

                ' If one centralizer fails with an exception, the centralizers already processed
                ' keep their changes, because nothing here undoes them.
                For i = 0 To lstCentralizadores.SelectedItems.Count - 1
                    Call AtualizarCentralizadores(lstCentralizadores.SelectedItems.Item(i).Text.Trim(), lstUsuarios)
                Next

                ' AtualizarCentralizadores reports its own refusals by message box and returns
                ' normally, so this message still appears after such a refusal.
                MsgBox("Usuário Aplicado com Sucesso!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ERRO")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes each selected user into one centralizer's database, inserting new users and updating
    ''' existing ones, using defaults read from the central database.
    ''' </summary>
    Private Sub AtualizarCentralizadores(ByVal Centralizador As String, ByVal lstUsuarios As ListBox)

        Dim Usuarios As New TORROREXFuncoes.Usuarios(My.Settings.UsuarioLogin)

        'recuperando as tags dos servidores e banco dados - inicio
        Dim ServidorRFDBDL As String = ""
        Dim BDL As String = ""
        Dim UsuarioRFDBDL As String = ""
        Dim SenhaRFDBDL As String = ""
        Dim ServidorPSQL As String = ""
        Dim BDP As String = ""
        Dim UsuarioPSQL As String = ""
        Dim SenhaPSQL As String = ""
        Dim ServidorSPED As String = ""
        Dim BDSPED As String = ""
        Dim Email As String = ""
        ' The centralizer id and the fixed values below are inputs to the server lookup; the empty
        ' variables above are passed for the call to fill in.
        Dim idCentralizador As String = Centralizador
        Dim cidCentralizador As String = ""
        Dim Online As String = "ONLI"
        Dim PaisBrasil As String = "C"

        ' Of the values this call fills in, only BDL and ServidorRFDBDL are read afterwards, to
        ' build the connection string.
        Call Funcoes.RecuperaServidoresDatabases2(ServidorRFDBDL, BDL, UsuarioRFDBDL, SenhaRFDBDL, ServidorPSQL, BDP, UsuarioPSQL, SenhaPSQL, ServidorSPED, BDSPED, My.Settings.ConnectionStringDB2, idCentralizador, cidCentralizador, Online, PaisBrasil)
        'recuperando as tags dos servidores e banco dados - fim

        Dim conexaoRFD As String = ""
        ' conexaoRFD is used for both the existence check and the insert or update, so both act on
        ' the same centralizer database.
        conexaoRFD = Funcoes.RetornaProviderDatabaseCentralizador(BDL, "P", ServidorRFDBDL, "", "", "", "")

        For i = 0 To lstUsuarios.SelectedItems.Count - 1

            ' These are reset for each user so that one user's lookup result cannot carry over to
            ' the next.
            Dim jaautorizado As Boolean = False
            Dim ativo As Boolean = False
            Dim nome As String = ""
            ' Each user item is read as "CPF-Name": the text before the first "-" is the CPF used
            ' for lookups and login, and the text after it is the name. For "12345-Ana-Maria", CPF
            ' is "12345" and the name stored is "Ana-Maria".
            Call Usuarios.VerificaExistenciaUsuarioCPF(lstUsuarios.SelectedItems.Item(i).ToString.Split("-")(0), jaautorizado, ativo, nome, conexaoRFD)

            'só permite um login por CPF have... por enquanto
            If nome.Trim.Length <> 0 Then
                ' Exit Sub ends the whole method, not just this user, so later selected users are
                ' skipped for this centralizer.
                MsgBox("No Centralizador " & Centralizador & " este CPF ja esta associado a outro usuario " & nome & " e não pode ser associado a este usuario " & lstUsuarios.SelectedItems.Item(i).ToString, MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If

            ' The Seguranca object is keyed by the selected user's CPF, and
            ' TrazerPermissoesDefault fills in the properties copied below.
            Dim DadosSeguranca As New TORROREXFuncoes.Seguranca(lstUsuarios.SelectedItems.Item(i).ToString.Split("-")(0))

            DadosSeguranca.TrazerPermissoesDefault(My.Settings.ConnectionStringDB2, lstUsuarios.SelectedItems.Item(i).ToString.Split("-")(0), Nothing)
            ' A fresh Usuarios object is created for each user, so no field value carries over
            ' between iterations.
            Dim usuario2test As New TORROREXFuncoes.Usuarios(My.Settings.UsuarioLogin)

            'Entrando com conteúdo do campo 1 da tabela user - sql (adicionar)
            usuario2test.DB.ConnectionString = conexaoRFD
            usuario2test.CPF = lstUsuarios.SelectedItems.Item(i).ToString.Split("-")(0)
            ' The login is set to the CPF itself, so Usuario and CPF are always equal here.
            usuario2test.Usuario = lstUsuarios.SelectedItems.Item(i).ToString.Split("-")(0)
            ' The limit of 2 keeps hyphens inside the name. An item with no "-" gives a
            ' one-element array, so index 1 throws and the caller's catch shows the error.
            usuario2test.Nome = lstUsuarios.SelectedItems.Item(i).ToString.Split(New Char() {"-"c}, 2)(1)
            usuario2test.Email = DadosSeguranca.Email
            ' Active is forced on whatever the lookup returned in ativo.
            usuario2test.Ativo = True

            ' Only an exact "S" becomes True; "s", an empty string or any other text becomes
            ' False.
            usuario2test.AbaSPED = IIf(DadosSeguranca.AbaSPED = "S", True, False)
            usuario2test.DigitarProdutoRelacionado = IIf(DadosSeguranca.DigitarProdutoRelacionado = "S", True, False)
            usuario2test.BloqueioAplicacao = IIf(DadosSeguranca.BloqueioAplicacao = "S", True, False)
            ' CfopBloqueio, ManifestacaoDestinatario and GestaoCompetencia are copied unchanged
            ' rather than converted from "S".
            usuario2test.CfopBloqueio = DadosSeguranca.CfopBloqueio
            usuario2test.TrocarStatusNFE = IIf(DadosSeguranca.TrocarStatusNFE = "S", True, False)
            usuario2test.ExcluirArquivoECF = IIf(DadosSeguranca.ExcluirArquivoECF = "S", True, False)
            usuario2test.ExcluirNF1 = IIf(DadosSeguranca.ExcluirNF1 = "S", True, False)
            usuario2test.VerSenha = IIf(DadosSeguranca.VerSenha = "S", True, False)
            usuario2test.MarcarNFEImpSPED = IIf(DadosSeguranca.MarcarNFEImpSPED = "S", True, False)
            usuario2test.ManifestacaoDestinatario = DadosSeguranca.ManifestacaoDestinatario
            usuario2test.NaoPodeImprimirDANFE = IIf(DadosSeguranca.NaoPodeImprimirDANFE = "S", True, False)
            usuario2test.ManifestacaoCiencia = IIf(DadosSeguranca.ManifestacaoCiencia = "S", True, False)
            usuario2test.ManifestacaoConfirmacao = IIf(DadosSeguranca.ManifestacaoConfirmacao = "S", True, False)
            usuario2test.ManifestacaoDesconhecimento = IIf(DadosSeguranca.ManifestacaoDesconhecimento = "S", True, False)
            usuario2test.ManifestacaoOperNaoRealizada = IIf(DadosSeguranca.ManifestacaoOperNaoRealizada = "S", True, False)
            usuario2test.RespeitaDataLimite = IIf(DadosSeguranca.RespeitaDataLimite = "S", True, False)
            usuario2test.SubirXMLAdHoc = IIf(DadosSeguranca.SubirXMLAdHoc = "S", True, False)
            usuario2test.ConvSintegra = IIf(DadosSeguranca.ConvSintegra = "S", True, False)
            usuario2test.PermCadastroProdutos = IIf(DadosSeguranca.PermCadastroProdutos = "S", True, False)
            usuario2test.ClassificarSolicitacao = IIf(DadosSeguranca.ClassificarSolicitacao = "S", True, False)
            usuario2test.AtenderSolicitacao = IIf(DadosSeguranca.AtenderSolicitacao = "S", True, False)
            usuario2test.CriarProdutosCAT = IIf(DadosSeguranca.CriarProdutosCAT = "S", True, False)
            usuario2test.PermNotaServico = IIf(DadosSeguranca.PermNotaServico = "S", True, False)
            usuario2test.PermSincronizacaoCad = IIf(DadosSeguranca.PermSincronizacaoCad = "S", True, False)
            usuario2test.PermGestaoProcesso = IIf(DadosSeguranca.PermGestaoProcesso = "S", True, False)
            usuario2test.PermMovimento = IIf(DadosSeguranca.PermMovimento = "S", True, False)
            usuario2test.HabilitarFilaTSPED = IIf(DadosSeguranca.HabilitarFilaTSPED = "S", True, False)
            usuario2test.Intervencao = IIf(DadosSeguranca.Intervencao = "S", True, False)
            usuario2test.ValidaNCM = IIf(DadosSeguranca.ValidaNCM = "S", True, False)
            usuario2test.GestaoCompetencia = DadosSeguranca.GestaoCompetencia
            usuario2test.TicketCompetenciaFechada = IIf(DadosSeguranca.TicketCompetenciaFechada = "S", True, False)

            'Endereço
            usuario2test.Endereco = DadosSeguranca.Endereco
            ' Address and accountant data are copied as read from the defaults, with no checks.
            usuario2test.Bairro = DadosSeguranca.Bairro
            usuario2test.Complemento = DadosSeguranca.Complemento
            usuario2test.Nro = DadosSeguranca.Nro
            usuario2test.CEP = DadosSeguranca.CEP
            usuario2test.CRC = DadosSeguranca.CRC
            usuario2test.CodigoCidade = DadosSeguranca.CodigoCidade
            usuario2test.Cidade = DadosSeguranca.Cidade
            usuario2test.UF = DadosSeguranca.UF
            usuario2test.CNPJContabilista = DadosSeguranca.CNPJContabilista
            usuario2test.TelefoneContabilista = DadosSeguranca.TelefoneContabilista
            usuario2test.FAXContabilista = DadosSeguranca.FAXContabilista

            ' The jaautorizado flag from the earlier lookup decides between insert and update.
            If jaautorizado = False Then
                ' A failed save stops the method, leaving later users in this centralizer
                ' unprocessed.
                If usuario2test.IncluirRegistro() = False Then
                    MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Sub
                End If
            Else
                ' As with insert, a failed update ends the loop for all remaining users.
                If usuario2test.AlterarRegistro() = False Then
                    MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Sub
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the centralizer filter from the current selection and reloads the dependent lists.
    ''' </summary>
    Private Sub lstCentralizadores_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCentralizadores.SelectedIndexChanged
        Me.Centralizador = ""
        'pegando centralizadoresB selecionados
        For i = 0 To lstCentralizadores.SelectedItems.Count - 1
            ' Each selected centralizer is quoted by Funcoes.aspas and followed by a comma; two
            ' selections give the first quoted value, a comma, the second quoted value and a
            ' trailing comma.
            Centralizador = Centralizador & Funcoes.aspas(lstCentralizadores.SelectedItems.Item(i).Text.Trim()) & ","
        Next

        ' With nothing selected, the inbox and user lists are not reloaded and keep their previous
        ' contents.
        If Centralizador <> "" Then
            ' Drops the trailing comma by keeping all but the last character, leaving a list ready
            ' for the loaders below.
            Centralizador = Mid(Centralizador, 1, Centralizador.Trim.Length - 1)

            'Carrega Caixa de Entrada
            ADM.PopularListaCaixaEntrada(lstCaixaEntrada, Centralizador, Usuario, My.Settings.ConnectionStringDB2)

            'Carrega Usuários
            ADM.PopularListViewUsuariosAutorizados(lstUsuarios, My.Settings.ConnectionStringDB2, Centralizador, "<todos>", My.Settings.PerfilUsuario)
        End If
    End Sub
End Class
