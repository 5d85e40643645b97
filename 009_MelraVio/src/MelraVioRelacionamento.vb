''' <summary>
''' Keeps the product x emitter relationship (table ProdutoEmitente: the emitter's product code
''' tied to the product of the catalogue) the same across the SPED databases listed in
''' TabelaBasesSPED: the commanding base is the source, every other base is refreshed from it.
''' One connection and one command serve every statement.
''' </summary>
Public Class MelraVioRelacionamento

    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Private DB As New System.Data.OleDb.OleDbConnection
    Private cmd As New System.Data.OleDb.OleDbCommand
    Private TabelaBasesSPED As System.Data.DataTable
    Private SQL As String = ""
    Private BaseSPEDComandando As String = ""
    Private CaixaEntradaBaseRelacionaProduto As String = ""
    Private ConnectionStringSPED As String = ""

    ''' <summary>
    ''' Only stores the settings; nothing is opened until SincRelacionamento runs.
    ''' </summary>
    Public Sub New(ByVal vConnectionStringSPED As String,
                   ByVal vTabelaBasesSPED As System.Data.DataTable,
                   ByVal vBaseSPEDComandando As String,
                   ByVal vCaixaEntradaBaseRelacionaProduto As String)

        ConnectionStringSPED = vConnectionStringSPED
        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB
        TabelaBasesSPED = vTabelaBasesSPED
        ' Bracketed like the NomeDatabaseSPED column of TabelaBasesSPED, so the two compare equal.
        BaseSPEDComandando = "[" & vBaseSPEDComandando & "]"
        CaixaEntradaBaseRelacionaProduto = vCaixaEntradaBaseRelacionaProduto

    End Sub

    ''' <summary>
    ''' For every base other than the commanding one: relationships changed in the commanding
    ''' base since UltimaSincronizacaoCaixaEntrada are written over the base's own, then the
    ''' relationships the base lacks are inserted. A failure throws with the statement that failed.
    ''' </summary>
    Public Function SincRelacionamento(ByVal ArquivoLogOperacao As String, ByVal UltimaSincronizacaoCaixaEntrada As Date) As Boolean

        SincRelacionamento = False

        cmd.Connection = DB
        cmd.CommandTimeout = 0

        Try
            DB.ConnectionString = ConnectionStringSPED
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            Dim Origem As String = BaseSPEDComandando & ".dbo.ProdutoEmitente"
            Dim Database As String = ""

            Funcoes.GravaLogOperacao("", "", "Executando comando 'UPDATE/INSERT ProdutoEmitente' nos Databases Destinos a partir de " & BaseSPEDComandando & " (alterados desde " & Format(UltimaSincronizacaoCaixaEntrada, "dd/MM/yyyy HH:mm:ss") & ").", ArquivoLogOperacao)

            For R As Integer = 0 To TabelaBasesSPED.Rows.Count - 1

                If TabelaBasesSPED.Rows(R)("NomeDatabaseSPED").ToString.Trim = BaseSPEDComandando Then Continue For

                Database = TabelaBasesSPED.Rows(R)("NomeDatabaseSPED").ToString.Trim & ".dbo.ProdutoEmitente"

                SQL = "update " & Database & " set "
                SQL = SQL & Database & ".Produto                = o.Produto,"
                SQL = SQL & Database & ".DataHoraRelacionamento = o.DataHoraRelacionamento,"
                SQL = SQL & Database & ".Usuario                = o.Usuario,"
                SQL = SQL & Database & ".UsuarioAlteracao       = o.UsuarioAlteracao,"
                SQL = SQL & Database & ".UnidadeCompra          = o.UnidadeCompra,"
                SQL = SQL & Database & ".FatorConvEstoque       = o.FatorConvEstoque,"
                SQL = SQL & Database & ".UsoNFEntrada           = o.UsoNFEntrada,"
                SQL = SQL & Database & ".UltimoNFE              = o.UltimoNFE,"
                SQL = SQL & Database & ".Microcomputador        = o.Microcomputador,"
                SQL = SQL & Database & ".Desativado             = o.Desativado"
                SQL = SQL & " from " & Origem & " o"
                SQL = SQL & " where " & Database & ".cnpjcpfMandatorio = o.cnpjcpfMandatorio"
                SQL = SQL & " and " & Database & ".cnpjcpf = o.cnpjcpf"
                SQL = SQL & " and " & Database & ".ProdutoEmitente = o.ProdutoEmitente"
                SQL = SQL & " and o.DataHoraRelacionamento >= ?"

                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@DataHoraRelacionamento", UltimaSincronizacaoCaixaEntrada)
                cmd.ExecuteNonQuery()
                Call Volumetria.PegaRowCount(cmd, 1)

                ' Insert and select lists are matched by position.
                SQL = "insert " & Database & " ("
                SQL = SQL & "cnpjcpf, ProdutoEmitente, cnpjcpfMandatorio, Produto, DataHoraRelacionamento, Usuario, UsuarioAlteracao,"
                SQL = SQL & " UnidadeCompra, FatorConvEstoque, UsoNFEntrada, UltimoNFE, Microcomputador, Desativado )"
                SQL = SQL & " select o.cnpjcpf, o.ProdutoEmitente, o.cnpjcpfMandatorio, o.Produto, o.DataHoraRelacionamento, o.Usuario, o.UsuarioAlteracao,"
                SQL = SQL & " o.UnidadeCompra, o.FatorConvEstoque, o.UsoNFEntrada, o.UltimoNFE, o.Microcomputador, o.Desativado"
                SQL = SQL & " from " & Origem & " o (nolock)"
                SQL = SQL & " where not exists ( select 1 from " & Database & " d (nolock)" _
                                                 & " where d.cnpjcpfMandatorio = o.cnpjcpfMandatorio" _
                                                 & " and d.cnpjcpf = o.cnpjcpf" _
                                                 & " and d.ProdutoEmitente = o.ProdutoEmitente )"

                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                cmd.ExecuteNonQuery()
                Call Volumetria.PegaRowCount(cmd, 1)

            Next R

            SincRelacionamento = True

        Catch ex As Exception
            Throw New Exception("Mensagem do Banco de Dados: " & ex.Message & " - Comando SQL Submetido: " & SQL)

        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Function

End Class
