''' <summary>
''' EFD-REINF R-2055 (aquisição de produção rural): lists the events kept for the month in
''' dtpperApur, edits one producer's event, saves it with its XML and transmits it, through
''' R2055Funcoes. The events of the producer divergences screen show here too.
''' </summary>
Public Class R2055
    Dim Funcoes As New TORROREXMonitorFuncoes

    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public CaixaEntrada As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public GrupoEconomico As String = ""
    Public GCD As String = ""

    ''' <summary>"I" for a new event, "A" for one loaded from the list.</summary>
    Private Acao As String = ""

    Private Sub R2055_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        cmbindRetif.Items.AddRange(New String() {"1 - Arquivo Original", "2 - Arquivo de Retificação"})
        cmbtpInscProd.Items.AddRange(New String() {"1 - CNPJ", "2 - CPF"})
        cmbdetAquis.Items.AddRange(New String() {"1 - Produtor Rural PF ou Segurado Especial em Geral", _
                                                 "2 - Produtor Rural PF ou Segurado Especial em Geral por Entidade do PAA", _
                                                 "3 - Produtor Rural PJ por Entidade do PAA", _
                                                 "4 - Produtor Rural PF ou Segurado Especial em Geral - Produção Isenta", _
                                                 "5 - Produtor Rural PF ou Segurado Especial por Entidade do PAA - Produção Isenta", _
                                                 "6 - Produtor Rural PJ por Entidade do PAA - Produção Isenta", _
                                                 "7 - Produtor Rural PF ou Segurado Especial para Fins de Exportação"})
        gp.Enabled = False
        btnRefresh_Click(Nothing, Nothing)
    End Sub

    Private Sub dtpperApur_ValueChanged(sender As Object, e As EventArgs) Handles dtpperApur.ValueChanged
        btnRefresh_Click(Nothing, Nothing)
    End Sub

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnNovo_Click(sender As System.Object, e As System.EventArgs) Handles btnNovo.Click
        LimpaTela()
        Acao = "I"
        gp.Enabled = True
        ' Builds a 34-character ID: "1", the first 8 characters of CaixaEntrada right-padded with
        ' "0" to 14, a 14-digit timestamp, then "00001".
        txtID.Text = "1" & Mid(CaixaEntrada, 1, 8).PadRight(14, "0") & Format(Date.Now, "yyyyMMddHHmmss") & "00001"
        cmbindRetif.SelectedIndex = 0
        cmbdetAquis.SelectedIndex = 0
        txtnrInscProd.Focus()
    End Sub

    ''' <summary>Saves the event, builds its XML and saves it again with the XML, then logs the change.</summary>
    Private Sub btnSalvarEvento_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvarEvento.Click
        Dim Mensagem As String = Consistencias()
        If Mensagem.Length <> 0 Then
            MsgBox(Mensagem, MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Try
            Dim Evento As R2055Funcoes = PreencheEvento(New R2055Funcoes)
            Evento.SalvaR2055()
            Evento.BuscaRegistroIDR2055()
            Evento.GeraR2055XML(My.Settings.PathNFeXML, GCD, Diversos.IDCentralizador)
            Evento.SalvaR2055()

            Dim Principal As New TORROREXReinfPrincipalFuncoes(GCD, Diversos.IDCentralizador, CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            Principal.GravaLogREINF(Evento.SQL, "TELA R-2055", MySettingsUsuarioLogin, "R2055", "", Evento.ID, Acao)
            MsgBox("Evento Salvo com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
        btnRefresh_Click(sender, e)
    End Sub

    ''' <summary>Sends the event loaded from the list, with the XML it was saved with.</summary>
    Private Sub btnTransmitir_Click(sender As System.Object, e As System.EventArgs) Handles btnTransmitir.Click
        If Acao <> "A" Then
            MsgBox("Selecione um Evento Salvo na Lista!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()
            Dim Evento As New R2055Funcoes
            Evento.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            Evento.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            Evento.ID = txtID.Text.Trim
            Evento.BuscaRegistroIDR2055()

            Dim Principal As New TORROREXReinfPrincipalFuncoes(GCD, Diversos.IDCentralizador, CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            If Principal.TransmitirEnvioLoteAPIReinf(My.Settings.PathNFeXML, Evento.ID, "R2055", Evento.XMLEvt, Evento.Ano, Evento.Mes, MySettingsUsuarioLogin) Then
                MsgBox("Evento Enviado com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
            Else
                MsgBox("Evento Não Enviado!", MsgBoxStyle.Exclamation, "MENSAGEM")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Me.Cursor = Cursors.Default
        End Try
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        LimpaTela()
        gp.Enabled = False
        dtg.DataSource = Nothing
        If ConnectionStringMYGASGER.Trim.Length = 0 Then Exit Sub
        Try
            Dim Principal As New TORROREXReinfPrincipalFuncoes(GCD, Diversos.IDCentralizador, CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            Principal.PreencheGridRegistrosGravados("R-2055", dtg, dtpperApur.Value.Year.ToString, dtpperApur.Value.Month.ToString, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Sub dtg_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dtg.CellEnter
        If e.RowIndex < 0 Then Exit Sub
        Try
            Dim Evento As New R2055Funcoes
            Evento.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            Evento.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            Evento.ID = dtg.Rows(e.RowIndex).Cells("ID").Value.ToString.Trim
            Evento.BuscaRegistroIDR2055()
            MostraEvento(Evento)
            Acao = "A"
            gp.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Sub Valores_LostFocus(sender As Object, e As EventArgs) Handles txtvlrBruto.LostFocus, txtvlrCPDescPR.LostFocus, _
        txtvlrRatDescPR.LostFocus, txtvlrSenarDesc.LostFocus
        sender.Text = Funcoes.MyVal(sender.Text).ToString("#0.00")
    End Sub

    ''' <summary>Copies the screen into the event: the contributor and the acquirer are the inbox.</summary>
    Private Function PreencheEvento(ByVal Evento As R2055Funcoes) As R2055Funcoes
        Evento.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
        Evento.ConnectionStringMYGASGER = ConnectionStringMYGASGER
        Evento.CaixaEntrada = CaixaEntrada
        Evento.Usuario = MySettingsUsuarioLogin
        Evento.Ano = dtpperApur.Value.Year.ToString
        Evento.Mes = dtpperApur.Value.Month.ToString
        Evento.ID = txtID.Text.Trim
        Evento.perApur = Format(dtpperApur.Value, "yyyy-MM")
        Evento.indRetif = Mid(cmbindRetif.Text, 1, 1)
        Evento.tpInsc = "1"
        Evento.nrInsc = CaixaEntrada
        ' A 14-character inscription is a CNPJ (type "1"), any other a CPF (type "2").
        Evento.tpInscAdq = IIf(CaixaEntrada.Length = 14, "1", "2")
        Evento.nrInscAdq = CaixaEntrada
        Evento.tpInscProd = Mid(cmbtpInscProd.Text, 1, 1)
        Evento.nrInscProd = SoNumeros(txtnrInscProd.Text)
        Evento.detAquis = Mid(cmbdetAquis.Text, 1, 1)
        Evento.vlrBruto = Format(Funcoes.MyVal(txtvlrBruto.Text), "#0.00")
        Evento.vlrCPDescPR = Format(Funcoes.MyVal(txtvlrCPDescPR.Text), "#0.00")
        Evento.vlrRatDescPR = Format(Funcoes.MyVal(txtvlrRatDescPR.Text), "#0.00")
        Evento.vlrSenarDesc = Format(Funcoes.MyVal(txtvlrSenarDesc.Text), "#0.00")
        Return Evento
    End Function

    Private Sub MostraEvento(ByVal Evento As R2055Funcoes)
        txtID.Text = Evento.ID
        cmbindRetif.SelectedIndex = IndiceDoCodigo(cmbindRetif, Evento.indRetif)
        cmbtpInscProd.SelectedIndex = IndiceDoCodigo(cmbtpInscProd, Evento.tpInscProd)
        txtnrInscProd.Text = Evento.nrInscProd
        cmbdetAquis.SelectedIndex = IndiceDoCodigo(cmbdetAquis, Evento.detAquis)
        txtvlrBruto.Text = Funcoes.MyVal(Evento.vlrBruto).ToString("#0.00")
        txtvlrCPDescPR.Text = Funcoes.MyVal(Evento.vlrCPDescPR).ToString("#0.00")
        txtvlrRatDescPR.Text = Funcoes.MyVal(Evento.vlrRatDescPR).ToString("#0.00")
        txtvlrSenarDesc.Text = Funcoes.MyVal(Evento.vlrSenarDesc).ToString("#0.00")
    End Sub

    ''' <summary>The index of the combo item whose code (the text before " - ") is Codigo, or -1.</summary>
    Private Function IndiceDoCodigo(ByVal Combo As ComboBox, ByVal Codigo As String) As Integer
        For i As Integer = 0 To Combo.Items.Count - 1
            If Combo.Items(i).ToString.Split(" "c)(0) = Codigo Then Return i
        Next
        Return -1
    End Function

    Private Shared Function SoNumeros(ByVal Texto As String) As String
        Return New String(Texto.Where(AddressOf Char.IsDigit).ToArray)
    End Function

    ''' <summary>The first rule the screen breaks, as the message to show, or "" when it may be saved.</summary>
    Private Function Consistencias() As String
        If Acao = "" Then Return "Clique em Novo ou Selecione um Evento na Lista!"
        If cmbtpInscProd.SelectedIndex = -1 Then Return "Informe o Tipo de Inscrição do Produtor!"
        Dim Tamanho As Integer = If(cmbtpInscProd.SelectedIndex = 0, 14, 11)
        If SoNumeros(txtnrInscProd.Text).Length <> Tamanho Then Return "Inscrição do Produtor Inválida!"
        If cmbdetAquis.SelectedIndex = -1 Then Return "Informe o Indicador da Aquisição!"
        If Funcoes.MyVal(txtvlrBruto.Text) <= 0 Then Return "Informe o Valor Bruto da Aquisição!"
        Return ""
    End Function

    Private Sub LimpaTela()
        Acao = ""
        txtID.Text = ""
        cmbindRetif.SelectedIndex = -1
        cmbtpInscProd.SelectedIndex = -1
        txtnrInscProd.Text = ""
        cmbdetAquis.SelectedIndex = -1
        txtvlrBruto.Text = Format(0, "#0.00")
        txtvlrCPDescPR.Text = Format(0, "#0.00")
        txtvlrRatDescPR.Text = Format(0, "#0.00")
        txtvlrSenarDesc.Text = Format(0, "#0.00")
    End Sub
End Class
