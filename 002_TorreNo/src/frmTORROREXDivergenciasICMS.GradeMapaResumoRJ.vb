' Shows a fixed set of the grid's columns as a daily summary sheet, with each one given a caption,
' a centred header and a set position, and hides every other column. The method first hides every
' column of dtg. It then makes 23 columns visible by name and sets their order from 0 to 22. Last,
' it sizes the visible columns to fit their content. It looks columns up by name, so it only works
' once dtg already holds columns with every one of those names, which normally means after the
' data has been bound.
Imports System.Data
Imports System.Data.Sql
Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Security.Cryptography
Imports Validações


Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Lays out the grid in three passes: hide all, reveal and order the chosen columns, then
    ''' autosize. If any of the names used below is missing from dtg.Columns, the name indexer
    ''' returns Nothing and the first property set on it throws, leaving the grid partly formatted.
    ''' </summary>
    Private Sub FormataDataGridMapaResumoRj()

        Dim Cont As Integer = 0

        ' Hiding everything first means any column the data source brings in that is not named
        ' below stays out of view. Without this pass, those extra columns would show up among the
        ' ordered ones.
        For Cont = 0 To Me.dtg.Columns.Count - 1
            Me.dtg.Columns(Cont).Visible = False
        Next

        ' The DisplayIndex values below run from 0 to 22 with no gaps, in the order of the blocks.
        ' DisplayIndex changes only the on-screen order, not a column's position in Columns. So
        ' the index loops in this method still walk the columns in their original collection
        ' order.
        With Me.dtg

            'data
            .Columns("DT_DOC").HeaderText = "Data"
            ' This alignment is set on the header cell only. Data cells in the column keep their
            ' own default style, so values are not centred by this line.
            .Columns("DT_DOC").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("DT_DOC").Visible = True
            .Columns("DT_DOC").DisplayIndex = 0

            'Codigo Fabricação ECF
            .Columns("ECF_FAB").HeaderText = "Codigo Fabricação"
            .Columns("ECF_FAB").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("ECF_FAB").Visible = True
            .Columns("ECF_FAB").DisplayIndex = 1

            'CRZ
            .Columns("CRZ").HeaderText = "Doc.Fiscal(CRZ)"
            .Columns("CRZ").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("CRZ").Visible = True
            .Columns("CRZ").DisplayIndex = 2

            'Grande total
            .Columns("GTFinalDia").HeaderText = "Grande Total"
            .Columns("GTFinalDia").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("GTFinalDia").Visible = True
            .Columns("GTFinalDia").DisplayIndex = 3

            'COO INICIAL
            .Columns("COOCuponsPrimeiro").HeaderText = "COO Inicial"
            .Columns("COOCuponsPrimeiro").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("COOCuponsPrimeiro").Visible = True
            .Columns("COOCuponsPrimeiro").DisplayIndex = 4

            'COO FINAL
            .Columns("COOCuponsUltimo").HeaderText = "COO Final"
            .Columns("COOCuponsUltimo").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("COOCuponsUltimo").Visible = True
            .Columns("COOCuponsUltimo").DisplayIndex = 5

            'TOTAL MOVIMENTO DIARIO
            .Columns("tDia").HeaderText = "Movimento do Dia"
            .Columns("tDia").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("tDia").Visible = True
            .Columns("tDia").DisplayIndex = 6

            'VALORES CANCELADOS E DESCONTOS
            .Columns("tCAN").HeaderText = "Cancelado e Desconto"
            .Columns("tCAN").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("tCAN").Visible = True
            .Columns("tCAN").DisplayIndex = 7

            'Valor Contabil
            .Columns("tContabil").HeaderText = "Valor Contábil"
            .Columns("tContabil").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("tContabil").Visible = True
            .Columns("tContabil").DisplayIndex = 8

            .Columns("tCombustF1").HeaderText = "Substituição Tributária"
            .Columns("tCombustF1").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("tCombustF1").Visible = True
            .Columns("tCombustF1").DisplayIndex = 9

            ' The rate captions are written with a leading apostrophe, for example "'8%". The grid
            ' shows the caption text exactly as assigned.
            .Columns("t08").HeaderText = "'8%"
            .Columns("t08").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("t08").Visible = True
            .Columns("t08").DisplayIndex = 10

            .Columns("t9").HeaderText = "'9%"
            .Columns("t9").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("t9").Visible = True
            .Columns("t9").DisplayIndex = 11

            .Columns("t12").HeaderText = "'12%"
            .Columns("t12").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("t12").Visible = True
            .Columns("t12").DisplayIndex = 12

            .Columns("t13").HeaderText = "'13%"
            .Columns("t13").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("t13").Visible = True
            .Columns("t13").DisplayIndex = 13

            .Columns("t14").HeaderText = "'14%"
            .Columns("t14").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("t14").Visible = True
            .Columns("t14").DisplayIndex = 14

            .Columns("t19").HeaderText = "'19%"
            .Columns("t19").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("t19").Visible = True
            .Columns("t19").DisplayIndex = 15

            .Columns("t20").HeaderText = "'20%"
            .Columns("t20").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("t20").Visible = True
            .Columns("t20").DisplayIndex = 16

            .Columns("t26").HeaderText = "'26%"
            .Columns("t26").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("t26").Visible = True
            .Columns("t26").DisplayIndex = 17

            .Columns("t27").HeaderText = "'27%"
            .Columns("t27").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("t27").Visible = True
            .Columns("t27").DisplayIndex = 18

            'Isento
            .Columns("tISENTO").HeaderText = "Isento"
            .Columns("tISENTO").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("tISENTO").Visible = True
            .Columns("tISENTO").DisplayIndex = 19

            'Nao tributados
            .Columns("tNTrib").HeaderText = "NTrib"
            .Columns("tNTrib").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("tNTrib").Visible = True
            .Columns("tNTrib").DisplayIndex = 20

            ' ISSQN
            .Columns("tISS").HeaderText = "ISS"
            .Columns("tISS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("tISS").Visible = True
            .Columns("tISS").DisplayIndex = 21

            ' This is the last column shown, at display position 22. That makes 23 visible columns
            ' in all. A new column added after it should take DisplayIndex 23.
            .Columns("tDebitado_RJ").HeaderText = "Imposto Debitado"
            .Columns("tDebitado_RJ").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("tDebitado_RJ").Visible = True
            .Columns("tDebitado_RJ").DisplayIndex = 22

        End With

        ' This pass runs after the With block so that it touches only the 23 columns made visible
        ' above. Hidden columns keep whatever AutoSizeMode they already had. DisplayedCells sizes
        ' each column from its header and from the rows currently on screen, not from every row.
        ' As a result, a column's width can change when the user scrolls to rows with longer
        ' values.
        For Cont = 0 To Me.dtg.Columns.Count - 1
            If Me.dtg.Columns(Cont).Visible = True Then Me.dtg.Columns(Cont).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        Next

    End Sub

End Class
