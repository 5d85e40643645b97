''' <summary>
''' Consulta dos eventos (RFDNFEEVE) registrados para as NF-e emitidas pela própria caixa de
''' entrada (RFDNFE com o emitente igual à caixa), no período do evento e, se dado, só da nota de
''' número informado.
''' </summary>
Public Class frmRFDConsultaNFEEventosSaidas

    Public CaixaEntrada As String = ""
    Public CaixaEntradaNome As String = ""
    Public MySettingsConnectionStringDB2 As String = ""
    Public MySettingsConnectionStringDB As String = ""

    ''' <summary>A consulta dos eventos das notas de saída da caixa no período; os valores dos "?" vão em Valores.</summary>
    Public Function MontaConsulta(ByVal DataDe As Date, ByVal DataAte As Date, ByVal Numero As String, ByVal Valores As List(Of Object)) As String
        Valores.Clear()
        Dim SQL As String = "SELECT e.Serie, e.Numero, e.DataEmissao, e.ValorTotal, e.ChaveAcessoNFE," &
                            " v.TpEvento, Evento = v.descEvento, v.DataHoraEnvio, v.ProtocoloSefaz" &
                            " FROM RFDNFE e (NOLOCK) INNER JOIN RFDNFEEVE v (NOLOCK) ON (v.CaixaEntrada = e.CaixaEntrada AND v.ChaveAcessoNFE = e.ChaveAcessoNFE)" &
                            " WHERE e.CaixaEntrada = ? AND e.CNPJCPFEmitente = ? AND v.DataHoraEnvio >= ? AND v.DataHoraEnvio < ?"
        Valores.Add(CaixaEntrada.Trim) : Valores.Add(CaixaEntrada.Trim)
        Valores.Add(DataDe.Date) : Valores.Add(DataAte.Date.AddDays(1))
        If If(Numero, "").Trim.Length <> 0 Then
            SQL &= " AND e.Numero = ?"
            Valores.Add(Numero.Trim)
        End If
        Return SQL & " ORDER BY v.DataHoraEnvio, e.Numero"
    End Function

    Private Sub frmRFDConsultaNFEEventosSaidas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = "Consulta dos Eventos das NF-e de Saída - " & CaixaEntradaNome & " (" & CaixaEntrada & ")"
        txtDe.Text = Format(New Date(Today.Year, Today.Month, 1), "dd/MM/yyyy")
        txtAte.Text = Format(Today, "dd/MM/yyyy")
    End Sub

    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        Dim De, Ate As Date
        If Not Date.TryParseExact(txtDe.Text.Trim, "dd/MM/yyyy", Nothing, Globalization.DateTimeStyles.None, De) _
           OrElse Not Date.TryParseExact(txtAte.Text.Trim, "dd/MM/yyyy", Nothing, Globalization.DateTimeStyles.None, Ate) Then
            MsgBox("Período Inválido (dd/mm/aaaa)", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Try
            Dim Valores As New List(Of Object)
            Dim SQL As String = MontaConsulta(De, Ate, txtNumero.Text, Valores)
            DataGridView1.DataSource = AcessoBanco.Consultar(MySettingsConnectionStringDB, SQL, Valores.ToArray)
        Catch ex As Exception
            MsgBox("Erro ao Consultar os Eventos: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
