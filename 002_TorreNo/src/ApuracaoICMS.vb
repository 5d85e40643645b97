''' <summary>
''' The assessment registers of block E of the EFD ICMS/IPI for one inbox (CaixaEntrada) and
''' competence: E110 (ICMS of own operations), E210 (ICMS ST per UF), E310 (DIFAL and FCP per UF)
''' and E520 (IPI, with its E510 consolidation by CFOP and CST), the obligations to collect (E116,
''' E250, E316) and the credit balances carried in from the previous competence.
''' The values come from the documents of the SPED base (Fn_C190s, C197, Buffer_C100) and from the
''' adjustments typed on frmE111/frmE220/frmE311/frmE530 (E111, E220, E311, E530); the result is
''' kept in the register's table of the SPED base, unless the competence is closed
''' (OperacaoProibida), and left in the public fields that the screens show.
''' The amounts are text, as the screens read them ("" before a calculation).
''' </summary>
Public Class ApuracaoICMS

    Private ConnectionStringSPED As String = ""
    Private ConnectionStringCENTRALIZADOR As String = ""
    Private ConnectionStringMYGASGER As String = ""
    Private CaixaEntrada As String = ""

#Region "E110 - ICMS Operações Próprias"
    Public VL_TOT_DEBITOS As String = ""
    Public VL_AJ_DEBITOS As String = ""
    Public VL_TOT_AJ_DEBITOS As String = ""
    Public VL_ESTORNOS_CRED As String = ""
    Public VL_TOT_CREDITOS As String = ""
    Public VL_AJ_CREDITOS As String = ""
    Public VL_TOT_AJ_CREDITOS As String = ""
    Public VL_ESTORNOS_DEB As String = ""
    Public VL_SLD_CREDOR_ANT As String = ""
    Public VL_SLD_APURADO As String = ""
    Public VL_TOT_DED As String = ""
    Public VL_ICMS_RECOLHER As String = ""
    Public VL_SLD_CREDOR_TRANSPORTAR As String = ""
    Public DEB_ESP As String = ""
#End Region

#Region "E210 - ICMS ST"
    Public VL_SLD_CRED_ANT_ST As String = ""
    Public VL_DEVOLV_ST As String = ""
    Public VL_RESSARC_ST As String = ""
    Public VL_OUT_CRED_ST As String = ""
    Public VL_AJ_CREDITOS_ST As String = ""
    Public VL_RETENCAO_ST As String = ""
    Public VL_OUT_DEB_ST As String = ""
    Public VL_AJ_DEBITOS_ST As String = ""
    Public VL_SLD_DEV_ANT_ST As String = ""
    Public VL_DEDUCOES_ST As String = ""
    Public VL_ICMS_RECOL_ST As String = ""
    Public VL_SLD_CRED_ST_TRANSPORTAR As String = ""
    Public DEB_ESP_ST As String = ""
#End Region

#Region "E310 - DIFAL / FCP"
    Public VL_SLD_CRED_ANT_DIFAL As String = ""
    Public VL_TOT_DEBITOS_DIFAL As String = ""
    Public VL_OUT_DEB_DIFAL As String = ""
    Public VL_TOT_CREDITOS_DIFAL As String = ""
    Public VL_OUT_CRED_DIFAL As String = ""
    Public VL_SLD_DEV_ANT_DIFAL As String = ""
    Public VL_TOT_DED_DIFAL As String = ""
    Public VL_RECOL_DIFAL As String = ""
    Public VL_SLD_CREDOR_TRANSPORTAR_DIFAL As String = ""
    Public DEB_ESP_DIFAL As String = ""
    Public VL_SLD_CRED_ANT_FCP As String = ""
    Public VL_TOT_DEB_FCP As String = ""
    Public VL_OUT_DEB_FCP As String = ""
    Public VL_TOT_CRED_FCP As String = ""
    Public VL_OUT_CRED_FCP As String = ""
    Public VL_SLD_DEV_ANT_FCP As String = ""
    Public VL_DEDUCOES_FCP As String = ""
    Public VL_RECOL_FCP As String = ""
    Public VL_SLD_CRED_TRANSPORTAR_FCP As String = ""
    Public DEB_ESP_FCP As String = ""
#End Region

#Region "E520 - IPI"
    Public VL_SD_ANT_IPI As String = ""
    Public VL_DEB_IPI As String = ""
    Public VL_CRED_IPI As String = ""
    Public VL_OD_IPI As String = ""
    Public VL_OC_IPI As String = ""
    Public VL_SC_IPI As String = ""
    Public VL_SD_IPI As String = ""
#End Region

    Public Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)
        ConnectionStringMYGASGER = If(_ConnectionStringMYGASGER, "")
        ConnectionStringCENTRALIZADOR = If(_ConnectionStringCENTRALIZADOR, "")
        ConnectionStringSPED = If(_ConnectionStringSPED, "")
        CaixaEntrada = If(_CaixaEntrada, "").Trim
    End Sub

#Region "Cálculos"
    ''' <summary>An amount as the screens and the database give it ("1.234,56", "1234.56", a number); 0 when empty.</summary>
    Private Shared Function V(ByVal Valor As Object) As Decimal
        Return CDec(TORROREXFuncoes.TORROREXMonitorFuncoes.MyVal(Valor))
    End Function

    ''' <summary>An amount as the fields keep it: two decimals, in the culture the screens read back with MyVal and CDbl.</summary>
    Private Shared Function T(ByVal Valor As Decimal) As String
        Return Format(Math.Round(Valor, 2, MidpointRounding.AwayFromZero), "#0.00")
    End Function

    ''' <summary>
    ''' Where an adjustment code of the apuração (table 5.1.1: UF, 3rd character the tax - 0 own
    ''' operations, 1 ST, 2 DIFAL, 3 FCP -, 4th character the kind) goes in its register. The kinds:
    ''' 0 other debits, 1 reversal of credits, 2 other credits, 3 reversal of debits, 4 deductions,
    ''' 5 special debits; any other kind is only informative ("").
    ''' </summary>
    Public Shared Function CampoDoAjusteApuracao(ByVal COD_AJ_APUR As String) As String
        Dim Codigo As String = If(COD_AJ_APUR, "").Trim
        If Codigo.Length < 4 Then Return ""
        Dim Imposto As String = Codigo.Substring(2, 1)
        Dim Tipo As String = Codigo.Substring(3, 1)
        Select Case Imposto
            Case "0"
                Select Case Tipo
                    Case "0" : Return "VL_TOT_AJ_DEBITOS"
                    Case "1" : Return "VL_ESTORNOS_CRED"
                    Case "2" : Return "VL_TOT_AJ_CREDITOS"
                    Case "3" : Return "VL_ESTORNOS_DEB"
                    Case "4" : Return "VL_TOT_DED"
                    Case "5" : Return "DEB_ESP"
                End Select
            Case "1"
                Select Case Tipo
                    Case "0", "1" : Return "VL_AJ_DEBITOS_ST"
                    Case "2", "3" : Return "VL_AJ_CREDITOS_ST"
                    Case "4" : Return "VL_DEDUCOES_ST"
                    Case "5" : Return "DEB_ESP_ST"
                End Select
            Case "2"
                Select Case Tipo
                    Case "0", "1" : Return "VL_OUT_DEB_DIFAL"
                    Case "2", "3" : Return "VL_OUT_CRED_DIFAL"
                    Case "4" : Return "VL_TOT_DED_DIFAL"
                    Case "5" : Return "DEB_ESP_DIFAL"
                End Select
            Case "3"
                Select Case Tipo
                    Case "0", "1" : Return "VL_OUT_DEB_FCP"
                    Case "2", "3" : Return "VL_OUT_CRED_FCP"
                    Case "4" : Return "VL_DEDUCOES_FCP"
                    Case "5" : Return "DEB_ESP_FCP"
                End Select
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Where an adjustment of a document (C197/D197, table 5.3: UF, 3rd character the kind - 0, 1
    ''' and 2 credits, 3, 4 and 5 debits -, 4th character the tax - 0 own operations, 1 ST) goes in
    ''' the apuração; any other code is only informative ("").
    ''' </summary>
    Public Shared Function CampoDoAjusteDocumento(ByVal COD_AJ As String) As String
        Dim Codigo As String = If(COD_AJ, "").Trim
        If Codigo.Length < 4 Then Return ""
        Dim Tipo As String = Codigo.Substring(2, 1)
        Dim Imposto As String = Codigo.Substring(3, 1)
        Dim Credito As Boolean = (Tipo = "0" Or Tipo = "1" Or Tipo = "2")
        Dim Debito As Boolean = (Tipo = "3" Or Tipo = "4" Or Tipo = "5")
        If Imposto = "0" Then
            If Credito Then Return "VL_AJ_CREDITOS"
            If Debito Then Return "VL_AJ_DEBITOS"
        ElseIf Imposto = "1" Then
            If Credito Then Return "VL_OUT_CRED_ST"
            If Debito Then Return "VL_OUT_DEB_ST"
        End If
        Return ""
    End Function

    ''' <summary>
    ''' E110 from its inputs (fields 02 to 10, 12 and 15 already set): the balance (11) is debits
    ''' (02+03+04+05) less credits (06+07+08+09+10) when positive; what is to collect (13) is that
    ''' balance less the deductions (12), never below zero; a credit balance goes to the next
    ''' competence (14).
    ''' </summary>
    Public Sub ApurarE110()
        Dim Debitos As Decimal = V(VL_TOT_DEBITOS) + V(VL_AJ_DEBITOS) + V(VL_TOT_AJ_DEBITOS) + V(VL_ESTORNOS_CRED)
        Dim Creditos As Decimal = V(VL_TOT_CREDITOS) + V(VL_AJ_CREDITOS) + V(VL_TOT_AJ_CREDITOS) + V(VL_ESTORNOS_DEB) + V(VL_SLD_CREDOR_ANT)
        Dim Saldo As Decimal = Debitos - Creditos
        VL_SLD_APURADO = T(Math.Max(Saldo, 0D))
        VL_ICMS_RECOLHER = T(Math.Max(V(VL_SLD_APURADO) - V(VL_TOT_DED), 0D))
        VL_SLD_CREDOR_TRANSPORTAR = T(Math.Max(-Saldo, 0D))
        For Each Campo As String In {"VL_TOT_DEBITOS", "VL_AJ_DEBITOS", "VL_TOT_AJ_DEBITOS", "VL_ESTORNOS_CRED", "VL_TOT_CREDITOS", "VL_AJ_CREDITOS",
                           "VL_TOT_AJ_CREDITOS", "VL_ESTORNOS_DEB", "VL_SLD_CREDOR_ANT", "VL_TOT_DED", "DEB_ESP"}
            DefineCampo(Campo, T(V(LeCampo(Campo))))
        Next
    End Sub

    ''' <summary>
    ''' E210 of one UF from its inputs (03 to 10, 12 and 15): the debtor balance (11) is debits
    ''' (08+09+10) less credits (03+04+05+06+07) when positive; to collect (13) is that less the
    ''' deductions (12); a credit balance goes to the next competence (14).
    ''' </summary>
    Public Sub ApurarE210()
        Dim Debitos As Decimal = V(VL_RETENCAO_ST) + V(VL_OUT_DEB_ST) + V(VL_AJ_DEBITOS_ST)
        Dim Creditos As Decimal = V(VL_SLD_CRED_ANT_ST) + V(VL_DEVOLV_ST) + V(VL_RESSARC_ST) + V(VL_OUT_CRED_ST) + V(VL_AJ_CREDITOS_ST)
        Dim Saldo As Decimal = Debitos - Creditos
        VL_SLD_DEV_ANT_ST = T(Math.Max(Saldo, 0D))
        VL_ICMS_RECOL_ST = T(Math.Max(V(VL_SLD_DEV_ANT_ST) - V(VL_DEDUCOES_ST), 0D))
        VL_SLD_CRED_ST_TRANSPORTAR = T(Math.Max(-Saldo, 0D))
        For Each Campo As String In {"VL_SLD_CRED_ANT_ST", "VL_DEVOLV_ST", "VL_RESSARC_ST", "VL_OUT_CRED_ST", "VL_AJ_CREDITOS_ST", "VL_RETENCAO_ST",
                           "VL_OUT_DEB_ST", "VL_AJ_DEBITOS_ST", "VL_DEDUCOES_ST", "DEB_ESP_ST"}
            DefineCampo(Campo, T(V(LeCampo(Campo))))
        Next
    End Sub

    ''' <summary>
    ''' E310 of one UF, DIFAL and FCP each on its own: the debtor balance is debits less credits
    ''' (with the previous credit balance) when positive, to collect is that less the deductions,
    ''' a credit balance goes to the next competence.
    ''' </summary>
    Public Sub ApurarE310()
        Dim SaldoDifal As Decimal = V(VL_TOT_DEBITOS_DIFAL) + V(VL_OUT_DEB_DIFAL) - (V(VL_SLD_CRED_ANT_DIFAL) + V(VL_TOT_CREDITOS_DIFAL) + V(VL_OUT_CRED_DIFAL))
        VL_SLD_DEV_ANT_DIFAL = T(Math.Max(SaldoDifal, 0D))
        VL_RECOL_DIFAL = T(Math.Max(V(VL_SLD_DEV_ANT_DIFAL) - V(VL_TOT_DED_DIFAL), 0D))
        VL_SLD_CREDOR_TRANSPORTAR_DIFAL = T(Math.Max(-SaldoDifal, 0D))

        Dim SaldoFcp As Decimal = V(VL_TOT_DEB_FCP) + V(VL_OUT_DEB_FCP) - (V(VL_SLD_CRED_ANT_FCP) + V(VL_TOT_CRED_FCP) + V(VL_OUT_CRED_FCP))
        VL_SLD_DEV_ANT_FCP = T(Math.Max(SaldoFcp, 0D))
        VL_RECOL_FCP = T(Math.Max(V(VL_SLD_DEV_ANT_FCP) - V(VL_DEDUCOES_FCP), 0D))
        VL_SLD_CRED_TRANSPORTAR_FCP = T(Math.Max(-SaldoFcp, 0D))
        For Each Campo As String In {"VL_SLD_CRED_ANT_DIFAL", "VL_TOT_DEBITOS_DIFAL", "VL_OUT_DEB_DIFAL", "VL_TOT_CREDITOS_DIFAL", "VL_OUT_CRED_DIFAL",
                           "VL_TOT_DED_DIFAL", "DEB_ESP_DIFAL", "VL_SLD_CRED_ANT_FCP", "VL_TOT_DEB_FCP", "VL_OUT_DEB_FCP", "VL_TOT_CRED_FCP",
                           "VL_OUT_CRED_FCP", "VL_DEDUCOES_FCP", "DEB_ESP_FCP"}
            DefineCampo(Campo, T(V(LeCampo(Campo))))
        Next
    End Sub

    ''' <summary>
    ''' E520 from its inputs (02 to 06): credits (02+04+06) above debits (03+05) are the credit
    ''' balance to carry (07); debits above credits are the debtor balance to collect (08).
    ''' </summary>
    Public Sub ApurarE520()
        Dim Saldo As Decimal = (V(VL_SD_ANT_IPI) + V(VL_CRED_IPI) + V(VL_OC_IPI)) - (V(VL_DEB_IPI) + V(VL_OD_IPI))
        VL_SC_IPI = T(Math.Max(Saldo, 0D))
        VL_SD_IPI = T(Math.Max(-Saldo, 0D))
        For Each Campo As String In {"VL_SD_ANT_IPI", "VL_DEB_IPI", "VL_CRED_IPI", "VL_OD_IPI", "VL_OC_IPI"}
            DefineCampo(Campo, T(V(LeCampo(Campo))))
        Next
    End Sub

    ''' <summary>Adds each adjustment (code, amount) to the field its code names (CampoDoAjusteApuracao or CampoDoAjusteDocumento).</summary>
    Public Sub SomaAjustes(ByVal Ajustes As DataTable, ByVal ColunaCodigo As String, ByVal ColunaValor As String, ByVal DoDocumento As Boolean)
        For Each Linha As DataRow In Ajustes.Rows
            Dim Campo As String = If(DoDocumento, CampoDoAjusteDocumento(Linha(ColunaCodigo).ToString), CampoDoAjusteApuracao(Linha(ColunaCodigo).ToString))
            If Campo.Length > 0 Then DefineCampo(Campo, T(V(LeCampo(Campo)) + V(Linha(ColunaValor))))
        Next
    End Sub

    Private Function LeCampo(ByVal Nome As String) As String
        Return CStr(Me.GetType.GetField(Nome).GetValue(Me))
    End Function

    Private Sub DefineCampo(ByVal Nome As String, ByVal Valor As String)
        Me.GetType.GetField(Nome).SetValue(Me, Valor)
    End Sub

    Private Sub LimpaCampos(ByVal ParamArray Nomes() As String)
        For Each Nome As String In Nomes
            DefineCampo(Nome, "")
        Next
    End Sub
#End Region

#Region "Acesso ao banco"
    ''' <summary>The SPED base when given, the centralizer's otherwise.</summary>
    Private Function Base() As String
        If ConnectionStringSPED.Trim.Length > 0 Then Return ConnectionStringSPED
        Return ConnectionStringCENTRALIZADOR
    End Function

    Private Function Consultar(ByVal SQL As String, ByVal ParamArray Valores() As Object) As DataTable
        Dim Tabela As New DataTable("Tabela")
        Using Conexao As New OleDbConnection(Base())
            Using Comando As New OleDbCommand(SQL, Conexao)
                Comando.CommandTimeout = 0
                For i As Integer = 0 To Valores.Length - 1
                    Comando.Parameters.AddWithValue("@p" & i, If(Valores(i), DBNull.Value))
                Next
                Conexao.Open()
                Using Adaptador As New OleDbDataAdapter(Comando)
                    Adaptador.Fill(Tabela)
                End Using
            End Using
        End Using
        Return Tabela
    End Function

    Private Function Executar(ByVal SQL As String, ByVal ParamArray Valores() As Object) As Integer
        Using Conexao As New OleDbConnection(Base())
            Using Comando As New OleDbCommand(SQL, Conexao)
                Comando.CommandTimeout = 0
                For i As Integer = 0 To Valores.Length - 1
                    Comando.Parameters.AddWithValue("@p" & i, If(Valores(i), DBNull.Value))
                Next
                Conexao.Open()
                Return Comando.ExecuteNonQuery()
            End Using
        End Using
    End Function

    Private Function Soma(ByVal SQL As String, ByVal ParamArray Valores() As Object) As String
        Dim Tabela As DataTable = Consultar(SQL, Valores)
        If Tabela.Rows.Count = 0 Then Return T(0D)
        Return T(V(Tabela.Rows(0)(0)))
    End Function

    ''' <summary>The competence before Mes/Ano, as (Ano, Mes) numbers.</summary>
    Private Shared Function Anterior(ByVal Mes As String, ByVal Ano As String) As Integer()
        Dim Data As New Date(CInt(Val(Ano)), CInt(Val(Mes)), 1)
        Data = Data.AddMonths(-1)
        Return New Integer() {Data.Year, Data.Month}
    End Function

    Private Sub MostraErro(ByVal ex As Exception)
        If TypeOf ex Is OleDbException Then
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Else
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End If
    End Sub

    ''' <summary>Binds a query to a grid as its first table, the way the screens add rows to it (DataSource is the DataSet).</summary>
    Private Sub Vincula(ByRef dgv As DataGridView, ByVal Tabela As DataTable)
        dgv.Columns.Clear()
        Dim DS As New DataSet
        DS.Tables.Add(Tabela)
        dgv.DataSource = DS
        dgv.DataMember = Tabela.TableName
    End Sub

    ''' <summary>Grid rows with a totals row "TOTAL" in the CFOP column, summing every numeric column.</summary>
    Public Shared Sub AcrescentaTotal(ByVal Tabela As DataTable)
        If Tabela.Rows.Count = 0 Then Exit Sub
        Dim Total As DataRow = Tabela.NewRow
        For Each Coluna As DataColumn In Tabela.Columns
            If Coluna.ColumnName.ToUpper = "CFOP" Then
                Total(Coluna) = "TOTAL"
            ElseIf Coluna.DataType Is GetType(Decimal) Or Coluna.DataType Is GetType(Double) Then
                Dim Valor As Decimal = 0
                For Each Linha As DataRow In Tabela.Rows
                    Valor += V(Linha(Coluna))
                Next
                Total(Coluna) = Valor
            End If
        Next
        Tabela.Rows.Add(Total)
    End Sub
#End Region

#Region "Totais por CFOP"
    ''' <summary>The ICMS totals of the competence by CFOP, for the entries ("E": CFOP 1, 2, 3) or exits ("S": 5, 6, 7), with a TOTAL row.</summary>
    Public Sub PopulaGridTotais(ByRef dgv As DataGridView, ByVal Tipo As String, ByVal Mes As String, ByVal Ano As String)
        Dim SQL As String = "SELECT CFOP, Descricao = convert(varchar(100), ''), VL_OPR = convert(decimal(14,2), sum(VL_OPR)), VL_BC_ICMS = convert(decimal(14,2), sum(VL_BC_ICMS))," &
                            " VL_ICMS = convert(decimal(14,2), sum(VL_ICMS)), VL_BC_ICMS_ST = convert(decimal(14,2), sum(VL_BC_ICMS_ST)), VL_ICMS_ST = convert(decimal(14,2), sum(VL_ICMS_ST))," &
                            " VL_RED_BC = convert(decimal(14,2), sum(VL_RED_BC)), VL_IPI = convert(decimal(14,2), sum(VL_IPI))" &
                            " FROM dbo.Fn_C190s(?, ?, ?, '') WHERE left(CFOP, 1) IN (" & If(Tipo = "E", "'1','2','3'", "'5','6','7'") & ")" &
                            " GROUP BY CFOP ORDER BY CFOP"
        Dim Tabela As DataTable = Consultar(SQL, CaixaEntrada, CInt(Val(Ano)), CInt(Val(Mes)))
        AcrescentaTotal(Tabela)
        Vincula(dgv, Tabela)
    End Sub

    ''' <summary>The same totals of one CFOP, by CST and rate, with a TOTAL row.</summary>
    Public Sub PopulaGridDetalhe(ByRef dgv As DataGridView, ByVal CFOP As String, ByVal Mes As String, ByVal Ano As String, ByVal Tipo As String)
        Dim SQL As String = "SELECT CFOP, CST = CST_ICMS, Aliquota = ALIQ_ICMS, VL_OPR = convert(decimal(14,2), sum(VL_OPR)), VL_BC_ICMS = convert(decimal(14,2), sum(VL_BC_ICMS))," &
                            " VL_ICMS = convert(decimal(14,2), sum(VL_ICMS)), VL_BC_ICMS_ST = convert(decimal(14,2), sum(VL_BC_ICMS_ST)), VL_ICMS_ST = convert(decimal(14,2), sum(VL_ICMS_ST))," &
                            " VL_RED_BC = convert(decimal(14,2), sum(VL_RED_BC)), VL_IPI = convert(decimal(14,2), sum(VL_IPI))" &
                            " FROM dbo.Fn_C190s(?, ?, ?, '') WHERE CFOP = ? AND left(CFOP, 1) IN (" & If(Tipo = "E", "'1','2','3'", "'5','6','7'") & ")" &
                            " GROUP BY CFOP, CST_ICMS, ALIQ_ICMS ORDER BY CST_ICMS, ALIQ_ICMS"
        Dim Tabela As DataTable = Consultar(SQL, CaixaEntrada, CInt(Val(Ano)), CInt(Val(Mes)), If(CFOP, "").Trim)
        AcrescentaTotal(Tabela)
        Vincula(dgv, Tabela)
    End Sub

    ''' <summary>The IPI of the competence by CFOP and CST (the E510 consolidation), entries ("E") or exits ("S"), with a TOTAL row.</summary>
    Public Sub TrazDetalhamentoIPI(ByRef dgv As DataGridView, ByVal Mes As String, ByVal Ano As String, ByVal Tipo As String)
        Dim SQL As String = "SELECT CFOP = C170_CFOP, CST = C170_CST_IPI, VL_CONT_IPI = convert(decimal(14,2), sum(isnull(C170_VL_ITEM,0) - isnull(C170_VL_DESC,0) + isnull(C170_VL_IPI,0)))," &
                            " VL_BC_IPI = convert(decimal(14,2), sum(isnull(C170_VL_BC_IPI,0))), VL_IPI = convert(decimal(14,2), sum(isnull(C170_VL_IPI,0)))" &
                            " FROM Buffer_C100 WITH (NOLOCK) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND COD_SIT NOT IN ('02','03','04','05')" &
                            " AND COD_MOD IN ('01','55') AND IND_OPER = ? GROUP BY C170_CFOP, C170_CST_IPI ORDER BY C170_CFOP, C170_CST_IPI"
        Dim Tabela As DataTable = Consultar(SQL, CaixaEntrada, CInt(Val(Ano)), CInt(Val(Mes)), If(Tipo = "E", "0", "1"))
        AcrescentaTotal(Tabela)
        Vincula(dgv, Tabela)
    End Sub

    ''' <summary>The ST and IPI stated on the entry notes of the competence, by CFOP (C170_CFOP, VL_OPR, C170_VL_BC_ICMS_ST, C170_VL_ICMS_ST, C170_VL_IPI).</summary>
    Public Function ConferenciaST_IPI(ByVal Mes As String, ByVal Ano As String, ByVal CaixaEntrada As String) As DataTable
        Return ConferenciaST_IPI_Operacao(Mes, Ano, CaixaEntrada, "0")
    End Function

    ''' <summary>As ConferenciaST_IPI, for the exit notes.</summary>
    Public Function ConferenciaST_IPI_Saidas(ByVal Mes As String, ByVal Ano As String, ByVal CaixaEntrada As String) As DataTable
        Return ConferenciaST_IPI_Operacao(Mes, Ano, CaixaEntrada, "1")
    End Function

    Private Function ConferenciaST_IPI_Operacao(ByVal Mes As String, ByVal Ano As String, ByVal Caixa As String, ByVal IND_OPER As String) As DataTable
        Dim SQL As String = "SELECT C170_CFOP, VL_OPR = convert(decimal(14,2), sum(isnull(C170_VL_ITEM,0) - isnull(C170_VL_DESC,0) + isnull(C170_VL_FRT,0) + isnull(C170_VL_SEG,0) + isnull(C170_VL_OUT_DA,0) + isnull(C170_VL_ICMS_ST,0) + isnull(C170_VL_IPI,0)))," &
                            " C170_VL_BC_ICMS_ST = convert(decimal(14,2), sum(isnull(C170_VL_BC_ICMS_ST,0))), C170_VL_ICMS_ST = convert(decimal(14,2), sum(isnull(C170_VL_ICMS_ST,0)))," &
                            " C170_VL_IPI = convert(decimal(14,2), sum(isnull(C170_VL_IPI,0)))" &
                            " FROM Buffer_C100 WITH (NOLOCK) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND IND_OPER = ? AND COD_SIT NOT IN ('02','03','04','05')" &
                            " AND (isnull(C170_VL_ICMS_ST,0) <> 0 OR isnull(C170_VL_IPI,0) <> 0) GROUP BY C170_CFOP ORDER BY C170_CFOP"
        Try
            Return Consultar(SQL, If(Caixa, CaixaEntrada).Trim, CInt(Val(Ano)), CInt(Val(Mes)), IND_OPER)
        Catch ex As Exception
            MostraErro(ex)
            Return New DataTable
        End Try
    End Function
#End Region

#Region "E110"
    ''' <summary>
    ''' The E111 of the competence must have a code and an amount above zero; the ones that do not
    ''' are listed and the calculation stops (False).
    ''' </summary>
    Public Function Valida_RegistrosE111(ByVal Mes As String, ByVal Ano As String, ByRef OperacaoProibida As Boolean) As Boolean
        Try
            Dim Dados As DataTable = Consultar("SELECT COD_AJ_APUR, OrigemTela, VL_AJ_APUR FROM E111 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ?",
                                               CaixaEntrada, CInt(Val(Ano)), CInt(Val(Mes)))
            Dim Invalidos As String = RegistrosE111Invalidos(Dados)
            If Invalidos.Length > 0 Then
                MsgBox("Existem Ajustes E111 Sem Código ou Sem Valor:" & vbCrLf & Invalidos, MsgBoxStyle.Exclamation, "MENSAGEM")
                Return False
            End If
            Return True
        Catch ex As Exception
            MostraErro(ex)
            Return False
        End Try
    End Function

    ''' <summary>The E111 rows (COD_AJ_APUR, OrigemTela, VL_AJ_APUR) without a code or with an amount not above zero, one a line; "" when all are valid.</summary>
    Public Shared Function RegistrosE111Invalidos(ByVal Dados As DataTable) As String
        Dim Lista As New Text.StringBuilder
        For Each Linha As DataRow In Dados.Rows
            If Linha("COD_AJ_APUR").ToString.Trim.Length = 0 Or V(Linha("VL_AJ_APUR")) <= 0 Then
                Lista.AppendLine(Linha("COD_AJ_APUR").ToString.Trim & " | " & Linha("OrigemTela").ToString.Trim & " | " & T(V(Linha("VL_AJ_APUR"))))
            End If
        Next
        Return Lista.ToString
    End Function

    ''' <summary>
    ''' Calculates the E110 of the competence: debits and credits of the documents (Fn_C190s), the
    ''' adjustments of the documents (C197) and of the apuração (E111), the credit balance carried
    ''' from the previous E110; keeps it in E110 unless the competence is closed.
    ''' </summary>
    Public Sub CalcularE110(ByVal Mes As String, ByVal Ano As String, ByRef OperacaoProibida As Boolean)
        LimpaCampos("VL_TOT_DEBITOS", "VL_AJ_DEBITOS", "VL_TOT_AJ_DEBITOS", "VL_ESTORNOS_CRED", "VL_TOT_CREDITOS", "VL_AJ_CREDITOS", "VL_TOT_AJ_CREDITOS",
                    "VL_ESTORNOS_DEB", "VL_SLD_CREDOR_ANT", "VL_SLD_APURADO", "VL_TOT_DED", "VL_ICMS_RECOLHER", "VL_SLD_CREDOR_TRANSPORTAR", "DEB_ESP")
        Try
            Dim A As Integer = CInt(Val(Ano)), M As Integer = CInt(Val(Mes))
            VL_TOT_DEBITOS = Soma("SELECT sum(VL_ICMS) FROM dbo.Fn_C190s(?, ?, ?, '') WHERE left(CFOP, 1) IN ('5','6','7')", CaixaEntrada, A, M)
            VL_TOT_CREDITOS = Soma("SELECT sum(VL_ICMS) FROM dbo.Fn_C190s(?, ?, ?, '') WHERE left(CFOP, 1) IN ('1','2','3')", CaixaEntrada, A, M)
            SomaAjustes(Consultar("SELECT COD_AJ, VL_ICMS FROM C197 WITH (NOLOCK) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?", CaixaEntrada, A, M), "COD_AJ", "VL_ICMS", True)
            SomaAjustes(Consultar("SELECT COD_AJ_APUR, VL_AJ_APUR FROM E111 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ?", CaixaEntrada, A, M), "COD_AJ_APUR", "VL_AJ_APUR", False)
            Dim Ant As Integer() = Anterior(Mes, Ano)
            VL_SLD_CREDOR_ANT = Soma("SELECT sum(VL_SLD_CREDOR_TRANSPORTAR) FROM E110 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ?", CaixaEntrada, Ant(0), Ant(1))
            ' The ST adjustments of the documents land in the E210 fields, which CalcularE210 sets again per UF.
            ApurarE110()
            If OperacaoProibida Then Exit Sub
            Executar("DELETE FROM E110 WHERE CaixaEntrada = ? AND ANO = ? AND MES = ?", CaixaEntrada, A, M)
            Executar("INSERT INTO E110 (CaixaEntrada, ANO, MES, VL_TOT_DEBITOS, VL_AJ_DEBITOS, VL_TOT_AJ_DEBITOS, VL_ESTORNOS_CRED, VL_TOT_CREDITOS, VL_AJ_CREDITOS," &
                     " VL_TOT_AJ_CREDITOS, VL_ESTORNOS_DEB, VL_SLD_CREDOR_ANT, VL_SLD_APURADO, VL_TOT_DED, VL_ICMS_RECOLHER, VL_SLD_CREDOR_TRANSPORTAR, DEB_ESP)" &
                     " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                     CaixaEntrada, A, M, V(VL_TOT_DEBITOS), V(VL_AJ_DEBITOS), V(VL_TOT_AJ_DEBITOS), V(VL_ESTORNOS_CRED), V(VL_TOT_CREDITOS), V(VL_AJ_CREDITOS),
                     V(VL_TOT_AJ_CREDITOS), V(VL_ESTORNOS_DEB), V(VL_SLD_CREDOR_ANT), V(VL_SLD_APURADO), V(VL_TOT_DED), V(VL_ICMS_RECOLHER), V(VL_SLD_CREDOR_TRANSPORTAR), V(DEB_ESP))
        Catch ex As Exception
            MostraErro(ex)
        End Try
    End Sub
#End Region

#Region "E210"
    ''' <summary>
    ''' Calculates the E210 of the competence. With a UF, that UF's register (fields left for the
    ''' screen); without one, every UF with ST in the competence is calculated and kept, and the UFs
    ''' fill the combo (the inbox's own UF first).
    ''' </summary>
    Public Sub CalcularE210(ByVal Mes As String, ByVal Ano As String, ByVal UFSelecionada As String, ByRef cmbUF As ComboBox, ByRef OperacaoProibida As Boolean, ByVal UFContribuinte As String)
        Try
            Dim A As Integer = CInt(Val(Ano)), M As Integer = CInt(Val(Mes))
            Dim UFs As New List(Of String)
            If If(UFSelecionada, "").Trim.Length > 0 Then
                UFs.Add(UFSelecionada.Trim)
            Else
                For Each Linha As DataRow In Consultar("SELECT DISTINCT UF FROM dbo.Fn_C190s(?, ?, ?, '') WHERE isnull(VL_ICMS_ST, 0) <> 0" &
                                                       " UNION SELECT DISTINCT UF FROM E220 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ?",
                                                       CaixaEntrada, A, M, CaixaEntrada, A, M).Rows
                    Dim UF As String = Linha("UF").ToString.Trim
                    If UF.Length > 0 And Not UFs.Contains(UF) Then UFs.Add(UF)
                Next
                If UFs.Remove(If(UFContribuinte, "").Trim) Then UFs.Insert(0, UFContribuinte.Trim)
                cmbUF.Items.Clear()
                cmbUF.Items.Add("")
                For Each UF As String In UFs
                    cmbUF.Items.Add(UF)
                Next
            End If

            For Each UF As String In UFs
                LimpaCampos("VL_SLD_CRED_ANT_ST", "VL_DEVOLV_ST", "VL_RESSARC_ST", "VL_OUT_CRED_ST", "VL_AJ_CREDITOS_ST", "VL_RETENCAO_ST", "VL_OUT_DEB_ST",
                            "VL_AJ_DEBITOS_ST", "VL_SLD_DEV_ANT_ST", "VL_DEDUCOES_ST", "VL_ICMS_RECOL_ST", "VL_SLD_CRED_ST_TRANSPORTAR", "DEB_ESP_ST")
                VL_RETENCAO_ST = Soma("SELECT sum(VL_ICMS_ST) FROM dbo.Fn_C190s(?, ?, ?, ?) WHERE left(CFOP, 1) IN ('5','6','7')", CaixaEntrada, A, M, UF)
                VL_DEVOLV_ST = Soma("SELECT sum(VL_ICMS_ST) FROM dbo.Fn_C190s(?, ?, ?, ?) WHERE CFOP IN ('1410','1411','1660','1661','1662','2410','2411','2660','2661','2662')", CaixaEntrada, A, M, UF)
                Dim Doc As DataTable = Consultar("SELECT COD_AJ, VL_ICMS FROM C197 WITH (NOLOCK) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND left(COD_AJ, 2) = ?", CaixaEntrada, A, M, UF)
                Dim SoST As DataTable = Doc.Clone
                For Each Linha As DataRow In Doc.Rows
                    If CampoDoAjusteDocumento(Linha("COD_AJ").ToString).EndsWith("_ST") Then SoST.ImportRow(Linha)
                Next
                SomaAjustes(SoST, "COD_AJ", "VL_ICMS", True)
                SomaAjustes(Consultar("SELECT COD_AJ_APUR, VL_AJ_APUR FROM E220 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND UF = ?", CaixaEntrada, A, M, UF), "COD_AJ_APUR", "VL_AJ_APUR", False)
                Dim Ant As Integer() = Anterior(Mes, Ano)
                VL_SLD_CRED_ANT_ST = Soma("SELECT sum(VL_SLD_CRED_ST_TRANSPORTAR) FROM E210 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND UF = ?", CaixaEntrada, Ant(0), Ant(1), UF)
                ApurarE210()
                If Not OperacaoProibida Then
                    Executar("DELETE FROM E210 WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND UF = ?", CaixaEntrada, A, M, UF)
                    Executar("INSERT INTO E210 (CaixaEntrada, ANO, MES, UF, IND_MOV_ST, VL_SLD_CRED_ANT_ST, VL_DEVOLV_ST, VL_RESSARC_ST, VL_OUT_CRED_ST, VL_AJ_CREDITOS_ST," &
                             " VL_RETENCAO_ST, VL_OUT_DEB_ST, VL_AJ_DEBITOS_ST, VL_SLD_DEV_ANT_ST, VL_DEDUCOES_ST, VL_ICMS_RECOL_ST, VL_SLD_CRED_ST_TRANSPORTAR, DEB_ESP_ST)" &
                             " VALUES (?, ?, ?, ?, '1', ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                             CaixaEntrada, A, M, UF, V(VL_SLD_CRED_ANT_ST), V(VL_DEVOLV_ST), V(VL_RESSARC_ST), V(VL_OUT_CRED_ST), V(VL_AJ_CREDITOS_ST),
                             V(VL_RETENCAO_ST), V(VL_OUT_DEB_ST), V(VL_AJ_DEBITOS_ST), V(VL_SLD_DEV_ANT_ST), V(VL_DEDUCOES_ST), V(VL_ICMS_RECOL_ST), V(VL_SLD_CRED_ST_TRANSPORTAR), V(DEB_ESP_ST))
                End If
            Next
        Catch ex As Exception
            MostraErro(ex)
        End Try
    End Sub
#End Region

#Region "E310"
    ''' <summary>
    ''' Calculates the E310 (DIFAL and FCP) of the competence, as CalcularE210: with a UF, that UF;
    ''' without one, every UF with DIFAL or FCP in the competence (C101 of the exits) fills the combo.
    ''' </summary>
    Public Sub CalcularE310(ByVal Mes As String, ByVal Ano As String, ByVal UFSelecionada As String, ByRef cmbUF_DIFAL As ComboBox, ByRef OperacaoProibida As Boolean)
        Try
            Dim A As Integer = CInt(Val(Ano)), M As Integer = CInt(Val(Mes))
            Dim UFs As New List(Of String)
            If If(UFSelecionada, "").Trim.Length > 0 Then
                UFs.Add(UFSelecionada.Trim)
            Else
                For Each Linha As DataRow In Consultar("SELECT DISTINCT UF FROM C101 WITH (NOLOCK) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?" &
                                                       " UNION SELECT DISTINCT UF FROM E311 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ?",
                                                       CaixaEntrada, A, M, CaixaEntrada, A, M).Rows
                    Dim UF As String = Linha("UF").ToString.Trim
                    If UF.Length > 0 And Not UFs.Contains(UF) Then UFs.Add(UF)
                Next
                cmbUF_DIFAL.Items.Clear()
                cmbUF_DIFAL.Items.Add("")
                For Each UF As String In UFs
                    cmbUF_DIFAL.Items.Add(UF)
                Next
            End If

            For Each UF As String In UFs
                LimpaCampos("VL_SLD_CRED_ANT_DIFAL", "VL_TOT_DEBITOS_DIFAL", "VL_OUT_DEB_DIFAL", "VL_TOT_CREDITOS_DIFAL", "VL_OUT_CRED_DIFAL", "VL_SLD_DEV_ANT_DIFAL",
                            "VL_TOT_DED_DIFAL", "VL_RECOL_DIFAL", "VL_SLD_CREDOR_TRANSPORTAR_DIFAL", "DEB_ESP_DIFAL", "VL_SLD_CRED_ANT_FCP", "VL_TOT_DEB_FCP",
                            "VL_OUT_DEB_FCP", "VL_TOT_CRED_FCP", "VL_OUT_CRED_FCP", "VL_SLD_DEV_ANT_FCP", "VL_DEDUCOES_FCP", "VL_RECOL_FCP", "VL_SLD_CRED_TRANSPORTAR_FCP", "DEB_ESP_FCP")
                Dim Docs As DataTable = Consultar("SELECT IND_OPER, VL_ICMS_UF_DEST = sum(isnull(VL_ICMS_UF_DEST,0)), VL_FCP_UF_DEST = sum(isnull(VL_FCP_UF_DEST,0))" &
                                                  " FROM C101 WITH (NOLOCK) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND UF = ? GROUP BY IND_OPER", CaixaEntrada, A, M, UF)
                For Each Linha As DataRow In Docs.Rows
                    If Linha("IND_OPER").ToString.Trim = "1" Then
                        VL_TOT_DEBITOS_DIFAL = T(V(VL_TOT_DEBITOS_DIFAL) + V(Linha("VL_ICMS_UF_DEST")))
                        VL_TOT_DEB_FCP = T(V(VL_TOT_DEB_FCP) + V(Linha("VL_FCP_UF_DEST")))
                    Else
                        VL_TOT_CREDITOS_DIFAL = T(V(VL_TOT_CREDITOS_DIFAL) + V(Linha("VL_ICMS_UF_DEST")))
                        VL_TOT_CRED_FCP = T(V(VL_TOT_CRED_FCP) + V(Linha("VL_FCP_UF_DEST")))
                    End If
                Next
                SomaAjustes(Consultar("SELECT COD_AJ_APUR, VL_AJ_APUR FROM E311 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND UF = ?", CaixaEntrada, A, M, UF), "COD_AJ_APUR", "VL_AJ_APUR", False)
                Dim Ant As Integer() = Anterior(Mes, Ano)
                Dim Anteriores As DataTable = Consultar("SELECT VL_SLD_CRED_TRANSPORTAR_DIFAL, VL_SLD_CRED_TRANSPORTAR_FCP FROM E310 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND UF = ?",
                                                        CaixaEntrada, Ant(0), Ant(1), UF)
                If Anteriores.Rows.Count > 0 Then
                    VL_SLD_CRED_ANT_DIFAL = T(V(Anteriores.Rows(0)("VL_SLD_CRED_TRANSPORTAR_DIFAL")))
                    VL_SLD_CRED_ANT_FCP = T(V(Anteriores.Rows(0)("VL_SLD_CRED_TRANSPORTAR_FCP")))
                End If
                ApurarE310()
                If Not OperacaoProibida Then
                    Executar("DELETE FROM E310 WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND UF = ?", CaixaEntrada, A, M, UF)
                    Executar("INSERT INTO E310 (CaixaEntrada, ANO, MES, UF, IND_MOV_FCP_DIFAL, VL_SLD_CRED_ANT_DIFAL, VL_TOT_DEBITOS_DIFAL, VL_OUT_DEB_DIFAL, VL_TOT_CREDITOS_DIFAL," &
                             " VL_OUT_CRED_DIFAL, VL_SLD_DEV_ANT_DIFAL, VL_DEDUCOES_DIFAL, VL_RECOL_DIFAL, VL_SLD_CRED_TRANSPORTAR_DIFAL, DEB_ESP_DIFAL, VL_SLD_CRED_ANT_FCP," &
                             " VL_TOT_DEB_FCP, VL_OUT_DEB_FCP, VL_TOT_CRED_FCP, VL_OUT_CRED_FCP, VL_SLD_DEV_ANT_FCP, VL_DEDUCOES_FCP, VL_RECOL_FCP, VL_SLD_CRED_TRANSPORTAR_FCP, DEB_ESP_FCP)" &
                             " VALUES (?, ?, ?, ?, '1', ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                             CaixaEntrada, A, M, UF, V(VL_SLD_CRED_ANT_DIFAL), V(VL_TOT_DEBITOS_DIFAL), V(VL_OUT_DEB_DIFAL), V(VL_TOT_CREDITOS_DIFAL),
                             V(VL_OUT_CRED_DIFAL), V(VL_SLD_DEV_ANT_DIFAL), V(VL_TOT_DED_DIFAL), V(VL_RECOL_DIFAL), V(VL_SLD_CREDOR_TRANSPORTAR_DIFAL), V(DEB_ESP_DIFAL), V(VL_SLD_CRED_ANT_FCP),
                             V(VL_TOT_DEB_FCP), V(VL_OUT_DEB_FCP), V(VL_TOT_CRED_FCP), V(VL_OUT_CRED_FCP), V(VL_SLD_DEV_ANT_FCP), V(VL_DEDUCOES_FCP), V(VL_RECOL_FCP), V(VL_SLD_CRED_TRANSPORTAR_FCP), V(DEB_ESP_FCP))
                End If
            Next
        Catch ex As Exception
            MostraErro(ex)
        End Try
    End Sub
#End Region

#Region "E510 / E520"
    ''' <summary>
    ''' Calculates the IPI of the competence (E520 from the E510 consolidation): debits of the exits
    ''' and credits of the entries (Buffer_C100), other debits and credits of E530 (IND_AJ 0 and 1),
    ''' the credit balance of the previous E520; keeps it in E520 unless the competence is closed.
    ''' </summary>
    Public Sub CalcularE510(ByVal Mes As String, ByVal Ano As String, ByRef OperacaoProibida As Boolean)
        LimpaCampos("VL_SD_ANT_IPI", "VL_DEB_IPI", "VL_CRED_IPI", "VL_OD_IPI", "VL_OC_IPI", "VL_SC_IPI", "VL_SD_IPI")
        Try
            Dim A As Integer = CInt(Val(Ano)), M As Integer = CInt(Val(Mes))
            Dim Filtro As String = " FROM Buffer_C100 WITH (NOLOCK) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND COD_SIT NOT IN ('02','03','04','05') AND COD_MOD IN ('01','55') AND IND_OPER = ?"
            VL_DEB_IPI = Soma("SELECT sum(isnull(C170_VL_IPI,0))" & Filtro, CaixaEntrada, A, M, "1")
            VL_CRED_IPI = Soma("SELECT sum(isnull(C170_VL_IPI,0))" & Filtro, CaixaEntrada, A, M, "0")
            VL_OD_IPI = Soma("SELECT sum(VL_AJ) FROM E530 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND IND_AJ = '0'", CaixaEntrada, A, M)
            VL_OC_IPI = Soma("SELECT sum(VL_AJ) FROM E530 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND IND_AJ = '1'", CaixaEntrada, A, M)
            Dim Ant As Integer() = Anterior(Mes, Ano)
            VL_SD_ANT_IPI = Soma("SELECT sum(VL_SC_IPI) FROM E520 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ?", CaixaEntrada, Ant(0), Ant(1))
            ApurarE520()
            If OperacaoProibida Then Exit Sub
            Executar("DELETE FROM E520 WHERE CaixaEntrada = ? AND ANO = ? AND MES = ?", CaixaEntrada, A, M)
            Executar("INSERT INTO E520 (CaixaEntrada, CaixaEntradaMatriz, ANO, MES, VL_SD_ANT_IPI, VL_DEB_IPI, VL_CRED_IPI, VL_OD_IPI, VL_OC_IPI, VL_SC_IPI, VL_SD_IPI)" &
                     " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                     CaixaEntrada, Strings.Left(CaixaEntrada, 8), A, M, V(VL_SD_ANT_IPI), V(VL_DEB_IPI), V(VL_CRED_IPI), V(VL_OD_IPI), V(VL_OC_IPI), V(VL_SC_IPI), V(VL_SD_IPI))
        Catch ex As Exception
            MostraErro(ex)
        End Try
    End Sub
#End Region

#Region "Obrigações a recolher (E116, E250, E316)"
    Private Const ColunasObrigacao As String = "Obrigacao = COD_OR, Valor = convert(decimal(14,2), VL_OR), Vencimento = DT_VCTO, CodigoReceita = COD_REC"

    ''' <summary>The E116 of the competence (Obrigacao, Valor, Vencimento, CodigoReceita, OrigemTela).</summary>
    Public Sub TrazObrigacoesE116(ByRef dgv As DataGridView, ByVal Mes As String, ByVal Ano As String)
        Try
            Vincula(dgv, Consultar("SELECT " & ColunasObrigacao & ", OrigemTela FROM E116 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? ORDER BY Sequencial",
                                   CaixaEntrada, CInt(Val(Ano)), CInt(Val(Mes))))
        Catch ex As Exception
            MostraErro(ex)
        End Try
    End Sub

    ''' <summary>The E250 of the competence and UF (Obrigacao, Valor, Vencimento, CodigoReceita).</summary>
    Public Sub TrazObrigacoesE250(ByRef dgv As DataGridView, ByVal Mes As String, ByVal Ano As String, ByVal UF As String)
        Try
            Vincula(dgv, Consultar("SELECT " & ColunasObrigacao & " FROM E250 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND UF = ? ORDER BY Sequencial",
                                   CaixaEntrada, CInt(Val(Ano)), CInt(Val(Mes)), If(UF, "").Trim))
        Catch ex As Exception
            MostraErro(ex)
        End Try
    End Sub

    ''' <summary>The E316 of the competence and UF (Obrigacao, Valor, Vencimento, CodigoReceita).</summary>
    Public Sub TrazObrigacoesE316(ByRef dgv As DataGridView, ByVal Mes As String, ByVal Ano As String, ByVal UF As String)
        Try
            Vincula(dgv, Consultar("SELECT " & ColunasObrigacao & " FROM E316 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND UF = ? ORDER BY Sequencial",
                                   CaixaEntrada, CInt(Val(Ano)), CInt(Val(Mes)), If(UF, "").Trim))
        Catch ex As Exception
            MostraErro(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The obligations of a grid (Obrigacao, Valor, Vencimento, CodigoReceita and, for E116,
    ''' OrigemTela), one entry per row that has an obligation code, numbered from 1.
    ''' </summary>
    Public Shared Function ObrigacoesDaGrade(ByVal dgv As DataGridView) As List(Of Object())
        Dim Lista As New List(Of Object())
        Dim TemOrigem As Boolean = dgv.Columns.Contains("OrigemTela")
        For Each Linha As DataGridViewRow In dgv.Rows
            If Linha.IsNewRow Then Continue For
            Dim Codigo As String = If(Linha.Cells("Obrigacao").Value, "").ToString.Trim
            If Codigo.Length = 0 Then Continue For
            Dim Vencimento As Object = Linha.Cells("Vencimento").Value
            Dim Data As Date
            If TypeOf Vencimento Is Date Then
                Data = CDate(Vencimento)
            ElseIf Not Date.TryParseExact(If(Vencimento, "").ToString.Trim, New String() {"yyyy/MM/dd", "dd/MM/yyyy", "yyyy-MM-dd"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Data) Then
                Data = CDate(Vencimento)
            End If
            Lista.Add(New Object() {Lista.Count + 1, Codigo, V(Linha.Cells("Valor").Value), Data, If(Linha.Cells("CodigoReceita").Value, "").ToString.Trim,
                                    If(TemOrigem, CInt(Val(If(Linha.Cells("OrigemTela").Value, "").ToString)), 0)})
        Next
        Return Lista
    End Function

    ''' <summary>Replaces the E116 of the competence with the grid's.</summary>
    Public Sub SalvarE116(ByRef dgv As DataGridView, ByVal Mes As String, ByVal Ano As String)
        SalvarObrigacoes("E116", "", dgv, Mes, Ano)
    End Sub

    ''' <summary>Replaces the E250 of the competence and UF with the grid's.</summary>
    Public Sub SalvarE250(ByRef dgv As DataGridView, ByVal Mes As String, ByVal Ano As String, ByVal UF As String)
        SalvarObrigacoes("E250", UF, dgv, Mes, Ano)
    End Sub

    ''' <summary>Replaces the E316 of the competence and UF with the grid's.</summary>
    Public Sub SalvarE316(ByRef dgv As DataGridView, ByVal Mes As String, ByVal Ano As String, ByVal UF As String)
        SalvarObrigacoes("E316", UF, dgv, Mes, Ano)
    End Sub

    Private Sub SalvarObrigacoes(ByVal Registro As String, ByVal UF As String, ByVal dgv As DataGridView, ByVal Mes As String, ByVal Ano As String)
        Try
            Dim A As Integer = CInt(Val(Ano)), M As Integer = CInt(Val(Mes))
            Dim Obrigacoes As List(Of Object()) = ObrigacoesDaGrade(dgv)
            Dim PorUF As Boolean = (Registro <> "E116")
            If PorUF Then
                Executar("DELETE FROM " & Registro & " WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND UF = ?", CaixaEntrada, A, M, If(UF, "").Trim)
            Else
                Executar("DELETE FROM E116 WHERE CaixaEntrada = ? AND ANO = ? AND MES = ?", CaixaEntrada, A, M)
            End If
            For Each O As Object() In Obrigacoes
                If PorUF Then
                    Executar("INSERT INTO " & Registro & " (CaixaEntrada, ANO, MES, UF, Sequencial, COD_OR, VL_OR, DT_VCTO, COD_REC) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
                             CaixaEntrada, A, M, If(UF, "").Trim, O(0), O(1), O(2), O(3), O(4))
                Else
                    Executar("INSERT INTO E116 (CaixaEntrada, ANO, MES, Sequencial, COD_OR, VL_OR, DT_VCTO, COD_REC, OrigemTela) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
                             CaixaEntrada, A, M, O(0), O(1), O(2), O(3), O(4), O(5))
                End If
            Next
            MsgBox("Obrigações Salvas Com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As Exception
            MostraErro(ex)
        End Try
    End Sub

    ''' <summary>The UFs with ST obligations (E250) in the competence, for the GARE of ST.</summary>
    Public Sub PopulaUFGareST(ByVal Mes As String, ByVal Ano As String, ByRef cmbUF As ToolStripComboBox)
        Try
            cmbUF.Items.Clear()
            For Each Linha As DataRow In Consultar("SELECT DISTINCT UF FROM E250 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? ORDER BY UF",
                                                   CaixaEntrada, CInt(Val(Ano)), CInt(Val(Mes))).Rows
                cmbUF.Items.Add(Linha("UF").ToString.Trim)
            Next
        Catch ex As Exception
            MostraErro(ex)
        End Try
    End Sub
#End Region

#Region "Saldos credores implantados"
    ''' <summary>
    ''' Keeps the credit balances of the competence Ano/Mes (the one before the competence being
    ''' calculated), so that its calculation carries them: ICMS (E110), IPI (E520) and, with a UF,
    ''' ICMS ST (E210). An empty amount leaves its register alone. False when it fails.
    ''' </summary>
    Public Function ImplantarSaldoAnteriorICMSIPI(ByVal Ano As String, ByVal Mes As String, ByVal SaldoCredorICMS As String, ByVal SaldoCredorIPI As String,
                                                  ByVal UF As String, ByVal SaldoCredorICMSST As String) As Boolean
        Try
            Dim A As Integer = CInt(Val(Ano)), M As Integer = CInt(Val(Mes))
            If If(SaldoCredorICMS, "").Trim.Length > 0 Then
                If Executar("UPDATE E110 SET VL_SLD_CREDOR_TRANSPORTAR = ? WHERE CaixaEntrada = ? AND ANO = ? AND MES = ?", V(SaldoCredorICMS), CaixaEntrada, A, M) = 0 Then
                    Executar("INSERT INTO E110 (CaixaEntrada, ANO, MES, VL_SLD_CREDOR_TRANSPORTAR) VALUES (?, ?, ?, ?)", CaixaEntrada, A, M, V(SaldoCredorICMS))
                End If
            End If
            If If(SaldoCredorIPI, "").Trim.Length > 0 Then
                If Executar("UPDATE E520 SET VL_SC_IPI = ? WHERE CaixaEntrada = ? AND ANO = ? AND MES = ?", V(SaldoCredorIPI), CaixaEntrada, A, M) = 0 Then
                    Executar("INSERT INTO E520 (CaixaEntrada, CaixaEntradaMatriz, ANO, MES, VL_SC_IPI) VALUES (?, ?, ?, ?, ?)", CaixaEntrada, Strings.Left(CaixaEntrada, 8), A, M, V(SaldoCredorIPI))
                End If
            End If
            If If(UF, "").Trim.Length > 0 And If(SaldoCredorICMSST, "").Trim.Length > 0 Then
                If Executar("UPDATE E210 SET VL_SLD_CRED_ST_TRANSPORTAR = ? WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND UF = ?", V(SaldoCredorICMSST), CaixaEntrada, A, M, UF.Trim) = 0 Then
                    Executar("INSERT INTO E210 (CaixaEntrada, ANO, MES, UF, VL_SLD_CRED_ST_TRANSPORTAR) VALUES (?, ?, ?, ?, ?)", CaixaEntrada, A, M, UF.Trim, V(SaldoCredorICMSST))
                End If
            End If
            Return True
        Catch ex As Exception
            MostraErro(ex)
            Return False
        End Try
    End Function

    ''' <summary>Keeps the DIFAL credit balance of the competence Ano/Mes and UF (E310), carried by the next calculation.</summary>
    Public Function ImplantarSaldoAnteriorICMSDifal(ByVal Ano As String, ByVal Mes As String, ByVal UF As String, ByVal SaldoCredorICMSDifal As String) As Boolean
        Try
            Dim A As Integer = CInt(Val(Ano)), M As Integer = CInt(Val(Mes))
            If Executar("UPDATE E310 SET VL_SLD_CRED_TRANSPORTAR_DIFAL = ? WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND UF = ?", V(SaldoCredorICMSDifal), CaixaEntrada, A, M, If(UF, "").Trim) = 0 Then
                Executar("INSERT INTO E310 (CaixaEntrada, ANO, MES, UF, VL_SLD_CRED_TRANSPORTAR_DIFAL) VALUES (?, ?, ?, ?, ?)", CaixaEntrada, A, M, If(UF, "").Trim, V(SaldoCredorICMSDifal))
            End If
            Return True
        Catch ex As Exception
            MostraErro(ex)
            Return False
        End Try
    End Function
#End Region

End Class
