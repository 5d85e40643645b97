''' <summary>
''' The ICMS adjustments of the EFD ICMS/IPI apuração (block E): E111 (ajuste da apuração), its
''' children E112 (informações adicionais: processo/visto), E113 (documentos do ajuste), E115
''' (informações adicionais da apuração) and E116 (obrigações a recolher). One instance holds
''' the fields of one record; REG tells which one the caller is filling. The rows are kept per
''' CaixaEntrada, ANO, MES and OrigemTela, the screen or rule that generated them (0 to 9 and
''' 14 and 200 to 250 are typed by hand on frmE111; the others come from the automatic rules,
''' see frmE111's legend). The SPED database is used when its connection string is given,
''' the centralizer's otherwise; the adjustment codes come from the centralizer
''' (TORROREXCodAjusteE111 and the COD_AJ_APUR_nn columns of TORROREXCaixaEntrada).
''' The ICMS-DIFAL/FCP counterpart (E311/E313/E316) is 002's E311.
''' </summary>
Public Class E111

    Private ConnectionStringSPED As String = ""
    Private ConnectionStringCENTRALIZADOR As String = ""
    Private ConnectionStringMYGASGER As String = ""
    Private CaixaEntrada As String = ""

    Public REG As String = ""
    Public COD_AJ_APUR As String = ""
    Public DESCR_COMPL_AJ As String = ""
    Public VL_AJ_APUR As String = ""
    Public NUM_DA As String = ""
    Public NUM_PROC As String = ""
    Public IND_PROC As String = ""
    Public PROCESSO As String = ""
    Public TXT_COMPL As String = ""
    Public COD_PART As String = ""
    Public COD_MOD As String = ""
    Public SER As String = ""
    Public oSUB As String = ""
    Public NUM_DOC As String = ""
    Public DT_DOC As String = ""
    Public CHV_DOC As String = ""
    Public COD_ITEM As String = ""
    Public NUM_ITEM As String = ""
    Public VL_AJ_ITEM As String = ""
    Public IND_OPER As String = ""
    Public IND_EMIT As String = ""
    Public COD_SIT As String = ""
    Public COD_INF_ADIC As String = ""
    Public VL_INF_ADIC As String = ""
    Public Sequencial As String = ""
    Public COD_OR As String = ""
    Public VL_OR As String = ""
    Public DT_VCTO As String = ""
    Public COD_REC As String = ""
    Public MES As String = ""
    Public ANO As String = ""
    Public OrigemTela As String = ""
    Public FundamentacaoLegalParaGIA As String = ""
    Public Observacoes As String = ""
    Public VistoEletronico As String = ""
    ''' <summary>The other establishment of a transfer of balance to/from the centralizer (GIA).</summary>
    Public CNPJ_COMPL As String = ""
    Public INSCR_EST As String = ""

    Public Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)
        ConnectionStringMYGASGER = If(_ConnectionStringMYGASGER, "")
        ConnectionStringCENTRALIZADOR = If(_ConnectionStringCENTRALIZADOR, "")
        ConnectionStringSPED = If(_ConnectionStringSPED, "")
        CaixaEntrada = If(_CaixaEntrada, "").Trim
    End Sub

#Region "Apoio"
    ''' <summary>The SPED base when given, the centralizer's otherwise.</summary>
    Private Function Base() As String
        If ConnectionStringSPED.Trim.Length > 0 Then Return ConnectionStringSPED
        Return ConnectionStringCENTRALIZADOR
    End Function

    Private Function Periodo() As Object()
        Return New Object() {CaixaEntrada, CInt(Val(ANO)), CInt(Val(MES))}
    End Function

    Private Shared Function Juntar(ByVal Primeiros As Object(), ByVal ParamArray Outros As Object()) As Object()
        Dim Lista As New List(Of Object)(Primeiros)
        Lista.AddRange(Outros)
        Return Lista.ToArray
    End Function

    ''' <summary>An amount as typed ("1.234,56"), read from the database ("1234.56") or a number.</summary>
    Friend Shared Function Valor(ByVal Texto As Object) As Decimal
        Return CDec(TORROREXMonitorFuncoes.MyVal(Texto))
    End Function

    ''' <summary>A date as the screens write it (dd/MM/yyyy, with or without the time); Nothing (NULL) when empty.</summary>
    Friend Shared Function Data(ByVal Texto As String) As Object
        If Texto Is Nothing OrElse Texto.Trim.Length = 0 Then Return DBNull.Value
        Dim Lida As Date
        If Date.TryParseExact(Texto.Trim.Split(" "c)(0), New String() {"dd/MM/yyyy", "d/M/yyyy", "yyyy/MM/dd", "yyyy-MM-dd"},
                              Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Lida) Then Return Lida
        Return CDate(Texto)
    End Function

    ''' <summary>Origins typed by hand on frmE111 (0 to 9, 14, 200 to 250); the others are rebuilt by the rules.</summary>
    Friend Shared Function OrigemManual(ByVal Origem As String) As Boolean
        Dim N As Integer = CInt(Val(Origem))
        Return (N >= 0 And N <= 9) Or N = 14 Or (N >= 200 And N <= 250)
    End Function

    Private Shared Sub MostraErro(ByVal ex As Exception)
        If TypeOf ex Is OleDb.OleDbException Then
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Else
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End If
    End Sub

    ''' <summary>
    ''' The default complement and GIA legal basis of the adjustment of an origin: the origin
    ''' names the column of the inbox row (TORROREXCaixaEntrada) that holds its code, e.g. origin
    ''' 44 reads COD_AJ_APUR_44; origin 11 reads COD_AJ_APUR and 12 COD_AJ_APUR_ENTRADA.
    ''' Manual origins have no default: the outputs stay as they came.
    ''' </summary>
    Private Sub ComplementoPadrao(ByRef DESCR_COMPL_AJ As String, ByRef FundamentacaoLegalParaGIA As String, ByVal Origem As String)
        If OrigemManual(Origem) Then Exit Sub
        Dim Coluna As String
        Select Case CInt(Val(Origem))
            Case 11 : Coluna = "COD_AJ_APUR"
            Case 12 : Coluna = "COD_AJ_APUR_ENTRADA"
            Case Else : Coluna = "COD_AJ_APUR_" & CInt(Val(Origem)).ToString
        End Select
        Dim Dados As DataTable = AcessoBanco.Consultar(ConnectionStringCENTRALIZADOR,
            "SELECT a.DESCR_COMPL_AJ, a.FundamentacaoLegalParaGIA FROM TORROREXCodAjusteE111 a, TORROREXCaixaEntrada b" &
            " WHERE b.Identificacao = ? AND b." & Coluna & " = a.CodigoAjuste", CaixaEntrada)
        If Dados.Rows.Count <> 0 Then
            DESCR_COMPL_AJ = Dados.Rows(0)("DESCR_COMPL_AJ").ToString.Trim
            FundamentacaoLegalParaGIA = Dados.Rows(0)("FundamentacaoLegalParaGIA").ToString.Trim
        End If
    End Sub

    ''' <summary>
    ''' The SPED code (COD_AJ_APUR) of an adjustment code of the inbox (TORROREXCodAjusteE111);
    ''' "" when the inbox code is empty or unknown.
    ''' </summary>
    Public Sub Converte_Cod_Ajuste(ByVal CodigoAjuste_CaixaEntrada As String, ByRef COD_AJ_APUR As String)
        Try
            If If(CodigoAjuste_CaixaEntrada, "").Trim.Length = 0 Then
                COD_AJ_APUR = ""
                Exit Sub
            End If
            Dim Dados As DataTable = AcessoBanco.Consultar(ConnectionStringCENTRALIZADOR,
                "SELECT COD_AJ_APUR FROM TORROREXCodAjusteE111 WITH (NOLOCK) WHERE CodigoAjuste = ?", CodigoAjuste_CaixaEntrada.Trim)
            COD_AJ_APUR = If(Dados.Rows.Count = 0, "", Dados.Rows(0)(0).ToString.Trim)
        Catch ex As Exception
            MostraErro(ex)
        End Try
    End Sub
#End Region

#Region "E111"
    ''' <summary>
    ''' True when the adjustment code has E113 rows of the period that a rule generated (an
    ''' origin that is not typed by hand), so that a manual E111 needs its own E113.
    ''' </summary>
    Public Function ExisteE111ComE113GeradosAutomaticamente() As Boolean
        Try
            Dim Dados As DataTable = AcessoBanco.Consultar(Base(),
                "SELECT OrigemTela FROM E113 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_AJ_APUR = ?",
                Juntar(Periodo, COD_AJ_APUR))
            For Each Linha As DataRow In Dados.Rows
                If Not OrigemManual(Linha("OrigemTela").ToString) Then Return True
            Next
        Catch ex As Exception
            MostraErro(ex)
        End Try
        Return False
    End Function

    ''' <summary>Adds the E111 of the fields; False when it already exists (with a message) or fails.</summary>
    Public Function IncluirRegistroE111(ByVal OrigemTela As String, ByVal UF As String) As Boolean
        Try
            Dim Descricao As String = DESCR_COMPL_AJ
            Dim Fundamentacao As String = FundamentacaoLegalParaGIA
            If Descricao.Trim.Length = 0 Then ComplementoPadrao(Descricao, Fundamentacao, OrigemTela)

            Dim Existe As DataTable = AcessoBanco.Consultar(Base(),
                "SELECT COUNT(*) FROM E111 WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_AJ_APUR = ? AND OrigemTela = ?",
                Juntar(Periodo, COD_AJ_APUR, CInt(Val(OrigemTela))))
            If Val(Existe.Rows(0)(0).ToString) > 0 Then
                MsgBox("Lançamento já existente!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Return False
            End If

            AcessoBanco.Executar(Base(),
                "INSERT INTO E111 (CaixaEntrada, ANO, MES, COD_AJ_APUR, OrigemTela, DESCR_COMPL_AJ, FundamentacaoLegalParaGIA, VL_AJ_APUR, UF," &
                " Observacoes, VistoEletronico, CNPJ_COMPL, INSCR_EST) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                Juntar(Periodo, COD_AJ_APUR, CInt(Val(OrigemTela)), Descricao, Fundamentacao, Valor(VL_AJ_APUR), If(UF, ""),
                       Observacoes, VistoEletronico, CNPJ_COMPL, INSCR_EST))
            Return True
        Catch ex As Exception
            MostraErro(ex)
            Return False
        End Try
    End Function

    ''' <summary>Updates the complement, amount and GIA fields of the E111 of the code and origin.</summary>
    Public Function AlterarRegistroE111(ByVal OrigemTela As String, ByVal UF As String) As Boolean
        Try
            AcessoBanco.Executar(Base(),
                "UPDATE E111 SET DESCR_COMPL_AJ = ?, VL_AJ_APUR = ?, FundamentacaoLegalParaGIA = ?, Observacoes = ?, VistoEletronico = ?, UF = ?" &
                " WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_AJ_APUR = ? AND OrigemTela = ?",
                Juntar(New Object() {DESCR_COMPL_AJ, Valor(VL_AJ_APUR), FundamentacaoLegalParaGIA, Observacoes, VistoEletronico, If(UF, "")},
                       Juntar(Periodo, COD_AJ_APUR, CInt(Val(OrigemTela)))))
            Return True
        Catch ex As Exception
            MostraErro(ex)
            Return False
        End Try
    End Function

    ''' <summary>Deletes the E111 of the code and origin with its E112 and E113 rows.</summary>
    Public Function ExcluirRegistroE111(ByVal OrigemTela As String) As Boolean
        Try
            For Each Tabela As String In New String() {"E113", "E112", "E111"}
                AcessoBanco.Executar(Base(),
                    "DELETE FROM " & Tabela & " WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_AJ_APUR = ? AND OrigemTela = ?",
                    Juntar(Periodo, COD_AJ_APUR, CInt(Val(OrigemTela))))
            Next
            Return True
        Catch ex As Exception
            MostraErro(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes every adjustment of the period that the centralizer screen wrote under that
    ''' origin (the transfer and receipt of balance), whatever the code, with its E112/E113.
    ''' </summary>
    Public Function ExcluirAjustesCentralizadora(ByVal Origem As String) As Boolean
        Try
            If If(Origem, "").Trim.Length = 0 Then Return False
            For Each Tabela As String In New String() {"E113", "E112", "E111"}
                AcessoBanco.Executar(Base(), "DELETE FROM " & Tabela & " WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND OrigemTela = ?",
                                     Juntar(Periodo, CInt(Val(Origem))))
            Next
            Return True
        Catch ex As Exception
            MostraErro(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the E111 of one code and origin from its E113 items: the E111 goes, and comes
    ''' back with the sum of VL_AJ_ITEM when it is positive, with the complement of the inbox's
    ''' code (CodigoAjuste) or, without one, the DESCR_COMPL_AJ of the fields.
    ''' </summary>
    Public Function ReconstituiRegistroE111(ByVal CodigoAjuste As String, ByVal _COD_AJ_APUR As String, ByVal OrigemTela As String, ByVal _UF As String) As Boolean
        Try
            Return RefazE111(_COD_AJ_APUR, OrigemTela, _UF, DESCR_COMPL_AJ)
        Catch ex As Exception
            MostraErro(ex)
            Return False
        End Try
    End Function

    Private Function RefazE111(ByVal Codigo As String, ByVal Origem As String, ByVal UF As String, ByVal DescricaoAnterior As String) As Boolean
        AcessoBanco.Executar(Base(), "DELETE FROM E111 WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_AJ_APUR = ? AND OrigemTela = ?",
                             Juntar(Periodo, Codigo, CInt(Val(Origem))))
        Dim Soma As DataTable = AcessoBanco.Consultar(Base(),
            "SELECT VL_AJ_APUR = SUM(VL_AJ_ITEM) FROM E113 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_AJ_APUR = ? AND OrigemTela = ?",
            Juntar(Periodo, Codigo, CInt(Val(Origem))))
        Dim Total As Decimal = If(Soma.Rows.Count = 0, 0D, Valor(Soma.Rows(0)(0)))
        If Total <= 0 Then Return True
        Dim Descricao As String = ""
        Dim Fundamentacao As String = ""
        ComplementoPadrao(Descricao, Fundamentacao, Origem)
        If Descricao.Trim.Length = 0 Then Descricao = If(DescricaoAnterior, "")
        AcessoBanco.Executar(Base(),
            "INSERT INTO E111 (CaixaEntrada, ANO, MES, COD_AJ_APUR, OrigemTela, DESCR_COMPL_AJ, FundamentacaoLegalParaGIA, VL_AJ_APUR, UF) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
            Juntar(Periodo, Codigo, CInt(Val(Origem)), Descricao, Fundamentacao, Math.Round(Total, 2), If(UF, "")))
        Return True
    End Function

    ''' <summary>
    ''' Rebuilds, before the grid shows them, the E111 of the period that rest on E113 items
    ''' generated by the rules (every code and origin with E113 rows, origins typed by hand
    ''' excepted, since their amount is typed).
    ''' </summary>
    Public Function ReconstituiRegistroE111Geral() As Boolean
        Try
            Dim Grupos As DataTable = AcessoBanco.Consultar(Base(),
                "SELECT t.COD_AJ_APUR, t.OrigemTela, UF = MAX(t.UF), DESCR_COMPL_AJ = MAX(e.DESCR_COMPL_AJ)" &
                " FROM E113 t WITH (NOLOCK) LEFT JOIN E111 e WITH (NOLOCK) ON e.CaixaEntrada = t.CaixaEntrada AND e.ANO = t.ANO AND e.MES = t.MES" &
                " AND e.COD_AJ_APUR = t.COD_AJ_APUR AND e.OrigemTela = t.OrigemTela" &
                " WHERE t.CaixaEntrada = ? AND t.ANO = ? AND t.MES = ? GROUP BY t.COD_AJ_APUR, t.OrigemTela", Periodo)
            For Each Linha As DataRow In Grupos.Rows
                If OrigemManual(Linha("OrigemTela").ToString) Then Continue For
                RefazE111(Linha("COD_AJ_APUR").ToString.Trim, Linha("OrigemTela").ToString, Linha("UF").ToString.Trim, Linha("DESCR_COMPL_AJ").ToString.Trim)
            Next
            Return True
        Catch ex As Exception
            MostraErro(ex)
            Return False
        End Try
    End Function

    ''' <summary>The E111 of the period whose code is in Filtro, an SQL list "('SP000220','SP000221')" of the combo's codes.</summary>
    Public Sub PopulaGridE111(ByRef dgv As DataGridView, ByVal _Mes As String, ByVal _Ano As String, ByVal Filtro As String)
        Try
            dgv.Columns.Clear()
            Dim Codigos As List(Of String) = CodigosDoFiltro(Filtro)
            Dim SQL As String = "SELECT COD_AJ_APUR, OrigemTela = right('000' + convert(varchar(3), OrigemTela), 3), DESCR_COMPL_AJ, VL_AJ_APUR, UF" &
                                " FROM E111 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ?"
            Dim Valores As New List(Of Object) From {CaixaEntrada, CInt(Val(_Ano)), CInt(Val(_Mes))}
            If Codigos.Count = 0 Then
                SQL &= " AND 1 = 0"
            Else
                SQL &= " AND COD_AJ_APUR IN (" & String.Join(",", Enumerable.Repeat("?", Codigos.Count)) & ")"
                Valores.AddRange(Codigos)
            End If
            SQL &= " ORDER BY COD_AJ_APUR, OrigemTela"
            dgv.DataSource = AcessoBanco.Consultar(Base(), SQL, Valores.ToArray)
        Catch ex As Exception
            MostraErro(ex)
        End Try
    End Sub

    ''' <summary>The codes of an SQL list as the screen builds it: "('A','B''C')" gives A and B'C; "(" (no items) gives none.</summary>
    Friend Shared Function CodigosDoFiltro(ByVal Filtro As String) As List(Of String)
        Dim Codigos As New List(Of String)
        For Each Achado As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(If(Filtro, ""), "'((?:[^']|'')*)'")
            Codigos.Add(Achado.Groups(1).Value.Replace("''", "'"))
        Next
        Return Codigos
    End Function
#End Region

#Region "E112, E113, E115"
    ''' <summary>The E112 of the code and origin: NUM_DA, NUM_PROC (the electronic visa), IND_PROC, PROCESSO, TXT_COMPL.</summary>
    Public Function IncluirRegistroE112(ByVal OrigemTela As String) As Boolean
        Try
            AcessoBanco.Executar(Base(), "DELETE FROM E112 WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_AJ_APUR = ? AND OrigemTela = ?",
                                 Juntar(Periodo, COD_AJ_APUR, CInt(Val(OrigemTela))))
            AcessoBanco.Executar(Base(),
                "INSERT INTO E112 (CaixaEntrada, ANO, MES, COD_AJ_APUR, OrigemTela, NUM_DA, NUM_PROC, IND_PROC, PROC, TXT_COMPL) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                Juntar(Periodo, COD_AJ_APUR, CInt(Val(OrigemTela)), NUM_DA, NUM_PROC, IND_PROC, PROCESSO, TXT_COMPL))
            Return True
        Catch ex As Exception
            MostraErro(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The E113 (document of the adjustment) of the fields, replacing the one of the same
    ''' document item, code and origin. Errors reach the caller, which reports them per row.
    ''' </summary>
    Public Function IncluirRegistroE113(ByVal OrigemTela As String) As Boolean
        AcessoBanco.Executar(Base(),
            "DELETE FROM E113 WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_AJ_APUR = ? AND OrigemTela = ?" &
            " AND COD_PART = ? AND COD_MOD = ? AND SER = ? AND SUB = ? AND NUM_DOC = ? AND NUM_ITEM = ?",
            Juntar(Periodo, COD_AJ_APUR, CInt(Val(OrigemTela)), COD_PART, COD_MOD, SER, oSUB, NUM_DOC, NUM_ITEM))
        AcessoBanco.Executar(Base(),
            "INSERT INTO E113 (CaixaEntrada, ANO, MES, COD_AJ_APUR, OrigemTela, COD_PART, COD_MOD, SER, SUB, NUM_DOC, DT_DOC, COD_ITEM, NUM_ITEM," &
            " VL_AJ_ITEM, IND_OPER, CHV_DOCe) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
            Juntar(Periodo, COD_AJ_APUR, CInt(Val(OrigemTela)), COD_PART, COD_MOD, SER, oSUB, NUM_DOC, Data(DT_DOC), COD_ITEM, NUM_ITEM,
                   Valor(VL_AJ_ITEM), IND_OPER, CHV_DOC))
        Return True
    End Function

    ''' <summary>The E115 (informação adicional da apuração) of COD_INF_ADIC: VL_INF_ADIC and DESCR_COMPL_AJ.</summary>
    Public Function IncluirRegistroE115() As Boolean
        Try
            AcessoBanco.Executar(Base(),
                "INSERT INTO E115 (CaixaEntrada, ANO, MES, COD_INF_ADIC, VL_INF_ADIC, DESCR_COMPL_AJ) VALUES (?, ?, ?, ?, ?, ?)",
                Juntar(Periodo, COD_INF_ADIC, Valor(VL_INF_ADIC), DESCR_COMPL_AJ))
            Return True
        Catch ex As Exception
            MostraErro(ex)
            Return False
        End Try
    End Function

    Public Function ExcluirRegistroE115() As Boolean
        Try
            AcessoBanco.Executar(Base(), "DELETE FROM E115 WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_INF_ADIC = ?",
                                 Juntar(Periodo, COD_INF_ADIC))
            Return True
        Catch ex As Exception
            MostraErro(ex)
            Return False
        End Try
    End Function

    ''' <summary>The invoice of CHV_DOC in the period's documents (Buffer_C100): participant, model, series, number, date.</summary>
    Public Function PesquisaNF() As Boolean
        Try
            Dim Dados As DataTable = AcessoBanco.Consultar(Base(),
                "SELECT TOP 1 COD_PART, COD_MOD, SER, NUM_DOC, DT_DOC, IND_OPER, IND_EMIT, COD_SIT, CHV_NFE FROM Buffer_C100 WITH (NOLOCK)" &
                " WHERE CaixaEntrada = ? AND CHV_NFE = ?", CaixaEntrada, CHV_DOC.Trim)
            If Dados.Rows.Count = 0 Then Return False
            Dim Linha As DataRow = Dados.Rows(0)
            COD_PART = Linha("COD_PART").ToString.Trim
            COD_MOD = Linha("COD_MOD").ToString.Trim
            SER = Linha("SER").ToString.Trim
            NUM_DOC = Linha("NUM_DOC").ToString.Trim
            DT_DOC = If(IsDBNull(Linha("DT_DOC")), "", Format(CDate(Linha("DT_DOC")), "dd/MM/yyyy"))
            IND_OPER = Linha("IND_OPER").ToString.Trim
            IND_EMIT = Linha("IND_EMIT").ToString.Trim
            COD_SIT = Linha("COD_SIT").ToString.Trim
            CHV_DOC = Linha("CHV_NFE").ToString.Trim
            Return True
        Catch ex As Exception
            MostraErro(ex)
            Return False
        End Try
    End Function

    ''' <summary>The item COD_ITEM of the invoice (key, or series and number): its code and NUM_ITEM.</summary>
    Public Function PesquisaItemNF() As Boolean
        Try
            Dim Dados As DataTable = AcessoBanco.Consultar(Base(),
                "SELECT TOP 1 C170_COD_ITEM, C170_NUM_ITEM FROM Buffer_C100 WITH (NOLOCK)" &
                " WHERE CaixaEntrada = ? AND (CHV_NFE = ? OR (SER = ? AND NUM_DOC = ?)) AND C170_COD_ITEM = ?",
                CaixaEntrada, CHV_DOC.Trim, SER.Trim, NUM_DOC.Trim, COD_ITEM.Trim)
            If Dados.Rows.Count = 0 Then Return False
            COD_ITEM = Dados.Rows(0)("C170_COD_ITEM").ToString.Trim
            NUM_ITEM = Dados.Rows(0)("C170_NUM_ITEM").ToString.Trim
            Return True
        Catch ex As Exception
            MostraErro(ex)
            Return False
        End Try
    End Function

    ''' <summary>The E113 of the code with the CFOP of each item (Buffer_C100), for the E113 report.</summary>
    Public Sub Busca_CFOP(ByRef DtResultados As DataSet, ByVal _Mes As String, ByVal _Ano As String)
        Try
            DtResultados.Clear()
            Dim Tabela As DataTable = AcessoBanco.Consultar(Base(),
                "SELECT e.COD_PART, e.COD_MOD, e.SER, e.SUB, e.NUM_DOC, e.DT_DOC, e.VL_AJ_ITEM, e.COD_ITEM, e.NUM_ITEM, CFOP = b.C170_CFOP" &
                " FROM E113 e WITH (NOLOCK), Buffer_C100 b WITH (NOLOCK)" &
                " WHERE e.CaixaEntrada = b.CaixaEntrada AND e.ANO = b.Ano AND e.MES = b.Mes AND e.NUM_DOC = b.NUM_DOC AND e.SER = b.SER" &
                " AND e.COD_PART = b.COD_PART AND e.COD_MOD = b.COD_MOD AND e.IND_OPER = b.IND_OPER AND e.NUM_ITEM = b.C170_NUM_ITEM" &
                " AND e.CaixaEntrada = ? AND e.ANO = ? AND e.MES = ? AND e.COD_AJ_APUR = ?",
                CaixaEntrada, CInt(Val(_Ano)), CInt(Val(_Mes)), COD_AJ_APUR)
            If DtResultados.Tables.Contains("Tabela") Then DtResultados.Tables.Remove("Tabela")
            DtResultados.Tables.Add(Tabela)
        Catch ex As Exception
            MostraErro(ex)
        End Try
    End Sub
#End Region

#Region "E116"
    ''' <summary>Reads the E116 of COD_OR and Sequencial into the fields.</summary>
    Public Function SelectRegistroE116() As Boolean
        Try
            Dim Dados As DataTable = AcessoBanco.Consultar(Base(),
                "SELECT * FROM E116 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_OR = ? AND Sequencial = ?",
                Juntar(Periodo, COD_OR, Sequencial))
            If Dados.Rows.Count <> 0 Then
                Dim Linha As DataRow = Dados.Rows(0)
                Sequencial = Linha("Sequencial").ToString.Trim
                COD_OR = Linha("COD_OR").ToString.Trim
                VL_OR = Linha("VL_OR").ToString.Trim
                DT_VCTO = If(IsDBNull(Linha("DT_VCTO")), "", Format(CDate(Linha("DT_VCTO")), "dd/MM/yyyy"))
                COD_REC = Linha("COD_REC").ToString.Trim
                NUM_PROC = Linha("NUM_PROC").ToString.Trim
                IND_PROC = Linha("IND_PROC").ToString.Trim
                PROCESSO = Linha("PROCESSO").ToString.Trim
                TXT_COMPL = Linha("TXT_COMPL").ToString.Trim
            End If
            Return True
        Catch ex As Exception
            MostraErro(ex)
            Return False
        End Try
    End Function

    ''' <summary>Adds the E116 of the fields under the next Sequencial of its COD_OR (MES_REF = MMyyyy).</summary>
    Public Function IncluirRegistroE116() As Boolean
        Try
            Dim Ultimo As DataTable = AcessoBanco.Consultar(Base(),
                "SELECT UltimoSequencial = ISNULL(MAX(Sequencial), 0) FROM E116 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_OR = ?",
                Juntar(Periodo, COD_OR))
            Sequencial = CStr(CInt(Val(If(Ultimo.Rows.Count = 0, "0", Ultimo.Rows(0)(0).ToString))) + 1)
            AcessoBanco.Executar(Base(),
                "INSERT INTO E116 (CaixaEntrada, ANO, MES, Sequencial, COD_OR, VL_OR, DT_VCTO, COD_REC, NUM_PROC, IND_PROC, PROCESSO, TXT_COMPL, MES_REF, OrigemTela)" &
                " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                Juntar(Periodo, Sequencial, COD_OR, Valor(VL_OR), Data(DT_VCTO), COD_REC, NUM_PROC, IND_PROC, PROCESSO, TXT_COMPL,
                       Format(CInt(Val(MES)), "00") & Format(CInt(Val(ANO)), "0000"), CInt(Val(OrigemTela))))
            Return True
        Catch ex As Exception
            MostraErro(ex)
            Return False
        End Try
    End Function

    ''' <summary>Deletes the E116 of the period that came from that origin.</summary>
    Public Function ExcluirRegistroE116OrigemTela(ByVal OrigemTela As String) As Boolean
        Try
            AcessoBanco.Executar(Base(), "DELETE FROM E116 WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND OrigemTela = ?",
                                 Juntar(Periodo, CInt(Val(OrigemTela))))
            Return True
        Catch ex As Exception
            MostraErro(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The automatic E116 of RJ for a group of origins: the one of the first origin goes, and
    ''' comes back with the sum of the period's adjustments of those origins (E111 VL_AJ_APUR
    ''' and, for the document adjustments, C197 VL_ICMS) when positive, due on DT_VCTO, with the
    ''' note kept for the group (ObservacoesAjustesE116Automaticos: 52, 54, 55, 57) as complement.
    ''' </summary>
    Private Sub ReconstituiE116(ByVal Origens As String(), ByVal OrigemObservacao As String, ByVal CodigoObrigacao As String)
        Dim Origem As String = Origens(0)
        ExcluirRegistroE116OrigemTela(Origem)
        Dim Marcas As String = String.Join(",", Enumerable.Repeat("?", Origens.Length))
        Dim Numeros As Object() = Origens.Select(Function(o) CObj(CInt(Val(o)))).ToArray
        Dim Soma As DataTable = AcessoBanco.Consultar(Base(),
            "SELECT Total = ISNULL((SELECT SUM(VL_AJ_APUR) FROM E111 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND OrigemTela IN (" & Marcas & ")), 0)" &
            " + ISNULL((SELECT SUM(VL_ICMS) FROM C197 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND OrigemTela IN (" & Marcas & ")" &
            " AND NOT EXISTS (SELECT 1 FROM E111 x WITH (NOLOCK) WHERE x.CaixaEntrada = C197.CaixaEntrada AND x.ANO = C197.Ano AND x.MES = C197.Mes AND x.OrigemTela = C197.OrigemTela)), 0)",
            Juntar(Juntar(Periodo, Numeros), Juntar(Periodo, Numeros)))
        Dim Total As Decimal = If(Soma.Rows.Count = 0, 0D, Valor(Soma.Rows(0)(0)))
        If Total <= 0 Then Exit Sub
        Dim Observacao As New ObservacoesAjustesE116Automaticos(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Observacao.Ano = Format(CInt(Val(ANO)), "0000")
        Observacao.Mes = Format(CInt(Val(MES)), "00")
        COD_OR = CodigoObrigacao
        VL_OR = Math.Round(Total, 2).ToString(Globalization.CultureInfo.InvariantCulture)
        TXT_COMPL = Observacao.RetornaObservacaoPorOrigemTela(OrigemObservacao)
        OrigemTela = Origem
        IncluirRegistroE116()
    End Sub

    ''' <summary>RJ: the GNRE of the FECP adjustments (origin 52), obligation 006 (Fundo de Combate à Pobreza).</summary>
    Public Sub ReconstituiRegistroE116OrigemTela52()
        Try
            ReconstituiE116(New String() {"52"}, "52", "006")
        Catch ex As Exception
            MostraErro(ex)
        End Try
    End Sub

    ''' <summary>RJ: the DA-ICMS of the differential of rates (origins 53 and 54), obligation 003.</summary>
    Public Sub ReconstituiRegistroE116OrigemTela53e54()
        Try
            ReconstituiE116(New String() {"53", "54"}, "54", "003")
        Catch ex As Exception
            MostraErro(ex)
        End Try
    End Sub

    ''' <summary>RJ: the Simples Nacional adjustments (origins 55 and 56), obligation 090 (outras).</summary>
    Public Sub ReconstituiRegistroE116OrigemTela55e56()
        Try
            ReconstituiE116(New String() {"55", "56"}, "55", "090")
        Catch ex As Exception
            MostraErro(ex)
        End Try
    End Sub

    ''' <summary>RJ: FETHERJ (origin 57, due on the 20th), obligation 090 (outras).</summary>
    Public Sub ReconstituiRegistroE116OrigemTela57()
        Try
            ReconstituiE116(New String() {"57"}, "57", "090")
        Catch ex As Exception
            MostraErro(ex)
        End Try
    End Sub
#End Region

End Class
