' Checks the GIA adjustment totals and writes the GIA-ST fixed-width file, both on the form's
' shared state. VerificaTotaisGIA sets ANO and MES from dtpCompetencia, sums the ICMS E110
' adjustment amounts and compares them with the GIA sub-item total, setting ImpedeGeracao when
' they disagree. GIA_ST reads ANO, MES and CaixaEntrada as they stand and runs PrRFDGIAST once per
' selected UF through the shared cmd, dtAdapter and DataSet. For each returned table it appends
' A0, A1, A2, A3 and A4 lines, in that order, to ArquivoSaida through the shared Registro string.
Partial Public Class frmGia2
    Inherits System.Windows.Forms.Form

#Region " Variaves Globais "

#End Region
#Region " Procedimentos Publicos "
    ''' <summary>
    ''' Adds up six E110 adjustment amounts and compares the sum with the GIA sub-item total for the
    ''' same competence and CaixaEntrada. ImpedeGeracao is set on every path: True on a mismatch,
    ''' after a warning box, and False otherwise.
    ''' </summary>
    Public Sub VerificaTotaisGIA()
        Dim frmGIASubItens As New frmGiaSubItens
        Dim objApuracao As New TorreNo.ApuracaoICMS(ConnectionStringMyGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        ' Year and month are zero padded, so month 3 gives MES "03". These shared fields are also
        ' the period that GIA_ST sends to the stored procedure.
        ANO = Format(dtpCompetencia.Value.Year, "0000")
        MES = Format(dtpCompetencia.Value.Month, "00")

        ' CalcularE110 fills the VL_* amounts that the next statement reads, so it must run first.
        objApuracao.CalcularE110(MES, ANO, OperacaoProibida)

        ' Each amount goes through Funcoes.MyVal before the six are added. The sum is formatted
        ' with two decimals and is later read back with CDec, so the comparison uses the rounded
        ' figure. For example, 100 and 23.4 give 123.40.
        frmGIASubItens.ValorE110 = Format((Funcoes.MyVal(objApuracao.VL_ESTORNOS_DEB) + Funcoes.MyVal(objApuracao.VL_AJ_CREDITOS) + Funcoes.MyVal(objApuracao.VL_ESTORNOS_CRED) + Funcoes.MyVal(objApuracao.VL_AJ_DEBITOS) + Funcoes.MyVal(objApuracao.VL_TOT_AJ_CREDITOS) + Funcoes.MyVal(objApuracao.VL_TOT_AJ_DEBITOS)), "###,###,##0.00")

        Dim objGiaSubItens As New TorreNo.TORROREXGiaSubItens(ConnectionStringSPED, CaixaEntrada, ANO, MES)

        ' When BuscaValorTotal returns True, ValorTotal holds the sub-item total used below.
        ' Otherwise there is no total to match, and the E110 sum itself must be zero.
        If objGiaSubItens.BuscaValorTotal = True Then
            ' Any difference, even in the cents, blocks generation.
            If CDec(frmGIASubItens.ValorE110) <> objGiaSubItens.ValorTotal Then
                MsgBox("Não sera possivel gerar o arquivo, favor realizar os ajustes necessarios nos códigos de ajustes da GIA", MsgBoxStyle.Exclamation, "MENSAGEM")
                ImpedeGeracao = True
            Else
                ImpedeGeracao = False
            End If
        Else
            ' With no sub-item total, any nonzero E110 sum, such as 0.01, blocks generation.
            If CDec(frmGIASubItens.ValorE110) <> 0 Then
                MsgBox("Não sera possivel gerar o arquivo, favor realizar os ajustes necessarios nos códigos de ajustes da GIA", MsgBoxStyle.Exclamation, "MENSAGEM")
                ImpedeGeracao = True
            Else
                ImpedeGeracao = False
            End If
        End If
    End Sub

#End Region
#Region " Procedimentos Privados "

    ''' <summary>
    ''' Builds the GIA-ST file by appending to ArquivoSaida, one stored-procedure call per UF. Each
    ''' line is written as soon as it is built, so an exception leaves the lines already appended in
    ''' the file. The Catch reports the error and, when TSPED is "S", also passes it to TSPEDMalote.
    ''' </summary>
    Private Sub GIA_ST()
        Try
            ' When the declarant checks fail, nothing is queried or written.
            If ConsistenciasDeclaranteGIAST() = False Then
                Exit Sub
            End If

            Dim UFs As New List(Of String)

            ' "Todas" expands to every entry in the combo, in combo order, except "Todas" itself.
            If cmbUF.Text = "Todas" Then
                For Each item In cmbUF.Items
                    UFs.Add(item.ToString)
                Next
                ' Remove takes out only the first "Todas" entry.
                UFs.Remove("Todas")
            Else
                UFs.Add(cmbUF.Text)
            End If

            ' Counters are strings because they are padded straight into the A0 line. Qtd_A1 to
            ' Qtd_A3 are reset for each UF. Qtd_A0 and Qtd_A4 are not reset, and neither is
            ' written to the file.
            Dim Qtd_A0 As String = "0"
            Dim Qtd_A1 As String = "0"
            Dim Qtd_A2 As String = "0"
            Dim Qtd_A3 As String = "0"
            Dim Qtd_A4 As String = "0"

            ' Stays "1" when neither rbNormalST nor rbSubstitutivaST is checked.
            Dim ind_final As String = "1"

            If rbNormalST.Checked = True Then
                ind_final = "N"
            ElseIf rbSubstitutivaST.Checked = True Then
                ind_final = "S"
            End If

            For Each itemUF In UFs
                ' Reset so counts from the previous UF do not reach this UF's A0 line. A UF with
                ' no A1 table writes "000000".
                Qtd_A1 = "0"
                Qtd_A2 = "0"
                Qtd_A3 = "0"

                ' The ? markers are filled by position, so the AddWithValue calls below must keep
                ' this order.
                SQL = "EXEC PrRFDGIAST"
                SQL = SQL & " @CaixaEntrada = ?,"
                SQL = SQL & " @Ano = ?,"
                SQL = SQL & " @Mes = ?,"
                SQL = SQL & " @UF = ?"

                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                ' If(x, "") sends an empty string instead of Nothing for any unset value.
                cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
                cmd.Parameters.AddWithValue("@Ano", If(ANO, ""))
                cmd.Parameters.AddWithValue("@Mes", If(MES, ""))
                cmd.Parameters.AddWithValue("@UF", If(itemUF, ""))
                ' A timeout of zero lets the procedure run without a time limit.
                cmd.CommandTimeout = 0
                ' A new DataSet for each UF keeps tables from the previous UF from being written
                ' again.
                DataSet = New DataSet
                dtAdapter.SelectCommand = cmd
                dtAdapter.Fill(DataSet)
                cmd.Parameters.Clear()

                ' Each table's record type is taken from its first row's Registro value, and the
                ' count is that table's row count. A table whose first row is "A1" with 3 rows
                ' sets Qtd_A1 to "3". Tables without a Registro column or with no rows are
                ' skipped.
                For i As Integer = 0 To DataSet.Tables.Count - 1 'BUSCA QUANTIDADE DE REGISTOS A SER INFORMADOS NO REGISTO 0
                    If DataSet.Tables(i).Columns.Contains("Registro") Then
                        If DataSet.Tables(i).Rows.Count > 0 Then
                            If DataSet.Tables(i).Rows(0)("Registro") = "A0" Then
                                Qtd_A0 = DataSet.Tables(i).Rows.Count
                            ElseIf DataSet.Tables(i).Rows(0)("Registro") = "A1" Then
                                Qtd_A1 = DataSet.Tables(i).Rows.Count
                            ElseIf DataSet.Tables(i).Rows(0)("Registro") = "A2" Then
                                Qtd_A2 = DataSet.Tables(i).Rows.Count
                            ElseIf DataSet.Tables(i).Rows(0)("Registro") = "A3" Then
                                Qtd_A3 = DataSet.Tables(i).Rows.Count
                            ElseIf DataSet.Tables(i).Rows(0)("Registro") = "A4" Then
                                Qtd_A4 = DataSet.Tables(i).Rows.Count
                            End If
                        End If
                    End If
                Next

                ' Each table is scanned five times, once per record type. Within a table the lines
                ' come out grouped as A0, A1, A2, A3, A4, and table order sets the order across
                ' tables.
                For i As Integer = 0 To DataSet.Tables.Count - 1 'MONTA O ARQUIVO
                    For x As Integer = 0 To DataSet.Tables(i).Rows.Count - 1
                        ' The A0 line carries the period, IE, movement flag, ind_final, six due
                        ' dates, totals, declarant data and the A1 to A3 counts.
                        If DataSet.Tables(i).Rows(x)("Registro") = "A0" Then
                            Registro = "A0"
                            ' "GST" and "03" are fixed literals written after the record type.
                            Registro = Registro & "GST"
                            Registro = Registro & "03"
                            Registro = Registro & DataSet.Tables(i).Rows(x)("PeriodoReferencia").ToString.Trim
                            ' The IE is trimmed and space-padded on the right to 14 characters.
                            ' Longer text is not cut.
                            Registro = Registro & DataSet.Tables(i).Rows(x)("InscricaoEstadual").ToString.Trim.PadRight(14, " ")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("GIASemMovimento").ToString.Trim
                            Registro = Registro & ind_final

                            ' Six due-date/value pairs follow. An empty date writes 8 zeros and 15
                            ' zeros, and its value column is not read. A date is written as
                            ' yyyyMMdd, which is always 8 characters for four-digit years.
                            If DataSet.Tables(i).Rows(x)("Data1VencimentoICMSST").ToString <> "" Then
                                Registro = Registro & Format(CDate(DataSet.Tables(i).Rows(x)("Data1VencimentoICMSST").ToString), "yyyyMMdd").Substring(0, 8).ToString.Trim.PadRight(8, "0")
                                ' Amounts lose their comma and are zero-padded to 15 characters. A
                                ' value rendered as "1234,56" becomes "000000000123456", which
                                ' assumes comma-decimal text with two decimals.
                                Registro = Registro & DataSet.Tables(i).Rows(x)("Valor1ICMSST").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Else
                                Registro = Registro & "".PadRight(8, "0")
                                Registro = Registro & "0".PadLeft(15, "0")
                            End If

                            If DataSet.Tables(i).Rows(x)("Data2VencimentoICMSST").ToString <> "" Then
                                Registro = Registro & Format(CDate(DataSet.Tables(i).Rows(x)("Data2VencimentoICMSST").ToString), "yyyyMMdd").Substring(0, 8).ToString.Trim.PadRight(8, "0")
                                Registro = Registro & DataSet.Tables(i).Rows(x)("Valor2ICMSST").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Else
                                Registro = Registro & "".PadRight(8, "0")
                                Registro = Registro & "0".PadLeft(15, "0")
                            End If

                            If DataSet.Tables(i).Rows(x)("Data3VencimentoICMSST").ToString <> "" Then
                                Registro = Registro & Format(CDate(DataSet.Tables(i).Rows(x)("Data3VencimentoICMSST").ToString), "yyyyMMdd").Substring(0, 8).ToString.Trim.PadRight(8, "0")
                                Registro = Registro & DataSet.Tables(i).Rows(x)("Valor3ICMSST").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Else
                                Registro = Registro & "".PadRight(8, "0")
                                Registro = Registro & "0".PadLeft(15, "0")
                            End If

                            If DataSet.Tables(i).Rows(x)("Data4VencimentoICMSST").ToString <> "" Then
                                Registro = Registro & Format(CDate(DataSet.Tables(i).Rows(x)("Data4VencimentoICMSST").ToString), "yyyyMMdd").Substring(0, 8).ToString.Trim.PadRight(8, "0")
                                Registro = Registro & DataSet.Tables(i).Rows(x)("Valor4ICMSST").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Else
                                Registro = Registro & "".PadRight(8, "0")
                                Registro = Registro & "0".PadLeft(15, "0")
                            End If

                            If DataSet.Tables(i).Rows(x)("Data5VencimentoICMSST").ToString <> "" Then
                                Registro = Registro & Format(CDate(DataSet.Tables(i).Rows(x)("Data5VencimentoICMSST").ToString), "yyyyMMdd").Substring(0, 8).ToString.Trim.PadRight(8, "0")
                                Registro = Registro & DataSet.Tables(i).Rows(x)("Valor5ICMSST").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Else
                                Registro = Registro & "".PadRight(8, "0")
                                Registro = Registro & "0".PadLeft(15, "0")
                            End If

                            If DataSet.Tables(i).Rows(x)("Data6VencimentoICMSST").ToString <> "" Then
                                Registro = Registro & Format(CDate(DataSet.Tables(i).Rows(x)("Data6VencimentoICMSST").ToString), "yyyyMMdd").Substring(0, 8).ToString.Trim.PadRight(8, "0")
                                Registro = Registro & DataSet.Tables(i).Rows(x)("Valor6ICMSST").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Else
                                Registro = Registro & "".PadRight(8, "0")
                                Registro = Registro & "0".PadLeft(15, "0")
                            End If

                            ' The favoured UF is trimmed but not padded, so its width comes from
                            ' the data.
                            Registro = Registro & DataSet.Tables(i).Rows(x)("SiglaUFFavorecida").ToString.Trim
                            ' The money fields from here on all use the same comma-strip and
                            ' 15-digit zero-pad scheme.
                            Registro = Registro & DataSet.Tables(i).Rows(x)("ValorProdutos").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("ValorIPI").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("DespesasAcessorias").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("BaseCalculoICMS").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("ICMSProprio").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("BaseCalculoICMSST").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("ICMSST").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("ICMSDevolucoes").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("ICMSRessarcimentos").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("CreditoPeriodoAnterior").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("PagamentosAntecipados").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("ICMSSTDevido").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("RepasseICMSSTRefinarias").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("CreditoPeriodoSeguinte").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("TotalICMSSTRecolher").ToString.Trim.Replace(",", "").PadLeft(15, "0")

                            ' CaixaEntrada is space-padded on the right to 14 characters.
                            Registro = Registro & CaixaEntrada.PadRight(14, " ")

                            ' Declarant text fields are space-padded on the right to fixed widths.
                            ' PadRight never truncates, so longer entries shift every later field.
                            Registro = Registro & txtNomeDeclarante.Text.PadRight(46, " ")
                            Registro = Registro & txtCPFDeclarante.Text.PadRight(11, " ")
                            Registro = Registro & txtCargoDeclante.Text.PadRight(30, " ")
                            ' The area code is zero-padded on the left to 4 digits, so "11"
                            ' becomes "0011".
                            Registro = Registro & txtDDDeclarante.Text.PadLeft(4, "0")
                            ' Telephone and fax numbers are padded with zeros on the left, like
                            ' the area codes, so "1234567" becomes "001234567".
                            Registro = Registro & txtTelefoneDeclarente.Text.PadLeft(9, "0")
                            Registro = Registro & txtDDDFaxDeclarante.Text.PadLeft(4, "0")
                            Registro = Registro & txtFaxDeclarante.Text.PadLeft(9, "0")
                            Registro = Registro & txtEmailDeclarante.Text.PadRight(80, " ")
                            Registro = Registro & txtLocalDeclarante.Text.PadRight(30, " ")
                            ' Uses today's date, not the competence date.
                            Registro = Registro & Format(Date.Now, "yyyyMMdd")

                            ' Three blank fields of 65, 60 and 60 spaces.
                            Registro = Registro & "".PadRight(65, " ")
                            Registro = Registro & "".PadRight(60, " ")
                            Registro = Registro & "".PadRight(60, " ")

                            ' Two fixed "N" flags.
                            Registro = Registro & "N"
                            Registro = Registro & "N"

                            ' Six blank spaces come before the record counts.
                            Registro = Registro & "".PadRight(6, " ")

                            ' This UF's A1, A2 and A3 counts are zero-padded to 6, so 12 becomes
                            ' "000012".
                            Registro = Registro & Qtd_A1.PadLeft(6, "0")
                            Registro = Registro & Qtd_A2.PadLeft(6, "0")
                            Registro = Registro & Qtd_A3.PadLeft(6, "0")

                            Registro = Registro & DataSet.Tables(i).Rows(x)("RepasseICMSSTContribuintes").ToString.Trim.Replace(",", "").PadLeft(15, "0")

                            ' EC8715ComMovimento is trimmed, not padded. It is followed by six
                            ' fixed zero amounts of 15 digits each.
                            Registro = Registro & DataSet.Tables(i).Rows(x)("EC8715ComMovimento").ToString.Trim
                            Registro = Registro & "0".PadLeft(15, "0")
                            Registro = Registro & "0".PadLeft(15, "0")
                            Registro = Registro & "0".PadLeft(15, "0")
                            Registro = Registro & "0".PadLeft(15, "0")
                            Registro = Registro & "0".PadLeft(15, "0")
                            Registro = Registro & "0".PadLeft(15, "0")
                            ' The remaining EC amounts use the same 15-digit scheme as the other
                            ' money fields.
                            Registro = Registro & DataSet.Tables(i).Rows(x)("ValorICMSDevidoUFDestinoEC").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("DevolucoesAnulacoesEC").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("PagamentosAntecipadosEC").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("TotalICMSDevidoUFDestinoEC").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("TotalICMSFCPEC").ToString.Trim.Replace(",", "").PadLeft(15, "0")

                            ' AppendAllText opens, appends and closes the file on every call,
                            ' using the platform default encoding. Nothing here clears the file,
                            ' so earlier content stays ahead of the new lines.
                            System.IO.File.AppendAllText(ArquivoSaida, Registro & vbNewLine, System.Text.Encoding.Default)
                        End If
                    Next

                    ' Writes an A1 line: document number zero-padded to 13, series to 3,
                    ' participant IE space-padded to 14, document date and ST value. An empty or
                    ' unparsable DT_DOC makes CDate throw, which goes to the Catch.
                    For x As Integer = 0 To DataSet.Tables(i).Rows.Count - 1
                        If DataSet.Tables(i).Rows(x)("Registro") = "A1" Then
                            Registro = "A1"
                            Registro = Registro & DataSet.Tables(i).Rows(x)("NUM_DOC").ToString.Trim.PadLeft(13, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("SER").ToString.Trim.PadLeft(3, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("R150_PART_IE").ToString.Trim.PadRight(14, " ")
                            Registro = Registro & Format(CDate(DataSet.Tables(i).Rows(x)("DT_DOC").ToString), "yyyyMMdd").Substring(0, 8).ToString.Trim.PadRight(8, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("VL_ICMS_ST").ToString.Trim.Replace(",", "").PadLeft(15, "0")

                            System.IO.File.AppendAllText(ArquivoSaida, Registro & vbNewLine, System.Text.Encoding.Default)
                        End If
                    Next

                    ' A2 lines use exactly the A1 layout and differ only in the record type.
                    For x As Integer = 0 To DataSet.Tables(i).Rows.Count - 1
                        If DataSet.Tables(i).Rows(x)("Registro") = "A2" Then
                            Registro = "A2"
                            Registro = Registro & DataSet.Tables(i).Rows(x)("NUM_DOC").ToString.Trim.PadLeft(13, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("SER").ToString.Trim.PadLeft(3, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("R150_PART_IE").ToString.Trim.PadRight(14, " ")
                            Registro = Registro & Format(CDate(DataSet.Tables(i).Rows(x)("DT_DOC").ToString), "yyyyMMdd").Substring(0, 8).ToString.Trim.PadRight(8, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("VL_ICMS_ST").ToString.Trim.Replace(",", "").PadLeft(15, "0")

                            System.IO.File.AppendAllText(ArquivoSaida, Registro & vbNewLine, System.Text.Encoding.Default)
                        End If
                    Next

                    ' Writes an A3 line: participant IE, then the ST base and ST value as 15-digit
                    ' amounts.
                    For x As Integer = 0 To DataSet.Tables(i).Rows.Count - 1
                        If DataSet.Tables(i).Rows(x)("Registro") = "A3" Then
                            Registro = "A3"
                            Registro = Registro & DataSet.Tables(i).Rows(x)("R150_PART_IE").ToString.Trim.PadRight(14, " ")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("VL_BC_ICMS_ST").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("VL_ICMS_ST").ToString.Trim.Replace(",", "").PadLeft(15, "0")

                            System.IO.File.AppendAllText(ArquivoSaida, Registro & vbNewLine, System.Text.Encoding.Default)
                        End If
                    Next

                    ' Writes an A4 line with two date/value pairs. Unlike A0, both dates are
                    ' required here, and an empty one makes CDate throw into the Catch.
                    For x As Integer = 0 To DataSet.Tables(i).Rows.Count - 1
                        If DataSet.Tables(i).Rows(x)("Registro") = "A4" Then
                            Registro = "A4"
                            Registro = Registro & Format(CDate(DataSet.Tables(i).Rows(x)("DataVencimentoICMSUFDestino").ToString), "yyyyMMdd").Substring(0, 8).ToString.Trim.PadRight(8, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("ValorICMSUFDestino").ToString.Trim.Replace(",", "").PadLeft(15, "0")
                            Registro = Registro & Format(CDate(DataSet.Tables(i).Rows(x)("DataVencimentoFCP").ToString), "yyyyMMdd").Substring(0, 8).ToString.Trim.PadRight(8, "0")
                            Registro = Registro & DataSet.Tables(i).Rows(x)("ValorFCP").ToString.Trim.Replace(",", "").PadLeft(15, "0")

                            System.IO.File.AppendAllText(ArquivoSaida, Registro & vbNewLine, System.Text.Encoding.Default)
                        End If
                    Next
                Next

            Next

            ' Shown once, after every UF has been written.
            MsgBox("Processamento Concluído!", MsgBoxStyle.Information, "MENSAGEM")

        Catch ex As Exception
            ' When TSPED is "S", the full exception text is passed to ProcessarMaloteEntrega with
            ' the CaixaEntrada, competence, "GIA" and user login.
            If TSPED = "S" Then
                Dim objTSPEDMalote As New TORROREXFuncoes.TSPEDMalote(ConnectionStringMyGASGER, ConnectionStringCENTRALIZADOR)
                objTSPEDMalote.ProcessarMaloteEntrega(CaixaEntrada, ANO, MES, "GIA", ex.ToString, MySettingsUsuarioLogin)
            End If
            ' The error box is shown whether or not TSPED is "S".
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

#End Region

End Class
