' Lets an operator load a digital certificate and save it for the selected inbox, either as an A1
' file opened with a password or as an A3 certificate found through TORROREXFuncoes.Certificado.
' Both read handlers first clear the screen, then fill the same text boxes, and enable Salvar only
' after the CNPJ root matches CaixaEntradaMatriz. Salvar and the NSU test then check their
' preconditions against those text boxes, not against the certificate object. The read handlers
' also leave shared state for later clicks: MyByte for both types and CertificadoA3 for A3. The
' NSU test sends a SEFAZ distribution query starting at NSU zero, unpacks the returned documents
' and shows the first complete one.
Imports System.Security.Cryptography
Imports TORROREXFuncoes
Imports RalvaNia

Public Class frmCertDigitalManut

    Dim Funcoes As New TORROREXMonitorFuncoes
    ''' <summary>
    ''' These are the raw file bytes set in btnLerA1_Click, or the raw certificate data set in
    ''' btnLerA3_Click. btnSalvar_Click stores these bytes, and btnVerificarNSUZero_Click
    ''' rebuilds an A1 certificate from them.
    ''' </summary>
    Dim MyByte(-1) As Byte
    ''' <summary>
    ''' Assigned only in btnLerA3_Click. btnVerificarNSUZero_Click uses it instead of MyByte when
    ''' the type box reads "A3".
    ''' </summary>
    Dim CertificadoA3 As X509Certificates.X509Certificate2 = Nothing
    ''' <summary>
    ''' Read in two places: the dest/emitter filter in btnVerificarNSUZero_Click, and the save call
    ''' as the inbox.
    ''' </summary>
    Public CaixaEntrada As String = ""
    ''' <summary>
    ''' Compared with the first eight characters of the certificate CNPJ in both read handlers. A
    ''' mismatch keeps Salvar disabled.
    ''' </summary>
    Public CaixaEntradaMatriz As String = ""
    ''' <summary>
    ''' These public values are read by this form but never assigned in it. They must be set before
    ''' the buttons are used.
    ''' </summary>
    Public WorkStation As String = ""
    ''' <summary>
    ''' Turned into the cUFAutor code by Funcoes.CodigoUFCodigo when the NSU query is built.
    ''' </summary>
    Public vUF As String = ""
    Public DiversosConnectionStringDB2 As String = ""
    Public DiversosIDCentralizador As String = ""
    Public DiversosUsuarioLogin As String = ""

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starting from a cleared screen leaves Salvar disabled until a certificate read succeeds.
        Call LimpaTela()

        btnVerificarNSUZero.Visible = False

        ' ToUpper on both sides makes the login match case-insensitive. "Or" evaluates both sides,
        ' and either one alone shows the NSU button.
        If My.Settings.UsuarioLogin.ToUpper = "tecnico1".ToUpper Or My.Settings.PerfilUsuario = "2" Then
            btnVerificarNSUZero.Visible = True
        End If

    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' Clearing here means choosing a new file disables Salvar until the certificate is read
        ' again.
        Call LimpaTela()

        ' Empty filter and extension let the dialog list files of any type.
        ofd.FileName = ""
        ofd.DefaultExt = ""
        ofd.Filter = ""

        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtPathCertificado.Text = ofd.FileName
        Else
            ' A cancelled dialog empties the path, so btnLerA1_Click stops with the "Selecione
            ' Certificado" message.
            txtPathCertificado.Text = ""
        End If


    End Sub

    Private Sub btnLerA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLerA1.Click

        Call LimpaTela()

        Dim CNPJ As String
        Dim Nome As String

        ' Path and password are both required before any file access.
        If txtPathCertificado.Text = "" Then
            MsgBox("Selecione Certificado", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If txtSenhaCertificado.Text = "" Then
            MsgBox("Informe a Senha do Certificado", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        Dim myX509 As System.Security.Cryptography.X509Certificates.X509Certificate2

        Try
            ' The bytes are kept in the field even if the certificate later fails the checks
            ' below. Only the Salvar button state depends on those checks.
            MyByte = System.IO.File.ReadAllBytes(txtPathCertificado.Text)
            ' PersistKeySet keeps the imported private key in the key store instead of deleting it
            ' when the object is released.
            myX509 = New System.Security.Cryptography.X509Certificates.X509Certificate2(MyByte, txtSenhaCertificado.Text, System.Security.Cryptography.X509Certificates.X509KeyStorageFlags.PersistKeySet)

            CNPJ = ""
            Nome = ""
            ' CNPJ and Nome start empty and are read back after the call as its results.
            Call Funcoes.RecuperaCNPJeNomeCertificadoDigital(myX509, CNPJ, Nome)

            txtSerialNumber.Text = myX509.SerialNumber.Trim
            txtSubject.Text = myX509.Subject
            txtEmissor.Text = myX509.Issuer

            txtChavePrivada.Text = IIf(myX509.HasPrivateKey = True, "SIM", "NÃO")
            ' The certificate's local date string is parsed and reformatted without seconds.
            ' btnSalvar_Click passes this exact text on.
            txtDataInicioValidade.Text = Format(CDate(myX509.GetEffectiveDateString), "yyyy-MM-dd HH:mm")
            txtDataFinalValidade.Text = Format(CDate(myX509.GetExpirationDateString), "yyyy-MM-dd HH:mm")
            txtCNPJ.Text = CNPJ.Trim
            txtNome.Text = Nome.Trim
            If myX509.Verify() Then
                txtVerificacao.Text = "Verificação OK"
            Else
                txtVerificacao.Text = "Não Verificado ou falha na verificação"
            End If

            txtTipoCertificado.Text = "A1"


            txtDataFinalValidade.ForeColor = Color.Blue
            ' Fixed-width digit strings in year-to-minute order compare as text in the same order
            ' as the times. A certificate that expires at or before the current minute is painted
            ' red.
            If Format(CDate(txtDataFinalValidade.Text), "yyyyMMddHHmm") <= Format(Now(), "yyyyMMddHHmm") Then
                txtDataFinalValidade.ForeColor = Color.Red
            End If

            ' Mid takes the first eight characters: a CNPJ of "12345678000190" gives "12345678".
            ' An empty CNPJ gives "", which fails unless CaixaEntradaMatriz is also empty.
            If CaixaEntradaMatriz <> Mid(CNPJ, 1, 8) Then
                Throw New Exception("Raiz do CNPJ do Certificado Diverge da Raiz do CNPJ da Caixa de Entrada Matriz Selecionada")
            End If

            ' Reached only when every step above succeeded. Any exception leaves the filled fields
            ' shown but Salvar disabled.
            btnSalvar.Enabled = True

        Catch ex As Exception
            MsgBox("Erro: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Resets the display and disables Salvar. Path and password are left as they are, so a read
    ''' can be repeated.
    ''' </summary>
    Private Sub LimpaTela()
        txtCNPJ.Text = ""
        txtNome.Text = ""
        txtDataFinalValidade.Text = ""
        txtDataInicioValidade.Text = ""
        txtChavePrivada.Text = ""
        txtEmissor.Text = ""
        txtSubject.Text = ""
        txtSerialNumber.Text = ""
        txtVerificacao.Text = ""
        txtTipoCertificado.Text = ""
        btnSalvar.Enabled = False
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        'CAMPOS COM CERTIFICADOS
        'ID  Auto increment     
        'ID_CENTRALIZADOR   VARCHAR(4) NOT NULL
        'CAIXA_ENTRADA      VARCHAR(20)  NOT NULL   ref. Tabela MALOTE_RFDMONITOR_INF
        'TIPO_CERTIFICADO   VARCHAR(02) NOT NULL
        'SERIAL_NUMBER      VARCHAR(64) NOT NULL
        'DATA_INICIO_VALIDADE DATE
        'DATA_FIM_VALIDADE DATE
        'SUBJECT VARCHAR(512)
        'EMISSOR VARCHAR(512)
        'SENHA VARCHAR(64)
        'CERTIFICADO BLOB(10K)
        'DATA_MANUTENCAO
        'WORKSTATION
        'USUARIO
        'CERTIFICADO DIGITAL BLOB(10K)

        'BUSCA o UNIQUE_INDEX_ID

        Dim Msg As String
        Dim UNIQUE_INDEX_CERTIF As String
        Dim Retorno As Boolean

        ' The guard checks the text shown by the last read, so it depends on a read handler having
        ' run.
        If txtChavePrivada.Text <> "SIM" Then
            MsgBox("Certificado Não Possui a Chave Privada. Inválido Para Salvar", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If


        ' An exact match on the success text, which both read handlers write identically. Either
        ' failure wording blocks the save.
        If txtVerificacao.Text <> "Verificação OK" Then
            Msg = "Falha na Verificação básica da cadeia do Certificado e não poderá ser Salvo!"

            Msg = Msg & vbNewLine
            Msg = Msg & vbNewLine & "Para contornar tente:"
            Msg = Msg & vbNewLine
            Msg = Msg & vbNewLine & "  a) Instalar a cadeia intermediária e a raiz de certificados do emissor do mesmo, ou"
            Msg = Msg & vbNewLine & "  b) Instalar este Certificado diretamente no Windows desta estação de trabalho para que o Windows reconheça a cadeia de certificado e o mesmo seja validado novamente."

            MsgBox(Msg, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Salvar na Biblioteca de Certificados Digitais Deste Centralizador relacionado a Caixa de Entrada Selecionada ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Starts empty. When SalvarCertificado returns False, its text becomes the error message
        ' shown below.
        UNIQUE_INDEX_CERTIF = ""
        Try
            ' Dates go as the "yyyy-MM-dd HH:mm" text from the boxes, the password goes as typed,
            ' and MyByte holds whatever the last read stored.
            Retorno = Funcoes.SalvarCertificado(UNIQUE_INDEX_CERTIF, DiversosConnectionStringDB2, My.Settings.ConnectionStringDB, txtTipoCertificado.Text,
                                                txtSerialNumber.Text.Trim, txtDataInicioValidade.Text.Trim, txtDataFinalValidade.Text.Trim, txtSubject.Text.Trim,
                                                txtSenhaCertificado.Text.Trim, MyByte, DiversosIDCentralizador, CaixaEntrada, CaixaEntradaMatriz, txtCNPJ.Text.Trim,
                                                WorkStation, DiversosUsuarioLogin)

            If Retorno = False Then
                Throw New Exception(UNIQUE_INDEX_CERTIF)
            End If

            MsgBox("Certificado Incluido com Sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
            ' Closes and disposes the form after a successful save, so one form instance saves at
            ' most one certificate.
            Call btnSair_Click(sender, e)

            Exit Sub

        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try


    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnLerA3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLerA3.Click

        ' This empty instance is replaced by the search result below.
        Dim myX509 As X509Certificates.X509Certificate2 = New X509Certificates.X509Certificate2
        Dim Certificado As TORROREXFuncoes.Certificado
        Dim PrivateKey As Security.Cryptography.AsymmetricAlgorithm

        Call LimpaTela()

        Certificado = New TORROREXFuncoes.Certificado

        Dim CNPJ As String
        Dim Nome As String

        Try

            ' If the search or any later step throws, the catch clears serial and subject. Salvar
            ' stays disabled from LimpaTela.
            myX509 = Certificado.BuscaCertificadoPorSubject("", True)
            ' RawData is the encoded certificate itself. It is the value btnSalvar_Click stores
            ' for an A3.
            MyByte = myX509.RawData
            CertificadoA3 = myX509

            PrivateKey = myX509.PrivateKey() 'Essa propriedade serve para carregar o certificado na estação
            ' A failed chain check here throws before any field is filled, unlike the A1 path,
            ' which only shows the failure text.
            If myX509.Verify() = False Then
                Throw New Exception("Erro ao efetuar Validação ")
            End If

            CNPJ = ""
            Nome = ""
            Call Funcoes.RecuperaCNPJeNomeCertificadoDigital(myX509, CNPJ, Nome)


            txtSerialNumber.Text = myX509.SerialNumber.Trim
            txtSubject.Text = myX509.Subject
            txtEmissor.Text = myX509.Issuer

            txtChavePrivada.Text = IIf(myX509.HasPrivateKey = True, "SIM", "NÃO")
            txtDataInicioValidade.Text = Format(CDate(myX509.GetEffectiveDateString), "yyyy-MM-dd HH:mm")
            txtDataFinalValidade.Text = Format(CDate(myX509.GetExpirationDateString), "yyyy-MM-dd HH:mm")
            txtCNPJ.Text = CNPJ.Trim
            txtNome.Text = Nome.Trim

            If myX509.Verify() Then
                txtVerificacao.Text = "Verificação OK"
            Else
                txtVerificacao.Text = "Não Verificado ou falha na Validação Básica da Cadeia de Certificados"
            End If

            txtTipoCertificado.Text = "A3"


            txtDataFinalValidade.ForeColor = Color.Blue
            If Format(CDate(txtDataFinalValidade.Text), "yyyyMMddHHmm") <= Format(Now(), "yyyyMMddHHmm") Then
                txtDataFinalValidade.ForeColor = Color.Red
            End If

            ' Same root check as the A1 path. Enabling Salvar at 260 is reached only if it passes.
            If CaixaEntradaMatriz <> Mid(CNPJ, 1, 8) Then
                Throw New Exception("Raiz do CNPJ do Certificado Diverge da Raiz do CNPJ da Caixa de Entrada Matriz Selecionada")
            End If

            btnSalvar.Enabled = True

        Catch ex As Exception
            ' Only serial and subject are cleared here. Fields filled before the failure stay
            ' visible.
            txtSerialNumber.Text = ""
            txtSubject.Text = ""
            MsgBox("Erro Na Validação do Certificado Digital: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

    End Sub

    Private Sub btnVerSenha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerSenha.Click
        Dim Caracter As Char

        ' Only the setting value "S" after trimming grants the toggle.
        If My.Settings.VerSenha.Trim <> "S" Then
            MsgBox("Seu usuário Não Tem permissão Para Esta Opção.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Caracter = txtSenhaCertificado.PasswordChar
        ' The toggle flips between hidden ("*") and visible (Nothing, no mask character).
        If Caracter.ToString.Trim = "*" Then
            txtSenhaCertificado.PasswordChar = Nothing
        Else
            txtSenhaCertificado.PasswordChar = "*"
        End If


    End Sub

    ''' <summary>
    ''' Sends one SEFAZ distribution query starting at NSU zero for the CNPJ in the text box, signed
    ''' with the loaded certificate. The request is written to a file, the service writes its answer
    ''' to a second file, and both are deleted at Final. The status is read from the answer, and
    ''' each docZip is decoded until one document yields key, issuer and issue date. The guards use
    ''' text boxes, not btnSalvar.Enabled, so the query can run even when the CNPJ root check
    ''' failed.
    ''' </summary>
    Private Sub btnVerificarNSUZero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerificarNSUZero.Click

        Dim Msg As String

        If txtChavePrivada.Text <> "SIM" Then
            MsgBox("Certificado Não Possui a Chave Privada. Inválido Para Salvar", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If


        If txtVerificacao.Text <> "Verificação OK" Then
            Msg = "Falha na Verificação básica da cadeia do Certificado e não poderá ser Salvo!"

            Msg = Msg & vbNewLine
            Msg = Msg & vbNewLine & "Para contornar tente:"
            Msg = Msg & vbNewLine
            Msg = Msg & vbNewLine & "  a) Instalar a cadeia intermediária e a raiz de certificados do emissor do mesmo, ou"
            Msg = Msg & vbNewLine & "  b) Instalar este Certificado diretamente no Windows desta estação de trabalho para que o Windows reconheça a cadeia de certificado e o mesmo seja validado novamente."

            MsgBox(Msg, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Efetuar a Consulta na SEFAZ ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim ASCI As System.Text.Encoding
        Dim versao As String
        Dim tpAmb As String
        Dim cUFAutor As String
        Dim PathSaida As String
        Dim NomeXML As String
        Dim URLServidor As String
        Dim TXT As System.Xml.XmlTextWriter
        Dim myX509 As X509Certificates.X509Certificate2

        Dim CNPJ As String
        Dim cUFAutor_ As String
        Dim NSU As String

        ' An A1 certificate is rebuilt from the bytes read by btnLerA1_Click and from the password
        ' currently in the text box. An A3 certificate is the one found by btnLerA3_Click.
        If txtTipoCertificado.Text = "A3" Then
            myX509 = CertificadoA3
        Else
            Try
                ' Uses the password currently typed. If it differs from the one used to read,
                ' construction fails and the handler exits before any file is written.
                myX509 = New X509Certificates.X509Certificate2(MyByte, txtSenhaCertificado.Text, System.Security.Cryptography.X509Certificates.X509KeyStorageFlags.PersistKeySet)
            Catch ex As Exception
                MsgBox("Erro: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
                Exit Sub
            End Try
        End If

        ' The request goes to the WSDL folder and the response to the XML folder. The service call
        ' writes the response at the path given to it.
        PathSaida = My.Settings.PathNFeWSDL & "\NfeConsultaDest-ped.XML"
        NomeXML = My.Settings.PathNFeXML & "\NfeConsultaDest-rec.XML"

        versao = "1.00"
        ' tpAmb is fixed at "1", so the production address below is the one chosen.
        tpAmb = "1"
        cUFAutor = Funcoes.CodigoUFCodigo(vUF)
        ' Zero asks for documents from the start of the sequence.
        NSU = "0"

        URLServidor = ""
        If tpAmb = "1" Then
            URLServidor = "https://www1.nfe.fazenda.gov.br/NFeDistribuicaoDFe/NFeDistribuicaoDFe.asmx" '--> Produção
        Else
            URLServidor = "https://hom.nfe.fazenda.gov.br/NFeDistribuicaoDFe/NFeDistribuicaoDFe.asmx" '--> homologação
        End If

        ASCI = System.Text.Encoding.UTF8
        TXT = New System.Xml.XmlTextWriter(PathSaida, ASCI)
        TXT.WriteStartDocument()
        ' No indentation, so the request file carries no whitespace between elements.
        TXT.Formatting = System.Xml.Formatting.None
        TXT.WriteStartElement("distDFeInt")
        TXT.WriteAttributeString("xmlns", "http://www.portalfiscal.inf.br/nfe")
        TXT.WriteAttributeString("versao", versao)
        TXT.WriteElementString("tpAmb", tpAmb)
        TXT.WriteElementString("cUFAutor", cUFAutor)
        TXT.WriteElementString("CNPJ", txtCNPJ.Text)
        TXT.WriteStartElement("distNSU")
        ' Val then Format pad the NSU to 15 digits: "0" becomes "000000000000000", and "42" would
        ' become "000000000000042".
        TXT.WriteElementString("ultNSU", Format(Val(NSU), "000000000000000"))
        TXT.WriteEndElement()
        TXT.WriteEndElement()

        ' Closing flushes the file before the service call reads it from PathSaida.
        TXT.Close()

        Try
            Dim WebServices As New RalvaNia.RalvaNia

            ' A service failure jumps to Final, so both files are deleted without parsing.
            Call WebServices.ConsomeWebServicesNFE(myX509, URLServidor, RalvaNia.RalvaNia.UrlWSDL.NFeDistribuicaoDFe, PathSaida, NomeXML, Funcoes.CodigoUFCodigo(vUF), versao)

        Catch ex As Exception
            MsgBox("Problemas ao Acessar o WebServices da SEFAZ: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            GoTo Final
        End Try

        Dim messageVersao As String = ""
        Dim IDErrorMsg As String = ""
        Dim message As String = ""
        Dim IDErrorDescription As String = ""
        Dim DataResposta As String = ""
        Dim UltimoNSU As String = ""
        Dim NSUMax As String = ""
        Dim RetornoKeyRecebe As String = ""

        Dim XML As System.Xml.XmlDocument
        XML = New System.Xml.XmlDocument
        ' With no resolver, loading does not fetch external DTDs or entities named in the
        ' response.
        XML.XmlResolver = Nothing
        Try
            XML.Load(NomeXML)
        Catch ex As Exception
            MsgBox("Problemas ao Ler a Resposta da SEFAZ: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            GoTo Final
        End Try

        Dim List As System.Xml.XmlNodeList

        ' This wrapper's cStat and xMotivo are read first. Element names are matched without
        ' regard to case.
        List = XML.GetElementsByTagName("retRFDMonitor")
        If List.Count <> 0 Then
            For I = 0 To List(0).ChildNodes.Count - 1
                If List(0).ChildNodes(I).Name.ToUpper = "cStat".ToUpper Then
                    message = List(0).ChildNodes(I).InnerText.Trim
                ElseIf List(0).ChildNodes(I).Name.ToUpper = "xMotivo".ToUpper Then
                    IDErrorDescription = List(0).ChildNodes(I).InnerText.Trim
                End If
            Next
        End If

        ' A cStat of "-01" under retTORROREXMonitor ends the query before the distribution
        ' response is read.
        If message = "-01" Then
            MsgBox("Resposta da SEFAZ: " & message & "-" & IDErrorDescription, MsgBoxStyle.Critical, "MENSAGEM")
            GoTo Final
        End If

        ' The distribution result is required. Without it, the query ends with a message.
        List = XML.GetElementsByTagName("retDistDFeInt") 'Resposta da Consulta
        If List.Count = 0 Then
            MsgBox("Resposta da SEFAZ sem o Retorno da Consulta", MsgBoxStyle.Critical, "MENSAGEM")
            GoTo Final
        End If
        ' Holds a child count. It is replaced by the batch's child count when loteDistDFeInt is
        ' present.
        RetornoKeyRecebe = List(0).ChildNodes.Count

        For I = 0 To List(0).ChildNodes.Count - 1
            ' tpAmb is matched only so it is ignored.
            If List(0).ChildNodes(I).Name.ToUpper = "tpAmb".ToUpper Then
            ElseIf List(0).ChildNodes(I).Name.ToUpper = "verAplic".ToUpper Then
                messageVersao = List(0).ChildNodes(I).InnerText.Trim
            ElseIf List(0).ChildNodes(I).Name.ToUpper = "cStat".ToUpper Then
                message = List(0).ChildNodes(I).InnerText.Trim
            ElseIf List(0).ChildNodes(I).Name.ToUpper = "xMotivo".ToUpper Then
                IDErrorDescription = List(0).ChildNodes(I).InnerText.Trim
            ElseIf List(0).ChildNodes(I).Name.ToUpper = "dhResp".ToUpper Then
                'VAI ESTAR NO FORMATO ISO (dt-time) => 2014-01-05T02:06:34-02:00
                'ATENÇÃO: No fim da stringe vai ter um Z significando que é fuso+00:00h 
                DataResposta = List(0).ChildNodes(I).InnerText.Trim.Replace("T", " ")
            ElseIf List(0).ChildNodes(I).Name.ToUpper = "ultNSU".ToUpper Then
                UltimoNSU = List(0).ChildNodes(I).InnerText.Trim
            ElseIf List(0).ChildNodes(I).Name.ToUpper = "maxNSU".ToUpper Then
                NSUMax = List(0).ChildNodes(I).InnerText.Trim
            ElseIf List(0).ChildNodes(I).Name.ToUpper = "loteDistDFeInt".ToUpper Then
                RetornoKeyRecebe = List(0).ChildNodes(I).ChildNodes.Count
            End If
        Next

        ' Only status "138" goes on to read documents. An empty cStat also fails, because message
        ' stays "" unless the wrapper above set it.
        If message <> "138" Then
            MsgBox("Resposta da SEFAZ: " & message & "-" & IDErrorDescription, MsgBoxStyle.Critical, "MENSAGEM")
            GoTo Final
        End If

        ' Collects docZip elements from anywhere in the response, in document order.
        List = XML.GetElementsByTagName("docZip") 'Resposta da Consulta

        For I = 0 To List.Count - 1
            Dim Schema As String = List(I).Attributes("schema").InnerText
            Dim NSU_ As String = List(I).Attributes("NSU").InnerText
            Dim DocZip As String = List(I).InnerText

            cUFAutor_ = ""
            CNPJ = ""
            Dim chNFe As String = ""
            Dim Razao As String = ""
            Dim dhEmi As String = ""
            Dim vNF As String = ""

            Dim XMLArq As String

            ' One temp file per NSU. A leftover file with the same name is deleted first.
            XMLArq = My.Settings.PathNFeXML & "\tmp-" & NSU_ & ".ZIP"

            If System.IO.File.Exists(XMLArq) = True Then
                System.IO.File.Delete(XMLArq)
            End If

            'CARREGA NO BUFFER
            Dim bytes As Byte() = Convert.FromBase64String(DocZip) '--> base zipada
            System.IO.File.WriteAllBytes(XMLArq, bytes)

            Dim Buffer As String = ""
            ' "D" is passed with the temp path. Buffer is then parsed as XML text, and the temp
            ' file is deleted right after.
            Call Funcoes.ZipUnzip("D", XMLArq, Buffer) '--> PASSAR COMO STRING

            If System.IO.File.Exists(XMLArq) = True Then
                System.IO.File.Delete(XMLArq)
            End If

            Dim XMLAux As New System.Xml.XmlDocument
            XMLAux.XmlResolver = Nothing
            Try
                ' A buffer that is not valid XML skips to the next docZip.
                XMLAux.LoadXml(Buffer)
            Catch ex As Exception
                GoTo ProximoXML
            End Try

            Dim OndeIniciaInfProt As String = ""
            Dim Nodes As System.Xml.XmlNode

            ' The indexer returns Nothing when the list is empty, so a summary (resNFe) is tried
            ' first and infProt second.
            Nodes = XMLAux.GetElementsByTagName("resNFe")(0)
            If Nodes Is Nothing Then
                Nodes = XMLAux.GetElementsByTagName("infProt")(0)
            End If

            If Nodes Is Nothing = False Then 'SOU EU O OWNER DESTE CNPJ
                OndeIniciaInfProt = Nodes.Name

                ' Only direct children of the chosen node are scanned. Values nested deeper are
                ' found only through the fallback below.
                For j = 0 To Nodes.ChildNodes.Count - 1
                    If Nodes.ChildNodes(j).Name.Trim.ToUpper = "chNFe".ToUpper Then
                        chNFe = Nodes.ChildNodes(j).InnerText.Trim
                    ElseIf Nodes.ChildNodes(j).Name.Trim.ToUpper = "CNPJ".ToUpper Or Nodes.ChildNodes(j).Name.Trim.ToUpper = "CPF".ToUpper Then
                        'EMITENTE
                        CNPJ = Nodes.ChildNodes(j).InnerText.Trim
                    ElseIf Nodes.ChildNodes(j).Name.Trim.ToUpper = "xNome".ToUpper Then
                        Razao = Nodes.ChildNodes(j).InnerText.Trim
                    ElseIf Nodes.ChildNodes(j).Name.Trim.ToUpper = "dhEmi".ToUpper Then
                        'ATENÇÃO: No fim da string dhEMi vai ter um 'Z' significando que é fuso+00:00h
                        dhEmi = Nodes.ChildNodes(j).InnerText.Trim.Replace("T", " ")
                        ' "date hh:mm:ss-03:00" becomes "date hh:mm:ss" by dropping everything
                        ' after the first "-" in the time part. A time without "-" is kept whole.
                        dhEmi = dhEmi.Split(" ")(0) & " " & dhEmi.Split(" ")(1).Split("-")(0)
                    ElseIf Nodes.ChildNodes(j).Name.Trim.ToUpper = "vNF".ToUpper Then
                        vNF = Nodes.ChildNodes(j).InnerText.Trim
                    End If
                Next

                ' The fallback runs only when the issuer id or issue date is still missing after
                ' the first node.
                If CNPJ.Trim.Length = 0 Or dhEmi.Trim.Length = 0 Then
                    'tenta bucar na tag dest e emit
                    'DEST
                    If XMLAux.GetElementsByTagName("dest")(0) Is Nothing = False Then
                        ' The node indexer returns the first child element with that name, or
                        ' Nothing. The dest CNPJ is preferred over the CPF.
                        If XMLAux.GetElementsByTagName("dest")(0)("CNPJ") Is Nothing = False Then
                            cUFAutor_ = XMLAux.GetElementsByTagName("dest")(0)("CNPJ").InnerXml
                        ElseIf XMLAux.GetElementsByTagName("dest")(0)("CPF") Is Nothing = False Then
                            cUFAutor_ = XMLAux.GetElementsByTagName("dest")(0)("CPF").InnerXml
                        End If
                    End If

                    'EMIT
                    Nodes = XMLAux.GetElementsByTagName("emit")(0)
                    If Nodes Is Nothing = False Then 'SOU EU O OWNER DESTE CNPJ
                        OndeIniciaInfProt = Nodes.Name

                        For j = 0 To Nodes.ChildNodes.Count - 1
                            If Nodes.ChildNodes(j).Name.Trim.ToUpper = "CNPJ".ToUpper Or Nodes.ChildNodes(j).Name.Trim.ToUpper = "CPF".ToUpper Then
                                CNPJ = Nodes.ChildNodes(j).InnerText.Trim
                            ElseIf Nodes.ChildNodes(j).Name.Trim.ToUpper = "xNome".ToUpper Then
                                Razao = Nodes.ChildNodes(j).InnerText.Trim
                            End If
                        Next

                        If dhEmi.Trim.Length = 0 Then
                            ' ide is searched only when emit exists and the date is still empty.
                            Nodes = XMLAux.GetElementsByTagName("ide")(0)
                            If Nodes Is Nothing = False Then 'SOU EU O OWNER DESTE CNPJ
                                OndeIniciaInfProt = Nodes.Name

                                For j = 0 To Nodes.ChildNodes.Count - 1
                                    If Nodes.ChildNodes(j).Name.Trim.ToUpper = "dhEmi".ToUpper Then
                                        'ATENÇÃO: No fim da string dhEMi vai ter um 'Z' significando que é fuso+00:00h
                                        dhEmi = Nodes.ChildNodes(j).InnerText.Trim.Replace("T", " ")
                                        dhEmi = dhEmi.Split(" ")(0) & " " & dhEmi.Split(" ")(1).Split("-")(0)
                                    ElseIf Nodes.ChildNodes(j).Name.Trim.ToUpper = "dEmi".ToUpper Then
                                        ' dEmi carries no time, so only the "T" replacement is
                                        ' applied.
                                        dhEmi = Nodes.ChildNodes(j).InnerText.Trim.Replace("T", " ")
                                    End If
                                Next
                            End If
                        End If
                    End If
                End If

                ' cUFAutor_ is set only in the fallback, so this filter applies only to documents
                ' that needed the fallback. For example, inbox "A", dest "B" and emitter "A" is
                ' kept. Inbox "A" with dest "B" and emitter "C" is skipped.
                If cUFAutor_.Trim.Length <> 0 Then
                    If CaixaEntrada <> cUFAutor_ And CaixaEntrada <> CNPJ Then
                        GoTo ProximoXML
                    End If
                End If

            End If

            ' Only the first document with key, issuer and date is shown, then the handler jumps
            ' to Final. If no document qualifies, the loop ends with no message.
            If chNFe.Trim.Length <> 0 And CNPJ.Trim.Length <> 0 And dhEmi.Trim.Length <> 0 Then

                Dim MsgExibir As String
                MsgExibir = "Dados da 1o. XML Devolvido pela SEFAZ:" & vbNewLine
                MsgExibir = MsgExibir & vbNewLine & "Primeiro NSU: " & NSU_
                MsgExibir = MsgExibir & vbNewLine & "Chave de Acesso: " & chNFe.Trim
                MsgExibir = MsgExibir & vbNewLine & "CNPJCPFEmitente: " & CNPJ.Trim
                MsgExibir = MsgExibir & vbNewLine & "Razão Social: " & Razao.Trim
                MsgExibir = MsgExibir & vbNewLine & "Data Emissão: " & dhEmi.Trim

                MsgBox(MsgExibir, MsgBoxStyle.Exclamation, "MENSAGEM")
                GoTo Final

            End If


' Target for a document that failed to parse or was filtered out.
ProximoXML:
        Next


' Reached by GoTo from handled failures, after a document is shown, and after the loop. The
' request and response files are removed here.
Final:

        If System.IO.File.Exists(PathSaida) = True Then
            System.IO.File.Delete(PathSaida)
        End If

        If System.IO.File.Exists(NomeXML) = True Then
            System.IO.File.Delete(NomeXML)
        End If


    End Sub

End Class
