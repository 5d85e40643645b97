''' <summary>
''' Manual entry of the inbox's non-electronic invoices (TORROREXNota1): the invoices of the period
''' and model chosen in DataGridView1, the one picked in the fields and its items in DataGridItens,
''' all read and saved through NF1Entrada. No database object is made until a button or a grid row
''' asks for one.
''' </summary>
Public Class frmNF1Entrada

    ' Set by the caller before ShowDialog.
    Public Identificacao As String = ""
    Public CaixaEntrada As String = ""
    Public CaixaEntradaUF As String = ""
    Public IndAtiv As String = ""
    Public LiminarEnergia As Boolean
    Public PRD As String = ""
    Public INTE As String = ""
    Public TSPED As String = ""
    Public INV As String = ""
    Public WSProducaoPRD As String = ""
    Public ConnectionStringSPED As String = ""
    Public TicketCompetenciaFechada As String = ""
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExcluirNF1 As String = ""
    Public MySettingsClassificarSolicitacao As String = ""
    Public MySettingsAtenderSolicitacao As String = ""
    Public MySettingsCriarProdutosCAT As String = ""
    Public MySettingsConnectionStringDB2 As String = ""
    Public MySettingsConnectionStringDB As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsAdminUser As String = ""
    Public MySettingsDigitarProdutoRelacionado As String = ""
    Public MySettingsPermSincronizacaoCad As String = ""
    Public MySettingsIDCentralizador As String = ""
    Public MySettingsNomeCentralizador As String = ""
    Public MySettingsPermCadastroProdutos As String = ""
    Public MySettingsValidaNCM As String = ""
    Public MySettingsPerfilUsuario As String = ""
    Public MySettingsleiauteConsultaCadastro As String = ""
    Public MySettingsPathNFeXML As String = ""
    Public MySettingsPathNFeWSDL As String = ""
    Public MySettingsNomeCaixaEntrada As String = ""

    ' "I" for an invoice being typed after Novo, "A" for one loaded from the grid, "" for none.
    Private Acao As String = ""
    ' The key of the invoice loaded, so that a changed number, series or issuer is seen on saving.
    Private SerieAnterior As String = ""
    Private NumeroAnterior As String = ""
    Private CNPJCPFEmitenteAnterior As String = ""

    Private Sub frmNF1Entrada_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtpDataInicio.Value = New Date(Now.Year, Now.Month, 1)
        dtpDataFinal.Value = New Date(Now.Year, Now.Month, Date.DaysInMonth(Now.Year, Now.Month))
        cmbModelo.SelectedIndex = 0
        rbEntrada.Checked = True
    End Sub

    Private Function NovaNota() As NF1Entrada
        Return New NF1Entrada(MySettingsConnectionStringDB, CaixaEntrada, MySettingsUsuarioLogin)
    End Function

    Private Sub btnAtualizar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAtualizar.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            NovaNota().PopulaGridNotas(DataGridView1, cmbModelo.Text, txtNumeroPesquisa.Text,
                                       Format(dtpDataInicio.Value, "dd/MM/yyyy"), Format(dtpDataFinal.Value, "dd/MM/yyyy"))
            LimpaCampos()
            Acao = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 OrElse Not DataGridView1.Columns.Contains("CnpjCPFEmitente") Then Exit Sub
        Dim Linha As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim Nota As NF1Entrada = NovaNota()
            Nota.Serie = Linha.Cells("Serie").Value.ToString.Trim
            Nota.Numero = Linha.Cells("Numero").Value.ToString.Trim
            Nota.CNPJCPFEmitente = Linha.Cells("CnpjCPFEmitente").Value.ToString.Trim
            Dim DataSetItens As New DataSet
            Nota.PopulaDadosGeralNF(DataSetItens)
            MostraNota(Nota)
            Nota.CriaColunasDataGridItens(DataGridItens)
            If DataSetItens.Tables.Contains("TabItens") Then DataGridItens.DataSource = DataSetItens.Tables("TabItens")
            SerieAnterior = Nota.Serie
            NumeroAnterior = Nota.Numero
            CNPJCPFEmitenteAnterior = Nota.CNPJCPFEmitente
            Acao = "A"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnNovo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        Try
            Dim Nota As NF1Entrada = NovaNota()
            LimpaCampos()
            Nota.CriaColunasDataGridItens(DataGridItens)
            SerieAnterior = "" : NumeroAnterior = "" : CNPJCPFEmitenteAnterior = ""
            Acao = "I"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        If Acao.Length = 0 Then
            MsgBox("Selecione uma Nota na Lista ou Clique em Novo", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim Nota As NF1Entrada = NovaNota()
            LeCampos(Nota)
            Nota.SalvarNotaGeral(Acao, DataGridItens, False, "0", "", Nota.DataEntradaSaida)
            MsgBox("Nota Fiscal Gravada!", MsgBoxStyle.Information, "MENSAGEM")
            btnAtualizar.PerformClick()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub MostraNota(ByVal Nota As NF1Entrada)
        txtSerie.Text = Nota.Serie
        txtNumero.Text = Nota.Numero
        txtCNPJCPFEmitente.Text = Nota.CNPJCPFEmitente
        txtModeloDocumento.Text = Nota.ModeloDocumento
        txtDataEmissao.Text = Nota.DataEmissao
        txtDataEntradaSaida.Text = Nota.DataEntradaSaida
        txtCnpjCpf.Text = Nota.CnpjCpf
        txtRazaoSocial.Text = Nota.RazaoSocial
        txtNaturezaOperacao.Text = Nota.NaturezaOperacao
        txtCFOP.Text = Nota.CFOP
        txtUF.Text = Nota.UF
        txtIE.Text = Nota.IE
        txtTotalProduto.Text = Nota.TotalProduto
        txtBaseICMS.Text = Nota.BaseICMS
        txtValorICMS.Text = Nota.ValorICMS
        txtDesconto.Text = Nota.Desconto
        txtValorTotal.Text = Nota.ValorTotal
        txtObsContribuinte.Text = Nota.ObsContribuinte
        rbEntrada.Checked = Nota.TipoEntrada
        rbSaida.Checked = Nota.TipoSaida
    End Sub

    Private Sub LeCampos(ByVal Nota As NF1Entrada)
        Nota.Serie = txtSerie.Text.Trim
        Nota.Numero = txtNumero.Text.Trim
        Nota.CNPJCPFEmitente = txtCNPJCPFEmitente.Text.Trim
        Nota.SerieAnterior = SerieAnterior
        Nota.NumeroAnterior = NumeroAnterior
        Nota.CNPJCPFEmitenteAnterior = CNPJCPFEmitenteAnterior
        Nota.ModeloDocumento = txtModeloDocumento.Text.Trim
        Nota.DataEmissao = txtDataEmissao.Text.Trim
        Nota.DataEntradaSaida = txtDataEntradaSaida.Text.Trim
        Nota.DataEntradaSaidaApuracao = txtDataEntradaSaida.Text.Trim
        Nota.CnpjCpf = txtCnpjCpf.Text.Trim
        Nota.RazaoSocial = txtRazaoSocial.Text.Trim
        Nota.NaturezaOperacao = txtNaturezaOperacao.Text.Trim
        Nota.CFOP = txtCFOP.Text.Trim
        Nota.UF = txtUF.Text.Trim
        Nota.IE = txtIE.Text.Trim
        Nota.TotalProduto = txtTotalProduto.Text.Trim
        Nota.BaseICMS = txtBaseICMS.Text.Trim
        Nota.ValorICMS = txtValorICMS.Text.Trim
        Nota.Desconto = txtDesconto.Text.Trim
        Nota.ValorTotal = txtValorTotal.Text.Trim
        Nota.ObsContribuinte = txtObsContribuinte.Text.Trim
        Nota.TipoEntrada = rbEntrada.Checked
        Nota.TipoSaida = rbSaida.Checked
        Nota.MySettingsConnectionStringDB2 = MySettingsConnectionStringDB2
    End Sub

    Private Sub LimpaCampos()
        For Each Controle As Control In Me.Controls
            If TypeOf Controle Is TextBox AndAlso Controle IsNot txtNumeroPesquisa Then Controle.Text = ""
        Next
        DataGridItens.DataSource = Nothing
        DataGridItens.Columns.Clear()
    End Sub

End Class
