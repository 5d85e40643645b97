' Produces SQL query text for the ICMS divergence form from its competence-month picker, inbox
' value and day text boxes. MontaSelectGFE_Validadas joins RFDNFE and TORROREXNota1 for the
' selected month. It narrows the rows by the caller's button text and by a day range that
' DiaCompetencia clamps to that month. MontaSelectGFE_ICMSST sets the SomenteDivergencia flag,
' asking the user only when RelC112Loop is empty, and passes the month bounds to a shared helper
' that returns the text.
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports System.Drawing
Imports System.Windows.Forms


Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

#Region "MONTAGEM SELECT GFE"

    ''' <summary>
    ''' btn chooses the entry or exit filter; the result is plain text ending in an ORDER BY on
    ''' numeroNFE, with the inbox value embedded through Funcoes.aspas.
    ''' </summary>
    Private Function MontaSelectGFE_Validadas(ByVal btn As String) As String

        Dim sSQL As String = ""
        Dim sMes As String
        Dim sAno As String

        sMes = Format(Me.dtpCompetencia.Value.Month, "00")
        sAno = Format(Me.dtpCompetencia.Value.Year, "0000")

        sSQL = " SELECT "
        ' Each isnull prefers the TORROREXNota1 value and falls back to RFDNFE, except where a
        ' literal default such as '55' or an empty string is given instead.
        sSQL &= " isnull(n.Serie,e.Serie) Serie,"
        sSQL &= " isnull(n.modeloDocumento,'55') ModeloDocumento,"
        sSQL &= " isnull(n.numero,e.Numero) Numero,"
        sSQL &= " isnull(n.DataEmissao,e.DataEmissao) DataEmissao,"
        sSQL &= " isnull(n.CnpjCpf,e.CnpjCpf) CnpjCpf,"
        sSQL &= " isnull(n.RazaoSocial,e.RazaoSocial) RazaoSocial,"
        sSQL &= " Isnull(n.ValorTotal, e.ValorTotal) ValorTotal,"
        sSQL &= " Isnull(n.NumeroNFE, e.NumeroNFE) NumeroNFE,"
        sSQL &= " Isnull(n.ChaveAcessoNFE, e.ChaveAcessoNFE) ChaveAcessoNFE,"
        sSQL &= " e.SeqRecepcao,"
        ' Rows whose model is not '55' are labelled production; model 55 rows are labelled
        ' production only when AmbienteSubmetido is '1' or '3'.
        sSQL &= " AmbienteSubmetido = CASE WHEN ModeloDocumento <> '55' THEN 'Produção'"
        sSQL &= " WHEN e.AmbienteSubmetido IN ('1','3') THEN 'Produção' ELSE 'Homologação' END,"
        sSQL &= " DataHoraEnvio=(SELECT MAX(v.DataHoraEnvio) FROM RFDNFEEVE v WHERE v.CaixaEntrada=n.CaixaEntrada and v.ChaveAcessoNFE=n.ChaveAcessoNFE and v.CaixaEntrada=e.CaixaEntrada and v.ChaveAcessoNFE=e.ChaveAcessoNFE),"
        sSQL &= " isnull(n.UF,'') UF,"
        sSQL &= " isnull(n.Faturas,'') Faturas,"
        sSQL &= " Email = ISNULL((SELECT Email FROM TORROREXDestinatarios (NOLOCK) "
        sSQL += " WHERE CaixaEntrada = " & Funcoes.aspas(Me.CaixaEntrada) & " AND CnpjCpf = n.CnpjCpf),''),"
        sSQL &= " isnull(e.CodigoResposta,'') CodigoResposta,"
        sSQL &= " isnull(e.MensagemResposta,'') MensagemResposta,"
        sSQL &= " isnull(e.ReciboSefaz,'') ReciboSefaz,"
        sSQL &= " isnull(e.DataHoraRecibo,'') DataHoraRecibo,"
        sSQL &= " isnull(e.ProtocoloSefaz,'') ProtocoloSefaz,"
        sSQL &= " isnull(n.CNPJCPFEmitente,'') CNPJCPFEmitente,"
        sSQL &= " isnull(e.RazaoSocialEmitente,'') RazaoSocialEmitente,"
        sSQL &= " isnull(e.CodMsgSefaz,'') CodMsgSefaz,"
        sSQL &= " isnull(e.MsgSefaz,'') MsgSefaz,"
        sSQL &= " StatusConsultaNFe         = ISNULL(e.StatusConsultaNFe,'N'),"
        sSQL &= " isnull(e.DataHoraGravacao,'') DataHoraGravacao,"
        sSQL &= " isnull(e.DataHoraConsultaNFe,'') DataHoraConsultaNFe,"
        sSQL &= " n.DataEntradaSaida,"
        sSQL &= " n.DataHoraImpSPED,"
        sSQL &= " n.TudoCertoParaSPED,"
        sSQL &= " n.UsuarioImpSPED,"
        ' Counts event rows for the same inbox and access key, giving zero when there are none.
        sSQL &= " QtdeEventos               = (SELECT COUNT(*) FROM RFDNFEEVE v (NOLOCK) WHERE v.CaixaEntrada=e.CaixaEntrada AND v.ChaveAcessoNFE=e.ChaveAcessoNFE),"
        sSQL += " LogObs = ISNULL(e.LogObs,''), "
        sSQL += " Observacao = 'Neste Relatório são apresentadas todas as Notas Fiscais de Emissão Própria ( Modelo 55) e Notas Fiscais Manuais referente a competência Selecionada.'"

        ' Comma join: the conditions below on series, number, inbox, issuer, key and NF-e number
        ' act as the join, so a note without a match in the other table is dropped.
        sSQL += " from RFDNFE e with (nolock), TORROREXNota1 n with (nolock) "
        sSQL += " where e.AmbienteSubmetido = '1' "
        sSQL += " and  e.Serie = n.Serie "
        sSQL += " and e.Numero = n.Numero "

        sSQL += " and e.CaixaEntrada = " & Funcoes.aspas(Me.CaixaEntrada)

        sSQL += " and e.CaixaEntrada = n.CaixaEntrada "
        sSQL += " and e.CNPJCPFEmitente = n.CNPJCPFEmitente "
        sSQL += " and e.ChaveAcessoNFE = n.ChaveAcessoNFE "
        sSQL += " and e.NumeroNFE = n.NumeroNFE "

        ' Checked in order, so text containing both "Sai" and "Ent" gets only the exit filter, and
        ' text containing neither adds no type filter.
        If btn.Contains("Sai") Then
            sSQL += " AND n.TipoSaida = 'X'"
        ElseIf btn.Contains("Ent") Then
            sSQL += " AND n.TipoEntrada = 'X'"
        End If

        ' Val removes zero padding, so month 3 and day 1 appear as "-3-1". The start day falls
        ' back to 1 and the end day to the month's last day when the boxes hold nothing usable.
        ' The apportionment date is used when present, otherwise the issue date.
        sSQL += " AND IsNull(n.DataEntradaSaidaApuracao,n.DataEmissao) between " & Funcoes.aspas(CType(Val(sAno), String) & "-" & CType(Val(sMes), String) & "-" & CType(DiaCompetencia(txtDe.Text.Trim, 1), String))
        sSQL += " AND " & Funcoes.aspas(CType(Val(sAno), String) & "-" & CType(Val(sMes), String) & "-" & CType(DiaCompetencia(txtAte.Text.Trim, Date.DaysInMonth(Me.dtpCompetencia.Value.Year, Me.dtpCompetencia.Value.Month)), String))

        sSQL += " and e.Status = '4' "
        sSQL += " order by e.numeroNFE"

        Return sSQL
    End Function

    ''' <summary>
    ''' Turns a typed day into a day valid for the competence month: in a 30-day month, "45" gives
    ''' 30, "7.8" gives 7, and empty or "0" gives iPadrao.
    ''' </summary>
    Private Function DiaCompetencia(ByVal sDia As String, ByVal iPadrao As Integer) As Integer
        Dim iUltimo As Integer = Date.DaysInMonth(Me.dtpCompetencia.Value.Year, Me.dtpCompetencia.Value.Month)
        Dim dDia As Double = Val(sDia)
        If dDia < 1 Then Return iPadrao
        If dDia > iUltimo Then Return iUltimo
        Return CInt(Int(dDia))
    End Function

#End Region

    Private Function MontaSelectGFE_ICMSST(ByVal btn As String) As String
        Dim DtEmissaoDE As Date
        Dim DtEmissaoATE As Date

        Dim CampoData As String


        ' The user is asked only when RelC112Loop is empty; otherwise the flag is set to false
        ' without a prompt.
        If RelC112Loop = "" Then
            If MsgBox("Deseja relacionar somente os itens com Divergências entre o ICMS ST e o GNRE lançados na validação?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.Yes Then
                Me.SomenteDivergencia = True
            Else
                Me.SomenteDivergencia = False
            End If
        Else
            Me.SomenteDivergencia = False
        End If

        ' Both bounds start as the first day of the competence month. Adding one month and
        ' subtracting one day turns the upper bound into the last day, so February of a leap year
        ' ends on the 29th.
        DtEmissaoDE = "01/" & Format(Me.dtpCompetencia.Value.Month, "00") & "/" & Format(Me.dtpCompetencia.Value.Year, "0000")
        DtEmissaoATE = "01/" & Format(Me.dtpCompetencia.Value.Month, "00") & "/" & Format(Me.dtpCompetencia.Value.Year, "0000")
        DtEmissaoATE = DtEmissaoATE.AddMonths(1).AddDays(-1)


        CampoData = ""

        ' The column name is passed to the helper as text, together with the month bounds, the
        ' note-number filter, the adjustment code and the activity value.
        CampoData = "DataEntradaSaidaApuracao"

        Return Funcoes.PopulaGridValoresICMSST_DocumentosDeArrecadacao(btn, Me.CaixaEntrada, txtNroNF.Text.Trim, CStr(DtEmissaoDE), CStr(DtEmissaoATE), Me.SomenteDivergencia, COD_AJ_APUR, IndAtiv, CampoData)

    End Function

End Class
