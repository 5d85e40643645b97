Partial Public Class frmNFSE

    ''' <summary>
    ''' Asks the GINFES web service (RalvaNia, ConsultarNfseV3) for the NFS-e the inbox issued in the
    ''' period of the screen, and keeps them in RFDNFS as the XML import does: the signed request and
    ''' the answer are written under the NF-e XML folder, the answer is read by RFDNFS and saved after
    ''' the user confirms.
    ''' </summary>
    Private Sub btnWSGinfesEmitidas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWSGinfesEmitidas.Click

        If MsgBox("Buscar na GINFES as NFS-e Emitidas de " & txtDe.Value.ToShortDateString & " a " & txtAte.Value.ToShortDateString & " ?", MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim Pasta As String = IO.Path.Combine(If(MySettingsPathNFeXML.Trim = "", IO.Path.GetTempPath, MySettingsPathNFeXML.Trim), "GINFES_" & CaixaEntrada & "_" & Format(Now, "yyyyMMddHHmmss"))
        Dim PastaResposta As String = IO.Path.Combine(Pasta, "Resposta")
        Dim ArquivoPedido As String = IO.Path.Combine(Pasta, "ConsultarNfse-ped.xml")
        Dim ArquivoResposta As String = IO.Path.Combine(PastaResposta, "ConsultarNfse-ret.xml")

        Try
            Me.Cursor = Cursors.WaitCursor
            IO.Directory.CreateDirectory(PastaResposta)

            Dim Certificado As New System.Security.Cryptography.X509Certificates.X509Certificate2
            Funcoes.RecuperaCertificadoProprioNoServidor(GCD, Certificado, MySettingsIDCentralizador, Mid(CaixaEntrada, 1, 8), "", My.Settings.ConnectionStringDB2, CaixaEntrada)

            Dim Pedido As String = MontaConsultaNfseGinfes(CaixaEntrada, InscricaoMunicipal, txtDe.Value, txtAte.Value)
            Pedido = New TORROREXFuncoes.NFEAssinaturaDigitalXML("", TORROREXFuncoes.NFEAssinaturaDigitalXML.CertificadoCriterio.CriterioA, False, Certificado).AssinarXML(Pedido, "ConsultarNfseEnvio")
            IO.File.WriteAllText(ArquivoPedido, Pedido, System.Text.Encoding.UTF8)

            Dim WS As New RalvaNia.RalvaNia
            WS.ConsomeWebServicesNFS(Certificado, "GINFES", RalvaNia.RalvaNia.WSServicoNFS.ConsultaNFSeEmitidas, ArquivoPedido, ArquivoResposta)

            Dim Erro As String = ErroRespostaGinfes(IO.File.ReadAllText(ArquivoResposta))
            If Erro <> "" Then
                Me.Cursor = Cursors.Default
                MsgBox("GINFES: " & Erro, MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

            Dim vRFD As New TORROREXFuncoes.RFDNFS(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB, My.Settings.ConnectionStringDB, CaixaEntrada)
            vRFD.CriarTabelaImportacaoGINFES()
            Dim vQtdeRegistrosIgnorados As Integer = 0
            vRFD.ProcessarArquivosXML(PastaResposta, vQtdeRegistrosIgnorados)
            Me.Cursor = Cursors.Default

            If vRFD.TabelaRFDNFS.Rows.Count = 0 Then
                MsgBox("Nenhuma NFS-e Retornada para o Período de Datas Processado!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
            If MsgBox("Deseja Salvar ( " & vRFD.TabelaRFDNFS.Rows.Count & " ) Notas Retornada(s) pela GINFES ?", MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If
            vRFD.SalvarRegistrosZALSALIXLight(Workstation)
            MsgBox("Processamento Efetuado com Sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
            btnRefresh_Click(sender, e)

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERRO")
        End Try

    End Sub

    ''' <summary>The ConsultarNfseEnvio (GINFES layout v03) of the provider's notes issued in the period.</summary>
    Friend Shared Function MontaConsultaNfseGinfes(ByVal CNPJ As String, ByVal InscricaoMunicipal As String, ByVal DataInicial As Date, ByVal DataFinal As Date) As String
        Dim Documento As New Xml.XmlDocument
        Const Servico As String = "http://www.ginfes.com.br/servico_consultar_nfse_envio_v03.xsd"
        Const Tipos As String = "http://www.ginfes.com.br/tipos_v03.xsd"
        Dim Raiz As Xml.XmlElement = Documento.CreateElement("ConsultarNfseEnvio", Servico)
        Raiz.SetAttribute("xmlns:tipos", Tipos)
        Documento.AppendChild(Raiz)
        Dim Prestador As Xml.XmlElement = Documento.CreateElement("Prestador", Servico)
        Raiz.AppendChild(Prestador)
        Prestador.AppendChild(Documento.CreateElement("tipos", "Cnpj", Tipos)).InnerText = New String(If(CNPJ, "").Where(AddressOf Char.IsDigit).ToArray)
        If If(InscricaoMunicipal, "").Trim <> "" Then
            Prestador.AppendChild(Documento.CreateElement("tipos", "InscricaoMunicipal", Tipos)).InnerText = InscricaoMunicipal.Trim
        End If
        Dim Periodo As Xml.XmlElement = Documento.CreateElement("PeriodoEmissao", Servico)
        Raiz.AppendChild(Periodo)
        Periodo.AppendChild(Documento.CreateElement("DataInicial", Servico)).InnerText = Format(DataInicial, "yyyy-MM-dd")
        Periodo.AppendChild(Documento.CreateElement("DataFinal", Servico)).InnerText = Format(DataFinal, "yyyy-MM-dd")
        Return Documento.OuterXml
    End Function

    ''' <summary>
    ''' The error of an answer: the failure RalvaNia writes (retRFDMonitor, xMotivo) or the messages
    ''' of the GINFES's ListaMensagemRetorno (Codigo - Mensagem); "" when the answer carries notes or
    ''' nothing to report.
    ''' </summary>
    Friend Shared Function ErroRespostaGinfes(ByVal Resposta As String) As String
        Dim Documento As New Xml.XmlDocument
        Documento.XmlResolver = Nothing
        Documento.LoadXml(Resposta)
        Dim Motivo As Xml.XmlNode = Documento.SelectSingleNode("//*[local-name()='retRFDMonitor']/*[local-name()='xMotivo']")
        If Motivo IsNot Nothing Then Return Motivo.InnerText.Trim
        Dim Mensagens As New List(Of String)
        For Each Mensagem As Xml.XmlNode In Documento.SelectNodes("//*[local-name()='ListaMensagemRetorno']/*[local-name()='MensagemRetorno']")
            Dim Codigo As Xml.XmlNode = Mensagem.SelectSingleNode("*[local-name()='Codigo']")
            Dim Texto As Xml.XmlNode = Mensagem.SelectSingleNode("*[local-name()='Mensagem']")
            Mensagens.Add(If(Codigo Is Nothing, "", Codigo.InnerText.Trim & " - ") & If(Texto Is Nothing, "", Texto.InnerText.Trim))
        Next
        Return String.Join(vbCrLf, Mensagens)
    End Function

End Class
