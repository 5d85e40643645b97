Imports System.Data.OleDb
Imports TORROREXFuncoes

''' <summary>
''' Classe Principal contendo todos os membros e atributos básicos necessários ao Formulário de Impressão de Folhas do Livro Fiscal.
''' </summary>
''' <remarks>Esta parte da Classe define os dados e atributos do Formulário</remarks>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLivrosFiscais
    Inherits System.Windows.Forms.Form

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

    Dim Funcoes As New TORROREXMonitorFuncoes
    Dim Competencia As String = ""
    Public OperacaoProibida As Boolean = False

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
    Dim CompetenciaInicial As DateTime

    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsUsuarioLogin As String = ""

    Public ConnectionStringDB As String = ""

    Public ConnectionStringSPED As String = ""
    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public ConnectionString As String = ""

    'Variaveis de Impressão
    Public CaixaEntradaNome As String = ""
    Public CaixaEntradaEndereco As String = ""
    Public CaixaEntradaNumero As String = ""
    Public CaixaEntradaBairro As String = ""
    Public CaixaEntradaCidade As String = ""
    Public CaixaEntradaUF As String = ""
    Public CaixaEntradaIE As String = ""
    Public CaixaEntrada As String = ""

    Public CaixaEntradaSegmento As String = ""
    Public CaixaEntradaContadorNome As String = ""
    Public CaixaEntradaContadorCRC As String = ""
    Public CaixaEntradaContadorCPF As String = ""

    ''' <summary>
    ''' These period bounds are also DateTime.MinValue until a caller sets them.
    ''' </summary>
    Public PeriodoDe As DateTime
    Public PeriodoAte As DateTime

    Public TSPED As String = ""
    Public TelaOrigem As String = ""
    Public IncluirSTLivroFiscal As String = ""

    Dim IND_OPER As String = ""
    Dim Relatorio As String = ""
    Dim TermoUtilizado As String = "Folha"
    Dim AlinhamentoDoTermoUtilizado As Integer = 3
    Dim Totalizado As Boolean
    ''' <summary>
    ''' These counters start at zero and keep their values between runs unless they are reset
    ''' explicitly.
    ''' </summary>
    Dim ContadorDeLinhas As Integer = 0
    Dim ContadorGeralDeLinhas As Integer = 0
    Dim Pagina As Integer = 0
    Dim PagSEQ As Integer = 0
    Dim QtdeLinhasUteis As Integer = 0
    Dim NumeroDaOrdem As Integer = 0
    Dim UltimaFolha As Integer = 0
    Dim PaginaAdicional As Integer = 0

    ''' <summary>
    ''' The eighteen column values are kept as text starting at "0.00". Any sum or comparison needs
    ''' an explicit numeric conversion, because string + string concatenates instead of adding.
    ''' </summary>
    Dim COL01 As String = "0.00"
    Dim COL02 As String = "0.00"
    Dim COL03 As String = "0.00"
    Dim COL04 As String = "0.00"
    Dim COL05 As String = "0.00"
    Dim COL06 As String = "0.00"
    Dim COL07 As String = "0.00"
    Dim COL08 As String = "0.00"
    Dim COL09 As String = "0.00"
    Dim COL10 As String = "0.00"
    Dim COL11 As String = "0.00"
    Dim COL12 As String = "0.00"
    Dim COL13 As String = "0.00"
    Dim COL14 As String = "0.00"
    Dim COL15 As String = "0.00"
    Dim COL16 As String = "0.00"
    Dim COL17 As String = "0.00"
    Dim COL18 As String = "0.00"
    Dim LinhaDetalhe As String = ""
    ''' <summary>
    ''' The column count is text, not a number, so it has to be converted before any width
    ''' arithmetic.
    ''' </summary>
    Dim QtdeColunas As String = "150"
    Dim MargemEsquerda As String = ""
    Dim ANO As String = ""
    Dim MES As String = ""

    ''' <summary>
    ''' Only declared here, so both are Nothing until a table and row are assigned. Using them
    ''' earlier raises NullReferenceException.
    ''' </summary>
    Dim Tabela As Relatorio.Livro_E_SDataTable
    Dim Linha As Relatorio.Livro_E_SRow
    Dim StatusCorrente As String = ""
    Dim StatusCorrenteFederal As String = ""

    ''' <summary>
    ''' Every control field above is Nothing until InitializeComponent runs. Any setup that touches
    ''' controls must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Starts a blank line of the book (QtdeColunas wide) in LinhaDetalhe.
    ''' </summary>
    Private Sub NovaLinha()
        LinhaDetalhe = LivroFiscalTexto.NovaLinha(QtdeColunas)
    End Sub

    ''' <summary>
    ''' Puts Texto into the current line from column Coluna on (the first column is 1).
    ''' </summary>
    Private Sub MontaLinha(ByVal Texto As String, ByVal Coluna As Integer, ByVal Formato As String)
        LinhaDetalhe = LivroFiscalTexto.MontaLinha(LinhaDetalhe, Texto, Coluna)
    End Sub

    ''' <summary>
    ''' Writes the current line, after the left margin, on the current page (PagSEQ). The page
    ''' line count (ContadorDeLinhas) is kept by the callers.
    ''' </summary>
    Private Sub GravaLinha()
        Linha = LivroFiscalTexto.GravaLinha(Tabela, PagSEQ, MargemEsquerda & LinhaDetalhe)
        ContadorGeralDeLinhas += 1
    End Sub

    ''' <summary>
    ''' Writes a line of dashes across the book.
    ''' </summary>
    Private Sub Tracejado()
        LinhaDetalhe = LivroFiscalTexto.Tracejado(QtdeColunas)
        GravaLinha()
    End Sub

    ''' <summary>
    ''' Writes Quantidade blank lines (none when Quantidade is zero or less).
    ''' </summary>
    Private Sub AvancaLinhas(ByVal Quantidade As Integer)
        For i As Integer = 1 To Quantidade
            NovaLinha()
            GravaLinha()
        Next
    End Sub
End Class
