''' <summary>
''' Register G110 (ICMS on fixed assets, total apportioned) of one entry box and period, as CIAP
''' saves it. CaixaEntrada, ANO and MES pick out the row.
''' </summary>
Public Class G110
    Private ConnectionStringSPED As String = ""
    Private ConnectionStringCENTRALIZADOR As String = ""
    Private ConnectionStringMYGASGER As String = ""
    Public CaixaEntrada As String = ""
    Public MES As String = ""
    Public ANO As String = ""
    Public DT_INI As String = ""
    Public DT_FIN As String = ""
    Public SALDO_IN_ICMS As String = "0"
    Public SOM_PARC As String = "0"
    Public VL_TRIB_EXP As String = "0"
    Public VL_TOTAL As String = "0"
    Public IND_PER_SAI As String = "0"
    Public ICMS_APROP As String = "0"
    Public SOM_ICMS_OC As String = "0"

    ''' <summary>
    ''' The commands run against the SPED connection string; the other two are only kept, as in
    ''' the other register classes.
    ''' </summary>
    Public Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringSPED = _ConnectionStringSPED
        CaixaEntrada = _CaixaEntrada
    End Sub

    ''' <summary>
    ''' Reads the G110 of CaixaEntrada, ANO and MES into the fields. True when the row exists (the
    ''' CIAP of the period was calculated); False when there is none or after showing an error.
    ''' </summary>
    Public Function SelectRegistroG110() As Boolean
        SelectRegistroG110 = False
        Try
            Using DB As New System.Data.OleDb.OleDbConnection(ConnectionStringSPED)
                Using cmd As New System.Data.OleDb.OleDbCommand("SELECT * FROM G110 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ?", DB)
                    cmd.Parameters.AddWithValue("CaixaEntrada", CaixaEntrada)
                    cmd.Parameters.AddWithValue("ANO", ANO)
                    cmd.Parameters.AddWithValue("MES", MES)
                    DB.Open()
                    Using RS As System.Data.OleDb.OleDbDataReader = cmd.ExecuteReader
                        If RS.Read Then
                            DT_INI = RS("DT_INI").ToString.Trim
                            DT_FIN = RS("DT_FIN").ToString.Trim
                            SALDO_IN_ICMS = RS("SALDO_IN_ICMS").ToString.Trim
                            SOM_PARC = RS("SOM_PARC").ToString.Trim
                            VL_TRIB_EXP = RS("VL_TRIB_EXP").ToString.Trim
                            VL_TOTAL = RS("VL_TOTAL").ToString.Trim
                            IND_PER_SAI = RS("IND_PER_SAI").ToString.Trim
                            ICMS_APROP = RS("ICMS_APROP").ToString.Trim
                            SOM_ICMS_OC = RS("SOM_ICMS_OC").ToString.Trim
                            SelectRegistroG110 = True
                        End If
                    End Using
                End Using
            End Using
        Catch ObjError As System.Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ObjError.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Function

End Class
