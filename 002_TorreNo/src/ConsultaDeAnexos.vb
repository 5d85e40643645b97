''' <summary>
''' The Simples Nacional annex tables of the central base, as the annex screens show them: the
''' brackets of one annex (TORROREXAnexoSN: FaixaDe, FaixaAte, Aliquota, Deducao and the share of
''' each tax) in force in the chosen period ("Até 2017" or "2018"), and the split of the taxes by
''' bracket (TORROREXReparticaoTributosSN) of one annex.
''' </summary>
Public Class ConsultaDeAnexos

    ''' <summary>
    ''' The period's condition on the annex's validity: "Até 2017" takes the brackets that ended by
    ''' 31/12/2017, any other period the ones in force from 01/01 of its year on.
    ''' </summary>
    Public Shared Function CondicaoPeriodo(ByVal Periodo As String, ByVal Valores As List(Of Object)) As String
        If If(Periodo, "").Contains("2017") Then
            Valores.Add(New Date(2017, 12, 31))
            Return "VigenciaFinal <= ?"
        End If
        Dim Ano As Integer
        If Not Integer.TryParse(If(Periodo, "").Trim, Ano) Then Ano = 2018
        Valores.Add(New Date(Ano, 1, 1))
        Return "VigenciaInicio >= ?"
    End Function

    ''' <summary>Shows the brackets of the annex in force in the period.</summary>
    Public Sub PopulaGridAnexo(ByVal Grid As DataGridView, ByVal Anexo As String, ByVal Periodo As String)
        Dim Valores As New List(Of Object) From {If(Anexo, "").Trim}
        Dim SQL As String = "select * from TORROREXAnexoSN (nolock) where Anexo = ? and " & CondicaoPeriodo(Periodo, Valores) & " order by FaixaDe"
        Grid.DataSource = Consultar(SQL, Valores)
    End Sub

    ''' <summary>Shows the split of the taxes by bracket of the annex.</summary>
    Public Sub PopulaGridReparticaoTributos(ByVal Grid As DataGridView, ByVal Anexo As String)
        Dim Valores As New List(Of Object) From {If(Anexo, "").Trim}
        Grid.DataSource = Consultar("select * from TORROREXReparticaoTributosSN (nolock) where Anexo = ? order by Faixa", Valores)
    End Sub

    Private Shared Function Consultar(ByVal SQL As String, ByVal Valores As List(Of Object)) As DataTable
        Dim Tabela As New DataTable
        Using Conexao As New OleDbConnection(Diversos.ConnectionStringDB2)
            Conexao.Open()
            Using cmd As New OleDbCommand(SQL, Conexao)
                For i As Integer = 0 To Valores.Count - 1
                    cmd.Parameters.AddWithValue("@p" & i, Valores(i))
                Next
                Using Adaptador As New OleDbDataAdapter(cmd)
                    Adaptador.Fill(Tabela)
                End Using
            End Using
        End Using
        Return Tabela
    End Function

End Class
