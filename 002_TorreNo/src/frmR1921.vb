''' <summary>
''' Form that maintains one competence month's adjustment records: 1921, its process details (1922)
''' and its document items (1923). Each section has New, Save, Delete, Refresh and grid-row
''' handlers, and every handler builds a fresh R1921 object from the four public connection and
''' inbox fields. The month and year from dtpCompetencia, plus the indicator and adjustment-code
''' combos of the 1921 section, are written into every save, delete and select of all three
''' sections. The 1922 and 1923 handlers also read those combos, so whatever the 1921 section shows
''' decides which adjustment a detail belongs to. The shared Acao field tells Save whether to insert
''' or alter.
''' </summary>
Public Class frmR1921

    ''' <summary>
    ''' Helper used only in Load, to read the tax flags and to get the company CNPJ and description.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Load and every R1921 construction read this and the other public fields below. The caller
    ''' must set them before the form loads.
    ''' </summary>
    Public ConnectionStringSPED As String = ""
    ''' <summary>
    ''' Inbox identifier. Load uses it to find the current competence and the flags, and it is
    ''' passed to every R1921 and DadosSPED object.
    ''' </summary>
    Public CaixaEntrada As String = ""
    ''' <summary>
    ''' Save mode shared by all three sections: "I" inserts, "A" alters, and any other value (such
    ''' as the initial empty string) makes Save do neither. It is still followed by the grid
    ''' refresh. New sets "I" and a grid CellEnter sets "A", so the last of those actions in any
    ''' section decides how the next Save behaves.
    ''' </summary>
    Public Acao As String = ""
    ''' <summary>
    ''' Together with the centralizer connection and ConnectionStringSPED, this is passed to every
    ''' R1921 and DadosSPED object this form creates.
    ''' </summary>
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    ''' <summary>
    ''' Only the exact value "S" blocks the New, Save and Delete handlers. Refresh and row selection
    ''' still work, so data can be viewed read-only.
    ''' </summary>
    Public MySettingsEstaServidorHistorico As String = ""

    ''' <summary>
    ''' Load fills Ano and Mes from the inbox's current competence, fixes the competence picker to
    ''' that month and loads the combos. It leaves all edit groups and detail tabs disabled until
    ''' the user picks New or a row. It then calls dtpCompetencia_ValueChanged directly. Setting
    ''' Text fires ValueChanged only when the date actually changes, and this call makes sure the
    ''' period pickers are filled even when it does not.
    ''' </summary>
    Private Sub frmR1921_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim DescrEmpresa As String = ""
        Dim Cnpj As String = ""
        Dim Mes As String = ""
        Dim Ano As String = ""
        Dim DataInicial As String = ""
        Dim DataFinal As String = ""

        Dim Flag_UsaCodigoDaEmpresaComoParticipante As String = ""
        Dim Flag_UsaCodigoDoItemComoProduto As String = ""
        Dim Flag_DevolucaoGeraCreditoDeICMS As String = ""
        Dim Flag_CFOPDeTransferenciaInterestadual As String = ""
        Dim Flag_UsaCFOPNoOutroValorDoRegistro1600 As String = ""
        Dim Flag_TrataCFOPComoST As String = ""
        Dim Flag_EmiteNotaFiscalDeServicoDeTelecomunicacao As String = ""
        Dim Flag_NaoEmiteNotaFiscalDeServicoDeEnergiaEletrica As String = ""

        Dim sAlias As String = ""

        Dim tDadosSPED As TORROREXFuncoes.DadosSPED

        'Preenche com a Competência Inicial do Arquivo SPED Fiscal
        Dim Competencia As New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
        ' Ano and Mes start empty and are expected to be filled by this call. The next line builds
        ' a day/month/year string from them, e.g. Mes "03" and Ano "2024" give "01/03/2024".
        Competencia.CompetenciaAtual(CaixaEntrada, Ano, Mes)
        dtpCompetencia.Text = "01" & "/" & Mes & "/" & Ano
        ' Locked so the competence stays the inbox's one. A later TrataCamposChave call with False
        ' re-enables it.
        dtpCompetencia.Enabled = False

        ' Defaults the 1923 document date to the competence's first day, so a new item starts
        ' inside the month.
        dtp1923DtDoc.Value = dtpCompetencia.Value

        'Pega Flags do SPED Fiscal - Registro 0000
        Funcoes.RecuperaFlagsTributarias(MySettingsConnectionStringCENTRALIZADOR, _
                                        CaixaEntrada, _
                                        Flag_UsaCodigoDaEmpresaComoParticipante, _
                                        Flag_UsaCodigoDoItemComoProduto, _
                                        Cnpj, DescrEmpresa, _
                                        Flag_DevolucaoGeraCreditoDeICMS, _
                                        Flag_CFOPDeTransferenciaInterestadual, _
                                        Flag_UsaCFOPNoOutroValorDoRegistro1600, _
                                        Flag_TrataCFOPComoST, _
                                        Flag_EmiteNotaFiscalDeServicoDeTelecomunicacao, _
                                        Flag_NaoEmiteNotaFiscalDeServicoDeEnergiaEletrica, _
                                        False, _
                                        sAlias)


        'Carrega os Combos 
        'SIM Módulo Origem Processo
        Dim SIM As New TORROREXFuncoes.Tabelas
        ' Every origin item is matched elsewhere by its first character only (IND_PROC), and every
        ' model item by its first two characters (COD_MOD).
        SIM.CriaTabelaOrigemProcessos(cmb1922iOrigem)

        'Modelo Documento
        SIM.CriaTabelaModeloDocumentos(cmb1923Modelo)

        'Cria Tabelas de Domínio 
        'Tabela 5.1.1 - DOMINIO DO CODIGO DE AJUSTE DA APURACAO DO ICMS (PARA UF’s)
        tDadosSPED = New TORROREXFuncoes.DadosSPED(MySettingsConnectionStringMYGASGER, _
                                            MySettingsConnectionStringCENTRALIZADOR, _
                                            ConnectionStringSPED, _
                                            CaixaEntrada)

        ' Has to run after RecuperaFlagsTributarias, because Cnpj is filled by that call. It loads
        ' the adjustment-code combo, whose items are later cut to their first eight characters to
        ' form COD_AJ_APUR.
        tDadosSPED.CriaTabela8Digitos(cmb1921CodigoAjuste, _
                                                Cnpj, _
                                                "R1921")

        ' The edit groups stay disabled until New or a grid row selection enables them.
        gp1921.Enabled = False
        gp1922.Enabled = False
        gp1923.Enabled = False
        ' The detail tabs are enabled only by btn1921Refresh_Click, and only when the 1921 grid
        ' returns at least one row.
        tc1922.TabPages(0).Enabled = False
        tc1922.TabPages(1).Enabled = False

        'Prepara o Grid do R1921 com a Competência
        dtpCompetencia_ValueChanged(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Closes the form and then releases its resources explicitly.
    ''' </summary>
    Private Sub btnR1921Sair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnR1921Sair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Sets the sub-calculation period to the whole competence month. It runs when the competence
    ''' changes and when Load calls it.
    ''' </summary>
    Private Sub dtpCompetencia_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpCompetencia.ValueChanged

        'Recupera o Mês Ano Selecionado
        dtpDtIni.Value = CDate("01" & "/" & dtpCompetencia.Value.Month & "/" & dtpCompetencia.Value.Year)

        ' Last day of the month: add one month to the first day and step back one day. For
        ' example, 01/02/2024 becomes 01/03/2024 minus one day, which is 29/02/2024, so leap years
        ' and 30- and 31-day months come out right without a table.
        dtpDtFin.Value = dtpDtIni.Value.AddMonths(1).AddDays(-1)

    End Sub
    ''' <summary>
    ''' Prepares an empty 1921 entry. It is blocked on the historical connection. It clears all
    ''' three sections, because a new adjustment has no details yet, and it leaves the detail tabs
    ''' disabled until the grid is refreshed.
    ''' </summary>
    Private Sub btn1921Novo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1921Novo.Click

        'Desabilita o Botão Novo se a Conexão Estiver na Base Histórica
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Acao = "I"
        gp1921.Enabled = True

        ' All three sections are cleared so that 1922 or 1923 values from a previously selected
        ' adjustment are not left on screen beside the new one.
        LimpaTela("R1921")
        LimpaTela("R1922")
        LimpaTela("R1923")
        ' The detail grids lose their columns only when they currently hold rows. Their contents
        ' are rebuilt by the next PopulaGridR1922 or PopulaGridR1923 call.
        If dtg1922.RowCount > 0 Then
            dtg1922.Columns.Clear()
        End If
        If dtg1923.RowCount > 0 Then
            dtg1923.Columns.Clear()
        End If

        cmb1921CodigoAjuste.Focus()

        tc1922.TabPages(0).Enabled = False
        tc1922.TabPages(1).Enabled = False
        ' Unlocks the key controls (competence, indicator, period and adjustment code) so the new
        ' record's key can be chosen.
        TrataCamposChave("R1921", False)

    End Sub
    ''' <summary>
    ''' Saves the 1921 record. The historical-connection guard, validation and a Yes/No confirmation
    ''' come first, and any of them can end the handler with nothing written. Acao then chooses
    ''' between insert and alter. A failed call only shows a message, and the grid is refreshed
    ''' either way.
    ''' </summary>
    Private Sub btn1921Salvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1921Salvar.Click
        Dim oR1921 As R1921

        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Consistencias("R1921") = False Then
            Exit Sub
        Else
            If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        oR1921 = New R1921(MySettingsConnectionStringMYGASGER, _
                           MySettingsConnectionStringCENTRALIZADOR, _
                           ConnectionStringSPED, _
                           CaixaEntrada)

        'Carrrega Campos Chave do Objeto com os Dados da Tela
        oR1921.REG = "1921"
        ' Month is zero-padded text, e.g. March becomes "03". The same format is used by every
        ' other handler and every Populate call, so records are saved and looked up with one key
        ' shape.
        oR1921.MES = Format(dtpCompetencia.Value.Month, "00")
        oR1921.ANO = dtpCompetencia.Value.Year
        oR1921.DT_INI = dtpDtIni.Text
        oR1921.DT_FIN = dtpDtFin.Text
        ' Only the first character of the indicator combo text is stored. An empty selection gives
        ' an empty string, but Consistencias has already rejected that case.
        oR1921.IND_APUR_ICMS = Mid(cmb1900iApuracao.Text, 1, 1)
        ' The adjustment code is the first eight characters of the selected item. CellEnter uses
        ' the same eight-character prefix to find that item again.
        oR1921.COD_AJ_APUR = Mid(cmb1921CodigoAjuste.Text, 1, 8)

        oR1921.DESCR_COMPL_AJ = txt1921DescricaoComplementar.Text
        ' The value is passed as the text typed. Consistencias only checks that it is not empty.
        oR1921.VL_AJ_APUR = txt1921VlrAjuste.Text

        If Acao = "I" Then
            If oR1921.IncluirRegistroR1921() = False Then
                MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            End If
        ElseIf Acao = "A" Then
            If oR1921.AlterarRegistroR1921() = False Then
                MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            End If
        End If

        'Atualiza Grid
        btn1921Refresh_Click(sender, e)

        gp1921.Enabled = False
        ' Unlocks the key controls again after a save, whatever mode was used.
        TrataCamposChave("R1921", False)

    End Sub
    ''' <summary>
    ''' Deletes the 1921 record identified by competence, period, indicator and adjustment code. The
    ''' confirmation warns that related records go with it, so all three grids are reloaded
    ''' afterwards. It validates the full form first, so the value field must be filled even though
    ''' the value is not part of the key.
    ''' </summary>
    Private Sub btn1921Excluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1921Excluir.Click
        Dim oR1921 As R1921

        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Consistencias("R1921") = False Then
            Exit Sub
        Else
            If MsgBox("Deseja Excluir o Registro? Os registros relacionados serão excluídos...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        oR1921 = New R1921(MySettingsConnectionStringMYGASGER, _
                            MySettingsConnectionStringCENTRALIZADOR, _
                            ConnectionStringSPED, _
                            CaixaEntrada)


        'Carrrega Campos Chave do Objeto com os Dados da Tela
        oR1921.MES = Format(dtpCompetencia.Value.Month, "00")
        oR1921.ANO = dtpCompetencia.Value.Year
        oR1921.IND_APUR_ICMS = Mid(cmb1900iApuracao.Text, 1, 1)
        oR1921.DT_INI = dtpDtIni.Text
        oR1921.DT_FIN = dtpDtFin.Text
        oR1921.COD_AJ_APUR = Mid(cmb1921CodigoAjuste.Text, 1, 8)

        ' On failure only a message is shown. The grid refreshes below still run.
        If oR1921.ExcluirRegistroR1921() = False Then
            MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        End If

        'Atualiza Grid
        btn1921Refresh_Click(sender, e)

        'Atualiza Grid
        btn1922Refresh_Click(sender, e)

        'Atualiza Grid
        btn1923Refresh_Click(sender, e)

    End Sub
    ''' <summary>
    ''' Reloads the 1921 grid for the competence month and year. The 1922/1923 tabs are enabled only
    ''' when at least one row comes back. With no rows they keep whatever state they had before.
    ''' </summary>
    Private Sub btn1921Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1921Refresh.Click

        LimpaTela("R1921")

        Dim oR1921 As New R1921(MySettingsConnectionStringMYGASGER, _
                            MySettingsConnectionStringCENTRALIZADOR, _
                            ConnectionStringSPED, _
                            CaixaEntrada)

        oR1921.PopulaGridR1921(dtg1921, Format(dtpCompetencia.Value.Month, "00"), dtpCompetencia.Value.Year)

        If dtg1921.RowCount > 0 Then
            ' Formatting runs only when there are rows, because FormataDataGridView reaches named
            ' columns by key.
            FormataDataGridView(dtg1921)
            tc1922.TabPages(0).Enabled = True
            tc1922.TabPages(1).Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Loads the clicked 1921 row into the edit fields and switches Save to alter mode. The header
    ''' row (index -1) is ignored. The indicator and code are read from the grid row, while month,
    ''' year and period come from the pickers.
    ''' </summary>
    Private Sub dtg1921_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg1921.CellEnter

        Dim iCon As Integer
        Dim iRow As Integer
        Dim oR1921 As R1921

        If e.RowIndex < 0 Then
            Exit Sub
        End If

        gp1921.Enabled = True
        Acao = "A"

        ' The fields are cleared before the select. If SelectRegistroR1921 fails, the group is
        ' left enabled, in "A" mode and empty.
        LimpaTela("R1921")

        oR1921 = New R1921(MySettingsConnectionStringMYGASGER, _
                           MySettingsConnectionStringCENTRALIZADOR, _
                           ConnectionStringSPED, _
                           CaixaEntrada)

        'Carrrega Campos Chave do Objeto
        oR1921.MES = Format(dtpCompetencia.Value.Month, "00")
        oR1921.ANO = dtpCompetencia.Value.Year
        oR1921.IND_APUR_ICMS = dtg1921.Rows(e.RowIndex).Cells("IND_APUR_ICMS").Value.ToString
        oR1921.DT_INI = dtpDtIni.Text
        oR1921.DT_FIN = dtpDtFin.Text
        oR1921.COD_AJ_APUR = dtg1921.Rows(e.RowIndex).Cells("COD_AJ_APUR").Value.ToString

        If oR1921.SelectRegistroR1921() = False Then
            Exit Sub
        End If

        'Recupera o Código do Ajuste
        'Posiciona no Código do Ajuste
        For iRow = 0 To cmb1921CodigoAjuste.Items.Count - 1
            If Mid(cmb1921CodigoAjuste.Items(iRow).ToString, 1, 8) = oR1921.COD_AJ_APUR Then
                cmb1921CodigoAjuste.SelectedIndex = iRow
                Exit For
            End If
        Next

        'Recupera o Índice de Apuração
        'Posiciona no Índice da Apuração
        For iCon = 0 To cmb1900iApuracao.Items.Count - 1
            If Mid(cmb1900iApuracao.Items(iCon).ToString, 1, 1) = oR1921.IND_APUR_ICMS Then
                cmb1900iApuracao.SelectedIndex = iCon
                Exit For
            End If
        Next

        txt1921DescricaoComplementar.Text = oR1921.DESCR_COMPL_AJ
        txt1921VlrAjuste.Text = oR1921.VL_AJ_APUR

        btn1921Excluir.Enabled = True
        ' Locks the key controls, so an alter cannot change the record's identity. Delete becomes
        ' available only after a row has been loaded.
        TrataCamposChave("R1921", True)

    End Sub
    ''' <summary>
    ''' Prepares a new 1922 process entry. Only the 1922 fields are cleared. The parent indicator
    ''' and adjustment code stay as they are in the 1921 section, because Save reads them from
    ''' there.
    ''' </summary>
    Private Sub btn1922Novo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1922Novo.Click

        'Desabilita o Botão Novo se a Conexão Estiver na Base Histórica
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Acao = "I"
        gp1922.Enabled = True

        LimpaTela("R1922")

        txt1922NroDA.Focus()
        ' Also unlocks txt1922Processo, which is part of this record's key.
        TrataCamposChave("R1922", False)

    End Sub
    ''' <summary>
    ''' Saves a 1922 process detail. The parent key comes from the 1921 section's controls, and the
    ''' detail fields from the 1922 section. Insert or alter follows Acao, as in the 1921 save.
    ''' </summary>
    Private Sub btn1922Salvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1922Salvar.Click
        Dim oR1921 As R1921

        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Consistencias("R1922") = False Then
            Exit Sub
        Else
            If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        oR1921 = New R1921(MySettingsConnectionStringMYGASGER, _
                           MySettingsConnectionStringCENTRALIZADOR, _
                           ConnectionStringSPED, _
                           CaixaEntrada)

        'Carrrega Campos Chave do Objeto com os Dados da Tela
        oR1921.REG = "1922"
        oR1921.MES = Format(dtpCompetencia.Value.Month, "00")
        oR1921.ANO = dtpCompetencia.Value.Year
        oR1921.DT_INI = dtpDtIni.Text
        oR1921.DT_FIN = dtpDtFin.Text
        oR1921.IND_APUR_ICMS = Mid(cmb1900iApuracao.Text, 1, 1)
        oR1921.COD_AJ_APUR = Mid(cmb1921CodigoAjuste.Text, 1, 8)

        oR1921.NUM_DA = txt1922NroDA.Text
        oR1921.NUM_PROC = txt1922NroProcesso.Text
        ' Origin is stored as the first character of the origin combo text.
        oR1921.IND_PROC = Mid(cmb1922iOrigem.Text, 1, 1)
        oR1921.PROCESSO = txt1922Processo.Text
        oR1921.TXT_COMPL = txt1922Complemento.Text

        ' Acao may have been set by a 1921 or 1923 action. Whichever of New or row selection ran
        ' last in any section decides insert or alter here.
        If Acao = "I" Then
            If oR1921.IncluirRegistroR1922() = False Then
                MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            End If
        ElseIf Acao = "A" Then
            If oR1921.AlterarRegistroR1922() = False Then
                MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            End If
        End If

        'Atualiza Grid
        btn1922Refresh_Click(sender, e)

        gp1922.Enabled = False
        TrataCamposChave("R1922", False)

    End Sub
    ''' <summary>
    ''' Deletes one 1922 detail, identified by the parent key plus the PROCESSO text. Only the 1922
    ''' grid is reloaded.
    ''' </summary>
    Private Sub btn1922Excluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1922Excluir.Click
        Dim oR1921 As R1921

        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Consistencias("R1922") = False Then
            Exit Sub
        Else
            If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        oR1921 = New R1921(MySettingsConnectionStringMYGASGER, _
                            MySettingsConnectionStringCENTRALIZADOR, _
                            ConnectionStringSPED, _
                            CaixaEntrada)


        'Carrrega Campos Chave do Objeto com os Dados da Tela
        oR1921.MES = Format(dtpCompetencia.Value.Month, "00")
        oR1921.ANO = dtpCompetencia.Value.Year
        oR1921.IND_APUR_ICMS = Mid(cmb1900iApuracao.Text, 1, 1)
        oR1921.DT_INI = dtpDtIni.Text
        oR1921.DT_FIN = dtpDtFin.Text
        oR1921.COD_AJ_APUR = Mid(cmb1921CodigoAjuste.Text, 1, 8)
        oR1921.PROCESSO = txt1922Processo.Text

        If oR1921.ExcluirRegistroR1922() = False Then
            MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        End If

        'Atualiza Grid
        btn1922Refresh_Click(sender, e)

    End Sub
    ''' <summary>
    ''' Reloads the 1922 grid for the whole competence month and year. The grid is filtered by month
    ''' and year only, so it can list details of more than one adjustment.
    ''' </summary>
    Private Sub btn1922Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1922Refresh.Click

        LimpaTela("R1922")

        Dim oR1921 As New R1921(MySettingsConnectionStringMYGASGER, _
                            MySettingsConnectionStringCENTRALIZADOR, _
                            ConnectionStringSPED, _
                            CaixaEntrada)

        'Carrrega Campos Chave do Objeto com os Dados da Tela e Recupera os Dados
        oR1921.PopulaGridR1922(dtg1922, Format(dtpCompetencia.Value.Month, "00"), dtpCompetencia.Value.Year)

        If dtg1922.RowCount > 0 Then
            FormataDataGridView(dtg1922)
        End If

    End Sub
    ''' <summary>
    ''' Loads the clicked 1922 row. Only PROCESSO is taken from the grid row. The indicator and
    ''' adjustment code are read from the 1921 section's controls, so they must show that row's
    ''' parent for the select to find it.
    ''' </summary>
    Private Sub dtg1922_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg1922.CellEnter

        Dim iCon As Integer
        Dim oR1921 As R1921

        If e.RowIndex < 0 Then
            Exit Sub
        End If

        gp1922.Enabled = True
        Acao = "A"

        LimpaTela("R1922")

        oR1921 = New R1921(MySettingsConnectionStringMYGASGER, _
                           MySettingsConnectionStringCENTRALIZADOR, _
                           ConnectionStringSPED, _
                           CaixaEntrada)

        'Carrrega Campos Chave do Objeto
        oR1921.MES = Format(dtpCompetencia.Value.Month, "00")
        oR1921.ANO = dtpCompetencia.Value.Year
        oR1921.IND_APUR_ICMS = Mid(cmb1900iApuracao.Text, 1, 1)
        oR1921.DT_INI = dtpDtIni.Text
        oR1921.DT_FIN = dtpDtFin.Text
        oR1921.COD_AJ_APUR = Mid(cmb1921CodigoAjuste.Text, 1, 8)
        oR1921.PROCESSO = dtg1922.Rows(e.RowIndex).Cells("PROCESSO").Value.ToString

        ' If the select fails, the handler exits with cleared 1922 fields and Acao already set to
        ' "A".
        If oR1921.SelectRegistroR1922() = False Then
            Exit Sub
        End If

        'Recupera a Origem
        'Posiciona na Origem 
        For iCon = 0 To cmb1922iOrigem.Items.Count - 1
            If Mid(cmb1922iOrigem.Items(iCon).ToString, 1, 1) = oR1921.IND_PROC Then
                cmb1922iOrigem.SelectedIndex = iCon
                Exit For
            End If
        Next

        txt1922NroDA.Text = oR1921.NUM_DA
        txt1922NroProcesso.Text = oR1921.NUM_PROC
        txt1922Processo.Text = oR1921.PROCESSO
        txt1922Complemento.Text = oR1921.TXT_COMPL

        btn1922Excluir.Enabled = True
        ' Locks the parent key controls and txt1922Processo while this detail is being edited.
        TrataCamposChave("R1922", True)

    End Sub
    ''' <summary>
    ''' Prepares a new 1923 item entry. The parent key again comes from the 1921 section, and only
    ''' the 1923 fields are cleared.
    ''' </summary>
    Private Sub btn1923Novo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1923Novo.Click

        'Desabilita o Botão Novo se a Conexão Estiver na Base Histórica
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Acao = "I"
        gp1923.Enabled = True

        LimpaTela("R1923")

        txt1923Participante.Focus()
        ' Unlocks participant, model, series, sub-series, document number and item, the fields
        ' that identify a 1923 record.
        TrataCamposChave("R1923", False)

    End Sub
    ''' <summary>
    ''' Saves a 1923 document item under the parent adjustment, choosing insert or alter from Acao
    ''' like the other sections.
    ''' </summary>
    Private Sub btn1923Salvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1923Salvar.Click
        Dim oR1921 As R1921

        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Consistencias("R1923") = False Then
            Exit Sub
        Else
            If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        oR1921 = New R1921(MySettingsConnectionStringMYGASGER, _
                           MySettingsConnectionStringCENTRALIZADOR, _
                           ConnectionStringSPED, _
                           CaixaEntrada)

        'Carrrega Campos Chave do Objeto com os Dados da Tela
        oR1921.REG = "1923"
        oR1921.MES = Format(dtpCompetencia.Value.Month, "00")
        oR1921.ANO = dtpCompetencia.Value.Year
        oR1921.DT_INI = dtpDtIni.Text
        oR1921.DT_FIN = dtpDtFin.Text
        oR1921.IND_APUR_ICMS = Mid(cmb1900iApuracao.Text, 1, 1)
        oR1921.COD_AJ_APUR = Mid(cmb1921CodigoAjuste.Text, 1, 8)

        oR1921.COD_PART = txt1923Participante.Text
        ' Model is the first two characters of the selected model item, the same prefix CellEnter
        ' uses to reselect it.
        oR1921.COD_MOD = Mid(cmb1923Modelo.Text, 1, 2)
        oR1921.SER = txt1923Serie.Text
        oR1921.oSUB = txt1923Sub.Text
        oR1921.NUM_DOC = txt1923NroDoc.Text
        ' The document date is passed as the picker's display text, in whatever format the picker
        ' shows.
        oR1921.DT_DOC = dtp1923DtDoc.Text
        oR1921.COD_ITEM = txt1923Item.Text
        oR1921.VL_AJ_ITEM = txt1923VlrAjuste.Text

        If Acao = "I" Then
            If oR1921.IncluirRegistroR1923() = False Then
                MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            End If
        ElseIf Acao = "A" Then
            If oR1921.AlterarRegistroR1923() = False Then
                MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            End If
        End If

        'Atualiza Grid
        btn1923Refresh_Click(sender, e)

        gp1923.Enabled = False
        TrataCamposChave("R1923", False)

    End Sub
    ''' <summary>
    ''' Deletes one 1923 item, identified by the parent key plus participant, model, series,
    ''' sub-series, document number and item. The date and value are not part of that key, though
    ''' Consistencias still needs them filled.
    ''' </summary>
    Private Sub btn1923Excluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1923Excluir.Click
        Dim oR1921 As R1921

        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Consistencias("R1923") = False Then
            Exit Sub
        Else
            If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        oR1921 = New R1921(MySettingsConnectionStringMYGASGER, _
                            MySettingsConnectionStringCENTRALIZADOR, _
                            ConnectionStringSPED, _
                            CaixaEntrada)


        'Carrrega Campos Chave do Objeto com os Dados da Tela
        oR1921.MES = Format(dtpCompetencia.Value.Month, "00")
        oR1921.ANO = dtpCompetencia.Value.Year
        oR1921.IND_APUR_ICMS = Mid(cmb1900iApuracao.Text, 1, 1)
        oR1921.DT_INI = dtpDtIni.Text
        oR1921.DT_FIN = dtpDtFin.Text
        oR1921.COD_AJ_APUR = Mid(cmb1921CodigoAjuste.Text, 1, 8)
        oR1921.COD_PART = txt1923Participante.Text
        oR1921.COD_MOD = Mid(cmb1923Modelo.Text, 1, 2)
        oR1921.SER = txt1923Serie.Text
        oR1921.oSUB = txt1923Sub.Text
        oR1921.NUM_DOC = txt1923NroDoc.Text
        oR1921.COD_ITEM = txt1923Item.Text

        If oR1921.ExcluirRegistroR1923() = False Then
            MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        End If

        'Atualiza Grid
        btn1923Refresh_Click(sender, e)

    End Sub
    ''' <summary>
    ''' Reloads the 1923 grid for the competence month and year, and formats it only when rows came
    ''' back.
    ''' </summary>
    Private Sub btn1923Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1923Refresh.Click

        LimpaTela("R1923")

        Dim oR1921 As New R1921(MySettingsConnectionStringMYGASGER, _
                            MySettingsConnectionStringCENTRALIZADOR, _
                            ConnectionStringSPED, _
                            CaixaEntrada)


        'Carrrega Campos Chave do Objeto 
        oR1921.PopulaGridR1923(dtg1923, Format(dtpCompetencia.Value.Month, "00"), dtpCompetencia.Value.Year)

        If dtg1923.RowCount > 0 Then
            FormataDataGridView(dtg1923)
        End If

    End Sub
    ''' <summary>
    ''' Loads the clicked 1923 row. The six item key fields come from the grid row's cells, and the
    ''' parent key from the 1921 section's controls. The grid column "SUB" feeds the oSUB property.
    ''' </summary>
    Private Sub dtg1923_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg1923.CellEnter

        Dim iCon As Integer
        Dim oR1921 As R1921

        If e.RowIndex < 0 Then
            Exit Sub
        End If

        gp1923.Enabled = True
        Acao = "A"

        LimpaTela("R1923")

        oR1921 = New R1921(MySettingsConnectionStringMYGASGER, _
                           MySettingsConnectionStringCENTRALIZADOR, _
                           ConnectionStringSPED, _
                           CaixaEntrada)

        'Carrrega Campos Chave do Objeto
        oR1921.MES = Format(dtpCompetencia.Value.Month, "00")
        oR1921.ANO = dtpCompetencia.Value.Year
        oR1921.IND_APUR_ICMS = Mid(cmb1900iApuracao.Text, 1, 1)
        oR1921.DT_INI = dtpDtIni.Text
        oR1921.DT_FIN = dtpDtFin.Text
        oR1921.COD_AJ_APUR = Mid(cmb1921CodigoAjuste.Text, 1, 8)
        oR1921.COD_PART = dtg1923.Rows(e.RowIndex).Cells("COD_PART").Value.ToString
        oR1921.COD_MOD = dtg1923.Rows(e.RowIndex).Cells("COD_MOD").Value.ToString
        oR1921.SER = dtg1923.Rows(e.RowIndex).Cells("SER").Value.ToString
        oR1921.oSUB = dtg1923.Rows(e.RowIndex).Cells("SUB").Value.ToString
        oR1921.NUM_DOC = dtg1923.Rows(e.RowIndex).Cells("NUM_DOC").Value.ToString
        oR1921.COD_ITEM = dtg1923.Rows(e.RowIndex).Cells("COD_ITEM").Value.ToString

        ' If the select fails, the handler exits with cleared 1923 fields and Acao set to "A".
        If oR1921.SelectRegistroR1923() = False Then
            Exit Sub
        End If

        'Recupera o o Modelo
        'Posiciona no Modelo 
        For iCon = 0 To cmb1923Modelo.Items.Count - 1
            If Mid(cmb1923Modelo.Items(iCon).ToString, 1, 2) = oR1921.COD_MOD Then
                cmb1923Modelo.SelectedIndex = iCon
                Exit For
            End If
        Next

        txt1923Participante.Text = oR1921.COD_PART
        txt1923Serie.Text = oR1921.SER
        txt1923Sub.Text = oR1921.oSUB
        txt1923NroDoc.Text = oR1921.NUM_DOC
        ' The date comes back as text and is assigned through the picker's Text, so it must be a
        ' string the picker can parse.
        dtp1923DtDoc.Text = oR1921.DT_DOC
        txt1923Item.Text = oR1921.COD_ITEM
        txt1923VlrAjuste.Text = oR1921.VL_AJ_ITEM

        btn1923Excluir.Enabled = True
        ' Locks the parent key and the six item key fields while this item is being edited.
        TrataCamposChave("R1923", True)

    End Sub
    ''' <summary>
    ''' Renames headers by grid name, sizes the columns and makes the grid a read-only, single-row
    ''' selector, which suits the CellEnter handlers. The columns named in each case must exist in
    ''' the data the Populate call bound. A missing name leaves Columns(name) as Nothing, and
    ''' setting HeaderText on it then fails.
    ''' </summary>
    Private Sub FormataDataGridView(ByRef dgv As DataGridView)

        With dgv
            Select Case .Name

                Case "dtg1921"
                    .Columns("IND_APUR_ICMS").HeaderText = "Índice Apuração"
                    .Columns("COD_AJ_APUR").HeaderText = "Código Ajuste"

                Case "dtg1922"
                    .Columns("NUM_DA").HeaderText = "Número DA"
                    .Columns("NUM_PROC").HeaderText = "Número Processo"
                    .Columns("PROCESSO").HeaderText = "Processo"

                Case "dtg1923"
                    .Columns("COD_PART").HeaderText = "Código Participante"
                    .Columns("COD_MOD").HeaderText = "Código Modelo"
                    .Columns("SER").HeaderText = "Série"
                    .Columns("SUB").HeaderText = "Sub-Série"
                    .Columns("NUM_DOC").HeaderText = "Número Documento"
                    .Columns("COD_ITEM").HeaderText = "Código Item"

            End Select
        End With

        Dim Linha As Integer

        ' Every column but the last sizes to its visible cells, and the last fills the leftover
        ' width. With three columns, indices 0 and 1 get DisplayedCells and index 2 gets Fill.
        For Linha = 0 To dgv.ColumnCount - 1
            If Linha = dgv.ColumnCount - 1 Then
                dgv.Columns(Linha).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dgv.Columns(Linha).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next Linha

        ' Null cells show as blank rather than as the default null text.
        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False

        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False

        Dim dgvStyle As New DataGridViewCellStyle()

        ' Alternate rows get a light blue background to make them easier to read.
        dgvStyle.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = dgvStyle
        dgv.MultiSelect = False
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.RowHeadersVisible = False

    End Sub
    ''' <summary>
    ''' Checks the required fields of one section and returns True only if every check passes. The
    ''' result starts as False, and each failed check shows its own message and leaves at once, so
    ''' only the first problem is reported. An unknown Tabela skips all checks and returns True.
    ''' </summary>
    Private Function Consistencias(ByVal Tabela As String) As Boolean

        Consistencias = False

        Select Case Tabela

            Case "R1921"

                ' The 1921 section needs an indicator selection, an adjustment-code selection and
                ' a non-empty value. Only emptiness is checked, not the value's format.
                If cmb1900iApuracao.SelectedIndex = -1 Then
                    MsgBox("(1921) Índice de Apuração é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                ElseIf cmb1921CodigoAjuste.SelectedIndex = -1 Then
                    MsgBox("(1921) Código do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                ElseIf txt1921VlrAjuste.Text.Length = 0 Then
                    MsgBox("(1921) Valor do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If

            Case "R1922"

                If txt1922NroDA.Text.Length = 0 Then
                    MsgBox("(1922) Número do D.A. é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                ElseIf txt1922NroProcesso.Text.Length = 0 Then
                    MsgBox("(1922) Número do Processo é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                ElseIf dtpCompetencia.Value.Year <= 2022 And txt1922NroProcesso.Text.Length > 15 Then
                    MsgBox("(1922) Número do Processo deve possuir no máximo 15 caracteres", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                ElseIf txt1922Processo.Text.Length = 0 Then
                    MsgBox("(1922) Processo é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If

            Case "R1923"

                ' The 1923 section needs a participant, a model selection, a document number, a
                ' date text and a value. Series, sub-series and item may be empty.
                If txt1923Participante.Text.Length = 0 Then
                    MsgBox("(1923) Participante é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                ElseIf cmb1923Modelo.SelectedIndex = -1 Then
                    MsgBox("(1923) Modelo é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                ElseIf txt1923NroDoc.Text.Length = 0 Then
                    MsgBox("(1923) Número do Documento é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                ElseIf dtp1923DtDoc.Text.Length = 0 Then
                    MsgBox("(1923) Data da Emissão do Documento é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                ElseIf txt1923VlrAjuste.Text.Length = 0 Then
                    MsgBox("(1923) Valor do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If

        End Select

        Consistencias = True

    End Function
    ''' <summary>
    ''' Resets one section's fields and disables that section's Delete button, so Delete is usable
    ''' only after CellEnter has loaded a record. An unknown Tabela changes nothing.
    ''' </summary>
    Private Sub LimpaTela(ByVal Tabela As String)

        Select Case Tabela

            Case "R1921"
                cmb1900iApuracao.SelectedIndex = -1
                cmb1921CodigoAjuste.SelectedIndex = -1
                txt1921DescricaoComplementar.Text = ""
                txt1921VlrAjuste.Text = ""
                btn1921Excluir.Enabled = False

            Case "R1922"
                cmb1922iOrigem.SelectedIndex = -1
                txt1922NroDA.Text = ""
                txt1922NroProcesso.Text = ""
                ' Clearing Text as well as SelectedIndex also blanks any text typed into an
                ' editable combo that matches no item.
                cmb1922iOrigem.Text = ""
                txt1922Processo.Text = ""
                txt1922Complemento.Text = ""
                btn1922Excluir.Enabled = False

            Case "R1923"
                cmb1923Modelo.SelectedIndex = -1
                txt1923Participante.Text = ""
                txt1923Serie.Text = ""
                txt1923Sub.Text = ""
                txt1923NroDoc.Text = ""
                dtp1923DtDoc.Text = ""
                txt1923Item.Text = ""
                txt1923VlrAjuste.Text = ""
                btn1923Excluir.Enabled = False

        End Select

    End Sub
    ''' <summary>
    ''' First enables every key control of the section, then disables them all again when Desabilita
    ''' is True. Passing False therefore unlocks everything, including dtpCompetencia, which Load
    ''' had locked.
    ''' </summary>
    Private Sub TrataCamposChave(ByVal Tabela As String, ByVal Desabilita As Boolean)

        Select Case Tabela

            Case "R1921"

                cmb1900iApuracao.Enabled = True
                dtpCompetencia.Enabled = True
                cmb1900iApuracao.Enabled = True
                dtpDtIni.Enabled = True
                dtpDtFin.Enabled = True
                cmb1921CodigoAjuste.Enabled = True

                If Desabilita = True Then
                    cmb1900iApuracao.Enabled = False
                    dtpCompetencia.Enabled = False
                    cmb1900iApuracao.Enabled = False
                    dtpDtIni.Enabled = False
                    dtpDtFin.Enabled = False
                    cmb1921CodigoAjuste.Enabled = False
                End If

            ' The 1922 and 1923 cases also lock or unlock the parent key controls of the 1921
            ' section, because their records are identified through them.
            Case "R1922"

                cmb1900iApuracao.Enabled = True
                dtpCompetencia.Enabled = True
                cmb1900iApuracao.Enabled = True
                dtpDtIni.Enabled = True
                dtpDtFin.Enabled = True
                cmb1921CodigoAjuste.Enabled = True
                txt1922Processo.Enabled = True

                If Desabilita = True Then
                    cmb1900iApuracao.Enabled = False
                    dtpCompetencia.Enabled = False
                    cmb1900iApuracao.Enabled = False
                    dtpDtIni.Enabled = False
                    dtpDtFin.Enabled = False
                    cmb1921CodigoAjuste.Enabled = False
                    txt1922Processo.Enabled = False
                End If

            ' Besides the shared parent controls, this case handles the six fields that make up a
            ' 1923 item's key. The document date and value stay editable during an alter.
            Case "R1923"
                dtpCompetencia.Enabled = True
                cmb1900iApuracao.Enabled = True
                dtpDtIni.Enabled = True
                dtpDtFin.Enabled = True
                cmb1921CodigoAjuste.Enabled = True
                txt1923Participante.Enabled = True
                cmb1923Modelo.Enabled = True
                txt1923Serie.Enabled = True
                txt1923Sub.Enabled = True
                txt1923NroDoc.Enabled = True
                txt1923Item.Enabled = True

                If Desabilita = True Then
                    dtpCompetencia.Enabled = False
                    cmb1900iApuracao.Enabled = False
                    dtpDtIni.Enabled = False
                    dtpDtFin.Enabled = False
                    cmb1921CodigoAjuste.Enabled = False
                    txt1923Participante.Enabled = False
                    cmb1923Modelo.Enabled = False
                    txt1923Serie.Enabled = False
                    txt1923Sub.Enabled = False
                    txt1923NroDoc.Enabled = False
                    txt1923Item.Enabled = False

                End If

        End Select

    End Sub
End Class
