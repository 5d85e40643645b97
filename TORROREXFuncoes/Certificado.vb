''' <summary>
''' Finds the company's digital certificate (A1 or A3) in the user's certificate store.
''' </summary>
Public Class Certificado

    ''' <summary>
    ''' The certificates of the user's store whose subject holds Subject ("" = all) and that
    ''' are within their validity; with Dialogo the user picks one of them, without it the
    ''' first is taken. Throws when none is found or none is chosen.
    ''' </summary>
    Public Function BuscaCertificadoPorSubject(ByVal Subject As String, ByVal Dialogo As Boolean) As Security.Cryptography.X509Certificates.X509Certificate2
        Dim Loja As New Security.Cryptography.X509Certificates.X509Store(Security.Cryptography.X509Certificates.StoreName.My, Security.Cryptography.X509Certificates.StoreLocation.CurrentUser)
        Loja.Open(Security.Cryptography.X509Certificates.OpenFlags.ReadOnly Or Security.Cryptography.X509Certificates.OpenFlags.OpenExistingOnly)
        Try
            Dim Colecao As Security.Cryptography.X509Certificates.X509Certificate2Collection = Loja.Certificates.Find(Security.Cryptography.X509Certificates.X509FindType.FindByTimeValid, Date.Now, False)
            If Subject IsNot Nothing AndAlso Subject.Trim <> "" Then
                Colecao = Colecao.Find(Security.Cryptography.X509Certificates.X509FindType.FindBySubjectName, Subject.Trim, False)
            End If

            If Colecao.Count = 0 Then
                Throw New Exception("Nenhum certificado digital válido encontrado" & If(Subject Is Nothing OrElse Subject.Trim = "", ".", " para: " & Subject.Trim))
            End If

            If Dialogo Then
                Dim Escolhidos As Security.Cryptography.X509Certificates.X509Certificate2Collection = Security.Cryptography.X509Certificates.X509Certificate2UI.SelectFromCollection(Colecao, "Certificado Digital", "Selecione o certificado digital", Security.Cryptography.X509Certificates.X509SelectionFlag.SingleSelection)
                If Escolhidos.Count = 0 Then Throw New Exception("Nenhum certificado digital foi selecionado.")
                Return Escolhidos(0)
            End If

            Return Colecao(0)
        Finally
            Loja.Close()
        End Try
    End Function

    ''' <summary>The certificate of the store with that serial number, or Nothing.</summary>
    Public Function BuscaCertificadoPorSerial(ByVal Serial As String) As Security.Cryptography.X509Certificates.X509Certificate2
        Dim Loja As New Security.Cryptography.X509Certificates.X509Store(Security.Cryptography.X509Certificates.StoreName.My, Security.Cryptography.X509Certificates.StoreLocation.CurrentUser)
        Loja.Open(Security.Cryptography.X509Certificates.OpenFlags.ReadOnly Or Security.Cryptography.X509Certificates.OpenFlags.OpenExistingOnly)
        Try
            Dim Colecao As Security.Cryptography.X509Certificates.X509Certificate2Collection = Loja.Certificates.Find(Security.Cryptography.X509Certificates.X509FindType.FindBySerialNumber, Serial.Trim, False)
            If Colecao.Count = 0 Then Return Nothing
            Return Colecao(0)
        Finally
            Loja.Close()
        End Try
    End Function

End Class
