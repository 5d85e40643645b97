' Manages three editable sub-grids on the R-4010 form: deduction details, beneficiaries or
' dependents attached to a deduction, and exempt income. Each sub-grid follows the same cycle.
' Clicking a row loads its fields and sets the section's action to "A". The Novo button clears the
' fields and sets "I". The Excluir button sets "E" for one pass of the save routine. The save
' routine checks the input and then changes the grid. It saves through R4010Funcoes and writes a
' REINF log entry, then sets ExigirSalvarEventoGeral. The action fields and the txtSequencial_*
' boxes are form state shared by these routines, so the action must be set before a save is
' called.
Partial Public Class R4010
    Inherits System.Windows.Forms.Form

    'Variáveis publicas cruzadas entre funções

    'Variáveis globais escopo parcial Classe R4010

#Region "Rotinas de DetDed"
    ''' <summary>
    ''' Validates the deduction fields, applies the current AcaoDetDed to DataGridDetDed, and saves.
    ''' Every early Exit Function returns False, because the result is set only at the end of the
    ''' Try. Callers can therefore treat False as "nothing changed".
    ''' </summary>
    Private Function SalvarAlteracaoDetDed() As Boolean
        Try
            Dim LogVerificacao = ""

            ' An empty selected value means no nature-of-income code was chosen. The check reads
            ' cmbnatRend, although that value is not stored in any cell below.
            If cmbnatRend.SelectedValue.ToString = "" Then
                MsgBox("Informe o Código da natureza do rendimento!", vbInformation, "ATENÇÃO")
                Exit Function
            End If

            If cmbindTpDeducao_DetDed.SelectedValue.ToString = "" Then
                MsgBox("Informe o Indicativo do tipo de dedução!", vbInformation, "ATENÇÃO")
                Exit Function
            End If

            If Funcoes.MyVal(txtvlrDeducao_DetDed.Text) = 0 Then
                MsgBox("Valor da dedução do rendimento tributável deve ser maior que zero!", vbInformation, "ATENÇÃO")
                Exit Function
            End If

            ' The entity registration number is required only when the checkbox is ticked. When
            ' the box is clear, whatever is in the box is still stored in nrInscPrevComp.
            If chkinfoEntid_DetDed.Checked And txtnrInscPrevComp_DetDed.Text = "" Then
                MsgBox("Número de inscrição da entidade de previdência complementar obrigatória e exclusiva se indicado que Possui informações da entidade de previdência complementar!", vbInformation, "ATENÇÃO")
                Exit Function
            End If

            ' The duplicate check runs only on insert. Each deduction type may appear once,
            ' compared against every row currently in the grid.
            If AcaoDetDed = "I" Then
                If DataGridDetDed.Rows.Count > 0 Then
                    For x As Integer = 0 To DataGridDetDed.Rows.Count - 1
                        If cmbindTpDeducao_DetDed.SelectedValue.ToString = DataGridDetDed.Rows(x).Cells("indTpDeducao").Value Then
                            MsgBox("Indicativo do tipo de dedução já informado!", vbInformation, "ATENÇÃO")
                            Exit Function
                        End If
                    Next
                End If
            End If

            ' Gives the persistence object the connections and the target period, taken from the
            ' generation date (for example, a date in March 2024 gives Ano 2024 and Mes 3). It
            ' also receives the record ID and the logged-in user.
            Dim R4010 As New TORROREXFuncoes.R4010Funcoes
            R4010.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            R4010.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            R4010.CaixaEntrada = CaixaEntrada
            R4010.Ano = dtpGeracao.Value.Year
            R4010.Mes = dtpGeracao.Value.Month

            R4010.ID = txtID.Text.Trim
            R4010.Usuario = MySettingsUsuarioLogin

            Dim Sequencial As Integer
            Dim NomeLinhaGrid As String

            ' On insert, the sequence number comes from ProximoSequencialGrid for this grid before
            ' the empty row is added, so the new row does not affect the value.
            If AcaoDetDed = "I" Then
                Sequencial = ProximoSequencialGrid(DataGridDetDed)
                DataGridDetDed.Rows.Add()
                ' Holds the index of the added row as text. Implicit conversion turns it back into
                ' an Integer for the Rows indexer below.
                NomeLinhaGrid = DataGridDetDed.Rows.GetLastRow(DataGridViewElementStates.None)
                DataGridDetDed.Rows(NomeLinhaGrid).Cells("Sequencial").Value = Sequencial
                ' The parent keys come from the currently selected payment on the form. They link
                ' the new deduction to its idePgto/infoPgto record.
                DataGridDetDed.Rows(NomeLinhaGrid).Cells("Sequencial_idePgto").Value = txtSequencial_idePgto.Text
                DataGridDetDed.Rows(NomeLinhaGrid).Cells("Sequencial_infoPgto").Value = txtSequencial_infoPgto.Text
                DataGridDetDed.Rows(NomeLinhaGrid).Cells("indTpDeducao").Value = cmbindTpDeducao_DetDed.SelectedValue.ToString
                DataGridDetDed.Rows(NomeLinhaGrid).Cells("vlrDeducao").Value = txtvlrDeducao_DetDed.Text.Trim
                ' The checkbox is stored as "S" or "N", not as a Boolean.
                DataGridDetDed.Rows(NomeLinhaGrid).Cells("infoEntid").Value = IIf(chkinfoEntid_DetDed.Checked = True, "S", "N")
                DataGridDetDed.Rows(NomeLinhaGrid).Cells("nrInscPrevComp").Value = txtnrInscPrevComp_DetDed.Text.Trim
                DataGridDetDed.Rows(NomeLinhaGrid).Cells("vlrPatrocFunp").Value = txtvlrPatrocFunp_DetDed.Text.Trim
                LogVerificacao = "Informações relativas às deduções do rendimento tributável incluída manualmente"
            ElseIf AcaoDetDed = "A" Then
                ' The guard checks SelectedRows, but the edits below write into CurrentRow.
                If DataGridDetDed.SelectedRows.Count = 0 Then
                    MsgBox("Nenhum item selecionado para Salvar!", vbInformation, "ATENÇÃO")
                    Exit Function
                End If
                ' Only the data cells are rewritten. Sequencial and the parent keys stay the same,
                ' so the row keeps its identity for the grid save.
                DataGridDetDed.CurrentRow.Cells("indTpDeducao").Value = cmbindTpDeducao_DetDed.SelectedValue.ToString
                DataGridDetDed.CurrentRow.Cells("vlrDeducao").Value = txtvlrDeducao_DetDed.Text.Trim
                DataGridDetDed.CurrentRow.Cells("infoEntid").Value = IIf(chkinfoEntid_DetDed.Checked = True, "S", "N")
                DataGridDetDed.CurrentRow.Cells("nrInscPrevComp").Value = txtnrInscPrevComp_DetDed.Text.Trim
                DataGridDetDed.CurrentRow.Cells("vlrPatrocFunp").Value = txtvlrPatrocFunp_DetDed.Text.Trim
                LogVerificacao = "Informações relativas às deduções do rendimento tributável alterada manualmente"
            ElseIf AcaoDetDed = "E" Then
                If DataGridDetDed.SelectedRows.Count = 0 Then
                    MsgBox("Nenhum item selecionado para Excluir!", vbInformation, "ATENÇÃO")
                    Exit Function
                End If
                Dim varSequencial_idePgto As String
                Dim varSequencial_infoPgto As String
                Dim varSequencial As String
                varSequencial_idePgto = DataGridDetDed.CurrentRow.Cells("Sequencial_idePgto").Value
                varSequencial_infoPgto = DataGridDetDed.CurrentRow.Cells("Sequencial_infoPgto").Value
                varSequencial = DataGridDetDed.CurrentRow.Cells("Sequencial").Value
                ' The database delete runs before the grid row is removed. If it throws, the Catch
                ' skips RemoveAt and the row stays visible.
                R4010.ExcluiRegistrosIDR4010DetDed(varSequencial_idePgto, varSequencial_infoPgto, varSequencial)
                DataGridDetDed.Rows.RemoveAt(DataGridDetDed.CurrentRow.Index)
                LogVerificacao = "Informações relativas às deduções do rendimento tributável excluída manualmente. Sequencial: " & varSequencial
            End If
            ' Insert and alter save the whole grid. A delete has already been persisted by its own
            ' call, so the grid save is skipped.
            If AcaoDetDed <> "E" Then
                R4010.SalvaGridR4010DetDed(DataGridDetDed)
            End If
            Dim funcoesREINF As TORROREXFuncoes.TORROREXReinfPrincipalFuncoes = New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            ' R4010.SQL is passed as it stands after the preceding save or delete call. It is
            ' logged with the screen name, user, message, record ID and action letter.
            funcoesREINF.GravaLogREINF(R4010.SQL, "TELA R-4010", MySettingsUsuarioLogin, "R4010", LogVerificacao, R4010.ID, AcaoDetDed)

            ' Marks the whole event as changed, so that it also needs a general save.
            ExigirSalvarEventoGeral = True

            SalvarAlteracaoDetDed = True
        Catch ex As Exception
            ' Any exception from the grid writes, the database calls or the log returns False and
            ' shows the message. Grid edits made before the failure are not reverted.
            SalvarAlteracaoDetDed = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Function

#End Region
#Region "Rotinas de BenefPen_DetDed"
    ''' <summary>
    ''' Checks the typed CPF when the field loses focus. Only text that trims to exactly 11
    ''' characters is looked up. Anything else is cleared, so a CPF typed with dots and a dash (14
    ''' characters) is wiped.
    ''' </summary>
    Private Sub txtcpfDep_DetDed_LostFocus(sender As Object, e As EventArgs) Handles txtcpfDep_DetDed.LostFocus
        Try
            If txtcpfDep_DetDed.Text.Trim.Length = 11 Then
                Dim participante As New TORROREXFuncoes.Participante(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringCENTRALIZADOR)
                ' An empty result from SelectItem means no participant has that CPF, so the field
                ' is cleared to block saving an unknown person.
                If participante.SelectItem(txtcpfDep_DetDed.Text).Length = 0 Then
                    MsgBox("Participante não localizado", vbInformation, "MENSAGEM")
                    txtcpfDep_DetDed.Text = String.Empty
                End If
            Else
                txtcpfDep_DetDed.Text = String.Empty
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the beneficiary grid's columns from scratch. The column names match the cell names
    ''' that the save and load routines use, and DataPropertyName lets a later DataSource fill them
    ''' by field name.
    ''' </summary>
    Private Sub CriarColunasDataGridBenefPen_DetDed()
        ' The binding must be removed first. Rows.Clear on a data-bound DataGridView throws
        ' InvalidOperationException.
        DataGridBenefPen_DetDed.DataSource = Nothing
        DataGridBenefPen_DetDed.Rows.Clear()
        DataGridBenefPen_DetDed.Columns.Clear()

        ' The four key columns (row, payment, payment info and parent deduction) are hidden. They
        ' are still needed for deletes and grid saves.
        DataGridBenefPen_DetDed.Columns.Add("Sequencial", "Sequencial")
        DataGridBenefPen_DetDed.Columns("Sequencial").DataPropertyName = "Sequencial"
        DataGridBenefPen_DetDed.Columns("Sequencial").Visible = False

        DataGridBenefPen_DetDed.Columns.Add("Sequencial_idePgto", "Sequencial idePgto")
        DataGridBenefPen_DetDed.Columns("Sequencial_idePgto").DataPropertyName = "Sequencial_idePgto"
        DataGridBenefPen_DetDed.Columns("Sequencial_idePgto").Visible = False

        DataGridBenefPen_DetDed.Columns.Add("Sequencial_infoPgto", "Sequencial infoPgto")
        DataGridBenefPen_DetDed.Columns("Sequencial_infoPgto").DataPropertyName = "Sequencial_infoPgto"
        DataGridBenefPen_DetDed.Columns("Sequencial_infoPgto").Visible = False

        DataGridBenefPen_DetDed.Columns.Add("Sequencial_detDed", "Sequencial detDed")
        DataGridBenefPen_DetDed.Columns("Sequencial_detDed").DataPropertyName = "Sequencial_detDed"
        DataGridBenefPen_DetDed.Columns("Sequencial_detDed").Visible = False

        DataGridBenefPen_DetDed.Columns.Add("cpfDep", "CPF do dependente/beneficiário")
        DataGridBenefPen_DetDed.Columns("cpfDep").DataPropertyName = "cpfDep"

        DataGridBenefPen_DetDed.Columns.Add("vlrDepen", "Valor da dedução")
        DataGridBenefPen_DetDed.Columns("vlrDepen").DataPropertyName = "vlrDepen"

        FormataGrid(DataGridBenefPen_DetDed, False)

    End Sub
    ''' <summary>
    ''' With no row selected there is nothing to load, so the click is ignored.
    ''' </summary>
    Private Sub DataGridBenefPen_DetDed_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridBenefPen_DetDed.CellClick
        If DataGridBenefPen_DetDed.SelectedRows.Count = 0 Then
            Exit Sub
        End If
        CarregarBenefPen_DetDedSelecionado()
    End Sub
    ''' <summary>
    ''' Copies the clicked row into the edit boxes and switches to alter mode. The CPF box is
    ''' disabled, so a row's CPF cannot change while it is being edited.
    ''' </summary>
    Private Sub CarregarBenefPen_DetDedSelecionado()
        Try
            ' If a cell value cannot be converted to text, the Catch shows the message before the
            ' action is changed.
            txtcpfDep_DetDed.Text = DataGridBenefPen_DetDed.CurrentRow.Cells("cpfDep").Value
            txtvlrDepen_DetDed.Text = DataGridBenefPen_DetDed.CurrentRow.Cells("vlrDepen").Value
            AcaoBenefPen_DetDed = "A"
            txtcpfDep_DetDed.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub
    ''' <summary>
    ''' Resets to insert mode and re-enables the CPF box that alter mode disabled.
    ''' </summary>
    Private Sub btnNovoBenefPen_DetDed_Click(sender As Object, e As EventArgs) Handles btnNovoBenefPen_DetDed.Click
        txtcpfDep_DetDed.Text = ""
        txtvlrDepen_DetDed.Text = ""
        txtcpfDep_DetDed.Enabled = True
        AcaoBenefPen_DetDed = "I"
    End Sub
    ''' <summary>
    ''' Clears the fields only after a successful save. On failure the typed values stay so they can
    ''' be corrected.
    ''' </summary>
    Private Sub btnSalvarBenefPen_DetDed_Click(sender As Object, e As EventArgs) Handles btnSalvarBenefPen_DetDed.Click
        If SalvarAlteracaoBenefPen_DetDed() Then
            btnNovoBenefPen_DetDed_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Runs the delete through the save routine with action "E". If the delete fails, the previous
    ''' action is restored so that an edit or insert in progress is not lost.
    ''' </summary>
    Private Sub btnExcluirBenefPen_DetDed_Click(sender As Object, e As EventArgs) Handles btnExcluirBenefPen_DetDed.Click
        Dim AcaoAnterior As String = AcaoBenefPen_DetDed
        AcaoBenefPen_DetDed = "E"

        If SalvarAlteracaoBenefPen_DetDed() Then
            btnNovoBenefPen_DetDed_Click(sender, e)
        Else
            AcaoBenefPen_DetDed = AcaoAnterior
        End If
    End Sub
    ''' <summary>
    ''' Does for beneficiaries what SalvarAlteracaoDetDed does for deductions. It is keyed by CPF
    ''' and also carries the parent deduction's sequence (Sequencial_detDed).
    ''' </summary>
    Private Function SalvarAlteracaoBenefPen_DetDed() As Boolean
        Try
            Dim LogVerificacao = ""

            If txtcpfDep_DetDed.Text.Trim.Length = 0 Then
                MsgBox("Informe o Número do CPF do dependente/beneficiário da pensão alimentícia!", vbInformation, "ATENÇÃO")
                Exit Function
            End If

            ' A value that Funcoes.MyVal reads as zero blocks the save.
            If Funcoes.MyVal(txtvlrDepen_DetDed.Text) = 0 Then
                MsgBox("Valor da dedução relativa a dependentes ou a pensão alimentícia deve ser maior que zero!", vbInformation, "ATENÇÃO")
                Exit Function
            End If

            If AcaoBenefPen_DetDed = "I" Then
                If DataGridBenefPen_DetDed.Rows.Count > 0 Then
                    For x As Integer = 0 To DataGridBenefPen_DetDed.Rows.Count - 1
                        ' The duplicate check compares the trimmed CPF with each row's cell,
                        ' whatever parent keys that row carries.
                        If txtcpfDep_DetDed.Text.Trim = DataGridBenefPen_DetDed.Rows(x).Cells("cpfDep").Value Then
                            MsgBox("CPF do dependente/beneficiário já informado!", vbInformation, "ATENÇÃO")
                            Exit Function
                        End If
                    Next
                End If
            End If

            Dim R4010 As New TORROREXFuncoes.R4010Funcoes
            R4010.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            R4010.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            R4010.CaixaEntrada = CaixaEntrada
            R4010.Ano = dtpGeracao.Value.Year
            R4010.Mes = dtpGeracao.Value.Month

            R4010.ID = txtID.Text.Trim
            R4010.Usuario = MySettingsUsuarioLogin

            Dim Sequencial As Integer
            Dim NomeLinhaGrid As String

            If AcaoBenefPen_DetDed = "I" Then
                Sequencial = ProximoSequencialGrid(DataGridBenefPen_DetDed)
                DataGridBenefPen_DetDed.Rows.Add()
                NomeLinhaGrid = DataGridBenefPen_DetDed.Rows.GetLastRow(DataGridViewElementStates.None)
                DataGridBenefPen_DetDed.Rows(NomeLinhaGrid).Cells("Sequencial").Value = Sequencial
                DataGridBenefPen_DetDed.Rows(NomeLinhaGrid).Cells("Sequencial_idePgto").Value = txtSequencial_idePgto.Text
                DataGridBenefPen_DetDed.Rows(NomeLinhaGrid).Cells("Sequencial_infoPgto").Value = txtSequencial_infoPgto.Text
                ' This third key ties the beneficiary to the deduction it belongs to, in addition
                ' to the payment keys.
                DataGridBenefPen_DetDed.Rows(NomeLinhaGrid).Cells("Sequencial_detDed").Value = txtSequencial_detDed.Text
                DataGridBenefPen_DetDed.Rows(NomeLinhaGrid).Cells("cpfDep").Value = txtcpfDep_DetDed.Text.Trim
                DataGridBenefPen_DetDed.Rows(NomeLinhaGrid).Cells("vlrDepen").Value = txtvlrDepen_DetDed.Text.Trim

                LogVerificacao = "Rendimentos isentos ou não tributáveis incluída manualmente"
            ElseIf AcaoBenefPen_DetDed = "A" Then
                If DataGridBenefPen_DetDed.SelectedRows.Count = 0 Then
                    MsgBox("Nenhum item selecionado para Salvar!", vbInformation, "ATENÇÃO")
                    Exit Function
                End If
                ' In alter mode the CPF box is disabled, so this writes back the value that was
                ' loaded.
                DataGridBenefPen_DetDed.CurrentRow.Cells("cpfDep").Value = txtcpfDep_DetDed.Text.Trim
                DataGridBenefPen_DetDed.CurrentRow.Cells("vlrDepen").Value = txtvlrDepen_DetDed.Text.Trim

                LogVerificacao = "Rendimentos isentos ou não tributáveis alterada manualmente"
            ElseIf AcaoBenefPen_DetDed = "E" Then
                If DataGridBenefPen_DetDed.SelectedRows.Count = 0 Then
                    MsgBox("Nenhum item selecionado para Excluir!", vbInformation, "ATENÇÃO")
                    Exit Function
                End If
                Dim varSequencial_idePgto As String
                Dim varSequencial_infoPgto As String
                Dim varSequencial_detDed As String
                Dim varSequencial As String
                varSequencial_idePgto = DataGridBenefPen_DetDed.CurrentRow.Cells("Sequencial_idePgto").Value
                varSequencial_infoPgto = DataGridBenefPen_DetDed.CurrentRow.Cells("Sequencial_infoPgto").Value
                varSequencial_detDed = DataGridBenefPen_DetDed.CurrentRow.Cells("Sequencial_detDed").Value
                varSequencial = DataGridBenefPen_DetDed.CurrentRow.Cells("Sequencial").Value

                ' All four keys identify the database record to remove before the grid row is
                ' dropped.
                R4010.ExcluiRegistrosIDR4010DetDedBenefPen(varSequencial_idePgto, varSequencial_infoPgto, varSequencial_detDed, varSequencial)

                DataGridBenefPen_DetDed.Rows.RemoveAt(DataGridBenefPen_DetDed.CurrentRow.Index)

                LogVerificacao = "Rendimentos isentos ou não tributáveis excluída manualmente."
            End If
            If AcaoBenefPen_DetDed <> "E" Then
                ' Insert and alter persist the whole beneficiary grid, as in the deduction
                ' section.
                R4010.SalvaGridR4010DetDedBenefPen(DataGridBenefPen_DetDed)
            End If
            Dim funcoesREINF As TORROREXFuncoes.TORROREXReinfPrincipalFuncoes = New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            funcoesREINF.GravaLogREINF(R4010.SQL, "TELA R-4010", MySettingsUsuarioLogin, "R4010", LogVerificacao, R4010.ID, AcaoBenefPen_DetDed)

            ExigirSalvarEventoGeral = True

            SalvarAlteracaoBenefPen_DetDed = True
        Catch ex As Exception
            SalvarAlteracaoBenefPen_DetDed = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Function



#End Region
#Region "Rotinas de RendIsento"
    ''' <summary>
    ''' Builds the 12 exemption-type choices as pairs of description and code, where the code string
    ''' is the stored value. They are bound to a grid combo column if one is given, otherwise to a
    ''' plain ComboBox.
    ''' </summary>
    Public Function CriaComboTpIsencao(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox) As Boolean
        CriaComboTpIsencao = False
        Dim listaItens As New TORROREXFuncoes.ComboItem

        listaItens.add("1 - Parcela isenta 65 anos", "1")
        listaItens.add("2 - Diária de viagem", "2")
        listaItens.add("3 - Indenização e rescisão de contrato, inclusive a título de PDV e acidentes de trabalho", "3")
        listaItens.add("4 - Abono pecuniário", "4")
        listaItens.add("5 - Valores pagos a titular ou sócio de microempresa ou empresa de pequeno porte, exceto pró-labore, alugueis e serviços prestados", "5")
        listaItens.add("6 - Pensão, aposentadoria ou reforma por moléstia grave ou acidente em serviço", "6")
        listaItens.add("7 - Complementação de aposentadoria, correspondente às contribuições efetuadas no período de 01/01/1989 a 31/12/1995", "7")
        listaItens.add("8 - Ajuda de custo", "8")
        listaItens.add("9 - Rendimentos pagos sem retenção do IR na fonte - Lei 10.833/2003", "9")
        listaItens.add("10 – Juros de mora recebidos, devidos pelo atraso no pagamento de remuneração por exercício de emprego, cargo ou função", "10")
        listaItens.add("11 – Resgate de previdência complementar por portador de moléstia grave", "11")
        listaItens.add("99 - Outros (especificar)", "99")

        ' The grid column wins when both targets are passed. If both are Nothing, nothing is
        ' bound, but the function still returns True.
        If Not combogrid Is Nothing Then
            listaItens.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            listaItens.Bind(combobox)
        End If
        CriaComboTpIsencao = True
    End Function
    ''' <summary>
    ''' Rebuilds the exempt-income grid. The three key columns are hidden, and tpIsencao is a combo
    ''' column so that a stored code such as "99" shows its description.
    ''' </summary>
    Private Sub CriarColunasDataGridRendIsento()
        DataGridRendIsento.DataSource = Nothing
        DataGridRendIsento.Rows.Clear()
        DataGridRendIsento.Columns.Clear()

        DataGridRendIsento.Columns.Add("Sequencial", "Sequencial")
        DataGridRendIsento.Columns("Sequencial").DataPropertyName = "Sequencial"
        DataGridRendIsento.Columns("Sequencial").Visible = False

        DataGridRendIsento.Columns.Add("Sequencial_idePgto", "Sequencial idePgto")
        DataGridRendIsento.Columns("Sequencial_idePgto").DataPropertyName = "Sequencial_idePgto"
        DataGridRendIsento.Columns("Sequencial_idePgto").Visible = False

        DataGridRendIsento.Columns.Add("Sequencial_infoPgto", "Sequencial infoPgto")
        DataGridRendIsento.Columns("Sequencial_infoPgto").DataPropertyName = "Sequencial_infoPgto"
        DataGridRendIsento.Columns("Sequencial_infoPgto").Visible = False

        Dim ComboTpIsencao As New DataGridViewComboBoxColumn
        ' The items are bound to the column before its name and members are set. It is added to
        ' the grid only after that setup.
        CriaComboTpIsencao(ComboTpIsencao, Nothing)
        ' With no drop-down button drawn, the combo cell looks like plain text while still showing
        ' the description for its code.
        ComboTpIsencao.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        ComboTpIsencao.Name = "tpIsencao"
        ComboTpIsencao.HeaderText = "Tipo de Isenção"
        ' These member names must match the ComboItem properties that hold the display text and
        ' the code. Otherwise the cell cannot map a stored value to a description.
        ComboTpIsencao.DisplayMember = "getText"
        ComboTpIsencao.ValueMember = "getValue"
        ComboTpIsencao.DataPropertyName = "tpIsencao"

        DataGridRendIsento.Columns.Add(ComboTpIsencao)
        DataGridRendIsento.Columns("tpIsencao").DataPropertyName = "tpIsencao"

        DataGridRendIsento.Columns.Add("vlrIsento", "Valor da parcela isenta")
        DataGridRendIsento.Columns("vlrIsento").DataPropertyName = "vlrIsento"

        DataGridRendIsento.Columns.Add("descRendimento", "Descrição do rendimento")
        DataGridRendIsento.Columns("descRendimento").DataPropertyName = "descRendimento"

        DataGridRendIsento.Columns.Add("dtLaudo", "Data da moléstia")
        DataGridRendIsento.Columns("dtLaudo").DataPropertyName = "dtLaudo"

        FormataGrid(DataGridRendIsento, False)
    End Sub
    ''' <summary>
    ''' Ignores clicks when no row is selected, as the beneficiary grid does.
    ''' </summary>
    Private Sub DataGridRendIsento_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridRendIsento.CellClick
        If DataGridRendIsento.SelectedRows.Count = 0 Then
            Exit Sub
        End If
        CarregarRendIsentoSelecionado()
    End Sub
    Private Sub CarregarRendIsentoSelecionado()
        Try
            ' SelectedValue must match one of the string codes. A blank date cell (the date is
            ' optional) shows the generation date, as Novo does; any other must hold a Date, or
            ' the assignment throws. In that case the action stays as it was and the Catch shows
            ' the message.
            cmbtpIsencao.SelectedValue = DataGridRendIsento.CurrentRow.Cells("tpIsencao").Value
            txtvlrIsento.Text = DataGridRendIsento.CurrentRow.Cells("vlrIsento").Value
            txtdescRendimento.Text = DataGridRendIsento.CurrentRow.Cells("descRendimento").Value
            dtpdtLaudo.Value = If(Celula(DataGridRendIsento.CurrentRow, "dtLaudo") = "", dtpGeracao.Value, DataGridRendIsento.CurrentRow.Cells("dtLaudo").Value)
            ' The exemption type is locked once a row is loaded, as the CPF is in the beneficiary
            ' section.
            AcaoRendIsento = "A"
            cmbtpIsencao.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub
    Private Sub btnNovoRendIsento_Click(sender As Object, e As EventArgs) Handles btnNovoRendIsento.Click
        ' Index 0 selects the first item in the list, so a new entry always starts with a type
        ' chosen rather than blank.
        cmbtpIsencao.SelectedIndex = 0
        txtvlrIsento.Text = ""
        txtdescRendimento.Text = ""
        ' The optional report date starts at the generation date, matching what the loader shows
        ' for a blank date cell.
        dtpdtLaudo.Value = dtpGeracao.Value
        cmbtpIsencao.Enabled = True
        AcaoRendIsento = "I"
    End Sub
    ''' <summary>
    ''' Resets to insert mode only when the save reports success.
    ''' </summary>
    Private Sub btnSalvarRendIsento_Click(sender As Object, e As EventArgs) Handles btnSalvarRendIsento.Click
        If SalvarAlteracaoRendIsento() Then
            btnNovoRendIsento_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Delete goes through the same save routine with action E. On success, the form resets to
    ''' insert mode; on failure, the action goes back to what it was.
    ''' </summary>
    Private Sub btnExcluirRendIsento_Click(sender As Object, e As EventArgs) Handles btnExcluirRendIsento.Click
        Dim AcaoAnterior As String = AcaoRendIsento
        AcaoRendIsento = "E"

        If SalvarAlteracaoRendIsento() Then
            btnNovoRendIsento_Click(sender, e)
        Else
            AcaoRendIsento = AcaoAnterior
        End If
    End Sub

#End Region
End Class
