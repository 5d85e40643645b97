''' <summary>
''' Lists, adds, edits and deletes the F800 credits received in incorporation, merger and split
''' events (EFD Contribuições) of the month in
''' dtpCompetencia, through the F800 class. Acao tracks insert ("I") versus edit ("A");
''' OperacaoProibida blocks changes in closed months, and the historic database allows none.
''' </summary>
Public Class frmF800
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

    Private Sub frmF800_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbIND_NAT_EVEN.Items.AddRange(New String() {"01 - Incorporação", "02 - Fusão", "03 - Cisão Total", _
                                                     "04 - Cisão Parcial", "99 - Outros"})
        TORROREXFuncoes.TORROREXMonitorFuncoes.CriaTabela_436(cmbCOD_CRED, True)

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
        cmbIND_NAT_EVEN.Focus()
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

        Dim CurrF800 As F800 = RegistroDaTela()
        If Acao = "I" Then
            If Not CurrF800.IncluirRegistroF800 Then MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf Acao = "A" Then
            If Not CurrF800.AlterarRegistroF800 Then MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        End If

        ' When TSPED is "S", the competence is marked as changed by F800 and must be recalculated.
        If TSPED = "S" Then
            Dim CurrCOMPETENCIA As New TORROREXFuncoes.TSPEDCompetencia(ConnectionStringSPED)
            CurrCOMPETENCIA.AtualizaStatusAcaoCompetencia(CaixaEntrada, CurrF800.ANO, CurrF800.MES, My.Settings.UsuarioLogin, False, False, "F800")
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

        If Not RegistroDaTela().ExcluirRegistroF800 Then MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LimpaTela()
        gp.Enabled = False
        dtg.DataSource = Nothing
        If ConnectionStringSPED.Trim.Length = 0 And MySettingsConnectionStringCENTRALIZADOR.Trim.Length = 0 Then Exit Sub
        RegistroDaTela().PopulaGridF800(dtg)
    End Sub

    Private Sub dtg_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellEnter
        If e.RowIndex < 0 Then Exit Sub

        Dim CurrF800 As New F800(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        CurrF800.ANO = Format(dtpCompetencia.Value.Year, "0000")
        CurrF800.MES = Format(dtpCompetencia.Value.Month, "00")
        CurrF800.IND_NAT_EVEN = dtg.Rows(e.RowIndex).Cells("IND_NAT_EVEN").Value.ToString.Trim
        CurrF800.CNPJ_SUCED = dtg.Rows(e.RowIndex).Cells("CNPJ_SUCED").Value.ToString.Trim
        CurrF800.PA_CONT_CRED = dtg.Rows(e.RowIndex).Cells("PA_CONT_CRED").Value.ToString.Trim
        CurrF800.COD_CRED = dtg.Rows(e.RowIndex).Cells("COD_CRED").Value.ToString.Trim
        If Not CurrF800.SelectRegistroF800 Then Exit Sub

        Acao = "A"
        gp.Enabled = True
        MostraRegistro(CurrF800)
        TrataCamposChave(True)
        btnExcluir.Enabled = True
    End Sub

    Private Sub FormataValores_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVL_CRED_PIS.LostFocus, _
        txtVL_CRED_COFINS.LostFocus, txtPER_CRED_CIS.LostFocus
        sender.Text = Funcoes.MyVal(sender.Text).ToString("#,##0.00")
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>The F800 entry the panel shows, keyed by the inbox and the month picked.</summary>
    Private Function RegistroDaTela() As F800
        Return PreencheRegistro(New F800(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada))
    End Function

    ''' <summary>Copies the panel and the month picked into the entry.</summary>
    Private Function PreencheRegistro(ByVal CurrF800 As F800) As F800
        CurrF800.REG = "F800"
        CurrF800.ANO = Format(dtpCompetencia.Value.Year, "0000")
        CurrF800.MES = Format(dtpCompetencia.Value.Month, "00")
        ' Each combo item starts with its code: two characters for the event, three for the credit.
        CurrF800.IND_NAT_EVEN = Mid(cmbIND_NAT_EVEN.Text, 1, 2)
        CurrF800.DT_EVEN = Format(dtpDT_EVEN.Value, "yyyy/MM/dd")
        CurrF800.CNPJ_SUCED = SoNumeros(txtCNPJ_SUCED.Text)
        ' The period of the credit is kept as MMAAAA.
        CurrF800.PA_CONT_CRED = SoNumeros(txtPA_CONT_CRED.Text)
        CurrF800.COD_CRED = Mid(cmbCOD_CRED.Text, 1, 3)
        CurrF800.VL_CRED_PIS = txtVL_CRED_PIS.Text.Trim
        CurrF800.VL_CRED_COFINS = txtVL_CRED_COFINS.Text.Trim
        CurrF800.PER_CRED_CIS = txtPER_CRED_CIS.Text.Trim
        Return CurrF800
    End Function

    Private Sub MostraRegistro(ByVal CurrF800 As F800)
        cmbIND_NAT_EVEN.SelectedIndex = IndiceDoCodigo(cmbIND_NAT_EVEN, CurrF800.IND_NAT_EVEN)
        If IsDate(CurrF800.DT_EVEN) Then dtpDT_EVEN.Value = CDate(CurrF800.DT_EVEN)
        txtCNPJ_SUCED.Text = CurrF800.CNPJ_SUCED
        txtPA_CONT_CRED.Text = Mid(CurrF800.PA_CONT_CRED, 1, 2) & "/" & Mid(CurrF800.PA_CONT_CRED, 3, 4)
        cmbCOD_CRED.SelectedIndex = IndiceDoCodigo(cmbCOD_CRED, CurrF800.COD_CRED)
        txtVL_CRED_PIS.Text = Funcoes.MyVal(CurrF800.VL_CRED_PIS).ToString("#,##0.00")
        txtVL_CRED_COFINS.Text = Funcoes.MyVal(CurrF800.VL_CRED_COFINS).ToString("#,##0.00")
        txtPER_CRED_CIS.Text = Funcoes.MyVal(CurrF800.PER_CRED_CIS).ToString("#,##0.00")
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
        If cmbIND_NAT_EVEN.SelectedIndex = -1 Then Return "Informe a Natureza do Evento de Sucessão!"
        If SoNumeros(txtCNPJ_SUCED.Text).Length <> 14 Then Return "CNPJ da Pessoa Jurídica Sucedida Inválido!"
        Dim Periodo As String = SoNumeros(txtPA_CONT_CRED.Text)
        If Periodo.Length <> 6 OrElse Val(Mid(Periodo, 1, 2)) < 1 OrElse Val(Mid(Periodo, 1, 2)) > 12 Then
            Return "Informe o Período de Apuração do Crédito (MM/AAAA)!"
        End If
        If Mid(cmbCOD_CRED.Text, 1, 3).Trim.Length = 0 Then Return "Informe o Código do Crédito Transferido!"
        If Funcoes.MyVal(txtVL_CRED_PIS.Text) = 0 And Funcoes.MyVal(txtVL_CRED_COFINS.Text) = 0 Then Return "Informe o Valor do Crédito Transferido de PIS/PASEP ou de COFINS!"
        Return ""
    End Function

    Private Sub LimpaTela()
        cmbIND_NAT_EVEN.SelectedIndex = -1
        dtpDT_EVEN.Value = dtpCompetencia.Value
        txtCNPJ_SUCED.Text = ""
        txtPA_CONT_CRED.Text = ""
        cmbCOD_CRED.SelectedIndex = -1
        txtVL_CRED_PIS.Text = ""
        txtVL_CRED_COFINS.Text = ""
        txtPER_CRED_CIS.Text = ""
        btnExcluir.Enabled = False
        btnSalvar.Enabled = True
    End Sub

    ''' <summary>The key fields (event, predecessor's CNPJ, period and credit code) can not change once an entry is loaded.</summary>
    Private Sub TrataCamposChave(ByVal Desabilita As Boolean)
        cmbIND_NAT_EVEN.Enabled = Not Desabilita
        txtCNPJ_SUCED.Enabled = Not Desabilita
        txtPA_CONT_CRED.Enabled = Not Desabilita
        cmbCOD_CRED.Enabled = Not Desabilita
    End Sub
End Class
