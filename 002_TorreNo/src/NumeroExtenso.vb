''' <summary>
''' Escreve um número inteiro por extenso, em português (como nos termos de abertura e de
''' encerramento dos livros fiscais: "Contém este livro 100 ( CEM ) folhas ...").
''' </summary>
Public Module NumeroExtenso

    Private ReadOnly Unidades() As String = {"zero", "um", "dois", "três", "quatro", "cinco", "seis", "sete", "oito", "nove", _
                                             "dez", "onze", "doze", "treze", "quatorze", "quinze", "dezesseis", "dezessete", "dezoito", "dezenove"}
    Private ReadOnly Dezenas() As String = {"", "", "vinte", "trinta", "quarenta", "cinquenta", "sessenta", "setenta", "oitenta", "noventa"}
    Private ReadOnly Centenas() As String = {"", "cento", "duzentos", "trezentos", "quatrocentos", "quinhentos", "seiscentos", "setecentos", "oitocentos", "novecentos"}

    ''' <summary>
    ''' O número por extenso, em minúsculas: 1 "um", 100 "cem", 101 "cento e um", 1000 "mil",
    ''' 1100 "mil e cem", 1234 "mil duzentos e trinta e quatro", 2000000 "dois milhões".
    ''' </summary>
    Public Function NumeroToExtenso(ByVal Numero As Long) As String
        If Numero = 0 Then Return Unidades(0)

        ' Grupos de três algarismos, do mais alto (bilhões) ao mais baixo (centenas).
        Dim Escalas() As Long = {1000000000L, 1000000L, 1000L, 1L}
        Dim Singular() As String = {"bilhão", "milhão", "mil", ""}
        Dim Plural() As String = {"bilhões", "milhões", "mil", ""}

        Dim Partes As New List(Of String)
        Dim Resto As Long = Numero
        For i As Integer = 0 To Escalas.Length - 1
            Dim Grupo As Integer = CInt(Resto \ Escalas(i))
            Resto = Resto Mod Escalas(i)
            If Grupo = 0 Then Continue For

            Dim Texto As String
            If Escalas(i) = 1000L AndAlso Grupo = 1 Then
                Texto = "mil"
            ElseIf Escalas(i) = 1L Then
                Texto = Centena(Grupo)
            Else
                Texto = Centena(Grupo) & " " & If(Grupo = 1, Singular(i), Plural(i))
            End If

            ' O último grupo liga-se com "e" quando é menor que cem ou uma centena redonda
            ' (mil e cem, mil e cinquenta; mas mil duzentos e trinta).
            If Escalas(i) = 1L AndAlso Partes.Count > 0 AndAlso (Grupo < 100 OrElse Grupo Mod 100 = 0) Then
                Partes.Add("e " & Texto)
            Else
                Partes.Add(Texto)
            End If
        Next

        Return String.Join(" ", Partes)
    End Function

    ''' <summary>
    ''' Um grupo de 1 a 999 por extenso.
    ''' </summary>
    Private Function Centena(ByVal Grupo As Integer) As String
        If Grupo = 100 Then Return "cem"

        Dim Partes As New List(Of String)
        If Grupo >= 100 Then Partes.Add(Centenas(Grupo \ 100))
        Dim Dezena As Integer = Grupo Mod 100
        If Dezena >= 20 Then
            Partes.Add(Dezenas(Dezena \ 10))
            If Dezena Mod 10 > 0 Then Partes.Add(Unidades(Dezena Mod 10))
        ElseIf Dezena > 0 Then
            Partes.Add(Unidades(Dezena))
        End If
        Return String.Join(" e ", Partes)
    End Function

End Module
