' Reads asset-credit bookkeeping records for one entry box through OleDb, either into the class's
' own properties, into a grid or table, or as text. Most methods share the class-level DB
' connection, cmd command, SQL text and RS reader, so each one clears cmd.Parameters before adding
' new ones, opens DB only when it is closed, and closes it again in Finally. Because OleDb
' parameters are positional, each AddWithValue is placed right after the "?" it fills, and null
' values are sent as empty strings. RelatorioG110 and TrazBensSemG130G140 use their own
' connections instead. RelatorioG110 wraps any error in a new Exception and throws it; the other
' methods show a MsgBox and return their default result.
Imports System.Data.OleDb

Partial Public Class CIAP
#Region "Variáveis Privadas"

#End Region
    ''' <summary>
    ''' Fills the caller's table with one row per G125 movement of the period in ANO, MES and
    ''' CaixaEntrada, joined to its G110 header and its CadastroAtivoImobilizado entry. It uses a
    ''' connection built from ConnectionStringSPED, so it does not touch the shared DB, cmd or SQL.
    ''' </summary>
    Sub RelatorioG110(ByRef Tabela As DataTable)
        Dim dtAdapterG110 As New OleDbDataAdapter
        Dim cmdG110 As New OleDbCommand
        Dim DBG110 As New OleDbConnection
        Dim sqlG110 As String = ""

        cmdG110.Connection = DBG110

        Try
            DBG110.ConnectionString = ConnectionStringSPED

            If (DBG110.State = ConnectionState.Closed) Then DBG110.Open()

            sqlG110 &= "select	g1.ANO, "
            sqlG110 &= "		g1.MES,  "
            sqlG110 &= "		g1.CAIXAENTRADA, "
            ' TOP 1 keeps the subquery scalar even if one identifier has several names; with no
            ' match the column is NULL.
            sqlG110 &= "		DESCCAIXAENTRADA = (SELECT TOP 1 NOME FROM RFDCAIXAENTRADA R WHERE R.IDENTIFICACAO = g1.CaixaEntrada), "
            sqlG110 &= "		g1.DT_INI, "
            sqlG110 &= "		g1.DT_FIN, "
            sqlG110 &= "		g2.COD_IND_BEM, "
            sqlG110 &= "		g3.Descricao,"
            sqlG110 &= "		DATAIMOBILIZACAOBEM, "
            ' Total asset value is the sum of the four ICMS parts, e.g. 100 + 20 + 5 + 0 = 125; in
            ' SQL arithmetic a NULL in any part makes the whole sum NULL.
            sqlG110 &= "       VALORBEM = (g2.VL_IMOB_ICMS_OP + g2.VL_IMOB_ICMS_ST + g2.VL_IMOB_ICMS_FRT + g2.VL_IMOB_ICMS_DIF),"
            sqlG110 &= "		g2.VL_IMOB_ICMS_OP, "
            sqlG110 &= "		g2.VL_IMOB_ICMS_ST, "
            sqlG110 &= "		g2.VL_IMOB_ICMS_FRT, "
            sqlG110 &= "		g2.VL_IMOB_ICMS_DIF, "
            sqlG110 &= "		NUM_PARC, "
            sqlG110 &= "		NRPARCELASAPROPRIAR, "
            ' Turns the two-letter movement code into an upper-case label; any other code, or
            ' NULL, gives an empty string.
            sqlG110 &= "		TIPO_MOV = case	g2.TIPO_MOV"
            sqlG110 &= "						when   'SI' then UPPER('SI - Saldo inicial de bens imobilizados')"
            sqlG110 &= "						when   'IM' then UPPER('IM - Imobilização de bem individual')"
            sqlG110 &= "						when   'IA' then UPPER('IA - Imobilização em andamento - componente')"
            sqlG110 &= "						when   'CI' then UPPER('CI - Conclusão de imobilização em andamento - bem resultante')"
            sqlG110 &= "						when   'MC' then UPPER('MC - Imobilização oriunda do ativo circulante')"
            sqlG110 &= "						when   'BA' then UPPER('BA - Baixa do bem - fim do período de apropriação')"
            sqlG110 &= "						when   'AT' then UPPER('AT - Alienação e transferência')"
            sqlG110 &= "						when   'PE' then UPPER('PE - Perecimento, extravio ou deterioração')"
            sqlG110 &= "						when   'OT' then UPPER('OT - Outras saídas do imobilizado')"
            sqlG110 &= "						else	'' end,"
            sqlG110 &= "       VL_PARC_PASS = g2.VL_PARC_PASS,"
            sqlG110 &= "       g4.NUM_DOC"
            ' The LEFT JOIN binds only to G125, which is why its ON clause uses only g2 columns.
            ' G125 rows with no G130 document still appear with NUM_DOC NULL, and a row with
            ' several matching G130 documents appears once per document.
            sqlG110 &= " from	G110 g1, G125 g2"
            sqlG110 &= " left join G130 g4 on (g2.Ano = g4.Ano and g2.Mes = g4.Mes and g2.CaixaEntrada = g4.CaixaEntrada and g2.COD_IND_BEM  = g4.COD_IND_BEM) , CadastroAtivoImobilizado g3"
            sqlG110 &= " where	g1.Ano = g2.Ano"
            sqlG110 &= " and		g1.Mes = g2.Mes "
            sqlG110 &= " and		g1.CaixaEntrada = g2.CaixaEntrada"
            sqlG110 &= " and		g3.CaixaEntrada = g2.CaixaEntrada"
            sqlG110 &= " and		g3.CodigoBem	= g2.COD_IND_BEM"


            ' The order of these three AddWithValue calls must match the order of the "?" marks,
            ' because OleDb binds by position and not by name.
            sqlG110 += " and		g1.Ano = ?"
            cmdG110.Parameters.AddWithValue("?", If(ANO, ""))
            sqlG110 += " and		g1.Mes = ?"
            cmdG110.Parameters.AddWithValue("?", If(MES, ""))
            sqlG110 += " and		g1.CaixaEntrada = ?"
            cmdG110.Parameters.AddWithValue("?", If(CaixaEntrada, ""))
            ' The numeric cast sorts asset codes as numbers, so "2" comes before "10". A code that
            ' is not numeric or is outside the smallint range makes the whole query fail with a
            ' conversion error.
            sqlG110 += " ORDER BY convert(smallint, g2.COD_IND_BEM) "

            cmdG110.CommandText = sqlG110
            dtAdapterG110.SelectCommand = cmdG110
            ' The connection is already open, so Fill leaves it open and Finally closes it.
            dtAdapterG110.Fill(Tabela)

        Catch ex As OleDbException
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)
        Catch Ex As Exception
            Throw New Exception("Erro No Banco de Dados: " & Ex.Message)
        Finally
            If (DBG110.State = ConnectionState.Open) Then DBG110.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns False only when the current document item is found in neither Buffer_C100 nor G130.
    ''' G130 is checked only after Buffer_C100 returns zero. The result starts as True, so any
    ''' error, which is shown in a MsgBox, also returns True. Only the G130 check also matches
    ''' CHV_NFE_CTE.
    ''' </summary>
    Public Function VerificaExistenciaNF() As Boolean
        VerificaExistenciaNF = True
        Try
            If (DB.State = ConnectionState.Closed) Then DB.Open()

            cmd.Parameters.Clear()
            SQL = " SELECT COUNT(*) FROM Buffer_C100"
            SQL += " WHERE CaixaEntrada=?"
            cmd.Parameters.AddWithValue("?", If(CaixaEntrada, ""))
            SQL += " AND IND_EMIT = ?"
            cmd.Parameters.AddWithValue("?", If(IND_EMIT, ""))
            SQL += " AND COD_PART=?"
            cmd.Parameters.AddWithValue("?", If(COD_PART, ""))
            SQL += " AND COD_MOD=?"
            cmd.Parameters.AddWithValue("?", If(COD_MOD, ""))
            SQL += " AND SER=?"
            cmd.Parameters.AddWithValue("?", If(SERIE, ""))
            SQL += " AND NUM_DOC=?"
            cmd.Parameters.AddWithValue("?", If(NUM_DOC, ""))
            SQL += " AND C170_NUM_ITEM=?"
            cmd.Parameters.AddWithValue("?", If(NUM_ITEM, ""))
            SQL += " AND C170_COD_ITEM=?"
            cmd.Parameters.AddWithValue("?", If(COD_ITEM, ""))
            SQL += " AND DT_DOC = ?"
            ' CDate throws if DT_DOC is not a valid date. That error goes to the generic Catch and
            ' the method returns True.
            cmd.Parameters.AddWithValue("?", Format(CDate(DT_DOC), "yyyy/MM/dd"))

            cmd.CommandText = SQL

            If Val(cmd.ExecuteScalar.ToString()) = 0 Then
                ' Clearing is required because cmd is reused. Leftover parameters would shift
                ' every positional "?" in the second query.
                cmd.Parameters.Clear()
                SQL = " SELECT COUNT(*) FROM G130"
                SQL += " WHERE CaixaEntrada=?"
                cmd.Parameters.AddWithValue("?", If(CaixaEntrada, ""))
                SQL += " AND IND_EMIT=?"
                cmd.Parameters.AddWithValue("?", If(IND_EMIT, ""))
                SQL += " AND COD_PART=?"
                cmd.Parameters.AddWithValue("?", If(COD_PART, ""))
                SQL += " AND COD_MOD=?"
                cmd.Parameters.AddWithValue("?", If(COD_MOD, ""))
                ' In G130 the series column is SERIE, while in Buffer_C100 it is SER.
                SQL += " AND SERIE=?"
                cmd.Parameters.AddWithValue("?", If(SERIE, ""))
                SQL += " AND NUM_DOC=?"
                cmd.Parameters.AddWithValue("?", If(NUM_DOC, ""))
                SQL += " AND CHV_NFE_CTE=?"
                cmd.Parameters.AddWithValue("?", If(CHV_NFE_CTE, ""))
                SQL += " AND NUM_ITEM=?"
                cmd.Parameters.AddWithValue("?", If(NUM_ITEM, ""))
                SQL += " AND COD_ITEM=?"
                cmd.Parameters.AddWithValue("?", If(COD_ITEM, ""))
                SQL += " AND DT_DOC = ?"
                cmd.Parameters.AddWithValue("?", Format(CDate(DT_DOC), "yyyy/MM/dd"))

                cmd.CommandText = SQL

                If Val(cmd.ExecuteScalar.ToString().Trim) = 0 Then
                    VerificaExistenciaNF = False
                End If
            End If

            ' Closing here and again in Finally is harmless, because both places check State
            ' first.
            If (DB.State = ConnectionState.Open) Then DB.Close()
            cmd.Parameters.Clear()
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If (DB.State = ConnectionState.Open) Then DB.Close()
        End Try

        Return VerificaExistenciaNF
    End Function

    ''' <summary>
    ''' Looks up a document by CaixaEntrada and CHV_NFE_CTE and copies its fields into the class
    ''' properties. It checks G130 first and falls back to the Buffer_C100 header. If NUM_ITEM is
    ''' then non-empty, it also loads that item's code, quantity and unit from Buffer_C100. Returns
    ''' True when either header lookup finds a row.
    ''' </summary>
    Public Function PesquisaNF() As Boolean
        PesquisaNF = False
        Try
            If (DB.State = ConnectionState.Closed) Then DB.Open()

            'Rotina que traz o registro vindo do SPED ou ja alterado pelo usuario
            cmd.Parameters.Clear()
            SQL = " SELECT  distinct IND_EMIT, "
            SQL += "   COD_PART, "
            SQL += "   COD_MOD, "
            SQL += "   SERIE, "
            SQL += "   NUM_DOC, "
            SQL += "   NUM_ITEM, "
            SQL += "   COD_ITEM, "
            SQL += "   DT_DOC, "
            SQL += "   NroLRE, "
            SQL += "   FolhaLRE "
            SQL += " FROM G130"
            SQL += " WHERE CaixaEntrada=?"
            cmd.Parameters.AddWithValue("?", If(CaixaEntrada, ""))
            SQL += " AND CHV_NFE_CTE=?"
            cmd.Parameters.AddWithValue("?", If(CHV_NFE_CTE, ""))

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader

            ' Only the first row is read. If the key has several items, the values come from
            ' whichever DISTINCT row the server returns first.
            If RS.Read Then
                PesquisaNF = True
                IND_EMIT = RS.Item("IND_EMIT").ToString.Trim
                COD_PART = RS.Item("COD_PART").ToString.Trim
                COD_MOD = RS.Item("COD_MOD").ToString.Trim
                SERIE = RS.Item("SERIE").ToString.Trim
                NUM_DOC = RS.Item("NUM_DOC").ToString.Trim
                DT_DOC = RS.Item("DT_DOC").ToString.Trim
                NUM_ITEM = RS.Item("NUM_ITEM").ToString.Trim
                COD_ITEM = RS.Item("COD_ITEM").ToString.Trim
                NroLRE = RS.Item("NroLRE").ToString.Trim
                FolhaLRE = RS.Item("FolhaLRE").ToString.Trim
            Else
                ' The open reader must be closed before cmd can run another query on the same
                ' connection.
                RS.Close()

                cmd.Parameters.Clear()
                SQL = " SELECT DISTINCT "
                SQL += " IND_EMIT,"
                SQL += " COD_PART,"
                SQL += " COD_MOD,"
                SQL += " SER,"
                SQL += " NUM_DOC,"
                SQL += " DT_DOC "
                SQL += " FROM  Buffer_C100 with (NOLOCK)"
                SQL += " WHERE CaixaEntrada=?"
                cmd.Parameters.AddWithValue("?", If(CaixaEntrada, ""))
                SQL += " AND   CHV_NFE=?"
                cmd.Parameters.AddWithValue("?", If(CHV_NFE_CTE, ""))

                cmd.CommandText = SQL
                RS = cmd.ExecuteReader

                ' The fallback sets only header fields. NUM_ITEM, COD_ITEM, NroLRE and FolhaLRE
                ' keep whatever values they held before the call, and the item lookup below uses
                ' that NUM_ITEM.
                If RS.Read Then
                    PesquisaNF = True
                    IND_EMIT = RS.Item("IND_EMIT").ToString.Trim
                    COD_PART = RS.Item("COD_PART").ToString.Trim
                    COD_MOD = RS.Item("COD_MOD").ToString.Trim
                    SERIE = RS.Item("SER").ToString.Trim
                    NUM_DOC = RS.Item("NUM_DOC").ToString.Trim
                    DT_DOC = RS.Item("DT_DOC").ToString.Trim
                End If
            End If

            RS.Close()

            If NUM_ITEM.Trim.Length <> 0 Then

                cmd.Parameters.Clear()
                SQL = "SELECT C170_COD_ITEM,"
                SQL += " C170_QTD,"
                ' Items stored without a unit come back as 'UN'.
                SQL += " C170_UNID = isnull(C170_UNID,'UN')"
                SQL += " FROM  Buffer_C100 with (NOLOCK)"
                SQL += " WHERE CaixaEntrada=?"
                cmd.Parameters.AddWithValue("?", If(CaixaEntrada, ""))
                SQL += " AND   CHV_NFE=?"
                cmd.Parameters.AddWithValue("?", If(CHV_NFE_CTE, ""))
                SQL = SQL & " AND  C170_NUM_ITEM = ?"
                cmd.Parameters.AddWithValue("?", NUM_ITEM)
                cmd.CommandText = SQL
                ' This reader is not closed on the success path; the Finally block closes it.
                RS = cmd.ExecuteReader

                If RS.Read Then
                    COD_ITEM = RS.Item("C170_COD_ITEM").ToString.Trim
                    QTDE = RS.Item("C170_QTD").ToString.Trim
                    UNID = RS.Item("C170_UNID").ToString.Trim
                End If
            End If

            If (DB.State = ConnectionState.Open) Then DB.Close()
            cmd.Parameters.Clear()
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If RS IsNot Nothing AndAlso Not RS.IsClosed Then RS.Close()
            If (DB.State = ConnectionState.Open) Then DB.Close()
        End Try

        Return PesquisaNF
    End Function

    ''' <summary>
    ''' Rebinds dgv to the G140 rows for the given month, year and asset code within the member
    ''' CaixaEntrada. The applied-ICMS columns are renamed to the VL_IMOB_ICMS_* names. Each call
    ''' replaces the shared DataSet.
    ''' </summary>
    Sub PopulaGridG140(ByRef dgv As DataGridView, ByVal _Mes As String, ByVal _Ano As String, ByVal CODINDBEM As String)
        Try
            ' Removing the old columns keeps a previous binding's columns from staying in the grid
            ' next to the new ones.
            dgv.Columns.Clear()

            If (DB.State = ConnectionState.Closed) Then DB.Open()

            cmd.Parameters.Clear()
            SQL = "SELECT  COD_IND_BEM,NUM_ITEM,COD_ITEM, QTDE,UNID ,TIPO_MOV, VL_IMOB_ICMS_OP = VL_ICMS_OP_APLICADO, VL_IMOB_ICMS_ST= VL_ICMS_ST_APLICADO, VL_IMOB_ICMS_FRT= VL_ICMS_FRT_APLICADO, VL_IMOB_ICMS_DIF= VL_ICMS_DIF_APLICADO"
            SQL += " FROM G140 (nolock)"
            SQL += " WHERE G140.CaixaEntrada = ?"
            cmd.Parameters.AddWithValue("?", If(CaixaEntrada, ""))
            SQL = SQL & " AND G140.ANO=?"
            cmd.Parameters.AddWithValue("?", If(_Ano, ""))
            SQL = SQL & " AND G140.MES=?"
            cmd.Parameters.AddWithValue("?", If(_Mes, ""))
            SQL += " AND G140.COD_IND_BEM = ?"
            cmd.Parameters.AddWithValue("?", If(CODINDBEM, ""))
            ' The int cast orders codes numerically; a non-numeric COD_IND_BEM makes the query
            ' fail, and the error is shown in a MsgBox.
            SQL += " ORDER BY convert(int, COD_IND_BEM)"

            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            DataSet = New DataSet
            ' The table name "Tabela" must match the DataMember set below, or the grid shows
            ' nothing.
            dtAdapter.Fill(DataSet, "Tabela")

            If (DB.State = ConnectionState.Open) Then DB.Close()
            cmd.Parameters.Clear()

            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If (DB.State = ConnectionState.Open) Then DB.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Copies the first matching G140 row into the class properties. Returns True whenever no
    ''' exception occurs, even if no row matched, in which case the properties keep their old
    ''' values. Returns False only after an error.
    ''' </summary>
    Function SelectRegistroG140() As Boolean
        SelectRegistroG140 = False
        Try
            If (DB.State = ConnectionState.Closed) Then DB.Open()

            cmd.Parameters.Clear()
            SQL = "SELECT * FROM G140 (nolock)"
            SQL += " WHERE CaixaEntrada=?"
            cmd.Parameters.AddWithValue("?", If(CaixaEntrada, ""))
            SQL = SQL & " AND ANO=?"
            cmd.Parameters.AddWithValue("?", If(ANO, ""))
            SQL = SQL & " AND MES=?"
            cmd.Parameters.AddWithValue("?", If(MES, ""))
            ' COD_IND_BEM goes into the text as a literal number, not a "?", so the parameter
            ' positions are not affected. Val always yields a number: Val("12abc") gives 12 and
            ' Val("") gives 0.
            SQL = SQL & " AND COD_IND_BEM=" & Val(COD_IND_BEM)
            SQL += " AND TIPO_MOV=?"
            cmd.Parameters.AddWithValue("?", If(TIPO_MOV, ""))

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader

            If RS.Read Then
                COD_IND_BEM = RS.Item("COD_IND_BEM").ToString.Trim
                NUM_ITEM = RS.Item("NUM_ITEM").ToString.Trim
                COD_ITEM = RS.Item("COD_ITEM").ToString.Trim
                QTDE = RS.Item("QTDE").ToString.Trim
                UNID = RS.Item("UNID").ToString.Trim
                ' The comma is replaced because Val only accepts a period as the decimal point.
                ' For example, "1234,5" becomes 1234.5 and is formatted with two decimals as
                ' 1234.50; the output separator follows the current culture.
                VL_IMOB_ICMS_OP = Format(Val(RS.Item("VL_ICMS_OP_APLICADO").ToString.Trim.Replace(",", ".")), "#0.00")
                VL_IMOB_ICMS_ST = Format(Val(RS.Item("VL_ICMS_ST_APLICADO").ToString.Trim.Replace(",", ".")), "#0.00")
                VL_IMOB_ICMS_FRT = Format(Val(RS.Item("VL_ICMS_FRT_APLICADO").ToString.Trim.Replace(",", ".")), "#0.00")
                VL_IMOB_ICMS_DIF = Format(Val(RS.Item("VL_ICMS_DIF_APLICADO").ToString.Trim.Replace(",", ".")), "#0.00")
            End If
            RS.Close()

            If (DB.State = ConnectionState.Open) Then DB.Close()
            cmd.Parameters.Clear()
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            ' Exit Function skips the True assignment at the end, so errors return False; Finally
            ' still runs.
            Exit Function
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If (DB.State = ConnectionState.Open) Then DB.Close()
        End Try
        SelectRegistroG140 = True
    End Function

    ''' <summary>
    ''' Lists the G125 assets of one period whose movement type is MC, IM, IA or AT and that have no
    ''' G130 row with the same year, month, box, asset and type. Returns one text line per asset, or
    ''' an empty string when there are none or an error occurs. The local CaixaEntrada, DB, cmd and
    ''' RS hide the class members of the same names, so shared state is left untouched.
    ''' </summary>
    Function TrazBensSemG130G140(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal ConnectionStringDB As String) As String
        Dim SqlBens = ""
        Dim DB = New System.Data.OleDb.OleDbConnection
        Dim cmd = New System.Data.OleDb.OleDbCommand
        Dim RS As System.Data.OleDb.OleDbDataReader
        Dim resultado As String = ""

        DB.ConnectionString = ConnectionStringDB
        cmd.Connection = DB

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SqlBens = "select  distinct COD_IND_BEM, TIPO_MOV"
            SqlBens &= " from	G125 with (NOLOCK)"
            SqlBens += " where CaixaEntrada = ?"
            cmd.Parameters.AddWithValue("?", If(CaixaEntrada, ""))
            SqlBens += " and Ano = ?"
            cmd.Parameters.AddWithValue("?", If(Ano, ""))
            SqlBens += " and Mes  = ?"
            cmd.Parameters.AddWithValue("?", If(Mes, ""))

            ' The NOT EXISTS subquery refers to the outer table by its plain name G125, because
            ' that table has no alias.
            SqlBens &= " and TIPO_MOV in ('MC','IM','IA','AT')"
            SqlBens &= " and not exists (select 1 from G130"
            SqlBens &= " 				Where  G125.Ano			   = G130.Ano"
            SqlBens &= " 				and G125.Mes			   = G130.Mes"
            SqlBens &= " 				and G125.CaixaEntrada   = G130.CaixaEntrada"
            SqlBens &= " 				and G125.COD_IND_BEM	   = G130.COD_IND_BEM"
            SqlBens &= " 				and G125.TIPO_MOV	   = G130.TIPO_MOV)"

            ' A timeout of 0 lets the query run with no time limit.
            cmd.CommandTimeout = 0
            cmd.CommandText = SqlBens
            RS = cmd.ExecuteReader

            While RS.Read
                ' Each line reads, for example, "COD_IND_BEM = 15 TIPO_MOV = IM", followed by a
                ' newline.
                resultado &= "COD_IND_BEM = " + RS.Item("COD_IND_BEM").ToString.Trim + " TIPO_MOV = " + RS.Item("TIPO_MOV").ToString.Trim + vbNewLine
            End While
            RS.Close()


        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

        Return resultado
    End Function

End Class
