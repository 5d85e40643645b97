' Handles the fiscal-book screen's actions: it loads the accountant's data, confirms and prints
' the IPI assessment book and the entry and exit terms, hands ICMS assessment to another form, and
' checks whether the closing period is still open. The handlers share fields of the partial class,
' such as DB, cmd, RS, SQL, Tabela, PeriodoDe/PeriodoAte, TSPED and OperacaoProibida. Each
' database handler points the shared DB at the CENTRALIZADOR string, opens it if closed and closes
' it in Finally. When TSPED is "S", a TSPEDMalote delivery is recorded after a report is printed
' or fails.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports System.Data.OleDb

Partial Public Class TORROREXGadgetLivrosFiscais
    Inherits LivrosFiscaisBase

    ''' <summary>
    ''' Looks up the selected user and copies Nome, CRC and CPF into the CaixaEntradaContador
    ''' fields. A blank selection exits before any connection is touched. If no row matches, the
    ''' earlier values stay as they were.
    ''' </summary>
    Private Sub cmbContador_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbContador.SelectedIndexChanged

        If cmbContador.Text.Trim.Length = 0 Then
            Exit Sub
        End If

        Try

            Me.DB.ConnectionString = Me.ConnectionStringCENTRALIZADOR
            Me.cmd.Connection = Me.DB

            If Me.DB.State = ConnectionState.Closed Then
                Me.DB.Open()
            End If

            ' OleDb binds "?" placeholders by position, so the "@Usuario" name below is only a
            ' label and the order of AddWithValue calls is what counts.
            SQL = "SELECT * FROM Usuario WITH (NOLOCK)"
            SQL = SQL & " WHERE Usuario = ?"

            Me.cmd.CommandText = SQL
            ' cmd is shared with other handlers, so leftover parameters must be removed before
            ' adding this one.
            Me.cmd.Parameters.Clear()
            Me.cmd.Parameters.AddWithValue("@Usuario", Me.cmbContador.Text)
            Me.RS = Me.cmd.ExecuteReader

            ' Only the first matching row is read; any further matches are ignored.
            If Me.RS.Read() Then

                CaixaEntradaContadorNome = RS("Nome").ToString.Trim
                CaixaEntradaContadorCRC = RS("CRC").ToString.Trim
                CaixaEntradaContadorCPF = RS("CPF").ToString.Trim

            End If

            Me.RS.Close()

        Catch myerror As OleDb.OleDbException
            MsgBox("Aviso do Banco de Dados: " & myerror.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch eSQLErr As Exception
            MsgBox(eSQLErr.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' The shared command and connection are reset on both success and failure, so the next
            ' handler starts from a closed connection with no parameters.
            Me.cmd.Parameters.Clear()
            If Me.DB.State = ConnectionState.Open Then
                Me.DB.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' One handler serves five buttons and tells them apart by Name. Consistencias(True) runs only
    ''' for the entry and exit term buttons, and a False result ends the click before any prompt.
    ''' </summary>
    Private Sub RegistroDe_E_S_(sender As Object, e As System.EventArgs) Handles btnApuracaoIPI.Click, btnTermoRegistroDeEntradas.Click, btnTermoRegistroDeSaidas.Click, btnTermoApuracaoDoICMS.Click, btnTermoApuracaoDoIPI.Click

        Dim sBotaoClicado As String = sender.Text
        Dim sBotaoClicadoNAME As String = sender.Name
        Dim Relatorio As String = ""
        If sBotaoClicadoNAME <> "btnApuracaoICMS" And sBotaoClicadoNAME <> "btnApuracaoIPI" Then
            If sBotaoClicadoNAME = "btnTermoRegistroDeEntradas" Or sBotaoClicadoNAME = "btnTermoRegistroDeSaidas" Then
                If Not Consistencias(True) Then Exit Sub
            End If
        End If
        Dim sMensagem1 As String = "Deseja imprimir o Livro Fiscal denominado "
        ' For example, with Jan 2024 to Mar 2024 selected, the period text is " no Período entre
        ' 01-2024 e 03-2024 ?". For the two term buttons it is replaced by an empty string.
        Dim sMensagem2 As String = " no Período entre " & Format(txtCompetenciaDe.Value, "MM-yyyy") & " e " & Format(txtCompetenciaAte.Value, "MM-yyyy") & " ?"

        If sBotaoClicadoNAME = "btnTermoRegistroDeEntradas" Or _
           sBotaoClicadoNAME = "btnTermoRegistroDeSaidas" Then
            sMensagem1 = "Deseja imprimir o Termo denominado "
            sMensagem2 = ""
        End If
        ' A "No" answer falls into the empty branch and nothing is printed.
        If MsgBox(sMensagem1 & sBotaoClicado & sMensagem2, _
                   MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
        Else
            ' Print settings go into shared fields before either path runs. Val turns the margin
            ' text into a count of spaces, so "5" gives five spaces and non-numeric text gives 0
            ' and an empty margin.
            QtdeColunas = 140
            MargemEsquerda = Space(Val(txtMargemEsquerda.Text))
            Pagina = 0
            UltimaFolha = Val(txtUltimaFolha.Text.Trim)
            ' A fresh shared Tabela is made on each click, so the later Tables.Add succeeds
            ' because the table belongs to no other DataSet yet. The IPI path builds its own local
            ' table instead.
            Tabela = New Relatorio.Livro_E_SDataTable
            Tabela.Namespace = "Livro_E_S"

            PeriodoDe = Me.txtCompetenciaDe.Value
            PeriodoAte = Me.txtCompetenciaAte.Value
            QtdeLinhasUteis = Val(txtQtdeLinhasUteis.Text)
            NumeroDaOrdem = Val(txtNumeroDaOrdem.Text.Trim)
            ' Relatorio is "LVM8" only for the IPI button; the other path sends an empty report
            ' code to the delivery.
            If sender.Name = "btnApuracaoIPI" Then
                ' RegistroDeApuracaoIPI shows its own errors and does not rethrow, so the delivery
                ' below runs whether or not the report succeeded.
                RegistroDeApuracaoIPI()
                Relatorio = "LVM8"
                If TSPED = "S" Then
                    Dim TSPEDMalote As New TORROREXFuncoes.TSPEDMalote(Me.ConnectionStringMYGASGER, Me.ConnectionStringCENTRALIZADOR)
                    ' The delivery takes year and month from the start competence only, with an
                    ' empty error text.
                    TSPEDMalote.ProcessarMaloteEntrega(CaixaEntrada, Format(txtCompetenciaDe.Value.Year, "0000"), Format(txtCompetenciaDe.Value.Month, "00"), Relatorio, "", MySettingsUsuarioLogin)
                End If
            Else

                Try
                    Dim ds As DataSet
                    Dim rpt As rpt_Livro
                    Dim frm As rptViewer
                    ds = New DataSet
                    ds.Tables.Add(Tabela)
                    rpt = New rpt_Livro
                    ' The report reads the shared Tabela through a new DataSet and is shown
                    ' modally, so the delivery and cleanup below wait until the viewer closes.
                    rpt.SetDataSource(ds)
                    frm = New rptViewer
                    frm.CrystalReportViewer1.DisplayGroupTree = False
                    frm.rptDocument = rpt
                    frm.ShowDialog()

                    If TSPED = "S" Then
                        Dim TSPEDMalote As New TORROREXFuncoes.TSPEDMalote(Me.ConnectionStringMYGASGER, Me.ConnectionStringCENTRALIZADOR)
                        TSPEDMalote.ProcessarMaloteEntrega(CaixaEntrada, Format(txtCompetenciaDe.Value.Year, "0000"), Format(txtCompetenciaDe.Value.Month, "00"), Relatorio, "", MySettingsUsuarioLogin)
                    End If
                    lblStatus.Text = ""
                    Application.DoEvents()
                    ' Data is cleared only after the viewer has closed.
                    ds.Clear()
                    Tabela.Clear()
                Catch e2 As Exception
                    MsgBox("Mensagem: " & e2.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                    If TSPED = "S" Then

                        Dim TSPEDMalote As New TORROREXFuncoes.TSPEDMalote(Me.ConnectionStringMYGASGER, Me.ConnectionStringCENTRALIZADOR)
                        ' On failure, the delivery uses the start month, like the success
                        ' entry, and passes the full exception text.
                        TSPEDMalote.ProcessarMaloteEntrega(CaixaEntrada, Format(txtCompetenciaDe.Value.Year, "0000"), Format(txtCompetenciaDe.Value.Month, "00"), Relatorio, e2.ToString, MySettingsUsuarioLogin)
                    End If
                Finally
                    ' Runs on success and failure alike, leaving the status label empty and the
                    ' progress bar hidden and at zero.
                    lblStatus.Text = ""
                    ProgressBar1.Minimum = 0 : ProgressBar1.Maximum = 0 : ProgressBar1.Value = 0 : 'Barra de progresso
                    ProgressBar1.Visible = False
                End Try
            End If
        End If
    End Sub


    ''' <summary>
    ''' Passes this form's connection strings, company, period, flags and login to a new
    ''' frmLivrosFiscais and calls RegistroApuracaoICMS on it directly, without showing that form.
    ''' ConnectionString, ConnectionStringDB and ConnectionStringSPED all receive the CENTRALIZADOR
    ''' string, and TelaOrigem is set to "GIA".
    ''' </summary>
    Private Sub btnApuracaoICMS_Click(sender As System.Object, e As System.EventArgs) Handles btnApuracaoICMS.Click
        Dim Livros As New frmLivrosFiscais

        Livros.ConnectionString = Me.ConnectionStringCENTRALIZADOR
        Livros.ConnectionStringMYGASGER = Me.ConnectionStringMYGASGER
        Livros.ConnectionStringDB = Me.ConnectionStringCENTRALIZADOR
        Livros.ConnectionStringSPED = ConnectionStringCENTRALIZADOR
        Livros.ConnectionStringCENTRALIZADOR = Me.ConnectionStringCENTRALIZADOR
        Livros.CaixaEntrada = Me.CaixaEntrada

        Livros.CaixaEntradaNome = Me.CaixaEntradaNome
        Livros.CaixaEntradaIE = Me.CaixaEntradaIE
        Livros.PeriodoDe = txtCompetenciaDe.Value
        Livros.PeriodoAte = txtCompetenciaAte.Value
        Livros.TSPED = Me.TSPED
        Livros.TelaOrigem = "GIA"
        Livros.MySettingsEstaServidorHistorico = Me.MySettingsEstaServidorHistorico
        Livros.MySettingsExercicioEscolhido = Me.MySettingsExercicioEscolhido
        Livros.IncluirSTLivroFiscal = Me.IncluirSTLivroFiscal
        Livros.MySettingsUsuarioLogin = Me.MySettingsUsuarioLogin
        Livros.OperacaoProibida = Me.OperacaoProibida
        Livros.RegistroApuracaoICMS()

    End Sub

    ''' <summary>
    ''' Calls PrRFDLivroIPI once per month from PeriodoDe to PeriodoAte and turns result set 0 (CFOP
    ''' totals) and result set 1 (adjustments) into rows of one local table. It then shows the
    ''' result in the IPI report. Errors appear in message boxes and are not rethrown.
    ''' </summary>
    Private Sub RegistroDeApuracaoIPI()
        Dim DtInicio As Date = Me.PeriodoDe
        Dim ds As DataSet
        Dim row As Relatorio.Livro_RegistroApuracaoIPIRow
        Dim rpt As rpt_Livro_RegistroApuracaoIPI
        Dim frm As rptViewer
        ' This local Tabela hides the shared field of the same name, so the shared table is left
        ' untouched here.
        Dim Tabela As Relatorio.Livro_RegistroApuracaoIPIDataTable
        Dim dsAux As DataSet
        Dim adp As OleDbDataAdapter
        Dim I, J As Integer
        Try

            Me.DB.ConnectionString = Me.ConnectionStringCENTRALIZADOR
            Me.cmd.Connection = Me.DB

            If Me.DB.State = ConnectionState.Closed Then
                Me.DB.Open()
            End If

            Tabela = New Relatorio.Livro_RegistroApuracaoIPIDataTable
            Tabela.Namespace = "Livro_RegistroApuracaoIPI"

            ' A string comparison works here because yyyy-MM is fixed width, so "2024-02" sorts
            ' before "2024-10". Only year and month are compared, so the last month is included
            ' whatever the days.
            While (Format(DtInicio, "yyyy-MM") <= Format(PeriodoAte, "yyyy-MM"))
                Me.lblStatus.Text = Format(DtInicio, "MM/yyyy")
                Competencia = Format(DtInicio.Month, "00") & "/" & Format(DtInicio.Year, "0000")
                Application.DoEvents()
                ' The call text is built by joining strings with Funcoes.aspas around each value.
                ' For March 2024, @Ano receives 2024 and @Mes receives 03, because
                ' Format(Val("3"), "00") pads the month to two digits.
                SQL = "EXEC	PrRFDLivroIPI"
                SQL = SQL & " @CaixaEntrada=" & Funcoes.aspas(CaixaEntrada) & "," & Space(1)
                SQL = SQL & " @Ano=" & Funcoes.aspas(CStr(DtInicio.Year)) & "," & Space(1)
                SQL = SQL & " @Mes =" & Funcoes.aspas(Format(Val(CStr(DtInicio.Month)), "00"))

                Me.cmd.CommandText = SQL
                ' A CommandTimeout of 0 sets no time limit, so a slow month waits for the
                ' procedure as long as it takes.
                Me.cmd.CommandTimeout = 0
                ds = New DataSet
                adp = New OleDbDataAdapter
                adp.SelectCommand = Me.cmd
                ' Fill adds one DataTable to ds for each result set the procedure returns.
                adp.Fill(ds)
                ' A month with no result sets is skipped before the progress bar setup.
                If Format(PeriodoDe, "dd-MM-yyyy") = Format(PeriodoAte, "dd-MM-yyyy") OrElse ds.Tables.Count = 0 Then
                    If ds.Tables.Count = 0 Then
                        ' The month must advance before Continue, or the While condition would
                        ' never change and the loop would not end.
                        DtInicio = DtInicio.AddMonths(1) : Continue While
                    End If
                End If
                Me.ProgressBar1.Visible = True
                ' The bar's range is the count of result sets minus one, and its Value is never
                ' advanced inside the loops below.
                Me.ProgressBar1.Minimum = 0 : Me.ProgressBar1.Maximum = ds.Tables.Count - 1 : Me.ProgressBar1.Value = 0

                ' Result sets after index 1 still add rows, but those rows get only MES and
                ' COMPETENCIA.
                For I = 0 To ds.Tables.Count - 1
                    For J = 0 To ds.Tables(I).Rows.Count - 1
                        ' NewRow only builds the row with the table's schema; it joins the table
                        ' at Rows.Add below.
                        row = Tabela.NewRow
                        With row
                            ' Each row is stamped with its loop month, so rows from several months
                            ' can be told apart in one table.
                            .MES = Format(DtInicio, "MM")
                            .COMPETENCIA = Format(DtInicio, "MM/yyyy")
                            If I = 0 Then
                                ' The first CFOP character picks the group heading, so CFOP "5102"
                                ' gives "5" and the 5000 heading. Any other leading character, or
                                ' an empty CFOP, leaves GRU01 unset.
                                Dim GRU01 As String = Mid(ds.Tables(0).Rows(J).Item("CFOP").ToString.Trim, 1, 1)

                                If GRU01 = "1" Then
                                    .GRU01 = "1000 - Entradas e/ou Aquisição de Serviços no Estado"
                                ElseIf GRU01 = "2" Then
                                    .GRU01 = "2000 - Entradas e/ou Aquisição de Serviços de outros Estados"
                                ElseIf GRU01 = "3" Then
                                    .GRU01 = "3000 - Entradas e/ou Aquisição de Serviços no Exterior"
                                ElseIf GRU01 = "5" Then
                                    .GRU01 = "5000 - Saídas e/ou Aquisição de Serviços no Estado"
                                ElseIf GRU01 = "6" Then
                                    .GRU01 = "6000 - Saídas e/ou Aquisição de Serviços de outros Estados"
                                ElseIf GRU01 = "7" Then
                                    .GRU01 = "7000 - Saídas e/ou Aquisição de Serviços no Exterior"
                                End If
                                .Layout = "1"
                                .TIPODOCUMENTO = ds.Tables(0).Rows(J).Item("TipoDocumento").ToString.Trim
                                ' The match is exact, so Entradas gives Folha 1 and Saidas gives
                                ' Folha 2; any other value leaves Folha unset. Result set 1 rows
                                ' always get Folha 3 and Layout 2.
                                If .TIPODOCUMENTO = "Entradas" Then
                                    .Folha = "1"
                                ElseIf .TIPODOCUMENTO = "Saidas" Then
                                    .Folha = "2"
                                End If

                                .GRU02 = ds.Tables(0).Rows(J).Item("CFOP").ToString.Trim
                                ' Result set 0 amounts are passed as trimmed text, while result
                                ' set 1 amounts below go through Funcoes.MyVal.
                                .VL_CONTABIL = ds.Tables(0).Rows(J).Item("ValorContabil").ToString.Trim
                                .VL_BC_IPI = ds.Tables(0).Rows(J).Item("BaseCalculo").ToString.Trim
                                .VL_IPI = ds.Tables(0).Rows(J).Item("Imposto").ToString.Trim
                                .VL_ISENTOS = ds.Tables(0).Rows(J).Item("Isentas").ToString.Trim
                                .VL_OUTRAS = ds.Tables(0).Rows(J).Item("OUTRos").ToString.Trim

                            ElseIf I = 1 Then
                                .Folha = "3"
                                .Layout = "2"
                                .GRU01 = ds.Tables(1).Rows(J).Item("GRU01").ToString.Trim
                                .GRU02 = ds.Tables(1).Rows(J).Item("GRU02").ToString.Trim
                                .DescGRU01 = ds.Tables(1).Rows(J).Item("DescGru01").ToString.Trim
                                .DESC_COMP = ds.Tables(1).Rows(J).Item("DESC_COMP").ToString.Trim
                                .VL_AJUSTE = Funcoes.MyVal(ds.Tables(1).Rows(J).Item("VL_AJUSTE").ToString.Trim)
                                .VL_TOPICO = Funcoes.MyVal(ds.Tables(1).Rows(J).Item("VL_TOPICO").ToString.Trim)
                            End If
                        End With
                        Tabela.Rows.Add(row)
                    Next
                Next
                DtInicio = DtInicio.AddMonths(1)
            End While

            dsAux = New DataSet

            dsAux.Tables.Add(Tabela)
            rpt = New rpt_Livro_RegistroApuracaoIPI
            ' Formula fields take Crystal string literals, so each value is wrapped in single
            ' quotes. In the company name each single quote is doubled, so A'B becomes 'A''B'.
            rpt.DataDefinition.FormulaFields("CaixaEntradaCNPJ").Text = "'" & Me.CaixaEntrada & "'"
            rpt.DataDefinition.FormulaFields("CaixaEntradaNome").Text = "'" & Replace(Me.CaixaEntradaNome, "'", "''") & "'"
            rpt.DataDefinition.FormulaFields("CaixaEntradaIE").Text = "'" & Me.CaixaEntradaIE & "'"
            ' TermoUtilizado is shown upper-cased.
            rpt.DataDefinition.FormulaFields("TermoUtilizado").Text = "'" & Me.TermoUtilizado.ToUpper & "'"
            ' The report is bound to the DataTable itself rather than to the DataSet that holds
            ' it.
            rpt.SetDataSource(dsAux.Tables(0))
            frm = New rptViewer
            frm.rptDocument = rpt
            frm.ShowDialog()

        Catch myerror As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & myerror.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch e2 As Exception
            MsgBox("Mensagem: " & e2.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' Runs on success and failure alike: it closes the shared connection and resets the
            ' progress bar and status label.
            Me.ProgressBar1.Visible = False
            If Me.DB.State = ConnectionState.Open Then
                Me.DB.Close()
            End If
            lblStatus.Text = ""
            ProgressBar1.Minimum = 0 : ProgressBar1.Maximum = 0 : ProgressBar1.Value = 0 : 'Barra de progresso
            ProgressBar1.Visible = False
        End Try
    End Sub


    ''' <summary>
    ''' Whenever the final competence changes, Mes and Ano are refreshed and OperacaoProibida is
    ''' cleared, then set again if the competence status is anything but "A". The status lookup uses
    ''' Diversos.ConnectionStringDB rather than this form's connection strings.
    ''' </summary>
    Private Sub txtCompetenciaAte_ValueChanged(sender As System.Object, e As System.EventArgs) Handles txtCompetenciaAte.ValueChanged
        Mes = Format(txtCompetenciaAte.Value.Month, "00")
        Ano = Format(txtCompetenciaAte.Value.Year, "0000")
        Me.OperacaoProibida = False
        Dim ObjTSPEDCompetencia As New TORROREXFuncoes.TSPEDCompetencia(Diversos.ConnectionStringDB)
        Dim Status As String = ""
        Dim Mensagem As String = ""
        ObjTSPEDCompetencia.RetornarStatusCompetencia(Me.CaixaEntrada, Me.Ano, Me.Mes, Status, Mensagem, "", "")
        If Status <> "A" Then
            Me.OperacaoProibida = True
            MsgBox("Competência " & txtCompetenciaAte.Text & " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If
        ' A historical-server setting of "S" blocks operations even for an open competence,
        ' without any message. This reads My.Settings directly, while the ICMS handler passes on
        ' the MySettingsEstaServidorHistorico field.
        If (My.Settings.EstaServidorHistorico = "S") Then
            Me.OperacaoProibida = True
        End If
    End Sub

End Class
