''' <summary>
''' The R-2010/R-2020 screen of 002 (R2010) keeps the event's own fields through this class; its
''' notes are kept by SalvaR2010ItensGrid/SalvaR2020ItensGrid.
''' </summary>
Partial Public Class R2010Funcoes

    ''' <summary>
    ''' Writes the event ID (table R2010REINF or R2020REINF by TipoServico) with the screen's
    ''' fields (column name and value) plus the inbox, period, user and time, replacing a row of
    ''' the same ID; the totals then follow its notes.
    ''' </summary>
    Public Sub SalvaRegistro(ByVal Campos As Dictionary(Of String, Object))
        Dim Colunas As New Dictionary(Of String, Object) From {{"CaixaEntrada", CaixaEntrada}, {"Ano", Ano.ToString}, {"Mes", Mes.ToString}}
        For Each c As KeyValuePair(Of String, Object) In Campos
            Colunas(c.Key) = c.Value
        Next
        Colunas("Usuario") = Usuario
        Colunas("DataHora") = Now
        SQL = ReinfComum.GravarLinha(Base(), Tabela(), ID.Trim, Colunas)
        Dim Gravado As String = SQL
        CalculaTotais()
        SQL = Gravado
    End Sub

End Class
