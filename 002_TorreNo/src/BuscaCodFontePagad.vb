' Shows a fixed list of nine codes, each with a description, in a read-only grid and hands back
' the code of the row the user double-clicks. Load fills the grid through PreencheCodPagto before
' styling it, because the column lookups by name need the bound table's columns to exist. Once the
' form has closed, the caller reads the public Codigo field, which stays empty if the user leaves
' with the exit button.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb

Public Class BuscaCodFontePagad

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public CaixaEntrada As String = ""
    ''' <summary>
    ''' Result of the lookup: empty until a row is double-clicked, then that row's Codigo cell.
    ''' </summary>
    Public Codigo As String = ""

    Dim DB As New System.Data.OleDb.OleDbConnection
    Dim cmd As New System.Data.OleDb.OleDbCommand
    Dim objTran As System.Data.OleDb.OleDbTransaction
    Public DataSet As New DataSet
    Dim dtAdapter As New OleDbDataAdapter

    Dim RS As OleDb.OleDbDataReader
    Dim SQL As String

    ''' <summary>
    ''' Order matters: Columns("Codigo") and Columns("Descricao") exist only after PreencheCodPagto
    ''' binds the DataTable, so styling first would find no such columns.
    ''' </summary>
    Private Sub BuscaCodPagto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        PreencheCodPagto()

        'PARA ALTERAR O ESTILO DAS COLUNAS
        DataGridView1.DefaultCellStyle.NullValue = ""
        ' With wrapping off, long descriptions stay on one line, and the Fill mode set below lets
        ' Descricao take the width left over after the code column.
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.[False]

        Me.DataGridView1.Columns("Codigo").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.DataGridView1.Columns("Codigo").HeaderText = "Código"

        Me.DataGridView1.Columns("Descricao").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridView1.Columns("Descricao").HeaderText = "Descrição"

        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = True
        Me.DataGridView1.AllowUserToResizeRows = False
        Dim TabOrdemServico As New DataGridViewCellStyle
        TabOrdemServico.BackColor = Color.FromArgb(216, 228, 248)
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = TabOrdemServico
        ' Single, full-row, read-only selection means SelectedRows(0) in the double-click handler
        ' is one whole row.
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.RowHeadersVisible = False

    End Sub

    ''' <summary>
    ''' Builds the table in memory and reads no database; Columns.Add with only a name gives String
    ''' columns, whose names must match those used in Load and the double-click handler.
    ''' </summary>
    Public Sub PreencheCodPagto()

        Try
            Dim Dt As New DataTable

            Dt.Columns.Add("Codigo")
            Dt.Columns.Add("Descricao")

            ' Codes are stored as strings, so "500" is returned exactly as written.
            Dt.Rows.Add("500", "A fonte pagadora é matriz da beneficiária no exterior.")
            Dt.Rows.Add("510", "A fonte pagadora é filial, sucursal ou agência de beneficiária no exterior.")
            Dt.Rows.Add("520", "A fonte pagadora é controlada ou coligada da beneficiária no exterior, na forma do §§ 1° e 2° do art. 243 da Lei n° 6.404, de 15 de dezembro de 1976.")
            Dt.Rows.Add("530", "A fonte pagadora é controladora ou coligada da beneficiária no exterior, na forma dos §§ 1° e 2° do art. 243 da Lei n° 6.404, de 1976.")
            Dt.Rows.Add("540", "A fonte pagadora e a beneficiária no exterior estão sob controle societário ou administrativo comum ou quando pelo menos 10% do capital de cada uma, pertencer a uma mesma pessoa física ou jurídica.")
            Dt.Rows.Add("550", "A fonte pagadora e a beneficiária no exterior têm participação societária no capital de uma terceira pessoa jurídica, cuja soma as caracterize como controladoras ou coligadas na forma dos §§ 1° e 2° do art. 243 da Lei n° 6.404, de 1976.")
            Dt.Rows.Add("560", "A fonte pagadora ou a beneficiária no exterior mantenha contrato de exclusividade como agente, como distribuidor ou como concessionário nas operações com bens, serviços e direitos.")
            Dt.Rows.Add("570", "A fonte pagadora e a beneficiária mantêm acordo de atuação conjunta.")
            Dt.Rows.Add("900", "Não há relação entre a fonte pagadora e a beneficiária no exterior.")

            DataGridView1.DataSource = Dt

        Catch ex As Exception
            ' Any failure is rethrown as a plain Exception whose text prefixes the original
            ' message.
            Throw New Exception("Mensagem: " & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Leaving this way does not touch Codigo, so the caller still sees its previous value.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If DataGridView1.SelectedRows.Count > 0 Then
            ' Value is an Object that is converted implicitly to String.
            Codigo = DataGridView1.SelectedRows(0).Cells("Codigo").Value
            Me.Close()
            Me.Dispose()
        End If
    End Sub

End Class
