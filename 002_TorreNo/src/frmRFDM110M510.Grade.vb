' Lists, shows, deletes and checks credit adjustment records, with M110 tied to PIS rates and M510
' to COFINS rates. Every database action goes through a new M110M510 object built from the form's
' Ano, Mes, CaixaEntradaMatriz and CaixaEntrada, with its key fields copied from combo prefixes or
' grid cells. Entering a grid row sets Acao to "A", and ConsistenciasM110 runs its duplicate check
' only when Acao is "I". Deleting a record validates it, asks for confirmation, deletes, sets
' HouveRegSalvo on success and then always reloads the grid.
Imports TORROREXFuncoes
Imports System.Data.OleDb

Partial Public Class frmRFDM110M510
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the M110 record whose key is currently shown in the edit controls. It is refused
    ''' before any validation when OperacaoProibida is set.
    ''' </summary>
    Private Sub btnExcluirM110_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluirM110.Click
        Dim ajuste As M110M510
        If OperacaoProibida Then
            MsgBox("Não é Possivel Salvar Valores Pois Esta Não é uma Competência Aberta", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' Deletion runs the same validation as saving, except the available-credit check: that
        ' credit already has this stored adjustment subtracted, and removing it only gives it back.
        If Not ConsistenciasM110(True) Then Exit Sub

        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        ' The key is rebuilt from the controls, not from the grid row: the first 3 characters of
        ' the credit item, the first character of the origin item, the first 2 characters of the
        ' trimmed adjustment code, the trimmed process number and the rate text. These are the
        ' five fields the duplicate check compares.
        ajuste = New M110M510(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)
        ajuste.COD_CRED = Mid(cmbCodCredM110.Text, 1, 3)
        ajuste.IND_CRED_ORI = Mid(cmbIndCredOriM110.Text, 1, 1)

        ajuste.COD_AJ = cmbCOD_AJM110.Text.Trim.Substring(0, 2)
        ajuste.NUM_DOC = txtNUM_DOCM110.Text.Trim
        ajuste.ALIQ_PIS = txtAliquotaM110.Text

        ' Only the Boolean result is used; a False result reports that nothing was deleted.
        If Not ajuste.ExcluirRegistroM110(False, "") Then
            MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        Else
            ' HouveRegSalvo is set only when the delete succeeded.
            HouveRegSalvo = True
        End If
        ' The refresh runs whether or not the delete succeeded, so the grid is reloaded from
        ' stored data in both cases.
        btnRefreshAjusteM110_Click(sender, e)
    End Sub


    ''' <summary>
    ''' Mirrors the M110 delete, using the M510 controls and ALIQ_COFINS in place of ALIQ_PIS.
    ''' </summary>
    Private Sub btnExcluirM510_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluirM510.Click
        Dim ajuste As M110M510
        If OperacaoProibida Then
            MsgBox("Não é Possivel Salvar Valores Pois Esta Não é uma Competência Aberta", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' As for M110, deletion skips only the available-credit check.
        If Not ConsistenciasM510(True) Then Exit Sub

        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        ajuste = New M110M510(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)
        ajuste.COD_CRED = Mid(cmbCodCredM510.Text, 1, 3)
        ajuste.IND_CRED_ORI = Mid(cmbIndCredOriM510.Text, 1, 1)

        ' The adjustment code is the first two characters of the trimmed combo text, as in the
        ' M110 key.
        ajuste.COD_AJ = cmbCOD_AJM510.Text.Trim.Substring(0, 2)
        ajuste.NUM_DOC = txtNUM_DOCM510.Text.Trim
        ajuste.ALIQ_COFINS = txtAliquotaM510.Text

        If Not ajuste.ExcluirRegistroM510(False, "") Then
            MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        Else
            HouveRegSalvo = True
        End If
        ' The grid reloads after both success and failure.
        btnRefreshAjusteM510_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Reloads the M110 grid for the form's period and entry, then formats it.
    ''' </summary>
    Private Sub btnRefreshAjusteM110_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshAjusteM110.Click

        LimpaTelaValores("110")

        With New M110M510(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)
            .PopulaGridM110(dtgM110)
        End With
        FormataDataGridView(dtgM110)
    End Sub

    ''' <summary>
    ''' Reloads the M510 grid for the form's period and entry.
    ''' </summary>
    Private Sub btnRefreshAjusteM510_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshAjusteM510.Click

        LimpaTelaValores("510")

        Dim refreshM510 As New M110M510(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)
        refreshM510.PopulaGridM510(dtgM510)
        ' Formatting addresses columns by name, so it is applied only when the grid received
        ' columns.
        If dtgM510.Columns.Count > 0 Then FormataDataGridView(dtgM510)

    End Sub


    ''' <summary>
    ''' Loads the full stored record for the entered M110 row into the edit controls.
    ''' </summary>
    Private Sub dtg_RowEnterM110(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgM110.RowEnter
        Dim IdxCreM110 As Integer
        Dim IdxOriM110 As Integer
        Dim IdxIndM110 As Integer
        Dim IdxCodM110 As Integer
        ' A negative row index means no data row was entered, so nothing happens.
        If e.RowIndex < 0 Then Exit Sub


        gp.Enabled = True
        ' "A" marks an existing record, so a later ConsistenciasM110 call skips the insert-only
        ' duplicate check.
        Acao = "A"
        LimpaTelaValores("110")

        ' Only key and description values come from the grid cells; the remaining fields are read
        ' from the record after SelectRegistroM110.
        Dim Registro As New M110M510(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)
        Registro.COD_CRED = dtgM110.Rows(e.RowIndex).Cells("COD_CRED").Value.ToString
        Registro.IND_CRED_ORI = dtgM110.Rows(e.RowIndex).Cells("IND_CRED_ORI").Value.ToString
        Registro.COD_AJ = dtgM110.Rows(e.RowIndex).Cells("COD_AJ").Value.ToString
        Registro.NUM_DOC = dtgM110.Rows(e.RowIndex).Cells("NUM_DOC").Value.ToString
        Registro.ALIQ_PIS = dtgM110.Rows(e.RowIndex).Cells("ALIQ_PIS").Value.ToString
        Registro.DESCR_AJ = dtgM110.Rows(e.RowIndex).Cells("DESCR_AJ").Value.ToString

        ' When the record is not found, the handler stops here and the delete button is not
        ' enabled.
        If Not Registro.SelectRegistroM110 Then Exit Sub

        ' Each combo is matched by the prefix of its item text: 3 characters for the credit code.
        ' The first match wins, and with no match the selection is left as it was.
        For IdxCreM110 = 0 To cmbCodCredM110.Items.Count - 1
            If Mid(cmbCodCredM110.Items(IdxCreM110).ToString, 1, 3) = Registro.COD_CRED Then
                cmbCodCredM110.SelectedIndex = IdxCreM110
                Exit For
            End If
        Next

        For IdxOriM110 = 0 To cmbIndCredOriM110.Items.Count - 1
            If Mid(cmbIndCredOriM110.Items(IdxOriM110).ToString, 1, 1) = Registro.IND_CRED_ORI Then
                cmbIndCredOriM110.SelectedIndex = IdxOriM110
                Exit For
            End If
        Next

        ' IND_AJ comes from the loaded record rather than the grid, and it is matched on the first
        ' character of each item.
        For IdxIndM110 = 0 To cmbIND_AJM110.Items.Count - 1
            If Mid(cmbIND_AJM110.Items(IdxIndM110).ToString, 1, 1) = Registro.IND_AJ Then
                cmbIND_AJM110.SelectedIndex = IdxIndM110
                Exit For
            End If
        Next

        ' The adjustment code is matched on the first 2 characters, the same width the delete and
        ' validation code cut from the combo text.
        For IdxCodM110 = 0 To cmbCOD_AJM110.Items.Count - 1
            If Mid(cmbCOD_AJM110.Items(IdxCodM110).ToString, 1, 2) = Registro.COD_AJ Then
                cmbCOD_AJM110.SelectedIndex = IdxCodM110
                Exit For
            End If
        Next

        txtNUM_DOCM110.Text = Registro.NUM_DOC
        txtVL_AJM110.Text = Registro.VL_AJ
        dtpDT_REFM110.Text = Registro.DT_REF
        txtAliquotaM110.Text = Registro.ALIQ_PIS
        txtDESCR_AJ_M110.Text = Registro.DESCR_AJ
        btnExcluirM110.Enabled = True

        ' Called with True only after every control has been filled.
        TrataCamposChaveM110(True)

    End Sub

    ''' <summary>
    ''' Mirrors the M110 row handler with the M510 controls, ALIQ_COFINS and SelectRegistroM510.
    ''' </summary>
    Private Sub dtg_RowEnterM510(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgM510.RowEnter

        Dim IdxCreM510 As Integer
        Dim IdxOriM510 As Integer
        Dim IdxIndM510 As Integer
        Dim IdxCodM510 As Integer
        If e.RowIndex < 0 Then Exit Sub


        gp.Enabled = True
        Acao = "A"
        LimpaTelaValores("510")

        Dim Registro As New M110M510(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)
        Registro.COD_CRED = dtgM510.Rows(e.RowIndex).Cells("COD_CRED").Value.ToString
        Registro.IND_CRED_ORI = dtgM510.Rows(e.RowIndex).Cells("IND_CRED_ORI").Value.ToString
        Registro.COD_AJ = dtgM510.Rows(e.RowIndex).Cells("COD_AJ").Value.ToString
        Registro.NUM_DOC = dtgM510.Rows(e.RowIndex).Cells("NUM_DOC").Value.ToString
        Registro.ALIQ_COFINS = dtgM510.Rows(e.RowIndex).Cells("ALIQ_COFINS").Value.ToString
        Registro.DESCR_AJ = dtgM510.Rows(e.RowIndex).Cells("DESCR_AJ").Value.ToString

        ' When SelectRegistroM510 fails, the handler stops before the combos are set and before
        ' delete is enabled.
        If Not Registro.SelectRegistroM510 Then Exit Sub


        For IdxCreM510 = 0 To cmbCodCredM510.Items.Count - 1
            If Mid(cmbCodCredM510.Items(IdxCreM510).ToString, 1, 3) = Registro.COD_CRED Then
                cmbCodCredM510.SelectedIndex = IdxCreM510
                Exit For
            End If
        Next

        For IdxOriM510 = 0 To cmbIndCredOriM510.Items.Count - 1
            If Mid(cmbIndCredOriM510.Items(IdxOriM510).ToString, 1, 1) = Registro.IND_CRED_ORI Then
                cmbIndCredOriM510.SelectedIndex = IdxOriM510
                Exit For
            End If
        Next

        For IdxIndM510 = 0 To cmbIND_AJM510.Items.Count - 1
            If Mid(cmbIND_AJM510.Items(IdxIndM510).ToString, 1, 1) = Registro.IND_AJ Then
                cmbIND_AJM510.SelectedIndex = IdxIndM510
                Exit For
            End If
        Next

        For IdxCodM510 = 0 To cmbCOD_AJM510.Items.Count - 1
            If Mid(cmbCOD_AJM510.Items(IdxCodM510).ToString, 1, 2) = Registro.COD_AJ Then
                cmbCOD_AJM510.SelectedIndex = IdxCodM510
                Exit For
            End If
        Next

        txtNUM_DOCM510.Text = Registro.NUM_DOC
        txtVL_AJM510.Text = Registro.VL_AJ
        dtpDT_REFM510.Text = Registro.DT_REF
        txtAliquotaM510.Text = Registro.ALIQ_COFINS
        txtDESCR_AJ_M510.Text = Registro.DESCR_AJ
        btnExcluirM510.Enabled = True

        TrataCamposChaveM510(True)

    End Sub

    ''' <summary>
    ''' Sets headers or formats by grid name, then applies the same layout to any grid passed in.
    ''' Grids with other names get only the shared settings.
    ''' </summary>
    Private Sub FormataDataGridView(ByRef dgv As DataGridView)
        With dgv
            If dgv.Name = "dtgM110" Or dgv.Name = "dtgM510" Then

                .Columns("COD_CRED").HeaderText = "Tipo Crédito"
                .Columns("IND_CRED_ORI").HeaderText = "Indicador Crédito"
                .Columns("COD_AJ").HeaderText = "Código Ajuste"
                .Columns("NUM_DOC").HeaderText = "Número Processo"
                .Columns("VL_AJ").HeaderText = "Valor do Ajuste"
                .Columns("DT_REF").HeaderText = "Data Referência"
                If dgv.Name = "dtgM110" Then
                    .Columns("ALIQ_PIS").HeaderText = "Aliq. PIS"
                ElseIf dgv.Name = "dtgM510" Then
                    .Columns("ALIQ_COFINS").HeaderText = "Aliq. COFINS"
                End If


            ElseIf dgv.Name = "dgvM105" Or dgv.Name = "dgvM505" Then
                .Columns("NAT_BC_CRED").HeaderText = "NatBCCred"
                .Columns("DescNatBCCred").HeaderText = "Descrição Nat BC Crédito"
                If dgv.Name = "dgvM105" Then
                    .Columns("CST_PIS").HeaderText = "CST"
                    .Columns("DescCSTPis").HeaderText = "Descricao CST PIS"

                ElseIf dgv.Name = "dgvM505" Then
                    .Columns("CST_COFINS").HeaderText = "CST"
                    .Columns("DescCSTCOFINS").HeaderText = "Descricao CST COFINS"

                End If

            ElseIf dgv.Name = "dgvM115" Or dgv.Name = "dgvM515" Then
                If dgv.Name = "dgvM115" Then
                    ' The format shows two decimals with group separators from the current
                    ' culture. For example, 1234.5 appears as 1.234,50 under a comma-decimal
                    ' culture.
                    .Columns("ALIQ_PIS").DefaultCellStyle.Format = "###,###,##0.00"
                ElseIf dgv.Name = "dgvM515" Then
                    .Columns("ALIQ_COFINS").DefaultCellStyle.Format = "###,###,##0.00"
                End If

                ' These two columns stay in the data source but are hidden from view.
                .Columns("Sequencial").Visible = False
                .Columns("INFO_COMPL").Visible = False
                .Columns("DET_BC_CRED").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("DET_ALIQ").DefaultCellStyle.Format = "###,###,##0.00"


            End If
        End With

        ' Every column, the last one included, is sized to its displayed cells.
        For Colunas As Integer = 0 To dgv.ColumnCount - 1
            If Not Colunas = dgv.ColumnCount - 1 Then
                dgv.Columns(Colunas).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                dgv.Columns(Colunas).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

            End If
        Next

        ' Null cells are shown as blank text.
        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.[False]
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False
        Dim C1 = New DataGridViewCellStyle
        ' Alternate rows get a light blue background.
        C1.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = C1
        dgv.MultiSelect = False
        ' The grid is read-only and selects one full row at a time, so a click enters a single row
        ' and fires the RowEnter handlers.
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.RowHeadersVisible = False

    End Sub

    ''' <summary>
    ''' Returns True only when every check passes. The first failed check shows its message, opens
    ''' its combo where it has one, and returns False.
    ''' </summary>
    Private Function ConsistenciasM110(Optional ByVal Exclusao As Boolean = False) As Boolean
        ConsistenciasM110 = False


        If cmbCodCredM110.SelectedIndex = -1 Then
            MsgBox("Código do Tipo de Crédito é Obrigatório", MsgBoxStyle.Information, "MENSAGEM")
            cmbCodCredM110.DroppedDown = True
        ElseIf cmbIndCredOriM110.SelectedIndex = -1 Then
            MsgBox("Indicador do Crédito é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
            cmbIndCredOriM110.DroppedDown = True
        ElseIf cmbCOD_AJM110.Text.Trim.Length = 0 Then
            MsgBox("Código do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
            cmbCOD_AJM110.DroppedDown = True
        ElseIf cmbIND_AJM110.SelectedIndex = -1 Then
            MsgBox("Indicador do Tipo de Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
            cmbIND_AJM110.DroppedDown = True
        ElseIf Val(txtAliquotaM110.Text.Trim.Replace(",", ".")) = 0 Then
            MsgBox("Alíquota do PIS esta Zerada!", MsgBoxStyle.Information, "MENSAGEM")
        Else

            ' Only insertions check for a duplicate key.
            If Acao = "I" Then
                Dim AjusteM110 As New M110M510(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)
                AjusteM110.COD_CRED = Mid(cmbCodCredM110.Text, 1, 3)
                AjusteM110.IND_CRED_ORI = Mid(cmbIndCredOriM110.Text, 1, 1)

                AjusteM110.COD_AJ = cmbCOD_AJM110.Text.Trim.Substring(0, 2)
                AjusteM110.NUM_DOC = txtNUM_DOCM110.Text.Trim
                AjusteM110.ALIQ_PIS = txtAliquotaM110.Text
                If AjusteM110.SelectRegistroM110 Then
                    ' A found record with a non-empty IND_AJ counts as an existing record with the
                    ' same key.
                    If AjusteM110.IND_AJ.Trim.Length > 0 Then
                        MsgBox("Já existe um Registo cadastrado com o mesmo Código de Crédito, Indicador de Crédito, Código do Ajuste, Número do Processo e Alíquota, verifique!", MsgBoxStyle.Information, "MENSAGEM")
                        Exit Function
                    End If
                End If
            End If

            Dim dr As OleDbDataReader = Nothing
            ' The available-credit check runs only when the first origin-indicator item is
            ' selected, and not for a deletion. Other cases skip the database query entirely.
            If cmbIndCredOriM110.SelectedIndex = "0" And Not Exclusao Then
                Dim objConn As OleDbConnection = Nothing
                Try
                    objConn = New OleDbConnection
                    Dim objCmd As New OleDbCommand
                    Dim CommandText As String = ""
                    objConn.ConnectionString = Diversos.ConnectionStringDB
                    objCmd.Connection = objConn
                    Dim vlcreddisp As Decimal = 0S
                    If objConn.State = ConnectionState.Closed Then objConn.Open()

                    ' The available credit is the sum of VL_PIS in buffer_cre for this entry and
                    ' period, minus all M110 VL_AJ with IND_AJ '0' for the same entry and period.
                    ' isnull turns "no such adjustments" into 0. For example, 1000 in VL_PIS minus
                    ' 300 already adjusted gives 700. readpast skips rows locked by other
                    ' transactions.
                    CommandText = "	SELECT VL_CRED_DISP                   = (sum(VL_PIS) - (select isnull(sum(VL_AJ),0) from M110 c (readpast) where c.CaixaEntrada = ? and c.IND_AJ = '0' and c.Ano = ? AND c.Mes = ?))"
                    CommandText += " FROM	buffer_cre b" _
                                        & " WHERE  b.CaixaEntrada          = ?" _
                                        & " AND    b.Ano                   = ?" _
                                        & " AND    b.Mes                   = ?"
                    objCmd.CommandText = CommandText
                    ' OLE DB binds "?" placeholders by position. The first three values fill the
                    ' subquery and the last three fill the outer WHERE, so this order must match
                    ' the SQL text.
                    objCmd.Parameters.AddWithValue("?", If(CaixaEntrada, String.Empty))
                    objCmd.Parameters.AddWithValue("?", If(Ano, String.Empty))
                    objCmd.Parameters.AddWithValue("?", If(Mes, String.Empty))
                    objCmd.Parameters.AddWithValue("?", If(CaixaEntrada, String.Empty))
                    objCmd.Parameters.AddWithValue("?", If(Ano, String.Empty))
                    objCmd.Parameters.AddWithValue("?", If(Mes, String.Empty))
                    dr = objCmd.ExecuteReader
                    ' The aggregate yields one row. If no row is read, vlcreddisp stays 0.
                    Do While dr.Read
                        vlcreddisp = CDec(Funcoes.MyVal(dr("VL_CRED_DISP").ToString))
                    Loop
                    dr.Close()

                    ' The check uses strict greater-than. With 700 available, 700 is allowed and
                    ' 700.01 is refused. Exit Function returns False, and Finally still closes the
                    ' connection.
                    If Funcoes.MyVal(txtVL_AJM110.Text) > vlcreddisp Then
                        MsgBox("O ajuste de Crédito não será permito, pois não existem escriturações nos Blocos A,C,D e F conforme Registro M100 do Guia Prático.", MsgBoxStyle.Information, "MENSAGEM")
                        Exit Function
                    End If

                    If objConn.State = ConnectionState.Open Then objConn.Close()

                Catch ex As OleDbException
                    MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                    Exit Function
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                    Exit Function
                Finally
                    ' Finally closes the reader and connection on every path, including the early
                    ' exits above.
                    If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
                    If objConn IsNot Nothing AndAlso objConn.State = ConnectionState.Open Then objConn.Close()
                End Try
            End If
            ' This line is reached only when every check passed or was skipped.
            ConsistenciasM110 = True
        End If
    End Function

End Class
