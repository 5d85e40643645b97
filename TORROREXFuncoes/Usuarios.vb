''' <summary>
''' One user of a centralizer's own base (table Usuario), reached through DB, whose connection
''' string the caller sets: login, CPF, name, e-mail, whether active, the permission flags (bits)
''' and the accountant's data used in the books and the PVA files. UsuarioLogin, given when the
''' object is made, is who does the changes.
''' </summary>
Public Class Usuarios

    Private _DB As System.Data.OleDb.OleDbConnection

    ''' <summary>The connection to the centralizer's base, whose connection string the caller sets; made on first use.</summary>
    Public ReadOnly Property DB() As System.Data.OleDb.OleDbConnection
        Get
            If _DB Is Nothing Then _DB = New System.Data.OleDb.OleDbConnection
            Return _DB
        End Get
    End Property
    Private UsuarioLogin As String = ""

    Public Usuario As String = ""
    Public CPF As String = ""
    Public Nome As String = ""
    Public Email As String = ""
    Public Ativo As Boolean = True

    Public AbaSPED As Boolean
    Public DigitarProdutoRelacionado As Boolean
    Public BloqueioAplicacao As Boolean
    Public CfopBloqueio As String = ""
    Public TrocarStatusNFE As Boolean
    Public ExcluirArquivoECF As Boolean
    Public ExcluirNF1 As Boolean
    Public VerSenha As Boolean
    Public MarcarNFEImpSPED As Boolean
    Public ManifestacaoDestinatario As String = ""
    Public NaoPodeImprimirDANFE As Boolean
    Public ManifestacaoCiencia As Boolean
    Public ManifestacaoConfirmacao As Boolean
    Public ManifestacaoDesconhecimento As Boolean
    Public ManifestacaoOperNaoRealizada As Boolean
    Public RespeitaDataLimite As Boolean
    Public SubirXMLAdHoc As Boolean
    Public ConvSintegra As Boolean
    Public PermCadastroProdutos As Boolean
    Public ClassificarSolicitacao As Boolean
    Public AtenderSolicitacao As Boolean
    Public CriarProdutosCAT As Boolean
    Public PermNotaServico As Boolean
    Public PermSincronizacaoCad As Boolean
    Public PermGestaoProcesso As Boolean
    Public PermMovimento As Boolean
    Public HabilitarFilaTSPED As Boolean
    Public Intervencao As Boolean
    Public ValidaNCM As Boolean
    Public ShadowCenter As String = ""
    Public GestaoCompetencia As String = ""
    Public TicketCompetenciaFechada As Boolean

    Public Endereco As String = ""
    Public Bairro As String = ""
    Public Complemento As String = ""
    Public Nro As String = ""
    Public CEP As String = ""
    Public CRC As String = ""
    Public CodigoCidade As String = ""
    Public Cidade As String = ""
    Public UF As String = ""
    Public CNPJContabilista As String = ""
    Public TelefoneContabilista As String = ""
    Public FAXContabilista As String = ""

    ''' <summary>The columns of the table Usuario written from the fields of the same name (Usuario is the key).</summary>
    Public Shared ReadOnly Colunas() As String = { _
        "CPF", "Nome", "Email", "Ativo", "AbaSPED", "DigitarProdutoRelacionado", "BloqueioAplicacao", "CfopBloqueio", "TrocarStatusNFE", _
        "ExcluirArquivoECF", "ExcluirNF1", "VerSenha", "MarcarNFEImpSPED", "ManifestacaoDestinatario", "NaoPodeImprimirDANFE", "ManifestacaoCiencia", _
        "ManifestacaoConfirmacao", "ManifestacaoDesconhecimento", "ManifestacaoOperNaoRealizada", "RespeitaDataLimite", "SubirXMLAdHoc", _
        "ConvSintegra", "PermCadastroProdutos", "ClassificarSolicitacao", "AtenderSolicitacao", "CriarProdutosCAT", "PermNotaServico", _
        "PermSincronizacaoCad", "PermGestaoProcesso", "PermMovimento", "HabilitarFilaTSPED", "Intervencao", "ValidaNCM", "ShadowCenter", _
        "GestaoCompetencia", "TicketCompetenciaFechada", "Endereco", "Bairro", "Complemento", "Nro", "CEP", "CRC", "CodigoCidade", "Cidade", "UF", _
        "CNPJContabilista", "TelefoneContabilista", "FAXContabilista"}

    Public Sub New(ByVal UsuarioLogin As String)
        Me.UsuarioLogin = If(UsuarioLogin, "").Trim
    End Sub

    ''' <summary>Loads the user of Usuario (or, without it, of CPF). False when missing or on a database error.</summary>
    Public Function SelectRegistro() As Boolean
        Try
            Dim Tabela As DataTable = AcessoBanco.Consultar(DB.ConnectionString, _
                "select * from Usuario (nolock) where (Usuario = ? and ? <> '') or (CPF = ? and ? = '')", Usuario.Trim, Usuario.Trim, CPF.Trim, Usuario.Trim)
            If Tabela.Rows.Count = 0 Then Return False
            For Each Coluna As DataColumn In Tabela.Columns
                DefinirCampo(Coluna.ColumnName, Tabela.Rows(0)(Coluna))
            Next
            Return True
        Catch ex As Exception
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

    ''' <summary>Finds the login of the user named Nome, for SelectRegistro. False when no user has that name.</summary>
    Public Function SelectRegistroNome() As Boolean
        Try
            Dim Tabela As DataTable = AcessoBanco.Consultar(DB.ConnectionString, "select top 1 Usuario from Usuario (nolock) where Nome = ?", Nome.Trim)
            If Tabela.Rows.Count = 0 Then Return False
            Usuario = Tabela.Rows(0)("Usuario").ToString.Trim
            Return True
        Catch ex As Exception
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

    Public Function IncluirRegistro() As Boolean
        Dim Nomes As New List(Of String) From {"Usuario"}
        Dim Valores As New List(Of Object) From {Usuario.Trim}
        Dim Marcas As New List(Of String) From {"?"}
        For Each Coluna As String In Colunas
            Nomes.Add(Coluna)
            Valores.Add(ValorColuna(Coluna))
            Marcas.Add("?")
        Next
        Return Gravar("insert into Usuario (" & String.Join(", ", Nomes.ToArray) & ") values (" & String.Join(", ", Marcas.ToArray) & ")", Valores)
    End Function

    Public Function AlterarRegistro() As Boolean
        Dim Atribuicoes As New List(Of String)
        Dim Valores As New List(Of Object)
        For Each Coluna As String In Colunas
            Atribuicoes.Add(Coluna & " = ?")
            Valores.Add(ValorColuna(Coluna))
        Next
        Valores.Add(Usuario.Trim)
        Return Gravar("update Usuario set " & String.Join(", ", Atribuicoes.ToArray) & " where Usuario = ?", Valores)
    End Function

    Public Function ExcluirRegistro() As Boolean
        Return Gravar("delete from Usuario where Usuario = ? or CPF = ?", New List(Of Object) From {Usuario.Trim, CPF.Trim})
    End Function

    Private Function Gravar(ByVal SQL As String, ByVal Valores As List(Of Object)) As Boolean
        Try
            AcessoBanco.Executar(DB.ConnectionString, SQL, Valores.ToArray)
            Return True
        Catch ex As Exception
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' How the CPF stands in the base at ConnectionString: JaExiste when a user's login is the
    ''' CPF, Ativo whether that user is active, and UsuarioDiferente the name of another user that
    ''' already holds the CPF ("" when none).
    ''' </summary>
    Public Sub VerificaExistenciaUsuarioCPF(ByVal CPFUsuario As String, ByRef JaExiste As Boolean, ByRef AtivoUsuario As Boolean, _
                                            ByRef UsuarioDiferente As String, ByVal ConnectionString As String)
        JaExiste = False : AtivoUsuario = False : UsuarioDiferente = ""
        For Each Linha As DataRow In AcessoBanco.Consultar(ConnectionString, "select Usuario, Nome, Ativo from Usuario (nolock) where CPF = ? or Usuario = ?", _
                                                           If(CPFUsuario, "").Trim, If(CPFUsuario, "").Trim).Rows
            If Linha("Usuario").ToString.Trim = If(CPFUsuario, "").Trim Then
                JaExiste = True
                AtivoUsuario = Seguranca.ValorVerdadeiro(Linha("Ativo"))
            Else
                UsuarioDiferente = Linha("Usuario").ToString.Trim & " - " & Linha("Nome").ToString.Trim
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lists the active users of the base as "Usuario - Nome" in the combo given (ComboBox or
    ''' ToolStripComboBox), after a blank line when ComBranco, only the accountants (with CRC)
    ''' when SomenteContabilistas.
    ''' </summary>
    Public Sub SelectUsuarios(ByVal CaixaEntrada As String, ByVal Combo As ComboBox, ByVal ComboBarra As ToolStripComboBox, _
                              ByVal ComBranco As Boolean, ByVal SomenteContabilistas As Boolean)
        Preencher(If(Combo, If(ComboBarra Is Nothing, Nothing, ComboBarra.ComboBox)), ComBranco, SomenteContabilistas, True)
    End Sub

    ''' <summary>The same list with the names alone, as the PVA files name the accountant.</summary>
    Public Sub SelectUsuariosPVA(ByVal CaixaEntrada As String, ByVal Combo As ComboBox, ByVal ComboBarra As ToolStripComboBox, _
                                 ByVal ComBranco As Boolean, ByVal SomenteContabilistas As Boolean)
        Preencher(If(Combo, If(ComboBarra Is Nothing, Nothing, ComboBarra.ComboBox)), ComBranco, SomenteContabilistas, False)
    End Sub

    Private Sub Preencher(ByVal Combo As ComboBox, ByVal ComBranco As Boolean, ByVal SomenteContabilistas As Boolean, ByVal ComLogin As Boolean)
        If Combo Is Nothing Then Exit Sub
        Dim SQL As String = "select Usuario, Nome from Usuario (nolock) where Ativo = 1"
        If SomenteContabilistas Then SQL &= " and isnull(CRC,'') <> ''"
        SQL &= " order by Nome"
        Combo.Items.Clear()
        If ComBranco Then Combo.Items.Add("")
        For Each Linha As DataRow In AcessoBanco.Consultar(DB.ConnectionString, SQL).Rows
            If ComLogin Then
                Combo.Items.Add(Linha("Usuario").ToString.Trim & " - " & Linha("Nome").ToString.Trim)
            Else
                Combo.Items.Add(Linha("Nome").ToString.Trim)
            End If
        Next
    End Sub

    Private Sub DefinirCampo(ByVal Coluna As String, ByVal Valor As Object)
        Dim Campo As System.Reflection.FieldInfo = GetType(Usuarios).GetField(Coluna, _
            System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
        If Campo Is Nothing Then Exit Sub
        If Campo.FieldType Is GetType(Boolean) Then
            Campo.SetValue(Me, Seguranca.ValorVerdadeiro(Valor))
        ElseIf Campo.FieldType Is GetType(String) Then
            Campo.SetValue(Me, If(IsDBNull(Valor), "", Valor.ToString.Trim))
        End If
    End Sub

    Private Function ValorColuna(ByVal Coluna As String) As Object
        Dim Valor As Object = GetType(Usuarios).GetField(Coluna).GetValue(Me)
        If TypeOf Valor Is Boolean Then Return If(CBool(Valor), 1, 0)
        Return If(CStr(Valor), "")
    End Function

End Class
