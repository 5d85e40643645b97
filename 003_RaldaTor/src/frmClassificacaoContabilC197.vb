' Maintains accounting classification entries for the C197 register of one CaixaEntrada:
' adjustment code, OrigemTela, debit and credit accounts, and Historico. It can also copy each
' save to other caixas picked in a list. Form_Load fills the adjustment-code combo and the caixa
' list, and caches the caixa rows in DataSet. btnRefresh loads the grid; entering a grid row
' copies its values into the edit fields and sets Acao to "A", while btnNovo sets "I". btnSalvar
' validates through Consistencias and saves locally through ClassificacaoContabilE111. When
' reflection is checked, it then writes to each selected caixa's database over one shared OleDb
' connection and command.
Imports System.Data.OleDb
Public Class frmClassificacaoContabilC197
    '-- Acesso ao banco de dados TORROREXMonitorFiscal. Necessário para executar comandos de manutenção nas tabelas de Origem - Destino e Apuração
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Shared by every replication statement in btnSalvar_Click, which opens it on demand and
    ''' closes it in its Finally block.
    ''' </summary>
    Private DB As New OleDbConnection
    ''' <summary>
    ''' Reused for each statement: CommandText and Parameters are replaced before every execution,
    ''' so nothing carries over from one caixa to the next.
    ''' </summary>
    Private cmd As New OleDbCommand
    Private objTran As OleDbTransaction
    ''' <summary>
    ''' These public fields are read in Form_Load and in the button handlers, so the caller must
    ''' assign them before the form loads; UF and CaixaEntrada choose which codes and grid rows
    ''' appear.
    ''' </summary>
    Public UF As String = ""
    Public ConnectionStringSPED As String = ""
    Public ConnectionStringDB As String = ""
    Public CaixaEntrada As String = ""
    ''' <summary>
    ''' "I" after btnNovo and "A" after a grid row is entered; btnSalvar inserts or updates by it,
    ''' and with any other value, such as the initial empty string, it skips the local save but
    ''' still replicates.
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
    ''' Filled in Form_Load as table TabelaBasesSPED; btnSalvar looks up each selected list entry
    ''' here to find its Centralizador database and server, so the list and this table must come
    ''' from the same load.
    ''' </summary>
    Private DataSet As New DataSet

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
    ''' Holds the code of the grid row last entered and is handed to the record on save, so an
    ''' update carries the code the row had before the user picked another in the combo.
    ''' </summary>
    Public COD_AJ_APUR_Anterior As String = ""


    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gp.Enabled = False
        Dim strCaixasEntrada As String
        Dim strCaixasCentralizadoras() As String
        ' The combo is filled before LimpaTela runs because LimpaTela sets SelectedIndex to 0,
        ' which needs at least one item.
        Dim DadosSPED As New TORROREXFuncoes.DadosSPED(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)


        ' Preenche o Código de ajuste da apuração
        DadosSPED.CriaTabela10Digitos(cmbCodigoAjuste, UF)

        ' Limpa a Tela
        LimpaTela()

        Dim CodSitTributariaCaixa As String = ""
        Dim CNPJCaixa As String = ""
        Dim mSituacaoTrib As String = ""

        ' Recupera as Flags tributárias das caixas filhas
        Funcoes.RecuperaFlagsTributarias(MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada, RegimeTributario, CodSitTributariaCaixa, UF, CaixaEntradaBaseRelacionaProduto, CNPJCaixa, RegimeEspecialICMS, RegimeEspecialICMSDePara, RegimeEspecialICMS2, RegimeBenefEspICMS, CodContribuicao, False, mSituacaoTrib)

        ' Limpa a Tela
        LimpaTela()

        ' Carrega as caixas de entrada filhas.
        strCaixasEntrada = Funcoes.LstCaixaEntradaDORMENIAFilhosRenrirex(MySettingsConnectionStringMYGASGER)

        ' Verifica se a Caixa de entrada origem é Centralizador
        If ("," & strCaixasEntrada.Replace(" ", "") & ",").IndexOf("," & CaixaEntrada.Trim & ",") >= 0 Then
            ' Reached when CaixaEntrada is itself in the child list; the test wraps both sides in
            ' commas so only whole entries match: "A1, B2" becomes ",A1,B2," and ",B2," is found,
            ' while "B" alone would not match inside "B2".
            Dim Caixas As String = ""

            ' A caixa em referência é um centralizador
            strCaixasEntrada = strCaixasEntrada.Trim
            strCaixasCentralizadoras = strCaixasEntrada.Split(",")
            For i = 0 To strCaixasCentralizadoras.Length - 1
                ' Each code is trimmed and passed through aspas, then joined with commas; for "A1,
                ' B2" this gives aspas(A1) + "," + aspas(B2) + ",", and Mid then drops the
                ' trailing comma.
                Caixas = Caixas + Funcoes.aspas(strCaixasCentralizadoras(i).ToString().Trim) + ","
            Next
            Caixas = Mid(Caixas, 1, Caixas.Length - 1)

            ' Preenche o DataSet
            Funcoes.PopulaTabelaBasesDormenia(MySettingsConnectionStringMYGASGER, Caixas, DataSet)
            For i = 0 To DataSet.Tables("TabelaBasesSPED").Rows.Count - 1
                ' Each list item is the name padded or cut to 40 characters, a hyphen, and the
                ' code padded to 20; btnSalvar recovers the code from the text after the last
                ' hyphen, so hyphens inside the name do no harm.
                Me.lstCaixasEntrada.Items.Add(Mid(DataSet.Tables("TabelaBasesSPED").Rows(i).Item("Nome").ToString + Space(40), 1, 40) + "-" + Mid(DataSet.Tables("TabelaBasesSPED").Rows(i).Item("CaixaEntrada").ToString + Space(20), 1, 20))
            Next
        Else
            Dim mdataFinal As Date = "2010-12-31"
            Dim mdataHoraAtualizacao As Date
            ' Fills the same TabelaBasesSPED table as the centralizer path, so both paths build
            ' list items the same way and the save lookup works for either.
            Funcoes.PopulaTabelaBasesSPEDFilhasComNome(MySettingsConnectionStringMYGASGER, CaixaEntrada, CaixaEntradaBaseRelacionaProduto, DataSet, mdataFinal, mdataHoraAtualizacao)
            For i = 0 To DataSet.Tables("TabelaBasesSPED").Rows.Count - 1
                Me.lstCaixasEntrada.Items.Add(Mid(DataSet.Tables("TabelaBasesSPED").Rows(i).Item("Nome").ToString + Space(40), 1, 40) + "-" + Mid(DataSet.Tables("TabelaBasesSPED").Rows(i).Item("CaixaEntrada").ToString + Space(20), 1, 20))
            Next
        End If
        ' Whatever this If sets, the next line leaves the box unchecked; CheckedChanged runs only
        ' when the value actually changes.
        If lstCaixasEntrada.Items.Count <> 0 Then
            chkRefletirSalvar.Checked = True
        Else
            chkRefletirSalvar.Checked = False
        End If
        chkRefletirSalvar.Checked = False       'Coloquei neste ponto devido a solicitação do cliente. Ela fica impertinente no canto direito da tela de Classificação Contábil.
    End Sub

    ''' <summary>
    ''' Dispose right after Close means this instance cannot be shown again.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' The same record class serves this screen through the register key "C197"; PopulaGrid
        ' loads the rows for UF and CaixaEntrada, and FormataDataGridView then styles them by
        ' column name.
        Dim mRegistro As New ClassificacaoContabilE111("C197")

        mRegistro.PopulaGrid(DataGridView1, UF, CaixaEntrada)
        ' Formata o Grid
        FormataDataGridView()

        ' Limpa a tela
        LimpaTela()

        ' The edit fields stay locked until btnNovo or a grid row enables them.
        txtOrigemTela.Enabled = False
        cmbCodigoAjuste.Enabled = False
        txtContaDebito.Enabled = False
        txtContaCredito.Enabled = False
        txtHistorico.Enabled = False

    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        ' Insert mode unlocks every field including OrigemTela, which a grid row keeps locked
        ' because it identifies the row.
        Acao = "I"
        gp.Enabled = True
        ' Limpa a tela
        LimpaTela()

        txtOrigemTela.Enabled = True
        cmbCodigoAjuste.Enabled = True
        txtContaDebito.Enabled = True
        txtContaCredito.Enabled = True
        txtHistorico.Enabled = True

    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        Dim mRegistro As ClassificacaoContabilE111
        Dim strCaixaEntrada As String
        Dim strCaixaEntradaCentralizadora As String
        Dim reader As OleDbDataReader
        Dim rows() As DataRow

        ' Consiste as entradas na tela
        If Not Consistencias() Then
            Exit Sub
        End If

        ' Pede confirmação
        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If
        ' A second confirmation is asked only in replace-all mode, because that mode deletes rows
        ' in every selected caixa.
        If chkRefletirSalvar.Checked = True And optRefletirSalvarTodosParametrosCarregados.Checked = True Then
            If MsgBox("Deseja realmente Salvar todos os Parâmetros Contábeis carregados na Lista nas Caixas de Entradas selecionadas?" + vbCrLf + vbCrLf + "Esta operação irá Eliminar todos os Parâmetros Contábeis das Caixas de Entradas selecionas e irá incluir somente os Parâmetros Contábeis carregados na Lista!", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        '-- Salva os dados na tabela de Parâmetros Contábeis 
        mRegistro = New ClassificacaoContabilE111("C197")
        mRegistro.OrigemTela = txtOrigemTela.Text.Trim
        mRegistro.CaixaEntrada = CaixaEntrada
        mRegistro.Historico = txtHistorico.Text.Trim
        ' Only the first 10 characters of the combo text are kept as the code, matching the
        ' len(rtrim(COD_AJ_APUR)) = 10 filter in the replication queries.
        mRegistro.COD_AJ_APUR = Mid(cmbCodigoAjuste.Text.Trim, 1, 10)
        mRegistro.ContaContabilDebito = txtContaDebito.Text.Trim
        mRegistro.ContaContabilCredito = txtContaCredito.Text.Trim
        mRegistro.COD_AJ_APUR_Anterior = COD_AJ_APUR_Anterior

        If Acao = "I" Then
            If Not mRegistro.Salvar() Then
                MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
        ElseIf Acao = "A" Then
            If Not mRegistro.Atualizar() Then
                MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
        End If

        ' Perguntar se refaz o mesmo nas caixas selecionadas
        If chkRefletirSalvar.Checked Then
            ' Each statement commits on its own, so caixas handled before an exception keep their
            ' changes and the rest are skipped; Exit Sub in the Catch also skips the refresh at
            ' the end.
            Try
                If optRefletirSalvarTodosParametrosCarregados.Checked Then
                    mRegistro.PopulaGrid(DataGridView1, UF, CaixaEntrada)
                End If

                ' The connection comes from the ConnectionStringDB2 setting; each target is
                ' reached by a four-part name built from the server instance for
                ' ServidorLocalRemoto and the database in the Centralizador column.
                DB.ConnectionString = My.Settings.ConnectionStringDB2
                cmd.Connection = DB
                If DB.State = ConnectionState.Closed Then
                    DB.Open()
                End If

                ' Only selected list entries are processed; with none selected the loop does
                ' nothing and the success message still appears.
                For ii = 0 To lstCaixasEntrada.SelectedItems.Count - 1
                    'Identifica a Caixa selecionada
                    strCaixaEntrada = lstCaixasEntrada.SelectedItems.Item(ii).ToString().Split("-")(lstCaixasEntrada.SelectedItems.Item(ii).ToString().Split("-").Length - 1).Trim
                    ' Every list item was built from a row of this table, so the lookup is
                    ' expected to find one, and rows(0) supplies the Centralizador and server.
                    rows = DataSet.Tables("TabelaBasesSPED").Select("CaixaEntrada = " + Funcoes.aspas(strCaixaEntrada))
                    ' Identifica a Caixas centralizadora
                    strCaixaEntradaCentralizadora = rows(0).Item("Centralizador").ToString.Trim

                    ' Verifica se já existe o Ajuste nessa caixa
                    Dim mServidor As String = Funcoes.RetornaNomeInstanciaServidorLocalRemoto(rows(0).Item("ServidorLocalRemoto").ToString().Trim)
                    Dim mConsulta As String = ""
                    Dim mAcaoCaixa As String = ""

                    If optRefletirSalvarSomenteParametroSelecionado.Checked Then

                        mConsulta = "Select * From  [" + mServidor + "].[" + strCaixaEntradaCentralizadora + "].dbo.TORROREXClassificacaoContabilE111 "
                        mConsulta += " Where CaixaEntrada = ?"
                        mConsulta += " AND OrigemTela = ?"
                        mConsulta += " AND len(rtrim(COD_AJ_APUR)) = 10"
                        mConsulta += " AND COD_AJ_APUR  = ?"
                        cmd.CommandText = mConsulta
                        cmd.Parameters.Clear()
                        ' OleDb binds ? placeholders by position, not by name, so the AddWithValue
                        ' calls must follow the order of the ? marks in the SQL text.
                        cmd.Parameters.AddWithValue("?", strCaixaEntrada)
                        cmd.Parameters.AddWithValue("?", txtOrigemTela.Text)
                        cmd.Parameters.AddWithValue("?", Mid(cmbCodigoAjuste.Text.Trim, 1, 10))
                        ' A row with the same CaixaEntrada, OrigemTela and 10-character code
                        ' decides update versus insert; the reader is closed before the command is
                        ' reused.
                        reader = cmd.ExecuteReader
                        If reader.Read Then
                            'Existe o Parâmetro realiza a Atualização do registro
                            mAcaoCaixa = "A"
                        Else
                            'Não Existe o Parâmetro realiza a Inclusão do registro
                            mAcaoCaixa = "I"
                        End If
                        reader.Close()
                        If mAcaoCaixa = "A" Then
                            ' The update matches on branch, OrigemTela and code.
                            mConsulta = "Update [" + mServidor + "].[" + strCaixaEntradaCentralizadora + "].dbo.TORROREXClassificacaoContabilE111 Set "
                            mConsulta += "ContaContabilDebito  = ?,"
                            mConsulta += "ContaContabilCredito  = ?,"
                            mConsulta += "COD_AJ_APUR  = ?,"
                            mConsulta += "Historico            = ?"
                            mConsulta += " Where CaixaEntrada = ?"
                            mConsulta += " AND OrigemTela = ?"
                            mConsulta += " AND len(rtrim(COD_AJ_APUR)) = 10"
                            mConsulta += " AND COD_AJ_APUR  = ?"
                            ' Seven values: the four SET values in order, then the three WHERE
                            ' values. The SET code equals the matched code, so only the accounts
                            ' and Historico change in the target.
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("?", txtContaDebito.Text.Trim)
                            cmd.Parameters.AddWithValue("?", txtContaCredito.Text.Trim)
                            cmd.Parameters.AddWithValue("?", Mid(cmbCodigoAjuste.Text.Trim, 1, 10))
                            cmd.Parameters.AddWithValue("?", txtHistorico.Text.Trim)
                            cmd.Parameters.AddWithValue("?", strCaixaEntrada)
                            cmd.Parameters.AddWithValue("?", txtOrigemTela.Text)
                            cmd.Parameters.AddWithValue("?", Mid(cmbCodigoAjuste.Text.Trim, 1, 10))
                        Else
                            mConsulta = "Insert Into [" + mServidor + "].[" + strCaixaEntradaCentralizadora + "].dbo.TORROREXClassificacaoContabilE111 ("
                            mConsulta += "COD_AJ_APUR,"
                            mConsulta += "CaixaEntrada,"
                            mConsulta += "OrigemTela,"
                            mConsulta += "ContaContabilDebito,"
                            mConsulta += "ContaContabilCredito,"
                            mConsulta += "Historico"
                            mConsulta += ") values ("
                            mConsulta += "?,?,?,?,?,?)"
                            ' Six values map one to one onto the column list: code, CaixaEntrada,
                            ' OrigemTela, debit, credit, Historico.
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("?", Mid(cmbCodigoAjuste.Text.Trim, 1, 10))
                            cmd.Parameters.AddWithValue("?", strCaixaEntrada)
                            cmd.Parameters.AddWithValue("?", txtOrigemTela.Text)
                            cmd.Parameters.AddWithValue("?", txtContaDebito.Text.Trim)
                            cmd.Parameters.AddWithValue("?", txtContaCredito.Text.Trim)
                            cmd.Parameters.AddWithValue("?", txtHistorico.Text.Trim)
                        End If
                        ' CommandText is assigned after the branch because both the update and
                        ' insert paths only built mConsulta, and the command still held the select
                        ' text.
                        cmd.CommandText = mConsulta
                        cmd.ExecuteNonQuery()
                    Else
                        ' Replace-all mode deletes every 10-character code of the branch and then
                        ' inserts one row per grid row, reloaded above with the entry just saved.
                        mConsulta = "delete  [" + mServidor + "].[" + strCaixaEntradaCentralizadora + "].dbo.TORROREXClassificacaoContabilE111 "
                        ' Rows whose trimmed code is not 10 characters long are kept, so only
                        ' 10-character entries get replaced.
                        mConsulta += " Where CaixaEntrada = ?"
                        mConsulta += " AND len(rtrim(COD_AJ_APUR)) = 10"
                        cmd.CommandText = mConsulta
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("?", strCaixaEntrada)
                        cmd.ExecuteNonQuery()

                        ' Each grid row becomes one insert, with the target CaixaEntrada taking
                        ' the place of the grid's own value.
                        For i = 0 To DataGridView1.Rows.Count - 1
                            mConsulta = "Insert Into [" + mServidor + "].[" + strCaixaEntradaCentralizadora + "].dbo.TORROREXClassificacaoContabilE111 ("
                            mConsulta += "COD_AJ_APUR,"
                            mConsulta += "CaixaEntrada,"
                            mConsulta += "OrigemTela,"
                            mConsulta += "ContaContabilDebito,"
                            mConsulta += "ContaContabilCredito,"
                            mConsulta += "Historico"
                            mConsulta += ") values ("
                            mConsulta += "?,?,?,?,?,?)"
                            cmd.CommandText = mConsulta
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("?", DataGridView1.Rows(i).Cells("COD_AJ_APUR").Value.ToString())
                            cmd.Parameters.AddWithValue("?", strCaixaEntrada)
                            cmd.Parameters.AddWithValue("?", DataGridView1.Rows(i).Cells("OrigemTela").Value.ToString())
                            cmd.Parameters.AddWithValue("?", DataGridView1.Rows(i).Cells("ContaContabilDebito").Value.ToString())
                            cmd.Parameters.AddWithValue("?", DataGridView1.Rows(i).Cells("ContaContabilCredito").Value.ToString())
                            cmd.Parameters.AddWithValue("?", DataGridView1.Rows(i).Cells("Historico").Value.ToString())
                            cmd.ExecuteNonQuery()
                        Next
                    End If
                Next

                MsgBox("Registro Gravados com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub
            Finally
                ' Closing in Finally runs after errors too; DB and cmd remain fields for the next
                ' save.
                If DB.State = ConnectionState.Open Then
                    DB.Close()
                End If
            End Try
        End If

        ' The refresh reloads and reformats the grid and locks the fields; LimpaTela and disabling
        ' gp then return the screen to idle.
        btnRefresh_Click(sender, e)

        LimpaTela()

        gp.Enabled = False
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        Dim mRegistro As ClassificacaoContabilE111


        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Deletion uses the current field values and the form's own CaixaEntrada only; caixas
        ' selected in the list are not touched. The grid is reloaded whether or not the deletion
        ' succeeded.
        mRegistro = New ClassificacaoContabilE111("C197")
        mRegistro.OrigemTela = txtOrigemTela.Text.Trim
        mRegistro.COD_AJ_APUR = Mid(cmbCodigoAjuste.Text.Trim, 1, 10)
        mRegistro.CaixaEntrada = CaixaEntrada
        If Not mRegistro.ExcluirRegistro() Then
            MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        Else
            MsgBox("Registro Excluído com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
        End If

        btnRefresh_Click(sender, e)
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Dim mRegistro As ClassificacaoContabilE111

        ' RowIndex is negative for the header row, which holds no record.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        ' Acao and the cleared fields are set before the OrigemTela check, so a row with blank
        ' OrigemTela leaves an empty screen in update mode.
        Acao = "A"
        LimpaTela()
        mRegistro = New ClassificacaoContabilE111("C197")
        mRegistro.OrigemTela = DataGridView1.Rows(e.RowIndex).Cells("OrigemTela").Value.ToString.Trim
        If mRegistro.OrigemTela.Length <= 0 Then
            Exit Sub
        End If
        txtOrigemTela.Text = mRegistro.OrigemTela

        txtHistorico.Text = DataGridView1.Rows(e.RowIndex).Cells("Historico").Value.ToString.Trim
        txtContaDebito.Text = DataGridView1.Rows(e.RowIndex).Cells("ContaContabilDebito").Value.ToString.Trim
        txtContaCredito.Text = DataGridView1.Rows(e.RowIndex).Cells("ContaContabilCredito").Value.ToString.Trim

        ' FindString selects the first item whose text starts with the stored code; when none does
        ' it returns -1, which clears the combo selection.
        cmbCodigoAjuste.SelectedIndex = cmbCodigoAjuste.FindString(DataGridView1.Rows(e.RowIndex).Cells("COD_AJ_APUR").Value.ToString.Trim)
        COD_AJ_APUR_Anterior = DataGridView1.Rows(e.RowIndex).Cells("COD_AJ_APUR").Value.ToString.Trim


        btnExcluir.Enabled = True

        ' OrigemTela is locked in update mode, while the code can still be changed.
        txtOrigemTela.Enabled = False
        cmbCodigoAjuste.Enabled = True
        txtContaDebito.Enabled = True
        txtContaCredito.Enabled = True
        txtHistorico.Enabled = True

        gp.Enabled = True

    End Sub

    ''' <summary>
    ''' Resets only the edit fields; Acao, gp and the enabled states are left to the caller.
    ''' </summary>
    Private Sub LimpaTela()
        txtOrigemTela.Text = ""
        txtHistorico.Text = ""
        txtContaDebito.Text = ""
        cmbCodigoAjuste.SelectedIndex = 0
        txtContaCredito.Text = ""
    End Sub

    Private Sub FormataDataGridView()
        ' Cabeçalho do Grid 
        With DataGridView1
            ' Columns are addressed by name, so PopulaGrid must supply all six; a missing one
            ' yields Nothing and the property access throws.
            .Columns("CaixaEntrada").HeaderText = "Caixa Entrada"
            .Columns("CaixaEntrada").Visible = False
            .Columns("OrigemTela").HeaderText = "Origem tela"
            .Columns("COD_AJ_APUR").HeaderText = "Código de Ajuste da Apuração "
            .Columns("ContaContabilDebito").HeaderText = "Conta Contabil Debito"
            .Columns("ContaContabilCredito").HeaderText = "Conta Contabil Credito"
            .Columns("Historico").HeaderText = "Código Histórico Padrão"
        End With

        DataGridView1.DefaultCellStyle.NullValue = ""
        ' The last column fills the remaining width, and the others size to their displayed cells.
        For i = 0 To DataGridView1.ColumnCount - 1
            ' Define o Grid para ListBox  
            If i = DataGridView1.ColumnCount - 1 Then
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False

        ' Define o Estilo
        Dim estilo As New DataGridViewCellStyle
        estilo.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = estilo
        ' Single full-row selection on a read-only grid keeps editing in the text fields, which
        ' CellEnter fills from the row.
        DataGridView1.MultiSelect = False
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False ' Tira a primeira coluna em branco
    End Sub

    Private Function Consistencias() As Boolean
        ' The function returns False unless every check passes. Checks run in order and stop at
        ' the first failure, so one message shows per attempt. Text boxes are tested untrimmed, so
        ' spaces alone pass; the combo is trimmed.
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

        If cmbCodigoAjuste.Text.ToString.Trim = "<todos>" Then
            MsgBox("Favor Selecionar um Código de Ajuste Válido!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Function
        End If

        ' In replace-all mode an empty grid is refused, because the grid rows are what get
        ' inserted into each selected caixa.
        If chkRefletirSalvar.Checked = True And optRefletirSalvarTodosParametrosCarregados.Checked = True Then
            If DataGridView1.Rows.Count = 0 Then
                MsgBox("Selecionado para Refletir o Salvar de Todos os Parâmetros Contábeis carregados na Lista, porém não há nenhum Parâmetro carregado", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Function
            End If
        End If

        Consistencias = True
    End Function

    Private Sub chkRefletirSalvar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRefletirSalvar.CheckedChanged
        ' Each time the box is checked, the option resets to the selected-parameter mode, so
        ' replace-all has to be chosen again.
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
