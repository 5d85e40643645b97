' Provides a grid screen for maintaining segments: it loads code and name pairs from the database
' into DataGridView1 through MatrizSegmentosDados, lets the user type new names in the blank last
' row, and saves or deletes rows through the same class. GIDSegmento holds the code waiting for
' the next new row; RowsAdded recomputes it and CellValidating writes it into any row whose code
' cell is empty. After a successful save the screen goes back through CarregaGrid, which rebuilds
' the columns before refilling them, so every column name used elsewhere must match the ones it
' adds.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Collections.Generic
Imports TORROREXFuncoes
Imports System.Resources
Public Class frmManutencaoSegmento

    Dim Funcoes As New TORROREXMonitorFuncoes

    Public Identificacao As String = ""
    Public RazaoSocial As String = ""
    ''' <summary>
    ''' Code for the next row the user types in; DataGridView1_RowsAdded sets it and
    ''' DataGridView1_CellValidating reads it.
    ''' </summary>
    Public GIDSegmento As Integer

    Private Sub frmManutencaoSegmento_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CarregaGrid()
    End Sub
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        ' Fecha o formulário
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Clears and recreates both columns before filling the grid, so calling it again drops unsaved
    ''' edits and reloads from the database; each DataPropertyName binds its column to the field of
    ''' the same name in the data PopulaGridSegmentos supplies.
    ''' </summary>
    Private Sub CarregaGrid()

        ToolStrip1.Enabled = True
        DataGridView1.Enabled = True

        '****************************************************************************************************************************************************************************
        'limpa as colunas no grid
        '****************************************************************************************************************************************************************************
        DataGridView1.Columns.Clear()

        '****************************************************************************************************************************************************************************
        'Definição das Colunas
        '****************************************************************************************************************************************************************************
        DataGridView1.Columns.Add("IDSegmento", "Código Segmento")
        DataGridView1.Columns("IDSegmento").DataPropertyName = "IDSegmento"
        DataGridView1.Columns.Add("Segmento", "Segmento")
        DataGridView1.Columns("Segmento").DataPropertyName = "Segmento"


        Dim sql As New MatrizSegmentosDados(Diversos.ConnectionStringDB2)
        ' The grid is filled before the formatting below, which looks columns up by name; any rows
        ' added here also raise RowsAdded, which queries the database again.
        sql.PopulaGridSegmentos(DataGridView1)


        '****************************************************************************************************************************************************************************
        'Formatação das Colunas
        '****************************************************************************************************************************************************************************
        DataGridView1.Columns("IDSegmento").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("IDSegmento").Width = 100
        ' CStr(0) yields the format string "0", so codes display as whole numbers with no
        ' separators, e.g. 1234 rather than 1,234.
        DataGridView1.Columns("IDSegmento").DefaultCellStyle.Format = CStr(0)
        DataGridView1.Columns("IDSegmento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns("IDSegmento").ReadOnly = True

        DataGridView1.Columns("Segmento").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("Segmento").Width = 872
        DataGridView1.Columns("Segmento").DefaultCellStyle.Format = ""
        DataGridView1.Columns("Segmento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' Only the name is editable; the code is always set by the form, never typed.
        DataGridView1.Columns("Segmento").ReadOnly = False
        DataGridView1.Columns("Segmento").SortMode = DataGridViewColumnSortMode.NotSortable
        ' Empty name cells, including the blank new row, show "<digite>" as a prompt instead of
        ' nothing.
        DataGridView1.Columns("Segmento").DefaultCellStyle.NullValue = "<digite>"


        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        ' The blank row at the bottom is how new segments are entered; user deletion stays off so
        ' removing a row goes through ToolStripButton1, which also deletes it in the database.
        DataGridView1.AllowUserToAddRows = True
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.AllowUserToResizeRows = True

        Dim strecho As New DataGridViewCellStyle
        strecho.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = strecho

        DataGridView1.MultiSelect = False
        DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect

        DataGridView1.RowHeadersVisible = False

    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click

        Dim contaRegistros As Integer
        Dim sql As MatrizSegmentosDados
        Dim resp As Boolean
        Dim I As Integer

        ' Saving is refused while a cell is still being edited, because that value has not yet
        ' been validated or committed to the cell.
        If DataGridView1.IsCurrentCellInEditMode Then
            MsgBox("Ainda está em Modo de Edição a Informação: " & DataGridView1.CurrentCell.Value, MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        'Conta as linhas do grid que têm informações para salvar
        contaRegistros = 0
        ' A row counts only when its code is not DBNull and its name is not Nothing; the count
        ' only decides whether to save at all, since AtualizaSegmentos receives the whole grid.
        For I = 0 To DataGridView1.Rows.Count - 1
            If Not IsDBNull(DataGridView1.Rows(I).Cells("IDSegmento").Value) And Not DataGridView1.Rows(I).Cells("Segmento").Value Is Nothing Then
                contaRegistros += 1
            End If
        Next

        If contaRegistros = 0 Then
            MsgBox("Não Há Informações Para Salvar!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Salvar os Registros?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        sql = New MatrizSegmentosDados(Diversos.ConnectionStringDB2)
        ' On False the method stops before reloading, so the user's edits stay on screen for
        ' another attempt.
        resp = sql.AtualizaSegmentos(DataGridView1)

        If Not resp Then
            MsgBox("Atualização Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        Else
            MsgBox("Atualização Feita Com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
        End If

        ' Reloading after a successful save makes the grid show what is now stored.
        CarregaGrid()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        Dim LinhaGrid As DataGridViewRow = DataGridView1.CurrentRow

        ' The blank new row has no stored record, so it is never sent for deletion.
        If Not LinhaGrid.IsNewRow Then
            If MsgBox("Excluir Linha?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.Yes Then
                Dim sql As New MatrizSegmentosDados(Diversos.ConnectionStringDB2)
                ' The database delete runs before the grid row is removed, using the row's code
                ' converted to Integer.
                sql.DeletaSegemento(CInt(DataGridView1.Rows(LinhaGrid.Index).Cells("IDSegmento").Value))
                DataGridView1.Rows.Remove(LinhaGrid)
            End If
        End If
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        frmManutencaoSegmento_Load(sender, e)

    End Sub

    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DataGridView1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView1.CellValidating
        ' Only acts during an actual edit, so moving between cells without typing changes nothing.
        If Not DataGridView1.IsCurrentCellInEditMode Then
            Exit Sub
        End If

        'Cria o ID do Segmento
        If IsDBNull(DataGridView1.Rows(e.RowIndex).Cells("IDSegmento").Value) Or DataGridView1.Rows(e.RowIndex).Cells("IDSegmento").Value Is Nothing Then
            DataGridView1.Rows(e.RowIndex).Cells("IDSegmento").Value = GIDSegmento
        End If

        If DataGridView1.Columns(e.ColumnIndex).Name = "Segmento" Then
            ' Cancelling an empty name keeps focus in the cell until a name is entered.
            If String.IsNullOrEmpty(e.FormattedValue.ToString()) Then
                DataGridView1.Rows(e.RowIndex).ErrorText = "Segmento Inválido"
                e.Cancel = True

            Else
                ' A 500-character name passes; 501 characters are rejected.
                If e.FormattedValue.ToString().Length > 500 Then
                    DataGridView1.Rows(e.RowIndex).ErrorText = "Segmento Deve Ter No Máximo 500 Caracteres"
                    e.Cancel = True
                Else
                    ' Names are stored upper-cased, e.g. "varejo" becomes "VAREJO".
                    DataGridView1.Rows(e.RowIndex).Cells("Segmento").Value = e.FormattedValue.ToString.ToUpper
                End If
            End If
        End If

        ' On a rejection the message is shown and ErrorText cleared at once so it does not remain
        ' on the row; on success RefreshEdit reloads the editor from the cell, showing the
        ' upper-cased text.
        If DataGridView1.Rows(e.RowIndex).ErrorText.Trim.Length > 0 Then
            If e.Cancel Then
                MsgBox(DataGridView1.Rows(e.RowIndex).ErrorText, MsgBoxStyle.Information, "MENSAGEM")
                DataGridView1.Rows(e.RowIndex).ErrorText = [String].Empty
            End If
        Else
            DataGridView1.RefreshEdit()
        End If

    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Clears any error text left on the row once editing ends, whether the value was accepted
        ' or not.
        DataGridView1.Rows(e.RowIndex).ErrorText = [String].Empty
    End Sub

    Private Sub DataGridView1_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded

        Dim Seg As New MatrizSegmentosDados(Diversos.ConnectionStringDB2)
        ' Runs for every row the grid adds, loaded rows included, so the pending code is always
        ' the highest code in the database or the grid plus one; for example, a maximum of 41 gives 42.
        GIDSegmento = Seg.RetornaMaxIDSegmento() + 1
        For Each Linha As DataGridViewRow In DataGridView1.Rows
            Dim Codigo As Object = Linha.Cells("IDSegmento").Value
            ' Nothing and DBNull are skipped before CInt because rows without a code yet, such as
            ' the blank new row, have no value to compare.
            If Codigo IsNot Nothing AndAlso Not IsDBNull(Codigo) AndAlso CInt(Codigo) >= GIDSegmento Then
                GIDSegmento = CInt(Codigo) + 1
            End If
        Next

    End Sub
End Class
