' Partial class of form frm08 that reacts to changes of the movement-type and model combos and
' runs two report-printing actions. Choosing a movement type clears the grid, resets the status
' menu checks, and then branches on the first letter of the type text to set the filter options
' and enable actions. After that it reloads the system combo, reselects the last saved format and
' adjusts the filter panel. Both print handlers first check the storage-type setting and ask the
' user to confirm. They then hand the connection string, identification, inbox name and grid to a
' GeracaoRelatorios instance and clear the grid columns afterwards.
Partial Public Class frm08
    Inherits System.Windows.Forms.Form

    Private Sub cmbTipoMovimento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipoMovimento.SelectedIndexChanged

        ' Columns from the previous result are dropped before any option is reset, so the grid
        ' starts empty for the new movement type.
        DataGridView1.Columns.Clear()
        btnExecutar.Enabled = True
        Me.bntPreviaNFEntrada.Enabled = False
        Me.mnuStatus4.Checked = False
        Me.mnuStatus7.Checked = False
        Me.mnuStatusW.Checked = False
        Me.mnuStatusE.Checked = False
        Me.mnuExtracaoGeral.Checked = False
        Me.mnuDenegadas.Checked = False
        mnuStatus4.Enabled = True
        mnuStatus7.Enabled = True
        mnuStatusE.Enabled = True
        btnNotasEmitidasSaidas.Enabled = False
        ToolStripMenuItem16.Enabled = False
        ToolStripMenuItem16.Visible = True
        btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Saidas.Enabled = False
        btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Saidas.Visible = True
        ' Only the first character decides the branch. A text starting with "S" takes this branch,
        ' and any other first letter, or empty text, falls through to Else.
        If Mid(cmbTipoMovimento.Text, 1, 1) = "S" Then
            mnuStatusW.Enabled = False
            mnuFiltrarPorDataDeEmissao.Enabled = True
            mnuFiltrarPorDataDeEmissao.Checked = True
            optFiltroNFEValidadas.Checked = False
            optFiltroNFETudoCertoSPED.Checked = False
            Me.mnuFiltrarPorDataDeSaida.Checked = False
            Me.mnuFiltrarPorDataDeSaida.Checked = False
            btnNotasEmitidasSaidas.Enabled = True
            mnuExtracaoGeral.Enabled = False
            ' The login is trimmed and uppercased before comparison, so a stored value such as
            ' "usra " still matches the first literal.
            If My.Settings.UsuarioLogin.Trim.ToUpper = "USRA".ToUpper _
            Or My.Settings.UsuarioLogin.Trim.ToUpper = "12345678900" _
            Or My.Settings.UsuarioLogin.Trim.ToUpper = "98765432100" Then mnuExtracaoGeral.Enabled = True
            ToolStripMenuItem16.Visible = False
            ToolStripMenuItem16.Enabled = False
            btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Saidas.Enabled = True
            btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Saidas.Visible = True
        Else
            mnuStatusW.Enabled = True
            btnGFE_ICMSSTvsXML.Enabled = True
            btnGFE_ICMSSTNaoCalculados.Enabled = True
            mnuExtracaoGeral.Enabled = True
            optFiltroNFEValidadas.Enabled = True
            optFiltroNFETudoCertoSPED.Enabled = True
            mnuFiltrarPorDataDeSaida.Enabled = True
            optFiltroNFEValidadas.Checked = True
            optFiltroNFETudoCertoSPED.Checked = True
            mnuFiltrarPorDataDeSaida.Checked = True
            optFiltroNFENaoValidadas.Checked = False
            mnuFiltrarPorDataDeEmissao.Checked = False
            ' The model text must match exactly and case-sensitively. "NFe" on its own only shows
            ' the emission-date checkbox and leaves mnuNFeCTe_Val unchanged.
            If cmbModelo.Text = "CTe+NFe" Or cmbModelo.Text = "CTe+NFe+NF3e" Then
                Me.mnuNFeCTe_Val.Enabled = True
            Else
                If cmbModelo.Text = "NFe" Then
                    Me.chkUsaDataEmissao.Visible = True
                End If
            End If
            ToolStripMenuItem16.Enabled = True
            btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Saidas.Visible = False
        End If

        ' The system combo is reloaded after the branch so that it reflects the newly chosen
        ' movement type.
        CarregaComboSistema()

        ' A blank saved format skips the search and keeps whatever selection CarregaComboSistema
        ' left.
        If My.Settings.Tela08UltimoFormato.Trim.Length > 0 Then
            For I As Integer = 0 To cmbSistema.Items.Count - 1
                If cmbSistema.Items(I).ToString = My.Settings.Tela08UltimoFormato.Trim Then
                    cmbSistema.SelectedIndex = I
                    cmbSistema_SelectedIndexChanged(Nothing, Nothing)
                    ' The first item whose text equals the saved format wins.
                    Exit For
                End If
            Next
        End If

        AjustaPanelFiltro()

        ' bntPreviaNFEntrada was disabled at the top, so it ends up enabled only for types
        ' starting with "E" when INTE is not "N".
        If Mid(cmbTipoMovimento.Text, 1, 1) = "E" And INTE <> "N" Then
            btnConsultarRegrasConversao.Enabled = True
            bntPreviaNFEntrada.Enabled = True
        Else
            btnConsultarRegrasConversao.Enabled = False
        End If

        Me.btnRelGruposPagamentos.Visible = False

    End Sub

    Private Sub cmbModelo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbModelo.SelectedIndexChanged
        ' Blank model text skips the date-field adjustment.
        If cmbModelo.Text.Trim.Length > 0 Then
            AjustaCamposData()
        End If
    End Sub

#Region "Imprimir Relatório"

    ''' <summary>
    ''' One handler serves both buttons. The sender's Name selects the confirmation text and is also
    ''' passed to GerarMapaContabil.
    ''' </summary>
    Private Sub btnImprimirMapaContabil_Click(sender As System.Object, e As System.EventArgs) Handles btnImprimirMapaContabil.Click, btnImprimirRelatorioAuxiliar.Click

        ' Storage types "2" and "3" stop printing, as the message states that the files' content
        ' is not stored.
        If vTipoArmazenagemECF = "2" Or vTipoArmazenagemECF = "3" Then
            MsgBox("Tipo de Armazenagem Configurado no Cadastro desta Caixa de Entrada Não Contém Contéudo dos Arquivos", MsgBoxStyle.Information, "MENSGEM")
            Exit Sub
        End If

        ' Without rows in the grid there is nothing to pass to the report generator.
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Nenhum Arquivo Relacionado para Impressão", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Dim msg As String = ""

        If sender.name = "btnImprimirMapaContabil" Then
            msg = "Deseja Gerar o Mapa Contábil destes Arquivos Relacionados?"
        ElseIf sender.name = "btnImprimirRelatorioAuxiliar" Then
            msg = "Deseja Gerar o Relatório Auxiliar de Faturamento de ECFs?"
        End If

        If MsgBox(msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        ' The summary dialog is modal and its result is not read, so generation continues once it
        ' closes.
        Dim vFrm As New RaldaTor_MapaResumo
        vFrm.IndAtiv = IndAtiv
        vFrm.ShowDialog()

        Dim gr As New GeracaoRelatorios

        gr.DB.ConnectionString = My.Settings.ConnectionStringDB
        gr.Identificacao = Identificacao
        gr.NomeCaixaEntrada = CaixaEntradaNome
        gr.DataGridView1 = DataGridView1
        Me.Cursor = Cursors.WaitCursor
        ' False from the generator is reported as a failed print. The cursor is restored in both
        ' cases.
        Dim vOK As Boolean = gr.GerarMapaContabil(Me.lblStatusProgressBar, Me.lblStatus, CaixaEntradaUF, sender.Name, Funcao, NomeResponsavel, Numeracao)
        If vOK = False Then
            MsgBox("Impressão Não Efetuada!", MsgBoxStyle.Critical, "MENSAGEM")
        End If
        Me.Cursor = Cursors.Default
        ' The grid columns are cleared whether or not printing succeeded.
        DataGridView1.Columns.Clear()

    End Sub

    Private Sub btnImprimirOperacoesNaoFiscais_Click(sender As System.Object, e As System.EventArgs) Handles btnImprimirOperacoesNaoFiscais.Click

        If vTipoArmazenagemECF = "2" Or vTipoArmazenagemECF = "3" Then
            MsgBox("Tipo de Armazenagem Configurado no Cadastro desta Caixa de Entrada Não Contém Contéudo dos Arquivos", MsgBoxStyle.Information, "MENSGEM")
            Exit Sub
        End If

        ' Unlike the map handler, there is no row-count check here. The report period is taken
        ' from txtDe and txtAte.
        If MsgBox("Deseja Gerar o Relatório de Operações Não Fiscais?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim gr As New GeracaoRelatorios

        gr.DB.ConnectionString = My.Settings.ConnectionStringDB
        gr.Identificacao = Identificacao
        gr.NomeCaixaEntrada = CaixaEntradaNome
        gr.DataGridView1 = DataGridView1
        Me.Cursor = Cursors.WaitCursor
        Dim vOK As Boolean = gr.ImprimeRelOperacoesNaoFiscais(Me.lblStatusProgressBar, Me.lblStatus, txtDe.Value, txtAte.Value)
        If vOK = False Then
            MsgBox("Impressão Não Efetuada!", MsgBoxStyle.Critical, "MENSAGEM")
        End If
        Me.Cursor = Cursors.Default
        ' As with the map report, the grid columns are cleared after every attempt.
        DataGridView1.Columns.Clear()

    End Sub

#End Region

End Class
