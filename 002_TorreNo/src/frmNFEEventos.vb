' A Windows form holding one OleDb connection, command, reader and SQL string as fields, plus
' public connection-string and mailbox strings that all start empty. Its constructor builds the
' designer controls, and Dispose releases them.
Imports TORROREXFuncoes

Imports System.Drawing.Printing

Imports System.Drawing.Drawing2D



Imports System.ComponentModel




Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNFEEventos
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running in Finally means the base form is disposed even when disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Conexão com o Banco de Dados"

    Private Funcoes As New TORROREXMonitorFuncoes

    ''' <summary>
    ''' The connection is created without a connection string, so one must be assigned before it is
    ''' opened.
    ''' </summary>
    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim RS As OleDbDataReader
    Dim SQL As String = ""

    Public CaixaEntrada As String = ""
    Public ConnectionStringSPED As String = ""
    Public CaixaEntradaNome As String = ""


    Dim COD_MOD As String = ""
    Dim IND_OPER As String = ""
    Public UF As String = ""


    ''' <summary>
    ''' The first four flags start as "ON" and the fifth as "OFF".
    ''' </summary>
    Dim Controle_UM As String = "ON"
    Dim Controle_DOIS As String = "ON"
    Dim Controle_TRES As String = "ON"
    Dim Controle_QUATRO As String = "ON"
    Dim Controle_CINCO As String = "OFF"

    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public TSPED As String = ""
#End Region

    ''' <summary>
    ''' InitializeComponent must run here so the designer controls exist before any other member
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
