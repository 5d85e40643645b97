Partial Public Class frmNF3e

    ''' <summary>
    ''' Shows the clicked note in the tabs: its header, parties, totals and items, read by
    ''' ArquivoNF3e.PopulaDadosGeralNota, whose fields carry the names of the screen's fields.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        If e.RowIndex < 0 Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()

            Dim Linha As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
            Dim Nota As New ArquivoNF3e
            Nota.DB.ConnectionString = My.Settings.ConnectionStringDB
            Nota.CNPJCPFEmitente = Linha.Cells("CNPJCPFEmitente").Value.ToString.Trim
            Nota.NumeroNF3e = Linha.Cells("NumeroNF3e").Value.ToString.Trim
            Nota.Serie = Linha.Cells("Serie").Value.ToString.Trim

            Dim Itens As New DataSet
            Nota.PopulaDadosGeralNota(Itens, Identificacao)

            txtObsContribuinte2.Text = Nota.ObsContribuinte2
            txtObsContribuinte5.Text = Nota.ObsContribuinte5
            txtObsContribuinte4.Text = Nota.ObsContribuinte4
            txtObsContribuinte3.Text = Nota.ObsContribuinte3
            txtTotalIRRFRetido.Text = Nota.TotalIRRFRetido
            txtTotalCSLLRetida.Text = Nota.TotalCSLLRetida
            txtTotalCOFINSEfetivo.Text = Nota.TotalCOFINSEfetivo
            txtTotalPISEfetivo.Text = Nota.TotalPISEfetivo
            txtDataApresentacaoFatura.Text = Nota.DataApresentacaoFatura
            txtNumeroFatura.Text = Nota.NumeroFatura
            txtCompetenciaFatura.Text = Nota.CompetenciaFatura
            txtDataProximaLeituraFatura.Text = Nota.DataProximaLeituraFatura
            txtDataVencimentoFatura.Text = Nota.DataVencimentoFatura
            txtComplementoFatura.Text = Nota.ComplementoFatura
            txtCodigoCidadeFatura.Text = Nota.CodigoCidadeFatura
            txtCidadeFatura.Text = Nota.CidadeFatura
            SelecionaCombo(cmbUFFatura, Nota.UFFatura)
            txtCEPFatura.Text = Nota.CEPFatura
            txtBairroFatura.Text = Nota.BairroFatura
            txtNroEnderecoFatura.Text = Nota.NroEnderecoFatura
            txtEnderecoFatura.Text = Nota.EnderecoFatura
            txtTotalProduto.Text = Nota.TotalProduto
            txtChaveAcessoNF3eReferenciada.Text = Nota.ChaveAcessoNF3eReferenciada
            txtCNPJEmitenteNF6Referenciada.Text = Nota.CNPJEmitenteNF6Referenciada
            txtSerieNF6Referenciada.Text = Nota.SerieNF6Referenciada
            txtHash115NF6Referenciada.Text = Nota.Hash115NF6Referenciada
            txtCompetenciaApuracaoNF6Referenciada.Text = Nota.CompetenciaApuracaoNF6Referenciada
            txtCompetenciaEmissaoNF6Referenciada.Text = Nota.CompetenciaEmissaoNF6Referenciada
            txtSerie.Text = Nota.Serie
            txtRazaoSocialDestinatario.Text = Nota.RazaoSocialDestinatario
            txtBairroDestinatario.Text = Nota.BairroDestinatario
            txtNroDestinatario.Text = Nota.NroDestinatario
            txtEnderecoDestinatario.Text = Nota.EnderecoDestinatario
            txtCidadeDestinatario.Text = Nota.CidadeDestinatario
            SelecionaCombo(cmbUFDestinatario, Nota.UFDestinatario)
            txtCEPDestinatario.Text = Nota.CEPDestinatario
            txtCNPJCPFDestinatario.Text = Nota.CNPJCPFDestinatario
            txtObsContribuinte1.Text = Nota.ObsContribuinte1
            txtObsFisco.Text = Nota.ObsFisco
            SelecionaCombo(cmbFinalidadeNF3e, Nota.FinalidadeNF3e)
            txtCodigoCidadeDestinatario.Text = Nota.CodigoCidadeDestinatario
            txtComplementoDestinatario.Text = Nota.ComplementoDestinatario
            txtNumeroNF3e.Text = Nota.NumeroNF3e
            txtValorTotal.Text = Nota.ValorTotal
            txtChaveAcessoNF3e.Text = Nota.ChaveAcessoNF3e
            txtUsuarioImpSPED.Text = Nota.UsuarioImpSPED
            txtDataHoraImpSPED.Text = Nota.DataHoraImpSPED
            txtNumeroNF6Referenciada.Text = Nota.NumeroNF6Referenciada
            txtComplementoEmitente.Text = Nota.ComplementoEmitente
            txtCodigoCidadeEmitente.Text = Nota.CodigoCidadeEmitente
            txtCNPJCPFEmitente.Text = Nota.CNPJCPFEmitente
            txtCidadeEmitente.Text = Nota.CidadeEmitente
            SelecionaCombo(cmbUFEmitente, Nota.UFEmitente)
            txtCEPEmitente.Text = Nota.CEPEmitente
            txtBairroEmitente.Text = Nota.BairroEmitente
            txtNroEmitente.Text = Nota.NroEmitente
            txtEnderecoEmitente.Text = Nota.EnderecoEmitente
            txtRazaoSocialEmitente.Text = Nota.RazaoSocialEmitente
            SelecionaCombo(cmbMotivoSubstituicaoNF6Referenciada, Nota.MotivoSubstituicaoNF6Referenciada)
            SelecionaCombo(cmbClasseConsumo, Nota.ClasseConsumo)
            txtNomeUC.Text = Nota.NomeUC
            SelecionaCombo(cmbTipoAcessante, Nota.TipoAcessante)
            txtIdentificacaoAcesso.Text = Nota.IdentificacaoAcesso
            SelecionaCombo(cmbGrupoTensao, Nota.GrupoTensao)
            SelecionaCombo(cmbTipoFaseLigacao, Nota.TipoFaseLigacao)
            SelecionaCombo(cmbSubClasseConsumo, Nota.SubClasseConsumo)
            SelecionaCombo(cmbModalidadeTarifa, Nota.ModalidadeTarifa)
            txtIdentificacaoCodigoCliente.Text = Nota.IdentificacaoCodigoCliente
            txtTotalFCPST.Text = Nota.TotalFCPST
            txtTotalFCP.Text = Nota.TotalFCP
            txtTotalCOFINSRetido.Text = Nota.TotalCOFINSRetido
            txtTotalPISRetido.Text = Nota.TotalPISRetido
            txtTotalCOFINS.Text = Nota.TotalCOFINS
            txtTotalPIS.Text = Nota.TotalPIS

            Nota.CriaColunasDataGridItens(DataGridItens, False, True)
            If Itens.Tables.Contains("TabItens") Then
                DataGridItens.DataSource = Itens.Tables("TabItens")
                FormataDataGridItens()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>Selects the item of the value: by value in a bound combo, by its leading code otherwise.</summary>
    Private Shared Sub SelecionaCombo(ByVal Combo As ComboBox, ByVal Valor As String)
        If Combo.DataSource IsNot Nothing Then
            Combo.SelectedValue = If(Valor, "")
        Else
            Combo.SelectedIndex = Combo.FindString(If(Valor, ""))
        End If
    End Sub

End Class
