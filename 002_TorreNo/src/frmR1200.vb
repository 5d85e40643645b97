' Maintains R1200 records, which are credit figures kept per adjustment code and per competence
' month, and their R1210 child records of credit usages, through two grids, their edit panels and
' one competence date picker. The picker's month and year, plus the first 8 characters of the
' adjustment combo, are the key that every handler copies into a fresh R1200_Novo before it reads,
' writes, deletes or fills a grid. Selecting a grid row loads that record and sets Acao to "A"; a
' Novo button clears the panel and sets Acao to "I"; Salvar then inserts or updates according to
' Acao. Changing the competence re-checks its status and sets OperacaoProibida, which Salvar and
' Excluir honour. The public fields are read in Load and in the handlers, so the caller must set
' them before the form is shown.
Imports TORROREXFuncoes
Imports ValdaNo

Public Class frmR1200

    Private Funcoes As New TORROREXMonitorFuncoes
    ''' <summary>
    ''' First day of the month the picker starts on when the form is not in historic mode: the
    ''' current month, or the open competence reported for CaixaEntrada when TSPED is "S".
    ''' </summary>
    Dim CompetenciaInicial As Date
    ''' <summary>
    ''' Competence passed in by the caller as date text; when not empty, it overrides whatever month
    ''' Load picked.
    ''' </summary>
    Public CompetenciaHerdada As String = ""
    '----------------------------------------------------------------------------------------
    Public MySettingsEstaServidorHistorico As String = ""
    ''' <summary>
    ''' Year used in historic mode. Load builds dates from it as text, so it must be a year that
    ''' CDate can read.
    ''' </summary>
    Public MySettingsExercicioEscolhido As String = ""
    ''' <summary>
    ''' Set by dtpCompetencia_ValueChanged when the chosen competence is not open ("A"). Both Salvar
    ''' and both Excluir handlers refuse to run while it is True. The Novo buttons do not check it.
    ''' </summary>
    Public OperacaoProibida As Boolean = False
    '----------------------------------------------------------------------------------------
    '-- Propriedades
    Public ConnectionStringSPED As String = ""
    Public CaixaEntrada As String = ""
    Public NomeCaixaEntrada As String = ""
    ''' <summary>
    ''' "I" for insert or "A" for update. The R1200 and R1210 panels share this one field, so the
    ''' last Novo click or row selection in either grid decides what either Salvar does. With any
    ''' other value, Salvar writes nothing but still refreshes.
    ''' </summary>
    Public Acao As String = ""
    Public UF As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsUsuarioLogin As String = ""
    ''' <summary>
    ''' "S" turns on the competence lookups through TSPEDCompetencia, both in Load and on every
    ''' competence change.
    ''' </summary>
    Public TSPED As String = ""

    Private StatusCorrente As String = ""
    Private StatusCorrenteFederal As String = ""

    Private Sub frmR1200_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Historic mode with a non-zero year: the picker is locked to that year and starts on its
        ' first day. Otherwise it starts on a month worked out below.
        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            ' The date strings are built day first, so CDate needs a culture that reads
            ' day/month/year. "31/12/" would fail to parse under a month-first culture.
            dtpCompetencia.Value = CDate("01/01/" & MySettingsExercicioEscolhido)
            dtpCompetencia.MinDate = CDate("01/01/" & MySettingsExercicioEscolhido)
            dtpCompetencia.MaxDate = CDate("31/12/" & MySettingsExercicioEscolhido)
        Else
            ' Format(Now, "MM/yyyy") yields the month and year, and the prefix "01/" makes the
            ' date the first day of the current month.
            CompetenciaInicial = CDate("01/" & Format(Now, "MM/yyyy"))
            ' Asks the centralizer for the competence that is current for CaixaEntrada. Ano and
            ' Mes are read back after the call to build the first day of that month.
            If TSPED = "S" Then
                Dim Ano, Mes As String
                Ano = "" : Mes = ""
                Dim ECompetencia As New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
                ECompetencia.CompetenciaAtual(CaixaEntrada, Ano, Mes)
                CompetenciaInicial = CDate("01/" & Mes & "/" & Ano)
            End If
            dtpCompetencia.Value = CompetenciaInicial
        End If
        ' Applied after both branches, so an inherited competence always wins. In historic mode it
        ' must fall within MinDate and MaxDate, or the DateTimePicker rejects the value with an
        ' exception.
        If CompetenciaHerdada <> "" Then dtpCompetencia.Value = CDate(CompetenciaHerdada)
        Dim Tabelas As New R1200_Novo(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        ' Fills the adjustment code combo and the R1210 usage type combo, the second one filtered
        ' by UF. Later handlers match records against the leading 8 and 4 characters of these
        ' items.
        Tabelas.CriaTabelaCodigosAjsuteR1200(cmbR1200CodigoAjuste)
        Tabelas.CriaTabelaTipoUtilR1210(cmbR1210TIPO_UTIL, UF)
    End Sub

    Private Sub btnR1200Sair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnR1200Sair.Click
        Me.Close()
        ' Dispose runs after Close, so the instance cannot be shown again.
        Me.Dispose()
    End Sub

    Private Sub btnR1200Novo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnR1200Novo.Click
        ' In historic mode, new records are blocked here. Salvar and Excluir repeat the same
        ' check.
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Acao = "I"
        gpR1200.Enabled = True
        LimpaTela("R1200")
        LimpaTela("R1210")
        ' Removes the R1210 grid's columns so that no children of the previously selected code
        ' stay visible while a new parent is typed.
        If dtgR1210.RowCount > 0 Then dtgR1210.Columns.Clear()
        cmbR1200CodigoAjuste.Focus()
        ' Passing False re-enables the competence picker and the code combo, so the key of the new
        ' record can be chosen.
        TrataCamposChave("R1200", False)
    End Sub

    Private Sub btnR1200Salvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnR1200Salvar.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If OperacaoProibida = True Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        ' Blank amount boxes become "0", so that the numeric comparisons in Consistencias and the
        ' values handed to R1200_Novo never see empty text.
        If txt1200SLD_CRED.Text.Length = 0 Then txt1200SLD_CRED.Text = 0
        If txt1200CRED_APR.Text.Length = 0 Then txt1200CRED_APR.Text = 0
        If txt1200CRED_RECEB.Text.Length = 0 Then txt1200CRED_RECEB.Text = 0
        If txt1200CRED_UTIL.Text.Length = 0 Then txt1200CRED_UTIL.Text = 0
        If txt1200SLD_CRED_FIM.Text.Length = 0 Then txt1200SLD_CRED_FIM.Text = 0
        If Consistencias("R1200") = False Then Exit Sub
        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub
        Dim Tabelas As New R1200_Novo(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        ' The month is passed as two-digit text, so 7 becomes "07". The year is passed as a
        ' number.
        Tabelas.MES = Format(dtpCompetencia.Value.Month, "00")
        Tabelas.ANO = dtpCompetencia.Value.Year
        ' Only the first 8 characters of the combo text are kept as the code. For example,
        ' "12345678 - text" gives "12345678", so the combo items must start with the code.
        Tabelas.COD_AJ_APUR = Mid(cmbR1200CodigoAjuste.Text, 1, 8)
        Tabelas.SLD_CRED = txt1200SLD_CRED.Text
        Tabelas.CRED_APR = txt1200CRED_APR.Text
        Tabelas.CRED_RECEB = txt1200CRED_RECEB.Text
        Tabelas.CRED_UTIL = txt1200CRED_UTIL.Text
        Tabelas.SLD_CRED_FIM = txt1200SLD_CRED_FIM.Text


        ' The insert or update is chosen from Acao. A False result only shows a message, and the
        ' refresh below runs either way.
        If Acao = "I" Then
            If Tabelas.IncluirRegistroR1200 = False Then
                MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            End If
        ElseIf Acao = "A" Then
            If Tabelas.AlterarRegistroR1200 = False Then
                MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            End If
        End If

        ' Reloads the R1200 grid, then disables the panel and re-enables the key fields, ready for
        ' the next selection or Novo.
        btnR1200Refresh_Click(sender, e)
        gpR1200.Enabled = False
        TrataCamposChave("R1200", False)
    End Sub

    Private Sub btnR1200Excluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnR1200Excluir.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If OperacaoProibida = True Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        ' The prompt warns that related records go as well. This handler itself only sends the
        ' competence and the code to ExcluirRegistroR1200, then reloads both grids.
        If MsgBox("Deseja Excluir o Registro? Os registros relacionados serão excluídos...", MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub

        Dim Tabelas As New R1200_Novo(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Tabelas.MES = Format(dtpCompetencia.Value.Month, "00")
        Tabelas.ANO = dtpCompetencia.Value.Year
        Tabelas.COD_AJ_APUR = Mid(cmbR1200CodigoAjuste.Text, 1, 8)

        If Tabelas.ExcluirRegistroR1200 = False Then MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        btnR1200Refresh_Click(sender, e)
        btnR1210Refresh_Click(sender, e)
    End Sub

    Private Sub btnR1200Refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnR1200Refresh.Click
        LimpaTela("R1200")
        Dim Tabelas As New R1200_Novo(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Tabelas.ANO = dtpCompetencia.Value.Year
        Tabelas.MES = Format(dtpCompetencia.Value.Month, "00")
        ' ANO and MES are set on the object and also passed as arguments; the grid is filled for
        ' the chosen competence only.
        Tabelas.PopulaGridR1200(dtgR1200, Format(dtpCompetencia.Value.Month, "00"), dtpCompetencia.Value.Year)
        FormataDataGridView(dtgR1200)
    End Sub
    Private Sub dtgR1200_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgR1200.CellEnter
        ' Clicks on the header row (RowIndex -1) are ignored.
        If e.RowIndex < 0 Then Exit Sub
        gpR1200.Enabled = True
        Acao = "A"
        ' Clearing the panel also sets the combo to no selection. That is why the code is then
        ' read from the grid cell and not from the combo.
        LimpaTela("R1200")
        Dim Tabelas As New R1200_Novo(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Tabelas.MES = Format(dtpCompetencia.Value.Month, "00")
        Tabelas.ANO = dtpCompetencia.Value.Year
        Tabelas.COD_AJ_APUR = dtgR1200.Rows(e.RowIndex).Cells("COD_AJ_APUR").Value.ToString.Trim
        ' If the record cannot be read, the panel stays cleared but enabled, and Acao is already
        ' "A".
        If Tabelas.SelectRegistroR1200() = False Then Exit Sub
        Dim i As Integer
        ' Selects the combo item whose first 8 characters equal the stored code. If none matches,
        ' the combo stays empty, and later saves and R1210 lookups use an empty code.
        For i = 0 To cmbR1200CodigoAjuste.Items.Count - 1
            If Mid(cmbR1200CodigoAjuste.Items(i).ToString, 1, 8) = Tabelas.COD_AJ_APUR Then
                cmbR1200CodigoAjuste.SelectedIndex = i
                Exit For
            End If
        Next
        txt1200CRED_APR.Text = Tabelas.CRED_APR
        txt1200CRED_RECEB.Text = Tabelas.CRED_RECEB
        txt1200CRED_UTIL.Text = Tabelas.CRED_UTIL
        txt1200SLD_CRED.Text = Tabelas.SLD_CRED
        txt1200SLD_CRED_FIM.Text = Tabelas.SLD_CRED_FIM
        btnR1200Excluir.Enabled = True
        ' Locks the competence and the code, so that an update cannot change the key of the record
        ' being edited.
        TrataCamposChave("R1200", True)
        ' Runs after the combo is set, because the R1210 refresh reads the parent code from the
        ' combo text.
        btnR1210Refresh_Click(Nothing, Nothing)
    End Sub

    Private Sub btnR1210Novo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnR1210Novo.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Only the R1210 panel is cleared. The selected R1200 code stays and becomes the parent of
        ' the new child.
        Acao = "I"
        gpR1210.Enabled = True
        LimpaTela("R1210")
        TrataCamposChave("R1210", False)
    End Sub

    Private Sub btnR1210Salvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnR1210Salvar.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If OperacaoProibida = True Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        ' A blank value becomes "0", for the same reason as in the R1200 save.
        If txt1210VL_CRED_UTIL.Text.Length = 0 Then txt1210VL_CRED_UTIL.Text = 0
        If Consistencias("R1210") = False Then Exit Sub
        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub
        Dim Tabelas As New R1200_Novo(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Tabelas.MES = Format(dtpCompetencia.Value.Month, "00")
        Tabelas.ANO = dtpCompetencia.Value.Year
        ' The child key is the competence, the first 8 characters of the code combo and the first
        ' 4 characters of the usage type combo. NR_DOC and CHV_DOCe are sent with it.
        Tabelas.COD_AJ_APUR = Mid(cmbR1200CodigoAjuste.Text, 1, 8)
        Tabelas.TIPO_UTIL = Mid(cmbR1210TIPO_UTIL.Text, 1, 4)
        Tabelas.NR_DOC = txt1210NR_DOC.Text
        Tabelas.CHV_DOCe = txt1210CHV_DOCe.Text
        Tabelas.VL_CRED_UTIL = txt1210VL_CRED_UTIL.Text
        ' Acao may have been set by the R1200 panel, since the field is shared.
        If Acao = "I" Then
            If Tabelas.IncluirRegistroR1210 = False Then MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf Acao = "A" Then
            If Tabelas.AlterarRegistroR1210 = False Then MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        End If
        btnR1210Refresh_Click(sender, e)
        gpR1210.Enabled = False
        TrataCamposChave("R1210", False)
    End Sub

    Private Sub btnR1210Excluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnR1210Excluir.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If OperacaoProibida = True Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        ' Deletion also requires the code, the usage type and a non-negative value to pass
        ' Consistencias before the prompt appears.
        If Consistencias("R1210") = False Then Exit Sub
        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub
        Dim Tabelas As New R1200_Novo(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Tabelas.MES = Format(dtpCompetencia.Value.Month, "00")
        Tabelas.ANO = dtpCompetencia.Value.Year
        Tabelas.COD_AJ_APUR = Mid(cmbR1200CodigoAjuste.Text, 1, 8)
        Tabelas.TIPO_UTIL = Mid(cmbR1210TIPO_UTIL.Text, 1, 4)
        ' The delete key is the competence, the code, the usage type and the document number.
        ' CHV_DOCe is not sent.
        Tabelas.NR_DOC = txt1210NR_DOC.Text
        If Tabelas.ExcluirRegistroR1210 = False Then MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        btnR1210Refresh_Click(sender, e)
    End Sub
    Private Sub btnR1210Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnR1210Refresh.Click
        LimpaTela("R1210")
        Dim Tabelas As New R1200_Novo(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        ' The children shown are those of the code currently in the combo. With the combo empty,
        ' the code sent is empty text.
        Tabelas.COD_AJ_APUR = Mid(cmbR1200CodigoAjuste.Text, 1, 8)
        Tabelas.PopulaGridR1210(dtgR1210, Format(dtpCompetencia.Value.Month, "00"), dtpCompetencia.Value.Year)
        FormataDataGridView(dtgR1210)
    End Sub

    Private Sub dtgR1210_Cellenter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgR1210.CellEnter
        If e.RowIndex < 0 Then Exit Sub
        gpR1210.Enabled = True
        Acao = "A"
        LimpaTela("R1210")
        Dim Tabelas As New R1200_Novo(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Tabelas.MES = Format(dtpCompetencia.Value.Month, "00")
        Tabelas.ANO = dtpCompetencia.Value.Year
        Tabelas.COD_AJ_APUR = Mid(cmbR1200CodigoAjuste.Text, 1, 8)
        ' The usage type comes from the grid cell without trimming and is later compared to the
        ' first 4 characters of each combo item.
        Tabelas.TIPO_UTIL = dtgR1210.Rows(e.RowIndex).Cells("TIPO_UTIL").Value.ToString
        If Tabelas.SelectRegistroR1210 = False Then Exit Sub
        txt1210CHV_DOCe.Text = Tabelas.CHV_DOCe
        txt1210NR_DOC.Text = Tabelas.NR_DOC
        txt1210VL_CRED_UTIL.Text = Tabelas.VL_CRED_UTIL
        Dim i As Integer
        ' Selects the usage type item whose first 4 characters match the loaded value. If none
        ' matches, the combo stays cleared.
        For i = 0 To cmbR1210TIPO_UTIL.Items.Count - 1
            If Mid(cmbR1210TIPO_UTIL.Items(i).ToString, 1, 4) = Tabelas.TIPO_UTIL Then
                cmbR1210TIPO_UTIL.SelectedIndex = i
                Exit For
            End If
        Next
        btnR1210Excluir.Enabled = True
        TrataCamposChave("R1210", True)
    End Sub

    ''' <summary>
    ''' Sets captions, number formats and hidden columns by grid name, then applies common display
    ''' settings. The grid's data source must supply every column named in its case.
    ''' </summary>
    Private Sub FormataDataGridView(ByRef dgv As DataGridView)
        With dgv

            ' Year, month and inbox columns are hidden in both grids. The R1210 grid also hides
            ' the parent code, since the combo already shows it.
            Select Case dgv.Name
                Case "dtgR1200"
                    .Columns.Item("Ano").Visible = False
                    .Columns.Item("Mes").Visible = False
                    .Columns.Item("CaixaEntrada").Visible = False
                    .Columns.Item("COD_AJ_APUR").HeaderText = "Código Ajuste"
                    .Columns.Item("SLD_CRED").HeaderText = "Saldo de créditos fiscais de períodos anteriores"
                    .Columns.Item("SLD_CRED").DefaultCellStyle.Format = "###,###,##0.00"
                    .Columns.Item("SLD_CRED").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns.Item("CRED_APR").HeaderText = "Total de crédito apropriado no mês"
                    .Columns.Item("CRED_APR").DefaultCellStyle.Format = "###,###,##0.00"
                    .Columns.Item("CRED_APR").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns.Item("CRED_RECEB").HeaderText = "Total de créditos recebidos por transferência"
                    .Columns.Item("CRED_RECEB").DefaultCellStyle.Format = "###,###,##0.00"
                    .Columns.Item("CRED_RECEB").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns.Item("CRED_UTIL").HeaderText = "Total de créditos utilizados no período"
                    .Columns.Item("CRED_UTIL").DefaultCellStyle.Format = "###,###,##0.00"
                    .Columns.Item("CRED_UTIL").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns.Item("SLD_CRED_FIM").HeaderText = "Saldo de crédito fiscal acumulado a transportar para o período seguinte"
                    .Columns.Item("SLD_CRED_FIM").DefaultCellStyle.Format = "###,###,##0.00"
                    .Columns.Item("SLD_CRED_FIM").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                Case "dtgR1210"
                    .Columns.Item("Ano").Visible = False
                    .Columns.Item("Mes").Visible = False
                    .Columns.Item("CaixaEntrada").Visible = False
                    .Columns.Item("COD_AJ_APUR").Visible = False
                    .Columns.Item("NR_DOC").HeaderText = "Número do documento utilizado na baixa de créditos"
                    .Columns.Item("CHV_DOC").HeaderText = "Chave do Documento Eletrônico"
                    .Columns.Item("TIPO_UTIL").HeaderText = "Tipo de utilização do crédito"
                    .Columns.Item("VL_CRED_UTIL").HeaderText = "Total de crédito utilizado"
                    .Columns.Item("VL_CRED_UTIL").DefaultCellStyle.Format = "###,###,##0.00"
                    .Columns.Item("VL_CRED_UTIL").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End Select
        End With
        ' Only the last column fills the remaining width. With 8 columns, for example, columns 0
        ' to 6 size to their displayed cells and column 7 stretches.
        For C As Integer = 0 To dgv.ColumnCount - 1
            If C = dgv.ColumnCount - 1 Then
                dgv.Columns.Item(C).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dgv.Columns.Item(C).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next
        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False
        Dim AlterarCorDeFundoDaLinhaDoDataGridView As New DataGridViewCellStyle
        AlterarCorDeFundoDaLinhaDoDataGridView.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = AlterarCorDeFundoDaLinhaDoDataGridView
        dgv.MultiSelect = False
        ' The grids are read-only with single full-row selection. Editing happens only in the
        ' panels, reached through CellEnter.
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.RowHeadersVisible = False
    End Sub

    ''' <summary>
    ''' Returns True only when every check for the given section passes, and shows the first
    ''' failure's message. The `Text &lt; 0` comparisons convert the text to a number, so text that
    ''' is not numeric raises a conversion error instead of a message.
    ''' </summary>
    Private Function Consistencias(ByVal Tabela As String) As Boolean
        Consistencias = False
        Select Case Tabela
            Case "R1200"
                If cmbR1200CodigoAjuste.Text.Length = 0 Then
                    MsgBox("(1200) Código do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txt1200SLD_CRED.Text < 0 Then
                    MsgBox("(1200) Descrição Complementar é obrigatória", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txt1200SLD_CRED.Text < 0 Then
                    MsgBox("(1200) Saldo de créditos fiscais de períodos anteriores informado invalido", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txt1200CRED_APR.Text < 0 Then
                    MsgBox("(1200) Total de crédito apropriado no mês informado invalido", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txt1200CRED_RECEB.Text < 0 Then
                    MsgBox("(1200) Total de créditos recebidos por transferência informado invalido", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txt1200CRED_UTIL.Text < 0 Then
                    MsgBox("(1200) Total de créditos utilizados no período informado invalido", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txt1200SLD_CRED_FIM.Text < 0 Then
                    MsgBox("(1200) Saldo de crédito fiscal acumulado a transportar para o períodoseguinte informado invalido", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
            Case "R1210"
                ' A child cannot be checked without its parent code, which is read from the R1200
                ' combo.
                If cmbR1200CodigoAjuste.Text.Length = 0 Then
                    MsgBox("(1210) Codigo de ajuste obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If cmbR1210TIPO_UTIL.Text.Length = 0 Then
                    MsgBox("(1210) Tipo de utilização obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txt1210VL_CRED_UTIL.Text < 0 Then
                    MsgBox("(1210) Total de crédito utilizado informado invalido", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
        End Select
        Consistencias = True
    End Function

    ''' <summary>
    ''' Clears only the edit fields of the named section. The grids and Acao are left untouched.
    ''' </summary>
    Private Sub LimpaTela(ByVal Tabela As String)
        Select Case Tabela
            Case "R1200"
                cmbR1200CodigoAjuste.SelectedIndex = -1
                txt1200CRED_APR.Text = ""
                txt1200CRED_RECEB.Text = ""
                txt1200CRED_UTIL.Text = ""
                txt1200SLD_CRED.Text = ""
                txt1200SLD_CRED_FIM.Text = ""
            Case "R1210"
                cmbR1210TIPO_UTIL.SelectedIndex = -1
                txt1210CHV_DOCe.Text = ""
                txt1210NR_DOC.Text = ""
                txt1210VL_CRED_UTIL.Text = ""
        End Select
    End Sub

    ''' <summary>
    ''' With Desabilita True, locks the key fields of the section so that a loaded record cannot be
    ''' re-keyed. With False, unlocks them.
    ''' </summary>
    Private Sub TrataCamposChave(ByVal Tabela As String, ByVal Desabilita As Boolean)
        Select Case Tabela
            Case "R1200"
                dtpCompetencia.Enabled = True
                cmbR1200CodigoAjuste.Enabled = True
                If Desabilita Then
                    dtpCompetencia.Enabled = False
                    cmbR1200CodigoAjuste.Enabled = False
                End If
            ' The code combo stays disabled in both branches here, so the child record stays on
            ' the parent code chosen in the R1200 panel.
            Case "R1210"
                dtpCompetencia.Enabled = True
                cmbR1200CodigoAjuste.Enabled = False
                txt1210NR_DOC.Enabled = True
                txt1210CHV_DOCe.Enabled = True
                If Desabilita Then
                    dtpCompetencia.Enabled = False
                    cmbR1200CodigoAjuste.Enabled = False
                    txt1210NR_DOC.Enabled = False
                    txt1210CHV_DOCe.Enabled = False
                End If
        End Select
    End Sub

    Private Sub dtpCompetencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpCompetencia.ValueChanged
        ' Setting the picker in Load also raises this event. Without a SPED connection string, the
        ' status check is skipped and OperacaoProibida keeps its current value.
        If ConnectionStringSPED.Trim.Length = 0 Then Exit Sub 'Caso Ao Escolher a Competência Nenhuma Caixa de Entrada Esteja Determinada
        Dim Ano, Mes As String
        Ano = Format(dtpCompetencia.Value.Year, "0000") : Mes = Format(dtpCompetencia.Value.Month, "00")
        ' Reset on every change. It ends up True only when TSPED is "S" and the status returned is
        ' not "A".
        OperacaoProibida = False
        If TSPED = "S" Then
            Dim ECompetencia As New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
            Dim StatusDescricao As String = ""
            Dim Status As String = ""
            ' Asks the centralizer for the status of this inbox's competence, for example year
            ' "2025" formatted as "0000" and month "03". Status is read back after the call.
            ECompetencia.RetornarStatusCompetencia(CaixaEntrada, Ano, Mes, StatusDescricao, Status, "", "")
            If Status <> "A" Then
                OperacaoProibida = True
                MsgBox("Competência " & dtpCompetencia.Text & _
                       " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            End If
        End If
    End Sub
End Class
