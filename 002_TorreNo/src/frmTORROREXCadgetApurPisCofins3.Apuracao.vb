Partial Public Class frmTORROREXCadgetApurPisCofins3
    Inherits System.Windows.Forms.Form

    ''' <summary>Zeroes every amount of the screen and empties its grids and code lists; Save waits for a new change.</summary>
    Private Sub LimpaTela()
        Dim Zera As Action(Of Control.ControlCollection) = Nothing
        Zera = Sub(Controles As Control.ControlCollection)
                   For Each c As Control In Controles
                       If TypeOf c Is TextBox Then c.Text = "0,00"
                       Zera(c.Controls)
                   Next
               End Sub
        Zera(Me.Controls)
        DataGridView1.DataSource = Nothing
        DataGridView1.Columns.Clear()
        dtgM410810.DataSource = Nothing
        cmbCOD_CONT.Items.Clear()
        cmbAliq_PIS.Items.Clear()
        cmbAliq_Cofins.Items.Clear()
        btnSalvar.Enabled = False
    End Sub

    ''' <summary>
    ''' Recomputes the PIS (M200) and COFINS (M600) totals from the credits of the month used in the
    ''' grid: credit deducted = sum of the used column; non-cumulative due = contribution - credits
    ''' of the month - earlier credits; non-cumulative to pay = due - withheld - other deductions;
    ''' cumulative to pay = contribution - withheld - other deductions; total = both. Alterou (a
    ''' value was typed) makes the screen savable again in an open period.
    ''' </summary>
    Private Sub CalculaGridCreditoNova(ByVal Alterou As Boolean)
        For Each Imposto As String In {"pis", "cofins"}
            Dim Utilizado As Decimal = 0D
            For Each Linha As DataGridViewRow In DataGridView1.Rows
                If DataGridView1.Columns.Contains("ValorEfetivoUtilizado_" & Imposto) Then
                    Utilizado += Funcoes.MyVal(If(Linha.Cells("ValorEfetivoUtilizado_" & Imposto).Value, "").ToString)
                End If
            Next
            Dim Campo = Function(Nome As String) DirectCast(Me.Controls.Find(If(Imposto = "pis", "txt200", "txt600") & Nome, True)(0), TextBox)
            Dim Num = Function(Nome As String) CDec(Funcoes.MyVal(Campo(Nome).Text))
            Campo("VL_TOT_CRED_DESC").Text = Format(Utilizado, "###,###,##0.00")
            Dim Devida As Decimal = Num("VL_TOT_CONT_NC_PER") - Utilizado - Num("VL_TOT_CRED_DESC_ANT")
            Dim NaoCumulativa As Decimal = Devida - Num("VL_RET_NC") - Num("VL_OUT_DED_NC")
            Dim Cumulativa As Decimal = Num("VL_TOT_CONT_CUM_PER") - Num("VL_RET_CUM") - Num("VL_OUT_DED_CUM")
            Campo("VL_TOT_CONT_NC_DEV").Text = Format(Devida, "###,###,##0.00")
            Campo("VL_CONT_NC_REC").Text = Format(NaoCumulativa, "###,###,##0.00")
            Campo("VL_CONT_CUM_REC").Text = Format(Cumulativa, "###,###,##0.00")
            Campo("VL_TOT_CONT_REC").Text = Format(NaoCumulativa + Cumulativa, "###,###,##0.00")
        Next
        If Alterou Then btnSalvar.Enabled = Not OperacaoProibida
    End Sub

    ''' <summary>Brings back the saved assessment of the month: the M200/M600 totals, the month's credits, the contribution codes and the revenues not reached.</summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Cursor = Cursors.WaitCursor
        Call LimpaTela()
        Dim P3 As New PisCofins3(TSPED)
        P3.RecuperaApuracaoDebitos(CaixaEntradaMatriz, Ano, Mes, New ComboBox)
        For Each Linha As DataRow In P3.DataSet.Tables(0).Rows
            Dim Prefixo As String = If(Linha("Origem").ToString.Trim = "M200", "txt200", "txt600")
            For Each Coluna As DataColumn In Linha.Table.Columns
                Dim Achados As Control() = Me.Controls.Find(Prefixo & Coluna.ColumnName, True)
                If Achados.Length > 0 Then Achados(0).Text = Format(PisCofins3.Valor(Linha(Coluna)), "###,###,##0.00")
            Next
        Next

        Dim Creditos As DataTable = P3.RecuperaCreditosPeriodo(CaixaEntradaMatriz, "", Ano, Mes)
        For Each Coluna As DataColumn In Creditos.Columns
            DataGridView1.Columns.Add(Coluna.ColumnName, Coluna.ColumnName)
            DataGridView1.Columns(Coluna.ColumnName).ReadOnly = Not Coluna.ColumnName.StartsWith("ValorEfetivoUtilizado")
        Next
        For Each Linha As DataRow In Creditos.Rows
            DataGridView1.Rows.Add(Linha.ItemArray.Select(Function(v, i) If(i = 0, v.ToString.Trim, CObj(Format(PisCofins3.Valor(v), "###,###,##0.00")))).ToArray)
        Next
        DataGridView1.AllowUserToAddRows = False

        For Each Linha As DataRow In P3.RecuperaCOD_CONT(CaixaEntradaMatriz, CaixaEntradaSelecionadaParaDetalhamento, Ano, Mes).Rows
            cmbCOD_CONT.Items.Add(Linha("COD_CONT").ToString.Trim)
        Next
        If cmbCOD_CONT.Items.Count > 0 Then cmbCOD_CONT.SelectedIndex = 0
        Call VerNaoAlcancadas()
        Call CalculaGridCreditoNova(False)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>Lists the PIS and COFINS rates of the chosen contribution code; choosing the first shows its detail (M210/M610).</summary>
    Private Sub cmbCOD_CONT_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCOD_CONT.SelectedIndexChanged
        cmbAliq_PIS.Items.Clear()
        cmbAliq_Cofins.Items.Clear()
        If cmbCOD_CONT.Text.Trim.Length <> 0 Then
            Dim P3 As New PisCofins3(TSPED)
            For Each Combo As ComboBox In {cmbAliq_PIS, cmbAliq_Cofins}
                Dim Imposto As String = If(Combo Is cmbAliq_PIS, "PIS", "COFINS")
                For Each Linha As DataRow In P3.RecuperaAliquotas(CaixaEntradaMatriz, CaixaEntradaSelecionadaParaDetalhamento, Ano, Mes, Mid(cmbCOD_CONT.Text, 1, 2), Imposto).Rows
                    Combo.Items.Add(Format(PisCofins3.Valor(Linha("ALIQ")), "0.0000"))
                Next
                If Combo.Items.Count > 0 Then Combo.SelectedIndex = 0
            Next
        End If
        If cmbAliq_PIS.Items.Count = 0 AndAlso cmbAliq_Cofins.Items.Count = 0 Then cmbAliq_PIS_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>Opens the adjustments of the contribution (M220/M620) of the month; the saved assessment is brought back when one was saved there.</summary>
    Private Sub btnAjusteDebito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjusteDebito.Click
        Dim frm As New frmRFDM220M620
        frm.Ano = Ano
        frm.Mes = Mes
        frm.CaixaEntradaMatriz = CaixaEntradaMatriz
        frm.CaixaEntrada = CaixaEntradaSelecionadaParaDetalhamento
        frm.RegimeTributario = RegimeTributario
        frm.OperacaoProibida = OperacaoProibida
        frm.TSPED = TSPED
        frm.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frm.ShowDialog()
        If frm.HouveRegSalvo Then btnRefresh_Click(sender, e)
    End Sub

    ''' <summary>Opens the adjustments of the credits (M105/M110, M505/M510) of the month for the credit code chosen.</summary>
    Private Sub btnAjusteCredito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjusteCredito.Click
        Dim frm As New frmRFDM110M510
        frm.Ano = Ano
        frm.Mes = Mes
        frm.Competencia = txtCompetencia.Value
        frm.CaixaEntradaMatriz = CaixaEntradaMatriz
        frm.CaixaEntrada = CaixaEntradaSelecionadaParaDetalhamento
        frm.OperacaoProibida = OperacaoProibida
        frm.NomeDatabaseSPED = NomeDatabaseSPED
        frm.IPServidorSPED = IPServidorSPED
        frm.GrupoCaixasEntradas = GrupoCaixasEntradas
        frm.COD_CRED = Mid(cmbCodCred.Text, 1, 3)
        frm.TSPED = TSPED
        frm.ShowDialog()
        If frm.HouveRegSalvo Then btnRefresh_Click(sender, e)
    End Sub

    ''' <summary>Shows the month's revenues not reached by the contribution (M400 PIS, M800 COFINS) of the chosen inbox, or of all.</summary>
    Private Sub VerNaoAlcancadas()
        Dim P3 As New PisCofins3(TSPED)
        dtgM410810.DataSource = P3.RecuperaReceitasNaoAlcancadas(CaixaEntradaMatriz, CaixaEntradaSelecionadaParaDetalhamento, Ano, Mes)
        If dtgM410810.Columns.Contains("VL_TOT_REC") Then dtgM410810.Columns("VL_TOT_REC").DefaultCellStyle.Format = "###,###,##0.00"
        dtgM410810.ReadOnly = True
    End Sub

End Class
