' Event handlers for a partial Windows Forms form that keep its tax, address and regime controls
' consistent with one another and open helper dialogs. Combo-box handlers show long adjustment
' descriptions in a text box, but only while the matching tab page is open. Other handlers mirror
' two inventory combos, fill default codes, and enable or clear dependent fields when a checkbox
' or state changes. The postal-code lookup calls a remote service, fills the address fields and
' then hands on to the form's municipality handler. The button handlers gather values from the
' form into a modal dialog and show it, and the copy dialog opens only after two permission
' checks.
Imports TORROREXFuncoes
Imports System.Management
Imports System.Security.Principal
Imports System.Xml.XPath
Imports System.Environment
Imports System.Runtime.InteropServices
Imports System.Net.Mail
Imports System.Threading.Thread
Imports System.ComponentModel
Imports System.Automation
Imports System.ServiceProcess
Imports System.Data.Sql
Imports System.Data.SqlClient


Partial Public Class frm02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves nine adjustment combos, read late-bound through sender. It acts only
    ''' while the outer tab is "AbaSPED" and the inner one is "TabPage5". A selection longer than 90
    ''' characters, for example 95, is shown in full as the combo's Tag, a line break, then its
    ''' Text. One of exactly 90 characters clears the box. On any other tab the box is left as it
    ''' is.
    ''' </summary>
    Private Sub cmbCodAjuste_11_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbCodAjuste_11.SelectedIndexChanged, cmbCodAjuste_12.SelectedIndexChanged, _
                                                                                                            cmbCodAjuste_13.SelectedIndexChanged, cmbCodAjuste_15.SelectedIndexChanged, _
                                                                                                            cmbCodAjuste_16.SelectedIndexChanged, cmbCodAjuste_17.SelectedIndexChanged, _
                                                                                                            cmbCodAjuste_18.SelectedIndexChanged, cmbCodAjuste_19.SelectedIndexChanged, _
                                                                                                            cmbCodAjuste_20.SelectedIndexChanged

        If TabControl.SelectedTab.Name.ToString.Trim = "AbaSPED" And TabControl1.SelectedTab.Name.ToString.Trim = "TabPage5" Then
            If Len(sender.text) > 90 Then
                txtDescricaoCompleta.Text = sender.tag & vbCrLf & sender.text
                Exit Sub
            Else
                txtDescricaoCompleta.Text = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same rule as the handler above, for a second group of nine combos. It works on inner tab
    ''' "TabPage6" and writes to txtDescricaoCompleta_2, so each tab page keeps its own description
    ''' box.
    ''' </summary>
    Private Sub cmbCodAjuste_21_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbCodAjuste_26.SelectedIndexChanged, cmbCodAjuste_27.SelectedIndexChanged, _
                                                                                        cmbCodAjuste_28.SelectedIndexChanged, cmbCodAjuste_29.SelectedIndexChanged, _
                                                                                        cmbCodAjuste_24.SelectedIndexChanged, cmbCodAjuste_22.SelectedIndexChanged, _
                                                                                        cmbCodAjuste_21.SelectedIndexChanged, cmbCodAjuste_23.SelectedIndexChanged, _
                                                                                        cmbCodAjuste_25.SelectedIndexChanged

        If TabControl.SelectedTab.Name.ToString.Trim = "AbaSPED" And TabControl1.SelectedTab.Name.ToString.Trim = "TabPage6" Then
            If Len(sender.text) > 90 Then
                txtDescricaoCompleta_2.Text = sender.tag & vbCrLf & sender.text
                Exit Sub
            Else
                txtDescricaoCompleta_2.Text = ""
            End If
        End If

    End Sub


    ''' <summary>
    ''' Same rule again, for ten combos on inner tab "TabPage7". The result goes to
    ''' txtDescricaoCompleta_3.
    ''' </summary>
    Private Sub cmbCodAjuste_30_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbCodAjuste_30.SelectedIndexChanged, cmbCodAjuste_31.SelectedIndexChanged, _
                                                                                        cmbCodAjuste_32.SelectedIndexChanged, cmbCodAjuste_33.SelectedIndexChanged, _
                                                                                        cmbCodAjuste_34.SelectedIndexChanged, cmbCodAjuste_35.SelectedIndexChanged, _
                                                                                        cmbCodAjuste_36.SelectedIndexChanged, cmbCodAjuste_37.SelectedIndexChanged, _
                                                                                        cmbCodAjuste_38.SelectedIndexChanged, cmbCodAjuste_39.SelectedIndexChanged
        If TabControl.SelectedTab.Name.ToString.Trim = "AbaSPED" And TabControl1.SelectedTab.Name.ToString.Trim = "TabPage7" Then
            If Len(sender.text) > 90 Then
                txtDescricaoCompleta_3.Text = sender.tag & vbCrLf & sender.text
                Exit Sub
            Else
                txtDescricaoCompleta_3.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the dialog that copies the selected ICMS, PIS/COFINS and IPI conversion rules. The
    ''' login must pass the internal homologation check and the form's TSPED flag must be set.
    ''' Otherwise a message is shown and nothing opens.
    ''' </summary>
    Private Sub btnCopiaRegraDePara_Click(sender As System.Object, e As System.EventArgs) Handles btnCopiaRegraDePara.Click

        If Funcoes.UsuarioHomologacaoInterna(My.Settings.UsuarioLogin) = False Then
            MsgBox("Funcionalidade em Homologação!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If TSPED = False Then
            MsgBox("Caixa de Entrada Não Habilitada para o TurboSped", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' The three rule names are trimmed and set on the dialog before ShowDialog, so the dialog
        ' gets them when it opens.
        Dim Cópia As RaldaTorCopiaRegraDePara = New RaldaTorCopiaRegraDePara
        Cópia.ICMS = cmbNomeRegraConversaoICMS.Text.Trim
        Cópia.PISCOFINS = cmbNomeRegraConversaoPISCOFINS.Text.Trim
        Cópia.IPI = cmbNomeRegraConversaoIPI.Text.Trim

        ' DoEvents lets the wait cursor repaint before the modal dialog blocks the form.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        Cópia.ShowDialog()

    End Sub

    ''' <summary>
    ''' Passes the interventor's CNPJ and name, shown as label text, plus the identification and
    ''' company name, as properties, into the SAT registration dialog. It then shows that dialog
    ''' modally.
    ''' </summary>
    Private Sub btnAssocciaSAT_Click(sender As System.Object, e As System.EventArgs) Handles btnAssocciaSAT.Click

        Dim x As New frmCadSAT

        x.lblInterventor.Text = txtCNPJInterventor.Text.Trim
        x.lblNomeInterventor.Text = txtNomeInterventor.Text.Trim
        x.Identificacao = txtIdentificacao.Text.Trim
        x.RazaoSocial = txtNome.Text.Trim

        x.ShowDialog()

    End Sub

    ''' <summary>
    ''' Keeps this combo and cmbCacularAjusteInventario2 on the same item by index, so both must
    ''' list the same items in the same order. The Text comparison ends the echo: setting the other
    ''' combo fires its handler, which finds equal texts and stops.
    ''' </summary>
    Private Sub cmbCacularAjusteInventario_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbCacularAjusteInventario.SelectedIndexChanged

        If cmbCacularAjusteInventario.Text <> cmbCacularAjusteInventario2.Text Then
            cmbCacularAjusteInventario2.SelectedIndex = cmbCacularAjusteInventario.SelectedIndex
        End If

    End Sub

    ''' <summary>
    ''' Mirror of the handler above, in the other direction.
    ''' </summary>
    Private Sub cmbCacularAjusteInventario2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbCacularAjusteInventario2.SelectedIndexChanged
        If cmbCacularAjusteInventario2.Text <> cmbCacularAjusteInventario.Text Then
            cmbCacularAjusteInventario.SelectedIndex = cmbCacularAjusteInventario2.SelectedIndex
        End If
    End Sub

    ''' <summary>
    ''' Applies a shared look to a grid: blank for null cells, wrapped text, alternating light-blue
    ''' rows, and single full-row read-only selection with no row headers. Users can resize columns
    ''' but cannot resize rows or add or delete rows. Grids whose name contains "Log" also size
    ''' every column to its displayed cells and get both scroll bars.
    ''' </summary>
    Private Sub FormataGrid(ByRef dtgView As DataGridView)

        dtgView.DefaultCellStyle.NullValue = ""

        If dtgView.Name.Contains("Log") Then
            For i As Integer = 0 To dtgView.ColumnCount - 1
                If i = dtgView.ColumnCount - 1 Then
                    dtgView.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                Else
                    dtgView.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                End If
            Next
            dtgView.ScrollBars = ScrollBars.Both
        End If

        dtgView.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        dtgView.AllowUserToAddRows = False
        dtgView.AllowUserToDeleteRows = False
        dtgView.AllowUserToResizeColumns = True
        dtgView.AllowUserToResizeRows = False

        Dim cell As DataGridViewCellStyle = New DataGridViewCellStyle()
        cell.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        dtgView.AlternatingRowsDefaultCellStyle = cell

        dtgView.MultiSelect = False
        dtgView.ReadOnly = True
        dtgView.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dtgView.RowHeadersVisible = False

    End Sub

    ''' <summary>
    ''' Click is handled after the box has toggled, so Checked here is the new state. Only ticking
    ''' the box asks for confirmation, and answering No unticks it again. Unticking never prompts.
    ''' </summary>
    Private Sub chkRegimeEspecialICMS2_Click(sender As System.Object, e As System.EventArgs) Handles chkRegimeEspecialICMS2.Click

        Try

            If chkRegimeEspecialICMS2.Checked = True Then

                Dim Msg As String = "O Regime Especial ICMS (4,5%) só pode ser usado pelo período de UM ANO a partir da data cadastrada ao lado. Deseja continuar?"

                If MsgBox(Msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ATENÇÃO") = MsgBoxResult.Yes Then
                    chkRegimeEspecialICMS2.Checked = True
                Else
                    chkRegimeEspecialICMS2.Checked = False
                    Exit Sub
                End If

            End If

        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Looks up an address by postal code through the remote service and fills the state, city,
    ''' district, complement and street fields. An empty code stops with a message before any call.
    ''' </summary>
    Private Sub btnBuscaCEP_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscaCEP.Click

        If txtCEP.Text.Trim.Length = 0 Then
            MsgBox("CEP Não Informado!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Try

            Dim x As RalvaNia.SIGEP.enderecoERP
            Dim Servico As New RalvaNia.SIGEP.AtendeClienteService
            Servico.Url = "https://apps.correios.com.br/SigepMasterJPA/AtendeClienteService/AtendeCliente?wsdl"

            ' Any failure of this call, or a Nothing field in the reply whose Length is read
            ' below, falls to the catch block. That block shows one generic message.
            x = Servico.consultaCEP(txtCEP.Text.Trim)

            ' FindString matches items by prefix. If no item matches, it returns -1, which leaves
            ' the state combo with no selection.
            cmbUF.SelectedIndex = cmbUF.FindString(x.uf)
            ' City, district and complement are cut to 30 characters and the street to 40. For
            ' example, a 35-character district keeps its first 30 characters.
            If x.cidade.Length > 30 Then
                txtCidade.Text = x.cidade.Substring(0, 30)
            Else
                txtCidade.Text = x.cidade
            End If

            If x.bairro.Length > 30 Then
                txtBairro.Text = x.bairro.Substring(0, 30)
            Else
                txtBairro.Text = x.bairro
            End If

            If x.complemento.Length > 30 Then
                txtComplemento.Text = x.complemento.Substring(0, 30)
            Else
                txtComplemento.Text = x.complemento
            End If

            If x.end.Length > 40 Then
                txtEndereco.Text = x.end.Substring(0, 40)
            Else
                txtEndereco.Text = x.end
            End If

            ' The city code is cleared before btnMunicipio_Click is called with this button as
            ' sender, so no earlier code is kept for the new address.
            txtCodigoCidade.Text = ""
            btnMunicipio_Click(btnBuscaCEP, e)

        Catch ex As Exception
            MsgBox("Não Foi Possível Localizar este CEP neste momento!", MsgBoxStyle.Exclamation, "MENSAGEM")
        End Try

    End Sub

    ''' <summary>
    ''' When the selected text starts with "3", all four revenue-code boxes are overwritten with
    ''' fixed codes. For any other choice, only the two _08 boxes are filled, and only if
    ''' txtCodRecM205_08 is empty. Existing values and the _12 boxes are left alone.
    ''' </summary>
    Private Sub cmbCodIncTrib_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbCodIncTrib.SelectedIndexChanged

        If Mid(cmbCodIncTrib.Text, 1, 1) = "3" Then
            txtCodRecM205_08.Text = "691201"
            txtCodRecM605_08.Text = "585601"
            txtCodRecM205_12.Text = "810902"
            txtCodRecM605_12.Text = "217201"
        Else
            If txtCodRecM205_08.Text.Trim.Length = 0 Then
                txtCodRecM205_08.Text = "691201"
                txtCodRecM605_08.Text = "585601"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Defaults are set first and then overridden for "RJ". Moving from RJ to another state
    ''' therefore restores the general captions and disables the RJ-only IPI checkbox.
    ''' </summary>
    Private Sub cmbUF_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbUF.SelectedIndexChanged

        gpRegimeEspecialICMS.Text = "Regra Regime Especial (3,20% ou 3,69% Débitos)"
        chkIncluirIPISTLivroFiscalRJ.Enabled = False
        chkRegimeEspecialICMS.Text = "Regime ICMS"
        chkRegimeEspecialICMSDePara.Text = "Regime ICMS Com Regra De/Para"

        If cmbUF.Text = "RJ" Then
            gpRegimeEspecialICMS.Text = "Possui Regime Especial ICMS (4,0% Débitos)"
            chkIncluirIPISTLivroFiscalRJ.Enabled = True
            chkRegimeEspecialICMS.Text = "Regime ICMS 4,00%"
            chkRegimeEspecialICMSDePara.Text = "Regime ICMS 4,00% Com Regra De/Para"
        End If

    End Sub

    ''' <summary>
    ''' Unchecking disables both validity-date boxes and empties them, so no dates stay behind for a
    ''' credit that is off.
    ''' </summary>
    Private Sub chkCreditoOutorgado_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkCreditoOutorgado.CheckedChanged

        If chkCreditoOutorgado.Checked = True Then
            txtVigenciaInicialCreditoOutorgado.Enabled = True
            txtVigenciaFinalCreditoOutorgado.Enabled = True
        Else
            txtVigenciaInicialCreditoOutorgado.Enabled = False
            txtVigenciaInicialCreditoOutorgado.Text = ""
            txtVigenciaFinalCreditoOutorgado.Enabled = False
            txtVigenciaFinalCreditoOutorgado.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for the credit-limit validity dates.
    ''' </summary>
    Private Sub chkLimiteCredito_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkLimiteCredito.CheckedChanged

        If chkLimiteCredito.Checked = True Then
            txtVigenciaInicialLimiteCredito.Enabled = True
            txtVigenciaFinalLimiteCredito.Enabled = True
        Else
            txtVigenciaInicialLimiteCredito.Enabled = False
            txtVigenciaInicialLimiteCredito.Text = ""
            txtVigenciaFinalLimiteCredito.Enabled = False
            txtVigenciaFinalLimiteCredito.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' An empty annex or "VI" unticks both options but leaves their Enabled state unchanged. Any
    ''' other annex enables the DAS split unticked and disables Fator R. Fator R is then ticked for
    ''' every annex except "IV": "III" leaves it ticked and locked, while "IV" leaves it unticked.
    ''' </summary>
    Private Sub cmbAnexo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbAnexo.SelectedIndexChanged

        If cmbAnexo.Text.Trim.Length = 0 Or cmbAnexo.Text = "VI" Then
            ckbSeparaDAS.Checked = False
            ckbFatorR.Checked = False
        Else
            ckbSeparaDAS.Checked = False
            ckbSeparaDAS.Enabled = True
            ckbFatorR.Enabled = False
            ckbFatorR.Checked = False
            If cmbAnexo.Text = "V" Then ckbSeparaDAS.Enabled = True
            If cmbAnexo.Text <> "IV" Then ckbFatorR.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Shows the help form for the ICMS special-regime flag modally.
    ''' </summary>
    Private Sub btnHelpRegime_Click(sender As System.Object, e As System.EventArgs) Handles btnHELP_RegimeEspecialICMS.Click
        Dim x As New FlagRegimeICMS_Help

        x.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows the help form for the assume-CNPJ PLU option modally.
    ''' </summary>
    Private Sub btn_HELP_chkAssumirCNPJPLU_Click(sender As Object, e As EventArgs) Handles btn_HELP_chkAssumirCNPJPLU.Click
        Dim x As New chkAssumirCNPJPLU_Help

        x.ShowDialog()
    End Sub

    ''' <summary>
    ''' Despite its name, this handler serves the help button for the rural-producer PIS/COFINS
    ''' option and shows that help form modally.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles chkAssumir70_PisCofins_ProdutorRural_Help.Click
        Dim x As New chkAssumir70_PisCofins_ProdutorRural_Help

        x.ShowDialog()
    End Sub

End Class
