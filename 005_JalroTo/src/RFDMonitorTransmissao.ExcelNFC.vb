' Writes a dataset of NFC records to a semicolon-separated file named after the execution
' timestamp. When a download folder is configured it logs the saved path; otherwise it emails the
' file from the temp folder. Successes and failures go to the operation log whose path is passed
' in.
Imports System.Data
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Object
Imports Ionic.Utils.Zip
Imports TORROREXFuncoes
Imports RalvaNia
Imports JalroTo.RFDMonitorTransmissao_EnvioRecepcao

Partial Public Class RFDMonitorTransmissao

#Region "Importar NFC"

    Private Sub SalvaExcelNFC(ByVal dataset As DataSet, ByRef ArquivoLogOperacaoDownloadSATNFC As String, ByVal TextoEmail As String, ByVal datahoraExecucaoSATNFC As String)
        ' A blank download folder falls back to the system temp folder, with the trailing
        ' backslash trimmed because a backslash is added when the file path is built.
        Dim PastaArquivoSATNFC As String = If(DownloadPathSATNFC.Trim.Length <> 0, DownloadPathSATNFC, System.IO.Path.GetTempPath().TrimEnd("\"c))
        Try
            ' The file name is the execution time formatted ddMMyyyy-HHmm followed by "-NFC".
            Funcoes.DatatableToCSV(dataset, PastaArquivoSATNFC & "\" & Strings.Format(Convert.ToDateTime(datahoraExecucaoSATNFC), "ddMMyyyy-HHmm") & "-NFC", ";")
            If DownloadPathSATNFC.Trim.Length <> 0 Then
                Funcoes.GravaLogOperacao("", "", " - Arquivo Salvo: " & DownloadPathSATNFC & "\" & Strings.Format(Convert.ToDateTime(datahoraExecucaoSATNFC), "ddMMyyyy-HHmm") & "-NFC", ArquivoLogOperacaoDownloadSATNFC)
            Else
                ' Mail is sent only when no download folder and an address are both set. Otherwise
                ' the temp file is kept without a log entry.
                If DownloadEmailSATNFC.Trim.Length <> 0 Then
                    ' This inner handler keeps a mail failure from being logged as a save failure
                    ' by the outer handler.
                    Try
                        Funcoes.EnviaEmail("", 0, "", "", True, PastaArquivoSATNFC & "\" & Strings.Format(Convert.ToDateTime(datahoraExecucaoSATNFC), "ddMMyyyy-HHmm") & "-NFC", "rfdmonitor@empresa.example", DownloadEmailSATNFC, "", "", "Excel Baixado da Base do e-Malote da Empresa Modelo", TextoEmail, "", "", False)
                        Funcoes.GravaLogOperacao("", "", "Email Enviado com Sucesso com os dados da CaixaEntrada:  - Arquivo: " & PastaArquivoSATNFC & "\" & Strings.Format(Convert.ToDateTime(datahoraExecucaoSATNFC), "ddMMyyyy-HHmm") & "-NFC - Email: " & DownloadEmailSATNFC, ArquivoLogOperacaoDownloadSATNFC)
                    Catch ex As Exception
                        Funcoes.GravaLogOperacao("", "", "Erro ao Enviar o Email com os dados da CaixaEntrada:  - Arquivo: " & PastaArquivoSATNFC & "\" & Strings.Format(Convert.ToDateTime(datahoraExecucaoSATNFC), "ddMMyyyy-HHmm") & "-NFC - Email: " & DownloadEmailSATNFC & " - Erro: " & ex.Message, ArquivoLogOperacaoDownloadSATNFC)
                    End Try
                End If
            End If
        Catch ex As Exception
            Funcoes.GravaLogOperacao("", "", "Erro ao salvar os dados da CaixaEntrada: " & PastaArquivoSATNFC & "\" & Strings.Format(Convert.ToDateTime(datahoraExecucaoSATNFC), "ddMMyyyy-HHmm") & "-NFC - Email: " & DownloadEmailSATNFC & " - Erro: " & ex.Message, ArquivoLogOperacaoDownloadSATNFC)
        End Try
    End Sub

#End Region

End Class
