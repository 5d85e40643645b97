''' <summary>
''' Shows the tax annex tables in two grids: the user picks a period in a combo box and an annex in
''' a tab control. Each selection handler creates a ConsultaDeAnexos, has it fill Dtg with the rows
''' for the chosen annex number and period text, and then restyles the grids here. The tax-split
''' grid dtgRepartTrib is filled only when the period text contains "2018" and the sixth tab is not
''' active. Column visibility, headers and number formats depend on the selected tab name, so
''' FormatDatagrid must run after each fill. The period handler ends by running the tab handler,
''' which sets the final content of both grids.
''' </summary>
Public Class frmConsultaDeAnexos


    ''' <summary>
    ''' Adds the period choices in a fixed order. Later code compares against these exact texts
    ''' ("Até 2017" and "2018") or tests them with Contains, so renaming an item changes which
    ''' branches run.
    ''' </summary>
    Private Sub frmConsultaDeAnexos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmbAnexos.Items.Clear()
        cmbAnexos.Items.Add("Até 2017")
        cmbAnexos.Items.Add("2018")
        ' Moving the index from -1 to 0 raises cmbAnexos.SelectedIndexChanged. The first grid load
        ' and the adding or removing of tab 6 therefore happen through that handler during Load.
        cmbAnexos.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Calls Dispose after Close, which releases the form and its controls, so this instance cannot
    ''' be shown again.
    ''' </summary>
    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Close()
        Dispose()
    End Sub

    ''' <summary>
    ''' Maps the active tab's name to the annex number, passed as a string ("TabAnexo3" gives "3").
    ''' A tab name outside TabAnexo1 to TabAnexo6 leaves Dtg with its previous rows, but
    ''' FormatDatagrid still runs over them.
    ''' </summary>
    Private Sub TabAnexos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabAnexos.SelectedIndexChanged
        ' Creates a new ConsultaDeAnexos for each event; the form keeps nothing from it.
        Dim obj As New ConsultaDeAnexos

        If tabAnexos.SelectedTab.Name = "TabAnexo1" Then
            obj.PopulaGridAnexo(Dtg, "1", cmbAnexos.Text)
        ElseIf tabAnexos.SelectedTab.Name = "TabAnexo2" Then
            obj.PopulaGridAnexo(Dtg, "2", cmbAnexos.Text)
        ElseIf tabAnexos.SelectedTab.Name = "TabAnexo3" Then
            obj.PopulaGridAnexo(Dtg, "3", cmbAnexos.Text)
        ElseIf tabAnexos.SelectedTab.Name = "TabAnexo4" Then
            obj.PopulaGridAnexo(Dtg, "4", cmbAnexos.Text)
        ElseIf tabAnexos.SelectedTab.Name = "TabAnexo5" Then
            obj.PopulaGridAnexo(Dtg, "5", cmbAnexos.Text)
        ElseIf tabAnexos.SelectedTab.Name = "TabAnexo6" Then
            obj.PopulaGridAnexo(Dtg, "6", cmbAnexos.Text)
        End If

        'Chama o procedimento de popular o grid de repartição de tributos
        If cmbAnexos.Text.Contains("2018") And tabAnexos.SelectedTab.Name <> "TabAnexo6" Then
            ' Runs only when the period contains "2018" and tab 6 is not active, so each of tabs 1
            ' to 5 fills the tax-split grid with its own annex number. For "Até 2017", or when tab
            ' 6 is active, the else branch empties that grid.
            If tabAnexos.SelectedTab.Name = "TabAnexo1" Then
                obj.PopulaGridReparticaoTributos(dtgRepartTrib, "1")
            ElseIf tabAnexos.SelectedTab.Name = "TabAnexo2" Then
                obj.PopulaGridReparticaoTributos(dtgRepartTrib, "2")
            ElseIf tabAnexos.SelectedTab.Name = "TabAnexo3" Then
                obj.PopulaGridReparticaoTributos(dtgRepartTrib, "3")
            ElseIf tabAnexos.SelectedTab.Name = "TabAnexo4" Then
                obj.PopulaGridReparticaoTributos(dtgRepartTrib, "4")
            ElseIf tabAnexos.SelectedTab.Name = "TabAnexo5" Then
                obj.PopulaGridReparticaoTributos(dtgRepartTrib, "5")
            End If
            'Formata o Datagrid da Reparticao de Tributos
            FormatDatagridReparticaoTributos()
        Else
            ' Leaves the tax-split grid with no columns to show. This is the empty state used for
            ' the 2017 period and for tab 6, and the tax-split formatting is skipped in this
            ' branch.
            dtgRepartTrib.Columns.Clear()
        End If

        'Formata o Datagrid
        FormatDatagrid()

    End Sub
    'Procedimento para formatar o grid
    Private Sub FormatDatagrid()
        ' Expects Dtg to already hold the columns Anexo, VigenciaInicio, VigenciaFinal, AliqServ1
        ' to AliqServ8, IPI, ISS, Aliquota, IRPJ, CSLL, COFINS, PIS, CPP and ICMS, because these
        ' are reached by name without a Contains check. Each call first hides the extra columns
        ' and then turns on only those the active tab needs.
        With Dtg
            'Oculto algumas colunas do grid
            .Columns("Anexo").Visible = False
            .Columns("VigenciaInicio").Visible = False
            .Columns("VigenciaFinal").Visible = False
            .Columns("AliqServ1").Visible = False
            .Columns("AliqServ2").Visible = False
            .Columns("AliqServ3").Visible = False
            .Columns("AliqServ4").Visible = False
            .Columns("AliqServ5").Visible = False
            .Columns("AliqServ6").Visible = False
            .Columns("AliqServ7").Visible = False
            .Columns("AliqServ8").Visible = False
            .Columns("IPI").Visible = False
            .Columns("ISS").Visible = False


            ' Deducao is shown only for the exact text "2018". When the column is absent, both
            ' tests fail and nothing changes.
            If .Columns.Contains("Deducao") And cmbAnexos.Text = "Até 2017" Then
                .Columns("Deducao").Visible = False
            ElseIf .Columns.Contains("Deducao") And cmbAnexos.Text = "2018" Then
                .Columns("Deducao").Visible = True
            End If

            'Ajuste dos cabeçalhos do Grid
            If .Columns.Contains("FaixaDe") Then
                .Columns("FaixaDe").HeaderText = "Receita Bruta De"
                .Columns("FaixaDe").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' Sets the format on the grid-wide default style, not on the column. Every cell
                ' without a column format of its own shows as currency, and the "n2" set on the
                ' rate columns below takes precedence over it.
                .DefaultCellStyle.Format = "c"
            End If

            If .Columns.Contains("FaixaAte") Then
                .Columns("FaixaAte").HeaderText = "Receita Bruta Até"
                .Columns("FaixaAte").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.Format = "c"
            End If

            If .Columns.Contains("Aliquota") Then
                .Columns("Aliquota").HeaderText = "Alíquota"
                .Columns("Aliquota").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' Rate columns get their own two-decimal format so they do not inherit the
                ' grid-wide currency format.
                .Columns("Aliquota").ValueType = GetType(String)
                .Columns("Aliquota").DefaultCellStyle.Format = "n2"
            End If

            If .Columns.Contains("PIS") Then
                .Columns("PIS").HeaderText = "PIS/PASEP"
                .Columns("PIS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("PIS").ValueType = GetType(String)
                .Columns("PIS").DefaultCellStyle.Format = "n2"
            End If

            If .Columns.Contains("AliqServ1") Then
                ' The eight AliqServ headers name consecutive ranges of (r), each with its lower
                ' bound included and its upper bound excluded. They step by 0,05 from below 0,10
                ' up to below 0,45. The columns stay hidden unless tab 5 is active.
                .Columns("AliqServ1").HeaderText = "(r) < 0,10"
                .Columns("AliqServ1").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("AliqServ1").ValueType = GetType(String)
                .Columns("AliqServ1").DefaultCellStyle.Format = "n2"
            End If

            If .Columns.Contains("AliqServ2") Then
                .Columns("AliqServ2").HeaderText = "0,10 =<(r) e (r)<0,15"
                .Columns("AliqServ2").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("AliqServ2").ValueType = GetType(String)
                .Columns("AliqServ2").DefaultCellStyle.Format = "n2"
            End If

            If .Columns.Contains("AliqServ3") Then
                .Columns("AliqServ3").HeaderText = "0,15 =<(r) e (r)<0,20"
                .Columns("AliqServ3").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("AliqServ3").ValueType = GetType(String)
                .Columns("AliqServ3").DefaultCellStyle.Format = "n2"
            End If

            If .Columns.Contains("AliqServ4") Then
                .Columns("AliqServ4").HeaderText = "0,20 =<(r) e (r)<0,25"
                .Columns("AliqServ4").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("AliqServ4").ValueType = GetType(String)
                .Columns("AliqServ4").DefaultCellStyle.Format = "n2"
            End If

            If .Columns.Contains("AliqServ5") Then
                .Columns("AliqServ5").HeaderText = "0,25 =<(r) e (r)<0,30"
                .Columns("AliqServ5").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("AliqServ5").ValueType = GetType(String)
                .Columns("AliqServ5").DefaultCellStyle.Format = "n2"
            End If

            If .Columns.Contains("AliqServ6") Then
                .Columns("AliqServ6").HeaderText = "0,30 =<(r) e (r)<0,35"
                .Columns("AliqServ6").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("AliqServ6").ValueType = GetType(String)
                .Columns("AliqServ6").DefaultCellStyle.Format = "n2"
            End If

            If .Columns.Contains("AliqServ7") Then
                .Columns("AliqServ7").HeaderText = "0,35 =<(r) e (r)<0,40"
                .Columns("AliqServ7").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("AliqServ7").ValueType = GetType(String)
                .Columns("AliqServ7").DefaultCellStyle.Format = "n2"
            End If

            If .Columns.Contains("AliqServ8") Then
                .Columns("AliqServ8").HeaderText = "0,40 =<(r) e (r)<0,45"
                .Columns("AliqServ8").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("AliqServ8").ValueType = GetType(String)
                .Columns("AliqServ8").DefaultCellStyle.Format = "n2"
            End If

            'Formatação do grid para apresentar os percentuais e valores devidamente formatados
            .Columns("Aliquota").Visible = True
            ' Turns the common tax columns back on at every call, since an earlier run for tab 5
            ' may have hidden them.
            .Columns("IRPJ").Visible = True
            .Columns("CSLL").Visible = True
            .Columns("COFINS").Visible = True
            .Columns("PIS").Visible = True
            .Columns("CPP").Visible = True
            .Columns("ICMS").Visible = True

            'Define o TAB ACTIVO NO MOMENTO DO POPULA GRID PARA FORMATAR O GRID DE ACORDO COM OS TRIBUTOS DE CADA ANEXO
            If tabAnexos.SelectedTab.Name = "TabAnexo1" Then
                ' Only tab 1 reapplies the two-decimal format to the common tax columns here. The
                ' other tabs keep whatever format those columns already carry.
                .Columns("IRPJ").ValueType = GetType(String)
                .Columns("IRPJ").DefaultCellStyle.Format = "n2"

                .Columns("CSLL").ValueType = GetType(String)
                .Columns("CSLL").DefaultCellStyle.Format = "n2"

                .Columns("COFINS").ValueType = GetType(String)
                .Columns("COFINS").DefaultCellStyle.Format = "n2"

                .Columns("PIS").ValueType = GetType(String)
                .Columns("PIS").DefaultCellStyle.Format = "n2"

                .Columns("CPP").ValueType = GetType(String)
                .Columns("CPP").DefaultCellStyle.Format = "n2"

                .Columns("ICMS").ValueType = GetType(String)
                .Columns("ICMS").DefaultCellStyle.Format = "n2"

            ElseIf tabAnexos.SelectedTab.Name = "TabAnexo2" Then
                ' Tab 2 shows IPI in addition to the common columns.
                .Columns("IPI").Visible = True
                .Columns("IPI").ValueType = GetType(String)
                .Columns("IPI").DefaultCellStyle.Format = "n2"

                'Anexos 3 e 4
            ElseIf tabAnexos.SelectedTab.Name = "TabAnexo3" Or tabAnexos.SelectedTab.Name = "TabAnexo4" Then
                ' Tabs 3 and 4 share one branch, which shows ISS.
                .Columns("ISS").Visible = True
                .Columns("ISS").ValueType = GetType(String)
                .Columns("ISS").DefaultCellStyle.Format = "n2"

                'Anexo 5
            ElseIf tabAnexos.SelectedTab.Name = "TabAnexo5" Then
                ' Tab 5 swaps the column set: the eight AliqServ columns appear, and the single
                ' Aliquota column and the per-tax columns are hidden.
                .Columns("AliqServ1").Visible = True
                .Columns("AliqServ2").Visible = True
                .Columns("AliqServ3").Visible = True
                .Columns("AliqServ4").Visible = True
                .Columns("AliqServ5").Visible = True
                .Columns("AliqServ6").Visible = True
                .Columns("AliqServ7").Visible = True
                .Columns("AliqServ8").Visible = True

                .Columns("Aliquota").Visible = False
                .Columns("IRPJ").Visible = False
                .Columns("CSLL").Visible = False
                .Columns("COFINS").Visible = False
                .Columns("PIS").Visible = False
                .Columns("CPP").Visible = False
                .Columns("ICMS").Visible = False

                'Anexo 6
            ElseIf tabAnexos.SelectedTab.Name = "TabAnexo6" Then
                ' On tab 6 the IRPJ header is renamed to stand for a combined group of taxes, and
                ' ISS is shown next to it. The header text is set only in this branch.
                If .Columns.Contains("IRPJ") Then
                    .Columns("IRPJ").HeaderText = "IRPJ, PIS/Pasep, CSLL, Cofins e CPP"
                    .Columns("IRPJ").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                .Columns("IRPJ").Visible = True
                .Columns("ISS").Visible = True
            End If


            'Define o modo do Sort dos campos do grid para que não haja problema no redimensionamento das colunas
            For Ncolunas As Integer = 0 To Dtg.ColumnCount - 1
                ' Programmatic mode means a header click never triggers automatic sorting. The
                ' existing comment ties this to column resizing.
                Dtg.Columns(Ncolunas).SortMode = DataGridViewColumnSortMode.Programmatic
            Next

            'Torna o Grid de exibição dos Anexos
            Dtg.ScrollBars = ScrollBars.Both
            Dtg.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            ' Makes the grid display only: no rows can be added or deleted, cells are read-only
            ' below, and users can change only column widths.
            Dtg.AllowUserToAddRows = False
            Dtg.AllowUserToDeleteRows = False
            Dtg.AllowUserToResizeColumns = True
            Dtg.AllowUserToResizeRows = False

            Dim objCorLinha As DataGridViewCellStyle = New DataGridViewCellStyle()
            ' Uses the same alternating row colour as dtgRepartTrib, so both grids look alike.
            objCorLinha.BackColor = Color.FromArgb(216, 228, 248) 'Cor Alternada nas linhas do Grid
            Dtg.AlternatingRowsDefaultCellStyle = objCorLinha
            Dtg.MultiSelect = True
            Dtg.ReadOnly = True
            Dtg.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Dtg.RowHeadersVisible = False
        End With
    End Sub

    'Procedimento para formatar o grid de Repartição de Tributos
    Private Sub FormatDatagridReparticaoTributos()
        ' Centres every header and cell of whatever columns the tax-split fill produced, so it
        ' works for any column set. It is called only right after PopulaGridReparticaoTributos.
        With dtgRepartTrib
            'Formata o Datagrid para alinhamento central de cabeçalhos e conteúdo das células
            'Define o alinhamento do cabeçalho, obtendo o nome dos campos dinamicamente
            For Ncolunas As Integer = 0 To dtgRepartTrib.ColumnCount - 1
                dtgRepartTrib.Columns(Ncolunas).SortMode = DataGridViewColumnSortMode.Programmatic
                dtgRepartTrib.Columns(Ncolunas).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                dtgRepartTrib.Columns(Ncolunas).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            Next


            'Torna o Grid de exibição dos Anexos
            dtgRepartTrib.ScrollBars = ScrollBars.Both
            ' Applies the same display settings as Dtg: read-only, full-row selection, no row
            ' headers and no user-added rows.
            dtgRepartTrib.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            dtgRepartTrib.AllowUserToAddRows = False
            dtgRepartTrib.AllowUserToDeleteRows = False
            dtgRepartTrib.AllowUserToResizeColumns = True
            dtgRepartTrib.AllowUserToResizeRows = False

            Dim objCorLinha As DataGridViewCellStyle = New DataGridViewCellStyle()
            objCorLinha.BackColor = Color.FromArgb(216, 228, 248) 'Cor Alternada nas linhas do Grid
            dtgRepartTrib.AlternatingRowsDefaultCellStyle = objCorLinha
            dtgRepartTrib.MultiSelect = True
            dtgRepartTrib.ReadOnly = True
            dtgRepartTrib.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dtgRepartTrib.RowHeadersVisible = False


        End With
    End Sub

    ''' <summary>
    ''' On a period change, this loads annex 1 for the new period, toggles the tax-split grid, tab 6
    ''' and its label, then replays the tab handler. Example: choosing "2018" with TabAnexo3 active
    ''' fills both grids for annex "1", removes TabAnexo6 and shows lblReparticaoTrib. The replayed
    ''' tab handler then refills Dtg and dtgRepartTrib for annex "3" and shows ISS and Deducao.
    ''' Choosing "Até 2017" clears dtgRepartTrib, adds TabAnexo6 back at the end of the tab strip if
    ''' it is missing, and hides the label.
    ''' </summary>
    Private Sub cmbAnexos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAnexos.SelectedIndexChanged
        Dim obj As New ConsultaDeAnexos

        ' The annex 1 load formatted here is replaced by the tab handler called at the end, which
        ' reloads Dtg for whichever tab is active. Removing a page keeps the TabAnexo6 object in
        ' its field, so the Contains checks can add it back exactly once.
        obj.PopulaGridAnexo(Dtg, "1", cmbAnexos.Text)

        'Formata o Datagrid
        FormatDatagrid()

        'Condicao para exibir TAB do Anexo 6 - Apenas para o exercício de 2017 existiu este anexo
        If cmbAnexos.Text.Contains("2017") Then
            'Significa que retorna um Grid em branco, sem conteúdo, baseado nos dados da tabelas detalhes do Anexo
            dtgRepartTrib.Columns.Clear()

            'Adiciona a tab VI
            If Not tabAnexos.TabPages.Contains(TabAnexo6) Then tabAnexos.TabPages.Add(TabAnexo6)

            'Oculta o label de Repartição de Tributos
            lblReparticaoTrib.Visible = False
        Else
            'Chama o procedimento de popular o grid de repartição de tributos
            obj.PopulaGridReparticaoTributos(dtgRepartTrib, "1")

            'Formata o Datagrid da Reparticao de Tributos
            FormatDatagridReparticaoTributos()

            'Remove a tab VI
            If tabAnexos.TabPages.Contains(TabAnexo6) Then tabAnexos.TabPages.Remove(TabAnexo6)

            'Exibe o label de Repartição de Tributos
            lblReparticaoTrib.Visible = True
        End If

        'Recarrega os grids de acordo com o TAB ativo
        TabAnexos_SelectedIndexChanged(tabAnexos, EventArgs.Empty)


    End Sub
End Class
