''' <summary>
''' Details of a CPRB figure of RFDP100Nova: the documents behind gross revenue (Origem
''' "RECEITABRUTA"), revenue per activity ("RECEITAATIVIDADE") or exclusions ("EXCLUSOES") of the
''' month, for one activity code or, when Cod_Atividade is empty, for all of them.
''' </summary>
Public Class RFDP100Detalhes
    Inherits Form

    Public Origem As String = ""
    Public ConnectionStringSPED As String = ""
    Public CaixaEntrada As String = ""
    Public Ano As String = ""
    Public Mes As String = ""
    Public TSPED As String = ""
    Public Cod_Atividade As String = ""

    Friend WithEvents dgDetalhes As New DataGridView
    Friend WithEvents lblTotal As New Label

    Public Sub New()
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Size = New Size(900, 500)

        dgDetalhes.Dock = DockStyle.Fill
        dgDetalhes.ReadOnly = True
        dgDetalhes.AllowUserToAddRows = False
        dgDetalhes.AllowUserToDeleteRows = False
        dgDetalhes.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        lblTotal.Dock = DockStyle.Bottom
        lblTotal.TextAlign = ContentAlignment.MiddleRight

        Me.Controls.Add(dgDetalhes)
        Me.Controls.Add(lblTotal)
    End Sub

    ''' <summary>Window title of each origin.</summary>
    Public Shared Function Titulo(ByVal Origem As String) As String
        Select Case Origem
            Case "RECEITABRUTA" : Return "Detalhes da Receita Bruta Total"
            Case "RECEITAATIVIDADE" : Return "Detalhes da Receita Bruta por Atividade"
            Case "EXCLUSOES" : Return "Detalhes das Exclusões da Receita Bruta"
        End Select
        Return "Detalhes"
    End Function

    ''' <summary>The activity code is the first 8 characters of the combo line.</summary>
    Public Shared Function CodigoAtividade(ByVal Cod_Atividade As String) As String
        Return Mid(Cod_Atividade.Trim, 1, 8)
    End Function

    Private Sub RFDP100Detalhes_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = Titulo(Origem) & " - " & Mes & "/" & Ano
        If ConnectionStringSPED.Trim.Length = 0 Then Exit Sub

        Dim SQL As String = "SELECT * FROM P100Detalhes (nolock) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND Origem = ?"
        If CodigoAtividade(Cod_Atividade).Length > 0 Then SQL &= " AND COD_ATIV_ECON = ?"

        Dim Tabela As New DataTable
        Try
            Using DB As New OleDb.OleDbConnection(ConnectionStringSPED)
                Using cmd As New OleDb.OleDbCommand(SQL, DB)
                    cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
                    cmd.Parameters.AddWithValue("@Ano", Ano)
                    cmd.Parameters.AddWithValue("@Mes", Mes)
                    cmd.Parameters.AddWithValue("@Origem", Origem)
                    If CodigoAtividade(Cod_Atividade).Length > 0 Then cmd.Parameters.AddWithValue("@COD_ATIV_ECON", CodigoAtividade(Cod_Atividade))
                    Using da As New OleDb.OleDbDataAdapter(cmd)
                        da.Fill(Tabela)
                    End Using
                End Using
            End Using
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

        dgDetalhes.DataSource = Tabela
        lblTotal.Text = Tabela.Rows.Count & " registro(s)"
    End Sub

End Class
