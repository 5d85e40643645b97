' Maintains rows of TORROREXIntervencaoCFOPTipoItemSaida, each keyed by a CFOP and TipoItem pair,
' in the database reached through the SPED connection string, and copies or removes the same pair
' in other databases named by centralizer. Callers set the public CFOP and TipoItem fields before
' IncluirRegistro, ExcluirRegistro or ReplicarRegistros, while SelectRegistro and PopularGrid take
' their filter as arguments. Most methods share one connection and command held in fields, opening
' the connection only when it is closed and closing it again before returning. Database methods
' show errors in message boxes instead of throwing, so callers see failure only there and, where
' present, through the Boolean results.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports TORROREXFuncoes

Public Class IntervencaoCFOPTipoItemSaida

    Private Funcoes As New TORROREXMonitorFuncoes
    ''' <summary>
    ''' Shared by most methods; each opens it only when closed and closes it before leaving, so a
    ''' call normally starts and ends with it closed.
    ''' </summary>
    Private DB As New OleDbConnection
    ''' <summary>
    ''' Reused command bound to DB in the constructor; every query overwrites its CommandText, so
    ''' calls on one instance must not overlap.
    ''' </summary>
    Private cmd As New OleDbCommand
    Private objTran As OleDbTransaction

    Private DataSet As New DataSet
    Private dtAdapter As New OleDbDataAdapter
    Private RS As OleDbDataReader
    Private SQL As String
    Private ConnectionStringSPED As String = ""
    ''' <summary>
    ''' Identificacao of the TORROREXCaixaEntrada row read by VerificarIntervencaoCFOPTipoItemSaida.
    ''' </summary>
    Private CaixaEntrada As String = ""

    ''' <summary>
    ''' Key of the row acted on by IncluirRegistro, ExcluirRegistro and ReplicarRegistros; those
    ''' methods take no arguments, so both fields must be set before calling them.
    ''' </summary>
    Public CFOP As String = ""
    Public TipoItem As String = ""

    ''' <summary>
    ''' Only stores the connection strings and binds the command; no connection is opened until a
    ''' method runs.
    ''' </summary>
    Public Sub New(ByVal _ConnectionStringSPED As String, _CaixaEntrada As String)
        ConnectionStringSPED = _ConnectionStringSPED
        CaixaEntrada = _CaixaEntrada
        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB
    End Sub

    ''' <summary>
    ''' Returns True when at least one row matches the given pair. The parameters shadow the public
    ''' fields, so those fields are neither read nor changed here.
    ''' </summary>
    Public Function SelectRegistro(ByVal CFOP As String, ByVal TipoItem As String) As Boolean
        Dim RetVal As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            SQL = "SELECT * FROM TORROREXIntervencaoCFOPTipoItemSaida (nolock)"
            SQL += " Where CFOP =" & Funcoes.aspas(CFOP)
            SQL += " and  TipoItem =" & Funcoes.aspas(TipoItem)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader

            If RS.Read Then
                RetVal = True
            Else
                RetVal = False
            End If
            Exit Try
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Try
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        ' RetVal stays False unless a row was read, so any error also reports that the pair does
        ' not exist.
        Return RetVal

    End Function

    Public Function IncluirRegistro() As Boolean
        Dim RetVal As Boolean = False

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            'VERIFICANDO SE EXISTE O REGISTRO INCLUIDO
            '--------------------------------------------------------------------------------
            Dim SQLVerifica As String = "SELECT COUNT(*) FROM TORROREXIntervencaoCFOPTipoItemSaida WHERE CFOP = " & Funcoes.aspas(CFOP) & " AND TipoItem = " & Funcoes.aspas(TipoItem)
            cmd.CommandText = SQLVerifica
            ' ExecuteScalar returns the first column of the first row, which here is the count of
            ' rows holding the current pair.
            Dim CountCFOP As Integer = Convert.ToInt32(cmd.ExecuteScalar())


            ' Any count above zero means the pair already exists, so a notice is shown and False
            ' is returned without inserting.
            If CountCFOP > 0 Then
                MsgBox("Regra já existente! Impossível salvar.", MsgBoxStyle.Information, "MENSAGEM")
                Exit Try
            End If
            'INSERE NA TABELA**********************************************************
            SQL = "INSERT INTO TORROREXIntervencaoCFOPTipoItemSaida("
            SQL += "CFOP,"
            SQL += "TipoItem"
            SQL += ") VALUES ("
            SQL += Funcoes.aspas(CFOP) & ","
            SQL += Funcoes.aspas(TipoItem)
            SQL += ")"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            RetVal = True
            Exit Try
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Try
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

        Return RetVal

    End Function

    ''' <summary>
    ''' Applies the current CFOP and TipoItem to every centralizer database in the list. operacao is
    ''' compared exactly, so only lowercase "inserir" or "excluir" act; any other value runs nothing
    ''' and still returns True. Each helper catches and shows its own errors, so a failure in one
    ''' database does not stop the loop and does not change the result.
    ''' </summary>
    Public Function ReplicarRegistros(ByVal centralizadoresSelecionadas As List(Of String), ByVal operacao As String) As Boolean
        Dim RetVal As Boolean = True
        Try
            'Executa a função em lote a partir de uma lista informada
            '-------------------------------------------------------------------------------------
            For Each centralizador As String In centralizadoresSelecionadas
                If operacao = "inserir" Then
                    InserirCfopItemSaida(centralizador)
                ElseIf operacao = "excluir" Then
                    ExcluirCfopItemSaida(centralizador)
                End If
            Next

            Exit Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            RetVal = False
            Exit Try
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

        Return RetVal

    End Function

    Private Sub ExcluirCfopItemSaida(ByVal centralizador As String)
        Dim cmd As OleDbCommand
        Dim SQL As String
        Try
            'Efetua exclusão de registro da BASE DO CLIENTE
            '-----------------------------------------------------------------------------------------
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            ' The centralizer becomes the database part of a three-part name; doubling each
            ' closing bracket keeps the whole name inside the brackets, so "a]b" becomes [a]]b].
            ' Only rows with the current pair in that database are removed.
            SQL = "DELETE FROM [" & centralizador.Replace("]", "]]") & "].dbo.TORROREXIntervencaoCFOPTipoItemSaida WHERE CFOP = " & Funcoes.aspas(CFOP) & " AND TipoItem = " & Funcoes.aspas(TipoItem) & ""
            ' A new local command is used, leaving the shared cmd and its CommandText untouched.
            cmd = New OleDbCommand(SQL, DB)
            cmd.ExecuteNonQuery()
            Exit Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Try
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    Private Sub InserirCfopItemSaida(ByVal centralizador As String)
        Dim cmd As OleDbCommand
        Dim SQL As String
        Try
            'Efetua inclusão de registro na BASE DO CLIENTE
            '-----------------------------------------------------------------------------------------
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            ' No existence check is made here, unlike IncluirRegistro; the bracket doubling works
            ' as in ExcluirCfopItemSaida.
            SQL = "INSERT INTO [" & centralizador.Replace("]", "]]") & "].dbo.TORROREXIntervencaoCFOPTipoItemSaida (CFOP, TipoItem) VALUES (" & Funcoes.aspas(CFOP) & ", " & Funcoes.aspas(TipoItem) & ")"
            cmd = New OleDbCommand(SQL, DB)
            cmd.ExecuteNonQuery()
            Exit Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Try
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    Public Function ExcluirRegistro() As Boolean
        Dim RetVal As Boolean = False

        Try
            'Efetua exclusão de registro
            '-----------------------------------------------------------------------------------------
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            ' DELETE without FROM is accepted by SQL Server. RetVal becomes True once the command
            ' runs, even when no row matched.
            SQL = "DELETE TORROREXIntervencaoCFOPTipoItemSaida"
            SQL += " WHERE CFOP = " & Funcoes.aspas(CFOP)
            SQL += " AND TipoItem = " & Funcoes.aspas(TipoItem)

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            RetVal = True
            Exit Try
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Try
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

        Return RetVal
    End Function

    Public Function VerificarIntervencaoCFOPTipoItemSaida() As Boolean

        Try
            'Se a coluna estiver nula, assume o retorno "N"
            Dim RetVal As Boolean
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            ' The CASE turns a NULL column into 'N', so only a stored value of S, in either case,
            ' yields True.
            SQL = "SELECT CASE WHEN IntervencaoCFOPTipoItemSaida IS NULL THEN 'N' ELSE IntervencaoCFOPTipoItemSaida END AS IntervencaoCFOPTipoItemSaida FROM TORROREXCaixaEntrada"
            SQL += " WHERE Identificacao = " & Funcoes.aspas(CaixaEntrada)
            cmd.CommandText = SQL
            ' If no TORROREXCaixaEntrada row matches, ExecuteScalar returns Nothing, ToString
            ' throws, and the Catch shows the error and returns False.
            Dim retorno As Object = cmd.ExecuteScalar()
            If retorno.ToString().ToUpper() = "S" Then
                RetVal = True
            Else
                RetVal = False
            End If
            Return RetVal
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Return False
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Rebinds the grid to the shared DataSet. Columns are cleared first so the grid regenerates
    ''' them from the query's three columns.
    ''' </summary>
    Public Sub PopularGrid(ByRef dgv As DataGridView, ByVal CFOP As String)

        Try
            dgv.Columns.Clear()

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            SQL = "SELECT c.CFOP, r.descricao, c.TipoItem from TORROREXIntervencaoCFOPTipoItemSaida c  (nolock)"
            ' Dots are stripped from the stored CFOP before matching rfdcfop, so "5.102" joins to
            ' "5102"; the left join keeps rows with no description.
            SQL += " left join rfdcfop r on   replace(c.CFOP,'.','') = r.CFOP"
            If CFOP.Trim.Length > 0 Then
                If CFOP.ToString.Trim <> "<todos>" Then
                    SQL += " Where c.CFOP  =" & Funcoes.aspas(CFOP)
                End If
            End If
            SQL += " order by CFOP "
            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            ' Clearing removes rows from earlier fills, so repeated calls do not append to the
            ' same named table.
            DataSet.Clear()
            dtAdapter.Fill(DataSet, "Tabela")
            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"
            Exit Try
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Try
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Builds a grid of active inbox rows read through ConnectionStringMYGASGER and adds, for each,
    ''' the flag stored in that row's centralizer database. Local DB and cmd shadow the fields, so
    ''' the shared connection is not touched; the per-row lookups use ConnectionStringSPED.
    ''' </summary>
    Public Sub PopularGridCentralizador(ByRef dgv As DataGridView, ByVal ConnectionStringMYGASGER As String)
        Dim DB As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim dta As New OleDbDataAdapter
        Dim ds As New DataSet

        Try
            dgv.Columns.Clear()

            DB.ConnectionString = ConnectionStringMYGASGER
            cmd.Connection = DB
            dta.SelectCommand = cmd
            DB.Open()

            ' Seleciona todas as caixas ativas do grupo econômico
            Dim SQL As String = "SELECT ce.Centralizador, ce.Identificacao, ce.Nome AS 'Caixa de Entrada' "
            SQL += "FROM TORROREXCaixaEntrada ce WITH(NOLOCK) "
            ' Group and status are fixed in the query, so only rows with status 'A' of one
            ' economic group are listed.
            SQL += "WHERE ce.GrupoEconomico = 'Dormenia' "
            SQL += "AND ce.Status = 'A' "
            SQL += "ORDER BY ce.Centralizador, ce.Nome"
            cmd.CommandText = SQL

            ' Preenche o DataSet com as caixas de entrada
            dta.Fill(ds, "Tabela")

            ' Cria uma nova coluna para a intervenção de CFOP e tipo de item de saída
            Dim colunaIntervencaoCFOPTipoItemSaida As New DataColumn("IntervencaoCFOPTipoItemSaida", GetType(String))
            ' The column is added after Fill so it appears beside the queried columns; it starts
            ' empty and is filled row by row below.
            ds.Tables("Tabela").Columns.Add(colunaIntervencaoCFOPTipoItemSaida)

            For Each row As DataRow In ds.Tables("Tabela").Rows
                Dim nomeCentralizador As String = row("Centralizador").ToString()
                Dim identificacao As String = row("Identificacao").ToString() ' Identificador da caixa de entrada

                ' Abre a conexão com o banco de dados do cliente
                Using DB2 As New OleDbConnection(ConnectionStringSPED)
                    DB2.Open()

                    ' Consulta o valor da coluna IntervencaoCFOPTipoItemSaida para cada caixa
                    SQL = "SELECT IntervencaoCFOPTipoItemSaida FROM [" & nomeCentralizador.Replace("]", "]]") & "].dbo.TORROREXCaixaEntrada WHERE Identificacao = ?"
                    Using cmdCentralizador As New OleDbCommand(SQL, DB2)
                        ' OLE DB binds parameters by position, so the name ? only stands for the
                        ' single marker in the query.
                        cmdCentralizador.Parameters.AddWithValue("?", identificacao)
                        ' Executa a consulta e armazena o valor
                        Dim resultado As Object = cmdCentralizador.ExecuteScalar()
                        ' No matching row gives Nothing, stored as an empty string; a NULL column
                        ' gives DBNull, whose ToString is also empty.
                        row("IntervencaoCFOPTipoItemSaida") = If(resultado IsNot Nothing, resultado.ToString(), "")
                    End Using
                End Using
            Next


            ' Anexa o resultado à grid
            dgv.DataSource = ds
            dgv.DataMember = "Tabela"

        Catch ex As OleDbException
            MsgBox("Erro no Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    Public Sub PopulaComboCFO(ByRef ComboBox As ComboBox)

        Try
            ' Iniciar - captura de erro
            ComboBox.Items.Clear()
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "select distinct c.CFOP, r.descricao  from TORROREXIntervencaoCFOPTipoItemSaida c  (nolock)"
            SQL += " left join rfdcfop r on   replace(c.CFOP,'.','') = r.CFOP"
            SQL += " order by c.CFOP"

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ' Added before the rows so it is always the first item, the value PopularGrid treats
            ' as no filter.
            ComboBox.Items.Add("<todos>")
            While RS.Read
                ComboBox.Items.Add((RS("CFOP").ToString.Trim + "-" + RS("descricao").ToString.Trim))
            End While
            RS.Close()
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try


    End Sub


    Public Sub PopulaComboCST(ByRef ComboBox As ComboBox)

        Try
            ' Iniciar - captura de erro
            ComboBox.Items.Clear()
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = " Select distinct TipoItem  from TORROREXIntervencaoCFOPTipoItemSaida c  (nolock)"

            SQL += " order by c.TipoItem"

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader

            While RS.Read
                ComboBox.Items.Add(RS("TipoItem").ToString.Trim)

            End While
            RS.Close()
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

    End Sub
End Class
