' Fills and summarises a comparison grid of product tax data for one SPED database, and fills the
' branch and inbox pickers used to choose it. Picking a branch in cmbCentralizadorPlanilha loads
' the inbox combo together with lstBaseSPEDPlanilha, a parallel list whose item at the same index
' holds "server|database". The query button reads that list by the combo's SelectedIndex, so both
' lists must be filled and cleared together. Every picker change and every query starts with
' LimpaGrids, which blanks the count labels that the query loop then counts up from. All database
' work shares the form's DB connection and cmd command, opening the connection on demand and
' closing it in Finally.
Imports System.Data.OleDb
Partial Public Class frmComparativoRevisao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the comparison rows of the selected inbox's database into DataGridView1. It then
    ''' tallies, for each of ICMS, IPI, PIS and COFINS, how many products have a CST or rate flag
    ''' column equal to "S", and shows each tally with its percentage.
    ''' </summary>
    Private Sub btnConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultar.Click

        LimpaGrids()

        ' Only the text is checked, but the index read below must still point at an item of
        ' lstBaseSPEDPlanilha.
        If cmbCaixaEntradaPlanilha.Text.Trim.Length = 0 Then
            MsgBox("Nenhuma Caixa de Entrada Selecionada!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim IPServidorSPED As String
        Dim NomeDatabaseSPED As String

        ' The item at the selected index is "server|database": part 0 is the server and part 1 the
        ' database name. Only the database name filters the query.
        IPServidorSPED = lstBaseSPEDPlanilha.Items(cmbCaixaEntradaPlanilha.SelectedIndex).ToString.Split("|")(0)
        NomeDatabaseSPED = lstBaseSPEDPlanilha.Items(cmbCaixaEntradaPlanilha.SelectedIndex).ToString.Split("|")(1)

        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter
        Dim strSQL As String = ""

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            strSQL = "SELECT "

            strSQL += "b.Produto,"
            strSQL += "CB,"
            strSQL += "Descricao = b.Descricao,"
            ' It_NCM is the first eight characters of ProdutoReferencialSPED. A non-empty value is
            ' what later counts a product as found.
            strSQL += "It_NCM = subString(ProdutoReferencialSPED,1,8),"
            strSQL += "Cl_NCM = capitulo+item,"
            strSQL += "Cl_SaidaCST,"
            strSQL += "It_SaidaCST,"
            strSQL += "Cl_SaidaICMSAliqECF,"
            strSQL += "It_SaidaICMSAliqECF,"
            strSQL += "Cl_CSTIpi,"
            strSQL += "It_CSTIpi,"
            strSQL += "Cl_Ipi,"
            strSQL += "It_Ipi,"
            strSQL += "Cl_CSTPisSaida,"
            strSQL += "It_CSTPisSaida,"
            strSQL += "Cl_AliqPisSaida,"
            strSQL += "It_AliqPisSaida,"
            strSQL += "Cl_CSTCofinsSaida,"
            strSQL += "It_CSTCofinsSaida,"
            strSQL += "Cl_AliqCofinsSaida,"
            strSQL += "It_AliqCofinsSaida,"
            strSQL += "Cl_SaidaCSTECF,"
            strSQL += "It_SaidaCSTECF,"
            strSQL += "Cl_Reducao,"
            strSQL += "It_Reducao,"
            strSQL += "Cl_SaidaICMSAliq,"
            strSQL += "It_SaidaICMSAliq,"
            strSQL += "Cl_CEST,"
            strSQL += "It_CEST,"
            strSQL += "fCSTIcms,"
            strSQL += "fAliqIcms,"
            strSQL += "fCSTIpi,"
            strSQL += "fAliqIpi,"
            strSQL += "fCSTPis,"
            strSQL += "fAliqPis,"
            strSQL += "fCSTCofins,"
            strSQL += "fAliqCofins,"
            strSQL += "fSaidaCSTECF,"
            strSQL += "fReducao,"
            strSQL += "fSaidaICMSAliq,"
            strSQL += "fCEST"
            ' NOLOCK reads without taking shared locks, so rows that are being written may show up
            ' part-way through a change.
            strSQL += " from EFDBufferProdutosComparativo b with (NOLOCK)"
            strSQL += " where" & vbTab & "NomeDatabaseSPED = " & Funcoes.aspas(NomeDatabaseSPED)
            strSQL += " order by Descricao"

            ' The form's shared cmd is reused as the adapter's select command.
            cmd.CommandText = strSQL
            da.SelectCommand = cmd

            da.Fill(ds, "Tabela")

            DataGridView1.DataSource = ds
            DataGridView1.DataMember = "Tabela"

            ' Formatting turns off the add-row, so Rows.Count below counts only data rows.
            If DataGridView1.Columns.Count <> 0 Then
                FormataDataGridView()
            End If

            ' The labels hold the counters as text. LimpaGrids left them as "", which Val reads as
            ' 0, and each hit rewrites the label with its value plus one.
            lblTotProdutos.Text = DataGridView1.Rows.Count()
            lblReferenciaisLocalizados.Text = ""

            For Indice As Integer = 0 To DataGridView1.Rows.Count - 1
                ' A product counts once for a tax if either flag is "S", and also separately under
                ' CST and under rate. A row with both flags set adds 1 to the tax total and 1 to
                ' each sub-count.
                If DataGridView1.Rows(Indice).Cells("fCSTIcms").Value.ToString.Trim = "S" Or DataGridView1.Rows(Indice).Cells("fAliqIcms").Value.ToString.Trim = "S" Then
                    lblTotICMS.Text = Val(lblTotICMS.Text) + 1
                    If DataGridView1.Rows(Indice).Cells("fCSTIcms").Value.ToString.Trim = "S" Then lblTotICMS_CST.Text = Val(lblTotICMS_CST.Text) + 1
                    If DataGridView1.Rows(Indice).Cells("fAliqIcms").Value.ToString.Trim = "S" Then lblTotICMS_Aliq.Text = Val(lblTotICMS_Aliq.Text) + 1
                End If
                If DataGridView1.Rows(Indice).Cells("fCSTIpi").Value.ToString.Trim = "S" Or DataGridView1.Rows(Indice).Cells("fAliqIpi").Value.ToString.Trim = "S" Then
                    lblTotIPI.Text = Val(lblTotIPI.Text) + 1
                    If DataGridView1.Rows(Indice).Cells("fCSTIpi").Value.ToString.Trim = "S" Then lblTotIPI_CST.Text = Val(lblTotIPI_CST.Text) + 1
                    If DataGridView1.Rows(Indice).Cells("fAliqIpi").Value.ToString.Trim = "S" Then lblTotIPI_Aliq.Text = Val(lblTotIPI_Aliq.Text) + 1
                End If
                If DataGridView1.Rows(Indice).Cells("fCSTPIS").Value.ToString.Trim = "S" Or DataGridView1.Rows(Indice).Cells("fAliqPIS").Value.ToString.Trim = "S" Then
                    lblTotPIS.Text = Val(lblTotPIS.Text) + 1
                    If DataGridView1.Rows(Indice).Cells("fCSTPIS").Value.ToString.Trim = "S" Then lblTotPIS_CST.Text = Val(lblTotPIS_CST.Text) + 1
                    If DataGridView1.Rows(Indice).Cells("fAliqPIS").Value.ToString.Trim = "S" Then lblTotPIS_Aliq.Text = Val(lblTotPIS_Aliq.Text) + 1

                End If
                If DataGridView1.Rows(Indice).Cells("fCSTCOFINS").Value.ToString.Trim = "S" Or DataGridView1.Rows(Indice).Cells("fAliqCOFINS").Value.ToString.Trim = "S" Then
                    lblTotCOFINS.Text = Val(lblTotCOFINS.Text) + 1
                    If DataGridView1.Rows(Indice).Cells("fCSTCOFINS").Value.ToString.Trim = "S" Then lblTotCOFINS_CST.Text = Val(lblTotCOFINS_CST.Text) + 1
                    If DataGridView1.Rows(Indice).Cells("fAliqCOFINS").Value.ToString.Trim = "S" Then lblTotCOFINS_Aliq.Text = Val(lblTotCOFINS_Aliq.Text) + 1

                End If
                ' A non-empty It_NCM marks a product whose reference was found.
                If DataGridView1.Rows(Indice).Cells("It_NCM").Value.ToString.Trim.Length <> 0 Then
                    lblReferenciaisLocalizados.Text = Val(lblReferenciaisLocalizados.Text) + 1
                End If

            Next Indice

            ' Each tax total is a share of all products, while its CST and rate counts are shares
            ' of that tax total. For example, 200 products with 50 ICMS hits and 30 CST hits give
            ' 25.0% and 60.0%.
            lblTotICMS_Perc.Text = Percentual(lblTotICMS.Text, lblTotProdutos.Text)
            lblTotICMS_CST_Perc.Text = Percentual(lblTotICMS_CST.Text, lblTotICMS.Text)
            lblTotICMS_Aliq_Perc.Text = Percentual(lblTotICMS_Aliq.Text, lblTotICMS.Text)

            lblTotIPI_Perc.Text = Percentual(lblTotIPI.Text, lblTotProdutos.Text)
            lblTotIPI_CST_Perc.Text = Percentual(lblTotIPI_CST.Text, lblTotIPI.Text)
            lblTotIPI_Aliq_Perc.Text = Percentual(lblTotIPI_Aliq.Text, lblTotIPI.Text)

            lblTotPIS_Perc.Text = Percentual(lblTotPIS.Text, lblTotProdutos.Text)
            lblTotPIS_CST_Perc.Text = Percentual(lblTotPIS_CST.Text, lblTotPIS.Text)
            lblTotPIS_Aliq_Perc.Text = Percentual(lblTotPIS_Aliq.Text, lblTotPIS.Text)

            lblTotCOFINS_Perc.Text = Percentual(lblTotCOFINS.Text, lblTotProdutos.Text)
            lblTotCOFINS_CST_Perc.Text = Percentual(lblTotCOFINS_CST.Text, lblTotCOFINS.Text)
            lblTotCOFINS_Aliq_Perc.Text = Percentual(lblTotCOFINS_Aliq.Text, lblTotCOFINS.Text)

            ' A tax with no hits still holds "" at this point. Formatting with #0 turns every
            ' count label into a number, so such a tax shows 0.
            lblTotProdutos.Text = Format(Val(lblTotProdutos.Text), "#0")

            lblTotICMS.Text = Format(Val(lblTotICMS.Text), "#0")
            lblTotICMS_CST.Text = Format(Val(lblTotICMS_CST.Text), "#0")
            lblTotICMS_Aliq.Text = Format(Val(lblTotICMS_Aliq.Text), "#0")

            lblTotIPI.Text = Format(Val(lblTotIPI.Text), "#0")
            lblTotIPI_CST.Text = Format(Val(lblTotIPI_CST.Text), "#0")
            lblTotIPI_Aliq.Text = Format(Val(lblTotIPI_Aliq.Text), "#0")

            lblTotPIS.Text = Format(Val(lblTotPIS.Text), "#0")
            lblTotPIS_CST.Text = Format(Val(lblTotPIS_CST.Text), "#0")
            lblTotPIS_Aliq.Text = Format(Val(lblTotPIS_Aliq.Text), "#0")

            lblTotCOFINS.Text = Format(Val(lblTotCOFINS.Text), "#0")
            lblTotCOFINS_CST.Text = Format(Val(lblTotCOFINS_CST.Text), "#0")
            lblTotCOFINS_Aliq.Text = Format(Val(lblTotCOFINS_Aliq.Text), "#0")

            lblReferenciaisLocalizados.Text = Format(Val(lblReferenciaisLocalizados.Text), "#0")
            lblReferenciaisLocalizadosPerc.Text = Percentual(lblReferenciaisLocalizados.Text, lblTotProdutos.Text)

            ' Not found is the rest of the total. For example, 200 products with 170 found gives
            ' 30 and 15.0%.
            lblReferenciaisNaoLocalizados.Text = Format(Val(lblTotProdutos.Text) - Val(lblReferenciaisLocalizados.Text), "#0")
            lblReferenciaisNaoLocalizadosPerc.Text = Percentual(lblReferenciaisNaoLocalizados.Text, lblTotProdutos.Text)

            ' Statistics are enabled only after a query finishes without error, and LimpaGrids
            ' disables them again.
            btnEstatistica.Enabled = True

        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' The connection is closed whether the query succeeded or failed.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets display options on the freshly bound grid. Every column auto-sizes to its displayed
    ''' cells, DBNull shows as blank, rows are read-only and selected whole, and alternate rows get
    ''' a light blue back color.
    ''' </summary>
    Private Sub FormataDataGridView()
        For Indice As Integer = 0 To DataGridView1.ColumnCount - 1
            If Indice = DataGridView1.ColumnCount - 1 Then
                DataGridView1.Columns(Indice).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                DataGridView1.Columns(Indice).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        DataGridView1.DefaultCellStyle.NullValue = ""
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False

        Dim dataGridViewStyle1 As New DataGridViewCellStyle
        dataGridViewStyle1.BackColor = Color.FromArgb(216, 228, 248)

        DataGridView1.AlternatingRowsDefaultCellStyle = dataGridViewStyle1
        DataGridView1.MultiSelect = True

        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False
    End Sub
    ''' <summary>
    ''' Returns Parte as a percentage of Total with one decimal, parsing both label texts with Val.
    ''' A zero or empty total gives 0.0% instead of dividing by zero. For example, "3" of "8" gives
    ''' 37.5%.
    ''' </summary>
    Private Function Percentual(ByVal Parte As String, ByVal Total As String) As String
        If Val(Total) = 0 Then Return Format(0, "#0.0") & "%"
        Return Format(Val(Parte) / Val(Total) * 100, "#0.0") & "%"
    End Function
    ''' <summary>
    ''' Resets the results area before each query or picker change. It drops the grid columns, hides
    ''' the progress bar and Panel1, disables statistics and blanks the count and percentage labels
    ''' that the query counts up from.
    ''' </summary>
    Private Sub LimpaGrids()
        DataGridView1.Columns.Clear()
        ProgressBar1.Visible = False
        Panel1.Visible = False
        btnEstatistica.Enabled = False
        lblTotProdutos.Text = ""
        lblReferenciaisLocalizados.Text = ""
        lblReferenciaisNaoLocalizados.Text = ""

        lblTotICMS.Text = ""
        lblTotICMS_Perc.Text = ""
        lblTotICMS_CST.Text = ""
        lblTotICMS_CST_Perc.Text = ""
        lblTotICMS_Aliq.Text = ""
        lblTotICMS_Aliq_Perc.Text = ""

        lblTotIPI.Text = ""
        lblTotIPI_Perc.Text = ""
        lblTotIPI_CST.Text = ""
        lblTotIPI_CST_Perc.Text = ""
        lblTotIPI_Aliq.Text = ""
        lblTotIPI_Aliq_Perc.Text = ""

        lblTotPIS.Text = ""
        lblTotPIS_Perc.Text = ""
        lblTotPIS_CST.Text = ""
        lblTotPIS_CST_Perc.Text = ""
        lblTotPIS_Aliq.Text = ""
        lblTotPIS_Aliq_Perc.Text = ""

        lblTotCOFINS.Text = ""
        lblTotCOFINS_Perc.Text = ""
        lblTotCOFINS_CST.Text = ""
        lblTotCOFINS_CST_Perc.Text = ""
        lblTotCOFINS_Aliq.Text = ""
        lblTotCOFINS_Aliq_Perc.Text = ""
    End Sub

    ''' <summary>
    ''' Rebuilds the inbox list for the chosen branch, limited to the inboxes the logged-in user may
    ''' see.
    ''' </summary>
    Private Sub cmbCentralizadorPlanilha_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCentralizadorPlanilha.SelectedIndexChanged
        LimpaGrids()

        ' Both lists are cleared and filled in step, so the inbox at index i has its server and
        ' database at index i. Index 0 is a fixed entry added before any query.
        cmbCaixaEntradaPlanilha.Items.Clear()
        lstBaseSPEDPlanilha.Items.Clear()
        cmbCaixaEntradaPlanilha.Items.Add("<COMERCIAL>|MYGASGER")
        lstBaseSPEDPlanilha.Items.Add("sql.dados.example,21433|MYGASGER")
        cmbCaixaEntradaPlanilha.Text = ""

        ' With no branch chosen, only the fixed entry remains.
        If cmbCentralizadorPlanilha.Text.Trim.Length = 0 Then
            Exit Sub
        End If

        Dim dr2 As OleDbDataReader
        Dim strSQL As String = ""
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            Dim CaixasAdonisLiberadas As String = ""
            Dim Restricao As String = "N"

            ' The ADMIN login skips the restriction lookup and sees every inbox of the branch. The
            ' comparison ignores case because both sides are upper-cased.
            If My.Settings.UsuarioLogin.ToUpper <> "ADMIN".ToUpper Then

                strSQL = "select RestricaoCx = isnull(RestricaoCx,'N') from TORROREXUsuariosAdminCentralizadores u (nolock)"
                strSQL += " where CPF = " & Funcoes.aspas(My.Settings.UsuarioLogin.Trim)
                ' The branch key is the last "|"-separated piece of the combo text, so "NAME|07"
                ' gives "07". A text without "|" is used whole.
                strSQL += " and Centralizador = " & Funcoes.aspas(cmbCentralizadorPlanilha.Text.Trim.Split("|")(cmbCentralizadorPlanilha.Text.Trim.Split("|").Length - 1))
                cmd.CommandText = strSQL
                dr2 = cmd.ExecuteReader

                ' With no matching row, Restricao stays "N" and no inbox filter is applied.
                If dr2.Read Then
                    Restricao = dr2("RestricaoCx").ToString.Trim
                End If

                dr2.Close()

                If Restricao = "S" Then

                    strSQL = "select CaixaEntrada  from TORROREXUsuariosAdminCaixasEntradas u (nolock)"
                    strSQL += " where CPF = " & Funcoes.aspas(My.Settings.UsuarioLogin.Trim)
                    strSQL += " and Centralizador = " & Funcoes.aspas(cmbCentralizadorPlanilha.Text.Trim.Split("|")(cmbCentralizadorPlanilha.Text.Trim.Split("|").Length - 1))
                    cmd.CommandText = strSQL
                    dr2 = cmd.ExecuteReader

                    While dr2.Read
                        ' Builds a comma list of inbox IDs for the IN clause below, each passed
                        ' through Funcoes.aspas.
                        CaixasAdonisLiberadas = CaixasAdonisLiberadas & Funcoes.aspas(dr2("CaixaEntrada").ToString.Trim) & ","
                    End While

                    dr2.Close()

                    ' Drops the trailing comma, so x,y, becomes x,y. The string always ends with a
                    ' comma, so its trimmed length equals its full length.
                    If CaixasAdonisLiberadas.Trim.Length > 0 Then
                        CaixasAdonisLiberadas = CaixasAdonisLiberadas.Substring(0, CaixasAdonisLiberadas.Trim.Length - 1)
                    End If
                End If

            End If

            strSQL = "SELECT"
            strSQL += " Identificacao, Nome, IPServidorSPED, NomeDatabaseSPED"
            strSQL += " FROM TORROREXCaixaEntrada (NOLOCK)"
            strSQL += " where Centralizador = " & Funcoes.aspas(cmbCentralizadorPlanilha.Text.Trim.Split("|")(cmbCentralizadorPlanilha.Text.Trim.Split("|").Length - 1))
            ' Only inboxes with status A, PRD S and both a server and a database filled in are
            ' listed, because the query button needs both values.
            strSQL += " and Status = 'A'"
            strSQL += " and PRD = 'S'"
            strSQL += " and isnull(IPServidorSPED,'') <> ''"
            strSQL += " and isnull(NomeDatabaseSPED,'') <> ''"
            ' If a restricted user has no allowed boxes, a filter matching no row is added, so
            ' no box of the branch is returned.
            If CaixasAdonisLiberadas.Trim.Length <> 0 Then
                strSQL += " and Identificacao in (" & CaixasAdonisLiberadas.Trim & ")"
            ElseIf Restricao = "S" Then
                strSQL += " and 1 = 0"
            End If
            strSQL += " ORDER BY Nome ASC"

            cmd.CommandText = strSQL
            dr2 = cmd.ExecuteReader
            While dr2.Read
                ' Names are padded or cut to exactly 35 characters before "|ID", so the IDs line
                ' up. For example, a 6-character name gets 29 spaces.
                cmbCaixaEntradaPlanilha.Items.Add(Mid(dr2("Nome").ToString.Trim & Space(35), 1, 35) & "|" & dr2("Identificacao").ToString.Trim)
                lstBaseSPEDPlanilha.Items.Add(dr2("IPServidorSPED").ToString.Trim & "|" & dr2("NomeDatabaseSPED").ToString.Trim)
            End While

            dr2.Close()

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            ' Leaving here skips the selection reset and supplier-branch sync below. The lists
            ' keep whatever was added before the error.
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        ' Nothing is selected after a reload, except for the <COMERCIAL> branch, which selects the
        ' fixed first entry.
        cmbCaixaEntradaPlanilha.SelectedIndex = -1

        If cmbCentralizadorPlanilha.Text = "<COMERCIAL>" Then
            cmbCaixaEntradaPlanilha.SelectedIndex = 0
        End If

        ' Mirrors the branch onto the supplier side. FindString matches by prefix, ignoring case,
        ' and returns -1 when nothing matches, which clears that selection.
        cmbCentralizadorFornecedor.SelectedIndex = cmbCentralizadorFornecedor.FindString(cmbCentralizadorPlanilha.Text)
    End Sub

    ''' <summary>
    ''' Handles both inbox combos. Any change blanks the results, and only a change on the worksheet
    ''' side is copied to the supplier side.
    ''' </summary>
    Private Sub cmbCaixaEntradaPlanilha_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCaixaEntradaPlanilha.SelectedIndexChanged, cmbCaixaEntradaFornecedor.SelectedIndexChanged
        LimpaGrids()

        ' sender is read late-bound by its name to tell the two combos apart.
        If sender.name = "cmbCaixaEntradaPlanilha" Then
            ' The copy happens only when both sides show the same branch. The padded worksheet
            ' text is then used as a prefix to find the matching supplier item.
            If cmbCentralizadorPlanilha.Text = cmbCentralizadorFornecedor.Text Then
                cmbCaixaEntradaFornecedor.SelectedIndex = cmbCaixaEntradaFornecedor.FindString(cmbCaixaEntradaPlanilha.Text)
            End If
        End If

    End Sub


End Class
