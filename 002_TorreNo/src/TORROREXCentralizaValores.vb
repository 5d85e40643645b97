' Lets the user move the monthly ICMS debit and credit balances of several entry boxes onto the
' entry flagged as centralizer, for the period chosen in txtCompetencia. Load picks the starting
' period and fills cmbCaixaEntrada through CentralizaValores. A period change sets
' OperacaoProibida, and each button that writes data checks it before touching the database.
' Atualiza optionally recalculates E110 for each entry, then reloads DataGridView1 (balances) and
' DataGridView2 (adjustments) and formats both. The transfer buttons record balances through
' CentralizaValores, btnAplicar turns them into paired E111 records on the sender and on the
' centralizer, and the delete buttons undo these steps, each ending with a reload.
Imports TORROREXFuncoes
Public Class TORROREXCentralizaValores

    ''' <summary>
    ''' E111 and ApuracaoICMS receive these connection strings, and Load reads the centralizer one,
    ''' so the caller must set them before the form is shown.
    ''' </summary>
    Public MySettingsConnectionString As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsUsuarioLogin As String = ""

    ''' <summary>
    ''' Key of the entry box the form was opened for. Every CentralizaValores instance and both
    ''' period lookups receive it, so it must also be set before Load.
    ''' </summary>
    Public CaixaEntrada As String = ""
    Private SQL As String = ""
    ''' <summary>
    ''' True while the chosen period is not open or the form runs on the history server. Every
    ''' writing button exits at once while it is set, and Atualiza hands it to CalcularE110.
    ''' </summary>
    Private OperacaoProibida As Boolean = False

    Private DataMinima As Date
    Private CompetenciaInicial As Date

    ''' <summary>
    ''' Grid totals, rebuilt from zero on each FormataDataGridView call.
    ''' </summary>
    Private VL_ICMS_RECOLHER As Decimal = 0

    Private SLD_DEVEDOR_TRANSF As Decimal = 0
    Private VL_ICMS_TRANSFERIDO As Decimal = 0

    Private VL_SLD_CREDOR_TRANSPORTAR As Decimal = 0


    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click

        Me.Close()

    End Sub
    Private Sub TORROREXCentralizaValores_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' On the history server with a chosen year, the picker is limited to that year and starts
        ' on 1 January. Otherwise the start is the entry's current period, read from the
        ' centralizer database.
        If My.Settings.EstaServidorHistorico = "S" And Val(ExercicioEscolhido) <> 0 Then
            txtCompetencia.Value = CDate("01/01/" & ExercicioEscolhido)
            txtCompetencia.MinDate = CDate("01/01/" & ExercicioEscolhido)
            txtCompetencia.MaxDate = CDate("31/12/" & ExercicioEscolhido)
            CompetenciaInicial = txtCompetencia.Value
        Else

            ' This first-of-current-month value is only a placeholder. It is replaced below by the
            ' period CompetenciaAtual returns through the ByRef Ano and Mes.
            CompetenciaInicial = CDate("01/" & Format(Now, "MM/yyyy"))
            Dim Ano As String = ""
            Dim Mes As String = ""
            Dim SPEDCompetencia As New TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
            SPEDCompetencia.CompetenciaAtual(CaixaEntrada, Ano, Mes)

            CompetenciaInicial = CDate("01/" & Mes & "/" & Ano)
            ' Assigning the picker raises ValueChanged when the date actually changes, so
            ' OperacaoProibida is evaluated for the starting period.
            txtCompetencia.Value = CompetenciaInicial
        End If

        ' PesquisaCaixaEntrada fills the combo, and a False result is reported as entries with
        ' diverging tax regimes or states. The grids are not loaded here; only Refresh and the
        ' action buttons load them.
        Dim Apuracao As New CentralizaValores(txtCompetencia.Value.Year, txtCompetencia.Value.Month, CaixaEntrada)
        Try
            If Apuracao.PesquisaCaixaEntrada(cmbCaixaEntrada) = False Then
                MsgBox("Existem Caixas de Entrada com Regimes Tributários e/ou UFs divergentes!", MsgBoxStyle.Exclamation, "ERRO")
            End If
        Catch ex As Exception
            MsgBox("Erro ao Pesquisa as Caixas de Entrada", MsgBoxStyle.Exclamation, "ERRO")
        End Try

    End Sub
    Private Sub txtCompetencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompetencia.ValueChanged

        ' Reset first, so switching from a locked period to an open one enables the actions again.
        OperacaoProibida = False

        Dim SPEDCompetencia As New TSPEDCompetencia(ConnectionStringDB)
        Dim Ano As String = ""
        Dim Mes As String = ""
        ' The status of the chosen month comes back in Mes, and any value other than "A" locks the
        ' form. This lookup uses ConnectionStringDB rather than the form's own connection strings.
        SPEDCompetencia.RetornarStatusCompetencia(CaixaEntrada, Format(txtCompetencia.Value.Year, "0000"), Format(txtCompetencia.Value.Month, "00"), Ano, Mes, , )
        If Mes <> "A" Then
            OperacaoProibida = True
            MsgBox("Competência " & txtCompetencia.Text & " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

        ' The history server is always locked, whatever the status of the period.
        If My.Settings.EstaServidorHistorico = "S" Then
            OperacaoProibida = True
        Else

        End If

    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' "S" makes Atualiza recalculate every entry before reloading. The transfer and delete
        ' actions use "N", which only reloads.
        Atualiza("S")
    End Sub
    Private Sub btnSaldoDevedor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaldoDevedor.Click

        Try
            If OperacaoProibida = True Then Exit Sub

            ' One CentralizaValores instance serves all selected rows. CaixaEntradaSalvar,
            ' VL_ICMS_RECOLHER and Usuario are reassigned before each AddICMSRecolher, so no value
            ' carries over from the previous row.
            Dim Apuracao As New CentralizaValores(txtCompetencia.Value.Year, txtCompetencia.Value.Month, CaixaEntrada)

            For i = 0 To DataGridView1.SelectedRows.Count - 1

                ' Only selected rows with a positive debit balance are recorded; rows at zero or
                ' below are skipped.
                If DataGridView1.SelectedRows(i).Cells.Item("VL_ICMS_RECOLHER").Value > 0 Then

                    Apuracao.CaixaEntradaSalvar = DataGridView1.SelectedRows(i).Cells.Item("Identificacao").Value
                    Apuracao.VL_ICMS_RECOLHER = DataGridView1.SelectedRows(i).Cells.Item("VL_ICMS_RECOLHER").Value
                    Apuracao.Usuario = My.Settings.UsuarioLogin
                    Apuracao.AddICMSRecolher()

                End If
            Next
            MsgBox("Transferência Realizada!", MsgBoxStyle.Information, "MENSAGEM")

            ' Reloads without recalculating, so the grid shows the transfers just recorded.
            Atualiza("N")

        Catch ex As Exception
            ' An exception stops the remaining rows, but rows already passed to AddICMSRecolher
            ' stay recorded.
            MsgBox("Ocorreu um erro! " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

    End Sub
    Private Sub FormataDataGridView(ByRef dgv As DataGridView)

        ' The totals restart at zero because this method runs after every reload.
        SLD_DEVEDOR_TRANSF = 0
        VL_ICMS_RECOLHER = 0
        VL_SLD_CREDOR_TRANSPORTAR = 0

        With dgv
            .Columns("CentralizaValores").HeaderText = "Centralizadora"
            .Columns("VL_ICMS_RECOLHER").HeaderText = "Saldo Devedor (Campo 15)"


            .Columns("SLD_DEVEDOR_TRANSF").HeaderText = "Saldo Devedor Transferido"

            .Columns("VL_SLD_CREDOR_TRANSPORTAR").HeaderText = "Saldo Credor (Campo 16)"
            .Columns("SLD_CREDOR_TRANSF").HeaderText = "Saldo Credor Transferido"

        End With

        dgv.DefaultCellStyle.NullValue = ""

        For i = 0 To dgv.Rows.Count - 1
            ' Rows flagged "S" are the centralizer. Each of their cells gets a light green back
            ' colour, which takes precedence over the alternating row style set below.
            If dgv.Rows(i).Cells("CentralizaValores").Value = "S" Then
                For c = 0 To dgv.ColumnCount - 1
                    dgv.Rows(i).Cells(c).Style.BackColor = Color.LightGreen
                Next
            End If

            ' Turns each value into text. The comma is replaced by a dot so Val can parse it,
            ' since Val reads only a dot as the decimal point, and Format then adds group
            ' separators and two decimals. For example, 1234,5 becomes 1234.5 and shows as
            ' "1.234,50" under a comma-decimal culture.
            dgv.Rows(i).Cells("VL_ICMS_RECOLHER").Value = Format(Val(dgv.Rows(i).Cells("VL_ICMS_RECOLHER").Value.ToString.Replace(",", ".")), "#,0.00")

            dgv.Rows(i).Cells("SLD_DEVEDOR_TRANSF").Value = Format(Val(dgv.Rows(i).Cells("SLD_DEVEDOR_TRANSF").Value.ToString.Replace(",", ".")), "#,0.00")
            ' SLD_DEVEDOR_TRANSF and VL_ICMS_RECOLHER are summed from the text formatted above,
            ' converted back under the current culture. VL_SLD_CREDOR_TRANSPORTAR is summed before
            ' its own formatting, so moving these lines changes which form of the value is
            ' converted.
            SLD_DEVEDOR_TRANSF += dgv.Rows(i).Cells("SLD_DEVEDOR_TRANSF").Value
            VL_ICMS_RECOLHER += dgv.Rows(i).Cells("VL_ICMS_RECOLHER").Value

            VL_SLD_CREDOR_TRANSPORTAR += dgv.Rows(i).Cells("VL_SLD_CREDOR_TRANSPORTAR").Value
            dgv.Rows(i).Cells("VL_SLD_CREDOR_TRANSPORTAR").Value = Format(Val(dgv.Rows(i).Cells("VL_SLD_CREDOR_TRANSPORTAR").Value.ToString.Replace(",", ".")), "#,0.00")
            dgv.Rows(i).Cells("SLD_CREDOR_TRANSF").Value = Format(Val(dgv.Rows(i).Cells("SLD_CREDOR_TRANSF").Value.ToString.Replace(",", ".")), "#,0.00")
        Next

        ' Every column sizes to its displayed cells except the last one, which fills the remaining
        ' width.
        For i = 0 To dgv.ColumnCount - 1
            If i = dgv.ColumnCount - 1 Then
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.[False]
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False

        Dim estiloAlternado As New DataGridViewCellStyle()
        estiloAlternado.BackColor = Drawing.Color.FromArgb(216, 228, 248)

        dgv.AlternatingRowsDefaultCellStyle = estiloAlternado

        ' Multiple full-row selection lets the transfer and delete buttons act on several entries
        ' in one click.
        dgv.MultiSelect = True
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.RowHeadersVisible = False
        dgv.MultiSelect = True

    End Sub
    ''' <summary>
    ''' Gives the adjustments grid the same layout, labelling the E111 columns and formatting
    ''' VL_AJ_APUR the same way as the balances. Its selection is single and read-only.
    ''' </summary>
    Private Sub FormataGridViewAjuste(ByRef dgv As DataGridView)

        For i = 0 To dgv.ColumnCount - 1
            If i = dgv.ColumnCount - 1 Then
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        With dgv
            .Columns("INSCR_EST").HeaderText = "Inscr. Estadual"
            .Columns("COD_AJ_APUR").HeaderText = "Cod. Ajuste"
            .Columns("DESCR_COMPL_AJ").HeaderText = "Descrição Complementar"
            .Columns("VL_AJ_APUR").HeaderText = "Valor do Ajuste"
        End With

        ' Uses the same comma-to-dot and Format conversion as the balance grid, so both grids show
        ' amounts identically.
        For i = 0 To dgv.Rows.Count - 1
            dgv.Rows(i).Cells("VL_AJ_APUR").Value = Format(Val(dgv.Rows(i).Cells("VL_AJ_APUR").Value.ToString.Replace(",", ".")), "#,0.00")
        Next

        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.[False]
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False

        Dim estiloAlternado As New DataGridViewCellStyle()
        estiloAlternado.BackColor = Drawing.Color.FromArgb(216, 228, 248)

        dgv.AlternatingRowsDefaultCellStyle = estiloAlternado

        dgv.MultiSelect = False
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.RowHeadersVisible = False

    End Sub
    Private Sub cmbCaixaEntrada_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCaixaEntrada.SelectedIndexChanged
        ' The transfer buttons stay enabled only for the first item or for no selection; choosing
        ' any later entry disables both.
        If cmbCaixaEntrada.SelectedIndex > 0 Then
            btnSaldoCredor.Enabled = False
            btnSaldoDevedor.Enabled = False
        Else
            btnSaldoCredor.Enabled = True
            btnSaldoDevedor.Enabled = True
        End If
    End Sub
    Private Sub btnSaldoCredor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaldoCredor.Click

        If OperacaoProibida = True Then Exit Sub

        Dim Apuracao As New CentralizaValores(txtCompetencia.Value.Year, txtCompetencia.Value.Month, CaixaEntrada)

        Dim TransferevelSaldoCredor As Decimal = 0

        ' Precondition: every non-centralizer row with a positive debit must already show a user
        ' in Usuario. A single row that fails this check aborts the whole action before any credit
        ' is applied.
        For i = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(i).Cells("VL_ICMS_RECOLHER").Value > 0 And DataGridView1.Rows(i).Cells("Usuario").Value.ToString.Trim = "" And DataGridView1.Rows(i).Cells("CentralizaValores").Value = "N" Then

                MsgBox("Para Aplicar o Saldo Credor, Todas as Lojas Devem Gerar Ajuste.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
                Exit Sub

            End If

        Next
        For i = 0 To DataGridView1.SelectedRows.Count - 1

            ' Removes the dot group separators FormataDataGridView added; for example, "1.234,50"
            ' becomes "1234,50" before conversion to Decimal under the current culture.
            TransferevelSaldoCredor = DataGridView1.SelectedRows(i).Cells("VL_SLD_CREDOR_TRANSPORTAR").Value.ToString.Replace(".", "")

            ' Each selected row is confirmed separately, and answering No skips only that row.
            If MsgBox("Será Aplicado o Valor da Transferêcia: " & TransferevelSaldoCredor & vbCrLf & vbCrLf & " Deseja Continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                If TransferevelSaldoCredor > 0 Then
                    Apuracao.CaixaEntradaSalvar = DataGridView1.SelectedRows(i).Cells.Item("Identificacao").Value
                    ' The value assigned here is the raw cell text, not the cleaned
                    ' TransferevelSaldoCredor used for the check above.
                    Apuracao.SLD_CREDOR_TRANSPORTAR = DataGridView1.SelectedRows(i).Cells.Item("VL_SLD_CREDOR_TRANSPORTAR").Value
                    Apuracao.Usuario = My.Settings.UsuarioLogin
                    Apuracao.AddICMSSaldoCredor()
                End If
            End If

        Next
        MsgBox("Transferência Realizada!", MsgBoxStyle.Information, "MENSAGEM")

        ' Reloads without recalculating, so the applied credits appear in the grid.
        Atualiza("N")

    End Sub
    Private Sub btnAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAplicar.Click

        If OperacaoProibida = True Then Exit Sub

        ' origem is an Integer, while RetornaOrigemTela takes a ByRef String, so each result is
        ' converted back to a number when the call returns.
        Dim origem As Integer
        Dim OrigemTela As String = ""
        ' The centralizer is the row flagged "S". With several such rows the last one wins, and
        ' with none OrigemTela stays empty.
        For i = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(i).Cells("CentralizaValores").Value = "S" Then
                OrigemTela = DataGridView1.Rows(i).Cells("Identificacao").Value.ToString()
            End If
        Next
        For i = 0 To DataGridView1.Rows.Count - 1
            ' Debit side: for each non-centralizer row with a transferred debit, one E111 goes on
            ' the sending entry (SP020729) and a matching one on the centralizer (SP000219), both
            ' for the same amount.
            If DataGridView1.Rows(i).Cells("CentralizaValores").Value = "N" And DataGridView1.Rows(i).Cells("SLD_DEVEDOR_TRANSF").Value > 0 Then

                Dim E111 As New E111(MySettingsConnectionString, MySettingsConnectionStringCENTRALIZADOR, MySettingsConnectionStringCENTRALIZADOR, DataGridView1.Rows(i).Cells("Identificacao").Value)
                E111.REG = "E111"
                E111.MES = txtCompetencia.Value.Month
                E111.ANO = txtCompetencia.Value.Year
                E111.COD_AJ_APUR = "SP020729"
                E111.DESCR_COMPL_AJ = ("Transferência de saldo Devedor para estabelecimento centralizador (" & OrigemTela & ")").ToUpper
                'pesquisa inscricao estadual do centralizador
                For d = 0 To cmbCaixaEntrada.Items.Count - 1
                    ' Combo items are split on "-": part 0, trimmed, is the entry key and part 2
                    ' is the state registration. The sending record carries the centralizer's
                    ' registration, and the receiving record carries the sender's.
                    If cmbCaixaEntrada.Items(d).ToString.Split("-")(0).ToString.Trim = OrigemTela Then
                        E111.INSCR_EST = cmbCaixaEntrada.Items(d).ToString.Split("-")(2)
                        Exit For
                    End If
                Next
                E111.CNPJ_COMPL = DataGridView1.Rows(i).Cells("Identificacao").Value
                E111.VL_AJ_APUR = DataGridView1.Rows(i).Cells("SLD_DEVEDOR_TRANSF").Value
                E111.FundamentacaoLegalParaGIA = ""

                ' The origem found here is passed to both the delete and the insert that follow,
                ' so each click rewrites the adjustment stored under that origem.
                RetornaOrigemTela(origem, E111.COD_AJ_APUR, DataGridView1.Rows(i).Cells("Identificacao").Value)

                E111.ExcluirRegistroE111(origem)

                ' A failed insert only shows a message; the loop carries on with the next record.
                If E111.IncluirRegistroE111(origem, "SP") = False Then

                    MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")

                End If

                ' The receiving record is created for the centralizer. Its CNPJ_COMPL and its
                ' origem lookup use the sending row's key, so each sender gets its own origem on
                ' the centralizer.
                Dim E111Recebimento As New E111(MySettingsConnectionString, MySettingsConnectionStringCENTRALIZADOR, MySettingsConnectionStringCENTRALIZADOR, OrigemTela)
                E111Recebimento.REG = "E111"
                E111Recebimento.MES = txtCompetencia.Value.Month
                E111Recebimento.ANO = txtCompetencia.Value.Year
                E111Recebimento.COD_AJ_APUR = "SP000219"
                E111Recebimento.DESCR_COMPL_AJ = ("Recebimento de saldo Devedor em estabelecimento centralizador (" & DataGridView1.Rows(i).Cells("Identificacao").Value.ToString() & ")").ToUpper
                For f = 0 To cmbCaixaEntrada.Items.Count - 1
                    If cmbCaixaEntrada.Items(f).ToString.Split("-")(0).ToString.Trim = DataGridView1.Rows(i).Cells("Identificacao").Value.ToString() Then
                        E111Recebimento.INSCR_EST = cmbCaixaEntrada.Items(f).ToString.Split("-")(2)
                        Exit For
                    End If
                Next
                E111Recebimento.CNPJ_COMPL = DataGridView1.Rows(i).Cells("Identificacao").Value
                E111Recebimento.VL_AJ_APUR = DataGridView1.Rows(i).Cells("SLD_DEVEDOR_TRANSF").Value
                E111Recebimento.FundamentacaoLegalParaGIA = ""

                RetornaOrigemTela(origem, E111Recebimento.COD_AJ_APUR, DataGridView1.Rows(i).Cells("Identificacao").Value.ToString())
                E111Recebimento.ExcluirRegistroE111(origem)

                If E111Recebimento.IncluirRegistroE111(origem, "SP") = False Then

                    MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")

                End If

            End If

            ' The credit side mirrors the debit side, with SP000218 on the sender and SP020730 on
            ' the centralizer. A row with both balances positive produces four records.
            If DataGridView1.Rows(i).Cells("CentralizaValores").Value = "N" And DataGridView1.Rows(i).Cells("SLD_CREDOR_TRANSF").Value > 0 Then

                Dim E111 As New E111(MySettingsConnectionString, MySettingsConnectionStringCENTRALIZADOR, MySettingsConnectionStringCENTRALIZADOR, DataGridView1.Rows(i).Cells("Identificacao").Value)
                E111.REG = "E111"
                E111.MES = txtCompetencia.Value.Month
                E111.ANO = txtCompetencia.Value.Year
                E111.COD_AJ_APUR = "SP000218"
                E111.DESCR_COMPL_AJ = ("Transferência de saldo Credor para estabelecimento centralizador (" & OrigemTela.ToString & ")").ToUpper
                'pesquisa inscricao estadual do centralizador
                For d = 0 To cmbCaixaEntrada.Items.Count - 1
                    If cmbCaixaEntrada.Items(d).ToString.Split("-")(0).ToString.Trim = OrigemTela Then
                        E111.INSCR_EST = cmbCaixaEntrada.Items(d).ToString.Split("-")(2)
                        Exit For
                    End If
                Next
                E111.CNPJ_COMPL = DataGridView1.Rows(i).Cells("Identificacao").Value
                E111.VL_AJ_APUR = DataGridView1.Rows(i).Cells("SLD_CREDOR_TRANSF").Value
                E111.FundamentacaoLegalParaGIA = ""

                ' For SP000218, RetornaOrigemTela always yields 80, whatever the key.
                RetornaOrigemTela(origem, E111.COD_AJ_APUR, DataGridView1.Rows(i).Cells("Identificacao").Value)
                E111.ExcluirRegistroE111(origem)
                If E111.IncluirRegistroE111(origem, "SP") = False Then

                    MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")

                End If

                Dim E111Recebimento As New E111(MySettingsConnectionString, MySettingsConnectionStringCENTRALIZADOR, MySettingsConnectionStringCENTRALIZADOR, OrigemTela)
                E111Recebimento.REG = "E111"

                E111Recebimento.MES = txtCompetencia.Value.Month
                E111Recebimento.ANO = txtCompetencia.Value.Year
                E111Recebimento.COD_AJ_APUR = "SP020730"
                E111Recebimento.DESCR_COMPL_AJ = ("Recebimento de saldo Credor em estabelecimento centralizador (" & DataGridView1.Rows(i).Cells("Identificacao").Value.ToString() & ")").ToUpper
                For f = 0 To cmbCaixaEntrada.Items.Count - 1
                    If cmbCaixaEntrada.Items(f).ToString.Split("-")(0).ToString.Trim = DataGridView1.Rows(i).Cells("Identificacao").Value.ToString() Then
                        E111Recebimento.INSCR_EST = cmbCaixaEntrada.Items(f).ToString.Split("-")(2)
                        Exit For
                    End If
                Next
                E111Recebimento.CNPJ_COMPL = DataGridView1.Rows(i).Cells("Identificacao").Value
                E111Recebimento.VL_AJ_APUR = DataGridView1.Rows(i).Cells("SLD_CREDOR_TRANSF").Value
                E111Recebimento.FundamentacaoLegalParaGIA = ""


                RetornaOrigemTela(origem, E111Recebimento.COD_AJ_APUR, DataGridView1.Rows(i).Cells("Identificacao").Value.ToString())
                E111Recebimento.ExcluirRegistroE111(origem)
                If E111Recebimento.IncluirRegistroE111(origem, "SP") = False Then

                    MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")

                End If
            End If


        Next
        ' Goes through the Refresh handler, so Atualiza("S") recalculates every entry and both
        ' grids reflect the new adjustments.
        btnRefresh_Click(Nothing, Nothing)
        MsgBox("Ajustes de Transferência Realizado!", MsgBoxStyle.Information, "MENSAGEM")
    End Sub
    ''' <summary>
    ''' "S" recalculates E110 for each combo entry before loading; any other value only reloads.
    ''' Loading must come before formatting, because the formatting methods address the loaded
    ''' columns by name.
    ''' </summary>
    Private Sub Atualiza(ByVal Apuracao As String)

        If Apuracao = "S" Then

            'Roda cálculo para todas as caixas, antes de carregar o grid.
            For i = 0 To cmbCaixaEntrada.Items.Count - 1
                If cmbCaixaEntrada.Items(i).ToString <> "" Then
                    ' The entry key is the text before the first "-" in the combo item, passed
                    ' untrimmed.
                    Dim ICMS As New ApuracaoICMS(MySettingsConnectionString, MySettingsConnectionStringCENTRALIZADOR, MySettingsConnectionStringCENTRALIZADOR, cmbCaixaEntrada.Items(i).ToString.Split("-")(0))
                    ICMS.CalcularE110(Format(txtCompetencia.Value.Month, "00"), Format(txtCompetencia.Value.Year, "0000"), OperacaoProibida)
                End If
            Next

        End If

        ' A fresh CentralizaValores bound to the current period fills both grids, replacing any
        ' previous content.
        Dim Valores As New CentralizaValores(txtCompetencia.Value.Year, txtCompetencia.Value.Month, CaixaEntrada)
        Valores.CarregaGridValores(DataGridView1)
        Valores.CarregaAjustes(DataGridView2)
        FormataDataGridView(DataGridView1)
        FormataGridViewAjuste(DataGridView2)
    End Sub
    ''' <summary>
    ''' Removes the recorded transfers of the selected rows only, then reloads without
    ''' recalculating.
    ''' </summary>
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click

        If OperacaoProibida = True Then Exit Sub

        Dim Apuracao As New CentralizaValores(txtCompetencia.Value.Year, txtCompetencia.Value.Month, CaixaEntrada)

        For i = 0 To DataGridView1.SelectedRows.Count - 1
            Apuracao.CaixaEntradaSalvar = DataGridView1.SelectedRows(i).Cells.Item("Identificacao").Value
            Apuracao.Usuario = My.Settings.UsuarioLogin
            Apuracao.ExcluirLancamentos()
        Next

        Atualiza("N")

        MsgBox("Trasnferências Excluídas com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")

    End Sub
    ''' <summary>
    ''' Undoes everything for every row, not only the selected ones. It first removes the
    ''' centralizer-side E111 adjustments for both transfer codes, then the recorded transfers, and
    ''' finally runs a full recalculation.
    ''' </summary>
    Private Sub btn0205_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn0205.Click

        If OperacaoProibida = True Then Exit Sub

        Dim Origem As String = ""
        For i = 0 To DataGridView1.Rows.Count - 1
            Dim E111 As New E111(MySettingsConnectionString, MySettingsConnectionStringCENTRALIZADOR, MySettingsConnectionStringCENTRALIZADOR, DataGridView1.Rows(i).Cells("Identificacao").Value)
            E111.REG = "E111"
            E111.MES = txtCompetencia.Value.Month
            E111.ANO = txtCompetencia.Value.Year
            ' Origem is a String here. For SP020729 its value depends on the row key, while
            ' SP000218 always gives 80.
            RetornaOrigemTela(Origem, "SP020729", DataGridView1.Rows(i).Cells("Identificacao").Value)
            E111.ExcluirAjustesCentralizadora(Origem)
            RetornaOrigemTela(Origem, "SP000218", DataGridView1.Rows(i).Cells("Identificacao").Value)
            E111.ExcluirAjustesCentralizadora(Origem)
        Next

        Dim Apuracao As New CentralizaValores(txtCompetencia.Value.Year, txtCompetencia.Value.Month, CaixaEntrada)

        For i = 0 To DataGridView1.Rows.Count - 1
            Apuracao.CaixaEntradaSalvar = DataGridView1.Rows(i).Cells("Identificacao").Value
            Apuracao.Usuario = My.Settings.UsuarioLogin
            Apuracao.ExcluirLancamentos()
        Next

        ' Recalculates every entry after the deletions, so the reloaded balances no longer include
        ' the removed transfers.
        Atualiza("S")

        MsgBox("Ajustes Excluídos!", MsgBoxStyle.Information, "MENSAGEM")

    End Sub
    ''' <summary>
    ''' Maps an adjustment code and an entry key to the origem number under which the E111 record is
    ''' stored. The checks run in sequence without exiting early, so the last matching line wins.
    ''' SP000218 always stays 80, SP020730 becomes 91 unless a later line matches its key, and
    ''' SP000219 or SP020729 with an unlisted key stay at 80.
    ''' </summary>
    Private Sub RetornaOrigemTela(ByRef OrigemTela As String, ByVal CodAjuste As String, ByVal CaixaEntrada As String)
        ' The numeric literal is stored in the String parameter as its text, for example "80".
        OrigemTela = 80
        If CodAjuste = "SP000218" Or CodAjuste = "SP020729" Then OrigemTela = 80 'Ajuste de SP
        If CodAjuste = "SP000219" And CaixaEntrada = "08613254001240" Then OrigemTela = 81
        If CodAjuste = "SP000219" And CaixaEntrada = "08613254000197" Then OrigemTela = 82
        If CodAjuste = "SP000219" And CaixaEntrada = "08613254000278" Then OrigemTela = 83
        If CodAjuste = "SP020729" And CaixaEntrada = "08613254001240" Then OrigemTela = 84
        If CodAjuste = "SP020729" And CaixaEntrada = "08613254000197" Then OrigemTela = 85
        If CodAjuste = "SP020729" And CaixaEntrada = "08613254000278" Then OrigemTela = 86

        If CodAjuste = "SP000219" And CaixaEntrada = "35657184000222" Then OrigemTela = 81
        If CodAjuste = "SP000219" And CaixaEntrada = "35657184000303" Then OrigemTela = 82
        If CodAjuste = "SP000219" And CaixaEntrada = "35657184000494" Then OrigemTela = 83
        If CodAjuste = "SP000219" And CaixaEntrada = "35657184000575" Then OrigemTela = 84
        If CodAjuste = "SP020729" And CaixaEntrada = "35657184000222" Then OrigemTela = 85
        If CodAjuste = "SP020729" And CaixaEntrada = "35657184000303" Then OrigemTela = 86
        If CodAjuste = "SP020729" And CaixaEntrada = "35657184000494" Then OrigemTela = 87
        If CodAjuste = "SP020729" And CaixaEntrada = "35657184000575" Then OrigemTela = 88

        If CodAjuste = "SP000219" And CaixaEntrada = "61041679000402" Then OrigemTela = 81
        If CodAjuste = "SP000219" And CaixaEntrada = "61041679000585" Then OrigemTela = 82
        If CodAjuste = "SP000219" And CaixaEntrada = "61041679000666" Then OrigemTela = 83
        If CodAjuste = "SP020729" And CaixaEntrada = "61041679000402" Then OrigemTela = 84
        If CodAjuste = "SP020729" And CaixaEntrada = "61041679000585" Then OrigemTela = 85
        If CodAjuste = "SP020729" And CaixaEntrada = "61041679000666" Then OrigemTela = 86

        If CodAjuste = "SP000219" And CaixaEntrada = "07705530000346" Then OrigemTela = 81
        If CodAjuste = "SP000219" And CaixaEntrada = "07705530000508" Then OrigemTela = 82
        If CodAjuste = "SP000219" And CaixaEntrada = "07705530000770" Then OrigemTela = 83
        If CodAjuste = "SP000219" And CaixaEntrada = "07705530000699" Then OrigemTela = 84
        If CodAjuste = "SP000219" And CaixaEntrada = "07705530000850" Then OrigemTela = 85

        If CodAjuste = "SP000219" And CaixaEntrada = "07705530000427" Then OrigemTela = 95

        If CodAjuste = "SP000219" And CaixaEntrada = "07705530000931" Then OrigemTela = 97

        If CodAjuste = "SP000219" And CaixaEntrada = "07705530001237" Then OrigemTela = 86

        If CodAjuste = "SP000219" And CaixaEntrada = "07705530001318" Then OrigemTela = 87

        If CodAjuste = "SP000219" And CaixaEntrada = "07583041001411" Then OrigemTela = 60
        If CodAjuste = "SP000219" And CaixaEntrada = "07583041000520" Then OrigemTela = 61
        If CodAjuste = "SP000219" And CaixaEntrada = "07583041001500" Then OrigemTela = 62
        If CodAjuste = "SP000219" And CaixaEntrada = "07583041001250" Then OrigemTela = 63
        If CodAjuste = "SP000219" And CaixaEntrada = "07583041001179" Then OrigemTela = 64
        If CodAjuste = "SP000219" And CaixaEntrada = "07583041000954" Then OrigemTela = 65
        If CodAjuste = "SP000219" And CaixaEntrada = "07583041000792" Then OrigemTela = 66
        If CodAjuste = "SP000219" And CaixaEntrada = "07583041000873" Then OrigemTela = 67
        If CodAjuste = "SP000219" And CaixaEntrada = "07583041001098" Then OrigemTela = 68
        If CodAjuste = "SP000219" And CaixaEntrada = "07583041000601" Then OrigemTela = 69
        If CodAjuste = "SP000219" And CaixaEntrada = "07583041001330" Then OrigemTela = 70

        If CodAjuste = "SP000219" And CaixaEntrada = "07705530001075" Then OrigemTela = 110
        If CodAjuste = "SP000219" And CaixaEntrada = "07705530000265" Then OrigemTela = 111

        If CodAjuste = "SP020729" And CaixaEntrada = "07705530000508" Then OrigemTela = 86
        If CodAjuste = "SP020729" And CaixaEntrada = "07705530000699" Then OrigemTela = 87
        If CodAjuste = "SP020729" And CaixaEntrada = "07705530000770" Then OrigemTela = 88
        If CodAjuste = "SP020729" And CaixaEntrada = "07705530000850" Then OrigemTela = 89
        If CodAjuste = "SP020729" And CaixaEntrada = "07705530000346" Then OrigemTela = 90

        If CodAjuste = "SP020729" And CaixaEntrada = "07705530000427" Then OrigemTela = 94

        If CodAjuste = "SP020729" And CaixaEntrada = "07705530000931" Then OrigemTela = 96

        If CodAjuste = "SP020729" And CaixaEntrada = "07583041001411" Then OrigemTela = 71
        If CodAjuste = "SP020729" And CaixaEntrada = "07583041000520" Then OrigemTela = 72
        If CodAjuste = "SP020729" And CaixaEntrada = "07583041001500" Then OrigemTela = 73
        If CodAjuste = "SP020729" And CaixaEntrada = "07583041001250" Then OrigemTela = 74
        If CodAjuste = "SP020729" And CaixaEntrada = "07583041001179" Then OrigemTela = 75
        If CodAjuste = "SP020729" And CaixaEntrada = "07583041000954" Then OrigemTela = 76
        If CodAjuste = "SP020729" And CaixaEntrada = "07583041000792" Then OrigemTela = 77
        If CodAjuste = "SP020729" And CaixaEntrada = "07583041000873" Then OrigemTela = 78
        If CodAjuste = "SP020729" And CaixaEntrada = "07583041001098" Then OrigemTela = 79
        If CodAjuste = "SP020729" And CaixaEntrada = "07583041000601" Then OrigemTela = 93
        If CodAjuste = "SP020729" And CaixaEntrada = "07583041001330" Then OrigemTela = 92

        If CodAjuste = "SP020729" And CaixaEntrada = "07705530000265" Then OrigemTela = 107

        If CodAjuste = "SP020729" And CaixaEntrada = "07705530001075" Then OrigemTela = 109

        ' Code-only fallback for SP020730. The key-specific lines after it override it, so it has
        ' to stay above them.
        If CodAjuste = "SP020730" Then OrigemTela = 91
        If CodAjuste = "SP020730" And CaixaEntrada = "07705530000184" Then OrigemTela = 98
        If CodAjuste = "SP020730" And CaixaEntrada = "07705530001075" Then OrigemTela = 99

        If CodAjuste = "SP020730" And CaixaEntrada = "07705530000346" Then OrigemTela = 100
        If CodAjuste = "SP020730" And CaixaEntrada = "07705530000508" Then OrigemTela = 101
        If CodAjuste = "SP020730" And CaixaEntrada = "07705530000770" Then OrigemTela = 102
        If CodAjuste = "SP020730" And CaixaEntrada = "07705530000699" Then OrigemTela = 103
        If CodAjuste = "SP020730" And CaixaEntrada = "07705530000850" Then OrigemTela = 104

        If CodAjuste = "SP020730" And CaixaEntrada = "07705530000427" Then OrigemTela = 105

        If CodAjuste = "SP020730" And CaixaEntrada = "07705530000931" Then OrigemTela = 106

        If CodAjuste = "SP020730" And CaixaEntrada = "07705530000265" Then OrigemTela = 108

        If CodAjuste = "SP020730" And CaixaEntrada = "07705530001237" Then OrigemTela = 107
        If CodAjuste = "SP020730" And CaixaEntrada = "07705530001318" Then OrigemTela = 109

    End Sub
End Class
