' Declares the database and grid fields of a Windows form, builds its designer components when it
' is constructed, and releases them when it is disposed.
Imports System.Data.OleDb
Imports System.Windows.Forms.DataGridView
Imports TORROREXFuncoes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EFDMatrizCenarios
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' The connection and command are created with the form, and no connection string is set here.
    ''' </summary>
    Dim DB As OleDb.OleDbConnection = New OleDb.OleDbConnection
    Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
    Dim RS As OleDb.OleDbDataReader
    Dim SQL As String = ""
    Dim Acao As String = ""
    Dim i As Integer
    Dim MensagemErro As String
    Private DataSet As New DataSet
    Private dtAdapter As New OleDbDataAdapter
    Private dgvComboColumn As DataGridViewComboBoxColumn

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block disposes the base form even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose call, and only when the
            ' container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
