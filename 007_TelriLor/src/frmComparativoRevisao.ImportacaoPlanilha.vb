' Lets the user create a sample spreadsheet, load product rows into DataGridView1 from an Excel
' sheet or an XML picker form, and save the grid into the table EFDBufferProdutosComparativo for
' the comparison run. The template and save handlers share the form's DB connection and cmd
' command. Each opens DB only when it is closed and closes it in Finally. Loading must come before
' saving, because the save handler reads DataGridView1 by column name. Saving replaces the whole
' buffer table inside one transaction and inserts rows in batches of up to 100 per statement.
Imports System.Data.OleDb

Partial Public Class frmComparativoRevisao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a one-row template by selecting literal values with column aliases. The exported
    ''' headers are therefore the same column names that the save handler later reads from the grid.
    ''' </summary>
    Private Sub btnGerarTemplate_Click(sender As Object, e As EventArgs) Handles btnGerarTemplate.Click

        Dim PathArqExcel As String = ""

        sfd.FileName = ""
        sfd.DefaultExt = "XLS"
        sfd.Filter = "Planilha Excell|*.XLS*|CSV|*.CSV"

        If sfd.ShowDialog <> DialogResult.OK Then
            Exit Sub
        End If

        PathArqExcel = sfd.FileName

        If MsgBox("Gerar Planilha Excel com o Template Abaixo:" & vbCrLf & vbCrLf & PathArqExcel & vbCrLf & vbCrLf & "CONFIRMA ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim dts As New DataSet
        Dim dta As New OleDbDataAdapter
        Dim Sql As String = ""

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' The SELECT has no FROM clause, so it returns exactly one row. Every value is a text
            ' literal, and the decimals use a comma separator, like the sample sheet the user is
            ' expected to fill in.
            Sql = "SELECT"
            Sql += " Produto             = '1234567890',"
            Sql += " CB                  = '7898297560016',"
            Sql += " Descricao           = 'BOLA DE MEIA DE 40 GRAMAS',"
            Sql += " Capitulo            = '1001',"
            Sql += " Item                = '1090',"
            Sql += " Cl_SaidaCST         = '10',"
            Sql += " Cl_SaidaICMSAliqECF = '0,00',"
            Sql += " Cl_CSTIpi           = '51',"
            Sql += " Cl_Ipi              = '0,00',"
            Sql += " Cl_CSTPisSaida      = '01',"
            Sql += " Cl_AliqPisSaida     = '0,6500',"
            Sql += " Cl_CSTCofinsSaida   = '01',"
            Sql += " Cl_AliqCofinsSaida  = '3,0000',"
            Sql += " Cl_SaidaCSTECF      = '00',"
            Sql += " Cl_Reducao          = '000,00',"
            Sql += " Cl_SaidaICMSAliq    = '000,00',"
            Sql += " Cl_CEST             = '00.000.00'"

            cmd.CommandText = Sql
            dta.SelectCommand = cmd
            dta.Fill(dts, "Tabela")

            ' The result is bound to the grid and formatted before export, because ExportToExcel
            ' writes from DataGridView1 and not from the DataSet.
            DataGridView1.DataSource = dts
            DataGridView1.DataMember = "Tabela"

            FormataDataGridView()

            Funcoes.ExportToExcel(DataGridView1, PathArqExcel, False, False)

            ' Clears the grid after export so the sample row cannot be saved later as real data.
            LimpaGrids()

            MsgBox("Planilha Salva com Sucesso em: " & PathArqExcel)

        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Planilha Não Foi Salva.", MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' Closes the connection whenever it is open here, even if it was already open when the
            ' handler started.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Serves both import buttons and branches on the late-bound sender.name. FindString returns -1
    ''' when no item starts with the given text, and that value clears the selection instead of
    ''' raising an error.
    ''' </summary>
    Private Sub btnImportarPlanilha_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImportarPlanilha.Click, btnImportarXML.Click

        cmbCentralizadorPlanilha.SelectedIndex = cmbCentralizadorPlanilha.FindString("<COMERCIAL>")
        cmbCentralizadorFornecedor.SelectedIndex = cmbCentralizadorFornecedor.FindString("<COLECAO>")

        If cmbCaixaEntradaPlanilha.Text.Trim.Length = 0 Then
            MsgBox("Nenhuma Caixa de Entrada Selecionada!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        Dim PathArqExcel As String = ""
        ' The inbox text must contain a "|" separating code and name. Without it, the index (1)
        ' raises an exception before any import starts.
        Dim caiEntrada As String = cmbCaixaEntradaPlanilha.Text.Trim.Split(CChar("|"))(0).Trim
        Dim caiEntradaNome As String = cmbCaixaEntradaPlanilha.Text.Trim.Split(CChar("|"))(1).Trim
        ' lstBaseSPEDPlanilha is read at the combo's SelectedIndex, so its items must stay in the
        ' same order as the inbox combo's items.
        Dim bensDB As String = lstBaseSPEDPlanilha.Items(cmbCaixaEntradaPlanilha.SelectedIndex).ToString.Split(CChar("|"))(0).Trim
        Dim bensDBNome As String = lstBaseSPEDPlanilha.Items(cmbCaixaEntradaPlanilha.SelectedIndex).ToString.Split(CChar("|"))(1).Trim
        Dim dt As New DataTable

        If sender.name = "btnImportarXML" Then

            ' The XML branch shows the picker modally and then takes whatever table its Tabela
            ' property holds once it closes.
            Dim findxml As New frmRFDLerProdutosXML
            findxml.ShowDialog()
            dt = findxml.Tabela

        ElseIf sender.name = "btnImportarPlanilha" Then

            Dim stConnect As String
            Dim Msg As String

            PathArqExcel = ""

            ofd.FileName = ""
            ofd.DefaultExt = ""
            ofd.Filter = "Planilha Excel|*.XLS*"
            ' The grids are cleared before the file dialog opens. If the user cancels, dt stays
            ' empty and the grid is rebound with no columns.
            LimpaGrids()

            If ofd.ShowDialog = DialogResult.OK Then
                PathArqExcel = ofd.FileName
                Msg = "Deseja Importar para a Grid os Dados da Panilha como especificado:" & vbCrLf
                Msg += vbCrLf & "Origem: " & PathArqExcel
                Msg += vbCrLf & "Caixa Entrada: " & caiEntradaNome & " - " & caiEntrada
                Msg += vbCrLf & "Database: " & bensDBNome & " / " & bensDB
                Msg += vbCrLf & "Dados na Aba: [Plan1$]"
                Msg += vbCrLf & "Excel Versão: 2007"
                Msg += vbCrLf & vbCrLf & "Continua?"
                If MsgBox(Msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                    Exit Sub
                End If

                stConnect = Funcoes.RetornaProviderExcel(PathArqExcel)

                ' Reads every column of the sheet named Plan1. Whether the first row is treated as
                ' headers depends on the connection string returned by RetornaProviderExcel.
                Dim ADOxls As New OleDbDataAdapter("SELECT plan.* FROM [Plan1$] as plan", stConnect)
                Try
                    ' If the OleDb read fails, for example because no Excel provider is available,
                    ' the OpenXml importer is tried on the same dt. Only when that also fails is
                    ' its message rethrown and shown by the outer Catch, and the grid is still
                    ' rebound afterwards.
                    Try
                        ADOxls.Fill(dt)
                    Catch oEx As Exception
                        Try
                            Dim ObjTORROREXExcel As New TORROREXFuncoes.ExportarExcelUsingOpenXml
                            ObjTORROREXExcel.ImportExcel(dt, PathArqExcel, Nothing, Nothing)
                        Catch ext As Exception
                            Throw New Exception(ext.Message)
                        End Try
                    End Try
                Catch ex As Exception
                    MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
                End Try
            End If

        End If

        ' Setting DataSource to Nothing first lets Rows.Clear and Columns.Clear run on an unbound
        ' grid. This removes columns generated from the previous source before dt is bound.
        DataGridView1.DataSource = Nothing
        DataGridView1.Rows.Clear()
        DataGridView1.Columns.Clear()
        DataGridView1.DataSource = dt

        ' An empty table, left by a cancel or a failed read, has zero columns, so formatting is
        ' skipped.
        If Not DataGridView1.Columns.Count = 0 Then
            FormataDataGridView()
        End If

    End Sub

    Private Sub btnSalvarImportacao_Click(sender As Object, e As EventArgs) Handles btnSalvarImportacao.Click, btnSalvarImportacao2.Click

        If cmbCaixaEntradaPlanilha.Text.Trim.Length = 0 Then
            MsgBox("Nenhuma Caixa de Entrada Selecionada!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        If Me.DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Existem Dados na GRID para Serem Salvos!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        ' The first field of the list item is kept in banco, but the second field, untrimmed, is
        ' what gets stored in NomeDatabaseSPED and compared against existing rows.
        Dim banco As String = lstBaseSPEDPlanilha.Items(cmbCaixaEntradaPlanilha.SelectedIndex).ToString.Split(CChar("|"))(0)
        Dim caixa As String = lstBaseSPEDPlanilha.Items(cmbCaixaEntradaPlanilha.SelectedIndex).ToString.Split(CChar("|"))(1)

        If MsgBox("Deseja Salvar o Conteúdo da GRID para Processar Comparativo ? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim Sql As String = ""

        Dim jaExiste As Boolean
        Dim outroBanco As String
        Dim outraCaixaDeEntrada As String

        Dim dtr As OleDbDataReader = Nothing
        Dim trans As OleDbTransaction = Nothing

        Try

        If DB.State = ConnectionState.Closed Then
            DB.Open()
        End If

        jaExiste = False
        outroBanco = ""
        outraCaixaDeEntrada = ""

        ' Lists each distinct NomeDatabaseSPED already in the buffer, with the highest inbox Nome
        ' linked to it. NOLOCK reads do not wait on other writers.
        Sql = "SELECT distinct NomeDatabaseSPED,"
        Sql += " NomeOutraCaixaEntrada = (select max(Nome) from TORROREXCaixaEntrada e with (NOLOCK) where e.NomeDatabaseSPED = c.NomeDatabaseSPED )"
        Sql += " FROM EFDBufferProdutosComparativo c with (NOLOCK)"
        cmd.CommandText = Sql

        dtr = cmd.ExecuteReader()

        ' jaExiste becomes true if any row matches caixa. outroBanco keeps the last row that does
        ' not match. Both can be set, and then the warning about the other database takes
        ' precedence.
        Do While dtr.Read
            If dtr.Item("NomeDatabaseSPED").ToString.Trim = caixa Then
                jaExiste = True
            Else
                outroBanco = dtr.Item("NomeDatabaseSPED").ToString.Trim
                outraCaixaDeEntrada = dtr.Item("NomeOutraCaixaEntrada").ToString.Trim
            End If
        Loop
        dtr.Close()

        If outroBanco.Trim.Length <> 0 Then
            ' Answering No throws, and the Catch shows "Prossessamento Interrompido!". No
            ' transaction exists yet, so nothing is rolled back.
            If MsgBox("ATENÇÂO: Já Existe Salvo Conteudo Anteriormente Importado para " & outroBanco & "-" & outraCaixaDeEntrada & "." & vbCrLf & vbCrLf & "Deseja Prosseguir Apagando o Conteúdo Anterior?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Throw New Exception("Prossessamento Interrompido!")

        ElseIf jaExiste Then
            If MsgBox("ATENÇÂO: Já Existe Salvo Conteudo Anteriormente desta Caixa de Entrada." & vbCrLf & vbCrLf & "Deseja Prosseguir Apagando o Conteúdo Anterior?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Throw New Exception("Prossessamento Interrompido!")
        End If

        Dim msgErr As String = ""

        ProgressBar1.Visible = True
        ProgressBar1.Maximum = DataGridView1.Rows.Count

        ' The delete and every insert share one transaction, so any failure rolls back and leaves
        ' the previous buffer content intact. The delete has no WHERE clause, so it removes the
        ' rows of every database, not only this one.
        trans = DB.BeginTransaction()
        cmd.Transaction = trans

        Sql = "delete EFDBufferProdutosComparativo"
        cmd.Parameters.Clear()
        cmd.CommandText = Sql
        cmd.ExecuteNonQuery()

        Dim SqlInsertInitial As String
        Dim SqlInsertValues As String

        SqlInsertInitial = ""
        SqlInsertInitial = "insert EFDBufferProdutosComparativo ("
        SqlInsertInitial += "NomeDatabaseSPED,"
        SqlInsertInitial += "Produto,"
        SqlInsertInitial += "CB,"
        SqlInsertInitial += "descricao,"
        SqlInsertInitial += "capitulo,"
        SqlInsertInitial += "item,"
        SqlInsertInitial += "Cl_SaidaCST,"
        SqlInsertInitial += "Cl_SaidaICMSAliqECF,"
        SqlInsertInitial += "Cl_CSTIpi,"
        SqlInsertInitial += "Cl_Ipi,"
        SqlInsertInitial += "Cl_CSTPisSaida,"
        SqlInsertInitial += "Cl_AliqPisSaida,"
        SqlInsertInitial += "Cl_CSTCofinsSaida,"
        SqlInsertInitial += "Cl_AliqCofinsSaida,"
        SqlInsertInitial += "Cl_SaidaCSTECF,"
        SqlInsertInitial += "Cl_Reducao,"
        SqlInsertInitial += "Cl_SaidaICMSAliq,"
        SqlInsertInitial += "Cl_CEST"
        SqlInsertInitial += ")"

        SqlInsertValues = ""

        Dim linhasLote As Integer = 0

        For i As Integer = 0 To Me.DataGridView1.Rows.Count - 1

            ProgressBar1.Value = i + 1
            ' DoEvents repaints the progress bar, but it also lets other UI events run between
            ' rows while the transaction is open.
            System.Windows.Forms.Application.DoEvents()

            ' Despite its name, ProdutoExiste marks a rejected row. Produto longer than 25, CB
            ' longer than 14 or descricao longer than 120 characters after trimming is listed in
            ' msgErr and skipped. A cell whose Value is Nothing raises an error on ToString, which
            ' aborts the run and rolls it back.
            Dim ProdutoExiste As Boolean = False
            If Me.DataGridView1.Rows(i).Cells("Produto").Value.ToString.Trim.Length > 25 Then
                msgErr += "Produto " & Me.DataGridView1.Rows(i).Cells("Produto").Value.ToString.Trim & " com tamanho maior que 25 caracteres" & vbCrLf
                ProdutoExiste = True
            End If
            If Me.DataGridView1.Rows(i).Cells("CB").Value.ToString.Trim.Length > 14 Then
                msgErr += "CB " & Me.DataGridView1.Rows(i).Cells("CB").Value.ToString.Trim & " com tamanho maior que 14 caracteres" & vbCrLf
                ProdutoExiste = True
            End If
            If Me.DataGridView1.Rows(i).Cells("descricao").Value.ToString.Trim.Length > 120 Then
                msgErr += "Descricao " & Me.DataGridView1.Rows(i).Cells("descricao").Value.ToString.Trim & " com tamanho maior que 120 caracteres" & vbCrLf
                ProdutoExiste = True
            End If

            If Not ProdutoExiste Then

                'Seguir no INSERT
                SqlInsertValues += "(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                ' OleDb parameters are positional. The 18 placeholders must be added in exactly
                ' the column order of SqlInsertInitial, starting with caixa for NomeDatabaseSPED.
                cmd.Parameters.AddWithValue("?", caixa)
                cmd.Parameters.AddWithValue("?", Me.DataGridView1.Rows(i).Cells("Produto").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("?", Me.DataGridView1.Rows(i).Cells("CB").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("?", Me.DataGridView1.Rows(i).Cells("descricao").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("?", Me.DataGridView1.Rows(i).Cells("capitulo").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("?", Me.DataGridView1.Rows(i).Cells("item").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("?", Me.DataGridView1.Rows(i).Cells("Cl_SaidaCST").Value.ToString.Trim)
                ' The rate and reduction columns pass through ValorDecimal, so a value that
                ' SQLDecimal reports as NULL is stored as a database null.
                cmd.Parameters.AddWithValue("?", ValorDecimal(Me.DataGridView1.Rows(i).Cells("Cl_SaidaICMSAliqECF").Value.ToString.Trim))
                cmd.Parameters.AddWithValue("?", Me.DataGridView1.Rows(i).Cells("Cl_CSTIpi").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("?", ValorDecimal(Me.DataGridView1.Rows(i).Cells("Cl_Ipi").Value.ToString.Trim))
                cmd.Parameters.AddWithValue("?", Me.DataGridView1.Rows(i).Cells("Cl_CSTPisSaida").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("?", ValorDecimal(Me.DataGridView1.Rows(i).Cells("Cl_AliqPisSaida").Value.ToString.Trim))
                cmd.Parameters.AddWithValue("?", Me.DataGridView1.Rows(i).Cells("Cl_CSTCofinsSaida").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("?", ValorDecimal(Me.DataGridView1.Rows(i).Cells("Cl_AliqCofinsSaida").Value.ToString.Trim))
                cmd.Parameters.AddWithValue("?", Me.DataGridView1.Rows(i).Cells("Cl_SaidaCSTECF").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("?", ValorDecimal(Me.DataGridView1.Rows(i).Cells("Cl_Reducao").Value.ToString.Trim))
                cmd.Parameters.AddWithValue("?", ValorDecimal(Me.DataGridView1.Rows(i).Cells("Cl_SaidaICMSAliq").Value.ToString.Trim))
                cmd.Parameters.AddWithValue("?", Me.DataGridView1.Rows(i).Cells("Cl_CEST").Value.ToString.Trim)

                ' After 100 accepted rows, one multi-row insert runs with their 1,800 parameters,
                ' and the list and parameters are reset. Otherwise a comma is appended to the
                ' list. For example, 250 valid rows give two 100-row statements, and the remaining
                ' 50 are written after the loop.
                linhasLote += 1
                If linhasLote = 100 Then
                    Sql = SqlInsertInitial & " values " & SqlInsertValues
                    cmd.CommandText = Sql
                    cmd.ExecuteNonQuery()
                    cmd.Parameters.Clear()
                    SqlInsertValues = ""
                    linhasLote = 0
                Else
                    SqlInsertValues += ","
                End If
            End If

        Next

        ' A non-empty remainder always ends with a trailing comma, which Mid removes. When the
        ' accepted count is an exact multiple of 100, the remainder is empty and no extra insert
        ' runs.
        If SqlInsertValues.Trim.Length <> 0 Then
            'Retirar Última Virgula e Dar caminho do INSERT
            SqlInsertValues = Mid(SqlInsertValues, 1, SqlInsertValues.Trim.Length - 1)
            Sql = SqlInsertInitial & " values " & SqlInsertValues
            cmd.CommandText = Sql
            cmd.ExecuteNonQuery()
        End If
        ' Parameters are cleared before commit so the shared cmd starts clean on its next use.
        cmd.Parameters.Clear()
        trans.Commit()

        Dim Msg As String = ""
        If msgErr.Trim.Length = 0 Then
            Msg = "Dados Inseridos com Sucesso"
        Else
            Msg = "Dados Inseridos Exceto os Itens abaixo com Erro:" & vbCrLf & vbCrLf & msgErr
        End If
        MsgBox(Msg, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")

        Catch ex As Exception
            ' Rollback runs only when a transaction was started and still has a connection. After
            ' Commit its Connection is Nothing, so a later error does not try to roll back
            ' committed work.
            If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
                trans.Rollback()
            End If
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' The transaction is detached from the shared cmd so later commands on DB do not carry
            ' a finished transaction.
            cmd.Transaction = Nothing
            If dtr IsNot Nothing AndAlso Not dtr.IsClosed Then
                dtr.Close()
            End If
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Turns cell text into a parameter value through Funcoes.SQLDecimal. A "NULL" result, in any
    ''' letter case, becomes DBNull. Any other result is passed as the trimmed literal string, and
    ''' the provider converts it to the column type.
    ''' </summary>
    Private Function ValorDecimal(ByVal valor As String) As Object
        Dim literal As String = Funcoes.SQLDecimal(valor).Trim
        If String.Equals(literal, "NULL", StringComparison.OrdinalIgnoreCase) Then
            Return DBNull.Value
        End If
        Return literal
    End Function

End Class
