' Two button handlers fill DataGridView5 on this form from different sources. The refresh handler
' builds a query on EFDMatrizProtocolosProdutosUF from the protocol text box and the optional
' origin and destination state boxes, runs it through the shared cmd, and sets readable headers.
' The upload handler, allowed only when MatrizImportarSefaz is set, reads sheet Plan1 of a chosen
' workbook into a DataTable. Both handlers record in Acao which source filled the grid: "I" for
' the query and "M" for the spreadsheet.
Imports TORROREXFuncoes
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Public Class TORROREXMatrizProtocolosImpostos
    Inherits System.Windows.Forms.Form

    Private Sub btnRefreshExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshExp.Click

        DataGridView5.Columns.Clear()

        SQL = " SELECT "
        SQL &= " Protocolo,"
        SQL &= " VigenciaInicio,"
        SQL &= " UFOrigem,"
        SQL &= " UFDestino,"
        SQL &= " VigenciaInicioUF,"
        SQL &= " Produto,"
        SQL &= " TipoAcordo,"
        SQL &= " VigenciaInicioProduto,"
        SQL &= " VigenciaFinalProduto,"
        SQL &= " SaidaCST0InterEst,"
        SQL &= " SaidaCST0InterEst_cBenef,"
        SQL &= " IVAOpeIntInterEsp,"
        SQL &= " IVAReduzidoOpeIntInterEst,"
        SQL &= " IVAAjustadoInterEst,"
        SQL &= " IVAReduzidoAjustadoInterEst,"
        SQL &= " IVAAjustadoImpInterEst,"
        SQL &= " IVAReduzidoImpInterEst,"
        SQL &= " IVAAjustado7InterEst,"
        SQL &= " IVAReduzidoAjustado7InterEst,"
        SQL &= " SaidaCST2InterEst,"
        SQL &= " SaidaCST2InterEst_cBenef,"
        SQL &= " IVAOpeIntAtcInterEst,"
        SQL &= " IVAReduzidoAtcInterEst,"
        SQL &= " IVAAjustadoAtcInterEst,"
        SQL &= " IVAReduzidoAjustadoAtcInterEst,"
        SQL &= " IVAAjustadoImpAtcInterEst,"
        SQL &= " IVAReduzidoImpAtcInterEst,"
        SQL &= " IVAAjustadoAtc7InterEst,"
        SQL &= " IVAReduzidoAjustadoAtc7InterEst,"
        SQL &= " SaidaCSTInterEst,"
        SQL &= " SaidaCSTInterEst_cBenef,"
        SQL &= " IVAOpeIntVarInterEst,"
        SQL &= " IVAReduzidoVarInterEst,"
        SQL &= " IVAAjustadoVarInterEst,"
        SQL &= " IVAReduzidoAjustadoVarInterEst,"
        SQL &= " IVAAjustadoImpVarInterEst,"
        SQL &= " IVAReduzidoImpVarInterEst,"
        SQL &= " IVAAjustadoVar7InterEst,"
        SQL &= " IVAReduzidoAjustadoVar7InterEst"
        SQL &= " FROM EFDMatrizProtocolosProdutosUF with (nolock)"
        ' Substring match on the protocol. Doubling single quotes keeps the typed text inside the
        ' SQL literal. An empty box gives LIKE '%%', which matches every non-null protocol.
        SQL &= " WHERE Protocolo like '%" & txtProtocoloExp.Text.Replace("'", "''") & "%'"

        ' The state filters are appended only when their combo has text, so an empty combo leaves
        ' that state unrestricted.
        If cmbPesqUFOrigemImp.Text.Length > 0 Then
            SQL += " AND UFOrigem =" & Funcoes.aspas(cmbPesqUFOrigemImp.Text)
        End If
        If cmbPesqUFDestinoImp.Text.Length > 0 Then
            SQL += " AND UFDestino =" & Funcoes.aspas(cmbPesqUFDestinoImp.Text)
        End If

        SQL += " ORDER BY Protocolo ,VigenciaInicio, Produto"

        Dim ds_Retorno As New DataSet
        Dim da_Retorno As New OleDb.OleDbDataAdapter

        ' A timeout of zero lets the query run without a time limit.
        cmd.CommandTimeout = 0
        cmd.CommandText = SQL

        da_Retorno.SelectCommand = cmd

        ds_Retorno.Tables.Clear()
        da_Retorno.Fill(ds_Retorno)

        ' Fill was called without a table name, so the adapter named the result table "Table".
        Dim dv As New DataView(ds_Retorno.Tables("Table"))

        DataGridView5.DataSource = dv
        DataGridView5.AllowUserToResizeColumns = True

        ' This runs after binding because the columns only exist once the DataSource is set. Each
        ' column name is looked up in DicionarioColunasGridProtocolos to get its header.
        For i As Integer = 0 To DataGridView5.Columns.Count - 1
            DataGridView5.Columns(i).HeaderText = DicionarioColunasGridProtocolos(DataGridView5.Columns(i).Name, "")
        Next

        ' Copies the protocol filter into the search boxes used elsewhere on the form.
        txtPesquisaProtocoloRef.Text = txtProtocoloExp.Text
        txtPesquisarProtocolo.Text = txtProtocoloExp.Text
        txtPesquisarProtocoloUF.Text = txtProtocoloExp.Text
        txtPesquisaProtocoloAss.Text = txtProtocoloExp.Text

        FormataDataGridViewAss(DataGridView5)
        AtivarColunasGrid(DataGridView5)
        lblContImport.Text = "Qtde Registros : " & DataGridView5.Rows.Count
        Acao = "I"

    End Sub

    Private Sub btnUploadExcelExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUploadExcelExp.Click

        ' The permission check runs before the grid is touched, so a refused user keeps the
        ' current grid contents.
        If MatrizImportarSefaz = False Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        openFileDialog.Filter = "Planilha Excel|*.xls;*.xlsx"

        DataGridView5.Columns.Clear()


        Dim DiretorioArquivo As String = ""


        If openFileDialog.ShowDialog = DialogResult.OK Then
            DiretorioArquivo = openFileDialog.FileName

            Dim msg As String = "Deseja Importar para a Grid os Dados da Panilha como especificado:" & vbNewLine
            msg += vbNewLine & "Origem: " & DiretorioArquivo
            msg += vbNewLine & "Dados na Aba: [Plan1$]"
            msg += vbNewLine & "Excel Versão: 2007"
            msg += vbNewLine & vbNewLine & "Continua?"

            If MsgBox(msg, vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub

            ' The DataSource is cleared first so that Rows.Clear runs on an unbound grid.
            DataGridView5.DataSource = Nothing
            DataGridView5.Rows.Clear()
            DataGridView5.Columns.Clear()

            Dim Provider As String = Funcoes.RetornaProviderExcel(DiretorioArquivo)
            ' Selects every column of the first row set on sheet Plan1, the sheet named in the
            ' confirmation message.
            Dim strSQL = "SELECT plan.* FROM [Plan1$] as plan"

            Dim da As New System.Data.OleDb.OleDbDataAdapter(strSQL, Provider)
            Dim dt As New DataTable

            Try
                Try
                    da.Fill(dt)

                Catch ex1 As Exception
                    Try
                        'Se estiver num servidor -> utilizar componente OpenXML.
                        Dim ExportarExcel As New ExportarExcelUsingOpenXml
                        ExportarExcel.ImportExcel(dt, DiretorioArquivo, Nothing, Nothing)

                    Catch exXML As Exception
                        ' A failure in the fallback is rethrown with its message only, so the
                        ' outer handler reports it as a read error.
                        Throw New Exception(exXML.Message)

                    End Try
                End Try

                DataGridView5.DataSource = dt
                ' The grid ends up bound to the table's DefaultView.
                DataGridView5.DataSource = dt.DefaultView
                Acao = "M"

            Catch ex3 As Exception
                MsgBox("Erro Na Leitura do XLS: " & ex3.Message, MsgBoxStyle.Critical, "MENSAGEM")

            End Try
        End If

    End Sub

End Class
