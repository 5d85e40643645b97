Imports System
Imports System.IO.IsolatedStorage
Imports System.ComponentModel
Imports System.Data.SqlClient

Imports System.Security.Cryptography

Imports System.Net.Mail

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDarfPisCofins
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Public String fields with no initializer start as Nothing, so code reading them should
    ''' assign them first.
    ''' </summary>
    Public CaixaEntradaNome As String
    Public CaixaEntradaFone As String
    ''' <summary>
    ''' Holds any text, since nothing here checks length or format when it is set.
    ''' </summary>
    Public CaixaEntradaUF As String
    Public CaixaEntradaCodigoCidade As String

End Class
