' Builds a monthly billing report for one CaixaEntrada identifier, or for every identifier sharing
' its first eight characters, by running one SQL batch over the buffer tables through OleDb. The
' constructor picks the connection string and stores the identifier. RelatorioFaturamento_Select
' opens the connection and, when asked, reads the related identifiers from rfdcaixaentrada. It
' then stages per-month, per-identifier sums from Buffer_C100, Buffer_A100, Buffer_c400 and
' Buffer_c800 in a temp table and collapses them into one row per year and month. The connection,
' command, reader and adapter are shared fields, so an instance runs one report at a time.
Imports System.Data.OleDb
Imports TORROREXFuncoes

Public Class RelatorioFaturamento
    Dim Funcoes As New TORROREXMonitorFuncoes
    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim objTran As OleDbTransaction
	Dim DataSet As New DataSet
	Dim dtAdapter As New OleDbDataAdapter
	Dim RS As OleDbDataReader

	Dim SQL As String
    Dim ConnectionStringSPED As String = ""
	Dim ConnectionStringCENTRALIZADOR As String = ""
	Dim ConnectionStringMYGASGER As String = ""
	Dim CaixaEntrada As String = ""
	''' <summary>
	''' Stores the settings and points the shared connection at the SPED string when it has
	''' non-blank text, otherwise at the CENTRALIZADOR string; the connection is opened only inside
	''' the report call.
	''' </summary>
	Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)
		ConnectionStringSPED = _ConnectionStringSPED
		ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
		ConnectionStringMYGASGER = _ConnectionStringMYGASGER
		CaixaEntrada = _CaixaEntrada

		DB.ConnectionString = ConnectionStringCENTRALIZADOR
		If ConnectionStringSPED.Trim.Length > 0 Then
			DB.ConnectionString = ConnectionStringSPED
		End If
		cmd.Connection = DB

	End Sub

    ''' <summary>
    ''' Fills DT with one row per year and month between PeriodoDe and PeriodoAte. Funcoes.SQLDate
    ''' turns both dates into SmallDateTime values that every Between below treats as inclusive. The
    ''' whole text runs as one command, so the temp tables it creates are visible to its later
    ''' statements.
    ''' </summary>
    Public Sub RelatorioFaturamento_Select(ByRef DT As DataTable, ByVal PeriodoDe As String, ByVal PeriodoAte As String, ByRef ChkSomarValoresFiliais As Boolean)
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            Dim CaixaEntradas As String = ""
            ' When summing branches, the list holds each rfdcaixaentrada Identificacao whose first
            ' eight characters match those of CaixaEntrada, so an identifier starting 12345678
            ' pulls in every row starting 12345678.
            If ChkSomarValoresFiliais = True Then
                SQL = " SELECT Identificacao "
                SQL &= " FROM rfdcaixaentrada "
                SQL += " WHERE LEFT(Identificacao,8) = " & Funcoes.aspas(Mid(CaixaEntrada, 1, 8))
                cmd.CommandText = SQL
                RS = cmd.ExecuteReader
                Do While RS.Read
                    ' Each identifier is trimmed, passed through Funcoes.aspas and followed by a
                    ' comma; the trailing comma is removed later with Mid.
                    CaixaEntradas += Funcoes.aspas(RS.Item("Identificacao").ToString.Trim) & ","
                Loop
                RS.Close()
            Else
                ' Without branch summing, the list holds only this instance's identifier, in the
                ' same comma-terminated form.
                CaixaEntradas = Funcoes.aspas(CaixaEntrada) & ","
            End If


            ' #CFOP holds the fixed set of C170_CFOP codes accepted by the two Buffer_C100
            ' inserts; editing this list changes both of them.
            SQL = "  Create Table #CFOP(" & vbCrLf
			SQL &= " CFOP char(4))" & vbCrLf
			SQL &= " Insert #CFOP (CFOP)" & vbCrLf
			SQL &= " Values	('5101'),('5102'),('5105'),('5106'),('5109'),('5114'),('5401'),('5405'),('5922')," & vbCrLf
			SQL &= " 		('6101'),('6102'),('6105'),('6106'),('6108'),('6109'),('6114'),('6401'),('6403'),('6404'),('6922')," & vbCrLf
            SQL &= " 		('7101'),('7102'),('7105'),('7106'),('7127')" & vbCrLf

            ' #t is the staging table. Each insert adds rows per year, month and CaixaEntrada with
            ' some value columns left at zero, and the final select adds them up. Mes is char(2),
            ' so month 3 is stored as '3'.
            SQL &= " Create Table #t(Ano				char(4)," & vbCrLf
			SQL &= " 				Mes				    char(2)," & vbCrLf
			SQL &= " 				Vl_Receita		    Decimal(12,2)," & vbCrLf
			SQL &= " 				Vl_Servico		    Decimal(12,2)," & vbCrLf
            SQL &= " 				Vl_Faturamento	    Decimal(12,2)," & vbCrLf
            SQL &= " 				CaixaEntrada        char(14))" & vbCrLf

            ' Revenue per item is C170_VL_ITEM + VL_FRT + VL_SEG + VL_OUT_DA + ValorII +
            ' VL_ICMS_ST - VL_DESC - VL_IPI, with nulls counted as 0. The row is dated by DT_E_S,
            ' falling back to DT_DOC when that is null.
            SQL &= " Insert #t (Ano, Mes, Vl_Receita, Vl_Servico ,Vl_Faturamento, CaixaEntrada)" & vbCrLf
			SQL &= " Select	Ano =	Year(ISNULL(DT_E_S,DT_DOC))," & vbCrLf
			SQL &= " 		Mes =	Month(ISNULL(DT_E_S,DT_DOC))," & vbCrLf
            SQL &= " 		VL_Receita = SUM(isnull(C170_VL_ITEM,0) + isnull(C170_VL_FRT,0) + isnull(C170_VL_SEG,0) + isnull(C170_VL_OUT_DA,0) + isnull(C170_ValorII,0) - isnull(C170_VL_DESC,0) + isnull(C170_VL_ICMS_ST,0) - isnull(C170_VL_IPI,0))," & vbCrLf
            SQL &= " 		Vl_Servico = 0," & vbCrLf
            SQL &= " 		Vl_Faturamento = 0," & vbCrLf
            SQL &= " 		CaixaEntrada " & vbCrLf
            SQL &= " From Buffer_C100 (NOLOCK)" & vbCrLf
			' Mid drops the final comma, so a list built as X,Y, reaches the IN clause as X,Y.
			SQL &= " Where  CaixaEntrada in (" & Mid(Caixaentradas, 1, Len(CaixaEntradas) - 1) & ")" & vbCrLf
			SQL &= " 	    and	COD_SIT in ('00','01','06','07','08')" & vbCrLf
			SQL &= " 	    and C170_CFOP in (Select CFOP from #CFOP)" & vbCrLf
			SQL &= " 		and IND_OPER = '1' " & vbCrLf
			SQL &= " 	    and ISNULL(DT_E_S,DT_DOC) Between " & [Funcoes].SQLDate(PeriodoDe, "S", "SmallDateTime") & " and " & [Funcoes].SQLDate(PeriodoAte, "S", "SmallDateTime") & vbCrLf
            SQL &= " Group By Month(ISNULL(DT_E_S,DT_DOC)),Year(ISNULL(DT_E_S,DT_DOC)),CaixaEntrada " & vbCrLf
            SQL &= " Order By Year(ISNULL(DT_E_S,DT_DOC)),Month(ISNULL(DT_E_S,DT_DOC))" & vbCrLf

            ' Same sum for IND_OPER '0' rows, multiplied by -1 so they reduce the month's revenue:
            ' 1000 from '1' rows and 200 from '0' rows net to 800.
            SQL &= " Insert #t (Ano, Mes, Vl_Receita, Vl_Servico ,Vl_Faturamento, CaixaEntrada)" & vbCrLf
            SQL &= " Select	Ano =	Year(ISNULL(DT_E_S,DT_DOC))," & vbCrLf
            SQL &= " 		Mes =	Month(ISNULL(DT_E_S,DT_DOC))," & vbCrLf
            SQL &= " 		VL_Receita = SUM(isnull(C170_VL_ITEM,0) + isnull(C170_VL_FRT,0) + isnull(C170_VL_SEG,0) + isnull(C170_VL_OUT_DA,0) + isnull(C170_ValorII,0) - isnull(C170_VL_DESC,0) + isnull(C170_VL_ICMS_ST,0) - isnull(C170_VL_IPI,0)) * - 1 ," & vbCrLf
            SQL &= " 		Vl_Servico = 0," & vbCrLf
            SQL &= " 		Vl_Faturamento = 0," & vbCrLf
            SQL &= " 		CaixaEntrada " & vbCrLf
            SQL &= " From Buffer_C100 (NOLOCK)" & vbCrLf
            SQL &= " Where  CaixaEntrada in (" & Mid(Caixaentradas, 1, Len(CaixaEntradas) - 1) & ")" & vbCrLf
            SQL &= " 	    and	COD_SIT in ('00','01','06','07','08')" & vbCrLf
            SQL &= " 	    and C170_CFOP in (Select CFOP from #CFOP)" & vbCrLf
            SQL &= " 		and IND_OPER = '0' " & vbCrLf
            SQL &= " 	    and ISNULL(DT_E_S,DT_DOC) Between " & [Funcoes].SQLDate(PeriodoDe, "S", "SmallDateTime") & " and " & [Funcoes].SQLDate(PeriodoAte, "S", "SmallDateTime") & vbCrLf
            SQL &= " Group By Month(ISNULL(DT_E_S,DT_DOC)),Year(ISNULL(DT_E_S,DT_DOC)),CaixaEntrada " & vbCrLf
            SQL &= " Order By Year(ISNULL(DT_E_S,DT_DOC)),Month(ISNULL(DT_E_S,DT_DOC))" & vbCrLf

            ' Buffer_A100 feeds only Vl_Servico, from VL_DOC, for IND_OPER '1' and COD_SIT '00',
            ' dated by DT_DOC alone.
            SQL &= " Insert #t (Ano, Mes, Vl_Receita, Vl_Servico ,Vl_Faturamento, CaixaEntrada)" & vbCrLf
			SQL &= " Select	Ano =	Year(DT_DOC)," & vbCrLf
			SQL &= " 		Mes =	Month(DT_DOC)," & vbCrLf
			SQL &= " 		VL_Receita = 0," & vbCrLf
			SQL &= " 		Vl_Servico = SUM(isnull(VL_DOC,0))," & vbCrLf
            SQL &= " 		Vl_Faturamento = 0," & vbCrLf
            SQL &= " 		CaixaEntrada " & vbCrLf
            SQL &= " From Buffer_A100 (NOLOCK)" & vbCrLf
			SQL &= " Where  CaixaEntrada in (" & Mid(Caixaentradas, 1, Len(CaixaEntradas) - 1) & ")" & vbCrLf
            SQL &= " 	    and IND_OPER = '1'" & vbCrLf
            SQL &= " 	    and	COD_SIT in ('00')" & vbCrLf
            SQL &= " 	    and DT_DOC Between " & [Funcoes].SQLDate(PeriodoDe, "S", "SmallDateTime") & " and " & [Funcoes].SQLDate(PeriodoAte, "S", "SmallDateTime") & vbCrLf
			SQL &= " Group By Month(DT_DOC),year(DT_DOC),CaixaEntrada " & vbCrLf
			SQL &= " Order By year(DT_DOC),Month(DT_DOC)" & vbCrLf


            ' Buffer_c400 adds C470_VL_ITEM to revenue, dated by C405_DT_DOC and skipping
            ' C460_COD_SIT '02'.
            SQL &= " Insert #t (Ano, Mes, Vl_Receita, Vl_Servico	,Vl_Faturamento, CaixaEntrada)" & vbCrLf
			SQL &= " Select	Ano =	Year(C405_DT_DOC)," & vbCrLf
			SQL &= " 		Mes =	Month(C405_DT_DOC)," & vbCrLf
			SQL &= " 		VL_Receita = SUM(isnull(C470_VL_ITEM,0))," & vbCrLf
			SQL &= " 		Vl_Servico = 0," & vbCrLf
            SQL &= " 		Vl_Faturamento = 0," & vbCrLf
            SQL &= " 		CaixaEntrada " & vbCrLf
            SQL &= " From Buffer_c400 (NOLOCK)" & vbCrLf
			SQL &= " Where  CaixaEntrada in (" & Mid(Caixaentradas, 1, Len(CaixaEntradas) - 1) & ")" & vbCrLf
			SQL &= " 	    and	C460_COD_SIT Not in ('02')" & vbCrLf
			SQL &= " 	    and C405_DT_DOC Between " & [Funcoes].SQLDate(PeriodoDe, "S", "SmallDateTime") & " and " & [Funcoes].SQLDate(PeriodoAte, "S", "SmallDateTime") & vbCrLf
            SQL &= " Group by Month(C405_DT_DOC),year(C405_DT_DOC),CaixaEntrada " & vbCrLf
            SQL &= " Order by year(C405_DT_DOC),Month(C405_DT_DOC)" & vbCrLf

            ' Buffer_c800 adds VL_ITEM to revenue, dated by DT_DOC and skipping COD_SIT '02'.
            SQL &= " Insert #t (Ano, Mes, Vl_Receita, Vl_Servico	,Vl_Faturamento, CaixaEntrada)" & vbCrLf
			SQL &= " Select	Ano =	Year(DT_DOC)," & vbCrLf
			SQL &= " 		Mes =	Month(DT_DOC)," & vbCrLf
			SQL &= " 		VL_Receita = SUM(isnull(VL_ITEM,0))," & vbCrLf
			SQL &= " 		Vl_Servico = 0," & vbCrLf
            SQL &= " 		Vl_Faturamento = 0," & vbCrLf
            SQL &= " 		CaixaEntrada " & vbCrLf
            SQL &= " From Buffer_c800 (NOLOCK)" & vbCrLf
			SQL &= " Where  CaixaEntrada in (" & Mid(Caixaentradas, 1, Len(CaixaEntradas) - 1) & ")" & vbCrLf
			SQL &= " 	    and	COD_SIT Not in ('02')" & vbCrLf
            SQL &= " 	    and DT_DOC Between " & [Funcoes].SQLDate(PeriodoDe, "S", "SmallDateTime") & " and " & [Funcoes].SQLDate(PeriodoAte, "S", "SmallDateTime") & vbCrLf
			SQL &= " Group by Month(DT_DOC),year(DT_DOC),CaixaEntrada " & vbCrLf
			SQL &= " Order by year(DT_DOC),Month(DT_DOC)" & vbCrLf

			' Collapses #t to one row per Ano and Mes and replaces the month number with its
			' Portuguese name.
			SQL &= " Select	Ano," & vbCrLf
			SQL &= "  		Mes =   Case " & vbCrLf
			SQL &= " 				When Mes = 1 then 'JANEIRO'" & vbCrLf
			SQL &= " 				When Mes = 2 then 'FEVEREIRO'" & vbCrLf
			SQL &= " 				When Mes = 3 then 'MARÇO'" & vbCrLf
			SQL &= " 				When Mes = 4 then 'ABRIL'" & vbCrLf
			SQL &= " 				When Mes = 5 then 'MAIO'" & vbCrLf
			SQL &= " 				When Mes = 6 then 'JUNHO'" & vbCrLf
			SQL &= " 				When Mes = 7 then 'JULHO'" & vbCrLf
			SQL &= " 				When Mes = 8 then 'AGOSTO'" & vbCrLf
			SQL &= " 				When Mes = 9 then 'SETEMBRO'" & vbCrLf
			SQL &= " 				When Mes = 10 then 'OUTUBRO'" & vbCrLf
			SQL &= " 				When Mes = 11 then 'NOVEMBRO'" & vbCrLf
			SQL &= " 				When Mes = 12 then 'DEZEMBRO'" & vbCrLf
			SQL &= "                End," & vbCrLf
			' Revenue counts only this instance's own identifier, while Vl_Servico and
			' Vl_Faturamento sum over every identifier in the list. With own revenue 100, another
			' branch's 50 and services 20, the row shows 100, 20 and 170.
			SQL += " 		VL_Receita = SUM(case when Caixaentrada = " & Funcoes.aspas(CaixaEntrada) & " then isnull(VL_Receita,0) else 0 end)," & vbCrLf
			SQL &= " 		Vl_Servico = SUM(isnull(Vl_Servico,0))," & vbCrLf
			SQL &= " 		Vl_Faturamento = SUM(isnull(VL_Receita,0) + isnull(Vl_Servico,0))" & vbCrLf
			SQL &= " From #t" & vbCrLf
			SQL &= " Group By Ano,Mes" & vbCrLf
			SQL &= " Order by Ano,convert(int,Mes)" & vbCrLf

			' Zero lets the batch run with no time limit.
			cmd.commandtimeout = 0
			cmd.CommandText = SQL
			dtAdapter.SelectCommand = cmd
			' DataSet is a field, so each call starts a new one before filling
			' "Tabela".
			DataSet = New DataSet
			dtAdapter.Fill(DataSet, "Tabela")
            ' DT is replaced only after the fill succeeds.
            DT = DataSet.Tables("Tabela")

            If DB.State = ConnectionState.Open Then DB.Close()

		Catch ex As Exception
			' Errors are shown to the user and not rethrown, so a failed call leaves DT as the
			' caller passed it.
			MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
		Finally
			' Runs on success and on failure. It closes a reader left open by an error during the
			' identifier loop, and the connection if it is still open.
			If RS IsNot Nothing AndAlso Not RS.IsClosed Then RS.Close()
			If DB.State = ConnectionState.Open Then DB.Close()
		End Try

	End Sub

End Class
