' Form logic for entering, checking and saving service notes, with their participant and item
' grid, and for exporting the listing, running a city-specific import and opening lookup dialogs.
' On save, btnSalvar_Click validates the screen, copies every field into a new A100 object, has
' A100 check the DataGridItens rows, then calls SalvarNotaGeral and reloads through
' btnRefresh_Click. The modoBackground flag skips the interactive checks and every prompt and
' confirmation during a save, but not the item-consistency message. LimpaTela and TrataCamposChave
' share the key-field enabled state, and save reads that state through txtNUM_DOC.Enabled to
' choose its success message. The participant fields are filled either by typing a code, which
' runs BuscaParticipante on LostFocus, or by the lookup dialog, which then calls the same handler.
Partial Public Class frmA100
    Inherits System.Windows.Forms.Form

    Public Sub btnSalvar_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvar.Click

        ' Leaving while a grid cell is still in edit mode stops the click, so a value being typed
        ' is not missed by the item checks.
        If DataGridItens.IsCurrentCellInEditMode Then Exit Sub

        If My.Settings.PermNotaServico <> "S" Then
            MsgBox("Voce Não Tem Permissão Para Manutenção de Notas de Serviço.", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        ' In background mode, Consistencias and the PIS/COFINS retention pairing checks are
        ' skipped entirely.
        If Not modoBackground Then
            If Not Consistencias() Then Exit Sub

            ' Replacing the comma lets Val read a decimal comma, e.g. "1,50" becomes "1.50" and
            ' gives 1.5; only zero versus non-zero matters in these tests.
            If Val(txtVL_PIS_RET.Text.Trim.Replace(",", ".")) <> 0 Or Val(txtVL_COFINS_RET.Text.Trim.Replace(",", ".")) <> 0 Then
                MsgBox("ATENÇÃO! Os Valores de Retenção do PIS/COFINS são MERAMENTE INFORMATIVOS conforme Manual do EFD, devendo os Valores Serem Lançados no Registro F600", MsgBoxStyle.Information, "MENSAGEM")
            End If

            ' PIS and COFINS retention must be given together: one non-zero with the other zero
            ' stops the save.
            If Val(txtVL_PIS_RET.Text.Trim.Replace(",", ".")) <> 0 And Val(txtVL_COFINS_RET.Text.Trim.Replace(",", ".")) = 0 Then
                MsgBox("ATENÇÃO!  Valores de Retenção do COFINS Deve ser informado quando Retenção de PIS foi Informado.", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
            If Val(txtVL_PIS_RET.Text.Trim.Replace(",", ".")) = 0 And Val(txtVL_COFINS_RET.Text.Trim.Replace(",", ".")) <> 0 Then
                MsgBox("ATENÇÃO!  Valores de Retenção do PIS Deve ser informado quando Retenção de COFINS foi Informado.", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
        End If

        ' The A100 object is built from the competence month and the inbox, and it carries all the
        ' header fields into the item checks and the save.
        Dim Documento As New A100(txtCompetencia.Value.Year, txtCompetencia.Value.Month, CaixaEntrada, False)

        ' Combo texts are expected to start with their code, so Mid keeps only that prefix, e.g. 1
        ' character here, 2 for COD_SIT, 3 for CodCred and 8 for COD_ATIV_ECON.
        Documento.IND_OPER = Mid(cmbIND_OPER.Text, 1, 1)
        Documento.IND_EMIT = Mid(cmbIND_EMIT.Text, 1, 1)
        Documento.COD_PART = txtCOD_PART.Text.Trim
        Documento.COD_SIT = Mid(cmbCOD_SIT.Text, 1, 2)
        Documento.SER = txtSER.Text.Trim
        Documento.OSUB = txtSUB.Text.Trim
        Documento.NUM_DOC = txtNUM_DOC.Text.Trim
        Documento.CHV_NFSE = txtCHV_NFSE.Text.Trim
        ' Dates are passed as the picker's DateTime.ToString text, so their format follows the
        ' current culture.
        Documento.DT_DOC = txtDT_DOC.Value.ToString.Trim
        Documento.DT_EXE_SERV = txtDT_EXE_SERV.Value.ToString.Trim

        Documento.VL_DOC = txtVL_DOC.Text.Trim.Trim
        Documento.IND_PGTO = Mid(cmbIND_PGTO.Text, 1, 1)
        Documento.VL_PIS_RET = txtVL_PIS_RET.Text.Trim.Trim
        Documento.VL_COFINS_RET = txtVL_COFINS_RET.Text.Trim
        Documento.VL_ISS = txtVL_ISS.Text.Trim

        Documento.CodContribuicao = Mid(cmbCodContribuicao.Text, 1, 2)
        Documento.NatRec = txtNatRec.Text.Trim
        Documento.CodCred = Mid(cmbCodCred.Text, 1, 3)

        Documento.COD_ATIV_ECON = Mid(cmbCOD_ATIV_ECON.Text, 1, 8)

        Documento.NOME = txtRazaoSocial.Text.Trim
        ' The country code is fixed, the participant code is reused as CNPJ and CPF is left empty.
        Documento.COD_PAIS = "1058"
        Documento.CNPJ = txtCOD_PART.Text.Trim
        Documento.CPF = ""
        Documento.IE = txtIE.Text.Trim
        Documento.COD_MUN = txtCodigoCidade.Text.Trim
        Documento.CIDADE = txtCidade.Text.Trim
        Documento.UF = cmbUF.Text.Trim
        Documento.SUFRAMA = txtSuframa.Text.Trim
        Documento.ENDERECO = txtEndereco.Text.Trim
        Documento.NUM = txtNro.Text.Trim
        Documento.COMPL = txtComplemento.Text.Trim
        Documento.BAIRRO = txtBairro.Text.Trim

        Dim ConsistenciaTodosItens As String = ""
        ConsistenciaTodosItens &= Documento.ConsistenciasItensGeral(DataGridItens)

        ' The item check returns messages joined by "|" with a trailing separator, which is
        ' dropped before splitting, e.g. "A|B|" shows A and B on two lines.
        If ConsistenciaTodosItens.Trim.Length > 0 Then
            ConsistenciaTodosItens = ConsistenciaTodosItens.Substring(0, ConsistenciaTodosItens.Length - 1)
            Dim DescricaoErros As String = ""
            Dim Boxes() As String = ConsistenciaTodosItens.Split("|")
            For IndBox As Integer = 0 To UBound(Boxes)
                DescricaoErros &= Boxes(IndBox) & vbNewLine
            Next
            MsgBox(DescricaoErros, MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Not modoBackground Then
            If (MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No) Then Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Try
            ' Tipo stays "I" for every save; only the success message depends on whether
            ' txtNUM_DOC was locked by TrataCamposChave(True).
            Dim Tipo As String = "I"
            Dim msg As String = "Inclusão Efetuada Com Sucesso"
            If Not txtNUM_DOC.Enabled Then
                msg = "Alteração Efetuada Com Sucesso"
            End If
            ' The grid is passed so A100 can save the item rows along with the header.
            Documento.SalvarNotaGeral(Tipo, DataGridItens)
            If Not modoBackground Then
                Me.Cursor = Cursors.Default
                MsgBox(msg, MsgBoxStyle.Exclamation, "MENSAGEM")
            End If

            If Not modoBackground Then
                If Tipo = "I" Then
                    ' Because Tipo is "I" here, the F600 offer follows every interactive save that
                    ' has a non-zero PIS or COFINS retention.
                    If Val(txtVL_PIS_RET.Text.Trim.Replace(",", ".")) <> 0 Or Val(txtVL_COFINS_RET.Text.Trim.Replace(",", ".")) <> 0 Then
                        'Automatiza um Lançamento no Registro F600
                        If MsgBox("ATENÇÃO! Deseja Efetuar Agora os Lançamentos dos Valores de Retenção do PIS/COFINS para o Registro F600?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.Yes Then
                            ' The F600 dialog receives the participant, both retention values and
                            ' the PIS base total that the A100 object holds after saving, with
                            ' Acao "NF".
                            Dim F600 As New TORROREXFuncoes.frmF600
                            F600.CaixaEntrada = CaixaEntrada
                            F600.nfCNPJ = txtCOD_PART.Text
                            F600.nfVL_RET_PIS = txtVL_PIS_RET.Text.Trim
                            F600.nfVL_RET_COFINS = txtVL_COFINS_RET.Text
                            F600.nfVL_BC_RET = Documento.VL_BC_PIS_TOTAL
                            F600.ConnectionStringSPED = Diversos.ConnectionStringDB
                            F600.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
                            F600.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
                            F600.Acao = "NF"
                            F600.ShowDialog()
                        Else
                            MsgBox("Faça o Lançamento das Retenções no Registro F600 tão logo quanto Possível", MsgBoxStyle.Exclamation, "MENSAGEM")
                        End If
                    End If
                End If
            End If

            ' The refresh runs in both modes, after any F600 dialog has closed.
            btnRefresh_Click(sender, e)
        Catch ex As Exception
            ' Any error from building, saving or the F600 step restores the cursor and shows only
            ' the exception message.
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Sub btnExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnExcel.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Há Registros Listados/Selecionados Para Exportar", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Dependendo do Numero de Linhas x Colunas Esta Operação Pode Levar Algum Tempo." & vbNewLine & vbNewLine & "Exportar?", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor paint before the export blocks the UI thread.
        Application.DoEvents()

        Funcoes.ExportToExcel(DataGridView1, "", False, False)

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DataGridItens_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DataGridItens.EditingControlShowing
        ' The combo editor is kept in cmbEdit only while a cell is being edited, and CellLeave
        ' clears it.
        If TypeOf e.Control Is DataGridViewComboBoxEditingControl Then
            cmbEdit = CType(e.Control, DataGridViewComboBoxEditingControl)
            If Not cmbEdit Is Nothing Then
                If DataGridItens.CurrentCell.OwningColumn.Name = "CST_PIS" Then
                    ' For the CST columns the list is rebuilt each time editing starts; the data
                    ' source is cleared first, then "01" is preselected as a default.
                    cmbEdit.DataSource = Nothing
                    Funcoes.CriaComboTributacaoPIS(Nothing, Nothing, cmbEdit, "T")
                    cmbEdit.SelectedValue = "01"
                ElseIf DataGridItens.CurrentCell.OwningColumn.Name = "CST_COFINS" Then
                    cmbEdit.DataSource = Nothing
                    Funcoes.CriaComboTributacaoCOFINS(Nothing, Nothing, cmbEdit, "T")
                    cmbEdit.SelectedValue = "01"
                End If
                cmbEdit.DropDownStyle = ComboBoxStyle.DropDownList
                ' An existing cell value overrides that default, so reopening a cell keeps its
                ' saved CST.
                If Not DataGridItens.CurrentCell.Value Is Nothing Then
                    cmbEdit.SelectedValue = DataGridItens.CurrentCell.Value
                End If
            End If
        End If
    End Sub

    Private Sub DataGridItens_CellLeave(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridItens.CellLeave
        If Not cmbEdit Is Nothing Then
            cmbEdit = Nothing
        End If
    End Sub

    Private Sub cmbIND_OPER_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbIND_OPER.SelectedIndexChanged
        ' Both code combos are reset to their first entry and disabled, and only the one matching
        ' the operation code is re-enabled.
        cmbCodContribuicao.Enabled = False
        cmbCodContribuicao.SelectedIndex = 0
        cmbCodCred.Enabled = False
        cmbCodCred.SelectedIndex = 0
        ' With code "0" only CodCred is usable and IND_EMIT moves to its second entry; with code
        ' "1" CodContribuicao is enabled at its second entry.
        If Mid(cmbIND_OPER.Text, 1, 1) = "0" Then
            cmbCodCred.Enabled = True
            cmbIND_EMIT.SelectedIndex = 1
        ElseIf Mid(cmbIND_OPER.Text, 1, 1) = "1" Then
            cmbCodContribuicao.Enabled = True
            cmbCodContribuicao.SelectedIndex = 1
        End If
        ' Any code other than "0", including an empty selection, puts IND_EMIT on its first entry.
        If Mid(cmbIND_OPER.Text, 1, 1) <> "0" Then cmbIND_EMIT.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Returns the screen to a blank new-note state, removing even the item grid columns, and
    ''' re-enables the key fields.
    ''' </summary>
    Private Sub LimpaTela()
        cmbIND_OPER.SelectedIndex = -1
        cmbCOD_SIT.SelectedIndex = 0
        cmbIND_EMIT.SelectedIndex = -1
        cmbIND_PGTO.SelectedIndex = -1
        txtSER.Text = "A"
        txtSUB.Text = ""
        txtNUM_DOC.Text = ""
        txtCHV_NFSE.Text = ""
        txtDT_EXE_SERV.Value = Now
        txtDT_DOC.Value = Now
        txtVL_DOC.Text = ""
        txtVL_ISS.Text = ""
        txtVL_PIS_RET.Text = ""
        txtVL_COFINS_RET.Text = ""
        txtNatRec.Text = ""
        txtCOD_PART.Text = ""
        LimpaDadosParticipante()
        DataGridItens.DataSource = Nothing
        DataGridItens.Rows.Clear()
        DataGridItens.Columns.Clear()
        TrataCamposChave(False)
    End Sub

    ''' <summary>
    ''' All key controls are enabled first, so calling with False always fully unlocks them.
    ''' </summary>
    Private Sub TrataCamposChave(ByVal Desabilita As Boolean)
        cmbIND_OPER.Enabled = True
        cmbIND_EMIT.Enabled = True
        txtCOD_PART.Enabled = True
        cmbCOD_SIT.Enabled = True
        gp.Enabled = True
        txtSER.Enabled = True
        txtSUB.Enabled = True
        txtNUM_DOC.Enabled = True
        If Desabilita Then
            ' The participant group stays editable while chkFiltrarParticipantesErrados is
            ' checked, so participant data can still be corrected on an existing note.
            If Not (chkFiltrarParticipantesErrados.Checked) Then gp.Enabled = False
            cmbIND_OPER.Enabled = False
            cmbIND_EMIT.Enabled = False
            txtCOD_PART.Enabled = False
            cmbCOD_SIT.Enabled = False
            txtSER.Enabled = False
            txtSUB.Enabled = False
            txtNUM_DOC.Enabled = False
        End If
    End Sub

    Private Sub cmdMunicipio_Click(sender As System.Object, e As System.EventArgs) Handles cmdMunicipio.Click
        ' The municipality lookup is filtered by UF, so a state must be chosen first.
        If cmbUF.Text.Trim.Length = 0 Then
            MsgBox("Selecione Primeiro o Estado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim frm99 As New TORROREXFuncoes.frm99
        frm99.UF = cmbUF.Text
        frm99.Tabela = "RFDMunicipio"
        frm99.ConnectionStringDB = Diversos.ConnectionStringDB
        frm99.DescricaoDefault = txtCidade.Text.Trim.ToUpper
        frm99.ShowDialog()
        ' An empty SelecionadoCodigo means the dialog closed without a choice, and the current
        ' city is kept.
        If frm99.SelecionadoCodigo.Length <> 0 Then
            txtCodigoCidade.Text = frm99.SelecionadoCodigo.Trim
            txtCidade.Text = frm99.SelecionadoDescricao.Trim
        End If
    End Sub

    Private Sub txtCOD_PART_LostFocus(sender As Object, e As System.EventArgs) Handles txtCOD_PART.LostFocus
        ' Participant fields are cleared before the lookup so data from a previous code never
        ' remains; cmbUF is not cleared.
        LimpaDadosParticipante()
        If txtCOD_PART.Text.Trim.Length = 0 Then Exit Sub
        Dim Documento As New A100(txtCompetencia.Value.Year, txtCompetencia.Value.Month, CaixaEntrada, False)
        ' When the participant is not found, the group is enabled so the data can be typed in by
        ' hand.
        If Not Documento.BuscaParticipante(txtCOD_PART.Text.Trim) Then
            gp.Enabled = True
            Exit Sub
        End If
        txtSuframa.Text = Documento.SUFRAMA
        txtRazaoSocial.Text = Documento.NOME
        txtEndereco.Text = Documento.ENDERECO
        txtNro.Text = Documento.NUM
        txtBairro.Text = Documento.BAIRRO
        txtComplemento.Text = Documento.COMPL
        txtCodigoCidade.Text = Documento.COD_MUN
        txtCidade.Text = Documento.CIDADE
        txtIE.Text = Documento.IE
        cmbUF.Text = Documento.UF

    End Sub

    Private Sub LimpaDadosParticipante()
        txtSuframa.Text = ""
        txtRazaoSocial.Text = ""
        txtEndereco.Text = ""
        txtNro.Text = ""
        txtBairro.Text = ""
        txtComplemento.Text = ""
        txtCodigoCidade.Text = ""
        txtCidade.Text = ""
        txtIE.Text = ""
    End Sub

    Private Sub cmdParticipante_Click(sender As System.Object, e As System.EventArgs) Handles cmdParticipante.Click
        LimpaDadosParticipante()

        Dim frm99 As New TORROREXFuncoes.frm99
        frm99.Tabela = "Participante"
        frm99.ConnectionStringDB = Diversos.ConnectionStringDB
        frm99.ShowDialog()
        ' After a pick, the LostFocus handler is called directly to load the full record, which
        ' replaces the name set here.
        If frm99.SelecionadoCodigo.Length <> 0 Then
            txtCOD_PART.Text = frm99.SelecionadoCodigo.Trim
            txtRazaoSocial.Text = frm99.SelecionadoDescricao.Trim.ToUpper
            txtCOD_PART_LostFocus(sender, e)
        End If
    End Sub

    Private Sub btnImportar_Click(sender As System.Object, e As System.EventArgs) Handles btnImportar.Click
        ' Import exists for only one inbox municipality code, and that code leads to
        ' NFS.ProcessaSaoPaulo.
        If CodigoCidadeCaixaEntrada <> "3550308" Then
            MsgBox("Não Existe Importação para o Municipio da Caixa de Entrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Iniciar o Processo de Importação das Notas Fiscais de Serviço para a Caixa de Entrada Selecionada?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim NFS As New NFSCidade
        If CodigoCidadeCaixaEntrada = "3550308" Then
            NFS.ProcessaSaoPaulo(Me, CaixaEntrada, InscricaoMunicipal, RegimeTributario, TSPED)
        End If
    End Sub

    ''' <summary>
    ''' Trims, then pads with spaces or cuts to an exact width, e.g. ("AB", 5) gives "AB   " and
    ''' ("ABCDEF", 3) gives "ABC".
    ''' </summary>
    Private Function EspacosDireita(ByVal Conteudo As String, ByVal Tamanho As Integer) As String
        Return Mid(Conteudo.Trim & Space(Tamanho), 1, Tamanho)
    End Function

    Private Function ZerosEsquerda(ByVal Conteudo As String, ByVal Tamanho As Integer) As String
        ' Removes decimal separators and left-pads with zeros, e.g. ("12,34", 8) gives "00001234";
        ' longer input is not cut.
        Return Conteudo.Trim.Replace(",", ".").Replace(".", "").PadLeft(Tamanho, "0")
    End Function

    Private Sub chkFiltrarParticipantesErrados_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkFiltrarParticipantesErrados.CheckedChanged
        ' Switching the filter clears the listing columns and resets the edit form, so no note
        ' stays loaded under the other filter.
        DataGridView1.Columns.Clear()
        LimpaTela()
    End Sub

End Class
