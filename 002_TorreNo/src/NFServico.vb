' Reads service-invoice rows for one CaixaEntrada, year and month from the database named by the
' centralizer connection string, and reads that period's service-invoice status. The constructor
' stores the connection strings and the zero-padded ANO and MES, and points the shared DB and cmd
' at the centralizer database. PopulaNFTS and PopulaNFSe reuse that pair: each opens it, binds
' CaixaEntrada, ANO and MES, fills a DataSet table named Tabela, and closes it in Finally.
' PopulaNFTS also binds the document numbers that ItensListaDoctos parses from ListaDoctos.
' VerificaCompetenciaFechadaNFServico opens its own connection and takes its filters as arguments.
Imports System.Data.OleDb
Imports System.Collections.Generic

Partial Public Class NFServico
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' PopulaNFTS and PopulaNFSe share this connection and the command below. Each opens it if
    ''' closed and closes it in Finally, so one instance should run only one of them at a time.
    ''' </summary>
    Dim DB As New OleDbConnection
    ''' <summary>
    ''' Carries the positional parameters of the current query. It is cleared before and after each
    ''' use, so no values leak from one call to the next.
    ''' </summary>
    Dim cmd As New OleDbCommand
    Dim objTran As OleDbTransaction
    Dim DataSet As New System.Data.DataSet
    Dim dtAdapter As New System.Data.OleDb.OleDbDataAdapter
    Dim RS As OleDbDataReader
    Dim SQL As String
    Dim ConnectionStringSPED As String = ""
    Dim ConnectionStringCENTRALIZADOR As String = ""
    Dim ConnectionStringMYGASGER As String = ""
    ''' <summary>
    ''' CaixaEntrada, ANO and MES are the filter values bound to the queries of both Popula methods;
    ''' the constructor overwrites ANO and MES with padded values.
    ''' </summary>
    Public CaixaEntrada As String = ""
    Public ANO As String = ""
    Public MES As String = ""
    Public SPEDX As String = "N"
    Public TSPED As String = "N"
    Public GGETX As String = "N"
    Public IND_OPER As String = ""
    Public IND_EMIT As String = ""
    Public COD_PART As String = ""
    Public COD_SIT As String = ""
    Public SER As String = ""
    Public OSUB As String = ""
    Public NUM_DOC As String = ""
    Public CHV_NFSE As String = ""
    Public Discriminacao As String = ""
    Public DT_DOC As String = ""
    Public DT_EXE_SERV As String = ""
    Public DT_PGTO As String = ""
    Public VL_DOC As String = ""
    Public IND_PGTO As String = ""
    Public VL_DESC As String = ""
    Public VL_BC_PIS As String = ""
    Public VL_PIS As String = ""
    Public VL_BC_COFINS As String = ""
    Public VL_COFINS As String = ""
    Public VL_PIS_RET As String = ""
    Public VL_COFINS_RET As String = ""
    Public VL_IRRF_RET As String = ""
    Public VL_INSS_RET As String = ""
    Public VL_CSLL_RET As String = ""
    Public VL_ISS As String = ""
    Public ISS_RET As String = ""
    Public OrigemInformacao As String = ""
    Public TipoRetencao As String = ""
    Public Aliq_ISS As String = ""
    Public Cod_Servico As String = ""
    Public NUM_ITEM As String = ""
    Public COD_ITEM As String = ""
    Public DESCR_COMPL As String = ""
    Public VL_ITEM As String = ""
    Public VL_DESC_ITEM As String = ""
    Public NAT_BC_CRED As String = ""
    Public IND_ORIG_CRED As String = ""
    Public CST_PIS As String = ""
    Public VL_BC_PIS_ITEM As String = ""
    Public VL_PIS_ITEM As String = ""
    Public ALIQ_PIS As String = ""
    Public CST_COFINS As String = ""
    Public VL_BC_COFINS_ITEM As String = ""
    Public ALIQ_COFINS As String = ""
    Public VL_COFINS_ITEM As String = ""
    Public COD_CTA As String = ""
    Public COD_CCUS As String = ""
    Public CodContribuicao As String = ""
    Public NatRecPIS As String = ""
    Public NatRecCOFINS As String = ""
    Public CodCred As String = ""
    Public COD_ATIV_ECON As String = ""
    Public RazaoSocial As String = ""
    Public Endereco As String = ""
    Public Numero As String = ""
    Public Bairro As String = ""
    Public CodMunicipio As String = ""
    Public CodPais As String = ""
    Public IE As String = ""
    Public Suframa As String = ""
    Public COMPL As String = ""
    Public UFPart As String = ""
    Public ListaParticipantes As String = ""
    ''' <summary>
    ''' Holds comma-separated document numbers, optionally single-quoted. ItensListaDoctos turns
    ''' them into the values bound in the NUM_DOC IN list of PopulaNFTS.
    ''' </summary>
    Public ListaDoctos As String = ""
    Public Sub New(ByVal _ConnectionStringMYGASGER As String, _
                   ByVal _ConnectionStringCENTRALIZADOR As String, _
                   ByVal _ConnectionStringSPED As String, _
                   ByVal _Ano As String, ByVal _Mes As String, ByVal _CaixaEntrada As String, _
                   ByVal _TSPED As String)
        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        ' Val keeps the leading number, and Format pads it. For example, "3" becomes "03" and
        ' "2024" stays "2024". Non-numeric input gives 0, so MES "00" later makes DaysInMonth fail
        ' inside the Popula methods, which rethrow the error wrapped.
        ANO = Format(Val(_Ano), "0000")
        MES = Format(Val(_Mes), "00")
        CaixaEntrada = _CaixaEntrada
        TSPED = _TSPED
        ' Both Popula methods query through this connection, so it must target the database
        ' holding Buffer_A100, Participante and TORROREXCaixaEntrada.
        DB.ConnectionString = ConnectionStringCENTRALIZADOR
        cmd.Connection = DB
    End Sub
    ''' <summary>
    ''' Returns the period's status as an Object. A stored NULL status comes back as 'A', no
    ''' matching row gives Nothing, and any error gives an empty string. Ano and Mes are bound
    ''' exactly as passed, without the padding the constructor applies.
    ''' </summary>
    Public Function VerificaCompetenciaFechadaNFServico(ByVal CaixaEntrada As String, _
                                                        ByVal Ano As String, _
                                                        ByVal Mes As String)
        ' These locals shadow the shared DB and cmd, so this check leaves the connection of the
        ' Popula methods untouched.
        Dim DB As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim SQL As String
        Dim StatusNFS As Object
        Try
            DB.ConnectionString = ConnectionStringCENTRALIZADOR
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = ""
            SQL = "SELECT"
            SQL += " StatusNFServico = isnull(StatusNFServico, 'A')"
            SQL += " from TORROREXGadGetCompetencia "
            SQL += " WHERE CaixaEntrada = ?"
            SQL += " AND ANO  = ?"
            SQL += " AND MES = ?"
            cmd.Connection = DB
            cmd.CommandText = SQL
            ' OleDb binds ? markers by position, and the names are only labels. These three must
            ' be added in the same order as the markers in the WHERE clause.
            cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
            cmd.Parameters.AddWithValue("@ANO", If(Ano, ""))
            cmd.Parameters.AddWithValue("@MES", If(Mes, ""))
            ' ExecuteScalar gives the first column of the first row, or Nothing when no row
            ' matches. The Return runs after Finally has closed the connection.
            StatusNFS = cmd.ExecuteScalar
            Return StatusNFS
        Catch ex1 As OleDbException
            StatusNFS = ""
        Catch ex As Exception
            StatusNFS = ""
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return StatusNFS
    End Function
    Public Sub PopulaNFTS(ByRef dtNF As System.Data.DataSet)
        Try
            ' The DataSet is emptied first so that Fill below replaces earlier rows instead of
            ' appending to them.
            If dtNF IsNot Nothing Then dtNF.Clear()

            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "SELECT"
            SQL += " e.InscricaoMunicipal,  "
            ' Classifies Identificacao by its length only: 11 characters give '1', 14 give '2',
            ' and anything else, including NULL, gives '3'.
            SQL += " Indicador = case	LEN(e.Identificacao) when 11 then '1' when 14 then '2' else '3' end,  "
            SQL += " e.Identificacao,  "
            SQL += " e.Nome,  "
            SQL += " TipoEnderecoTomador = case  "
            ' The WHEN branches are tested top to bottom and the first hit wins. An address such
            ' as "RUA AVENIDA X" therefore yields 'AV.'. An address matching no pattern yields
            ' three spaces.
            SQL += " 					when CHARINDEX('Av.', UPPER(e.Endereco)) > 0 OR CHARINDEX('AVENIDA', UPPER(e.Endereco)) > 0 or CHARINDEX('AV ', UPPER(e.Endereco)) > 0 then 'AV.'	"
            SQL += "					when CHARINDEX('ROD.', UPPER(e.Endereco)) > 0 OR CHARINDEX('RODOVIA', UPPER(e.Endereco)) > 0 or CHARINDEX('ROD ', UPPER(e.Endereco)) > 0 then 'ROD'	"
            SQL += "					when CHARINDEX('PC ', UPPER(e.Endereco)) > 0 OR CHARINDEX('PC.', UPPER(e.Endereco)) > 0 OR CHARINDEX('PRACA', UPPER(e.Endereco)) > 0 or CHARINDEX('PCA', UPPER(e.Endereco)) > 0 then 'PCA' "
            SQL += "					when CHARINDEX('AL ', UPPER(e.Endereco)) > 0 OR CHARINDEX('AL.', UPPER(e.Endereco)) > 0 OR CHARINDEX('ALAMEDA', UPPER(e.Endereco)) > 0 then 'AL.'"
            SQL += "					when CHARINDEX('EST ', UPPER(e.Endereco)) > 0 OR CHARINDEX('EST.', UPPER(e.Endereco)) > 0 OR CHARINDEX('ESTRADA', UPPER(e.Endereco)) > 0 then 'EST'				"
            SQL += "					when CHARINDEX('R:', UPPER(e.Endereco)) > 0 OR CHARINDEX('R.', UPPER(e.Endereco)) > 0 OR CHARINDEX('RUA', UPPER(e.Endereco)) > 0 or CHARINDEX('R ', UPPER(e.Endereco)) > 0 then 'RUA' "
            SQL += " else '   ' end, "
            SQL += " e.Endereco, "
            SQL += " e.Nro,  "
            SQL += " e.Complemento,  "
            SQL += " e.Bairro, "
            SQL += " e.Cidade, "
            SQL += " e.UF, "
            SQL += " e.CEP, "
            SQL += " e.email, "
            ' The window starts on the first of the period. MES=02 and ANO=2024 give the literal
            ' '20240201'.
            SQL += " DataInicio = '" & Format(CDate("01-" & MES & "-" & ANO), "yyyyMMdd") & "', "

            ' Chave is the period's last day in yyyyMMdd form, such as 20240229. Fixed-width
            ' yyyyMMdd strings compare in date order, which the test below relies on.
            Dim x(4) As String
            x(0) = DateTime.DaysInMonth(CInt(ANO), CInt(MES)).ToString
            x(1) = "-"
            x(2) = MES
            x(3) = "-"
            x(4) = ANO
            Dim Chave = Format(CDate(String.Concat(x)), "yyyyMMdd")

            Dim c(4) As String
            ' The day comes from today's date only and is applied to MES/ANO, whatever month that
            ' is, capped at the last day of MES.
            c(0) = CStr(Math.Min(System.DateTime.Now.Day, DateTime.DaysInMonth(CInt(ANO), CInt(MES))))
            c(1) = "-"
            c(2) = MES
            c(3) = "-"
            c(4) = ANO

            ' For MES=02 and ANO=2024 on the 10th, Chave 20240229 exceeds 20240210, so DataFim is
            ' 20240210. On the 29th or later, DataFim is 20240229. If today's day does not exist
            ' in MES, such as the 31st with MES=04, the month's last day is used.
            If Chave > Format(CDate(String.Concat(c)), "yyyyMMdd") Then
                Dim d(4) As String
                ' Today's day is used uncapped here. This branch is reached only when that day is
                ' below the month's last day, so the date always exists in MES.
                d(0) = CStr(System.DateTime.Now.Day)
                d(1) = "-"
                d(2) = MES
                d(3) = "-"
                d(4) = ANO
                SQL += " DataFim = '" & Format(CDate(String.Concat(d)), "yyyyMMdd") & "', "
            Else
                Dim d(4) As String
                ' This branch is reached when today's day is on or past the period's last day, so
                ' the window covers the whole month.
                d(0) = DateTime.DaysInMonth(CInt(ANO), CInt(MES)).ToString
                d(1) = "-"
                d(2) = MES
                d(3) = "-"
                d(4) = ANO
                SQL += " DataFim = '" & Format(CDate(String.Concat(d)), "yyyyMMdd") & "', "
            End If
            SQL += " a.SER, "
            SQL += " a.NUM_DOC, "
            SQL += " a.DT_DOC, "
            ' Only codes '00' and '02' are mapped. Any other COD_SIT has no ELSE and comes back as
            ' NULL.
            SQL += " COD_SIT = case	a.COD_SIT"
            SQL += "				when '00' then 'N'"
            SQL += "				when '02' then 'C' end,"
            SQL += " VL_DOC,"
            SQL += " VL_DEDUCOES = 0,"
            SQL += " CodigoServicoSP,"
            SQL += " Cod_Servico,"
            SQL += " Aliq_ISS,"
            SQL += " VL_ISS, "
            ' The raw retained amount is kept in ISS_RETVal, while ISS_RET becomes a flag: '1'
            ' when it is above zero, and '2' when it is zero or NULL.
            SQL += " ISS_RETVal = ISS_RET, "
            SQL += " ISS_RET = case    when isnull(ISS_RET, 0.00) > 0 then '1'"
            SQL += "                   else '2' end,"
            ' Uses the same length rule as Indicador, applied to COD_PART.
            SQL += " IndicadorPart = case	LEN(COD_PART)"
            SQL += "					when 11 then '1'"
            SQL += "					when 14 then '2'"
            SQL += "					else '3' end,"
            SQL += " COD_PART,"
            ' The participant's municipal registration is returned only when its UF is 'SP'; for
            ' any other or missing UF it is an empty string.
            SQL += " InscricaoMunicipalPart = case p.UF"
            SQL += "									when 'SP' then p.InscricaoMunicipal"
            SQL += "									else '' end,"
            SQL += " p.razaosocial,"
            SQL += " EnderecoPart = p.Endereco,"
            SQL += " TipoEnderecoPart = case "
            SQL += "					when CHARINDEX('Av.', UPPER(p.Endereco)) > 0 OR CHARINDEX('AVENIDA', UPPER(p.Endereco)) > 0 or CHARINDEX('AV ', UPPER(p.Endereco)) > 0 then 'AV.'"
            SQL += "					when CHARINDEX('ROD.', UPPER(p.Endereco)) > 0 OR CHARINDEX('RODOVIA', UPPER(p.Endereco)) > 0 or CHARINDEX('ROD ', UPPER(p.Endereco)) > 0 then 'ROD'"
            SQL += "					when CHARINDEX('PC ', UPPER(p.Endereco)) > 0 OR CHARINDEX('PC.', UPPER(p.Endereco)) > 0 OR CHARINDEX('PRACA', UPPER(p.Endereco)) > 0 or CHARINDEX('PCA', UPPER(p.Endereco)) > 0 then 'PCA'"
            SQL += "					when CHARINDEX('AL ', UPPER(p.Endereco)) > 0 OR CHARINDEX('AL.', UPPER(p.Endereco)) > 0 OR CHARINDEX('ALAMEDA', UPPER(p.Endereco)) > 0 then 'AL.'"
            SQL += "					when CHARINDEX('EST ', UPPER(p.Endereco)) > 0 OR CHARINDEX('EST.', UPPER(p.Endereco)) > 0 OR CHARINDEX('ESTRADA', UPPER(p.Endereco)) > 0 then 'EST'"
            SQL += "					when CHARINDEX('R:', UPPER(p.Endereco)) > 0 OR CHARINDEX('R.', UPPER(p.Endereco)) > 0 OR CHARINDEX('RUA', UPPER(p.Endereco)) > 0 or CHARINDEX('R ', UPPER(p.Endereco)) > 0 then 'RUA' "
            SQL += "					else '   '"
            SQL += "					end,"
            SQL += " NroPart = p.Nro,"
            SQL += " ComplementoPart = p.Complemento,"
            SQL += " bairroPart = p.bairro, "
            SQL += " CidadePart = p.Cidade,"
            SQL += " UFPart = p.UF, "
            SQL += " CEPPart = p.CEP, "
            SQL += " emailPart = p.email,"
            SQL += " A170_DESCR_COMPL"
            ' Both joins are left joins, so a document with no matching participant or
            ' CaixaEntrada row is still returned, with NULLs in those columns.
            SQL += " FROM Buffer_A100 a (nolock) "
            SQL += " left join Participante p on (a.COD_PART = p.CnpjCPF) "
            SQL += " left join TORROREXCaixaEntrada e on (a.CaixaEntrada = e.Identificacao)"
            SQL += " WHERE CaixaEntrada = ?"
            SQL += " AND ANO  = ?"
            SQL += " AND MES = ?"
            ' Restricts this method to IND_OPER '0'. PopulaNFSe runs the same select for IND_OPER
            ' '1'.
            SQL += " AND IND_OPER = '0'"
            Dim Doctos As List(Of String) = ItensListaDoctos()
            ' Emits one ? per parsed document. Three entries give "NUM_DOC in (?,?,?)", and the
            ' values are bound in the same order further down.
            SQL += " AND NUM_DOC in (" & String.Join(",", Doctos.ConvertAll(Function(v) "?")) & ")"
            SQL += " ORDER BY SER, NUM_DOC"
            cmd.CommandText = SQL
            ' The shared command may still hold parameters from an earlier call; clearing them
            ' keeps the positional order starting at CaixaEntrada.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
            cmd.Parameters.AddWithValue("@ANO", If(ANO, ""))
            cmd.Parameters.AddWithValue("@MES", If(MES, ""))
            ' The document values are added after the three period filters because their markers
            ' come after them in the SQL.
            For i As Integer = 0 To Doctos.Count - 1
                cmd.Parameters.AddWithValue("@NUM_DOC" & i.ToString(), Doctos(i))
            Next
            Dim da As New OleDbDataAdapter()
            da.SelectCommand = cmd
            ' Fill uses the open connection and writes into the table "Tabela" of the DataSet
            ' passed by the caller.
            da.Fill(dtNF, "Tabela")
        Catch ex1 As OleDbException
            ' Errors are rethrown as plain Exception objects with a prefix. Callers see only the
            ' message, not the original exception type.
            Throw New Exception("Aviso do Banco de Dados: " & ex1.Message)
        Catch ex As Exception
            Throw New Exception("Mensagem do Processamento: " & ex.Message)
        Finally
            ' Runs on success and on failure, so the next query on this instance starts with no
            ' parameters and a closed connection.
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Splits ListaDoctos on commas, trims each entry, strips one pair of surrounding single quotes
    ''' and turns '' into '. For example, "'12', '3''4' ,56," gives 12, 3'4 and 56. A Nothing list
    ''' gives an empty result.
    ''' </summary>
    Private Function ItensListaDoctos() As List(Of String)
        Dim itens As New List(Of String)
        For Each item As String In If(ListaDoctos, "").Split(","c)
            Dim valor As String = item.Trim()
            ' Quotes are removed only when both ends carry one. "'12" keeps its quote, and a lone
            ' "'" is kept because it is shorter than two characters.
            If valor.Length >= 2 AndAlso valor.StartsWith("'") AndAlso valor.EndsWith("'") Then
                valor = valor.Substring(1, valor.Length - 2).Replace("''", "'")
            End If
            ' Drops empty entries, such as those left by a trailing or doubled comma.
            If valor.Length > 0 Then itens.Add(valor)
        Next
        Return itens
    End Function
    ''' <summary>
    ''' Builds the same columns and date window as PopulaNFTS but selects IND_OPER '1' with no
    ''' document-number filter. Every such document of the period is returned, ordered by SER and
    ''' NUM_DOC.
    ''' </summary>
    Public Sub PopulaNFSe(ByRef dtNF As System.Data.DataSet)
        Try
            If dtNF IsNot Nothing Then dtNF.Clear()

            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "SELECT"
            SQL += " e.InscricaoMunicipal,  "
            SQL += " Indicador = case	LEN(e.Identificacao) when 11 then '1' when 14 then '2' else '3' end,  "
            SQL += " e.Identificacao,  "
            SQL += " e.Nome,  "
            SQL += " TipoEnderecoTomador = case  "
            SQL += " 					when CHARINDEX('Av.', UPPER(e.Endereco)) > 0 OR CHARINDEX('AVENIDA', UPPER(e.Endereco)) > 0 or CHARINDEX('AV ', UPPER(e.Endereco)) > 0 then 'AV.'	"
            SQL += "					when CHARINDEX('ROD.', UPPER(e.Endereco)) > 0 OR CHARINDEX('RODOVIA', UPPER(e.Endereco)) > 0 or CHARINDEX('ROD ', UPPER(e.Endereco)) > 0 then 'ROD'	"
            SQL += "					when CHARINDEX('PC ', UPPER(e.Endereco)) > 0 OR CHARINDEX('PC.', UPPER(e.Endereco)) > 0 OR CHARINDEX('PRACA', UPPER(e.Endereco)) > 0 or CHARINDEX('PCA', UPPER(e.Endereco)) > 0 then 'PCA' "
            SQL += "					when CHARINDEX('AL ', UPPER(e.Endereco)) > 0 OR CHARINDEX('AL.', UPPER(e.Endereco)) > 0 OR CHARINDEX('ALAMEDA', UPPER(e.Endereco)) > 0 then 'AL.'"
            SQL += "					when CHARINDEX('EST ', UPPER(e.Endereco)) > 0 OR CHARINDEX('EST.', UPPER(e.Endereco)) > 0 OR CHARINDEX('ESTRADA', UPPER(e.Endereco)) > 0 then 'EST'				"
            SQL += "					when CHARINDEX('R:', UPPER(e.Endereco)) > 0 OR CHARINDEX('R.', UPPER(e.Endereco)) > 0 OR CHARINDEX('RUA', UPPER(e.Endereco)) > 0 or CHARINDEX('R ', UPPER(e.Endereco)) > 0 then 'RUA' "
            SQL += " else '   ' end, "
            SQL += " e.Endereco, "
            SQL += " e.Nro,  "
            SQL += " e.Complemento,  "
            SQL += " e.Bairro, "
            SQL += " e.Cidade, "
            SQL += " e.UF, "
            SQL += " e.CEP, "
            SQL += " e.email, "
            SQL += " DataInicio = '" & Format(CDate("01-" & MES & "-" & ANO), "yyyyMMdd") & "', "

            ' Computes the same DataFim as PopulaNFTS: today's day within MES/ANO while the month
            ' is not yet over, otherwise the month's last day.
            Dim x(4) As String
            x(0) = DateTime.DaysInMonth(CInt(ANO), CInt(MES)).ToString
            x(1) = "-"
            x(2) = MES
            x(3) = "-"
            x(4) = ANO
            Dim Chave = Format(CDate(String.Concat(x)), "yyyyMMdd")

            Dim c(4) As String
            c(0) = CStr(Math.Min(System.DateTime.Now.Day, DateTime.DaysInMonth(CInt(ANO), CInt(MES))))
            c(1) = "-"
            c(2) = MES
            c(3) = "-"
            c(4) = ANO

            ' Compares fixed-width yyyyMMdd strings, so the string order matches the date order.
            If Chave > Format(CDate(String.Concat(c)), "yyyyMMdd") Then
                Dim d(4) As String
                d(0) = CStr(System.DateTime.Now.Day)
                d(1) = "-"
                d(2) = MES
                d(3) = "-"
                d(4) = ANO
                SQL += " DataFim = '" & Format(CDate(String.Concat(d)), "yyyyMMdd") & "', "
            Else
                Dim d(4) As String
                d(0) = DateTime.DaysInMonth(CInt(ANO), CInt(MES)).ToString
                d(1) = "-"
                d(2) = MES
                d(3) = "-"
                d(4) = ANO
                SQL += " DataFim = '" & Format(CDate(String.Concat(d)), "yyyyMMdd") & "', "
            End If
            SQL += " a.SER, "
            SQL += " a.NUM_DOC, "
            SQL += " a.DT_DOC, "
            SQL += " COD_SIT = case	a.COD_SIT"
            SQL += "				when '00' then 'N'"
            SQL += "				when '02' then 'C' end,"
            SQL += " VL_DOC,"
            SQL += " VL_DEDUCOES = 0,"
            SQL += " CodigoServicoSP,"
            SQL += " Cod_Servico,"
            SQL += " Aliq_ISS,"
            SQL += " VL_ISS, "
            SQL += " ISS_RETVal = ISS_RET, "
            SQL += " ISS_RET = case    when isnull(ISS_RET, 0.00) > 0 then '1'"
            SQL += "                   else '2' end,"
            SQL += " IndicadorPart = case	LEN(COD_PART)"
            SQL += "					when 11 then '1'"
            SQL += "					when 14 then '2'"
            SQL += "					else '3' end,"
            SQL += " COD_PART,"
            SQL += " InscricaoMunicipalPart = case p.UF"
            SQL += "									when 'SP' then p.InscricaoMunicipal"
            SQL += "									else '' end,"
            SQL += " p.razaosocial,"
            SQL += " EnderecoPart = p.Endereco,"
            SQL += " TipoEnderecoPart = case "
            SQL += "					when CHARINDEX('Av.', UPPER(p.Endereco)) > 0 OR CHARINDEX('AVENIDA', UPPER(p.Endereco)) > 0 or CHARINDEX('AV ', UPPER(p.Endereco)) > 0 then 'AV.'"
            SQL += "					when CHARINDEX('ROD.', UPPER(p.Endereco)) > 0 OR CHARINDEX('RODOVIA', UPPER(p.Endereco)) > 0 or CHARINDEX('ROD ', UPPER(p.Endereco)) > 0 then 'ROD'"
            SQL += "					when CHARINDEX('PC ', UPPER(p.Endereco)) > 0 OR CHARINDEX('PC.', UPPER(p.Endereco)) > 0 OR CHARINDEX('PRACA', UPPER(p.Endereco)) > 0 or CHARINDEX('PCA', UPPER(p.Endereco)) > 0 then 'PCA'"
            SQL += "					when CHARINDEX('AL ', UPPER(p.Endereco)) > 0 OR CHARINDEX('AL.', UPPER(p.Endereco)) > 0 OR CHARINDEX('ALAMEDA', UPPER(p.Endereco)) > 0 then 'AL.'"
            SQL += "					when CHARINDEX('EST ', UPPER(p.Endereco)) > 0 OR CHARINDEX('EST.', UPPER(p.Endereco)) > 0 OR CHARINDEX('ESTRADA', UPPER(p.Endereco)) > 0 then 'EST'"
            SQL += "					when CHARINDEX('R:', UPPER(p.Endereco)) > 0 OR CHARINDEX('R.', UPPER(p.Endereco)) > 0 OR CHARINDEX('RUA', UPPER(p.Endereco)) > 0 or CHARINDEX('R ', UPPER(p.Endereco)) > 0 then 'RUA' "
            SQL += "					else '   '"
            SQL += "					end,"
            SQL += " NroPart = p.Nro,"
            SQL += " ComplementoPart = p.Complemento,"
            SQL += " bairroPart = p.bairro, "
            SQL += " CidadePart = p.Cidade,"
            SQL += " UFPart = p.UF, "
            SQL += " CEPPart = p.CEP, "
            SQL += " emailPart = p.email,"
            SQL += " A170_DESCR_COMPL"
            SQL += " FROM Buffer_A100 a (nolock) "
            SQL += " left join Participante p on (a.COD_PART = p.CnpjCPF) "
            SQL += " left join TORROREXCaixaEntrada e on (a.CaixaEntrada = e.Identificacao)"
            SQL += " WHERE CaixaEntrada = ?"
            SQL += " AND ANO  = ?"
            SQL += " AND MES = ?"
            ' This filter alone separates this result from PopulaNFTS, which reads IND_OPER '0'.
            SQL += " AND IND_OPER = '1'"
            SQL += " ORDER BY SER, NUM_DOC"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            ' Only three positional markers exist in this query, so exactly these three values are
            ' bound, in WHERE-clause order.
            cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
            cmd.Parameters.AddWithValue("@ANO", If(ANO, ""))
            cmd.Parameters.AddWithValue("@MES", If(MES, ""))
            Dim da As New OleDbDataAdapter()
            da.SelectCommand = cmd
            da.Fill(dtNF, "Tabela")

        Catch ex1 As OleDbException
            ' Wraps errors the same way as PopulaNFTS: the type is lost, and the message gains a
            ' prefix.
            Throw New Exception("Aviso do Banco de Dados: " & ex1.Message)
        Catch ex As Exception
            Throw New Exception("Mensagem do Processamento: " & ex.Message)
        Finally
            ' Clears the shared command and closes the connection whether Fill succeeded or not.
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
End Class
