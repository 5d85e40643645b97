Partial Public Class frmUsuariosAdmin
    Inherits System.Windows.Forms.Form

    Private Sub btnEnviarEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnviarEmail.Click

        Dim i As Integer
        Dim str As String
        Dim err As String
        Dim ex As Exception
        Dim retorno As Integer
        Dim houveFalha As Boolean = False

        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Me.DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Nenhum Email Informado!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        For i = 0 To Me.DataGridView1.SelectedRows.Count - 1

            str = "Prezado Colaborador(a) " & Me.DataGridView1.SelectedRows(i).Cells("Nome").Value.ToString.Trim

            str = str & vbNewLine & vbNewLine & "Sua senha 'administrador/técnico' para acesso ao RFDMonitor é: " & Me.DataGridView1.SelectedRows(i).Cells("Senha").Value.ToString.Trim

            str = str & vbNewLine & vbNewLine & "Esta senha é pessoal e não pode ser cedida ou transferida."

            str = str & vbNewLine & vbNewLine & "DBA - Administração Bando de Dados"

            Try
                Funcoes.EnviaEmail("", 0, "", "", True, "", "noreply@mail.example", Me.DataGridView1.SelectedRows(i).Cells("Email").Value.ToString.Trim, "", "admin@mail.example", "Sua Senha Acesso ao RFDMonitor", str, "", "", False)

            Catch ex

                err = "Erro ao Enviar o Email para o Usuário: " & Me.DataGridView1.SelectedRows(i).Cells("Nome").Value.ToString.Trim

                err = err & vbNewLine & "Erro: " & ex.Message.Trim

                err = err & vbNewLine & vbNewLine & "Deseja Continuar ?"

                houveFalha = True

                retorno = MsgBox(err, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM")

                If retorno = vbNo Then
                    MsgBox("Processo de Envio Interrompido!", MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Sub
                End If

            End Try

        Next

        If houveFalha Then
            MsgBox("Envio Concluído, Porém Houve Falha em Um ou Mais Emails!", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            MsgBox("Enviado(s) Com Sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

    End Sub

    Private Sub btnRefreshPermissao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshPermissao.Click

        If txtCPF.Text.Trim.Length = 0 Then
            MsgBox("Selecione Primeiro Um Usuário", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ADM.PopularListViewCentralizadoresAutorizados(Me.lstSim, Me.lstNao, txtCPF.Text, ListaContextoCentralizadores, My.Settings.ConnectionStringDB2)

        btnCaixaEntrada.Enabled = False
        btnReplicarFlagPermissoes.Enabled = False

        If Not Me.lstSim.Items.Count = 0 Then
            btnCaixaEntrada.Enabled = True
            btnReplicarFlagPermissoes.Enabled = True
        End If

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Dim i As Integer
        Dim ListaDB As String

        If Me.lstNao.Items.Count = 0 Then
            MsgBox("Nenhum Centralizador Selecionado para ser Adicionado aos Permitidos", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ListaDB = ""

        For i = 0 To Me.lstNao.SelectedItems.Count - 1

            ListaDB = ListaDB & Me.lstNao.SelectedItems(i).Text.Trim & "|"

        Next

        If Not ListaDB.Trim.Length = 0 Then
            ListaDB = Mid(ListaDB, 1, ListaDB.Trim.Length - 1)
            AtualizarCentralizadores(Me.btnAdd, ListaDB)

        End If

        btnRefreshPermissao_Click(sender, e)

    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click

        Dim i As Integer
        Dim VetorStringConnection() As String
        Dim id As String
        Dim DB As String
        Dim chave As String
        Dim category As String
        Dim servername, dbname, dbadm, dbport, dblogin, dbsenha, dbsambafilial, dbsambahost, dbsambaname As String
        Dim codigoempresa, centralizadorfiscal As String
        Dim obj As TORROREXFuncoes.Usuarios
        Dim k As Integer
        Dim Lista As String

        If Me.lstSim.SelectedItems.Count = 0 Then
            MsgBox("Nenhum Centralizador Selecionado para ser Removido dos Permitidos", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ReDim VetorStringConnection(lstSim.SelectedItems.Count)

        For i = 0 To lstSim.SelectedItems.Count - 1

            servername = ""
            dbname = ""
            dbadm = ""
            dbport = ""
            dblogin = ""
            dbsenha = ""
            dbsambafilial = ""
            dbsambahost = ""
            dbsambaname = ""
            codigoempresa = ""
            id = ""

            id = Me.lstSim.SelectedItems(i).Text.Trim
            chave = ""
            category = "ONLI"
            centralizadorfiscal = "C"

            Call Funcoes.RecuperaServidoresDatabases2(servername, dbname, dbadm, dbport, dblogin, dbsenha, dbsambafilial, dbsambahost, dbsambaname, codigoempresa, My.Settings.ConnectionStringDB2, id, chave, category, centralizadorfiscal)

            'dbname pode ser P => ProtheusP10/Sankhya ou F => FIRST/FISCAL ou A => ADI ou T => Protheus T
            'isto eh necessario pois quando a conexao com a ADI eh realizada, precisamos usar o dbname A para acessar a tabela usuario (ADI), mas para os autorizados
            'o dbname pode ser P, F, A ou T
            DB = Funcoes.RetornaProviderDatabaseCentralizador(dbname, "P", servername, "", "", "", "")

            VetorStringConnection(i) = DB

        Next

        For k = 0 To VetorStringConnection.Length - 1

            If Not VetorStringConnection(k) Is Nothing Then

                obj = New TORROREXFuncoes.Usuarios(My.Settings.UsuarioLogin)

                obj.DB.ConnectionString = VetorStringConnection(k)

                obj.Usuario = Me.txtUsuario.Text.Trim

                obj.CPF = Me.txtCPF.Text.Trim

                If obj.ExcluirRegistro() = False Then
                    MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                End If

            End If

        Next

        Lista = ""

        For i = 0 To lstSim.SelectedItems.Count - 1

            Lista = Lista & Me.lstSim.SelectedItems(i).Text.Trim & "|"

        Next

        If Not Lista.Trim.Length = 0 Then
            Lista = Mid(Lista, 1, Lista.Trim.Length - 1)
            If ADM.AdicionarCentralizadorUsuarioOperacional(My.Settings.ConnectionStringDB2, Me.txtCPF.Text, "", Lista) = False Then
                Exit Sub
            End If
        End If

        btnRefreshPermissao_Click(sender, e)

    End Sub

    Private Sub btnLocalizarGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLocalizarGrid.Click

        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Existem Registros na GRID Para Serem Localizados", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim procurar As String
        procurar = ""
        procurar = InputBox("Entre com Qualquer Informação:", "Localizar")
        If procurar.Trim.Length = 0 Then Exit Sub
        Dim posx, posy As Int64
        posx = DataGridView1.CurrentCell.RowIndex
        posy = DataGridView1.CurrentCell.ColumnIndex
        If MsgBox("Pesquisar a partir desta posição? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = vbNo Then
            posx = 0
            posy = -1
        End If
        Dim resultado As String
        resultado = Nothing
        For Each registro As DataGridViewRow In DataGridView1.Rows
            For Each Celula As DataGridViewCell In DataGridView1.Rows(registro.Index).Cells
                If Celula.RowIndex < posx Then
                    GoTo continuar
                ElseIf Celula.RowIndex = posx And Celula.ColumnIndex <= posy Then
                    GoTo continuar
                End If
                resultado = Celula.Value.ToString.Trim.ToLower
                If resultado.Contains(procurar.ToLower) Then
                    DataGridView1.Rows(Celula.RowIndex).Selected = True
                    Celula.Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = Celula.RowIndex
                    DataGridView1.CurrentCell = Celula
                    Exit Sub
                End If
continuar:
            Next
        Next

    End Sub

    Private Sub btnCaixaEntrada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCaixaEntrada.Click, btnCaixaEntrada2.Click

        Dim centralizador As String
        Dim obj As frmPermissaoCaixaEntrada

        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Me.DataGridView1.Rows(LinhaGrid).Cells("PerfilUsuario").Value.ToString.Trim = "5" Then
            MsgBox("Não é necessário liberar a(s) Caixa(s) de Entrada para este Centralizador, pois" & Chr(160) & "o usuário é do tipo perfil nível '5'.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        centralizador = ""

        If sender.name = "btnCaixaEntrada" Then
            If lstSim.SelectedItems.Count = 0 Then
                MsgBox("Selecione um Centralizador", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
            centralizador = lstSim.SelectedItems(0).Text.Trim
        ElseIf sender.name = "btnCaixaEntrada2" Then
            If Not DataGridView1.SelectedRows.Count = 1 Then
                MsgBox("Selecione um Usuário", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
            centralizador = My.Settings.IDCentralizador
        End If

        obj = New frmPermissaoCaixaEntrada

        obj.Centralizador = centralizador

        obj.CPF = Me.txtCPF.Text.Trim

        obj.Usuario = Me.txtUsuario.Text.Trim

        obj.ShowDialog()

    End Sub

    Private Sub AtualizarCentralizadores(ByVal sender As Object, ByVal lstNaoCentralizadores As String)

        Dim VetorListaNaoCentralizadores() As String
        Dim VetorStringConnection() As String
        Dim i, k As Integer
        Dim pcp As TORROREXFuncoes.Usuarios
        Dim id As String
        Dim DB As String
        Dim chave As String
        Dim category As String
        Dim servername, dbname, dbadm, dbport, dblogin, dbsenha, dbsambafilial, dbsambahost, dbsambaname As String
        Dim VetorString() As String
        Dim obj As TORROREXFuncoes.Usuarios
        Dim permissao As Boolean
        Dim existe As Boolean
        Dim Msg As String
        Dim centralizadorfiscal As String
        Dim codigoempresa As String

        VetorListaNaoCentralizadores = lstNaoCentralizadores.Trim.Split("|")

        ReDim VetorStringConnection(VetorListaNaoCentralizadores.Count)

        pcp = New TORROREXFuncoes.Usuarios(My.Settings.UsuarioLogin)

        For i = 0 To VetorListaNaoCentralizadores.Count - 1

            servername = ""
            dbname = ""
            dbadm = ""
            dbport = ""
            dblogin = ""
            dbsenha = ""
            dbsambafilial = ""
            dbsambahost = ""
            dbsambaname = ""
            codigoempresa = ""
            id = ""

            id = VetorListaNaoCentralizadores(i).Trim.Trim
            chave = ""
            category = "ONLI"
            centralizadorfiscal = "C"
            Call Funcoes.RecuperaServidoresDatabases2(servername, dbname, dbadm, dbport, dblogin, dbsenha, dbsambafilial, dbsambahost, dbsambaname, codigoempresa, My.Settings.ConnectionStringDB2, id, chave, category, centralizadorfiscal)

            'dbname pode ser P => ProtheusP10/Sankhya ou F => FIRST/FISCAL ou A => ADI ou T => Protheus T
            'isto eh necessario pois quando a conexao com a ADI eh realizada, precisamos usar o dbname A para acessar a tabela usuario (ADI), mas para os autorizados
            'o dbname pode ser P, F, A ou T
            DB = Funcoes.RetornaProviderDatabaseCentralizador(dbname, "P", servername, "", "", "", "")

            permissao = False
            existe = False
            Msg = ""

            'Centralizador ProtheusP10/Sankhya ou FIRST/FISCAL
            pcp.VerificaExistenciaUsuarioCPF(Me.txtCPF.Text.Trim, permissao, existe, Msg, DB)

            If Msg.Trim.Length <> 0 Then
                MsgBox("No Centralizador " & VetorListaNaoCentralizadores(i).Trim.Trim & " este CPF ja esta associado a outro usuario " & Msg & " e não pode ser associado a este usuario " & Me.txtUsuario.Text, MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If

            VetorStringConnection(i) = DB & "|" & IIf(permissao = True, "SIM", "NAO")

        Next

        For k = 0 To VetorStringConnection.Length - 1

            If Not VetorStringConnection(k) Is Nothing Then

                VetorString = VetorStringConnection(k).Split("|")

                obj = New TORROREXFuncoes.Usuarios(My.Settings.UsuarioLogin)

                obj.DB.ConnectionString = VetorString(0)

                obj.CPF = Me.txtCPF.Text

                obj.Usuario = Me.txtCPF.Text

                obj.Nome = Me.txtNome.Text

                obj.Email = ADM.Email

                If Mid(Me.cmbStatus.Text, 1, 1) = "A" Then
                    obj.Ativo = True
                Else
                    obj.Ativo = False
                End If

                obj.AbaSPED = IIf(ADM.AbaSPED = "S", True, False)
                obj.DigitarProdutoRelacionado = IIf(ADM.DigitarProdutoRelacionado = "S", True, False)

                obj.BloqueioAplicacao = IIf(ADM.BloqueioAplicacao = "S", True, False)
                obj.CfopBloqueio = ADM.CfopBloqueio
                obj.TrocarStatusNFE = IIf(ADM.TrocarStatusNFE = "S", True, False)
                obj.ExcluirArquivoECF = IIf(ADM.ExcluirArquivoECF = "S", True, False)
                obj.ExcluirNF1 = IIf(ADM.ExcluirNF1 = "S", True, False)
                obj.VerSenha = IIf(ADM.VerSenha = "S", True, False)
                obj.MarcarNFEImpSPED = IIf(ADM.MarcarNFEImpSPED = "S", True, False)

                'ManifestacaoDestinatario (S)im,(N)ao,(A)Solicita a operadora verificar liberacao para o cliente ou bloquear
                obj.ManifestacaoDestinatario = ADM.ManifestacaoDestinatario
                obj.NaoPodeImprimirDANFE = IIf(ADM.NaoPodeImprimirDANFE = "S", True, False)
                obj.ManifestacaoCiencia = IIf(ADM.ManifestacaoCiencia = "S", True, False)
                obj.ManifestacaoConfirmacao = IIf(ADM.ManifestacaoConfirmacao = "S", True, False)
                obj.ManifestacaoDesconhecimento = IIf(ADM.ManifestacaoDesconhecimento = "S", True, False)
                obj.ManifestacaoOperNaoRealizada = IIf(ADM.ManifestacaoOperNaoRealizada = "S", True, False)
                obj.RespeitaDataLimite = IIf(ADM.RespeitaDataLimite = "S", True, False)
                obj.SubirXMLAdHoc = IIf(ADM.SubirXMLAdHoc = "S", True, False)
                obj.ConvSintegra = IIf(ADM.ConvSintegra = "S", True, False)
                obj.PermCadastroProdutos = IIf(ADM.PermCadastroProdutos = "S", True, False)
                obj.ClassificarSolicitacao = IIf(ADM.ClassificarSolicitacao = "S", True, False)
                obj.AtenderSolicitacao = IIf(ADM.AtenderSolicitacao = "S", True, False)
                obj.CriarProdutosCAT = IIf(ADM.CriarProdutosCAT = "S", True, False)
                obj.PermNotaServico = IIf(ADM.PermNotaServico = "S", True, False)

                obj.PermSincronizacaoCad = IIf(ADM.PermSincronizacaoCad = "S", True, False)

                obj.PermGestaoProcesso = IIf(ADM.PermGestaoProcesso = "S", True, False)

                obj.PermMovimento = IIf(ADM.PermMovimento = "S", True, False)

                obj.HabilitarFilaTSPED = IIf(ADM.HabilitarFilaTSPED = "S", True, False)

                obj.Intervencao = IIf(ADM.Intervencao = "S", True, False)
                obj.ValidaNCM = IIf(ADM.ValidaNCM = "S", True, False)

                'copia biblioteca anexo tickets
                obj.ShadowCenter = ADM.ShadowCenter

                'gestao competencia
                obj.GestaoCompetencia = ADM.GestaoCompetencia

                obj.TicketCompetenciaFechada = IIf(ADM.TicketCompetenciaFechada = "S", True, False)

                obj.Endereco = Me.txtEndereco.Text

                obj.Bairro = Me.txtBairro.Text

                obj.Complemento = Me.txtComplemento.Text

                obj.Nro = Me.txtNro.Text

                obj.CEP = Me.txtCEP.Text

                obj.CRC = Me.txtCRC.Text

                obj.CodigoCidade = Me.txtCodigoCidade.Text

                obj.Cidade = Me.txtCidade.Text

                obj.CodigoCidade = Me.txtCodigoCidade.Text

                obj.Cidade = Me.txtCidade.Text

                obj.UF = Me.cmbUF.SelectedValue

                obj.CNPJContabilista = Me.txtCNPJContabilista.Text

                obj.TelefoneContabilista = Me.txtTelefone.Text

                obj.FAXContabilista = Me.txtFAX.Text

                If VetorString(1) = "NAO" Then
                    If obj.IncluirRegistro() = False Then
                        MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                        Exit Sub
                    End If
                Else
                    If obj.AlterarRegistro() = False Then
                        MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                        Exit Sub
                    End If
                End If

            End If

        Next

        If sender.name = "btnAdd" Then
            If ADM.AdicionarCentralizadorUsuarioOperacional(My.Settings.ConnectionStringDB2, Me.txtCPF.Text, lstNaoCentralizadores, "") = False Then
                Exit Sub
            End If
        End If

    End Sub

End Class
