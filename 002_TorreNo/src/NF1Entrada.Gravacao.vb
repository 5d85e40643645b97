Imports System.Data.OleDb
Imports TORROREXFuncoes
Imports TORROREXFuncoes.Funcoes

Partial Public Class NF1Entrada


    Public Sub SalvarNotaGeral(ByVal Acao As String, ByRef DataGridItens As DataGridView, ByRef NFP As Boolean, Optional ByVal VIEWNotas As String = "0", Optional ByRef strMailTo As String = "", Optional ByRef DataEntradaSaida2 As String = "")
        Dim vStatusCompetencia As String

        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            Dim vAno As String = ""
            Dim vMes As String = ""
            Dim vLogSinc As String = ""

            Dim DataCompetencia As String = DataEntradaSaida2
            If DataCompetencia.Trim = "" Then
                If Not Len(Trim(DataEntradaSaida)) = 0 And Not DataEntradaSaida.Replace("/", "").Replace("_", "").Trim.Length = 0 Then
                    DataCompetencia = DataEntradaSaida
                Else
                    DataCompetencia = DataEmissao
                End If
            End If
            vAno = CDate(DataCompetencia).Year
            vMes = CDate(DataCompetencia).Month

            If (Acao = "I") Or (Acao = "A" And Val(Numero) <> Val(NumeroAnterior)) Or Serie <> SerieAnterior Or CNPJCPFEmitente <> CNPJCPFEmitenteAnterior Then

                Dim DataEmis As String = ""
                Dim ChaveAcessoNFE As String = ""

                SQL = " select DataEmissao, ChaveAcessoNFE from RFDNota1 with (nolock)"
                SQL &= " where CaixaEntrada = " & aspas(CaixaEntrada)
                SQL &= " and Numero  = " & Val(Numero.Trim)
                SQL &= " and Serie     = " & aspas(Serie.Trim)
                SQL &= " and CNPJCPFEmitente = " & aspas(CNPJCPFEmitente.Trim)

                cmd.CommandText = SQL
                RS = cmd.ExecuteReader
                If RS.Read = True Then
                    DataEmis = Format(CDate(RS("DataEmissao").ToString.Trim), "dd/MM/yyyy")
                    ChaveAcessoNFE = RS("ChaveAcessoNFE").ToString.Trim
                End If
                RS.Close()

                If Not DataEmis.Trim = "" Then
                    vLogSinc = "Ocorreram os Seguintes Erros na Sincronização de Notas Manuais Externo: " & vbNewLine
                    vLogSinc &= " Caixa de Entrada: " & CaixaEntrada.Trim & vbNewLine
                    vLogSinc &= " Número da Nota: " & Numero.Trim() & vbNewLine
                    vLogSinc &= " Pedíodo de :" & vMes & "/" & vAno & vbNewLine
                    vLogSinc &= " Motivo: Nota Fiscal ENCONTRADA na base." & vbNewLine
                    vLogSinc &= " Data/Hora Alteração: " & Now & vbNewLine
                    EnviaEmail("", 0, "", "", True, "", "monitor@empresa.example", strMailTo, "", "", "Erro Sinc Notas Manuais Externo", vLogSinc, "", "", False)
                    Exit Sub
                End If

                Dim Protocolo As New TSPED
                Dim NumeroNota As String = ""
                Dim SerieNota As String = ""

            End If

            If Acao = "A" Then
                Dim DataImp As String = ""

                SQL = "select DataHoraImpSPED from RFDNota1 with (nolock)"
                SQL &= " where CaixaEntrada = " & aspas(CaixaEntrada)
                SQL &= " and Numero  = " & Val(NumeroAnterior.Trim)
                SQL &= " and Serie     = " & aspas(SerieAnterior.Trim)
                SQL &= " and CNPJCPFEmitente = " & aspas(CNPJCPFEmitenteAnterior.Trim)

                cmd.CommandText = SQL
                RS = cmd.ExecuteReader
                If RS.Read = True Then DataImp = RS("DataHoraImpSPED").ToString.Trim
                RS.Close()

                If Not DataImp.Trim = "" Then
                    vLogSinc = "Ocorreram os Seguintes Erros na Sincronização de Notas Manuais Externo: " & vbNewLine
                    vLogSinc &= " Caixa de Entrada: " & CaixaEntrada.Trim & vbNewLine
                    vLogSinc &= " Número da Nota: " & Numero.Trim() & vbNewLine
                    vLogSinc &= " Pedíodo de :" & vMes & "/" & vAno & vbNewLine
                    vLogSinc &= " Motivo: Nota já se encontra Importada no SPED, Favor Excluir a Mesma Para Dar Continuação na Alteração." & vbNewLine
                    vLogSinc &= " Data/Hora Alteração: " & Now & vbNewLine
                    EnviaEmail("", 0, "", "", True, "", "monitor@empresa.example", strMailTo, "", "", "Erro Sinc Notas Manuais Externo", vLogSinc, "", "", False)
                    Throw New Exception("Nota Fiscal Importada para o SPED em: " & Format(CDate(DataImp), "dd/MM/yyyy") & vbNewLine & "Para Efetuar Alterações é necessário que se faça a Exclusão da mesma no SPED.")
                End If

            End If

LabelReabreStatusNota:
            SQL = "SELECT Status FROM RFDGadGetCompetencia"
            SQL += " WHERE Ano =" & aspas(vAno)
            SQL += " AND   Mes = " & aspas(vMes)
            SQL += " AND CaixaEntrada = " & aspas(CaixaEntrada)

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            vStatusCompetencia = "F"
            If RS.Read = True Then
                vStatusCompetencia = RS("Status").ToString.Trim()
            Else
                RS.Close()
                SQL = "insert RFDGadGetCompetencia (CaixaEntrada, Ano, Mes, Status ) values ("
                SQL &= aspas(CaixaEntrada) & ","
                SQL &= aspas(vAno) & ","
                SQL &= aspas(vMes) & ","
                SQL &= aspas("A") & ")"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                GoTo LabelReabreStatusNota
            End If

            RS.Close()

            If vStatusCompetencia.Trim = "F" Then
                vLogSinc = "Ocorreram os Seguintes Erros na Sincronização de Notas Manuais Externo: " & vbNewLine
                vLogSinc &= " Caixa de Entrada: " & CaixaEntrada.Trim & vbNewLine
                vLogSinc &= " Número da Nota: " & Numero.Trim() & vbNewLine
                vLogSinc &= " Pedíodo de :" & vMes & "/" & vAno & vbNewLine
                vLogSinc &= " Motivo: A Competência se encontra Fechada, favor reabri-lá para continuar a alteração da Nota." & vbNewLine
                vLogSinc &= " Data/Hora Alteração: " & Now & vbNewLine
                EnviaEmail("", 0, "", "", True, "", "monitor@empresa.example", strMailTo, "", "", "Erro Sinc Notas Manuais Externo", vLogSinc, "", "", False)
                Exit Sub
            End If

            SelectParticipante()
            Dim CaixaEntradaUF As String = SelectCaixaEntradaUF("")

            If DB.State = ConnectionState.Closed Then DB.Open()

            objTran = DB.BeginTransaction
            cmd.Transaction = objTran

            Dim Msg As String = ""

            Msg &= ConsistenciasHeaderGeral(Nothing)
            Msg &= ConsistenciasItensGeral(DataGridItens, CaixaEntradaUF, VIEWNotas)

            If Not Msg.Trim.Length = 0 Then
                Msg = Msg.Substring(0, Msg.Length - 1)
                Dim split() As String
                Dim msgttt As String = ""
                split = Msg.Split("|"c)

                Dim w As Integer
                For w = 0 To UBound(split)
                    msgttt &= split(w) & vbNewLine
                Next

                Throw New Exception(msgttt)
            End If

            If Acao = "I" Then

                SQL = "insert into RFDNota1 ("
                SQL &= "CaixaEntrada,"
                SQL &= "CNPJCPFEmitente,"
                SQL &= "Serie,"
                SQL &= "Numero,"
                SQL &= "DataEmissao,"
                SQL &= "DataEntradaSaida,"
                SQL &= "DataEntradaSaidaApuracao,"
                SQL &= "TipoEntrada,"
                SQL &= "TipoSaida,"
                SQL &= "NaturezaOperacao,"
                SQL &= "ModeloDocumento,"
                SQL &= "CFOP,"
                SQL &= "IESubst,"
                SQL &= "ComandoNFP,"
                SQL &= "MotivoCancelamento,"
                SQL &= "CnpjCpf,"
                SQL &= "RazaoSocial,"
                SQL &= "Endereco,"
                SQL &= "Nro,"
                SQL &= "Bairro,"
                SQL &= "Cidade,"
                SQL &= "UF,"
                SQL &= "CEP,"
                SQL &= "IE,"
                SQL &= "BaseICMS,"
                SQL &= "ValorICMS,"
                SQL &= "BaseICMSSubs,"
                SQL &= "ValorICMSSubs,"
                SQL &= "TotalProduto,"
                SQL &= "ValorFrete,"
                SQL &= "ValorSeguro,"
                SQL &= "ValorOutras,"
                SQL &= "Desconto,"
                SQL &= "TotalIPI,"
                SQL &= "ValorTotal,"
                SQL &= "ValorTotalManual,"
                SQL &= "TotalServicos,"
                SQL &= "ISS,"
                SQL &= "ValorISS,"
                SQL &= "EmitenteTransp,"
                SQL &= "DestinatarioTransp,"
                SQL &= "TerceirosTransp,"
                SQL &= "SemFreteTransp,"
                SQL &= "CondicaoPagto,"
                SQL &= "Suframa,"
                SQL &= "Transportador,"
                SQL &= "EnderecoTransp,"
                SQL &= "UFTransp,"
                SQL &= "PlacaTransp,"
                SQL &= "ANTTPlaca,"
                SQL &= "UFPlaca,"
                SQL &= "CGCTransp,"
                SQL &= "IETransp,"
                SQL &= "CidadeTransp,"
                SQL &= "QtdeVolume,"
                SQL &= "NumeroVolume,"
                SQL &= "EspecieVolume,"
                SQL &= "PesoLiquido,"
                SQL &= "PesoBruto,"
                SQL &= "MarcaVolume,"
                SQL &= "ObsFisco,"
                SQL &= "CodObsFisco,"
                SQL &= "ObsContribuinte,"
                SQL &= "CodigoCidade,"
                SQL &= "Complemento,"
                SQL &= "Telefone,"
                SQL &= "IndicadorPagto,"
                SQL &= "CodigoPais,"
                SQL &= "Pais,"
                SQL &= "BaseIRRF,"
                SQL &= "ValorRetidoIRRF,"
                SQL &= "ValorRetidoPIS,"
                SQL &= "ValorRetidoCOFINS,"
                SQL &= "ValorRetidoCSLL,"
                SQL &= "BaseRetidoPrev,"
                SQL &= "ValorRetidoPrev,"
                SQL &= "TotalPIS,"
                SQL &= "TotalCOFINS,"
                SQL &= "TotalPISServicos,"
                SQL &= "TotalCOFINSServicos,"
                SQL &= "LogAlteracao,"
                SQL &= "COD_CONS,"
                SQL &= "faturas,"
                SQL &= "Status"
                SQL &= ") values ("

                SQL &= aspas(CaixaEntrada) & ","

                If TipoEntrada = True Then
                    SQL &= aspas(CNPJCPFEmitente) & ","
                ElseIf TipoSaida = True Then
                    SQL &= aspas(CaixaEntrada) & ","
                End If

                SQL &= aspas(Serie.Trim) & ","
                SQL &= Val(Numero.Trim) & ","
                SQL &= aspas(Format(CDate(DataEmissao), "yyyy/MM/dd")) & ","

                If Not Len(Trim(DataEntradaSaida)) = 0 And Not DataEntradaSaida.Replace("/", "").Replace("_", "").Trim.Length = 0 Then
                    SQL &= aspas(Format(CDate(DataEntradaSaida), "yyyy/MM/dd")) & ","
                Else
                    SQL &= "NULL,"
                End If

                If Not Len(Trim(DataEntradaSaidaApuracao)) = 0 And Not DataEntradaSaidaApuracao.Replace("/", "").Replace("_", "").Trim.Length = 0 Then
                    SQL &= aspas(Format(CDate(DataEntradaSaidaApuracao), "yyyy/MM/dd")) & ","
                Else
                    SQL &= "NULL,"
                End If

                If TipoEntrada = True Then
                    SQL &= aspas("X") & ","
                    SQL &= aspas("") & ","
                ElseIf TipoSaida = True Then
                    SQL &= aspas("") & ","
                    SQL &= aspas("X") & ","
                End If

                SQL &= aspas(NaturezaOperacao) & ","
                SQL &= aspas(ModeloDocumento) & ","
                SQL &= aspas(CFOP) & ","
                SQL &= aspas(IESubst) & ","

                If ComandoNFP = "C" Then
                    SQL &= aspas("C") & ","
                    SQL &= aspas(MotivoCancelamento) & ","
                Else
                    SQL &= aspas(ComandoNFP) & ","
                    SQL &= aspas("") & ","
                End If

                SQL &= aspas(CnpjCpf) & ","
                SQL &= aspas(RazaoSocial) & ","
                SQL &= aspas(Endereco) & ","
                SQL &= aspas(Nro) & ","
                SQL &= aspas(Bairro) & ","
                SQL &= aspas(Cidade) & ","
                SQL &= aspas(UF) & ","
                SQL &= aspas(CEP) & ","
                SQL &= aspas(IE) & ","
                SQL &= SQLDecimal(BaseICMS) & ","
                SQL &= SQLDecimal(ValorICMS) & ","
                SQL &= SQLDecimal(BaseICMSSubs) & ","
                SQL &= SQLDecimal(ValorICMSSubs) & ","
                SQL &= SQLDecimal(TotalProduto) & ","
                SQL &= SQLDecimal(ValorFrete) & ","
                SQL &= SQLDecimal(ValorSeguro) & ","
                SQL &= SQLDecimal(ValorOutras) & ","
                SQL &= SQLDecimal(Desconto) & ","
                SQL &= SQLDecimal(TotalIPI) & ","
                SQL &= SQLDecimal(ValorTotal) & ","
                SQL &= SQLDecimal(ValorTotalManual) & ","
                SQL &= SQLDecimal(TotalServicos) & ","
                SQL &= SQLDecimal(ISS) & ","
                SQL &= SQLDecimal(ValorISS) & ","
                SQL &= aspas(EmitenteTransp) & ","
                SQL &= aspas("") & ","
                SQL &= aspas("") & ","
                SQL &= aspas("") & ","
                SQL &= aspas(CondicaoPagto) & ","
                SQL &= aspas(Suframa) & ","
                SQL &= aspas(Transportador) & ","
                SQL &= aspas(EnderecoTransp) & ","
                SQL &= aspas(UFTransp) & ","
                SQL &= aspas(PlacaTransp) & ","
                SQL &= aspas(ANTTPlaca) & ","
                SQL &= aspas(UFPlaca) & ","
                SQL &= aspas(CGCTransp) & ","
                SQL &= aspas(IETransp) & ","
                SQL &= aspas(CidadeTransp) & ","
                SQL &= SQLDecimal(QtdeVolume) & ","
                SQL &= aspas(NumeroVolume) & ","
                SQL &= aspas(EspecieVolume) & ","
                SQL &= SQLDecimal(PesoLiquido) & ","
                SQL &= SQLDecimal(PesoBruto) & ","
                SQL &= aspas(MarcaVolume) & ","
                SQL &= aspas(Trim(ObsFisco)) & ","
                SQL &= aspas(Trim(CodObsFisco)) & ","
                SQL &= aspas(Trim(ObsContribuinte)) & ","
                SQL &= aspas(CodigoCidade) & ","
                SQL &= aspas(Complemento) & ","
                SQL &= aspas(Telefone) & ","
                SQL &= aspas(IndicadorPagto) & ","
                SQL &= aspas(CodigoPais) & ","
                SQL &= aspas(Pais) & ","
                SQL &= SQLDecimal(BaseIRRF) & ","
                SQL &= SQLDecimal(ValorRetidoIRRF) & ","
                SQL &= SQLDecimal(ValorRetidoPIS) & ","
                SQL &= SQLDecimal(ValorRetidoCOFINS) & ","
                SQL &= SQLDecimal(ValorRetidoCSLL) & ","
                SQL &= SQLDecimal(BaseRetidoPrev) & ","
                SQL &= SQLDecimal(ValorRetidoPrev) & ","
                SQL &= SQLDecimal(TotalPIS) & ","
                SQL &= SQLDecimal(TotalCOFINS) & ","
                SQL &= SQLDecimal(TotalPISServicos) & ","
                SQL &= SQLDecimal(TotalCOFINSServicos) & ","

                SQL &= "'Usuario: " & Replace(MySettingsUsuarioLogin, "'", "''") & ", Data: " & Format(Now, "dd/MM/yyyy HH:mm:ss") & ", Base ICMS: " & SQLDecimal(BaseICMS) & ", Valor ICMS: " & SQLDecimal(ValorICMS) & ", Base ICMS Subs: " & SQLDecimal(BaseICMSSubs) & ", Valor ICMS Subs: " & SQLDecimal(ValorICMSSubs)
                SQL &= ", Total Produto: " & SQLDecimal(TotalProduto) & ", Valor Frete: " & SQLDecimal(ValorFrete) & ", Valor Seguro: " & SQLDecimal(ValorSeguro) & ", Valor Outras: " & SQLDecimal(ValorOutras) & ", Desconto: " & SQLDecimal(Desconto) & ", Total IPI: " & SQLDecimal(TotalIPI) & ", Total Servicos: " & SQLDecimal(TotalServicos)
                SQL &= ", Valor ISS: " & SQLDecimal(ValorISS) & ", Total PIS: " & SQLDecimal(TotalPIS) & ", Total COFINS: " & SQLDecimal(TotalCOFINS) & ", Total PIS Servicos: " & SQLDecimal(TotalPISServicos) & ", Total COFINS Servicos: " & SQLDecimal(TotalCOFINSServicos) & ", Base IRRF: " & SQLDecimal(BaseIRRF) & ", Valor Retido IRRF: " & SQLDecimal(ValorRetidoIRRF)
                SQL &= ", Valor Retido PIS: " & SQLDecimal(ValorRetidoPIS) & ", Valor Retido COFINS: " & SQLDecimal(ValorRetidoCOFINS) & ", Valor Retido CSLL: " & SQLDecimal(ValorRetidoCSLL) & ", Base Retido Prev: " & SQLDecimal(BaseRetidoPrev) & ", Valor Retido Prev: " & SQLDecimal(ValorRetidoPrev) & " |' ,"

                SQL &= aspas(C500_COD_CONS.Trim) & ","
                SQL &= aspas(Faturas.Trim) & ","
                SQL &= aspas("1") & ")"

            ElseIf Acao = "A" Then

                SQL = "update RFDNota1 set "

                SQL &= "DataEmissao = " & aspas(Format(CDate(DataEmissao), "yyyy/MM/dd")) & ","

                If Not Len(Trim(DataEntradaSaida)) = 0 And Not DataEntradaSaida.Replace("/", "").Replace("_", "").Trim.Length = 0 Then
                    SQL &= "DataEntradaSaida = " & aspas(Format(CDate(DataEntradaSaida), "yyyy/MM/dd")) & ","
                Else
                    SQL &= "DataEntradaSaida = NULL,"
                End If

                If Not Len(Trim(DataEntradaSaidaApuracao)) = 0 And Not DataEntradaSaidaApuracao.Replace("/", "").Replace("_", "").Trim.Length = 0 Then
                    SQL &= "DataEntradaSaidaApuracao = " & aspas(Format(CDate(DataEntradaSaidaApuracao), "yyyy/MM/dd")) & ","
                Else
                    SQL &= "DataEntradaSaidaApuracao = NULL,"
                End If

                If TipoEntrada = True Then
                    SQL &= "TipoEntrada= " & aspas("X") & ","
                    SQL &= "TipoSaida  = " & aspas("") & ","
                ElseIf TipoSaida = True Then
                    SQL &= "TipoEntrada= " & aspas("") & ","
                    SQL &= "TipoSaida  = " & aspas("X") & ","
                End If

                SQL &= "NaturezaOperacao = " & aspas(NaturezaOperacao) & ","
                SQL &= "ModeloDocumento = " & aspas(ModeloDocumento) & ","
                SQL &= "CFOP           = " & aspas(CFOP) & ","
                SQL &= "IESubst        = " & aspas(IESubst) & ","

                If ComandoNFP = "C" Then
                    SQL &= "ComandoNFP = " & aspas("C") & ","
                    SQL &= "MotivoCancelamento = " & aspas(MotivoCancelamento) & ","
                Else
                    SQL &= "ComandoNFP = " & aspas(ComandoNFP) & ","
                    SQL &= "MotivoCancelamento = '',"
                End If
                SQL &= "CnpjCpf        = " & aspas(CnpjCpf) & ","
                SQL &= "RazaoSocial= " & aspas(RazaoSocial) & ","
                SQL &= "Endereco   = " & aspas(Endereco) & ","
                SQL &= "Nro        = " & aspas(Nro) & ","
                SQL &= "Bairro     = " & aspas(Bairro) & ","
                SQL &= "Cidade     = " & aspas(Cidade) & ","
                SQL &= "UF         = " & aspas(UF) & ","
                SQL &= "Cep        = " & aspas(CEP) & ","
                SQL &= "IE         = " & aspas(IE) & ","

                SQL &= "BaseICMS      = " & SQLDecimal(BaseICMS) & ","
                SQL &= "ValorICMS      = " & SQLDecimal(ValorICMS) & ","
                SQL &= "BaseICMSSubs   = " & SQLDecimal(BaseICMSSubs) & ","
                SQL &= "ValorICMSSubs  = " & SQLDecimal(ValorICMSSubs) & ","
                SQL &= "TotalProduto   = " & SQLDecimal(TotalProduto) & ","
                SQL &= "ValorFrete     = " & SQLDecimal(ValorFrete) & ","
                SQL &= "ValorSeguro    = " & SQLDecimal(ValorSeguro) & ","
                SQL &= "ValorOutras    = " & SQLDecimal(ValorOutras) & ","
                SQL &= "Desconto       = " & SQLDecimal(Desconto) & ","
                SQL &= "TotalIPI       = " & SQLDecimal(TotalIPI) & ","
                SQL &= "ValorTotal     = " & SQLDecimal(ValorTotal) & ","
                SQL &= "ValorTotalManual    = " & SQLDecimal(ValorTotalManual) & ","
                SQL &= "TotalServicos  = " & SQLDecimal(TotalServicos) & ","
                SQL &= "ISS            = " & SQLDecimal(ISS) & ","
                SQL &= "ValorISS       = " & SQLDecimal(ValorISS) & ","
                SQL &= "TotalPIS  = " & SQLDecimal(TotalPIS) & ","
                SQL &= "TotalCOFINS  = " & SQLDecimal(TotalCOFINS) & ","
                SQL &= "TotalPISServicos  = " & SQLDecimal(TotalPISServicos) & ","
                SQL &= "TotalCOFINSServicos  = " & SQLDecimal(TotalCOFINSServicos) & ","
                SQL &= "EmitenteTransp     = " & aspas(EmitenteTransp) & ","
                SQL &= "DestinatarioTransp = " & aspas("") & ","
                SQL &= "TerceirosTransp = " & aspas("") & ","
                SQL &= "SemFreteTransp = " & aspas("") & ","
                SQL &= "CondicaoPagto = " & aspas(CondicaoPagto) & ","
                SQL &= "Suframa       = " & aspas(Suframa) & ","
                SQL &= "Transportador = " & aspas(Transportador) & ","
                SQL &= "EnderecoTransp= " & aspas(EnderecoTransp) & ","
                SQL &= "UFTransp      = " & aspas(UFTransp) & ","
                SQL &= "PlacaTransp   = " & aspas(PlacaTransp) & ","
                SQL &= "ANTTPlaca     = " & aspas(ANTTPlaca) & ","
                SQL &= "UFPlaca       = " & aspas(UFPlaca) & ","
                SQL &= "CGCTransp     = " & aspas(CGCTransp) & ","
                SQL &= "IETransp       = " & aspas(IETransp) & ","
                SQL &= "CidadeTransp  = " & aspas(CidadeTransp) & ","
                SQL &= "QtdeVolume    = " & SQLDecimal(QtdeVolume) & ","
                SQL &= "NumeroVolume  = " & aspas(NumeroVolume) & ","
                SQL &= "EspecieVolume = " & aspas(EspecieVolume) & ","
                SQL &= "PesoLiquido   = " & SQLDecimal(PesoLiquido) & ","
                SQL &= "PesoBruto     = " & SQLDecimal(PesoBruto) & ","
                SQL &= "MarcaVolume   = " & aspas(MarcaVolume) & ","
                SQL &= "ObsFisco   = " & aspas(Trim(ObsFisco)) & ","
                SQL &= "CodObsFisco   = " & aspas(Trim(CodObsFisco)) & ","
                SQL &= "ObsContribuinte = " & aspas(Trim(ObsContribuinte)) & ","
                SQL &= "CodigoCidade = " & aspas(CodigoCidade) & ","
                SQL &= "Complemento  = " & aspas(Complemento) & ","
                SQL &= "Telefone  = " & aspas(Telefone) & ","
                SQL &= "IndicadorPagto= " & aspas(IndicadorPagto) & ","
                SQL &= "CodigoPais = " & aspas(CodigoPais) & ","
                SQL &= "Pais     = " & aspas(Pais) & ","
                SQL &= "BaseIRRF  = " & SQLDecimal(BaseIRRF) & ","
                SQL &= "ValorRetidoIRRF  = " & SQLDecimal(ValorRetidoIRRF) & ","
                SQL &= "ValorRetidoPIS  = " & SQLDecimal(ValorRetidoPIS) & ","
                SQL &= "ValorRetidoCOFINS  = " & SQLDecimal(ValorRetidoCOFINS) & ","
                SQL &= "ValorRetidoCSLL  = " & SQLDecimal(ValorRetidoCSLL) & ","
                SQL &= "BaseRetidoPrev  = " & SQLDecimal(BaseRetidoPrev) & ","
                SQL &= "ValorRetidoPrev  = " & SQLDecimal(ValorRetidoPrev) & ","
                SQL &= "DataHoraImpSPED  = NULL,"
                SQL &= "UsuarioImpSPED  = NULL,"
                SQL &= "Status           = 1,"
                SQL &= "COD_CONS =" & aspas(C500_COD_CONS.ToString) & ","
                SQL &= "Faturas =" & aspas(Faturas.ToString) & ","

                SQL &= "LogAlteracao = isnull(LogAlteracao,'') + ' ' + 'Usuario: " & Replace(MySettingsUsuarioLogin, "'", "''") & ", Data: " & Format(Now, "dd/MM/yyyy HH:mm:ss") & ", Base ICMS: " & SQLDecimal(BaseICMS) & ", Valor ICMS: " & SQLDecimal(ValorICMS) & ", Base ICMS Subs: " & SQLDecimal(BaseICMSSubs) & ", Valor ICMS Subs: " & SQLDecimal(ValorICMSSubs)
                SQL &= ", Total Produto: " & SQLDecimal(TotalProduto) & ", Valor Frete: " & SQLDecimal(ValorFrete) & ", Valor Seguro: " & SQLDecimal(ValorSeguro) & ", Valor Outras: " & SQLDecimal(ValorOutras) & ", Desconto: " & SQLDecimal(Desconto) & ", Total IPI: " & SQLDecimal(TotalIPI) & ", Total Servicos: " & SQLDecimal(TotalServicos)
                SQL &= ", Valor ISS: " & SQLDecimal(ValorISS) & ", Total PIS: " & SQLDecimal(TotalPIS) & ", Total COFINS: " & SQLDecimal(TotalCOFINS) & ", Total PIS Servicos: " & SQLDecimal(TotalPISServicos) & ", Total COFINS Servicos: " & SQLDecimal(TotalCOFINSServicos) & ", Base IRRF: " & SQLDecimal(BaseIRRF) & ", Valor Retido IRRF: " & SQLDecimal(ValorRetidoIRRF)
                SQL &= ", Valor Retido PIS: " & SQLDecimal(ValorRetidoPIS) & ", Valor Retido COFINS: " & SQLDecimal(ValorRetidoCOFINS) & ", Valor Retido CSLL: " & SQLDecimal(ValorRetidoCSLL) & ", Base Retido Prev: " & SQLDecimal(BaseRetidoPrev) & ", Valor Retido Prev: " & SQLDecimal(ValorRetidoPrev) & " |' ,"


                SQL &= "Numero = " & Val(Numero.Trim) & ","
                SQL &= "Serie  = " & aspas(Serie.Trim) & ","
                SQL &= "CNPJCPFEmitente = " & aspas(CNPJCPFEmitente.Trim)
                SQL &= " where CaixaEntrada = " & aspas(CaixaEntrada)
                SQL &= " and Numero  = " & Val(NumeroAnterior.Trim)
                SQL &= " and Serie     = " & aspas(SerieAnterior.Trim)
                SQL &= " and CNPJCPFEmitente = " & aspas(CNPJCPFEmitenteAnterior.Trim)

            End If

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "delete from RFDNota1Item"
            SQL &= " where CaixaEntrada = " & aspas(CaixaEntrada)
            If Acao = "A" Then
                SQL &= " and Numero  = " & Val(NumeroAnterior.Trim)
                SQL &= " and Serie   = " & aspas(SerieAnterior.Trim)
                SQL &= " and CNPJCPFEmitente = " & aspas(CNPJCPFEmitenteAnterior.Trim)
            Else
                SQL &= " and Numero  = " & Val(Numero.Trim)
                SQL &= " and Serie   = " & aspas(Serie.Trim)
                SQL &= " and CNPJCPFEmitente = " & aspas(CNPJCPFEmitente)
            End If

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            Dim GravarItens As Boolean = True

            For i As Integer = 0 To DataGridItens.Rows.Count - 1

                If IsDBNull(DataGridItens.Rows(i).Cells("Descricao").Value) = True Or DataGridItens.Rows(i).Cells("Descricao").Value Is Nothing Then
                Else

                    If GravarItens = True Then

                        SQL = "insert into RFDNota1Item("
                        SQL &= "CaixaEntrada,"
                        SQL &= "CNPJCPFEmitente,"
                        SQL &= "Serie,"
                        SQL &= "Numero,"
                        SQL &= "Sequencial,"
                        SQL &= "OrigemMercadoria,"
                        SQL &= "Tributacao,"
                        SQL &= "ICMS,"
                        SQL &= "IPI,"
                        SQL &= "TributacaoIPI,"
                        SQL &= "ValorIPI,"
                        SQL &= "Descricao,"
                        SQL &= "Unidade,"
                        SQL &= "Qtde,"
                        SQL &= "ValUni,"
                        SQL &= "ValTot,"
                        SQL &= "LiminarEnergia,"
                        SQL &= "CFOPItem,"
                        SQL &= "ICMSSubs,"
                        SQL &= "ValorBaseICMS,"
                        SQL &= "ValorICMS,"
                        SQL &= "ValorBaseICMSSubs,"
                        SQL &= "ValorICMSSubs,"
                        SQL &= "ISS,"
                        SQL &= "ValorISS,"
                        SQL &= "SitTribISSQN,"
                        SQL &= "CodigoServicoISS,"
                        SQL &= "TipoItem,"
                        SQL &= "CodigoProduto,"
                        SQL &= "RateioOutras,"
                        SQL &= "ValorFreteItem,"
                        SQL &= "ValorSeguroItem,"
                        SQL &= "ValorOutrasItem,"
                        SQL &= "DescontoItem,"
                        SQL &= "TributacaoPIS,"
                        SQL &= "PIS,"
                        SQL &= "ValorPIS,"
                        SQL &= "TributacaoCOFINS,"
                        SQL &= "COFINS,"
                        SQL &= "ValorCOFINS,"
                        SQL &= "UsoNFEntrada,"
                        SQL &= "NCM,"
                        SQL &= "veicProd_tpOp,"
                        SQL &= "veicProd_UF,"
                        SQL &= "veicProd_CNPJ,"
                        SQL &= "veicProd_chassi "
                        SQL &= ") values ("
                        SQL &= aspas(CaixaEntrada) & ","
                        SQL &= aspas(CNPJCPFEmitente) & ","
                        SQL &= aspas(Serie) & ","
                        SQL &= Val(Numero) & ","
                        SQL &= Format(i + 1, "00") & ","
                        SQL &= aspas(DataGridItens.Rows(i).Cells("OrigemMercadoria").Value.ToString.Trim.Trim.Substring(0, 1)) & ","
                        SQL &= aspas(DataGridItens.Rows(i).Cells("Tributacao").Value.ToString.Trim.Trim) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("ICMS").Value.ToString.Trim.Trim) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("IPI").Value.ToString.Trim) & ","
                        SQL &= aspas(DataGridItens.Rows(i).Cells("TributacaoIPI").Value.ToString.Trim) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("ValorIPI").Value.ToString.Trim) & ","
                        SQL &= aspas(DataGridItens.Rows(i).Cells("Descricao").Value.ToString.Trim.Trim.Replace(vbLf, "")) & ","
                        SQL &= aspas(DataGridItens.Rows(i).Cells("Unidade").Value.ToString.Trim) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("Qtde").Value.ToString.Trim) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("ValUni").Value.ToString.Trim) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("ValTot").Value.ToString.Trim) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("LiminarEnergia").Value.ToString.Trim) & ","
                        SQL &= aspas(DataGridItens.Rows(i).Cells("CFOPItem").Value.ToString.Trim) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("ICMSSubs").Value.ToString.Trim) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("ValorBaseICMS").Value.ToString.Trim) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("ValorICMS").Value.ToString.Trim) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("ValorBaseICMSSubs").Value.ToString.Trim) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("ValorICMSSubs").Value.ToString.Trim) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("ISS").Value.ToString.Trim) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("ValorISS").Value.ToString.Trim) & ","
                        SQL &= aspas(Mid(DataGridItens.Rows(i).Cells("SitTribISSQN").Value.ToString.Trim.Trim, 1, 1)) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("CodigoServicoISS").Value.ToString.Trim) & ","
                        SQL &= aspas(DataGridItens.Rows(i).Cells("TipoItem").Value.ToString.Trim.Trim.Substring(0, 1)) & ","
                        SQL &= aspas(DataGridItens.Rows(i).Cells("CodigoProduto").Value.ToString.Trim) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("RateioOutras").Value.ToString.Trim) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("ValorFreteItem").Value.ToString.Trim) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("ValorSeguroItem").Value.ToString.Trim) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("ValorOutrasItem").Value.ToString.Trim) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("DescontoItem").Value.ToString.Trim) & ","
                        SQL &= aspas(DataGridItens.Rows(i).Cells("TributacaoPIS").Value.ToString.Trim) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("PIS").Value.ToString.Trim) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("ValorPIS").Value.ToString.Trim) & ","
                        SQL &= aspas(DataGridItens.Rows(i).Cells("TributacaoCOFINS").Value.ToString.Trim) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("COFINS").Value.ToString.Trim) & ","
                        SQL &= SQLDecimal(DataGridItens.Rows(i).Cells("ValorCOFINS").Value.ToString.Trim) & ","
                        SQL &= aspas(DataGridItens.Rows(i).Cells("UsoNFEntrada").Value.ToString.Trim) & ","
                        SQL &= aspas(DataGridItens.Rows(i).Cells("NCM").Value.ToString.Trim) & ","
                        SQL &= aspas(DataGridItens.Rows(i).Cells("veicProd_tpOp").Value.ToString.Trim) & ","
                        SQL &= aspas(DataGridItens.Rows(i).Cells("veicProd_UF").Value.ToString.Trim) & ","
                        SQL &= aspas(DataGridItens.Rows(i).Cells("veicProd_CNPJ").Value.ToString.Trim) & ","
                        SQL &= aspas(DataGridItens.Rows(i).Cells("veicProd_chassi").Value.ToString.Trim) & ")"

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If

                End If

            Next

            If GravarItens = True Then
                objTran.Commit()
            Else

                objTran.Rollback()
                Throw New Exception("Nenhum Item foi Salvo!")
            End If

        Catch ex As OleDbException
            Dim Msg As String = ex.Message
            If Not objTran Is Nothing Then objTran.Rollback()
            Throw New Exception("Aviso do Banco de Dados: " & Msg)
        Catch ex As Exception
            Dim Msg As String = ex.Message
            If Not objTran Is Nothing Then objTran.Rollback()
            Throw New Exception("Mensagem do Processamento: " & Msg)
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub


End Class
