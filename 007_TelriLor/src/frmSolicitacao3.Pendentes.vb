' Left out of the build: opens screens that exist nowhere (frmGeraEANITWorks).
' Moved here whole from the class's other files; the menu items / buttons stay, unjoined.
Partial Public Class frmSolicitacao3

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
                    If ("," & Produtos).IndexOf("," & Me.DataGridView1.SelectedRows(i).Cells("ProdutoReferencialSPED").Value.ToString.Trim & ",") = -1 Then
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
End Class
