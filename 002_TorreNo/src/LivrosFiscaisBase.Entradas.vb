Partial Public Class LivrosFiscaisBase

    ''' <summary>Shows the progress of a book on the screen; Maximo below 0 clears it. The base shows nothing.</summary>
    Protected Overridable Sub MostraProgresso(ByVal Texto As String, ByVal Valor As Integer, ByVal Maximo As Integer)
    End Sub

    ''' <summary>Runs before each month of the Registro de Entradas is read (the screen's calculation). The base does nothing.</summary>
    Protected Overridable Sub RegistroDeEntradas_AntesDoMes(ByVal Periodo As Date)
    End Sub

    ''' <summary>
    ''' Writes the Registro de Entradas month by month from PeriodoDe to PeriodoAte into Tabela, in the
    ''' same way as the Registro de Saídas: the documents (result set 0 of PrTORROREXApuracaoICMS,
    ''' function E, read from Conexao; set 3, when returned, holds the ICMS difference of each
    ''' document), the summary by CFOP (set 1) and the summary by UF (set 2).
    ''' </summary>
    Protected Sub RegistroDeEntradas_Livro(ByVal Conexao As String)
        Dim PeriodoCorrente As Date = PeriodoDe
        If cbTermoAutomatico.Checked Then PaginaAdicional = 1

        Try
            While Format(PeriodoCorrente, "yyyy-MM") <= Format(PeriodoAte, "yyyy-MM")
                Competencia = Format(PeriodoCorrente.Month, "00") & "/" & Format(PeriodoCorrente.Year, "0000")
                ANO = Format(PeriodoCorrente.Year, "0000")
                MES = Format(PeriodoCorrente.Month, "00")

                RegistroDeEntradas_AntesDoMes(PeriodoCorrente)
                MostraProgresso(Format(PeriodoCorrente, "MM/yyyy") & " - Buscando registros da Gestão ( TORROREXLivrosFiscais )", 0, -1)

                Dim ds As DataSet = ConjuntosDoRegistroDeEntradas(Conexao, CaixaEntrada, ANO, MES)
                If ds.Tables.Count < 3 Then GoTo PULAPERIODO

                If ds.Tables(0).Rows.Count > 0 Then
                    ContadorDeLinhas = 0
                    If Pagina = 0 Then
                        RegistroDeEntradas_CriacaoDeLivro(PeriodoCorrente)
                    Else
                        Pagina += 1
                        PagSEQ += 1
                    End If
                    RegistroDeEntradas_Header(PeriodoCorrente)

                    Dim row As Integer = 0
                    While row <= ds.Tables(0).Rows.Count - 1
                        MostraProgresso(Format(PeriodoCorrente, "MM/yyyy") & " - Montando os arquivos com os registros da Gestão ( TORROREXApuracaoICMS ) - " & row & " de " & (ds.Tables(0).Rows.Count - 1), row, ds.Tables(0).Rows.Count - 1)

                        ' The rows of one document (number, date and participant) are printed together.
                        Dim Documento As DataRow = ds.Tables(0).Rows(row)
                        Dim seleciona() As DataRow = ds.Tables(0).Select(FiltroDocumento(ds.Tables(0), Documento))
                        Dim Diferencas() As DataRow = New DataRow() {}
                        If ds.Tables.Count > 3 Then Diferencas = ds.Tables(3).Select(FiltroDocumento(ds.Tables(3), Documento))
                        row += Math.Max(seleciona.Length, 1)

                        If QtdeLinhasUteis < (ContadorDeLinhas + seleciona.Length + 1) Then
                            AvancaLinhas(QtdeLinhasUteis - ContadorDeLinhas)
                            RegistroDeEntradas_Sumario()
                            ContadorDeLinhas = 0
                            If Pagina = UltimaFolha - 1 Then Pagina = Val(txtPrimeiraFolha.Text) - 1
                            Pagina += 1
                            PagSEQ += 1
                            RegistroDeEntradas_Header(PeriodoCorrente)
                        End If

                        RegistroDeEntradas_AdicionaLinha(PeriodoCorrente, seleciona, Diferencas)

                        If ContadorDeLinhas <> 0 Then
                            AvancaLinhas(1)
                            ContadorDeLinhas += 1
                            RegistroDeEntradas_ConferenciaDasLinhas(PeriodoCorrente, row > ds.Tables(0).Rows.Count - 1)
                        End If
                    End While

                    If ContadorDeLinhas <= QtdeLinhasUteis Then
                        AvancaLinhas((QtdeLinhasUteis - ContadorDeLinhas) - 3)
                        RegistroDeEntradas_Sumario()
                        RegistroDeEntradas_Sumario_Final()
                        If Pagina = UltimaFolha - PaginaAdicional Then
                            If PaginaAdicional = 1 Then
                                Pagina += 1
                                PagSEQ += 1
                                RegistroDe_E_S_TermosDe_A_E()
                            End If
                            Pagina = Val(txtPrimeiraFolha.Text.Trim)
                            PagSEQ += 1
                            ContadorDeLinhas = 0
                            RegistroDeEntradas_CriacaoDeLivro(PeriodoCorrente)
                            RegistroDeEntradas_Header(PeriodoCorrente)
                        End If
                    End If
                End If

                If ds.Tables(1).Rows.Count > 0 Then
                    'SUMARIO POR CFOP
                    ContadorDeLinhas = 0
                    If Pagina = UltimaFolha - 1 Then
                        Pagina = Val(txtPrimeiraFolha.Text)
                        PagSEQ += 1
                    ElseIf Pagina < UltimaFolha Then
                        Pagina += 1
                        PagSEQ += 1
                    End If
                    RegistroDeEntradas_Header_Apuracao(PeriodoCorrente)

                    Dim Resumo As String = ""
                    For Each Linha As DataRow In ds.Tables(1).Rows
                        If Resumo.Trim <> Mid(Linha.Item("CFOP").ToString.Trim, 1, 1) Then
                            RegistroDeEntradas_Sumario_Apuracao()
                            NovaLinha()
                            MontaLinha(Linha.Item("Descricao").ToString.Trim, 1, "")
                            GravaLinha()
                        End If
                        Dim Valores As String() = {"ValorContabil", "ValorBase", "ValorImposto", "ValorIsento", "ValorOutras"}
                        NovaLinha()
                        MontaLinha(Linha.Item("CFOP").ToString.Trim, 1, "")
                        For c As Integer = 0 To Valores.Length - 1
                            MontaLinha(Format(Funcoes.MyVal(Linha.Item(Valores(c)).ToString.Trim), "###,###,##0.00").PadLeft(23, Space(1)), 8 + 23 * c, "")
                        Next
                        GravaLinha()

                        COL01 = Funcoes.MyVal(COL01) + Funcoes.MyVal(Linha.Item("ValorContabil").ToString.Trim)
                        COL02 = Funcoes.MyVal(COL02) + Funcoes.MyVal(Linha.Item("ValorBase").ToString.Trim)
                        COL03 = Funcoes.MyVal(COL03) + Funcoes.MyVal(Linha.Item("ValorImposto").ToString.Trim)
                        COL04 = Funcoes.MyVal(COL04) + Funcoes.MyVal(Linha.Item("ValorIsento").ToString.Trim)
                        COL05 = Funcoes.MyVal(COL05) + Funcoes.MyVal(Linha.Item("ValorOutras").ToString.Trim)
                        COL06 = Funcoes.MyVal(COL06) + Funcoes.MyVal(Linha.Item("ValorContabil").ToString.Trim)
                        COL07 = Funcoes.MyVal(COL07) + Funcoes.MyVal(Linha.Item("ValorBase").ToString.Trim)
                        COL08 = Funcoes.MyVal(COL08) + Funcoes.MyVal(Linha.Item("ValorImposto").ToString.Trim)
                        COL09 = Funcoes.MyVal(COL09) + Funcoes.MyVal(Linha.Item("ValorIsento").ToString.Trim)
                        COL10 = Funcoes.MyVal(COL10) + Funcoes.MyVal(Linha.Item("ValorOutras").ToString.Trim)
                        Resumo = Mid(Linha.Item("CFOP").ToString.Trim, 1, 1)
                    Next
                    RegistroDeEntradas_Sumario_Apuracao()
                    RegistroDeEntradas_Sumario_Apuracao_Final()
                End If

                If ds.Tables(2).Rows.Count > 0 Then
                    'SUMARIO POR UF ORIGEM
                    AvancaLinhas(5)
                    RegistroDeEntradas_Header_Apuracao_UF(PeriodoCorrente)
                    Dim Valores As String() = {"ValorContabil", "ValorBase", "ValorOutras", "ValorFonte"}
                    For Each Linha As DataRow In ds.Tables(2).Rows
                        NovaLinha()
                        MontaLinha(Linha.Item("UF").ToString.Trim, 1, "")
                        For c As Integer = 0 To Valores.Length - 1
                            MontaLinha(Format(Funcoes.MyVal(Linha.Item(Valores(c)).ToString.Trim), "###,###,##0.00").PadLeft(23, Space(1)), 8 + 23 * c, "")
                        Next
                        GravaLinha()
                    Next
                End If

                If Pagina = UltimaFolha - PaginaAdicional Then
                    If PaginaAdicional = 1 Then
                        Pagina += 1
                        PagSEQ += 1
                        RegistroDe_E_S_TermosDe_A_E()
                    End If
                    PagSEQ += 1
                    ContadorDeLinhas = 0
                    RegistroDeEntradas_CriacaoDeLivro(PeriodoCorrente)
                    RegistroDeEntradas_Header(PeriodoCorrente)
                End If

PULAPERIODO:
                PeriodoCorrente = PeriodoCorrente.AddMonths(1)
            End While

        Catch eAccess As System.Data.OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & eAccess.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            MostraProgresso("", 0, -1)
            Pagina = 0
            ContadorDeLinhas = 0
            QtdeLinhasUteis = 0
            NumeroDaOrdem = 0
        End Try
    End Sub

    ''' <summary>The result sets of the Registro de Entradas of the month (PrTORROREXApuracaoICMS, function E).</summary>
    Private Shared Function ConjuntosDoRegistroDeEntradas(ByVal Conexao As String, ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String) As DataSet
        Dim ds As New DataSet
        Using DB As New OleDb.OleDbConnection(Conexao)
            Using cmd As New OleDb.OleDbCommand("EXEC PrTORROREXApuracaoICMS @Funcao='E', @CaixaEntrada=?, @Ano=?, @Mes=?", DB)
                cmd.CommandTimeout = 360
                cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
                cmd.Parameters.AddWithValue("@Ano", If(Ano, ""))
                cmd.Parameters.AddWithValue("@Mes", If(Mes, ""))
                DB.Open()
                Using da As New OleDb.OleDbDataAdapter(cmd)
                    da.Fill(ds)
                End Using
            End Using
        End Using
        Return ds
    End Function

    ''' <summary>
    ''' The DataTable.Select filter of the rows of Documento's document in Tabela: NUM_DOC and DT_DOC,
    ''' and COD_PART where both tables have it.
    ''' </summary>
    Friend Shared Function FiltroDocumento(ByVal Tabela As DataTable, ByVal Documento As DataRow) As String
        Dim Filtro As String = ""
        For Each Coluna As String In New String() {"NUM_DOC", "DT_DOC", "COD_PART"}
            If Tabela.Columns.Contains(Coluna) AndAlso Documento.Table.Columns.Contains(Coluna) Then
                If Filtro.Length > 0 Then Filtro &= " AND "
                Filtro &= Coluna & " = '" & Documento.Item(Coluna).ToString.Trim.Replace("'", "''") & "'"
            End If
        Next
        Return Filtro
    End Function

End Class
