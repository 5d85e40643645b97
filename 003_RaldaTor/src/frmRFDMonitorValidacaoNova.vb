' Declares the controls and shared state of a Windows Forms window that looks up a fiscal document
' by access key and reviews it across several tabs: an item grid, a collection-document panel, an
' issuer registration lookup, an events grid, an invoices grid and an XML view. Each control is a
' WithEvents field, so it is Nothing until assigned, and event handlers with Handles clauses
' follow whichever instance the field holds. Beside the controls, the class holds two X509
' certificates, a set of Boolean switches that other code can set, and three OleDb transaction
' slots, all of which any code of this form can read or change.
Imports System.Web
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Data.OleDb
Imports RaldaTor.TORROREXFuncoes.EventosFiscais
Imports RalvaNia.br.gov.ce.sefaz.sid
Imports RalvaNia
Imports HtmlAgilityPack
Imports System.Web.HttpUtility

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRFDMonitorValidacaoNova
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Because this ToolStripButton is declared WithEvents, a handler with a Handles
    ''' btnExecutar.Click clause gets its clicks. If the field is later pointed at another button,
    ''' that handler moves to the new button.
    ''' </summary>
    Friend WithEvents btnExecutar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Radio buttons that share a parent container clear each other automatically when one is
    ''' checked. Choosing optCaptcha unchecks its siblings in the same container without any code,
    ''' but buttons in a different panel or group box stay independent.
    ''' </summary>
    Friend WithEvents optCaptcha As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' The WebBrowser control hosts a COM browser and needs a single-threaded apartment thread.
    ''' Creating it on a worker thread without STA throws a ThreadStateException.
    ''' </summary>
    Friend WithEvents WebBrowser2 As System.Windows.Forms.WebBrowser
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabClassificacao As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A MaskedTextBox returns its Text according to TextMaskFormat. With the default setting, mask
    ''' literals such as date separators are part of the text, so a half-filled mask can still give
    ''' a non-empty string that will not parse as a date.
    ''' </summary>
    Friend WithEvents txtDataEntradaSaidaApuracao As System.Windows.Forms.MaskedTextBox
    ''' <summary>
    ''' A DateTimePicker's Value always holds a DateTime and cannot be blank. Unless its check box
    ''' is shown and read, an untouched picker still reports a real date.
    ''' </summary>
    Friend WithEvents dtPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cmbEfetivado As System.Windows.Forms.ComboBox
    Friend WithEvents pnlStatusDownload As System.Windows.Forms.Panel
    Friend WithEvents lblStatusDownload As System.Windows.Forms.Label
    Friend WithEvents lblDataHoraConsultaNFe As System.Windows.Forms.Label
    Friend WithEvents lblVermelho2 As System.Windows.Forms.Label
    Friend WithEvents lblVermelho As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents btnAssumirPLUEfetivado As System.Windows.Forms.Button
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents btnVisualizarLOGRelacionamento As System.Windows.Forms.Button
    Friend WithEvents chkEmitenteSNac As System.Windows.Forms.CheckBox
    Friend WithEvents grpFiltroProduto As System.Windows.Forms.GroupBox
    Friend WithEvents chkFiltroDesc As System.Windows.Forms.CheckBox
    Friend WithEvents chkFiltroNCM As System.Windows.Forms.CheckBox
    Friend WithEvents chkFiltroEAN As System.Windows.Forms.CheckBox
    Friend WithEvents btnPesqProduto As System.Windows.Forms.Button
    Friend WithEvents txtFiltroDesc As System.Windows.Forms.TextBox
    Friend WithEvents txtUltimoSequencial As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtNumero As System.Windows.Forms.TextBox
    Friend WithEvents txtSerie As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSalvaClassificacao As System.Windows.Forms.Button
    ''' <summary>
    ''' The item grid's rows come from whatever data source or row code fills it. Reading a cell of
    ''' the new-row placeholder returns Nothing, so code that loops over Rows must skip IsNewRow.
    ''' </summary>
    Friend WithEvents DataGridItens As System.Windows.Forms.DataGridView
    Friend WithEvents tabDocReferenciado As System.Windows.Forms.TabPage
    Friend WithEvents btnCalcularGNRE As System.Windows.Forms.Button
    ''' <summary>
    ''' The fields with the C112 prefix keep amounts as plain text. Turning them into numbers with
    ''' CDec or Decimal.Parse follows the current culture's decimal separator, so "1,50" and "1.50"
    ''' can give different values or throw, depending on the machine.
    ''' </summary>
    Friend WithEvents txtC112_VL_JUROS_DA As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtC112_VL_MULTA_DA As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtC112_VL_TOT_DA As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtC112_COD_REC As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtC112_NUM_DA As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite the txt prefix, this is a DateTimePicker, so its date comes from Value, not Text.
    ''' The same holds for txtC112_DT_VCTO.
    ''' </summary>
    Friend WithEvents txtC112_DT_PGTO As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtC112_DT_VCTO As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtC112_COD_AUT As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtC112_VL_DA As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    ''' <summary>
    ''' For a ComboBox, SelectedItem is Nothing and SelectedIndex is -1 when nothing is chosen.
    ''' Reading SelectedItem.ToString() in that state throws a NullReferenceException.
    ''' </summary>
    Friend WithEvents cmbC112_COD_DA As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbC112_UF As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tabConsultaEmitente As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Despite the frm prefix, this is a GroupBox that groups the registration fields below it, not
    ''' a separate form.
    ''' </summary>
    Friend WithEvents frmDadosCadastro As System.Windows.Forms.GroupBox
    Friend WithEvents txtURLCadEmitConsultada As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cmdConsultaCadastro As System.Windows.Forms.Button
    Friend WithEvents lblAdvertencia As System.Windows.Forms.Label
    Friend WithEvents btnVisualizarXMLCadEmitente As System.Windows.Forms.Button
    Friend WithEvents txtSituacaoContribuinteNaSefaz As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtIndicadorCredenciamentoCTE As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtIEEmitente As System.Windows.Forms.TextBox
    Friend WithEvents txtIndicadorCredenciamentoNFE As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtUFEmitente As System.Windows.Forms.TextBox
    Friend WithEvents txtComplementoEmitente As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoCidadeEmitente As System.Windows.Forms.TextBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents txtCidadeEmitente As System.Windows.Forms.TextBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents txtCEPEmitente As System.Windows.Forms.TextBox
    Friend WithEvents txtBairroEmitente As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents txtNroEmitente As System.Windows.Forms.TextBox
    Friend WithEvents txtEnderecoEmitente As System.Windows.Forms.TextBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents txtRazaoSocialEmitente As System.Windows.Forms.TextBox
    Friend WithEvents tabEventos As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Like the item grid, the events grid shows only what is loaded into it.
    ''' </summary>
    Friend WithEvents DataGridEventos As System.Windows.Forms.DataGridView
    Friend WithEvents tabFaturas As System.Windows.Forms.TabPage
    Friend WithEvents btnExcluirFatura As System.Windows.Forms.Button
    Friend WithEvents chkNaoPossuiDuplicatas As System.Windows.Forms.CheckBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents btnLimparGridFaturas As System.Windows.Forms.Button
    Friend WithEvents txtFaturas As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The invoices grid sits on the same tab as chkNaoPossuiDuplicatas, btnLimparGridFaturas and
    ''' btnExcluirFatura.
    ''' </summary>
    Friend WithEvents DataGridFaturas As System.Windows.Forms.DataGridView
    Friend WithEvents tabXML As System.Windows.Forms.TabPage
    ''' <summary>
    ''' WebBrowser1 sits on the XML tab. Setting DocumentText loads content asynchronously, so
    ''' Document is not ready until the DocumentCompleted event fires.
    ''' </summary>
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents frmResposta As System.Windows.Forms.GroupBox
    Friend WithEvents txtIE As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtVersaoNFE As System.Windows.Forms.TextBox
    Friend WithEvents txtURLConsultada As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lblValorTotal As System.Windows.Forms.Label
    Friend WithEvents txtMsgSefaz As System.Windows.Forms.TextBox
    Friend WithEvents txtMensagemResposta As System.Windows.Forms.TextBox
    Friend WithEvents txtDataHoraRecibo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtDigVal As System.Windows.Forms.TextBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtCNPJCPFEmitente As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtProtocoloSefaz As System.Windows.Forms.TextBox
    Friend WithEvents tooltrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblTipoDOC As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' The access key is typed into a ToolStripTextBox. Its Text is an ordinary string with no
    ''' mask, so any length or spaces reach the code that reads it unless that code trims and checks
    ''' the text.
    ''' </summary>
    Friend WithEvents txtChaveAcessoNFE As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnConsultaNF As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblModalidade As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' A ToolStripComboBox wraps a ComboBox, and it has the same rule that SelectedIndex is -1
    ''' until an item is chosen.
    ''' </summary>
    Friend WithEvents cmbModalidade As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' The total value arrives as text in the tool strip, so it carries the same culture-dependent
    ''' parsing as the C112 amount fields.
    ''' </summary>
    Friend WithEvents txtValorTotal As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents txtDataEntradaSaida As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblDataEntradaMercadoria As System.Windows.Forms.Label
    Friend WithEvents lblDataApuracao As System.Windows.Forms.Label
    Friend WithEvents lblVermelho3 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' A FolderBrowserDialog's SelectedPath is meaningful only when ShowDialog returns
    ''' DialogResult.OK. After Cancel, it keeps whatever it held before.
    ''' </summary>
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    ''' <summary>
    ''' chkSalvarXML sits next to lblPathSalvarXML and the folder dialog above it.
    ''' </summary>
    Friend WithEvents chkSalvarXML As System.Windows.Forms.CheckBox
    Friend WithEvents lblPathSalvarXML As System.Windows.Forms.Label
    Friend WithEvents chkFiltroEANTrib As System.Windows.Forms.CheckBox

    'Implementa Certificado
    Dim oCertificadoConsulta As System.Security.Cryptography.X509Certificates.X509Certificate2
    ''' <summary>
    ''' Both certificate fields are private and start as Nothing. Keeping them as two fields lets
    ''' lookups and manifestation requests each hold their own X509Certificate2 instance.
    ''' </summary>
    Dim oCertificadoManifestacao As System.Security.Cryptography.X509Certificates.X509Certificate2

    ''' <summary>
    ''' These three Private product-code strings are Nothing until assigned. Calling a String method
    ''' on one of them before that throws a NullReferenceException.
    ''' </summary>
    ''' <summary>
    ''' These Private Booleans start False and act as off until code in this form sets them.
    ''' </summary>


    '---------A PARTIR DAQUI
    'Variáveis Públicas do Módulo
    'Variáveis Windows Form





    Public ObrigatorioProdutoValidacao As Boolean
    ''' <summary>
    ''' These public Booleans default to False, which leaves each requirement or block off. Code
    ''' outside the form can set them directly, but only the values they hold when they are read
    ''' take effect.
    ''' </summary>
    Public ObrigatorioDigitarDataApuracao As Boolean
    Public BloqueiaSemGNRE As Boolean
    Public BloqueiaProdutorRural As Boolean
    ''' <summary>
    ''' BloqueiaSemReferenciada, like its neighbours, is a plain field with no property logic, so
    ''' setting it raises no event and refreshes no control.
    ''' </summary>
    Public BloqueiaSemReferenciada As Boolean
    '-----TERMINA AQUI


    'Variáveis Novas
    ''' <summary>
    ''' These Public Strings are Nothing until assigned. A caller that leaves one unset supplies
    ''' Nothing, not an empty string, to whatever reads it.
    ''' </summary>
    ''' <summary>
    ''' The day limits are typed as String, so they must be converted before any arithmetic.
    ''' Non-numeric text makes CInt throw an InvalidCastException.
    ''' </summary>
    Public FlagCod9999 As Boolean


    ''' <summary>
    ''' Unlike its Public neighbours, this field is declared with Dim and is therefore Private. Only
    ''' this form's own code can set it.
    ''' </summary>
    ''' <summary>
    ''' This Boolean is False by default. The two silent-mode Strings above it are Nothing until a
    ''' caller fills them in.
    ''' </summary>
    ''' <summary>
    ''' Declared with Dim at class level, so it is Private to this form like the other Dim fields.
    ''' It holds Nothing rather than an empty string until something assigns it.
    ''' </summary>

    Dim objTran As OleDbTransaction
    ''' <summary>
    ''' An OleDbTransaction is bound to the connection that began it. Any OleDbCommand run on that
    ''' connection while the transaction is pending must have its Transaction property set to it, or
    ''' the provider throws an InvalidOperationException.
    ''' </summary>
    Dim objTran2 As OleDbTransaction
    ''' <summary>
    ''' Each of the three transaction slots must end with Commit or Rollback before its connection
    ''' can begin another transaction. Holding them as fields keeps them alive after the method that
    ''' began them returns.
    ''' </summary>
    Dim objTran3 As OleDbTransaction




End Class
