' Holds the designer-managed fields of a class derived from LivrosFiscaisBase: two menu items,
' OleDb connection, command, reader, transaction and adapter instances, and public string settings
' that callers assign from outside. The constructor builds the designer components, and Dispose
' releases them before the base class.
Imports TORROREXFuncoes
Imports System.Data.OleDb
Imports TORROREXFuncoes.NumericFormat

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TORROREXGadgetLivrosFiscais
    Inherits LivrosFiscaisBase

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnApuracaoIPI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnApuracaoICMS As System.Windows.Forms.ToolStripMenuItem

    Dim strSelectSQL As String = ""
    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim RS As OleDbDataReader
    Dim SQL As String = ""

    Dim objTran As OleDbTransaction

    Public ConnectionStringMYGASGER As String = ""
    Public ConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsUsuarioLogin As String = ""


    Public Cod_MunCaixaEntrada As String = ""

    ''' <summary>
    ''' The flag-style settings default to "N", while the other string settings start empty.
    ''' </summary>
    Public MySettingsEstaServidorHistorico As String = "N"
    Public MySettingsExercicioEscolhido As String = ""
    Public IncluirSTLivroFiscal As String = "N"




    'Armazenará os dados da linha do Registro 9999


    Dim DS As New DataSet
    Dim DA As New OleDbDataAdapter


    ''' <summary>
    ''' InitializeComponent runs here so the designer components exist before the new instance is
    ''' returned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base class is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub


End Class
