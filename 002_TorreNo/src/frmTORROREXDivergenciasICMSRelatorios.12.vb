Imports System.Data
Imports System.Data.Sql
Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Security.Cryptography
Imports Validações


Partial Public Class frmTORROREXDivergenciasICMSRelatorios
    Inherits System.Windows.Forms.Form

    Public Function GerarMapaContabilRJ() As Boolean

        Dim raiz As String = ""
        Dim DirStr As String = ""
        Dim SQL As String = ""

        Try

            ' DoEvents lets the wait cursor paint before the query blocks the UI thread. Returning
            ' to the default cursor repeats this.
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()

            ' OleDbConnection only accepts a new ConnectionString while closed, so an open
            ' connection from an earlier run is closed first.
            If DB.State = ConnectionState.Open Then DB.Close()

            DB.ConnectionString = Me.ConnectionStringSPED

            cmd.Connection = DB

            If DB.State = ConnectionState.Closed Then DB.Open()

            ' The command object is reused between runs, so old parameters are removed before the
            ' single new one is added.
            cmd.Parameters.Clear()

            SQL = "EXEC PrSPEDIntFiscal "
            ' OLE DB binds "?" markers by position, not by name. This marker takes the first and
            ' only parameter in the collection.
            SQL &= "@CaixaEntrada=?,"
            ' When CaixaEntrada is Nothing, an empty string is sent instead.
            cmd.Parameters.AddWithValue("@CaixaEntrada", If(Me.CaixaEntrada, ""))
            SQL &= "@Ano=" & Funcoes.aspas(Me.dtpCompetencia.Value.Year) & ","
            ' The month always goes as two digits, for example 3 becomes "03". The year is sent
            ' without padding.
            SQL &= "@Mes=" & Funcoes.aspas(Format(Val(Me.dtpCompetencia.Value.Month), "00")) & ","
            SQL &= "@Sistema='E'"
            SQL &= ", @SPED = 'N'"

            ' The UI thread stays blocked for as long as the procedure runs.
            cmd.CommandTimeout = 0 'sem limite de tempo
            cmd.CommandText = SQL

            Dim ds As New DataSet
            ds.Tables.Clear()
            Dim da As New OleDbDataAdapter
            dtAdapter.SelectCommand = cmd
            ' The connection is already open here, so Fill leaves it open. The Finally block
            ' closes it.
            dtAdapter.Fill(ds, "Tabela")

            ' The grid is bound before the empty check, so a month with no rows clears whatever
            ' the grid showed before.
            Me.dtg.DataSource = ds
            ' This must match the table name passed to Fill.
            Me.dtg.DataMember = "Tabela"

            If ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Nenhum movimento encontrado na competência selecionada!", MsgBoxStyle.Critical, "MENSAGEM")

                Me.Cursor = Cursors.Default
                Application.DoEvents()

                ' Finally still runs on this early exit, so the connection is closed.
                Exit Function
            End If

            ' Formatting needs every column it names to exist in the result. If one is missing,
            ' the error is caught below and shown as a message.
            Me.FormataDataGridMapaResumoRj()

            Me.Cursor = Cursors.Default
            Application.DoEvents()

        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Function


    ''' <summary>
    ''' Hides every column returned by the procedure, then shows only the listed ones in a fixed
    ''' order. Any other column stays hidden.
    ''' </summary>
    Private Sub FormataDataGridMapaResumoRj()

        Dim Cont As Integer = 0

        For Cont = 0 To Me.dtg.Columns.Count - 1
            Me.dtg.Columns(Cont).Visible = False
        Next

        With Me.dtg

            'data
            .Columns("DT_DOC").HeaderText = "Data"
            .Columns("DT_DOC").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("DT_DOC").Visible = True
            ' Display indexes are set in ascending order from 0 to 22. Setting one shifts the
            ' others, so keep the sequence unbroken when adding a column.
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

            .Columns("tDebitado_RJ").HeaderText = "Imposto Debitado"
            .Columns("tDebitado_RJ").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("tDebitado_RJ").Visible = True
            .Columns("tDebitado_RJ").DisplayIndex = 22

        End With

        ' Auto-size runs only after headers and visibility are set, so widths fit the final header
        ' text. DisplayedCells measures only the rows currently on screen.
        For Cont = 0 To Me.dtg.Columns.Count - 1
            If Me.dtg.Columns(Cont).Visible = True Then Me.dtg.Columns(Cont).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        Next

    End Sub

End Class
