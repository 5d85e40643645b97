' Prepares the form on load by keeping only the tab page named by Atalho, labelling the inbox and
' loading every section through the same routine as the refresh button. After that load it applies
' the TSPED setting, which drops the deliveries page and pins the CAT and PRD combos to "Não se
' Aplica". For client type P with profile 5, it also disables the three sheet pages.
Imports System
Imports System.Web.Mail
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Drawing.Printing
Imports System.Data.Odbc
Imports System.Collections.Generic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmTORROREXMalote
    Inherits System.Windows.Forms.Form

    Private Sub Form_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Any other Atalho value keeps all pages and leaves the refresh button enabled.
        If Atalho = "DocumentosExigidos" Then
            TabControl.TabPages.Remove(tabProcessos)
            TabControl.TabPages.Remove(tabEntregas)
            btnRefresh.Enabled = False
        ElseIf Atalho = "Processos" Then
            TabControl.TabPages.Remove(tabDocumentosExigidos)
            TabControl.TabPages.Remove(tabEntregas)
            btnRefresh.Enabled = False
        ElseIf Atalho = "Entregas" Then
            TabControl.TabPages.Remove(tabDocumentosExigidos)
            TabControl.TabPages.Remove(tabProcessos)
            btnRefresh.Enabled = False
        End If

        lblCaixaEntrada.Text = CaixaEntrada + " (" + NomeCaixaEntrada.Trim + ")"

        ToolTipBtnSalvarDocumentosExigidos.SetToolTip(BtnSalvarDocumentosExigidos, "Salvar Documentos Exigidos")
        ToolTipBtnSalvarEntregas.SetToolTip(BtnSalvarEntregas, "Salvar Entregas")
        ToolTipBtnSalvarProcessos.SetToolTip(btnSalvaProcessos, "Salvar Processos")

        ' Index 0 is whichever page comes first among those left after the removals.
        TabControl.SelectedIndex = 0

        ' Calling the handler directly loads the data even when the button was disabled above.
        btnRefresh_Click(sender, e)

        If TSPED <> "S" Then
            TabControl.TabPages.Remove(tabEntregas)
            ' FindString returns -1 when no item matches, which leaves the combo with no
            ' selection.
            cmbExecutorCAT.SelectedIndex = cmbExecutorCAT.FindString("Não se Aplica")
            cmbExecutorCAT.Enabled = False
            cmbOrigemInformacaoCAT.SelectedIndex = cmbOrigemInformacaoCAT.FindString("Não se Aplica")
            cmbOrigemInformacaoCAT.Enabled = False
            cmbExecutorPRD.SelectedIndex = cmbExecutorPRD.FindString("Não se Aplica")
            cmbExecutorPRD.Enabled = False
            cmbOrigemInformacaoPRD.SelectedIndex = cmbOrigemInformacaoPRD.FindString("Não se Aplica")
            cmbOrigemInformacaoPRD.Enabled = False
        End If


        If TipoClienteGestaoEmalote = "P" Then
            If PerfilUsuario = "5" Then
                ' The three sheet pages are addressed by name, so the pages removed above do not
                ' shift the signature page into their place.
                tabDocumentosExigidos.Enabled = False
                tabProcessos.Enabled = False
                tabEntregas.Enabled = False
            End If
        End If

    End Sub

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click

        Me.Close()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Reloads all four sections in this fixed order, including sections whose pages were removed
    ''' at load.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click

        RefreshDocumentosExigidos()
        RefreshProcessos()
        RefreshEntregas()
        RefreshAssinatura()

    End Sub
End Class
