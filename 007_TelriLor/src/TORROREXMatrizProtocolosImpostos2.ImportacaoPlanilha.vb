' Lets the user pick an Excel workbook and loads the sheet named Plan1 into one of two grids on
' the form, then marks the matching filter fields as holding multiple values. Both import handlers
' follow the same path. They clear the target grid, show a file dialog and ask for confirmation.
' They read the sheet through an OleDb provider, fall back to an OpenXml-based importer if that
' throws, and then bind and format the grid. Each handler sets the form's shared Acao field to "M"
' before anything else, and a separate handler resets the cursor and closes the form.
Option Explicit On
Imports System.Data.OleDb
Imports System.Math
Imports System.Web
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Data.SqlClient
Partial Public Class TORROREXMatrizProtocolosImpostos2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills DataGridView4 from the workbook and, once it has rows, puts the placeholder
    ''' "&lt;multiplos&gt;" in the NCM box. The validity date boxes are enabled as soon as the
    ''' button is pressed, whatever the user chooses afterwards.
    ''' </summary>
    Private Sub btnMultiplos_Click(sender As Object, e As EventArgs) Handles btnMultiplosRef.Click
        Acao = "M"

        Dim ofd As OpenFileDialog = New OpenFileDialog With {.Filter = "Planilha Excel|*.xls;*.xlsx"}

        ' Clearing the source, rows and columns first means a cancelled or failed import leaves an
        ' empty grid instead of the previous sheet.
        DataGridView4.DataSource = Nothing
        DataGridView4.Rows.Clear()
        DataGridView4.Columns.Clear()

        txtVigenciaInicioRef.Enabled = True
        txtVigenciaFinalRef.Enabled = True

        Dim CaminhoArquivoExcel As String = ""

        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then

            CaminhoArquivoExcel = ofd.FileName

            Dim msg As String
            msg = "Deseja Importar para a Grid os Dados da Panilha como especificado:" & vbNewLine
            msg += vbNewLine & "Origem: " & CaminhoArquivoExcel
            msg += vbNewLine & "Dados na Aba: [Plan1$]"
            msg += vbNewLine & "Excel Versão: 2007"
            msg += vbNewLine & vbNewLine & "Continua?"

            If MsgBox(msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If

            ' The returned string is used as the OleDb connection string, so which provider is
            ' used depends on the file path.
            Dim Provider As String = Funcoes.RetornaProviderExcel(CaminhoArquivoExcel)

            Dim adapter As OleDbDataAdapter =
            New OleDbDataAdapter("SELECT plan.* FROM [Plan1$] as plan", Provider)

            Dim dt As DataTable = New DataTable
            'Carregando os dados contidos no Excel para uma DataTable
            Try

                ' The OleDb read is tried first; any exception from it is discarded and the same
                ' table is handed to the OpenXml importer instead.
                Try
                    adapter.Fill(dt)

                Catch exc As Exception

                    Try
                        Dim xls As New TORROREXFuncoes.ExportarExcelUsingOpenXml()
                        xls.ImportExcel(dt, CaminhoArquivoExcel, Nothing, Nothing)
                    Catch ex As Exception
                        ' Only the message is kept, so the outer handler reports the fallback
                        ' importer's error, not the original OleDb one.
                        Throw New Exception(ex.Message)
                    End Try

                End Try

                'carregando a DataTable com os dados do xls
                DataGridView4.DataSource = dt
                ' The final binding is the table's DefaultView, which replaces the binding made on
                ' the line before.
                DataGridView4.DataSource = dt.DefaultView

                FormataDataGridView(DataGridView4)

            Catch ex As Exception

                MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

            End Try

        End If

        ' This check runs even after a cancel; because the grid was cleared above, a cancelled,
        ' empty or failed import leaves txtNCM unchanged.
        If Not DataGridView4.Rows.Count = 0 Then
            txtNCM.Text = "<multiplos>"
        End If

    End Sub

    Private Sub btnSairExp_Click(sender As Object, e As EventArgs) Handles btnSairExp.Click
        ' Restores the default cursor before the form closes.
        Me.Cursor = Cursors.Default
        Me.Close()
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' Uses the same import flow as btnMultiplos_Click but targets DataGridView3. When rows were
    ''' loaded, it adds a "Multiplos" entry to both UF combo boxes, selects it and sets each box to
    ''' 65 pixels wide. The validity date boxes are not touched here.
    ''' </summary>
    Private Sub btnMultiplosUF_Click(sender As Object, e As EventArgs)
        Acao = "M"

        Dim ofd As OpenFileDialog = New OpenFileDialog With {.Filter = "Planilha Excel|*.xls;*.xlsx"}

        DataGridView3.DataSource = Nothing
        DataGridView3.Rows.Clear()
        DataGridView3.Columns.Clear()

        Dim CaminhoArquivoExcel As String = ""

        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then

            CaminhoArquivoExcel = ofd.FileName

            Dim msg As String
            msg = "Deseja Importar para a Grid os Dados da Panilha como especificado:" & vbNewLine
            msg += vbNewLine & "Origem: " & CaminhoArquivoExcel
            msg += vbNewLine & "Dados na Aba: [Plan1$]"
            msg += vbNewLine & "Excel Versão: 2007"
            msg += vbNewLine & vbNewLine & "Continua?"

            If MsgBox(msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If

            Dim Provider As String = Funcoes.RetornaProviderExcel(CaminhoArquivoExcel)

            Dim adapter As OleDbDataAdapter =
            New OleDbDataAdapter("SELECT plan.* FROM [Plan1$] as plan", Provider)

            Dim dt As DataTable = New DataTable
            'Carregando os dados contidos no Excel para uma DataTable
            Try

                Try
                    adapter.Fill(dt)

                Catch exc As Exception

                    Try
                        Dim xls As New TORROREXFuncoes.ExportarExcelUsingOpenXml()
                        xls.ImportExcel(dt, CaminhoArquivoExcel, Nothing, Nothing)
                    Catch ex As Exception
                        Throw New Exception(ex.Message)
                    End Try

                End Try

                'carregando a DataTable com os dados do xls
                DataGridView3.DataSource = dt
                DataGridView3.DataSource = dt.DefaultView

                FormataDataGridView(DataGridView3)

            Catch ex As Exception

                MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

            End Try

        End If

        If Not DataGridView3.Rows.Count = 0 Then
            ' Each import that loads rows adds another entry here, because existing items are not
            ' checked before adding.
            cmbUFOrigem.Items.Add("Multiplos")
            cmbUFOrigem.Text = "Multiplos"
            cmbUFOrigem.Width = 65

            cmbUFDestino.Items.Add("Multiplos")
            cmbUFDestino.Text = "Multiplos"
            cmbUFDestino.Width = 65
        End If

    End Sub

End Class
