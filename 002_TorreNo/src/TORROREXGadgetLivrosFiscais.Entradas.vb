Partial Public Class TORROREXGadgetLivrosFiscais

    ''' <summary>The base of the book queries: the centralizer's, as for the Registro de Saídas.</summary>
    Protected Overrides ReadOnly Property ConexaoDoLivro As String
        Get
            Return ConnectionStringCENTRALIZADOR
        End Get
    End Property

    ''' <summary>The Registro de Entradas of the period, from the centralizer's base.</summary>
    Private Sub RegistroDeEntradas()
        RegistroDeEntradas_Livro(ConnectionStringCENTRALIZADOR)
    End Sub

    Protected Overrides Sub MostraProgresso(ByVal Texto As String, ByVal Valor As Integer, ByVal Maximo As Integer)
        lblStatus.Text = Texto
        If Maximo < 0 Then
            ProgressBar1.Minimum = 0 : ProgressBar1.Maximum = 0 : ProgressBar1.Value = 0 : ProgressBar1.Visible = False
        Else
            ProgressBar1.Visible = True : ProgressBar1.Minimum = 0 : ProgressBar1.Maximum = Maximo : ProgressBar1.Value = Math.Min(Valor, Maximo)
        End If
        Application.DoEvents()
    End Sub

End Class
