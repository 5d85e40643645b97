Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports System.Data.Sql
Imports System.Collections.Generic
Imports System.Linq
Imports System.Drawing.Bitmap

Partial Public Class Arquivos

#Region "PROPRIEDADES"

#End Region

#Region "Arquivos"

    Public Sub RelatorioCupomNFC(ByRef CaixaEntrada As String, ByRef Chaves As String)


        Dim cupomNFC As New ZALSALIX_Relatorios.ZALSALIX_CupomSATDataTable
        Dim rowCupomNFC As ZALSALIX_Relatorios.ZALSALIX_CupomSATRow

        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            Dim listaChaves As New List(Of String)
            For Each chave As String In Chaves.Split(","c)
                Dim valorChave As String = chave.Trim().Trim("'"c)
                If valorChave <> "" Then listaChaves.Add(valorChave)
            Next

            SQL = " SELECT 'Nota Fiscal do Consumidor Eletrônica – NFC-e' AS TIPODOCUMENTO "
            SQL &= "        ,DOC.CAIXAENTRADA "
            SQL &= "        ,DOC.CNPJCPFEMITENTE "
            SQL &= " 	     ,DOC.CHAVEACESSONFE"
            SQL &= "        ,DOC.SERIE  "
            SQL &= "        ,DOC.NUMERONFE  "
            SQL &= "        ,CAD.NOMEINTERVENTOR "
            SQL &= "  	     ,''                     AS NOME_FANTASIA "
            SQL &= "        ,'Endereço: ' + UPPER(RTRIM(CAD.ENDERECO))  + ', Nº' + RTRIM(CAD.NRO) + ' - Não Informado ' + ' - Bairro: ' + UPPER(RTRIM(CAD.BAIRRO)) + ' - CEP: ' + RTRIM(CAD.CEP)  + ' - ' + UPPER(RTRIM(CAD.CIDADE))  + ' - ' + RTRIM(CAD.UF) AS ENDERECO"
            SQL &= " 	     ,CAD.IDENTIFICACAO      "
            SQL &= " 	     ,CAD.IE              "
            SQL &= " 	     ,CAD.INSCRICAOMUNICIPAL "
            SQL &= " 	     ,DOC.CNPJCPF "
            SQL &= "  	     ,DOC.RAZAOSOCIAL  "
            SQL &= " 	     ,DOC.VALORTOTAL "
            SQL &= " 	     ,DOC.DESCONTO AS VDESCSUBTOT "
            SQL &= " 	     ,0.00 AS VACRESSUBTOT	"
            SQL &= " 	     ,DOC.VTOTTRIB"
            SQL &= " 	     ,0.00 AS VALDINHEIRO"
            SQL &= " 	     ,0.00 AS VALTROCO"
            SQL &= " 	     ,DOC.OBSCONTRIBUINTE "
            SQL &= "   INTO #RFDNFC"
            SQL &= "   FROM RFDNFC AS DOC WITH (NOLOCK) JOIN RFDCAIXAENTRADA AS CAD WITH (NOLOCK) ON (DOC.CAIXAENTRADA = CAD.IDENTIFICACAO)"
            SQL &= "  WHERE DOC.CAIXAENTRADA   = ?"
            SQL &= "    AND DOC.CHAVEACESSONFE IN (" & String.Join(",", listaChaves.Select(Function(c) "?")) & ")"

            SQL &= " SELECT  TIPODOCUMENTO          AS TIPODOCUMENTO"
            SQL &= "        ,DOC.NUMERONFE          AS EXTRATO"
            SQL &= "        ,DOC.CHAVEACESSONFE     AS CHAVE"
            SQL &= "        ,DOC.SERIE              AS SERIE"
            SQL &= "        ,DOC.NOMEINTERVENTOR    AS NOME_RAZAOSOCIAL"
            SQL &= " 	     ,''                     AS NOME_FANTASIA"
            SQL &= "        ,DOC.ENDERECO           AS ENDERECO"
            SQL &= " 	     ,DOC.IDENTIFICACAO      AS CNPJCPF"
            SQL &= " 	     ,DOC.IE                 AS IE"
            SQL &= " 	     ,DOC.INSCRICAOMUNICIPAL AS IM"
            SQL &= " 	     ,DOC.CNPJCPF            AS CNPJ_CONSUMIDOR"
            SQL &= "  	     ,DOC.RAZAOSOCIAL        AS NOME_CONSUMIDOR"
            SQL &= " 	     ,DOC_ITEM.SEQUENCIAL    AS SEQ_ITEM"
            SQL &= " 	     ,DOC_ITEM.CODIGOPRODUTO AS CODIGO"
            SQL &= " 	     ,DOC_ITEM.DESCRICAO     AS DESCRICAO"
            SQL &= " 	     ,DOC_ITEM.QTDE          AS QTDE"
            SQL &= " 	     ,DOC_ITEM.UNIDADE       AS UNIDADE"
            SQL &= " 	     ,DOC_ITEM.VALUNI        AS VAL_ITEM"
            SQL &= " 	     ,DOC_ITEM.VTOTTRIB      AS VAL_TR"
            SQL &= "  	     ,DOC_ITEM.VALTOT        AS VAL_TOTAL_ITEM"
            SQL &= " 	     ,DOC.VALORTOTAL         AS VAL_TOTAL_NF"
            SQL &= " 	     ,DOC.VDESCSUBTOT        AS VAL_DESCONTO"
            SQL &= " 	     ,DOC.VACRESSUBTOT	     AS VAL_ACRESCIMO"
            SQL &= " 	     ,DOC.VTOTTRIB           AS VAL_TRIBUTOS"
            SQL &= " 	     ,DOC.VALDINHEIRO        AS VAL_DINHEIRO"
            SQL &= " 	     ,DOC.VALTROCO           AS VAL_TROCO"
            SQL &= " 	     ,DOC.OBSCONTRIBUINTE    AS OBS_CONTRIBUINTE"
            SQL &= "   FROM #RFDNFC AS DOC WITH (NOLOCK) JOIN RFDNFCITEM      AS DOC_ITEM WITH (NOLOCK) ON (DOC.CAIXAENTRADA    = DOC_ITEM.CAIXAENTRADA "
            SQL &= "                                                                                    AND DOC.CNPJCPFEMITENTE = DOC_ITEM.CNPJCPFEMITENTE "
            SQL &= "                                                                                    AND DOC.SERIE           = DOC_ITEM.SERIE"
            SQL &= "                                                                                    AND DOC.NUMERONFE       = DOC_ITEM.NUMERONFE)"

            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
            For i As Integer = 0 To listaChaves.Count - 1
                cmd.Parameters.AddWithValue("@Chave" & i.ToString(), listaChaves(i))
            Next

            RS = cmd.ExecuteReader()

            While RS.Read()

                rowCupomNFC = cupomNFC.NewRow

                rowCupomNFC.TIPODOCUMENTO = RS("TIPODOCUMENTO").ToString
                rowCupomNFC.EXTRATO = RS("EXTRATO").ToString
                rowCupomNFC.CHAVE = RS("CHAVE").ToString
                rowCupomNFC.SERIE = RS("SERIE").ToString
                rowCupomNFC.NOME_RAZAOSOCIAL = RS("NOME_RAZAOSOCIAL").ToString
                rowCupomNFC.NOME_FANTASIA = RS("NOME_FANTASIA").ToString
                rowCupomNFC.ENDERECO = RS("ENDERECO").ToString
                rowCupomNFC.CNPJCPF = RS("CNPJCPF").ToString
                rowCupomNFC.IE = RS("IE").ToString
                rowCupomNFC.IM = RS("IM").ToString
                rowCupomNFC.CNPJ_CONSUMIDOR = RS("CNPJ_CONSUMIDOR").ToString
                rowCupomNFC.NOME_CONSUMIDOR = RS("NOME_CONSUMIDOR").ToString
                rowCupomNFC.SEQ_ITEM = RS("SEQ_ITEM").ToString
                rowCupomNFC.CODIGO = RS("CODIGO").ToString
                rowCupomNFC.DESCRICAO = RS("DESCRICAO").ToString
                rowCupomNFC.QTDE = RS("QTDE").ToString
                rowCupomNFC.UNIDADE = RS("UNIDADE").ToString
                rowCupomNFC.VAL_ITEM = RS("VAL_ITEM").ToString
                rowCupomNFC.VAL_TR = RS("VAL_TR").ToString
                rowCupomNFC.VAL_TOTAL_ITEM = RS("VAL_TOTAL_ITEM").ToString
                rowCupomNFC.VAL_TOTAL_NF = RS("VAL_TOTAL_NF").ToString
                rowCupomNFC.VAL_DESCONTO = RS("VAL_DESCONTO").ToString
                rowCupomNFC.VAL_ACRESCIMO = RS("VAL_ACRESCIMO").ToString
                rowCupomNFC.VAL_TRIBUTOS = RS("VAL_TRIBUTOS").ToString
                rowCupomNFC.VAL_DINHEIRO = RS("VAL_DINHEIRO").ToString
                rowCupomNFC.VAL_TROCO = RS("VAL_TROCO").ToString
                rowCupomNFC.OBS_CONTRIBUINTE = RS("OBS_CONTRIBUINTE").ToString

                cupomNFC.Rows.Add(rowCupomNFC)

            End While

            RS.Close()

            Dim objRel As New rptCupomNFC
            Dim objFrmRel As New TorreNo.rptViewer
            Dim ds As New DataSet

            ds.Tables.Add(cupomNFC)

            objRel.SetDataSource(ds.Tables(0))

            objFrmRel.rptDocument = objRel

            objFrmRel.ShowDialog()

        Catch ex As OleDbException

            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Finally

            cmd.Parameters.Clear()

            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

    End Sub

#End Region

#Region "Classificação PISCOFINS Conta Contabil"


    Public Sub PopularGridPISCOFINS(ByVal dtg As DataGridView, ByVal CaixaEntrada As String, ByVal TipoImposto As String, ByVal TipoCodigo As String)

        Try

            dtg.Columns.Clear()

            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = " Select "
            SQL += " Codigo,"
            SQL += " Descricao,"
            SQL += " TipoCodigo,"
            SQL += " TipoImposto,"
            SQL += " Aliquota,"
            SQL += " ContaContabilDebito,"
            SQL += " ContaContabilCredito,"
            SQL += " Historico,"
            SQL += " ComplementoHistoricoPadrao"
            SQL += " From TORROREXClassificacaoPISCOFINS with(Nolock)"
            SQL = SQL & " Where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " and TipoImposto = " & Funcoes.aspas(TipoImposto)
            SQL = SQL & " and TipoCodigo = " & Funcoes.aspas(TipoCodigo)

            cmd.CommandText = SQL

            Dim d As New OleDbDataAdapter

            d.SelectCommand = cmd

            d.Fill(DataSet, "Tabela")

            dtg.DataSource = DataSet
            dtg.DataMember = "Tabela"

        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

    Public Function salvarPISCOFINS(ByVal Excluir As String) As Boolean

        salvarPISCOFINS = False
        objTran = Nothing

        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            objTran = DB.BeginTransaction
            cmd.Transaction = objTran

            SQL = "Delete  From  TORROREXClassificacaoPISCOFINS"
            SQL += " Where codigo = " & Funcoes.aspas(Codigo)
            SQL += " and TipoCodigo = " & Funcoes.aspas(TipoCodigo)
            SQL += " and TipoImposto = " & Funcoes.aspas(TipoImposto)
            SQL += " and CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " and Aliquota = " & Funcoes.SQLDecimal(CStr(Aliquota))

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            If Excluir = "S" Then
                objTran.Commit()
                salvarPISCOFINS = True
                Exit Function
            End If

            SQL = "Insert Into TORROREXClassificacaoPISCOFINS("

            SQL += "CaixaEntrada,"

            SQL += "Codigo,"
            SQL += "Descricao,"
            SQL += "TipoCodigo,"
            SQL += "TipoImposto,"
            SQL += "Aliquota,"
            SQL += "ContaContabilDebito,"
            SQL += "ContaContabilCredito,"
            SQL += "Historico,"
            SQL += "ComplementoHistoricoPadrao"
            SQL += ") Values ("

            SQL += Funcoes.aspas(CaixaEntrada) & ","

            SQL += Funcoes.aspas(Codigo) & ","
            SQL += Funcoes.aspas(Descricao) & ","
            SQL += Funcoes.aspas(TipoCodigo) & ","
            SQL += Funcoes.aspas(TipoImposto) & ","
            SQL = SQL & Funcoes.SQLDecimal(CStr(Aliquota)) & ","
            SQL += Funcoes.aspas(ContaContabilDebito) & ","
            SQL += Funcoes.aspas(ContaContabilCredito) & ","
            SQL += Funcoes.aspas(CodigoHistoricoPadrao) & ","
            SQL += Funcoes.aspas(ComplementoHistoricoPadrao)
            SQL += ")"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            objTran.Commit()

            salvarPISCOFINS = True

        Catch ex As OleDbException

            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            If objTran IsNot Nothing Then objTran.Rollback()

        Catch ex As Exception

            If objTran IsNot Nothing Then objTran.Rollback()

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Finally

            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

    End Function

    Public Function SalvarContaServicos(ByVal Excluir As String) As Boolean

        SalvarContaServicos = False
        objTran = Nothing

        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            objTran = DB.BeginTransaction
            cmd.Transaction = objTran

            SQL = "Delete  From  TORROREXClassificacaoPISCOFINS"
            SQL += " Where codigo = " & Funcoes.aspas(Codigo)
            SQL += " and TipoCodigo = " & Funcoes.aspas(TipoCodigo)
            SQL += " and TipoImposto = " & Funcoes.aspas(TipoImposto)
            SQL += " and CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " and Aliquota = " & Funcoes.SQLDecimal(CStr(Aliquota))

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            If Excluir = "S" Then
                objTran.Commit()
                SalvarContaServicos = True
                Exit Function
            End If

            SQL = "Insert Into TORROREXClassificacaoPISCOFINS("

            SQL += "CaixaEntrada,"

            SQL += "Codigo,"
            SQL += "Descricao,"
            SQL += "TipoCodigo,"
            SQL += "TipoImposto,"
            SQL += "Aliquota,"
            SQL += "ContaContabilDebito,"
            SQL += "ContaContabilCredito,"
            SQL += "Historico,"
            SQL += "ComplementoHistoricoPadrao"
            SQL += ") Values ("

            SQL += Funcoes.aspas(CaixaEntrada) & ","

            SQL += Funcoes.aspas(Codigo) & ","
            SQL += Funcoes.aspas(Descricao) & ","
            SQL += Funcoes.aspas(TipoCodigo) & ","
            SQL += Funcoes.aspas(TipoImposto) & ","
            SQL = SQL & Funcoes.SQLDecimal(CStr(Aliquota)) & ","
            SQL += Funcoes.aspas(ContaContabilDebito) & ","
            SQL += Funcoes.aspas(ContaContabilCredito) & ","
            SQL += Funcoes.aspas(CodigoHistoricoPadrao) & ","
            SQL += Funcoes.aspas(ComplementoHistoricoPadrao)
            SQL += ")"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            objTran.Commit()
            SalvarContaServicos = True

        Catch ex As OleDbException

            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            If objTran IsNot Nothing Then objTran.Rollback()

        Catch ex As Exception

            If objTran IsNot Nothing Then objTran.Rollback()

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Finally

            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

    End Function

#End Region

End Class
