' Fills the selection lists for comparing revisions when the form opens. It reads active
' centralizers that have active PRD inbox entries, keeping only those a non-supervisor user
' administers, and adds them to both centralizer combos. If none qualify, it warns and closes the
' form. Otherwise it preselects the blank entries and fills the state, tax regime and activity
' combos.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class frmComparativoRevisao
    Inherits System.Windows.Forms.Form

    'Variaves Referente a Tabela TORROREXCentralizador

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The connection and command are set up again on each load, with a 120-second command
        ' timeout.
        DB.ConnectionString = ConnectionStringDB2  'Efetua a String de conexão com Banco de Dados
        cmd.Connection = DB
        cmd.CommandTimeout = 120


        Panel1.Visible = False

        '//////////// AQUI MONTA OS ITENS PARA PROCESSAR O COMPARATIVO ENTRE TABELAS/////////////////////////////////
        cmbCentralizadorPlanilha.Items.Clear()
        ' The blank entry plus the fixed marker give each combo two items before the query runs.
        cmbCentralizadorPlanilha.Items.Add("")
        cmbCentralizadorPlanilha.Items.Add("<COMERCIAL>")

        cmbCentralizadorFornecedor.Items.Clear()
        cmbCentralizadorFornecedor.Items.Add("")
        cmbCentralizadorFornecedor.Items.Add("<COLECAO>")

        Dim Reader As OleDbDataReader
        Dim strSQL As String = ""
        Try

            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            strSQL = "SELECT"
            strSQL += " c.Identificacao, c.Nome"
            strSQL += " FROM TORROREXCentralizador c (NOLOCK)"
            strSQL += " where c.Status = 'A'"
            strSQL += " and exists (select 1 from TORROREXCaixaEntrada e (NOLOCK) "
            strSQL += " where e.Centralizador = c.Identificacao"
            strSQL += " and e.Status = 'A'"
            strSQL += " and e.PRD = 'S' )"
            ' The check ignores case. Any user other than SUPERVISOR only sees centralizers linked
            ' to their login in the admin table.
            If My.Settings.UsuarioLogin.ToUpper <> "SUPERVISOR".ToUpper Then
                strSQL += " and exists (select 1 from TORROREXUsuariosAdminCentralizadores a (nolock)"
                strSQL += " where a.centralizador = c.Identificacao"
                strSQL += " and a.CPF = ?)"
                ' OleDb binds parameters by position to the ?, so the name given here is not used
                ' for matching.
                cmd.Parameters.AddWithValue("@CPF", My.Settings.UsuarioLogin.Trim)
            End If
            strSQL += " ORDER BY Nome ASC"
            cmd.CommandText = strSQL
            Reader = cmd.ExecuteReader
            While Reader.Read
                ' LISTA TODOS OS CENTRALIZADORES, MENOS AS DESENVOLVIMENTO
                cmbCentralizadorPlanilha.Items.Add(Mid(Reader("Nome").ToString.Trim & Space(35), 1, 35) & "|" & Reader("Identificacao").ToString.Trim)
                ' The name is padded and cut to 35 characters, then "|" and the id are added. For
                ' example, "ABC" becomes ABC plus 32 spaces, then "|", then the id.
                cmbCentralizadorFornecedor.Items.Add(Mid(Reader("Nome").ToString.Trim & Space(35), 1, 35) & "|" & Reader("Identificacao").ToString.Trim)
            End While
            Reader.Close()
            ' A count of two means the query added no rows.
            If Me.cmbCentralizadorPlanilha.Items.Count = 2 Then
                MsgBox("ATENÇÂO: Seu usuario Não tem Permissão de ADMIN para Nenhum Centralizador." & vbCrLf &
                       vbCrLf & "Funcionalidade Indisponível!", MsgBoxStyle.Critical, "MENSAGEM")   'Mensagem de erro

                ' Returning here skips the combo setup below.
                btnSair_Click(sender, e)
                Return
            End If

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO") 'Mensagem de erro
            Return
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO") 'Mensagem de erro
            Return
        Finally
            ' Finally runs even on Return, so the parameters are cleared and the connection is
            ' closed on every path.
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        ' Index 0 is the blank entry.
        If cmbCentralizadorPlanilha.Items.Count <> 0 Then cmbCentralizadorPlanilha.SelectedIndex = 0
        If cmbCentralizadorFornecedor.Items.Count <> 0 Then cmbCentralizadorFornecedor.SelectedIndex = 0
        Funcoes.CriaComboUF(Me.cmbUF, True)
        cmbUF.SelectedIndex = 0

        cmbRegimeTributario.Items.Clear()
        cmbRegimeTributario.Items.Add("")
        cmbRegimeTributario.Items.Add("1-Não Cumulativo")
        cmbRegimeTributario.Items.Add("2-Cumulativo")
        cmbRegimeTributario.SelectedIndex = 0

        cmbIndAtiv.Items.Clear()
        cmbIndAtiv.Items.Add("")
        cmbIndAtiv.Items.Add("0-Industrial ou Equiparado a Industria")
        cmbIndAtiv.Items.Add("1-Comércio Varejo")
        cmbIndAtiv.Items.Add("2-Comércio Atacado")
        cmbIndAtiv.SelectedIndex = 0

    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
        ' The form is disposed right after it is closed.
        Dispose()
    End Sub

End Class
