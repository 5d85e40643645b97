Partial Public Class LIXORessarcimento

#Region "Funções Ressarcimento"
    Public Function SalvarNotasParaTomadaDeCredito(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByRef Datagrid As DataGridView, ByVal COD_AJ_APUR_32 As String, ByVal COD_AJ_APUR_33 As String, ByVal COD_AJ_APUR_34 As String, ByRef Progressbar As ProgressBar, ByRef gbStatus As GroupBox) As Boolean
        SalvarNotasParaTomadaDeCredito = False
        Try

            DB.ConnectionString = ConnectionStringCENTRALIZADOR
            cmd.Connection = DB
            If DB.State = ConnectionState.Closed Then DB.Open()

            Dim mStr_Comando_SQL As String = ""
            Dim mvalor_C176_VL_ICMS_UNIT As Double = 0
            Dim mvalor_C176_VL_ICMS_ST_UNIT As Double = 0
            Dim mvalor_C197_VL_ICMS_UNIT As Double = 0
            Dim mvalor_C197_VL_ICMS_ST_UNIT As Double = 0
            Dim mDec_VL_UNIT_ULT As Decimal = 0

            gbStatus.Visible = True
            gbStatus.Text = "Atualizando Registros no banco de dados..."
            Progressbar.Value = 0
            Application.DoEvents()
            Progressbar.Maximum = Datagrid.Rows.Count

            Dim mLIXO = New C176(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, CaixaEntrada)
            Dim mCTB = New TORROREXFuncoes.C195(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, "", CaixaEntrada)

            Dim mFLG_CREDITA As Boolean = True
            'buscando os valores do SPED
            For Li = 0 To Datagrid.Rows.Count - 1
                If Datagrid.Rows(Li).IsNewRow Then Continue For
                Progressbar.Value = Li
                Application.DoEvents()
                mvalor_C176_VL_ICMS_UNIT = 0
                mvalor_C176_VL_ICMS_ST_UNIT = 0
                mvalor_C197_VL_ICMS_UNIT = 0
                mvalor_C197_VL_ICMS_ST_UNIT = 0
                mDec_VL_UNIT_ULT = 0

                mFLG_CREDITA = True
                Dim myChk_Box As DataGridViewCheckBoxCell
                myChk_Box = CType(Datagrid.Rows(Li).Cells("Sel."), DataGridViewCheckBoxCell)
                If IsDBNull(myChk_Box.Value) Then
                    mFLG_CREDITA = False
                ElseIf myChk_Box.Value = False Then
                    mFLG_CREDITA = False
                End If

                SQL = " Select Ano ,Mes,CaixaEntrada, IND_OPER, IND_EMIT, COD_PART , COD_MOD , COD_SIT, SER, NUM_DOC, C170_NUM_ITEM, C170_COD_ITEM ,"
                SQL += " AnoCred = " & aspas(Ano) & ","
                SQL += " MesCred = " & aspas(Mes) & ","
                If Datagrid.Rows(Li).Cells("C170_UNID").Value.ToString.IndexOf("UN") >= 0 Then
                    SQL += " C176_VL_ICMS_UNIT = avg(convert(decimal(12,2),br.C170_VL_ICMS / br.C170_QTD)),"
                    SQL += " C176_VL_ICMS_ST_UNIT = avg(convert(decimal(12,2),br.C170_VL_ICMS_ST / br.C170_QTD)), "
                    SQL += " C197_VL_ICMS_UNIT = avg(convert(decimal(12,2),br.C170_VL_ICMS / br.C170_QTD ) * b.C170_QTD),"
                    SQL += " C197_VL_ICMS_ST_UNIT =avg(convert(decimal(12,2),br.C170_VL_ICMS_ST / br.C170_QTD ) * b.C170_QTD)"
                Else
                    SQL += " C176_VL_ICMS_UNIT = avg(br.C170_VL_ICMS / br.C170_QTD / case when isnull(br.R_FatorConvEstoque, '0') = 0 then '1' else br.R_FatorConvEstoque end),"
                    SQL += " C176_VL_ICMS_ST_UNIT = avg(convert(decimal(12,6),br.C170_VL_ICMS_ST / br.C170_QTD) / case when isnull(br.R_FatorConvEstoque, '0') = 0 then '1' else br.R_FatorConvEstoque end), "
                    SQL += " C197_VL_ICMS_UNIT = avg((convert(decimal(12,6),br.C170_VL_ICMS / br.C170_QTD / case when isnull(br.R_FatorConvEstoque, '0') = 0 then '1' else br.R_FatorConvEstoque end) * b.C170_QTD) * case when isnull(br.R_FatorConvEstoque, '0') = 0 then '1' else br.R_FatorConvEstoque end),"
                    SQL += " C197_VL_ICMS_ST_UNIT =avg((convert(decimal(12,6),br.C170_VL_ICMS_ST / br.C170_QTD / case when isnull(br.R_FatorConvEstoque, '0') = 0 then '1'else br.R_FatorConvEstoque end) * b.C170_QTD) * case when isnull(br.R_FatorConvEstoque, '0') = 0 then '1' else br.R_FatorConvEstoque end)"
                End If
                SQL += " into #ajuste"
                SQL += " From Buffer_Ressarc b "
                SQL += " left Join Buffer_RessarcRef br "
                SQL += " On (b.PKNotaSaida = br.PKNotaSaida)"
                SQL += " Where b.Ano = " & aspas(Ano)
                SQL += " And b.Mes = " & aspas(Mes)
                SQL += " And b.CaixaEntrada = " & aspas(CaixaEntrada)

                SQL += " And b.IND_OPER = " & aspas(Datagrid.Rows(Li).Cells("IND_OPER").Value.ToString())
                SQL += " And b.IND_EMIT = " & aspas(Datagrid.Rows(Li).Cells("IND_EMIT").Value.ToString())
                SQL += " And b.COD_PART = " & aspas(Datagrid.Rows(Li).Cells("COD_PART").Value.ToString())
                SQL += " And b.COD_MOD = " & aspas(Datagrid.Rows(Li).Cells("COD_MOD").Value.ToString())
                SQL += " And b.COD_SIT = " & aspas(Datagrid.Rows(Li).Cells("COD_SIT").Value.ToString())
                SQL += " And b.SER = " & aspas(Datagrid.Rows(Li).Cells("SER").Value.ToString())
                SQL += " And b.NUM_DOC = " & aspas(Datagrid.Rows(Li).Cells("NUM_DOC").Value.ToString())
                SQL += " And b.C170_NUM_ITEM = " & aspas(Datagrid.Rows(Li).Cells("C170_NUM_ITEM").Value.ToString())
                SQL += " And b.C170_COD_ITEM = " & aspas(Datagrid.Rows(Li).Cells("C170_COD_ITEM").Value.ToString.Trim())
                SQL += " Group by Ano ,Mes,CaixaEntrada, IND_OPER, IND_EMIT, COD_PART , COD_MOD , COD_SIT, SER, NUM_DOC, C170_NUM_ITEM, C170_COD_ITEM "

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                SQL = " Update Buffer_Ressarc "
                If mFLG_CREDITA = True Then
                    SQL += " Set AnoCred = #Ajuste.AnoCred,"
                    SQL += " MesCred = #Ajuste.MesCred,"
                    SQL += " C176_VL_ICMS_UNIT = #Ajuste.C176_VL_ICMS_UNIT,"
                    SQL += " C176_VL_ICMS_ST_UNIT = #Ajuste.C176_VL_ICMS_ST_UNIT,"
                    SQL += " C197_VL_ICMS_UNIT = #Ajuste.C197_VL_ICMS_UNIT,"
                    SQL += " C197_VL_ICMS_ST_UNIT = #Ajuste.C197_VL_ICMS_ST_UNIT"
                    SQL += " From #ajuste"
                    SQL += " Where  Buffer_Ressarc.Ano = #Ajuste.Ano "
                    SQL += "And Buffer_Ressarc.Mes = #Ajuste.Mes "
                    SQL += "And Buffer_Ressarc.CaixaEntrada = #Ajuste.CaixaEntrada "
                    SQL += "And Buffer_Ressarc.IND_OPER = #Ajuste.IND_OPER "
                    SQL += "And Buffer_Ressarc.IND_EMIT = #Ajuste.IND_EMIT "
                    SQL += "And Buffer_Ressarc.COD_PART = #Ajuste.COD_PART "
                    SQL += "And Buffer_Ressarc.COD_MOD = #Ajuste.COD_MOD "
                    SQL += "And Buffer_Ressarc.COD_SIT = #Ajuste.COD_SIT "
                    SQL += "And Buffer_Ressarc.SER =  #Ajuste.SER "
                    SQL += "And Buffer_Ressarc.NUM_DOC = #Ajuste.NUM_DOC "
                    SQL += "And Buffer_Ressarc.C170_NUM_ITEM = #Ajuste.C170_NUM_ITEM "
                    SQL += "And Buffer_Ressarc.C170_COD_ITEM = #Ajuste.C170_COD_ITEM "
                Else
                    SQL += "Set AnoCred = NULL,"
                    SQL += " MesCred = NULL,"
                    SQL += " C176_VL_ICMS_UNIT = NULL,"
                    SQL += " C176_VL_ICMS_ST_UNIT = NULL,"
                    SQL += " C197_VL_ICMS_UNIT = NULL,"
                    SQL += " C197_VL_ICMS_ST_UNIT = NULL"
                    SQL += " From  Buffer_RessarcRef br "
                    SQL += " Where Buffer_Ressarc.PKNotaSaida = br.PKNotaSaida"
                    SQL += " And Buffer_Ressarc.Ano = " & aspas(Ano)
                    SQL += " And Buffer_Ressarc.Mes = " & aspas(Mes)
                    SQL += " And Buffer_Ressarc.CaixaEntrada = " & aspas(CaixaEntrada)

                    SQL += " And Buffer_Ressarc.IND_OPER = " & aspas(Datagrid.Rows(Li).Cells("IND_OPER").Value.ToString())
                    SQL += " And Buffer_Ressarc.IND_EMIT = " & aspas(Datagrid.Rows(Li).Cells("IND_EMIT").Value.ToString())
                    SQL += " And Buffer_Ressarc.COD_PART = " & aspas(Datagrid.Rows(Li).Cells("COD_PART").Value.ToString())
                    SQL += " And Buffer_Ressarc.COD_MOD = " & aspas(Datagrid.Rows(Li).Cells("COD_MOD").Value.ToString())
                    SQL += " And Buffer_Ressarc.COD_SIT = " & aspas(Datagrid.Rows(Li).Cells("COD_SIT").Value.ToString())
                    SQL += " And Buffer_Ressarc.SER = " & aspas(Datagrid.Rows(Li).Cells("SER").Value.ToString())
                    SQL += " And Buffer_Ressarc.NUM_DOC = " & aspas(Datagrid.Rows(Li).Cells("NUM_DOC").Value.ToString())
                    SQL += " And Buffer_Ressarc.C170_NUM_ITEM = " & aspas(Datagrid.Rows(Li).Cells("C170_NUM_ITEM").Value.ToString())
                    SQL += " And Buffer_Ressarc.C170_COD_ITEM = " & aspas(Datagrid.Rows(Li).Cells("C170_COD_ITEM").Value.ToString.Trim())
                End If
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                SQL = "Drop table #ajuste"
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                SQL = " Select C176_VL_ICMS_UNIT, C176_VL_ICMS_ST_UNIT, C197_VL_ICMS_UNIT, C197_VL_ICMS_ST_UNIT, VL_UNIT = br.C170_VL_ITEM "
                SQL += " From  Buffer_Ressarc b"
                SQL += " Left Join Buffer_RessarcRef br On ( b.PKNotaSaida = br.PKNotaSaida ) "
                SQL += " Where b.Ano = " & aspas(Ano)
                SQL += " And b.Mes = " & aspas(Mes)
                SQL += " And b.CaixaEntrada = " & aspas(CaixaEntrada)

                SQL += " And b.IND_OPER = " & aspas(Datagrid.Rows(Li).Cells("IND_OPER").Value.ToString())
                SQL += " And b.IND_EMIT = " & aspas(Datagrid.Rows(Li).Cells("IND_EMIT").Value.ToString())
                SQL += " And b.COD_PART = " & aspas(Datagrid.Rows(Li).Cells("COD_PART").Value.ToString())
                SQL += " And b.COD_MOD = " & aspas(Datagrid.Rows(Li).Cells("COD_MOD").Value.ToString())
                SQL += " And b.COD_SIT = " & aspas(Datagrid.Rows(Li).Cells("COD_SIT").Value.ToString())
                SQL += " And b.SER = " & aspas(Datagrid.Rows(Li).Cells("SER").Value.ToString())
                SQL += " And b.NUM_DOC = " & aspas(Datagrid.Rows(Li).Cells("NUM_DOC").Value.ToString())
                SQL += " And b.C170_NUM_ITEM = " & aspas(Datagrid.Rows(Li).Cells("C170_NUM_ITEM").Value.ToString())
                SQL += " And b.C170_COD_ITEM = " & aspas(Datagrid.Rows(Li).Cells("C170_COD_ITEM").Value.ToString.Trim())
                If mFLG_CREDITA = True Then
                    cmd.CommandText = SQL
                    RS = cmd.ExecuteReader
                    If RS.Read Then
                        mvalor_C176_VL_ICMS_UNIT = RS("C176_VL_ICMS_UNIT")
                        mvalor_C176_VL_ICMS_ST_UNIT = RS("C176_VL_ICMS_ST_UNIT")
                        mvalor_C197_VL_ICMS_UNIT = RS("C197_VL_ICMS_UNIT")
                        mvalor_C197_VL_ICMS_ST_UNIT = RS("C197_VL_ICMS_ST_UNIT")
                        mDec_VL_UNIT_ULT = Format(RS("VL_UNIT"), "#####,0.00")
                    End If
                    RS.Close()
                End If

                mLIXO.Ano = Ano
                mLIXO.Mes = Mes
                mLIXO.IND_OPER = Datagrid.Rows(Li).Cells("IND_OPER").Value.ToString()
                mLIXO.IND_EMIT = Datagrid.Rows(Li).Cells("IND_EMIT").Value.ToString()
                mLIXO.COD_PART = Datagrid.Rows(Li).Cells("COD_PART").Value.ToString()
                mLIXO.COD_MOD = Datagrid.Rows(Li).Cells("COD_MOD").Value.ToString()
                mLIXO.COD_SIT = Datagrid.Rows(Li).Cells("COD_SIT").Value.ToString()
                mLIXO.SER = Datagrid.Rows(Li).Cells("SER").Value.ToString()
                mLIXO.NUM_DOC = Datagrid.Rows(Li).Cells("NUM_DOC").Value.ToString()
                mLIXO.NUM_ITEM = Datagrid.Rows(Li).Cells("C170_NUM_ITEM").Value.ToString()

                mLIXO.COD_MOD_ULT_E = Datagrid.Rows(Li).Cells("R_COD_MOD").Value.ToString()
                mLIXO.NUM_DOC_ULT_E = Datagrid.Rows(Li).Cells("R_NUM_DOC").Value.ToString()
                mLIXO.SER_ULT_E = Datagrid.Rows(Li).Cells("R_SER").Value.ToString()
                mLIXO.COD_PART_ULT_E = Datagrid.Rows(Li).Cells("R_COD_PART").Value.ToString()
                mLIXO.DT_ULT_E = Datagrid.Rows(Li).Cells("R_DT_E_S").Value.ToString()
                mLIXO.CHAVE_NFE_ULT_E = Datagrid.Rows(Li).Cells("R_CHV_NFE").Value.ToString()
                mLIXO.QUANT_ULT_E = Datagrid.Rows(Li).Cells("R_C170_QTD").Value.ToString()
                mLIXO.VL_UNIT_ULT_E = mDec_VL_UNIT_ULT
                mLIXO.ALIQ_ST_ULT_E = Datagrid.Rows(Li).Cells("C170_ALIQ_ICMS_ST_CADPROD").Value.ToString()
                mLIXO.VL_UNIT_BC_ST = IIf(Val(mLIXO.ALIQ_ST_ULT_E) > 0, mLIXO.VL_UNIT_ULT_E, 0)
                mLIXO.NUM_ITEM_ULT_E = Datagrid.Rows(Li).Cells("R_C170_NUM_ITEM").Value.ToString()
                mLIXO.ALIQ_ICMS_ULT_E = Datagrid.Rows(Li).Cells("C170_ALIQ_ICMS_CADPROD").Value.ToString()
                mLIXO.VL_UNIT_BC_ICMS_ULT_E = IIf(Val(mLIXO.ALIQ_ICMS_ULT_E) > 0, mLIXO.VL_UNIT_ULT_E, 0)
                mLIXO.VL_UNIT_LIMITE_BC_ICMS_ULT_E = mLIXO.VL_UNIT_ULT_E
                mLIXO.VL_UNIT_ICMS_ULT_E = mvalor_C176_VL_ICMS_UNIT
                mLIXO.VL_UNIT_RES = mvalor_C176_VL_ICMS_ST_UNIT
                mLIXO.COD_RESP_RET = ""
                mLIXO.COD_MOT_RES = ""
                mLIXO.CHAVE_NFE_RET = ""
                mLIXO.COD_PART_NFE_RET = ""
                mLIXO.SER_NFE_RET = ""
                mLIXO.NUM_NFE_RET = ""
                mLIXO.ITEM_NFE_RET = ""
                mLIXO.VL_UNIT_RES_FCP_ST = ""
                mLIXO.NUM_DA = Datagrid.Rows(Li).Cells("R_NUM_DA").Value.ToString()
                mLIXO.ExcluirRegistroC176()
                If mFLG_CREDITA = True Then
                    Try
                        mLIXO.IncluirRegistroC176()
                    Catch ex As Exception
                        If MsgBox("Inclusão do Documento: " & mLIXO.NUM_DOC & " no Regristro C176 Não Efetuada. " & vbCrLf & "Continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                            Exit Function
                        End If
                    End Try
                End If
                mCTB.Ano = Ano
                mCTB.Mes = Mes
                mCTB.IND_OPER = Datagrid.Rows(Li).Cells("IND_OPER").Value.ToString()
                mCTB.IND_EMIT = Datagrid.Rows(Li).Cells("IND_EMIT").Value.ToString()
                mCTB.COD_PART = Datagrid.Rows(Li).Cells("COD_PART").Value.ToString()
                mCTB.COD_MOD = Datagrid.Rows(Li).Cells("COD_MOD").Value.ToString()
                mCTB.COD_SIT = Datagrid.Rows(Li).Cells("COD_SIT").Value.ToString()
                mCTB.SER = Datagrid.Rows(Li).Cells("SER").Value.ToString()
                mCTB.NUM_DOC = Datagrid.Rows(Li).Cells("NUM_DOC").Value.ToString()
                mCTB.COD_ITEM = Datagrid.Rows(Li).Cells("C170_COD_ITEM").Value.ToString.Trim()
                mCTB.NUM_ITEM = Datagrid.Rows(Li).Cells("C170_NUM_ITEM").Value.ToString()
                mCTB.VL_BC_ICMS = mDec_VL_UNIT_ULT
                mCTB.VL_OUTROS = "0.00"
                mCTB.UF = UF
                Dim mOrigemTela As String = ""
                If Datagrid.Rows(Li).Cells("IND_OPER").Value.ToString() = "0" Then 'RECEITA ICMS ST
                    mOrigemTela = "32"
                    mCTB.OrigemTela = mOrigemTela
                    mCTB.COD_AJ_APUR = COD_AJ_APUR_32
                    mCTB.ALIQ_ICMS = Datagrid.Rows(Li).Cells("C170_ALIQ_ICMS_ST_CADPROD").Value.ToString()
                    mCTB.VL_ICMS = mvalor_C197_VL_ICMS_ST_UNIT
                Else 'CUSTO ICMS ST
                    mOrigemTela = "34"
                    mCTB.OrigemTela = mOrigemTela
                    mCTB.COD_AJ_APUR = COD_AJ_APUR_34
                    mCTB.ALIQ_ICMS = Datagrid.Rows(Li).Cells("C170_ALIQ_ICMS_ST_CADPROD").Value.ToString().Trim().Replace("R$", "")
                    mCTB.VL_ICMS = mvalor_C197_VL_ICMS_ST_UNIT
                    If mFLG_CREDITA = True Then
                        mCTB.ExcluirRegistroC195(mOrigemTela, False)
                        mCTB.ExcluirRegistroC197(mOrigemTela)
                        Try
                            If MyVal(mvalor_C197_VL_ICMS_ST_UNIT) > 0 Then
                                mCTB.IncluirRegistroC195(mOrigemTela)
                                mCTB.IncluirRegistroC197(mOrigemTela)
                            End If
                        Catch ex As Exception
                            If MsgBox("Inclusão do Documento: " & mCTB.NUM_DOC & " no Regristro C195/C197 Não Efetuada. " & vbCrLf & "Continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                                Exit Function
                            End If
                        End Try
                    End If
                    mOrigemTela = "33"
                    mCTB.OrigemTela = mOrigemTela
                    mCTB.COD_AJ_APUR = COD_AJ_APUR_33
                    mCTB.ALIQ_ICMS = Datagrid.Rows(Li).Cells("C170_ALIQ_ICMS_CADPROD").Value.ToString().Trim().Replace("R$", "")
                    mCTB.VL_ICMS = mvalor_C197_VL_ICMS_UNIT
                End If
                If mFLG_CREDITA = True Then
                    mCTB.ExcluirRegistroC195(mOrigemTela, False)
                    mCTB.ExcluirRegistroC197(mOrigemTela)
                    Try
                        If MyVal(If(mOrigemTela = "32", mvalor_C197_VL_ICMS_ST_UNIT, mvalor_C197_VL_ICMS_UNIT)) > 0 Then
                            mCTB.IncluirRegistroC195(mOrigemTela)
                            mCTB.IncluirRegistroC197(mOrigemTela)
                        End If
                    Catch ex As Exception
                        If MsgBox("Inclusão do Documento: " & mCTB.NUM_DOC & " no Regristro C195/C197 Não Efetuada. " & vbCrLf & "Continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                            Exit Function
                        End If
                    End Try
                End If
            Next
            SalvarNotasParaTomadaDeCredito = True
        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
            gbStatus.Visible = False
        End Try
    End Function
#End Region

End Class
