''' <summary>
''' SPED data of one inbox: the adjustment-code lists of the central base (TORROREXCodAjusteE111,
''' the codes kept by ManutencaoCodAjuste), the GIA sub-item codes, the inbox's SPED flags and the
''' operations log (LogOperacoes of the centralizer base).
''' </summary>
Public Class DadosSPED

    Private ConnectionStringMYGASGER As String = ""
    Private ConnectionStringCENTRALIZADOR As String = ""
    Private ConnectionStringSPED As String = ""
    Public CaixaEntrada As String = ""

    Public Sub New(ByVal ConnectionStringMYGASGER As String, ByVal ConnectionStringCENTRALIZADOR As String, _
                   ByVal ConnectionStringSPED As String, ByVal CaixaEntrada As String)
        Me.ConnectionStringMYGASGER = ConnectionStringMYGASGER
        Me.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
        Me.ConnectionStringSPED = ConnectionStringSPED
        Me.CaixaEntrada = CaixaEntrada
    End Sub

    ''' <summary>
    ''' Fills the combo with the 8-character adjustment codes (table 5.1.1, E111/E311) of the UF,
    ''' or with the 10-character ones (table 5.3) when Registro is "C197"; any other Registro
    ''' gives both. Each item is the text "code - description" (the screens compare the items'
    ''' first characters with a register's code).
    ''' </summary>
    Public Sub CriaTabela8Digitos(ByVal Combo As ComboBox, ByVal UF As String, ByVal Registro As String)
        Dim Tamanho As Integer = 0
        If Registro = "E111" Or Registro = "E311" Then Tamanho = 8
        If Registro = "C197" Then Tamanho = 10
        PreencherCodigosAjuste(Combo, UF, Tamanho, False)
    End Sub

    ''' <summary>The same list as CriaTabela8Digitos, bound to the table, used by the inbox screen for
    ''' its default codes: the text is "code - description", the value the code's key (CodigoAjuste).</summary>
    Public Sub CriaTabela8Digitos_Novo(ByVal Combo As ComboBox, ByVal UF As String, ByVal Registro As String)
        Dim Tamanho As Integer = 0
        If Registro = "E111" Or Registro = "E311" Then Tamanho = 8
        If Registro = "C197" Then Tamanho = 10
        PreencherCodigosAjuste(Combo, UF, Tamanho, True)
    End Sub

    ''' <summary>The 10-character adjustment codes (table 5.3, C197/D197) of the UF.</summary>
    Public Sub CriaTabela10Digitos(ByVal Combo As ComboBox, ByVal UF As String)
        PreencherCodigosAjuste(Combo, UF, 10, False)
    End Sub

    Private Sub PreencherCodigosAjuste(ByVal Combo As ComboBox, ByVal UF As String, ByVal Tamanho As Integer, ByVal Vincular As Boolean)
        Dim SQL As String = "select CodigoAjuste, Descricao = rtrim(COD_AJ_APUR) + ' - ' + rtrim(isnull(DescricaoPropria,''))"
        SQL &= " from TORROREXCodAjusteE111 (nolock)"
        SQL &= " where substring(COD_AJ_APUR, 1, 2) = ?"
        If Tamanho > 0 Then SQL &= " and len(COD_AJ_APUR) = " & Tamanho
        SQL &= " order by COD_AJ_APUR"
        Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionStringMYGASGER, SQL, If(UF, "").Trim)
        Combo.DataSource = Nothing
        If Vincular Then
            Combo.DisplayMember = "Descricao"
            Combo.ValueMember = "CodigoAjuste"
            Combo.DataSource = Tabela
        Else
            Combo.Items.Clear()
            For Each Linha As DataRow In Tabela.Rows
                Combo.Items.Add(Linha("Descricao").ToString)
            Next
        End If
        Combo.SelectedIndex = -1
    End Sub

    ''' <summary>Codes of additional information (E115) of the UF that belong to the FEEF fund.</summary>
    Public Sub CriarTabelaFEEF(ByVal Combo As ComboBox, ByVal UF As String)
        Dim SQL As String = "select COD_INF_ADIC, Descricao = rtrim(COD_INF_ADIC) + ' - ' + rtrim(isnull(Descricao,''))"
        SQL &= " from TORROREXCodInfAdicE115 (nolock)"
        SQL &= " where substring(COD_INF_ADIC, 1, 2) = ? and Descricao like '%FEEF%'"
        SQL &= " order by COD_INF_ADIC"
        Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionStringMYGASGER, SQL, If(UF, "").Trim)
        Combo.DataSource = Nothing
        Combo.DisplayMember = "Descricao"
        Combo.ValueMember = "COD_INF_ADIC"
        Combo.DataSource = Tabela
        Combo.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Fills the grid with the GIA sub-item codes of item C3 (the first three digits of the code),
    ''' each with a zero value to be typed: CodSubItem, Ocorrencia, FLegal, Valor, DataVigencia
    ''' (dd/MM/yyyy) and Sequencial.
    ''' </summary>
    Public Sub CriaTabelaCodigosSubItensGIA(ByVal Grid As DataGridView, ByVal C3 As String)
        Dim SQL As String = "select CodSubItem, Ocorrencia, FLegal, Valor = '0,00',"
        SQL &= " DataVigencia = convert(varchar(10), DataVigencia, 103), Sequencial = '1'"
        SQL &= " from TORROREXGiaCodigosSubItens (nolock)"
        SQL &= " where substring(CodSubItem, 1, 3) = ?"
        SQL &= " order by CodSubItem"
        Grid.Columns.Clear()
        Grid.DataSource = AcessoBanco.Consultar(ConnectionStringMYGASGER, SQL, If(C3, "").Trim)
    End Sub

    ''' <summary>Whether the inbox is marked to be left out of the state SPED (IgnorarSPEDSefaz = "S").</summary>
    Public Function VerificarSeIgnoraSefaz(ByVal CaixaEntrada As String) As Boolean
        Dim SQL As String = "select IgnorarSPEDSefaz from TORROREXCaixaEntrada (nolock) where Identificacao = ?"
        Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionStringCENTRALIZADOR, SQL, If(CaixaEntrada, "").Trim)
        If Tabela.Rows.Count = 0 Then Return False
        Return Tabela.Rows(0)("IgnorarSPEDSefaz").ToString.Trim = "S"
    End Function

    ''' <summary>Last day of the month Mes/Ano, as a date string of the current culture.</summary>
    Public Function UltimaDataDestaCompetencia(ByVal Mes As String, ByVal Ano As String) As String
        Dim Primeiro As New Date(CInt(Val(Ano)), CInt(Val(Mes)), 1)
        Return CStr(Primeiro.AddMonths(1).AddDays(-1))
    End Function

    ''' <summary>IBGE code of a UF (SP gives "35"); "" for an unknown UF.</summary>
    Public Function RetornaCodigosIBGEUF(ByVal UF As String) As String
        Dim Siglas() As String = {"RO", "AC", "AM", "RR", "PA", "AP", "TO", "MA", "PI", "CE", "RN", "PB", "PE", "AL", "SE", "BA", _
                                  "MG", "ES", "RJ", "SP", "PR", "SC", "RS", "MS", "MT", "GO", "DF"}
        Dim Codigos() As String = {"11", "12", "13", "14", "15", "16", "17", "21", "22", "23", "24", "25", "26", "27", "28", "29", _
                                   "31", "32", "33", "35", "41", "42", "43", "50", "51", "52", "53"}
        Dim Posicao As Integer = Array.IndexOf(Siglas, If(UF, "").Trim.ToUpper)
        If Posicao < 0 Then Return ""
        Return Codigos(Posicao)
    End Function

    ''' <summary>Writes one line of the inbox's operations log (LogOperacoes of the centralizer base).</summary>
    Public Sub LEVAR_GravaLogOperacoes(ByVal DataOperacao As Date, ByVal Usuario As String, ByVal Tabela As String, _
                                       ByVal Acao As String, ByVal Mensagem As String)
        Dim Conexao As New System.Data.OleDb.OleDbConnection(ConnectionStringCENTRALIZADOR)
        Dim Comando As New System.Data.OleDb.OleDbCommand
        Comando.Connection = Conexao
        Comando.CommandText = "insert into LogOperacoes (CaixaEntrada, DataOperacao, Usuario, Tabela, Acao, Mensagem) values (?, ?, ?, ?, ?, ?)"
        Comando.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
        Comando.Parameters.Add("@DataOperacao", System.Data.OleDb.OleDbType.Date).Value = DataOperacao
        Comando.Parameters.AddWithValue("@Usuario", If(Usuario, ""))
        Comando.Parameters.AddWithValue("@Tabela", If(Tabela, ""))
        Comando.Parameters.AddWithValue("@Acao", If(Acao, ""))
        Comando.Parameters.AddWithValue("@Mensagem", If(Mensagem, ""))
        Try
            Conexao.Open()
            Comando.ExecuteNonQuery()
        Finally
            If Conexao.State = ConnectionState.Open Then Conexao.Close()
        End Try
    End Sub

End Class
