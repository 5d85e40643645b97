' Loads one stored header row from TORROREXNota1 into this object's fields, with its item rows
' from TORROREXNota1Item, and can also look up just that header's DataEmissao. Both methods find
' the record by the same four key values: CaixaEntrada, Numero, Serie and CNPJCPFEmitente. These
' must be set on the object before the call. Both methods share the class-level connection DB,
' command cmd, reader RS and string SQL. Each call opens DB if it is closed, runs its queries one
' after another on cmd, and closes DB in Finally, so the connection is left closed even if the
' caller had opened it.
Imports System.Data
Imports System.Data.OleDb

Imports System.Drawing.Imaging

Partial Public Class NF1Entrada


    ''' <summary>
    ''' Fills the header fields from the matching TORROREXNota1 row. When one is found, it also
    ''' builds a "TabItens" table of that header's item rows and adds it to DataSetItens. If no
    ''' header row matches, no field is changed and no table is added. DataSetItens must not already
    ''' hold a table named "TabItens", because DataSet.Tables.Add rejects a duplicate name; that
    ''' error would come back through the general Catch below.
    ''' </summary>
    Public Sub PopulaDadosGeralNF(ByRef DataSetItens As DataSet)
        Dim Retorno As Boolean = False
        Try

            ' DB is shared with other members, so it is opened only when closed. The Finally block
            ' closes it again.
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "select * from TORROREXNota1"
            SQL &= " where CaixaEntrada = ?"
            SQL &= " and Numero  = ?"
            SQL &= " and Serie = ?"
            SQL &= " and CNPJCPFEmitente = ?"
            ' OleDb "?" placeholders are positional and the names given to AddWithValue are
            ' ignored, so the four parameters must be added in the same order as the where clause.
            ' Clear drops parameters left on the shared cmd by an earlier query.
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            ' A key field that is Nothing is sent as an empty string.
            cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
            ' Numero goes through Val, so "000123" is sent as 123 and non-numeric text is sent as
            ' 0.
            cmd.Parameters.AddWithValue("@Numero", Val(Numero))
            cmd.Parameters.AddWithValue("@Serie", If(Serie, ""))
            cmd.Parameters.AddWithValue("@CNPJCPFEmitente", If(CNPJCPFEmitente, ""))
            RS = cmd.ExecuteReader

            If RS.Read Then
                ' Dates are kept as dd/MM/yyyy text, for example "05/03/2021".
                DataEmissao = Format(RS("DataEmissao"), "dd/MM/yyyy")
                If Not IsDBNull(RS("DataEntradaSaida")) Then
                    DataEntradaSaida = Format(RS("DataEntradaSaida"), "dd/MM/yyyy")
                Else
                    ' A null date becomes the placeholder "__/__/____". It has the same
                    ' ten-character length as a formatted date.
                    DataEntradaSaida = "__/__/____"
                End If
                If Not IsDBNull(RS("DataEntradaSaidaApuracao")) Then
                    DataEntradaSaidaApuracao = Format(RS("DataEntradaSaidaApuracao"), "dd/MM/yyyy")
                Else
                    DataEntradaSaidaApuracao = "__/__/____"
                End If
                ' Only one flag is set. When both columns hold "X", TipoEntrada wins. Both flags
                ' are set back to False first, so a True from an earlier load does not remain.
                TipoEntrada = False
                TipoSaida = False
                If RS("TipoEntrada").ToString.Trim = "X" Then
                    TipoEntrada = True
                ElseIf RS("TipoSaida").ToString.Trim = "X" Then
                    TipoSaida = True
                End If

                C500_COD_CONS = RS("COD_CONS").ToString.Trim
                CFOP = RS("CFOP").ToString.Trim.ToUpper
                NaturezaOperacao = RS("NaturezaOperacao").ToString.Trim.ToUpper
                ' A blank ModeloDocumento falls back to "01". IIf evaluates both branches, which
                ' only reads the column twice.
                ModeloDocumento = IIf(RS("ModeloDocumento").ToString.Trim.Length = 0, "01", RS("ModeloDocumento").ToString.Trim)
                EmitenteTransp = RS("EmitenteTransp").ToString.Trim
                ComandoNFP = RS("ComandoNFP").ToString.Trim
                MotivoCancelamento = RS("MotivoCancelamento").ToString.Trim
                CondicaoPagto = RS("CondicaoPagto").ToString.Trim

                CnpjCpf = RS("CnpjCpf").ToString.Trim
                RazaoSocial = RS("RazaoSocial").ToString.Trim
                Endereco = RS("Endereco").ToString.Trim
                Nro = RS("Nro").ToString.Trim
                Bairro = RS("Bairro").ToString.Trim
                Cidade = RS("Cidade").ToString.Trim
                CEP = RS("CEP").ToString.Trim
                IE = RS("IE").ToString.Trim
                IESubst = RS("IESubst").ToString.Trim
                UF = RS("UF").ToString.Trim

                ' Amounts are formatted with at least one integer digit and exactly two decimals,
                ' rounded. For example, 1234.5 gives "1234.50" and 0.456 gives "0.46". The leading
                ' # signs add no padding, and the decimal separator comes from the current
                ' culture.
                BaseICMS = Format(RS("BaseICMS"), "###########0.00")
                BaseICMSSubs = Format(RS("BaseICMSSubs"), "###########0.00")

                ValorICMS = Format(RS("ValorICMS"), "###########0.00")
                ValorICMSSubs = Format(RS("ValorICMSSubs"), "###########0.00")

                TotalProduto = Format(RS("TotalProduto"), "###########0.00")
                TotalIPI = Format(RS("TotalIPI"), "###########0.00")
                ' Columns read as text are passed through Replace before Val, because Val only
                ' accepts a period as the decimal point and stops at the first character it cannot
                ' read. "12,5" becomes "12.5" and then 12.5; without the Replace it would give 12.
                ' Null or blank text gives 0, which formats as "0.00".
                TotalPIS = Format(Val(RS("TotalPIS").ToString.Replace(",", ".")), "###########0.00")
                TotalCOFINS = Format(Val(RS("TotalCOFINS").ToString.Replace(",", ".")), "###########0.00")
                TotalPISServicos = Format(Val(RS("TotalPISServicos").ToString.Replace(",", ".")), "###########0.00")
                TotalCOFINSServicos = Format(Val(RS("TotalCOFINSServicos").ToString.Replace(",", ".")), "###########0.00")
                ValorFrete = Format(RS("ValorFrete"), "###########0.00")
                ValorSeguro = Format(RS("ValorSeguro"), "###########0.00")
                ValorOutras = Format(RS("ValorOutras"), "###########0.00")
                Desconto = Format(RS("Desconto"), "###########0.00")
                ValorTotal = Format(RS("ValorTotal"), "###########0.00")
                ' A null ValorTotalManual is turned into 0 first, so the field shows "0.00".
                ValorTotalManual = Format(IIf(IsDBNull(RS("ValorTotalManual")), 0, RS("ValorTotalManual")), "###########0.00")

                TotalServicos = Format(Val(RS("TotalServicos").ToString.Replace(",", ".")), "###########0.00")
                ' The ISS rate uses "#0.00", so 5 becomes "5.00".
                ISS = Format(Val(RS("ISS").ToString.Replace(",", ".")), "#0.00")
                ValorISS = Format(Val(RS("ValorISS").ToString.Replace(",", ".")), "###########0.00")

                Suframa = RS("Suframa").ToString.Trim
                Transportador = RS("Transportador").ToString.Trim
                EnderecoTransp = RS("EnderecoTransp").ToString.Trim
                UFTransp = RS("UFTransp").ToString.Trim
                PlacaTransp = RS("PlacaTransp").ToString.Trim
                ANTTPlaca = RS("ANTTPlaca").ToString.Trim
                UFPlaca = RS("UFPlaca").ToString.Trim
                CGCTransp = RS("CGCTransp").ToString.Trim
                IETransp = RS("IETransp").ToString.Trim
                CidadeTransp = RS("CidadeTransp").ToString.Trim

                QtdeVolume = RS("QtdeVolume").ToString.Trim
                NumeroVolume = RS("NumeroVolume").ToString.Trim
                EspecieVolume = RS("EspecieVolume").ToString.Trim
                ' Weights keep three decimals, so "1,5" becomes 1.5 and then "1.500".
                PesoLiquido = Format(Val(RS("PesoLiquido").ToString.Trim.Replace(",", ".")), "#####0.000")
                PesoBruto = Format(Val(RS("PesoBruto").ToString.Trim.Replace(",", ".")), "#####0.000")
                MarcaVolume = RS("MarcaVolume").ToString.Trim

                ObsFisco = RS("ObsFisco").ToString.Trim
                CodObsFisco = RS("CodObsFisco").ToString.Trim
                ObsContribuinte = RS("ObsContribuinte").ToString.Trim
                CodigoCidade = RS("CodigoCidade").ToString.Trim
                Complemento = RS("Complemento").ToString.Trim
                Telefone = RS("Telefone").ToString.Trim
                IndicadorPagto = RS("IndicadorPagto").ToString.Trim
                CodigoPais = RS("CodigoPais").ToString.Trim
                Pais = RS("Pais").ToString.Trim

                BaseIRRF = Format(Val(RS("BaseIRRF").ToString.Replace(",", ".")), "###########0.00")
                ValorRetidoIRRF = Format(Val(RS("ValorRetidoIRRF").ToString.Replace(",", ".")), "###########0.00")
                ValorRetidoPIS = Format(Val(RS("ValorRetidoPIS").ToString.Replace(",", ".")), "###########0.00")
                ValorRetidoCOFINS = Format(Val(RS("ValorRetidoCOFINS").ToString.Replace(",", ".")), "###########0.00")
                ValorRetidoCSLL = Format(Val(RS("ValorRetidoCSLL").ToString.Replace(",", ".")), "###########0.00")
                BaseRetidoPrev = Format(Val(RS("BaseRetidoPrev").ToString.Replace(",", ".")), "###########0.00")
                ValorRetidoPrev = Format(Val(RS("ValorRetidoPrev").ToString.Replace(",", ".")), "###########0.00")

                LogAlteracao = RS("LogAlteracao").ToString.Trim

                C112_COD_DA = RS("C112_COD_DA").ToString.Trim
                C112_UF = RS("C112_UF").ToString.Trim
                C112_NUM_DA = RS("C112_NUM_DA").ToString.Trim
                C112_DT_VCTO = RS("C112_DT_VCTO").ToString.Trim
                C112_DT_PGTO = RS("C112_DT_PGTO").ToString.Trim
                C112_VL_DA = Format(Val(RS("C112_VL_DA").ToString.Replace(",", ".")), "###########0.00")
                C112_COD_AUT = RS("C112_COD_AUT").ToString.Trim

                Faturas = RS("Faturas").ToString.Trim

                C113_IND_OPER = RS("C113_IND_OPER").ToString.Trim
                C113_IND_EMIT = RS("C113_IND_EMIT").ToString.Trim
                C113_COD_MOD = RS("C113_COD_MOD").ToString.Trim
                C113_COD_PART = RS("C113_COD_PART").ToString.Trim
                C113_SER = RS("C113_SER").ToString.Trim
                C113_SUB = RS("C113_SUB").ToString.Trim
                C113_NUM_DOC = RS("C113_NUM_DOC").ToString.Trim
                C113_DT_DOC = RS("C113_DT_DOC").ToString.Trim

                C500_COD_CONS = RS("COD_CONS").ToString.Trim
                Faturas = RS("Faturas").ToString.Trim

                ' The header reader is closed here because the same command and connection run the
                ' item query next.
                RS.Close()

                Dim Tabela As DataTable
                Dim qry As DataRow

                ' Columns are added without a type, so each one holds String. Item values are
                ' stored as the formatted text built below, not as numbers.
                Tabela = New DataTable("TabItens")
                Tabela.Columns.Add("TipoItem")
                Tabela.Columns.Add("CodigoProduto")
                Tabela.Columns.Add("Descricao")
                Tabela.Columns.Add("UsoNFEntrada")
                Tabela.Columns.Add("NCM")
                Tabela.Columns.Add("Unidade")
                Tabela.Columns.Add("Qtde")
                Tabela.Columns.Add("ValUni")
                Tabela.Columns.Add("ValTot")
                Tabela.Columns.Add("LiminarEnergia")
                Tabela.Columns.Add("CFOPItem")
                Tabela.Columns.Add("OrigemMercadoria")
                Tabela.Columns.Add("Tributacao")
                Tabela.Columns.Add("ICMS")
                Tabela.Columns.Add("IcmsSubs")
                Tabela.Columns.Add("ValorBaseICMS")
                Tabela.Columns.Add("ValorICMS")
                Tabela.Columns.Add("ValorBaseICMSSubs")
                Tabela.Columns.Add("ValorICMSSubs")
                Tabela.Columns.Add("TributacaoIPI")
                Tabela.Columns.Add("IPI")
                Tabela.Columns.Add("ValorIPI")
                Tabela.Columns.Add("ISS")
                Tabela.Columns.Add("ValorISS")
                Tabela.Columns.Add("SitTribISSQN")
                Tabela.Columns.Add("CodigoServicoISS")
                Tabela.Columns.Add("RateioOutras")
                Tabela.Columns.Add("ValorFreteItem")
                Tabela.Columns.Add("ValorSeguroItem")
                Tabela.Columns.Add("ValorOutrasItem")
                Tabela.Columns.Add("DescontoItem")

                Tabela.Columns.Add("TributacaoPIS")
                Tabela.Columns.Add("PIS")
                Tabela.Columns.Add("ValorPIS")
                Tabela.Columns.Add("TributacaoCOFINS")
                Tabela.Columns.Add("COFINS")
                Tabela.Columns.Add("ValorCOFINS")

                Tabela.Columns.Add("Tanques")
                Tabela.Columns.Add("veicProd_tpOp")
                Tabela.Columns.Add("veicProd_UF")
                Tabela.Columns.Add("veicProd_CNPJ")
                Tabela.Columns.Add("veicProd_chassi")

                ' The item query filters on the same four keys, bound in the same order as the
                ' header query.
                SQL = "select * from TORROREXNota1Item "
                SQL &= " where CaixaEntrada = ?"
                SQL &= " and Numero  = ?"
                SQL &= " and Serie = ?"
                SQL &= " and CNPJCPFEmitente = ?"
                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
                cmd.Parameters.AddWithValue("@Numero", Val(Numero))
                cmd.Parameters.AddWithValue("@Serie", If(Serie, ""))
                cmd.Parameters.AddWithValue("@CNPJCPFEmitente", If(CNPJCPFEmitente, ""))
                RS = cmd.ExecuteReader

                ' Adds one DataRow per item row. The query has no ORDER BY, so the row order is
                ' whatever the database returns.
                Do While RS.Read
                    qry = Tabela.NewRow
                    qry("TipoItem") = RS("TipoItem").ToString.Trim
                    qry("CodigoProduto") = RS("CodigoProduto").ToString.Trim
                    qry("OrigemMercadoria") = RS("OrigemMercadoria").ToString.Trim
                    qry("Tributacao") = RS("Tributacao").ToString.Trim
                    qry("Descricao") = RS("Descricao").ToString.Trim
                    qry("Unidade") = RS("Unidade").ToString.Trim
                    ' Quantity and unit price keep four decimals (2.5 becomes "2.5000"). The line
                    ' total keeps two.
                    qry("Qtde") = Format(RS("Qtde"), "######0.0000")
                    qry("ValUni") = Format(RS("ValUni"), "##########0.0000")
                    qry("ValTot") = Format(RS("ValTot"), "###########0.00")

                    ' An empty or null LiminarEnergia becomes 0 before formatting, giving "0.00".
                    qry("LiminarEnergia") = Format(IIf(RS("LiminarEnergia").ToString = "", 0, RS("LiminarEnergia")), "###########0.00")

                    qry("CFOPItem") = RS("CFOPItem").ToString.Trim
                    qry("ValorBaseICMS") = Format(Val(RS("ValorBaseICMS").ToString.Replace(",", ".")), "###########0.00")
                    qry("ICMS") = Format(Val(RS("ICMS").ToString.Trim.Replace(",", ".")), "#0.00")
                    qry("ValorICMS") = Format(Val(RS("ValorICMS").ToString.Replace(",", ".")), "###########0.00")
                    qry("ValorBaseICMSSubs") = Format(Val(RS("ValorBaseICMSSubs").ToString.Replace(",", ".")), "###########0.00")
                    qry("ICMSSubs") = Format(Val(RS("ICMSSubs").ToString.Trim.Replace(",", ".")), "#0.00")
                    qry("ValorICMSSubs") = Format(Val(RS("ValorICMSSubs").ToString.Replace(",", ".")), "###########0.00")
                    ' A blank IPI code falls back to "53".
                    qry("TributacaoIPI") = IIf(RS("TributacaoIPI").ToString.Trim.Length = 0, "53", RS("TributacaoIPI").ToString.Trim)
                    qry("IPI") = Format(RS("IPI"), "#0.00")
                    qry("ValorIPI") = Format(RS("ValorIPI"), "###########0.00")
                    qry("ISS") = Format(Val(RS("ISS").ToString.Replace(",", ".")), "###########0.00")
                    qry("ValorISS") = Format(Val(RS("ValorISS").ToString.Replace(",", ".")), "###########0.00")
                    qry("SitTribISSQN") = RS("SitTribISSQN").ToString.Trim
                    qry("CodigoServicoISS") = RS("CodigoServicoISS").ToString.Trim
                    qry("UsoNFEntrada") = RS("UsoNFEntrada").ToString.Trim
                    qry("NCM") = RS("NCM").ToString.Trim
                    qry("RateioOutras") = RS("RateioOutras").ToString.Trim
                    qry("ValorFreteItem") = Format(Val(RS("ValorFreteItem").ToString.Replace(",", ".")), "###########0.00")
                    qry("ValorSeguroItem") = Format(Val(RS("ValorSeguroItem").ToString.Replace(",", ".")), "###########0.00")
                    qry("ValorOutrasItem") = Format(Val(RS("ValorOutrasItem").ToString.Replace(",", ".")), "###########0.00")
                    qry("DescontoItem") = Format(Val(RS("DescontoItem").ToString.Replace(",", ".")), "###########0.00")

                    ' Blank PIS and COFINS codes fall back to "49". Their rates keep four
                    ' decimals, so 1.65 becomes "1.6500".
                    qry("TributacaoPIS") = IIf(RS("TributacaoPIS").ToString.Trim.Length = 0, "49", RS("TributacaoPIS").ToString.Trim)
                    qry("PIS") = Format(Val(RS("PIS").ToString.Replace(",", ".")), "###########0.0000")
                    qry("ValorPIS") = Format(Val(RS("ValorPIS").ToString.Replace(",", ".")), "###########0.00")
                    qry("TributacaoCOFINS") = IIf(RS("TributacaoCOFINS").ToString.Trim.Length = 0, "49", RS("TributacaoCOFINS").ToString.Trim)

                    qry("COFINS") = Format(Val(RS("COFINS").ToString.Replace(",", ".")), "###########0.0000")
                    qry("ValorCOFINS") = Format(Val(RS("ValorCOFINS").ToString.Replace(",", ".")), "###########0.00")

                    qry("Tanques") = RS("Tanques").ToString.Trim
                    qry("veicProd_tpOp") = RS("veicProd_tpOp").ToString.Trim
                    qry("veicProd_UF") = RS("veicProd_UF").ToString.Trim
                    qry("veicProd_CNPJ") = RS("veicProd_CNPJ").ToString.Trim
                    qry("veicProd_chassi") = RS("veicProd_chassi").ToString.Trim
                    Tabela.Rows.Add(qry)
                Loop
                RS.Close()

                ' The table is attached only after every item row has been loaded.
                DataSetItens.Tables.Add(Tabela)
                RS.Close()
            End If
        Catch Ex As OleDbException
            ' OleDbException is caught before the general clause, so database errors get their own
            ' prefix. Only the message of the original error is carried into the new Exception.
            Throw New Exception("Aviso do Banco de Dados: " & Ex.Message)
        Catch Ex As Exception
            Throw New Exception("Mensagem do Processamento: " & Ex.Message)
        Finally
            ' Closes the shared connection whether the loads succeeded or threw.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads only the DataEmissao column of the matching header and returns it through the ByRef
    ''' DataEmissaoPesquisa. The value is the column's raw ToString text, without the dd/MM/yyyy
    ''' formatting used above. If no row matches, DataEmissaoPesquisa keeps whatever the caller
    ''' passed in. The field DataEmissao is set to empty at the start and is not assigned again
    ''' here.
    ''' </summary>
    Public Sub PesquisaNota(ByRef DataEmissaoPesquisa As String)
        DataEmissao = ""

        Try

            ' Uses the same open-if-closed rule as PopulaDadosGeralNF. The connection is closed
            ' again in Finally.
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "select DataEmissao from TORROREXNota1"
            SQL = SQL & " where CaixaEntrada = ?"
            SQL = SQL & " and Numero  = ?"
            SQL = SQL & " and Serie = ?"
            SQL = SQL & " and CNPJCPFEmitente = ?"
            cmd.CommandText = SQL
            ' The parameters are bound in where-clause order with the same conversions as the
            ' header load: Nothing becomes "" and Numero goes through Val.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
            cmd.Parameters.AddWithValue("@Numero", Val(Numero))
            cmd.Parameters.AddWithValue("@Serie", If(Serie, ""))
            cmd.Parameters.AddWithValue("@CNPJCPFEmitente", If(CNPJCPFEmitente, ""))
            RS = cmd.ExecuteReader
            If RS.Read Then
                DataEmissaoPesquisa = RS("DataEmissao").ToString()
            End If
            ' The reader is closed whether or not a row was found, so cmd and DB are free for the
            ' next query.
            RS.Close()

        Catch Ex As OleDbException
            ' Uses the same error wrapping as PopulaDadosGeralNF: database errors get one prefix,
            ' all others get another.
            Throw New Exception("Aviso do Banco de Dados: " & Ex.Message)
        Catch Ex As Exception
            Throw New Exception("Mensagem do Processamento: " & Ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub


End Class
