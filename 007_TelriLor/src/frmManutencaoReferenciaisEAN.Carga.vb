' A maintenance form for assigning referentials to EANs. On load it binds the shared connection
' and command, shows the earliest open change and fills the filter combos. On its first activation
' it can take a field and value from a dashboard, preset the filters and run the query. Closing
' asks for confirmation while any grid row is still marked for saving. AjustaOpcoes turns batch
' assignment and saving on or off to match the chosen origin and filter.
Option Explicit On

Imports System
Imports System.Data
Imports System.Math
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Threading.Thread
Imports Microsoft.Win32
Imports TORROREXFuncoes
Imports TORROREXFuncoes.VariaveisGlobais
Imports TORROREXFuncoes.CapturaPrecos

Partial Public Class frmManutencaoReferenciaisEAN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The body runs only while PrimeiroActivate is True and then clears it, so activations after
    ''' the first return at once.
    ''' </summary>
    Private Sub frmManutencaoReferenciaisEAN_Activated(sender As System.Object, e As System.EventArgs) Handles Me.Activated

        'Se Já Carregou o Form Então Sai
        If PrimeiroActivate = False Then
            Exit Sub
        Else
            PrimeiroActivate = False
        End If

        ' With no dashboard field, the method returns before btnConsultar_Click, so no query runs
        ' automatically.
        If DashboardCampo.Trim.Length = 0 Then Exit Sub

        If DashboardCampo = "lblA_Sem" Then
            cmbFiltroDetalhes.SelectedIndex = cmbFiltroDetalhes.FindString("TOP")
            ' The dashboard sends the TOP count: no detail field is named "TOP", so none is
            ' chosen, and the count goes to the TOP box. Val keeps only the leading number, so
            ' "12abc" becomes 12 and non-numeric text becomes 0.
            txtTOP.Text = Val(DashboardFiltroEAN.Trim)
        End If

        ' In request mode the filters are locked to existing referentials searched by description,
        ' with the dashboard value as the search text. The return values are cleared, and Retornar
        ' replaces Salvar.
        If DashboardCampo = "Solicitacao" Then

            cmbFiltros.SelectedIndex = cmbFiltros.FindString("2-EANs que já possuem referencial")
            cmbFiltroDetalhes.SelectedIndex = cmbFiltroDetalhes.FindString("Descricao")
            cmbFiltroDetalhes.Enabled = False
            cmbFiltroOrigem.SelectedIndex = cmbFiltroOrigem.FindString("1-Indústria")
            cmbFiltroOrigem.Enabled = True
            txtFiltroValor.Text = DashboardFiltroEAN.Trim
            SolicitacaoRetornoNCM = ""
            SolicitacaoRetornoProdutoReferencialSPED = ""
            btnRetornar.Visible = True
            sepRetornar.Visible = btnRetornar.Visible
            btnSalvar.Visible = False

        End If

        ' This runs the query for any non-empty dashboard field, including values other than the
        ' two handled above.
        btnConsultar_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Takes the earliest change that has no closing time. An aggregate with no GROUP BY returns
    ''' one row even when nothing matches; its NULL gives an empty string, so the label stays blank.
    ''' </summary>
    Private Sub AtualizaGMUDAberta()

        Dim rst As OleDbDataReader
        Dim sql As String = ""

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            lblMudanca.Text = ""
            sql = "select Mudanca = min(Mudanca)" & _
                  " from EFDMotivosMudancaCadastro with (NOLOCK)"
            sql += " where DataHoraFechamento is null"
            cmd.CommandText = sql
            rst = cmd.ExecuteReader()
            If rst.Read Then
                If rst.Item("Mudanca").ToString.Trim.Length <> 0 Then
                    ' The value is formatted as day/month/year plus hours and minutes.
                    lblMudanca.Text = Format(rst.Item("Mudanca"), "dd/MM/yyyy HH:mm")
                End If
            End If
            rst.Close()

        Catch exDB As OleDbException
            MsgBox("Erro No Banco de Dados: " & exDB.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            ' The connection is closed on success and on error alike, so other methods can open it
            ' again from the closed state.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The connection and command are set up before AtualizaGMUDAberta, which uses both. The
    ''' 120-second timeout applies to every later query made through cmd.
    ''' </summary>
    Private Sub Form_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        DB.ConnectionString = ConnectionStringDB2
        cmd.Connection = DB
        cmd.CommandTimeout = 120

        AtualizaGMUDAberta()

        cmbAndOr.Items.Clear()
        cmbAndOr.Items.Add("")
        cmbAndOr.Items.Add("E")
        cmbAndOr.Items.Add("OU")
        cmbAndOr.SelectedIndex = 0

        cmbFiltroOrigem.Items.Clear()
        cmbFiltroOrigem.Items.Add("1-Indústria")
        cmbFiltroOrigem.Items.Add("3-Status Indústria")
        cmbFiltroOrigem.Items.Add("4-Indústria + Status Indústria")
        ' FindString matches by prefix, so the default origin is the combined "4" option.
        cmbFiltroOrigem.SelectedIndex = cmbFiltroOrigem.FindString("4-Indústria + Status Indústria")


        cmbFiltros.Items.Clear()
        cmbFiltros.Items.Add("1-EANs ainda sem referenciais")
        cmbFiltros.Items.Add("2-EANs que já possuem referencial")
        cmbFiltros.Items.Add("3-NCMs alterados por XML")
        cmbFiltros.Items.Add("4-Simples Consulta")
        cmbFiltros.Items.Add("5-NCMs Inexistentes")
        cmbFiltros.Items.Add("7-EAN c/ Referencial Não Mais Existentes")
        cmbFiltros.SelectedIndex = 0

        cmbFiltroDetalhes.Items.Clear()
        cmbFiltroDetalhes.Items.Add("")
        cmbFiltroDetalhes.Items.Add("EAN")
        cmbFiltroDetalhes.Items.Add("NCM")
        cmbFiltroDetalhes.Items.Add("ProdutoReferencialSPED")
        cmbFiltroDetalhes.Items.Add("Descricao")
        cmbFiltroDetalhes.Items.Add("Cx Entrada Na Solic =")
        cmbFiltroDetalhes.Items.Add("Cx Entrada Na Solic <>")
        cmbFiltroDetalhes.Items.Add("Cx Entrada Origem =")
        cmbFiltroDetalhes.Items.Add("Cx Entrada Origem <>")
        cmbFiltroDetalhes.Items.Add("Medicamentos")
        cmbFiltroDetalhes.Items.Add("Imposto Certo")

        ' The filter-change logic is invoked directly so that controls depending on the filter
        ' match the initial selection.
        cmbFiltros_SelectedIndexChanged(cmbFiltros, e)

        ' Retornar starts hidden. The Activated handler, which runs after Load, shows it only in
        ' request mode.
        btnRetornar.Visible = False
        sepRetornar.Visible = btnRetornar.Visible

    End Sub

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click

        ' When BotaoRetornar is True the form closes without checking for unsaved rows.
        If BotaoRetornar = False Then
            If SairSemSalvar() = False Then Exit Sub
        End If

        Me.Close()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Returns True unless the user answers No. Only the first row whose Salvar cell is "SIM"
    ''' prompts, so the question is asked at most once. An empty grid, or any exception, leaves the
    ''' result True.
    ''' </summary>
    Public Function SairSemSalvar() As Boolean

        SairSemSalvar = True

        Try
            Dim Linha As Integer
            For Linha = 0 To dgvEAN.Rows.Count - 1
                If dgvEAN.Rows(Linha).Cells("Salvar").Value = "SIM" Then
                    If MsgBox("Existem Atribuições de Referenciais ainda não Salvas!" & vbCrLf & "Deseja realmente Sair sem Salvar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENÇÃO!") = MsgBoxResult.No Then
                        SairSemSalvar = False
                    Else
                        SairSemSalvar = True
                    End If
                    Exit For
                End If
            Next

        Catch ex As Exception
        End Try

    End Function

    Private Sub AjustaOpcoes()
        ' Only the first character of the origin decides the outcome. For example, "3-Status
        ' Indústria" gives "3", which disables both buttons. "4-Simples Consulta" disables them
        ' whatever the origin. The warning is skipped when the filter is empty or set to simple
        ' consultation.
        If (Mid(cmbFiltroOrigem.Text, 1, 1) <> "1" And Mid(cmbFiltroOrigem.Text, 1, 1) <> "4") Or (cmbFiltros.Text = "4-Simples Consulta") Then
            btnAtribuicaoReferencialLote.Enabled = False
            btnSalvar.Enabled = False
            If cmbFiltros.Text.Trim.Length <> 0 And cmbFiltros.Text <> "4-Simples Consulta" Then MsgBox("Atribuição Não é Possível sem a Opção '4-Indústria + Status Indústria'", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
        Else
            btnAtribuicaoReferencialLote.Enabled = True
            btnSalvar.Enabled = True
        End If
    End Sub

End Class
