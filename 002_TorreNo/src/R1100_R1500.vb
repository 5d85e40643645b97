' Reads credit rows from the R1100F_Novo and R1500F_Novo tables, and the rows of origin 'I' paired
' across both, into a table named Tabela in a DataSet the caller passes in. The constructor fixes
' the filters (year, month, CaixaEntradaMatriz) and the connection string. Each Popula method then
' reuses the one shared connection, command and adapter: it clears the parameters, builds its SQL
' with positional ? markers, fills the table and closes the connection. Because that state is
' shared, calls must run one at a time. Each method returns True on success, or shows a message
' box and returns False on any exception.
Imports System.Data.OleDb
Imports TORROREXFuncoes

Public Class R1100_R1500

    Dim Funcoes As New TORROREXMonitorFuncoes
    Dim DB As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    Dim objTran As OleDb.OleDbTransaction
    Dim DataSet As New DataSet

    Dim dtAdapter As New OleDb.OleDbDataAdapter
    Dim RS As OleDb.OleDbDataReader

    Dim SQL As String
    Dim CaixaEntradaMatriz As String = ""
    Dim CaixaEntrada As String = ""
    Dim MES As String = ""
    Dim ANO As String = ""

    Public PER_APU_CRED As String = "", ORIG_CRED As String = "", COD_CRED As String = "", CNPJ_SUC As String = "", _
    VL_CRED_APU As String = "", VL_CRED_EXT_APU As String = "", VL_TOT_CRED_APU As String = "", VL_CRED_DESC_PA_ANT As String = "", _
    VL_CRED_PER_PA_ANT As String = "", VL_CRED_DCOMP_PA_ANT As String = "", SD_CRED_DISP_EFD As String = "", VL_CRED_DESC_EFD As String = "", _
    VL_CRED_PER_EFD As String = "", VL_CRED_DCOMP_EFD As String = "", VL_CRED_TRANS As String = "", VL_CRED_OUT As String = "", _
    SLD_CRED_FIM As String = "", ALIQ As String = ""

    ''' <summary>
    ''' Stores the filters used by every query; the connection is only configured here, not opened,
    ''' so each method opens it when needed.
    ''' </summary>
    Public Sub New(ByVal _Ano As String, ByVal _Mes As String, ByVal _CaixaEntradaMatriz As String)
        DB.ConnectionString = Diversos.ConnectionStringDB
        cmd.Connection = DB
        ANO = _Ano
        MES = _Mes
        CaixaEntradaMatriz = _CaixaEntradaMatriz
    End Sub

    Public Function PopulaGridR1100(ByRef dtg As DataGridView, ByRef DS As DataSet) As Boolean
        PopulaGridR1100 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' The command object is shared by all three methods, so parameters left from an
            ' earlier call must be cleared before new ones are added.
            cmd.Parameters.Clear()

            ' ValorEfetivoUtilizado uses SQL Server's alias = expression form, and IsNull turns a
            ' missing value into 0, so that column never holds null.
            SQL = " Select Ano," & _
                " 	Mes," & _
                " 	CaixaEntrada," & _
                " 	CaixaEntradaMatriz," & _
                " 	PER_APU_CRED," & _
                " 	ORIG_CRED," & _
                " 	CNPJ_SUC," & _
                " 	COD_CRED," & _
                " 	SD_CRED_DISP_EFD," & _
                " 	ValorEfetivoUtilizado = IsNull(ValorEfetivoUtilizado,0)," & _
                " 	VL_CRED_EXT_APU," & _
                " 	VL_TOT_CRED_APU," & _
                " 	VL_CRED_DESC_PA_ANT," & _
                " 	VL_CRED_PER_PA_ANT," & _
                " 	VL_CRED_DCOMP_PA_ANT," & _
                " 	VL_CRED_APU," & _
                " 	VL_CRED_DESC_EFD," & _
                " 	VL_CRED_PER_EFD," & _
                " 	VL_CRED_DCOMP_EFD," & _
                " 	VL_CRED_TRANS," & _
                " 	VL_CRED_OUT," & _
                " 	SLD_CRED_FIM" & _
                " From R1100F_Novo (NOLOCK)"

            ' OleDb ignores parameter names and binds values by position, so each AddWithValue
            ' must come in the same order as its ? in the text; this is why each of the two MES
            ' values below has its own marker.
            SQL += " WHERE CaixaEntradaMatriz = ?"
            cmd.Parameters.AddWithValue("CaixaEntradaMatriz", CaixaEntradaMatriz)
            ' The CaixaEntrada condition and its parameter are added together or not at all; when
            ' CaixaEntrada is blank, the query covers every row under the CaixaEntradaMatriz.
            If Not CaixaEntrada.Trim.Length = 0 Then
                SQL += " AND CaixaEntrada = ?"
                cmd.Parameters.AddWithValue("CaixaEntrada", CaixaEntrada)
            End If
            SQL += " AND ANO = ?"
            cmd.Parameters.AddWithValue("ANO", ANO)
            SQL += " AND MES = ?"
            cmd.Parameters.AddWithValue("MES", MES)
            SQL += " AND MES = ?"
            cmd.Parameters.AddWithValue("MES", MES)
            ' Rows whose Origem is 'M' are left out, while rows of origin 'I' stay in; those 'I'
            ' rows are also what PopulaGridSaldosImplantados returns.
            SQL += " AND Origem <> 'M'"
            ' Sorts by the last four characters and then the first two, so for six-character
            ' periods 122018 comes before 032019 (2018 before 2019), even though it is larger as
            ' text.
            SQL += " ORDER BY right(PER_APU_CRED,4),left(PER_APU_CRED,2)"

            cmd.CommandText = SQL

            dtAdapter.SelectCommand = cmd
            ' If DS already has a Tabela table, Fill adds rows to it, so pass a fresh or cleared
            ' DataSet to avoid repeated rows.
            dtAdapter.Fill(DS, "Tabela")

            ' Closing here and again in Finally does no harm, because both places check the state
            ' first.
            If DB.State = ConnectionState.Open Then DB.Close()

        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            ' Exit Function skips the True assignment at the end, so the caller gets False; the
            ' Finally block still closes the connection.
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        PopulaGridR1100 = True
    End Function

    ''' <summary>
    ''' Same steps as PopulaGridR1100 but reads R1500F_Novo and binds MES only once, so the query
    ''' takes four or five parameters instead of five or six.
    ''' </summary>
    Public Function PopulaGridR1500(ByRef dtg As DataGridView, ByRef DS As DataSet) As Boolean
        PopulaGridR1500 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            cmd.Parameters.Clear()

            SQL = " Select Ano," & _
                " 	Mes," & _
                " 	CaixaEntrada," & _
                " 	CaixaEntradaMatriz," & _
                " 	PER_APU_CRED," & _
                " 	ORIG_CRED," & _
                " 	CNPJ_SUC," & _
                " 	COD_CRED," & _
                " 	SD_CRED_DISP_EFD," & _
                " 	ValorEfetivoUtilizado = IsNull(ValorEfetivoUtilizado,0)," & _
                " 	VL_CRED_EXT_APU," & _
                " 	VL_TOT_CRED_APU," & _
                " 	VL_CRED_DESC_PA_ANT," & _
                " 	VL_CRED_PER_PA_ANT," & _
                " 	VL_CRED_DCOMP_PA_ANT," & _
                " 	VL_CRED_APU," & _
                " 	VL_CRED_DESC_EFD," & _
                " 	VL_CRED_PER_EFD," & _
                " 	VL_CRED_DCOMP_EFD," & _
                " 	VL_CRED_TRANS," & _
                " 	VL_CRED_OUT," & _
                " 	SLD_CRED_FIM" & _
                " From R1500F_Novo (NOLOCK)"

            SQL += " WHERE CaixaEntradaMatriz = ?"
            cmd.Parameters.AddWithValue("CaixaEntradaMatriz", CaixaEntradaMatriz)
            If Not CaixaEntrada.Trim.Length = 0 Then
                SQL += " AND CaixaEntrada = ?"
                cmd.Parameters.AddWithValue("CaixaEntrada", CaixaEntrada)
            End If
            SQL += " AND ANO = ?"
            cmd.Parameters.AddWithValue("ANO", ANO)
            SQL += " AND MES = ?"
            cmd.Parameters.AddWithValue("MES", MES)
            SQL += " AND Origem <> 'M'"
            SQL += " ORDER BY right(PER_APU_CRED,4),left(PER_APU_CRED,2)"

            cmd.CommandText = SQL

            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(DS, "Tabela")

            If DB.State = ConnectionState.Open Then DB.Close()

        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        PopulaGridR1500 = True
    End Function


    Public Function PopulaGridSaldosImplantados(ByRef dtg As DataGridView, ByRef DS As DataSet) As Boolean
        PopulaGridSaldosImplantados = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            cmd.Parameters.Clear()

            SQL = " Select p.ANO,  	"
            SQL += " p.Mes, 	"
            SQL += " p.CaixaEntrada, 	"
            SQL += " p.CaixaEntradaMatriz, 	"
            SQL += " p.PER_APU_CRED, 	"
            SQL += " p.COD_CRED, 	"
            ' The R1100F_Novo row (p) gives SaldoPIS and the R1500F_Novo row (c) gives
            ' SaldoCOFINS.
            SQL += " SaldoPIS = p.VL_CRED_APU,"
            SQL += " SaldoCOFINS = c.VL_CRED_APU"
            SQL += "  From R1100F_Novo p (NOLOCK), R1500F_Novo c (NOLOCK)"
            ' Only p is filtered by the parameters; c is tied to it by the eight equality
            ' conditions below, so a row appears only when both tables hold matching keys.
            SQL += "WHERE p.CaixaEntradaMatriz = ? "
            cmd.Parameters.AddWithValue("CaixaEntradaMatriz", CaixaEntradaMatriz)
            SQL += "AND p.ANO = ? "
            cmd.Parameters.AddWithValue("ANO", ANO)
            SQL += "AND p.MES = ? "
            cmd.Parameters.AddWithValue("MES", MES)
            ' Origem is checked on p only, so R1500F_Novo rows of any origin can match.
            SQL += "AND p.Origem = 'I' "
            SQL += "and p.Ano					 = c.Ano					"
            SQL += "and p.Mes					 = c.Mes					"
            SQL += "and p.CaixaEntrada		 = c.CaixaEntrada		"
            SQL += "and p.CaixaEntradaMatriz	 = c.CaixaEntradaMatriz	"
            SQL += "and p.PER_APU_CRED		 = c.PER_APU_CRED		"
            SQL += "and p.ORIG_CRED			 = c.ORIG_CRED			"
            SQL += "and p.CNPJ_SUC			 = c.CNPJ_SUC			"
            SQL += "and p.COD_CRED			 = c.COD_CRED			"
            ' Unlike the other two queries, this sorts by the whole PER_APU_CRED string,
            ' descending.
            SQL += " ORDER BY PER_APU_CRED DESC"

            cmd.CommandText = SQL

            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(DS, "Tabela")

            If DB.State = ConnectionState.Open Then DB.Close()

        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        PopulaGridSaldosImplantados = True
    End Function

End Class
