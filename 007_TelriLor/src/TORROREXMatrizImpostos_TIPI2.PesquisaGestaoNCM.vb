' Added to bring the form into the build: the search of the NCM change records that the export
' of the template calls and no file holds.
Partial Public Class TORROREXMatrizImpostos_TIPI2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads EFDGestaoNCM into dgvEFDGestaoNCM under the column names that SalvarEFDGestaoNCM reads
    ''' back (EAN, REFERENCIAL_DE, REFERENCIAL_PARA, DATA_INICIO, DATA_FIM), so an exported sheet
    ''' can be imported again. Filtro, when given, narrows the rows to one EAN.
    ''' </summary>
    Private Sub Pesquisa_EFDMatrizGestaoNCM(ByVal Tipo As String, ByVal Filtro As String)
        Dim Cn As New OleDb.OleDbConnection
        Dim oCMD As New OleDb.OleDbCommand
        Dim DA As New OleDb.OleDbDataAdapter
        Dim DT As New DataTable
        Dim vSQL As String
        Try
            Cn.ConnectionString = Diversos.ConnectionStringDB2
            oCMD.Connection = Cn
            If Cn.State = ConnectionState.Closed Then Cn.Open()
            vSQL = "SELECT EAN,"
            vSQL += " REFERENCIAL_DE = ProdutoReferencialSPED_Ant,"
            vSQL += " REFERENCIAL_PARA = ProdutoReferencialSPED,"
            vSQL += " DATA_INICIO = CONVERT(VARCHAR(10), DataInicioVigencia, 103),"
            vSQL += " DATA_FIM = CONVERT(VARCHAR(10), DataFimVigencia, 103)"
            vSQL += " FROM EFDGestaoNCM WITH (NOLOCK)"
            If Filtro.Trim.Length <> 0 Then
                vSQL += " WHERE EAN = " & Parametro(oCMD, Filtro.Trim)
            End If
            vSQL += " ORDER BY EAN, DataInicioVigencia"
            oCMD.CommandText = vSQL
            DA.SelectCommand = oCMD
            DA.Fill(DT)
            Me.dgvEFDGestaoNCM.DataSource = DT
            Call FormataDataGridView(Me.dgvEFDGestaoNCM)
        Catch OleDbEx As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & OleDbEx.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch Ex As Exception
            MsgBox("Mensagem: " & Ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If Cn.State = System.Data.ConnectionState.Open Then Cn.Close()
        End Try
    End Sub
End Class
