Partial Public Class frmNF

    ''' <summary>
    ''' Reloads the grid of NF-e of the inbox for the chosen period, status, movement and filter.
    ''' NumeroEspecifico, FiltroRazaoSocial and the other one-off filters, set by their toolbar
    ''' buttons just before they call here, narrow this one refresh.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click

        Try
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()

            Dim Arquivo As New ArquivoNFE
            Arquivo.DB.ConnectionString = My.Settings.ConnectionStringDB

            ' The first character of each combo is the code the query filters on ("<" = all).
            Arquivo.PopulaGridNotasNova(DataGridView1, Mid$(cmbStatus.Text, 1, 1), SerieEspecifico, NumeroEspecifico, ChaveEspecifica,
                                        Identificacao, txtDe.Value.ToShortDateString, txtAte.Value.ToShortDateString,
                                        Mid$(cmbTipoMovimento.Text, 1, 1), BAK, False, FiltroRazaoSocial, FiltroInformacaoAdicional,
                                        cmbFiltroValidacoes.Text = "Filtrar com Combustiveis p/ LMC", ListaDocumentos, ProdutoEfetivado,
                                        cmbFiltroValidacoes.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExcel.Click, btnExcel2.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Há Registros Listados/Selecionados Para Expotar", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Funcoes.ExportToExcel(DataGridView1, "", False, False)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The one-off filters of the toolbar: each clears the others, asks for its value, refreshes the
    ''' grid with it alone and clears it again, like btnNumero and btnFiltroRazao.
    ''' </summary>
    Private Sub btnChaveAcesso_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnChaveAcesso.Click
        LimpaFiltrosAvulsos()
        ChaveEspecifica = InputBox("Entre Com a Chave de Acesso da NFE para Pesquisar:", "Filtrar Chave de Acesso NFE").Trim
        If ChaveEspecifica.Length = 0 Then
            MsgBox("Chave de Acesso Não Informada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        AtualizaComFiltroAvulso(sender, e, "Não Há Registros para a Chave de Acesso Informada Nesta Faixa de Data e Tipo de Movimento Específicados !")
    End Sub

    Private Sub btnProdEfetivado_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnProdEfetivado.Click
        LimpaFiltrosAvulsos()
        ' Several codes or EANs may be given separated by commas.
        ProdutoEfetivado = InputBox("Entre Com o Código do Produto Efetivado ou EAN para Pesquisar:" & vbNewLine & vbNewLine & "(separe vários códigos com vírgula)", "Filtrar Produto Efetivado").Trim
        If ProdutoEfetivado.Length = 0 Then
            MsgBox("Produto Não Informado", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        AtualizaComFiltroAvulso(sender, e, "Não Há Registros para o Produto Informado Nesta Faixa de Data e Tipo de Movimento Específicados !")
    End Sub

    Private Sub btbInformacoes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btbInformacoes.Click
        LimpaFiltrosAvulsos()
        FiltroInformacaoAdicional = InputBox("Entre Com Parte das Informações Adicionais do Produto para Pesquisar:" & vbNewLine & vbNewLine & "(utilize asterisco (*) como caracter 'coringa')", "Filtrar Informações Adicionais").Trim
        If FiltroInformacaoAdicional.Length = 0 Then
            MsgBox("Informação Não Informada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        AtualizaComFiltroAvulso(sender, e, "Não Há Registros para a Informação Adicional Informada Nesta Faixa de Data e Tipo de Movimento Específicados !")
    End Sub

    Private Sub LimpaFiltrosAvulsos()
        FiltroRazaoSocial = ""
        FiltroInformacaoAdicional = ""
        NumeroEspecifico = ""
        ChaveEspecifica = ""
        ProdutoEfetivado = ""
    End Sub

    Private Sub AtualizaComFiltroAvulso(ByVal sender As Object, ByVal e As EventArgs, ByVal MensagemVazio As String)
        btnRefresh_Click(sender, e)
        LimpaFiltrosAvulsos()
        If DataGridView1.Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            Me.Refresh()
            Application.DoEvents()
            MsgBox(MensagemVazio, MsgBoxStyle.Exclamation, "MENSAGEM")
        End If
    End Sub

End Class
