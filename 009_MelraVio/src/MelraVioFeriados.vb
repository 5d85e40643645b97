' Copies the holiday table of the commanding SPED database into every other SPED database listed
' in TabelaBasesSPED. The rows are first staged in the temporary table #Feriados. Then each
' target's RFDFeriados is emptied and refilled from that staging table, keeping only holidays that
' fit the target's own inbox rows. All statements run on the single DB connection, which must stay
' open from the CREATE TABLE to the last insert because #Feriados exists only in that session.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports TORROREXFuncoes.Account
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports TORROREXFuncoes.Cripto
Imports TORROREXFuncoes.Diversos
Imports TORROREXFuncoes

Public Class MelraVioFeriados
   Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
   Private DB As New OleDbConnection
   Private cmd As New OleDbCommand
   Private objTran As OleDbTransaction
   Private RS As OleDbDataReader
   Private TabelaBasesSPED As DataTable
   Private SQL As String = ""
   Private BaseSPEDComandando As String = ""
   Private TabelaCaixaEntrada As String = ""
   Private CaixaEntradaBaseRelacionaProduto As String = ""
   Private ConnectionStringSPED As String = ""

   Public Sub New(ByVal vConnectionStringSPED As String, ByVal vTabelaBasesSPED As DataTable, ByVal vBaseSPEDComandando As String)
      ConnectionStringSPED = vConnectionStringSPED
      DB.ConnectionString = ConnectionStringSPED
      cmd.Connection = DB
      TabelaBasesSPED = vTabelaBasesSPED
      ' Brackets are added so the name can be used directly in three-part SQL names and compared
      ' with the target names in the loop.
      BaseSPEDComandando = "[" & vBaseSPEDComandando & "]"
   End Sub

    ''' <summary>
    ''' Returns True on success. Failures are rethrown as a new exception that carries the last SQL
    ''' text, so this method does not return False to its caller.
    ''' </summary>
    Public Function SincRFDFeriados(ByVal ArquivoLogOperacao As String) As Boolean
        Dim RFDFeriadosOk As String
        Dim SincRFDFeriadosOk As Boolean = False

        cmd.Connection = DB
        cmd.CommandTimeout = 0
        Try
            DB.ConnectionString = ConnectionStringSPED
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            ' The source is always the commanding database's RFDFeriados, read once into
            ' #Feriados, so every target gets the same snapshot.
            RFDFeriadosOk = BaseSPEDComandando & ".dbo.RFDFeriados"

            Funcoes.GravaLogOperacao("", "", "Captando dados para o Database " & BaseSPEDComandando & " a Tabela RFDFeriados.", ArquivoLogOperacao)

            SQL = "Create table #Feriados ("
            SQL += " Data date,"
            SQL += " Tipo char(1),"
            SQL += " CodigoCidade char(7),"
            SQL += " UF Char(2),"
            SQL += " Descricao varchar(100),"
            ' NomeDatabaseSPED is not in the insert list below, so it stays null in every staged
            ' row.
            SQL += " NomeDatabaseSPED varchar(25) )"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            Volumetria.PegaRowCount(cmd, 1)

            SQL = "insert #Feriados ("
            SQL += "Data,"
            SQL += "Tipo,"
            SQL += "CodigoCidade,"
            SQL += "UF,"
            SQL += "Descricao)"
            SQL += " select o.Data,"
            SQL += "o.Tipo,"
            SQL += "o.CodigoCidade,"
            SQL += "o.UF,"
            SQL += "o.Descricao"
            SQL += " FROM " & RFDFeriadosOk & " o (NOLOCK)"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            Volumetria.PegaRowCount(cmd, 1)

            '///Atualizando no Database Destino os dados da nova tarefa recem
            '//inserida no Database Origem.
            Funcoes.GravaLogOperacao("", "", "Executando comando 'DELETE/INSERT RFDFeriados' nos Databases Destinos.", ArquivoLogOperacao)
            ' Each listed database is handled in turn on the same open connection. An exception in
            ' one target stops the loop, and later targets are left as they were.
            For i As Integer = 0 To TabelaBasesSPED.Rows.Count - 1
                ' The table's names already carry brackets, like BaseSPEDComandando, so the
                ' master database itself is skipped and never cleared.
                If TabelaBasesSPED.Rows(i)("NomeDatabaseSPED").ToString.Trim() <> BaseSPEDComandando Then
                RFDFeriadosOk = TabelaBasesSPED.Rows(i)("NomeDatabaseSPED").ToString.Trim() & ".dbo.RFDFeriados"

                ' Clears the whole target table. The insert below is what refills it.
                SQL = "DELETE FROM " & RFDFeriadosOk
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
                    Volumetria.PegaRowCount(cmd, 1)

                    SQL = "insert " & RFDFeriadosOk & "("
                    SQL += "Data,"
                    SQL += "Tipo,"
                    SQL += "CodigoCidade,"
                    SQL += "UF,"
                    SQL += "Descricao)"
                    SQL += " select o.Data,"
                    SQL += "o.Tipo,"
                    SQL += "o.CodigoCidade,"
                    SQL += "o.UF,"
                    SQL += "o.Descricao"
                    ' Rows are filtered against the target's own RFDCaixaEntrada. Tipo F always
                    ' matches, E matches by UF, M matches by CodigoCidade. If that table is empty,
                    ' nothing is copied, not even Tipo F. Each holiday is copied at most once.
                    SQL += " from #Feriados o "
                    SQL += " where not exists ( select 1 from " & RFDFeriadosOk & " d (nolock)"
                    SQL += " where d.Data = o.Data"
                    SQL += " and d.Tipo = o.Tipo )"
                    ' The target's name is placed unquoted into the SQL, so it must already be a
                    ' valid database reference for this connection.
                    SQL += " and exists ( select 1 from " & TabelaBasesSPED.Rows(i)("NomeDatabaseSPED").ToString.Trim() & ".dbo.RFDCaixaEntrada c "
                    SQL += " where (o.Tipo = 'F') or (o.Tipo = 'E' and o.UF = c.UF) or (o.Tipo = 'M' and o.CodigoCidade = c.CodigoCidade))"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                    Volumetria.PegaRowCount(cmd, 1)

                End If
            Next

            SincRFDFeriadosOk = True

        Catch ex As Exception
            ' The rollback runs only when objTran is set. None of the statements above are given a
            ' transaction, so the delete and insert already done for each target stay in place.
            If Not objTran Is Nothing Then
                objTran.Rollback()
            End If
            ' The new exception keeps the database message and the failing SQL text, but the inner
            ' exception is not attached.
            Throw New Exception("Mensagem do Banco de Dados: " & ex.Message & " - Comando SQL Submetido: " & SQL)
        Finally
            ' Closing the connection ends the session that owns #Feriados, so the next call can
            ' create it again under the same name.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
         End Try
        Return SincRFDFeriadosOk

    End Function
End Class
