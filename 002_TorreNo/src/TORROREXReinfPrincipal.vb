''' <summary>
''' EFD-REINF event management: lists the events of one kind kept for the month, with the last
''' send of each (protocol, receipt, status), counts the sent ones of the 2000 series and
''' transmits the event picked, through TORROREXReinfPrincipalFuncoes.
''' </summary>
Public Class TORROREXReinfPrincipal

    Public ConnectionStringMYGASGER As String = ""
    Public ConnectionStringCENTRALIZADOR As String = ""
    Public CaixaEntrada As String = ""
    Public GCD As String = ""

    ''' <summary>The events whose tables the REINF screens keep, as the list names them.</summary>
    Private Shared ReadOnly Eventos As String() = {"R-1000", "R-1050", "R-1070", "R-2010", "R-2020", "R-2055", "R-2060", "R-2070",
                                                  "R-2099", "R-4010", "R-4020", "R-4099", "R-9000"}

    Private Sub TORROREXReinfPrincipal_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        cmbEvento.Items.AddRange(Eventos)
        cmbEvento.SelectedIndex = 0
    End Sub

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Filtros_Changed(sender As Object, e As EventArgs) Handles cmbEvento.SelectedIndexChanged, dtpperApur.ValueChanged
        btnRefresh_Click(Nothing, Nothing)
    End Sub

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        dtg.DataSource = Nothing
        lblTotais.Text = ""
        If ConnectionStringMYGASGER.Trim.Length = 0 Or cmbEvento.SelectedIndex = -1 Then Exit Sub
        Try
            Dim Principal As TORROREXReinfPrincipalFuncoes = Funcoes()
            Principal.PreencheGridRegistrosGravados(cmbEvento.Text, dtg, Principal.Ano, Principal.Mes, "")
            If SerieDoisMil(cmbEvento.Text) Then
                Dim Enviados, Gravados, Lotes As Integer
                If Principal.BuscaEventosEnviadosSerie2000(TabelaDoEvento(cmbEvento.Text), Enviados, Gravados, Lotes) Then
                    lblTotais.Text = "Gravados: " & Gravados & "   Enviados: " & Enviados & "   Lotes: " & Lotes
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>Sends the event of the row picked, with the XML it was saved with.</summary>
    Private Sub btnTransmitir_Click(sender As System.Object, e As System.EventArgs) Handles btnTransmitir.Click
        If dtg.CurrentRow Is Nothing Then
            MsgBox("Selecione um Evento na Lista!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja Transmitir o Evento Selecionado?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()
            Dim Principal As TORROREXReinfPrincipalFuncoes = Funcoes()
            Dim ID As String = dtg.CurrentRow.Cells("ID").Value.ToString.Trim
            Dim XMLEvt As String = dtg.CurrentRow.Cells("XMLEvt").Value.ToString
            If Principal.TransmitirEnvioLoteAPIReinf(My.Settings.PathNFeXML, ID, cmbEvento.Text.Replace("-", ""), XMLEvt, Principal.Ano, Principal.Mes, My.Settings.UsuarioLogin) Then
                MsgBox("Evento Enviado com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
            Else
                MsgBox("Evento Não Enviado!", MsgBoxStyle.Exclamation, "MENSAGEM")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Me.Cursor = Cursors.Default
        End Try
        btnRefresh_Click(sender, e)
    End Sub

    ''' <summary>The shared REINF functions for this inbox and the month picked.</summary>
    Private Function Funcoes() As TORROREXReinfPrincipalFuncoes
        Dim Principal As New TORROREXReinfPrincipalFuncoes(GCD, Diversos.IDCentralizador, CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
        Principal.Ano = dtpperApur.Value.Year.ToString
        Principal.Mes = dtpperApur.Value.Month.ToString
        Return Principal
    End Function

    ''' <summary>The table that keeps an event: "R-2010" is kept in R2010REINF.</summary>
    Private Shared Function TabelaDoEvento(ByVal Evento As String) As String
        Return Evento.Replace("-", "").Trim & "REINF"
    End Function

    ''' <summary>True for the events of the 2000 series (R-2010 to R-2099), whose sends are counted.</summary>
    Private Shared Function SerieDoisMil(ByVal Evento As String) As Boolean
        Return Evento.Replace("-", "").Trim.StartsWith("R2")
    End Function
End Class
