' Records an audit trail for two groups of settings on this form: the SPED/Sefaz fields and the
' adjustment-code combo boxes. Each function reads the stored TORROREXCaixaEntrada row whose
' Identificacao matches the form and compares each column with its control. When at least one
' value differs, it inserts one row into TORROREXCaixaEntrada_LogAlteracao holding the user, the
' server time, the record, a fixed tab name, every stored value and the stored values that
' changed. The old values are read from the database, so each function must run before the form is
' saved.
Partial Public Class frm02
    Inherits System.Windows.Forms.Form

#Region "Funções"

    ''' <summary>
    ''' Call this before the screen values are written to TORROREXCaixaEntrada, since it compares
    ''' the saved row with the form; after the save nothing differs and nothing is logged.
    ''' </summary>
    Private Function MontaCamposLogAlteracaoDadosSPEDSefaz2() As String

        'Monta Log de Alterações:
        Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand
        Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
        Dim cn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        Dim i As Integer
        Dim ds As DataSet = New DataSet
        Dim strSQL As String = ""
        Dim strTodosCampos As String
        Dim strCamposAlterados As String

        ' The same connection and command are used for the read and for the insert, so the
        ' command's parameter list carries over from one to the other.
        cn.ConnectionString = My.Settings.ConnectionStringDB
        cm.Connection = cn

        strTodosCampos = ""
        strCamposAlterados = ""

        ' Selects only the columns this tab edits, so the loop can build the log from fixed column
        ' names.
        strSQL = "select "
        strSQL = strSQL & " LaudoGas55_ReducaoICMS,"
        strSQL = strSQL & " LaudoGas55_CodigoProduto,"
        strSQL = strSQL & " LaudoGas66_ReducaoICMS,"
        strSQL = strSQL & " LaudoGas66_CodigoProduto,"
        strSQL = strSQL & " AssumirCNPJPLU,"
        strSQL = strSQL & " NaoAplicarMateriaPrima0002,"
        strSQL = strSQL & " TipoLeiauteK010"
        strSQL = strSQL & " from TORROREXCaixaEntrada "

        strSQL = strSQL & " where Identificacao = ?"

        cm.CommandText = strSQL
        ' OleDb binds "?" placeholders by position, not by name, so the parameter name here is
        ' only a label.
        cm.Parameters.AddWithValue("@Identificacao", txtIdentificacao.Text.Trim)
        da.SelectCommand = cm
        ' Fill opens and closes the closed connection by itself, so no explicit Open is needed
        ' before the read.
        da.Fill(ds, "CaixaEntrada")

        ' With no matching row the loop does not run, both strings stay empty, nothing is inserted
        ' and an empty string is returned. With several matching rows the entries of each row are
        ' appended one after another.
        For i = 0 To ds.Tables("CaixaEntrada").Rows.Count - 1

            ' strTodosCampos gets every stored value as "Name=value|", whether it changed or not.
            ' This gives a full picture of the saved state.
            strTodosCampos &= "LaudoGas55_ReducaoICMS=" & ds.Tables("CaixaEntrada").Rows(i).Item("LaudoGas55_ReducaoICMS").ToString.Trim & "|"
            ' Only the stored (old) value is written to strCamposAlterados, never the new screen
            ' value. For example, stored "10" with the text box at "12" adds
            ' "LaudoGas55_ReducaoICMS=10|". A database null becomes "" through ToString, so it
            ' differs from any non-empty text.
            If ds.Tables("CaixaEntrada").Rows(i).Item("LaudoGas55_ReducaoICMS").ToString.Trim <> txtLaudoGas55_ReducaoICMS.Text.Trim Then
                strCamposAlterados &= "LaudoGas55_ReducaoICMS=" & ds.Tables("CaixaEntrada").Rows(i).Item("LaudoGas55_ReducaoICMS").ToString.Trim & "|"
            End If

            strTodosCampos &= "LaudoGas55_CodigoProduto=" & ds.Tables("CaixaEntrada").Rows(i).Item("LaudoGas55_CodigoProduto").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(i).Item("LaudoGas55_CodigoProduto").ToString.Trim <> txtLaudoGas55_CodigoProduto.Text.Trim Then
                strCamposAlterados &= "LaudoGas55_CodigoProduto=" & ds.Tables("CaixaEntrada").Rows(i).Item("LaudoGas55_CodigoProduto").ToString.Trim & "|"
            End If

            strTodosCampos &= "LaudoGas66_ReducaoICMS=" & ds.Tables("CaixaEntrada").Rows(i).Item("LaudoGas66_ReducaoICMS").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(i).Item("LaudoGas66_ReducaoICMS").ToString.Trim <> txtLaudoGas66_ReducaoICMS.Text.Trim Then
                strCamposAlterados &= "LaudoGas66_ReducaoICMS=" & ds.Tables("CaixaEntrada").Rows(i).Item("LaudoGas66_ReducaoICMS").ToString.Trim & "|"
            End If

            strTodosCampos &= "LaudoGas66_CodigoProduto=" & ds.Tables("CaixaEntrada").Rows(i).Item("LaudoGas66_CodigoProduto").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(i).Item("LaudoGas66_CodigoProduto").ToString.Trim <> txtLaudoGas66_CodigoProduto.Text.Trim Then
                strCamposAlterados &= "LaudoGas66_CodigoProduto=" & ds.Tables("CaixaEntrada").Rows(i).Item("LaudoGas66_CodigoProduto").ToString.Trim & "|"
            End If

            strTodosCampos &= "AssumirCNPJPLU=" & ds.Tables("CaixaEntrada").Rows(i).Item("AssumirCNPJPLU").ToString.Trim & "|"
            ' The checkbox is mapped to "S" or "N" before the comparison. A stored "S" with the
            ' box unchecked logs "AssumirCNPJPLU=S|". A null column reads as "", so it differs
            ' from both "S" and "N" and is logged as "AssumirCNPJPLU=|".
            If ds.Tables("CaixaEntrada").Rows(i).Item("AssumirCNPJPLU").ToString.Trim <> IIf(chkAssumirCNPJPLU.Checked, "S", "N") Then
                strCamposAlterados &= "AssumirCNPJPLU=" & ds.Tables("CaixaEntrada").Rows(i).Item("AssumirCNPJPLU").ToString.Trim & "|"
            End If

            strTodosCampos &= "NaoAplicarMateriaPrima0002=" & ds.Tables("CaixaEntrada").Rows(i).Item("NaoAplicarMateriaPrima0002").ToString.Trim & "|"
            If ds.Tables("CaixaEntrada").Rows(i).Item("NaoAplicarMateriaPrima0002").ToString.Trim <> IIf(chkNaoAplicarMateriaPrima0002.Checked, "S", "N") Then
                strCamposAlterados &= "NaoAplicarMateriaPrima0002=" & ds.Tables("CaixaEntrada").Rows(i).Item("NaoAplicarMateriaPrima0002").ToString.Trim & "|"
            End If

            strTodosCampos &= "TipoLeiauteK010=" & ds.Tables("CaixaEntrada").Rows(i).Item("TipoLeiauteK010").ToString.Trim & "|"
            ' Only the first character of the combo text is compared, so a combo text starting
            ' with "1" matches a stored "1". An empty combo gives "", which matches only an empty
            ' or null column.
            If ds.Tables("CaixaEntrada").Rows(i).Item("TipoLeiauteK010").ToString.Trim <> Mid(cmbTipoLeiauteK010.Text, 1, 1) Then
                strCamposAlterados &= "TipoLeiauteK010=" & ds.Tables("CaixaEntrada").Rows(i).Item("TipoLeiauteK010").ToString.Trim & "|"
            End If

        Next

        ' The log row is written only when at least one field differs, so saving unchanged data
        ' leaves no entry.
        If (strCamposAlterados.Trim.Length > 0) Then
            ' The connection is opened here for the insert, since Fill left it closed.
            If cn.State = ConnectionState.Closed Then cn.Open()
            strSQL = "insert into TORROREXCaixaEntrada_LogAlteracao ("
            strSQL = strSQL & "Usuario,"
            strSQL = strSQL & "DataHora,"
            strSQL = strSQL & "CaixaEntrada,"
            strSQL = strSQL & "Aba,"
            strSQL = strSQL & "TodosCamposSalvos,"
            strSQL = strSQL & "CamposAlterados"
            strSQL = strSQL & ") values ("
            strSQL = strSQL & "?,"
            ' The timestamp comes from the database server's clock, not the client's.
            strSQL = strSQL & "GETDATE(),"
            strSQL = strSQL & "?,"
            strSQL = strSQL & Funcoes.aspas("tabDadosSPEDSefaz2") & ","
            strSQL = strSQL & "?,"
            strSQL = strSQL & "?"
            strSQL = strSQL & ")"

            cm.CommandText = strSQL
            ' The Identificacao parameter from the select is still on the command. Without Clear
            ' there would be five values for four positional placeholders, and the first would
            ' bind to Usuario.
            cm.Parameters.Clear()
            cm.Parameters.AddWithValue("@Usuario", My.Settings.UsuarioLogin)
            cm.Parameters.AddWithValue("@CaixaEntrada", txtIdentificacao.Text.Trim)
            cm.Parameters.AddWithValue("@TodosCamposSalvos", strTodosCampos)
            cm.Parameters.AddWithValue("@CamposAlterados", strCamposAlterados)
            ' The Finally block closes the connection even when the insert throws. The exception
            ' still reaches the caller.
            Try
                cm.ExecuteNonQuery()
            Finally
                If cn.State = ConnectionState.Open Then cn.Close()
            End Try
        End If

        ' Returns the old values of the changed fields, or an empty string when nothing differed
        ' or no row was found.
        Return strCamposAlterados

    End Function

    ''' <summary>
    ''' Does the same compare-and-log work for the adjustment-code combos. It records them under the
    ''' tab name "tabCodAjuste1" and logs them with the keys CodAjuste_NN.
    ''' </summary>
    Private Function MontaCamposLogAlteracaoDadosCodAjuste1() As String

        'Monta Log de Alterações:
        Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand
        Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
        Dim cn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        Dim i As Integer
        Dim ds As DataSet = New DataSet
        Dim strSQL As String = ""
        Dim strTodosCampos As String
        Dim strCamposAlterados As String

        cn.ConnectionString = My.Settings.ConnectionStringDB
        cm.Connection = cn

        strTodosCampos = ""
        strCamposAlterados = ""

        strSQL = "select "
        ' The aliases give columns 11 and 12 the same COD_AJ_APUR_NN form as the others, so the
        ' loop reads every value by a uniform name.
        strSQL = strSQL & " COD_AJ_APUR_11 = COD_AJ_APUR,"
        strSQL = strSQL & " COD_AJ_APUR_12 = COD_AJ_APUR_ENTRADA,"
        strSQL = strSQL & " COD_AJ_APUR_13,"
        strSQL = strSQL & " COD_AJ_APUR_15,"
        strSQL = strSQL & " COD_AJ_APUR_16,"
        strSQL = strSQL & " COD_AJ_APUR_17,"
        strSQL = strSQL & " COD_AJ_APUR_18,"
        strSQL = strSQL & " COD_AJ_APUR_19,"
        strSQL = strSQL & " COD_AJ_APUR_20"
        strSQL = strSQL & " from TORROREXCaixaEntrada "

        strSQL = strSQL & " where Identificacao = ?"

        cm.CommandText = strSQL
        cm.Parameters.AddWithValue("@Identificacao", txtIdentificacao.Text.Trim)
        da.SelectCommand = cm
        da.Fill(ds, "CaixaEntrada")

        ' Each block below appends to strTodosCampos unconditionally, but compares only when both
        ' sides hold something.
        For i = 0 To ds.Tables("CaixaEntrada").Rows.Count - 1

            ' The log key uses the CodAjuste_NN name of the combo, not the column name. For
            ' example, the value of COD_AJ_APUR_ENTRADA is logged as "CodAjuste_12=".
            strTodosCampos &= "CodAjuste_11=" & ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_11").ToString.Trim & "|"
            ' A change is considered only when the stored code is non-empty and the combo shows
            ' text. A code newly chosen over an empty column is not logged, and neither is a combo
            ' cleared over a stored code.
            If ((ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_11").ToString.Trim <> "") And (cmbCodAjuste_11.Text.Trim.Length <> 0)) Then
                ' The comparison uses SelectedValue, not the displayed Text, so the stored code is
                ' matched against the combo's bound value. A stored "A" with SelectedValue "B"
                ' logs "CodAjuste_11=A|".
                If ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_11").ToString.Trim <> cmbCodAjuste_11.SelectedValue.ToString.Trim Then
                    strCamposAlterados &= "CodAjuste_11=" & ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_11").ToString.Trim & "|"
                End If
            End If

            strTodosCampos &= "CodAjuste_12=" & ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_12").ToString.Trim & "|"
            If ((ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_12").ToString.Trim <> "") And (cmbCodAjuste_12.Text.Trim.Length <> 0)) Then
                If ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_12").ToString.Trim <> cmbCodAjuste_12.SelectedValue.ToString.Trim Then
                    strCamposAlterados &= "CodAjuste_12=" & ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_12").ToString.Trim & "|"
                End If
            End If

            strTodosCampos &= "CodAjuste_13=" & ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_13").ToString.Trim & "|"
            If ((ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_13").ToString.Trim <> "") And (cmbCodAjuste_13.Text.Trim.Length <> 0)) Then
                If ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_13").ToString.Trim <> cmbCodAjuste_13.SelectedValue.ToString.Trim Then
                    strCamposAlterados &= "CodAjuste_13=" & ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_13").ToString.Trim & "|"
                End If
            End If

            strTodosCampos &= "CodAjuste_15=" & ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_15").ToString.Trim & "|"
            If ((ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_15").ToString.Trim <> "") And (cmbCodAjuste_15.Text.Trim.Length <> 0)) Then
                If ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_15").ToString.Trim <> cmbCodAjuste_15.SelectedValue.ToString.Trim Then
                    strCamposAlterados &= "CodAjuste_15=" & ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_15").ToString.Trim & "|"
                End If
            End If

            strTodosCampos &= "CodAjuste_16=" & ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_16").ToString.Trim & "|"
            If ((ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_16").ToString.Trim <> "") And (cmbCodAjuste_16.Text.Trim.Length <> 0)) Then
                If ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_16").ToString.Trim <> cmbCodAjuste_16.SelectedValue.ToString.Trim Then
                    strCamposAlterados &= "CodAjuste_16=" & ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_16").ToString.Trim & "|"
                End If
            End If

            strTodosCampos &= "CodAjuste_17=" & ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_17").ToString.Trim & "|"
            If ((ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_17").ToString.Trim <> "") And (cmbCodAjuste_17.Text.Trim.Length <> 0)) Then
                If ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_17").ToString.Trim <> cmbCodAjuste_17.SelectedValue.ToString.Trim Then
                    strCamposAlterados &= "CodAjuste_17=" & ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_17").ToString.Trim & "|"
                End If
            End If

            strTodosCampos &= "CodAjuste_18=" & ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_18").ToString.Trim & "|"
            If ((ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_18").ToString.Trim <> "") And (cmbCodAjuste_18.Text.Trim.Length <> 0)) Then
                If ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_18").ToString.Trim <> cmbCodAjuste_18.SelectedValue.ToString.Trim Then
                    strCamposAlterados &= "CodAjuste_18=" & ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_18").ToString.Trim & "|"
                End If
            End If

            strTodosCampos &= "CodAjuste_19=" & ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_19").ToString.Trim & "|"
            If ((ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_19").ToString.Trim <> "") And (cmbCodAjuste_19.Text.Trim.Length <> 0)) Then
                If ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_19").ToString.Trim <> cmbCodAjuste_19.SelectedValue.ToString.Trim Then
                    strCamposAlterados &= "CodAjuste_19=" & ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_19").ToString.Trim & "|"
                End If
            End If

            strTodosCampos &= "CodAjuste_20=" & ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_20").ToString.Trim & "|"
            If ((ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_20").ToString.Trim <> "") And (cmbCodAjuste_20.Text.Trim.Length <> 0)) Then
                If ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_20").ToString.Trim <> cmbCodAjuste_20.SelectedValue.ToString.Trim Then
                    strCamposAlterados &= "CodAjuste_20=" & ds.Tables("CaixaEntrada").Rows(i).Item("COD_AJ_APUR_20").ToString.Trim & "|"
                End If
            End If

        Next

        ' As in the SPED function, the log row is inserted only when at least one code differs.
        ' Codes skipped by the non-empty guard never trigger it.
        If (strCamposAlterados.Trim.Length > 0) Then
            If cn.State = ConnectionState.Closed Then cn.Open()
            strSQL = "insert into TORROREXCaixaEntrada_LogAlteracao ("
            strSQL = strSQL & "Usuario,"
            strSQL = strSQL & "DataHora,"
            strSQL = strSQL & "CaixaEntrada,"
            strSQL = strSQL & "Aba,"
            strSQL = strSQL & "TodosCamposSalvos,"
            strSQL = strSQL & "CamposAlterados"
            strSQL = strSQL & ") values ("
            strSQL = strSQL & "?,"
            strSQL = strSQL & "GETDATE(),"
            strSQL = strSQL & "?,"
            ' This tab name marks the log rows as coming from the adjustment-code group. This lets
            ' them be told apart from rows written under "tabDadosSPEDSefaz2".
            strSQL = strSQL & Funcoes.aspas("tabCodAjuste1") & ","
            strSQL = strSQL & "?,"
            strSQL = strSQL & "?"
            strSQL = strSQL & ")"

            cm.CommandText = strSQL
            ' The parameters are cleared so the select's Identificacao value does not take the
            ' first positional slot.
            cm.Parameters.Clear()
            cm.Parameters.AddWithValue("@Usuario", My.Settings.UsuarioLogin)
            cm.Parameters.AddWithValue("@CaixaEntrada", txtIdentificacao.Text.Trim)
            cm.Parameters.AddWithValue("@TodosCamposSalvos", strTodosCampos)
            cm.Parameters.AddWithValue("@CamposAlterados", strCamposAlterados)
            Try
                cm.ExecuteNonQuery()
            Finally
                If cn.State = ConnectionState.Open Then cn.Close()
            End Try
        End If

        ' An empty result means no row was inserted: either nothing differed or the guards skipped
        ' every code.
        Return strCamposAlterados

    End Function

#End Region

End Class
