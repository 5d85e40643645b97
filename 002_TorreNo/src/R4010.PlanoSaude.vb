' Form logic for the health-plan tabs of R4010. Each section has an editable grid, a set of entry
' fields and an action letter: "I" for insert, "A" for alter and "E" for delete. Clicking a grid
' row copies it into the fields and sets "A", while the Novo button empties the fields and sets
' "I". Salvar and Excluir both run one SalvarAlteracao function per section; it validates the
' fields, changes the grid, persists through a new R4010Funcoes set up from the form's connection
' strings and period, writes a log entry and raises ExigirSalvarEventoGeral. Child rows take their
' Sequencial_ideOpSaude from the operator currently loaded in the parent fields.
Imports TORROREXFuncoes

Partial Public Class R4010
    Inherits System.Windows.Forms.Form

#Region "tab Identificação das Operadoras Plano Privado Coletivo Empresarial"

    ''' <summary>
    ''' Loads the operator row selected in DataGridIdeOpSaude into the edit fields, then fills the
    ''' two child grids with the InfoReemb and InfoDependPl records stored under that row's
    ''' Sequencial. It ends in alter mode with the inscription field locked. The duplicate check in
    ''' SalvarAlteracaoIdeOpSaude runs only on insert, so locking the key keeps an edit from
    ''' creating a duplicate. Any failure, such as CurrentRow being Nothing, is shown in a message
    ''' box, and the fields filled before it stay as they are.
    ''' </summary>
    Private Sub CarregarIdeOpSaudeSelecionado()
        Try
            ' The Sequencial is kept in a local because it is shown in the hidden parent field,
            ' later copied into new child rows, and used as the key for both child lookups.
            Dim Sequencial_ideOpSaude As String = DataGridIdeOpSaude.CurrentRow.Cells("Sequencial").Value.ToString.Trim()

            txtSequencial_ideOpSaude.Text = Sequencial_ideOpSaude
            txtnrInscOperadora.Text = DataGridIdeOpSaude.CurrentRow.Cells("nrInscOperadora").Value.ToString.Trim()
            txtregANS.Text = DataGridIdeOpSaude.CurrentRow.Cells("regANS").Value
            txtvlrSaude.Text = DataGridIdeOpSaude.CurrentRow.Cells("vlrSaude").Value

            ' A new R4010Funcoes is built on each call and given the connection strings, inbox,
            ' period from dtpGeracao and the event ID. The same setup is repeated in both save
            ' functions.
            Dim R4010 As New R4010Funcoes
            R4010.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            R4010.ConnectionStringMYGASGER = ConnectionStringMYGASGER

            R4010.CaixaEntrada = CaixaEntrada
            R4010.Ano = dtpGeracao.Value.Year
            R4010.Mes = dtpGeracao.Value.Month
            R4010.ID = txtID.Text

            'SEÇÃO InfoReemb
            R4010.BuscaRegistrosIDR4010InfoReemb(Sequencial_ideOpSaude)

            ' Each row of the first table in DataSetInfoReemb becomes a grid row, and RowCount - 1
            ' addresses the row that Rows.Add just appended. Values go in as trimmed strings, so
            ' numeric columns such as vlrReemb enter the grid as text. An empty table adds
            ' nothing.
            For k = 0 To R4010.DataSetInfoReemb.Tables(0).Rows.Count - 1

                DataGridInfoReemb.Rows.Add()
                DataGridInfoReemb.Rows(DataGridInfoReemb.RowCount - 1).Cells("Sequencial").Value = R4010.DataSetInfoReemb.Tables(0).Rows(k)("Sequencial").ToString.Trim()
                DataGridInfoReemb.Rows(DataGridInfoReemb.RowCount - 1).Cells("Sequencial_ideOpSaude").Value = R4010.DataSetInfoReemb.Tables(0).Rows(k)("Sequencial_ideOpSaude").ToString.Trim()
                DataGridInfoReemb.Rows(DataGridInfoReemb.RowCount - 1).Cells("tpInscPrestador").Value = R4010.DataSetInfoReemb.Tables(0).Rows(k)("tpInscPrestador").ToString.Trim()
                DataGridInfoReemb.Rows(DataGridInfoReemb.RowCount - 1).Cells("nrInscPrestador").Value = R4010.DataSetInfoReemb.Tables(0).Rows(k)("nrInscPrestador").ToString.Trim()
                DataGridInfoReemb.Rows(DataGridInfoReemb.RowCount - 1).Cells("vlrReemb").Value = R4010.DataSetInfoReemb.Tables(0).Rows(k)("vlrReemb").ToString.Trim()
                DataGridInfoReemb.Rows(DataGridInfoReemb.RowCount - 1).Cells("vlrReembAnt").Value = R4010.DataSetInfoReemb.Tables(0).Rows(k)("vlrReembAnt").ToString.Trim()

            Next
            'SEÇÃO InfoDependPl
            R4010.BuscaRegistrosIDR4010InfoDependPl(Sequencial_ideOpSaude)

            ' Copies the dependent records the same way, using the lookup just made with the same
            ' Sequencial.
            For i = 0 To R4010.DataSetInfoDependPl.Tables(0).Rows.Count - 1

                DataGridInfoDependPl.Rows.Add()
                DataGridInfoDependPl.Rows(DataGridInfoDependPl.RowCount - 1).Cells("Sequencial").Value = R4010.DataSetInfoDependPl.Tables(0).Rows(i)("Sequencial").ToString.Trim()
                DataGridInfoDependPl.Rows(DataGridInfoDependPl.RowCount - 1).Cells("Sequencial_ideOpSaude").Value = R4010.DataSetInfoDependPl.Tables(0).Rows(i)("Sequencial_ideOpSaude").ToString.Trim()
                DataGridInfoDependPl.Rows(DataGridInfoDependPl.RowCount - 1).Cells("cpfDep").Value = R4010.DataSetInfoDependPl.Tables(0).Rows(i)("cpfDep").ToString.Trim()
                DataGridInfoDependPl.Rows(DataGridInfoDependPl.RowCount - 1).Cells("vlrSaude").Value = R4010.DataSetInfoDependPl.Tables(0).Rows(i)("vlrSaude").ToString.Trim()

            Next

            ' "A" makes the next Salvar overwrite the current grid row instead of adding a new
            ' one.
            AcaoIdeOpSaude = "A"
            txtnrInscOperadora.Enabled = False

        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Resets the operator section for a new entry: it empties the fields, unlocks the inscription
    ''' field, clears the three child grids, disables their group boxes and sets the action to "I".
    ''' Both button handlers call it after a successful save or delete, so the section returns to
    ''' this state after persisting.
    ''' </summary>
    Private Sub btnNovoIdeOpSaude_Click(sender As Object, e As EventArgs) Handles btnNovoIdeOpSaude.Click

        txtSequencial_ideOpSaude.Text = ""
        txtnrInscOperadora.Text = ""
        txtregANS.Text = ""
        txtvlrSaude.Text = ""

        txtnrInscOperadora.Enabled = True

        ' Clearing the child grids only empties the screen; no R4010Funcoes call is made here.
        DataGridInfoReemb.Rows.Clear()
        DataGridInfoDependPl.Rows.Clear()
        DataGridInfoReembDep.Rows.Clear()

        grpInfoReemb.Enabled = False
        grpInfoDependPl.Enabled = False
        grpInfoReembDep.Enabled = False

        AcaoIdeOpSaude = "I"
    End Sub

    ''' <summary>
    ''' Salvar uses the current action letter, which is "I" after Novo and "A" after a row is
    ''' selected. Only a True result resets the section, so when a check fails the typed values stay
    ''' for correction.
    ''' </summary>
    Private Sub btnSalvarIdeOpSaude_Click(sender As Object, e As EventArgs) Handles btnSalvarIdeOpSaude.Click
        Dim Salvou As Boolean = SalvarAlteracaoIdeOpSaude()

        If Salvou = True Then
            btnNovoIdeOpSaude_Click(sender, e)
        End If
    End Sub

    Private Sub btnExcluirIdeOpSaude_Click(sender As Object, e As EventArgs) Handles btnExcluirIdeOpSaude.Click
        ' The action letter is set before saving, because SalvarAlteracaoIdeOpSaude reads it to
        ' choose between insert, alter and delete. A refused delete gives it back its value.
        Dim AcaoAnterior As String = AcaoIdeOpSaude
        AcaoIdeOpSaude = "E"

        Dim Salvou As Boolean = SalvarAlteracaoIdeOpSaude()

        If Salvou = True Then
            btnNovoIdeOpSaude_Click(sender, e)
        Else
            AcaoIdeOpSaude = AcaoAnterior
        End If
    End Sub

    ''' <summary>
    ''' Validates the operator fields, applies the current action to DataGridIdeOpSaude and persists
    ''' it, returning True only when everything, including the log write, has completed. Each Exit
    ''' Function leaves the Boolean at its default False, which tells the button handlers not to
    ''' reset the form. The checks run before the action branch, so a delete is also refused unless
    ''' the inscription field has 14 characters and the amount is not negative.
    ''' </summary>
    Private Function SalvarAlteracaoIdeOpSaude() As Boolean
        Try
            Dim DescricaoLOG As String = ""

            'VERIFICAR SE VALOR DO CAMPO EXIGIDO PELO LEIAUTE E FOI Informado no formulário
            If txtnrInscOperadora.Text.Trim.Length <> 14 Then
                MsgBox("CNPJ da operadora não é um CNPJ válido!", MsgBoxStyle.Information, "ATENÇÃO")
                Exit Function

            ElseIf Funcoes.MyVal(txtvlrSaude.Text) < 0 Then
                MsgBox("Valor relativo a dedução do rendimento tributável deve ser igual ou maior que zero!", MsgBoxStyle.Information, "ATENÇÃO")
                Exit Function

            End If

            ' On insert, the trimmed inscription is compared with every existing grid row, so each
            ' operator can appear only once. Alter mode skips this check because the inscription
            ' field is locked then.
            If AcaoIdeOpSaude = "I" Then
                If DataGridIdeOpSaude.Rows.Count > 0 Then
                    For i = 0 To DataGridIdeOpSaude.Rows.Count - 1
                        If txtnrInscOperadora.Text.Trim = DataGridIdeOpSaude.Rows(i).Cells("nrInscOperadora").Value Then
                            MsgBox("CNPJ da operadora já informado!", MsgBoxStyle.Information, "ATENÇÃO")
                            Exit Function
                        End If
                    Next
                End If
            End If

            Dim R4010 As New R4010Funcoes
            R4010.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            R4010.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            R4010.CaixaEntrada = CaixaEntrada

            R4010.Ano = dtpGeracao.Value.Year
            R4010.Mes = dtpGeracao.Value.Month
            R4010.ID = txtID.Text.Trim
            R4010.Usuario = MySettingsUsuarioLogin

            Dim NextSequencial As Integer
            ' The next Sequencial is taken from ProximoSequencialGrid before the row is added.
            ' GetLastRow with DataGridViewElementStates.None is used to find the row that Rows.Add
            ' appended.
            If AcaoIdeOpSaude = "I" Then

                NextSequencial = ProximoSequencialGrid(DataGridIdeOpSaude)
                DataGridIdeOpSaude.Rows.Add()
                Dim ultimo_registro = DataGridIdeOpSaude.Rows.GetLastRow(DataGridViewElementStates.None)
                DataGridIdeOpSaude.Rows(ultimo_registro).Cells("Sequencial").Value = NextSequencial
                DataGridIdeOpSaude.Rows(ultimo_registro).Cells("nrInscOperadora").Value = txtnrInscOperadora.Text.Trim
                DataGridIdeOpSaude.Rows(ultimo_registro).Cells("regANS").Value = txtregANS.Text.Trim
                DataGridIdeOpSaude.Rows(ultimo_registro).Cells("vlrSaude").Value = txtvlrSaude.Text.Trim


                DescricaoLOG = "Identificação da operadora do plano privado coletivo empresarial de assistência à saúde incluída manualmente"

            ElseIf AcaoIdeOpSaude = "A" Then
                ' Alter writes the fields into CurrentRow, but only after confirming that at least
                ' one row is selected.
                If DataGridIdeOpSaude.SelectedRows.Count = 0 Then
                    MsgBox("Nenhum item selecionado para Salvar!", MsgBoxStyle.Information, "ATENÇÃO")
                    Exit Function
                End If
                DataGridIdeOpSaude.CurrentRow.Cells("nrInscOperadora").Value = txtnrInscOperadora.Text.Trim
                DataGridIdeOpSaude.CurrentRow.Cells("regANS").Value = txtregANS.Text.Trim
                DataGridIdeOpSaude.CurrentRow.Cells("vlrSaude").Value = txtvlrSaude.Text.Trim


                DescricaoLOG = "Identificação da operadora do plano privado coletivo empresarial de assistência à saúde alterada manualmente"

            ElseIf AcaoIdeOpSaude = "E" Then
                If DataGridIdeOpSaude.SelectedRows.Count = 0 Then
                    MsgBox("Nenhum item selecionado para Excluir!", MsgBoxStyle.Information, "ATENÇÃO")
                    Exit Function
                End If

                ' Delete removes the stored record by its Sequencial and then drops the grid row.
                ' If the storage call throws, the catch returns False before RemoveAt runs, so the
                ' row stays on screen.
                Dim SequencialIdeOpSaude As String = DataGridIdeOpSaude.CurrentRow.Cells("Sequencial").Value

                R4010.ExcluiRegistrosIDR4010IdeOpSaude(SequencialIdeOpSaude)

                DataGridIdeOpSaude.Rows.RemoveAt(DataGridIdeOpSaude.CurrentRow.Index)

                DescricaoLOG = "Identificação da operadora do plano privado coletivo empresarial de assistência à saúde excluída manualmente."
            End If


            ' Insert and alter persist by handing the whole grid to SalvaGridR4010IdeOpSaude.
            ' Delete skips this step because the record was already removed by key.
            If AcaoIdeOpSaude <> "E" Then
                R4010.SalvaGridR4010IdeOpSaude(DataGridIdeOpSaude)
            End If


            'Grava LOG para Rastreabilidade
            Dim Rf As New TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            ' The log entry records R4010.SQL, the screen and event names, the user, the
            ' description chosen above, the event ID and the action letter, so each successful
            ' change leaves a trace tied to its action.
            Rf.GravaLogREINF(R4010.SQL, "TELA R-4010", MySettingsUsuarioLogin, "R4010", DescricaoLOG, R4010.ID, AcaoIdeOpSaude)

            ' Raised after each successful change; the flag is form-wide and is not cleared here.
            ExigirSalvarEventoGeral = True

            Return True

        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

#End Region

#Region "tab Informações detalhadas de retenção na fonte pelo contratado do plano privado, coletivo empresarial, de assistência à saúde"

    'SEÇÃO InfoReemb
    Private Sub txtnrInscPrestador_InfoReemb_LostFocus(sender As Object, e As EventArgs) Handles txtnrInscPrestador_InfoReemb.LostFocus
        ' Checks the prestador inscription when the field loses focus. A trimmed length of 11 or
        ' 14 triggers a lookup through Participante.SelectItem, and an empty result clears the
        ' field with a message. Any other length, including a partly typed number, clears the
        ' field without a message, so the field keeps only numbers the lookup found.
        Try
            If txtnrInscPrestador_InfoReemb.Text.Trim.Length = 11 Or txtnrInscPrestador_InfoReemb.Text.Trim.Length = 14 Then
                Dim Participante As New Participante(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringCENTRALIZADOR)
                If Participante.SelectItem(txtnrInscPrestador_InfoReemb.Text).Length = 0 Then

                    MsgBox("Participante não localizado", MsgBoxStyle.Information, "MENSAGEM")
                    txtnrInscPrestador_InfoReemb.Text = String.Empty

                End If
            Else
                txtnrInscPrestador_InfoReemb.Text = String.Empty
            End If

        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the InfoReemb grid layout from scratch. The DataSource is cleared first because a
    ''' DataGridView throws on Rows.Clear while it is data-bound; then the rows and columns are
    ''' removed and recreated. Each column's DataPropertyName matches its name, so the grid can also
    ''' be bound to a table with the same column names. The two hidden Sequencial columns hold the
    ''' keys that the delete and the parent link rely on.
    ''' </summary>
    Private Sub CriarColunasDataGridInfoReemb()
        DataGridInfoReemb.DataSource = Nothing
        DataGridInfoReemb.Rows.Clear()
        DataGridInfoReemb.Columns.Clear()

        DataGridInfoReemb.Columns.Add("Sequencial", "Sequencial")
        DataGridInfoReemb.Columns("Sequencial").DataPropertyName = "Sequencial"
        DataGridInfoReemb.Columns("Sequencial").Visible = False

        DataGridInfoReemb.Columns.Add("Sequencial_ideOpSaude", "Sequencial ideOpSaude")
        DataGridInfoReemb.Columns("Sequencial_ideOpSaude").DataPropertyName = "Sequencial_ideOpSaude"
        DataGridInfoReemb.Columns("Sequencial_ideOpSaude").Visible = False

        'Add Combo"Tipo de inscrição Prestador"
        Dim cmbtpInscPrestador As New DataGridViewComboBoxColumn
        ' The type column is a combo whose items come from CriaComboTpInsc. Cells store the
        ' getValue member and display getText, and DisplayStyle Nothing hides the drop-down button
        ' so the column reads like plain text.
        CriaComboTpInsc(cmbtpInscPrestador, Nothing)
        cmbtpInscPrestador.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        cmbtpInscPrestador.Name = "tpInscPrestador"
        cmbtpInscPrestador.HeaderText = "Tipo de inscrição Prestador"
        cmbtpInscPrestador.DisplayMember = "getText"
        cmbtpInscPrestador.ValueMember = "getValue"
        cmbtpInscPrestador.DataPropertyName = "tpInscPrestador"
        DataGridInfoReemb.Columns.Add(cmbtpInscPrestador)
        DataGridInfoReemb.Columns("tpInscPrestador").DataPropertyName = "tpInscPrestador"

        DataGridInfoReemb.Columns.Add("nrInscPrestador", "Inscrição do prestador")
        DataGridInfoReemb.Columns("nrInscPrestador").DataPropertyName = "nrInscPrestador"

        DataGridInfoReemb.Columns.Add("vlrReemb", "Valor do reembolso")
        DataGridInfoReemb.Columns("vlrReemb").DataPropertyName = "vlrReemb"

        DataGridInfoReemb.Columns.Add("vlrReembAnt", "Valor do reembolso relativo a anos anteriores")
        DataGridInfoReemb.Columns("vlrReembAnt").DataPropertyName = "vlrReembAnt"

        FormataGrid(DataGridInfoReemb, False)
    End Sub

    ''' <summary>
    ''' The loader reads CurrentRow, so the click is ignored when no row is selected.
    ''' </summary>
    Private Sub DataGridInfoReemb_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridInfoReemb.CellClick
        If DataGridInfoReemb.SelectedRows.Count = 0 Then
            Exit Sub
        End If
        CarregarInfoReembSelecionado()
    End Sub

    ''' <summary>
    ''' Copies the current InfoReemb row into the entry fields and enters alter mode with the type
    ''' and inscription locked. As in the operator section, only insert checks for duplicate
    ''' inscriptions, so the locked key fields keep an alter from creating a duplicate.
    ''' </summary>
    Private Sub CarregarInfoReembSelecionado()
        Try
            cmbtpInscPrestador_InfoReemb.SelectedValue = DataGridInfoReemb.CurrentRow.Cells("tpInscPrestador").Value
            txtnrInscPrestador_InfoReemb.Text = DataGridInfoReemb.CurrentRow.Cells("nrInscPrestador").Value
            txtvlrReemb_InfoReemb.Text = DataGridInfoReemb.CurrentRow.Cells("vlrReemb").Value
            txtvlrReembAnt_InfoReemb.Text = DataGridInfoReemb.CurrentRow.Cells("vlrReembAnt").Value

            AcaoInfoReemb = "A"
            cmbtpInscPrestador_InfoReemb.Enabled = False
            txtnrInscPrestador_InfoReemb.Enabled = False

        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Prepares an InfoReemb insert: the type combo goes back to its first item and the key fields
    ''' are unlocked.
    ''' </summary>
    Private Sub btnNovoInfoReemb_Click(sender As Object, e As EventArgs) Handles btnNovoInfoReemb.Click
        cmbtpInscPrestador_InfoReemb.SelectedIndex = 0
        txtnrInscPrestador_InfoReemb.Text = ""
        txtvlrReemb_InfoReemb.Text = ""
        txtvlrReembAnt_InfoReemb.Text = ""

        cmbtpInscPrestador_InfoReemb.Enabled = True
        txtnrInscPrestador_InfoReemb.Enabled = True

        AcaoInfoReemb = "I"
    End Sub

    Private Sub btnSalvarInfoReemb_Click(sender As Object, e As EventArgs) Handles btnSalvarInfoReemb.Click
        Dim Salvou As Boolean = SalvarAlteracaoInfoReemb()

        If Salvou = True Then
            btnNovoInfoReemb_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the operator delete: the action switches to "E" for the save
    ''' function and is restored if it returns False.
    ''' </summary>
    Private Sub btnExcluirInfoReemb_Click(sender As Object, e As EventArgs) Handles btnExcluirInfoReemb.Click
        Dim AcaoAnterior As String = AcaoInfoReemb
        AcaoInfoReemb = "E"

        Dim Salvou As Boolean = SalvarAlteracaoInfoReemb()

        If Salvou = True Then
            btnNovoInfoReemb_Click(sender, e)
        Else
            AcaoInfoReemb = AcaoAnterior
        End If
    End Sub

    ''' <summary>
    ''' Validates and applies the current InfoReemb action the same way as the operator save,
    ''' returning False on any early exit.
    ''' </summary>
    Private Function SalvarAlteracaoInfoReemb() As Boolean
        Try
            Dim DescricaoLOG As String = ""

            'VERIFICAR SE VALOR DO CAMPO EXIGIDO PELO LEIAUTE E FOI preenchido no formulário 
            If cmbtpInscPrestador_InfoReemb.SelectedValue.ToString = "1" And txtnrInscPrestador_InfoReemb.Text.Trim.Length <> 14 Then
                MsgBox("Tipo de inscrição do Prestador não é um CNPJ válido!", MsgBoxStyle.Information, "ATENÇÃO")
                Exit Function
            ElseIf cmbtpInscPrestador_InfoReemb.SelectedValue.ToString = "2" And txtnrInscPrestador_InfoReemb.Text.Trim.Length <> 11 Then
                MsgBox("Tipo de inscrição do Prestador não é um CPF válido!", MsgBoxStyle.Information, "ATENÇÃO")
                Exit Function
            End If

            ' Duplicate prestador inscriptions are checked across all rows of DataGridInfoReemb,
            ' regardless of their Sequencial_ideOpSaude.
            If AcaoInfoReemb = "I" Then
                If DataGridInfoReemb.Rows.Count > 0 Then
                    For i = 0 To DataGridInfoReemb.Rows.Count - 1
                        If txtnrInscPrestador_InfoReemb.Text.Trim = DataGridInfoReemb.Rows(i).Cells("nrInscPrestador").Value Then
                            MsgBox("Inscrição do Prestador já informado!", MsgBoxStyle.Information, "ATENÇÃO")
                            Exit Function
                        End If
                    Next
                End If
            End If

            Dim R4010 As New R4010Funcoes
            R4010.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            R4010.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            R4010.CaixaEntrada = CaixaEntrada

            R4010.Ano = dtpGeracao.Value.Year
            R4010.Mes = dtpGeracao.Value.Month
            R4010.ID = txtID.Text.Trim
            R4010.Usuario = MySettingsUsuarioLogin

            Dim NextSequencial As Integer
            If AcaoInfoReemb = "I" Then

                NextSequencial = ProximoSequencialGrid(DataGridInfoReemb)
                DataGridInfoReemb.Rows.Add()
                Dim ultimo_registro = DataGridInfoReemb.Rows.GetLastRow(DataGridViewElementStates.None)
                DataGridInfoReemb.Rows(ultimo_registro).Cells("Sequencial").Value = NextSequencial
                ' The new row is tied to its operator through txtSequencial_ideOpSaude, which
                ' CarregarIdeOpSaudeSelecionado fills. After Novo in the operator section, that
                ' field is empty.
                DataGridInfoReemb.Rows(ultimo_registro).Cells("Sequencial_ideOpSaude").Value = txtSequencial_ideOpSaude.Text
                DataGridInfoReemb.Rows(ultimo_registro).Cells("tpInscPrestador").Value = cmbtpInscPrestador_InfoReemb.SelectedValue.ToString
                DataGridInfoReemb.Rows(ultimo_registro).Cells("nrInscPrestador").Value = txtnrInscPrestador_InfoReemb.Text.Trim
                DataGridInfoReemb.Rows(ultimo_registro).Cells("vlrReemb").Value = txtvlrReemb_InfoReemb.Text.Trim
                DataGridInfoReemb.Rows(ultimo_registro).Cells("vlrReembAnt").Value = txtvlrReembAnt_InfoReemb.Text.Trim

                DescricaoLOG = "Informação de reembolso do titular do plano de saúde coletivo empresarial incluída manualmente"

            ElseIf AcaoInfoReemb = "A" Then
                If DataGridInfoReemb.SelectedRows.Count = 0 Then
                    MsgBox("Nenhum item selecionado para Salvar!", MsgBoxStyle.Information, "ATENÇÃO")
                    Exit Function
                End If
                DataGridInfoReemb.CurrentRow.Cells("tpInscPrestador").Value = cmbtpInscPrestador_InfoReemb.SelectedValue.ToString
                DataGridInfoReemb.CurrentRow.Cells("nrInscPrestador").Value = txtnrInscPrestador_InfoReemb.Text.Trim
                DataGridInfoReemb.CurrentRow.Cells("vlrReemb").Value = txtvlrReemb_InfoReemb.Text.Trim
                DataGridInfoReemb.CurrentRow.Cells("vlrReembAnt").Value = txtvlrReembAnt_InfoReemb.Text.Trim

                DescricaoLOG = "Informação de reembolso do titular do plano de saúde coletivo empresarial alterada manualmente"

            ElseIf AcaoInfoReemb = "E" Then
                If DataGridInfoReemb.SelectedRows.Count = 0 Then
                    MsgBox("Nenhum item selecionado para Excluir!", MsgBoxStyle.Information, "ATENÇÃO")
                    Exit Function
                End If

                ' Delete needs both keys: the parent Sequencial_ideOpSaude and the row's own
                ' Sequencial are passed to ExcluiRegistrosIDR4010InfoReemb before the grid row is
                ' removed.
                Dim SequencialIdeOpSaude As String = DataGridInfoReemb.CurrentRow.Cells("Sequencial_ideOpSaude").Value
                Dim Sequencial As String = DataGridInfoReemb.CurrentRow.Cells("Sequencial").Value

                R4010.ExcluiRegistrosIDR4010InfoReemb(SequencialIdeOpSaude, Sequencial)

                DataGridInfoReemb.Rows.RemoveAt(DataGridInfoReemb.CurrentRow.Index)

                DescricaoLOG = "Informação de reembolso do titular do plano de saúde coletivo empresarial excluída manualmente."
            End If


            ' As in the operator section, only insert and alter save the whole grid.
            If AcaoInfoReemb <> "E" Then
                R4010.SalvaGridR4010InfoReemb(DataGridInfoReemb)
            End If

            'Grava LOG para Rastreabilidade
            Dim Rf As New TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            ' Logged with the InfoReemb action letter, so the trail shows whether "I", "A" or "E"
            ' produced the change.
            Rf.GravaLogREINF(R4010.SQL, "TELA R-4010", MySettingsUsuarioLogin, "R4010", DescricaoLOG, R4010.ID, AcaoInfoReemb)

            ExigirSalvarEventoGeral = True

            Return True
        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try

    End Function

#End Region

#Region "tab Informações detalhadas de retenção na fonte pelo contratado do plano privado, coletivo empresarial, de assistência à saúde"

    'SEÇÃO InfoDependPl
    Private Sub txtcpfDep_InfoDependPl_LostFocus(sender As Object, e As EventArgs) Handles txtcpfDep_InfoDependPl.LostFocus
        ' Applies the same lookup rule as the prestador field, but only an 11-character value is
        ' accepted. Any other trimmed length clears the field, and an 11-character value that
        ' Participante.SelectItem does not find is cleared with a message.
        Try

            If txtcpfDep_InfoDependPl.Text.Trim.Length = 11 Then
                Dim Participante As New Participante(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringCENTRALIZADOR)
                If Participante.SelectItem(txtcpfDep_InfoDependPl.Text).Length = 0 Then
                    MsgBox("Participante não localizado", MsgBoxStyle.Information, "MENSAGEM")
                    txtcpfDep_InfoDependPl.Text = String.Empty
                End If
            Else
                txtcpfDep_InfoDependPl.Text = String.Empty
            End If
        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the dependent grid the same way as the InfoReemb grid: it unbinds the grid and
    ''' clears rows and columns, then adds the hidden key columns and the visible cpfDep and
    ''' vlrSaude columns, whose DataPropertyName matches their names. FormataGrid then styles the
    ''' grid.
    ''' </summary>
    Private Sub CriarColunasDataGridInfoDependPl()
        DataGridInfoDependPl.DataSource = Nothing
        DataGridInfoDependPl.Rows.Clear()
        DataGridInfoDependPl.Columns.Clear()

        DataGridInfoDependPl.Columns.Add("Sequencial", "Sequencial")
        DataGridInfoDependPl.Columns("Sequencial").DataPropertyName = "Sequencial"
        DataGridInfoDependPl.Columns("Sequencial").Visible = False
        DataGridInfoDependPl.Columns.Add("Sequencial_ideOpSaude", "Sequencial ideOpSaude")
        DataGridInfoDependPl.Columns("Sequencial_ideOpSaude").DataPropertyName = "Sequencial_ideOpSaude"
        DataGridInfoDependPl.Columns("Sequencial_ideOpSaude").Visible = False

        DataGridInfoDependPl.Columns.Add("cpfDep", "CPF do dependente")
        DataGridInfoDependPl.Columns("cpfDep").DataPropertyName = "cpfDep"

        DataGridInfoDependPl.Columns.Add("vlrSaude", "Valor relativo a dedução")
        DataGridInfoDependPl.Columns("vlrSaude").DataPropertyName = "vlrSaude"

        FormataGrid(DataGridInfoDependPl, False)
    End Sub

#End Region

End Class
