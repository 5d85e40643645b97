' A form that lists the entries of one economic group with a name and an editable code column, and
' writes the edited codes back. The public fields are read when the form loads, so they need to be
' set before it is shown. On load a CaixaEntrada is built from the two connection strings and
' fills the grid. Cell validation accepts codes of one to three characters. Saving hands the whole
' grid to CaixaEntrada along with Identificacao and UsuarioLogin, then reloads the grid on
' success.
Imports System.Windows
Imports TORROREXFuncoes
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports System.Data.OleDb

Public Class frmDivergenciasProdutorRuralAPDATA

    Dim Funcoes As New TORROREXMonitorFuncoes
    Public Identificacao As String = ""
    Public RazaoSocial As String = ""
    Public GrupoEconomico As String = ""
    Public CaixaEntradaBaseRelacionaProdu As String = ""
    ''' <summary>
    ''' Both connection strings are passed, in this order, to every CaixaEntrada created by the
    ''' form, for loading and for saving.
    ''' </summary>
    Public MySettingsConnectionStringDB2 As String = ""
    Public MySettingsConnectionStringDB As String = ""

    ''' <summary>
    ''' Builds the grid when the form opens; btnCancel_Click also calls it to throw away unsaved
    ''' edits by reloading.
    ''' </summary>
    Private Sub frmCadSAT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CarregaGrid()
    End Sub
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click

        Me.Close()
        Me.Dispose()

    End Sub 'sair

    ''' <summary>
    ''' Clears the columns first, so that repeated calls after a save or cancel start from an empty
    ''' grid. PopulaGridCodigosAPDATA has to create columns named CaixaEntrada, Nome and
    ''' CodigoAPDATA, because the lines below look them up by name and would fail on a missing one.
    ''' </summary>
    Private Sub CarregaGrid()
        Width = 655

        ToolStrip1.Enabled = True
        DataGridView1.Enabled = True

        DataGridView1.Columns.Clear()

        Dim Lancto As New CaixaEntrada(MySettingsConnectionStringDB2, MySettingsConnectionStringDB)
        Lancto.PopulaGridCodigosAPDATA(DataGridView1, GrupoEconomico, CaixaEntradaBaseRelacionaProdu)

        'Aligns
        DataGridView1.Columns.Item("CaixaEntrada").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns.Item("CaixaEntrada").Width = 100
        DataGridView1.Columns("CaixaEntrada").DefaultCellStyle.Format = ""
        DataGridView1.Columns("CaixaEntrada").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns("CaixaEntrada").ReadOnly = True

        DataGridView1.Columns.Item("Nome").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns.Item("Nome").Width = 250
        DataGridView1.Columns("Nome").DefaultCellStyle.Format = ""
        DataGridView1.Columns("Nome").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns("Nome").ReadOnly = True
        DataGridView1.Columns("Nome").SortMode = DataGridViewColumnSortMode.NotSortable


        DataGridView1.Columns.Item("CodigoAPDATA").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns.Item("CodigoAPDATA").Width = 100
        DataGridView1.Columns("CodigoAPDATA").DefaultCellStyle.Format = ""
        DataGridView1.Columns("CodigoAPDATA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' CodigoAPDATA is the only column left writable; the other two stay read-only.
        DataGridView1.Columns("CodigoAPDATA").ReadOnly = False
        DataGridView1.Columns("CodigoAPDATA").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("CodigoAPDATA").SortMode = DataGridViewColumnSortMode.NotSortable
        ' Any cell with a null value in any column shows the prompt text until a code is entered.
        DataGridView1.DefaultCellStyle.NullValue = "<digite>"
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False

        'behave
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False

        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.AllowUserToResizeRows = True


        Dim aux As New DataGridViewCellStyle
        'Colors and stuffs
        aux.BackColor = Drawing.Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = aux


        DataGridView1.MultiSelect = False
        ' The grid itself is left writable, so the per-column ReadOnly flags above decide what can
        ' be edited.
        DataGridView1.ReadOnly = False
        DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
        DataGridView1.RowHeadersVisible = False

    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        ' Saving is refused while a cell is still being edited, because the typed value has not
        ' yet passed CellValidating or been committed to the grid.
        If DataGridView1.IsCurrentCellInEditMode = True Then
            MsgBox("Ainda está em Modo de Edição a Informação: " & DataGridView1.CurrentCell.Value, MsgBoxStyle.Information, "MENSAGEM")

        Else

            If MsgBox("Deseja Salvar os Registros?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            Else

                Dim Lancto As New CaixaEntrada(MySettingsConnectionStringDB2, MySettingsConnectionStringDB)
                ' A False result means nothing was confirmed as saved. On True the grid is
                ' reloaded so it shows the stored values.
                Dim Atualizado As Boolean = Lancto.AtualizaCodigosAPDATATA(DataGridView1, Identificacao, UsuarioLogin)
                If Not Atualizado Then
                    MsgBox("Atualização Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")

                Else
                    MsgBox("Atualização Feita Com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
                    CarregaGrid()
                End If

            End If

        End If

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim row As DataGridViewRow
        row = DataGridView1.CurrentRow

        If row.IsNewRow Then Exit Sub

        ' DefaultButton2 makes No the default answer, and the removal only changes the grid's
        ' rows.
        If Not MsgBox("Excluir Linha?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "MENSAGEM") = MsgBoxResult.Yes Then Exit Sub

        DataGridView1.Rows.Remove(row)


    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmCadSAT_Load(sender, e)
    End Sub



    ''' <summary>
    ''' Because this handler exists, the grid does not show its own error dialog when a value cannot
    ''' be committed to a cell.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError

        Try

        Catch err As Exception

            MsgBox(err.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Runs only while a cell is being edited, so moving focus without typing is never checked. For
    ''' example, "12345" trims to 5 characters, which is over 3: the cell is cleared and the edit is
    ''' cancelled. "AB " trims to "AB" and is accepted.
    ''' </summary>
    Private Sub DataGridView1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView1.CellValidating

        If Not DataGridView1.IsCurrentCellInEditMode = True Then
            Exit Sub
        End If

        If e.FormattedValue.ToString.Trim.Length = 0 Then
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
            DataGridView1.Rows(e.RowIndex).ErrorText = "Valor do campo deve ser diferente de vazio!"
            e.Cancel = True
        ElseIf e.FormattedValue.ToString.Trim.Length > 3 Then
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
            DataGridView1.Rows(e.RowIndex).ErrorText = "Tamanho maximo do campo 3 caracteres!"
            e.Cancel = True
        Else

            ' Accepted text goes into CodigoAPDATA by name; that is the only editable column, so
            ' it is the cell being validated.
            DataGridView1.Rows(e.RowIndex).Cells("CodigoAPDATA").Value = e.FormattedValue


        End If

        ' Error text is set only by the two rejecting branches, so a non-empty value means the
        ' input was rejected. The message is shown and the text is cleared so the next attempt
        ' starts clean. On acceptance, RefreshEdit redisplays the value just written.
        If DataGridView1.Rows(e.RowIndex).ErrorText.Trim.Length > 0 Then
            If e.Cancel Then
                MsgBox(DataGridView1.Rows(e.RowIndex).ErrorText, MsgBoxStyle.Information, "MENSAGEM")
                DataGridView1.Rows(e.RowIndex).ErrorText = String.Empty
            End If
        Else
            DataGridView1.RefreshEdit()
        End If


    End Sub

    ''' <summary>
    ''' Clears any row error left over once editing of the cell finishes.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit

        DataGridView1.Rows(e.RowIndex).ErrorText = String.Empty
    End Sub


End Class
