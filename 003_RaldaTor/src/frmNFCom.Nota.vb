Partial Public Class frmNFCom

    ''' <summary>
    ''' Shows the clicked note in the tabs: its header, parties, totals and items, read by
    ''' ArquivoNFCom.PopulaDadosGeralNota, whose fields carry the names of the screen's fields.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        If e.RowIndex < 0 Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()

            Dim Linha As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
            Dim Nota As New ArquivoNFCom
            Nota.DB.ConnectionString = My.Settings.ConnectionStringDB
            Nota.CNPJCPFEmitente = Linha.Cells("CNPJCPFEmitente").Value.ToString.Trim
            Nota.NumeroNFCom = Linha.Cells("NumeroNFCom").Value.ToString.Trim
            Nota.Serie = Linha.Cells("Serie").Value.ToString.Trim

            Dim Itens As New DataSet
            Nota.PopulaDadosGeralNota(Itens, Identificacao)

            txtUsuarioImpSPED.Text = Nota.UsuarioImpSPED
            txtDataHoraImpSPED.Text = Nota.DataHoraImpSPED
            txtObsContribuinte2.Text = Nota.ObsContribuinte2
            txtObsContribuinte5.Text = Nota.ObsContribuinte5
            txtObsContribuinte4.Text = Nota.ObsContribuinte4
            txtObsContribuinte3.Text = Nota.ObsContribuinte3
            txtTotalIRRFRetido.Text = Nota.TotalIRRFRetido
            txtTotalCSLLRetida.Text = Nota.TotalCSLLRetida
            txtTotalICMSDesonerado.Text = Nota.TotalICMSDesonerado
            txtDataPeriodoUsoInicialFatura.Text = Nota.DataPeriodoUsoInicialFatura
            txtCompetenciaFatura.Text = Nota.CompetenciaFatura
            txtDataPeriodoUsoFinalFatura.Text = Nota.DataPeriodoUsoFinalFatura
            txtDataVencimentoFatura.Text = Nota.DataVencimentoFatura
            txtComplementoFatura.Text = Nota.ComplementoFatura
            txtCodigoCidadeFatura.Text = Nota.CodigoCidadeFatura
            txtCidadeFatura.Text = Nota.CidadeFatura
            SelecionaCombo(cmbUFFatura, Nota.UFFatura)
            txtCEPFatura.Text = Nota.CEPFatura
            txtBairroFatura.Text = Nota.BairroFatura
            txtNroEnderecoFatura.Text = Nota.NroEnderecoFatura
            txtEnderecoFatura.Text = Nota.EnderecoFatura
            txtChaveAcessoNFComReferenciada.Text = Nota.ChaveAcessoNFComReferenciada
            txtCNPJEmitenteNFReferenciada.Text = Nota.CNPJEmitenteNFReferenciada
            txtSerieNFReferenciada.Text = Nota.SerieNFReferenciada
            txtHash115NFReferenciada.Text = Nota.Hash115NFReferenciada
            txtCompetenciaEmissaoNFReferenciada.Text = Nota.CompetenciaEmissaoNFReferenciada
            txtNumeroNFReferenciada.Text = Nota.NumeroNFReferenciada
            SelecionaCombo(cmbTipoFaturamentoNFCom, Nota.TipoFaturamentoNFCom)
            SelecionaCombo(cmbTipoServicoUtilizado, Nota.TipoServicoUtilizado)
            SelecionaCombo(cmbTipoAssinante, Nota.TipoAssinante)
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
            SelecionaCombo(cmbFinalidadeNFCom, Nota.FinalidadeNFCom)
            txtCodigoCidadeDestinatario.Text = Nota.CodigoCidadeDestinatario
            txtComplementoDestinatario.Text = Nota.ComplementoDestinatario
            txtNumeroNFCom.Text = Nota.NumeroNFCom
            txtTotalPIS.Text = Nota.TotalPIS
            txtTotalCOFINS.Text = Nota.TotalCOFINS
            txtTotalBaseICMS.Text = Nota.TotalBaseICMS
            txtTotalICMS.Text = Nota.TotalICMS
            txtValorTotal.Text = Nota.ValorTotal
            txtChaveAcessoNFCom.Text = Nota.ChaveAcessoNFCom
            txtIdentificacaoAssinante.Text = Nota.IdentificacaoAssinante
            txtTotalFCP.Text = Nota.TotalFCP
            txtTotalCOFINSRetido.Text = Nota.TotalCOFINSRetido
            txtTotalPISRetido.Text = Nota.TotalPISRetido
            txtTotalFUNTTEL.Text = Nota.TotalFUNTTEL
            txtTotalFUST.Text = Nota.TotalFUST
            txtTotalProduto.Text = Nota.TotalProduto
            txtTotalOutros.Text = Nota.TotalOutros
            SelecionaCombo(cmbMotivoSubstituicaoNFReferenciada, Nota.MotivoSubstituicaoNFReferenciada)
            txtModeloNFReferenciada.Text = Nota.ModeloNFReferenciada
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

            Nota.CriaColunasDataGridItens(DataGridItens)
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
