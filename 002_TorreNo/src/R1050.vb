' A Windows Forms screen for R1050 records: it builds each new record's ID, edits and saves one
' record, lists saved records for the chosen year and month, and transmits selected ones. The
' caller must set the public connection strings, CaixaEntrada, the user login and GCD before the
' form loads, because Load and every button copy them into a fresh TORROREXFuncoes.R1050Funcoes.
' That object carries the data between the form and storage: saving calls ValidaConteudo,
' GeraR1050XML and SalvaR1050 in that order, and loading a grid row calls BuscaRegistroIDR1050.
Imports System.Xml.XPath
Imports System.Xml.Serialization

Public Class R1050
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Public values are set by the caller and passed on unchanged to every R1050Funcoes,
    ''' Participante and TORROREXReinfPrincipalFuncoes this form creates.
    ''' </summary>
    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public CaixaEntrada As String = ""
    Public MySettingsUsuarioLogin As String = ""

    Public GCD As String = ""
    ''' <summary>
    ''' LimpaTela runs before the generation date is set. Changing dtpGeracao raises ValueChanged,
    ''' which clears the screen again and builds a fresh ID.
    ''' </summary>
    Private Sub R1050_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PreencheComboboxClassificacaoEntidade()
        LimpaTela()
        BuscaID()
        ' Builds a day-first string for the first day of the current month and converts it with
        ' CDate.
        Me.dtpGeracao.Value = CDate("01/" & DateTime.Now.Month & "/" & DateTime.Now.Year)
        Me.txtnrInsc.Text = Me.CaixaEntrada
    End Sub

    ''' <summary>
    ''' Any change to the generation period resets the form and empties the grid, so a list from the
    ''' old period is never shown.
    ''' </summary>
    Private Sub dtpGeracao_ValueChanged(sender As Object, e As EventArgs) Handles dtpGeracao.ValueChanged
        LimpaTela()
    End Sub
    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnNovoEvento_Click(sender As Object, e As EventArgs) Handles btnNovoEvento.Click
        LimpaTela()
    End Sub

    Sub BuscaID()
        Try
            Dim sID As String = ""
            ' The ID is "1", then the first 8 characters of CaixaEntrada padded with zeros to 14,
            ' then a 14-digit timestamp, then "00001". For CaixaEntrada "12345678000199" the
            ' second part is "12345678000000", so the ID is always 34 characters. Two IDs built in
            ' the same second are equal.
            sID = "1" & Mid(CaixaEntrada, 1, 8).PadRight(14, "0"c) & Format(Date.Now, "yyyyMMddHHmmss") + "00001"
            txtID.Text = sID
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Sub PreencheComboboxClassificacaoEntidade()
        If cmbtpEntLig.Items.Count = 0 Then
            cmbtpEntLig.Items.Clear()
        End If
        cmbtpEntLig.Items.Add("1 - Fundo de investimento")
        cmbtpEntLig.Items.Add("2 - Fundo de investimento imobiliário")
        cmbtpEntLig.Items.Add("3 - Clube de investimento")
        cmbtpEntLig.Items.Add("4 - Sociedade em conta de participação")
        cmbtpEntLig.SelectedIndex = 0
    End Sub

    Private Sub btnSalvarEvento_Click(sender As Object, e As EventArgs) Handles btnSalvarEvento.Click
        Try
            Dim rFuncoes As New TORROREXFuncoes.R1050Funcoes
            rFuncoes.ConnectionStringCENTRALIZADOR = Me.ConnectionStringCENTRALIZADOR
            rFuncoes.ConnectionStringMYGASGER = Me.ConnectionStringMYGASGER
            rFuncoes.CaixaEntrada = Me.CaixaEntrada
            rFuncoes.ID = Me.txtID.Text
            ' The validity dates are passed as "MM/yyyy" strings, so the day part of each picker
            ' is dropped.
            rFuncoes.iniValid = Format(CDate(Me.dtpiniValid.Value.ToString), "MM/yyyy")
            rFuncoes.fimValid = Format(CDate(Me.dtpfimValid.Value.ToString), "MM/yyyy")
            rFuncoes.Usuario = Me.MySettingsUsuarioLogin
            ' Ano and Mes come from the generation date, not from the validity dates, with no
            ' leading zero on the month (e.g. "5").
            rFuncoes.Ano = CStr(Me.dtpGeracao.Value.Year)
            rFuncoes.Mes = CStr(Me.dtpGeracao.Value.Month)
            If rdbInclusao.Checked = True Then
                rFuncoes.IND = "I"
            ElseIf rdbAlteracao.Checked = True Then
                rFuncoes.IND = "A"
                ' The new validity period is sent only when the record is an alteration (IND "A").
                ' For "I" and "E" those fields stay unset.
                rFuncoes.iniValidNova = Format(CDate(Me.dtpiniValidNova.Value.ToString), "MM/yyyy")
                rFuncoes.fimValidNova = Format(CDate(Me.dtpfimValidNova.Value.ToString), "MM/yyyy")
            ElseIf rdbExclusao.Checked = True Then
                rFuncoes.IND = "E"
            End If
            ' The type code is the first character of the combo text, e.g. "3 - Clube de
            ' investimento" gives "3". CarregaEventoSelcionado relies on this same one-character
            ' prefix when it reselects the item.
            rFuncoes.tpEntLig = Me.cmbtpEntLig.Text.Substring(0, 1)
            rFuncoes.cnpjLig = Me.txtcnpjLig.Text.Trim

            ' When validation fails, no XML is generated and nothing is saved. The returned
            ' message is shown, and the method exits before the success message.
            If rFuncoes.ValidaConteudo() = True Then
                rFuncoes.GeraR1050XML(My.Settings.PathNFeXML, Me.GCD, Diversos.ConnectionStringDB)
                rFuncoes.SalvaR1050()
            Else
                MsgBox(rFuncoes.MensagemErro, MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub

            End If
            MsgBox("Salvo com sucesso!", MsgBoxStyle.Information, "MENSAGEM")


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all three radio buttons, so the new-validity pickers are enabled only
    ''' while "alteração" is checked. Loading a record that sets a radio button also passes through
    ''' here.
    ''' </summary>
    Private Sub rdbInclusao_CheckedChanged(sender As Object, e As EventArgs) Handles rdbInclusao.CheckedChanged, rdbExclusao.CheckedChanged, rdbAlteracao.CheckedChanged
        If Me.rdbAlteracao.Checked = True Then
            Me.dtpiniValidNova.Enabled = True
            Me.dtpfimValidNova.Enabled = True
        Else
            Me.dtpiniValidNova.Enabled = False
            Me.dtpfimValidNova.Enabled = False
        End If
    End Sub

    Private Sub btnRefreshEventos_Click(sender As Object, e As EventArgs) Handles btnRefreshEventos.Click
        Try
            Dim rFuncoes As New TORROREXFuncoes.R1050Funcoes
            rFuncoes.ConnectionStringCENTRALIZADOR = Me.ConnectionStringCENTRALIZADOR
            rFuncoes.ConnectionStringMYGASGER = Me.ConnectionStringMYGASGER
            rFuncoes.CaixaEntrada = Me.CaixaEntrada
            ' Year and month are passed as strings without padding, just as when saving.
            rFuncoes.PreencheGridRegistrosGravados(Me.DataGridEntidadesLigadas, Me.dtpGeracao.Value.Year.ToString, Me.dtpGeracao.Value.Month.ToString)
            FormataGrid(Me.DataGridEntidadesLigadas)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub
    ''' <summary>
    ''' The last column fills the remaining width. Multi-select with full-row selection lets
    ''' btnEnviarEvento send several records at once.
    ''' </summary>
    Private Sub FormataGrid(ByVal DataGridView1 As DataGridView)
        DataGridView1.DefaultCellStyle.NullValue = ("")
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.[False]
        For i = 0 To DataGridView1.Columns.Count - 1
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
        Dim CellStyle As New DataGridViewCellStyle
        CellStyle.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = CellStyle
        DataGridView1.MultiSelect = True
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False
    End Sub
    Private Sub DataGridEntidadesLigadas_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridEntidadesLigadas.CellClick
        Try
            ' Reads the "ID" column of the current row, so the grid source must expose a column
            ' with that name.
            Dim IDEvento As String = Me.DataGridEntidadesLigadas.CurrentRow.Cells("ID").Value.ToString.Trim
            CarregaEventoSelcionado(IDEvento)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>
    ''' The parameter is untyped, so it arrives as Object and is assigned to the ID as it is.
    ''' </summary>
    Private Sub CarregaEventoSelcionado(IDEventoSelecionado)
        Try
            Dim rFuncoes As New TORROREXFuncoes.R1050Funcoes
            rFuncoes.ConnectionStringCENTRALIZADOR = Me.ConnectionStringCENTRALIZADOR
            rFuncoes.ConnectionStringMYGASGER = Me.ConnectionStringMYGASGER
            rFuncoes.CaixaEntrada = Me.CaixaEntrada
            rFuncoes.ID = IDEventoSelecionado
            Me.txtID.Text = IDEventoSelecionado

            rFuncoes.BuscaRegistroIDR1050()
            ' The validity strings returned by BuscaRegistroIDR1050 are converted implicitly to
            ' dates when assigned to the pickers.
            Me.dtpiniValid.Value = rFuncoes.iniValid
            Me.dtpfimValid.Value = rFuncoes.fimValid
            If rFuncoes.IND = "I" Then
                rdbInclusao.Checked = True
            ElseIf rFuncoes.IND = "A" Then
                rdbAlteracao.Checked = True
            ElseIf rFuncoes.IND = "E" Then
                rdbExclusao.Checked = True
            End If
            ' Selects the first combo item whose leading character matches the stored code. If
            ' none matches, the previous selection is kept.
            For i = 0 To cmbtpEntLig.Items.Count - 1
                If cmbtpEntLig.Items.Item(i).Substring(0, 1) = rFuncoes.tpEntLig Then
                    cmbtpEntLig.SelectedIndex = i
                    Exit For
                End If
            Next
            Me.txtcnpjLig.Text = rFuncoes.cnpjLig
            ' Calls the LostFocus handler directly to fill the name label. If the stored CNPJ is
            ' not 11 to 14 characters long, that handler clears it.
            txtCNPJEntidadeLigada_LostFocus(Nothing, Nothing)


            If rFuncoes.IND = "A" Then
                Me.dtpiniValidNova.Value = rFuncoes.iniValidNova
                Me.dtpfimValidNova.Value = rFuncoes.fimValidNova
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub
    Private Sub LimpaTela()

        ' Each reset builds a new ID, so a later save is treated as a new record rather than an
        ' overwrite of the loaded one.
        BuscaID()

        rdbInclusao.Checked = True
 
        Me.txtcnpjLig.Text = ""
        Me.lblRazaoSocialLig.Text = ""
        cmbtpEntLig.SelectedIndex = 0
        Me.dtpiniValidNova.Value = Me.dtpGeracao.Value
        Me.dtpfimValidNova.Value = Me.dtpGeracao.Value

        Me.dtpiniValid.Value = Me.dtpGeracao.Value
        Me.dtpfimValid.Value = Me.dtpGeracao.Value
        Me.txtID.Focus()
        ' The data source is detached before Rows.Clear, because clearing rows of a bound
        ' DataGridView throws.
        Me.DataGridEntidadesLigadas.DataSource = Nothing
        Me.DataGridEntidadesLigadas.Rows.Clear()

    End Sub

    Private Sub btnEnviarEvento_Click(sender As Object, e As EventArgs) Handles btnEnviarEvento.Click
        If Me.DataGridEntidadesLigadas.SelectedRows.Count = 0 Then
            MsgBox("Nenhum evento selecionado.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Dim bFalha As Boolean = False
        For i = 0 To Me.DataGridEntidadesLigadas.SelectedRows.Count - 1
            ' Each selected row gets its own R1050Funcoes, so data from one record never carries
            ' over to the next.
            Dim rFuncoes As New TORROREXFuncoes.R1050Funcoes
            Dim sEvento As String = "R1050"
            rFuncoes.ConnectionStringCENTRALIZADOR = Me.ConnectionStringCENTRALIZADOR
            rFuncoes.ConnectionStringMYGASGER = Me.ConnectionStringMYGASGER
            rFuncoes.CaixaEntrada = Me.CaixaEntrada
            rFuncoes.ID = Me.DataGridEntidadesLigadas.SelectedRows(i).Cells("ID").Value.ToString.Trim
            Try
                rFuncoes.BuscaRegistroIDR1050()
                ' Ano and Mes are taken from the current generation date, not from the stored
                ' record. The list should be refreshed for the same period before sending.
                rFuncoes.Ano = CStr(Me.dtpGeracao.Value.Year)
                rFuncoes.Mes = CStr(Me.dtpGeracao.Value.Month)
                ' XML is generated only when the stored record has none, so an existing XMLEvt is
                ' transmitted as it is.
                If rFuncoes.XMLEvt.Length = 0 Then
                    rFuncoes.GeraR1050XML(My.Settings.PathNFeXML, Me.GCD, Diversos.ConnectionStringDB)
                End If
                Me.Cursor = Cursors.WaitCursor
                Application.DoEvents()
                Dim rRFDReinfPrincipal As New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes(GCD, Diversos.IDCentralizador, Me.CaixaEntrada, Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
                If rRFDReinfPrincipal.TransmitirEnvioLoteAPIReinf(My.Settings.PathNFeXML, rFuncoes.ID, sEvento, rFuncoes.XMLEvt, rFuncoes.Ano, rFuncoes.Mes, Me.MySettingsUsuarioLogin) = False Then
                    ' A False result is recorded and the loop moves on to the next selected row.
                    bFalha = True
                    Continue For
                End If
            Catch ex As Exception
                ' An exception flags the failure and shows its message, and the loop still goes on
                ' with the remaining rows.
                bFalha = True
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Finally
                ' Finally also runs when Continue For leaves the Try, so the wait cursor is always
                ' reset for each row.
                Me.Cursor = Cursors.Default
                Application.DoEvents()
            End Try
        Next
        ' The success message is shown only when every selected transmission succeeded.
        If bFalha Then
            MsgBox("Falha na transmissão de um ou mais eventos.", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            MsgBox("Eventos Transmitidos! Consulte o resultado do Processamento na Gestão da Transmissão de Eventos do REINF.", MsgBoxStyle.Information, "MENSAGEM")
        End If

    End Sub

    Private Sub txtCNPJEntidadeLigada_LostFocus(sender As Object, e As EventArgs) Handles txtcnpjLig.LostFocus
        Try
            ' Only a trimmed length of 11 to 14 characters triggers a lookup. Any other length
            ' clears both the field and the name, including a blank field.
            If Me.txtcnpjLig.Text.Trim.Length >= 11 And Me.txtcnpjLig.Text.Trim.Length <= 14 Then
                Dim ptp As New TORROREXFuncoes.Participante(Me.ConnectionStringMYGASGER, Me.ConnectionStringCENTRALIZADOR, Me.ConnectionStringCENTRALIZADOR)
                ' The name lookup receives the untrimmed text, although the length check above
                ' uses the trimmed value.
                Me.lblRazaoSocialLig.Text = ptp.SelectItem(Me.txtcnpjLig.Text)
            Else
                Me.txtcnpjLig.Text = String.Empty
                Me.lblRazaoSocialLig.Text = String.Empty
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub
End Class
