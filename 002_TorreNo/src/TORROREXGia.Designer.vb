Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("TORROREXGia"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class TORROREXGia
    Inherits Global.System.Data.DataSet
    
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Private DB As New Data.OleDb.OleDbConnection
    Private cmd As New Data.OleDb.OleDbCommand
    Private dtAdapter As New Data.OleDb.OleDbDataAdapter
    Private RS As Data.OleDb.OleDbDataReader
    Private SQL As String
    Private DataSet As New Data.DataSet
    Private ConnectionString As String = ""
    Private CaixaEntrada As String = ""
    Private ANO As String = ""
    Private MES As String = ""
    Public CampoUltimoCalculo As String = ""
    Public SPEDX As String = ""
    Public GGETX As String = ""
    Public TSPED As String = ""
    
    Private tableITENS As ITENSDataTable
    
    Private tableCONTABILISTA As CONTABILISTADataTable
    
    Private tableERROS As ERROSDataTable
    
    Private tableDIVERGENCIAS As DIVERGENCIASDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    Public Sub New(ByVal _ConnectionString As String, ByVal _CaixaEntrada As String, ByVal _ANO As String, ByVal _MES As String)

        ConnectionString = _ConnectionString
        DB.ConnectionString = ConnectionString
        cmd.Connection = DB
        ANO = _ANO
        MES = _MES
        CaixaEntrada = _CaixaEntrada

    End Sub
    Public Function RecalculaApuracao() As Boolean

        RecalculaApuracao = False

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT" & Space(1)
            SQL = SQL & CampoUltimoCalculo & "  = ISNULL(DtUltCalculoLivroICMS,'1900-01-01')," & Space(1)
            SQL = SQL & "DtUltIntegracaoXMLEnt  = ISNULL(DtUltIntegracaoXMLEnt,'1900-01-01')," & Space(1)
            SQL = SQL & "DtUltIntegracaoXMLSai  = ISNULL(DtUltIntegracaoXMLSai,'1900-01-01')," & Space(1)
            SQL = SQL & "DtUltIntegracaoNFEnt   = ISNULL(DtUltIntegracaoNFEnt,'1900-01-01')," & Space(1)
            SQL = SQL & "DtUltIntegracaoNFSai   = ISNULL(DtUltIntegracaoNFSai,'1900-01-01')," & Space(1)
            SQL = SQL & "DtUltIntegracaoCTEEnt  = ISNULL(DtUltIntegracaoCTEEnt,'1900-01-01')," & Space(1)
            SQL = SQL & "DtUltIntegracaoCTESai  = ISNULL(DtUltIntegracaoCTESai,'1900-01-01')," & Space(1)
            SQL = SQL & "DtUltIntegracaoECF     = ISNULL(DtUltIntegracaoECF,'1900-01-01')" & Space(1)
            SQL = SQL & "FROM TORROREXGadGetCompetencia WITH (NOLOCK)" & Space(1)
            SQL = SQL & "WHERE  CaixaEntrada = ?" & Space(1)
            SQL = SQL & "AND    Ano = ?" & Space(1)
            SQL = SQL & "AND    Mes = ?" & Space(1)

            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
            cmd.Parameters.AddWithValue("@Ano", ANO)
            cmd.Parameters.AddWithValue("@Mes", MES)
            RS = cmd.ExecuteReader

            If RS.Read Then


                If Format(CDate(RS.Item(CampoUltimoCalculo)), "yyyy-MM-dd") = "1900-01-01" Then
                    RecalculaApuracao = True
                Else
                    If CDate(RS.Item(CampoUltimoCalculo.ToString.Trim)) < CDate(RS.Item("DtUltIntegracaoXMLEnt").ToString.Trim) _
                       Or CDate(RS.Item(CampoUltimoCalculo.ToString.Trim)) < CDate(RS.Item("DtUltIntegracaoXMLSai").ToString.Trim) _
                       Or CDate(RS.Item(CampoUltimoCalculo.ToString.Trim)) < CDate(RS.Item("DtUltIntegracaoNFEnt").ToString.Trim) _
                       Or CDate(RS.Item(CampoUltimoCalculo.ToString.Trim)) < CDate(RS.Item("DtUltIntegracaoNFSai").ToString.Trim) _
                       Or CDate(RS.Item(CampoUltimoCalculo.ToString.Trim)) < CDate(RS.Item("DtUltIntegracaoCTEEnt").ToString.Trim) _
                       Or CDate(RS.Item(CampoUltimoCalculo.ToString.Trim)) < CDate(RS.Item("DtUltIntegracaoCTESai").ToString.Trim) _
                       Or CDate(RS.Item(CampoUltimoCalculo.ToString.Trim)) < CDate(RS.Item("DtUltIntegracaoECF").ToString.Trim) Then
                        RecalculaApuracao = True
                        Dim MsgX As String
                        MsgX = "ATENÇÃO:" & vbNewLine
                        MsgX = MsgX & vbNewLine & "A partir da Competência " & MES & "/" & ANO & " será recalculado o Livro do ICMS pois houve re-importação de Documentos."
                        MsgBox(MsgX, MsgBoxStyle.Exclamation, "MENSAGEM")
                    End If
                End If
            End If
            RS.Close()

        Catch ex As Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            RecalculaApuracao = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            RecalculaApuracao = True
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    Public Function Calcular(ByVal SubFuncao As String) As Boolean
        Calcular = False
        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "EXEC PrTORROREXApuracaoICMS" & Space(1)
            SQL = SQL & "@Funcao = 'C'," & Space(1)
            SQL = SQL & "@SubFuncao = ?," & Space(1)
            SQL = SQL & "@CaixaEntrada = ?," & Space(1)
            SQL = SQL & "@Ano = ?," & Space(1)
            SQL = SQL & "@Mes = ?," & Space(1)
            SQL = SQL & "@Status = " & Funcoes.aspas("C") & Space(1)

            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@SubFuncao", SubFuncao)
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
            cmd.Parameters.AddWithValue("@Ano", ANO)
            cmd.Parameters.AddWithValue("@Mes", MES)
            cmd.CommandTimeout = 0
            cmd.ExecuteNonQuery()

            Calcular = True

        Catch ex As Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    Public Sub AlteraDataRecalculoApuracao()
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "UPDATE TORROREXGadGetCompetencia SET " & CampoUltimoCalculo & " = GETDATE()" & Space(1)
            SQL = SQL & "WHERE CaixaEntrada = ?" & Space(1)
            SQL = SQL & "AND Ano = ?" & Space(1)
            SQL = SQL & "AND Mes = ?" & Space(1)

            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
            cmd.Parameters.AddWithValue("@Ano", ANO)
            cmd.Parameters.AddWithValue("@Mes", MES)
            cmd.ExecuteNonQuery()

        Catch ex As Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    Public Function PegarCidadeZFM(ByVal CodigoCidadeSPED As String, ByVal UF As String) As String
        PegarCidadeZFM = ""
        Dim Dic As Dictionary(Of String, String) = New Dictionary(Of String, String)

        If UF = "SP" Then
            Dic.Add("1200104", "00105") 'Brasileia
            Dic.Add("1200203", "00107") 'Cruzeiro do Sul
            Dic.Add("1200252", "99998") 'Jurua
            Dic.Add("1302603", "00255") 'Manaus
            Dic.Add("1303536", "09841") 'Parintins AM
            Dic.Add("1303569", "09843") 'Pauiní
            Dic.Add("1304062", "09847") 'Rio Preto da Eva 
            Dic.Add("1600303", "00605") 'Macapa
            Dic.Add("1600600", "00615") 'Santana
            Dic.Add("1100106", "00001") 'Guajará Mirim
            Dic.Add("1400100", "00301") 'Boa Vista
            Dic.Add("1400159", "00307") 'Caracaraí
            Dic.Add("1400456", "00000") 'Normandia
        End If

        If UF = "RJ" Then
            Dic.Add("1200104", "00000003") 'Brasileia
            Dic.Add("1200203", "00000006") 'Cruzeiro do Sul
            Dic.Add("1200252", "00000007") 'Jurua
            Dic.Add("1302603", "00000243") 'Manaus
            Dic.Add("1303536", "00000259") 'Parintins AM
            Dic.Add("1303569", "00000261") 'Pauiní
            Dic.Add("1304062", "00000270") 'Rio Preto da Eva 
            Dic.Add("1600303", "00000307") 'Macapa
            Dic.Add("1600600", "00000316") 'Santana
            Dic.Add("1100106", "00007332") 'Guajará Mirim
            Dic.Add("1400100", "00007375") 'Boa Vista
            Dic.Add("1400159", "00007376") 'Caracaraí
            Dic.Add("1400456", "00000") 'Normandia
        End If

        If Dic.ContainsKey(CodigoCidadeSPED) Then PegarCidadeZFM = Dic.Item(CodigoCidadeSPED)

    End Function

End Class
