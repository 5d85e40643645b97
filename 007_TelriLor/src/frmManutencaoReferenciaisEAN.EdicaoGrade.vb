' Handles editing in the EAN grid and the tip grids beside it. It limits what can be copied,
' pastes referential or NCM values into many cells at once and marks changed rows for saving
' through the "Salvar" column. It also runs the description update and the issuer-row deletion
' against EFDProdutoEmitente. Two flags link the handlers: flagCopiandoEAN is set by the form's
' KeyDown and read by Deactivate, and LimpouReferencialAtribuidoPorEngano is raised around the
' Delete key so CellValueChanged marks the row "N". Database handlers share the DB connection and
' cmd, open DB only when it is closed, and in Finally clear the parameters and close the
' connection.
Imports System.Data.OleDb
Imports TORROREXFuncoes
Imports Microsoft
Imports System.Drawing.Printing

Partial Public Class frmManutencaoReferenciaisEAN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles Ctrl+C and Ctrl+V at form level. Copying is allowed only from the EAN column,
    ''' compared exactly, or from Descricao, compared trimmed and case-insensitive. Pasting goes on
    ''' only when the origin filter starts with "4", every selected cell is in one column, and that
    ''' column is ProdutoReferencialSPED or NCM.
    ''' </summary>
    Private Sub frmManutencaoReferenciaisEAN_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim coluna As String
        Dim i As Integer

        If e.Control And e.KeyCode = Keys.C Then
            Try
                ' Reset on every Ctrl+C, so Deactivate skips clearing the clipboard only when the
                ' latest copy came from an allowed column.
                flagCopiandoEAN = False
                If dgvEAN.Columns(dgvEAN.CurrentCell.ColumnIndex).Name = "EAN" Or dgvEAN.Columns(dgvEAN.CurrentCell.ColumnIndex).Name.Trim.ToUpper = "Descricao".Trim.ToUpper Then
                    flagCopiandoEAN = True
                Else
                    ' A copy from any other column leaves only this fixed placeholder text on the
                    ' clipboard.
                    Clipboard.SetDataObject("copia_não_autorizada")
                End If
                Application.DoEvents()
            Catch ex As Exception
                ' Out-of-memory messages are shown as they are; other clipboard failures get a
                ' prefix.
                If ex.Message.ToUpper.IndexOf("OutOfMemory".ToUpper) >= 0 Then
                    MsgBox(ex.Message)
                Else
                    MsgBox("Erro no Clipboard: " & ex.Message)
                End If
            End Try
        End If

        '----------------
        ' CÓPIA DE CÉLULAS DE UM EAN, DO FABRICANTE, OU A DESCRIÇÃO RECEBIDA NO XML - PRODUTO REFERENCIAL OU NCM,CARREGADO PELO SIF0903
        If dgvEAN.SelectedCells.Count = 0 Then
            Exit Sub
        End If

        ' Bulk paste is only for the origin filter whose text begins with "4"; other filters stop
        ' here for both keys.
        If Mid(cmbFiltroOrigem.Text, 1, 1) <> "4" Then
            Exit Sub
        End If

        coluna = dgvEAN.Columns(dgvEAN.SelectedCells(0).ColumnIndex).Name

        ' A selection that spans two columns aborts, so one paste always writes one kind of value.
        For x As Integer = 0 To dgvEAN.SelectedCells.Count - 1
            If dgvEAN.Columns(dgvEAN.SelectedCells(x).ColumnIndex).Name <> coluna Then
                Exit Sub
            End If
        Next

        If dgvEAN.Columns(dgvEAN.SelectedCells(0).ColumnIndex).Name = "ProdutoReferencialSPED" Or dgvEAN.Columns(dgvEAN.SelectedCells(0).ColumnIndex).Name = "NCM" Then
            If e.Control And e.KeyCode = Keys.V Then
                For i = 0 To dgvEAN.SelectedCells.Count - 1
                    If dgvEAN.Columns(dgvEAN.SelectedCells(i).ColumnIndex).Name = "NCM" Then
                        ' NCM takes only the first 8 characters of the clipboard, so "12345678 -
                        ' text" becomes "12345678". The referential column takes the whole text.
                        dgvEAN.SelectedCells(i).Value = Mid(Clipboard.GetText(), 1, 8)
                    Else
                        dgvEAN.SelectedCells(i).Value = Clipboard.GetText()
                    End If
                    ' Each pasted row is flagged for saving explicitly.
                    dgvEAN.Rows(dgvEAN.SelectedCells(i).RowIndex).Cells("Salvar").Value = "SIM"
                Next
            ElseIf e.Control And e.KeyCode = Keys.C Then
            End If
        End If

    End Sub

    Private Sub dgvEAN_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEAN.CellEndEdit
        ' Clears any row error left by the edit once editing ends.
        dgvEAN.Rows(e.RowIndex).ErrorText = String.Empty
    End Sub
    ''' <summary>
    ''' Any committed change in a data row (a negative index is the header) flags the row. It is
    ''' flagged "SIM" normally, or "N" while dgvEAN_KeyDown is clearing a referential. The Contains
    ''' check keeps grids without a Salvar column from throwing.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvEAN.CellValueChanged
        If e.RowIndex >= 0 Then
            If dgvEAN.Columns.Contains("Salvar") Then
                If LimpouReferencialAtribuidoPorEngano = True Then
                    dgvEAN.Rows(e.RowIndex).Cells("Salvar").Value = "N"
                Else
                    dgvEAN.Rows(e.RowIndex).Cells("Salvar").Value = "SIM"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Delete on ProdutoReferencialSPED, when cmbFiltros starts with "1", empties the referential.
    ''' Any exception, such as having no current cell, is ignored.
    ''' </summary>
    Private Sub dgvEAN_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dgvEAN.KeyDown
        Dim coluna As Integer
        Dim linha As Integer

        '----------------
        Try
            coluna = dgvEAN.CurrentCell.ColumnIndex
            linha = dgvEAN.CurrentRow.Index
            '----------------
            If Mid(cmbFiltros.Text.Trim, 1, 1) = "1" Then
                If dgvEAN.Columns(coluna).Name = "ProdutoReferencialSPED" Then
                    If e.KeyCode = Keys.Delete Then
                        ' The flag must be raised before the assignment and lowered after it. The
                        ' CellValueChanged it triggers then marks the row "N" instead of "SIM".
                        LimpouReferencialAtribuidoPorEngano = True
                        Me.dgvEAN.CurrentCell.Value = ""
                        LimpouReferencialAtribuidoPorEngano = False
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Acts only while a cell is being edited, so values set in code pass through untouched.
    ''' </summary>
    Private Sub dgvEAN_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvEAN.CellValidating
        Dim header As String

        If dgvEAN.IsCurrentCellInEditMode = False Then
            Exit Sub
        End If

        header = dgvEAN.Columns(e.ColumnIndex).Name

        If header = "NCM" Then
            ' NCM input is reduced to a number and padded to 8 digits: "1234567" becomes
            ' "01234567". Text with no leading digits gives Val 0 and becomes "00000000".
            dgvEAN.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(Val(e.FormattedValue.ToString.Trim), "00000000")
        End If

        ' A row error is shown in a message box and cleared only when validation was cancelled.
        If dgvEAN.Rows(e.RowIndex).ErrorText.Trim.Length > 0 Then
            If e.Cancel Then
                MsgBox(dgvEAN.Rows(e.RowIndex).ErrorText, MsgBoxStyle.Information, "MENSAGEM")
                dgvEAN.Rows(e.RowIndex).ErrorText = String.Empty
            End If
        Else
            ' Reloads the editor from the cell, so the padded NCM just written replaces what was
            ' typed.
            dgvEAN.RefreshEdit()
        End If

    End Sub

    Private Sub cmbNivelUsuario_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        LimpaGrids()
    End Sub

    ''' <summary>
    ''' When the form loses focus and the last Ctrl+C was not from an allowed column, the clipboard
    ''' is cleared and refilled with the placeholder. ExternalException is ignored, which is what a
    ''' clipboard held by another process raises. The DoEvents calls let pending messages run
    ''' between the clipboard operations.
    ''' </summary>
    Private Sub Form_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        If flagCopiandoEAN = False Then
            Try
                Clipboard.Clear()
                Application.DoEvents()
                Clipboard.SetDataObject("copia_não_autorizada")
                Application.DoEvents()
            Catch ex As System.Runtime.InteropServices.ExternalException
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Replaces the description for the current EAN after a permission check, a non-empty grid,
    ''' origin filter "4", a first confirmation, non-empty input and a final confirmation. InputBox
    ''' returns an empty string on Cancel, so cancelling stops at the length check.
    ''' </summary>
    Private Sub btnAlterarDescricao_Click(sender As System.Object, e As System.EventArgs) Handles btnAlterarDescricao.Click
        Dim Descricao As String
        Dim EAN As String
        Dim Msg As String
        Dim NovaDescricao As String
        Dim STSQL As String

        If Diversos.RevisarColecaoIndustria = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If dgvEAN.Rows.Count = 0 Then
            MsgBox("Nao Existem Registro na Grid para Alterar!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If Mid(cmbFiltroOrigem.Text, 1, 1) <> "4" Then
            MsgBox("Atribuição somente no Status '4-Indústria + Status Indústria'", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        EAN = dgvEAN.CurrentRow.Cells("EAN").Value.ToString.Trim
        Descricao = dgvEAN.CurrentRow.Cells("Descricao").Value.ToString.Trim

        If MsgBox("Deseja Alterar a Descrição do:" & vbNewLine & vbNewLine & _
                 "EAN: " & EAN & vbNewLine & _
                 "Descricao: " & Descricao & vbNewLine & vbNewLine & _
                 "ALTERAR ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        NovaDescricao = InputBox("Entre com a Descrição para o EAN Selecionado", EAN & " - " & Descricao, "")

        If NovaDescricao.Trim.Length = 0 Then
            MsgBox("Descrição Inválida!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        Msg = "EAN: " & EAN & vbNewLine
        Msg = Msg & vbNewLine & "Anterior: " & Descricao & vbNewLine
        Msg = Msg & vbNewLine & "Nova : " & NovaDescricao & vbNewLine
        Msg = Msg & vbNewLine & "CONFIRMA ALTERAÇÃO ?"

        If MsgBox(Msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        STSQL = ""
        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' The WHERE clause filters by EAN only, so every issuer row with that EAN gets the new
            ' description and a null DataHoraEntradaColecao. The grid is not reloaded; the message
            ' asks the user to refresh.
            STSQL = "UPDATE EFDProdutoEmitente SET"
            STSQL += " Descricao  = ?, "
            STSQL += " DataHoraEntradaColecao     = NULL "
            STSQL += " WHERE  EAN = ?"

            cmd.CommandText = STSQL
            cmd.Parameters.Clear()
            ' OleDb binds "?" by position, so the parameters must be added in placeholder order:
            ' description, then EAN.
            cmd.Parameters.AddWithValue("?", NovaDescricao)
            ' Here the EAN is passed through Funcoes.SQLDecimal before becoming text, unlike the
            ' trimmed cell text used by the queries in btnExcluirGrid_Click.
            cmd.Parameters.AddWithValue("?", Funcoes.SQLDecimal(EAN).ToString)
            cmd.ExecuteNonQuery()

            MsgBox("Registro(s) Atualizado(s) no Banco de Dados. Faça um Refresh da GRID!", MsgBoxStyle.Information, "MENSAGEM")

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' Leaves the shared cmd without parameters and the shared connection closed for the
            ' next handler.
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then
                Me.DB.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Deletes issuer rows from EFDProdutoEmitente. It goes through each selected EAN, reloads
    ''' dgvDetalhes with that EAN's rows, and deletes whatever ends up selected there. The multi-row
    ''' confirmation counts only rows selected in dgvDetalhes.
    ''' </summary>
    Private Sub btnExcluirGrid_Click(sender As System.Object, e As System.EventArgs) Handles btnExcluirGrid.Click
        Dim STSQL As String
        Dim ds As DataSet
        Dim da As OleDbDataAdapter
        Dim SQLCB As String
        Dim rs As DataSet
        Dim Descricao As String
        Dim CNPJ As String
        Dim EAN As String
        Dim PRODUTO As String

        Dim i As Integer
        Dim j As Integer

        If Diversos.RevisarColecaoIndustria = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If dgvDetalhes.SelectedRows.Count = 0 And dgvEAN.SelectedRows.Count = 0 Then
            MsgBox("Selecione uma Linha na Grid de Detalhes dos Emitentes!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If dgvDetalhes.SelectedRows.Count > 1 Then
            If MsgBox("Deseseja Excluir TODAS as LINHAS SELECIONADAS ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        If Mid(cmbFiltroOrigem.Text, 1, 1) <> "4" Then
            MsgBox("Atribuição somente no Status '4-Indústria + Status Indústria'", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        STSQL = ""
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' For each selected EAN, dgvDetalhes is rebuilt with that EAN's issuer rows, and the
            ' rows then selected there are deleted.
            ' The rows the user chose in dgvDetalhes are kept by issuer, EAN and issuer product,
            ' since the rebuilding drops the selection.
            Dim Escolhidos As New List(Of String)
            For Each Linha As DataGridViewRow In dgvDetalhes.SelectedRows
                ' Keys are CNPJ|EAN|product, each part trimmed. A row with values 111, 789 and P1
                ' gives "111|789|P1", which matches the WHERE of the DELETE below.
                Escolhidos.Add(Linha.Cells("CNPJCPFEmitente").Value.ToString.Trim & "|" & Linha.Cells("EAN").Value.ToString.Trim & "|" & Linha.Cells("ProdutoEmitente").Value.ToString.Trim)
            Next
            For i = 0 To dgvEAN.SelectedRows.Count - 1

                ds = New DataSet
                da = New OleDbDataAdapter
                SQLCB = ""
                rs = New DataSet

                ' Refaz a grid dos emitentes com base no EAN clicado, .. esta MANUAL
                dgvDetalhes.Columns.Clear()

                If DB.State = ConnectionState.Closed Then
                    DB.Open()
                End If

                SQLCB = "SELECT"
                SQLCB += " CNPJCPFEmitente, RazaoSocialEmitente, CaixaEntrada, ProdutoEmitente, EAN, NCM, Serie, NumeroNFE, Origem,"
                ' Adds a computed label column from Serie for the codes listed. Any other Serie
                ' gives an empty label.
                SQLCB += " MotivoEmissaoPrilaVo = case"
                SQLCB += " when Serie = '999' then 'Comercio p/ Status Industria'"
                SQLCB += " when Serie = '998' then 'Migracao da _COLECAO'"
                SQLCB += " when Serie = '997' then 'Não Existia Comercio e/ou Industria'"
                SQLCB += " when Serie = '996' then 'Produtos  referenciais Proprios - Sem EANs do Fabricante'"
                SQLCB += " when Serie = '995' then 'FLV - referenciais Proprios'"
                SQLCB += " when Serie = '990' then 'Solicitação Imposto Certo'"
                SQLCB += " else '' end"
                SQLCB += " FROM EFDProdutoEmitente WITH (NOLOCK)"
                SQLCB += " WHERE  EAN = ?"
                cmd.CommandText = SQLCB
                cmd.Parameters.Clear()
                ' The EAN comes from the i-th selected row of dgvEAN, which is not rebound inside
                ' the loop, so the indexes stay valid.
                cmd.Parameters.AddWithValue("?", dgvEAN.SelectedRows(i).Cells("EAN").Value.ToString.Trim)

                da.SelectCommand = cmd
                da.Fill(ds, "Tabela")

                Me.dgvDetalhes.DataSource = ds
                Me.dgvDetalhes.DataMember = "Tabela"

                FormataDataGridView(dgvDetalhes)

                Descricao = dgvEAN.CurrentRow.Cells("Descricao").Value.ToString.Trim
                '------------------------
                If Me.dgvDetalhes.Rows.Count > 0 Then
                    ' Making the first row current gives a default selection. If none of the
                    ' chosen keys belong to this EAN, the loop below deletes whatever selection
                    ' this leaves.
                    Me.dgvDetalhes.CurrentCell = Me.dgvDetalhes.Rows(0).Cells("EAN")
                    ' The rows the user chose for this EAN, if any, are selected in place of the first.
                    Dim Linhas = Me.dgvDetalhes.Rows.Cast(Of DataGridViewRow).Where(Function(Linha) Escolhidos.Contains(Linha.Cells("CNPJCPFEmitente").Value.ToString.Trim & "|" & Linha.Cells("EAN").Value.ToString.Trim & "|" & Linha.Cells("ProdutoEmitente").Value.ToString.Trim)).ToList
                    If Linhas.Count > 0 Then
                        Me.dgvDetalhes.ClearSelection()
                        Linhas.ForEach(Sub(Linha) Linha.Selected = True)
                    End If
                Else
                    ' An EAN with no issuer rows deletes nothing and moves on.
                    Continue For
                End If

                '-------------------------------------------------------------------------------------

                '------------------------------------------------------------------------------------------------------------------------------------
                For j = 0 To dgvDetalhes.SelectedRows.Count - 1

                    EAN = dgvDetalhes.SelectedRows(j).Cells("EAN").Value.ToString.Trim
                    CNPJ = dgvDetalhes.SelectedRows(j).Cells("CNPJCPFEmitente").Value.ToString.Trim
                    PRODUTO = dgvDetalhes.SelectedRows(j).Cells("ProdutoEmitente").Value.ToString.Trim
                    ' Each selected issuer row is deleted on its own by CNPJ, EAN and issuer
                    ' product, with parameters in that order.
                    STSQL = "DELETE EFDProdutoEmitente"
                    STSQL += " WHERE  CNPJCPFEmitente = ?"
                    STSQL += " AND  EAN = ?"
                    STSQL += " AND  ProdutoEmitente = ?"

                    STSQL = STSQL
                    cmd.CommandText = STSQL
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("?", CNPJ)
                    cmd.Parameters.AddWithValue("?", EAN)
                    cmd.Parameters.AddWithValue("?", PRODUTO)
                    cmd.ExecuteNonQuery()

                Next

            Next

            MsgBox("Registro(s) Atualizado(s) no Banco de Dados. Faça um Refresh da GRID!", MsgBoxStyle.Information, "MENSAGEM")

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then
                Me.DB.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Entering a tip row loads dgvUF from a three-statement batch. The first statement collects
    ''' products in force today whose capitulo+item equals the first 8 characters of the row's
    ''' referential, limited by the user's chapter permissions when a login is set. The second fills
    ''' the TIPI text. The third returns one row per code and description.
    ''' </summary>
    Private Sub dgvDicas_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDicas.RowEnter

        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter
        Dim STSQL As String = ""

        Try
            dgvUF.Columns.Clear()
            ' The labels are cleared first, so no stale text remains if the query fails or returns
            ' nothing.
            lblOBS.Text = ""
            lblUF.Text = ""
            lblTIPI.Text = ""

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            STSQL = "select distinct codigo = s.Produto, Descricao = isnull(s.OBS,''), UF, TIPI = convert(varchar(610),'')"
            STSQL += " into	#dica "
            STSQL += " from	EFDMatrizProdutosSefaz s (nolock), "
            STSQL += "		EFDMatrizProdutos p (nolock) "
            STSQL += " where	s.produto = p.produto and GetDate() between s.VigenciaInicio and s.VigenciaFinal "
            STSQL += " and p.capitulo + p.item = ?"

            ' The permission clause is appended only for a non-empty login; without one, every
            ' chapter is returned.
            If My.Settings.UsuarioLogin.Trim.Length <> 0 Then
                STSQL += Funcoes.AdicionarClausulaPermissaoCapituloUsuario(My.Settings.UsuarioLogin, "p.capitulo")
            End If
            STSQL += vbNewLine

            STSQL += " update #dica set "
            STSQL += " TIPI = 'TIPI: ' + rtrim(c.descricao) + ' / ' + rtrim(i.descricao)"
            STSQL += " from	EFDMatrizNCMCapitulo c with (NOLOCK), EFDMatrizNCM i with (NOLOCK)"
            STSQL += " where	c.capitulo = i.capitulo"
            STSQL += " and    left(#dica.codigo,8) = i.capitulo+ i.item"
            STSQL += vbNewLine

            STSQL += ";WITH CTE AS"
            STSQL += " ("
            STSQL += " SELECT	DISTINCT "
            STSQL += "		codigo, Descricao, TIPI"
            STSQL += " FROM	#dica"
            STSQL += " )"
            STSQL += " SELECT	ProdutoReferencialSPED = codigo,"
            STSQL += "        Descricao,"
            STSQL += "        TIPI,"
            ' FOR XML PATH joins the UFs in order with leading commas, and STUFF drops the first
            ' one. UFs SP and RJ give ",RJ,SP", then "RJ,SP".
            STSQL += "		Estados = STUFF(("
            STSQL += "					SELECT	',' + UF"
            STSQL += "                    FROM	#dica"
            STSQL += "                    WHERE	codigo		= CTE.codigo"
            STSQL += "                    and		Descricao	= CTE.Descricao"
            STSQL += "                    ORDER BY UF"
            STSQL += "						FOR XML PATH(''), "
            STSQL += "								TYPE).value('.','varchar(max)'),1,1,'')"
            STSQL += " FROM	CTE"
            STSQL += " ORDER BY codigo, Descricao;"
            cmd.CommandText = STSQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", Mid(dgvDicas.Rows(e.RowIndex).Cells("ProdutoReferencialSPED").Value.ToString.Trim, 1, 8))

            da.SelectCommand = cmd
            da.Fill(ds, "Tabela")

            Me.dgvUF.DataSource = ds
            Me.dgvUF.DataMember = "Tabela"

            FormataDataGridView(dgvUF)

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then
                Me.DB.Close()
            End If
        End Try

    End Sub

    Private Sub dgvUF_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvUF.RowEnter
        ' Copies the note, the joined UF list and the TIPI text of the entered row into the
        ' labels.
        lblOBS.Text = dgvUF.Rows(e.RowIndex).Cells("Descricao").Value.ToString.Trim
        lblUF.Text = dgvUF.Rows(e.RowIndex).Cells("Estados").Value.ToString.Trim
        lblTIPI.Text = dgvUF.Rows(e.RowIndex).Cells("TIPI").Value.ToString.Trim
    End Sub

    ''' <summary>
    ''' Opens the federal matrix as a modal dialog, filtered read-only to the current tip's
    ''' referential. Nothing happens when the tip grid is empty.
    ''' </summary>
    Private Sub btnConsultaFederal_Click(sender As System.Object, e As System.EventArgs) Handles btnConsultaFederal.Click
        If dgvDicas.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim tela As New frmMatrizFederal

        tela.Text = "(TelriLor) - Manutenção da Matriz de Impostos Federais"
        tela.lblWorkstation = frmTelriLor.lblWorkstation.Text.Trim
        tela.FiltroNCMTelaReadOnly = dgvDicas.CurrentRow.Cells("ProdutoReferencialSPED").Value.ToString.Trim

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        tela.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same as the federal dialog, but it also passes the current tip row's UF as a read-only
    ''' filter.
    ''' </summary>
    Private Sub btnConsultaSefaz_Click(sender As System.Object, e As System.EventArgs) Handles btnConsultaSefaz.Click

        If dgvDicas.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim tela As New frmMatrizSefaz

        tela.Text = "(TelriLor) - Manutenção da Matriz de Impostos SEFAZ"
        tela.lblWorkstation = frmTelriLor.lblWorkstation.Text.Trim
        tela.FiltroNCMTelaReadOnly = dgvDicas.CurrentRow.Cells("ProdutoReferencialSPED").Value.ToString.Trim
        tela.FiltroUFTelaReadOnly = dgvDicas.CurrentRow.Cells("UF").Value.ToString.Trim

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        tela.ShowDialog()
    End Sub

    ''' <summary>
    ''' Double-clicking a tip assigns its referential to the current EAN row. Header clicks and
    ''' having no EAN row are ignored.
    ''' </summary>
    Private Sub dgvUF_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvUF.CellDoubleClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        If dgvEAN.CurrentRow Is Nothing Then
            Exit Sub
        End If

        '--validaçao coleção---------------------------------------------------------------------
        If Mid(dgvUF.CurrentRow.Cells("ProdutoReferencialSPED").Value.ToString.Trim, 10, 3) >= "900" Then
            MsgBox("Coleção Não Pode Ter Referencial >= '.900'" & vbNewLine & vbNewLine & _
                  "Processamento de Salvar Atribuições Não Será Continuado", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        '----------------------------------------------------------------------------------------

        dgvEAN.CurrentRow.Cells("ProdutoReferencialSPED").Value = dgvUF.CurrentRow.Cells("ProdutoReferencialSPED").Value.ToString.Trim
    End Sub

End Class
