''' <summary>
''' Lists, adds, edits and deletes the 1925 entries (additional information of an ICMS
''' sub-calculation) of the month in dtpCompetencia, through the R1925 class. The period DT_INI to
''' DT_FIN is the whole month. Acao tracks insert ("I") versus edit ("A"); OperacaoProibida blocks
''' changes in closed months, and the historic database allows none.
''' </summary>
Public Class frmR1925
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Private OperacaoProibida As Boolean = False

    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringSPED As String = ""
    Public CaixaEntrada As String = ""
    Public Acao As String = ""

    Private Sub frmR1925_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The sub-calculation indicators, as the 1921 screen offers them.
        cmbIND_APUR_ICMS.Items.AddRange(New String() {"1", "2", "3"})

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

        Dim oR1925 As R1925 = RegistroDaTela()
        If Acao = "I" Then
            If Not oR1925.IncluirRegistroR1925 Then MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf Acao = "A" Then
            If Not oR1925.AlterarRegistroR1925 Then MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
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

        If Not RegistroDaTela().ExcluirRegistroR1925 Then MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LimpaTela()
        gp.Enabled = False
        dtg.DataSource = Nothing
        ' The R1925 class reads and writes through the SPED connection alone.
        If ConnectionStringSPED.Trim.Length = 0 Then Exit Sub
        Dim oR1925 As R1925 = RegistroDaTela()
        oR1925.PopulaGridR1925(dtg, oR1925.MES, oR1925.ANO)
    End Sub

    Private Sub dtg_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellEnter
        If e.RowIndex < 0 Then Exit Sub

        Dim oR1925 As R1925 = RegistroDaTela()
        oR1925.COD_INF_ADIC = dtg.Rows(e.RowIndex).Cells("COD_INF_ADIC").Value.ToString.Trim
        oR1925.IND_APUR_ICMS = dtg.Rows(e.RowIndex).Cells("IND_APUR_ICMS").Value.ToString.Trim
        If Not oR1925.SelectRegistroR1925 Then Exit Sub

        Acao = "A"
        gp.Enabled = True
        cmbIND_APUR_ICMS.SelectedItem = oR1925.IND_APUR_ICMS
        txtCOD_INF_ADIC.Text = oR1925.COD_INF_ADIC
        txtVL_INF_ADIC.Text = Funcoes.MyVal(oR1925.VL_INF_ADIC).ToString("#,##0.00")
        txtDESCR_COMPL_AJ.Text = oR1925.DESCR_COMPL_AJ
        TrataCamposChave(True)
        btnExcluir.Enabled = True
    End Sub

    Private Sub txtVL_INF_ADIC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVL_INF_ADIC.LostFocus
        txtVL_INF_ADIC.Text = Funcoes.MyVal(txtVL_INF_ADIC.Text).ToString("#,##0.00")
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>The 1925 entry the panel shows; its period is the whole month picked.</summary>
    Private Function RegistroDaTela() As R1925
        Return PreencheRegistro(New R1925(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada))
    End Function

    ''' <summary>Copies the panel and the month picked into the entry.</summary>
    Private Function PreencheRegistro(ByVal oR1925 As R1925) As R1925
        Dim Inicio As Date = New Date(dtpCompetencia.Value.Year, dtpCompetencia.Value.Month, 1)
        oR1925.REG = "1925"
        oR1925.ANO = Format(Inicio.Year, "0000")
        oR1925.MES = Format(Inicio.Month, "00")
        oR1925.DT_INI = Inicio.ToShortDateString
        oR1925.DT_FIN = Inicio.AddMonths(1).AddDays(-1).ToShortDateString
        oR1925.IND_APUR_ICMS = cmbIND_APUR_ICMS.Text
        oR1925.COD_INF_ADIC = txtCOD_INF_ADIC.Text.Trim.ToUpper
        oR1925.VL_INF_ADIC = txtVL_INF_ADIC.Text.Trim
        oR1925.DESCR_COMPL_AJ = txtDESCR_COMPL_AJ.Text.Trim
        Return oR1925
    End Function

    ''' <summary>The first rule the panel breaks, as the message to show, or "" when it may be saved.</summary>
    Private Function Consistencias() As String
        If cmbIND_APUR_ICMS.SelectedIndex = -1 Then Return "Informe o Indicador da Sub-Apuração!"
        If txtCOD_INF_ADIC.Text.Trim.Length <> 8 Then Return "O Código da Informação Adicional Deve Ter 8 Caracteres!"
        If Funcoes.MyVal(txtVL_INF_ADIC.Text) = 0 Then Return "Informe o Valor da Informação Adicional!"
        Return ""
    End Function

    Private Sub LimpaTela()
        cmbIND_APUR_ICMS.SelectedIndex = -1
        txtCOD_INF_ADIC.Text = ""
        txtVL_INF_ADIC.Text = ""
        txtDESCR_COMPL_AJ.Text = ""
        btnExcluir.Enabled = False
        btnSalvar.Enabled = True
    End Sub

    ''' <summary>The key fields (indicator and code) can not change once an entry is loaded.</summary>
    Private Sub TrataCamposChave(ByVal Desabilita As Boolean)
        cmbIND_APUR_ICMS.Enabled = Not Desabilita
        txtCOD_INF_ADIC.Enabled = Not Desabilita
    End Sub
End Class
