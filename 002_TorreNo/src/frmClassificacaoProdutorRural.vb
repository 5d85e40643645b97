' Maintains rows of the ParticipanteProdutorRural table, each keyed by CNPJCPF and VigenciaInicio
' and carrying VigenciaFinal and Aliquota, through a grid and a set of edit fields. Load builds
' the list of other boxes from the table TabelaBasesSPED and then calls btRefresh_Click to fill
' the grid. Save checks for an existing start date and for overlapping periods, then replaces the
' row in one transaction. When chkRefletirSalvar is ticked, Save also copies every grid row into
' each selected box's database. All methods share one connection, one command and one DataSet, and
' each method opens the connection itself and closes it in Finally.
Imports System.Data
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports System.Object
Imports System.Math
Imports TORROREXFuncoes


Public Class frmClassificacaoProdutorRural
    Dim Funcoes As New TORROREXMonitorFuncoes
    ''' <summary>
    ''' Shared by save and delete. It is reset to Nothing so that the Catch blocks roll back only a
    ''' transaction that is still open.
    ''' </summary>
    Dim objTran As OleDb.OleDbTransaction
    ''' <summary>
    ''' One connection reused for several connection strings. Each method changes ConnectionString
    ''' only while the connection is closed, because OleDb refuses the change on an open connection.
    ''' </summary>
    Dim DB As New OleDb.OleDbConnection
    ''' <summary>
    ''' Shared command. DefineParametroCNPJCPF or btRefresh_Click clear its parameters before each
    ''' new text, so no earlier value leaks into the next query.
    ''' </summary>
    Dim cmd As New OleDb.OleDbCommand
    Dim RS As OleDb.OleDbDataReader
    Dim SQL As String = ""
    Dim dtAdapter As New OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Holds "TabelaBasesSPED", filled on load and read again by the sync, and "Tabela", which is
    ''' bound to the grid.
    ''' </summary>
    Dim DataSet As New DataSet
    ''' <summary>
    ''' Load reads this box code and the two connection strings below, so they must be assigned
    ''' before the form is shown.
    ''' </summary>
    Public CaixaEntrada As String = ""
    Public ListaCaixasCentralizadores As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public RegimeEspecialICMS As String = ""
    Public RegimeTributario As String = ""
    Public UF As String = ""
    Public RegimeEspecialICMSDePara As String = ""
    Public RegimeEspecialICMS2 As String = ""
    Public RegimeBenefEspICMS As String = ""
    Public CodContribuicao As String = ""
    Public ManutencaoProibida As Boolean = False
    Public CaixaEntradaBaseRelacionaProduto As String = ""
    
    Private Sub frmTORROREXMonitorPIS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim CaixaEntradaPaiDormeniaRenrirex As String
        Dim EmpresaPais As String = ""
        Dim MatrizFilial As String = ""
        Dim RegimeTributarioPais As String = ""


        lstCaixasEntrada.Items.Clear()

        ' Passes the form's tax fields along with local holders. CaixaEntradaBaseRelacionaProduto
        ' is passed on later to the child-base query in the Else branch.
        Funcoes.RecuperaFlagsTributarias(MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada, RegimeTributario, RegimeTributarioPais, UF, CaixaEntradaBaseRelacionaProduto, MatrizFilial, RegimeEspecialICMS, RegimeEspecialICMSDePara, RegimeEspecialICMS2, RegimeBenefEspICMS, CodContribuicao, False, EmpresaPais)

        ' Example: a list "X1, X2" becomes ",X1,X2," and box "X2" is searched as ",X2,". A box
        ' code that is only part of an entry, such as "X", does not match.
        CaixaEntradaPaiDormeniaRenrirex = Funcoes.LstCaixaEntradaDORMENIAFilhosRenrirex(MySettingsConnectionStringMYGASGER)
        ' This matches the box code against whole entries of the comma-separated list.
        If ("," & CaixaEntradaPaiDormeniaRenrirex.Replace(" ", "") & ",").IndexOf("," & CaixaEntrada.Trim & ",") >= 0 Then
            Dim LstCaixasEntradaDormenia As String = ""
            ' Split only on commas, so each piece is trimmed before it is tested or used.
            Dim ArrayLstCaixasEntradaDormenia() As String = CaixaEntradaPaiDormeniaRenrirex.Trim.Split(",")
            For i = 0 To ArrayLstCaixasEntradaDormenia.Length - 1
                ' Keeps the entries whose characters 9 to 12 are "0001". An entry shorter than 12
                ' characters can't match, because Mid returns fewer characters.
                If Mid(ArrayLstCaixasEntradaDormenia(i).ToString.Trim, 9, 4) = "0001" Then
                    LstCaixasEntradaDormenia += Funcoes.aspas(ArrayLstCaixasEntradaDormenia(i).ToString.Trim) & ","
                End If
            Next
            ' Drops the trailing comma. With no entry matched, the list of stores stays empty.
            If LstCaixasEntradaDormenia.Length > 0 Then
            LstCaixasEntradaDormenia = Mid(LstCaixasEntradaDormenia, 1, LstCaixasEntradaDormenia.Length - 1)
            ' Fills "TabelaBasesSPED" in the shared DataSet from the filtered list. The sync later
            ' looks up the server and the database in this table.
            Funcoes.PopulaTabelaBasesDormenia(MySettingsConnectionStringMYGASGER, LstCaixasEntradaDormenia, DataSet)
            For i = 0 To DataSet.Tables("TabelaBasesSPED").Rows.Count - 1
                ' The form's own box is left out, so the sync never writes back into the database
                ' it just saved to.
                If CaixaEntrada <> DataSet.Tables("TabelaBasesSPED").Rows(i)("CaixaEntrada").ToString Then
                    ' The name is padded or cut to 40 characters, then "-", then the code padded
                    ' to 20. The sync recovers the code from the text after the last "-", so the
                    ' code itself must contain no hyphen.
                    lstCaixasEntrada.Items.Add(Mid(DataSet.Tables("TabelaBasesSPED").Rows(i)("Nome").ToString() & Space(40), 1, 40) & "-" & Mid(DataSet.Tables("TabelaBasesSPED").Rows(i)("CaixaEntrada").ToString() & Space(20), 1, 20))
                End If
            Next i
            End If
        Else
            ' The start date is fixed and VigenciaFinalParam keeps DateTime's default value when
            ' it is passed.
            Dim VigenciaInicioParam As DateTime = CDate("2010-12-31")
            Dim VigenciaFinalParam As DateTime

            Funcoes.PopulaTabelaBasesSPEDFilhasComNome(MySettingsConnectionStringMYGASGER, CaixaEntrada, CaixaEntradaBaseRelacionaProduto, DataSet, VigenciaInicioParam, VigenciaFinalParam)
            For i = 0 To DataSet.Tables("TabelaBasesSPED").Rows.Count - 1
                If CaixaEntrada <> DataSet.Tables("TabelaBasesSPED").Rows(i)("CaixaEntrada").ToString Then
                    lstCaixasEntrada.Items.Add(Mid(DataSet.Tables("TabelaBasesSPED").Rows(i)("Nome").ToString() & Space(40), 1, 40) & "-" & Mid(DataSet.Tables("TabelaBasesSPED").Rows(i)("CaixaEntrada").ToString() & Space(20), 1, 20))
                End If
            Next i
        End If
        If lstCaixasEntrada.Items.Count <> 0 Then
            chkRefletirSalvar.Checked = True
        Else
            chkRefletirSalvar.Checked = False
        End If

        ' Whatever the lines above chose, the box ends unchecked, so a save copies nothing until
        ' the user ticks it.
        chkRefletirSalvar.Checked = False

        cmbCNPJCPF.Items.Add("Pessoa Juridica")
        cmbCNPJCPF.Items.Add("Pessoa Física")

        ' Called with Nothing arguments; btRefresh_Click doesn't use them.
        Call btRefresh_Click(Nothing, Nothing)

        cmbCNPJCPF.Text = ""
        txtAliquota.Text = ""
        txtVigenciaInicio.Text = ""
        txtVigenciaFinal.Text = ""

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        ' Stops while a grid cell is still being edited.
        If DataGridView1.IsCurrentCellInEditMode Then
            MsgBox("Ainda esta em Modo de Edição a Informaçao: " & DataGridView1.CurrentCell.Value, MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        ' Compares only the date parts. An end date equal to the start date is accepted.
        If txtVigenciaFinal.Value.Date < txtVigenciaInicio.Value.Date Then
            MsgBox("Vigência Final Maior Que a Vigência Inicial!")
            Exit Sub
        End If
        If MsgBox("Deseja Salvar os Dados?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If
        ' The checks and the save use the main database. The sync later switches this same
        ' connection to another connection string.
        DB.ConnectionString = Diversos.ConnectionStringDB
        cmd.Connection = DB
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            Dim RegexExiste As Boolean = False
            '------------------------------------Verificacao se já Existe-------------------------------------------
            SQL = "select 1 "
            ' NOLOCK is the SQL Server table hint that reads without taking shared locks.
            SQL &= " FROM ParticipanteProdutorRural r(NOLOCK)"
            SQL += " where CNPJCPF = ?"
            ' CNPJCPF goes through the positional "?" parameter, while the date is inserted as
            ' literal text made by Funcoes.SQLDate.
            SQL &= " and VigenciaInicio = " & Funcoes.SQLDate(txtVigenciaInicio.Text, "S", "smalldatetime")
            cmd.CommandText = SQL
            DefineParametroCNPJCPF(cmbCNPJCPF.Text)
            RS = cmd.ExecuteReader()
            ' A row with the same CNPJCPF and start date can be overwritten after confirmation.
            ' The overlap test below is then skipped, because the save replaces that row.
            If RS.Read Then
                If MsgBox("Esta vigência já existe cadastrada para o CNPJ/CPF. Deseja alterar? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                    RS.Close()
                    Exit Sub
                End If
                RegexExiste = True
            End If
            RS.Close()
            '------------------------------------Verificacao de Sobrepoe o Existente-----------------------------------------
            If Not RegexExiste Then
                SQL = "select 1 "
                SQL &= " FROM ParticipanteProdutorRural r(NOLOCK)"
                SQL += " where CNPJCPF = ?"
                SQL &= " and VigenciaInicio <= " & Funcoes.SQLDate(txtVigenciaFinal.Text, "S", "smalldatetime")
                SQL &= " and VigenciaFinal >= " & Funcoes.SQLDate(txtVigenciaInicio.Text, "S", "smalldatetime")
                cmd.CommandText = SQL
                DefineParametroCNPJCPF(cmbCNPJCPF.Text)
                RS = cmd.ExecuteReader()
                If RS.Read Then
                    MsgBox("Ja existe uma vigência já existe cadastrada para o CNPJ/CPF. Impossivel gravar o registro!", MsgBoxStyle.Information, "MENSAGEM")
                    RS.Close()
                    Exit Sub
                End If
                RS.Close()
            End If

        Catch ex As Exception
            ' Any error here ends the click before anything is written. Finally still closes the
            ' connection.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try


        ' Dots are removed before conversion, so "1.234,56" reaches SalvarVigenciaParticipante as
        ' "1234,56".
        If Not SalvarVigenciaParticipante(cmbCNPJCPF.Text, txtVigenciaInicio.Text, txtVigenciaFinal.Text, txtAliquota.Text.Replace(".", "")) Then
            MsgBox("Erro ao Salvar!", MsgBoxStyle.Information, "MENSAGEM")
        Else
            MsgBox("Registros Salvos com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
        End If


        ' The sync runs even when the save above failed. It copies whatever the refreshed grid
        ' holds.
        If chkRefletirSalvar.Checked Then
            '-----------------------------------SINCRONIZACAO----------------------------------------------------------------
            Call btRefresh_Click(sender, e)
            Dim CaixaEntradaAux As String
            Dim BasedeDadosAux As String
            Dim rows() As DataRow
            Dim ServidorLocalRemoto As String
            Dim sqldin As String
            Try
                ' The four-part names below choose the server and database, so the commands run on
                ' the MYGASGER connection.
                DB.ConnectionString = MySettingsConnectionStringMYGASGER
                cmd.Connection = DB
                If DB.State = ConnectionState.Closed Then
                    DB.Open()
                End If
                For i = 0 To lstCaixasEntrada.SelectedItems.Count - 1
                    ' Takes the text after the last "-" of the list item, which is the padded box
                    ' code, trimmed.
                    CaixaEntradaAux = lstCaixasEntrada.SelectedItems(i).ToString.Split("-")(lstCaixasEntrada.SelectedItems(i).ToString.Split("-").Length - 1).Trim
                    ' Expects one match, because the list was built from this same table. rows(0)
                    ' throws if the box is missing.
                    rows = DataSet.Tables("TabelaBasesSPED").Select("CaixaEntrada = " & Funcoes.aspas(CaixaEntradaAux))
                    ' The Centralizador column supplies the target database name, and the helper
                    ' on the next line turns ServidorLocalRemoto into the server part of the name.
                    BasedeDadosAux = rows(0).Item("Centralizador").ToString.Trim
                    ServidorLocalRemoto = Funcoes.RetornaNomeInstanciaServidorLocalRemoto(rows(0).Item("ServidorLocalRemoto").ToString.Trim)
                    sqldin = ""
                    ' The grid was refreshed after the save, so it holds the rows as saved.
                    ' Every grid row is copied, not just the one entered in the fields.
                    For j = 0 To DataGridView1.Rows.Count - 1
                        ' Deleting before inserting means a repeated sync replaces the target row
                        ' instead of duplicating it for the same CNPJCPF and start date.
                        sqldin = " Delete [" & ServidorLocalRemoto & "].[" & BasedeDadosAux & "].dbo.ParticipanteProdutorRural"
                        sqldin += " Where CNPJCPF = ?"
                        sqldin &= " and VigenciaInicio = " & Funcoes.SQLDate(DataGridView1.Rows(j).Cells("VigenciaInicio").Value.ToString().Trim, "S", "smalldatetime")
                        cmd.CommandText = sqldin
                        DefineParametroCNPJCPF(DataGridView1.Rows(j).Cells("CNPJCPF").Value.ToString().Trim)
                        ' No transaction is set up for these commands. An error stops the loops,
                        ' and the boxes already copied keep their rows.
                        cmd.ExecuteNonQuery()
                        sqldin = "Insert Into [" & ServidorLocalRemoto & "].[" & BasedeDadosAux & "].dbo.ParticipanteProdutorRural("
                        sqldin &= "CNPJCPF,"
                        sqldin &= "VigenciaInicio,"
                        sqldin &= "VigenciaFinal,"
                        sqldin &= "Aliquota ) Values ("
                        sqldin += "?,"
                        ' Values are read back from the grid cells as text, so the dates and
                        ' Aliquota pass through SQLDate and SQLDecimal again.
                        sqldin &= Funcoes.SQLDate(DataGridView1.Rows(j).Cells("VigenciaInicio").Value.ToString().Trim, "S", "smalldatetime") & ","
                        sqldin &= Funcoes.SQLDate(DataGridView1.Rows(j).Cells("VigenciaFinal").Value.ToString().Trim, "S", "smalldatetime") & ","
                        sqldin &= Funcoes.SQLDecimal(DataGridView1.Rows(j).Cells("Aliquota").Value.ToString().Trim)
                        sqldin &= ")"
                        cmd.CommandText = sqldin
                        DefineParametroCNPJCPF(DataGridView1.Rows(j).Cells("CNPJCPF").Value.ToString().Trim)
                        cmd.ExecuteNonQuery()
                    Next
                Next i
                MsgBox("Sincronização Concluida Com Successo!", MsgBoxStyle.Information, "MENSAGEM")

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub
            Finally

                If DB.State = ConnectionState.Open Then
                    DB.Close()
                End If
            End Try
            '------------------------------------------------------------------------------------------------------------------------
        End If ' sincroniza

        ' Reloads the grid and clears the edit fields after a save, whether or not the sync ran.
        Call btRefresh_Click(sender, e)

    End Sub
 
 ''' <summary>
 ''' Called after each grid bind. Columns are regenerated from the query, so the sizing has to be
 ''' applied again each time.
 ''' </summary>
 Private Sub FormataDataGrid()
        Dim i As Integer
        For i = 0 To DataGridView1.ColumnCount - 1
            If i = DataGridView1.ColumnCount - 1 Then
                ' The last column takes up the remaining width, and the others fit their visible
                ' cells.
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
        Dim dataGridViewStyle1 As DataGridViewCellStyle
        dataGridViewStyle1 = New DataGridViewCellStyle
        dataGridViewStyle1.BackColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridView1.AlternatingRowsDefaultCellStyle = dataGridViewStyle1
        DataGridView1.MultiSelect = True
        ' Read-only, full-row, multiple selection: delete acts on SelectedRows, and a click copies
        ' the row into the fields.
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = True


    End Sub

    Private Sub dtg_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            ' Setting Cancel suppresses the grid's default error dialog for cells that fail to
            ' format.
            e.Cancel = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dtg_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex < 0 Then
            Exit Sub
        Else

        End If
    End Sub

    Private Sub chkRefletirSalvar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRefletirSalvar.CheckedChanged
        If chkRefletirSalvar.Checked Then
            ' The box list can only be changed while the sync is ticked.
            lstCaixasEntrada.Enabled = True
        Else
            lstCaixasEntrada.Enabled = False
        End If
    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        ' The combo holds the two items added at load, so index 0 exists. The text is then
        ' cleared.
        cmbCNPJCPF.SelectedIndex = 0
        cmbCNPJCPF.Text = ""
        txtAliquota.Text = ""
        txtVigenciaInicio.Text = ""
        txtVigenciaFinal.Text = ""
    End Sub

    ''' <summary>
    ''' Deletes each selected row by CNPJCPF and start date, each in its own transaction.
    ''' </summary>
    Private Sub btnEcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEcluir.Click
        Dim i As Integer
        If DataGridView1.IsCurrentCellInEditMode Then
            MsgBox("Ainda esta em Modo de Edição a Informaçao: " & DataGridView1.CurrentCell.Value, MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Não há linha selecionada para exclusão! ", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja exluir a linha selecionada ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            ' Reset so that the Catch blocks see no transaction if the connection fails to open.
            objTran = Nothing
            DB.ConnectionString = Diversos.ConnectionStringDB
            cmd.Connection = DB
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            For i = 0 To DataGridView1.SelectedRows.Count - 1
                objTran = DB.BeginTransaction()
                cmd.Transaction = objTran
                SQL = "Delete  From  ParticipanteProdutorRural"
                SQL += " Where CNPJCPF = ?"
                SQL &= " and VigenciaInicio = " & Funcoes.SQLDate(DataGridView1.SelectedRows(i).Cells("VigenciaInicio").Value.ToString().Trim, "S", "smalldatetime")
                cmd.CommandText = SQL
                DefineParametroCNPJCPF(DataGridView1.SelectedRows(i).Cells("CNPJCPF").Value.ToString().Trim)
                cmd.ExecuteNonQuery()
                objTran.Commit()
                ' Cleared after commit. A failure on a later row then rolls back only that row,
                ' and the rows already deleted stay deleted.
                objTran = Nothing
            Next i
            ' Reloads the grid only after all the selected rows are gone, because reloading
            ' rebinds the grid and loses the selection.
            btRefresh_Click(Nothing, Nothing)
            MsgBox("Registros Excluidos com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            If objTran IsNot Nothing Then
                objTran.Rollback()
            End If

        Catch ex As Exception
            If objTran IsNot Nothing Then
                objTran.Rollback()
            End If
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the whole table into the grid and clears the edit fields.
    ''' </summary>
    Private Sub btRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRefresh.Click
        Try
            ' Closes first, so the connection string can be changed even if an earlier method left
            ' the connection open.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            DB.ConnectionString = Diversos.ConnectionStringDB
            cmd.Connection = DB
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            If DataSet.Tables.Contains("Tabela") Then
                ' Without this Clear, Fill would add the new rows after the old ones in "Tabela".
                DataSet.Tables("Tabela").Clear()
            End If
            DataGridView1.DataSource = Nothing
            ' Unbinds first, so the old rows can be cleared before the grid is bound again.
            DataGridView1.Rows.Clear()
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = " SELECT "
            SQL &= vbTab & "   r.CNPJCPF, "
            SQL &= vbTab & "   VigenciaInicio,"
            SQL &= vbTab & "   VigenciaFinal,"
            SQL &= vbTab & "   Aliquota"
            SQL &= " FROM ParticipanteProdutorRural r(NOLOCK)"
            ' Sorted by CNPJCPF and then by start date, so each participant's periods appear
            ' together in date order.
            SQL &= " Order by CNPJCPF,VigenciaInicio"

            ' This query has no "?", so leftover CNPJCPF parameters must not be sent with it.
            cmd.Parameters.Clear()
            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(DataSet, "Tabela")
            DataGridView1.DataSource = DataSet
            DataGridView1.DataMember = "Tabela"
            FormataDataGrid()

            cmbCNPJCPF.Text = ""
            txtAliquota.Text = ""
            txtVigenciaInicio.Text = ""
            txtVigenciaFinal.Text = ""

        Catch vError As System.Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & vError.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the row for CNPJCPF and VigenciaInicio with one row holding the new values. Delete
    ''' and insert share one transaction, so either both happen or neither does. The result is True
    ''' only after the commit; on error the transaction is rolled back and False is returned after a
    ''' message.
    ''' </summary>
    Private Function SalvarVigenciaParticipante(ByVal CNPJCPF As String, ByVal VigenciaInicio As String, ByVal VigenciaFinal As String, ByVal Aliquota As String) As Boolean
        SalvarVigenciaParticipante = False
        '-------------------------------------------------------------------------------------------------------

        DB.ConnectionString = Diversos.ConnectionStringDB
        cmd.Connection = DB
        Try
            ' Reset, so that a failure before BeginTransaction does not roll back a transaction
            ' from an earlier call.
            objTran = Nothing
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            objTran = DB.BeginTransaction()
            cmd.Transaction = objTran
            ' Comando de Exclusão
            SQL = "Delete  From  ParticipanteProdutorRural"
            SQL += " Where CNPJCPF = ?"
            SQL &= " and VigenciaInicio = " & Funcoes.SQLDate(VigenciaInicio, "S", "smalldatetime")
            cmd.CommandText = SQL
            DefineParametroCNPJCPF(CNPJCPF)
            ' Deleting nothing is not an error. A new CNPJCPF and start date simply get inserted.
            cmd.ExecuteNonQuery()
            ' Comando de Inserção
            SQL = "Insert ParticipanteProdutorRural("
            SQL &= "CNPJCPF,"
            SQL &= "VigenciaInicio,"
            SQL &= "VigenciaFinal,"
            SQL &= "Aliquota) Values ("
            SQL += "?,"
            SQL &= Funcoes.SQLDate(VigenciaInicio, "S", "smalldatetime") & ","
            SQL &= Funcoes.SQLDate(VigenciaFinal, "S", "smalldatetime") & ","
            SQL &= Funcoes.SQLDecimal(Aliquota) & ")"
            cmd.CommandText = SQL
            ' Parameters are rebuilt because the command text changed. There is still one "?", the
            ' first value.
            DefineParametroCNPJCPF(CNPJCPF)
            cmd.ExecuteNonQuery()
            objTran.Commit()
            SalvarVigenciaParticipante = True
        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            If objTran IsNot Nothing Then
                objTran.Rollback()
            End If
        Catch ex As Exception
            If objTran IsNot Nothing Then
                objTran.Rollback()
            End If
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' OleDb matches "?" markers by position, not by name. Each query here has one marker, filled
    ''' by this single parameter.
    ''' </summary>
    Private Sub DefineParametroCNPJCPF(ByVal Valor As String)
        cmd.Parameters.Clear()
        cmd.Parameters.Add("@CNPJCPF", OleDbType.VarChar).Value = Valor
    End Sub

    ''' <summary>
    ''' Handles CellClick. Clicking a data row copies its values into the edit fields, so a
    ''' following save targets the same CNPJCPF and start date. Header clicks give RowIndex -1 and
    ''' are ignored.
    ''' </summary>
    Private Sub DataGridView1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        cmbCNPJCPF.Text = DataGridView1.Rows(e.RowIndex).Cells("CNPJCPF").Value.ToString.Trim
        txtAliquota.Text = DataGridView1.Rows(e.RowIndex).Cells("Aliquota").Value.ToString.Trim
        txtVigenciaInicio.Text = DataGridView1.Rows(e.RowIndex).Cells("VigenciaInicio").Value.ToString.Trim
        txtVigenciaFinal.Text = DataGridView1.Rows(e.RowIndex).Cells("VigenciaFinal").Value.ToString.Trim
    End Sub

End Class
