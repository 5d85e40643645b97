Module Volumetria
    Private QtdeTotalLinhas As Integer = 0
    Public Sub Inicio()
        QtdeTotalLinhas = 0
    End Sub
    Public Function PegaRowCount(ByRef cmd As OleDb.OleDbCommand, Optional Fator As Integer = 1) As Integer
        PegaRowCount = 0
        Try
            ' Replaces the command text, so this must run right after the statement being
            ' measured.
            cmd.CommandText = "select Linhas = @@rowcount"

            Dim dtr As OleDb.OleDbDataReader = cmd.ExecuteReader
            If dtr.Read Then
                ' With Fator 2, five rows count as ten.
                PegaRowCount = Val(dtr("Linhas").ToString) * Fator
            End If
            dtr.Close()
        Catch ex As Exception
        Finally
            QtdeTotalLinhas = QtdeTotalLinhas + PegaRowCount
        End Try
    End Function

    Public Sub GravaVolumetria(Etapa As String)
        Dim NomeArquivoLog As String = Format(Now, "yyyyMMdd") & "_MelraVio_Volumetria.txt"
        Dim DirLog As String = AppDomain.CurrentDomain.BaseDirectory & "LogOperacao"
        Dim Txt As String
        Dim Msg As String

        If IO.Directory.Exists(DirLog) = False Then
            IO.Directory.CreateDirectory(DirLog)
        End If

        Txt = Format(Now, "dd/MM/yyyy HH:mm:ss")
        ' Pads or cuts the stage name to 50 characters.
        Txt = Txt & " | " & Mid(Etapa & Space(50), 1, 50)
        Txt = Txt & " | " & CStr(QtdeTotalLinhas) & vbCrLf

        Try
            IO.File.AppendAllText(DirLog & "\" & NomeArquivoLog, Txt)
        Catch ex As Exception
            Msg = ex.Message
        Finally
            ' Resets the sum even when the write failed.
            Inicio()
        End Try
    End Sub
End Module
