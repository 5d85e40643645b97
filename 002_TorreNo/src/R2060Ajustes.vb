Imports TORROREXFuncoes

Public Class R2060Ajustes
    ''' <summary>
    ''' Used only to turn the value text back into a number when the value box loses focus.
    ''' </summary>
    Dim Funcoes As New TORROREXMonitorFuncoes

    Public Ano As String = ""           'Ano setado pela tela
    Public Mes As String = ""           'Mês setado pela tela
    ''' <summary>
    ''' These values and the two connection strings are copied unchanged into each R2060Funcoes and
    ''' log object the buttons create.
    ''' </summary>
    Public ID As String = ""
    Public codAtivEcon As String = ""
    Public CaixaEntrada As String = ""

    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringLANROBEX As String = ""

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Load has no Try, so a failure in LimpaTela, such as CDate on an empty Mes or Ano, is not
    ''' caught here.
    ''' </summary>
    Private Sub R2060Ajustes_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LimpaTela()
        CriaColunasAjustes()
    End Sub

    Private Sub LimpaTela()
        PreencheComboboxTpAjuste()
        PreencheComboboxCodAjuste()
        txtvlrAjuste.Text = Format(0, "#0.00")
        ' Mes and Ano must both be set before the form loads, because the "01/Mes/Ano" text is
        ' read by CDate in the current culture's date order.
        dtpdtAjuste.Value = CDate("01/" & Mes & "/" & Ano)
        txtdescAjuste.Text = ""
    End Sub

    Private Sub CriaColunasAjustes()
        Dim tpAjuste As New DataGridViewTextBoxColumn
        Dim codAjuste As New DataGridViewTextBoxColumn
        Dim vlrAjuste As New DataGridViewTextBoxColumn
        Dim descAjuste As New DataGridViewTextBoxColumn
        Dim dtAjuste As New DataGridViewTextBoxColumn

        tpAjuste.HeaderText = "Tipo do Ajuste"
        tpAjuste.Name = "tpAjuste"
        tpAjuste.Width = 30

        codAjuste.HeaderText = "Código do Ajuste"
        codAjuste.Name = "codAjuste"
        codAjuste.Width = 30

        vlrAjuste.HeaderText = "Valor do Ajuste"
        vlrAjuste.Name = "vlrAjuste"
        vlrAjuste.Width = 130

        descAjuste.HeaderText = "Descrição"
        descAjuste.Name = "descAjuste"
        descAjuste.Width = 200

        dtAjuste.HeaderText = "Mês/Ano de referência"
        dtAjuste.Name = "dtAjuste"
        dtAjuste.Width = 50

        ' Columns are added with dtAjuste before descAjuste, so descAjuste is last and is the one
        ' FormataGrid sets to Fill. The Width values above give way to the auto-size modes set
        ' there.
        DataGridView1.Columns.Add(tpAjuste)
        DataGridView1.Columns.Add(codAjuste)
        DataGridView1.Columns.Add(vlrAjuste)
        DataGridView1.Columns.Add(dtAjuste)
        DataGridView1.Columns.Add(descAjuste)

        FormataGrid(DataGridView1)
    End Sub

    ''' <summary>
    ''' The parameter shadows the form's own grid, so this works on whichever grid is passed in.
    ''' </summary>
    Private Sub FormataGrid(ByVal DataGridView1 As DataGridView)
        DataGridView1.DefaultCellStyle.NullValue = ""
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.[False]

        For i As Integer = 0 To DataGridView1.Columns.Count - 1
            If i = DataGridView1.Columns.Count - 1 Then
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        ' Together with ReadOnly below, this means rows change only through btnGerar and
        ' btnExcluir, never by direct editing.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False

        Dim style As New DataGridViewCellStyle()
        style.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = style

        ' With a single full-row selection, the selected row and CurrentRow are the row the
        ' buttons act on.
        DataGridView1.MultiSelect = False
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        DataGridView1.RowHeadersVisible = False
    End Sub

    Private Sub PreencheComboboxTpAjuste()
        With cmbtpAjuste
            .Items.Clear()
            ' btnGerar keeps only the first character of the chosen item, the leading digit "0" or
            ' "1".
            .Items.Add("0 - Ajuste de redução")
            .Items.Add("1 - Ajuste de acréscimo")

            .SelectedIndex = -1
        End With
    End Sub

    Private Sub PreencheComboboxCodAjuste()
        With cmbcodAjuste
            .Items.Clear()
            ' btnGerar keeps the text before the first space, so "10 - O valor..." gives "10",
            ' where taking one character would give "1".
            .Items.Add("1 - Ajuste da CPRB: Adoção do Regime de Caixa")
            .Items.Add("2 - Ajuste da CPRB: Diferimento de Valores a recolher no período")
            .Items.Add("3 - Adição de valores Diferidos em Período(s) Anteriores(es)")
            .Items.Add("4 - Exportações diretas")
            .Items.Add("5 - Transporte internacional de cargas")
            .Items.Add("6 - Vendas canceladas e os descontos incondicionais concedidos")
            .Items.Add("7 - IPI, se incluído na receita bruta")
            .Items.Add("8 - ICMS, quando cobrado pelo vendedor dos bens ou prestador dos serviços na condição de substituto tributário")
            .Items.Add("9 - Receita bruta reconhecida pela construção, recuperação, reforma, ampliação ou melhoramento da infraestrutura")
            .Items.Add("10 - O valor do aporte de recursos realizado nos termos do art 6 §3 inciso III da Lei 11.079/2004")
            .Items.Add("11 - Demais ajustes oriundos da Legislação Tributária, estorno ou outras situações")

            .SelectedIndex = -1
        End With
    End Sub

    Private Sub txtvlrAjuste_LostFocus(sender As Object, e As System.EventArgs) Handles txtvlrAjuste.LostFocus
        Try
            Dim txtBox = CType(sender, TextBox)
            ' "n2" uses the current culture's grouping, so 1234.5 shows as "1,234.50" under en-US.
            ' The grid stores this text as shown, while LimpaTela's "#0.00" has no grouping.
            txtBox.Text = Format(Funcoes.MyVal(txtBox.Text), "n2")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        Try
            Dim Descricao As String = ""
            Dim Operacao As String = ""

            If DataGridView1.SelectedRows.Count = 0 Then
                MsgBox("Não existem linhas para excluir!", MsgBoxStyle.Critical, "ATENÇÃO")
                Exit Sub
            End If

            Operacao = "E"
            Descricao = "AJUSTE EXCLUÍDO MANUALMENTE"
            ' The row leaves the grid before the save. If the save or the log throws, the row
            ' stays gone on screen and the Catch shows the message.
            DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)

            Dim SQL As New R2060Funcoes
            SQL.ConnectionStringCENTRALIZADOR = Me.ConnectionStringCENTRALIZADOR
            SQL.ConnectionStringLANROBEX = Me.ConnectionStringLANROBEX
            SQL.CaixaEntrada = Me.CaixaEntrada
            SQL.Ano = Me.Ano
            SQL.Mes = Me.Mes
            SQL.ID = Me.ID
            SQL.Usuario = My.Settings.UsuarioLogin
            SQL.codAtivEcon = Me.codAtivEcon
            ' The deletion is not sent as its own command. Only the remaining rows are handed
            ' over.
            SQL.SalvaR2060Ajustes(DataGridView1)

            Dim LOG As New TORROREXReinfPrincipalFuncoes("", "", Me.CaixaEntrada, Me.ConnectionStringLANROBEX, Me.ConnectionStringCENTRALIZADOR)
            ' SQL.SQL is read after the save, so the log gets the text from that call. Moving this
            ' line above the save would log an earlier value.
            LOG.GravaLogREINF(SQL.SQL, "TELA R-2060", My.Settings.UsuarioLogin, "R2060", Descricao, SQL.ID, Operacao)

            MsgBox("Item excluído com sucesso!", MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnGerar_Click(sender As System.Object, e As System.EventArgs) Handles btnGerar.Click
        Try
            Dim Descricao As String = ""
            Dim Operacao As String = ""
            Descricao = ""
            Operacao = ""

            ' The Enabled state of the type combo selects the mode: enabled adds a new row,
            ' disabled overwrites the current row.
            If cmbtpAjuste.Enabled = True Then
                ' The type items begin with a single digit, "0" or "1". If nothing is selected the
                ' text is empty, Substring throws before a row is added, and the Catch shows the
                ' message.
                Dim tpAjusteNovo As String = cmbtpAjuste.Text.Substring(0, 1)
                DataGridView1.Rows.Add()
                Dim lastRow As String
                ' With no state filter, GetLastRow returns the index of the row just added. It is
                ' held in a String and converted back to a number when indexing Rows.
                lastRow = DataGridView1.Rows.GetLastRow(DataGridViewElementStates.None)
                DataGridView1.Rows(lastRow).Cells("tpAjuste").Value = tpAjusteNovo
                ' Split on an empty code text gives "" rather than throwing, so a row can be added
                ' with an empty code.
                DataGridView1.Rows(lastRow).Cells("codAjuste").Value = cmbcodAjuste.Text.Split(" "c)(0)
                DataGridView1.Rows(lastRow).Cells("vlrAjuste").Value = txtvlrAjuste.Text.Trim()
                DataGridView1.Rows(lastRow).Cells("descAjuste").Value = txtdescAjuste.Text.Trim()
                ' The date cell gets the picker's displayed text, so its format follows the
                ' picker's Format setting.
                DataGridView1.Rows(lastRow).Cells("dtAjuste").Value = dtpdtAjuste.Text.Trim()
                Operacao = "I"
                Descricao = "AJUSTE INCLUÍDO MANUALMENTE"
            Else
                If DataGridView1.SelectedRows.Count = 0 Then
                    MsgBox("Não existem linhas para salvar!", MsgBoxStyle.Critical, "ATENÇÃO")
                    Exit Sub
                End If

                ' This is the first cell written, so an empty type throws here before any cell of
                ' the row changes.
                DataGridView1.CurrentRow.Cells("tpAjuste").Value = cmbtpAjuste.Text.Substring(0, 1)
                DataGridView1.CurrentRow.Cells("codAjuste").Value = cmbcodAjuste.Text.Split(" "c)(0)
                DataGridView1.CurrentRow.Cells("vlrAjuste").Value = txtvlrAjuste.Text.Trim()
                DataGridView1.CurrentRow.Cells("dtAjuste").Value = dtpdtAjuste.Text.Trim()
                DataGridView1.CurrentRow.Cells("descAjuste").Value = txtdescAjuste.Text.Trim()
                Operacao = "A"
                Descricao = "AJUSTE ALTERADO MANUALMENTE"
            End If

            Dim SQL As New R2060Funcoes
            SQL.ConnectionStringCENTRALIZADOR = Me.ConnectionStringCENTRALIZADOR
            SQL.ConnectionStringLANROBEX = Me.ConnectionStringLANROBEX
            SQL.CaixaEntrada = Me.CaixaEntrada
            SQL.Ano = Me.Ano
            SQL.Mes = Me.Mes
            SQL.ID = Me.ID
            SQL.Usuario = My.Settings.UsuarioLogin
            SQL.codAtivEcon = Me.codAtivEcon
            ' Every save sends the whole grid, old and new rows alike.
            SQL.SalvaR2060Ajustes(DataGridView1)

            'Log...
            Dim LOG As New TORROREXReinfPrincipalFuncoes("", "", Me.CaixaEntrada, Me.ConnectionStringLANROBEX, Me.ConnectionStringCENTRALIZADOR)
            LOG.GravaLogREINF(SQL.SQL, "TELA R-2060", My.Settings.UsuarioLogin, "R2060", Descricao, SQL.ID, Operacao)

            MsgBox("Itens salvos com sucesso!", MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
