' Drives the tax-calculation form's sub-option list, its municipality drop-downs and its
' suspension-reason panel. The option radio buttons all fill the one shared checked list
' cklbSubOpcoes, which its own ItemCheck handler keeps to a single checked entry. Editing a state
' column in either grid reloads the matching row's municipality combo through PopulaColunaMun.
' That method unhooks both grids' CellValueChanged handlers while it edits cells and hooks them
' back on every exit. Saving copies the first row of the suspension grid into the
' TORROREXImpostoSN row with the same register code, in the column group for the chosen tax.
Imports System.Data.OleDb
Imports TORROREXFuncoes.Funcoes
Imports System.Data.SqlClient
Imports ValdaNoServer
Partial Public Class frmCalculoSimplesNacional
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes the checked list act as a single choice. When an item is being checked, every other
    ''' item is set to Unchecked. Those calls raise ItemCheck again, but with NewValue Unchecked, so
    ''' the outer If skips them. Unchecking an item does nothing, so the user may leave the list
    ''' with no item checked. Example: with four items, checking item 2 unchecks items 0, 1 and 3.
    ''' </summary>
    Private Sub cklbSubOpcoes_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles cklbSubOpcoes.ItemCheck
        'Verifica se foi selecionado ou não

        Dim index As Integer
        If (e.NewValue = CheckState.Checked) Then

            index = 0
            For index = 0 To cklbSubOpcoes.Items.Count - 1 Step 1
                If (e.Index <> index) Then
                    cklbSubOpcoes.SetItemCheckState(index, CheckState.Unchecked)
                Else
                    ' The handler is detached before setting this item's own state, because
                    ' SetItemCheckState with Checked would raise ItemCheck again and re-enter this
                    ' loop.
                    RemoveHandler cklbSubOpcoes.ItemCheck, AddressOf cklbSubOpcoes_ItemCheck
                    cklbSubOpcoes.SetItemCheckState(index, CheckState.Checked)
                    cklbSubOpcoes.SetItemChecked(index, True)
                    ' Selects the item's display text so the highlighted row follows the checked
                    ' item.
                    cklbSubOpcoes.SelectedItem = cklbSubOpcoes.GetItemText(cklbSubOpcoes.Items(index))
                    AddHandler cklbSubOpcoes.ItemCheck, AddressOf cklbSubOpcoes_ItemCheck
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Runs both when this option gains and when it loses its check. Clearing before adding keeps
    ''' items from earlier options from piling up.
    ''' </summary>
    Private Sub rdbOpt4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbOpt4.CheckedChanged

        'Se a opcao é escritório de contabilidade...print a ckbList com o anexo a tratar

        If (rdbOpt4.Checked) Then
            cklbSubOpcoes.Visible = True
            cklbSubOpcoes.Items.Clear()

            cklbSubOpcoes.Items.Add("Escritórios de serviços contábeis autorizados pela legislação municipal a pagar o ISS em valor fixo em guia do Município.")
            ' The form's Anexo value picks the second item. Only "3" to "6" add one; any other
            ' value leaves just the fixed first item.
            If Anexo = "3" Then
                cklbSubOpcoes.Items.Add("Sujeitos ao Anexo III.")
            ElseIf Anexo = "4" Then
                cklbSubOpcoes.Items.Add("Sujeitos ao Anexo IV.")
            ElseIf Anexo = "5" Then
                cklbSubOpcoes.Items.Add("Sujeitos ao Anexo V.")
            ElseIf Anexo = "6" Then
                cklbSubOpcoes.Items.Add("Sujeitos ao Anexo VI.")
            End If

        Else
            ' When the option is unchecked, the list is hidden and emptied so no stale sub-option
            ' stays selectable.
            cklbSubOpcoes.Visible = False
            cklbSubOpcoes.Items.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Offers four fixed sub-options: transport or communication, each with and without ICMS tax
    ''' substitution.
    ''' </summary>
    Private Sub rdbOpt5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbOpt5.CheckedChanged
        'Se a opcao é exportação ou atividade de transporte ou  de comunicacao...print a ckbList com as subopcoes
        If (rdbOpt5.Checked) Then
            cklbSubOpcoes.Visible = True
            cklbSubOpcoes.Items.Clear()

            cklbSubOpcoes.Items.Add("Transporte sem substituição tributária de ICMS (o substituto tributário deve utilizar essa opção).")
            cklbSubOpcoes.Items.Add("Transporte com substituição tributária de ICMS (o substituído tributário deve utilizar essa opção).")
            cklbSubOpcoes.Items.Add("Comunicação sem substituição tributária de ICMS (o substituto tributário deve utilizar essa opção).")
            cklbSubOpcoes.Items.Add("Comunicação com substituição tributária de ICMS (o substituído tributário deve utilizar essa opção).")
        Else
            cklbSubOpcoes.Visible = False
            cklbSubOpcoes.Items.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Offers two fixed sub-options, transport and communication.
    ''' </summary>
    Private Sub rdbOpt6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbOpt6.CheckedChanged
        'Se a opcao é fornecimento de mercadorias com substituição tributária de ICMS...print a ckbList com as subopcoes
        If (rdbOpt6.Checked) Then
            cklbSubOpcoes.Visible = True
            cklbSubOpcoes.Items.Clear()

            cklbSubOpcoes.Items.Add("Transporte.")
            cklbSubOpcoes.Items.Add("Comunicação.")
        Else
            cklbSubOpcoes.Visible = False
            cklbSubOpcoes.Items.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Offers three fixed sub-options that differ by ISS withholding and by which municipality the
    ''' ISS is owed to.
    ''' </summary>
    Private Sub rdbOpt7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbOpt7.CheckedChanged
        'Se a opcao é locação de bens móveis ou prestação de serviço sujeito ao ISS...print a ckbList com as subopcoes
        If (rdbOpt7.Checked) Then
            cklbSubOpcoes.Visible = True
            cklbSubOpcoes.Items.Clear()

            cklbSubOpcoes.Items.Add("Sem retenção/substituição tributária de ISS, com ISS devido a outro(s) Município(s).")
            cklbSubOpcoes.Items.Add("Sem retenção/substituição tributária de ISS, com ISS devido ao próprio Município do estabelecimento.")
            cklbSubOpcoes.Items.Add("Com retenção/substituição tributária de ISS e/ou de IPI.")

        Else
            cklbSubOpcoes.Visible = False
            cklbSubOpcoes.Items.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Hides and clears the list whether this option is being checked or unchecked, since it has no
    ''' sub-options.
    ''' </summary>
    Private Sub rdbOpt1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbOpt1.CheckedChanged
        'Se a opcao é Prestação de serviços ou venda de bens, exceto exportação...não aparecem subopcoes
        cklbSubOpcoes.Visible = False
        cklbSubOpcoes.Items.Clear()
    End Sub

    ''' <summary>
    ''' Same as the option above: no sub-options, so the list is hidden and cleared on any change.
    ''' </summary>
    Private Sub rdbOpt2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbOpt2.CheckedChanged
        'Se a opcao é Locação de bens móveis...não aparecem subopcoes
        cklbSubOpcoes.Visible = False
        cklbSubOpcoes.Items.Clear()
    End Sub

    ''' <summary>
    ''' Same handling: the list is hidden and cleared on any change of this option.
    ''' </summary>
    Private Sub rdbOpt8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbOpt8.CheckedChanged
        'Se a opcao é uma correção...não aparecem subopcoes
        cklbSubOpcoes.Visible = False
        cklbSubOpcoes.Items.Clear()
    End Sub

    ''' <summary>
    ''' The column name comes from CurrentCell, not from e.ColumnIndex, and any column is passed on.
    ''' PopulaColunaMun acts only on "UF" or "UFr". A null cell value becomes "" and is then ignored
    ''' as blank. Any exception, such as CurrentCell being Nothing, is swallowed.
    ''' </summary>
    Private Sub dtgMotivoSusp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgMotivoSusp.CellValueChanged
        'Tratamento da coluna MUNICIPIO a partir da coluna UF
        Try
            If dtgMotivoSusp.CurrentCell.OwningColumn.Name() IsNot Nothing Then
                PopulaColunaMun(dtgMotivoSusp.CurrentCell.OwningColumn.Name(), e.RowIndex(), IIf(dtgMotivoSusp.CurrentCell.Value Is Nothing, "", dtgMotivoSusp.CurrentCell.Value), "")
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Fills a row's municipality combo with the cities of the given state. Both grids'
    ''' CellValueChanged handlers are removed first, because clearing the municipality cell would
    ''' otherwise re-enter this method. "UF" targets the Munic cell of dtgMotivoSusp and "UFr"
    ''' targets the Municipior cell of dtgAnexo1. A blank state or any other column changes nothing.
    ''' </summary>
    Private Sub PopulaColunaMun(ByVal coluna As String, ByVal linha As Integer, ByVal UF As String, ByVal CodCidade As String)

        RemoveHandler dtgMotivoSusp.CellValueChanged, AddressOf dtgMotivoSusp_CellValueChanged
        RemoveHandler dtgAnexo1.CellValueChanged, AddressOf dtgAnexo1_CellValueChanged

        ' The expression reads as (UF.Trim = "") = False, so it is true only for a non-blank
        ' state.
        If (coluna = "UF" Or coluna = "UFr") And UF.Trim = "" = False Then
            Try

                Dim DataSet As New DataSet()

                Dim oSN As New CalculoSimplesNacional()
                'populando cidade

                If oSN.PopulaColuna(DataSet, UF) = False Then
                    AddHandler dtgMotivoSusp.CellValueChanged, AddressOf dtgMotivoSusp_CellValueChanged
                    AddHandler dtgAnexo1.CellValueChanged, AddressOf dtgAnexo1_CellValueChanged
                    Exit Sub
                End If


                ' This new cell is discarded: both branches replace it with the existing cell of
                ' the target row.
                Dim comboBoxCell As New DataGridViewComboBoxCell
                If coluna = "UF" Then
                    comboBoxCell = DirectCast(dtgMotivoSusp.Rows(linha).Cells("Munic"), DataGridViewComboBoxCell)
                    ' The old city code is cleared before rebinding, so a code from the previous
                    ' state does not stay in the cell.
                    dtgMotivoSusp.Rows(linha).Cells("Munic").Value = ""
                Else
                    comboBoxCell = DirectCast(dtgAnexo1.Rows(linha).Cells("Municipior"), DataGridViewComboBoxCell)
                    dtgAnexo1.Rows(linha).Cells("Municipior").Value = ""
                End If
                Dim Dt As New DataTable()
                ' Only the first table is used. It must have Codigo and Cidade columns, because
                ' those names are bound below.
                Dt = DataSet.Tables(0)

                ' The DataSource is unbound first, so Items.Clear runs on an unbound cell before
                ' the new table is attached.
                comboBoxCell.DataSource = Nothing
                comboBoxCell.Items.Clear()

                comboBoxCell.DataSource = Dt
                comboBoxCell.ValueMember = "Codigo"
                comboBoxCell.DisplayMember = "Cidade"
                ' Pre-selects a city code when one is given. Both callers here pass "", so the
                ' cell stays empty.
                If CodCidade <> "" Then
                    comboBoxCell.Value = CodCidade
                End If
            Catch ex As Exception
            End Try
        End If

        ' Re-attached after success and after a caught exception alike, since the inner Catch
        ' swallows errors and control falls through to here.
        AddHandler dtgMotivoSusp.CellValueChanged, AddressOf dtgMotivoSusp_CellValueChanged
        AddHandler dtgAnexo1.CellValueChanged, AddressOf dtgAnexo1_CellValueChanged
    End Sub
    ''' <summary>
    ''' Same flow as the suspension grid's handler, with a guard for an empty grid. Its state column
    ''' is expected to be named "UFr".
    ''' </summary>
    Private Sub dtgAnexo1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgAnexo1.CellValueChanged

        'Tratamento da coluna MUNICIPIO a partir da coluna UF
        Try
            If (dtgAnexo1.Rows.Count <> 0) Then
                PopulaColunaMun(dtgAnexo1.CurrentCell.OwningColumn.Name(), e.RowIndex(), IIf(dtgAnexo1.CurrentCell.Value Is Nothing, "", dtgAnexo1.CurrentCell.Value), "")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Handles DataError for both grids and does nothing. This suppresses the grid's default error
    ''' dialog, for example when a municipality value is not in the combo's current list.
    ''' </summary>
    Private Sub dtgMotivoSusp_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dtgAnexo1.DataError, dtgMotivoSusp.DataError
        Return
    End Sub

    ''' <summary>
    ''' Closes the panel without writing anything back and drops its rows.
    ''' </summary>
    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        dtgMotivoSusp.Rows.Clear()
        pnlMotivoSuspCOFINS.Visible = False
    End Sub

    ''' <summary>
    ''' Only the first row of the suspension grid is saved.
    ''' </summary>
    Private Sub btnSalvarSusp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalvarSusp.Click
        SalvaInformacoesSusp(dtgMotivoSusp.Rows(0))
    End Sub
    ''' <summary>
    ''' The parameter is a grid row that shadows the form's grid of the same name, so the Cells
    ''' lookups below read from that row. The TORROREXImpostoSN row whose rCodigoRegistro matches is
    ''' updated, and only the first match (Exit For). The value of rImpostoSusp picks the column
    ''' group, and "INSS" writes to the CPP columns. An unknown tax name or a missing register code
    ''' writes nothing but still hides the panel.
    ''' </summary>
    Private Sub SalvaInformacoesSusp(ByVal dtgMotivoSusp As System.Windows.Forms.DataGridViewRow)
        Dim rCodRegistro As String = ""
        Dim MotivSusp As String = ""
        Dim NumProc As String = ""
        Dim Vara As String = ""
        Dim UF As String = ""
        Dim Munic As String = ""
        Dim Deposito As String = ""
        Dim rImpostoSusp As String = ""
        Dim lCont As Integer
        Try

            rCodRegistro = ""
            MotivSusp = ""
            NumProc = ""
            Vara = ""
            UF = ""
            Munic = ""
            Deposito = ""
            rImpostoSusp = ""

            ' Each cell value is converted to String on assignment. A DBNull value would raise an
            ' exception, which the Catch below reports in a message box.
            rCodRegistro = dtgMotivoSusp.Cells("rCodRegistro").Value
            MotivSusp = dtgMotivoSusp.Cells("MotivSusp").Value
            NumProc = dtgMotivoSusp.Cells("NumProc").Value
            Vara = dtgMotivoSusp.Cells("Vara").Value
            UF = dtgMotivoSusp.Cells("UF").Value
            Munic = dtgMotivoSusp.Cells("Munic").Value
            Deposito = dtgMotivoSusp.Cells("Deposito").Value
            rImpostoSusp = dtgMotivoSusp.Cells("rImpostoSusp").Value
            For lCont = 0 To TORROREXImpostoSN.Rows.Count - 1 Step 1
                ' The cell value is an Object, so this is a late-bound comparison with the
                ' register code string.
                If TORROREXImpostoSN.Rows(lCont).Cells("rCodigoRegistro").Value = rCodRegistro Then
                    With TORROREXImpostoSN.Rows(lCont)
                        If rImpostoSusp = "COFINS" Then
                            .Cells("rOpcaoCofinsSuspensaoMotivo").Value = MotivSusp
                            .Cells("rOpcaoCofinsSuspensaoProcesso").Value = NumProc
                            .Cells("rOpcaoCofinsSuspensaoVara").Value = Vara
                            .Cells("rOpcaoCofinsSuspensaoUF").Value = UF
                            .Cells("rOpcaoCofinsSuspensaoCodigoCidade").Value = Munic
                            .Cells("rOpcaoCofinsSuspensaoComDeposito").Value = Deposito
                        ElseIf rImpostoSusp = "CSLL" Then
                            .Cells("rOpcaoCSLLSuspensaoMotivo").Value = MotivSusp
                            .Cells("rOpcaoCSLLSuspensaoProcesso").Value = NumProc
                            .Cells("rOpcaoCSLLSuspensaoVara").Value = Vara
                            .Cells("rOpcaoCSLLSuspensaoUF").Value = UF
                            .Cells("rOpcaoCSLLSuspensaoCodigoCidade").Value = Munic
                            .Cells("rOpcaoCSLLSuspensaoComDeposito").Value = Deposito
                        ElseIf rImpostoSusp = "ICMS" Then
                            .Cells("rOpcaoICMSSuspensaoMotivo").Value = MotivSusp
                            .Cells("rOpcaoICMSSuspensaoProcesso").Value = NumProc
                            .Cells("rOpcaoICMSSuspensaoVara").Value = Vara
                            .Cells("rOpcaoICMSSuspensaoUF").Value = UF
                            .Cells("rOpcaoICMSSuspensaoCodigoCidade").Value = Munic
                            .Cells("rOpcaoICMSSuspensaoComDeposito").Value = Deposito
                        ElseIf rImpostoSusp = "INSS" Then
                            .Cells("rOpcaoCPPSuspensaoMotivo").Value = MotivSusp
                            .Cells("rOpcaoCPPSuspensaoProcesso").Value = NumProc
                            .Cells("rOpcaoCPPSuspensaoVara").Value = Vara
                            .Cells("rOpcaoCPPSuspensaoUF").Value = UF
                            .Cells("rOpcaoCPPSuspensaoCodigoCidade").Value = Munic
                            .Cells("rOpcaoCPPSuspensaoComDeposito").Value = Deposito
                        ElseIf rImpostoSusp = "IRPJ" Then
                            .Cells("rOpcaoIRPJSuspensaoMotivo").Value = MotivSusp
                            .Cells("rOpcaoIRPJSuspensaoProcesso").Value = NumProc
                            .Cells("rOpcaoIRPJSuspensaoVara").Value = Vara
                            .Cells("rOpcaoIRPJSuspensaoUF").Value = UF
                            .Cells("rOpcaoIRPJSuspensaoCodigoCidade").Value = Munic
                            .Cells("rOpcaoIRPJSuspensaoComDeposito").Value = Deposito
                        ElseIf rImpostoSusp = "PIS" Then
                            .Cells("rOpcaoPISSuspensaoMotivo").Value = MotivSusp
                            .Cells("rOpcaoPISSuspensaoProcesso").Value = NumProc
                            .Cells("rOpcaoPISSuspensaoVara").Value = Vara
                            .Cells("rOpcaoPISSuspensaoUF").Value = UF
                            .Cells("rOpcaoPISSuspensaoCodigoCidade").Value = Munic
                            .Cells("rOpcaoPISSuspensaoComDeposito").Value = Deposito
                        ElseIf rImpostoSusp = "IPI" Then
                            .Cells("rOpcaoIPISuspensaoMotivo").Value = MotivSusp
                            .Cells("rOpcaoIPISuspensaoProcesso").Value = NumProc
                            .Cells("rOpcaoIPISuspensaoVara").Value = Vara
                            .Cells("rOpcaoIPISuspensaoUF").Value = UF
                            .Cells("rOpcaoIPISuspensaoCodigoCidade").Value = Munic
                            .Cells("rOpcaoIPISuspensaoComDeposito").Value = Deposito
                        ElseIf rImpostoSusp = "ISS" Then
                            .Cells("rOpcaoISSSuspensaoMotivo").Value = MotivSusp
                            .Cells("rOpcaoISSSuspensaoProcesso").Value = NumProc
                            .Cells("rOpcaoISSSuspensaoVara").Value = Vara
                            .Cells("rOpcaoISSSuspensaoUF").Value = UF
                            .Cells("rOpcaoISSSuspensaoCodigoCidade").Value = Munic
                            .Cells("rOpcaoISSSuspensaoComDeposito").Value = Deposito
                        End If
                    End With
                    Exit For
                End If
            Next
            ' Reached only when no exception occurred; on failure the panel stays open and the
            ' error message is shown.
            pnlMotivoSuspCOFINS.Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
