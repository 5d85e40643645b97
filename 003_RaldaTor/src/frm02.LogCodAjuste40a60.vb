' Compares a selected entry's stored adjustment codes and substitute-taxpayer registrations with
' what the form currently shows, and writes one audit row into TORROREXCaixaEntrada_LogAlteracao
' per detected difference. Each routine reads the saved values through its own connection and
' command, keyed by the trimmed txtIdentificacao text. It builds a pipe-delimited snapshot of
' every saved value and a second string holding only the entries that differ. The insert runs only
' when that second string is non-empty, and the string is returned so the caller can tell whether
' anything was logged. The toggle handler at the end shows or hides a help panel.
Imports System.Data.OleDb

Partial Public Class frm02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks adjustment columns COD_AJ_APUR_40 through COD_AJ_APUR_50 against combo boxes
    ''' cmbCodAjuste_40 to cmbCodAjuste_50. It returns the saved values of the codes that differ, or
    ''' an empty string when nothing differs or no row matches.
    ''' </summary>
    Private Function MontaCamposLogAlteracaoDadosCodAjuste4() As String
        Dim insert, insertGravacaoAtual, nmcampodepois As String
        Dim adpLog As New OleDbDataAdapter
        Dim cmdgravaLog As New OleDb.OleDbCommand
        Dim conLog As New OleDbConnection
        Dim dstLog As New DataSet()

        insert = ""
        ' The connection is only configured here and not opened. The data adapter's Fill opens and
        ' closes it on its own, which is why the insert branch below must open it again.
        conLog.ConnectionString = My.MySettings.Default.ConnectionStringDB
        cmdgravaLog.Connection = conLog
        insertGravacaoAtual = ""
        nmcampodepois = ""
        insert = "select "
        insert += " COD_AJ_APUR_40,"
        insert += " COD_AJ_APUR_41,"
        insert += " COD_AJ_APUR_42,"
        insert += " COD_AJ_APUR_43,"
        insert += " COD_AJ_APUR_44,"
        insert += " COD_AJ_APUR_45,"
        insert += " COD_AJ_APUR_46,"
        insert += " COD_AJ_APUR_47,"
        insert += " COD_AJ_APUR_48,"
        insert += " COD_AJ_APUR_49,"
        insert += " COD_AJ_APUR_50"
        insert += " from TORROREXCaixaEntrada "
        insert = insert + " where Identificacao = ?"
        cmdgravaLog.CommandText = insert
        ' OleDb matches "?" placeholders by position, not by name. Later commands on this same
        ' object must clear this parameter first.
        cmdgravaLog.Parameters.AddWithValue("@Identificacao", txtIdentificacao.Text.Trim)
        adpLog.SelectCommand = cmdgravaLog
        ' An identification with no saved row gives an empty table. The loop then never runs, both
        ' strings stay empty, and no log row is written.
        adpLog.Fill(dstLog, "CaixaEntrada")
        For i = 0 To dstLog.Tables("CaixaEntrada").Rows.Count - 1
            ' Every saved value goes into the full snapshot, including blank ones. With column 40
            ' holding "A1", the snapshot starts "CodAjuste_40=A1|", and one row gives eleven such
            ' pairs in column order.
            insertGravacaoAtual += "CodAjuste_40=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_40").ToString.Trim & "|"
            ' A difference counts only when both the saved value and the combo text are non-blank.
            ' Clearing a combo, or filling one whose saved value is blank, is never recorded as a
            ' change.
            If (Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_40").ToString.Trim = "") And (Not cmbCodAjuste_40.Text.Trim.Length = 0) Then
                ' The comparison uses the combo's SelectedValue, not its displayed Text, so it
                ' compares codes rather than descriptions.
                If Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_40").ToString.Trim = cmbCodAjuste_40.SelectedValue.ToString.Trim Then
                    ' The saved (previous) value is what gets recorded. Saved "A1" with selected
                    ' "B2" appends "CodAjuste_40=A1|", and the new value "B2" appears nowhere in
                    ' the log.
                    nmcampodepois += "CodAjuste_40=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_40").ToString.Trim & "|"
                End If
            End If
            insertGravacaoAtual += "CodAjuste_41=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_41").ToString.Trim & "|"
            If (Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_41").ToString.Trim = "") And (Not cmbCodAjuste_41.Text.Trim.Length = 0) Then
                If Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_41").ToString.Trim = cmbCodAjuste_41.SelectedValue.ToString.Trim Then
                    nmcampodepois += "CodAjuste_41=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_41").ToString.Trim & "|"
                End If
            End If
            insertGravacaoAtual += "CodAjuste_42=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_42").ToString.Trim & "|"
            If (Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_42").ToString.Trim = "") And (Not cmbCodAjuste_42.Text.Trim.Length = 0) Then
                If Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_42").ToString.Trim = cmbCodAjuste_42.SelectedValue.ToString.Trim Then
                    nmcampodepois += "CodAjuste_42=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_42").ToString.Trim & "|"
                End If
            End If
            insertGravacaoAtual += "CodAjuste_43=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_43").ToString.Trim & "|"
            If (Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_43").ToString.Trim = "") And (Not cmbCodAjuste_43.Text.Trim.Length = 0) Then
                If Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_43").ToString.Trim = cmbCodAjuste_43.SelectedValue.ToString.Trim Then
                    nmcampodepois += "CodAjuste_43=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_43").ToString.Trim & "|"
                End If
            End If
            insertGravacaoAtual += "CodAjuste_44=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_44").ToString.Trim & "|"
            If (Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_44").ToString.Trim = "") And (Not cmbCodAjuste_44.Text.Trim.Length = 0) Then
                If Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_44").ToString.Trim = cmbCodAjuste_44.SelectedValue.ToString.Trim Then
                    nmcampodepois += "CodAjuste_44=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_44").ToString.Trim & "|"
                End If
            End If
            insertGravacaoAtual += "CodAjuste_45=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_45").ToString.Trim & "|"
            If (Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_45").ToString.Trim = "") And (Not cmbCodAjuste_45.Text.Trim.Length = 0) Then
                If Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_45").ToString.Trim = cmbCodAjuste_45.SelectedValue.ToString.Trim Then
                    nmcampodepois += "CodAjuste_45=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_45").ToString.Trim & "|"
                End If
            End If
            insertGravacaoAtual += "CodAjuste_46=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_46").ToString.Trim & "|"
            If (Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_46").ToString.Trim = "") And (Not cmbCodAjuste_46.Text.Trim.Length = 0) Then
                If Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_46").ToString.Trim = cmbCodAjuste_46.SelectedValue.ToString.Trim Then
                    nmcampodepois += "CodAjuste_46=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_46").ToString.Trim & "|"
                End If
            End If
            insertGravacaoAtual += "CodAjuste_47=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_47").ToString.Trim & "|"
            If (Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_47").ToString.Trim = "") And (Not cmbCodAjuste_47.Text.Trim.Length = 0) Then
                If Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_47").ToString.Trim = cmbCodAjuste_47.SelectedValue.ToString.Trim Then
                    nmcampodepois += "CodAjuste_47=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_47").ToString.Trim & "|"
                End If
            End If
            insertGravacaoAtual += "CodAjuste_48=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_48").ToString.Trim & "|"
            If (Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_48").ToString.Trim = "") And (Not cmbCodAjuste_48.Text.Trim.Length = 0) Then
                If Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_48").ToString.Trim = cmbCodAjuste_48.SelectedValue.ToString.Trim Then
                    nmcampodepois += "CodAjuste_48=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_48").ToString.Trim & "|"
                End If
            End If
            insertGravacaoAtual += "CodAjuste_49=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_49").ToString.Trim & "|"
            If (Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_49").ToString.Trim = "") And (Not cmbCodAjuste_49.Text.Trim.Length = 0) Then
                If Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_49").ToString.Trim = cmbCodAjuste_49.SelectedValue.ToString.Trim Then
                    nmcampodepois += "CodAjuste_49=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_49").ToString.Trim & "|"
                End If
            End If
            insertGravacaoAtual += "CodAjuste_50=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_50").ToString.Trim & "|"
            If (Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_50").ToString.Trim = "") And (Not cmbCodAjuste_50.Text.Trim.Length = 0) Then
                If Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_50").ToString.Trim = cmbCodAjuste_50.SelectedValue.ToString.Trim Then
                    nmcampodepois += "CodAjuste_50=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_50").ToString.Trim & "|"
                End If
            End If
        Next
        ' A log row is written only when at least one column differed, so saving the tab unchanged
        ' leaves no audit entry.
        If nmcampodepois.Trim.Length > 0 Then
            If conLog.State = ConnectionState.Closed Then
                conLog.Open()
            End If
            insert = "insert into TORROREXCaixaEntrada_LogAlteracao ("
            insert += "Usuario,"
            insert += "DataHora,"
            insert += "CaixaEntrada,"
            insert += "Aba,"
            insert += "TodosCamposSalvos,"
            insert += "CamposAlterados"
            insert += ") values ("
            insert = insert + "?,"
            ' The timestamp comes from the database server's GETDATE(), not from the client clock.
            insert += "GETDATE(),"
            insert = insert + "?,"
            ' The tab name is written into the SQL text rather than bound as a parameter. That is
            ' why only four "?" placeholders need values below.
            insert = insert & Funcoes.aspas("tabCodAjuste4") & ","
            insert = insert + "?,"
            insert = insert + "?"
            insert += ")"
            cmdgravaLog.CommandText = insert
            ' The command still holds the @Identificacao parameter from the select. Without
            ' clearing it, that value would bind to the first "?" and shift every value by one
            ' position.
            cmdgravaLog.Parameters.Clear()
            ' The parameters are added in the exact order of the "?" placeholders: user, entry id,
            ' full snapshot, changed fields.
            cmdgravaLog.Parameters.AddWithValue("@Usuario", My.MySettings.Default.UsuarioLogin)
            cmdgravaLog.Parameters.AddWithValue("@CaixaEntrada", txtIdentificacao.Text.Trim)
            cmdgravaLog.Parameters.AddWithValue("@TodosCamposSalvos", insertGravacaoAtual)
            cmdgravaLog.Parameters.AddWithValue("@CamposAlterados", nmcampodepois)
            ' The connection is closed even if the insert throws, and the exception still reaches
            ' the caller.
            Try
                cmdgravaLog.ExecuteNonQuery()
            Finally
                If conLog.State = ConnectionState.Open Then
                    conLog.Close()
                End If
            End Try
        End If
        ' The returned string is the same text stored in CamposAlterados, or an empty string when
        ' no insert happened.
        Return nmcampodepois
    End Function
    ''' <summary>
    ''' Works the same way as the routine for columns 40–50, but covers COD_AJ_APUR_51 to
    ''' COD_AJ_APUR_54 with cmbCodAjuste_51 to cmbCodAjuste_54 and logs under the tab name
    ''' "tabCodAjuste5".
    ''' </summary>
    Private Function MontaCamposLogAlteracaoDadosCodAjuste5() As String
        Dim insert, insertGravacaoAtual, nmcampodepois As String
        Dim adpLog As New OleDbDataAdapter
        Dim cmdgravaLog As New OleDb.OleDbCommand
        Dim conLog As New OleDbConnection
        Dim dstLog As New DataSet()

        insert = ""
        conLog.ConnectionString = My.MySettings.Default.ConnectionStringDB
        cmdgravaLog.Connection = conLog
        insertGravacaoAtual = ""
        nmcampodepois = ""
        insert = "select "
        insert += " COD_AJ_APUR_51,"
        insert += " COD_AJ_APUR_52,"
        insert += " COD_AJ_APUR_53,"
        insert += " COD_AJ_APUR_54"
        insert += " from TORROREXCaixaEntrada "
        insert = insert + " where Identificacao = ?"
        cmdgravaLog.CommandText = insert
        cmdgravaLog.Parameters.AddWithValue("@Identificacao", txtIdentificacao.Text.Trim)
        adpLog.SelectCommand = cmdgravaLog
        ' An unmatched identification leaves the table empty, so the method returns an empty
        ' string without writing anything.
        adpLog.Fill(dstLog, "CaixaEntrada")
        For i = 0 To dstLog.Tables("CaixaEntrada").Rows.Count - 1
            insertGravacaoAtual += "CodAjuste_51=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_51").ToString.Trim & "|"
            ' As in the routine for columns 40–50, a blank saved value or a blank combo means the
            ' column never counts as changed.
            If (Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_51").ToString.Trim = "") And (Not cmbCodAjuste_51.Text.Trim.Length = 0) Then
                If Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_51").ToString.Trim = cmbCodAjuste_51.SelectedValue.ToString.Trim Then
                    ' Here too the previously saved code is recorded, not the newly selected one.
                    nmcampodepois += "CodAjuste_51=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_51").ToString.Trim & "|"
                End If
            End If
            insertGravacaoAtual += "CodAjuste_52=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_52").ToString.Trim & "|"
            If (Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_52").ToString.Trim = "") And (Not cmbCodAjuste_52.Text.Trim.Length = 0) Then
                If Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_52").ToString.Trim = cmbCodAjuste_52.SelectedValue.ToString.Trim Then
                    nmcampodepois += "CodAjuste_52=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_52").ToString.Trim & "|"
                End If
            End If
            insertGravacaoAtual += "CodAjuste_53=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_53").ToString.Trim & "|"
            If (Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_53").ToString.Trim = "") And (Not cmbCodAjuste_53.Text.Trim.Length = 0) Then
                If Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_53").ToString.Trim = cmbCodAjuste_53.SelectedValue.ToString.Trim Then
                    nmcampodepois += "CodAjuste_53=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_53").ToString.Trim & "|"
                End If
            End If
            insertGravacaoAtual += "CodAjuste_54=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_54").ToString.Trim & "|"
            If (Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_54").ToString.Trim = "") And (Not cmbCodAjuste_54.Text.Trim.Length = 0) Then
                If Not dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_54").ToString.Trim = cmbCodAjuste_54.SelectedValue.ToString.Trim Then
                    nmcampodepois += "CodAjuste_54=" & dstLog.Tables("CaixaEntrada").Rows(i)("COD_AJ_APUR_54").ToString.Trim & "|"
                End If
            End If
        Next
        ' The connection was left closed by Fill, so it is reopened here only when there is
        ' something to insert.
        If nmcampodepois.Trim.Length > 0 Then
            If conLog.State = ConnectionState.Closed Then
                conLog.Open()
            End If
            insert = "insert into TORROREXCaixaEntrada_LogAlteracao ("
            insert += "Usuario,"
            insert += "DataHora,"
            insert += "CaixaEntrada,"
            insert += "Aba,"
            insert += "TodosCamposSalvos,"
            insert += "CamposAlterados"
            insert += ") values ("
            insert = insert + "?,"
            insert += "GETDATE(),"
            insert = insert + "?,"
            ' This tab name separates these log rows from those written for columns 40–50, which
            ' share the same log table.
            insert = insert & Funcoes.aspas("tabCodAjuste5") & ","
            insert = insert + "?,"
            insert = insert + "?"
            insert += ")"
            cmdgravaLog.CommandText = insert
            cmdgravaLog.Parameters.Clear()
            cmdgravaLog.Parameters.AddWithValue("@Usuario", My.MySettings.Default.UsuarioLogin)
            cmdgravaLog.Parameters.AddWithValue("@CaixaEntrada", txtIdentificacao.Text.Trim)
            cmdgravaLog.Parameters.AddWithValue("@TodosCamposSalvos", insertGravacaoAtual)
            cmdgravaLog.Parameters.AddWithValue("@CamposAlterados", nmcampodepois)
            Try
                cmdgravaLog.ExecuteNonQuery()
            Finally
                If conLog.State = ConnectionState.Open Then
                    conLog.Close()
                End If
            End Try
        End If
        Return nmcampodepois
    End Function
    ''' <summary>
    ''' Matches each saved substitute-taxpayer registration for the entry to a row in DataGridView2
    ''' by UF and inscricaorg. It writes one log row for each registration whose grid version
    ''' differs from the saved one.
    ''' </summary>
    Private Function MontaCamposLogAlteracaoDadosInscSubstTributario() As String
        Dim adpLog As New OleDbDataAdapter
        Dim cmdgravaLog As New OleDb.OleDbCommand
        Dim cmdgravaLogaux As New OleDb.OleDbCommand
        Dim conLog As New OleDbConnection
        Dim dstLog As New DataSet()
        Dim insert As String = ""

        conLog.ConnectionString = My.MySettings.Default.ConnectionStringDB
        cmdgravaLog.Connection = conLog
        ' The connection is opened explicitly because ExecuteReader, unlike the adapter's Fill,
        ' needs an already-open connection.
        If conLog.State = ConnectionState.Closed Then
            conLog.Open()
        End If
        Dim itemantes As String = ""
        Dim itemSalvo As String = ""
        Dim itemAtual As String = ""
        Dim itemdepois As String = ""
        insert = "select "
        insert += " UF,"
        insert += " inscricaorg,"
        insert += " VigenciaInicial,"
        insert += " VigenciaFinal"
        insert += " from TORROREXCaixaEntradaUFSubs "
        insert = insert + " where Identificacao = ?"
        cmdgravaLog.CommandText = insert
        cmdgravaLog.Parameters.AddWithValue("@Identificacao", txtIdentificacao.Text.Trim)
        Dim reader As OleDbDataReader = Nothing
        Try
            reader = cmdgravaLog.ExecuteReader()
            Dim sair As Boolean
            While reader.Read
                itemantes = ""
                itemdepois = ""
                itemAtual = ""
                ' Builds a canonical string for the saved row. Both validity dates are parsed with
                ' CDate and reformatted as dd/MM/yyyy, so the grid rows built the same way can be
                ' compared as plain strings.
                itemAtual = "UF=" + reader("UF").ToString.Trim + "|InscricaoRG=" + reader("inscricaorg").ToString.Trim + "|VigenciaInicial=" + Format(CDate(reader("VigenciaInicial").ToString.Trim), "dd/MM/yyyy") + "|VigenciaFinal=" + Format(CDate(reader("VigenciaFinal").ToString.Trim), "dd/MM/yyyy")
                ' Scans the grid from the top and stops at the first row with the same UF and
                ' inscricaorg. If there is no match, itemdepois stays an empty string.
                For i = 0 To DataGridView2.RowCount - 1
                    ' Rows with an empty or blank UF cell are skipped, such as the grid's blank
                    ' new-entry row.
                    If Not DataGridView2.Rows(i).Cells("UF").Value Is Nothing Then
                        If Not DataGridView2.Rows(i).Cells("UF").Value.ToString.Trim = "" Then
                            sair = DataGridView2.Rows(i).Cells("UF").Value.ToString.Trim = reader("UF").ToString.Trim And DataGridView2.Rows(i).Cells("inscricaorg").Value.ToString.Trim = reader("inscricaorg").ToString.Trim
                            If sair Then
                                ' The grid version is formatted exactly like itemAtual. Two rows
                                ' that differ only in how their dates were typed therefore compare
                                ' as equal after reformatting.
                                itemdepois = "UF=" + DataGridView2.Rows(i).Cells("UF").Value.ToString.Trim + "|InscricaoRG=" + DataGridView2.Rows(i).Cells("inscricaorg").Value.ToString.Trim + "|VigenciaInicial=" + Format(CDate(DataGridView2.Rows(i).Cells("VigenciaInicial").Value.ToString.Trim), "dd/MM/yyyy") + "|VigenciaFinal=" + Format(CDate(DataGridView2.Rows(i).Cells("VigenciaFinal").Value.ToString.Trim), "dd/MM/yyyy")
                                Exit For
                            End If
                        End If
                    End If
                Next
                itemSalvo = itemAtual
                ' If only VigenciaFinal was edited in the grid, the two strings differ and the
                ' grid version becomes the changed value. If the strings match, itemantes keeps
                ' the empty string it was reset to.
                sair = itemAtual <> itemdepois
                If sair Then
                    ' A saved registration with no matching grid row has an empty itemdepois, so
                    ' itemantes is also empty and nothing is logged for it.
                    itemantes = itemdepois
                End If
                ' Only a non-empty changed value triggers an insert, so rows that are unchanged or
                ' unmatched produce no log entry.
                sair = itemantes.Trim.Length > 0
                If sair Then
                    ' The insert uses a second command, which leaves the command that produced the
                    ' open reader untouched.
                    cmdgravaLogaux.Connection = conLog
                    If conLog.State = ConnectionState.Closed Then
                        conLog.Open()
                    End If
                    insert = "insert into TORROREXCaixaEntrada_LogAlteracao ("
                    insert += "Usuario,"
                    insert += "DataHora,"
                    insert += "CaixaEntrada,"
                    insert += "Aba,"
                    insert += "TodosCamposSalvos,"
                    insert += "CamposAlterados"
                    insert += ") values ("
                    insert = insert + "?,"
                    insert += "GETDATE(),"
                    insert = insert + "?,"
                    ' The fixed tab name marks these log rows as substitute-taxpayer registration
                    ' changes.
                    insert = insert & Funcoes.aspas("tabInscSubstTributario") & ","
                    insert = insert + "?,"
                    insert = insert + "?"
                    insert += ")"
                    cmdgravaLogaux.CommandText = insert
                    cmdgravaLogaux.Parameters.Clear()
                    cmdgravaLogaux.Parameters.AddWithValue("@Usuario", My.MySettings.Default.UsuarioLogin)
                    cmdgravaLogaux.Parameters.AddWithValue("@CaixaEntrada", txtIdentificacao.Text.Trim)
                    cmdgravaLogaux.Parameters.AddWithValue("@TodosCamposSalvos", itemSalvo)
                    cmdgravaLogaux.Parameters.AddWithValue("@CamposAlterados", itemantes)
                    cmdgravaLogaux.ExecuteNonQuery()
                End If
            End While
        Finally
            ' The reader is closed before the connection is, after all saved rows have been compared
            ' and logged or when an error stops the work.
            If reader IsNot Nothing Then
                reader.Close()
            End If
            If conLog.State = ConnectionState.Open Then
                conLog.Close()
            End If
        End Try
        ' Only the value from the last row read is returned. An empty result therefore says
        ' nothing about earlier rows, which may have been logged already.
        Return itemantes
    End Function

    ''' <summary>
    ''' Each click flips the help panel's visibility, so the same button both opens and closes it.
    ''' </summary>
    Private Sub btnAjudaBlocoG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjudaBlocoG.Click
        pnlAjudaBlocoG.Visible = Not pnlAjudaBlocoG.Visible
    End Sub
End Class
