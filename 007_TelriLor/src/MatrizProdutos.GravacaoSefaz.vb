Imports System.Data.OleDb
Partial Public Class MatrizProdutos

#Region "Sefaz"
    Public Function SalvarSefaz(ByRef DataGridView1 As DataGridView, ByVal UF As String, ByVal UsuarioLogin As String, _
                                ByRef chkInter As CheckBox, ByRef chkIndustria As CheckBox, ByRef chkAtacado As CheckBox, ByRef chkVarejo As CheckBox, _
                                ByRef chkIndustriaInter As CheckBox, ByRef chkVarejoInter As CheckBox, ByRef chkAtacadoInter As CheckBox) As Boolean

        Dim TerminoSQL As String
        Dim command As OleDbCommand
        Dim connection As OleDbConnection
        Dim UFs As List(Of String)
        Dim Produtos As String
        Dim tr As OleDbTransaction = Nothing

        SalvarSefaz = False
        connection = New OleDbConnection
        command = New OleDbCommand
        Dim SQL As String = ""

        connection.ConnectionString = _ConnectionStringDB
        command.Connection = connection

        Produtos = ""
        TerminoSQL = ""
        UFs = New List(Of String)

        Try
            If connection.State = ConnectionState.Closed Then
                connection.Open()
            End If
            tr = connection.BeginTransaction()
            command.Transaction = tr

            Dim SegmentoSplit As String = ""
            For I As Integer = 0 To DataGridView1.Rows.Count - 1
                DataGridView1.FirstDisplayedScrollingRowIndex = I
                Application.DoEvents()
                TerminoSQL = ""
                command.Parameters.Clear()

                If (DataGridView1.Rows(I).Cells("Produto").Value.ToString.Trim.Length <> 0) And _
                    (DataGridView1.Rows(I).Cells("FlagSalvar").Value.ToString.Trim = "S") Then

                    If Not SelectSefaz(DataGridView1.Rows(I).Cells("Produto").Value.ToString.Trim, _
                                       UF.Trim, DataGridView1.Rows(I).Cells("VigenciaInicioPK").Value.ToString.Trim) Then

                        TerminoSQL = "I"

                        SQL = "INSERT EFDMatrizProdutosSefaz ("
                        SQL += " Produto,"
                        SQL += " UF,"
                        SQL += " VigenciaInicio,"
                        SQL += " VigenciaFinal,"
                        SQL += " OBS,"
                        If DataGridView1.Columns.Contains("Segmento") Then
                            SQL += " IDSegmento,"
                        End If
                        SQL += " CreditoOutorgado,"
                        SQL += " ArtigoCreditoOutorgado,"
                        SQL += " ICMSAliqEfetiva,"
                        SQL += " flagFEEF,"
                        SQL += " FlagProducao,"
                        SQL += " CEST,"
                        If chkInter.Checked Then
                            SQL += " ICMSAliqConfaz,"
                            SQL += " IVAConfaz,"
                            SQL += " LeiICMSConfaz,"
                            SQL += " ICMSReducOpeInterEst,"
                            SQL += " ICMSAliqOpeInterEst,"
                            SQL += " LeiICMSOpeInterEst,"
                            SQL += " IVAAjustadoConfaz,"
                            SQL += " ICMSReducOpeInterAliq1,"
                            SQL += " ICMSReducOpeInterReduc1,"
                            SQL += " ICMSReducOpeInterAliq2,"
                            SQL += " ICMSReducOpeInterReduc2,"
                            SQL += " ICMSReducOpeInterAliq3,"
                            SQL += " ICMSReducOpeInterReduc3,"
                            SQL += " ICMSReducOpeInterAliq4,"
                            SQL += " ICMSReducOpeInterReduc4,"
                            SQL += " ICMSReducOpeInterAliq5,"
                            SQL += " ICMSReducOpeInterReduc5,"
                            SQL += " ICMSReducOpeInterAliq6,"
                            SQL += " ICMSReducOpeInterReduc6,"
                        End If
                        If chkIndustria.Checked Or chkIndustriaInter.Checked Then
                            SQL += " CSTBenefEspSaida0InterEst,"
                            SQL += " SaidaICMSAliqFCP0InterEst,"
                            SQL += " SaidaICMSAliqReducaoBenefEsp0InterEst,"
                            SQL += " AliqBenefEspSaida0InterEst,"
                            SQL += " SaidaLeiICMSFCP0InterEst,"
                            SQL += " SaidaLeiICMS0InterEst,"
                            SQL += " LeiBenefEspSaida0InterEst,"
                            SQL += " CargaLiquidaIndInterEst,"
                            SQL += " ICMSValorPautaOpeIntInterEst,"
                            SQL += " ArtigoInterEst,"
                            SQL += " CSTIndInterEst,"
                            SQL += " CSTBenefEspEntradaIndInterEst,"
                            SQL += " ICMSAliqOpeIntFCPInterEst,"
                            SQL += " ICMSReducBenefEspEntradaIndInterEst,"
                            SQL += " AliqBenefEspEntradaIndInterEst,"
                            SQL += " LeiICMSOpetIntFCPInterEst,"
                            SQL += " LeiICMSOpetIntInterEst,"
                            SQL += " LeiBenefEspEntradaIndInterEst,"
                            SQL += " ICMSReducOpeInterIndAliq1InterEst,"
                            SQL += " ICMSReducOpeInterIndReduc1InterEst,"
                            SQL += " ICMSReducOpeInterIndAliq2InterEst,"
                            SQL += " ICMSReducOpeInterIndReduc2InterEst,"
                            SQL += " ICMSReducOpeInterIndAliq3InterEst,"
                            SQL += " ICMSReducOpeInterIndReduc3InterEst,"
                            SQL += " ICMSReducOpeInterIndAliq4InterEst,"
                            SQL += " ICMSReducOpeInterIndReduc4InterEst,"
                            SQL += " ICMSReducOpeInterIndAliq5InterEst,"
                            SQL += " ICMSReducOpeInterIndReduc5InterEst,"
                            SQL += " ICMSReducOpeInterIndAliq6InterEst,"
                            SQL += " ICMSReducOpeInterIndReduc6InterEst,"
                            SQL += " ICMSAliqOpeInt,"
                            SQL += " CargaMediaInd,"
                            SQL += " CargaLiquidaInd,"
                            SQL += " IVAReduzidoOpeInt,"
                            SQL += " IVAReduzidoAjustado,"
                            SQL += " IVAReduzidoImp,"
                            SQL += " IVAAjustado7,"
                            SQL += " IVAReduzidoAjustado7,"
                            SQL += " SaidaICMSAliqConsFinalReducao0,"
                            SQL += " CSTInd,"
                            SQL += " ICMSAliqOpeIntFCP,"
                            SQL += " ICMSReducOpeInt,"
                            SQL += " ICMSAliqFinalOpeInt,"
                            SQL += " IVAOpeInt,"
                            SQL += " ICMSValorPautaOpeInt,"
                            SQL += " LeiICMSOpetInt,"
                            SQL += " IVAAjustado,"
                            SQL += " IVAAjustadoImp,"
                            SQL += " SaidaICMSAliqFCP0,"
                            SQL += " SaidaICMSAliq0,"
                            SQL += " SaidaLeiICMSFCP0,"
                            SQL += " SaidaICMSAliqReducao0,"
                            SQL += " SaidaICMSAliqECF0,"
                            SQL += " SaidaCST0,"
                            SQL += " SaidaLeiICMS0,"
                            SQL += " Artigo,"
                            SQL += " LeiICMSOpetIntFCP,"
                            SQL += " CSTBenefEspEntradaInd,"
                            SQL += " AliqBenefEspEntradaInd,"
                            SQL += " LeiBenefEspEntradaInd,"
                            SQL += " CSTBenefEspSaida0,"
                            SQL += " AliqBenefEspSaida0,"
                            SQL += " LeiBenefEspSaida0,"
                            SQL += " SaidaCSTECF0,"
                            SQL += " SaidaICMSAliqReducaoBenefEsp0,"
                            SQL += " ICMSReducBenefEspEntradaInd,"
                            SQL += " SaidaCST0InterEst,"
                            SQL += " SaidaCST0InterEst_cBenef,"
                            SQL += " CSTBenefEspSaida0InterEst_cBenef,"
                            SQL += " SaidaCST0_cBenef,"
                            SQL += " CSTBenefEspSaida0_cBenef,"
                            SQL += " SaidaCSTECF0_cBenef,"

                        End If
                        If chkAtacado.Checked Or chkAtacadoInter.Checked Then
                            SQL += " SaidaCST2InterEst,"
                            SQL += " CSTBenefEspSaida2InterEst,"
                            SQL += " SaidaICMSAliqFCP2InterEst,"
                            SQL += " SaidaICMSAliqReducaoBenefEsp2InterEst,"
                            SQL += " AliqBenefEspSaida2InterEst,"
                            SQL += " SaidaLeiICMSFCP2InterEst,"
                            SQL += " SaidaLeiICMS2InterEst,"
                            SQL += " LeiBenefEspSaida2InterEst,"
                            SQL += " CargaLiquidaAtcInterEst,"
                            SQL += " ICMSValorPautaOpeIntAtcInterEst,"
                            SQL += " ArtigoAtcInterEst,"
                            SQL += " CSTAtcInterEst,"

                            SQL += " SaidaICMSAliqConsFinalReducao2,"
                            SQL += " CSTBenefEspEntradaAtcInterEst,"
                            SQL += " ICMSAliqOpeIntFCPAtcInterEst,"
                            SQL += " ICMSReducBenefEspEntradaAtcInterEst,"
                            SQL += " AliqBenefEspEntradaAtcInterEst,"
                            SQL += " LeiICMSOpetIntFCPAtcInterEst,"
                            SQL += " LeiICMSOpetIntAtcInterEst,"
                            SQL += " LeiBenefEspEntradaAtcInterEst,"
                            SQL += " ICMSReducOpeInterAtcAliq1InterEst,"
                            SQL += " ICMSReducOpeInterAtcReduc1InterEst,"
                            SQL += " ICMSReducOpeInterAtcAliq2InterEst,"
                            SQL += " ICMSReducOpeInterAtcReduc2InterEst,"
                            SQL += " ICMSReducOpeInterAtcAliq3InterEst,"
                            SQL += " ICMSReducOpeInterAtcReduc3InterEst,"
                            SQL += " ICMSReducOpeInterAtcAliq4InterEst,"
                            SQL += " ICMSReducOpeInterAtcReduc4InterEst,"
                            SQL += " ICMSReducOpeInterAtcAliq5InterEst,"
                            SQL += " ICMSReducOpeInterAtcReduc5InterEst,"
                            SQL += " ICMSReducOpeInterAtcAliq6InterEst,"
                            SQL += " ICMSReducOpeInterAtcReduc6InterEst,"

                            SQL += " CargaMediaAtc,"
                            SQL += " CargaLiquidaAtc,"
                            SQL += " IVAReduzidoAtc,"
                            SQL += " IVAReduzidoAjustadoAtc,"
                            SQL += " IVAReduzidoImpAtc,"
                            SQL += " IVAAjustadoAtc7,"
                            SQL += " IVAReduzidoAjustadoAtc7,"
                            SQL += " CST,"
                            SQL += " CSTAtc,"
                            SQL += " ICMSAliqOpeIntAtc,"
                            SQL += " ICMSAliqOpeIntFCPAtc,"
                            SQL += " ICMSReducOpeIntAtc,"
                            SQL += " ICMSAliqFinalOpeIntAtc,"
                            SQL += " IVAOpeIntAtc,"
                            SQL += " ICMSValorPautaOpeIntAtc,"
                            SQL += " LeiICMSOpetIntAtc,"
                            SQL += " IVAAjustadoAtc,"
                            SQL += " IVAAjustadoImpAtc,"
                            SQL += " SaidaICMSAliq2,"
                            SQL += " SaidaICMSAliqFCP2,"
                            SQL += " SaidaICMSAliqReducao2,"
                            SQL += " SaidaICMSAliqECF2,"
                            SQL += " SaidaLeiICMSFCP2,"
                            SQL += " SaidaCST2,"
                            SQL += " SaidaLeiICMS2,"
                            SQL += " ArtigoAtc,"
                            SQL += " LeiICMSOpetIntFCPAtc,"
                            SQL += " CSTBenefEspEntradaAtc,"
                            SQL += " AliqBenefEspEntradaAtc,"
                            SQL += " LeiBenefEspEntradaAtc,"
                            SQL += " CSTBenefEspSaida2,"
                            SQL += " AliqBenefEspSaida2,"
                            SQL += " LeiBenefEspSaida2,"
                            SQL += " SaidaCSTECF2,"
                            SQL += " SaidaICMSAliqReducaoBenefEsp2,"
                            SQL += " ICMSReducBenefEspEntradaAtc,"
                            SQL += " SaidaCST2InterEst_cBenef,"
                            SQL += " CSTBenefEspSaida2InterEst_cBenef,"
                            SQL += " SaidaCST2_cBenef,"
                            SQL += " CSTBenefEspSaida2_cBenef,"
                            SQL += " SaidaCSTECF2_cBenef,"

                        End If
                        If chkVarejo.Checked Or chkVarejoInter.Checked Then
                            SQL += " SaidaICMSAliqFCPInterEst,"
                            SQL += " SaidaICMSAliqReducaoBenefEspInterEst,"
                            SQL += " SaidaLeiICMSFCPInterEst,"
                            SQL += " SaidaLeiICMSInterEst,"
                            SQL += " CargaLiquidaVarInterEst,"
                            SQL += " ICMSValorPautaOpeIntVarInterEst,"
                            SQL += " ArtigoVarInterEst,"
                            SQL += " CSTVarrInterEst,"
                            SQL += " CSTBenefEspEntradaVarInterEst,"
                            SQL += " ICMSAliqOpeIntFCPVarInterEst,"
                            SQL += " ICMSReducBenefEspEntradaVarInterEst,"
                            SQL += " AliqBenefEspEntradaVarInterEst,"
                            SQL += " LeiICMSOpetIntFCPVarInterEst,"
                            SQL += " LeiICMSOpetIntVarInterEst,"
                            SQL += " LeiBenefEspEntradaVarInterEst,"
                            SQL += " SaidaCSTREInterEst,"
                            SQL += " SaidaICMSAliqECFREInterEst,"
                            SQL += " SaidaLeiICMSREInterEst,"
                            SQL += " ICMSReducOpeInterVarAliq1InterEst,"
                            SQL += " ICMSReducOpeInterVarReduc1InterEst,"
                            SQL += " ICMSReducOpeInterVarAliq2InterEst,"
                            SQL += " ICMSReducOpeInterVarReduc2InterEst,"
                            SQL += " ICMSReducOpeInterVarAliq3InterEst,"
                            SQL += " ICMSReducOpeInterVarReduc3InterEst,"
                            SQL += " ICMSReducOpeInterVarAliq4InterEst,"
                            SQL += " ICMSReducOpeInterVarReduc4InterEst,"
                            SQL += " ICMSReducOpeInterVarAliq5InterEst,"
                            SQL += " ICMSReducOpeInterVarReduc5InterEst,"
                            SQL += " ICMSReducOpeInterVarAliq6InterEst,"
                            SQL += " ICMSReducOpeInterVarReduc6InterEst,"
                            SQL += " CargaMediaVar,"
                            SQL += " CargaLiquidaVar,"
                            SQL += " IVAReduzidoVar,"
                            SQL += " IVAReduzidoAjustadoVar,"
                            SQL += " IVAReduzidoImpVar,"
                            SQL += " IVAAjustadoVar7,"
                            SQL += " IVAReduzidoAjustadoVar7,"
                            SQL += " SaidaICMSAliqConsFinalReducao,"
                            SQL += " CSTVar,"
                            SQL += " ICMSAliqOpeIntVar,"
                            SQL += " ICMSAliqOpeIntFCPVar,"
                            SQL += " ICMSReducOpeIntVar,"
                            SQL += " ICMSAliqFinalOpeIntVar,"
                            SQL += " IVAOpeIntVar,"
                            SQL += " ICMSValorPautaOpeIntVar,"
                            SQL += " LeiICMSOpetIntVar,"
                            SQL += " IVAAjustadoVar,"
                            SQL += " IVAAjustadoImpVar,"
                            SQL += " SaidaICMSAliq,"
                            SQL += " SaidaICMSAliqFCP,"
                            SQL += " SaidaICMSAliqReducao,"
                            SQL += " SaidaICMSAliqECF,"
                            SQL += " SaidaLeiICMSFCP,"
                            SQL += " SaidaLeiICMS,"
                            SQL += " SaidaCST,"
                            SQL += " SaidaCSTECF,"
                            SQL += " SaidaICMSAliqECFRE,"
                            SQL += " SaidaLeiICMSRE,"
                            SQL += " SaidaCSTRE,"
                            SQL += " ArtigoVar,"
                            SQL += " LeiICMSOpetIntFCPVar,"
                            SQL += " CSTBenefEspSaida,"
                            SQL += " AliqBenefEspSaida,"
                            SQL += " LeiBenefEspSaida,"
                            SQL += " SaidaCSTInterEst,"
                            SQL += " CSTBenefEspSaidaInterEst,"
                            SQL += " SaidaICMSAliqReducaoBenefEsp,"
                            SQL += " CSTBenefEspEntradaVar,"
                            SQL += " ICMSReducBenefEspEntradaVar,"
                            SQL += " AliqBenefEspEntradaVar,"
                            SQL += " LeiBenefEspEntradaVar,"
                            SQL += " LeiBenefEspSaidaInterEst,"
                            SQL += " SaidaCSTInterEst_cBenef,"
                            SQL += " CSTBenefEspSaidaInterEst_cBenef,"
                            SQL += " SaidaCST_cBenef,"
                            SQL += " CSTBenefEspSaida_cBenef,"
                            SQL += " SaidaCSTECF_cBenef,"
                        End If
                        SQL += "DataHoraAlteracao"
                        SQL += ") values ("
                        SQL += aspas(DataGridView1.Rows(I).Cells("Produto").Value.ToString.Trim) + ","
                        SQL += aspas(UF.Trim) + ","
                        SQL += SQLDate(DataGridView1.Rows(I).Cells("VigenciaInicio").Value.ToString.Trim, "S", "") + ","
                        SQL += SQLDate(DataGridView1.Rows(I).Cells("VigenciaFinal").Value.ToString.Trim, "S", "") + ","
                        SQL += aspas(DataGridView1.Rows(I).Cells("OBS").Value.ToString.Trim) + ","
                        If DataGridView1.Columns.Contains("Segmento") Then
                            If DataGridView1.Rows(I).Cells("Segmento").Value Is Nothing Then
                                SegmentoSplit = ""
                            Else
                                If DataGridView1.Rows(I).Cells("Segmento").Value.ToString.Split(New Char() {"-"c}).Length > 1 Then
                                    SegmentoSplit = DataGridView1.Rows(I).Cells("Segmento").Value.ToString.Split(New Char() {"-"c})(1).Trim
                                Else
                                    SegmentoSplit = DataGridView1.Rows(I).Cells("Segmento").Value.ToString()
                                End If
                            End If
                            SQL += "?,"
                            command.Parameters.AddWithValue("@IDSegmento", If(String.IsNullOrEmpty(SegmentoSplit), CObj(DBNull.Value), CObj(SegmentoSplit)))

                        End If
                        SQL += SQLDecimal(DataGridView1.Rows(I).Cells("CreditoOutorgado").Value.ToString.Trim) + ","
                        SQL += aspas(DataGridView1.Rows(I).Cells("ArtigoCreditoOutorgado").Value.ToString.Trim) + ","
                        SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqEfetiva").Value.ToString.Trim) + ","
                        SQL += aspas(DataGridView1.Rows(I).Cells("flagFEEF").Value.ToString.Trim) + ","
                        SQL += aspas(DataGridView1.Rows(I).Cells("FlagProducao").Value.ToString.Trim) + ","
                        SQL += aspas(DataGridView1.Rows(I).Cells("CEST").Value.ToString.Trim) + ","

                        If chkInter.Checked Then
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqConfaz").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAConfaz").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiICMSConfaz").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqOpeInterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiICMSOpeInterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAAjustadoConfaz").Value.ToString.Trim) + ","

                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAliq1").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterReduc1").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAliq2").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterReduc2").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAliq3").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterReduc3").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAliq4").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterReduc4").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAliq5").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterReduc5").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAliq6").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterReduc6").Value.ToString.Trim) + ","
                        End If

                        If chkIndustria.Checked Or chkIndustriaInter.Checked Then

                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaida0InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqFCP0InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqReducaoBenefEsp0InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("AliqBenefEspSaida0InterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMSFCP0InterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMS0InterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiBenefEspSaida0InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("CargaLiquidaIndInterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSValorPautaOpeIntInterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ArtigoInterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTIndInterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTBenefEspEntradaIndInterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqOpeIntFCPInterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducBenefEspEntradaIndInterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("AliqBenefEspEntradaIndInterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetIntFCPInterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetIntInterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiBenefEspEntradaIndInterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndAliq1InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndReduc1InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndAliq2InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndReduc2InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndAliq3InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndReduc3InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndAliq4InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndReduc4InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndAliq5InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndReduc5InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndAliq6InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndReduc6InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqOpeInt").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("CargaMediaInd").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("CargaLiquidaInd").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoOpeInt").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoAjustado").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoImp").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAAjustado7").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoAjustado7").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqConsFinalReducao0").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTInd").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqOpeIntFCP").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInt").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqFinalOpeInt").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAOpeInt").Value.ToString.Trim) + ","

                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSValorPautaOpeInt").Value.ToString.Trim) + ","

                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetInt").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAAjustado").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAAjustadoImp").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqFCP0").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliq0").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMSFCP0").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqReducao0").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqECF0").Value.ToString.Trim) + ","


                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaCST0").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMS0").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("Artigo").Value.ToString.Trim) + ","


                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetIntFCP").Value.ToString.Trim) + ","


                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTBenefEspEntradaInd").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("AliqBenefEspEntradaInd").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiBenefEspEntradaInd").Value.ToString.Trim) + ","

                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaida0").Value.ToString.Trim) + ","

                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("AliqBenefEspSaida0").Value.ToString.Trim) + ","

                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiBenefEspSaida0").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaCSTECF0").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqReducaoBenefEsp0").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducBenefEspEntradaInd").Value.ToString.Trim) + ","

                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaCST0InterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaCST0InterEst_cBenef").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaida0InterEst_cBenef").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaCST0_cBenef").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaida0_cBenef").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaCSTECF0_cBenef").Value.ToString.Trim) + ","
                        End If
                        If chkAtacado.Checked Or chkAtacadoInter.Checked Then
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaCST2InterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaida2InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqFCP2InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqReducaoBenefEsp2InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("AliqBenefEspSaida2InterEst").Value.ToString.Trim) + ","

                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMSFCP2InterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMS2InterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiBenefEspSaida2InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("CargaLiquidaAtcInterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSValorPautaOpeIntAtcInterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ArtigoAtcInterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTAtcInterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqConsFinalReducao2").Value.ToString.Trim) + ","

                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTBenefEspEntradaAtcInterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqOpeIntFCPAtcInterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducBenefEspEntradaAtcInterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("AliqBenefEspEntradaAtcInterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetIntFCPAtcInterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetIntAtcInterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiBenefEspEntradaAtcInterEst").Value.ToString.Trim) + ","

                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcAliq1InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcReduc1InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcAliq2InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcReduc2InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcAliq3InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcReduc3InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcAliq4InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcReduc4InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcAliq5InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcReduc5InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcAliq6InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcReduc6InterEst").Value.ToString.Trim) + ","


                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("CargaMediaAtc").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("CargaLiquidaAtc").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoAtc").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoAjustadoAtc").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoImpAtc").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAAjustadoAtc7").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoAjustadoAtc7").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTAtc").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTAtc").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqOpeIntAtc").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqOpeIntFCPAtc").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeIntAtc").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqFinalOpeIntAtc").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAOpeIntAtc").Value.ToString.Trim) + ","

                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSValorPautaOpeIntAtc").Value.ToString.Trim) + ","

                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetIntAtc").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAAjustadoAtc").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAAjustadoImpAtc").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliq2").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqFCP2").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqReducao2").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqECF2").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMSFCP2").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaCST2").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMS2").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ArtigoAtc").Value.ToString.Trim) + ","


                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetIntFCPAtc").Value.ToString.Trim) + ","

                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTBenefEspEntradaAtc").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("AliqBenefEspEntradaAtc").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiBenefEspEntradaAtc").Value.ToString.Trim) + ","

                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaida2").Value.ToString.Trim) + ","

                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("AliqBenefEspSaida2").Value.ToString.Trim) + ","

                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiBenefEspSaida2").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaCSTECF2").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqReducaoBenefEsp2").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducBenefEspEntradaAtc").Value.ToString.Trim) + ","

                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaCST2InterEst_cBenef").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaida2InterEst_cBenef").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaCST2_cBenef").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaida2_cBenef").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaCSTECF2_cBenef").Value.ToString.Trim) + ","

                        End If
                        If chkVarejo.Checked Or chkVarejoInter.Checked Then
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqFCPInterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqReducaoBenefEspInterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMSFCPInterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMSInterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("CargaLiquidaVarInterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSValorPautaOpeIntVarInterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ArtigoVarInterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTVarrInterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTBenefEspEntradaVarInterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqOpeIntFCPVarInterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducBenefEspEntradaVarInterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("AliqBenefEspEntradaVarInterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetIntFCPVarInterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetIntVarInterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiBenefEspEntradaVarInterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaCSTREInterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqECFREInterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMSREInterEst").Value.ToString.Trim) + ","

                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarAliq1InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarReduc1InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarAliq2InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarReduc2InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarAliq3InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarReduc3InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarAliq4InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarReduc4InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarAliq5InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarReduc5InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarAliq6InterEst").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarReduc6InterEst").Value.ToString.Trim) + ","

                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("CargaMediaVar").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("CargaLiquidaVar").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoVar").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoAjustadoVar").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoImpVar").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAAjustadoVar7").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoAjustadoVar7").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqConsFinalReducao").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTVar").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqOpeIntVar").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqOpeIntFCPVar").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeIntVar").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqFinalOpeIntVar").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAOpeIntVar").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSValorPautaOpeIntVar").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetIntVar").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAAjustadoVar").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("IVAAjustadoImpVar").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliq").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqFCP").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqReducao").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqECF").Value.ToString.Trim) + ","

                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMSFCP").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMS").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaCST").Value.ToString.Trim) + ","

                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaCSTECF").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqECFRE").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMSRE").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaCSTRE").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ArtigoVar").Value.ToString.Trim) + ","


                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetIntFCPVar").Value.ToString.Trim) + ","

                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaida").Value.ToString.Trim) + ","

                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("AliqBenefEspSaida").Value.ToString.Trim) + ","

                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiBenefEspSaida").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaCSTInterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaidaInterEst").Value.ToString.Trim) + ","

                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqReducaoBenefEsp").Value.ToString.Trim) + ","

                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTBenefEspEntradaVar").Value.ToString.Trim) + ","

                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducBenefEspEntradaVar").Value.ToString.Trim) + ","
                            SQL += SQLDecimal(DataGridView1.Rows(I).Cells("AliqBenefEspEntradaVar").Value.ToString.Trim) + ","

                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiBenefEspEntradaVar").Value.ToString.Trim) + ","


                            SQL += aspas(DataGridView1.Rows(I).Cells("LeiBenefEspSaidaInterEst").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaCSTInterEst_cBenef").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaidaInterEst_cBenef").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaCST_cBenef").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaida_cBenef").Value.ToString.Trim) + ","
                            SQL += aspas(DataGridView1.Rows(I).Cells("SaidaCSTECF_cBenef").Value.ToString.Trim) + ","
                        End If
                        SQL += "Getdate() )"

                        If Not UFs.Contains(UF) Then
                            UFs.Add(UF)
                        End If
                    Else
                        TerminoSQL = "A"
                        SQL = "update EFDMatrizProdutosSefaz set "
                        SQL += "VigenciaInicio = " + SQLDate(DataGridView1.Rows(I).Cells("VigenciaInicio").Value.ToString.Trim, "S", "") + ","
                        SQL += "VigenciaFinal = " + SQLDate(DataGridView1.Rows(I).Cells("VigenciaFinal").Value.ToString.Trim, "S", "") + ","
                        SQL += "OBS = " + aspas(DataGridView1.Rows(I).Cells("OBS").Value.ToString.Trim) + ","
                        If DataGridView1.Columns.Contains("Segmento") Then
                            If DataGridView1.Rows(I).Cells("Segmento").Value Is Nothing Then
                                SegmentoSplit = ""
                            Else
                                If DataGridView1.Rows(I).Cells("Segmento").Value.ToString.Split(New Char() {"-"c}).Length > 1 Then
                                    SegmentoSplit = DataGridView1.Rows(I).Cells("Segmento").Value.ToString.Split(New Char() {"-"c})(1).Trim
                                Else
                                    SegmentoSplit = DataGridView1.Rows(I).Cells("Segmento").Value.ToString()
                                End If
                            End If
                            SQL += "IDSegmento = ?,"
                            command.Parameters.AddWithValue("@IDSegmento", If(String.IsNullOrEmpty(SegmentoSplit), CObj(DBNull.Value), CObj(SegmentoSplit)))
                        End If
                        SQL += "ICMSAliqEfetiva = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqEfetiva").Value.ToString.Trim) + ","
                        SQL += "flagFEEF = " + aspas(DataGridView1.Rows(I).Cells("flagFEEF").Value.ToString.Trim) + ","
                        SQL += "CreditoOutorgado = " + SQLDecimal(DataGridView1.Rows(I).Cells("CreditoOutorgado").Value.ToString.Trim) + ","
                        SQL += "ArtigoCreditoOutorgado = " + aspas(DataGridView1.Rows(I).Cells("ArtigoCreditoOutorgado").Value.ToString.Trim) + ","

                        SQL += "CEST = " + aspas(DataGridView1.Rows(I).Cells("CEST").Value.ToString.Trim) + ","

                        If chkInter.Checked Then
                            SQL += "ICMSAliqConfaz = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqConfaz").Value.ToString.Trim) + ","
                            SQL += "IVAConfaz = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAConfaz").Value.ToString.Trim) + ","
                            SQL += "LeiICMSConfaz = " + aspas(DataGridView1.Rows(I).Cells("LeiICMSConfaz").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSAliqOpeInterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqOpeInterEst").Value.ToString.Trim) + ","
                            SQL += "LeiICMSOpeInterEst = " + aspas(DataGridView1.Rows(I).Cells("LeiICMSOpeInterEst").Value.ToString.Trim) + ","
                            SQL += "IVAAjustadoConfaz = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAAjustadoConfaz").Value.ToString.Trim) + ","

                            SQL += "ICMSReducOpeInterAliq1 = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAliq1").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterReduc1 = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterReduc1").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterAliq2 = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAliq2").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterReduc2 = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterReduc2").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterAliq3 = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAliq3").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterReduc3 = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterReduc3").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterAliq4 = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAliq4").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterReduc4 = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterReduc4").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterAliq5 = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAliq5").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterReduc5 = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterReduc5").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterAliq6 = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAliq6").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterReduc6 = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterReduc6").Value.ToString.Trim) + ","
                        End If

                        If chkIndustria.Checked Or chkIndustriaInter.Checked Then

                            SQL += "CSTBenefEspSaida0InterEst = " + aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaida0InterEst").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliqFCP0InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqFCP0InterEst").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliqReducaoBenefEsp0InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqReducaoBenefEsp0InterEst").Value.ToString.Trim) + ","
                            SQL += "AliqBenefEspSaida0InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("AliqBenefEspSaida0InterEst").Value.ToString.Trim) + ","
                            SQL += "SaidaLeiICMSFCP0InterEst = " + aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMSFCP0InterEst").Value.ToString.Trim) + ","
                            SQL += "SaidaLeiICMS0InterEst = " + aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMS0InterEst").Value.ToString.Trim) + ","
                            SQL += "LeiBenefEspSaida0InterEst = " + aspas(DataGridView1.Rows(I).Cells("LeiBenefEspSaida0InterEst").Value.ToString.Trim) + ","
                            SQL += "CargaLiquidaIndInterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("CargaLiquidaIndInterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSValorPautaOpeIntInterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSValorPautaOpeIntInterEst").Value.ToString.Trim) + ","
                            SQL += "ArtigoInterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ArtigoInterEst").Value.ToString.Trim) + ","
                            SQL += "CSTIndInterEst = " + aspas(DataGridView1.Rows(I).Cells("CSTIndInterEst").Value.ToString.Trim) + ","
                            SQL += "CSTBenefEspEntradaIndInterEst = " + aspas(DataGridView1.Rows(I).Cells("CSTBenefEspEntradaIndInterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSAliqOpeIntFCPInterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqOpeIntFCPInterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducBenefEspEntradaIndInterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducBenefEspEntradaIndInterEst").Value.ToString.Trim) + ","
                            SQL += "AliqBenefEspEntradaIndInterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("AliqBenefEspEntradaIndInterEst").Value.ToString.Trim) + ","
                            SQL += "LeiICMSOpetIntFCPInterEst = " + aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetIntFCPInterEst").Value.ToString.Trim) + ","
                            SQL += "LeiICMSOpetIntInterEst = " + aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetIntInterEst").Value.ToString.Trim) + ","
                            SQL += "LeiBenefEspEntradaIndInterEst = " + aspas(DataGridView1.Rows(I).Cells("LeiBenefEspEntradaIndInterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterIndAliq1InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndAliq1InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterIndReduc1InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndReduc1InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterIndAliq2InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndAliq2InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterIndReduc2InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndReduc2InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterIndAliq3InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndAliq3InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterIndReduc3InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndReduc3InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterIndAliq4InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndAliq4InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterIndReduc4InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndReduc4InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterIndAliq5InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndAliq5InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterIndReduc5InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndReduc5InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterIndAliq6InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndAliq6InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterIndReduc6InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterIndReduc6InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSAliqOpeInt = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqOpeInt").Value.ToString.Trim) + ","
                            SQL += "CargaMediaInd = " + SQLDecimal(DataGridView1.Rows(I).Cells("CargaMediaInd").Value.ToString.Trim) + ","
                            SQL += "CargaLiquidaInd = " + SQLDecimal(DataGridView1.Rows(I).Cells("CargaLiquidaInd").Value.ToString.Trim) + ","
                            SQL += "IVAReduzidoOpeInt = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoOpeInt").Value.ToString.Trim) + ","
                            SQL += "IVAReduzidoAjustado = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoAjustado").Value.ToString.Trim) + ","
                            SQL += "IVAReduzidoImp = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoImp").Value.ToString.Trim) + ","
                            SQL += "IVAAjustado7 = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAAjustado7").Value.ToString.Trim) + ","
                            SQL += "IVAReduzidoAjustado7 = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoAjustado7").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliqConsFinalReducao0 = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqConsFinalReducao0").Value.ToString.Trim) + ","
                            SQL += "CSTInd = " + aspas(DataGridView1.Rows(I).Cells("CSTInd").Value.ToString.Trim) + ","
                            SQL += "ICMSAliqOpeIntFCP = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqOpeIntFCP").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInt = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInt").Value.ToString.Trim) + ","
                            SQL += "ICMSAliqFinalOpeInt = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqFinalOpeInt").Value.ToString.Trim) + ","
                            SQL += "IVAOpeInt = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAOpeInt").Value.ToString.Trim) + ","
                            SQL += "ICMSValorPautaOpeInt = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSValorPautaOpeInt").Value) + ","
                            SQL += "LeiICMSOpetInt = " + aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetInt").Value.ToString.Trim) + ","
                            SQL += "IVAAjustado = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAAjustado").Value.ToString.Trim) + ","
                            SQL += "IVAAjustadoImp = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAAjustadoImp").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliqFCP0 = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqFCP0").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliq0 = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliq0").Value.ToString.Trim) + ","
                            SQL += "SaidaLeiICMSFCP0 = " + aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMSFCP0").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliqReducao0 = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqReducao0").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliqECF0 = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqECF0").Value.ToString.Trim) + ","
                            SQL += "SaidaCST0 = " + aspas(DataGridView1.Rows(I).Cells("SaidaCST0").Value.ToString.Trim) + ","
                            SQL += "SaidaLeiICMS0 = " + aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMS0").Value.ToString.Trim) + ","
                            SQL += "Artigo = " + SQLDecimal(DataGridView1.Rows(I).Cells("Artigo").Value.ToString.Trim) + ","
                            SQL += "LeiICMSOpetIntFCP = " + aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetIntFCP").Value.ToString.Trim) + ","
                            SQL += "CSTBenefEspEntradaInd = " + aspas(DataGridView1.Rows(I).Cells("CSTBenefEspEntradaInd").Value.ToString.Trim) + ","
                            SQL += "AliqBenefEspEntradaInd = " + SQLDecimal(DataGridView1.Rows(I).Cells("AliqBenefEspEntradaInd").Value.ToString.Trim) + ","
                            SQL += "LeiBenefEspEntradaInd = " + aspas(DataGridView1.Rows(I).Cells("LeiBenefEspEntradaInd").Value.ToString.Trim) + ","
                            SQL += "CSTBenefEspSaida0 = " + aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaida0").Value.ToString.Trim) + ","
                            SQL += "AliqBenefEspSaida0 = " + SQLDecimal(DataGridView1.Rows(I).Cells("AliqBenefEspSaida0").Value.ToString.Trim) + ","
                            SQL += "LeiBenefEspSaida0 = " + aspas(DataGridView1.Rows(I).Cells("LeiBenefEspSaida0").Value.ToString.Trim) + ","
                            SQL += "SaidaCSTECF0 = " + aspas(DataGridView1.Rows(I).Cells("SaidaCSTECF0").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliqReducaoBenefEsp0 = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqReducaoBenefEsp0").Value.ToString.Trim) + ","
                            SQL += "ICMSReducBenefEspEntradaInd = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducBenefEspEntradaInd").Value.ToString.Trim) + ","
                            SQL += "SaidaCST0InterEst = " + aspas(DataGridView1.Rows(I).Cells("SaidaCST0InterEst").Value.ToString.Trim) + ","
                            SQL += "SaidaCST0InterEst_cBenef = " + aspas(DataGridView1.Rows(I).Cells("SaidaCST0InterEst_cBenef").Value.ToString.Trim) + ","
                            SQL += "CSTBenefEspSaida0InterEst_cBenef = " + aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaida0InterEst_cBenef").Value.ToString.Trim) + ","
                            SQL += "SaidaCST0_cBenef = " + aspas(DataGridView1.Rows(I).Cells("SaidaCST0_cBenef").Value.ToString.Trim) + ","
                            SQL += "CSTBenefEspSaida0_cBenef = " + aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaida0_cBenef").Value.ToString.Trim) + ","
                            SQL += "SaidaCSTECF0_cBenef = " + aspas(DataGridView1.Rows(I).Cells("SaidaCSTECF0_cBenef").Value.ToString.Trim) + ","


                        End If

                        If chkAtacado.Checked Or chkAtacadoInter.Checked Then

                            SQL += "SaidaCST2InterEst = " + aspas(DataGridView1.Rows(I).Cells("SaidaCST2InterEst").Value.ToString.Trim) + ","
                            SQL += "CSTBenefEspSaida2InterEst = " + aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaida2InterEst").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliqFCP2InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqFCP2InterEst").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliqReducaoBenefEsp2InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqReducaoBenefEsp2InterEst").Value.ToString.Trim) + ","
                            SQL += "AliqBenefEspSaida2InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("AliqBenefEspSaida2InterEst").Value.ToString.Trim) + ","
                            SQL += "SaidaLeiICMSFCP2InterEst = " + aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMSFCP2InterEst").Value.ToString.Trim) + ","
                            SQL += "SaidaLeiICMS2InterEst = " + aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMS2InterEst").Value.ToString.Trim) + ","
                            SQL += "LeiBenefEspSaida2InterEst = " + aspas(DataGridView1.Rows(I).Cells("LeiBenefEspSaida2InterEst").Value.ToString.Trim) + ","
                            SQL += "CargaLiquidaAtcInterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("CargaLiquidaAtcInterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSValorPautaOpeIntAtcInterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSValorPautaOpeIntAtcInterEst").Value.ToString.Trim) + ","
                            SQL += "ArtigoAtcInterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ArtigoAtcInterEst").Value.ToString.Trim) + ","
                            SQL += "CSTAtcInterEst = " + aspas(DataGridView1.Rows(I).Cells("CSTAtcInterEst").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliqConsFinalReducao2 = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqConsFinalReducao2").Value.ToString.Trim) + ","
                            SQL += "CSTBenefEspEntradaAtcInterEst = " + aspas(DataGridView1.Rows(I).Cells("CSTBenefEspEntradaAtcInterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSAliqOpeIntFCPAtcInterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqOpeIntFCPAtcInterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducBenefEspEntradaAtcInterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducBenefEspEntradaAtcInterEst").Value.ToString.Trim) + ","
                            SQL += "AliqBenefEspEntradaAtcInterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("AliqBenefEspEntradaAtcInterEst").Value.ToString.Trim) + ","
                            SQL += "LeiICMSOpetIntFCPAtcInterEst = " + aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetIntFCPAtcInterEst").Value.ToString.Trim) + ","
                            SQL += "LeiICMSOpetIntAtcInterEst = " + aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetIntAtcInterEst").Value.ToString.Trim) + ","
                            SQL += "LeiBenefEspEntradaAtcInterEst = " + aspas(DataGridView1.Rows(I).Cells("LeiBenefEspEntradaAtcInterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterAtcAliq1InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcAliq1InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterAtcReduc1InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcReduc1InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterAtcAliq2InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcAliq2InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterAtcReduc2InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcReduc2InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterAtcAliq3InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcAliq3InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterAtcReduc3InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcReduc3InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterAtcAliq4InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcAliq4InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterAtcReduc4InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcReduc4InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterAtcAliq5InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcAliq5InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterAtcReduc5InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcReduc5InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterAtcAliq6InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcAliq6InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterAtcReduc6InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterAtcReduc6InterEst").Value.ToString.Trim) + ","
                            SQL += "CargaMediaAtc = " + SQLDecimal(DataGridView1.Rows(I).Cells("CargaMediaAtc").Value.ToString.Trim) + ","
                            SQL += "CargaLiquidaAtc = " + SQLDecimal(DataGridView1.Rows(I).Cells("CargaLiquidaAtc").Value.ToString.Trim) + ","
                            SQL += "IVAReduzidoAtc = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoAtc").Value.ToString.Trim) + ","
                            SQL += "IVAReduzidoAjustadoAtc = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoAjustadoAtc").Value.ToString.Trim) + ","
                            SQL += "IVAReduzidoImpAtc = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoImpAtc").Value.ToString.Trim) + ","
                            SQL += "IVAAjustadoAtc7 = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAAjustadoAtc7").Value.ToString.Trim) + ","
                            SQL += "IVAReduzidoAjustadoAtc7 = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoAjustadoAtc7").Value.ToString.Trim) + ","
                            SQL += "CST = " + aspas(DataGridView1.Rows(I).Cells("CSTAtc").Value.ToString.Trim) + ","
                            SQL += "CSTAtc = " + aspas(DataGridView1.Rows(I).Cells("CSTAtc").Value.ToString.Trim) + ","
                            SQL += "ICMSAliqOpeIntAtc = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqOpeIntAtc").Value.ToString.Trim) + ","
                            SQL += "ICMSAliqOpeIntFCPAtc = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqOpeIntFCPAtc").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeIntAtc = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeIntAtc").Value.ToString.Trim) + ","
                            SQL += "ICMSAliqFinalOpeIntAtc = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqFinalOpeIntAtc").Value.ToString.Trim) + ","
                            SQL += "IVAOpeIntAtc = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAOpeIntAtc").Value.ToString.Trim) + ","
                            SQL += "ICMSValorPautaOpeIntAtc = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSValorPautaOpeIntAtc").Value.ToString.Trim) + ","
                            SQL += "LeiICMSOpetIntAtc = " + aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetIntAtc").Value.ToString.Trim) + ","
                            SQL += "IVAAjustadoAtc = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAAjustadoAtc").Value.ToString.Trim) + ","
                            SQL += "IVAAjustadoImpAtc = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAAjustadoImpAtc").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliq2 = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliq2").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliqFCP2 = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqFCP2").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliqReducao2 = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqReducao2").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliqECF2 = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqECF2").Value.ToString.Trim) + ","
                            SQL += "SaidaLeiICMSFCP2 = " + aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMSFCP2").Value.ToString.Trim) + ","
                            SQL += "SaidaCST2 = " + aspas(DataGridView1.Rows(I).Cells("SaidaCST2").Value.ToString.Trim) + ","
                            SQL += "SaidaLeiICMS2 = " + aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMS2").Value.ToString.Trim) + ","
                            SQL += "ArtigoAtc = " + SQLDecimal(DataGridView1.Rows(I).Cells("ArtigoAtc").Value.ToString.Trim) + ","
                            SQL += "LeiICMSOpetIntFCPAtc = " + aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetIntFCPAtc").Value.ToString.Trim) + ","
                            SQL += "CSTBenefEspEntradaAtc = " + aspas(DataGridView1.Rows(I).Cells("CSTBenefEspEntradaAtc").Value.ToString.Trim) + ","
                            SQL += "AliqBenefEspEntradaAtc = " + SQLDecimal(DataGridView1.Rows(I).Cells("AliqBenefEspEntradaAtc").Value.ToString.Trim) + ","
                            SQL += "LeiBenefEspEntradaAtc = " + aspas(DataGridView1.Rows(I).Cells("LeiBenefEspEntradaAtc").Value.ToString.Trim) + ","
                            SQL += "CSTBenefEspSaida2 = " + aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaida2").Value.ToString.Trim) + ","
                            SQL += "AliqBenefEspSaida2 = " + SQLDecimal(DataGridView1.Rows(I).Cells("AliqBenefEspSaida2").Value.ToString.Trim) + ","
                            SQL += "LeiBenefEspSaida2 = " + aspas(DataGridView1.Rows(I).Cells("LeiBenefEspSaida2").Value.ToString.Trim) + ","
                            SQL += "SaidaCSTECF2 = " + aspas(DataGridView1.Rows(I).Cells("SaidaCSTECF2").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliqReducaoBenefEsp2 = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqReducaoBenefEsp2").Value.ToString.Trim) + ","
                            SQL += "ICMSReducBenefEspEntradaAtc = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducBenefEspEntradaAtc").Value.ToString.Trim) + ","
                            SQL += "SaidaCST2InterEst_cBenef = " + aspas(DataGridView1.Rows(I).Cells("SaidaCST2InterEst_cBenef").Value.ToString.Trim) + ","
                            SQL += "CSTBenefEspSaida2InterEst_cBenef = " + aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaida2InterEst_cBenef").Value.ToString.Trim) + ","
                            SQL += "SaidaCST2_cBenef = " + aspas(DataGridView1.Rows(I).Cells("SaidaCST2_cBenef").Value.ToString.Trim) + ","
                            SQL += "CSTBenefEspSaida2_cBenef = " + aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaida2_cBenef").Value.ToString.Trim) + ","
                            SQL += "SaidaCSTECF2_cBenef = " + aspas(DataGridView1.Rows(I).Cells("SaidaCSTECF2_cBenef").Value.ToString.Trim) + ","
                        End If

                        If chkVarejo.Checked Or chkVarejoInter.Checked Then
                            SQL += "SaidaICMSAliqFCPInterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqFCPInterEst").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliqReducaoBenefEspInterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqReducaoBenefEspInterEst").Value.ToString.Trim) + ","
                            SQL += "SaidaLeiICMSFCPInterEst = " + aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMSFCPInterEst").Value.ToString.Trim) + ","
                            SQL += "SaidaLeiICMSInterEst = " + aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMSInterEst").Value.ToString.Trim) + ","
                            SQL += "CargaLiquidaVarInterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("CargaLiquidaVarInterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSValorPautaOpeIntVarInterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSValorPautaOpeIntVarInterEst").Value.ToString.Trim) + ","
                            SQL += "ArtigoVarInterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ArtigoVarInterEst").Value.ToString.Trim) + ","
                            SQL += "CSTVarrInterEst = " + aspas(DataGridView1.Rows(I).Cells("CSTVarrInterEst").Value.ToString.Trim) + ","
                            SQL += "CSTBenefEspEntradaVarInterEst = " + aspas(DataGridView1.Rows(I).Cells("CSTBenefEspEntradaVarInterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSAliqOpeIntFCPVarInterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqOpeIntFCPVarInterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducBenefEspEntradaVarInterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducBenefEspEntradaVarInterEst").Value.ToString.Trim) + ","
                            SQL += "AliqBenefEspEntradaVarInterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("AliqBenefEspEntradaVarInterEst").Value.ToString.Trim) + ","
                            SQL += "LeiICMSOpetIntFCPVarInterEst = " + aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetIntFCPVarInterEst").Value.ToString.Trim) + ","
                            SQL += "LeiICMSOpetIntVarInterEst = " + aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetIntVarInterEst").Value.ToString.Trim) + ","
                            SQL += "LeiBenefEspEntradaVarInterEst = " + aspas(DataGridView1.Rows(I).Cells("LeiBenefEspEntradaVarInterEst").Value.ToString.Trim) + ","
                            SQL += "SaidaCSTREInterEst = " + aspas(DataGridView1.Rows(I).Cells("SaidaCSTREInterEst").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliqECFREInterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqECFREInterEst").Value.ToString.Trim) + ","
                            SQL += "SaidaLeiICMSREInterEst = " + aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMSREInterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterVarAliq1InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarAliq1InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterVarReduc1InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarReduc1InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterVarAliq2InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarAliq2InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterVarReduc2InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarReduc2InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterVarAliq3InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarAliq3InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterVarReduc3InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarReduc3InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterVarAliq4InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarAliq4InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterVarReduc4InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarReduc4InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterVarAliq5InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarAliq5InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterVarReduc5InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarReduc5InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterVarAliq6InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarAliq6InterEst").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeInterVarReduc6InterEst = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeInterVarReduc6InterEst").Value.ToString.Trim) + ","
                            SQL += "CargaMediaVar = " + SQLDecimal(DataGridView1.Rows(I).Cells("CargaMediaVar").Value.ToString.Trim) + ","
                            SQL += "CargaLiquidaVar = " + SQLDecimal(DataGridView1.Rows(I).Cells("CargaLiquidaVar").Value.ToString.Trim) + ","
                            SQL += "IVAReduzidoVar = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoVar").Value.ToString.Trim) + ","
                            SQL += "IVAReduzidoAjustadoVar = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoAjustadoVar").Value.ToString.Trim) + ","
                            SQL += "IVAReduzidoImpVar = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoImpVar").Value.ToString.Trim) + ","
                            SQL += "IVAAjustadoVar7 = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAAjustadoVar7").Value.ToString.Trim) + ","
                            SQL += "IVAReduzidoAjustadoVar7 = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAReduzidoAjustadoVar7").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliqConsFinalReducao = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqConsFinalReducao").Value.ToString.Trim) + ","
                            SQL += "CSTVar = " + aspas(DataGridView1.Rows(I).Cells("CSTVar").Value.ToString.Trim) + ","
                            SQL += "ICMSAliqOpeIntVar = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqOpeIntVar").Value.ToString.Trim) + ","
                            SQL += "ICMSAliqOpeIntFCPVar = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqOpeIntFCPVar").Value.ToString.Trim) + ","
                            SQL += "ICMSReducOpeIntVar = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducOpeIntVar").Value.ToString.Trim) + ","
                            SQL += "ICMSAliqFinalOpeIntVar = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSAliqFinalOpeIntVar").Value.ToString.Trim) + ","
                            SQL += "IVAOpeIntVar = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAOpeIntVar").Value.ToString.Trim) + ","
                            SQL += "ICMSValorPautaOpeIntVar = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSValorPautaOpeIntVar").Value.ToString.Trim) + ","
                            SQL += "LeiICMSOpetIntVar = " + aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetIntVar").Value.ToString.Trim) + ","
                            SQL += "IVAAjustadoVar = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAAjustadoVar").Value.ToString.Trim) + ","
                            SQL += "IVAAjustadoImpVar = " + SQLDecimal(DataGridView1.Rows(I).Cells("IVAAjustadoImpVar").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliq = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliq").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliqFCP = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqFCP").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliqReducao = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqReducao").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliqECF = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqECF").Value.ToString.Trim) + ","
                            SQL += "SaidaLeiICMSFCP = " + aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMSFCP").Value.ToString.Trim) + ","
                            SQL += "SaidaLeiICMS = " + aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMS").Value.ToString.Trim) + ","
                            SQL += "SaidaCST = " + aspas(DataGridView1.Rows(I).Cells("SaidaCST").Value.ToString.Trim) + ","
                            SQL += "SaidaCSTECF = " + aspas(DataGridView1.Rows(I).Cells("SaidaCSTECF").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliqECFRE = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqECFRE").Value.ToString.Trim) + ","
                            SQL += "SaidaLeiICMSRE = " + aspas(DataGridView1.Rows(I).Cells("SaidaLeiICMSRE").Value.ToString.Trim) + ","
                            SQL += "SaidaCSTRE = " + aspas(DataGridView1.Rows(I).Cells("SaidaCSTRE").Value.ToString.Trim) + ","
                            SQL += "ArtigoVar = " + SQLDecimal(DataGridView1.Rows(I).Cells("ArtigoVar").Value.ToString.Trim) + ","
                            SQL += "LeiICMSOpetIntFCPVar = " + aspas(DataGridView1.Rows(I).Cells("LeiICMSOpetIntFCPVar").Value.ToString.Trim) + ","
                            SQL += "CSTBenefEspSaida = " + aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaida").Value.ToString.Trim) + ","
                            SQL += "AliqBenefEspSaida = " + SQLDecimal(DataGridView1.Rows(I).Cells("AliqBenefEspSaida").Value.ToString.Trim) + ","
                            SQL += "LeiBenefEspSaida = " + aspas(DataGridView1.Rows(I).Cells("LeiBenefEspSaida").Value.ToString.Trim) + ","
                            SQL += "SaidaCSTInterEst = " + aspas(DataGridView1.Rows(I).Cells("SaidaCSTInterEst").Value.ToString.Trim) + ","
                            SQL += "CSTBenefEspSaidaInterEst = " + aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaidaInterEst").Value.ToString.Trim) + ","
                            SQL += "SaidaICMSAliqReducaoBenefEsp = " + SQLDecimal(DataGridView1.Rows(I).Cells("SaidaICMSAliqReducaoBenefEsp").Value.ToString.Trim) + ","
                            SQL += "CSTBenefEspEntradaVar = " + aspas(DataGridView1.Rows(I).Cells("CSTBenefEspEntradaVar").Value.ToString.Trim) + ","
                            SQL += "ICMSReducBenefEspEntradaVar = " + SQLDecimal(DataGridView1.Rows(I).Cells("ICMSReducBenefEspEntradaVar").Value.ToString.Trim) + ","
                            SQL += "AliqBenefEspEntradaVar = " + SQLDecimal(DataGridView1.Rows(I).Cells("AliqBenefEspEntradaVar").Value.ToString.Trim) + ","
                            SQL += "LeiBenefEspEntradaVar = " + aspas(DataGridView1.Rows(I).Cells("LeiBenefEspEntradaVar").Value.ToString.Trim) + ","
                            SQL += "LeiBenefEspSaidaInterEst = " + aspas(DataGridView1.Rows(I).Cells("LeiBenefEspSaidaInterEst").Value.ToString.Trim) + ","
                            SQL += "SaidaCSTInterEst_cBenef = " + aspas(DataGridView1.Rows(I).Cells("SaidaCSTInterEst_cBenef").Value.ToString.Trim) + ","
                            SQL += "CSTBenefEspSaidaInterEst_cBenef = " + aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaidaInterEst_cBenef").Value.ToString.Trim) + ","
                            SQL += "SaidaCST_cBenef = " + aspas(DataGridView1.Rows(I).Cells("SaidaCST_cBenef").Value.ToString.Trim) + ","
                            SQL += "CSTBenefEspSaida_cBenef = " + aspas(DataGridView1.Rows(I).Cells("CSTBenefEspSaida_cBenef").Value.ToString.Trim) + ","
                            SQL += "SaidaCSTECF_cBenef = " + aspas(DataGridView1.Rows(I).Cells("SaidaCSTECF_cBenef").Value.ToString.Trim) + ","
                        End If

                        SQL += "GerarLog = 'S',"
                        SQL += "UsuarioAlteracao = " + aspas(UsuarioLogin) + ","
                        SQL += "DataHoraAlteracao = getdate()"
                        SQL += " where Produto = " + aspas(DataGridView1.Rows(I).Cells("Produto").Value.ToString.Trim)
                        SQL += " and UF = " + aspas(DataGridView1.Rows(I).Cells("UF").Value.ToString.Trim)
                        SQL += " and VigenciaInicio = " + SQLDate(DataGridView1.Rows(I).Cells("VigenciaInicioPK").Value.ToString.Trim, "S", "")
                    End If

                    Try
                        command.CommandText = SQL
                        command.ExecuteNonQuery()

                        If Produtos.IndexOf(aspas(DataGridView1.Rows(I).Cells("Produto").Value.ToString.Trim) + ",") = -1 Then
                            Produtos += aspas(DataGridView1.Rows(I).Cells("Produto").Value.ToString.Trim) + ","
                        End If

                        If Not UFs.Contains(DataGridView1.Rows(I).Cells("UF").Value.ToString.Trim) Then
                            UFs.Add(DataGridView1.Rows(I).Cells("UF").Value.ToString.Trim)
                        End If

                        command.Parameters.Clear()
                        SQL = " Update LANROBEX.DBO.ImpostoSolicitacao" & vbNewLine
                        SQL += " set FlagSefaz = 1" & vbNewLine
                        SQL += " ,DataHoraSefaz = GETDATE()" & vbNewLine
                        SQL += " ,UsuarioAtendimentoSefaz = " + aspas(UsuarioLogin)
                        SQL += " where ImpostoSolicitacao.ProdutoReferencialSPED = " + aspas(DataGridView1.Rows(I).Cells("Produto").Value.ToString.Trim)
                        SQL += " and ImpostoSolicitacao.cenDestUF = " + aspas(DataGridView1.Rows(I).Cells("UF").Value.ToString.Trim)
                        SQL += " and FlagSefaz = 0 " & vbNewLine
                        If ImpostoSolicitacaoAno.Trim.Length <> 0 And ImpostoSolicitacaoMes.Trim.Length <> 0 Then
                            SQL = SQL & " and Ano =  " & aspas(ImpostoSolicitacaoAno) & vbNewLine
                            SQL = SQL & " and Mes =  " & aspas(ImpostoSolicitacaoMes) & vbNewLine
                        End If
                        command.CommandText = SQL
                        command.ExecuteNonQuery()

                    Catch ex As Exception
                        Throw New Exception("Erro No Banco de Dados: " + ex.Message + " - SQL: " + SQL)
                    End Try

                End If
            Next

            If Not Produtos.Trim.Length = 0 Then
                Produtos = Mid(Produtos, 1, Produtos.Trim.Length - 1)

                'update
                SQL = "update EFDMatrizProdutosSefaz set "
                SQL += "DataHoraAlteracao = getdate(),"
                SQL += "UsuarioAlteracao = " + aspas(UsuarioLogin) + ","
                SQL += "FlagProducao = 'N',"
                SQL += "GerarLog = 'N'"
                ' colocar os produtos
                SQL += " where Produto IN (" + Produtos + ")"
                ' quando e alteracao de alguns produtos na UF, onde foi alterado o Sefaz pelo menos 1 vez
                If UFs.Count = 1 Then
                    SQL += " and UF = " + aspas(UFs(0).ToString.Trim)
                End If

                Try
                    command.CommandText = SQL
                    command.ExecuteNonQuery()
                Catch ex As Exception
                    Throw New Exception("Erro No Banco de Dados: " + ex.Message + " - SQL: " + SQL)
                End Try
            End If

            tr.Commit()
            SalvarSefaz = True

        Catch ex As Exception
            If tr IsNot Nothing AndAlso tr.Connection IsNot Nothing Then tr.Rollback()
            Dim msg As New MsgBoxStyle

            MsgBox(ex.Message, msg.Critical Or msg.OkOnly, "MENSAGEM DE ERRO")
        Finally
            If connection.State = ConnectionState.Open Then
                connection.Close()
            End If
        End Try
    End Function


#End Region
End Class
