' Three button handlers act on the month and year chosen in txtCompetencia and on the rows
' selected in DataGridView1, and each one first refuses to run while OperacaoProibida is True. The
' Can-T handler runs an adjustment procedure for the whole month and then revalidates every
' pending ECF for each day in the period. The product handler rewrites ProdutoEmitente links in
' the database, row by row. The quantity handler only edits grid cells and sets FlagSalvar,
' leaving the saving for later. The two database handlers share DB, cmd and SQL: each opens the
' connection if it is closed and closes it in Finally.
Imports System.Data.OleDb

Partial Public Class frmTurboSpedImpMovDOC
    Inherits System.Windows.Forms.Form

    Private Sub btnAssumirDifCanT_Click(sender As Object, e As EventArgs) Handles btnAssumirDifCanT.Click

        Dim Msg As String
        If OperacaoProibida = True Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Msg = "ATENÇÃO 1:" & vbCrLf
        Msg &= vbCrLf & "Ao Executar Esta Função TODAS AS ECFs em QUALQUER DIA que estão em Intervenção com este Erro, serão Corrigidos e não apenas a ECF/DIA que figura na combo de erros!" & vbCrLf

        Msg &= vbCrLf & "ATENÇÃO 2" & vbCrLf
        Msg &= vbCrLf & "O Botão de assumir 'Diferença como Can-T' ajusta valores errados do E13 com relação ao E15 assumindo que o valor do E12 esta correto com o E15."
        Msg &= vbCrLf & vbCrLf & "Se o valor do E12 estiver errado em relação ao E15 e totalizadores corretos do E13 este botão não irá assumir a difererença."
        Msg &= vbCrLf & "Se for este o caso, faça a correção do Valor no E12 e re-importe os arquivos novamente, para que eventuais diferenças possam ser ajustadas por esta funcionaldiade."
        Msg &= vbCrLf & vbCrLf & "Confirma ?"
        If MsgBox(Msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim Da As OleDbDataAdapter

        Dim DateInicio As String
        Dim DateFim As String

        Dim Data As String

        Dim TabelaECF As DataTable

        Dim Ano As String
        Dim Mes As String

        Dim DiaF As Integer

        Try

            ' The connection is opened only when it is closed, and the Finally block closes it on
            ' every exit path, so a click always leaves DB closed.
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' Both values are zero-padded strings, so month 3 becomes "03". Val turns them back
            ' into numbers for the procedure parameters, and the padded text builds the yyyy-MM-dd
            ' day string further down.
            Mes = Format(txtCompetencia.Value.Month, "00")
            Ano = Format(txtCompetencia.Value.Year, "0000")

            Me.Cursor = Cursors.WaitCursor
            lblStatus.Text = "Ajustando Diferenças dos Totalizadores Agregados ..."
            lblStatus.Visible = True
            ' The work runs on the UI thread, so DoEvents is what lets the label and the cursor
            ' repaint before the long call blocks.
            Application.DoEvents()

            ' @DataEspecifica and @NroFabricacao are NULL, so the adjustment is not limited to one
            ' day or one equipment. This matches the warning that every ECF on any day is
            ' corrected.
            SQL = "Exec PrTurboSPEDSalvarECF "
            SQL &= "@CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
            SQL &= "@DataEspecifica = NULL,"
            SQL &= "@NroFabricacao = NULL,"
            SQL &= "@Ano = " & Val(Ano) & ","
            SQL &= "@Mes = " & Val(Mes) & ","
            SQL &= "@UsuarioImpSPED = " & Funcoes.aspas(UsuarioLogin.Trim) & ","
            SQL &= "@AjustaCANT = 'S'"

            cmd.CommandText = SQL
            ' A CommandTimeout of 0 means the command waits with no time limit. It is set again
            ' before the SELECT because cmd is shared by every statement here.
            cmd.CommandTimeout = 0
            cmd.ExecuteNonQuery()

            DateInicio = ""
            DateFim = ""

            ' DefineRangeDatas receives both strings, and the day loop then reads them through Val
            ' as its first and last day numbers.
            DefineRangeDatas(DateInicio, DateFim)

            TabelaECF = New DataTable
            Da = New OleDbDataAdapter


            lblStatus.Visible = True
            ProgressBar1.Visible = True

            lblStatus.Text = "Inventariando ECFs do Período..."
            Application.DoEvents()
            TabelaECF.Clear()

            ' Only equipment with Status 'N' rows for this CaixaEntrada, year and month is
            ' revalidated, and DISTINCT makes each ECF_FAB appear once. The NOLOCK hint reads
            ' without taking shared locks.
            SQL = " select distinct ECF_FAB from Buffer_c400 (nolock) "
            SQL &= " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " and Ano = " & Val(Ano)
            SQL &= " and Mes = " & Val(Mes)
            SQL &= " and Status = 'N'"

            cmd.CommandTimeout = 0
            cmd.CommandText = SQL

            ' The adapter reuses the shared cmd, which already holds the SELECT text and the open
            ' connection.
            Da.SelectCommand = cmd

            Da.Fill(TabelaECF)

            ' The number of validation calls is days × ECFs. For example, a range of 30 days with
            ' 4 ECFs gives 120 executions of PrTurboSPEDValidarECF.
            For DiaF = Val(DateInicio) To Val(DateFim)

                Data = Ano & "-" & Mes & "-" & Format(DiaF, "00")

                ' Maximum is count - 1 (never below 0) because Value is set to the zero-based
                ' Indice. The last ECF fills the bar, and the bar restarts for each day.
                ProgressBar1.Maximum = Math.Max(0, TabelaECF.Rows.Count - 1)

                For Indice = 0 To TabelaECF.Rows.Count - 1

                    ProgressBar1.Value = Indice
                    Application.DoEvents()

                    lblStatus.Text = "Revalidando dia ... " & Format(CDate(Data), "dd/MM/yyyy") & "        - Equipamento: " & TabelaECF.Rows(Indice).Item("ECF_FAB")
                    Application.DoEvents()

                    ' Each call is narrowed to one day and one equipment, and it passes @Origem
                    ' 'V'.
                    SQL = "Exec PrTurboSPEDValidarECF "
                    SQL &= "@CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
                    SQL &= "@DataEspecifica = " & Funcoes.aspas(Data) & ","
                    SQL &= "@ECF_FAB = " & Funcoes.aspas(TabelaECF.Rows(Indice).Item("ECF_FAB")) & ","
                    SQL &= "@Ano = " & Val(Ano) & ","
                    SQL &= "@Mes = " & Val(Mes) & ","
                    SQL &= "@Origem = " & Funcoes.aspas("V")

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                Next Indice

            Next DiaF
            Me.Cursor = Cursors.Default
            MsgBox("Fim do Processamento", MsgBoxStyle.Information, "MENSAGEM")
            ' The other handlers are called directly to reload the status view. The grid refresh
            ' runs only when cmbStatus shows "Intervenção".
            btnStatusTipoDocumento_Click(sender, e)
            If cmbStatus.Text = "Intervenção" Then btnRefresh_Click(sender, e)
        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
            Me.Cursor = Cursors.Default
            Me.Enabled = True
            lblStatus.Text = ""
            lblStatus.Visible = False
        End Try
    End Sub


    ''' <summary>
    ''' For each selected row that passes the checks, any existing link for that participant and
    ''' emitter product code is deleted, and one new link to the C170_COD_ITEM is inserted.
    ''' </summary>
    Private Sub btnSalvarProdutosInexistentesNoCadastro_Click(sender As Object, e As EventArgs) Handles btnSalvarProdutosInexistentesNoCadastro.Click
        Dim COD_PART As String

        Dim CodigoProdutoXML As String
        Dim C170_COD_ITEM As String
        Dim C170_UNID As String


        If OperacaoProibida = True Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Não Existe(m) Linha(s) na Grid e/ou Selecionada(s) Para Processamento", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Relacionar o Codigo do Item do Emitente (CodigoProdutoXML) com o PLU (C170_COD_ITEM)?" & vbCrLf & vbCrLf & "(PLUs anteriormente relacionados com o Codigo do Item do Emitente serão 'sobrepostos' por este relacionamento)", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim UsoNFEntrada As String

        ProgressBar1.Visible = True
        ' Maximum is count − 1 because Value receives the zero-based Indice. The earlier check
        ' guarantees the count is at least 1.
        ProgressBar1.Maximum = DataGridView1.SelectedRows.Count - 1

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            For Indice = 0 To DataGridView1.SelectedRows.Count - 1

                ' The grid scrolls to the row being processed only when that row is visible.
                If DataGridView1.SelectedRows(Indice).Visible = True Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.SelectedRows(Indice).Index
                End If

                COD_PART = DataGridView1.SelectedRows(Indice).Cells("COD_PART").Value.ToString.Trim
                CodigoProdutoXML = DataGridView1.SelectedRows(Indice).Cells("CodigoProdutoXML").Value.ToString.Trim
                C170_COD_ITEM = DataGridView1.SelectedRows(Indice).Cells("C170_COD_ITEM").Value.ToString.Trim
                C170_UNID = DataGridView1.SelectedRows(Indice).Cells("C170_UNID").Value.ToString.Trim
                UsoNFEntrada = DataGridView1.SelectedRows(Indice).Cells("UsoNFEntrada").Value.ToString.Trim

                ' A row is skipped unless COD_PART, CodigoProdutoXML, C170_COD_ITEM and C170_UNID
                ' are all non-blank. C170_COD_ITEM must also differ from both
                ' CodigoProdutoEfetivadoUsoConsumo and CodigoProdutoEfetivadoOutros.
                If COD_PART.Trim.Length <> 0 _
                    And CodigoProdutoXML.Trim.Length <> 0 _
                    And C170_COD_ITEM.Trim.Length <> 0 _
                    And C170_COD_ITEM.Trim <> CodigoProdutoEfetivadoUsoConsumo _
                    And C170_COD_ITEM.Trim <> CodigoProdutoEfetivadoOutros _
                    And C170_UNID.Trim.Length <> 0 Then
                    ' Deleting before inserting leaves the new row as the only link for that
                    ' COD_PART and CodigoProdutoXML under the fixed cnpjcpfMandatorio value. This
                    ' is the "overwrite" the confirmation prompt describes.
                    SQL = ("delete ProdutoEmitente")
                    SQL &= (" where cnpjcpfMandatorio = '99999999999999'")
                    SQL &= (" and cnpjcpf = " & Funcoes.aspas(COD_PART))
                    SQL &= (" and ProdutoEmitente = " & Funcoes.aspas(CodigoProdutoXML))
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                    ' The new link records the server time from GetDate(), the logged-in user and
                    ' the unit from C170_UNID. FatorConvEstoque is fixed at 1.00 through
                    ' Funcoes.SQLDecimal.
                    SQL = ("insert into ProdutoEmitente (")
                    SQL &= ("cnpjcpf,")
                    SQL &= ("ProdutoEmitente,")
                    SQL &= ("cnpjcpfMandatorio,")
                    SQL &= ("Produto,")
                    SQL &= ("DataHoraRelacionamento,")
                    SQL &= ("Usuario,")
                    SQL &= ("UnidadeCompra,")
                    SQL &= ("FatorConvEstoque")
                    SQL &= (") values (")
                    SQL &= (Funcoes.aspas(COD_PART) & ",")
                    SQL &= (Funcoes.aspas(CodigoProdutoXML) & ",")
                    SQL &= ("'99999999999999',")
                    SQL &= (Funcoes.aspas(C170_COD_ITEM) & ",")
                    SQL &= ("GetDate(),")
                    SQL &= (Funcoes.aspas(UsuarioLogin) & ",")
                    SQL &= (Funcoes.aspas(C170_UNID) & ",")
                    SQL &= (Funcoes.SQLDecimal("1.00") & ")")
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                End If

                ' Progress advances for every selected row, including the ones the checks skipped.
                ProgressBar1.Value = Indice
                Application.DoEvents()

            Next
            MsgBox("Relacionamento Efetuado! Se Estes Itens Forem Resubmetidos para a Validação Este Relacionamento Terá Efeito Sobre Estes Itens Eventualemente Existentes em Outros Documentos", MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            ProgressBar1.Visible = False
            lblStatus.Visible = False
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Nothing is written to the database here. Only rows with COD_SIT "6" or "7" and a zero
    ''' C170_QTD change, receiving "1,00" and FlagSalvar "S".
    ''' </summary>
    Private Sub btnQtde1Qtde0_Click(sender As Object, e As EventArgs) Handles btnQtde1Qtde0.Click
        If OperacaoProibida = True Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Nenhuma Linha Selecionada", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Colocar Qtde (C170_QTD) dos Itens Selecionadso como '1,00' se Estiverem com ZERO?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        ProgressBar1.Visible = True
        ProgressBar1.Maximum = DataGridView1.SelectedRows.Count - 1

        For Indice = 0 To DataGridView1.SelectedRows.Count - 1
            If DataGridView1.SelectedRows(Indice).Cells("COD_SIT").Value.ToString.Trim = "6" Or _
                DataGridView1.SelectedRows(Indice).Cells("COD_SIT").Value.ToString.Trim = "7" Then
                ' Val reads only a period as the decimal separator, so the comma is swapped first.
                ' "0,00" becomes "0.00" and evaluates to 0, while "2,50" becomes 2.5 and the row
                ' is left as it is.
                If Val(DataGridView1.SelectedRows(Indice).Cells("C170_QTD").Value.ToString.Trim.Replace(",", ".")) = 0 Then
                    DataGridView1.SelectedRows(Indice).Cells("C170_QTD").Value = "1,00"
                    DataGridView1.SelectedRows(Indice).Cells("FlagSalvar").Value = "S"
                    ' The bar moves only when a row is changed, so it can stop short of Maximum.
                    ProgressBar1.Value = Indice
                    Application.DoEvents()
                End If
            End If
        Next

        ProgressBar1.Visible = False
        lblStatus.Visible = False

        ' The edits exist only in the grid cells until the user saves them, as the message says.
        MsgBox("Alteração Confirmada! Salve ao Final das Correções", MsgBoxStyle.Information, "MENSAGEM")
    End Sub



End Class
