' Builds the fixed-column text headers of an entries register: a detail header for each document,
' a monthly summary by CFOP, a breakdown by state, and a tax-substitution observations block.
' Every header is made the same way: NovaLinha opens a line, MontaLinha puts text at the column
' given as its second argument, Tracejado draws rules, and GravaLinha closes the line. The company
' name, IE, CNPJ, term label, page number and competence come from shared members. Pagina, printed
' in three of the headers, is set by RegistroDeEntradas_CriacaoDeLivro from the first-sheet text
' box.
Partial Public Class LivrosFiscaisBase
    Inherits System.Windows.Forms.Form

#Region " REGISTRO DE ENTRADA "


    ''' <summary>
    ''' Starts a new book: advances the order counter by one and resets the page number shown in
    ''' later headers.
    ''' </summary>
    Protected Sub RegistroDeEntradas_CriacaoDeLivro(ByVal PeriodoCorrente As Date)

        NumeroDaOrdem = NumeroDaOrdem + 1

        ' Val reads only the leading numeric part and gives 0 for blank text. For example, "12a"
        ' becomes 12 and an empty box becomes 0. CInt then rounds, so "3.6" becomes 4.
        Pagina = CInt(Val(txtPrimeiraFolha.Text.Trim))

    End Sub

    ''' <summary>
    ''' Detail header: the company block with a legend for the (*) codes on the right, then group
    ''' titles and one row of column names.
    ''' </summary>
    Protected Sub RegistroDeEntradas_Header(ByVal PeriodoCorrente As Date)

        NovaLinha()
        Tracejado()
        NovaLinha()
        MontaLinha("REGISTRO DE ENTRADAS", 52, "")
        GravaLinha()

        NovaLinha()
        Tracejado()
        NovaLinha()
        MontaLinha("EMPRESA:" & Space(1) & CaixaEntradaNome, 1, "")
        ' Together with the next three legend lines, this explains the values 1, 2 and 3 printed
        ' under the "(*)" column at position 74.
        MontaLinha("(*) Código de valores fiscais", 63, "")
        GravaLinha()

        NovaLinha()
        MontaLinha("IE:" & Space(1) & CaixaEntradaIE, 6, "")
        MontaLinha("CNPJ:" & Space(1) & CaixaEntrada, 31, "")
        MontaLinha("1 - Operações com Crédito do Imposto", 63, "")
        GravaLinha()

        NovaLinha()
        ' The term label starts at AlinhamentoDoTermoUtilizado rather than at a fixed column, so
        ' its position follows that member.
        MontaLinha(TermoUtilizado.ToUpper & ":" & Space(1) & Pagina, AlinhamentoDoTermoUtilizado, "")
        MontaLinha("COMPETENCIA:" & Space(1) & Competencia, 31, "")
        MontaLinha("2 - Operações sem Crédito do Imposto (isentas/não tributadas)", 63, "")
        GravaLinha()

        NovaLinha()
        MontaLinha("3 - Operações sem Crédito do Imposto (outras)", 63, "")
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
        ' These positions set the width of each field. DT_DOC at 1 and DT_E_S at 9 leave eight
        ' columns for the first date. Moving one label means checking its neighbours.
        MontaLinha("DT_DOC", 1, "")
        MontaLinha("DT_E_S", 9, "")
        MontaLinha("NUM_DOC", 16, "")
        MontaLinha("MOD", 26, "")
        MontaLinha("SER", 31, "")
        MontaLinha("COD_PART", 36, "")
        MontaLinha("UF", 52, "")
        MontaLinha("VL_Cont", 59, "")
        MontaLinha("CFOP", 68, "")
        MontaLinha("(*)", 74, "")
        MontaLinha("VL_BC/Op", 78, "")
        MontaLinha("ALIQ", 89, "")
        MontaLinha("VL_Imp", 96, "")
        MontaLinha("Observacao", 104, "")
        GravaLinha()

        NovaLinha()
        Tracejado()


    End Sub


    ''' <summary>
    ''' Summary header. With no legend on the right, CNPJ and competence sit at column 103 instead
    ''' of 31.
    ''' </summary>
    Protected Sub RegistroDeEntradas_Header_Apuracao(ByVal PeriodoCorrente As Date)

        NovaLinha()
        Tracejado()
        NovaLinha()
        MontaLinha("REGISTRO DE ENTRADAS", 52, "")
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
        ' Adds spacing between the company block and the summary title.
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
    ''' Prints only a title and column names, with no company identification lines, unlike the other
    ''' headers in this class.
    ''' </summary>
    Protected Sub RegistroDeEntradas_Header_Apuracao_UF(ByVal PeriodoCorrente As Date)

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

    ''' <summary>
    ''' Tax-substitution header, with the same company block as the summary header followed by two
    ''' rows of titles.
    ''' </summary>
    Protected Sub RegistroDeEntradas_Header_ST(ByVal PeriodoCorrente As Date)

        NovaLinha()
        Tracejado()
        NovaLinha()
        MontaLinha("REGISTRO DE ENTRADAS", 52, "")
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
        MontaLinha("OBSERVAÇÕES - SUBSTITUIÇÃO TRIBUTÁRIA", 43, "")
        GravaLinha()

        NovaLinha()
        Tracejado()
        NovaLinha()
        ' Group titles sit above the column row below. VL_BC_ICMS appears twice, once under own
        ' operations at 44 and once under subsequent operations at 67.
        MontaLinha("Identificação da NF", 12, "")
        MontaLinha("Operações Próprias", 46, "")
        MontaLinha("Operações Subsequentes", 72, "")
        MontaLinha("Rec Antec - Art 426-A", 101, "")
        GravaLinha()

        NovaLinha()
        Tracejado()
        NovaLinha()
        MontaLinha("DT_E", 1, "")
        MontaLinha("Numero", 8, "")
        MontaLinha("SER", 17, "")
        MontaLinha("Emitente", 22, "")
        MontaLinha("CFOP", 38, "")
        MontaLinha("VL_BC_ICMS", 44, "")
        MontaLinha("VL_ICMS", 58, "")
        MontaLinha("VL_BC_ICMS", 67, "")
        MontaLinha("%IVA", 80, "")
        MontaLinha("VL_ICMS_ST", 86, "")
        MontaLinha("Data", 98, "")
        MontaLinha("Cód Rec", 105, "")
        MontaLinha("VL_Recolh", 114, "")
        GravaLinha()

        NovaLinha()
        Tracejado()

    End Sub

#End Region

#Region " Designer "

#End Region


End Class
