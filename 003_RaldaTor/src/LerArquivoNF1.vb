''' <summary>
''' Builds one DataTable per record type of the NF1 model (10, 20, 30, 40, 50, 60 and 90) and fills
''' them from the stored records of a single reception, exposing the result through the public
''' DataSet. All work runs in the constructor. It first reads the RFDLayOut rows to learn how many
''' field columns each type needs, then reads the pipe-delimited RFDRegistros rows and copies their
''' fields into the matching table by position. Errors are shown in a message box instead of being
''' thrown, so the caller can receive a DataSet with no tables.
''' </summary>
Public Class LerArquivoNF1

    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Private DB As New OleDb.OleDbConnection
    Private cmd As New OleDb.OleDbCommand
    Private RS As OleDb.OleDbDataReader
    Private SQL As String
    ''' <summary>
    ''' Tables are added only after both queries finish, so any error leaves this DataSet without
    ''' the record tables.
    ''' </summary>
    Public DataSet As New DataSet

    Public Sub New(ByVal Identificacao As String, ByVal NroFabricacao As String, ByVal DataMovimento As String, ByVal DataMovimentoAte As String, ByVal SeqRecepcao As Integer)
        DB.ConnectionString = My.Settings.ConnectionStringDB
        cmd.Connection = DB
        If DB.State = ConnectionState.Closed Then DB.Open()

        Dim j As Integer
        Dim Cabecalho As String = ""
        ' Index 0 of these arrays is left unused and layout rows are stored from index 1, so
        ' UBound equals the number of layout rows read; with none it is 0 and no field columns are
        ' built.
        Dim Tipo(0) As String
        Dim Coluna(0) As String
        Dim Descricao(0) As String
        Dim Tamanho(0) As String
        Dim Inicio(0) As String
        Dim Fim(0) As String
        Dim Formato(0) As String
        Dim Mascara(0) As String

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select * from RFDLayOut (nolock)"
            SQL = SQL & " where modelo = " & Funcoes.aspas("NF1")
            SQL = SQL & " order by Tipo,Coluna"
            cmd.Connection = DB
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            j = 0
            ' The order by Tipo, Coluna makes each type's fields arrive in column order, and every
            ' row grows all eight arrays by one element.
            Do While RS.Read
                j = j + 1
                ReDim Preserve Tipo(j)
                ReDim Preserve Coluna(j)
                ReDim Preserve Descricao(j)
                ReDim Preserve Tamanho(j)
                ReDim Preserve Inicio(j)
                ReDim Preserve Fim(j)
                ReDim Preserve Formato(j)
                ReDim Preserve Mascara(j)
                Tipo(j) = RS("Tipo").ToString.Trim
                Coluna(j) = RS("Coluna").ToString.Trim
                Descricao(j) = StrConv(RS("Descricao").ToString.Trim, VbStrConv.ProperCase)
                Tamanho(j) = RS("Tamanho").ToString.Trim
                Inicio(j) = RS("Inicio").ToString.Trim
                Fim(j) = RS("fim").ToString.Trim
                Formato(j) = RS("Formato").ToString.Trim
                Mascara(j) = RS("Mascara").ToString.Trim
            Loop
            RS.Close()

            Dim dtR10 As New DataTable("R10")
            Dim dtR20 As New DataTable("R20")
            Dim dtR30 As New DataTable("R30")
            Dim dtR40 As New DataTable("R40")
            Dim dtR50 As New DataTable("R50")
            Dim dtR60 As New DataTable("R60")
            Dim dtR90 As New DataTable("R90")
            Dim i As Integer
            Dim Campo As String
            ' Each layout row of a listed type adds one generic column to that type's table, so a
            ' type with three layout rows gets c1, c2 and c3; other type codes are ignored.
            For i = 1 To UBound(Tipo)
                Select Case Tipo(i)
                    Case "10"
                        ' The count plus one is turned into text, so a table with 2 columns gets
                        ' "c3" next.
                        Campo = "c" & Trim(dtR10.Columns.Count + 1)
                        dtR10.Columns.Add(Campo)
                    Case "20"
                        Campo = "c" & Trim(dtR20.Columns.Count + 1)
                        dtR20.Columns.Add(Campo)
                    Case "30"
                        Campo = "c" & Trim(dtR30.Columns.Count + 1)
                        dtR30.Columns.Add(Campo)
                    Case "40"
                        Campo = "c" & Trim(dtR40.Columns.Count + 1)
                        dtR40.Columns.Add(Campo)
                    Case "50"
                        Campo = "c" & Trim(dtR50.Columns.Count + 1)
                        dtR50.Columns.Add(Campo)
                    Case "60"
                        Campo = "c" & Trim(dtR60.Columns.Count + 1)
                        dtR60.Columns.Add(Campo)
                    Case "90"
                        Campo = "c" & Trim(dtR90.Columns.Count + 1)
                        dtR90.Columns.Add(Campo)
                End Select
            Next

            ' SeqRegistro and NF come after the field columns, so record fields written by index
            ' fill positions 0 to n-1 and these two follow them.
            dtR10.Columns.Add("SeqRegistro")
            dtR20.Columns.Add("SeqRegistro")
            dtR30.Columns.Add("SeqRegistro")
            dtR40.Columns.Add("SeqRegistro")
            dtR50.Columns.Add("SeqRegistro")
            dtR60.Columns.Add("SeqRegistro")
            dtR90.Columns.Add("SeqRegistro")

            dtR10.Columns.Add("NF")
            dtR20.Columns.Add("NF")
            dtR30.Columns.Add("NF")
            dtR40.Columns.Add("NF")
            dtR50.Columns.Add("NF")
            dtR60.Columns.Add("NF")
            dtR90.Columns.Add("NF")

            Dim drR10 As DataRow
            drR10 = dtR10.NewRow
            Dim Proximo As String

            ' OleDb binds the ? markers by position, not by name, so the AddWithValue calls must
            ' stay in this order.
            SQL = "select * from RFDRegistros (nolock)"
            SQL = SQL & " where identificacao = ?"
            SQL = SQL & " and   Modelo = " & Funcoes.aspas("NF1")
            SQL = SQL & " and   NroFabricacao = ?"
            SQL = SQL & " and   DataMovimento = ?"
            SQL = SQL & " and   DataMovimentoAte = ?"
            SQL = SQL & " and   SeqRecepcao   = ?"
            SQL = SQL & " order by SeqRegistro"
            cmd.Connection = DB
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            ' If substitutes an empty string when the argument is Nothing.
            cmd.Parameters.AddWithValue("@Identificacao", If(Identificacao, ""))
            cmd.Parameters.AddWithValue("@NroFabricacao", If(NroFabricacao, ""))
            ' CDate parses with the current culture and throws on text that is not a date, which
            ' the general handler reports; the value is then sent as a yyyy/MM/dd string.
            cmd.Parameters.AddWithValue("@DataMovimento", Format(CDate(DataMovimento), "yyyy/MM/dd"))
            cmd.Parameters.AddWithValue("@DataMovimentoAte", Format(CDate(DataMovimentoAte), "yyyy/MM/dd"))
            cmd.Parameters.AddWithValue("@SeqRecepcao", SeqRecepcao)
            RS = cmd.ExecuteReader
            Dim Arq() As String
            Do While RS.Read
                ' The first pipe-separated part is the record type code that picks the target
                ' table.
                Arq = RS("Registro").ToString.Split("|"c)
                Proximo = Arq(0)
                Select Case Proximo
                    Case "10" : drR10 = dtR10.NewRow
                    ' The sixth part of a type 20 record is kept and written to NF on it and on
                    ' every later record until the next type 20; records before the first type 20
                    ' get an empty NF.
                    Case "20" : drR10 = dtR20.NewRow : Cabecalho = Arq(5).Trim
                    Case "30" : drR10 = dtR30.NewRow
                    Case "40" : drR10 = dtR40.NewRow
                    Case "50" : drR10 = dtR50.NewRow
                    Case "60" : drR10 = dtR60.NewRow
                    Case "90" : drR10 = dtR90.NewRow
                    ' Records with an unknown type code are skipped entirely.
                    Case Else : Continue Do
                End Select

                ' Parts go into columns by position, so "20|A|B" sets c1 to "20", c2 to "A" and c3
                ' to "B"; a record with more parts than the table has columns throws.
                For i = 0 To UBound(Arq)
                    drR10(i) = Arq(i)
                Next

                drR10("SeqRegistro") = RS("SeqRegistro")
                drR10("NF") = Cabecalho
                ' A row from NewRow must be added to the same table that created it, so this
                ' repeats the first selection.
                Select Case Proximo
                    Case "10" : dtR10.Rows.Add(drR10)
                    Case "20" : dtR20.Rows.Add(drR10)
                    Case "30" : dtR30.Rows.Add(drR10)
                    Case "40" : dtR40.Rows.Add(drR10)
                    Case "50" : dtR50.Rows.Add(drR10)
                    Case "60" : dtR60.Rows.Add(drR10)
                    Case "90" : dtR90.Rows.Add(drR10)
                End Select

            Loop
            RS.Close()

            ' The tables go in a fixed order, R10 at index 0 through R90 at index 6, and can also
            ' be reached by name.
            DataSet.Tables.Add(dtR10)
            DataSet.Tables.Add(dtR20)
            DataSet.Tables.Add(dtR30)
            DataSet.Tables.Add(dtR40)
            DataSet.Tables.Add(dtR50)
            DataSet.Tables.Add(dtR60)
            DataSet.Tables.Add(dtR90)

        Catch ex As OleDb.OleDbException
            ' OleDbException is caught before the general Exception, so database errors get the
            ' database prefix.
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' The connection is closed whether the loading succeeded or failed.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

End Class
