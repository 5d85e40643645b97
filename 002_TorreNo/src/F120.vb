''' <summary>
''' Holds one F120 record (PIS/COFINS credits on depreciation/amortization of fixed assets) in
''' public string fields, kept in the F120 table of the SPED database. Callers set the inbox
''' (through the constructor), ANO, MES, NAT_BC_CRED, CST_PIS, CST_COFINS, IDENT_BEM_IMOB, COD_CTA,
''' ALIQ_PIS and ALIQ_COFINS, which together pick the row, before calling Select, Alterar or Excluir.
''' </summary>
Public Class F120

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Dim DB As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    Dim DataSet As New DataSet
    Dim dtAdapter As New OleDb.OleDbDataAdapter
    Dim RS As OleDb.OleDbDataReader
    Dim SQL As String
    Dim ConnectionStringSPED As String = ""
    Dim ConnectionStringCENTRALIZADOR As String = ""
    Dim ConnectionStringMYGASGER As String = ""
    Dim CaixaEntrada As String = ""

    Public REG As String = ""
    Public NAT_BC_CRED As String = ""
    Public IDENT_BEM_IMOB As String = ""
    Public IND_ORIG_CRED As String = ""
    Public IND_UTIL_BEM_IMOB As String = ""
    Public VL_OPER_DEP As String = ""
    Public PARC_OPER_NAO_BC_CRED As String = ""
    Public CST_PIS As String = ""
    Public VL_BC_PIS As String = ""
    Public ALIQ_PIS As String = ""
    Public VL_PIS As String = ""
    Public CST_COFINS As String = ""
    Public VL_BC_COFINS As String = ""
    Public ALIQ_COFINS As String = ""
    Public VL_COFINS As String = ""
    Public COD_CTA As String = ""
    Public COD_CCUS As String = ""
    Public DESC_BEM_IMOB As String = ""
    Public CodCred As String = ""
    Public MES As String = ""
    Public ANO As String = ""

    Public Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)
        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        CaixaEntrada = _CaixaEntrada
        DB.ConnectionString = ConnectionStringSPED
        If ConnectionStringSPED.Length = 0 Then DB.ConnectionString = ConnectionStringCENTRALIZADOR
        cmd.Connection = DB
    End Sub

    ''' <summary>OLE DB binds "?" by position: one call per mark, in the order of the marks.</summary>
    Private Sub AdicionaParametro(ByVal Valor As Object)
        cmd.Parameters.AddWithValue("@p" & cmd.Parameters.Count, If(Valor, ""))
    End Sub

    ''' <summary>The WHERE of the record's key, its values bound in the same order.</summary>
    Private Sub ChaveF120()
        SQL += " WHERE CaixaEntrada = ?"
        AdicionaParametro(CaixaEntrada)
        SQL += " AND ANO=?"
        AdicionaParametro(CInt(Val(ANO)))
        SQL += " AND MES=?"
        AdicionaParametro(CInt(Val(MES)))
        SQL += " AND NAT_BC_CRED=?"
        AdicionaParametro(NAT_BC_CRED)
        SQL += " AND CST_PIS=?"
        AdicionaParametro(CST_PIS)
        SQL += " AND CST_COFINS=?"
        AdicionaParametro(CST_COFINS)
        SQL += " AND IDENT_BEM_IMOB=?"
        AdicionaParametro(IDENT_BEM_IMOB)
    End Sub

    ''' <summary>Runs the command built in SQL; errors are shown and give False.</summary>
    Private Function Executa() As Boolean
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            Return True
        Catch OLEDBex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & OLEDBex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Reads the record of the key (plus the account and rates the grid row shows) into the
    ''' fields; False when the query fails or finds no row.
    ''' </summary>
    Public Function SelectRegistroF120() As Boolean
        Dim Encontrado As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            SQL = "SELECT * FROM F120 (nolock)"
            ChaveF120()
            SQL += " AND COD_CTA=?"
            AdicionaParametro(COD_CTA)
            SQL += " AND ALIQ_PIS=?"
            AdicionaParametro(Funcoes.ParametroSQLDecimal(ALIQ_PIS))
            SQL += " AND ALIQ_COFINS=?"
            AdicionaParametro(Funcoes.ParametroSQLDecimal(ALIQ_COFINS))
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            If RS.Read Then
                Encontrado = True
                NAT_BC_CRED = RS("NAT_BC_CRED").ToString.Trim
                IDENT_BEM_IMOB = RS("IDENT_BEM_IMOB").ToString.Trim
                IND_ORIG_CRED = RS("IND_ORIG_CRED").ToString.Trim
                IND_UTIL_BEM_IMOB = RS("IND_UTIL_BEM_IMOB").ToString.Trim
                VL_OPER_DEP = RS("VL_OPER_DEP").ToString.Trim
                PARC_OPER_NAO_BC_CRED = RS("PARC_OPER_NAO_BC_CRED").ToString.Trim
                CST_PIS = RS("CST_PIS").ToString.Trim
                VL_BC_PIS = RS("VL_BC_PIS").ToString.Trim
                ALIQ_PIS = RS("ALIQ_PIS").ToString.Trim
                VL_PIS = RS("VL_PIS").ToString.Trim
                CST_COFINS = RS("CST_COFINS").ToString.Trim
                VL_BC_COFINS = RS("VL_BC_COFINS").ToString.Trim
                ALIQ_COFINS = RS("ALIQ_COFINS").ToString.Trim
                VL_COFINS = RS("VL_COFINS").ToString.Trim
                COD_CTA = RS("COD_CTA").ToString.Trim
                COD_CCUS = RS("COD_CCUS").ToString.Trim
                DESC_BEM_IMOB = RS("DESC_BEM_IMOB").ToString.Trim
                CodCred = RS("CodCred").ToString.Trim
            End If
            RS.Close()
        Catch OLEDBex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & OLEDBex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return Encontrado
    End Function

    Public Function IncluirRegistroF120() As Boolean
        cmd.Parameters.Clear()
        SQL = "INSERT INTO F120 (CaixaEntrada, ANO, MES, REG, NAT_BC_CRED, IDENT_BEM_IMOB, IND_ORIG_CRED, IND_UTIL_BEM_IMOB,"
        SQL += " VL_OPER_DEP, PARC_OPER_NAO_BC_CRED, CST_PIS, VL_BC_PIS, ALIQ_PIS, VL_PIS, CST_COFINS, VL_BC_COFINS, ALIQ_COFINS, VL_COFINS,"
        SQL += " COD_CTA, COD_CCUS, DESC_BEM_IMOB, CodCred) VALUES ("
        SQL += "?,"
        AdicionaParametro(CaixaEntrada)
        SQL += "?,?,?,?,?,?,?,"
        AdicionaParametro(CInt(Val(ANO)))
        AdicionaParametro(CInt(Val(MES)))
        AdicionaParametro(REG)
        AdicionaParametro(NAT_BC_CRED)
        AdicionaParametro(IDENT_BEM_IMOB)
        AdicionaParametro(IND_ORIG_CRED)
        AdicionaParametro(IND_UTIL_BEM_IMOB)
        SQL += "?,?,?,"
        AdicionaParametro(Funcoes.ParametroSQLDecimal(VL_OPER_DEP))
        AdicionaParametro(Funcoes.ParametroSQLDecimal(PARC_OPER_NAO_BC_CRED))
        AdicionaParametro(CST_PIS)
        SQL += "?,?,?,?,"
        AdicionaParametro(Funcoes.ParametroSQLDecimal(VL_BC_PIS))
        AdicionaParametro(Funcoes.ParametroSQLDecimal(ALIQ_PIS))
        AdicionaParametro(Funcoes.ParametroSQLDecimal(VL_PIS))
        AdicionaParametro(CST_COFINS)
        SQL += "?,?,?,?,?,?,?)"
        AdicionaParametro(Funcoes.ParametroSQLDecimal(VL_BC_COFINS))
        AdicionaParametro(Funcoes.ParametroSQLDecimal(ALIQ_COFINS))
        AdicionaParametro(Funcoes.ParametroSQLDecimal(VL_COFINS))
        AdicionaParametro(COD_CTA)
        AdicionaParametro(COD_CCUS)
        AdicionaParametro(DESC_BEM_IMOB)
        AdicionaParametro(CodCred)
        Return Executa()
    End Function

    Public Function AlterarRegistroF120() As Boolean
        cmd.Parameters.Clear()
        SQL = "UPDATE F120 SET IND_ORIG_CRED=?, IND_UTIL_BEM_IMOB=?,"
        AdicionaParametro(IND_ORIG_CRED)
        AdicionaParametro(IND_UTIL_BEM_IMOB)
        SQL += " VL_OPER_DEP=?, PARC_OPER_NAO_BC_CRED=?, VL_BC_PIS=?, ALIQ_PIS=?, VL_PIS=?, VL_BC_COFINS=?, ALIQ_COFINS=?, VL_COFINS=?,"
        For Each Valor As String In {VL_OPER_DEP, PARC_OPER_NAO_BC_CRED, VL_BC_PIS, ALIQ_PIS, VL_PIS, VL_BC_COFINS, ALIQ_COFINS, VL_COFINS}
            AdicionaParametro(Funcoes.ParametroSQLDecimal(Valor))
        Next
        SQL += " COD_CTA=?, COD_CCUS=?, DESC_BEM_IMOB=?, CodCred=?"
        AdicionaParametro(COD_CTA)
        AdicionaParametro(COD_CCUS)
        AdicionaParametro(DESC_BEM_IMOB)
        AdicionaParametro(CodCred)
        ChaveF120()
        SQL += " AND COD_CTA=? AND ALIQ_PIS=? AND ALIQ_COFINS=?"
        AdicionaParametro(COD_CTA)
        AdicionaParametro(Funcoes.ParametroSQLDecimal(ALIQ_PIS))
        AdicionaParametro(Funcoes.ParametroSQLDecimal(ALIQ_COFINS))
        Return Executa()
    End Function

    Public Function ExcluirRegistroF120() As Boolean
        cmd.Parameters.Clear()
        SQL = "DELETE F120"
        ChaveF120()
        SQL += " AND COD_CTA=? AND ALIQ_PIS=? AND ALIQ_COFINS=?"
        AdicionaParametro(COD_CTA)
        AdicionaParametro(Funcoes.ParametroSQLDecimal(ALIQ_PIS))
        AdicionaParametro(Funcoes.ParametroSQLDecimal(ALIQ_COFINS))
        Return Executa()
    End Function

    Public Sub PopulaGridF120(ByRef dgv As System.Windows.Forms.DataGridView)
        Try
            dgv.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            SQL = "SELECT NAT_BC_CRED, IDENT_BEM_IMOB, CST_PIS, CST_COFINS, COD_CTA, VL_OPER_DEP, PARC_OPER_NAO_BC_CRED, ALIQ_PIS, ALIQ_COFINS"
            SQL += " FROM F120 (nolock) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ?"
            AdicionaParametro(CaixaEntrada)
            AdicionaParametro(ANO)
            AdicionaParametro(MES)
            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            If DataSet.Tables.Contains("Tabela") Then DataSet.Tables("Tabela").Clear()
            dtAdapter.Fill(DataSet, "Tabela")
            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"
        Catch OLEDBex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & OLEDBex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the account list (first item blank) with the accounts already used in F120 for the
    ''' nature of the credit base; IND_OPER other than "0" is not a filter of this register.
    ''' </summary>
    Public Sub BuscaUltimaCOD_CTA(ByVal NAT_BC_CRED As String, ByRef COD_CTA As ComboBox, ByVal IND_OPER As String)
        PreencheLista(COD_CTA, "COD_CTA", "SELECT DISTINCT COD_CTA FROM F120 WITH (NOLOCK) WHERE CaixaEntrada = ? AND NAT_BC_CRED = ? AND LEN(COD_CTA) <> 0",
                      CaixaEntrada, NAT_BC_CRED)
    End Sub

    ''' <summary>
    ''' Fills the description list (first item blank) with the asset descriptions given to the
    ''' account in the month before Mes/Ano.
    ''' </summary>
    Public Sub BuscaUltimaCOD_CTADescricao(ByVal COD_CTA As String, ByVal cmbDesc As ComboBox, ByVal Mes As String, ByVal Ano As String)
        Dim MesAnterior As Integer = CInt(Val(Mes)) - 1, AnoAnterior As Integer = CInt(Val(Ano))
        If MesAnterior = 0 Then MesAnterior = 12 : AnoAnterior -= 1
        PreencheLista(cmbDesc, "DESC_BEM_IMOB", "SELECT DISTINCT DESC_BEM_IMOB FROM F120 WITH (NOLOCK) WHERE CaixaEntrada = ? AND COD_CTA = ? AND ANO = ? AND MES = ? AND LEN(DESC_BEM_IMOB) <> 0",
                      CaixaEntrada, COD_CTA, AnoAnterior.ToString, MesAnterior.ToString)
    End Sub

    Private Sub PreencheLista(ByVal Lista As ComboBox, ByVal Campo As String, ByVal Consulta As String, ByVal ParamArray Valores() As String)
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            For Each Valor As String In Valores
                AdicionaParametro(Valor)
            Next
            cmd.CommandText = Consulta
            RS = cmd.ExecuteReader
            Lista.Items.Clear()
            Lista.Items.Add("")
            While RS.Read()
                Lista.Items.Add(RS(Campo))
            End While
            RS.Close()
        Catch OLEDBex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & OLEDBex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
End Class
