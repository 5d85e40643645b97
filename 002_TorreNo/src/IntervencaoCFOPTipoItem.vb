''' <summary>
''' Rules of the table TORROREXIntervencaoCFOPTipoItem (CFOP, TipoItem, UsoNFEntrada) of one inbox's
''' SPED database, edited by the form TORROREXIntervencaoCFOPTipoItem.
''' IncluirRegistro and ExcluirRegistro act on CFOP, TipoItem and UsoItem; when CFOPAnterior is set,
''' IncluirRegistro replaces the row CFOPAnterior/TipoItemAnterior/UsoItemAnterior by the new one.
''' </summary>
Public Class IntervencaoCFOPTipoItem

    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Private DB As New OleDb.OleDbConnection
    Private cmd As New OleDb.OleDbCommand
    Private DataSet As New System.Data.DataSet
    Private dtAdapter As New OleDb.OleDbDataAdapter
    Private RS As OleDb.OleDbDataReader
    Private SQL As String
    Private ConnectionStringSPED As String = ""
    Private CaixaEntrada As String = ""

    Public CFOP As String = ""
    Public TipoItem As String = ""
    Public UsoItem As String = ""
    Public CFOPAnterior As String = ""
    Public TipoItemAnterior As String = ""
    Public UsoItemAnterior As String = ""

    Public Sub New(ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)
        ConnectionStringSPED = _ConnectionStringSPED
        CaixaEntrada = _CaixaEntrada
        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB
    End Sub

    Public Function SelectRegistro(ByVal CFOP As String, ByVal TipoItem As String, ByVal UsoItem As String) As Boolean
        Dim RetVal As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT COUNT(*) FROM TORROREXIntervencaoCFOPTipoItem (nolock) WHERE CFOP = ? AND TipoItem = ? AND UsoNFEntrada = ?"
            cmd.Parameters.AddWithValue("@CFOP", CFOP)
            cmd.Parameters.AddWithValue("@TipoItem", TipoItem)
            cmd.Parameters.AddWithValue("@UsoNFEntrada", UsoItem)
            RetVal = Convert.ToInt32(cmd.ExecuteScalar()) > 0
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        Return RetVal
    End Function

    Public Function IncluirRegistro() As Boolean
        Dim RetVal As Boolean = False
        Dim objTran As OleDb.OleDbTransaction = Nothing
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            objTran = DB.BeginTransaction
            cmd.Transaction = objTran
            If CFOPAnterior.Trim.Length > 0 Then
                ExcluirLinha(CFOPAnterior, TipoItemAnterior, UsoItemAnterior)
            End If
            cmd.Parameters.Clear()
            cmd.CommandText = "INSERT INTO TORROREXIntervencaoCFOPTipoItem (CFOP, TipoItem, UsoNFEntrada) VALUES (?, ?, ?)"
            cmd.Parameters.AddWithValue("@CFOP", CFOP)
            cmd.Parameters.AddWithValue("@TipoItem", TipoItem)
            cmd.Parameters.AddWithValue("@UsoNFEntrada", UsoItem)
            cmd.ExecuteNonQuery()
            objTran.Commit()
            RetVal = True
        Catch ex As OleDb.OleDbException
            If objTran IsNot Nothing Then objTran.Rollback()
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            If objTran IsNot Nothing Then objTran.Rollback()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            cmd.Parameters.Clear()
            cmd.Transaction = Nothing
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        Return RetVal
    End Function

    Public Function ExcluirRegistro() As Boolean
        Dim RetVal As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            ExcluirLinha(CFOP, TipoItem, UsoItem)
            RetVal = True
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        Return RetVal
    End Function

    Private Sub ExcluirLinha(ByVal CFOP As String, ByVal TipoItem As String, ByVal UsoItem As String)
        cmd.Parameters.Clear()
        cmd.CommandText = "DELETE FROM TORROREXIntervencaoCFOPTipoItem WHERE CFOP = ? AND TipoItem = ? AND UsoNFEntrada = ?"
        cmd.Parameters.AddWithValue("@CFOP", CFOP)
        cmd.Parameters.AddWithValue("@TipoItem", TipoItem)
        cmd.Parameters.AddWithValue("@UsoNFEntrada", UsoItem)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Lists the rules with their CFOP description; "&lt;todos&gt;" or an empty CFOP lists every rule.
    ''' The grid columns are CFOP, descricao, TipoItem and UsoItem.
    ''' </summary>
    Public Sub PopularGrid(ByRef dgv As DataGridView, ByVal CFOP As String)
        Try
            dgv.Columns.Clear()
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            cmd.Parameters.Clear()
            SQL = "SELECT c.CFOP, r.descricao, c.TipoItem, c.UsoNFEntrada AS UsoItem FROM TORROREXIntervencaoCFOPTipoItem c (nolock)"
            SQL += " LEFT JOIN rfdcfop r ON replace(c.CFOP,'.','') = r.CFOP"
            If CFOP.Trim.Length > 0 AndAlso CFOP.Trim <> "<todos>" Then
                SQL += " WHERE c.CFOP = ?"
                cmd.Parameters.AddWithValue("@CFOP", CFOP)
            End If
            SQL += " ORDER BY c.CFOP"
            cmd.CommandText = SQL
            If DataSet.Tables.Contains("Tabela") Then DataSet.Tables("Tabela").Clear()
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(DataSet, "Tabela")
            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Fills the combo with "&lt;todos&gt;" and then one "CFOP-description" item for each CFOP
    ''' that has a rule.
    ''' </summary>
    Public Sub PopulaComboCFO(ByRef ComboBox As ComboBox)
        Try
            ComboBox.Items.Clear()
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            SQL = "SELECT DISTINCT c.CFOP, r.descricao FROM TORROREXIntervencaoCFOPTipoItem c (nolock)"
            SQL += " LEFT JOIN rfdcfop r ON replace(c.CFOP,'.','') = r.CFOP"
            SQL += " ORDER BY c.CFOP"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ComboBox.Items.Add("<todos>")
            While RS.Read
                ComboBox.Items.Add(RS("CFOP").ToString.Trim & "-" & RS("descricao").ToString.Trim)
            End While
            RS.Close()
        Catch ex As OleDb.OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

End Class
