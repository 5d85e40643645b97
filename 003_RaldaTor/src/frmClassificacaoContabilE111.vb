' Maintains the accounting classification rows for one CaixaEntrada, each pairing an origin screen
' and an 8-character COD_AJ_APUR with debit and credit accounts and a history code. Form_Load
' fills the adjustment-code combo and the list of related boxes. btnRefresh loads the grid through
' ClassificacaoContabilE111, and btnNovo or a grid click sets Acao to "I" or "A" before btnSalvar
' dispatches to Salvar or Atualizar. When the reflect option is checked, btnSalvar then writes the
' same data directly into each selected box's table through a [server].[database].dbo name, either
' one parameter at a time or by replacing all 8-character rows with the grid's rows.
Imports System.Data.OleDb.OleDbConnection
Imports System.Data.OleDb.OleDbCommand
Public Class frmClassificacaoContabilE111

    ''' <summary>
    ''' Helper object used here for tax flags, box lists, quoting with aspas and resolving server
    ''' names.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Connection and command shared by btnSalvar's replication step; the connection string is
    ''' reassigned to ConnectionStringDB2 on each save and the connection is closed in that
    ''' handler's Finally block.
    ''' </summary>
    Public DB As New System.Data.OleDb.OleDbConnection
    Public cmd As New System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' UF, ConnectionStringSPED and CaixaEntrada are read in Form_Load, so they must be set before
    ''' the form loads; CaixaEntrada also identifies the current box in every grid load, save and
    ''' delete.
    ''' </summary>
    Public UF As String = ""
    Public ConnectionStringSPED As String = ""
    Public ConnectionStringDB As String = ""
    Public CaixaEntrada As String = ""
    ''' <summary>
    ''' Set to "I" by btnNovo and to "A" by entering a grid cell; btnSalvar calls Salvar for "I",
    ''' Atualizar for "A", and neither for any other value, yet still goes on to the replication
    ''' step.
    ''' </summary>
    Public Acao As String = ""
    Public CodigoAjuste As String = ""
    Public OrigemTela As String = ""
    Public COD_AJ_APUR As String = ""
    Public ContaContabilDebito As String = ""
    Public ContaContaCredito As String = ""
    Public Historico As String = ""
    Public ListaCaixasCentralizadores As String = ""
    ''' <summary>
    ''' Holds table TabelaBasesSPED, filled once in Form_Load; btnSalvar looks up each selected
    ''' destination box here for its Centralizador and ServidorLocalRemoto, so the list and this
    ''' table must come from the same load.
    ''' </summary>
    Dim DataSet As New System.Data.DataSet

    ''' <summary>
    ''' Passed with ConnectionStringSPED and CaixaEntrada to DadosSPED at load; the MYGASGER string
    ''' also supplies the DORMENIA box list.
    ''' </summary>
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public RegimeTributario As String = ""
    Public RegimeEspecialICMS As String = ""
    Public RegimeEspecialICMSDePara As String = ""
    Public RegimeEspecialICMS2 As String = ""
    Public RegimeBenefEspICMS As String = ""
    Public CodContribuicao As String = ""
    Public ManutencaoProibida As Boolean = False
    Public CaixaEntradaBaseRelacionaProduto As String = ""
    ''' <summary>
    ''' Code of the grid row last entered, handed to Atualizar alongside the current code; it keeps
    ''' the value read from the grid even if the user picks another code in the combo.
    ''' </summary>
    Public COD_AJ_APUR_Anterior As String = ""

    ''' <summary>
    ''' Fills the code combo before LimpaTela runs, because LimpaTela selects index 0 and needs at
    ''' least one item; then builds lstCaixasEntrada from either the DORMENIA box list or the child
    ''' bases of CaixaEntrada.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        gp.Enabled = False
        Dim ArqIniPVA As New TORROREXFuncoes.DadosSPED( _
                           MySettingsConnectionStringMYGASGER, _
                           MySettingsConnectionStringCENTRALIZADOR, _
                           ConnectionStringSPED, _
                           CaixaEntrada)

        ArqIniPVA.CriaTabela8Digitos(cmbCodigoAjuste, UF, "")

        Dim CaixaEntradaBasesAnteriores As String = ""
        Dim CaixaEntradaCSTArquivoAnterior As String = ""
        Dim RegimeCumulativo As String = ""

        ' Of the arguments passed here, only UF and CaixaEntradaBaseRelacionaProduto are used
        ' again later in this file.
        Funcoes.RecuperaFlagsTributarias(My.Settings.ConnectionStringDB, _
             CaixaEntrada, _
             RegimeTributario, _
             CaixaEntradaBasesAnteriores, _
             UF, _
             CaixaEntradaBaseRelacionaProduto, _
             CaixaEntradaCSTArquivoAnterior, _
             RegimeEspecialICMS, _
             RegimeEspecialICMSDePara, _
             RegimeEspecialICMS2, _
              RegimeBenefEspICMS, _
              CodContribuicao, _
              False, _
              RegimeCumulativo)

        LimpaTela()
        Dim ListaCaixaEntradaDORMENIAFilhosRenrirex As String
        ' For a list "A1, B2" and CaixaEntrada "B2", the check below searches ",A1,B2," for ",B2,"
        ' and matches, while a box "B" would not match ",B,".
        ListaCaixaEntradaDORMENIAFilhosRenrirex = Funcoes.LstCaixaEntradaDORMENIAFilhosRenrirex(MySettingsConnectionStringMYGASGER)

        ' This matches the box code against whole entries of the comma-separated list.
        If ("," & ListaCaixaEntradaDORMENIAFilhosRenrirex.Replace(" ", "") & ",").IndexOf("," & CaixaEntrada.Trim & ",") >= 0 Then
            ' Builds a comma-separated sequence of trimmed entries, each wrapped by Funcoes.aspas;
            ' the Mid afterwards drops the trailing comma, so "A1, B2" yields aspas("A1") & "," &
            ' aspas("B2").
            Dim Caixas As String = ""
            Dim ArrayCaixas() As String = ListaCaixaEntradaDORMENIAFilhosRenrirex.Trim.Split(",")
            For I As Integer = 0 To ArrayCaixas.Length - 1
                Caixas += Funcoes.aspas(ArrayCaixas(I).ToString().Trim) & ","
            Next
            Caixas = Mid(Caixas, 1, Caixas.Length - 1)

            Funcoes.PopulaTabelaBasesDormenia(My.Settings.ConnectionStringDB2, Caixas, DataSet)
            ' Lists every base except the current box as Nome padded or cut to 40 characters, then
            ' "-", then CaixaEntrada padded to 20; btnSalvar depends on the box code being the
            ' text after the last hyphen.
            For I As Integer = 0 To DataSet.Tables("TabelaBasesSPED").Rows.Count - 1
                If Not (CaixaEntrada = DataSet.Tables("TabelaBasesSPED").Rows(I).Item("CaixaEntrada").ToString()) Then
                    lstCaixasEntrada.Items.Add( _
                        Mid(DataSet.Tables("TabelaBasesSPED").Rows(I).Item("Nome").ToString() + Space(40), 1, 40) + "-" + _
                        Mid(DataSet.Tables("TabelaBasesSPED").Rows(I).Item("CaixaEntrada").ToString() + Space(20), 1, 20))
                End If
            Next I
        Else
            Dim DataCorte As Date = "2010-12-31"
            Dim DataCortePrimarias As Date

            ' Otherwise the list comes from the child bases of CaixaEntrada, queried with the cut
            ' date and the related-product base read above.
            Funcoes.PopulaTabelaBasesSPEDFilhasComNome(My.Settings.ConnectionStringDB2, _
                                                           CaixaEntrada, _
                                                           CaixaEntradaBaseRelacionaProduto, _
                                                           DataSet, _
                                                           DataCorte, _
                                                           DataCortePrimarias)
            ' Same fixed-width layout as the other branch: a name "ABC" becomes "ABC" plus 37
            ' spaces, then "-", then the box code padded to 20.
            For I As Integer = 0 To DataSet.Tables("TabelaBasesSPED").Rows.Count - 1
                If Not (CaixaEntrada = DataSet.Tables("TabelaBasesSPED").Rows(I).Item("CaixaEntrada").ToString()) Then
                    lstCaixasEntrada.Items.Add( _
                        Mid(DataSet.Tables("TabelaBasesSPED").Rows(I).Item("Nome").ToString() + Space(40), 1, 40) + "-" + _
                        Mid(DataSet.Tables("TabelaBasesSPED").Rows(I).Item("CaixaEntrada").ToString() + Space(20), 1, 20))
                End If
            Next I
        End If


        If Not (lstCaixasEntrada.Items.Count = 0) Then
            chkRefletirSalvar.Checked = True
        Else
            chkRefletirSalvar.Checked = False
        End If

        chkRefletirSalvar.Checked = False


    End Sub
    '-----------------------------------------------------------------------------------------------------

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Reloads the grid for UF and CaixaEntrada, reapplies column formatting and returns the editor
    ''' to read-only with cleared fields; btnSalvar and btnExcluir call this handler directly after
    ''' their work.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim oClassificacaoContabil As New ClassificacaoContabilE111("E111")

        oClassificacaoContabil.PopulaGrid(DataGridView1, UF, CaixaEntrada)
        FormataDataGridView()
        txtOrigemTela.Enabled = False
        cmbCodigoAjuste.Enabled = False
        txtContaDebito.Enabled = False
        txtContaCredito.Enabled = False
        txtHistorico.Enabled = False
        LimpaTela()

    End Sub

    ''' <summary>
    ''' Switches to insert mode; Acao must be "I" when btnSalvar runs so that Salvar, not Atualizar,
    ''' is called.
    ''' </summary>
    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        Acao = "I"
        gp.Enabled = True
        LimpaTela()
        txtOrigemTela.Enabled = True
        cmbCodigoAjuste.Enabled = True
        txtContaDebito.Enabled = True
        txtContaCredito.Enabled = True
        txtHistorico.Enabled = True
    End Sub

    ''' <summary>
    ''' Order matters: validation, confirmation, an extra confirmation for replace-all mode, the
    ''' local save for CaixaEntrada, and only after that the optional replication to the boxes
    ''' selected in lstCaixasEntrada.
    ''' </summary>
    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click

        If Not (Consistencias()) Then
            Exit Sub
        End If

        If MsgBox("Deseja Salvar o Registro?", _
                           MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        If chkRefletirSalvar.Checked And optRefletirSalvarTodosParametrosCarregados.Checked Then
            If MsgBox("Deseja realmente Salvar todos os Parâmetros Contábeis carregados na Lista nas Caixas de Entradas selecionadas?" + _
                      vbNewLine + _
                      vbNewLine + _
                      "Esta operação irá Eliminar todos os Parâmetros Contábeis das Caixas de Entradas selecionas e irá incluir somente os Parâmetros Contábeis carregados na Lista!" _
                       , _
                      MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        Dim oClassificacaoContabil As New ClassificacaoContabilE111("E111")

        oClassificacaoContabil.OrigemTela = txtOrigemTela.Text.Trim
        oClassificacaoContabil.CaixaEntrada = CaixaEntrada
        oClassificacaoContabil.Historico = txtHistorico.Text.Trim
        ' Only the first 8 characters of the combo text are stored, so a combo entry "12345678
        ' text" saves "12345678"; the replication queries match on this same 8-character value.
        oClassificacaoContabil.COD_AJ_APUR = Mid(cmbCodigoAjuste.Text.Trim, 1, 8)
        oClassificacaoContabil.ContaContabilDebito = txtContaDebito.Text.Trim
        oClassificacaoContabil.ContaContabilCredito = txtContaCredito.Text.Trim
        oClassificacaoContabil.COD_AJ_APUR_Anterior = COD_AJ_APUR_Anterior
        If Acao = "I" Then
            If Not oClassificacaoContabil.Salvar Then
                MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
        ElseIf Acao = "A" Then
            If Not oClassificacaoContabil.Atualizar Then
                MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
        End If

        ' Replication runs only after the local Salvar or Atualizar succeeded; on an exception the
        ' message is shown and the handler exits, and it does not undo the local save or boxes
        ' already written, since each statement runs on its own without a transaction.
        If chkRefletirSalvar.Checked Then
            'chkRefletirSalvar
            Try
                ' In replace-all mode the grid is reloaded so it includes the record just saved,
                ' because the grid rows are what gets copied to each destination.
                If optRefletirSalvarTodosParametrosCarregados.Checked Then
                    oClassificacaoContabil.PopulaGrid(DataGridView1, UF, CaixaEntrada)
                End If
                DB.ConnectionString = My.Settings.ConnectionStringDB2
                cmd.Connection = DB

                If DB.State = ConnectionState.Closed Then
                    DB.Open()
                End If
                '---->>>
                Dim CaixaEntradaDestino As String = ""
                Dim Centralizador As String = ""
                Dim ServidorLocalRemoto As String = ""
                Dim SQL As String = ""
                Dim AcaoCaixa As String = ""
                Dim Reader As OleDb.OleDbDataReader
                Dim DataRows() As DataRow
                For I As Integer = 0 To lstCaixasEntrada.SelectedItems.Count - 1

                    ' Takes the text after the last hyphen as the destination box, so an item "ABC
                    ' ... -12345 ..." yields "12345" even when the name itself contains hyphens.
                    CaixaEntradaDestino = lstCaixasEntrada.SelectedItems(I).ToString().Split("-")(lstCaixasEntrada.SelectedItems(I).ToString().Split("-").Length - 1).Trim

                    ' Finds the destination's row in the table loaded at start-up; its
                    ' Centralizador and resolved server name form the [server].[database].dbo
                    ' prefix of every query below.
                    DataRows = DataSet.Tables("TabelaBasesSPED").Select("CaixaEntrada = " & Funcoes.aspas(CaixaEntradaDestino))
                    Centralizador = DataRows(0).Item("Centralizador").ToString().Trim
                    ServidorLocalRemoto = Funcoes.RetornaNomeInstanciaServidorLocalRemoto(DataRows(0).Item("ServidorLocalRemoto").ToString().Trim)

                    SQL = ""

                    ' Single-parameter mode: an existence check by box, origin and 8-character
                    ' code decides between Update and Insert on the destination.
                    If optRefletirSalvarSomenteParametroSelecionado.Checked Then

                        SQL = "Select * From  [" + ServidorLocalRemoto + "].[" + Centralizador + "].dbo.TORROREXClassificacaoContabilE111 "
                        SQL += " Where CaixaEntrada = ?"
                        SQL += " AND OrigemTela = ?"
                        SQL += " AND len(rtrim(COD_AJ_APUR)) = 8"
                        SQL += " AND COD_AJ_APUR  = ?"

                        cmd.CommandText = SQL
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntradaDestino)
                        cmd.Parameters.AddWithValue("@OrigemTela", txtOrigemTela.Text)
                        cmd.Parameters.AddWithValue("@COD_AJ_APUR", Mid(cmbCodigoAjuste.Text.Trim, 1, 8))
                        ' The reader is closed before the same command is reused for the write.
                        Reader = cmd.ExecuteReader
                        If Reader.Read Then
                            AcaoCaixa = "A"
                        Else
                            AcaoCaixa = "I"
                        End If
                        Reader.Close()

                        cmd.Parameters.Clear()
                        If AcaoCaixa = "A" Then

                            ' OleDb binds ? placeholders by position, not by name, so the
                            ' AddWithValue order must follow the placeholders; COD_AJ_APUR is set
                            ' to the value it is matched on, so in effect only the accounts and
                            ' history change.
                            SQL = "Update [" + ServidorLocalRemoto + "].[" + Centralizador + "].dbo.TORROREXClassificacaoContabilE111 Set "
                            SQL += "ContaContabilDebito  = ?,"
                            SQL += "ContaContabilCredito  = ?,"
                            SQL += "COD_AJ_APUR  = ?,"
                            SQL += "Historico            = ?"
                            SQL += " Where CaixaEntrada = ?"
                            SQL += " AND OrigemTela = ?"
                            SQL += " AND len(rtrim(COD_AJ_APUR)) = 8"
                            SQL += " AND COD_AJ_APUR  = ?"
                            cmd.Parameters.AddWithValue("@ContaContabilDebito", txtContaDebito.Text.Trim)
                            cmd.Parameters.AddWithValue("@ContaContabilCredito", txtContaCredito.Text.Trim)
                            cmd.Parameters.AddWithValue("@COD_AJ_APUR", Mid(cmbCodigoAjuste.Text.Trim, 1, 8))
                            cmd.Parameters.AddWithValue("@Historico", txtHistorico.Text.Trim)
                            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntradaDestino)
                            cmd.Parameters.AddWithValue("@OrigemTela", txtOrigemTela.Text)
                            cmd.Parameters.AddWithValue("@COD_AJ_APUR_Where", Mid(cmbCodigoAjuste.Text.Trim, 1, 8))

                        Else
                            ' Parameter order below follows the column list, one value per ?
                            ' placeholder.
                            SQL = "Insert Into [" + ServidorLocalRemoto + "].[" + Centralizador + "].dbo.TORROREXClassificacaoContabilE111 ("
                            SQL += "COD_AJ_APUR,"
                            SQL += "CaixaEntrada,"
                            SQL += "OrigemTela,"
                            SQL += "ContaContabilDebito,"
                            SQL += "ContaContabilCredito,"
                            SQL += "Historico"
                            SQL += ") values ("
                            SQL += "?,?,?,?,?,?)"
                            cmd.Parameters.AddWithValue("@COD_AJ_APUR", Mid(cmbCodigoAjuste.Text.Trim, 1, 8))
                            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntradaDestino)
                            cmd.Parameters.AddWithValue("@OrigemTela", txtOrigemTela.Text)
                            cmd.Parameters.AddWithValue("@ContaContabilDebito", txtContaDebito.Text.Trim)
                            cmd.Parameters.AddWithValue("@ContaContabilCredito", txtContaCredito.Text.Trim)
                            cmd.Parameters.AddWithValue("@Historico", txtHistorico.Text.Trim)
                        End If
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                        cmd.Parameters.Clear()

                    Else

                        ' Replace-all mode: deletes every row of the destination box whose trimmed
                        ' code is 8 characters long, keeping rows with other code lengths, then
                        ' inserts one row per grid line with CaixaEntrada switched to the
                        ' destination.
                        SQL = "delete  [" + ServidorLocalRemoto + "].[" + Centralizador + "].dbo.TORROREXClassificacaoContabilE111 "
                        SQL += " Where CaixaEntrada = ?"
                        SQL += " AND len(rtrim(COD_AJ_APUR)) = 8"

                        cmd.CommandText = SQL
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntradaDestino)
                        cmd.ExecuteNonQuery()
                        ' Cell values are read with Value.ToString, which needs a non-Nothing
                        ' value; AllowUserToAddRows is False from FormataDataGridView, so there is
                        ' no empty new-row line in this loop.
                        For K As Integer = 0 To DataGridView1.Rows.Count - 1


                            SQL = "Insert Into [" + ServidorLocalRemoto + "].[" + Centralizador + "].dbo.TORROREXClassificacaoContabilE111 ("
                            SQL += "COD_AJ_APUR,"
                            SQL += "CaixaEntrada,"
                            SQL += "OrigemTela,"
                            SQL += "ContaContabilDebito,"
                            SQL += "ContaContabilCredito,"
                            SQL += "Historico"
                            SQL += ") values ("
                            SQL += "?,?,?,?,?,?)"

                            cmd.CommandText = SQL
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@COD_AJ_APUR", DataGridView1.Rows(K).Cells("COD_AJ_APUR").Value.ToString)
                            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntradaDestino)
                            cmd.Parameters.AddWithValue("@OrigemTela", DataGridView1.Rows(K).Cells("OrigemTela").Value.ToString)
                            cmd.Parameters.AddWithValue("@ContaContabilDebito", DataGridView1.Rows(K).Cells("ContaContabilDebito").Value.ToString)
                            cmd.Parameters.AddWithValue("@ContaContabilCredito", DataGridView1.Rows(K).Cells("ContaContabilCredito").Value.ToString)
                            cmd.Parameters.AddWithValue("@Historico", DataGridView1.Rows(K).Cells("Historico").Value.ToString)
                            cmd.ExecuteNonQuery()
                        Next K
                        cmd.Parameters.Clear()

                    End If
                Next I

                ' Shown once after all selected boxes, and also when no box is selected.
                MsgBox("Registro Gravados com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub
            Finally
                ' Runs on success and failure alike; on failure the Exit Sub in Catch still skips
                ' the refresh below, leaving the editor as it was.
                If DB.State = ConnectionState.Open Then
                    DB.Close()
                End If
            End Try
        End If

        ' The refresh already clears and locks the fields; LimpaTela and disabling gp complete the
        ' return to browse mode.
        btnRefresh_Click(sender, e)
        LimpaTela()
        gp.Enabled = False

    End Sub

    ''' <summary>
    ''' Deletes only from the current CaixaEntrada, keyed by origin, 8-character code and box;
    ''' nothing is replicated to other boxes, and the grid is refreshed whether or not
    ''' ExcluirRegistro succeeded.
    ''' </summary>
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If MsgBox("Deseja Excluir o Registro?", _
                          MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim oClassificacaoContabil As New ClassificacaoContabilE111("E111")
        oClassificacaoContabil.OrigemTela = txtOrigemTela.Text.Trim
        oClassificacaoContabil.COD_AJ_APUR = Mid(cmbCodigoAjuste.Text.Trim, 1, 8)
        oClassificacaoContabil.CaixaEntrada = CaixaEntrada
        If Not oClassificacaoContabil.ExcluirRegistro Then
            MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        Else
            MsgBox("Registro Excluído com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")

        End If
        btnRefresh_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Loads the entered row into the editor and switches to update mode; it fires for every cell
    ''' entered, so moving along one row reloads the same values.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' RowIndex is -1 for header cells.
        If e.RowIndex < 0 Then Exit Sub
        Acao = "A"
        LimpaTela()
        Dim oClassificacaoContabil As New ClassificacaoContabilE111("E111")

        oClassificacaoContabil.OrigemTela = DataGridView1.Rows(e.RowIndex).Cells("OrigemTela").Value.ToString.Trim

        ' A row with an empty origin stops here after Acao has already become "A" and the fields
        ' were cleared.
        If oClassificacaoContabil.OrigemTela.Length <= 0 Then Exit Sub
        txtOrigemTela.Text = oClassificacaoContabil.OrigemTela
        txtHistorico.Text = DataGridView1.Rows(e.RowIndex).Cells("Historico").Value.ToString.Trim
        txtContaDebito.Text = DataGridView1.Rows(e.RowIndex).Cells("ContaContabilDebito").Value.ToString.Trim
        txtContaCredito.Text = DataGridView1.Rows(e.RowIndex).Cells("ContaContabilCredito").Value.ToString.Trim
        ' FindString picks the first combo item that starts with the stored code; if none does it
        ' returns -1, which clears the selection.
        cmbCodigoAjuste.SelectedIndex = cmbCodigoAjuste.FindString(DataGridView1.Rows(e.RowIndex).Cells("COD_AJ_APUR").Value.ToString.Trim)
        COD_AJ_APUR_Anterior = DataGridView1.Rows(e.RowIndex).Cells("COD_AJ_APUR").Value.ToString.Trim
        btnExcluir.Enabled = True
        ' The origin stays locked in update mode because it is part of the match key in btnExcluir
        ' and in the replication queries.
        txtOrigemTela.Enabled = False
        cmbCodigoAjuste.Enabled = True
        txtContaDebito.Enabled = True
        txtContaCredito.Enabled = True
        txtHistorico.Enabled = True
        gp.Enabled = True

    End Sub

    ''' <summary>
    ''' Clears the editor fields but leaves Acao unchanged; setting SelectedIndex to 0 needs the
    ''' combo to hold at least one item, otherwise the ComboBox throws.
    ''' </summary>
    Private Sub LimpaTela()

        txtOrigemTela.Text = ""
        txtHistorico.Text = ""
        txtContaDebito.Text = ""
        cmbCodigoAjuste.SelectedIndex = 0
        txtContaCredito.Text = ""
    End Sub

    ''' <summary>
    ''' Column names must match those supplied by PopulaGrid; a missing name makes Columns return
    ''' Nothing and the property assignment fails.
    ''' </summary>
    Private Sub FormataDataGridView()


        With DataGridView1

            .Columns("CaixaEntrada").HeaderText = "Caixa Entrada"
            .Columns("CaixaEntrada").Visible = False

            .Columns("OrigemTela").HeaderText = "Origem tela"
            .Columns("COD_AJ_APUR").HeaderText = "Código de Ajuste da Apuração "
            .Columns("ContaContabilDebito").HeaderText = "Conta Contabil Debito"
            .Columns("ContaContabilCredito").HeaderText = "Conta Contabil Credito"
            .Columns("Historico").HeaderText = "Código Histórico Padrão"

        End With

        DataGridView1.DefaultCellStyle.NullValue = ""

        ' Every column but the last sizes to its displayed cells; the last one fills the remaining
        ' width.
        For I As Integer = 0 To DataGridView1.ColumnCount - 1
            If I = DataGridView1.ColumnCount - 1 Then
                DataGridView1.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                DataGridView1.Columns(I).AutoSizeMode =
                         DataGridViewAutoSizeColumnMode.DisplayedCells
            End If

        Next

        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        ' These grid-level settings stay in effect when btnSalvar reloads the grid without calling
        ' this method.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False
        Dim CustomStyle = New DataGridViewCellStyle
        ' Color of datagridview
        CustomStyle.BackColor = Color.FromArgb(216, 228, 248)
        ' assembles to datagridview
        DataGridView1.AlternatingRowsDefaultCellStyle = CustomStyle
        DataGridView1.MultiSelect = False
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False


    End Sub

    ''' <summary>
    ''' Returns True only when every check passes; checks run in the order origin, history, debit,
    ''' credit, code and stop at the first empty one with its own message. The text boxes are
    ''' checked by raw length while the combo is trimmed first, so spaces alone pass for the text
    ''' boxes here.
    ''' </summary>
    Private Function Consistencias() As Boolean
        Consistencias = False

        If txtOrigemTela.Text.Length = 0 Then
            MsgBox("O campo Origem Tela é obrigatório", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Function
        End If

        If txtHistorico.Text.Length = 0 Then
            MsgBox("O campo  Histórico   é obrigatório", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Function
        End If

        If txtContaDebito.Text.Length = 0 Then
            MsgBox("O campo  Conta Débito  é obrigatório", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Function
        End If

        If txtContaCredito.Text.Length = 0 Then
            MsgBox("O campo  Conta Crédito  é obrigatório", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Function
        End If

        If cmbCodigoAjuste.Text.Trim.Length = 0 Then
            MsgBox("O campo  Código de Ajuste  é obrigatório", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Function
        End If

        ' Replace-all with an empty grid is refused, since each destination would lose its
        ' 8-character rows and receive nothing.
        If chkRefletirSalvar.Checked And optRefletirSalvarTodosParametrosCarregados.Checked Then
            If DataGridView1.Rows.Count = 0 Then
                MsgBox("Selecionado para Refletir o Salvar de Todos os Parâmetros Contábeis carregados na Lista, porém não há nenhum Parâmetro carregado", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Function
            End If
        End If

        Consistencias = True


    End Function

    ''' <summary>
    ''' Checking enables the box list and both options and resets the choice to the single-parameter
    ''' option every time; unchecking disables them but keeps the list selection, which btnSalvar
    ''' ignores while the box is unchecked.
    ''' </summary>
    Private Sub chkRefletirSalvar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRefletirSalvar.CheckedChanged

        If chkRefletirSalvar.Checked Then
            lstCaixasEntrada.Enabled = True
            optRefletirSalvarSomenteParametroSelecionado.Enabled = True
            optRefletirSalvarTodosParametrosCarregados.Enabled = True
            optRefletirSalvarSomenteParametroSelecionado.Checked = True
        Else

            lstCaixasEntrada.Enabled = False
            optRefletirSalvarSomenteParametroSelecionado.Enabled = False
            optRefletirSalvarTodosParametrosCarregados.Enabled = False

        End If

    End Sub
End Class
