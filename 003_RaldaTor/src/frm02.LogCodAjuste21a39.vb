' Keeps an audit trail for two groups of adjustment-code combo boxes on the form. Each function
' reads the codes now stored for the record named in txtIdentificacao and compares them with what
' the combos hold. When at least one stored code differs, it writes one row to
' TORROREXCaixaEntrada_LogAlteracao. The two functions share no state beyond the form's controls
' and the connection string and login from My.Settings. Because the logged values are the ones
' read from the table, the log shows prior values only when a function runs before the record is
' updated from the combos.
Imports System.Data.OleDb
Imports HtmlAgilityPack
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System
Imports System.Web.UI
Imports System.Security.Permissions
Imports System.Net.Dns

Partial Public Class frm02
    Inherits System.Windows.Forms.Form

#Region "SalvaDadosCombosUtilizaveisNosGriddsdoForm"

#Region "TelaCodAjuste"

#Region "CodAjuste"

#Region "CodAjuste2"
    ''' <summary>
    ''' Handles COD_AJ_APUR_21 to 29 against cmbCodAjuste_21 to 29 and logs them under the tab label
    ''' tabCodAjuste2. Returns the pipe-delimited list of changed fields, which is an empty string
    ''' when no row matches or nothing differs.
    ''' </summary>
    Private Function MontaCamposLogAlteracaoDadosCodAjuste2() As String
        Dim SQL As String
        Dim strCamposAlterados, strTodosCamposSalvos As String
        ' One command object serves both the select and the later insert, so its parameter list
        ' has to be reset between the two uses.
        Dim cmdAuxiliar As New OleDbCommand
        Dim dataAdapter As New OleDbDataAdapter
        Dim dataSet As New DataSet
        Dim chave As Integer = 0
        ' The connection is not opened here. Fill opens and closes a closed connection by itself,
        ' and the insert below opens it explicitly.
        Dim con As New OleDbConnection
        SQL = ""
        con.ConnectionString = My.Settings.ConnectionStringDB
        cmdAuxiliar.Connection = con
        strTodosCamposSalvos = ""
        strCamposAlterados = ""

        SQL = "select "
        SQL += " COD_AJ_APUR_21,"
        SQL += " COD_AJ_APUR_22,"
        SQL += " COD_AJ_APUR_23,"
        SQL += " COD_AJ_APUR_24,"
        SQL += " COD_AJ_APUR_25,"
        SQL += " COD_AJ_APUR_26,"
        SQL += " COD_AJ_APUR_27,"
        SQL += " COD_AJ_APUR_28,"
        SQL += " COD_AJ_APUR_29"
        SQL += " from TORROREXCaixaEntrada "
        ' OleDb binds ? placeholders by position. The names given to AddWithValue do not take part
        ' in binding; only the order in which parameters are added matters.
        SQL += " where Identificacao = ?"
        cmdAuxiliar.CommandText = SQL
        ' The text is trimmed so surrounding spaces in the box do not miss the row. The same
        ' trimmed text is stored later as CaixaEntrada in the log row.
        cmdAuxiliar.Parameters.AddWithValue("@Identificacao", txtIdentificacao.Text.Trim())
        dataAdapter.SelectCommand = cmdAuxiliar
        ' Fill leaves the connection closed again afterwards, which is why the insert branch
        ' checks the state and reopens it.
        dataAdapter.Fill(dataSet, "CaixaEntrada")
        ' With no matching row the loop body never runs, both strings stay empty and nothing is
        ' logged. If several rows match, their entries are concatenated into the same two strings.
        For chave = 0 To dataSet.Tables("CaixaEntrada").Rows.Count - 1
            'tab Cod_Ajuste 2
            strTodosCamposSalvos += "CodAjuste_21=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_21").ToString.Trim & "|"
            ' A change counts only when the stored value is non-empty and the combo shows some
            ' text. Filling a code that was empty, or clearing a combo, is never logged, though
            ' the snapshot above still records every stored value. Example: stored A and combo
            ' SelectedValue B give CamposAlterados CodAjuste_21=A|, while stored empty and combo B
            ' add nothing.
            If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_21").ToString.Trim <> "" And cmbCodAjuste_21.Text.Trim.Length <> 0 Then
                ' The comparison uses the combo's bound SelectedValue, not its displayed Text.
                ' Both sides are trimmed, so differences in whitespace alone do not count.
                If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_21").ToString.Trim <> cmbCodAjuste_21.SelectedValue.ToString.Trim Then
                    ' The old stored value is what gets recorded here, not the new combo value.
                    strCamposAlterados += "CodAjuste_21=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_21").ToString.Trim & "|"
                End If
            End If
            ' The same three-step pattern repeats for each column. A new column needs both an
            ' entry in the select list and a block here whose item name matches it exactly.
            strTodosCamposSalvos += "CodAjuste_22=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_22").ToString.Trim & "|"
            If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_22").ToString.Trim <> "" And cmbCodAjuste_22.Text.Trim.Length <> 0 Then
                If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_22").ToString.Trim <> cmbCodAjuste_22.SelectedValue.ToString.Trim Then
                    strCamposAlterados += "CodAjuste_22=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_22").ToString.Trim & "|"
                End If
            End If
            strTodosCamposSalvos += "CodAjuste_23=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_23").ToString.Trim & "|"
            If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_23").ToString.Trim <> "" And cmbCodAjuste_23.Text.Trim.Length <> 0 Then
                If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_23").ToString.Trim <> cmbCodAjuste_23.SelectedValue.ToString.Trim Then
                    strCamposAlterados += "CodAjuste_23=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_23").ToString.Trim & "|"
                End If
            End If
            strTodosCamposSalvos += "CodAjuste_24=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_24").ToString.Trim & "|"
            If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_24").ToString.Trim <> "" And cmbCodAjuste_24.Text.Trim.Length <> 0 Then
                If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_24").ToString.Trim <> cmbCodAjuste_24.SelectedValue.ToString.Trim Then
                    strCamposAlterados += "CodAjuste_24=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_24").ToString.Trim & "|"
                End If
            End If
            strTodosCamposSalvos += "CodAjuste_25=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_25").ToString.Trim & "|"
            If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_25").ToString.Trim <> "" And cmbCodAjuste_25.Text.Trim.Length <> 0 Then
                If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_25").ToString.Trim <> cmbCodAjuste_25.SelectedValue.ToString.Trim Then
                    strCamposAlterados += "CodAjuste_25=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_25").ToString.Trim & "|"
                End If
            End If
            strTodosCamposSalvos += "CodAjuste_26=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_26").ToString.Trim & "|"
            If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_26").ToString.Trim <> "" And cmbCodAjuste_26.Text.Trim.Length <> 0 Then
                If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_26").ToString.Trim <> cmbCodAjuste_26.SelectedValue.ToString.Trim Then
                    strCamposAlterados += "CodAjuste_26=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_26").ToString.Trim & "|"
                End If
            End If
            strTodosCamposSalvos += "CodAjuste_27=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_27").ToString.Trim & "|"
            If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_27").ToString.Trim <> "" And cmbCodAjuste_27.Text.Trim.Length <> 0 Then
                If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_27").ToString.Trim <> cmbCodAjuste_27.SelectedValue.ToString.Trim Then
                    strCamposAlterados += "CodAjuste_27=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_27").ToString.Trim & "|"
                End If
            End If
            strTodosCamposSalvos += "CodAjuste_28=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_28").ToString.Trim & "|"
            If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_28").ToString.Trim <> "" And cmbCodAjuste_28.Text.Trim.Length <> 0 Then
                If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_28").ToString.Trim <> cmbCodAjuste_28.SelectedValue.ToString.Trim Then
                    strCamposAlterados += "CodAjuste_28=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_28").ToString.Trim & "|"
                End If
            End If
            strTodosCamposSalvos += "CodAjuste_29=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_29").ToString.Trim & "|"
            If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_29").ToString.Trim <> "" And cmbCodAjuste_29.Text.Trim.Length <> 0 Then
                If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_29").ToString.Trim <> cmbCodAjuste_29.SelectedValue.ToString.Trim Then
                    strCamposAlterados += "CodAjuste_29=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_29").ToString.Trim & "|"
                End If
            End If
        Next

        ' The insert runs only when something changed. Every appended entry ends in a pipe, so the
        ' string is non-empty exactly when at least one difference was found.
        If strCamposAlterados.Trim.Length > 0 Then
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            ' One row per call holds the full snapshot and the changed subset together, keyed by
            ' record identification and tab label.
            SQL = "insert into TORROREXCaixaEntrada_LogAlteracao ("
            SQL += "Usuario,"
            SQL += "DataHora,"
            SQL += "CaixaEntrada,"
            SQL += "Aba,"
            SQL += "TodosCamposSalvos,"
            SQL += "CamposAlterados"
            SQL += ") values ("
            SQL += "?,"
            ' GETDATE() runs on the database server, so DataHora comes from the server clock
            ' rather than the client's.
            SQL += "GETDATE(),"
            SQL += "?,"
            SQL += "?,"
            SQL += "?,"
            SQL += "?"
            SQL += ")"
            cmdAuxiliar.CommandText = SQL
            ' Without clearing, the @Identificacao parameter from the select would bind to the
            ' first placeholder, Usuario, and shift every later value by one position.
            cmdAuxiliar.Parameters.Clear()
            ' If the login setting is Nothing, an empty string is logged as the user instead.
            cmdAuxiliar.Parameters.AddWithValue("@Usuario", If(My.Settings.UsuarioLogin, ""))
            cmdAuxiliar.Parameters.AddWithValue("@CaixaEntrada", txtIdentificacao.Text.Trim)
            ' The tab label is the only column that separates rows from this function from those
            ' written by the codes-30-to-39 function in the same table.
            cmdAuxiliar.Parameters.AddWithValue("@Aba", "tabCodAjuste2")
            cmdAuxiliar.Parameters.AddWithValue("@TodosCamposSalvos", strTodosCamposSalvos)
            cmdAuxiliar.Parameters.AddWithValue("@CamposAlterados", strCamposAlterados)
            ' Finally closes the connection whether or not the insert succeeds. Any exception from
            ' ExecuteNonQuery still propagates to the caller, and nothing is returned in that
            ' case.
            Try
                cmdAuxiliar.ExecuteNonQuery()
            Finally
                If con.State = ConnectionState.Open Then
                    con.Close()
                End If
            End Try
        End If

        ' The changed-field string comes back to the caller even when empty, so callers can tell
        ' whether a log row was written.
        Return strCamposAlterados

    End Function
#End Region

#Region "CodAjuste3"
    ''' <summary>
    ''' Same procedure as the function above, for COD_AJ_APUR_30 to 39 against cmbCodAjuste_30 to
    ''' 39, logged under tabCodAjuste3. The select lists ten columns here instead of nine.
    ''' </summary>
    Private Function MontaCamposLogAlteracaoDadosCodAjuste3() As String
        Dim SQL As String
        Dim strCamposAlterados, strTodosCamposSalvos As String
        Dim cmdAuxiliar As New OleDbCommand
        Dim dataAdapter As New OleDbDataAdapter
        Dim dataSet As New DataSet
        Dim chave As Integer = 0
        Dim con As New OleDbConnection
        SQL = ""
        con.ConnectionString = My.Settings.ConnectionStringDB
        cmdAuxiliar.Connection = con
        strTodosCamposSalvos = ""
        strCamposAlterados = ""

        SQL = "select "
        SQL += " COD_AJ_APUR_30,"
        SQL += " COD_AJ_APUR_31,"
        SQL += " COD_AJ_APUR_32,"
        SQL += " COD_AJ_APUR_33,"
        SQL += " COD_AJ_APUR_34,"
        SQL += " COD_AJ_APUR_35,"
        SQL += " COD_AJ_APUR_36,"
        SQL += " COD_AJ_APUR_37,"
        SQL += " COD_AJ_APUR_38,"
        SQL += " COD_AJ_APUR_39"
        SQL += " from TORROREXCaixaEntrada "
        SQL += " where Identificacao = ?"
        cmdAuxiliar.CommandText = SQL
        cmdAuxiliar.Parameters.AddWithValue("@Identificacao", txtIdentificacao.Text.Trim())
        dataAdapter.SelectCommand = cmdAuxiliar
        ' The table is again named CaixaEntrada inside a fresh DataSet, so it is independent of
        ' the other function's data.
        dataAdapter.Fill(dataSet, "CaixaEntrada")
        ' With no matching row nothing is compared or logged, and the function returns an empty
        ' string.
        For chave = 0 To dataSet.Tables("CaixaEntrada").Rows.Count - 1
            'tab Cod_Ajuste 3
            strTodosCamposSalvos += "CodAjuste_30=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_30").ToString.Trim & "|"
            ' As above, a change needs a non-empty stored value and non-empty combo text. Both
            ' strings end each entry with a pipe separator.
            If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_30").ToString.Trim <> "" And cmbCodAjuste_30.Text.Trim.Length <> 0 Then
                ' Codes 30 and 31 compare the stored value with the combo's displayed Text, not
                ' its SelectedValue. For these two, the visible text must equal the stored code
                ' for no change to be recorded.
                If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_30").ToString.Trim <> cmbCodAjuste_30.Text.Trim Then
                    strCamposAlterados += "CodAjuste_30=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_30").ToString.Trim & "|"
                End If
            End If
            strTodosCamposSalvos += "CodAjuste_31=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_31").ToString.Trim & "|"
            If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_31").ToString.Trim <> "" And cmbCodAjuste_31.Text.Trim.Length <> 0 Then
                If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_31").ToString.Trim <> cmbCodAjuste_31.Text.Trim Then
                    strCamposAlterados += "CodAjuste_31=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_31").ToString.Trim & "|"
                End If
            End If
            strTodosCamposSalvos += "CodAjuste_32=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_32").ToString.Trim & "|"
            If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_32").ToString.Trim <> "" And cmbCodAjuste_32.Text.Trim.Length <> 0 Then
                ' From code 32 onward the comparison switches to SelectedValue, matching the
                ' pattern used for codes 21 to 29.
                If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_32").ToString.Trim <> cmbCodAjuste_32.SelectedValue.ToString.Trim Then
                    strCamposAlterados += "CodAjuste_32=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_32").ToString.Trim & "|"
                End If
            End If
            strTodosCamposSalvos += "CodAjuste_33=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_33").ToString.Trim & "|"
            If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_33").ToString.Trim <> "" And cmbCodAjuste_33.Text.Trim.Length <> 0 Then
                If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_33").ToString.Trim <> cmbCodAjuste_33.SelectedValue.ToString.Trim Then
                    strCamposAlterados += "CodAjuste_33=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_33").ToString.Trim & "|"
                End If
            End If
            strTodosCamposSalvos += "CodAjuste_34=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_34").ToString.Trim & "|"
            If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_34").ToString.Trim <> "" And cmbCodAjuste_34.Text.Trim.Length <> 0 Then
                If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_34").ToString.Trim <> cmbCodAjuste_34.SelectedValue.ToString.Trim Then
                    strCamposAlterados += "CodAjuste_34=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_34").ToString.Trim & "|"
                End If
            End If
            strTodosCamposSalvos += "CodAjuste_35=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_35").ToString.Trim & "|"
            If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_35").ToString.Trim <> "" And cmbCodAjuste_35.Text.Trim.Length <> 0 Then
                If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_35").ToString.Trim <> cmbCodAjuste_35.SelectedValue.ToString.Trim Then
                    strCamposAlterados += "CodAjuste_35=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_35").ToString.Trim & "|"
                End If
            End If
            strTodosCamposSalvos += "CodAjuste_36=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_36").ToString.Trim & "|"
            If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_36").ToString.Trim <> "" And cmbCodAjuste_36.Text.Trim.Length <> 0 Then
                If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_36").ToString.Trim <> cmbCodAjuste_36.SelectedValue.ToString.Trim Then
                    strCamposAlterados += "CodAjuste_36=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_36").ToString.Trim & "|"
                End If
            End If
            strTodosCamposSalvos += "CodAjuste_37=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_37").ToString.Trim & "|"
            If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_37").ToString.Trim <> "" And cmbCodAjuste_37.Text.Trim.Length <> 0 Then
                If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_37").ToString.Trim <> cmbCodAjuste_37.SelectedValue.ToString.Trim Then
                    strCamposAlterados += "CodAjuste_37=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_37").ToString.Trim & "|"
                End If
            End If
            strTodosCamposSalvos += "CodAjuste_38=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_38").ToString.Trim & "|"
            If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_38").ToString.Trim <> "" And cmbCodAjuste_38.Text.Trim.Length <> 0 Then
                If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_38").ToString.Trim <> cmbCodAjuste_38.SelectedValue.ToString.Trim Then
                    strCamposAlterados += "CodAjuste_38=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_38").ToString.Trim & "|"
                End If
            End If
            strTodosCamposSalvos += "CodAjuste_39=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_39").ToString.Trim & "|"
            If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_39").ToString.Trim <> "" And cmbCodAjuste_39.Text.Trim.Length <> 0 Then
                If dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_39").ToString.Trim <> cmbCodAjuste_39.SelectedValue.ToString.Trim Then
                    strCamposAlterados += "CodAjuste_39=" & dataSet.Tables("CaixaEntrada").Rows(chave).Item("COD_AJ_APUR_39").ToString.Trim & "|"
                End If
            End If
        Next

        ' The log row is written only when at least one code differs, and the full snapshot goes
        ' into the same row.
        If strCamposAlterados.Trim.Length > 0 Then
            ' Fill has closed the connection again by this point, so it is reopened for the
            ' insert.
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            SQL = "insert into TORROREXCaixaEntrada_LogAlteracao ("
            SQL += "Usuario,"
            SQL += "DataHora,"
            SQL += "CaixaEntrada,"
            SQL += "Aba,"
            SQL += "TodosCamposSalvos,"
            SQL += "CamposAlterados"
            SQL += ") values ("
            SQL += "?,"
            SQL += "GETDATE(),"
            SQL += "?,"
            SQL += "?,"
            SQL += "?,"
            SQL += "?"
            SQL += ")"
            cmdAuxiliar.CommandText = SQL
            ' Clearing drops the select's @Identificacao so the five positional placeholders bind
            ' in the order added below.
            cmdAuxiliar.Parameters.Clear()
            cmdAuxiliar.Parameters.AddWithValue("@Usuario", If(My.Settings.UsuarioLogin, ""))
            cmdAuxiliar.Parameters.AddWithValue("@CaixaEntrada", txtIdentificacao.Text.Trim)
            ' This tab label keeps these rows apart from those written by the codes-21-to-29
            ' function.
            cmdAuxiliar.Parameters.AddWithValue("@Aba", "tabCodAjuste3")
            cmdAuxiliar.Parameters.AddWithValue("@TodosCamposSalvos", strTodosCamposSalvos)
            cmdAuxiliar.Parameters.AddWithValue("@CamposAlterados", strCamposAlterados)
            ' The connection is closed in Finally even on failure, and the error still reaches the
            ' caller.
            Try
                cmdAuxiliar.ExecuteNonQuery()
            Finally
                If con.State = ConnectionState.Open Then
                    con.Close()
                End If
            End Try
        End If

        ' An empty result means no row matched or no stored code differed from its combo.
        Return strCamposAlterados

    End Function
#End Region

#End Region

#End Region

#End Region

End Class
