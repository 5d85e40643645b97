''' <summary>
''' GIA sub-items of one inbox and competence, kept in the SPED database: the sub-item values
''' (CR20: TORROREXGiaSubItens) and the transfers between establishments of the sub-items 00218,
''' 00219, 00729 and 00730 (CR25: TORROREXGiaSubItensCR25). Values arrive as the screens show them
''' ("1.234,56" or "1234.56") and are stored as decimals.
''' </summary>
Public Class TORROREXGiaSubItens

    Private ConnectionStringSPED As String = ""
    Private CaixaEntrada As String = ""
    Private Ano As String = ""
    Private Mes As String = ""

    ''' <summary>Filled by BuscaValoresCodSubItem.</summary>
    Public Ocorrencia As String = ""
    Public FLegal As String = ""
    Public Valor As String = ""
    ''' <summary>Sum of the sub-item values of the competence, filled by BuscaValorTotal.</summary>
    Public ValorTotal As Decimal = 0

    Public Sub New(ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String, ByVal _Ano As String, ByVal _Mes As String)
        ConnectionStringSPED = _ConnectionStringSPED
        CaixaEntrada = _CaixaEntrada
        Ano = _Ano
        Mes = _Mes
    End Sub

    Private Function Consultar(ByVal SQL As String, ByVal ParamArray Valores() As Object) As DataTable
        Dim Tabela As New DataTable("Tabela")
        Using DB As New OleDb.OleDbConnection(ConnectionStringSPED)
            Using cmd As New OleDb.OleDbCommand(SQL, DB)
                For Each Valor As Object In Valores
                    cmd.Parameters.AddWithValue("?", Valor)
                Next
                DB.Open()
                Using dtAdapter As New OleDb.OleDbDataAdapter(cmd)
                    dtAdapter.Fill(Tabela)
                End Using
            End Using
        End Using
        Return Tabela
    End Function

    Private Sub Executar(ByVal SQL As String, ByVal ParamArray Valores() As Object)
        Using DB As New OleDb.OleDbConnection(ConnectionStringSPED)
            Using cmd As New OleDb.OleDbCommand(SQL, DB)
                For Each Valor As Object In Valores
                    cmd.Parameters.AddWithValue("?", Valor)
                Next
                DB.Open()
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Function Decimal2(ByVal Valor As Object) As Decimal
        Return Math.Round(CDec(TORROREXFuncoes.TORROREXMonitorFuncoes.MyVal(Valor)), 2)
    End Function

    Private Shared Sub MostraErro(ByVal ex As Exception)
        If TypeOf ex Is OleDb.OleDbException Then
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Else
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End If
    End Sub

    ''' <summary>
    ''' Puts into table "SubItens99" of DataSet the other occurrences (codes of item C3 ending in
    ''' "99") saved for the competence: CodSubItem, Ocorrencia, Flegal, Valor, Sequencial. True when
    ''' there is at least one.
    ''' </summary>
    Public Function BuscaValoresCodSubItem99(ByVal C3 As String, ByVal Ano As String, ByVal Mes As String, ByRef DataSet As DataSet) As Boolean
        Try
            Dim Tabela As DataTable = Consultar("SELECT CodSubItem, Ocorrencia, FLegal AS Flegal, Valor = REPLACE(CONVERT(varchar(20), Valor), '.', ','), Sequencial" &
                " FROM TORROREXGiaSubItens (nolock) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?" &
                " AND SUBSTRING(CodSubItem, 1, 3) = ? AND RIGHT(RTRIM(CodSubItem), 2) = '99' ORDER BY CodSubItem, Sequencial",
                CaixaEntrada, Ano, Mes, If(C3, "").Trim)
            Tabela.TableName = "SubItens99"
            If DataSet.Tables.Contains("SubItens99") Then DataSet.Tables.Remove("SubItens99")
            DataSet.Tables.Add(Tabela)
            Return Tabela.Rows.Count > 0
        Catch ex As Exception
            MostraErro(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Whether the sub-item has a saved value in the competence. With ExibeMensagem a found
    ''' sub-item is also reported to the user.
    ''' </summary>
    Public Function VerificaSubItemExistente(ByVal CodSubItem As String, ByVal Ano As String, ByVal Mes As String, ByVal ExibeMensagem As Boolean) As Boolean
        Try
            Dim Existe As Boolean = Consultar("SELECT CodSubItem FROM TORROREXGiaSubItens (nolock) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND CodSubItem = ?",
                CaixaEntrada, Ano, Mes, If(CodSubItem, "").Trim).Rows.Count > 0
            If Existe And ExibeMensagem Then
                MsgBox("Sub-Item " & CodSubItem & " já cadastrado nesta competência!", MsgBoxStyle.Information, "MENSAGEM")
            End If
            Return Existe
        Catch ex As Exception
            MostraErro(ex)
            Return False
        End Try
    End Function

    ''' <summary>Fills Ocorrencia, FLegal and Valor ("0,00" style) with the saved sub-item.</summary>
    Public Sub BuscaValoresCodSubItem(ByVal CodSubItem As String, ByVal Ano As String, ByVal Mes As String)
        Try
            Dim Tabela As DataTable = Consultar("SELECT Ocorrencia, FLegal, Valor = SUM(Valor) FROM TORROREXGiaSubItens (nolock)" &
                " WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND CodSubItem = ? GROUP BY Ocorrencia, FLegal",
                CaixaEntrada, Ano, Mes, If(CodSubItem, "").Trim)
            If Tabela.Rows.Count = 0 Then Exit Sub
            Ocorrencia = Tabela.Rows(0)("Ocorrencia").ToString.Trim
            FLegal = Tabela.Rows(0)("FLegal").ToString.Trim
            Valor = Format(Decimal2(Tabela.Rows(0)("Valor")), "########0.00")
        Catch ex As Exception
            MostraErro(ex)
        End Try
    End Sub

    ''' <summary>Saves the sub-item value, replacing the row of the same code and Sequencial.</summary>
    Public Sub SalvaCodSubItem(ByVal CodSubItem As String, ByVal Valor As String, ByVal Sequencial As String, ByVal FLegal As String, ByVal Ocorrencia As String)
        Executar("DELETE FROM TORROREXGiaSubItens WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND CodSubItem = ? AND Sequencial = ?" &
            " INSERT INTO TORROREXGiaSubItens (CaixaEntrada, Ano, Mes, CodSubItem, Sequencial, Valor, FLegal, Ocorrencia) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
            CaixaEntrada, Ano, Mes, CodSubItem.Trim, Sequencial.Trim,
            CaixaEntrada, Ano, Mes, CodSubItem.Trim, Sequencial.Trim, Decimal2(Valor), If(FLegal, "").Trim, If(Ocorrencia, "").Trim)
    End Sub

    Public Sub AtualizaCodSubItem(ByVal Valor As String, ByVal CodSubItem As String, ByVal Ano As String, ByVal Mes As String)
        Try
            Executar("UPDATE TORROREXGiaSubItens SET Valor = ? WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND CodSubItem = ?",
                Decimal2(Valor), CaixaEntrada, Ano, Mes, CodSubItem.Trim)
        Catch ex As Exception
            MostraErro(ex)
        End Try
    End Sub

    ''' <summary>Removes the zero-valued sub-items of the competence, which GIA does not carry as CR20.</summary>
    Public Sub LimpaTabelaCR20()
        Executar("DELETE FROM TORROREXGiaSubItens WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND ISNULL(Valor, 0) = 0", CaixaEntrada, Ano, Mes)
    End Sub

    ''' <summary>Sums the sub-item values of the competence into ValorTotal. True when any is saved.</summary>
    Public Function BuscaValorTotal() As Boolean
        Try
            Dim Tabela As DataTable = Consultar("SELECT Quantidade = COUNT(*), Total = ISNULL(SUM(Valor), 0) FROM TORROREXGiaSubItens (nolock) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?",
                CaixaEntrada, Ano, Mes)
            If CInt(Tabela.Rows(0)("Quantidade")) = 0 Then Return False
            ValorTotal = Decimal2(Tabela.Rows(0)("Total"))
            Return True
        Catch ex As Exception
            MostraErro(ex)
            Return False
        End Try
    End Function

    ''' <summary>Lists the transfers of the sub-item: Inscricao Estadual, Valor da Transferencia, Sequencial.</summary>
    Public Sub PopulaGridCR25(ByVal dgv As DataGridView, ByVal CodSubItem As String, ByVal Ano As String, ByVal Mes As String)
        Try
            dgv.Columns.Clear()
            dgv.DataSource = Consultar("SELECT [Inscricao Estadual] = IE, [Valor da Transferencia] = Valor, Sequencial FROM TORROREXGiaSubItensCR25 (nolock)" &
                " WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND CodSubItem = ? ORDER BY Sequencial",
                CaixaEntrada, Ano, Mes, If(CodSubItem, "").Trim)
        Catch ex As Exception
            MostraErro(ex)
        End Try
    End Sub

    ''' <summary>Highest Sequencial of the sub-item's transfers, "0" when it has none.</summary>
    Public Function DescobreSequencialCR25(ByVal CodSubItem As String, ByVal Ano As String, ByVal Mes As String) As String
        Try
            Dim Tabela As DataTable = Consultar("SELECT Ultimo = ISNULL(MAX(CONVERT(int, Sequencial)), 0) FROM TORROREXGiaSubItensCR25 (nolock)" &
                " WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND CodSubItem = ?",
                CaixaEntrada, Ano, Mes, If(CodSubItem, "").Trim)
            Return Tabela.Rows(0)("Ultimo").ToString
        Catch ex As Exception
            MostraErro(ex)
            Return "0"
        End Try
    End Function

    Public Function SalvaCR25(ByVal CodSubItem As String, ByVal Valor As String, ByVal Sequencial As String, ByVal IE As String) As Boolean
        Try
            Executar("INSERT INTO TORROREXGiaSubItensCR25 (CaixaEntrada, Ano, Mes, CodSubItem, Sequencial, IE, Valor) VALUES (?, ?, ?, ?, ?, ?, ?)",
                CaixaEntrada, Ano, Mes, CodSubItem.Trim, Sequencial.Trim, If(IE, "").Trim, Decimal2(Valor))
            Return True
        Catch ex As Exception
            MostraErro(ex)
            Return False
        End Try
    End Function

    Public Sub DeletaCR25(ByVal CodSubItem As String, ByVal Sequencial As String)
        Try
            Executar("DELETE FROM TORROREXGiaSubItensCR25 WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND CodSubItem = ? AND Sequencial = ?",
                CaixaEntrada, Ano, Mes, CodSubItem.Trim, Sequencial.Trim)
        Catch ex As Exception
            MostraErro(ex)
        End Try
    End Sub

End Class
