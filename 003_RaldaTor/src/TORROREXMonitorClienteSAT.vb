' Formats a grid of SAT coupon records, filters it to one coupon number on request, and prints the
' listed rows as a Crystal Reports document. The grid is the single source for the report: each
' visible row is copied into a typed report table, and the status combo and the two date pickers
' supply the report's title and period. The number filter works only through the NumeroEspecifico
' field, which holds the typed number just while the refresh handler runs. FormataDataGridSAT
' rewrites DataEmissao cells as dd/MM/yyyy text, and the report handler later parses that text
' back with CDate under the current culture.
Imports System.Xml.XPath
Imports System.Xml
Imports System.Data.SqlClient

Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.Security.Cryptography

Partial Public Class TORROREXMonitorClienteSAT
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents cmbStatus As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents txtDe As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' Start and end of the listing period; their displayed text is copied verbatim into the
    ''' report's Periodo line.
    ''' </summary>
    Friend WithEvents txtAte As System.Windows.Forms.DateTimePicker

    ''' <summary>
    ''' Company name shown in the report header; it is public so the code opening the form can
    ''' assign it before printing.
    ''' </summary>
    Public NomeIdentificacao As String

    ''' <summary>
    ''' Empty means no number filter; only btnNumero_Click sets it and it clears it again right
    ''' after the refresh.
    ''' </summary>
    Dim NumeroEspecifico As String  'filtra coluna numeronfe grid
    ''' <summary>
    ''' Copies every grid row into a report table, picks a title from the status combo, and shows
    ''' the report in a modal viewer; nothing is printed when the grid is empty or the user answers
    ''' No.
    ''' </summary>
    Private Sub btnRelatorioGrid_Click(sender As Object, e As EventArgs) Handles btnRelatorioGrid.Click


        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Existem Registros a Serem Impressos!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja Gerar Relatório a Partir do Contéudo das Notas Listadas Na GRID?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub

        Cursor = Cursors.WaitCursor

        Dim DataRelNF As ZALSALIX_Relatorios.ZALSALIX_RelNFDataTable
        DataRelNF = New ZALSALIX_Relatorios.ZALSALIX_RelNFDataTable
        DataRelNF.Namespace = "Relatorio"

        ' Cells are read by column name, so the grid must carry all eight columns used below.
        Dim DataRowRel As ZALSALIX_Relatorios.ZALSALIX_RelNFRow
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            DataRowRel = DataRelNF.NewRow
            DataRowRel.TipoEntradaSaida = "Saída"
            ' The Status text goes into infAdProd and the coupon number into NumeroVolume, so the
            ' report prints them in those fields; Saída is fixed because these coupons are always
            ' outgoing.
            DataRowRel.infAdProd = DataGridView1.Rows(i).Cells("Status").Value.ToString.Trim
            DataRowRel.Serie = DataGridView1.Rows(i).Cells("nserieSAT").Value.ToString.Trim
            DataRowRel.NumeroVolume = DataGridView1.Rows(i).Cells("NumeroNFE").Value.ToString.Trim
            ' The value is already dd/MM/yyyy text after FormataDataGridSAT; CDate re-reads it
            ' with the current culture and Format writes it back in the same pattern.
            DataRowRel.DataEmissao = Format(CDate(DataGridView1.Rows(i).Cells("DataEmissao").Value.ToString.Trim), "dd/MM/yyyy")
            DataRowRel.CnpjCpf = DataGridView1.Rows(i).Cells("CNPJCPF").Value.ToString.Trim
            DataRowRel.RazaoSocial = DataGridView1.Rows(i).Cells("RazaoSocial").Value.ToString.Trim
            DataRowRel.ValorTotal = DataGridView1.Rows(i).Cells("ValorTotal").Value.ToString.Trim
            DataRowRel.ChaveAcessoNFE = DataGridView1.Rows(i).Cells("ChaveAcessoNFE").Value.ToString.Trim
            DataRelNF.Rows.Add(DataRowRel)
        Next


        Try

            ' The report receives the typed table through its DataTable base type.
            Dim dt As DataTable
            dt = New DataTable("Tabela")
            dt = DataRelNF
            Dim rel As New rptAusencias
            rel.SetDataSource(dt)

            Dim textoTop As String = ""

            ' Matches the exact combo text, so any other status (or a combo item whose wording
            ' changes) falls to the generic title.
            If cmbStatus.Text.Trim = "4-Processadas pela SEFAZ" Then
                rel.DataDefinition.FormulaFields("Titulo").Text = "'Relação dos XMLs por Status ( Processado )'"
            ElseIf cmbStatus.Text.Trim = "7-Canceladas" Then
                rel.DataDefinition.FormulaFields("Titulo").Text = "'Relação dos XMLs por Status ( Cancelado )'"
            Else
                rel.DataDefinition.FormulaFields("Titulo").Text = "'Relação dos XMLs por Status'"
            End If

            textoTop = "Segue abaixo os cupons de SAT."

            ' Uses the pickers' displayed text, so the period follows their display format, not a
            ' fixed one.
            rel.DataDefinition.FormulaFields("Periodo").Text = "'Período de " & txtDe.Text & " Até " & txtAte.Text & "'"
            ' Crystal formula text must be a quoted string literal, so each value is wrapped in
            ' single quotes; an apostrophe inside the company name is doubled so it does not end
            ' the literal early.
            rel.DataDefinition.FormulaFields("Empresa").Text = "'" & Replace(NomeIdentificacao, "'", "''") & "'"
            ' The fixed sentence has no apostrophe, so unlike Empresa it needs no quote doubling.
            rel.DataDefinition.FormulaFields("Texto").Text = "'" & textoTop & "'"

            Dim FormViewer As New TorreNo.rptViewer
            FormViewer.rptDocument = rel
            ' ShowDialog blocks until the viewer closes, so the Finally restores the cursor only
            ' after the user is done with the report.
            FormViewer.ShowDialog()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Any new start date also becomes the end date, which gives a one-day period; the end must be
    ''' chosen after the start.
    ''' </summary>
    Private Sub txtDe_ValueChanged(sender As Object, e As EventArgs) Handles txtDe.ValueChanged
        txtAte.Value = txtDe.Value
    End Sub

    ''' <summary>
    ''' Asks for one coupon number, reruns the listing filtered by it, then clears the filter so
    ''' later refreshes list everything again.
    ''' </summary>
    Private Sub btnNumero_Click(sender As Object, e As EventArgs) Handles btnNumero.Click

        NumeroEspecifico = ""
        NumeroEspecifico = InputBox("Entre Com o Número da NFE para Pesquisar:", "Filtrar Número NFE")

        'validacao de numeros
        If Val(NumeroEspecifico) = 0 Or InStr(NumeroEspecifico, ",") > 0 Then
            NumeroEspecifico = ""
            MsgBox("Número Inválido Ou Não Informado", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' The refresh runs while NumeroEspecifico still holds the typed number; clearing it only
        ' after the call is what keeps the filter to this one refresh.
        btnRefresh_Click(sender, e)

        NumeroEspecifico = ""

        If DataGridView1.Rows.Count = 0 Then

            ' Restores the cursor and pumps pending messages so the emptied grid is repainted
            ' before the modal message box appears.
            Me.Cursor = Cursors.Default
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()

            MsgBox("Não Há Registros para o Número Informado Nesta Faixa de Data e Tipo de Movimento Específicados !", MsgBoxStyle.Exclamation, "MENSAGEM")

        Else

        End If

    End Sub

    ''' <summary>
    ''' Sets captions, widths and alignment for the known columns, converts emission dates to text,
    ''' and locks the grid into read-only, full-row selection; it must run after the grid has its
    ''' columns and rows.
    ''' </summary>
    Private Sub FormataDataGridSAT()

        DataGridView1.Columns("nserieSAT").HeaderText = "Número Série SAT"
        DataGridView1.Columns("nserieSAT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("nserieSAT").Width = 100
        DataGridView1.Columns("nserieSAT").DefaultCellStyle.Format = ""
        DataGridView1.Columns("nserieSAT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        DataGridView1.Columns("NumeroNFE").HeaderText = "Numero CF-e"
        DataGridView1.Columns("NumeroNFE").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("NumeroNFE").Width = 86
        DataGridView1.Columns("NumeroNFE").DefaultCellStyle.Format = ""
        DataGridView1.Columns("NumeroNFE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Only this column is checked for presence, so every other column named here must exist or
        ' these lines fail.
        If DataGridView1.Columns.Contains("CFeCanc") Then
            DataGridView1.Columns("CFeCanc").HeaderText = "CF-e Cancelador"
            DataGridView1.Columns("CFeCanc").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView1.Columns("CFeCanc").Width = 86
            DataGridView1.Columns("CFeCanc").DefaultCellStyle.Format = ""
            DataGridView1.Columns("CFeCanc").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End If


        DataGridView1.Columns("DataEmissao").HeaderText = "Data de Emissão"
        DataGridView1.Columns("DataEmissao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("DataEmissao").Width = 112
        DataGridView1.Columns("DataEmissao").DefaultCellStyle.Format = ""
        DataGridView1.Columns("DataEmissao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns("CnpjCpf").HeaderText = "CPF/CNPJ"
        DataGridView1.Columns("CnpjCpf").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("CnpjCpf").Width = 98
        DataGridView1.Columns("CnpjCpf").DefaultCellStyle.Format = ""
        DataGridView1.Columns("CnpjCpf").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        DataGridView1.Columns("RazaoSocial").HeaderText = "Razao Social"
        DataGridView1.Columns("RazaoSocial").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("RazaoSocial").Width = 316
        DataGridView1.Columns("RazaoSocial").DefaultCellStyle.Format = ""
        DataGridView1.Columns("RazaoSocial").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        DataGridView1.Columns("ValorTotal").HeaderText = "Valor Total NF"
        DataGridView1.Columns("ValorTotal").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("ValorTotal").Width = 100
        ' "c" formats numeric values as currency in the current culture; a value stored as text is
        ' shown unformatted.
        DataGridView1.Columns("ValorTotal").DefaultCellStyle.Format = "c"
        DataGridView1.Columns("ValorTotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


        DataGridView1.Columns("ChaveAcessoNFE").HeaderText = "Chave Acesso NFE"
        DataGridView1.Columns("ChaveAcessoNFE").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("ChaveAcessoNFE").Width = 280
        DataGridView1.Columns("ChaveAcessoNFE").DefaultCellStyle.Format = ""
        DataGridView1.Columns("ChaveAcessoNFE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        DataGridView1.Columns("Status").HeaderText = "Status"
        DataGridView1.Columns("Status").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("Status").Width = 45
        DataGridView1.Columns("Status").DefaultCellStyle.Format = ""
        DataGridView1.Columns("Status").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns("DataHoraGravacao").HeaderText = "Ultima Subida XML"
        DataGridView1.Columns("DataHoraGravacao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("DataHoraGravacao").Width = 120
        DataGridView1.Columns("DataHoraGravacao").DefaultCellStyle.Format = ""
        DataGridView1.Columns("DataHoraGravacao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        DataGridView1.Columns("DataHoraImpSPED").HeaderText = "Data/Hora Proc. SPED"
        DataGridView1.Columns("DataHoraImpSPED").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("DataHoraImpSPED").Width = 120
        DataGridView1.Columns("DataHoraImpSPED").DefaultCellStyle.Format = ""
        DataGridView1.Columns("DataHoraImpSPED").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        DataGridView1.Columns("UsuarioImpSPED").HeaderText = "Usuario Import. SPED"
        DataGridView1.Columns("UsuarioImpSPED").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("UsuarioImpSPED").Width = 90
        DataGridView1.Columns("UsuarioImpSPED").DefaultCellStyle.Format = ""
        DataGridView1.Columns("UsuarioImpSPED").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        DataGridView1.Columns("DataHoraUltimaExclusao").HeaderText = "Data/Hora Última Excl.SPED."
        DataGridView1.Columns("DataHoraUltimaExclusao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("DataHoraUltimaExclusao").Width = 120
        DataGridView1.Columns("DataHoraUltimaExclusao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Null or DBNull cells are shown blank instead of a placeholder.
        DataGridView1.DefaultCellStyle.NullValue = ""

        ' Replaces each date value with dd/MM/yyyy text, dropping any time part; the report
        ' handler depends on this text parsing back through CDate.
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(i).Cells("DataEmissao").Value = Format(CDate(DataGridView1.Rows(i).Cells("DataEmissao").Value.ToString.Trim), "dd/MM/yyyy")
        Next

        ' With wrapping on, long texts such as RazaoSocial and ChaveAcessoNFE wrap within their
        ' fixed widths.
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True

        ' Users cannot add or delete rows, so the grid holds only loaded records and the report
        ' loop never sees the blank new-row entry.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False

        Dim alternatingCellStyle As New DataGridViewCellStyle()
        ' A light blue shade on alternate rows keeps long listings readable.
        alternatingCellStyle.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = alternatingCellStyle

        DataGridView1.MultiSelect = True
        ' ReadOnly together with FullRowSelect makes clicks select whole records and never start
        ' cell editing; MultiSelect allows several records to be selected at once.
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False

    End Sub

End Class
