''' <summary>The open CIAP month and the CIAP validity that the screen's Load and refresh check.</summary>
Partial Class frmTORROREXGestaoCIAP

    ''' <summary>First CIAP month not closed ("01-M-yyyy"), or "N" when every month is closed.</summary>
    Private Sub VerificaCompetenciaAberta(ByRef Competencia As String)
        Competencia = New CIAP(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada).RetornaPrimeiraCompetenciaAberta()
    End Sub

    ''' <summary>Whether the chosen month lies within the inbox's CIAP validity.</summary>
    Private Function VerificaVigenciaCIAP() As Boolean
        Dim Vigencia As New CIAP(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Return Vigencia.CompetenciaNaVigencia(dtpCompetencia.Value)
    End Function

End Class
