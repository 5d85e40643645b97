' Releases the form's designer-held components on disposal, and declares a menu item with event
' wiring plus two form-level fields that every part of the partial class can use.
#Region "Imports..."
Imports RaldaTor
Imports TorreNo.RFDMonitorFuncoesX
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports System.Data.OleDb
Imports System.Object
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports TORROREXFuncoes
Imports System.Math
Imports System.Diagnostics
Imports System.ComponentModel
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic
Imports System.Data
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports ValdaNo
#End Region
Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only when disposing is True, so the finalizer path leaves
            ' managed objects alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form still disposes if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer

    Friend WithEvents btn_FECP As System.Windows.Forms.ToolStripMenuItem

    Dim RS As OleDbDataReader
    ''' <summary>
    ''' Holds the Date type's default value until assigned.
    ''' </summary>
    Dim DataMinima As Date


End Class
