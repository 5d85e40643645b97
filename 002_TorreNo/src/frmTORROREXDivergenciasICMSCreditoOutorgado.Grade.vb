Partial Public Class frmTORROREXDivergenciasICMSCreditoOutorgado
    Inherits System.Windows.Forms.Form

    ' The grid helpers of the granted-credit screen, adapted from frmTORROREXDivergenciasICMS, and
    ' the automatic reversal btnRefresh_Click runs before the query.

    Private Sub LimpaGrid()
        ' Unbinding first stops the grid from holding the old rows. Columns are rebuilt on the next
        ' bind.
        dtg.DataSource = Nothing
        dtg.Columns.Clear()
    End Sub

    ''' <summary>
    ''' Runs the batch on the given connection and shows its result set in dtg, with the columns
    ''' typed as the reader gives them.
    ''' </summary>
    Private Sub PopularGrid(ByVal SQLString As String, ByVal StringDeConexao As String)
        Dim ds As New DataSet
        Try
            LimpaGrid()
            ' ConnectionString can only be changed while the connection is closed. The Finally
            ' block closes DB, so each call starts from a closed connection.
            DB.ConnectionString = StringDeConexao
            If DB.State = ConnectionState.Closed Then DB.Open()

            Me.Cursor = Cursors.WaitCursor
            Me.Enabled = False

            cmd.CommandTimeout = 0
            cmd.CommandText = SQLString
            RS = cmd.ExecuteReader
            Dim nomeColuna, TipoColuna As String
            Dim tabela As DataTable = New DataTable("Tabela")
            For coluna As Integer = 0 To RS.FieldCount - 1
                nomeColuna = RS.GetName(coluna)
                TipoColuna = RS.GetFieldType(coluna).FullName
                tabela.Columns.Add(nomeColuna).DataType = System.Type.GetType(TipoColuna)
            Next

            Do While RS.Read
                Dim linha As DataRow
                linha = tabela.NewRow()
                For coluna As Integer = 0 To RS.FieldCount - 1
                    nomeColuna = RS.GetName(coluna)
                    linha(nomeColuna) = RS.Item(coluna)
                Next
                tabela.Rows.Add(linha)
                Application.DoEvents()
            Loop
            RS.Close()

            ds.Tables.Add(tabela)
            dtg.DataSource = ds
            dtg.DataMember = ds.Tables("Tabela").ToString

            btnImprimir.Enabled = True

            If dtg.RowCount <> 0 Then
                btnGerarEstornoE113.Enabled = True
            End If

            'Deixa as colunas largas automaticamente
            For j As Integer = 0 To dtg.ColumnCount - 1
                dtg.Columns(j).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Next

            dtg.ScrollBars = ScrollBars.Both
            dtg.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            dtg.AllowUserToAddRows = False
            dtg.AllowUserToDeleteRows = False
            dtg.AllowUserToResizeColumns = True
            dtg.AllowUserToResizeRows = False

            Dim a As New DataGridViewCellStyle
            a.BackColor = Color.FromArgb(216, 228, 248)
            dtg.AlternatingRowsDefaultCellStyle = a
            dtg.MultiSelect = True
            dtg.ReadOnly = True
            dtg.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dtg.RowHeadersVisible = False

        Catch ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If RS IsNot Nothing AndAlso Not RS.IsClosed Then RS.Close()
            If DB.State = ConnectionState.Open Then DB.Close()
            Me.Cursor = Cursors.Default
            Me.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Normalizes the end day against the start day and the competence month.
    ''' </summary>
    Private Sub txtAte_Leave_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ComData As String

        ' Without a start day, the end day is cleared.
        If txtDe.Text.Trim.Length = 0 Then
            txtAte.Text = ""
            Exit Sub
        End If
        If txtAte.Text.Trim.Length = 0 Then
            ' An empty end day defaults to the month's last day.
            txtAte.Text = Mid(Func_Ultimo_Dia_Mes(Format(dtpCompetencia.Value, "yyyy"), Format(dtpCompetencia.Value, "MM")), 1, 2)
            Exit Sub
        End If
        ComData = txtAte.Text + "/" + Format(dtpCompetencia.Value, "MM/yyyy")

        If Not IsDate(ComData) Then
            ' An invalid day becomes the last day of the month.
            txtAte.Text = Format(DateAdd(DateInterval.Day, -1, CDate("01/" + Format(dtpCompetencia.Value.AddMonths(1), "MM/yyyy"))), "dd")
        End If
        ' A start day after the end day clears the end day.
        If Val(txtDe.Text) > Val(txtAte.Text) Then
            txtAte.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Writes the granted-credit reversal of the month into the E111 of the inbox's code (origin
    ''' 18) without asking, once per option while the screen is open. With the sales-average option
    ''' the amount is the ValorE111 (letter E) that PrRFDCalculoCreditoOutorgado returns in its
    ''' second result set; otherwise the E111 is rebuilt from the E113 items of origin 18.
    ''' </summary>
    Private Sub GerarEstornoE113_Automatico()
        If COD_AJ_APUR_18.Trim = "" Then Exit Sub

        Dim objE111 As New TORROREXFuncoes.E111(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        objE111.MES = dtpCompetencia.Value.Month
        objE111.ANO = Format(dtpCompetencia.Value.Year, "0000")
        objE111.REG = "E111"
        objE111.DESCR_COMPL_AJ = ""
        objE111.COD_AJ_APUR = COD_AJ_APUR_18

        Try
            If btnCreditoOutorgadoComMediaNoFaturamento.Checked = True Then
                Dim Calculo As New DataSet
                Using Conexao As New OleDb.OleDbConnection(ConnectionStringSPED)
                    Using Comando As New OleDb.OleDbCommand("EXEC PrRFDCalculoCreditoOutorgado @CaixaEntrada = ?, @Ano = ?, @Mes = ?", Conexao)
                        Comando.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
                        Comando.Parameters.AddWithValue("@Ano", dtpCompetencia.Value.Year)
                        Comando.Parameters.AddWithValue("@Mes", dtpCompetencia.Value.Month)
                        Comando.CommandTimeout = 0
                        Using Adaptador As New OleDb.OleDbDataAdapter(Comando)
                            Adaptador.Fill(Calculo)
                        End Using
                    End Using
                End Using

                Dim ValorE111 As Decimal = 0
                If Calculo.Tables.Count > 1 AndAlso Calculo.Tables(1).Rows.Count > 0 AndAlso Not IsDBNull(Calculo.Tables(1).Rows(0)("ValorE111")) Then
                    ValorE111 = CDec(Calculo.Tables(1).Rows(0)("ValorE111"))
                End If
                objE111.VL_AJ_APUR = ValorE111

                objE111.ExcluirRegistroE111("18")
                If objE111.IncluirRegistroE111("18", UF) = False Then
                    MsgBox("Reconstituição Não Efetuada do Registro E111! Refaça o Processamento!", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Sub
                End If
                AjusteCreditoOutorgadoComMediaNoFaturamentoRealizado = True
            Else
                If objE111.ReconstituiRegistroE111(CX_COD_AJ_APUR_18, COD_AJ_APUR_18, "18", UF) = False Then
                    MsgBox("Reconstituição Não Efetuada do Registro E111! Refaça o Processamento!", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Sub
                End If
                AjusteCreditoOutorgadoRealizado = True
            End If
        Catch ex As Exception
            MsgBox("Inclusão do E111 Não Efetuada! Erro: " & ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
        End Try
    End Sub

End Class
