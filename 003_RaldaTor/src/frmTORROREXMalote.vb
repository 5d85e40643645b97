' Designer-generated part of a Windows Form that declares groups of combo boxes, text boxes and
' labels, one group per suffix such as NF3eS or NFComE, plus form-level OleDb transaction and
' reader fields.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTORROREXMalote
    Inherits System.Windows.Forms.Form

    'Necessário pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these WithEvents lets Handles clauses in the class attach event handlers to them.
    ''' </summary>
    Friend WithEvents cmbOrigemInformacaoCTEEOS As System.Windows.Forms.ComboBox
    Friend WithEvents cmbExecutorCTEEOS As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtDetalhamentoNF3eS As System.Windows.Forms.TextBox
    Friend WithEvents cmbOrigemInformacaoNF3eS As System.Windows.Forms.ComboBox
    Friend WithEvents cmbExecutorNF3eS As System.Windows.Forms.ComboBox
    Friend WithEvents lblNF3eS As System.Windows.Forms.Label
    Friend WithEvents txtDetalhamentoNF3eE As System.Windows.Forms.TextBox
    Friend WithEvents cmbOrigemInformacaoNF3eE As System.Windows.Forms.ComboBox
    Friend WithEvents cmbExecutorNF3eE As System.Windows.Forms.ComboBox
    Friend WithEvents lblNF3eE As System.Windows.Forms.Label
    Friend WithEvents txtDetalhamentoNFComS As System.Windows.Forms.TextBox
    Friend WithEvents cmbOrigemInformacaoNFComS As System.Windows.Forms.ComboBox
    Friend WithEvents cmbExecutorNFComS As System.Windows.Forms.ComboBox
    Friend WithEvents lblNFComS As System.Windows.Forms.Label
    Friend WithEvents txtDetalhamentoNFComE As System.Windows.Forms.TextBox
    Friend WithEvents cmbOrigemInformacaoNFComE As System.Windows.Forms.ComboBox
    Friend WithEvents cmbExecutorNFComE As System.Windows.Forms.ComboBox
    Friend WithEvents lblNFComE As System.Windows.Forms.Label

    ''' <summary>
    ''' Because this is a field rather than a local, one transaction can span commands issued from
    ''' different methods.
    ''' </summary>
    Private objTran As OleDbTransaction
    ''' <summary>
    ''' An open reader keeps its connection busy, so it should be closed before that connection runs
    ''' another command.
    ''' </summary>
    Private RS As OleDbDataReader

End Class
