Partial Public Class TotalControl

    ''' <summary>
    ''' The column of the fiscal books that the item's ICMS situation (CST or CSOSN, without the
    ''' origin) goes to, as TributacaoICMS keeps it: "1" operations with tax (credit/debit), "2"
    ''' exempt or not taxed, "3" others (suspension, deferral, ST charged before, others).
    ''' </summary>
    Public Function PegaModalidadeBaseICMS(ByVal Tributacao As String) As String
        Select Case Tributacao.Trim
            Case "00", "10", "20", "70", "101", "201"
                Return "1"
            Case "30", "40", "41", "103", "203", "300", "400"
                Return "2"
            Case Else
                Return "3"
        End Select
    End Function

End Class
