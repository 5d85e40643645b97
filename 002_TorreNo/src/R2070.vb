' Declares the control fields and the public state of the R2070 form, a Windows Forms Form split
' across partial class files. Every control is a Friend WithEvents field, so other code in the
' assembly can reach it, and any part of the partial class can attach handlers to it with Handles
' clauses. Several public String fields and one private TORROREXFuncoes.TORROREXMonitorFuncoes
' field hold values for the rest of the class. None of them is initialized here, so each stays
' Nothing until some code assigns it. The Imports statements apply only to names used inside this
' file.
Imports System.Math

Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.ComponentModel
Imports System.Xml.XPath
Imports Microsoft.Win32
Imports System.Windows.Forms
Imports System.Data.SqlTypes
Imports System.Resources
Imports System.Runtime.InteropServices
Imports System.Net.Mail

Imports System.Data.SqlClient


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class R2070
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field is backed by a property. Assigning a new control to it detaches the
    ''' Handles-declared handlers from the old instance and attaches them to the new one. Code that
    ''' replaces a control should therefore assign the field, not just change a Controls collection.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnGerar As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A DateTimePicker always holds a valid DateTime in Value. Reading it needs no parsing, unlike
    ''' the date-named MaskedTextBox fields further down.
    ''' </summary>
    Friend WithEvents dtpperApur As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txttpAmb As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtprocEmi As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtverProc As System.Windows.Forms.TextBox
    Friend WithEvents grpInfoContrib As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txttpInsc As System.Windows.Forms.TextBox
    Friend WithEvents txtnrInsc As System.Windows.Forms.TextBox
    Friend WithEvents btnNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' For ComboBox fields such as this one, SelectedItem is Nothing and SelectedIndex is -1 while
    ''' no entry is chosen. Code that reads a selection must allow for that empty case.
    ''' </summary>
    Friend WithEvents cmbIndRetif As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtnrRecibo As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbtpInscBenef As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtcodPgto As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtnrInscBenef As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtnmRazaoBenef As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents cmbPaisResid As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtcomplem As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtnrLograd As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtdscLograd As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtcodPostal As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtcidade As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtbairro As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmbindNIF As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtnifBenef As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ccccc As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cmbtpInscEstab As System.Windows.Forms.ComboBox
    Friend WithEvents txtnrInscEstab As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Panel groups child controls so they can be shown, hidden or enabled together. pnlPF,
    ''' pnlPJ, pnlpgtoResidExt and pnlinfoResidExt are the form's four Panel fields.
    ''' </summary>
    Friend WithEvents pnlPF As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cmbindSuspExigPF As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmbindDecTerceiroPF As System.Windows.Forms.ComboBox
    Friend WithEvents txtvlrIRFPF As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtvlrRendTributavelPF As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cmbindTpDeducaoPF As System.Windows.Forms.ComboBox
    Friend WithEvents txtvlrDeducaoPF As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents cmbtpIsencaoPF As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtvlrIsentoPF As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtdescRendimentoPF As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This is a plain Button on the form, unlike the ToolStripButton entries such as btnSair and
    ''' btnGerar on ToolStrip1. Both kinds raise Click, which a Handles clause elsewhere in the
    ''' class can bind through the WithEvents field.
    ''' </summary>
    Friend WithEvents btnCodPagto As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents cmbindPerReferenciaPF As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtvlrRendTributavelCompPF As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents dtpperRefPagtoPF As System.Windows.Forms.DateTimePicker
    Friend WithEvents tbpinfoRRA As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtvlrCompAnoCalendPF As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtvlrCompAnoAntPF As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtvlrDespAdvogadosCJ As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtvlrDespCustasCJ As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its txt prefix, this is a NumericUpDown. Its number comes from Value as a Decimal
    ''' kept between the control's Minimum and Maximum, not from a Text string. Changing its type
    ''' would change how every reader of it converts the quantity.
    ''' </summary>
    Friend WithEvents txtqtdMesesRRA As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtnatRRA As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtcodSuspRRA As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtnrProcRRA As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents cmbtpProcRRA As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtvlrAdvogadoCJ As System.Windows.Forms.TextBox
    Friend WithEvents sssss As System.Windows.Forms.Label
    Friend WithEvents txtnrInscAdvogadoCJ As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents cmbtpInscAdvogadoCJ As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents txtcodSuspJudDJ As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtnrProcJudDJ As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents cmbindOrigemRecursosDJ As System.Windows.Forms.ComboBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents txtvlrDepJudicialJudDJ As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents txtvlrAdvogadoJudDJ As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtnrInscAdvogadoJudDJ As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents cmbtpInscAdvogadoProcJudDJ As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtvlrDespAdvogadosJudDJ As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtvlrDespCustasJudDJ As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents txtcnpjOrigemRecursosJudDJ As System.Windows.Forms.TextBox
    Friend WithEvents pnlPJ As System.Windows.Forms.Panel
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents txtvlrRetPJ As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents txtvlrRendTributavelPJ As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents tbpinfoProcJud As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents txtcnpjOrigemRecursosPJ As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents txtcodSuspPJ As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents txtnrProcJudPJ As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents cmbindOrigemRecursosPJ As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents txtvlrAdvogadoPJ As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents txtnrInscAdvogadoPJ As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents cmbtpInscAdvogadoPJ As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents txtvlrDespAdvogadosPJ As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents txtvlrDespCustasPJ As System.Windows.Forms.TextBox
    Friend WithEvents pnlpgtoResidExt As System.Windows.Forms.Panel
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents cmbformaTributacaoExt As System.Windows.Forms.ComboBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents cmbtpRendimentoExt As System.Windows.Forms.ComboBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents txtvlrPgtoExt As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents txtvlrRetExt As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents txtrelFontePagad As System.Windows.Forms.TextBox
    Friend WithEvents btnFontePagad As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' This is one of two DataGridView fields on the form; the other is dtgRelatorios. Code that
    ''' fills, reads or exports a grid must pick the right one by name.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' This is a text box hosted inside ToolStrip1 rather than on the form surface. Its Text is
    ''' read through this field like any TextBox, but it sits in the tool strip's Items and not in
    ''' the form's Controls collection.
    ''' </summary>
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents dtpGeracao As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtNumDocNFS As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents pnlinfoResidExt As System.Windows.Forms.Panel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' A ToolStripDropDownButton opens its DropDownItems when clicked. btnExportarExcel, declared
    ''' as a ToolStripMenuItem, raises its own Click when chosen, separately from the drop-down
    ''' button's events.
    ''' </summary>
    Friend WithEvents btnOpcoes As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnExportarExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dtgRelatorios As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' These four date-named fields are MaskedTextBox controls, not DateTimePicker. Their Text is a
    ''' string that may be only partly filled or may not form a real date. Callers must check
    ''' MaskCompleted, or use ValidateText with a ValidatingType, before treating the value as a
    ''' DateTime.
    ''' </summary>
    Friend WithEvents dtpdtPagtoExt As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dtpdtPagtoPJ As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dtpdtPgtoPF As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dtpdtLaudo As System.Windows.Forms.MaskedTextBox

    ''' <summary>
    ''' Dim at class level declares a Private field. It is only declared here, so it stays Nothing
    ''' until some code assigns an instance, and calling a member on it before then raises
    ''' NullReferenceException.
    ''' </summary>
    Dim Funcoes As TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' These are plain public String fields that any holder of the form instance can set. They
    ''' start as Nothing, so code reading them should test for Nothing first. Because they are
    ''' fields, not properties, setting one raises no event and runs no validation.
    ''' </summary>
    Public ConnectionStringCENTRALIZADOR As String
    Public ConnectionStringMYGASGER As String
    Public CaixaEntrada As String
    Public MySettingsUsuarioLogin As String
    Public GCD As String


    ''' <summary>
    ''' Like the fields above, CarregaID and CodPagtoClass start as Nothing and keep whatever value
    ''' is placed in them, before or after the form loads, until it is overwritten. No code in this
    ''' file reads them.
    ''' </summary>
    Public CarregaID As String
    Public CodPagtoClass As String

End Class
