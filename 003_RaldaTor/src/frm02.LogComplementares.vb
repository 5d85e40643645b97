' Records and shows an audit trail of edits to the complementary-data tab of an inbox record. The
' function reads the stored intervener and manifestation values for the record named in
' txtIdentificacao and compares each one with its form control. When any value differs, it inserts
' a log row with two "name=value|" strings: all stored values, and only the old values that
' differ. The grid routine takes log rows already loaded into a DataGridView and rebinds the grid
' so that each field in those strings gets its own column. Differences are found only while the
' database still holds the old values, so the comparison has to run before the new values are
' written.
Imports System.Security.Cryptography
Imports System.Security.Cryptography.MD5
Imports System.Net.Mail
Imports System.Globalization.CultureInfo
Imports System.Resources.ResourceManager
Imports System.Runtime.InteropServices.Marshal

Partial Public Class frm02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the "name=value|" string of changed fields, holding their stored (old) values and
    ''' not the values typed on screen. It is empty when nothing differs or when no row matches the
    ''' identification, and in both cases no log row is written.
    ''' </summary>
    Private Function MontaCamposLogAlteracaoDadosComplementares() As String
        Dim oDa As New System.Data.OleDb.OleDbDataAdapter
        Dim oCmd As New System.Data.OleDb.OleDbCommand
        Dim oCon As New System.Data.OleDb.OleDbConnection
        Dim oDs As New System.Data.DataSet
        Dim i As Integer
        Dim CamposAlterados As String
        Dim TodosCamposSalvos As String
        Dim strSQL As String = ""

        oCon.ConnectionString = My.Settings.ConnectionStringDB
        oCmd.Connection = oCon

        TodosCamposSalvos = ""
        CamposAlterados = ""

        strSQL = "select "
        strSQL = strSQL & " CNPJInterventor,"
        strSQL = strSQL & " NomeInterventor,"
        strSQL = strSQL & " IEInterventor,"
        strSQL = strSQL & " IMInterventor,"
        strSQL = strSQL & " EnderecoInterventor,"
        strSQL = strSQL & " UFInterventor,"
        strSQL = strSQL & " Manifestacao,"
        strSQL = strSQL & " ChaveConsultaSATSefaz"
        strSQL = strSQL & " from RFDCaixaEntrada "
        ' OleDb binds "?" placeholders by position, so the single parameter added below fills this
        ' filter.
        strSQL = strSQL & " where Identificacao = ?"

        oCmd.CommandText = strSQL
        oCmd.Parameters.Clear()
        oCmd.Parameters.AddWithValue("?", txtIdentificacao.Text.Trim)
        oDa.SelectCommand = oCmd
        oDa.Fill(oDs, "CaixaEntrada")

        ' If several rows share the identification, the strings from each row are joined one after
        ' another. For example, a stored CNPJInterventor "123" with "456" on screen adds
        ' "CNPJInterventor=123|" to CamposAlterados.
        For i = 0 To oDs.Tables("CaixaEntrada").Rows.Count - 1
            TodosCamposSalvos = TodosCamposSalvos & "CNPJInterventor=" & oDs.Tables("CaixaEntrada").Rows(i)("CNPJInterventor").ToString.Trim & "|"
            If oDs.Tables("CaixaEntrada").Rows(i)("CNPJInterventor").ToString.Trim <> txtCNPJInterventor.Text.Trim Then
                CamposAlterados = CamposAlterados & "CNPJInterventor=" & oDs.Tables("CaixaEntrada").Rows(i)("CNPJInterventor").ToString.Trim & "|"
            End If
            TodosCamposSalvos = TodosCamposSalvos & "NomeInterventor=" & oDs.Tables("CaixaEntrada").Rows(i)("NomeInterventor").ToString.Trim & "|"
            If oDs.Tables("CaixaEntrada").Rows(i)("NomeInterventor").ToString.Trim <> txtNomeInterventor.Text.Trim Then
                CamposAlterados = CamposAlterados & "NomeInterventor=" & oDs.Tables("CaixaEntrada").Rows(i)("NomeInterventor").ToString.Trim & "|"
            End If
            TodosCamposSalvos = TodosCamposSalvos & "IEInterventor=" & oDs.Tables("CaixaEntrada").Rows(i)("IEInterventor").ToString.Trim & "|"
            If oDs.Tables("CaixaEntrada").Rows(i)("IEInterventor").ToString.Trim <> txtIEInterventor.Text.Trim Then
                CamposAlterados = CamposAlterados & "IEInterventor=" & oDs.Tables("CaixaEntrada").Rows(i)("IEInterventor").ToString.Trim & "|"
            End If
            TodosCamposSalvos = TodosCamposSalvos & "IMInterventor=" & oDs.Tables("CaixaEntrada").Rows(i)("IMInterventor").ToString.Trim & "|"
            If oDs.Tables("CaixaEntrada").Rows(i)("IMInterventor").ToString.Trim <> txtIMInterventor.Text.Trim Then
                CamposAlterados = CamposAlterados & "IMInterventor=" & oDs.Tables("CaixaEntrada").Rows(i)("IMInterventor").ToString.Trim & "|"
            End If
            TodosCamposSalvos = TodosCamposSalvos & "EnderecoInterventor=" & oDs.Tables("CaixaEntrada").Rows(i)("EnderecoInterventor").ToString.Trim & "|"
            If oDs.Tables("CaixaEntrada").Rows(i)("EnderecoInterventor").ToString.Trim <> txtEnderecoInterventor.Text.Trim Then
                CamposAlterados = CamposAlterados & "EnderecoInterventor=" & oDs.Tables("CaixaEntrada").Rows(i)("EnderecoInterventor").ToString.Trim & "|"
            End If
            TodosCamposSalvos = TodosCamposSalvos & "UFInterventor=" & oDs.Tables("CaixaEntrada").Rows(i)("UFInterventor").ToString.Trim & "|"
            If oDs.Tables("CaixaEntrada").Rows(i)("UFInterventor").ToString.Trim <> txtUFInterventor.Text.Trim Then
                CamposAlterados = CamposAlterados & "UFInterventor=" & oDs.Tables("CaixaEntrada").Rows(i)("UFInterventor").ToString.Trim & "|"
            End If
            TodosCamposSalvos = TodosCamposSalvos & "Manifestacao=" & oDs.Tables("CaixaEntrada").Rows(i)("Manifestacao").ToString.Trim & "|"
            ' The checkbox is mapped to "S" or "N" before comparing, so any other stored value,
            ' including an empty or null one, always counts as changed.
            If oDs.Tables("CaixaEntrada").Rows(i)("Manifestacao").ToString.Trim <> IIf(chkManifestacao.Checked, "S", "N") Then
                CamposAlterados = CamposAlterados & "Manifestacao=" & oDs.Tables("CaixaEntrada").Rows(i)("Manifestacao").ToString.Trim & "|"
            End If
            TodosCamposSalvos = TodosCamposSalvos & "ChaveConsultaSATSefaz=" & oDs.Tables("CaixaEntrada").Rows(i)("ChaveConsultaSATSefaz").ToString.Trim & "|"
            If oDs.Tables("CaixaEntrada").Rows(i)("ChaveConsultaSATSefaz").ToString.Trim <> txtChaveConsultaSATSefaz.Text.Trim Then
                CamposAlterados = CamposAlterados & "ChaveConsultaSATSefaz=" & oDs.Tables("CaixaEntrada").Rows(i)("ChaveConsultaSATSefaz").ToString.Trim & "|"
            End If
        Next

        ' The adapter's Fill opened and closed the connection on its own, so the insert has to
        ' open it here explicitly.
        If CamposAlterados.Trim.Length > 0 Then

            If oCon.State = ConnectionState.Closed Then
                oCon.Open()
            End If

            strSQL = "insert into RFDCaixaEntrada_LogAlteracao ("
            strSQL = strSQL & "Usuario,"
            strSQL = strSQL & "DataHora,"
            strSQL = strSQL & "CaixaEntrada,"
            strSQL = strSQL & "Aba,"
            strSQL = strSQL & "TodosCamposSalvos,"
            strSQL = strSQL & "CamposAlterados"
            strSQL = strSQL & ") values ("
            strSQL = strSQL & "?" & ","
            ' The timestamp comes from the database server's clock, not from the client machine.
            strSQL = strSQL & "GETDATE()" & ","
            strSQL = strSQL & "?" & ","
            ' The tab name is written into the SQL text rather than bound as a parameter, which
            ' leaves four placeholders for the four values added below.
            strSQL = strSQL & Funcoes.aspas("tabDadosComplementares") & ","
            strSQL = strSQL & "?" & ","
            strSQL = strSQL & "?"
            strSQL = strSQL & ")"

            oCmd.CommandText = strSQL
            oCmd.Parameters.Clear()
            ' These four values must be added in the same order as the "?" placeholders: user,
            ' identification, all stored fields, changed fields.
            oCmd.Parameters.AddWithValue("?", My.Settings.UsuarioLogin)
            oCmd.Parameters.AddWithValue("?", txtIdentificacao.Text.Trim)
            oCmd.Parameters.AddWithValue("?", TodosCamposSalvos)
            oCmd.Parameters.AddWithValue("?", CamposAlterados)
            ' The Finally block closes the connection even if the insert fails, and the exception
            ' still reaches the caller.
            Try
                oCmd.ExecuteNonQuery()
            Finally
                If oCon.State = ConnectionState.Open Then
                    oCon.Close()
                End If
            End Try

        End If

        Return CamposAlterados

    End Function

    Public Sub MontaGridLogDados(ByRef dtg As DataGridView)
        Dim dtDados As New DataTable
        Dim Linha As DataRow
        Dim CamposTela() As String
        Dim CamposLinha() As String
        Dim i, j, k As Integer
        Dim campo, valor As String

        If dtg.Rows.Count > 0 Then
            dtDados.Columns.Add("Usuario")
            dtDados.Columns.Add("IdentificaoUsuario")
            dtDados.Columns.Add("DataHora")
            ' Splitting "A=1|B=2|" on "|" gives "A=1", "B=2" and a trailing empty piece, and the
            ' length check skips that empty piece.
            For j = 0 To dtg.Rows(0).Cells("TodosCamposSalvos").Value.Split("|").Length - 1
                If dtg.Rows(0).Cells("TodosCamposSalvos").Value.Split("|")(j).Trim.Length <> 0 Then
                    ' Identificacao is not given a column, so when the same field appears in a
                    ' row, its assignment below throws and is ignored.
                    If dtg.Rows(0).Cells("TodosCamposSalvos").Value.Split("|")(j).ToString.Split("=")(0).Trim.ToUpper = "Identificacao".ToUpper Then

                    Else
                        dtDados.Columns.Add(dtg.Rows(0).Cells("TodosCamposSalvos").Value.Split("|")(j).ToString.Split("=")(0).Trim)
                    End If
                End If
            Next
            dtDados.Columns.Add("CamposAlterados")
        End If

        ' Any error while building a row drops only that row, and the remaining rows are still
        ' processed.
        For i = 0 To dtg.Rows.Count - 1
            Try
                CamposTela = dtg.Rows(i).Cells("TodosCamposSalvos").Value.Split("|")
                ' A string with only one field, such as "A=1|", splits into two pieces and is left
                ' out of the result.
                If CamposTela.Length > 2 Then
                    Linha = dtDados.NewRow
                    For j = 0 To CamposTela.Length - 1
                        ' CamposTela(j) no longer contains "|", so CamposLinha always holds just
                        ' that one item and the inner loop runs once.
                        CamposLinha = CamposTela(j).Split("|")
                        Linha("Usuario") = dtg.Rows(i).Cells("Usuario").Value
                        Linha("IdentificaoUsuario") = dtg.Rows(i).Cells("IdentificaoUsuario").Value
                        Linha("DataHora") = dtg.Rows(i).Cells("DataHora").Value
                        For k = 0 To CamposLinha.Length - 1
                            ' Only pieces with exactly one "=" are used, so a value that itself
                            ' contains "=" is dropped.
                            If CamposLinha(k).Split("=").Length = 2 Then
                                campo = CamposLinha(k).Split("=")(0).Trim
                                valor = CamposLinha(k).Split("=")(1).Trim
                                If campo.Trim.Length <> 0 Then
                                    Try
                                        Linha(campo) = valor
                                    Catch ex As Exception

                                    End Try
                                End If
                            End If
                        Next
                        ' The same value is written on every pass of the loop, so the last write
                        ' is the one kept.
                        Linha("CamposAlterados") = dtg.Rows(i).Cells("CamposAlterados").Value
                    Next
                    dtDados.Rows.Add(Linha)
                End If
            Catch
            End Try
        Next

        ' The existing columns are cleared before binding so the grid regenerates them from the
        ' rebuilt table, and any binding error is ignored.
        Try
            dtg.DataSource = Nothing
            dtg.Columns.Clear()
            dtg.DataSource = (dtDados)
        Catch
        End Try
    End Sub

End Class
