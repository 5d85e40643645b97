' Revalidates imported fiscal buffer records for the current CaixaEntrada, Ano and Mes by setting
' their Status back to 'N' and re-running a stored validation procedure for each item.
' TipoDocumento picks the path: "2D" works per day and per ECF_FAB in Buffer_C400, "59" works per
' CHV_CFE in Buffer_C800 within a date range, and any other value works per document in
' Buffer_C100. Every step reuses the form's shared DB connection, cmd command and SQL string, so
' each query overwrites cmd.CommandText. Parameters are cleared before and after the filtered
' selects. For model "55", E111 records are rebuilt afterwards, and then the form's status views
' are re-run.
Imports System.Data.OleDb

Partial Public Class frmTurboSpedImpMovDOC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The routine exits with only a message when OperacaoProibida is True. Otherwise it needs the
    ''' user's confirmation. Once inside the Try, the Finally block always restores the cursor,
    ''' hides the progress UI and closes DB, even after an error message.
    ''' </summary>
    Private Sub btnRevalidar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRevalidar.Click
        If OperacaoProibida = True Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Answering No leaves the routine before the Try, so no connection is opened and no record
        ' is touched.
        If MsgBox("Deseja Reclassificar/Revalidar Todos os Importados ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim Ds As New DataSet
        Dim Da As New OleDbDataAdapter

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' This 1200-second value is only a starting point, because every branch later sets its
            ' own CommandTimeout. A value of 0 there means the command waits without limit.
            cmd.CommandTimeout = 1200

            lblStatus.Text = "Inicializando os Registros ..."
            lblStatus.Visible = True
            Application.DoEvents()

            Dim NumReg As Integer
            Dim Reg As Integer
            Dim DT_DOC As String

            ' NumReg is the last day processed by the "2D" loop. Example: txtDe=5 with txtAte
            ' empty gives NumReg=5, so only day 5 runs. txtDe=5 with txtAte=10 runs days 5 through
            ' 10.
            NumReg = Val(txtDe.Text)
            If Val(txtAte.Text) > 0 Then NumReg = Val(txtAte.Text)

            ' This branch handles ECF coupons. The work done equals the number of days in the
            ' range times the number of distinct ECF_FAB values found.
            If TipoDocumento = "2D" Then 'ou 13
                Dim EcfFatDt As New DataTable
                Dim DA04 As New OleDbDataAdapter

                lblStatus.Visible = True
                ProgressBar1.Visible = True

                lblStatus.Text = "Inventariando ECFs do Período..."
                Application.DoEvents()

                EcfFatDt.Clear()

                ' The list of ECF_FAB values can be narrowed to the one typed in txtNroFabricacao
                ' through a positional ? parameter. That parameter is cleared again after the Fill
                ' so it does not carry into the later string-built commands on cmd.
                SQL = " select distinct ECF_FAB from Buffer_c400 (nolock) "
                SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL += " and Ano = " & Val(Ano)
                SQL += " and Mes = " & Val(Mes)
                cmd.Parameters.Clear()
                If txtNroFabricacao.Text.Trim <> "" Then
                    SQL += " and ECF_FAB = ?"
                    cmd.Parameters.AddWithValue("@ECF_FAB", txtNroFabricacao.Text.Trim)
                End If

                cmd.CommandTimeout = 0
                cmd.CommandText = SQL
                DA04.SelectCommand = cmd
                DA04.Fill(EcfFatDt)
                cmd.Parameters.Clear()

                For Reg = Val(txtDe.Text) To NumReg
                    ' DT_DOC is built as Ano-Mes-dd, so Reg=7 gives the day part "07". If that day
                    ' does not exist in the month, CDate throws and the generic Catch ends the
                    ' run.
                    DT_DOC = Ano & "-" & Mes & "-" & Format(Reg, "00")
                    Me.Cursor = Cursors.WaitCursor

                    lblStatus.Text = "Revalidando dia ... " & Format(CDate(DT_DOC), "dd/MM/yyyy")
                    Application.DoEvents()

                    ' Maximum is set to Count-1 so that Value=i reaches the end exactly on the
                    ' last ECF. With no ECFs, the inner loop does not run at all.
                    If EcfFatDt.Rows.Count > 0 Then ProgressBar1.Maximum = EcfFatDt.Rows.Count - 1

                    For i = 0 To EcfFatDt.Rows.Count - 1
                        ProgressBar1.Value = i
                        Application.DoEvents()

                        ' Only rows in status 'I' or 'N' are reset, so rows in any other status
                        ' keep it. The user login and a timestamp are appended to ColecaoErros as
                        ' a trace of the change.
                        SQL = "update Buffer_C400 with (rowlock) set "
                        SQL += "Status = " & Funcoes.aspas("N") & ","
                        SQL += "ColecaoErros = rtrim(ColecaoErros) + " & Funcoes.aspas(" // alterado por: " & UsuarioLogin & " em: " & Format(Now, "dd/MM/yyyy HH:mm"))
                        SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                        SQL += " and Ano = " & Val(Ano)
                        SQL += " and Mes = " & Val(Mes)
                        SQL += " and ECF_FAB = " & Funcoes.aspas(EcfFatDt.Rows(i).Item("ECF_FAB"))
                        SQL += " and C405_DT_DOC   = " & Funcoes.aspas(DT_DOC)
                        SQL += "and Status in ('I','N')"

                        cmd.CommandTimeout = 0
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()

                        lblStatus.Text = "Revalidando dia ... " & Format(CDate(DT_DOC), "dd/MM/yyyy") & "        - Equipamento: " & EcfFatDt.Rows(i).Item("ECF_FAB")
                        Application.DoEvents()

                        ' The validation runs right after the reset, so PrTurboSPEDValidarECF
                        ' receives that day's and that equipment's rows already set to 'N'.
                        SQL = "Exec PrTurboSPEDValidarECF "
                        SQL += "@CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
                        SQL += "@DataEspecifica = " & Funcoes.aspas(DT_DOC) & ","
                        SQL += "@ECF_FAB = " & Funcoes.aspas(EcfFatDt.Rows(i).Item("ECF_FAB")) & ","
                        SQL += "@Ano = " & Val(Ano) & ","
                        SQL += "@Mes = " & Val(Mes) & ","
                        SQL += "@Origem = " & Funcoes.aspas("V")

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                        ' *** FIM ECF
                    Next

                Next

                lblStatus.Text = ""
                lblStatus.Visible = False
                Me.Cursor = Cursors.Default

            ElseIf TipoDocumento = "59" Then
                Dim DataInicialSat As String
                Dim DataFinalSat As String

                ' Both strings start empty and are expected to be filled by DefineRangeDatas.
                ' CDate on an empty string throws, which ends the run in the generic Catch.
                DataInicialSat = ""
                DataFinalSat = ""

                DefineRangeDatas(DataInicialSat, DataFinalSat)

                Dim SatDt As New DataTable
                Dim DFR As New OleDbDataAdapter

                lblStatus.Visible = True
                ProgressBar1.Visible = True

                lblStatus.Text = "Inventariando SATs do Período..."
                Application.DoEvents()

                SatDt.Clear()

                ' This select lists each coupon of the month that is not in status 'C' and whose
                ' DT_DOC falls inside the range. The dates are formatted yyyy/MM/dd, and the list
                ' can optionally be restricted to the SAT typed in txtNR_SAT.
                SQL = " select distinct CHV_CFE, NUM_CFE, NR_SAT from Buffer_c800 (nolock) "
                SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL += " and Ano = " & Val(Ano)
                SQL += " and Mes = " & Val(Mes)
                SQL += " and Status <> " & "'C'"
                SQL += " and DT_DOC >= " & Funcoes.aspas(Format(CDate(DataInicialSat), "yyyy/MM/dd"))
                SQL += " and DT_DOC <= " & Funcoes.aspas(Format(CDate(DataFinalSat), "yyyy/MM/dd"))
                cmd.Parameters.Clear()
                If txtNR_SAT.Text.Trim <> "" Then
                    SQL += " and NR_SAT = ?"
                    cmd.Parameters.AddWithValue("@NR_SAT", txtNR_SAT.Text.Trim)
                End If

                cmd.CommandTimeout = 0
                cmd.CommandText = SQL
                DFR.SelectCommand = cmd
                DFR.Fill(SatDt)
                cmd.Parameters.Clear()

                ' When no coupon matches, the loop is skipped and the progress bar keeps its
                ' earlier state.
                If SatDt.Rows.Count > 0 Then

                    ProgressBar1.Maximum = SatDt.Rows.Count - 1
                    ProgressBar1.Value = 0

                    For i = 0 To SatDt.Rows.Count - 1
                        ProgressBar1.Value = i
                        Application.DoEvents()

                        ' The reset is keyed by CHV_CFE within the CaixaEntrada, Ano and Mes, not
                        ' by date. Only rows in 'I' or 'N' change.
                        SQL = "update Buffer_C800 with (rowlock) set "
                        SQL += " Status = " & Funcoes.aspas("N")
                        SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                        SQL += " and Ano = " & Val(Ano)
                        SQL += " and Mes = " & Val(Mes)
                        SQL += " and Status in ('I','N')"
                        SQL += " and CHV_CFE = " & Funcoes.aspas(SatDt.Rows(i).Item("CHV_CFE"))

                        cmd.CommandTimeout = 0
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()

                        lblStatus.Text = "Revalidando Cupom ... " & SatDt.Rows(i).Item("NUM_CFE") & "        - SAT: " & SatDt.Rows(i).Item("NR_SAT")
                        Application.DoEvents()

                        ' The procedure is called once per coupon key, after that coupon's reset,
                        ' with PRD and Origem 'V'.
                        SQL = "Exec PrTurboSPEDValidarSAT "
                        SQL += "@CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
                        SQL += "@Ano = " & Val(Ano) & ","
                        SQL += "@Mes = " & Val(Mes) & ","
                        SQL += "@CHV_CFE = " & Funcoes.aspas(SatDt.Rows(i).Item("CHV_CFE")) & ","
                        SQL += "@PRD = " & Funcoes.aspas(PRD) & ","
                        SQL += "@Origem  = 'V'"

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    Next

                End If

                lblStatus.Text = ""
                lblStatus.Visible = False
                Me.Cursor = Cursors.Default
            Else
                ' For other models, only documents of this IND_OPER and COD_MOD that have a
                ' matching Buffer_C100_Erros row are set to 'N'. The match is on all the listed
                ' key columns, so documents without recorded errors keep their status.
                SQL = "update Buffer_C100 with (rowlock) set "
                SQL += "Status = " & Funcoes.aspas("N")
                SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL += " and Ano = " & Val(Ano)
                SQL += " and Mes = " & Val(Mes)
                SQL += " and IND_OPER = " & Funcoes.aspas(IND_OPER)
                SQL += " and COD_MOD = " & Funcoes.aspas(TipoDocumento)
                SQL += " and exists (select 1 from Buffer_C100_Erros with (NOLOCK)"
                SQL += " where	Buffer_C100.CaixaEntrada = Buffer_C100_Erros.CaixaEntrada"
                SQL += " and    Buffer_C100.Ano			= Buffer_C100_Erros.Ano"
                SQL += " and    Buffer_C100.Mes			= Buffer_C100_Erros.Mes"
                SQL += " and    Buffer_C100.IND_OPER    = Buffer_C100_Erros.IND_OPER"
                SQL += " and    Buffer_C100.IND_EMIT    = Buffer_C100_Erros.IND_EMIT"
                SQL += " and    Buffer_C100.COD_PART    = Buffer_C100_Erros.COD_PART"
                SQL += " and    Buffer_C100.COD_MOD		= Buffer_C100_Erros.COD_MOD"
                SQL += " and    Buffer_C100.SER			= Buffer_C100_Erros.SER"
                SQL += " and    Buffer_C100.NUM_DOC		= Buffer_C100_Erros.NUM_DOC"
                SQL += " )"


                cmd.CommandTimeout = 0
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                ' This select takes every document of the type in status 'N'. That includes
                ' documents just reset and documents that were already 'N', and each one is
                ' validated below.
                SQL = " select distinct IND_EMIT, COD_PART, SER, NUM_DOC "
                SQL += " from Buffer_C100"
                SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL += " and Ano = " & Val(Ano)
                SQL += " and Mes = " & Val(Mes)
                SQL += " and Status = " & Funcoes.aspas("N")
                SQL += " and IND_OPER = " & Funcoes.aspas(IND_OPER)
                SQL += " and COD_MOD = " & Funcoes.aspas(TipoDocumento)
                cmd.CommandText = SQL
                cmd.CommandTimeout = 0

                Da.SelectCommand = cmd
                Da.Fill(Ds, "Tabela")

                ' With zero rows, the progress bar stays hidden and the loop below does not run.
                If Ds.Tables("Tabela").Rows.Count > 0 Then
                    ProgressBar1.Visible = True
                    ProgressBar1.Maximum = Ds.Tables("Tabela").Rows.Count - 1
                End If

                Application.DoEvents()

                For Linha = 0 To Ds.Tables("Tabela").Rows.Count - 1
                    ProgressBar1.Value = Linha
                    lblStatus.Text = "Validando o Registro: NF: " & Ds.Tables("Tabela").Rows(Linha)("NUM_DOC") & "/" & Ds.Tables("Tabela").Rows(Linha)("SER")
                    Application.DoEvents()

                    SQL = "Exec PrTurboSPEDValidarDOC "
                    SQL += "@CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
                    SQL += "@Ano = " & Val(Ano) & ","
                    SQL += "@Mes = " & Val(Mes) & ","
                    SQL += "@IND_OPER = " & Funcoes.aspas(IND_OPER) & ","
                    SQL += "@COD_MOD = " & Funcoes.aspas(TipoDocumento) & ","
                    SQL += "@IND_EMIT = " & Funcoes.aspas(Ds.Tables("Tabela").Rows(Linha)("IND_EMIT")) & ","
                    SQL += "@COD_PART = " & Funcoes.aspas(Ds.Tables("Tabela").Rows(Linha)("COD_PART")) & ","
                    SQL += "@SER = " & Funcoes.aspas(Ds.Tables("Tabela").Rows(Linha)("SER")) & ","
                    ' NUM_DOC is sent as a number through Val, so leading zeros are dropped.
                    ' Example: "000123" is passed as 123.
                    SQL += "@NUM_DOC = " & Val(Ds.Tables("Tabela").Rows(Linha)("NUM_DOC")) & ","
                    SQL += "@Origem  = 'V'"
                    ' Each document call gets its own 600-second limit, instead of the unlimited
                    ' timeout used by the bulk statements.
                    cmd.CommandTimeout = 600
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                Next

            End If

            Dim RegistroE111 As String = ""

            ' The E111/E113 rebuild runs only for model "55". The reconstruction is called only
            ' when at least one of the COD_AJ_APUR settings is not blank.
            If TipoDocumento = "55" Then
                ProgressBar1.Visible = True
                lblStatus.Text = "Gerando registros E111/E113 ..."
                lblStatus.Visible = True
                Application.DoEvents()

                Dim Registro_E111 As New TORROREXFuncoes.E111(ConnectionStringDB2, ConnectionStringDB, ConnectionStringDB, CaixaEntrada)
                Registro_E111.ANO = Ano
                Registro_E111.MES = Mes

                If COD_AJ_APUR_ENTRADA.Trim <> "" Or COD_AJ_APUR.Trim <> "" Or COD_AJ_APUR_13.Trim <> "" Or COD_AJ_APUR_19.Trim <> "" Or COD_AJ_APUR_36.Trim <> "" Or COD_AJ_APUR_37.Trim <> "" Then
                    Registro_E111.ReconstituiRegistroE111Geral()
                End If

            End If

            Me.Cursor = Cursors.Default

            MsgBox("Fim do Processamento", MsgBoxStyle.Information, "MENSAGEM")

            ' The status handler is re-run so the form reflects the new statuses. The grid refresh
            ' happens only when cmbStatus shows "Intervenção".
            btnStatusTipoDocumento_Click(sender, e)
            If cmbStatus.Text = "Intervenção" Then btnRefresh_Click(sender, e)

        Catch Ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & Ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch Ex As Exception
            MsgBox("Mensagem: " & Ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
            ProgressBar1.Visible = False
            lblStatus.Text = ""
            lblStatus.Visible = False
            ' DB is closed whenever it is open at this point, whether or not this routine was the
            ' one that opened it.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Detaches DataGridView1 from its data source and removes all its columns, leaving an empty
    ''' grid for the next binding.
    ''' </summary>
    Private Sub LimpaGrid()
        DataGridView1.DataSource = Nothing
        DataGridView1.Columns.Clear()
    End Sub

End Class
