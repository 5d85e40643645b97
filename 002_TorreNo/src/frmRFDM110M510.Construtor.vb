' Holds a Windows Forms form's public string and flag settings, each starting empty or False, plus
' a shared helper instance; the constructor builds the controls and Dispose releases them before
' the base form.
Imports System
Imports System.Math
Imports System.Drawing.Color
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.SqlClient
Imports RaldaTor
Imports TORROREXFuncoes.Funcoes
Partial Public Class frmRFDM110M510
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Each form instance creates its own helper object.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    Public Ano As String = ""
    Public Mes As String = ""
    Public CaixaEntradaMatriz As String = ""
    Public CaixaEntrada As String = ""
    Public HouveRegSalvo As Boolean = False
    Public OperacaoProibida As Boolean = False
    Public NomeDatabaseSPED As String = ""
    Public IPServidorSPED As String = ""
    Public GrupoCaixasEntradas As String = ""
    Public COD_CRED As String = ""
    Public AliqPIS As String = ""
    Public AliqCOFINS As String = ""
    Public IND_CRED_ORI As String = ""


    Dim ListaCaixasEntradasGeral As String = ""
    Public TSPED As String = ""
    Dim Acao As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call, and only when the
            ' container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base cleanup still runs if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer

End Class
