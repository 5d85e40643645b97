''' <summary>
''' Form whose load handler sets up the grid Dtg as a read-only, row-selecting list with alternating
''' light-blue rows and centred cells; the exit button closes the form.
''' </summary>
Public Class frmReparticaoTributos

    Private Sub frmConsultaDeAnexos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oC As New ConsultaDeAnexos
        FormatDatagrid()
    End Sub
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub FormatDatagrid()
        Dim oCellStyle As DataGridViewCellStyle
        'SCROll TOTAL
        Dtg.ScrollBars = ScrollBars.Both
        ' Wrapped cell text needs taller rows, but users cannot resize rows themselves.
        Me.Dtg.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        'COR DAS COLUNAS ALTERNADAS
        Me.Dtg.AllowUserToAddRows = False
        Me.Dtg.AllowUserToDeleteRows = False
        Me.Dtg.AllowUserToResizeColumns = True
        Me.Dtg.AllowUserToResizeRows = False
        oCellStyle = New DataGridViewCellStyle
        oCellStyle.BackColor = Color.FromArgb(216, 228, 248)
        Dtg.AlternatingRowsDefaultCellStyle = oCellStyle
        Me.Dtg.MultiSelect = True
        Me.Dtg.ReadOnly = True

        Me.Dtg.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.Dtg.RowHeadersVisible = False

        ' Only columns that already exist when the form loads get these settings; if there are
        ' none, the loop does nothing.
        For i As Integer = 0 To Dtg.ColumnCount - 1
            ' Clicking a header never sorts by itself; code must sort the rows.
            Me.Dtg.Columns(i).SortMode = DataGridViewColumnSortMode.Programmatic
            ' Widths fit only the rows currently visible.
            Me.Dtg.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Me.Dtg.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Me.Dtg.Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next

    End Sub
End Class
