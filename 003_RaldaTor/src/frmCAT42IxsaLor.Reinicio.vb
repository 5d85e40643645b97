' Resets the processing state of the year/month competences selected in DataGridView1 by nulling
' one group of CAT42_GER columns for each document model, then refreshes the form. The updates are
' filtered by the form's CaixaEntrada value, and the form's Modelo value decides which column
' groups are cleared. Other handlers copy the log text to the clipboard, map a connection string
' to a label, and open frmCAT42IxsaLorECF modally in one of two formats.
Imports System.Data.OleDb
Imports TORROREXFuncoes


Partial Public Class frmCAT42IxsaLor
    Inherits System.Windows.Forms.Form


    Private Sub btnRestart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestart.Click

        Dim strAnoMes As String = ""
        Dim strMSG As String

        ' Walks the selected rows from the last index down to zero, building text such as "3/2024,
        ' 4/2024, " from the Mes and Ano cells.
        Dim i As Integer = DataGridView1.SelectedRows.Count - 1

        Do While i >= 0
            strAnoMes += DataGridView1.SelectedRows(i).Cells("Mes").Value.ToString.Trim & "/" & DataGridView1.SelectedRows(i).Cells("Ano").Value.ToString.Trim & ", "
            i = i - 1
        Loop


        ' The text stays empty only when no row is selected, because each row adds at least "/, ".
        If strAnoMes.Trim.Length = 0 Then
            MsgBox("Nenhuma Compentencia Selecionada na GRID!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        Else
            ' Trim drops the trailing space, and the length minus one drops the final comma:
            ' "3/2024, 4/2024, " trims to 15 characters, and Mid keeps 14, giving "3/2024,
            ' 4/2024".
            strAnoMes = Mid(strAnoMes, 1, strAnoMes.Trim.Length - 1)
        End If


        strMSG = "Deseja Re-start (reiniciar) o Processo de Execução da Competência abaixo:" & vbCrLf
        strMSG += vbCrLf & "Para o MODELO: " & Me.cmbModelo.Text
        strMSG += vbCrLf & "Compentências: " & strAnoMes.Trim
        strMSG += vbCrLf & vbCrLf & "Continua ?"

        If MsgBox(strMSG, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If


        Dim dConn As New OleDbConnection
        Dim dCommand As New OleDbCommand
        Dim sSQL As String = ""
        Dim vVetor() As String, vAno As String, vMes As String

        dCommand.Connection = dConn
        ' A timeout of zero makes each update wait with no time limit.
        dCommand.CommandTimeout = 0

        Try
            dConn.ConnectionString = My.Settings.ConnectionStringDB2

            If dConn.State = ConnectionState.Closed Then dConn.Open()

            ' The pieces after the first keep a leading space, which the Trim calls below remove;
            ' within each piece, index 0 is the month and index 1 is the year.
            vVetor = strAnoMes.Split(","c)

            For i = 0 To vVetor.Length - 1

                vMes = vVetor(i).Split("/"c)(0).Trim
                vAno = vVetor(i).Split("/"c)(1).Trim

                ' An empty Modelo clears all three column groups, while "55", "59" or "65" clears
                ' only its own group. Each update runs on its own with no transaction, so an error
                ' partway through leaves earlier competences already reset.
                If Modelo = "" Or Modelo = "55" Then
                    sSQL = "update CAT42_GER set "
                    sSQL &= " NFEProc = NULL,"
                    sSQL &= " UsuarioNFEProc = NULL,"
                    sSQL &= " NFEServer = NULL,"
                    sSQL &= " ordemNFEExt = NULL,"
                    sSQL &= " UsuarioNFEExt = NULL,"
                    sSQL &= " NFEExt = NULL,"
                    sSQL &= " NFEAndamento = NULL,"
                    sSQL &= " NFEQtde = NULL"
                    sSQL += " where CaixaEntrada = ?"
                    sSQL += " and Ano = ?"
                    sSQL += " and Mes = ?"

                    dCommand.CommandText = sSQL
                    ' The same command is reused for every update, so the previous parameters must
                    ' be removed first. OleDb binds the "?" placeholders by position, so the order
                    ' of AddWithValue must match CaixaEntrada, Ano, Mes, and the names are
                    ' ignored.
                    dCommand.Parameters.Clear()
                    ' A Nothing CaixaEntrada is sent as an empty string.
                    dCommand.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
                    dCommand.Parameters.AddWithValue("@Ano", vAno)
                    dCommand.Parameters.AddWithValue("@Mes", vMes)
                    dCommand.ExecuteNonQuery()
                End If

                If Modelo = "" Or Modelo = "59" Then
                    sSQL = "update CAT42_GER set "
                    sSQL &= " SATProc = NULL,"
                    sSQL &= " UsuarioSATProc = NULL,"
                    sSQL &= " SATServer = NULL,"
                    sSQL &= " ordemSATExt = NULL,"
                    sSQL &= " UsuarioSATExt = NULL,"
                    sSQL &= " SATExt = NULL,"
                    sSQL &= " SATAndamento = NULL,"
                    sSQL &= " SATQtde = NULL"
                    sSQL += " where CaixaEntrada = ?"
                    sSQL += " and Ano = ?"
                    sSQL += " and Mes = ?"

                    dCommand.CommandText = sSQL
                    dCommand.Parameters.Clear()
                    dCommand.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
                    dCommand.Parameters.AddWithValue("@Ano", vAno)
                    dCommand.Parameters.AddWithValue("@Mes", vMes)
                    dCommand.ExecuteNonQuery()
                End If

                If Modelo = "" Or Modelo = "65" Then
                    sSQL = "update CAT42_GER set "
                    sSQL &= " NFCProc = NULL,"
                    sSQL &= " UsuarioNFCProc = NULL,"
                    sSQL &= " NFCServer = NULL,"
                    sSQL &= " ordemNFCExt = NULL,"
                    sSQL &= " UsuarioNFCExt = NULL,"
                    sSQL &= " NFCExt = NULL,"
                    sSQL &= " NFCAndamento = NULL,"
                    sSQL &= " NFCQtde = NULL"
                    sSQL += " where CaixaEntrada = ?"
                    sSQL += " and Ano = ?"
                    sSQL += " and Mes = ?"

                    dCommand.CommandText = sSQL
                    dCommand.Parameters.Clear()
                    dCommand.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
                    dCommand.Parameters.AddWithValue("@Ano", vAno)
                    dCommand.Parameters.AddWithValue("@Mes", vMes)
                    dCommand.ExecuteNonQuery()
                End If

            Next

            ' Shown only after every selected competence has been updated without an exception.
            MsgBox("Re-Start Executado com Sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")

        Catch ex1 As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, "MENSAGEM")
            ' Leaving here skips the refresh below, but the Finally block still closes the
            ' connection.
            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub

        Finally
            If dConn.State = ConnectionState.Open Then dConn.Close()

        End Try

        ' Reloads the form's data so the grid shows the cleared columns; this is reached only
        ' after success.
        Call btnRefresh_Click(sender, e)

    End Sub

    Private Sub btnCopyClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyClipboard.Click

        ' Text made only of whitespace counts as empty, and the trimmed text is what gets copied.
        If txtLOG.Text.Trim.Length = 0 Then
            MsgBox("Nenhum Relatório para Copiar!", MsgBoxStyle.Exclamation, "MENSANGEM")
            Exit Sub
        End If

        Clipboard.Clear()
        Clipboard.SetText(txtLOG.Text.Trim)


    End Sub

    ''' <summary>
    ''' Compares case-insensitively and returns the label of the first listed substring found, or ""
    ''' when none matches; a string containing "SQL.Azul" returns "AZUL".
    ''' </summary>
    Private Function IdentificaInstanciaServidor(ByVal ConnectionString As String) As String

        IdentificaInstanciaServidor = ""
        If ConnectionString.ToUpper.Contains("sql.branco".ToUpper) Then IdentificaInstanciaServidor = "BRANCO" : Exit Function
        If ConnectionString.ToUpper.Contains("sql.roxo".ToUpper) Then IdentificaInstanciaServidor = "ROXO" : Exit Function
        If ConnectionString.ToUpper.Contains("sql.azul".ToUpper) Then IdentificaInstanciaServidor = "AZUL" : Exit Function
        If ConnectionString.ToUpper.Contains("sql.amarelo".ToUpper) Then IdentificaInstanciaServidor = "AMARELO" : Exit Function
        If ConnectionString.ToUpper.Contains("sql.verde".ToUpper) Then IdentificaInstanciaServidor = "VERDE" : Exit Function
        If ConnectionString.ToUpper.Contains("sql.preto".ToUpper) Then IdentificaInstanciaServidor = "PRETO" : Exit Function

    End Function

    ''' <summary>
    ''' Both handlers open the same dialog, passing the current CaixaEntrada and a Formato value of
    ''' "PVA" here or "SAT-XLS" below. ShowDialog blocks this form until the dialog closes.
    ''' </summary>
    Private Sub btnProcessarECF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcessarECF.Click
        Dim FORM_PROCESSAR As New frmCAT42IxsaLorECF

        FORM_PROCESSAR.CaixaEntrada = Me.CaixaEntrada
        FORM_PROCESSAR.Formato = "PVA"
        FORM_PROCESSAR.ShowDialog()

    End Sub

    Private Sub btnProcessarSATXLS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcessarSATXLS.Click
        Dim FORM_PROCESSAR As New frmCAT42IxsaLorECF

        FORM_PROCESSAR.CaixaEntrada = Me.CaixaEntrada
        FORM_PROCESSAR.Formato = "SAT-XLS"
        FORM_PROCESSAR.ShowDialog()

    End Sub

End Class
