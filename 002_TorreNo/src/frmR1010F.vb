''' <summary>
''' A Windows form for keeping R1010 judicial process records: it lists them, shows the selected
''' one, and inserts or deletes them through TORROREXFuncoes.R1010. The caller must set the public
''' connection-string and settings fields before the form loads. The date picker's ValueChanged
''' handler fills the shared Ano and Mes fields and checks whether that competence is open. Those
''' fields are then passed to the grid load, the insert and the R1011 item load. Saving and deleting
''' are blocked on the historical database. Entering a grid row fills the edit fields and the second
''' grid.
''' </summary>
Public Class frmR1010F
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Private StatusCorrente As String = ""
    Private StatusCorrenteFederal As String = ""
    Private OperacaoProibida As Boolean = False
    Dim CompetenciaInicial As Date

    ''' <summary>
    ''' Only tested for emptiness. When it is empty, the date picker handler returns before setting
    ''' Ano and Mes.
    ''' </summary>
    Public ConnectionStringSPED As String = ""
    Public CaixaEntrada As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    ''' <summary>
    ''' These hold a four-digit year and a two-digit month. They are written only by the date
    ''' picker's ValueChanged handler and stay empty until it runs past its first check.
    ''' </summary>
    Dim Ano As String = ""
    Dim Mes As String = ""

    Private Sub RFDR10100F_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' These locals hide the Ano and Mes fields. The competence read below reaches the fields
        ' only through the ValueChanged event raised by setting dtpCompetencia.Value.
        Dim Ano As String
        Dim Mes As String
        Dim TSPEDCompetencia As TORROREXFuncoes.TSPEDCompetencia

        ' In historical mode the picker is limited to the chosen exercise year. The dates are
        ' built as day/month/year strings, so CDate must read them in that order.
        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            dtpCompetencia.Value = CDate("01/01/" & MySettingsExercicioEscolhido)
            dtpCompetencia.MinDate = CDate("01/01/" & MySettingsExercicioEscolhido)
            dtpCompetencia.MaxDate = CDate("31/12/" & MySettingsExercicioEscolhido)

        Else
            ' The competence starts as the first day of the current month and is replaced two
            ' lines below.
            CompetenciaInicial = CDate("01/" & Format(Now(), "MM/yyyy"))
            Ano = ""
            Mes = ""
            TSPEDCompetencia = New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
            ' Ano and Mes are expected to come back filled from this call. If they stay empty, the
            ' CDate on the next line gets "01//" and fails.
            TSPEDCompetencia.CompetenciaAtual(CaixaEntrada, Ano, Mes)
            CompetenciaInicial = CDate("01/" & Mes & "/" & Ano)
            dtpCompetencia.Value = CompetenciaInicial
        End If
        ' The combo is filled with the nature-of-action items, and then its selection is cleared
        ' so the form opens with no value chosen.
        Funcoes.CriaTabela_R1010(cmbR1010NatAcaoJudicial, True)
        cmbR1010NatAcaoJudicial.SelectedIndex = -1
        ' The refresh handler is called directly to fill the grid once the form opens.
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Close()
        Dispose()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' A new R1010 object is built for each refresh. The grid is filtered by CaixaEntrada and
        ' by the current Ano and Mes fields.
        Dim R1010 = New TORROREXFuncoes.R1010(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada)
        R1010.PopulaGridR1010(DataGridView1, CaixaEntrada, Ano, Mes)
        ' FormataDataGrid hides columns by name. The populated grid must therefore contain
        ' CaixaEntradaMatriz, CaixaEntrada, Ano and Mes, or the lookup fails.
        FormataDataGrid(DataGridView1)
    End Sub

    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        LimpaTela()
        txtNUM_PROC.Focus()
    End Sub

    Private Sub btnSalvar_Click(sender As Object, e As EventArgs) Handles btnSalvar.Click
        Dim R1010 As TORROREXFuncoes.R1010
        ' Checks run in a fixed order: historical connection, then field validation, then user
        ' confirmation. Nothing is written unless all three pass.
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If
        If Not Consistencias() Then
            Exit Sub
        End If
        If MsgBox("Deseja Salvar o Registro?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        R1010 = New TORROREXFuncoes.R1010(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada)
        R1010.NUM_PROC = txtNUM_PROC.Text
        R1010.ID_SEC_JUD = txtID_SEC_JUD.Text
        R1010.ID_VARA = txtID_VARA.Text
        ' Only the first two characters of the selected item are stored. For example, an item
        ' beginning "12 -" stores "12".
        R1010.IND_NAT_ACAO = Mid(cmbR1010NatAcaoJudicial.SelectedItem.ToString, 1, 2)
        R1010.DESC_DEC_JUD = txtDESC_DEC_JUD.Text
        R1010.VigenciaInicio = txtR1010VigenciaInicial.Text
        R1010.VigenciaFinal = txtR1010VigenciaFinal.Text

        ' The insert is tied to the competence held in Ano and Mes. On success the fields are
        ' cleared and the grid is reloaded.
        If Not R1010.InserirR1010(CaixaEntrada, Ano, Mes) Then
            MsgBox("Inclusão Não Efetuada!", vbInformation, "MENSAGEM")
        Else
            MsgBox("Inclusão Efetuada com Sucesso!", vbInformation, "MENSAGEM")
            LimpaTela()
            btnRefresh_Click(sender, e)
        End If
    End Sub

    Private Sub LimpaTela()
        txtNUM_PROC.Text = ""
        txtID_SEC_JUD.Text = ""
        txtID_VARA.Text = ""
        cmbR1010NatAcaoJudicial.SelectedIndex = -1
        txtDESC_DEC_JUD.Text = ""
        txtR1010VigenciaInicial.Text = ""
        txtR1010VigenciaFinal.Text = ""
    End Sub

    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        Dim R1010 As TORROREXFuncoes.R1010
        ' A row must be selected before the historical check runs, so that message comes first.
        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Favor Selecionar o Registro que Deseja Excluir!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Excluir o Registro?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then
            Exit Sub
        End If
        R1010 = New TORROREXFuncoes.R1010(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada)
        ' Deletion is built from the process number of the selected row, not from the screen fields.
        R1010.NUM_PROC = DataGridView1.SelectedRows(0).Cells("NUM_PROC").Value.ToString
        If Not R1010.ExcluirR1010() Then
            MsgBox("Exclusão Não Efetuada!", vbInformation, "MENSAGEM")
        Else
            MsgBox("Exclusão Efetuada com Sucesso!", vbInformation, "MENSAGEM")
            LimpaTela()
            btnRefresh_Click(sender, e)
        End If
    End Sub

    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Dim R1010 As TORROREXFuncoes.R1010
        ' A negative row index, such as from a header cell, is ignored.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ' The fields are cleared first, so values from the previous row never remain.
        LimpaTela()
        R1010 = New TORROREXFuncoes.R1010(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada)
        If e.RowIndex < DataGridView1.Rows.Count Then
            ' SelectR1010 loads the record for this process number into the R1010 properties read
            ' on the lines below.
            R1010.SelectR1010(DataGridView1.Rows(e.RowIndex).Cells("NUM_PROC").Value.ToString)
            txtNUM_PROC.Text = DataGridView1.Rows(e.RowIndex).Cells("NUM_PROC").Value.ToString
            txtID_SEC_JUD.Text = R1010.ID_SEC_JUD
            txtID_VARA.Text = R1010.ID_VARA
            ' FindString picks the first item whose text starts with the stored code. If none
            ' matches, it returns -1 and the combo stays blank.
            cmbR1010NatAcaoJudicial.SelectedIndex = cmbR1010NatAcaoJudicial.FindString(R1010.IND_NAT_ACAO)
            txtDESC_DEC_JUD.Text = R1010.DESC_DEC_JUD
            txtR1010VigenciaInicial.Text = R1010.VigenciaInicio
            txtR1010VigenciaFinal.Text = R1010.VigenciaFinal
            btnExcluir.Enabled = True
        End If
        ' The R1011 items are loaded for the competence in Ano and Mes. This runs even when the
        ' row-range check above skips the field fill.
        R1010.CarregaItensR1011(DataGridView2, CaixaEntrada, Ano, Mes)
        FormataDataGrid(DataGridView2)
    End Sub

    Private Function Consistencias() As Boolean
        ' Each check is tried in turn. The first one that fails shows its message and the function
        ' returns False.
        Consistencias = False
        If txtNUM_PROC.Text.Trim.Length = 0 Then
            MsgBox("Preenchimento do Número do Processo Obrigatório!", vbExclamation, "MENSAGEM")

        ElseIf txtNUM_PROC.Text.Trim.Length > 20 Or (Not IsNumeric(txtNUM_PROC.Text)) Then
            MsgBox("Número do Processo Judicial Deve ser Númerico e ter no maximo 20 caracteres!", vbExclamation, "MENSAGEM")

        ElseIf txtID_SEC_JUD.Text.Trim.Length = 0 Then
            MsgBox("Preenchimento da Identificação da Seção Obrigatório!", vbExclamation, "MENSAGEM")

        ElseIf txtID_SEC_JUD.Text.Trim.Length > 120 Then
            MsgBox("Identificação da Vara Deve ter no maximo 120 caracteres!", vbExclamation, "MENSAGEM")

        ElseIf txtID_VARA.Text.Trim.Length = 0 Then
            MsgBox("Identificação da Vara Preenchimento da Identificação da Vara Obrigatório!", vbExclamation, "MENSAGEM")

        ElseIf txtID_VARA.Text.Trim.Length > 2 Then
            MsgBox("Identificação da Vara Deve ter no maximo 2 caracteres!", vbExclamation, "MENSAGEM")

        ElseIf cmbR1010NatAcaoJudicial.Text.Trim.Length = 0 Then
            MsgBox("Preenchimento da Natureza da Ação Judicial Obrigatório!", vbExclamation, "MENSAGEM")

        ElseIf txtR1010VigenciaInicial.Text.Replace("/", "").Trim.Length = 0 Then
            MsgBox("Vigência do Processo(Ação Judicial) Preenchida invalida!", vbExclamation, "MENSAGEM")

        Else
            Consistencias = True
        End If
        Return Consistencias
    End Function

    Private Sub txtCompetencia_ValueChanged(sender As Object, e As EventArgs) Handles dtpCompetencia.ValueChanged
        Dim TSPEDCompetencia As TORROREXFuncoes.TSPEDCompetencia
        Dim StatusCorrente As String
        Dim StatusCorrentestr As String
        Dim StatusEmpresaCorrente As String
        Dim StatusEmpresaCorrentestr As String

        ' Without the SPED connection string the handler stops here. Ano, Mes and OperacaoProibida
        ' then keep their previous values.
        If ConnectionStringSPED.Trim.Length = 0 Then
            Exit Sub
        End If
        ' The values are zero-padded. For example, month 3 becomes "03", matching the two-digit
        ' form the loaders receive.
        Ano = Format(dtpCompetencia.Value.Year, "0000")
        Mes = Format(dtpCompetencia.Value.Month, "00")
        OperacaoProibida = False

        TSPEDCompetencia = New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
        StatusCorrente = ""
        StatusCorrentestr = ""
        StatusEmpresaCorrente = ""
        StatusEmpresaCorrentestr = ""
        ' The four status values are passed in after being reset. StatusCorrente is read on
        ' return.
        TSPEDCompetencia.RetornarStatusCompetencia(CaixaEntrada, Ano, Mes, StatusCorrente, StatusCorrentestr, StatusEmpresaCorrente, StatusEmpresaCorrentestr)

        ' Any status other than "A" sets OperacaoProibida and shows a warning. The chosen date
        ' still stays in place.
        If Not StatusCorrente = "A" Then
            OperacaoProibida = True
            MsgBox("Competência " & dtpCompetencia.Text & " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", vbExclamation, "MENSAGEM")
        End If

    End Sub

    ''' <summary>
    ''' The four named columns must exist in the grid's data, while COD_CTA is resized only if
    ''' present.
    ''' </summary>
    Private Sub FormataDataGrid(ByRef dtg As DataGridView)
        dtg.Columns("CaixaEntradaMatriz").Visible = False
        dtg.Columns("CaixaEntrada").Visible = False
        dtg.Columns("Ano").Visible = False
        dtg.Columns("Mes").Visible = False
        If dtg.Columns.Contains("COD_CTA") Then
            dtg.Columns("COD_CTA").Width = 15
        End If

        dtg.DefaultCellStyle.NullValue = ""
        ' Every column is sized to the cells currently displayed, and together with wrapping this
        ' sets the visible layout.
        For A As Integer = 0 To dtg.ColumnCount - 1
            dtg.Columns(A).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        Next
        dtg.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        dtg.AllowUserToAddRows = False
        dtg.AllowUserToDeleteRows = False
        dtg.AllowUserToResizeColumns = False
        dtg.AllowUserToResizeRows = False

        Dim dgvCellStyl1 As New DataGridViewCellStyle
        ' Alternate rows get a light blue background through a separate style object.
        dgvCellStyl1.BackColor = Color.FromArgb(216, 228, 248)
        dtg.AlternatingRowsDefaultCellStyle = dgvCellStyl1

        dtg.MultiSelect = False
        dtg.ReadOnly = True
        dtg.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dtg.RowHeadersVisible = False
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The tab is matched by its caption text. Leaving the "1011" tab re-enables all four
        ' buttons, including Excluir, whether or not a row is selected.
        If TabControl1.SelectedTab.Text = "1011" Then
            btnNovo.Enabled = False
            btnRefresh.Enabled = False
            btnExcluir.Enabled = False
            btnSalvar.Enabled = False
        Else
            btnNovo.Enabled = True
            btnRefresh.Enabled = True
            btnExcluir.Enabled = True
            btnSalvar.Enabled = True

        End If
    End Sub
End Class
