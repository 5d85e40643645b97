Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Web
Imports TORROREXFuncoes
Imports RaldaTor.frmMenu
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMenu

    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripSeparator19 As ToolStripSeparator


#Region "Declarações Internas"

    'Propriedades de Monitor Inativo

#End Region


#Region "Modulo Loader"

    'Existe caixa de entrada bloqueada?


#End Region

    ''' <summary>
    ''' This defaults to 0 until assigned. VB integer arithmetic is checked by default, so going
    ''' past Integer.MaxValue throws OverflowException rather than wrapping.
    ''' </summary>
    Public m_ChildFormNumber As Integer
    ''' <summary>
    ''' Declare binds to the user32 export only when it is first called, so a missing entry point
    ''' surfaces as an exception at that call, not when the form loads. Being Public, any caller can
    ''' reach it through the form.
    ''' </summary>
    Public Declare Function OpenIcon Lib "user32" (ByVal hwnd As IntPtr) As Integer


End Class
