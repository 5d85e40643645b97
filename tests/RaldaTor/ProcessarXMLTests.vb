''' <summary>
''' The inbox pass of the XML robot (BACALHAU_ProcessarXML.ProcessaXMLNFe): what becomes of a file
''' it reads.
''' </summary>
Public Class ProcessarXMLTests

    <Fact>
    Public Sub ProcessaXMLNFe_CTeFicaNaCaixaDeEntrada()
        Dim Pasta As String = IO.Path.Combine(IO.Path.GetTempPath, "inbox_" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(Pasta)
        Dim Arquivo As String = IO.Path.Combine(Pasta, "cte.xml")
        IO.File.WriteAllText(Arquivo, "<cteProc xmlns=""http://www.portalfiscal.inf.br/cte"" versao=""4.00""/>")
        Try
            ' Every argument after the inbox folder is blank, False or 0.
            Dim Metodo As Reflection.MethodInfo = GetType(RaldaTor.BACALHAU_ProcessarXML).GetMethod("ProcessaXMLNFe")
            Dim Argumentos As Object() = Metodo.GetParameters.Select(Function(P) As Object
                                                                          Dim Tipo As Type = If(P.ParameterType.IsByRef, P.ParameterType.GetElementType, P.ParameterType)
                                                                          Return If(Tipo Is GetType(String), CObj(""), Activator.CreateInstance(Tipo))
                                                                      End Function).ToArray
            Argumentos(0) = Pasta
            Metodo.Invoke(New RaldaTor.BACALHAU_ProcessarXML, Argumentos)
            Assert.True(IO.File.Exists(Arquivo))
        Finally
            IO.Directory.Delete(Pasta, True)
        End Try
    End Sub

End Class
