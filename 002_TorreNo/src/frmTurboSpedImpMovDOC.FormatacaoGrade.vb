' Code behind the document-import form: it shows how many buffer records are in each validation
' status, exports the listed data to Excel, and sets up the grid's headers, visible columns and
' look. The handlers share the form's DB connection, cmd and RS reader. They also read the
' TipoDocumento, CaixaEntrada, Ano, Mes and IND_OPER filters. The two button handlers open DB only
' if it is closed and close it in Finally, so they never leave it open. FormataGrid2 is meant to
' run after DataGridView1 has been filled, because it relabels and hides columns by name.
Imports System.Data.OleDb

Partial Public Class frmTurboSpedImpMovDOC
    Inherits System.Windows.Forms.Form

    Private Sub btnStatusTipoDocumento_Click(sender As Object, e As EventArgs) Handles btnStatusTipoDocumento.Click
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' A timeout of zero makes the count query wait as long as it needs instead of failing
            ' on large buffers.
            cmd.CommandTimeout = 0

            Dim Msg As String = ""
            Dim Saida As String = ""
            Dim Status_N As String = ""
            Dim Status_I As String = ""
            Dim Status_C As String = ""
            Dim Status_G As String = ""

            ' Refresh and DoEvents let the wait cursor paint before the blocking query starts.
            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()
            Application.DoEvents()

            Dim SQL As String = ""
            SQL = "select Status,"
            SQL = SQL & "Qtde = count(*)"

            ' The table depends on the document type: "2D" reads Buffer_C400, "59" reads
            ' Buffer_C800, and any other type reads Buffer_C100.
            If TipoDocumento = "2D" Then
                SQL = SQL & " from Buffer_C400 (nolock)"
            ElseIf TipoDocumento = "59" Then
                SQL = SQL & " from Buffer_C800 (nolock)"
            Else
                SQL = SQL & " from Buffer_C100 (nolock)"
            End If

            SQL = SQL & " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & " and Ano = " & Funcoes.aspas(Ano)
            SQL = SQL & " and Mes = " & Funcoes.aspas(Mes)

            ' Only the Buffer_C100 path is filtered by IND_OPER.
            If TipoDocumento <> "2D" And TipoDocumento <> "59" Then
                SQL = SQL & " and IND_OPER = " & Funcoes.aspas(IND_OPER)
            End If

            ' Every type except "59" is also filtered by COD_MOD. For "2D" this keeps only C400
            ' rows whose COD_MOD is '2D'.
            If TipoDocumento <> "59" Then
                SQL = SQL & " and COD_MOD = " & Funcoes.aspas(TipoDocumento)
            End If

            SQL = SQL & " group by Status"

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            While RS.Read
                If RS("Status").ToString.Trim = "N" Then
                    Status_N = RS("Qtde").ToString.Trim
                ElseIf RS("Status").ToString.Trim = "I" Then
                    Status_I = RS("Qtde").ToString.Trim
                ElseIf RS("Status").ToString.Trim = "C" Then
                    Status_C = RS("Qtde").ToString.Trim
                Else
                    Status_G = RS("Qtde").ToString.Trim
                End If
                ' Msg holds the running total as text. Val("") is 0, so the first row starts from
                ' zero. Example: N=3, I=2 and an unlisted status with 5 give a total of 10, while
                ' the message shows 3, 2 and 0. With no rows at all, Msg stays empty and the total
                ' line is blank.
                Msg = Val(Msg) + Val(RS("Qtde").ToString.Trim)
            End While
            RS.Close()

            Saida = Saida & "Status Geral de " & cmbTipoDocumento.Text & " Nesta Competência:" & vbCrLf & vbCrLf
            Saida = Saida & "Itens/Produtos Não Validados = " & Val(Status_N) & vbCrLf
            Saida = Saida & "Itens/Produtos em Intervenção = " & Val(Status_I) & vbCrLf
            Saida = Saida & "Itens/Produtos Corretos = " & Val(Status_C) & vbCrLf
            Saida = Saida & vbCrLf & "Total Geral: " & Msg

            MsgBox(Saida, vbInformation, "ESTATÍSTICA")
        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnExcel.Click
        ' With an empty grid there is nothing to export, so the handler returns before touching
        ' the cursor or the connection.
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Há Registros Listados/Selecionados Para Expotar", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Dependendo do Numero de Linhas x Colunas Esta Operação Pode Levar Algum Tempo." & vbCrLf & vbCrLf & "Exportar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        Try
        ' For "<produtos & regras>" the FlagSalvar column is shown only while the export runs, so
        ' it is included in the file. Finally hides it again.
        If cmbTipoDocumento.Text = "<produtos & regras>" Then
            DataGridView1.Columns("FlagSalvar").Visible = True
        End If

        If DB.State = ConnectionState.Closed Then
            DB.Open()
        End If

        ' "Intervenção" and the four bracketed listing statuses export what the grid currently
        ' holds. Every other status re-runs the form's SQL text through ExportSQL2XLS with the
        ' connection string, and only that path shows a completion message.
        If cmbStatus.Text <> "Intervenção" Then
            If Not (cmbStatus.Text = "<não importados>" Or _
                cmbStatus.Text = "<importados>" Or _
               cmbStatus.Text = "<excluidos não impedidos>" Or _
               cmbStatus.Text = "<todos>") Then
                Dim SQL2 As String = ""
                Funcoes.ExportSQL2XLS(DB, ConnectionStringSPED, SQL2, SQL, False)
                MsgBox("Exportação completa!", MsgBoxStyle.Information, "MENSAGEM")
            Else
                Funcoes.ExportToExcel(DataGridView1, "", False, False)
            End If
        Else
            Funcoes.ExportToExcel(DataGridView1, "", False, False)
        End If

        Finally
        If DB.State = ConnectionState.Open Then
            DB.Close()
        End If

        If cmbTipoDocumento.Text = "<produtos & regras>" Then
            DataGridView1.Columns("FlagSalvar").Visible = False
        End If

        Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' sender is read late-bound through its name, so any caller must pass a control that has a
    ''' Name.
    ''' </summary>
    Private Sub FormataGrid2(ByVal sender As Object)
        Dim Estilo As DataGridViewCellStyle
        Dim Dicionario As New DicionarioCabecalhos

        With Dicionario
            ' The invisibility rules for IND_OPER are applied before the headers are renamed.
            .AjustarInvisibilidade(DataGridView1, IND_OPER)
        End With

        ' Header text comes from a map chosen by type: "2D" uses ECF, "57"/"67" use CTE, "59" uses
        ' SAT, "65" uses NFC, and the rest use NF. When a FlagSalvar column is present, the last
        ' three groups use the DOC map instead.
        If TipoDocumento = "2D" Then
            For i As Integer = 0 To DataGridView1.Columns.Count - 1
                DataGridView1.Columns(i).HeaderText = Dicionario.ColunasECF(DataGridView1.Columns(i).Name)
            Next
        ElseIf TipoDocumento = "57" Or TipoDocumento = "67" Then
            If Not DataGridView1.Columns.Contains("FlagSalvar") Then
                For i As Integer = 0 To DataGridView1.Columns.Count - 1
                    DataGridView1.Columns(i).HeaderText = Dicionario.ColunasCTE(DataGridView1.Columns(i).Name)
                Next
            Else
                For i As Integer = 0 To DataGridView1.Columns.Count - 1
                    DataGridView1.Columns(i).HeaderText = Dicionario.ColunasDOC(DataGridView1.Columns(i).Name)
                Next
            End If
        ElseIf TipoDocumento = "59" Then
            For i As Integer = 0 To DataGridView1.Columns.Count - 1
                DataGridView1.Columns(i).HeaderText = Dicionario.ColunasSAT(DataGridView1.Columns(i).Name)
            Next
        ElseIf TipoDocumento = "65" Then
            If Not DataGridView1.Columns.Contains("FlagSalvar") Then
                For i As Integer = 0 To DataGridView1.Columns.Count - 1
                    DataGridView1.Columns(i).HeaderText = Dicionario.ColunasNFC(DataGridView1.Columns(i).Name)
                Next
            Else
                For i As Integer = 0 To DataGridView1.Columns.Count - 1
                    DataGridView1.Columns(i).HeaderText = Dicionario.ColunasDOC(DataGridView1.Columns(i).Name)
                Next
            End If
        Else
            If Not DataGridView1.Columns.Contains("FlagSalvar") Then
                For i As Integer = 0 To DataGridView1.Columns.Count - 1
                    DataGridView1.Columns(i).HeaderText = Dicionario.ColunasNF(DataGridView1.Columns(i).Name)
                Next
            Else
                For i As Integer = 0 To DataGridView1.Columns.Count - 1
                    DataGridView1.Columns(i).HeaderText = Dicionario.ColunasDOC(DataGridView1.Columns(i).Name)
                Next
            End If

            ' These are checked with Contains first, so types whose grid lacks these columns pass
            ' through untouched.
            If DataGridView1.Columns.Contains("R150_PART_INDATIV") Then
                DataGridView1.Columns("R150_PART_INDATIV").Visible = True
            End If
            If DataGridView1.Columns.Contains("vICMSSubstituto") Then
                DataGridView1.Columns("vICMSSubstituto").Visible = True
            End If
            If DataGridView1.Columns.Contains("C170_CST_ICMS_Original") Then
                DataGridView1.Columns("C170_CST_ICMS_Original").Visible = False
            End If
        End If

        ' For any status outside the four bracketed listings, the key columns are hidden by name
        ' without a Contains check. Those columns must therefore exist in the grid for these
        ' statuses.
        If cmbStatus.Text <> "<não importados>" And _
           cmbStatus.Text <> "<importados>" And _
           cmbStatus.Text <> "<excluidos não impedidos>" And _
           cmbStatus.Text <> "<todos>" Then
            If TipoDocumento = "2D" Then
                DataGridView1.Columns("Ano").Visible = False
                DataGridView1.Columns("Mes").Visible = False
                DataGridView1.Columns("COD_MOD").Visible = False
                DataGridView1.Columns("Status").Visible = False
                DataGridView1.Columns("FlagSalvar").Visible = False
            ElseIf TipoDocumento = "59" Then
                DataGridView1.Columns("Ano").Visible = False
                DataGridView1.Columns("Mes").Visible = False
                DataGridView1.Columns("Status").Visible = False
            ElseIf sender.name <> "btnVerificarCancelados" Then
                DataGridView1.Columns("Ano").Visible = False
                DataGridView1.Columns("Mes").Visible = False
                DataGridView1.Columns("IND_OPER").Visible = False
                DataGridView1.Columns("COD_MOD").Visible = False
                DataGridView1.Columns("NUM_DOC").Visible = False
                DataGridView1.Columns("Status").Visible = False
                DataGridView1.Columns("FlagSalvar").Visible = False
            ElseIf sender.name = "btnVerificarCancelados" Then
                DataGridView1.Columns("NUM_DOC").Visible = True
            End If
        End If

        ' Every column sizes to its displayed cells. Programmatic sort mode stops a header click
        ' from sorting by itself, leaving sorting to code.
        For i As Integer = 0 To DataGridView1.ColumnCount - 1
            If i = DataGridView1.ColumnCount - 1 Then
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
            DataGridView1.Columns(i).SortMode = DataGridViewColumnSortMode.Programmatic
        Next

        DataGridView1.ScrollBars = ScrollBars.Both
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        ' The grid is configured as a read-only view: it selects whole rows, allows multiple
        ' selection, and uses light-blue alternating rows.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False
        Estilo = New DataGridViewCellStyle
        Estilo.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = Estilo
        DataGridView1.MultiSelect = True
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False
    End Sub
End Class
