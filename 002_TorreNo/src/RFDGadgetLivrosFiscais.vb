Imports TORROREXFuncoes
Imports System.Data.OleDb
Imports TORROREXFuncoes.NumericFormat

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TORROREXGadgetLivrosFiscais
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnApuracaoIPI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnApuracaoICMS As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' One connection, command and reader serve every routine of the form. Each use must leave them
    ''' in a state the next query can reuse.
    ''' </summary>
    Dim Funcoes As New TORROREXMonitorFuncoes
    Dim strSelectSQL As String = ""
    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim RS As OleDbDataReader
    Dim SQL As String = ""

    ''' <summary>
    ''' Stays Nothing until a transaction is begun on DB.
    ''' </summary>
    Dim objTran As OleDbTransaction

    Public OperacaoProibida As Boolean = False
    Public CaixaEntrada As String
    Public Ano As String = ""
    Public Mes As String = ""
    Public TSPED As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public ConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsUsuarioLogin As String = ""

    Public CaixaEntradaNome As String = ""
    Public CaixaEntradaEndereco As String = ""
    Public CaixaEntradaIE As String = ""
    Public CaixaEntradaCidade As String = ""
    Public CaixaEntradaUF As String = ""
    Public CaixaEntradaNumero As String = ""
    Public CaixaEntradaBairro As String = ""

    Public CaixaEntradaContadorNome As String = ""
    Public CaixaEntradaContadorCPF As String = ""
    Public CaixaEntradaContadorCRC As String = ""
    Public Cod_MunCaixaEntrada As String = ""
    ''' <summary>
    ''' Stays at DateTime.MinValue until assigned.
    ''' </summary>
    Dim CompetenciaInicial As DateTime

    ''' <summary>
    ''' These flags are text defaulting to "N", so checks must compare against the same strings
    ''' rather than a Boolean.
    ''' </summary>
    Public MySettingsEstaServidorHistorico As String = "N"
    Public MySettingsExercicioEscolhido As String = ""
    Public IncluirSTLivroFiscal As String = "N"

    Dim IND_OPER As String = ""

    ''' <summary>
    ''' Tabela and Linha are Nothing until a report table is created.
    ''' </summary>
    Dim Tabela As Relatorio.Livro_E_SDataTable
    Dim Linha As Relatorio.Livro_E_SRow
    ''' <summary>
    ''' TabelaExcel and LinhaTabelaExcel are Nothing until a table is built for export.
    ''' </summary>
    Dim TabelaExcel As DataTable
    Dim LinhaTabelaExcel As DataRow

    Dim LinhaDetalhe As String = ""
    ''' <summary>
    ''' Kept as a String like the margin, so any arithmetic on it needs a conversion first.
    ''' </summary>
    Dim QtdeColunas As String = "150"
    Dim MargemEsquerda As String = ""
    ''' <summary>
    ''' The period bounds are also DateTime.MinValue until the caller sets them.
    ''' </summary>
    Public PeriodoDe As DateTime
    Public PeriodoAte As DateTime
    Dim Competencia As String = ""
    ''' <summary>
    ''' The counters and page numbers start at zero for each new form instance.
    ''' </summary>
    Dim ContadorDeLinhas As Integer = 0
    Dim ContadorGeralDeLinhas As Integer = 0
    Dim Pagina As Integer = 0
    Dim PagSEQ As Integer = 0
    Dim QtdeLinhasUteis As Integer = 0
    Dim NumeroDaOrdem As Integer = 0
    Dim UltimaFolha As Integer = 0
    Dim PaginaAdicional As Integer = 0

    'Armazenará os dados da linha do Registro 9999
    Dim COL01 As String = "0.00"
    ''' <summary>
    ''' The totals are held as formatted text, not Decimal, so summing them means parsing each
    ''' value.
    ''' </summary>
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

    Dim TermoUtilizado As String = "Folha"
    Dim AlinhamentoDoTermoUtilizado As Integer = 3

    Dim DS As New DataSet
    Dim DA As New OleDbDataAdapter

    Dim Relatorio As String = ""

    ''' <summary>
    ''' Field initializers run before this call. None of them may refer to a control, since every
    ''' WithEvents field above is Nothing until InitializeComponent returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer adds no container-owned components. Other
            ' objects are touched only when disposing is True, never on the finalizer path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Called in Finally so the base form is always disposed, even if disposing the
            ' designer components throws.
            MyBase.Dispose(disposing)
        End Try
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
        ' The spreadsheet copy of the book exists only when the Excel items asked for one.
        If TabelaExcel IsNot Nothing Then
            LinhaTabelaExcel = TabelaExcel.NewRow
            LinhaTabelaExcel("Texto") = Linha.Texto
            TabelaExcel.Rows.Add(LinhaTabelaExcel)
        End If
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
