Imports System.Data.OleDb
Imports TORROREXFuncoes.Funcoes

Partial Public Class TORROREXConferenciaLivroApuracao
    Inherits System.Windows.Forms.Form

    Private Sub btnExecutar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecutar.Click

        If MySettingsEstaServidorHistorico = "S" Then

            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")

            Exit Sub
        End If

        If Me.DataGridView2.Rows.Count = 0 Then

            MsgBox("Não Existem Registros Válidos Carregadas da Planilha, para Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")

            Exit Sub
        End If

        If MsgBox("Deseja Executar a Conferência nos Registros da Competência Selecionada ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then

            Exit Sub

        End If

        If ConnectionStringSPED.Trim.Length = 0 Then
            ConnectionStringSPED = ConnectionStringCENTRALIZADOR
        End If

        Dim Retorno As String

        Retorno = TrazInfoDocumentosNaoConformidade(True, True, "S", CaixaEntrada, Ano, Mes, TSPED, ConnectionStringSPED)


        If Retorno.Trim.Length <> 0 Then

            Dim f As New TORROREXFuncoes.frmMsg()
            f.TituloTela = "NÃO CONFORMIDADE DOS DOCUMENTOS PARA O PROCESSAMENTO"
            f.Texto = Retorno
            f.ShowDialog()

            MsgBox("Processamento Interrompido!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Dim ds As New System.Data.DataSet
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim c As String = ""

        Try

            Cursor = Cursors.WaitCursor

            DB.ConnectionString = ConnectionStringSPED
            cmd.Connection = DB
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            c = " Create Table #t  "
            c = c & "  ( "
            c = c & "	CaixaEntrada    	    varchar (60),"
            c = c & "	IND_OPER	            varchar (1),"
            c = c & "	COD_PART	            varchar (60),"
            c = c & "	SER	                    varchar (3),"
            c = c & "	NUM_DOC		            int,"
            c = c & "	C170_CFOP	    	    char(4),"
            c = c & "	CST		                char(3),"
            c = c & "	AliquotaICMS            Decimal(12,2),"
            c = c & "	Uso		                char(1),"
            c = c & "	ValorContabil	        Decimal(12,2),"
            c = c & "	BaseCalculoICMS    	    Decimal(12,2),"
            c = c & "	ValorICMS   	        Decimal(12,2),"
            c = c & "	Acao   	                Varchar (1),"
            c = c & "    Motivo                  Varchar(200),"
            c = c & "    DiferencaBaseICMS       Decimal(12,2),"
            c = c & "    DiferencaValorICMS      Decimal(12,2))"

            cmd.CommandText = c
            cmd.ExecuteNonQuery()


            lblStatus.Text = "Status:"
            lblStatus.Visible = True

            Dim Indice As Integer

            Try

                For Indice = 0 To DataGridView2.Rows.Count - 1

                    lblStatus.Text = "Status: Processamento " & CStr(Indice + 1) & " / " & DataGridView2.Rows.Count
                    Application.DoEvents()

                    If DataGridView2.Rows(Indice).Cells("Numero").Value Is Nothing Then

                        Continue For
                    End If

                    If DataGridView2.Rows(Indice).Cells("Numero").Value.ToString.Trim.Replace(",", "") = "" Then
                        Continue For
                    End If

                    c = " Insert #t"
                    c = c & " (CaixaEntrada"
                    c = c & " , IND_OPER"
                    c = c & " , COD_PART"
                    c = c & " , SER"
                    c = c & " , NUM_DOC"
                    c = c & " , C170_CFOP"
                    c = c & " , CST"
                    c = c & " , AliquotaICMS"
                    c = c & " , Uso"
                    c = c & " , ValorContabil"
                    c = c & " , BaseCalculoICMS"
                    c = c & " , ValorICMS) values ( "


                    c = c & aspas(DataGridView2.Rows(Indice).Cells("CaixaEntrada").Value.ToString.Trim.Replace(".", "").Replace("'", "")) & ","

                    If DataGridView2.Rows(Indice).Cells("TipoEntrada").Value.ToString.Trim.ToUpper = "X" Then
                        c = c & aspas("0") & ","
                        IND_OPER = "0"

                    Else
                        c = c & aspas("1") & ","
                        IND_OPER = "1"

                    End If

                    c = c & aspas(DataGridView2.Rows(Indice).Cells("CnpjCpf").Value.ToString.Trim.Replace(".", "").Replace("'", "")) & ","
                    c = c & aspas(DataGridView2.Rows(Indice).Cells("Serie").Value.ToString.Trim.Replace(".", "").Replace("'", "")) & ","
                    c = c & aspas(DataGridView2.Rows(Indice).Cells("Numero").Value.ToString.Trim.Replace(".", "").Replace("'", "")) & ","
                    c = c & aspas(DataGridView2.Rows(Indice).Cells("CFOPItem").Value.ToString.Trim.Replace(".", "").Replace("'", "")) & ","
                    c = c & aspas(DataGridView2.Rows(Indice).Cells("Tributacao").Value.ToString.Trim.Replace(".", "").Replace("'", "")) & ","
                    c = c & SQLDecimal(DataGridView2.Rows(Indice).Cells("ICMS").Value.ToString.Trim) & ","
                    c = c & aspas(DataGridView2.Rows(Indice).Cells("UsoNFEntrada").Value.ToString.Trim.Replace(".", "").Replace("'", "")) & ","
                    c = c & SQLDecimal(DataGridView2.Rows(Indice).Cells("ValTot").Value.ToString.Trim) & ","
                    c = c & SQLDecimal(DataGridView2.Rows(Indice).Cells("ValorBaseICMS").Value.ToString.Trim) & ","
                    c = c & SQLDecimal(DataGridView2.Rows(Indice).Cells("ValorICMSItem").Value.ToString.Trim) & ")"

                    cmd.CommandText = c
                    cmd.ExecuteNonQuery()

                Next
                lblStatus.Text = "Analisando ..."
                Application.DoEvents()
            Catch ex As OleDbException

                MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

                Exit Sub

            Catch ex As Exception

                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

                Exit Sub

            End Try

            If IND_OPER = "0" Then

                c = " declare @NomeRegraConversaoICMS char(30)"
                c = c & " Select @NomeRegraConversaoICMS =  c.NomeRegraConversaoICMS from Rfdcaixaentrada c where identificacao = " & aspas(CaixaEntrada)

                c = c & " select CaixaEntrada,	 "
                c = c & " COD_PART_Livro = t.COD_PART, "
                c = c & " SER_Livro = min(t.SER), "
                c = c & " NUM_DOC_Livro = t.NUM_DOC, "
                c = c & " C170_CFOP_Livro = r.CFOPPara, "
                c = c & " ValorContabil_Livro = sum(t.ValorContabil), "
                c = c & " BaseCalculoICMS_Livro = sum(t.BaseCalculoICMS), "
                c = c & " ValorICMS_Livro = sum (t.ValorICMS), "
                c = c & " Acao,"
                c = c & " Motivo,"
                c = c & " DiferencaBaseICMS,"
                c = c & " DiferencaValorICMS,"
                c = c & " AliquotaICMS_Livro = convert(decimal(12,2),0), "
                c = c & " COD_PART = convert(char(14),''),"
                c = c & " SER = convert(char(3),''),"
                c = c & " NUM_DOC = convert(int,0),"
                c = c & " C170_CFOP = convert(char(4),''),"
                c = c & " ValorContabil = convert(decimal(12,2),0),"
                c = c & " BaseCalculoICMS = convert(decimal(12,2),0),"
                c = c & " C170_VL_ITEM = convert(decimal(12,2),0),"
                c = c & " ValorICMS =  convert(decimal(12,2),0)"
                c = c & " Into #final"


                c = c & " from #t t left join TORROREXRegrasConvCFOP r on ( r.tipoImposto = 'ICMS'"
                c = c & " and NomeRegra = @NomeRegraConversaoICMS "
                c = c & " and r.CFOP = t.C170_CFOP "
                c = c & " and r.CST = t.CST "
                c = c & " and r.Aplicacao = t.uso )"

                c = c & " group by CaixaEntrada,t.COD_PART,t.NUM_DOC,r.CFOPPara,	Acao, Motivo ,DiferencaBaseICMS, DiferencaValorICMS "
                c = c & " order by CaixaEntrada,t.COD_PART,t.NUM_DOC,r.CFOPPara, DiferencaBaseICMS, DiferencaValorICMS"


            Else

                c = " select CaixaEntrada,	 "
                c = c & " COD_PART_Livro = t.COD_PART, "
                c = c & " SER_Livro = min(t.SER), "
                c = c & " NUM_DOC_Livro = t.NUM_DOC, "
                c = c & " C170_CFOP_Livro = t.C170_CFOP, "
                c = c & " ValorContabil_Livro = sum(t.ValorContabil), "
                c = c & " BaseCalculoICMS_Livro = sum(t.BaseCalculoICMS), "
                c = c & " ValorICMS_Livro = sum (t.ValorICMS), "
                c = c & " Acao,"
                c = c & " Motivo,"
                c = c & " DiferencaBaseICMS,"
                c = c & " DiferencaValorICMS,"
                c = c & " AliquotaICMS_Livro = convert(decimal(12,2),0), "
                c = c & " COD_PART = convert(char(14),''),"
                c = c & " SER = convert(char(3),''),"
                c = c & " NUM_DOC = convert(int,0),"
                c = c & " C170_CFOP = convert(char(4),''),"
                c = c & " ValorContabil = convert(decimal(12,2),0),"
                c = c & " BaseCalculoICMS = convert(decimal(12,2),0),"
                c = c & " C170_VL_ITEM = convert(decimal(12,2),0),"
                c = c & " ValorICMS =  convert(decimal(12,2),0)"
                c = c & " Into #final"

                c = c & " from #t t"
                c = c & " group by CaixaEntrada,t.COD_PART,t.NUM_DOC,t.C170_CFOP, Acao, Motivo ,DiferencaBaseICMS, DiferencaValorICMS "
                c = c & " order by CaixaEntrada,t.COD_PART,t.NUM_DOC,t.C170_CFOP, DiferencaBaseICMS, DiferencaValorICMS"

            End If


            cmd.CommandText = c
            cmd.ExecuteNonQuery()

            c = " Select CaixaEntrada,"
            c = c & " COD_PART,"
            c = c & " SER,"
            c = c & " NUM_DOC,"
            c = c & " C170_CFOP,"
            c = c & " VAlorContabil = SUM(ISNULL(b.C170_VL_ITEM,0) +"
            c = c & " ISNULL(b.C170_VL_FRT,0) +"
            c = c & " ISNULL(b.C170_VL_SEG,0) +"
            c = c & " ISNULL(b.C170_VL_OUT_DA,0) +"
            c = c & " ISNULL(b.C170_ValorII,0) +"
            c = c & " ISNULL(b.C170_VL_ICMS_ST,0) +"
            c = c & " ISNULL(b.C170_VL_IPI,0) -"
            c = c & " ISNULL(b.C170_VL_DESC,0)),"
            c = c & " C170_VL_ITEM = SUm(b.C170_VL_ITEM) ,"
            c = c & " BaseCalculoICMS = SUm(b.C170_VL_BC_ICMS),"
            c = c & " ValorICMS  =	SUm(b.C170_VL_ICMS)"
            c = c & " into #c100"
            c = c & " from Buffer_C100 b"
            c = c & " Where CaixaEntrada = " & aspas(CaixaEntrada)
            c = c & " and ano = " & aspas(Ano)
            c = c & " and mes = " & aspas(Mes)
            c = c & " and IND_OPER = " & aspas(IND_OPER)
            c = c & " and Status = " & aspas("C")
            c = c & " group by CaixaEntrada,COD_PART,SER,NUM_DOC,C170_CFOP"
            c = c & " order by CaixaEntrada,COD_PART,SER,NUM_DOC,C170_CFOP"
            cmd.CommandText = c
            cmd.ExecuteNonQuery()

            c = " Update #final  "
            c = c & " set DiferencaBaseICMS = #final.BaseCalculoICMS_Livro - c.BaseCalculoICMS , "
            c = c & " DiferencaValorICMS = #final.ValorICMS_Livro - c.ValorICMS "
            c = c & " from #c100 c  "
            c = c & " where #final.CaixaEntrada = c.CaixaEntrada  "
            c = c & " and #final.COD_PART_Livro = c.COD_PART  "
            c = c & " and #final.NUM_DOC_Livro = c.NUM_DOC  "
            c = c & " and #final.C170_CFOP_Livro = c.C170_CFOP "
            cmd.CommandText = c
            cmd.ExecuteNonQuery()

            c = " Update #final   "
            c = c & " set Acao = 'A',  "
            c = c & " Motivo = 'Diferença na Base de Calculo e/ou Valor de ICMS.',"
            c = c & " COD_PART = c.COD_PART,"
            c = c & " NUM_DOC =  c.NUM_DOC,"
            c = c & " C170_CFOP = c.C170_CFOP,"
            c = c & " VAlorContabil = c.VAlorContabil,"
            c = c & " BaseCalculoICMS = c.BaseCalculoICMS,"
            c = c & " ValorICMS = c.ValorICMS,"
            c = c & " C170_VL_ITEM = c.C170_VL_ITEM"
            c = c & " from #c100 c  "
            c = c & " where #final.CaixaEntrada = c.CaixaEntrada  "
            c = c & " and #final.COD_PART_Livro = c.COD_PART  "
            c = c & " and #final.NUM_DOC_Livro = c.NUM_DOC  "
            c = c & " and #final.C170_CFOP_Livro = c.C170_CFOP  "

            c = c & " and #final.ValorContabil_Livro = c.VAlorContabil  "
            c = c & " and (DiferencaBaseICMS <= (0.05 * -1)"
            c = c & " or  DiferencaBaseICMS >= 0.05  )"
            cmd.CommandText = c
            cmd.ExecuteNonQuery()

            c = " Update #final   "
            c = c & " set Acao = 'A',  "
            c = c & " Motivo = 'Diferença na Base de Calculo e/ou Valor de ICMS.',"
            c = c & " COD_PART = c.COD_PART,"
            c = c & " NUM_DOC =  c.NUM_DOC,"
            c = c & " C170_CFOP = c.C170_CFOP,"
            c = c & " VAlorContabil = c.VAlorContabil,"
            c = c & " BaseCalculoICMS = c.BaseCalculoICMS,"
            c = c & " ValorICMS = c.ValorICMS,"
            c = c & " C170_VL_ITEM = c.C170_VL_ITEM"
            c = c & " from #c100 c  "
            c = c & " where #final.CaixaEntrada = c.CaixaEntrada  "
            c = c & " and #final.COD_PART_Livro = c.COD_PART  "
            c = c & " and #final.NUM_DOC_Livro = c.NUM_DOC  "
            c = c & " and #final.C170_CFOP_Livro = c.C170_CFOP  "
            c = c & " and #final.ValorContabil_Livro = c.VAlorContabil  "
            c = c & " and (DiferencaValorICMS <= (0.05 * -1)"
            c = c & " or  DiferencaValorICMS >= 0.05  )"
            cmd.CommandText = c
            cmd.ExecuteNonQuery()

            c = " Update #final  "
            c = c & " set Acao ='A', "
            c = c & " Motivo = 'Diferença no Valor Contabil: Valor Contabil do Livro Maior que o Valor Contabil Escriturado.',"
            c = c & " COD_PART = c.COD_PART,"
            c = c & " NUM_DOC =  c.NUM_DOC,"
            c = c & " C170_CFOP = c.C170_CFOP,"
            c = c & " VAlorContabil = c.VAlorContabil,"
            c = c & " BaseCalculoICMS = c.BaseCalculoICMS,"
            c = c & " ValorICMS = c.ValorICMS,"
            c = c & " C170_VL_ITEM = c.C170_VL_ITEM"
            c = c & " from #c100 c  "
            c = c & " where #final.CaixaEntrada = c.CaixaEntrada "
            c = c & " and #final.COD_PART_Livro = c.COD_PART "
            c = c & " and #final.NUM_DOC_Livro = c.NUM_DOC "
            c = c & " and #final.C170_CFOP_Livro = c.C170_CFOP "
            c = c & " and #final.ValorContabil_Livro > c.VAlorContabil"

            cmd.CommandText = c
            cmd.ExecuteNonQuery()


            c = " Update #final  "
            c = c & " set Acao ='A', "
            c = c & " Motivo = 'Diferença no Valor Contabil: Valor Contabil do Livro Menor que o Valor Contabil Escriturado.',"
            c = c & " COD_PART = c.COD_PART,"
            c = c & " NUM_DOC =  c.NUM_DOC,"
            c = c & " C170_CFOP = c.C170_CFOP,"
            c = c & " VAlorContabil = c.VAlorContabil,"
            c = c & " BaseCalculoICMS = c.BaseCalculoICMS,"
            c = c & " ValorICMS = c.ValorICMS,"
            c = c & " C170_VL_ITEM = c.C170_VL_ITEM"
            c = c & " from #c100 c "
            c = c & " where   #final.CaixaEntrada = c.CaixaEntrada "
            c = c & " and #final.COD_PART_Livro = c.COD_PART "
            c = c & " and #final.NUM_DOC_Livro = c.NUM_DOC "
            c = c & " and #final.C170_CFOP_Livro = c.C170_CFOP "
            c = c & " and #final.ValorContabil_Livro < c.VAlorContabil"

            cmd.CommandText = c
            cmd.ExecuteNonQuery()

            c = " Update #final  "
            c = c & " set Acao ='I', "
            c = c & " Motivo ='',"
            c = c & " COD_PART = c.COD_PART,"
            c = c & " NUM_DOC =  c.NUM_DOC,"
            c = c & " C170_CFOP = c.C170_CFOP,"
            c = c & " VAlorContabil = c.VAlorContabil,"
            c = c & " BaseCalculoICMS = c.BaseCalculoICMS,"
            c = c & " ValorICMS = c.ValorICMS,"
            c = c & " C170_VL_ITEM = c.C170_VL_ITEM"
            c = c & " from #c100 c "
            c = c & " where #final.CaixaEntrada = c.CaixaEntrada "
            c = c & " and #final.COD_PART_Livro = c.COD_PART "
            c = c & " and #final.NUM_DOC_Livro = c.NUM_DOC "
            c = c & " and #final.C170_CFOP_Livro = c.C170_CFOP "
            c = c & " and #final.ValorContabil_Livro = c.VAlorContabil "
            c = c & " and DiferencaValorICMS between (0.05 * -1) and 0.05"
            c = c & " and DiferencaBaseICMS between (0.05 * -1) and 0.05"
            cmd.CommandText = c
            cmd.ExecuteNonQuery()


            c = " Update #final  "
            c = c & " set Acao ='N', "
            c = c & " Motivo ='Nota Existe Livro e nao Existe no Sistema.'"
            c = c & " where #final.Motivo IS NULL "
            c = c & " and #final.ValorContabil_Livro > 0"

            cmd.CommandText = c
            cmd.ExecuteNonQuery()

            c = " Insert #final ("
            c = c & " Acao,"
            c = c & " Motivo,"
            c = c & " CaixaEntrada,"
            c = c & " COD_PART,"
            c = c & " SER ,"
            c = c & " NUM_DOC,"
            c = c & " C170_CFOP,"
            c = c & " ValorContabil,"
            c = c & " BaseCalculoICMS,"
            c = c & " ValorICMS )"
            c = c & " select Acao='E',"
            c = c & " Motivo = 'Existe No Sistema mas não Existe no Livro.',"
            c = c & " CaixaEntrada,"
            c = c & " COD_PART,"
            c = c & " SER ,"
            c = c & " NUM_DOC,"
            c = c & " C170_CFOP,"
            c = c & " ValorContabil,"
            c = c & " BaseCalculoICMS,"
            c = c & " ValorICMS"
            c = c & " from #c100 "
            c = c & " where not exists (select 1 from #final where #c100.COD_PART = #final.COD_PART_Livro and #c100.NUM_DOC = #final.NUM_DOC_Livro and #final.C170_CFOP_Livro = #c100.C170_CFOP) "

            cmd.CommandText = c
            cmd.ExecuteNonQuery()


            c = " Select CaixaEntrada, COD_PART, NUM_DOC, COD_MOD"
            c = c & " into #c100_Cod_mod_Duplicados_1"
            c = c & " from Buffer_C100 b "
            c = c & " Where CaixaEntrada = " & aspas(CaixaEntrada)
            c = c & " and ano = " & aspas(Ano)
            c = c & " and mes = " & aspas(Mes)
            c = c & " and IND_OPER = " & aspas(IND_OPER)
            c = c & " and Status = 'C' "

            c = c & " group by CaixaEntrada,COD_PART,NUM_DOC,COD_MOD"
            c = c & " order by CaixaEntrada,COD_PART,NUM_DOC,COD_MOD"

            cmd.CommandText = c
            cmd.ExecuteNonQuery()

            c = " Select COD_PART,  "
            c = c & " NUM_DOC, "
            c = c & " Count(NUM_doc) QtdeAliq "
            c = c & " Into #c100_Cod_mod_Duplicados_2 "
            c = c & " from #c100_Cod_mod_Duplicados_1 "
            c = c & " group by COD_PART, NUM_DOC"

            cmd.CommandText = c
            cmd.ExecuteNonQuery()

            c = " Update #final"
            c = c & " Set Motivo ='Nota Duplicada no sistema.',"
            c = c & " Acao = 'E'"
            c = c & " from #c100_Cod_mod_Duplicados_2 c"
            c = c & " Where #final.COD_PART = c.COD_PART"
            c = c & " and #final.NUM_DOC = c.NUM_DOC"
            c = c & " and c.QtdeAliq > 1"

            cmd.CommandText = c
            cmd.ExecuteNonQuery()

            c = " Select CaixaEntrada, COD_PART, NUM_DOC, COD_MOD,SER, C170_CFOP"
            c = c & " into #c100_Modelo01_Serie_Duplicados_1"
            c = c & " from Buffer_C100 b  "
            c = c & " Where CaixaEntrada = " & aspas(CaixaEntrada)
            c = c & " and ano = " & aspas(Ano)
            c = c & " and mes = " & aspas(Mes)
            c = c & " and IND_OPER = " & aspas(IND_OPER)
            c = c & " and Status = 'C'  "
            c = c & " and COD_MOD ='01'"
            c = c & " and exists (select 1 from #c100 c "
            c = c & " 			where c.CaixaEntrada = b.CaixaEntrada "
            c = c & " 				 and c.COD_PART =	 b.COD_PART "
            c = c & " 				 and c.NUM_DOC = 	 b.NUM_DOC "
            c = c & " 				 and b.COD_MOD = '01'"
            c = c & " 				 and c.SER <> 	 b.SER "
            c = c & " 				 and c.C170_CFOP = b.C170_CFOP)"

            c = c & " group by CaixaEntrada,COD_PART,NUM_DOC,COD_MOD, SER, C170_CFOP"
            c = c & " order by CaixaEntrada,COD_PART,NUM_DOC,COD_MOD, SER, C170_CFOP"

            cmd.CommandText = c
            cmd.ExecuteNonQuery()

            c = " Update #final Set Motivo ='Nota Modelo 1 Com Serie Duplicada no sistema.', Acao = 'E' from #c100_Modelo01_Serie_Duplicados_1 c "
            c = c & " Where #final.COD_PART = c.COD_PART and #final.NUM_DOC = c.NUM_DOC"
            cmd.CommandText = c
            cmd.ExecuteNonQuery()


            c = " select COD_PART_Livro,"
            c = c & " SER_Livro,"
            c = c & " NUM_DOC_Livro,"
            c = c & " C170_CFOP_Livro,"
            c = c & " ValorContabil_Livro,"
            c = c & " BaseCalculoICMS_Livro,"
            c = c & " ValorICMS_Livro,"
            c = c & " COD_PART,"
            c = c & " NUM_DOC,"
            c = c & " C170_CFOP,"
            c = c & " ValorContabil,"
            c = c & " BaseCalculoICMS,"
            c = c & " ValorICMS,"
            c = c & " Acao = ISNULL(#final.Acao,'I'),"
            c = c & " Motivo,"
            c = c & " C170_VL_ITEM,"
            c = c & " DiferencaBaseICMS,"
            c = c & " AliquotaICMS_Livro"
            c = c & " from #final"
            c = c & " order by NUM_DOC_Livro, COD_PART"

            cmd.CommandText = c

            ds.Clear()

            da.SelectCommand = cmd
            da.Fill(ds, "Tabela")

            Dim dv As New System.Data.DataView(ds.Tables.Item("Tabela"))

            DataGridView1.DataSource = dv
            If DataGridView1.Columns.Count <> 0 Then

                FormataDataGridView(DataGridView1)

            End If

            MsgBox("Concluido com sucesso ! ", MsgBoxStyle.Information, "MENSAGEM")


        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            Me.Cursor = Cursors.Default

            btnExecutar.Enabled = False
            lblStatus.Text = "Status:"
            lblStatus.Visible = False
        End Try
    End Sub

End Class
