Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTORROREXCadgetApurPisCofins3
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declares the form's controls as fields, mostly text boxes with their labels, plus two date
    ''' fields. Because each control is declared WithEvents, any Handles clause on one of these
    ''' fields stays attached even when a new instance is assigned to that field.
    ''' </summary>
    Friend WithEvents btnVisualizarBuffer_Cre As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnUtilizarNovo As System.Windows.Forms.Button
    ''' <summary>
    ''' COFINS and PIS each have their own combo box, so each keeps a separate selected value.
    ''' </summary>
    Friend WithEvents cmbAliq_Cofins As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAliq_PIS As System.Windows.Forms.ComboBox
    Friend WithEvents txtVL_AJUS_ACRES_BC_COFINS As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents lblVL_AJUS_ACRES_BC_PIS As System.Windows.Forms.Label
    Friend WithEvents txtVL_AJUS_ACRES_BC_PIS As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Text boxes prefixed 610 and 210 come in pairs for the same name, VL_BC_CONT here and
    ''' VL_REC_BRT below, and each pair sits with two labels.
    ''' </summary>
    Friend WithEvents txt610VL_BC_CONT As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents lblVL_BC_CONT As System.Windows.Forms.Label
    Friend WithEvents txt210VL_BC_CONT As System.Windows.Forms.TextBox
    Friend WithEvents txt610VL_REC_BRT As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents lblVL_REC_BRT As System.Windows.Forms.Label
    Friend WithEvents txt210VL_REC_BRT As System.Windows.Forms.TextBox
    Friend WithEvents lnkR1100_1500 As System.Windows.Forms.LinkLabel

    ''' <summary>
    ''' Nothing for a Date means DateTime.MinValue. An unset DataMinima or CompetenciaInicial
    ''' therefore compares equal to Nothing and sorts before every real period.
    ''' </summary>
    Dim DataMinima As Date
    Dim CompetenciaInicial As Date
End Class
