' Maintains the holiday table through a Windows Forms screen, for federal ("F"), state ("E") and
' municipal ("M") holidays. Loading fills the UF combo, and choosing a UF refills the city combo,
' whose entries carry a seven-character code followed by the city name from index 10.
' Double-clicking a grid row loads it into the editors and sets Acao to "A", while Novo sets it
' back to "I". Save and delete both validate, ask for confirmation and build a Feriados object
' from the radios, UF and city code. On success they synchronise the group's bases listed by
' PopulaTabelaBasesGrupoEconomico and then reload the grid.
Imports TORROREXFuncoes

Public Class TORROREXGadgetCadastroFeriados
    ''' <summary>
    ''' Used here for aspas and for fetching the group's base list after a save or delete.
    ''' </summary>
    Dim Funcoes As New TORROREXMonitorFuncoes
    ''' <summary>
    ''' Public so it can be assigned before the form is shown; Form_Load and the later handlers pass
    ''' CaixaEntrada and CaixaEntradaGrupoEconomico to every combo fill and base lookup.
    ''' </summary>
    Public CaixaEntrada As String = ""
    Public UF As String = ""
    Public CodigoCidade As String = ""
    Public Cidade As String = ""
    Public CaixaEntradaGrupoEconomico As String = ""
    ''' <summary>
    ''' Passed to Salvar. It starts as "I", a grid double-click sets it to "A", and Novo resets it
    ''' to "I"; "I" also picks the inclusion failure message.
    ''' </summary>
    Dim Acao As String = "I"

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The city code and name boxes are hidden, so the city is normally chosen through
        ' cmbCidades.
        Dim feriados As New Feriados(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        feriados.PopulaComboUF(cmbUf, CaixaEntrada, CaixaEntradaGrupoEconomico)
        txtCodigoCidade.Visible = False
        cmdMunicipio.Visible = False
        txtCidade.Visible = False
        LimpaTela()
        lblProgressBar.Visible = False
        lblStatus.Visible = False
        ProgressBar.Visible = False
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Filters the grid by UF, city code and type; if no radio is checked, Tipo is left unset.
        Dim feriados As New Feriados(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        feriados.UF = cmbUf.Text
        feriados.CodigoCidade = txtCodigoCidade.Text
        If rdFederal.Checked = True Then
            feriados.Tipo = "F"
        ElseIf rdEstadual.Checked = True Then
            feriados.Tipo = "E"
        ElseIf rdMunicipal.Checked = True Then
            feriados.Tipo = "M"
        End If
        ' Formatting must follow PopulaGrid because it looks up columns by name, and those columns
        ' only exist once the grid has data.
        feriados.PopulaGrid(DataGridView1)
        FormataDataGridView()
        LimpaTela()
    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        Acao = "I"
        LimpaTela()
        dtpData.Enabled = True
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click

        ' Order matters: validation, then confirmation, then building the record, so nothing is
        ' sent on a refusal.
        If Not Consistencias() Then
            Exit Sub
        End If

        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim feriados As New Feriados(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        feriados.Data = dtpData.Value

        If rdFederal.Checked = True Then
            feriados.Tipo = "F"
        ElseIf rdEstadual.Checked = True Then
            feriados.Tipo = "E"
        ElseIf rdMunicipal.Checked = True Then
            feriados.Tipo = "M"
        End If

        feriados.UF = cmbUf.Text
        ' Takes the first seven characters of the combo text as the city code; for a federal or
        ' state holiday the combo is usually empty, giving "".
        feriados.CodigoCidade = Mid(cmbCidades.Text, 1, 7)
        feriados.Descricao = txtDescricao.Text

        If feriados.Salvar(Acao) = False Then
            If Acao = "I" Then
                MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            Else
                MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            End If
        Else
            ' This message is modal, so synchronisation only starts once the user dismisses it.
            MsgBox("Registro Salvo Com Sucesso!" + vbNewLine + "Por favor aguarde, agora será feito a sincronização dos dados entre as bases do grupo!", MsgBoxStyle.Information, "MENSAGEM")
            Dim TabelaBasesSPED As New DataTable("TabelaBasesSPED")
            ' Fills TabelaBasesSPED with the group's bases for the current CaixaEntrada;
            ' SincronizaBasesGrupo then works through that table.
            Funcoes.PopulaTabelaBasesGrupoEconomico(Diversos.ConnectionStringDB2, CaixaEntrada, CaixaEntradaGrupoEconomico, TabelaBasesSPED)

            ' Shown before the sync so SincronizaBasesGrupo can report progress through these
            ' three controls.
            lblProgressBar.Visible = True
            lblStatus.Visible = True
            ProgressBar.Visible = True
            ' On failure the progress controls stay visible and the grid is not reloaded.
            If feriados.SincronizaBasesGrupo(CaixaEntrada, TabelaBasesSPED, lblStatus, lblProgressBar, ProgressBar) = False Then
                MsgBox("Erro na Sincronização entre as bases do Grupo!", MsgBoxStyle.Information, "MENSAGEM")
            Else
                lblProgressBar.Visible = False
                lblStatus.Visible = False
                ProgressBar.Visible = False
                MsgBox("Sincronização realizada com Sucecesso!", MsgBoxStyle.Information, "MENSAGEM")
                ' Reuses the refresh handler to reload the grid and clear the description.
                btnRefresh_Click(sender, e)
            End If

        End If
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click

        If Not Consistencias() Then
            Exit Sub
        End If

        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Deletion is keyed on date and type, plus the city for a municipal holiday and the UF
        ' for a state one. Consistencias still requires a description before a delete.
        Dim feriados As New Feriados(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        feriados.Data = dtpData.Value

        If rdFederal.Checked = True Then
            feriados.Tipo = "F"
        ElseIf rdEstadual.Checked = True Then
            feriados.Tipo = "E"
        ElseIf rdMunicipal.Checked = True Then
            feriados.Tipo = "M"
        End If
        feriados.UF = cmbUf.Text
        feriados.CodigoCidade = Mid(cmbCidades.Text, 1, 7)

        If feriados.Excluir() = False Then
            MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        Else
            ' As after a save, the group's bases are synchronised, so they lose the holiday too.
            Dim TabelaBasesSPED As New DataTable("TabelaBasesSPED")
            Funcoes.PopulaTabelaBasesGrupoEconomico(Diversos.ConnectionStringDB2, CaixaEntrada, CaixaEntradaGrupoEconomico, TabelaBasesSPED)
            feriados.SincronizaBasesGrupo(CaixaEntrada, TabelaBasesSPED, lblStatus, lblProgressBar, ProgressBar)
        End If

        btnRefresh_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Runs on a double-click; a RowIndex below zero is the header row and is ignored.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ' From here on, the next save goes to Salvar as an alteration.
        Acao = "A"
        Dim feriados As New Feriados(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)

        DataGridView1.Rows(e.RowIndex).Cells("Tipo").Value.ToString().Trim()

        ' Checking a radio fires rdFederal_CheckedChanged, which resets the UF and clears the
        ' city, so UF and city must be set after the type, as below.
        If DataGridView1.Rows(e.RowIndex).Cells("Tipo").Value.ToString().Trim() = "F" Then
            rdFederal.Checked = True
        ElseIf DataGridView1.Rows(e.RowIndex).Cells("Tipo").Value.ToString().Trim() = "E" Then
            rdEstadual.Checked = True
        ElseIf DataGridView1.Rows(e.RowIndex).Cells("Tipo").Value.ToString().Trim() = "M" Then
            rdMunicipal.Checked = True
        End If

        ' The cell text is converted implicitly to a date for the picker.
        dtpData.Value = DataGridView1.Rows(e.RowIndex).Cells("Data").Value.ToString().Trim()
        txtCodigoCidade.Text = DataGridView1.Rows(e.RowIndex).Cells("CodigoCidade").Value.ToString().Trim()
        txtDescricao.Text = DataGridView1.Rows(e.RowIndex).Cells("Descricao").Value.ToString().Trim()
        ' FindString returns -1 when there is no match, which clears the selection. Changing the
        ' UF repopulates cmbCidades, so the city lookup must come next.
        cmbUf.SelectedIndex = cmbUf.FindString(DataGridView1.Rows(e.RowIndex).Cells("UF").Value.ToString().Trim())
        cmbCidades.SelectedIndex = cmbCidades.FindString(DataGridView1.Rows(e.RowIndex).Cells("cmbCidade").Value.ToString().Trim())
        btnExcluir.Enabled = True
    End Sub

    ''' <summary>
    ''' Applies layout and read-only settings; it is called after each grid fill because the columns
    ''' are rebuilt.
    ''' </summary>
    Private Sub FormataDataGridView()

        DataGridView1.Columns("cmbCidade").Visible = False
        DataGridView1.Columns("DataGuia").Visible = False

        DataGridView1.DefaultCellStyle.NullValue = ""
        ' Every column but the last sizes to its displayed cells, and the last fills the remaining
        ' width; with five columns, indices 0–3 get DisplayedCells and 4 gets Fill.
        For index As Integer = 0 To DataGridView1.ColumnCount - 1
            If index = DataGridView1.ColumnCount - 1 Then
                DataGridView1.Columns(index).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                DataGridView1.Columns(index).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        'não quebra o texto na celula
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False


        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False

        Dim alternatingCellStyle As New DataGridViewCellStyle()
        alternatingCellStyle.BackColor = Color.FromArgb(216, 228, 248)

        DataGridView1.AlternatingRowsDefaultCellStyle = alternatingCellStyle

        'não deixo selecionar mais de uma linha
        DataGridView1.MultiSelect = False
        'somente leitura 
        DataGridView1.ReadOnly = True
        'altera para selecionar a linha toda
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False

    End Sub

    ''' <summary>
    ''' Opens the frm99 lookup over TORROREXMatrizFeriados, prefilled with the upper-cased city
    ''' text, and copies the chosen code and name into the hidden city boxes.
    ''' </summary>
    Private Sub cmdMunicipio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMunicipio.Click
        Dim Retorno As String
        Dim CaixaEntradaFiltro As String
        Dim I As Integer
        Dim X As Integer

        ' A state must be selected before a city can be looked up.
        If cmbUf.Text.Trim().Length = 0 Then
            MsgBox("Selecione Primeiro o Estado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        CaixaEntradaFiltro = ""
        Retorno = ""

        For I = 0 To cmbUf.Items.Count - 1
            CaixaEntradaFiltro += Funcoes.aspas(cmbUf.Items(I).ToString()) & ","
        Next

        For X = 0 To cmbUf.Items.Count - 1
            Retorno += Funcoes.aspas(cmbCidades.Items(X).ToString()) & ","
        Next

        Dim lpfrm99 As New TORROREXFuncoes.frm99
        lpfrm99.Tabela = "TORROREXMatrizFeriados"
        lpfrm99.ConnectionStringDB = Diversos.ConnectionStringDB2

        lpfrm99.DescricaoDefault = txtCidade.Text.Trim.ToUpper
        lpfrm99.ShowDialog()

        ' An empty code means the lookup closed without a selection, so the current city is kept.
        If lpfrm99.SelecionadoCodigo.Length <> 0 Then
            txtCodigoCidade.Text = lpfrm99.SelecionadoCodigo.Trim
            txtCidade.Text = lpfrm99.SelecionadoDescricao.Trim
        End If
    End Sub

    ''' <summary>
    ''' Clears only the description; the type, date, UF and city keep their values.
    ''' </summary>
    Private Sub LimpaTela()
        txtDescricao.Text = ""
    End Sub

    ''' <summary>
    ''' Shared by all three radios. It fires for the one being unchecked as well as the one being
    ''' checked, so it first disables and clears everything, then re-enables by type: federal gets
    ''' the description only, state adds the UF combo, and municipal adds the UF and city controls.
    ''' </summary>
    Private Sub rdFederal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdFederal.CheckedChanged, rdEstadual.CheckedChanged, rdMunicipal.CheckedChanged

        cmbUf.Enabled = False
        cmdMunicipio.Enabled = False
        txtCidade.Enabled = False
        txtCodigoCidade.Enabled = False
        txtDescricao.Enabled = False
        ' Setting the index to -1 fires cmbUf_SelectedIndexChanged, which refills the cities for
        ' an empty UF.
        cmbUf.SelectedIndex = -1
        txtCidade.Text = ""
        txtCodigoCidade.Text = ""
        cmbCidades.Enabled = False

        If rdFederal.Checked = True Then
            txtDescricao.Enabled = True
        End If

        If rdEstadual.Checked = True Then
            cmbUf.Enabled = True
            ' Selects the first UF so a state holiday always starts with a value.
            cmbUf.SelectedIndex = 0
            txtDescricao.Enabled = True
        End If

        If rdMunicipal.Checked = True Then
            cmbUf.Enabled = True
            cmbUf.SelectedIndex = 0
            cmdMunicipio.Enabled = True
            txtCidade.Enabled = True
            txtCodigoCidade.Enabled = True
            cmbCidades.Enabled = True
            txtDescricao.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Returns True unless a check fails, and the first failure shows its message and stops. A
    ''' federal holiday needs only a description. A municipal one needs both a UF and a city, and
    ''' both failures show the city message.
    ''' </summary>
    Private Function Consistencias() As Boolean

        Consistencias = True

        'DESCRICAO
        If txtDescricao.Text.Length = 0 Then
            MsgBox("Descrição do Feriado Inválida! O preenchimento é obrigatório!", MsgBoxStyle.Critical, "MENSAGEM")
            Consistencias = False
            Exit Function
        End If

        If rdEstadual.Checked = True Then
            If cmbUf.Text.Trim().Length = 0 Then
                MsgBox("UF Inválida! O preenchimento é obrigatório!", MsgBoxStyle.Critical, "MENSAGEM")
                Consistencias = False
                Exit Function
            End If

        ElseIf rdMunicipal.Checked = True Then

            If cmbUf.Text.Trim().Length = 0 Then
                MsgBox("Cidade Inválida! O preenchimento é obrigatório!", MsgBoxStyle.Critical, "MENSAGEM")
                Consistencias = False
                Exit Function
            Else
                If cmbCidades.Text.Trim.Length = 0 Then
                    MsgBox("Cidade Inválida! O preenchimento é obrigatório!", MsgBoxStyle.Critical, "MENSAGEM")
                    Consistencias = False
                    Exit Function
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Refills the cities on every UF change, including the reset to -1 made by the radio handler.
    ''' </summary>
    Private Sub cmbUf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUf.SelectedIndexChanged
        Dim feriados As New Feriados(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        feriados.PopulaComboCidades(cmbCidades, CaixaEntrada, cmbUf.Text, CaixaEntradaGrupoEconomico)
    End Sub

    Private Sub cmbCidades_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCidades.SelectedIndexChanged
        If cmbCidades.Text.Trim() <> "" Then
            ' Requires non-empty combo text of at least 10 characters: characters 0–6 are the code
            ' and index 10 onward is the name.
            txtCodigoCidade.Text = cmbCidades.Text.Substring(0, 7)
            txtCidade.Text = cmbCidades.Text.Substring(10)
        Else
            txtCodigoCidade.Text = ""
            txtCidade.Text = ""
        End If
    End Sub

End Class
