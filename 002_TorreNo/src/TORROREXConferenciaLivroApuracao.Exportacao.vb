' Code-behind for a form that exports the grid in DataGridView1 to a spreadsheet through
' Funcoes.ExportToExcel. One button builds a one-row template by querying the database named by
' ConnectionStringSPED. The other button normalises the COD_PART column of whatever the grid holds
' and then exports it. Both handlers share the lazily created connection and command fields, and
' they reopen and close the connection per click. The competence picker keeps the public Ano and
' Mes strings in step with the chosen date.
Imports TORROREXFuncoes
Imports System.Data.OleDb

Partial Public Class TORROREXConferenciaLivroApuracao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the connection on first use and reuses that single instance afterwards, so later
    ''' clicks only reset its connection string.
    ''' </summary>
    Private ReadOnly Property DB As OleDbConnection
        Get
            If _DB Is Nothing Then _DB = New OleDbConnection
            Return _DB
        End Get
    End Property
    Private _DB As OleDbConnection
    Private cmd As New OleDbCommand
    Private SQL As String
    Public Ano, Mes As String
    Public ConnectionStringSPED As String


    Private Sub btnGerarTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGerarTemplate.Click

        Dim DS As New DataSet
        Dim DA As New OleDbDataAdapter
        DataGridView1.Columns.Clear()

        Try
            DB.ConnectionString = ConnectionStringSPED
            cmd.Connection = DB
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            ' The column values are fixed placeholders, not table data; TOP 1 caps the result at
            ' one row, and an empty buffer_C100 still yields the three columns with zero rows.
            SQL = "SELECT top 1 "
            SQL &= " COD_PART  = '00000000000000',"
            SQL &= " NUM_DOC   = 1234"
            SQL &= " ,CFOP      = '9999'"
            SQL &= " from buffer_C100 b with (NOLOCK)"
            cmd.CommandText = SQL
            DA.SelectCommand = cmd
            DA.Fill(DS, "Tabela")

            DataGridView1.DataSource = DS
            DataGridView1.DataMember = "Tabela"
            If DataGridView1.Columns.Count <> 0 Then
                FormataDataGridView(DataGridView1)
            End If

            ' Answering No exits inside the Try, so Finally still restores the cursor and closes
            ' the connection.
            If MsgBox("Dependendo do Numero de Linhas x Colunas Esta Operação Pode Levar Algum Tempo." & vbCrLf & vbCrLf & "Exportar Agora?", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
            Cursor = Cursors.WaitCursor : Application.DoEvents()
            Funcoes.ExportToExcel(DataGridView1, txtPathPlanilha.Text, True, False)
            Cursor = Cursors.Default

        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            Cursor = Cursors.Default
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

    Private Sub btnExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportar.Click
        Dim i, totalLinhas As Integer
        If DataGridView1.Rows.Count = 0 Then : MsgBox("Não Há Registros Listados/Selecionados Para Exportar", MsgBoxStyle.Information, "MENSAGEM") : Exit Sub : End If

        If MsgBox("Dependendo do Numero de Linhas x Colunas Esta Operação Pode Levar Algum Tempo." & vbCrLf & vbCrLf & "Exportar?", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        i = 0 : totalLinhas = DataGridView1.Rows.Count - 1

        While i <= totalLinhas
            ' Trims spaces and strips every leading apostrophe before adding one, so each code
            ' ends with exactly one: " ''0012 " becomes "'0012".
            DataGridView1.Rows(i).Cells("COD_PART").Value = "'" & DataGridView1.Rows(i).Cells("COD_PART").Value.ToString.Trim.TrimStart("'"c)
            i = i + 1
        End While

        Cursor = Cursors.WaitCursor : Application.DoEvents()
        Try
            Funcoes.ExportToExcel(DataGridView1, "", False, False)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub txtCompetencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompetencia.ValueChanged
        ' The integer parts convert implicitly to strings with no padding: month 3 gives Mes "3",
        ' not "03".
        Mes = txtCompetencia.Value.Month
        Ano = txtCompetencia.Value.Year
    End Sub


End Class
