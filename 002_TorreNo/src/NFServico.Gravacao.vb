Imports TorreNo.Funcoes
Imports System.Data.OleDb

Partial Public Class NFServico

    Public Sub SalvarNotaGeral(ByVal Acao As String, ByRef DataGridItens As DataGridView, ByRef NFP As Boolean,
                               ByVal modoBackground As Boolean, ByVal BaseSPED As Boolean, ByVal Usuario As String)


        Try

            If VerificaCompetenciaFechadaNFServico(CaixaEntrada, ANO, MES) <> "A" Then
                Throw New System.Exception("A competência encontra-se FECHADA!")
            End If

            Dim Part As New TORROREXFuncoes.Participante(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED)


            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            objTran = DB.BeginTransaction
            cmd.Transaction = objTran

            If modoBackground = True Then

                If BaseSPED = True Then
                    SQL = "DELETE FROM A100"
                    SQL += " WHERE CaixaEntrada = " & aspas(CaixaEntrada)
                    SQL += " AND ANO=" & aspas(Me.ANO)
                    SQL += " AND MES=" & aspas(Me.MES)
                    SQL += " AND IND_OPER=" & aspas(Me.IND_OPER)
                    SQL += " AND IND_EMIT=" & aspas(Me.IND_EMIT)
                    SQL += " AND COD_PART=" & aspas(Me.COD_PART)
                    SQL += " AND COD_SIT=" & aspas(Me.COD_SIT)
                    SQL += " AND SER=" & aspas(Me.SER)
                    SQL += " AND SUB=" & aspas(Me.OSUB)
                    SQL += " AND NUM_DOC=" & aspas(Me.NUM_DOC)
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                Else
                    SQL = "DELETE FROM Buffer_A100"
                    SQL += " WHERE CaixaEntrada = " & aspas(CaixaEntrada)
                    SQL += " AND ANO=" & aspas(Me.ANO)
                    SQL += " AND MES=" & aspas(Me.MES)
                    SQL += " AND IND_OPER=" & aspas(Me.IND_OPER)
                    SQL += " AND IND_EMIT=" & aspas(Me.IND_EMIT)
                    SQL += " AND COD_PART=" & aspas(Me.COD_PART)
                    SQL += " AND COD_SIT=" & aspas(Me.COD_SIT)
                    SQL += " AND SER=" & aspas(Me.SER)
                    SQL += " AND SUB=" & aspas(Me.OSUB)
                    SQL += " AND NUM_DOC=" & aspas(Me.NUM_DOC)
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()


                End If

            End If

            If BaseSPED = True Then

                If Acao = "I" Then

                    SQL = "INSERT INTO A100("
                    SQL += "CaixaEntrada,"
                    SQL += "ANO,"
                    SQL += "MES,"
                    SQL += "IND_OPER,"
                    SQL += "IND_EMIT,"
                    SQL += "COD_PART,"
                    SQL += "COD_SIT,"
                    SQL += "SER,"
                    SQL += "SUB,"
                    SQL += "NUM_DOC,"
                    SQL += "CHV_NFSE,"
                    SQL += "Discriminacao,"
                    SQL += "DT_DOC,"
                    SQL += "DT_EXE_SERV,"
                    SQL += "DT_PGTO,"
                    SQL += "VL_DOC,"
                    SQL += "IND_PGTO,"
                    SQL += "VL_DESC,"
                    SQL += "VL_BC_PIS,"
                    SQL += "VL_PIS,"
                    SQL += "VL_BC_COFINS,"
                    SQL += "VL_COFINS,"
                    SQL += "VL_PIS_RET,"
                    SQL += "VL_COFINS_RET,"
                    SQL += "VL_ISS,"
                    SQL += "Aliq_ISS,"
                    SQL += "Cod_Servico,"
                    SQL += "VL_IRRF_RET,"
                    SQL += "VL_INSS_RET,"
                    SQL += "ISS_RET,"
                    SQL += "VL_CSLL_RET,"
                    SQL += "COD_ATIV_ECON,"
                    SQL += "OrigemInformacao,"
                    SQL += "TipoRetencao,"
                    SQL += "Usuario,"
                    SQL += "DataInclusao"
                    SQL += ") VALUES ("
                    SQL += aspas(Me.CaixaEntrada) + ","
                    SQL += aspas(Me.ANO) + ","
                    SQL += aspas(Me.MES) + ","
                    SQL += aspas(Me.IND_OPER) + ","
                    SQL += aspas(Me.IND_EMIT) + ","
                    SQL += aspas(Me.COD_PART) + ","
                    SQL += aspas(Me.COD_SIT) + ","
                    SQL += aspas(Me.SER) + ","
                    SQL += aspas(Me.OSUB) + ","
                    SQL += aspas(Me.NUM_DOC) + ","
                    SQL += aspas(Me.CHV_NFSE) + ","
                    SQL += aspas(Me.Discriminacao) + ","
                    SQL += aspas(Format(CDate(Me.DT_DOC), "yyyy/MM/dd")) + ","
                    SQL += aspas(Format(CDate(Me.DT_EXE_SERV), "yyyy/MM/dd")) + ","
                    SQL += aspas(Format(CDate(Me.DT_PGTO), "yyyy/MM/dd")) + ","
                    SQL += SQLDecimal(Me.VL_DOC) & ","
                    SQL += aspas(Me.IND_PGTO) + ","
                    SQL += SQLDecimal(Me.VL_DESC) & ","
                    SQL += SQLDecimal(Me.VL_BC_PIS) & ","
                    SQL += SQLDecimal(Me.VL_PIS) & ","
                    SQL += SQLDecimal(Me.VL_BC_COFINS) & ","
                    SQL += SQLDecimal(Me.VL_COFINS) & ","
                    SQL += SQLDecimal(Me.VL_PIS_RET) & ","
                    SQL += SQLDecimal(Me.VL_COFINS_RET) & ","
                    SQL += SQLDecimal(Me.VL_ISS) & ","
                    SQL += SQLDecimal(Me.Aliq_ISS) & ","
                    SQL += aspas(Me.Cod_Servico) + ","
                    SQL += SQLDecimal(Me.VL_IRRF_RET) & ","
                    SQL += SQLDecimal(Me.VL_INSS_RET) & ","
                    SQL += SQLDecimal(Me.ISS_RET) & ","
                    SQL += SQLDecimal(Me.VL_CSLL_RET) & ","
                    SQL += aspas(Me.COD_ATIV_ECON) + ","
                    SQL += aspas(Me.OrigemInformacao) + ","
                    SQL += aspas(Me.TipoRetencao) + ","
                    SQL += aspas(Usuario) + ","
                    SQL += "Getdate()"
                    SQL += ")"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                ElseIf Acao = "A" Then


                    SQL = "UPDATE A100 SET"
                    SQL += " CHV_NFSE=" & aspas(Me.CHV_NFSE) + ","
                    SQL += " Discriminacao=" & aspas(Me.Discriminacao) + ","
                    SQL += " DT_DOC=" & aspas(Format(CDate(Me.DT_DOC), "yyyy/MM/dd")) + ","
                    SQL += " DT_EXE_SERV=" & aspas(Format(CDate(Me.DT_EXE_SERV), "yyyy/MM/dd")) + ","
                    SQL += " DT_PGTO=" & aspas(Format(CDate(Me.DT_PGTO), "yyyy/MM/dd")) + ","
                    SQL += " VL_DOC=" & SQLDecimal(Me.VL_DOC) & ","
                    SQL += " IND_PGTO=" & aspas(Me.IND_PGTO) + ","
                    SQL += " VL_DESC=" & SQLDecimal(Me.VL_DESC) & ","
                    SQL += " VL_BC_PIS=" & SQLDecimal(Me.VL_BC_PIS) & ","
                    SQL += " VL_PIS=" & SQLDecimal(Me.VL_PIS) & ","
                    SQL += " VL_BC_COFINS=" & SQLDecimal(Me.VL_BC_COFINS) & ","
                    SQL += " VL_COFINS=" & SQLDecimal(Me.VL_COFINS) & ","
                    SQL += " VL_PIS_RET=" & SQLDecimal(Me.VL_PIS_RET) & ","
                    SQL += " VL_COFINS_RET=" & SQLDecimal(Me.VL_COFINS_RET) & ","
                    SQL += " VL_ISS=" & SQLDecimal(Me.VL_ISS) & ","
                    SQL += " Aliq_ISS=" & SQLDecimal(Me.Aliq_ISS) & ","
                    SQL += " Cod_Servico=" & aspas(Me.Cod_Servico) + ","
                    SQL += " VL_IRRF_RET=" & SQLDecimal(Me.VL_IRRF_RET) & ","
                    SQL += " VL_INSS_RET=" & SQLDecimal(Me.VL_INSS_RET) & ","
                    SQL += " ISS_RET=" & SQLDecimal(Me.ISS_RET) & ","
                    SQL += " VL_CSLL_RET=" & SQLDecimal(Me.VL_CSLL_RET) & ","
                    SQL += " COD_ATIV_ECON=" & aspas(Me.COD_ATIV_ECON) + ","
                    SQL += " TipoRetencao=" & aspas(Me.TipoRetencao)
                    SQL += " WHERE CaixaEntrada = " & aspas(CaixaEntrada)
                    SQL += " AND ANO=" & aspas(Me.ANO)
                    SQL += " AND MES=" & aspas(Me.MES)
                    SQL += " AND IND_OPER=" & aspas(Me.IND_OPER)
                    SQL += " AND IND_EMIT=" & aspas(Me.IND_EMIT)
                    SQL += " AND COD_PART=" & aspas(Me.COD_PART)
                    SQL += " AND COD_SIT=" & aspas(Me.COD_SIT)
                    SQL += " AND SER=" & aspas(Me.SER)
                    SQL += " AND SUB=" & aspas(Me.OSUB)
                    SQL += " AND NUM_DOC=" & aspas(Me.NUM_DOC)
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                End If


                '******************************ITENS DO DOCUMENTO
                SQL = "DELETE FROM A170"
                SQL += " WHERE CaixaEntrada = " & aspas(CaixaEntrada)
                SQL += " AND ANO=" & aspas(Me.ANO)
                SQL += " AND MES=" & aspas(Me.MES)
                SQL += " AND IND_OPER=" & aspas(Me.IND_OPER)
                SQL += " AND IND_EMIT=" & aspas(Me.IND_EMIT)
                SQL += " AND COD_PART=" & aspas(Me.COD_PART)
                SQL += " AND COD_SIT=" & aspas(Me.COD_SIT)
                SQL += " AND SER=" & aspas(Me.SER)
                SQL += " AND SUB=" & aspas(Me.OSUB)
                SQL += " AND NUM_DOC=" & aspas(Me.NUM_DOC)
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                Dim adiciona As Boolean

                For L As Integer = 0 To DataGridItens.Rows.Count - 1

                    adiciona = True

                    If IsDBNull(DataGridItens.Rows(L).Cells("DESCR_COMPL").Value) = True Or DataGridItens.Rows(L).Cells("DESCR_COMPL").Value Is Nothing Then
                        adiciona = False
                    End If

                    If adiciona = True Then

                        SQL = "INSERT INTO A170("
                        SQL += "CaixaEntrada,"
                        SQL += "ANO,"
                        SQL += "MES,"
                        SQL += "IND_OPER,"
                        SQL += "IND_EMIT,"
                        SQL += "COD_PART,"
                        SQL += "COD_SIT,"
                        SQL += "SER,"
                        SQL += "SUB,"
                        SQL += "NUM_DOC,"
                        SQL += "NUM_ITEM,"
                        SQL += "COD_ITEM,"
                        SQL += "DESCR_COMPL,"
                        SQL += "VL_ITEM,"
                        SQL += "VL_DESC,"
                        SQL += "NAT_BC_CRED,"
                        SQL += "IND_ORIG_CRED,"
                        SQL += "CST_PIS,"
                        SQL += "VL_BC_PIS,"
                        SQL += "ALIQ_PIS,"
                        SQL += "VL_PIS,"
                        SQL += "CST_COFINS,"
                        SQL += "VL_BC_COFINS,"
                        SQL += "ALIQ_COFINS,"
                        SQL += "VL_COFINS,"
                        SQL += "COD_CTA,"
                        SQL += "COD_CCUS,"
                        SQL += "CodContribuicao,"
                        SQL += "NatRecPIS,"
                        SQL += "NatRecCOFINS,"
                        SQL += "CodCred"
                        SQL += ") VALUES ("
                        SQL += aspas(Me.CaixaEntrada) + ","
                        SQL += aspas(Me.ANO) + ","
                        SQL += aspas(Me.MES) + ","
                        SQL += aspas(Me.IND_OPER) + ","
                        SQL += aspas(Me.IND_EMIT) + ","
                        SQL += aspas(Me.COD_PART) + ","
                        SQL += aspas(Me.COD_SIT) + ","
                        SQL += aspas(Me.SER) + ","
                        SQL += aspas(Me.OSUB) + ","
                        SQL += aspas(Me.NUM_DOC) + ","
                        SQL += aspas(Format(L + 1, "00")) + ","
                        SQL += aspas(DataGridItens.Rows(L).Cells("COD_ITEM").Value.ToString.Trim) + ","
                        SQL += aspas(DataGridItens.Rows(L).Cells("DESCR_COMPL").Value.ToString.Trim) + ","
                        SQL += SQLDecimal(DataGridItens.Rows(L).Cells("VL_ITEM").Value.ToString) & ","
                        SQL += SQLDecimal(DataGridItens.Rows(L).Cells("VL_DESC").Value.ToString) & ","

                        If Me.IND_OPER = "0" Then

                            SQL += aspas(IIf(DataGridItens.Rows(L).Cells("NAT_BC_CRED").Value.ToString.Trim.Length > 1, Mid(DataGridItens.Rows(L).Cells("NAT_BC_CRED").Value.ToString.Trim, 1, 2), "")) + ","
                            SQL += aspas(IIf(DataGridItens.Rows(L).Cells("IND_ORIG_CRED").Value.ToString.Trim.Length > 0, Mid(DataGridItens.Rows(L).Cells("IND_ORIG_CRED").Value.ToString.Trim, 1, 1), "")) + ","

                        Else

                            SQL += aspas("") + ","
                            SQL += aspas("") + ","

                        End If

                        SQL += aspas(IIf(DataGridItens.Rows(L).Cells("CST_PIS").Value.ToString.Trim.Length > 1, Mid(DataGridItens.Rows(L).Cells("CST_PIS").Value.ToString.Trim, 1, 2), "")) + ","
                        SQL += SQLDecimal(DataGridItens.Rows(L).Cells("VL_BC_PIS").Value.ToString) & ","
                        SQL += SQLDecimal(DataGridItens.Rows(L).Cells("ALIQ_PIS").Value.ToString) & ","
                        SQL += SQLDecimal(DataGridItens.Rows(L).Cells("VL_PIS").Value.ToString) & ","
                        SQL += aspas(IIf(DataGridItens.Rows(L).Cells("CST_COFINS").Value.ToString.Trim.Length > 1, Mid(DataGridItens.Rows(L).Cells("CST_COFINS").Value.ToString.Trim, 1, 2), "")) + ","
                        SQL += SQLDecimal(DataGridItens.Rows(L).Cells("VL_BC_COFINS").Value.ToString) & ","
                        SQL += SQLDecimal(DataGridItens.Rows(L).Cells("ALIQ_COFINS").Value.ToString) & ","
                        SQL += SQLDecimal(DataGridItens.Rows(L).Cells("VL_COFINS").Value.ToString) & ","
                        SQL += aspas(DataGridItens.Rows(L).Cells("COD_CTA").Value.ToString.Trim) + ","
                        SQL += aspas(DataGridItens.Rows(L).Cells("COD_CCUS").Value.ToString.Trim) + ","
                        SQL += aspas(Me.CodContribuicao) + ","
                        SQL += aspas(Me.NatRecPIS) + ","
                        SQL += aspas(Me.NatRecCOFINS) + ","
                        SQL += aspas(Me.CodCred)
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()

                    End If

                Next

            Else

                SQL = "DELETE FROM Buffer_A100"
                SQL += " WHERE CaixaEntrada = " & aspas(CaixaEntrada)
                SQL += " AND ANO=" & aspas(Me.ANO)
                SQL += " AND MES=" & aspas(Me.MES)
                SQL += " AND IND_OPER=" & aspas(Me.IND_OPER)
                SQL += " AND IND_EMIT=" & aspas(Me.IND_EMIT)
                SQL += " AND COD_PART=" & aspas(Me.COD_PART)
                SQL += " AND COD_SIT=" & aspas(Me.COD_SIT)
                SQL += " AND SER=" & aspas(Me.SER)
                SQL += " AND SUB=" & aspas(Me.OSUB)
                SQL += " AND NUM_DOC=" & aspas(Me.NUM_DOC)
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                Dim adiciona As Boolean

                For L As Integer = 0 To DataGridItens.Rows.Count - 1

                    adiciona = True

                    If IsDBNull(DataGridItens.Rows(L).Cells("DESCR_COMPL").Value) = True Or DataGridItens.Rows(L).Cells("DESCR_COMPL").Value Is Nothing Then
                        adiciona = False
                    End If

                    If adiciona = True Then

                        SQL = "INSERT INTO Buffer_A100("

                        SQL += "CaixaEntrada,"
                        SQL += "CaixaEntradaMatriz,"
                        SQL += "ANO,"
                        SQL += "MES,"
                        SQL += "IND_OPER,"
                        SQL += "IND_EMIT,"
                        SQL += "COD_PART,"
                        SQL += "COD_SIT,"
                        SQL += "SER,"
                        SQL += "SUB,"
                        SQL += "NUM_DOC,"
                        SQL += "CHV_NFSE,"
                        SQL += "Discriminacao,"
                        SQL += "DT_DOC,"
                        SQL += "DT_EXE_SERV,"
                        SQL += "DT_PGTO,"
                        SQL += "VL_DOC,"
                        SQL += "IND_PGTO,"
                        SQL += "VL_PIS_RET,"
                        SQL += "VL_COFINS_RET,"
                        SQL += "VL_ISS,"
                        SQL += "CodContribuicao,"
                        SQL += "NatRec,"
                        SQL += "CodCred,"
                        SQL += "TipoRetencao,"
                        SQL += "A170_NUM_ITEM,"
                        SQL += "A170_COD_ITEM,"
                        SQL += "A170_DESCR_COMPL,"
                        SQL += "A170_VL_ITEM,"
                        SQL += "A170_VL_DESC,"
                        SQL += "A170_NAT_BC_CRED,"
                        SQL += "A170_IND_ORIG_CRED,"
                        SQL += "A170_CST_PIS,"
                        SQL += "A170_VL_BC_PIS,"
                        SQL += "A170_ALIQ_PIS,"
                        SQL += "A170_VL_PIS,"
                        SQL += "A170_CST_COFINS,"
                        SQL += "A170_VL_BC_COFINS,"
                        SQL += "A170_ALIQ_COFINS,"
                        SQL += "A170_VL_COFINS,"
                        SQL += "A170_COD_CTA,"
                        SQL += "A170_COD_CCUS,"
                        SQL += "COD_ATIV_ECON,"
                        SQL += "PART_NOME,"
                        SQL += "PART_ENDERECO,"
                        SQL += "PART_NUM,"
                        SQL += "PART_BAIRRO,"
                        SQL += "PART_COD_MUN,"
                        SQL += "PART_COD_PAIS,"
                        SQL += "PART_IE,"
                        SQL += "PART_SUFRAMA,"
                        SQL += "PART_COMPL,"
                        SQL += "PART_UF,"
                        SQL += "Aliq_ISS,"
                        SQL += "Cod_Servico,"
                        SQL += "VL_IRRF_RET,"
                        SQL += "VL_INSS_RET,"
                        SQL += "ISS_RET,"
                        SQL += "VL_CSLL_RET,"
                        SQL += "OrigemInformacao,"
                        SQL += "Usuario,"
                        SQL += "DataInclusao"
                        SQL += ") VALUES ("
                        SQL += aspas(Me.CaixaEntrada) + ","
                        SQL += aspas(Left(Me.CaixaEntrada, 8)) + ","
                        SQL += aspas(Me.ANO) + ","
                        SQL += aspas(Me.MES) + ","
                        SQL += aspas(Me.IND_OPER) + ","
                        SQL += aspas(Me.IND_EMIT) + ","
                        SQL += aspas(Me.COD_PART) + ","
                        SQL += aspas(Me.COD_SIT) + ","
                        SQL += aspas(Me.SER) + ","
                        SQL += aspas(Me.OSUB) + ","
                        SQL += aspas(Me.NUM_DOC) + ","
                        SQL += aspas(Me.CHV_NFSE) + ","
                        SQL += aspas(Me.Discriminacao) + ","
                        SQL += aspas(Format(CDate(Me.DT_DOC), "yyyy/MM/dd")) + ","
                        SQL += aspas(Format(CDate(Me.DT_EXE_SERV), "yyyy/MM/dd")) + ","
                        SQL += aspas(Format(CDate(Me.DT_PGTO), "yyyy/MM/dd")) + ","
                        SQL += SQLDecimal(Me.VL_DOC) & ","
                        SQL += aspas(Me.IND_PGTO) + ","
                        SQL += SQLDecimal(Me.VL_PIS_RET) & ","
                        SQL += SQLDecimal(Me.VL_COFINS_RET) & ","
                        SQL += SQLDecimal(Me.VL_ISS) & ","
                        SQL += aspas(Me.CodContribuicao) + ","
                        SQL += "'',"
                        SQL += aspas(Me.CodCred) + ","
                        SQL += aspas(Me.TipoRetencao) + ","
                        SQL += aspas(Format(L + 1, "00")) + ","

                        If Me.COD_ITEM <> "" Then
                            SQL += aspas(Me.COD_ITEM) + ","
                        Else
                            SQL += aspas(DataGridItens.Rows(L).Cells("COD_ITEM").Value.ToString.Trim) + ","
                        End If

                        SQL += aspas(DataGridItens.Rows(L).Cells("DESCR_COMPL").Value.ToString.Trim) + ","
                        SQL += SQLDecimal(DataGridItens.Rows(L).Cells("VL_ITEM").Value.ToString) & ","
                        SQL += SQLDecimal(DataGridItens.Rows(L).Cells("VL_DESC").Value.ToString) & ","

                        If Me.IND_OPER = "0" Then

                            SQL += aspas(Mid(DataGridItens.Rows(L).Cells("NAT_BC_CRED").Value.ToString.Trim, 1, 2)) + ","


                            If DataGridItens.Rows(L).Cells("IND_ORIG_CRED").Value IsNot Nothing AndAlso Not IsDBNull(DataGridItens.Rows(L).Cells("IND_ORIG_CRED").Value) Then
                                SQL += aspas(Mid(DataGridItens.Rows(L).Cells("IND_ORIG_CRED").Value.ToString.Trim, 1, 1)) + ","
                            Else
                                SQL += aspas("") + ","
                            End If

                        Else

                            SQL += aspas("") + ","
                            SQL += aspas("") + ","

                        End If

                        SQL += aspas(DataGridItens.Rows(L).Cells("CST_PIS").Value.ToString.Trim.PadLeft(2, "0"c).Substring(0, 2)) + ","
                        SQL += SQLDecimal(DataGridItens.Rows(L).Cells("VL_BC_PIS").Value.ToString) & ","
                        SQL += SQLDecimal(DataGridItens.Rows(L).Cells("ALIQ_PIS").Value.ToString) & ","
                        SQL += SQLDecimal(DataGridItens.Rows(L).Cells("VL_PIS").Value.ToString) & ","
                        SQL += aspas(DataGridItens.Rows(L).Cells("CST_COFINS").Value.ToString.Trim.PadLeft(2, "0"c).Substring(0, 2)) + ","
                        SQL += SQLDecimal(DataGridItens.Rows(L).Cells("VL_BC_COFINS").Value.ToString) & ","
                        SQL += SQLDecimal(DataGridItens.Rows(L).Cells("ALIQ_COFINS").Value.ToString) & ","
                        SQL += SQLDecimal(DataGridItens.Rows(L).Cells("VL_COFINS").Value.ToString) & ","
                        SQL += aspas(DataGridItens.Rows(L).Cells("COD_CTA").Value.ToString.Trim) + ","
                        SQL += aspas(DataGridItens.Rows(L).Cells("COD_CCUS").Value.ToString.Trim) + ","
                        SQL += aspas(Me.COD_ATIV_ECON) + ","
                        SQL += aspas(Me.RazaoSocial) + ","
                        SQL += aspas(Me.Endereco) + ","
                        SQL += aspas(Me.Numero) + ","
                        SQL += aspas(Me.Bairro) + ","
                        SQL += aspas(Me.CodMunicipio) + ","
                        SQL += aspas(Me.CodPais) + ","
                        SQL += aspas(Me.IE) + ","
                        SQL += aspas(Me.Suframa) + ","
                        SQL += aspas(Me.COMPL) + ","
                        SQL += aspas(Me.UFPart) + ","
                        SQL += SQLDecimal(Me.Aliq_ISS) & ","
                        SQL += aspas(Me.Cod_Servico) + ","
                        SQL += SQLDecimal(Me.VL_IRRF_RET) & ","
                        SQL += SQLDecimal(Me.VL_INSS_RET) & ","
                        SQL += SQLDecimal(Me.ISS_RET) & ","
                        SQL += SQLDecimal(Me.VL_CSLL_RET) & ","
                        SQL += aspas(Me.OrigemInformacao) + ","
                        SQL += aspas(Usuario) + ","
                        SQL += "Getdate()"
                        SQL += ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()

                    End If

                Next

            End If


            Dim Pais As String = ""

            If Me.CodPais = "1058" Or Me.CodPais.Trim.Length = 0 Then
                Me.CodPais = "1058"
                Pais = "BRASIL"
            End If

            If Me.COD_PART.Trim.Length = 14 Then

                If String.IsNullOrEmpty(Me.IE) = True Then
                    Me.IE = "ISENTO"
                End If

            ElseIf Me.COD_PART.Trim.Length = 11 Then

                If Part.SelectParticipanteProdutorRural(Me.COD_PART.Trim) = False Then
                    Me.IE = ""
                End If

            End If

            Try

                Part.SalvarParticipante("TELA_NFS", "SALVAR_NOTA_GERAL", Me.COD_PART.Trim, Me.RazaoSocial.Trim, Me.Endereco.Trim, Me.Numero.Trim, "", Me.Bairro.Trim, Me.CodMunicipio.Trim, "", Me.CodPais.Trim, Pais, "", Me.UFPart.Trim, "", "", Me.IE.Trim, "", Me.Suframa.Trim, "", "", "N", "N", "N", "N", "N", "N", "N", "N", "N", "N", "N", "", "0.00", "", "", "", "", "", "TSPED - Salvando A100", "", "", "", "", "N", "", "", "N", "N", "N")

            Catch ex As Exception
                Throw
            End Try

            objTran.Commit()

        Catch ex1 As OleDbException
            Dim message As String = ex1.Message

            Try
                If objTran IsNot Nothing Then objTran.Rollback()
            Catch
            End Try

            Throw New System.Exception("Aviso do Banco de Dados: " & message)

        Catch ex As Exception

            Dim message As String = ex.Message

            Throw New System.Exception(message)


        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try


    End Sub

End Class
