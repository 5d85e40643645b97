Partial Public Class frmTORROREXGestaoBens

    ''' <summary>The grid of assets as a spreadsheet.</summary>
    Private Sub btnExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExcel.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não há Registros na Grid para serem Exportados!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            Funcoes.ExportToExcel(DataGridView1, "", False, False)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Disposal of the asset on screen (BA, AT, PE or OT) in the open CIAP month, at the next
    ''' instalment: RFDCIAPBaixa asks type and date; the G125 of the disposal is written and the
    ''' asset's last movement becomes it.
    ''' </summary>
    Private Sub btnBaixaBem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBaixaBem.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If txtCodigoBem.Text.Trim.Length = 0 Or txtAlteracao.Text.Trim.Length = 0 Then
            MsgBox("Selecione na Grid o Bem a ser Baixado!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If OperacaoProibida Or CompetenciaCIAPAberta = Date.MinValue Then
            MsgBox("Nenhuma Competência do CIAP Está Aberta. A Baixa do Bem Não Poderá Ser Lançada!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim Baixa As New RFDCIAPBaixa
        Baixa.CodigoBem = txtCodigoBem.Text.Trim
        Baixa.Desc = txtDescricaoBem.Text.Trim
        Baixa.Competencia = Format(CompetenciaCIAPAberta, "MM/yyyy")
        Baixa.parcela = CStr(Val(txtUltimaParcelaAproriada.Text) + 1)
        Baixa.ShowDialog()
        If Baixa.TipoMov.Trim.Length = 0 Then Exit Sub

        Dim Bem As New CIAP(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Bem.CaixaEntrada = CaixaEntrada
        Bem.CodigoBem = txtCodigoBem.Text.Trim
        Bem.COD_IND_BEM = txtCodigoBem.Text.Trim
        Bem.ANO = Format(CompetenciaCIAPAberta, "yyyy")
        Bem.MES = Format(CompetenciaCIAPAberta, "MM")
        Bem.TIPO_MOV = Baixa.TipoMov
        Bem.DT_MOV = Baixa.DTMov
        Bem.NUM_PARC = Baixa.parcela
        Bem.VL_IMOB_ICMS_OP = txtG125VL_IMOB_ICMS_OP.Text
        Bem.VL_IMOB_ICMS_ST = txtG125VL_IMOB_ICMS_ST.Text
        Bem.VL_IMOB_ICMS_FRT = txtG125VL_IMOB_ICMS_FRT.Text
        Bem.VL_IMOB_ICMS_DIF = txtG125VL_IMOB_ICMS_DIF.Text
        Bem.VL_PARC_PASS = txtG125VL_PARC_PASS.Text

        If Not Bem.IncluirRegistroG125() OrElse Not Bem.RegistraBaixaBem() Then
            MsgBox("Baixa Não Efetuada!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        MsgBox("Baixa do Bem Lançada Com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
        btnRefresh_Click(btnRefresh, EventArgs.Empty)
    End Sub

    ''' <summary>Shortcut to the participants register; the code chosen there fills G130.</summary>
    Private Sub lnkCadParticipante_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkCadParticipante.LinkClicked
        Dim Cadastro As New TORROREXFuncoes.frmTORROREXParticipante
        Cadastro.MySettingsConnectionStringMYGASGER = ConnectionStringMYGASGER
        Cadastro.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
        Cadastro.MySettingsIDCentralizador = MySettingsIDCentralizador
        Cadastro.MySettingsUsuarioLogin = MySettingsUsuarioLogin
        Cadastro.EstaServidorHistorico = MySettingsEstaServidorHistorico
        Cadastro.Text = "Cadastro de Participantes -    (" + CaixaEntrada + ")"
        Cadastro.CaixaEntrada = CaixaEntrada
        Cadastro.ConnectionStringSPED = ConnectionStringSPED
        Cadastro.PromptNomePassado = ""
        Cadastro.ModoPrompt = True
        Cadastro.ShowDialog()
        If Cadastro.PromptCodigoRetorno.Trim.Length <> 0 Then
            txtG130COD_PART.Text = Cadastro.PromptCodigoRetorno.Trim
            txtG130COD_PART_LostFocus(txtG130COD_PART, EventArgs.Empty)
        End If
    End Sub

    ''' <summary>Shortcut to the products register, opened on the item of G140; the item is checked again on return.</summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim Produtos As New frmCadProd
        Produtos.lblCaixaEntrada.Text = CaixaEntrada
        Produtos.Text = "Manutenção Cadastro de Produtos -     (" + CaixaEntrada + ")"
        Produtos.CaixaEntrada = CaixaEntrada
        Produtos.PLUEspecifico = txtG130COD_ITEM.Text.Trim
        Produtos.UFCaixaEntrada = CaixaEntradaUF
        Produtos.ConnectionStringSPED = ConnectionStringSPED
        Produtos.TSPED = TSPED
        Produtos.PRD = PRD
        Produtos.IndAtiv = IndAtiv
        Produtos.ShowDialog()
        txtG130COD_ITEM_LostFocus(txtG130COD_ITEM, EventArgs.Empty)
    End Sub

End Class
