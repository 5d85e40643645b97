Imports System.Data
Imports System.Data.OleDb
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports RalvaNia.TORROREXMonitorClient
Imports System.Drawing.Printing
Partial Public Class frmTORROREXMalote
    Inherits System.Windows.Forms.Form

    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Private DataSet As New DataSet
    Private DB As New OleDbConnection
    Private cmd As New OleDbCommand()
    ''' <summary>
    ''' The public settings start as "" rather than Nothing. The caller can set only the ones it
    ''' needs, and string comparisons still work on the rest.
    ''' </summary>
    Public Centralizador As String = "" 'Iremos guardar o tipo de Centralizador
    Public CaixaEntrada As String = "" 'Iremos guardar o nome da caixa de entrada
    Public NomeCaixaEntrada As String = ""
    Public MySettingsConnectionStringDB2 As String = "" 'Caminho absoluto do arquivo de Banco de dados MDB
    Public MySettingsConnectionStringDB As String = "" 'Caminho absoluto do arquivo de Banco de dados MDB
    Public MySettingsUsuarioLogin As String = "" 'Iremos guardar o Login e senha
    Public MySettingsEstaServidorHistorico As String = "" 'EFD Historico NF-e CTe XML
    Public TipoClienteGestaoEmalote As String = "" '0 = Cliente dono POJETO ORIGINAL 
    'exibirá somente as CAIXAS CADASTRADAS que
    '   que pertence ao cliente conectado.
    'qualquer OUTRO TIPO exibira todas as caixas CADASTRADAS
    Public PerfilUsuario As String = "" 'Esta guardando o tipo de perfil do usuario
    Public TSPED As String = "" 'Iremos utilizar essa variavel global para gravar se é sped ou não
    ' 1 quando sped

    'Esta informação é utilizada po este sistema
    Public Atalho As String = ""



    '/////////////////////////
    Private SalvarNFEE As Boolean = False
    ''' <summary>
    ''' Every save flag starts False on each new form, so each document type stays off until code
    ''' sets its flag.
    ''' </summary>
    Private SalvarCTEE As Boolean = False
    Private SalvarDOC As Boolean = False
    Private SalvarNFSE As Boolean = False
    Private SalvarNFES As Boolean = False
    Private SalvarCTES As Boolean = False
    Private SalvarSAT As Boolean = False
    Private SalvarECF As Boolean = False
    Private SalvarNFC As Boolean = False
    Private SalvarNFSS As Boolean = False
    Private SalvarLMC As Boolean = False
    Private SalvarCDC As Boolean = False
    Private SalvarINV As Boolean = False
    Private SalvarNF3eE As Boolean = False
    Private SalvarNF3eS As Boolean = False
    Private SalvarNFComE As Boolean = False
    Private SalvarNFComS As Boolean = False
    Private SalvarCAT As Boolean = False
    Private SalvarPRD As Boolean = False
    Private SalvarUSU As Boolean = False
    Private SalvarMFST As Boolean = False
    Private SalvarRPRD As Boolean = False
    Private SalvarSPK As Boolean = False
    Private SalvarEMLT As Boolean = False
    Private SalvarGCD As Boolean = False
    Private SalvarINTC As Boolean = False
    Private SalvarPGSN As Boolean = False
    Private SalvarDASN As Boolean = False
    Private SalvarEFDC As Boolean = False
    Private SalvarEFDI As Boolean = False
    Private SalvarLRPS As Boolean = False
    Private SalvarCIAP As Boolean = False
    Private SalvarBLCP As Boolean = False
    Private SalvarSINT As Boolean = False
    Private SalvarGIA As Boolean = False
    Private SalvarDAS As Boolean = False
    Private SalvarGARE As Boolean = False
    Private SalvarDAFI As Boolean = False
    Private SalvarDFPC As Boolean = False
    Private SalvarLVM2 As Boolean = False
    Private SalvarLVM1 As Boolean = False
    Private SalvarLVM8 As Boolean = False
    Private SalvarLVM9 As Boolean = False
    Private SalvarINTF As Boolean = False
    Private SalvarISS As Boolean = False

    ''' <summary>
    ''' No designer control exists until InitializeComponent returns. The field initializers have
    ''' already run by then.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form release its handle and controls even if disposing the
        ' component list throws.
        Try
            ' Only an explicit Dispose touches the component list. When disposing is False, the
            ' call comes from the finalizer, where other managed objects may already be gone. The
            ' list is Nothing if the designer added no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

End Class
