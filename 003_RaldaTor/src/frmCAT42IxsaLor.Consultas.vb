Imports System.Data.OleDb
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports System.ComponentModel
Partial Public Class frmCAT42IxsaLor
    Inherits System.Windows.Forms.Form

    'Variaveis globais

    'Variaveis Publica 

#Region "Sair e LimpaTela"
    ''' <summary>
    ''' Close followed by Dispose releases the form and its controls, so no code should touch this
    ''' form after the handler returns.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Resets the grid and status controls before every query. chkIgnorarQtdeZero is shown only
    ''' when both the pending option and the transmission checkbox are on, the one combination where
    ''' btnRefresh_Click reads it.
    ''' </summary>
    Private Sub LimpaTela()
        DataGridView1.Columns.Clear()
        ProgressBar1.Visible = False
        lblQtde.Text = "Qtde Registros na GRID:"
        txtLOG.Text = ""
        btnQtdeRegistro.Visible = False
        btnAndamentoTransf.Visible = False
        chkIgnorarQtdeZero.Visible = False

        If (optPendente.Checked) And (chkTransmissao.Checked) Then
            chkIgnorarQtdeZero.Visible = True
        End If

    End Sub

#End Region

#Region "Button Refresh - Chama procedure para buscar os dados"
    ''' <summary>
    ''' Runs the whole refresh in one Try. Any failure shows a message box, and the Finally block
    ''' still closes both connections and restores the cursor.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LimpaTela()
        Me.Cursor = Cursors.WaitCursor

        DataGridView1.Columns.Clear()

        'Conexao
        Dim AuxConn As New OleDbConnection
        ' CommandBanco runs the main query on AuxConn. cmd and cn are used only for the per-row
        ' last-upload lookups. A CommandTimeout of 0 lets both commands wait with no time limit.
        Dim CommandBanco As New OleDbCommand
        Dim cn As OleDbConnection
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim sql As String = ""

        CommandBanco.Connection = AuxConn
        CommandBanco.CommandTimeout = 0

        cn = New OleDbConnection
        cmd = New OleDbCommand
        cmd.Connection = cn
        cmd.CommandTimeout = 0

        Try
            AuxConn.ConnectionString = My.Settings.ConnectionStringDB2
            If AuxConn.State = ConnectionState.Closed Then
                AuxConn.Open()

            End If

            ' The three *UltimaDataHoraGravacao columns are selected as typed NULL datetimes so
            ' the DataTable already has them to fill row by row later. The *Andamento columns show
            ' 'N' when the stored value is null.
            sql = "select "
            sql += "CaixaEntrada,"
            sql += "Ano,"
            sql += "Mes,"
            sql += "PVAProc,"
            sql += "NFEProc,"
            sql += "NFEUltimaDataHoraGravacao = convert(datetime, NULL),"
            sql += "ordemNFEExt,"
            sql += "NFEAndamento = isnull(NFEAndamento,'N'),"
            sql += "NFEExt,"
            sql += "NFEQtde,"
            sql += "UsuarioNFEProc,"
            sql += "UsuarioNFEExt,"
            sql += "SATProc,"
            sql += "SATUltimaDataHoraGravacao = convert(datetime, NULL),"
            sql += "ordemSATExt,"
            sql += "SATAndamento = isnull(SATAndamento,'N'),"
            sql += "SATExt,"
            sql += "SATQtde,"
            sql += "UsuarioSATProc,"
            sql += "UsuarioSATExt,"
            sql += "NFCProc,"
            sql += "NFCUltimaDataHoraGravacao = convert(datetime, NULL),"
            sql += "ordemNFCExt,"
            sql += "NFCAndamento = isnull(NFCAndamento,'N'),"
            sql += "NFCExt,"
            sql += "NFCQtde,"
            sql += "UsuarioNFCProc,"
            sql += "UsuarioNFCExt,"
            sql += "PVAConteudoRel,"
            ' AnoInicioEnvioXML and AnoInicioEnvioNFCSAT come from correlated subqueries on
            ' RFDCaixaEntrada. These columns are hidden in the grid further down.
            sql += "AnoInicioEnvioXML = (select year(DataInicioEnvioXML) from RFDCaixaEntrada x with (NOLOCK) "
            sql += " where x.Centralizador = ?"
            ' OleDb placeholders are positional, so each AddWithValue must follow the order of its
            ' ? in the text; the "@..." names are not used for matching. If(x, "") sends an empty
            ' string when the value is Nothing.
            CommandBanco.Parameters.AddWithValue("@Centralizador1", If(CStr(My.Settings.IDCentralizador), ""))
            sql += " and x.Identificacao = ?), "
            CommandBanco.Parameters.AddWithValue("@Identificacao1", If(CaixaEntrada, ""))
            sql += "AnoInicioEnvioNFCSAT = (select year(DataInicioEnvioNFCSAT) from RFDCaixaEntrada x with (NOLOCK) "
            sql += " where x.Centralizador = ?"
            CommandBanco.Parameters.AddWithValue("@Centralizador2", If(CStr(My.Settings.IDCentralizador), ""))
            sql += " and x.Identificacao = ?) "
            CommandBanco.Parameters.AddWithValue("@Identificacao2", If(CaixaEntrada, ""))

            ' Every query is bound to one CaixaEntrada. The optional conditions below are ANDed
            ' onto it.
            sql += " from CAT42_GER e (nolock)"
            sql += " where e.CaixaEntrada = ?"
            CommandBanco.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))

            ' The year filter is added only when the box holds something other than blanks. The
            ' text is passed untrimmed and unconverted.
            If txtAno.Text.Trim.Length <> 0 Then
                sql += " and e.Ano = ?"
                CommandBanco.Parameters.AddWithValue("@Ano", txtAno.Text)
            End If

            ' Each model builds two fragments: one for the extraction stage (…Proc) and one for
            ' the transmission stage (…Ext). optTodos or a neither-pending-nor-executed state
            ' leaves both empty, so that model adds no condition.
            Dim strWhereNFE As String = ""
            Dim strWhereNFEQtdeZero As String = ""

            If cmbModelo.Text = "<todos>" Or cmbModelo.Text = "NFE" Then
                If chkExtracao.Checked Then

                    If Not optTodos.Checked Then
                        If optPendente.Checked Then
                            strWhereNFE += " NFEProc IS NULL"

                        ElseIf optExecutado.Checked Then
                            strWhereNFE += " NFEProc IS NOT NULL"
                        End If
                    End If
                End If

                If chkTransmissao.Checked Then

                    If Not optTodos.Checked Then
                        If optPendente.Checked Then
                            'Tratamento para as transmissoes que estão Pendentes, retorna os aguardantes e os com quantidades zeradas
                            If chkIgnorarQtdeZero.Checked Then
                                strWhereNFEQtdeZero += " (NFEExt IS NULL)"
                            Else
                                ' Example: pending transmission without the ignore box keeps rows
                                ' never transmitted and also rows transmitted with NFEQtde null or
                                ' 0. With the box checked, only the never-transmitted rows remain.
                                strWhereNFEQtdeZero += " (NFEExt IS NULL OR isnull(NFEQtde,0) = 0)"
                            End If
                        ElseIf optExecutado.Checked Then
                            strWhereNFEQtdeZero += " NFEExt IS NOT NULL"
                        End If
                    End If
                End If
            End If

            Dim strWhereSAT As String = ""
            Dim strWhereSATQtdeZero As String = ""

            ' Same rules as the NFE block, applied to the SAT columns.
            If cmbModelo.Text = "<todos>" Or cmbModelo.Text = "SAT" Then
                If chkExtracao.Checked Then

                    If Not optTodos.Checked Then
                        If optPendente.Checked Then
                            strWhereSAT += " SATProc IS NULL"

                        ElseIf optExecutado.Checked Then
                            strWhereSAT += " SATProc IS NOT NULL"
                        End If
                    End If
                End If

                If chkTransmissao.Checked Then

                    If Not optTodos.Checked Then
                        If optPendente.Checked Then
                            'Tratamento para as transmissoes que estão Pendentes, retorna os aguardantes e os com quantidades zeradas
                            If chkIgnorarQtdeZero.Checked Then
                                strWhereSATQtdeZero += " (SATExt IS NULL)"
                            Else
                                strWhereSATQtdeZero += " (SATExt IS NULL OR isnull(SATQtde,0) = 0)"
                            End If
                        ElseIf optExecutado.Checked Then
                            strWhereSATQtdeZero += " SATExt IS NOT NULL"
                        End If
                    End If
                End If
            End If

            Dim strWhereNFC As String = ""
            Dim strWhereNFCQtdeZero As String = ""

            ' Same rules as the NFE block, applied to the NFC columns.
            If cmbModelo.Text = "<todos>" Or cmbModelo.Text = "NFC" Then
                If chkExtracao.Checked Then

                    If Not optTodos.Checked Then
                        If optPendente.Checked Then
                            strWhereNFC += " NFCProc IS NULL"

                        ElseIf optExecutado.Checked Then
                            strWhereNFC += " NFCProc IS NOT NULL"
                        End If
                    End If
                End If

                If chkTransmissao.Checked Then

                    If Not optTodos.Checked Then
                        If optPendente.Checked Then
                            'Tratamento para as transmissoes que estão Pendentes, retorna os aguardantes e os com quantidades zeradas
                            If chkIgnorarQtdeZero.Checked Then
                                strWhereNFCQtdeZero += " (NFCExt IS NULL)"
                            Else
                                strWhereNFCQtdeZero += " (NFCExt IS NULL OR isnull(NFCQtde,0) = 0)"
                            End If
                        ElseIf optExecutado.Checked Then
                            strWhereNFCQtdeZero += " NFCExt IS NOT NULL"
                        End If
                    End If
                End If

            End If

            'Caso tenha sido esquecido um extracao ou transmissao, retorna todos os regs
            Dim strWhere As String = ""
            If strWhereNFE.Trim.Length <> 0 Then
                strWhere += IIf(strWhere.Trim.Length = 0, "", " OR ") & strWhereNFE.Trim
            End If
            If strWhereNFEQtdeZero.Trim.Length <> 0 Then
                strWhere += IIf(strWhere.Trim.Length = 0, "", " OR ") & strWhereNFEQtdeZero.Trim
            End If

            '-------------------------------------
            If strWhereSAT.Trim.Length <> 0 Then
                strWhere += IIf(strWhere.Trim.Length = 0, "", " OR ") & strWhereSAT.Trim
            End If
            If strWhereSATQtdeZero.Trim.Length <> 0 Then
                strWhere += IIf(strWhere.Trim.Length = 0, "", " OR ") & strWhereSATQtdeZero.Trim
            End If

            '-----------------------------------------
            If strWhereNFC.Trim.Length <> 0 Then
                strWhere += IIf(strWhere.Trim.Length = 0, "", " OR ") & strWhereNFC.Trim
            End If
            If strWhereNFCQtdeZero.Trim.Length <> 0 Then
                strWhere += IIf(strWhere.Trim.Length = 0, "", " OR ") & strWhereNFCQtdeZero.Trim
            End If

            ' The parentheses keep the OR group under the AND with CaixaEntrada and Ano. Without
            ' them, any single OR term would match rows of other inboxes and years.
            If strWhere.Trim.Length <> 0 Then
                sql += " and (" & strWhere & " )"
            End If

            ' The sort order is also the row order that the last-upload loop walks by index.
            sql += " order by CaixaEntrada, Ano, Mes"

            CommandBanco.CommandText = sql
            Dim Tabela As New DataSet
            Dim AdapterEstado As New OleDbDataAdapter
            AdapterEstado.SelectCommand = CommandBanco
            ' Fill runs the SELECT on the already opened AuxConn and stores the result as table
            ' "Tabela". Later code finds the table and the grid's DataMember by that name.
            AdapterEstado.Fill(Tabela, "Tabela")


            ' Pega as datas da ultima recepção dos arquivos
            If chkkUltimoUpload.Checked Then
                ' Opened only when last-upload dates are requested, so the usual refresh touches a
                ' single database.
                cn.ConnectionString = My.Settings.ConnectionStringDB
                '---> Conexao
                If cn.State = ConnectionState.Closed Then cn.Open()

                ' Each result row issues up to three extra queries, one per model selected in the
                ' combo. The run time therefore grows with both the row count and the model
                ' choice.
                For i = 0 To Tabela.Tables("Tabela").Rows.Count - 1

                    Dim strAno As String = Tabela.Tables("Tabela").Rows(i).Item("Ano").ToString.Trim
                    Dim strMes As String = Tabela.Tables("Tabela").Rows(i).Item("Mes").ToString.Trim

                    ' Builds the month's range. Example: Ano 2024, Mes 2 gives 01/02/2024; adding
                    ' one month and subtracting one day gives 29/02/2024.
                    Dim dtPrimeroDia As Date = CDate("01" & "/" & strMes & "/" & strAno)
                    Dim dtUltimoDia As Date = dtPrimeroDia.AddMonths(1)
                    dtUltimoDia = dtUltimoDia.AddDays(-1)


                    If cmbModelo.Text = "<todos>" Or cmbModelo.Text = "NFE" Then
                        ' Pega a data maxima das NFEs recepcionadas na central
                        cmd.Parameters.Clear()
                        sql = " select UltimaDataHoraGravacao = max(DataHoraGravacao)"
                        sql += " from  RFDNFE with (NOLOCK)"
                        sql += " where	CaixaEntrada = ?"
                        cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
                        sql += " and    DataEmissao BETWEEN ? AND ?"
                        ' Both limits are passed as yyyy-MM-dd strings, and BETWEEN includes both
                        ' ends.
                        cmd.Parameters.AddWithValue("@DataInicio", Format(dtPrimeroDia, "yyyy-MM-dd"))
                        cmd.Parameters.AddWithValue("@DataFim", Format(dtUltimoDia, "yyyy-MM-dd"))

                        cmd.CommandText = sql
                        dr = cmd.ExecuteReader
                        If dr.Read Then
                            ' max() returns NULL when no document exists for that month. ToString
                            ' is then empty, the cell keeps its NULL and the grid shows it blank.
                            If dr.Item("UltimaDataHoraGravacao").ToString.Trim.Length <> 0 Then
                                Tabela.Tables("Tabela").Rows(i).Item("NFEUltimaDataHoraGravacao") = Format(dr.Item("UltimaDataHoraGravacao"), "dd/MM/yyyy HH:mm:ss")
                            End If
                        End If
                        dr.Close()
                    End If

                    If cmbModelo.Text = "<todos>" Or cmbModelo.Text = "SAT" Then
                        ' Pega a data maxima das SATs recepcionadas na central
                        cmd.Parameters.Clear()
                        ' Mirrors the NFE lookup against RFDSAT, writing into
                        ' SATUltimaDataHoraGravacao.
                        sql = " select UltimaDataHoraGravacao = max(DataHoraGravacao)"
                        sql += " from  RFDSAT with (NOLOCK)"
                        sql += " where	CaixaEntrada = ?"
                        cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
                        sql += " and    DataEmissao BETWEEN ? AND ?"
                        cmd.Parameters.AddWithValue("@DataInicio", Format(dtPrimeroDia, "yyyy-MM-dd"))
                        cmd.Parameters.AddWithValue("@DataFim", Format(dtUltimoDia, "yyyy-MM-dd"))

                        cmd.CommandText = sql
                        dr = cmd.ExecuteReader
                        If dr.Read Then
                            If dr.Item("UltimaDataHoraGravacao").ToString.Trim.Length <> 0 Then
                                Tabela.Tables("Tabela").Rows(i).Item("SATUltimaDataHoraGravacao") = Format(dr.Item("UltimaDataHoraGravacao"), "dd/MM/yyyy HH:mm:ss")
                            End If
                        End If
                        dr.Close()
                    End If

                    If cmbModelo.Text = "<todos>" Or cmbModelo.Text = "NFC" Then
                        ' Pega a data maxima das NFCs recepcionadas na central
                        cmd.Parameters.Clear()
                        ' Mirrors the NFE lookup against RFDNFC, writing into
                        ' NFCUltimaDataHoraGravacao.
                        sql = " select UltimaDataHoraGravacao = max(DataHoraGravacao)"
                        sql += " from  RFDNFC with (NOLOCK)"
                        sql += " where	CaixaEntrada = ?"
                        cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
                        sql += " and    DataEmissao BETWEEN ? AND ?"
                        cmd.Parameters.AddWithValue("@DataInicio", Format(dtPrimeroDia, "yyyy-MM-dd"))
                        cmd.Parameters.AddWithValue("@DataFim", Format(dtUltimoDia, "yyyy-MM-dd"))

                        cmd.CommandText = sql
                        dr = cmd.ExecuteReader
                        If dr.Read Then
                            If dr.Item("UltimaDataHoraGravacao").ToString.Trim.Length <> 0 Then
                                Tabela.Tables("Tabela").Rows(i).Item("NFCUltimaDataHoraGravacao") = Format(dr.Item("UltimaDataHoraGravacao"), "dd/MM/yyyy HH:mm:ss")
                            End If
                        End If
                        dr.Close()
                    End If

                Next i

            End If
            ' FIM

            DataGridView1.DataSource = Tabela
            ' Binding through DataMember makes the grid generate one column per selected alias.
            ' The Columns("...") lookups below depend on those exact names, and renaming a
            ' selected alias makes the matching line throw.
            DataGridView1.DataMember = "Tabela"

            ' Column headers are set by alias. The header texts are left as they are because the
            ' user sees them.
            DataGridView1.Columns("NFEProc").HeaderText = "NFE Extraida"
            DataGridView1.Columns("PVAProc").HeaderText = "Auditoria PVAxNFE"
            DataGridView1.Columns("ordemNFEExt").HeaderText = "Tranmissão NFE Ordenada"
            DataGridView1.Columns("NFEExt").HeaderText = "Tranmissão NFE Concluída"

            DataGridView1.Columns("SATProc").HeaderText = "SAT Extraida"
            DataGridView1.Columns("ordemSATExt").HeaderText = "Tranmissão SAT Ordenada"
            DataGridView1.Columns("SATExt").HeaderText = "Tranmissão SAT Concluída"

            DataGridView1.Columns("NFCProc").HeaderText = "NFC Extraida"
            DataGridView1.Columns("ordemNFCExt").HeaderText = "Tranmissão NFC Ordenada"
            DataGridView1.Columns("NFCExt").HeaderText = "Tranmissão NFC Concluída"

            DataGridView1.Columns("UsuarioNFEProc").HeaderText = "Usuario NFE Extração"

            DataGridView1.Columns("UsuarioSATProc").HeaderText = "Usuario SAT Extração"
            DataGridView1.Columns("UsuarioNFCProc").HeaderText = "Usuario NFC Extração"

            DataGridView1.Columns("UsuarioNFEExt").HeaderText = "Usuario NFE Transmissão"
            DataGridView1.Columns("UsuarioSATExt").HeaderText = "Usuario SAT Transmissão"
            DataGridView1.Columns("UsuarioNFCExt").HeaderText = "Usuario NFC Transmissão"

            DataGridView1.Columns("NFEUltimaDataHoraGravacao").HeaderText = "NFE Ultimo XML Recebido"
            DataGridView1.Columns("SATUltimaDataHoraGravacao").HeaderText = "SAT Ultimo XML Recebido"
            DataGridView1.Columns("NFCUltimaDataHoraGravacao").HeaderText = "NFC Ultimo XML Recebido"

            DataGridView1.Columns("NFEAndamento").HeaderText = "Transmissão NFE Andamento"
            DataGridView1.Columns("SATAndamento").HeaderText = "Transmissão SAT Andamento"
            DataGridView1.Columns("NFCAndamento").HeaderText = "Transmissão NFC Andamento"

            ' With NullValue set to "", DBNull cells such as unfilled dates and quantities display
            ' as blank.
            DataGridView1.DefaultCellStyle.NullValue = ""

            ' Both branches set DisplayedCells, so every column, including the last, sizes to its
            ' visible cells.
            For i2 = 0 To DataGridView1.ColumnCount - 1
                If i2 = DataGridView1.ColumnCount - 1 Then
                    DataGridView1.Columns(i2).AutoSizeMode = Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
                Else
                    DataGridView1.Columns(i2).AutoSizeMode = Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
                End If
            Next i2

            'Deixar NFE
            If cmbModelo.Text = "NFE" Then
                DataGridView1.Columns("SATProc").Visible = False
                DataGridView1.Columns("ordemSATExt").Visible = False
                DataGridView1.Columns("SATAndamento").Visible = False
                DataGridView1.Columns("SATExt").Visible = False
                DataGridView1.Columns("SATQtde").Visible = False
                DataGridView1.Columns("UsuarioSATProc").Visible = False
                DataGridView1.Columns("UsuarioSATExt").Visible = False

                DataGridView1.Columns("NFCProc").Visible = False
                DataGridView1.Columns("ordemNFCExt").Visible = False
                DataGridView1.Columns("NFCAndamento").Visible = False
                DataGridView1.Columns("NFCExt").Visible = False
                DataGridView1.Columns("NFCQtde").Visible = False
                DataGridView1.Columns("UsuarioNFCProc").Visible = False
                DataGridView1.Columns("UsuarioNFCExt").Visible = False

            ElseIf cmbModelo.Text = "SAT" Then
                DataGridView1.Columns("PVAProc").Visible = False
                DataGridView1.Columns("NFEProc").Visible = False
                DataGridView1.Columns("ordemNFEExt").Visible = False
                DataGridView1.Columns("NFEAndamento").Visible = False
                DataGridView1.Columns("NFEExt").Visible = False
                DataGridView1.Columns("NFEQtde").Visible = False
                DataGridView1.Columns("UsuarioNFEProc").Visible = False
                DataGridView1.Columns("UsuarioNFEExt").Visible = False

                DataGridView1.Columns("NFCProc").Visible = False
                DataGridView1.Columns("ordemNFCExt").Visible = False
                DataGridView1.Columns("NFCAndamento").Visible = False
                DataGridView1.Columns("NFCExt").Visible = False
                DataGridView1.Columns("NFCQtde").Visible = False
                DataGridView1.Columns("UsuarioNFCProc").Visible = False
                DataGridView1.Columns("UsuarioNFCExt").Visible = False

            ElseIf cmbModelo.Text = "NFC" Then
                DataGridView1.Columns("PVAProc").Visible = False
                DataGridView1.Columns("NFEProc").Visible = False
                DataGridView1.Columns("ordemNFEExt").Visible = False
                DataGridView1.Columns("NFEAndamento").Visible = False
                DataGridView1.Columns("NFEExt").Visible = False
                DataGridView1.Columns("NFEQtde").Visible = False
                DataGridView1.Columns("UsuarioNFEProc").Visible = False
                DataGridView1.Columns("UsuarioNFEExt").Visible = False

                DataGridView1.Columns("SATProc").Visible = False
                DataGridView1.Columns("ordemSATExt").Visible = False
                DataGridView1.Columns("SATAndamento").Visible = False
                DataGridView1.Columns("SATExt").Visible = False
                DataGridView1.Columns("SATQtde").Visible = False
                DataGridView1.Columns("UsuarioSATProc").Visible = False
                DataGridView1.Columns("UsuarioSATExt").Visible = False

            End If

            DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            ' Blocking the new-row line means Rows.Count at the end counts only data rows.
            DataGridView1.AllowUserToAddRows = False
            DataGridView1.AllowUserToDeleteRows = False
            DataGridView1.AllowUserToResizeColumns = False
            DataGridView1.AllowUserToResizeRows = False

            Dim estiloLinha As New DataGridViewCellStyle
            ' Alternate rows get a light blue background to make wide rows easier to follow.
            estiloLinha.BackColor = Color.FromArgb(216, 228, 248)
            DataGridView1.AlternatingRowsDefaultCellStyle = estiloLinha
            DataGridView1.MultiSelect = True
            DataGridView1.ReadOnly = True
            DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            DataGridView1.RowHeadersVisible = False
            ' The upload-date columns start hidden and are shown again below only when
            ' chkkUltimoUpload is checked and the combo includes their model.
            DataGridView1.Columns("NFEUltimaDataHoraGravacao").Visible = False
            DataGridView1.Columns("SATUltimaDataHoraGravacao").Visible = False
            DataGridView1.Columns("NFCUltimaDataHoraGravacao").Visible = False

            'Ocultar PVAConteudoRel,AnoInicioEnvioXML,AnoInicioEnvioNFCSAT
            DataGridView1.Columns("PVAConteudoRel").Visible = False
            DataGridView1.Columns("AnoInicioEnvioXML").Visible = False
            DataGridView1.Columns("AnoInicioEnvioNFCSAT").Visible = False


            ' Each upload-date column is shown only for a model whose lookup actually ran in the
            ' loop above. The columns of models left out of the loop stay hidden and empty.
            If chkkUltimoUpload.Checked Then
                If cmbModelo.Text = "<todos>" Or cmbModelo.Text = "NFE" Then
                    DataGridView1.Columns("NFEUltimaDataHoraGravacao").Visible = True
                End If

                If cmbModelo.Text = "<todos>" Or cmbModelo.Text = "SAT" Then
                    DataGridView1.Columns("SATUltimaDataHoraGravacao").Visible = True
                End If

                If cmbModelo.Text = "<todos>" Or cmbModelo.Text = "NFC" Then
                    DataGridView1.Columns("NFCUltimaDataHoraGravacao").Visible = True
                End If
            End If

        Catch ex As OleDbException

            ' Database errors get their own prefix so the user can tell them apart from other
            ' exceptions. Exit Sub still runs Finally but skips the row-count update, so the label
            ' keeps the text LimpaTela set.
            MsgBox("Aviso do Banco de Dados: " & ex.Message,
                   MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub

        Finally
            ' Each connection is closed only if it is open. cn is opened only in the last-upload
            ' path, so it may still be closed here.
            If AuxConn.State = ConnectionState.Open Then AuxConn.Close()
            If cn.State = ConnectionState.Open Then cn.Close()
            Me.Cursor = Cursors.Default
        End Try

        ' Reports the rows shown in the grid, which after the filters and the blocked new-row line
        ' equals the rows returned by the query.
        lblQtde.Text = "Qtde Registros na GRID: " & DataGridView1.Rows.Count
        Me.Cursor = Cursors.Default
    End Sub
#End Region

End Class
