''' <summary>
''' Lists, adds, edits and deletes the 1926 entries (ICMS obligations to pay of a
''' sub-calculation) of the month in dtpCompetencia, through the R1926 class. The period DT_INI to
''' DT_FIN is the whole month. Acao tracks insert ("I") versus edit ("A"); OperacaoProibida blocks
''' changes in closed months, and the historic database allows none.
''' </summary>
Public Class frmR1926
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Private OperacaoProibida As Boolean = False

    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringSPED As String = ""
    Public CaixaEntrada As String = ""
    Public Acao As String = ""

    Private Sub frmR1926_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The sub-calculation indicators, as the 1921 screen offers them.
        cmbIND_APUR_ICMS.Items.AddRange(New String() {"1", "2", "3"})
        Dim TAB As New TORROREXFuncoes.Tabelas
        TAB.CriaTabelaObrigacoes(cmbCOD_OR)
        TAB.CriaTabelaOrigemProcessos(cmbIND_PROC)

        If ConnectionStringSPED.Trim.Length <> 0 Then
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
        Dim StatusSefaz As String = ""
        CurrCOMPETENCIA.RetornarStatusCompetencia(CaixaEntrada, Format(dtpCompetencia.Value.Year, "0000"), Format(dtpCompetencia.Value.Month, "00"), "", StatusSefaz)
        If StatusSefaz <> "A" Then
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
        cmbIND_APUR_ICMS.Focus()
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

        Dim oR1926 As R1926 = RegistroDaTela()
        If Acao = "I" Then
            If Not oR1926.IncluirRegistroR1926 Then MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf Acao = "A" Then
            If Not oR1926.AlterarRegistroR1926 Then MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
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

        If Not RegistroDaTela().ExcluirRegistroR1926 Then MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LimpaTela()
        gp.Enabled = False
        dtg.DataSource = Nothing
        ' The R1926 class reads and writes through the SPED connection alone.
        If ConnectionStringSPED.Trim.Length = 0 Then Exit Sub
        Dim oR1926 As R1926 = RegistroDaTela()
        oR1926.PopulaGridR1926(dtg, oR1926.MES, oR1926.ANO)
    End Sub

    Private Sub dtg_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellEnter
        If e.RowIndex < 0 Then Exit Sub

        Dim oR1926 As R1926 = RegistroDaTela()
        oR1926.COD_OR = dtg.Rows(e.RowIndex).Cells("COD_OR").Value.ToString.Trim
        oR1926.IND_APUR_ICMS = dtg.Rows(e.RowIndex).Cells("IND_APUR_ICMS").Value.ToString.Trim
        If Not oR1926.SelectRegistroR1926 Then Exit Sub

        Acao = "A"
        gp.Enabled = True
        cmbIND_APUR_ICMS.SelectedItem = oR1926.IND_APUR_ICMS
        cmbCOD_OR.SelectedIndex = cmbCOD_OR.FindString(oR1926.COD_OR & " - ")
        txtVL_OR.Text = Funcoes.MyVal(oR1926.VL_OR).ToString("#,##0.00")
        If IsDate(oR1926.DT_VCTO) Then dtpDT_VCTO.Value = CDate(oR1926.DT_VCTO)
        txtCOD_REC.Text = oR1926.COD_REC
        txtNUM_PROC.Text = oR1926.NUM_PROC
        cmbIND_PROC.SelectedIndex = If(oR1926.IND_PROC.Length = 0, -1, cmbIND_PROC.FindString(oR1926.IND_PROC & " - "))
        txtPROCESSO.Text = oR1926.PROCESSO
        txtTXT_COMPL.Text = oR1926.TXT_COMPL
        TrataCamposChave(True)
        btnExcluir.Enabled = True
    End Sub

    Private Sub txtVL_OR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVL_OR.LostFocus
        txtVL_OR.Text = Funcoes.MyVal(txtVL_OR.Text).ToString("#,##0.00")
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>The 1926 entry the panel shows; its period is the whole month picked.</summary>
    Private Function RegistroDaTela() As R1926
        Return PreencheRegistro(New R1926(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada))
    End Function

    ''' <summary>Copies the panel and the month picked into the entry.</summary>
    Private Function PreencheRegistro(ByVal oR1926 As R1926) As R1926
        Dim Inicio As Date = New Date(dtpCompetencia.Value.Year, dtpCompetencia.Value.Month, 1)
        oR1926.REG = "1926"
        oR1926.ANO = Format(Inicio.Year, "0000")
        oR1926.MES = Format(Inicio.Month, "00")
        oR1926.DT_INI = Inicio.ToShortDateString
        oR1926.DT_FIN = Inicio.AddMonths(1).AddDays(-1).ToShortDateString
        oR1926.IND_APUR_ICMS = cmbIND_APUR_ICMS.Text
        ' Each combo item starts with its code: three characters for the obligation, one for the origin.
        oR1926.COD_OR = Mid(cmbCOD_OR.Text, 1, 3)
        oR1926.VL_OR = txtVL_OR.Text.Trim
        oR1926.DT_VCTO = dtpDT_VCTO.Value.ToShortDateString
        oR1926.COD_REC = txtCOD_REC.Text.Trim
        oR1926.NUM_PROC = txtNUM_PROC.Text.Trim
        oR1926.IND_PROC = Mid(cmbIND_PROC.Text, 1, 1)
        oR1926.PROCESSO = txtPROCESSO.Text.Trim
        oR1926.TXT_COMPL = txtTXT_COMPL.Text.Trim
        Return oR1926
    End Function

    ''' <summary>The first rule the panel breaks, as the message to show, or "" when it may be saved.</summary>
    Private Function Consistencias() As String
        If cmbIND_APUR_ICMS.SelectedIndex = -1 Then Return "Informe o Indicador da Sub-Apuração!"
        If cmbCOD_OR.SelectedIndex = -1 Then Return "Informe o Código da Obrigação a Recolher!"
        If Funcoes.MyVal(txtVL_OR.Text) = 0 Then Return "Informe o Valor da Obrigação a Recolher!"
        If txtCOD_REC.Text.Trim.Length = 0 Then Return "Informe o Código de Receita!"
        If txtNUM_PROC.Text.Trim.Length <> 0 And cmbIND_PROC.SelectedIndex = -1 Then Return "Informe a Origem do Processo!"
        Return ""
    End Function

    Private Sub LimpaTela()
        cmbIND_APUR_ICMS.SelectedIndex = -1
        cmbCOD_OR.SelectedIndex = -1
        txtVL_OR.Text = ""
        dtpDT_VCTO.Value = dtpCompetencia.Value
        txtCOD_REC.Text = ""
        txtNUM_PROC.Text = ""
        cmbIND_PROC.SelectedIndex = -1
        txtPROCESSO.Text = ""
        txtTXT_COMPL.Text = ""
        btnExcluir.Enabled = False
        btnSalvar.Enabled = True
    End Sub

    ''' <summary>The key fields (indicator and obligation code) can not change once an entry is loaded.</summary>
    Private Sub TrataCamposChave(ByVal Desabilita As Boolean)
        cmbIND_APUR_ICMS.Enabled = Not Desabilita
        cmbCOD_OR.Enabled = Not Desabilita
    End Sub
End Class
