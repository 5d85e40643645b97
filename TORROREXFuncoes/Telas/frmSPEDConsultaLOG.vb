''' <summary>
''' Consulta do LOG das operações: o das alterações do cadastro de usuários (OrigemConsulta
''' "GFE_CADUSU", TORROREXUsuariosAdmin_LogAlteracao da base MYGASGER) ou o das importações,
''' exclusões e marcações de documentos no SPED (Buffer_C100_LogAlteracao da base SPED), filtrado
''' pela caixa de entrada, emitente, modelo, produto e usuários dados. GravarLogBuffer_C100 grava
''' nesse LOG a operação feita no documento dos campos da tela.
''' </summary>
Public Class frmSPEDConsultaLOG

    Private ReadOnly ConnectionStringDB2 As String = ""
    Private ReadOnly ConnectionStringDB As String = ""
    Private ReadOnly ConnectionStringSPED As String = ""

    Public CaixaEntrada As String = ""
    Public OrigemConsulta As String = ""
    Public TipoDocumento As String = ""
    Public CNPJCPFEmitente As String = ""
    Public ProdutoEmitente As String = ""
    Public Serie As String = ""
    Public Numero As String = ""
    Public Usuario As String = ""
    Public IND_OPER As String = ""
    Public Ano As String = ""
    Public Mes As String = ""
    Public ListaUsuarios As String = ""
    Public TSPED As String = "N"

    Public Sub New(ByVal ConnectionStringDB2 As String, ByVal ConnectionStringDB As String, ByVal ConnectionStringSPED As String)
        InitializeComponent()
        Me.ConnectionStringDB2 = If(ConnectionStringDB2, "")
        Me.ConnectionStringDB = If(ConnectionStringDB, "")
        Me.ConnectionStringSPED = If(ConnectionStringSPED, "")
    End Sub

    ''' <summary>A base do LOG dos documentos: a do SPED, ou a do centralizador quando não foi dada.</summary>
    Private ReadOnly Property ConexaoSPED As String
        Get
            If ConnectionStringSPED.Trim.Length <> 0 Then Return ConnectionStringSPED
            Return ConnectionStringDB
        End Get
    End Property

    ''' <summary>O texto gravado no LOG para cada operação.</summary>
    Public Shared Function DescricaoOperacao(ByVal Acao As String) As String
        Select Case If(Acao, "").Trim.ToUpper
            Case "M" : Return "NOTA MARCADA PARA IMPORTAÇÃO NO SPED"
            Case Else : Return If(Acao, "").Trim
        End Select
    End Function

    ''' <summary>Grava no LOG do SPED a operação Acao feita no documento dos campos da tela, pelo usuário da tela.</summary>
    Public Sub GravarLogBuffer_C100(ByVal Acao As String)
        AcessoBanco.Executar(ConexaoSPED,
            "INSERT INTO Buffer_C100_LogAlteracao (Usuario, DataHora, Ano, Mes, IND_OPER, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, CaixaEntrada, CamposSalvos)" &
            " VALUES (?, GETDATE(), ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
            Usuario.Trim, Ano.Trim, Mes.Trim, IND_OPER.Trim, CNPJCPFEmitente.Trim, TipoDocumento.Trim, "", Serie.Trim, Numero.Trim, CaixaEntrada.Trim,
            DescricaoOperacao(Acao) & " - SÉRIE " & Serie.Trim & " NÚMERO " & Numero.Trim)
    End Sub

    ''' <summary>A consulta do LOG desta origem no período dado; os valores dos "?" vão em Valores.</summary>
    Public Function MontaConsulta(ByVal DataDe As Date, ByVal DataAte As Date, ByVal Valores As List(Of Object)) As String
        Valores.Clear()
        Dim SQL As String
        If OrigemConsulta = "GFE_CADUSU" Then
            SQL = "SELECT DataHora, CPF, Operacao, UsuarioAcao, Centralizador, CaixaEntrada, LogSQL FROM TORROREXUsuariosAdmin_LogAlteracao (NOLOCK)" &
                  " WHERE DataHora >= ? AND DataHora < ?"
            Valores.Add(DataDe.Date) : Valores.Add(DataAte.Date.AddDays(1))
        Else
            SQL = "SELECT DataHora, Usuario, Ano, Mes, IND_OPER, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, CaixaEntrada, CamposSalvos FROM Buffer_C100_LogAlteracao (NOLOCK)" &
                  " WHERE DataHora >= ? AND DataHora < ?"
            Valores.Add(DataDe.Date) : Valores.Add(DataAte.Date.AddDays(1))
            If CaixaEntrada.Trim.Length <> 0 Then
                SQL &= " AND CaixaEntrada = ?" : Valores.Add(CaixaEntrada.Trim)
            End If
            If CNPJCPFEmitente.Trim.Length <> 0 Then
                SQL &= " AND COD_PART = ?" : Valores.Add(CNPJCPFEmitente.Trim)
            End If
            If TipoDocumento.Trim.Length <> 0 Then
                SQL &= " AND COD_MOD = ?" : Valores.Add(TipoDocumento.Trim)
            End If
            If ProdutoEmitente.Trim.Length <> 0 Then
                SQL &= " AND CamposSalvos LIKE ?" : Valores.Add("%" & ProdutoEmitente.Trim & "%")
            End If
            Dim Usuarios As String() = ListaUsuarios.Split("|"c).Select(Function(u) u.Trim).Where(Function(u) u.Length <> 0).ToArray
            If Usuarios.Length <> 0 Then
                SQL &= " AND Usuario IN (" & String.Join(", ", Usuarios.Select(Function(u) "?")) & ")"
                Valores.AddRange(Usuarios)
            End If
        End If
        Return SQL & " ORDER BY DataHora DESC"
    End Function

    Private Sub frmSPEDConsultaLOG_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        txtDe.Text = Format(Today.AddDays(-30), "dd/MM/yyyy")
        txtAte.Text = Format(Today, "dd/MM/yyyy")
        If OrigemConsulta = "GFE_CADUSU" Then Me.Text = "Consulta LOG do Cadastro de Usuários"
    End Sub

    Private Sub frmSPEDConsultaLOG_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If If(OrigemConsulta = "GFE_CADUSU", ConnectionStringDB2, ConexaoSPED).Trim.Length <> 0 Then Pesquisar()
    End Sub

    Private Sub Pesquisar()
        Dim De, Ate As Date
        If Not Date.TryParseExact(txtDe.Text.Trim, "dd/MM/yyyy", Nothing, Globalization.DateTimeStyles.None, De) _
           OrElse Not Date.TryParseExact(txtAte.Text.Trim, "dd/MM/yyyy", Nothing, Globalization.DateTimeStyles.None, Ate) Then
            MsgBox("Período Inválido (dd/mm/aaaa)", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Try
            Dim Valores As New List(Of Object)
            Dim SQL As String = MontaConsulta(De, Ate, Valores)
            DataGridView1.DataSource = AcessoBanco.Consultar(If(OrigemConsulta = "GFE_CADUSU", ConnectionStringDB2, ConexaoSPED), SQL, Valores.ToArray)
        Catch ex As Exception
            MsgBox("Erro ao Consultar o LOG: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        Pesquisar()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
