Imports System
Imports System.Math
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Convert
Imports System.Web.Mail
Imports System.IO.StreamWriter
Imports System.Web
Imports System.Net.Mail
Imports RaldaTor.Funcoes
Imports System.Linq
Imports System.Drawing.Printing
Imports System.Data.Sql

Partial Public Class TotalControl

    Public Sub NF_TOTALCONTROL(
      ByVal CNPJCPFEmitente As String, ByVal Serie As String, ByVal Numero As String,
      ByVal NumeroNFE As String, ByVal ChaveAcessoNFE As String, ByVal CodigoResposta As String,
      ByVal NomeRegraConversaoICMS As String, ByVal NomeRegraConversaoIPI As String,
      ByVal NomeRegraConversaoPISCOFINS As String, ByVal RegraConversaoCadProdutos As String,
      ByVal ConnectionStringTOTALCONTROL As String, ByVal IPServidorTOTALCONTROL As String,
      ByVal PostoOrigem As String, ByVal Fantasia As String,
      ByVal ContaDefaultDespesa As String, ByVal CentroCustoDespesa As String,
      ByVal ContaDefaultReceita As String, ByVal CentroCustoReceita As String,
      ByVal LocalidadeDefault As String, ByVal AutoNumeroProduto As String,
      ByVal AutoNumeroFantasia As String)

        Dim myConn As New OleDb.OleDbConnection
        Dim myCmd As New OleDb.OleDbCommand
        Dim mySet As OleDb.OleDbDataReader

        Dim SQL As String = ""
        Dim NFFoiGerada As Boolean = False
        objTran = Nothing

        Try

            myConn.ConnectionString = ConnectionStringTOTALCONTROL
            myConn.Open()
            myCmd.Connection = myConn

            'Notas Fiscais Baixadas    
            SQL = "SELECT * FROM TORROREXNota1"
            SQL = SQL & " WHERE CaixaEntrada=" & aspas(Identificacao)
            SQL = SQL & " AND CNPJCPFEmitente=" & aspas(CNPJCPFEmitente)
            SQL = SQL & " AND Serie=" & aspas(Serie)
            SQL = SQL & " AND Numero=" & aspas(Numero)

            myCmd.CommandText = SQL
            mySet = myCmd.ExecuteReader

            If mySet.Read Then
                NF_RazaoSocialEmitente = mySet("RazaoSocialEmitente").ToString.Trim.ToUpper
                NF_CNPJCPFEmitente = mySet("CNPJCPFEmitente").ToString.Trim
                NF_Transportador = mySet("Transportador").ToString.Trim.ToUpper
                NF_UFEmitente = mySet("UFEmitente").ToString.Trim
                NF_CidadeEmitente = mySet("CidadeEmitente").ToString.Trim.ToUpper
                NF_CodigoCidadeEmitente = mySet("CodigoCidadeEmitente").ToString.Trim
                NF_EnderecoEmitente = mySet("EnderecoEmitente").ToString.Trim.ToUpper
                NF_NroEmitente = mySet("NroEmitente").ToString.Trim
                NF_BairroEmitente = mySet("BairroEmitente").ToString.Trim.ToUpper
                NF_CEPEmitente = mySet("CEPEmitente").ToString.Trim
                NF_ComplementoEmitente = mySet("ComplementoEmitente").ToString.Trim
                NF_CodigoPais = mySet("CodigoPais").ToString.Trim
                NF_IEEmitente = mySet("IEEmitente").ToString.Trim

                NF_CGCTransp = mySet("CGCTransp").ToString.Trim
                NF_UFTransp = mySet("UFTransp").ToString.Trim
                NF_CidadeTransp = mySet("CidadeTransp").ToString.Trim
                NF_EnderecoTransp = mySet("EnderecoTransp").ToString.Trim
                NF_IETransp = mySet("IETransp").ToString.Trim

                If mySet("DuplicataValidada").ToString.Trim = "N" Then
                    mySet.Close()
                    Exit Try
                End If

                NF_ChaveAcessoNFE = mySet("ChaveAcessoNFE").ToString.Trim
                NF_DataEmissao = mySet("DataEmissao").ToString.Trim
                NF_DataEntradaSaidaApuracao = mySet("DataEntradaSaidaApuracao").ToString.Trim
                NF_TipoEntrada = mySet("TipoEntrada").ToString.Trim
                NF_TipoSaida = mySet("TipoSaida").ToString.Trim
                NF_CFOP = mySet("CFOP").ToString.Trim
                NF_IESubst = mySet("IESubst").ToString.Trim
                NF_ComandoNFP = mySet("ComandoNFP").ToString.Trim
                NF_FlagIPInoICMS = mySet("FlagIPInoICMS").ToString.Trim
                NF_SuframaIPI = mySet("SuframaIPI").ToString.Trim
                NF_SuframaICMS = mySet("SuframaICMS").ToString.Trim
                NF_SuframaAliqBonif = mySet("SuframaAliqBonif").ToString.Trim
                NF_SuframaAliqDescSefaz = mySet("SuframaAliqDescSefaz").ToString.Trim
                NF_SuframaAliqDescPISCofins = mySet("SuframaAliqDescPISCofins").ToString.Trim
                NF_SuframaValBonif = mySet("SuframaValBonif").ToString.Trim
                NF_SuframaValDescSefaz = mySet("SuframaValDescSefaz").ToString.Trim
                NF_SuframaValDescPISCofins = mySet("SuframaValDescPISCofins").ToString.Trim
                NF_BaseICMS = mySet("BaseICMS").ToString.Trim
                NF_ValorICMS = mySet("ValorICMS").ToString.Trim
                NF_BaseICMSSubs = mySet("BaseICMSSubs").ToString.Trim
                NF_ValorICMSSubs = mySet("ValorICMSSubs").ToString.Trim
                NF_TotalProduto = mySet("TotalProduto").ToString.Trim
                NF_ValorFrete = mySet("ValorFrete").ToString.Trim
                NF_ValorSeguro = mySet("ValorSeguro").ToString.Trim
                NF_ValorOutras = mySet("ValorOutras").ToString.Trim
                NF_Desconto = mySet("Desconto").ToString.Trim
                NF_TotalIPI = mySet("TotalIPI").ToString.Trim
                NF_ValorTotal = mySet("ValorTotal").ToString.Trim
                NF_TotalServicos = mySet("TotalServicos").ToString.Trim
                NF_ValorISS = mySet("ValorISS").ToString.Trim

                NF_EmitenteTransp = mySet("EmitenteTransp").ToString.Trim
                NF_DestinatarioTransp = mySet("DestinatarioTransp").ToString.Trim
                NF_TerceirosTransp = mySet("TerceirosTransp").ToString.Trim
                NF_SemFreteTransp = mySet("SemFreteTransp").ToString.Trim
                NF_IndicadorPagto = mySet("IndicadorPagto").ToString.Trim
                NF_PlacaTransp = mySet("PlacaTransp").ToString.Trim
                NF_QtdeVolume = mySet("QtdeVolume").ToString.Trim
                NF_NumeroVolume = mySet("NumeroVolume").ToString.Trim
                NF_EspecieVolume = mySet("EspecieVolume").ToString.Trim
                NF_PesoLiquido = mySet("PesoLiquido").ToString.Trim
                NF_PesoBruto = mySet("PesoBruto").ToString.Trim
                NF_MarcaVolume = mySet("MarcaVolume").ToString.Trim

                NF_CodObsFisco = mySet("CodObsFisco").ToString.Trim
                NF_ObsFisco = mySet("ObsFisco").ToString.Trim
                NF_ObsContribuinte = mySet("ObsContribuinte").ToString.Trim

                NF_BaseIRRF = mySet("BaseIRRF").ToString.Trim
                NF_ValorRetidoIRRF = mySet("ValorRetidoIRRF").ToString.Trim
                NF_ValorRetidoPIS = mySet("ValorRetidoPIS").ToString.Trim
                NF_ValorRetidoCOFINS = mySet("ValorRetidoCOFINS").ToString.Trim
                NF_ValorRetidoCSLL = mySet("ValorRetidoCSLL").ToString.Trim
                NF_BaseRetidoPrev = mySet("BaseRetidoPrev").ToString.Trim
                NF_ValorRetidoPrev = mySet("ValorRetidoPrev").ToString.Trim

                NF_TotalPIS = mySet("TotalPIS").ToString.Trim
                NF_TotalCOFINS = mySet("TotalCOFINS").ToString.Trim
                NF_TotalPISServicos = mySet("TotalPISServicos").ToString.Trim
                NF_TotalCOFINSServicos = mySet("TotalCOFINSServicos").ToString.Trim

                NF_Descricao = mySet("Descricao").ToString.Trim
                NF_Unidade = mySet("Unidade").ToString.Trim
                NF_ICMS = mySet("ICMS").ToString.Trim
                NF_IPI = mySet("IPI").ToString.Trim
                NF_ISS = mySet("ISS").ToString.Trim

            End If
            mySet.Close()

            Emitente_ContaDefaultDespesa = ContaDefaultDespesa
            Emitente_ContaDefaultReceita = ContaDefaultReceita
            Emitente_CentroCustoDespesa = CentroCustoDespesa
            Emitente_CentroCustoReceita = CentroCustoReceita

            Dim Fornecedor As String = ""
            Fornecedor = PegaFantasia("Emitente",
                ConnectionStringTOTALCONTROL, IPServidorTOTALCONTROL,
                NF_RazaoSocialEmitente, CNPJCPFEmitente,
                NF_Transportador, NF_UFEmitente, NF_CidadeEmitente,
                NF_CodigoCidadeEmitente, NF_EnderecoEmitente, NF_NroEmitente,
                NF_BairroEmitente, NF_CEPEmitente, NF_ComplementoEmitente,
                NF_CodigoPais, NF_IEEmitente, AutoNumeroFantasia)

            Dim Transportadora As String = ""
            Transportadora = PegaFantasia("Transpor",
                ConnectionStringTOTALCONTROL, IPServidorTOTALCONTROL,
                NF_Transportador, NF_CGCTransp, NF_Transportador,
                NF_UFTransp, NF_CidadeTransp, "",
                NF_EnderecoTransp, "", "",
                "", "", "", NF_IETransp, AutoNumeroFantasia)

            'Grava Nota Fiscal e os Itens
            objTran = myConn.BeginTransaction()
            myCmd.Transaction = objTran

            'Apaga a Nota Fiscal e itens
            SQL = "DELETE TaldaToNotaFiscal"
            SQL += " WHERE PostoOrigem=" & aspas(IIf(PostoOrigem.Trim.Length > 0, Fantasia, ""))
            SQL += " AND Emitente=" & aspas(Fornecedor)
            SQL += " AND Serie=" & aspas(Serie)
            SQL += " AND Numero=" & Val(Numero)
            myCmd.CommandText = SQL
            myCmd.ExecuteNonQuery()

            SQL = "DELETE TaldaToNotaFiscalItem"
            SQL += " WHERE PostoOrigem=" & aspas(PostoOrigem)
            SQL += " AND Emitente=" & aspas(Fornecedor)
            SQL += " AND Serie=" & aspas(Serie)
            SQL += " AND Numero=" & Val(Numero)
            myCmd.CommandText = SQL
            myCmd.ExecuteNonQuery()

            'Atualiza Tabela Nota Fiscal TOTALCONTROL
            SQL = "INSERT INTO TaldaToNotaFiscal ("
            SQL += "PostoOrigem,"
            SQL += "Emitente,"
            SQL += "Fantasia,"
            SQL += "Serie,"
            SQL += "SubSerie,"
            SQL += "Numero,"
            SQL += "ChaveAcessoNFE,"
            SQL += "Emissao,"
            SQL += "SaidaEntrada,"
            SQL += "Entrada,"
            SQL += "Saida,"
            SQL += "NaturezaOperacao,"
            SQL += "Operacao,"
            SQL += "ModeloDocto,"
            SQL += "CFO,"
            SQL += "IESubst,"
            SQL += "ComandoNFP,"
            SQL += "CnpjCpf,"
            SQL += "RazaoSocial,"
            SQL += "Endereco,"
            SQL += "Nro,"
            SQL += "Bairro,"
            SQL += "Complemento,"
            SQL += "Cidade,"
            SQL += "UF,"
            SQL += "CEP,"
            SQL += "InscricaoRG,"
            SQL += "FlagIsentoIPI,"
            SQL += "FlagIPInoICMS,"
            SQL += "SuframaIPI,"
            SQL += "SuframaICMS,"
            SQL += "SuframaAliqBonif,"
            SQL += "SuframaAliqDescSefaz,"
            SQL += "SuframaAliqDescPISCofins,"
            SQL += "SuframaValBonif,"
            SQL += "SuframaValDescSefaz,"
            SQL += "SuframaValDescPISCofins,"
            SQL += "BaseICMS,"
            SQL += "ValorICMS,"
            SQL += "BaseICMSSubs,"
            SQL += "ValorICMSSubs,"
            SQL += "TotalProduto,"
            SQL += "ValorFrete,"
            SQL += "ValorSeguro,"
            SQL += "ValorOutras,"
            SQL += "Desconto,"
            SQL += "TotalIPI,"
            SQL += "ValorTotal,"
            SQL += "TotalServicos,"
            SQL += "ValorISS,"
            SQL += "EmitenteTransp,"
            SQL += "DestinatarioTransp,"
            SQL += "TerceirosTransp,"
            SQL += "SemFreteTransp,"
            SQL += "CondicaoPagto,"
            SQL += "TipoTitulo,"
            SQL += "Despesa,"
            SQL += "CentroCusto,"
            SQL += "TipoCondicaoPagto,"
            SQL += "Transportador,"
            SQL += "FantasiaTransp,"
            SQL += "EnderecoTransp,"
            SQL += "UFTransp,"
            SQL += "PlacaTransp,"
            SQL += "UFPlaca,"
            SQL += "CGCTransp,"
            SQL += "IETransp,"
            SQL += "CidadeTransp,"
            SQL += "QtdeVolume,"
            SQL += "NumeroVolume,"
            SQL += "EspecieVolume,"
            SQL += "PesoLiquido,"
            SQL += "PesoBruto,"
            SQL += "MarcaVolume,"
            SQL += "CodObsFisco,"
            SQL += "ObsFisco,"
            SQL += "ObsContribuinte,"
            SQL += "BaseIRRF,"
            SQL += "ValorRetidoIRRF,"
            SQL += "ValorRetidoPIS,"
            SQL += "ValorRetidoCOFINS,"
            SQL += "ValorRetidoCSLL,"
            SQL += "BaseRetidoPrev,"
            SQL += "ValorRetidoPrev,"
            SQL += "TotalPIS,"
            SQL += "TotalCOFINS,"
            SQL += "TotalPISServicos,"
            SQL += "TotalCOFINSServicos,"
            SQL += "TabelasPreco,"
            SQL += "Status,"
            SQL += "DataLacto,"
            SQL += "RespostaNFE,"
            SQL += "NumeroNFE,"
            SQL += "FuncLacto"
            SQL += ") VALUES ("

            If PostoOrigem.Trim.Length > 0 Then
                SQL += aspas(Fantasia) & ","
            Else
                SQL += aspas("") & ","
            End If

            SQL += aspas(Fornecedor) & ","
            SQL += aspas(Fornecedor) & ","
            SQL += aspas(Serie) & ","
            SQL += aspas("") & ","
            SQL += Val(Numero) & ","
            SQL += aspas(NF_ChaveAcessoNFE) & ","
            SQL += aspas(Format(CDate(NF_DataEmissao), "yyyy/MM/dd")) & ","

            'Data de Entrada/Saida
            If NF_DataEntradaSaidaApuracao.Length > 0 Then
                SQL += aspas(Format(CDate(NF_DataEntradaSaidaApuracao), "yyyy/MM/dd")) & ","
            Else
                SQL += aspas(Format(CDate(NF_DataEmissao), "yyyy/MM/dd")) & ","
            End If

            SQL += aspas(IIf(NF_TipoEntrada, "X", "")) & ","
            SQL += aspas(IIf(NF_TipoSaida, "X", "")) & ","
            SQL += aspas("COMPRA") & ","
            SQL += aspas("COMPRA") & ","
            SQL += aspas("55") & ","
            SQL += aspas(Mid(NF_CFOP, 1, 1) & "." & Mid(NF_CFOP, 2, 3)) & ","
            SQL += aspas(NF_IESubst) & ","
            SQL += aspas(NF_ComandoNFP) & ","
            SQL += aspas(Emitente_CnpjCpf) & ","
            SQL += aspas(Emitente_RazaoSocial) & ","
            SQL += aspas(Emitente_Endereco) & ","
            SQL += aspas(Emitente_Nro) & ","
            SQL += aspas(Emitente_Bairro) & ","
            SQL += aspas(Emitente_Complemento) & ","
            SQL += aspas(Emitente_Cidade) & ","
            SQL += aspas(Emitente_UF) & ","
            SQL += aspas(Emitente_CEP) & ","
            SQL += aspas(Emitente_InscricaoRG) & ","
            SQL += aspas("N") & ","
            SQL += aspas(NF_FlagIPInoICMS) & ","
            SQL += aspas(NF_SuframaIPI) & ","
            SQL += aspas(NF_SuframaICMS) & ","
            SQL += SQLDecimal(NF_SuframaAliqBonif) & ","
            SQL += SQLDecimal(NF_SuframaAliqDescSefaz) & ","
            SQL += SQLDecimal(NF_SuframaAliqDescPISCofins) & ","
            SQL += SQLDecimal(NF_SuframaValBonif) & ","
            SQL += SQLDecimal(NF_SuframaValDescSefaz) & ","
            SQL += SQLDecimal(NF_SuframaValDescPISCofins) & ","
            SQL += SQLDecimal(NF_BaseICMS) & ","
            SQL += SQLDecimal(NF_ValorICMS) & ","
            SQL += SQLDecimal(NF_BaseICMSSubs) & ","
            SQL += SQLDecimal(NF_ValorICMSSubs) & ","
            SQL += SQLDecimal(NF_TotalProduto) & ","
            SQL += SQLDecimal(NF_ValorFrete) & ","
            SQL += SQLDecimal(NF_ValorSeguro) & ","
            SQL += SQLDecimal(NF_ValorOutras) & ","
            SQL += SQLDecimal(NF_Desconto) & ","
            SQL += SQLDecimal(NF_TotalIPI) & ","
            SQL += SQLDecimal(NF_ValorTotal) & ","
            SQL += SQLDecimal(NF_TotalServicos) & ","
            SQL += SQLDecimal(NF_ValorISS) & ","
            SQL += aspas(NF_EmitenteTransp) & ","
            SQL += aspas("") & ","
            SQL += aspas("") & ","
            SQL += aspas("") & ","
            SQL += aspas("BOLETOS") & ","
            SQL += aspas("00") & ","
            SQL += aspas(Emitente_ContaDefaultDespesa) & ","  'Trazer conta Default Despesa 
            SQL += aspas(Emitente_CentroCustoDespesa) & ","
            If NF_IndicadorPagto = "0" Then
                SQL += aspas("A") & ","
            ElseIf NF_IndicadorPagto = "1" Then
                SQL += aspas("P") & ","
            ElseIf NF_IndicadorPagto = "2" Then
                SQL += aspas("O") & ","
            Else
                SQL += aspas("") & ","
            End If

            SQL += aspas(Transpor_RazaoSocial) & ","
            SQL += aspas(Transportadora) & ","
            SQL += aspas(Transpor_Endereco) & ","
            SQL += aspas(Transpor_UF) & ","
            SQL += aspas(NF_PlacaTransp) & ","
            SQL += aspas(Transpor_UF) & ","
            SQL += aspas(Transpor_CnpjCpf) & ","
            SQL += aspas(Transpor_InscricaoRG) & ","
            SQL += aspas(Transpor_Cidade) & ","
            SQL += SQLDecimal(NF_QtdeVolume) & ","
            SQL += aspas(Mid(NF_NumeroVolume, 1, 10)) & ","
            SQL += aspas(Mid(NF_EspecieVolume, 1, 10)) & ","
            SQL += SQLDecimal(NF_PesoLiquido) & ","
            SQL += SQLDecimal(NF_PesoBruto) & ","
            SQL += aspas(Mid(NF_MarcaVolume, 1, 10)) & ","
            SQL += aspas(Trim(NF_CodObsFisco)) & ","
            SQL += aspas(Trim(Mid(NF_ObsFisco, 1, 255))) & ","
            SQL += aspas(Trim(Mid(NF_ObsContribuinte, 1, 1024))) & ","
            SQL += SQLDecimal(NF_BaseIRRF) & ","
            SQL += SQLDecimal(NF_ValorRetidoIRRF) & ","
            SQL += SQLDecimal(NF_ValorRetidoPIS) & ","
            SQL += SQLDecimal(NF_ValorRetidoCOFINS) & ","
            SQL += SQLDecimal(NF_ValorRetidoCSLL) & ","
            SQL += SQLDecimal(NF_BaseRetidoPrev) & ","
            SQL += SQLDecimal(NF_ValorRetidoPrev) & ","
            SQL += SQLDecimal(NF_TotalPIS) & ","
            SQL += SQLDecimal(NF_TotalCOFINS) & ","
            SQL += SQLDecimal(NF_TotalPISServicos) & ","
            SQL += SQLDecimal(NF_TotalCOFINSServicos) & ","
            SQL += SQLDecimal("") & ","
            SQL += aspas("1") & ","
            SQL += aspas(Format(CDate(NF_DataEmissao), "yyyy/MM/dd")) & ","
            SQL += aspas(CodigoResposta) & ","
            SQL += Val(NumeroNFE) & ","
            SQL += aspas(My.Settings.UsuarioLogin) & ")"

            myCmd.CommandText = SQL
            myCmd.ExecuteNonQuery()

            'Cria tabelas de itens
            '---------------------

            Dim dsProdutos As New DataSet
            Dim daProdutos As New System.Data.OleDb.OleDbDataAdapter

            'Produtos
            SQL = "SELECT * FROM TORROREXNota1Item"
            SQL = SQL & " WHERE CaixaEntrada=" & aspas(Identificacao)
            SQL = SQL & " AND CNPJCPFEmitente=" & aspas(CNPJCPFEmitente)
            SQL = SQL & " AND Serie=" & aspas(Serie)
            SQL = SQL & " AND Numero=" & aspas(Numero)

            myCmd.CommandText = SQL
            daProdutos.SelectCommand = myCmd
            daProdutos.Fill(dsProdutos, "Tabela")

            Dim RnG As Integer

            For RnG = 0 To dsProdutos.Tables("Tabela").Rows.Count - 1

                Dim Produto As String = Mid(dsProdutos.Tables("Tabela").Rows(RnG).Item("CodigoProdutoEfetivado").ToString.Trim, 1, 14)

                'Verifica se o Produto Existe
                Dim ProdutoExiste As Boolean = False
                SQL = "SELECT * FROM TaldaToProdutos"
                SQL = SQL & " WHERE Produto=" & aspas(Produto)
                myCmd.CommandText = SQL
                mySet = myCmd.ExecuteReader
                ProdutoExiste = mySet.Read
                mySet.Close()

                If ProdutoExiste = False Then
                    'Cria Produto com Automacao Não
                    SQL = "INSERT INTO TaldaToProdutos ("
                    SQL += "Produto,"
                    SQL += "Descricao,"
                    SQL += "Unidade,"
                    SQL += "Categoria,"
                    SQL += "TipoItem,"
                    SQL += "SituacaoTributaria,"
                    SQL += "CSOSN,"
                    SQL += "TributacaoICMS,"
                    SQL += "TributacaoIPI,"
                    SQL += "TributacaoPIS,"
                    SQL += "TributacaoCOFINS,"
                    SQL += "IndicadorApuracaoIPI,"
                    SQL += "AliquotaICMS,"
                    SQL += "AliquotaIPI,"
                    SQL += "AliquotaISS,"
                    SQL += "SaldoAnterior,"
                    SQL += "SaldoAnteriorFrente,"
                    SQL += "Despesa,"
                    SQL += "CentroCusto,"
                    SQL += "CentroCustoDespesa,"
                    SQL += "ContaCustoBalancete,"
                    SQL += "DataHora,"
                    SQL += "AtivoECF,"
                    SQL += "Ativo,"
                    SQL += "Upload,"
                    SQL += "Localidade,"
                    SQL += "NCM,"
                    SQL += "Estoque"
                    SQL += ") VALUES ("
                    SQL += aspas(Trim(Produto)) & ","
                    SQL += aspas(Mid(dsProdutos.Tables("Tabela").Rows(RnG).Item("Descricao").ToString.Trim, 1, 50)) & ","
                    SQL += aspas(Left(Trim(dsProdutos.Tables("Tabela").Rows(RnG).Item("Unidade").ToString), 3)) & ","
                    SQL += aspas("ANÁLISE") & ","
                    SQL += aspas("00") & ","   'Dasf
                    SQL += aspas("060") & ","  'Sit Trib
                    SQL += aspas("") & ","     'Csosn
                    SQL += aspas("3") & ","     'tributação icms
                    SQL += aspas("2") & ","     'tributação ipi
                    SQL += aspas("08") & ","    'tributação pis
                    SQL += aspas("08") & ","    'tributacao cofins
                    SQL += aspas("0") & ","     'ind. apuração ipi
                    SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ICMS").ToString.Trim) & ","   'Aliquota ICMS
                    SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("IPI").ToString.Trim) & ","   'Aliquota IPI
                    SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ISS").ToString.Trim) & ","   'Aliquota ISS
                    SQL += "0,"                       'Saldo Anterior
                    SQL += "0,"                       'Saldo Anterior Frente
                    SQL += Val(Emitente_ContaDefaultReceita) & ","      'Despesa
                    SQL += aspas(Emitente_CentroCustoReceita) & ","   'Centro de Custo
                    SQL += aspas(Emitente_CentroCustoDespesa) & ","   'Centro de Custo Despesa
                    SQL += Val(Emitente_ContaDefaultDespesa) & ","        'ContaCustoBalancete
                    SQL += aspas(Format(Now, "yyyy/MM") & "/01") & ","
                    SQL += aspas("S") & ","   'Ativo Ecf
                    SQL += aspas("A") & ","   'A-analise
                    SQL += aspas("S") & ","
                    SQL += aspas("001") & ","
                    SQL += aspas("") & ","
                    SQL += aspas("S") & ")"
                    myCmd.CommandText = SQL
                    myCmd.ExecuteNonQuery()

                    'Cria Código de Barras
                    SQL = "INSERT INTO ProdutosCB ("
                    SQL += "PostoOrigem,"
                    SQL += "EANPrincipal,"
                    SQL += "EANSecundario"
                    SQL += ") VALUES ("
                    SQL += aspas(PostoOrigem) & ","
                    SQL += aspas(Produto) & ","
                    SQL += aspas(Val(Produto)) & ")"
                    myCmd.CommandText = SQL
                    myCmd.ExecuteNonQuery()

                    If CStr(Val(Produto)) <> Produto Then
                        'Cria Código de Barras
                        SQL = "INSERT INTO ProdutosCB ("
                        SQL += "PostoOrigem,"
                        SQL += "EANPrincipal,"
                        SQL += "EANSecundario"
                        SQL += ") VALUES ("
                        SQL += aspas(PostoOrigem) & ","
                        SQL += aspas(Produto) & ","
                        SQL += aspas(Produto) & ")"
                        myCmd.CommandText = SQL
                        myCmd.ExecuteNonQuery()
                    End If
                End If

                'Preço de Custo
                Dim PrecoCusto As String = ""
                If MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("Qtde").ToString.Trim) > 0 Then
                    PrecoCusto = MyVal(PrecoCusto) + (MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValTot")) / MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("Qtde").ToString.Trim))
                Else
                    PrecoCusto = MyVal(PrecoCusto) + MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValTot"))
                End If
                If MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("Qtde").ToString.Trim) > 0 Then
                    PrecoCusto = MyVal(PrecoCusto) + (MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValorIPI")) / MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("Qtde").ToString.Trim))
                Else
                    PrecoCusto = MyVal(PrecoCusto) + MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValorIPI"))
                End If
                If MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("Qtde").ToString.Trim) > 0 Then
                    PrecoCusto = MyVal(PrecoCusto) + (MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValorICMSSubs")) / MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("Qtde").ToString.Trim))
                Else
                    PrecoCusto = MyVal(PrecoCusto) + MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValorICMSSubs"))
                End If
                If MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("Qtde").ToString.Trim) > 0 Then
                    PrecoCusto = MyVal(PrecoCusto) + (MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValorFreteItem")) / MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("Qtde").ToString.Trim))
                Else
                    PrecoCusto = MyVal(PrecoCusto) + MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValorFreteItem"))
                End If
                If MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("Qtde").ToString.Trim) > 0 Then
                    PrecoCusto = MyVal(PrecoCusto) + (MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValorSeguroItem")) / MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("Qtde").ToString.Trim))
                Else
                    PrecoCusto = MyVal(PrecoCusto) + MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValorSeguroItem"))
                End If
                If MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("Qtde").ToString.Trim) > 0 Then
                    PrecoCusto = MyVal(PrecoCusto) + (MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValorOutrasItem")) / MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("Qtde").ToString.Trim))
                Else
                    PrecoCusto = MyVal(PrecoCusto) + MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValorOutrasItem"))
                End If
                If MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("Qtde").ToString.Trim) > 0 Then
                    PrecoCusto = MyVal(PrecoCusto) - (MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("DescontoItem")) / MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("Qtde").ToString.Trim))
                Else
                    PrecoCusto = MyVal(PrecoCusto) - MyVal(dsProdutos.Tables("Tabela").Rows(RnG).Item("DescontoItem"))
                End If

                'Grava Item NF
                SQL = "INSERT INTO TaldaToNotaFiscalItem ("
                SQL += "PostoOrigem,"
                SQL += "Emitente,"
                SQL += "Serie,"
                SQL += "Numero,"
                SQL += "Sequencia,"
                SQL += "Produto,"
                SQL += "DescItem,"
                SQL += "TipoItem,"
                SQL += "Unidade,"
                SQL += "SituacaoTributaria,"
                SQL += "TributacaoICMS,"
                SQL += "CSOSN,"
                SQL += "CFOPItem,"
                SQL += "Qtde,"
                SQL += "ValUni,"
                SQL += "ValTot,"
                SQL += "IPI,"
                SQL += "AliquotaICMS,"
                SQL += "ReducaoBaseICMS,"
                SQL += "AliqIVA,"
                SQL += "AliquotaICMSSubs,"
                SQL += "ReducaoBaseICMSSubs,"
                SQL += "ISS,"
                SQL += "ValorIPI,"
                SQL += "ValorBaseICMS,"
                SQL += "ValorICMS,"
                SQL += "ValorBaseICMSSubs,"
                SQL += "ValorICMSSubs,"
                SQL += "AliqCredICMSSimplesNac,"
                SQL += "ValorCredICMSSimplesNac,"
                SQL += "ValorISS,"
                SQL += "Pedido,"
                SQL += "SequencialPedido,"
                SQL += "Localidade,"
                SQL += "DataEntradaSaida,"
                SQL += "EntradaSaida,"
                SQL += "RateioOutras,"
                SQL += "TributacaoIPI,"
                SQL += "TributacaoPIS,"
                SQL += "TributacaoCOFINS,"
                SQL += "PIS,"
                SQL += "COFINS,"
                SQL += "ValorPIS,"
                SQL += "ValorCOFINS,"
                SQL += "ValorFreteItem,"
                SQL += "ValorSeguroItem,"
                SQL += "DescontoItem,"
                SQL += "ValorOutrasItem,"
                SQL += "LoteMaterial,"
                SQL += "QtdeVolumeItem,"
                SQL += "infAdProd,"
                SQL += "FatorConversao,"
                SQL += "DI,"
                SQL += "Custo"
                SQL += ") VALUES ("
                SQL += aspas(PostoOrigem) & ","
                SQL += aspas(Fornecedor) & ","
                SQL += aspas(Serie) & ","
                SQL += Val(Numero) & ","
                SQL += Val(dsProdutos.Tables("Tabela").Rows(RnG).Item("Sequencial").ToString.Trim) & ","
                SQL += aspas(Mid(Produto, 1, 14)) & ","
                SQL += aspas(dsProdutos.Tables("Tabela").Rows(RnG).Item("Descricao").ToString.Trim) & ","
                SQL += aspas(dsProdutos.Tables("Tabela").Rows(RnG).Item("TipoItem").ToString.Trim) & ","
                SQL += aspas(Mid(dsProdutos.Tables("Tabela").Rows(RnG).Item("Unidade").ToString.Trim, 1, 3)) & ","
                SQL += aspas("060") & ","
                SQL += aspas(Mid(dsProdutos.Tables("Tabela").Rows(RnG).Item("BaseCalculoICMS").ToString.Trim, 1, 1)) & ","
                SQL += aspas("") & ","
                SQL += aspas(Mid(dsProdutos.Tables("Tabela").Rows(RnG).Item("CFOPItem").ToString.Trim, 1, 1) & "." & Mid(dsProdutos.Tables("Tabela").Rows(RnG).Item("CFOPItem").ToString.Trim, 2, 3)) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("Qtde").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValUni").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValTot").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("IPI").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ICMS").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ReducaoBaseICMS").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("AliqIVA").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ICMSSubs").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ReducaoBaseICMSSubs").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ISS").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValorIPI").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValorBaseICMS").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValorICMS").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValorBaseICMSSubs").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValorICMSSubs").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("AliqCredICMSSimplesNac").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValorCredICMSSimplesNac").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValorISS").ToString.Trim) & ","
                SQL += aspas("") & ","
                SQL += aspas("") & ","
                SQL += aspas(LocalidadeDefault) & ","
                'Data de Entrada/Saida
                If NF_DataEntradaSaidaApuracao.Length > 0 Then
                    SQL += aspas(Format(CDate(NF_DataEntradaSaidaApuracao), "yyyy/MM/dd")) & ","
                Else
                    SQL += aspas(Format(CDate(NF_DataEmissao), "yyyy/MM/dd")) & ","
                End If
                SQL += aspas(IIf(NF_TipoEntrada, "E", "S")) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("RateioOutras").ToString.Trim) & ","
                SQL += aspas(dsProdutos.Tables("Tabela").Rows(RnG).Item("TributacaoIPI").ToString.Trim) & ","
                SQL += aspas(dsProdutos.Tables("Tabela").Rows(RnG).Item("TributacaoPIS").ToString.Trim) & ","
                SQL += aspas(dsProdutos.Tables("Tabela").Rows(RnG).Item("TributacaoCOFINS").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("PIS").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("COFINS").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValorPIS").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValorCOFINS").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValorFreteItem").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValorSeguroItem").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("DescontoItem").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("ValorOutrasItem").ToString.Trim) & ","
                SQL += aspas("") & ","
                SQL += aspas("") & ","
                SQL += aspas(dsProdutos.Tables("Tabela").Rows(RnG).Item("infAdProd").ToString.Trim) & ","
                SQL += SQLDecimal(dsProdutos.Tables("Tabela").Rows(RnG).Item("FatorConvEstoque").ToString.Trim) & ","
                SQL += aspas("") & ","
                SQL += SQLDecimal(PrecoCusto) & ")"

                myCmd.CommandText = SQL
                myCmd.ExecuteNonQuery()

            Next

            objTran.Commit()

        Catch ex As Exception
            If objTran IsNot Nothing Then
                objTran.Rollback()
            End If
            Throw New Exception(ex.Message)
        Finally
            myConn.Close()
        End Try
    End Sub

End Class
