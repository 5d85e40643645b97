''' <summary>
''' Members that the pieces of this screen call or that the designer's controls need, and that no
''' piece holds: the day range of the filter (txtDe/txtAte with the competence), the competence
''' change, the filter boxes, the column groups, the document lists of ECFs and SATs and the
''' alteration log of a grid row.
''' </summary>
Partial Public Class frmTurboSpedImpMovDOC

    ''' <summary>
    ''' The day range of the filter as "dd/MM/yyyy" dates of the chosen competence (Ano/Mes): an
    ''' empty txtDe takes the whole month, an empty or zero txtAte only the day in txtDe. Days past
    ''' the end of the month become its last day.
    ''' </summary>
    Private Sub DefineRangeDatas(ByRef DataInicial As String, ByRef DataFinal As String)
        Dim UltimoDia As Integer = Date.DaysInMonth(CInt(Val(Ano)), CInt(Val(Mes)))
        Dim DiaDe As Integer = CInt(Val(txtDe.Text))
        Dim DiaAte As Integer = CInt(Val(txtAte.Text))

        If DiaDe <= 0 Then
            DiaDe = 1
            DiaAte = UltimoDia
        ElseIf DiaAte <= 0 Then
            DiaAte = DiaDe
        End If
        If DiaDe > UltimoDia Then DiaDe = UltimoDia
        If DiaAte > UltimoDia Then DiaAte = UltimoDia
        If DiaAte < DiaDe Then DiaAte = DiaDe

        DataInicial = Format(DiaDe, "00") & "/" & Format(CInt(Val(Mes)), "00") & "/" & Format(CInt(Val(Ano)), "0000")
        DataFinal = Format(DiaAte, "00") & "/" & Format(CInt(Val(Mes)), "00") & "/" & Format(CInt(Val(Ano)), "0000")
    End Sub

    Private Sub txtDe_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDe.GotFocus
        txtDe.SelectAll()
    End Sub

    Private Sub txtAte_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAte.GotFocus
        txtAte.SelectAll()
    End Sub

    ''' <summary>A start day that is not a day of the competence is cleared (whole month).</summary>
    Private Sub txtDe_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDe.Leave
        If txtDe.Text.Trim.Length = 0 Then Exit Sub
        If Val(txtDe.Text) < 1 Or Val(txtDe.Text) > Date.DaysInMonth(txtCompetencia.Value.Year, txtCompetencia.Value.Month) Then
            txtDe.Text = ""
            txtAte.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Without a start day the end day is cleared; an end day past the month becomes the month's
    ''' last day; an end day before the start day is cleared (only the start day).
    ''' </summary>
    Private Sub txtAte_Leave_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAte.Leave, txtAte.LostFocus
        If txtDe.Text.Trim.Length = 0 Then
            txtAte.Text = ""
            Exit Sub
        End If
        If txtAte.Text.Trim.Length = 0 Then Exit Sub

        Dim UltimoDia As Integer = Date.DaysInMonth(txtCompetencia.Value.Year, txtCompetencia.Value.Month)
        If Val(txtAte.Text) > UltimoDia Then
            txtAte.Text = Format(UltimoDia, "00")
        End If
        If Val(txtDe.Text) > Val(txtAte.Text) Then
            txtAte.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' A new competence: Ano/Mes follow it, the day filter goes back to the first day, the grid
    ''' is cleared and OperacaoProibida is set again from the period's status (only an open
    ''' period, "A", and never on the historical server, allows changes).
    ''' </summary>
    Private Sub txtCompetencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompetencia.ValueChanged
        Mes = Format(txtCompetencia.Value.Month, "00")
        Ano = Format(txtCompetencia.Value.Year, "0000")
        ' The designer's own date (set while the screen is being built) changes only Ano/Mes.
        If Not Me.IsHandleCreated Then Exit Sub

        txtDe.Text = "01"
        txtAte.Text = ""

        OperacaoProibida = False
        Try
            Dim TSPEDCommon As New TORROREXFuncoes.TSPEDCompetencia(Diversos.ConnectionStringDB)
            Dim StatusEscrita As String = "", StatusEstoque As String = ""
            TSPEDCommon.RetornarStatusCompetencia(CaixaEntrada, Ano, Mes, StatusEscrita, StatusEstoque)
            If StatusEscrita <> "A" Then
                OperacaoProibida = True
            End If
        Catch ex As Exception
            OperacaoProibida = True
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

        If My.Settings.EstaServidorHistorico = "S" Then
            OperacaoProibida = True
        End If

        AjustaTabsBotoes()
    End Sub

    ''' <summary>Any filter box with text enables "Limpar Filtros".</summary>
    Private Sub txtFiltros_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAliqCOFINS.TextChanged, txtAliqFCP.TextChanged, txtAliqFCPST.TextChanged, txtAliqICMS.TextChanged, txtAliqIPI.TextChanged, txtAliqPIS.TextChanged, txtCFOP.TextChanged, txtCOD_CTA.TextChanged, txtCOD_PART.TextChanged, txtCOD_SIT.TextChanged, txtCSTIPI.TextChanged, txtCSTIcms.TextChanged, txtCSTPisCofins.TextChanged, txtCodAtivEcon.TextChanged, txtCodContribuicao.TextChanged, txtCodCred.TextChanged, txtCodItem.TextChanged, txtNCM.TextChanged, txtNatBCCred.TextChanged, txtNatRecFiltro.TextChanged, txtNroFabricacao.TextChanged, txtSER_NFC.TextChanged
        Dim Preenchido As Boolean = False
        For Each Caixa As ToolStripTextBox In CaixasDeFiltro()
            If Caixa.Text.Trim.Length <> 0 Then Preenchido = True
        Next
        btnLimparFiltros.Enabled = Preenchido
    End Sub

    Private Sub btnLimparFiltros_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLimparFiltros.Click
        For Each Caixa As ToolStripTextBox In CaixasDeFiltro()
            Caixa.Text = ""
        Next
        btnLimparFiltros.Enabled = False
    End Sub

    Private Function CaixasDeFiltro() As ToolStripTextBox()
        Return New ToolStripTextBox() {txtAliqCOFINS, txtAliqFCP, txtAliqFCPST, txtAliqICMS, txtAliqIPI, txtAliqPIS, txtCFOP, txtCOD_CTA, txtCOD_PART, txtCOD_SIT, txtCSTIPI, txtCSTIcms, txtCSTPisCofins, txtCodAtivEcon, txtCodContribuicao, txtCodCred, txtCodItem, txtNCM, txtNatBCCred, txtNatRecFiltro, txtNroFabricacao, txtSER_NFC}
    End Function

    Private Sub chkVisualiza_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVisualizaCOFINS.CheckedChanged, chkVisualizaICMS.CheckedChanged, chkVisualizaIPI.CheckedChanged, chkVisualizaPIS.CheckedChanged, chkVisualizaGERAIS.CheckStateChanged, ckbVisualizaCadastro.CheckStateChanged
        If DataGridView1.Columns.Count = 0 Then Exit Sub
        If cmbStatus.Text = "<não importados>" Or cmbStatus.Text = "<importados>" Or cmbStatus.Text = "<excluidos não impedidos>" Then Exit Sub
        AjustaVisualizacaoColunas()
    End Sub

    ''' <summary>
    ''' Shows or hides the buffer's columns by group, as the "Colunas ..." boxes say: CADASTRO
    ''' (names starting with CAD), COFINS, PIS, IPI, ICMS (also FCP) and GERAIS (all others). A
    ''' column hidden here is marked in its Tag, so that checking its box again shows only the
    ''' columns this routine hid, never those the grid's formatting hides.
    ''' </summary>
    Private Sub AjustaVisualizacaoColunas()
        For Each Coluna As DataGridViewColumn In DataGridView1.Columns
            Dim Visivel As Boolean = ColunaDeGrupoMarcado(Coluna.Name)
            If Not Visivel Then
                If Coluna.Visible Then
                    Coluna.Visible = False
                    Coluna.Tag = "GRUPO"
                End If
            ElseIf CStr(Coluna.Tag) = "GRUPO" Then
                Coluna.Visible = True
                Coluna.Tag = Nothing
            End If
        Next
    End Sub

    Private Function ColunaDeGrupoMarcado(ByVal NomeColuna As String) As Boolean
        Dim Nome As String = NomeColuna.ToUpper
        If Nome.StartsWith("CAD") Then Return ckbVisualizaCadastro.Checked
        Dim Grupo As Boolean = False
        Dim Marcado As Boolean = True
        If Nome.Contains("COFINS") Then Grupo = True : Marcado = Marcado And chkVisualizaCOFINS.Checked
        If Nome.Contains("PIS") Then Grupo = True : Marcado = Marcado And chkVisualizaPIS.Checked
        If Nome.Contains("IPI") Then Grupo = True : Marcado = Marcado And chkVisualizaIPI.Checked
        If Nome.Contains("ICMS") Or Nome.Contains("FCP") Then Grupo = True : Marcado = Marcado And chkVisualizaICMS.Checked
        If Not Grupo Then Return chkVisualizaGERAIS.Checked
        Return Marcado
    End Function

    ''' <summary>
    ''' The ECF files (RFDArquivos, model 2D) of the inbox in the day range, for the bracketed
    ''' statuses; the columns are those the import reads (NroFabricacao, DataMovimento,
    ''' SeqRecepcao, VisaoSitSPED).
    ''' </summary>
    Private Function MontaSelectECFs() As String
        Dim INI As String = ""
        Dim FIM As String = ""
        DefineRangeDatas(INI, FIM)

        SQL = "select a.NroFabricacao,"
        SQL += "DataMovimento = convert(smalldatetime,a.DataMovimento),"
        SQL += "a.SeqRecepcao,"
        SQL += "a.NomeArquivo,"
        SQL += "a.QtdeRegistros,"
        SQL += "a.UltimaMensagemSefaz,"
        SQL += "a.VisaoSit,"
        SQL += "a.VisaoSitSPED,"
        SQL += "a.E12_VendaBrutaNaECF,"
        SQL += "a.E12_CRZ,"
        SQL += "a.DataHoraImpSPED,"
        SQL += "a.UsuarioImpSPED,"
        SQL += "IdentificacaoUsuarioImpSPED=u.nome"
        SQL += " from RFDArquivos a with (nolock)"
        SQL += " left join Usuario u with (NOLOCK) on (u.cpf=a.UsuarioImpSPED) and len(rtrim(u.cpf))>0 "
        ' The values go as parameters of the shared cmd; the caller clears them after the read.
        cmd.Parameters.Clear()
        SQL += " where a.Identificacao = ?"
        cmd.Parameters.AddWithValue("@Identificacao", CaixaEntrada)
        SQL += " and a.modelo = '2D'"
        If txtNroFabricacao.Text.Trim.Length <> 0 Then
            SQL += " and a.NroFabricacao = ?"
            cmd.Parameters.AddWithValue("@NroFabricacao", txtNroFabricacao.Text.Trim)
        End If
        If cmbStatus.Text = "<não importados>" Then
            SQL += " and (a.DataHoraImpSPED is null and a.DataHoraUltimaExclusao is null)"
        ElseIf cmbStatus.Text = "<importados>" Then
            SQL += " and  a.DataHoraImpSPED is not null"
        ElseIf cmbStatus.Text = "<excluidos não impedidos>" Then
            SQL += " and (a.DataHoraImpSPED is null and a.DataHoraUltimaExclusao is not null)"
        End If
        SQL += " and convert(date, a.DataMovimento) >= ?"
        cmd.Parameters.AddWithValue("@INI", Format(CDate(INI), "yyyy/MM/dd"))
        SQL += " and convert(date, a.DataMovimento) <= ?"
        cmd.Parameters.AddWithValue("@FIM", Format(CDate(FIM), "yyyy/MM/dd"))
        SQL += " order by a.DataMovimento, a.NroFabricacao, a.SeqRecepcao"
        Return SQL
    End Function

    ''' <summary>
    ''' The SAT coupons (RFDSAT) of the inbox in the day range, for the bracketed statuses; the
    ''' access key comes as CHV_CFE, the column the import reads.
    ''' </summary>
    Private Function MontaSelectSATs() As String
        Dim INI As String = ""
        Dim FIM As String = ""
        DefineRangeDatas(INI, FIM)

        SQL = "select CHV_CFE = n.ChaveAcessoNFE,"
        SQL += "DataEmissao = convert(smalldatetime,n.DataEmissao),"
        SQL += "n.DataHoraImpSPED,"
        SQL += "n.UsuarioImpSPED,"
        SQL += "IdentificacaoUsuarioImpSPED=u.nome"
        SQL += " from RFDSAT n with (nolock)"
        SQL += " left join Usuario u with (NOLOCK) on (u.cpf=n.UsuarioImpSPED) and len(rtrim(u.cpf))>0 "
        ' The values go as parameters of the shared cmd; the caller clears them after the read.
        cmd.Parameters.Clear()
        SQL += " where n.CaixaEntrada = ?"
        cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
        If txtCHV_DOC.Text.Trim.Length <> 0 Then
            SQL += " and n.ChaveAcessoNFE = ?"
            cmd.Parameters.AddWithValue("@ChaveAcessoNFE", txtCHV_DOC.Text.Trim)
        End If
        If cmbStatus.Text = "<não importados>" Then
            SQL += " and (n.DataHoraImpSPED is null and n.DataHoraUltimaExclusao is null)"
            If optSemTicketAberto.Checked = True Then
                SQL += " AND not exists (select 1 from BRANCO.MYGASGER.dbo.TORROREXTurboSpedTicket t with (NOLOCK)"
                SQL += " where t.CaixaEntrada = n.CaixaEntrada"
                SQL += " and t.ChaveAcessoDOC = n.ChaveAcessoNFE)"
            End If
        ElseIf cmbStatus.Text = "<importados>" Then
            SQL += " and  n.DataHoraImpSPED is not null"
        ElseIf cmbStatus.Text = "<excluidos não impedidos>" Then
            SQL += " and (n.DataHoraImpSPED is null and n.DataHoraUltimaExclusao is not null)"
        End If
        SQL += " and convert(date, n.DataEmissao) >= ?"
        cmd.Parameters.AddWithValue("@INI", Format(CDate(INI), "yyyy/MM/dd"))
        SQL += " and convert(date, n.DataEmissao) <= ?"
        cmd.Parameters.AddWithValue("@FIM", Format(CDate(FIM), "yyyy/MM/dd"))
        SQL += " and isnull(n.UsuarioImpSPED,'') <> 'CANCELADA'"
        SQL += " order by n.DataEmissao, n.ChaveAcessoNFE"
        Return SQL
    End Function

    ''' <summary>
    ''' The fields of a grid row whose stored value in the buffer table (Buffer_C800, Buffer_C100
    ''' or Buffer_C400, found by the row's keys) differs from the row, each as "Campo=valor|" with
    ''' the value stored before the save; "" when nothing changed or the row is not stored. Runs on
    ''' the screen's open connection DB (and its transaction, when one is open), before the save.
    ''' </summary>
    Private Function MontaCamposLogAlteracao(ByVal Tabela As String, ByVal Linha As DataGridViewRow) As String
        Dim Chaves As String()
        Select Case Tabela
            Case "Buffer_C800" : Chaves = New String() {"Ano", "Mes", "CHV_CFE", "NUM_CFE", "COD_ITEM"}
            Case "Buffer_C400" : Chaves = New String() {"Ano", "Mes", "COD_MOD", "ECF_FAB", "C420_COD_TOT_PAR", "C460_NUM_DOC", "C405_CRZ", "C470_COD_ITEM"}
            Case Else : Chaves = New String() {"Ano", "Mes", "IND_OPER", "COD_PART", "COD_MOD", "SER", "NUM_DOC", "C170_NUM_ITEM"}
        End Select

        Dim Comando As New OleDb.OleDbCommand()
        Comando.Connection = DB
        Comando.Transaction = objTran
        Dim Texto As String = "select * from " & Tabela & " (nolock) where CaixaEntrada = ?"
        Comando.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
        For Each Chave As String In Chaves
            Texto &= " and " & Chave & " = ?"
            Comando.Parameters.AddWithValue("@" & Chave, Linha.Cells(Chave).Value.ToString.Trim)
        Next
        Comando.CommandText = Texto

        Dim Salvos As New DataTable
        Using Adaptador As New OleDb.OleDbDataAdapter(Comando)
            Adaptador.Fill(Salvos)
        End Using

        Dim CamposAlterados As String = ""
        For Each Salvo As DataRow In Salvos.Rows
            For Each Coluna As DataGridViewColumn In Linha.DataGridView.Columns
                If Not Salvos.Columns.Contains(Coluna.Name) Then Continue For
                Dim ValorSalvo As String = Salvo(Coluna.Name).ToString.Trim
                Dim ValorTela As String = If(Linha.Cells(Coluna.Index).Value, "").ToString.Trim
                If ValorSalvo <> ValorTela Then
                    CamposAlterados &= Coluna.Name & "=" & ValorSalvo & "|"
                End If
            Next
        Next
        Return CamposAlterados
    End Function

    ''' <summary>
    ''' "Marcar/Desmarcar Todas": every "Colunas ..." box takes the opposite of the last state (all
    ''' start checked), and the grid's columns follow.
    ''' </summary>
    Private Sub btnVisualizarMarcarDesmarcar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVisualizarMarcarDesmarcar.Click
        FlagEstadoGeralMarcarDesmarcar = Not FlagEstadoGeralMarcarDesmarcar
        chkVisualizaGERAIS.Checked = FlagEstadoGeralMarcarDesmarcar
        chkVisualizaICMS.Checked = FlagEstadoGeralMarcarDesmarcar
        If chkVisualizaIPI.Enabled Then chkVisualizaIPI.Checked = FlagEstadoGeralMarcarDesmarcar
        chkVisualizaPIS.Checked = FlagEstadoGeralMarcarDesmarcar
        chkVisualizaCOFINS.Checked = FlagEstadoGeralMarcarDesmarcar
        If ckbVisualizaCadastro.Visible Then ckbVisualizaCadastro.Checked = FlagEstadoGeralMarcarDesmarcar
    End Sub

    ''' <summary>
    ''' A cell edited in the grid marks its row with FlagSalvar "S", the mark btnSalvar saves by.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged, DataGridView1.CellEndEdit
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
        If Not DataGridView1.Columns.Contains("FlagSalvar") Then Exit Sub
        If DataGridView1.Columns(e.ColumnIndex).Name = "FlagSalvar" Then Exit Sub
        If DataGridView1.Rows(e.RowIndex).Cells("FlagSalvar").Value.ToString.Trim <> "S" Then
            DataGridView1.Rows(e.RowIndex).Cells("FlagSalvar").Value = "S"
        End If
    End Sub

    ''' <summary>A value the cell's column cannot hold is refused with a message, not an exception.</summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        e.ThrowException = False
        MsgBox("Valor Inválido Para a Coluna " & DataGridView1.Columns(e.ColumnIndex).HeaderText & ": " & e.Exception.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
    End Sub

    ''' <summary>The number of lines (select top N) is a whole number; anything else clears it.</summary>
    Private Sub txtTopLinhas_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTopLinhas.LostFocus
        If txtTopLinhas.Text.Trim.Length = 0 Then Exit Sub
        If Not IsNumeric(txtTopLinhas.Text.Trim) OrElse Val(txtTopLinhas.Text.Trim) < 0 Then
            txtTopLinhas.Text = ""
        Else
            txtTopLinhas.Text = CStr(Fix(Val(txtTopLinhas.Text.Trim)))
        End If
    End Sub

    ''' <summary>
    ''' Opens the product register of the inbox on the product of the current grid line (C470 for
    ''' ECFs, the SAT item, C170 for the other documents), or on the whole register without one.
    ''' </summary>
    Private Sub btnCadProd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCadProd.Click
        Dim ColunaProduto As String = "C170_COD_ITEM"
        If TipoDocumento = "2D" Then
            ColunaProduto = "C470_COD_ITEM"
        ElseIf TipoDocumento = "59" Then
            ColunaProduto = "COD_ITEM"
        End If

        Dim fGadgets As New frmCadProd
        fGadgets.lblCaixaEntrada.Text = CaixaEntrada
        fGadgets.Text = "Manutenção Cadastro de Produtos -     (" + NomeCaixaEntrada.Trim + ")"
        fGadgets.WorkStation = WorkStation
        fGadgets.IndAtivSPEDFederal = IndAtivSPEDFederal
        fGadgets.RegimeTributario = RegimeTributario
        fGadgets.CaixaEntrada = CaixaEntrada
        fGadgets.PLUEspecifico = ""
        If DataGridView1.CurrentRow IsNot Nothing AndAlso DataGridView1.Columns.Contains(ColunaProduto) Then
            fGadgets.PLUEspecifico = DataGridView1.CurrentRow.Cells(ColunaProduto).Value.ToString.Trim
        End If
        fGadgets.UFCaixaEntrada = UF
        fGadgets.NomeDatabaseSPED = NomeDatabaseSPED
        fGadgets.ConnectionStringSPED = ConnectionStringSPED
        fGadgets.TSPED = TSPED
        fGadgets.PRD = PRD
        fGadgets.IndAtiv = IndAtiv
        fGadgets.ShowDialog()
    End Sub

    ''' <summary>
    ''' Lists the ICMS, ICMS-SN or IPI conversion rules (the inbox's rule for that tax; the ICMS-SN
    ''' rules, for a 3-digit CST, stand under the ICMS rule's name) that the incoming invoices of the
    ''' day range lack, and offers the screen that adds them.
    ''' </summary>
    Private Sub ConsultarRegrasConversao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConsultarRegrasConversaoICMS.Click, btnConsultarRegrasConversaoIPI.Click, btnConsultarRegrasConversaoICMSSN.Click
        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        If IND_OPER <> "0" Then
            MsgBox("Funcionalidade Disponível Apenas para NFEs de Entrada", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        If DefaulUsoNFEntrada.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Uso Default dos Produtos na Entrada! Faça Primeiro a Configuração Desta Informação na Caixa de Entrada!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        Dim CodigoImposto As String = "ICMS"
        Dim NomeRegraIntegracao As String = If(NomeRegraConversaoICMS, "")
        If sender Is btnConsultarRegrasConversaoIPI Then
            CodigoImposto = "IPI"
            NomeRegraIntegracao = If(NomeRegraConversaoIPI, "")
        ElseIf sender Is btnConsultarRegrasConversaoICMSSN Then
            CodigoImposto = "ICMS-SN"
        End If

        If NomeRegraIntegracao.Trim.Length = 0 Then
            MsgBox("Não Existe Regras Para Este Imposto Especificada no Cadastro da Caixa de Entrada", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        Dim DataDe As String = ""
        Dim DataAte As String = ""
        DefineRangeDatas(DataDe, DataAte)

        If MsgBox("Deseja Verificar as Regras Ausentes de " & CodigoImposto & " do Período de " & DataDe & " até " & DataAte & "? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        LimpaGrid()
        Dim ConversaoRegras As New TORROREXFuncoes.ConversaoRegras(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        ConversaoRegras.PopulaGridRegrasFaltantes(DataGridView1, CaixaEntrada, DataDe, DataAte, CodigoImposto, NomeRegraIntegracao, DefaulUsoNFEntrada)

        Dim dsDataSet As DataSet = CType(DataGridView1.DataSource, DataSet)
        If dsDataSet.Tables(0).Rows.Count = 0 Then
            MsgBox("Não Existem Regras Faltantes Para o Imposto " & CodigoImposto & " no Período de " & DataDe & " até " & DataAte, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            LimpaGrid()
            Exit Sub
        End If

        DataGridView1.Columns("CFOP").HeaderText = "CFOP de Saída"
        DataGridView1.Columns("Descricao").HeaderText = "Descrição"
        DataGridView1.Columns("CST").HeaderText = "CST de Saída"
        DataGridView1.Columns("Aplicacao").HeaderText = "Aplicação (até 9999)"
        DataGridView1.ReadOnly = True

        If MsgBox("Existem Regras Ausentes de " & CodigoImposto & " do Período Selecionado. Deseja Inclui-las Neste Momento? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.Yes Then
            Dim TelaConversao As New TORROREXFuncoes.frm08ConvINTE
            TelaConversao.Identificacao = CaixaEntrada
            TelaConversao.TipoImpostoIntegracao = CodigoImposto
            TelaConversao.NomeRegraIntegracao = NomeRegraIntegracao.Trim
            TelaConversao.DefaulUsoNFEntrada = DefaulUsoNFEntrada
            TelaConversao.OptanteSimplesNacional = OptanteSimplesNacional
            TelaConversao.DataSet = dsDataSet
            TelaConversao.VindoTelaIntegracao = True
            TelaConversao.MySettingsConnectionStringDB2 = Diversos.ConnectionStringDB2
            TelaConversao.MySettingsConnectionStringDB = Diversos.ConnectionStringDB
            TelaConversao.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
            TelaConversao.TSPED = TSPED
            TelaConversao.ShowDialog()
            LimpaGrid()
        End If
    End Sub

    ''' <summary>
    ''' The grid's columns sort programmatically (FormataGrid2): a header click sorts by that column,
    ''' ascending, and a second click on the same column descending.
    ''' </summary>
    Private Sub DataGridView1_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick
        If e.ColumnIndex < 0 Or DataGridView1.DataSource Is Nothing Then Exit Sub
        Dim Coluna As DataGridViewColumn = DataGridView1.Columns(e.ColumnIndex)
        Dim Direcao As System.ComponentModel.ListSortDirection = System.ComponentModel.ListSortDirection.Ascending
        If DataGridView1.SortedColumn Is Coluna AndAlso DataGridView1.SortOrder = SortOrder.Ascending Then
            Direcao = System.ComponentModel.ListSortDirection.Descending
        End If
        DataGridView1.Sort(Coluna, Direcao)
    End Sub

End Class
