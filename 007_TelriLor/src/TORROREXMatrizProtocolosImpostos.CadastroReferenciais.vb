' Validates and deletes protocol validity records per origin/destination UF pair, and lists
' reference protocols alongside their products for editing. All database work goes through the
' form-level connection DB, command cmd, string SQL and reader RS. Each handler opens DB if it is
' closed and closes it when done. The string field Acao holds the screen mode and decides which
' handlers react to row changes. The refresh handler binds DataViews to two grids. Row-enter on
' the protocol grid then filters the product grid through that same DataView, and row-enter on the
' product grid copies its dates into the edit boxes.
Imports System.Data.OleDb
Imports System.IO.Directory
Imports System.Data
Imports System.Windows.Forms.Design
Partial Public Class TORROREXMatrizProtocolosImpostos
    Inherits System.Windows.Forms.Form

#Region " Declaracoes "

#End Region

#Region " Consistencias "

    ''' <summary>
    ''' Returns False unless every check passes; each failing check shows its own message and leaves
    ''' early, so only the first problem found is reported.
    ''' </summary>
    Private Function ConsistenciasUF() As Boolean
        ' Assigning the function name sets the default result, so every Exit Function below
        ' returns False.
        ConsistenciasUF = False

        If chkInd.Checked = False And chkAtc.Checked = False And chkVar.Checked = False Then

            MsgBox("Selecione ao menos umas das Atividades! (Industria/Atacado/Varejo)", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        If txtProtocoloUF.Text.Trim.Length = 0 Then
            MsgBox("Informe o Código do Protocolo!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        ' CDate raises an exception when a box does not hold a date, and that exception reaches
        ' the caller. The three date checks run before the UF and agreement checks.
        If CDate(txtVigenciaInicioUF.Text) < CDate(txtVigenciaInicioProtocoloUF.Text) Then
            MsgBox("Vigência Inicio Informada inferior a Vigência Inicial do Protocolo Selecionado!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        If CDate(txtVigenciaFinalUF.Text) > CDate(txtVigenciaFinalProtocoloUF.Text) Then
            MsgBox("Vigência Final Informada Maior a Vigência Final do Protocolo Selecionado!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        If CDate(txtVigenciaFinalUF.Text) < CDate(txtVigenciaInicioUF.Text) Then
            MsgBox("Vigência Final inferior a Vigência Inicial !", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        If cmbUFOrigem.Text.Length = 0 Then
            MsgBox("Informe a UF Origem!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        If cmbUFDestino.Text.Length = 0 Then
            MsgBox("Informe a UF Destino!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        If cmbTipoAcordo.Text.Length = 0 Then
            MsgBox("Informe o Tipo do Acordo!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        ' The combo's Text can hold typed text, so only the exact values "P" and "C" get through
        ' here.
        If cmbTipoAcordo.Text <> "P" And cmbTipoAcordo.Text <> "C" Then
            MsgBox("Tipo do Acordo Inválido!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        'VERIFICA SE VIGENCIA JA EXISTE 
        'UF Origem X UF Destino COM VIGENCIA INFORMADA
        If Acao <> "A" Then

            ' The overlap lookup runs in every mode except "A", and the connection is opened only
            ' for it.
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = " SELECT 1 "
            SQL &= " FROM EFDMatrizProtocolosUF"
            SQL &= " WHERE Protocolo = ?"
            SQL &= " AND UFOrigem = ?"
            SQL &= " AND UFDestino = ?"
            ' Only the new start date is tested against existing ranges. For example, an existing
            ' record valid 01/01 to 31/12 with a new start of 15/06 returns a row and is reported
            ' as a conflict. The date is written into the SQL text by Funcoes.SQLDate instead of
            ' being passed as a parameter.
            SQL &= " AND " & Funcoes.SQLDate(txtVigenciaInicioUF.Text, "S", "SMALLDATETIME") & " between VigenciaIniciouf and VigenciaFinalUF"


            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            ' OleDb binds "?" markers by position, not by name, so these three AddWithValue calls
            ' must stay in the same order as the markers in the WHERE clause.
            cmd.Parameters.AddWithValue("@Protocolo", txtProtocoloUF.Text)
            cmd.Parameters.AddWithValue("@UFOrigem", cmbUFOrigem.Text)
            cmd.Parameters.AddWithValue("@UFDestino", cmbUFDestino.Text)
            RS = cmd.ExecuteReader
            cmd.Parameters.Clear()

            ' Any returned row means a conflict. The reader is closed before the connection on
            ' both branches, so the shared command and connection can be used again.
            If RS.Read Then
                MsgBox("Vigência informada entra em conflito com Vigência ja cadastrada!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
                RS.Close()
                If DB.State = ConnectionState.Open Then DB.Close()
                Exit Function
            End If
            RS.Close()
            If DB.State = ConnectionState.Open Then DB.Close()
        End If


        Return True

    End Function

#End Region

#Region " Gerenciamento UF Origem X UF Destino "

    ''' <summary>
    ''' Deletes every selected row of DataGridView3, matching it on protocol, the three validity
    ''' dates, both UFs and the agreement type. Then it reloads.
    ''' </summary>
    Private Sub btnExcluirUF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcluirUF.Click


        Try
            'VALIDAÇÕES
            If DataGridView3.SelectedRows.Count = 0 Then
                ' MsgBox with OkOnly returns Ok, which converts to True, so no selected row always
                ' ends the sub here.
                If MsgBox("Nenhuma linha selecionada para Exclusão!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM") Then Exit Sub
            End If

            ' Answering No leaves nothing deleted and no connection opened.
            If MsgBox("Deseja Realmente Excluir os itens Selecionado(s)?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

            ' One open connection serves every delete in the loop and is closed in Finally, even
            ' when a delete fails.
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' An exception inside the loop jumps to Catch. Rows already deleted stay deleted, and
            ' the remaining selected rows are left alone.
            For i As Integer = 0 To DataGridView3.SelectedRows.Count - 1

                'EXCLUI PROTOCOLO
                SQL = "DELETE FROM EFDMatrizProtocolosUF"
                SQL &= " WHERE Protocolo = ?"
                ' The date cells are written into the SQL text through Funcoes.SQLDate. The text
                ' values go in as positional parameters.
                SQL &= " AND VigenciaInicio = " & Funcoes.SQLDate(DataGridView3.SelectedRows(i).Cells("VigenciaInicio").Value.ToString, "S", "SMALLDATETIME")
                SQL &= " AND UFOrigem = ?"
                SQL &= " AND UFDestino = ?"
                SQL &= " AND VigenciaInicioUF = " & Funcoes.SQLDate(DataGridView3.SelectedRows(i).Cells("VigenciaInicioUF").Value.ToString, "S", "SMALLDATETIME")
                SQL &= " AND VigenciaFinalUF = " & Funcoes.SQLDate(DataGridView3.SelectedRows(i).Cells("VigenciaFinalUF").Value.ToString, "S", "SMALLDATETIME")
                SQL &= " AND TipoAcordo = ?"

                'Captura String SQL
                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                ' These four values fill the "?" markers in the order Protocolo, UFOrigem,
                ' UFDestino, TipoAcordo, which matches their order in the SQL above.
                cmd.Parameters.AddWithValue("@Protocolo", DataGridView3.SelectedRows(i).Cells("Protocolo").Value.ToString)
                cmd.Parameters.AddWithValue("@UFOrigem", DataGridView3.SelectedRows(i).Cells("UFOrigem").Value.ToString)
                cmd.Parameters.AddWithValue("@UFDestino", DataGridView3.SelectedRows(i).Cells("UFDestino").Value.ToString)
                cmd.Parameters.AddWithValue("@TipoAcordo", DataGridView3.SelectedRows(i).Cells("TipoAcordo").Value.ToString)
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

            Next

            MsgBox("Registros Excluidos com Sucesso!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            ' Calls the UF refresh handler directly with the same sender and arguments once all
            ' deletions have run.
            btnRefreshUF_Click(sender, e)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

#End Region

#Region " Gerenciamento Protocolos de Referencia "

    ''' <summary>
    ''' Resets the cursor, then closes and disposes the form.
    ''' </summary>
    Private Sub btnSairRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSairRef.Click

        Cursor = Cursors.Default
        Close()
        Dispose()
    End Sub


    ''' <summary>
    ''' Resets the reference fields and mode, then fills dtgProtocolosRef with protocols and
    ''' DataGridView4 with their products. Both queries use the optional LIKE filter from the search
    ''' box.
    ''' </summary>
    Private Sub btnRefreshRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshRef.Click

        AjustaCamposRef()
        Me.Acao = "A"


        ' This local cmd hides the form-level field. Below, Me.cmd runs the first query and the
        ' local command runs the second one.
        Dim cmd As OleDbCommand             'objeto para executar o comando SQL
        Dim mdataset, mdataset3 As New DataSet            'objeto que ira receber os valores
        Dim DA, da3 As New OleDbDataAdapter     'objeto que ira ligar o comando sql ao DataSet
        Dim dv5, dv As DataView

        cmd = New OleDbCommand
        cmd.Connection = DB

        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = " SELECT Protocolo,"
            SQL &= " VigenciaInicio,"
            SQL &= " VigenciaFinal,"
            SQL &= " TipoAcordo"
            SQL &= " FROM EFDMatrizProtocolos WITH (NOLOCK)"

            If Me.txtPesquisaProtocoloRef.Text.Length > 0 Then
                SQL &= " WHERE Protocolo LIKE ?"
            End If

            SQL &= " ORDER BY Protocolo, VigenciaInicio"

            Me.cmd.CommandText = SQL
            Me.cmd.Parameters.Clear()
            If Me.txtPesquisaProtocoloRef.Text.Length > 0 Then
                ' The trimmed search text is wrapped in % so that it matches anywhere in the
                ' protocol code.
                Me.cmd.Parameters.AddWithValue("@Protocolo", "%" & Me.txtPesquisaProtocoloRef.Text.Trim & "%")
            End If
            DA.SelectCommand = Me.cmd
            DA.Fill(mdataset)
            ' Clearing Me.cmd here does not affect the local command, which gets its own parameter
            ' below.
            Me.cmd.Parameters.Clear()

            SQL = " SELECT  m.Protocolo,"
            SQL &= " m.VigenciaInicio,"
            SQL &= " m.Produto,"
            ' Grouping by protocol, start date, product, product start date and agreement type
            ' leaves one row per product validity. The other columns are reduced with MAX.
            SQL &= " OBS = MAX(p.OBS),"
            SQL &= " m.VigenciaInicioProduto,"
            SQL &= " VigenciaFinalProduto = MAX(m.VigenciaFinalProduto),"
            SQL &= " UFOrigem = MAX(m.UFOrigem),"
            SQL &= " UFDestino = MAX(m.UFDestino),"
            SQL &= " m.TipoAcordo"
            SQL &= " FROM EFDMatrizProtocolosProdutos m (NOLOCK)"
            SQL &= " INNER JOIN EFDMatrizProdutos p (NOLOCK) ON ( m.Produto = p.Produto )"

            If Me.txtPesquisaProtocoloRef.Text.Length > 0 Then
                SQL &= " WHERE m.Protocolo LIKE ?"
                cmd.Parameters.AddWithValue("@Protocolo", "%" & Me.txtPesquisaProtocoloRef.Text.Trim & "%")
                ' The not-yet-associated filter sits inside the search branch, so the checkbox
                ' only takes effect when search text is present.
                If Me.chkRefAssociados.Checked Then
                    SQL &= " AND NOT EXISTS (SELECT * FROM EFDMatrizProtocolosProdutosUF r WHERE m.Produto = r.Produto AND m.Protocolo = r.Protocolo)"
                End If
            End If

            SQL &= " GROUP BY m.Protocolo, m.VigenciaInicio, m.Produto, m.VigenciaInicioProduto, m.TipoAcordo"

            SQL &= " ORDER BY m.Protocolo, m.VigenciaInicio"

            cmd.CommandText = SQL
            da3.SelectCommand = cmd
            da3.Fill(mdataset3)

            Me.txtPesquisarProtocolo.Text = Me.txtPesquisaProtocoloRef.Text
            ' The same search text is copied into the search boxes of the other sections.
            Me.txtPesquisaProtocoloAss.Text = Me.txtPesquisaProtocoloRef.Text
            Me.txtPesquisarProtocoloUF.Text = Me.txtPesquisaProtocoloRef.Text
            Me.txtProtocoloExp.Text = Me.txtPesquisaProtocoloRef.Text

            ' DataAdapter.Fill names its first table "Table" by default. Binding through a
            ' DataView lets dtgProtocolosRef_RowEnter filter DataGridView4 later.
            dv = New DataView(mdataset.Tables("Table"))
            Me.dtgProtocolosRef.DataSource = dv
            FormataDataGridViewRef(Me.dtgProtocolosRef)
            dv5 = New DataView(mdataset3.Tables("Table"))
            Me.DataGridView4.DataSource = dv5
            FormataDataGridView(Me.DataGridView4)
            lblContReferenciais.Text = "Qtde Registros : " & DataGridView4.Rows.Count

            ' When the search text is exactly 8 characters long, the first protocol returned is
            ' loaded into the edit fields.
            If Me.txtPesquisaProtocoloRef.Text.Length = 8 Then
                If Me.dtgProtocolosRef.RowCount > 0 Then
                    txtProtocoloRef.Text = dtgProtocolosRef.Rows(0).Cells("Protocolo").Value.ToString.Trim
                    txtVigenciaInicioProtocoloRef.Text = dtgProtocolosRef.Rows(0).Cells("VigenciaInicio").Value.ToString.Trim
                    txtVigenciaFinalProtocoloRef.Text = dtgProtocolosRef.Rows(0).Cells("VigenciaFinal").Value.ToString.Trim
                    cmbTipoAcordoRef.Text = dtgProtocolosRef.Rows(0).Cells("TipoAcordo").Value.ToString.Trim
                End If
            End If

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Makes every column fill the width (both branches set Fill). It also sets alternating row
    ''' colours, read-only full-row selection and no row headers.
    ''' </summary>
    Private Sub FormataDataGridViewRef(ByRef dgv As System.Windows.Forms.DataGridView)
        'Formatando a DGV
        Dim dgvCellStyle As DataGridViewCellStyle

        For i As Integer = 0 To dgv.ColumnCount - 1
            If i = (dgv.ColumnCount - 1) Then
                dgv.Columns.Item(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dgv.Columns.Item(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End If
        Next

        dgvCellStyle = New DataGridViewCellStyle
        dgvCellStyle.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = dgvCellStyle

        ' Multi-row selection is turned on only for the grids named DataGridView4 and
        ' dtgRefxProtocolo. Every other grid allows one row at a time.
        If dgv.Name = "DataGridView4" Or dgv.Name = "dtgRefxProtocolo" Then
            dgv.MultiSelect = True
        Else
            dgv.MultiSelect = False
        End If

        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False
        dgvCellStyle.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = dgvCellStyle
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.RowHeadersVisible = False
        dgv.ScrollBars = ScrollBars.Both


    End Sub

#End Region

#Region " Gerenciamento Referencia X Protocolos"

    ''' <summary>
    ''' Locks the validity and NCM boxes and enables the multiple button. Callers that need a box
    ''' editable enable it again afterwards.
    ''' </summary>
    Private Sub AjustaCamposRef()
        Me.txtVigenciaInicioRef.Enabled = False
        Me.txtVigenciaFinalRef.Enabled = False
        Me.txtNCM.Enabled = False
        Me.btnMultiplosRef.Enabled = True

    End Sub

    ''' <summary>
    ''' Filters the product grid down to the entered protocol and validity, and loads that protocol
    ''' into the edit fields.
    ''' </summary>
    Private Sub dtgProtocolosRef_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgProtocolosRef.RowEnter
        ' RowEnter can fire with a negative index, and that case is ignored.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        ' In "M" mode the selection change leaves the filter and fields untouched.
        If Me.Acao = "M" Then
            Exit Sub
        End If

        ' The product grid has no columns until btnRefreshRef_Click has bound it, so nothing is
        ' filtered before then.
        If DataGridView4.Columns.Count = 0 Then Exit Sub

        Dim str As String
        Dim dv As New DataView
        ' The DataSource must be the DataView bound by btnRefreshRef_Click. Setting its RowFilter
        ' changes what DataGridView4 shows in place.
        dv = Me.DataGridView4.DataSource
        str = Funcoes.aspas(dtgProtocolosRef.Rows(e.RowIndex).Cells("Protocolo").Value.ToString)

        ' The filter becomes "Protocolo = " plus the quoted protocol, then " AND VigenciaInicio =
        ' " plus the quoted start date, each quoted by Funcoes.aspas.
        str += " AND VigenciaInicio = " & Funcoes.aspas(dtgProtocolosRef.Rows(e.RowIndex).Cells("VigenciaInicio").Value.ToString)
        dv.RowFilter = "Protocolo = " & str

        Me.Acao = "A"

        Me.txtNCM.Text = ""

        Try
            txtProtocoloRef.Text = Me.dtgProtocolosRef.Rows(e.RowIndex).Cells("Protocolo").Value.ToString.Trim
            txtVigenciaInicioProtocoloRef.Text = Me.dtgProtocolosRef.Rows(e.RowIndex).Cells("VigenciaInicio").Value.ToString.Trim
            txtVigenciaFinalProtocoloRef.Text = Me.dtgProtocolosRef.Rows(e.RowIndex).Cells("VigenciaFinal").Value.ToString.Trim
            ' Both validity boxes are set to the current date and time.
            txtVigenciaInicioRef.Text = Now
            txtVigenciaFinalRef.Text = Now
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        End Try

    End Sub

    ''' <summary>
    ''' Clicking the product grid makes only the final date editable.
    ''' </summary>
    Private Sub DataGridView4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView4.Click
        Me.txtVigenciaFinalRef.Enabled = True

    End Sub

    ''' <summary>
    ''' Copies the entered product's validity dates into the edit boxes, with the final date
    ''' editable.
    ''' </summary>
    Private Sub DataGridView4_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.RowEnter
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        ' While in "M" or "I" mode, moving between rows leaves the typed values alone.
        If Me.Acao = "M" Or Me.Acao = "I" Then
            Exit Sub
        End If

        Me.Acao = "A"
        AjustaCamposRef()
        Me.txtVigenciaFinalRef.Enabled = True

        Try
            txtVigenciaInicioRef.Text = Me.DataGridView4.Rows(e.RowIndex).Cells("VigenciaInicioProduto").Value.ToString.Trim
            txtVigenciaFinalRef.Text = Me.DataGridView4.Rows(e.RowIndex).Cells("VigenciaFinalProduto").Value.ToString.Trim
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same pattern as ConsistenciasUF: the first failing check shows a message and
    ''' returns False.
    ''' </summary>
    Private Function ConsistenciasRef() As Boolean
        ConsistenciasRef = False

        If txtProtocoloRef.Text.Trim.Length = 0 Then
            MsgBox("Informe o Código do Protocolo!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        If CDate(txtVigenciaInicioRef.Text) < CDate(txtVigenciaInicioProtocoloRef.Text) Then
            MsgBox("Vigência Informada inferior a Vigência Inicial do Protocolo Selecionado!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        If CDate(txtVigenciaFinalRef.Text) > CDate(txtVigenciaFinalProtocoloRef.Text) Then
            MsgBox("Vigência Final Informada Maior a Vigência Final do Protocolo Selecionado!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        If CDate(txtVigenciaFinalRef.Text) < CDate(txtVigenciaInicioRef.Text) Then
            MsgBox("Vigência Final inferior a Vigência Inicial !", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        ' Passes if either an NCM is typed or DataGridView2 has at least one row.
        If (Me.txtNCM.Text.Length > 0 Or DataGridView2.Rows.Count > 0) = False Then
            MsgBox("Nenhum NCM Informado!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        ' The connection is closed only on this success path. The failing paths leave DB in
        ' whatever state it was in.
        If DB.State = ConnectionState.Open Then DB.Close()

        Return True
    End Function

    ''' <summary>
    ''' Switches to "N" mode. AjustaCamposRef locks the boxes first and the lines after it unlock
    ''' them, so this order must stay.
    ''' </summary>
    Private Sub btnNovoRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovoRef.Click
        Me.Acao = "N"
        AjustaCamposRef()
        Me.txtVigenciaInicioRef.Enabled = True
        Me.txtVigenciaFinalRef.Enabled = True

        Me.txtNCM.Enabled = True
        Me.txtNCM.Text = ""

    End Sub

#End Region

End Class
