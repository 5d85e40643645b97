' Drives the protocol maintenance form: it lists records from EFDMatrizProtocolos, loads a chosen
' row into the edit fields, checks those fields and prepares a new entry. Load binds the shared
' command to the shared connection, locks the key fields and fills the UF combo boxes from the
' pipe-separated MatrizUFAutorizado list. Form-level state links the handlers. IncUpd is "I" for a
' new entry and "A" for an edit, and DB, cmd, SQL and RS are reused by each query. btnNovo sets
' "I" after clearing the fields, selecting a grid row sets "A", and Consistencias reads IncUpd to
' decide whether to look for duplicates.
Imports TORROREXFuncoes
Imports System.Data.OleDb
Partial Public Class TORROREXMatrizProtocolosImpostos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The command is attached to the connection here, once, because later handlers only set
    ''' CommandText and open DB before they execute.
    ''' </summary>
    Private Sub TORROREXMatrizProtocolosImpostos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DB.ConnectionString = Diversos.ConnectionStringDB2
        cmd.Connection = DB

        txtProtocolo.Enabled = False
        txtVigenciaInicio.Enabled = False
        ' btnEditar is assigned twice in this handler. The later True wins, so the button ends
        ' enabled.
        btnEditar.Enabled = False
        btnMultiplosUF.Enabled = False
        btnMultiplosRef.Enabled = False

        btnRefreshAss.Enabled = True
        btnEditar.Enabled = True
        btnSalvarAss.Enabled = False
        btnExcluirAss.Enabled = True
        btnExportExcelAss.Enabled = True
        btnUploadExcelAss.Enabled = True

        txtPesquisarProtocoloUF.Text = ""

        txtProtocoloUF.Enabled = False
        txtVigenciaInicioProtocoloUF.Enabled = False
        txtVigenciaFinalProtocoloUF.Enabled = False
        txtVigenciaInicioUF.Enabled = False
        txtVigenciaFinalUF.Enabled = False
        cmbUFOrigem.Enabled = False
        cmbUFDestino.Enabled = False
        cmbTipoAcordoUF.Enabled = False

        ' Each UF combo starts with an empty item so that no UF can be chosen. Then each non-blank
        ' entry of MatrizUFAutorizado, split on "|" and trimmed, is added. For example " SP|RJ||MG
        ' " gives "", "SP", "RJ" and "MG".
        cmbUFOrigem.Items.Clear()
        cmbUFOrigem.Items.Add("")
        For i As Integer = 0 To MatrizUFAutorizado.Split("|").Length - 1
            If (MatrizUFAutorizado.Split("|")(i).Trim.Length <> 0) Then
                cmbUFOrigem.Items.Add(MatrizUFAutorizado.Split("|")(i).Trim)
            End If
        Next
        cmbUFDestino.Items.Clear()
        cmbUFDestino.Items.Add("")
        For i As Integer = 0 To MatrizUFAutorizado.Split("|").Length - 1
            If (MatrizUFAutorizado.Split("|")(i).Trim.Length <> 0) Then
                cmbUFDestino.Items.Add(MatrizUFAutorizado.Split("|")(i).Trim)
            End If
        Next

        ' The same fill is repeated for the search, import search, reference and UF-tab combos. A
        ' change to the filtering rule has to be copied into every loop.
        cmbPesqUFOrigem.Items.Clear()
        cmbPesqUFOrigem.Items.Add("")
        For i As Integer = 0 To MatrizUFAutorizado.Split("|").Length - 1
            If (MatrizUFAutorizado.Split("|")(i).Trim.Length <> 0) Then
                cmbPesqUFOrigem.Items.Add(MatrizUFAutorizado.Split("|")(i).Trim)
            End If
        Next
        cmbPesqUFDestino.Items.Clear()
        cmbPesqUFDestino.Items.Add("")
        For i As Integer = 0 To MatrizUFAutorizado.Split("|").Length - 1
            If (MatrizUFAutorizado.Split("|")(i).Trim.Length <> 0) Then
                cmbPesqUFDestino.Items.Add(MatrizUFAutorizado.Split("|")(i).Trim)
            End If
        Next

        cmbPesqUFOrigemImp.Items.Clear()
        cmbPesqUFOrigemImp.Items.Add("")
        For i As Integer = 0 To MatrizUFAutorizado.Split("|").Length - 1
            If (MatrizUFAutorizado.Split("|")(i).Trim.Length <> 0) Then
                cmbPesqUFOrigemImp.Items.Add(MatrizUFAutorizado.Split("|")(i).Trim)
            End If
        Next
        cmbPesqUFDestinoImp.Items.Clear()
        cmbPesqUFDestinoImp.Items.Add("")
        For i As Integer = 0 To MatrizUFAutorizado.Split("|").Length - 1
            If (MatrizUFAutorizado.Split("|")(i).Trim.Length <> 0) Then
                cmbPesqUFDestinoImp.Items.Add(MatrizUFAutorizado.Split("|")(i).Trim)
            End If
        Next

        cmbUFOrigemRef.Items.Clear()
        cmbUFOrigemRef.Items.Add("")
        For i As Integer = 0 To MatrizUFAutorizado.Split("|").Length - 1
            If (MatrizUFAutorizado.Split("|")(i).Trim.Length <> 0) Then
                cmbUFOrigemRef.Items.Add(MatrizUFAutorizado.Split("|")(i).Trim)
            End If
        Next
        cmbUFDestinoRef.Items.Clear()
        cmbUFDestinoRef.Items.Add("")
        For i As Integer = 0 To MatrizUFAutorizado.Split("|").Length - 1
            If (MatrizUFAutorizado.Split("|")(i).Trim.Length <> 0) Then
                cmbUFDestinoRef.Items.Add(MatrizUFAutorizado.Split("|")(i).Trim)
            End If
        Next

        cmbUFOrigemUF.Items.Clear()
        cmbUFOrigemUF.Items.Add("")
        For i As Integer = 0 To MatrizUFAutorizado.Split("|").Length - 1
            If (MatrizUFAutorizado.Split("|")(i).Trim.Length <> 0) Then
                cmbUFOrigemUF.Items.Add(MatrizUFAutorizado.Split("|")(i).Trim)
            End If
        Next
        cmbUFDestinoUF.Items.Clear()
        cmbUFDestinoUF.Items.Add("")
        For i As Integer = 0 To MatrizUFAutorizado.Split("|").Length - 1
            If (MatrizUFAutorizado.Split("|")(i).Trim.Length <> 0) Then
                cmbUFDestinoUF.Items.Add(MatrizUFAutorizado.Split("|")(i).Trim)
            End If
        Next

        ' Each agreement-type combo offers only the two codes "P" and "C".
        cmbTipoAcordo.Items.Clear()
        cmbTipoAcordo.Items.Add("P")
        cmbTipoAcordo.Items.Add("C")

        cmbTipoAcordoUF.Items.Clear()
        cmbTipoAcordoUF.Items.Add("P")
        cmbTipoAcordoUF.Items.Add("C")

        cmbTipoAcordoRef.Items.Clear()
        cmbTipoAcordoRef.Items.Add("P")
        cmbTipoAcordoRef.Items.Add("C")

        cmbTipoAcordoAss.Items.Clear()
        cmbTipoAcordoAss.Items.Add("P")
        cmbTipoAcordoAss.Items.Add("C")

        txtPesquisaProtocoloRef.Text = ""

        txtProtocoloRef.Enabled = False
        txtVigenciaInicioProtocoloRef.Enabled = False
        txtVigenciaFinalProtocoloRef.Enabled = False
        txtVigenciaInicioRef.Enabled = False
        txtVigenciaFinalRef.Enabled = False
        txtNCM.Enabled = False
        cmbTipoAcordoRef.Enabled = False

        txtProtocolosAss.Text = ""

        chkRefAssociados.Checked = True

        ' The form opens in edit mode on the association tab, with that tab's grid hidden and its
        ' fields locked.
        IncUpd = "A"
        TabControl1.SelectTab("TabAssociacao")
        dtgProtocolosAss.Visible = False
        txtProtocolosAss.Enabled = False
        txtVigenciaInicioAss.Enabled = False
        txtVigenciaFinalAss.Enabled = False
        txtDescricaoAss.Enabled = False
        cmbTipoAcordoAss.Enabled = False

        chkAtacado.Checked = True
        chkIndustrial.Checked = True
        chkVarejo.Checked = True

        GroupPesqNCM.Visible = True

        ' Delays are in milliseconds: a tip appears after 1 s, hides after 2 s, and reappears 0.5
        ' s after moving to another control. ShowAlways lets tips show while the form is inactive.
        Dim ToolTip1 As ToolTip = New System.Windows.Forms.ToolTip
        ToolTip1.AutoPopDelay = 2000
        ToolTip1.InitialDelay = 1000
        ToolTip1.ReshowDelay = 500
        ToolTip1.ShowAlways = True
        ToolTip1.SetToolTip(btnPesquisarProduto, "Pesquisar")
        ToolTip1.SetToolTip(btnPesquisarUfs, "Pesquisar")
        ToolTip1.SetToolTip(btnSelAll, "Selecionar Todos os Registros")
        ToolTip1.SetToolTip(btnPesquisarProdutoDatagridview1, "Pesquisar")
        ToolTip1.SetToolTip(btnFiltroUf, "Pesquisar")
        ToolTip1.SetToolTip(btnFiltroNCM, "Pesquisar")

        btnSalvarPesqRef.Enabled = False
        btnExportExcelPesqRef.Enabled = False
        btnUploadExcelPesqRef.Enabled = False
    End Sub
    ''' <summary>
    ''' Called after each data bind. btnRefresh clears and regenerates the columns, so the sizing
    ''' and options must be applied again every time. Each column sizes to fit all of its cells.
    ''' </summary>
    Private Sub FormataDataGridView(ByRef dgv As DataGridView)
        Dim i As Integer

        For i = 0 To dgv.ColumnCount - 1
            If (i = dgv.ColumnCount - 1) Then
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Else
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End If
        Next i

        ' Null cells show as empty text. The grid is read-only with full-row selection, so edits
        ' go through the text boxes and not the grid.
        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False
        dgv.RowHeadersVisible = False

        Dim stlAlternate As New DataGridViewCellStyle()
        ' Every second row gets a light blue background.
        stlAlternate.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = stlAlternate

        ' The grid is matched by its Name string, so only the control named "DataGridView4" allows
        ' multi-row selection. Renaming that control changes this.
        If dgv.Name = "DataGridView4" Then
            dgv.MultiSelect = True
        Else
            dgv.MultiSelect = False
        End If

        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Sub
    ''' <summary>
    ''' Resets the protocol fields for a new entry: the start date is now and the end date is a
    ''' fixed far-future date. The code and start date are locked again, so btnNovo must unlock them
    ''' after calling this.
    ''' </summary>
    Private Sub limpaCampos()
        txtProtocolo.Text = ""
        txtLeiICMSOpeInterEstProtoc.Text = ""
        ' Setting the start date can fire the link rebuild, so the link is cleared after it.
        ' Assigning Now() to Text goes through a string and is
        ' parsed back in the current culture.
        txtVigenciaInicio.Text = Now()
        txtLinkWeb.Text = ""
        ' The default end date string is written day-first.
        txtVigenciaFinal.Text = "31/12/2050"

        txtProtocolo.Enabled = False
        txtVigenciaInicio.Enabled = False
    End Sub
    ''' <summary>
    ''' Returns True only when every check passes. Each failing check shows its message and leaves
    ''' early with the False set on the first line. The checks run in this order: code present, code
    ''' layout, description present, date order, duplicate code.
    ''' </summary>
    Public Function Consistencias() As Boolean
        Consistencias = False
        If txtProtocolo.Text.Trim.Length = 0 Then
            MsgBox("Informe o Código do Protocolo!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        Else
            Try
                ' The layout needs exactly one underscore and seven other characters. "123_4567"
                ' splits into two parts and has 7 characters without the underscore, so it passes.
                ' "1234567" fails the split test. "12_34567" also passes, because only the total
                ' length is checked.
                If (txtProtocolo.Text.Split("_").Count <> 2) Then
                    MsgBox("Informe o Código do Protocolo no Layout Correto(xxx_xxxx)", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
                    Exit Function
                End If
                If (txtProtocolo.Text.Replace("_", "").Length <> 7) Then
                    MsgBox("Informe o Código do Protocolo no Layout Correto(xxx_xxxx)", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
                    Exit Function
                End If
            Catch ex As Exception
                MsgBox("Informe o Código do Protocolo no Layout Correto(xxx_xx)", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
                Exit Function
            End Try
        End If

        If txtLeiICMSOpeInterEstProtoc.Text.Trim.Length = 0 Then
            MsgBox("Informe a Descrição do Protocolo !", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        ' Both date texts are converted with CDate. An end date earlier than the start is
        ' rejected, and equal dates are accepted.
        If CDate(txtVigenciaFinal.Text) < CDate(txtVigenciaInicio.Text) Then
            MsgBox("Vigência Final inferior a Vigência Inicial !", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        ' The duplicate check runs only for new entries ("I"), and it queries the main table
        ' EFDMatrizProtocolos. Edits ("A") skip it.
        If IncUpd = "I" Then
            ' The shared connection is opened only when it is closed, so an already open
            ' connection is reused.
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = " SELECT 1 "
            SQL = SQL & " FROM EFDMatrizProtocolos "
            SQL += " WHERE Protocolo = " & Funcoes.aspas(txtProtocolo.Text)

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader

            ' Any returned row means the code already exists. SELECT 1 only tests existence and
            ' reads no columns.
            If RS.Read Then
                MsgBox("Protocolo Já Cadastrado!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "MENSAGEM")
                RS.Close()
                Exit Function
            End If
            If DB.State = ConnectionState.Open Then DB.Close()
        End If

        Consistencias = True
    End Function
    Private Sub DataGridView1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter
        ' Negative row indices are ignored, so only data rows load the fields.
        If e.RowIndex < 0 Then Exit Sub

        ' Selecting a row switches to edit mode and locks the code and start date, so an existing
        ' entry's key cannot be changed here.
        IncUpd = "A"

        txtProtocolo.Enabled = False
        txtVigenciaInicio.Enabled = False

        Try
            txtProtocolo.Text = DataGridView1.Rows(e.RowIndex).Cells("Protocolo").Value.ToString.Trim
            txtLeiICMSOpeInterEstProtoc.Text = DataGridView1.Rows(e.RowIndex).Cells("LeiICMSOpeInterEstProtoc").Value.ToString.Trim
            ' Setting the start date fires its ValueChanged handler, which rebuilds txtLinkWeb.
            ' The stored link is assigned on the next line, so this order keeps the saved link and
            ' not the rebuilt one.
            txtVigenciaInicio.Text = DataGridView1.Rows(e.RowIndex).Cells("VigenciaInicio").Value.ToString.Trim
            txtVigenciaFinal.Text = DataGridView1.Rows(e.RowIndex).Cells("VigenciaFinal").Value.ToString.Trim
            txtLinkWeb.Text = DataGridView1.Rows(e.RowIndex).Cells("LinkWeb").Value.ToString.Trim
            cmbTipoAcordo.Text = DataGridView1.Rows(e.RowIndex).Cells("TipoAcordo").Value.ToString.Trim
        Catch ex As Exception
            ' If a cell read fails, the fields set before the failure keep their new values and
            ' the rest keep their old ones.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, Me.KeyUp

    End Sub
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate

    End Sub
    ''' <summary>
    ''' Although named for Leave, this runs whenever the start date changes. It builds the link from
    ''' the start year, the first four characters of the code and characters 7 and 8. For "123_4567"
    ''' in 2021 the tail is the year 2021, then "pt123_67". Mid returns only the characters that
    ''' exist, so a short code gives a shorter tail and does not raise an error.
    ''' </summary>
    Private Sub txtProtocolo_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVigenciaInicio.ValueChanged
        txtLinkWeb.Text = "https://www.confaz.fazenda.gov.br/legislacao/protocolos/" & txtVigenciaInicio.Value.Year & "/pt" & Mid(txtProtocolo.Text, 1, 4) & Mid(txtProtocolo.Text, 7, 2)
    End Sub
    ''' <summary>
    ''' Sets the window caption when this tab is clicked.
    ''' </summary>
    Private Sub TabCadastroProtocolos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabCadastroProtocolos.Click
        Me.Text = "(TelriLor) - Cadastro de Protocolos"
    End Sub
    ''' <summary>
    ''' Reloads the grid into a new DataSet. The edit fields and the other tabs' search boxes are
    ''' refreshed only if the load succeeds.
    ''' </summary>
    Private Sub btnRefresh_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        DataGridView1.Columns.Clear()

        Dim DS As New DataSet
        Dim DA As New OleDbDataAdapter

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' Parameters are cleared before building the query and again in Finally, so a leftover
            ' parameter from another query cannot bind to this command.
            cmd.Parameters.Clear()
            SQL = "Select  Protocolo,"
            SQL = SQL & " VigenciaInicio,"
            SQL = SQL & " VigenciaFinal,"
            SQL = SQL & " LeiIcmsOpeInterEstProtoc,"
            SQL = SQL & " LinkWeb,"
            SQL = SQL & " TipoAcordo"
            ' "with (nolock)" is a SQL Server table hint that reads without taking shared locks,
            ' so uncommitted rows can appear.
            SQL = SQL & " From EFDMatrizProtocolos with (nolock)"

            ' The filter is a contains-match: "%text%" through an OLE DB positional "?"
            ' placeholder. The "@Protocolo" name plays no part in binding; only the parameter
            ' order does. The test uses the untrimmed length, so text of only spaces becomes "%%"
            ' and matches every row.
            If txtPesquisarProtocolo.Text.Length > 0 Then
                SQL = SQL & " Where Protocolo like ?"
                cmd.Parameters.AddWithValue("@Protocolo", "%" & txtPesquisarProtocolo.Text.Trim & "%")
            End If

            SQL = SQL & " Order by Protocolo,VigenciaInicio,VigenciaFinal"

            cmd.CommandText = SQL

            DA.SelectCommand = cmd

            DA.Fill(DS, "Tabela")

            DataGridView1.DataSource = DS
            DataGridView1.DataMember = "Tabela"
            FormataDataGridView(DataGridView1)

            ' FormataDataGridView runs first and turns off the new-row line, so Rows.Count counts
            ' only data rows.
            lblContProtocolos.Text = "Qtde Registros : " & DataGridView1.Rows.Count
        Catch oExc As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & oExc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            ' Finally still runs after this exit, but the field reset and search-box sync below
            ' are skipped.
            Exit Sub
        Catch exc As Exception
            MsgBox(exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        ' After a successful load, the edit fields are cleared and the search text is copied to
        ' the reference, association, UF and export tabs.
        limpaCampos()

        txtPesquisaProtocoloRef.Text = txtPesquisarProtocolo.Text
        txtPesquisaProtocoloAss.Text = txtPesquisarProtocolo.Text
        txtPesquisarProtocoloUF.Text = txtPesquisarProtocolo.Text
        txtProtocoloExp.Text = txtPesquisarProtocolo.Text

        ' An 8-character search, the length of a full code such as "123_4567", loads the first
        ' result into the edit fields. Because the match is a contains-match ordered by Protocolo,
        ' the first row is the lowest matching code and not necessarily an exact match. The start
        ' date is set before the link, so the stored link replaces the rebuilt one.
        If txtPesquisarProtocolo.Text.Length = 8 Then
            If DataGridView1.RowCount > 0 Then
                txtProtocolo.Text = DataGridView1.Rows(0).Cells("Protocolo").Value.ToString.Trim
                txtVigenciaInicio.Text = DataGridView1.Rows(0).Cells("VigenciaInicio").Value.ToString.Trim
                txtVigenciaFinal.Text = DataGridView1.Rows(0).Cells("VigenciaFinal").Value.ToString.Trim
                txtLeiICMSOpeInterEstProtoc.Text = DataGridView1.Rows(0).Cells("LeiIcmsOpeInterEstProtoc").Value.ToString.Trim
                txtLinkWeb.Text = DataGridView1.Rows(0).Cells("LinkWeb").Value.ToString.Trim
                cmbTipoAcordo.Text = DataGridView1.Rows(0).Cells("TipoAcordo").Value.ToString.Trim
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets "I" so that Consistencias runs the duplicate check. The code and start date are
    ''' unlocked only after limpaCampos, which locks them.
    ''' </summary>
    Private Sub btnNovo_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        limpaCampos()
        IncUpd = "I"
        txtProtocolo.Enabled = True
        txtVigenciaInicio.Enabled = True
        txtProtocolo.Focus()
    End Sub
End Class
