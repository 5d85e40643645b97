' Event handlers for a form that edits buffered documents in a grid: they look up a participant
' name by code and copy it into matching grid rows, switch the selected document's COD_SIT to '06'
' and write two audit rows, open the denied NF-e form, and show a notice. The database handlers
' share the form's DB connection, cmd command, RS reader and SQL string. Each one opens DB only if
' it is closed, then clears the parameters and closes DB in Finally. OperacaoProibida blocks both
' the COD_SIT change and the denied NF-e form.
Imports System.Data.OleDb
Imports TORROREXFuncoes

Partial Public Class frmTurboSpedImpMovDOC
    Inherits System.Windows.Forms.Form


    Private Sub btnConsultarCodPart_Click(sender As Object, e As EventArgs) Handles btnConsultarCodPart.Click
        ' InputBox returns an empty string when the user cancels, so cancelling and leaving the
        ' box blank both reach the message below.
        Dim CODPART As String = InputBox("Digite COD_PART:", "CONSULTA COD_PART", "")
        If CODPART.Trim.Length = 0 Then
            MsgBox("Valor para COD_PART a ser consultado não Informado!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Dim Achou As String = ""
        Try
            ' Finally closes the connection even if it was already open when the handler started.
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' OleDb binds each ? by position, in the order the parameters are added; the names are
            ' ignored. The three function arguments come first, then COD_PART. A Nothing
            ' CaixaEntrada, Ano or Mes is sent as "".
            SQL = "select NOME from Fn_0150F (?,?,?) where COD_PART = ?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
            cmd.Parameters.AddWithValue("@Ano", If(Ano, ""))
            cmd.Parameters.AddWithValue("@Mes", If(Mes, ""))
            cmd.Parameters.AddWithValue("@COD_PART", CODPART)
            RS = cmd.ExecuteReader
            ' Only the first returned row is read. A row with a blank NOME is treated the same as
            ' no row at all.
            If RS.Read Then
                Achou = RS("NOME").ToString.Trim
            End If
            ' The reader must be closed before the same command runs again on this connection.
            RS.Close()
            If Achou.Trim.Length = 0 Then
                ' This fallback runs only when the first function gave no name. The parameters are
                ' not cleared, so the same four values bind to the same four placeholders.
                SQL = "select NOME from Fn_0150S (?,?,?) where COD_PART = ?"
                cmd.CommandText = SQL
                RS = cmd.ExecuteReader
                If RS.Read Then
                    Achou = RS("NOME").ToString.Trim
                End If
                RS.Close()
            End If
            If Achou.Trim.Length = 0 Then
                MsgBox("Nome Não Localizado para o COD_PART Digitado: " & CODPART, MsgBoxStyle.Exclamation, "MENSAGEM")
                ' Exit Sub inside Try still runs Finally, so the connection is closed here too.
                Exit Sub
            End If
            ' Answering Yes changes only grid cells, not the database. Every row whose COD_PART
            ' matches gets the name, whether or not it is selected.
            If MsgBox("Nome: " & Achou.Trim & vbNewLine & vbNewLine & "Deseja Aplicar o Nome Para Todos os COD_PARTs Coincidentes na GRID?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.Yes Then
                For i As Int32 = 0 To DataGridView1.Rows.Count - 1
                    ' Both the cell and the typed code are trimmed before comparing. The
                    ' comparison is case-sensitive.
                    If DataGridView1.Rows(i).Cells("COD_PART").Value.ToString.Trim = CODPART.Trim Then
                        DataGridView1.Rows(i).Cells("R150_PART_NOME").Value = Achou.Trim
                    End If
                Next
            End If
        Catch ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            ' Clearing the parameters leaves cmd empty for the next handler that uses it.
            If cmd IsNot Nothing Then cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    Private Sub btnNFEsDenegadas_Click(sender As Object, e As EventArgs) Handles btnNFEsDenegadas.Click
        ' This guard runs before anything else, so a closed competence never opens the child form.
        If OperacaoProibida Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        ' The child form receives its connection strings, user data and filter values through
        ' properties before it is shown.
        Dim frmNfeDenegada As New frmRFDNFeDenegadas
        frmNfeDenegada.CaixaEntrada = CaixaEntrada
        frmNfeDenegada.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frmNfeDenegada.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        frmNfeDenegada.ConnectionStringSPED = ConnectionStringSPED

        frmNfeDenegada.MySettingsUsuarioLogin = Diversos.UsuarioLogin
        frmNfeDenegada.MySettingsIDCentralizador = Diversos.IDCentralizador
        frmNfeDenegada.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico

        frmNfeDenegada.TSPED = TSPED
        frmNfeDenegada.COD_MOD = TipoDocumento
        ' Year and month come from the txtCompetencia picker as zero-padded strings; for example,
        ' month 3 becomes "03".
        frmNfeDenegada.Ano = Format(txtCompetencia.Value.Year, "0000")
        frmNfeDenegada.Mes = Format(txtCompetencia.Value.Month, "00")

        ' ShowDialog blocks until the child form closes, and this grid is not reloaded afterwards.
        frmNfeDenegada.ShowDialog()
    End Sub

    Private Sub btnBuscarNFEsInutilizadas_Click(sender As Object, e As EventArgs) Handles btnBuscarNFEsInutilizadas.Click
        ' This handler only shows a notice pointing to another application's NF-e screen. It runs
        ' no query and does not use the connection.
        Dim Msg As String = "ATENÇÃO:" & vbNewLine
        Msg &= vbNewLine & "Esta Funcionalidade Deverá Ser de agora em diante executada no ZALSALIX" & vbNewLine
        Msg &= vbNewLine & " -> Tela de Gestão de NFE"
        Msg &= vbNewLine & " -> Tipo de Movimento igual a Saída"
        Msg &= vbNewLine & " -> Menu Opções"
        Msg &= vbNewLine & " -> Buscar NFE-s Inutilizadas no Portal SEFAZ"
        MsgBox(Msg, MsgBoxStyle.Exclamation, "MENSAGEM")
    End Sub

    Private Sub btnTrocarCODSIT_Click(sender As Object, e As EventArgs) Handles btnTrocarCODSIT.Click
        If OperacaoProibida Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        ' The filter number is only checked here. The prompt shows the document of the first
        ' selected grid row, which is the row that gets updated.
        If Val(txtNroNF.Text) = 0 Then
            MsgBox("Especifique no Filtro um Número de DOC/NF para a Troca", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Nenhum Documento Selecionado na GRID!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        ' DefaultButton2 makes No the default button, so pressing Enter cancels the change.
        If MsgBox("Deseja Trocar o COD_SIT do Documento: " & DataGridView1.SelectedRows(0).Cells("NUM_DOC").Value.ToString.Trim & " para '06-Complementar' ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If
        ' The Finally block restores the cursor on every path, including the Exit Sub calls in the
        ' Catch blocks.
        Me.Cursor = Cursors.WaitCursor
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "update Buffer_C100 with (rowlock) set "
            SQL &= "COD_SIT = '06',"
            ' A NULL or zero quantity becomes 1, and any other value is kept; for example, 0
            ' becomes 1 and 5 stays 5.
            SQL &= "C170_QTD = case when isnull(C170_QTD,0) = 0 then 1 else C170_QTD end,"
            ' Appends an audit stamp with the user and the time (dd/MM/yyyy HH:mm) after trimming
            ' trailing spaces from the existing text.
            SQL &= "ColecaoErros = rtrim(ColecaoErros) + ?"
            SQL &= " where CaixaEntrada = ?"
            SQL &= " and Ano           = ?"
            SQL &= " and Mes           = ?"
            SQL &= " and IND_OPER      = ?"
            SQL &= " and IND_EMIT      = ?"
            SQL &= " and COD_PART      = ?"
            SQL &= " and COD_MOD       = ?"
            ' COD_SIT and NUM_DOC are written into the text as numbers through Val, so they take
            ' no ? slot. A cell "06" gives 6, "000123" gives 123, and Val stops at the first
            ' non-numeric character, so "12A" gives 12.
            SQL &= " and COD_SIT       = " & Val(DataGridView1.SelectedRows(0).Cells("COD_SIT").Value.ToString.Trim)
            SQL &= " and SER           = ?"
            SQL &= " and NUM_DOC       = " & Val(DataGridView1.SelectedRows(0).Cells("NUM_DOC").Value.ToString.Trim)
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            ' These parameters must follow the order of the ? marks: ColecaoErros, CaixaEntrada,
            ' Ano, Mes, IND_OPER, IND_EMIT, COD_PART, COD_MOD, SER. Adding or moving a ? requires
            ' the same change here.
            cmd.Parameters.AddWithValue("@ColecaoErros", " // alterado por: " & Diversos.UsuarioLogin & " em: " & Format(Now, "dd/MM/yyyy HH:mm"))
            cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
            cmd.Parameters.AddWithValue("@Ano", DataGridView1.SelectedRows(0).Cells("Ano").Value.ToString.Trim)
            cmd.Parameters.AddWithValue("@Mes", DataGridView1.SelectedRows(0).Cells("Mes").Value.ToString.Trim)
            cmd.Parameters.AddWithValue("@IND_OPER", DataGridView1.SelectedRows(0).Cells("IND_OPER").Value.ToString.Trim)
            cmd.Parameters.AddWithValue("@IND_EMIT", DataGridView1.SelectedRows(0).Cells("IND_EMIT").Value.ToString.Trim)
            cmd.Parameters.AddWithValue("@COD_PART", DataGridView1.SelectedRows(0).Cells("COD_PART").Value.ToString.Trim)
            cmd.Parameters.AddWithValue("@COD_MOD", DataGridView1.SelectedRows(0).Cells("COD_MOD").Value.ToString.Trim)
            cmd.Parameters.AddWithValue("@SER", DataGridView1.SelectedRows(0).Cells("SER").Value.ToString.Trim)
            ' The update and the two inserts run without a transaction, so if an insert fails, the
            ' update already executed stays in place and only the error message is shown.
            cmd.ExecuteNonQuery()

            ' The log row keys the document as the update did, but it leaves out IND_EMIT.
            ' CamposSalvos is the fixed text 'COD_SIT = 06|'.
            SQL = "insert into Buffer_C100_LogAlteracao ("
            SQL &= "Usuario,"
            SQL &= "DataHora,"
            SQL &= "Ano,"
            SQL &= "Mes,"
            SQL &= "IND_OPER,"
            SQL &= "COD_PART,"
            SQL &= "COD_MOD,"
            SQL &= "COD_SIT,"
            SQL &= "SER,"
            SQL &= "NUM_DOC,"
            SQL &= "CaixaEntrada,"
            SQL &= "CamposSalvos"
            SQL &= ") values ("
            SQL &= "?,"
            SQL &= "GETDATE(),"
            SQL &= "?,"
            SQL &= "?,"
            SQL &= "?,"
            SQL &= "?,"
            SQL &= "?,"
            ' The grid cell still holds the COD_SIT from before the update, so the log stores the
            ' old value, not 06.
            SQL &= Val(DataGridView1.SelectedRows(0).Cells("COD_SIT").Value.ToString.Trim) & ","
            SQL &= "?,"
            SQL &= Val(DataGridView1.SelectedRows(0).Cells("NUM_DOC").Value.ToString.Trim) & ","
            SQL &= "?,"
            SQL &= "'COD_SIT = 06|'"
            SQL &= ")"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            ' The order must match the ? marks: Usuario, Ano, Mes, IND_OPER, COD_PART, COD_MOD,
            ' SER, CaixaEntrada. The inlined COD_SIT and NUM_DOC are skipped.
            cmd.Parameters.AddWithValue("@Usuario", If(Diversos.UsuarioLogin, ""))
            cmd.Parameters.AddWithValue("@Ano", DataGridView1.SelectedRows(0).Cells("Ano").Value.ToString.Trim)
            cmd.Parameters.AddWithValue("@Mes", DataGridView1.SelectedRows(0).Cells("Mes").Value.ToString.Trim)
            cmd.Parameters.AddWithValue("@IND_OPER", DataGridView1.SelectedRows(0).Cells("IND_OPER").Value.ToString.Trim)
            cmd.Parameters.AddWithValue("@COD_PART", DataGridView1.SelectedRows(0).Cells("COD_PART").Value.ToString.Trim)
            cmd.Parameters.AddWithValue("@COD_MOD", DataGridView1.SelectedRows(0).Cells("COD_MOD").Value.ToString.Trim)
            cmd.Parameters.AddWithValue("@SER", DataGridView1.SelectedRows(0).Cells("SER").Value.ToString.Trim)
            cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
            cmd.ExecuteNonQuery()

            ' This insert has the same columns and ? order as the log insert, so it reuses that
            ' insert's parameters without clearing them.
            SQL = "insert into Buffer_C100_Alteracao_Escrituracao ("
            SQL &= "Usuario,"
            SQL &= "DataHora,"
            SQL &= "Ano,"
            SQL &= "Mes,"
            SQL &= "IND_OPER,"
            SQL &= "COD_PART,"
            SQL &= "COD_MOD,"
            SQL &= "COD_SIT,"
            SQL &= "SER,"
            SQL &= "NUM_DOC,"
            SQL &= "CaixaEntrada,"
            SQL &= "CamposSalvos"
            SQL &= ") values ("
            SQL &= "?,"
            SQL &= "GETDATE(),"
            SQL &= "?,"
            SQL &= "?,"
            SQL &= "?,"
            SQL &= "?,"
            SQL &= "?,"
            SQL &= Val(DataGridView1.SelectedRows(0).Cells("COD_SIT").Value.ToString.Trim) & ","
            SQL &= "?,"
            SQL &= Val(DataGridView1.SelectedRows(0).Cells("NUM_DOC").Value.ToString.Trim) & ","
            SQL &= "?,"
            SQL &= "'COD_SIT = 06|'"
            SQL &= ")"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' The grid is not refreshed, so its rows keep showing the old COD_SIT until they are
            ' reloaded.
            MsgBox("Registros Salvos. Execute 'Reclassificar/Revalidar Todos os Registros em Intervenção' no menu de Opções", MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            ' Runs after the Exit Sub in each Catch block as well, releasing the parameters and
            ' the connection.
            If cmd IsNot Nothing Then cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
