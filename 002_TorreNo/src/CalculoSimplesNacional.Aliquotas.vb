' Recomputes the general rate and total tax for each TORROREXImpostoSN row of one month and year,
' then writes them back. CalculaAliquotas loads the rows ordered by BaseCalculo and asks
' TabelaAnexo for the rate row that matches each row's Anexo and BaseCalculo. It subtracts the
' share of every tax whose Opcao field is filled, then issues one update per row. It uses the
' class's shared DB connection, cmd command and SQL string, opening the connection when closed and
' closing it in Finally. Errors are shown in a message box rather than raised.
Imports System.Data.OleDb

Partial Public Class CalculoSimplesNacional

#Region "Calculo Para Pró-labore"
#Region "Calculo de Aliquotas"

    Public Sub CalculaAliquotas(ByVal Ano As String, ByVal Mes As String)

        Try
            Dim Dados As New DataSet
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select * from TORROREXImpostoSN"
            SQL += " where Mes = ?"
            SQL += " and Ano = ?"
            SQL += " order by BaseCalculo"

            cmd.CommandTimeout = 0
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            ' OleDb parameters bind by position, so Mes must be added before Ano to match the
            ' order of the two placeholders.
            cmd.Parameters.AddWithValue("?", Mes)
            cmd.Parameters.AddWithValue("?", Ano)
            Dados.Clear()

            Dim da As New OleDbDataAdapter
            da.SelectCommand = cmd
            da.Fill(Dados, "TORROREXImpostoSN")
            cmd.Parameters.Clear()

            Dim Table As DataTable = Dados.Tables("TORROREXImpostoSN")

            For d As Integer = 0 To Table.Rows.Count - 1

                Dim OpcaoCOFINS As Object = Table.Rows(d).Item("OpcaoCOFINS")
                Dim OpcaoCSLL As Object = Table.Rows(d).Item("OpcaoCSLL")
                Dim OpcaoICMS As Object = Table.Rows(d).Item("OpcaoICMS")
                Dim OpcaoCPP As Object = Table.Rows(d).Item("OpcaoCPP")
                Dim OpcaoIRPJ As Object = Table.Rows(d).Item("OpcaoIRPJ")
                Dim OpcaoPIS As Object = Table.Rows(d).Item("OpcaoPIS")
                Dim OpcaoIPI As Object = Table.Rows(d).Item("OpcaoIPI")
                Dim OpcaoISS As Object = Table.Rows(d).Item("OpcaoISS")

                Dim BaseCalculo As Double = Table.Rows(d).Item("BaseCalculo")
                Dim Anexo As Object = Table.Rows(d).Item("Anexo")

                Dim Tabela As New DataSet
                ' When TabelaAnexo returns False the method leaves at once, so no row is saved,
                ' not even those already computed; Finally still closes the connection.
                If Not TabelaAnexo(Anexo, BaseCalculo, Tabela, Ano, Mes) Then Return

                ' The first row of the first returned table supplies both the full rate and the
                ' per-tax shares subtracted below.
                Dim ValorRetencao As Double = Tabela.Tables.Item(0).Rows(0).Item("Aliquota")
                Dim Aliquota As Double = ValorRetencao
                Dim Reter_AliquotaCOFINS As Double = 0

                ' A share is subtracted only when its Opcao value is non-empty and the running
                ' rate is still positive. For example, rate 10 with COFINS 3 and CSLL 8 selected
                ' gives 10-3=7, then 7-8=-1, and later shares are skipped.
                If Not (OpcaoCOFINS Is Nothing OrElse IsDBNull(OpcaoCOFINS) OrElse OpcaoCOFINS = "") And Aliquota > 0 Then
                    Aliquota = Aliquota - Tabela.Tables.Item(0).Rows(0).Item("COFINS")
                End If

                If Not (OpcaoCSLL Is Nothing OrElse IsDBNull(OpcaoCSLL) OrElse OpcaoCSLL = "") And Aliquota > 0 Then
                    Aliquota = Aliquota - Tabela.Tables.Item(0).Rows(0).Item("CSLL")
                End If

                If Not (OpcaoICMS Is Nothing OrElse IsDBNull(OpcaoICMS) OrElse OpcaoICMS = "") And Aliquota > 0 Then
                    Aliquota = Aliquota - Tabela.Tables.Item(0).Rows(0).Item("ICMS")
                End If

                If Not (OpcaoCPP Is Nothing OrElse IsDBNull(OpcaoCPP) OrElse OpcaoCPP = "") And Aliquota > 0 Then
                    Aliquota = Aliquota - Tabela.Tables.Item(0).Rows(0).Item("CPP")
                End If

                If Not (OpcaoIRPJ Is Nothing OrElse IsDBNull(OpcaoIRPJ) OrElse OpcaoIRPJ = "") And Aliquota > 0 Then
                    Aliquota = Aliquota - Tabela.Tables.Item(0).Rows(0).Item("IRPJ")
                End If

                If Not (OpcaoPIS Is Nothing OrElse IsDBNull(OpcaoPIS) OrElse OpcaoPIS = "") And Aliquota > 0 Then
                    Aliquota = Aliquota - Tabela.Tables.Item(0).Rows(0).Item("PIS")
                End If

                If Not (OpcaoIPI Is Nothing OrElse IsDBNull(OpcaoIPI) OrElse OpcaoIPI = "") And Aliquota > 0 Then
                    Aliquota = Aliquota - Tabela.Tables.Item(0).Rows(0).Item("IPI")
                End If

                If Not (OpcaoISS Is Nothing OrElse IsDBNull(OpcaoISS) OrElse OpcaoISS = "") And Aliquota > 0 Then
                    Aliquota = Aliquota - Tabela.Tables.Item(0).Rows(0).Item("ISS")
                End If

                ' Floors a rate that went negative on its last subtraction, so the -1 above
                ' becomes 0.
                If Aliquota < 0 Then Aliquota = 0

                ' Despite its name, this holds the row's total tax, the base times the remaining
                ' percentage; base 5000 at 4.5 gives 225.
                Reter_AliquotaCOFINS = BaseCalculo * (Aliquota / 100)

                ' Rounding to two places changes only the in-memory table; the loop below persists
                ' it.
                Table.Rows(d).Item("AliquotaGeral") = System.Math.Round(Aliquota, 2)
                Table.Rows(d).Item("ValorTotalImposto") = System.Math.Round(Reter_AliquotaCOFINS, 2)

            Next
            Table = Nothing

            'SALVANDO DADOS

            Dim Table2 As DataTable = Dados.Tables("TORROREXImpostoSN")
            If DB.State = ConnectionState.Closed Then DB.Open()

            For d As Integer = 0 To Table2.Rows.Count - 1

                SQL = "update TORROREXImpostoSN"
                ' Commas from a culture's decimal separator become points before the values are
                ' embedded in the SQL text via Funcoes.aspas.
                SQL += " set AliquotaGeral = " & Funcoes.aspas(Table2.Rows(d).Item("AliquotaGeral").ToString.Replace(",", "."))
                SQL += ", ValorTotalImposto = " & Funcoes.aspas(Table2.Rows(d).Item("ValorTotalImposto").ToString.Replace(",", "."))
                SQL += " where Mes = ?"
                SQL += " and Ano = ?"
                ' Rows are matched by month, year and BaseCalculo, so rows that share a base in
                ' the same period all receive whichever values are written last.
                SQL += " and BaseCalculo = " & Funcoes.aspas(Table2.Rows(d).Item("BaseCalculo").ToString.Replace(",", "."))

                cmd.CommandTimeout = 0
                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("?", Mes)
                cmd.Parameters.AddWithValue("?", Ano)
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

            Next
            Table2 = Nothing

        Catch ex As Exception
            ' Any failure, whether in loading, computing or saving, ends up here, and rows already
            ' updated stay updated.
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

#End Region
#End Region

End Class
