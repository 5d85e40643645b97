Partial Public Class frmTORROREXTemplateUsuariosAdmin

    ''' <summary>
    ''' Loads the permissions of the given CPF into ADM and the grid, then copies them into the
    ''' controls. The sender's Name chooses what is copied, and sender is late-bound, so it must be
    ''' a control with a Name property.
    ''' </summary>
    Private Sub PopularPermissoesNosCampos(ByVal sender As Object, ByVal CPF As String)
        'Popula as permissões baseado no CPF que o Master Informa.
        ADM.TrazerPermissoesDefault(My.Settings.ConnectionStringDB2, CPF, DataGridView2)

        'Popular os campos.

        'Essa Flag IF é para ele não repopular os dados cadastrais na aba Cadastrais.
        If sender.name <> "btnCopiarUsuarioTemplate" Then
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
            ' FindString is a case-insensitive prefix match. If nothing matches it returns -1,
            ' which clears the hub selection.
            cmbLocalidade.SelectedIndex = cmbLocalidade.FindString(ADM.Localidade.Trim())
        End If


        'Aba SPED
        chkAbaSPED.Checked = IIf(ADM.AbaSPED = "S", True, False)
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
        For I = 0 To cmbManifestacaoDestinatario.Items.Count - 1
            ' Items are matched on their first character only. A code of "2" selects the first
            ' item whose text starts with "2". If no item matches, or the code is longer than one
            ' character, the previous selection stays.
            If Mid(cmbManifestacaoDestinatario.Items(I).ToString, 1, 1) = ADM.ManifestacaoDestinatario Then
                cmbManifestacaoDestinatario.SelectedIndex = I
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

        chkHabilitarFilaTSPED.Checked = IIf(ADM.HabilitarFilaTSPED = "S", True, False)
        chkIntervencao.Checked = IIf(ADM.Intervencao = "S", True, False)
        chkValidaNCM.Checked = IIf(ADM.ValidaNCM = "S", True, False)

        ' These eleven SAT-view boxes are the same set that btntodos and btnlimpar change. Keep
        ' the three lists in step.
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
        ' Uses the same first-character match as the manifestation combo.
        For J = 0 To (cmbGestaoCompetencia.Items.Count - 1)
            If Mid(cmbGestaoCompetencia.Items(J).ToString, 1, 1) = ADM.GestaoCompetencia Then
                cmbGestaoCompetencia.SelectedIndex = J
                Exit For
            End If
        Next
        chkTicketCompetenciaFechada.Checked = IIf(ADM.TicketCompetenciaFechada = "S", True, False)
        Tag = ""
    End Sub

End Class
