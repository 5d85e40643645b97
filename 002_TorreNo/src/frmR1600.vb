' Lets the user maintain, for one inbox and one competence month, per-participant totals of
' credit-card and debit-card operations, and print a report comparing those totals with totals
' taken from payment XML data. Load rejects inboxes flagged to ignore Sefaz and positions the
' competence picker; each picker change re-reads the month's status into OperacaoProibida, which
' Save checks. Refresh fills the grid through R1600.PopulaGridR1600, New and Delete change only
' the grid, and Save deletes every stored row of the month before re-inserting each grid row that
' passed lookup, then reloads. CellValidating checks participant codes against the participant
' base and rejects zero amounts, and printing runs a stored procedure plus a query batch whose
' result feeds a report viewer.
Imports TORROREXFuncoes
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports ValdaNo

Public Class frmR1600
    ''' <summary>
    ''' Shared helper instance used for number parsing (MyVal), literal quoting (aspas) and grid
    ''' export.
    ''' </summary>
    Private Funcoes As New TORROREXMonitorFuncoes
    ''' <summary>
    ''' The three connection strings and CaixaEntrada are expected to be set by the caller before
    ''' the form loads; they are passed to every data object the form builds. An empty SPED string
    ''' makes dtpCompetencia_ValueChanged skip the status check.
    ''' </summary>
    Public ConnectionStringSPED As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public ConnectionStringCENTRALIZADOR As String = ""
    ''' <summary>
    ''' Set by dtpCompetencia_ValueChanged when the month's status is anything other than "A"; only
    ''' btnSalvar_Click reads it, so New and Delete still change the grid of a closed month.
    ''' </summary>
    Private OperacaoProibida As Boolean = False
    Private DataMinima As Date
    ''' <summary>
    ''' Month the picker starts on; worked out in Load from the stored current competence or the
    ''' chosen exercise.
    ''' </summary>
    Private CompetenciaInicial As Date
    ''' <summary>
    ''' "S" locks the picker to the year in MySettingsExercicioEscolhido and makes Save, New and
    ''' Delete refuse to run.
    ''' </summary>
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""

    ''' <summary>
    ''' Inbox key used as the filter for every load, save and report query on this form.
    ''' </summary>
    Public CaixaEntrada As String = ""
    ''' <summary>
    ''' Used only in the label of each report row, as "name - code".
    ''' </summary>
    Public NomeCaixaEntrada As String = ""
    Public INTENativ As String = ""
    Public TSPED As String = ""
    Private StatusCorrente As String = ""
    Private StatusCorrenteFederal As String = ""
    Private Sub frmR1600_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Obj_Sped As New DadosSPED(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        ' The form closes immediately, so none of the later initialization runs for such an inbox.
        If Obj_Sped.VerificarSeIgnoraSefaz(CaixaEntrada) = True Then
            Beep()
            MsgBox("Caixa de Entrada Esta Com o Indicador 'Ignorar Sefaz' como 'SIM'." & vbCrLf & _
                   "Impossível Operar Esta Funcionalidade!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Me.Close()
            Exit Sub
        End If

        ' Restricts the picker to the chosen exercise year. The "01/01/" and "31/12/" strings are
        ' day-first, so CDate depends on a day-first current culture.
        If Me.MySettingsEstaServidorHistorico = "S" And Val(Me.MySettingsExercicioEscolhido) <> 0 Then
            dtpCompetencia.Value = CDate("01/01/" & Me.MySettingsExercicioEscolhido)
            dtpCompetencia.MinDate = CDate("01/01/" & Me.MySettingsExercicioEscolhido)
            dtpCompetencia.MaxDate = CDate("31/12/" & Me.MySettingsExercicioEscolhido)
            CompetenciaInicial = dtpCompetencia.Value
        Else

            ' Placeholder of the first day of the current month, overwritten below by the stored
            ' current competence.
            CompetenciaInicial = CDate("01/" & Format(Now(), "MM/yyyy"))
            Dim StrAno As String = "" : Dim StrMes As String = ""
            Dim ObjDados As New TSPEDCompetencia(Me.ConnectionStringCENTRALIZADOR)
            ' CompetenciaAtual returns the year and month through the two string arguments, which
            ' are then joined into a day-first date.
            ObjDados.CompetenciaAtual(Me.CaixaEntrada, StrAno, StrMes)
            CompetenciaInicial = CDate("01/" & StrMes & "/" & StrAno)
        End If
        ' Assigning a different Value raises ValueChanged, which runs the open/closed check for
        ' that month and may show the closed-month message during Load.
        dtpCompetencia.Value = CompetenciaInicial

        If Me.MySettingsEstaServidorHistorico = "S" And Val(Me.MySettingsExercicioEscolhido) <> 0 Then
            dtpCompetencia.Value = CDate("01/01/" & Me.MySettingsExercicioEscolhido)
            dtpCompetencia.MinDate = CDate("01/01/" & Me.MySettingsExercicioEscolhido)
            dtpCompetencia.MaxDate = CDate("31/12/" & Me.MySettingsExercicioEscolhido)
            CompetenciaInicial = CDate("01/" & Format(Now(), "MM/yyyy"))  'Hoje
        End If
        ' The totals panel stays hidden until Refresh loads at least one row.
        panTotais.Visible = False
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Columns are cleared so that PopulaGridR1600 can lay out the grid from scratch for the
        ' chosen month.
        dtg.Columns.Clear()
        Dim R1600 As New R1600(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        ' MES is sent as a two-digit month string and ANO as the numeric year, matching how
        ' btnSalvar_Click sets them.
        R1600.MES = Format(Me.dtpCompetencia.Value.Month, "00")
        R1600.ANO = Me.dtpCompetencia.Value.Year
        R1600.CaixaEntrada = CaixaEntrada

        R1600.PopulaGridR1600(dtg, txtTOT_CREDITO.Text, txtTOT_DEBITO.Text)
        ' The grand total is read back from the two totals boxes after PopulaGridR1600 has run.
        ' For example, credit 1500.5 plus debit 200 gives 1700.5, shown with group separator and
        ' two decimals in the current culture.
        txtTOTAL.Text = Format((Funcoes.MyVal(txtTOT_CREDITO.Text) + Funcoes.MyVal(txtTOT_DEBITO.Text)), "###,###,##0.00")
        panTotais.Visible = False
        If dtg.RowCount > 0 Then
            panTotais.Visible = True
        End If
        ' Recreates the four columns if the load left none, then re-applies headers, formats and
        ' grid options.
        FormataDataGrid()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub dtg_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dtg.CellValidating
        ' Validation runs only for a cell that was actually edited; leaving an untouched cell
        ' (including a new row's blank code) skips every check below.
        If dtg.IsCurrentCellInEditMode = False Then Exit Sub
        If dtg.Columns(e.ColumnIndex).Name = "COD_PART" Then
            ' The untrimmed text must be exactly 14 characters; 13 or 15 characters cancel the
            ' edit and keep the user in the cell.
            If Not e.FormattedValue.ToString.Length = 14 Then
                dtg.Rows(e.RowIndex).ErrorText = "Código do Participante Se Informado Deve Ter 14 Caracteres"
                e.Cancel = True
            Else
                Dim Participante As String = "", Descricao As String = ""
                Participante = e.FormattedValue.ToString

                ' The description is cleared before the lookup, so a failed lookup leaves it blank
                ' and btnSalvar_Click will skip that row. The "Descricao" name reaches the
                ' DESCRICAO column because column-name lookup in the grid is case-insensitive.
                dtg.Rows(dtg.CurrentRow.Index).Cells("Descricao").Value = ""

                ' Fourteen spaces pass the length test but skip the lookup here, leaving the
                ' description blank.
                If Participante.Trim.Length <> 0 Then
                    Dim Objeto As New Participante(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED)
                    ' SelectItem returns the participant's description; an empty result is treated
                    ' as "not found".
                    Descricao = Objeto.SelectItem(Participante)
                    If Descricao.Trim.Length = 0 Then
                        dtg.Rows(e.RowIndex).ErrorText = "Código do Participante Não Existente na Base do SPED"
                        e.Cancel = True
                    Else
                        dtg.Rows(dtg.CurrentRow.Index).Cells("Descricao").Value = Descricao
                        dtg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Participante
                    End If
                End If
            End If
        ElseIf dtg.Columns(e.ColumnIndex).Name = "TOT_CREDITO" Then
            ' An empty entry, or any text ValorDigitado reads as zero such as "0,00", is rejected.
            ' New rows start at "0,00", so each amount cell that is edited needs a non-zero value.
            If String.IsNullOrEmpty(e.FormattedValue.ToString()) = True Or ValorDigitado(e.FormattedValue.ToString) = 0 Then
                dtg.Rows(e.RowIndex).ErrorText = "Total de Operações Cartão de Crédito"
                e.Cancel = True
            Else
                ' Stores the value as text with two decimals and no group separator, using the
                ' current culture's decimal mark; "1.234,5" becomes 1234.5 and is written as
                ' 1234.50.
                dtg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(ValorDigitado(e.FormattedValue.ToString), "###########0.00")
            End If
        ElseIf dtg.Columns(e.ColumnIndex).Name = "TOT_DEBITO" Then
            If String.IsNullOrEmpty(e.FormattedValue.ToString()) = True Or ValorDigitado(e.FormattedValue.ToString) = 0 Then
                dtg.Rows(e.RowIndex).ErrorText = "Total de Operações Cartão de Débito"
                e.Cancel = True
            Else
                dtg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(ValorDigitado(e.FormattedValue.ToString), "###########0.00")
            End If
        End If

        ' A cancelled edit shows its error once and clears the text; the user stays in the cell
        ' because e.Cancel is set.
        If dtg.Rows(e.RowIndex).ErrorText.Trim.Length > 0 Then
            If e.Cancel Then
                MsgBox(dtg.Rows(e.RowIndex).ErrorText, vbInformation, "MENSAGEM")
                dtg.Rows(e.RowIndex).ErrorText = String.Empty
            End If
        Else
            ' Pushes the normalized value written above back into the open editor so the user sees
            ' the reformatted amount.
            dtg.RefreshEdit()
        End If
    End Sub

    ''' <summary>
    ''' When the text has a comma, dots are thousands separators and are dropped before the comma
    ''' becomes the decimal mark for Val.
    ''' </summary>
    Private Function ValorDigitado(ByVal Texto As String) As Double
        If Texto.Contains(",") Then Texto = Texto.Replace(".", "")
        ' Example: "1.234,56" loses its dots to "1234,56", becomes "1234.56" and Val returns
        ' 1234.56; "12.5" has no comma, keeps its dot and reads as 12.5. Val stops at the first
        ' character it cannot read, so "7x" gives 7.
        Return Val(Texto.Replace(",", "."))
    End Function

    Private Sub dtg_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellEndEdit
        ' Clears any error text left on the row once editing ends, whether or not validation
        ' failed.
        dtg.Rows(e.RowIndex).ErrorText = String.Empty
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        If Me.MySettingsEstaServidorHistorico = "S" Then MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", vbExclamation, "MENSAGEM") : Exit Sub
        ' "yyyyMM" strings have fixed width, so comparing them as text orders them the same as the
        ' months they stand for; any month at or after the cutoff is refused.
        If Format(dtpCompetencia.Value, "yyyyMM") >= "202201" Then
            MsgBox("Registro Válido até 31/12/2021 conforme Guía Prático EFD ICMS/IPI (Versão 3.0.8)!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If
        If OperacaoProibida = True Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", vbExclamation, "MENSAGEM")
            Exit Sub
        End If
        ' A cell still in edit mode has not passed CellValidating, so saving is refused until the
        ' edit is committed.
        If dtg.IsCurrentCellInEditMode = True Then
            MsgBox("Ainda esta em Modo de Edição a Informaçao: " & dtg.CurrentCell.Value, vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Salvar os Dados?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub

        Dim Cls As New R1600(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Cls.MES = Format(Me.dtpCompetencia.Value.Month, "00")
        Cls.ANO = Me.dtpCompetencia.Value.Year
        Cls.CaixaEntrada = CaixaEntrada


        ' Every stored row of the month is deleted before the grid is re-inserted; if the delete
        ' fails nothing is inserted. Rows removed with Delete disappear from storage only through
        ' this step.
        If Cls.ExcluirRegistroR1600() = False Then
            MsgBox("Exclusão dos Registros da Tabel R1600 Não Efetuada! Processamento Interrompido", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        For r As Integer = 0 To dtg.Rows.Count - 1
            ' Only rows with both a code and a looked-up description are inserted; rows whose
            ' participant lookup failed are silently dropped.
            If dtg.Rows(r).Cells("COD_PART").Value.ToString.Trim.Length > 0 Then
                If dtg.Rows(r).Cells("Descricao").Value.ToString.Trim.Length > 0 Then
                    Cls.COD_PART = CStr(dtg.Rows(r).Cells("COD_PART").Value.ToString.Trim)
                    Cls.TOT_CREDITO = dtg.Rows(r).Cells("TOT_CREDITO").Value.ToString.Trim
                    Cls.TOT_DEBITO = dtg.Rows(r).Cells("TOT_DEBITO").Value.ToString.Trim

                    ' A failed insert only shows a message and the loop goes on, so the month can
                    ' end up holding fewer rows than the grid showed.
                    If Cls.IncluirRegistroR1600() = False Then
                        MsgBox("Inclusão Não Efetuada!", vbInformation, "MENSAGEM")
                    End If
                End If
            End If
        Next
        ' Reloads from storage so the grid and totals show what was actually saved.
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        If Me.MySettingsEstaServidorHistorico = "S" Then MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", vbExclamation, "MENSAGEM") : Exit Sub
        If Format(dtpCompetencia.Value, "yyyyMM") >= "202201" Then
            MsgBox("Registro Válido até 31/12/2021 conforme Guía Prático EFD ICMS/IPI (Versão 3.0.8)!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        ' With no columns yet (no Refresh done), an unbound four-column grid is built so rows can
        ' be typed in directly.
        If Me.dtg.Columns.Count = 0 Then
            Me.CriarColunas()
        End If

        ' Values are in column order: code, description, credit, debit. Amounts start as the text
        ' "0,00" and code and description start empty.
        Dim Dados(3) As String
        Dados(0) = ""
        Dados(1) = ""
        Dados(2) = "0,00"
        Dados(3) = "0,00"
        ' A bound grid is assumed to be backed by a DataSet, and the row goes into its first
        ' table; an unbound grid takes the row directly.
        If dtg.DataSource Is Nothing = False Then
            Dim P As DataSet
            P = dtg.DataSource
            P.Tables(0).Rows.Add(Dados)
        Else
            dtg.Rows.Add(Dados)
        End If

        FormataDataGrid()

    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If Me.MySettingsEstaServidorHistorico = "S" Then MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", vbExclamation, "MENSAGEM") : Exit Sub
        If Format(dtpCompetencia.Value, "yyyyMM") >= "202201" Then
            MsgBox("Registro Válido até 31/12/2021 conforme Guía Prático EFD ICMS/IPI (Versão 3.0.8)!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If
        ' Rows are selected through their headers (RowHeaderSelect), which is how SelectedRows
        ' gets filled.
        If dtg.SelectedRows.Count = 0 Then
            MsgBox("Selecione Pelo Menos uma Linha Para Exclusão", vbExclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja Excluir a Linha Selecionada?", MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub

exc:
        ' Removing a row shifts the indexes of the rows after it, so the loop restarts from the
        ' top after each removal until no selected row is left. Example: with rows 1 and 3
        ' selected, row 1 is removed, the old row 3 is now row 2 and is removed on the next pass,
        ' and the third pass finds nothing.
        For idx As Integer = 0 To dtg.Rows.Count - 1
            If dtg.Rows(idx).Selected = True Then
                dtg.Rows.RemoveAt(idx)
                GoTo exc
            End If
        Next
        ' Deletions exist only in the grid until Save rewrites the whole month.
        MsgBox("Ao Final Salve os Registros Para Efetivar as Exclusões", vbExclamation, "MENSAGEM")
    End Sub
    ''' <summary>
    ''' Unbinds the grid and builds the four columns. DataPropertyName matches each name so the same
    ''' columns can bind to a table with those field names.
    ''' </summary>
    Private Sub CriarColunas()
        dtg.DataSource = Nothing
        dtg.Rows.Clear()
        dtg.Columns.Clear()
        dtg.Columns.Add("COD_PART", "Participante")
        dtg.Columns("COD_PART").DataPropertyName = "COD_PART"
        dtg.Columns.Add("DESCRICAO", "Nome do Participante")
        dtg.Columns("DESCRICAO").DataPropertyName = "DESCRICAO"
        dtg.Columns.Add("TOT_CREDITO", "Total de Operações Cartão de Crédito")
        dtg.Columns("TOT_CREDITO").DataPropertyName = "TOT_CREDITO"
        dtg.Columns.Add("TOT_DEBITO", "Total de Operações Cartão de Débito")
        dtg.Columns("TOT_DEBITO").DataPropertyName = "TOT_DEBITO"

    End Sub
    Private Sub FormataDataGrid()
        ' Every statement below looks up the four columns by name, so they are created first if
        ' the grid has none.
        If Me.dtg.Columns.Count = 0 Then
            CriarColunas()
        End If
        dtg.Columns("COD_PART").HeaderText = "Participante"
        dtg.Columns("COD_PART").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        dtg.Columns("COD_PART").DefaultCellStyle.Format = ""
        dtg.Columns("COD_PART").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dtg.Columns("COD_PART").ReadOnly = False

        dtg.Columns("DESCRICAO").HeaderText = "Nome do Participante"
        dtg.Columns("DESCRICAO").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        dtg.Columns("DESCRICAO").DefaultCellStyle.Format = ""
        dtg.Columns("DESCRICAO").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dtg.Columns("DESCRICAO").ReadOnly = False

        dtg.Columns("TOT_CREDITO").HeaderText = "Total de Operações Cartão de Crédito"
        dtg.Columns("TOT_CREDITO").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' The numeric display format applies only to numeric cell values; text values such as the
        ' "0,00" placed by New or the normalized text from CellValidating show as typed.
        dtg.Columns("TOT_CREDITO").DefaultCellStyle.Format = "###,###,##0.00"
        dtg.Columns("TOT_CREDITO").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dtg.Columns("TOT_CREDITO").ReadOnly = False

        dtg.Columns("TOT_DEBITO").HeaderText = "Total de Operações Cartão de Débito"
        dtg.Columns("TOT_DEBITO").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        dtg.Columns("TOT_DEBITO").DefaultCellStyle.Format = "###,###,##0.00"
        dtg.Columns("TOT_DEBITO").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dtg.Columns("TOT_DEBITO").ReadOnly = False

        dtg.Columns("COD_PART").Width = 100
        dtg.Columns("DESCRICAO").Width = 600
        dtg.Columns("TOT_CREDITO").Width = 75
        dtg.Columns("TOT_DEBITO").Width = 75

        ' Null cells show the "<digite>" prompt instead of being blank.
        dtg.DefaultCellStyle.NullValue = "<digite>"
        dtg.DefaultCellStyle.WrapMode = DataGridViewTriState.False

        ' Rows can be added or removed only through New and Delete, which apply the competence and
        ' historical-server checks.
        dtg.AllowUserToAddRows = False
        dtg.AllowUserToDeleteRows = False
        dtg.AllowUserToResizeColumns = True
        dtg.AllowUserToResizeRows = False

        Dim Stl As New DataGridViewCellStyle()
        Stl.BackColor = Color.FromArgb(216, 228, 248)
        dtg.AlternatingRowsDefaultCellStyle = Stl
        dtg.MultiSelect = True
        dtg.ReadOnly = False
        ' Clicking a row header selects the whole row, which the row-by-row Selected test in
        ' Delete depends on; MultiSelect allows several rows to go at once.
        dtg.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        dtg.RowHeadersVisible = True

        btnNovo.Enabled = True
        btnExcluir.Enabled = True
    End Sub
    Private Sub dtg_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dtg.DataError
        Try
            ' Cancelling suppresses the grid's default error dialog for values it cannot format or
            ' parse.
            e.Cancel = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub dtg_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellClick
        If e.RowIndex < 0 Then
            Exit Sub
        Else
        End If
    End Sub

    Private Sub dtpCompetencia_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpCompetencia.ValueChanged
        ' The event also fires while the picker is set up, before the caller has supplied
        ' connection strings; an empty SPED string skips the status lookup.
        If ConnectionStringSPED.Trim.Length = 0 Then
            Exit Sub
        End If

        Dim StrAno As String = Format(Me.dtpCompetencia.Value.Year, "0000")
        Dim StrMes As String = Format(Me.dtpCompetencia.Value.Month, "00")

        ' Reset first so the flag reflects only the newly chosen month.
        OperacaoProibida = False
        Dim Obj As New TSPEDCompetencia(ConnectionStringCENTRALIZADOR)
        Dim Status As String = ""
        Dim StatusFederal As String = ""
        ' The status comes back through the Status and StatusFederal arguments; only Status is
        ' used.
        Obj.RetornarStatusCompetencia(Me.CaixaEntrada, StrAno, StrMes, "", Status, "", StatusFederal)

        ' Any status other than "A", including an empty one, marks the month as closed for saving.
        If Status <> "A" Then
            OperacaoProibida = True
            MsgBox("Competência " & dtpCompetencia.Text & " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", vbExclamation, "MENSAGEM")
        End If
    End Sub

    Private Sub btnExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportar.Click
        If MsgBox("Dependendo do Numero de Linhas x Colunas Esta Operação Pode Levar Algum Tempo." & vbCrLf & vbCrLf & "Exportar?", vbCritical + vbYesNo + vbQuestion, "MENSAGEM") = vbNo Then
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        ' Lets the wait cursor appear before the export blocks the UI thread.
        Application.DoEvents()
        Funcoes.ExportToExcel(dtg, "", False, False)
        Cursor = Cursors.Default
    End Sub

    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click
        Dim Competencia As String = ""
        If MsgBox("Essa Operação pode levar alguns Minutos! " & vbCrLf & "Deseja Imprimir o Relatório?", vbCritical + vbYesNo + vbQuestion, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        ' The period printed comes from dtpCompetencia inside MeioPagamento, not from the second
        ' argument.
        Competencia = dtpCompetencia.Text
        Competencia = ""
        MeioPagamento(CaixaEntrada, Competencia)
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Runs the stored procedure for the inbox and month, then one batch that totals
    ''' MEIO_PAGAMENTO_XML and R1600 for the month into two temporary tables and joins them, copies
    ''' each joined row into a typed report table and shows it in a modal report viewer. Both steps
    ''' share one open connection, and the temporary tables live only inside that batch's session.
    ''' </summary>
    Public Sub MeioPagamento(ByRef CaixaEntrada As String, ByRef Chaves As String)
        Dim tabMeioPagamento As New Relatorio.MeioPagamentoDataTable
        Dim cn As New OleDbConnection
        Dim cmd = New OleDbCommand
        Dim tabMeioPagamento_Dados As Relatorio.MeioPagamentoRow
        Dim Query As String = ""

        ' A CommandTimeout of 0 makes the command wait with no time limit.
        cmd.CommandTimeout = 0
        Try
            Dim ta As New OleDbDataAdapter()
            cmd.Connection = cn
            ' The report uses Diversos.ConnectionStringDB, not any of the form's three connection
            ' strings.
            cn.ConnectionString = Diversos.ConnectionStringDB
            If cn.State = ConnectionState.Closed Then cn.Open()

            Dim txtData_Final As New TextBox
            ' Func_Ultimo_Dia_Mes returns a Date; the first two characters of its text form are
            ' taken as the day, which assumes a day-first date format. A 30-day month yields "30".
            txtData_Final.Text = Mid(Func_Ultimo_Dia_Mes(Format(dtpCompetencia.Value, "yyyy"), Format(dtpCompetencia.Value, "MM")), 1, 2)
            ' The month is not zero-padded, so March becomes "-3-01"; the text goes through
            ' Funcoes.aspas before being placed in the SQL.
            Dim strDataInicio As String = Funcoes.aspas(Val(CDate(dtpCompetencia.Text).Year) & "-" & Val(CDate(dtpCompetencia.Text).Month) & "-01")
            Dim strDataFim As String = Funcoes.aspas(Val(CDate(dtpCompetencia.Text).Year) & "-" & Val(CDate(dtpCompetencia.Text).Month) & "-" & Val(txtData_Final.Text.Trim))


            Query = ""
            ' OleDb binds "?" placeholders by position, so the name given to AddWithValue is
            ' ignored and only the order of Add calls matters.
            Query = " Exec PrTORROREXMeiosPagamento @CaixaEntrada = ?"
            Query = Query & " ,@DataInicial = " & strDataInicio
            Query = Query & " ,@DataFinal = " & strDataFim
            cmd.CommandText = Query
            ' A Nothing inbox is sent as an empty string.
            cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
            cmd.ExecuteNonQuery()
            ' Parameters are cleared so the batch below can bind its own two values from the first
            ' position.
            cmd.Parameters.Clear()


            Query = ""
            'RN: Totalizar as NFs (XML) de Cartão de Débito/Credito.
            Query = " select  CAIXAENTRADA,"
            Query = Query & " 	  	ANO,"
            Query = Query & " 		MES,"
            Query = Query & " 		TOT_DEBITO = SUM(m.TOT_DEBITO),"
            Query = Query & " 		TOT_CREDITO = SUM(m.TOT_CREDITO) "
            ' SELECT INTO creates #NF_DOC with one row per inbox, year and month.
            Query = Query & " into #NF_DOC"
            Query = Query & " from MEIO_PAGAMENTO_XML m"
            ' First "?" of the batch, bound to the first parameter added below; the second "?" in
            ' the R1600 query takes the second one, with the same value.
            Query = Query & " WHERE m.CAIXAENTRADA   = ?"
            ' Year and month go in as unpadded numbers, so MES is matched as a month number (3,
            ' not "03").
            Query = Query & "  AND  m.ANO    = " & Funcoes.aspas(CDate(dtpCompetencia.Text).Year)
            Query = Query & "  AND  m.MES    = " & Funcoes.aspas(CDate(dtpCompetencia.Text).Month)
            Query = Query & " GROUP BY m.CAIXAENTRADA"
            Query = Query & " 		,m.ANO "
            Query = Query & " 		,m.MES "


            Query = Query & " select  CAIXAENTRADA,"
            Query = Query & " 	  	ANO,"
            Query = Query & " 		MES,"
            Query = Query & " 		TOT_DEBITO = SUM(r.TOT_DEBITO),"
            Query = Query & " 		TOT_CREDITO = SUM(r.TOT_CREDITO) "
            Query = Query & " into #R1600"
            Query = Query & " from R1600 r"
            Query = Query & " WHERE r.CAIXAENTRADA   = ?"
            Query = Query & "  AND  r.ANO    = " & Funcoes.aspas(CDate(dtpCompetencia.Text).Year)
            Query = Query & "  AND  r.MES    = " & Funcoes.aspas(CDate(dtpCompetencia.Text).Month)
            Query = Query & " GROUP BY r.CAIXAENTRADA"
            Query = Query & " 		,r.ANO"
            Query = Query & " 		,r.MES "

            'monta a data de competencia
            Query = Query & "  SELECT CAIXAENTRADA = #NF_DOC.CAIXAENTRADA,"
            ' Builds "MM/yyyy" by left-padding; month 3 becomes "003" and RIGHT(..., 2) keeps
            ' "03".
            Query = Query & "  COMPETENCIA = RIGHT('00' + CONVERT(VARCHAR,#NF_DOC.MES),2) + '/' + RIGHT('0000' + CONVERT(VARCHAR,#NF_DOC.ANO),4) ,"

            Query = Query & "  VLR_XML_DEBITO = #NF_DOC.TOT_DEBITO,"
            Query = Query & "  VLR_XML_CREDITO = #NF_DOC.TOT_CREDITO,"
            Query = Query & "  VLR_TELA_DEBITO = #R1600.TOT_DEBITO,"
            Query = Query & "  VLR_TELA_CREDITO = #R1600.TOT_CREDITO,"
            ' Difference is the XML total minus the screen total; XML debit 500 against screen
            ' debit 450 gives 50.
            Query = Query & "  VLR_DIFERENCA_DEBITO = #NF_DOC.TOT_DEBITO - #R1600.TOT_DEBITO,"
            Query = Query & "  VLR_DIFERENCA_CREDITO = #NF_DOC.TOT_CREDITO - #R1600.TOT_CREDITO"
            ' The comma join with the WHERE conditions is an inner join: if either table has no
            ' rows for the month, the report gets no rows.
            Query = Query & "  FROM #NF_DOC,"
            Query = Query & " 	  #R1600"
            Query = Query & " WHERE #NF_DOC.CAIXAENTRADA = #R1600.CAIXAENTRADA"
            Query = Query & " AND #NF_DOC.ANO          = #R1600.ANO"
            Query = Query & " AND #NF_DOC.MES          = #R1600.MES"
            cmd.CommandText = Query
            cmd.Parameters.AddWithValue("@CaixaEntradaNF", If(CaixaEntrada, ""))
            cmd.Parameters.AddWithValue("@CaixaEntradaR1600", If(CaixaEntrada, ""))

            Dim dr = cmd.ExecuteReader
            While dr.Read()
                tabMeioPagamento_Dados = tabMeioPagamento.NewRow()
                ' Each report row is labelled "name - code" from the form's fields, not from the
                ' query.
                tabMeioPagamento_Dados.CaixaEntrada = NomeCaixaEntrada & " - " & CaixaEntrada
                tabMeioPagamento_Dados.COMPETENCIA = dr("COMPETENCIA").ToString()
                tabMeioPagamento_Dados.VLR_TELA_CREDITO = dr("VLR_TELA_CREDITO").ToString()
                tabMeioPagamento_Dados.VLR_TELA_DEBITO = dr("VLR_TELA_DEBITO").ToString()
                tabMeioPagamento_Dados.VLR_XML_CREDITO = dr("VLR_XML_CREDITO").ToString()
                tabMeioPagamento_Dados.VLR_XML_DEBITO = dr("VLR_XML_DEBITO").ToString()
                tabMeioPagamento_Dados.VLR_DIFERENCA_CREDITO = dr("VLR_DIFERENCA_CREDITO").ToString()
                tabMeioPagamento_Dados.VLR_DIFERENCA_DEBITO = dr("VLR_DIFERENCA_DEBITO").ToString()
                tabMeioPagamento.Rows.Add(tabMeioPagamento_Dados)
            End While
            dr.Close()

            ' The typed table is added to a new DataSet and its first table becomes the report's
            ' data source; the viewer is modal, so the report is closed and disposed only after
            ' the user closes it.
            Dim Rpt As New rptMeioPagamento
            Dim FORM As New rptViewer
            Dim ds As New DataSet
            ds.Tables.Add(tabMeioPagamento)
            Rpt.SetDataSource(ds.Tables(0))
            FORM.rptDocument = Rpt
            FORM.ShowDialog()
            FORM.Dispose()
            Rpt.Close()
            Rpt.Dispose()


        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' Runs on every path, including after a database error, so the connection opened above
            ' is always closed.
            If cn.State = ConnectionState.Open Then cn.Close()
        End Try
    End Sub
    Public Sub MeioPagamento_1(ByRef CaixaEntrada As String, ByRef Chaves As String)
        Dim tabMeioPagamento As New Relatorio.MeioPagamentoDataTable
        Dim cn As New OleDbConnection
        Dim cmd = New OleDbCommand
        Dim tabMeioPagamento_Dados As Relatorio.MeioPagamentoRow
        Dim Query As String = ""

        cmd.CommandTimeout = 0
        Try
            Dim ta As New OleDbDataAdapter()
            cmd.Connection = cn
            cn.ConnectionString = Diversos.ConnectionStringDB
            If cn.State = ConnectionState.Closed Then cn.Open()

            Query = ""
            'RN: SAT.cMP => Cartão de Debito (04) e Credito (03) 
            Query = Query & " SELECT "
            Query = Query & "      'SAT' AS DOCUMENTO"
            Query = Query & "      ,NF_XML.CAIXAENTRADA               AS CAIXAENTRADA"
            Query = Query & " 	   ,CONVERT(NUMERIC,SUBSTRING(CONVERT(VARCHAR, NF_XML.DATAEMISSAO),1,4)) AS ANO"
            Query = Query & " 	   ,CONVERT(NUMERIC,SUBSTRING(CONVERT(VARCHAR, NF_XML.DATAEMISSAO),6,2)) AS MES"
            ' Finds the first '<cMP>03</cMP>' tag, starts 18 characters after it (13 for that tag
            ' plus 5 for '<vMP>') and reads up to the next '</vMP>', so
            ' '<cMP>03</cMP><vMP>25.90</vMP>' yields 25.90. This relies on vMP directly following
            ' cMP, and a document with no such tag gets 0. The debit column below does the same
            ' with code 04.
            Query = Query & " 	   ,TOT_CREDITO    = cast(case	when CHARINDEX('<cMP>03</cMP>', NF_XML.CONTEUDOXML, 1) > 0 then SUBSTRING(NF_XML.CONTEUDOXML, CHARINDEX('<cMP>03</cMP>', NF_XML.CONTEUDOXML, 1) + 18, CHARINDEX('</vMP>', NF_XML.CONTEUDOXML, CHARINDEX('<cMP>03</cMP>', NF_XML.CONTEUDOXML, 1)) - CHARINDEX('<cMP>03</cMP>', NF_XML.CONTEUDOXML, 1) - 18 )"
            Query = Query & " 			                  else '0'"
            Query = Query & " 							  end as NUMERIC(8,2))"
            Query = Query & " 	   ,TOT_DEBITO     = cast(case	when CHARINDEX('<cMP>04</cMP>', NF_XML.CONTEUDOXML, 1) > 0 then SUBSTRING(NF_XML.CONTEUDOXML, CHARINDEX('<cMP>04</cMP>', NF_XML.CONTEUDOXML, 1) + 18, CHARINDEX('</vMP>', NF_XML.CONTEUDOXML, CHARINDEX('<cMP>04</cMP>', NF_XML.CONTEUDOXML, 1)) - CHARINDEX('<cMP>04</cMP>', NF_XML.CONTEUDOXML, 1) - 18 )"
            Query = Query & " 			                  else '0'"
            Query = Query & " 							  end as NUMERIC(8,2))"
            'INTO
            ' Alias de Tabelas Geradas
            Query = Query & "   INTO #NF_DOC"
            ' Finalização Query 1
            Query = Query & "   FROM SAT AS NF_XML"
            Query = Query & "  WHERE NF_XML.CAIXAENTRADA   = '11222333000181'"
            Query = Query & "    AND NF_XML.DATAEMISSAO    >= '2020-12-01'"
            Query = Query & "    AND NF_XML.DATAEMISSAO    <= '2020-12-31'"

            ' RN 5: Totalizar as NFs de Cartão de Debito e Credito x Valores da Tela
            Query = Query & "   SELECT TAB_XML.CAIXAENTRADA  AS CAIXAENTRADA"
            Query = Query & "         ,RIGHT('00' + CONVERT(VARCHAR,TAB_XML.MES),2) + '/' + RIGHT('0000' + CONVERT(VARCHAR,TAB_XML.ANO),4)    AS COMPETENCIA"
            Query = Query & "         ,SUM(TAB_XML.DEBITO)   AS VLR_XML_DEBITO"
            Query = Query & "         ,SUM(TAB_XML.CREDITO)  AS VLR_XML_CREDITO"
            Query = Query & " 	      ,SUM(TAB_TELA.DEBITO)  AS VLR_TELA_DEBITO"
            Query = Query & "         ,SUM(TAB_TELA.CREDITO) AS VLR_TELA_CREDITO	  "
            Query = Query & " 	      ,SUM(TAB_XML.DEBITO)  - SUM(TAB_TELA.DEBITO)     AS VLR_DIFERENCA_DEBITO"
            Query = Query & "         ,SUM(TAB_XML.CREDITO) - SUM(TAB_TELA.CREDITO)    AS VLR_DIFERENCA_CREDITO"
            ' Unlike MeioPagamento, the R1600 side here is grouped over every inbox and month, and
            ' the join then picks the matching ones.
            Query = Query & "    FROM (SELECT CAIXAENTRADA, ANO, MES, SUM(TOT_CREDITO) AS CREDITO, SUM(TOT_DEBITO) AS DEBITO FROM #NF_DOC GROUP BY CAIXAENTRADA, ANO, MES) AS TAB_XML, "
            Query = Query & "         (SELECT CAIXAENTRADA, ANO, MES, SUM(TOT_CREDITO) AS CREDITO, SUM(TOT_DEBITO) AS DEBITO FROM R1600   GROUP BY CAIXAENTRADA, ANO, MES) AS TAB_TELA"
            Query = Query & "   WHERE TAB_XML.CAIXAENTRADA = TAB_TELA.CAIXAENTRADA "
            Query = Query & "     AND TAB_XML.ANO          = TAB_TELA.ANO "
            Query = Query & " 	  AND TAB_XML.MES          = TAB_TELA.MES "
            Query = Query & "GROUP BY TAB_XML.CAIXAENTRADA"
            Query = Query & "        ,TAB_XML.ANO "
            Query = Query & " 		 ,TAB_XML.MES "
            cmd.CommandText = Query
            Dim dr = cmd.ExecuteReader
            While dr.Read()
                tabMeioPagamento_Dados = tabMeioPagamento.NewRow()
                tabMeioPagamento_Dados.CaixaEntrada = "008 LOJA EXEMPLO LTDA-11222333000181"
                tabMeioPagamento_Dados.COMPETENCIA = dr("COMPETENCIA").ToString()
                tabMeioPagamento_Dados.VLR_TELA_CREDITO = dr("VLR_TELA_CREDITO").ToString()
                tabMeioPagamento_Dados.VLR_TELA_DEBITO = dr("VLR_TELA_DEBITO").ToString()
                tabMeioPagamento_Dados.VLR_XML_CREDITO = dr("VLR_XML_CREDITO").ToString()
                tabMeioPagamento_Dados.VLR_XML_DEBITO = dr("VLR_XML_DEBITO").ToString()
                tabMeioPagamento_Dados.VLR_DIFERENCA_CREDITO = dr("VLR_DIFERENCA_CREDITO").ToString()
                tabMeioPagamento_Dados.VLR_DIFERENCA_DEBITO = dr("VLR_DIFERENCA_DEBITO").ToString()
                tabMeioPagamento.Rows.Add(tabMeioPagamento_Dados)
            End While
            dr.Close()

            Dim Rpt As New rptMeioPagamento
            Dim FORM As New rptViewer

            Dim ds As New DataSet
            ds.Tables.Add(tabMeioPagamento)
            Rpt.SetDataSource(ds.Tables(0))
            FORM.rptDocument = Rpt

            FORM.ShowDialog()
        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
        End Try
    End Sub

    Private Sub dtg_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellContentClick

    End Sub
    ''' <summary>
    ''' Goes to the first day of the next month and steps back one day. Month 2 of a leap year gives
    ''' day 29, and month 12 rolls into January of the next year and back to day 31. The string
    ''' arguments are converted to numbers implicitly by DateSerial.
    ''' </summary>
    Public Function Func_Ultimo_Dia_Mes(ByVal Ano As String, ByVal Mes As String) As Date
        Dim result As Date
        result = DateAdd("m", 1, DateSerial(Ano, Mes, 1))
        result = DateAdd("d", -1, result)

        Return result
    End Function

End Class
