' Windows form for entering, listing and transmitting R-1070 records for the registration number
' in CaixaEntrada. The caller fills the public connection-string, CaixaEntrada, GCD and login
' fields before the form loads. Load fills the combo boxes, builds a new ID and sets dtpGeracao to
' the first day of the current month. Saving copies the form into a TORROREXFuncoes.R1070Funcoes
' object, which validates the data, writes the XML and stores the record, and clicking a grid row
' reads a record back through the same class. dtpGeracao gives the year and month used for
' listing, saving and sending, and changing it resets the form through LimpaTela.
Imports System.Data.SqlClient

Public Class R1070

    ''' <summary>
    ''' Connection strings handed to each R1070Funcoes object; btnEnviar_Click builds its
    ''' transmitter from the Diversos connection strings instead.
    ''' </summary>
    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    ''' <summary>
    ''' Registration number shown in txtnrInsc; its first eight characters also seed every ID built
    ''' by BuscaID.
    ''' </summary>
    Public CaixaEntrada As String = ""
    Public MySettingsUsuarioLogin As String = ""
    ''' <summary>
    ''' Passed through unchanged to XML generation and to TORROREXReinfPrincipalFuncoes.
    ''' </summary>
    Public GCD As String = ""
    ''' <summary>
    ''' ID of the grid row last clicked; CarregaRegistro loads the record with this ID.
    ''' </summary>
    Public CarregaID As String = ""

    Private Sub R1070_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The combos are filled first because setting cmbTipoProcesso.SelectedIndex to 0 raises
        ' SelectedIndexChanged, which disables grpInformacoesCompl for the administrative type.
        PreencheComboboxTipoProcesso()
        PreencheComboboxIndExigibilidade()
        PreencheComboboxIndDeposito()
        PreencheComboboxIndAutoria()
        BuscaID()
        txttpInsc.Text = "1 - CNPJ"
        txtnrInsc.Text = CaixaEntrada

        ' Builds day 1 of the current month at midnight. The picker starts with the current time,
        ' so the value changes and dtpGeracao_ValueChanged runs LimpaTela, which makes a fresh ID
        ' and resets the other pickers to this date.
        dtpGeracao.Value = CDate("01/" & Month(Date.Now) & "/" & Date.Now.Year)

    End Sub
    ''' <summary>
    ''' Builds a 34-character ID from "1", the first eight characters of CaixaEntrada right-padded
    ''' with zeros to 14, the current time as yyyyMMddHHmmss, and the fixed suffix "00001". For
    ''' CaixaEntrada "12345678000190" the middle part is "12345678000000". A value shorter than
    ''' eight characters is padded the same way.
    ''' </summary>
    Sub BuscaID()

        Try

            Dim v_id As String = ""

            v_id = "1" & Mid(CaixaEntrada, 1, 8).PadRight(14, "0"c) & Format(Date.Now, "yyyyMMddHHmmss") & "00001"
            txtID.Text = v_id

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Each item begins with the code that btnSalvar_Click cuts out by prefix and CarregaRegistro
    ''' matches back. The process type defaults to the first item, and the other three combos start
    ''' with no selection.
    ''' </summary>
    Private Sub PreencheComboboxTipoProcesso()

        If cmbTipoProcesso.Items.Count = 0 Then
            cmbTipoProcesso.Items.Clear()
        End If

        cmbTipoProcesso.Items.Add("1 - Administrativo")
        cmbTipoProcesso.Items.Add("2 - Judicial")

        cmbTipoProcesso.SelectedIndex = 0


    End Sub
    ''' <summary>
    ''' The code is the first two characters, e.g. "08" for the sixth item, so every entry here
    ''' needs a two-digit prefix.
    ''' </summary>
    Private Sub PreencheComboboxIndExigibilidade()

        If cmbIndExigibilidade.Items.Count = 0 Then
            cmbIndExigibilidade.Items.Clear()
        End If

        cmbIndExigibilidade.Items.Add("01 - Liminar em Mandado de Segurança")
        cmbIndExigibilidade.Items.Add("02 - Depósito Judicial do Montante Integral")
        cmbIndExigibilidade.Items.Add("03 - Depósito Administrativo do Montante Integral")
        cmbIndExigibilidade.Items.Add("04 - Antecipação de Tutela")
        cmbIndExigibilidade.Items.Add("05 - Liminar em Medida Cautelar")
        cmbIndExigibilidade.Items.Add("08 - Sentença em Mandado de Segurança Favorável ao Contribuinte")
        cmbIndExigibilidade.Items.Add("09 - Sentença em Ação Ordinária Favorável ao Contribuinte e Confirmada pelo TRF")
        cmbIndExigibilidade.Items.Add("10 - Acórdão do TRF Favorável ao Contribuinte")
        cmbIndExigibilidade.Items.Add("11 - Acórdão do STJ em Recurso Especial Favorável ao Contribuinte")
        cmbIndExigibilidade.Items.Add("12 - Acórdão do STF em Recurso Extraordinário Favorável ao Contribuinte")
        cmbIndExigibilidade.Items.Add("13 - Sentença 1ª instância não transitada em julgado com efeito suspensivo")
        cmbIndExigibilidade.Items.Add("90 - Decisão Definitiva a favor do contribuinte")
        cmbIndExigibilidade.Items.Add("92 - Sem suspensão da exigibilidade")

        cmbIndExigibilidade.SelectedIndex = -1

    End Sub
    Private Sub PreencheComboboxIndDeposito()

        If cmbindDeposito.Items.Count = 0 Then
            cmbindDeposito.Items.Clear()
        End If

        ' Only the first character, S or N, is kept as indDeposito.
        cmbindDeposito.Items.Add("S - Sim")
        cmbindDeposito.Items.Add("N - Não")

        cmbindDeposito.SelectedIndex = -1

    End Sub
    Private Sub PreencheComboboxIndAutoria()

        If cmbindAutoria.Items.Count = 0 Then
            cmbindAutoria.Items.Clear()
        End If

        cmbindAutoria.Items.Add("1 - Próprio contribuinte")
        cmbindAutoria.Items.Add("2 - Outra entidade, empresa ou empregado")

        cmbindAutoria.SelectedIndex = -1

    End Sub
    ''' <summary>
    ''' Copies the form into a new R1070Funcoes object. The XML is generated and then the record is
    ''' saved, in that order, only when ValidaConteudo passes. A failed validation shows
    ''' MensagemErro and returns without the success message. Any exception from date parsing,
    ''' generation or saving is shown instead.
    ''' </summary>
    Private Sub btnSalvar_Click(sender As Object, e As EventArgs) Handles btnGerar.Click

        Try

            Dim sER1070 As New TORROREXFuncoes.R1070Funcoes

            sER1070.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            sER1070.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            sER1070.CaixaEntrada = CaixaEntrada
            sER1070.ID = txtID.Text

            ' Periods carry month and year only, so a March pick gives "03/" followed by the
            ' four-digit year.
            sER1070.PeriodoDe = Format(CDate(dtpDe.Value.ToString), "MM/yyyy")
            sER1070.PeriodoAte = Format(CDate(dtpAte.Value.ToString), "MM/yyyy")

            sER1070.verProc = TORROREXFuncoes.Diversos.Reinv_var_verProc
            sER1070.procEmi = "1"
            sER1070.tpAmb = TORROREXFuncoes.Diversos.Reinv_var_tpAmb
            sER1070.Usuario = MySettingsUsuarioLogin
            ' Year and month come from dtpGeracao, not from the period pickers. The month is not
            ' zero-padded, so March gives "3".
            sER1070.Ano = CStr(dtpGeracao.Value.Year)
            sER1070.Mes = CStr(dtpGeracao.Value.Month)

            ' If none of the three radio buttons is checked, IND stays unset. The new validity
            ' period is sent only for alteration "A".
            If rdbInclusao.Checked = True Then

                sER1070.IND = "I"

            ElseIf rdbAlteracao.Checked = True Then

                sER1070.IND = "A"
                sER1070.PeriodoDeNovaValidade = Format(CDate(dtpDeNovaValidade.Value.ToString), "MM/yyyy")
                sER1070.PeriodoAteNovaValidade = Format(CDate(dtpAteNovaValidade.Value.ToString), "MM/yyyy")

            ElseIf rdbExclusao.Checked = True Then

                sER1070.IND = "E"

            End If

            ' tpProc becomes empty when nothing is chosen, while indSusp, indDeposito and
            ' indAutoria are left unassigned in that case.
            If cmbTipoProcesso.SelectedIndex = -1 Then
                sER1070.tpProc = ""
            Else
                sER1070.tpProc = cmbTipoProcesso.Text.Substring(0, 1)
            End If

            sER1070.nrProc = txtnrProc.Text.Trim
            sER1070.codSusp = txtcodSusp.Text.Trim

            If cmbIndExigibilidade.SelectedIndex <> -1 Then
                sER1070.indSusp = cmbIndExigibilidade.Text.Substring(0, 2)
            End If

            ' The decision date is always sent, even while grpSuspensaoExig is disabled.
            sER1070.dtDecisao = Format(dtpdtDecisao.Value, "dd/MM/yyyy")

            If cmbindDeposito.SelectedIndex <> -1 Then
                sER1070.indDeposito = cmbindDeposito.Text.Substring(0, 1)
            End If

            sER1070.ufVara = txtufVara.Text.Trim
            sER1070.codMunic = txtcodMunic.Text.Trim
            sER1070.idVara = txtidVara.Text.Trim

            If cmbindAutoria.SelectedIndex <> -1 Then
                sER1070.indAutoria = cmbindAutoria.Text.Substring(0, 1)
            End If

            If sER1070.ValidaConteudo() = True Then

                sER1070.GeraR1070XML(My.Settings.PathNFeXML, GCD, Diversos.ConnectionStringDB)
                sER1070.SalvaR1070()

            Else
                MsgBox(sER1070.MensagemErro)
                Exit Sub
            End If

            MsgBox("Salvo com sucesso!")

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' This handler is shared by the three radio buttons, so it runs for the button losing the
    ''' check as well as for the one gaining it. It enables grpInformacoesCompl only when
    ''' cmbTipoProcesso holds a judicial process.
    ''' </summary>
    Private Sub rdbInclusao_CheckedChanged(sender As Object, e As EventArgs) Handles rdbInclusao.CheckedChanged, rdbAlteracao.CheckedChanged, rdbExclusao.CheckedChanged

        If rdbExclusao.Checked = True Then

            grpSuspensaoExig.Enabled = False
            grpInformacoesCompl.Enabled = False

            dtpDeNovaValidade.Enabled = False
            dtpAteNovaValidade.Enabled = False

        Else

            grpSuspensaoExig.Enabled = True
            grpInformacoesCompl.Enabled = (cmbTipoProcesso.Text = "2 - Judicial")

            dtpDeNovaValidade.Enabled = False
            dtpAteNovaValidade.Enabled = False


            ' sender is Object, so Name is resolved at run time. The new-validity pickers stay
            ' enabled only when the event comes from rdbAlteracao.
            If sender.name = "rdbAlteracao" Then

                dtpDeNovaValidade.Enabled = True
                dtpAteNovaValidade.Enabled = True

            End If

        End If


    End Sub
    ''' <summary>
    ''' Dispose right after Close releases the form's controls at once.
    ''' </summary>
    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        LimpaTela()
    End Sub
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click

        Try

            ' Built with this form's MYGASGER and CENTRALIZADOR connection strings, unlike the
            ' transmitter in btnEnviar_Click.
            Dim ObjR1070 As New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes(GCD, Diversos.IDCentralizador, CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)

            ' Lists the stored "R-1070" records for dtpGeracao's year and month, with the month
            ' unpadded. FormataGrid runs afterwards because the columns exist only once the grid
            ' is filled.
            ObjR1070.PreencheGridRegistrosGravados("R-1070", DataGridView1, dtpGeracao.Value.Year.ToString, dtpGeracao.Value.Month.ToString, "")

            FormataGrid(DataGridView1)

        Catch ex As Exception

            MsgBox(ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' The last column takes the remaining width and the others size to their displayed cells.
    ''' Read-only, full-row multi-selection lets btnEnviar_Click send several records in one pass.
    ''' </summary>
    Private Sub FormataGrid(ByVal DataGridView1 As DataGridView)

        DataGridView1.DefaultCellStyle.NullValue = ""
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.[False]

        Dim i As Integer
        For i = 0 To DataGridView1.Columns.Count - 1
            If (i = DataGridView1.Columns.Count - 1) Then
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next i

        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False
        Dim dataGridViewCellStyle5 As New DataGridViewCellStyle()
        dataGridViewCellStyle5.BackColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridView1.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle5
        DataGridView1.MultiSelect = True
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False

    End Sub
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        Try

            ' Relies on an "ID" column. A click with no current row or a null cell raises an
            ' exception, which is shown in a message box.
            CarregaID = DataGridView1.CurrentRow.Cells("ID").Value.ToString.Trim

            CarregaRegistro()

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Loads the record with CarregaID through BuscaRegistroIDR1070 and writes each field back into
    ''' the control that btnSalvar_Click reads it from.
    ''' </summary>
    Private Sub CarregaRegistro()

        Try

            Dim sER1070 As New TORROREXFuncoes.R1070Funcoes

            sER1070.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            sER1070.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            sER1070.CaixaEntrada = CaixaEntrada
            sER1070.ID = CarregaID

            txttpInsc.Text = "1 - CNPJ"
            txtnrInsc.Text = CaixaEntrada
            txtID.Text = CarregaID

            sER1070.BuscaRegistroIDR1070()

            dtpDe.Value = CDate(sER1070.PeriodoDe)
            dtpAte.Value = CDate(sER1070.PeriodoAte)

            ' Checking a radio button raises rdbInclusao_CheckedChanged, which reads
            ' cmbTipoProcesso before the loop below selects the loaded type. That selection then
            ' raises cmbTipoProcesso_SelectedIndexChanged, which sets grpInformacoesCompl again.
            If sER1070.IND = "I" Then
                rdbInclusao.Checked = True
            ElseIf sER1070.IND = "A" Then
                rdbAlteracao.Checked = True
            ElseIf sER1070.IND = "E" Then
                rdbExclusao.Checked = True
            End If

            ' Compares the stored code with each item's prefix. When nothing matches, the combo
            ' keeps its earlier selection. Items are Objects, so Substring is late-bound.
            For i As Integer = 0 To cmbTipoProcesso.Items.Count - 1

                If cmbTipoProcesso.Items.Item(i).Substring(0, 1) = sER1070.tpProc Then
                    cmbTipoProcesso.SelectedIndex = i
                    Exit For
                End If

            Next

            txtnrProc.Text = sER1070.nrProc
            txtcodSusp.Text = sER1070.codSusp

            For i As Integer = 0 To cmbIndExigibilidade.Items.Count - 1

                If cmbIndExigibilidade.Items.Item(i).Substring(0, 2) = sER1070.indSusp Then
                    cmbIndExigibilidade.SelectedIndex = i
                    Exit For
                End If

            Next

            ' CDate throws on text that is not a date. The Catch then shows the message, and the
            ' fields below stay as they were.
            dtpdtDecisao.Value = CDate(sER1070.dtDecisao)

            For i As Integer = 0 To cmbindDeposito.Items.Count - 1

                If cmbindDeposito.Items.Item(i).Substring(0, 1) = sER1070.indDeposito Then
                    cmbindDeposito.SelectedIndex = i
                    Exit For
                End If

            Next

            txtufVara.Text = sER1070.ufVara
            txtcodMunic.Text = sER1070.codMunic
            txtidVara.Text = sER1070.idVara

            For i As Integer = 0 To cmbindAutoria.Items.Count - 1

                If cmbindAutoria.Items.Item(i).Substring(0, 1) = sER1070.indAutoria Then
                    cmbindAutoria.SelectedIndex = i
                    Exit For
                End If

            Next

            ' New validity dates belong only to alterations, so they are read back only for "A".
            If sER1070.IND = "A" Then

                dtpDeNovaValidade.Value = CDate(sER1070.PeriodoDeNovaValidade)
                dtpAteNovaValidade.Value = CDate(sER1070.PeriodoAteNovaValidade)

            End If

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Changing the reference month resets the form and empties the grid, so records listed for
    ''' another month are not left on screen.
    ''' </summary>
    Private Sub dtpGeracao_ValueChanged(sender As Object, e As EventArgs) Handles dtpGeracao.ValueChanged
        LimpaTela()
    End Sub
    ''' <summary>
    ''' Resets the ID, action, text fields and date pickers. The four combo boxes keep their current
    ''' selections.
    ''' </summary>
    Private Sub LimpaTela()

        BuscaID()
        rdbInclusao.Checked = True

        txtnrProc.Text = ""
        txtcodSusp.Text = ""
        txtufVara.Text = ""
        txtcodMunic.Text = ""
        txtidVara.Text = ""

        dtpDeNovaValidade.Value = dtpGeracao.Value
        dtpAteNovaValidade.Value = dtpGeracao.Value
        dtpdtDecisao.Value = dtpGeracao.Value

        dtpDe.Value = dtpGeracao.Value
        dtpAte.Value = dtpGeracao.Value

        txtID.Focus()

        ' The data source is removed before Rows.Clear because a data-bound grid does not allow
        ' its rows to be cleared directly.
        DataGridView1.DataSource = Nothing
        DataGridView1.Rows.Clear()

    End Sub
    Private Sub btnEnviar_Click(sender As Object, e As EventArgs) Handles btnEnviar.Click

        ' With no rows selected, falhou starts True, so nothing is sent and the success message
        ' stays hidden.
        Dim falhou As Boolean = (DataGridView1.SelectedRows.Count = 0)
        For i As Integer = 0 To DataGridView1.SelectedRows.Count - 1

            ' Each selected row gets its own object, loaded by the ID in that row.
            Dim sER1070 As New TORROREXFuncoes.R1070Funcoes
            Dim eSocial As String = "R1070"

            sER1070.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            sER1070.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            sER1070.CaixaEntrada = CaixaEntrada
            sER1070.ID = DataGridView1.SelectedRows(i).Cells("ID").Value.ToString.Trim

            Try
                sER1070.BuscaRegistroIDR1070()
                ' Year and month are taken from dtpGeracao at send time and replace the values
                ' loaded with the record.
                sER1070.Ano = CStr(dtpGeracao.Value.Year)
                sER1070.Mes = CStr(dtpGeracao.Value.Month)

                ' The XML is generated only when the stored record has none, so an already
                ' generated event is sent as stored.
                If sER1070.XMLEvt.Length = 0 Then
                    sER1070.GeraR1070XML(My.Settings.PathNFeXML, GCD, Diversos.ConnectionStringDB)
                End If

                'Etapa do Envio 
                Me.Cursor = Cursors.WaitCursor
                ' DoEvents lets the wait cursor appear before the transmission call blocks the
                ' form.
                Application.DoEvents()

                Dim ObjR1070 As New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes(GCD, Diversos.IDCentralizador, CaixaEntrada, Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)

                Dim eventoTransmitido As Boolean = ObjR1070.TransmitirEnvioLoteAPIReinf(My.Settings.PathNFeXML, sER1070.ID, eSocial, sER1070.XMLEvt, sER1070.Ano, sER1070.Mes, MySettingsUsuarioLogin)
                ' A False result marks the batch as failed without a message here and moves on to
                ' the next row. The Finally block still restores the cursor.
                If eventoTransmitido = False Then
                    falhou = True
                    Continue For
                End If

            Catch ex As Exception
                ' An exception ends only the current row, and the loop goes on with the remaining
                ' selections.
                falhou = True
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

            Finally
                Me.Cursor = Cursors.Default
                Application.DoEvents()

            End Try

        Next

        ' This message is shown after the loop only when rows were selected and every
        ' transmission succeeded.
        If falhou = False Then
            MsgBox("Eventos Transmitidos! Consulte o resultado do Processamento na Gestão da Transmissão de Eventos do REINF.", MsgBoxStyle.Information, "MENSAGEM")
        End If

    End Sub
    ''' <summary>
    ''' Runs on every change of process type, including the one made while the combo is filled
    ''' during Load.
    ''' </summary>
    Private Sub cmbTipoProcesso_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoProcesso.SelectedIndexChanged

        If cmbTipoProcesso.Text = "2 - Judicial" Then

            grpInformacoesCompl.Enabled = True

        Else

            grpInformacoesCompl.Enabled = False

        End If

    End Sub
End Class
