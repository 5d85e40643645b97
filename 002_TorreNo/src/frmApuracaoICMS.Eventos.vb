''' <summary>
''' The obligations to collect (E116 of the own operations, E250 of the ICMS ST: add, clear, show
''' the row entered), the printing of the assessment, and the links of the assessment fields, each
''' opening the screen where the adjustments that feed that field are typed, with the adjustment
''' codes narrowed to those that feed it (3rd and 4th characters of the code, as
''' ApuracaoICMS.CampoDoAjusteApuracao/CampoDoAjusteDocumento read them).
''' </summary>
Partial Public Class frmApuracaoICMS

#Region "Obrigações a recolher (E116 / E250)"
    Private Sub btnAdicionar_Click(sender As Object, e As EventArgs) Handles btnAdicionar.Click
        AdicionaObrigacao(dtgE116, cmbCOD_OR, txtValor, txtDT_VCTO, txtCOD_REC, MyVal(txtVL_ICMS_RECOLHER.Text) + MyVal(txtDEB_ESP.Text))
        If dtgE116.Columns.Contains("Obrigacao") Then FormataDataGridViewE116(dtgE116)
    End Sub

    Private Sub btnAdicionarST_Click(sender As Object, e As EventArgs) Handles btnAdicionarST.Click
        If cmbUF.Text.Trim.Length = 0 Then
            MsgBox("Selecione UF", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        AdicionaObrigacao(dtgE250, cmbCOD_OR_ST, txtValorST, txtDT_VCTO_ST, txtCOD_REC_ST, MyVal(txtVL_ICMS_RECOL_ST.Text) + MyVal(txtDEB_ESP_ST.Text))
    End Sub

    ''' <summary>
    ''' Adds an obligation typed on screen to the grid (Obrigacao = first 3 characters of the code,
    ''' Valor, Vencimento as yyyy/MM/dd, CodigoReceita, and OrigemTela 0 for a row typed by hand) when
    ''' there is something to collect (ARecolher) and the code, revenue and value are given.
    ''' </summary>
    Private Sub AdicionaObrigacao(ByVal Grid As DataGridView, ByVal Obrigacao As ComboBox, ByVal Valor As TextBox, ByVal Vencimento As DateTimePicker, ByVal Receita As TextBox, ByVal ARecolher As Double)
        AddLinha = False
        If ARecolher <= 0 Then
            MsgBox("Não Existem Valores para Obrigações a Recolher.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If Obrigacao.Text.Trim.Length < 3 Then
            MsgBox("Selecione Código da Obrigação", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If Receita.Text.Trim.Length = 0 Then
            MsgBox("Selecione Código da Receita", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MyVal(Valor.Text) <= 0 Then
            MsgBox("Valor da Obrigação Não Informado ou Inválido", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim Campos As New Dictionary(Of String, Object) From {
            {"Obrigacao", Obrigacao.Text.Substring(0, 3)}, {"Valor", Valor.Text}, {"Vencimento", Format(Vencimento.Value, "yyyy/MM/dd")},
            {"CodigoReceita", Receita.Text.Trim}, {"OrigemTela", "0"}}

        ' A grid filled from the base is bound to a table; rows are added to that table.
        Dim Tabela As DataTable = Nothing
        If TypeOf Grid.DataSource Is DataSet Then
            Tabela = CType(Grid.DataSource, DataSet).Tables(0)
        ElseIf TypeOf Grid.DataSource Is DataTable Then
            Tabela = CType(Grid.DataSource, DataTable)
        End If
        If Tabela IsNot Nothing Then
            Dim Linha As DataRow = Tabela.NewRow
            For Each Campo In Campos
                If Tabela.Columns.Contains(Campo.Key) Then Linha(Campo.Key) = Campo.Value
            Next
            Tabela.Rows.Add(Linha)
        Else
            If Grid.ColumnCount = 0 Then
                For Each Campo In Campos
                    Grid.Columns.Add(Campo.Key, Campo.Key)
                Next
            End If
            Dim Valores As New List(Of Object)
            For Each Coluna As DataGridViewColumn In Grid.Columns
                Valores.Add(If(Campos.ContainsKey(Coluna.Name), Campos(Coluna.Name), Nothing))
            Next
            Grid.Rows.Add(Valores.ToArray)
        End If

        Valor.Text = ""
        Receita.Text = ""
        AddLinha = True
    End Sub

    Private Sub btnLimpar_Click(sender As Object, e As EventArgs) Handles btnLimpar.Click
        cmbCOD_OR.SelectedIndex = -1
        txtValor.Text = ""
        txtCOD_REC.Text = ""
    End Sub

    Private Sub btnLimparST_Click(sender As Object, e As EventArgs) Handles btnLimparST.Click
        cmbCOD_OR_ST.SelectedIndex = -1
        txtValorST.Text = ""
        txtCOD_REC_ST.Text = ""
    End Sub

    Private Sub dtgE116_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dtgE116.CellEnter
        MostraObrigacao(dtgE116, e.RowIndex, cmbCOD_OR, txtValor, txtDT_VCTO, txtCOD_REC)
    End Sub

    Private Sub dtgE250_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dtgE250.CellEnter
        MostraObrigacao(dtgE250, e.RowIndex, cmbCOD_OR_ST, txtValorST, txtDT_VCTO_ST, txtCOD_REC_ST)
    End Sub

    ''' <summary>Shows the obligation of the row entered in the fields it was typed in.</summary>
    Private Shared Sub MostraObrigacao(ByVal Grid As DataGridView, ByVal Indice As Integer, ByVal Obrigacao As ComboBox, ByVal Valor As TextBox, ByVal Vencimento As DateTimePicker, ByVal Receita As TextBox)
        If Indice < 0 OrElse Indice >= Grid.Rows.Count OrElse Grid.Rows(Indice).IsNewRow Then Exit Sub
        Dim Linha As DataGridViewRow = Grid.Rows(Indice)
        Dim Celula = Function(Nome As String) If(Grid.Columns.Contains(Nome), If(Linha.Cells(Nome).Value, "").ToString.Trim, "")
        Dim Codigo As String = Celula("Obrigacao")
        For i As Integer = 0 To Obrigacao.Items.Count - 1
            If Codigo.Length > 0 AndAlso Obrigacao.GetItemText(Obrigacao.Items(i)).StartsWith(Codigo) Then
                Obrigacao.SelectedIndex = i
                Exit For
            End If
        Next
        Valor.Text = Celula("Valor")
        Receita.Text = Celula("CodigoReceita")
        Dim Data As Date
        If Date.TryParse(Celula("Vencimento"), Data) Then Vencimento.Value = Data
    End Sub
#End Region

#Region "Impressão da Apuração"
    ''' <summary>
    ''' Prints the assessment of the own operations shown on screen (E110 fields 02 to 15) in the
    ''' layout of the Apuração de Impostos: one line per field (Posicao, Opcao, Topico, Descricao,
    ''' Auxiliar, Somas).
    ''' </summary>
    Private Sub btnImprimirGIA_Click(sender As Object, e As EventArgs) Handles btnImprimirGIA.Click
        Try
            Dim Tabela As DataTable = TabelaDaApuracao()
            Dim Dts As New DataSet
            Dts.Tables.Add(Tabela)
            Dim Rpt As New rpt_ApuracaoICMS
            Rpt.SetDataSource(Dts)
            Rpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & NomeCaixaEntrada.Replace("'", "").Trim & " (" & CaixaEntrada.Trim & ")'"
            Rpt.DataDefinition.FormulaFields("Competencia").Text = "'" & Format(dtpCompetencia.Value, "MM/yyyy") & "'"
            Dim Fr As New rptViewer
            Fr.rptDocument = Rpt
            Fr.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ERRO")
        End Try
    End Sub

    ''' <summary>The lines of the printed assessment, from the E110 fields on screen.</summary>
    Friend Function TabelaDaApuracao() As DataTable
        Dim Tabela As New DataTable("ApuracaoICMS")
        For Each Coluna As String In New String() {"Posicao", "Opcao", "Topico", "Descricao", "Auxiliar", "Somas"}
            Tabela.Columns.Add(Coluna)
        Next
        Dim Debitos As String = "DÉBITO DO IMPOSTO"
        Dim Creditos As String = "CRÉDITO DO IMPOSTO"
        Dim Saldo As String = "APURAÇÃO DO SALDO"
        TabelaOperacoesProprias(Tabela, "02", "001", Debitos, "Por Saídas/Prestações com Débito do Imposto", "", txtVL_TOT_DEBITOS.Text)
        TabelaOperacoesProprias(Tabela, "03", "002", Debitos, "Outros Débitos", "", txtVL_AJ_DEBITOS.Text)
        TabelaOperacoesProprias(Tabela, "04", "002", Debitos, "Ajustes dos Débitos", "", txtVL_TOT_AJ_DEBITOS.Text)
        TabelaOperacoesProprias(Tabela, "05", "003", Debitos, "Estorno de Créditos", "", txtVL_ESTORNOS_CRED.Text)
        TabelaOperacoesProprias(Tabela, "06", "005", Creditos, "Por Entradas/Aquisições com Crédito do Imposto", "", txtVL_TOT_CREDITOS.Text)
        TabelaOperacoesProprias(Tabela, "07", "006", Creditos, "Outros Créditos", "", txtVL_AJ_CREDITOS.Text)
        TabelaOperacoesProprias(Tabela, "08", "006", Creditos, "Ajustes dos Créditos", "", txtVL_TOT_AJ_CREDITOS.Text)
        TabelaOperacoesProprias(Tabela, "09", "007", Creditos, "Estorno de Débitos", "", txtVL_ESTORNOS_DEB.Text)
        TabelaOperacoesProprias(Tabela, "10", "009", Creditos, "Saldo Credor do Período Anterior", "", txtVL_SLD_CREDOR_ANT.Text)
        TabelaOperacoesProprias(Tabela, "11", "011", Saldo, "Saldo Devedor", "", txtVL_SLD_APURADO.Text)
        TabelaOperacoesProprias(Tabela, "12", "012", Saldo, "Deduções", "", txtVL_TOT_DED.Text)
        TabelaOperacoesProprias(Tabela, "13", "013", Saldo, "Imposto a Recolher", "", txtVL_ICMS_RECOLHER.Text)
        TabelaOperacoesProprias(Tabela, "14", "014", Saldo, "Saldo Credor a Transportar para o Período Seguinte", "", txtVL_SLD_CREDOR_TRANSPORTAR.Text)
        TabelaOperacoesProprias(Tabela, "15", "", Saldo, "Valores Recolhidos ou a Recolher, Extra-Apuração", "", txtDEB_ESP.Text)
        Return Tabela
    End Function
#End Region

#Region "Ajustes que compõem cada campo"
    ''' <summary>Opens frmE111 (E111 adjustments of the own operations) with the codes whose 3rd/4th characters are FiltroC3/FiltroC4.</summary>
    Private Sub AbreE111(ByVal FiltroC3 As String, ByVal FiltroC4 As String)
        Dim Tela As New frmE111
        Tela.Text = "Ajuste da Apuração do ICMS (E111) -    (" & CaixaEntrada & ")"
        Tela.CaixaEntrada = CaixaEntrada
        Tela.NomeCaixaEntrada = NomeCaixaEntrada
        Tela.ConnectionStringSPED = ConnectionStringSPED
        Tela.UF = UF
        Tela.TSPED = TSPED
        Tela.OperacaoProibida = OperacaoProibida
        Tela.CompetenciaHerdada = Format(dtpCompetencia.Value, "dd/MM/yyyy")
        Tela.FiltroC3 = FiltroC3
        Tela.FiltroC4 = FiltroC4
        Tela.MySettingsConnectionStringMYGASGER = MySettingsConnectionStringMYGASGER
        Tela.MySettingsConnectionStringCENTRALIZADOR = MySettingsConnectionStringCENTRALIZADOR
        Tela.MySettingsUsuarioLogin = MySettingsUsuarioLogin
        Tela.MySettingsEstaServidorHistorico = MySettingsEstaServidorHistorico
        Tela.MySettingsExercicioEscolhido = MySettingsExercicioEscolhido
        Tela.ShowDialog()
    End Sub

    ''' <summary>Opens frmE220 (E220 adjustments of the ICMS ST) with the codes whose 4th character is FiltroC4.</summary>
    Private Sub AbreE220(ByVal FiltroC4 As String)
        Dim Tela As New frmE220
        Tela.Text = "Ajuste da Apuração do ICMS ST (E220) -    (" & CaixaEntrada & ")"
        Tela.CaixaEntrada = CaixaEntrada
        Tela.ConnectionStringSPED = ConnectionStringSPED
        Tela.TSPED = TSPED
        Tela.OperacaoProibida = OperacaoProibida
        Tela.CompetenciaHerdada = Format(dtpCompetencia.Value, "dd/MM/yyyy")
        Tela.FiltroC3 = "1"
        Tela.FiltroC4 = FiltroC4
        Tela.MySettingsConnectionStringMYGASGER = MySettingsConnectionStringMYGASGER
        Tela.MySettingsConnectionStringCENTRALIZADOR = MySettingsConnectionStringCENTRALIZADOR
        Tela.MySettingsUsuarioLogin = MySettingsUsuarioLogin
        Tela.MySettingsEstaServidorHistorico = MySettingsEstaServidorHistorico
        Tela.MySettingsExercicioEscolhido = MySettingsExercicioEscolhido
        Tela.ShowDialog()
    End Sub

    ''' <summary>Opens frmE311 (E311 adjustments of the DIFAL, FiltroC3 "2", and of the FCP, "3") with the codes whose 4th character is FiltroC4.</summary>
    Private Sub AbreE311(ByVal FiltroC3 As String, ByVal FiltroC4 As String)
        Dim Tela As New frmE311
        Tela.Text = "Ajuste da Apuração do ICMS DIFAL/FCP (E311) -    (" & CaixaEntrada & ")"
        Tela.CaixaEntrada = CaixaEntrada
        Tela.NomeCaixaEntrada = NomeCaixaEntrada
        Tela.ConnectionStringSPED = ConnectionStringSPED
        Tela.UF = UF
        Tela.TSPED = TSPED
        Tela.OperacaoProibida = OperacaoProibida
        Tela.CompetenciaHerdada = Format(dtpCompetencia.Value, "dd/MM/yyyy")
        Tela.FiltroC3 = FiltroC3
        Tela.FiltroC4 = FiltroC4
        Tela.MySettingsConnectionStringMYGASGER = MySettingsConnectionStringMYGASGER
        Tela.MySettingsConnectionStringCENTRALIZADOR = MySettingsConnectionStringCENTRALIZADOR
        Tela.MySettingsUsuarioLogin = MySettingsUsuarioLogin
        Tela.MySettingsEstaServidorHistorico = MySettingsEstaServidorHistorico
        Tela.MySettingsExercicioEscolhido = MySettingsExercicioEscolhido
        Tela.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens frmGerarC197 (adjustments of the documents, C197) with the codes whose 3rd character is
    ''' in FiltroC3 (0-2 credits, 3-5 debits) and 4th is FiltroC4 (0 own operations, 1 ST).
    ''' </summary>
    Private Sub AbreC197(ByVal FiltroC3 As String, ByVal FiltroC4 As String)
        Dim Tela As New frmGerarC197
        Tela.Text = "Ajustes dos Documentos Fiscais (C197) -    (" & CaixaEntrada & ")"
        Tela.CaixaEntrada = CaixaEntrada
        Tela.NomeCaixaEntrada = NomeCaixaEntrada
        Tela.ConnectionStringSPED = ConnectionStringSPED
        Tela.UF = UF
        Tela.TSPED = TSPED
        Tela.OperacaoProibida = OperacaoProibida
        Tela.CompetenciaHerdada = Format(dtpCompetencia.Value, "dd/MM/yyyy")
        Tela.FiltroC3 = FiltroC3
        Tela.FiltroC4 = FiltroC4
        Tela.MySettingsConnectionStringMYGASGER = MySettingsConnectionStringMYGASGER
        Tela.MySettingsConnectionStringCENTRALIZADOR = MySettingsConnectionStringCENTRALIZADOR
        Tela.MySettingsUsuarioLogin = MySettingsUsuarioLogin
        Tela.MySettingsEstaServidorHistorico = MySettingsEstaServidorHistorico
        Tela.MySettingsExercicioEscolhido = MySettingsExercicioEscolhido
        Tela.ShowDialog()
    End Sub

    Private Sub lnkVL_AJ_DEBITOS_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkVL_AJ_DEBITOS.LinkClicked
        AbreC197("3|4|5", "0")
    End Sub

    Private Sub lnkVL_AJ_CREDITOS_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkVL_AJ_CREDITOS.LinkClicked
        AbreC197("0|1|2", "0")
    End Sub

    Private Sub lnkVL_TOT_AJ_DEBITOS_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkVL_TOT_AJ_DEBITOS.LinkClicked
        AbreE111("0", "0")
    End Sub

    Private Sub lnkVL_ESTORNOS_CRED_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkVL_ESTORNOS_CRED.LinkClicked
        AbreE111("0", "1")
    End Sub

    Private Sub lnkVL_TOT_AJ_CREDITOS_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkVL_TOT_AJ_CREDITOS.LinkClicked
        AbreE111("0", "2")
    End Sub

    Private Sub lnkVL_ESTORNOS_DEB_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkVL_ESTORNOS_DEB.LinkClicked
        AbreE111("0", "3")
    End Sub

    Private Sub lnkVL_TOT_DED_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkVL_TOT_DED.LinkClicked
        AbreE111("0", "4")
    End Sub

    Private Sub lnkDEB_ESP_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkDEB_ESP.LinkClicked
        AbreE111("0", "5")
    End Sub

    Private Sub lnkVL_OUT_DEB_ST_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkVL_OUT_DEB_ST.LinkClicked
        AbreC197("3|4|5", "1")
    End Sub

    Private Sub lnkVL_OUT_CRED_ST_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkVL_OUT_CRED_ST.LinkClicked
        AbreC197("0|1|2", "1")
    End Sub

    Private Sub lnkVL_AJ_DEBITOS_ST_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkVL_AJ_DEBITOS_ST.LinkClicked
        AbreE220("0|1")
    End Sub

    Private Sub lnkVL_AJ_CREDITOS_ST_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkVL_AJ_CREDITOS_ST.LinkClicked
        AbreE220("2|3")
    End Sub

    Private Sub lnkVL_DEDUCOES_ST_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkVL_DEDUCOES_ST.LinkClicked
        AbreE220("4")
    End Sub

    Private Sub lnkDEB_ESP_ST_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkDEB_ESP_ST.LinkClicked
        AbreE220("5")
    End Sub

    Private Sub lnkVL_OUT_DEB_DIFAL_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkVL_OUT_DEB_DIFAL.LinkClicked
        AbreE311("2", "0|1")
    End Sub

    Private Sub lnkVL_OUT_CRED_DIFAL_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkVL_OUT_CRED_DIFAL.LinkClicked
        AbreE311("2", "2|3")
    End Sub

    Private Sub lnkVL_TOT_DED_DIFAL_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkVL_TOT_DED_DIFAL.LinkClicked
        AbreE311("2", "4")
    End Sub

    Private Sub lnkDEB_ESP_DIFAL_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkDEB_ESP_DIFAL.LinkClicked
        AbreE311("2", "5")
    End Sub

    Private Sub lnkVL_OUT_DEB_FCP_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkVL_OUT_DEB_FCP.LinkClicked
        AbreE311("3", "0|1")
    End Sub

    Private Sub lnkVL_OUT_CRED_FCP_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkVL_OUT_CRED_FCP.LinkClicked
        AbreE311("3", "2|3")
    End Sub
#End Region

End Class
