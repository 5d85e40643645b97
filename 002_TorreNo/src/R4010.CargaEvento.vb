' Keeps the record form for the year and month in dtpGeracao in step with the database, and passes
' all reads, deletes and log writes to R4010Funcoes and the Reinf helper objects, each set up with
' the form's connection strings and CaixaEntrada. Clicking a row in the main grid first asks
' ValidarAcaoSalvarGeral for leave to go on. LimpaTela then rebuilds every sub-grid and resets the
' inputs, and CarregaEventoSelecionado fills the fields and appends rows for dependants, payments
' and health operators. The dependants sub-grid is edited through the AcaoIdeDep code ("I" insert,
' "A" alter, "E" delete), which SalvarAlteracaoIdeDep reads. Money text boxes are reformatted to
' two decimals whenever they lose focus.
Partial Public Class R4010
    Inherits System.Windows.Forms.Form


    Private Sub btnExcluirEvento_Click(sender As Object, e As EventArgs) Handles btnExcluirEvento.Click

        Try

            ' Both sides of And are always evaluated, and the sub exits only when no grid row is
            ' selected and no general save is pending. Deletion is keyed by txtID, not by the
            ' selected row, so a pending record can be deleted with nothing selected in the grid.
            If (DataGridEventosPagamentos.SelectedRows.Count = 0 And Not ExigirSalvarEventoGeral) Then
                MsgBox("Não existem linhas para excluir!", MsgBoxStyle.Information, "ERRO")
                Exit Sub
            End If
            If MsgBox("O registro será excluído. Deseja continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ATENÇÃO") = MsgBoxResult.No Then
                Exit Sub
            End If

            ' The record is found by its ID together with the year and month of dtpGeracao. The
            ' same ID in another period is not touched.
            Dim EventoR4010 As New TORROREXFuncoes.R4010Funcoes

            EventoR4010.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            EventoR4010.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            EventoR4010.CaixaEntrada = CaixaEntrada
            EventoR4010.Ano = dtpGeracao.Value.Year
            EventoR4010.Mes = dtpGeracao.Value.Month
            EventoR4010.ID = txtID.Text.Trim
            EventoR4010.ExcluiRegistroIDR4010()

            ' Logging must follow ExcluiRegistroIDR4010 because it records EventoR4010.SQL, the
            ' statement the delete left on the object. The "E" argument marks the log entry as a
            ' deletion.
            Dim reinf As New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            reinf.GravaLogREINF(EventoR4010.SQL, "TELA R-4010", MySettingsUsuarioLogin, "R4010", "REGISTRO " & EventoR4010.ID & " EXCLUÍDO PELA OPÇÃO DE EXCLUIR REGISTRO.", EventoR4010.ID, "E")

            MsgBox("Excluído com sucesso!", MsgBoxStyle.Information, "MENSAGEM")

            ' The pending-save flag is cleared before the form is reset and the list refreshed,
            ' because the deleted record no longer has anything to save.
            ExigirSalvarEventoGeral = False
            btnNovoEvento_Click(sender, e)
            btnRefreshEventos_Click(sender, e)

        Catch ex As Exception
            ' Any failure, whether in the delete or in the log write, ends here. If the log write
            ' fails after the delete succeeded, the form is not reset or refreshed.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

    End Sub

    Private Sub DataGridEventosPagamentos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridEventosPagamentos.CellClick

        If DataGridEventosPagamentos.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        ' When ValidarAcaoSalvarGeral returns False, the form keeps its current content and the
        ' clicked record is not loaded.
        If Not ValidarAcaoSalvarGeral() Then
            Exit Sub
        End If

        ' Clearing must come first. The loaders below only append rows, so without LimpaTela
        ' rebuilding the sub-grids the rows of earlier records would pile up.
        LimpaTela()
        CarregaEventoSelecionado()

    End Sub

    Private Sub CarregaEventoSelecionado()

        Try

            ' The ID comes from CurrentRow, the row holding the focused cell. A null ID cell
            ' throws on ToString, and the message is shown by the Catch below.
            Dim Id As String = DataGridEventosPagamentos.CurrentRow.Cells("ID").Value.ToString.Trim

            Dim ReinfR4010 As New TORROREXFuncoes.R4010Funcoes
            ReinfR4010.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            ReinfR4010.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            ReinfR4010.CaixaEntrada = CaixaEntrada
            ReinfR4010.Ano = dtpGeracao.Value.Year
            ReinfR4010.Mes = dtpGeracao.Value.Month
            ReinfR4010.ID = Id
            ' Fills the object's header properties and the three DataSets read below, for the
            ' given ID and period.
            ReinfR4010.BuscaRegistroIDR4010()


            txtID.Text = Id
            cmbIndRetif.SelectedValue = ReinfR4010.indRetif
            txtnrRecibo.Text = ReinfR4010.nrRecibo
            dtpperApur.Value = ReinfR4010.perApur
            txtnrInsc.Text = ReinfR4010.nrInsc
            txtnrInscEstab.Text = ReinfR4010.nrInscEstab

            ' The beneficiary is filled only when a CPF is stored. Calling the LostFocus handler
            ' directly looks up the name label. ideEvtAdic is assigned after that call, so the
            ' handler's clearing branch cannot wipe it.
            If ReinfR4010.cpfBenef.Trim.Length > 0 Then
                txtcpfBenef.Text = ReinfR4010.cpfBenef
                txtcpfBenef_LostFocus(Nothing, Nothing)
                txtIdeEvtAdic.Text = ReinfR4010.ideEvtAdic
            End If

            'Carrega dependentes
            For i = 0 To ReinfR4010.DataSetIdeDep.Tables(0).Rows.Count - 1
                ' Each row is appended to the end of the grid and then addressed as RowCount - 1.
                ' Values are stored as trimmed strings, so relDep must match one of the string
                ' values of the relationship combo to display.
                DataGridIdeDep.Rows.Add()
                DataGridIdeDep.Rows(DataGridIdeDep.RowCount - 1).Cells("Sequencial").Value = ReinfR4010.DataSetIdeDep.Tables(0).Rows(i).Item("Sequencial").ToString.Trim
                DataGridIdeDep.Rows(DataGridIdeDep.RowCount - 1).Cells("cpfDep").Value = ReinfR4010.DataSetIdeDep.Tables(0).Rows(i).Item("cpfDep").ToString.Trim
                DataGridIdeDep.Rows(DataGridIdeDep.RowCount - 1).Cells("relDep").Value = ReinfR4010.DataSetIdeDep.Tables(0).Rows(i).Item("relDep").ToString.Trim
                DataGridIdeDep.Rows(DataGridIdeDep.RowCount - 1).Cells("descrDep").Value = ReinfR4010.DataSetIdeDep.Tables(0).Rows(i).Item("descrDep").ToString.Trim
            Next

            'Carrega IdePgto
            For i = 0 To ReinfR4010.DataSetIdePgto.Tables(0).Rows.Count - 1
                ' Payment rows are appended the same way, keeping each stored Sequencial so later
                ' numbering can continue from it.
                DataGridIdePgto.Rows.Add()
                DataGridIdePgto.Rows(DataGridIdePgto.RowCount - 1).Cells("Sequencial").Value = ReinfR4010.DataSetIdePgto.Tables(0).Rows(i).Item("Sequencial").ToString.Trim
                DataGridIdePgto.Rows(DataGridIdePgto.RowCount - 1).Cells("natRend").Value = ReinfR4010.DataSetIdePgto.Tables(0).Rows(i).Item("natRend").ToString.Trim
                DataGridIdePgto.Rows(DataGridIdePgto.RowCount - 1).Cells("observ").Value = ReinfR4010.DataSetIdePgto.Tables(0).Rows(i).Item("observ").ToString.Trim
            Next

            'Carrga as operadoras de plano de saúde
            For i = 0 To ReinfR4010.DataSetIdeOpSaude.Tables(0).Rows.Count - 1
                ' Health-operator rows carry vlrSaude as trimmed text, not as a number.
                DataGridIdeOpSaude.Rows.Add()
                DataGridIdeOpSaude.Rows(DataGridIdeOpSaude.RowCount - 1).Cells("Sequencial").Value = ReinfR4010.DataSetIdeOpSaude.Tables(0).Rows(i).Item("Sequencial").ToString.Trim
                DataGridIdeOpSaude.Rows(DataGridIdeOpSaude.RowCount - 1).Cells("nrInscOperadora").Value = ReinfR4010.DataSetIdeOpSaude.Tables(0).Rows(i).Item("nrInscOperadora").ToString.Trim
                DataGridIdeOpSaude.Rows(DataGridIdeOpSaude.RowCount - 1).Cells("regANS").Value = ReinfR4010.DataSetIdeOpSaude.Tables(0).Rows(i).Item("regANS").ToString.Trim
                DataGridIdeOpSaude.Rows(DataGridIdeOpSaude.RowCount - 1).Cells("vlrSaude").Value = ReinfR4010.DataSetIdeOpSaude.Tables(0).Rows(i).Item("vlrSaude").ToString.Trim
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

    End Sub

    Private Sub cmbIndRetif_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbIndRetif.SelectedIndexChanged

        Try

            ' Value "2" is the retification option built in CriaComboIndRetif. Any other value
            ' empties the receipt number.
            If cmbIndRetif.SelectedValue.ToString = "2" Then

                Dim NroRecibo As String = ""
                ' These calls use GCD and the Diversos connection strings, not the form's own
                ' connection fields.
                Dim queryReinf As New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes(GCD, Diversos.IDCentralizador, CaixaEntrada, Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
                queryReinf.BuscaNroReciboRetif(NroRecibo, txtID.Text, dtpGeracao.Value.Year, dtpGeracao.Value.Month)

                ' NroRecibo starts empty. If it comes back blank, txtnrRecibo keeps its current
                ' text and BuscaID is not called.
                If Not NroRecibo.Trim = "" Then
                    txtnrRecibo.Text = NroRecibo.Trim
                    BuscaID()
                End If

            Else

                txtnrRecibo.Text = ""

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

    End Sub

    ''' <summary>
    ''' A grid column takes precedence over a combo box. If both are Nothing, the items are built
    ''' but bound to nothing.
    ''' </summary>
    Private Sub CriaComboIndRetif(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox)
        Dim combo As New TORROREXFuncoes.ComboItem
        Call combo.add("1 - Arquivo original", "1")
        Call combo.add("2 - Arquivo de retificação", "2")

        If Not combogrid Is Nothing Then
            combo.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            combo.Bind(combobox)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves every value box listed, including the percentage box txtpercSCP. sender
    ''' is taken as the TextBox that lost focus.
    ''' </summary>
    Private Sub txtValor_LostFocus(sender As Object, e As EventArgs) Handles _
        txtvlrSaude.LostFocus, txtvlrDeducao_DetDed.LostFocus, txtvlrDespAdvogados_infoProcJud.LostFocus, _
        txtvlrDespCustas_infoProcJud.LostFocus, _
        txtvlrAdv_InfoProcJud.LostFocus, txtvlrAdv_InfoRRA.LostFocus, txtvlrDespAdvogados_InfoRRA.LostFocus, _
        txtvlrDespCustas_InfoRRA.LostFocus, txtvlrIsento.LostFocus, txtvlrNRetido.LostFocus, _
        txtvlrDepJud.LostFocus, txtvlrDedSusp.LostFocus, txtvlrRendSusp.LostFocus, txtvlrCmpAnoAnt.LostFocus, _
        txtvlrCmpAnoCal.LostFocus, txtvlrDepen_DetDed.LostFocus, txtvlrPatrocFunp_DetDed.LostFocus, txtvlrRendBruto.LostFocus, _
        txtvlrIR.LostFocus, txtpercSCP.LostFocus, txtvlrDepenSusp_DedSusp.LostFocus, txtvlrReembAnt_InfoReemb.LostFocus, _
        txtvlrReemb_InfoReemb.LostFocus, txtvlrReembAnt_InfoReembDep.LostFocus, txtvlrReemb_InfoReembDep.LostFocus, _
        txtvlrSaude_InfoDependPl.LostFocus

        Try


            Dim Val As TextBox = sender
            ' MyVal turns the text into a number, and the "n2" format writes it back with group
            ' separators and two decimals in the current culture. For example, 1234.5 becomes
            ' "1.234,50" under pt-BR.
            Val.Text = Format(Funcoes.MyVal(Val.Text), "n2")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

    End Sub

    Private Sub FormataGrid(ByVal DataGridView1 As DataGridView, Optional SelecaoMultiLinhas As Boolean = False)

        ' Null cells are shown as blank instead of the default null display.
        DataGridView1.DefaultCellStyle.NullValue = ""
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False

        ' Only the last column fills the leftover width, and the others fit their displayed cells.
        ' With four columns, j = 3 gets Fill.
        For j = 0 To DataGridView1.Columns.Count - 1
            If j = DataGridView1.Columns.Count - 1 Then DataGridView1.Columns(j).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill _
                   Else DataGridView1.Columns(j).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        Next

        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False

        Dim defaultCellStyle As New DataGridViewCellStyle()
        defaultCellStyle.BackColor = Color.FromArgb(CType((CType(216, Byte)), Integer), CType((CType(228, Byte)), Integer), CType((CType(248, Byte)), Integer))
        DataGridView1.AlternatingRowsDefaultCellStyle = defaultCellStyle
        ' Single selection unless the caller passes True. This matters because the click handlers
        ' act on one current row.
        DataGridView1.MultiSelect = SelecaoMultiLinhas

        ' Grids are display-only. Edits go through the input controls and the Salvar and Excluir
        ' buttons.
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False

    End Sub

    Public Sub LimpaTela()

        ' BuscaID runs before the inputs are cleared.
        BuscaID()

        ' Index 0 selects the first bound entry. When that is "1", the change handler also clears
        ' txtnrRecibo.
        cmbIndRetif.SelectedIndex = 0
        txtnrRecibo.Text = ""
        ' The reporting period defaults to the generation date.
        dtpperApur.Value = dtpGeracao.Value

        '' Dados do Benefiiário
        txtcpfBenef.Text = ""
        lblnmBenef.Text = ""
        txtIdeEvtAdic.Text = ""

        ' Each CriarColunas call drops the grid's rows and columns and builds them again. That is
        ' what clears the sub-grids before a record is loaded.
        CriarColunasDataGridIdeDep()
        CriarColunasDataGridIdePgto()
        CriarColunasDataGridInfoPgto()
        CriarColunasDataGridDedSusp()
        CriarColunasDataGridBenefPen_DedSusp()
        CriarColunasDataGridDetDed()
        CriarColunasDataGridBenefPen_DetDed()
        CriarColunasDataGridInfoProcRet()
        CriarColunasDataGridRendIsento()
        CriarColunasDataGridIdeAdv_InfoProcJud()
        CriarColunasDataGridIdeAdv_InfoRRA()
        CriarColunasDataGridIdeOpSaude()
        CriarColunasDataGridInfoDependPl()
        CriarColunasDataGridInfoReemb()
        CriarColunasDataGridInfoReembDep()

        grpInfoPgto.Enabled = False
        grpDetDed.Enabled = False
        gtpBenefPen_DetDed.Enabled = False
        grpRendIsento.Enabled = False
        grpInfoProcRet.Enabled = False
        grpDedSusp.Enabled = False
        grpBenefPen_DedSusp.Enabled = False
        grpInfoRRA.Enabled = False
        grpInfoProcJud.Enabled = False
        grpInfoPgtoExt.Enabled = False

        ' The Novo handlers are called with Nothing for sender and e, so they must not use those
        ' arguments. btnNovoIdeDep_Click, for one, empties the dependant inputs and sets
        ' AcaoIdeDep back to "I".
        btnNovoIdeDep_Click(Nothing, Nothing)
        btnNovoIdeOpSaude_Click(Nothing, Nothing)
        btnNovoInfoReemb_Click(Nothing, Nothing)
        btnNovoInfoDependPl_Click(Nothing, Nothing)
        btnNovoInfoReembDep_Click(Nothing, Nothing)
        btnNovoIdePgto_Click(Nothing, Nothing)
        btnNovoInfoPgto_Click(Nothing, Nothing)
        btnNovoDetDed_Click(Nothing, Nothing)
        btnNovoBenefPen_DetDed_Click(Nothing, Nothing)
        btnNovoRendIsento_Click(Nothing, Nothing)
        btnNovoInfoProcRet_Click(Nothing, Nothing)
        btnNovoDedSusp_Click(Nothing, Nothing)
        btnNovoBenefPen_DedSusp_Click(Nothing, Nothing)
        btnNovoIdeAdv_InfoRRA_Click(Nothing, Nothing)
        btnNovoIdeAdv_InfoProcJud_Click(Nothing, Nothing)

        TabControlIdePgto.SelectedTab = TabPageIdePgto


    End Sub

    ''' <summary>
    ''' Returns the highest Sequencial in the grid plus one. Values 1, 4 and 2 give 5. An empty grid
    ''' gives 0, while a grid with a single row numbered 0 gives 1.
    ''' </summary>
    Public Function ProximoSequencialGrid(ByVal grid As DataGridView) As Integer

        Try

            If grid.Rows.Count = 0 Then Return 0
            Dim SequencialMaximoTela As Integer = 0
            Dim AtualSequencial As Integer
            For Each item As DataGridViewRow In grid.Rows
                ' The cell text is converted to Integer on assignment. A null or non-numeric cell
                ' throws, and the Catch returns 0.
                AtualSequencial = item.Cells("Sequencial").Value.ToString
                If AtualSequencial > SequencialMaximoTela Then SequencialMaximoTela = AtualSequencial
            Next

            Return SequencialMaximoTela + 1

        Catch ex As Exception
            Return 0
        End Try

    End Function


    Private Sub txtcpfBenef_LostFocus(sender As Object, e As EventArgs) Handles txtcpfBenef.LostFocus, txtIdeEvtAdic.LostFocus

        Try

            ' Accepts 11 to 14 characters, so a CPF with punctuation such as 000.000.000-00, 14
            ' characters, is looked up as typed. Anything else clears the CPF, the name label and
            ' ideEvtAdic together.
            If txtcpfBenef.Text.Trim.Length >= 11 And txtcpfBenef.Text.Trim.Length <= 14 Then

                Dim participante As New TORROREXFuncoes.Participante(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringCENTRALIZADOR)
                ' The text returned by SelectItem becomes the beneficiary name label. An unknown
                ' CPF leaves whatever SelectItem returns.
                lblnmBenef.Text = participante.SelectItem(txtcpfBenef.Text)

            Else

                lblnmBenef.Text = String.Empty
                txtcpfBenef.Text = String.Empty
                txtIdeEvtAdic.Text = String.Empty

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

    End Sub

    Private Sub txtcpfDep_LostFocus(sender As Object, e As EventArgs) Handles txtcpfDep.LostFocus

        Try

            ' Unlike the beneficiary field, exactly 11 characters are required here, so a
            ' punctuated CPF is cleared without a lookup.
            If txtcpfDep.Text.Trim.Length = 11 Then

                Dim participante As New TORROREXFuncoes.Participante(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringCENTRALIZADOR)
                ' An empty result from SelectItem is treated as participant not found, and the CPF
                ' is cleared.
                If participante.SelectItem(txtcpfDep.Text).Length = 0 Then
                    MsgBox("Participante não localizado", MsgBoxStyle.Information, "MENSAGEM")
                    txtcpfDep.Text = String.Empty
                End If

            Else
                txtcpfDep.Text = String.Empty
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try


    End Sub

    ''' <summary>
    ''' Builds the relationship list with string values such as "1", "10" and "99", which must match
    ''' the relDep text loaded into the grid. The function always returns True.
    ''' </summary>
    Public Function CriaComboRelDep(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox) As Boolean

        Dim Ok As Boolean = False

        Dim combo As New TORROREXFuncoes.ComboItem

        combo.add("1 - Cônjuge", "1")
        combo.add("2 - Companheiro(a) com o(a) qual tenha filho ou viva há mais de 5 (cinco) anos ou possua declaração de união estável", "2")
        combo.add("3 - Filho(a) ou enteado(a)", "3")
        combo.add("6 - Irmão(ã), neto(a) ou bisneto(a) sem arrimo dos pais, do(a) qual detenha a guarda judicial do(a) qual detenha a guarda judicial", "6")
        combo.add("9 - Avós e bisavós", "9")
        combo.add("10 - Menor pobre do qual detenha a guarda judicial", "10")
        combo.add("11 - A pessoa absolutamente incapaz, da qual seja tutor ou curador", "11")
        combo.add("12 - Ex-cônjuge", "12")
        combo.add("99 - Agregado/Outros", "99")

        ' Same precedence as CriaComboIndRetif: the grid column first, then the combo box.
        If Not combogrid Is Nothing Then
            combo.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            combo.Bind(combobox)
        End If

        Ok = True

        Return Ok

    End Function

    '' Colunas da tabela dependentes
    Private Sub CriarColunasDataGridIdeDep()

        ' The DataSource is dropped first because a bound DataGridView refuses Rows.Clear.
        ' Clearing the columns also removes every row.
        DataGridIdeDep.DataSource = Nothing
        DataGridIdeDep.Rows.Clear()
        DataGridIdeDep.Columns.Clear()

        ' Sequencial is hidden but still needed by ProximoSequencialGrid and by the loader, which
        ' writes it by name.
        DataGridIdeDep.Columns.Add("Sequencial", "Sequencial")
        DataGridIdeDep.Columns("Sequencial").DataPropertyName = "Sequencial"
        DataGridIdeDep.Columns("Sequencial").Visible = False

        DataGridIdeDep.Columns.Add("cpfDep", "Número de Inscrição no CPF")
        DataGridIdeDep.Columns("cpfDep").DataPropertyName = "cpfDep"

        Dim cmbrelDep As DataGridViewComboBoxColumn
        cmbrelDep = New DataGridViewComboBoxColumn
        ' The items are added before DisplayMember and ValueMember name the ComboItem members
        ' "getText" and "getValue".
        CriaComboRelDep(cmbrelDep, Nothing)
        ' With DisplayStyle Nothing, the cell shows the item text without a drop-down button,
        ' which fits a read-only grid.
        cmbrelDep.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        cmbrelDep.Name = "relDep"
        cmbrelDep.HeaderText = "Relação de dependência"
        cmbrelDep.DisplayMember = "getText"
        cmbrelDep.ValueMember = "getValue"
        cmbrelDep.DataPropertyName = "relDep"
        DataGridIdeDep.Columns.Add(cmbrelDep)
        DataGridIdeDep.Columns("relDep").DataPropertyName = "relDep"

        DataGridIdeDep.Columns.Add("descrDep", "Descrição da dependência")
        DataGridIdeDep.Columns("descrDep").DataPropertyName = "descrDep"

        ' FormataGrid makes the grid read-only, with full-row and single-row selection.
        FormataGrid(DataGridIdeDep)

    End Sub

    Private Sub DataGridIdeDep_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridIdeDep.CellClick
        If DataGridIdeDep.SelectedRows.Count = 0 Then Exit Sub
        CarregarIdeDepSelecionado()
    End Sub

    Private Sub CarregarIdeDepSelecionado()

        Try

            ' Copies the current row into the editors. Each cell Value is an Object converted to
            ' text on assignment.
            txtcpfDep.Text = DataGridIdeDep.CurrentRow.Cells("cpfDep").Value
            cmbrelDep.SelectedValue = DataGridIdeDep.CurrentRow.Cells("relDep").Value
            txtdescrDep.Text = DataGridIdeDep.CurrentRow.Cells("descrDep").Value

            ' "A" marks the next save as an alteration of this dependant.
            AcaoIdeDep = "A"

            ' The CPF is locked while a row is being altered, so the row's key cannot change.
            txtcpfDep.Enabled = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

    End Sub

    Private Sub btnNovoIdeDep_Click(sender As Object, e As EventArgs) Handles btnNovoIdeDep.Click

        txtcpfDep.Text = ""
        ' Index 0 is the first bound relationship entry.
        cmbrelDep.SelectedIndex = 0
        txtdescrDep.Text = ""

        ' The CPF is unlocked again so a new dependant can be typed.
        txtcpfDep.Enabled = True

        AcaoIdeDep = "I"

    End Sub

    Private Sub btnSalvarIdeDep_Click(sender As Object, e As EventArgs) Handles btnSalvarIdeDep.Click

        ' The inputs are reset for a new entry only when SalvarAlteracaoIdeDep returns True. On
        ' False they are kept for correction.
        If SalvarAlteracaoIdeDep() Then btnNovoIdeDep_Click(sender, e)

    End Sub

    Private Sub btnExcluirIdeDep_Click(sender As Object, e As EventArgs) Handles btnExcluirIdeDep.Click
        ' The action code must be set before SalvarAlteracaoIdeDep, which reads it. After a
        ' successful save, the Novo handler resets it to "I"; after a refused one, it goes back.
        Dim AcaoAnterior As String = AcaoIdeDep
        AcaoIdeDep = "E"
        If SalvarAlteracaoIdeDep() Then btnNovoIdeDep_Click(sender, e) Else AcaoIdeDep = AcaoAnterior
    End Sub

End Class
