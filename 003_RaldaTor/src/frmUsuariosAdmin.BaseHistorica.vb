' Administrative user-maintenance form handlers that keep a user's permission flags, password and
' location data consistent across databases. The replicate button either copies the saved flags to
' every centralizer listed in lstSim, or, on a historical-server install, writes the user into the
' historical base through AtualizaBaseHistorica. The form's Tag acts as shared edit state: "load"
' suppresses change tracking, "sujo" marks unsaved permission edits and blocks replication until
' they are saved. Other handlers open picker, log and screen-permission dialogs and reset the
' password of the user whose CPF is on screen.
Imports System.Data.SqlClient
Imports TORROREXFuncoes

Partial Public Class frmUsuariosAdmin
    Inherits System.Windows.Forms.Form

    Private Sub btnReplicarFlagPermissoes_Click(sender As Object, e As EventArgs) Handles btnReplicarFlagPermissoes.Click
        ' On a historical-server install the button's meaning changes: it upserts the current user
        ' into the historical base and skips all replication checks and confirmations below.
        If My.Settings.EstaServidorHistorico = "S" Then
            Call AtualizaBaseHistorica()
            Exit Sub
        End If

        Dim Msg         As String
        Dim Centralizad As String
        Dim C           As Integer
        Dim Resp        As MsgBoxResult
        Dim Erro        As Exception

        If Me.lstSim.Items.Count = 0 Then
            MsgBox("Nenhum Centralizador Permitido para o Usuário", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' Replication reads permissions from the database, so unsaved edits flagged by
        ' SujarTela_CheckedChanged would be silently ignored; refusing here prevents replicating
        ' stale flags.
        If Me.Tag = "sujo" Then
            MsgBox("Houve Alerações de Permissões que não Foram Salvas! Impossivel Replicar Permissões.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        ' sender is late-bound here; when the caller passes a control named btnSalvar, the warning
        ' and Yes/No confirmation are skipped so a save can replicate without prompting.
        If sender.name <> "btnSalvar" Then
            Msg = "ATENÇÃO USUÁRIO:" & vbNewLine
            Msg += vbNewLine & "Alterações Feitas nas Opções de Permissões Só Serão Replicadas as que estiverem Salvas." & vbNewLine
            Msg += vbNewLine & "Tenha certeza de que tenha sido salvo qualquer alteraçao efetuada antes de continuar a execução desta Funcionalidade." & vbNewLine
            MsgBox(Msg, MsgBoxStyle.Exclamation, "MENSAGEM")

            Resp = MsgBox("Deseja Replicar as Opções de Permissões Salvas para Todos os Centralizadores Selecionados que Constam Relacionados como Permitidos ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM")
            If Resp = MsgBoxResult.No Then Exit Sub
        End If


        Try

            ' Builds a pipe-separated list of trimmed centralizer codes, e.g. items "01" and "02"
            ' give "01|02|", and the Mid call then drops the trailing pipe to give "01|02".
            Centralizad = ""
            For C = 0 To Me.lstSim.Items.Count - 1
                Centralizad += Me.lstSim.Items(C).Text.Trim & "|"
            Next
            ' lstSim was checked non-empty above, so this guard only matters if every item text is
            ' blank.
            If Not Centralizad.Trim.Length = 0 Then
                Centralizad = Mid(Centralizad, 1, Centralizad.Trim.Length - 1)
                AtualizarCentralizadores(btnReplicarFlagPermissoes, Centralizad)
            End If

            ' Success is reported even when the list was blank and nothing was sent, because the
            ' message sits outside the guard.
            MsgBox("Processamento Concluído Com Sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")

        Catch Erro
            MsgBox("Mensagem Banco de Dados: " & Erro.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Sub SujarTela_CheckedChanged(sender As Object, e As EventArgs) Handles chkSubirXMLAdHoc.CheckedChanged, chkManifestacaoOperNaoRealizada.CheckedChanged, _
                                                                                   chkManifestacaoDesconhecimento.CheckedChanged, chkManifestacaoConfirmacao.CheckedChanged, chkManifestacaoCiencia.CheckedChanged, _
                                                                                   chkConvSintegra.CheckedChanged, chkExcluirNF1.CheckedChanged, cmbShadowCenter.SelectedIndexChanged, _
                                                                                   chkAbaSPED.CheckedChanged, chkValidaNCM.CheckedChanged, chkIntervencao.CheckedChanged, chkPermSincronizacaoCad.CheckedChanged, _
                                                                                   chkVerSenha.CheckedChanged, chkExcluirArquivoECF.CheckedChanged, chkNaoPodeImprimirDANFE.CheckedChanged, chkTrocarStatusNFE.CheckedChanged, _
                                                                                   chkMarcarNFEImpSPED.CheckedChanged, txtCfopBloqueio.TextChanged, chkRespeitaDataLimite.CheckedChanged, chkDigitarProdutoRelacionado.CheckedChanged, _
                                                                                   chkBloqueioAplicacao.CheckedChanged, chkPermNotaServico.CheckedChanged, chkHabilitarFilaTSPED.CheckedChanged, chkPermCadastroProdutos.CheckedChanged, _
                                                                                   cmbManifestacaoDestinatario.SelectedIndexChanged
        ' While the form is being filled ("load") control changes are not user edits, so the Tag
        ' is left alone; any other change marks the screen dirty, which blocks replication until
        ' saved.
        If Me.Tag = "load" Then
        Else
            Me.Tag = "sujo"
        End If
    End Sub

    Private Sub chkBloqueioAplicacao_CheckedChanged(sender As Object, e As EventArgs) Handles chkBloqueioAplicacao.CheckedChanged
        ' The CFOP box is shown only while application blocking is checked; the same event also
        ' runs SujarTela_CheckedChanged, so toggling it both changes visibility and marks the
        ' screen dirty.
        If chkBloqueioAplicacao.Checked Then
            txtCfopBloqueio.Visible = True
        Else
            txtCfopBloqueio.Visible = False
        End If
    End Sub

    Private Sub cmdMunicipio_Click(sender As Object, e As EventArgs) Handles cmdMunicipio.Click
        ' The municipality picker is scoped to a state, so a UF must be chosen first.
        If cmbUF.Text.Trim.Length = 0 Then
            MsgBox("Selecione Primeiro o Estado", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            Dim fMunicipio As New TORROREXFuncoes.frm99
            fMunicipio.UF = cmbUF.Text
            fMunicipio.Tabela = "TORROREXMunicipio"
            fMunicipio.ConnectionStringDB = My.Settings.ConnectionStringDB
            fMunicipio.ShowDialog()

            ' An empty selected code means the picker was closed without a choice, and the current
            ' city fields are kept.
            If Not fMunicipio.SelecionadoCodigo.Length = 0 Then
                Me.txtCodigoCidade.Text = fMunicipio.SelecionadoCodigo.Trim
                Me.txtCidade.Text = fMunicipio.SelecionadoDescricao.Trim
            End If
        End If
    End Sub

    Private Sub btnResetSenha_Click(sender As Object, e As EventArgs) Handles btnResetSenha.Click
        If MsgBox("Deseja Fazer Reiniciar a Senha do Usuário Selecionado ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        ' The reset is logged to LoginTrace.TXT before the call and again with the error text if
        ' it fails, so the trace shows attempts even when the database call throws.
        Funcoes.GravaLogOperacao("", "", "Validando Login: " & Me.txtCPF.Text.Trim & " - Fazendo o *RESET* da Senha", "LoginTrace.TXT")

        Try
            ' The new password argument is empty; the confirmation below tells the admin the user
            ' will be asked for a new password at next login.
            ADM.AlterarSenhaUsuario(My.Settings.ConnectionStringDB2, Me.txtCPF.Text, "")
            MsgBox("Senha Reiniciada Com Sucesso! Será solicitado ao usuário entrar com a nova senha no proximo login!", MsgBoxStyle.Exclamation, "MENSASGEM")
        Catch erro As Exception
            Funcoes.GravaLogOperacao("", "", "Validando Login: " & Me.txtCPF.Text.Trim & " - Erro ao fazer o *RESET* da Senha: " & erro.Message, "LoginTrace.TXT")
            MsgBox(erro.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
        End Try
    End Sub

    Private Sub btnConsultaLOG_Click(sender As Object, e As EventArgs) Handles btnConsultaLOG.Click
        ' OrigemConsulta tags the log query as coming from this user-maintenance screen.
        Dim frmLOG As New TORROREXFuncoes.frmSPEDConsultaLOG(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB, "")
        frmLOG.OrigemConsulta = "GFE_CADUSU"
        frmLOG.ShowDialog()

    End Sub

    ''' <summary>
    ''' Inserts or updates the on-screen user in the historical base, using ConnectionStringDB. CPF
    ''' ownership is checked first; permission flags come from ADM's stored "S"/other values rather
    ''' than from the checkboxes, while personal and address data come from the form fields.
    ''' </summary>
    Private Sub AtualizaBaseHistorica()
        Dim UsuariosHistorico As TORROREXFuncoes.Usuarios = New TORROREXFuncoes.Usuarios(My.Settings.UsuarioLogin)
        Dim Usuarios As TORROREXFuncoes.Usuarios
        Dim UsuarioExiste As Boolean = False
        Dim UsuDiferente As Boolean
        Dim UsuEncontrado As String = ""

        ' UsuarioExiste, UsuDiferente and UsuEncontrado are passed in and read afterwards:
        ' UsuEncontrado decides whether to abort, UsuarioExiste decides insert versus update.
        UsuariosHistorico.VerificaExistenciaUsuarioCPF(Me.txtCPF.Text.Trim, UsuarioExiste, UsuDiferente, UsuEncontrado, My.Settings.ConnectionStringDB)

        ' A non-empty UsuEncontrado means the CPF belongs to another user in the historical base,
        ' so nothing is written.
        If Not UsuEncontrado.Trim.Length = 0 Then
            MsgBox("Na Base Histórica este CPF ja esta associado a outro usuario " & UsuEncontrado & " e não pode ser associado a este usuario " & Me.txtUsuario.Text, MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Usuarios = New TORROREXFuncoes.Usuarios(My.Settings.UsuarioLogin)

        Usuarios.DB.ConnectionString = My.Settings.ConnectionStringDB
        Usuarios.CPF = Me.txtCPF.Text
        ' The Usuario property is filled with the CPF, not with txtUsuario.
        Usuarios.Usuario = Me.txtCPF.Text

        Usuarios.Nome = Me.txtNome.Text
        Usuarios.Email = ADM.Email


        ' Only the first character of the status text is tested: a status starting with "A" sets
        ' Ativo, anything else, including empty, clears it.
        If Mid(Me.cmbStatus.Text, 1, 1) = "A" Then
            Usuarios.Ativo = True
        Else
            Usuarios.Ativo = False
        End If

        ' Each ADM flag maps to True only when it is exactly "S"; any other value, including
        ' empty, gives False. ManifestacaoDestinatario, CfopBloqueio and GestaoCompetencia are
        ' copied as they are.
        Usuarios.AbaSPED = IIf(ADM.AbaSPED = "S", True, False)
        Usuarios.DigitarProdutoRelacionado = IIf(ADM.DigitarProdutoRelacionado = "S", True, False)
        Usuarios.BloqueioAplicacao = IIf(ADM.BloqueioAplicacao = "S", True, False)
        Usuarios.CfopBloqueio = ADM.CfopBloqueio
        Usuarios.TrocarStatusNFE = IIf(ADM.TrocarStatusNFE = "S", True, False)
        Usuarios.ExcluirArquivoECF = IIf(ADM.ExcluirArquivoECF = "S", True, False)
        Usuarios.ExcluirNF1 = IIf(ADM.ExcluirNF1 = "S", True, False)
        Usuarios.VerSenha = IIf(ADM.VerSenha = "S", True, False)
        Usuarios.MarcarNFEImpSPED = IIf(ADM.MarcarNFEImpSPED = "S", True, False)
        Usuarios.ManifestacaoDestinatario = ADM.ManifestacaoDestinatario
        Usuarios.NaoPodeImprimirDANFE = IIf(ADM.NaoPodeImprimirDANFE = "S", True, False)
        Usuarios.ManifestacaoCiencia = IIf(ADM.ManifestacaoCiencia = "S", True, False)
        Usuarios.ManifestacaoConfirmacao = IIf(ADM.ManifestacaoConfirmacao = "S", True, False)
        Usuarios.ManifestacaoDesconhecimento = IIf(ADM.ManifestacaoDesconhecimento = "S", True, False)
        Usuarios.ManifestacaoOperNaoRealizada = IIf(ADM.ManifestacaoOperNaoRealizada = "S", True, False)
        Usuarios.RespeitaDataLimite = IIf(ADM.RespeitaDataLimite = "S", True, False)
        Usuarios.SubirXMLAdHoc = IIf(ADM.SubirXMLAdHoc = "S", True, False)
        Usuarios.ConvSintegra = IIf(ADM.ConvSintegra = "S", True, False)
        Usuarios.PermCadastroProdutos = IIf(ADM.PermCadastroProdutos = "S", True, False)
        Usuarios.ClassificarSolicitacao = IIf(ADM.ClassificarSolicitacao = "S", True, False)
        Usuarios.AtenderSolicitacao = IIf(ADM.AtenderSolicitacao = "S", True, False)
        Usuarios.CriarProdutosCAT = IIf(ADM.CriarProdutosCAT = "S", True, False)
        Usuarios.PermNotaServico = IIf(ADM.PermNotaServico = "S", True, False)
        Usuarios.PermSincronizacaoCad = IIf(ADM.PermSincronizacaoCad = "S", True, False)
        Usuarios.PermGestaoProcesso = IIf(ADM.PermGestaoProcesso = "S", True, False)
        Usuarios.PermMovimento = IIf(ADM.PermMovimento = "S", True, False)
        Usuarios.HabilitarFilaTSPED = IIf(ADM.HabilitarFilaTSPED = "S", True, False)
        Usuarios.Intervencao = IIf(ADM.Intervencao = "S", True, False)
        Usuarios.ValidaNCM = IIf(ADM.ValidaNCM = "S", True, False)
        Usuarios.GestaoCompetencia = ADM.GestaoCompetencia
        Usuarios.TicketCompetenciaFechada = IIf(ADM.TicketCompetenciaFechada = "S", True, False)
        Usuarios.Endereco = Me.txtEndereco.Text
        Usuarios.Bairro = Me.txtBairro.Text
        Usuarios.Complemento = Me.txtComplemento.Text
        Usuarios.Nro = Me.txtNro.Text
        Usuarios.CEP = Me.txtCEP.Text
        Usuarios.CRC = Me.txtCRC.Text

        Usuarios.CNPJContabilista = Me.txtCNPJContabilista.Text.Trim
        Usuarios.TelefoneContabilista = Me.txtTelefone.Text.Trim
        Usuarios.FAXContabilista = Me.txtFAX.Text.Trim

        Usuarios.CodigoCidade = Me.txtCodigoCidade.Text
        Usuarios.Cidade = Me.txtCidade.Text
        Usuarios.CodigoCidade = Me.txtCodigoCidade.Text
        Usuarios.Cidade = Me.txtCidade.Text
        Usuarios.UF = Me.cmbUF.SelectedValue

        ' Existence comes from the CPF check above; only failures are reported, and a successful
        ' insert or update shows no message.
        If Not UsuarioExiste Then
            If Usuarios.IncluirRegistro() = False Then
                MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            Else

            End If
        Else
            If Usuarios.AlterarRegistro() = False Then
                MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            Else

            End If
        End If
    End Sub

    Private Sub btnPermissaoTelas_Click(sender As Object, e As EventArgs) Handles btnPermissaoTelas.Click
        Dim formTelas As frmRFDPermissaoTelas

        ' Screen permissions are keyed by CPF and by the profile in the PerfilUsuario cell of the
        ' first selected grid row, so both a CPF and a selected row are required.
        If Me.txtCPF.Text.Trim.Length = 0 Then Exit Sub
        If Me.DataGridView1.Rows.Count = 0 OrElse Me.DataGridView1.SelectedRows.Count = 0 Then Exit Sub
        formTelas = New frmRFDPermissaoTelas
        formTelas.CPF = Me.txtCPF.Text.Trim
        formTelas.perfilusu = Me.DataGridView1.SelectedRows(0).Cells("PerfilUsuario").Value
        formTelas.ShowDialog()
    End Sub

End Class
