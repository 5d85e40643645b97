' Builds the SQL text that lists fiscal documents of one model for the form's import grid,
' choosing one query shape per TipoDocumento value and adding filters read from the form's
' controls. The document-number box, cmbStatus, the validation and ticket option buttons and the
' participant box each narrow the result. Form-level state sets the box (CaixaEntrada), the
' direction (IND_OPER) and the model. DefineRangeDatas supplies the period bounds. The finished
' text is written into the form's SQL field and also returned.
Partial Public Class frmTurboSpedImpMovDOC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every branch starts with a plain assignment to SQL, so text left from an earlier call never
    ''' leaks in. Callers can read either the return value or the field. Each date filter runs INI
    ''' and FIM through CDate and then Format with "yyyy/MM/dd", so DefineRangeDatas must leave them
    ''' as text that CDate can parse.
    ''' </summary>
    Private Function MontaSelectNFs() As String
        Dim INI As String
        Dim FIM As String
        Dim Cont As Integer
        Dim ArNroNFE() As String
        INI = ""
        FIM = ""
        ' INI and FIM are cleared first and then handed to DefineRangeDatas. The whole function
        ' depends on it to fill them with the period bounds.
        DefineRangeDatas(INI, FIM)
        Dim NFS As String = ""
        Cont = 0
        ' Comma-separated numbers. A single entry is read through Val on the whole text.
        ' With several entries, only those whose Val is nonzero are kept. Example: "12, abc, 0,
        ' 15" gives NFS "12,15" and Cont 2. If every entry is zero, Cont stays 0 and no number
        ' condition is added.
        If txtNroNF.Text.Trim.Length <> 0 Then
            ArNroNFE = txtNroNF.Text.Trim.Split(","c)
            ' The single-entry path does not skip zero the way the loop does. A lone "0", or a
            ' lone "abc" that Val reads as 0, still gives Cont 1 and NFS "0", so the query looks
            ' for number 0.
            If ArNroNFE.Count = 1 Then
                Cont = 1
                NFS = CStr(Val(txtNroNF.Text.Trim))
            Else
                For x = 0 To ArNroNFE.Count - 1
                    ' Val reads only the leading numeric part of each trimmed piece. " 7x" becomes
                    ' 7, and a piece with no leading digits gives 0 and is dropped.
                    If Val(ArNroNFE(x).Trim) <> 0 Then
                        NFS = NFS & CStr(Val(ArNroNFE(x).Trim)) & ","
                        Cont = Cont + 1
                    End If
                Next
                If NFS.Trim.Length <> 0 Then
                    ' Removes the trailing comma left by the loop. "12,15," becomes "12,15", which
                    ' is ready for an IN list.
                    NFS = Mid(NFS, 1, Len(NFS) - 1)
                End If
            End If
        End If
        ' Model 55 takes the received-document row and its TORROREXNota1 row together, matched on
        ' box, issuer, access key and number.
        If TipoDocumento = "55" Then
            SQL = "select e.Serie,"
            SQL += "e.Numero,"
            SQL += "e.NumeroNFE,"
            SQL += "DataEmissao = convert(smalldatetime,n.DataEmissao),"
            SQL += "e.CnpjCpf,"
            SQL += "e.RazaoSocial,"
            SQL += "e.ValorTotal,"
            SQL += "e.ChaveAcessoNFE,"
            SQL += "e.SeqRecepcao,"
            SQL += "e.CodigoResposta,"
            SQL += "e.MensagemResposta,"
            SQL += "e.CNPJCPFEmitente,"
            SQL += "e.RazaoSocialEmitente,"
            SQL += "StatusConsultaNFe = isnull(e.StatusConsultaNFe,'N'),"
            ' Each date falls back on the other. So both output columns are filled when either
            ' source column is set, and both are null only when neither is.
            SQL += "DataEntradaSaidaApuracao = isnull(n.DataEntradaSaidaApuracao,n.DataEntradaSaida),"
            SQL += "DataEntradaSaida = isnull(n.DataEntradaSaida,n.DataEntradaSaidaApuracao),"
            SQL += "n.DataHoraImpSPED,"
            SQL += "n.TudoCertoParaSPED,"
            SQL += "n.UsuarioImpSPED,"
            SQL += "IdentificacaoUsuarioImpSPED=u.nome,"
            SQL += "e.Status"
            SQL += " from RFDNFE e with (nolock), TORROREXNota1 n with (nolock)"
            ' The left join keeps documents with no matching user, and IdentificacaoUsuarioImpSPED
            ' is null for them. Users whose cpf is blank are excluded from the match, so a blank
            ' UsuarioImpSPED does not pick up a name.
            SQL += "left join Usuario u with (NOLOCK) on (u.cpf=n.UsuarioImpSPED) and len(rtrim(u.cpf))>0 "
            SQL += " where e.CaixaEntrada = n.CaixaEntrada"
            SQL += " and e.CNPJCPFEmitente = n.CNPJCPFEmitente"
            SQL += " and e.ChaveAcessoNFE = n.ChaveAcessoNFE"
            SQL += " and e.NumeroNFE = n.NumeroNFE"
            SQL += " and e.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            ' NFS holds only digits and commas built from Val results, so it is appended without
            ' quotes. One number uses equality and several use IN.
            If Cont = 1 Then
                SQL = SQL & "and e.NumeroNFE  = " & NFS
            ElseIf Cont > 1 Then
                SQL = SQL & " and e.NumeroNFE IN (" & NFS & ")"
            End If
            If txtCOD_PART.Text.Trim.Length > 0 Then
                SQL += " and e.CNPJCPFEmitente = " & Funcoes.aspas(txtCOD_PART.Text.Trim)
            End If
            ' Only the three exact labels add an import-state filter; any other combo text lists
            ' all states. "Not imported" needs both the import stamp and the exclusion stamp to be
            ' null. "Excluded" needs no import stamp but an exclusion stamp. With
            ' optSemTicketAberto checked, documents that have a ticket row for the same box and
            ' access key are also dropped.
            If cmbStatus.Text = "<não importados>" Then
                SQL += " and (n.DataHoraImpSPED is null and n.DataHoraUltimaExclusao is null)"
                If optSemTicketAberto.Checked = True Then
                    SQL += " AND not exists (select 1 from BRANCO.MYGASGER.dbo.TORROREXTurboSpedTicket t with (NOLOCK)"
                    SQL += " where t.CaixaEntrada = e.CaixaEntrada"
                    SQL += " and t.ChaveAcessoDOC = e.ChaveAcessoNFE)"
                End If
            ElseIf cmbStatus.Text = "<importados>" Then
                SQL += " and  n.DataHoraImpSPED is not null"
            ElseIf cmbStatus.Text = "<excluidos não impedidos>" Then
                SQL += " and (n.DataHoraImpSPED is null and n.DataHoraUltimaExclusao is not null)"
            End If
            ' The excluded view only rejects status 'X'. Every other view keeps status '4' or 'W',
            ' plus any row whose issuer equals the box itself, whatever its status.
            If cmbStatus.Text = "<excluidos não impedidos>" Then
                SQL += " and e.Status <> 'X'"
            Else
                SQL += " and (e.Status in ('4', 'W') or n.CNPJCPFEmitente = '" & CaixaEntrada & "')"
            End If
            If IND_OPER = "0" Then
                ' The filter applies only when exactly one of the two options is checked; both or
                ' neither leave validation unfiltered. A null StatusConsultaNFe counts as 'N', so
                ' it falls under "not validated".
                If optFiltroNFEValidadas.Checked = True And optFiltroNFENaoValidadas.Checked = False Then
                    SQL += " and isnull(StatusConsultaNFe, 'N') = 'V'"
                ElseIf (optFiltroNFENaoValidadas.Checked = True) And (optFiltroNFEValidadas.Checked = False) Then
                    SQL += " and isnull(StatusConsultaNFe, 'N') <> 'V'"
                End If
                If TipoDocumento = "55" Then
                    ' The date compared is the assessment date, then the entry/exit date, then the
                    ' emission date as a plain date. For example, with the assessment date null
                    ' and the entry/exit date set, the entry/exit date decides. Both bounds are
                    ' inclusive.
                    SQL += " and isnull(isnull(n.DataEntradaSaidaApuracao,n.DataEntradaSaida), convert(date, n.DataEmissao)) >= " & Funcoes.aspas(Format(CDate(INI), "yyyy/MM/dd"))
                    SQL += " and isnull(isnull(n.DataEntradaSaidaApuracao,n.DataEntradaSaida), convert(date, n.DataEmissao)) <= " & Funcoes.aspas(Format(CDate(FIM), "yyyy/MM/dd"))
                Else
                    SQL += " and isnull(isnull(n.DataEntradaSaida,n.DataEntradaSaidaApuracao), convert(date, n.DataEmissao)) >= " & Funcoes.aspas(Format(CDate(INI), "yyyy/MM/dd"))
                    SQL += " and isnull(isnull(n.DataEntradaSaida,n.DataEntradaSaidaApuracao), convert(date, n.DataEmissao)) <= " & Funcoes.aspas(Format(CDate(FIM), "yyyy/MM/dd"))
                End If
                SQL += " and		isnull(n.UsuarioImpSPED,'') <> 'CANCELADA'"
                ' The replace turns 'Ã' into 'A', so both the accented and unaccented spellings of
                ' the no-SPED marker are excluded.
                SQL += " and		replace(isnull(n.UsuarioImpSPED,''),'Ã','A')	<> 'NAO_GERA_SPED'"
                SQL += " and n.TipoEntrada = 'X'"
                SQL += " order by e.DataEmissao, e.serie, e.numeroNFE"
            Else
                ' The outgoing side filters on emission date only, converted to date so the time
                ' of day does not push a document out of the last day. It keeps rows flagged
                ' TipoSaida 'X'.
                SQL += " and convert(date, e.DataEmissao) >= " & Funcoes.aspas(Format(CDate(INI), "yyyy/MM/dd"))
                SQL += " and convert(date, e.DataEmissao) <= " & Funcoes.aspas(Format(CDate(FIM), "yyyy/MM/dd"))
                SQL += " and	isnull(n.UsuarioImpSPED,'') <> 'CANCELADA'"
                SQL += " and n.TipoSaida = 'X'"
                SQL += " order by e.serie, e.numeroNFE"
            End If
        ElseIf TipoDocumento = "57" Or TipoDocumento = "67" Then
            SQL = "select e.Serie,"
            SQL += "e.NumeroCTE,"
            SQL += "DataEmissao = convert(smalldatetime,e.DataEmissao),"
            SQL += "e.CNPJCPFEmitente,"
            SQL += "e.RazaoSocialEmitente,"
            SQL += "e.ValorPrestacao,"
            SQL += "e.ChaveAcessoCTE,"
            SQL += "e.SeqRecepcao,"
            SQL += "e.CodigoResposta,"
            SQL += "e.MensagemResposta,"
            SQL += "StatusConsultaNFe = isnull(e.StatusConsultaNFe,'N'),"
            SQL += "e.DataEntradaSaidaApuracao,"
            SQL += "e.DataHoraImpSPED,"
            SQL += "e.UsuarioImpSPED,"
            SQL += "IdentificacaoUsuarioImpSPED=u.nome"
            SQL += " from RFDCTE e with (nolock) "
            SQL += "left join Usuario u with (NOLOCK) on (u.cpf=e.UsuarioImpSPED) and len(rtrim(u.cpf))>0 "
            SQL += " where e.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            If Cont = 1 Then
                SQL = SQL & "and e.NumeroCTE  = " & NFS
            ElseIf Cont > 1 Then
                SQL = SQL & " and e.NumeroCTE IN (" & NFS & ")"
            End If
            If cmbStatus.Text = "<não importados>" Then
                SQL += " and (e.DataHoraImpSPED is null and e.DataHoraUltimaExclusao is null)"
                If optSemTicketAberto.Checked = True Then
                    SQL += " AND not exists (select 1 from BRANCO.MYGASGER.dbo.TORROREXTurboSpedTicket t with (NOLOCK)"
                    SQL += " where t.CaixaEntrada = e.CaixaEntrada"
                    SQL += " and t.ChaveAcessoDOC = e.ChaveAcessoCTE)"
                End If
            ElseIf cmbStatus.Text = "<importados>" Then
                SQL += " and  e.DataHoraImpSPED is not null"
            ElseIf cmbStatus.Text = "<excluidos não impedidos>" Then
                SQL += " and (e.DataHoraImpSPED is null and e.DataHoraUltimaExclusao is not null)"
            End If
            ' Uses the assessment date and falls back to the emission date. Both are converted to
            ' date, so the range is inclusive on whole days.
            SQL += " and isnull(convert(DATE, e.DataEntradaSaidaApuracao), convert(date, e.DataEmissao)) >= " & Funcoes.aspas(Format(CDate(INI), "yyyy/MM/dd"))
            SQL += " and isnull(convert(DATE, e.DataEntradaSaidaApuracao), convert(date, e.DataEmissao)) <= " & Funcoes.aspas(Format(CDate(FIM), "yyyy/MM/dd"))
            SQL += " and		isnull(e.UsuarioImpSPED,'') <> 'CANCELADA'"
            ' This branch has no replace, so only the accented spelling of the no-SPED marker is
            ' matched.
            SQL += " and		isnull(e.UsuarioImpSPED,'')	<> 'NÃO_GERA_SPED'"
            ' Direction comes from comparing the box with the issuer. Incoming means documents
            ' issued by someone else; outgoing means documents the box issued itself.
            If IND_OPER = "0" Then
                SQL += " and e.CaixaEntrada <> e.CNPJCPFEmitente"
            Else
                SQL += " and e.CaixaEntrada = e.CNPJCPFEmitente"
            End If
            ' Models 57 and 67 share the RFDCTE table, so ModeloCT keeps only the requested one.
            SQL += " and e.ModeloCT = " & Funcoes.aspas(TipoDocumento)
            SQL += " order by e.DataEmissao "
        ElseIf TipoDocumento = "65" Then
            ' The constant columns DataEntradaSaidaApuracao = '' and TudoCertoParaSPED = 'S', plus
            ' the Numero alias, give this result the same column names the other branches return.
            SQL = " select n.Serie,"
            SQL += " Numero = n.NumeroNFE,"
            SQL += " n.NumeroNFE,"
            SQL += " DataEmissao = convert(smalldatetime,n.DataEmissao),"
            SQL += " n.CnpjCpf,"
            SQL += " n.RazaoSocial,"
            SQL += " n.ValorTotal,"
            SQL += " n.CNPJCPFEmitente,"
            SQL += " DataEntradaSaidaApuracao = '',"
            SQL += " TudoCertoParaSPED = 'S',"
            SQL += " n.DataHoraImpSPED,"
            SQL += " n.UsuarioImpSPED, "
            SQL += " n.Status"
            SQL += " from  RFDNFC n (nolock)"
            SQL += " where n.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            If Cont = 1 Then
                SQL = SQL & "and n.NumeroNFE  = " & NFS
            ElseIf Cont > 1 Then
                SQL = SQL & " and n.NumeroNFE IN (" & NFS & ")"
            End If
            If cmbStatus.Text = "<não importados>" Then
                SQL += " and (n.DataHoraImpSPED is null and n.DataHoraUltimaExclusao is null)"
            ElseIf cmbStatus.Text = "<importados>" Then
                SQL += " and  n.DataHoraImpSPED is not null"
            ElseIf cmbStatus.Text = "<excluidos não impedidos>" Then
                SQL += " and (n.DataHoraImpSPED is null and n.DataHoraUltimaExclusao is not null)"
            End If
            ' The date range, the cancelled-row filter and the ordering are added only when
            ' IND_OPER is "1". With any other value, the query lists every matching NFC-e of the
            ' box with no period limit and no ORDER BY.
            If IND_OPER = "1" Then
                SQL += " and convert(date, n.DataEmissao) >= " & Funcoes.aspas(Format(CDate(INI), "yyyy/MM/dd"))
                SQL += " and convert(date, n.DataEmissao) <= " & Funcoes.aspas(Format(CDate(FIM), "yyyy/MM/dd"))
                SQL += " and	isnull(n.UsuarioImpSPED,'') <> 'CANCELADA'"
                SQL += " order by n.numeroNFE, n.serie"
            End If
        ElseIf TipoDocumento = "66" Then
            ' Aliases map the recipient columns onto CnpjCpf and RazaoSocial, and the access key
            ' onto CHV_NFE. Its exclusion stamp is DataHoraUltimaExclusaoSPED, not
            ' DataHoraUltimaExclusao.
            SQL = " select n.Serie,"
            SQL += " Numero = n.NumeroNF3e,"
            SQL += " DataEmissao = convert(smalldatetime,n.DataHoraEmissao),"
            SQL += " CnpjCpf = n.CNPJCPFDestinatario,"
            SQL += " RazaoSocial = n.RazaoSocialDestinatario,"
            SQL += " n.ValorTotal,"
            SQL += " n.CNPJCPFEmitente,"
            SQL += " DataEntradaSaidaApuracao = '',"
            SQL += " TudoCertoParaSPED = 'S',"
            SQL += " n.DataHoraImpSPED,"
            SQL += " n.UsuarioImpSPED, "
            SQL += " n.Status,"
            SQL += " CHV_NFE = n.ChaveAcessoNF3e"
            SQL += " from  RFDNF3e n (nolock)"
            SQL += " where n.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            If Cont = 1 Then
                SQL = SQL & "and n.NumeroNF3e  = " & NFS
            ElseIf Cont > 1 Then
                SQL = SQL & " and n.NumeroNF3e IN (" & NFS & ")"
            End If
            If cmbStatus.Text = "<não importados>" Then
                SQL += " and (n.DataHoraImpSPED is null and n.DataHoraUltimaExclusaoSPED is null)"
            ElseIf cmbStatus.Text = "<importados>" Then
                SQL += " and  n.DataHoraImpSPED is not null"
            ElseIf cmbStatus.Text = "<excluidos não impedidos>" Then
                SQL += " and (n.DataHoraImpSPED is null and n.DataHoraUltimaExclusaoSPED is not null)"
            End If
            ' This model has no direction split; every call filters on emission date and drops
            ' cancelled rows.
            SQL += " and convert(date, n.DataHoraEmissao) >= " & Funcoes.aspas(Format(CDate(INI), "yyyy/MM/dd"))
            SQL += " and convert(date, n.DataHoraEmissao) <= " & Funcoes.aspas(Format(CDate(FIM), "yyyy/MM/dd"))
            SQL += " and	isnull(n.UsuarioImpSPED,'') <> 'CANCELADA'"
            SQL += " order by n.numeroNF3e, n.serie"
        ElseIf TipoDocumento = "62" Then
            ' Built the same way as the model 66 query, using RFDNFCom and its NFCom number and
            ' key columns.
            SQL = " select n.Serie,"
            SQL += " Numero = n.NumeroNFCom,"
            SQL += " DataEmissao = convert(smalldatetime,n.DataHoraEmissao),"
            SQL += " CnpjCpf = n.CNPJCPFDestinatario,"
            SQL += " RazaoSocial = n.RazaoSocialDestinatario,"
            SQL += " n.ValorTotal,"
            SQL += " n.CNPJCPFEmitente,"
            SQL += " DataEntradaSaidaApuracao = '',"
            SQL += " TudoCertoParaSPED = 'S',"
            SQL += " n.DataHoraImpSPED,"
            SQL += " n.UsuarioImpSPED, "
            SQL += " n.Status,"
            SQL += " CHV_NFE = n.ChaveAcessoNFCom"
            SQL += " from  RFDNFCom n (nolock)"
            SQL += " where n.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            If Cont = 1 Then
                SQL = SQL & "and n.NumeroNFCom  = " & NFS
            ElseIf Cont > 1 Then
                SQL = SQL & " and n.NumeroNFCom IN (" & NFS & ")"
            End If
            If cmbStatus.Text = "<não importados>" Then
                SQL += " and (n.DataHoraImpSPED is null and n.DataHoraUltimaExclusaoSPED is null)"
            ElseIf cmbStatus.Text = "<importados>" Then
                SQL += " and  n.DataHoraImpSPED is not null"
            ElseIf cmbStatus.Text = "<excluidos não impedidos>" Then
                SQL += " and (n.DataHoraImpSPED is null and n.DataHoraUltimaExclusaoSPED is not null)"
            End If
            SQL += " and convert(date, n.DataHoraEmissao) >= " & Funcoes.aspas(Format(CDate(INI), "yyyy/MM/dd"))
            SQL += " and convert(date, n.DataHoraEmissao) <= " & Funcoes.aspas(Format(CDate(FIM), "yyyy/MM/dd"))
            SQL += " and	isnull(n.UsuarioImpSPED,'') <> 'CANCELADA'"
            SQL += " order by n.numeroNFCom, n.Serie"
        Else
            ' Any other model is read from TORROREXNota1 rows that have no access key.
            ' ModeloDocumento null is treated as '01', so TipoDocumento "01" also matches rows
            ' with no model set.
            SQL = "select n.Serie,"
            SQL += "n.Numero,"
            SQL += "DataEmissao = convert(smalldatetime,n.DataEmissao),"
            SQL += "n.CnpjCpf,"
            SQL += "n.RazaoSocial,"
            SQL += "n.ValorTotal,"
            SQL += "n.CNPJCPFEmitente,"
            SQL += "n.DataEntradaSaidaApuracao,"
            SQL += "n.DataHoraImpSPED,"
            SQL += "n.TudoCertoParaSPED,"
            SQL += "n.UsuarioImpSPED,"
            SQL += "IdentificacaoUsuarioImpSPED=u.nome"
            SQL += " from  TORROREXNota1 n (nolock)"
            SQL += "left join Usuario u with (NOLOCK) on (u.cpf=n.UsuarioImpSPED) and len(rtrim(u.cpf))>0 "
            SQL += " where n.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " and isnull(n.ChaveAcessoNFE,'') = ''"
            SQL += " and isnull(n.ModeloDocumento,'01') = " & Funcoes.aspas(TipoDocumento)
            If Cont = 1 Then
                SQL = SQL & "and n.Numero  = " & NFS
            ElseIf Cont > 1 Then
                SQL = SQL & " and n.Numero IN (" & NFS & ")"
            End If
            If cmbStatus.Text = "<não importados>" Then
                SQL += " and (n.DataHoraImpSPED is null and n.DataHoraUltimaExclusao is null)"
            ElseIf cmbStatus.Text = "<importados>" Then
                SQL += " and  n.DataHoraImpSPED is not null"
            ElseIf cmbStatus.Text = "<excluidos não impedidos>" Then
                SQL += " and (n.DataHoraImpSPED is null and n.DataHoraUltimaExclusao is not null)"
            End If
            If IND_OPER = "0" Then
                ' Unlike model 55, there is no fallback to the emission date here. If both the
                ' assessment date and the entry/exit date are null, the comparison is null and the
                ' row is left out.
                SQL += " and convert(date, isnull(n.DataEntradaSaidaApuracao,n.DataEntradaSaida)) >= " & Funcoes.aspas(Format(CDate(INI), "yyyy/MM/dd"))
                SQL += " and convert(date, isnull(n.DataEntradaSaidaApuracao,n.DataEntradaSaida)) <= " & Funcoes.aspas(Format(CDate(FIM), "yyyy/MM/dd"))
                SQL += " and		isnull(n.UsuarioImpSPED,'') <> 'CANCELADA'"
                SQL += " and		isnull(n.UsuarioImpSPED,'')	<> 'NÃO_GERA_SPED'"
                SQL += " and n.TipoEntrada = 'X'"
                SQL += " order by n.DataEmissao, n.serie, n.numeroNFE"
            Else
                ' The outgoing side uses the emission date and keeps rows flagged TipoSaida 'X',
                ' ordered by series and number.
                SQL += " and convert(date, n.DataEmissao) >= " & Funcoes.aspas(Format(CDate(INI), "yyyy/MM/dd"))
                SQL += " and convert(date, n.DataEmissao) <= " & Funcoes.aspas(Format(CDate(FIM), "yyyy/MM/dd"))
                SQL += " and	isnull(n.UsuarioImpSPED,'') <> 'CANCELADA'"
                SQL += " and n.TipoSaida = 'X'"
                SQL += " order by n.serie, n.numeroNFE"
            End If
        End If
        ' The same text is already stored in the SQL field, so the return value and the field
        ' always match when the function exits.
        Return SQL
    End Function

End Class
