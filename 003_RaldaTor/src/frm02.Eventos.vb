' Event handlers and helpers for a registration form. Buttons open modal pickers for a
' certificate, a municipality or a CNAE and copy the chosen code and description back into text
' boxes, while LostFocus handlers normalise numeric fields with Val and Format. Several combos
' drive each other: the activity indicator sets the SPED Federal indicator, whose change toggles
' the IPI and annex controls and, through HabilitaDesabilitaRegraConversaoIPI, the conversion-rule
' combo, while the tax-regime and Simples Nacional combos set each other's selection. The NFE,
' NF1, ECF, NFVC and BAK checkboxes enable btnAtualizarOpcoes on any change, and that button
' reloads the options from TORROREXFuncoes.CaixaEntrada and disables itself last.
' CarregaGridIESubs rebuilds the columns of DataGridView2 before CaixaEntrada fills them, and
' MontaTextoBoasVindas returns a welcome message body as an HTML string.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml.XPath
Imports System.Xml
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports System.Net.Mail
Imports System.Net.Mime.MediaTypeNames
Imports HtmlAgilityPack
Imports System.Data.OleDb

Partial Public Class frm02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the serial and subject boxes from the certificate the helper returns. Any exception,
    ''' from the lookup or from reading the result, clears both boxes, so they never show one old
    ''' and one new value, and reports the message.
    ''' </summary>
    Private Sub btnCertificados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCertificados.Click

        Dim cert As New X509Certificate2
        Dim certif As New TORROREXFuncoes.Certificado

        Try
            cert = certif.BuscaCertificadoPorSubject("", True)
            Me.txtCertificadoSerial.Text = cert.SerialNumber.Trim
            Me.txtCertificadoSubject.Text = cert.Subject.Trim
        Catch ex As Exception
            Me.txtCertificadoSerial.Text = ""
            Me.txtCertificadoSubject.Text = ""
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
        End Try

    End Sub

    ''' <summary>
    ''' Left-pads the municipal registration to eight digits when focus leaves: "123" becomes
    ''' "00000123". Val reads only the leading number, so "12.345-6" gives 12.345, which the format
    ''' rounds to "00000012". A value longer than eight digits is shown in full, not cut.
    ''' </summary>
    Private Sub txtInscricaoMunicipal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInscricaoMunicipal.LostFocus

        ' Empty text is left empty instead of being turned into a run of zeros.
        If Me.txtInscricaoMunicipal.Text.Trim.Length = 0 Then
            Exit Sub
        End If

        Me.txtInscricaoMunicipal.Text = Format(Val(Me.txtInscricaoMunicipal.Text), "00000000")

    End Sub

    ''' <summary>
    ''' Opens the frm99 lookup on the RFDMunicipio table for the selected state, then copies the
    ''' chosen code and name back. Nothing changes if the dialog returns an empty code.
    ''' </summary>
    Private Sub btnMunicipio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMunicipio.Click

        ' The lookup needs a state, so the dialog is not opened without one.
        If Me.cmbUF.Text.Trim.Length = 0 Then
            MsgBox("Selecione Primeiro o Estado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim Resposta As New TORROREXFuncoes.frm99
        Resposta.UF = Me.cmbUF.Text
        Resposta.Tabela = "RFDMunicipio"
        Resposta.ConnectionStringDB = My.Settings.ConnectionStringDB
        ' Sender is late-bound here. The CEP prefill of the search text and origin applies only
        ' when the handler is invoked with a control named btnBuscaCEP as sender.
        If sender.name = "btnBuscaCEP" Then
            Resposta.DescricaoDefault = Me.txtCidade.Text.Trim
            Resposta.TelaOrigem = "CEP"
        End If
        ' ShowDialog blocks until the picker closes, so the Selecionado properties read below are
        ' final.
        Resposta.ShowDialog()
        If Resposta.SelecionadoCodigo.Length <> 0 Then
            Me.txtCodigoCidade.Text = Resposta.SelecionadoCodigo.Trim
            Me.txtCidade.Text = Resposta.SelecionadoDescricao.Trim
        End If

    End Sub

    ''' <summary>
    ''' Together with chkNF1_CheckedChanged this keeps NFE and NF1 mutually exclusive. Unchecking
    ''' the other box raises its own handler, which only re-enables the button again. Both boxes may
    ''' still be unchecked at once.
    ''' </summary>
    Private Sub chkNFE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNFE.CheckedChanged

        If chkNFE.Checked = True Then
            chkNF1.Checked = False
        End If

        ' Any change, whether the box is checked or unchecked, marks the options as needing a
        ' reload by enabling btnAtualizarOpcoes.
        Me.btnAtualizarOpcoes.Enabled = True

    End Sub

    Private Sub chkNF1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNF1.CheckedChanged

        If chkNF1.Checked = True Then
            Me.chkNFE.Checked = False
        End If

        Me.btnAtualizarOpcoes.Enabled = True

    End Sub

    ''' <summary>
    ''' Validates the CNAE against the rows already loaded in DataSetCNAE. The code is padded to
    ''' seven digits ("123" becomes "0000123") to match the stored form, and the Descricao of the
    ''' first matching row fills the label. An unknown code shows an error and empties the text box.
    ''' cmdCNAE_Click also calls this after its picker closes.
    ''' </summary>
    Private Sub txtCNAE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCNAE.LostFocus

        ' Cleared first so a description from an earlier code never stays beside a new or rejected
        ' one.
        Me.lblCNAEDescricao.Text = ""


        If Me.txtCNAE.Text.Trim.Length <> 0 Then
            Me.txtCNAE.Text = Format(Val(Me.txtCNAE.Text), "0000000")
        End If

        Dim Row() As DataRow
        ' The filter expression is built from the text passed through Funcoes.aspas. The lookup
        ' runs even when the box is empty.
        Row = Me.DataSetCNAE.Tables(0).Select("CNAE = " & Funcoes.aspas(Me.txtCNAE.Text.Trim))
        If Row.Length = 0 Then
            MsgBox("CNAE Informado Inválido ou Não Existe!", MsgBoxStyle.Critical, "MENSAGEM")
            Me.txtCNAE.Text = ""
        Else
            Me.lblCNAEDescricao.Text = Row(0)("Descricao").ToString.Trim
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds DataGridView2 for the substitute-taxpayer state registrations. Columns are
    ''' recreated with DataPropertyName set, CaixaEntrada then fills the grid for the current
    ''' Identificacao, and only afterwards are widths, alignment and editing options applied. The
    ''' names used in the styling block must match the ones added here, or the lookups by name fail.
    ''' </summary>
    Private Sub CarregaGridIESubs()

        ' Clearing columns first means a repeated call starts from an empty layout instead of
        ' appending a second set.
        Me.DataGridView2.Enabled = False
        Me.DataGridView2.Columns.Clear()

        Me.DataGridView2.Columns.Add("UF", "Estado")
        Me.DataGridView2.Columns("UF").DataPropertyName = "UF"


        Me.DataGridView2.Columns.Add("inscricaorg", "Inscrição Estadual Subst. Tributário")
        Me.DataGridView2.Columns("inscricaorg").DataPropertyName = "inscricaorg"


        Me.DataGridView2.Columns.Add("VigenciaInicial", "Vigência Inicial")
        Me.DataGridView2.Columns("VigenciaInicial").DataPropertyName = "VigenciaInicial"

        Me.DataGridView2.Columns.Add("VigenciaFinal", "Vigência Final")
        Me.DataGridView2.Columns("VigenciaFinal").DataPropertyName = "VigenciaFinal"

        ' The grid content depends on txtIdentificacao, so that box must be filled before this
        ' method runs.
        Dim cxEntrada As New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)
        cxEntrada.Identificacao = Me.txtIdentificacao.Text
        cxEntrada.PopulaGridIESubst(Me.DataGridView2)

        Me.DataGridView2.Columns("UF").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView2.Columns("UF").Width = 100
        Me.DataGridView2.Columns("UF").DefaultCellStyle.Format = ""
        Me.DataGridView2.Columns("UF").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView2.Columns("UF").ReadOnly = False

        Me.DataGridView2.Columns("inscricaorg").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView2.Columns("inscricaorg").Width = 190
        Me.DataGridView2.Columns("inscricaorg").DefaultCellStyle.Format = ""
        Me.DataGridView2.Columns("inscricaorg").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView2.Columns("inscricaorg").ReadOnly = False

        Me.DataGridView2.Columns("VigenciaInicial").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView2.Columns("VigenciaInicial").Width = 160
        Me.DataGridView2.Columns("VigenciaInicial").DefaultCellStyle.Format = ""
        Me.DataGridView2.Columns("VigenciaInicial").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView2.Columns("VigenciaInicial").ReadOnly = False

        Me.DataGridView2.Columns("VigenciaFinal").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView2.Columns("VigenciaFinal").Width = 160
        Me.DataGridView2.Columns("VigenciaFinal").DefaultCellStyle.Format = ""
        Me.DataGridView2.Columns("VigenciaFinal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView2.Columns("VigenciaFinal").ReadOnly = False

        ' Null cells, including the new-row line that AllowUserToAddRows shows, display this
        ' prompt instead of a blank.
        Me.DataGridView2.DefaultCellStyle.NullValue = "<digite informação>"
        Me.DataGridView2.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        Me.DataGridView2.AllowUserToAddRows = True
        Me.DataGridView2.AllowUserToDeleteRows = True
        Me.DataGridView2.AllowUserToResizeColumns = True
        Me.DataGridView2.AllowUserToResizeRows = False

        Dim rowstylesevenobjects As New DataGridViewCellStyle()
        rowstylesevenobjects.BackColor = Color.FromArgb(216, 228, 248)
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = rowstylesevenobjects

        Me.DataGridView2.MultiSelect = False
        Me.DataGridView2.ReadOnly = False
        Me.DataGridView2.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView2.RowHeadersVisible = False

    End Sub

    ''' <summary>
    ''' Enter fires each time the box gains focus, by mouse or Tab, so the notice appears on every
    ''' visit, not just the first.
    ''' </summary>
    Private Sub txtEmail_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmail.Enter

        MsgBox("O Cliente Receberá uma Mensagem para Confirmação Neste Endereço de Email que Você Cadastrar", MsgBoxStyle.Exclamation, "MENSAGEM")

    End Sub

    ''' <summary>
    ''' Derives the tax regime from the Simples Nacional choice when focus leaves. Value "1" selects
    ''' regime index 2 and "2" selects index 1; any other value leaves the regime alone. The index
    ''' change raises cmbRegimeTributario_SelectedIndexChanged, which resets the dependent fields.
    ''' </summary>
    Private Sub cmbOptanteSimplesNacional_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOptanteSimplesNacional.LostFocus

        If Me.cmbOptanteSimplesNacional.SelectedValue = "1" Then
            Me.cmbRegimeTributario.SelectedIndex = 2
        ElseIf Me.cmbOptanteSimplesNacional.SelectedValue = "2" Then
            Me.cmbRegimeTributario.SelectedIndex = 1
        End If

    End Sub

    ''' <summary>
    ''' Builds the HTML body of a welcome message by plain concatenation. NomeContato goes into the
    ''' greeting. CaixaEntrada and My.Settings.IDCentralizador go into the query string of the
    ''' confirmation link. All three are inserted exactly as given.
    ''' </summary>
    Private Function MontaTextoBoasVindas(ByVal NomeContato As String, ByVal CaixaEntrada As String) As String

        Dim Texto As String = ""
        Texto = Texto & "<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01//EN"" ""http://www.w3.org/TR/html4/strict.dtd"" > "
        Texto = Texto & "<html>"
        Texto = Texto & "<head>"
        Texto = Texto & "<title>Fabrikam Sistemas - RDF Monitor</title>"
        Texto = Texto & "<meta http-equiv=""Content-type"" content=""text/html; charset=utf-8"" />"
        Texto = Texto & "<meta name=""Author"" content="""">"
        Texto = Texto & "<meta name=""Keywords"" CONTENT="""">"
        Texto = Texto & "<meta name=""Description"" CONTENT="""">"
        Texto = Texto & "</head>"
        Texto = Texto & "<body>"
        Texto = Texto & "<table width=""640"" border=""0"" align=""center"" cellpadding=""0"" cellspacing=""0"">"
        Texto = Texto & "  <tr>"
        Texto = Texto & "    <td width=""640"" height=""50"" align=""center""><span style=""color: #999999; font-family: Arial, Helvetica, sans-serif; font-size: 11px;"">caso não visualize a imagem, por favor, acesse:<br />"
        Texto = Texto & "      </span><a "
        Texto = Texto & "href=""http://www.midia.example/clientes/fabrikam/RFDmonitor"" target=""_blank"" style=""color:#666666; font-family:Arial, Helvetica, sans-serif; font-weight:bold; font-size:12px; text-decoration: none"">http://www.midia.example/clientes/fabrikam/RFDmonitor</a></td>"
        Texto = Texto & "  </tr>"
        Texto = Texto & "</table>"
        Texto = Texto & "<table width=""640"" cellpadding=""0"" cellspacing=""0"" align=""center"" border=""0"" style=""font-family: Arial, Helvetica, sans-serif;"">"
        Texto = Texto & "  <tr>"
        Texto = Texto & "    <td><img src=""http://www.midia.example/clientes/fabrikam/RFDmonitor/images/emkt_01.jpg"" width=""640"" height=""299""></td>"
        Texto = Texto & "  </tr>"
        Texto = Texto & "  <tr>"
        ' The contact name is placed in front of the fixed welcome text.
        Texto = Texto & "    <td style=""padding: 20px 30px 0px 30px; font-size: 12px; line-height: 1.3em;""><span style=""font-size:22px; color: #5c8800; font-weight:bold; display:block; margin-bottom: 8px;"">" & NomeContato & ", seja bem-vindo!</span>"
        Texto = Texto & "    <br>"
        Texto = Texto & "    Sua empresa agora possui o <strong>RFD Monitor</strong>, o mais completo sistema de Gerenciamento de Documentos Fiscais Eletrônicos.<br>"
        Texto = Texto & "<br>"
        Texto = Texto & "O <strong>RFD Monitor</strong> captura, organiza, armazena automaticamente em ambiente seguro todos os seus documentos fiscais eletrônicos.<br>"
        Texto = Texto & "<br>"
        Texto = Texto & "O Centralizador de suas informações, realizou o cadastro de sua caixa de entrada, para maiores informações por favor entrar em contato com (nome do centralizador) ou com o nosso suporte, <a href=""mailto:suporte@fabrikam.example"" style=""color: #5c8800; font-weight: bold; text-decoration: none;"">suporte@fabrikam.example</a>.<br>"
        Texto = Texto & "<br>"
        Texto = Texto & "A partir de agora você deve divulgar o e-mail: <a href=""mailto:rfdxml@provedor.example"" style=""color: #5c8800; font-weight: bold; text-decoration: none;"">rfdxml@provedor.example</a> aos seus fornecedores para que possamos armazenar seus documentos fiscais eletrônicos. Este procedimento é muito importante pois cada fornecedor deve fazer o envio do arquivo XML que é de fato o documento fiscal.<br>"
        Texto = Texto & "<br>"
        Texto = Texto & "Por gentileza <strong>clique no link abaixo</strong> para concluir o processo e liberar a sua caixa de entrada.<br>"
        Texto = Texto & "<br>"
        ' The confirmation link appears twice, as href and as visible text, each carrying the Id
        ' and Cx parameters, so both copies must be changed together.
        Texto = Texto & "<a href=""http://203.0.113.10/servicos/ConfirmaEmailCaixaEntrada.aspx?Id=" & My.Settings.IDCentralizador & "&Cx=" & CaixaEntrada & """ style=""color: #5c8800; font-weight: bold; text-decoration: none;"">http://203.0.113.10/servicos/ConfirmaEmailCaixaEntrada.aspx?Id=" & My.Settings.IDCentralizador & "&Cx=" & CaixaEntrada & "</a><br>"
        Texto = Texto & "<span style=""font-size: 9px;"">Caso o link não aparareça habilitado em seu e-mail, copie-o e cole diretamente na barra de endereço de seu Internet Browser.</span><br>"
        Texto = Texto & "<br>"
        Texto = Texto & "Visite nosso site e conheça nossas soluções para Nota Fiscal Eletrônica - NF-e, Revisão de Cadastros Tributários e Software para Sped Fiscal.</td>"
        Texto = Texto & "</tr>"
        Texto = Texto & "  <tr>"
        Texto = Texto & "    <td>"
        Texto = Texto & "    <table width=""640"" border=""0"" align=""center"" cellpadding=""0"" cellspacing=""0"">"
        Texto = Texto & "    	<tr>"
        Texto = Texto & "        	<td style=""padding: 0px 0px 0px 30px; font-size: 12px;"" height=""30""><strong>Fabrikam Sistemas S/A</strong></td>"
        Texto = Texto & "            <td rowspan=""2"" height=""77"" valign=""top"" style=""background-color:#578400;""><img src=""http://www.midia.example/clientes/fabrikam/RFDmonitor/images/emkt_04.jpg"" width=""76"" height=""77""></td>"
        Texto = Texto & "            <td height=""35"" valign=""bottom"" style=""background-color:#578400;""><img src=""http://www.midia.example/clientes/fabrikam/RFDmonitor/images/emkt_05.jpg"" width=""254"" height=""35""></td>"
        Texto = Texto & "        </tr>"
        Texto = Texto & "    	<tr>"
        Texto = Texto & "        	<td height=""42"" valign=""top"" style=""background-color:#578400;""><img src=""http://www.midia.example/clientes/fabrikam/RFDmonitor/images/emkt_06.jpg"" width=""310"" height=""30""></td>"
        Texto = Texto & "          <td valign=""bottom"" style=""padding: 0px 30px 0px 0px; background-color:#578400; font-size: 11px; color:#FFF; text-align:right; font-weight: bold;"">Comercial: 11 5555-0100<br>Suporte: 11 5555-0101<br>"
        Texto = Texto & "<a href=""http://www.fabrikam.example"" style=""color: #cfe95a; font-weight: bold; text-decoration: none;"">www.fabrikam.example</a></td>"
        Texto = Texto & "        </tr>"
        Texto = Texto & "    	<tr>"
        Texto = Texto & "        	<td colspan=""3"" style=""background-color:#578400; font-size: 11px; color:#FFF; padding: 0px 30px 20px 0px; text-align: right;"" valign=""top"">Unidade Centro: Rua Exemplo, 100 - 1º andar - 00000-000 - Cidade – UF<br>Unidade Norte: Rua Modelo, 200 - 2º andar 00000-001 - Cidade – UF</td>"
        Texto = Texto & "        </tr>"
        Texto = Texto & "    </table>"
        Texto = Texto & "    </td>"
        Texto = Texto & "  </tr>"
        Texto = Texto & "</table>"
        Texto = Texto & "</body>"
        Texto = Texto & "</html>"

        Return Texto

    End Function


    ''' <summary>
    ''' Finds the first row of DataGridView1 whose nome or Identificacao cell contains the search
    ''' text. Both sides are trimmed and compared without case, and the match is selected and
    ''' scrolled to the top. The search always starts at row 0, so clicking again with the same text
    ''' lands on the same row. For example, "silva" matches "J SILVA LTDA".
    ''' </summary>
    Private Sub btnPesqNome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesqNome.Click

        If Me.DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Existem Registros Relacionados para Localizar o Numero da NF/Documento", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.txtPesqNome.Text.Trim.Length = 0 Then
            Exit Sub
        End If

        Dim i As Integer
        Dim Encontrado As Boolean
        ' Only the exact text "Nome" in cmbBuscaCX searches the nome column. Any other text,
        ' including none, searches Identificacao.
        If cmbBuscaCX.Text = "Nome" Then
            For i = 0 To Me.DataGridView1.Rows.Count - 1
                Encontrado = (Me.DataGridView1.Rows(i).Cells("nome").Value.ToString.Trim.ToUpper.IndexOf(Me.txtPesqNome.Text.Trim.ToUpper) >= 0)
                If Encontrado = True Then
                    Me.DataGridView1.Rows(i).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = i
                    ' Stops at the first match, so later matches are never selected.
                    Exit For
                End If
            Next
        Else
            For i = 0 To Me.DataGridView1.Rows.Count - 1
                Encontrado = (Me.DataGridView1.Rows(i).Cells("Identificacao").Value.ToString.Trim.ToUpper.IndexOf(Me.txtPesqNome.Text.Trim.ToUpper) >= 0)
                If Encontrado = True Then
                    Me.DataGridView1.Rows(i).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = i
                    Exit For
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Reloads the contract options for the current Identificacao and the configured centralizer.
    ''' If TrazOpcoesContrato reports failure, the form is left untouched and the button stays
    ''' enabled. Otherwise the checkboxes, the INTE, GCD, TSPED and SPK fields and the base-product
    ''' text are copied from cxEntrada, and both conversion-rule combos are repopulated with no
    ''' selection.
    ''' </summary>
    Private Sub btnAtualizarOpcoes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtualizarOpcoes.Click

        Dim cxEntrada As New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)

        If cxEntrada.TrazOpcoesContrato(My.Settings.IDCentralizador, Me.txtIdentificacao.Text.Trim) = False Then
            Exit Sub
        End If

        ' Setting these Checked values raises the CheckedChanged handlers, which enable
        ' btnAtualizarOpcoes again. That is why disabling it is the last step.
        Me.chkECF.Checked = cxEntrada.ECF
        Me.chkNFVC.Checked = cxEntrada.NFVC
        ' NF1 is assigned before NFE. If both come back True, the handler of chkNFE unchecks NF1,
        ' so NFE wins.
        Me.chkNF1.Checked = cxEntrada.NF1
        Me.chkNFE.Checked = cxEntrada.NFE
        Me.chkBAK.Checked = cxEntrada.BAK
        Me.INTE = cxEntrada.INTE
        Me.GCD = cxEntrada.GCD
        Me.TSPED = cxEntrada.TSPED
        Me.SPK = cxEntrada.SPK
        Me.txtCaixaEntradaBaseRelacionaProduto.Text = cxEntrada.CaixaEntradaBaseRelacionaProduto
        ' The rule group is only shown here, never hidden, so it stays visible after a later
        ' reload that returns INTE False.
        If Me.INTE = True Then
            Me.grtpNomeRegraConversao.Visible = True
        End If
        Me.PopularComboRegraConversaoCadProdutos()
        Me.cmbRegraConversaoCadProdutos.SelectedIndex = -1
        Me.PopularComboRegraConversaoCadProdutosSaida()
        Me.cmbRegraConversaoCadProdutosSaida.SelectedIndex = -1
        Me.btnAtualizarOpcoes.Enabled = False

    End Sub

    ''' <summary>
    ''' Keeps the SPED Federal indicator and the special ICMS checkboxes in step with the activity
    ''' indicator. Both checkboxes are disabled and unchecked on every change. Then value "0" maps
    ''' the federal indicator to "0" and any other value to "2", and only value "1" re-enables the
    ''' checkboxes, still unchecked. When this changes the selection of cmbIndAtivSPEDFederal, its
    ''' own SelectedIndexChanged handlers run.
    ''' </summary>
    Private Sub cmbIndAtiv_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbIndAtiv.SelectedIndexChanged

        Me.chkRegimeEspecialICMS.Enabled = False
        Me.chkRegimeEspecialICMSDePara.Enabled = False
        Me.chkRegimeEspecialICMS.Checked = False
        Me.chkRegimeEspecialICMSDePara.Checked = False

        ' With no selection, only the reset above takes effect.
        If Not Me.cmbIndAtiv.SelectedValue Is Nothing Then
            If Me.cmbIndAtiv.SelectedItem.getValue = "0" Then
                Me.cmbIndAtivSPEDFederal.SelectedValue = "0"
            Else
                Me.cmbIndAtivSPEDFederal.SelectedValue = "2"
            End If
            If Me.cmbIndAtiv.SelectedItem.getValue = "1" Then
                Me.chkRegimeEspecialICMS.Enabled = True
                Me.chkRegimeEspecialICMSDePara.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Despite its name, this runs on LostFocus of the PIS and COFINS default rate boxes and uses
    ''' the late-bound sender to serve both. Val reads only a dot as the decimal separator, so
    ''' commas become dots first: "1,65" becomes "1.65", then 1.65, shown with four decimals in the
    ''' current culture's format. Empty or non-numeric text becomes zero with four decimals.
    ''' </summary>
    Private Sub txtAliqPISCOFINSDefault_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAliqPISDefault.LostFocus, txtAliqCOFINSDefault.LostFocus

        sender.Text = Format(Val(sender.Text.Trim.Replace(",", ".")), "#0.0000")

    End Sub

    Private Sub chkECF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkECF.CheckedChanged

        Me.btnAtualizarOpcoes.Enabled = True

    End Sub

    Private Sub chkNFVC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNFVC.CheckedChanged

        Me.btnAtualizarOpcoes.Enabled = True

    End Sub

    Private Sub chkBAK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBAK.CheckedChanged

        Me.btnAtualizarOpcoes.Enabled = True

    End Sub

    Private Sub chkSPED_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.btnAtualizarOpcoes.Enabled = True

    End Sub

    ''' <summary>
    ''' Reacts to a new tax regime, chosen by the first character of the combo text: P, R, 1 or 2.
    ''' It clears the four CodRec boxes, sets RegimeTributarioAlterado, rebuilds cmbCodContribuicao
    ''' for that character through Funcoes.CriaTabela_435, and then sets default selections in the
    ''' related combos.
    ''' </summary>
    Private Sub cmbRegimeTributario_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRegimeTributario.SelectedIndexChanged

        ' Empty text changes nothing, not even the flag.
        If Me.cmbRegimeTributario.Text.Trim.Length = 0 Then
            Exit Sub
        End If

        Me.txtCodRecM205_08.Text = ""
        Me.txtCodRecM605_08.Text = ""
        Me.txtCodRecM205_12.Text = ""
        Me.txtCodRecM605_12.Text = ""


        Me.RegimeTributarioAlterado = True
        Funcoes.CriaTabela_435(Me.cmbCodContribuicao, False, Mid(Me.cmbRegimeTributario.Text, 1, 1))

        ' The defaults are applied only when cmbIndAproCred has items, since setting a
        ' SelectedIndex of 0 or more on an empty ComboBox throws.
        If Me.cmbIndAproCred.Items.Count > 0 Then
            If Mid(Me.cmbRegimeTributario.Text, 1, 1) = "P" Then
                Me.cmbCodIncTrib.SelectedIndex = 1
                Me.cmbIndAproCred.SelectedIndex = 0
                Me.cmbCodTipoCont.SelectedIndex = 0
                Me.cmbCodContribuicao.SelectedIndex = 2

                ' The _12 boxes were emptied at the start of this handler. If they are still
                ' empty, they get these fixed codes, and the _08 pair stays empty.
                If Me.txtCodRecM205_12.Text.Trim.Length = 0 Then
                    Me.txtCodRecM205_12.Text = "810902"
                    Me.txtCodRecM605_12.Text = "217201"
                End If

                If Me.txtCodRecM205_12.Text.Length <> 0 And Me.txtCodRecM605_12.Text.Length <> 0 Then
                    Me.txtCodRecM205_08.Text = ""
                    Me.txtCodRecM605_08.Text = ""

                End If

            ElseIf Mid(Me.cmbRegimeTributario.Text, 1, 1) = "R" Then
                Me.cmbCodIncTrib.SelectedIndex = 0
                Me.cmbIndAproCred.SelectedIndex = 1
                Me.cmbCodTipoCont.SelectedIndex = 0
                Me.cmbCodContribuicao.SelectedIndex = 0

            ElseIf Mid(Me.cmbRegimeTributario.Text, 1, 1) = "1" Then
                ' Regimes "1" and "2" also set cmbOptanteSimplesNacional. That combo reacts only
                ' on LostFocus, so this does not loop back into this handler. Regime "1" also
                ' clears the four related combos and all four CodRec boxes.
                Me.cmbOptanteSimplesNacional.SelectedIndex = 0
                Me.cmbCodContribuicao.SelectedIndex = -1
                Me.cmbCodIncTrib.SelectedIndex = -1
                Me.cmbIndAproCred.SelectedIndex = -1
                Me.cmbCodTipoCont.SelectedIndex = -1
                Me.cmbCodContribuicao.SelectedIndex = -1

                Me.txtCodRecM205_12.Text = ""
                Me.txtCodRecM605_12.Text = ""
                Me.txtCodRecM205_08.Text = ""
                Me.txtCodRecM605_08.Text = ""

            ElseIf Mid(Me.cmbRegimeTributario.Text, 1, 1) = "2" Then
                Me.cmbOptanteSimplesNacional.SelectedIndex = 1
                Me.cmbCodContribuicao.SelectedIndex = -1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets controls by the first character of the SPED Federal indicator. "2" enables the IPI
    ''' checkbox and clears the annex. "1" leaves the checkbox as it is. Anything else disables and
    ''' unchecks the checkbox and clears the annex. The annex combo ends up enabled in every case.
    ''' HabilitaDesabilitaRegraConversaoIPI handles the same event, so both run on each change.
    ''' </summary>
    Private Sub cmbIndAtivSPEDFederal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbIndAtivSPEDFederal.SelectedIndexChanged

        If Mid(Me.cmbIndAtivSPEDFederal.Text, 1, 1) = "2" Then
            Me.chkConsiderarIPInoPISCOFINS.Enabled = True
            Me.cmbAnexo.SelectedIndex = -1
            Me.cmbAnexo.Enabled = True
        ElseIf Mid(Me.cmbIndAtivSPEDFederal.Text, 1, 1) = "1" Then
            Me.cmbAnexo.Enabled = True
        Else
            Me.chkConsiderarIPInoPISCOFINS.Enabled = False
            Me.chkConsiderarIPInoPISCOFINS.Checked = False
            Me.cmbAnexo.Enabled = True
            Me.cmbAnexo.SelectedIndex = -1
        End If

    End Sub

    ''' <summary>
    ''' Decides whether cmbNomeRegraConversaoIPI is enabled when the establishment class or the SPED
    ''' Federal indicator changes. Four fixed Identificacao values always enable it; they are
    ''' compared exactly, without trimming. Otherwise it is disabled only when the indicator starts
    ''' with "2" and cmbCLAS_ESTAB_IND has SelectedIndex -1 or 0. Indicator "2" with index 3 enables
    ''' it, and indicator "0" enables it regardless of the class.
    ''' </summary>
    Private Sub HabilitaDesabilitaRegraConversaoIPI(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCLAS_ESTAB_IND.SelectedIndexChanged, cmbIndAtivSPEDFederal.SelectedIndexChanged
        If txtIdentificacao.Text = "06074870000191" Or txtIdentificacao.Text = "17465419000111" Or txtIdentificacao.Text = "17465419000200" Or txtIdentificacao.Text = "10478548000103" Then
            cmbNomeRegraConversaoIPI.Enabled = True
        Else
            If Mid(Me.cmbIndAtivSPEDFederal.Text, 1, 1) = "2" And cmbCLAS_ESTAB_IND.SelectedIndex <= 0 Then
                Me.cmbNomeRegraConversaoIPI.Enabled = False
            Else
                Me.cmbNomeRegraConversaoIPI.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows or masks the password text, but only for users whose VerSenha setting is "S". The
    ''' current PasswordChar decides the toggle: "*" is cleared, which reveals the text, and any
    ''' other character is set back to "*", so repeated clicks alternate.
    ''' </summary>
    Private Sub btnVerSenha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerSenha.Click

        If My.Settings.VerSenha.Trim <> "S" Then
            MsgBox("Seu usuário Não Tem permissão Para Esta Opção.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Me.txtSenhaSefaz.PasswordChar.ToString.Trim = "*" Then
            Me.txtSenhaSefaz.PasswordChar = ""
        Else
            Me.txtSenhaSefaz.PasswordChar = "*"
        End If

    End Sub

    ''' <summary>
    ''' Reduces the state limit to the number Val reads, so trailing text is dropped. A comma stops
    ''' Val, so "7,5" becomes "7". The resulting Double is turned back into text by the assignment.
    ''' </summary>
    Private Sub txtLimiteDiasManifestValidEstadual_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLimiteDiasManifestValidEstadual.LostFocus

        Me.txtLimiteDiasManifestValidEstadual.Text = Val(Me.txtLimiteDiasManifestValidEstadual.Text)

    End Sub

    Private Sub txtLimiteDiasManifestValidInterEstadual_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLimiteDiasManifestValidInterEstadual.LostFocus

        ' Runs on leaving the field, so empty or non-numeric text turns into "0". "15 dias"
        ' becomes "15".
        Me.txtLimiteDiasManifestValidInterEstadual.Text = Val(Me.txtLimiteDiasManifestValidInterEstadual.Text)

    End Sub

    ''' <summary>
    ''' Opens the frm99 picker on EFDMatrizCNAE through the second connection string, passing the
    ''' selected state as well. Whatever the outcome, txtCNAE_LostFocus is then called directly, so
    ''' a cancelled picker still revalidates the current text, which may clear it and show the
    ''' invalid-code message.
    ''' </summary>
    Private Sub cmdCNAE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCNAE.Click

        Dim Resposta As New TORROREXFuncoes.frm99
        Resposta.UF = Me.cmbUF.Text
        Resposta.Tabela = "EFDMatrizCNAE"
        Resposta.ConnectionStringDB = My.Settings.ConnectionStringDB2
        Resposta.ShowDialog()
        If Resposta.SelecionadoCodigo.Length <> 0 Then
            Me.txtCNAE.Text = Resposta.SelecionadoCodigo.Trim
        End If

        Me.txtCNAE_LostFocus(sender, e)

    End Sub

End Class
