''' <summary>
''' Windows form that builds and transmits an R2099 event for the month and year set by the caller.
''' On load, each event-type combobox is pre-answered from lookups of already-sent series 2000
''' events, and saving is disabled if any lookup fails. Saving gathers the form values into an
''' R2099Funcoes object, validates them, generates the XML, stores it and transmits it through
''' TORROREXReinfPrincipalFuncoes. The caller must set the connection strings, CaixaEntrada, GCD,
''' Ano, Mes and the login before the form loads, because Load reads them at once.
''' </summary>
Public Class R2099
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    'CONEXOES
    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""

    'PARAMETROS
    Public CaixaEntrada As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public GCD As String = ""
    Public Ano As String = ""
    Public Mes As String = ""

    Private Sub R2098_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The ID is "1", then the first 8 characters of CaixaEntrada right-padded with zeros to
        ' 14, then the current timestamp and "00001". For example, "12345678" gives "1" +
        ' "12345678000000" + 14 timestamp digits + "00001", which is 34 characters.
        txtID.Text = "1" & Mid(CaixaEntrada, 1, 8).PadRight(14, "0"c) & Format(Date.Now, "yyyyMMddHHmmss") & "00001"
        txttpInsc.Text = "1 - CNPJ"
        txtnrInsc.Text = CaixaEntrada

        ' Each PreencheCombobox call sets index 0, and so fires the shared SelectedIndexChanged
        ' handler. The comboboxes must be filled before BuscaRegistros, because setting
        ' SelectedIndex = 1 needs the second item to exist.
        PreencheCombobox(cmbevtServTm)
        PreencheCombobox(cmbevtServPr)
        PreencheCombobox(cmbevtAssDespRec)
        PreencheCombobox(cmbevtAssDespRep)
        PreencheCombobox(cmbevtComProd)
        PreencheCombobox(cmbevtCPRB)
        PreencheCombobox(cmbevtAquis)
        PreencheCombobox(cmbevtPgtos)

        ' Both pickers start on the first day of the month built from the Mes and Ano strings.
        dtpperApur.Value = CDate("01/" & Mes & "/" & Ano)
        dtpcompSemMovto.Value = CDate("01/" & Mes & "/" & Ano)

        ' A False result only disables Salvar; the form stays open and still loads the contact
        ' data.
        If Not BuscaRegistros() Then
            btnSalvar.Enabled = False
            MsgBox("Existem Eventos da Série 2000 que ainda não foram Enviados ou ainda estão em Processamento!", MsgBoxStyle.Critical, "ATENÇÃO")
        End If

        BuscaDadosContato()
    End Sub

    ''' <summary>
    ''' Copies the connection strings and CaixaEntrada into a fresh R2099Funcoes and shows the
    ''' contact fields it returns. Any error is shown in a message and leaves the fields as they
    ''' were.
    ''' </summary>
    Public Sub BuscaDadosContato()
        Try
            Dim ObjFuncao As New TORROREXFuncoes.R2099Funcoes
            ObjFuncao.ConnectionStringCENTRALIZADOR = Me.ConnectionStringCENTRALIZADOR
            ObjFuncao.ConnectionStringMYGASGER = Me.ConnectionStringMYGASGER
            ObjFuncao.CaixaEntrada = Me.CaixaEntrada

            ObjFuncao.BuscaDadosContato()

            txtnmResp.Text = ObjFuncao.nmResp
            mskcpfResp.Text = ObjFuncao.cpfResp
            msktelefone.Text = ObjFuncao.telefone
            txtemail.Text = ObjFuncao.email

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Function BuscaRegistros() As Boolean
        Try
            ' These categories are always preset to "N - Não" with no lookup. Only the three event
            ' codes below can turn an answer to "S".
            cmbevtAssDespRec.SelectedIndex = 1
            cmbevtAssDespRep.SelectedIndex = 1
            cmbevtComProd.SelectedIndex = 1
            cmbevtCPRB.SelectedIndex = 1
            cmbevtAquis.SelectedIndex = 1
            cmbevtPgtos.SelectedIndex = 1

            ' The result starts True and is turned False by any lookup that fails. The remaining
            ' lookups still run, so every combobox gets a value.
            BuscaRegistros = True

            Dim QtdLinhasEvtServTm As Integer = 0
            Dim QtdLinhasEvtServPr As Integer = 0

            Dim lote As Integer = 0
            Dim ObjReinfFuncoes As New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes(Me.GCD, Diversos.IDCentralizador, Me.CaixaEntrada, Me.ConnectionStringMYGASGER, Me.ConnectionStringCENTRALIZADOR)
            ObjReinfFuncoes.Ano = Me.Ano
            ObjReinfFuncoes.Mes = Me.Mes

            ' The same counter variables are handed to each lookup. Only QtdLinhasEvtServTm
            ' decides the answer, for each of the three event codes in turn.
            If Not ObjReinfFuncoes.BuscaEventosEnviadosSerie2000("R2010REINF", QtdLinhasEvtServTm, QtdLinhasEvtServPr, lote) Then BuscaRegistros = False
            ' A count above zero selects index 0 ("S - Sim"); zero selects "N - Não".
            If QtdLinhasEvtServTm > 0 Then
                cmbevtServTm.SelectedIndex = 0
            Else
                cmbevtServTm.SelectedIndex = 1
            End If

            If Not ObjReinfFuncoes.BuscaEventosEnviadosSerie2000("R2020REINF", QtdLinhasEvtServTm, QtdLinhasEvtServPr, lote) Then BuscaRegistros = False
            If QtdLinhasEvtServTm > 0 Then
                cmbevtServPr.SelectedIndex = 0
            Else
                cmbevtServPr.SelectedIndex = 1
            End If

            If Not ObjReinfFuncoes.BuscaEventosEnviadosSerie2000("R2055REINF", QtdLinhasEvtServTm, QtdLinhasEvtServPr, lote) Then BuscaRegistros = False
            If QtdLinhasEvtServTm > 0 Then
                cmbevtAquis.SelectedIndex = 0
            Else
                cmbevtAquis.SelectedIndex = 1
            End If
        Catch ex As Exception
            ' An exception also returns False, which disables saving.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ATENÇÃO!")
            BuscaRegistros = False
        End Try
    End Function

    ''' <summary>
    ''' Item order matters: save takes the first character of the selected text, so index 0 yields
    ''' "S" and index 1 yields "N".
    ''' </summary>
    Private Sub PreencheCombobox(ByRef combobox As ComboBox)
        If combobox.Items.Count > 0 Then combobox.Items.Clear()
        combobox.Items.Add("S - Sim")
        combobox.Items.Add("N - Não")
        combobox.SelectedIndex = 0
    End Sub

    Private Sub btnSalvar_Click(sender As Object, e As EventArgs) Handles btnSalvar.Click
        Try
            Dim ObjFuncao As New TORROREXFuncoes.R2099Funcoes
            ObjFuncao.ConnectionStringCENTRALIZADOR = Me.ConnectionStringCENTRALIZADOR
            ObjFuncao.ConnectionStringMYGASGER = Me.ConnectionStringMYGASGER
            ObjFuncao.CaixaEntrada = Me.CaixaEntrada
            ObjFuncao.Ano = Me.Ano
            ObjFuncao.Mes = Me.Mes

            ObjFuncao.ID = txtID.Text.Trim
            ObjFuncao.perApur = Format(dtpperApur.Value, "yyyy-MM")
            ' Keeps only the leading code, e.g. "1 - CNPJ" becomes "1".
            ObjFuncao.tpInsc = txttpInsc.Text.Trim.Substring(0, 1)
            ObjFuncao.nrInsc = txtnrInsc.Text.Trim
            ObjFuncao.nmResp = txtnmResp.Text
            ObjFuncao.cpfResp = mskcpfResp.Text.Replace(",", "").Replace("-", "")
            ' Strips the mask characters, e.g. "(11) 1234-5678" becomes "1112345678".
            ObjFuncao.telefone = msktelefone.Text.Replace("(", "").Replace(")", "").Replace("-", "").Replace(" ", "")
            ObjFuncao.email = txtemail.Text

            ObjFuncao.evtServTm = cmbevtServTm.Text.Substring(0, 1)
            ObjFuncao.evtServPr = cmbevtServPr.Text.Substring(0, 1)
            ObjFuncao.evtAssDespRec = cmbevtAssDespRec.Text.Substring(0, 1)
            ObjFuncao.evtAssDespRep = cmbevtAssDespRep.Text.Substring(0, 1)
            ObjFuncao.evtComProd = cmbevtComProd.Text.Substring(0, 1)
            ObjFuncao.evtCPRB = cmbevtCPRB.Text.Substring(0, 1)
            ObjFuncao.evtAquis = cmbevtAquis.Text.Substring(0, 1)
            ObjFuncao.evtPgtos = cmbevtPgtos.Text.Substring(0, 1)

            ' The panel is visible only when all eight answers are "N", so a competence month is
            ' sent only in that case.
            If pnlcompSemMovto.Visible Then
                ObjFuncao.compSemMovto = Format(dtpcompSemMovto.Value, "yyyy-MM")
            Else
                ObjFuncao.compSemMovto = ""
            End If

            ' On failed validation the message is shown and the method exits before any XML is
            ' generated or saved. The Finally block still resets the cursor.
            If ObjFuncao.ValidaConteudo = False Then
                MsgBox(ObjFuncao.MensagemErro)
                Exit Sub
            End If

            ObjFuncao.Usuario = Me.MySettingsUsuarioLogin
            ' Generation and saving come before transmission, which sends ObjFuncao.ID and
            ' ObjFuncao.XMLEvt taken from this same object.
            ObjFuncao.GeraR2099XML(My.Settings.PathNFeXML, Me.GCD, Diversos.IDCentralizador)
            ObjFuncao.SalvaR2099()

            'ENVIO DA INFORMAÇÃO
            Try
                ' The inner Try keeps a transmission error apart from errors in building and
                ' saving. By this point the event has already been stored by SalvaR2099.
                Me.Cursor = Cursors.WaitCursor
                Application.DoEvents()

                ' This instance is built with the Diversos connection strings, not the form's own
                ' ConnectionStringMYGASGER and ConnectionStringCENTRALIZADOR.
                Dim reinf = New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes(Me.GCD, Diversos.IDCentralizador, Me.CaixaEntrada, Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
                Dim retorno As Boolean = reinf.TransmitirEnvioLoteAPIReinf(My.Settings.PathNFeXML, ObjFuncao.ID, "R2099", ObjFuncao.XMLEvt, ObjFuncao.Ano, ObjFuncao.Mes, Me.MySettingsUsuarioLogin)
                If Not retorno Then
                    MsgBox("Evento Não Enviado!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Else
                    MsgBox("Evento Enviado com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")

                    Me.Close()
                    Me.Dispose()
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            End Try

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.Cursor = Cursors.Default
            Application.DoEvents()
        End Try
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub cmbevtServTm_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbevtServTm.SelectedIndexChanged, cmbevtServPr.SelectedIndexChanged, cmbevtAssDespRep.SelectedIndexChanged, cmbevtAssDespRec.SelectedIndexChanged, cmbevtComProd.SelectedIndexChanged, cmbevtCPRB.SelectedIndexChanged, cmbevtPgtos.SelectedIndexChanged, cmbevtAquis.SelectedIndexChanged

        ' The panel is shown only while every answer is no; otherwise compSemMovto is cleared on save.
        pnlcompSemMovto.Visible = (cmbevtServTm.SelectedIndex = 1 AndAlso cmbevtServPr.SelectedIndex = 1 AndAlso cmbevtAssDespRec.SelectedIndex = 1 AndAlso cmbevtAssDespRep.SelectedIndex = 1 AndAlso cmbevtComProd.SelectedIndex = 1 AndAlso cmbevtCPRB.SelectedIndex = 1 AndAlso cmbevtAquis.SelectedIndex = 1 AndAlso cmbevtPgtos.SelectedIndex = 1)

    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub
End Class
