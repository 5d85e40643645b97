
''' <summary>
''' Text and numbers: the SQL literals (aspas, SQLDecimal, SQLDate), the reading of numbers in
''' the Brazilian and in the SQL format (MyVal), and the small text helpers of the callers.
''' </summary>
Partial Public Class TORROREXMonitorFuncoes

    Private Shared ReadOnly CulturaBrasil As CultureInfo = New CultureInfo("pt-BR")

    ''' <summary>
    ''' The value as a SQL string literal: between single quotes, each quote inside doubled.
    ''' Nothing and DBNull give ''. Callers also use it for Crystal formula text, where the same
    ''' quoting holds.
    ''' </summary>
    Public Shared Function aspas(ByVal Valor As Object) As String
        Return "'" & ValorComoTexto(Valor).Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' Reads a number the way the callers write them: Brazilian text ("1.234,56", as Format
    ''' "###,###,##0.00" gives under pt-BR), SQL or invariant text ("1234.56", as a database value
    ''' gives), a number, or a grid cell. Whatever does not read as a number gives 0, as Val.
    ''' </summary>
    Public Shared Function MyVal(ByVal Valor As Object) As Double
        If ValorNumericoNativo(Valor) Then Return Convert.ToDouble(Valor, CultureInfo.InvariantCulture)
        Dim Texto As String = NormalizaSeparadoresNumero(ValorComoTexto(Valor))
        If Texto.Length = 0 Then Return 0
        Dim Resultado As Double
        If Double.TryParse(Texto, NumberStyles.Float, CultureInfo.InvariantCulture, Resultado) Then Return Resultado
        Return Val(Texto)
    End Function

    ''' <summary>
    ''' The value as a SQL Server decimal literal with a point ("1234.56"), read as MyVal reads
    ''' it. An empty value gives NULL, so "CASE WHEN x IS NOT NULL" in the given SQL works.
    ''' </summary>
    Public Shared Function SQLDecimal(ByVal Valor As Object) As String
        If ValorNumericoNativo(Valor) Then Return Convert.ToDecimal(Valor, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture)
        Dim Texto As String = NormalizaSeparadoresNumero(ValorComoTexto(Valor))
        If Texto.Length = 0 Then Return "NULL"
        Dim Resultado As Decimal
        If Decimal.TryParse(Texto, NumberStyles.Float, CultureInfo.InvariantCulture, Resultado) Then
            Return Resultado.ToString(CultureInfo.InvariantCulture)
        End If
        Return CDec(Val(Texto)).ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>The value read as SQLDecimal reads it, as a decimal parameter; an empty value gives DBNull.</summary>
    Public Shared Function ParametroSQLDecimal(ByVal Valor As Object) As Object
        Dim Literal As String = SQLDecimal(Valor)
        If Literal = "NULL" Then Return DBNull.Value
        Return Decimal.Parse(Literal, NumberStyles.Float, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' The value as a date literal. NotaFiscalSQL "S" (SQL Server, the default) gives
    ''' 'yyyyMMdd', or 'yyyy-MM-ddTHH:mm:ss' when the value has a time, wrapped in
    ''' CONVERT(Tipo, ...) when a type (DATE, SMALLDATETIME, DATETIME) is given; any other value
    ''' gives the Access form #MM/dd/yyyy#. Text is read as dd/MM/yyyy first (the program's
    ''' date format), then as an ISO date; an empty or unreadable value gives NULL.
    ''' </summary>
    Public Shared Function SQLDate(ByVal Valor As Object, Optional ByVal NotaFiscalSQL As String = "S", Optional ByVal Tipo As String = "") As String
        Dim Data As Date
        If Not LeDataDoValor(Valor, Data) Then Return "NULL"
        Dim ComHora As Boolean = Data.TimeOfDay.Ticks <> 0
        If ValorComoTexto(NotaFiscalSQL).Trim.ToUpper <> "S" Then
            Return "#" & Data.ToString(If(ComHora, "MM/dd/yyyy HH:mm:ss", "MM/dd/yyyy"), CultureInfo.InvariantCulture) & "#"
        End If
        Dim Literal As String = "'" & Data.ToString(If(ComHora, "yyyy-MM-ddTHH:mm:ss", "yyyyMMdd"), CultureInfo.InvariantCulture) & "'"
        Dim TipoSQL As String = ValorComoTexto(Tipo).Trim.ToUpper
        If TipoSQL.Length = 0 Then Return Literal
        Return "CONVERT(" & TipoSQL & ", " & Literal & ")"
    End Function

    ''' <summary>The last Tamanho characters of the value (all of it when shorter).</summary>
    Public Shared Function MyRight(ByVal Valor As Object, ByVal Tamanho As Integer) As String
        Return Strings.Right(ValorComoTexto(Valor), Tamanho)
    End Function

    ''' <summary>The last day of the month as dd/MM/yyyy (callers take the day with Mid(..., 1, 2)).</summary>
    Public Shared Function Func_Ultimo_Dia_Mes(ByVal Ano As Object, ByVal Mes As Object) As String
        Dim A As Integer = CInt(Val(ValorComoTexto(Ano)))
        Dim M As Integer = CInt(Val(ValorComoTexto(Mes)))
        Return New Date(A, M, Date.DaysInMonth(A, M)).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Text that goes into an XML sent to the SEFAZ: with Trocar, the characters XML reserves
    ''' (&amp; &lt; &gt; " ') become their entities; without it the text is returned as it is.
    ''' </summary>
    Public Shared Function ParseCharXML(ByVal Texto As Object, ByVal Trocar As Boolean) As String
        Dim S As String = ValorComoTexto(Texto)
        If Not Trocar Then Return S
        Return S.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;").Replace("""", "&quot;").Replace("'", "&#39;")
    End Function

    ''' <summary>
    ''' The text without accents (á → a, Ç → C ...). A character that is still not plain printable
    ''' ASCII after that is replaced by Substituto.
    ''' </summary>
    Public Shared Function TiraAcento(ByVal Texto As Object, Optional ByVal Substituto As String = "") As String
        Dim Decomposto As String = ValorComoTexto(Texto).Normalize(NormalizationForm.FormD)
        Dim Saida As New StringBuilder(Decomposto.Length)
        For Each C As Char In Decomposto
            If CharUnicodeInfo.GetUnicodeCategory(C) = UnicodeCategory.NonSpacingMark Then Continue For
            If AscW(C) >= 32 AndAlso AscW(C) <= 126 Then
                Saida.Append(C)
            Else
                Saida.Append(Substituto)
            End If
        Next
        Return Saida.ToString
    End Function

    ''' <summary>
    ''' Protects a value the configuration keeps in the INI file (the download password):
    ''' Criptografar True encrypts it (AES, Base64 text), False reads it back. A value that does
    ''' not read back (not produced here) gives "".
    ''' </summary>
    Public Shared Function FormatCriptoInfoCliente(ByVal Texto As Object, ByVal Criptografar As Boolean) As String
        Dim S As String = ValorComoTexto(Texto)
        If S.Length = 0 Then Return ""
        Using Aes As System.Security.Cryptography.Aes = System.Security.Cryptography.Aes.Create()
            Dim Derivacao As New System.Security.Cryptography.Rfc2898DeriveBytes("TORROREXMonitor.InfoCliente", Encoding.ASCII.GetBytes("TORROREXFuncoes"), 1000)
            Aes.Key = Derivacao.GetBytes(32)
            Aes.IV = Derivacao.GetBytes(16)
            If Criptografar Then
                Dim Dados As Byte() = Encoding.UTF8.GetBytes(S)
                Using Cifra = Aes.CreateEncryptor()
                    Return Convert.ToBase64String(Cifra.TransformFinalBlock(Dados, 0, Dados.Length))
                End Using
            End If
            Try
                Dim Dados As Byte() = Convert.FromBase64String(S)
                Using Decifra = Aes.CreateDecryptor()
                    Return Encoding.UTF8.GetString(Decifra.TransformFinalBlock(Dados, 0, Dados.Length))
                End Using
            Catch ex As FormatException
                Return ""
            Catch ex As System.Security.Cryptography.CryptographicException
                Return ""
            End Try
        End Using
    End Function

    ' ---- rules shared by the members above ----

    ''' <summary>The value as text: Nothing and DBNull give "", a grid cell gives its value.</summary>
    Private Shared Function ValorComoTexto(ByVal Valor As Object) As String
        If TypeOf Valor Is DataGridViewCell Then Valor = DirectCast(Valor, DataGridViewCell).Value
        If Valor Is Nothing OrElse TypeOf Valor Is DBNull Then Return ""
        Return Convert.ToString(Valor)
    End Function

    Private Shared Function ValorNumericoNativo(ByVal Valor As Object) As Boolean
        Return TypeOf Valor Is Decimal OrElse TypeOf Valor Is Double OrElse TypeOf Valor Is Single OrElse
               TypeOf Valor Is Integer OrElse TypeOf Valor Is Long OrElse TypeOf Valor Is Short OrElse TypeOf Valor Is Byte
    End Function

    ''' <summary>
    ''' Puts a number written in either format into the invariant one. The last separator that
    ''' appears is the decimal one when both appear ("1.234,56" and "1,234.56"); a single comma
    ''' is decimal ("12,5"); repeated commas or points are thousands ("1.234.567"); a single point
    ''' is decimal, as the SQL and invariant text write it ("1234.56").
    ''' </summary>
    Friend Shared Function NormalizaSeparadoresNumero(ByVal Texto As String) As String
        Dim S As String = Texto.Replace(" ", "").Replace(ChrW(160), "").Trim
        Dim UltimaVirgula As Integer = S.LastIndexOf(","c)
        Dim UltimoPonto As Integer = S.LastIndexOf("."c)
        If UltimaVirgula >= 0 AndAlso UltimoPonto >= 0 Then
            If UltimaVirgula > UltimoPonto Then Return S.Replace(".", "").Replace(",", ".")
            Return S.Replace(",", "")
        End If
        If UltimaVirgula >= 0 Then
            If S.IndexOf(","c) <> UltimaVirgula Then Return S.Replace(",", "")
            Return S.Replace(",", ".")
        End If
        If UltimoPonto >= 0 AndAlso S.IndexOf("."c) <> UltimoPonto Then Return S.Replace(".", "")
        Return S
    End Function

    ''' <summary>Reads a date given as Date or as text (dd/MM/yyyy [HH:mm[:ss]], then ISO, then the current culture).</summary>
    Friend Shared Function LeDataDoValor(ByVal Valor As Object, ByRef Data As Date) As Boolean
        If TypeOf Valor Is DataGridViewCell Then Valor = DirectCast(Valor, DataGridViewCell).Value
        If TypeOf Valor Is Date Then Data = CDate(Valor) : Return True
        If TypeOf Valor Is DateTimeOffset Then Data = DirectCast(Valor, DateTimeOffset).DateTime : Return True
        Dim Texto As String = ValorComoTexto(Valor).Trim
        If Texto.Length = 0 Then Return False
        Dim Formatos As String() = {"d/M/yyyy", "d/M/yyyy H:mm", "d/M/yyyy H:mm:ss", "d/M/yyyy HH:mm:ss",
                                    "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-dd HH:mm:ss.fff",
                                    "yyyyMMdd", "yyyy/MM/dd", "yyyy/MM/dd HH:mm:ss"}
        If Date.TryParseExact(Texto, Formatos, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, Data) Then Return True
        If Date.TryParse(Texto, CulturaBrasil, DateTimeStyles.AllowWhiteSpaces, Data) Then Return True
        Return Date.TryParse(Texto, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, Data)
    End Function

#Region "Tabelas do SPED (combos de códigos)"

    ''' <summary>Table 4.3.5 of the EFD-Contribuições: code of the social contribution assessed.</summary>
    Friend Shared ReadOnly Tabela435 As String(,) = {
        {"01", "Contribuição não-cumulativa apurada a alíquota básica"},
        {"02", "Contribuição não-cumulativa apurada a alíquotas diferenciadas"},
        {"03", "Contribuição não-cumulativa apurada a alíquota por unidade de medida de produto"},
        {"04", "Contribuição não-cumulativa apurada a alíquota básica - Atividade Imobiliária"},
        {"31", "Contribuição apurada por substituição tributária"},
        {"32", "Contribuição apurada por substituição tributária - Vendas à Zona Franca de Manaus"},
        {"51", "Contribuição cumulativa apurada a alíquota básica"},
        {"52", "Contribuição cumulativa apurada a alíquotas diferenciadas"},
        {"53", "Contribuição cumulativa apurada a alíquota por unidade de medida de produto"},
        {"54", "Contribuição cumulativa apurada a alíquota básica - Atividade Imobiliária"},
        {"70", "Contribuição apurada da Atividade Imobiliária - RET"},
        {"71", "Contribuição apurada de SCP - Incidência Não Cumulativa"},
        {"72", "Contribuição apurada de SCP - Incidência Cumulativa"},
        {"99", "Contribuição para o PIS/Pasep - Folha de Salários"}}

    ''' <summary>
    ''' Fills the combo with table 4.3.5 as "01-Descrição" (the callers take the code with
    ''' Mid(..., 1, 2)). RegimeTributario "R" (lucro real) lists the non-cumulative codes, "P"
    ''' (lucro presumido) the cumulative ones, both with the substitution, SCP and payroll codes;
    ''' any other regime lists the whole table. ComItemEmBranco puts an empty first item, for the
    ''' records where the code is optional.
    ''' </summary>
    Public Shared Sub CriaTabela_435(ByVal Combo As ComboBox, ByVal ComItemEmBranco As Boolean, Optional ByVal RegimeTributario As String = "")
        Dim Regime As String = If(RegimeTributario, "").Trim.ToUpper
        Dim Codigos As String() = Nothing
        If Regime = "R" Then Codigos = {"01", "02", "03", "04", "31", "32", "71", "99"}
        If Regime = "P" Then Codigos = {"31", "32", "51", "52", "53", "54", "70", "72", "99"}
        PreencheComboTabela(Combo, Nothing, Nothing, Tabela435, ComItemEmBranco, Codigos)
    End Sub

    ''' <summary>Table 4.3.6 of the EFD-Contribuições: type of credit, groups 100 (taxed domestic revenue), 200 (untaxed domestic revenue) and 300 (exports).</summary>
    Friend Shared ReadOnly Property Tabela436 As String(,)
        Get
            Dim Tipos As String(,) = {
                {"01", "Alíquota Básica"}, {"02", "Alíquotas Diferenciadas"}, {"03", "Alíquota por Unidade de Produto"},
                {"04", "Estoque de Abertura"}, {"05", "Aquisição Embalagens para revenda"}, {"06", "Presumido da Agroindústria"},
                {"07", "Outros Créditos Presumidos"}, {"08", "Importação"}, {"09", "Atividade Imobiliária"}, {"99", "Outros"}}
            Dim Grupos As String(,) = {{"1", "Receita Tributada no Mercado Interno"}, {"2", "Receita Não Tributada no Mercado Interno"}, {"3", "Receita de Exportação"}}
            Dim Tabela(Grupos.GetLength(0) * Tipos.GetLength(0) - 1, 1) As String
            Dim N As Integer = 0
            For G As Integer = 0 To Grupos.GetLength(0) - 1
                For T As Integer = 0 To Tipos.GetLength(0) - 1
                    Tabela(N, 0) = Grupos(G, 0) & Tipos(T, 0)
                    Tabela(N, 1) = Tipos(T, 1) & " - " & Grupos(G, 1)
                    N += 1
                Next
            Next
            Return Tabela
        End Get
    End Property

    ''' <summary>Fills the combo with table 4.3.6 as "101-Descrição" (code in Mid(..., 1, 3)); ComItemEmBranco as in CriaTabela_435.</summary>
    Public Shared Sub CriaTabela_436(ByVal Combo As ComboBox, ByVal ComItemEmBranco As Boolean)
        PreencheComboTabela(Combo, Nothing, Nothing, Tabela436, ComItemEmBranco, Nothing)
    End Sub

    ''' <summary>Table 4.3.7 of the EFD-Contribuições: nature of the basis of the credit.</summary>
    Friend Shared ReadOnly Tabela437 As String(,) = {
        {"01", "Aquisição de bens para revenda"},
        {"02", "Aquisição de bens utilizados como insumo"},
        {"03", "Aquisição de serviços utilizados como insumo"},
        {"04", "Energia elétrica e térmica, inclusive sob a forma de vapor"},
        {"05", "Aluguéis de prédios"},
        {"06", "Aluguéis de máquinas e equipamentos"},
        {"07", "Armazenagem de mercadoria e frete na operação de venda"},
        {"08", "Contraprestações de arrendamento mercantil"},
        {"09", "Máquinas, equipamentos e outros bens incorporados ao ativo imobilizado (crédito sobre encargos de depreciação)"},
        {"10", "Máquinas, equipamentos e outros bens incorporados ao ativo imobilizado (crédito com base no valor de aquisição)"},
        {"11", "Amortização e Depreciação de edificações e benfeitorias em imóveis"},
        {"12", "Devolução de Vendas Sujeitas à Incidência Não-Cumulativa"},
        {"13", "Outras Operações com Direito a Crédito"},
        {"14", "Atividade de Transporte de Cargas - Subcontratação"},
        {"15", "Atividade Imobiliária - Custo Incorrido de Unidade Imobiliária"},
        {"16", "Atividade Imobiliária - Custo Orçado de unidade não concluída"},
        {"17", "Atividade de Prestação de Serviços de Limpeza, Conservação e Manutenção - vale-transporte, vale-refeição ou vale-alimentação, fardamento ou uniforme"},
        {"18", "Estoque de abertura de bens"}}

    ''' <summary>
    ''' Fills table 4.3.7 into whichever is given: a combo (items "01-Descrição"), or a grid combo
    ''' column or cell (shown as "01-Descrição", valued by the code through getText/getValue, so
    ''' a cell holding NAT_BC_CRED finds its item). Codigos, when given (separated by commas),
    ''' keeps only those codes; ComItemEmBranco as in CriaTabela_435.
    ''' </summary>
    Public Shared Sub CriaTabela_437(ByVal Combo As ComboBox, ByVal Coluna As DataGridViewComboBoxColumn, ByVal Celula As DataGridViewComboBoxCell,
                                     ByVal ComItemEmBranco As Boolean, Optional ByVal Codigos As String = "")
        Dim Lista As String() = If(Codigos, "").Split(New Char() {","c, ";"c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(C) C.Trim).Where(Function(C) C.Length <> 0).ToArray
        PreencheComboTabela(Combo, Coluna, Celula, Tabela437, ComItemEmBranco, If(Lista.Length = 0, Nothing, Lista))
    End Sub

    ''' <summary>Nature of the lawsuit of register 1010 (IND_NAT_ACAO) of the EFD-Contribuições.</summary>
    Friend Shared ReadOnly TabelaR1010 As String(,) = {
        {"01", "Decisão judicial transitada em julgado, a favor da pessoa jurídica"},
        {"02", "Decisão judicial não transitada em julgado, a favor da pessoa jurídica"},
        {"03", "Decisão judicial oriunda de liminar em mandado de segurança"},
        {"04", "Decisão judicial oriunda de liminar em medida cautelar"},
        {"05", "Decisão judicial oriunda de antecipação de tutela"},
        {"06", "Decisão judicial vinculada a depósito administrativo ou judicial em montante integral"},
        {"07", "Medida judicial em que a pessoa jurídica não é o autor"},
        {"08", "Súmula vinculante aprovada pelo STF"},
        {"09", "Decisão judicial oriunda de liminar em mandado de segurança coletivo"},
        {"99", "Outros"}}

    ''' <summary>Fills the combo with the natures of register 1010 as "01-Descrição"; ComItemEmBranco as in CriaTabela_435.</summary>
    Public Shared Sub CriaTabela_R1010(ByVal Combo As ComboBox, ByVal ComItemEmBranco As Boolean)
        PreencheComboTabela(Combo, Nothing, Nothing, TabelaR1010, ComItemEmBranco, Nothing)
    End Sub

    ''' <summary>The items "código-descrição" of a code table, in table order, the listed codes only when a list is given.</summary>
    Friend Shared Function ItensTabelaSPED(ByVal Tabela As String(,), ByVal Codigos As String()) As List(Of ComboItem.ItemTextValue)
        Dim Itens As New List(Of ComboItem.ItemTextValue)
        For I As Integer = 0 To Tabela.GetLength(0) - 1
            If Codigos IsNot Nothing AndAlso Not Codigos.Contains(Tabela(I, 0)) Then Continue For
            Itens.Add(New ComboItem.ItemTextValue(Tabela(I, 0) & "-" & Tabela(I, 1), Tabela(I, 0)))
        Next
        Return Itens
    End Function

    Private Shared Sub PreencheComboTabela(ByVal Combo As ComboBox, ByVal Coluna As DataGridViewComboBoxColumn, ByVal Celula As DataGridViewComboBoxCell,
                                           ByVal Tabela As String(,), ByVal ComItemEmBranco As Boolean, ByVal Codigos As String())
        Dim Itens As List(Of ComboItem.ItemTextValue) = ItensTabelaSPED(Tabela, Codigos)
        If ComItemEmBranco Then Itens.Insert(0, New ComboItem.ItemTextValue("", ""))
        If Combo IsNot Nothing Then
            Combo.DataSource = Nothing
            Combo.Items.Clear()
            Combo.Items.AddRange(Itens.Select(Function(I) CObj(I.getText)).ToArray)
        End If
        If Coluna IsNot Nothing Then
            Coluna.DataSource = Nothing
            Coluna.DisplayMember = "getText"
            Coluna.ValueMember = "getValue"
            Coluna.DataSource = New List(Of ComboItem.ItemTextValue)(Itens)
        End If
        If Celula IsNot Nothing Then
            Celula.DataSource = Nothing
            Celula.DisplayMember = "getText"
            Celula.ValueMember = "getValue"
            Celula.DataSource = New List(Of ComboItem.ItemTextValue)(Itens)
        End If
    End Sub

#End Region

End Class
