Partial Public Class frmNF

    ''' <summary>
    ''' Shows the clicked note in the tabs: its header, parties, transport, totals and items, read by
    ''' ArquivoNF1.PopulaDadosGeralNF, whose fields carry the names of the screen's fields. The screen
    ''' shows the ECF coupons as text (txtECFCupons), so their grid is a local one.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        If e.RowIndex < 0 Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()

            Dim Linha As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
            Dim Nota As New ArquivoNF1
            Nota.DB.ConnectionString = My.Settings.ConnectionStringDB
            Nota.Serie = Linha.Cells("Serie").Value.ToString.Trim
            Nota.Numero = Linha.Cells("Numero").Value.ToString.Trim
            Nota.CNPJCPFEmitente = Linha.Cells("CNPJCPFEmitente").Value.ToString.Trim
            Nota.ChaveAcessoNFE = Linha.Cells("ChaveAcessoNFE").Value.ToString.Trim

            Dim Tanques As New DataSet
            Dim Itens As New DataSet
            Nota.PopulaDadosGeralNF(Tanques, Itens, DataGridFaturas, New DataGridView, NFP, False, My.Settings.NotaFiscalSQL, Identificacao, "", "", "", DefaulUsoNFEntrada)

            txtCGCTransp.Text = Nota.CGCTransp
            txtCidadeTransp.Text = Nota.CidadeTransp
            txtEnderecoTransp.Text = Nota.EnderecoTransp
            txtTransportador.Text = Nota.Transportador
            txtUsuarioImpSPED.Text = Nota.UsuarioImpSPED
            txtC112_COD_REC.Text = Nota.C112_COD_REC
            txtvTotTrib.Text = Nota.vTotTrib
            txtConteudoXML.Text = Nota.ConteudoXML
            txtvICMSDeson.Text = Nota.vICMSDeson
            txtConsultaCadEmitXML.Text = Nota.ConsultaCadEmitXML
            txtIdentificacaoUsuarioConsultaNFe.Text = Nota.IdentificacaoUsuarioConsultaNFe
            txtFoiDevolConsumidor.Text = Nota.FoiDevolConsumidor
            txtBaseICMSFCP.Text = Nota.BaseICMSFCP
            txtValorICMSFCP.Text = Nota.ValorICMSFCP
            txtBaseICMSSubsFCP.Text = Nota.BaseICMSSubsFCP
            txtValorICMSSubsFCP.Text = Nota.ValorICMSSubsFCP
            SelecionaCombo(cmbIndPres, Nota.IndPres)
            SelecionaCombo(cmbIndFinal, Nota.IndFinal)
            txtC112_VL_JUROS_DA.Text = Nota.C112_VL_JUROS_DA
            txtC112_VL_MULTA_DA.Text = Nota.C112_VL_MULTA_DA
            txtC112_VL_TOT_DA.Text = Nota.C112_VL_TOT_DA
            txtCondicaoPagto.Text = Nota.CondicaoPagto
            txtNumero.Text = Nota.Numero
            txtSerie.Text = Nota.Serie
            If IsDate(Nota.DataEmissao) Then txtDataEmissao.Value = CDate(Nota.DataEmissao)
            txtRazaoSocial.Text = Nota.RazaoSocial
            txtBairro.Text = Nota.Bairro
            txtNro.Text = Nota.Nro
            txtEndereco.Text = Nota.Endereco
            txtCidade.Text = Nota.Cidade
            SelecionaCombo(cmbUF, Nota.UF)
            txtCnpjCpf.Text = Nota.CnpjCpf
            txtIE.Text = Nota.IE
            txtIESubst.Text = Nota.IESubst
            txtPlacaTransp.Text = Nota.PlacaTransp
            txtUFPlaca.Text = Nota.UFPlaca
            txtObsContribuinte.Text = Nota.ObsContribuinte
            txtObsFisco.Text = Nota.ObsFisco
            txtPesoBruto.Text = Nota.PesoBruto
            txtPesoLiquido.Text = Nota.PesoLiquido
            txtNumeroVolume.Text = Nota.NumeroVolume
            txtMarcaVolume.Text = Nota.MarcaVolume
            txtEspecieVolume.Text = Nota.EspecieVolume
            txtQtdeVolume.Text = Nota.QtdeVolume
            SelecionaCombo(cmbCFOP, Nota.CFOP)
            SelecionaCombo(cmbFinalidadeNFE, Nota.FinalidadeNFE)
            txtCodigoCidade.Text = Nota.CodigoCidade
            txtComplemento.Text = Nota.Complemento
            txtPais.Text = Nota.Pais
            txtCodigoPais.Text = Nota.CodigoPais
            txtSuframa.Text = Nota.Suframa
            txtRetiradaComplemento.Text = Nota.RetiradaComplemento
            txtRetiradaCodigoCidade.Text = Nota.RetiradaCodigoCidade
            txtRetiradaCNPJ.Text = Nota.RetiradaCNPJ
            txtRetiradaCidade.Text = Nota.RetiradaCidade
            SelecionaCombo(cmbRetiradaUF, Nota.RetiradaUF)
            txtRetiradaBairro.Text = Nota.RetiradaBairro
            txtRetiradaNro.Text = Nota.RetiradaNro
            txtRetiradaEndereco.Text = Nota.RetiradaEndereco
            txtEntregaComplemento.Text = Nota.EntregaComplemento
            txtEntregaCodigoCidade.Text = Nota.EntregaCodigoCidade
            txtEntregaCNPJ.Text = Nota.EntregaCNPJ
            txtEntregaCidade.Text = Nota.EntregaCidade
            SelecionaCombo(cmbEntregaUF, Nota.EntregaUF)
            txtEntregaBairro.Text = Nota.EntregaBairro
            txtEntregaNro.Text = Nota.EntregaNro
            txtEntregaEndereco.Text = Nota.EntregaEndereco
            txtMotivoCancelamento.Text = Nota.MotivoCancelamento
            txtNumeroNFE.Text = Nota.NumeroNFE
            txtEmail.Text = Nota.Email
            txtCodObsFisco.Text = Nota.CodObsFisco
            txtTelefone.Text = Nota.Telefone
            txtANTTPlaca.Text = Nota.ANTTPlaca
            txtFaturas.Text = Nota.Faturas
            txtValorRetidoPrev.Text = Nota.ValorRetidoPrev
            txtBaseRetidoPrev.Text = Nota.BaseRetidoPrev
            txtValorRetidoIRRF.Text = Nota.ValorRetidoIRRF
            txtBaseIRRF.Text = Nota.BaseIRRF
            txtValorRetidoCSLL.Text = Nota.ValorRetidoCSLL
            txtValorRetidoCOFINS.Text = Nota.ValorRetidoCOFINS
            txtValorRetidoPIS.Text = Nota.ValorRetidoPIS
            txtTotalServicos.Text = Nota.TotalServicos
            txtValorISS.Text = Nota.ValorISS
            txtTotalPISServicos.Text = Nota.TotalPISServicos
            txtTotalCOFINSServicos.Text = Nota.TotalCOFINSServicos
            txtValorOutras.Text = Nota.ValorOutras
            txtDesconto.Text = Nota.Desconto
            txtValorSeguro.Text = Nota.ValorSeguro
            txtValorFrete.Text = Nota.ValorFrete
            txtTotalPIS.Text = Nota.TotalPIS
            txtTotalCOFINS.Text = Nota.TotalCOFINS
            txtTotalIPI.Text = Nota.TotalIPI
            txtTotalProduto.Text = Nota.TotalProduto
            txtBaseICMSSubs.Text = Nota.BaseICMSSubs
            txtBaseICMS.Text = Nota.BaseICMS
            txtValorICMSSubs.Text = Nota.ValorICMSSubs
            txtValorICMS.Text = Nota.ValorICMS
            txtSuframaAliqDescPISCofins.Text = Nota.SuframaAliqDescPISCofins
            txtSuframaAliqDescSefaz.Text = Nota.SuframaAliqDescSefaz
            txtSuframaAliqBonif.Text = Nota.SuframaAliqBonif
            txtSuframaValDescPISCofins.Text = Nota.SuframaValDescPISCofins
            txtSuframaValDescSefaz.Text = Nota.SuframaValDescSefaz
            txtSuframaValBonif.Text = Nota.SuframaValBonif
            txtChaveAcessoNFE.Text = Nota.ChaveAcessoNFE
            txtUFEmitente.Text = Nota.UFEmitente
            txtComplementoEmitente.Text = Nota.ComplementoEmitente
            txtCodigoCidadeEmitente.Text = Nota.CodigoCidadeEmitente
            txtIEEmitente.Text = Nota.IEEmitente
            txtCNPJCPFEmitente.Text = Nota.CNPJCPFEmitente
            txtCidadeEmitente.Text = Nota.CidadeEmitente
            txtCEPEmitente.Text = Nota.CEPEmitente
            txtBairroEmitente.Text = Nota.BairroEmitente
            txtNroEmitente.Text = Nota.NroEmitente
            txtEnderecoEmitente.Text = Nota.EnderecoEmitente
            txtRazaoSocialEmitente.Text = Nota.RazaoSocialEmitente
            txtECFCupons.Text = Nota.ECFCupons
            txtTotalValorDespAdu.Text = Nota.TotalValorDespAdu
            txtTotalValorBaseII.Text = Nota.TotalValorBaseII
            txtTotalValorIOFII.Text = Nota.TotalValorIOFII
            txtTotalValorII.Text = Nota.TotalValorII
            txtNFEReferenciadas.Text = Nota.NFEReferenciadas
            txtNaturezaOperacao.Text = Nota.NaturezaOperacao
            txtDataEntradaSaida.Text = Nota.DataEntradaSaida
            txtDataHoraConsultaNFe.Text = Nota.DataHoraConsultaNFe
            txtUsuarioConsultaNFe.Text = Nota.UsuarioConsultaNFe
            txtStatusConsultaNFe.Text = Nota.StatusConsultaNFe
            txtExportaLocal.Text = Nota.ExportaLocal
            SelecionaCombo(cmbExportaUF, Nota.ExportaUF)
            txtC112_NUM_DA.Text = Nota.C112_NUM_DA
            If IsDate(Nota.C112_DT_PGTO) Then txtC112_DT_PGTO.Value = CDate(Nota.C112_DT_PGTO)
            If IsDate(Nota.C112_DT_VCTO) Then txtC112_DT_VCTO.Value = CDate(Nota.C112_DT_VCTO)
            txtC112_COD_AUT.Text = Nota.C112_COD_AUT
            txtC112_VL_DA.Text = Nota.C112_VL_DA
            SelecionaCombo(cmbC112_COD_DA, Nota.C112_COD_DA)
            SelecionaCombo(cmbC112_UF, Nota.C112_UF)
            txtDataEntradaSaidaApuracao.Text = Nota.DataEntradaSaidaApuracao
            txtValorTotal.Text = Nota.ValorTotal
            txtUFTransp.Text = Nota.UFTransp
            txtIETransp.Text = Nota.IETransp
            optE.Checked = Nota.TipoEntrada
            optS.Checked = Nota.TipoSaida

            Nota.CriaColunasDataGridItens(DataGridItens, NFP, True)
            If Itens.Tables.Contains("TabItens") Then DataGridItens.DataSource = Itens.Tables("TabItens")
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

    ''' <summary>
    ''' Shows the XML of the note (or of the issuer register query) loaded by the grid click: it is
    ''' written to a file of the temporary folder, named by the access key, and opened in the
    ''' browser screen of the library.
    ''' </summary>
    Private Sub btnVisualizarXMLNFE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVisualizarXMLNFE.Click, btnVisualizarXMLNFE2.Click
        VisualizaXML(txtConteudoXML.Text, txtChaveAcessoNFE.Text.Trim & "-nfe.xml")
    End Sub

    Private Sub btnVisualizarXMLCadEmit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVisualizarXMLCadEmit.Click
        VisualizaXML(txtConsultaCadEmitXML.Text, txtChaveAcessoNFE.Text.Trim & "-cademit.xml")
    End Sub

    Private Sub VisualizaXML(ByVal ConteudoXML As String, ByVal NomeArquivo As String)
        If ConteudoXML.Trim.Length = 0 Then
            MsgBox("Selecione na Grid uma Nota com XML", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Dim Arquivo As String = IO.Path.Combine(IO.Path.GetTempPath(), NomeArquivo)
        IO.File.WriteAllText(Arquivo, ConteudoXML, System.Text.Encoding.UTF8)
        Dim formBrowseXML As New TORROREXFuncoes.frmTORROREXBrowseIE
        formBrowseXML.NomeArquivoVisualizar = Arquivo
        formBrowseXML.ShowDialog()
    End Sub

    ''' <summary>
    ''' The time line tab shows, when chosen, the stages the note loaded by the grid click went
    ''' through (ArquivoNF1.PopulaGridTimeLine, by its access key).
    ''' </summary>
    Private Sub tabDadosNF_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tabDadosNF.SelectedIndexChanged
        If tabDadosNF.SelectedTab IsNot tabTimeLine OrElse txtChaveAcessoNFE.Text.Trim.Length = 0 Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim Nota As New ArquivoNF1
            Nota.DB.ConnectionString = My.Settings.ConnectionStringDB
            Nota.ChaveAcessoNFE = txtChaveAcessoNFE.Text.Trim
            Nota.PopulaGridTimeLine(DataGridTimeLine, Identificacao)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Writes the original XML of each note selected in the grid into a folder the user picks
    ''' (ArquivoNFE.NF_MontaArquivoXMLOriginal, which names each file by its access key).
    ''' </summary>
    Private Sub btnExportarXML_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExportarXML.Click
        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Selecione na Grid as Notas Para Exportar", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Dim Pasta As New FolderBrowserDialog
        Pasta.Description = "Pasta Para Salvar os XMLs das NFE Selecionadas"
        If Pasta.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Dim Arquivo As New ArquivoNFE
        Arquivo.NF_MontaArquivoXMLOriginal(DataGridView1, Identificacao, Pasta.SelectedPath & "\NFE.XML", False, False)
        Me.Cursor = Cursors.Default
        MsgBox("XMLs Exportados Para a Pasta: " & Pasta.SelectedPath, MsgBoxStyle.Information, "MENSAGEM")
    End Sub

End Class
