''' <summary>
''' O que as duas telas dos livros fiscais (frmLivrosFiscais e TORROREXGadgetLivrosFiscais)
''' têm em comum: os dados da folha corrente do livro, os campos dos termos e os membros que
''' escrevem as linhas do Registro de Entradas, do Registro de Saídas e dos termos. Cada tela
''' herda daqui e guarda a sua própria conexão com o banco.
''' </summary>
Public Class LivrosFiscaisBase
    Inherits System.Windows.Forms.Form

    'Campos dos termos e das folhas (criados pelo InitializeComponent de cada tela)
    Friend WithEvents txtUltimaFolha As System.Windows.Forms.TextBox
    Friend WithEvents rbComercio As System.Windows.Forms.RadioButton
    Friend WithEvents rbIndustria As System.Windows.Forms.RadioButton
    Friend WithEvents txtPrimeiraFolha As System.Windows.Forms.TextBox
    Friend WithEvents cbTermoAutomatico As System.Windows.Forms.CheckBox
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents tpTermos As System.Windows.Forms.TabPage
    Friend WithEvents txtDataDeAbertura As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFolhaEncerramento As System.Windows.Forms.TextBox
    Friend WithEvents txtSocioResponsavelCPF As System.Windows.Forms.TextBox
    Friend WithEvents txtSocioResponsavelNome As System.Windows.Forms.TextBox
    Friend WithEvents txtRegistroNumero As System.Windows.Forms.TextBox
    Friend WithEvents txtOrgao As System.Windows.Forms.TextBox
    Friend WithEvents txtNumeroDaOrdem As System.Windows.Forms.TextBox
    Friend WithEvents txtDataDoEncerramento As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbContador As System.Windows.Forms.ComboBox
    Friend WithEvents txtDataDoArquivamento As System.Windows.Forms.DateTimePicker

    Protected Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Protected Competencia As String = ""
    Public OperacaoProibida As Boolean = False
    ''' <summary>
    ''' Until assigned, this date holds DateTime.MinValue (January 1 of year 1), not the current
    ''' date.
    ''' </summary>
    Protected CompetenciaInicial As DateTime

    'Variaveis de Impressão
    Public CaixaEntradaNome As String = ""
    Public CaixaEntradaEndereco As String = ""
    Public CaixaEntradaNumero As String = ""
    Public CaixaEntradaBairro As String = ""
    Public CaixaEntradaCidade As String = ""
    Public CaixaEntradaUF As String = ""
    Public CaixaEntradaIE As String = ""
    Public CaixaEntrada As String = ""

    Public CaixaEntradaContadorNome As String = ""
    Public CaixaEntradaContadorCRC As String = ""
    Public CaixaEntradaContadorCPF As String = ""

    ''' <summary>
    ''' These period bounds are also DateTime.MinValue until a caller sets them.
    ''' </summary>
    Public PeriodoDe As DateTime
    Public PeriodoAte As DateTime

    Public TSPED As String = ""

    Protected IND_OPER As String = ""
    Protected Relatorio As String = ""
    Protected TermoUtilizado As String = "Folha"
    Protected AlinhamentoDoTermoUtilizado As Integer = 3
    ''' <summary>
    ''' These counters start at zero and keep their values between runs unless they are reset
    ''' explicitly.
    ''' </summary>
    Protected ContadorDeLinhas As Integer = 0
    Protected ContadorGeralDeLinhas As Integer = 0
    Protected Pagina As Integer = 0
    Protected PagSEQ As Integer = 0
    Protected QtdeLinhasUteis As Integer = 0
    Protected NumeroDaOrdem As Integer = 0
    Protected UltimaFolha As Integer = 0
    Protected PaginaAdicional As Integer = 0

    ''' <summary>
    ''' The eighteen column values are kept as text starting at "0.00". Any sum or comparison needs
    ''' an explicit numeric conversion, because string + string concatenates instead of adding.
    ''' </summary>
    Protected COL01 As String = "0.00"
    Protected COL02 As String = "0.00"
    Protected COL03 As String = "0.00"
    Protected COL04 As String = "0.00"
    Protected COL05 As String = "0.00"
    Protected COL06 As String = "0.00"
    Protected COL07 As String = "0.00"
    Protected COL08 As String = "0.00"
    Protected COL09 As String = "0.00"
    Protected COL10 As String = "0.00"
    Protected COL11 As String = "0.00"
    Protected COL12 As String = "0.00"
    Protected COL13 As String = "0.00"
    Protected COL14 As String = "0.00"
    Protected COL15 As String = "0.00"
    Protected COL16 As String = "0.00"
    Protected COL17 As String = "0.00"
    Protected COL18 As String = "0.00"
    Protected LinhaDetalhe As String = ""
    ''' <summary>
    ''' The column count is text, not a number, so it has to be converted before any width
    ''' arithmetic.
    ''' </summary>
    Protected QtdeColunas As String = "150"
    Protected MargemEsquerda As String = ""
    Public ANO As String = ""
    Public MES As String = ""

    ''' <summary>
    ''' Only declared here, so both are Nothing until a table and row are assigned. Using them
    ''' earlier raises NullReferenceException.
    ''' </summary>
    Protected Tabela As Relatorio.Livro_E_SDataTable
    Protected Linha As Relatorio.Livro_E_SRow
    ''' <summary>
    ''' TabelaExcel and LinhaTabelaExcel are Nothing until a table is built for export.
    ''' </summary>
    Protected TabelaExcel As DataTable
    Protected LinhaTabelaExcel As DataRow

    ''' <summary>
    ''' Starts a blank line of the book (QtdeColunas wide) in LinhaDetalhe.
    ''' </summary>
    Protected Sub NovaLinha()
        LinhaDetalhe = LivroFiscalTexto.NovaLinha(QtdeColunas)
    End Sub

    ''' <summary>
    ''' Puts Texto into the current line from column Coluna on (the first column is 1).
    ''' </summary>
    Protected Sub MontaLinha(ByVal Texto As String, ByVal Coluna As Integer, ByVal Formato As String)
        LinhaDetalhe = LivroFiscalTexto.MontaLinha(LinhaDetalhe, Texto, Coluna)
    End Sub

    ''' <summary>
    ''' Writes the current line, after the left margin, on the current page (PagSEQ). The page
    ''' line count (ContadorDeLinhas) is kept by the callers.
    ''' </summary>
    Protected Sub GravaLinha()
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
    Protected Sub Tracejado()
        LinhaDetalhe = LivroFiscalTexto.Tracejado(QtdeColunas)
        GravaLinha()
    End Sub

    ''' <summary>
    ''' Writes Quantidade blank lines (none when Quantidade is zero or less).
    ''' </summary>
    Protected Sub AvancaLinhas(ByVal Quantidade As Integer)
        For i As Integer = 1 To Quantidade
            NovaLinha()
            GravaLinha()
        Next
    End Sub

    ''' <summary>
    ''' Prints the totals row for COL06 to COL10 and then zeroes all ten accumulators, so the next
    ''' block starts from nothing. Each value is right-aligned in 23 characters, and the start
    ''' columns 8, 31, 54, 77 and 100 are 23 apart. For example, 1234.5 becomes "1,234.50" padded on
    ''' the left to 23 characters.
    ''' </summary>
    Protected Sub RegistroDeSaidas_Sumario_Apuracao_Final()

        NovaLinha()
        MontaLinha("Total", 1, "")
        MontaLinha(Format(Funcoes.MyVal(COL06), "###,###,##0.00").PadLeft(23, Space(1)), 8, "")
        MontaLinha(Format(Funcoes.MyVal(COL07), "###,###,##0.00").PadLeft(23, Space(1)), 31, "")
        MontaLinha(Format(Funcoes.MyVal(COL08), "###,###,##0.00").PadLeft(23, Space(1)), 54, "")
        MontaLinha(Format(Funcoes.MyVal(COL09), "###,###,##0.00").PadLeft(23, Space(1)), 77, "")
        MontaLinha(Format(Funcoes.MyVal(COL10), "###,###,##0.00").PadLeft(23, Space(1)), 100, "")
        GravaLinha()
        NovaLinha()

        Tracejado()
        ' COL01 to COL10 are Strings, so assigning 0 stores "0" through implicit conversion.
        COL01 = 0
        COL02 = 0
        COL03 = 0
        COL04 = 0
        COL05 = 0
        COL06 = 0
        COL07 = 0
        COL08 = 0
        COL09 = 0
        COL10 = 0

    End Sub

    ''' <summary>
    ''' Val gives 0 for blank or non-numeric text, so the book would then start at sheet 0.
    ''' </summary>
    Protected Sub RegistroDeSaidas_CriacaoDeLivro(ByVal PeriodoCorrente As Date)
        NumeroDaOrdem += 1
        Pagina = Val(txtPrimeiraFolha.Text.Trim)
    End Sub


    Protected Sub RegistroDeSaidas_Header(ByVal PeriodoCorrente As Date)

        NovaLinha()
        Tracejado()
        NovaLinha()
        MontaLinha("REGISTRO DE SAÍDAS", 52, "")
        GravaLinha()
        NovaLinha()

        Tracejado()
        NovaLinha()
        MontaLinha("EMPRESA:" & Space(1) & CaixaEntradaNome, 1, "")
        GravaLinha()
        NovaLinha()
        MontaLinha("IE:" & Space(1) & CaixaEntradaIE, 6, "")
        MontaLinha("CNPJ:" & Space(1) & CaixaEntrada, 103, "")
        GravaLinha()
        NovaLinha()
        ' Pagina must already hold the current sheet when a header is printed. TermoUtilizado must
        ' not be Nothing, because ToUpper is called on it.
        MontaLinha(TermoUtilizado.ToUpper & ":" & Space(1) & Pagina, AlinhamentoDoTermoUtilizado, "")
        MontaLinha("COMPETENCIA:" & Space(1) & Competencia, 103, "")
        GravaLinha()
        NovaLinha()
        Tracejado()
        NovaLinha()
        MontaLinha("DOCUMENTOS FISCAIS", 22, "")
        MontaLinha("CODIFICAÇÃO", 65, "")
        MontaLinha("VALORES FISCAIS", 95, "")
        GravaLinha()
        NovaLinha()
        Tracejado()
        NovaLinha()

        MontaLinha("ESP", 1, "")
        MontaLinha("SER", 10, "")
        MontaLinha("Numero", 20, "")
        MontaLinha("Dia", 33, "")
        MontaLinha("UF", 37, "")
        MontaLinha("Contabil", 41, "")
        MontaLinha("CFOP", 50, "")
        MontaLinha("BC_ICMS", 56, "")
        MontaLinha("ALIQ", 66, "")
        MontaLinha("Imposto", 72, "")
        MontaLinha("Isentos", 86, "")
        MontaLinha("Outras", 101, "")
        MontaLinha("Observacao", 109, "")
        GravaLinha()
        Tracejado()
    End Sub


    Protected Sub RegistroDeSaidas_Header_Apuracao(ByVal PeriodoCorrente As Date)

        NovaLinha()
        Tracejado()
        NovaLinha()
        MontaLinha("REGISTRO DE SAÍDAS", 52, "")
        GravaLinha()
        NovaLinha()

        Tracejado()
        NovaLinha()
        MontaLinha("EMPRESA:" & Space(1) & CaixaEntradaNome, 1, "")
        GravaLinha()
        NovaLinha()
        MontaLinha("IE:" & Space(1) & CaixaEntradaIE, 6, "")
        MontaLinha("CNPJ:" & Space(1) & CaixaEntrada, 103, "")
        GravaLinha()
        NovaLinha()
        MontaLinha(TermoUtilizado.ToUpper & ":" & Space(1) & Pagina, AlinhamentoDoTermoUtilizado, "")
        MontaLinha("COMPETENCIA:" & Space(1) & Competencia, 103, "")
        GravaLinha()
        NovaLinha()
        AvancaLinhas(1)
        GravaLinha()
        NovaLinha()
        Tracejado()
        NovaLinha()
        MontaLinha("RESUMO MENSAL DE OPERAÇÕES E PRESTAÇÃO POR CÓDIGO FISCAL", 33, "")
        GravaLinha()
        NovaLinha()
        Tracejado()
        NovaLinha()
        MontaLinha("CFOP", 1, "")
        MontaLinha("Valor Contábil", 17, "")
        MontaLinha("Base de Cálculo", 39, "")
        MontaLinha("Imposto", 70, "")
        MontaLinha("Isentos", 93, "")
        MontaLinha("Outras", 117, "")
        GravaLinha()
        NovaLinha()
        Tracejado()

    End Sub


    ''' <summary>
    ''' No company block here, because this section continues on the CFOP summary sheet.
    ''' </summary>
    Protected Sub RegistroDeSaidas_Header_Apuracao_UF(ByVal PeriodoCorrente As Date)

        NovaLinha()
        Tracejado()
        NovaLinha()
        MontaLinha("DEMONSTRATIVO POR ESTADO DE ORIGEM DE MERCADORIA OU INÍCIO DA PRESTAÇÃO DO SERVIÇO", 21, "")
        GravaLinha()
        NovaLinha()
        Tracejado()
        NovaLinha()
        MontaLinha("UF", 1, "")
        MontaLinha("Valor Contábil", 17, "")
        MontaLinha("Base de Cálculo", 39, "")
        MontaLinha("Outras", 71, "")
        MontaLinha("ICMS Fonte", 90, "")

        GravaLinha()
        NovaLinha()
        Tracejado()

    End Sub

End Class
