Imports TORROREXFuncoes
Imports System.Data.OleDb

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Imports System.Windows.Forms.DataVisualization.Charting


Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form






    Private Sub MnuFiltrosSATs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrosSATs.Click
        lstFiltrosSATs.Visible = True
    End Sub

    Public Sub PopulaMnuDDNserieSAT(ByRef lstFiltrosSATs As ListBox, ByVal CaixaEntrada As String, ByVal IncluirOpcaoTodos As Boolean)
        Dim CommandDB As OleDbCommand
        Dim consulta As String

        If IncluirOpcaoTodos = True Then
            lstFiltrosSATs.Items.Add("Todos")
            lstFiltrosSATs.SetSelected(0, True)
        End If
        Dim ConnectionDB As OleDbConnection = New OleDbConnection
        CommandDB = New OleDbCommand
        Dim Adaptador As OleDbDataAdapter = New OleDbDataAdapter
        Try
            ConnectionDB.ConnectionString = Diversos.ConnectionStringDB
            CommandDB.Connection = ConnectionDB
            If ConnectionDB.State = ConnectionState.Closed Then
                ConnectionDB.Open()
            End If
            consulta = "select distinct nserieSAT"
            consulta = consulta & " from TORROREXCaixaEntradaEquipamentoSAT  with (nolock) "
            ' OleDb binds parameters by position, so this ? takes the single parameter added below
            ' whatever its name.
            consulta = consulta & " where CaixaEntrada = ?"
            consulta = consulta & " order by nserieSAT"
            CommandDB.CommandText = consulta
            ' A Nothing CaixaEntrada is sent as an empty string.
            CommandDB.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
            RS = CommandDB.ExecuteReader()
            Do While RS.Read
                ' Values are trimmed, so padded serial numbers appear without surrounding spaces.
                lstFiltrosSATs.Items.Add(RS("nserieSAT").ToString.Trim)
            Loop
            RS.Close()
            Exit Sub

        Catch oledb As OleDbException
            MsgBox("Aviso do Banco de Dados: " & oledb.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Catch ex As Exception
            MsgBox("Mensagem do Processamento: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            ' This runs on every exit, including Exit Sub, so the connection is closed whether or
            ' not the query succeeded.
            If ConnectionDB.State = ConnectionState.Open Then
                ConnectionDB.Close()
            End If
        End Try
    End Sub



End Class
