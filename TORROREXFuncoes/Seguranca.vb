''' <summary>
''' The users of the central base and what they may do: one user's record of
''' TORROREXUsuariosAdmin (login, password, status, profile, the permission flags kept as "S"/"N"
''' and the accountant's data), the centralizers, inboxes and screens granted to a user
''' (TORROREXUsuariosAdminCentralizadores, TORROREXUsuariosAdminCaixasEntradas,
''' TORROREXUsuariosAdminTelas) and the log of what the administrators changed
''' (TORROREXUsuariosAdmin_LogAlteracao). Profiles: "5" administrator of centralizers, "6"
''' operational user, lower ones the support staff; a user with a profile other than "6" reaches
''' every screen. UsuarioLogin, given when the object is made, is who does the changes.
''' </summary>
Public Class Seguranca

    Private UsuarioLogin As String = ""

    Public CPF As String = ""
    Public Usuario As String = ""
    Public Nome As String = ""
    Public Senha As String = ""
    Public Status As String = ""
    Public Email As String = ""
    Public Localidade As String = ""
    Public PerfilUsuario As String = ""

    Public AbaSPED As String = "N"
    Public DigitarProdutoRelacionado As String = "N"
    Public BloqueioAplicacao As String = "N"
    Public CfopBloqueio As String = ""
    Public TrocarStatusNFE As String = "N"
    Public ExcluirArquivoECF As String = "N"
    Public ExcluirNF1 As String = "N"
    Public VerSenha As String = "N"
    Public MarcarNFEImpSPED As String = "N"
    Public ManifestacaoDestinatario As String = ""
    Public NaoPodeImprimirDANFE As String = "N"
    Public ManifestacaoCiencia As String = "N"
    Public ManifestacaoConfirmacao As String = "N"
    Public ManifestacaoDesconhecimento As String = "N"
    Public ManifestacaoOperNaoRealizada As String = "N"
    Public ShadowCenter As String = ""
    Public RespeitaDataLimite As String = "N"
    Public SubirXMLAdHoc As String = "N"
    Public ConvSintegra As String = "N"
    Public PermCadastroProdutos As String = "N"
    Public ClassificarSolicitacao As String = "N"
    Public AtenderSolicitacao As String = "N"
    Public CriarProdutosCAT As String = "N"
    Public PermNotaServico As String = "N"
    Public PermMovimento As String = "N"
    Public PermGestaoProcesso As String = "N"
    Public PermSincronizacaoCad As String = "N"
    Public NaoValidarPorResponsabilidade As String = "N"
    Public IgnorarIntervencao As String = "N"
    Public HabilitarFilaTSPED As String = "N"
    Public Intervencao As String = "N"
    Public ValidaNCM As String = "N"
    Public GestaoCompetencia As String = ""
    Public TicketCompetenciaFechada As String = "N"

    Public RecalcularMapaVisaoSAT As String = "N"
    Public IncluiDesativadasVisaoSAT As String = "N"
    Public ImprimirVisaoSAT As String = "N"
    Public RelatorioQuebraSequencialVisaoSAT As String = "N"
    Public AtalhoInexistenteVisaoSAT As String = "N"
    Public ConsultarSefazVisaoSAT As String = "N"
    Public ExcelVisaoSAT As String = "N"
    Public SalvarChavesRecibosVisaoSAT As String = "N"
    Public ExcluirChavesRecibosVisaoSAT As String = "N"
    Public InformarReciboVisaoSAT As String = "N"
    Public DownloadContingenciaSATVisaoSAT As String = "N"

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

    ''' <summary>The permission and accountant columns of TORROREXUsuariosAdmin, each kept in the field of the same name.</summary>
    Public Shared ReadOnly ColunasPermissoes() As String = { _
        "AbaSPED", "DigitarProdutoRelacionado", "BloqueioAplicacao", "CfopBloqueio", "TrocarStatusNFE", "ExcluirArquivoECF", "ExcluirNF1", _
        "VerSenha", "MarcarNFEImpSPED", "ManifestacaoDestinatario", "NaoPodeImprimirDANFE", "ManifestacaoCiencia", "ManifestacaoConfirmacao", _
        "ManifestacaoDesconhecimento", "ManifestacaoOperNaoRealizada", "ShadowCenter", "RespeitaDataLimite", "SubirXMLAdHoc", "ConvSintegra", _
        "PermCadastroProdutos", "ClassificarSolicitacao", "AtenderSolicitacao", "CriarProdutosCAT", "PermNotaServico", "PermMovimento", _
        "PermGestaoProcesso", "PermSincronizacaoCad", "NaoValidarPorResponsabilidade", "IgnorarIntervencao", "HabilitarFilaTSPED", "Intervencao", _
        "ValidaNCM", "GestaoCompetencia", "TicketCompetenciaFechada", _
        "RecalcularMapaVisaoSAT", "IncluiDesativadasVisaoSAT", "ImprimirVisaoSAT", "RelatorioQuebraSequencialVisaoSAT", "AtalhoInexistenteVisaoSAT", _
        "ConsultarSefazVisaoSAT", "ExcelVisaoSAT", "SalvarChavesRecibosVisaoSAT", "ExcluirChavesRecibosVisaoSAT", "InformarReciboVisaoSAT", _
        "DownloadContingenciaSATVisaoSAT", _
        "Endereco", "Bairro", "Complemento", "Nro", "CEP", "CRC", "CodigoCidade", "Cidade", "UF", "CNPJContabilista", "TelefoneContabilista", "FAXContabilista"}

    ''' <summary>The flags that the centralizer base (table Usuario) keeps as bits and this class as "S"/"N".</summary>
    Private Shared ReadOnly ColunasBaseCentralizador() As String = { _
        "AbaSPED", "DigitarProdutoRelacionado", "BloqueioAplicacao", "TrocarStatusNFE", "ExcluirArquivoECF", "ExcluirNF1", "VerSenha", _
        "MarcarNFEImpSPED", "NaoPodeImprimirDANFE", "ManifestacaoCiencia", "ManifestacaoConfirmacao", "ManifestacaoDesconhecimento", _
        "ManifestacaoOperNaoRealizada", "RespeitaDataLimite", "SubirXMLAdHoc", "ConvSintegra", "PermCadastroProdutos", "ClassificarSolicitacao", _
        "AtenderSolicitacao", "CriarProdutosCAT", "PermNotaServico", "PermSincronizacaoCad", "PermGestaoProcesso", "PermMovimento", _
        "HabilitarFilaTSPED", "Intervencao", "ValidaNCM", "TicketCompetenciaFechada"}

    Public Sub New(ByVal UsuarioLogin As String)
        Me.UsuarioLogin = If(UsuarioLogin, "").Trim
    End Sub

#Region "Login e permissões do usuário"

    ''' <summary>
    ''' Checks a login (user name or CPF) and its password against TORROREXUsuariosAdmin and loads
    ''' the user's record. With SomenteUsuario only the user's existence is checked, without
    ''' messages. Otherwise a wrong password, a blocked user or a missing one is told to the user
    ''' and gives False; a user whose password was reset (empty) has the password typed now kept
    ''' as the new one.
    ''' </summary>
    Public Function VerificaSeLoginValido(ByVal ConnectionStringDB2 As String, ByVal Login As String, ByVal SenhaDigitada As String, _
                                          ByVal SomenteUsuario As Boolean) As Boolean
        Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionStringDB2, _
            "select * from TORROREXUsuariosAdmin (nolock) where Usuario = ? or CPF = ?", If(Login, "").Trim, If(Login, "").Trim)
        If Tabela.Rows.Count = 0 Then
            If Not SomenteUsuario Then MsgBox("Usuário Não Cadastrado!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Return False
        End If
        CarregarRegistro(Tabela.Rows(0))
        If SomenteUsuario Then Return True

        Dim Resultado As String = ResultadoLogin(Senha, Status, SenhaDigitada)
        If Resultado = "NOVA" Then
            AlterarSenhaUsuario(ConnectionStringDB2, CPF, SenhaDigitada.Trim)
            Senha = SenhaDigitada.Trim
            MsgBox("Nova Senha Registrada Com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
            Return True
        End If
        If Resultado.Length <> 0 Then
            MsgBox(Resultado, MsgBoxStyle.Exclamation, "MENSAGEM")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The outcome of a login from the stored password and status and the typed password: ""
    ''' when it passes, "NOVA" when the stored password was reset and the typed one becomes the
    ''' new one, else the message to show.
    ''' </summary>
    Public Shared Function ResultadoLogin(ByVal SenhaGravada As String, ByVal StatusGravado As String, ByVal SenhaDigitada As String) As String
        SenhaGravada = If(SenhaGravada, "").Trim
        SenhaDigitada = If(SenhaDigitada, "").Trim
        If If(StatusGravado, "").Trim <> "A" Then Return "Usuário Bloqueado! Entre em Contato com seu Administrador."
        If SenhaGravada.Length = 0 Then
            If SenhaDigitada.Length = 0 Then Return "Informe a Nova Senha!"
            Return "NOVA"
        End If
        If SenhaGravada <> SenhaDigitada Then Return "Senha Inválida!"
        Return ""
    End Function

    ''' <summary>
    ''' Loads the user's record (by CPF or user name) and, when a grid is given, shows in it the
    ''' log of the changes made to the user. False when the user is not there.
    ''' </summary>
    Public Function TrazerPermissoesDefault(ByVal ConnectionStringDB2 As String, ByVal CPFUsuario As String, ByVal GridLog As DataGridView) As Boolean
        Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionStringDB2, _
            "select * from TORROREXUsuariosAdmin (nolock) where CPF = ? or Usuario = ?", If(CPFUsuario, "").Trim, If(CPFUsuario, "").Trim)
        If GridLog IsNot Nothing Then
            GridLog.Columns.Clear()
            GridLog.DataSource = AcessoBanco.Consultar(ConnectionStringDB2, _
                "select DataHora, Operacao, UsuarioAcao, Centralizador, CaixaEntrada, LogSQL from TORROREXUsuariosAdmin_LogAlteracao (nolock) where CPF = ? order by DataHora desc", _
                If(CPFUsuario, "").Trim)
        End If
        If Tabela.Rows.Count = 0 Then Return False
        CarregarRegistro(Tabela.Rows(0))
        Return True
    End Function

    ''' <summary>
    ''' Loads the user's flags from the centralizer's own base (table Usuario, by user name or
    ''' CPF), where they are kept as bits, into the "S"/"N" fields. False when the user is not there.
    ''' </summary>
    Public Function TrazerPermissoesUsuarioNaBaseCentralizador(ByVal ConnectionStringCentralizador As String, ByVal UsuarioCentralizador As String, _
                                                               ByVal CPFUsuario As String) As Boolean
        Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionStringCentralizador, _
            "select * from Usuario (nolock) where (Usuario = ? and ? <> '') or (CPF = ? and ? <> '')", _
            If(UsuarioCentralizador, "").Trim, If(UsuarioCentralizador, "").Trim, If(CPFUsuario, "").Trim, If(CPFUsuario, "").Trim)
        If Tabela.Rows.Count = 0 Then Return False
        Dim Linha As DataRow = Tabela.Rows(0)
        For Each Coluna As String In ColunasBaseCentralizador
            If Tabela.Columns.Contains(Coluna) Then DefinirCampo(Coluna, If(ValorVerdadeiro(Linha(Coluna)), "S", "N"))
        Next
        For Each Coluna As String In {"ManifestacaoDestinatario", "ShadowCenter", "GestaoCompetencia", "CfopBloqueio"}
            If Tabela.Columns.Contains(Coluna) Then DefinirCampo(Coluna, Linha(Coluna).ToString.Trim)
        Next
        If Tabela.Columns.Contains("Nome") Then Nome = Linha("Nome").ToString.Trim
        Return True
    End Function

    ''' <summary>
    ''' Whether the user may open the screen of the menu item or button in sender (its Name): a
    ''' profile other than "6" reaches every screen; an operational user only those granted.
    ''' </summary>
    Public Function TelaAutorizada(ByVal ConnectionStringDB2 As String, ByVal sender As Object, ByVal PerfilUsuario As String) As Boolean
        If Not PerfilRestrito(PerfilUsuario) Then Return True
        Dim Tela As String = NomeTela(sender)
        If Tela.Length = 0 Then Return False
        Return AcessoBanco.Consultar(ConnectionStringDB2, _
            "select 1 from TORROREXUsuariosAdminTelas (nolock) where (CPF = ? or CPF = (select top 1 CPF from TORROREXUsuariosAdmin (nolock) where Usuario = ?)) and Tela = ?", _
            UsuarioLogin, UsuarioLogin, Tela).Rows.Count > 0
    End Function

    ''' <summary>Whether a profile reaches only the screens granted one by one (the operational one, "6").</summary>
    Public Shared Function PerfilRestrito(ByVal PerfilUsuario As String) As Boolean
        Return If(PerfilUsuario, "").Trim = "6"
    End Function

    ''' <summary>The screen a control opens: its Name; "" for anything without one.</summary>
    Public Shared Function NomeTela(ByVal sender As Object) As String
        If TypeOf sender Is ToolStripItem Then Return DirectCast(sender, ToolStripItem).Name.Trim
        If TypeOf sender Is Control Then Return DirectCast(sender, Control).Name.Trim
        Return ""
    End Function

    ''' <summary>Sets the user's password (an empty one makes the user choose a new one at the next login).</summary>
    Public Sub AlterarSenhaUsuario(ByVal ConnectionStringDB2 As String, ByVal CPFUsuario As String, ByVal NovaSenha As String)
        AcessoBanco.Executar(ConnectionStringDB2, "update TORROREXUsuariosAdmin set Senha = ? where CPF = ?", If(NovaSenha, ""), If(CPFUsuario, "").Trim)
        GravarLog(ConnectionStringDB2, CPFUsuario, "SENHA", "", "", "Senha " & If(If(NovaSenha, "").Length = 0, "Reiniciada", "Alterada"))
    End Sub

    ''' <summary>The administrators (profile "5") of the centralizer, their logins joined by ",".</summary>
    Public Sub VerificarSeTemOuQuemSaoUsuarioAdmin(ByVal ConnectionStringDB2 As String, ByVal Centralizador As String, ByRef Resultado As String)
        Dim Logins As New List(Of String)
        For Each Linha As DataRow In AcessoBanco.Consultar(ConnectionStringDB2, _
                "select u.Usuario, u.CPF from TORROREXUsuariosAdmin u (nolock) where u.PerfilUsuario = '5' and u.Status = 'A'" & _
                " and exists (select 1 from TORROREXUsuariosAdminCentralizadores a (nolock) where a.CPF = u.CPF and a.Centralizador = ?)", _
                If(Centralizador, "").Trim).Rows
            Logins.Add(Linha("Usuario").ToString.Trim)
            If Linha("CPF").ToString.Trim <> Linha("Usuario").ToString.Trim Then Logins.Add(Linha("CPF").ToString.Trim)
        Next
        Resultado = String.Join(",", Logins.ToArray)
    End Sub

    Private Sub CarregarRegistro(ByVal Linha As DataRow)
        For Each Coluna As DataColumn In Linha.Table.Columns
            DefinirCampo(Coluna.ColumnName, Linha(Coluna).ToString.Trim)
        Next
    End Sub

    ''' <summary>Sets the public field named like the column, when there is one.</summary>
    Private Sub DefinirCampo(ByVal Coluna As String, ByVal Valor As String)
        Dim Campo As System.Reflection.FieldInfo = GetType(Seguranca).GetField(Coluna, _
            System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
        If Campo IsNot Nothing AndAlso Campo.FieldType Is GetType(String) Then Campo.SetValue(Me, Valor)
    End Sub

    Private Function ValorCampo(ByVal Coluna As String) As String
        Return CStr(GetType(Seguranca).GetField(Coluna).GetValue(Me))
    End Function

    ''' <summary>A bit, "S", "True" or "1" counts as set.</summary>
    Friend Shared Function ValorVerdadeiro(ByVal Valor As Object) As Boolean
        If Valor Is Nothing OrElse IsDBNull(Valor) Then Return False
        If TypeOf Valor Is Boolean Then Return CBool(Valor)
        Dim Texto As String = Valor.ToString.Trim.ToUpper
        Return Texto = "S" Or Texto = "TRUE" Or Texto = "1"
    End Function

#End Region

#Region "Cadastro de usuários"

    ''' <summary>
    ''' The centralizers the user administers (all active ones for a profile below "5"), quoted and
    ''' joined by "," for the other calls, and, when a combo is given, listed in it as "Código - Nome".
    ''' </summary>
    Public Function ListaCentralizadoresAdministrador(ByVal Login As String, ByVal ConnectionStringDB2 As String, ByVal ComboLocalidade As ComboBox) As String
        Dim Perfil As String = ""
        Dim Usuario As DataTable = AcessoBanco.Consultar(ConnectionStringDB2, _
            "select CPF, PerfilUsuario = isnull(PerfilUsuario,'') from TORROREXUsuariosAdmin (nolock) where Usuario = ? or CPF = ?", If(Login, "").Trim, If(Login, "").Trim)
        Dim CPFAdmin As String = If(Login, "").Trim
        If Usuario.Rows.Count > 0 Then
            Perfil = Usuario.Rows(0)("PerfilUsuario").ToString.Trim
            CPFAdmin = Usuario.Rows(0)("CPF").ToString.Trim
        End If

        Dim SQL As String = "select c.Identificacao, c.Nome from TORROREXCentralizador c (nolock) where c.Status = 'A'"
        Dim Valores As New List(Of Object)
        If Perfil >= "5" Or Perfil.Length = 0 Then
            SQL &= " and exists (select 1 from TORROREXUsuariosAdminCentralizadores a (nolock) where a.Centralizador = c.Identificacao and a.CPF = ?)"
            Valores.Add(CPFAdmin)
        End If
        SQL &= " order by c.Nome"

        Dim Codigos As New List(Of String)
        If ComboLocalidade IsNot Nothing Then ComboLocalidade.Items.Clear()
        For Each Linha As DataRow In AcessoBanco.Consultar(ConnectionStringDB2, SQL, Valores.ToArray).Rows
            Codigos.Add("'" & Linha("Identificacao").ToString.Trim.Replace("'", "''") & "'")
            If ComboLocalidade IsNot Nothing Then ComboLocalidade.Items.Add(Linha("Identificacao").ToString.Trim & " - " & Linha("Nome").ToString.Trim)
        Next
        Return String.Join(",", Codigos.ToArray)
    End Function

    ''' <summary>The codes of a list like "'A','B'" (quoted, joined by ","), without the quotes.</summary>
    Public Shared Function CodigosDaLista(ByVal Lista As String) As List(Of String)
        Dim Codigos As New List(Of String)
        For Each Parte As String In If(Lista, "").Split(","c)
            Dim Codigo As String = Parte.Trim
            If Codigo.StartsWith("'") And Codigo.EndsWith("'") And Codigo.Length >= 2 Then Codigo = Codigo.Substring(1, Codigo.Length - 2).Replace("''", "'")
            If Codigo.Trim.Length <> 0 Then Codigos.Add(Codigo.Trim)
        Next
        Return Codigos
    End Function

    ''' <summary>"?, ?" for the codes, added to Valores; "''" for none.</summary>
    Private Shared Function Marcas(ByVal Codigos As List(Of String), ByVal Valores As List(Of Object)) As String
        If Codigos.Count = 0 Then Return "''"
        Dim Lista As New List(Of String)
        For Each Codigo As String In Codigos
            Lista.Add("?")
            Valores.Add(Codigo)
        Next
        Return String.Join(", ", Lista.ToArray)
    End Function

    ''' <summary>
    ''' The users of the centralizers of the list with a profile not above the administrator's
    ''' (CPF, Nome, Senha, Localidade, Email, Status, Usuario, PerfilUsuario), by status
    ''' ("Ativo", "Bloqueado" or "&lt;todos&gt;"); the template users instead when Template.
    ''' </summary>
    Public Sub PopularGridUsuarios(ByVal Grid As DataGridView, ByVal ConnectionStringDB2 As String, ByVal ListaCentralizadores As String, _
                                   ByVal FiltroStatus As String, ByVal PerfilAdministrador As String, ByVal Template As Boolean)
        Dim Valores As New List(Of Object)
        Dim SQL As String = "select CPF, Nome, Senha, Localidade, Email, Status, Usuario, PerfilUsuario from TORROREXUsuariosAdmin (nolock)"
        SQL &= " where isnull(Template,'N') = ?"
        Valores.Add(If(Template, "S", "N"))
        If Not Template Then
            SQL &= " and Localidade in (" & Marcas(CodigosDaLista(ListaCentralizadores), Valores) & ")"
            SQL &= " and isnull(PerfilUsuario,'') >= ?"
            Valores.Add(If(PerfilAdministrador, "").Trim)
        End If
        If FiltroStatus = "Ativo" Or FiltroStatus = "Bloqueado" Then
            SQL &= " and Status = ?"
            Valores.Add(Left(FiltroStatus, 1))
        End If
        SQL &= " order by Nome"
        Grid.Columns.Clear()
        Grid.DataSource = AcessoBanco.Consultar(ConnectionStringDB2, SQL, Valores.ToArray)
    End Sub

    ''' <summary>How many users the centralizers of the list have, templates left out.</summary>
    Public Function QtdeUsuariosCadastrados(ByVal ConnectionStringDB2 As String, ByVal ListaCentralizadores As String, ByVal PerfilAdministrador As String) As Integer
        Dim Valores As New List(Of Object)
        Dim SQL As String = "select Qtde = count(*) from TORROREXUsuariosAdmin (nolock) where isnull(Template,'N') = 'N'"
        SQL &= " and Localidade in (" & Marcas(CodigosDaLista(ListaCentralizadores), Valores) & ")"
        Return CInt(AcessoBanco.Consultar(ConnectionStringDB2, SQL, Valores.ToArray).Rows(0)("Qtde"))
    End Function

    ''' <summary>
    ''' Saves the user with the permission fields of this object: changes the record of the CPF,
    ''' or makes it with the given login (a template user has no login, password or e-mail). An
    ''' empty Senha, Status or Email keeps what the record holds. False, with a message, when the
    ''' login is taken by another CPF or the database refuses it.
    ''' </summary>
    Public Function SalvarUsuarioOperacionalCaixaEntrada(ByVal ConnectionStringDB2 As String, ByVal CPFUsuario As String, ByVal Login As String, _
                                                         ByVal NomeUsuario As String, ByVal LocalidadeUsuario As String, ByVal SenhaUsuario As String, _
                                                         ByVal StatusUsuario As String, ByVal EmailUsuario As String, ByVal TelaOrigem As String, _
                                                         ByVal Template As Boolean) As Boolean
        Try
            CPFUsuario = If(CPFUsuario, "").Trim
            Dim Existe As Boolean = AcessoBanco.Consultar(ConnectionStringDB2, "select 1 from TORROREXUsuariosAdmin (nolock) where CPF = ?", CPFUsuario).Rows.Count > 0

            If Not Existe AndAlso If(Login, "").Trim.Length <> 0 Then
                If AcessoBanco.Consultar(ConnectionStringDB2, "select 1 from TORROREXUsuariosAdmin (nolock) where Usuario = ? and CPF <> ?", Login.Trim, CPFUsuario).Rows.Count > 0 Then
                    MsgBox("Usuário " & Login.Trim & " Já Cadastrado Para Outro CPF!", MsgBoxStyle.Exclamation, "MENSAGEM")
                    Return False
                End If
            End If

            Dim Valores As New List(Of Object)
            Dim SQL As String
            If Existe Then
                SQL = "update TORROREXUsuariosAdmin set Nome = ?, Localidade = ?"
                Valores.Add(If(NomeUsuario, "").Trim) : Valores.Add(If(LocalidadeUsuario, "").Trim)
                For Each Par As String() In {New String() {"Senha", SenhaUsuario}, New String() {"Status", StatusUsuario}, New String() {"Email", EmailUsuario}}
                    If If(Par(1), "").Trim.Length <> 0 Then
                        SQL &= ", " & Par(0) & " = ?"
                        Valores.Add(Par(1).Trim)
                    End If
                Next
                For Each Coluna As String In ColunasPermissoes
                    SQL &= ", " & Coluna & " = ?"
                    Valores.Add(ValorCampo(Coluna))
                Next
                SQL &= " where CPF = ?"
                Valores.Add(CPFUsuario)
            Else
                Dim Colunas As New List(Of String) From {"CPF", "Usuario", "Nome", "Localidade", "Senha", "Status", "Email", "Template"}
                Valores.AddRange(New Object() {CPFUsuario, If(Login, "").Trim, If(NomeUsuario, "").Trim, If(LocalidadeUsuario, "").Trim, _
                                               If(SenhaUsuario, "").Trim, If(If(StatusUsuario, "").Trim.Length = 0, "A", StatusUsuario.Trim), _
                                               If(EmailUsuario, "").Trim, If(Template, "S", "N")})
                For Each Coluna As String In ColunasPermissoes
                    Colunas.Add(Coluna)
                    Valores.Add(ValorCampo(Coluna))
                Next
                Dim Interrogacoes As New List(Of String)
                For i As Integer = 1 To Colunas.Count
                    Interrogacoes.Add("?")
                Next
                SQL = "insert into TORROREXUsuariosAdmin (" & String.Join(", ", Colunas.ToArray) & ") values (" & String.Join(", ", Interrogacoes.ToArray) & ")"
            End If
            AcessoBanco.Executar(ConnectionStringDB2, SQL, Valores.ToArray)
            GravarLog(ConnectionStringDB2, CPFUsuario, If(Existe, "ALTERACAO", "INCLUSAO"), LocalidadeUsuario, "", TelaOrigem)
            Return True
        Catch ex As Exception
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

    ''' <summary>Grants ("I") or takes away ("D") one screen of the user.</summary>
    Public Sub SalvarUsuarioOperacionalTelaAutorizados(ByVal ConnectionStringDB2 As String, ByVal Acao As String, ByVal CPFUsuario As String, ByVal Tela As String)
        If Acao = "I" Then
            AcessoBanco.Executar(ConnectionStringDB2, _
                "if not exists (select 1 from TORROREXUsuariosAdminTelas where CPF = ? and Tela = ?) insert into TORROREXUsuariosAdminTelas (CPF, Tela) values (?, ?)", _
                CPFUsuario.Trim, Tela.Trim, CPFUsuario.Trim, Tela.Trim)
        ElseIf Acao = "D" Then
            AcessoBanco.Executar(ConnectionStringDB2, "delete from TORROREXUsuariosAdminTelas where CPF = ? and Tela = ?", CPFUsuario.Trim, Tela.Trim)
        End If
        GravarLog(ConnectionStringDB2, CPFUsuario, "TELA " & Acao, "", "", Tela)
    End Sub

    ''' <summary>
    ''' Grants ("I") or takes away ("D") one inbox of the centralizer; the user's grant of the
    ''' centralizer is marked restricted to its inboxes while any is granted.
    ''' </summary>
    Public Sub SalvarUsuarioOperacionalCaixaEntradaRestricoes(ByVal ConnectionStringDB2 As String, ByVal Acao As String, ByVal CPFUsuario As String, _
                                                              ByVal Centralizador As String, ByVal CaixaEntrada As String)
        CPFUsuario = CPFUsuario.Trim : Centralizador = Centralizador.Trim : CaixaEntrada = CaixaEntrada.Trim
        If Acao = "I" Then
            AcessoBanco.Executar(ConnectionStringDB2, _
                "if not exists (select 1 from TORROREXUsuariosAdminCaixasEntradas where CPF = ? and Centralizador = ? and CaixaEntrada = ?)" & _
                " insert into TORROREXUsuariosAdminCaixasEntradas (CPF, Centralizador, CaixaEntrada) values (?, ?, ?)", _
                CPFUsuario, Centralizador, CaixaEntrada, CPFUsuario, Centralizador, CaixaEntrada)
        ElseIf Acao = "D" Then
            AcessoBanco.Executar(ConnectionStringDB2, "delete from TORROREXUsuariosAdminCaixasEntradas where CPF = ? and Centralizador = ? and CaixaEntrada = ?", _
                                 CPFUsuario, Centralizador, CaixaEntrada)
        End If
        AcessoBanco.Executar(ConnectionStringDB2, _
            "update TORROREXUsuariosAdminCentralizadores set RestricaoCx = case when exists (select 1 from TORROREXUsuariosAdminCaixasEntradas u" & _
            " where u.CPF = ? and u.Centralizador = ?) then 'S' else 'N' end where CPF = ? and Centralizador = ?", _
            CPFUsuario, Centralizador, CPFUsuario, Centralizador)
        GravarLog(ConnectionStringDB2, CPFUsuario, "CAIXA ENTRADA " & Acao, Centralizador, CaixaEntrada, "")
    End Sub

    ''' <summary>
    ''' Grants the centralizers of ListaIncluir and takes away those of ListaExcluir (each joined
    ''' by "|"), with their inboxes. False, with a message, when the database refuses it.
    ''' </summary>
    Public Function AdicionarCentralizadorUsuarioOperacional(ByVal ConnectionStringDB2 As String, ByVal CPFUsuario As String, _
                                                             ByVal ListaIncluir As String, ByVal ListaExcluir As String) As Boolean
        Try
            For Each Centralizador As String In If(ListaIncluir, "").Split("|"c)
                If Centralizador.Trim.Length = 0 Then Continue For
                AcessoBanco.Executar(ConnectionStringDB2, _
                    "if not exists (select 1 from TORROREXUsuariosAdminCentralizadores where CPF = ? and Centralizador = ?)" & _
                    " insert into TORROREXUsuariosAdminCentralizadores (CPF, Centralizador, RestricaoCx) values (?, ?, 'N')", _
                    CPFUsuario.Trim, Centralizador.Trim, CPFUsuario.Trim, Centralizador.Trim)
                GravarLog(ConnectionStringDB2, CPFUsuario, "CENTRALIZADOR I", Centralizador.Trim, "", "")
            Next
            For Each Centralizador As String In If(ListaExcluir, "").Split("|"c)
                If Centralizador.Trim.Length = 0 Then Continue For
                AcessoBanco.Executar(ConnectionStringDB2, "delete from TORROREXUsuariosAdminCaixasEntradas where CPF = ? and Centralizador = ?", CPFUsuario.Trim, Centralizador.Trim)
                AcessoBanco.Executar(ConnectionStringDB2, "delete from TORROREXUsuariosAdminCentralizadores where CPF = ? and Centralizador = ?", CPFUsuario.Trim, Centralizador.Trim)
                GravarLog(ConnectionStringDB2, CPFUsuario, "CENTRALIZADOR D", Centralizador.Trim, "", "")
            Next
            Return True
        Catch ex As Exception
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Grants every user selected in the list ("CPF-Nome") the centralizers and the inboxes
    ''' selected in the other two lists.
    ''' </summary>
    Public Sub AplicarUsuários(ByVal ListaCentralizadores As ListView, ByVal ListaCaixaEntrada As ListView, ByVal ListaUsuarios As ListBox, ByVal ConnectionStringDB2 As String)
        For Each ItemUsuario As Object In ListaUsuarios.SelectedItems
            Dim CPFUsuario As String = ItemUsuario.ToString.Split("-"c)(0).Trim
            Dim Centralizadores As New List(Of String)
            For Each Item As ListViewItem In ListaCentralizadores.SelectedItems
                Centralizadores.Add(Item.Text.Trim)
            Next
            If Not AdicionarCentralizadorUsuarioOperacional(ConnectionStringDB2, CPFUsuario, String.Join("|", Centralizadores.ToArray), "") Then
                Throw New Exception("Centralizadores Não Aplicados ao Usuário " & ItemUsuario.ToString)
            End If
            For Each Item As ListViewItem In ListaCaixaEntrada.SelectedItems
                SalvarUsuarioOperacionalCaixaEntradaRestricoes(ConnectionStringDB2, "I", CPFUsuario, Item.SubItems(2).Text.Trim, Item.Text.Trim)
            Next
        Next
    End Sub

    Private Sub GravarLog(ByVal ConnectionStringDB2 As String, ByVal CPFUsuario As String, ByVal Operacao As String, ByVal Centralizador As String, _
                          ByVal CaixaEntrada As String, ByVal Detalhe As String)
        AcessoBanco.Executar(ConnectionStringDB2, _
            "insert into TORROREXUsuariosAdmin_LogAlteracao (CPF, DataHora, Operacao, UsuarioAcao, Centralizador, CaixaEntrada, LogSQL) values (?, getdate(), ?, ?, ?, ?, ?)", _
            If(CPFUsuario, "").Trim, Operacao, UsuarioLogin, If(Centralizador, "").Trim, If(CaixaEntrada, "").Trim, If(Detalhe, ""))
    End Sub

#End Region

#Region "Listas das telas de permissão"

    ''' <summary>Sets a list up to show code and name in columns.</summary>
    Public Sub FormatListViewCentralizadores(ByVal Lista As ListView)
        Lista.Items.Clear()
        Lista.Columns.Clear()
        Lista.View = View.Details
        Lista.FullRowSelect = True
        Lista.MultiSelect = True
        Lista.Columns.Add("Código", 120)
        Lista.Columns.Add("Nome", 300)
    End Sub

    ''' <summary>The centralizers of the list granted to the user (ListaSim) and the others (ListaNao).</summary>
    Public Sub PopularListViewCentralizadoresAutorizados(ByVal ListaSim As ListView, ByVal ListaNao As ListView, ByVal CPFUsuario As String, _
                                                          ByVal ListaCentralizadores As String, ByVal ConnectionStringDB2 As String)
        Dim Valores As New List(Of Object) From {If(CPFUsuario, "").Trim}
        Dim SQL As String = "select c.Identificacao, c.Nome, Autorizado = case when exists (select 1 from TORROREXUsuariosAdminCentralizadores a (nolock)" & _
                            " where a.Centralizador = c.Identificacao and a.CPF = ?) then 'S' else 'N' end" & _
                            " from TORROREXCentralizador c (nolock) where c.Status = 'A'" & _
                            " and c.Identificacao in (" & Marcas(CodigosDaLista(ListaCentralizadores), Valores) & ") order by c.Nome"
        PreencherSimNao(ListaSim, ListaNao, AcessoBanco.Consultar(ConnectionStringDB2, SQL, Valores.ToArray), "Identificacao", "Nome")
    End Sub

    ''' <summary>The inboxes of the centralizer granted to the user and the others.</summary>
    Public Sub PopularListViewCaixasEntradasAutorizados(ByVal ListaSim As ListView, ByVal ListaNao As ListView, ByVal Centralizador As String, _
                                                         ByVal CPFUsuario As String, ByVal ConnectionStringDB2 As String)
        Dim SQL As String = "select e.Identificacao, e.Nome, Autorizado = case when exists (select 1 from TORROREXUsuariosAdminCaixasEntradas u (nolock)" & _
                            " where u.Centralizador = e.Centralizador and u.CaixaEntrada = e.Identificacao and u.CPF = ?) then 'S' else 'N' end" & _
                            " from TORROREXCaixaEntrada e (nolock) where e.Centralizador = ? and e.Status = 'A' order by e.Nome"
        PreencherSimNao(ListaSim, ListaNao, AcessoBanco.Consultar(ConnectionStringDB2, SQL, If(CPFUsuario, "").Trim, If(Centralizador, "").Trim), "Identificacao", "Nome")
    End Sub

    ''' <summary>
    ''' The screens granted to the user and the others, of one application ("Gestão Documentos",
    ''' "Turbo Sped" or "&lt;todos&gt;"); the light edition (ZALSALIXLight other than 0) offers only
    ''' its own screens.
    ''' </summary>
    Public Sub PopularListViewTelasAutorizados(ByVal ListaSim As ListView, ByVal ListaNao As ListView, ByVal CPFUsuario As String, ByVal Aplicacao As String, _
                                               ByVal ConnectionStringDB2 As String, ByVal ZALSALIXLight As String, ByVal PerfilUsuario As String)
        Dim Valores As New List(Of Object) From {If(CPFUsuario, "").Trim}
        Dim SQL As String = "select t.Tela, t.Descricao, Autorizado = case when exists (select 1 from TORROREXUsuariosAdminTelas u (nolock)" & _
                            " where u.Tela = t.Tela and u.CPF = ?) then 'S' else 'N' end from TORROREXTelas t (nolock) where 1 = 1"
        If If(Aplicacao, "").Trim.Length <> 0 And Aplicacao <> "<todos>" Then
            SQL &= " and t.Aplicacao = ?"
            Valores.Add(Aplicacao.Trim)
        End If
        If Val(ZALSALIXLight) <> 0 Then SQL &= " and isnull(t.Light,'N') = 'S'"
        SQL &= " order by t.Descricao"
        FormatListViewCentralizadores(ListaSim)
        FormatListViewCentralizadores(ListaNao)
        PreencherSimNao(ListaSim, ListaNao, AcessoBanco.Consultar(ConnectionStringDB2, SQL, Valores.ToArray), "Tela", "Descricao")
    End Sub

    ''' <summary>Lists the screens granted to the user.</summary>
    Public Sub TrazerPermissoesTelas(ByVal ConnectionStringDB2 As String, ByVal CPFUsuario As String, ByVal Lista As ListBox)
        Lista.Items.Clear()
        For Each Linha As DataRow In AcessoBanco.Consultar(ConnectionStringDB2, _
                "select Tela from TORROREXUsuariosAdminTelas (nolock) where CPF = ? order by Tela", If(CPFUsuario, "").Trim).Rows
            Lista.Items.Add(Linha("Tela").ToString.Trim)
        Next
    End Sub

    ''' <summary>The centralizers the user administers, as code and name.</summary>
    Public Sub PopularListaCentralizadores(ByVal Lista As ListView, ByVal Login As String, ByVal ConnectionStringDB2 As String)
        FormatListViewCentralizadores(Lista)
        Dim Codigos As List(Of String) = CodigosDaLista(ListaCentralizadoresAdministrador(If(Login, UsuarioLogin), ConnectionStringDB2, Nothing))
        Dim Valores As New List(Of Object)
        Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionStringDB2, _
            "select Identificacao, Nome from TORROREXCentralizador (nolock) where Identificacao in (" & Marcas(Codigos, Valores) & ") order by Nome", Valores.ToArray)
        For Each Linha As DataRow In Tabela.Rows
            Lista.Items.Add(New ListViewItem(New String() {Linha("Identificacao").ToString.Trim, Linha("Nome").ToString.Trim}))
        Next
    End Sub

    ''' <summary>The active inboxes of the centralizers of the list ("'A','B'"), as code, name and centralizer.</summary>
    Public Sub PopularListaCaixaEntrada(ByVal Lista As ListView, ByVal ListaCentralizadores As String, ByVal Login As String, ByVal ConnectionStringDB2 As String)
        FormatListViewCentralizadores(Lista)
        Lista.Columns.Add("Centralizador", 120)
        Dim Valores As New List(Of Object)
        Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionStringDB2, _
            "select Identificacao, Nome, Centralizador from TORROREXCaixaEntrada (nolock) where Status = 'A' and Centralizador in (" & _
            Marcas(CodigosDaLista(ListaCentralizadores), Valores) & ") order by Nome", Valores.ToArray)
        For Each Linha As DataRow In Tabela.Rows
            Lista.Items.Add(New ListViewItem(New String() {Linha("Identificacao").ToString.Trim, Linha("Nome").ToString.Trim, Linha("Centralizador").ToString.Trim}))
        Next
    End Sub

    ''' <summary>The users ("CPF-Nome") of the centralizers of the list, by status, with a profile not above the administrator's.</summary>
    Public Sub PopularListViewUsuariosAutorizados(ByVal Lista As ListBox, ByVal ConnectionStringDB2 As String, ByVal ListaCentralizadores As String, _
                                                  ByVal FiltroStatus As String, ByVal PerfilAdministrador As String)
        Dim Valores As New List(Of Object)
        Dim SQL As String = "select CPF, Nome from TORROREXUsuariosAdmin (nolock) where isnull(Template,'N') = 'N'" & _
                            " and Localidade in (" & Marcas(CodigosDaLista(ListaCentralizadores), Valores) & ") and isnull(PerfilUsuario,'') >= ?"
        Valores.Add(If(PerfilAdministrador, "").Trim)
        If FiltroStatus = "Ativo" Or FiltroStatus = "Bloqueado" Then
            SQL &= " and Status = ?"
            Valores.Add(Left(FiltroStatus, 1))
        End If
        SQL &= " order by Nome"
        Lista.Items.Clear()
        For Each Linha As DataRow In AcessoBanco.Consultar(ConnectionStringDB2, SQL, Valores.ToArray).Rows
            Lista.Items.Add(Linha("CPF").ToString.Trim & "-" & Linha("Nome").ToString.Trim)
        Next
    End Sub

    Private Sub PreencherSimNao(ByVal ListaSim As ListView, ByVal ListaNao As ListView, ByVal Tabela As DataTable, ByVal ColunaCodigo As String, ByVal ColunaNome As String)
        ListaSim.Items.Clear()
        ListaNao.Items.Clear()
        For Each Linha As DataRow In Tabela.Rows
            Dim Item As New ListViewItem(New String() {Linha(ColunaCodigo).ToString.Trim, Linha(ColunaNome).ToString.Trim})
            If Linha("Autorizado").ToString = "S" Then ListaSim.Items.Add(Item) Else ListaNao.Items.Add(Item)
        Next
    End Sub

#End Region

End Class
