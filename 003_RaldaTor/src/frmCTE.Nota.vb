Partial Public Class frmCTE

    ''' <summary>
    ''' Shows the clicked CT-e in the tabs: the grid row carries its header, parties, values and
    ''' answer of the SEFAZ under the names of the screen's fields. The summary grid carries fewer
    ''' columns; the fields it lacks are emptied.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        If e.RowIndex < 0 Then Exit Sub

        Dim Linha As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
            txtNaturezaOperacao.Text = Celula(Linha, "NaturezaOperacao")
            txtNumeroCTE.Text = Celula(Linha, "NumeroCTE")
            txtNumero.Text = Celula(Linha, "Numero")
            txtSerie.Text = Celula(Linha, "Serie")
            txtComplementoEmitente.Text = Celula(Linha, "ComplementoEmitente")
            txtIEEmitente.Text = Celula(Linha, "IEEmitente")
            txtCNPJCPFEmitente.Text = Celula(Linha, "CNPJCPFEmitente")
            txtCidadeEmitente.Text = Celula(Linha, "CidadeEmitente")
            txtCEPEmitente.Text = Celula(Linha, "CEPEmitente")
            txtBairroEmitente.Text = Celula(Linha, "BairroEmitente")
            txtNroEmitente.Text = Celula(Linha, "NroEmitente")
            txtEnderecoEmitente.Text = Celula(Linha, "EnderecoEmitente")
            txtRazaoSocialEmitente.Text = Celula(Linha, "RazaoSocialEmitente")
            txtFoneEmitente.Text = Celula(Linha, "FoneEmitente")
            txtPaisEmitente.Text = Celula(Linha, "PaisEmitente")
            txtFoneRemetente.Text = Celula(Linha, "FoneRemetente")
            txtPaisRemetente.Text = Celula(Linha, "PaisRemetente")
            txtComplementoRemetente.Text = Celula(Linha, "ComplementoRemetente")
            txtIERemetente.Text = Celula(Linha, "IERemetente")
            txtCNPJCPFRemetente.Text = Celula(Linha, "CNPJCPFRemetente")
            txtCidadeRemetente.Text = Celula(Linha, "CidadeRemetente")
            txtCEPRemetente.Text = Celula(Linha, "CEPRemetente")
            txtBairroRemetente.Text = Celula(Linha, "BairroRemetente")
            txtNroRemetente.Text = Celula(Linha, "NroRemetente")
            txtEnderecoRemetente.Text = Celula(Linha, "EnderecoRemetente")
            txtRazaoSocialRemetente.Text = Celula(Linha, "RazaoSocialRemetente")
            txtFoneDestinatario.Text = Celula(Linha, "FoneDestinatario")
            txtPaisDestinatario.Text = Celula(Linha, "PaisDestinatario")
            txtComplementoDestinatario.Text = Celula(Linha, "ComplementoDestinatario")
            txtIEDestinatario.Text = Celula(Linha, "IEDestinatario")
            txtCNPJCPFDestinatario.Text = Celula(Linha, "CNPJCPFDestinatario")
            txtCidadeDestinatario.Text = Celula(Linha, "CidadeDestinatario")
            txtCEPDestinatario.Text = Celula(Linha, "CEPDestinatario")
            txtBairroDestinatario.Text = Celula(Linha, "BairroDestinatario")
            txtNroDestinatario.Text = Celula(Linha, "NroDestinatario")
            txtEnderecoDestinatario.Text = Celula(Linha, "EnderecoDestinatario")
            txtReducaoBaseICMS.Text = Celula(Linha, "ReducaoBaseICMS")
            txtICMS.Text = Celula(Linha, "ICMS")
            txtMensagemResposta.Text = Celula(Linha, "MensagemResposta")
            txtCodigoResposta.Text = Celula(Linha, "CodigoResposta")
            txtDataHoraRecibo.Text = Celula(Linha, "DataHoraRecibo")
            txtAmbienteSubmetido.Text = Celula(Linha, "AmbienteSubmetido")
            txtProtocoloSefaz.Text = Celula(Linha, "ProtocoloSefaz")
            txtUFRemetente.Text = Celula(Linha, "UFRemetente")
            txtUFEmitente.Text = Celula(Linha, "UFEmitente")
            txtUFDestinatario.Text = Celula(Linha, "UFDestinatario")
            txtModeloCT.Text = Celula(Linha, "ModeloCT")
            txtChaveAcessoCTE.Text = Celula(Linha, "ChaveAcessoCTE")
            txtModal.Text = Celula(Linha, "Modal")
            txtInicioPrestacaoCidade.Text = Celula(Linha, "InicioPrestacaoCidade")
            txtInicioPrestacaoUF.Text = Celula(Linha, "InicioPrestacaoUF")
            txtFinalPrestacaoCidade.Text = Celula(Linha, "FinalPrestacaoCidade")
            txtFinalPrestacaoUF.Text = Celula(Linha, "FinalPrestacaoUF")
            txtCFOP.Text = Celula(Linha, "CFOP")
            txtDataEmissao.Text = Celula(Linha, "DataEmissao")
            txtRazaoSocialDestinatario.Text = Celula(Linha, "RazaoSocialDestinatario")
            txtSuframaDestinatario.Text = Celula(Linha, "SuframaDestinatario")
            txtCSTICMS.Text = Celula(Linha, "CSTICMS")
            txtValorPrestacao.Text = Celula(Linha, "ValorPrestacao")
            txtBaseICMS.Text = Celula(Linha, "BaseICMS")
            txtValorReceber.Text = Celula(Linha, "ValorReceber")
            txtValorICMS.Text = Celula(Linha, "ValorICMS")
            txtValorCreditoOutorgado.Text = Celula(Linha, "ValorCreditoOutorgado")
            cmbTipoServico.SelectedIndex = cmbTipoServico.FindString(Celula(Linha, "TipoServico"))

    End Sub

    Private Function Celula(ByVal Linha As DataGridViewRow, ByVal Coluna As String) As String
        If Not DataGridView1.Columns.Contains(Coluna) Then Return ""
        Return If(Linha.Cells(Coluna).Value, "").ToString.Trim
    End Function

    Private Sub btnExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExcel.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Há Registros Listados/Selecionados Para Expotar", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        TORROREXFuncoes.TORROREXMonitorFuncoes.ExportToExcel(DataGridView1, "", False, False)
        Me.Cursor = Cursors.Default
    End Sub

End Class
