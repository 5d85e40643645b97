''' <summary>
''' Lists, adds and deletes the observations (D735) and the adjustments (D737) of one NFCom
''' document typed in gpDocumento, for the month in dtpCompetencia, through the D735 class.
''' The entries made here are manual ones (OrigemTela "0"). The historic database allows no
''' change.
''' </summary>
Public Class frmGerarD737
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    Public Bloco As String = ""
    Public OrigemTela As String = "0"
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public ConnectionStringSPED As String = ""
    Public CaixaEntrada As String = ""
    Public NomeCaixaEntrada As String = ""
    Public TSPED As String = "N"

    Private Sub frmGerarD737_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbIND_OPER.Items.AddRange(New String() {"0 - Entrada", "1 - Saída"})
        cmbIND_EMIT.Items.AddRange(New String() {"0 - Emissão Própria", "1 - Terceiros"})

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
        LimpaTela()
    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        LimpaTela()
        cmbIND_OPER.Focus()
    End Sub

    ''' <summary>
    ''' Saves the observation (D735) of the document when the list does not show it yet, then the
    ''' adjustment (D737) under it.
    ''' </summary>
    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim Mensagem As String = Consistencias()
        If Mensagem.Length <> 0 Then
            MsgBox(Mensagem, MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Salvar o Lançamento?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim Lancamento As D735 = LancamentoDaTela()
        Try
            If Not ObservacaoListada(Lancamento.COD_OBS) Then
                If Not Lancamento.IncluirRegistroD735(OrigemTela) Then Exit Sub
            End If
            Lancamento.IncluirRegistroD737(OrigemTela)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
        btnRefresh_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Deletes the adjustment (D737) picked in its list, then the observation (D735) of the
    ''' document when no adjustment is left under it.
    ''' </summary>
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If txtNUM_ITEM.Text.Trim.Length = 0 Or txtCOD_ITEM.Text.Trim.Length = 0 Then
            MsgBox("Selecione o Ajuste (D737) a Excluir!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja Excluir o Lançamento?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim Lancamento As D735 = LancamentoDaTela()
        Try
            Lancamento.ExcluirRegistroD737(OrigemTela)
            Lancamento.ExcluirRegistroD735(OrigemTela, True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
        btnRefresh_Click(sender, e)
    End Sub

    ''' <summary>Lists the observations and the adjustments of the document typed.</summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        dtgD735.DataSource = Nothing
        dtgD737.DataSource = Nothing
        If ConnectionStringSPED.Trim.Length = 0 And MySettingsConnectionStringCENTRALIZADOR.Trim.Length = 0 Then Exit Sub
        If txtNUM_DOC.Text.Trim.Length = 0 Then Exit Sub

        Dim Lancamento As D735 = LancamentoDaTela()
        Lancamento.PopulaGridD735(dtgD735, Lancamento.Mes, Lancamento.Ano, "")
        ' Every adjustment of the document, not only the item typed.
        Lancamento = LancamentoDaTela()
        Lancamento.NUM_ITEM = ""
        Lancamento.COD_ITEM = ""
        Lancamento.PopulaGridD737(dtgD737, Lancamento.Mes, Lancamento.Ano, OrigemTela)
    End Sub

    Private Sub dtgD735_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgD735.CellEnter
        If e.RowIndex < 0 Then Exit Sub
        txtCOD_OBS.Text = dtgD735.Rows(e.RowIndex).Cells("COD_OBS").Value.ToString.Trim
        txtTXT_COMPL.Text = dtgD735.Rows(e.RowIndex).Cells("TXT_COMPL").Value.ToString.Trim
    End Sub

    Private Sub dtgD737_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgD737.CellEnter
        If e.RowIndex < 0 Then Exit Sub

        Dim Lancamento As D735 = LancamentoDaTela()
        Lancamento.NUM_ITEM = dtgD737.Rows(e.RowIndex).Cells("NUM_ITEM").Value.ToString.Trim
        Lancamento.COD_ITEM = dtgD737.Rows(e.RowIndex).Cells("COD_ITEM").Value.ToString.Trim
        If Not Lancamento.SelectRegistroD737(OrigemTela) Then Exit Sub

        txtNUM_ITEM.Text = Lancamento.NUM_ITEM
        txtCOD_ITEM.Text = Lancamento.COD_ITEM
        txtCOD_AJ_APUR.Text = Lancamento.COD_AJ_APUR
        txtDESCR_COMPL_AJ.Text = Lancamento.DESCR_COMPL_AJ
        txtVL_BC_ICMS.Text = Funcoes.MyVal(Lancamento.VL_BC_ICMS).ToString("#,##0.00")
        txtALIQ_ICMS.Text = Funcoes.MyVal(Lancamento.ALIQ_ICMS).ToString("#,##0.00")
        txtVL_ICMS.Text = Funcoes.MyVal(Lancamento.VL_ICMS).ToString("#,##0.00")
        txtVL_OUTROS.Text = Funcoes.MyVal(Lancamento.VL_OUTROS).ToString("#,##0.00")
        txtUF.Text = Lancamento.UF
        btnExcluir.Enabled = True
    End Sub

    Private Sub FormataValores_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVL_BC_ICMS.LostFocus, _
        txtALIQ_ICMS.LostFocus, txtVL_ICMS.LostFocus, txtVL_OUTROS.LostFocus
        sender.Text = Funcoes.MyVal(sender.Text).ToString("#,##0.00")
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>The entry the screen shows, keyed by the inbox, the month and the document typed.</summary>
    Private Function LancamentoDaTela() As D735
        Return PreencheLancamento(New D735(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada))
    End Function

    ''' <summary>Copies the document, the observation, the adjustment and the month picked into the entry.</summary>
    Private Function PreencheLancamento(ByVal Lancamento As D735) As D735
        Lancamento.Ano = Format(dtpCompetencia.Value.Year, "0000")
        Lancamento.Mes = Format(dtpCompetencia.Value.Month, "00")
        Lancamento.OrigemTela = OrigemTela
        ' Each combo item starts with its one-character code.
        Lancamento.IND_OPER = Mid(cmbIND_OPER.Text, 1, 1)
        Lancamento.IND_EMIT = Mid(cmbIND_EMIT.Text, 1, 1)
        Lancamento.COD_PART = txtCOD_PART.Text.Trim
        Lancamento.COD_MOD = txtCOD_MOD.Text.Trim
        Lancamento.COD_SIT = txtCOD_SIT.Text.Trim
        Lancamento.SER = txtSER.Text.Trim
        Lancamento.NUM_DOC = txtNUM_DOC.Text.Trim
        Lancamento.COD_OBS = txtCOD_OBS.Text.Trim
        Lancamento.TXT_COMPL = txtTXT_COMPL.Text.Trim
        Lancamento.NUM_ITEM = txtNUM_ITEM.Text.Trim
        Lancamento.COD_ITEM = txtCOD_ITEM.Text.Trim
        Lancamento.COD_AJ_APUR = txtCOD_AJ_APUR.Text.Trim
        Lancamento.DESCR_COMPL_AJ = txtDESCR_COMPL_AJ.Text.Trim
        Lancamento.VL_BC_ICMS = txtVL_BC_ICMS.Text.Trim
        Lancamento.ALIQ_ICMS = txtALIQ_ICMS.Text.Trim
        Lancamento.VL_ICMS = txtVL_ICMS.Text.Trim
        Lancamento.VL_OUTROS = txtVL_OUTROS.Text.Trim
        Lancamento.UF = txtUF.Text.Trim
        Return Lancamento
    End Function

    ''' <summary>True when the list of observations of the document holds the code.</summary>
    Private Function ObservacaoListada(ByVal COD_OBS As String) As Boolean
        For Each Linha As DataGridViewRow In dtgD735.Rows
            If dtgD735.Columns.Contains("COD_OBS") AndAlso Linha.Cells("COD_OBS").Value.ToString.Trim = COD_OBS Then Return True
        Next
        Return False
    End Function

    ''' <summary>The first rule the screen breaks, as the message to show, or "" when it may be saved.</summary>
    Private Function Consistencias() As String
        If cmbIND_OPER.SelectedIndex = -1 Then Return "Informe o Indicador do Tipo de Operação!"
        If cmbIND_EMIT.SelectedIndex = -1 Then Return "Informe o Indicador do Emitente!"
        If txtCOD_MOD.Text.Trim.Length = 0 Then Return "Informe o Modelo do Documento!"
        If txtCOD_SIT.Text.Trim.Length = 0 Then Return "Informe a Situação do Documento!"
        If txtNUM_DOC.Text.Trim.Length = 0 Then Return "Informe o Número do Documento!"
        If txtCOD_OBS.Text.Trim.Length = 0 Then Return "Informe o Código da Observação (D735)!"
        If txtNUM_ITEM.Text.Trim.Length = 0 Or txtCOD_ITEM.Text.Trim.Length = 0 Then Return "Informe o Item do Documento!"
        If txtCOD_AJ_APUR.Text.Trim.Length <> 10 Then Return "Informe o Código do Ajuste (10 Caracteres)!"
        If Funcoes.MyVal(txtVL_ICMS.Text) = 0 And Funcoes.MyVal(txtVL_OUTROS.Text) = 0 Then Return "Informe o Valor do ICMS ou Outros Valores!"
        Return ""
    End Function

    ''' <summary>Clears the observation and the adjustment; the document typed stays.</summary>
    Private Sub LimpaTela()
        txtCOD_OBS.Text = ""
        txtTXT_COMPL.Text = ""
        txtNUM_ITEM.Text = ""
        txtCOD_ITEM.Text = ""
        txtCOD_AJ_APUR.Text = ""
        txtDESCR_COMPL_AJ.Text = ""
        txtVL_BC_ICMS.Text = "0,00"
        txtALIQ_ICMS.Text = "0,00"
        txtVL_ICMS.Text = "0,00"
        txtVL_OUTROS.Text = "0,00"
        txtUF.Text = ""
        btnExcluir.Enabled = False
    End Sub
End Class
