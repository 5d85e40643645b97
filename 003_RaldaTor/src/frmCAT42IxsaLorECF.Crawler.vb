Partial Public Class frmCAT42IxsaLorECF

    Partial Public Class CrawlerFile

        ''' <summary>
        ''' Reads an EFD file as the PVA keeps it (0000, 0200, C400, C405, C460, C470) and writes one
        ''' row per C470 item of the ECF coupons into CAT42_ECF, in the columns the SAT spreadsheet
        ''' also fills. A C460 without items writes nothing.
        ''' </summary>
        Public Sub CrawlerPVA3(ByVal NomeArquivo As String, ByVal CaixaEntrada As String, ByRef lblMsg As System.Windows.Forms.ToolStripStatusLabel,
                               ByRef cnn As OleDb.OleDbConnection, ByRef txtLOG As System.Windows.Forms.TextBox)

            Dim linhas() As String = System.IO.File.ReadAllLines(NomeArquivo, System.Text.Encoding.Default)
            Dim Itens As List(Of String()) = LerItensPVA(linhas)

            GravaLOG_ECF("Passo 2: Gravando " + Itens.Count.ToString + " Itens de Cupons ECF...", txtLOG)
            GravarItens(Itens, CaixaEntrada, lblMsg, cnn)
            QtdeItensLidos = Itens.Count
            GravaLOG_ECF("Itens Gravados: " + QtdeItensLidos.ToString, txtLOG)

        End Sub

        ''' <summary>
        ''' Reads the sheet Plan1 of the workbook; its columns must be the ones listed in Colunas,
        ''' in that order. Each row becomes one item row of CAT42_ECF.
        ''' </summary>
        Public Sub CrawlerSATXLS(ByVal NomeArquivo As String, ByVal CaixaEntrada As String, ByRef lblMsg As System.Windows.Forms.ToolStripStatusLabel,
                                 ByRef cnn As OleDb.OleDbConnection, ByRef txtLOG As System.Windows.Forms.TextBox)

            Dim Planilha As New DataTable
            Dim cnnExcel As New OleDb.OleDbConnection(TORROREXFuncoes.TORROREXMonitorFuncoes.RetornaProviderExcel(NomeArquivo))
            Try
                cnnExcel.Open()
                Dim da As New OleDb.OleDbDataAdapter("select * from [Plan1$]", cnnExcel)
                da.Fill(Planilha)
            Finally
                If cnnExcel.State = ConnectionState.Open Then cnnExcel.Close()
            End Try

            Dim Nomes() As String = Colunas.Split("|"c)
            If Planilha.Columns.Count < Nomes.Length Then
                Throw New Exception("A Planilha Possui " + Planilha.Columns.Count.ToString + " Colunas, São Esperadas " + Nomes.Length.ToString)
            End If
            For i As Integer = 0 To Nomes.Length - 1
                If Planilha.Columns(i).ColumnName.Trim.ToUpper <> Nomes(i).Trim.ToUpper Then
                    Throw New Exception("Coluna " + (i + 1).ToString + " da Planilha deveria ser " + Nomes(i).Trim + " e é " + Planilha.Columns(i).ColumnName)
                End If
            Next

            Dim Itens As New List(Of String())
            For Each Linha As DataRow In Planilha.Rows
                Dim Valores(Nomes.Length - 1) As String
                For i As Integer = 0 To Nomes.Length - 1
                    Valores(i) = Linha(i).ToString.Trim
                Next
                ' A row without a number (blank lines at the end of the sheet) is skipped.
                If Valores(8).Length = 0 And Valores(12).Length = 0 Then Continue For
                Itens.Add(Valores)
            Next

            GravaLOG_ECF("Passo 2: Gravando " + Itens.Count.ToString + " Itens de SAT...", txtLOG)
            GravarItens(Itens, CaixaEntrada, lblMsg, cnn)
            QtdeItensLidos = Itens.Count
            GravaLOG_ECF("Itens Gravados: " + QtdeItensLidos.ToString, txtLOG)

        End Sub

        ''' <summary>
        ''' One String() per C470, in the order of Colunas (FILIAL ... NCM). Fields are split on "|",
        ''' so index 1 is the record code.
        ''' </summary>
        Public Function LerItensPVA(ByVal linhas() As String) As List(Of String())

            Dim Itens As New List(Of String())
            Dim NCMProduto As New Dictionary(Of String, String)
            Dim NumeroCFe As String = ""
            Dim CPF_CNPJ As String = ""
            Dim ECF_CX As String = ""

            For Each linhaBruta As String In linhas
                Dim linha As String = linhaBruta.Trim
                If linha.Length < 6 Then Continue For
                Dim c() As String = linha.Split("|"c)

                Select Case c(1)
                    Case "0000"
                        ' |0000|COD_VER|COD_FIN|DT_INI|DT_FIN|NOME|CNPJ|
                        DT_Periodo = Mid(c(4), 5, 4) + Mid(c(4), 3, 2)
                        CNPJ_Contribuinte = c(7)
                    Case "0200"
                        ' |0200|COD_ITEM|DESCR_ITEM|COD_BARRA|COD_ANT_ITEM|UNID_INV|TIPO_ITEM|COD_NCM|
                        If Not NCMProduto.ContainsKey(c(2)) Then NCMProduto.Add(c(2), c(8))
                    Case "C400"
                        ' |C400|COD_MOD|ECF_MOD|ECF_FAB|ECF_CX|
                        Modelo = c(2)
                        NroFabricacao = c(4)
                        ECF_CX = c(5)
                    Case "C405"
                        ' |C405|DT_DOC|CRO|CRZ|NUM_COO_FIN|GT_FIN|VL_BRT|
                        DATA_Emissao = c(2)
                    Case "C460"
                        ' |C460|COD_MOD|COD_SIT|NUM_DOC|DT_DOC|VL_DOC|VL_PIS|VL_COFINS|CPF_CNPJ|NOM_ADQ|
                        Numero = c(4)
                        If c.Length > 5 AndAlso c(5).Length <> 0 Then DATA_Emissao = c(5)
                        CPF_CNPJ = If(c.Length > 9, c(9), "")
                        Sequencial = 0
                    Case "C470"
                        ' |C470|COD_ITEM|QTD|QTD_CANC|UNID|VL_ITEM|CST_ICMS|CFOP|ALIQ_ICMS|VL_PIS|VL_COFINS|
                        Sequencial += 1
                        Dim Qtd As Double = Val(c(3).Replace(",", ".")) - Val(c(4).Replace(",", "."))
                        Dim Total As Double = Val(c(6).Replace(",", "."))
                        Dim Unit As Double = If(Qtd <> 0, Total / Qtd, 0)
                        Dim NCM As String = ""
                        NCMProduto.TryGetValue(c(2), NCM)
                        Itens.Add(New String() {
                            ECF_CX, DT_Periodo, CNPJ_Contribuinte, "", CPF_CNPJ, DATA_Emissao, NroFabricacao, Modelo, Numero, "", "",
                            Sequencial.ToString, c(2), Qtd.ToString(System.Globalization.CultureInfo.InvariantCulture),
                            Math.Round(Unit, 6).ToString(System.Globalization.CultureInfo.InvariantCulture), "0",
                            Total.ToString(System.Globalization.CultureInfo.InvariantCulture), c(8), c(7), "", If(NCM, "")})
                End Select
            Next

            Return Itens

        End Function

        ''' <summary>
        ''' Inserts the rows in one transaction on the given connection, which it opens when closed.
        ''' </summary>
        Private Sub GravarItens(ByVal Itens As List(Of String()), ByVal CaixaEntrada As String,
                                ByRef lblMsg As System.Windows.Forms.ToolStripStatusLabel, ByRef cnn As OleDb.OleDbConnection)

            If cnn.State = ConnectionState.Closed Then cnn.Open()

            Dim Nomes() As String = Colunas.Split("|"c)
            If Nomes.Length < 21 Then
                Nomes = "FILIAL|DT_PERIODO|EMITENTE|COD_ESTAB|DESTINATARIO|DATA_EMISSAO|ECF_NR|MODELO|NUMERO|SERIE|CHAVENFE|ITEM|ID_CODIGOPRODUTO|QTD|UNIT|VL_DESC|VL_TOTALITEM|CFOP|CST|NBM|NCM".Split("|"c)
            End If

            Dim sql As String = "INSERT INTO CAT42_ECF (CaixaEntrada"
            For Each n As String In Nomes
                sql += ", " + n.Trim
            Next
            sql += ") VALUES (?" + String.Concat(Enumerable.Repeat(", ?", Nomes.Length)) + ")"

            Dim tran As OleDb.OleDbTransaction = cnn.BeginTransaction()
            Dim cmd As New OleDb.OleDbCommand(sql, cnn, tran)
            Try
                For i As Integer = 0 To Itens.Count - 1
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
                    For j As Integer = 0 To Nomes.Length - 1
                        cmd.Parameters.AddWithValue("@" + Nomes(j).Trim, Itens(i)(j))
                    Next
                    cmd.ExecuteNonQuery()
                    If i Mod 100 = 0 Then
                        lblMsg.Text = "Mensagem: " + (i + 1).ToString + "/" + Itens.Count.ToString
                        System.Windows.Forms.Application.DoEvents()
                    End If
                Next
                tran.Commit()
            Catch
                tran.Rollback()
                Throw
            End Try

        End Sub

    End Class

End Class
