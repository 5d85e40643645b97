''' <summary>
''' Mostra ao usuário um texto longo (listas de erros, de notas, de instruções SQL) que não cabe
''' num MsgBox: o chamador põe o título em TituloTela e o texto em Texto, e abre com ShowDialog.
''' </summary>
Public Class frmMsg

    ''' <summary>O texto mostrado; as quebras de linha de qualquer tipo viram quebras do Windows.</summary>
    Public Property Texto As String
        Get
            Return txtTexto.Text
        End Get
        Set(ByVal value As String)
            Dim s As String = If(value, "")
            s = s.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Replace(vbLf, vbCrLf)
            txtTexto.Text = s
            txtTexto.SelectionStart = 0
            txtTexto.SelectionLength = 0
        End Set
    End Property

    ''' <summary>O título da janela.</summary>
    Public Property TituloTela As String
        Get
            Return Me.Text
        End Get
        Set(ByVal value As String)
            Me.Text = If(value, "")
        End Set
    End Property

End Class
