''' <summary>
''' The inbox (TORROREXCaixaEntrada row of the centralizer's base) as the product screens read
''' it: SelectRegistro fills the members from the row's columns of the same name (flags as the
''' "S"/"N" the table holds), and the masks of the ECF product codes of the inbox
''' (TORROREXCadProdMascaraECF: LIKE expression, first position and length of the code) are
''' shown and saved in a grid.
''' </summary>
Partial Public Class CadProd

    Public Identificacao As String = ""
    Public Nome As String = ""
    Public Endereco As String = ""
    Public Nro As String = ""
    Public Bairro As String = ""
    Public Cidade As String = ""
    Public CodigoCidade As String = ""
    Public UF As String = ""
    Public IE As String = ""
    Public CNAE As String = ""
    Public Telefone As String = ""
    Public InscricaoMunicipal As String = ""
    Public IndAtiv As String = ""
    Public IndAtivSPEDFederal As String = ""
    Public RegimeTributario As String = ""
    Public OptanteSimplesNacional As String = ""
    Public DefaulUsoNFEntrada As String = ""
    Public NomeRegraConversaoICMS As String = ""
    Public NomeRegraConversaoIPI As String = ""
    Public CodContribuicao As String = ""
    Public CodIncTrib As String = ""
    Public IndAproCred As String = ""
    Public CodTipoCont As String = ""
    Public CaixaEntradaBaseRelacionaProduto As String = ""
    Public CodigoGenericoNFServico As String = ""
    Public COD_AJ_APUR_11 As String = ""
    Public COD_AJ_APUR_12 As String = ""
    Public COD_AJ_APUR_13 As String = ""
    Public BlocoP As String = ""
    Public PRD As String = ""
    Public INTE As String = ""
    Public INTENativ As String = ""
    Public GCD As String = ""
    Public TSPED As String = ""
    Public IgnorarSPEDSefaz As Boolean

    Public ReadOnly Property NomeCaixaEntrada() As String
        Get
            Return Nome
        End Get
    End Property

    Public ReadOnly Property UFCaixaEntrada() As String
        Get
            Return UF
        End Get
    End Property

    Public ReadOnly Property CodigoCidadeCaixaEntrada() As String
        Get
            Return CodigoCidade
        End Get
    End Property

    Public ReadOnly Property CodigoGenerioNFServico() As String
        Get
            Return CodigoGenericoNFServico
        End Get
    End Property

    ''' <summary>Adjustment code of the assessment for the outputs (column COD_AJ_APUR_11).</summary>
    Public ReadOnly Property COD_AJ_APUR() As String
        Get
            Return COD_AJ_APUR_11
        End Get
    End Property

    ''' <summary>Adjustment code of the assessment for the inputs (column COD_AJ_APUR_12).</summary>
    Public ReadOnly Property COD_AJ_APUR_ENTRADA() As String
        Get
            Return COD_AJ_APUR_12
        End Get
    End Property

    ''' <summary>
    ''' Loads the inbox's row. A missing row or a database error is shown and gives False.
    ''' </summary>
    Public Function SelectRegistro(ByVal CaixaEntrada As String) As Boolean
        Try
            Dim Tabela As DataTable = Consultar(Diversos.ConnectionStringDB, "select * from TORROREXCaixaEntrada (nolock) where Identificacao = ?", If(CaixaEntrada, "").Trim)
            If Tabela.Rows.Count = 0 Then Throw New Exception("Registro Não Mais Localizado Na Base de Dados")
            PreencherMembros(Tabela.Rows(0))
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

    ''' <summary>Copies the row's columns into the members of the same name; a flag is True when the column holds "S".</summary>
    Public Sub PreencherMembros(ByVal Linha As DataRow)
        For Each Coluna As DataColumn In Linha.Table.Columns
            Dim Campo As System.Reflection.FieldInfo = GetType(CadProd).GetField(Coluna.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
            If Campo Is Nothing Then Continue For
            Dim Texto As String = If(IsDBNull(Linha(Coluna)), "", Linha(Coluna).ToString.Trim)
            If Campo.FieldType Is GetType(Boolean) Then
                Campo.SetValue(Me, Texto.ToUpper = "S" OrElse Texto.ToUpper = "TRUE")
            Else
                Campo.SetValue(Me, Texto)
            End If
        Next
    End Sub

    ''' <summary>Shows the inbox's masks of ECF product codes (ListaLike, ListaPi, ListaPf) in the grid.</summary>
    Public Sub PopularGridProdMascaraECF(ByVal Grid As DataGridView, ByVal CaixaEntrada As String)
        Grid.DataSource = Consultar(Diversos.ConnectionStringDB, "select ListaLike, ListaPi, ListaPf from TORROREXCadProdMascaraECF (nolock) where CaixaEntrada = ? order by ListaLike", If(CaixaEntrada, "").Trim)
    End Sub

    ''' <summary>
    ''' Replaces the inbox's masks by the grid's filled rows in one transaction; an error is shown
    ''' and gives False, with nothing changed.
    ''' </summary>
    Public Function SalvarCadProdMascaraECF(ByVal Grid As DataGridView, ByVal CaixaEntrada As String) As Boolean
        Dim Linhas As List(Of String()) = LinhasMascara(Grid)
        Try
            Using Conexao As New OleDbConnection(Diversos.ConnectionStringDB)
                Conexao.Open()
                Using Transacao As OleDbTransaction = Conexao.BeginTransaction
                    Using cmd As New OleDbCommand("delete TORROREXCadProdMascaraECF where CaixaEntrada = ?", Conexao, Transacao)
                        cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, "").Trim)
                        cmd.ExecuteNonQuery()
                    End Using
                    For Each Linha As String() In Linhas
                        Using cmd As New OleDbCommand("insert into TORROREXCadProdMascaraECF (CaixaEntrada, ListaLike, ListaPi, ListaPf) values (?, ?, ?, ?)", Conexao, Transacao)
                            cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, "").Trim)
                            cmd.Parameters.AddWithValue("@ListaLike", Linha(0))
                            cmd.Parameters.AddWithValue("@ListaPi", CInt(Linha(1)))
                            cmd.Parameters.AddWithValue("@ListaPf", CInt(Linha(2)))
                            cmd.ExecuteNonQuery()
                        End Using
                    Next
                    Transacao.Commit()
                End Using
            End Using
            Return True
        Catch ex As Exception
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

    ''' <summary>The grid's rows with all three values filled (LIKE expression, first position, length); empty rows are left out.</summary>
    Public Shared Function LinhasMascara(ByVal Grid As DataGridView) As List(Of String())
        Dim Linhas As New List(Of String())
        For Each Row As DataGridViewRow In Grid.Rows
            If Row.IsNewRow Then Continue For
            Dim Valores() As String = {Texto(Row.Cells("ListaLike").Value), Texto(Row.Cells("ListaPi").Value), Texto(Row.Cells("ListaPf").Value)}
            If Valores(0).Length <> 0 AndAlso Valores(1).Length <> 0 AndAlso Valores(2).Length <> 0 Then Linhas.Add(Valores)
        Next
        Return Linhas
    End Function

    Private Shared Function Texto(ByVal Valor As Object) As String
        If Valor Is Nothing OrElse IsDBNull(Valor) Then Return ""
        Return Valor.ToString.Trim
    End Function

    Private Shared Function Consultar(ByVal ConnectionString As String, ByVal SQL As String, ByVal ParamArray Valores() As Object) As DataTable
        Dim Tabela As New DataTable
        Using Conexao As New OleDbConnection(ConnectionString)
            Conexao.Open()
            Using cmd As New OleDbCommand(SQL, Conexao)
                For i As Integer = 0 To Valores.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, Valores(i))
                Next
                Using Adaptador As New OleDbDataAdapter(cmd)
                    Adaptador.Fill(Tabela)
                End Using
            End Using
        End Using
        Return Tabela
    End Function

End Class
