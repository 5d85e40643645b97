' Lets the user edit a grid of rows loaded for CaixaEntrada, each row being a LIKE pattern, a
' start position and a character count. Loading and refreshing both clear the columns, have
' CadProd fill the grid and then call FormataGrid to style it, so the fill must produce columns
' named ListaLike, ListaPi and ListaPf. Cell validation checks each value as it is typed, and
' btnSalvar_Click checks whole rows before passing the grid to CadProd and reloading it.
' btnNovo_Click adds a blank row, either to the bound DataTable or straight to the grid.
#Region "Imports"
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataGrid
#End Region

Public Class frmCadProdMascECF

    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Passed unchanged to both the CadProd fill and save calls. Load fills the grid at once, so it
    ''' must be assigned before the form is first shown for that fill to use it.
    ''' </summary>
    Public CaixaEntrada As String = ""

    Private Sub frmCadProdMascECF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reuses the refresh handler, so the first display and a manual refresh both clear, fill
        ' and format the grid.
        Call btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub DataGridView1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView1.CellValidating

        ' CellValidating also fires when focus only passes through a cell. Leaving then means
        ' stored values the user never edited are not checked.
        If Not DataGridView1.IsCurrentCellInEditMode Then Exit Sub

        Select Case DataGridView1.Columns.Item(e.ColumnIndex).Name
            Case "ListaLike"
                ' A pattern that is not empty must contain %, so "ABC" is rejected and "ABC%"
                ' passes. Empty is allowed so that a row can stay fully blank.
                If (e.FormattedValue.ToString.IndexOf("%") < 0) And (e.FormattedValue.ToString.Length <> 0) Then
                    DataGridView1.Rows(e.RowIndex).ErrorText = "Expressão Like Necessita do Caracter coringa ('%')"
                    e.Cancel = True
                    Exit Select
                Else
                    DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString
                End If
            Case "ListaPi"
                ' The value must be a whole number from 1 to 13: "3" passes,
                ' "0" and "14" are rejected, and empty is allowed.
                If (Not Integer.TryParse(e.FormattedValue.ToString.Trim, Nothing) Or Val(e.FormattedValue.ToString.Trim) <= 0 Or Val(e.FormattedValue.ToString.Trim) > 13) And (e.FormattedValue.ToString.Length <> 0) Then
                    DataGridView1.Rows(e.RowIndex).ErrorText = "Posição Inicial deve ser um número inteiro maior que 0 (zero) e menor/igual a 13"
                    e.Cancel = True
                    Exit Select
                Else
                    DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString
                End If
            Case "ListaPf"
                ' Same rule from 1 to 13 as the start position. This is the last case, so no Exit
                ' Select is needed.
                If (Not Integer.TryParse(e.FormattedValue.ToString.Trim, Nothing) Or Val(e.FormattedValue.ToString.Trim) <= 0 Or Val(e.FormattedValue.ToString.Trim) > 13) And (e.FormattedValue.ToString.Length <> 0) Then
                    DataGridView1.Rows(e.RowIndex).ErrorText = "Qtde de Caracteres deve ser um número inteiro maior que 0 (zero) e menor/igual a 13"
                    e.Cancel = True
                Else
                    DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString
                End If
        End Select

        ' A rejection shows its message once in a box and then clears ErrorText, so no row error
        ' icon stays behind, while e.Cancel keeps focus in the cell. Accepted input is redisplayed
        ' with RefreshEdit.
        If DataGridView1.Rows(e.RowIndex).ErrorText.Trim.Length > 0 Then
            If e.Cancel Then
                MsgBox(DataGridView1.Rows(e.RowIndex).ErrorText, vbInformation, "MENSAGEM")
                DataGridView1.Rows(e.RowIndex).ErrorText = String.Empty
            End If
        Else
            DataGridView1.RefreshEdit()
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this handles DataGridView1 and clears any row error once editing ends.
    ''' </summary>
    Private Sub DataGridView2_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        DataGridView1.Rows(e.RowIndex).ErrorText = String.Empty
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click

        ' Saving is refused while a cell is still being edited, because the typed text has not yet
        ' passed validation or reached the cell value that the loop below reads.
        If DataGridView1.IsCurrentCellInEditMode = True Then
            MsgBox("Ainda esta em Modo de Edição a Informaçao: " & DataGridView1.CurrentCell.Value)
            Exit Sub
        End If

        Dim ListaPi As String = ""
        Dim ListaPf As String = ""
        Dim ListaLike As String = ""
        Dim x As Integer = 0

        ' Each row must be fully blank or fully filled. For example, "12%" with a start of "1" and
        ' an empty count stops the save at that row, reported by its number counted from 1, and
        ' nothing is written.
        For x = 0 To DataGridView1.Rows.Count - 1
            ListaPi = DataGridView1.Rows(x).Cells("ListaPi").Value.ToString.Trim
            ListaPf = DataGridView1.Rows(x).Cells("ListaPf").Value.ToString.Trim
            ListaLike = DataGridView1.Rows(x).Cells("ListaLike").Value.ToString.Trim

            Dim FlagCheck As Boolean = False

            If ListaPi.Trim.Length = 0 And ListaPf.Trim.Length = 0 And ListaLike.Trim.Length = 0 Then
                FlagCheck = True
            ElseIf (ListaPi.Trim.Length <> 0 And ListaPf.Trim.Length <> 0 And ListaLike.Trim.Length <> 0) Then
                FlagCheck = True
            End If

            If Not FlagCheck Then
                MsgBox("Parametros Incompletos na Linha: " & Str(x + 1).Trim, vbExclamation, "MENSAGEM")
                Exit Sub
            End If

        Next

        ' Asked only after every row has passed the completeness check.
        If MsgBox("Deseja Salvar os Registros?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        ' The whole grid is handed over, all-blank rows included. A successful save reloads the
        ' grid so that it shows what was stored.
        Dim cadprodObj As New CadProd

        If Not cadprodObj.SalvarCadProdMascaraECF(Me.DataGridView1, CaixaEntrada) Then
            MsgBox("Atualização Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        Else
            MsgBox("Registros Salvos Com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
            Call btnRefresh_Click(sender, e)
        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Clearing the old columns lets the fill rebuild them. If the fill throws, its message is
        ' shown and FormataGrid is skipped.
        DataGridView1.Columns.Clear()
        Try
            Dim cadprodObj As New CadProd
            cadprodObj.PopularGridProdMascaraECF(Me.DataGridView1, CaixaEntrada)
            Call FormataGrid()
        Catch ex As Exception
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, vbOKOnly + vbCritical, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>
    ''' Columns are looked up by name, so this throws if the fill did not create ListaLike, ListaPi
    ''' and ListaPf. It runs after each fill and after each new row.
    ''' </summary>
    Private Sub FormataGrid()
        ' Alinha para esquerda
        DataGridView1.Columns("ListaLike").HeaderText = "Expressão LIKE"
        DataGridView1.Columns("ListaLike").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("ListaLike").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns("ListaPi").HeaderText = "Posição Inicial"
        DataGridView1.Columns("ListaPi").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("ListaPi").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("ListaPf").HeaderText = "Qtde Caracteres"
        DataGridView1.Columns("ListaPf").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("ListaPf").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Dim contador As Integer = 0
        ' Both branches give every column the same auto-size mode, based on the cells currently
        ' displayed.
        For contador = 0 To DataGridView1.ColumnCount - 1
            If contador = (DataGridView1.ColumnCount - 1) Then
                DataGridView1.Columns(contador).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                DataGridView1.Columns(contador).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next
        'Não permitir quebra de linhas
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        ' With these settings, rows can only be added through btnNovo_Click and cannot be deleted
        ' from the grid.
        DataGridView1.AllowUserToAddRows = False 'Nao deixa ter o ultimo registro branco
        DataGridView1.AllowUserToDeleteRows = False 'Nao deixa deletar a linha direto
        DataGridView1.AllowUserToResizeColumns = True 'Redimensionamento de Colunas é Permitido
        DataGridView1.AllowUserToResizeRows = False 'Redimensionamento de Linhas não é Permitido

        Dim AlternatColor As New DataGridViewCellStyle
        AlternatColor.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = AlternatColor
        DataGridView1.MultiSelect = False

        DataGridView1.ReadOnly = False 'Caso queira Deixar a Grid Somente de Leitura .. Mude para True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        DataGridView1.RowHeadersVisible = True
    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click

        ' Holds one empty value per column, in the column order of the table or grid.
        Dim rowValues(2) As String
        rowValues(0) = ""
        rowValues(1) = ""
        rowValues(2) = ""
        '
        ' Adiciona conteudos ao DataGridView...
        '
        Dim NovaLinha As Integer = -1
        ' A data-bound DataGridView does not accept rows added directly, so the row goes into the
        ' underlying table, which is assumed to be a DataTable. The loop then finds which grid row
        ' shows the new DataRow, since sorting can place it somewhere other than last.
        If Not DataGridView1.DataSource Is Nothing Then
            Dim MyTable As DataTable = DirectCast(DataGridView1.DataSource, DataTable)
            Dim NovoRegistro As DataRow = MyTable.Rows.Add(rowValues)
            For Each Linha As DataGridViewRow In DataGridView1.Rows
                If TypeOf Linha.DataBoundItem Is DataRowView AndAlso DirectCast(Linha.DataBoundItem, DataRowView).Row Is NovoRegistro Then NovaLinha = Linha.Index
            Next
        Else
            DataGridView1.Rows.Add(rowValues)
        End If
        FormataGrid()
        ' Focus goes to the new row's pattern cell so typing starts there.
        If NovaLinha < 0 Then NovaLinha = DataGridView1.Rows.Count - 1
        DataGridView1.CurrentCell = DataGridView1.Rows.Item(NovaLinha).Cells("ListaLike")
        ' Makes sure the focused pattern cell accepts typing, whatever read-only state it had
        ' after the fill.
        DataGridView1.CurrentCell.ReadOnly = False

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
