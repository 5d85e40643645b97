' Handles the filter controls of a partial form and formats its results grid. A change to the
' status, centralizer or inbox combo first calls LimpaGrids, so a grid filled under the old
' filters never stays on screen. Choosing a centralizer reads the user's inbox restriction and
' fills the inbox combo, opening the shared connection DB and closing it in Finally.
' FormataDataGridView runs on a grid that is already bound, and the status text decides both its
' extra header and its selection mode.
Imports System.Data.OleDb
Partial Public Class frmSolicitacao3
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkExclusivoPrilaVo As System.Windows.Forms.CheckBox

    Private Sub FormataDataGridView(ByRef dgv As DataGridView)

        ' Ajustar o modo de largura das colunas
        For i As Int32 = 0 To dgv.ColumnCount - 1

            ' Tratar a largura da última coluna
            If i = dgv.ColumnCount - 1 Then
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If

        Next

        ' The named column lookups return Nothing when the bound data lacks that column, and
        ' setting a property on it then fails. So the data must supply Recadinho, IPServidorSPED
        ' and CaixaEntrada, plus DescricaoReferencialSefaz when the status starts with "C".
        dgv.Columns("Recadinho").HeaderText = "Mensagem ao Cliente"

        ' Only the first character is compared, so any status text beginning with "C", such as
        ' "C-Classificados", gets the Sefaz reference header and its fixed width.
        If Mid$(Me.cmbStatus.Text.Trim, 1, 1) = "C" Then

            dgv.Columns("DescricaoReferencialSefaz").HeaderText = "Descrição do Referencial (Sefaz)"
            dgv.Columns("DescricaoReferencialSefaz").Width = 400

        End If

        dgv.Columns("IPServidorSPED").Visible = False
        dgv.Columns("CaixaEntrada").Visible = False

        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False

        ' Proibir adição de linhas pelo usuário
        dgv.AllowUserToAddRows = False

        ' Proibir exclusão de linhas pelo usuário
        dgv.AllowUserToDeleteRows = False

        dgv.AllowUserToResizeColumns = True

        ' Proibir ajuste de altura de Linhas
        dgv.AllowUserToResizeRows = False

        ' Colocar cor alternada no DataGridView
        Dim style As New DataGridViewCellStyle()
        style.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = style

        ' Permitir múltipla seleção de linhas no Grid
        dgv.MultiSelect = True

        ' Colocar o Grid em ReadOnly
        dgv.ReadOnly = True

        ' Attended items select whole rows with no row headers; every other status uses header
        ' selection, where clicking a cell selects only that cell.
        If Me.cmbStatus.Text = "A-Atendidos" Then

            ' Seleção de linhas inteiras
            dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            ' Esconder Coluna inicial
            dgv.RowHeadersVisible = False

        Else

            ' Seleção de linhas a partir do cabeçalho da linha
            dgv.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect

            ' Exibir Coluna inicial
            dgv.RowHeadersVisible = True

        End If

    End Sub

    ''' <summary>
    ''' The filter, checkbox and button are reset first, so defaults from the previous status never
    ''' carry over before this status applies its own.
    ''' </summary>
    Private Sub cmbStatus_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbStatus.SelectedIndexChanged

        Call LimpaGrids()

        Me.cmbFiltro.SelectedIndex = 0
        Me.chkExclusivoPrilaVo.Checked = False
        Me.btnRetornarParaPendentes.Enabled = False

        If Me.cmbStatus.Text = "C-Classificados" _
        Or Me.cmbStatus.Text = "A-Atendidos" _
        Or Me.cmbStatus.Text = "X-Reclassificar" Then
            Me.btnRetornarParaPendentes.Enabled = True
        End If

        If Me.cmbStatus.Text = "N-Não Localizados" _
        Or Me.cmbStatus.Text = "X-Reclassificar" Then

            ' FindString gives -1 when no item starts with this text, and that value leaves the
            ' combo with no selection.
            Me.cmbFiltro.SelectedIndex = Me.cmbFiltro.FindString("Produtos Não EANs")

            If Me.cmbStatus.Text = "N-Não Localizados" Then
                Me.chkExclusivoPrilaVo.Checked = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Unbinding and clearing the columns lets the next binding build columns for a result of a
    ''' different shape. The count label is cleared only when columns existed.
    ''' </summary>
    Private Sub LimpaGrids()

        Me.DataGridView1.DataSource = Nothing

        ' The column count is read as a Boolean, so any nonzero count is true.
        If Me.DataGridView1.Columns.Count Then
            Me.DataGridView1.Columns.Clear()
            Me.lblQtdeLinhasGrid.Text = ""
        End If

        ' Lets the form repaint the empty grid before any long query that the caller runs next.
        Application.DoEvents()

        Me.btnInteli.Enabled = False
        Me.btnInteli.Checked = False
        Me.pnlInteli.Visible = False
    End Sub

    Private Sub cmbCentralizador_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbCentralizador.SelectedIndexChanged

        Call LimpaGrids()

        Me.cmbCaixaEntrada.Items.Clear()
        Me.cmbCaixaEntrada.Text = ""

        If Me.cmbCentralizador.Text.Trim.Length = 0 Or Me.cmbCentralizador.Text.Trim = "<todos>" Then
            Exit Sub
        End If

        ' Montar o Query que lê os Dados Solicitante
        Dim Reader As OleDbDataReader
        Dim Query As String = ""

        Try

            ' Conectar
            If Me.DB.State = ConnectionState.Closed Then
                Me.DB.Open()
            End If

            Dim deOnde As String = ""
            Dim RestricaoCx As String = "N"

            ' For the login "ZKWR", in any case, the restriction lookup is skipped, so RestricaoCx
            ' stays "N" and no inbox limit applies.
            If My.Settings.UsuarioLogin.ToUpper <> "ZKWR".ToUpper Then
                Query = "select RestricaoCx = isnull(RestricaoCx,'N') from TORROREXUsuariosAdminCentralizadores u (nolock)"
                Query = Query & " where CPF = " & Funcoes.aspas(My.Settings.UsuarioLogin.Trim)
                ' The centralizer code is the text after the last "|" of the combo item, so
                ' "ABC|42" gives "42".
                Query = Query & " and Centralizador = " & Funcoes.aspas(Me.cmbCentralizador.Text.Trim.Split("|")(Me.cmbCentralizador.Text.Trim.Split("|").Length - 1))

                Me.cmd.CommandText = Query
                Reader = Me.cmd.ExecuteReader()

                If Reader.Read Then
                    ' isnull turns a null into 'N', and when no row is found the default "N" is
                    ' kept.
                    RestricaoCx = Reader.Item("RestricaoCx").ToString.Trim
                End If

                Reader.Close()

                If RestricaoCx = "S" Then
                    Query = "select CaixaEntrada  from TORROREXUsuariosAdminCaixasEntradas u (nolock)"
                    Query = Query & " where CPF = " & Funcoes.aspas(My.Settings.UsuarioLogin.Trim)
                    Query = Query & " and Centralizador = " & Funcoes.aspas(Me.cmbCentralizador.Text.Trim.Split("|")(Me.cmbCentralizador.Text.Trim.Split("|").Length - 1))

                    Me.cmd.CommandText = Query
                    Reader = Me.cmd.ExecuteReader()

                    While Reader.Read()
                        ' Builds a quoted, comma-separated list with a trailing comma; two rows
                        ' give 'a','b', and then the comma is removed below.
                        deOnde = deOnde & Funcoes.aspas(Reader.Item("CaixaEntrada").ToString.Trim) & ","
                    End While

                    Reader.Close()

                    If deOnde.Trim.Length > 0 Then
                        deOnde = deOnde.Substring(0, (deOnde.Trim.Length) - 1)
                    End If

                End If

            End If

            ' Montar o Combo de Caixas de Entrada
            Me.cmbCaixaEntrada.Items.Add("")

            Query = "SELECT"
            Query = Query & " Identificacao, Nome"
            Query = Query & " FROM TORROREXCaixaEntrada e (NOLOCK)"
            Query = Query & " where Centralizador = " & Funcoes.aspas(Me.cmbCentralizador.Text.Trim.Split("|")(Me.cmbCentralizador.Text.Trim.Split("|").Length - 1))
            Query = Query & " and Status = 'A'"
            Query = Query & " and PRD = 'S'"

            ' A restricted user with no allowed inbox gets "1 = 0", so the combo holds only the
            ' blank entry.
            If deOnde.Trim.Length <> 0 Then
                Query = Query & " and e.Identificacao in (" & deOnde.Trim & ")"
            ElseIf RestricaoCx = "S" Then
                Query = Query & " and 1 = 0"
            End If

            ' FILTRO EXCLUSIVO PARA OS PRODUTOS DA EXECUCAO FISCAL
            If Diversos.CaixaEntradaExecucaoFiscalAmigoCadProd.Trim.Length <> 0 Then
                ' When the configured inbox is set, the list narrows to that single identifier, on
                ' top of any user restriction.
                Query = Query & " AND e.Identificacao = " & Funcoes.aspas(Diversos.CaixaEntradaExecucaoFiscalAmigoCadProd)
            End If

            Query = Query & " ORDER BY Nome ASC"

            Me.cmd.CommandText = Query
            Reader = Me.cmd.ExecuteReader()

            While Reader.Read
                ' The name is padded or cut to 35 characters so the names line up, and the
                ' identifier follows the last "|" so code can split it off.
                Me.cmbCaixaEntrada.Items.Add(Mid$(Reader.Item("Nome").ToString.Trim & Space(35), 1, 35) & "|" & Reader.Item("Identificacao").ToString.Trim)
            End While

            Reader.Close()

        Catch ex As OleDbException
            ' On an error the message is shown and the handler exits, but Finally still closes the
            ' connection; the auto-selection below is skipped.
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub

        Finally
            If Me.DB.State = ConnectionState.Open Then
                Me.DB.Close()
            End If

        End Try

        ' Two items mean the blank entry plus exactly one inbox, so that inbox is selected. This
        ' raises cmbCaixaEntrada_SelectedIndexChanged and clears the grid again.
        If Me.cmbCaixaEntrada.Items.Count = 2 Then
            Me.cmbCaixaEntrada.SelectedIndex = 1
        End If

    End Sub

    Private Sub cmbCaixaEntrada_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbCaixaEntrada.SelectedIndexChanged
        Call LimpaGrids()
    End Sub
    Private Sub cmbData_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbData.SelectedIndexChanged

        ' "<sem filtro>" turns off both date-range boxes; any other choice turns them on.
        If Me.cmbData.Text.Trim = "<sem filtro>" Then
            Me.txtDe.Enabled = False
            Me.txtAte.Enabled = False
        Else
            Me.txtDe.Enabled = True
            Me.txtAte.Enabled = True
        End If

    End Sub
End Class
