''' <summary>
''' Linhas do arquivo da EFD-Contribuições (SPED PIS/COFINS), um método por registro do leiaute do
''' Guia Prático. Cada método recebe os dados do registro numa DataRow ou num leitor (o outro vem
''' Nothing), com as colunas nomeadas como os campos do leiaute, e devolve a linha sem a barra
''' inicial: "C100|0|1|...|", à qual o chamador junta "|" na frente e vbCrLf no fim. As linhas
''' gravadas são contadas pelos totais do bloco 9 (9900) a partir do código de quatro letras que
''' abre cada linha.
''' </summary>
Partial Public Class ValdaNoGerarTXTFederalRegistros

    ''' <summary>Versão do leiaute (campo COD_VER do 0000), como "003" ou "006".</summary>
    Public CODVER As String = ""

    ''' <summary>Período da escrituração como aaaaMM (Ano &amp; Mes), p. ex. "201903".</summary>
    Public DT_FIN As String = ""

    ''' <summary>"S" grava vazio o campo COD_CTA dos documentos e apurações (o plano de contas do
    ''' 0500 fica como está).</summary>
    Public LimparCOD_CTA As String = ""

    ''' <summary>
    ''' Monta a linha do registro: o código e, um a um, os campos lidos de Row ou, quando Row é
    ''' Nothing, de rd, cada um seguido de "|". Uma coluna que falte na origem lança a exceção do
    ''' ADO.NET com o nome dela.
    ''' </summary>
    Protected Function Montar(ByVal Registro As String, ByVal Row As DataRow, ByVal rd As IDataRecord, ByVal ParamArray Campos() As String) As String
        Dim Linha As New System.Text.StringBuilder(Registro)
        Linha.Append("|")
        For Each Campo As String In Campos
            If Campo = "COD_CTA" AndAlso Registro <> "0500" AndAlso LimparCOD_CTA.Trim.ToUpper = "S" Then
                Linha.Append("|")
            Else
                Linha.Append(Valor(Row, rd, Campo)).Append("|")
            End If
        Next
        Return Linha.ToString
    End Function

    ''' <summary>Lê uma coluna de Row ou de rd e a formata como campo do arquivo.</summary>
    Protected Function Valor(ByVal Row As DataRow, ByVal rd As IDataRecord, ByVal Campo As String) As String
        Dim Dado As Object = Nothing
        If Row IsNot Nothing Then
            Dado = Row(Campo)
        ElseIf rd IsNot Nothing Then
            Dado = rd(Campo)
        End If
        Return FormatarCampo(Dado)
    End Function

    ''' <summary>
    ''' Formata um valor como o leiaute pede: datas como ddMMaaaa, números com vírgula decimal e sem
    ''' separador de milhar (com as casas que o valor traz), texto sem espaços nas pontas, nulo
    ''' vazio. Não depende da cultura da thread que gera o arquivo.
    ''' </summary>
    Public Shared Function FormatarCampo(ByVal Dado As Object) As String
        If Dado Is Nothing OrElse IsDBNull(Dado) Then Return ""
        If TypeOf Dado Is Date Then
            Return CDate(Dado).ToString("ddMMyyyy", System.Globalization.CultureInfo.InvariantCulture)
        End If
        If TypeOf Dado Is Decimal OrElse TypeOf Dado Is Double OrElse TypeOf Dado Is Single Then
            Return Convert.ToDecimal(Dado).ToString(System.Globalization.CultureInfo.InvariantCulture).Replace(".", ",")
        End If
        If TypeOf Dado Is IFormattable Then
            Return CType(Dado, IFormattable).ToString(Nothing, System.Globalization.CultureInfo.InvariantCulture).Trim
        End If
        Return Dado.ToString.Trim
    End Function

    ''' <summary>Os registros de apuração do PIS e da COFINS ganharam os ajustes de base a partir de
    ''' janeiro de 2019.</summary>
    Protected Function PeriodoAPartirDe2019() As Boolean
        Return DT_FIN.Trim.Length >= 6 AndAlso DT_FIN.Trim.Substring(0, 6) >= "201901"
    End Function

End Class
