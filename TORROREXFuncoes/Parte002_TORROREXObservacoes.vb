''' <summary>
''' The register of the observations (TabelaObservacoes: COD_OBS, TXT) as 002's frmObservacoes
''' keeps it: the grid of all codes and the insert, change and delete of one code. Each call
''' returns False after showing the database's message.
''' </summary>
Partial Public Class TORROREXObservacoes

    ''' <summary>The base the register lives in: the SPED one when given, the centralizer's otherwise.</summary>
    Private Function BaseObservacoes() As String
        Return If(ConnectionStringSPED IsNot Nothing AndAlso ConnectionStringSPED.Trim <> "", ConnectionStringSPED, ConnectionStringCENTRALIZADOR)
    End Function

    ''' <summary>Binds the grid to every observation (COD_OBS, TXT) in code order.</summary>
    Public Sub PopulaGrid(ByVal dgv As DataGridView)
        Try
            dgv.DataSource = Nothing
            dgv.Columns.Clear()
            dgv.DataSource = AcessoBanco.Consultar(BaseObservacoes(), "SELECT COD_OBS, TXT FROM TabelaObservacoes WITH (NOLOCK) ORDER BY COD_OBS")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    ''' <summary>The text of the code, or Nothing when the code is not in the register (or the read failed).</summary>
    Public Function SelectRegistro(ByVal COD_OBS As String) As String
        Try
            Dim Dados As DataTable = AcessoBanco.Consultar(BaseObservacoes(), "SELECT TXT FROM TabelaObservacoes WITH (NOLOCK) WHERE COD_OBS = ?", COD_OBS)
            If Dados.Rows.Count = 0 Then Return Nothing
            Return Dados.Rows(0)("TXT").ToString.Trim
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Return Nothing
        End Try
    End Function

    Public Function IncluirRegistro(ByVal COD_OBS As String, ByVal TXT As String) As Boolean
        Try
            AcessoBanco.Executar(BaseObservacoes(), "INSERT INTO TabelaObservacoes (COD_OBS, TXT) VALUES (?, ?)", COD_OBS, TXT)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Return False
        End Try
    End Function

    Public Function AlterarRegistro(ByVal COD_OBS As String, ByVal TXT As String) As Boolean
        Try
            AcessoBanco.Executar(BaseObservacoes(), "UPDATE TabelaObservacoes SET TXT = ? WHERE COD_OBS = ?", TXT, COD_OBS)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Return False
        End Try
    End Function

    Public Function ExcluirRegistro(ByVal COD_OBS As String) As Boolean
        Try
            AcessoBanco.Executar(BaseObservacoes(), "DELETE FROM TabelaObservacoes WHERE COD_OBS = ?", COD_OBS)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Return False
        End Try
    End Function

End Class
