' Windows form that builds and shows a billing statement ("Demonstrativo de Faturamento") for a
' month range. On load, it fills the user combo from the CENTRALIZADOR connection. Picking a user
' caches that accountant's name, CRC and CPF. Processar checks the period and the user, then
' ProcessaRelatorioFaturamento gets rows from RelatorioFaturamento, copies them into a typed
' Relatorio table, fills the Crystal Reports formula fields and opens rptViewer. The public
' MySettings* and CaixaEntrada* fields are read by Form_Load and by processing, so they need their
' values before the form is shown.
Imports System.Data.OleDb
Imports TORROREXFuncoes
Imports TORROREXFuncoes.TORROREXMonitorClasses

Imports CrystalDecisions.CrystalReports.Engine

Public Class frmRelatorioFaturamento

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes()
    Dim Competencia As String = ""
    Dim OperacaoProibida As Boolean = False

    Dim DB As New System.Data.OleDb.OleDbConnection()
    Dim cmd As New System.Data.OleDb.OleDbCommand()
    Dim RS As System.Data.OleDb.OleDbDataReader
    Dim SQL As String = ""
    Dim dtAdapter As New System.Data.OleDb.OleDbDataAdapter()
    Dim Dataset As New DataSet()
    'Minhas configurações SQL
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsConnectionStringSPED As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""

    Public CaixaEntradaNome As String = ""
    Public CaixaEntradaEndereco As String = ""
    Public CaixaEntradaNumero As String = ""
    Public CaixaEntradaBairro As String = ""
    Public CaixaEntradaCidade As String = ""
    Public CaixaEntradaUF As String = ""
    Public CaixaEntradaIE As String = ""
    Public CaixaEntrada As String = ""
    Public TSPED As String = ""

    Dim NomeContador As String = ""
    Dim CRCContador As String = ""
    Dim CPFContador As String = ""

    ''' <summary>
    ''' Both are set by BtnProcessar_Click and then read by ProcessaRelatorioFaturamento, so
    ''' processing uses the period from the last click.
    ''' </summary>
    Dim PeriodoDe As Date
    Dim PeriodoAte As Date

    Private Sub Form_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ''====> carrega o combo de usuarios 
        Dim oUsuarios As New TORROREXFuncoes.Usuarios(MySettingsUsuarioLogin)
        oUsuarios.DB.ConnectionString = MySettingsConnectionStringCENTRALIZADOR
        oUsuarios.SelectUsuarios(CaixaEntrada, cmbUsuario, Nothing, True, True)

        ' Mid is 1-based, so this tests characters 9 to 12 of CaixaEntrada. For any other code,
        ' the option is both disabled and unchecked, so it cannot stay checked from the designer.
        If Mid(CaixaEntrada, 9, 4) <> "0001" Then
            ChkSomarValoresFiliais.Enabled = False
            ChkSomarValoresFiliais.Checked = False
        End If

    End Sub

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click

        ' Close is followed by an explicit Dispose of the form.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub BtnProcessar_Click(sender As System.Object, e As System.EventArgs) Handles BtnProcessar.Click

        ' A "month/year" string such as "3/2024" is assigned to a Date. The value therefore comes
        ' from implicit conversion under the current culture, not from the day picked in txtDe.
        PeriodoDe = txtDe.Value.Month & "/" & txtDe.Value.Year
        ' Takes the last day of txtAte's month. For example, year 2024 and month 2 give
        ' 29/02/2024.
        PeriodoAte = Me.Func_Ultimo_Dia_Mes(txtAte.Value.Year, txtAte.Value.Month)
        Dim Periodo As TimeSpan = PeriodoAte.Subtract(PeriodoDe)

        ' Whole days between the two dates. For example, 01/01/2023 to 31/12/2023 is 364 days and
        ' is allowed. 01/01/2023 to 31/01/2024 is 395 days and is rejected.
        If (Periodo.Days > 365) Then
            MsgBox("O Período Excedeu" & ChrW(&HFEFF) & " 12 Meses!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' A negative span means the end month comes before the start month.
        If Periodo.Days < 0 Then
            MsgBox("Data Final Superior a Data Inicial!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
       
        ' The report prints the accountant's data, so a user must be chosen first.
        If cmbUsuario.Text.Trim.Length = 0 Then
            MsgBox("Selecione Um Usuário Contabilista Para o Arquivo", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Call ProcessaRelatorioFaturamento()


    End Sub

    Private Sub cmbUsuario_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbUsuario.SelectedIndexChanged

        ' Skips the event while the combo has no text, for example while it is being filled.
        If cmbUsuario.Text.Trim.Length = 0 Then Exit Sub


        Dim oUsuarios As New TORROREXFuncoes.Usuarios(MySettingsUsuarioLogin)
        oUsuarios.DB.ConnectionString = MySettingsConnectionStringCENTRALIZADOR
        ' The user key is the text before the first "-", trimmed. For example, "ABC - Name" gives
        ' "ABC".
        oUsuarios.Usuario = cmbUsuario.Text.Split("-"c)(0).Trim()

        ' The cached fields change only when the lookup succeeds. On failure, the previously
        ' selected accountant's data is kept.
        If oUsuarios.SelectRegistro = True Then
            NomeContador = oUsuarios.Nome
            CRCContador = oUsuarios.CRC
            CPFContador = oUsuarios.CPF

        End If

    End Sub

    Private Sub ProcessaRelatorioFaturamento()
        Dim oRelatorioFaturamento As RelatorioFaturamento = New RelatorioFaturamento(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR, Me.MySettingsConnectionStringSPED, Me.CaixaEntrada)
        Dim dtRelatorioFaturamento As DataTable = New DataTable()

        ' Fills dtRelatorioFaturamento for the period. The last argument asks for values summed
        ' across branches when the box is checked.
        oRelatorioFaturamento.RelatorioFaturamento_Select(dtRelatorioFaturamento, PeriodoDe, PeriodoAte, IIf(ChkSomarValoresFiliais.Checked, True, False))


        'into table
        Dim orptDemonstrativoFaturamento As rpt_DemonstrativoFaturamento = Nothing
        Dim ofrmRelatorio As rptViewer = Nothing
        Try
            Dim mrRelatorioFaturamento As Relatorio.RelatorioFaturamentoDataTable = New Relatorio.RelatorioFaturamentoDataTable
            mrRelatorioFaturamento.Namespace = "RelF100DespesasFrtSegOutDa"

            ' Each source row becomes one report row. "Mes" and "Ano" are joined as "Mes / Ano",
            ' and the three values go through CDec. Empty or non-numeric text makes CDec throw,
            ' and the Catch below shows that error.
            For intIndice As Integer = 0 To dtRelatorioFaturamento.Rows.Count - 1
                Dim drRelatorioFaturamento As Relatorio.RelatorioFaturamentoRow = mrRelatorioFaturamento.NewRow()

                drRelatorioFaturamento.Data = dtRelatorioFaturamento.Rows(intIndice).Item("Mes").ToString().Trim() & " / " & dtRelatorioFaturamento.Rows(intIndice).Item("Ano").ToString().Trim()
                drRelatorioFaturamento.VL_ReceitaVendas = CDec(dtRelatorioFaturamento.Rows(intIndice).Item("VL_Receita").ToString().ToString())
                drRelatorioFaturamento.VL_Servicos = CDec(dtRelatorioFaturamento.Rows(intIndice).Item("Vl_Servico").ToString().Trim())
                drRelatorioFaturamento.VL_Faturamento = CDec(dtRelatorioFaturamento.Rows(intIndice).Item("Vl_Faturamento").ToString().Trim())

                mrRelatorioFaturamento.Rows.Add(drRelatorioFaturamento)
            Next

            'criando a tabela do relatorio
            Dim dsRelatorio As New DataSet()
            ' SetDataSource reads the typed table through this DataSet, so the table must be added
            ' before the call.
            dsRelatorio.Tables.Add(mrRelatorioFaturamento)

            orptDemonstrativoFaturamento = New rpt_DemonstrativoFaturamento()

            orptDemonstrativoFaturamento.SetDataSource(dsRelatorio)
            ' Formula text is a Crystal string literal in single quotes. Where a value may contain
            ' an apostrophe, it is doubled (O'Brien → 'O''Brien') so the literal stays closed.
            orptDemonstrativoFaturamento.DataDefinition.FormulaFields("Title").Text = "'Demonstrativo de Faturamento'"
            ' The competence label shows only the starting month and year, such as '3/2024'.
            orptDemonstrativoFaturamento.DataDefinition.FormulaFields("Competencia").Text = "'" & PeriodoDe.Month & "/" & PeriodoDe.Year & "'"


            orptDemonstrativoFaturamento.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & "'"
            orptDemonstrativoFaturamento.DataDefinition.FormulaFields("NomeCaixaEntrada").Text = "'" & CaixaEntradaNome.Replace("'", "''") & "'"
            orptDemonstrativoFaturamento.DataDefinition.FormulaFields("Endereco").Text = "'" & CaixaEntradaEndereco.Replace("'", "''") & "'"
            orptDemonstrativoFaturamento.DataDefinition.FormulaFields("Cidade").Text = "'" & CaixaEntradaCidade.Replace("'", "''") & "'"
            orptDemonstrativoFaturamento.DataDefinition.FormulaFields("UF").Text = "'" & CaixaEntradaUF & "'"
            orptDemonstrativoFaturamento.DataDefinition.FormulaFields("IE").Text = "'" & CaixaEntradaIE & "'"

            orptDemonstrativoFaturamento.DataDefinition.FormulaFields("NomeContador").Text = "'" & NomeContador.Replace("'", "''") & "'"
            orptDemonstrativoFaturamento.DataDefinition.FormulaFields("CRCContador").Text = "'" & CRCContador & "'"
            orptDemonstrativoFaturamento.DataDefinition.FormulaFields("CPFContador").Text = "'" & CPFContador & "'"

            ' variaveis para data de impressao
            Dim DtImpressao As String = ""

            ' Builds "dd de MÊS de yyyy". For example, 5 March 2024 gives "05 de MARÇO de 2024".
            DtImpressao = Format(DateTime.Now.Day, "00") & " de"

            ' Month - 1 maps January..December to 0..11, so every month has a case.
            Select Case DateTime.Now.Month - 1
                Case 0
                    DtImpressao = DtImpressao & " JANEIRO"
                Case 1
                    DtImpressao = DtImpressao & " FEVEREIRO"
                Case 2
                    DtImpressao = DtImpressao & " MARÇO"
                Case 3
                    DtImpressao = DtImpressao & " ABRIL"
                Case 4
                    DtImpressao = DtImpressao & " MAIO"
                Case 5
                    DtImpressao = DtImpressao & " JUNHO"
                Case 6
                    DtImpressao = DtImpressao & " JULHO"
                Case 7
                    DtImpressao = DtImpressao & " AGOSTO"
                Case 8
                    DtImpressao = DtImpressao & " SETEMBRO"
                Case 9
                    DtImpressao = DtImpressao & " OUTUBRO"
                Case 10
                    DtImpressao = DtImpressao & " NOVEMBRO"
                Case 11
                    DtImpressao = DtImpressao & " DEZEMBRO"
            End Select

            DtImpressao = DtImpressao & " de " & DateTime.Now.Year

            orptDemonstrativoFaturamento.DataDefinition.FormulaFields("DataImpressao").Text = "'" & DtImpressao & "'"

            ' ShowDialog blocks until the viewer closes, so the Finally cleanup runs only after
            ' the user closes the report.
            ofrmRelatorio = New rptViewer()
            ofrmRelatorio.rptDocument = orptDemonstrativoFaturamento
            ofrmRelatorio.ShowDialog()

        Catch ex As Exception
            ' Any failure while copying rows, setting fields or showing the viewer ends here as a
            ' message box.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' The viewer is disposed first, then the report is closed and disposed. Each step is
            ' guarded because an exception may occur before either object exists.
            If ofrmRelatorio IsNot Nothing Then ofrmRelatorio.Dispose()
            If orptDemonstrativoFaturamento IsNot Nothing Then
                orptDemonstrativoFaturamento.Close()
                orptDemonstrativoFaturamento.Dispose()
            End If
        End Try
    End Sub

#Region "Classes Extraidas do Sistema"


    Function Func_Ultimo_Dia_Mes(ByVal Ano As String, ByVal Mes As String) As Date
        'Função torna o último dia de um mês
        Dim Result As Date
        ' Ano and Mes arrive as strings and are converted implicitly by DateSerial. It moves to
        ' the first day of the next month and steps back one day, so 2023 and 2 give 01/03/2023
        ' and then 28/02/2023.
        Result = DateAdd("m", 1, DateSerial(Ano, Mes, 1)) 'passa primeiro dia do mês e adiciona mais um mês
        Result = DateAdd("d", -1, Result) 'subtrai um dia do primeiro dia do próximo mês
        Func_Ultimo_Dia_Mes = Result
    End Function

#End Region

#Region "Help"

    ''' <summary>
    ''' Opens the help window modally.
    ''' </summary>
    Private Sub btnHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnHelp.Click
        Dim oHelp As New TORROREXRelatorioFaturamentoHelp()
        oHelp.ShowDialog()
    End Sub
#End Region

End Class
