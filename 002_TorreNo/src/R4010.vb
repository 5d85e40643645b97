' Declares the controls of a Windows Forms form (two grids, text boxes, labels, three buttons and
' a tooltip), each held in a Friend WithEvents field so that handlers written with Handles clauses
' in this partial class can bind to their events.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class R4010
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds components the form owns so they can be disposed together, and stays Nothing until the
    ''' form's initialization code assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Because the field is WithEvents, assigning a new control to it detaches Handles-bound
    ''' handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents DataGridInfoReembDep As System.Windows.Forms.DataGridView
    Friend WithEvents txtnrInsc_InfoReembDep As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtvlrSaude_InfoDependPl As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents btnNovoInfoDependPl As System.Windows.Forms.Button
    Friend WithEvents btnExcluirInfoDependPl As System.Windows.Forms.Button
    Friend WithEvents btnSalvarInfoDependPl As System.Windows.Forms.Button
    Friend WithEvents DataGridInfoDependPl As System.Windows.Forms.DataGridView
    Friend WithEvents txtcpfDep_InfoDependPl As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtSequencial_idePgto As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtSequencial_infoPgto As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtSequencial_detDed As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents txtSequencial_infoProcRet As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtSequencial_dedSusp As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents txtSequencial_ideOpSaude As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents txtSequencial_infoDependPl As System.Windows.Forms.TextBox
    Friend WithEvents txtIdeEvtAdic As System.Windows.Forms.TextBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' A Boolean field starts as False until some member of the form sets it.
    ''' </summary>
    Private ExigirSalvarEventoGeral As Boolean

End Class
