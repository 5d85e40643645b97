' Reads and changes tax-refund records in a central database through OLE DB, and prepares a grid
' to show document items. Each database method points the shared DB connection and cmd command at
' ConnectionStringCENTRALIZADOR, builds SQL with positional placeholders, runs it, then clears the
' parameters and closes the connection in Finally. Errors are shown to the user in a message box
' instead of being raised, and the method returns False.
Imports System.Data.OleDb


Partial Public Class LIXORessarcimento

    ''' <summary>
    ''' Deletes the Buffer_RessarcNF rows whose inbox matches CaixaEntrada and whose document key
    ''' matches this object's IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER and NUM_DOC
    ''' fields. It returns True once the statement runs, even if no row was deleted.
    ''' </summary>
    Public Function ExcluiRegistro(ByVal CaixaEntrada As String) As Boolean
        ExcluiRegistro = False
        Try
            DB.ConnectionString = ConnectionStringCENTRALIZADOR
            cmd.Connection = DB
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "Delete From Buffer_RessarcNF"

            SQL += " where CaixaEntrada = ?"
            SQL += " and IND_OPER = ?"
            SQL += " and IND_EMIT = ?"
            SQL += " and COD_PART = ?"
            SQL += " and COD_MOD = ?"
            SQL += " and COD_SIT = ?"
            SQL += " and SER = ?"
            SQL += " and NUM_DOC = ?"


            cmd.CommandText = SQL
            ' OLE DB binds parameters by position, not by name, so the AddWithValue calls must
            ' follow the order of the ? marks. A Nothing value is sent as an empty string, so it
            ' matches only empty-string columns, never NULL ones.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, String.Empty))
            cmd.Parameters.AddWithValue("@IND_OPER", If(IND_OPER, String.Empty))
            cmd.Parameters.AddWithValue("@IND_EMIT", If(IND_EMIT, String.Empty))
            cmd.Parameters.AddWithValue("@COD_PART", If(COD_PART, String.Empty))
            cmd.Parameters.AddWithValue("@COD_MOD", If(COD_MOD, String.Empty))
            cmd.Parameters.AddWithValue("@COD_SIT", If(COD_SIT, String.Empty))
            cmd.Parameters.AddWithValue("@SER", If(SER, String.Empty))
            cmd.Parameters.AddWithValue("@NUM_DOC", If(NUM_DOC, String.Empty))
            cmd.ExecuteNonQuery()
            ExcluiRegistro = True

        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Finally
            If cmd IsNot Nothing Then cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function


    ''' <summary>
    ''' Rebuilds the item grid with seven columns. DataPropertyName ties each column to the field of
    ''' the same name in a table bound later.
    ''' </summary>
    Public Sub CriaColunasDataGridItens(ByRef DataGridItens As DataGridView)
        ' The data source is removed first because a grid that is still bound does not allow
        ' Rows.Clear.
        DataGridItens.DataSource = Nothing
        DataGridItens.Rows.Clear()
        DataGridItens.Columns.Clear()
        DataGridItens.Columns.Add("C170_NUM_ITEM", "Sequencial")
        DataGridItens.Columns("C170_NUM_ITEM").DataPropertyName = "C170_NUM_ITEM"
        DataGridItens.Columns.Add("C170_COD_ITEM", "Produto")
        DataGridItens.Columns("C170_COD_ITEM").DataPropertyName = "C170_COD_ITEM"
        DataGridItens.Columns.Add("C170_CFOP", "C170_CFOP")
        DataGridItens.Columns("C170_CFOP").DataPropertyName = "C170_CFOP"
        DataGridItens.Columns.Add("C170_QTD", "C170_QTD")
        DataGridItens.Columns("C170_QTD").DataPropertyName = "C170_QTD"

        DataGridItens.Columns.Add("C170_VL_ITEM", "C170_VL_ITEM")
        DataGridItens.Columns("C170_VL_ITEM").DataPropertyName = "C170_VL_ITEM"

        DataGridItens.Columns.Add("C170_VL_ICMS", "C170_VL_ICMS")
        DataGridItens.Columns("C170_VL_ICMS").DataPropertyName = "C170_VL_ICMS"

        DataGridItens.Columns.Add("C170_VL_ICMS_ST", "C170_VL_ICMS_ST")
        DataGridItens.Columns("C170_VL_ICMS_ST").DataPropertyName = "C170_VL_ICMS_ST"

    End Sub

    ''' <summary>
    ''' Runs a stored procedure with the document type, inbox, year and month, and fills DataSet
    ''' with its result. The return value is untyped and holds True only when the first table has
    ''' rows.
    ''' </summary>
    Public Function CalculaRessarcimento(ByRef DataSet As DataSet, ByVal TipoDOc As String, ByVal CaixaEntradas As String, ByVal Ano As String, ByVal Mes As String)
        CalculaRessarcimento = False
        Try
            DB.ConnectionString = ConnectionStringCENTRALIZADOR
            cmd.Connection = DB
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "Exec PrTORROREXCalcRessarcimento "
            SQL += " @funcao = ?"
            SQL += " ,@CaixaEntrada = ?"
            SQL += " ,@Ano = ?"
            SQL += " ,@Mes = ?"
            ' A timeout of 0 lets the procedure run with no time limit.
            cmd.CommandTimeout = 0
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@funcao", If(TipoDOc, String.Empty))
            cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntradas, String.Empty))
            cmd.Parameters.AddWithValue("@Ano", If(Ano, String.Empty))
            cmd.Parameters.AddWithValue("@Mes", If(Mes, String.Empty))

            Dim Dataadapter As New OleDb.OleDbDataAdapter()
            Dataadapter.SelectCommand = cmd
            Dataadapter.Fill(DataSet, "Tabela")
            ' Tables(0) is checked instead of "Tabela". If DataSet already held another table, the
            ' row count would come from that table.
            If DataSet.Tables(0).Rows.Count > 0 Then CalculaRessarcimento = True


        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Finally
            If cmd IsNot Nothing Then cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function


End Class
