Imports TORROREXFuncoes
Imports System.Data.OleDb
Partial Public Class CIAP
#Region "PROPRIEDADES"
#End Region

    '################################################################################################################################################
    '################################################################################################################################################
    Public Function AlterarRegistroG125() As Boolean
        Dim SalvoComSucesso As Boolean = False
        Try


            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = " delete	G125 with (rowlock)"
            SQL += " where	convert(varchar(4),Ano) + right('00'+convert(varchar(2),Mes),2) > " & Funcoes.aspas(ANO & MES)
            SQL += " and CaixaEntrada =" & Funcoes.aspas(CaixaEntrada)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "UPDATE G125"
            SQL += " SET"
            SQL += " DT_MOV=" & Funcoes.aspas(Format$(CDate(DT_MOV), "yyyy/MM/dd")) & ","
            SQL += " VL_IMOB_ICMS_OP=" & Funcoes.SQLDecimal(VL_IMOB_ICMS_OP) & ","
            SQL += " VL_IMOB_ICMS_ST=" & Funcoes.SQLDecimal(VL_IMOB_ICMS_ST) & ","
            SQL += " VL_IMOB_ICMS_FRT=" & Funcoes.SQLDecimal(VL_IMOB_ICMS_FRT) & ","
            SQL += " VL_IMOB_ICMS_DIF=" & Funcoes.SQLDecimal(VL_IMOB_ICMS_DIF) & ","
            SQL += " NUM_PARC=" & Funcoes.SQLDecimal(NUM_PARC) & ","
            SQL += " VL_PARC_PASS=" & Funcoes.SQLDecimal(VL_PARC_PASS)
            SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " AND ANO=" & CInt(ANO)
            SQL += " AND MES=" & CInt(MES)
            SQL += " AND COD_IND_BEM=" & Funcoes.aspas(COD_IND_BEM)
            SQL += " AND TIPO_MOV=" & Funcoes.aspas(TIPO_MOV)

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            If DB.State = ConnectionState.Open Then DB.Close()
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message(), MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function


        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        SalvoComSucesso = True
        Return SalvoComSucesso


    End Function
    '=======================================================================================================================================

    Public Function AlterarRegistroG126() As Boolean
        Dim SalvoComSucesso As Boolean = False
        Try


            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "UPDATE G126"
            SQL += " SET"
            SQL += " DT_INI=" & Funcoes.aspas(Format$(CDate(DT_INI), "yyyy/MM/dd")) & ","
            SQL += " DT_FIM=" & Funcoes.aspas(Format$(CDate(DT_FIN), "yyyy/MM/dd")) & ","
            SQL += " VL_PARC_PASS=" & Funcoes.SQLDecimal(VL_PARC_PASS) & ","
            SQL += " VL_TRIB_OC=" & Funcoes.SQLDecimal(VL_TRIB_OC) & ","
            SQL += " VL_TOTAL=" & Funcoes.SQLDecimal(VL_TOTAL) & ","
            SQL += " IND_PER_SAI=" & Funcoes.SQLDecimal(IND_PER_SAI) & ","
            SQL += " VL_PARC_APROP=" & Funcoes.SQLDecimal(VL_PARC_APROP)

            SQL += " WHERE CaixaEntrada=" & Funcoes.aspas(CaixaEntrada)
            SQL += " AND ANO=" & CInt(ANO)
            SQL += " AND MES=" & CInt(MES)
            SQL += " AND COD_IND_BEM=" & Funcoes.aspas(COD_IND_BEM)
            SQL += " AND TIPO_MOV=" & Funcoes.aspas(TIPO_MOV)
            SQL += " AND NUM_PARC=" & Funcoes.aspas(NUM_PARC)


            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            If DB.State = ConnectionState.Open Then DB.Close()
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message(), MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function


        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        SalvoComSucesso = True
        Return SalvoComSucesso


    End Function
    '=======================================================================================================================================
    Public Function AlterarRegistroG130() As Boolean
        Dim SalvoComSucesso As Boolean = False
        Try


            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "UPDATE G130"
            SQL += " SET"
            SQL += " DT_DOC=" & Funcoes.aspas(Format$(CDate(DT_DOC), "yyyy/MM/dd")) & ","
            SQL += " NroLRE=" & Funcoes.aspas(NroLRE) & ","
            SQL += " FolhaLRE=" & Funcoes.aspas(FolhaLRE) & ","
            SQL += " NUM_DA=" & Funcoes.aspas(NUM_DA) & ","
            SQL += " QTDE=" & Funcoes.aspas(QTDE) & ","
            SQL += " UNID=" & Funcoes.aspas(UNID) & ","
            SQL += " COD_ITEM=" & Funcoes.aspas(COD_ITEM)

            SQL += " WHERE CaixaEntrada=" & Funcoes.aspas(CaixaEntrada)
            SQL += " AND ANO=" & CInt(ANO)
            SQL += " AND MES=" & CInt(MES)
            SQL += " AND COD_IND_BEM=" & Funcoes.aspas(COD_IND_BEM)
            SQL += " AND TIPO_MOV=" & Funcoes.aspas(TIPO_MOV)
            SQL += " AND IND_EMIT=" & Funcoes.aspas(IND_EMIT)
            SQL += " AND COD_PART=" & Funcoes.aspas(COD_PART)
            SQL += " AND COD_MOD=" & Funcoes.aspas(COD_MOD)
            SQL += " AND SERIE=" & Funcoes.aspas(SERIE)
            SQL += " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
            SQL += " AND CHV_NFE_CTE=" & Funcoes.aspas(CHV_NFE_CTE)
            SQL += " AND NUM_ITEM=" & Funcoes.aspas(NUM_ITEM)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            If DB.State = ConnectionState.Open Then DB.Close()
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message(), MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function


        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        SalvoComSucesso = True
        Return SalvoComSucesso


    End Function
    '=======================================================================================================================================
    Public Function ExcluirRegistroG125() As Boolean
        Dim SalvoComSucesso As Boolean = False
        Try


            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "DELETE G125"
            SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " AND ANO=" & CInt(ANO)
            SQL += " AND MES=" & CInt(MES)
            SQL += " AND COD_IND_BEM=" & Funcoes.aspas(COD_IND_BEM)
            SQL += " AND TIPO_MOV=" & Funcoes.aspas(TIPO_MOV)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            '----------------------------------------------------------------------------------------------------


            SQL = "DELETE G126"

            SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " AND ANO=" & CInt(ANO)
            SQL += " AND MES=" & CInt(MES)
            SQL += " AND COD_IND_BEM=" & Funcoes.aspas(COD_IND_BEM)
            SQL += " AND TIPO_MOV=" & Funcoes.aspas(TIPO_MOV)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            '----------------------------------------------------------------------------------------------------

            SQL = "DELETE G130"
            SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " AND ANO=" & CInt(ANO)
            SQL += " AND MES=" & CInt(MES)
            SQL += " AND COD_IND_BEM=" & Funcoes.aspas(COD_IND_BEM)
            SQL += " AND TIPO_MOV=" & Funcoes.aspas(TIPO_MOV)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            '----------------------------------------------------------------------------------------------------

            SQL = "DELETE G140"
            SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " AND ANO=" & CInt(ANO)
            SQL += " AND MES=" & CInt(MES)
            SQL += " AND COD_IND_BEM=" & Funcoes.aspas(COD_IND_BEM)
            SQL += " AND TIPO_MOV=" & Funcoes.aspas(TIPO_MOV)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            Dim leitora As New TORROREXFuncoes.DadosSPED(Me.ConnectionStringMYGASGER, Me.ConnectionStringCENTRALIZADOR, Me.ConnectionStringSPED, Me.CaixaEntrada)
            leitora.LEVAR_GravaLogOperacoes(Now(), Me.Usuario, "CIAP", "E", "G125/G126/G130 - COD_IND_BEM: " & Me.COD_IND_BEM & " TIPO_MOV:" & Me.TIPO_MOV)

            If DB.State = ConnectionState.Open Then DB.Close()
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message(), MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function


        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        SalvoComSucesso = True
        Return SalvoComSucesso


    End Function
    '=======================================================================================================================================
    Public Function ExcluirRegistroG126() As Boolean
        Dim SalvoComSucesso As Boolean = False
        Try


            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "DELETE G126"
            SQL += " WHERE CaixaEntrada=" & Funcoes.aspas(CaixaEntrada)
            SQL += " AND ANO=" & CInt(ANO)
            SQL += " AND MES=" & CInt(MES)
            SQL += " AND COD_IND_BEM=" & Funcoes.aspas(COD_IND_BEM)
            SQL += " AND TIPO_MOV=" & Funcoes.aspas(TIPO_MOV)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "DELETE G130"
            SQL += " WHERE CaixaEntrada=" & Funcoes.aspas(CaixaEntrada)
            SQL += " AND ANO=" & CInt(ANO)
            SQL += " AND MES=" & CInt(MES)
            SQL += " AND COD_IND_BEM=" & Funcoes.aspas(COD_IND_BEM)
            SQL += " AND TIPO_MOV=" & Funcoes.aspas(TIPO_MOV)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            Dim leitora As New TORROREXFuncoes.DadosSPED(Me.ConnectionStringMYGASGER, Me.ConnectionStringCENTRALIZADOR, Me.ConnectionStringSPED, Me.CaixaEntrada)
            leitora.LEVAR_GravaLogOperacoes(Now(), Me.Usuario, "CIAP", "E", "G126/G130 - COD_IND_BEM: " & Me.COD_IND_BEM & " TIPO_MOV:" & Me.TIPO_MOV)

            If DB.State = ConnectionState.Open Then DB.Close()
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message(), MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function


        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        SalvoComSucesso = True
        Return SalvoComSucesso


    End Function
End Class
