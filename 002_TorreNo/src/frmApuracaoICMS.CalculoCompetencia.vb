' Runs the monthly ICMS and IPI apuração for the competência chosen in dtpCompetencia and shows
' the results on the form. btnRefresh_Click first warns about excluded document situations and
' stops, or asks for confirmation, when NF-e or NFC documents lack event queries. It then has
' ApuracaoICMS fill the entrada and saída grids, compute the E110, E210, E310 and E510 totals and
' list the E116 obligations, which FormataDataGridViewE116 lays out. For RJ it also rebuilds E116
' records through TORROREXFuncoes.E111 objects, each given MES, ANO and DT_VCTO before its rebuild
' call. Afterwards it may mask the final balances, runs the GIA, logs the operation and updates
' the competência status, sharing form fields such as MES, ANO, ConnectionStringSPED and
' OperacaoProibida with the rest of the class.
Imports TORROREXFuncoes
Imports RaldaTor

Partial Public Class frmApuracaoICMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays out a grid already filled with E116 obligations. Each of the five columns is looked up
    ''' by name, so the grid must hold Obrigacao, Valor, Vencimento, CodigoReceita and OrigemTela
    ''' before this runs. The grid ends up read-only, with single full-row selection and alternating
    ''' row shading.
    ''' </summary>
    Private Sub FormataDataGridViewE116(ByRef dgv As DataGridView)
        'Trata Cabecalho
        dgv.DefaultCellStyle.NullValue = ""

        dgv.Columns("Obrigacao").HeaderText = "Obrigação"
        dgv.Columns("Obrigacao").Width = 70
        dgv.Columns("Obrigacao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        dgv.Columns("Valor").HeaderText = "Valor"
        dgv.Columns("Valor").Width = 80
        dgv.Columns("Valor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        dgv.Columns("Vencimento").HeaderText = "Vencimento"
        dgv.Columns("Vencimento").Width = 70
        dgv.Columns("Vencimento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        dgv.Columns("CodigoReceita").HeaderText = "Código Receita"
        dgv.Columns("CodigoReceita").Width = 70
        dgv.Columns("CodigoReceita").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        dgv.Columns("OrigemTela").HeaderText = "Origem Tela"
        dgv.Columns("OrigemTela").Width = 60
        dgv.Columns("OrigemTela").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Fill mode makes OrigemTela absorb whatever width the fixed-width columns leave over.
        dgv.Columns("OrigemTela").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = False
        dgv.AllowUserToResizeRows = False
        Dim estiloAlternativo As New DataGridViewCellStyle()
        estiloAlternativo.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = estiloAlternativo
        dgv.MultiSelect = False
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.RowHeadersVisible = False

    End Sub

    ''' <summary>
    ''' Recalculates and displays the apuração for dtpCompetencia. Several checks can end it before
    ''' anything is calculated. A failed E111 validation ends it from inside the Try, which also
    ''' skips the non-conformity masking, the GIA, the log and the status update.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        LimpaTela()

        ' Built from the form's MES and ANO, not from dtpCompetencia. Those fields are only reset
        ' from the date picker near the end, so this starts from the competência processed last.
        Dim dataProcess As String = "01" + "/" + MES + "/" + ANO

        Dim DadosSpedTemp As DadosSPED = New DadosSPED(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        ' Takes the month before dataProcess. For example, MES 01 with ANO yyyy gives month 12 of
        ' the year before, because AddMonths rolls the year back. Parsing dataProcess as
        ' day/month/year depends on the current culture.
        Dim DataUltimoProcessoCompetenciaAnterior As String = DadosSpedTemp.UltimaDataDestaCompetencia(Format(CDate(dataProcess).AddMonths(-1).Month, "00"), Format(CDate(dataProcess).AddMonths(-1).Year, "0000"))

        Dim Msg, sMsgDocsSemConsultaEventos As String

        ' Informational only: the box offers just OK, and processing always continues after it.
        Msg = "ATENÇÃO: Os valores apresentados excluem os Documentos cuja Situação (COD_SIT) estejam iguais a:"
        Msg += vbCrLf
        Msg += vbCrLf + " -> Ent/Sai:"
        Msg += vbCrLf + "              02-Cancelado"
        Msg += vbCrLf + "              03-Cancelado Extemporâneo"
        Msg += vbCrLf + "              04-Denegadas"
        Msg += vbCrLf
        Msg += vbCrLf + " -> Nas Saídas:"
        Msg += vbCrLf + "              01-Extemporânea (Regular)"
        Msg += vbCrLf + "              05-Inutilizadas"
        Msg += vbCrLf + "              07-Extemporânea Complementar"
        Msg += vbCrLf
        Msg += vbCrLf + "Qualquer comparação com outras fontes/telas devem ser levado em consideração estes critérios."
        MsgBox(Msg, MsgBoxStyle.Exclamation, "MENSAGEM")

        sMsgDocsSemConsultaEventos = ""

        ' A blank result means there is nothing to report. Any text stops processing below or
        ' requires confirmation.
        sMsgDocsSemConsultaEventos = TrazQuaisDocumentosAindaSemConsultaEventos("S", CaixaEntrada, Format(dtpCompetencia.Value.Year, "0000"), Format(dtpCompetencia.Value.Month, "00"), MySettingsConnectionStringCENTRALIZADOR)

        If Not (sMsgDocsSemConsultaEventos.Trim.Length = 0) Then
            Dim Msgform As frmMsg = New frmMsg
            Msgform.TituloTela = "NOTAS SEM CONSULTA DE EVENTOS"
            sMsgDocsSemConsultaEventos = "Existem NFEs Sem Nenhuma Consulta de Eventos ..." + vbCrLf + sMsgDocsSemConsultaEventos
            Msgform.Texto = sMsgDocsSemConsultaEventos
            Msgform.ShowDialog()

            ' After seeing the list, only a homologation user may choose to go on; every other
            ' user is stopped here.
            If UsuarioHomologacaoInterna(MySettingsUsuarioLogin) Then
                If MsgBox("Usuário de Homologação, deseja Prosseguir com o processamento?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = vbNo Then
                    Exit Sub
                End If
            Else
                MsgBox("O Processamento Interrompido!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        End If

        ' The NFC check applies only to competências on or after the date parsed from 03/2019.
        ' Unlike the NF-e case, any user may continue, and the acceptance is written to the
        ' operations log with type V.
        If dtpCompetencia.Value >= CDate("03/2019") Then
            Dim sMsgNCFsSemConsultaEvento As String = ""
            sMsgNCFsSemConsultaEvento = TrazNFCAindaSemConsultaEventos("S", CaixaEntrada, Format(dtpCompetencia.Value.Year, "0000"), Format(dtpCompetencia.Value.Month, "00"), MySettingsConnectionStringCENTRALIZADOR)

            If Not (sMsgNCFsSemConsultaEvento.Trim.Length = 0) Then
                Dim msg1 As String = "ATENÇÃO! Existem NFCs Sem Nenhuma Consulta de Eventos!"
                msg1 = msg1 + vbCrLf
                msg1 = msg1 + vbCrLf + "Desesa Prosseguir com o processamento?"
                If MsgBox(msg1, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = vbYes Then
                    Dim DadosSpedLOG As DadosSPED = New DadosSPED(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
                    DadosSpedLOG.LEVAR_GravaLogOperacoes(Now, MySettingsUsuarioLogin, "Apuração de ICMS", "V", "Usuário " + MySettingsUsuarioLogin + " está ciente que há NFCs sem a consulta de eventos e aceitou seguir com o processamento da Apuração de ICMS.")
                Else
                    Exit Sub
                End If
            End If
        End If

        ' Kept in a form field because it is read after the Try to decide whether the final
        ' balances are hidden. It is fetched before the calculation, so that check follows even a
        ' failed calculation.
        TrazInfoDocumentosNaoConformidade = Funcoes.TrazInfoDocumentosNaoConformidade(True, True, "S", CaixaEntrada, ANO, MES, TSPED, ConnectionStringSPED)

        ' Apur carries the computed totals from each Calcular call to the text boxes that display
        ' them.
        Dim Apur As ApuracaoICMS = New ApuracaoICMS(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Dim oFeriados As Feriados = New Feriados(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
        Dim calculoFalhou As Boolean = False

        Try
            Apur.PopulaGridTotais(dtgEntrada, "E", Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"))
            FormataDataGridView(dtgEntrada)
            Apur.PopulaGridTotais(dtgSaida, "S", Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"))
            FormataDataGridView(dtgSaida)

            Dim item As ComboItem.ItemTextValue
            Dim arrText As String()

            ' Fills Descricao from the first cmbCFOP item whose value matches the CFOP. Only the
            ' text between the first and second hyphen is kept. Text with no hyphen raises an
            ' index error, and so does an empty CFOP cell. The Catch below reports it, and the
            ' GIA, the log and the status update after the Try are then skipped.
            For i As Integer = 0 To dtgEntrada.Rows.Count - 1
                For j As Integer = 0 To cmbCFOP.Items.Count - 1
                    item = DirectCast(cmbCFOP.Items(j), ComboItem.ItemTextValue)
                    If dtgEntrada.Rows(i).Cells("CFOP").Value.ToString.Trim = item.getValue Then
                        arrText = item.getText.Trim().Split("-")
                        dtgEntrada.Rows(i).Cells("Descricao").Value = arrText(1)
                        Exit For
                    End If
                Next
            Next

            ' Same CFOP description lookup for the saídas grid, with the same failure cases as the
            ' entradas loop.
            For i As Integer = 0 To dtgSaida.Rows.Count - 1
                For j As Integer = 0 To cmbCFOP.Items.Count - 1
                    item = DirectCast(cmbCFOP.Items(j), ComboItem.ItemTextValue)
                    If dtgSaida.Rows(i).Cells("CFOP").Value.ToString.Trim = item.getValue Then
                        arrText = item.getText.Trim().Split("-")
                        dtgSaida.Rows(i).Cells("Descricao").Value = arrText(1)
                        Exit For
                    End If
                Next
            Next

            ' A failed validation leaves the Sub from inside the Try. calculoFalhou stays False,
            ' but the masking, GIA, log and status update are all skipped.
            If Apur.Valida_RegistrosE111(Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), OperacaoProibida) = False Then Exit Sub

            ' CalcularE110 loads the VL_ values of Apur shown below. Each value passes through
            ' MyVal and is formatted with two decimals and digit grouping.
            Apur.CalcularE110(Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), OperacaoProibida)

            txtVL_TOT_DEBITOS.Text = Format(MyVal(Apur.VL_TOT_DEBITOS), "###,###,##0.00")
            txtVL_AJ_DEBITOS.Text = Format(MyVal(Apur.VL_AJ_DEBITOS), "###,###,##0.00")
            txtVL_TOT_AJ_DEBITOS.Text = Format(MyVal(Apur.VL_TOT_AJ_DEBITOS), "###,###,##0.00")
            txtVL_ESTORNOS_CRED.Text = Format(MyVal(Apur.VL_ESTORNOS_CRED), "###,###,##0.00")
            txtVL_TOT_CREDITOS.Text = Format(MyVal(Apur.VL_TOT_CREDITOS), "###,###,##0.00")
            txtVL_AJ_CREDITOS.Text = Format(MyVal(Apur.VL_AJ_CREDITOS), "###,###,##0.00")
            txtVL_TOT_AJ_CREDITOS.Text = Format(MyVal(Apur.VL_TOT_AJ_CREDITOS), "###,###,##0.00")
            txtVL_ESTORNOS_DEB.Text = Format(MyVal(Apur.VL_ESTORNOS_DEB), "###,###,##0.00")
            txtVL_SLD_CREDOR_ANT.Text = Format(MyVal(Apur.VL_SLD_CREDOR_ANT), "###,###,##0.00")
            txtVL_SLD_APURADO.Text = Format(MyVal(Apur.VL_SLD_APURADO), "###,###,##0.00")
            txtVL_TOT_DED.Text = Format(MyVal(Apur.VL_TOT_DED), "###,###,##0.00")
            txtVL_ICMS_RECOLHER.Text = Format(MyVal(Apur.VL_ICMS_RECOLHER), "###,###,##0.00")
            txtVL_SLD_CREDOR_TRANSPORTAR.Text = Format(MyVal(Apur.VL_SLD_CREDOR_TRANSPORTAR), "###,###,##0.00")
            txtDEB_ESP.Text = Format(MyVal(Apur.DEB_ESP), "###,###,##0.00")

            ' Total débitos is recomputed from the displayed, already rounded text boxes. For
            ' example, debits 100.00, adjustments 10.00, credit reversals 5.00 and total
            ' adjustments 2.00 show 117.00.
            txtTD.Text = Format(MyVal(txtVL_TOT_DEBITOS.Text) + MyVal(txtVL_AJ_DEBITOS.Text) + MyVal(txtVL_ESTORNOS_CRED.Text) + MyVal(txtVL_TOT_AJ_DEBITOS.Text), "###,###,##0.00")
            txtSC.Text = Format(MyVal(txtVL_TOT_CREDITOS.Text) + MyVal(txtVL_AJ_CREDITOS.Text) + MyVal(txtVL_ESTORNOS_DEB.Text) + MyVal(txtVL_TOT_AJ_CREDITOS.Text), "###,###,##0.00")
            ' Total créditos adds the previous creditor balance to the credit subtotal; a subtotal
            ' of 80.00 plus a balance of 20.00 gives 100.00.
            txtTC.Text = Format(MyVal(txtSC.Text) + MyVal(txtVL_SLD_CREDOR_ANT.Text), "###,###,##0.00")

            ' E210 computes the ST apuração per UF. E310 computes DIFAL and is skipped when
            ' IgnorarSPEDSefaz is set. OperacaoProibida goes to every calculation and is read
            ' after them to decide what gets enabled and rebuilt.
            Apur.CalcularE210(Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), "", cmbUF, OperacaoProibida, UF)
            If Not (IgnorarSPEDSefaz) Then
                Apur.CalcularE310(Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), "", cmbUF_DIFAL, OperacaoProibida)
            End If

            ' The save, add and clear buttons are enabled, and the RJ rebuilds done, only when no
            ' prohibited operation is flagged. Setting SelectedIndex to 0 requires cmbCOD_OR to
            ' hold at least one item.
            If OperacaoProibida = False Then
                btnSalvar.Enabled = True
                btnAdicionar.Enabled = True
                btnLimpar.Enabled = True
                cmbCOD_OR.SelectedIndex = 0

                If (UF = "RJ") Then

                    ' With no configured due day, only the FETHERJ record further below is
                    ' rebuilt.
                    If (Dt_vencimento.Trim.Length > 0) Then

                        'Reconstituir o registro E116 para a origem Tela 5.3 e 5.4 que na Tela 5.3 é a GIAICMS e na 5.4 o DAICMS
                        Dim Regsitro_E111_para_DAICMS As TORROREXFuncoes.E111
                        Regsitro_E111_para_DAICMS = New TORROREXFuncoes.E111(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
                        Regsitro_E111_para_DAICMS.MES = Format(dtpCompetencia.Value.Month, "00")
                        Regsitro_E111_para_DAICMS.ANO = Format(dtpCompetencia.Value.Year, "0000")

                        ' Dt_vencimento must hold only a day. For example, day "10" with
                        ' competência month 05 gives 10/06/yyyy (the following month). A day that
                        ' month lacks, such as 31 in June, becomes its last day. That date goes to
                        ' RetornaVencimentoUtil.
                        Dim MesVencimento As Date = dtpCompetencia.Value.AddMonths(1)
                        ' Val of a non-numeric or zero day gives 0, and a Date with day 0 throws.
                        ' The Catch then reports the error, and the rest of the calculation is
                        ' skipped.
                        Dim DataVencimento As Date = New Date(MesVencimento.Year, MesVencimento.Month, Math.Min(CInt(Val(Dt_vencimento)), Date.DaysInMonth(MesVencimento.Year, MesVencimento.Month)))
                        ' Each rebuild in this block gets its DT_VCTO from DataVencimento through
                        ' RetornaVencimentoUtil. MES, ANO and DT_VCTO must all be set before its
                        ' Reconstitui call.
                        Regsitro_E111_para_DAICMS.DT_VCTO = oFeriados.RetornaVencimentoUtil(DataVencimento)
                        Regsitro_E111_para_DAICMS.ReconstituiRegistroE116OrigemTela53e54()

                        'Reconstituir o registro E116 para a origem Tela 5.2 que na Tela 5.2 é o GNRE
                        Dim Regsitro_E111_para_GNRE As TORROREXFuncoes.E111
                        Regsitro_E111_para_GNRE = New TORROREXFuncoes.E111(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
                        Regsitro_E111_para_GNRE.MES = Format(dtpCompetencia.Value.Month, "00")
                        Regsitro_E111_para_GNRE.ANO = Format(dtpCompetencia.Value.Year, "0000")
                        Regsitro_E111_para_GNRE.DT_VCTO = oFeriados.RetornaVencimentoUtil(DataVencimento)
                        Regsitro_E111_para_GNRE.ReconstituiRegistroE116OrigemTela52()

                        'Reconstituir o registro E116 para a origem Tela 5.5 e 5.6 que na Tela é a SIMPLES NACIONAL
                        Dim Regsitro_E111_para_SimplesNacional As TORROREXFuncoes.E111
                        Regsitro_E111_para_SimplesNacional = New TORROREXFuncoes.E111(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
                        Regsitro_E111_para_SimplesNacional.MES = Format(dtpCompetencia.Value.Month, "00")
                        Regsitro_E111_para_SimplesNacional.ANO = Format(dtpCompetencia.Value.Year, "0000")
                        Regsitro_E111_para_SimplesNacional.DT_VCTO = oFeriados.RetornaVencimentoUtil(DataVencimento)
                        Regsitro_E111_para_SimplesNacional.ReconstituiRegistroE116OrigemTela55e56()
                    End If

                    'Reconstituir o registro E116 para a origem a tela 5.7 que no caso é o FETHERJ
                    Dim Registro_E111_para_Fetherj As TORROREXFuncoes.E111
                    Registro_E111_para_Fetherj = New TORROREXFuncoes.E111(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
                    Registro_E111_para_Fetherj.MES = Format(dtpCompetencia.Value.Month, "00")
                    Registro_E111_para_Fetherj.ANO = Format(dtpCompetencia.Value.Year, "0000")
                    ' FETHERJ always uses day 20 of the month after the competência, regardless of
                    ' Dt_vencimento. For example, competência 05 produces the string 20/06/yyyy
                    ' for RetornaVencimentoUtil.
                    Registro_E111_para_Fetherj.DT_VCTO = oFeriados.RetornaVencimentoUtil("20/" + Format(dtpCompetencia.Value.AddMonths(1), "MM/yyyy"))
                    Registro_E111_para_Fetherj.ReconstituiRegistroE116OrigemTela57()

                End If
            End If

            ' E510 fills the IPI values shown below. Its totals follow the ICMS pattern; for
            ' example, debits 50.00 plus other debits 5.00 show 55.00.
            Apur.CalcularE510(Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), OperacaoProibida)

            txtVL_DEB_IPI.Text = Format(MyVal(Apur.VL_DEB_IPI), "###,###,##0.00")
            txtVL_OD_IPI.Text = Format(MyVal(Apur.VL_OD_IPI), "###,###,##0.00")
            txtVL_CRED_IPI.Text = Format(MyVal(Apur.VL_CRED_IPI), "###,###,##0.00")
            txtVL_OC_IPI.Text = Format(MyVal(Apur.VL_OC_IPI), "###,###,##0.00")
            txtVL_SD_ANT_IPI.Text = Format(MyVal(Apur.VL_SD_ANT_IPI), "###,###,##0.00")
            txtVL_SC_IPI.Text = Format(MyVal(Apur.VL_SC_IPI), "###,###,##0.00")
            txtVL_SD_IPI.Text = Format(MyVal(Apur.VL_SD_IPI), "###,###,##0.00")

            txtTDIPI.Text = Format(MyVal(txtVL_DEB_IPI.Text) + MyVal(txtVL_OD_IPI.Text), "###,###,##0.00")
            txtSCIPI.Text = Format(MyVal(txtVL_CRED_IPI.Text) + MyVal(txtVL_OC_IPI.Text), "###,###,##0.00")
            ' Total IPI credits add the previous balance VL_SD_ANT_IPI to the credit subtotal.
            txtTCIPI.Text = Format(MyVal(txtSCIPI.Text) + MyVal(txtVL_SD_ANT_IPI.Text), "###,###,##0.00")

            ' Automatic E116 obligations are generated first so that TrazObrigacoesE116 lists
            ' them. The grid is formatted only after it is filled, because FormataDataGridViewE116
            ' addresses its columns by name.
            GerarE116RecolhimentoAutomatico()
            Apur.TrazObrigacoesE116(dtgE116, Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"))
            FormataDataGridViewE116(dtgE116)

            Apur.TrazDetalhamentoIPI(dtgIPIEntrada, Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), "E")
            FormataDataGridView(dtgIPIEntrada)
            Apur.TrazDetalhamentoIPI(dtgIPISaida, Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), "S")
            FormataDataGridView(dtgIPISaida)

            ' Or evaluates both operands, so CLAS_ESTAB_IND is trimmed even when IndAtiv is 0 and
            ' must not be Nothing.
            If IndAtiv = "0" Or CLAS_ESTAB_IND.Trim.Length > 0 Then
                gbDetalhamentoIPI.Visible = True
            Else
                gbDetalhamentoIPI.Visible = False
            End If

            ' Enabled even when a prohibited operation was flagged.
            btnImprimirGIA.Enabled = True

            If Not (OperacaoProibida = True) Then
                ' From here on ConnectionStringSPED holds the centralizer connection string, so
                ' R1400, the GIA and the status update below use it. The field keeps this value
                ' after the Sub ends.
                ConnectionStringSPED = MySettingsConnectionStringCENTRALIZADOR
                Dim R1400 As R1400 = New R1400(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada, "S")
                Dim Dad As DadosSPED = New DadosSPED(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
                ' R1400 needs both the UF's IBGE code and its abbreviation before CalcularR1400,
                ' which takes the year before the month.
                R1400.CodigoUF = Dad.RetornaCodigosIBGEUF(UF)
                R1400.UF = UF
                R1400.CalcularR1400(Format(dtpCompetencia.Value.Year, "0000"), Format(dtpCompetencia.Value.Month, "00"))
            End If

            ' With no E116 obligation listed and a non-zero ICMS to pay, the amount and
            ' Cod_Receita are prefilled for a manual entry. Swapping commas for dots lets Val tell
            ' zero from non-zero: 0,00 becomes 0.00, read as 0, while 0,50 becomes 0.50, read as
            ' 0.5.
            If (dtgE116.Rows.Count = 0) And (Val(txtVL_ICMS_RECOLHER.Text.Replace(",", ".")) <> 0) Then
                txtValor.Text = txtVL_ICMS_RECOLHER.Text
                txtCOD_REC.Text = Cod_Receita
            End If
        Catch ex As Exception
            ' Marks the failure so the masking below still runs, while the GIA, log and status
            ' update do not.
            calculoFalhou = True
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        End Try

        ' Masking is skipped entirely when the centralizer connection string contains this
        ' literal. Otherwise any non-conformity text hides the final ICMS, ST and DIFAL balances
        ' as *,** and offers to show the documents.
        If InStr(MySettingsConnectionStringCENTRALIZADOR, "59956466000108", CompareMethod.Binary) = 0 Then
            If Not (TrazInfoDocumentosNaoConformidade.Trim.Length = 0) Then
                txtVL_SLD_APURADO.Text = "*,**" : txtVL_TOT_DED.Text = "*,**" : txtVL_ICMS_RECOLHER.Text = "*,**" : txtVL_SLD_CREDOR_TRANSPORTAR.Text = "*,**" : txtDEB_ESP.Text = "*,**"
                txtVL_SLD_DEV_ANT_ST.Text = "*,**" : txtVL_DEDUCOES_ST.Text = "*,**" : txtVL_ICMS_RECOL_ST.Text = "*,**" : txtVL_SLD_CRED_ST_TRANSPORTAR.Text = "*,**" : txtDEB_ESP_ST.Text = "*,**"
                txtVL_SLD_DEV_ANT_DIFAL.Text = "*,**" : txtVL_TOT_DED_DIFAL.Text = "*,**" : txtVL_RECOL_DIFAL.Text = "*,**" : txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL.Text = "*,**" : txtDEB_ESP_DIFAL.Text = "*,**"
                Dim sMsg As String = "ATENÇÃO: Existem Documentos Ainda Não Importados e/ou em Intervenção!" + vbCrLf
                sMsg = sMsg + vbCrLf + "O Saldo Final da Apuração está propositalmente omitido, até que não haja esta ocorrência." + vbCrLf
                sMsg = sMsg + vbCrLf + "Deseja Visualizar as Ocorrências ?"
                If MsgBox(sMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = vbYes Then
                    Dim Msgform As frmMsg = New frmMsg
                    Msgform.TituloTela = "NÃO CONFORMIDADE DOS DOCUMENTOS PARA O PROCESSAMENTO"
                    Msgform.Texto = TrazInfoDocumentosNaoConformidade
                    Msgform.ShowDialog()
                End If
            End If
        End If

        If calculoFalhou Then Exit Sub

        If Not (OperacaoProibida = True) Then
            'Para gerar a GIA, é necessário que esteja calculado o Livro de ICMS
            ANO = Format(dtpCompetencia.Value.Year, "0000")
            MES = Format(dtpCompetencia.Value.Month, "00")

            Dim GIA As TORROREXGia = New TORROREXGia(ConnectionStringSPED, CaixaEntrada, ANO, MES)

            GIA.TSPED = TSPED
            ' Names the field that holds the last ICMS book calculation date.
            ' AlteraDataRecalculoApuracao runs only when Calcular reports success.
            GIA.CampoUltimoCalculo = "DtUltCalculoLivroICMS"
            If (GIA.Calcular("S") = True) Then
                GIA.AlteraDataRecalculoApuracao()
            End If
        End If

        ' Written only when the calculation did not throw. Early exits above skip it.
        DadosSpedTemp.LEVAR_GravaLogOperacoes(Now, MySettingsUsuarioLogin, "Cálculo da Apuração de ICMS", "C", "Calculo da Apuração de ICMS.")

        ' Also runs when OperacaoProibida was set; in that case ConnectionStringSPED was not
        ' switched above.
        Dim TSPEDCompetencia As New TSPEDCompetencia(ConnectionStringSPED)
        'marca o Status do botão, a operação e o USUÁRIO e COMPETENCIA que realizO QUAL PROCESSAMENTO
        TSPEDCompetencia.AtualizaStatusAcaoCompetencia(CaixaEntrada, Format(dtpCompetencia.Value.Year, "0000"), Format(dtpCompetencia.Value.Month, "00"), MySettingsUsuarioLogin, False, False, "")

    End Sub

End Class
