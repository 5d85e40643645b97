Imports System.Data.OleDb

Partial Public Class frmMatrizFederal
    Inherits System.Windows.Forms.Form


    Private Sub btnDesconsiderar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesconsiderar.Click

        openFileDialog.Filter = "Planilha Excel|*.xls;*.xlsx" 'Estou configurando qual tipo de arquivo eu quero essa opção juntamente com a variavel abaixo
        LimpaGrid()
        ' The old result is cleared before the dialog opens.
        DataGridView3.DataSource = Nothing
        DataGridView3.Rows.Clear()
        DataGridView3.Columns.Clear()
        ' The mark of a list read before goes with it, so that a search does not take the empty
        ' grid for that list.
        If txtNCMDesconsiderar.Text.Trim = "<multiplos>" Then txtNCMDesconsiderar.Text = ""
        Dim xlss As String = ""
        Dim result = openFileDialog.ShowDialog()
        If result = DialogResult.OK Then

            xlss = openFileDialog.FileName
            Dim mensagem As String = "Deseja Importar para a Grid os Dados da Panilha como especificado:" & vbCrLf
            mensagem &= vbCrLf & "Origem: " & xlss
            ' This sheet name must match the one read by the query below.
            mensagem &= vbCrLf & "Dados na Aba: [Plan1$]"
            mensagem &= vbCrLf & "Excel Versão: 2007"
            mensagem &= vbCrLf & vbCrLf & "Continua?"
            ' Choosing No leaves the grid already emptied and the field as set above.
            If MsgBox(mensagem, vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub

            ' The adapter takes this value as its connection string for the chosen file.
            Dim provider As String = Funcoes.RetornaProviderExcel(xlss)
            'ler arquivo excel
            Dim da As New OleDbDataAdapter("SELECT plan.* FROM [Plan1$] as plan", provider)
            Dim dt As New DataTable
            Try
                'le os dados da aba planilha
                Try
                    ' If the OleDb reader fails, the same table is filled by the OpenXml reader
                    ' instead, and the first error is dropped.
                    da.Fill(dt)
                Catch ex As Exception
                    'tenta ler como excel 2007
                    Try
                        Dim imp As New TORROREXFuncoes.ExportarExcelUsingOpenXml
                        imp.ImportExcel(dt, xlss, Nothing, Nothing)
                    Catch exxx As Exception
                        ' A failure of the second reader reaches the outer Catch, which shows its
                        ' message; nothing is added to the grid.
                        Throw New Exception(exxx.Message)
                    End Try
                End Try
                Me.DataGridView3.DataSource = dt
                Me.DataGridView3.DataSource = dt.DefaultView
                Me.DataGridView3.DefaultCellStyle.NullValue = ""

                'define o tamanho o grid automaticamente
                For i As Integer = 0 To DataGridView3.ColumnCount - 1

                    'a última coluna completa todo o espaço restante
                    If i = DataGridView3.ColumnCount - 1 Then
                        ' The last column takes whatever width the others leave.
                        DataGridView3.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    Else
                        'faz as outras se ajustar ao conteúdo
                        DataGridView3.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    End If

                Next
                DataGridView3.ScrollBars = ScrollBars.Both
                DataGridView3.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                DataGridView3.AllowUserToAddRows = False
                DataGridView3.AllowUserToDeleteRows = False
                DataGridView3.AllowUserToResizeColumns = True
                DataGridView3.AllowUserToResizeRows = False
                Dim style As New DataGridViewCellStyle
                style.BackColor = Drawing.Color.FromArgb(216, 228, 248)
                DataGridView3.AlternatingRowsDefaultCellStyle = style
                DataGridView3.MultiSelect = False
                DataGridView3.ReadOnly = True
                DataGridView3.SelectionMode = DataGridViewSelectionMode.CellSelect
                DataGridView3.RowHeadersVisible = False
            Catch ex As Exception
                MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            End Try
        End If
        ' The grid was emptied before the dialog opened, so a cancelled, declined or unreadable
        ' import leaves the count at zero and the field as set above.
        If DataGridView3.Rows.Count <> 0 Then
            txtNCMDesconsiderar.Text = "<multiplos>"
        End If
    End Sub


    Private Sub txtNCM_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNCM.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            ' KeyPressEventArgs derives from EventArgs, so it can be passed on to the search
            ' handler; only Enter starts the search.
            btnPesquisar_Click(btnPesquisar, e)
        End If
    End Sub

    Private Sub txtData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtData.Click
        txtData.Text = ""
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
