Partial Public Class frmGia2

#Region " Formatação dos campos "

    ''' <summary>
    ''' Amount field with two implied decimals, zero-padded on the left: 1234,56 in a width of 15
    ''' gives "000000000123456". Negative amounts are written as their absolute value.
    ''' </summary>
    Public Shared Function GiaValor(ByVal Valor As Object, ByVal Tamanho As Integer) As String
        Dim Centavos As Decimal = Math.Round(Math.Abs(CDec(TORROREXFuncoes.TORROREXMonitorFuncoes.MyVal(If(Valor, "").ToString))) * 100D, 0)
        Return Strings.Right(Format(Centavos, "0").PadLeft(Tamanho, "0"c), Tamanho)
    End Function

    ''' <summary>Code field: digits only, zero-padded on the left and cut to the width.</summary>
    Public Shared Function GiaCodigo(ByVal Valor As Object, ByVal Tamanho As Integer) As String
        Dim Digitos As String = ""
        For Each c As Char In If(Valor, "").ToString
            If Char.IsDigit(c) Then Digitos &= c
        Next
        Return Strings.Right(Digitos.PadLeft(Tamanho, "0"c), Tamanho)
    End Function

    ''' <summary>Text field: trimmed, space-padded on the right and cut to the width.</summary>
    Public Shared Function GiaTexto(ByVal Valor As Object, ByVal Tamanho As Integer) As String
        Return Strings.Left(If(Valor, "").ToString.Trim.PadRight(Tamanho, " "c), Tamanho)
    End Function

    ''' <summary>The rows of every table of the procedure's result whose column Registro is Tipo.</summary>
    Public Shared Function RegistrosGia(ByVal Dados As DataSet, ByVal Tipo As String) As List(Of DataRow)
        Dim Linhas As New List(Of DataRow)
        If Dados Is Nothing Then Return Linhas
        For Each Tabela As DataTable In Dados.Tables
            If Not Tabela.Columns.Contains("Registro") Then Continue For
            For Each Linha As DataRow In Tabela.Rows
                If Linha("Registro").ToString.Trim = Tipo Then Linhas.Add(Linha)
            Next
        Next
        Return Linhas
    End Function

    Private Shared Function Campo(ByVal Linha As DataRow, ByVal Nome As String) As Object
        If Linha Is Nothing OrElse Not Linha.Table.Columns.Contains(Nome) OrElse IsDBNull(Linha(Nome)) Then Return ""
        Return Linha(Nome)
    End Function

#End Region

#Region " GIA (SP) "

    ''' <summary>
    ''' The lines of the GIA of São Paulo (pre-formatted import file of the Nova GIA): CR=01
    ''' master record, CR=05 document header, then per CFOP its CR=10 with the CR=14 interstate
    ''' details of that CFOP, the CR=20 occurrences (E111 adjustment codes translated by
    ''' PegaCodigoAjusteGIA when no sub-item comes) and the CR=30 DIPAM lines (municipality translated
    ''' by PegarCidade), both through Gia. SemMovimento writes the header records alone.
    ''' </summary>
    Public Shared Function LinhasGiaSP(ByVal Gia As TORROREXGia, ByVal Dados As DataSet, ByVal IE As String, ByVal CNPJ As String, ByVal CNAE As String,
                                       ByVal Ano As String, ByVal Mes As String, ByVal RegimeTributario As String, ByVal TipoGia As String,
                                       ByVal SemMovimento As Boolean, ByVal Geracao As Date, ByVal Centralizador As String) As List(Of String)
        Dim Cabecalho As DataRow = RegistrosGia(Dados, "05").FirstOrDefault
        Dim CFOPs As List(Of DataRow) = If(SemMovimento, New List(Of DataRow), RegistrosGia(Dados, "10"))
        Dim Interestaduais As List(Of DataRow) = If(SemMovimento, New List(Of DataRow), RegistrosGia(Dados, "14"))
        Dim Ocorrencias As List(Of DataRow) = If(SemMovimento, New List(Of DataRow), RegistrosGia(Dados, "20"))
        Dim Dipam As List(Of DataRow) = If(SemMovimento, New List(Of DataRow), RegistrosGia(Dados, "30"))

        Dim Linhas As New List(Of String)
        Linhas.Add("01" & "01" & Format(Geracao, "yyyyMMdd") & Format(Geracao, "HHmmss") & "0000" & "0210" & "0001")

        Linhas.Add("05" & GiaCodigo(IE, 12) & GiaCodigo(CNPJ, 14) & GiaCodigo(CNAE, 7) & GiaCodigo(RegimeTributario, 2) &
                   Ano & Mes & "000000" & GiaCodigo(TipoGia, 2) & If(CFOPs.Count > 0, "1", "0") & "0" &
                   GiaValor(Campo(Cabecalho, "SaldoCredorAnterior"), 15) & GiaValor(Campo(Cabecalho, "SaldoCredorAnteriorST"), 15) &
                   GiaCodigo("", 14) & "0" & GiaValor(Campo(Cabecalho, "ICMSFixadoPeriodo"), 15) & GiaCodigo("", 32) &
                   "0000" & GiaCodigo(CFOPs.Count, 4) & GiaCodigo(Ocorrencias.Count, 4) & GiaCodigo(Dipam.Count, 4) & "0000")

        For Each CFOP As DataRow In CFOPs
            Dim Codigo As String = GiaCodigo(Campo(CFOP, "CFOP"), 4)
            Dim Detalhes As List(Of DataRow) = Interestaduais.FindAll(Function(d) GiaCodigo(Campo(d, "CFOP"), 4) = Codigo)
            Linhas.Add("10" & Codigo & "00" &
                       GiaValor(Campo(CFOP, "ValorContabil"), 15) & GiaValor(Campo(CFOP, "BaseCalculo"), 15) &
                       GiaValor(Campo(CFOP, "Imposto"), 15) & GiaValor(Campo(CFOP, "IsentasNaoTributadas"), 15) &
                       GiaValor(Campo(CFOP, "Outras"), 15) & GiaValor(Campo(CFOP, "ImpostoRetidoST"), 15) &
                       GiaValor(Campo(CFOP, "ImpostoRetidoSubstitutoST"), 15) & GiaValor(Campo(CFOP, "ImpostoRetidoSubstituido"), 15) &
                       GiaValor(Campo(CFOP, "OutrosImpostos"), 15) & GiaCodigo(Detalhes.Count, 4))
            For Each Detalhe As DataRow In Detalhes
                Linhas.Add("14" & GiaCodigo(Campo(Detalhe, "UF"), 2) &
                           GiaValor(Campo(Detalhe, "ValorContabil1"), 15) & GiaValor(Campo(Detalhe, "BaseCalculo1"), 15) &
                           GiaValor(Campo(Detalhe, "ValorContabil2"), 15) & GiaValor(Campo(Detalhe, "BaseCalculo2"), 15) &
                           GiaValor(Campo(Detalhe, "Imposto"), 15) & GiaValor(Campo(Detalhe, "Outras"), 15) &
                           GiaValor(Campo(Detalhe, "ICMSCobradoST"), 15) & GiaValor(Campo(Detalhe, "PetroleoEnergia"), 15) &
                           GiaValor(Campo(Detalhe, "OutrosProdutos"), 15) & GiaCodigo(Campo(Detalhe, "Beneficio"), 1) & "0000")
            Next
        Next

        For Each Ocorrencia As DataRow In Ocorrencias
            Dim SubItem As String = Campo(Ocorrencia, "CodSubItem").ToString.Trim
            If SubItem.Length = 0 Then SubItem = Gia.PegaCodigoAjusteGIA(Campo(Ocorrencia, "COD_AJ_APUR").ToString.Trim, Centralizador)
            Linhas.Add("20" & GiaCodigo(SubItem, 5) & GiaValor(Campo(Ocorrencia, "Valor"), 15) &
                       GiaCodigo(Campo(Ocorrencia, "PropriaST"), 1) & GiaTexto(Campo(Ocorrencia, "FLegal"), 100) &
                       GiaTexto(Campo(Ocorrencia, "Ocorrencia"), 300) & "0000" & "0000" & "0000" & "0000")
        Next

        For Each Linha As DataRow In Dipam
            Linhas.Add("30" & GiaCodigo(Campo(Linha, "CodDIP"), 2) &
                       GiaCodigo(Gia.PegarCidade(Campo(Linha, "CodigoCidadeSPED").ToString.Trim, "SP"), 5) &
                       GiaValor(Campo(Linha, "Valor"), 15))
        Next

        Return Linhas
    End Function

    ''' <summary>Regime code of the GIA for the option checked on the tab (01 RPA, 02 RES, 03 RPA-dispensado, 04 Simples-ST).</summary>
    Private Shared Function RegimeGia(ByVal RPA As RadioButton, ByVal RES As RadioButton, ByVal Dispensado As RadioButton, ByVal Simples As RadioButton) As String
        If RES.Checked Then Return "02"
        If Dispensado.Checked Then Return "03"
        If Simples.Checked Then Return "04"
        Return "01"
    End Function

    Private Sub GIA_SP(ByVal Origem As String)
        Dim Linhas As List(Of String) = LinhasGiaSP(TORROREXGia, DataSet, CaixaEntradaIE, CaixaEntrada, CaixaEntradaCNAE, ANO, MES,
                                                    RegimeGia(rbRPASP, rbRESSP, rbDispensadoSP, rbSimplesSP),
                                                    If(rbSubstitutivaSP.Checked, "02", "01"),
                                                    Origem = "mnuGiaSemMovimento", Now, Centralizador)
        GravaArquivoGia(Linhas)
    End Sub

#End Region

#Region " GIA (RJ) e DAPI (MG) "

    ''' <summary>
    ''' The lines of a file whose records the procedure lays out: every row with a Registro, in the
    ''' order of the tables and rows, as Registro followed by its other columns in their order
    ''' (amounts with two implied decimals in 15 positions, dates as yyyyMMdd, text as returned).
    ''' Cabecalho, when given, fills the columns of the first record that come empty (the values the
    ''' screen holds: declaration number, representative, accountant, regime, type). SemMovimento
    ''' keeps only that first record.
    ''' </summary>
    Public Shared Function LinhasGiaProcedimento(ByVal Dados As DataSet, ByVal Cabecalho As Dictionary(Of String, String),
                                                 ByVal SemMovimento As Boolean) As List(Of String)
        Dim Linhas As New List(Of String)
        If Dados Is Nothing Then Return Linhas
        For Each Tabela As DataTable In Dados.Tables
            If Not Tabela.Columns.Contains("Registro") Then Continue For
            For Each Linha As DataRow In Tabela.Rows
                Dim Primeira As Boolean = Linhas.Count = 0
                If SemMovimento And Not Primeira Then Return Linhas
                Dim Texto As String = Linha("Registro").ToString.Trim
                For Each Coluna As DataColumn In Tabela.Columns
                    If Coluna.ColumnName = "Registro" Then Continue For
                    Dim Valor As Object = Linha(Coluna)
                    If Primeira AndAlso Cabecalho IsNot Nothing AndAlso Cabecalho.ContainsKey(Coluna.ColumnName) AndAlso
                       (IsDBNull(Valor) OrElse Valor.ToString.Trim.Length = 0) Then
                        Texto &= Cabecalho(Coluna.ColumnName)
                    ElseIf IsDBNull(Valor) Then
                        Texto &= ""
                    ElseIf TypeOf Valor Is Decimal Or TypeOf Valor Is Double Or TypeOf Valor Is Single Then
                        Texto &= GiaValor(Valor, 15)
                    ElseIf TypeOf Valor Is Date Then
                        Texto &= Format(CDate(Valor), "yyyyMMdd")
                    Else
                        Texto &= Valor.ToString
                    End If
                Next
                Linhas.Add(Texto)
            Next
        Next
        Return Linhas
    End Function

    Private Sub GIA_RJ(ByVal Origem As String, ByVal UltimoIDGiaRJ As String)
        Dim Cabecalho As New Dictionary(Of String, String) From {
            {"NumeroDeclaracao", UltimoIDGiaRJ},
            {"RegimeTributario", RegimeGia(rbRPARJ, rbRESRJ, rbDispensadoRJ, rbSimplesRJ)},
            {"TipoDeclaracao", If(rbSubstitutivaRJ.Checked, "S", "N")},
            {"RepresentanteLegalNome", txtRepresentanteLegalNome.Text.Trim.ToUpper},
            {"RepresentanteLegalDDD", txtRepresentanteLegalDDD.Text.Trim},
            {"RepresentanteLegalTelefone", txtRepresentanteLegalTelefone.Text.Trim},
            {"ContabilistaNome", CaixaEntradaContadorNome},
            {"ContabilistaCRC", CaixaEntradaContadorCRC},
            {"ContabilistaCPF", CaixaEntradaContadorCPF},
            {"ContabilistaEmail", CaixaEntradaContadorEmail},
            {"ContabilistaDDD", txtContabilistaDDD.Text.Trim},
            {"ContabilistaTelefone", txtContabilistaTelefone.Text.Trim},
            {"Observacao", txtObservacao.Text.Trim},
            {"ObservacaoST", txtObservacaoST.Text.Trim}}
        GravaArquivoGia(LinhasGiaProcedimento(DataSet, Cabecalho, Origem = "mnuGiaSemMovimento"))
    End Sub

    Private Sub GIA_MG(ByVal Origem As String)
        Dim Cabecalho As New Dictionary(Of String, String) From {
            {"RegimeTributario", RegimeGia(rbRPAMG, rbRESMG, rbDispensadoMG, rbSimplesMG)},
            {"TipoDeclaracao", If(rbSubstitutivaMG.Checked, "S", "N")}}
        GravaArquivoGia(LinhasGiaProcedimento(DataSet, Cabecalho, Origem = "mnuGiaSemMovimento"))
    End Sub

#End Region

    ''' <summary>Appends the lines to ArquivoSaida (CR LF, the machine's ANSI code page) and says so.</summary>
    Private Sub GravaArquivoGia(ByVal Linhas As List(Of String))
        For Each Linha As String In Linhas
            System.IO.File.AppendAllText(ArquivoSaida, Linha & vbNewLine, System.Text.Encoding.Default)
        Next
        MsgBox("Arquivo Gerado: " & ArquivoSaida, MsgBoxStyle.Information, "MENSAGEM")
    End Sub

End Class
