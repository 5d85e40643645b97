' The designer-side half of a Windows form, holding its controls, a helper object, an OLE DB
' connection and command pair, and the disposal of designer components.
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSolicitacao3
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grpRecadinho As System.Windows.Forms.GroupBox
    Friend WithEvents txtRecadinho As System.Windows.Forms.TextBox
    Friend WithEvents txtInteliNCM As System.Windows.Forms.TextBox
    Friend WithEvents chkOcultarIATEC As System.Windows.Forms.CheckBox
    Friend WithEvents chkClientesDesativados As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As ToolTip

    Dim Funcoes As TORROREXFuncoes.TORROREXMonitorFuncoes = New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' The connection and command are created with each form instance, with no connection string or
    ''' command text set at that point.
    ''' </summary>
    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    ''' <summary>
    ''' Starts False for every new form instance.
    ''' </summary>
    Dim CopiandoInformacaoAutorizada As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Skips disposal when the components container was never created, and only releases it
            ' on explicit disposal, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is disposed even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
