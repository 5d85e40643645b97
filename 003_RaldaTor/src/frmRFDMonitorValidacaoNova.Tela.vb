Partial Public Class frmRFDMonitorValidacaoNova
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Empties every field a consultation fills (answer, note, issuer register, DA, grids) and the
    ''' XML kept from it. The typed access key stays.
    ''' </summary>
    Private Sub LimparTela()
        Me.txtProtocoloSefaz.Text = ""
        Me.txtMensagemResposta.Text = ""
        Me.txtDataHoraRecibo.Text = ""
        Me.txtDigVal.Text = ""
        Me.txtMsgSefaz.Text = ""
        Me.txtVersaoNFE.Text = ""
        Me.txtURLConsultada.Text = ""
        Me.txtIE.Text = ""
        Me.txtCNPJCPFEmitente.Text = ""
        Me.txtStatus.Text = ""
        Me.txtUltimoSequencial.Text = ""
        Me.txtSerie.Text = ""
        Me.txtNumero.Text = ""
        Me.txtValorTotal.Text = ""
        Me.txtFaturas.Text = ""

        Me.txtRazaoSocialEmitente.Text = ""
        Me.txtEnderecoEmitente.Text = ""
        Me.txtNroEmitente.Text = ""
        Me.txtComplementoEmitente.Text = ""
        Me.txtBairroEmitente.Text = ""
        Me.txtCEPEmitente.Text = ""
        Me.txtCodigoCidadeEmitente.Text = ""
        Me.txtCidadeEmitente.Text = ""
        Me.txtUFEmitente.Text = ""
        Me.txtIEEmitente.Text = ""
        Me.txtSituacaoContribuinteNaSefaz.Text = ""
        Me.txtIndicadorCredenciamentoNFE.Text = ""
        Me.txtIndicadorCredenciamentoCTE.Text = ""
        Me.txtURLCadEmitConsultada.Text = ""
        Me.lblAdvertencia.Visible = False

        Me.cmbC112_COD_DA.SelectedIndex = -1
        Me.cmbC112_UF.SelectedIndex = -1
        Me.txtC112_NUM_DA.Text = ""
        Me.txtC112_COD_REC.Text = ""
        Me.txtC112_VL_DA.Text = ""
        Me.txtC112_VL_TOT_DA.Text = ""
        Me.txtC112_VL_MULTA_DA.Text = ""
        Me.txtC112_VL_JUROS_DA.Text = ""
        Me.txtC112_COD_AUT.Text = ""

        Me.lblVermelho.Visible = False
        Me.lblVermelho2.Visible = False
        Me.lblVermelho3.Visible = False
        Me.lblDataHoraConsultaNFe.Visible = False
        Me.lblDataApuracao.Visible = False
        Me.pnlStatusDownload.Visible = False

        ' DataSource goes first: Rows.Clear throws on a bound grid.
        Me.DataGridItens.DataSource = Nothing
        Me.DataGridItens.Rows.Clear()
        Me.DataGridItens.Columns.Clear()
        Me.DataGridEventos.DataSource = Nothing
        Me.DataGridEventos.Rows.Clear()
        Me.DataGridEventos.Columns.Clear()
        Me.DataGridFaturas.DataSource = Nothing
        Me.DataGridFaturas.Rows.Clear()
        Me.DataGridFaturas.Columns.Clear()

        NfeXMLInnerXml = ""
        CadEmitXMLInnerXml = ""
        ConteudoXML = ""
    End Sub

    ''' <summary>
    ''' Looks for the received XML of the key in this inbox (RFDNFE for an NF-e, RFDCTE for a
    ''' CT-e), fills the note's status, last reception sequential and issuer fields, and keeps the
    ''' XML in ConteudoXML. True when the stored XML has content.
    ''' </summary>
    Private Function VerificaXMLExiste() As Boolean
        Dim Conn As New OleDb.OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        Dim Reader As OleDb.OleDbDataReader
        Dim SQL As String

        ConteudoXML = ""
        Me.txtStatus.Text = ""
        Me.txtUltimoSequencial.Text = ""

        Conn.ConnectionString = ConnectionStringDBCentralizador
        Cmd.Connection = Conn
        Try
            Conn.Open()
            If TipoXML = "CTE" Then
                SQL = "select top 1 Status = CodigoResposta, IEEmitente, ConteudoXML"
                SQL += " from RFDCTE with (nolock)"
                SQL += " where ChaveAcessoCTE = ?"
                SQL += " and CaixaEntrada = ?"
            Else
                SQL = "select top 1 Status, UltimoSequencial = isnull(SeqRecepcao,0), UFEmitente, IEEmitente, RazaoSocialEmitente, ConteudoXML"
                SQL += " from RFDNFE with (nolock)"
                SQL += " where ChaveAcessoNFE = ?"
                SQL += " and CaixaEntrada = ?"
                SQL += " order by SeqRecepcao desc"
            End If
            Cmd.CommandText = SQL
            Cmd.Parameters.AddWithValue("@Chave", Me.txtChaveAcessoNFE.Text.Trim)
            Cmd.Parameters.AddWithValue("@CaixaEntrada", Identificacao)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                Me.txtStatus.Text = Reader.Item("Status").ToString.Trim
                Me.txtIEEmitente.Text = Reader.Item("IEEmitente").ToString.Trim
                If TipoXML <> "CTE" Then
                    Me.txtUltimoSequencial.Text = Reader.Item("UltimoSequencial").ToString.Trim
                    Me.txtUFEmitente.Text = Reader.Item("UFEmitente").ToString.Trim
                    Me.txtRazaoSocialEmitente.Text = Reader.Item("RazaoSocialEmitente").ToString.Trim
                End If
                ConteudoXML = Reader.Item("ConteudoXML").ToString.Trim
            End If
            Reader.Close()
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try

        Return ConteudoXML.Length <> 0
    End Function

    ''' <summary>
    ''' Consults the issuer's register at the SEFAZ of the key's UF (ConsCad by CNPJ, or by IE when
    ''' known) and shows situation, accreditation and address on the register tab.
    ''' </summary>
    Private Sub cmdConsultaCadastro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConsultaCadastro.Click
        Dim oNFE As New TORROREXFuncoes.NFE
        Me.Cursor = Cursors.WaitCursor
        Try
            With oNFE
                .Ambiente = "1"
                .CertificadoSerial = MySettingsCertificadoSerial.Trim
                .VersaoDados = MySettingsleiauteConsultaCadastro
                .NomeDadosXML = MySettingsPathNFeXML + "\ConsultaCAD-ped.XML"
                .NomeRespostaXML = MySettingsPathNFeXML + "\ConsultaCAD-rec.XML"
                .UF = UF
                .CNPJDestinatario = Me.txtCNPJCPFEmitente.Text.Trim
                .IE = Me.txtIEEmitente.Text.Trim
                .ExecutaWebServicesConsultaCAD(MySettingsIDCentralizador, Identificacao, Me.txtCNPJCPFEmitente.Text.Trim, Me.txtIEEmitente.Text.Trim, UF, OpcaoCertificadoPublico, MySettingsPathNFeXML)
                If .EnderecoURL.Trim.Length = 0 Then
                    MsgBox("ATENÇÃO: UF do Emitente Ainda Não Disponibiliza Consulta Via Web Services.", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Sub
                End If
                Me.txtURLCadEmitConsultada.Text = .EnderecoURL
                If .CodigoResposta <> "111" And .CodigoResposta <> "112" Then
                    MsgBox("Codigo: " + .CodigoResposta + vbNewLine + "Mensagem: " + .MensagemResposta, MsgBoxStyle.Information, "MENSAGEM")
                    Exit Sub
                End If
                CadEmitXMLInnerXml = .RespostaXML.Trim
            End With
            MostraCadastroEmitente(CadEmitXMLInnerXml)
            If GCD = "S" And Me.IE.Trim.Length = 0 Then
                Me.lblAdvertencia.Visible = True
            End If
        Catch ex As Exception
            MsgBox("MENSAGEM DE ERRO DA SEFAZ AO CONSULTAR O CADASTRO DE EMITENTE:" + vbNewLine + ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM RETORNO DA SEFAZ")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>Fills the register tab from the first infCad of a retConsCad answer.</summary>
    Private Sub MostraCadastroEmitente(ByVal RespostaXML As String)
        Dim Documento As New Xml.XmlDocument
        Documento.XmlResolver = Nothing
        Documento.LoadXml(RespostaXML)
        Dim Cadastro As Xml.XmlNode = Documento.SelectSingleNode("//*[local-name()='infCad']")
        If Cadastro Is Nothing Then Exit Sub
        Dim Campo = Function(Nome As String) As String
                        Dim No As Xml.XmlNode = Cadastro.SelectSingleNode(".//*[local-name()='" & Nome & "']")
                        Return If(No Is Nothing, "", No.InnerText.Trim)
                    End Function
        Me.txtIEEmitente.Text = Campo("IE")
        Me.txtUFEmitente.Text = Campo("UF")
        Me.txtRazaoSocialEmitente.Text = Campo("xNome")
        Me.txtEnderecoEmitente.Text = Campo("xLgr")
        Me.txtNroEmitente.Text = Campo("nro")
        Me.txtComplementoEmitente.Text = Campo("xCpl")
        Me.txtBairroEmitente.Text = Campo("xBairro")
        Me.txtCodigoCidadeEmitente.Text = Campo("cMun")
        Me.txtCidadeEmitente.Text = Campo("xMun")
        Me.txtCEPEmitente.Text = Campo("CEP")
        Select Case Campo("cSit")
            Case "0" : Me.txtSituacaoContribuinteNaSefaz.Text = "0-Não Habilitado"
            Case "1" : Me.txtSituacaoContribuinteNaSefaz.Text = "1-Habilitado"
            Case Else : Me.txtSituacaoContribuinteNaSefaz.Text = Campo("cSit")
        End Select
        Me.txtIndicadorCredenciamentoNFE.Text = TextoCredenciamento(Campo("indCredNFe"))
        Me.txtIndicadorCredenciamentoCTE.Text = TextoCredenciamento(Campo("indCredCTe"))
    End Sub

    ''' <summary>indCredNFe/indCredCTe code with its meaning (retConsCad).</summary>
    Private Shared Function TextoCredenciamento(ByVal Codigo As String) As String
        Select Case Codigo
            Case "0" : Return "0-Não credenciado para emissão"
            Case "1" : Return "1-Credenciado"
            Case "2" : Return "2-Credenciado com obrigatoriedade para todas operações"
            Case "3" : Return "3-Credenciado com obrigatoriedade parcial"
            Case "4" : Return "4-SEFAZ Consultada não fornece a informação"
        End Select
        Return Codigo
    End Function

End Class
