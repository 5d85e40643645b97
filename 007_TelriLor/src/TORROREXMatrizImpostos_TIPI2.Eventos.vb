' Holds the event handlers of a tax-matrix form built around a tab control and several grids.
' Ctrl+C and losing focus both overwrite the clipboard with a fixed text. Export and review
' actions depend on which tab is selected and which grid rows are selected. The NCM management tab
' shares one grid among its template export, filter radio buttons, context menu and delete button,
' and each of them clears or repopulates that grid's columns.
Imports System.Drawing.Printing
Imports System.Security.Permissions

Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient


Partial Public Class TORROREXMatrizImpostos_TIPI2
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnRevisado As System.Windows.Forms.Button
    Friend WithEvents btnRemoverRevisado As System.Windows.Forms.Button
    Friend WithEvents ExptTeampleateGestaoNCM As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuGestaoNCM As System.Windows.Forms.ContextMenuStrip


#Region "EVENTOS"

    ''' <summary>
    ''' Reacts to Ctrl+C on the form itself, so copying still produces only the placeholder text
    ''' below instead of the grid data.
    ''' </summary>
    Private Sub Form_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        'BLOQUEAR O COPIA CRTL+C
        If e.Control And e.KeyCode = Keys.C Then
            Try
                ' Clearing first and then calling DoEvents lets the clipboard settle before it is
                ' written. Clipboard calls can fail while another process holds the clipboard.
                Clipboard.Clear()
                Application.DoEvents()
                Clipboard.SetDataObject("copia_não_autorizada")
                Application.DoEvents()
            Catch ex As Exception
                ' The exception text is compared in upper case, so "OutOfMemory" matches
                ' regardless of letter case. Both branches only show the message; nothing is
                ' retried.
                If ex.Message.ToUpper.IndexOf("OutOfMemory".ToUpper) >= 0 Then
                    MsgBox(ex.Message)
                Else
                    MsgBox("Erro no Clipboard: " & ex.Message)
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs when the form loses focus, so switching away with Alt+Tab leaves only the placeholder
    ''' on the clipboard. Only ExternalException, which the clipboard raises when it is busy, is
    ''' swallowed silently.
    ''' </summary>
    Private Sub Form_Deactivate(sender As Object, e As System.EventArgs) Handles MyBase.Deactivate
        'BLOQUEIO DO COPIA AO ALT+TABE
        Try
            Clipboard.Clear()
            Application.DoEvents()
            Clipboard.SetDataObject("copia_não_autorizada")
            Application.DoEvents()
        Catch ex As System.Runtime.InteropServices.ExternalException
        End Try
    End Sub

    Private Sub btnExportExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnExportExcel.Click

        ' The permission flag is checked before anything else, so users without it never see the
        ' confirmation dialog.
        If (MatrizExportarFederal = False) Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' In VB, Not binds more loosely than =, so this reads as Not (answer = No). Every answer
        ' except No continues with the export.
        If Not MsgBox("Dependendo do Numero de Linhas x Colunas Esta Operação Pode Levar Algum Tempo." & vbCrLf & vbCrLf & "Exportar?", _
                                MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then

            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()

            ' Each tab name maps to its own grid. If another tab is selected, nothing is exported,
            ' but the cursor is still reset.
            If tc.SelectedTab.Name = "tpEFDMatrizNCMCapitulo" Then
                Funcoes.ExportToExcel(Me.dgvEFDMatrizNCMCapitulo, "", False, False)
            Else
                If tc.SelectedTab.Name = "tpEFDMatrizNCM" Then
                    Funcoes.ExportToExcel(Me.dgvEFDMatrizNCM, "", False, False)
                Else
                    If tc.SelectedTab.Name = "tpEFDMatrizNCMIBPT" Then
                        Funcoes.ExportToExcel(Me.dgvEFDMatrizNCMIBPT2, "", False, False)
                    ElseIf tc.SelectedTab.Name = "tbEFDGestaoNCM" Then
                        Funcoes.ExportToExcel(Me.dgvEFDGestaoNCM, "", False, False)
                    End If

                End If
            End If

            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' One handler serves both buttons. The sender's name chooses whether the flag written is "S"
    ''' or "N" and which confirmation text is shown.
    ''' </summary>
    Private Sub btnRevisado_Click(sender As System.Object, e As System.EventArgs) Handles btnRevisado.Click, btnRemoverRevisado.Click
        Dim sRevisado As String = ""
        Dim sTexto As String = ""

        ' Works only on whole selected rows. Selected cells without a row selection count as
        ' nothing selected.
        If Me.dgvEFDMatrizNCM.SelectedRows.Count = 0 Then
            MsgBox("Nenhuma NCM Selecionado na Grid", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If sender.name = "btnRevisado" Then
            sRevisado = "S"
            sTexto = "Confirma Que Todos os Referenciais dos NCMs Selecionados Foram Revisados FEDERAL e SEFAZ e Estão Corretos para Todos as UFs?"
        ElseIf sender.name = "btnRemoverRevisado" Then
            sRevisado = "N"
            sTexto = "Confirma Que Todos os Referenciais dos NCMs Selecionados NÃO ESTÃO MAIS Revisados FEDERAL e SEFAZ ?"
        End If

        If MsgBox(sTexto, MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim cClass As New MatrizProdutos(ConnectionStringRFDCAT)
        Dim nProd As Integer, oProd As String
        ' The selected rows are processed in order and the loop stops at the first failed call.
        ' Rows already marked stay marked, and no success message is shown.
        For nProd = 0 To dgvEFDMatrizNCM.SelectedRows.Count - 1

            ' COMPOR O CODIGO DO PRODUTO 
            oProd = dgvEFDMatrizNCM.SelectedRows(nProd).Cells("capitulo").Value.ToString.Trim + dgvEFDMatrizNCM.SelectedRows(nProd).Cells("item").Value.ToString.Trim

            ' The product code is the trimmed capitulo followed by the trimmed item, for example
            ' "8471" and "3012" give "84713012".
            If cClass.MarcarRevisadoIntegral(oProd, sRevisado, My.Settings.UsuarioLogin) = False Then
                Exit Sub
            End If

        Next nProd

        MsgBox("Proceso efetuado com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")

    End Sub

    Private Sub ImportarPlanilhaExcelGrid(ByVal txtPathPlanilha As String, ByVal DataGridView1 As System.Windows.Forms.DataGridView)
        'carregando tabela dadosErros com as informações importas do arquivo do Excel
        DataGridView1.DataSource = Nothing
        ' The DataSource is detached first because a bound DataGridView does not allow Rows.Clear.
        DataGridView1.Rows.Clear()
        DataGridView1.Columns.Clear()
        Dim dtTabelaErros As New DataTable
        Dim expptMAtrizProdutos As New TORROREXFuncoes.ExportarExcelUsingOpenXml
        ' The import fills the DataTable and reports its progress through the form's progress bar
        ' and last-record label.
        expptMAtrizProdutos.ImportExcel(dtTabelaErros, txtPathPlanilha, ProgressBar1, lblUltimoRegistro)

        DataGridView1.DataSource = dtTabelaErros
        Call FormataDataGridView(DataGridView1)

    End Sub


    Private Sub ExptTeampleateGestaoNCM_Click(sender As System.Object, e As System.EventArgs) Handles ExptTeampleateGestaoNCM.Click
        If tc.SelectedTab.Name = "tbEFDGestaoNCM" Then
            ' Fills the management grid in "Exportar" mode, then exports it. Clearing the columns
            ' afterwards leaves the grid empty again.
            Pesquisa_EFDMatrizGestaoNCM("Exportar", "")
            Funcoes.ExportToExcel(Me.dgvEFDGestaoNCM, "", False, False)
            Me.dgvEFDGestaoNCM.Columns.Clear()
        End If
    End Sub

    Private Sub tc_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles tc.SelectedIndexChanged
        ' The template button is hidden first and shown again only on the NCM management tab.
        ExptTeampleateGestaoNCM.Visible = False

        If tc.SelectedTab.Name = "tbEFDGestaoNCM" Then
            ExptTeampleateGestaoNCM.Visible = True
        End If


    End Sub

    Private Sub rds_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdComEan.CheckedChanged, rdSemEan.CheckedChanged, rdTodos.CheckedChanged
        ' Any change of the EAN filter empties the grid, so results loaded under the previous
        ' filter are not shown as if they matched the new one.
        Me.dgvEFDGestaoNCM.Columns.Clear()
    End Sub

    Private Sub dgvEFDGestaoNCM_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles dgvEFDGestaoNCM.MouseDown
        'abrir menu contexto Pesquisa
        If e.Button = MouseButtons.Right AndAlso Me.dgvEFDGestaoNCM.Rows.Count > 0 AndAlso Me.dgvEFDGestaoNCM.SelectedCells.Count > 0 Then
            ' The point is relative to the grid, so the menu opens where the right-click happened.
            ' It opens only when the grid has rows and a selection.
            Me.MenuGestaoNCM.Show(dgvEFDGestaoNCM, New System.Drawing.Point(e.X, e.Y))
        End If
    End Sub

    Private Sub btnExcluirRegistrosSelecionadosGestaoNCM_Click(sender As System.Object, e As System.EventArgs) Handles btnExcluirRegistrosSelecionadosGestaoNCM.Click
        'excluir arquivos selecionados no Grid
        If Not MsgBox("Os registros serão excluídos permanentemente. Deseseja realmente EXCLUIR os registros selecionados?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.Yes Then
            Exit Sub
        End If

        Dim Conn As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand

        Dim StrSQL As String
        StrSQL = ""
        Dim i As Integer

        Try
            Conn.ConnectionString = ConnectionStringDB2
            Comando.Connection = Conn

            ' Opened once, before the loop. The Finally block closes the connection whether the
            ' deletes succeed or fail.
            If Conn.State = ConnectionState.Closed Then Conn.Open()

            For i = 0 To Me.dgvEFDGestaoNCM.SelectedRows.Count - 1

                ' OleDb binds ? placeholders by position, not by name, so the AddWithValue calls
                ' below must keep this column order.
                StrSQL = "DELETE EFDGestaoNCM"
                StrSQL += " WHERE  EAN = ?"
                StrSQL += " and  capitulo_Ant = ?"
                StrSQL += " and  item_Ant = ?"
                StrSQL += " and  ProdutoReferencialSPED_Ant = ?"
                StrSQL += " and  DataInicioVigencia = ?"
                Comando.CommandText = StrSQL
                ' The same command object is reused on every row, so the previous row's parameters
                ' must be removed first.
                Comando.Parameters.Clear()
                Comando.Parameters.AddWithValue("EAN", Me.dgvEFDGestaoNCM.SelectedRows(i).Cells("EAN").Value.ToString.Trim)
                ' REFERENCIAL_DE carries the chapter in its first four characters and the item in
                ' the next four, for example "84713012" gives "8471" and "3012". A value shorter
                ' than eight characters throws and ends up in the generic Catch.
                Comando.Parameters.AddWithValue("capitulo_Ant", Me.dgvEFDGestaoNCM.SelectedRows(i).Cells("REFERENCIAL_DE").Value.ToString.Trim.Substring(0, 4))
                Comando.Parameters.AddWithValue("item_Ant", Me.dgvEFDGestaoNCM.SelectedRows(i).Cells("REFERENCIAL_DE").Value.ToString.Trim.Substring(4, 4))
                Comando.Parameters.AddWithValue("ProdutoReferencialSPED_Ant", Me.dgvEFDGestaoNCM.SelectedRows(i).Cells("REFERENCIAL_DE").Value.ToString.Trim)
                ' The cell text is parsed as a date and sent as yyyy-MM-dd text, not as a date
                ' parameter.
                Comando.Parameters.AddWithValue("DataInicioVigencia", Format(CDate(Me.dgvEFDGestaoNCM.SelectedRows(i).Cells("DATA_INICIO").Value.ToString.Trim), "yyyy-MM-dd"))
                Comando.ExecuteNonQuery()

            Next i


            ' excluindo o registros do grid()
            For Each LinhaSelecionada As DataGridViewRow In Me.dgvEFDGestaoNCM.SelectedRows
                ' Grid rows are removed only after every database delete has succeeded. If an
                ' exception occurs, the grid keeps all of its rows.
                Me.dgvEFDGestaoNCM.Rows.Remove(LinhaSelecionada)
            Next

            MsgBox("Registros excluidos do GRID!", MsgBoxStyle.Information, "MENSAGEM")
            ' The counter label is set from the remaining row count.
            Me.lblQuantidadeGridGestaoNCM.Text = dgvEFDGestaoNCM.RowCount

        Catch ex1 As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " + ex1.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Catch ex As Exception
            MsgBox("Mensagem: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()

        End Try
    End Sub
#End Region


End Class
