' Fills a DataGridView with one table of the shared DataSet for each of the record groups K200
' through K265. Every method follows the same sequence: it calls its CriarEstruturaTabela routine,
' clears the grid's columns and opens DB if it is closed. It then runs a select of literal values
' through cmd, copies each row that RS yields into a new DataRow of the table with the same name,
' and binds the grid to that table. DB, cmd, RS, SQL and DataSet are class members that every
' method overwrites, so one call has to finish before the next one starts. Errors inside the Try
' are shown in a message box and not passed back to the caller, and the Finally block closes DB
' whether or not the load succeeded.
Option Explicit On

Imports System.Data
Imports System.Data.OleDb
Imports System.Double

Partial Public Class BlocoK

   ''' <summary>
   ''' Loads the K200 table and binds the grid to it. The grid is passed ByRef but never reassigned,
   ''' so the caller's control is changed in place.
   ''' </summary>
   Public Sub PopulaGridImpExpK200(ByRef DataGridView1 As DataGridView)
      Dim aRow As DataRow

      ' This call runs before the Try, so an exception it throws skips the message boxes and the
      ' Finally and reaches the caller. The K200 table must exist in DataSet by the time the loop
      ' looks it up; otherwise Tables("K200") returns Nothing, NewRow fails, and the general Catch
      ' reports the error.
      CriarEstruturaTabelaK200()

      Try
         ' Clearing the columns first removes columns left over from a table bound earlier, so
         ' they do not stay beside the K200 columns after the new binding.
         DataGridView1.Columns.Clear()

         DB.ConnectionString = ConnectionStringSPED
         ' Open is called only when State is Closed. In any other state it is skipped here, and
         ' the Finally block closes DB only when State is Open.
         If DB.State = ConnectionState.Closed Then DB.Open()
         ' Each column is written as name = 'value' and there is no FROM clause, so the reader
         ' gets the literal text under those names. Every name here must match a name read in the
         ' loop below, or the lookup there fails and the general Catch reports it.
         SQL = "select "
         SQL += "Ano            = '2018',"
         SQL += "Mes            = '12',"
         SQL += "COD_ITEM       = '123321',"
         SQL += "DT_EST         = '31/12/2018',"
         SQL += "QTD            = '20,999992',"
         SQL += "IND_EST        = '1',"
         ' Only the last fragment has no trailing comma. To add a column, put a comma on the line
         ' before it, or the select list will end in a comma.
         SQL += "COD_PART       = '123345664'"

         cmd.CommandText = SQL
         RS = cmd.ExecuteReader
         While RS.Read
            aRow = DataSet.Tables("K200").NewRow
            ' Every value goes through ToString and Trim, so the row receives text. A database
            ' NULL would become an empty string, because DBNull.ToString returns String.Empty.
            aRow("Ano") = RS("Ano").ToString.Trim
            aRow("Mes") = RS("Mes").ToString.Trim
            aRow("COD_ITEM") = RS("COD_ITEM").ToString.Trim
            aRow("DT_EST") = RS("DT_EST").ToString.Trim
            ' QTD keeps the comma as its decimal separator, so '20,999992' is stored as exactly
            ' that text. Nothing here parses it as a number.
            aRow("QTD") = RS("QTD").ToString.Trim
            aRow("IND_EST") = RS("IND_EST").ToString.Trim
            aRow("COD_PART") = RS("COD_PART").ToString.Trim

            ' Rows.Add appends to whatever K200 already holds, because this method does not clear
            ' the table itself.
            DataSet.Tables("K200").Rows.Add(aRow)
         End While

         RS.Close()

         ' With DataSource set to the whole DataSet, DataMember picks one table from it by name.
         ' That is why every method here binds the same DataSet and differs only in the DataMember
         ' string.
         DataGridView1.DataSource = DataSet
         DataGridView1.DataMember = "K200"
      Catch ex As OleDbException
         ' OleDbException is caught before the general Exception because it derives from
         ' Exception; if the order were reversed, the first clause would take every error. Either
         ' way the error is only shown, so the caller cannot tell a failed load from a successful
         ' one.
         MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
      Catch ex As Exception
         MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
      Finally
         ' Checking for Open leaves DB alone when it never opened, for example when Open itself
         ' threw.
         If DB.State = ConnectionState.Open Then DB.Close()
      End Try
   End Sub

   ''' <summary>
   ''' Loads K210 using the same sequence. DT_INI_OS and DT_FIN_OS are day/month/year text such as
   ''' '01/12/2018' and '31/12/2018', and they are copied with no date conversion.
   ''' </summary>
   Public Sub PopulaGridImpExpK210(ByRef DataGridView1 As DataGridView)
      Dim aRow As DataRow

      CriarEstruturaTabelaK210()
      Try
         DataGridView1.Columns.Clear()

         DB.ConnectionString = ConnectionStringSPED
         If DB.State = ConnectionState.Closed Then DB.Open()
         SQL = "select "
         SQL += "Ano            = '2018',"
         SQL += "Mes            = '12',"
         SQL += "DT_INI_OS      = '01/12/2018',"
         SQL += "DT_FIN_OS      = '31/12/2018',"
         SQL += "COD_DOC_OS     = '20101232',"
         SQL += "COD_ITEM_ORI   = '123321',"
         SQL += "QTD_ORI        = '20,999992'"

         cmd.CommandText = SQL
         RS = cmd.ExecuteReader
         While RS.Read
            aRow = DataSet.Tables("K210").NewRow
            aRow("Ano") = RS("Ano").ToString.Trim
            aRow("Mes") = RS("Mes").ToString.Trim
            aRow("DT_INI_OS") = RS("DT_INI_OS").ToString.Trim
            aRow("DT_FIN_OS") = RS("DT_FIN_OS").ToString.Trim
            aRow("COD_DOC_OS") = RS("COD_DOC_OS").ToString.Trim
            aRow("COD_ITEM_ORI") = RS("COD_ITEM_ORI").ToString.Trim
            aRow("QTD_ORI") = RS("QTD_ORI").ToString.Trim

            ' Each row is added only after all seven fields are set, so a failed lookup partway
            ' through leaves that row out of the table.
            DataSet.Tables("K210").Rows.Add(aRow)
         End While

         RS.Close()

         DataGridView1.DataSource = DataSet
         DataGridView1.DataMember = "K210"
      Catch ex As OleDbException
         MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
      Catch ex As Exception
         MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
      Finally
         If DB.State = ConnectionState.Open Then DB.Close()
      End Try
   End Sub

   ''' <summary>
   ''' Loads K215, where COD_ITEM_ORI_K210 is '123321', the same value K210's query gives
   ''' COD_ITEM_ORI. Nothing here reads K210 or checks that the two agree, since each method runs
   ''' its own query.
   ''' </summary>
   Public Sub PopulaGridImpExpK215(ByRef DataGridView1 As DataGridView)
      Dim aRow As DataRow

      CriarEstruturaTabelaK215()

      Try
         DataGridView1.Columns.Clear()

         DB.ConnectionString = ConnectionStringSPED
         If DB.State = ConnectionState.Closed Then DB.Open()
         SQL = "select "
         SQL += "Ano                = '2018',"
         SQL += "Mes                = '12',"
         SQL += "COD_ITEM_ORI_K210  = '123321',"
         SQL += "COD_ITEM_DES       = '123343',"
         SQL += "QTD_DES            = '20,999992'"

         cmd.CommandText = SQL
         RS = cmd.ExecuteReader
         While RS.Read
            aRow = DataSet.Tables("K215").NewRow
            aRow("Ano") = RS("Ano").ToString.Trim
            aRow("Mes") = RS("Mes").ToString.Trim
            ' This name must match the alias COD_ITEM_ORI_K210 in the select above, suffix
            ' included.
            aRow("COD_ITEM_ORI_K210") = RS("COD_ITEM_ORI_K210").ToString.Trim
            aRow("COD_ITEM_DES") = RS("COD_ITEM_DES").ToString.Trim
            aRow("QTD_DES") = RS("QTD_DES").ToString.Trim

            DataSet.Tables("K215").Rows.Add(aRow)
         End While

         RS.Close()

         DataGridView1.DataSource = DataSet
         DataGridView1.DataMember = "K215"
      Catch ex As OleDbException
         MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
      Catch ex As Exception
         MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
      Finally
         If DB.State = ConnectionState.Open Then DB.Close()
      End Try
   End Sub

   ''' <summary>
   ''' Loads K220, which carries an origin and a destination item code with one quantity each.
   ''' QTD_ORI '2,989764' and QTD_DEST '40,102395' are stored independently, and no ratio or total
   ''' is computed between them.
   ''' </summary>
   Public Sub PopulaGridImpExpK220(ByRef DataGridView1 As DataGridView)
      Dim aRow As DataRow

      CriarEstruturaTabelaK220()

      Try
         DataGridView1.Columns.Clear()

         DB.ConnectionString = ConnectionStringSPED
         If DB.State = ConnectionState.Closed Then DB.Open()
         SQL = "select "
         SQL += "Ano            = '2018',"
         SQL += "Mes            = '12',"
         SQL += "DT_MOV         = '31/12/2018',"
         SQL += "COD_ITEM_ORI   = '20101231',"
         SQL += "COD_ITEM_DEST  = '20101232',"
         ' QTD_ORI here has a different value from the column of the same name in K210, and each
         ' value lives only in its own table.
         SQL += "QTD_ORI        = '2,989764',"
         SQL += "QTD_DEST       = '40,102395'"

         cmd.CommandText = SQL
         RS = cmd.ExecuteReader
         While RS.Read
            aRow = DataSet.Tables("K220").NewRow
            aRow("Ano") = RS("Ano").ToString.Trim
            aRow("Mes") = RS("Mes").ToString.Trim
            aRow("DT_MOV") = RS("DT_MOV").ToString.Trim
            aRow("COD_ITEM_ORI") = RS("COD_ITEM_ORI").ToString.Trim
            aRow("COD_ITEM_DEST") = RS("COD_ITEM_DEST").ToString.Trim
            aRow("QTD_ORI") = RS("QTD_ORI").ToString.Trim
            aRow("QTD_DEST") = RS("QTD_DEST").ToString.Trim

            DataSet.Tables("K220").Rows.Add(aRow)
         End While

         RS.Close()

         DataGridView1.DataSource = DataSet
         DataGridView1.DataMember = "K220"
      Catch ex As OleDbException
         MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
      Catch ex As Exception
         MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
      Finally
         If DB.State = ConnectionState.Open Then DB.Close()
      End Try
   End Sub

   ''' <summary>
   ''' Loads K230, where QTD_ENC is '134,2'. It has one decimal digit where the quantities in most
   ''' other methods have six, and the text is copied as given with no padding.
   ''' </summary>
   Public Sub PopulaGridImpExpK230(ByRef DataGridView1 As DataGridView)
      Dim aRow As DataRow

      CriarEstruturaTabelaK230()
      Try
         DataGridView1.Columns.Clear()

         DB.ConnectionString = ConnectionStringSPED
         If DB.State = ConnectionState.Closed Then DB.Open()
         SQL = "select "
         SQL += "Ano            = '2018',"
         SQL += "Mes            = '12',"
         SQL += "DT_INI_OP      = '01/12/2018',"
         SQL += "DT_FIN_OP      = '31/12/2018',"
         SQL += "COD_ITEM       = '20101231',"
         SQL += "COD_DOC_OP     = '20101232',"
         SQL += "QTD_ENC        = '134,2'"

         cmd.CommandText = SQL
         RS = cmd.ExecuteReader
         While RS.Read
            aRow = DataSet.Tables("K230").NewRow
            aRow("Ano") = RS("Ano").ToString.Trim
            aRow("Mes") = RS("Mes").ToString.Trim
            aRow("DT_INI_OP") = RS("DT_INI_OP").ToString.Trim
            aRow("DT_FIN_OP") = RS("DT_FIN_OP").ToString.Trim
            aRow("COD_ITEM") = RS("COD_ITEM").ToString.Trim
            aRow("COD_DOC_OP") = RS("COD_DOC_OP").ToString.Trim
            aRow("QTD_ENC") = RS("QTD_ENC").ToString.Trim

            DataSet.Tables("K230").Rows.Add(aRow)
         End While

         RS.Close()

         DataGridView1.DataSource = DataSet
         DataGridView1.DataMember = "K230"
      Catch ex As OleDbException
         MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
      Catch ex As Exception
         MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
      Finally
         If DB.State = ConnectionState.Open Then DB.Close()
      End Try
   End Sub

   ''' <summary>
   ''' Loads K235, where COD_ITEM_K230 is '20101231', the value K230's query gives COD_ITEM. Here
   ''' COD_ITEM repeats that value and COD_INS_SUBST is '20101232'.
   ''' </summary>
   Public Sub PopulaGridImpExpK235(ByRef DataGridView1 As DataGridView)
      Dim aRow As DataRow

      CriarEstruturaTabelaK235()
      Try
         DataGridView1.Columns.Clear()

         DB.ConnectionString = ConnectionStringSPED
         If DB.State = ConnectionState.Closed Then DB.Open()
         SQL = "select "
         SQL += "Ano            = '2018',"
         SQL += "Mes            = '12',"
         ' As in K215, the suffix of this column name is part of the name and must appear the same
         ' way in the loop below.
         SQL += "COD_ITEM_K230  = '20101231',"
         SQL += "DT_SAIDA       = '31/12/2018',"
         SQL += "COD_ITEM       = '20101231',"
         SQL += "QTD            = '134,2',"
         SQL += "COD_INS_SUBST  = '20101232'"

         cmd.CommandText = SQL
         RS = cmd.ExecuteReader
         While RS.Read
            aRow = DataSet.Tables("K235").NewRow
            aRow("Ano") = RS("Ano").ToString.Trim
            aRow("Mes") = RS("Mes").ToString.Trim
            aRow("COD_ITEM_K230") = RS("COD_ITEM_K230").ToString.Trim
            aRow("DT_SAIDA") = RS("DT_SAIDA").ToString.Trim
            aRow("COD_ITEM") = RS("COD_ITEM").ToString.Trim
            aRow("QTD") = RS("QTD").ToString.Trim
            aRow("COD_INS_SUBST") = RS("COD_INS_SUBST").ToString.Trim

            DataSet.Tables("K235").Rows.Add(aRow)
         End While

         RS.Close()

         DataGridView1.DataSource = DataSet
         DataGridView1.DataMember = "K235"
      Catch ex As OleDbException
         MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
      Catch ex As Exception
         MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
      Finally
         If DB.State = ConnectionState.Open Then DB.Close()
      End Try
   End Sub

   ''' <summary>
   ''' Loads K250 with five columns: the two period fields, a production date, an item code and a
   ''' quantity.
   ''' </summary>
   Public Sub PopulaGridImpExpK250(ByRef DataGridView1 As DataGridView)
      Dim aRow As DataRow

      CriarEstruturaTabelaK250()
      Try
         DataGridView1.Columns.Clear()

         DB.ConnectionString = ConnectionStringSPED
         If DB.State = ConnectionState.Closed Then DB.Open()
         SQL = "select "
         SQL += "Ano            = '2018',"
         SQL += "Mes            = '12',"
         ' The uneven spacing before = does not change the column name, which is DT_PROD as read
         ' below.
         SQL += "DT_PROD       = '31/12/2018',"
         SQL += "COD_ITEM       = '20101231',"
         SQL += "QTD            = '134,2'"

         cmd.CommandText = SQL
         RS = cmd.ExecuteReader
         While RS.Read
            aRow = DataSet.Tables("K250").NewRow
            aRow("Ano") = RS("Ano").ToString.Trim
            aRow("Mes") = RS("Mes").ToString.Trim
            aRow("DT_PROD") = RS("DT_PROD").ToString.Trim
            aRow("COD_ITEM") = RS("COD_ITEM").ToString.Trim
            aRow("QTD") = RS("QTD").ToString.Trim

            DataSet.Tables("K250").Rows.Add(aRow)
         End While

         RS.Close()

         DataGridView1.DataSource = DataSet
         DataGridView1.DataMember = "K250"
      Catch ex As OleDbException
         MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
      Catch ex As Exception
         MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
      Finally
         If DB.State = ConnectionState.Open Then DB.Close()
      End Try
   End Sub

   ''' <summary>
   ''' Loads K255, where DT_PROD_K250 and COD_ITEM_K250 repeat K250's DT_PROD and COD_ITEM values,
   ''' '31/12/2018' and '20101231'. No lookup ties the two tables together.
   ''' </summary>
   Public Sub PopulaGridImpExpK255(ByRef DataGridView1 As DataGridView)
      Dim aRow As DataRow

      CriarEstruturaTabelaK255()
      Try
         DataGridView1.Columns.Clear()

         DB.ConnectionString = ConnectionStringSPED
         If DB.State = ConnectionState.Closed Then DB.Open()
         SQL = "select "
         SQL += "Ano            = '2018',"
         SQL += "Mes            = '12',"
         SQL += "DT_PROD_K250   = '31/12/2018',"
         SQL += "COD_ITEM_K250  = '20101231',"
         SQL += "DT_CONS        = '31/12/2018',"
         SQL += "COD_ITEM       = '20101231',"
         SQL += "QTD            = '134,2',"
         ' COD_INS_SUBST closes the list and, being the last fragment, carries no trailing comma.
         SQL += "COD_INS_SUBST  = '20101232'"

         cmd.CommandText = SQL
         RS = cmd.ExecuteReader
         While RS.Read
            aRow = DataSet.Tables("K255").NewRow
            aRow("Ano") = RS("Ano").ToString.Trim
            aRow("Mes") = RS("Mes").ToString.Trim
            aRow("DT_PROD_K250") = RS("DT_PROD_K250").ToString.Trim
            aRow("COD_ITEM_K250") = RS("COD_ITEM_K250").ToString.Trim
            aRow("DT_CONS") = RS("DT_CONS").ToString.Trim
            aRow("COD_ITEM") = RS("COD_ITEM").ToString.Trim
            aRow("QTD") = RS("QTD").ToString.Trim
            aRow("COD_INS_SUBST") = RS("COD_INS_SUBST").ToString.Trim

            DataSet.Tables("K255").Rows.Add(aRow)
         End While

         RS.Close()

         DataGridView1.DataSource = DataSet
         DataGridView1.DataMember = "K255"
      Catch ex As OleDbException
         MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
      Catch ex As Exception
         MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
      Finally
         If DB.State = ConnectionState.Open Then DB.Close()
      End Try
   End Sub

   ''' <summary>
   ''' Loads K260 with two date and quantity pairs, DT_SAIDA with QTD_SAIDA and DT_RET with QTD_RET.
   ''' Both pairs are copied as separate text fields, and no difference between them is computed.
   ''' </summary>
   Public Sub PopulaGridImpExpK260(ByRef DataGridView1 As DataGridView)
      Dim aRow As DataRow

      CriarEstruturaTabelaK260()
      Try
         DataGridView1.Columns.Clear()

         DB.ConnectionString = ConnectionStringSPED
         If DB.State = ConnectionState.Closed Then DB.Open()
         SQL = "select "
         SQL += "Ano            = '2018',"
         SQL += "Mes            = '12',"
         SQL += "COD_OP_OS      = '123321',"
         SQL += "COD_ITEM       = '123321',"
         SQL += "DT_SAIDA       = '31/12/2018',"
         SQL += "QTD_SAIDA      = '20,999992',"
         SQL += "DT_RET         = '31/12/2018',"
         ' The shorter spacing before = does not affect the alias, which stays QTD_RET.
         SQL += "QTD_RET      = '20,999992'"

         cmd.CommandText = SQL
         RS = cmd.ExecuteReader
         While RS.Read
            aRow = DataSet.Tables("K260").NewRow
            aRow("Ano") = RS("Ano").ToString.Trim
            aRow("Mes") = RS("Mes").ToString.Trim
            aRow("COD_OP_OS") = RS("COD_OP_OS").ToString.Trim
            aRow("COD_ITEM") = RS("COD_ITEM").ToString.Trim
            aRow("DT_SAIDA") = RS("DT_SAIDA").ToString.Trim
            aRow("QTD_SAIDA") = RS("QTD_SAIDA").ToString.Trim
            aRow("DT_RET") = RS("DT_RET").ToString.Trim
            aRow("QTD_RET") = RS("QTD_RET").ToString.Trim

            DataSet.Tables("K260").Rows.Add(aRow)
         End While

         RS.Close()

         DataGridView1.DataSource = DataSet
         DataGridView1.DataMember = "K260"
      Catch ex As OleDbException
         MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
      Catch ex As Exception
         MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
      Finally
         If DB.State = ConnectionState.Open Then DB.Close()
      End Try
   End Sub

   ''' <summary>
   ''' Loads K265, where QTD_CONS and QTD_RET belong to one COD_ITEM and are stored side by side as
   ''' text.
   ''' </summary>
   Public Sub PopulaGridImpExpK265(ByRef DataGridView1 As DataGridView)
      Dim aRow As DataRow

      CriarEstruturaTabelaK265()
      Try
         DataGridView1.Columns.Clear()

         DB.ConnectionString = ConnectionStringSPED
         If DB.State = ConnectionState.Closed Then DB.Open()
         SQL = "select "
         SQL += "Ano            = '2018',"
         SQL += "Mes            = '12',"
         SQL += "COD_ITEM       = '123321',"
         SQL += "QTD_CONS       = '20,999992',"
         SQL += "QTD_RET        = '20,999992'"

         cmd.CommandText = SQL
         RS = cmd.ExecuteReader
         While RS.Read
            aRow = DataSet.Tables("K265").NewRow
            aRow("Ano") = RS("Ano").ToString.Trim
            aRow("Mes") = RS("Mes").ToString.Trim
            aRow("COD_ITEM") = RS("COD_ITEM").ToString.Trim
            aRow("QTD_CONS") = RS("QTD_CONS").ToString.Trim
            ' QTD_RET here and QTD_RET in K260 are separate columns in separate tables, even
            ' though the select gives them the same value.
            aRow("QTD_RET") = RS("QTD_RET").ToString.Trim

            DataSet.Tables("K265").Rows.Add(aRow)
         End While

         RS.Close()

         DataGridView1.DataSource = DataSet
         DataGridView1.DataMember = "K265"
      Catch ex As OleDbException
         MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
      Catch ex As Exception
         MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
      Finally
         ' Finally also runs after either message box, so DB is closed after a failed load as well
         ' as after a successful one.
         If DB.State = ConnectionState.Open Then DB.Close()
      End Try
   End Sub
End Class
