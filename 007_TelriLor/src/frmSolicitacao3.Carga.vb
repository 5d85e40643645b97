' Sets up a form for listing requests. On load, the form binds the shared OleDb command to the
' database connection and fills the filter combo boxes with fixed choices. It then lists active
' centralizers that have an active entry box flagged PRD = 'S'. Unless the login is ADMSUP, that
' list is narrowed to the centralizers the login administers, and it can also be narrowed to a
' single preset centralizer. If the query adds nothing, the form warns the user and closes.
' Closing goes through SairSemSalvar, which asks for confirmation when any grid row is still
' marked for saving.
Imports TORROREXFuncoes
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Xml.XPath
Imports System.Security.Cryptography

Partial Public Class frmSolicitacao3
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnGerarPrilaVo As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Hidden at load whenever UsuarioLoginExecucaoFiscalAmigoCadProd is non-empty.
    ''' </summary>
    Friend WithEvents btnGerarPrilaVoEAN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkOcultarOBVOLIX As CheckBox

    ''' <summary>
    ''' When UsuarioLoginExecucaoFiscalAmigoCadProd is non-empty, the End statement stops the whole
    ''' process at once, not just this form.
    ''' </summary>
    Private Sub frmSolicitacao_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If UsuarioLoginExecucaoFiscalAmigoCadProd.Trim.Length <> 0 Then
            End
        End If

    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every later query depends on this order: set the connection string, attach the
        ' connection to cmd, then set the timeout (3600 seconds, one hour).
        Me.DB.ConnectionString = ConnectionStringDB2
        cmd.Connection = DB
        cmd.CommandTimeout = 3600

        cmbFiltro.Items.Clear()
        cmbFiltro.Items.Add("<sem filtro>")
        cmbFiltro.Items.Add("EANs Existentes Coleção")
        cmbFiltro.Items.Add("EANs Não Existentes Coleção")
        cmbFiltro.Items.Add("Produtos Não EANs")
        cmbFiltro.SelectedIndex = 0

        cmbStatus.Items.Clear()
        cmbStatus.Items.Add("P-Pendentes")
        cmbStatus.Items.Add("S-StartUp")
        cmbStatus.Items.Add("L-Lote.WS")
        cmbStatus.Items.Add("R-Falta UF")
        cmbStatus.Items.Add("C-Classificados")
        cmbStatus.Items.Add("N-Não Localizados")
        cmbStatus.Items.Add("X-Reclassificar")
        cmbStatus.Items.Add("A-Atendidos")
        cmbStatus.Items.Add("<todos>")
        cmbStatus.SelectedIndex = 0

        cmbData.Items.Clear()
        cmbData.Items.Add("<sem filtro>")
        cmbData.Items.Add("Data de Solicitação")
        cmbData.Items.Add("Data de Atendimento")
        cmbData.SelectedIndex = 0

        cmbFiltroDetalhes.Items.Add("<sem filtro>")
        cmbFiltroDetalhes.Items.Add("EAN")
        cmbFiltroDetalhes.Items.Add("NCM")
        cmbFiltroDetalhes.Items.Add("Descricao")
        cmbFiltroDetalhes.Items.Add("PLU")
        cmbFiltroDetalhes.Items.Add("PrilaVoEAN")
        cmbFiltroDetalhes.Items.Add("Usuario Atendimento")
        cmbFiltroDetalhes.Items.Add("Usuario Solicitante")

        cmbFiltroDetalhes.SelectedIndex = 0

        cmbTipoItem.Items.Clear()
        cmbTipoItem.Items.Add("<todos>")
        cmbTipoItem.Items.Add("00-Mercadoria para Revenda")
        cmbTipoItem.Items.Add("01-Matéria-Prima")
        cmbTipoItem.Items.Add("02-Embalagem")
        cmbTipoItem.Items.Add("03-Produto em Processo")
        cmbTipoItem.Items.Add("04-Produto Acabado")
        cmbTipoItem.Items.Add("05-Subproduto")
        cmbTipoItem.Items.Add("06-Produto Intermediário")
        cmbTipoItem.Items.Add("07-Material de Uso e Consumo")
        cmbTipoItem.Items.Add("08-Ativo Imobilizado")
        cmbTipoItem.Items.Add("09-Serviços")
        cmbTipoItem.Items.Add("10-OUTROS INSUMOS")
        cmbTipoItem.Items.Add("99-OUTRAS")
        cmbTipoItem.SelectedIndex = 0

        ' Both dates start on the current date and time, so the initial range is a single day.
        txtDe.Value = Now()
        txtAte.Value = txtDe.Value

        If UsuarioLoginExecucaoFiscalAmigoCadProd.Trim.Length <> 0 Then
            btnGerarPrilaVoEAN.Visible = False
        End If

        cmbCentralizador.Items.Clear()
        cmbCentralizador.Items.Add("<todos>")
        cmbCentralizador.Items.Add("<IMPOSTOCERTO>")
        cmbCentralizador.Items.Add("<EANsINVALIDOS>")

        ' Runs the status handler directly, so the default P-Pendentes selection is processed
        ' before the centralizer list is filled.
        Call cmbStatus_SelectedIndexChanged(sender, e)

        Dim rsCentralizador As OleDbDataReader
        Dim Sql As String = ""
        If Me.DB.State = ConnectionState.Closed Then Me.DB.Open()

        ' cmd is shared across the form, so leftover parameters are cleared first. OleDb binds the
        ' ? placeholders by position, so CPF must be added before Centralizador, matching their
        ' order in the SQL.
        cmd.Parameters.Clear()
        Sql = "SELECT"
        Sql = Sql & " c.Identificacao, c.Nome"
        Sql = Sql & " FROM TORROREXCentralizador c (NOLOCK)"
        Sql = Sql & " where c.Status = 'A'"
        Sql = Sql & " and exists (select 1 from TORROREXCaixaEntrada e (NOLOCK) "
        Sql = Sql & " where e.Centralizador = c.Identificacao"
        Sql = Sql & " and e.Status = 'A'"
        Sql = Sql & " and e.PRD = 'S' )"
        ' Both sides are upper-cased, so the ADMSUP check ignores case. Only that login skips the
        ' per-CPF admin filter.
        If My.Settings.UsuarioLogin.ToUpper <> "ADMSUP".ToUpper Then
            Sql = Sql & " and exists (select 1 from TORROREXUsuariosAdminCentralizadores a (nolock)"
            Sql = Sql & " where a.centralizador = c.Identificacao"
            Sql = Sql & " and a.CPF = ?)"
            cmd.Parameters.AddWithValue("@CPF", My.Settings.UsuarioLogin.Trim())
        End If
        If CentralizadorExecucaoFiscalAmigoCadProd.Trim.Length <> 0 Then
            Sql = Sql & " AND c.Identificacao = ?"
            cmd.Parameters.AddWithValue("@Centralizador", CentralizadorExecucaoFiscalAmigoCadProd)
        End If
        Sql = Sql & " ORDER BY Nome ASC"
        cmd.CommandText = Sql
        rsCentralizador = cmd.ExecuteReader()
        Do While rsCentralizador.Read()
            ' The name is padded with spaces and cut to 35 characters, then the identifier follows
            ' after a pipe. For example, "Loja" becomes "Loja" plus 31 spaces, then "|", then the
            ' id, so the identifier always starts at character 37.
            cmbCentralizador.Items.Add(Mid(rsCentralizador.Item("Nome").ToString().Trim() & Space(35), 1, 35) & "|" & rsCentralizador.Item("Identificacao").ToString().Trim())
        Loop
        rsCentralizador.Close()
        cmd.Parameters.Clear()

        ' The three fixed entries are always present, so a count of 3 means the query returned no
        ' centralizer for this login.
        If cmbCentralizador.Items.Count = 3 Then
            MsgBox("ATENÇÂO: Seu usuario Não tem Permissão de ADMIN para Nenhum Centralizador." & vbCrLf & vbCrLf & _
                   "Funcionalidade Indisponível!", MsgBoxStyle.Critical, "MENSAGEM")

            Call btnSair_Click(sender, e)
            Exit Sub

        Else
            If cmbCentralizador.Items.Count <> 0 Then
                cmbCentralizador.SelectedIndex = 0
            End If

            ToolTip1.SetToolTip(chkClientesDesativados, "Vizualizar Solicitaçãoes de Clientes/Contratos Cancelados ou Desativados")
        End If

    End Sub

    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.Click

        ' Stays open when SairSemSalvar returns False, meaning the user declined to leave.
        If Not Me.SairSemSalvar Then Exit Sub

        Me.Close()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Starts as True and prompts at most once, at the first row whose Salvar cell is "SIM".
    ''' Answering No returns False, and any other answer returns True. Any exception, such as a
    ''' missing Salvar column, is swallowed, so the result stays True.
    ''' </summary>
    Public Function SairSemSalvar() As Boolean

        SairSemSalvar = True

        Try
            For Number As Integer = 0 To DataGridView1.Rows.Count - 1
                ' Convert.ToString turns an empty cell (Nothing) into an empty string, so such
                ' rows never match "SIM".
                If Convert.ToString(DataGridView1.Rows(Number).Cells("Salvar").Value) = "SIM" Then
                    If MsgBox("Existem Atribuições de Referenciais ainda não Salvas!" & vbNewLine & "Deseja realmente Sair sem Salvar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "ATENÇÃO!") = vbNo Then
                        Return False
                    Else
                        Return True
                    End If
                End If
            Next
        Catch ex As Exception
            'erros
        End Try

    End Function

End Class
