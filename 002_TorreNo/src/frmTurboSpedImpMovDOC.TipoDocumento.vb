' Reacts to a change of document type by setting the status combo, the TipoDocumento code and the
' IND_OPER flag, then calling AjustaTabsBotoes. When the status is "Intervenção" it reloads the
' data through btnRefresh_Click.
Imports System.Data.SqlClient
Imports TORROREXFuncoes.clsFuncoes
Imports TORROREXCrystalRpt
Partial Public Class frmTurboSpedImpMovDOC
    Inherits System.Windows.Forms.Form

Private Sub cmbTipoDocumento_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoDocumento.SelectedIndexChanged

        If cmbTipoDocumento.Text = "<produtos & regras>" Then
            cmbStatus.SelectedIndex = -1
            cmbStatus.Enabled = False
            TipoDocumento = ""
        Else
            If cmbStatus.Text.Trim.Length = 0 Then
                ' A blank status falls back to the first entry.
                cmbStatus.SelectedIndex = 0
            End If
            cmbStatus.Enabled = True

            ' The first two characters become the code, so "55-NFe (Saída)" gives "55" and
            ' "2D-ECFs" gives "2D".
            TipoDocumento = Mid(cmbTipoDocumento.Text, 1, 2)

            If cmbTipoDocumento.Text.Trim = "2D-ECFs" Or
               cmbTipoDocumento.Text.Trim = "55-NFe (Saída)" Or
               cmbTipoDocumento.Text.Trim = "57-CTe (Saída)" Or
               cmbTipoDocumento.Text.Trim = "01-NF Saída (mod. 01)" Or
               cmbTipoDocumento.Text.Trim = "59-SAT" Or
               cmbTipoDocumento.Text.Trim = "65-NFC-e" Then
                IND_OPER = "1"
            Else
                IND_OPER = "0"
            End If

        End If

        AjustaTabsBotoes()

        If cmbStatus.Text = "Intervenção" Then
            ' The button stays disabled while the reload runs.
            btnRefresh.Enabled = False
            btnRefresh_Click(sender, e)
            btnRefresh.Enabled = True
            btnIgnoraIntervencao.Enabled = False

            ' The bypass button is enabled only when IgnoraIntervencao is "S" and the code is "55"
            ' or "59".
            If IgnoraIntervencao = "S" And
               (TipoDocumento = "55" Or TipoDocumento = "59") Then
                btnIgnoraIntervencao.Enabled = True
            End If
        End If

    End Sub

End Class
