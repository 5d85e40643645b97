Imports System.Data.OleDb
Imports TORROREXFuncoes
Partial Public Class TORROREXMatrizProtocolosImpostos
    Inherits System.Windows.Forms.Form

    Private Sub btnMultiplos_Click(sender As Object, e As EventArgs) Handles btnMultiplosRef.Click
        Acao = "M"
        Dim ofd As New OpenFileDialog

        ofd.Filter = "Planilha Excel|*.xls;*.xlsx"
        Me.DataGridView4.DataSource = Nothing
        Me.DataGridView4.Rows.Clear()
        Me.DataGridView4.Columns.Clear()
        Me.txtVigenciaInicioRef.Enabled = True
        Me.txtVigenciaFinalRef.Enabled = True

        Dim ArquivoPlanilha As String = ""
        Dim tbXLS As DataTable
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim Msg As String

            ArquivoPlanilha = ofd.FileName

            Msg = "Deseja Importar para a Grid os Dados da Panilha como especificado:" & vbCrLf
            Msg = Msg & vbCrLf & "Origem: " & ArquivoPlanilha
            Msg = Msg & vbCrLf & "Dados na Aba: [Plan1$]"
            Msg = Msg & vbCrLf & "Excel Versão: 2007"
            Msg = Msg & vbCrLf & vbCrLf & "Continua?"
            If MsgBox(Msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

            Dim preoXLS As String = Funcoes.RetornaProviderExcel(ArquivoPlanilha)

            Dim adptXLS As New OleDbDataAdapter("SELECT plan.* FROM [Plan1$] as plan", preoXLS)
            tbXLS = New DataTable

            Try
                Try
                    adptXLS.Fill(tbXLS)
                Catch ex As Exception
                    Try
                        Dim ImportExcel As New TORROREXFuncoes.ExportarExcelUsingOpenXml
                        ImportExcel.ImportExcel(tbXLS, ArquivoPlanilha, Nothing, Nothing)
                    Catch ex2 As Exception
                        Throw New Exception(ex2.Message)
                    End Try
                End Try
                'escreve Dados da planilha na Grid.
                Me.DataGridView4.DataSource = tbXLS
                Me.DataGridView4.DataSource = tbXLS.DefaultView
                FormataDataGridView(DataGridView4)
            Catch ex As Exception
                MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            End Try
        End If

        If Me.DataGridView4.Rows.Count <> 0 Then
            Me.txtNCM.Text = "<multiplos>"
        End If

    End Sub
    Private Sub btnSairExp_Click(sender As Object, e As EventArgs) Handles btnSairExp.Click
        Me.Cursor = Cursors.Default
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub btnMultiplosUF_Click(sender As Object, e As EventArgs) Handles btnMultiplosUF.Click
        Acao = "M"
        Dim ofd As New OpenFileDialog

        ofd.Filter = "Planilha Excel|*.xls;*.xlsx"
        Me.DataGridView3.DataSource = Nothing
        Me.DataGridView3.Rows.Clear()
        Me.DataGridView3.Columns.Clear()

        Dim ArquivoPlanilha As String = ""
        Dim tbXLS As DataTable
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim Msg As String

            ArquivoPlanilha = ofd.FileName

            Msg = "Deseja Importar para a Grid os Dados da Panilha como especificado:" & vbCrLf
            Msg = Msg & vbCrLf & "Origem: " & ArquivoPlanilha
            Msg = Msg & vbCrLf & "Dados na Aba: [Plan1$]"
            Msg = Msg & vbCrLf & "Excel Versão: 2007"
            Msg = Msg & vbCrLf & vbCrLf & "Continua?"
            If MsgBox(Msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

            Dim preoXLS As String = Funcoes.RetornaProviderExcel(ArquivoPlanilha)

            Dim adptXLS As New OleDbDataAdapter("SELECT plan.* FROM [Plan1$] as plan", preoXLS)
            tbXLS = New DataTable

            Try
                Try
                    adptXLS.Fill(tbXLS)
                Catch ex As Exception
                    Try
                        Dim ImportExcel As New TORROREXFuncoes.ExportarExcelUsingOpenXml
                        ImportExcel.ImportExcel(tbXLS, ArquivoPlanilha, Nothing, Nothing)
                    Catch ex2 As Exception
                        Throw New Exception(ex2.Message)
                    End Try
                End Try
                'escreve Dados da planilha na Grid.
                Me.DataGridView3.DataSource = tbXLS
                Me.DataGridView3.DataSource = tbXLS.DefaultView
                FormataDataGridView(Me.DataGridView3)
            Catch ex As Exception
                MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            End Try
        End If

        If DataGridView3.Rows.Count <> 0 Then
            If Not Me.cmbUFOrigem.Items.Contains("Multiplos") Then Me.cmbUFOrigem.Items.Add("Multiplos")
            Me.cmbUFOrigem.Text = "Multiplos"
            Me.cmbUFOrigem.Width = 65
            If Not Me.cmbUFDestino.Items.Contains("Multiplos") Then Me.cmbUFDestino.Items.Add("Multiplos")
            Me.cmbUFDestino.Text = "Multiplos"
            Me.cmbUFDestino.Width = 65
        End If

    End Sub
    Private Sub btnPesquisaNCM_Click(sender As Object, e As EventArgs) Handles btnPesquisaNCM.Click
        Me.DataGridView5.Columns.Clear()
        If DB.State = ConnectionState.Closed Then DB.Open()
        Try

        If Me.txtPesquisaNCM.Text = "<multiplos>" Then
            SQL = "create table #p (Produto varchar(25) ) "
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            For x1 As Int32 = 0 To Me.DataGridView7.Rows.Count - 1
                If Me.DataGridView7.Rows(x1).Cells(0).Value.ToString.Trim.Length <> 0 Then
                    SQL = "insert #p (Produto) values (" & Funcoes.aspas(Me.DataGridView7.Rows(x1).Cells(0).Value.ToString.Trim()) & ")"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                End If
            Next
        End If

        If Me.txtPesquisaNCM.Text = "" Then
            If Me.txtProtocoloExp.Text = "" Then
                Exit Sub
            End If

            SQL = " SELECT "
            SQL = SQL & " Protocolo,"
            SQL = SQL & " VigenciaInicio,"
            SQL = SQL & " UFOrigem,"
            SQL = SQL & " UFDestino,"
            SQL = SQL & " VigenciaInicioUF,"
            SQL = SQL & " Produto,"
            SQL = SQL & " TipoAcordo, "
            SQL = SQL & " VigenciaInicioProduto,"
            SQL = SQL & " VigenciaFinalProduto,"
            SQL = SQL & " SaidaCST0InterEst,"
            SQL = SQL & " IVAOpeIntInterEsp,"
            SQL = SQL & " IVAReduzidoOpeIntInterEst,"
            SQL = SQL & " IVAAjustadoInterEst,"
            SQL = SQL & " IVAReduzidoAjustadoInterEst,"
            SQL = SQL & " IVAAjustadoImpInterEst,"
            SQL = SQL & " IVAReduzidoImpInterEst,"
            SQL = SQL & " IVAAjustado7InterEst,"
            SQL = SQL & " IVAReduzidoAjustado7InterEst,"
            SQL = SQL & " SaidaCST2InterEst,"
            SQL = SQL & " IVAOpeIntAtcInterEst,"
            SQL = SQL & " IVAReduzidoAtcInterEst,"
            SQL = SQL & " IVAAjustadoAtcInterEst,"
            SQL = SQL & " IVAReduzidoAjustadoAtcInterEst,"
            SQL = SQL & " IVAAjustadoImpAtcInterEst,"
            SQL = SQL & " IVAReduzidoImpAtcInterEst,"
            SQL = SQL & " IVAAjustadoAtc7InterEst,"
            SQL = SQL & " IVAReduzidoAjustadoAtc7InterEst,"
            SQL = SQL & " SaidaCSTInterEst,"
            SQL = SQL & " IVAOpeIntVarInterEst,"
            SQL = SQL & " IVAReduzidoVarInterEst,"
            SQL = SQL & " IVAAjustadoVarInterEst,"
            SQL = SQL & " IVAReduzidoAjustadoVarInterEst,"
            SQL = SQL & " IVAAjustadoImpVarInterEst,"
            SQL = SQL & " IVAReduzidoImpVarInterEst,"
            SQL = SQL & " IVAAjustadoVar7InterEst,"
            SQL = SQL & " IVAReduzidoAjustadoVar7InterEst,"
            SQL = SQL & " SaidaCST0InterEst_cBenef,"
            SQL = SQL & " SaidaCSTInterEst_cBenef,"
            SQL = SQL & " SaidaCST2InterEst_cBenef"
            SQL = SQL & " FROM EFDMatrizProtocolosProdutosUF with (nolock)"
            SQL = SQL & " WHERE Protocolo LIKE '%" + Me.txtProtocoloExp.Text.Replace("'", "''") + "%'"
            If Me.cmbPesqUFOrigemImp.Text.Length > 0 Then
                SQL = SQL + " AND UFOrigem =" + Funcoes.aspas(Me.cmbPesqUFOrigemImp.Text)
            End If
            If Me.cmbPesqUFDestinoImp.Text.Length > 0 Then
                SQL = SQL + " AND UFDestino =" + Funcoes.aspas(Me.cmbPesqUFDestinoImp.Text)
            End If
        ElseIf Me.txtProtocoloExp.Text = "" Then
            SQL = " SELECT "
            SQL = SQL & " Protocolo,"
            SQL = SQL & " VigenciaInicio,"
            SQL = SQL & " UFOrigem,"
            SQL = SQL & " UFDestino,"
            SQL = SQL & " VigenciaInicioUF,"
            SQL = SQL & " p.Produto,"
            SQL = SQL & " TipoAcordo, "
            SQL = SQL & " VigenciaInicioProduto,"
            SQL = SQL & " VigenciaFinalProduto,"
            SQL = SQL & " SaidaCST0InterEst,"
            SQL = SQL & " IVAOpeIntInterEsp,"
            SQL = SQL & " IVAReduzidoOpeIntInterEst,"
            SQL = SQL & " IVAAjustadoInterEst,"
            SQL = SQL & " IVAReduzidoAjustadoInterEst,"
            SQL = SQL & " IVAAjustadoImpInterEst,"
            SQL = SQL & " IVAReduzidoImpInterEst,"
            SQL = SQL & " IVAAjustado7InterEst,"
            SQL = SQL & " IVAReduzidoAjustado7InterEst,"
            SQL = SQL & " SaidaCST2InterEst,"
            SQL = SQL & " IVAOpeIntAtcInterEst,"
            SQL = SQL & " IVAReduzidoAtcInterEst,"
            SQL = SQL & " IVAAjustadoAtcInterEst,"
            SQL = SQL & " IVAReduzidoAjustadoAtcInterEst,"
            SQL = SQL & " IVAAjustadoImpAtcInterEst,"
            SQL = SQL & " IVAReduzidoImpAtcInterEst,"
            SQL = SQL & " IVAAjustadoAtc7InterEst,"
            SQL = SQL & " IVAReduzidoAjustadoAtc7InterEst,"
            SQL = SQL & " SaidaCSTInterEst,"
            SQL = SQL & " IVAOpeIntVarInterEst,"
            SQL = SQL & " IVAReduzidoVarInterEst,"
            SQL = SQL & " IVAAjustadoVarInterEst,"
            SQL = SQL & " IVAReduzidoAjustadoVarInterEst,"
            SQL = SQL & " IVAAjustadoImpVarInterEst,"
            SQL = SQL & " IVAReduzidoImpVarInterEst,"
            SQL = SQL & " IVAAjustadoVar7InterEst,"
            SQL = SQL & " IVAReduzidoAjustadoVar7InterEst,"
            SQL = SQL & " SaidaCST0InterEst_cBenef,"
            SQL = SQL & " SaidaCSTInterEst_cBenef,"
            SQL = SQL & " SaidaCST2InterEst_cBenef"
            SQL = SQL & " FROM EFDMatrizProtocolosProdutosUF p with (nolock)"

            Dim x As Int32
            Dim PesNCM As String = Me.txtPesquisaNCM.Text
            If Me.txtPesquisaNCM.Text = "<multiplos>" Then
                SQL = SQL + " , #p"
                SQL = SQL + " WHERE p.Produto like #p.Produto "
            Else
                For x = 0 To PesNCM.Split("|").Length - 1
                    If x > 0 Then
                        SQL = SQL + " OR p.Produto LIKE '%" + PesNCM.Split("|")(x).Trim.Replace("'", "''") + "%'"
                    Else
                        SQL = SQL + " WHERE (p.Produto LIKE '%" + PesNCM.Split("|")(x).Trim.Replace("'", "''") + "%'"
                    End If
                Next
                SQL = SQL + ")"
            End If

            If Me.txtProtocoloExp.Text.Length <> "0" Then
                SQL = SQL + " AND Protocolo Like %" + txtProtocoloExp.Text.Trim + "%"
            End If
            If Me.cmbPesqUFOrigemImp.Text.Length > 0 Then
                SQL = SQL + " AND UFOrigem =" + Funcoes.aspas(Me.cmbPesqUFOrigemImp.Text)
            End If
            If Me.cmbPesqUFDestinoImp.Text.Length > 0 Then
                SQL = SQL + " AND UFDestino =" + Funcoes.aspas(Me.cmbPesqUFDestinoImp.Text)
            End If
            SQL = SQL + " ORDER BY Produto"
        Else
            SQL = " SELECT "
            SQL = SQL & " Protocolo,"
            SQL = SQL & " VigenciaInicio,"
            SQL = SQL & " UFOrigem,"
            SQL = SQL & " UFDestino,"
            SQL = SQL & " VigenciaInicioUF,"
            SQL = SQL & " p.Produto,"
            SQL = SQL & " TipoAcordo,"
            SQL = SQL & " VigenciaInicioProduto,"
            SQL = SQL & " VigenciaFinalProduto,"
            SQL = SQL & " SaidaCST0InterEst,"
            SQL = SQL & " IVAOpeIntInterEsp,"
            SQL = SQL & " IVAReduzidoOpeIntInterEst,"
            SQL = SQL & " IVAAjustadoInterEst,"
            SQL = SQL & " IVAReduzidoAjustadoInterEst,"
            SQL = SQL & " IVAAjustadoImpInterEst,"
            SQL = SQL & " IVAReduzidoImpInterEst,"
            SQL = SQL & " IVAAjustado7InterEst,"
            SQL = SQL & " IVAReduzidoAjustado7InterEst,"
            SQL = SQL & " SaidaCST2InterEst,"
            SQL = SQL & " IVAOpeIntAtcInterEst,"
            SQL = SQL & " IVAReduzidoAtcInterEst,"
            SQL = SQL & " IVAAjustadoAtcInterEst,"
            SQL = SQL & " IVAReduzidoAjustadoAtcInterEst,"
            SQL = SQL & " IVAAjustadoImpAtcInterEst,"
            SQL = SQL & " IVAReduzidoImpAtcInterEst,"
            SQL = SQL & " IVAAjustadoAtc7InterEst,"
            SQL = SQL & " IVAReduzidoAjustadoAtc7InterEst,"
            SQL = SQL & " SaidaCSTInterEst,"
            SQL = SQL & " IVAOpeIntVarInterEst,"
            SQL = SQL & " IVAReduzidoVarInterEst,"
            SQL = SQL & " IVAAjustadoVarInterEst,"
            SQL = SQL & " IVAReduzidoAjustadoVarInterEst,"
            SQL = SQL & " IVAAjustadoImpVarInterEst,"
            SQL = SQL & " IVAReduzidoImpVarInterEst,"
            SQL = SQL & " IVAAjustadoVar7InterEst,"
            SQL = SQL & " IVAReduzidoAjustadoVar7InterEst,"
            SQL = SQL & " SaidaCST0InterEst_cBenef,"
            SQL = SQL & " SaidaCSTInterEst_cBenef,"
            SQL = SQL & " SaidaCST2InterEst_cBenef"
            SQL = SQL & " FROM EFDMatrizProtocolosProdutosUF p with (nolock)"

            If Me.txtPesquisaNCM.Text = "<multiplos>" Then
                SQL = SQL + " , #p"
            End If

            SQL = SQL & " WHERE Protocolo LIKE '%" + Me.txtProtocoloExp.Text.Replace("'", "''") + "%'"
            Dim x As Int32
            Dim PesNCM As String = Me.txtPesquisaNCM.Text
            If Me.txtPesquisaNCM.Text = "<multiplos>" Then
                SQL = SQL + " and p.Produto like #p.Produto "
            Else
                For x = 0 To PesNCM.Split("|").Length - 1
                    If x > 0 Then
                        SQL = SQL + " OR Protocolo LIKE '%" + Me.txtProtocoloExp.Text.Replace("'", "''") + "%'"
                        SQL = SQL + " AND p.Produto LIKE '%" + PesNCM.Split("|")(x).Trim.Replace("'", "''") + "%'"
                    Else
                        SQL = SQL + " AND (p.Produto LIKE '%" + PesNCM.Split("|")(x).Trim.Replace("'", "''") + "%'"
                    End If
                Next
                SQL = SQL + ")"
            End If

            If Me.cmbPesqUFOrigemImp.Text.Length > 0 Then
                SQL = SQL + " AND UFOrigem =" + Funcoes.aspas(Me.cmbPesqUFOrigemImp.Text)
            End If
            If Me.cmbPesqUFDestinoImp.Text.Length > 0 Then
                SQL = SQL + " AND UFDestino =" + Funcoes.aspas(Me.cmbPesqUFDestinoImp.Text)
            End If
        End If

        Dim DS As New DataSet
        Dim DA As New OleDbDataAdapter
        cmd.CommandTimeout = 0
        cmd.CommandText = SQL
        DA.SelectCommand = cmd
        DS.Tables.Clear()
        DA.Fill(DS)

        Dim DV = New DataView(DS.Tables("Table"))
        Me.DataGridView5.DataSource = DV
        Me.DataGridView5.AllowUserToResizeColumns = True
        FormataDataGridViewAss(Me.DataGridView5)
        AtivarColunasGrid(Me.DataGridView5)
        lblContImport.Text = "Qtde Registros : " & Me.DataGridView5.Rows.Count


        Finally
            If Me.txtPesquisaNCM.Text = "<multiplos>" Then
                SQL = "if object_id('tempdb..#p') is not null drop table #p "
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            End If


            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub
    Private Sub btnExportExcel_Click(sender As Object, e As EventArgs) Handles btnExportExcel.Click
        If Me.DataGridView1.RowCount = 0 Then Exit Sub

        If Diversos.MatrizExportarSefaz = False Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        For i As Integer = 0 To Me.DataGridView1.Columns.Count - 1
            Me.DataGridView1.Columns(i).HeaderText = Me.DataGridView1.Columns(i).Name
        Next
        Funcoes.ExportToExcel(Me.DataGridView1, "", False, False)

        Me.DataGridView1.Columns.Clear()
        Me.DataGridView1.DataSource = Nothing

    End Sub
    Private Sub btnExportExcelUF_Click(sender As Object, e As EventArgs) Handles btnExportExcelUF.Click
        If Me.DataGridView3.RowCount = 0 Then Exit Sub

        If Diversos.MatrizExportarSefaz = False Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Me.DataGridView3.Columns("VigenciaInicio").Visible = True
        Me.DataGridView3.Columns("Atc").Visible = True
        Me.DataGridView3.Columns("Ind").Visible = True
        Me.DataGridView3.Columns("Var").Visible = True

        For i As Integer = 0 To Me.DataGridView3.Columns.Count - 1
            Me.DataGridView3.Columns(i).HeaderText = Me.DataGridView3.Columns(i).Name
        Next
        Funcoes.ExportToExcel(Me.DataGridView3, "", False, False)

        Me.DataGridView3.Columns.Clear()
        Me.DataGridView3.DataSource = Nothing

    End Sub
    Private Sub btnExportExcelRef_Click(sender As Object, e As EventArgs) Handles btnExportExcelRef.Click
        If Me.DataGridView4.RowCount = 0 Then Exit Sub

        If Diversos.MatrizExportarSefaz = False Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        For i As Integer = 0 To Me.DataGridView4.Columns.Count - 1
            Me.DataGridView4.Columns(i).HeaderText = Me.DataGridView4.Columns(i).Name
        Next
        Funcoes.ExportToExcel(Me.DataGridView4, "", False, False)
        Me.DataGridView4.Columns.Clear()
        Me.DataGridView4.DataSource = Nothing

    End Sub
    Private Sub btnUploadExcel_Click(sender As Object, e As EventArgs) Handles btnUploadExcel.Click
        If Diversos.MatrizImportarSefaz = False Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        openFileDialog.Filter = "Planilha Excel|*.xls;*.xlsx"
        Me.DataGridView1.Columns.Clear()

        Dim Arquivo As String = ""
        If openFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim Msg As String

            Arquivo = openFileDialog.FileName
            Msg = "Deseja Importar para a Grid os Dados da Panilha como especificado:" & vbCrLf
            Msg = Msg & vbCrLf & "Origem: " & Arquivo
            Msg = Msg & vbCrLf & "Dados na Aba: [Plan1$]"
            Msg = Msg & vbCrLf & "Excel Versão: 2007"
            Msg = Msg & vbCrLf & vbCrLf & "Continua?"
            If MsgBox(Msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If

            Me.DataGridView1.DataSource = Nothing
            Me.DataGridView1.Rows.Clear()
            Me.DataGridView1.Columns.Clear()

            Dim preoXLS As String = Funcoes.RetornaProviderExcel(Arquivo)
            Dim adptXLS As New OleDbDataAdapter("SELECT plan.* FROM [Plan1$] as plan", preoXLS)

            Dim tbXLS As New DataTable

            Try
                Try
                    adptXLS.Fill(tbXLS)
                Catch ex As Exception
                    Try
                        Dim ImportExcel As New TORROREXFuncoes.ExportarExcelUsingOpenXml
                        ImportExcel.ImportExcel(tbXLS, Arquivo, Nothing, Nothing)
                    Catch ex2 As Exception
                        Throw New Exception(ex2.Message)
                    End Try
                End Try

                'escreve Dados da planilha na Grid.
                Me.DataGridView1.DataSource = tbXLS
                Me.DataGridView1.DataSource = tbXLS.DefaultView
                FormataDataGridView(Me.DataGridView1)
                IncUpd = "R"
            Catch ex As Exception
                MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
                Exit Sub
            End Try
        Else
            Exit Sub
        End If

    End Sub
End Class
