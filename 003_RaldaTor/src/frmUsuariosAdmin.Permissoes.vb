' Loads a user's permissions and screen access into this admin form, lets the operator copy them
' from a chosen template user, and returns a selected template CPF to whoever opened the form.
' PopularPermissoesNosCampos and PopularPermissoesTelas both call ADM with the CPF and the DB2
' connection string, then read values off ADM into the controls. btnCopiarUsuarioTemplate_Click
' ties them together: it gets a CPF from a template dialog, fills fields and screens, then
' refreshes. Both populate methods end by clearing the form's Tag.
Imports System.Data.SqlClient
Imports HtmlAgilityPack

Partial Public Class frmUsuariosAdmin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The sender is late bound and must expose a Name property; its name decides which part of the
    ''' registration tab gets overwritten. The ADM properties read below are read only after
    ''' TrazerPermissoesDefault runs, so that call must stay first.
    ''' </summary>
    Private Sub PopularPermissoesNosCampos(ByVal sender As Object, ByVal CPF As String)
        'Popula as permissões baseado no CPF que o Master Informa.
        ADM.TrazerPermissoesDefault(My.Settings.ConnectionStringDB2, CPF, DataGridView2)

        'Popular os campos.

        'Essa Flag IF é para ele não repopular os dados cadastrais na aba Cadastrais.
        If sender.name <> "btnCopiarUsuarioTemplate" Then
            ' Any sender other than the copy button takes this branch, so address, CRC, city, UF
            ' and contact fields are replaced with the loaded user's values.
            txtEndereco.Text = ADM.Endereco
            txtBairro.Text = ADM.Bairro
            txtComplemento.Text = ADM.Complemento
            txtNro.Text = ADM.Nro
            txtCEP.Text = ADM.CEP
            txtCRC.Text = ADM.CRC
            txtCodigoCidade.Text = ADM.CodigoCidade
            txtCidade.Text = ADM.Cidade

            txtCodigoCidade.Text = ADM.CodigoCidade
            txtCidade.Text = ADM.Cidade
            cmbUF.SelectedValue = ADM.UF
            txtCNPJContabilista.Text = ADM.CNPJContabilista
            txtTelefone.Text = ADM.TelefoneContabilista
            txtFAX.Text = ADM.FAXContabilista
        Else
            ' When copying from a template, only the locality combo is set, to the first item
            ' whose text starts with the trimmed ADM.Localidade. If nothing matches, FindString
            ' returns -1 and the combo is left with no selection.
            cmbLocalidade.SelectedIndex = cmbLocalidade.FindString(ADM.Localidade.Trim())
        End If


        'Aba SPED
        chkAbaSPED.Checked = IIf(ADM.AbaSPED = "S", True, False)
        ' Each checkbox is checked only when its value is exactly "S". Lowercase "s", "N", an
        ' empty string or any other value leaves it unchecked.
        chkDigitarProdutoRelacionado.Checked = IIf(ADM.DigitarProdutoRelacionado = "S", True, False)
        chkBloqueioAplicacao.Checked = IIf(ADM.BloqueioAplicacao = "S", True, False)
        txtCfopBloqueio.Text = ADM.CfopBloqueio
        'Aba Permissões
        chkTrocarStatusNFE.Checked = IIf(ADM.TrocarStatusNFE = "S", True, False)
        chkExcluirArquivoECF.Checked = IIf(ADM.ExcluirArquivoECF = "S", True, False)
        chkExcluirNF1.Checked = IIf(ADM.ExcluirNF1 = "S", True, False)
        chkVerSenha.Checked = IIf(ADM.VerSenha = "S", True, False)
        chkMarcarNFEImpSPED.Checked = IIf(ADM.MarcarNFEImpSPED = "S", True, False)

        'Pegando Padrão de Manifestação
        Dim I As Integer
        Dim Y As Integer
        ' Selects the first item whose first character equals ADM.ManifestacaoDestinatario. For
        ' example, a value "1" picks the first item whose text begins with "1". With no match the
        ' previous selection stays, so an old value can remain on screen.
        For I = 0 To cmbManifestacaoDestinatario.Items.Count - 1
            If Mid(cmbManifestacaoDestinatario.Items(I).ToString, 1, 1) = ADM.ManifestacaoDestinatario Then
                cmbManifestacaoDestinatario.SelectedIndex = I
                Exit For
            End If
        Next
        'Pegando Padrão de ShadowCenter
        For Y = 0 To cmbShadowCenter.Items.Count - 1
            ' Same first-character match for the ShadowCenter default, with the same behaviour
            ' when nothing matches.
            If Mid(cmbShadowCenter.Items(Y).ToString, 1, 1) = ADM.ShadowCenter Then
                cmbShadowCenter.SelectedIndex = Y
                Exit For
            End If
        Next

        chkNaoPodeImprimirDANFE.Checked = IIf(ADM.NaoPodeImprimirDANFE = "S", True, False)
        chkManifestacaoCiencia.Checked = IIf(ADM.ManifestacaoCiencia = "S", True, False)
        chkManifestacaoConfirmacao.Checked = IIf(ADM.ManifestacaoConfirmacao = "S", True, False)
        chkManifestacaoDesconhecimento.Checked = IIf(ADM.ManifestacaoDesconhecimento = "S", True, False)
        chkManifestacaoOperNaoRealizada.Checked = IIf(ADM.ManifestacaoOperNaoRealizada = "S", True, False)
        chkRespeitaDataLimite.Checked = IIf(ADM.RespeitaDataLimite = "S", True, False)
        chkSubirXMLAdHoc.Checked = IIf(ADM.SubirXMLAdHoc = "S", True, False)
        chkConvSintegra.Checked = IIf(ADM.ConvSintegra = "S", True, False)

        chkPermCadastroProdutos.Checked = IIf(ADM.PermCadastroProdutos = "S", True, False)
        chkClassificarSolicitacao.Checked = IIf(ADM.ClassificarSolicitacao = "S", True, False)
        chkAtenderSolicitacao.Checked = IIf(ADM.AtenderSolicitacao = "S", True, False)
        chkCriarProdutosCAT.Checked = IIf(ADM.CriarProdutosCAT = "S", True, False)

        chkPermNotaServico.Checked = IIf(ADM.PermNotaServico = "S", True, False)
        chkPermSincronizacaoCad.Checked = IIf(ADM.PermSincronizacaoCad = "S", True, False)
        chkPermGestaoProcesso.Checked = IIf(ADM.PermGestaoProcesso = "S", True, False)
        chkPermMovimento.Checked = IIf(ADM.PermMovimento = "S", True, False)

        chkNaoValidarPorResponsabilidade.Checked = IIf(ADM.NaoValidarPorResponsabilidade = "S", True, False)
        ckbIgnorarIntervencao.Checked = IIf(ADM.IgnorarIntervencao = "S", True, False)
        chkHabilitarFilaTSPED.Checked = IIf(ADM.HabilitarFilaTSPED = "S", True, False)
        chkIntervencao.Checked = IIf(ADM.Intervencao = "S", True, False)
        chkValidaNCM.Checked = IIf(ADM.ValidaNCM = "S", True, False)

        ' These eleven checkboxes are the same set that btntodos and btnlimpar switch all on or
        ' all off.
        chkRecalcularMapa.Checked = IIf(ADM.RecalcularMapaVisaoSAT = "S", True, False)
        chkIncluiDesativadas.Checked = IIf(ADM.IncluiDesativadasVisaoSAT = "S", True, False)
        chkImprimir.Checked = IIf(ADM.ImprimirVisaoSAT = "S", True, False)
        chkRelatorioQuebraSequencial.Checked = IIf(ADM.RelatorioQuebraSequencialVisaoSAT = "S", True, False)
        chkAtalhoInexistente.Checked = IIf(ADM.AtalhoInexistenteVisaoSAT = "S", True, False)
        chkConsultarSefaz.Checked = IIf(ADM.ConsultarSefazVisaoSAT = "S", True, False)
        chkExcel.Checked = IIf(ADM.ExcelVisaoSAT = "S", True, False)
        chkSalvarChavesRecibos.Checked = IIf(ADM.SalvarChavesRecibosVisaoSAT = "S", True, False)
        chkExcluirChavesRecibos.Checked = IIf(ADM.ExcluirChavesRecibosVisaoSAT = "S", True, False)
        chkInformarRecibo.Checked = IIf(ADM.InformarReciboVisaoSAT = "S", True, False)
        chkDownloadContingenciaSAT.Checked = IIf(ADM.DownloadContingenciaSATVisaoSAT = "S", True, False)

        Dim J As Integer
        ' Same first-character match for the competence management combo.
        For J = 0 To (cmbGestaoCompetencia.Items.Count - 1)
            If Mid(cmbGestaoCompetencia.Items(J).ToString, 1, 1) = ADM.GestaoCompetencia Then
                cmbGestaoCompetencia.SelectedIndex = J
                Exit For
            End If
        Next
        chkTicketCompetenciaFechada.Checked = IIf(ADM.TicketCompetenciaFechada = "S", True, False)
        ' Clears the form's Tag after the fields are filled.
        Tag = ""
    End Sub

    ''' <summary>
    ''' Fills the given list box with the screens allowed for the CPF. The copy button passes
    ''' lstTelasTemplate here.
    ''' </summary>
    Private Sub PopularPermissoesTelas(ByVal lstTelas As ListBox, ByVal CPF As String)
        'TELAS
        ADM.TrazerPermissoesTelas(My.Settings.ConnectionStringDB2, CPF, lstTelas)
        Tag = ""
    End Sub

    Private Sub btnRetornar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetornar.Click
        ' An empty or blank CPF does not close the form and leaves CPFUsuarioTemplate unchanged.
        If txtCPF.Text.Trim.Length = 0 Then
            MsgBox("Nenhum Usuario Template Foi Selecionado!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        ' A caller that shows this form modally can read the trimmed CPF from CPFUsuarioTemplate
        ' after it closes.
        CPFUsuarioTemplate = txtCPF.Text.Trim
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnCopiarUsuarioTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopiarUsuarioTemplate.Click
        ' The target user's CPF must be filled in before a template can be copied onto it.
        If txtCPF.Text.Trim.Length = 0 Then
            MsgBox("Informe Primeiro o CPF do Usuario", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim F As New frmTORROREXTemplateUsuariosAdmin
        ' Both flags are set before ShowDialog, so the dialog opens already in template-selection
        ' mode.
        F.OperandoUsuarioTemplate = True
        F.SelecionarUsuarioTemplate = True
        F.ShowDialog()

        ' A blank CPF after the dialog closes means no template was chosen. The dialog is disposed
        ' and nothing on this form changes.
        If F.CPFUsuarioTemplate.Trim.Length = 0 Then
            MsgBox("Nenhum Usuário Template Foi Selecionado." & F.CPFUsuarioTemplate.Trim)
            F.Dispose()
            Exit Sub
        End If

        ' The button is passed on as sender, so the registration fields are kept and only the
        ' locality combo is set. The CPF is read before F.Dispose runs.
        Me.PopularPermissoesNosCampos(sender, F.CPFUsuarioTemplate.Trim)
        Me.PopularPermissoesTelas(lstTelasTemplate, F.CPFUsuarioTemplate.Trim)
        F.Dispose()
        ' The refresh runs last, after both the fields and the template screen list have been
        ' filled.
        btnRefreshPermissao_Click(sender, e)
    End Sub

    Private Sub btnManutencaoEspecial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManutencaoEspecial.Click
        ' Blocked when the settings mark the connection as the historical database.
        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Dim F As New frmRFDManutencoesEspeciais
        ' Uses the locality text up to the first "-". For example, "12-Centro" gives "12". Text
        ' with no dash is passed whole.
        F.Centralizador = cmbLocalidade.Text.ToString.Split("-")(0)
        ' The CPF is sent empty and the logged-in user from the settings is passed as Usuario.
        F.CPF = ""
        F.Usuario = My.Settings.UsuarioLogin
        F.ShowDialog()
        F.Dispose()
    End Sub

    Private Sub btntodos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btntodos.Click
        ' Checks all eleven SAT-view permissions. Only the checkboxes change here.
        chkRecalcularMapa.Checked = True
        chkIncluiDesativadas.Checked = True
        chkImprimir.Checked = True
        chkRelatorioQuebraSequencial.Checked = True
        chkAtalhoInexistente.Checked = True
        chkConsultarSefaz.Checked = True
        chkExcel.Checked = True
        chkSalvarChavesRecibos.Checked = True
        chkExcluirChavesRecibos.Checked = True
        chkInformarRecibo.Checked = True
        chkDownloadContingenciaSAT.Checked = True
    End Sub

    Private Sub btnlimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlimpar.Click
        ' Unchecks the same eleven SAT-view permissions that btntodos checks.
        chkRecalcularMapa.Checked = False
        chkIncluiDesativadas.Checked = False
        chkImprimir.Checked = False
        chkRelatorioQuebraSequencial.Checked = False
        chkAtalhoInexistente.Checked = False
        chkConsultarSefaz.Checked = False
        chkExcel.Checked = False
        chkSalvarChavesRecibos.Checked = False
        chkExcluirChavesRecibos.Checked = False
        chkInformarRecibo.Checked = False
        chkDownloadContingenciaSAT.Checked = False

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
