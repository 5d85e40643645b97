''' <summary>
''' The Simples Nacional configuration of an inbox (table CaixaEntradaSimplesNacional: default
''' anexo, separate DAS, fator R, the responsible CPF and the access code of the Simples
''' portal), the service codes parameterised per aba and option (TORROREXParamCodServicoSN, with
''' the descriptions of TORROREXAbasSN and TORROREXSubAbasSN), the anexo bracket of a revenue
''' (TORROREXTabelaAnexoSN) and the lookups the calculation screens make when they open.
''' </summary>
Partial Public Class CalculoSimplesNacional

    ''' <summary>"3", "4", "5" or "6": the anexo the inbox's activity falls under by default.</summary>
    Public IndAtivAnexo As String = ""
    Public CPFResponsavelSimplesNacional As String = ""
    Public CodigoAcessoSimplesNacional As String = ""

    Private _SeparaDAS As String = "N"
    Private _FatorR As String = "N"

    ''' <summary>"S" or "N"; the screen also sets it from a check box (True/False).</summary>
    Public Property SeparaDAS As String
        Get
            Return _SeparaDAS
        End Get
        Set(ByVal value As String)
            _SeparaDAS = SimNao(value)
        End Set
    End Property

    ''' <summary>"S" or "N"; the screen also sets it from a check box (True/False).</summary>
    Public Property FatorR As String
        Get
            Return _FatorR
        End Get
        Set(ByVal value As String)
            _FatorR = SimNao(value)
        End Set
    End Property

    Private Shared Function SimNao(ByVal Valor As String) As String
        Dim v As String = If(Valor, "").Trim.ToUpper
        Return If(v = "S" OrElse v = "TRUE", "S", "N")
    End Function

    Private Shared Function Consulta(ByVal SQLConsulta As String, ByVal ParamArray Valores() As Object) As DataTable
        Dim Tabela As New DataTable("Tabela")
        Using Conexao As New OleDb.OleDbConnection(Diversos.ConnectionStringDB)
            Conexao.Open()
            Using Comando As New OleDb.OleDbCommand(SQLConsulta, Conexao)
                Comando.CommandTimeout = 0
                For i As Integer = 0 To Valores.Length - 1
                    Comando.Parameters.AddWithValue("@p" & i, If(Valores(i), CObj("")))
                Next
                Using Adaptador As New OleDb.OleDbDataAdapter(Comando)
                    Adaptador.Fill(Tabela)
                End Using
            End Using
        End Using
        Return Tabela
    End Function

    Private Shared Sub Executa(ByVal SQLComando As String, ByVal ParamArray Valores() As Object)
        Using Conexao As New OleDb.OleDbConnection(Diversos.ConnectionStringDB)
            Conexao.Open()
            Using Comando As New OleDb.OleDbCommand(SQLComando, Conexao)
                Comando.CommandTimeout = 0
                For i As Integer = 0 To Valores.Length - 1
                    Comando.Parameters.AddWithValue("@p" & i, If(Valores(i), CObj("")))
                Next
                Comando.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Shared Function Texto(ByVal Linha As DataRow, ByVal Coluna As String) As String
        If Not Linha.Table.Columns.Contains(Coluna) OrElse IsDBNull(Linha(Coluna)) Then Return ""
        Return Linha(Coluna).ToString.Trim
    End Function

    ''' <summary>
    ''' The inboxes that opt for the Simples Nacional, as "name - identification" (the screens take
    ''' the last 14 characters as the CNPJ); the one given is selected.
    ''' </summary>
    Public Sub PopulaCmbCaixaEntradas(ByVal Combo As ToolStripComboBox, ByVal CaixaEntrada As String)
        Combo.Items.Clear()
        Dim Caixas As DataTable = Consulta("SELECT Identificacao, Nome FROM TORROREXCaixaEntrada (NOLOCK) WHERE ISNULL(OptanteSimplesNacional, 'N') = 'S' OR Identificacao = ? ORDER BY Nome", If(CaixaEntrada, "").Trim)
        For Each Linha As DataRow In Caixas.Rows
            Dim Item As String = Texto(Linha, "Nome") & " - " & Texto(Linha, "Identificacao")
            Combo.Items.Add(Item)
            If Texto(Linha, "Identificacao") = If(CaixaEntrada, "").Trim Then Combo.SelectedIndex = Combo.Items.Count - 1
        Next
    End Sub

    ''' <summary>The default anexo of the inbox (CaixaEntradaSimplesNacional) and its activity for the federal SPED ("0" when none).</summary>
    Public Sub BuscaAnexoPadrao(ByVal CaixaEntrada As String, ByRef IndAtivAnexo As String, ByRef IndAtivSPEDFederal As String)
        IndAtivAnexo = "0"
        IndAtivSPEDFederal = ""
        Dim Dados As DataTable = Consulta("SELECT c.IndAtivSPEDFederal, s.Anexo FROM TORROREXCaixaEntrada c (NOLOCK) LEFT JOIN CaixaEntradaSimplesNacional s (NOLOCK) ON s.CaixaEntrada = c.Identificacao WHERE c.Identificacao = ?", If(CaixaEntrada, "").Trim)
        If Dados.Rows.Count = 0 Then Exit Sub
        IndAtivSPEDFederal = Texto(Dados.Rows(0), "IndAtivSPEDFederal")
        If Texto(Dados.Rows(0), "Anexo") <> "" Then IndAtivAnexo = Texto(Dados.Rows(0), "Anexo")
    End Sub

    ''' <summary>The first month ("MM/yyyy") with revenue kept for the inbox; the current month when none.</summary>
    Public Function BuscaPrimeiraCompetencia(ByVal CaixaEntrada As String) As String
        Dim Dados As DataTable = Consulta("SELECT TOP 1 Ano, Mes FROM TORROREXFaturamentoSN (NOLOCK) WHERE CaixaEntrada = ? ORDER BY Ano, Mes", If(CaixaEntrada, "").Trim)
        If Dados.Rows.Count = 0 Then Return Format(Now, "MM/yyyy")
        Return CInt(Dados.Rows(0)("Mes")).ToString("00") & "/" & CInt(Dados.Rows(0)("Ano")).ToString("0000")
    End Function

    ''' <summary>Loads the configuration of the inbox into IndAtivAnexo, SeparaDAS, FatorR and the portal access.</summary>
    Public Sub ConfigSimplesNacional(ByVal CaixaEntrada As String)
        IndAtivAnexo = ""
        SeparaDAS = "N"
        FatorR = "N"
        CPFResponsavelSimplesNacional = ""
        CodigoAcessoSimplesNacional = ""
        Dim Dados As DataTable = Consulta("SELECT * FROM CaixaEntradaSimplesNacional (NOLOCK) WHERE CaixaEntrada = ?", If(CaixaEntrada, "").Trim)
        If Dados.Rows.Count = 0 Then Exit Sub
        Dim Linha As DataRow = Dados.Rows(0)
        IndAtivAnexo = Texto(Linha, "Anexo")
        SeparaDAS = Texto(Linha, "SeparaDAS")
        FatorR = Texto(Linha, "FatorR")
        CPFResponsavelSimplesNacional = Texto(Linha, "CPFResponsavel")
        CodigoAcessoSimplesNacional = Texto(Linha, "CodigoAcesso")
    End Sub

    ''' <summary>Keeps the configuration of the inbox (its row replaced).</summary>
    Public Sub SalvaConfigSimplesNacional(ByVal CaixaEntrada As String)
        Executa("DELETE FROM CaixaEntradaSimplesNacional WHERE CaixaEntrada = ?", CaixaEntrada.Trim)
        Executa("INSERT INTO CaixaEntradaSimplesNacional (CaixaEntrada, Anexo, SeparaDAS, FatorR, CPFResponsavel, CodigoAcesso) VALUES (?, ?, ?, ?, ?, ?)",
                CaixaEntrada.Trim, IndAtivAnexo, SeparaDAS, FatorR, CPFResponsavelSimplesNacional, CodigoAcessoSimplesNacional)
    End Sub

    ''' <summary>Keeps the service codes ("7.02;7.05;") of an aba and option of the inbox.</summary>
    Public Sub SalvaParametroSimplesNacional(ByVal Aba As String, ByVal SubAba As String, ByVal CaixaEntrada As String, ByVal CodigosServico As String)
        ExcluiParametro(Aba, SubAba, CaixaEntrada)
        Executa("INSERT INTO TORROREXParamCodServicoSN (CaixaEntrada, Aba, SubAba, CodigosServico) VALUES (?, ?, ?, ?)",
                CaixaEntrada.Trim, Aba, SubAba, CodigosServico)
    End Sub

    Public Sub ExcluiParametro(ByVal Aba As String, ByVal SubAba As String, ByVal CaixaEntrada As String)
        Executa("DELETE FROM TORROREXParamCodServicoSN WHERE CaixaEntrada = ? AND Aba = ? AND SubAba = ?", CaixaEntrada.Trim, Aba, SubAba)
    End Sub

    ''' <summary>The parameters of the inbox, with the descriptions of their aba and option, into the grid.</summary>
    Public Sub SelectParametro(ByVal Grid As DataGridView, ByVal CaixaEntrada As String)
        Grid.DataSource = Consulta(
            "SELECT a.Descricao, s.Descricao AS DescricaoSubAba, p.CodigosServico, p.CaixaEntrada, p.Aba, p.SubAba " &
            "FROM TORROREXParamCodServicoSN p (NOLOCK) " &
            "INNER JOIN TORROREXAbasSN a (NOLOCK) ON a.Aba = p.Aba " &
            "LEFT JOIN TORROREXSubAbasSN s (NOLOCK) ON s.Aba = p.Aba AND s.SubAba = p.SubAba " &
            "WHERE p.CaixaEntrada = ? ORDER BY p.Aba, p.SubAba", If(CaixaEntrada, "").Trim)
    End Sub

    ''' <summary>
    ''' The bracket of the anexo for the twelve-month revenue BaseCalculo in force in Ano/Mes
    ''' (nominal rate in Aliquota, the shares of each tax in COFINS, CSLL, ICMS, CPP, IRPJ, PIS,
    ''' IPI and ISS) as the first table of Tabela. False, with a message, when no bracket covers it.
    ''' </summary>
    Public Function TabelaAnexo(ByVal Anexo As Object, ByVal BaseCalculo As Double, ByRef Tabela As DataSet, ByVal Ano As String, ByVal Mes As String) As Boolean
        Dim Faixa As DataTable = Consulta(
            "SELECT TOP 1 * FROM TORROREXTabelaAnexoSN (NOLOCK) WHERE Anexo = ? AND ? BETWEEN ReceitaDe AND ReceitaAte " &
            "AND (Ano * 100 + Mes) <= ? ORDER BY Ano DESC, Mes DESC", CStr(Anexo), BaseCalculo, CInt(Ano) * 100 + CInt(Mes))
        If Faixa.Rows.Count = 0 Then
            MsgBox("Não há faixa do Anexo " & CStr(Anexo) & " para a receita de " & Format(BaseCalculo, "n2") & ".", MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End If
        If Tabela Is Nothing Then Tabela = New DataSet
        Tabela.Tables.Clear()
        Tabela.Tables.Add(Faixa)
        Return True
    End Function

    ''' <summary>
    ''' The revenue report of 2018 onward: the same report as ImprimeReceitas (the rates of the
    ''' month come from the 2018 tables through CalculaAliquotas). False, with the reason in
    ''' Mensagem, when it could not be shown.
    ''' </summary>
    Public Function ImprimeReceitas2018(ByVal Ano As String, ByVal Mes As String, ByVal CaixaEntrada As String, ByVal Anexo As String, ByVal Aba As String,
                                        ByVal PeriodoDe As String, ByVal PeriodoAte As String, ByVal dtpCompetencia As DateTimePicker, ByRef Mensagem As String) As Boolean
        Mensagem = ""
        If CInt(Ano) <= 2017 Then
            Mensagem = "O relatório de 2018 não se aplica a competências até 2017."
            Return False
        End If
        If Not CBool(ImprimeReceitas(Ano, Mes, CaixaEntrada, Anexo, Aba, PeriodoDe, PeriodoAte, dtpCompetencia)) Then
            Mensagem = "Não foi possível gerar o relatório das receitas de " & Mes & "/" & Ano & "."
            Return False
        End If
        Return True
    End Function

End Class
