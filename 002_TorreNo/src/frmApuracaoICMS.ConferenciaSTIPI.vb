' Handlers on the ICMS apuração form that print the apuração book, delete payment rows from the
' E116 and E250 grids, show two ST/IPI conferência reports and implant credit balances for the
' previous competência. Each handler passes the form's connection strings and CaixaEntrada to a
' helper class and reads the competência from dtpCompetencia or from Me.MES and Me.ANO. The two
' report handlers copy the rows returned by ApuracaoICMS into a typed Conferencia_ST_IPI table,
' wrap it in a DataSet as the Crystal data source, set header formulas as quoted literals, then
' open a modal viewer. The two balance handlers prompt for amounts, normalise them to "#0.00",
' find the last date of the previous competência, and call ImplantarSaldoAnteriorICMSIPI with
' either the ICMS/IPI pair or the UF/ST pair filled, leaving the other pair empty.
#Region "Imports"
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports TORROREXFuncoes.Funcoes
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data
Imports TORROREXFuncoes
#End Region

Partial Public Class frmApuracaoICMS
    Inherits System.Windows.Forms.Form

#Region "Propriedades Gerais"
#End Region

    ''' <summary>
    ''' Runs the refresh handler first, with the same sender and args, and only then copies
    ''' connection strings, taxpayer data, competência and settings into a new frmLivrosFiscais
    ''' before calling RegistroApuracaoICMS.
    ''' </summary>
    Private Sub btnImprimirApuracaoCONTMATIC_Click(sender As System.Object, e As System.EventArgs) Handles btnImprimirApuracaoCONTMATIC.Click

        btnRefresh_Click(sender, e)

        Dim Relatorio As New frmLivrosFiscais
        ' ConnectionString and ConnectionStringSPED both receive the SPED connection, and
        ' ConnectionStringDB and ConnectionStringCENTRALIZADOR both receive the centralizador
        ' connection.
        Relatorio.ConnectionString = Me.ConnectionStringSPED
        Relatorio.ConnectionStringMYGASGER = Me.MySettingsConnectionStringMYGASGER
        Relatorio.ConnectionStringDB = Me.MySettingsConnectionStringCENTRALIZADOR
        Relatorio.ConnectionStringSPED = Me.ConnectionStringSPED
        Relatorio.ConnectionStringCENTRALIZADOR = Me.MySettingsConnectionStringCENTRALIZADOR
        Relatorio.CaixaEntrada = Me.CaixaEntrada
        Relatorio.CaixaEntradaNome = Me.NomeCaixaEntrada
        Relatorio.CaixaEntradaIE = Me.IE
        ' PeriodoDe and PeriodoAte get the same picker value, so the range passed covers the
        ' single selected competência.
        Relatorio.PeriodoDe = Me.dtpCompetencia.Value
        Relatorio.PeriodoAte = Me.dtpCompetencia.Value
        Relatorio.TSPED = TSPED
        Relatorio.TelaOrigem = "GIA"
        Relatorio.MySettingsEstaServidorHistorico = MySettingsEstaServidorHistorico
        Relatorio.MySettingsExercicioEscolhido = MySettingsExercicioEscolhido
        Relatorio.IncluirSTLivroFiscal = IncluirSTLivroFiscal
        Relatorio.MySettingsUsuarioLogin = MySettingsNomeUsuarioLogin
        Relatorio.OperacaoProibida = OperacaoProibida
        ' Called last, after every property above has been assigned.
        Relatorio.RegistroApuracaoICMS()

    End Sub

#Region "Tabela Virtual"
    ''' <summary>
    ''' Appends one row to a table that must already have the columns Posicao, Opcao, Topico,
    ''' Descricao, Auxiliar and Somas. Rows are added at the end, so the order of calls sets the row
    ''' order.
    ''' </summary>
    Private Sub TabelaOperacoesProprias(ByVal Tabela As DataTable, ByVal Posicao As String, ByVal Opcao As String, ByVal Topico As String, ByVal Descricao As String, ByVal Auxiliar As String, ByVal Somas As String)
        Dim registro As DataRow
        registro = Tabela.NewRow
        registro("Posicao") = Posicao
        registro("Opcao") = Opcao
        registro("Topico") = Topico
        registro("Descricao") = Descricao
        ' Auxiliar and Somas are written only when non-empty. Otherwise the column keeps its
        ' default value, DBNull unless the column defines one. A Nothing argument throws here on
        ' .Length.
        If Auxiliar.Length > 0 Then
            registro("Auxiliar") = Auxiliar
        End If
        If Somas.Length > 0 Then
            registro("Somas") = Somas
        End If
        Tabela.Rows.Add(registro)
    End Sub
#End Region

    ''' <summary>
    ''' Deletes the current E116 row, but only when it was entered by hand. Persisting the change is
    ''' left to btnSalvar_Click.
    ''' </summary>
    Private Sub btnExcluir_Click(sender As System.Object, e As System.EventArgs) Handles btnExcluir.Click
        If dtgE116.Rows.Count > 0 Then
            If dtgE116.CurrentRow.IsNewRow = False Then
                Dim OrigemTela As String = dtgE116.Rows(dtgE116.CurrentCell.RowIndex).Cells("OrigemTela").Value.ToString.Trim
                ' Val turns the OrigemTela text into a number: "" or "0" gives 0 and the row can
                ' be deleted, while "2" gives 2 and is refused as an automatic entry.
                If Val(OrigemTela.Trim) <> 0 Then
                    MsgBox("Este é um Lançamento gerado Automáticamente pelo sistema e não poderá ser excluído!", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Sub
                End If

                ' DefaultButton2 makes No the default answer, so pressing Enter does not delete.
                Dim RESULTADO As Boolean = MsgBox("Excluir Recolhimento ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "MENSAGEM") = MsgBoxResult.Yes
                If RESULTADO = True Then
                    ' The row leaves the grid first and the save handler runs right after, so
                    ' whatever that handler writes sees the grid without the row.
                    dtgE116.Rows.RemoveAt(dtgE116.CurrentCell.RowIndex)
                    btnSalvar_Click(sender, e)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the E116 handler, this deletes through E220.ExcluirRegistroE250 first and removes the
    ''' grid row only when that call returns True.
    ''' </summary>
    Private Sub btnExcluirST_Click(sender As System.Object, e As System.EventArgs) Handles btnExcluirST.Click
        If dtgE250.Rows.Count > 0 Then
            If dtgE250.CurrentRow.IsNewRow = False Then

                Dim RESULTADO As Boolean = MsgBox("Excluir Recolhimento ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "MENSAGEM") = MsgBoxResult.Yes
                If RESULTADO = True Then
                    Dim E220 As New E220(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR, Me.ConnectionStringSPED, Me.CaixaEntrada)
                    ' MES is the two-digit month ("03" for March) and ANO is the four-digit year
                    ' as a string.
                    E220.MES = Format(Me.dtpCompetencia.Value.Month, "00")
                    E220.ANO = CStr(Me.dtpCompetencia.Value.Year)
                    ' COD_OR comes from the Obrigacao cell of the first selected row, so a row
                    ' must be selected. The row removed later is found through CurrentCell.
                    E220.COD_OR = Me.dtgE250.SelectedRows(0).Cells("Obrigacao").Value.ToString
                    E220.UF = Me.cmbUF.Text.ToString.Trim

                    ' On False the message is shown and the grid stays as it was.
                    If E220.ExcluirRegistroE250 = False Then
                        MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                        Exit Sub
                    End If
                    dtgE250.Rows.RemoveAt(dtgE250.CurrentCell.RowIndex)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entradas conferência report. The totals come from ApuracaoICMS.ConferenciaST_IPI, and the
    ''' taxpayer header comes from a CaixaEntrada lookup.
    ''' </summary>
    Private Sub btnConferenciaST_IPI_Click(sender As System.Object, e As System.EventArgs) Handles btnConferenciaST_IPI.Click
        Try
            ' The test is "<> No", so only an explicit No cancels.
            Dim Confirmar As Boolean = MsgBox("Deseja exibir o relatório de conferência de ST/IP ?", MsgBoxStyle.YesNo, "MENSAGEM") <> MsgBoxResult.No
            If Confirmar = False Then
                Exit Sub
            End If

            ' Identificacao is set before SelectRegistro, and Nome, Cidade, Endereco and IE are
            ' read only after that call.
            Dim CaixaEntradaUtilitario As New TORROREXFuncoes.CaixaEntrada(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR)
            CaixaEntradaUtilitario.DB.ConnectionString = Me.MySettingsConnectionStringCENTRALIZADOR
            CaixaEntradaUtilitario.Identificacao = Me.CaixaEntrada
            CaixaEntradaUtilitario.SelectRegistro()

            Dim ApuracaoICMSFiscal As New ApuracaoICMS(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR, Me.ConnectionStringSPED, Me.CaixaEntrada)
            Dim TabelaRegistros As New DataTable
            Dim AnoCompetencia As String = ""
            Dim Mess As String = ""
            ' Mid is 1-based and assumes the picker text is "MM/yyyy": characters 1–2 give the
            ' month and characters 4–7 give the year. Any other display format yields wrong
            ' pieces.
            AnoCompetencia = Mid(Me.dtpCompetencia.Text, 4, 4)
            Mess = Mid(Me.dtpCompetencia.Text, 1, 2)
            ' The returned table must have the columns C170_CFOP, VL_OPR, C170_VL_BC_ICMS_ST,
            ' C170_VL_ICMS_ST and C170_VL_IPI, which the loop reads by name.
            TabelaRegistros = ApuracaoICMSFiscal.ConferenciaST_IPI(Mess, AnoCompetencia, Me.CaixaEntrada)

            Dim Relatorio As New Relatorio.Conferencia_ST_IPIDataTable
            Relatorio.Namespace = "Conferencia_ST_IPI"
            Dim registro As Relatorio.Conferencia_ST_IPIRow
            ' With zero returned rows the loop is skipped and the report still opens with an empty
            ' table.
            For x As Integer = 0 To TabelaRegistros.Rows.Count - 1
                ' The same taxpayer fields are repeated on every row, next to that row's CFOP
                ' totals.
                registro = Relatorio.NewRow
                registro.RAZAOSOCIAL = CaixaEntradaUtilitario.Nome
                registro.CNPJ = CaixaEntradaUtilitario.Identificacao
                registro.CIDADE = CaixaEntradaUtilitario.Cidade
                registro.ENDERECO = CaixaEntradaUtilitario.Endereco
                registro.INSESTADUAL = CaixaEntradaUtilitario.IE
                registro.CFOP = TabelaRegistros.Rows(x)("C170_CFOP").ToString.Trim
                ' Each value goes through text before CDec, which parses with the current culture.
                ' A DBNull becomes "", CDec("") throws InvalidCastException, and the Catch at the
                ' end handles it.
                registro.VL_OPR = CDec(TabelaRegistros.Rows(x)("VL_OPR").ToString.Trim)
                registro.VL_BC_ICMS_ST = CDec(TabelaRegistros.Rows(x)("C170_VL_BC_ICMS_ST").ToString.Trim)
                registro.VL_ICMS_ST = CDec(TabelaRegistros.Rows(x)("C170_VL_ICMS_ST").ToString.Trim)
                registro.VL_IPI = CDec(TabelaRegistros.Rows(x)("C170_VL_IPI").ToString.Trim)
                Relatorio.Rows.Add(registro)
            Next

            Dim dsdados As New DataSet
            dsdados.Tables.Add(Relatorio)
            Dim Status As String = ""
            ' Confirmar is reused to hold OperacaoProibida. True gives "Competência Fechada" and
            ' False gives "Competência Aberta".
            Confirmar = Me.OperacaoProibida
            If Confirmar = True Then
                Status = "Competência Fechada"
            Else
                Status = "Competência Aberta"
            End If
            ' Appends the competência, so the text reads like "Competência Aberta - (MM/yyyy)"
            ' with the picker's month and year.
            Status += " - (" & Format(Me.dtpCompetencia.Value, "MM/yyyy") & ")"

            Dim RelatorioCrystal As New ReportClass
            ' The typed report is held in a ReportClass variable, and the calls below use only
            ' ReportClass members.
            Dim report_rel As New rpt_TORROREXConferencia_ST_IPI
            RelatorioCrystal = report_rel

            RelatorioCrystal.SetDataSource(dsdados)

            ' Each formula is a Crystal string literal wrapped in single quotes. Single quotes in
            ' the city, address and name are doubled so the literal stays intact.
            RelatorioCrystal.DataDefinition.FormulaFields("Competencia").Text = "'" & Mess & "/" & AnoCompetencia & "'"
            RelatorioCrystal.DataDefinition.FormulaFields("Movimento").Text = "'Entradas'"
            RelatorioCrystal.DataDefinition.FormulaFields("StatusCompetencia").Text = "'" & Status & "'"
            RelatorioCrystal.DataDefinition.FormulaFields("CIDADE").Text = "'" & CaixaEntradaUtilitario.Cidade.Replace("'", "''") & "'"
            RelatorioCrystal.DataDefinition.FormulaFields("ENDERECO").Text = "'" & CaixaEntradaUtilitario.Endereco.Replace("'", "''") & "'"
            RelatorioCrystal.DataDefinition.FormulaFields("INSESTADUAL").Text = "'" & CaixaEntradaUtilitario.IE & "'"
            RelatorioCrystal.DataDefinition.FormulaFields("RAZAOSOCIAL").Text = "'" & CaixaEntradaUtilitario.Nome.Replace("'", "''") & "'"
            RelatorioCrystal.DataDefinition.FormulaFields("CNPJ").Text = "'" & CaixaEntradaUtilitario.Identificacao & "'"

            ' The "1 -" prefix marks the entradas report. The saídas handler uses "2 -".
            Dim Titulo As String = "1 - Relatório Para Conferência do ST e IPI Destacado nas Notas"
            RelatorioCrystal.DataDefinition.FormulaFields("Titulo").Text = "'" & Titulo & "'"

            Dim visual As New rptViewer
            visual.rptDocument = RelatorioCrystal
            ' ShowDialog is modal, so the handler ends only after the viewer closes.
            visual.ShowDialog()

        Catch ex As Exception
            ' Any failure while loading data, converting values or building the report shows only
            ' the exception message, and no report opens.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Saídas version of the handler above. It differs only in the data call, the Movimento formula
    ''' and the title prefix, so changes to column names or formulas need to be made in both.
    ''' </summary>
    Private Sub btnConferenciaST_IPI_Saidas_Click(sender As System.Object, e As System.EventArgs) Handles btnConferenciaST_IPI_Saidas.Click
        Try
            Dim Confirmar As Boolean = MsgBox("Deseja exibir o relatório de conferência de ST/IP ?", MsgBoxStyle.YesNo, "MENSAGEM") <> MsgBoxResult.No
            If Confirmar = False Then
                Exit Sub
            End If

            Dim CaixaEntradaUtilitario As New TORROREXFuncoes.CaixaEntrada(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR)
            CaixaEntradaUtilitario.DB.ConnectionString = Me.MySettingsConnectionStringCENTRALIZADOR
            CaixaEntradaUtilitario.Identificacao = Me.CaixaEntrada
            CaixaEntradaUtilitario.SelectRegistro()

            Dim ApuracaoICMSFiscal As New ApuracaoICMS(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR, Me.ConnectionStringSPED, Me.CaixaEntrada)
            Dim TabelaRegistros As New DataTable
            Dim AnoCompetencia As String = ""
            Dim Mess As String = ""
            AnoCompetencia = Mid(Me.dtpCompetencia.Text, 4, 4)
            Mess = Mid(Me.dtpCompetencia.Text, 1, 2)
            ' Same column contract as ConferenciaST_IPI, because the loop below reads the same
            ' column names.
            TabelaRegistros = ApuracaoICMSFiscal.ConferenciaST_IPI_Saidas(Mess, AnoCompetencia, Me.CaixaEntrada)

            Dim Relatorio As New Relatorio.Conferencia_ST_IPIDataTable
            Relatorio.Namespace = "Conferencia_ST_IPI"

            Dim registro As Relatorio.Conferencia_ST_IPIRow
            For x As Integer = 0 To TabelaRegistros.Rows.Count - 1
                registro = Relatorio.NewRow
                registro.RAZAOSOCIAL = CaixaEntradaUtilitario.Nome
                registro.CNPJ = CaixaEntradaUtilitario.Identificacao
                registro.CIDADE = CaixaEntradaUtilitario.Cidade
                registro.ENDERECO = CaixaEntradaUtilitario.Endereco
                registro.INSESTADUAL = CaixaEntradaUtilitario.IE
                registro.CFOP = TabelaRegistros.Rows(x)("C170_CFOP").ToString.Trim
                registro.VL_OPR = CDec(TabelaRegistros.Rows(x)("VL_OPR").ToString.Trim)
                registro.VL_BC_ICMS_ST = CDec(TabelaRegistros.Rows(x)("C170_VL_BC_ICMS_ST").ToString.Trim)
                registro.VL_ICMS_ST = CDec(TabelaRegistros.Rows(x)("C170_VL_ICMS_ST").ToString.Trim)
                registro.VL_IPI = CDec(TabelaRegistros.Rows(x)("C170_VL_IPI").ToString.Trim)
                Relatorio.Rows.Add(registro)
            Next

            Dim dsdados As New DataSet
            dsdados.Tables.Add(Relatorio)

            Dim Status As String = ""
            Confirmar = Me.OperacaoProibida
            If Confirmar = True Then
                Status = "Competência Fechada"
            Else
                Status = "Competência Aberta"
            End If
            Status += " - (" & Format(Me.dtpCompetencia.Value, "MM/yyyy") & ")"

            Dim RelatorioCrystal As New ReportClass
            Dim report_rel As New rpt_TORROREXConferencia_ST_IPI
            RelatorioCrystal = report_rel

            RelatorioCrystal.SetDataSource(dsdados)

            RelatorioCrystal.DataDefinition.FormulaFields("Competencia").Text = "'" & Mess & "/" & AnoCompetencia & "'"
            ' Movimento is the only formula whose literal differs from the entradas report.
            RelatorioCrystal.DataDefinition.FormulaFields("Movimento").Text = "'Saidas'"
            RelatorioCrystal.DataDefinition.FormulaFields("StatusCompetencia").Text = "'" & Status & "'"
            RelatorioCrystal.DataDefinition.FormulaFields("CIDADE").Text = "'" & CaixaEntradaUtilitario.Cidade.Replace("'", "''") & "'"
            RelatorioCrystal.DataDefinition.FormulaFields("ENDERECO").Text = "'" & CaixaEntradaUtilitario.Endereco.Replace("'", "''") & "'"
            RelatorioCrystal.DataDefinition.FormulaFields("INSESTADUAL").Text = "'" & CaixaEntradaUtilitario.IE & "'"
            RelatorioCrystal.DataDefinition.FormulaFields("RAZAOSOCIAL").Text = "'" & CaixaEntradaUtilitario.Nome.Replace("'", "''") & "'"
            RelatorioCrystal.DataDefinition.FormulaFields("CNPJ").Text = "'" & CaixaEntradaUtilitario.Identificacao & "'"

            Dim Titulo As String = "2 - Relatório Para Conferência do ST e IPI Destacado nas Notas"
            RelatorioCrystal.DataDefinition.FormulaFields("Titulo").Text = "'" & Titulo & "'"

            Dim visual As New rptViewer
            visual.rptDocument = RelatorioCrystal
            visual.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for ICMS and IPI credit balances and stores them for the competência before the
    ''' selected one, after a final confirmation.
    ''' </summary>
    Private Sub btnImplantarSaldoCredor_Click(sender As System.Object, e As System.EventArgs) Handles btnImplantarSaldoCredor.Click
        Dim Mensagem As String = "ATENÇÃO: " & vbCrLf
        Mensagem += vbCrLf & "Esta funcionalidade tem como objetivo implantar Saldo Credor de ICMS/IPI da Competência Anterior a esta Selecionada." & vbCrLf
        Mensagem += vbCrLf & "Após Implantado o Cálculo desta Competencia deverá ser processado para que o saldo Credor componha o valor disponível para utilização."
        MsgBox(Mensagem, MsgBoxStyle.Exclamation, "MENSAGEM")

        Dim SaldoCredorICMS As String
        ' Loops until the value is non-zero or a zero is confirmed. Cancel returns "", which
        ' formats to zero and leads to the zero confirmation, so this loop has no early exit.
        Do
            SaldoCredorICMS = InputBox("Entre com o Saldo Credor para o ICMS:", "SALDO CREDOR ICMS", "")
            ' The comma is turned into a dot because Val only reads a dot as decimal point. When
            ' a comma is present, dots are thousands separators and are dropped first, so
            ' "1.234,56" becomes 1234.56. Format uses the current culture's separator, so under
            ' pt-BR 12.5 comes out as "12,50". That is why the check below replaces the comma
            ' again.
            SaldoCredorICMS = Format(Val(If(SaldoCredorICMS.Contains(","), SaldoCredorICMS.Trim.Replace(".", "").Replace(",", "."), SaldoCredorICMS.Trim)), "#0.00")
            ' Worked case: "1.234,56" becomes "1234.56", then Val gives 1234.56, Format gives
            ' "1234,56" under pt-BR, and the Replace restores "1234.56". That value is non-zero,
            ' so the loop ends. Text such as "abc" gives 0.
            If Val(SaldoCredorICMS.Trim.Replace(",", ".")) = 0 Then
                ' Any answer except No accepts the zero. No asks for the value again.
                Dim Confirmar As Boolean = MsgBox("Valor do ICMS Foi Informado ZERO. Confirma?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") <> MsgBoxResult.No
                If Confirmar = True Then
                    Exit Do
                End If
            Else
                Exit Do
            End If
        Loop

        Dim SaldoCredorIPI As String
        Do
            SaldoCredorIPI = InputBox("Entre com o Saldo Credor para o IPI:", "SALDO CREDOR IPI", "")
            ' Same normalisation and zero check as for ICMS.
            SaldoCredorIPI = Format(Val(If(SaldoCredorIPI.Contains(","), SaldoCredorIPI.Trim.Replace(".", "").Replace(",", "."), SaldoCredorIPI.Trim)), "#0.00")
            If Val(SaldoCredorIPI.Trim.Replace(",", ".")) = 0 Then
                Dim Confirmar As Boolean = MsgBox("Valor do IPI Foi Informado ZERO. Confirma?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") <> MsgBoxResult.No
                If Confirmar = True Then
                    Exit Do
                End If
            Else
                Exit Do
            End If
        Loop

        Dim DATA_EMISSAO_DOCUMENTO As String
        ' Builds the first day of the form's competência as "01/MM/yyyy". CDate parses it with the
        ' current culture, which must read the first part as the day.
        DATA_EMISSAO_DOCUMENTO = "01/" & Me.MES & "/" & Me.ANO
        Dim DadosSPED As New TORROREXFuncoes.DadosSPED(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR, Me.ConnectionStringSPED, Me.CaixaEntrada)
        ' AddMonths(-1) goes back one month and rolls the year: for month "01" it passes "12" and
        ' the previous year. UltimaDataDestaCompetencia receives a two-digit month and a
        ' four-digit year and returns a date string.
        Dim DataCompetencia As String = DadosSPED.UltimaDataDestaCompetencia(Format(CDate(DATA_EMISSAO_DOCUMENTO).AddMonths(-1).Month, "00"), Format(CDate(DATA_EMISSAO_DOCUMENTO).AddMonths(-1).Year, "0000"))
        ' The year and month stored and shown come from the date returned above, not from the
        ' picker.
        Dim AnoCompetencia As String = Format(CDate(DataCompetencia), "yyyy")
        Dim MesCompetencia As String = Format(CDate(DataCompetencia), "MM")

        Mensagem = "Dados para Implantação:" & vbCrLf
        Mensagem += vbCrLf & " -> Saldo Credor ICMS:  " & SaldoCredorICMS
        Mensagem += vbCrLf & " -> Saldo Credor IPI:  " & SaldoCredorIPI & vbCrLf
        Mensagem += vbCrLf & " -> Ref. Competencia: " & MesCompetencia & "/" & AnoCompetencia
        Mensagem += vbCrLf & vbCrLf & "Confirma ?"
        Dim lConfirmar As Boolean = MsgBox(Mensagem, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") <> MsgBoxResult.No
        If lConfirmar = False Then
            Exit Sub
        End If


        Dim ApuracaoICMSFiscal As New ApuracaoICMS(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR, Me.ConnectionStringSPED, Me.CaixaEntrada)
        ' The ICMS and IPI amounts are passed with the UF and ST arguments empty. A False return
        ' shows the cancel message.
        If ApuracaoICMSFiscal.ImplantarSaldoAnteriorICMSIPI(AnoCompetencia, MesCompetencia, SaldoCredorICMS, SaldoCredorIPI, "", "") = False Then
            MsgBox("Processamento Cancelado!", MsgBoxStyle.Information, "MENSAGEM")
        Else
            MsgBox("Saldos Gravados Com Sucesso! Refaça o Cálculo Desta Competência!", MsgBoxStyle.Information, "MENSAGEM")
        End If
    End Sub

    ''' <summary>
    ''' ST version: it asks for a UF and one ICMS-ST credit balance and passes them through the
    ''' UF/ST arguments of the same implantation call.
    ''' </summary>
    Private Sub btnImplantarSaldoCredorICMSST_Click(sender As System.Object, e As System.EventArgs) Handles btnImplantarSaldoCredorICMSST.Click
        Dim Mensagem As String = "ATENÇÃO: " & vbCrLf
        Mensagem += vbCrLf & "Esta funcionalidade tem como objetivo implantar Saldo Credor de ICMS Operações ST da Competência Anterior a esta Selecionada." & vbCrLf
        Mensagem += vbCrLf & "Após Implantado o Cálculo desta Competencia deverá ser processado para que o saldo Credor componha o valor disponível para utilização."
        MsgBox(Mensagem, MsgBoxStyle.Exclamation, "MENSAGEM")

        Dim SaldoCredorICMSST As String
        Dim SiglaUF As String
        Do
            SiglaUF = InputBox("Entre com a SIGLA DA UF:", "SIGLA UF", "")
            ' Cancel or an empty answer returns "" and leaves the handler without saving.
            If String.IsNullOrEmpty(SiglaUF) Then
                Exit Sub
            End If

            ' An invalid UF is cleared, so the single length check below rejects both invalid and
            ' blank input and asks again.
            If Funcoes.ValidaUF(SiglaUF) = False Then
                SiglaUF = ""
            End If
            If SiglaUF.Trim.Length = 0 Then
                MsgBox("Sigla UF Inválida", MsgBoxStyle.Exclamation, "MENSAGEM")
            Else
                Exit Do
            End If
        Loop

        Do
            ' The prompt starts at "0,00". Cancel returns "", which exits, unlike the ICMS/IPI
            ' handler, where cancel leads to the zero confirmation.
            SaldoCredorICMSST = InputBox("Entre com o Saldo Credor para o ICMS ST:", "SALDO CREDOR ICMS", "0,00")
            If String.IsNullOrEmpty(SaldoCredorICMSST) Then
                Exit Sub
            End If
            SaldoCredorICMSST = Format(Val(If(SaldoCredorICMSST.Contains(","), SaldoCredorICMSST.Trim.Replace(".", "").Replace(",", "."), SaldoCredorICMSST.Trim)), "#0.00")
            ' Uses the same comma-to-dot check as the ICMS/IPI handler. Refusing a zero prompts
            ' again through Continue Do. A non-zero value or a confirmed zero reaches Exit Do.
            If Val(SaldoCredorICMSST.Trim.Replace(",", ".")) = 0 Then
                Dim Confirmar As Boolean = MsgBox("Valor do ICMS - ST Foi Informado ZERO. Confirma?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") <> MsgBoxResult.No
                If Confirmar = False Then
                    Continue Do
                End If
            End If
            Exit Do
        Loop

        Dim DATA_EMISSAO_DOCUMENTO As String
        DATA_EMISSAO_DOCUMENTO = "01/" & Me.MES & "/" & Me.ANO
        Dim DadosSPED As New TORROREXFuncoes.DadosSPED(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR, Me.ConnectionStringSPED, Me.CaixaEntrada)
        ' Same previous-month calculation as the ICMS/IPI handler.
        Dim DataCompetencia As String = DadosSPED.UltimaDataDestaCompetencia(Format(CDate(DATA_EMISSAO_DOCUMENTO).AddMonths(-1).Month, "00"), Format(CDate(DATA_EMISSAO_DOCUMENTO).AddMonths(-1).Year, "0000"))
        Dim AnoCompetencia As String = Format(CDate(DataCompetencia), "yyyy")
        Dim MesCompetencia As String = Format(CDate(DataCompetencia), "MM")

        Mensagem = "Dados para Implantação:" & vbCrLf
        Mensagem += vbCrLf & " -> Saldo Credor ICMS - ST:  " & SaldoCredorICMSST
        Mensagem += vbCrLf & " -> Silga da UF:  " & SiglaUF & vbCrLf
        Mensagem += vbCrLf & " -> Ref. Competencia: " & MesCompetencia & "/" & AnoCompetencia
        Mensagem += vbCrLf & vbCrLf & "Confirma ?"
        Dim lConfirmar As Boolean = MsgBox(Mensagem, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") <> MsgBoxResult.No
        If lConfirmar = False Then
            Exit Sub
        End If


        Dim ApuracaoICMSFiscal As New ApuracaoICMS(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR, Me.ConnectionStringSPED, Me.CaixaEntrada)
        ' The ICMS and IPI arguments are empty, and only the UF and the ST amount are passed for
        ' that competência.
        If ApuracaoICMSFiscal.ImplantarSaldoAnteriorICMSIPI(AnoCompetencia, MesCompetencia, "", "", SiglaUF, SaldoCredorICMSST) = False Then
            MsgBox("Processamento Cancelado!", MsgBoxStyle.Information, "MENSAGEM")
        Else
            MsgBox("Saldos Gravados Com Sucesso! Refaça o Cálculo Desta Competência!", MsgBoxStyle.Information, "MENSAGEM")
        End If
    End Sub


End Class
