Imports System.Data.OleDb
Partial Public Class frmTurboSpedImpMovDOC
    Inherits Form

    Private Sub btnIgnoraIntervencao_Click(sender As Object, e As EventArgs) Handles btnIgnoraIntervencao.Click

        If OperacaoProibida Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        Dim DtSet As New DataSet, DtAdp As New OleDbDataAdapter, stb As String
        Dim ProgressBar As Integer

        Dim rsTabela As OleDbDataAdapter
        Dim rsTabela_Dt As DataTable

        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = DataGridView1.SelectedRows.Count

        Try

            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.CommandTimeout = 1200

            lblStatus.Text = "Inicializando os Registros ..."
            lblStatus.Visible = True
            Application.DoEvents()

            rsTabela_Dt = New DataTable
            rsTabela = New OleDbDataAdapter

            For ProgressBar = 0 To DataGridView1.SelectedRows.Count - 1

                If TipoDocumento = "55" Then
                    SQL = "update Buffer_C100 with (rowlock) set "
                    SQL = SQL & "Status = " & Funcoes.aspas("N")
                    SQL = SQL & " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                    SQL = SQL & " and Ano = " & Val(Ano)
                    SQL = SQL & " and Mes = " & Val(Mes)
                    SQL = SQL & " and IND_OPER = " & Funcoes.aspas(IND_OPER)
                    SQL = SQL & " and COD_MOD = " & Funcoes.aspas(TipoDocumento)
                    SQL = SQL & " and NUM_DOC = " & Val(DataGridView1.SelectedRows(ProgressBar).Cells("NUM_DOC").Value.ToString())
                    SQL = SQL & " and COD_PART = " & Funcoes.aspas(DataGridView1.SelectedRows(ProgressBar).Cells("COD_PART").Value.ToString())
                    SQL = SQL & " and SER = " & Funcoes.aspas(DataGridView1.SelectedRows(ProgressBar).Cells("SER").Value.ToString())
                    SQL = SQL & " and IND_EMIT = " & Funcoes.aspas(DataGridView1.SelectedRows(ProgressBar).Cells("IND_EMIT").Value.ToString())
                    SQL = SQL & " and exists (select 1 from Buffer_C100_Erros with (NOLOCK)"
                    SQL = SQL & " where	Buffer_C100.CaixaEntrada = Buffer_C100_Erros.CaixaEntrada"
                    SQL = SQL & " and    Buffer_C100.Ano			= Buffer_C100_Erros.Ano"
                    SQL = SQL & " and    Buffer_C100.Mes			= Buffer_C100_Erros.Mes"
                    SQL = SQL & " and    Buffer_C100.IND_OPER    = Buffer_C100_Erros.IND_OPER"
                    SQL = SQL & " and    Buffer_C100.IND_EMIT    = Buffer_C100_Erros.IND_EMIT"
                    SQL = SQL & " and    Buffer_C100.COD_PART    = Buffer_C100_Erros.COD_PART"
                    SQL = SQL & " and    Buffer_C100.COD_MOD		= Buffer_C100_Erros.COD_MOD"
                    SQL = SQL & " and    Buffer_C100.SER			= Buffer_C100_Erros.SER"
                    SQL = SQL & " and    Buffer_C100.NUM_DOC		= Buffer_C100_Erros.NUM_DOC"
                    SQL = SQL & " )"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                    SQL = " SELECT "
                    SQL = SQL & " Buffer_C100_Erros.*, "
                    SQL = SQL & " Buffer_C100.C170_DESCR_COMPL "
                    SQL = SQL & " FROM Buffer_C100_Erros with (NOLOCK)"
                    SQL = SQL & " INNER JOIN Buffer_C100 (nolock)"
                    SQL = SQL & " ON  Buffer_C100_Erros.Ano             = Buffer_C100.Ano"
                    SQL = SQL & " and Buffer_C100_Erros.Mes             = Buffer_C100.Mes"
                    SQL = SQL & " and Buffer_C100_Erros.CaixaEntrada    = Buffer_C100.CaixaEntrada"
                    SQL = SQL & " and Buffer_C100_Erros.IND_OPER        = Buffer_C100.IND_OPER"
                    SQL = SQL & " and Buffer_C100_Erros.IND_EMIT        = Buffer_C100.IND_EMIT"
                    SQL = SQL & " and Buffer_C100_Erros.COD_PART        = Buffer_C100.COD_PART"
                    SQL = SQL & " and Buffer_C100_Erros.COD_MOD         = Buffer_C100.COD_MOD"
                    SQL = SQL & " and Buffer_C100_Erros.SER             = Buffer_C100.SER"
                    SQL = SQL & " and Buffer_C100_Erros.NUM_DOC         = Buffer_C100.NUM_DOC"
                    SQL = SQL & " and Buffer_C100_Erros.C170_COD_ITEM   = Buffer_C100.C170_COD_ITEM"
                    SQL = SQL & " and Buffer_C100_Erros.C170_NUM_ITEM   = Buffer_C100.C170_NUM_ITEM"

                    SQL = SQL & " where	Buffer_C100_Erros.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                    SQL = SQL & " and    Buffer_C100_Erros.Ano = " & Val(Ano)
                    SQL = SQL & " and    Buffer_C100_Erros.Mes = " & Val(Mes)
                    SQL = SQL & " and    Buffer_C100_Erros.IND_OPER = " & Funcoes.aspas(IND_OPER)
                    SQL = SQL & " and    Buffer_C100_Erros.COD_PART = " & Funcoes.aspas(DataGridView1.SelectedRows(ProgressBar).Cells("COD_PART").Value.ToString())
                    SQL = SQL & " and    Buffer_C100_Erros.IND_EMIT = " & Funcoes.aspas(DataGridView1.SelectedRows(ProgressBar).Cells("IND_EMIT").Value.ToString())
                    SQL = SQL & " and    Buffer_C100_Erros.COD_MOD = " & Funcoes.aspas(TipoDocumento)
                    SQL = SQL & " and    Buffer_C100_Erros.SER = " & Funcoes.aspas(DataGridView1.SelectedRows(ProgressBar).Cells("SER").Value.ToString())
                    SQL = SQL & " and    Buffer_C100_Erros.NUM_DOC = " & Val(DataGridView1.SelectedRows(ProgressBar).Cells("NUM_DOC").Value.ToString())

                    cmd.CommandTimeout = 0
                    cmd.CommandText = SQL
                    rsTabela.SelectCommand = cmd
                    rsTabela_Dt.Clear()
                    rsTabela.Fill(rsTabela_Dt)

                    ProgressBar1.Value = ProgressBar
                    lblStatus.Text = "Validando o Registro: NF: " + DataGridView1.SelectedRows(ProgressBar).Cells("NUM_DOC").Value.ToString() & "/" & DataGridView1.SelectedRows(ProgressBar).Cells("SER").Value.ToString()
                    Application.DoEvents()

                    SQL = "Exec PrTurboSPEDValidarDOC "
                    SQL = SQL & "@CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
                    SQL = SQL & "@Ano = " & Val(Ano) & ","
                    SQL = SQL & "@Mes = " & Val(Mes) & ","
                    SQL = SQL & "@IND_OPER = " & Funcoes.aspas(IND_OPER) & ","
                    SQL = SQL & "@COD_MOD = " & Funcoes.aspas(TipoDocumento) & ","
                    SQL = SQL & "@IND_EMIT = " & Funcoes.aspas(DataGridView1.SelectedRows(ProgressBar).Cells("IND_EMIT").Value.ToString()) & ","
                    SQL = SQL & "@COD_PART = " & Funcoes.aspas(DataGridView1.SelectedRows(ProgressBar).Cells("COD_PART").Value.ToString()) & ","
                    SQL = SQL & "@SER = " & Funcoes.aspas(DataGridView1.SelectedRows(ProgressBar).Cells("SER").Value.ToString()) & ","
                    SQL = SQL & "@NUM_DOC = " & Val(DataGridView1.SelectedRows(ProgressBar).Cells("NUM_DOC").Value.ToString()) & ","
                    SQL = SQL & "@Origem  = 'P'"

                    cmd.CommandTimeout = 600
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    For Each rsTabela_Row As DataRow In rsTabela_Dt.Rows

                        SQL = "insert into Buffer_C100_LogAlteracao ("
                        SQL = SQL & "Usuario,"
                        SQL = SQL & "DataHora,"

                        SQL = SQL & "Ano,"
                        SQL = SQL & "Mes,"

                        SQL = SQL & "IND_OPER,"
                        SQL = SQL & "COD_PART,"
                        SQL = SQL & "COD_MOD,"
                        SQL = SQL & "COD_SIT,"
                        SQL = SQL & "SER,"
                        SQL = SQL & "NUM_DOC,"

                        SQL = SQL & "C170_NUM_ITEM,"
                        SQL = SQL & "CaixaEntrada,"
                        SQL = SQL & "CamposSalvos"
                        SQL = SQL & ") values ("
                        SQL = SQL & Funcoes.aspas(Diversos.UsuarioLogin) & ","
                        SQL = SQL & "GETDATE(),"

                        SQL = SQL & Funcoes.aspas(rsTabela_Row("Ano").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("Mes").ToString.Trim) & ","

                        SQL = SQL & Funcoes.aspas(rsTabela_Row("IND_OPER").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("COD_PART").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("COD_MOD").ToString.Trim) & ","
                        SQL = SQL & Val(rsTabela_Row("COD_SIT").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("SER").ToString.Trim) & ","
                        SQL = SQL & Val(rsTabela_Row("NUM_DOC").ToString.Trim) & ","

                        SQL = SQL & Val(rsTabela_Row("C170_NUM_ITEM").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(CaixaEntrada) & ","
                        SQL = SQL & Funcoes.aspas("Intervenções ignoradas - Nota/Item para o status de corretos: " + rsTabela_Row("ColecaoErros").ToString.Trim)
                        SQL = SQL & ")"

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()

                        SQL = "insert into Buffer_C100_Alteracao_Escrituracao ("
                        SQL = SQL & "Usuario,"
                        SQL = SQL & "DataHora,"

                        SQL = SQL & "Ano,"
                        SQL = SQL & "Mes,"

                        SQL = SQL & "IND_OPER,"
                        SQL = SQL & "COD_PART,"
                        SQL = SQL & "COD_MOD,"
                        SQL = SQL & "COD_SIT,"
                        SQL = SQL & "SER,"
                        SQL = SQL & "NUM_DOC,"

                        SQL = SQL & "C170_NUM_ITEM,"
                        SQL = SQL & "CaixaEntrada,"

                        SQL = SQL & "C170_COD_ITEM,"
                        SQL = SQL & "C170_DESCR_COMPL,"

                        SQL = SQL & "CamposSalvos"
                        SQL = SQL & ") values ("
                        SQL = SQL & Funcoes.aspas(Diversos.UsuarioLogin) & ","
                        SQL = SQL & "GETDATE(),"
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("Ano").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("Mes").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("IND_OPER").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("COD_PART").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("COD_MOD").ToString.Trim) & ","
                        SQL = SQL & Val(rsTabela_Row("COD_SIT").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("SER").ToString.Trim) & ","
                        SQL = SQL & Val(rsTabela_Row("NUM_DOC").ToString.Trim) & ","
                        SQL = SQL & Val(rsTabela_Row("C170_NUM_ITEM").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(CaixaEntrada) & ","
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("C170_COD_ITEM").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("C170_DESCR_COMPL").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas("Intervenções ignoradas - Nota/Item para o status de corretos: " & rsTabela_Row("ColecaoErros"))
                        SQL = SQL & ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()

                    Next

                ElseIf TipoDocumento = "59" Then
                    SQL = " UPDATE Buffer_C800 with (rowlock) set "
                    SQL = SQL & " Status = " & Funcoes.aspas("N")
                    SQL = SQL & " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                    SQL = SQL & " AND Ano = " & Val(Ano)
                    SQL = SQL & " AND Mes = " & Val(Mes)
                    SQL = SQL & " AND CHV_CFE = " & Funcoes.aspas(DataGridView1.SelectedRows(ProgressBar).Cells("CHV_CFE").Value.ToString())
                    SQL = SQL & " AND EXISTS (  SELECT 1 FROM Buffer_C800_Erros e (nolock)"
                    SQL = SQL & "               WHERE e.Ano = Buffer_C800.Ano"
                    SQL = SQL & "               AND e.Mes = Buffer_C800.Mes"
                    SQL = SQL & "               AND e.CaixaEntrada = Buffer_C800.CaixaEntrada"
                    SQL = SQL & "               AND e.CHV_CFE = Buffer_C800.CHV_CFE"
                    SQL = SQL & "           )"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                    SQL = " SELECT "
                    SQL = SQL & " Buffer_C800_Erros.*, "
                    SQL = SQL & " Buffer_C800.Descricao "
                    SQL = SQL & " FROM  Buffer_C800_Erros with (NOLOCK)"
                    SQL = SQL & " INNER JOIN Buffer_C800 (nolock)"
                    SQL = SQL & " ON    Buffer_C800_Erros.Ano             = Buffer_C800.Ano"
                    SQL = SQL & " AND   Buffer_C800_Erros.Mes             = Buffer_C800.Mes"
                    SQL = SQL & " AND   Buffer_C800_Erros.CaixaEntrada    = Buffer_C800.CaixaEntrada"
                    SQL = SQL & " AND   Buffer_C800_Erros.CHV_CFE         = Buffer_C800.CHV_CFE"
                    SQL = SQL & " AND   Buffer_C800_Erros.COD_ITEM        = Buffer_C800.COD_ITEM"

                    SQL = SQL & " WHERE	Buffer_C800_Erros.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                    SQL = SQL & " AND   Buffer_C800_Erros.Ano = " & Val(Ano)
                    SQL = SQL & " AND   Buffer_C800_Erros.Mes = " & Val(Mes)
                    SQL = SQL & " AND   Buffer_C800_Erros.CHV_CFE = " & Funcoes.aspas(DataGridView1.SelectedRows(ProgressBar).Cells("CHV_CFE").Value.ToString())
                    cmd.CommandTimeout = 0
                    cmd.CommandText = SQL
                    rsTabela.SelectCommand = cmd
                    rsTabela_Dt.Clear()
                    rsTabela.Fill(rsTabela_Dt)

                    ProgressBar1.Value = ProgressBar
                    lblStatus.Text = "Validando o Registro: SAT: " + DataGridView1.SelectedRows(ProgressBar).Cells("CHV_CFE").Value.ToString()
                    Application.DoEvents()

                    SQL = "Exec PrTurboSPEDValidarSAT "
                    SQL = SQL & "@CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
                    SQL = SQL & "@Ano = " & Val(Ano) & ","
                    SQL = SQL & "@Mes = " & Val(Mes) & ","
                    SQL = SQL & "@CHV_CFE = " & Funcoes.aspas(DataGridView1.SelectedRows(ProgressBar).Cells("CHV_CFE").Value.ToString()) & ","
                    SQL = SQL & "@PRD = " & Funcoes.aspas(PRD) & ","
                    SQL = SQL & "@Origem  = 'P'"

                    cmd.CommandTimeout = 600
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    For Each rsTabela_Row As DataRow In rsTabela_Dt.Rows

                        SQL = " INSERT INTO Buffer_C800_LogAlteracao ("
                        SQL = SQL & "Usuario,"
                        SQL = SQL & "DataHora,"

                        SQL = SQL & "Ano,"
                        SQL = SQL & "Mes,"

                        SQL = SQL & "CaixaEntrada,"
                        SQL = SQL & "CHV_CFE,"
                        SQL = SQL & "NR_SAT,"
                        SQL = SQL & "NUM_CFE,"
                        SQL = SQL & "COD_SIT,"
                        SQL = SQL & "COD_ITEM,"
                        SQL = SQL & "Descricao,"

                        SQL = SQL & "CamposSalvos"
                        SQL = SQL & ") VALUES ("

                        SQL = SQL & Funcoes.aspas(Diversos.UsuarioLogin) & ","
                        SQL = SQL & "GETDATE(),"

                        SQL = SQL & Funcoes.aspas(rsTabela_Row("Ano").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("Mes").ToString.Trim) & ","

                        SQL = SQL & Funcoes.aspas(CaixaEntrada) & ","
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("CHV_CFE").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("NR_SAT").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("NUM_CFE").ToString.Trim) & ","
                        SQL = SQL & Val(rsTabela_Row("COD_SIT").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("COD_ITEM").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("Descricao").ToString.Trim) & ","

                        SQL = SQL & Funcoes.aspas("Intervenções ignoradas - Nota/Item para o status de corretos: " + rsTabela_Row("ColecaoErros").ToString.Trim)
                        SQL = SQL & ")"

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()

                        SQL = " INSERT INTO Buffer_C800_Alteracao_Escrituracao ("
                        SQL = SQL & "Usuario,"
                        SQL = SQL & "DataHora,"

                        SQL = SQL & "Ano,"
                        SQL = SQL & "Mes,"

                        SQL = SQL & "CaixaEntrada,"
                        SQL = SQL & "CHV_CFE,"
                        SQL = SQL & "NR_SAT,"
                        SQL = SQL & "NUM_CFE,"
                        SQL = SQL & "COD_SIT,"
                        SQL = SQL & "COD_ITEM,"
                        SQL = SQL & "Descricao,"

                        SQL = SQL & "CamposSalvos"
                        SQL = SQL & ") VALUES ("

                        SQL = SQL & Funcoes.aspas(Diversos.UsuarioLogin) & ","
                        SQL = SQL & "GETDATE(),"

                        SQL = SQL & Funcoes.aspas(rsTabela_Row("Ano").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("Mes").ToString.Trim) & ","

                        SQL = SQL & Funcoes.aspas(CaixaEntrada) & ","
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("CHV_CFE").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("NR_SAT").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("NUM_CFE").ToString.Trim) & ","
                        SQL = SQL & Val(rsTabela_Row("COD_SIT").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("COD_ITEM").ToString.Trim) & ","
                        SQL = SQL & Funcoes.aspas(rsTabela_Row("Descricao").ToString.Trim) & ","

                        SQL = SQL & Funcoes.aspas("Intervenções ignoradas - Nota/Item para o status de corretos: " + rsTabela_Row("ColecaoErros").ToString.Trim)
                        SQL = SQL & ")"

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    Next
                End If

            Next

            Cursor = Cursors.Default
            MsgBox("Fim do Processamento", vbInformation + vbOKOnly, "MENSAGEM")
            btnStatusTipoDocumento_Click(sender, e)
            If cmbStatus.Text = "Intervenção" Then
                btnRefresh_Click(sender, e)
            End If

        Catch exOleDb As OleDbException

            MsgBox("Mensagem do Banco de Dados: " & exOleDb.Message, vbCritical + vbOKOnly, "MENSAGEM DE ERRO")
            Exit Sub

        Catch ex As Exception

            MsgBox("Mensagem: " & ex.Message, vbCritical + vbOKOnly, "MENSAGEM DE ERRO")
            Exit Sub

        Finally

            Cursor = Cursors.Default

            ProgressBar1.Visible = False
            lblStatus.Text = ""
            lblStatus.Visible = False

            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

    End Sub

End Class
