Imports TORROREXFuncoes
Imports System.Data.OleDb

Partial Public Class frmSolicitacao3
    Inherits System.Windows.Forms.Form

    Private Sub cmbFiltro_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbFiltro.SelectedIndexChanged
        LimpaGrids()

    End Sub
    ''' <summary>
    ''' Generates codes for selected rows that are marked to save but whose EAN is missing from
    ''' EFDCOLECAO. It runs in two passes. The first checks every referential, and any missing one
    ''' stops the run before any dialog opens. The second opens one generation dialog per EAN not
    ''' found in the collection.
    ''' </summary>
    Private Sub btnGerarITWorks_Click(sender As System.Object, e As System.EventArgs) Handles btnGerarITWorks.Click
        If Not Diversos.CriarProdutosCAT Then
            MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Não Existem Registros Selecionados Na Grid Para Ser(em) Gerado(s)!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If


        If cmbFiltro.Text <> "EANs Não Existentes Coleção" Then
            MsgBox("Produtos Não Foram Selecionados com a Opção 'EANs Não Existentes Coleção'", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If cmbStatus.Text <> "P-Pendentes" And cmbStatus.Text <> "S-StartUp" And cmbStatus.Text <> "L-Lote.WS" Then
            MsgBox("Atribuição Somente para Registros Filtrados no Status 'Pendentes' ou 'StartUp' de Revisão", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        Dim i As Integer
        Dim ExistemSalvar As Boolean = False
        Dim Msg2 As String = ""
        Dim sql As String = ""
        Dim dr As OleDbDataReader
        Dim Produtos As String

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            Produtos = ""
            For i = 0 To Me.DataGridView1.SelectedRows.Count - 1


                ' The counter shows i before the row is processed, so 5 selected rows display 0/5
                ' through 4/5. DoEvents repaints the label, and it also lets other UI events run
                ' mid-loop.
                Me.lblMsg.Text = "Mensagem: Consistindo " & i.ToString.Trim & "/" & Me.DataGridView1.SelectedRows.Count & " Registros"
                Application.DoEvents()

                'Produto determinado como 'Não Existe' Continua!
                If Me.DataGridView1.SelectedRows(i).Cells("Salvar").Value.ToString.Trim = "SIM" Then
                    ExistemSalvar = True
                    ' NCM is always taken as the first 8 characters of the referential, so
                    ' "12345678001" gives "12345678". The same rule is checked when marking rows
                    ' to save.
                    Me.DataGridView1.SelectedRows(i).Cells("NCM").Value = Mid(Me.DataGridView1.SelectedRows(i).Cells("ProdutoReferencialSPED").Value.ToString.Trim, 1, 8)

                    'Ver se já consistiu lá em cima, e é o produto não ja consistido nos anteriores (Ex: Produto de Varios EANs, consiste somente
                    'para 1º registro encontrado de cada produto na grid
                    If Produtos.IndexOf(Me.DataGridView1.SelectedRows(i).Cells("ProdutoReferencialSPED").Value.ToString.Trim) = -1 Then
                        sql = "select Produto from EFDMatrizProdutos with (NOLOCK)"
                        sql = sql & " where Produto = ?"

                        cmd.CommandText = sql
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@Produto", Me.DataGridView1.SelectedRows(i).Cells("ProdutoReferencialSPED").Value.ToString.Trim)
                        dr = cmd.ExecuteReader
                        If Not dr.Read Then
                            Msg2 = Msg2 & Me.DataGridView1.SelectedRows(i).Cells("Produto").Value.ToString.Trim & ", "
                        End If
                        ' The reader must be closed before the shared cmd runs again on the same
                        ' connection.
                        dr.Close()
                        cmd.Parameters.Clear()


                        Produtos = Produtos & Me.DataGridView1.SelectedRows(i).Cells("ProdutoReferencialSPED").Value.ToString.Trim & ","
                    End If

                End If

            Next

        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try


        If Msg2.Trim.Length <> 0 Then

            ' Msg2 ends in ", ". Trim drops the space and length-1 drops the comma. For example,
            ' "A, B, " trims to 5 characters, so Mid keeps 4, giving "A, B".
            Msg2 = Mid(Msg2, 1, Msg2.Trim.Length - 1)

            MsgBox("Produtos abaixo com Referenciais Inexistentes:" & vbCrLf & vbCrLf & Msg2, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If



        Dim Coleta As Boolean
        Dim frm As frmGeraEANITWorks

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            For i = 0 To Me.DataGridView1.SelectedRows.Count - 1

                'Produto determinado como 'Não Existe' Continua!
                If Me.DataGridView1.SelectedRows(i).Cells("TrazerColecao").Value.ToString.Trim = "SIM" Then
                    ' Only rows for which Funcoes.FalsoEAN returns False are checked against the
                    ' collection.
                    If Not Funcoes.FalsoEAN(Me.DataGridView1.SelectedRows(i).Cells("CB").Value.ToString.Trim, "V", "") Then

                        Coleta = False
                        sql = "select 1 from EFDCOLECAO c WITH (NOLOCK)"
                        sql = sql & " WHERE c.EAN = ?"
                        cmd.CommandText = sql
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@EAN", Funcoes.SQLDecimal(Me.DataGridView1.SelectedRows(i).Cells("CB").Value.ToString.Trim))
                        dr = cmd.ExecuteReader
                        Coleta = dr.Read
                        dr.Close()
                        cmd.Parameters.Clear()


                        ' The dialog is modal and opens while DB is still open. The connection is
                        ' closed only after the last row.
                        If Not Coleta Then
                            frm = New frmGeraEANITWorks
                            frm.EAN = Me.DataGridView1.SelectedRows(i).Cells("CB").Value.ToString.Trim
                            frm.NCM = Me.DataGridView1.SelectedRows(i).Cells("NCM").Value.ToString.Trim
                            frm.ProdutoReferencialSPED = ""
                            frm.Descricao = Me.DataGridView1.SelectedRows(i).Cells("Descricao").Value.ToString.Trim
                            frm.Unidade = Me.DataGridView1.SelectedRows(i).Cells("Unidade").Value.ToString.Trim
                            frm.CaixaEntrada = Me.DataGridView1.SelectedRows(i).Cells("CaixaEntrada").Value.ToString.Trim

                            frm.SerieOrigem = "997"
                            frm.ShowDialog()
                        End If
                    End If
                End If
            Next
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        ' The grid is reloaded only when both passes finish. Any error exits earlier and leaves
        ' the grid as it was.
        btnConsultar2_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Opens the generation dialog for each selected row with TrazerColecao = "NAO", starting with
    ''' an empty EAN.
    ''' </summary>
    Private Sub btnGerarITWorksEAN_Click(sender As System.Object, e As System.EventArgs) Handles btnGerarITWorksEAN.Click
        If Not Diversos.CadastrarFLV Then
            MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Não Existem Registros Selecionados Na Grid Para Ser(em) Gerado(s)!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If cmbFiltro.Text <> "Produtos Não EANs" Then
            MsgBox("Produtos Não Foram Selecionados com a Opção 'Produtos Não EANs'", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If


        Dim i As Integer


        Dim frm As frmGeraEANITWorks
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            For i = 0 To Me.DataGridView1.SelectedRows.Count - 1

                'Produto determinado como 'Não Existe' Continua!
                If Me.DataGridView1.SelectedRows(i).Cells("TrazerColecao").Value.ToString.Trim = "NAO" Then
                    frm = New frmGeraEANITWorks
                    frm.EAN = ""
                    frm.NCM = Me.DataGridView1.SelectedRows(i).Cells("NCM").Value.ToString.Trim
                    frm.OrigemTela = "SOLICITACAO"
                    frm.ProdutoReferencialSPED = ""
                    frm.ItWorksEAN = ""
                    frm.Descricao = Me.DataGridView1.SelectedRows(i).Cells("Descricao").Value.ToString.Trim
                    frm.Unidade = Me.DataGridView1.SelectedRows(i).Cells("Unidade").Value.ToString.Trim
                    frm.CaixaEntrada = Me.DataGridView1.SelectedRows(i).Cells("CaixaEntrada").Value.ToString.Trim

                    frm.SerieOrigem = "996"
                    frm.ShowDialog()

                    ' An empty ItWorksEAN after the dialog leaves the row untouched and unmarked.
                    If frm.ItWorksEAN.Trim.Length <> 0 Then
                        Me.DataGridView1.SelectedRows(i).Cells("NCM").Value = frm.NCM
                        Me.DataGridView1.SelectedRows(i).Cells("ProdutoReferencialSPED").Value = frm.ProdutoReferencialSPED
                        Me.DataGridView1.SelectedRows(i).Cells("ItWorksEAN").Value = frm.ItWorksEAN
                        Me.DataGridView1.SelectedRows(i).Cells("Salvar").Value = "SIM"
                    End If
                End If
            Next
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Double-click on NCM or Descricao opens a search in the product collection. The chosen EAN
    ''' fills NCM, referential and ItWorksEAN, and the row is marked to save. When btnInteli is
    ''' checked, header clicks and all edits are ignored.
    ''' </summary>
    Private Sub DataGridView1_CellContentDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentDoubleClick
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Or Me.btnInteli.Checked Then Exit Sub

        If Me.DataGridView1.Rows(e.RowIndex).Cells("TrazerColecao").Value = "SIM" Then

            ' Rows whose CB starts with "7890000" skip this block and can still be searched.
            If Me.DataGridView1.Rows(e.RowIndex).Cells("CB").Value.ToString.Substring(0, 7) <> "7890000" Then
                If cmbFiltro.Text <> "EANs Não Existentes Coleção" Then
                    MsgBox("EAN Existente na Coleção. Informações e Atribuições só podem vir automaticamente da Coleção.", MsgBoxStyle.Critical, "MENSAGEM")
                    ' GoTo skips only the collection search. The classified check below still
                    ' runs.
                    GoTo VerificarClassificados
                End If
            End If
        End If

        If Me.DataGridView1.Columns(e.ColumnIndex).Name.ToUpper = "NCM".ToUpper Or Me.DataGridView1.Columns(e.ColumnIndex).Name.ToUpper = "Descricao".ToUpper Then
            If Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.Trim.Length <> 0 Then
                Dim flagColecaoProdutosByDescricao As Boolean = False
                Dim flagColecaoProdutosByNCM As Boolean = False
                Dim descricaoDefault As String = ""

                If Me.DataGridView1.Columns(e.ColumnIndex).Name.ToUpper = "Descricao".ToUpper Then
                    ' InputBox returns an empty string on Cancel, which ends here.
                    descricaoDefault = InputBox("Entre parte da Descrição:", "Pesquisar", Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.Trim)

                    If descricaoDefault.Trim.Length = 0 Then
                        MsgBox("Nenhuma Descrição Informada!", MsgBoxStyle.Exclamation, "MENSAGEM")
                        Exit Sub
                    End If

                    flagColecaoProdutosByDescricao = True
                Else
                    If Me.DataGridView1.Columns(e.ColumnIndex).Name.ToUpper = "NCM".ToUpper Then
                        descricaoDefault = Me.DataGridView1.Rows(e.RowIndex).Cells("NCM").Value.ToString.Trim
                        flagColecaoProdutosByNCM = True
                    End If
                End If


                Dim frm As New TORROREXFuncoes.frm99
                frm.Tabela = "COLECAO_PRODUTOS_ITWORKS"
                frm.ConnectionStringDB = Diversos.ConnectionStringDB2
                frm.flagColecaoProdutosByDescricao = flagColecaoProdutosByDescricao
                frm.flagColecaoProdutosByNCM = flagColecaoProdutosByNCM
                frm.DescricaoDefault = descricaoDefault
                frm.ShowDialog()

                ' An empty SelecionadoCodigo means the dialog closed with nothing chosen.
                If frm.SelecionadoCodigo.Length <> 0 Then
                    Dim EAN As String = frm.SelecionadoCodigo.Trim
                    Dim ProdutoSPED As String = ""

                    Dim Produto As New TORROREXFuncoes.Produtos(Diversos.ConnectionStringDB2, "", "")
                    Produto.TrazerReferencialEANColecaoIndustria(EAN, "", ProdutoSPED, "", "", True, "", True, False, "")

                    Me.DataGridView1.Rows(e.RowIndex).Cells("NCM").Value = Mid(ProdutoSPED, 1, 8)
                    Me.DataGridView1.Rows(e.RowIndex).Cells("ProdutoReferencialSPED").Value = ProdutoSPED
                    Me.DataGridView1.Rows(e.RowIndex).Cells("ItWorksEAN").Value = EAN
                    Me.DataGridView1.Rows(e.RowIndex).Cells("Salvar").Value = "SIM"
                End If
            End If
        End If

' Under "C-Classificados" this runs on every valid double-click, whatever the column. Nothing
' chosen here is written back to the grid.
VerificarClassificados:
        If Me.cmbStatus.Text.Trim = "C-Classificados" Then
            Dim frm As New TORROREXFuncoes.frm99
            Dim ProdutoPesquisado As String = ""
            Dim ProdutoReferencialSPED As String = ""
            frm.Tabela = "EFDMatrizProdutos"
            frm.ConnectionStringDB = Diversos.ConnectionStringDB2

            frm.DescricaoDefault = Me.DataGridView1.Rows(e.RowIndex).Cells("NCM").Value
            frm.TAGs = ProdutoPesquisado
            frm.RestringirVigenciaParaEFDMatrizProdutos = True
            frm.UF = ProdutoReferencialSPED

            frm.ShowDialog()
        End If

    End Sub

    Private Sub cmbFiltroDetalhes_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbFiltroDetalhes.SelectedIndexChanged
        txtOpcoesFiltro.Text = ""
    End Sub

    ''' <summary>
    ''' Ctrl+C decides whether the clipboard is left alone when the form loses focus. Ctrl+V pastes
    ''' into a single column of selected cells.
    ''' </summary>
    Private Sub frmSolicitacao_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control And e.KeyCode = Keys.C Then

            ' Users on the exclusive list, or "USRX", may always copy. Others may copy only from
            ' EAN or Descricao, or under status "R-Falta UF". Otherwise the clipboard is
            ' overwritten with a placeholder.
            If TORROREXFuncoes.Diversos.ListaUsuariosExclusivosITWORKS.IndexOf(My.Settings.UsuarioLogin.ToUpper.Trim) >= 0 Or My.Settings.UsuarioLogin.ToUpper = "USRX".ToUpper Then
                Me.CopiandoInformacaoAutorizada = True
            Else
                Try
                    Me.CopiandoInformacaoAutorizada = False
                    If Me.DataGridView1.Columns(Me.DataGridView1.CurrentCell.ColumnIndex).Name = "EAN" Or Me.DataGridView1.Columns(Me.DataGridView1.CurrentCell.ColumnIndex).Name = "Descricao" Or cmbStatus.Text = "R-Falta UF" Then
                        Me.CopiandoInformacaoAutorizada = True
                    Else
                        Clipboard.SetDataObject("copia_não_autorizada")
                    End If
                    Application.DoEvents()
                Catch ex1 As Exception
                    ' Clipboard errors are shown and swallowed, so the paste handling below still
                    ' runs.
                    If ex1.Message.ToUpper.IndexOf("OutOfMemory".ToUpper) >= 0 Then
                        MsgBox(ex1.Message)
                    Else
                        MsgBox("Erro no Clipboard: " & ex1.Message)
                    End If
                End Try
            End If
        End If


        ' Paste is refused for "A-Atendidos" and for selections spanning more than one column.
        If Me.DataGridView1.SelectedCells.Count = 0 Then Exit Sub

        If cmbStatus.Text = "A-Atendidos" Then Exit Sub

        'verificar se todos os selectedCells estão na mesma coluna
        Dim i As Integer
        Dim ColunaNome As String

        ColunaNome = Me.DataGridView1.Columns(Me.DataGridView1.SelectedCells(0).ColumnIndex).Name

        For i = 0 To Me.DataGridView1.SelectedCells.Count - 1
            If Me.DataGridView1.Columns(Me.DataGridView1.SelectedCells(i).ColumnIndex).Name <> ColunaNome Then
                Exit Sub
            End If
        Next

        If Me.DataGridView1.Columns(Me.DataGridView1.SelectedCells(0).ColumnIndex).Name = "ItWorksEAN" Or Me.DataGridView1.Columns(Me.DataGridView1.SelectedCells(0).ColumnIndex).Name = "Descricao" Then
            If e.Control And e.KeyCode = Keys.V Then
                For i = 0 To Me.DataGridView1.SelectedCells.Count - 1
                    ' A row with TrazerColecao = "SIM" only takes a paste under the filter "EANs
                    ' Não Existentes Coleção". This is the same rule the double-click applies.
                    If Me.DataGridView1.Rows(Me.DataGridView1.SelectedCells(i).RowIndex).Cells("TrazerColecao").Value <> "SIM" Or Me.cmbFiltro.Text = "EANs Não Existentes Coleção" Then
                        ' Every selected cell receives the same clipboard text, and each row is
                        ' marked to save.
                        Me.DataGridView1.SelectedCells(i).Value = Clipboard.GetText
                        Me.DataGridView1.Rows(Me.DataGridView1.SelectedCells(i).RowIndex).Cells("Salvar").Value = "SIM"
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' CopiandoInformacaoAutorizada holds the result of the most recent Ctrl+C. While it is False,
    ''' leaving the form replaces whatever was copied from the grid with the placeholder.
    ''' </summary>
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        If Not Me.CopiandoInformacaoAutorizada Then
            Clipboard.Clear()

            Application.DoEvents()

            Clipboard.SetDataObject("copia_não_autorizada")
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Marks selected rows for saving again, limited to statuses "A-Atendidos", "P-Pendentes" and
    ''' "R-Falta UF".
    ''' </summary>
    Private Sub btnMarcarParaSalvar_Click(sender As System.Object, e As System.EventArgs) Handles btnMarcarParaSalvar.Click
        If cmbStatus.Text <> "A-Atendidos" And cmbStatus.Text <> "P-Pendentes" And cmbStatus.Text <> "R-Falta UF" Then
            MsgBox("Marcar Para Salvar Novamente Somente para Registros Filtrados no Status 'Atendidos' ou 'Pendentes' ou 'Falta UF'", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If Me.DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Nenhuma Linha Selecionada na Grid", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Marcar Linhas Selecionadas Para Salvar o Atendimento Novamente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim i As Integer

        For i = 0 To Me.DataGridView1.SelectedRows.Count - 1

            If Me.DataGridView1.SelectedRows(i).Cells("NCM").Value.ToString.Trim.Length <> 0 Then
                If Me.DataGridView1.SelectedRows(i).Cells("ProdutoReferencialSPED").Value.ToString.Trim.Length <> 0 Then
                    ' A row is marked only when NCM equals the first 8 characters of its
                    ' referential. Rows with a blank or mismatched NCM are skipped without notice.
                    If Me.DataGridView1.SelectedRows(i).Cells("NCM").Value = Mid(Me.DataGridView1.SelectedRows(i).Cells("ProdutoReferencialSPED").Value.ToString.Trim, 1, 8) Then
                        Me.DataGridView1.SelectedRows(i).Cells("Salvar").Value = "SIM"
                    End If
                End If
            End If
        Next

        ' This message appears even when no row qualified.
        MsgBox("Registros Marcados com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
    End Sub
End Class
