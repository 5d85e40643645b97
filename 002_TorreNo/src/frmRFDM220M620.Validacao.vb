' Validates and saves the adjustment entries of the M220/M620 and M215/M615 tabs of this form, and
' lays out their grids. Each save or mark handler first refuses to act when OperacaoProibida is
' set, then runs a Consistencias check and asks for confirmation. It then builds an M215M615 or
' M220M620 object keyed by Ano, Mes and CaixaEntradaMatriz, plus CaixaEntrada only when TSPED is
' "S". The handlers copy the control values into that object and call its include, alter or mark
' method. A refresh handler then clears the tab's inputs and reloads its grid.
Option Explicit On

Imports System.Data.OleDb

Imports TORROREXFuncoes.Funcoes
Imports TORROREXFuncoes.Diversos


Partial Public Class frmRFDM220M620
    Inherits System.Windows.Forms.Form

#Region "Funcoes Privadas"

    ''' <summary>
    ''' Headers are set by column name, so the grid's bound source must contain these columns:
    ''' dtgM215 and dtgM615 use the _BC names plus COD_CTA, and every other grid uses COD_AJ and
    ''' VL_AJ.
    ''' </summary>
    Private Sub FormataDataGridView(ByRef dgv As DataGridView)
        Dim i As Integer
        Dim dgvStyle As DataGridViewCellStyle

        If dgv.Name = "dtgM215" Or dgv.Name = "dtgM615" Then
            With dgv
                .Columns("COD_CONT").HeaderText = "Código Contribuição"
                .Columns("COD_AJ_BC").HeaderText = "Código Ajuste"
                .Columns("NUM_DOC").HeaderText = "Número Processo"
                .Columns("VL_AJ_BC").HeaderText = "Valor do Ajuste"
                .Columns("DT_REF").HeaderText = "Data Referência"
                .Columns("COD_CTA").HeaderText = "Conta Contábil"
            End With
        Else
            With dgv
                .Columns("COD_CONT").HeaderText = "Código Contribuição"
                .Columns("COD_AJ").HeaderText = "Código Ajuste"
                .Columns("NUM_DOC").HeaderText = "Número Processo"
                .Columns("VL_AJ").HeaderText = "Valor do Ajuste"
                .Columns("DT_REF").HeaderText = "Data Referência"
            End With
        End If

        ' Only the last column gets Fill, so it takes the leftover width while the others size to
        ' their visible cells; with six columns, indexes 0 to 4 get DisplayedCells and index 5
        ' gets Fill.
        For i = 0 To dgv.ColumnCount - 1
            If i = dgv.ColumnCount - 1 Then
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        ' Null cells show as empty text instead of the grid's default null display.
        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False

        ' Rows can't be added, deleted or edited in the grid, and only one whole row can be
        ' selected, which the mark handler depends on when it checks for exactly one selected row.
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False

        dgvStyle = New DataGridViewCellStyle
        dgvStyle.BackColor = Color.FromArgb(216, 228, 248)

        dgv.AlternatingRowsDefaultCellStyle = dgvStyle
        dgv.MultiSelect = False
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.RowHeadersVisible = False

    End Sub

    ''' <summary>
    ''' Returns True only when every check passes; each failure shows a message and leaves through
    ''' Exit Function with the False set first. The order is contribution code, description,
    ''' adjustment code, and then, for one indicator value only, the balance check against the
    ''' database.
    ''' </summary>
    Private Function ConsistenciasM220() As Boolean

        Dim dtrReader As OleDbDataReader
        Dim dtcConn As OleDbConnection
        Dim dtcComm As OleDbCommand
        Dim sSql As String
        Dim DispDebito As Decimal

        ConsistenciasM220 = False

        ' SelectedIndex -1 means nothing was chosen; the list is dropped open to show the user the
        ' choices.
        If cmbCodContribuicaoM220.SelectedIndex = -1 Then
            MsgBox("Código do Tipo de Crédito é Obrigatório", MsgBoxStyle.Information, "MENSAGEM")
            cmbCodContribuicaoM220.DroppedDown = True
            Exit Function
        End If

        If txtDESCR_AJM220.Text.Trim.Length = 0 Then
            MsgBox("Entre com a Descrição Resumida", MsgBoxStyle.Information, "MENSAGEM")
            Exit Function
        End If

        ' The Text is tested instead of SelectedIndex, so a value typed into the combo also
        ' passes.
        If cmbCOD_AJM220.Text.Trim.Length = 0 Then
            MsgBox("Código do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
            cmbCOD_AJM220.DroppedDown = True
            Exit Function
        End If

        ' Only the second indicator item leads to the balance check; any other selection skips
        ' straight to True.
        If cmbIND_AJM220.SelectedIndex = "1" Then
            Try
                dtcConn = New System.Data.OleDb.OleDbConnection
                dtcComm = New System.Data.OleDb.OleDbCommand
                sSql = ""

                ' A new connection is made for each call; the Finally block closes it on every
                ' path, including the Exit Function taken inside the Try when the value is too
                ' large.
                dtcConn.ConnectionString = ConnectionStringDB
                dtcComm.Connection = dtcConn

                DispDebito = 0

                If dtcConn.State = ConnectionState.Closed Then
                    dtcConn.Open()
                End If

                ' Sums VL_CONT_APUR from M210 for the current company and period. OleDb binds "?"
                ' placeholders by position, so the AddWithValue calls must keep the same order as
                ' the placeholders: matrix, optional CaixaEntrada, Ano, Mes.
                sSql = vbTab & "SELECT  VL_CONT_APUR                   = sum(VL_CONT_APUR)"
                sSql += vbCrLf & " FROM	M210 b"
                sSql += " WHERE  b.CaixaEntradaMatriz          = ?"
                dtcComm.Parameters.AddWithValue("@CaixaEntradaMatriz", CaixaEntradaMatriz)
                ' With TSPED "S" the sum is narrowed to one CaixaEntrada; otherwise every row
                ' under the matrix for the period counts.
                If TSPED = "S" Then
                    sSql += " AND    b.CaixaEntrada          = ?"
                    dtcComm.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
                End If
                sSql += " AND    b.Ano                   = ?"
                dtcComm.Parameters.AddWithValue("@Ano", Ano)
                sSql += " AND    b.Mes                   = ?"
                dtcComm.Parameters.AddWithValue("@Mes", Mes)

                dtcComm.CommandText = sSql

                dtrReader = dtcComm.ExecuteReader

                ' An aggregate without GROUP BY returns a single row, so this loop reads at most
                ' once; DispDebito keeps its starting 0 if no row comes back.
                While dtrReader.Read

                    DispDebito = CType(MyVal(dtrReader("VL_CONT_APUR").ToString), Decimal)

                End While

                dtrReader.Close()

                ' The typed value may equal the available amount but not exceed it: with a sum of
                ' 1000.00, typing 1000.00 passes and 1000.01 shows the message and returns False.
                If MyVal(txtVL_AJM220.Text) > DispDebito Then

                    MsgBox("Valor do Ajuste Informado Maior que o valor Disponível de Debito!", MsgBoxStyle.Information, "MENSAGEM")

                    Exit Function

                End If

                If dtcConn.State = ConnectionState.Open Then
                    dtcConn.Close()
                End If

            Catch odbcEX As OleDb.OleDbException
                ' Database or other errors are shown to the user and end the function with False,
                ' so the calling save stops.
                MsgBox("Erro No Banco de Dados: " & odbcEX.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

                Exit Function
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

                Exit Function
            Finally
                ' The IsNot Nothing test covers an exception thrown before the connection object
                ' was created.
                If dtcConn IsNot Nothing AndAlso dtcConn.State = ConnectionState.Open Then
                    dtcConn.Close()
                End If
            End Try

        End If

        ConsistenciasM220 = True

    End Function

    ''' <summary>
    ''' Same checks and flow as ConsistenciasM220, but on the M620 controls, with the available
    ''' amount summed from M610.
    ''' </summary>
    Private Function ConsistenciasM620() As Boolean

        Dim dtrReader As OleDbDataReader
        Dim dtcConn As OleDbConnection
        Dim dtcComm As OleDbCommand
        Dim sSql As String
        Dim DispDebito As Decimal

        ConsistenciasM620 = False

        If cmbCodContribuicaoM620.SelectedIndex = -1 Then
            MsgBox("Código do Tipo de Crédito é Obrigatório", MsgBoxStyle.Information, "MENSAGEM")
            cmbCodContribuicaoM620.DroppedDown = True
            Exit Function
        End If

        If txtDESCR_AJM620.Text.Trim.Length = 0 Then
            MsgBox("Entre com a Descrição Resumida", MsgBoxStyle.Information, "MENSAGEM")
            Exit Function
        End If

        If cmbCOD_AJM620.Text.Trim.Length = 0 Then
            MsgBox("Código do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
            cmbCOD_AJM620.DroppedDown = True
            Exit Function
        End If

        If cmbIND_AJM620.SelectedIndex = "1" Then
            Try
                dtcConn = New System.Data.OleDb.OleDbConnection
                dtcComm = New System.Data.OleDb.OleDbCommand
                sSql = ""

                dtcConn.ConnectionString = ConnectionStringDB
                dtcComm.Connection = dtcConn

                DispDebito = 0

                If dtcConn.State = ConnectionState.Closed Then
                    dtcConn.Open()
                End If

                sSql = vbTab & "SELECT  VL_CONT_APUR                   = sum(VL_CONT_APUR)"
                ' M610 supplies the available amount for the M620 tab, as M210 does for M220.
                sSql += vbCrLf & " FROM	M610 b"
                sSql += " WHERE  b.CaixaEntradaMatriz          = ?"
                dtcComm.Parameters.AddWithValue("@CaixaEntradaMatriz", CaixaEntradaMatriz)
                If TSPED = "S" Then
                    sSql += " AND    b.CaixaEntrada          = ?"
                    dtcComm.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
                End If
                sSql += " AND    b.Ano                   = ?"
                dtcComm.Parameters.AddWithValue("@Ano", Ano)
                sSql += " AND    b.Mes                   = ?"
                dtcComm.Parameters.AddWithValue("@Mes", Mes)

                dtcComm.CommandText = sSql

                dtrReader = dtcComm.ExecuteReader

                While dtrReader.Read

                    DispDebito = CType(MyVal(dtrReader("VL_CONT_APUR").ToString), Decimal)

                End While

                dtrReader.Close()

                If MyVal(txtVL_AJM620.Text) > DispDebito Then

                    MsgBox("Valor do Ajuste Informado Maior que o valor Disponível de Debito!", MsgBoxStyle.Information, "MENSAGEM")

                    Exit Function

                End If

                If dtcConn.State = ConnectionState.Open Then
                    dtcConn.Close()
                End If

            Catch odbcEX As OleDb.OleDbException
                MsgBox("Erro No Banco de Dados: " & odbcEX.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

                Exit Function
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

                Exit Function
            Finally
                If dtcConn IsNot Nothing AndAlso dtcConn.State = ConnectionState.Open Then
                    dtcConn.Close()
                End If
            End Try

        End If

        ConsistenciasM620 = True

    End Function

    ''' <summary>
    ''' Aba selects the tab to reset; any value other than "220", "620" or "215" falls into the 615
    ''' branch. The 220 and 620 branches leave the description alone, while 215 and 615 also clear
    ''' description, account, complement and CST, and each branch disables its tab's delete button.
    ''' </summary>
    Private Sub LimpaTelaValores(ByVal Aba As String)
        If Aba = "220" Then
            cmbIND_AJM220.SelectedIndex = -1
            txtVL_AJM220.Text = ""
            cmbCOD_AJM220.SelectedIndex = -1
            txtNUM_DOCM220.Text = ""
            btnExcluirM220.Enabled = False
        ElseIf Aba = "620" Then
            cmbIND_AJM620.SelectedIndex = -1
            txtVL_AJM620.Text = ""
            cmbCOD_AJM620.SelectedIndex = -1
            txtNUM_DOCM620.Text = ""
            btnExcluirM620.Enabled = False
        ElseIf Aba = "215" Then
            cmbIND_AJM215.SelectedIndex = -1
            txtVL_AJM215.Text = ""
            cmbCOD_AJM215.SelectedIndex = -1
            txtNUM_DOCM215.Text = ""
            txtDESCR_AJM215.Text = ""
            txtCOD_CTAM215.Text = ""
            txtINFO_COMPLM215.Text = ""
            btnExcluirM215.Enabled = False
            cmbCST_PIS.SelectedIndex = -1
        Else
            cmbIND_AJM615.SelectedIndex = -1
            txtVL_AJM615.Text = ""
            cmbCOD_AJM615.SelectedIndex = -1
            txtNUM_DOCM615.Text = ""
            txtDESCR_AJM615.Text = ""
            txtCOD_CTAM615.Text = ""
            txtINFO_COMPLM615.Text = ""
            btnExcluirM615.Enabled = False
            cmbCST_COFINS.SelectedIndex = -1
        End If

    End Sub

    ''' <summary>
    ''' All three key fields are first enabled and then disabled only when Desabilita is True, so
    ''' the result depends on the argument alone and not on their earlier state.
    ''' </summary>
    Private Sub TrataCamposChaveM220(ByVal Desabilita As Boolean)

        cmbCOD_AJM220.Enabled = True
        txtNUM_DOCM220.Enabled = True
        cmbCodContribuicaoM220.Enabled = True

        If Desabilita Then
            cmbCOD_AJM220.Enabled = False
            txtNUM_DOCM220.Enabled = False
            cmbCodContribuicaoM220.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as TrataCamposChaveM220 for the M620 key fields; the two control lists should
    ''' stay in step.
    ''' </summary>
    Private Sub TrataCamposChaveM620(ByVal Desabilita As Boolean)

        cmbCOD_AJM620.Enabled = True
        txtNUM_DOCM620.Enabled = True
        cmbCodContribuicaoM620.Enabled = True

        If Desabilita Then
            cmbCOD_AJM620.Enabled = False
            txtNUM_DOCM620.Enabled = False
            cmbCodContribuicaoM620.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Called with True after a save, so contribution, adjustment code and process number can't be
    ''' changed for the saved record.
    ''' </summary>
    Private Sub TrataCamposChaveM215(ByVal Desabilita As Boolean)

        cmbCOD_AJM215.Enabled = True
        txtNUM_DOCM215.Enabled = True
        cmbCodContribuicaoM215.Enabled = True

        If Desabilita Then
            cmbCOD_AJM215.Enabled = False
            txtNUM_DOCM215.Enabled = False
            cmbCodContribuicaoM215.Enabled = False
        End If

    End Sub

    Private Sub TrataCamposChaveM615(ByVal Desabilita As Boolean)

        cmbCOD_AJM615.Enabled = True
        txtNUM_DOCM615.Enabled = True
        cmbCodContribuicaoM615.Enabled = True

        If Desabilita Then
            cmbCOD_AJM615.Enabled = False
            txtNUM_DOCM615.Enabled = False
            cmbCodContribuicaoM615.Enabled = False
        End If

    End Sub

#End Region

#Region "Eventos"

    ''' <summary>
    ''' Shared by the exit buttons of both tabs; Dispose after Close releases the form, so this
    ''' instance can't be shown again.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSairPIS.Click, btnSairCOFINS.Click
        Close()
        Dispose()
    End Sub

    ''' <summary>
    ''' Toggles the NaoUtilizado mark of the selected row: a row not marked "X" sends "X", and a
    ''' marked row sends an empty string, which clears it.
    ''' </summary>
    Private Sub btnNaoUtilizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNaoUtilizarM220.Click, btnNaoUtilizarM620.Click

        Dim M220_620 As M220M620
        Dim NaoUtilizar As String

        If OperacaoProibida Then
            MsgBox("Não é Possivel Salvar Valores Pois Esta Não é uma Competência Aberta", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' Only an answer of No stops here; the Yes/No buttons leave Yes as the only way through.
        If MsgBox("Essa opção irá Inutilizar os Ajustes Automáticos dos Registros M220 e M620." & vbCrLf & "Dseja Continuar?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, Nothing) = MsgBoxResult.No Then Exit Sub

        NaoUtilizar = ""

        ' The two buttons are told apart by control name through a late-bound call, so a button
        ' renamed to anything else would be handled by the M620 branch.
        If sender.name = "btnNaoUtilizarM220" Then

            If dtgM220.SelectedRows.Count <> 1 Then
                Exit Sub
            End If

            ' A cell holding "X" leaves NaoUtilizar as "", undoing the mark; any other value sets
            ' it to "X".
            If dtgM220.SelectedRows(0).Cells("NaoUtilizado").Value <> "X" Then
                NaoUtilizar = "X"
            End If
        Else
            If dtgM620.SelectedRows.Count <> 1 Then
                Exit Sub
            End If

            If dtgM620.SelectedRows(0).Cells("NaoUtilizado").Value <> "X" Then
                NaoUtilizar = "X"
            End If

        End If

        ' An empty CaixaEntrada is passed when TSPED is not "S", the same rule the save and
        ' refresh handlers follow.
        If TSPED = "S" Then
            M220_620 = New M220M620(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)
        Else
            M220_620 = New M220M620(Ano, Mes, CaixaEntradaMatriz, "")
        End If

        ' The key comes from the fields of the grid whose button was pressed.
        If sender.name = "btnNaoUtilizarM220" Then
            ' Mid$ keeps the first two characters of the combo text, so an item text that starts
            ' with a two-character code yields just that code.
            M220_620.COD_CONT = Mid$(cmbCodContribuicaoM220.Text, 1, 2)
            M220_620.COD_AJ = cmbCOD_AJM220.Text.Trim.Substring(0, 2)
            M220_620.NUM_DOC = txtNUM_DOCM220.Text.Trim

            M220_620.DESCR_AJ = txtDESCR_AJM220.Text
        Else
            M220_620.COD_CONT = Mid$(cmbCodContribuicaoM620.Text, 1, 2)
            M220_620.COD_AJ = cmbCOD_AJM620.Text.Trim.Substring(0, 2)
            M220_620.NUM_DOC = txtNUM_DOCM620.Text.Trim

            M220_620.DESCR_AJ = txtDESCR_AJM620.Text
        End If

        ' Both grids are reloaded afterwards because the confirmation message says the mark
        ' affects M220 and M620 together; the refresh calls reuse this handler's sender and e.
        M220_620.NaoUtilizarM220M620(NaoUtilizar)

        btnRefreshAjusteM220_Click(sender, e)
        btnRefreshAjusteM620_Click(sender, e)

        ' Clearing selection afterwards means a new row must be chosen before the next mark.
        dtgM220.ClearSelection()
        dtgM620.ClearSelection()

    End Sub

    ''' <summary>
    ''' The wait cursor is set and DoEvents run so the cursor change is painted before the export
    ''' holds the UI thread.
    ''' </summary>
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcelM220.Click

        If dtgM220.Rows.Count = 0 Then
            MsgBox("Não há Registros na Grid para serem Exportados!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja exportar as informações da Grid para Excel?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Application.DoEvents()

        ExportToExcel(dtgM220, "", False, False)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnExcelM620_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcelM620.Click

        If dtgM620.Rows.Count = 0 Then
            MsgBox("Não há Registros na Grid para serem Exportados!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja exportar as informações da Grid para Excel?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Application.DoEvents()

        ExportToExcel(dtgM620, "", False, False)

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Order of steps: period check, field checks, confirmation, building the keyed object, copying
    ''' fields, then include or alter by Acao. A value of Acao other than "I" or "A" saves nothing,
    ''' yet the grid is still refreshed and the key fields locked.
    ''' </summary>
    Private Sub btnSalvarM215_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvarM215.Click

        Dim M215_615 As M215M615

        If OperacaoProibida Then
            MsgBox("Não é Possivel Salvar Valores Pois Esta Não é uma Competência Aberta", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If ConsistenciasM215() = False Then Exit Sub

        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        If TSPED = "S" Then
            M215_615 = New M215M615(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)
        Else
            M215_615 = New M215M615(Ano, Mes, CaixaEntradaMatriz, "")
        End If

        ' Codes are cut from the combo texts (two characters for contribution, adjustment and CST,
        ' one for the indicator); the value is sent as trimmed text and the date as the picker's
        ' shown text.
        M215_615.COD_CONT = Mid$(cmbCodContribuicaoM215.Text, 1, 2)
        M215_615.COD_AJ_BC = cmbCOD_AJM215.Text.Trim.Substring(0, 2)
        M215_615.NUM_DOC = txtNUM_DOCM215.Text.Trim
        M215_615.IND_AJ_BC = Mid$(cmbIND_AJM215.Text, 1, 1)
        M215_615.VL_AJ_BC = txtVL_AJM215.Text.Trim
        M215_615.DT_REF = dtpDT_REFM215.Text
        M215_615.DESCR_AJ_BC = txtDESCR_AJM215.Text
        M215_615.INFO_COMPL = txtINFO_COMPLM215.Text
        M215_615.COD_CTA = txtCOD_CTAM215.Text
        M215_615.DESCR_AJ_BC = txtDESCR_AJM215.Text
        M215_615.CST = Mid$(cmbCST_PIS.Text, 1, 2)

        If Acao = "I" Then
            If M215_615.IncluirRegistroM215() = False Then
                MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            Else
                ' HouveRegSalvo is set only on success; a failed save shows its message and still
                ' goes on to the refresh below.
                HouveRegSalvo = True
            End If
        ElseIf Acao = "A" Then
            If M215_615.AlterarRegistroM215() = False Then
                MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            Else
                HouveRegSalvo = True
            End If
        End If

        ' The refresh empties this tab's input controls through LimpaTelaValores("215") and
        ' reloads the grid, so the values just saved no longer show in the fields.
        btnRefreshAjusteM215_Click(sender, e)

        ' The gp group is disabled after each save attempt, whatever its result.
        gp.Enabled = False

        TrataCamposChaveM215(True)

    End Sub

    ''' <summary>
    ''' Same steps as btnSalvarM215_Click on the M615 controls, using the COFINS CST, the M615
    ''' include and alter methods, GroupBox1 and TrataCamposChaveM615.
    ''' </summary>
    Private Sub btnSalvarM615_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvarM615.Click
        Dim M215_615 As M215M615

        If OperacaoProibida Then
            MsgBox("Não é Possivel Salvar Valores Pois Esta Não é uma Competência Aberta", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If ConsistenciasM615() = False Then Exit Sub

        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        If TSPED = "S" Then
            M215_615 = New M215M615(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)
        Else
            M215_615 = New M215M615(Ano, Mes, CaixaEntradaMatriz, "")
        End If

        M215_615.COD_CONT = Mid$(cmbCodContribuicaoM615.Text, 1, 2)
        M215_615.COD_AJ_BC = cmbCOD_AJM615.Text.Trim.Substring(0, 2)
        M215_615.NUM_DOC = txtNUM_DOCM615.Text.Trim
        M215_615.IND_AJ_BC = Mid$(cmbIND_AJM615.Text, 1, 1)
        M215_615.VL_AJ_BC = txtVL_AJM615.Text.Trim
        M215_615.DT_REF = dtpDT_REFM615.Text
        M215_615.DESCR_AJ_BC = txtDESCR_AJM615.Text
        M215_615.COD_CTA = txtCOD_CTAM615.Text
        M215_615.INFO_COMPL = txtINFO_COMPLM615.Text
        M215_615.CST = Mid$(cmbCST_COFINS.Text, 1, 2)

        If Acao = "I" Then
            If M215_615.IncluirRegistroM615() = False Then
                MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            Else
                HouveRegSalvo = True
            End If
        ElseIf Acao = "A" Then
            If M215_615.AlterarRegistroM615() = False Then
                MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            Else
                HouveRegSalvo = True
            End If
        End If

        ' Refreshes the M615 grid and clears its fields before GroupBox1 and the key fields are
        ' locked.
        btnRefreshAjusteM615_Click(sender, e)

        GroupBox1.Enabled = False

        TrataCamposChaveM615(True)
    End Sub

    ''' <summary>
    ''' Clears the tab, builds the keyed object for the current period and fills the grid; layout
    ''' runs only when rows exist, so an empty grid keeps its default headers.
    ''' </summary>
    Private Sub btnRefreshAjusteM215_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshAjusteM215.Click

        Dim M215_615 As M215M615

        LimpaTelaValores("215")

        If TSPED = "S" Then
            M215_615 = New M215M615(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)
        Else
            M215_615 = New M215M615(Ano, Mes, CaixaEntradaMatriz, "")
        End If

        M215_615.PopulaGridM215(dtgM215)

        If dtgM215.Rows.Count > 0 Then
            FormataDataGridView(dtgM215)
        End If

    End Sub

    Private Sub btnRefreshAjusteM615_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshAjusteM615.Click

        Dim M215_615 As M215M615

        LimpaTelaValores("615")

        If TSPED = "S" Then
            M215_615 = New M215M615(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)
        Else
            M215_615 = New M215M615(Ano, Mes, CaixaEntradaMatriz, "")
        End If

        M215_615.PopulaGridM615(dtgM615)

        ' As with M215, an empty result skips FormataDataGridView, which sets headers by column
        ' name on the columns loaded here.
        If dtgM615.Rows.Count > 0 Then
            FormataDataGridView(dtgM615)
        End If
    End Sub
#End Region

End Class
