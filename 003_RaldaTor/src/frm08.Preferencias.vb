' Saves the last chosen model, movement type and format combo box texts into user settings when
' the form closes, so they persist to later runs.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports System.Security.Permissions

Partial Public Class frm08

    Inherits System.Windows.Forms.Form

    ' Declarando variáveis da classe - Companhia
    Public Shared Funcao As String = ""
    Public Shared NomeResponsavel As String = ""
    ''' <summary>
    ''' Shared by every frm08 instance; New Integer starts it at 0.
    ''' </summary>
    Public Shared Numeracao As New Integer

    Private Sub frm08_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        My.Settings.Tela08UltimoTipoDoArquivo = Me.cmbModelo.Text
        My.Settings.Tela08UltimoTipoMovimento = Me.cmbTipoMovimento.Text
        My.Settings.Tela08UltimoFormato = Me.cmbSistema.Text
        ' Without Save, the values assigned above would be kept only in memory for this run.
        My.Settings.Save()

    End Sub

End Class
