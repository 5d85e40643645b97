Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TORROREXMatrizProtocolosImpostos
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBJETOS PRIVADOS
    ''' <summary>
    ''' A data reader keeps its connection busy until Close is called. Assigning a new reader to RS
    ''' does not close the previous one, so close it before reusing the field.
    ''' </summary>
    Private RS As OleDbDataReader
    ''' <summary>
    ''' This is a form-level counter shared by all handlers. If a loop on it calls another method
    ''' that also loops on it, the outer loop loses its position.
    ''' </summary>
    Private i As Integer

End Class
