' Saves every row of DataGridView5 into the EFDMatrizProtocolosProdutosUF table, with the branch
' taken for all rows chosen by the form's Acao field. In "M" mode each row's existing record is
' deleted and a new one inserted, both inside one transaction per row. In "I" mode each row's tax
' columns are updated in place, with no transaction. The shared DB connection, cmd command and SQL
' string are reused for every statement. The connection is opened on entry if closed and always
' closed at the end. Only a run with no exception reloads the grid through btnRefreshExp_Click and
' shows the success message.
Imports System.Data.OleDb

Partial Public Class TORROREXMatrizProtocolosImpostos2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each value is placed in the SQL text by string concatenation. Text goes through
    ''' Funcoes.aspas, dates through Funcoes.SQLDate and numbers through Funcoes.SQLDecimal, so each
    ''' column's helper must match its database type.
    ''' </summary>
    Private Sub btnSalvarExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvarExp.Click
        ' Declared outside the Try so the Finally block can reach it. It is non-Nothing only
        ' between BeginTransaction and Commit of an "M" row, which is exactly when a rollback is
        ' needed.
        Dim trans As OleDbTransaction = Nothing
        Try
            ' The button and grid are locked because Application.DoEvents inside the loop lets the
            ' UI process clicks and edits mid-save. Both are unlocked again in Finally on every
            ' path.
            btnSalvarExp.Enabled = False
            DataGridView5.Enabled = False

            ' Only a Closed connection is opened. One already open is reused as is, yet it is
            ' still closed in Finally.
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            Dim i As Integer = 0
            ' Rows are saved in grid order, one at a time. An empty grid runs zero iterations and
            ' still reaches the refresh and the success message.
            For i = 0 To DataGridView5.Rows.Count - 1

                ' Acao is read per row, but nothing in the loop changes it, so every row follows
                ' the same branch. A value other than "M" or "I" writes nothing yet still ends
                ' with the success message.
                If Acao = "M" Then

                    ' Scrolling to the current row and pumping messages lets the user watch the
                    ' save progress row by row.
                    DataGridView5.FirstDisplayedScrollingRowIndex = i
                    Application.DoEvents()

                    ' The old record is identified by eight key columns: Protocolo,
                    ' VigenciaInicio, Produto, VigenciaInicioProduto, UFOrigem, UFDestino,
                    ' VigenciaInicioUF and TipoAcordo. The insert below writes the same eight
                    ' back.
                    SQL = " Delete from EFDMatrizProtocolosProdutosUF"

                    ' Every key cell must hold a value. A Nothing Value makes .ToString throw,
                    ' which the general Catch reports. These delete values are not trimmed, and
                    ' their dates use the "SMALLDATETIME" form, unlike the trimmed "DATE" form in
                    ' the insert and update.
                    SQL += " Where Protocolo = " & Funcoes.aspas(DataGridView5.Rows(i).Cells("Protocolo").Value.ToString)
                    SQL += " AND VigenciaInicio = " & Funcoes.SQLDate(DataGridView5.Rows(i).Cells("VigenciaInicio").Value.ToString, "S", "SMALLDATETIME")
                    SQL += " AND Produto = " & Funcoes.aspas(DataGridView5.Rows(i).Cells("Produto").Value.ToString)

                    'alterado 02.2023
                    SQL += " AND VigenciaInicioProduto = " & Funcoes.SQLDate(DataGridView5.Rows(i).Cells("VigenciaInicioProduto").Value.ToString, "S", "SMALLDATETIME")


                    SQL += " AND UFOrigem = " & Funcoes.aspas(DataGridView5.Rows(i).Cells("UFOrigem").Value.ToString)
                    SQL += " AND UFDestino = " & Funcoes.aspas(DataGridView5.Rows(i).Cells("UFDestino").Value.ToString)
                    SQL += " AND VigenciaInicioUF = " & Funcoes.SQLDate(DataGridView5.Rows(i).Cells("VigenciaInicioUF").Value.ToString, "S", "SMALLDATETIME")
                    SQL += " AND TipoAcordo = " & Funcoes.aspas(DataGridView5.Rows(i).Cells("TipoAcordo").Value.ToString)

                    ' The transaction starts only after the delete text is built, and it covers
                    ' both the delete and the insert. If the insert fails, Finally rolls back this
                    ' row's delete, so the old record is not lost.
                    trans = DB.BeginTransaction()
                    cmd.Transaction = trans
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()


                    ' Columns are matched to the Values list by position only. Adding, removing or
                    ' reordering a column here needs the same change at the same place in the
                    ' value list below.
                    SQL = "Insert EFDMatrizProtocolosProdutosUF ("
                    SQL += "Protocolo,"
                    SQL += "VigenciaInicio,"
                    SQL += "UFOrigem,"
                    SQL += "UFDestino,"

                    SQL += "VigenciaInicioUF,"

                    SQL += "Produto,"
                    SQL += "TipoAcordo,"

                    SQL += "VigenciaInicioProduto,"
                    SQL += "VigenciaFinalProduto,"

                    SQL += "SaidaCST0InterEst,"
                    SQL += "SaidaCST0InterEst_cBenef,"
                    SQL += "IVAOpeIntInterEsp,"

                    SQL += "IVAReduzidoOpeIntInterEst,"

                    SQL += "IVAAjustadoInterEst,"
                    SQL += "IVAReduzidoAjustadoInterEst,"
                    SQL += "IVAAjustadoImpVarInterEst,"

                    SQL += "IVAReduzidoImpInterEst,"

                    SQL += "IVAAjustado7InterEst,"
                    SQL += "IVAReduzidoAjustado7InterEst,"
                    SQL += "SaidaCST2InterEst,"
                    SQL += "SaidaCST2InterEst_cBenef,"
                    SQL += "IVAOpeIntAtcInterEst,"
                    SQL += "IVAReduzidoAtcInterEst,"
                    SQL += "IVAAjustadoAtcInterEst,"

                    SQL += "IVAReduzidoAjustadoAtcInterEst,"
                    SQL += "IVAAjustadoImpAtcInterEst,"
                    SQL += "IVAReduzidoImpAtcInterEst,"

                    SQL += "IVAAjustadoAtc7InterEst,"
                    SQL += "IVAReduzidoAjustadoAtc7InterEst,"
                    SQL += "SaidaCSTInterEst,"
                    SQL += "SaidaCSTInterEst_cBenef,"
                    SQL += "IVAOpeIntVarInterEst,"
                    SQL += "IVAReduzidoVarInterEst,"
                    SQL += "IVAAjustadoVarInterEst,"

                    SQL += "IVAReduzidoAjustadoVarInterEst,"
                    SQL += "IVAAjustadoImpInterEst,"
                    SQL += "IVAReduzidoImpVarInterEst,"

                    SQL += "IVAAjustadoVar7InterEst,"
                    SQL += "IVAReduzidoAjustadoVar7InterEst,"
                    SQL += "Usuario,"
                    SQL += "DataHoraAlteracao"
                    SQL += ") Values ("

                    ' Values are trimmed before formatting, so stray spaces typed in the grid are
                    ' not stored.
                    SQL += Funcoes.aspas(DataGridView5.Rows(i).Cells("Protocolo").Value.ToString.Trim) & ","
                    SQL += Funcoes.SQLDate(DataGridView5.Rows(i).Cells("VigenciaInicio").Value.ToString.Trim, "S", "DATE") & ","

                    SQL += Funcoes.aspas(DataGridView5.Rows(i).Cells("UFOrigem").Value.ToString.Trim) & ","
                    SQL += Funcoes.aspas(DataGridView5.Rows(i).Cells("UFDestino").Value.ToString.Trim) & ","

                    SQL += Funcoes.SQLDate(DataGridView5.Rows(i).Cells("VigenciaInicioUF").Value.ToString.Trim, "S", "DATE") & ","

                    SQL += Funcoes.aspas(DataGridView5.Rows(i).Cells("Produto").Value.ToString.Trim) & ","

                    SQL += Funcoes.aspas(DataGridView5.Rows(i).Cells("TipoAcordo").Value.ToString.Trim) & ","

                    SQL += Funcoes.SQLDate(DataGridView5.Rows(i).Cells("VigenciaInicioProduto").Value.ToString.Trim, "S", "DATE") & ","
                    SQL += Funcoes.SQLDate(DataGridView5.Rows(i).Cells("VigenciaFinalProduto").Value.ToString.Trim, "S", "DATE") & ","

                    ' The SaidaCST columns and their _cBenef companions are stored as quoted text.
                    ' The IVA columns go through SQLDecimal as numbers.
                    SQL += Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCST0InterEst").Value.ToString.Trim) & ","
                    SQL += Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCST0InterEst_cBenef").Value.ToString.Trim) & ","
                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAOpeIntInterEsp").Value.ToString.Trim) & ","

                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoOpeIntInterEst").Value.ToString.Trim) & ","

                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoInterEst").Value.ToString.Trim) & ","
                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustadoInterEst").Value.ToString.Trim) & ","

                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoImpVarInterEst").Value.ToString.Trim) & ","
                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoImpInterEst").Value.ToString.Trim) & ","

                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustado7InterEst").Value.ToString.Trim) & ","

                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustado7InterEst").Value.ToString.Trim) & ","


                    SQL += Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCST2InterEst").Value.ToString.Trim) & ","
                    SQL += Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCST2InterEst_cBenef").Value.ToString.Trim) & ","
                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAOpeIntAtcInterEst").Value.ToString.Trim) & ","
                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAtcInterEst").Value.ToString.Trim) & ","
                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoAtcInterEst").Value.ToString.Trim) & ","

                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustadoAtcInterEst").Value.ToString.Trim) & ","
                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoImpAtcInterEst").Value.ToString.Trim) & ","
                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoImpAtcInterEst").Value.ToString.Trim) & ","


                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoAtc7InterEst").Value.ToString.Trim) & ","
                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustadoAtc7InterEst").Value.ToString.Trim) & ","
                    SQL += Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCSTInterEst").Value.ToString.Trim) & ","
                    SQL += Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCSTInterEst_cBenef").Value.ToString.Trim) & ","
                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAOpeIntVarInterEst").Value.ToString.Trim) & ","
                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoVarInterEst").Value.ToString.Trim) & ","
                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoVarInterEst").Value.ToString.Trim) & ","

                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustadoVarInterEst").Value.ToString.Trim) & ","
                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoImpInterEst").Value.ToString.Trim) & ","
                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoImpVarInterEst").Value.ToString.Trim) & ","

                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoVar7InterEst").Value.ToString.Trim) & ","
                    SQL += Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustadoVar7InterEst").Value.ToString.Trim) & ","

                    ' The user comes from the saved login setting. Getdate() runs on the database
                    ' server, so the timestamp follows the server clock, not the client's.
                    SQL += Funcoes.aspas(My.Settings.UsuarioLogin) & ","
                    SQL += "Getdate()"
                    SQL += ")"

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                    ' After the commit, trans and cmd.Transaction are cleared. This keeps Finally
                    ' from rolling back a finished transaction and keeps later commands from
                    ' carrying it. Example: with three rows in "M" mode where row 2's insert
                    ' fails, row 1 stays committed, row 2's delete is rolled back, and row 3 is
                    ' never tried.
                    trans.Commit()
                    cmd.Transaction = Nothing
                    trans = Nothing
                    ' The flag is set after each committed row and stays True even if a later row
                    ' fails. So it means at least one row was saved, not that all were.
                    SalvouDadosProtocolosAcessandoPelaSefaz = True


                ElseIf Acao = "I" Then

                    DataGridView5.FirstDisplayedScrollingRowIndex = i
                    Application.DoEvents()

                    ' Only the tax columns, Usuario and DataHoraAlteracao are changed. The eight
                    ' key columns appear only in the WHERE clause, and VigenciaFinalProduto is
                    ' left as stored.
                    SQL = "UPDATE EFDMatrizProtocolosProdutosUF SET "

                    SQL += "SaidaCST0InterEst =" & Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCST0InterEst").Value.ToString.Trim) & ","

                    SQL += "SaidaCST0InterEst_cBenef =" & Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCST0InterEst_cBenef").Value.ToString.Trim) & ","

                    SQL += "IVAOpeIntInterEsp =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAOpeIntInterEsp").Value.ToString.Trim) & ","

                    SQL += "IVAReduzidoOpeIntInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoOpeIntInterEst").Value.ToString.Trim) & ","

                    SQL += "IVAAjustadoInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoInterEst").Value.ToString.Trim) & ","

                    SQL += "IVAReduzidoAjustadoInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustadoInterEst").Value.ToString.Trim) & ","

                    SQL += "IVAAjustadoImpVarInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoImpVarInterEst").Value.ToString.Trim) & ","

                    SQL += "IVAReduzidoImpInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoImpInterEst").Value.ToString.Trim) & ","

                    SQL += "IVAAjustado7InterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustado7InterEst").Value.ToString.Trim) & ","
                    SQL += "IVAReduzidoAjustado7InterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustado7InterEst").Value.ToString.Trim) & ","

                    SQL += "SaidaCST2InterEst =" & Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCST2InterEst").Value.ToString.Trim) & ","

                    SQL += "SaidaCST2InterEst_cBenef =" & Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCST2InterEst_cBenef").Value.ToString.Trim) & ","

                    SQL += "IVAOpeIntAtcInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAOpeIntAtcInterEst").Value.ToString.Trim) & ","

                    SQL += "IVAReduzidoAtcInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAtcInterEst").Value.ToString.Trim) & ","

                    SQL += "IVAAjustadoAtcInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoAtcInterEst").Value.ToString.Trim) & ","
                    SQL += "IVAReduzidoAjustadoAtcInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustadoAtcInterEst").Value.ToString.Trim) & ","

                    SQL += "IVAAjustadoImpAtcInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoImpAtcInterEst").Value.ToString.Trim) & ","
                    SQL += "IVAReduzidoImpAtcInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoImpAtcInterEst").Value.ToString.Trim) & ","

                    SQL += "IVAAjustadoAtc7InterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoAtc7InterEst").Value.ToString.Trim) & ","
                    SQL += "IVAReduzidoAjustadoAtc7InterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustadoAtc7InterEst").Value.ToString.Trim) & ","

                    SQL += "SaidaCSTInterEst =" & Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCSTInterEst").Value.ToString.Trim) & ","

                    SQL += "SaidaCSTInterEst_cBenef =" & Funcoes.aspas(DataGridView5.Rows(i).Cells("SaidaCSTInterEst_cBenef").Value.ToString.Trim) & ","

                    SQL += "IVAOpeIntVarInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAOpeIntVarInterEst").Value.ToString.Trim) & ","

                    SQL += "IVAReduzidoVarInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoVarInterEst").Value.ToString.Trim) & ","
                    SQL += "IVAAjustadoVarInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoVarInterEst").Value.ToString.Trim) & ","

                    SQL += "IVAReduzidoAjustadoVarInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustadoVarInterEst").Value.ToString.Trim) & ","
                    SQL += "IVAAjustadoImpInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoImpInterEst").Value.ToString.Trim) & ","
                    SQL += "IVAReduzidoImpVarInterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoImpVarInterEst").Value.ToString.Trim) & ","

                    SQL += "IVAAjustadoVar7InterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAAjustadoVar7InterEst").Value.ToString.Trim) & ","
                    SQL += "IVAReduzidoAjustadoVar7InterEst =" & Funcoes.SQLDecimal(DataGridView5.Rows(i).Cells("IVAReduzidoAjustadoVar7InterEst").Value.ToString.Trim) & ","


                    ' The audit fields are stamped the same way as in the insert: the saved login
                    ' and the server's Getdate().
                    SQL += " Usuario                         =" & Funcoes.aspas(My.Settings.UsuarioLogin) & ","
                    SQL += " DataHoraAlteracao               = Getdate() "

                    ' The WHERE clause uses the same eight keys as the "M" delete, but trimmed and
                    ' in the "DATE" form. A row with no matching record updates zero rows and
                    ' raises no error.
                    SQL += " WHERE Protocolo =" & Funcoes.aspas(DataGridView5.Rows(i).Cells("Protocolo").Value.ToString.Trim)
                    SQL += " AND VigenciaInicio =" & Funcoes.SQLDate(DataGridView5.Rows(i).Cells("VigenciaInicio").Value.ToString.Trim, "S", "DATE")
                    SQL += " AND UFOrigem =" & Funcoes.aspas(DataGridView5.Rows(i).Cells("UFOrigem").Value.ToString.Trim)
                    SQL += " AND UFDestino =" & Funcoes.aspas(DataGridView5.Rows(i).Cells("UFDestino").Value.ToString.Trim)
                    SQL += " AND VigenciaInicioUF =" & Funcoes.SQLDate(DataGridView5.Rows(i).Cells("VigenciaInicioUF").Value.ToString.Trim, "S", "DATE")
                    SQL += " AND Produto =" & Funcoes.aspas(DataGridView5.Rows(i).Cells("Produto").Value.ToString.Trim)
                    SQL += " AND VigenciaInicioProduto =" & Funcoes.SQLDate(DataGridView5.Rows(i).Cells("VigenciaInicioProduto").Value.ToString.Trim, "S", "DATE")
                    SQL += " AND TipoAcordo =" & Funcoes.aspas(DataGridView5.Rows(i).Cells("TipoAcordo").Value.ToString.Trim)


                    ' No transaction is active here, so each update stands on its own. If row 5 of
                    ' 8 fails, rows 1 to 4 stay updated and rows 6 to 8 are not attempted.
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                    ' As in "M" mode, the flag marks that at least one row was written.
                    SalvouDadosProtocolosAcessandoPelaSefaz = True

                End If

            Next


        Catch ex As System.Data.OleDb.OleDbException
            ' OleDbException is caught before the general Exception because it is the more
            ' specific type. Exit Sub still runs Finally but skips the refresh and the success
            ' message below.
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            ' Any other failure, such as a Nothing cell value, is shown here with the same early
            ' exit.
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            ' A non-Nothing trans means the failure happened between BeginTransaction and Commit.
            ' Rolling back undoes only that row's delete; rows committed earlier stay saved.
            If trans IsNot Nothing Then
                trans.Rollback()
                cmd.Transaction = Nothing
            End If
            ' The connection is closed whether this method opened it or found it already open.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            ' Re-enabling here, rather than after the Try, restores the controls even when a Catch
            ' exits early.
            btnSalvarExp.Enabled = True
            DataGridView5.Enabled = True
        End Try

        ' This line is reached only when no exception occurred. The refresh handler reloads the
        ' grid so it shows what the database now holds.
        btnRefreshExp_Click(sender, e)
        MsgBox("Processamento Efetuado Com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")

    End Sub

End Class
