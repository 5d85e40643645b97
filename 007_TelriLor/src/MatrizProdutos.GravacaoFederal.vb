Imports System.Data.OleDb
Imports System.Windows.Forms


Imports TORROREXFuncoes.Funcoes


Partial Public Class MatrizProdutos

	Public Function SalvarFederal(ByRef DataGridView1 As DataGridView, ByVal UsuarioLogin As String) As Boolean
		Dim OperacaoCRUD As String
		Dim cm As OleDbCommand
		Dim cn As OleDbConnection
		Dim SQL As String
		Dim ProdutoForaFocoVigencia As String
		Dim tr As OleDbTransaction = Nothing

		SalvarFederal = False

		cn = New OleDbConnection
		cm = New OleDbCommand
		SQL = ""

		'Conexao com Banco de Dados
		cn.ConnectionString = _ConnectionStringDB
		cm.Connection = cn
		OperacaoCRUD = ""
		ProdutoForaFocoVigencia = ""
		Try
			If cn.State = ConnectionState.Closed Then cn.Open()
			tr = cn.BeginTransaction()
			cm.Transaction = tr

			Dim Linha As Integer
			For Linha = 0 To DataGridView1.Rows.Count - 1

				DataGridView1.FirstDisplayedScrollingRowIndex = Linha
				Application.DoEvents()

				If DataGridView1.Rows(Linha).Cells("Produto").Value.ToString.Trim.Length <> 0 And
				   DataGridView1.Rows(Linha).Cells("FlagSalvar").Value.ToString.Trim = "S" Then

					If SelectFederal(DataGridView1.Rows(Linha).Cells("Produto").Value.ToString.Trim _
								, DataGridView1.Rows(Linha).Cells("VigenciaInicioPK").Value.ToString.Trim) = False Then

						OperacaoCRUD = "I"

						SQL = "insert EFDMatrizProdutosFederal ("
						SQL += "Produto," 			  'C(20) X
						SQL += "VigenciaInicio," 	  'D(8)  X
						SQL += "VigenciaFinal," 	  'D(8)
						SQL += "CSTIpi," 			  'C(2)  X
						SQL += "IPI," 				  'N(5,2)  X
						SQL += "cEnq," 				  'N(3)  X
						SQL += "IndicadorApuracaoIPI,"  'C(1)  X
						SQL += "LeiIPI," 			  'C(254)  X
						SQL += "CSTPis," 			  'C(2)  X
						SQL += "LRealPISAliq," 		  'C(6,2)X
						SQL += "LRealPISValor," 	  'N(16,2)X
						SQL += "LRealPISMonofasico,"  'C(1) X
						SQL += "LPresPISAliq,"		  'N(6,2)X
						SQL += "LPresPISValor," 	  'N(16,2)X
						SQL += "LPresPISMonofasico,"  'C(1) X
						SQL += "LeiPIS," 			  'C(254) X
						SQL += "CSTCofins," 		  'C(2) X
						SQL += "LRealCOFINSAliq,"		  'C(6,2)X
						SQL += "LRealCOFINSValor,"	 	  'N(16,2)X
						SQL += "LRealCOFINSMonofasico,"	  'C(1)X
						SQL += "LPresCOFINSAliq,"		  'N(6,2)X
						SQL += "LPresCOFINSValor,"	 	  'N(16,2)X
						SQL += "LPresCOFINSMonofasico,"	  'C(1)X
						SQL += "LeiCOFINS," 			  'C(254)X
						SQL += "UnidPISCofins,"	 	  'C(1)	X
						SQL += "NatRecPIS," 			  'C(2)X
						SQL += "NatRecCOFINS," 			  'C(2)X
						SQL += "LeiPIS0," 			  	'C(254)X
						SQL += "LeiPIS2," 				'C(254)X
						SQL += "LeiCOFINS0," 			'(254)X
						SQL += "LeiCOFINS2," 			'(254)X
						SQL += "LeiIPI0," 				'C(254)X
						SQL += "LeiIPI2," 				'C(254)X
						SQL += "CSTIpi0," 				'C(2)X
						SQL += "CSTIpi2," 				'C(1)X
						SQL += "CSTPis0," 				'C(2)X
						SQL += "CSTPis2," 				'C(2)X
						SQL += "CSTCofins0," 			'C(2)X
						SQL += "CSTCofins2," 			'C(2)X
						SQL += "CSTPisSaida," 		  	'C(2)X
						SQL += "CSTCofinsSaida," 		'C(2)X
						SQL += "CSTPisSaida0," 			'C(2)X
						SQL += "CSTCofinsSaida0," 		'C(2)X
						SQL += "CSTPisSaida2," 			'C(2)X
						SQL += "CSTCofinsSaida2," 		'C(2)X
						SQL += "LRealPISAliq0," 		'C(6,2)X
						SQL += "LRealPISAliq2," 		'C(6,2)X
						SQL += "LPresPISAliq0," 		'C(6,2)X
						SQL += "LPresPISAliq2," 		'C(6,2)X
						SQL += "LRealCOFINSAliq0," 		'C(6,2)X
						SQL += "LRealCOFINSAliq2," 		'C(6,2)X
						SQL += "LPresCOFINSAliq0," 		'C(6,2)X
						SQL += "LPresCOFINSAliq2," 		'C(6,2)X
						SQL += "LRealPISAliqSaida," 	'C(6,2)X
						SQL += "LRealPISAliqSaida0," 	'C(6,2)X
						SQL += "LRealPISAliqSaida2," 	'C(6,2)X
						SQL += "LRealCOFINSAliqSaida," 		'C(6,2)X
						SQL += "LRealCOFINSAliqSaida0," 	'C(6,2)X
						SQL += "LRealCOFINSAliqSaida2," 	'C(6,2)X
						SQL += "ValorIPIPauta," 			'C(16,2)X
						SQL += "NatRecPIS2," 				'C(6,2)X
						SQL += "NatRecCOFINS2," 			'C(6,2)X
						SQL += "NatRecPIS0," 				'C(6,2)X
						SQL += "NatRecCOFINS0,"				'C(6,2)X
						SQL += "UsuarioAlteracao,"			'C(60)
						SQL += "FlagProducao," 			  	'C(1)
						SQL += "CSTPisLP0, "
						SQL += "CSTPisLP, "
						SQL += "CSTPisLP2, "
						SQL += "CSTPisSaidaLP0, "
						SQL += "CSTPisSaidaLP, "
						SQL += "CSTPisSaidaLP2, "
						SQL += "CSTCofinsLP0, "
						SQL += "CSTCofinsLP, "
						SQL += "CSTCofinsLP2, "
						SQL += "CSTCofinsSaidaLP0, "
						SQL += "CSTCofinsSaidaLP, "
						SQL += "CSTCofinsSaidaLP2, "
						SQL += "DataHoraAlteracao"
						SQL += ") values ("
						SQL += aspas(DataGridView1.Rows(Linha).Cells("Produto").Value.ToString.Trim) & ","
						SQL += SQLDate(DataGridView1.Rows(Linha).Cells("VigenciaInicio").Value.ToString.Trim, "S", "") + ","
						SQL += SQLDate(DataGridView1.Rows(Linha).Cells("VigenciaFinal").Value.ToString.Trim, "S", "") + ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTIpi").Value.ToString.Trim) & ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("IPI").Value.ToString.Trim) + ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("cEnq").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("IndicadorApuracaoIPI").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("LeiIPI").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTPis").Value.ToString.Trim) & ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealPISAliq").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealPISValor").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealPISMonofasico").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LPresPISAliq").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LPresPISValor").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LPresPISMonofasico").Value.ToString.Trim) + ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("LeiPIS").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTCofins").Value.ToString.Trim) & ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealCOFINSAliq").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealCOFINSValor").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealCOFINSMonofasico").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LPresCOFINSAliq").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LPresCOFINSValor").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LPresCOFINSMonofasico").Value.ToString.Trim) + ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("LeiCOFINS").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("UnidPISCofins").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("NatRecPIS").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("NatRecCOFINS").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("LeiPIS0").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("LeiPIS2").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("LeiCOFINS0").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("LeiCOFINS2").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("LeiIPI0").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("LeiIPI2").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTIpi0").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTIpi2").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTPis0").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTPis2").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTCofins0").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTCofins2").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTPISSaida").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTCofinsSaida").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTPISSaida0").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTCofinsSaida0").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTPISSaida2").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTCofinsSaida2").Value.ToString.Trim) & ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealPISAliq0").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealPISAliq2").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LPresPISAliq0").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LPresPISAliq2").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealCOFINSAliq0").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealCOFINSAliq2").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LPresCOFINSAliq0").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LPresCOFINSAliq2").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealPISAliqSaida").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealPISAliqSaida0").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealPISAliqSaida2").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealCOFINSAliqSaida").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealCOFINSAliqSaida0").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealCOFINSAliqSaida2").Value.ToString.Trim) + ","
						SQL += SQLDecimal(DataGridView1.Rows(Linha).Cells("ValorIPIPauta").Value.ToString.Trim) + ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("NatRecPIS2").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("NatRecCOFINS2").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("NatRecPIS0").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("NatRecCOFINS0").Value.ToString.Trim) & ","
						'Usuário
						SQL += aspas(UsuarioLogin) & ","
						'FlagProducao 
						SQL += aspas("N") & ","
						'Tabela Lucro Presumido
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTPisLP0").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTPisLP").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTPisLP2").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTPisSaidaLP0").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTPisSaidaLP").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTPisSaidaLP2").Value.ToString.Trim) & ","

						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTCofinsLP0").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTCofinsLP").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTCofinsLP2").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTCofinsSaidaLP0").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTCofinsSaidaLP").Value.ToString.Trim) & ","
						SQL += aspas(DataGridView1.Rows(Linha).Cells("CSTCofinsSaidaLP2").Value.ToString.Trim) & ","

						'Data De Alteração
						SQL += "Getdate())"
					Else

						OperacaoCRUD = "A"
						SQL = "update EFDMatrizProdutosFederal set "
						SQL += "VigenciaInicio = " + SQLDate(DataGridView1.Rows(Linha).Cells("VigenciaInicio").Value.ToString.Trim, "S", "") + ","
						SQL += "VigenciaFinal = " + SQLDate(DataGridView1.Rows(Linha).Cells("VigenciaFinal").Value.ToString.Trim, "S", "") + ","
						SQL += "CSTIpi = " & aspas(DataGridView1.Rows(Linha).Cells("CSTIpi").Value.ToString.Trim) & ","
						SQL += "IPI = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("IPI").Value.ToString.Trim) + ","
						SQL += "cEnq = " & aspas(DataGridView1.Rows(Linha).Cells("cEnq").Value.ToString.Trim) & ","

						SQL += "IndicadorApuracaoIPI = " & aspas(DataGridView1.Rows(Linha).Cells("IndicadorApuracaoIPI").Value.ToString.Trim) & ","
						SQL += "LeiIPI = " & aspas(DataGridView1.Rows(Linha).Cells("LeiIPI").Value.ToString.Trim) & ","
						SQL += "CSTPis = " & aspas(DataGridView1.Rows(Linha).Cells("CSTPis").Value.ToString.Trim) & ","
						SQL += "LRealPISAliq = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealPISAliq").Value.ToString.Trim) + ","
						SQL += "LRealPISValor = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealPISValor").Value.ToString.Trim) + ","
						SQL += "LRealPISMonofasico = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealPISMonofasico").Value.ToString.Trim) + ","
						SQL += "LPresPISAliq = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LPresPISAliq").Value.ToString.Trim) + ","
						SQL += "LPresPISValor = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LPresPISValor").Value.ToString.Trim) + ","
						SQL += "LPresPISMonofasico = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LPresPISMonofasico").Value.ToString.Trim) + ","
						SQL += "LeiPIS = " & aspas(DataGridView1.Rows(Linha).Cells("LeiPIS").Value.ToString.Trim) & ","
						SQL += "CSTCofins = " & aspas(DataGridView1.Rows(Linha).Cells("CSTCofins").Value.ToString.Trim) & ","

						SQL += "LRealCOFINSAliq = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealCOFINSAliq").Value.ToString.Trim) + ","
						SQL += "LRealCOFINSValor = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealCOFINSValor").Value.ToString.Trim) + ","
						SQL += "LRealCOFINSMonofasico = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealCOFINSMonofasico").Value.ToString.Trim) + ","
						SQL += "LPresCOFINSAliq = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LPresCOFINSAliq").Value.ToString.Trim) + ","
						SQL += "LPresCOFINSValor = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LPresCOFINSValor").Value.ToString.Trim) + ","
						SQL += "LPresCOFINSMonofasico = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LPresCOFINSMonofasico").Value.ToString.Trim) + ","
						SQL += "LeiCOFINS = " & aspas(DataGridView1.Rows(Linha).Cells("LeiCOFINS").Value.ToString.Trim) & ","
						SQL += "UnidPISCofins = " & aspas(DataGridView1.Rows(Linha).Cells("UnidPISCofins").Value.ToString.Trim) & ","
						SQL += "NatRecPIS = " & aspas(DataGridView1.Rows(Linha).Cells("NatRecPIS").Value.ToString.Trim) & ","
						SQL += "NatRecCOFINS = " & aspas(DataGridView1.Rows(Linha).Cells("NatRecCOFINS").Value.ToString.Trim) & ","
						SQL += "LeiPIS0 = " & aspas(DataGridView1.Rows(Linha).Cells("LeiPIS0").Value.ToString.Trim) & ","

						SQL += "LeiPIS2 = " & aspas(DataGridView1.Rows(Linha).Cells("LeiPIS2").Value.ToString.Trim) & ","
						SQL += "LeiCOFINS0 = " & aspas(DataGridView1.Rows(Linha).Cells("LeiCOFINS0").Value.ToString.Trim) & ","
						SQL += "LeiCOFINS2 = " & aspas(DataGridView1.Rows(Linha).Cells("LeiCOFINS2").Value.ToString.Trim) & ","
						SQL += "LeiIPI0 = " & aspas(DataGridView1.Rows(Linha).Cells("LeiIPI0").Value.ToString.Trim) & ","
						SQL += "LeiIPI2 = " & aspas(DataGridView1.Rows(Linha).Cells("LeiIPI2").Value.ToString.Trim) & ","
						SQL += "CSTIpi0 = " & aspas(DataGridView1.Rows(Linha).Cells("CSTIpi0").Value.ToString.Trim) & ","
						SQL += "CSTIpi2 = " & aspas(DataGridView1.Rows(Linha).Cells("CSTIpi2").Value.ToString.Trim) & ","
						SQL += "CSTPis0 = " & aspas(DataGridView1.Rows(Linha).Cells("CSTPis0").Value.ToString.Trim) & ","
						SQL += "CSTPis2 = " & aspas(DataGridView1.Rows(Linha).Cells("CSTPis2").Value.ToString.Trim) & ","
						SQL += "CSTCofins0 = " & aspas(DataGridView1.Rows(Linha).Cells("CSTCofins0").Value.ToString.Trim) & ","
						SQL += "CSTCofins2 = " & aspas(DataGridView1.Rows(Linha).Cells("CSTCofins2").Value.ToString.Trim) & ","
						SQL += "CSTPisSaida = " & aspas(DataGridView1.Rows(Linha).Cells("CSTPISSaida").Value.ToString.Trim) & ","
						SQL += "CSTCofinsSaida = " & aspas(DataGridView1.Rows(Linha).Cells("CSTCofinsSaida").Value.ToString.Trim) & ","
						SQL += "CSTPisSaida0 = " & aspas(DataGridView1.Rows(Linha).Cells("CSTPISSaida0").Value.ToString.Trim) & ","

						SQL += "CSTCofinsSaida0 = " & aspas(DataGridView1.Rows(Linha).Cells("CSTCofinsSaida0").Value.ToString.Trim) & ","
						SQL += "CSTPisSaida2 = " & aspas(DataGridView1.Rows(Linha).Cells("CSTPISSaida2").Value.ToString.Trim) & ","
						SQL += "CSTCofinsSaida2 = " & aspas(DataGridView1.Rows(Linha).Cells("CSTCofinsSaida2").Value.ToString.Trim) & ","
						SQL += "LRealPISAliq0 = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealPISAliq0").Value.ToString.Trim) + ","
						SQL += "LRealPISAliq2 = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealPISAliq2").Value.ToString.Trim) + ","
						SQL += "LPresPISAliq0 = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LPresPISAliq0").Value.ToString.Trim) + ","
						SQL += "LPresPISAliq2 = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LPresPISAliq2").Value.ToString.Trim) + ","
						SQL += "LRealCOFINSAliq0 = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealCOFINSAliq0").Value.ToString.Trim) + ","
						SQL += "LRealCOFINSAliq2 = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealCOFINSAliq2").Value.ToString.Trim) + ","
						SQL += "LPresCOFINSAliq0 = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LPresCOFINSAliq0").Value.ToString.Trim) + ","
						SQL += "LPresCOFINSAliq2 = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LPresCOFINSAliq2").Value.ToString.Trim) + ","
						SQL += "LRealPISAliqSaida = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealPISAliqSaida").Value.ToString.Trim) + ","
						SQL += "LRealPISAliqSaida0 = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealPISAliqSaida0").Value.ToString.Trim) + ","

						SQL += "LRealPISAliqSaida2 = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealPISAliqSaida2").Value.ToString.Trim) + ","
						SQL += "LRealCOFINSAliqSaida = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealCOFINSAliqSaida").Value.ToString.Trim) + ","
						SQL += "LRealCOFINSAliqSaida0 = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealCOFINSAliqSaida0").Value.ToString.Trim) + ","
						SQL += "LRealCOFINSAliqSaida2 = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("LRealCOFINSAliqSaida2").Value.ToString.Trim) + ","
						SQL += "ValorIPIPauta = " + SQLDecimal(DataGridView1.Rows(Linha).Cells("ValorIPIPauta").Value.ToString.Trim) + ","
						SQL += "NatRecPIS0 = " & aspas(DataGridView1.Rows(Linha).Cells("NatRecPIS0").Value.ToString.Trim) & ","
						SQL += "NatRecCOFINS0 = " & aspas(DataGridView1.Rows(Linha).Cells("NatRecCOFINS0").Value.ToString.Trim) & ","
						SQL += "NatRecPIS2 = " & aspas(DataGridView1.Rows(Linha).Cells("NatRecPIS2").Value.ToString.Trim) & ","
						SQL += "NatRecCOFINS2 = " & aspas(DataGridView1.Rows(Linha).Cells("NatRecCOFINS2").Value.ToString.Trim) & ","
						SQL += "UsuarioAlteracao = " & aspas(UsuarioLogin) & ","
						SQL += "GerarLog = 'S'," 		   'C(1)
						SQL += "FlagProducao = 'N'," 	   'C(1)

						SQL += "CSTPisLP0 = " & aspas(DataGridView1.Rows(Linha).Cells("CSTPisLP0").Value.ToString.Trim) & ","
						SQL += "CSTPisLP = " & aspas(DataGridView1.Rows(Linha).Cells("CSTPisLP").Value.ToString.Trim) & ","
						SQL += "CSTPisLP2 = " & aspas(DataGridView1.Rows(Linha).Cells("CSTPisLP2").Value.ToString.Trim) & ","
						SQL += "CSTPisSaidaLP0 = " & aspas(DataGridView1.Rows(Linha).Cells("CSTPisSaidaLP0").Value.ToString.Trim) & ","
						SQL += "CSTPisSaidaLP = " & aspas(DataGridView1.Rows(Linha).Cells("CSTPisSaidaLP").Value.ToString.Trim) & ","
						SQL += "CSTPisSaidaLP2 = " & aspas(DataGridView1.Rows(Linha).Cells("CSTPisSaidaLP2").Value.ToString.Trim) & ","

						SQL += "CSTCofinsLP0 = " & aspas(DataGridView1.Rows(Linha).Cells("CSTCofinsLP0").Value.ToString.Trim) & ","
						SQL += "CSTCofinsLP = " & aspas(DataGridView1.Rows(Linha).Cells("CSTCofinsLP").Value.ToString.Trim) & ","
						SQL += "CSTCofinsLP2 = " & aspas(DataGridView1.Rows(Linha).Cells("CSTCofinsLP2").Value.ToString.Trim) & ","
						SQL += "CSTCofinsSaidaLP0 = " & aspas(DataGridView1.Rows(Linha).Cells("CSTCofinsSaidaLP0").Value.ToString.Trim) & ","
						SQL += "CSTCofinsSaidaLP = " & aspas(DataGridView1.Rows(Linha).Cells("CSTCofinsSaidaLP").Value.ToString.Trim) & ","
						SQL += "CSTCofinsSaidaLP2 = " & aspas(DataGridView1.Rows(Linha).Cells("CSTCofinsSaidaLP2").Value.ToString.Trim) & ","
						SQL += "DataHoraAlteracao = getdate()"

						SQL += " where Produto = " & aspas(DataGridView1.Rows(Linha).Cells("Produto").Value.ToString.Trim)
						SQL += " and VigenciaInicio = " + SQLDate(DataGridView1.Rows(Linha).Cells("VigenciaInicioPK").Value.ToString.Trim, "S", "")

					End If

					Try
						cm.CommandText = SQL
						cm.ExecuteNonQuery()

						If ProdutoForaFocoVigencia.IndexOf(CStr(aspas(DataGridView1.Rows(Linha).Cells("Produto").Value.ToString.Trim) & ",")) = -1 Then
							ProdutoForaFocoVigencia += aspas(DataGridView1.Rows(Linha).Cells("Produto").Value.ToString.Trim) & ","
						End If

						SQL = " Update LANROBEX.DBO.ImpostoSolicitacao" & vbCrLf
						SQL += " set FlagFederal = 1" & vbCrLf
						SQL += " ,DataHoraFederal = GETDATE()" & vbCrLf
						SQL += " ,UsuarioAtendimentoFederal = " & aspas(UsuarioLogin)
						SQL += " where ImpostoSolicitacao.ProdutoReferencialSPED = " & aspas(DataGridView1.Rows(Linha).Cells("Produto").Value.ToString.Trim)
						SQL += " and FlagFederal = 0 " & vbCrLf

						If ImpostoSolicitacaoAno.Trim.Length <> 0 And ImpostoSolicitacaoMes.Trim.Length <> 0 Then
							SQL += " and Ano =  " & aspas(ImpostoSolicitacaoAno) & vbCrLf
							SQL += " and Mes =  " & aspas(ImpostoSolicitacaoMes) & vbCrLf

						End If


						cm.CommandText = SQL
						cm.ExecuteNonQuery()

					Catch ex As Exception
						Throw New Exception("Erro No Banco de Dados: " + ex.Message + " - SQL: " + SQL)
					End Try

				End If

			Next

			If ProdutoForaFocoVigencia.Trim.Length <> 0 Then
				ProdutoForaFocoVigencia = Mid(ProdutoForaFocoVigencia, 1, ProdutoForaFocoVigencia.Trim.Length - 1)

				SQL = "update EFDMatrizProdutosFederal set "
				SQL += "DataHoraAlteracao = getdate(),"
				SQL += "UsuarioAlteracao = " & aspas(UsuarioLogin) & ","
				SQL += "FlagProducao = 'N',"
				SQL += "GerarLog = 'N'"

				SQL += " where Produto IN (" + ProdutoForaFocoVigencia + ")"

				Try
					cm.CommandText = SQL
					cm.ExecuteNonQuery()

				Catch ex As Exception
					Throw New Exception("Erro No Banco de Dados: " + ex.Message + " - SQL: " + SQL)
				End Try
			End If

			tr.Commit()
			SalvarFederal = True

		Catch ex As Exception
			If tr IsNot Nothing AndAlso tr.Connection IsNot Nothing Then tr.Rollback()
			MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
			Exit Function

		Finally

			If cn.State = ConnectionState.Open Then cn.Close()

		End Try

	End Function

End Class
