' Declares the state of a Windows Forms window: a toolbar with confirm and exit buttons, folder
' and file pickers, a status strip holding a progress bar, a separate status label, two
' independent sets of OleDb connection, command, reader and SQL text, and public strings that any
' code holding the form can assign. Most of the class is a flat set of private fields named after
' SPED register fields, with ICMS/IPI registers such as C113, C170, C500, C800, D500, E111, E113,
' G125 and 1600 first, and PIS/COFINS registers A100, A170, F100, F120 and the M block after the
' divider comment. Every one is an instance field, so a value stays set across method calls for
' the life of the form until overwritten. Numeric fields start at 0 and String and Object fields
' start as Nothing.
Imports TORROREXFuncoes
Imports System
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Reflection.Emit
Imports System.CodeDom.Compiler
Imports Microsoft.Win32
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Data.OleDb
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.[Shared]
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports System.Security.Cryptography

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSPEDReverso
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These controls are declared WithEvents, so a method whose Handles clause names one is
    ''' attached when the field is assigned and detached if the field is later set to another
    ''' instance or to Nothing.
    ''' </summary>
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' fbd picks folders and ofd picks files; each is a separate dialog object, so its selected
    ''' path is kept between showings for as long as the form holds it.
    ''' </summary>
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' A ToolStripProgressBar is an item of a strip such as StatusStrip1, not a control on the form
    ''' surface; assigning a Value outside its Minimum to Maximum range throws an exception.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' lblStatus is a plain Label, not a ToolStripStatusLabel, so it cannot be an item of
    ''' StatusStrip1 and sits on the form itself.
    ''' </summary>
    Friend WithEvents lblStatus As System.Windows.Forms.Label

    Private Funcoes As TORROREXMonitorFuncoes
    ''' <summary>
    ''' Connection, command, reader and SQL text are fields rather than locals, so each keeps its
    ''' last object or text after the method that used it returns; a reader stored in RS stays open
    ''' until Close is called on it.
    ''' </summary>
    Private DB As OleDbConnection
    Private cmd As OleDbCommand
    Private RS As OleDbDataReader
    Private SQL As String

    'Variáveis adicionadas para uso do banco de dados MyGestor
    Private DB2 As OleDbConnection
    ''' <summary>
    ''' A second connection, command, reader and SQL set, separate from DB, cmd, RS and SQL, so a
    ''' query run through one set does not replace the reader or text held by the other.
    ''' </summary>
    Private cmd2 As OleDbCommand
    Private RS2 As OleDbDataReader
    Private SQL2 As String


    ''' <summary>
    ''' These are Public, unlike the class-level Dim fields, which are Private; each is Nothing
    ''' until some code assigns it.
    ''' </summary>
    Public MySettingsEstaServidorHistorico As String
    Public MySettingsExercicioEscolhido As String
    Public CaixaEntrada As String
    Public Centralizador As String
    Public ConnectionStringSPED As String
    Public ConnectionString As String
    Public MySettingsConnectionStringMYGASGER As String
    Public MySettingsConnectionStringCENTRALIZADOR As String
    Public MySettingsUsuarioLogin As String

    ''' <summary>
    ''' The single As String covers every name in this Dim, the continued line included, so all
    ''' fourteen, XXXXXX among them, are Strings, dates such as DT_DOC as well.
    ''' </summary>
    Dim CODVER, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT,
    SER, NUM_DOC, CHV_NFE, DT_DOC, DT_E_S, IND_PGTO, IND_FRT, XXXXXX As String
    Dim VL_DOC As Decimal ' VL_DOC varia de acordo com o arquivo par ou impar
    Dim VL_DESC As Decimal
    Dim VL_MERC As Decimal
    Dim VL_FRT As Decimal
    Dim VL_SEG As Decimal
    Dim VL_OUT_DA As Decimal
    Dim VL_BC_ICMS As Decimal
    Dim VL_ICMS As Decimal
    ''' <summary>
    ''' Unlike the Decimal amounts around them, these seven are Strings, so + between two of them
    ''' concatenates text: "1.5" + "2" gives "1.52", not 3.5.
    ''' </summary>
    Dim VL_BC_ICMS_ST, VL_ICMS_ST, VL_IPI, VL_PIS, VL_COFINS, VL_PIS_ST, VL_COFINS_ST As String
    Dim VL_FCP_UF_DEST As Decimal
    Dim VL_ICMS_UF_DEST As Decimal
    Dim VL_ICMS_UF_REM As Decimal
    Dim C113_IND_OPER, C113_IND_EMIT, C113_COD_PART, C113_COD_MOD As String
    Dim C113_SER, C113_NUM_DOC, C113_SUB, C113_DT_DOC, C113_CHV_DOC As String
    ''' <summary>
    ''' All eleven names across both lines are Strings, so codes such as the CFOP and CST values
    ''' keep any leading zeros exactly as stored.
    ''' </summary>
    Dim NUM_ITEM, C170_COD_ITEM, C170_DESCR_COMPL, C170_UNID, C170_IND_MOV, C170_CST_ICMS,
    C170_CFOP, C170_COD_NAT, C170_CST_PIS, C170_CST_COFINS, C170_COD_CTA As String
    Dim C170_QTD As Decimal
    Dim C170_VL_ITEM As Decimal
    Dim C170_VL_DESC As Decimal
    Dim C170_VL_BC_ICMS As Decimal
    Dim C170_ALIQ_ICMS As Decimal
    Dim C170_VL_ICMS As Decimal
    Dim C170_VL_BC_ICMS_ST As Decimal
    Dim C170_ALIQ_ST As Decimal
    Dim C170_VL_ICMS_ST As Decimal
    Dim C170_VL_BC_PIS As Decimal
    Dim C170_ALIQ_PIS As Decimal
    ''' <summary>
    ''' The QUANT_BC fields are Strings while the other C170 amounts are Decimal, so they can hold
    ''' Nothing, whereas a Decimal always holds a number, 0 by default.
    ''' </summary>
    Dim C170_QUANT_BC_PIS As String
    Dim C170_ALIQ_PIS_V As Decimal
    Dim C170_VL_PIS As Decimal
    Dim C170_VL_BC_COFINS As Decimal
    Dim C170_ALIQ_COFINS As Decimal
    Dim C170_QUANT_BC_COFINS As String
    Dim C170_ALIQ_COFINS_V As Decimal
    Dim C170_VL_COFINS As Decimal
    Dim C195_COD_OBS, C195_TXT_COMPL As String 'Observações do lançamento Fiscal (código 01) 
    ''' <summary>
    ''' Every C197 field is a String, including the base, rate and tax amounts.
    ''' </summary>
    Dim C197_COD_AJ, C197_DESCR_COMPL_AJ, C197_COD_ITEM, C197_VL_BC_ICMS, C197_ALIQ_ICMS, C197_VL_ICMS, C197_VL_OUTROS As String
    Dim C500_IND_OPER, C500_IND_EMIT, C500_COD_PART, C500_COD_MOD, C500_COD_SIT As String
    Dim C500_SER, C500_SUB, C500_COD_CONS, C500_NUM_DOC, C500_DT_DOC, C500_DT_E_S As String
    ''' <summary>
    ''' C500 amounts are all Strings, not Decimals like VL_DOC and the other document amounts
    ''' declared earlier.
    ''' </summary>
    Dim C500_VL_DOC, C500_VL_DESC, C500_VL_FORN, C500_VL_SERV_NT, C500_VL_TERC, C500_VL_DA As String
    Dim C500_VL_BC_ICMS, C500_VL_ICMS, C500_VL_BC_ICMS_ST, C500_VL_ICMS_ST, C500_COD_INF, C500_VL_PIS, C500_VL_COFINS As String
    Dim C500_TP, C500_COD_GRUPO_TENSAO, C500_CHV_DOCe, C500_FIN_DOCe, C500_CHV_DOCe_REF As String
    Dim C500_IND_DEST, C500_COD_MUN_DEST, C500_COD_CTA, C500_COD_MOD_DOC_REF, C500_HASH_DOC_REF As String
    Dim C500_SER_DOC_REF, C500_NUM_DOC_REF, C500_MES_DOC_REF, C500_ENER_INJET, C500_OUTRAS_DED As String
    Dim C800_COD_MOD, C800_COD_SIT, C800_NUM_CFE, C800_DT_DOC, C800_VL_CFE, C800_VL_PIS, C800_VL_COFINS, C800_CNPJ_CPF As String
    Dim C800_NR_SAT, C800_CHV_CFE, C800_VL_DESC, C800_VL_MERC, C800_VL_OUT_DA, C800_VL_ICMS As String
    Dim C800_VL_PIS_ST, C800_VL_COFINS_ST As String
    Dim D500_IND_OPER, D500_IND_EMIT, D500_COD_PART, D500_COD_MOD, D500_COD_SIT As String
    Dim D500_SER, D500_SUB, D500_NUM_DOC, D500_DT_DOC, D500_DT_A_P As String
    ''' <summary>
    ''' D500 amounts are Strings as well, matching the C500 choice rather than the Decimal one.
    ''' </summary>
    Dim D500_VL_DOC, D500_VL_DESC, D500_VL_SERV, D500_VL_SERV_NT, D500_VL_TERC, D500_VL_DA As String
    Dim D500_VL_BC_ICMS, D500_VL_ICMS, D500_COD_INF, D500_VL_PIS, D500_VL_COFINS, D500_COD_CTA As String
    Dim D500_TP_ASSINANTE As String

    ''' <summary>
    ''' This run of Decimals through DEB_ESP starts at 0; since they are instance fields, a total
    ''' left from an earlier run stays until something overwrites it.
    ''' </summary>
    Dim VL_TOT_DEBITOS As Decimal
    Dim VL_AJ_DEBITOS As Decimal
    Dim VL_TOT_AJ_DEBITOS As Decimal
    Dim VL_ESTORNOS_CRED As Decimal
    Dim VL_TOT_CREDITOS As Decimal
    Dim VL_AJ_CREDITOS As Decimal
    Dim VL_TOT_AJ_CREDITOS As Decimal
    Dim VL_ESTORNOS_DEB As Decimal
    Dim VL_SLD_CREDOR_ANT As Decimal
    Dim VL_SLD_APURADO As Decimal
    Dim VL_TOT_DED As Decimal
    Dim VL_ICMS_RECOLHER As Decimal
    Dim VL_SLD_CREDOR_TRANSPORTAR As Decimal
    Dim DEB_ESP As Decimal
    ''' <summary>
    ''' Two declarations share this line: E111_COD_AJ_APUR is String and E111_DESCR_COMPL_AJ is
    ''' Object, so the latter accepts any value, DBNull.Value from a reader included, without
    ''' conversion.
    ''' </summary>
    Dim E111_COD_AJ_APUR As String, E111_DESCR_COMPL_AJ As Object
    Dim VL_AJ_APUR As Decimal
    Dim E111_origemTela As Integer
    Dim E113_COD_PART, E113_COD_MOD, E113_SER, E113_SUB, E113_NUM_DOC As String
    ''' <summary>
    ''' E113_DT_DOC is a String and E113_COD_ITEM an Object.
    ''' </summary>
    Dim E113_DT_DOC As String, E113_COD_ITEM As Object
    Dim E113_VL_AJ_ITEM As Decimal
    Dim E113_CHV_DOC, E113_NUM_ITEM As String
    ''' <summary>
    ''' With no As clause this field is Object, while E111_origemTela is Integer; such a declaration
    ''' compiles only with Option Strict Off.
    ''' </summary>
    Dim E113_OrigemTela
    Dim G110_DT_INI, G110_DT_FIN As String
    Dim G110_SALDO_IN_ICMS As Decimal
    Dim G110_SOM_PARC As Decimal
    Dim G110_VL_TRIB_EXP As Decimal
    Dim G110_VL_TOTAL As Decimal
    Dim G110_IND_PER_SAI As Decimal
    Dim G110_ICMS_APROP As Decimal
    Dim G110_SOM_ICMS_OC As Decimal
    Dim G125_COD_IND_BEM, G125_DT_MOV, G125_TIPO_MOV As String
    ''' <summary>
    ''' With no As clause this field is Object, unlike the Decimal G125 amounts that follow it.
    ''' </summary>
    Dim G125_VL_IMOB_ICMS_OP
    Dim G125_VL_IMOB_ICMS_ST As Decimal
    Dim G125_VL_IMOB_ICMS_FRT As Decimal
    Dim G125_VL_IMOB_ICMS_DIF As Decimal
    ''' <summary>
    ''' G125_NUM_PARC is Integer, whereas G126_NUM_PARC is a String.
    ''' </summary>
    Dim G125_NUM_PARC As Integer
    Dim G125_VL_PARC_PASS As Decimal
    Dim G126_DT_INI, G126_DT_FIM, G126_NUM_PARC As String
    ''' <summary>
    ''' One As Decimal covers all five G126 values on this line.
    ''' </summary>
    Dim G126_VL_PARC_PASS, G126_VL_TRIB_OC, G126_VL_TOTAL, G126_IND_PER_SAI, G126_VL_PARC_APROP As Decimal
    Dim R1400_COD_ITEM_IPM, R1400_MUN As String
    Dim R1400_VALOR As Decimal
    ''' <summary>
    ''' The R1600 totals are Strings, so summing them needs an explicit conversion first.
    ''' </summary>
    Dim R1600_COD_PART, R1600_TOT_CREDITO, R1600_TOT_DEBITO As String


    '----------------------------------------------------------------------------------------
    '------------------------------ Variáveis SPED PIS COFINS-------------------------------
    '----------------------------------------------------------------------------------------

    Dim CaixaEntrada010 As String

    'A100
    Dim A100_IND_OPER, A100_IND_EMIT, A100_COD_PART, A100_COD_SIT, A100_SER, A100_SUB, A100_NUM_DOC, A100_CHV_NFSE As String
    Dim A100_DT_DOC, A100_DT_EXE_SERV As String
    Dim A100_VL_DOC, A100_IND_PGTO As String
    Dim A100_VL_DESC, A100_VL_BC_PIS, A100_VL_PIS_Valor, A100_VL_BC_COFIN, A100_VL_COFINS As String
    Dim A100_VL_PIS_RET, A100_VL_COFINS_R, A100_VL_ISS As String
    'A170
    Dim A170_NUM_ITEM, A170_COD_ITEM, A170_DESCR_COMPL As String
    Dim A170_VL_ITEM, A170_VL_DESC, A170_NAT_BC_CRED, A170_IND_ORIG_CRED As String
    Dim A170_CST_PIS, A170_VL_BC_PIS, A170_ALIQ_PIS, A170_VL_PIS As String
    Dim A170_CST_COFINS, A170_VL_BC_COFINS, A170_ALIQ_COFINS, A170_VL_COFINS As String
    Dim A170_COD_CTA, A170_COD_CCUS As String
    'F100
    Dim F100_IND_OPER As String
    Dim F100_COD_PART As String
    Dim F100_COD_ITEM As String
    Dim F100_DT_OPER As String
    Dim F100_CST_PIS As String
    Dim F100_CST_COFINS As String
    Dim F100_NAT_BC_CRED As String
    Dim F100_IND_ORIG_CRED As String
    Dim F100_COD_CTA As String
    Dim F100_COD_CCUS As String
    Dim F100_DESC_DOC_OPER As String
    Dim F100_VL_OPER As Decimal
    Dim F100_VL_BC_PIS As Decimal
    Dim F100_ALIQ_PIS As Decimal
    Dim F100_VL_PIS As Decimal
    Dim F100_VL_BC_COFINS As Decimal
    Dim F100_ALIQ_COFINS As Decimal
    Dim F100_VL_COFINS As Decimal
    ''' <summary>
    ''' F100_COD_ITEM_Coringa is the only Integer among the F100 fields and starts at 0.
    ''' </summary>
    Dim F100_COD_ITEM_Coringa As Integer

    Dim F120_NAT_BC_CRED As String
    Dim F120_IDENT_BEM_IMOB As String
    Dim F120_IND_ORIG_CRED As String
    Dim F120_IND_UTIL_BEM_IMOB As String
    Dim F120_CST_PIS As String
    Dim F120_CST_COFINS As String
    Dim F120_COD_CTA As String
    Dim F120_COD_CCUS As String
    Dim F120_DESC_BEM_IMOB As String

    Dim F120_VL_OPER_DEP As Decimal
    Dim F120_PARC_OPER_NAO_BC_CRED As Decimal
    Dim F120_VL_BC_PIS As Decimal
    Dim F120_ALIQ_PIS As Decimal
    Dim F120_VL_PIS As Decimal
    Dim F120_VL_BC_COFINS As Decimal
    Dim F120_ALIQ_COFINS As Decimal
    Dim F120_VL_COFINS As Decimal

    ''' <summary>
    ''' In VB each As clause applies to the names since the previous one, so M100_COD_CRED and
    ''' M100_IND_CRED_ORI are String and M100_IND_DESC_CRED is Object.
    ''' </summary>
    Dim M100_COD_CRED, M100_IND_CRED_ORI As String, M100_IND_DESC_CRED As Object
    ''' <summary>
    ''' As Decimal covers the first three names; only M100_ALIQ_PIS_QUANT is a String.
    ''' </summary>
    Dim M100_VL_BC_PIS, M100_ALIQ_PIS, M100_QUANT_BC_PIS As Decimal, M100_ALIQ_PIS_QUANT As String
    Dim M100_VL_CRED As Decimal
    Dim M100_VL_AJUS_ACRESi, M100_VL_AJUS_REDUC, M100_VL_CRED_DIF As Decimal
    Dim M100_VL_CRED_DISP, M100_VL_CRED_DESC, M100_SLD_CRED As Decimal
    Dim M105_NAT_BC_CRED, M105_CST_PIS, M105_DESC_CRED As String, M105_VL_BC_PIS_TOT As Decimal
    ''' <summary>
    ''' M105_VL_BC_PIS_CUM, M105_VL_BC_PIS_NC and M105_VL_BC_PIS are Decimal; both QUANT names are
    ''' Strings, unlike the Decimal M100_QUANT_BC_PIS.
    ''' </summary>
    Dim M105_VL_BC_PIS_CUM, M105_VL_BC_PIS_NC, M105_VL_BC_PIS As Decimal, M105_QUANT_BC_PIS_TOT, M105_QUANT_BC_PIS As String

    Dim M110_IND_AJ, M110_COD_AJ, M110_NUM_DOC, M110_DESCR_AJ, M110_DT_REF As String
    ''' <summary>
    ''' M110_VL_AJ is a String, while M115_DET_VALOR_AJ below is Decimal.
    ''' </summary>
    Dim M110_VL_AJ As String
    Dim M115_CST_PIS, M115_DET_BC_CRED As String
    Dim M115_DET_ALIQ, M115_DT_OPER_AJ, M115_DESC_AJ, M115_COD_CTA, M115_INFO_COMPL As String
    Dim M115_DET_VALOR_AJ As Decimal
    Dim M200_VL_TOT_CONT_NC_PER As Decimal
    Dim M200_VL_TOT_CRED_DESC As Decimal
    Dim M200_VL_TOT_CRED_DESC_ANT As Decimal
    Dim M200_VL_TOT_CONT_NC_DEV As Decimal
    Dim M200_VL_RET_NC As Decimal
    Dim M200_VL_OUT_DED_NC As Decimal
    Dim M200_VL_CONT_NC_REC As Decimal
    Dim M200_VL_TOT_CONT_CUM_PER As Decimal
    Dim M200_VL_RET_CUM As Decimal
    Dim M200_VL_OUT_DED_CUM As Decimal
    Dim M200_VL_CONT_CUM_REC As Decimal
    Dim M200_VL_TOT_CONT_REC As Decimal
    Dim M205_NUM_CAMPO, M205_COD_REC As String
    Dim M205_VL_DEBITO As Decimal

    Dim M210_COD_CONT As String
    Dim M210_VL_REC_BRT As Decimal
    Dim M210_VL_BC_CONT As Decimal
    Dim M210_ALIQ_PIS As Decimal
    Dim M210_QUANT_BC_PIS As String
    Dim M210_ALIQ_PIS_QUANT As String
    Dim M210_VL_CONT_APUR As Decimal
    ''' <summary>
    ''' The M210 adjustment amounts are Strings, unlike the Decimal M100_VL_AJUS_ACRESi and
    ''' M100_VL_AJUS_REDUC.
    ''' </summary>
    Dim M210_VL_AJUS_ACRES As String
    Dim M210_VL_AJUS_REDUC As String
    Dim M210_VL_CONT_DIFER As Decimal
    Dim M210_VL_CONT_DIFER_ANT As Decimal
    Dim M210_VL_CONT_PER As Decimal
    Dim M210_VL_BC_CONT_AJUS As Decimal
    Dim M220_COD_AJ, M220_NUM_DOC, M220_IND_AJ, M220_VL_AJ, M220_DESCR_AJ, M220_DT_REF As String
    ''' <summary>
    ''' M620 repeats the six M220 names with the same String type.
    ''' </summary>
    Dim M620_COD_AJ, M620_NUM_DOC, M620_IND_AJ, M620_VL_AJ, M620_DESCR_AJ, M620_DT_REF As String
    Dim M400_CST_PIS As String
    Dim M400_VL_TOT_REC As Decimal
    Dim M400_COD_CTA, M400_DESC_COMPL As String
    Dim M410_CST_PIS, M410_NAT_REC As String
    Dim M410_VL_REC As Decimal
    Dim M410_COD_CTA As String
    Dim M410_DESC_COMPL As String
    ''' <summary>
    ''' The M500 group repeats the M100 type mix: String codes, Object for M500_IND_DESC_CRED,
    ''' Decimal amounts and a String quantity rate.
    ''' </summary>
    Dim M500_COD_CRED, M500_IND_CRED_ORI As String, M500_IND_DESC_CRED As Object
    Dim M500_VL_BC_COFINS, M500_ALIQ_COFINS, M500_QUANT_BC_COFINS As Decimal
    Dim M500_ALIQ_COFINS_QUANT As String
    Dim M500_VL_CRED As Decimal
    Dim M500_VL_AJUS_ACRESi, M500_VL_AJUS_REDUC, M500_VL_CRED_DIF As Decimal
    Dim M500_VL_CRED_DISP, M500_VL_CRED_DESC, M500_SLD_CRED As Decimal
    Dim M505_NAT_BC_CRED, M505_CST_COFINS, M505_DESC_CRED As String
    Dim M505_VL_BC_COFINS_TOT As Decimal
    Dim M505_VL_BC_COFINS_CUM, M505_VL_BC_COFINS_NC, M505_VL_BC_COFINS As Decimal
    Dim M505_QUANT_BC_COFINS_TOT, M505_QUANT_BC_COFINS As String
    Dim M510_IND_AJ, M510_COD_AJ, M510_NUM_DOC, M510_DESCR_AJ, M510_DT_REF As String
    Dim M510_VL_AJ As String
    Dim M515_CST_COFINS, M515_DET_BC_CRED As String
    Dim M515_DET_ALIQ, M515_DT_OPER_AJ, M515_DESC_AJ, M515_COD_CTA, M515_INFO_COMPL As String
    Dim M515_DET_VALOR_AJ As Decimal
    ''' <summary>
    ''' One As Decimal covers all three M600 names on this line.
    ''' </summary>
    Dim M600_VL_TOT_CONT_NC_PER, M600_VL_TOT_CRED_DESC, M600_VL_TOT_CRED_DESC_ANT As Decimal
    Dim M600_VL_TOT_CONT_NC_DEV As Decimal
    Dim M600_VL_RET_NC As Decimal
    Dim M600_VL_OUT_DED_NC As Decimal
    Dim M600_VL_CONT_NC_REC As Decimal
    Dim M600_VL_TOT_CONT_CUM_PER As Decimal
    Dim M600_VL_RET_CUM As Decimal
    Dim M600_VL_OUT_DED_CUM As Decimal
    Dim M600_VL_CONT_CUM_REC As Decimal
    Dim M600_VL_TOT_CONT_REC As Decimal
    Dim M605_NUM_CAMPO, M605_COD_REC As String
    Dim M605_VL_DEBITO As Decimal
    Dim M610_COD_CONT As String
    Dim M610_VL_REC_BRT As Decimal
    Dim M610_VL_BC_CONT As Decimal
    Dim M610_ALIQ_COFINS As Decimal
    Dim M610_QUANT_BC_COFINS As String
    Dim M610_ALIQ_COFINS_QUANT As String
    Dim M610_VL_CONT_APUR As Decimal
    ''' <summary>
    ''' The M610 adjustment amounts are Strings, as in M210.
    ''' </summary>
    Dim M610_VL_AJUS_ACRES As String
    Dim M610_VL_AJUS_REDUC As String
    Dim M610_VL_CONT_DIFER As Decimal
    Dim M610_VL_CONT_DIFER_ANT As Decimal
    Dim M610_VL_CONT_PER As Decimal
    Dim M610_VL_BC_CONT_AJUS As Decimal

    ''' <summary>
    ''' M800 and M810 repeat the M400 and M410 shape and types.
    ''' </summary>
    Dim M800_CST_COFINS As String
    Dim M800_VL_TOT_REC As Decimal
    Dim M800_COD_CTA As String
    Dim M800_DESC_COMPL As String
    Dim M810_CST_COFINS, M810_NAT_REC As String
    Dim M810_VL_REC As Decimal
    Dim M810_COD_CTA, M810_DESC_COMPL As String


    ''' <summary>
    ''' The period bounds are text, so ordering or date arithmetic on them needs parsing first.
    ''' </summary>
    Dim DT_INI, DT_FIN As String
    ''' <summary>
    ''' Mes and Ano are Public, unlike the private DT_INI and DT_FIN, so outside code can set them
    ''' directly.
    ''' </summary>
    Public Mes As String
    Public Ano As String

End Class
