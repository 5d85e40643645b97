''' <summary>
''' The equipment of an inbox (ECF or SAT) kept in the centralizer's base: the inbox's rows of
''' Tabela (ColunaCaixa = Identificacao) are shown in the grid, to be added, changed or deleted and
''' saved; the interventor (the accountant office that registers them) is shown on top. frm02E
''' (ECF) and frmCadSAT (SAT) say which table and columns.
''' </summary>
Public Class frmCadEquipamento
    Inherits System.Windows.Forms.Form

    Public Identificacao As String = ""
    Public RazaoSocial As String = ""

    Friend WithEvents lblInterventor As Label
    Friend WithEvents lblNomeInterventor As Label
    Friend WithEvents lblCaixaEntrada As Label
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents btnSalvar As Button
    Friend WithEvents btnSair As Button

    Protected Tabela As String = ""
    Protected ColunaCaixa As String = ""
    Protected Colunas() As String = {}

    Private Adaptador As OleDb.OleDbDataAdapter
    Private Dados As DataTable

    Public Sub New()
        lblInterventor = New Label With {.Name = "lblInterventor", .AutoSize = True, .Location = New Point(12, 9)}
        lblNomeInterventor = New Label With {.Name = "lblNomeInterventor", .AutoSize = True, .Location = New Point(160, 9)}
        lblCaixaEntrada = New Label With {.Name = "lblCaixaEntrada", .AutoSize = True, .Location = New Point(12, 30)}
        DataGridView1 = New DataGridView With {.Name = "DataGridView1", .Location = New Point(12, 55), .Size = New Size(560, 300),
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
        btnSalvar = New Button With {.Name = "btnSalvar", .Text = "Salvar", .Location = New Point(416, 365), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
        btnSair = New Button With {.Name = "btnSair", .Text = "Sair", .Location = New Point(497, 365), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
        Controls.AddRange(New Control() {lblInterventor, lblNomeInterventor, lblCaixaEntrada, DataGridView1, btnSalvar, btnSair})
        ClientSize = New Size(584, 400)
        StartPosition = FormStartPosition.CenterParent
        CancelButton = btnSair
    End Sub

    Private Sub frmCadEquipamento_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblCaixaEntrada.Text = "Caixa de Entrada: " & Identificacao & " - " & RazaoSocial
        Try
            Pesquisar()
        Catch ex As Exception
            MsgBox("Erro ao Consultar os Equipamentos: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub Pesquisar()
        Dim Comando As New OleDb.OleDbCommand("select " & ColunaCaixa & ", " & String.Join(", ", Colunas) & " from " & Tabela & " where " & ColunaCaixa & " = ? order by " & Colunas(0),
                                        New OleDb.OleDbConnection(My.Settings.ConnectionStringDB))
        Comando.Parameters.AddWithValue("@CaixaEntrada", Identificacao.Trim)
        Adaptador = New OleDb.OleDbDataAdapter(Comando)
        Dim Construtor As New OleDb.OleDbCommandBuilder(Adaptador)
        Dados = New DataTable(Tabela)
        Adaptador.Fill(Dados)
        Dados.Columns(ColunaCaixa).DefaultValue = Identificacao.Trim
        DataGridView1.DataSource = Dados
        DataGridView1.Columns(ColunaCaixa).Visible = False
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        If Dados Is Nothing Then Exit Sub
        DataGridView1.EndEdit()
        Try
            Adaptador.Update(Dados)
            MsgBox("Equipamentos Gravados", MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As Exception
            MsgBox("Erro ao Gravar os Equipamentos: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class

''' <summary>The ECF of the inbox (RFDCaixaEntradaEquipamentos, read with the files in MovimentoNFE).</summary>
Public Class frm02E
    Inherits frmCadEquipamento
    Public Sub New()
        MyBase.New()
        Text = "Associar ECF à Caixa de Entrada"
        Tabela = "RFDCaixaEntradaEquipamentos"
        ColunaCaixa = "Identificacao"
        Colunas = New String() {"NroFabricacao", "CodigoLocal"}
    End Sub
End Class

''' <summary>The SAT of the inbox (RFDCaixaEntradaEquipamentoSAT, read by ArquivoSAT and the SAT situational view).</summary>
Public Class frmCadSAT
    Inherits frmCadEquipamento
    Public Sub New()
        MyBase.New()
        Text = "Associar SAT à Caixa de Entrada"
        Tabela = "RFDCaixaEntradaEquipamentoSAT"
        ColunaCaixa = "CaixaEntrada"
        Colunas = New String() {"nserieSAT", "CodigoLocal", "ativo"}
    End Sub
End Class
