''' <summary>
''' The R-2010 (serviços tomados, TipoServico "T") / R-2020 (serviços prestados, "P") screen: the
''' month's events are listed in DataGridView1 (btnRefresh); a click loads one with its notes; Gerar
''' keeps the event's fields and its notes; Enviar sends the selected events. Values are typed in
''' the Brazilian format ("1.234,56") and kept as typed.
''' </summary>
Partial Public Class R2010

    Private Sub R2010_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim R2020 As Boolean = TipoServico = "P"
        Me.Text = If(R2020, "R-2020 - Retenção Contribuição Previdenciária - Serviços Prestados", "R-2010 - Retenção Contribuição Previdenciária - Serviços Tomados") & " - (" & CaixaEntrada & ")"
        lblCNPJPrestador.Text = If(R2020, "CNPJ do Tomador", "CNPJ do Prestador")
        pnlTomador.Visible = R2020

        PreencheCombo(cmbIndRetif, "1 - Arquivo original", "2 - Arquivo de retificação")
        PreencheCombo(cmbtpInscEstab, "1 - CNPJ", "4 - CNO")
        PreencheCombo(cmbtpInscTomador, "1 - CNPJ", "4 - CNO")
        PreencheCombo(cmbindObra, "0 - Não é obra de construção civil ou não está sujeita a matrícula de obra", "1 - Obra de Construção Civil - Empreitada Total", "2 - Obra de Construção Civil - Empreitada Parcial")
        PreencheCombo(cmbindCPRB, "0 - Não é contribuinte da CPRB", "1 - Contribuinte da CPRB")
        PreencheCombo(cmbtpProcRetPrinc, "1 - Administrativo", "2 - Judicial")
        PreencheCombo(cmbtpProcRetAdic, "1 - Administrativo", "2 - Judicial")
        cmbtpServico.Items.Clear()
        cmbtpServico.Items.AddRange(TiposServico)

        ' The contributor and the establishment are the inbox itself (CNPJ).
        txttpInsc.Text = "1 - CNPJ"
        txtnrInsc.Text = CaixaEntrada
        txtnrInscEstab.Text = CaixaEntrada

        CriaColunasNotas()
        dtpGeracao.Value = New Date(Now.Year, Now.Month, 1)
        btnNovo_Click(sender, e)

        ' A caller may open the screen on one event (CarregaID, of prestador CNPJPrestador).
        If CarregaID.Trim <> "" Then CarregaRegistro(CarregaID.Trim, CNPJPrestador)
    End Sub

    ''' <summary>The service types of table 06 of the REINF; the code is the first 9 characters.</summary>
    Private Shared ReadOnly TiposServico() As Object = {
        "100000001 - Limpeza, conservação ou zeladoria", "100000002 - Vigilância ou segurança", "100000003 - Construção civil",
        "100000004 - Serviços de natureza rural", "100000005 - Digitação", "100000006 - Preparação de dados para processamento",
        "100000007 - Acabamento", "100000008 - Embalagem", "100000009 - Acondicionamento", "100000010 - Cobrança",
        "100000011 - Coleta ou reciclagem de lixo ou de resíduos", "100000012 - Copa", "100000013 - Hotelaria",
        "100000014 - Corte e ligação de serviços públicos", "100000015 - Distribuição", "100000016 - Treinamento e ensino",
        "100000017 - Entrega de contas e de documentos", "100000018 - Ligação de medidores", "100000019 - Leitura de medidores",
        "100000020 - Manutenção de instalações, de máquinas ou de equipamentos", "100000021 - Montagem",
        "100000022 - Operação de máquinas, de equipamentos e de veículos", "100000023 - Operação de pedágio ou de terminal de transporte",
        "100000024 - Operação de transporte de passageiros", "100000025 - Portaria, recepção ou ascensorista",
        "100000026 - Recepção, triagem ou movimentação de materiais", "100000027 - Promoção de vendas ou de eventos",
        "100000028 - Secretaria e expediente", "100000029 - Saúde", "100000030 - Telefonia ou telemarketing",
        "100000031 - Trabalho temporário na forma da Lei nº 6.019, de janeiro de 1974"}

    Private Shared Sub PreencheCombo(ByVal Combo As ComboBox, ByVal ParamArray Itens() As String)
        Combo.Items.Clear()
        Combo.Items.AddRange(Itens)
        Combo.SelectedIndex = 0
    End Sub

    ''' <summary>Selects the item whose text starts with Codigo; leaves the combo as it is when none does.</summary>
    Private Shared Sub PosicionaCombo(ByVal Combo As ComboBox, ByVal Codigo As String)
        If Codigo.Trim = "" Then Exit Sub
        For i As Integer = 0 To Combo.Items.Count - 1
            If Combo.Items(i).ToString.StartsWith(Codigo.Trim & " ") Then
                Combo.SelectedIndex = i
                Exit Sub
            End If
        Next
    End Sub

    Private Shared Function Codigo(ByVal Combo As ComboBox) As String
        Return Combo.Text.Split(" "c)(0).Trim
    End Function

    ''' <summary>The notes' columns, named as the notes table and the note screens (BuscaNotasParticipante) name them.</summary>
    Private Sub CriaColunasNotas()
        dtgNotas.Columns.Clear()
        For Each Coluna As String In {"CaixaEntrada|CNPJ", "serie|Série", "numDocto|Número da nota", "dtEmissaoNF|Data de emissão",
                                      "tpServico|Tipo de Serviço", "obs|Observações", "vlrBruto|Valor bruto", "vlrBaseRet|Valor da base",
                                      "vlrRetencao|Valor da retenção", "vlrRetSub|Valor da retenção de subcontratados",
                                      "vlrNRetPrinc|Valor da retenção principal não efetuada", "vlrServicos15|Serviços - 15 anos",
                                      "vlrServicos20|Serviços - 20 anos", "vlrServicos25|Serviços - 25 anos",
                                      "vlrAdicional|Adicional apurado", "vlrNRetAdic|Retenção adicional não efetuada"}
            dtgNotas.Columns.Add(Coluna.Split("|"c)(0), Coluna.Split("|"c)(1))
        Next
        dtgNotas.AllowUserToAddRows = False
        dtgNotas.AllowUserToDeleteRows = False
        dtgNotas.ReadOnly = True
        dtgNotas.MultiSelect = False
        dtgNotas.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dtgNotas.RowHeadersVisible = False
    End Sub

    ''' <summary>
    ''' ID layout "1", the first 8 characters of the inbox padded with zeros to 14, the time as
    ''' yyyyMMddHHmmss and "00001" (34 characters), as the other REINF screens build it.
    ''' </summary>
    Public Sub BuscaID()
        txtID.Text = "1" & Mid(CaixaEntrada, 1, 8).PadRight(14, "0"c) & Format(DateTime.Now, "yyyyMMddHHmmss") & "00001"
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>A new event of the month: new ID, no notes, zero totals.</summary>
    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        BuscaID()
        dtpperApur.Value = dtpGeracao.Value
        cmbIndRetif.SelectedIndex = 0
        txtnrRecibo.Text = ""
        txtCNPJPrestador.Text = ""
        lblRazaoSocialPart.Text = ""
        txtnrInscTomador.Text = ""
        For Each Total As TextBox In {txtvlrTotalBruto, txtvlrTotalBaseRet, txtvlrTotalRetPrinc, txtvlrTotalRetAdic, txtvlrTotalNRetPrinc, txtvlrTotalNRetAdic, txtvalorPrinc, txtvalorAdic}
            Total.Text = Format(0, "n2")
        Next
        txtnrProcRetPrinc.Text = "" : txtcodSuspPrinc.Text = ""
        txtnrProcRetAdic.Text = "" : txtcodSuspAdic.Text = ""
        dtgNotas.Rows.Clear()
        btnNovoItem_Click(sender, e)
    End Sub

    ''' <summary>A change of the month starts a new event of that month.</summary>
    Private Sub dtpGeracao_ValueChanged(sender As Object, e As EventArgs) Handles dtpGeracao.ValueChanged
        btnNovo_Click(sender, e)
    End Sub

    ''' <summary>Lists the events kept for the month; "Prestador" names the prestador's CNPJ for the export.</summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Try
            btnNovo_Click(sender, e)
            Dim Principal As New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes(GCD, MySettingsCentralizador, CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            Principal.PreencheGridRegistrosGravados(If(TipoServico = "P", "R-2020", "R-2010"), DataGridView1, dtpGeracao.Value.Year.ToString, dtpGeracao.Value.Month.ToString, "")
            Dim Eventos As DataTable = TryCast(DataGridView1.DataSource, DataTable)
            If Eventos IsNot Nothing AndAlso Eventos.Columns.Contains("cnpjPrestador") AndAlso Not Eventos.Columns.Contains("Prestador") Then
                Eventos.Columns.Add("Prestador", GetType(String), "cnpjPrestador")
            End If
            DataGridView1.ReadOnly = True
            DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            DataGridView1.RowHeadersVisible = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the event of the current row of DataGridView1 (e is Nothing when a save or delete
    ''' reloads the event on screen, by its ID).
    ''' </summary>
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            If e IsNot Nothing AndAlso e.RowIndex < 0 Then Exit Sub
            If e Is Nothing Then
                CarregaRegistro(txtID.Text.Trim, txtCNPJPrestador.Text.Trim)
            ElseIf DataGridView1.CurrentRow IsNot Nothing Then
                CarregaRegistro(DataGridView1.CurrentRow.Cells("ID").Value.ToString.Trim, "")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>Loads the event and shows its notes.</summary>
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        DataGridView1_CellClick(sender, e)
        TabControl1.SelectedTab = TabPage2
    End Sub

    Private Function NovaFuncoes() As TORROREXFuncoes.R2010Funcoes
        Dim R2010F As New TORROREXFuncoes.R2010Funcoes
        R2010F.TipoServico = If(TipoServico = "P", "P", "T")
        R2010F.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
        R2010F.ConnectionStringMYGASGER = ConnectionStringMYGASGER
        R2010F.CaixaEntrada = CaixaEntrada
        R2010F.Ano = dtpGeracao.Value.Year
        R2010F.Mes = dtpGeracao.Value.Month
        R2010F.Usuario = My.MySettings.Default.UsuarioLogin
        R2010F.MySettingsNomeCentralizador = MySettingsNomeCentralizador
        R2010F.MySettingsCentralizador = MySettingsCentralizador
        Return R2010F
    End Function

    Private Shared Function Campo(ByVal Linha As DataRow, ByVal Coluna As String) As String
        If Linha Is Nothing OrElse Not Linha.Table.Columns.Contains(Coluna) OrElse IsDBNull(Linha(Coluna)) Then Return ""
        Return Linha(Coluna).ToString.Trim
    End Function

    Private Sub CarregaRegistro(ByVal ID As String, ByVal Prestador As String)
        Dim R2010F As TORROREXFuncoes.R2010Funcoes = NovaFuncoes()
        R2010F.ID = ID
        R2010F.cnpjPrestador = Prestador
        If R2010F.TipoServico = "T" Then R2010F.BuscaRegistroIDR2010() Else R2010F.BuscaRegistroIDR2020()
        MostraRegistro(R2010F.Registro, R2010F.Notas)
    End Sub

    ''' <summary>Puts the event's fields and notes on the screen.</summary>
    Public Sub MostraRegistro(ByVal Registro As DataRow, ByVal Notas As DataTable)
        ' Restoring a kept "2" must not look up a receipt and issue a new ID.
        RemoveHandler cmbIndRetif.SelectedIndexChanged, AddressOf cmbIndRetif_SelectedIndexChanged
        txtID.Text = Campo(Registro, "ID")
        PosicionaCombo(cmbIndRetif, Campo(Registro, "indRetif"))
        txtnrRecibo.Text = Campo(Registro, "nrRecibo")
        AddHandler cmbIndRetif.SelectedIndexChanged, AddressOf cmbIndRetif_SelectedIndexChanged
        PosicionaCombo(cmbtpInscEstab, Campo(Registro, "tpInscEstab"))
        txtnrInscEstab.Text = Campo(Registro, "nrInscEstab")
        PosicionaCombo(cmbindObra, Campo(Registro, "indObra"))
        PosicionaCombo(cmbindCPRB, Campo(Registro, "indCPRB"))
        PosicionaCombo(cmbtpInscTomador, Campo(Registro, "tpInscTomador"))
        txtnrInscTomador.Text = Campo(Registro, "nrInscTomador")
        txtCNPJPrestador.Text = Campo(Registro, "cnpjPrestador")
        PosicionaCombo(cmbtpProcRetPrinc, Campo(Registro, "tpProcRetPrinc"))
        txtnrProcRetPrinc.Text = Campo(Registro, "nrProcRetPrinc")
        txtcodSuspPrinc.Text = Campo(Registro, "codSuspPrinc")
        txtvalorPrinc.Text = Campo(Registro, "valorPrinc")
        PosicionaCombo(cmbtpProcRetAdic, Campo(Registro, "tpProcRetAdic"))
        txtnrProcRetAdic.Text = Campo(Registro, "nrProcRetAdic")
        txtcodSuspAdic.Text = Campo(Registro, "codSuspAdic")
        txtvalorAdic.Text = Campo(Registro, "valorAdic")
        For Each Total As TextBox In {txtvlrTotalBruto, txtvlrTotalBaseRet, txtvlrTotalRetPrinc, txtvlrTotalRetAdic, txtvlrTotalNRetPrinc, txtvlrTotalNRetAdic}
            Total.Text = Campo(Registro, Total.Name.Substring(3))
            txtvlrTotalBruto_LostFocus(Total, EventArgs.Empty)
        Next
        dtgNotas.Rows.Clear()
        For Each Nota As DataRow In Notas.Rows
            Dim Linha As Integer = dtgNotas.Rows.Add()
            For Each Coluna As DataGridViewColumn In dtgNotas.Columns
                dtgNotas.Rows(Linha).Cells(Coluna.Name).Value = Campo(Nota, Coluna.Name)
            Next
        Next
    End Sub

    ''' <summary>Keeps the event's fields and its notes, then lists the month again.</summary>
    Private Sub btnGerar_Click(sender As Object, e As EventArgs) Handles btnGerar.Click
        Try
            If ReinfDigitos(txtCNPJPrestador.Text).Length <> 14 Then
                MsgBox("Informe o " & lblCNPJPrestador.Text & "!", MsgBoxStyle.Critical, "ATENÇÃO")
                Exit Sub
            End If
            Dim R2010F As TORROREXFuncoes.R2010Funcoes = NovaFuncoes()
            R2010F.ID = txtID.Text.Trim
            R2010F.Evento = If(R2010F.TipoServico = "T", "R2010", "R2020")
            R2010F.Origem = "TELA R-2010"
            R2010F.SalvaRegistro(CamposRegistro())
            Dim SQLRegistro As String = R2010F.SQL
            If R2010F.TipoServico = "T" Then R2010F.SalvaR2010ItensGrid(dtgNotas) Else R2010F.SalvaR2020ItensGrid(dtgNotas)
            Dim Principal As New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            Principal.GravaLogREINF(SQLRegistro, "TELA R-2010", My.MySettings.Default.UsuarioLogin, R2010F.Evento, "", R2010F.ID, "I")
            MsgBox("Salvo com sucesso!", MsgBoxStyle.Information, "MENSAGEM")
            btnRefresh_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>The event's own fields as the screen shows them, by column of the event's table.</summary>
    Public Function CamposRegistro() As Dictionary(Of String, Object)
        Return New Dictionary(Of String, Object) From {
            {"indRetif", Codigo(cmbIndRetif)}, {"nrRecibo", txtnrRecibo.Text.Trim},
            {"perApur", Format(dtpperApur.Value, "yyyy-MM")}, {"tpInsc", "1"}, {"nrInsc", CaixaEntrada},
            {"tpInscEstab", Codigo(cmbtpInscEstab)}, {"nrInscEstab", ReinfDigitos(txtnrInscEstab.Text)},
            {"indObra", Codigo(cmbindObra)}, {"indCPRB", Codigo(cmbindCPRB)},
            {"cnpjPrestador", ReinfDigitos(txtCNPJPrestador.Text)},
            {"tpInscTomador", Codigo(cmbtpInscTomador)}, {"nrInscTomador", ReinfDigitos(txtnrInscTomador.Text)},
            {"tpProcRetPrinc", Codigo(cmbtpProcRetPrinc)}, {"nrProcRetPrinc", txtnrProcRetPrinc.Text.Trim},
            {"codSuspPrinc", txtcodSuspPrinc.Text.Trim}, {"valorPrinc", txtvalorPrinc.Text.Trim},
            {"tpProcRetAdic", Codigo(cmbtpProcRetAdic)}, {"nrProcRetAdic", txtnrProcRetAdic.Text.Trim},
            {"codSuspAdic", txtcodSuspAdic.Text.Trim}, {"valorAdic", txtvalorAdic.Text.Trim}}
    End Function

    Private Shared Function ReinfDigitos(ByVal Texto As String) As String
        Return New String(If(Texto, "").Where(Function(c) Char.IsDigit(c)).ToArray)
    End Function

    ''' <summary>Sends each selected event of the list (its XML built from what is kept) to the REINF.</summary>
    Private Sub btnEnviar_Click(sender As Object, e As EventArgs) Handles btnEnviar.Click
        Dim Falhou As Boolean = (DataGridView1.SelectedRows.Count = 0)
        For I As Integer = 0 To DataGridView1.SelectedRows.Count - 1
            Try
                Cursor = Cursors.WaitCursor
                Application.DoEvents()
                Dim R2010F As TORROREXFuncoes.R2010Funcoes = NovaFuncoes()
                R2010F.ID = DataGridView1.SelectedRows(I).Cells("ID").Value.ToString.Trim
                If R2010F.TipoServico = "T" Then R2010F.BuscaRegistroIDR2010() Else R2010F.BuscaRegistroIDR2020()
                Dim Principal As New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes(GCD, MySettingsCentralizador, CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
                If Not Principal.TransmitirEnvioLoteAPIReinf(My.Settings.PathNFeXML, R2010F.ID, If(R2010F.TipoServico = "T", "R2010", "R2020"), R2010F.XMLEvt, R2010F.Ano, R2010F.Mes, MySettingsUsuarioLogin) Then Falhou = True
            Catch ex As Exception
                Falhou = True
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Finally
                Cursor = Cursors.Default
                Application.DoEvents()
            End Try
        Next
        ' Shown only when rows were selected and every transmission succeeded.
        If Not Falhou Then MsgBox("Eventos Transmitidos! Consulte o resultado do Processamento na Gestão da Transmissão de Eventos do REINF.", MsgBoxStyle.Information, "MENSAGEM")
    End Sub

    ''' <summary>Brings the notes chosen in the participant's notes screen into the event's notes.</summary>
    Private Sub btnAdicionarNotas_Click(sender As Object, e As EventArgs) Handles btnAdicionarNotas.Click
        Dim Busca As New BuscaNotasParticipante
        Busca.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
        Busca.ConnectionStringLANROBEX = ConnectionStringMYGASGER
        Busca.CaixaEntrada = CaixaEntrada
        Busca.CNPJPrestador = ReinfDigitos(txtCNPJPrestador.Text)
        Busca.Ano = dtpGeracao.Value.Year.ToString
        Busca.Mes = dtpGeracao.Value.Month.ToString
        Busca.ShowDialog()
        For Each Linha As DataGridViewRow In Busca.dtgNotas.Rows
            If Not CBool(If(Linha.Cells(0).Value, False)) Then Continue For
            Dim Nova As Integer = dtgNotas.Rows.Add()
            For Each Coluna As DataGridViewColumn In dtgNotas.Columns
                If Busca.dtgNotas.Columns.Contains(Coluna.Name) Then dtgNotas.Rows(Nova).Cells(Coluna.Name).Value = Linha.Cells(Coluna.Name).Value
            Next
        Next
        Busca.Dispose()
    End Sub

    ''' <summary>Shows the clicked note in the note's fields for editing (number, series and date stay).</summary>
    Private Sub dtgNotas_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtgNotas.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Dim Linha As DataGridViewRow = dtgNotas.Rows(e.RowIndex)
        Dim Texto = Function(c As String) If(Linha.Cells(c).Value, "").ToString.Trim
        txtnumDocto.Text = Texto("numDocto")
        txtserie.Text = Texto("serie")
        If IsDate(Texto("dtEmissaoNF")) Then dtpdtEmissaoNF.Value = CDate(Texto("dtEmissaoNF"))
        txtnumDocto.ReadOnly = True
        txtserie.ReadOnly = True
        dtpdtEmissaoNF.Enabled = False
        cmbtpServico.SelectedIndex = -1
        For i As Integer = 0 To cmbtpServico.Items.Count - 1
            If cmbtpServico.Items(i).ToString.StartsWith(Texto("tpServico")) AndAlso Texto("tpServico") <> "" Then cmbtpServico.SelectedIndex = i
        Next
        txtobs.Text = Texto("obs")
        For Each Valor As TextBox In {txtvlrBruto, txtvlrBaseRet, txtvlrRetencao, txtvlrRetSub, txtvlrNRetPrinc, txtvlrServicos15, txtvlrServicos20, txtvlrServicos25, txtvlrAdicional, txtvlrNRetAdic}
            Valor.Text = Texto(Valor.Name.Substring(3))
            txtvlrTotalBruto_LostFocus(Valor, EventArgs.Empty)
        Next
    End Sub

    ''' <summary>Shows the name of the prestador (tomador for R-2020) of the CNPJ typed.</summary>
    Private Sub txtCNPJPrestador_LostFocus(sender As Object, e As EventArgs) Handles txtCNPJPrestador.LostFocus
        Try
            lblRazaoSocialPart.Text = ""
            If ReinfDigitos(txtCNPJPrestador.Text) = "" Then Exit Sub
            Dim Part As New TORROREXFuncoes.Participante(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, "")
            lblRazaoSocialPart.Text = Part.SelectItem(ReinfDigitos(txtCNPJPrestador.Text))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>A value field shows two decimals in the current culture ("1234,5" becomes "1.234,50").</summary>
    Private Sub txtvlrTotalBruto_LostFocus(sender As Object, e As EventArgs) Handles txtvlrTotalBruto.LostFocus, txtvlrTotalBaseRet.LostFocus, txtvlrTotalRetPrinc.LostFocus, txtvlrTotalRetAdic.LostFocus, txtvlrTotalNRetPrinc.LostFocus, txtvlrTotalNRetAdic.LostFocus, txtvlrBruto.LostFocus, txtvlrBaseRet.LostFocus, txtvlrRetencao.LostFocus, txtvlrRetSub.LostFocus, txtvlrNRetPrinc.LostFocus, txtvlrServicos15.LostFocus, txtvlrServicos20.LostFocus, txtvlrServicos25.LostFocus, txtvlrAdicional.LostFocus, txtvlrNRetAdic.LostFocus, txtvalorPrinc.LostFocus, txtvalorAdic.LostFocus
        Try
            Dim txt As TextBox = CType(sender, TextBox)
            txt.Text = Format(Funcoes.MyVal(txt.Text), "n2")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>Value fields take digits, control keys and the separators only.</summary>
    Private Sub txtvlrTotalBruto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtvlrTotalBruto.KeyPress, txtvlrTotalBaseRet.KeyPress, txtvlrTotalRetPrinc.KeyPress, txtvlrTotalRetAdic.KeyPress, txtvlrTotalNRetPrinc.KeyPress, txtvlrTotalNRetAdic.KeyPress, txtvlrBruto.KeyPress, txtvlrBaseRet.KeyPress, txtvlrRetencao.KeyPress, txtvlrRetSub.KeyPress, txtvlrNRetPrinc.KeyPress, txtvlrServicos15.KeyPress, txtvlrServicos20.KeyPress, txtvlrServicos25.KeyPress, txtvlrAdicional.KeyPress, txtvlrNRetAdic.KeyPress, txtvalorPrinc.KeyPress, txtvalorAdic.KeyPress
        If Not Char.IsNumber(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) AndAlso e.KeyChar <> "." AndAlso e.KeyChar <> "," Then
            e.Handled = True
        End If
    End Sub

End Class
