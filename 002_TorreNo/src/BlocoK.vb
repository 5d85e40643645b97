' Builds empty, fixed-layout DataTables in one shared DataSet, alongside stored connection strings
' and shared ADO.NET objects. Each CriarEstrutura method first clears the DataSet and then adds
' one table named after its method, so at most one of these tables exists at a time. Calling
' another CriarEstrutura method discards the previous table together with any rows already loaded
' into it. A caller must therefore build a structure before filling rows, and finish with that
' table before switching to another. Every table starts with Ano and Mes string columns, followed
' by its own fields.
Partial Public Class BlocoK

    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Created with no connection string. The constructor binds cmd to it, so cmd runs on whatever
    ''' connection DB later holds.
    ''' </summary>
    Private DB As New OleDb.OleDbConnection
    Private cmd As New OleDb.OleDbCommand
    Private objTran As OleDb.OleDbTransaction
    ''' <summary>
    ''' Shared by every CriarEstrutura method, so it holds only the table built by the most recent
    ''' call.
    ''' </summary>
    Private DataSet As New DataSet
    Private dtAdapter As New OleDb.OleDbDataAdapter
    Private RS As OleDb.OleDbDataReader
    Private SQL As String
    ''' <summary>
    ''' Default to empty strings and are overwritten by the constructor with whatever the caller
    ''' passes, Nothing included.
    ''' </summary>
    Private ConnectionStringSPED As String = ""
    Private ConnectionStringCENTRALIZADOR As String = ""
    Private ConnectionStringMYGASGER As String = ""
    Private CaixaEntrada As String = ""

    ''' <summary>
    ''' Only stores the four strings and binds cmd to DB. It does not set DB's connection string,
    ''' and it opens nothing.
    ''' </summary>
    Public Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)
        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        CaixaEntrada = _CaixaEntrada
        ' Done once here, so later code can reuse cmd without reassigning its connection each
        ' time.
        cmd.Connection = DB
    End Sub

    Private Sub CriarEstruturaTabelaK200()
        ' Clearing first keeps the DataSet to this one table. Without it, calling the same method
        ' twice would fail, because a table named K200 would already exist.
        DataSet.Tables.Clear()
        Dim table As New DataTable("K200")
        ' Columns.Add(name) creates a String column, so MaxLength is a character limit. For
        ' example, assigning "12345" to Ano (limit 4) raises an exception when the row value is
        ' set.
        table.Columns.Add("Ano").MaxLength = 4
        table.Columns.Add("Mes").MaxLength = 2
        table.Columns.Add("COD_ITEM").MaxLength = 25
        table.Columns.Add("DT_EST").MaxLength = 19
        ' Quantities are stored as text of up to 9 characters. For example, "1234567,89" has 10
        ' characters and would be rejected.
        table.Columns.Add("QTD").MaxLength = 9
        table.Columns.Add("IND_EST").MaxLength = 1
        table.Columns.Add("COD_PART").MaxLength = 60
        ' The table is added only after all its columns are defined, so the DataSet never holds a
        ' partial layout.
        DataSet.Tables.Add(table)
    End Sub

    Private Sub CriarEstruturaTabelaK210()
        DataSet.Tables.Clear()
        Dim table As New DataTable("K210")
        table.Columns.Add("Ano").MaxLength = 4
        table.Columns.Add("Mes").MaxLength = 2
        table.Columns.Add("DT_INI_OS").MaxLength = 19
        table.Columns.Add("DT_FIN_OS").MaxLength = 19
        table.Columns.Add("COD_DOC_OS").MaxLength = 30
        table.Columns.Add("COD_ITEM_ORI").MaxLength = 60
        table.Columns.Add("QTD_ORI").MaxLength = 9
        DataSet.Tables.Add(table)
    End Sub

    Private Sub CriarEstruturaTabelaK215()
        DataSet.Tables.Clear()
        Dim table As New DataTable("K215")
        table.Columns.Add("Ano").MaxLength = 4
        table.Columns.Add("Mes").MaxLength = 2
        ' Carries the K210 origin item code as a plain value. No DataRelation is defined, and the
        ' K210 table is gone once this one is built, so any matching must happen outside the
        ' DataSet.
        table.Columns.Add("COD_ITEM_ORI_K210").MaxLength = 60
        table.Columns.Add("COD_ITEM_DES").MaxLength = 60
        table.Columns.Add("QTD_DES").MaxLength = 9
        DataSet.Tables.Add(table)
    End Sub

    Private Sub CriarEstruturaTabelaK220()
        DataSet.Tables.Clear()
        Dim table As New DataTable("K220")
        table.Columns.Add("Ano").MaxLength = 4
        table.Columns.Add("Mes").MaxLength = 2
        table.Columns.Add("DT_MOV").MaxLength = 19
        table.Columns.Add("COD_ITEM_ORI").MaxLength = 60
        table.Columns.Add("COD_ITEM_DEST").MaxLength = 60
        table.Columns.Add("QTD_ORI").MaxLength = 9
        table.Columns.Add("QTD_DEST").MaxLength = 9
        DataSet.Tables.Add(table)
    End Sub

    Private Sub CriarEstruturaTabelaK230()
        DataSet.Tables.Clear()
        Dim table As New DataTable("K230")
        table.Columns.Add("Ano").MaxLength = 4
        table.Columns.Add("Mes").MaxLength = 2
        ' The two date columns here accept up to 60 characters, unlike the 19 used by date columns
        ' in the other tables.
        table.Columns.Add("DT_INI_OP").MaxLength = 60
        table.Columns.Add("DT_FIN_OP").MaxLength = 60
        table.Columns.Add("COD_DOC_OP").MaxLength = 30
        table.Columns.Add("COD_ITEM").MaxLength = 25
        table.Columns.Add("QTD_ENC").MaxLength = 9
        DataSet.Tables.Add(table)
    End Sub

    Private Sub CriarEstruturaTabelaK235()
        DataSet.Tables.Clear()
        Dim table As New DataTable("K235")
        table.Columns.Add("Ano").MaxLength = 4
        table.Columns.Add("Mes").MaxLength = 2
        ' Holds the K230 item code by value only, since K230 and K235 never coexist in the
        ' DataSet.
        table.Columns.Add("COD_ITEM_K230").MaxLength = 25
        table.Columns.Add("DT_SAIDA").MaxLength = 19
        table.Columns.Add("COD_ITEM").MaxLength = 25
        table.Columns.Add("QTD").MaxLength = 9
        table.Columns.Add("COD_INS_SUBST").MaxLength = 60
        DataSet.Tables.Add(table)
    End Sub

    Private Sub CriarEstruturaTabelaK250()
        DataSet.Tables.Clear()
        Dim table As New DataTable("K250")
        table.Columns.Add("Ano").MaxLength = 4
        table.Columns.Add("Mes").MaxLength = 2
        table.Columns.Add("DT_PROD").MaxLength = 19
        table.Columns.Add("COD_ITEM").MaxLength = 25
        table.Columns.Add("QTD").MaxLength = 9
        DataSet.Tables.Add(table)
    End Sub

    Private Sub CriarEstruturaTabelaK255()
        DataSet.Tables.Clear()
        Dim table As New DataTable("K255")
        table.Columns.Add("Ano").MaxLength = 4
        table.Columns.Add("Mes").MaxLength = 2
        ' DT_PROD_K250 and COD_ITEM_K250 together repeat the K250 row's DT_PROD and COD_ITEM,
        ' linking each consumption row to its production row by value.
        table.Columns.Add("DT_PROD_K250").MaxLength = 19
        table.Columns.Add("COD_ITEM_K250").MaxLength = 25
        table.Columns.Add("DT_CONS").MaxLength = 19
        table.Columns.Add("COD_ITEM").MaxLength = 25
        table.Columns.Add("QTD").MaxLength = 9
        table.Columns.Add("COD_INS_SUBST").MaxLength = 60
        DataSet.Tables.Add(table)
    End Sub

    Private Sub CriarEstruturaTabelaK260()
        DataSet.Tables.Clear()
        Dim table As New DataTable("K260")
        table.Columns.Add("Ano").MaxLength = 4
        table.Columns.Add("Mes").MaxLength = 2
        table.Columns.Add("COD_OP_OS").MaxLength = 30
        table.Columns.Add("COD_ITEM").MaxLength = 60
        table.Columns.Add("DT_SAIDA").MaxLength = 19
        ' The quantity columns in this table allow 25 characters, not the 9 used by QTD columns
        ' elsewhere.
        table.Columns.Add("QTD_SAIDA").MaxLength = 25
        table.Columns.Add("DT_RET").MaxLength = 19
        table.Columns.Add("QTD_RET").MaxLength = 25
        DataSet.Tables.Add(table)
    End Sub

    Private Sub CriarEstruturaTabelaK265()
        DataSet.Tables.Clear()
        Dim table As New DataTable("K265")
        table.Columns.Add("Ano").MaxLength = 4
        table.Columns.Add("Mes").MaxLength = 2
        table.Columns.Add("COD_ITEM").MaxLength = 60
        table.Columns.Add("QTD_CONS").MaxLength = 25
        table.Columns.Add("QTD_RET").MaxLength = 25
        DataSet.Tables.Add(table)
    End Sub

    Private Sub CriarEstruturaTabelaK270()
        DataSet.Tables.Clear()
        Dim table As New DataTable("K270")
        table.Columns.Add("Ano").MaxLength = 4
        table.Columns.Add("Mes").MaxLength = 2
        table.Columns.Add("DT_INI_AP").MaxLength = 19
        table.Columns.Add("DT_FIN_AP").MaxLength = 19
        table.Columns.Add("COD_OP_OS").MaxLength = 30
        table.Columns.Add("COD_ITEM").MaxLength = 60
        table.Columns.Add("QTD_COR_POS").MaxLength = 25
        table.Columns.Add("QTD_COR_NEG").MaxLength = 25
        ' Limited to a single character, so any longer origin text is rejected on assignment.
        table.Columns.Add("ORIGEM").MaxLength = 1
        DataSet.Tables.Add(table)
    End Sub

    Private Sub CriarEstruturaTabelaK275()
        DataSet.Tables.Clear()
        Dim table As New DataTable("K275")
        table.Columns.Add("Ano").MaxLength = 4
        table.Columns.Add("Mes").MaxLength = 2
        table.Columns.Add("COD_ITEM").MaxLength = 60
        table.Columns.Add("QTD_COR_POS").MaxLength = 25
        table.Columns.Add("QTD_COR_NEG").MaxLength = 25
        table.Columns.Add("COD_INS_SUBST").MaxLength = 60
        DataSet.Tables.Add(table)
    End Sub

    Private Sub CriarEstruturaTabelaK280()
        DataSet.Tables.Clear()
        Dim table As New DataTable("K280")
        table.Columns.Add("Ano").MaxLength = 4
        table.Columns.Add("Mes").MaxLength = 2
        table.Columns.Add("DT_EST").MaxLength = 19
        table.Columns.Add("COD_ITEM").MaxLength = 60
        table.Columns.Add("QTD_COR_POS").MaxLength = 25
        table.Columns.Add("QTD_COR_NEG").MaxLength = 25
        ' IND_EST here has the same one-character limit as in K200.
        table.Columns.Add("IND_EST").MaxLength = 1
        table.Columns.Add("COD_PART").MaxLength = 60
        DataSet.Tables.Add(table)
    End Sub

    Private Sub CriarEstruturaTabelaK290()
        DataSet.Tables.Clear()
        Dim table As New DataTable("K290")
        table.Columns.Add("Ano").MaxLength = 4
        table.Columns.Add("Mes").MaxLength = 2
        table.Columns.Add("DT_INI_OP").MaxLength = 19
        table.Columns.Add("DT_FIN_OP").MaxLength = 19
        table.Columns.Add("COD_DOC_OP").MaxLength = 30
        DataSet.Tables.Add(table)
    End Sub

    Private Sub CriarEstruturaTabelaK291()
        DataSet.Tables.Clear()
        Dim table As New DataTable("K291")
        table.Columns.Add("Ano").MaxLength = 4
        table.Columns.Add("Mes").MaxLength = 2
        table.Columns.Add("COD_ITEM").MaxLength = 60
        table.Columns.Add("QTD").MaxLength = 9
        DataSet.Tables.Add(table)
    End Sub

    Private Sub CriarEstruturaTabelaK292()
        DataSet.Tables.Clear()
        Dim table As New DataTable("K292")
        table.Columns.Add("Ano").MaxLength = 4
        table.Columns.Add("Mes").MaxLength = 2
        ' References the K291 row's COD_ITEM by value, in the same way that K215 references K210.
        table.Columns.Add("COD_ITEM_K291").MaxLength = 60
        table.Columns.Add("COD_ITEM").MaxLength = 60
        table.Columns.Add("QTD").MaxLength = 9
        DataSet.Tables.Add(table)
    End Sub

    Private Sub CriarEstruturaTabelaK300()
        DataSet.Tables.Clear()
        Dim table As New DataTable("K300")
        table.Columns.Add("Ano").MaxLength = 4
        table.Columns.Add("Mes").MaxLength = 2
        table.Columns.Add("DT_PROD").MaxLength = 19
        ' Holds only the period and a production date. Item details for this date go in K301 and
        ' K302.
        DataSet.Tables.Add(table)
    End Sub

    Private Sub CriarEstruturaTabelaK301()
        DataSet.Tables.Clear()
        Dim table As New DataTable("K301")
        table.Columns.Add("Ano").MaxLength = 4
        table.Columns.Add("Mes").MaxLength = 2
        table.Columns.Add("COD_ITEM").MaxLength = 60
        ' The quantity column is named Qtde here, not QTD, so code that fills K301 or K302 must
        ' use this name.
        table.Columns.Add("Qtde").MaxLength = 9
        DataSet.Tables.Add(table)
    End Sub

    Private Sub CriarEstruturaTabelaK302()
        DataSet.Tables.Clear()
        Dim table As New DataTable("K302")
        table.Columns.Add("Ano").MaxLength = 4
        table.Columns.Add("Mes").MaxLength = 2
        ' Points back to a K301 COD_ITEM by value, since K301 is cleared once this table is built.
        table.Columns.Add("COD_ITEM_K301").MaxLength = 60
        table.Columns.Add("COD_ITEM").MaxLength = 60
        table.Columns.Add("Qtde").MaxLength = 9
        DataSet.Tables.Add(table)
    End Sub

End Class
