' Merges the Participante table of several SPED databases through one commanding database, using a
' single OLE DB connection. The constructor takes the connection string, a DataTable whose
' NomeDatabaseSPED column lists the databases, and the commanding database name. SincParticipante
' then runs two passes over that list. The first copies into the commanding table each participant
' whose CnpjCpf it lacks. The second pushes the commanding rows back out to the other databases,
' updating matches and inserting the rest, and any failure is rethrown with the last SQL text
' attached.
Imports System
Imports TORROREXFuncoes

Public Class MelraVioParticipante

    ''' <summary>
    ''' Helper whose GravaLogOperacao writes the progress messages to the log file passed to
    ''' SincParticipante.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' One connection carries every statement, and the SQL reaches each database through
    ''' database.dbo.table three-part names.
    ''' </summary>
    Private DB As New System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' Reused for every statement in both passes; only CommandText changes between executions.
    ''' </summary>
    Private cmd As New System.Data.OleDb.OleDbCommand
    Private objTran As System.Data.OleDb.OleDbTransaction
    Private RS As System.Data.OleDb.OleDbDataReader
    Private TabelaBasesSPED As System.Data.DataTable
    ''' <summary>
    ''' Holds the statement being built or last executed. It is kept as a field so the Catch block
    ''' can put it in the error message.
    ''' </summary>
    Private SQL As String = ""
    ''' <summary>
    ''' The constructor stores this with square brackets around it, so it can be placed directly
    ''' into SQL as a database name.
    ''' </summary>
    Private BaseSPEDComandando As String = ""
    Private CaixaEntradaBaseRelacionaProduto As String = ""
    Private ConnectionStringSPED As String = ""

    ''' <summary>
    ''' Only stores the settings and binds the command to the connection; no database is opened
    ''' until SincParticipante runs.
    ''' </summary>
    Public Sub New(ByVal vConnectionStringSPED As String,
                   ByVal vTabelaBasesSPED As System.Data.DataTable,
                   ByVal vBaseSPEDComandando As String,
                   ByVal vCaixaEntradaBaseRelacionaProduto As String)

        ConnectionStringSPED = vConnectionStringSPED
        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB
        TabelaBasesSPED = vTabelaBasesSPED
        ' Example: "SPED01" is stored as "[SPED01]". The loops compare row names against this
        ' bracketed value.
        BaseSPEDComandando = "[" & vBaseSPEDComandando & "]"
        CaixaEntradaBaseRelacionaProduto = vCaixaEntradaBaseRelacionaProduto

    End Sub

    ''' <summary>
    ''' Returns True only after both passes finish. On any error it throws instead, so callers see
    ''' failure as an exception rather than as a False result.
    ''' </summary>
    Public Function SincParticipante(ByVal ArquivoLogOperacao As String) As Boolean

        SincParticipante = False

        cmd.Connection = DB
        ' Zero lets each statement run with no time limit.
        cmd.CommandTimeout = 0

        Try

            ' The connection is set up and opened here on each call because Finally closes it at
            ' the end of every call, which lets the same instance synchronise again.
            DB.ConnectionString = ConnectionStringSPED
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            Dim Database As String = ""
            Dim R As Integer

            Funcoes.GravaLogOperacao("", "", "Captando dados para o Database " & _
                                             BaseSPEDComandando & " a Tabela Participante.", ArquivoLogOperacao)

            ' Pass one pulls participants from each listed database into the commanding table.
            ' Existing commanding rows are not changed here. When two databases hold the same
            ' CnpjCpf, the one listed earlier in the table wins. With an empty table, neither loop
            ' runs and the method logs and returns True.
            For R = 0 To TabelaBasesSPED.Rows.Count - 1
                ' Builds a three-part name such as SPED02.dbo.Participante from the trimmed row
                ' value.
                Database = TabelaBasesSPED.Rows(R)("NomeDatabaseSPED").ToString.Trim & ".dbo.Participante"

                ' The trimmed row name is compared with the bracketed commanding name. A row is
                ' skipped only when its value trims to that exact bracketed text, e.g. "[SPED01]".
                If TabelaBasesSPED.Rows(R)("NomeDatabaseSPED").ToString.Trim <> BaseSPEDComandando Then
                    SQL = "insert " & BaseSPEDComandando & ".dbo.Participante ("
                    SQL = SQL & "CnpjCpf,"
                    SQL = SQL & "RazaoSocial,"
                    SQL = SQL & "Endereco,"
                    SQL = SQL & "Nro,"
                    SQL = SQL & "Complemento,"
                    SQL = SQL & "Bairro,"
                    SQL = SQL & "CodigoCidade,"
                    SQL = SQL & "Cidade,"
                    SQL = SQL & "CodigoPais,"
                    SQL = SQL & "Pais,"
                    SQL = SQL & "CEP,"
                    SQL = SQL & "UF,"
                    SQL = SQL & "Telefone,"
                    SQL = SQL & "IE,"
                    SQL = SQL & "Suframa,"
                    SQL = SQL & "DIPAM,"
                    SQL = SQL & "Ativ39ICMS,"
                    SQL = SQL & "RegimePISCOFINS,"
                    SQL = SQL & "ConsiderarDesconto,"
                    SQL = SQL & "ConsiderarFreteSegDespesas,"
                    SQL = SQL & "RegimeTributario,"
                    SQL = SQL & "DataInclusao,"
                    SQL = SQL & "ALIQ_SN,"
                    SQL = SQL & "FlagPossuiBenef,"
                    SQL = SQL & "FlagNaoPossuiReduc,"
                    SQL = SQL & "ContaContabil,"
                    SQL = SQL & "CodigoServico,"
                    SQL = SQL & "CodigoServicoSP,"
                    SQL = SQL & "UltimaOrigemInformacao, "
                    SQL = SQL & "CPFProdutorRural, "
                    SQL = SQL & "FlagPossuiBenef44989, "
                    SQL = SQL & "tpServicoREINF )"
                    SQL = SQL & " select o.CnpjCpf,"
                    SQL = SQL & "o.RazaoSocial,"
                    SQL = SQL & "o.Endereco,"
                    SQL = SQL & "o.Nro,"
                    SQL = SQL & "o.Complemento,"
                    SQL = SQL & "o.Bairro,"
                    SQL = SQL & "o.CodigoCidade,"
                    SQL = SQL & "o.Cidade,"
                    SQL = SQL & "o.CodigoPais,"
                    SQL = SQL & "o.Pais,"
                    SQL = SQL & "o.CEP,"
                    SQL = SQL & "o.UF,"
                    SQL = SQL & "o.Telefone,"
                    SQL = SQL & "o.IE,"
                    SQL = SQL & "o.Suframa,"
                    SQL = SQL & "o.DIPAM,"
                    SQL = SQL & "o.Ativ39ICMS,"
                    SQL = SQL & "o.RegimePISCOFINS,"
                    SQL = SQL & "o.ConsiderarDesconto,"
                    SQL = SQL & "o.ConsiderarfreteSegDespesas,"
                    SQL = SQL & "o.RegimeTributario,"
                    SQL = SQL & "o.DataInclusao,"
                    SQL = SQL & "o.ALIQ_SN,"
                    SQL = SQL & "o.FlagPossuiBenef,"
                    SQL = SQL & "o.FlagNaoPossuiReduc,"
                    SQL = SQL & "o.ContaContabil,"
                    SQL = SQL & "o.CodigoServico,"
                    SQL = SQL & "o.CodigoServicoSP,"
                    SQL = SQL & "o.UltimaOrigemInformacao,"
                    SQL = SQL & "o.CPFProdutorRural,"
                    SQL = SQL & "o.FlagPossuiBenef44989,"
                    SQL = SQL & "o.tpServicoREINF"

                    ' The nolock hint reads the source without taking shared locks, so rows being
                    ' changed by other sessions may be read uncommitted.
                    SQL = SQL & " from " & Database & " o (nolock)"
                    ' Only CnpjCpf values missing from the commanding table are inserted, so
                    ' running this pass again adds nothing for participants already copied.
                    SQL = SQL & " where not exists ( select 1 from " & BaseSPEDComandando & ".dbo.Participante d (nolock)" _
                                                     & " where d.CnpjCpf = o.CnpjCpf )"

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    ' Receives the command just executed; the same call follows each of the later
                    ' statements.
                    Call Volumetria.PegaRowCount(cmd, 1)

                End If
            Next R

            Funcoes.GravaLogOperacao("", "", "Executando comando 'UPDATE/INSERT Participante' nos Databases Destinos.", ArquivoLogOperacao)

            ' Pass two runs after pass one, so the commanding table already holds the merged set
            ' that each other database now receives.
            For R = 0 To TabelaBasesSPED.Rows.Count - 1

                Database = TabelaBasesSPED.Rows(R)("NomeDatabaseSPED").ToString.Trim & ".dbo.Participante"

                If TabelaBasesSPED.Rows(R)("NomeDatabaseSPED").ToString.Trim <> BaseSPEDComandando Then

                    ' Uses the T-SQL UPDATE ... FROM join form. The target has no alias, so each
                    ' assignment and the where clause repeat the full three-part name. CnpjCpf and
                    ' DataInclusao are not assigned, so a target keeps its own inclusion date for
                    ' participants it already had.
                    SQL = "update " & Database & " set "
                    SQL = SQL & Database & ".RazaoSocial                  = o.RazaoSocial,"
                    SQL = SQL & Database & ".Endereco                     = o.Endereco,"
                    SQL = SQL & Database & ".Nro                          = o.Nro,"
                    SQL = SQL & Database & ".Complemento                  = o.Complemento,"
                    SQL = SQL & Database & ".Bairro                       = o.Bairro,"
                    SQL = SQL & Database & ".CodigoCidade                 = o.CodigoCidade,"
                    SQL = SQL & Database & ".Cidade                       = o.Cidade,"
                    SQL = SQL & Database & ".CodigoPais                   = o.CodigoPais,"
                    SQL = SQL & Database & ".Pais                         = o.Pais,"
                    SQL = SQL & Database & ".CEP                          = o.CEP,"
                    SQL = SQL & Database & ".UF                           = o.UF,"
                    SQL = SQL & Database & ".Telefone                     = o.Telefone,"
                    SQL = SQL & Database & ".IE                           = o.IE,"
                    SQL = SQL & Database & ".Suframa                      = o.Suframa,"
                    SQL = SQL & Database & ".DIPAM                        = o.DIPAM,"
                    SQL = SQL & Database & ".Ativ39ICMS                   = o.Ativ39ICMS,"
                    SQL = SQL & Database & ".RegimePISCOFINS              = o.RegimePISCOFINS,"
                    SQL = SQL & Database & ".ConsiderarDesconto           = o.ConsiderarDesconto,"
                    SQL = SQL & Database & ".ConsiderarFreteSegDespesas   = o.ConsiderarFreteSegDespesas,"
                    SQL = SQL & Database & ".RegimeTributario             = o.RegimeTributario,"
                    SQL = SQL & Database & ".ALIQ_SN                      = o.ALIQ_SN,"
                    SQL = SQL & Database & ".FlagPossuiBenef              = o.FlagPossuiBenef,"
                    SQL = SQL & Database & ".FlagNaoPossuiReduc           = o.FlagNaoPossuiReduc,"
                    SQL = SQL & Database & ".ContaContabil                = o.ContaContabil,"
                    SQL = SQL & Database & ".CodigoServico                = o.CodigoServico,"
                    SQL = SQL & Database & ".CodigoServicoSP               = o.CodigoServicoSP,"
                    SQL = SQL & Database & ".UltimaOrigemInformacao       = o.UltimaOrigemInformacao,"
                    SQL = SQL & Database & ".CPFProdutorRural             = o.CPFProdutorRural,"
                    SQL = SQL & Database & ".FlagPossuiBenef44989         = o.FlagPossuiBenef44989,"
                    SQL = SQL & Database & ".tpServicoREINF               = o.tpServicoREINF"
                    SQL = SQL & " from " & BaseSPEDComandando & ".dbo.Participante o"
                    SQL = SQL & " where " & Database & ".CnpjCpf          = o.CnpjCpf"

                    ' The update runs before the insert, so it touches only participants the
                    ' target already had. The insert that follows adds the rest, leaving every
                    ' commanding CnpjCpf present in the target.
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    Call Volumetria.PegaRowCount(cmd, 1)

                    ' The column order differs from pass one, but the select list below follows
                    ' the same order, and that pairing is what the insert relies on. A new column
                    ' must go at the same position in both lists.
                    SQL = "insert " & Database & "("
                    SQL = SQL & "CnpjCpf,"
                    SQL = SQL & "RazaoSocial,"
                    SQL = SQL & "Endereco,"
                    SQL = SQL & "Nro,"
                    SQL = SQL & "Complemento,"
                    SQL = SQL & "Bairro,"
                    SQL = SQL & "CodigoCidade,"
                    SQL = SQL & "Cidade,"
                    SQL = SQL & "CodigoPais,"
                    SQL = SQL & "Pais,"
                    SQL = SQL & "CEP,"
                    SQL = SQL & "UF,"
                    SQL = SQL & "Telefone,"
                    SQL = SQL & "IE,"
                    SQL = SQL & "Suframa,"
                    SQL = SQL & "DIPAM,"
                    SQL = SQL & "Ativ39ICMS,"
                    SQL = SQL & "RegimePISCOFINS,"
                    SQL = SQL & "ConsiderarDesconto,"
                    SQL = SQL & "ConsiderarFreteSegDespesas,"
                    SQL = SQL & "RegimeTributario,"
                    SQL = SQL & "ALIQ_SN,"
                    SQL = SQL & "FlagPossuiBenef,"
                    SQL = SQL & "FlagNaoPossuiReduc,"
                    SQL = SQL & "UltimaOrigemInformacao,"
                    SQL = SQL & "ContaContabil,"
                    SQL = SQL & "CodigoServico,"
                    SQL = SQL & "CodigoServicoSP,"
                    SQL = SQL & "tpServicoREINF,"
                    SQL = SQL & "CPFProdutorRural,"
                    SQL = SQL & "FlagPossuiBenef44989,"
                    SQL = SQL & "DataInclusao )"

                    SQL = SQL & " select o.CnpjCpf,"
                    SQL = SQL & "o.RazaoSocial,"
                    SQL = SQL & "o.Endereco,"
                    SQL = SQL & "o.Nro,"
                    SQL = SQL & "o.Complemento,"
                    SQL = SQL & "o.Bairro,"
                    SQL = SQL & "o.CodigoCidade,"
                    SQL = SQL & "o.Cidade,"
                    SQL = SQL & "o.CodigoPais,"
                    SQL = SQL & "o.Pais,"
                    SQL = SQL & "o.CEP,"
                    SQL = SQL & "o.UF,"
                    SQL = SQL & "o.Telefone,"
                    SQL = SQL & "o.IE,"
                    SQL = SQL & "o.Suframa,"
                    SQL = SQL & "o.DIPAM,"
                    SQL = SQL & "o.Ativ39ICMS,"
                    SQL = SQL & "o.RegimePISCOFINS,"
                    SQL = SQL & "o.ConsiderarDesconto,"
                    SQL = SQL & "o.ConsiderarFreteSegDespesas,"
                    SQL = SQL & "o.RegimeTributario,"
                    SQL = SQL & "o.ALIQ_SN,"
                    SQL = SQL & "o.FlagPossuiBenef,"
                    SQL = SQL & "o.FlagNaoPossuiReduc,"
                    SQL = SQL & "o.UltimaOrigemInformacao,"
                    SQL = SQL & "o.ContaContabil,"
                    SQL = SQL & "o.CodigoServico,"
                    SQL = SQL & "o.CodigoServicoSP,"
                    SQL = SQL & "o.tpServicoREINF,"
                    SQL = SQL & "o.CPFProdutorRural,"
                    SQL = SQL & "o.FlagPossuiBenef44989,"
                    SQL = SQL & "o.DataInclusao"

                    SQL = SQL & " from " & BaseSPEDComandando & ".dbo.Participante o"
                    ' The not exists check on the target's CnpjCpf keeps the insert from
                    ' duplicating participants that the update just refreshed.
                    SQL = SQL & " where not exists ( select 1 from " & Database & " d (nolock)" _
                                                     & " where d.CnpjCpf = o.CnpjCpf )"

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    Call Volumetria.PegaRowCount(cmd, 1)

                End If

            Next R

            ' Reached only when every statement in both passes has run without an exception.
            SincParticipante = True

        Catch ex As Exception
            'Erro
            If Not objTran Is Nothing Then
                objTran.Rollback()
            End If
            ' The message joins the database error text with the contents of SQL, which is the
            ' statement running or last built when the error occurred.
            Throw New Exception("Mensagem do Banco de Dados: " & ex.Message & " - Comando SQL Submetido: " & SQL)

        Finally
            ' Runs on both success and failure, which is why each call reopens the connection
            ' before its first statement.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Function

End Class
