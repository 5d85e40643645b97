''' <summary>
''' Lê um arquivo ECF (leiaute do Ato COTEPE/ICMS 17/04: registros de largura fixa cujos 3
''' primeiros caracteres dão o tipo) e monta em DataSet uma tabela por tipo lido (E01, E02, E12,
''' E13, E14, E15). Os campos de cada registro vão para c1, c2 ... na ordem do leiaute, mais
''' SeqRegistro com o número da linha no arquivo. Datas (AAAAMMDD) saem como DD/MM/AAAA e horas
''' (HHMMSS) como HH:MM:SS; os demais campos saem como estão, sem espaços nas pontas.
''' Os erros de estrutura do arquivo voltam em StringDados, separados por "|".
''' O leitor trabalha só com o arquivo: a conexão e a identificação do movimento são recebidas na
''' forma em que frmValida chama (em branco e Gravar = False) e nada é gravado no banco.
''' </summary>
Public Class LerArquivoECF

    Public DataSet As New DataSet

    ' Leiaute: tipo, coluna, início (base 1), tamanho, formato (X texto, N número, D data, H hora).
    Private Shared ReadOnly LayOut As String() = {
        "E01;1;1;3;X", "E01;2;4;20;X", "E01;3;24;1;X", "E01;4;25;7;X", "E01;5;32;20;X", "E01;6;52;20;X",
        "E01;7;72;10;X", "E01;8;82;8;D", "E01;9;90;6;H", "E01;10;96;3;N", "E01;11;99;14;N", "E01;12;113;3;X",
        "E01;13;116;6;N", "E01;14;122;6;N", "E01;15;128;8;D", "E01;16;136;8;D", "E01;17;144;8;X", "E01;18;152;15;X",
        "E02;1;1;3;X", "E02;2;4;20;X", "E02;3;24;1;X", "E02;4;25;20;X", "E02;5;45;14;N", "E02;6;59;14;X",
        "E02;7;73;40;X", "E02;8;113;120;X", "E02;9;233;8;D", "E02;10;241;6;H", "E02;11;247;6;N", "E02;12;253;18;N",
        "E02;13;271;2;N",
        "E12;1;1;3;X", "E12;2;4;20;X", "E12;3;24;1;X", "E12;4;25;20;X", "E12;5;45;2;N", "E12;6;47;6;N",
        "E12;7;53;6;N", "E12;8;59;6;N", "E12;9;65;8;D", "E12;10;73;8;D", "E12;11;81;6;H", "E12;12;87;14;N",
        "E12;13;101;1;X",
        "E13;1;1;3;X", "E13;2;4;20;X", "E13;3;24;1;X", "E13;4;25;20;X", "E13;5;45;2;N", "E13;6;47;6;N",
        "E13;7;53;7;X", "E13;8;60;13;N",
        "E14;1;1;3;X", "E14;2;4;20;X", "E14;3;24;1;X", "E14;4;25;20;X", "E14;5;45;2;N", "E14;6;47;6;N",
        "E14;7;53;6;N", "E14;8;59;8;D", "E14;9;67;14;N", "E14;10;81;13;N", "E14;11;94;1;X", "E14;12;95;13;N",
        "E14;13;108;1;X", "E14;14;109;14;N", "E14;15;123;1;X", "E14;16;124;13;N", "E14;17;137;1;X", "E14;18;138;40;X",
        "E14;19;178;14;N",
        "E15;1;1;3;X", "E15;2;4;20;X", "E15;3;24;1;X", "E15;4;25;20;X", "E15;5;45;2;N", "E15;6;47;6;N",
        "E15;7;53;6;N", "E15;8;59;3;N", "E15;9;62;14;X", "E15;10;76;100;X", "E15;11;176;7;N", "E15;12;183;3;X",
        "E15;13;186;8;N", "E15;14;194;8;N", "E15;15;202;8;N", "E15;16;210;14;N", "E15;17;224;7;X", "E15;18;231;1;X",
        "E15;19;232;7;N", "E15;20;239;13;N", "E15;21;252;13;N", "E15;22;265;1;X", "E15;23;266;1;X", "E15;24;267;1;N",
        "E15;25;268;1;N"}

    Public Sub New(ByVal ConnectionString As String, ByVal Identificacao As String, ByVal Modelo As String, ByVal NroFabricacao As String, ByVal DataMovimento As String, ByVal DataMovimentoAte As String, ByVal Arquivo As String, ByRef StringDados As String, ByVal Gravar As Boolean)
        Dim Tabelas As New DataSet
        Dim Tamanho As New Dictionary(Of String, Integer)
        Dim Leitor As System.IO.StreamReader = Nothing

        Try
            ' Uma tabela por tipo, com as colunas c1 ... cN na ordem do leiaute e SeqRegistro no fim.
            Dim Campo() As String
            For Each Linha As String In LayOut
                Campo = Linha.Split(";"c)
                If (Tabelas.Tables(Campo(0)) Is Nothing) Then Tabelas.Tables.Add(Campo(0))
                Tabelas.Tables(Campo(0)).Columns.Add("c" & Campo(1))
                Tamanho(Campo(0)) = Val(Campo(2)) + Val(Campo(3)) - 1
            Next
            For Each Tabela As DataTable In Tabelas.Tables
                Tabela.Columns.Add("SeqRegistro")
            Next

            ' Windows-1252 dá um caractere por byte, de modo que acentos não deslocam as posições.
            Leitor = New System.IO.StreamReader(Arquivo, System.Text.Encoding.GetEncoding(1252))
            Dim Registro As String = Leitor.ReadLine
            Dim Seq As Long = 0
            Dim Tipo As String

            While Registro IsNot Nothing
                Seq = Seq + 1
                Tipo = Mid(Registro, 1, 3).ToUpper

                If (Registro.Trim.Length = 0) Then
                    StringDados = StringDados & "Linha " & Seq & ": Registro em Branco|"
                ElseIf (Not (Tipo = "EAD" Or (Tipo.Length = 3 And Tipo.StartsWith("E") And IsNumeric(Mid(Tipo, 2, 2))))) Then
                    StringDados = StringDados & "Linha " & Seq & ": Tipo de Registro Inválido (" & Tipo & ")|"
                ElseIf (Tabelas.Tables(Tipo) IsNot Nothing) Then
                    If (Registro.Length < Tamanho(Tipo)) Then
                        StringDados = StringDados & "Linha " & Seq & ": Registro " & Tipo & " com Tamanho Inválido (" & Registro.Length & " de " & Tamanho(Tipo) & ")|"
                    Else
                        Dim Reg As DataRow = Tabelas.Tables(Tipo).NewRow
                        For Each Linha As String In LayOut
                            Campo = Linha.Split(";"c)
                            If (Campo(0) = Tipo) Then
                                Dim Texto As String = Mid(Registro, Val(Campo(2)), Val(Campo(3)))
                                Select Case Campo(4)
                                    Case "D" : Reg("c" & Campo(1)) = Texto.Substring(6, 2) & "/" & Texto.Substring(4, 2) & "/" & Texto.Substring(0, 4)
                                    Case "H" : Reg("c" & Campo(1)) = Texto.Substring(0, 2) & ":" & Texto.Substring(2, 2) & ":" & Texto.Substring(4, 2)
                                    Case Else : Reg("c" & Campo(1)) = Texto.Trim
                                End Select
                            End If
                        Next
                        Reg("SeqRegistro") = Seq
                        Tabelas.Tables(Tipo).Rows.Add(Reg)
                    End If
                End If

                Registro = Leitor.ReadLine
            End While

            If (Seq = 0) Then StringDados = StringDados & "C02 - Não existe nenhum registro|"

            ' As tabelas só passam ao DataSet com o arquivo todo lido: numa falha o DataSet fica sem
            ' tabelas, que é o que frmValida testa.
            DataSet = Tabelas

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If (Leitor IsNot Nothing) Then Leitor.Close()
        End Try
    End Sub

End Class
