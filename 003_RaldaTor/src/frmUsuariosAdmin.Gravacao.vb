' Saves, loads, clears and validates user records on this administration form. Saving first passes
' several checks: the historical-connection flag, Consistencias, an eight-user limit for one
' origin screen, and a confirmation prompt. It then copies every checkbox and combo into ADM as
' "S"/"N" flags or one-letter codes, and persists the user row, its template screens and, for one
' origin, its centralizers. Entering a grid row calls LimpaTela first, then fills the fields from
' that row and puts the form in edit mode (Acao = "A"). FormataDataGridView styles both grids,
' branching on each grid's Name.
Imports TORROREXFuncoes

Partial Public Class frmUsuariosAdmin
   Inherits System.Windows.Forms.Form

   Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
      Dim Localidade As String
      Dim OK As Boolean
      Dim Qt As Integer
      Dim i As Integer

      ' Saving is refused outright when the settings mark the current connection as the historical
      ' database; nothing below runs.
      If My.Settings.EstaServidorHistorico = "S" Then

         MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
         Exit Sub

      End If

      ' Consistencias shows its own message for the first failing field, so only the exit is
      ' needed here.
      If Consistencias() = False Then

         Exit Sub

      End If

      ' The user limit applies only to inclusions (Acao = "I") coming from this origin screen. For
      ' example, Qt = 8 blocks the insert, while Qt = 7 lets it proceed. Edits are never counted.
      If Acao = "I" And TelaOrigem = "SecurityManagerZALSALIXLight" Then

         If TelaOrigem = "SecurityManagerZALSALIXLight" Then

            Qt = ADM.QtdeUsuariosCadastrados(My.Settings.ConnectionStringDB2, ListaContextoCentralizadores, My.Settings.PerfilUsuario)

            If Qt >= 8 Then

               MsgBox("Qtde Limite de 8 usuários Atingido. Impossível Inclusão de Novos usuários.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")

               Exit Sub
            End If

         End If

      End If

      ' The confirmation comes after the limit check, so the user is never asked to confirm a save
      ' that would be refused.
      If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then

         Exit Sub

      End If

      ' Only the part before the first dash is stored. For example, "12 - Centro" becomes "12".
      ' Text with no dash is kept whole after trimming.
      Localidade = cmbLocalidade.Text.Split("-")(0).Trim

      ' Checkbox states are stored as "S" or "N" strings. LimpaTela resets these same controls to
      ' unchecked.
      ADM.AbaSPED = IIf(chkAbaSPED.Checked = True, "S", "N")
      ADM.DigitarProdutoRelacionado = IIf(chkDigitarProdutoRelacionado.Checked = True, "S", "N")
      ADM.BloqueioAplicacao = IIf(chkBloqueioAplicacao.Checked = True, "S", "N")

      ' Pipe separators in the CFOP list are stored as semicolons. For example, "5102|5405"
      ' becomes "5102;5405".
      ADM.CfopBloqueio = txtCfopBloqueio.Text.Trim.Replace("|", ";")

      ADM.TrocarStatusNFE = IIf(chkTrocarStatusNFE.Checked = True, "S", "N")

      ADM.ExcluirArquivoECF = IIf(chkExcluirArquivoECF.Checked = True, "S", "N")
      ADM.ExcluirNF1 = IIf(chkExcluirNF1.Checked = True, "S", "N")

      ADM.VerSenha = IIf(chkVerSenha.Checked = True, "S", "N")

      ADM.MarcarNFEImpSPED = IIf(chkMarcarNFEImpSPED.Checked = True, "S", "N")

      ' Only the first character of the combo text is stored. If nothing is selected the text is
      ' empty, and Mid returns an empty string.
      ADM.ManifestacaoDestinatario = Strings.Mid(cmbManifestacaoDestinatario.Text, 1, 1)

      ADM.NaoPodeImprimirDANFE = IIf(chkNaoPodeImprimirDANFE.Checked = True, "S", "N")

      ADM.ManifestacaoCiencia = IIf(chkManifestacaoCiencia.Checked = True, "S", "N")
      ADM.ManifestacaoConfirmacao = IIf(chkManifestacaoConfirmacao.Checked = True, "S", "N")
      ADM.ManifestacaoDesconhecimento = IIf(chkManifestacaoDesconhecimento.Checked = True, "S", "N")

      ADM.ManifestacaoOperNaoRealizada = IIf(chkManifestacaoOperNaoRealizada.Checked = True, "S", "N")


      ADM.ShadowCenter = Strings.Mid(cmbShadowCenter.Text, 1, 1)

      ADM.RespeitaDataLimite = IIf(chkRespeitaDataLimite.Checked = True, "S", "N")

      ADM.SubirXMLAdHoc = IIf(chkSubirXMLAdHoc.Checked = True, "S", "N")
      ADM.ConvSintegra = IIf(chkConvSintegra.Checked = True, "S", "N")

      ADM.PermCadastroProdutos = IIf(chkPermCadastroProdutos.Checked = True, "S", "N")
      ADM.ClassificarSolicitacao = IIf(chkClassificarSolicitacao.Checked = True, "S", "N")

      ADM.AtenderSolicitacao = IIf(chkAtenderSolicitacao.Checked = True, "S", "N")

      ADM.CriarProdutosCAT = IIf(chkCriarProdutosCAT.Checked = True, "S", "N")
      ADM.PermNotaServico = IIf(chkPermNotaServico.Checked = True, "S", "N")
      ADM.PermMovimento = IIf(chkPermMovimento.Checked = True, "S", "N")

      ADM.PermGestaoProcesso = IIf(chkPermGestaoProcesso.Checked = True, "S", "N")

      ADM.PermMovimento = IIf(chkPermMovimento.Checked = True, "S", "N")

      ADM.NaoValidarPorResponsabilidade = IIf(chkNaoValidarPorResponsabilidade.Checked = True, "S", "N")

      ADM.IgnorarIntervencao = IIf(ckbIgnorarIntervencao.Checked = True, "S", "N")

      ADM.HabilitarFilaTSPED = IIf(chkHabilitarFilaTSPED.Checked = True, "S", "N")

      ADM.Intervencao = IIf(chkIntervencao.Checked = True, "S", "N")

      ADM.ValidaNCM = IIf(chkValidaNCM.Checked = True, "S", "N")
      ADM.PermSincronizacaoCad = IIf(chkPermSincronizacaoCad.Checked = True, "S", "N")


      ' As with the other combos, only the first character is stored; an empty selection yields
      ' "".
      ADM.GestaoCompetencia = Strings.Mid(cmbGestaoCompetencia.Text, 1, 1)
      ADM.TicketCompetenciaFechada = IIf(chkTicketCompetenciaFechada.Checked = True, "S", "N")


      ' Address and contact fields are stored exactly as typed, without trimming. The CPF sent for
      ' template screens below is trimmed.
      ADM.Endereco = txtEndereco.Text
      ADM.Bairro = txtBairro.Text
      ADM.Complemento = txtComplemento.Text
      ADM.Nro = txtNro.Text
      ADM.CEP = txtCEP.Text
      ADM.CRC = txtCRC.Text
      ADM.CodigoCidade = txtCodigoCidade.Text
      ADM.Cidade = txtCidade.Text

      ADM.CodigoCidade = txtCodigoCidade.Text
      ADM.Cidade = txtCidade.Text
      ' UF is taken from SelectedValue rather than Text, so the stored value is the bound item
      ' value, not the displayed caption.
      ADM.UF = cmbUF.SelectedValue

      ADM.CNPJContabilista = txtCNPJContabilista.Text
      ADM.TelefoneContabilista = txtTelefone.Text
      ADM.FAXContabilista = txtFAX.Text

      '--- Visão Geral SAT
      ADM.RecalcularMapaVisaoSAT = IIf(chkRecalcularMapa.Checked = True, "S", "N")

      ADM.IncluiDesativadasVisaoSAT = IIf(chkIncluiDesativadas.Checked = True, "S", "N")

      ADM.ImprimirVisaoSAT = IIf(chkImprimir.Checked = True, "S", "N")

      ADM.RelatorioQuebraSequencialVisaoSAT = IIf(chkRelatorioQuebraSequencial.Checked = True, "S", "N")

      ADM.AtalhoInexistenteVisaoSAT = IIf(chkAtalhoInexistente.Checked = True, "S", "N")

      ADM.ConsultarSefazVisaoSAT = IIf(chkConsultarSefaz.Checked = True, "S", "N")

      ADM.ExcelVisaoSAT = IIf(chkExcel.Checked = True, "S", "N")

      ADM.SalvarChavesRecibosVisaoSAT = IIf(chkSalvarChavesRecibos.Checked = True, "S", "N")

      ADM.ExcluirChavesRecibosVisaoSAT = IIf(chkExcluirChavesRecibos.Checked = True, "S", "N")

      ADM.InformarReciboVisaoSAT = IIf(chkInformarRecibo.Checked = True, "S", "N")

      ADM.DownloadContingenciaSATVisaoSAT = IIf(chkDownloadContingenciaSAT.Checked = True, "S", "N")

      ' Every ADM property set above must already be assigned before this call, which persists the
      ' user row. The status is reduced to its first character, and TelaOrigem and the template
      ' flag are passed through.
      OK = ADM.SalvarUsuarioOperacionalCaixaEntrada(My.Settings.ConnectionStringDB2,
                                       txtCPF.Text,
                                       txtUsuario.Text,
                                       txtNome.Text,
                                       Localidade,
                                       txtSenha.Text,
                                       Strings.Mid(cmbStatus.Text, 1, 1),
                                       txtEmail.Text,
                                       TelaOrigem,
                                       OperandoUsuarioTemplate)

      ' If the user row is not saved, no screens or centralizers are written and the form keeps
      ' its current state.
      If OK = False Then

         Exit Sub
      End If

      ' Each screen listed in lstTelasTemplate is inserted with operation "I" under the trimmed
      ' CPF. This happens only after the user row exists.
      For i = 0 To lstTelasTemplate.Items.Count - 1

         ADM.SalvarUsuarioOperacionalTelaAutorizados(My.Settings.ConnectionStringDB2, "I", txtCPF.Text.Trim, lstTelasTemplate.Items(i).ToString.Trim)

      Next

      ' For this origin the centralizer update is wrapped so that a database error is shown with
      ' its message. Saving then stops before the Tag reset, the success messages and the refresh.
      If TelaOrigem = "SecurityManagerZALSALIXLight" Then
         Try
            AtualizarCentralizadores(btnReplicarFlagPermissoes, Localidade)

            MsgBox("Processamento Concluído Com Sucesso!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
         Catch ex As Exception
            MsgBox("Mensagem Banco de Dados: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
         End Try

      End If

      ' This clears the "load" marker that LimpaTela put in Tag.
      Me.Tag = ""

      If Acao = "I" Then

         MsgBox("Registro Incluido Com Sucesso", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")

      Else

         ' Replication is triggered only for non-template edits, and only when the button is
         ' enabled and its caption matches this exact text. Changing the caption elsewhere
         ' silently disables this step.
         If OperandoUsuarioTemplate = False Then
            If btnReplicarFlagPermissoes.Enabled And btnReplicarFlagPermissoes.Text = "Replicar Dados/Flags Permissões" Then
               btnReplicarFlagPermissoes_Click(btnSalvar, e)
            End If
            MsgBox("Registro Alterado Com Sucesso", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
         Else
            MsgBox("Registro Alterado Com Sucesso", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
         End If

      End If

      ' The refresh reloads the list. Disabling gp afterwards keeps it locked until
      ' DataGridView1_CellEnter enables it again for a selected row.
      btnRefresh_Click(sender, e)

      gp.Enabled = False

   End Sub

   Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter

      ' Clearing first ensures no values from the previously selected user remain. A header cell
      ' still leaves the form cleared.
      LimpaTela()

      ' RowIndex is negative for header cells, which have no user data to load.
      If e.RowIndex < 0 Then

         Exit Sub
      End If

      ' Any row selection switches the form to edit mode, which affects the limit check and
      ' messages in btnSalvar_Click.
      Acao = "A"

      txtCPF.Text = DataGridView1.Rows(e.RowIndex).Cells("CPF").Value.ToString.Trim

      txtNome.Text = DataGridView1.Rows(e.RowIndex).Cells("Nome").Value.ToString.Trim

      ' In template mode only CPF and name are loaded. Password, locality, e-mail, status and user
      ' name stay as LimpaTela left them.
      If OperandoUsuarioTemplate = False Then

         txtSenha.Text = DataGridView1.Rows(e.RowIndex).Cells("Senha").Value.ToString.Trim

         ' FindString returns -1 when no item starts with the row value, which leaves the combo
         ' with no selection.
         cmbLocalidade.SelectedIndex = cmbLocalidade.FindString(DataGridView1.Rows(e.RowIndex).Cells("Localidade").Value.ToString.Trim)

         txtEmail.Text = DataGridView1.Rows(e.RowIndex).Cells("Email").Value.ToString.Trim

         cmbStatus.SelectedIndex = cmbStatus.FindString(DataGridView1.Rows(e.RowIndex).Cells("Status").Value.ToString.Trim)

         txtUsuario.Text = DataGridView1.Rows(e.RowIndex).Cells("Usuario").Value.ToString.Trim

      End If

      ' Flag and contact fields are filled from the stored permissions for this CPF after the
      ' basic fields are set.
      PopularPermissoesNosCampos(sender, txtCPF.Text)

      tbContabilista.Enabled = True

      btnRefreshPermissao.Enabled = True

      btnPermissaoTelas.Enabled = True

      btnEnviarEmail.Enabled = True

      gp.Enabled = True

      btnResetSenha.Enabled = True

      ' The CPF identifies the record being edited, so it is locked. Disabling txtUsuario also
      ' makes Consistencias skip its required-user check.
      txtCPF.ReadOnly = True

      txtUsuario.Enabled = False

      ' LimpaTela clears DataGridView2's columns, so formatting runs only if something repopulated
      ' them in between.
      If DataGridView2.Columns.Count <> 0 Then

         FormataDataGridView(DataGridView2)

      End If

      ' Enabled was set just above, so in practice the button's visibility decides whether
      ' permissions are refreshed automatically.
      If btnRefreshPermissao.Enabled = True And btnRefreshPermissao.Visible = True Then

         btnRefreshPermissao_Click(btnRefreshPermissao, e)

      End If

      ' The selected row index is kept after the fields are loaded.
      LinhaGrid = e.RowIndex

   End Sub

   Private Sub LimpaTela()

      ' Tag is set to "load" while fields are being reset, and btnSalvar_Click sets it back to
      ' empty after a successful save.
      Me.Tag = "load"

      lstTelasTemplate.Items.Clear()

      txtCPF.Text = ""

      txtSenha.Text = ""

      txtNome.Text = ""

      cmbLocalidade.Text = ""

      ' With exactly one locality available it is preselected; otherwise the selection is cleared.
      If cmbLocalidade.Items.Count = 1 Then
         cmbLocalidade.SelectedIndex = 0
      Else
         cmbLocalidade.SelectedIndex = -1
      End If


      txtEmail.Text = ""

      ' Status always falls back to its first item. This assumes the combo has at least one item.
      cmbStatus.SelectedIndex = 0

      txtUsuario.Text = ""

      chkAbaSPED.Checked = False

      chkDigitarProdutoRelacionado.Checked = False
      chkBloqueioAplicacao.Checked = False

      txtCfopBloqueio.Text = ""

      chkTrocarStatusNFE.Checked = False
      chkExcluirArquivoECF.Checked = False
      chkExcluirNF1.Checked = False

      chkVerSenha.Checked = False

      chkMarcarNFEImpSPED.Checked = False

      cmbManifestacaoDestinatario.SelectedIndex = -1
      chkNaoPodeImprimirDANFE.Checked = False
      chkManifestacaoCiencia.Checked = False
      chkManifestacaoConfirmacao.Checked = False
      chkManifestacaoDesconhecimento.Checked = False
      chkManifestacaoOperNaoRealizada.Checked = False
      chkRespeitaDataLimite.Checked = False


      cmbShadowCenter.SelectedIndex = -1

      chkSubirXMLAdHoc.Checked = False
      chkConvSintegra.Checked = False

      chkPermCadastroProdutos.Checked = False

      chkClassificarSolicitacao.Checked = False
      chkAtenderSolicitacao.Checked = False
      chkCriarProdutosCAT.Checked = False

      chkPermNotaServico.Checked = False
      chkPermSincronizacaoCad.Checked = False
      chkPermGestaoProcesso.Checked = False
      chkPermMovimento.Checked = False
      chkNaoValidarPorResponsabilidade.Checked = False
      ckbIgnorarIntervencao.Checked = False
      chkHabilitarFilaTSPED.Checked = False
      chkIntervencao.Checked = False
      chkValidaNCM.Checked = False

      cmbGestaoCompetencia.SelectedIndex = -1
      chkTicketCompetenciaFechada.Checked = False

      txtEndereco.Text = ""
      txtBairro.Text = ""
      txtComplemento.Text = ""
      txtNro.Text = ""
      cmbUF.Text = ""
      txtCEP.Text = ""
      txtCRC.Text = ""
      txtCPF.Text = ""
      txtCodigoCidade.Text = ""
      txtCidade.Text = ""
      txtCNPJContabilista.Text = ""
      txtTelefone.Text = ""
      txtFAX.Text = ""

      ' Both centralizer lists are reformatted through ADM.
      ADM.FormatListViewCentralizadores(lstNao)

      ADM.FormatListViewCentralizadores(lstSim)

      ' Removing the columns makes DataGridView1_CellEnter skip formatting this grid until columns
      ' are loaded again.
      DataGridView2.Columns.Clear()

      btnCaixaEntrada.Enabled = False

   End Sub

   ''' <summary>
   ''' Styling depends on the grid's Name property, so a renamed grid gets only the common settings
   ''' below.
   ''' </summary>
   Private Sub FormataDataGridView(ByRef DataGridView As DataGridView)

      Dim Style As DataGridViewCellStyle
      Dim i As Integer

      DataGridView.DefaultCellStyle.NullValue = ""

      If DataGridView.Name = "DataGridView1" Then

         ' The password and user-name columns stay in the data but are hidden from the list.
         DataGridView.Columns("Senha").Visible = False
         DataGridView.Columns("usuario").Visible = False

      ElseIf DataGridView.Name = "DataGridView2" Then

         DataGridView.Columns("LogSQL").Visible = False

         With DataGridView
            .Columns("DataHora").HeaderText = "Data Hora"
            .Columns("Operacao").HeaderText = "Operacao"
            .Columns("UsuarioAcao").HeaderText = "Usuario da Operação"
            .Columns("Centralizador").HeaderText = "Centralizador"
            .Columns("CaixaEntrada").HeaderText = "CaixaEntrada"
         End With

      End If

      ' Every column sizes to its displayed cells, except the last column of DataGridView2, which
      ' fills the remaining width.
      For i = 0 To DataGridView.ColumnCount - 1

         If i = DataGridView.ColumnCount - 1 Then

            If DataGridView.Name = "DataGridView2" Then
               DataGridView.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
               DataGridView.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If

         Else
            DataGridView.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
         End If

      Next i

      DataGridView.DefaultCellStyle.WrapMode = DataGridViewTriState.False

      DataGridView.AllowUserToAddRows = False

      DataGridView.AllowUserToDeleteRows = False

      DataGridView.AllowUserToResizeColumns = True

      DataGridView.AllowUserToResizeRows = False

      Style = New DataGridViewCellStyle

      ' Sets the background for alternating rows only; other rows keep the default style.
      Style.BackColor = Color.FromArgb(CInt((CByte(216))), CInt((CByte(228))), CInt((CByte(248))))

      DataGridView.AlternatingRowsDefaultCellStyle = Style

      DataGridView.MultiSelect = True

      ' Grids are read-only with whole-row selection. Editing happens through the form fields, not
      ' in the cells.
      DataGridView.ReadOnly = True

      DataGridView.SelectionMode = _
      DataGridViewSelectionMode.FullRowSelect

      DataGridView.RowHeadersVisible = False

   End Sub

   Private Function Consistencias() As Boolean
      ' The result starts as False, so every Exit Function below reports failure. Only the final
      ' Return True reports success.
      Consistencias = False
      If txtCPF.Text.Length = 0 Then
         MsgBox("Campo CPF é obrigatório", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
         Exit Function
      End If

      ' Template users skip both the CPF digit validation and the required-password check below.
      If Not Funcoes.ValidaCNPJ_CPF(txtCPF.Text) And Not OperandoUsuarioTemplate Then
         MsgBox("CPF INVALIDO", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
         Exit Function
      End If

      If txtSenha.Text.Length = 0 And Not OperandoUsuarioTemplate Then
         MsgBox("Campo SENHA é obrigatório", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
         Exit Function
      End If

      ' The user name is required only while txtUsuario is enabled, which means only for new
      ' records.
      If txtUsuario.Text.Length = 0 And txtUsuario.Enabled = True Then
         MsgBox("Campo Usuário é obrigatório", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
         Exit Function
      End If

      If txtNome.Text.Length = 0 Then
         MsgBox("Campo TEXTO é obrigatório", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
         Exit Function
      End If

      If cmbLocalidade.Text.Trim.Length = 0 Then
         MsgBox("Campo LOCALIDADE é obrigatório", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
         Exit Function
      End If

      ' An empty city code resets UF to its first item and clears the city name. This happens even
      ' when validation later fails.
      If txtCodigoCidade.Text.Trim.Length = 0 Then
         cmbUF.SelectedIndex = 0
         txtCidade.Text = ""
      End If

      ' Filling in a CRC makes the full accountant address mandatory. Without a CRC these fields
      ' are not checked.
      If txtCRC.Text.Trim.Length <> 0 Then

         If txtEndereco.Text.Trim.Length = 0 Then
            MsgBox("Endereço do Contabilista Inválido", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            txtEndereco.Focus()
            Exit Function
         End If

         If txtNro.Text.Trim.Length = 0 Then
            MsgBox("Nro. do Endereço do Contabilista Inválido", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            txtNro.Focus()
            Exit Function
         End If

         If txtBairro.Text.Trim.Length = 0 Then
            MsgBox("Bairro do Contabilista Inválido", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            txtBairro.Focus()
            Exit Function
         End If

         ' The CEP must be exactly 8 characters after trimming. "01310100" passes, but "01310-100"
         ' (9 characters) is rejected.
         If txtCEP.Text.Trim.Length <> 8 Then
            MsgBox("CEP do Contabilista Inválido", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            txtCEP.Focus()
            Exit Function
         End If

         If cmbUF.Text.Trim.Length = 0 Then
            MsgBox("UF do Contabilista Inválido", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            cmbUF.Focus()
            Exit Function
         End If

         ' Val returns 0 for empty or non-numeric text, so "abc" and "" are both rejected here.
         If Val(txtCodigoCidade.Text) = 0 Then
            MsgBox("Código da Cidade Inválida", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            txtCodigoCidade.Focus()
            Exit Function
         End If

      End If

      Return True

   End Function

End Class
