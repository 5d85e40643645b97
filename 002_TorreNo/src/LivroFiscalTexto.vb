''' <summary>
''' Linhas de texto dos livros fiscais impressos (Registro de Entradas, Registro de Saídas e
''' Registros de Apuração do ICMS e do IPI): cada linha é montada num buffer de largura fixa,
''' com os textos postos nas colunas pedidas, e gravada como uma linha da tabela Livro_E_S, na
''' página (sequencial) corrente.
''' </summary>
Public Module LivroFiscalTexto

    ''' <summary>
    ''' Uma linha em branco com a largura do livro (QtdeColunas é texto, como nas telas).
    ''' </summary>
    Public Function NovaLinha(ByVal QtdeColunas As String) As String
        Return Space(CInt(Val(QtdeColunas)))
    End Function

    ''' <summary>
    ''' Põe Texto na linha a partir da coluna Coluna (a primeira é 1), por cima do que ali estiver.
    ''' Um texto que passa do fim da linha a estende.
    ''' </summary>
    Public Function MontaLinha(ByVal LinhaDetalhe As String, ByVal Texto As String, ByVal Coluna As Integer) As String
        Dim Inicio As Integer = Coluna - 1
        Texto = If(Texto, "")
        LinhaDetalhe = If(LinhaDetalhe, "").PadRight(Inicio + Texto.Length)
        Return LinhaDetalhe.Substring(0, Inicio) & Texto & LinhaDetalhe.Substring(Inicio + Texto.Length)
    End Function

    ''' <summary>
    ''' A linha de traços que separa os blocos do livro, na largura do livro.
    ''' </summary>
    Public Function Tracejado(ByVal QtdeColunas As String) As String
        Return StrDup(CInt(Val(QtdeColunas)), "-"c)
    End Function

    ''' <summary>
    ''' Grava a linha na tabela do livro, na página sequencial PagSEQ (com zeros à esquerda, para
    ''' que as páginas fiquem em ordem), e devolve a linha gravada.
    ''' </summary>
    Public Function GravaLinha(ByVal Tabela As Relatorio.Livro_E_SDataTable, ByVal PagSEQ As Integer, ByVal Texto As String) As Relatorio.Livro_E_SRow
        Return Tabela.AddLivro_E_SRow(Format(PagSEQ, "00000"), Texto.TrimEnd)
    End Function

End Module
