''' <summary>
''' Lists, adds, edits and deletes the IPI assessment adjustments (E530) of the month in
''' dtpCompetencia, through the E530 class; btnE531 opens the documents of the adjustment picked
''' (frmE531). Acao tracks insert ("I") versus edit ("A"); OperacaoProibida (closed month, set by
''' the caller) blocks changes, and the historic database allows none.
''' </summary>
Public Class frmE530
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    Public CompetenciaHerdada As String = ""
    Public OperacaoProibida As Boolean = False
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public ConnectionStringSPED As String = ""
    Public CaixaEntrada As String = ""
    Public NomeCaixaEntrada As String = ""
    Public UF As String = ""
    Public TSPED As String = "N"
    Public Acao As String = ""

    Private Sub frmE530_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbIND_AJ.Items.AddRange(New String() {"0 - Ajuste a Débito", "1 - Ajuste a Crédito"})
        cmbIND_DOC.Items.AddRange(New String() {"0 - Processo Judicial", "1 - Processo Administrativo", _
                                                "2 - PER/DCOMP", "3 - Documento Fiscal", "9 - Outros"})
        ' The month comes from the assessment screen that opens this one.
        If CompetenciaHerdada.Trim.Length <> 0 Then
            dtpCompetencia.Value = CDate(CompetenciaHerdada)
        End If

        gp.Enabled = False
        btnRefresh_Click(Nothing, Nothing)
    End Sub

    Private Sub dtpCompetencia_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpCompetencia.ValueChanged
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
        cmbIND_AJ.Focus()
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

        Dim CurrE530 As E530 = RegistroDaTela()
        If Acao = "I" Then
            If Not CurrE530.IncluirRegistro Then MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf Acao = "A" Then
            If Not CurrE530.AlterarRegistro Then MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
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
        If MsgBox("Deseja Excluir o Registro e os Documentos (E531) do Ajuste?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim CurrE530 As E530 = RegistroDaTela()
        If Not CurrE530.ExcluirRegistro Then
            MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        Else
            ' The documents of the adjustment (E531) go with it.
            Try
                DocumentosDoAjuste(CurrE530).ExcluirRegistroE531(True)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            End Try
        End If
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LimpaTela()
        gp.Enabled = False
        dtg.DataSource = Nothing
        If ConnectionStringSPED.Trim.Length = 0 Then Exit Sub
        RegistroDaTela().PopulaGrid(dtg)
    End Sub

    ''' <summary>Opens the documents (E531) of the adjustment loaded in the panel.</summary>
    Private Sub btnE531_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE531.Click
        If Acao <> "A" Then
            MsgBox("Selecione um Ajuste na Lista!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Dim CurrE530 As E530 = PreencheRegistro(New E530(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada))
        Dim Tela As New frmE531
        Tela.Text = "Documentos do Ajuste da Apuração do IPI (E531) -    (" & CaixaEntrada & ")"
        Tela.CaixaEntrada = CaixaEntrada
        Tela.NomeCaixaEntrada = NomeCaixaEntrada
        Tela.ConnectionStringSPED = ConnectionStringSPED
        Tela.UF = UF
        Tela.TSPED = TSPED
        Tela.OperacaoProibida = OperacaoProibida
        Tela.CompetenciaHerdada = Format(dtpCompetencia.Value, "dd/MM/yyyy")
        Tela.MySettingsConnectionStringMYGASGER = MySettingsConnectionStringMYGASGER
        Tela.MySettingsConnectionStringCENTRALIZADOR = MySettingsConnectionStringCENTRALIZADOR
        Tela.MySettingsUsuarioLogin = MySettingsUsuarioLogin
        Tela.MySettingsEstaServidorHistorico = MySettingsEstaServidorHistorico
        Tela.MySettingsExercicioEscolhido = MySettingsExercicioEscolhido
        Tela.ANO = CurrE530.ANO
        Tela.Mes = CurrE530.MES
        Tela.IND_AJ = CurrE530.IND_AJ
        Tela.COD_AJ = CurrE530.COD_AJ
        Tela.NUM_DOC = CurrE530.NUM_DOC
        Tela.ShowDialog()
    End Sub

    Private Sub dtg_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellEnter
        If e.RowIndex < 0 Then Exit Sub

        Dim CurrE530 As New E530(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        CurrE530.ANO = Format(dtpCompetencia.Value.Year, "0000")
        CurrE530.MES = Format(dtpCompetencia.Value.Month, "00")
        CurrE530.IND_AJ = dtg.Rows(e.RowIndex).Cells("IND_AJ").Value.ToString.Trim
        CurrE530.COD_AJ = dtg.Rows(e.RowIndex).Cells("COD_AJ").Value.ToString.Trim
        CurrE530.NUM_DOC = dtg.Rows(e.RowIndex).Cells("NUM_DOC").Value.ToString.Trim
        If Not CurrE530.SelectRegistro Then Exit Sub

        Acao = "A"
        gp.Enabled = True
        MostraRegistro(CurrE530)
        TrataCamposChave(True)
        btnExcluir.Enabled = True
    End Sub

    Private Sub txtVL_AJ_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVL_AJ.LostFocus
        txtVL_AJ.Text = Funcoes.MyVal(txtVL_AJ.Text).ToString("#,##0.00")
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>The E530 entry the panel shows, keyed by the inbox and the month picked.</summary>
    Private Function RegistroDaTela() As E530
        Return PreencheRegistro(New E530(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada))
    End Function

    ''' <summary>Copies the panel and the month picked into the entry.</summary>
    Private Function PreencheRegistro(ByVal CurrE530 As E530) As E530
        CurrE530.ANO = Format(dtpCompetencia.Value.Year, "0000")
        CurrE530.MES = Format(dtpCompetencia.Value.Month, "00")
        ' Each combo item starts with its one-character code.
        CurrE530.IND_AJ = Mid(cmbIND_AJ.Text, 1, 1)
        CurrE530.IND_DOC = Mid(cmbIND_DOC.Text, 1, 1)
        CurrE530.COD_AJ = txtCOD_AJ.Text.Trim
        CurrE530.VL_AJ = txtVL_AJ.Text.Trim
        CurrE530.NUM_DOC = txtNUM_DOC.Text.Trim
        CurrE530.DESCR_AJ = txtDESCR_AJ.Text.Trim
        Return CurrE530
    End Function

    ''' <summary>The E531 documents of the adjustment: same inbox, month, code, indicator and document.</summary>
    Private Function DocumentosDoAjuste(ByVal CurrE530 As E530) As E531
        Dim Documentos As New E531(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Documentos.Ano = CurrE530.ANO
        Documentos.Mes = CurrE530.MES
        Documentos.IND_AJ = CurrE530.IND_AJ
        Documentos.COD_AJ = CurrE530.COD_AJ
        Documentos.NUM_DOC = CurrE530.NUM_DOC
        Return Documentos
    End Function

    Private Sub MostraRegistro(ByVal CurrE530 As E530)
        cmbIND_AJ.SelectedIndex = IndiceDoCodigo(cmbIND_AJ, CurrE530.IND_AJ)
        cmbIND_DOC.SelectedIndex = IndiceDoCodigo(cmbIND_DOC, CurrE530.IND_DOC)
        txtCOD_AJ.Text = CurrE530.COD_AJ
        txtVL_AJ.Text = Funcoes.MyVal(CurrE530.VL_AJ).ToString("#,##0.00")
        txtNUM_DOC.Text = CurrE530.NUM_DOC
        txtDESCR_AJ.Text = CurrE530.DESCR_AJ
    End Sub

    ''' <summary>The index of the combo item whose code (the text before " - ") is Codigo, or -1.</summary>
    Private Function IndiceDoCodigo(ByVal Combo As ComboBox, ByVal Codigo As String) As Integer
        For i As Integer = 0 To Combo.Items.Count - 1
            If Combo.Items(i).ToString.Split(" "c)(0) = Codigo Then Return i
        Next
        Return -1
    End Function

    ''' <summary>The first rule the panel breaks, as the message to show, or "" when it may be saved.</summary>
    Private Function Consistencias() As String
        If cmbIND_AJ.SelectedIndex = -1 Then Return "Informe o Indicador do Tipo de Ajuste!"
        If txtCOD_AJ.Text.Trim.Length <> 3 Then Return "Informe o Código do Ajuste (3 Caracteres)!"
        If Funcoes.MyVal(txtVL_AJ.Text) <= 0 Then Return "Informe o Valor do Ajuste!"
        If cmbIND_DOC.SelectedIndex = -1 Then Return "Informe o Indicador da Origem do Documento!"
        If txtDESCR_AJ.Text.Trim.Length = 0 Then Return "Informe a Descrição do Ajuste!"
        Return ""
    End Function

    Private Sub LimpaTela()
        Acao = ""
        cmbIND_AJ.SelectedIndex = -1
        cmbIND_DOC.SelectedIndex = -1
        txtCOD_AJ.Text = ""
        txtVL_AJ.Text = ""
        txtNUM_DOC.Text = ""
        txtDESCR_AJ.Text = ""
        btnExcluir.Enabled = False
        btnSalvar.Enabled = True
    End Sub

    ''' <summary>The key fields (indicator, code and document) can not change once an entry is loaded.</summary>
    Private Sub TrataCamposChave(ByVal Desabilita As Boolean)
        cmbIND_AJ.Enabled = Not Desabilita
        txtCOD_AJ.Enabled = Not Desabilita
        txtNUM_DOC.Enabled = Not Desabilita
    End Sub
End Class
