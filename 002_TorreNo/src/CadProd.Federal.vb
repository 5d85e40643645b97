''' <summary>
''' The coherence checks of the product register that the federal TXT (frmTORROREXGerarTXTFederal)
''' runs before it generates: each reads the items of the period's documents (Buffer_C100) of every
''' inbox of the company root (the first 8 digits of the CNPJ) and returns one line per finding,
''' in the columns of the header the screen prints above it; "" when nothing is found.
''' CaixaEntrada limits the check to one inbox when given; Tipo is the SPED it runs for ("F", the
''' EFD Contribuicoes), which reads the same documents.
''' </summary>
Partial Public Class CadProd

    ''' <summary>
    ''' Items of the documents whose product is missing from the register (Produtos) or has no
    ''' NCM there: "COD_MOD - E/S   Caixa Entrada  - Produto".
    ''' </summary>
    Public Function ProcessaCoerenciaCadastro(ByVal Ano As String, ByVal Mes As String, ByVal Raiz As String, ByVal CaixaEntrada As String, ByVal Tipo As String) As String
        Dim SQL As String = "SELECT DISTINCT b.COD_MOD, IND_OPER = case when b.IND_OPER = '0' then 'E' else 'S' end, b.CaixaEntrada, COD_ITEM = b.C170_COD_ITEM"
        SQL &= " FROM Buffer_C100 b (nolock)"
        SQL &= " LEFT JOIN Produtos p WITH (NOLOCK) ON p.Produto = b.C170_COD_ITEM AND p.cnpjcpfMandatorio = '99999999999999'"
        SQL &= FiltroDocumentos()
        SQL &= " AND ISNULL(ISNULL(p.Capitulo + p.Item, p.NCM), '') = ''"
        SQL &= " ORDER BY b.CaixaEntrada, COD_ITEM"
        Return Linhas(Consultar(Diversos.ConnectionStringDB, SQL, ValoresDocumentos(Ano, Mes, Raiz, CaixaEntrada)),
                      "{0,-7} - {1,-3}   {2,-14} - {3}", "COD_MOD", "IND_OPER", "CaixaEntrada", "COD_ITEM")
    End Function

    ''' <summary>
    ''' Products written with different NCMs in the inboxes of the same company root:
    ''' "CaixaEntrdada - Produto          - NCM ".
    ''' </summary>
    Public Function ProcessaCoerenciaCadastroNCM(ByVal Ano As String, ByVal Mes As String, ByVal Raiz As String, ByVal CaixaEntrada As String, ByVal Tipo As String) As String
        Dim SQL As String = "SELECT DISTINCT b.CaixaEntrada, COD_ITEM = b.C170_COD_ITEM, COD_NCM = b.R200_COD_NCM"
        SQL &= " FROM Buffer_C100 b (nolock)"
        SQL &= FiltroDocumentos()
        SQL &= " AND b.C170_COD_ITEM IN (SELECT c.C170_COD_ITEM FROM Buffer_C100 c (nolock)"
        SQL &= " WHERE c.CaixaEntrada LIKE ? AND c.Ano = ? AND c.Mes = ?"
        SQL &= " GROUP BY c.C170_COD_ITEM HAVING COUNT(DISTINCT c.R200_COD_NCM) > 1)"
        SQL &= " ORDER BY COD_ITEM, b.CaixaEntrada"
        Dim Valores As New List(Of Object)(ValoresDocumentos(Ano, Mes, Raiz, CaixaEntrada))
        Valores.AddRange(New Object() {Raiz.Trim & "%", CInt(Val(Ano)).ToString("0000"), CInt(Val(Mes)).ToString("00")})
        Return Linhas(Consultar(Diversos.ConnectionStringDB, SQL, Valores.ToArray),
                      "{0,-13}   {1,-14}   {2}", "CaixaEntrada", "COD_ITEM", "COD_NCM")
    End Function

    ''' <summary>
    ''' Items whose written NCM differs from the register's: CaixaEntrada, COD_ITEM, COD_NCM,
    ''' NCM_CADPROD, IND_OPER, COD_MOD, CFOP separated by tabs. SQLPlanilha receives the same query
    ''' as text for the Excel export (ExportSQL2XLS runs text only; its values are the period as
    ''' numbers and the root as digits).
    ''' </summary>
    Public Function ProcessaOcorrenciaNCMDivergenteCadastro(ByVal Ano As String, ByVal Mes As String, ByVal Raiz As String, ByVal CaixaEntrada As String, ByVal Tipo As String, ByRef SQLPlanilha As String) As String
        Dim Colunas As String = "SELECT DISTINCT b.CaixaEntrada, COD_ITEM = b.C170_COD_ITEM, COD_NCM = b.R200_COD_NCM, NCM_CADPROD = ISNULL(p.Capitulo + p.Item, p.NCM),"
        Colunas &= " IND_OPER = case when b.IND_OPER = '0' then 'E' else 'S' end, b.COD_MOD, CFOP = b.C170_CFOP"
        Colunas &= " FROM Buffer_C100 b (nolock)"
        Colunas &= " JOIN Produtos p WITH (NOLOCK) ON p.Produto = b.C170_COD_ITEM AND p.cnpjcpfMandatorio = '99999999999999'"
        Dim Divergencia As String = " AND ISNULL(p.Capitulo + p.Item, p.NCM) <> b.R200_COD_NCM ORDER BY b.CaixaEntrada, COD_ITEM"

        Dim Digitos As String = New String(If(Raiz, "").Where(Function(c) Char.IsDigit(c)).ToArray)
        SQLPlanilha = Colunas & " WHERE b.CaixaEntrada LIKE '" & Digitos & "%'" &
                      " AND b.Ano = '" & CInt(Val(Ano)).ToString("0000") & "' AND b.Mes = '" & CInt(Val(Mes)).ToString("00") & "'" & Divergencia
        If If(CaixaEntrada, "").Trim.Length > 0 Then
            SQLPlanilha = SQLPlanilha.Replace(" ORDER BY", " AND b.CaixaEntrada = '" & New String(CaixaEntrada.Where(Function(c) Char.IsDigit(c)).ToArray) & "' ORDER BY")
        End If

        Return Linhas(Consultar(Diversos.ConnectionStringDB, Colunas & FiltroDocumentos() & Divergencia, ValoresDocumentos(Ano, Mes, Raiz, CaixaEntrada)),
                      "{0}" & vbTab & "{1}" & vbTab & "{2}" & vbTab & "    {3}" & vbTab & "  {4}" & "  {5}" & "   {6}",
                      "CaixaEntrada", "COD_ITEM", "COD_NCM", "NCM_CADPROD", "IND_OPER", "COD_MOD", "CFOP")
    End Function

    ''' <summary>The WHERE on the period's documents; ValoresDocumentos gives its values in order.</summary>
    Private Shared Function FiltroDocumentos() As String
        Return " WHERE b.CaixaEntrada LIKE ? AND b.Ano = ? AND b.Mes = ? AND (? = '' OR b.CaixaEntrada = ?)"
    End Function

    Private Shared Function ValoresDocumentos(ByVal Ano As String, ByVal Mes As String, ByVal Raiz As String, ByVal CaixaEntrada As String) As Object()
        Dim Caixa As String = If(CaixaEntrada, "").Trim
        Return New Object() {If(Raiz, "").Trim & "%", CInt(Val(Ano)).ToString("0000"), CInt(Val(Mes)).ToString("00"), Caixa, Caixa}
    End Function

    ''' <summary>One line (preceded by a line break) per row, with the columns in the layout's order.</summary>
    Private Shared Function Linhas(ByVal Tabela As DataTable, ByVal Layout As String, ByVal ParamArray Campos() As String) As String
        Dim Texto As New System.Text.StringBuilder
        For Each Linha As DataRow In Tabela.Rows
            Texto.Append(vbCrLf & String.Format(Layout, Campos.Select(Function(c) CObj(Linha(c).ToString.Trim)).ToArray))
        Next
        Return Texto.ToString
    End Function

End Class
