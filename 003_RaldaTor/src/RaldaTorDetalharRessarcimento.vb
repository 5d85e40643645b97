' A Windows form that shows, for the record whose key is held in Identificacao, one month's item
' totals and closing details from table DB_RCI_ControlePeriodo, and lets the user save a closing
' protocol for the calculation and for the recalculation. Load looks the record up through the
' CaixaEntrada helper, then clears and locks every field. Refresh reads the row for the month
' chosen in dtPeriodo and unlocks a protocol input only when no protocol is stored for it. Each
' closing button writes the login user, the current time and the typed protocol, then calls
' Refresh to redisplay. All handlers share one connection and one command object, and each opens
' the connection only if it is closed.
Option Explicit On

Imports TORROREXFuncoes
Imports System.Data.OleDb

Public Class RaldaTorDetalharRessarcimento

    ''' <summary>
    ''' Used only to turn Now() into the date text placed inline in the two UPDATE statements.
    ''' </summary>
    Private Funcoes As TORROREXMonitorFuncoes = New TORROREXMonitorFuncoes

    ''' <summary>
    ''' The connection, command, reader and SQL text are shared by every handler. Parameters are
    ''' cleared before each query. OleDb binds "?" placeholders by position, so the AddWithValue
    ''' order must match the placeholder order.
    ''' </summary>
    Private DB As OleDb.OleDbConnection = New OleDb.OleDbConnection
    Private cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
    Private RS As OleDbDataReader
    Private SQL As String = ""

    ''' <summary>
    ''' Must be set by the caller before the form loads; the lookup on Load and every query and
    ''' update filter on it.
    ''' </summary>
    Public Identificacao As String = ""

    ''' <summary>
    ''' Filled on Load from the looked-up record, only when the lookup succeeds.
    ''' </summary>
    Public NomeCaixaEntrada As String
    Private EnderecoCaixaEntrada As String
    Public IECaixaEntrada As String
    Public Cod_MunCaixaEntrada As String

    Private Sub RaldaTorDetalharRessarcimento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ClsCaixaEntrada As TORROREXFuncoes.CaixaEntrada = New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, _
                                                                                      My.Settings.ConnectionStringDB)

        ClsCaixaEntrada.DB.ConnectionString = My.Settings.ConnectionStringDB
        DB.ConnectionString = My.Settings.ConnectionStringDB
        ClsCaixaEntrada.Identificacao = Identificacao

        ' When the lookup fails, the method returns before any clearing, enabling or locking
        ' below, so the controls keep their designer state.
        If Not ClsCaixaEntrada.SelectRegistro Then
            Exit Sub
        End If

        NomeCaixaEntrada = ClsCaixaEntrada.Nome
        IECaixaEntrada = ClsCaixaEntrada.IE.Trim
        Cod_MunCaixaEntrada = ClsCaixaEntrada.CodigoCidade

        btnRefresh.Enabled = True
        btnSair.Enabled = True

        ' Starts with an empty screen, so nothing appears until Refresh finds a row.
        txtEntradas.Text = ""
        txtDevolucaoEntradas.Text = ""
        txtSaidas.Text = ""
        txtEnquadramento0.Text = ""
        txtEnquadramento1.Text = ""
        txtEnquadramento2.Text = ""
        txtEnquadramento3.Text = ""
        txtEnquadramento4.Text = ""
        txtDevolucaoSaidas.Text = ""
        txtTotalItensCalculados.Text = ""
        lblUsuarioCal.Text = ""
        lblDataCal.Text = ""
        lblUsuarioRecal.Text = ""
        lblDataRecal.Text = ""
        txtProtocoloCalc.Text = ""
        lblUsuarioPCal.Text = ""
        lblDataRCal.Text = ""
        txtProtocoloRecalc.Text = ""
        lblUsuarioPRecal.Text = ""
        lblDataPRecal.Text = ""
        txtTotalPeriodo.Text = ""
        Label28.Text = "Total (Ressarcimento ou Complemento) Período :"

        ' Everything stays read-only. The protocol boxes and closing buttons are unlocked only by
        ' Refresh, for a row with no protocol stored.
        txtEntradas.Enabled = False
        txtDevolucaoEntradas.Enabled = False
        txtSaidas.Enabled = False
        txtEnquadramento0.Enabled = False
        txtEnquadramento1.Enabled = False
        txtEnquadramento2.Enabled = False
        txtEnquadramento3.Enabled = False
        txtEnquadramento4.Enabled = False
        txtDevolucaoSaidas.Enabled = False
        txtTotalItensCalculados.Enabled = False
        txtProtocoloCalc.Enabled = False
        txtProtocoloRecalc.Enabled = False
        txtTotalPeriodo.Enabled = False
        btnFechamentoCal.Enabled = False
        btnFechamentoRecal.Enabled = False

        ' Stamped once when the form opens; these labels are not updated afterwards.
        Label26.Text = "Data : " & Format(Now(), "dd/MM/yyyy")
        Label27.Text = "Hora : " & Format(Now(), "HH:mm")

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        ' First day of the selected month, built as the text "01/month/year" and converted with
        ' CDate.
        Dim DataInicial As Date = CDate("01/" & dtPeriodo.Value.Month & _
                                        "/" & dtPeriodo.Value.Year)

        ' Last day of the month: the first day, plus one month, minus one day. For month 2 of a
        ' leap year, the first of month 3 minus one day gives day 29.
        Dim DataFinal As Date = DateAdd("d", -1, DateAdd("m", 1, DateSerial(dtPeriodo.Value.Year, _
                                                                   dtPeriodo.Value.Month, _
                                                                   1)))
        Dim DataAnterior As Date
        Dim MesAnterior As Long
        Dim AnoAnterior As Long

        DataAnterior = dtPeriodo.Value.AddDays(-30)
        MesAnterior = DataAnterior.Month
        AnoAnterior = DataAnterior.Year

        ' A connection string can only be set while the connection is closed. That is why both
        ' closing handlers close DB before calling this method.
        DB.ConnectionString = My.Settings.ConnectionStringDB
        cmd.Connection = DB

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = vbLf & " SELECT CaixaEntrada,"
            SQL &= vbLf & " Ano,"
            SQL &= vbLf & " Mes,"
            SQL &= vbLf & " MensagemProcessamento,"
            SQL &= vbLf & " DtGeraArqCalculo,"
            SQL &= vbLf & " UsrGeraArqCalculo,"
            SQL &= vbLf & " DtFechaCalc,"
            SQL &= vbLf & " UsrFechaCalc,"
            SQL &= vbLf & " ProtocoloFechaCalc,"
            SQL &= vbLf & " DtGeraArqReCalculo,"
            SQL &= vbLf & " UsrGeraArqReCalculo,"
            SQL &= vbLf & " DtFechaReCalc,"
            SQL &= vbLf & " UsrFechaReCalc,"
            SQL &= vbLf & " ProtocoloFechaReCalc,"
            SQL &= vbLf & " TotItensEntrada,"
            SQL &= vbLf & " TotItensDevoEntrada,"
            SQL &= vbLf & " TotItensSaidaEq0,"
            SQL &= vbLf & " TotItensSaidaEq1,"
            SQL &= vbLf & " TotItensSaidaEq2,"
            SQL &= vbLf & " TotItensSaidaEq3,"
            SQL &= vbLf & " TotItensSaidaEq4,"
            SQL &= vbLf & " TotItensDevoSaida,"
            SQL &= vbLf & " TotalRessarcimento,"
            SQL &= vbLf & " TotalComplementoo"
            SQL &= vbLf & " FROM DB_RCI_ControlePeriodo"
            SQL &= vbLf & " WHERE CaixaEntrada = ?"
            SQL &= vbLf & " AND Ano = ?"
            SQL &= vbLf & " AND Mes = ?"

            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("CaixaEntrada", Identificacao)
            ' Year and month go in as text, and the month is not zero-padded (month 3 is sent as
            ' "3").
            cmd.Parameters.AddWithValue("Ano", CStr(dtPeriodo.Value.Year))
            cmd.Parameters.AddWithValue("Mes", CStr(dtPeriodo.Value.Month))
            RS = cmd.ExecuteReader()

            ' If no row matches, no field is changed, so the screen keeps whatever it showed
            ' before.
            If RS.Read Then

                ' ToString turns a NULL column into an empty string, so empty columns appear as
                ' blank boxes.
                txtEntradas.Text = RS("TotItensEntrada").ToString.Trim
                txtDevolucaoEntradas.Text = RS("TotItensDevoEntrada").ToString.Trim
                txtEnquadramento0.Text = RS("TotItensSaidaEq0").ToString.Trim
                txtEnquadramento1.Text = RS("TotItensSaidaEq1").ToString.Trim
                txtEnquadramento2.Text = RS("TotItensSaidaEq2").ToString.Trim
                txtEnquadramento3.Text = RS("TotItensSaidaEq3").ToString.Trim
                txtEnquadramento4.Text = RS("TotItensSaidaEq4").ToString.Trim
                txtDevolucaoSaidas.Text = RS("TotItensDevoSaida").ToString.Trim

                ' As assigned here, lblUsuarioPCal gets UsrGeraArqReCalculo and lblUsuarioPRecal
                ' gets UsrFechaReCalc. The unlock tests further down read these two labels.
                lblUsuarioCal.Text = RS("UsrFechaCalc").ToString.Trim
                lblDataCal.Text = RS("DtFechaCalc").ToString.Trim
                lblUsuarioRecal.Text = RS("UsrGeraArqCalculo").ToString.Trim
                lblDataRecal.Text = RS("DtGeraArqCalculo").ToString.Trim
                txtProtocoloCalc.Text = RS("ProtocoloFechaCalc").ToString.Trim
                lblUsuarioPCal.Text = RS("UsrGeraArqReCalculo").ToString.Trim
                lblDataRCal.Text = RS("DtGeraArqReCalculo").ToString.Trim
                txtProtocoloRecalc.Text = RS("ProtocoloFechaReCalc").ToString.Trim
                lblUsuarioPRecal.Text = RS("UsrFechaReCalc").ToString.Trim
                lblDataPRecal.Text = RS("DtFechaReCalc").ToString.Trim

                ' Val reads the leading numeric part of the text and gives 0 for an empty string.
                ' Its decimal separator is always a period, whatever the culture. For example,
                ' "150.5" and "" add up to 150.5.
                txtTotalPeriodo.Text = Val(RS("TotalRessarcimento").ToString.Trim) + _
                                       Val(RS("TotalComplementoo").ToString.Trim)

                ' Example: 100 and 250 take the first branch. Equal values, including two empty
                ' columns (0 and 0), take the Else branch.
                If Val(RS("TotalRessarcimento").ToString.Trim) < _
                    Val(RS("TotalComplementoo").ToString.Trim) Then
                    Label28.Text = "Total Ressarcimento Período :"
                Else
                    Label28.Text = "Total Complemento Período :"
                End If

                ' Both protocol inputs are locked first, so each refresh starts from the locked
                ' state and unlocks only what the checks below allow.
                txtProtocoloCalc.Enabled = False
                btnFechamentoCal.Enabled = False

                txtProtocoloRecalc.Enabled = False
                btnFechamentoRecal.Enabled = False

                ' The calculation protocol can be entered only when both the user in
                ' lblUsuarioPCal and ProtocoloFechaCalc are empty.
                If lblUsuarioPCal.Text.Length = 0 And txtProtocoloCalc.Text.Length = 0 Then
                    txtProtocoloCalc.Enabled = True
                    btnFechamentoCal.Enabled = True
                End If

                ' Same rule for the recalculation, tested on lblUsuarioPRecal and
                ' ProtocoloFechaReCalc.
                If lblUsuarioPRecal.Text.Length = 0 And txtProtocoloRecalc.Text.Length = 0 Then
                    txtProtocoloRecalc.Enabled = True
                    btnFechamentoRecal.Enabled = True
                End If

                RS.Close()
            End If

            ' Runs whether or not a row was found.
            btnRefresh.Enabled = True
            btnSair.Enabled = True


        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            ' Exit Sub inside a Catch still runs the Finally block, so the connection is closed on
            ' this path too.
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        ' Close hides the form, and Dispose then releases it and its controls.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnFechamentoCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFechamentoCal.Click

        ' Only a zero-length box is refused. A box holding only spaces passes this check and is
        ' saved as an empty string after Trim.
        If txtProtocoloCalc.Text.Length = 0 Then
            MsgBox("Favor Digitar o Numero do Protocolo.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' The timestamp is inlined as text from Funcoes.SQLDate, while the user, protocol and
            ' key are bound in placeholder order. If no row matches the month, nothing is updated,
            ' yet the success message is still shown.
            SQL = " UPDATE DB_RCI_ControlePeriodo SET "
            SQL &= " UsrFechaCalc = ?,"
            SQL &= " DtFechaCalc  = " & Funcoes.SQLDate(Now(), "S", "SMALLDATETIME") & ","
            SQL &= " ProtocoloFechaCalc = ?"
            SQL &= " WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?"

            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("UsrFechaCalc", My.Settings.UsuarioLogin.Trim)
            cmd.Parameters.AddWithValue("ProtocoloFechaCalc", txtProtocoloCalc.Text.Trim)
            cmd.Parameters.AddWithValue("CaixaEntrada", Identificacao)
            cmd.Parameters.AddWithValue("Ano", CStr(dtPeriodo.Value.Year))
            cmd.Parameters.AddWithValue("Mes", CStr(dtPeriodo.Value.Month))
            cmd.ExecuteNonQuery()

            MsgBox("Protocolo Salvo com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")

            ' The connection is closed before calling Refresh, which assigns the connection string
            ' and needs a closed connection to do so.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

            ' Reloads the row. Because a protocol is now stored, Refresh leaves this protocol box
            ' and its button locked.
            btnRefresh_Click(sender, e)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

    End Sub

    ''' <summary>
    ''' Mirrors the calculation closing, but writes the ReCalc user, date and protocol columns for
    ''' the same key and month.
    ''' </summary>
    Private Sub btnFechamentoRecal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFechamentoRecal.Click

        If txtProtocoloRecalc.Text.Length = 0 Then
            MsgBox("Favor Digitar o Numero do Protocolo.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = " UPDATE DB_RCI_ControlePeriodo SET "
            SQL &= " UsrFechaReCalc = ?,"
            ' The timestamp is built the same way as in the calculation closing. The bound values
            ' must keep the order UsrFechaReCalc, ProtocoloFechaReCalc, CaixaEntrada, Ano, Mes.
            SQL &= " DtFechaReCalc  = " & Funcoes.SQLDate(Now(), "S", "SMALLDATETIME") & ","
            SQL &= " ProtocoloFechaReCalc = ?"
            SQL &= " WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?"

            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("UsrFechaReCalc", My.Settings.UsuarioLogin.Trim)
            cmd.Parameters.AddWithValue("ProtocoloFechaReCalc", txtProtocoloRecalc.Text.Trim)
            cmd.Parameters.AddWithValue("CaixaEntrada", Identificacao)
            cmd.Parameters.AddWithValue("Ano", CStr(dtPeriodo.Value.Year))
            cmd.Parameters.AddWithValue("Mes", CStr(dtPeriodo.Value.Month))
            cmd.ExecuteNonQuery()

            MsgBox("Protocolo Salvo com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

            ' Redisplays the row, which locks the recalculation input once its protocol is stored.
            btnRefresh_Click(sender, e)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

    End Sub

End Class
