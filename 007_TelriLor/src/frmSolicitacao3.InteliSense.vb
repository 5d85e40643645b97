' Searches product records by description words or by NCM code, shows the matches in
' DataGridView2, then sizes the panel for the selected status. The NCM button handler passes its
' own sender to PesquisaInteliSense, which checks the sender's Name to choose between an NCM-only
' filter and a word filter built from lstInteli or its Tag. The word filter can also be narrowed
' by NCM when chkInteliRestringeNCM is checked. Every search uses the shared DB connection and cmd
' command, whose parameters are cleared before and after each query.
Partial Public Class frmSolicitacao3
    Inherits System.Windows.Forms.Form


    Private Sub PesquisaInteliSense(ByVal Sender As Object)

        Me.DataGridView2.Columns.Clear()

        If Sender.Name = "btnSomenteEsteNCM" Then
        Else
            ' With no words to search and no NCM button, the query is skipped; the grid stays
            ' empty because its columns were just cleared.
            If Me.lstInteli.Items.Count = 0 Then
                GoTo AjustarTela
            End If
        End If

        If DB.State = ConnectionState.Closed Then DB.Open()

        Dim Ds As New DataSet
        Dim dA As New OleDb.OleDbDataAdapter
        Dim CMDSTR As String = ""

        Try
            cmd.Parameters.Clear()

            CMDSTR = ""
            CMDSTR &= "SELECT "
            CMDSTR &= " codigo = pe.EAN, Descricao = rtrim(pe.Descricao) + ' - (' + rtrim(pe.Unidade) + ')', pe.ProdutoReferencialSPED"
            CMDSTR &= " FROM   EFDCOLECAO pe WITH (NOLOCK)"
            CMDSTR &= " where  isnull(pe.ProdutoReferencialSPED,'') <> ''"
            CMDSTR &= " and pe.Serie in ('995','996')"

            ' OleDb placeholders are positional, so each AddWithValue must follow the same order
            ' as the "?" marks in CMDSTR.
            If Sender.Name = "btnSomenteEsteNCM" Then
                CMDSTR &= " and pe.NCM = ?"
                cmd.Parameters.AddWithValue("?", txtInteliNCM.Text)
            Else
                ' Non-empty Tag text wins and becomes one LIKE; otherwise each list item adds its
                ' own AND LIKE, e.g. items PARAF and ACO need both "%PARAF%" and "%ACO%" in the
                ' description.
                If Me.lstInteli.Tag.ToString.Trim.Length <> 0 Then
                    CMDSTR &= " and pe.descricao like ?"
                    cmd.Parameters.AddWithValue("?", "%" & Me.lstInteli.Tag.ToString.Trim & "%")
                Else

                    For I As Integer = 0 To Me.lstInteli.Items.Count - 1
                        CMDSTR &= " and pe.descricao like ?"
                        cmd.Parameters.AddWithValue("?", "%" & Me.lstInteli.Items(I).ToString.Trim & "%")
                    Next

                End If


                If chkInteliRestringeNCM.Checked And (txtInteliNCM.Text.Trim.Length <> 0) Then
                    CMDSTR &= " and pe.NCM = ?"
                    cmd.Parameters.AddWithValue("?", txtInteliNCM.Text)
                End If
            End If
            ' Characters 10 to 12 are compared as text, so "123" passes and "950" is excluded.
            CMDSTR &= " and substring( pe.ProdutoReferencialSPED,10,3) < '900'"

            cmd.CommandText = CMDSTR
            dA.SelectCommand = cmd
            dA.Fill(Ds, "Tabela")
            Me.DataGridView2.DataSource = Ds
            Me.DataGridView2.DataMember = "Tabela"


            For I As Integer = 0 To Me.DataGridView2.ColumnCount - 1
                If I = Me.DataGridView2.ColumnCount - 1 Then
                    Me.DataGridView2.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                Else
                    Me.DataGridView2.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                End If
            Next

            Me.DataGridView2.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Me.DataGridView2.AllowUserToAddRows = False
            Me.DataGridView2.AllowUserToDeleteRows = False
            Me.DataGridView2.AllowUserToResizeColumns = True
            Me.DataGridView2.AllowUserToResizeRows = False
            '
            ' cor alternada das linhas
            '
            Dim dgvCellStyle As New DataGridViewCellStyle
            dgvCellStyle.BackColor = Color.FromArgb(216, 228, 248)
            Me.DataGridView2.AlternatingRowsDefaultCellStyle = dgvCellStyle
            Me.DataGridView2.MultiSelect = False
            Me.DataGridView2.ReadOnly = True

            '
            ' selecionar linha completa ao clicar
            '
            Me.DataGridView2.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' remove cabeçalho da linha
            Me.DataGridView2.RowHeadersVisible = False


        Catch errDB As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & errDB.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' Clearing the parameters here, even after an error, keeps them out of the next
            ' command run on the shared cmd.
            If cmd IsNot Nothing Then cmd.Parameters.Clear()
        End Try

' Reached after a search and through the early jump, so layout is always applied.
AjustarTela:
        Me.DataGridView2.Width = 490
        Me.DataGridView2.Height = 340
        Me.grpRecadinho.Visible = False

        ' For this status the grid is shortened to 260 to make room for grpRecadinho, and the
        ' button's Tag holds the status letter its text names.
        If cmbStatus.Text = "N-Não Localizados" Then
            Me.btnNaoLocalizadoReclassificar.Text = "Enviar Status 'X-Reclassificar'"
            Me.DataGridView2.Height = 260
            Me.grpRecadinho.Visible = True
            Me.btnNaoLocalizadoReclassificar.Tag = "X"
        Else
            Me.btnNaoLocalizadoReclassificar.Text = "Enviar Status 'N-Não Localizados'"
            Me.btnNaoLocalizadoReclassificar.Tag = "N"
        End If

        Application.DoEvents()

    End Sub

    Private Sub btnSomenteEsteNCM_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                              Handles btnSomenteEsteNCM.Click

        ' An empty NCM does nothing, since the NCM-only search would have no value to filter on.
        If Me.txtInteliNCM.Text.Trim.Length = 0 Then
        Else
            PesquisaInteliSense(sender)
        End If

    End Sub
End Class
