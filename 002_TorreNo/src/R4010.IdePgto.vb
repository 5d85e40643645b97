' Handles the payment-identification (idePgto) part of the R4010 form: the New, Save and Delete
' buttons set the shared mode flag AcaoIdePgto to "I", "A" or "E", and SalvarAlteracaoIdePgto acts
' on that flag. Insert adds a row to DataGridIdePgto, alter rewrites the current row, and delete
' removes the stored record and then the row. After insert or alter, R4010Funcoes saves the whole
' grid, and every completed action is logged and sets ExigirSalvarEventoGeral. The rest validates
' the fund/SCP inscription number, builds the FCI/SCP combo, lays out the payment-info grid and
' loads a clicked payment row.
Imports System.Data.SqlClient
Imports ValdaNo
Imports TORROREXFuncoes
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class R4010
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the editing area back into insert mode. It clears every child grid and disables the
    ''' child groups, so no detail can be entered until a parent row is picked again.
    ''' </summary>
    Private Sub btnNovoIdePgto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovoIdePgto.Click
        txtSequencial_idePgto.Text = ""
        cmbnatRend.SelectedIndex = 0
        txtobserv.Text = ""

        cmbnatRend.Enabled = True

        Me.DataGridInfoPgto.Rows.Clear()
        Me.DataGridDetDed.Rows.Clear()
        Me.DataGridBenefPen_DetDed.Rows.Clear()
        Me.DataGridRendIsento.Rows.Clear()
        Me.DataGridInfoProcRet.Rows.Clear()
        Me.DataGridDedSusp.Rows.Clear()
        Me.DataGridBenefPen_DedSusp.Rows.Clear()
        Me.DataGridIdeAdv_InfoRRA.Rows.Clear()
        Me.DataGridIdeAdv_InfoProcJud.Rows.Clear()

        Me.grpInfoPgto.Enabled = False
        Me.grpDetDed.Enabled = False
        Me.gtpBenefPen_DetDed.Enabled = False
        Me.grpRendIsento.Enabled = False
        Me.grpInfoProcRet.Enabled = False
        Me.grpDedSusp.Enabled = False
        Me.grpBenefPen_DedSusp.Enabled = False
        Me.grpInfoRRA.Enabled = False
        Me.grpInfoProcJud.Enabled = False
        Me.grpInfoPgtoExt.Enabled = False

        ' Tells the next SalvarAlteracaoIdePgto call to add a new row rather than edit or delete
        ' one.
        AcaoIdePgto = "I"
    End Sub

    Private Sub btnSalvarIdePgto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvarIdePgto.Click
        ' A successful save resets the form to insert mode, so the next save adds a row unless
        ' something else changes the mode first.
        If SalvarAlteracaoIdePgto() Then
            btnNovoIdePgto_Click(sender, e)
        End If
    End Sub

    Private Sub btnExcluirIdePgto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluirIdePgto.Click
        ' The mode is set before the call. If the call fails or exits early, AcaoIdePgto stays "E"
        ' until the form is reset.
        AcaoIdePgto = "E"
        If SalvarAlteracaoIdePgto() Then
            btnNovoIdePgto_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the whole sequence finishes. Each early Exit Function returns the
    ''' Boolean default of False, and any exception is shown in a message box and also returns
    ''' False.
    ''' </summary>
    Private Function SalvarAlteracaoIdePgto() As Boolean
        Try

            Dim MensagemLog As String = ""
            Dim i As Integer

            ' A combo without a selected value throws here, and the Catch reports that error.
            If cmbnatRend.SelectedValue.ToString = "" Then
                MsgBox("Informe o Código da natureza do rendimento!", MsgBoxStyle.Information, "ATENÇÃO")
                Exit Function
            End If

            ' Duplicates are checked only on insert. In alter mode the current row may receive a
            ' natRend that another row already holds.
            If AcaoIdePgto = "I" Then
                If Me.DataGridIdePgto.Rows.Count > 0 Then
                    For i = 0 To Me.DataGridIdePgto.Rows.Count - 1
                        ' Compares the selected code with each row's cell value. If any existing
                        ' row holds the same code, the insert is refused before anything is added
                        ' or saved.
                        If cmbnatRend.SelectedValue.ToString = Me.DataGridIdePgto.Rows(i).Cells("natRend").Value Then
                            MsgBox("Código da natureza do rendimento já informado!", MsgBoxStyle.Information, "ATENÇÃO")
                            Exit Function
                        End If
                    Next
                End If
            End If

            ' The helper receives the connections, the period taken from dtpGeracao's year and
            ' month, and the event ID, and uses them for the delete, the grid save and the logged
            ' SQL.
            Dim R4010Funcoes As New R4010Funcoes
            R4010Funcoes.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            R4010Funcoes.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            R4010Funcoes.CaixaEntrada = CaixaEntrada

            R4010Funcoes.Ano = dtpGeracao.Value.Year
            R4010Funcoes.Mes = dtpGeracao.Value.Month
            R4010Funcoes.ID = txtID.Text.Trim
            R4010Funcoes.Usuario = MySettingsUsuarioLogin


            If AcaoIdePgto = "I" Then
                Dim lastLine As String
                ' The sequence number is computed before the new row is added, so the empty row
                ' does not take part in the calculation.
                Dim Sequencial As Integer = ProximoSequencialGrid(DataGridIdePgto)

                Me.DataGridIdePgto.Rows.Add()
                ' GetLastRow with no state filter returns the index of the row just added. It is
                ' held in a String and converted back to a number when used as a row index.
                lastLine = Me.DataGridIdePgto.Rows.GetLastRow(DataGridViewElementStates.None)

                Me.DataGridIdePgto.Rows.Item(lastLine).Cells("Sequencial").Value = Sequencial
                Me.DataGridIdePgto.Rows.Item(lastLine).Cells("natRend").Value = cmbnatRend.SelectedValue.ToString
                Me.DataGridIdePgto.Rows.Item(lastLine).Cells("observ").Value = txtobserv.Text.Trim

                MensagemLog = "Identificação do rendimento incluída manualmente"
            ElseIf AcaoIdePgto = "A" Then
                ' The check uses SelectedRows, but the edit goes to CurrentRow, which is the row
                ' holding the focused cell.
                If Me.DataGridIdePgto.SelectedRows.Count = 0 Then
                    MsgBox("Nenhum item selecionado para Salvar!", MsgBoxStyle.Information, "ATENÇÃO")
                    Exit Function
                End If
                Me.DataGridIdePgto.CurrentRow.Cells("natRend").Value = cmbnatRend.SelectedValue.ToString
                Me.DataGridIdePgto.CurrentRow.Cells("observ").Value = txtobserv.Text.Trim

                MensagemLog = "Identificação do rendimento alterada manualmente"

            ElseIf AcaoIdePgto = "E" Then
                If Me.DataGridIdePgto.SelectedRows.Count = 0 Then
                    MsgBox("Nenhum item selecionado para Excluir!", MsgBoxStyle.Information, "ATENÇÃO")
                    Exit Function
                End If

                ' The key is read before the row is removed, because it is needed both for the
                ' database delete and for the log message.
                Dim SequencialExcluir As String = Me.DataGridIdePgto.CurrentRow.Cells("Sequencial").Value

                ' The stored record is deleted before the grid row. If this call throws, the row
                ' stays in the grid and no log entry is written.
                R4010Funcoes.ExcluiRegistrosIDR4010IdePgto(SequencialExcluir)

                Me.DataGridIdePgto.Rows.RemoveAt(Me.DataGridIdePgto.CurrentRow.Index)

                MensagemLog = "Identificação do rendimento excluída manualmente. Sequencial: " & SequencialExcluir

            End If

            'CASO SEJA "E" NAO SALVA MAIS, PRA NAO DAR ERRO NO BANCO
            If AcaoIdePgto <> "E" Then
                ' On insert or alter, the whole grid is handed over to be saved, not only the row
                ' that changed.
                R4010Funcoes.SalvaGridR4010IdePgto(DataGridIdePgto)
            End If

            Dim MyReinfPrincipalFuncoes As New TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            ' Logs the SQL held in R4010Funcoes.SQL after the calls above, together with the
            ' action letter, so the log entry follows the operation it describes.
            MyReinfPrincipalFuncoes.GravaLogREINF(R4010Funcoes.SQL, "TELA R-4010", MySettingsUsuarioLogin, "R4010", MensagemLog, R4010Funcoes.ID, AcaoIdePgto)

            ' Marks the overall event as needing a save after any change to the payment
            ' identifications.
            ExigirSalvarEventoGeral = True

            SalvarAlteracaoIdePgto = True
        Catch ex As Exception
            SalvarAlteracaoIdePgto = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Function

    ''' <summary>
    ''' Only a value of exactly 14 characters after trimming is looked up. Any other length,
    ''' including an empty field, is cleared without a message.
    ''' </summary>
    Private Sub txtnrInscFciScp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtnrInscFciScp.LostFocus
        Try

            If txtnrInscFciScp.Text.Trim.Length = 14 Then

                Dim Benef As Participante
                Benef = New Participante(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringCENTRALIZADOR)

                ' An empty result from the participant lookup means the number was not found, so
                ' the field is cleared and a message is shown.
                If Benef.SelectItem(txtnrInscFciScp.Text).Length = 0 Then
                    MsgBox("Participante não localizado", MsgBoxStyle.Information, "MENSAGEM")
                    txtnrInscFciScp.Text = String.Empty
                End If

            Else
                txtnrInscFciScp.Text = String.Empty

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the same three choices (blank, 1 and 2) for either target. A grid column takes
    ''' priority over a combobox. If both are Nothing, nothing is bound, yet the function still
    ''' returns True.
    ''' </summary>
    Public Function CriaComboIndFciScp(ByRef combogrid As System.Windows.Forms.DataGridViewComboBoxColumn, ByRef combobox As ComboBox) As Boolean
        CriaComboIndFciScp = False
        Dim indfciscp As ComboItem
        indfciscp = New ComboItem
        indfciscp.add("", "")
        indfciscp.add("1 - FCI - Fundo ou clube de investimento", "1")
        indfciscp.add("2 - SCP - Sociedade em conta de participação", "2")
        If Not combogrid Is Nothing Then
            indfciscp.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            indfciscp.Bind(combobox)
        End If
        CriaComboIndFciScp = True
    End Function

    Private Sub CriarColunasDataGridInfoPgto()
        ' The DataSource is removed first, because a DataGridView does not allow Rows.Clear while
        ' it is data-bound.
        Me.DataGridInfoPgto.DataSource = Nothing
        Me.DataGridInfoPgto.Rows.Clear()
        Me.DataGridInfoPgto.Columns.Clear()


        ' Each column's name matches its DataPropertyName, so a table bound later fills the
        ' columns by name and code can read cells by the same names.
        Me.DataGridInfoPgto.Columns.Add("Sequencial", "Sequencial")
        Me.DataGridInfoPgto.Columns("Sequencial").DataPropertyName = "Sequencial"
        ' The hidden columns keep the keys and indicator fields with each row, so they travel with
        ' the data without being shown.
        Me.DataGridInfoPgto.Columns("Sequencial").Visible = False

        Me.DataGridInfoPgto.Columns.Add("Sequencial_idePgto", "Sequencial idePgto")
        Me.DataGridInfoPgto.Columns("Sequencial_idePgto").DataPropertyName = "Sequencial_idePgto"
        Me.DataGridInfoPgto.Columns("Sequencial_idePgto").Visible = False

        Me.DataGridInfoPgto.Columns.Add("dtFG", "Data do recebimento")
        Me.DataGridInfoPgto.Columns("dtFG").DataPropertyName = "dtFG"

        Me.DataGridInfoPgto.Columns.Add("compFP", "Competência")
        Me.DataGridInfoPgto.Columns("compFP").DataPropertyName = "compFP"

        Me.DataGridInfoPgto.Columns.Add("indDecTerc", "Indicativo de 13° salário")
        Me.DataGridInfoPgto.Columns("indDecTerc").DataPropertyName = "indDecTerc"

        Me.DataGridInfoPgto.Columns.Add("vlrRendBruto", "Valor do rendimento bruto")
        Me.DataGridInfoPgto.Columns("vlrRendBruto").DataPropertyName = "vlrRendBruto"

        Me.DataGridInfoPgto.Columns.Add("vlrRendTrib", "Valor do rendimento tributável")
        Me.DataGridInfoPgto.Columns("vlrRendTrib").DataPropertyName = "vlrRendTrib"

        Me.DataGridInfoPgto.Columns.Add("vlrIR", "Valor do IR retido na fonte")
        Me.DataGridInfoPgto.Columns("vlrIR").DataPropertyName = "vlrIR"

        Me.DataGridInfoPgto.Columns.Add("indRRA", "Indicativo de Rendimento Recebido Acumuladamente - RRA")
        Me.DataGridInfoPgto.Columns("indRRA").DataPropertyName = "indRRA"
        Me.DataGridInfoPgto.Columns("indRRA").Visible = False

        Me.DataGridInfoPgto.Columns.Add("indFciScp", "Indicativo de Fundo/Clube de Investimento ou Sociedade em Conta de Participação")
        Me.DataGridInfoPgto.Columns("indFciScp").DataPropertyName = "indFciScp"
        Me.DataGridInfoPgto.Columns("indFciScp").Visible = False

        Me.DataGridInfoPgto.Columns.Add("nrInscFciScp", "Número de inscrição no CNPJ")
        Me.DataGridInfoPgto.Columns("nrInscFciScp").DataPropertyName = "nrInscFciScp"
        Me.DataGridInfoPgto.Columns("nrInscFciScp").Visible = False

        Me.DataGridInfoPgto.Columns.Add("percSCP", "Percentual que o beneficiário possui na Sociedade")
        Me.DataGridInfoPgto.Columns("percSCP").DataPropertyName = "percSCP"
        Me.DataGridInfoPgto.Columns("percSCP").Visible = False

        Me.DataGridInfoPgto.Columns.Add("indJud", "Indicativo exclusivo de rendimento de natureza diversa de RRA e que seja oriundo de decisão judicial")
        Me.DataGridInfoPgto.Columns("indJud").DataPropertyName = "indJud"
        Me.DataGridInfoPgto.Columns("indJud").Visible = False

        Me.DataGridInfoPgto.Columns.Add("paisResidExt", "Código do país de destino da remessa")
        Me.DataGridInfoPgto.Columns("paisResidExt").DataPropertyName = "paisResidExt"

        FormataGrid(DataGridInfoPgto, False)
    End Sub


    ''' <summary>
    ''' Does nothing when no row is selected. Otherwise it first resets the payment-info editing
    ''' area and then loads the selected row; the reverse order would wipe the loaded values.
    ''' </summary>
    Private Sub DataGridInfoPgto_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridInfoPgto.CellClick
        If Me.DataGridInfoPgto.SelectedRows.Count = 0 Then
            Exit Sub
        End If
        btnNovoInfoPgto_Click(sender, Nothing)

        CarregaInfoPgtoSelecionado()

        ' Only these child groups are enabled here. The pension-beneficiary and
        ' suspended-deduction groups stay as they were.
        grpDetDed.Enabled = True
        grpRendIsento.Enabled = True
        grpInfoProcRet.Enabled = True
        grpInfoRRA.Enabled = True
        grpInfoProcJud.Enabled = True
        grpInfoPgtoExt.Enabled = True

        ' Resets the process-retention entry area so it starts empty for the newly loaded payment.
        btnNovoInfoProcRet_Click(sender, Nothing)

    End Sub

End Class
