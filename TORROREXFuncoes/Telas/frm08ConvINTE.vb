''' <summary>
''' Regras de conversão de CFOP e CST da integração de documentos (TORROREXRegrasConvCFOP da base
''' do centralizador): por imposto e nome de regra, cada CFOP/CST/aplicação de saída do emitente
''' leva ao CFOP/CST de entrada. Vinda da tela de integração (VindoTelaIntegracao), a tela traz as
''' regras que faltam (tabela 0 de DataSet) como linhas novas, para o usuário completar e salvar.
''' </summary>
Public Class frm08ConvINTE

    Public Identificacao As String = ""
    Public MySettingsConnectionStringDB2 As String = ""
    Public MySettingsConnectionStringDB As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public OptanteSimplesNacional As String = ""
    Public DefaulUsoNFEntrada As String = ""
    Public TSPED As String = "N"
    Public TipoImpostoIntegracao As String = ""
    Public NomeRegraIntegracao As String = ""
    Public VindoTelaIntegracao As Boolean = False
    Public DataSet As DataSet

    Private Shared ReadOnly Chaves() As String = {"TipoImposto", "NomeRegra", "CFOP", "CST", "Aplicacao"}
    Private Shared ReadOnly Colunas() As String = {"CFOP", "CST", "Aplicacao", "CFOPPara", "CSTPara", "AplicacaoComportamento", "CodContIntegracao", "CodContAux1", "UsuarioManutencao", "DataHoraManutencao"}
    Private Dados As DataTable
    Private Abrindo As Boolean = False

    Public Shared Function NovaTabela() As DataTable
        Dim Tabela As New DataTable("TORROREXRegrasConvCFOP")
        For Each Coluna As String In New String() {"TipoImposto", "NomeRegra", "CFOP", "CST", "Aplicacao", "CFOPPara", "CSTPara", "AplicacaoComportamento", "CodContIntegracao", "CodContAux1", "UsuarioManutencao"}
            Tabela.Columns.Add(Coluna, GetType(String))
        Next
        Tabela.Columns.Add("DataHoraManutencao", GetType(Date))
        Return Tabela
    End Function

    ''' <summary>
    ''' Põe em Regras, como linhas novas do imposto e da regra da integração, as regras faltantes
    ''' (CFOP, CST e aplicação; sem aplicação vale o uso padrão da NF de entrada) que ainda não
    ''' estão lá.
    ''' </summary>
    Public Sub IncluirRegrasFaltantes(ByVal Regras As DataTable, ByVal Faltantes As DataTable)
        For Each Falta As DataRow In Faltantes.Rows
            Dim Aplicacao As String = If(Faltantes.Columns.Contains("Aplicacao"), Falta("Aplicacao").ToString.Trim, "")
            If Aplicacao.Length = 0 Then Aplicacao = DefaulUsoNFEntrada.Trim
            Dim CFOP As String = Falta("CFOP").ToString.Trim
            Dim CST As String = Falta("CST").ToString.Trim
            Dim Existe As Boolean = Regras.Rows.Cast(Of DataRow).Any(Function(r) r.RowState <> DataRowState.Deleted AndAlso
                r("CFOP").ToString.Trim = CFOP AndAlso r("CST").ToString.Trim = CST AndAlso r("Aplicacao").ToString.Trim = Aplicacao)
            If Existe Then Continue For
            Dim Nova As DataRow = Regras.NewRow
            Nova("TipoImposto") = TipoImpostoIntegracao.Trim
            Nova("NomeRegra") = NomeRegraIntegracao.Trim
            Nova("CFOP") = CFOP
            Nova("CST") = CST
            Nova("Aplicacao") = Aplicacao
            Regras.Rows.Add(Nova)
        Next
    End Sub

    ''' <summary>O que impede gravar a regra da linha ("" quando nada impede).</summary>
    Public Shared Function ConsistenciaRegra(ByVal Linha As DataRow) As String
        Dim CFOP As String = Linha("CFOP").ToString.Trim
        Dim CFOPPara As String = Linha("CFOPPara").ToString.Trim
        Dim Aplicacao As String = Linha("Aplicacao").ToString.Trim
        If Not (CFOP.Length = 4 AndAlso CFOP.All(AddressOf Char.IsDigit)) Then Return "CFOP Inválido: " & CFOP
        If Linha("CST").ToString.Trim.Length = 0 Then Return "CST Não Informado (CFOP " & CFOP & ")"
        If Not (Aplicacao.Length <> 0 AndAlso Aplicacao.Length <= 4 AndAlso Aplicacao.All(AddressOf Char.IsDigit)) Then Return "Aplicação Inválida (até 9999): " & Aplicacao & " (CFOP " & CFOP & ")"
        If Not (CFOPPara.Length = 4 AndAlso CFOPPara.All(AddressOf Char.IsDigit)) Then Return "CFOP Para Inválido: '" & CFOPPara & "' (CFOP " & CFOP & ")"
        If Linha("CSTPara").ToString.Trim.Length = 0 Then Return "CST Para Não Informado (CFOP " & CFOP & ")"
        Return ""
    End Function

    Private Sub frm08ConvINTE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        DataGridView1.AutoGenerateColumns = False
        Abrindo = True
        cmbTipoImposto.SelectedIndex = Math.Max(0, cmbTipoImposto.Items.IndexOf(TipoImpostoIntegracao.Trim))
        Abrindo = False
        cmbNomeRegra.Text = NomeRegraIntegracao.Trim
        Dados = NovaTabela()
        DataGridView1.DataSource = Dados
        If MySettingsConnectionStringDB.Trim.Length <> 0 Then
            CarregarNomesRegras()
            If cmbNomeRegra.Text.Trim.Length <> 0 Then Pesquisar()
        End If
        If VindoTelaIntegracao AndAlso DataSet IsNot Nothing AndAlso DataSet.Tables.Count <> 0 Then
            cmbTipoImposto.Enabled = False
            cmbNomeRegra.Enabled = False
            IncluirRegrasFaltantes(Dados, DataSet.Tables(0))
        End If
    End Sub

    Private Sub CarregarNomesRegras()
        Try
            Dim Nomes As DataTable = AcessoBanco.Consultar(MySettingsConnectionStringDB,
                "SELECT DISTINCT NomeRegra FROM TORROREXRegrasConvCFOP (NOLOCK) WHERE TipoImposto = ? ORDER BY NomeRegra", cmbTipoImposto.Text)
            Dim Texto As String = cmbNomeRegra.Text
            cmbNomeRegra.Items.Clear()
            For Each Nome As DataRow In Nomes.Rows
                cmbNomeRegra.Items.Add(Nome("NomeRegra").ToString.Trim)
            Next
            cmbNomeRegra.Text = Texto
        Catch ex As Exception
            MsgBox("Erro ao Carregar as Regras: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub Pesquisar()
        Try
            Dados = AcessoBanco.Consultar(MySettingsConnectionStringDB,
                "SELECT " & String.Join(", ", Chaves) & ", CFOPPara, CSTPara, AplicacaoComportamento, CodContIntegracao, CodContAux1, UsuarioManutencao, DataHoraManutencao" &
                " FROM TORROREXRegrasConvCFOP (NOLOCK) WHERE TipoImposto = ? AND NomeRegra = ? ORDER BY CFOP, CST, Aplicacao",
                cmbTipoImposto.Text, cmbNomeRegra.Text.Trim)
            DataGridView1.DataSource = Dados
        Catch ex As Exception
            MsgBox("Erro ao Consultar as Regras: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub cmbTipoImposto_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoImposto.SelectedIndexChanged
        If Not Abrindo AndAlso MySettingsConnectionStringDB.Trim.Length <> 0 Then CarregarNomesRegras()
    End Sub

    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        If cmbNomeRegra.Text.Trim.Length = 0 Then
            MsgBox("Informe o Nome da Regra", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If Dados.GetChanges() IsNot Nothing AndAlso MsgBox("Existem Alterações Não Salvas. Deseja Descartá-las?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        Pesquisar()
    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        If cmbNomeRegra.Text.Trim.Length = 0 Then
            MsgBox("Informe o Nome da Regra", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Dim Nova As DataRow = Dados.NewRow
        Nova("TipoImposto") = cmbTipoImposto.Text
        Nova("NomeRegra") = cmbNomeRegra.Text.Trim
        Nova("Aplicacao") = DefaulUsoNFEntrada.Trim
        Dados.Rows.Add(Nova)
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        DataGridView1.EndEdit()
        Me.BindingContext(Dados).EndCurrentEdit()
        For Each Linha As DataRow In Dados.Rows
            If Linha.RowState = DataRowState.Added OrElse Linha.RowState = DataRowState.Modified Then
                Dim Erro As String = ConsistenciaRegra(Linha)
                If Erro.Length <> 0 Then
                    MsgBox(Erro, MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Sub
                End If
                Linha("UsuarioManutencao") = MySettingsUsuarioLogin.Trim
                Linha("DataHoraManutencao") = Now
            End If
        Next
        Try
            ManutencaoTabela.Gravar(MySettingsConnectionStringDB, "TORROREXRegrasConvCFOP", Dados, Chaves, Colunas)
            MsgBox("Regras Salvas!", MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As Exception
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim Item As DataRowView = TryCast(DataGridView1.CurrentRow.DataBoundItem, DataRowView)
        If Item Is Nothing Then Exit Sub
        If MsgBox("Deseja Excluir a Regra do CFOP " & Item("CFOP").ToString & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        Item.Row.Delete()
        btnSalvar_Click(sender, e)
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
