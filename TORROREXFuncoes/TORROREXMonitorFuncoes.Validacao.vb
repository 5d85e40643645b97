
''' <summary>
''' Validation and fiscal rules: CNPJ/CPF and Inscrição Estadual check digits, UF codes, tax
''' situation codes, EAN check digits, the activity filter of the product tables and the flags
''' of an inbox.
''' </summary>
Partial Public Class TORROREXMonitorFuncoes

#Region "Dados fixos"

    ''' <summary>The 27 UFs and their IBGE codes, in the order of the code.</summary>
    Private Shared ReadOnly TabelaUFCodigo As String(,) = {
        {"RO", "11"}, {"AC", "12"}, {"AM", "13"}, {"RR", "14"}, {"PA", "15"}, {"AP", "16"}, {"TO", "17"},
        {"MA", "21"}, {"PI", "22"}, {"CE", "23"}, {"RN", "24"}, {"PB", "25"}, {"PE", "26"}, {"AL", "27"},
        {"SE", "28"}, {"BA", "29"}, {"MG", "31"}, {"ES", "32"}, {"RJ", "33"}, {"SP", "35"}, {"PR", "41"},
        {"SC", "42"}, {"RS", "43"}, {"MS", "50"}, {"MT", "51"}, {"GO", "52"}, {"DF", "53"}}

    ' CST of ICMS (without the origin digit), CSOSN, CST of IPI and CST of PIS/COFINS.
    Private Shared ReadOnly CSTICMS As String() = {"00", "02", "10", "15", "20", "30", "40", "41", "50", "51", "53", "60", "61", "70", "90"}
    Private Shared ReadOnly CSOSN As String() = {"101", "102", "103", "201", "202", "203", "300", "400", "500", "900"}
    Private Shared ReadOnly CSTIPI As String() = {"00", "01", "02", "03", "04", "05", "49", "50", "51", "52", "53", "54", "55", "99"}
    Private Shared ReadOnly CSTPISCOFINS As String() = {"01", "02", "03", "04", "05", "06", "07", "08", "09", "49",
                                                         "50", "51", "52", "53", "54", "55", "56",
                                                         "60", "61", "62", "63", "64", "65", "66", "67",
                                                         "70", "71", "72", "73", "74", "75", "98", "99"}

#End Region

#Region "CNPJ / CPF"

    ''' <summary>
    ''' True when the value is a CNPJ (14 digits) or a CPF (11 digits) whose two check digits
    ''' are right. The mask characters ".", "/" and "-" are ignored; a value with all digits equal
    ''' is refused.
    ''' </summary>
    Public Shared Function ValidaCNPJ_CPF(ByVal CNPJCPF As String) As Boolean
        Dim Numero As String = SomenteDigitosMascara(CNPJCPF)
        If Numero Is Nothing Then Return False
        If Numero.Length = 14 Then
            If New String(Numero(0), 14) = Numero Then Return False
            Dim Dv1 As Integer = DigitoModulo11(Numero.Substring(0, 12), {5, 4, 3, 2, 9, 8, 7, 6, 5, 4, 3, 2})
            Dim Dv2 As Integer = DigitoModulo11(Numero.Substring(0, 12) & Dv1, {6, 5, 4, 3, 2, 9, 8, 7, 6, 5, 4, 3, 2})
            Return Numero.EndsWith(Dv1.ToString & Dv2.ToString)
        ElseIf Numero.Length = 11 Then
            If New String(Numero(0), 11) = Numero Then Return False
            Dim Dv1 As Integer = DigitoModulo11(Numero.Substring(0, 9), {10, 9, 8, 7, 6, 5, 4, 3, 2})
            Dim Dv2 As Integer = DigitoModulo11(Numero.Substring(0, 9) & Dv1, {11, 10, 9, 8, 7, 6, 5, 4, 3, 2})
            Return Numero.EndsWith(Dv1.ToString & Dv2.ToString)
        End If
        Return False
    End Function

    ' Digit of the usual modulo 11 rule: rest 0 or 1 gives 0, otherwise 11 - rest.
    Private Shared Function DigitoModulo11(ByVal Digitos As String, ByVal Pesos As Integer()) As Integer
        Dim Resto As Integer = SomaPonderada(Digitos, Pesos) Mod 11
        Return If(Resto < 2, 0, 11 - Resto)
    End Function

    Private Shared Function SomaPonderada(ByVal Digitos As String, ByVal Pesos As Integer()) As Integer
        Dim Soma As Integer = 0
        For i As Integer = 0 To Pesos.Length - 1
            Soma += (AscW(Digitos(i)) - 48) * Pesos(i)
        Next
        Return Soma
    End Function

    ' The value without ".", "/", "-" and spaces, or Nothing when anything else but digits is left.
    Private Shared Function SomenteDigitosMascara(ByVal Valor As String) As String
        If Valor Is Nothing Then Return Nothing
        Dim Numero As String = Valor.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "").Trim
        If Numero.Length = 0 OrElse Not Regex.IsMatch(Numero, "^[0-9]+$") Then Return Nothing
        Return Numero
    End Function

#End Region

#Region "Inscrição Estadual"

    ''' <summary>
    ''' True when IE is a valid Inscrição Estadual of the UF, by that state's check-digit rule,
    ''' or the literal ISENTO. Mask characters are ignored; an empty IE or an unknown UF is
    ''' invalid.
    ''' </summary>
    Public Shared Function ValidaIE(ByVal IE As String, ByVal UF As String) As Boolean
        If IE Is Nothing OrElse UF Is Nothing Then Return False
        If IE.Trim.ToUpper = "ISENTO" Then Return True
        Dim Sigla As String = UF.Trim.ToUpper
        Dim Bruto As String = IE.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "").Trim.ToUpper
        ' São Paulo's rural producer: P + 8 digits + check digit + 3 digits.
        If Sigla = "SP" AndAlso Bruto.StartsWith("P") Then
            If Not Regex.IsMatch(Bruto, "^P[0-9]{12}$") Then Return False
            Dim Dv As Integer = SomaPonderada(Bruto.Substring(1, 8), {1, 3, 4, 5, 6, 7, 8, 10}) Mod 11 Mod 10
            Return AscW(Bruto(9)) - 48 = Dv
        End If
        Dim N As String = SomenteDigitosMascara(Bruto)
        If N Is Nothing Then Return False

        Select Case Sigla
            Case "AC"
                If N.Length <> 13 OrElse Not N.StartsWith("01") Then Return False
                Dim Dv1 As Integer = DigitoAte9(N.Substring(0, 11), {4, 3, 2, 9, 8, 7, 6, 5, 4, 3, 2})
                Dim Dv2 As Integer = DigitoAte9(N.Substring(0, 11) & Dv1, {5, 4, 3, 2, 9, 8, 7, 6, 5, 4, 3, 2})
                Return N.EndsWith(Dv1.ToString & Dv2.ToString)
            Case "DF"
                If N.Length <> 13 OrElse Not N.StartsWith("07") Then Return False
                Dim Dv1 As Integer = DigitoAte9(N.Substring(0, 11), {4, 3, 2, 9, 8, 7, 6, 5, 4, 3, 2})
                Dim Dv2 As Integer = DigitoAte9(N.Substring(0, 11) & Dv1, {5, 4, 3, 2, 9, 8, 7, 6, 5, 4, 3, 2})
                Return N.EndsWith(Dv1.ToString & Dv2.ToString)
            Case "AL"
                If N.Length <> 9 OrElse Not N.StartsWith("24") Then Return False
                Dim Dv As Integer = SomaPonderada(N, {9, 8, 7, 6, 5, 4, 3, 2}) * 10 Mod 11
                Return UltimoDigito(N) = If(Dv = 10, 0, Dv)
            Case "RN"
                If Not N.StartsWith("20") OrElse (N.Length <> 9 AndAlso N.Length <> 10) Then Return False
                Dim Pesos As Integer() = If(N.Length = 9, {9, 8, 7, 6, 5, 4, 3, 2}, {10, 9, 8, 7, 6, 5, 4, 3, 2})
                Dim Dv As Integer = SomaPonderada(N, Pesos) * 10 Mod 11
                Return UltimoDigito(N) = If(Dv = 10, 0, Dv)
            Case "AP"
                If N.Length <> 9 OrElse Not N.StartsWith("03") Then Return False
                Dim Base As Long = CLng(N.Substring(0, 8))
                Dim P As Integer = 0, D As Integer = 0
                If Base <= 3017000 Then
                    P = 5 : D = 0
                ElseIf Base <= 3019022 Then
                    P = 9 : D = 1
                End If
                Dim Dv As Integer = 11 - ((P + SomaPonderada(N, {9, 8, 7, 6, 5, 4, 3, 2})) Mod 11)
                If Dv = 10 Then Dv = 0
                If Dv = 11 Then Dv = D
                Return UltimoDigito(N) = Dv
            Case "AM"
                If N.Length <> 9 Then Return False
                Dim Soma As Integer = SomaPonderada(N, {9, 8, 7, 6, 5, 4, 3, 2})
                Dim Dv As Integer
                If Soma < 11 Then
                    Dv = 11 - Soma
                Else
                    Dv = If(Soma Mod 11 <= 1, 0, 11 - (Soma Mod 11))
                End If
                Return UltimoDigito(N) = Dv
            Case "BA"
                Return ValidaIEBahia(N)
            Case "CE", "PB", "PI", "SE"
                If N.Length <> 9 Then Return False
                If Sigla = "PI" AndAlso Not N.StartsWith("19") Then Return False
                Return UltimoDigito(N) = DigitoAte9(N, {9, 8, 7, 6, 5, 4, 3, 2})
            Case "ES", "MA", "PA", "SC"
                If N.Length <> 9 Then Return False
                If Sigla = "MA" AndAlso Not N.StartsWith("12") Then Return False
                If Sigla = "PA" AndAlso Not N.StartsWith("15") Then Return False
                Return UltimoDigito(N) = DigitoModulo11(N, {9, 8, 7, 6, 5, 4, 3, 2})
            Case "GO"
                If N.Length <> 9 OrElse Not Regex.IsMatch(N, "^(10|11|15|2[0-9])") Then Return False
                Dim Base As Long = CLng(N.Substring(0, 8))
                If Base = 11094402 Then Return UltimoDigito(N) <= 1
                Dim Resto As Integer = SomaPonderada(N, {9, 8, 7, 6, 5, 4, 3, 2}) Mod 11
                Dim Dv As Integer
                If Resto = 0 Then
                    Dv = 0
                ElseIf Resto = 1 Then
                    Dv = If(Base >= 10103105 AndAlso Base <= 10119997, 1, 0)
                Else
                    Dv = 11 - Resto
                End If
                Return UltimoDigito(N) = Dv
            Case "MT"
                If N.Length > 11 Then Return False
                Dim M As String = N.PadLeft(11, "0"c)
                Return UltimoDigito(M) = DigitoModulo11(M, {3, 2, 9, 8, 7, 6, 5, 4, 3, 2})
            Case "MS"
                If N.Length <> 9 OrElse Not (N.StartsWith("28") OrElse N.StartsWith("50")) Then Return False
                Dim Resto As Integer = SomaPonderada(N, {9, 8, 7, 6, 5, 4, 3, 2}) Mod 11
                Dim Dv As Integer = If(Resto = 0, 0, 11 - Resto)
                Return UltimoDigito(N) = If(Dv > 9, 0, Dv)
            Case "MG"
                If N.Length <> 13 Then Return False
                ' First digit: a zero goes in after the municipality code, the digits are
                ' multiplied by 1 and 2 in turn and the digits of the products are added.
                Dim Aux As String = N.Substring(0, 3) & "0" & N.Substring(3, 8)
                Dim Soma As Integer = 0
                For i As Integer = 0 To Aux.Length - 1
                    Dim Produto As Integer = (AscW(Aux(i)) - 48) * If(i Mod 2 = 0, 1, 2)
                    Soma += Produto \ 10 + Produto Mod 10
                Next
                Dim Dv1 As Integer = (10 - Soma Mod 10) Mod 10
                Dim Dv2 As Integer = DigitoModulo11(N.Substring(0, 11) & Dv1, {3, 2, 11, 10, 9, 8, 7, 6, 5, 4, 3, 2})
                Return N.EndsWith(Dv1.ToString & Dv2.ToString)
            Case "PR"
                If N.Length <> 10 Then Return False
                Dim Dv1 As Integer = DigitoModulo11(N.Substring(0, 8), {3, 2, 7, 6, 5, 4, 3, 2})
                Dim Dv2 As Integer = DigitoModulo11(N.Substring(0, 8) & Dv1, {4, 3, 2, 7, 6, 5, 4, 3, 2})
                Return N.EndsWith(Dv1.ToString & Dv2.ToString)
            Case "PE"
                If N.Length = 9 Then
                    Dim Dv1 As Integer = DigitoModulo11(N.Substring(0, 7), {8, 7, 6, 5, 4, 3, 2})
                    Dim Dv2 As Integer = DigitoModulo11(N.Substring(0, 7) & Dv1, {9, 8, 7, 6, 5, 4, 3, 2})
                    Return N.EndsWith(Dv1.ToString & Dv2.ToString)
                ElseIf N.Length = 14 Then
                    Dim Dv As Integer = 11 - SomaPonderada(N, {5, 4, 3, 2, 1, 9, 8, 7, 6, 5, 4, 3, 2}) Mod 11
                    Return UltimoDigito(N) = If(Dv > 9, Dv - 10, Dv)
                End If
                Return False
            Case "RJ"
                If N.Length <> 8 Then Return False
                Return UltimoDigito(N) = DigitoModulo11(N, {2, 7, 6, 5, 4, 3, 2})
            Case "RS"
                If N.Length <> 10 Then Return False
                Return UltimoDigito(N) = DigitoAte9(N, {2, 9, 8, 7, 6, 5, 4, 3, 2})
            Case "RO"
                If N.Length = 14 Then
                    Dim Dv As Integer = 11 - SomaPonderada(N, {6, 5, 4, 3, 2, 9, 8, 7, 6, 5, 4, 3, 2}) Mod 11
                    Return UltimoDigito(N) = If(Dv >= 10, Dv - 10, Dv)
                ElseIf N.Length = 9 Then
                    ' Before 2000: the municipality code (3 digits) stays out of the sum.
                    Dim Dv As Integer = 11 - SomaPonderada(N.Substring(3), {6, 5, 4, 3, 2}) Mod 11
                    Return UltimoDigito(N) = If(Dv >= 10, Dv - 10, Dv)
                End If
                Return False
            Case "RR"
                If N.Length <> 9 OrElse Not N.StartsWith("24") Then Return False
                Return UltimoDigito(N) = SomaPonderada(N, {1, 2, 3, 4, 5, 6, 7, 8}) Mod 9
            Case "SP"
                If N.Length <> 12 Then Return False
                Dim Dv1 As Integer = SomaPonderada(N, {1, 3, 4, 5, 6, 7, 8, 10}) Mod 11 Mod 10
                Dim Dv2 As Integer = SomaPonderada(N, {3, 2, 10, 9, 8, 7, 6, 5, 4, 3, 2}) Mod 11 Mod 10
                Return AscW(N(8)) - 48 = Dv1 AndAlso UltimoDigito(N) = Dv2
            Case "TO"
                Dim T As String = N
                If T.Length = 11 Then
                    ' The older form carries the company type in digits 3 and 4, left out of the sum.
                    If Not Regex.IsMatch(T.Substring(2, 2), "^(01|02|03|99)$") Then Return False
                    T = T.Substring(0, 2) & T.Substring(4)
                End If
                If T.Length <> 9 Then Return False
                Return UltimoDigito(T) = DigitoModulo11(T, {9, 8, 7, 6, 5, 4, 3, 2})
        End Select
        Return False
    End Function

    ' Bahia: two check digits, the second one computed first, modulo 10 or 11 by the first
    ' digit (8 digits) or the second digit (9 digits).
    Private Shared Function ValidaIEBahia(ByVal N As String) As Boolean
        If N.Length <> 8 AndAlso N.Length <> 9 Then Return False
        Dim Base As String = N.Substring(0, N.Length - 2)
        Dim Seletor As Char = If(N.Length = 8, N(0), N(1))
        Dim Modulo As Integer = If("0123458".IndexOf(Seletor) >= 0, 10, 11)
        Dim Pesos2 As New List(Of Integer)
        For p As Integer = Base.Length + 1 To 2 Step -1
            Pesos2.Add(p)
        Next
        Dim Dv2 As Integer = DigitoBahia(SomaPonderada(Base, Pesos2.ToArray), Modulo)
        Dim Pesos1 As New List(Of Integer)
        For p As Integer = Base.Length + 2 To 2 Step -1
            Pesos1.Add(p)
        Next
        Dim Dv1 As Integer = DigitoBahia(SomaPonderada(Base & Dv2, Pesos1.ToArray), Modulo)
        Return N.EndsWith(Dv1.ToString & Dv2.ToString)
    End Function

    Private Shared Function DigitoBahia(ByVal Soma As Integer, ByVal Modulo As Integer) As Integer
        Dim Resto As Integer = Soma Mod Modulo
        If Modulo = 10 Then Return (10 - Resto) Mod 10
        Return If(Resto < 2, 0, 11 - Resto)
    End Function

    ' 11 - rest, where 10 and 11 give 0.
    Private Shared Function DigitoAte9(ByVal Digitos As String, ByVal Pesos As Integer()) As Integer
        Dim Dv As Integer = 11 - SomaPonderada(Digitos, Pesos) Mod 11
        Return If(Dv >= 10, 0, Dv)
    End Function

    Private Shared Function UltimoDigito(ByVal Numero As String) As Integer
        Return AscW(Numero(Numero.Length - 1)) - 48
    End Function

#End Region

#Region "UF"

    ''' <summary>True when the value is the sigla of one of the 27 UFs.</summary>
    Public Shared Function ValidaUF(ByVal SiglaUF As String) As Boolean
        Return CodigoUFCodigo(If(SiglaUF, "").Trim.ToUpper).Length = 2 AndAlso Not IsNumeric(SiglaUF)
    End Function

    ''' <summary>
    ''' Translates between a UF and its IBGE code: a sigla ("SP") gives the code ("35") and a
    ''' code gives the sigla. Anything that is neither gives "".
    ''' </summary>
    Public Shared Function CodigoUFCodigo(ByVal UF As String) As String
        Dim Valor As String = If(UF, "").Trim.ToUpper
        For i As Integer = 0 To TabelaUFCodigo.GetLength(0) - 1
            If TabelaUFCodigo(i, 0) = Valor Then Return TabelaUFCodigo(i, 1)
            If TabelaUFCodigo(i, 1) = Valor Then Return TabelaUFCodigo(i, 0)
        Next
        Return ""
    End Function

#End Region

#Region "Situação tributária"

    ''' <summary>
    ''' True when Codigo is a code of the table named by Tipo: "ICMS" (the CST with or without the
    ''' origin digit 0 to 8 in front), "CSOSN" (with or without the origin digit), "IPI", or "PIS"
    ''' and "COFINS" (one table for both).
    ''' </summary>
    Public Shared Function ValidaSituacaoTributaria(ByVal Tipo As String, ByVal Codigo As String) As Boolean
        Dim C As String = If(Codigo, "").Trim
        If C.Length = 0 OrElse Not Regex.IsMatch(C, "^[0-9]+$") Then Return False
        Select Case If(Tipo, "").Trim.ToUpper
            Case "ICMS"
                If C.Length = 3 AndAlso C(0) <= "8"c Then C = C.Substring(1)
                Return C.Length = 2 AndAlso Array.IndexOf(CSTICMS, C) >= 0
            Case "CSOSN"
                If C.Length = 4 AndAlso C(0) <= "8"c Then C = C.Substring(1)
                Return Array.IndexOf(CSOSN, C) >= 0
            Case "IPI"
                Return Array.IndexOf(CSTIPI, C) >= 0
            Case "PIS", "COFINS"
                Return Array.IndexOf(CSTPISCOFINS, C) >= 0
        End Select
        Return False
    End Function

#End Region

#Region "E-mail"

    ''' <summary>
    ''' True when the address reads as user@domain, and the domain has at least two labels of
    ''' letters, digits and hyphens (none starting or ending with a hyphen) and a top-level label
    ''' of letters. Shows no message.
    ''' </summary>
    Public Shared Function ValidaDominioEmail(ByVal Email As String) As Boolean
        Dim Endereco As String = If(Email, "").Trim
        Dim Arroba As Integer = Endereco.LastIndexOf("@"c)
        If Arroba <= 0 OrElse Arroba = Endereco.Length - 1 Then Return False
        Try
            Dim Teste As New System.Net.Mail.MailAddress(Endereco)
            If Teste.Address <> Endereco Then Return False
        Catch ex As FormatException
            Return False
        End Try
        Dim Dominio As String = Endereco.Substring(Arroba + 1)
        Dim Rotulos As String() = Dominio.Split("."c)
        If Rotulos.Length < 2 Then Return False
        For Each Rotulo As String In Rotulos
            If Not Regex.IsMatch(Rotulo, "^[A-Za-z0-9]([A-Za-z0-9-]{0,61}[A-Za-z0-9])?$") Then Return False
        Next
        Return Regex.IsMatch(Rotulos(Rotulos.Length - 1), "^[A-Za-z]{2,}$")
    End Function

#End Region

#Region "EAN"

    ''' <summary>
    ''' The check digit that a GTIN (EAN-8, UPC-12, EAN-13 or GTIN-14) of this length should end
    ''' with, computed over all its digits but the last (weights 3 and 1 from the right). A value
    ''' that is not numeric or has another length gives "".
    ''' </summary>
    Public Shared Function CalculaDigitoEAN(ByVal CodigoBarras As String) As String
        Dim Codigo As String = If(CodigoBarras, "").Trim
        If Not Regex.IsMatch(Codigo, "^[0-9]+$") Then Return ""
        If Codigo.Length <> 8 AndAlso Codigo.Length <> 12 AndAlso Codigo.Length <> 13 AndAlso Codigo.Length <> 14 Then Return ""
        Dim Soma As Integer = 0
        Dim Peso As Integer = 3
        For i As Integer = Codigo.Length - 2 To 0 Step -1
            Soma += (AscW(Codigo(i)) - 48) * Peso
            Peso = 4 - Peso
        Next
        Return ((10 - Soma Mod 10) Mod 10).ToString
    End Function

    ' The rule of a false EAN over the column EAN: a code of the 7890000 prefix, a
    ' restricted-circulation code (13 digits starting with 2, used for weighed and in-store
    ' goods) or a code shorter than 8 digits.
    Private Const RegraFalsoEAN As String =
        "(left(rtrim(convert(varchar(14),EAN)),7) = '7890000'" &
        " or (len(rtrim(convert(varchar(14),EAN))) = 13 and left(rtrim(convert(varchar(14),EAN)),1) = '2')" &
        " or len(rtrim(convert(varchar(14),EAN))) < 8)"

    ''' <summary>
    ''' A false EAN is a barcode that passes the check digit but names no product of the GTIN
    ''' register: the 7890000 prefix, a restricted-circulation code (13 digits starting with 2)
    ''' or a code shorter than 8 digits. Modo "V" tells whether CodigoBarras is one (leading zeros
    ''' do not count, as in a numeric column). Modo "S" puts the same rule, as a SQL condition over
    ''' a column named EAN, in CondicaoSQL and returns True.
    ''' </summary>
    Public Shared Function FalsoEAN(ByVal CodigoBarras As String, ByVal Modo As String, ByRef CondicaoSQL As String) As Boolean
        If If(Modo, "").Trim.ToUpper = "S" Then
            CondicaoSQL = RegraFalsoEAN
            Return True
        End If
        Dim Codigo As String = If(CodigoBarras, "").Trim.TrimStart("0"c)
        If Codigo.StartsWith("7890000") Then Return True
        If Codigo.Length = 13 AndAlso Codigo.StartsWith("2") Then Return True
        Return Codigo.Length < 8
    End Function

#End Region

#Region "Regras das tabelas de produtos"

    ''' <summary>
    ''' The condition, for the WHERE of a product table under the alias given, that keeps the
    ''' rows of the inbox's activity (IndAtivProd). An empty IndAtiv stands for the default
    ''' activity "1".
    ''' </summary>
    Public Shared Function AjustaAtividade(ByVal IndAtiv As String, ByVal AliasTabela As String) As String
        Dim Atividade As String = If(IndAtiv, "").Trim
        If Atividade.Length = 0 Then Atividade = "1"
        Dim Prefixo As String = If(If(AliasTabela, "").Trim.Length = 0, "", AliasTabela.Trim & ".")
        Return " and " & Prefixo & "IndAtivProd = " & aspas(Atividade)
    End Function

    ''' <summary>
    ''' Removes from the combo of adjustment codes (8 or 10 characters, e.g. SP020720) the items
    ''' whose 3rd character is not in FiltroC3 or whose 4th is not in FiltroC4. Each filter is a
    ''' "|"-separated list of single characters; an empty filter keeps every item for that
    ''' character.
    ''' </summary>
    Public Shared Sub RemoveCodigosNaoAplicaveis(ByRef Combo As ComboBox, ByVal FiltroC3 As String, ByVal FiltroC4 As String)
        If Combo Is Nothing Then Exit Sub
        Dim ListaC3 As List(Of String) = ListaFiltro(FiltroC3)
        Dim ListaC4 As List(Of String) = ListaFiltro(FiltroC4)
        If ListaC3.Count = 0 AndAlso ListaC4.Count = 0 Then Exit Sub

        Dim Manter As New List(Of Object)
        For Each Item As Object In Combo.Items
            Dim Texto As String = Combo.GetItemText(Item).Trim
            If Texto.Length < 4 Then Continue For
            If ListaC3.Count > 0 AndAlso Not ListaC3.Contains(Texto.Substring(2, 1).ToUpper) Then Continue For
            If ListaC4.Count > 0 AndAlso Not ListaC4.Contains(Texto.Substring(3, 1).ToUpper) Then Continue For
            Manter.Add(Item)
        Next

        If Combo.DataSource IsNot Nothing Then
            Dim Exibir As String = Combo.DisplayMember
            Dim Valor As String = Combo.ValueMember
            Combo.DataSource = Nothing
            Combo.DataSource = Manter
            Combo.DisplayMember = Exibir
            Combo.ValueMember = Valor
        Else
            Combo.Items.Clear()
            Combo.Items.AddRange(Manter.ToArray)
        End If
        Combo.SelectedIndex = -1
    End Sub

    Private Shared Function ListaFiltro(ByVal Filtro As String) As List(Of String)
        Dim Lista As New List(Of String)
        For Each Parte As String In If(Filtro, "").Split("|"c)
            If Parte.Trim.Length <> 0 Then Lista.Add(Parte.Trim.ToUpper)
        Next
        Return Lista
    End Function

#End Region

#Region "Consultas de validação"

    ''' <summary>
    ''' True when the account exists in the chart of accounts of the SPED base (register 0500).
    ''' An empty account is nothing to check and passes.
    ''' </summary>
    Public Shared Function ValidaContaContabil(ByVal ContaContabil As Object, ByVal ConnectionString As String) As Boolean
        Dim Conta As String = Convert.ToString(ContaContabil).Trim
        If Conta.Length = 0 Then Return True
        Using Conexao As New OleDbConnection(ConnectionString)
            Using Comando As New OleDbCommand("select count(*) from TORROREXRegistro0500 with (nolock) where COD_CTA = ?", Conexao)
                Comando.Parameters.AddWithValue("@COD_CTA", Conta)
                Conexao.Open()
                Return CInt(Comando.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Reads the tax flags of the inbox from TORROREXCaixaEntrada into the ByRef arguments, in
    ''' this order: RegimeTributario, IndAtiv, UF, CaixaEntradaBaseRelacionaProduto,
    ''' IdentificacaoVinculo, RegimeEspecialICMS, RegimeEspecialICMSDePara, RegimeEspecialICMS2,
    ''' RegimeBenefEspICMS, CodContribuicao and VincularCaixaEntradaProdutosCB. A column the base
    ''' lacks leaves its argument empty. Returns False when the inbox is not found. On an error
    ''' the robots (ModoSilencioso True) get the exception; the screens get a message.
    ''' </summary>
    Public Shared Function RecuperaFlagsTributarias(ByVal ConnectionString As String, ByVal CaixaEntrada As String,
                                                    ByRef RegimeTributario As String, ByRef IndAtiv As String, ByRef UF As String,
                                                    ByRef CaixaEntradaBaseRelacionaProduto As String, ByRef IdentificacaoVinculo As String,
                                                    ByRef RegimeEspecialICMS As String, ByRef RegimeEspecialICMSDePara As String,
                                                    ByRef RegimeEspecialICMS2 As String, ByRef RegimeBenefEspICMS As String,
                                                    ByRef CodContribuicao As String, ByVal ModoSilencioso As Boolean,
                                                    ByRef VincularCaixaEntradaProdutosCB As String) As Boolean
        Try
            Using Conexao As New OleDbConnection(ConnectionString)
                Using Comando As New OleDbCommand("select * from TORROREXCaixaEntrada with (nolock) where Identificacao = ?", Conexao)
                    Comando.Parameters.AddWithValue("@Identificacao", If(CaixaEntrada, "").Trim)
                    Conexao.Open()
                    Using Leitor As OleDbDataReader = Comando.ExecuteReader()
                        If Not Leitor.Read() Then Return False
                        Dim Registro As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                        For i As Integer = 0 To Leitor.FieldCount - 1
                            Registro(Leitor.GetName(i)) = Convert.ToString(Leitor.GetValue(i)).Trim
                        Next
                        Dim Campo As Func(Of String, String) = Function(Nome) If(Registro.ContainsKey(Nome), Registro(Nome), "")
                        RegimeTributario = Campo("RegimeTributario")
                        IndAtiv = Campo("IndAtiv")
                        UF = Campo("UF")
                        CaixaEntradaBaseRelacionaProduto = Campo("CaixaEntradaBaseRelacionaProduto")
                        IdentificacaoVinculo = Campo("IdentificacaoVinculo")
                        RegimeEspecialICMS = Campo("RegimeEspecialICMS")
                        RegimeEspecialICMSDePara = Campo("RegimeEspecialICMSDePara")
                        RegimeEspecialICMS2 = Campo("RegimeEspecialICMS2")
                        RegimeBenefEspICMS = Campo("RegimeBenefEspICMS")
                        CodContribuicao = Campo("CodContribuicao")
                        VincularCaixaEntradaProdutosCB = Campo("VincularCaixaEntradaProdutosCB")
                        Return True
                    End Using
                End Using
            End Using
        Catch ex As Exception
            If ModoSilencioso Then Throw
            MsgBox("Erro ao Recuperar as Flags Tributárias da Caixa de Entrada " & CaixaEntrada & ": " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Operacao "I" authorizes the CFOP for the FECP additional (once) and "D" removes it.
    ''' </summary>
    Public Shared Function SalvarCFOP_FECP(ByVal ConnectionString As String, ByVal Operacao As String, ByVal CFOP As String) As Boolean
        Dim Codigo As String = If(CFOP, "").Trim
        Dim Acao As String = If(Operacao, "").Trim.ToUpper
        If Codigo.Length = 0 OrElse (Acao <> "I" AndAlso Acao <> "D") Then Return False
        Using Conexao As New OleDbConnection(ConnectionString)
            Using Comando As New OleDbCommand()
                Comando.Connection = Conexao
                If Acao = "I" Then
                    Comando.CommandText = "if not exists (select 1 from TORROREXFECP_CFOP where CFOP = ?) insert into TORROREXFECP_CFOP (CFOP) values (?)"
                    Comando.Parameters.AddWithValue("@CFOP", Codigo)
                    Comando.Parameters.AddWithValue("@CFOPNovo", Codigo)
                Else
                    Comando.CommandText = "delete from TORROREXFECP_CFOP where CFOP = ?"
                    Comando.Parameters.AddWithValue("@CFOP", Codigo)
                End If
                Conexao.Open()
                Comando.ExecuteNonQuery()
            End Using
        End Using
        Return True
    End Function

    ''' <summary>
    ''' Brings the month's balance of each rural producer (R1400 rows of MUN P_RURAL in the SPED
    ''' base named) up to date: the previous balance is last month's closing balance; the base
    ''' (ValorItem) is the entries, less the returns when IncluiDevolucoes, plus the previous
    ''' balance; a negative base is carried to the next month as the closing balance. Ano and Mes
    ''' are compared as numbers, so "3" and "03" are the same month.
    ''' </summary>
    Public Shared Sub CalculaSaldoProdutorRural(ByVal DatabaseSPED As String, ByVal CaixaEntrada As String, ByVal ConnectionString As String,
                                                ByVal Ano As String, ByVal Mes As String, ByVal IncluiDevolucoes As Boolean)
        Dim Tabela As String = "[" & DatabaseSPED.Trim.Replace("]", "]]") & "].dbo.R1400"
        Dim AnoNumero As Integer = CInt(Val(Ano))
        Dim MesNumero As Integer = CInt(Val(Mes))
        Dim Anterior As Date = New Date(AnoNumero, MesNumero, 1).AddMonths(-1)

        Dim SaldoAnterior As String =
            "update r set VL_SLD_ANTERIOR = isnull((select sum(isnull(a.VL_SLD_PERIODO,0)) from " & Tabela & " a" &
            " where a.CaixaEntrada = r.CaixaEntrada and a.COD_ITEM = r.COD_ITEM and a.MUN = r.MUN" &
            " and convert(int, a.Ano) = ? and convert(int, a.Mes) = ?), 0)" &
            " from " & Tabela & " r" &
            " where r.CaixaEntrada = ? and convert(int, r.Ano) = ? and convert(int, r.Mes) = ? and r.MUN = 'P_RURAL'"
        Dim Base As String =
            "update " & Tabela & " set ValorItem = isnull(VL_ENTRADA,0) - (case when ? = 'S' then isnull(VL_DEVOLUCAO,0) else 0 end) + isnull(VL_SLD_ANTERIOR,0)" &
            " where CaixaEntrada = ? and convert(int, Ano) = ? and convert(int, Mes) = ? and MUN = 'P_RURAL'"
        Dim SaldoPeriodo As String =
            "update " & Tabela & " set VL_SLD_PERIODO = case when ValorItem < 0 then ValorItem else 0 end" &
            " where CaixaEntrada = ? and convert(int, Ano) = ? and convert(int, Mes) = ? and MUN = 'P_RURAL'"

        Using Conexao As New OleDbConnection(ConnectionString)
            Conexao.Open()
            Using Transacao As OleDbTransaction = Conexao.BeginTransaction()
                ExecutaComParametros(Conexao, Transacao, SaldoAnterior, Anterior.Year, Anterior.Month, CaixaEntrada.Trim, AnoNumero, MesNumero)
                ExecutaComParametros(Conexao, Transacao, Base, If(IncluiDevolucoes, "S", "N"), CaixaEntrada.Trim, AnoNumero, MesNumero)
                ExecutaComParametros(Conexao, Transacao, SaldoPeriodo, CaixaEntrada.Trim, AnoNumero, MesNumero)
                Transacao.Commit()
            End Using
        End Using
    End Sub

    ' Runs SQL whose "?" markers take the values in order.
    Private Shared Sub ExecutaComParametros(ByVal Conexao As OleDbConnection, ByVal Transacao As OleDbTransaction, ByVal SQL As String, ByVal ParamArray Valores As Object())
        Using Comando As New OleDbCommand(SQL, Conexao, Transacao)
            Comando.CommandTimeout = 0
            For i As Integer = 0 To Valores.Length - 1
                Comando.Parameters.AddWithValue("@p" & i, Valores(i))
            Next
            Comando.ExecuteNonQuery()
        End Using
    End Sub

#End Region


#Region "Cálculo do ICMS ST para a GNRE"

    ''' <summary>
    ''' Computes the ICMS ST of each item of the note from the SEFAZ product register (ProdutosSefaz
    ''' of the inbox UF, valid on the entry date, of the inbox activity), writes the bases, values
    ''' and the rates used into the item grid and returns the note's total ST ("0.00"), to be
    ''' compared with the GNRE/DA typed on the screen. Items whose product CST is not one of ST
    ''' (10, 30, 60, 70) get no ST. The codes of products not found in the register are appended
    ''' to ProdutosNaoLocalizados, each followed by a comma.
    ''' Per item: operation = total - discount + freight + insurance + other; ST base = (operation
    ''' + IPI) x (1 + MVA/100) x (1 - reduction/100), where the MVA is the adjusted one for a
    ''' purchase from another UF, and never less than the pauta times the quantity; ST = base x
    ''' internal rate - own ICMS (operation x the item's ICMS rate), never below zero.
    ''' </summary>
    Public Shared Function CalculaValorICMSSTComparaGNRE(ByVal ConnectionString As String, ByVal IndAtiv As String, ByVal DataEntradaSaida As String,
                                                         ByVal UFCaixaEntrada As String, ByVal CNPJCPFEmitente As String, ByVal UFEmitente As String,
                                                         ByRef DataGridItens As DataGridView, ByRef ProdutosNaoLocalizados As String,
                                                         ByVal ModoSilencioso As Boolean) As String
        Dim Sufixo As String = SufixoAtividade(IndAtiv)
        Dim ColunaCST As String = If(Sufixo = "", "CSTInd", If(Sufixo = "Var", "CSTVar", "CST"))
        Dim Interestadual As Boolean = UFEmitente.Trim.ToUpper <> UFCaixaEntrada.Trim.ToUpper
        Dim DataBase As Date = If(IsDate(DataEntradaSaida), CDate(DataEntradaSaida), Today)
        Dim TotalST As Decimal = 0

        Try
            Using Conexao As New OleDbConnection(ConnectionString)
                Conexao.Open()
                For Each Linha As DataGridViewRow In DataGridItens.Rows
                    If Linha.IsNewRow Then Continue For
                    Dim Produto As String = ValorCelula(Linha, "CodigoProdutoEfetivado")
                    If Produto.Length = 0 Then Continue For

                    Dim Cadastro As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                    Using Comando As New OleDbCommand("select top 1 * from ProdutosSefaz with (nolock)" &
                                                      " where Produto = ? and UF = ? and cnpjcpfMandatorio = '99999999999999'" &
                                                      " and ? between VigenciaInicio and VigenciaFinal" &
                                                      AjustaAtividade(IndAtiv, "") & " order by VigenciaFinal desc", Conexao)
                        Comando.Parameters.AddWithValue("@Produto", Produto)
                        Comando.Parameters.AddWithValue("@UF", UFCaixaEntrada.Trim)
                        Comando.Parameters.AddWithValue("@Data", DataBase)
                        Using Leitor As OleDbDataReader = Comando.ExecuteReader()
                            If Leitor.Read() Then
                                For i As Integer = 0 To Leitor.FieldCount - 1
                                    Cadastro(Leitor.GetName(i)) = Leitor.GetValue(i)
                                Next
                            End If
                        End Using
                    End Using
                    If Cadastro.Count = 0 Then
                        ProdutosNaoLocalizados &= Produto & ","
                        Continue For
                    End If

                    Dim Numero As Func(Of String, Decimal) = Function(Nome) If(Cadastro.ContainsKey(Nome) AndAlso IsNumeric(Cadastro(Nome)), CDec(Cadastro(Nome)), 0D)
                    Dim CST As String = If(Cadastro.ContainsKey(ColunaCST), Convert.ToString(Cadastro(ColunaCST)).Trim, "")
                    If CST.Length = 3 Then CST = CST.Substring(1)
                    Dim IVA As Decimal = Numero("IVAOpeInt" & Sufixo)
                    Dim IVAAjustado As Decimal = Numero("IVAAjustado" & Sufixo)
                    Dim Reducao As Decimal = Numero("ICMSReducOpeInt" & Sufixo)
                    Dim Pauta As Decimal = Numero("ICMSValorPautaOpeInt" & Sufixo)
                    Dim Aliquota As Decimal = Numero("ICMSAliqOpeInt" & Sufixo)
                    Dim AliquotaFinal As Decimal = Numero("ICMSAliqFinalOpeInt" & Sufixo)

                    Dim Operacao As Decimal = NumeroCelula(Linha, "ValTot") - NumeroCelula(Linha, "DescontoItem") + NumeroCelula(Linha, "ValorFreteItem") +
                                              NumeroCelula(Linha, "ValorSeguroItem") + NumeroCelula(Linha, "ValorOutrasItem")
                    Dim ICMSProprio As Decimal = Math.Round(Operacao * NumeroCelula(Linha, "ICMS") / 100D, 2)
                    Dim BaseST As Decimal = 0, ValorST As Decimal = 0
                    If CST = "10" OrElse CST = "30" OrElse CST = "60" OrElse CST = "70" Then
                        Dim MVA As Decimal = If(Interestadual AndAlso IVAAjustado > 0, IVAAjustado, IVA)
                        BaseST = (Operacao + NumeroCelula(Linha, "ValorIPI")) * (1D + MVA / 100D) * (1D - Reducao / 100D)
                        Dim BasePauta As Decimal = Pauta * NumeroCelula(Linha, "Qtde") * If(NumeroCelula(Linha, "FatorConvEstoque") = 0, 1D, NumeroCelula(Linha, "FatorConvEstoque"))
                        If BasePauta > BaseST Then BaseST = BasePauta
                        BaseST = Math.Round(BaseST, 2)
                        ValorST = Math.Max(0D, Math.Round(BaseST * If(AliquotaFinal > 0, AliquotaFinal, Aliquota) / 100D - ICMSProprio, 2))
                    End If
                    TotalST += ValorST

                    GravaCelula(Linha, "ValorBaseICMSCalculado", Operacao)
                    GravaCelula(Linha, "ValorICMSCalculado", ICMSProprio)
                    GravaCelula(Linha, "ValorBaseICMSSubsCalculado", BaseST)
                    GravaCelula(Linha, "ValorICMSSubsCalculado", ValorST)
                    GravaCelula(Linha, "IVAOpeIntUsadoCalculo", IVA)
                    GravaCelula(Linha, "IVAAjustadoUsadoCalculo", IVAAjustado)
                    GravaCelula(Linha, "ICMSReducOpeIntUsadoCalculo", Reducao)
                    GravaCelula(Linha, "ICMSAliqOpeIntUsadoCalculo", Aliquota)
                    GravaCelula(Linha, "ICMSAliqFinalOpeIntUsadoCalculo", AliquotaFinal)
                    GravaCelula(Linha, "ICMSValorPautaOpeIntUsadoCalculo", Pauta)
                    GravaCelula(Linha, "CSTUsadoCalculo", CST)
                Next
            End Using
        Catch ex As Exception
            If ModoSilencioso Then Throw
            MsgBox("Erro no Cálculo do ICMS ST: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return ""
        End Try
        Return Format(TotalST, "0.00")
    End Function

    ' The suffix of the product register columns of each activity: industry none, retail "Var",
    ' wholesale "Atc".
    Private Shared Function SufixoAtividade(ByVal IndAtiv As String) As String
        Select Case If(IndAtiv, "").Trim
            Case "0" : Return ""
            Case "2" : Return "Atc"
            Case Else : Return "Var"
        End Select
    End Function

    Private Shared Function ValorCelula(ByVal Linha As DataGridViewRow, ByVal Coluna As String) As String
        If Linha.DataGridView Is Nothing OrElse Not Linha.DataGridView.Columns.Contains(Coluna) Then Return ""
        Return Convert.ToString(Linha.Cells(Coluna).Value).Trim
    End Function

    Private Shared Function NumeroCelula(ByVal Linha As DataGridViewRow, ByVal Coluna As String) As Decimal
        Return CDec(MyVal(ValorCelula(Linha, Coluna)))
    End Function

    Private Shared Sub GravaCelula(ByVal Linha As DataGridViewRow, ByVal Coluna As String, ByVal Valor As Object)
        If Linha.DataGridView IsNot Nothing AndAlso Linha.DataGridView.Columns.Contains(Coluna) Then Linha.Cells(Coluna).Value = Valor
    End Sub

#End Region

#Region "Referencial da matriz"

    ''' <summary>
    ''' Finds the referential product of the NCM (Capitulo + Item) in the tax matrix
    ''' (EFDMatrizProdutos) and returns it in Referencial, with Validado True. With no referential,
    ''' Referencial comes back empty. When the NCM has several, they are skipped if
    ''' IgnorarMultiplosReferenciais, and otherwise the user picks one in a list titled Titulo
    ''' (cancelling leaves Referencial empty). FiltroDescricao, when given, keeps only the
    ''' referentials whose description contains it.
    ''' </summary>
    Public Shared Sub btnValidar_Click(ByRef Referencial As String, ByRef Validado As Boolean, ByVal Capitulo As String, ByVal Item As String,
                                       ByVal Titulo As String, ByVal IgnorarMultiplosReferenciais As Boolean, ByVal FiltroDescricao As String,
                                       ByVal ConnectionString As String, ByVal UsuarioLogin As String)
        Referencial = ""
        Validado = False
        Dim Encontrados As New List(Of String)
        Using Conexao As New OleDbConnection(ConnectionString)
            Using Comando As New OleDbCommand("select Produto, Descricao from EFDMatrizProdutos with (nolock) where capitulo = ? and item = ?", Conexao)
                Comando.Parameters.AddWithValue("@capitulo", If(Capitulo, "").Trim)
                Comando.Parameters.AddWithValue("@item", If(Item, "").Trim)
                If If(FiltroDescricao, "").Trim.Length <> 0 Then
                    Comando.CommandText &= " and Descricao like ?"
                    Comando.Parameters.AddWithValue("@Descricao", "%" & FiltroDescricao.Trim & "%")
                End If
                Comando.CommandText &= " order by Produto"
                Conexao.Open()
                Using Leitor As OleDbDataReader = Comando.ExecuteReader()
                    While Leitor.Read()
                        Encontrados.Add(Convert.ToString(Leitor("Produto")).Trim & " - " & Convert.ToString(Leitor("Descricao")).Trim)
                    End While
                End Using
            End Using
        End Using

        Dim Escolhido As String = ""
        If Encontrados.Count = 1 Then
            Escolhido = Encontrados(0)
        ElseIf Encontrados.Count > 1 AndAlso Not IgnorarMultiplosReferenciais Then
            Escolhido = EscolheNaLista(Titulo, "Referenciais do NCM " & Capitulo & Item & ":", Encontrados)
        End If
        If Escolhido.Length <> 0 Then
            Referencial = Escolhido.Split(New String() {" - "}, 2, StringSplitOptions.None)(0).Trim
            Validado = True
        End If
    End Sub

    ' A small modal list; the chosen line, or "" when cancelled.
    Private Shared Function EscolheNaLista(ByVal Titulo As String, ByVal Rotulo As String, ByVal Linhas As List(Of String)) As String
        Using Tela As New Form
            Tela.Text = Titulo
            Tela.StartPosition = FormStartPosition.CenterScreen
            Tela.Size = New Size(640, 360)
            Tela.MinimizeBox = False
            Tela.MaximizeBox = False
            Dim Texto As New Label With {.Text = Rotulo, .Dock = DockStyle.Top, .Height = 24}
            Dim Lista As New ListBox With {.Dock = DockStyle.Fill}
            Lista.Items.AddRange(Linhas.ToArray)
            Lista.SelectedIndex = 0
            Dim Painel As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft}
            Dim Cancelar As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel}
            Dim Confirmar As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
            Painel.Controls.Add(Cancelar)
            Painel.Controls.Add(Confirmar)
            Tela.Controls.Add(Lista)
            Tela.Controls.Add(Texto)
            Tela.Controls.Add(Painel)
            Tela.AcceptButton = Confirmar
            Tela.CancelButton = Cancelar
            AddHandler Lista.DoubleClick, Sub() Tela.DialogResult = DialogResult.OK
            If Tela.ShowDialog() = DialogResult.OK AndAlso Lista.SelectedItem IsNot Nothing Then Return Lista.SelectedItem.ToString
        End Using
        Return ""
    End Function

#End Region


End Class
