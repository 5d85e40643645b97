Public Class DORMENIA_SincInventario

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Dim DB As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    Dim objTran As OleDb.OleDbTransaction
    Dim RS As OleDb.OleDbDataReader
    Dim DBExterno As New OleDb.OleDbConnection
    Dim cmdExterno As New OleDb.OleDbCommand
    Dim AdapterExterno As OleDb.OleDbDataAdapter
    Dim TabelaBasesSPED As DataTable
    Dim SQL As String = ""
    Dim BaseSPEDComandando As String = ""
    Dim CaixaEntradaBaseRelacionaProduto As String = ""
    Dim ConnectionStringSPED As String = ""
    Dim ConnectionStringExterna As String = ""
    Dim ConnectionStringMYGASGER As String = ""

    Public DataHoraUltimaConsulta As String = ""

    Public strMailTo As String = ""

    Public Sub New(ByVal vConnectionStringExterna As String, ByVal vConnectionStringSPED As String, ByVal vConnectionStringMYGASGER As String, ByVal vTabelaBasesSPED As DataTable, ByVal vBaseSPEDComandando As String, ByVal vCaixaEntradaBaseRelacionaProduto As String)


        ConnectionStringSPED = vConnectionStringSPED

        ConnectionStringExterna = vConnectionStringExterna

        ConnectionStringMYGASGER = vConnectionStringMYGASGER

        DB.ConnectionString = ConnectionStringSPED

        cmd.Connection = DB

        TabelaBasesSPED = vTabelaBasesSPED

        ' The brackets are kept in the stored name: it is compared with NomeDatabaseSPED as is, so
        ' table entries must carry the same brackets to match, and it is used directly as the
        ' database part of three-part names in the child inserts.
        BaseSPEDComandando = "[" & vBaseSPEDComandando & "]"

        CaixaEntradaBaseRelacionaProduto = vCaixaEntradaBaseRelacionaProduto

    End Sub

    Public Function SpedSincFamilia(ByVal ArquivoLogOperacao As String, ByVal Caducado As Boolean) As Boolean

        Dim LogOperacaoDetalhe As String
        Dim Foco As String
        Dim Ds As DataSet
        Dim Execucao As Integer, Execucao2 As Integer
        Dim dt As Date

        SpedSincFamilia = False

        LogOperacaoDetalhe = Format(Now(), "yyyyMMdd") & "_LogOperacaoMelraVio_Detalhe_DORMENIA_SincInventario.txt"

        ' Sets the result to True before any work, so when Caducado is True the function returns
        ' True even if the Try block fails and the Catch runs.
        If Caducado = True Then
            SpedSincFamilia = True
        End If

        cmd.Connection = DB
        ' A timeout of 0 means commands wait with no limit, so a blocked insert holds the run
        ' indefinitely instead of failing.
        cmd.CommandTimeout = 0

        cmdExterno.Connection = DBExterno
        cmdExterno.CommandTimeout = 0

        Ds = New DataSet

        Try

            Funcoes.GravaLogOperacao("", "", "INICIANDO BUSCA DOS PRODUTOS NA VIEW (NAGV_LISTAGEMCATEGORIA)", LogOperacaoDetalhe)

            AdapterExterno = New OleDb.OleDbDataAdapter

            DBExterno.ConnectionString = ConnectionStringExterna

            If DBExterno.State = ConnectionState.Closed Then
                DBExterno.Open()
            End If

            SQL = "SELECT *"
            SQL += " FROM consinco.NAGV_LISTAGEMCATEGORIA "
            ' Ordering by level means every department row runs before any sector row, and so on
            ' down to families.
            SQL += " ORDER BY NIVELHIERARQUIA"

            Funcoes.GravaLogOperacao("", "", "Gravando Log da Execução de Busca na View " & SQL, LogOperacaoDetalhe)

            cmdExterno.CommandText = SQL

            AdapterExterno.SelectCommand = cmdExterno

            AdapterExterno.Fill(Ds, "Categorias")

            Volumetria.PegaRowCount(cmdExterno, 2)

            Funcoes.GravaLogOperacao("", "", "NAGV_LISTAGEMCATEGORIA Retornados da Pesquisa: " & Ds.Tables("Categorias").Rows.Count, LogOperacaoDetalhe)

            If DBExterno.State = ConnectionState.Open Then
                DBExterno.Close()
            End If

            dt = Now()

            ' An empty view skips both the master step and the propagation to the other stores, so
            ' those stores are not brought up to date with the master on this run.
            If Ds.Tables("Categorias").Rows.Count = 0 Then
                Funcoes.GravaLogOperacao("", "", "Não existem registros para serem sincronizados desde a última sincronização efetuada!", LogOperacaoDetalhe)
            Else

                Funcoes.GravaLogOperacao("", "", "INICIANDO PROCESSAMENTO DA NAGV_LISTAGEMCATEGORIA NA LOJA MAE: " & BaseSPEDComandando, LogOperacaoDetalhe)

                ' Only rows whose name equals the master name are processed here. If no row
                ' matches, nothing is inserted into the master, yet the child loop below still
                ' copies from it.
                For Execucao = 0 To TabelaBasesSPED.Rows.Count - 1

                    If TabelaBasesSPED.Rows(Execucao)("NomeDatabaseSPED").ToString.Trim = BaseSPEDComandando Then

                        ' The connection string is rebuilt from each table row, overwriting the
                        ' value given to the constructor. Initial Catalog takes the bare name, so
                        ' the brackets are stripped here.
                        ConnectionStringSPED = "Provider=SQLOLEDB.1;Data Source=" & TabelaBasesSPED.Rows(Execucao)("IPServidorSPED").ToString.Trim & ";Initial Catalog=" & TabelaBasesSPED.Rows(Execucao)("NomeDatabaseSPED").ToString.Trim.Replace("[", "").Replace("]", "") & ";User ID=taldato;password=" & TORROREXFuncoes.Diversos.taldatoSenha & ";LANGUAGE=us_english;Use Procedure for Prepare=1;Connection Lifetime=0;Max Pool Size=100;Pooling=True"

                        DB.ConnectionString = ConnectionStringSPED

                        cmd.Connection = DB

                        If DB.State = ConnectionState.Closed Then
                            DB.Open()
                        End If

                        Foco = ""

                        For Execucao2 = 0 To Ds.Tables("Categorias").Rows.Count - 1

                            ' Levels 1 to 5 map to department, sector, group, subgroup and family.
                            ' Any other level is skipped by Continue For without any log entry.
                            Select Case Ds.Tables("Categorias").Rows(Execucao2)("NIVELHIERARQUIA")
                                Case "1"
                                    SQL = " INSERT INTO CadDepartamento (Departamento, Descricao) SELECT "
                                    SQL += "Departamento = " & Funcoes.aspas(Ds.Tables("Categorias").Rows(Execucao2)("SEQCATEGORIA")) & ","
                                    SQL += "Descricao = " & Funcoes.aspas(Ds.Tables("Categorias").Rows(Execucao2)("CATEGORIA").ToString.ToUpper)
                                    ' NOT EXISTS inserts only codes the table lacks, so reruns add
                                    ' nothing twice. An existing code keeps its old description
                                    ' even when the view's CATEGORIA has changed.
                                    SQL += " where not exists (select 1 from CadDepartamento x with (NOLOCK) where x.Departamento = " & Funcoes.aspas(Ds.Tables("Categorias").Rows(Execucao2)("SEQCATEGORIA")) & ")"
                                Case "2"
                                    SQL = " INSERT INTO CadSetor (Setor, Descricao) SELECT "
                                    SQL += "Setor = " & Funcoes.aspas(Ds.Tables("Categorias").Rows(Execucao2)("SEQCATEGORIA")) & ","
                                    SQL += "Descricao = " & Funcoes.aspas(Ds.Tables("Categorias").Rows(Execucao2)("CATEGORIA").ToString.ToUpper)
                                    SQL += " where not exists (select 1 from CadSetor x with (NOLOCK) where x.Setor = " & Funcoes.aspas(Ds.Tables("Categorias").Rows(Execucao2)("SEQCATEGORIA")) & ")"
                                Case "3"
                                    SQL = " INSERT INTO CadGrupo (Grupo, Descricao)  SELECT "
                                    SQL += "Grupo = " & Funcoes.aspas(Ds.Tables("Categorias").Rows(Execucao2)("SEQCATEGORIA")) & ","
                                    SQL += "Descricao = " & Funcoes.aspas(Ds.Tables("Categorias").Rows(Execucao2)("CATEGORIA").ToString.ToUpper)
                                    SQL += " where not exists (select 1 from CadGrupo x with (NOLOCK) where x.Grupo = " & Funcoes.aspas(Ds.Tables("Categorias").Rows(Execucao2)("SEQCATEGORIA")) & ")"
                                Case "4"
                                    SQL = " INSERT INTO CadSubGrupo (SubGrupo, Descricao) SELECT "
                                    SQL += "SubGrupo = " & Funcoes.aspas(Ds.Tables("Categorias").Rows(Execucao2)("SEQCATEGORIA")) & ","
                                    SQL += "Descricao = " & Funcoes.aspas(Ds.Tables("Categorias").Rows(Execucao2)("CATEGORIA").ToString.ToUpper)
                                    SQL += " where not exists (select 1 from CadSubGrupo x with (NOLOCK) where x.SubGrupo = " & Funcoes.aspas(Ds.Tables("Categorias").Rows(Execucao2)("SEQCATEGORIA")) & ")"
                                Case "5"
                                    SQL = " INSERT INTO CadFamilia (Familia, Descricao) SELECT "
                                    SQL += "Familia = " & Funcoes.aspas(Ds.Tables("Categorias").Rows(Execucao2)("SEQCATEGORIA")) & ","
                                    SQL += "Descricao = " & Funcoes.aspas(Ds.Tables("Categorias").Rows(Execucao2)("CATEGORIA").ToString.ToUpper)
                                    SQL += " where not exists (select 1 from CadFamilia x with (NOLOCK) where x.Familia = " & Funcoes.aspas(Ds.Tables("Categorias").Rows(Execucao2)("SEQCATEGORIA")) & ")"
                                Case Else
                                    Continue For
                            End Select

                            cmd.CommandText = SQL

                            cmd.ExecuteNonQuery()

                            Volumetria.PegaRowCount(cmd, 1)

                        Next

                        If DB.State = ConnectionState.Open Then
                            DB.Close()
                        End If

                    End If

                Next

                Funcoes.GravaLogOperacao("", "", "FINAL DA ETAPA DO PROCESSAMENTO DA NAGV_PRODUTOITWORKS NA LOJA MAE: " & BaseSPEDComandando, LogOperacaoDetalhe)

                Funcoes.GravaLogOperacao("", "", "INICIANDO PROCESSAMENTO DA NAGV_LISTAGEMCATEGORIA NAS BASES 'FILHAS'", LogOperacaoDetalhe)

                For Execucao = 0 To TabelaBasesSPED.Rows.Count - 1
                    ' Every store other than the master receives the master's rows, including
                    ' stores listed more than once in the table.
                    If TabelaBasesSPED.Rows(Execucao)("NomeDatabaseSPED").ToString.Trim <> BaseSPEDComandando Then
                        ConnectionStringSPED = "Provider=SQLOLEDB.1;Data Source=" & TabelaBasesSPED.Rows(Execucao)("IPServidorSPED").ToString.Trim & ";Initial Catalog=" & TabelaBasesSPED.Rows(Execucao)("NomeDatabaseSPED").ToString.Trim.Replace("[", "").Replace("]", "") & ";User ID=taldato;password=" & TORROREXFuncoes.Diversos.taldatoSenha & ";LANGUAGE=us_english;Use Procedure for Prepare=1;Connection Lifetime=0;Max Pool Size=100;Pooling=True"

                        DB.ConnectionString = ConnectionStringSPED

                        cmd.Connection = DB

                        If DB.State = ConnectionState.Closed Then
                            DB.Open()
                        End If

                        Funcoes.GravaLogOperacao("", "", "Executando 'INSERT Registros' no Database " & TabelaBasesSPED.Rows(Execucao)("NomeDatabaseSPED").ToString.Trim, LogOperacaoDetalhe)

                        SQL = " INSERT INTO CadDepartamento (Departamento, Descricao)"
                        ' The master is named with a three-part name, so it is resolved by the
                        ' server this store connects to. The master database must be reachable
                        ' from that server under the same login.
                        SQL += " SELECT Departamento, Descricao FROM " & BaseSPEDComandando & ".dbo.CadDepartamento orig with (NOLOCK)"
                        ' Same rule as for the master: only codes missing in this store are
                        ' copied, and descriptions of existing codes stay as they are.
                        SQL += " where not exists (select 1 from CadDepartamento x with (NOLOCK) where x.Departamento = orig.Departamento )"

                        cmd.CommandText = SQL

                        cmd.ExecuteNonQuery()

                        Volumetria.PegaRowCount(cmd, 1)


                        SQL = " INSERT INTO CadSetor (Setor, Descricao) "
                        SQL += " SELECT Setor, Descricao FROM " & BaseSPEDComandando & ".dbo.CadSetor orig with (NOLOCK)"
                        SQL += " where not exists (select 1 from CadSetor x with (NOLOCK) where x.Setor = orig.Setor )"

                        cmd.CommandText = SQL

                        cmd.ExecuteNonQuery()

                        Volumetria.PegaRowCount(cmd, 1)


                        SQL = " INSERT INTO CadGrupo (Grupo, Descricao)"
                        SQL += " SELECT Grupo, Descricao FROM " & BaseSPEDComandando & ".dbo.CadGrupo orig with (NOLOCK)"
                        SQL += " where not exists (select 1 from CadGrupo x with (NOLOCK) where x.Grupo = orig.Grupo )"

                        cmd.CommandText = SQL

                        cmd.ExecuteNonQuery()

                        Volumetria.PegaRowCount(cmd, 1)

                        SQL = " INSERT INTO CadSubGrupo (SubGrupo, Descricao)"
                        SQL += " SELECT SubGrupo, Descricao FROM " & BaseSPEDComandando & ".dbo.CadSubGrupo orig with (NOLOCK)"
                        SQL += " where not exists (select 1 from CadSubGrupo x with (NOLOCK) where x.SubGrupo = orig.SubGrupo )"

                        cmd.CommandText = SQL

                        cmd.ExecuteNonQuery()

                        Volumetria.PegaRowCount(cmd, 1)

                        SQL = " INSERT INTO CadFamilia (Familia, Descricao) "
                        SQL += " SELECT Familia, Descricao FROM " & BaseSPEDComandando & ".dbo.CadFamilia orig with (NOLOCK)"
                        SQL += " where not exists (select 1 from CadFamilia x with (NOLOCK) where x.Familia = orig.Familia )"

                        cmd.CommandText = SQL

                        cmd.ExecuteNonQuery()

                        Volumetria.PegaRowCount(cmd, 1)

                        If DB.State = ConnectionState.Open Then
                            DB.Close()
                        End If
                    End If
                Next

                Funcoes.GravaLogOperacao("", "", "FINAL DA ETAPA DO PROCESSAMENTO DA NAGV_PRODUTOITWORKS NAS BASES 'FILHAS'", LogOperacaoDetalhe)
            End If

            Funcoes.GravaLogOperacao("", "", "========= Fim do Processamento do Inventario ============", LogOperacaoDetalhe)

            SpedSincFamilia = True

        Catch ex As Exception

            ' SQL still holds the last statement built, so the log shows the statement that
            ' failed. Stores processed before the failure keep their inserts, because no
            ' transaction is used.
            Funcoes.GravaLogOperacao("", CaixaEntradaBaseRelacionaProduto, "Erro Banco de Dados: " & ex.Message & "  -  SQL: " & SQL, LogOperacaoDetalhe)
            Funcoes.GravaLogOperacao("", "", "Erro na SincInventario - Verifique no LOG de Detalhe nesta Hora/Minuto: " & ex.Message, ArquivoLogOperacao)

        Finally

            ' DB and DBExterno are shared fields reused on every run, so they are closed here even
            ' after a failure. This leaves them closed for the next call.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

            If DBExterno.State = ConnectionState.Open Then
                DBExterno.Close()
            End If

        End Try

    End Function

End Class
