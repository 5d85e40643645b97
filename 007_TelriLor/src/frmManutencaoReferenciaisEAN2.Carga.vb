Imports System.Data.OleDb

Partial Public Class frmManutencaoReferenciaisEAN2
    Inherits System.Windows.Forms.Form

    '02/04/2014 VOLTAR A ROTINA FOI CRIADA PARA RETORNAR PARA O FORM DE ONDE PARTIU PARA ESTE
    '02/04/2014 LOGO ATRIBUIO EM SÍNCRONO COM O OUTRO FORM "frmAtribuicaoReferencialLote.vb" A VARIÁVEL PUBLIC SUBROTINA ABAIXO

    Private Sub frmManutencaoReferenciaisEAN_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        '11/04/2014 EXECUTA APENAS NA PRIMEIRA VEZ QUE O ACTIVATE FOR ACIONADO
        If Me.PrimeiroActivate = False Then Exit Sub

        ' Cleared before the early exits, so the pre-fill and query run on the first activation
        ' only, including when the form is opened from the menu.
        Me.PrimeiroActivate = False

        ' Se estiver vazio, então, abriu a tela pelo menu
        If Me.DashboardCampo.Trim.Length = 0 Then Exit Sub

        '02/04/2014 VOLTAR A ROTINA ABAIXO FOI CRIADA PARA RETORNAR PARA O FORM DE ONDE PARTIU PARA ESTE
        If Me.DashboardCampo = "lblA_Sem" Then
            Me.cmbFiltroDetalhes.SelectedIndex = Me.cmbFiltroDetalhes.FindString("TOP")
            ' The dashboard sends the TOP count: no detail field is named "TOP", so none is
            ' chosen, and the count goes to the TOP box. Val keeps only the leading number, so
            ' " 15" becomes 15 and text with no leading digits becomes 0.
            Me.txtTOP.Text = Val(Me.DashboardFiltroEAN.Trim())
        End If
        '02/04/2014 VOLTAR A ROTINA ABAIXO FOI CRIADA PARA RETORNAR PARA O FORM DE ONDE PARTIU PARA ESTE
        If Me.DashboardCampo = "Solicitacao" Then
            ' FindString matches a prefix of the items added in Form_Load. A text with no match
            ' gives -1 and leaves the combo empty.
            Me.cmbFiltros.SelectedIndex = Me.cmbFiltros.FindString("2-EANs que já possuem referencial")
            Me.cmbFiltroDetalhes.SelectedIndex = Me.cmbFiltroDetalhes.FindString("Descricao")

            ' The field is fixed to Descricao, but the origin stays editable.
            Me.cmbFiltroDetalhes.Enabled = False
            Me.cmbFiltroOrigem.SelectedIndex = Me.cmbFiltroOrigem.FindString("1-Indústria")
            Me.cmbFiltroOrigem.Enabled = True


            ' The raw text is used here, not Val, because it is matched against Descricao.
            Me.txtFiltroValor.Text = Me.DashboardFiltroEAN.Trim()
            Me.SolicitacaoRetornoNCM = ""
            Me.SolicitacaoRetornoProdutoReferencialSPED = ""
            Me.btnRetornar.Visible = True
            Me.sepRetornar.Visible = Me.btnRetornar.Visible
            Me.btnSalvar.Visible = False
        End If

        ' Runs for any non-empty DashboardCampo, not only the two values handled above.
        Me.btnConsultar_Click(sender, e)
    End Sub

    Private Sub AtualizaGMUDAberta()
        Dim sSQL As String = ""

        Try
            ' The connection is opened only for this read; Finally closes it whether the query
            ' succeeds or fails.
            If Me.DB.State = ConnectionState.Closed Then
                Me.DB.Open()
            End If

            Me.lblMudanca.Text = ""

            ' min() always returns one row. When no change is open it is NULL, ToString gives an
            ' empty string and the label stays blank. Otherwise it shows the earliest open change.
            sSQL = "select Mudanca = min(Mudanca)" &
                   " from EFDMotivosMudancaCadastro with (NOLOCK)"
            sSQL += " where DataHoraFechamento is null"      'em aberto
            Me.cmd.CommandText = sSQL

            Dim DR As OleDbDataReader
            DR = Me.cmd.ExecuteReader

            If DR.Read() = True Then
                If DR("Mudanca").ToString.Trim.Length > 0 Then
                    Me.lblMudanca.Text = Format(DR("Mudanca"), "dd/MM/yyyy HH:mm")
                End If
            End If
            DR.Close()

        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If Me.DB.State = ConnectionState.Open Then
                Me.DB.Close()
            End If
        End Try
    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.DB.ConnectionString = Diversos.ConnectionStringDB2
        Me.cmd.Connection = Me.DB
        Me.cmd.CommandTimeout = 120

        Me.AtualizaGMUDAberta()

        'PREENCHE AS OPÇÕES DE 'AND/OR'
        Me.cmbAndOr.Items.Clear()
        ' The empty first item means no And/Or combination is selected.
        Me.cmbAndOr.Items.Add("")
        Me.cmbAndOr.Items.Add("E")
        Me.cmbAndOr.Items.Add("OU")
        Me.cmbAndOr.SelectedIndex = 0

        'PREENCHE AS OPÇÕES DE 'ORIGEM'
        Me.cmbFiltroOrigem.Items.Clear()
        Me.cmbFiltroOrigem.Items.Add("1-Indústria")
        Me.cmbFiltroOrigem.Items.Add("3-Status Indústria")
        Me.cmbFiltroOrigem.Items.Add("4-Indústria + Status Indústria")
        ' Origin 4 is a default that AjustaOpcoes accepts, so assignment starts enabled.
        Me.cmbFiltroOrigem.SelectedIndex = cmbFiltroOrigem.FindString("4-Indústria + Status Indústria")

        'PREENCHE OS 'FILTROS'
        Me.cmbFiltros.Items.Clear()
        Me.cmbFiltros.Items.Add("1-EANs ainda sem referenciais")
        Me.cmbFiltros.Items.Add("2-EANs que já possuem referencial")
        Me.cmbFiltros.Items.Add("3-NCMs alterados por XML")
        Me.cmbFiltros.Items.Add("4-Simples Consulta")
        Me.cmbFiltros.Items.Add("5-NCMs Inexistentes")
        Me.cmbFiltros.Items.Add("7-EAN c/ Referencial Não Mais Existentes")
        Me.cmbFiltros.SelectedIndex = 0 '1 - EANs ainda sem referenciais

        'PREENCHE OS 'CAMPOS A FILTRAR'
        Me.cmbFiltroDetalhes.Items.Clear()
        Me.cmbFiltroDetalhes.Items.Add("")

        Me.cmbFiltroDetalhes.Items.Add("EAN")
        Me.cmbFiltroDetalhes.Items.Add("NCM")
        Me.cmbFiltroDetalhes.Items.Add("ProdutoReferencialSPED")
        Me.cmbFiltroDetalhes.Items.Add("Descricao")
        Me.cmbFiltroDetalhes.Items.Add("Cx Entrada Na Solic =")
        Me.cmbFiltroDetalhes.Items.Add("Cx Entrada Na Solic <>")
        Me.cmbFiltroDetalhes.Items.Add("Cx Entrada Origem =")
        Me.cmbFiltroDetalhes.Items.Add("Cx Entrada Origem <>")

        '23/06/2014
        Me.cmbFiltroDetalhes.Items.Add("Medicamentos")
        Me.cmbFiltroDetalhes.Items.Add("Imposto Certo")

        Me.cmbFiltros_SelectedIndexChanged(Me.cmbFiltros, e)

        'ESTES DOIS FINAIS INDICAM QUE VEIO AQUI DO FORMULÁRIO frmAtribuicaoReferencialLote.vb
        Me.btnRetornar.Visible = False
        Me.sepRetornar.Visible = Me.btnRetornar.Visible

    End Sub


    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.Click
        ' When BotaoRetornar is True, the form closes without the unsaved-changes check.
        If Me.BotaoRetornar = False Then
            If SairSemSalvar() = False Then Exit Sub
        End If

        Me.Close()
        Me.Dispose()
    End Sub

    Public Function SairSemSalvar() As Boolean
        '21/11/2014 DUPLICOU NA INCLUSÃO DOS CAMPOS RATEIO, OU NO UPDATE NÃO PODE TER CAMPO NULO, PEDE PARA CONFIRMAR SAÍDA SEM GRAVAR
        SairSemSalvar = True
        Try
            For n As Integer = 0 To Me.dgvEAN.Rows.Count - 1
                If Me.dgvEAN.Rows(n).Cells("Salvar").Value = "SIM" Then
                    ' DefaultButton2 makes No the default, so pressing Enter does not discard
                    ' pending assignments. Only the first pending row triggers the prompt.
                    If MsgBox("Existem Atribuições de Referenciais ainda não Salvas!" & Chr(13) & Chr(10) & "Deseja realmente Sair sem Salvar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO!") = MsgBoxResult.No Then
                        SairSemSalvar = False
                    Else : SairSemSalvar = True
                    End If
                    Exit For
                End If
            Next n
        Catch ex As Exception
        End Try
    End Function

    Private Sub AjustaOpcoes()
        'AQUI TRATA A POSSIBILIDADE DE ATRIBUIÇÃO NA LINHA ATIVA DA GRID
        If Mid(Me.cmbFiltroOrigem.Text, 1, 1) <> "1" And Mid(Me.cmbFiltroOrigem.Text, 1, 1) <> "4" Or Me.cmbFiltros.Text = "4-Simples Consulta" Then
            Me.btnAtribuicaoReferencialLote.Enabled = False
            Me.btnSalvar.Enabled = False
            If Me.cmbFiltros.Text.Trim.Length <> 0 And Me.cmbFiltros.Text <> "4-Simples Consulta" Then MsgBox("Atribuição Não é Possível sem a Opção '4-Indústria + Status Indústria'", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            Me.btnAtribuicaoReferencialLote.Enabled = True
            Me.btnSalvar.Enabled = True
        End If
    End Sub
End Class
