' Shows and edits ICMS rates stored in TORROREXAliquotaICMSInterUF in one of two views picked in
' cmbOpcao: a pivot of interstate rates with one row per origin state and one column per
' destination state, or each state's own row with its list of valid internal rates. btnPesquisar
' builds the SQL for the chosen view, binds a fresh DataSet to DataGridView1, and then calls
' FormataDataGridView. While editing, CellValidating rewrites typed numbers with two decimals, and
' CellValueChanged flags the row by setting its hidden Salvar column to "SIM". btnSalvar then
' sends an UPDATE for each flagged row. Both handlers share the connection DB and the command cmd,
' open DB when it is closed, and close it in Finally.
Imports System.Data.OleDb

Public Class frmMatrizAliqICMSValida
    ''' <summary>
    ''' Supplies MyVal for parsing edited text, and SQLDecimal and aspas for building the UPDATE
    ''' literals.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' Shared by the search and save handlers; each one opens it when closed and closes it in its
    ''' Finally block.
    ''' </summary>
    Private DB As New OleDbConnection
    ''' <summary>
    ''' Bound to DB in Form_Load; both handlers only swap CommandText, so the binding must exist
    ''' before any click.
    ''' </summary>
    Private cmd As New OleDbCommand
    Private DSet As New DataSet
    Private dtAdapter As New OleDbDataAdapter

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DB.ConnectionString = ConnectionStringDB2
        cmd.Connection = DB

        ' Applies to the whole pivot batch and to each UPDATE sent from btnSalvar.
        cmd.CommandTimeout = 120

        cmbOpcao.Items.Clear()
        cmbOpcao.Items.Add("Alíquota ICMS Interestadual")
        cmbOpcao.Items.Add("Alíquota ICMS Internas Válidas")
        ' Moving from no selection to index 0 raises SelectedIndexChanged, which runs LimpaTela,
        ' so the form opens with an empty grid.
        cmbOpcao.SelectedIndex = 0
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub cmbOpcao_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOpcao.SelectedIndexChanged
        LimpaTela()
    End Sub

    Private Sub LimpaTela()
        ' Dropping the columns empties the grid, so data from the previous view never sits under
        ' the new option before the next search rebinds it.
        DataGridView1.Columns.Clear()
        lblObs.Visible = False
        If cmbOpcao.Text = "Alíquota ICMS Internas Válidas" Then
            lblObs.Visible = True
        End If
    End Sub

    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        LimpaTela()

        Try
            ' Opens only when closed, because the shared connection may still be open.
            If DB.State = ConnectionState.Closed Then DB.Open()

            Dim strSQL As String = ""
            If cmbOpcao.Text = "Alíquota ICMS Interestadual" Then
                ' The four statements run as one batch: create #uf with a decimal(5,2) column per
                ' destination state, add one row per origin, fill each column, then select it.
                strSQL &= " create table #uf ("
                strSQL &= " [UFOrigem] char(2), "
                strSQL &= " [AC] decimal(5,2),"
                strSQL &= " [AL] decimal(5,2),"
                strSQL &= " [AM] decimal(5,2),"
                strSQL &= " [AP] decimal(5,2),"
                strSQL &= " [BA] decimal(5,2),"
                strSQL &= " [CE] decimal(5,2),"
                strSQL &= " [DF] decimal(5,2),"
                strSQL &= " [ES] decimal(5,2),"
                strSQL &= " [GO] decimal(5,2),"
                strSQL &= " [MA] decimal(5,2),"
                strSQL &= " [MG] decimal(5,2),"
                strSQL &= " [MS] decimal(5,2),"
                strSQL &= " [MT] decimal(5,2),"
                strSQL &= " [PA] decimal(5,2),"
                strSQL &= " [PB] decimal(5,2),"
                strSQL &= " [PE] decimal(5,2),"
                strSQL &= " [PI] decimal(5,2),"
                strSQL &= " [PR] decimal(5,2),"
                strSQL &= " [RJ] decimal(5,2),"
                strSQL &= " [RN] decimal(5,2),"
                strSQL &= " [RO] decimal(5,2),"
                strSQL &= " [RR] decimal(5,2),"
                strSQL &= " [RS] decimal(5,2),"
                strSQL &= " [SC] decimal(5,2),"
                strSQL &= " [SE] decimal(5,2),"
                strSQL &= " [SP] decimal(5,2),"
                strSQL &= " [TO] decimal(5,2) )"

                strSQL &= " insert #uf ([UFOrigem])"
                ' Origin 'EX' is left out, and DISTINCT gives each origin exactly one pivot row.
                strSQL &= " select distinct UFOrigem from TORROREXAliquotaICMSInterUF WITH (NOLOCK) where UFOrigem <> 'EX'"

                strSQL &= " update	#uf"
                ' Each scalar subquery takes the rate for one origin/destination pair. A missing
                ' pair leaves the column NULL, and more than one matching row makes the batch
                ' fail.
                strSQL &= " set    [AC] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'AC'),"
                strSQL &= " 		[AL] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'AL'),"
                strSQL &= " 		[AM] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'AM'),"
                strSQL &= " 		[AP] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'AP'),"
                strSQL &= " 		[BA] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'BA'),"
                strSQL &= " 		[CE] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'CE'),"
                strSQL &= " 		[DF] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'DF'),"
                strSQL &= " 		[ES] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'ES'),"
                strSQL &= " 		[GO] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'GO'),"
                strSQL &= " 		[MA] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'MA'),"
                strSQL &= " 		[MG] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'MG'),"
                strSQL &= " 		[MS] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'MS'),"
                strSQL &= " 		[MT] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'MT'),"
                strSQL &= " 		[PA] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'PA'),"
                strSQL &= " 		[PB] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'PB'),"
                strSQL &= " 		[PE] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'PE'),"
                strSQL &= " 		[PI] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'PI'),"
                strSQL &= " 		[PR] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'PR'),"
                strSQL &= " 		[RJ] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'RJ'),"
                strSQL &= " 		[RN] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'RN'),"
                strSQL &= " 		[RO] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'RO'),"
                strSQL &= " 		[RR] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'RR'),"
                strSQL &= " 		[RS] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'RS'),"
                strSQL &= " 		[SC] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'SC'),"
                strSQL &= " 		[SE] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'SE'),"
                strSQL &= " 		[SP] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'SP'),"
                strSQL &= " 		[TO] = (select ICMS from TORROREXAliquotaICMSInterUF a where #uf.[UFOrigem] = a.UFOrigem and a.UF = 'TO')"

                ' Salvar is added as a single space so every row starts unflagged; the trimmed
                ' value "" never equals "SIM".
                strSQL &= " select #uf.*, Salvar = space(1) from #uf WITH (NOLOCK) order by [UFOrigem]"

            ElseIf cmbOpcao.Text = "Alíquota ICMS Internas Válidas" Then
                ' Lists only each state's own row (UFOrigem = UF), where the pipe-separated
                ' internal rates are kept.
                strSQL &= " select UFOrigem, SaidaICMSAliqValidas, Salvar = space(1) from TORROREXAliquotaICMSInterUF WITH (NOLOCK)"
                strSQL &= " where	UFOrigem <> 'EX'"
                strSQL &= " and	UFOrigem = UF"
                strSQL &= " order by UFOrigem "
            End If

            cmd.CommandText = strSQL
            ' A new DataSet on every search keeps rows from earlier results from being merged in.
            Dim ds As New DataSet
            Dim da As New OleDbDataAdapter
            da.SelectCommand = cmd
            da.Fill(ds, "Tabela")

            DataGridView1.DataSource = ds
            DataGridView1.DataMember = "Tabela"

            ' Formatting looks columns up by name, so it runs only when the query returned a
            ' schema.
            If DataGridView1.Columns.Count <> 0 Then FormataDataGridView()

        Catch exDB As OleDbException
            MsgBox("Erro No Banco de Dados: " + exDB.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub

        Finally
            ' Runs even after the Exit Sub in either Catch, so the connection never stays open
            ' after a search.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Interstate columns are sized to their displayed cells, while internal-rate columns fill the
    ''' width. Both inner branches set the same mode for the last column as for the others.
    ''' </summary>
    Private Sub FormataDataGridView()
        For ii As Integer = 0 To DataGridView1.ColumnCount - 1
            If ii = DataGridView1.ColumnCount - 1 Then
                If cmbOpcao.Text = "Alíquota ICMS Interestadual" Then
                    DataGridView1.Columns(ii).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                ElseIf cmbOpcao.Text = "Alíquota ICMS Internas Válidas" Then
                    DataGridView1.Columns(ii).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                End If
            Else
                If cmbOpcao.Text = "Alíquota ICMS Interestadual" Then
                    DataGridView1.Columns(ii).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                ElseIf cmbOpcao.Text = "Alíquota ICMS Internas Válidas" Then
                    DataGridView1.Columns(ii).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                End If
            End If
        Next

        ' Hidden but kept, because CellValueChanged writes the flag here and btnSalvar reads it.
        DataGridView1.Columns("Salvar").Visible = False

        DataGridView1.ReadOnly = False
        ' UFOrigem is the key in every UPDATE WHERE clause, so it must not be edited.
        DataGridView1.Columns("UFOrigem").ReadOnly = True

        If cmbOpcao.Text = "Alíquota ICMS Interestadual" Then
            DataGridView1.Columns("UFOrigem").HeaderText = "Origem"
        ElseIf cmbOpcao.Text = "Alíquota ICMS Internas Válidas" Then
            DataGridView1.Columns("UFOrigem").HeaderText = "UF"
            DataGridView1.Columns("SaidaICMSAliqValidas").HeaderText = "Alíquotas ICMS Internas Válidas"
        End If

        ' Makes NULL rates, such as pivot pairs with no row, show as blank.
        DataGridView1.DefaultCellStyle.NullValue = ""
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        ' Saving only issues UPDATEs, so added or deleted grid rows could never reach the table.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False

        Dim dgvCellStyle2 As New DataGridViewCellStyle
        dgvCellStyle2.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = dgvCellStyle2
        DataGridView1.MultiSelect = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False
    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Clears any row error once editing ends, so a stale message does not come back on the
        ' next validation.
        DataGridView1.Rows(e.RowIndex).ErrorText = String.Empty
    End Sub

    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        ' RowIndex is -1 for header cells, which have no Salvar cell to flag.
        If e.RowIndex < 0 Then Exit Sub

        If DataGridView1.Columns.Contains("Salvar") Then
            ' Every changed cell flags its whole row. In the interstate view, btnSalvar then
            ' rewrites all columns of that row.
            DataGridView1.Rows(e.RowIndex).Cells("Salvar").Value = "SIM"
        End If
    End Sub

    Private Sub DataGridView1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView1.CellValidating
        ' Validation also fires when focus just passes through a cell; only text typed in the
        ' editor is reformatted.
        If Not DataGridView1.IsCurrentCellInEditMode Then Exit Sub

        Dim NomeColuna As String = DataGridView1.Columns(e.ColumnIndex).Name

        ' This column holds a pipe-separated list. Each non-blank piece whose MyVal is above zero
        ' is rewritten as "#0.00", and other pieces are dropped. For example, "7| |12" with MyVal
        ' giving 7 and 12 becomes "7.00|12.00|" in a culture using a point.
        If NomeColuna = "SaidaICMSAliqValidas" Then
            Dim strRetorno As String = ""
            For I As Integer = 0 To e.FormattedValue.ToString.Trim.Split("|"c).Length - 1
                If e.FormattedValue.ToString.Trim.Split("|"c)(I).Trim.Length <> 0 Then
                    If Funcoes.MyVal(e.FormattedValue.ToString.Trim.Split("|"c)(I).Trim) > 0 Then
                        strRetorno &= Format(Funcoes.MyVal(e.FormattedValue.ToString.Trim.Split("|"c)(I).Trim), "#0.00") + "|"
                    End If
                End If
            Next
            ' Cuts the trailing pipe left by the loop, so "7.00|12.00|" becomes "7.00|12.00". An
            ' empty result stays empty.
            If strRetorno.Trim.Length <> 0 Then strRetorno = Mid(strRetorno, 1, strRetorno.Trim.Length - 1)
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = strRetorno
        ElseIf Funcoes.MyVal(e.FormattedValue.ToString.Trim) > 0 Then
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(Funcoes.MyVal(e.FormattedValue.ToString.Trim), "#0.00")
        End If

        ' An error on the row is shown and cleared only when the validation was cancelled.
        ' Otherwise RefreshEdit loads the rewritten value into the open editor, which still shows
        ' the raw typed text.
        If DataGridView1.Rows(e.RowIndex).ErrorText.Trim.Length > 0 Then
            If e.Cancel = True Then
                MsgBox(DataGridView1.Rows(e.RowIndex).ErrorText, MsgBoxStyle.Information, "MENSAGEM")
                DataGridView1.Rows(e.RowIndex).ErrorText = String.Empty
            End If
        Else
            DataGridView1.RefreshEdit()
        End If
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        ' Saving is refused outright unless the MatrizManutencaoSefaz permission flag is set.
        If MatrizManutencaoSefaz = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Nenhuma da Opções desta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        Dim bolSalvar As Boolean = False
        ' Checks for at least one flagged row before asking for confirmation, so nothing is sent
        ' when no cell changed.
        For I As Integer = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(I).Cells("Salvar").Value.ToString.Trim = "SIM" Then bolSalvar = True
        Next
        If bolSalvar = False Then
            MsgBox("Não Exite Nenhum Registro Para Salvar", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja Salva Registros Alterados?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim strSQL As String
        Dim K As Integer
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            strSQL = ""

            If cmbOpcao.Text = "Alíquota ICMS Interestadual" Then
                For I As Integer = 0 To DataGridView1.Rows.Count - 1
                    If DataGridView1.Rows(I).Cells("Salvar").Value.ToString.Trim = "SIM" Then
                        ' K starts at 1 to skip UFOrigem, and each other column name is used as
                        ' the destination UF. For example, a flagged SP row with 12.00 under MG
                        ' gives ICMS = SQLDecimal("12.00") WHERE UFOrigem = aspas("SP") AND UF =
                        ' aspas("MG").
                        For K = 1 To DataGridView1.Columns.Count - 1
                            strSQL = "update TORROREXAliquotaICMSInterUF set "
                            strSQL &= " ICMS = " & Funcoes.SQLDecimal(DataGridView1.Rows(I).Cells(DataGridView1.Columns(K).Name.Trim).Value.ToString.Trim)
                            strSQL &= " WHERE UFOrigem = " & Funcoes.aspas(DataGridView1.Rows(I).Cells("UFOrigem").Value.ToString.Trim)
                            strSQL &= " AND   UF = " & Funcoes.aspas(DataGridView1.Columns(K).Name.Trim)

                            cmd.CommandText = strSQL
                            ' Each UPDATE runs on its own with no transaction, so an error partway
                            ' through leaves earlier rows already written.
                            cmd.ExecuteNonQuery()
                        Next
                    End If
                Next
            ElseIf cmbOpcao.Text = "Alíquota ICMS Internas Válidas" Then
                For I As Integer = 0 To DataGridView1.Rows.Count - 1
                    If DataGridView1.Rows(I).Cells("Salvar").Value.ToString.Trim = "SIM" Then
                        ' The rate list is stored as text exactly as CellValidating left it.
                        strSQL = "update TORROREXAliquotaICMSInterUF set "
                        strSQL &= " SaidaICMSAliqValidas = " & Funcoes.aspas(DataGridView1.Rows(I).Cells("SaidaICMSAliqValidas").Value.ToString.Trim)
                        ' Limits the write to the state's own row, matching the filter used when
                        ' the list was loaded.
                        strSQL &= " WHERE UFOrigem = UF"
                        strSQL &= " AND   UFOrigem = " & Funcoes.aspas(DataGridView1.Rows(I).Cells("UFOrigem").Value.ToString.Trim)

                        cmd.CommandText = strSQL
                        cmd.ExecuteNonQuery()
                    End If
                Next
            End If

            ' Flags are not reset here; rows stay marked "SIM" until the next search rebinds the
            ' grid.
            MsgBox("Registros Alterados Com Sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")

        Catch exDB As OleDbException
            MsgBox("Erro No Banco de Dados: " + exDB.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub

        Finally
            ' Closes the shared connection on success and after either Catch exits.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

End Class
