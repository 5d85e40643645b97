Partial Public Class TORROREXMonitorFuncoes

    ''' <summary>
    ''' The NFC-e of the month (RFDNFC, by emission date) that never had an event query: neither the
    ''' robot's nor a manual one (DataHoraConsultaEventoRobo and DataHoraConsultaEventoManual empty)
    ''' and no event in RFDNFCEVE. Contexto as in TrazInfoDocumentosNaoConformidade. One line per
    ''' note; "" when there is none. (002's frmApuracaoICMS asks before calculating.)
    ''' </summary>
    Public Shared Function TrazNFCAindaSemConsultaEventos(ByVal Contexto As String, ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String,
                                                          ByVal ConnectionString As String) As String
        Dim Parametros As New List(Of Object)
        Dim SQL As String = "select n.CaixaEntrada, n.CNPJCPFEmitente, n.Serie, n.NumeroNFE, n.ChaveAcessoNFE from RFDNFC n with (NOLOCK) where "
        SQL &= FiltroCaixaEntradaContexto(Contexto, CaixaEntrada, Parametros).Replace("CaixaEntrada", "n.CaixaEntrada")
        SQL &= " and year(n.DataEmissao) = ? and month(n.DataEmissao) = ?"
        Parametros.Add(CInt(Val(Ano)))
        Parametros.Add(CInt(Val(Mes)))
        SQL &= " and n.DataHoraConsultaEventoRobo is null and n.DataHoraConsultaEventoManual is null"
        SQL &= " and not exists (select 1 from RFDNFCEVE v with (NOLOCK) where v.CaixaEntrada = n.CaixaEntrada and v.ChaveAcessoNFC = n.ChaveAcessoNFE)"
        SQL &= " order by n.CaixaEntrada, n.CNPJCPFEmitente, n.Serie, n.NumeroNFE"
        Dim Saida As New System.Text.StringBuilder
        For Each L As DataRow In ConsultaTabela(ConnectionString, SQL, Parametros.ToArray).Rows
            Saida.AppendLine("Caixa de Entrada: " & ValorComoTexto(L("CaixaEntrada")).Trim & " - Emitente: " & ValorComoTexto(L("CNPJCPFEmitente")).Trim &
                             " - Série: " & ValorComoTexto(L("Serie")).Trim & " - NFCe: " & ValorComoTexto(L("NumeroNFE")).Trim & " - Chave: " & ValorComoTexto(L("ChaveAcessoNFE")).Trim)
        Next
        Return Saida.ToString
    End Function

End Class
