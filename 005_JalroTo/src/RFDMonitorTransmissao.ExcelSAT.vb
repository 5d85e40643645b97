' Exports a DataSet to a semicolon-separated file named after the execution time. It saves the
' file in the configured download folder or, when no folder is set, mails it from the temporary
' folder. Saves, mails and errors are written to the log file passed in by reference.
Imports TORROREXFuncoes
Imports Ionic.Utils.Zip


Partial Public Class RFDMonitorTransmissao

    ''' <summary>
    ''' The file name is rebuilt from datahoraExecucaoSATNFC with the same format in every call
    ''' below, so the saved, mailed and logged names match. For example, a run at 14:07 on the 5th
    ''' of March gives a name starting 0503 and ending -1407-SAT.
    ''' </summary>
    Public Sub SalvaExcelSAT(ByVal dataset As DataSet, ByRef ArquivoLogOperacaoDownloadSATNFC As String, ByVal TextoEmail As String, ByVal datahoraExecucaoSATNFC As String)

        Try

            ' A folder of only spaces counts as empty. When neither the folder nor the email
            ' address is set, nothing is written or logged.
            If DownloadPathSATNFC.Trim.Length <> 0 Then
                Funcoes.DatatableToCSV(dataset, DownloadPathSATNFC & "\" & Format(Convert.ToDateTime(datahoraExecucaoSATNFC), "ddMMyyyy-HHmm") & "-SAT", ";")

                Funcoes.GravaLogOperacao("", "", " - Arquivo Salvo: " & DownloadPathSATNFC & "\" & Format(Convert.ToDateTime(datahoraExecucaoSATNFC), "ddMMyyyy-HHmm") & "-SAT", ArquivoLogOperacaoDownloadSATNFC)

            Else
                ' Email is sent only when no folder is configured and an address is, and the file
                ' written to the temporary folder is passed as the attachment.
                If DownloadEmailSATNFC.Trim.Length <> 0 Then
                    Funcoes.DatatableToCSV(dataset, System.IO.Path.Combine(System.IO.Path.GetTempPath(), Format(Convert.ToDateTime(datahoraExecucaoSATNFC), "ddMMyyyy-HHmm") & "-SAT"), ";")
                    ' Mail errors are caught here, so they are logged with the address and never
                    ' reach the outer save-error message.
                    Try
                        Funcoes.EnviaEmail("", 0, "", "", True, System.IO.Path.Combine(System.IO.Path.GetTempPath(), Format(Convert.ToDateTime(datahoraExecucaoSATNFC), "ddMMyyyy-HHmm") & "-SAT"), "rfdmonitor@peldalio.com.br", DownloadEmailSATNFC, "", "", "XML Baixado da Base do e-Malote da Empresa Exemplo", TextoEmail, "", "", True)
                        Funcoes.GravaLogOperacao("", "", "Email Enviado com Sucesso com os dados da CaixaEntrada: " & " - Arquivo: " & System.IO.Path.Combine(System.IO.Path.GetTempPath(), Format(Convert.ToDateTime(datahoraExecucaoSATNFC), "ddMMyyyy-HHmm") & "-SAT") & " - Email: " & DownloadEmailSATNFC, ArquivoLogOperacaoDownloadSATNFC)
                    Catch ex As Exception

                        Funcoes.GravaLogOperacao("", "", "Erro ao Enviar o Email com os dados da CaixaEntrada: " & " - Arquivo: " & System.IO.Path.Combine(System.IO.Path.GetTempPath(), Format(Convert.ToDateTime(datahoraExecucaoSATNFC), "ddMMyyyy-HHmm") & "-SAT") & " - Email: " & DownloadEmailSATNFC & " - Erro: " & ex.Message, ArquivoLogOperacaoDownloadSATNFC)
                        Exit Sub
                    End Try
                End If
            End If


        Catch ex As Exception

            ' This message always names the folder path, even when the failure came from the
            ' temporary-file step of the email branch.
            Funcoes.GravaLogOperacao("", "", "Erro ao Salvar os dados da CaixaEntrada: " & " - Arquivo: " & DownloadPathSATNFC & "\" & Format(Convert.ToDateTime(datahoraExecucaoSATNFC), "ddMMyyyy-HHmm") & "-SAT - Erro: " & ex.Message, ArquivoLogOperacaoDownloadSATNFC)

        End Try


    End Sub


End Class
