Partial Public Class frmCalculoSimplesNacional
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Empties what was loaded for the previous inbox or competence: the revenue, payroll and
    ''' annual grids with their totals, the annex grid with its hidden register grid and the
    ''' suspension panel.
    ''' </summary>
    Private Sub LimpaTela()
        For Each dtg As DataGridView In New DataGridView() {dtgFaturamento, dtgFolhaPgto, dtgFaturamentoAnual}
            dtg.DataSource = Nothing
            dtg.Rows.Clear()
        Next
        dtgAnexo1.Rows.Clear()
        TORROREXImpostoSN.Rows.Clear()
        dtgMotivoSusp.Rows.Clear()
        pnlMotivoSuspCOFINS.Visible = False
        lblTotalFaturamento.Text = "R$0,00"
        lblTotalFolhaPgto.Text = "R$0,00"
        lblTotalAnual.Text = "R$0,00"
        lblTotalReceitas.Text = "Total das Receitas: R$ 0,00"
    End Sub

    ''' <summary>
    ''' Hides every column of the annex grid that depends on the activity (state, city, revenue and
    ''' the option of each tax); the branch that calls it shows again the ones its activity uses.
    ''' The rows stay, since saving and going back run through it too.
    ''' </summary>
    Private Sub LimpaGrid()
        For Each Coluna As String In New String() {"UFr", "Municipior", "BaseCalculo", "OpcaoCofins", "colCSLL", "colICMS", "colINSS", "colIRPJ", "colPIS", "colIPI", "colISS"}
            dtgAnexo1.Columns(Coluna).Visible = False
        Next
    End Sub

    ''' <summary>Shows the revenue (read only) and the option columns of the taxes named.</summary>
    Private Sub MostraColunas(ByVal ParamArray Colunas() As String)
        dtgAnexo1.Columns("BaseCalculo").Visible = True
        dtgAnexo1.Columns("BaseCalculo").ReadOnly = True
        For Each Coluna As String In Colunas
            dtgAnexo1.Columns(Coluna).Visible = True
        Next
    End Sub

    ''' <summary>The ticked sub-option as the activity text of the screen.</summary>
    Private Sub TextoSubOpcao()
        lblTexto.Text = CStr(cklbSubOpcoes.SelectedItem)
        lblTexto.Location = New Point(142, 11)
    End Sub

    ''' <summary>Services, except abroad: ISS due elsewhere (3), ISS due in the own city (4), ISS withheld (5).</summary>
    Private Sub AjustaGridSubOpcoesOpt3()
        Select Case cklbSubOpcoes.SelectedIndex
            Case 0 : Aba = "3"
            Case 1 : Aba = "4"
            Case Else : Aba = "5"
        End Select
        TextoSubOpcao()
        MostraColunas("OpcaoCofins", "colCSLL", "colINSS", "colIRPJ", "colPIS", "colISS")
        If Aba = "3" Then
            dtgAnexo1.Columns("UFr").Visible = True
            dtgAnexo1.Columns("Municipior").Visible = True
        End If
    End Sub

    ''' <summary>Services abroad: accounting offices with fixed ISS (6) or subject to the annex (7); abroad there is no PIS, COFINS or ISS.</summary>
    Private Sub AjustaGridSubOpcoesOpt4()
        Aba = IIf(cklbSubOpcoes.SelectedIndex = 0, "6", "7")
        TextoSubOpcao()
        MostraColunas("colCSLL", "colINSS", "colIRPJ")
    End Sub

    ''' <summary>Transport or communication with ICMS, without or with substitution (8 to 11).</summary>
    Private Sub AjustaGridSubOpcoesOpt5()
        Aba = CStr(8 + Math.Max(cklbSubOpcoes.SelectedIndex, 0))
        TextoSubOpcao()
        MostraColunas("OpcaoCofins", "colCSLL", "colICMS", "colINSS", "colIRPJ", "colPIS")
    End Sub

    ''' <summary>IPI and ISS together, except abroad: ISS due elsewhere (14), in the own city (15), withheld (16).</summary>
    Private Sub AjustaGridSubOpcoesOpt7()
        Aba = CStr(14 + Math.Max(cklbSubOpcoes.SelectedIndex, 0))
        TextoSubOpcao()
        MostraColunas("OpcaoCofins", "colCSLL", "colINSS", "colIRPJ", "colPIS", "colIPI", "colISS")
        If Aba = "14" Then
            dtgAnexo1.Columns("UFr").Visible = True
            dtgAnexo1.Columns("Municipior").Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Copies a row of the annex grid into its register row (the hidden grid SalvaAnexo1 saves):
    ''' the inbox, competence, annex and activity, the revenue and tax as numbers, the option of
    ''' each tax, the state and city, the user and the time of the calculation.
    ''' </summary>
    Private Sub AtualizaValores(ByVal Linha As DataGridViewRow)
        Dim Registro As DataGridViewRow = Nothing
        For Each r As DataGridViewRow In TORROREXImpostoSN.Rows
            If CStr(r.Cells("rCodigoRegistro").Value) = CStr(Linha.Cells("CodRegistro").Value) Then
                Registro = r
                Exit For
            End If
        Next
        If Registro Is Nothing Then Exit Sub

        With Registro
            .Cells("rCaixaEntrada").Value = CaixaEntrada
            .Cells("rAno").Value = dtpCompetencia.Value.Year
            .Cells("rMes").Value = dtpCompetencia.Value.Month
            .Cells("rAnexo").Value = Anexo
            .Cells("rAba").Value = Aba
            .Cells("rOpcaoCofins").Value = Linha.Cells("OpcaoCofins").Value
            .Cells("rOpcaoCSLL").Value = Linha.Cells("colCSLL").Value
            .Cells("rOpcaoICMS").Value = Linha.Cells("colICMS").Value
            .Cells("rOpcaoCPP").Value = Linha.Cells("colINSS").Value
            .Cells("rOpcaoIRPJ").Value = Linha.Cells("colIRPJ").Value
            .Cells("rOpcaoPIS").Value = Linha.Cells("colPIS").Value
            .Cells("rOpcaoIPI").Value = Linha.Cells("colIPI").Value
            .Cells("rOpcaoISS").Value = Linha.Cells("colISS").Value
            .Cells("rBaseCalculo").Value = CalculoSimplesNacional.ValorMoeda(Linha.Cells("BaseCalculo").Value)
            .Cells("rAliquotaGeral").Value = CalculoSimplesNacional.ValorMoeda(Linha.Cells("Aliq").Value)
            .Cells("rValorTotalImposto").Value = CalculoSimplesNacional.ValorMoeda(Linha.Cells("TotImposto").Value)
            .Cells("rUF").Value = Linha.Cells("UFr").Value
            .Cells("rMunicipio").Value = Linha.Cells("Municipior").Value
            .Cells("rUsuarioCalculo").Value = MySettingsUsuarioLogin
            .Cells("rDataHoraCalculo").Value = Now
        End With
    End Sub

    ''' <summary>
    ''' The 2018 calculation (LC 123, art. 18, as of LC 155/2016): the bracket of the annex is the
    ''' one of the revenue of the twelve months before the competence (RBT12, the revenue grid);
    ''' each row's rate is the effective rate of that bracket less the shares of the taxes given
    ''' an option, and its tax is the revenue at that rate. Shown on screen only.
    ''' </summary>
    Private Sub CalculaTotais2018(ByVal mensagem As Boolean)
        Try
            Dim Nf As New CalculoSimplesNacional()
            Dim RBT12 As Double = 0
            For Each Linha As DataGridViewRow In dtgFaturamento.Rows
                RBT12 += CalculoSimplesNacional.ValorMoeda(Linha.Cells("Valor").Value)
            Next

            Dim BaseTotal As Double = 0
            For I As Integer = 0 To dtgAnexo1.Rows.Count - 1
                Dim Base As Double = CalculoSimplesNacional.ValorMoeda(dtgAnexo1.Rows(I).Cells("BaseCalculo").Value)
                BaseTotal += Base
                ' In the first twelve months of activity there is no revenue before: the month's own
                ' revenue times twelve stands for it.
                Dim Receita12 As Double = IIf(RBT12 > 0, RBT12, Base * 12)

                Dim Faixa As New DataSet
                If Not Nf.TabelaAnexo(Anexo, Receita12, Faixa, dtpCompetencia.Value.Year, dtpCompetencia.Value.Month) Then Exit Sub

                Dim Excluidos As New List(Of String)
                For Each Par As String() In New String()() {New String() {"OpcaoCofins", "COFINS"}, New String() {"colCSLL", "CSLL"}, New String() {"colICMS", "ICMS"}, New String() {"colINSS", "CPP"}, New String() {"colIRPJ", "IRPJ"}, New String() {"colPIS", "PIS"}, New String() {"colIPI", "IPI"}, New String() {"colISS", "ISS"}}
                    If CStr(dtgAnexo1.Rows(I).Cells(Par(0)).Value) <> "" Then Excluidos.Add(Par(1))
                Next

                Dim Aliquota As Double = CalculoSimplesNacional.CalculaAliquota2018(Receita12, Faixa.Tables(0).Rows(0), Excluidos)
                dtgAnexo1.Rows(I).Cells("Aliq").Value = FormatNumber(Aliquota, , False, True)
                dtgAnexo1.Rows(I).Cells("TotImposto").Value = "R$ " & FormatNumber(Math.Round(Base * Aliquota / 100, 2), 2, True, False, True)
            Next

            lblTotalReceitas.Text = "Total das Receitas: R$ " & FormatNumber(BaseTotal, , False, True)
            If mensagem = True Then
                MsgBox("Calculado com sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>Annexes II to VI: as annex I, with the activities of the annex.</summary>
    Private Sub btnAnexo2_Click(sender As Object, e As EventArgs) Handles btnAnexo2.Click, btnAnexo3.Click, btnAnexo4.Click, btnAnexo5.Click, btnAnexo6.Click
        If dtgAnexo1.Rows.Count > 0 Then
            If Not dtgAnexo1.Rows.Item(0).Cells("BaseCalculo").Value Is Nothing Then
                If MsgBox("Qualquer alteração não salva será perdida. Deseja Continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
        End If

        Dim Romano As String = CType(sender, Button).Text
        Anexo = CStr(Array.IndexOf(New String() {"I", "II", "III", "IV", "V", "VI"}, Romano) + 1)
        gbAnexo.Text = "Anexo " & Romano
        If Anexo = "2" Then
            gbSTAnexo1.Text = "Venda de Mercadorias Industrializadas pelo Contribuinte, exceto para o exterior."
        End If
        dtgAnexo1.Rows.Clear()
        dtgMotivoSusp.Rows.Clear()
        dtgAnexo1.Columns("Municipior").Visible = False
        dtgAnexo1.Columns("UFr").Visible = False
        TORROREXImpostoSN.Rows.Clear()
        ' The sub-options of the annex are listed again when an option is chosen.
        For Each Opcao As RadioButton In New RadioButton() {rdbOpt1, rdbOpt2, rdbOpt3, rdbOpt4, rdbOpt5, rdbOpt6, rdbOpt7, rdbOpt8}
            Opcao.Checked = False
        Next

        AjustaTela(Anexo)
        AjustaBtnVoltarSalvar(Anexo, Romano)
    End Sub

    Private Sub rdbOpt3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbOpt3.CheckedChanged
        'Se a opcao é prestação de serviços, exceto para o exterior...print a ckbList com as subopcoes do ISS
        If (rdbOpt3.Checked) Then
            cklbSubOpcoes.Visible = True
            cklbSubOpcoes.Items.Clear()

            cklbSubOpcoes.Items.Add("Sem retenção/substituição tributária de ISS, com ISS devido a outro(s) Município(s).")
            cklbSubOpcoes.Items.Add("Sem retenção/substituição tributária de ISS, com ISS devido ao próprio Município do estabelecimento.")
            cklbSubOpcoes.Items.Add("Com retenção/substituição tributária de ISS.")
        Else
            cklbSubOpcoes.Visible = False
            cklbSubOpcoes.Items.Clear()
        End If
    End Sub

    ''' <summary>A revenue typed in a row goes into its register row at once.</summary>
    Private Sub dtgAnexo1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dtgAnexo1.CellEndEdit
        If e.RowIndex < 0 OrElse e.RowIndex >= dtgAnexo1.Rows.Count Then Exit Sub
        AtualizaValores(dtgAnexo1.Rows(e.RowIndex))
    End Sub

    ''' <summary>What is on screen belongs to the previous competence: it is cleared until Refresh loads the new one.</summary>
    Private Sub dtpCompetencia_ValueChanged(sender As Object, e As EventArgs) Handles dtpCompetencia.ValueChanged
        LimpaTela()
    End Sub

    ''' <summary>
    ''' "Para inserir uma nova receita, clique aqui.": a new row of the activity, with its register
    ''' row, whose revenue the user types.
    ''' </summary>
    Private Sub lnlbNovaReceita_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnlbNovaReceita.LinkClicked
        Dim Codigo As Integer = 0
        For Each r As DataGridViewRow In TORROREXImpostoSN.Rows
            If IsNumeric(r.Cells("rCodigoRegistro").Value) AndAlso CInt(r.Cells("rCodigoRegistro").Value) >= Codigo Then
                Codigo = CInt(r.Cells("rCodigoRegistro").Value) + 1
            End If
        Next
        Dim N As Integer = dtgAnexo1.Rows.Add()
        dtgAnexo1.Rows(N).Cells("CodRegistro").Value = Codigo
        dtgAnexo1.Rows(N).Cells("BaseCalculo").ReadOnly = False
        TORROREXImpostoSN.Rows.Add()
        TORROREXImpostoSN.Rows(TORROREXImpostoSN.Rows.Count - 1).Cells("rCodigoRegistro").Value = Codigo
        dtgAnexo1.CurrentCell = dtgAnexo1.Rows(N).Cells("BaseCalculo")
    End Sub

End Class
