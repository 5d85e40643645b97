''' <summary>
''' The service invoices (Série A) of one inbox: the month's notes in DataGridView1, the note picked
''' in the fields and its items in DataGridItens, all read, saved and deleted through NFServico
''' (A100/A170 when BaseSPED is True, the staging table Buffer_A100 when False). No database object
''' is made until a button or a grid row asks for one. ImportaViewConsinco saves, without the screen
''' being shown, the rows of the external view that the caller bound to DataGridView1.
''' </summary>
Public Class frmNFServico

    ' Set by the callers before Show/ShowDialog or ImportaViewConsinco.
    Public CaixaEntrada As String = ""
    Public NomeCaixaEntrada As String = ""
    Public BaseSPED As Boolean
    Public ConnectionStringSPED As String = ""
    Public TSPED As String = ""
    Public GCD As String = ""
    Public MySettingsPermNotaServico As String = ""
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsIDCentralizador As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsPathNFeXML As String = ""
    Public OpcaoCertificadoPublico As String = ""
    Public MySettingsCertificadoSerial As String = ""
    Public CodContribuicao As String = ""
    Public CodigoCidadeCaixaEntrada As String = ""
    Public InscricaoMunicipal As String = ""
    Public CodigoGenericoNFServicoPrestado As String = ""
    Public CodigoGenericoNFServicoContratado As String = ""
    Public CpfResponsavel As String = ""
    Public NomeResponsavel As String = ""
    Public EMailResponsavel As String = ""
    Public CodigoUsuario As String = ""
    Public CodigoContribuinte As String = ""
    Public NatRendPadraoR4080 As String = ""

    ' "I" for a note being typed after Novo, "A" for one loaded from the grid, "" for none.
    Private Acao As String = ""
    Private CombosPreenchidos As Boolean = False

    Private Sub frmNFServico_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtAno.Text = Format(Now, "yyyy")
        txtMes.Text = Format(Now, "MM")
        cmbTipoOperacao.SelectedIndex = 0
        ' Only a user holding the service-note permission ("S") may add, change or delete notes.
        btnNovo.Enabled = (MySettingsPermNotaServico = "S")
        btnSalvar.Enabled = (MySettingsPermNotaServico = "S")
        btnExcluir.Enabled = (MySettingsPermNotaServico = "S")
    End Sub

    ''' <summary>A data object for the month typed on the screen; the first one fills the note's combos.</summary>
    Private Function NovaNotaServico(ByVal Ano As String, ByVal Mes As String) As NFServico
        Dim Nota As New NFServico(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED,
                                  Ano, Mes, CaixaEntrada, TSPED)
        If Not CombosPreenchidos Then
            Nota.CriaTabelaIndicadorTipoOperacaoA100(cmbIND_OPER)
            Nota.CriaTabelaIndicadorEmitenteDocFiscalA100(cmbIND_EMIT)
            Nota.CriaTabelaCodigoSituacaoDocFiscalA100(cmbCOD_SIT)
            Nota.CriaTabelaIndicadorTipoPagamentoA100(cmbIND_PGTO)
            CombosPreenchidos = True
        End If
        Return Nota
    End Function

    Private Sub btnAtualizar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAtualizar.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim Nota As NFServico = NovaNotaServico(txtAno.Text, txtMes.Text)
            Nota.NUM_DOC = txtNumeroPesquisa.Text.Trim
            Dim DataSetNotas As New DataSet
            Nota.MontaDataSet(Mid(cmbTipoOperacao.Text, 1, 1), BaseSPED, DataSetNotas)
            DataGridView1.DataSource = DataSetNotas.Tables("Tabela")
            LimpaCampos()
            Acao = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 OrElse Not DataGridView1.Columns.Contains("NUM_DOC_EXCLUIR") Then Exit Sub
        Dim Linha As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim Nota As NFServico = NovaNotaServico(txtAno.Text, txtMes.Text)
            Nota.IND_OPER = Linha.Cells("IND_OPER").Value.ToString.Trim
            Nota.IND_EMIT = Linha.Cells("IND_EMIT").Value.ToString.Trim
            Nota.COD_PART = Linha.Cells("COD_PART").Value.ToString.Trim
            Nota.COD_SIT = Linha.Cells("COD_SIT").Value.ToString.Trim
            Nota.SER = Linha.Cells("SER").Value.ToString.Trim
            Nota.OSUB = Linha.Cells("SUB").Value.ToString.Trim
            ' NUM_DOC is shown converted to a number; the stored text is in NUM_DOC_EXCLUIR.
            Nota.NUM_DOC = Linha.Cells("NUM_DOC_EXCLUIR").Value.ToString.Trim
            Dim DataSetItens As New DataSet
            Nota.PopulaDadosGeralNF(DataSetItens, BaseSPED)
            MostraNota(Nota)
            Nota.CriaColunasDataGridItens(DataGridItens)
            DataGridItens.DataSource = DataSetItens.Tables("TabItens")
            Acao = "A"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnNovo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        Try
            Dim Nota As NFServico = NovaNotaServico(txtAno.Text, txtMes.Text)
            LimpaCampos()
            Nota.CriaColunasDataGridItens(DataGridItens)
            SelecionaCodigo(cmbIND_OPER, Mid(cmbTipoOperacao.Text, 1, 1))
            Acao = "I"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        If Acao.Length = 0 Then
            MsgBox("Selecione uma Nota na Lista ou Clique em Novo", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim Nota As NFServico = NovaNotaServico(txtAno.Text, txtMes.Text)
            LeCampos(Nota)
            Dim Mensagem As String = Nota.ConsistenciasItensGeral(DataGridItens)
            If Mensagem.Length <> 0 Then
                MsgBox(Mensagem.TrimEnd("|"c).Replace("|", vbCrLf), MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
            CopiaParticipante(Nota)
            Nota.SalvarNotaGeral(Acao, DataGridItens, False, False, BaseSPED, MySettingsUsuarioLogin)
            MsgBox("Nota Fiscal de Serviço Gravada!", MsgBoxStyle.Information, "MENSAGEM")
            btnAtualizar.PerformClick()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If Acao <> "A" Then
            MsgBox("Selecione uma Nota na Lista", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Confirma a Exclusão da Nota " & txtNUM_DOC.Text.Trim & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "MENSAGEM") <> MsgBoxResult.Yes Then Exit Sub
        Try
            Dim Nota As NFServico = NovaNotaServico(txtAno.Text, txtMes.Text)
            LeCampos(Nota)
            Nota.ExcluiRegistro(BaseSPED)
            btnAtualizar.PerformClick()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves every note of the rows bound to DataGridView1 (columns of the view
    ''' NAGV_NFSERVICOITWORKS, one row per item) into this inbox's notes: the rows of one note
    ''' (same year, month, operation, participant, situation, series, subseries and number) become
    ''' its items, and the note replaces the one stored under that key. A note that fails is
    ''' written, with its number and company, to LogErrosImportacaoConsinco.txt in the program
    ''' folder, and the next note goes on.
    ''' </summary>
    Public Sub ImportaViewConsinco()
        Dim PathLogErros As String = System.AppDomain.CurrentDomain.BaseDirectory & "LogErrosImportacaoConsinco.txt"
        Dim Tabela As DataTable = TabelaView()
        If Tabela Is Nothing Then Exit Sub

        Dim Notas As New Dictionary(Of String, List(Of DataRow))
        Dim Ordem As New List(Of String)
        For Each Linha As DataRow In Tabela.Rows
            Dim Chave As String = ""
            Try
                For Each Coluna As String In {"ANO", "MES", "IND_OPER", "COD_PART", "COD_SIT", "SER", "SUB", "NUM_DOC"}
                    Chave &= Linha(Coluna).ToString.Trim & "|"
                Next
            Catch ex As Exception
                GravaErroImportacao(PathLogErros, Linha, ex.Message)
                Continue For
            End Try
            If Not Notas.ContainsKey(Chave) Then
                Notas.Add(Chave, New List(Of DataRow))
                Ordem.Add(Chave)
            End If
            Notas(Chave).Add(Linha)
        Next

        For Each Chave As String In Ordem
            Dim Linhas As List(Of DataRow) = Notas(Chave)
            Try
                Dim GridItens As DataGridView = GridItensView(Linhas)
                Dim Nota As NFServico = New NFServico(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED,
                                                      Linhas(0)("ANO").ToString.Trim, Linhas(0)("MES").ToString.Trim, CaixaEntrada, TSPED)
                PreencheNotaView(Nota, Linhas(0))
                CopiaParticipante(Nota)
                ' modoBackground True: the stored note of the same key goes first, so a changed
                ' note of the view replaces it.
                Nota.SalvarNotaGeral("I", GridItens, False, True, BaseSPED, MySettingsUsuarioLogin)
            Catch ex As Exception
                GravaErroImportacao(PathLogErros, Linhas(0), ex.Message)
            End Try
        Next
    End Sub

    ''' <summary>The table bound to DataGridView1 (directly, or a DataSet with its DataMember).</summary>
    Private Function TabelaView() As DataTable
        If TypeOf DataGridView1.DataSource Is DataTable Then Return DataGridView1.DataSource
        If TypeOf DataGridView1.DataSource Is DataSet AndAlso DataGridView1.DataMember.Length <> 0 Then
            Return CType(DataGridView1.DataSource, DataSet).Tables(DataGridView1.DataMember)
        End If
        Return Nothing
    End Function

    Private Sub GravaErroImportacao(ByVal PathLogErros As String, ByVal Linha As DataRow, ByVal Erro As String)
        Dim Numero As String = If(Linha.Table.Columns.Contains("NUM_DOC"), Linha("NUM_DOC").ToString.Trim, "")
        IO.File.AppendAllText(PathLogErros, "Empresa: " & CaixaEntrada & " - " & NomeCaixaEntrada & " | Nota: " & Numero &
                              " | Erro: " & Erro & vbCrLf)
    End Sub

    ''' <summary>
    ''' The items of one note of the view, in a grid with the columns that SalvarNotaGeral reads.
    ''' The view has no COFINS amount column; the amount is then the base times the rate.
    ''' </summary>
    Private Function GridItensView(ByVal Linhas As List(Of DataRow)) As DataGridView
        Dim Colunas() As String = {"COD_ITEM", "DESCR_COMPL", "VL_ITEM", "VL_DESC", "NAT_BC_CRED", "IND_ORIG_CRED", "CST_PIS", "VL_BC_PIS",
                                   "ALIQ_PIS", "VL_PIS", "CST_COFINS", "VL_BC_COFINS", "ALIQ_COFINS", "VL_COFINS", "COD_CTA", "COD_CCUS"}
        Dim GridItens As New DataGridView
        GridItens.AllowUserToAddRows = False
        For Each Coluna As String In Colunas
            GridItens.Columns.Add(Coluna, Coluna)
        Next
        For Each Linha As DataRow In Linhas
            Dim VL_COFINS As String
            If Linha.Table.Columns.Contains("VL_COFINS") Then
                VL_COFINS = Linha("VL_COFINS").ToString.Trim
            Else
                VL_COFINS = Format(Val(Linha("VL_BC_COFINS").ToString.Replace(",", ".")) * Val(Linha("ALIQ_COFINS").ToString.Replace(",", ".")) / 100, "###########0.00")
            End If
            GridItens.Rows.Add(Linha("COD_PRODUTO").ToString.Trim, Linha("DESC_COMPL").ToString.Trim, Linha("VL_ITEM").ToString.Trim,
                               Linha("VL_DESC").ToString.Trim, Linha("NAT_BC_CRED").ToString.Trim, Linha("IND_ORIG_CRED").ToString.Trim,
                               Linha("CST_PIS").ToString.Trim, Linha("VL_BC_PIS").ToString.Trim, Linha("ALIQ_PIS").ToString.Trim,
                               Linha("VL_PIS").ToString.Trim, Linha("CST_COFINS").ToString.Trim, Linha("VL_BC_COFINS").ToString.Trim,
                               Linha("ALIQ_COFINS").ToString.Trim, VL_COFINS, Linha("COD_CTA").ToString.Trim, Linha("COD_CCUS").ToString.Trim)
        Next
        Return GridItens
    End Function

    ''' <summary>The note's fields from the view's first row of the note.</summary>
    Private Sub PreencheNotaView(ByVal Nota As NFServico, ByVal Linha As DataRow)
        Nota.IND_OPER = Linha("IND_OPER").ToString.Trim
        ' The view has no issuer column: a service the establishment renders (1) is its own
        ' issue (0), one it contracts (0) is issued by the other party (1).
        Nota.IND_EMIT = If(Nota.IND_OPER = "1", "0", "1")
        Nota.COD_PART = Linha("COD_PART").ToString.Trim
        Nota.COD_SIT = Linha("COD_SIT").ToString.Trim
        Nota.SER = Linha("SER").ToString.Trim
        Nota.OSUB = Linha("SUB").ToString.Trim
        Nota.NUM_DOC = Linha("NUM_DOC").ToString.Trim
        Nota.CHV_NFSE = Linha("CHV_NFSE").ToString.Trim
        Nota.Discriminacao = Linha("OBS").ToString.Trim
        Nota.DT_DOC = Format(CDate(Linha("DT_EMIT")), "dd/MM/yyyy")
        Nota.DT_EXE_SERV = Format(CDate(Linha("DT_LANC")), "dd/MM/yyyy")
        Nota.DT_PGTO = If(IsDBNull(Linha("DATA_PAGTO")), Nota.DT_DOC, Format(CDate(Linha("DATA_PAGTO")), "dd/MM/yyyy"))
        Nota.VL_DOC = Linha("VL_DOC").ToString.Trim
        Nota.IND_PGTO = Linha("IND_PGTO").ToString.Trim
        Nota.VL_PIS_RET = Linha("VL_PIS_RET").ToString.Trim
        Nota.VL_COFINS_RET = Linha("VL_COFINS_RET").ToString.Trim
        Nota.VL_ISS = Linha("VL_ISS").ToString.Trim
        Nota.VL_IRRF_RET = Linha("VL_IRRF_RET").ToString.Trim
        Nota.VL_INSS_RET = Linha("VL_INSS_RET").ToString.Trim
        Nota.VL_CSLL_RET = Linha("VL_CSLL_RET").ToString.Trim
        Nota.Aliq_ISS = Linha("ALIQ_ISS").ToString.Trim
        Nota.Cod_Servico = Linha("COD_SERVICO").ToString.Trim
        Nota.COD_ATIV_ECON = Linha("COD_ATIV_ECON").ToString.Trim
        Nota.OrigemInformacao = Linha("ORIGEMINFORMACAO").ToString.Trim
        Nota.CodContribuicao = Linha("CODCONTRIBUICAO").ToString.Trim
        Nota.NatRecPIS = Linha("NATRECPIS").ToString.Trim
        Nota.NatRecCOFINS = Linha("NATRECCOFINS").ToString.Trim
        Nota.CodCred = Linha("CODCRED").ToString.Trim
    End Sub

    ''' <summary>The participant's stored data go with the note, so that saving it keeps them.</summary>
    Private Sub CopiaParticipante(ByVal Nota As NFServico)
        Dim Part As New TORROREXFuncoes.Participante(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED)
        Part.PesquisaDadosParticipante(Nota.COD_PART)
        Nota.RazaoSocial = Part.RazaoSocial
        Nota.IE = Part.IE
        Nota.UFPart = Part.UF
        Nota.Suframa = Part.Suframa
        Nota.CodMunicipio = Part.CodigoCidade
        Nota.CodPais = Part.CodigoPais
    End Sub

    Private Sub MostraNota(ByVal Nota As NFServico)
        SelecionaCodigo(cmbIND_OPER, Nota.IND_OPER)
        SelecionaCodigo(cmbIND_EMIT, Nota.IND_EMIT)
        SelecionaCodigo(cmbCOD_SIT, Nota.COD_SIT)
        SelecionaCodigo(cmbIND_PGTO, Nota.IND_PGTO)
        txtCOD_PART.Text = Nota.COD_PART
        txtSER.Text = Nota.SER
        txtSUB.Text = Nota.OSUB
        txtNUM_DOC.Text = Nota.NUM_DOC
        txtCHV_NFSE.Text = Nota.CHV_NFSE
        txtDT_DOC.Text = Nota.DT_DOC
        txtDT_EXE_SERV.Text = Nota.DT_EXE_SERV
        txtDT_PGTO.Text = Nota.DT_PGTO
        txtVL_DOC.Text = Nota.VL_DOC
        txtVL_ISS.Text = Nota.VL_ISS
        txtAliq_ISS.Text = Nota.Aliq_ISS
        txtCod_Servico.Text = Nota.Cod_Servico
        txtVL_PIS_RET.Text = Nota.VL_PIS_RET
        txtVL_COFINS_RET.Text = Nota.VL_COFINS_RET
        txtVL_IRRF_RET.Text = Nota.VL_IRRF_RET
        txtVL_INSS_RET.Text = Nota.VL_INSS_RET
        txtVL_CSLL_RET.Text = Nota.VL_CSLL_RET
        txtISS_RET.Text = Nota.ISS_RET
        txtCOD_ATIV_ECON.Text = Nota.COD_ATIV_ECON
        txtDiscriminacao.Text = Nota.Discriminacao
    End Sub

    Private Sub LeCampos(ByVal Nota As NFServico)
        Nota.IND_OPER = CodigoCombo(cmbIND_OPER)
        Nota.IND_EMIT = CodigoCombo(cmbIND_EMIT)
        Nota.COD_SIT = CodigoCombo(cmbCOD_SIT)
        Nota.IND_PGTO = CodigoCombo(cmbIND_PGTO)
        Nota.COD_PART = txtCOD_PART.Text.Trim
        Nota.SER = txtSER.Text.Trim
        Nota.OSUB = txtSUB.Text.Trim
        Nota.NUM_DOC = txtNUM_DOC.Text.Trim
        Nota.CHV_NFSE = txtCHV_NFSE.Text.Trim
        Nota.DT_DOC = txtDT_DOC.Text.Trim
        Nota.DT_EXE_SERV = txtDT_EXE_SERV.Text.Trim
        Nota.DT_PGTO = txtDT_PGTO.Text.Trim
        Nota.VL_DOC = txtVL_DOC.Text.Trim
        Nota.VL_ISS = txtVL_ISS.Text.Trim
        Nota.Aliq_ISS = txtAliq_ISS.Text.Trim
        Nota.Cod_Servico = txtCod_Servico.Text.Trim
        ' An empty service code takes the inbox's generic code for rendered or contracted services.
        If Nota.Cod_Servico.Length = 0 Then
            Nota.Cod_Servico = If(Nota.IND_OPER = "1", CodigoGenericoNFServicoPrestado, CodigoGenericoNFServicoContratado)
        End If
        Nota.VL_PIS_RET = txtVL_PIS_RET.Text.Trim
        Nota.VL_COFINS_RET = txtVL_COFINS_RET.Text.Trim
        Nota.VL_IRRF_RET = txtVL_IRRF_RET.Text.Trim
        Nota.VL_INSS_RET = txtVL_INSS_RET.Text.Trim
        Nota.VL_CSLL_RET = txtVL_CSLL_RET.Text.Trim
        Nota.ISS_RET = txtISS_RET.Text.Trim
        Nota.COD_ATIV_ECON = txtCOD_ATIV_ECON.Text.Trim
        Nota.Discriminacao = txtDiscriminacao.Text.Trim
        Nota.CodContribuicao = CodContribuicao
    End Sub

    Private Sub LimpaCampos()
        For Each Controle As Control In Me.Controls
            If TypeOf Controle Is TextBox AndAlso Controle IsNot txtAno AndAlso Controle IsNot txtMes AndAlso Controle IsNot txtNumeroPesquisa Then Controle.Text = ""
        Next
        For Each Combo As ComboBox In {cmbIND_OPER, cmbIND_EMIT, cmbCOD_SIT, cmbIND_PGTO}
            Combo.SelectedIndex = -1
        Next
        DataGridItens.DataSource = Nothing
        DataGridItens.Columns.Clear()
    End Sub

    ''' <summary>The code before the hyphen of the item chosen ("0-À vista" gives "0").</summary>
    Private Shared Function CodigoCombo(ByVal Combo As ComboBox) As String
        Return Combo.Text.Split("-"c)(0).Trim
    End Function

    Private Shared Sub SelecionaCodigo(ByVal Combo As ComboBox, ByVal Codigo As String)
        Combo.SelectedIndex = -1
        For i As Integer = 0 To Combo.Items.Count - 1
            If Combo.Items(i).ToString.StartsWith(Codigo & "-") Then Combo.SelectedIndex = i
        Next
    End Sub

End Class
