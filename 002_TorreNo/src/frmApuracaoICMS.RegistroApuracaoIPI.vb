' The first routine builds the IPI apuração book. It walks month by month from PeriodoDe to
' PeriodoAte and calls the PrTORROREXLivroIPI procedure once per month. The two result sets become
' rows of one typed table, which feeds a report shown in a modal viewer. The second routine writes
' or deletes the E116 record for ICMS to collect. It computes a due date that is moved off
' weekends and holidays. Both read shared form state such as CaixaEntrada and the connection
' strings.
Imports System.Data.OleDb
Imports RaldaTor
Imports TORROREXFuncoes
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmApuracaoICMS
    Inherits System.Windows.Forms.Form

#Region "RegistroApuracaoIPI - Fiscal"
    ''' <summary>
    ''' Errors are shown in a message box rather than rethrown. The connection is closed in Finally
    ''' whether the report was shown or not.
    ''' </summary>
    Private Sub RegistroDeApuracaoIPI()
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Dim Sql As String = ""
        ' AddMonths keeps the day where it can and clamps it otherwise. From 31/01/2024 it goes to
        ' 29/02/2024 and then to 29/03/2024, which is harmless because the loop compares only year
        ' and month.
        Dim Data As Date = PeriodoDe
        Dim Competencia As String = ""
        Try
            Conexao.ConnectionString = MySettingsConnectionStringCENTRALIZADOR
            Comando.Connection = Conexao
            If Conexao.State = ConnectionState.Closed Then Conexao.Open()
            Dim Dset As New DataSet
            ' This one table collects the rows of every month and is added to Dset only after the
            ' loop.
            Dim Dtable As New Relatorio.Livro_RegistroApuracaoIPIDataTable
            Dtable.Namespace = "Livro_RegistroApuracaoIPI"
            Dim DRow As Relatorio.Livro_RegistroApuracaoIPIRow
            ' The yyyy-MM strings sort the same way as the dates. Only year and month are
            ' compared, so the month of PeriodoAte is included whatever the days.
            While Format(Data, "yyyy-MM") <= Format(PeriodoAte, "yyyy-MM")
                Competencia = Format(Data.Month, "00") & "/" & Format(Data.Year, "0000")
                ' DoEvents keeps the form repainting while a long range of months is queried.
                System.Windows.Forms.Application.DoEvents()
                ' OleDb binds the ? placeholders by position, not by name, so the AddWithValue
                ' calls below must keep the order CaixaEntrada, Ano, Mes.
                Sql = "EXEC" & vbTab & "PrTORROREXLivroIPI"
                Sql += " @CaixaEntrada=?," & Space(1)
                Sql += " @Ano=?," & Space(1)
                Sql += " @Mes =?"
                Comando.CommandText = Sql
                Comando.Parameters.Clear()
                Comando.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
                Comando.Parameters.AddWithValue("@Ano", CStr(Data.Year))
                ' Month 3 is sent as "03" and the year as text such as "2024".
                Comando.Parameters.AddWithValue("@Mes", Format(Val(Data.Month), "00"))
                ' A timeout of zero lets the procedure run without a time limit.
                Comando.CommandTimeout = 0
                Dim dSetMes As New DataSet
                Dim dAdaptador As New OleDbDataAdapter
                dAdaptador.SelectCommand = Comando
                ' Fill creates one DataTable per result set, so Tables(0) and Tables(1) follow the
                ' order the procedure returns them in.
                dAdaptador.Fill(dSetMes)
                ' The jump happens only for a single-day period with no result set. The code at
                ' continuar still advances the month.
                If Format(PeriodoDe, "dd-MM-yyyy") = Format(PeriodoAte, "dd-MM-yyyy") Then
                    If dSetMes.Tables.Count = 0 Then
                        GoTo continuar
                    End If
                End If
                ' Result sets after the second still add rows, but only MES and COMPETENCIA are
                ' set on them.
                For i As Integer = 0 To dSetMes.Tables.Count - 1
                    For j As Integer = 0 To dSetMes.Tables(i).Rows.Count - 1
                        DRow = CType(Dtable.NewRow(), Relatorio.Livro_RegistroApuracaoIPIRow)
                        With DRow
                            .MES = Format(Data, "MM")
                            .COMPETENCIA = Format(Data, "MM/yyyy")
                            If i = 0 Then
                                ' The first character of the trimmed CFOP picks the group, so
                                ' "5102" gives "5" and the 5000 heading. Any other first digit
                                ' leaves GRU01 unset.
                                Dim cfop As String = Mid(dSetMes.Tables(0).Rows(j)("CFOP").ToString.Trim, 1, 1)
                                If cfop = "1" Then
                                    .GRU01 = "1000 - Entradas e/ou Aquisição de Serviços no Estado"
                                ElseIf cfop = "2" Then
                                    .GRU01 = "2000 - Entradas e/ou Aquisição de Serviços de outros Estados"
                                ElseIf cfop = "3" Then
                                    .GRU01 = "3000 - Entradas e/ou Aquisição de Serviços no Exterior"
                                ElseIf cfop = "5" Then
                                    .GRU01 = "5000 - Saídas e/ou Aquisição de Serviços no Estado"
                                ElseIf cfop = "6" Then
                                    .GRU01 = "6000 - Saídas e/ou Aquisição de Serviços de outros Estados"
                                ElseIf cfop = "7" Then
                                    .GRU01 = "7000 - Saídas e/ou Aquisição de Serviços no Exterior"
                                End If
                                .Layout = "1"
                                .TIPODOCUMENTO = dSetMes.Tables(0).Rows(j)("TipoDocumento").ToString.Trim
                                ' Only the exact texts "Entradas" and "Saidas" set Folha 1 or 2.
                                ' Other values leave it unset.
                                If .TIPODOCUMENTO = "Entradas" Then
                                    .Folha = "1"
                                ElseIf .TIPODOCUMENTO = "Saidas" Then
                                    .Folha = "2"
                                End If
                                .GRU02 = dSetMes.Tables(0).Rows(j)("CFOP").ToString.Trim
                                ' Amounts in this branch are copied as trimmed text, while the
                                ' adjustment branch converts its amounts with Funcoes.MyVal.
                                .VL_CONTABIL = dSetMes.Tables(0).Rows(j)("ValorContabil").ToString.Trim
                                .VL_BC_IPI = dSetMes.Tables(0).Rows(j)("BaseCalculo").ToString.Trim
                                .VL_IPI = dSetMes.Tables(0).Rows(j)("Imposto").ToString.Trim
                                .VL_ISENTOS = dSetMes.Tables(0).Rows(j)("Isentas").ToString.Trim
                                .VL_OUTRAS = dSetMes.Tables(0).Rows(j)("OUTRos").ToString.Trim
                            ElseIf i = 1 Then
                                ' Rows from the second result set go to sheet 3 with layout 2 and
                                ' carry grouping and description columns instead of CFOP totals.
                                .Folha = "3"
                                .Layout = "2"
                                .GRU01 = dSetMes.Tables(1).Rows(j)("GRU01").ToString.Trim
                                .GRU02 = dSetMes.Tables(1).Rows(j)("GRU02").ToString.Trim
                                .DescGRU01 = dSetMes.Tables(1).Rows(j)("DescGru01").ToString.Trim
                                .DESC_COMP = dSetMes.Tables(1).Rows(j)("DESC_COMP").ToString.Trim
                                .VL_AJUSTE = Funcoes.MyVal(dSetMes.Tables(1).Rows(j)("VL_AJUSTE").ToString.Trim)
                                .VL_TOPICO = Funcoes.MyVal(dSetMes.Tables(1).Rows(j)("VL_TOPICO").ToString.Trim)
                            End If
                        End With
                        Dtable.Rows.Add(DRow)
                    Next
                Next
continuar:
                Data = Data.AddMonths(1)
            End While
            Dset.Tables.Add(Dtable)
            Dim rpt As New rpt_Livro_RegistroApuracaoIPI
            ' Each formula field must be a quoted string literal, so each single quote in the
            ' value is doubled. A value containing a ' therefore stays inside the quotes.
            rpt.DataDefinition.FormulaFields("CaixaEntradaCNPJ").Text = "'" & CStr(CaixaEntrada).Replace("'", "''") & "'"
            rpt.DataDefinition.FormulaFields("CaixaEntradaNome").Text = "'" & CStr(NomeCaixaEntrada).Replace("'", "''") & "'"
            rpt.DataDefinition.FormulaFields("CaixaEntradaIE").Text = "'" & CStr(IE).Replace("'", "''") & "'"
            rpt.DataDefinition.FormulaFields("TermoUtilizado").Text = "'" & TermoUtilizado.ToUpper.Replace("'", "''") & "'"
            rpt.SetDataSource(Dset.Tables(0))
            Dim frm As New rptViewer
            frm.rptDocument = rpt
            ' ShowDialog blocks until the viewer closes, and only then does Finally close the
            ' connection.
            frm.ShowDialog()
        Catch Ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & Ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch GeneralEx As Exception
            MsgBox("Mensagem: " & GeneralEx.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If Conexao.State = ConnectionState.Open Then Conexao.Close()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Gerar registro E116, caso haja recolhimento automático de ICMS (Tela de Apuração do ICMS - Valor do Imposto a Recolher)
    ''' </summary>
    Public Function GerarE116RecolhimentoAutomatico() As Boolean
        Try
            ' Val reads only the leading number, so empty or non-numeric text gives 0 and takes
            ' the deletion branch.
            If Val(txtVL_ICMS_RECOLHER.Text) > 0 Then
                Dim Feriados As New Feriados(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)

                ' Without a due day and a revenue code nothing is written. The function then
                ' returns False, because it is never assigned and a Boolean function defaults to
                ' False.
                If Not Dt_vencimento.Trim = "" And Not Cod_Receita.Trim = "" Then
                    ' Due day 9 with competence 03/2024 gives 09/04/2024. A day that the next
                    ' month lacks, such as 31 in February, becomes that month's last day.
                    Dim DataRecolhimento As Date = New Date(dtpCompetencia.Value.Year, dtpCompetencia.Value.Month, 1)

                    'Adiciono um mês para termos o calculo para o recolhimento do mês seguinte
                    DataRecolhimento = DataRecolhimento.AddMonths(1)
                    ' Val of a non-numeric due day yields 0, so the date constructor throws. The
                    ' Catch then returns False.
                    DataRecolhimento = New Date(DataRecolhimento.Year, DataRecolhimento.Month, Math.Min(CInt(Val(Dt_vencimento)), Date.DaysInMonth(DataRecolhimento.Year, DataRecolhimento.Month)))

                    Feriados.Data = DataRecolhimento
                    'verifica se é feriado
                    If Feriados.VerificaFeriados Then
                        ' The first holiday check can land on a weekend. A holiday on Friday
                        ' becomes Saturday, and the loop below moves it to Monday and checks
                        ' Monday again.
                        DataRecolhimento = DataRecolhimento.AddDays(1)
                    End If

                    'Testa antes se DataRecolhimento caiu no Sabado ou Domingo
                    While True
                        If DataRecolhimento.DayOfWeek = DayOfWeek.Saturday Then
                            ' Saturday plus two days and Sunday plus one day both reach Monday.
                            ' The loop exits only on a weekday that VerificaFeriados does not
                            ' report as a holiday.
                            DataRecolhimento = DataRecolhimento.AddDays(2)
                        ElseIf DataRecolhimento.DayOfWeek = DayOfWeek.Sunday Then
                            DataRecolhimento = DataRecolhimento.AddDays(1)
                        Else
                            Feriados.Data = DataRecolhimento
                            If Feriados.VerificaFeriados Then
                                DataRecolhimento = DataRecolhimento.AddDays(1)
                            Else
                                Exit While
                            End If
                        End If
                    End While
                    Dim TXT_COMPL As String = ""

                    Dim FuncoesE111 As New TORROREXFuncoes.ObservacoesAjustesE116Automaticos(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
                    FuncoesE111.Ano = ANO
                    FuncoesE111.Mes = MES
                    ' The observation text is looked up with the ANO and MES fields, while the
                    ' E116 record below takes its month and year from dtpCompetencia.
                    TXT_COMPL = FuncoesE111.RetornaObservacaoPorOrigemTela("59")

                    'Recolhimento (Tela de Apuração de ICMS, neste caso 9 - VL_ICMS_RECOLHER)
                    '59=>Resumo de Apuração de ICMS
                    Dim Funcoes2 As New TORROREXFuncoes.E111(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
                    Funcoes2.MES = Format(dtpCompetencia.Value.Month, "00")
                    Funcoes2.ANO = Format(dtpCompetencia.Value.Year, "0000")
                    ' Selecting the first item fixes the origin code to the first three characters
                    ' of that item's text. Text shorter than three characters throws and the
                    ' function returns False.
                    cmbCOD_OR.SelectedIndex = 0
                    Funcoes2.COD_OR = cmbCOD_OR.Text.Substring(0, 3)
                    Funcoes2.VL_OR = txtVL_ICMS_RECOLHER.Text
                    Funcoes2.DT_VCTO = Format(DataRecolhimento, "dd/MM/yyyy")
                    Funcoes2.COD_REC = Cod_Receita.Trim
                    Funcoes2.TXT_COMPL = TXT_COMPL
                    Funcoes2.OrigemTela = "59"
                    ' Records of origin 59 and of origin "0" are deleted before the insert, so
                    ' running again replaces the record instead of duplicating it.
                    Funcoes2.ExcluirRegistroE116OrigemTela(Funcoes2.OrigemTela)
                    Funcoes2.ExcluirRegistroE116OrigemTela("0")
                    Funcoes2.IncluirRegistroE116()

                    ' True is set only after the insert returns without an exception.
                    GerarE116RecolhimentoAutomatico = True
                End If
            Else
                ' With no amount to collect, only the origin 59 record is deleted. Origin "0"
                ' records stay, and the function returns False.
                Dim Funcoes3 As New TORROREXFuncoes.E111(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
                Funcoes3.MES = Format(dtpCompetencia.Value.Month, "00")
                Funcoes3.ANO = Format(dtpCompetencia.Value.Year, "0000")
                cmbCOD_OR.SelectedIndex = 0
                Funcoes3.COD_OR = cmbCOD_OR.Text.Substring(0, 3)
                Funcoes3.COD_REC = Cod_Receita.Trim
                Funcoes3.OrigemTela = "59"
                Funcoes3.ExcluirRegistroE116OrigemTela(Funcoes3.OrigemTela)
            End If
        Catch ex As Exception
            ' Any exception is swallowed without a message, and the caller only sees False.
            GerarE116RecolhimentoAutomatico = False
        End Try
    End Function

End Class
