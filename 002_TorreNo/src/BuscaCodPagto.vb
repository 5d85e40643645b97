' Reads payment classification rows from the REINFCodPagamentos table over an OLE DB connection
' and shows them in a read-only grid. It returns the chosen row through the public Codigo and
' Descricao fields. The caller must set ConnectionStringCENTRALIZADOR before the form loads,
' because Load runs the query first. Load then styles columns that exist only once the result is
' bound. A double-click fills both fields and closes the form, while the exit button closes it and
' leaves them unchanged.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb

Public Class BuscaCodPagto

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public CaixaEntrada As String = ""
    Public Codigo As String = ""
    ''' <summary>
    ''' Filled from the ClassRendimento column, not from the grid's Descricao column.
    ''' </summary>
    Public Descricao As String = ""

    Dim DB As New System.Data.OleDb.OleDbConnection
    Dim cmd As New System.Data.OleDb.OleDbCommand
    Dim objTran As System.Data.OleDb.OleDbTransaction
    Public DataSet As New DataSet
    Dim dtAdapter As New OleDbDataAdapter

    Dim RS As OleDb.OleDbDataReader
    Dim SQL As String

    Private Sub BuscaCodPagto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        PreencheCodPagto()

        'PARA ALTERAR O ESTILO DAS COLUNAS
        DataGridView1.DefaultCellStyle.NullValue = ""
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.[False]

        Me.DataGridView1.Columns("ClassRendimento").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.DataGridView1.Columns("ClassRendimento").HeaderText = "Classificação do Rendimento"

        Me.DataGridView1.Columns("CodRendimento").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.DataGridView1.Columns("CodRendimento").HeaderText = "Código"

        Me.DataGridView1.Columns("Descricao").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridView1.Columns("Descricao").HeaderText = "Descrição"

        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = True
        Me.DataGridView1.AllowUserToResizeRows = False
        Dim TabOrdemServico As New DataGridViewCellStyle
        TabOrdemServico.BackColor = Color.FromArgb(216, 228, 248)
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = TabOrdemServico
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.RowHeadersVisible = False

    End Sub

    ''' <summary>
    ''' Opens the shared connection only when it is closed, and the Finally block closes it again,
    ''' so each call holds it just for this query.
    ''' </summary>
    Public Sub PreencheCodPagto()

        Try
            DB.ConnectionString = ConnectionStringCENTRALIZADOR
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            cmd.Connection = DB

            ' The selected column names become the grid's column names, which Load and the
            ' double-click handler look up literally.
            SQL = "select ClassRendimento, CodRendimento, Descricao from REINFCodPagamentos"

            cmd.CommandText = SQL

            Dim DS As New DataSet
            Dim DA As New OleDbDataAdapter
            DA.SelectCommand = cmd
            ' The result table is named "CodPagto". If the query returns no rows, the grid is
            ' empty and a double-click finds no selected row, so nothing is returned.
            DA.Fill(DS, "CodPagto")
            DataGridView1.DataSource = DS.Tables("CodPagto")

        Catch oExcept As OleDb.OleDbException

            ' Database errors get their own prefix to tell them apart from other failures, which
            ' are handled by the next Catch.
            Throw New Exception("Mensagem do Banco de Dados: " & oExcept.Message)

        Catch ex As Exception
            Throw New Exception("Mensagem: " & ex.Message)

        Finally

            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If DataGridView1.SelectedRows.Count > 0 Then
            ' Both cell values are Objects converted implicitly to String.
            Codigo = DataGridView1.SelectedRows(0).Cells("CodRendimento").Value
            Descricao = DataGridView1.SelectedRows(0).Cells("ClassRendimento").Value
            Me.Close()
            Me.Dispose()
        End If
    End Sub
End Class
