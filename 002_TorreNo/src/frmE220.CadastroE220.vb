' Maintains E220 adjustment records for one competence month and inbox, along with related E230,
' E240 and E250 data. Load picks the competence shown in dtpCompetencia, fills the combo boxes and
' locks every edit group. Novo clears the screen and sets the shared Acao to "I". Salvar then
' reads Acao to choose between insert and alter on an E220 object, and Excluir deletes by the same
' key. Every write path is blocked on the historical server, and Salvar and Excluir are also
' blocked when OperacaoProibida is set.
Imports TORROREXFuncoes

Partial Public Class frmE220
    Inherits System.Windows.Forms.Form

    Private Sub frmE220_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sFlag04, sFlag10, sFlag02, sFlag05, sFlag09, sFlag06, sFlag08, sFlag07, sFlag01 As String
        Dim oDados As New DadosSPED(My.Settings.ConnectionStringMYGASGER, My.Settings.ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Dim oTabelas As Tabelas
        Dim sFlag03, sFlag11, sAno, sMes As String
        Dim oCompetencia As TSPEDCompetencia

        ' When the inbox is flagged to ignore Sefaz, the form closes at once and none of the setup
        ' below runs.
        If oDados.VerificarSeIgnoraSefaz(CaixaEntrada) Then
            Beep()
            MsgBox("Caixa de Entrada Esta Com o Indicador 'Ignorar Sefaz' como 'SIM'." & vbCrLf & "Impossível Operar Esta Funcionalidade!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Me.Close()
        Else
            ' On the historical server with a chosen year, the picker is limited to that year's 1
            ' January to 31 December. The strings are built day first, so CDate relies on a
            ' day-first culture.
            If My.Settings.EstaServidorHistorico = "S" And Val(My.Settings.ExercicioEscolhido) <> 0 Then
                dtpCompetencia.Value = CDate("01/01/" & My.Settings.ExercicioEscolhido)
                dtpCompetencia.MinDate = CDate("01/01/" & My.Settings.ExercicioEscolhido)
                dtpCompetencia.MaxDate = CDate("31/12/" & My.Settings.ExercicioEscolhido)
            Else
                ' Defaults to day 1 of the current month. When TSPED is "S", CompetenciaAtual
                ' supplies the inbox's current year and month through sAno and sMes, and those
                ' replace the default.
                CompetenciaInicial = CDate("01/" & Format(Now, "MM/yyyy"))
                If TSPED = "S" Then
                    sAno = ""
                    sMes = ""
                    oCompetencia = New TSPEDCompetencia(My.Settings.ConnectionStringCENTRALIZADOR)
                    oCompetencia.CompetenciaAtual(CaixaEntrada, sAno, sMes)
                    CompetenciaInicial = CDate("01/" & sMes & "/" & sAno)
                End If
                dtpCompetencia.Value = CompetenciaInicial
            End If

            ' An inherited competence overrides every choice above. In historical mode it must lie
            ' inside the Min/Max range, or setting Value throws.
            If CompetenciaHerdada <> "" Then
                dtpCompetencia.Value = CDate(CompetenciaHerdada)
            End If

            ' The child document and due dates start at the competence date.
            dtpE240DtDoc.Value = dtpCompetencia.Value
            dtpE250DtVencimento.Value = dtpCompetencia.Value

            sFlag01 = ""
            sFlag02 = ""
            sFlag03 = ""
            sFlag04 = ""
            sFlag05 = ""
            sFlag06 = ""
            sFlag07 = ""
            sFlag08 = ""
            sFlag09 = ""
            sFlag10 = ""
            sFlag11 = ""
            ' The flag variables are cleared first because they are handed to
            ' RecuperaFlagsTributarias to be filled.
            Funcoes.RecuperaFlagsTributarias(My.Settings.ConnectionStringCENTRALIZADOR, CaixaEntrada, sFlag01, sFlag02, sFlag03, sFlag04, sFlag05, sFlag06, sFlag07, sFlag08, sFlag09, sFlag10, False, sFlag11)

            oTabelas = New Tabelas
            oTabelas.CriaTabelaObrigacoes(cmbE250Obrigacao)
            oTabelas.CriaTabelaOrigemProcessos(cmbE250iOrigem)
            oTabelas.CriaTabelaOrigemProcessos(cmbE230iOrigem)
            oTabelas.CriaTabelaModeloDocumentos(cmbE240Modelo)
            Funcoes.CriaComboUF(cmbE220UF, True)
            Funcoes.CriaComboUF(cmbE250UF, True)

            ' Fixed list of revenue codes; the blank first item lets the field stay empty.
            cmbCodigoRecEFDICMS.Items.Clear()
            cmbCodigoRecEFDICMS.Items.Add("")
            cmbCodigoRecEFDICMS.Items.Add("100-4 ICMS Recolhimentos Especiais - Recolhimento Antecipado (10008-0)")
            cmbCodigoRecEFDICMS.Items.Add("119-3 ICMS Recolhimentos Especiais - Outros Recolhimentos (10008-0)")
            cmbCodigoRecEFDICMS.Items.Add("247-1 ICMS Substituição Tributária por Operação (10009-9)")
            cmbCodigoRecEFDICMS.Items.Add("0230 ICMS Substituição Tributária ICMS (10004-8)")
            cmbCodigoRecEFDICMS.Items.Add("7501 ICMS FECP (10004-8)")

            ' Edit groups stay locked until Novo is pressed. Parent tabs are usable, but the child
            ' tabs start disabled.
            gpE220.Enabled = False
            gpE230.Enabled = False
            gpE240.Enabled = False
            gpE250.Enabled = False

            tcE220_Papis.TabPages(0).Enabled = True
            tcE220_Papis.TabPages(1).Enabled = True
            tcE220_Filho.TabPages(0).Enabled = False
            tcE220_Filho.TabPages(1).Enabled = False
        End If
    End Sub

    Private Sub btnE220Sair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE220Sair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnE220Novo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE220Novo.Click

        ' The historical database is read-only here, so no new record can be started.
        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' "I" makes Salvar insert instead of alter.
        Acao = "I"

        gpE220.Enabled = True

        LimpaTela("E220")
        LimpaTela("E230")
        LimpaTela("E240")
        LimpaTela("E250")

        ' Columns are cleared only when a grid has rows, which empties the child grids of any
        ' previously shown record.
        If dtgE230.RowCount > 0 Then
            dtgE230.Columns.Clear()
        End If
        If dtgE240.RowCount > 0 Then
            dtgE240.Columns.Clear()
        End If
        If dtgE250.RowCount > 0 Then
            dtgE250.Columns.Clear()
        End If
        ' While a new E220 is entered, the second parent tab and both child tabs are disabled, so
        ' no child data can be edited for it.
        tcE220_Papis.TabPages(1).Enabled = False
        tcE220_Filho.TabPages(0).Enabled = False
        tcE220_Filho.TabPages(1).Enabled = False

        cmbE220CodigoAjuste.Focus()
        Call TrataCamposChave("E220", False)
    End Sub

    Private Sub btnE220Salvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE220Salvar.Click
        Dim eRegistro As E220

        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' OperacaoProibida is shared state and blocks saving when no competence is open.
        If OperacaoProibida Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If Not Consistencias("E220") Then Exit Sub

        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        eRegistro = New E220(My.Settings.ConnectionStringMYGASGER, My.Settings.ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        eRegistro.REG = "E220"
        ' Month is padded to two digits (for example 3 becomes "03") and joined with year, UF and
        ' adjustment code to identify the record.
        eRegistro.MES = Format(dtpCompetencia.Value.Month, "00")
        eRegistro.ANO = dtpCompetencia.Value.Year
        eRegistro.UF = cmbE220UF.Text
        ' Only the first 8 characters of the combo text are stored as the code; any description
        ' shown after them is dropped.
        eRegistro.COD_AJ_APUR = Mid(cmbE220CodigoAjuste.Text, 1, 8)
        eRegistro.DESCR_COMPL_AJ = txtE220DescricaoComplementar.Text
        eRegistro.VL_AJ_APUR = txtE220VlrAjuste.Text
        ' If Acao is neither "I" nor "A", nothing is written, but the refresh and locking below
        ' still run.
        If Acao = "I" Then
            If Not eRegistro.IncluirRegistroE220 Then
                MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            End If
        ElseIf Acao = "A" Then
            If Not eRegistro.AlterarRegistroE220 Then
                MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            End If
        End If

        ' The grid is reloaded whether or not the write succeeded.
        Call btnE220Refresh_Click(sender, e)

        gpE220.Enabled = False

        Call TrataCamposChave("E220", False)
    End Sub

    Private Sub btnE220Excluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE220Excluir.Click
        Dim eRegistro As E220

        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If OperacaoProibida Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If Not Consistencias("E220") Then Exit Sub

        ' The prompt warns that related records go too; this handler itself only calls
        ' ExcluirRegistroE220.
        If MsgBox("Deseja Excluir o Registro? Os registros relacionados serão excluídos...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        eRegistro = New E220(My.Settings.ConnectionStringMYGASGER, My.Settings.ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        ' The delete uses the same key as Salvar (month, year, code and UF), so these fields must
        ' still hold the selected record's values.
        eRegistro.MES = Format(dtpCompetencia.Value.Month, "00")
        eRegistro.ANO = dtpCompetencia.Value.Year
        eRegistro.COD_AJ_APUR = Mid(cmbE220CodigoAjuste.Text, 1, 8)
        eRegistro.UF = cmbE220UF.Text
        If Not eRegistro.ExcluirRegistroE220 Then
            MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        End If

        ' After the delete, the E220, E230 and E240 grids are reloaded to show what is left.
        Call btnE220Refresh_Click(sender, e)
        Call btnE230Refresh_Click(sender, e)
        Call btnE240Refresh_Click(sender, e)

    End Sub
End Class
