''' <summary>
''' The 1400 values by municipality of the month in dtpCompetencia, through the R1400 class: the
''' grid of municipalities, the entry and return notes of the one chosen (a double click takes a
''' note out of the calculation or puts it back), the calculation, and the entries typed by hand
''' (origin "T"). Acao tracks insert ("I") versus edit ("A"); OperacaoProibida blocks changes in
''' closed months, and the historic database allows none.
''' </summary>
Public Class frmR1400
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Private OperacaoProibida As Boolean = False

    Public CaixaEntrada As String = ""
    Public NomeCaixaEntrada As String = ""
    Public MySettingsConnectionStringSPED As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsIDCentralizador As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    ''' <summary>Origin of the entries this screen writes and deletes ("T" when opened from the menu).</summary>
    Public Origem As String = ""
    ''' <summary>"S" reads the SPED database, "N" the centralizer.</summary>
    Public BaseSPED As String = "N"
    Public UF As String = ""
    Public COD_AJ_APUR_36 As String = ""
    Public Acao As String = ""

    Private Sub frmR1400_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The historic database restricts the picker to the chosen exercise year.
        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            dtpCompetencia.Value = "01" & "/" & "01" & "/" & MySettingsExercicioEscolhido
            dtpCompetencia.MinDate = "01" & "/" & "01" & "/" & MySettingsExercicioEscolhido
            dtpCompetencia.MaxDate = "31" & "/" & "12" & "/" & MySettingsExercicioEscolhido
        ElseIf MySettingsConnectionStringCENTRALIZADOR.Trim.Length <> 0 Then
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
        If MySettingsConnectionStringCENTRALIZADOR.Trim.Length = 0 Then Exit Sub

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

    ''' <summary>"" when changes may be made, else the message that forbids them.</summary>
    Private Function AlteracaoProibida() As String
        If MySettingsEstaServidorHistorico = "S" Then Return "Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!"
        If OperacaoProibida Then Return "Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada"
        Return ""
    End Function

    Private Sub btnCalcular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcular.Click
        Dim Proibida As String = AlteracaoProibida()
        If Proibida.Length <> 0 Then
            MsgBox(Proibida, MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja Calcular os Valores Agregados da Competência " & dtpCompetencia.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim oR1400 As R1400 = RegistroDaTela()
        Dim Dad As New TORROREXFuncoes.DadosSPED(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, MySettingsConnectionStringSPED, CaixaEntrada)
        oR1400.CodigoUF = Dad.RetornaCodigosIBGEUF(UF)
        Me.Cursor = Cursors.WaitCursor
        If Not oR1400.CalcularR1400(oR1400.ANO, oR1400.MES) Then MsgBox("Cálculo Não Efetuado!", MsgBoxStyle.Information, "MENSAGEM")
        Me.Cursor = Cursors.Default
        btnRefresh_Click(sender, e)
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
        txtCOD_ITEM_IPM.Focus()
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        Dim Mensagem As String = AlteracaoProibida()
        If Mensagem.Length = 0 Then Mensagem = Consistencias()
        If Mensagem.Length <> 0 Then
            MsgBox(Mensagem, MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim oR1400 As R1400 = RegistroDaTela()
        If Acao = "I" Then
            If Not oR1400.IncluirRegistro Then MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf Acao = "A" Then
            If Not oR1400.AlterarRegistro(Origem) Then MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        End If
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        Dim Proibida As String = AlteracaoProibida()
        If Proibida.Length <> 0 Then
            MsgBox(Proibida, MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Only the entries of this screen's origin are deleted.
        If Not RegistroDaTela().ExcluirRegistro(Origem) Then MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LimpaTela()
        gp.Enabled = False
        dtg.DataSource = Nothing
        dtgNotas.DataSource = Nothing
        dtgDevolucoes.DataSource = Nothing
        If MySettingsConnectionStringCENTRALIZADOR.Trim.Length = 0 And MySettingsConnectionStringSPED.Trim.Length = 0 Then Exit Sub
        RegistroDaTela().PopulaGrid(dtg)
    End Sub

    Private Sub dtg_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellEnter
        If e.RowIndex < 0 Then Exit Sub

        Dim oR1400 As R1400 = RegistroDaTela()
        oR1400.COD_ITEM_IPM = dtg.Rows(e.RowIndex).Cells("COD_ITEM").Value.ToString.Trim
        oR1400.MUN = dtg.Rows(e.RowIndex).Cells("MUN").Value.ToString.Trim
        If Not oR1400.SelectRegistro(Origem) Then Exit Sub

        Acao = "A"
        gp.Enabled = True
        txtCOD_ITEM_IPM.Text = oR1400.COD_ITEM_IPM
        txtMUN.Text = oR1400.MUN
        txtVALOR.Text = Funcoes.MyVal(oR1400.VALOR).ToString("#,##0.00")
        TrataCamposChave(True)
        btnExcluir.Enabled = True
        PopulaNotas(oR1400.MUN)
    End Sub

    ''' <summary>The entry and return notes of the municipality, each grid from its own query.</summary>
    Private Sub PopulaNotas(ByVal Municipio As String)
        Dim Entradas As R1400 = RegistroDaTela()
        Entradas.MUN = Municipio
        Entradas.PopulaGridNotas(dtgNotas)
        Dim Devolucoes As R1400 = RegistroDaTela()
        Devolucoes.MUN = Municipio
        Devolucoes.PopulaGridNotasDevolucoes(dtgDevolucoes)
    End Sub

    Private Sub dtgNotas_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgNotas.CellDoubleClick, dtgDevolucoes.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim Proibida As String = AlteracaoProibida()
        If Proibida.Length <> 0 Then
            MsgBox(Proibida, MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim Linha As DataGridViewRow = CType(sender, DataGridView).Rows(e.RowIndex)
        Dim Excluir1400 As String = AlternaExclusao(Linha.Cells("Excluir1400").Value.ToString)
        RegistroDaTela().Atualiza_ExcluirR1400(Excluir1400, Linha.Cells("NUM_DOC").Value.ToString, Linha.Cells("IND_OPER").Value.ToString, _
                                               Linha.Cells("IND_EMIT").Value.ToString, Linha.Cells("COD_PART").Value.ToString, _
                                               Linha.Cells("COD_MOD").Value.ToString, Linha.Cells("COD_SIT").Value.ToString, _
                                               Linha.Cells("SER").Value.ToString)
        PopulaNotas(Linha.Cells("MUN").Value.ToString.Trim)
        MsgBox("Atenção! Calcule Novamente os Valores Agregados da Competência", MsgBoxStyle.Exclamation, "MENSAGEM")
    End Sub

    ''' <summary>A note in the calculation ("N") goes out ("S"), and one out comes back in.</summary>
    Private Shared Function AlternaExclusao(ByVal Excluir1400 As String) As String
        If Excluir1400.Trim.ToUpper = "S" Then Return "N"
        Return "S"
    End Function

    Private Sub txtVALOR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVALOR.LostFocus
        txtVALOR.Text = Funcoes.MyVal(txtVALOR.Text).ToString("#,##0.00")
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>The 1400 entry the panel shows, for the month picked.</summary>
    Private Function RegistroDaTela() As R1400
        Return PreencheRegistro(New R1400(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, MySettingsConnectionStringSPED, CaixaEntrada, BaseSPED))
    End Function

    ''' <summary>Copies the panel and the month picked into the entry.</summary>
    Private Function PreencheRegistro(ByVal oR1400 As R1400) As R1400
        oR1400.REG = "1400"
        oR1400.ANO = Format(dtpCompetencia.Value.Year, "0000")
        oR1400.MES = Format(dtpCompetencia.Value.Month, "00")
        oR1400.COD_ITEM_IPM = txtCOD_ITEM_IPM.Text.Trim.ToUpper
        oR1400.MUN = txtMUN.Text.Trim
        oR1400.VALOR = txtVALOR.Text.Trim
        oR1400.UF = UF
        Return oR1400
    End Function

    ''' <summary>The first rule the panel breaks, as the message to show, or "" when it may be saved.</summary>
    Private Function Consistencias() As String
        If txtCOD_ITEM_IPM.Text.Trim.Length = 0 Then Return "Informe o Código do Item!"
        If txtMUN.Text.Trim.Length <> 7 OrElse Not IsNumeric(txtMUN.Text.Trim) Then Return "O Código do Município Deve Ter os 7 Dígitos do IBGE!"
        If Funcoes.MyVal(txtVALOR.Text) = 0 Then Return "Informe o Valor Mensal do Município!"
        Return ""
    End Function

    Private Sub LimpaTela()
        txtCOD_ITEM_IPM.Text = ""
        txtMUN.Text = ""
        txtVALOR.Text = ""
        btnExcluir.Enabled = False
        btnSalvar.Enabled = True
    End Sub

    ''' <summary>The key fields (item and municipality) can not change once an entry is loaded.</summary>
    Private Sub TrataCamposChave(ByVal Desabilita As Boolean)
        txtCOD_ITEM_IPM.Enabled = Not Desabilita
        txtMUN.Enabled = Not Desabilita
    End Sub
End Class
