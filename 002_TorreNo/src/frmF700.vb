''' <summary>
''' Lists, adds, edits and deletes the F700 deductions (EFD Contribuições) of the month in
''' dtpCompetencia, through the F700 class. Acao tracks insert ("I") versus edit ("A");
''' OperacaoProibida blocks changes in closed months, and the historic database allows none.
''' </summary>
Public Class frmF700
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Private OperacaoProibida As Boolean = False

    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringSPED As String = ""
    Public CaixaEntrada As String = ""
    Public TSPED As String = "N"
    Public Acao As String = ""

    Private Sub frmF700_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbIND_ORI_DED.Items.AddRange(New String() {"01 - Créditos Presumidos - Medicamentos", _
                                                    "02 - Créditos Admitidos no Regime Cumulativo - Bebidas Frias", _
                                                    "03 - Contribuição Paga pelo Substituto Tributário - ZFM", _
                                                    "04 - Substituição Tributária - Não Ocorrência do Fato Gerador Presumido", _
                                                    "99 - Outras Deduções"})
        cmbIND_NAT_DED.Items.AddRange(New String() {"0 - Dedução de Natureza Não Cumulativa", _
                                                    "1 - Dedução de Natureza Cumulativa"})

        ' The historic database restricts the picker to the chosen exercise year.
        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            dtpCompetencia.Value = "01" & "/" & "01" & "/" & MySettingsExercicioEscolhido
            dtpCompetencia.MinDate = "01" & "/" & "01" & "/" & MySettingsExercicioEscolhido
            dtpCompetencia.MaxDate = "31" & "/" & "12" & "/" & MySettingsExercicioEscolhido
        ElseIf ConnectionStringSPED.Trim.Length <> 0 Then
            Dim Competencia As String = Format(Now(), "yyyy")
            Dim CompetenciaNumerica As String = Format(Now(), "MM")
            Dim CurrCOMPETENCIA As New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
            CurrCOMPETENCIA.CompetenciaAtual(CaixaEntrada, Competencia, CompetenciaNumerica)
            dtpCompetencia.Value = "01/" & CompetenciaNumerica & "/" & Competencia
        End If

        gp.Enabled = False
        btnRefresh_Click(Nothing, Nothing)
    End Sub

    Private Sub dtpCompetencia_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpCompetencia.ValueChanged
        If ConnectionStringSPED.Trim.Length = 0 Then Exit Sub

        OperacaoProibida = False
        Dim CurrCOMPETENCIA As New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
        Dim StatusFederal As String = ""
        CurrCOMPETENCIA.RetornarStatusCompetencia(CaixaEntrada, Format(dtpCompetencia.Value.Year, "0000"), Format(dtpCompetencia.Value.Month, "00"), StatusFederal, "", "")
        If StatusFederal <> "A" Then
            OperacaoProibida = True
            MsgBox("Competência " & dtpCompetencia.Text & " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Alterado", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

        btnRefresh_Click(Nothing, Nothing)
    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Acao = "I"
        gp.Enabled = True
        LimpaTela()
        TrataCamposChave(False)
        cmbIND_ORI_DED.Focus()
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If OperacaoProibida Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim Mensagem As String = Consistencias()
        If Mensagem.Length <> 0 Then
            MsgBox(Mensagem, MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim CurrF700 As F700 = RegistroDaTela()
        If Acao = "I" Then
            If Not CurrF700.IncluirRegistroF700 Then MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf Acao = "A" Then
            If Not CurrF700.AlterarRegistroF700 Then MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        End If

        ' When TSPED is "S", the competence is marked as changed by F700 and must be recalculated.
        If TSPED = "S" Then
            Dim CurrCOMPETENCIA As New TORROREXFuncoes.TSPEDCompetencia(ConnectionStringSPED)
            CurrCOMPETENCIA.AtualizaStatusAcaoCompetencia(CaixaEntrada, CurrF700.ANO, CurrF700.MES, My.Settings.UsuarioLogin, False, False, "F700")
            MsgBox("Atenção! Recalcule a Apuração do Imposto", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If OperacaoProibida Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        If Not RegistroDaTela().ExcluirRegistroF700 Then MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LimpaTela()
        gp.Enabled = False
        dtg.DataSource = Nothing
        If ConnectionStringSPED.Trim.Length = 0 And MySettingsConnectionStringCENTRALIZADOR.Trim.Length = 0 Then Exit Sub
        RegistroDaTela().PopulaGridF700(dtg)
    End Sub

    Private Sub dtg_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellEnter
        If e.RowIndex < 0 Then Exit Sub

        Dim CurrF700 As New F700(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        CurrF700.ANO = Format(dtpCompetencia.Value.Year, "0000")
        CurrF700.MES = Format(dtpCompetencia.Value.Month, "00")
        CurrF700.IND_ORI_DED = dtg.Rows(e.RowIndex).Cells("IND_ORI_DED").Value.ToString.Trim
        CurrF700.CNPJ = dtg.Rows(e.RowIndex).Cells("CNPJ").Value.ToString.Trim
        If Not CurrF700.SelectRegistroF700 Then Exit Sub

        Acao = "A"
        gp.Enabled = True
        MostraRegistro(CurrF700)
        TrataCamposChave(True)
        btnExcluir.Enabled = True
    End Sub

    Private Sub FormataValores_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVL_DED_PIS.LostFocus, _
        txtVL_DED_COFINS.LostFocus, txtVL_BC_OPER.LostFocus
        sender.Text = Funcoes.MyVal(sender.Text).ToString("#,##0.00")
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>The F700 entry the panel shows, keyed by the inbox and the month picked.</summary>
    Private Function RegistroDaTela() As F700
        Return PreencheRegistro(New F700(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada))
    End Function

    ''' <summary>Copies the panel and the month picked into the entry.</summary>
    Private Function PreencheRegistro(ByVal CurrF700 As F700) As F700
        CurrF700.REG = "F700"
        CurrF700.ANO = Format(dtpCompetencia.Value.Year, "0000")
        CurrF700.MES = Format(dtpCompetencia.Value.Month, "00")
        ' Each combo item starts with its code: two characters for the origin, one for the nature.
        CurrF700.IND_ORI_DED = Mid(cmbIND_ORI_DED.Text, 1, 2)
        CurrF700.IND_NAT_DED = Mid(cmbIND_NAT_DED.Text, 1, 1)
        CurrF700.VL_DED_PIS = txtVL_DED_PIS.Text.Trim
        CurrF700.VL_DED_COFINS = txtVL_DED_COFINS.Text.Trim
        CurrF700.VL_BC_OPER = txtVL_BC_OPER.Text.Trim
        CurrF700.CNPJ = SoNumeros(txtCNPJ.Text)
        CurrF700.INF_COMP = txtINF_COMP.Text.Trim
        Return CurrF700
    End Function

    Private Sub MostraRegistro(ByVal CurrF700 As F700)
        cmbIND_ORI_DED.SelectedIndex = IndiceDoCodigo(cmbIND_ORI_DED, CurrF700.IND_ORI_DED)
        cmbIND_NAT_DED.SelectedIndex = IndiceDoCodigo(cmbIND_NAT_DED, CurrF700.IND_NAT_DED)
        txtVL_DED_PIS.Text = Funcoes.MyVal(CurrF700.VL_DED_PIS).ToString("#,##0.00")
        txtVL_DED_COFINS.Text = Funcoes.MyVal(CurrF700.VL_DED_COFINS).ToString("#,##0.00")
        txtVL_BC_OPER.Text = Funcoes.MyVal(CurrF700.VL_BC_OPER).ToString("#,##0.00")
        txtCNPJ.Text = CurrF700.CNPJ
        txtINF_COMP.Text = CurrF700.INF_COMP
    End Sub

    ''' <summary>The index of the combo item whose code (the text before " - ") is Codigo, or -1.</summary>
    Private Function IndiceDoCodigo(ByVal Combo As ComboBox, ByVal Codigo As String) As Integer
        For i As Integer = 0 To Combo.Items.Count - 1
            If Combo.Items(i).ToString.Split(" "c)(0) = Codigo Then Return i
        Next
        Return -1
    End Function

    Private Shared Function SoNumeros(ByVal Texto As String) As String
        Return New String(Texto.Where(AddressOf Char.IsDigit).ToArray)
    End Function

    ''' <summary>The first rule the panel breaks, as the message to show, or "" when it may be saved.</summary>
    Private Function Consistencias() As String
        If cmbIND_ORI_DED.SelectedIndex = -1 Then Return "Informe o Indicador de Origem da Dedução!"
        If cmbIND_NAT_DED.SelectedIndex = -1 Then Return "Informe o Indicador da Natureza da Dedução!"
        If Funcoes.MyVal(txtVL_DED_PIS.Text) = 0 And Funcoes.MyVal(txtVL_DED_COFINS.Text) = 0 Then Return "Informe o Valor a Deduzir de PIS/PASEP ou de COFINS!"
        If SoNumeros(txtCNPJ.Text).Length <> 14 Then Return "CNPJ Inválido!"
        Return ""
    End Function

    Private Sub LimpaTela()
        cmbIND_ORI_DED.SelectedIndex = -1
        cmbIND_NAT_DED.SelectedIndex = -1
        txtVL_DED_PIS.Text = ""
        txtVL_DED_COFINS.Text = ""
        txtVL_BC_OPER.Text = ""
        txtCNPJ.Text = ""
        txtINF_COMP.Text = ""
        btnExcluir.Enabled = False
        btnSalvar.Enabled = True
    End Sub

    ''' <summary>The key fields (origin and CNPJ) can not change once an entry is loaded.</summary>
    Private Sub TrataCamposChave(ByVal Desabilita As Boolean)
        cmbIND_ORI_DED.Enabled = Not Desabilita
        txtCNPJ.Enabled = Not Desabilita
    End Sub
End Class
