' Reads and maintains the EFDMatrizSegmento table of segment IDs and names, and lists distinct
' protocols from EFDMatrizProtocolosProdutos for a combo box. Every method opens its own OleDb
' connection from the string given to the constructor, runs its SQL, and closes it again in both
' the normal path and the Finally block, so no connection or transaction is shared between calls.
' Errors are never rethrown: each method shows them in a message box and returns its default value
' (False, 0 or an empty string). A typical edit cycle fills a grid with PopulaGridSegmentos, lets
' the user edit it, and writes it back with AtualizaSegmentos.
Imports TORROREXFuncoes

Public Class MatrizSegmentosDados
    Private Funcoes As New TORROREXMonitorFuncoes()
    ''' <summary>
    ''' The only state the methods share; each call creates a new connection from it.
    ''' </summary>
    Private _ConnectionStringDB As String = ""

    Sub New(ByVal ConnectionStringDB As String)
        _ConnectionStringDB = ConnectionStringDB
    End Sub
    ''' <summary>
    ''' The grid is bound to a disconnected DataSet table named "Tabela", so it keeps showing its
    ''' rows after the connection is closed. Edits stay in memory until AtualizaSegmentos writes
    ''' them.
    ''' </summary>
    Public Sub PopulaGridSegmentos(ByRef DataGridView1 As DataGridView)
        Dim myAdapter As New OleDb.OleDbDataAdapter()
        Dim myConnection As New OleDb.OleDbConnection()
        Dim myCommand As New OleDb.OleDbCommand
        Dim myDs As New DataSet()
        Dim mySelectQuery As String = ""

        myConnection.ConnectionString = _ConnectionStringDB
        myCommand.Connection = myConnection

        Try

            If myConnection.State = ConnectionState.Closed Then myConnection.Open()

            mySelectQuery = "select *"
            mySelectQuery &= " from EFDMatrizSegmento (nolock)"

            myCommand.CommandText = mySelectQuery
            myAdapter.SelectCommand = myCommand
            myAdapter.Fill(myDs, "Tabela")

            ' Closing here, before binding, frees the connection while the grid binds; the Finally
            ' check covers the paths that throw.
            If myConnection.State = ConnectionState.Open Then myConnection.Close()

            DataGridView1.DataSource = myDs
            DataGridView1.DataMember = "Tabela"
        Catch myerror As OleDb.OleDbException
            MsgBox("Aviso do Banco de Dados: " & myerror.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If myConnection.State = ConnectionState.Open Then myConnection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Writes every qualifying grid row as an upsert: a lookup by IDSegmento decides between INSERT
    ''' and UPDATE. There is no transaction, so if row 5 fails, rows 0 to 4 stay written while the
    ''' function returns False.
    ''' </summary>
    Public Function AtualizaSegmentos(ByRef DataGridView1 As DataGridView) As Boolean
        AtualizaSegmentos = False

        Dim myAdapter As New OleDb.OleDbDataAdapter()
        Dim myConnection As New OleDb.OleDbConnection()
        Dim myCommand As New OleDb.OleDbCommand
        Dim myDs As New DataSet()
        Dim mySelectQuery As String = ""
        Dim myDataReader As OleDb.OleDbDataReader

        myConnection.ConnectionString = _ConnectionStringDB
        myCommand.Connection = myConnection

        Try

            If myConnection.State = ConnectionState.Closed Then myConnection.Open()

            Dim linha As Integer = 0

            ' One command object serves every row and statement, so its parameters are cleared
            ' before each new statement.
            For linha = 0 To (DataGridView1.Rows.Count - 1)

                ' A row is written only when its first cell is not DBNull and its second cell
                ' holds some value; other rows are skipped without notice. The values themselves
                ' are then read by column name.
                If Not (IsDBNull(DataGridView1.Rows(linha).Cells(0).Value)) And Not (DataGridView1.Rows(linha).Cells(1).Value Is Nothing) Then

                    Dim gravado As Boolean = False

                    mySelectQuery = "select  1 from EFDMatrizSegmento  (nolock)"
                    mySelectQuery &= " where IDSegmento = ?"

                    myCommand.CommandText = mySelectQuery
                    myCommand.Parameters.Clear()
                    myCommand.Parameters.AddWithValue("@IDSegmento", DataGridView1.Rows(linha).Cells("IDSegmento").Value.ToString.Trim())
                    myDataReader = myCommand.ExecuteReader
                    ' Any returned row means the ID already exists, which sends this row to the
                    ' UPDATE branch.
                    If myDataReader.Read Then gravado = True
                    ' The reader must be closed before the same connection can run the INSERT or
                    ' UPDATE below.
                    myDataReader.Close()

                    If gravado = False Then
                        mySelectQuery = "insert into EFDMatrizSegmento ("
                        mySelectQuery &= "IDSegmento,"
                        mySelectQuery &= "Segmento"
                        mySelectQuery &= ") values ("
                        mySelectQuery &= "?,"
                        mySelectQuery &= "?)"
                        myCommand.Parameters.Clear()
                        myCommand.Parameters.AddWithValue("@IDSegmento", DataGridView1.Rows(linha).Cells("IDSegmento").Value.ToString.Trim())
                        myCommand.Parameters.AddWithValue("@Segmento", DataGridView1.Rows(linha).Cells("Segmento").Value.ToString.Trim())

                    Else
                        mySelectQuery = "Update EFDMatrizSegmento "
                        mySelectQuery &= " Set Segmento = ?"
                        mySelectQuery &= " Where IDSegmento = ?"
                        ' OleDb binds "?" placeholders by position, not by name, so Segmento must
                        ' be added before IDSegmento to match "Set Segmento = ? Where IDSegmento =
                        ' ?".
                        myCommand.Parameters.Clear()
                        myCommand.Parameters.AddWithValue("@Segmento", DataGridView1.Rows(linha).Cells("Segmento").Value.ToString.Trim())
                        myCommand.Parameters.AddWithValue("@IDSegmento", DataGridView1.Rows(linha).Cells("IDSegmento").Value.ToString.Trim())
                    End If

                    myCommand.CommandText = mySelectQuery
                    myCommand.ExecuteNonQuery()

                End If

            Next

            If myConnection.State = ConnectionState.Open Then myConnection.Close()

        Catch err As Exception
            Dim msg As String
            msg = "" & err.Message
            MsgBox(msg, MsgBoxStyle.Critical, "MENSAGEM")
            ' Leaving here skips the final assignment, so any error makes the function return
            ' False.
            Exit Function

        Finally
            If myConnection.State = ConnectionState.Open Then myConnection.Close()

        End Try

        AtualizaSegmentos = True

    End Function
    ''' <summary>
    ''' Returns True whenever the DELETE statement ran, even if no row had that ID, because the
    ''' affected-row count is not checked.
    ''' </summary>
    Public Function DeletaSegemento(ByVal IDSegmento As Integer) As Boolean
        DeletaSegemento = False

        Dim myAdapter As New OleDb.OleDbDataAdapter()
        Dim myConnection As New OleDb.OleDbConnection()
        Dim myCommand As New OleDb.OleDbCommand
        Dim myDs As New DataSet()
        Dim mySelectQuery As String = ""

        myConnection.ConnectionString = _ConnectionStringDB
        myCommand.Connection = myConnection

        Try

            If myConnection.State = ConnectionState.Closed Then myConnection.Open()

            mySelectQuery = "Delete from EFDMatrizSegmento  "
            mySelectQuery &= " where IDSegmento = " & IDSegmento

            myCommand.CommandText = mySelectQuery
            myCommand.ExecuteNonQuery()

            If myConnection.State = ConnectionState.Open Then myConnection.Close()

        Catch err As Exception
            Dim msg As String
            msg = "" & err.Message
            MsgBox(msg, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Function

        Finally
            If myConnection.State = ConnectionState.Open Then myConnection.Close()

        End Try

        DeletaSegemento = True

    End Function
    ''' <summary>
    ''' Returns the highest IDSegmento, or 0 on error. On an empty table, MAX returns NULL, whose
    ''' text is an empty string that cannot convert to Integer, so the Catch shows a message and the
    ''' function returns 0.
    ''' </summary>
    Public Function RetornaMaxIDSegmento() As Integer
        RetornaMaxIDSegmento = 0

        Dim myAdapter As New OleDb.OleDbDataAdapter()
        Dim myConnection As New OleDb.OleDbConnection()
        Dim myCommand As New OleDb.OleDbCommand
        Dim myDs As New DataSet()
        Dim mySelectQuery As String = ""
        Dim myDataReader As OleDb.OleDbDataReader

        myConnection.ConnectionString = _ConnectionStringDB
        myCommand.Connection = myConnection

        Try

            If myConnection.State = ConnectionState.Closed Then myConnection.Open()

            mySelectQuery = "select  MaxIDSegmento = max(IDSegmento) from EFDMatrizSegmento  (nolock)"

            myCommand.CommandText = mySelectQuery
            myDataReader = myCommand.ExecuteReader
            If myDataReader.Read Then
                ' The column's text is converted implicitly to Integer on assignment, e.g. "12"
                ' becomes 12.
                RetornaMaxIDSegmento = myDataReader("MaxIDSegmento").ToString
            End If
            myDataReader.Close()

            If myConnection.State = ConnectionState.Open Then myConnection.Close()

        Catch err As Exception
            Dim msg As String
            msg = "" & err.Message
            MsgBox(msg, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Function

        Finally
            If myConnection.State = ConnectionState.Open Then myConnection.Close()

        End Try

    End Function
    ''' <summary>
    ''' Returns the Segmento text for one ID, or "" when no row matches or the query fails.
    ''' </summary>
    Public Function RetornaSegmento(ByVal IDSegmento As String) As String
        RetornaSegmento = ""

        Dim myAdapter As New OleDb.OleDbDataAdapter()
        Dim myConnection As New OleDb.OleDbConnection()
        Dim myCommand As New OleDb.OleDbCommand
        Dim myDs As New DataSet()
        Dim mySelectQuery As String = ""
        Dim myDataReader As OleDb.OleDbDataReader

        myConnection.ConnectionString = _ConnectionStringDB
        myCommand.Connection = myConnection

        Try

            If myConnection.State = ConnectionState.Closed Then myConnection.Open()

            mySelectQuery = "select  Segmento from EFDMatrizSegmento  (nolock)"
            mySelectQuery &= " where IDSegmento = ?"

            myCommand.CommandText = mySelectQuery
            myCommand.Parameters.AddWithValue("@IDSegmento", IDSegmento)
            myDataReader = myCommand.ExecuteReader
            If myDataReader.Read Then
                RetornaSegmento = myDataReader("Segmento").ToString
            End If
            myDataReader.Close()

            If myConnection.State = ConnectionState.Open Then myConnection.Close()

        Catch err As Exception
            Dim msg As String
            msg = "" & err.Message
            MsgBox(msg, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Function

        Finally
            If myConnection.State = ConnectionState.Open Then myConnection.Close()

        End Try

    End Function
    ''' <summary>
    ''' Fills the given ComboItem with one blank entry first and then one entry per segment. Each
    ''' entry's text is the segment name joined to its ID, and its value is the ID alone.
    ''' </summary>
    Public Sub CarregaComboSegmentos(ByRef itemSegmentos As ComboItem)
        Dim myAdapter As New OleDb.OleDbDataAdapter()
        Dim myConnection As New OleDb.OleDbConnection()
        Dim myCommand As New OleDb.OleDbCommand
        Dim myDs As DataSet
        Dim mySelectQuery As String = ""
        Dim myDataReader As OleDb.OleDbDataReader


        myConnection.ConnectionString = _ConnectionStringDB
        myCommand.Connection = myConnection

        Try

            If myConnection.State = ConnectionState.Closed Then myConnection.Open()

            myDs = New DataSet()
            ' The SQL builds the display text, e.g. Segmento "Bebidas" with IDSegmento 12 gives
            ' "Bebidas - 12".
            mySelectQuery = " select IDSegmento, Segmento = Segmento + ' - ' + convert(varchar(5),IDSegmento) from EFDMatrizSegmento "

            myCommand.CommandText = mySelectQuery

            myDataReader = myCommand.ExecuteReader
            ' The select command is set on the adapter, but rows are read only through the data
            ' reader.
            myAdapter.SelectCommand = myCommand

            ' The blank first entry lets the combo show no selection.
            itemSegmentos.add("", "")

            While myDataReader.Read
                itemSegmentos.add(myDataReader("Segmento").ToString.Trim(), myDataReader("IDSegmento").ToString.Trim())
            End While

            myDataReader.Close()

            If myConnection.State = ConnectionState.Open Then myConnection.Close()

        Catch err As Exception
            Dim msg As String
            msg = "" & err.Message
            MsgBox(msg, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub

        Finally

            If myConnection.State = ConnectionState.Open Then myConnection.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Lists the distinct protocols for a product filter and a destination UF, with a blank entry
    ''' first. UF "&lt;*&gt;" drops the UF filter and an empty Produto drops the product filter.
    ''' Produto "&lt;multiplos&gt;" takes the product codes from the first column of DataGridView2
    ''' instead.
    ''' </summary>
    Public Sub CarregaComboProtocolos(ByRef itemProtocolos As ComboItem, ByVal Produto As String, ByVal UF As String, ByVal DataGridView2 As DataGridView)
        Dim myAdapter As New OleDb.OleDbDataAdapter()
        Dim myConnection As New OleDb.OleDbConnection()
        Dim myCommand As New OleDb.OleDbCommand
        Dim myDs As DataSet
        Dim mySelectQuery As String = ""
        Dim myDataReader As OleDb.OleDbDataReader


        myConnection.ConnectionString = _ConnectionStringDB
        myCommand.Connection = myConnection

        Try

            If myConnection.State = ConnectionState.Closed Then myConnection.Open()
            '--------------------------------------------------------------
            'CASO SEJA MULTIPLOS PRODUTOS Limite de 1990 pela clausula in
            '--------------------------------------------------------------

            If Produto = "<multiplos>" Then

                ' The #m temp table exists only in this connection's session, so it must be
                ' created and filled on the same open connection that runs the final SELECT.
                mySelectQuery = "create table #m (Produto varchar(25) ) "
                myCommand.CommandText = mySelectQuery
                myCommand.ExecuteNonQuery()

                Dim linha As Integer = 0

                For linha = 0 To (DataGridView2.Rows.Count - 1)

                    If Not (Convert.ToString(DataGridView2.Rows(linha).Cells(0).Value).Trim().Length = 0) Then
                        mySelectQuery = "insert #m (Produto) values (?)"
                        myCommand.CommandText = mySelectQuery
                        myCommand.Parameters.Clear()
                        ' A "%" is appended so each code acts as a prefix in the LIKE join below,
                        ' e.g. "1001" becomes "1001%" and matches product "100123".
                        myCommand.Parameters.AddWithValue("@Produto", DataGridView2.Rows(linha).Cells(0).Value.ToString.Trim() & "%")
                        myCommand.ExecuteNonQuery()
                    End If
                Next

                ' Clears the last insert's parameter so it does not join the parameters of the
                ' final query.
                myCommand.Parameters.Clear()

            End If

            myDs = New DataSet()
            mySelectQuery = " Select Distinct BuscarProtocolo = Protocolo"
            mySelectQuery &= " From EFDMatrizProtocolosProdutos"
            ' #m is cross-joined here, and the LIKE condition added further down keeps only the
            ' product rows that match some prefix in it.
            If Produto = "<multiplos>" Then mySelectQuery &= ", #m (NOLOCK)"

            ' "1=1" lets every later filter begin with " and", whichever of them are present.
            mySelectQuery &= " Where 1=1"

            If Not (UF = "<*>") Then
                mySelectQuery += " and UFDestino = ?"
                ' Parameters are added in the same order as their "?" placeholders appear:
                ' UFDestino first, then Produto.
                myCommand.Parameters.AddWithValue("@UFDestino", UF)
            End If


            If Not (Produto.Trim.Length = 0) Then

                If Produto = "<multiplos>" Then
                    mySelectQuery &= " and EFDMatrizProtocolosProdutos.Produto like #m.Produto "
                Else
                    mySelectQuery &= " and EFDMatrizProtocolosProdutos.Produto like ?"
                    ' A single product is also matched as a prefix, e.g. "ABC" matches "ABC123".
                    myCommand.Parameters.AddWithValue("@Produto", Produto.Trim & "%")
                End If

            End If


            myCommand.CommandText = mySelectQuery
            myCommand.CommandText = mySelectQuery

            myDataReader = myCommand.ExecuteReader

            itemProtocolos.add("", "")

            While myDataReader.Read
                ' The protocol serves as both the display text and the value of each entry.
                itemProtocolos.add(myDataReader("BuscarProtocolo").ToString.Trim(), myDataReader("BuscarProtocolo").ToString.Trim())
            End While

            myDataReader.Close()

            If myConnection.State = ConnectionState.Open Then myConnection.Close()

        Catch err As Exception
            Dim msg As String
            msg = "" & err.Message
            MsgBox(msg, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub

        Finally

            ' Closing the connection also ends the session that held #m.
            If myConnection.State = ConnectionState.Open Then myConnection.Close()

        End Try
    End Sub
End Class
