' Covers the DIFAL part of the ICMS ledger and the IPI and Excel output buttons. All of it uses
' the form's connection strings, CaixaEntrada and the dtpCompetencia date. Choosing a state in
' cmbUF_DIFAL runs ApuracaoICMS.CalcularE310, fills the total boxes and loads the E316 obligations
' into dtgE316. Add appends obligation rows to that grid, Save checks that the grid total matches
' the amount to pay before calling SalvarE316, and Delete removes a row through E311. Other
' handlers enter an opening DIFAL credit balance, open the GARE form, export grids to Excel, look
' up holidays and print the IPI book.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports System.Math
Imports System.Drawing.Size
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports TORROREXFuncoes
Imports System.DBNull

Partial Public Class frmApuracaoICMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for the UF, then the balance. GoTo jumps back to the matching prompt when the UF is
    ''' invalid or a zero balance is not confirmed. The balance is saved against the competence
    ''' before the form's MES/ANO.
    ''' </summary>
    Private Sub btnImplantarSaldoCredorICMSDifal_Click(sender As Object, e As EventArgs) Handles btnImplantarSaldoCredorICMSDifal.Click

        Dim Msg As String = "ATENÇÃO: " & vbCrLf
        Msg = Msg & vbCrLf & "Esta funcionalidade tem como objetivo implantar Saldo Credor de ICMS DIFAL da Competência Anterior a esta Selecionada." & vbCrLf
        Msg = Msg & vbCrLf & "Após Implantado o Cálculo desta Competencia deverá ser processado para que o saldo Credor componha o valor disponível para utilização."

        MsgBox(Msg, MsgBoxStyle.Exclamation, "MENSAGEM")

        Dim SC_Ano As String, SC_Mes As String, SaldoCredorICMSDifal As String, UF As String
        Dim ApuracaoICMS As ApuracaoICMS
        Dim sMes As String
        Dim D1 As String
        Dim NewDate As Date
        Dim Processo As DadosSPED

Bloco_UF:
        UF = InputBox("Entre com a SIGLA DA UF:", "SIGLA UF")

        ' Cancel on the UF box returns an empty string and ends the routine. An invalid UF is
        ' blanked instead, so the check below shows a message and asks again.
        If String.IsNullOrEmpty(UF) Then Exit Sub

        If Not ValidaUF(UF) Then UF = ""

        If UF.Trim.Length = 0 Then
            MsgBox("Sigla UF Inválida", MsgBoxStyle.Exclamation, "MENSAGEM")
            GoTo Bloco_UF

        End If

Bloco_Saldo:

        SaldoCredorICMSDifal = InputBox("Entre com o Saldo Credor para o ICMS DIFAL:", "SALDO CREDOR ICMS DIFAL", "0,00")

        ' An empty result (Cancel) skips the whole block, so nothing is saved.
        If String.IsNullOrEmpty(SaldoCredorICMSDifal) Then

        Else

            ' Val only accepts a dot as the decimal separator, so the comma is swapped first.
            ' Format then writes with the current culture's separator, which is why the next line
            ' swaps it again. Example: "150,5" becomes 150.5, then "150,50" under a comma-decimal
            ' culture.
            SaldoCredorICMSDifal = Format(Val(SaldoCredorICMSDifal.Trim.Replace(",", ".")), "#0.00")

            If Val(SaldoCredorICMSDifal.Trim.Replace(",", ".")) = 0 Then

                If MsgBox("Valor do ICMS - DIFAL Foi Informado ZERO. Confirma?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then

                    GoTo Bloco_Saldo

                End If

            End If

            ' D is built as day 01 of the form's MES/ANO and parsed by CDate under the current
            ' culture.
            Dim D As String = "01/" & MES & "/" & ANO

            Processo = New DadosSPED(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

            ' Steps back one month, so the year rolls back too. For month 01 this gives sMes "12"
            ' and the previous year. NewDate is computed twice with the same result.
            NewDate = CDate(D).AddMonths(-1)
            sMes = Format(NewDate.Month, "00")
            NewDate = CDate(D).AddMonths(-1)

            ' The month and year sent to ImplantarSaldoAnteriorICMSDifal come from the date this
            ' call returns, not directly from sMes and NewDate.
            D1 = Processo.UltimaDataDestaCompetencia(sMes, Format(NewDate.Year, "0000"))

            SC_Ano = Format(CDate(D1), "yyyy")

            SC_Mes = Format(CDate(D1), "MM")

            Msg = "Dados para Implantação:" & vbCrLf
            Msg = Msg & vbCrLf & " -> Saldo Credor ICMS - DIFAL:  " & SaldoCredorICMSDifal
            Msg = Msg & vbCrLf & " -> Silga da UF:  " & UF & vbCrLf
            Msg = Msg & vbCrLf & " -> Ref. Competencia: " & SC_Mes & "/" & SC_Ano

            Msg = Msg & vbCrLf & vbCrLf & "Confirma ?"

            ' Answering No ends the routine without saving and without a message.
            If MsgBox(Msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then

            Else

                ApuracaoICMS = New ApuracaoICMS(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

                ' A False result is reported as cancelled. On success the user is told to
                ' recalculate this competence so the balance is included.
                If ApuracaoICMS.ImplantarSaldoAnteriorICMSDifal(SC_Ano, SC_Mes, UF, SaldoCredorICMSDifal) = False Then

                    MsgBox("Processamento Cancelado!", MsgBoxStyle.Information, "MENSAGEM")

                Else

                    MsgBox("Saldos Gravados Com Sucesso! Refaça o Cálculo Desta Competência!", MsgBoxStyle.Information, "MENSAGEM")

                End If

            End If

        End If


    End Sub

    ''' <summary>
    ''' Every total is reset to "0,00" first, so switching states never leaves the previous state's
    ''' figures. If the UF is blank or IgnorarSPEDSefaz is set, the boxes stay at zero and the
    ''' editing buttons stay disabled.
    ''' </summary>
    Private Sub cmbUF_DIFAL_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbUF_DIFAL.SelectedIndexChanged

        ' Dropping the columns stops the previous state's obligations from staying on screen while
        ' the new state loads.
        dtgE316.Columns.Clear()
        btnSalvar_DIFAL.Enabled = False
        btnAdicionar_DIFAL.Enabled = False
        btnLimparDIFAL.Enabled = False

        txtVL_TOT_DEBITOS_DIFAL.Text = "0,00"
        txtVL_OUT_DEB_DIFAL.Text = "0,00"
        txtVL_TOT_DEB_FCP.Text = "0,00"
        txtTD_DIFAL.Text = "0,00"
        txtVL_TOT_CREDITOS_DIFAL.Text = "0,00"
        txtVL_OUT_CRED_DIFAL.Text = "0,00"
        txtVL_TOT_CRED_FCP.Text = "0,00"
        txtSC_DIFAL.Text = "0,00"
        txtVL_SLD_CRED_ANT_DIFAL.Text = "0,00"
        txtTC_DIFAL.Text = "0,00"
        txtVL_SLD_DEV_ANT_DIFAL.Text = "0,00"
        txtVL_TOT_DED_DIFAL.Text = "0,00"
        txtVL_RECOL_DIFAL.Text = "0,00"
        txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL.Text = "0,00"
        txtDEB_ESP_DIFAL.Text = "0,00"
        txtVL_OUT_DEB_FCP.Text = "0,00"
        txtVL_OUT_CRED_FCP.Text = "0,00"

        If cmbUF_DIFAL.Text.Trim.Length = 0 Then Exit Sub

        If Not IgnorarSPEDSefaz Then

            ' A new ApuracaoICMS is created for each selection. Its properties are read only after
            ' CalcularE310 has run for the chosen month, year and UF.
            With New ApuracaoICMS(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

                .CalcularE310(Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), cmbUF_DIFAL.Text, cmbUF_DIFAL, OperacaoProibida)

                txtVL_TOT_DEBITOS_DIFAL.Text = Format(Funcoes.MyVal(.VL_TOT_DEBITOS_DIFAL), "###,###,##0.00")
                txtVL_OUT_DEB_DIFAL.Text = Format(Funcoes.MyVal(.VL_OUT_DEB_DIFAL), "###,###,##0.00")
                txtVL_TOT_CREDITOS_DIFAL.Text = Format(Funcoes.MyVal(.VL_TOT_CREDITOS_DIFAL), "###,###,##0.00")
                txtVL_OUT_CRED_DIFAL.Text = Format(Funcoes.MyVal(.VL_OUT_CRED_DIFAL), "###,###,##0.00")

                txtVL_TOT_DEB_FCP.Text = Format(Funcoes.MyVal(.VL_TOT_DEB_FCP), "###,###,##0.00")
                txtVL_TOT_CRED_FCP.Text = Format(Funcoes.MyVal(.VL_TOT_CRED_FCP), "###,###,##0.00")

                txtVL_OUT_DEB_FCP.Text = Format(Funcoes.MyVal(.VL_OUT_DEB_FCP), "###,###,##0.00")
                txtVL_OUT_CRED_FCP.Text = Format(Funcoes.MyVal(.VL_OUT_CRED_FCP), "###,###,##0.00")

                ' The previous-balance, deduction, payable, carry-forward and special-debit boxes
                ' each show DIFAL plus FCP together. Example: 100 DIFAL plus 20 FCP shows
                ' "120,00".
                txtVL_SLD_CRED_ANT_DIFAL.Text = Format(Funcoes.MyVal(.VL_SLD_CRED_ANT_DIFAL) + Funcoes.MyVal(.VL_SLD_CRED_ANT_FCP), "###,###,##0.00")

                txtVL_SLD_DEV_ANT_DIFAL.Text = Format(Funcoes.MyVal(.VL_SLD_DEV_ANT_DIFAL) + Funcoes.MyVal(.VL_SLD_DEV_ANT_FCP), "###,###,##0.00")

                txtVL_TOT_DED_DIFAL.Text = Format(Funcoes.MyVal(.VL_TOT_DED_DIFAL) + Funcoes.MyVal(.VL_DEDUCOES_FCP), "###,###,##0.00")
                txtVL_RECOL_DIFAL.Text = Format(Funcoes.MyVal(.VL_RECOL_DIFAL) + Funcoes.MyVal(.VL_RECOL_FCP), "###,###,##0.00")

                txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL.Text = Format(Funcoes.MyVal(.VL_SLD_CREDOR_TRANSPORTAR_DIFAL) + Funcoes.MyVal(.VL_SLD_CRED_TRANSPORTAR_FCP), "###,###,##0.00")

                txtDEB_ESP_DIFAL.Text = Format(Funcoes.MyVal(.DEB_ESP_DIFAL) + Funcoes.MyVal(.DEB_ESP_FCP), "###,###,##0.00")

                ' TD and SC are summed from the text boxes just filled, so these lines must come
                ' after those assignments, and MyVal must read back the "###,###,##0.00" text.
                txtTD_DIFAL.Text = Format(Funcoes.MyVal(txtVL_TOT_DEBITOS_DIFAL.Text) + Funcoes.MyVal(txtVL_OUT_DEB_DIFAL.Text) + Funcoes.MyVal(txtVL_TOT_DEB_FCP.Text) + Funcoes.MyVal(txtVL_OUT_DEB_FCP.Text), "###,###,##0.00")
                txtSC_DIFAL.Text = Format(Funcoes.MyVal(txtVL_TOT_CREDITOS_DIFAL.Text) + Funcoes.MyVal(txtVL_OUT_CRED_DIFAL.Text) + Funcoes.MyVal(txtVL_TOT_CRED_FCP.Text) + Funcoes.MyVal(txtVL_OUT_CRED_FCP.Text), "###,###,##0.00")
                ' TC adds the combined previous credit balance to SC.
                txtTC_DIFAL.Text = Format(Funcoes.MyVal(txtSC_DIFAL.Text) + Funcoes.MyVal(txtVL_SLD_CRED_ANT_DIFAL.Text), "###,###,##0.00")

                ' OperacaoProibida is read after CalcularE310 has run. The editing buttons, turned
                ' off above, are enabled again only for a permitted operation.
                If Not OperacaoProibida Then

                    btnSalvar_DIFAL.Enabled = True
                    btnAdicionar_DIFAL.Enabled = True
                    btnLimparDIFAL.Enabled = True

                End If

                ' The obligations are loaded for the same month, year and trimmed UF, then the
                ' grid is formatted.
                .TrazObrigacoesE316(dtgE316, Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), cmbUF_DIFAL.Text.Trim)
                FormataDataGridView(dtgE316)

            End With

        End If

    End Sub

    Private Sub btnAdicionar_DIFAL_Click(sender As Object, e As EventArgs) Handles btnAdicionar_DIFAL.Click

        ' AddLinha is set back to True only when a row is actually appended, so every early exit
        ' leaves it False.
        AddLinha = False

        ' Obligations can be added only when the combined amount to pay (payable plus special
        ' debit) is above zero.
        If MyVal(txtVL_RECOL_DIFAL.Text) + MyVal(txtDEB_ESP_DIFAL.Text) <= 0 Then

            MsgBox("Não Existem Valores para Obrigações a Recolher.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub

        End If

        If cmbCOD_OR_DIFAL.Text.Trim.Length = 0 Then
            MsgBox("Selecione Código da Obrigação", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub

        End If

        If txtCOD_REC_DIFAL.Text.Trim.Length = 0 Then

            MsgBox("Selecione Código da Receita", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub

        End If

        Dim D1 As Date
        ' The due date, moved back one month and written as MM/yyyy, is compared with the
        ' competence picker's text.
        D1 = txtDT_VCTO_DIFAL.Value.AddMonths(-1)

        Dim MesAnoVcto As String = Format(D1.Month, "00") & "/" & Format(D1.Year, "0000")

        If MesAnoVcto <> dtpCompetencia.Text And MyVal(txtVL_RECOL_DIFAL.Text) + MyVal(txtDEB_ESP_DIFAL.Text) = 0 Then

            MsgBox("Mês/Ano de Vencimento do Recolhimento Inválido", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub

        End If

        If MyVal(txtValor_DIFAL.Text) <= 0 Then

            MsgBox("Valor da Obrigação Não Informado ou Inválido", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub

        End If

        ' The row holds the obligation code (first three characters of the combo, so shorter text
        ' throws), the value as typed, the due date as yyyy/MM/dd and the revenue code. This order
        ' must match the grid's columns.
        Dim NewRow(0 To 3) As String
        NewRow(0) = cmbCOD_OR_DIFAL.Text.Substring(0, 3)
        NewRow(1) = txtValor_DIFAL.Text
        NewRow(2) = Format(txtDT_VCTO_DIFAL.Value, "yyyy/MM/dd")
        NewRow(3) = txtCOD_REC_DIFAL.Text.Trim

        ' When the grid is bound to a DataSet, the row goes into its first table. Otherwise it is
        ' added straight to the grid's rows.
        If Not dtgE316.DataSource Is Nothing Then
            Dim DS As DataSet = CType(dtgE316.DataSource, DataSet)
            DS.Tables(0).Rows.Add(NewRow)

        Else
            dtgE316.Rows.Add(NewRow)

        End If

        FormataDataGridView(dtgE316)

        ' Only the value and revenue code are cleared, so the obligation code and due date carry
        ' over to the next entry.
        txtValor_DIFAL.Text = ""
        txtCOD_REC_DIFAL.Text = ""

        AddLinha = True

    End Sub


    Private Sub btnSalvar_DIFAL_Click(sender As Object, e As EventArgs) Handles btnSalvar_DIFAL.Click


        ' ValTot is kept as a string. Each pass converts it with MyVal, adds the row's Valor cell
        ' and stores the sum back as text.
        Dim ValTot As String = ""
        For x As Integer = 0 To dtgE316.Rows.Count - 1
            ValTot = MyVal(ValTot) + MyVal(dtgE316.Rows(x).Cells("Valor").Value.ToString.Trim)
        Next

        ValTot = Format(MyVal(ValTot), "###,###,##0.00")

        ' Both sides are compared as numbers. Example: grid rows of 100,00 and 50,00 pass only if
        ' payable plus special debit also comes to 150,00.
        If MyVal(ValTot) <> Format(MyVal(txtVL_RECOL_DIFAL.Text) + MyVal(txtDEB_ESP_DIFAL.Text), "#0.00") Then

            MsgBox("Valor Total das Obrigações Não Bate Com a Somatória dos Valores a Recolher da Apuração, ou Não foram incluídas na Grid.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub

        End If

        If MsgBox("Deseja Salvar as Obrigações?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim ApuracaoICMS As ApuracaoICMS = New ApuracaoICMS(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        ' The whole grid is saved for the competence month, year and selected UF.
        ApuracaoICMS.SalvarE316(dtgE316, Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), cmbUF_DIFAL.Text)

    End Sub

    Private Sub btnExcluir_DIFAL_Click(sender As Object, e As EventArgs) Handles btnExcluir_DIFAL.Click

        ' Does nothing on an empty grid or when the current row is the new-row placeholder.
        If dtgE316.Rows.Count = 0 OrElse dtgE316.CurrentRow.IsNewRow = True Then Exit Sub

        If MsgBox("Excluir Recolhimento ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "MENSAGEM") = MsgBoxResult.Yes Then

            ' The E316 record is identified by month, year, obligation code from the selected row,
            ' and trimmed UF.
            Dim E311 As E311 = New E311(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

            E311.MES = Format(dtpCompetencia.Value.Month, "00")
            E311.ANO = dtpCompetencia.Value.Year
            E311.COD_OR = dtgE316.SelectedRows(0).Cells("Obrigacao").Value.ToString
            E311.UF = cmbUF_DIFAL.Text.ToString.Trim

            If Not E311.ExcluirRegistroE316() Then MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")

            ' The current row leaves the grid whether or not the database deletion succeeded.
            dtgE316.Rows.RemoveAt(dtgE316.CurrentCell.RowIndex)

        End If

    End Sub

    Private Sub BtnGAREICMS_Click(sender As System.Object, e As System.EventArgs) Handles BtnGAREICMS.Click

        ' The GARE form needs a selected row in dtgE116, and its Vencimento, CodigoReceita and
        ' Valor cells fill the form.
        If dtgE116.SelectedRows.Count = 0 Then

            MsgBox("Nenhuma Linha Secelionada para Impressão!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub

        End If


        Dim FormGAREICMS As frmGareICMS = New frmGareICMS

        FormGAREICMS.Text = "GARE ICMS"
        FormGAREICMS.MySettingsConnectionStringMYGASGER = Me.MySettingsConnectionStringMYGASGER
        FormGAREICMS.MySettingsConnectionStringCENTRALIZADOR = MySettingsConnectionStringCENTRALIZADOR
        ' The MM/yyyy text is assigned to the picker's Value, so it depends on implicit
        ' string-to-Date conversion.
        FormGAREICMS.dtpCompetencia.Value = Format(dtpCompetencia.Value, "MM/yyyy")
        FormGAREICMS.CaixaEntrada = Me.CaixaEntrada

        FormGAREICMS.DataVencimento = Format(dtgE116.SelectedRows(0).Cells("Vencimento").Value, "dd/MM/yyyy")
        FormGAREICMS.CodReceita = dtgE116.SelectedRows(0).Cells("CodigoReceita").Value.ToString
        FormGAREICMS.Valor = dtgE116.SelectedRows(0).Cells("Valor").Value.ToString
        ' ST is set to "N" and the form opens modally, so this handler waits until it closes.
        FormGAREICMS.ST = "N"

        FormGAREICMS.ShowDialog()

    End Sub

    Private Sub btnExcelIPI_Click(sender As System.Object, e As System.EventArgs) Handles btnExcelIPI.Click

        ' DoEvents lets the wait cursor appear before the export blocks the UI thread.
        Me.Cursor = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        ' Only the grid on the visible IPI tab is exported.
        If TabDetalhamentoIPI.SelectedTab Is TabIPIEntrada Then
            Funcoes.ExportToExcel(dtgIPIEntrada, "", False, False)
        Else
            Funcoes.ExportToExcel(dtgIPISaida, "", False, False)
        End If

        Me.Cursor = Cursors.Default

    End Sub


    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Try
            Dim diretorio As String

            ' Exits only when both grids have no columns. One populated grid is enough to
            ' continue.
            If dtgEntrada.Columns.Count = 0 And dtgSaida.Columns.Count = 0 Then

                MsgBox("Não há registros na GRID a serem exportados", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub

            End If

            If Not FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If


            ' The file name joins the chosen folder, CaixaEntrada, a fixed label and today's
            ' yyyyMMdd, so a second export on the same day replaces the first.
            diretorio = FolderBrowserDialog1.SelectedPath & "\" & CaixaEntrada & "_" & "APURACAO_ICMS" & "_" & Format(Now, "yyyyMMdd")

            If FileIO.FileSystem.FileExists(diretorio & ".xls") Then
                MsgBox(diretorio & ".xls" & " ja existe, e será Substituído.", MsgBoxStyle.Information, "MENSAGEM")
                FileIO.FileSystem.DeleteFile(diretorio & ".xls")
                ' After deleting the old file, waits three seconds before the new export writes to
                ' the same path.
                System.Threading.Thread.Sleep(3000)
            End If

            Me.Cursor = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()

            Funcoes.ExportToExcel2Grids(dtgEntrada, dtgSaida, diretorio & ".xls", True, True)

            Me.Cursor = Cursors.Default
            MsgBox("Planilha salva com sucesso em: " & diretorio & ".xls")

        Catch ex As Exception
            ' Any failure, including one from the folder dialog or the export, is shown as a plain
            ' message box.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when TORROREXFeriados has a row for the date. Any error shows a message and
    ''' returns False, and Finally always closes the connection.
    ''' </summary>
    Private Function VerificaFeriados(CaixaEntrada As String, Data As String) As Boolean

        Dim Retorno As Boolean = False

        Dim Connexao As New OleDbConnection
        Dim Comando As New OleDbCommand

        Try
            Dim Sql As String
            Dim Reader As OleDbDataReader

            Connexao.ConnectionString = MySettingsConnectionStringMYGASGER
            Comando.Connection = Connexao
            If Connexao.State = ConnectionState.Closed Then Connexao.Open()

            Sql = "Select 1 From TORROREXFeriados"
            Sql = Sql & " Where Data = ?"
            Comando.CommandText = Sql
            ' OleDb binds parameters by position to the ? placeholder, so the name is ignored.
            ' CDate runs inside the Try, so a date string that cannot be parsed ends up in the
            ' general catch and the function returns False.
            Comando.Parameters.Add("@Data", OleDbType.Date).Value = CDate(Data)
            Reader = Comando.ExecuteReader
            If Reader.Read Then Retorno = True
            Reader.Close()

        Catch Exp As OleDbException

            MsgBox("Erro No Banco de Dados: " & Exp.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Catch Exp As Exception

            MsgBox(Exp.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Finally

            If Connexao.State = ConnectionState.Open Then Connexao.Close()

        End Try

        Return Retorno

    End Function


    Private Sub btnImprimirApuracaoIPI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimirApuracaoIPI.Click

        Dim Tipo As String
        ' sender is late-bound here. The clicked button's caption names the book in the
        ' confirmation message.
        Dim Fim As String = sender.Text, X As String = sender.Name
        Dim LivrosBD As String = ""
        Dim CodigoSAFX As String = "140"
        Tipo = ""
        Dim Paginacao As Integer = 0
        Dim ContaPaginas As Integer = 0
        Dim CFOP As Integer = 0
        Dim BC As Integer = 0

        ' Both ends of the period shown are the same competence month.
        Dim Msg As String = "Deseja imprimir o Livro Fiscal denominado " & Fim & " no Período entre " & Format(dtpCompetencia.Value, "MM-yyyy") & " e " & Format(dtpCompetencia.Value, "MM-yyyy") & " ?"

        If MsgBox(Msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        'START LIVRO IPI - APURA  
        Tipo = "7" : Paginacao = 0

        Dim DT As New Relatorio.Livro_E_SDataTable
        DT.Namespace = "Livro_E_S"

        ' Start and end are both set to the competence before RegistroDeApuracaoIPI is called.
        PeriodoDe = dtpCompetencia.Value
        PeriodoAte = dtpCompetencia.Value


        ' CFOP and BC are Integers, so these strings are implicitly converted to 88 and 1.
        CFOP = "88"
        BC = "1"

        RegistroDeApuracaoIPI()

        LivrosBD = "LVM8"

        ' Only when TSPED is "S" is the SPED malote processed, for LVM8 with this competence's
        ' year and month and the logged-in user.
        If TSPED = "S" Then

            Dim Malote As New TSPEDMalote(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
            '"Objetivo Processar Dados Para Tabela Malote Sped entrega IPI
            Malote.ProcessarMaloteEntrega(CaixaEntrada, Format(dtpCompetencia.Value.Year, "0000"), Format(dtpCompetencia.Value.Month, "00"), LivrosBD, "", MySettingsUsuarioLogin)

        End If

    End Sub

End Class
