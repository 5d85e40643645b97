' Prepares the ICMS apportionment form and keeps its reference month in check. On load it warns
' and lets the user quit when the entry box is set to ignore Sefaz. It then reads the entry-box
' record and tax flags, fills the combos and sets the competence picker to a fixed exercise year
' or to the current competence. Save, add and clear buttons start disabled. Changing the
' competence sets the shared OperacaoProibida flag and the form-level MES and ANO.
' FormataDataGridView gives a grid its common read-only layout.
Imports TORROREXFuncoes

Partial Public Class frmApuracaoICMS
    Inherits System.Windows.Forms.Form

#Region "Inicialização"
    '=============================================================================
    Private Sub frmRFDApuracaoICMS_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim STATUS_RAZAO, FLAG_ADICIONAL, MSG As String
        Dim ALIQ_INTER_VENDEDOR_ZFM, ALIQ_INTER_COMPRADOR_ZFM, BENEFICIARIO_ICMS_PAGTO_FORA_NORMAS, INFRA_04, DTA_I09, MSG_ST_0460 As String

        'Informar os Parametros de Configuracao para rotina de Gravacao
        Dim dadosSped As New DadosSPED(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        MSG = ""
        ' IgnorarSPEDSefaz is set before the user is asked, so it stays True only when the user
        ' answers Yes and loading goes on.
        If dadosSped.VerificarSeIgnoraSefaz(CaixaEntrada) = True Then
            IgnorarSPEDSefaz = True
            Beep()
            MSG = "ALERTA:" & vbCrLf
            MSG = MSG & vbCrLf & "Caixa de Entrada Esta Com o Indicador 'Ignorar Sefaz' como 'SIM'." & vbCrLf
            MSG = MSG & vbCrLf & "Se esta Importação é feita também para atender a obrigação do EFD/ICMS, importar com esta condição implica que NÃO SERÃO FEITAS verificações que Ajudam Garantir a integridade do processamento para o PVA."
            MSG = MSG & vbCrLf & "Deseja Prosseguir ?"
            ' DefaultButton2 makes No the default, so pressing Enter does not continue without the
            ' checks. Answering No closes the form without running the remaining Load steps.
            If MsgBox(MSG, MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Close()
                Exit Sub
            End If
        End If

        Dim cxEntrada As New TORROREXFuncoes.CaixaEntrada(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
        cxEntrada.DB.ConnectionString = MySettingsConnectionStringCENTRALIZADOR
        cxEntrada.Identificacao = CaixaEntrada
        cxEntrada.SelectRegistro()
        CLAS_ESTAB_IND = cxEntrada.CLAS_ESTAB_IND
        ' These locals start empty before they are passed to RecuperaFlagsTributarias along with
        ' RegimeTributario, IndAtiv and UF.
        STATUS_RAZAO = ""
        ALIQ_INTER_VENDEDOR_ZFM = ""
        ALIQ_INTER_COMPRADOR_ZFM = ""
        BENEFICIARIO_ICMS_PAGTO_FORA_NORMAS = ""
        INFRA_04 = ""
        DTA_I09 = ""
        FLAG_ADICIONAL = ""
        MSG_ST_0460 = ""
        Funcoes.RecuperaFlagsTributarias(MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada, RegimeTributario, IndAtiv, UF, STATUS_RAZAO, ALIQ_INTER_VENDEDOR_ZFM, ALIQ_INTER_COMPRADOR_ZFM, BENEFICIARIO_ICMS_PAGTO_FORA_NORMAS, INFRA_04, DTA_I09, FLAG_ADICIONAL, False, MSG_ST_0460)

        'Criar Tabela Obrigacoes
        Dim cria_Tabela As New Tabelas
        cria_Tabela.CriaTabelaObrigacoes(cmbCOD_OR)
        cria_Tabela.CriaTabelaObrigacoes(cmbCOD_OR_ST)
        cria_Tabela.CriaTabelaObrigacoes(cmbCOD_OR_DIFAL)

        Dim funcao As New Usuarios(MySettingsUsuarioLogin)
        funcao.DB.ConnectionString = MySettingsConnectionStringCENTRALIZADOR
        funcao.SelectUsuarios(CaixaEntrada, Nothing, cmbUsuario, True, True)

        ' When the user list has exactly two items, the second one is preselected.
        If cmbUsuario.Items.Count = 2 Then
            cmbUsuario.SelectedIndex = 1
        End If

        Funcoes.CriaComboCFOP(cmbCFOP, "", False, MySettingsConnectionStringCENTRALIZADOR)

        cmbUF.Items.Clear()
        cmbUF_DIFAL.Items.Clear()

        ' A historical server with a nonzero exercise year pins the picker to that year, from
        ' "01/01/<year>" to "31/12/<year>". The strings are converted to Date with the current
        ' culture, so they are read as day/month/year.
        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            dtpCompetencia.Value = "01/01/" & MySettingsExercicioEscolhido
            dtpCompetencia.MinDate = "01/01/" & MySettingsExercicioEscolhido
            dtpCompetencia.MaxDate = "31/12/" & MySettingsExercicioEscolhido
        Else
            Dim ANO, MES As String
            ' This value from Now is replaced at once by the month and year that CompetenciaAtual
            ' returns for the entry box.
            CompetenciaInicial = "01/" & Format(Now, "MM/yyyy")
            ANO = "" : MES = ""
            Dim Competencia As New TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
            Competencia.CompetenciaAtual(CaixaEntrada, ANO, MES)
            CompetenciaInicial = "01/" & MES & "/" & ANO
            ' Setting Value can raise dtpCompetencia_ValueChanged, which runs the
            ' closed-competence check for this month.
            dtpCompetencia.Value = CompetenciaInicial
        End If

        ' The ST due date starts as a copy of the ICMS due date.
        txtDT_VCTO_ST.Value = txtDT_VCTO.Value
        txtCOD_REC.Text = ""
        txtValor.Text = ""
        txtCOD_REC_ST.Text = ""
        txtValorST.Text = ""

        btnSalvar.Enabled = False
        btnAdicionar.Enabled = False
        btnLimpar.Enabled = False
        btnSalvarST.Enabled = False
        btnAdicionarST.Enabled = False
        btnLimparST.Enabled = False
        btnSalvar_DIFAL.Enabled = False
        btnAdicionar_DIFAL.Enabled = False
        btnLimparDIFAL.Enabled = False
        btnImprimirGIA.Enabled = False
        ' The separators and the two btnImplantarSaldoCredor buttons end up visible, and
        ' btnCalcular ends up hidden.
        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False
        btnImplantarSaldoCredor.Visible = False
        btnImplantarSaldoCredorICMSST.Visible = False
        btnCalcular.Visible = False
        ToolStripSeparator1.Visible = True
        ToolStripSeparator2.Visible = True
        btnImplantarSaldoCredor.Visible = True
        btnImplantarSaldoCredorICMSST.Visible = True
        BtnGAREICMS.Visible = False
        ' BtnGAREICMS is shown only when UsuarioHomologacaoInterna returns True for the logged-in
        ' user.
        If Funcoes.UsuarioHomologacaoInterna(MySettingsUsuarioLogin) = True Then
            BtnGAREICMS.Visible = True
        End If

    End Sub

    '=============================================================================
    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        ' The form is closed first and then disposed.
        Close()
        Dispose()
    End Sub

    '=============================================================================
    Private Sub dtpCompetencia_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtpCompetencia.ValueChanged

        ' MES and ANO are form fields, not locals, so other members see the picker's month and
        ' year as zero-padded text. For example, month 3 becomes "03".
        MES = Format(dtpCompetencia.Value.Month, "00")
        ANO = Format(dtpCompetencia.Value.Year, "0000")

        Dim DTA_Atual As String = "01/" & MES & "/" & ANO
        Dim DtaSped As New DadosSPED(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        ' The month before the selected one is passed. For a January competence, AddMonths(-1)
        ' gives month "12" of the previous year.
        Dim ULTIMO_DIA As String = DtaSped.UltimaDataDestaCompetencia(Format(CDate(DTA_Atual).AddMonths(-1).Month, "00"), Format(CDate(DTA_Atual).AddMonths(-1).Year, "0000"))

        OperacaoProibida = False 'OperacaoProibida e Nao Pode Calcular
        Dim COMPETENCIA_FECHADA As New TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
        Dim TipoAtividade, Status As String
        TipoAtividade = "" : Status = ""
        Dim Observacao As String = ""
        Dim Auxiliar As String = ""
        Call COMPETENCIA_FECHADA.RetornarStatusCompetencia(CaixaEntrada, ANO, MES, TipoAtividade, Status, Observacao, Auxiliar)
        ' Any status other than "A" blocks calculation, including an empty status, since Status
        ' starts as "".
        If Status <> "A" Then
            OperacaoProibida = True
            MsgBox("Competência " & dtpCompetencia.Text & " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "MENSAGEM")
        End If
        ' On a historical server calculation is always blocked, with no message, whatever the
        ' competence status.
        If MySettingsEstaServidorHistorico = "S" Then
            OperacaoProibida = True
        End If
    End Sub

    Private Sub FormataDataGridView(ByRef dgv As DataGridView)
        dgv.DefaultCellStyle.NullValue = ""
        Dim i As Integer
        For i = 0 To dgv.Columns.Count - 1
            ' The column-name check ignores case. CFOP, Descricao and CST keep their default
            ' alignment, and every other column is right-aligned.
            If dgv.Columns(i).Name.ToUpper <> "CFOP" And dgv.Columns(i).Name.ToUpper <> "Descricao".ToUpper And dgv.Columns(i).Name.ToUpper <> "CST" Then
                dgv.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Else
                ' For those three columns only, the cell in the last row is made bold, provided
                ' the grid has rows and is not named dtgIPI.
                If dgv.Rows.Count > 0 And dgv.Name <> "dtgIPI" Then
                    dgv.Rows(dgv.Rows.Count - 1).Cells(i).Style.Font = New Font(dgv.Font, FontStyle.Bold)
                End If
            End If
        Next
        ' The last column fills the leftover width, and the others size to their displayed cells.
        For i = 0 To dgv.ColumnCount - 1
            If i = dgv.ColumnCount - 1 Then
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False
        ' Alternate rows get a light blue background. The grid is read-only, selects one whole row
        ' at a time and hides row headers.
        Dim estiloAlternado As DataGridViewCellStyle = New DataGridViewCellStyle
        estiloAlternado.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = estiloAlternado
        dgv.MultiSelect = False
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.RowHeadersVisible = False
    End Sub

#End Region

End Class
