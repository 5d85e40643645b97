''' <summary>
''' Manutenção do cadastro de produtos da caixa de entrada, aberta pelo menu principal
''' (btnManutCadProd): a pesquisa, inclusão, alteração e exclusão são as do cadastro de produtos da
''' biblioteca; esta tela leva a ele as permissões e conexões da sessão e acrescenta a importação
''' do inventário (registro H010) de um arquivo do PVA para a grade de baixo (Diversos.ImportarArquivoPVA).
''' </summary>
Public Class frmCadProd

    Public WorkStation As String = ""
    Public IndAtivSPEDFederal As String = ""
    Public RegimeTributario As String = ""
    Public PLUEspecifico As String = ""

    Public Property UFCaixaEntrada() As String
        Get
            Return CaixaEntradaUF
        End Get
        Set(ByVal value As String)
            CaixaEntradaUF = value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmCadProd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        MySettingsDigitarProdutoRelacionado = My.Settings.DigitarProdutoRelacionado
        MySettingsPermSincronizacaoCad = My.Settings.PermSincronizacaoCad
        MySettingsUsuarioLogin = Diversos.UsuarioLogin
        MySettingsIDCentralizador = Diversos.IDCentralizador
        MySettingsNomeCentralizador = Diversos.NomeCentralizador
        MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        MySettingsPermCadastroProdutos = My.Settings.PermCadastroProdutos
        MySettingsPerfilUsuario = Diversos.PerfilUsuario
        MySettingsValidaNCM = My.Settings.ValidaNCM
        If ValorFiltro.Length = 0 AndAlso PLUEspecifico.Trim.Length <> 0 Then
            OpcaoFiltroProduto = "P"
            ValorFiltro = PLUEspecifico.Trim
        End If
    End Sub

    Private Sub btnImportarPVA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportarPVA.Click
        Using Dialogo As New OpenFileDialog
            Dialogo.Filter = "Arquivo do PVA (*.txt)|*.txt|Todos os Arquivos (*.*)|*.*"
            If Dialogo.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            Diversos.ImportarArquivoPVA(Me, dgvPVA, Dialogo.FileName, CaixaEntrada)
        End Using
    End Sub

End Class
