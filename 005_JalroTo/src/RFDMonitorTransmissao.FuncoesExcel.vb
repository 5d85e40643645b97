' Releases a COM object completely by calling ReleaseComObject repeatedly until no references
' remain, ignoring any exception it throws.
Imports System.Math
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports JalroTo.WebReferenceTORROREXClientes
Imports JalroTo.WebReferenceTORROREXMonitor
Imports JalroTo.WebReferenceTORROREXTelas
Imports Microsoft.Win32
Imports System.Data.SqlClient

Partial Public Class RFDMonitorTransmissao

#Region "Funções Excel"

    Private Sub ReleaseObject(ByVal o As Object)
        Dim i As Long
        Try
            ' ReleaseComObject returns the wrapper's remaining reference count, so the loop
            ' continues until that count reaches zero.
            Do
                i = System.Runtime.InteropServices.Marshal.ReleaseComObject(o)
            Loop While i > 0
        Catch
        Finally
            o = Nothing
        End Try
    End Sub

#End Region

End Class
