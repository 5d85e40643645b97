''' <summary>
''' Keeps the CFOP/CST conversion rules of the document integration (table
''' TORROREXRegrasConvCFOP, the "de x para" parameters) the same across the SPED databases listed
''' in TabelaBasesSPED: the commanding base is the source, every other base is refreshed from it.
''' </summary>
Public Class MelraVioRegrasConvCFOP

    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Private DB As New System.Data.OleDb.OleDbConnection
    Private cmd As New System.Data.OleDb.OleDbCommand
    Private TabelaBasesSPED As System.Data.DataTable
    Private SQL As String = ""
    Private BaseSPEDComandando As String = ""
    Private CaixaEntradaBaseRelacionaProduto As String = ""
    Private ConnectionStringSPED As String = ""

    ''' <summary>
    ''' Only stores the settings; nothing is opened until SincRegrasConvCFOP runs.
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
    ''' For every base other than the commanding one: rules it shares with the commanding base
    ''' (same TipoImposto, NomeRegra, CFOP, CST and Aplicacao) take the commanding base's values,
    ''' then the rules it lacks are inserted. A failure throws with the statement that failed.
    ''' </summary>
    Public Function SincRegrasConvCFOP(ByVal ArquivoLogOperacao As String) As Boolean

        SincRegrasConvCFOP = False

        cmd.Connection = DB
        cmd.CommandTimeout = 0

        Try
            DB.ConnectionString = ConnectionStringSPED
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            Dim Origem As String = BaseSPEDComandando & ".dbo.TORROREXRegrasConvCFOP"
            Dim Database As String = ""

            Funcoes.GravaLogOperacao("", "", "Executando comando 'UPDATE/INSERT TORROREXRegrasConvCFOP' nos Databases Destinos a partir de " & BaseSPEDComandando & ".", ArquivoLogOperacao)

            For R As Integer = 0 To TabelaBasesSPED.Rows.Count - 1

                If TabelaBasesSPED.Rows(R)("NomeDatabaseSPED").ToString.Trim = BaseSPEDComandando Then Continue For

                Database = TabelaBasesSPED.Rows(R)("NomeDatabaseSPED").ToString.Trim & ".dbo.TORROREXRegrasConvCFOP"

                SQL = "update " & Database & " set "
                SQL = SQL & Database & ".CFOPPara               = o.CFOPPara,"
                SQL = SQL & Database & ".CSTPara                = o.CSTPara,"
                SQL = SQL & Database & ".AplicacaoComportamento = o.AplicacaoComportamento,"
                SQL = SQL & Database & ".CodContIntegracao      = o.CodContIntegracao,"
                SQL = SQL & Database & ".CodContAux1            = o.CodContAux1,"
                SQL = SQL & Database & ".UsuarioManutencao      = o.UsuarioManutencao,"
                SQL = SQL & Database & ".DataHoraManutencao     = o.DataHoraManutencao"
                SQL = SQL & " from " & Origem & " o"
                SQL = SQL & " where " & Database & ".TipoImposto = o.TipoImposto"
                SQL = SQL & " and " & Database & ".NomeRegra = o.NomeRegra"
                SQL = SQL & " and " & Database & ".CFOP = o.CFOP"
                SQL = SQL & " and " & Database & ".CST = o.CST"
                SQL = SQL & " and " & Database & ".Aplicacao = o.Aplicacao"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
                Call Volumetria.PegaRowCount(cmd, 1)

                ' Insert and select lists are matched by position.
                SQL = "insert " & Database & " ("
                SQL = SQL & "TipoImposto, NomeRegra, CFOP, CST, Aplicacao, CFOPPara, CSTPara, AplicacaoComportamento,"
                SQL = SQL & " CodContIntegracao, CodContAux1, UsuarioManutencao, DataHoraManutencao )"
                SQL = SQL & " select o.TipoImposto, o.NomeRegra, o.CFOP, o.CST, o.Aplicacao, o.CFOPPara, o.CSTPara, o.AplicacaoComportamento,"
                SQL = SQL & " o.CodContIntegracao, o.CodContAux1, o.UsuarioManutencao, o.DataHoraManutencao"
                SQL = SQL & " from " & Origem & " o (nolock)"
                SQL = SQL & " where not exists ( select 1 from " & Database & " d (nolock)" _
                                                 & " where d.TipoImposto = o.TipoImposto" _
                                                 & " and d.NomeRegra = o.NomeRegra" _
                                                 & " and d.CFOP = o.CFOP" _
                                                 & " and d.CST = o.CST" _
                                                 & " and d.Aplicacao = o.Aplicacao )"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
                Call Volumetria.PegaRowCount(cmd, 1)

            Next R

            SincRegrasConvCFOP = True

        Catch ex As Exception
            Throw New Exception("Mensagem do Banco de Dados: " & ex.Message & " - Comando SQL Submetido: " & SQL)

        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Function

End Class
