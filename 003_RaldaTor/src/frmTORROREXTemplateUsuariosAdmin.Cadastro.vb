' Maintains users in a form: DataGridView1 lists them through ADM.PopularGridUsuarios, entering a
' row loads that user into the editing fields, btnNovo clears the fields for a new user, and
' btnSalvar checks them with Consistencias, copies every flag and the accountant data onto ADM
' properties and then calls ADM.SalvarUsuarioOperacionalCaixaEntrada. Acao carries the mode
' between handlers: "I" is set by btnNovo and "A" by CellEnter, and btnSalvar reads it for the
' user limit and its message. Me.Tag holds the edit state: LimpaTela sets "load" so the change
' handlers ignore its resets, SujarTela sets "sujo" on user edits, and a successful save sets "".
' Both the save and the permissions window are refused when My.Settings.EstaServidorHistorico is
' "S".
Partial Public Class frmTORROREXTemplateUsuariosAdmin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispose follows Close so the form's resources are released at once, and this instance cannot
    ''' be shown again.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click
        LimpaTela()

        ADM.PopularGridUsuarios(DataGridView1, My.Settings.ConnectionStringDB2, ListaContextoCentralizadores, "<todos>", My.Settings.PerfilUsuario, OperandoUsuarioTemplate)

        ' Formatting is skipped when the load produced no columns, because FormataDataGridView
        ' looks up the "CPF" column by name.
        If DataGridView1.Columns.Count > 0 Then
            FormataDataGridView(DataGridView1)
        End If

    End Sub

    ''' <summary>
    ''' Acao "I" makes btnSalvar apply the user limit and report an inclusion. This is the only
    ''' place that makes CPF editable; CellEnter locks it for a loaded user. The tab and the
    ''' permissions button stay off until a grid row is entered, which turns them back on.
    ''' </summary>
    Private Sub btnNovo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNovo.Click
        Acao = "I"
        Me.gp.Enabled = True
        LimpaTela()
        Me.txtCPF.ReadOnly = False
        txtCPF.Focus()
        tbContabilista.Enabled = False
        btnPermissaoTelas.Enabled = False
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSalvar.Click
        Dim Localidade As String
        Dim qtdeusu As Integer

        ' On the history database nothing is validated or written.
        If (My.Settings.EstaServidorHistorico = "S") Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else

            ' Consistencias has already shown its own message and focused the field.
            If Consistencias() = False Then
                Exit Sub
            End If

            'verifica se atingiu o limite de usuários
            If Acao = "I" And TelaOrigem = "SecurityManagerZALSALIXLight" Then
                If TelaOrigem = "SecurityManagerZALSALIXLight" Then
                    ' The limit applies only to inclusions from that origin screen; alterations
                    ' are never counted. With 7 users already registered the inclusion goes ahead
                    ' and makes 8; with 8 it is refused.
                    qtdeusu = ADM.QtdeUsuariosCadastrados(My.Settings.ConnectionStringDB2, ListaContextoCentralizadores, My.Settings.PerfilUsuario)
                    If qtdeusu >= 8 Then
                        MsgBox("Qtde Limite de 8 usuários Atingido. Impossível Inclusão de Novos usuários.", MsgBoxStyle.Exclamation, "MENSAGEM")
                        Exit Sub
                    End If
                End If
            End If

            If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If

            ' Keeps the text before the first hyphen, so "12 - Centro" gives "12". Text without a
            ' hyphen is kept whole after trimming.
            Localidade = cmbLocalidade.Text.Split("-"c)(0).Trim

            ' These values are not passed as arguments to the save call, so each one is set on ADM
            ' before SalvarUsuarioOperacionalCaixaEntrada runs. A checked box becomes "S" and an
            ' unchecked one becomes "N".
            ADM.AbaSPED = IIf(chkAbaSPED.Checked = True, "S", "N")
            ADM.DigitarProdutoRelacionado = IIf(chkDigitarProdutoRelacionado.Checked = True, "S", "N")
            ADM.BloqueioAplicacao = IIf(chkBloqueioAplicacao.Checked = True, "S", "N")
            ' Pipes are stored as semicolons, so "5102|6102" is saved as "5102;6102".
            ADM.CfopBloqueio = txtCfopBloqueio.Text.Trim.Replace("|", ";")
            ADM.TrocarStatusNFE = IIf(chkTrocarStatusNFE.Checked = True, "S", "N")
            ADM.ExcluirArquivoECF = IIf(chkExcluirArquivoECF.Checked = True, "S", "N")
            ADM.ExcluirNF1 = IIf(chkExcluirNF1.Checked = True, "S", "N")
            ADM.VerSenha = IIf(chkVerSenha.Checked = True, "S", "N")
            ADM.MarcarNFEImpSPED = IIf(chkMarcarNFEImpSPED.Checked = True, "S", "N")
            ' Only the first character of the combo text is kept. When LimpaTela has left the
            ' combo unselected, Mid gives "".
            ADM.ManifestacaoDestinatario = Mid(cmbManifestacaoDestinatario.Text, 1, 1)
            ADM.NaoPodeImprimirDANFE = IIf(chkNaoPodeImprimirDANFE.Checked = True, "S", "N")
            ADM.ManifestacaoCiencia = IIf(chkManifestacaoCiencia.Checked = True, "S", "N")
            ADM.ManifestacaoConfirmacao = IIf(chkManifestacaoConfirmacao.Checked = True, "S", "N")
            ADM.ManifestacaoDesconhecimento = IIf(chkManifestacaoDesconhecimento.Checked = True, "S", "N")
            ADM.ManifestacaoOperNaoRealizada = IIf(chkManifestacaoOperNaoRealizada.Checked = True, "S", "N")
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
            ADM.HabilitarFilaTSPED = IIf(chkHabilitarFilaTSPED.Checked = True, "S", "N")
            ADM.Intervencao = IIf(chkIntervencao.Checked = True, "S", "N")
            ADM.ValidaNCM = IIf(chkValidaNCM.Checked = True, "S", "N")
            ADM.PermSincronizacaoCad = IIf(chkPermSincronizacaoCad.Checked = True, "S", "N")

            ' Takes the first character of the combo text, in the same way as
            ' ManifestacaoDestinatario.
            ADM.GestaoCompetencia = Mid(cmbGestaoCompetencia.Text, 1, 1)

            ADM.TicketCompetenciaFechada = IIf(chkTicketCompetenciaFechada.Checked = True, "S", "N")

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
            ' UF comes from the combo's SelectedValue, not from its displayed text.
            ADM.UF = CStr(cmbUF.SelectedValue)
            ADM.CNPJContabilista = txtCNPJContabilista.Text
            ADM.TelefoneContabilista = txtTelefone.Text
            ADM.FAXContabilista = txtFAX.Text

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

            ' When the save reports False, the handler stops. Acao, the fields and Tag stay as
            ' they were, so the user can correct the data and save again.
            If ADM.SalvarUsuarioOperacionalCaixaEntrada(My.Settings.ConnectionStringDB2, txtCPF.Text, "", txtNome.Text, Localidade, "",
                                         "", "", TelaOrigem, OperandoUsuarioTemplate) = False Then
                Exit Sub
            End If

            ' An empty Tag marks the data as saved, neither "load" nor "sujo".
            Me.Tag = ""

            If Acao = "I" Then
                MsgBox("Registro Incluido Com Sucesso", MsgBoxStyle.Information, "MENSAGEM")
            Else
                MsgBox("Registro Alterado Com Sucesso", MsgBoxStyle.Information, "MENSAGEM")
            End If
            ' Reloading clears the fields through LimpaTela. Editing is then disabled until
            ' btnNovo is clicked or a row is entered.
            btnRefresh_Click(sender, e)

            Me.gp.Enabled = False

        End If

    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter

        ' The fields are cleared before the header check, so a click on the header row (index -1)
        ' leaves the form empty.
        LimpaTela()

        If e.RowIndex < 0 Then
            Exit Sub
        End If

        ' From here a save is treated as an alteration of the row's user.
        Acao = "A"

        txtCPF.Text = DataGridView1.Rows(e.RowIndex).Cells("CPF").Value.ToString.Trim
        txtNome.Text = DataGridView1.Rows(e.RowIndex).Cells("Nome").Value.ToString.Trim

        ' The trimmed CPF from the grid is the key used to load this user's permissions into the
        ' fields.
        PopularPermissoesNosCampos(sender, txtCPF.Text)
        tbContabilista.Enabled = True
        btnPermissaoTelas.Enabled = True
        gp.Enabled = True
        ' Locking CPF keeps a loaded user's key from being edited.
        txtCPF.ReadOnly = True

        ' LimpaTela removed DataGridView2's columns, so any columns present now were added after
        ' it ran.
        If DataGridView2.Columns.Count <> 0 Then
            FormataDataGridView(DataGridView2)
        End If

    End Sub

    Private Sub LimpaTela()

        ' Tag is set before the resets, so the CheckedChanged and TextChanged events they raise
        ' reach SujarTela as "load" and do not mark the form as "sujo".
        Me.Tag = "load"

        txtCPF.Text = ""
        txtNome.Text = ""
        chkAbaSPED.Checked = False
        chkDigitarProdutoRelacionado.Checked = False
        chkBloqueioAplicacao.Checked = False
        txtCfopBloqueio.Text = ""
        chkTrocarStatusNFE.Checked = False
        chkExcluirArquivoECF.Checked = False
        chkExcluirNF1.Checked = False
        chkVerSenha.Checked = False
        chkMarcarNFEImpSPED.Checked = False
        ' Index -1 leaves no selection, so the combo text is empty.
        cmbManifestacaoDestinatario.SelectedIndex = -1
        chkNaoPodeImprimirDANFE.Checked = False
        chkManifestacaoCiencia.Checked = False
        chkManifestacaoConfirmacao.Checked = False
        chkManifestacaoDesconhecimento.Checked = False
        chkManifestacaoOperNaoRealizada.Checked = False
        chkRespeitaDataLimite.Checked = False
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

        ' Removing the columns also empties DataGridView2, and CellEnter checks for this before it
        ' formats that grid.
        DataGridView2.Columns.Clear()

    End Sub

    ''' <summary>
    ''' Applies the same read-only, full-row-selection look to either grid. In DataGridView1 the
    ''' last column fills the remaining width; every other column, including DataGridView2's last
    ''' one, sizes to its displayed cells. With 4 columns in DataGridView1, columns 0 to 2 size to
    ''' their cells and column 3 fills. Alternate rows get a light blue background.
    ''' </summary>
    Private Sub FormataDataGridView(ByRef DataGridView As DataGridView)

        Dim c As Integer
        Dim TabStyle1 As DataGridViewCellStyle

        DataGridView.DefaultCellStyle.NullValue = ""

        For c = 0 To DataGridView.ColumnCount - 1
            If c = DataGridView.ColumnCount - 1 Then
                If DataGridView.Name = "DataGridView1" Then
                    DataGridView.Columns(c).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                Else
                    DataGridView.Columns(c).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                End If
            Else
                DataGridView.Columns(c).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        DataGridView.DefaultCellStyle.WrapMode = DataGridViewTriState.[False]
        DataGridView.AllowUserToAddRows = False
        DataGridView.AllowUserToDeleteRows = False
        DataGridView.AllowUserToResizeColumns = True
        DataGridView.AllowUserToResizeRows = False

        TabStyle1 = New DataGridViewCellStyle()
        TabStyle1.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView.AlternatingRowsDefaultCellStyle = TabStyle1

        DataGridView.MultiSelect = True
        DataGridView.ReadOnly = True

        DataGridView.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView.RowHeadersVisible = False

        ' The "CPF" column is shown as "COD", the same name the validation messages use.
        DataGridView1.Columns("CPF").HeaderText = "COD"

    End Sub

    ''' <summary>
    ''' The result stays False unless every check passes and the final Return is reached. Only the
    ''' first failing check reports its message.
    ''' </summary>
    Private Function Consistencias() As Boolean

        Consistencias = False

        If txtCPF.Text.Length = 0 Then
            MsgBox("Campo COD é obrigatório", MsgBoxStyle.Exclamation, "MENSAGEM")
        ElseIf Not (Funcoes.ValidaCNPJ_CPF(txtCPF.Text)) And OperandoUsuarioTemplate = False Then
            MsgBox("COD INVALIDO", MsgBoxStyle.Exclamation, "MENSAGEM")
        ElseIf txtNome.Text.Length = 0 Then
            MsgBox("Campo TEXTO é obrigatório", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            'consistencia com a contabilidade
            If txtCodigoCidade.Text.Trim.Length = 0 Then
                cmbUF.SelectedIndex = 0
                txtCidade.Text = ""
            End If

            ' The accountant's address is required only when CRC is filled.
            If txtCRC.Text.Trim.Length <> 0 Then
                If txtEndereco.Text.Trim.Length = 0 Then
                    MsgBox("Endereço do Contabilista Inválido", MsgBoxStyle.Exclamation, "MENSAGEM")
                    txtEndereco.Focus()
                    Exit Function
                End If
                If txtNro.Text.Trim.Length = 0 Then
                    MsgBox("Nro. do Endereço do Contabilista Inválido", MsgBoxStyle.Exclamation, "MENSAGEM")
                    txtNro.Focus()
                    Exit Function
                End If
                If txtBairro.Text.Trim.Length = 0 Then
                    MsgBox("Bairro do Contabilista Inválido", MsgBoxStyle.Exclamation, "MENSAGEM")
                    txtBairro.Focus()
                    Exit Function
                End If
                ' CEP must have exactly 8 characters after trimming, so "01310100" passes and
                ' "01310-100" fails.
                If txtCEP.Text.Trim.Length <> 8 Then
                    MsgBox("CEP do Contabilista Inválido", MsgBoxStyle.Exclamation, "MENSAGEM")
                    txtCEP.Focus()
                    Exit Function
                End If
                If cmbUF.Text.Trim.Length = 0 Then
                    MsgBox("UF do Contabilista Inválido", MsgBoxStyle.Exclamation, "MENSAGEM")
                    cmbUF.Focus()
                    Exit Function
                End If
                ' Val returns 0 for "0", for "" and for "abc", so all three are rejected; "12a"
                ' gives 12 and passes.
                If Val(txtCodigoCidade.Text) = 0 Then
                    MsgBox("Código da Cidade Inválida", MsgBoxStyle.Exclamation, "MENSAGEM")
                    txtCodigoCidade.Focus()
                    Exit Function
                End If
            End If

            Return (True)

        End If

    End Function

    ''' <summary>
    ''' Searches forward from the current cell for the first cell whose trimmed, lowercased text
    ''' contains the entered text, ignoring case. It does not wrap around, and when nothing matches
    ''' no message is shown.
    ''' </summary>
    Private Sub btnLocalizarGrid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLocalizarGrid.Click

        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Existem Registros na GRID Para Serem Localizados", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim arg As String = ""
        arg = InputBox("Entre com Qualquer Informação:", "Localizar")

        ' Cancelling the InputBox also returns "", so nothing is searched.
        If arg.Trim.Length = 0 Then
            Exit Sub
        End If

        Dim RowX As Long
        Dim ColX As Long

        RowX = DataGridView1.CurrentCell.RowIndex
        ColX = DataGridView1.CurrentCell.ColumnIndex

        ' Answering No restarts from row 0 with column -1, so the very first cell is included.
        If MsgBox("Pesquisar a partir desta posição? ", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            RowX = 0
            ColX = -1
        End If

        Dim currentValue As String = Nothing

        For Each row As DataGridViewRow In DataGridView1.Rows
            For Each cell As DataGridViewCell In DataGridView1.Rows(row.Index).Cells

                ' Rows before the start row and cells at or before the start column in the start
                ' row are skipped. From row 2, column 1, the search begins at row 2, column 2.
                If cell.RowIndex < RowX Then
                    Continue For
                End If

                If cell.RowIndex = RowX And cell.ColumnIndex <= ColX Then
                    Continue For
                End If

                currentValue = cell.Value.ToString().Trim().ToLower()

                If currentValue.Contains(arg.ToLower()) Then
                    DataGridView1.Rows(cell.RowIndex).Selected = True
                    cell.Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = cell.RowIndex
                    ' Setting CurrentCell raises CellEnter, which loads the matched row's user
                    ' into the fields.
                    DataGridView1.CurrentCell = cell
                    Exit Sub
                End If
            Next
        Next

    End Sub

    Private Sub SujarTela_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) _
Handles chkAbaSPED.CheckedChanged, chkDigitarProdutoRelacionado.CheckedChanged, chkBloqueioAplicacao.CheckedChanged, txtCfopBloqueio.TextChanged, chkTrocarStatusNFE.CheckedChanged, chkExcluirArquivoECF.CheckedChanged,
        chkExcluirNF1.CheckedChanged, chkVerSenha.CheckedChanged, chkMarcarNFEImpSPED.CheckedChanged, cmbManifestacaoDestinatario.SelectedIndexChanged, chkNaoPodeImprimirDANFE.CheckedChanged, chkManifestacaoCiencia.CheckedChanged, chkManifestacaoConfirmacao.CheckedChanged,
        chkManifestacaoDesconhecimento.CheckedChanged, chkManifestacaoOperNaoRealizada.CheckedChanged, chkRespeitaDataLimite.CheckedChanged, chkSubirXMLAdHoc.CheckedChanged, chkConvSintegra.CheckedChanged,
        chkPermCadastroProdutos.CheckedChanged,
        chkPermNotaServico.CheckedChanged, chkPermSincronizacaoCad.CheckedChanged, chkHabilitarFilaTSPED.CheckedChanged, chkIntervencao.CheckedChanged,
        chkValidaNCM.CheckedChanged

        ' Resets made while Tag is "load" do not count as edits.
        If Me.Tag = "load" Then
        Else
            Me.Tag = "sujo"
        End If

    End Sub

    ''' <summary>
    ''' chkBloqueioAplicacao is also handled by SujarTela. The CFOP field is shown only while the
    ''' box is checked, so LimpaTela hides it by unchecking the box.
    ''' </summary>
    Private Sub chkBloqueioAplicacao_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBloqueioAplicacao.CheckedChanged
        If chkBloqueioAplicacao.Checked = True Then
            txtCfopBloqueio.Visible = True
        Else
            txtCfopBloqueio.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The permissions window is blocked on the history database, like the save, and does nothing
    ''' without a CPF.
    ''' </summary>
    Private Sub btnPermissaoTelas_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPermissaoTelas.Click
        If (My.Settings.EstaServidorHistorico = "S") Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            If txtCPF.Text.Trim.Length = 0 Then
                Exit Sub
            End If

            'chamar a janela de permissao
            Dim frmPermissao As New frmRFDPermissaoTelas
            'passar o cod do usuario
            frmPermissao.CPF = txtCPF.Text.Trim
            'passar o perfil
            frmPermissao.perfilusu = "5"

            'abrir janela
            frmPermissao.ShowDialog()
            ' ShowDialog is modal, so Dispose runs only after the permissions window is closed.
            frmPermissao.Dispose()


        End If
    End Sub

End Class
