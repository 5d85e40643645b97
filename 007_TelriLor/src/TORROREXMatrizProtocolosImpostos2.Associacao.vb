Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Excel = Microsoft.Office.Interop.Excel
Imports TORROREXFuncoes

Partial Public Class TORROREXMatrizProtocolosImpostos2
    Inherits System.Windows.Forms.Form

    'Conexao com DB


    Private Sub btnSalvarAss_Click(sender As Object, e As EventArgs) Handles btnSalvarAss.Click

        'CHECANDO SE O USUÁRIO QUER SALVAR OU CANCELAR A OPERAÇÃO
        If IncUpd = "N" Then
            If MsgBox("Deseja Mesclar?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then
                Exit Sub
            End If

            'VERIFICANDO SE O USUÁRIO SELECIONOU UM DOS CAMPOS
            If dtgProtocolosProdutos.SelectedRows.Count = 0 Then
                MsgBox("Favor Selecionar um Produto.", vbCritical, "MENSAGEM DE ERRO.")
                If dtgProtocolosProdutos.Rows.Count > 0 Then dtgProtocolosProdutos.Rows(0).Selected = True
                Exit Sub
            ElseIf dtgProtocolosUF.SelectedRows.Count = 0 Then
                MsgBox("Favor Selecionar uma UF.", vbCritical, "MENSAGEM DE ERRO.")
                If dtgProtocolosUF.Rows.Count > 0 Then dtgProtocolosUF.Rows(0).Selected = True
                Exit Sub
            End If

            'SE A CONEXAO TIVER FECHADA, ABRIR
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If


            ProgressBar1.Maximum = dtgProtocolosProdutos.SelectedRows.Count
            ProgressBar2.Maximum = dtgProtocolosUF.SelectedRows.Count
            System.Windows.Forms.Application.DoEvents()

            For i As Integer = 0 To dtgProtocolosProdutos.SelectedRows.Count - 1
                ProgressBar1.Value = i
                For x As Integer = 0 To dtgProtocolosUF.SelectedRows.Count - 1
                    ProgressBar2.Value = x

                    'DELETANDO REGISTROS DE EFDMATRIZPROTOCOLOSPRODUTOSUF
                    SQL = " Delete from EFDMatrizProtocolosProdutosUF"
                    SQL += " Where Protocolo = " & Funcoes.aspas(dtgProtocolosProdutos.SelectedRows(i).Cells("Protocolo").Value.ToString)
                    SQL += " AND VigenciaInicio = " & Funcoes.SQLDate(dtgProtocolosProdutos.SelectedRows(i).Cells("VigenciaInicio").Value.ToString, "S", "SMALLDATETIME")
                    SQL += " AND Produto = " & Funcoes.aspas(dtgProtocolosProdutos.SelectedRows(i).Cells("Produto").Value.ToString)
                    SQL += " AND VigenciaInicioProduto = " & Funcoes.SQLDate(dtgProtocolosProdutos.SelectedRows(i).Cells("VigenciaInicioProduto").Value.ToString, "S", "SMALLDATETIME")
                    SQL += " AND VigenciaFinalProduto = " & Funcoes.SQLDate(dtgProtocolosProdutos.SelectedRows(i).Cells("VigenciaFinalProduto").Value.ToString, "S", "SMALLDATETIME")
                    SQL += " AND UFOrigem = " & Funcoes.aspas(dtgProtocolosUF.SelectedRows(x).Cells("UFOrigem").Value.ToString)
                    SQL += " AND UFDestino = " & Funcoes.aspas(dtgProtocolosUF.SelectedRows(x).Cells("UFDestino").Value.ToString)
                    SQL += " AND VigenciaInicioUF = " & Funcoes.SQLDate(dtgProtocolosUF.SelectedRows(x).Cells("VigenciaInicioUF").Value.ToString, "S", "SMALLDATETIME")

                    SQL += " INSERT EFDMatrizProtocolosProdutosUF ("
                    SQL += " Protocolo,"
                    SQL += " VigenciaInicio,"
                    SQL += " Produto,"
                    SQL += " VigenciaInicioProduto,"
                    SQL += " VigenciaFinalProduto,"
                    SQL += " UFOrigem,"
                    SQL += " UFDestino,"
                    SQL += " VigenciaInicioUF,"
                    SQL += " TipoAcordo,"
                    SQL += " Usuario,"
                    SQL += " DataHoraAlteracao"
                    SQL += " ) Values ( "
                    SQL += Funcoes.aspas(dtgProtocolosProdutos.SelectedRows(i).Cells("Protocolo").Value.ToString) & ","
                    SQL += Funcoes.SQLDate(dtgProtocolosProdutos.SelectedRows(i).Cells("VigenciaInicio").Value.ToString, "S", "SMALLDATETIME") & ","
                    SQL += Funcoes.aspas(dtgProtocolosProdutos.SelectedRows(i).Cells("Produto").Value.ToString) & ","
                    SQL += Funcoes.SQLDate(dtgProtocolosProdutos.SelectedRows(i).Cells("VigenciaInicioProduto").Value.ToString, "S", "SMALLDATETIME") & ","
                    SQL += Funcoes.SQLDate(dtgProtocolosProdutos.SelectedRows(i).Cells("VigenciaFinalProduto").Value.ToString, "S", "SMALLDATETIME") & ","
                    SQL += Funcoes.aspas(dtgProtocolosUF.SelectedRows(x).Cells("UFOrigem").Value.ToString) & ","
                    SQL += Funcoes.aspas(dtgProtocolosUF.SelectedRows(x).Cells("UFDestino").Value.ToString) & ","
                    SQL += Funcoes.SQLDate(dtgProtocolosUF.SelectedRows(x).Cells("VigenciaInicioUF").Value.ToString, "S", "SMALLDATETIME") & ","
                    SQL += Funcoes.aspas(cmbTipoAcordoAss.Text.Trim) & ","
                    SQL += Funcoes.aspas(My.Settings.UsuarioLogin) & ","
                    SQL += "Getdate()"
                    SQL += ")"


                    'DEFININDO CMD E EXECUTANDO A QUERY 

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                Next
            Next

            MsgBox("UFs X Produtos Salvos Com Sucesso.")
            Exit Sub

        ElseIf IncUpd = "A" Then

            'INCLUIR OU ALTERAR REGISTROS 
            If MsgBox("Deseja Salvar?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then
                Exit Sub
            ElseIf DataGridView9.RowCount = 0 Then
                MsgBox("Favor Selecionar um Referencial.", vbCritical, "MENSAGEM ERRO")
                Exit Sub
            End If

            Try

                'PASSANDO AS INFORMAÇÕES DO PAINEL PARA O DATAGRIDVIEW9
                DataGridView9.Rows(0).Cells("Protocolo").Value = txtProtocolosAss.Text
                DataGridView9.Rows(0).Cells("VigenciaInicio").Value = txtVigenciaInicioAss.Value
                DataGridView9.Rows(0).Cells("UFOrigem").Value = dtgProtocolosUF.CurrentRow.Cells("UFOrigem").Value
                DataGridView9.Rows(0).Cells("UFDestino").Value = dtgProtocolosUF.CurrentRow.Cells("UFDestino").Value
                DataGridView9.Rows(0).Cells("VigenciaInicioUF").Value = dtgProtocolosUF.CurrentRow.Cells("VigenciaInicioUF").Value
                DataGridView9.Rows(0).Cells("Produto").Value = DataGridView8.CurrentRow.Cells("Produto").Value
                DataGridView9.Rows(0).Cells("VigenciaInicioProduto").Value = DataGridView8.CurrentRow.Cells("VigenciaInicioProduto").Value
                DataGridView9.Rows(0).Cells("TipoAcordo").Value = DataGridView8.CurrentRow.Cells("TipoAcordo").Value


                'CONECTANDO AO DB 
                If DB.State = ConnectionState.Closed Then
                    DB.Open()
                End If


                'INICIANDO A ALTERAÇAO DOS DADOS NA TABELA
                SQL = "UPDATE EFDMatrizProtocolosProdutosUF SET "
                SQL += " SaidaCST0InterEst =" & Funcoes.aspas(DataGridView9.Rows(0).Cells("SaidaCST0InterEst").Value.ToString.Trim) & ","
                SQL += " IVAOpeIntInterEsp =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAOpeIntInterEsp").Value.ToString.Trim) & ","
                SQL += " IVAReduzidoOpeIntInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoOpeIntInterEst").Value.ToString.Trim) & ","
                SQL += " IVAAjustadoInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAAjustadoInterEst").Value.ToString.Trim) & ","
                SQL += " IVAReduzidoAjustadoInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoAjustadoInterEst").Value.ToString.Trim) & ","
                SQL += " IVAReduzidoImpInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoImpInterEst").Value.ToString.Trim) & ","
                SQL += " IVAAjustado7InterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAAjustado7InterEst").Value.ToString.Trim) & ","
                SQL += " IVAReduzidoAjustado7InterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoAjustado7InterEst").Value.ToString.Trim) & ","
                SQL += " SaidaCST2InterEst =" & Funcoes.aspas(DataGridView9.Rows(0).Cells("SaidaCST2InterEst").Value.ToString.Trim) & ","
                SQL += " IVAOpeIntAtcInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAOpeIntAtcInterEst").Value.ToString.Trim) & ","
                SQL += " IVAReduzidoAtcInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoAtcInterEst").Value.ToString.Trim) & ","
                SQL += " IVAAjustadoAtcInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAAjustadoAtcInterEst").Value.ToString.Trim) & ","
                SQL += " IVAReduzidoAjustadoAtcInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoAjustadoAtcInterEst").Value.ToString.Trim) & ","
                SQL += " IVAAjustadoImpAtcInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAAjustadoImpAtcInterEst").Value.ToString.Trim) & ","
                SQL += " IVAReduzidoImpAtcInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoImpAtcInterEst").Value.ToString.Trim) & ","
                SQL += " IVAAjustadoAtc7InterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAAjustadoAtc7InterEst").Value.ToString.Trim) & ","
                SQL += " IVAReduzidoAjustadoAtc7InterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoAjustadoAtc7InterEst").Value.ToString.Trim) & ","
                SQL += " SaidaCSTInterEst =" & Funcoes.aspas(DataGridView9.Rows(0).Cells("SaidaCSTInterEst").Value.ToString.Trim) & ","
                SQL += " IVAOpeIntVarInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAOpeIntVarInterEst").Value.ToString.Trim) & ","
                SQL += " IVAReduzidoVarInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoVarInterEst").Value.ToString.Trim) & ","
                SQL += " IVAAjustadoVarInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAAjustadoVarInterEst").Value.ToString.Trim) & ","
                SQL += " IVAReduzidoAjustadoVarInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoAjustadoVarInterEst").Value.ToString.Trim) & ","
                SQL += " IVAAjustadoImpInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAAjustadoImpInterEst").Value.ToString.Trim) & ","
                SQL += " IVAAjustadoImpVarInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAAjustadoImpVarInterEst").Value.ToString.Trim) & ","
                SQL += " IVAReduzidoImpVarInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoImpVarInterEst").Value.ToString.Trim) & ","
                SQL += " IVAAjustadoVar7InterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAAjustadoVar7InterEst").Value.ToString.Trim) & ","
                SQL += " IVAReduzidoAjustadoVar7InterEst = " & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoAjustadoVar7InterEst").Value.ToString.Trim) & ","
                SQL += " Usuario                         = " & Funcoes.aspas(My.Settings.UsuarioLogin) & ","
                SQL += " DataHoraAlteracao               = Getdate() "
                SQL += " WHERE Protocolo =" & Funcoes.aspas(DataGridView9.Rows(0).Cells("Protocolo").Value.ToString.Trim)
                SQL += " AND VigenciaInicio =" & Funcoes.SQLDate(DataGridView9.Rows(0).Cells("VigenciaInicio").Value.ToString.Trim, "S", "DATE")
                SQL += " AND UFOrigem =" & Funcoes.aspas(DataGridView9.Rows(0).Cells("UFOrigem").Value.ToString.Trim)
                SQL += " AND UFDestino =" & Funcoes.aspas(DataGridView9.Rows(0).Cells("UFDestino").Value.ToString.Trim)
                SQL += " AND VigenciaInicioUF =" & Funcoes.SQLDate(DataGridView9.Rows(0).Cells("VigenciaInicioUF").Value.ToString.Trim, "S", "DATE")
                SQL += " AND Produto =" & Funcoes.aspas(DataGridView9.Rows(0).Cells("Produto").Value.ToString.Trim)
                SQL += " AND VigenciaInicioProduto =" & Funcoes.SQLDate(DataGridView9.Rows(0).Cells("VigenciaInicioProduto").Value.ToString.Trim, "S", "DATE")
                SQL += " AND TipoAcordo =" & Funcoes.aspas(DataGridView9.Rows(0).Cells("TipoAcordo").Value.ToString.Trim)

                'DEFININDO CMD E EXECUTANDO A QUERY 
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                MsgBox("Registro Salvo com Sucesso!", vbInformation, "MENSAGEM")
                btnRefreshAss_Click(sender, e)
                btnRefresh_Click_1(sender, e)

            Catch ex As Exception

                MsgBox(ex.Message, vbCritical, "MENSAGEM DE ERRO")
                Exit Sub

            Finally

            End Try
        End If

        If DB.State = ConnectionState.Open Then
            DB.Close()
        End If


        'PREPARANDO OS FIELD PARA UM NOVO CADASTRO / ALTERAÇAO 
        limpaCampos()
        btnRefreshAss_Click(Nothing, Nothing)


        'DEFININDO OS BOTOES, COMO ESTAO ENTRANDO PRA APENAS VISUALIZAR OS DADOS 
        'ENTAO SERAO HABILITADOS TODOS DE EDICAO
        btnRefreshAss.Enabled = True
        btnEditar.Enabled = True
        btnSalvarAss.Enabled = False
        btnExcluirAss.Enabled = True
        btnExportExcelAss.Enabled = True
        btnUploadExcelAss.Enabled = True

    End Sub

    Private Sub txtPesquisaProduto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPesquisaProduto.KeyPress
        'AQUI VAI SER UM FILTRO PARA PESQUISA NA TABELA 

        If e.KeyChar = Chr(13) Then
            If dtgProtocolosAss.CurrentRow Is Nothing Then Exit Sub

            dtgProtocolosProdutos.Columns.Clear()
            dtgProtocolosProdutos.DataSource = Nothing

            SQL = " SELECT Protocolo,"
            SQL += " VigenciaInicio,"
            SQL += " Produto,"
            SQL += " VigenciaInicioProduto"
            SQL += " FROM EFDMatrizProtocolosProdutos e WITH (NOLOCK)"
            SQL += " WHERE  NOT EXISTS (SELECT * FROM EFDMatrizProtocolosProdutosUF r WHERE e.Produto = r.Produto AND e.Protocolo = r.Protocolo)"
            SQL += " AND Protocolo = " & Funcoes.aspas(dtgProtocolosAss.CurrentRow.Cells("Protocolo").Value.ToString)
            SQL += " AND VigenciaInicio = " & Funcoes.SQLDate(dtgProtocolosAss.CurrentRow.Cells("VigenciaInicio").Value.ToString, "S", "SMALLDATETIME")
            SQL += " AND Produto like '%" & txtPesquisaProduto.Text.Replace("'", "''") & "%'"

            Dim ds_Executa As New DataSet
            Dim da_Executa As New OleDb.OleDbDataAdapter
            Dim dv_Executa As DataView   '(Objeto que preenche o DataGrid com o resultado)

            cmd.CommandText = SQL
            da_Executa.SelectCommand = cmd
            ds_Executa.Tables.Clear()
            da_Executa.Fill(ds_Executa)
            dv_Executa = New DataView(ds_Executa.Tables("Table"))

            dtgProtocolosProdutos.DataSource = dv_Executa

            lblStatus_dtgProtocolosProdutos.Text = "Qtde Registros : " & dtgProtocolosProdutos.Rows.Count
            FormataDataGridViewAss(dtgProtocolosProdutos)

        Else
            Exit Sub
        End If

    End Sub

    Private Sub txtPesquisarUFs_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPesquisarUFs.KeyPress
        If e.KeyChar = Chr(13) Then
            If dtgProtocolosAss.CurrentRow Is Nothing Then Exit Sub

            dtgProtocolosUF.Columns.Clear()
            dtgProtocolosUF.DataSource = Nothing

            SQL = " SELECT Protocolo,"
            SQL += " VigenciaInicio,"
            SQL += " UFOrigem,"
            SQL += " UFDestino,"
            SQL += " VigenciaInicioUF"
            SQL += " FROM EFDMatrizProtocolosUF WITH (NOLOCK)"
            SQL += " WHERE Protocolo = " & Funcoes.aspas(dtgProtocolosAss.CurrentRow.Cells("Protocolo").Value.ToString)
            SQL += " AND VigenciaInicio = " & Funcoes.SQLDate(dtgProtocolosAss.CurrentRow.Cells("VigenciaInicio").Value.ToString, "S", "SMALLDATETIME")
            SQL += " AND (UFOrigem like '%" & txtPesquisarUFs.Text.Replace("'", "''") & "%' Or UFDestino like '%" & txtPesquisarUFs.Text.Replace("'", "''") & "%')"
            SQL += " Order by Protocolo,VigenciaInicio,UFOrigem"
            cmd.CommandText = SQL



            Dim ds_Executa As New DataSet
            Dim da_Executa As New OleDb.OleDbDataAdapter
            Dim dv_Executa As DataView   '(Objeto que preenche o DataGrid com o resultado)

            cmd.CommandText = SQL
            da_Executa.SelectCommand = cmd
            ds_Executa.Tables.Clear()
            da_Executa.Fill(ds_Executa)
            dv_Executa = New DataView(ds_Executa.Tables("Table"))

            dtgProtocolosUF.DataSource = dv_Executa

            lblStatus_dtgProtocolosUF.Text = "Qtde Registros : " & dtgProtocolosUF.Rows.Count
            FormataDataGridViewAss(dtgProtocolosUF)

        Else
            Exit Sub
        End If
    End Sub


End Class
