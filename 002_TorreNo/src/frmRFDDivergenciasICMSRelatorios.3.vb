Partial Public Class frmRFDDivergenciasICMSRelatorios
    Inherits System.Windows.Forms.Form

#Region "Declarações"

#End Region

#Region "Monta Selects"
    Private Function MontaSelectGFE_Validadas(ByVal btn As String) As String
        Dim SELECT_GFE2 As String = ""

        Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")
        Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")

        SELECT_GFE2 = " SELECT "
        SELECT_GFE2 += " isnull(n.Serie,e.Serie) Serie,"
        SELECT_GFE2 += " isnull(n.modeloDocumento,'55') ModeloDocumento,"
        SELECT_GFE2 += " isnull(n.numero,e.Numero) Numero,"
        SELECT_GFE2 += " isnull(n.DataEmissao,e.DataEmissao) DataEmissao,"
        SELECT_GFE2 += " isnull(n.CnpjCpf,e.CnpjCpf) CnpjCpf,"
        SELECT_GFE2 += " isnull(n.RazaoSocial,e.RazaoSocial) RazaoSocial,"
        SELECT_GFE2 += " Isnull(n.ValorTotal, e.ValorTotal) ValorTotal,"
        SELECT_GFE2 += " Isnull(n.NumeroNFE, e.NumeroNFE) NumeroNFE,"
        SELECT_GFE2 += " Isnull(n.ChaveAcessoNFE, e.ChaveAcessoNFE) ChaveAcessoNFE,"
        SELECT_GFE2 += " e.SeqRecepcao,"
        SELECT_GFE2 += " AmbienteSubmetido = CASE WHEN ModeloDocumento <> '55' THEN 'Produção'"
        SELECT_GFE2 += " WHEN e.AmbienteSubmetido IN ('1','3') THEN 'Produção' ELSE 'Homologação' END,"
        ' The latest event is matched against both the n and e rows, so it is NULL when no event
        ' exists for that key.
        SELECT_GFE2 += " DataHoraEnvio=(SELECT MAX(v.DataHoraEnvio) FROM RFDNFEEVE v WHERE v.CaixaEntrada=n.CaixaEntrada and v.ChaveAcessoNFE=n.ChaveAcessoNFE and v.CaixaEntrada=e.CaixaEntrada and v.ChaveAcessoNFE=e.ChaveAcessoNFE),"
        SELECT_GFE2 += " isnull(n.UF,'') UF,"
        SELECT_GFE2 += " isnull(n.Faturas,'') Faturas,"
        SELECT_GFE2 += " Email = ISNULL((SELECT Email FROM RFDDestinatarios (NOLOCK) "
        SELECT_GFE2 += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & " AND CnpjCpf = n.CnpjCpf),''),"
        SELECT_GFE2 += " isnull(e.CodigoResposta,'') CodigoResposta,"
        SELECT_GFE2 += " isnull(e.MensagemResposta,'') MensagemResposta,"
        SELECT_GFE2 += " isnull(e.ReciboSefaz,'') ReciboSefaz,"
        SELECT_GFE2 += " isnull(e.DataHoraRecibo,'') DataHoraRecibo,"
        SELECT_GFE2 += " isnull(e.ProtocoloSefaz,'') ProtocoloSefaz,"
        SELECT_GFE2 += " isnull(n.CNPJCPFEmitente,'') CNPJCPFEmitente,"
        SELECT_GFE2 += " isnull(e.RazaoSocialEmitente,'') RazaoSocialEmitente,"
        SELECT_GFE2 += " isnull(e.CodMsgSefaz,'') CodMsgSefaz,"
        SELECT_GFE2 += " isnull(e.MsgSefaz,'') MsgSefaz,"
        SELECT_GFE2 += " StatusConsultaNFe         = ISNULL(e.StatusConsultaNFe,'N'),"
        SELECT_GFE2 += " isnull(e.DataHoraGravacao,'') DataHoraGravacao,"
        SELECT_GFE2 += " isnull(e.DataHoraConsultaNFe,'') DataHoraConsultaNFe,"
        SELECT_GFE2 += " n.DataEntradaSaida,"
        SELECT_GFE2 += " n.DataHoraImpSPED,"
        SELECT_GFE2 += " n.TudoCertoParaSPED,"
        SELECT_GFE2 += " n.UsuarioImpSPED,"
        SELECT_GFE2 += " QtdeEventos               = (SELECT COUNT(*) FROM RFDNFEEVE v (NOLOCK) WHERE v.CaixaEntrada=e.CaixaEntrada AND v.ChaveAcessoNFE=e.ChaveAcessoNFE),"
        SELECT_GFE2 += " LogObs = ISNULL(e.LogObs,''), "
        SELECT_GFE2 += " Observacao = 'Neste Relatório são apresentadas todas as Notas Fiscais de Emissão Própria ( Modelo 55) e Notas Fiscais Manuais referente a competência Selecionada.'"
        SELECT_GFE2 += " from RFDNFE e with (nolock), RFDNota1 n with (nolock) "
        ' Only rows with environment '1' and Status '4' are listed, so the CASE above can still
        ' show other environments only for non-55 models.
        SELECT_GFE2 += " where e.AmbienteSubmetido = '1' "
        SELECT_GFE2 += " and  e.Serie = n.Serie "
        SELECT_GFE2 += " and e.Numero = n.Numero "
        SELECT_GFE2 += " and e.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
        SELECT_GFE2 += " and e.CaixaEntrada = n.CaixaEntrada "
        SELECT_GFE2 += " and e.CNPJCPFEmitente = n.CNPJCPFEmitente "
        SELECT_GFE2 += " and e.ChaveAcessoNFE = n.ChaveAcessoNFE "
        SELECT_GFE2 += " and e.NumeroNFE = n.NumeroNFE "


        ' "Sai" is tested before "Ent". If btn holds neither, no type filter is added and both
        ' inbound and outbound invoices are listed.
        If btn.Contains("Sai") Then
            SELECT_GFE2 += " AND n.TipoSaida = 'X'"
        ElseIf btn.Contains("Ent") Then
            SELECT_GFE2 += " AND n.TipoEntrada = 'X'"
        End If

        ' Day range comes from the text boxes through Val, so the date string is unpadded (March 5
        ' of 2024 gives '2024-3-5'). An empty or non-numeric box gives day 0. BETWEEN includes
        ' both ends.
        SELECT_GFE2 += " AND IsNull(n.DataEntradaSaidaApuracao,n.DataEmissao) between " & Funcoes.aspas(Val(Ano) & "-" & Val(Mes) & "-" & Val(txtDe.Text.Trim))
        SELECT_GFE2 += " AND " & Funcoes.aspas(Val(Ano) & "-" & Val(Mes) & "-" & Val(txtAte.Text.Trim))
        SELECT_GFE2 += " and e.Status = '4' "

        SELECT_GFE2 += " order by e.numeroNFE"

        Return SELECT_GFE2
    End Function
    Private Function MontaSelectGFE_ICMSST(ByVal btn As String) As String

        ' The question is asked only while RelC112Loop is empty. Any other value forces
        ' SomenteDivergencia to False without showing the dialog.
        If RelC112Loop = "" Then
            If MsgBox("Deseja relacionar somente os itens com Divergências entre o ICMS ST e o GNRE lançados na validação?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.Yes Then
                SomenteDivergencia = True
            Else
                SomenteDivergencia = False
            End If
        Else
            SomenteDivergencia = False
        End If

        ' The "01/MM/yyyy" string is turned into a Date using the current culture's date order, so
        ' the day-first layout depends on the machine settings.
        Dim MesAno As Date = "01/" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000")
        Dim MesAnoData As Date = CDate("01/" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000"))
        ' Moving to the first day of the next month and going back one day gives the month's last
        ' day, e.g. 01/03/2024 becomes 31/03/2024.
        MesAnoData = MesAnoData.AddMonths(1).AddDays(-1)
        Dim CampoData As String = ""

        CampoData = "DataEntradaSaidaApuracao"

        ' CStr formats both dates in the current culture's short date format.
        Return Funcoes.PopulaGridValoresICMSST_DocumentosDeArrecadacao(btn, CaixaEntrada, txtNroNF.Text.Trim, CStr(MesAno), CStr(MesAnoData), SomenteDivergencia, COD_AJ_APUR, IndAtiv, CampoData)
    End Function
#End Region

End Class
