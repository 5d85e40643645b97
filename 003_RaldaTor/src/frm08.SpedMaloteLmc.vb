Partial Public Class frm08
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the screen for the inbox chosen on the menu (Identificacao): reads its row of
    ''' TORROREXCaixaEntrada into the fields the pieces read (name, address, conversion rules,
    ''' default use of the incoming products, ECF storage), and fills the model and movement combos.
    ''' </summary>
    Private Sub frm08_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Caixa As New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)
        Caixa.Identificacao = Identificacao
        If Identificacao.Trim.Length <> 0 AndAlso Caixa.SelectRegistro() Then
            CaixaEntradaNome = Caixa.Nome
            CaixaEntradaIE = Caixa.IE
            CaixaEntradaCidade = Caixa.Cidade
            CaixaEntradaUF = Caixa.UF
            CaixaEntradaFone = Caixa.Telefone
            CaixaEntradaEndereco = Caixa.Endereco
            CaixaEntradaNro = Caixa.Nro
            CaixaEntradaComplemento = Caixa.Complemento
            CaixaEntradaBairro = Caixa.Bairro
            CaixaEntradaCEP = Caixa.CEP
            CaixaEntradaContato = Caixa.Contato
            NomeRegraConversaoICMS = Caixa.NomeRegraConversaoICMS
            NomeRegraConversaoIPI = Caixa.NomeRegraConversaoIPI
            NomeRegraConversaoPISCOFINS = Caixa.NomeRegraConversaoPISCOFINS
            RegraConversaoCadProdutos = Caixa.RegraConversaoCadProdutos
            AliqPISDefault = Caixa.AliqPISDefault
            AliqCOFINSDefault = Caixa.AliqCOFINSDefault
            DefaulUsoNFEntrada = Caixa.DefaulUsoNFEntrada
            If Caixa.OptanteSimplesNacional.Trim.Length <> 0 Then OptanteSimplesNacional = Caixa.OptanteSimplesNacional
            IndAtiv = Caixa.IndAtiv
            vTipoArmazenagemECF = Caixa.TipoArmazenagemECF
            vTemECF = Caixa.ECF
            vTORROREXWeb = Caixa.TORROREXWeb
        End If
        lblNomeRegraConversaoICMS.Text = "Regra ICMS: " & If(NomeRegraConversaoICMS, "")
        lblNomeRegraConversaoIPI.Text = "Regra IPI: " & If(NomeRegraConversaoIPI, "")
        lblNomeRegraConversaoPISCOFINS.Text = "Regra PIS/COFINS: " & If(NomeRegraConversaoPISCOFINS, "")

        cmbModelo.Items.Clear()
        cmbModelo.Items.AddRange(New Object() {"NFe", "NF", "CTe", "CTe+NFe", "CTe+NFe+NF3e", "NF3e", "NFCom", "NFC", "SAT", "ECF"})
        cmbTipoMovimento.Items.Clear()
        cmbTipoMovimento.Items.AddRange(New Object() {"Entradas", "Saídas"})
        cmbModelo.SelectedIndex = 0
        cmbTipoMovimento.SelectedIndex = 0
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Há Registros Listados Para Exportar", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Funcoes.ExportToExcel(DataGridView1, "", False, False)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The export formats of the chosen model: the XML files (with or without the DANFE/DACTE PDF)
    ''' for the electronic documents, the PROSOFT and SINTEGRA layouts for NF-e and ECF, and the
    ''' TOTALCONTROL integration for the ECF.
    ''' </summary>
    Private Sub CarregaComboSistema()
        cmbSistema.Items.Clear()
        Select Case cmbModelo.Text
            Case "NFe"
                cmbSistema.Items.AddRange(New Object() {"XML", "XML + PDF", "PROSOFT", "SINTEGRA"})
            Case "ECF"
                cmbSistema.Items.AddRange(New Object() {"PROSOFT", "SINTEGRA", "TOTALCONTROL"})
            Case "CTe", "CTe+NFe", "CTe+NFe+NF3e"
                cmbSistema.Items.AddRange(New Object() {"XML", "XML + PDF"})
            Case Else
                cmbSistema.Items.Add("XML")
        End Select
        If cmbSistema.Items.Count <> 0 Then cmbSistema.SelectedIndex = 0
    End Sub

    ''' <summary>The validation-date filter serves the NF-e and CT-e received (entradas) only.</summary>
    Private Sub AjustaPanelFiltro()
        pnlFiltroValidacao.Visible = Mid(cmbTipoMovimento.Text, 1, 1) = "E" AndAlso cmbModelo.Text.StartsWith("CTe") OrElse
                                     Mid(cmbTipoMovimento.Text, 1, 1) = "E" AndAlso cmbModelo.Text = "NFe"
    End Sub

    ''' <summary>
    ''' The issue-date search serves the NF-e only; the period of the other models is their
    ''' movement date, and a new model starts from a cleared grid.
    ''' </summary>
    Private Sub AjustaCamposData()
        chkUsaDataEmissao.Visible = (cmbModelo.Text = "NFe")
        If Not chkUsaDataEmissao.Visible Then chkUsaDataEmissao.Checked = False
        DataGridView1.Columns.Clear()
        AjustaPanelFiltro()
    End Sub

    ''' <summary>
    ''' SINTEGRA records 10 (the informant and the period, txtDe to txtAte) and 11 (its address and
    ''' contact) of the inbox, as two lines.
    ''' </summary>
    Private Function RetornaRegistro10_11() As String
        Dim Registro As String = "10"
        Registro += Funcoes.MyRight("00000000000000" & Identificacao.Trim, 14)
        Registro += (If(CaixaEntradaIE, "").Trim & Space(14)).Substring(0, 14)
        Registro += If(CaixaEntradaNome, "").Trim.PadRight(35).Substring(0, 35)
        Registro += If(CaixaEntradaCidade, "").Trim.PadRight(30).Substring(0, 30)
        Registro += (If(CaixaEntradaUF, "") & Space(2)).Substring(0, 2)
        Registro += Format(Val(If(CaixaEntradaFone, "").Trim), "0000000000")
        Registro += Format(txtDe.Value, "yyyyMMdd")
        Registro += Format(txtAte.Value, "yyyyMMdd")
        Registro += "3"
        Registro += "3"
        Registro += "1"
        Registro += vbCrLf
        Registro += "11"
        Registro += If(CaixaEntradaEndereco, "").Trim.PadRight(34).Substring(0, 34)
        Registro += Format(Val(If(CaixaEntradaNro, "").Trim), "00000").Substring(0, 5)
        Registro += If(CaixaEntradaComplemento, "").Trim.PadRight(22).Substring(0, 22)
        Registro += If(CaixaEntradaBairro, "").Trim.PadRight(15).Substring(0, 15)
        Registro += If(CaixaEntradaCEP, "").Trim.PadRight(8).Substring(0, 8)
        Registro += If(CaixaEntradaContato, "").Trim.PadRight(28).Substring(0, 28)
        Registro += Format(Val(If(CaixaEntradaFone, "").Trim), "000000000000")
        Return Registro
    End Function

    ''' <summary>
    ''' The auxiliary billing map of the NFC-e (PrRFDNFCMapa): its first table holds the days and
    ''' series, the second the totals per series. A special ICMS regime ("S" or True) prints the
    ''' second rate as 4.5%.
    ''' </summary>
    Private Sub MapaResumoNFC(ByVal DT As DataSet, ByVal Ano As String, ByVal Mes As String, ByVal CaixaEntrada As String, ByVal NomeCaixaEntrada As String, ByVal IE As String, ByVal Endereco As String, ByVal RegimeEspecialICMS2 As String)
        Dim Principal As New TorreNo.Relatorio.MapaResumoDataTable
        Dim PorSerie As New TorreNo.Relatorio.MapaResumoSubDataTable
        MapaResumoRelatorio.Preencher(Principal, DT.Tables(0), CaixaEntrada, NomeCaixaEntrada)
        If DT.Tables.Count > 1 Then MapaResumoRelatorio.Preencher(PorSerie, DT.Tables(1), CaixaEntrada, NomeCaixaEntrada)
        Dim Especial As Boolean = RegimeEspecialICMS2 = "S" OrElse RegimeEspecialICMS2 = CStr(True)
        MapaResumoRelatorio.Mostrar(New TORROREXFuncoes.rptNFC_MapaResumo, "rptSAT_MapaResumoSUB.rpt", Principal, PorSerie,
                                    "5 - Relatório Auxiliar de Faturamento NFC", CaixaEntrada, NomeCaixaEntrada, IE, Endereco,
                                    Mes & "/" & Ano, If(Especial, "4.5%", "3.20%"), "")
    End Sub

    ''' <summary>
    ''' The statuses checked on the status menu, as the listings take them: 4 processed by the
    ''' SEFAZ, 7 cancelled (portal), E cancelled by event, W imported from the web portal, 5
    ''' denied; the general extraction (G) lists every status.
    ''' </summary>
    Public Shared Function StatusMarcados(ByVal Status4 As Boolean, ByVal Status7 As Boolean, ByVal StatusE As Boolean, ByVal StatusW As Boolean,
                                          ByVal ExtracaoGeral As Boolean, ByVal Denegadas As Boolean) As List(Of String)
        If ExtracaoGeral Then Return New List(Of String) From {"G"}
        Dim Lista As New List(Of String)
        If Status4 Then Lista.Add("4")
        If Status7 Then Lista.Add("7")
        If StatusE Then Lista.Add("E")
        If StatusW Then Lista.Add("W")
        If Denegadas Then Lista.Add("5")
        Return Lista
    End Function

    ''' <summary>The NF-e manifestation events (their event type codes) whose filters are checked.</summary>
    Private Function ManifestacoesMarcadas() As String
        Dim Lista As New List(Of String)
        If optFiltroManifestacaoConfirmacao.Checked Then Lista.Add("210200")
        If optFiltroManifestacaoCiencia.Checked Then Lista.Add("210210")
        If optFiltroManifestacaoDesconhecimento.Checked Then Lista.Add("210220")
        If optFiltroManifestacaoNaoRealizada.Checked Then Lista.Add("210240")
        Return String.Join(",", Lista)
    End Function

    ''' <summary>
    ''' The validation filter of the NF-e listed: the validated ones (StatusConsultaNFe other than
    ''' "N"), the ones not validated ("N"), or all when both or neither are checked.
    ''' </summary>
    Public Shared Function FiltroValidacao(ByVal Validadas As Boolean, ByVal NaoValidadas As Boolean) As String
        If Validadas = NaoValidadas Then Return ""
        Return If(Validadas, "StatusConsultaNFe <> 'N'", "StatusConsultaNFe = 'N'")
    End Function

    ''' <summary>
    ''' Lists the documents of the inbox of the chosen model and movement in the period, with the
    ''' statuses, validation, manifestation, use and optional filters of the status menu: one
    ''' listing per checked status, put together in the grid.
    ''' </summary>
    Private Sub btnConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultar.Click
        Dim TipoMovimento As String = Mid(cmbTipoMovimento.Text, 1, 1)
        Dim De As String = Format(txtDe.Value, "dd/MM/yyyy")
        Dim Ate As String = Format(txtAte.Value, "dd/MM/yyyy")
        Dim Numero As String = txtFiltroNumeroNFE.Text.Trim
        Dim Razao As String = txtFiltroRazaoSocialEmitente.Text.Trim
        Dim Status As List(Of String) = StatusMarcados(mnuStatus4.Checked, mnuStatus7.Checked, mnuStatusE.Checked, mnuStatusW.Checked, mnuExtracaoGeral.Checked, mnuDenegadas.Checked)
        If Status.Count = 0 AndAlso (cmbModelo.Text.StartsWith("NFe") OrElse cmbModelo.Text.StartsWith("CTe")) Then
            MsgBox("Selecione ao Menos um Status", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Resultado As New DataSet
            Select Case cmbModelo.Text
                Case "NFe", "CTe", "CTe+NFe", "CTe+NFe+NF3e"
                    Dim TipoData As String = If(chkUsaDataEmissao.Checked OrElse mnuFiltrarPorDataDeEmissao.Checked, "E", "S")
                    Dim Uso As String = If(FiltrarUsoConsumoAtivo.Checked AndAlso cmbFiltroUsoItem.Text.Trim.Length > 0, Mid(cmbFiltroUsoItem.Text.Trim, 1, 1), "0")
                    For Each Codigo As String In Status
                        If cmbModelo.Text = "NFe" Then
                            Dim Arquivo As New ArquivoNFE
                            Arquivo.PopulaGridNotasIntFiscal(DataGridView1, txtDe, "1", Codigo, "", Numero, My.Settings.NotaFiscalSQL, Identificacao, De, Ate,
                                                             TipoMovimento, BAK, True, Razao, optFiltrarXMLAindaNaoIntegrados.Checked, ManifestacoesMarcadas(), TipoData, Uso)
                        ElseIf cmbModelo.Text = "CTe" Then
                            Dim Arquivo As New ArquivoCTE
                            Arquivo.PopulaGrid(DataGridView1, Identificacao, Codigo, TipoMovimento, "57", "1", De, Ate, True, Numero, Razao, "")
                        Else
                            Dim Arquivo As New ArquivoCTE
                            Arquivo.PopulaGridCTENFEIntFiscal(DataGridView1, txtDe, "1", Codigo, Codigo, "", Numero, My.Settings.NotaFiscalSQL, Identificacao, De, Ate,
                                                              TipoMovimento, BAK, True, Razao, optFiltrarXMLAindaNaoIntegrados.Checked, ManifestacoesMarcadas(), TipoData)
                        End If
                        JuntaResultado(Resultado)
                    Next
                    If cmbModelo.Text = "CTe+NFe+NF3e" Then
                        Dim NF3e As New ArquivoNF3e
                        NF3e.PopulaGridNF3eIntFiscal(DataGridView1, Identificacao, De, Ate, TipoMovimento, Razao, Numero)
                        JuntaResultado(Resultado)
                    End If
                Case "NF"
                    Dim Arquivo As New ArquivoNF1
                    Arquivo.PopulaGridNotas(DataGridView1, txtDe, True, My.Settings.NotaFiscalSQL, Identificacao, "", Numero, True, De, Ate, TipoMovimento)
                    JuntaResultado(Resultado)
                Case "NF3e"
                    Dim Arquivo As New ArquivoNF3e
                    Arquivo.PopulaGridNF3eIntFiscal(DataGridView1, Identificacao, De, Ate, TipoMovimento, Razao, Numero)
                    JuntaResultado(Resultado)
                Case "NFCom"
                    Dim Arquivo As New ArquivoNFCom
                    Arquivo.PopulaGridNFComIntFiscal(DataGridView1, Identificacao, De, Ate, TipoMovimento, Razao, Numero)
                    JuntaResultado(Resultado)
                Case "NFC"
                    Dim Arquivo As New ArquivoNFC
                    Arquivo.PopulaGridNotasNova(DataGridView1, If(Status.Count = 1, Status(0), "<"), "", Numero, Identificacao, De, Ate)
                    JuntaResultado(Resultado)
                Case "SAT"
                    Dim Series As List(Of String) = lstFiltrosSATs.SelectedItems.Cast(Of Object)().Select(Function(i) i.ToString).ToList
                    If Series.Count = 0 Then Series.Add("")
                    For Each Serie As String In Series
                        Dim Arquivo As New ArquivoSAT
                        Arquivo.PopulaGridSAT(DataGridView1, Identificacao, If(Status.Count = 1, Status(0), "<"), Serie, Numero, txtDe.Value, txtAte.Value)
                        JuntaResultado(Resultado)
                    Next
                Case "ECF"
                    Dim Arquivo As New Arquivos
                    Arquivo.Identificacao = Identificacao
                    Arquivo.DataDe = De
                    Arquivo.DataAte = Ate
                    Arquivo.PopulaGrid(DataGridView1, "<todos números>", False, False, False, False, False)
                    JuntaResultado(Resultado)
            End Select
            DataGridView1.DataSource = Nothing
            DataGridView1.Columns.Clear()
            If Resultado.Tables.Count = 0 Then Exit Try
            Dim Filtros As New List(Of String)
            If Resultado.Tables(0).Columns.Contains("StatusConsultaNFe") Then
                Dim Validacao As String = FiltroValidacao(optFiltroNFEValidadas.Checked, optFiltroNFENaoValidadas.Checked)
                If Validacao.Length > 0 Then Filtros.Add(Validacao)
            End If
            For Each Filtro As KeyValuePair(Of String, String) In {New KeyValuePair(Of String, String)("CFOP", txtFiltroCFOP.Text),
                                                                  New KeyValuePair(Of String, String)("CNPJCPFEmitente", txtFiltroCNPJCPFEmitente.Text),
                                                                  New KeyValuePair(Of String, String)("FinalPrestacaoCidade", txtFiltroFinalPrestacaoCidade.Text)}
                If Filtro.Value.Trim.Length > 0 AndAlso Resultado.Tables(0).Columns.Contains(Filtro.Key) Then
                    Filtros.Add("Convert([" & Filtro.Key & "], 'System.String') LIKE '" & Filtro.Value.Trim.Replace("'", "''").Replace("*", "%") & "'")
                End If
            Next
            Resultado.Tables(0).DefaultView.RowFilter = String.Join(" AND ", Filtros)
            DataGridView1.DataSource = Resultado
            DataGridView1.DataMember = Resultado.Tables(0).TableName
            DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            lblStatus.Text = DataGridView1.Rows.Count & " Registro(s)"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>Adds the rows the last listing put in the grid to the result of the consultation.</summary>
    Private Sub JuntaResultado(ByVal Resultado As DataSet)
        Dim Tabela As DataTable = Nothing
        If TypeOf DataGridView1.DataSource Is DataSet Then
            Tabela = CType(DataGridView1.DataSource, DataSet).Tables(If(DataGridView1.DataMember, ""))
        ElseIf TypeOf DataGridView1.DataSource Is DataTable Then
            Tabela = CType(DataGridView1.DataSource, DataTable)
        End If
        If Tabela Is Nothing Then Exit Sub
        If Resultado.Tables.Count = 0 Then
            Resultado.Tables.Add(Tabela.Copy)
        Else
            Resultado.Tables(0).Merge(Tabela, False, MissingSchemaAction.Add)
        End If
    End Sub

    ''' <summary>
    ''' Generates the chosen format of the selected documents in the folder chosen: the XML (and
    ''' the PDF) of the NF-e/CT-e/NFCom, the SINTEGRA file of the NF-e, the PROSOFT files of the
    ''' NF-e; the integration date is stamped on the documents generated.
    ''' </summary>
    Private Sub btnExecutar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecutar.Click
        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Selecione os Registros a Gerar", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If fbd.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim Pasta As String = fbd.SelectedPath.TrimEnd("\"c)
        My.Settings.Tela08UltimoFormato = cmbSistema.Text
        Try
            Select Case cmbModelo.Text & "|" & cmbSistema.Text
                Case "NFe|XML", "NFe|XML + PDF", "CTe+NFe|XML", "CTe+NFe|XML + PDF", "CTe+NFe+NF3e|XML", "CTe+NFe+NF3e|XML + PDF"
                    Dim Tabela As DataTable = CType(DataGridView1.DataSource, DataSet).Tables(DataGridView1.DataMember)
                    If Not Tabela.Columns.Contains("Modelo") Then Tabela.Columns.Add("Modelo", GetType(String), "'55'")
                    NFouCTE_MontaArquivoXML(Pasta & "\tmp.xml", False, True)
                Case "CTe|XML", "CTe|XML + PDF"
                    CTE_ProcessaArquivos(Pasta, False, True)
                Case "NFCom|XML"
                    NFCom_ProcessaArquivos(Pasta & "\tmp.xml", True)
                Case "NFe|SINTEGRA"
                    Dim Tab50, Tab51, Tab53, Tab54 As Integer
                    Dim Tab75 As DataTable = Nothing
                    MontaArquivoSINTEGRA_NF_(DataGridView1, Tab50, Tab51, Tab53, Tab54, Tab75, True, Pasta & "\SINTEGRA.TXT")
                Case "NFe|PROSOFT"
                    For Each Linha As DataGridViewRow In DataGridView1.SelectedRows
                        NF_MontarPROSOFTNFE(Pasta & "\NOTAS.TXT", Pasta & "\ITENS.TXT", Pasta & "\PRODUTOS.TXT", Pasta & "\TERCEIROS.TXT", Pasta & "\FATURAS.TXT",
                                            Linha.Cells("CNPJCPFEmitente").Value.ToString.Trim, Linha.Cells("Serie").Value.ToString.Trim, Linha.Cells("Numero").Value.ToString.Trim,
                                            Linha.Cells("NumeroNFE").Value.ToString.Trim, Linha.Cells("ChaveAcessoNFE").Value.ToString.Trim,
                                            NomeRegraConversaoICMS, NomeRegraConversaoIPI, NomeRegraConversaoPISCOFINS, RegraConversaoCadProdutos)
                    Next
                Case Else
                    MsgBox("Formato " & cmbSistema.Text & " Não Disponível Para o Modelo " & cmbModelo.Text, MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Sub
            End Select
            GravarDataHoraIntegracao()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private AjustandoStatus As Boolean = False

    ''' <summary>
    ''' The general extraction and the denied notes are listed alone: checking one of them unchecks
    ''' the other statuses, and checking a status unchecks them. The grid listed before is cleared.
    ''' </summary>
    Private Sub mnuStatus_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuStatus4.CheckedChanged, mnuStatus7.CheckedChanged, mnuStatusE.CheckedChanged, mnuStatusW.CheckedChanged, mnuExtracaoGeral.CheckedChanged, mnuDenegadas.CheckedChanged
        If AjustandoStatus Then Exit Sub
        Dim Item As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        AjustandoStatus = True
        Try
            If Item.Checked Then
                For Each Outro As ToolStripMenuItem In {mnuStatus4, mnuStatus7, mnuStatusE, mnuStatusW, mnuExtracaoGeral, mnuDenegadas}
                    If Outro Is Item Then Continue For
                    Dim Sozinho As Boolean = Item Is mnuExtracaoGeral OrElse Item Is mnuDenegadas OrElse Outro Is mnuExtracaoGeral OrElse Outro Is mnuDenegadas
                    If Sozinho Then Outro.Checked = False
                Next
            End If
        Finally
            AjustandoStatus = False
        End Try
        LimpaGrid()
    End Sub

    ''' <summary>The validation-date filter serves the validated NF-e only; the grid listed before is cleared.</summary>
    Private Sub optFiltroNFEValidacao_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optFiltroNFEValidadas.CheckedChanged, optFiltroNFENaoValidadas.CheckedChanged
        chkAplicarFiltroDataValidados.Enabled = optFiltroNFEValidadas.Checked
        If Not chkAplicarFiltroDataValidados.Enabled Then chkAplicarFiltroDataValidados.Checked = False
        LimpaGrid()
    End Sub

    ''' <summary>A new period clears the documents listed for the one before.</summary>
    Private Sub txtPeriodo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDe.ValueChanged, txtAte.ValueChanged
        LimpaGrid()
    End Sub

    Private Sub LimpaGrid()
        DataGridView1.DataSource = Nothing
        DataGridView1.Columns.Clear()
    End Sub

    ''' <summary>
    ''' Shows (or hides) the list of the inbox's SAT series; the series selected in it restrict the
    ''' SAT listing and the new SAT billing map.
    ''' </summary>
    Private Sub MnuFiltrosSATs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuFiltrosSATs.Click
        lstFiltrosSATs.Visible = Not lstFiltrosSATs.Visible
        If Not lstFiltrosSATs.Visible OrElse lstFiltrosSATs.Items.Count > 0 Then Exit Sub
        lstFiltrosSATs.BringToFront()
        Try
            Using Conexao As New OleDb.OleDbConnection(My.Settings.ConnectionStringDB)
                Dim Comando As New OleDb.OleDbCommand("select distinct nserieSAT from RFDSAT with (nolock) where CaixaEntrada = ? order by nserieSAT", Conexao)
                Comando.Parameters.AddWithValue("@CaixaEntrada", If(Identificacao, ""))
                Conexao.Open()
                Using Leitor As OleDb.OleDbDataReader = Comando.ExecuteReader
                    While Leitor.Read
                        lstFiltrosSATs.Items.Add(Leitor("nserieSAT").ToString.Trim)
                    End While
                End Using
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    ''' <summary>
    ''' The new auxiliary billing map of the SAT: recalculated as the map of item 1, restricted to
    ''' the series selected in the SAT filter; "Somente Totais" prints the totals per series only.
    ''' </summary>
    Private Sub btnRelAuxFaturamentoSAT_Novo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRelAuxFaturamentoSAT_Novo.Click, btnRelAuxFaturamentoSAT_Novo_Totais.Click
        If MsgBox("Deseja Gerar o Relatório Auxiliar de Faturamento SAT ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        Try
            Dim Quebras As String = ""
            Dim Calculo As New Arquivos
            Calculo.Identificacao = Identificacao
            Calculo.DataMovimento = txtDe.Text
            Calculo.DataMovimentoAte = txtAte.Text
            Calculo.RecalcularSATFaturamento(Quebras)
            Me.Cursor = Cursors.WaitCursor
            Dim Mapa As New ArquivoSAT
            Mapa.PopulaGridMapaSAT(DataGridView1, Identificacao, txtDe.Text, txtAte.Text, CaixaEntradaEndereco, CaixaEntradaIE, CaixaEntradaNome, Quebras,
                                   lstFiltrosSATs.SelectedItems.Cast(Of Object)().Select(Function(i) i.ToString).ToList, sender Is btnRelAuxFaturamentoSAT_Novo_Totais)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "MENSAGEM")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Copies the NF-e listed (PopulaGridNotasIntFiscal's columns) into the RelNFe table of the
    ''' NF-e reports; a column the listing lacks leaves its field empty.
    ''' </summary>
    Public Shared Function TabelaRelNFe(ByVal Grid As DataGridView) As TorreNo.Relatorio.RelNFeDataTable
        Dim Tabela As New TorreNo.Relatorio.RelNFeDataTable
        Tabela.Namespace = "RelNFe"
        Dim Valor = Function(Linha As DataGridViewRow, Coluna As String) As String
                        If Not Grid.Columns.Contains(Coluna) Then Return ""
                        Return If(Linha.Cells(Coluna).Value, "").ToString.Trim
                    End Function
        For Each Linha As DataGridViewRow In Grid.Rows
            If Linha.IsNewRow Then Continue For
            Dim R As TorreNo.Relatorio.RelNFeRow = Tabela.NewRelNFeRow
            R.ModeloDocumento = If(Valor(Linha, "Modelo").Length = 0, "55", Valor(Linha, "Modelo"))
            R.Serie = Valor(Linha, "Serie")
            R.Numero = Valor(Linha, "Numero")
            If IsDate(Valor(Linha, "DataEmissao")) Then R.DataEmissao = Format(CDate(Valor(Linha, "DataEmissao")), "dd/MM/yyyy")
            R.CnpjCpf = Valor(Linha, "CnpjCpf")
            R.RazaoSocial = Mid(Valor(Linha, "RazaoSocial"), 1, 25).ToUpper
            R.ValorTotal = CDec(Val(Valor(Linha, "ValorTotal").Replace(",", ".")))
            R.NumeroNFe = Valor(Linha, "NumeroNFE")
            R.ChaveAcessoNFe = Valor(Linha, "ChaveAcessoNFE")
            R.SeqRecepcao = Valor(Linha, "SeqRecepcao")
            R.AmbienteSubmetido = Mid(Valor(Linha, "AmbienteSubmetido"), 1, 3).ToUpper
            R.UF = Valor(Linha, "UF")
            R.CodigoResposta = Valor(Linha, "CodigoResposta")
            R.MensagemResposta = Valor(Linha, "MensagemResposta").ToLower
            R.DataHoraRecibo = Valor(Linha, "DataHoraRecibo")
            R.ProtocoloSefaz = Valor(Linha, "ProtocoloSefaz")
            R.CNPJCPFEmitente = Valor(Linha, "CNPJCPFEmitente")
            R.RazaoSocialEmitente = Mid(Valor(Linha, "RazaoSocialEmitente"), 1, 25).ToUpper
            R.StatusConsultaNFe = Valor(Linha, "StatusConsultaNFe")
            R.CodigoDoEvento = Valor(Linha, "CodigoDoEvento")
            R.DescricaoEvento = Valor(Linha, "DescricaoEvento")
            If IsDate(Valor(Linha, "DataEntradaSaidaApuracao")) Then R.DataHoraConsultaNFe = Format(CDate(Valor(Linha, "DataEntradaSaidaApuracao")), "dd/MM/yyyy")
            Tabela.Rows.Add(R)
        Next
        Return Tabela
    End Function

    ''' <summary>
    ''' Prints the NF-e listed: item 7 (entries validated) or 9 (exits), complete or simple layout,
    ''' with the inbox, the period and the statuses chosen, as the CT-e report of item 6 does.
    ''' </summary>
    Private Sub btnImprimirNFe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImprimirNFe_Entr_Val_Simpl.Click, btnImprimirNFe_Entr_Val_Compl.Click, btnImprimirNFe_Saida_Val_Simpl.Click, btnImprimirNFe_Saida_Val_Compl.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Existem Registros Relacionados para a Impressão", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If mnuExtracaoGeral.Checked Then
            MsgBox("Impressão Não é Valida Para a Opção 'Extração Geral'", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Dim Nome As String = CType(sender, ToolStripMenuItem).Name
        Dim Entrada As Boolean = Nome.Contains("_Entr_")
        Dim Simples As Boolean = Nome.EndsWith("_Simpl")
        If MsgBox("Deseja imprimir a relação das NFe(s) de " & If(Entrada, "Entrada validadas", "Saída") & "?", vbYesNo + vbQuestion, "MENSAGEM") = vbNo Then Exit Sub
        Try
            Dim Dados As New DataSet
            Dados.Tables.Add(TabelaRelNFe(DataGridView1))
            Dim Relatorio As CrystalDecisions.CrystalReports.Engine.ReportClass
            If Entrada Then
                Relatorio = If(Simples, CType(New TORROREXFuncoes.rptNFe_Entr_Val_Simpl, CrystalDecisions.CrystalReports.Engine.ReportClass), New TORROREXFuncoes.rptNFe_Entr_Val)
            Else
                Relatorio = If(Simples, CType(New TORROREXFuncoes.rptNFe_Saida_Simpl, CrystalDecisions.CrystalReports.Engine.ReportClass), New TORROREXFuncoes.rptNFe_Saida)
            End If
            Relatorio.SetDataSource(Dados)
            Dim Status As String = String.Join(" / ", {If(mnuStatus4.Checked, "Processadas", ""), If(mnuStatusW.Checked, "Imp Portal Sefaz", ""),
                                                       If(mnuStatus7.Checked OrElse mnuStatusE.Checked, "Canceladas", ""), If(mnuDenegadas.Checked, "Denegadas", "")}.Where(Function(x) x.Length > 0))
            Dim Titulo As String = If(Entrada, "7 - Relação das NFEs de Entrada Validadas", "9 - Relação das NFEs de Saída") & If(Simples, " (Simples)", " (Completa)")
            Relatorio.DataDefinition.FormulaFields("Title").Text = "'" & Titulo & "'"
            Relatorio.DataDefinition.FormulaFields("CaixaEntrada").Text = "'( " & Identificacao & " ) - " & Replace(CaixaEntradaNome, "'", "''") & "'"
            Relatorio.DataDefinition.FormulaFields("Filtro").Text = "'" & If(Entrada, "Entrada Assumida Apuração: ", "Saída: ") & txtDe.Text & " até " & txtAte.Text & " - (" & Status & ")'"
            If chkAplicarFiltroDataValidados.Checked Then
                Relatorio.DataDefinition.FormulaFields("Filtro2").Text = "'Validadas Entre " & txtFiltroDeDataValidacao.Text & " até " & txtFiltroAteDataValidacao.Text & "'"
            Else
                Relatorio.DataDefinition.FormulaFields("Filtro2").Text = "'(Sem Período Específico de Validação) - " & txtFiltroDeDataValidacao.Text & " até " & txtFiltroAteDataValidacao.Text & "'"
            End If
            Dim Visualizador As New TorreNo.rptViewer
            Visualizador.rptDocument = Relatorio
            Visualizador.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

End Class
