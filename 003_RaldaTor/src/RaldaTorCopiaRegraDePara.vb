' A form that picks a destination centralizer and inbox, takes new ICMS, IPI and PIS/COFINS values
' and sends them to RegraDePara.IncluirRegraDePara together with the values the caller put in the
' public fields. Load fills the centralizer combo from the database through OleDb. Any selection
' in that combo rebuilds the inbox combo from the chosen centralizer's identification. OK runs
' Consistencia, asks for confirmation and then calls the rule class. Each query opens and closes
' its own connection.
Imports TORROREXFuncoes
Imports System.Data.OleDb

Public Class RaldaTorCopiaRegraDePara
    Dim Funcoes As New TORROREXMonitorFuncoes
    ''' <summary>
    ''' The caller sets these before the form loads, and Load copies them into the labels as the
    ''' source values. btnOK later overwrites them with the typed values, so only the labels still
    ''' hold the originals.
    ''' </summary>
    Public IPI As String = ""
    Public ICMS As String = ""
    Public PISCOFINS As String = ""

    ''' <summary>
    ''' Setting the centralizer index raises SelectedIndexChanged only if the index actually
    ''' changes. That handler clears and reloads the inbox list, which can undo the inbox selection
    ''' made just before.
    ''' </summary>
    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        ' A combo with no items keeps its current selection.
        If cmbCaixaEntradaDestino.Items.Count > 0 Then cmbCaixaEntradaDestino.SelectedIndex = 0
        If cmbCentralizadorDestino.Items.Count > 0 Then cmbCentralizadorDestino.SelectedIndex = 0
        txtICMS.Text = ""
        txtIPI.Text = ""
        txtPISCOFINS.Text = ""
    End Sub

    Private Sub RaldaTorCopiaRegraDePara_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Conn As New OleDbConnection, ConnCEDE As New OleDbConnection
        Dim QCentralizador As New OleDbCommand
        Conn.ConnectionString = My.Settings.ConnectionStringDB2
        Dim RCentralizador As OleDbDataReader
        Dim SQL As String
        ' If no row matches the saved IDCentralizador, -1 leaves the combo with nothing selected.
        Dim ItemSelecionado As Int32 = -1
        Try
            If Conn.State = ConnectionState.Closed Then Conn.Open()
            SQL = "select Identificacao, Nome from RFDCentralizador c (nolock) "
            SQL += " where status in ('A','T','M','H')"
            SQL += " AND isnull(TipoRegistro,'C') = 'C'"
            ' The admin filter applies only when the login differs from that fixed name and
            ' Val(AdminUser) is nonzero. A non-numeric setting gives 0 and skips the filter. The
            ' "?" is positional, so the CPF parameter must stay the only one added before
            ' execution.
            If My.Settings.UsuarioLogin <> "NSQP" And Val(My.Settings.AdminUser) <> 0 Then
                SQL += " and exists (select 1 from RFDUsuariosAdminCentralizadores a (nolock)"
                SQL += " where a.centralizador = c.identificacao"
                SQL += " and a.CPF = ?)"
                QCentralizador.Parameters.AddWithValue("CPF", My.Settings.UsuarioLogin.Trim)
            End If
            ' Only centralizers that have at least one active inbox with TSPED 'S' are listed.
            SQL += " and exists (select 1 from RFDCaixaEntrada e (nolock)"
            SQL += " where e.centralizador = c.Identificacao"
            SQL += " and e.Status = 'A'"
            SQL += " and isnull(e.TSPED,'N') = 'S')"
            SQL += " order by nome"

            QCentralizador.Connection = Conn
            QCentralizador.CommandText = SQL
            RCentralizador = QCentralizador.ExecuteReader
            While RCentralizador.Read
                ' Items read "Nome-Identificacao", and later code keeps the text after the last
                ' hyphen. A name may contain hyphens, but the identification must not.
                cmbCentralizadorDestino.Items.Add(RCentralizador("Nome").ToString.Trim & "-" & RCentralizador("Identificacao").ToString.Trim)
                If My.Settings.IDCentralizador = RCentralizador("Identificacao").ToString.Trim Then
                    ItemSelecionado = cmbCentralizadorDestino.Items.Count - 1
                End If
            End While
            RCentralizador.Close()
            ' A change away from -1 fires SelectedIndexChanged, which fills the inbox combo on its
            ' own connection.
            cmbCentralizadorDestino.SelectedIndex = ItemSelecionado
            lblICMS.Text = ICMS
            lblIPI.Text = IPI
            lblPISCOFINS.Text = PISCOFINS
        Catch ex As Exception
            MsgBox("Mensagem do Sistema: " & ex.Message, MsgBoxStyle.Information, "MENSAGEM")
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
    End Sub
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Cancel just repeats the reset done by btnNovo.
    ''' </summary>
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnNovo_Click(sender, e)
    End Sub

    ''' <summary>
    ''' When the centralizer text is blank, either answer to the prompt ends the handler with the
    ''' inbox list empty.
    ''' </summary>
    Private Sub cmbCentralizadorDestino_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCentralizadorDestino.SelectedIndexChanged
        cmbCaixaEntradaDestino.Items.Clear()
        If cmbCentralizadorDestino.Text.Trim.Length = 0 Then
            If MsgBox("Nenhum Centralizador Selecionado. Tentar Novamente?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        Else
            Dim Conn As New OleDbConnection, ConnCEDE As New OleDbConnection
            Dim QCaixa As New OleDbCommand
            Dim RCaixa As OleDbDataReader
            Dim SQL As String

            Conn.ConnectionString = My.Settings.ConnectionStringDB2
            Try
                If Conn.State = ConnectionState.Closed Then Conn.Open()
                ' Unlike the centralizer query, this one does not filter inboxes by status or
                ' TSPED.
                SQL = " Select Nome, Identificacao from RFDCaixaEntrada" & " Where Centralizador = ?"
                ' Items are built as Nome-Identificacao. The text after the last hyphen is the
                ' identification.
                QCaixa.Parameters.AddWithValue("Centralizador", cmbCentralizadorDestino.Text.Trim.Substring(cmbCentralizadorDestino.Text.Trim.LastIndexOf("-") + 1))
                SQL += " Order By Nome"

                QCaixa.Connection = Conn
                QCaixa.CommandText = SQL
                RCaixa = QCaixa.ExecuteReader
                While RCaixa.Read
                    cmbCaixaEntradaDestino.Items.Add(RCaixa("Nome").ToString.Trim & "-" & RCaixa("Identificacao").ToString.Trim)
                End While
                RCaixa.Close()
            Catch ex As Exception
                MsgBox("Mensagem do Sistema: " & ex.Message, MsgBoxStyle.Information, "MENSAGEM")
            Finally
                If Conn.State = ConnectionState.Open Then Conn.Close()
            End Try
            ' An inbox is chosen automatically only when exactly one exists. Otherwise the
            ' selection is cleared, and Consistencia then makes the user pick one.
            If cmbCaixaEntradaDestino.Items.Count = 1 Then
                cmbCaixaEntradaDestino.SelectedIndex = 0
            Else
                cmbCaixaEntradaDestino.Text = ""
                cmbCaixaEntradaDestino.SelectedIndex = -1
            End If
        End If
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            If Not Consistencia() Then Exit Sub
            Dim CaixaEntrada As String = "", CentralizadorDestino As String = ""
            ' The public fields now hold the new values, while the labels keep the source values
            ' for the call below.
            ICMS = txtICMS.Text.Trim
            IPI = txtIPI.Text.Trim
            PISCOFINS = txtPISCOFINS.Text.Trim

            ' For "Caixa A-7", LastIndexOf returns 7 and Substring(8) gives "7". Text without a
            ' hyphen gives -1 and Substring(0), which is the whole text.
            CaixaEntrada = cmbCaixaEntradaDestino.Text.ToString.Substring(cmbCaixaEntradaDestino.Text.ToString.LastIndexOf("-") + 1)
            CentralizadorDestino = cmbCentralizadorDestino.Text.ToString.Substring(cmbCentralizadorDestino.Text.ToString.LastIndexOf("-") + 1)

            If MsgBox("Deseja copiar as Regras De Para desse Centralizador ?", MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.Yes Then
                Dim regra As New RegraDePara
                Dim result As Boolean
                ' The new values are passed first and the label values after them. A False result
                ' shows no message.
                result = regra.IncluirRegraDePara(CaixaEntrada, CentralizadorDestino, ICMS, IPI, PISCOFINS, lblICMS.Text, lblIPI.Text, lblPISCOFINS.Text)
                If (result) Then
                    MsgBox("Regras copiadas com sucesso!", MsgBoxStyle.Information, "MENSAGEM")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False at the first failed check, after showing its message. It returns True only
    ''' when both combos have a selection and at least one tax field is not blank.
    ''' </summary>
    Function Consistencia() As Boolean
        Consistencia = False
        If cmbCentralizadorDestino.SelectedIndex < 0 Then
            MsgBox("Selecione uma Centralizador !", MsgBoxStyle.Information, "MENSAGEM") : Exit Function
        End If
        If cmbCaixaEntradaDestino.SelectedIndex < 0 Then
            MsgBox("Selecione uma Caixa de Entrada !", MsgBoxStyle.Information, "MENSAGEM") : Exit Function
        End If
        If txtICMS.Text.Trim.Length = 0 And txtIPI.Text.Trim.Length = 0 And txtPISCOFINS.Text.Trim.Length = 0 Then
            MsgBox("Pelo menos um dos campos(ICMS, IPI, PISCOFINS)  deve estar preenchido !", MsgBoxStyle.Information, "MENSAGEM") : Exit Function
        End If
        Consistencia = True
    End Function

End Class
