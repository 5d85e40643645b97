' Windows form for one SAT device on one emission date. Its only working path is a button that
' opens the client monitor filtered by the serial number and date typed into this form. On load it
' labels the neighbouring days. Connection, reader and per-rate tax fields are held at class level
' for use alongside the form.
Imports System.Data.OleDb
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports System.Security.Cryptography

Public Class RaldaTorSATMapaRes
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Dim SQL As String = ""

    Public CaixaEntrada As String = ""
    Public ConnectionString As String = ""
    ''' <summary>
    ''' Stays "N" unless something outside this form assigns it.
    ''' </summary>
    Public RegimeEspecialICMS2 As String = "N"

    Dim DB As New OleDbConnection, cmd As New OleDbCommand
    Dim RS As OleDb.OleDbDataReader

    Dim NomeCaixaEntrada As String
    Dim DataMovimento As String
    Dim NSerie As String


    ''' <summary>
    ''' Each numbered base and ICMS pair is kept as text, so any arithmetic on them needs a
    ''' conversion first.
    ''' </summary>
    Public ValorBase7 As String
    Public ValorICMS7 As String
    Public ValorBase8 As String
    Public ValorICMS8 As String
    Public ValorBase3 As String
    Public ValorICMS3 As String
    Public ValorBase12 As String
    Public ValorICMS12 As String
    Public ValorBase18 As String
    Public ValorICMS18 As String
    Public ValorBase25 As String
    Public ValorICMS25 As String
    Public ValorBase11 As String
    Public ValorICMS11 As String
    Public AliquotaVariavel As String
    ''' <summary>
    ''' CDate throws on a text box that is not a date, before the dialog is ever shown.
    ''' </summary>
    Private Sub btnSATRecebido_Click(sender As System.Object, e As System.EventArgs) Handles btnSATRecebido.Click
        Dim frm As New TORROREXMonitorClienteSAT
        frm.Text = "RFDMonitor.NET Central - Visão Situacional das SAT's - " & frmMenu.m_ChildFormNumber & "   (" & NomeCaixaEntrada & ")"
        frm.Identificacao = CaixaEntrada
        frm.VisaoSit = True
        frm.NSerieSAT = txtNSerieSAT.Text
        frm.dataSAT = txtDataEmissao.Text
        frm.txtAte.Value = CDate(txtDataEmissao.Text)
        frm.ShowDialog()
    End Sub
    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Close()
        Dispose()
    End Sub

    ''' <summary>
    ''' AddDays crosses month edges, so an emission on the first of a month labels the previous
    ''' month's last day.
    ''' </summary>
    Private Sub RaldaTorMapaResSAT_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        lblUltAnt.Text = "Ult. em " & Format(CDate(txtDataEmissao.Text).AddDays(-1), "dd/MM") & vbNewLine & "Ou Últ. Disponível"
        lblPriPos.Text = "Prim em " & Format(CDate(txtDataEmissao.Text).AddDays(1), "dd/MM") & vbNewLine & "Ou Prim. Disponível"
        Dim I As Integer
        I = 0

    End Sub

    Private Sub FormataGrid()
    End Sub

End Class
