''' <summary>
''' Captions of the columns of the tax matrix grids (EFDMatrizProdutosSefaz and
''' EFDMatrizProdutosFederal), used as grid headers, in the consistency messages of the matrix
''' screens and in their change logs. The general columns have their own caption; a tax column
''' is read as the words its name is made of (Saida, CST, ICMS, Aliq, FCP, BenefEsp, IVA,
''' LReal, PIS ...), its segment included: 0 or Ind = Indústria, 2 or Atc = Atacado, Var =
''' Varejo. A name that is not made only of known words comes back unchanged.
''' </summary>
Partial Public Class Produtos

    Private Shared ReadOnly ColunasGerais As New Dictionary(Of String, String) From {
        {"Produto", "Produto"},
        {"UF", "UF"},
        {"VigenciaInicioPK", "Vigência Início Gravada"},
        {"VigenciaInicio", "Vigência Início"},
        {"VigenciaFinal", "Vigência Final"},
        {"FlagSalvar", "Salvar"},
        {"FlagProducao", "Produção"},
        {"flagProducao", "Produção"},
        {"DataExpiracao", "Expiração do NCM"},
        {"OBS", "Observação"},
        {"IDSegmento", "ID Segmento"},
        {"Segmento", "Segmento"},
        {"ProtocolosSalvos", "Protocolos Salvos"},
        {"BuscarProtocolo", "Buscar Protocolo"},
        {"flagFEEF", "FEEF"},
        {"CEST", "CEST"},
        {"CreditoOutorgado", "Crédito Outorgado"},
        {"ArtigoCreditoOutorgado", "Artigo Crédito Outorgado"},
        {"ICMSAliqEfetiva", "Alíquota ICMS Efetiva"},
        {"IPI", "Alíquota IPI"},
        {"cEnq", "Código de Enquadramento IPI"},
        {"UnidPISCOFINS", "Unidade PIS/COFINS"},
        {"UnidPISCofins", "Unidade PIS/COFINS"}
    }

    ''' <summary>The words a tax column name is made of, and how each reads.</summary>
    Private Shared ReadOnly PalavrasColunas As New Dictionary(Of String, String) From {
        {"Saida", "Saída"}, {"Entrada", "Entrada"},
        {"CST", "CST"}, {"ICMS", "ICMS"}, {"IPI", "IPI"}, {"Ipi", "IPI"},
        {"PIS", "PIS"}, {"Pis", "PIS"}, {"COFINS", "COFINS"}, {"Cofins", "COFINS"},
        {"Aliq", "Alíquota"}, {"Reducao", "Redução"}, {"Reduc", "Redução"}, {"Reduzido", "Reduzido"},
        {"FCP", "FCP"}, {"BenefEsp", "Benefício Específico"}, {"_cBenef", "Código Benefício"},
        {"Lei", "Lei"}, {"Artigo", "Artigo"},
        {"IVA", "IVA/MVA"}, {"Ajustado", "Ajustado"}, {"Imp", "Importação"},
        {"OpeInt", "Operação Interna"}, {"OpetInt", "Operação Interna"},
        {"OpeInter", "Operação Interestadual"}, {"OpeInterEst", "Operação Interestadual"},
        {"InterEst", "Interestadual"}, {"Confaz", "Confaz"}, {"ECF", "ECF"},
        {"ConsFinal", "Consumidor Final"}, {"Carga", "Carga"}, {"Media", "Média"}, {"Liquida", "Líquida"},
        {"Valor", "Valor"}, {"Pauta", "Pauta"}, {"Final", "Final"}, {"Efetiva", "Efetiva"},
        {"RE", "Regime Especial"},
        {"Ind", "Indústria"}, {"Atc", "Atacado"}, {"Var", "Varejo"}, {"Varr", "Varejo"},
        {"LReal", "Lucro Real"}, {"LPres", "Lucro Presumido"}, {"LP", "Lucro Presumido"},
        {"Monofasico", "Monofásico"}, {"NatRec", "Natureza da Receita"},
        {"IndicadorApuracao", "Indicador de Apuração"}
    }

    ''' <summary>The caption of a column of the state (SEFAZ) matrix grid. Every caller passes Origem "Matriz"; the captions do not depend on it.</summary>
    Public Function DicionarioColunasGridSefaz(ByVal NomeColuna As String, ByVal Origem As String) As String
        Return LegendaColuna(NomeColuna)
    End Function

    ''' <summary>The caption of a column of the federal (IPI, PIS, COFINS) matrix grid.</summary>
    Public Function DicionarioColunasGridFederal(ByVal NomeColuna As String) As String
        Return LegendaColuna(NomeColuna)
    End Function

    ''' <summary>
    ''' Reads a column name as its words, longest word first at each position. A digit after
    ''' the words of a reduction pair (ReducOpeInter...Aliq1..6) or a rate (IVA...7) is a
    ''' number; elsewhere 0 is the industry segment and 2 the wholesale one.
    ''' </summary>
    Friend Shared Function LegendaColuna(ByVal NomeColuna As String) As String
        Dim Nome As String = If(NomeColuna, "")
        If ColunasGerais.ContainsKey(Nome) Then Return ColunasGerais(Nome)
        If Nome.Length = 0 Then Return Nome

        Dim ParesNumerados As Boolean = Nome.Contains("ReducOpeInter")
        Dim Palavras As New List(Of String)
        Dim Posicao As Integer = 0
        While Posicao < Nome.Length
            Dim Achada As String = ""
            For Each Chave As String In PalavrasColunas.Keys
                If Chave.Length > Achada.Length AndAlso String.CompareOrdinal(Nome, Posicao, Chave, 0, Chave.Length) = 0 Then
                    Achada = Chave
                End If
            Next
            Dim Palavra As String
            If Achada.Length <> 0 Then
                Palavra = PalavrasColunas(Achada)
                Posicao += Achada.Length
            ElseIf Char.IsDigit(Nome(Posicao)) Then
                Dim Digito As Char = Nome(Posicao)
                If Not ParesNumerados AndAlso Digito = "0"c Then
                    Palavra = "Indústria"
                ElseIf Not ParesNumerados AndAlso Digito = "2"c Then
                    Palavra = "Atacado"
                Else
                    Palavra = Digito.ToString
                End If
                Posicao += 1
            Else
                ' A part of the name that is no known word: the name stays as it is.
                Return Nome
            End If
            ' The interstate pairs end in InterEst after OpeInter: "Interestadual" is said once.
            If Not (Palavra = "Interestadual" AndAlso String.Join(" ", Palavras).Contains("Interestadual")) Then Palavras.Add(Palavra)
        End While
        Return String.Join(" ", Palavras)
    End Function

    ''' <summary>
    ''' One line of the consistency report of a matrix grid (the SEFAZ screen imports this class
    ''' and calls it unqualified): the row's product, its UF when the grid has one, and its
    ''' recorded start of validity, followed directly by Mensagem, which brings its own
    ''' separator. A VigenciaInicioPK that is no date throws.
    ''' </summary>
    Public Shared Function AdicionaMensagemErro(ByRef CurrenteRow As System.Windows.Forms.DataGridViewRow, ByVal Mensagem As String) As String
        Dim UF As String = ""
        If CurrenteRow.DataGridView IsNot Nothing AndAlso CurrenteRow.DataGridView.Columns.Contains("UF") Then
            UF = "  - UF: " & Convert.ToString(CurrenteRow.Cells("UF").Value).Trim
        End If
        Return vbNewLine & "  -> " & CurrenteRow.Cells("Produto").Value.ToString.Trim & UF & "  - VigenciaInicioPK: " &
               Format(CDate(CurrenteRow.Cells("VigenciaInicioPK").Value.ToString), "dd/MM/yyyy") & Mensagem
    End Function

End Class
