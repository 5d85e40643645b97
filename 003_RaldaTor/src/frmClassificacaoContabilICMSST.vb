''' <summary>
''' Lets the user view and edit the ContaContabilDebito, ContaContabilCredito, Historico and
''' ComplementoHistoricoPadrao ICMS ST fields of the inbox in CaixaEntrada, for one of four totals
''' chosen in cmbFiltro. Load reads the tax flags and fills the filter combo. It then fills
''' lstCaixasEntrada from the TabelaBasesSPED table in the form's DataSet, taken from either the
''' DORMENIA/RENRIREX list or the child bases of CaixaEntrada. btnRefresh reads the record through
''' TORROREXFuncoes.CaixaEntrada and fills only the boxes of the current filter. btnSalvar writes
''' those boxes back through the same class; when chkRefletirSalvar is ticked, it also runs one
''' parameterized UPDATE per selected list item against that item's centralizer database and appends
''' an audit entry. The filter label is the one switch: LimpaTela, refresh, save and the group
''' visibility handler all compare cmbFiltro.Text against the four exact labels added by
''' PopulaComboFiltro.
''' </summary>
Public Class frmClassificacaoContabilICMSST
    'VERSÃO 1.0.0.0

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Dim objTran As System.Data.OleDb.OleDbTransaction
    ''' <summary>
    ''' DB and cmd are shared by every pass of the replication loop in btnSalvar; the connection
    ''' string is set there before the open, and the command's parameters are cleared for each
    ''' target record.
    ''' </summary>
    Public DB As New OleDb.OleDbConnection
    Public cmd As New OleDb.OleDbCommand
    ''' <summary>
    ''' CaixaEntrada and the two connection strings are read in Load, so the caller must assign them
    ''' before the form is shown; CaixaEntrada is also the Identificacao used by refresh and save.
    ''' </summary>
    Public CaixaEntrada As String = ""
    Public ListaCaixasCentralizadores As String = ""
    Public UF As String = ""
    ''' <summary>
    ''' Holds TabelaBasesSPED, filled in Load and searched in btnSalvar to find the centralizer and
    ''' server of each selected list item, so the list and this table must stay in step.
    ''' </summary>
    Dim DataSet As New DataSet
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""

    Public RegimeTributario As String = ""
    Public RegimeEspecialICMS As String = ""
    Public RegimeEspecialICMSDePara As String = ""

    Public RegimeEspecialICMS2 As String = ""
    Public RegimeBenefEspICMS As String = ""
    Public CodContribuicao As String = ""
    Public ManutencaoProibida As Boolean = False

    ''' <summary>
    ''' Passed to RecuperaFlagsTributarias in Load and then to PopulaTabelaBasesSPEDFilhasComNome
    ''' when the child bases are loaded.
    ''' </summary>
    Public CaixaEntradaBaseRelacionaProduto As String = ""

    ''' <summary>
    ''' Carrega Dados na Tela
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmClassificacaoContabilICMS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cListaCaixaEntradaSeparadaVirgula As String
        Dim cListaCaixaEntradaVetor() As String

        Text = "(TORROREX) -  Manutenção dos Parâmetros de Contabilização do ICMS ST - " & CaixaEntrada

        'populando combo
        PopulaComboFiltro(cmbFiltro)
        ' Selecting index 0 makes <Crédito> the starting filter and raises
        ' cmbFiltro_SelectedIndexChanged, which runs LimpaTela before the rest of Load.
        cmbFiltro.SelectedIndex = 0

        'redimensiona tela
        DataGridView1.Width = 1045
        DataGridView1.Height = 420
        lstCaixasEntrada.Height = 395

        ' Hiding all four groups undoes what the SelectedIndexChanged raised above just showed;
        ' the LimpaTela call after RecuperaFlagsTributarias turns the current filter's group back
        ' on.
        grpICMSImpostosCompensar.Visible = False
        grpICMSImpostosRecolher.Visible = False
        grpICMSTotaisCredito.Visible = False
        grpICMSTotaisDebitos.Visible = False

        ' The list is rebuilt from scratch, one item per row of TabelaBasesSPED loaded below.
        lstCaixasEntrada.Items.Clear()

        Dim CaixaBase As String = ""
        Dim ProdEstanciado As String = ""
        Dim msgErro As String = ""

        Funcoes.RecuperaFlagsTributarias(MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada, RegimeTributario, CaixaBase, UF, CaixaEntradaBaseRelacionaProduto, ProdEstanciado, RegimeEspecialICMS, RegimeEspecialICMSDePara, RegimeEspecialICMS2, RegimeBenefEspICMS, CodContribuicao, False, msgErro)
        ' Shows the group box of the current filter again after all four were hidden, and clears
        ' its text boxes.
        LimpaTela()

        ' Comma-separated codes of the DORMENIA/RENRIREX parent inboxes; the test below decides
        ' which of the two loaders fills TabelaBasesSPED.
        cListaCaixaEntradaSeparadaVirgula = Funcoes.LstCaixaEntradaDORMENIAFilhosRenrirex(MySettingsConnectionStringMYGASGER)
        ' This matches whole codes in the comma-separated list, each compared after trimming.
        If Array.Exists(cListaCaixaEntradaSeparadaVirgula.Split(","c), Function(c As String) c.Trim = CaixaEntrada.Trim) Then
            'é uma caixa DORMENIA / RENRIREX Mãe
            Dim CaixaEntradaSTR As String = ""

            ' The list is split again to build the argument for PopulaTabelaBasesDormenia: every
            ' code, trimmed and passed through Funcoes.aspas, each followed by a comma.
            cListaCaixaEntradaVetor = cListaCaixaEntradaSeparadaVirgula.Trim.Split(",")

            For i = 0 To cListaCaixaEntradaVetor.Length - 1
                CaixaEntradaSTR += Funcoes.aspas(cListaCaixaEntradaVetor(i).ToString.Trim) & ","
            Next
            ' Drops the last comma, so codes A and B give aspas(A) & "," & aspas(B); Split always
            ' returns at least one element, so there is always a comma to drop.
            CaixaEntradaSTR = Mid(CaixaEntradaSTR, 1, CaixaEntradaSTR.Length - 1)

            Funcoes.PopulaTabelaBasesDormenia(MySettingsConnectionStringMYGASGER, CaixaEntradaSTR, DataSet)
            For k = 0 To DataSet.Tables("TabelaBasesSPED").Rows.Count - 1
                ' Each item is Nome cut or padded to 40 characters, a hyphen, then CaixaEntrada
                ' cut or padded to 20. Nome 'Filial' with code '0123' shows 'Filial' plus 34
                ' spaces, '-', then '0123' plus 16 spaces; btnSalvar takes the code back from the
                ' text after the last hyphen.
                lstCaixasEntrada.Items.Add(Mid(DataSet.Tables("TabelaBasesSPED").Rows(k).Item("Nome").ToString & Space(40), 1, 40) & "-" & Mid(DataSet.Tables("TabelaBasesSPED").Rows(k).Item("CaixaEntrada").ToString & Space(20), 1, 20))
            Next
        Else
            ' The period end is a fixed literal and InicioPeriodo keeps the DateTime default; both
            ' are handed to PopulaTabelaBasesSPEDFilhasComNome together with CaixaEntrada.
            Dim FimPeriodo As DateTime = CDate("2010-12-31")
            Dim InicioPeriodo As DateTime

            'recupera a listagem de caixas
            Funcoes.PopulaTabelaBasesSPEDFilhasComNome(MySettingsConnectionStringMYGASGER, CaixaEntrada, CaixaEntradaBaseRelacionaProduto, DataSet, FimPeriodo, InicioPeriodo)
            ' Same item layout as the DORMENIA branch, so the parsing in btnSalvar works for
            ' either source.
            For k = 0 To DataSet.Tables("TabelaBasesSPED").Rows.Count - 1
                lstCaixasEntrada.Items.Add(Mid(DataSet.Tables("TabelaBasesSPED").Rows(k).Item("Nome").ToString & Space(40), 1, 40) & "-" & Mid(DataSet.Tables("TabelaBasesSPED").Rows(k).Item("CaixaEntrada").ToString & Space(20), 1, 20))
            Next
        End If


        If Not (lstCaixasEntrada.Items.Count = 0) Then
            chkRefletirSalvar.Checked = True
        Else
            chkRefletirSalvar.Checked = False
        End If
        ' Whatever the branch above set, this assignment leaves the box unchecked, so replication
        ' to other inboxes happens only after the user ticks it.
        chkRefletirSalvar.Checked = False
    End Sub

    ''' <summary>
    ''' Reloads the stored values for CaixaEntrada; it also runs after every successful save, so the
    ''' boxes show what was written.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim CaixaEntradaClass As New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)
        ' LimpaTela clears the current filter's boxes first, so if SelectRegistro returns False
        ' the form is left blank instead of showing old values.
        DataGridView1.Columns.Clear()
        LimpaTela()

        CaixaEntradaClass.Identificacao = CaixaEntrada
        If Not CaixaEntradaClass.SelectRegistro Then
            Exit Sub
        End If

        ' Only the four boxes of the current filter are filled; the boxes of the other filters sit
        ' in hidden groups.
        If (cmbFiltro.Text = "<Crédito>") Then
            'totais creditos
            txtContaContabilCreditoICMSSTTotalCreditos.Text = CaixaEntradaClass.ContaContabilCreditoICMSSTTotalCreditos
            txtContaContabilDebitoICMSSTTotalCreditos.Text = CaixaEntradaClass.ContaContabilDebitoICMSSTTotalCreditos
            txtComplementoHistoricoPadraoICMSSTTotalCreditos.Text = CaixaEntradaClass.ComplementoHistoricoPadraoICMSSTTotalCreditos
            txtHistoricoICMSSTTotalCreditos.Text = CaixaEntradaClass.HistoricoICMSSTTotalCreditos
        ElseIf (cmbFiltro.Text = "<Débito>") Then
            'totais debitos
            txtContaContabilCreditoICMSSTTotalDebitos.Text = CaixaEntradaClass.ContaContabilCreditoICMSSTTotalDebitos
            txtContaContabilDebitoICMSSTTotalDebitos.Text = CaixaEntradaClass.ContaContabilDebitoICMSSTTotalDebitos
            txtComplementoHistoricoPadraoICMSSTTotalDebitos.Text = CaixaEntradaClass.ComplementoHistoricoPadraoICMSSTTotalDebitos
            txtHistoricoICMSSTTotalDebitos.Text = CaixaEntradaClass.HistoricoICMSSTTotalDebitos
        ElseIf (cmbFiltro.Text = "<Impostos a Recolher>") Then
            'totais impostos a recolher
            txtContaContabilCreditoICMSSTTotalRecolher.Text = CaixaEntradaClass.ContaContabilCreditoICMSSTTotalRecolher
            txtContaContabilDebitoICMSSTTotalRecolher.Text = CaixaEntradaClass.ContaContabilDebitoICMSSTTotalRecolher
            txtComplementoHistoricoPadraoICMSSTTotalRecolher.Text = CaixaEntradaClass.ComplementoHistoricoPadraoICMSSTTotalRecolher
            txtHistoricoICMSSTTotalRecolher.Text = CaixaEntradaClass.HistoricoICMSSTTotalRecolher
        ElseIf (cmbFiltro.Text = "<Impostos a Compensar>") Then
            'totais impostos a compensar
            txtContaContabilCreditoICMSSTTotalCompensar.Text = CaixaEntradaClass.ContaContabilCreditoICMSSTTotalCompensar
            txtContaContabilDebitoICMSSTTotalCompensar.Text = CaixaEntradaClass.ContaContabilDebitoICMSSTTotalCompensar
            txtComplementoHistoricoPadraoICMSSTTotalCompensar.Text = CaixaEntradaClass.ComplementoHistoricoPadraoICMSSTTotalCompensar
            txtHistoricoICMSSTTotalCompensar.Text = CaixaEntradaClass.HistoricoICMSSTTotalCompensar
        End If

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Saves the four fields of the current filter for CaixaEntrada, then optionally repeats them
    ''' on each selected inbox of the list, and finally reloads the screen.
    ''' </summary>
    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        ' A cell still in edit mode blocks the save, with a message naming the value being edited.
        If DataGridView1.IsCurrentCellInEditMode Then
            MsgBox("Ainda esta em Modo de Edição a Informaçao: " & DataGridView1.CurrentCell.Value, MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim CaixaEntradaClass As New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)

        If (cmbFiltro.Text = "<Crédito>") Then
            'totais creditos
            CaixaEntradaClass.ContaContabilDebitoICMSSTTotalCreditos = txtContaContabilDebitoICMSSTTotalCreditos.Text.Trim
            CaixaEntradaClass.ContaContabilCreditoICMSSTTotalCreditos = txtContaContabilCreditoICMSSTTotalCreditos.Text.Trim
            CaixaEntradaClass.HistoricoICMSSTTotalCreditos = txtHistoricoICMSSTTotalCreditos.Text.Trim
            CaixaEntradaClass.ComplementoHistoricoPadraoICMSSTTotalCreditos = txtComplementoHistoricoPadraoICMSSTTotalCreditos.Text.Trim
        ElseIf (cmbFiltro.Text = "<Débito>") Then
            'totais debitos 
            CaixaEntradaClass.ContaContabilDebitoICMSSTTotalDebitos = txtContaContabilDebitoICMSSTTotalDebitos.Text.Trim
            CaixaEntradaClass.ContaContabilCreditoICMSSTTotalDebitos = txtContaContabilCreditoICMSSTTotalDebitos.Text.Trim
            CaixaEntradaClass.HistoricoICMSSTTotalDebitos = txtHistoricoICMSSTTotalDebitos.Text.Trim
            CaixaEntradaClass.ComplementoHistoricoPadraoICMSSTTotalDebitos = txtComplementoHistoricoPadraoICMSSTTotalDebitos.Text.Trim
        ElseIf (cmbFiltro.Text = "<Impostos a Recolher>") Then
            'totais impostos a recolher 
            CaixaEntradaClass.ContaContabilDebitoICMSSTTotalRecolher = txtContaContabilDebitoICMSSTTotalRecolher.Text.Trim
            CaixaEntradaClass.ContaContabilCreditoICMSSTTotalRecolher = txtContaContabilCreditoICMSSTTotalRecolher.Text.Trim
            CaixaEntradaClass.HistoricoICMSSTTotalRecolher = txtHistoricoICMSSTTotalRecolher.Text.Trim
            CaixaEntradaClass.ComplementoHistoricoPadraoICMSSTTotalRecolher = txtComplementoHistoricoPadraoICMSSTTotalRecolher.Text.Trim
        ElseIf (cmbFiltro.Text = "<Impostos a Compensar>") Then
            'totais impostos a compensar
            CaixaEntradaClass.ContaContabilDebitoICMSSTTotalCompensar = txtContaContabilDebitoICMSSTTotalCompensar.Text.Trim
            CaixaEntradaClass.ContaContabilCreditoICMSSTTotalCompensar = txtContaContabilCreditoICMSSTTotalCompensar.Text.Trim
            CaixaEntradaClass.HistoricoICMSSTTotalCompensar = txtHistoricoICMSSTTotalCompensar.Text.Trim
            CaixaEntradaClass.ComplementoHistoricoPadraoICMSSTTotalCompensar = txtComplementoHistoricoPadraoICMSSTTotalCompensar.Text.Trim
        End If
        ' Receives the filter label, CaixaEntrada and the logged user's login and name after only
        ' the current filter's four properties were set.
        CaixaEntradaClass.AlterarRegistroICMSST(cmbFiltro.Text, CaixaEntrada, My.Settings.UsuarioLogin, My.Settings.UsuarioNome)

        ' Replication runs only when the box is ticked, and only on items selected in
        ' lstCaixasEntrada; with none selected, the loop does nothing.
        If (chkRefletirSalvar.Checked) Then
            Try
                'REFLETIR SALVAR NAS CAIXAS SELECIONADAS
                DB.ConnectionString = My.Settings.ConnectionStringDB2
                ' The connection is opened once for the whole loop and closed in Finally, whether
                ' or not an update fails.
                cmd.Connection = DB
                If DB.State = ConnectionState.Closed Then
                    DB.Open()
                End If

                Dim CaixaEntradaSelecionada As String
                Dim sql As String, sqlLog, ServidorLocalRemoto, CaixaCentralizador As String

                'formando o sql
                Dim dr() As DataRow

                ' For each selected item, the text after the last hyphen, trimmed, is the target
                ' Identificacao: 'Filial    -0123    ' gives '0123'. That code is then looked up
                ' in TabelaBasesSPED, and the first matching row supplies the centralizer database
                ' and the server instance.
                For i As Integer = 0 To lstCaixasEntrada.SelectedItems.Count - 1

                    'pegando a caixa de entrada do selecionado
                    CaixaEntradaSelecionada = lstCaixasEntrada.SelectedItems(i).ToString.Split("-")(lstCaixasEntrada.SelectedItems(i).ToString.Split("-").Length - 1).Trim

                    'recuperando o dataset
                    dr = DataSet.Tables("TabelaBasesSPED").Select("CaixaEntrada = " & Funcoes.aspas(CaixaEntradaSelecionada))

                    'pegando os dados do Dataset
                    CaixaCentralizador = dr(0).Item("Centralizador").ToString.Trim

                    ' Only dr(0) is used; a code with no matching row raises an exception, which
                    ' the Catch below reports.
                    ServidorLocalRemoto = Funcoes.RetornaNomeInstanciaServidorLocalRemoto(dr(0).Item("ServidorLocalRemoto").ToString.Trim)
                    'código principal-----------------------------------------------------
                    sql = ""
                    sqlLog = ""
                    ' Parameters are cleared for each item because OleDb binds them by position,
                    ' in the order of the ? markers: the four filter fields, then LogAlteracao,
                    ' then Identificacao.
                    cmd.Parameters.Clear()

                    ' The table gets a four-part name built from the lookup above; only names are
                    ' concatenated, while every value goes in as a parameter.
                    sql = "Update " & "[" & ServidorLocalRemoto & "].[" & CaixaCentralizador & "].dbo.TORROREXCaixaEntrada Set "

                    ' Each AdicionaCampoAtualizacao call appends 'column = ?,' to sql and 'column
                    ' = value,' to sqlLog; the trailing comma lets the LogAlteracao assignment
                    ' follow directly.
                    If (cmbFiltro.Text = "<Crédito>") Then
                        AdicionaCampoAtualizacao("ContaContabilDebitoICMSSTTotalCreditos", txtContaContabilDebitoICMSSTTotalCreditos.Text, sql, sqlLog)
                        AdicionaCampoAtualizacao("ContaContabilCreditoICMSSTTotalCreditos", txtContaContabilCreditoICMSSTTotalCreditos.Text, sql, sqlLog)
                        AdicionaCampoAtualizacao("HistoricoICMSSTTotalCreditos", txtHistoricoICMSSTTotalCreditos.Text, sql, sqlLog)
                        AdicionaCampoAtualizacao("ComplementoHistoricoPadraoICMSSTTotalCreditos", txtComplementoHistoricoPadraoICMSSTTotalCreditos.Text, sql, sqlLog)
                    ElseIf (cmbFiltro.Text = "<Débito>") Then
                        AdicionaCampoAtualizacao("ContaContabilDebitoICMSSTTotalDebitos", txtContaContabilDebitoICMSSTTotalDebitos.Text, sql, sqlLog)
                        AdicionaCampoAtualizacao("ContaContabilCreditoICMSSTTotalDebitos", txtContaContabilCreditoICMSSTTotalDebitos.Text, sql, sqlLog)
                        AdicionaCampoAtualizacao("HistoricoICMSSTTotalDebitos", txtHistoricoICMSSTTotalDebitos.Text, sql, sqlLog)
                        AdicionaCampoAtualizacao("ComplementoHistoricoPadraoICMSSTTotalDebitos", txtComplementoHistoricoPadraoICMSSTTotalDebitos.Text, sql, sqlLog)
                    ElseIf (cmbFiltro.Text = "<Impostos a Recolher>") Then
                        AdicionaCampoAtualizacao("ContaContabilDebitoICMSSTTotalRecolher", txtContaContabilDebitoICMSSTTotalRecolher.Text, sql, sqlLog)
                        AdicionaCampoAtualizacao("ContaContabilCreditoICMSSTTotalRecolher", txtContaContabilCreditoICMSSTTotalRecolher.Text, sql, sqlLog)
                        AdicionaCampoAtualizacao("HistoricoICMSSTTotalRecolher", txtHistoricoICMSSTTotalRecolher.Text, sql, sqlLog)
                        AdicionaCampoAtualizacao("ComplementoHistoricoPadraoICMSSTTotalRecolher", txtComplementoHistoricoPadraoICMSSTTotalRecolher.Text, sql, sqlLog)
                    ElseIf (cmbFiltro.Text = "<Impostos a Compensar>") Then
                        AdicionaCampoAtualizacao("ContaContabilDebitoICMSSTTotalCompensar", txtContaContabilDebitoICMSSTTotalCompensar.Text, sql, sqlLog)
                        AdicionaCampoAtualizacao("ContaContabilCreditoICMSSTTotalCompensar", txtContaContabilCreditoICMSSTTotalCompensar.Text, sql, sqlLog)
                        AdicionaCampoAtualizacao("HistoricoICMSSTTotalCompensar", txtHistoricoICMSSTTotalCompensar.Text, sql, sqlLog)
                        AdicionaCampoAtualizacao("ComplementoHistoricoPadraoICMSSTTotalCompensar", txtComplementoHistoricoPadraoICMSSTTotalCompensar.Text, sql, sqlLog)
                    End If

                    'TRECHO QUE LOGA A INFORMAÇÃO SOBRE QUEM FEZ A ALTERAÇÃO
                    sqlLog += "Usuario = " & My.Settings.UsuarioLogin & My.Settings.UsuarioNome & ","
                    ' The entry ends with login and name run together, then the change time. It is
                    ' added to the existing LogAlteracao after a '|' separator, with isnull
                    ' treating an empty log as ''.
                    sqlLog += "DataAlteracao = " & Funcoes.aspas(Format(Now, "yyyy/MM/dd HH:mm"))
                    sql += "LogAlteracao = ltrim(rtrim(isnull(LogAlteracao,''))) + '|' + ?"
                    cmd.Parameters.AddWithValue("@LogAlteracao", sqlLog)

                    sql += " where Identificacao = ?"
                    ' Identificacao is the code taken from the list item, not CaixaEntrada, so
                    ' each selected inbox has its own row updated.
                    cmd.Parameters.AddWithValue("@Identificacao", CaixaEntradaSelecionada)

                    cmd.CommandText = sql
                    ' Each update takes effect on its own; if a later item fails, the earlier ones
                    ' stay written.
                    cmd.ExecuteNonQuery()
                Next
            Catch ex As Exception
                ' Exit Sub skips the success message and the refresh, while Finally still closes
                ' the connection.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub
            Finally
                If DB.State = ConnectionState.Open Then
                    DB.Close()
                End If
            End Try
        End If

        ' Reached when replication is off or every selected update ran; the refresh then reloads
        ' the current filter's values.
        MsgBox("Salvo com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
        btnRefresh_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Adds one column to the UPDATE being built. The trimmed value becomes a positional parameter
    ''' and also goes, quoted, into the audit text, so the log records the same value that is
    ''' written.
    ''' </summary>
    Private Sub AdicionaCampoAtualizacao(ByVal coluna As String, ByVal valor As String, ByRef sql As String, ByRef sqlLog As String)
        valor = valor.Trim
        sql += coluna & " = ?,"
        sqlLog += coluna & " = " & Funcoes.aspas(valor) & ","
        ' With OleDb the name here has no effect on binding; position relative to the other ?
        ' markers decides which value fills which column.
        cmd.Parameters.AddWithValue("@" & coluna, valor)
    End Sub

    ''' <summary>
    ''' Handling the event replaces the grid's default error dialog, and Cancel stops the failing
    ''' operation from completing.
    ''' </summary>
    Private Sub dtg_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            e.Cancel = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Header double-clicks have RowIndex -1 and leave at once; data rows lead to no action either.
    ''' </summary>
    Private Sub dtg_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        'não existe coluna relevante para se clicar
        If (e.RowIndex < 0) Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' These four labels are the exact strings every other method compares cmbFiltro.Text against,
    ''' so renaming one means changing those comparisons too.
    ''' </summary>
    Public Sub PopulaComboFiltro(ByRef combo As System.Windows.Forms.ToolStripComboBox)
        Try
            'especificados 
            cmbFiltro.Items.Clear()
            cmbFiltro.Items.Add("<Crédito>")
            cmbFiltro.Items.Add("<Débito>")
            cmbFiltro.Items.Add("<Impostos a Recolher>")
            cmbFiltro.Items.Add("<Impostos a Compensar>")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "MENSAGEM")
        End Try
    End Sub

    Private Sub cmbFiltro_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFiltro.SelectedIndexChanged
        ' Switching filters clears the boxes of the newly chosen filter and shows only its group.
        LimpaTela()
    End Sub

    ''' <summary>
    ''' The list can be used only while replication is ticked; disabling it keeps the current
    ''' selection but blocks changes to it.
    ''' </summary>
    Private Sub chkRefletirSalvar_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRefletirSalvar.CheckedChanged
        If chkRefletirSalvar.Checked Then
            lstCaixasEntrada.Enabled = True
        Else
            lstCaixasEntrada.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Clears only the four boxes of the filter in cmbFiltro.Text, then calls the visibility
    ''' handler directly with that text as sender, which is how the matching group gets shown.
    ''' </summary>
    Private Sub LimpaTela()
        If (cmbFiltro.Text = "<Crédito>") Then
            'totais creditos
            txtContaContabilCreditoICMSSTTotalCreditos.Text = ""
            txtContaContabilDebitoICMSSTTotalCreditos.Text = ""
            txtComplementoHistoricoPadraoICMSSTTotalCreditos.Text = ""
            txtHistoricoICMSSTTotalCreditos.Text = ""
        ElseIf (cmbFiltro.Text = "<Débito>") Then
            'totais debitos
            txtContaContabilCreditoICMSSTTotalDebitos.Text = ""
            txtContaContabilDebitoICMSSTTotalDebitos.Text = ""
            txtComplementoHistoricoPadraoICMSSTTotalDebitos.Text = ""
            txtHistoricoICMSSTTotalDebitos.Text = ""
        ElseIf (cmbFiltro.Text = "<Impostos a Recolher>") Then
            'totais impostos a recolher
            txtContaContabilCreditoICMSSTTotalRecolher.Text = ""
            txtContaContabilDebitoICMSSTTotalRecolher.Text = ""
            txtComplementoHistoricoPadraoICMSSTTotalRecolher.Text = ""
            txtHistoricoICMSSTTotalRecolher.Text = ""
        ElseIf (cmbFiltro.Text = "<Impostos a Compensar>") Then
            'totais impostos a compensar
            txtContaContabilCreditoICMSSTTotalCompensar.Text = ""
            txtContaContabilDebitoICMSSTTotalCompensar.Text = ""
            txtComplementoHistoricoPadraoICMSSTTotalCompensar.Text = ""
            txtHistoricoICMSSTTotalCompensar.Text = ""
        End If
        grpICMSImpostosCompensar_VisibleChanged(cmbFiltro.Text, Nothing)
    End Sub

    'automaticamente monitora mudança de grupbox visible para as opções <impostos a recolher> e demais
    Private Sub grpICMSImpostosCompensar_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpICMSImpostosCompensar.VisibleChanged, grpICMSImpostosRecolher.VisibleChanged, grpICMSTotaisCredito.VisibleChanged, grpICMSTotaisDebitos.VisibleChanged
        ' The sender is compared as text: LimpaTela passes the filter label, while a real
        ' VisibleChanged event passes a GroupBox, whose text form matches none of the labels, so
        ' the Visible changes made here don't run the handler again.
        If (sender.ToString = "<Crédito>") Then
            grpICMSTotaisDebitos.Visible = False
            grpICMSImpostosRecolher.Visible = False
            grpICMSImpostosCompensar.Visible = False
            grpICMSTotaisCredito.Visible = True
        ElseIf (sender.ToString = "<Débito>") Then
            grpICMSTotaisCredito.Visible = False
            grpICMSImpostosRecolher.Visible = False
            grpICMSImpostosCompensar.Visible = False
            grpICMSTotaisDebitos.Visible = True
        ElseIf (sender.ToString = "<Impostos a Recolher>") Then
            grpICMSTotaisCredito.Visible = False
            grpICMSTotaisDebitos.Visible = False
            grpICMSImpostosCompensar.Visible = False
            grpICMSImpostosRecolher.Visible = True
        ElseIf (sender.ToString = "<Impostos a Compensar>") Then
            grpICMSTotaisCredito.Visible = False
            grpICMSTotaisDebitos.Visible = False
            grpICMSImpostosRecolher.Visible = False
            grpICMSImpostosCompensar.Visible = True
        End If
    End Sub
End Class
