''' <summary>
''' Windows form that builds, reloads, saves and transmits records of the "R-9000" kind. Database
''' and XML work is delegated to R9000Funcoes, and listing and transmission to
''' TORROREXReinfPrincipalFuncoes. The caller must fill the connection strings, CaixaEntrada,
''' MySettingsUsuarioLogin and GCD before the form loads, because Load uses them to build a fresh
''' ID. Double-clicking a grid row stores its ID in CarregaID and refills the fields. Enviar reads
''' the record again by CarregaID, so it sends the last loaded record rather than what is currently
''' on screen.
''' </summary>
Public Class R9000
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public CaixaEntrada As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public GCD As String = ""

    'Carrega registro
    Public CarregaID As String = ""

    Private Sub R9000_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BuscaID()
        txttpInsc.Text = "1 - CNPJ"
        txtnrInsc.Text = CaixaEntrada
        PreencheComboboxcmbtpEvento()
    End Sub
    Private Sub CarregaRegistro()
        Try
            Dim Regs As New TORROREXFuncoes.R9000Funcoes
            Regs.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            Regs.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            Regs.CaixaEntrada = CaixaEntrada
            Regs.ID = CarregaID
            Regs.BuscaRegistroIDR9000()

            txtID.Text = CarregaID
            ' The stored period is parsed, cut to month and year text and parsed again, so the
            ' picker lands on the first day of that month. The second parse depends on the current
            ' culture accepting that month/year text.
            dtpperApur.Value = CDate(Format(CDate(Regs.perApur), "MM/yyyy"))
            txttpInsc.Text = "1 - CNPJ"
            txtnrInsc.Text = Regs.nrInsc
            ' Selects the item whose first six characters, such as "R-2010", equal the stored
            ' tpEvento. If none matches, the earlier selection is kept.
            For i As Integer = 0 To cmbtpEvento.Items.Count - 1
                If cmbtpEvento.Items(i).Substring(0, 6) = Regs.tpEvento Then
                    cmbtpEvento.SelectedIndex = i
                End If
            Next
            txtnrRecEvt.Text = Regs.nrRecEvt


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Clears first so repeated calls don't duplicate entries. The first six characters of each
    ''' item are the code saved and matched elsewhere, so new items must keep that prefix width.
    ''' </summary>
    Private Sub PreencheComboboxcmbtpEvento()
        If cmbtpEvento.Items.Count > 0 Then
            cmbtpEvento.Items.Clear()
        End If
        cmbtpEvento.Items.Add("R-2010 - Retenção Contribuição Previdenciária – Serviços Tomados")
        cmbtpEvento.Items.Add("R-2020 - Retenção Contribuição Previdenciária – Serviços Prestados")
        cmbtpEvento.Items.Add("R-2070 - Retenções na Fonte - IR, CSLL, Cofins, PIS/PASEP - Pagamentos diversos")
        cmbtpEvento.SelectedIndex = -1
    End Sub
    Public Sub BuscaID()
        Try
            Dim BuscaUltimoID As New TORROREXFuncoes.R9000Funcoes
            BuscaUltimoID.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            BuscaUltimoID.ConnectionStringMYGASGER = ConnectionStringMYGASGER

            Dim result As String = ""
            ' The ID is "1", then the first eight characters of CaixaEntrada right-padded with
            ' zeros to 14, then the current time to the second, then whatever BuscaUltimoIDR9000
            ' returns. For example, "12345678000199" contributes "12345678000000".
            result = "1" & Mid(CaixaEntrada, 1, 8).PadRight(14, "0") & Format(Date.Now, "yyyyMMddHHmmss") & BuscaUltimoID.BuscaUltimoIDR9000
            txtID.Text = result
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Year and month come from dtpGeracao, the same picker that filters the grid in
    ''' btnRefresh_Click. The XML is generated before SalvaR9000, so an exception there stops the
    ''' save.
    ''' </summary>
    Private Sub btnSalvar_Click(sender As Object, e As EventArgs) Handles btnGerar.Click
        Try
            Dim Regs As New TORROREXFuncoes.R9000Funcoes
            Regs.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            Regs.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            Regs.CaixaEntrada = CaixaEntrada
            Regs.Ano = dtpGeracao.Value.Year
            Regs.Mes = dtpGeracao.Value.Month
            Regs.ID = txtID.Text.Trim
            Regs.perApur = Format(dtpperApur.Value, "yyyy-MM")
            ' Takes "1" from the fixed "1 - CNPJ" text.
            Regs.tpInsc = txttpInsc.Text.Trim.Substring(0, 1)
            Regs.nrInsc = txtnrInsc.Text.Trim
            ' With no event chosen the text is empty and Substring throws; the Catch below reports
            ' it.
            Regs.tpEvento = cmbtpEvento.Text.Substring(0, 6)
            Regs.nrRecEvt = txtnrRecEvt.Text
            Regs.Usuario = MySettingsUsuarioLogin
            Regs.GeraR9000XML(My.Settings.PathNFeXML, GCD, Diversos.IDCentralizador)
            Regs.SalvaR9000()
            MsgBox("Salvo com sucesso!")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Try
            Dim RFDReinfP As New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes(GCD, Diversos.IDCentralizador, CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            ' Lists saved "R-9000" records for the generation year and month. The month is passed
            ' without padding, for example "5".
            RFDReinfP.PreencheGridRegistrosGravados("R-9000", DataGridView1, dtpGeracao.Value.Year.ToString, dtpGeracao.Value.Month.ToString, "")
            FormataGrid()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The last column fills the remaining width and the others size to their displayed cells. The
    ''' read-only, single, full-row selection makes CurrentRow the double-clicked row.
    ''' </summary>
    Private Sub FormataGrid()
        DataGridView1.DefaultCellStyle.NullValue = ""
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        For i As Integer = 0 To DataGridView1.Columns.Count - 1
            If i = DataGridView1.Columns.Count - 1 Then
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False
        Dim AlterarCor As New DataGridViewCellStyle
        AlterarCor.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = AlterarCor
        DataGridView1.MultiSelect = False
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False
    End Sub


    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Try
            ' Requires a grid column named "ID". A null cell throws here and is shown by the
            ' Catch.
            CarregaID = DataGridView1.CurrentRow.Cells.Item("ID").Value.ToString.Trim
            CarregaRegistro()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btnEnviar_Click(sender As Object, e As EventArgs) Handles btnEnviar.Click
        Dim Regs As New TORROREXFuncoes.R9000Funcoes
        Regs.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
        Regs.ConnectionStringMYGASGER = ConnectionStringMYGASGER
        Regs.CaixaEntrada = CaixaEntrada
        Regs.ID = CarregaID
        Try
            Regs.BuscaRegistroIDR9000()
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()
            ' Unlike btnRefresh_Click, this uses the connection strings from Diversos rather than
            ' the form's fields.
            Dim REnviar As New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes(GCD, Diversos.IDCentralizador, CaixaEntrada, Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
            ' Sends Regs.XMLEvt exactly as stored with the record, without regenerating it, along
            ' with the stored year and month.
            Dim resultado As Boolean = REnviar.TransmitirEnvioLoteAPIReinf(My.Settings.PathNFeXML, Regs.ID, "R9000", Regs.XMLEvt, Regs.Ano, Regs.Mes, MySettingsUsuarioLogin)
            If resultado = False Then
                MsgBox("Evento Não Enviado!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Else
                MsgBox("Evento Enviado com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' Runs in Finally, so the cursor is restored even when loading or sending throws.
            Me.Cursor = Cursors.Default
            Application.DoEvents()
        End Try
    End Sub
End Class
