' Prepares the invoice query form and applies a filter handed over through the RFD.INI file. On
' load, the date range is set to the start of the current month through today. Load also fills the
' combos and shows or hides controls based on NFP and the ZALSALIXLight setting, then reads inbox
' settings for Identificacao. Load stops early if the CFOP combo is empty or no inbox record is
' found. On each activation, a competence found in the MALOTE section narrows the dates to that
' month, selects the movement type and all statuses, clears the keys and runs a refresh.
Imports TORROREXFuncoes

Partial Public Class frmNF
    Inherits System.Windows.Forms.Form

    'NOTA MONITOR

    Private Sub frmNF_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        ' Activated fires whenever the form regains focus, so the INI keys act as a one-shot
        ' message that is consumed below.
        Dim strNomeIni As String, strPastaApp As String
        Dim strDataCompetencia As String

        strPastaApp = AppDomain.CurrentDomain.BaseDirectory()
        strNomeIni = strPastaApp & "RFD.INI"
        'RFD.INI que informa a competência a ser aberta ao chamar o módulo 
        strDataCompetencia = Funcoes.INIRead(strNomeIni, "MALOTE", "CompetenciaVindaMalote", "")
        Dim strTipoDoc As String = Funcoes.INIRead(strNomeIni, "MALOTE", "TipoDOC", "")
        ' Trim makes a whitespace-only value count as empty, so no filter is applied.
        If strDataCompetencia.Trim.Length <> 0 Then 'Se veio da central de apuração 

            'Exibe somente o mês de competencia
            txtDe.Value = CDate(strDataCompetencia)
            ' Starting from day 1 of a 31-day month, adding one month and subtracting one day
            ' gives day 31 of that same month.
            txtAte.Value = CDate(strDataCompetencia).AddMonths(1).AddDays(-1)
            ' Any other TipoDOC value leaves the current movement selection as it was.
            If strTipoDoc = "NFEE" Then
                Me.cmbTipoMovimento.SelectedIndex = cmbTipoMovimento.FindString("Entrada")
            ElseIf strTipoDoc = "NFES" Then
                Me.cmbTipoMovimento.SelectedIndex = cmbTipoMovimento.FindString("Saída")
            End If
            ' FindString does a prefix, case-insensitive match and returns -1 when the item is
            ' absent, as it is when NFP is set; that clears the status selection.
            Me.cmbStatus.SelectedIndex = cmbStatus.FindString("<todos os status>")

            ' Blanking both keys stops later activations from resetting the user's filters to this
            ' competence.
            Funcoes.INIWrite(strNomeIni, "MALOTE", "CompetenciaVindaMalote", "")
            Funcoes.INIWrite(strNomeIni, "MALOTE", "TipoDOC", "")

            ' The refresh handler is called directly, reusing the activation event args.
            Me.btnRefresh_Click(Me.btnRefresh, e)

        End If


    End Sub

    Private Sub frmNF_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The progress label is hidden so it does not stay visible while the form closes.
        lblStatusProgressBar.Visible = False
    End Sub

    Private Sub frmNFE_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The text "01/MM/yyyy" is parsed with CDate to get the first day of the current month.
        Me.txtDe.Value = CDate("01/" & Format(Now, "MM/yyyy"))
        ' Formatting through "dd/MM/yyyy" drops the time part, leaving today at midnight.
        Me.txtAte.Value = CDate(Format(Now, "dd/MM/yyyy"))

        ' The header grid builds its columns from the data source, while the items grid keeps only
        ' its designer-defined columns.
        DataGridView1.AutoGenerateColumns = True
        DataGridItens.AutoGenerateColumns = False

        Funcoes.CriaComboUF(Me.cmbUF, False)
        Funcoes.CriaComboUF(Me.cmbRetiradaUF, True)
        Funcoes.CriaComboUF(Me.cmbExportaUF, True)
        Funcoes.CriaComboUF(Me.cmbEntregaUF, True)
        Funcoes.CriaComboUF(Me.cmbC112_UF, False)

        Dim C112_COD_DA As New ComboItem
        C112_COD_DA.add("0-Documento Estadual Arrecadação", "0")
        C112_COD_DA.add("1–GNRE", "1")
        C112_COD_DA.Bind(cmbC112_COD_DA)


        Funcoes.CriaComboCFOP(cmbCFOP, String.Empty, False, My.Settings.ConnectionStringDB)
        Funcoes.CriaComboFinalidadeNFE(cmbFinalidadeNFE)

        ' Close does not end this handler, so Exit Sub is needed to skip the rest of the setup.
        If Me.cmbCFOP.Items.Count = 0 Then
            MsgBox("Tabela de CFOP Não Atualizada. Entre No Menu Arquivos / Ferramentas e Execute a Opção 'Atualizar Tabela de CFOPs'", MsgBoxStyle.Critical, "MENSAGEM")
            btnSair_Click(sender, e)
            Exit Sub
        End If

        Me.cmbIndPres.Items.Clear()
        Me.cmbIndPres.Items.Add("0-Não se Aplica")
        Me.cmbIndPres.Items.Add("1-Operação Presencial")
        Me.cmbIndPres.Items.Add("2-Operação não Presencial (Internet)")
        Me.cmbIndPres.Items.Add("3-Operação não Presencial (Teleatend)")
        Me.cmbIndPres.Items.Add("4-NFC-e em Operação Entrega Domicílio")
        Me.cmbIndPres.Items.Add("5-Operação presencial, fora Estabelec")
        Me.cmbIndPres.Items.Add("9-Operação não Presencial (Outros)")

        Me.cmbIndFinal.Items.Clear()
        Me.cmbIndFinal.Items.Add("0-Normal")
        Me.cmbIndFinal.Items.Add("1-Cons. Final")

        Me.cmbStatus.Items.Clear()
        Me.cmbStatus.Items.Add("4-Processadas pela SEFAZ")
        Me.cmbStatus.Items.Add("5-Denegadas pela SEFAZ")
        Me.cmbStatus.Items.Add("7-Canceladas Import. Portal Sefaz")
        Me.cmbStatus.Items.Add("C-Canceladas ainda sem XML")
        Me.cmbStatus.Items.Add("E-Canceladas via Evento")

        Funcoes.CriaComboIND_FRT(Me.cmbIND_FRT)
        Me.optEmitente.Visible = False
        Me.optDestinatario.Visible = False
        Me.optTerceiros.Visible = False
        Me.optSemFrete.Visible = False

        ' Val returns 0 for non-numeric text, so the X status is added unless the setting holds a
        ' nonzero number.
        If Val(My.Settings.ZALSALIXLight) = 0 Then
            Me.cmbStatus.Items.Add("X-Impedidas para o SPED")
        End If

        If Not NFP Then
            Me.cmbStatus.Items.Add("<todos os status>")
        End If

        ' Index 0 is always the first status added above, "4-Processadas pela SEFAZ".
        Me.cmbStatus.SelectedIndex = 0

        Me.cmbTipoMovimento.Items.Clear()
        Me.cmbTipoMovimento.Items.Add("<todos>")
        Me.cmbTipoMovimento.Items.Add("Saída")
        Me.cmbTipoMovimento.Items.Add("Entrada")
        Me.cmbTipoMovimento.SelectedIndex = cmbTipoMovimento.FindString("Entrada")

        If Me.cmbTipoMovimento.SelectedIndex = -1 Then
            Me.cmbTipoMovimento.SelectedIndex = 0
        End If

        If NFP Then
            Me.opcZALSALIX.Visible = False
            Me.SeparatorbtnOpcoes.Visible = False
            Me.cmbStatus.SelectedIndex = -1
            Me.cmbStatus.Enabled = False
            Me.cmbTipoMovimento.Items.RemoveAt(0)
            tabDadosNF.TabPages.Remove(tabEventos)
            tabDadosNF.TabPages.Remove(tabDocReferenciado)
            tabDadosNF.TabPages.Remove(tabTimeLine)
        End If

        ' If SelectRegistro fails, load ends here, and every control set further down keeps its
        ' designer state.
        Dim oCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)

        oCaixaEntrada.Identificacao = Me.Identificacao
        If Not oCaixaEntrada.SelectRegistro() Then
            Exit Sub
        End If

        OptanteSimplesNacional = oCaixaEntrada.OptanteSimplesNacional.Trim
        AssumirZerosPLU = oCaixaEntrada.AssumirZerosPLU
        ' Boolean flags are stored as "S"/"N" strings.
        Manifestacao = IIf(oCaixaEntrada.Manifestacao, "S", "N")
        CodigoAcesso = oCaixaEntrada.CodigoAcesso
        Me.cmbFiltroValidacoes.Visible = False
        ImportarNotasBarradasProxDiaUtil = IIf(CBool(oCaixaEntrada.ImportarNotasBarradasProxDiaUtil), "S", "N")

        ' Both event-search buttons start hidden and are shown only when NFP is false.
        Me.sepBuscarEventosSefaz.Visible = False
        Me.btnBuscarEventosSefaz.Visible = False

        Me.sepBuscarEventosSefazZALSALIXLight.Visible = False
        Me.btnBuscarEventosSefazZALSALIXLight.Visible = False

        Me.sepSalvarComoMod1.Visible = False
        Me.btnSalvarComoMod1.Visible = False

        If Not NFP Then
            Me.cmbFiltroValidacoes.Visible = True

            Me.sepBuscarEventosSefazZALSALIXLight.Visible = True
            Me.btnBuscarEventosSefazZALSALIXLight.Visible = True

            Me.sepBuscarEventosSefaz.Visible = True
            Me.btnBuscarEventosSefaz.Visible = True
        End If

        Me.btnSalvaDocReferenciado.Visible = False

        Me.lblSeparador.Text = ""

        Me.ChkPorResponsabilidade.Visible = False

        ' Only the exact value "S" reveals the two manifestation checkboxes.
        If My.Settings.RespeitaDataLimite = "S" Then
            chkManifestacaoItWorks.Visible = True
            Me.ChkPorResponsabilidade.Visible = True
        End If

        Me.btnPlanilhaManifestAplicarFiltro.Visible = True

        ' A nonzero light setting swaps the option button, hides validation data and trims the
        ' Eventos tab and two other tabs.
        If Val(My.Settings.ZALSALIXLight) <> 0 Then
            Me.opcZALSALIX.Visible = False
            Me.opcZALSALIXLight.Visible = True
            Me.grpDadosValidacao.Visible = False

            AjustaTabEventosParaSyriTra()

            tabDadosNF.TabPages.Remove(tabDocReferenciado)
            tabDadosNF.TabPages.Remove(tabTimeLine)

        Else
            Me.opcZALSALIXLight.Visible = False
            Me.opcZALSALIX.Visible = True
        End If


        ' These fixed pixel positions override the designer layout of the date pickers.
        Me.txtDe.Left = 880
        Me.txtAte.Left = 970


        Me.btnCalcularGNRE.Visible = False
        ' Because Or does not short-circuit, the centralizer list is always queried; IndexOf >= 0
        ' tests whether the current centralizer is in that list.
        If Funcoes.UsuarioHomologacaoInterna(My.Settings.UsuarioLogin) _
           Or Identificacao = "11222333000181" Or Identificacao = "22333444000192" Or Identificacao = "33444555000103" Or Funcoes.LstCentralizadoresRenrirex("N", Nothing, My.Settings.ConnectionStringDB2).IndexOf(Me.MySettingsIDCentralizador) >= 0 Then
            Me.btnCalcularGNRE.Visible = True
        End If

        Me.btnMarcarReimportarSPED.Visible = False

        'NOTA MONITOR

        Dim objComboITemNotaMotivoInsucessoEntrega As New ComboItem
        ' Each value is the leading code of its text.
        objComboITemNotaMotivoInsucessoEntrega.add("1–Recebedor não encontrado", "1")
        objComboITemNotaMotivoInsucessoEntrega.add("2–Recusa do recebedor", "2")
        objComboITemNotaMotivoInsucessoEntrega.add("3–Endereço inexistente", "3")
        objComboITemNotaMotivoInsucessoEntrega.add("4–Outros (exige informar justificativa)", "4")

        objComboITemNotaMotivoInsucessoEntrega.Bind(Me.cmbMotivoInsucessoEntrega)

    End Sub

    ''' <summary>
    ''' The manifestation group is hidden and the events grid is enlarged to 350 pixels to use the
    ''' freed space.
    ''' </summary>
    Private Sub AjustaTabEventosParaSyriTra()
        grpManifestacao.Visible = False
        DataGridEventos.Height = 350
    End Sub

    ''' <summary>
    ''' Load also calls this handler directly when the CFOP table is empty.
    ''' </summary>
    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class
