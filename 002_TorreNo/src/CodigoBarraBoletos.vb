Imports TORROREXFuncoes
''' <summary>
''' Builds the tax slip barcode and its typed line, and turns digit strings into text for a bar
''' font. Results are left in the public fields, so a second call overwrites the first.
''' </summary>
Public Class CodigoBarraBoletos
    Dim Funcoes As TORROREXFuncoes.TORROREXMonitorFuncoes = New TORROREXFuncoes.TORROREXMonitorFuncoes
    Public Bloco1 As String = ""
    Public Bloco2 As String = ""
    Public Bloco3 As String = ""
    Public Bloco4 As String = ""
    Public CodigoBarraLinhaDigitavel As String = ""
    Public CodigoBarraLinhaImprimivel As String = ""
    ''' <summary>
    ''' The typed line is split into four 11-digit blocks, so the built code must be exactly 44
    ''' digits. The fixed fields fill 40, which leaves exactly 4 digits for CodigoReceitaImposto.
    ''' </summary>
    Public Sub GerarCodigoDARF(ByVal CNPJ As String, ByVal ValorPrincipal As String, ByVal DataApuracao As String, ByVal DataVencto As String, ByVal CodigoReceitaImposto As String)
        ' These string literals become dates under the current culture, so a day-first culture is
        ' needed. The same applies to DataVencto and DataApuracao.
        Dim FatorVencimento As Date = "31/12/2019"
        Dim DataReferencia As Date = "31/12/2019"

        'carteira
        Dim Segmento As String = "8"
        Dim TipoCobrancaImposto As String = "5"
        Dim IndicadorDARF = "6"
        Dim DV As String = "X"
        ' Amount in cents, zero-padded to 11 digits: 123.45 gives "00000012345". An amount of
        ' 1,000,000,000.00 or more gives 12 digits and shifts every later field.
        Dim ValorPrincipalCalc As String = Format(Funcoes.MyVal(ValorPrincipal) * 100, "00000000000")
        Dim CampoLivre As String = "0064"
        ' Days from the reference day to the due date: ten days after it gives "0010". A due date
        ' before the reference day gives "-" plus four digits, which breaks the 44-digit length.
        Dim FatorVenc = Format(DateDiff(DateInterval.Day, FatorVencimento, CDate(DataVencto)), "0000")
        ' "35470000006 500000015340728331070422943"
        Dim CodigoMoeda = "1"
        ' Keeps the first 12 characters, so the ID must be passed as digits only, without dots,
        ' slash or dash.
        CNPJ = Mid(CNPJ, 1, 12)
        Dim Codigo_CNPJ_CPF As String = CodigoReceitaImposto
        Dim Periodo = Format(DateDiff(DateInterval.Day, DataReferencia, CDate(DataApuracao)), "0000")

        Dim SegundaParteBarCode As String = ""
        SegundaParteBarCode = SegundaParteBarCode & Segmento
        SegundaParteBarCode = SegundaParteBarCode & TipoCobrancaImposto
        SegundaParteBarCode = SegundaParteBarCode & IndicadorDARF
        ' Placeholder for the general check digit. It has to sit at position 4 so the digit lands
        ' there after it is computed.
        SegundaParteBarCode = SegundaParteBarCode & DV
        SegundaParteBarCode = SegundaParteBarCode & ValorPrincipalCalc
        SegundaParteBarCode = SegundaParteBarCode & CampoLivre
        SegundaParteBarCode = SegundaParteBarCode & FatorVenc
        SegundaParteBarCode = SegundaParteBarCode & CodigoMoeda
        SegundaParteBarCode = SegundaParteBarCode & CNPJ
        SegundaParteBarCode = SegundaParteBarCode & Codigo_CNPJ_CPF
        SegundaParteBarCode = SegundaParteBarCode & Periodo

        Dim Calculo_DVCodigoBarra As String = ""
        ' The general check digit is computed over the other 43 digits, with the placeholder
        ' removed.
        Calculo_DVCodigoBarra = SegundaParteBarCode.Replace("X", "")
        DV = CalculaDVModulo10(Calculo_DVCodigoBarra)
        SegundaParteBarCode = SegundaParteBarCode.Replace("X", DV)
        Bloco1 = Mid(SegundaParteBarCode, 1, 11)
        Bloco2 = Mid(SegundaParteBarCode, 12, 11)
        Bloco3 = Mid(SegundaParteBarCode, 23, 11)
        Bloco4 = Mid(SegundaParteBarCode, 34, 11)

        ' Each typed block gets its own modulo-10 digit after a dash. The barcode itself does not
        ' contain these digits.
        Bloco1 = Bloco1 & "-" & CalculaDVModulo10(Bloco1)
        Bloco2 = Bloco2 & "-" & CalculaDVModulo10(Bloco2)
        Bloco3 = Bloco3 & "-" & CalculaDVModulo10(Bloco3)
        Bloco4 = Bloco4 & "-" & CalculaDVModulo10(Bloco4)
        CodigoBarraLinhaDigitavel = SegundaParteBarCode
        CodigoBarraLinhaImprimivel = StringCodigoBarra(CodigoBarraLinhaDigitavel)
    End Sub

    'Calcula o Digito Verificador do Modulo 10 pras DARF
    Private Function CalculaDVModulo10(ByVal Valor As String) As String
        Dim Mult As Integer
        Dim Conta As Integer
        Dim Div As Integer
        Dim Total As String
        Dim Soma As Integer
        Mult = 1
        CalculaDVModulo10 = ""
        Soma = 0
        ' Modulo 10: weights run 2,1,2,... starting from the rightmost digit. "12" gives 2*2 + 1*1
        ' = 5, so the check digit is 10 - 5 = 5.
        For Conta = Valor.Trim.Length To 1 Step -1
            ' Mult starts at 1 so that the first toggle gives 2 to the rightmost digit.
            If Mult = 2 Then Mult = 1 Else Mult = 2
            Total = Val(Mid$(Valor, Conta, 1)) * Mult
            ' Two-digit products are added digit by digit, so 7*2 = 14 adds 1 + 4.
            For Div = 1 To Total.Trim.Length
                Soma = Soma + Val(Mid$(Total, Div, 1))
            Next
        Next Conta
        Div = Soma Mod 10
        CalculaDVModulo10 = ""
        ' A sum that is a multiple of 10 gives 0, not 10.
        If Not Div = 0 Then CalculaDVModulo10 = CStr(10 - Div) Else CalculaDVModulo10 = CStr(Div)
    End Function


    Public Function StringCodigoBarra(ByVal sCodigo As String) As String
        '----------------------------------------------------------------------------------
        ' Funcao de transformacao do codigo de barras (Segundo Ponto A)
        '
        ' Entrada: Numero do Banco + Codigo de barras
        ' Saida..: Codigo para fonte 2 de 5 + Cod Ponto A para o Titulo a ser impresso
        '-----------------------------------------------------------------------------------
        Dim Tlhs As String = ""
        Dim nIndex, nx, x As Integer

        Tlhs = ""                   ' Parte da String de entrada a ser convertida
        nIndex = 0                  ' Controle de loop
        x = 1                       ' Posicao de String a ser convertida
        nx = Len(sCodigo)           ' Tamanho total
        StringCodigoBarra = ""       ' Codigo para o codigo de barras

        ' Reads digit pairs: a 44-digit code gives 22 characters. With an odd length, the last
        ' digit is dropped.
        While (x < nx)

            Tlhs = Mid(sCodigo, x, 2)          ' Separa o 1.o bloco
            x = x + 2                          ' Incrementa a posicao do proximo bloco
            ' This implicit conversion throws on a pair that is not numeric.
            nIndex = Tlhs                      ' Conversao para inteiro

            ' 00-49 map to character codes 48-97 and 50-99 map to 192-241, so "05" gives "5" and
            ' "50" gives code 192.
            If nIndex <= 49 Then
                nIndex = nIndex + 48               ' 0..9
            Else
                nIndex = nIndex + 142              ' A..Z
            End If

            StringCodigoBarra = StringCodigoBarra & Chr(nIndex)

        End While

        ' Empty input returns an empty string, without the "(" and ")" start and stop marks.
        If Not StringCodigoBarra = Nothing Then StringCodigoBarra = "(" & StringCodigoBarra & ")"


    End Function


    ''' <summary>
    ''' Valores is "file path|code". Input without "|" fails on vpar(1) and ends in the message box.
    ''' Returns True only after the image is saved.
    ''' </summary>
    Public Function GeraJPG_CB(ByVal Valores As String) As Boolean
        '--------------------------------------------------------------------------------------------------
        ' Gera o codigo de barras para o boleto em formato JPG
        '
        ' Entrada: Codigo de Barras: "Banco+Moeda(1)+Digito (1)+vencimento+valor+convenio+codigo de barras"
        '          pode vir com ou sem formatacao (pontos e traco)
        ' 
        '---------------------------------------------------------------------------------------------------
        Dim CB As String = ""
        Dim vbitm As String

        GeraJPG_CB = False

        Try

            If Not Valores = "" Then

                Dim vpar As String() = Valores.Split("|")

                vbitm = vpar(0)                                 ' Nome do arquivo .jpg sera gerado
                CB = vpar(1)                                    ' Codigo de barras

                ' A failed delete is ignored, so any error surfaces only when the image is saved.
                If System.IO.File.Exists(vbitm) Then
                    Try
                        System.IO.File.Delete(vbitm)
                    Catch ex As Exception

                    End Try
                End If

                '-----------------------------------------------------------------------------------
                ' Configuracao inicial do JPG que sera gerado.
                '-----------------------------------------------------------------------------------
                ' Caso esteja com erro de parametro verificar o VIEW DE BITMAT, pelo DBmax
                '-----------------------------------------------------------------------------------
                Using bm As New System.Drawing.Bitmap(1731, 169, System.Drawing.Imaging.PixelFormat.Format32bppRgb)
                ' 1731 x 169 pixels at 300 dpi prints at about 5.77 x 0.56 inches.
                bm.SetResolution(300, 300)
                Using gr As Drawing.Graphics = Drawing.Graphics.FromImage(bm)
                gr.Clear(Drawing.Color.White)

                Using fnt As New Drawing.Font("IntP36DmTt", 36)

                gr.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
                gr.CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighQuality

                '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
                ' Tratamento do codigo de barras (Ponto "A" da FEBRABAN)
                '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
                ' http://codigodebarras.febraban.org.br/downloads/segunda_llv_codsemana.pdf
                '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
                Dim CB2 As String

                CB2 = TrataCodigodeBarras(CB)
                CB2 = StringCodigoBarra(CB)
                '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
                ' Converte para codigo de barras 2 de 5
                '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------


                gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
                ' Draws the output of StringCodigoBarra, so the font must be installed and must
                ' map those characters to bars.
                gr.DrawString(CB2, fnt, Drawing.Brushes.Black, 0, 0)

                Dim strFile As String = vbitm
                bm.Save(strFile, System.Drawing.Imaging.ImageFormat.Jpeg)
                End Using
                End Using
                End Using

                GeraJPG_CB = True   'esta OK

            End If


        Catch ex As Exception
            ' Errors go to a message box, so this needs an interactive session.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        End Try
        Return GeraJPG_CB

    End Function 'GeraCodigoBarra


    Private Function TrataCodigodeBarras(ByVal CodBarra As String) As String
        '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        ' Trata o codigo de barra
        '
        ' Entrada: Codigo de Barras "Banco+Moeda(1)+Digito (1)+vencimento+valor+convenio+codigo de barras"
        '
        ' Saida: Codigo de Barras em Tabela 2 de 5 convertido
        '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        If CodBarra.Trim.Length = 0 Then Return ""

        '
        ' Fonte de codigo de barras
        '
        Dim x, n, i As Long             ' posicao na string
        Dim d As String         ' Digitos passado para conversao
        Dim a As String         ' Letra correspondente {valor da string a ser convertido + codigo}
        ' Status de conversao CONS_BARRAS
        TrataCodigodeBarras = ""

        TrataCodigodeBarras = "!"        'Cabecalho do codigo - Sempre 1 inicial

        ' On error this jumps to the end, so it returns whatever was built so far.
        On Error GoTo Erro_LeCodigodeBarra  ' este vai ser tratado ao nivel da funcao
        x = 1
        n = Len(Trim(CodBarra))
        Do While x < n

            d = Mid(CodBarra, x, 2)         ' Substringuing
            x = x + 2
            i = Val(d)
            ' Transformar em letra do alfabeto
            a = ""
            ' Pairs 00-91 map to codes 35-126, so "00" gives "#". Pairs 92-99 map one by one to
            ' codes above 127.
            Select Case i
                Case 0 To 91        ' Retorno de sinais de pontuacao                  ' OK
                    i = i + 35
                Case 92        ' acentos dificeis   
                    i = 196
                Case 93        '",',~,
                    i = 197
                Case 94        ' ^  
                    i = 199
                Case 95        ' _
                    i = 201
                Case 96        ' `
                    i = 209
                Case 97        ' Ã e Õ
                    i = 214
                Case 98        ' {}
                    i = 220
                Case 99        '€
                    i = 225
            End Select
            TrataCodigodeBarras = TrataCodigodeBarras & Chr(i)
        Loop

        TrataCodigodeBarras = TrataCodigodeBarras & """"        ' Coloca aspas no final do CodBarra selecionado

        Return TrataCodigodeBarras
Erro_LeCodigodeBarra:
Erro1:

    End Function

End Class
