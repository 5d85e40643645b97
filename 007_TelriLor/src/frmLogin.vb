Imports System.Data.OleDb

Public Class frmLogin

    Dim Funcoes As New Global.TORROREXFuncoes.GarbeBexFuncoes
    Dim DB As OleDbConnection
    Dim cmd As New OleDbCommand
    Dim SenhaDigitada As String

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        ' Close is followed by End, which ends the whole process at once; OK_Click also calls this
        ' handler after a failed sign-in, so a failed attempt quits the program instead of
        ' allowing another try.
        Me.Close()
        End
    End Sub

    Private Sub Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The current culture's short date pattern is trimmed, uppercased and accepted only as
        ' day/month/year with either year token, so "dd/MM/yyyy" becomes "DD/MM/YYYY" and passes,
        ' while "M/d/yyyy" shows both messages and ends the process before anything else loads.
        Dim FormatoData As String = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
        If ((FormatoData.Trim().ToUpper() <> "DD/MM/AAAA") And (FormatoData.Trim().ToUpper() <> "DD/MM/YYYY")) Then
            Dim Msgerror As String = "As Opções de Data no Windows no 'Painel de Controle / Regional Settings' estão Inválidas."
            Msgerror = Msgerror & vbCrLf & "O Formato Atual Configurado é: " & FormatoData
            Msgerror = Msgerror & vbCrLf & "O Formato deve ser: dd/MM/aaaa (ou dd/MM/yyyy se seu Windows é Ingles)"
            MsgBox(Msgerror, MsgBoxStyle.Critical, "MENSAGEM")
            MsgBox("O Programa Será Encerrado!", MsgBoxStyle.Critical, "MENSAGEM")
            End
        End If

        ' The three connection strings are built once here and kept in the shared Diversos
        ' members; OK_Click later opens ConnectionStringDB2. They take the user box text as it is
        ' now, before the saved user name is restored below.
        Diversos.ConnectionStringPretoRFDCAT = Funcoes.RetornaProviderDatabaseGenericoNoProvedor("sqlserver.example,21433", "RFDCAT", txtUsuarioLogin.Text.Trim())
        Diversos.ConnectionStringRFDCAT = Funcoes.RetornaProviderDatabaseRFDCAT("", txtUsuarioLogin.Text.Trim())
        Diversos.ConnectionStringDB2 = Funcoes.RetornaProviderDatabaseMYGASGER("", txtUsuarioLogin.Text.Trim(), "")

        ' The one shared command runs both queries in OK_Click, so this 120-second timeout applies
        ' to each of them.
        cmd.CommandTimeout = 120

        Me.Text = Me.Text & " - Versão: " & VersaoExecutavelTelriLor()

        txtUsuarioLogin.Text = My.Settings.UsuarioLogin.Trim()
        txtSenha.Text = ""

        ' A command line of exactly seven "|"-separated fields signs in without the form, e.g.
        ' "u1|C1|CX|ADM|S|N|S" sets the profile to ADM, ClassificarSolicitacao True,
        ' AtenderSolicitacao False and CriarProdutosCAT True; only the exact "S" (after trimming)
        ' gives True. Any other field count falls through to the normal form.
        If Command().Trim().Length <> 0 Then
            Dim Campos As String() = Command().Trim().Split("|"c)
            If Campos.Length = 7 Then
                UsuarioLoginExecucaoFiscalAmigoCadProd = Campos(0)
                CentralizadorExecucaoFiscalAmigoCadProd = Campos(1)
                CaixaEntradaExecucaoFiscalAmigoCadProd = Campos(2)
                PerfilUsuario = Campos(3)
                ClassificarSolicitacao = IIf(Campos(4).Trim() = "S", True, False)
                AtenderSolicitacao = IIf(Campos(5).Trim() = "S", True, False)
                CriarProdutosCAT = IIf(Campos(6).Trim() = "S", True, False)

                txtUsuarioLogin.Text = UsuarioLoginExecucaoFiscalAmigoCadProd

                ' OK_Click runs directly with OK as sender, and Exit Sub skips the focus setup,
                ' since the form either hides or the process ends.
                OK_Click(OK, e)
                Exit Sub
            End If
        End If

        If txtUsuarioLogin.Text.Trim().Length = 0 Then
            txtUsuarioLogin.Focus()
        Else
            txtSenha.Focus()
        End If

    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim mens As String = ""

        ' Only an empty user name is refused here; an empty password still reaches the checks
        ' below.
        If txtUsuarioLogin.Text = "" Then
            mens = "Informe o Usuário e Senha"
            MsgBox(mens, 48, "MENSAGEM")
            Exit Sub
        End If
        Dim sql As String = ""
        Dim reg As OleDbDataReader
        Try
            ' The connection is made here, at the sign-in, and not with the form.
            DB = New OleDbConnection(Diversos.ConnectionStringDB2)
            cmd.Connection = DB
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            Dim VersaoProdutosNET As String = ""
            ' Only the first row of RFDParametro is read; with no row or an empty column the
            ' required version stays "", which never compares greater, so the update check lets
            ' the user through.
            sql = "select * from MYGASGER..RFDParametro"
            cmd.CommandText = sql
            reg = cmd.ExecuteReader
            If reg.Read() Then
                VersaoProdutosNET = reg("VersaoTelriLorNet").ToString().Trim()
            End If
            reg.Close()
            reg = Nothing

            ' The required and running versions are compared as strings, and a greater required
            ' version ends the process after the message.
            If VersaoProdutosNET > VersaoExecutavelTelriLor() Then
                MsgBox("Sua Versão Instalada é " & VersaoExecutavelTelriLor() & " e voce deverá Atualizar para a Versão " & VersaoProdutosNET, MsgBoxStyle.Exclamation, "MENSAGEM")
                End
                Exit Sub
            End If

            ' The user name NSQP must also match a fixed password (case-insensitive) before the
            ' normal lookup; a mismatch returns without the success or failure handling at the end
            ' of this method.
            If UCase(txtUsuarioLogin.Text) = "NSQP" Then
                If (UCase(txtSenha.Text) <> "<MASTER_PASSWORD>") Then
                    MsgBox("Senha Master Inválida!", 48, "MENSAGEM")
                    Exit Sub
                End If
            End If

            ' The table lookup runs only when no user came from the command line; in that case the
            ' profile and three flags were already set from the command line, and no password is
            ' checked.
            If UsuarioLoginExecucaoFiscalAmigoCadProd.Trim().Length = 0 Then

                ' The subquery adds the profile from RFDUsuariosAdmin by CPF; with no match the
                ' column is NULL, and ToString on DBNull gives "", so PerfilUsuario becomes empty.
                sql = "select u.*, PerfilUsuario = (select PerfilUsuario from RFDUsuariosAdmin a (nolock) where a.CPF = u.CPF)"
                sql = sql & " from MYGASGER.dbo.EFDUsuarios u (NOLOCK)"
                sql = sql & "  where cpf = ?"
                cmd.CommandText = sql
                ' OleDb binds "?" placeholders by position, so the parameter name is ignored;
                ' clearing keeps parameters from an earlier use of the shared command from
                ' shifting the binding.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@cpf", txtUsuarioLogin.Text)
                reg = cmd.ExecuteReader
                If reg.Read() = False Then
                    Throw New Exception("Usuario Nao existe")
                End If
                ' Both stored and typed passwords are trimmed and uppercased, so case and outer
                ' spaces do not matter.
                If Trim(reg("senha").ToString().Trim().ToUpper()) <> txtSenha.Text.Trim().ToUpper() Then
                    Throw New Exception("Senha Invalida")
                End If
                ' A NULL Status counts as "B", so only an explicit "A" lets the sign-in continue.
                If IIf(IsDBNull(reg("Status")), "B", reg("Status").ToString().Trim()) <> "A" Then
                    Throw New Exception("Conta do Usuário no TelriLor Não Esta Ativa!")
                End If

                PerfilUsuario = reg("PerfilUsuario").ToString().Trim()

                ' Each permission flag is True only for "S"; NULL turns into "" through ToString
                ' and so gives False.
                RevisarColecaoIndustria = IIf(reg("RevisarColecaoIndustria").ToString().Trim() = "S", True, False)
                AtribuirStatusIndustria = IIf(reg("AtribuirStatusIndustria").ToString().Trim() = "S", True, False)

                AtenderSolicitacao = IIf(reg("AtenderSolicitacao").ToString().Trim() = "S", True, False)
                AtenderSolicitacaoEANSemColecao = IIf(reg("AtenderSolicitacaoEANSemColecao").ToString().Trim() = "S", True, False)
                ExcluirSolicitacao = IIf(reg("ExcluirSolicitacao").ToString().Trim() = "S", True, False)
                ClassificarSolicitacao = IIf(reg("ClassificarSolicitacao").ToString().Trim() = "S", True, False)
                SolicImpostoCerto = IIf(reg("SolicImpostoCerto").ToString().Trim() = "S", True, False)
                CriarProdutosCAT = IIf(reg("CriarProdutosCAT").ToString().Trim() = "S", True, False)

                MovimentarMudanca = IIf(reg("MovimentarMudanca").ToString().Trim() = "S", True, False)
                AberturaMudanca = IIf(reg("AberturaMudanca").ToString().Trim() = "S", True, False)

                CadastrarFLV = IIf(reg("CadastrarFLV").ToString().Trim() = "S", True, False)

                NivelGestaoColecao = reg("NivelGestaoColecao").ToString().Trim()

                OffLineMensageria = IIf(reg("OffLineMensageria").ToString().Trim() = "S", True, False)

                MatrizConsultarReferencial = IIf(reg("MatrizConsultarReferencial").ToString().Trim() = "S", True, False)
                MatrizManutencaoReferencial = IIf(reg("MatrizManutencaoReferencial").ToString().Trim() = "S", True, False)
                MatrizExportarReferencial = IIf(reg("MatrizExportarReferencial").ToString().Trim() = "S", True, False)
                MatrizImportarReferencial = IIf(reg("MatrizImportarReferencial").ToString().Trim() = "S", True, False)

                MatrizConsultarFederal = IIf(reg("MatrizConsultarFederal").ToString().Trim() = "S", True, False)
                MatrizManutencaoFederal = IIf(reg("MatrizManutencaoFederal").ToString().Trim() = "S", True, False)
                MatrizExportarFederal = IIf(reg("MatrizExportarFederal").ToString().Trim() = "S", True, False)
                MatrizImportarFederal = IIf(reg("MatrizImportarFederal").ToString().Trim() = "S", True, False)
                MatrizAplicarProducaoFederal = IIf(reg("MatrizAplicarProducaoFederal").ToString().Trim() = "S", True, False)

                MatrizConsultarSefaz = IIf(reg("MatrizConsultarSefaz").ToString().Trim() = "S", True, False)
                MatrizManutencaoSefaz = IIf(reg("MatrizManutencaoSefaz").ToString().Trim() = "S", True, False)
                MatrizExportarSefaz = IIf(reg("MatrizExportarSefaz").ToString().Trim() = "S", True, False)
                MatrizImportarSefaz = IIf(reg("MatrizImportarSefaz").ToString().Trim() = "S", True, False)
                MatrizAplicarProducaoSefaz = IIf(reg("MatrizAplicarProducaoSefaz").ToString().Trim() = "S", True, False)

                RenomearNCM = IIf(reg("RenomearNCM").ToString().Trim() = "S", True, False)
                MatrizPodeCopyPasteEAN = IIf(reg("MatrizPodeCopyPasteEAN").ToString().Trim() = "S", True, False)
                MatrizManutencaoProtocolos = IIf(reg("MatrizManutencaoProtocolos").ToString().Trim() = "S", True, False)

                MatrizUFAutorizado = reg("MatrizUFAutorizado").ToString().Trim()

                reg.Close()

            End If

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        Catch ex As Exception
            mens = "Mensagem do Sistema: " & ex.Message
            MsgBox(mens, 48, "MENSAGEM")
        End Try
        reg = Nothing
        cmd = Nothing
        ' The null-conditional covers a connection constructor that threw before DB was assigned.
        If DB?.State = ConnectionState.Open Then
            DB.Close()
        End If

        ' Success depends only on mens staying empty: the user name is saved to settings for the
        ' next start, the main form opens and this form is only hidden.
        If Len(Trim(mens)) = 0 Then
            My.Settings.UsuarioLogin = txtUsuarioLogin.Text.Trim
            My.Settings.Save()
            frmTelriLor.Show()
            Hide()
        Else
            Cancel_Click(sender, e)
        End If
    End Sub

End Class
