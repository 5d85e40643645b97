' Turns the NFC-e rows currently listed in DataGridView1 into a Crystal report, sets up the grid's
' column layout, keeps the two date pickers together and runs a refresh for a single document
' number. The report handler copies grid cells into a typed report DataTable. It fills the
' report's formula fields from the date pickers, the movement-type combo and NomeIdentificacao,
' then shows the report in a modal viewer. The number handler sets the shared NumeroEspecifico
' field, calls btnRefresh_Click, and clears the field again, so it holds a number only while that
' refresh runs. FormataDataGridNFC only styles existing columns, so it has to run after the grid
' has its data.
Imports System
Imports System.IO.File
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Xml
Imports System.IO.Path

Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmNFC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the report only from what the grid shows now, not from a new query, so the output
    ''' follows the last refresh and any filter it used. An empty grid or a No answer ends the
    ''' handler before the cursor changes.
    ''' </summary>
    Private Sub btnRelatorioGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRelatorioGrid.Click
        If Me.DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Existem Registros a Serem Impressos!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja Gerar Relatório a Partir do Contéudo das Notas Listadas Na GRID?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The wait cursor is set back to the default only in the Finally block of the Try below.
        Me.Cursor = Cursors.WaitCursor

        ' The typed table fixes the columns the report layout binds to, so each grid value must go
        ' into one of its existing fields.
        Dim tb1 As New ZALSALIX_Relatorios.ZALSALIX_RelNFDataTable
        tb1.Namespace = "Relatorio"
        Dim ta As ZALSALIX_Relatorios.ZALSALIX_RelNFRow
        ' Each grid row becomes one report row. Optional columns are checked with
        ' Columns.Contains, so grids from different queries, such as ones with a DataInutilizacao
        ' column instead of DataEmissao, can use this loop. Serie and NumeroNFE are read without a
        ' check, so every grid shown here must have them.
        For i As Integer = 0 To Me.DataGridView1.Rows.Count - 1 Step 1

            ta = CType(tb1.NewRow(), ZALSALIX_Relatorios.ZALSALIX_RelNFRow)
            If DataGridView1.Columns.Contains("EntradaSaida") Then
                ta.TipoEntradaSaida = Me.DataGridView1.Rows(i).Cells("EntradaSaida").Value.ToString().Trim()
            End If
            If DataGridView1.Columns.Contains("Status") Then
                ' Report fields carry other data than their names say: Status goes into infAdProd,
                ' NumeroNFE into NumeroVolume, ProtocoloSefaz into ObsContribuinte and
                ' DataRecebimentoSefaz into ObsFisco. The report layout must show these fields
                ' under matching captions.
                ta.infAdProd = Me.DataGridView1.Rows(i).Cells("Status").Value.ToString().Trim()
            End If
            ta.Serie = Me.DataGridView1.Rows(i).Cells("Serie").Value.ToString().Trim()
            ta.NumeroVolume = Me.DataGridView1.Rows(i).Cells("NumeroNFE").Value.ToString().Trim()
            If DataGridView1.Columns.Contains("DataEmissao") Then
                ' A blank emission date leaves the field unset. Otherwise the text is parsed with
                ' CDate under the current culture and written back as day/month/year, which drops
                ' any time part.
                If Convert.ToString(Me.DataGridView1.Rows(i).Cells("DataEmissao").Value).Trim() <> "" Then
                    ta.DataEmissao = Format(CDate(Me.DataGridView1.Rows(i).Cells("DataEmissao").Value.ToString().Trim()), "dd/MM/yyyy")
                End If
            ElseIf DataGridView1.Columns.Contains("DataInutilizacao") Then
                ' Used only when the grid has no DataEmissao column. Unlike the branch above, it
                ' has no blank check before CDate.
                ta.DataEmissao = Format(CDate(Me.DataGridView1.Rows(i).Cells("DataInutilizacao").Value.ToString().Trim()), "dd/MM/yyyy")
            End If
            If DataGridView1.Columns.Contains("CNPJCPF") Then
                ta.CnpjCpf = Me.DataGridView1.Rows(i).Cells("CNPJCPF").Value.ToString().Trim()
            End If
            If DataGridView1.Columns.Contains("RazaoSocial") Then
                ta.RazaoSocial = Me.DataGridView1.Rows(i).Cells("RazaoSocial").Value.ToString().Trim()
            End If
            If DataGridView1.Columns.Contains("ValorTotal") Then
                ' The total goes to the report as the cell's plain ToString text. The grid's "c"
                ' currency format does not apply here, so any formatting has to come from the
                ' report.
                ta.ValorTotal = Me.DataGridView1.Rows(i).Cells("ValorTotal").Value.ToString().Trim()
            End If
            If DataGridView1.Columns.Contains("ChaveAcessoNFE") Then
                ta.ChaveAcessoNFE = Me.DataGridView1.Rows(i).Cells("ChaveAcessoNFE").Value.ToString().Trim()
            End If
            If DataGridView1.Columns.Contains("ProtocoloSefaz") Then
                ta.ObsContribuinte = Me.DataGridView1.Rows(i).Cells("ProtocoloSefaz").Value.ToString().Trim()
            End If
            If DataGridView1.Columns.Contains("DataRecebimentoSefaz") Then
                ta.ObsFisco = Me.DataGridView1.Rows(i).Cells("DataRecebimentoSefaz").Value.ToString().Trim()
            End If

            tb1.Rows.Add(ta)
        Next

        Try
            Dim tb As New DataTable("Tabela")
            ' tb now refers to the typed table tb1, and the empty "Tabela" instance made on the
            ' line before is dropped, so the report's data source is the rows built above.
            tb = tb1
            Dim rptA As New rptAusencias
            rptA.SetDataSource(tb)
            Dim desc As String = ""

            ' Formula text is a Crystal string literal, hence the single quotes. The title, picker
            ' texts and movement type must not contain a single quote, or the formula no longer
            ' parses; one in NomeIdentificacao is doubled.
            rptA.DataDefinition.FormulaFields.Item("Titulo").Text = "'Relação dos XMLs por Status'"

            desc = "Segue abaixo as NFCs " & IIf(Me.cmbTipoMovimento.Text = "<todos>", "", " de " & cmbTipoMovimento.Text)
            ' The period shows the pickers' displayed Text as it is, so the dates appear in
            ' whatever format the pickers use.
            rptA.DataDefinition.FormulaFields.Item("Periodo").Text = "'" & "Período de " & Me.txtDe.Text & " Até " & Me.txtAte.Text & "'"
            rptA.DataDefinition.FormulaFields.Item("Empresa").Text = "'" & NomeIdentificacao.Replace("'", "''") & "'"
            rptA.DataDefinition.FormulaFields.Item("Texto").Text = "'" & desc & "'"

            ' ShowDialog blocks until the viewer closes. Only after that are the viewer and the
            ' report document disposed, and Close releases the report's resources.
            Dim rptV As New TorreNo.rptViewer
            rptV.rptDocument = rptA
            Call rptV.ShowDialog()
            rptV.Dispose()
            rptA.Close()
            rptA.Dispose()

        Catch ex As System.Exception
            ' Any error while loading, filling or showing the report appears as a message, and the
            ' Finally block still resets the cursor.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Setting the start date copies it to the end date, so choosing a start date resets the range
    ''' to that single day. The end date can be changed afterwards to widen it.
    ''' </summary>
    Private Sub txtDe_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDe.ValueChanged
        txtAte.Value = txtDe.Value
    End Sub

    ''' <summary>
    ''' Sets captions, widths, alignment and formats for the NFC-e grid, then sets grid-wide
    ''' behaviour. Every column named here is looked up without a Contains check, so the grid's data
    ''' source must supply all of them.
    ''' </summary>
    Private Sub FormataDataGridNFC()

        DataGridView1.Columns("Serie").HeaderText = "Série"
        DataGridView1.Columns("Serie").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("Serie").Width = 41
        DataGridView1.Columns("Serie").DefaultCellStyle.Format = ""
        DataGridView1.Columns("Serie").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns("NumeroNFE").HeaderText = "Número NFC"
        DataGridView1.Columns("NumeroNFE").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("NumeroNFE").Width = 86
        DataGridView1.Columns("NumeroNFE").DefaultCellStyle.Format = ""
        DataGridView1.Columns("NumeroNFE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns("DataEmissao").HeaderText = "Data de Emissão"
        DataGridView1.Columns("DataEmissao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("DataEmissao").Width = 112
        DataGridView1.Columns("DataEmissao").DefaultCellStyle.Format = ""
        DataGridView1.Columns("DataEmissao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns("ValorTotal").HeaderText = "Valor Total NF"
        DataGridView1.Columns("ValorTotal").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("ValorTotal").Width = 100
        ' The "c" format shows currency in the current culture. It only takes effect when the cell
        ' value is numeric; a string value is shown as it is.
        DataGridView1.Columns("ValorTotal").DefaultCellStyle.Format = "c"
        DataGridView1.Columns("ValorTotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns("ChaveAcessoNFE").HeaderText = "Chave Acesso NFC"
        DataGridView1.Columns("ChaveAcessoNFE").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("ChaveAcessoNFE").Width = 280
        DataGridView1.Columns("ChaveAcessoNFE").DefaultCellStyle.Format = ""
        DataGridView1.Columns("ChaveAcessoNFE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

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

        DataGridView1.Columns("Status").HeaderText = "Status"
        DataGridView1.Columns("Status").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("Status").Width = 45
        DataGridView1.Columns("Status").DefaultCellStyle.Format = ""
        DataGridView1.Columns("Status").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns("EntradaSaida").HeaderText = "E/S"
        DataGridView1.Columns("EntradaSaida").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("EntradaSaida").Width = 25
        DataGridView1.Columns("EntradaSaida").DefaultCellStyle.Format = ""
        DataGridView1.Columns("EntradaSaida").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns("DataHoraEnvio").HeaderText = "Data Hora Envio"
        DataGridView1.Columns("DataHoraEnvio").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("DataHoraEnvio").Width = 120
        DataGridView1.Columns("DataHoraEnvio").DefaultCellStyle.Format = ""
        DataGridView1.Columns("DataHoraEnvio").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns("UF").HeaderText = "UF"
        DataGridView1.Columns("UF").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("UF").Width = 30
        DataGridView1.Columns("UF").DefaultCellStyle.Format = ""
        DataGridView1.Columns("UF").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns("CodigoResposta").HeaderText = "Código"
        DataGridView1.Columns("CodigoResposta").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("CodigoResposta").Width = 45
        DataGridView1.Columns("CodigoResposta").DefaultCellStyle.Format = ""
        DataGridView1.Columns("CodigoResposta").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns("MensagemResposta").HeaderText = "Mensagem Resposta"
        DataGridView1.Columns("MensagemResposta").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("MensagemResposta").Width = 315
        DataGridView1.Columns("MensagemResposta").DefaultCellStyle.Format = ""
        DataGridView1.Columns("MensagemResposta").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        DataGridView1.Columns("ProtocoloSefaz").HeaderText = "Nro. Protocolo SEFAZ"
        DataGridView1.Columns("ProtocoloSefaz").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("ProtocoloSefaz").Width = 150
        DataGridView1.Columns("ProtocoloSefaz").DefaultCellStyle.Format = ""
        DataGridView1.Columns("ProtocoloSefaz").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' The emitter's CPF/CNPJ stays in the data but is hidden from view.
        DataGridView1.Columns("CNPJCPFEmitente").Visible = False

        DataGridView1.Columns("DataHoraGravacao").HeaderText = "Ultima Subida XML"
        DataGridView1.Columns("DataHoraGravacao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("DataHoraGravacao").Width = 120
        DataGridView1.Columns("DataHoraGravacao").DefaultCellStyle.Format = ""
        DataGridView1.Columns("DataHoraGravacao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns("DataHoraConsultaEventoRobo").HeaderText = "Data/Hora Robo Consulta Eventos"
        DataGridView1.Columns("DataHoraConsultaEventoRobo").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("DataHoraConsultaEventoRobo").Width = 120
        DataGridView1.Columns("DataHoraConsultaEventoRobo").DefaultCellStyle.Format = ""
        DataGridView1.Columns("DataHoraConsultaEventoRobo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns("DataHoraConsultaEventoManual").HeaderText = "Data/Hora Consulta Manual Eventos"
        DataGridView1.Columns("DataHoraConsultaEventoManual").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("DataHoraConsultaEventoManual").Width = 120
        DataGridView1.Columns("DataHoraConsultaEventoManual").DefaultCellStyle.Format = ""
        DataGridView1.Columns("DataHoraConsultaEventoManual").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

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
        ' No Format is set for this column, so it keeps whatever format it already had.
        DataGridView1.Columns("DataHoraUltimaExclusao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns("CnpjCpfAutXML").HeaderText = "Autorizados Download XML"
        DataGridView1.Columns("CnpjCpfAutXML").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("CnpjCpfAutXML").Width = 200
        DataGridView1.Columns("CnpjCpfAutXML").DefaultCellStyle.Format = ""
        DataGridView1.Columns("CnpjCpfAutXML").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' Null and DBNull cells are shown as blank instead of the grid's default null display.
        DataGridView1.DefaultCellStyle.NullValue = ""
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True

        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False

        Dim cellStyle As New DataGridViewCellStyle
        ' Alternate rows get a light blue background (RGB 216, 228, 248) so long lists are easier
        ' to follow. The inner Byte casts do not change these values.
        cellStyle.BackColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridView1.AlternatingRowsDefaultCellStyle = cellStyle

        DataGridView1.MultiSelect = True
        ' Read-only grid with full-row, multi-row selection; rows can be viewed and selected but
        ' not edited, added or deleted.
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False

    End Sub

    ''' <summary>
    ''' Filters the list by one NFC-e number by setting NumeroEspecifico and reusing the normal
    ''' refresh with the current date range and movement type.
    ''' </summary>
    Private Sub btnNumero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumero.Click

        NumeroEspecifico = ""
        ' InputBox returns an empty string when the user cancels, and the validity check below
        ' then refuses it.
        NumeroEspecifico = InputBox("Entre Com o Número da NFC-e para Pesquisar:", "Filtrar Número NFC-e", "", -1, -1)
        ' Input whose leading part is not a nonzero number, such as "abc", "0" or an empty entry,
        ' is refused, and so is one with a comma, while Val("12a") gives 12 and is accepted.
        If Val(NumeroEspecifico) = 0 Or InStr(NumeroEspecifico, ",") > 0 Then
            NumeroEspecifico = ""
            MsgBox("Número Inválido Ou Não Informado", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' Runs the refresh directly with this button's sender and event arguments while
        ' NumeroEspecifico holds the number entered.
        Call btnRefresh_Click(sender, e)

        ' Cleared right after the refresh, so the field holds a number only during that call.
        NumeroEspecifico = ""
        If DataGridView1.Rows.Count = 0 Then
            ' Sets the cursor back and repaints the form before the modal message box opens, so
            ' the screen shows the empty grid and a normal cursor behind the message.
            Me.Cursor = Cursors.Default
            Me.Refresh()
            Application.DoEvents()
            MsgBox("Não Há Registros para o Número Informado Nesta Faixa de Data e Tipo de Movimento Específicados !", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

    End Sub

End Class
