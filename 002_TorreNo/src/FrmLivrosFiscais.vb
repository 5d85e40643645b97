Imports System.Data.OleDb
Imports TORROREXFuncoes

''' <summary>
''' Classe Principal contendo todos os membros e atributos básicos necessários ao Formulário de Impressão de Folhas do Livro Fiscal.
''' </summary>
''' <remarks>Esta parte da Classe define os dados e atributos do Formulário</remarks>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLivrosFiscais
    Inherits LivrosFiscaisBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer created no container-owned components.
            ' When disposing is False the call comes from finalization, and managed objects must
            ' not be touched then.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form still frees its window handle and controls even
            ' when disposing the component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    ''' <summary>
    ''' A single reader field serves the whole form. A reader left open is not closed by assigning a
    ''' new one, so it must be closed before DB runs another command.
    ''' </summary>
    Dim RS As OleDbDataReader
    Dim SQL As String = ""
    Dim dtAdapter As New OleDbDataAdapter
    Dim Dataset As New DataSet
    ''' <summary>
    ''' Until assigned, these dates hold DateTime.MinValue (January 1 of year 1), not the current
    ''' date.
    ''' </summary>
    Dim DataMinima As DateTime

    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsUsuarioLogin As String = ""

    Public ConnectionStringDB As String = ""

    Public ConnectionStringSPED As String = ""
    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public ConnectionString As String = ""

    'Variaveis de Impressão

    Public CaixaEntradaSegmento As String = ""


    Public TelaOrigem As String = ""
    Public IncluirSTLivroFiscal As String = ""

    Dim Totalizado As Boolean


    Dim StatusCorrente As String = ""
    Dim StatusCorrenteFederal As String = ""

    ''' <summary>
    ''' Every control field above is Nothing until InitializeComponent runs. Any setup that touches
    ''' controls must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub


End Class
