Imports System.Data.OleDb

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form







    ' Variavel de controle para mapear os termos de selecionados ou nao selecionado dos botoes


    '' coMANDO 74 ou '' coMANDO 73 codigo de Ajuste da Apuração




    'Variaveis para controle de fluxo

    Private Sub frmImpMovDOC_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Ctrl+S selects every row of dtg. When the grid allows adding rows, Rows.Count includes
        ' the new-row placeholder, so that row is selected as well. On an empty grid the loop does
        ' nothing.
        If e.Control = True And e.KeyCode = Keys.S Then
            ' The upper bound is Count - 1 because the rows are zero-based. With 3 rows, i runs 0,
            ' 1, 2.
            For i As Integer = 0 To dtg.Rows.Count - 1
                dtg.Rows(i).Selected = True
            Next
        End If
    End Sub

    ''' <summary>
    ''' Only the SPED connection string is bound to DB here; the centralizer and MYGASGER strings
    ''' are just stored. The connection is not opened, so callers pay no database cost until a query
    ''' runs.
    ''' </summary>
    Public Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)

        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        CaixaEntrada = _CaixaEntrada

        ' DB is new and still closed at this point. OleDbConnection refuses a ConnectionString
        ' change while open, so any later switch must close it first.
        DB.ConnectionString = ConnectionStringSPED

        ' cmd shares DB instead of owning its own connection, so whatever DB points to is what
        ' every command run through cmd uses.
        cmd.Connection = DB
        ' Chamada necessária ao designer.
        InitializeComponent()

    End Sub

End Class
