''' <summary>
''' Registro 1601 da EFD ICMS/IPI (operações com instrumentos de pagamentos eletrônicos) da caixa
''' de entrada e competência: por instituição de pagamento e intermediador, os totais de vendas e
''' prestações, de ISS e de outros valores; consulta, inclusão, alteração e exclusão.
''' </summary>
Public Class frmR1601

    Public CaixaEntrada As String = ""
    Public NomeCaixaEntrada As String = ""
    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringSPED As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public INTENativ As String = ""
    Public TSPED As String = "N"
    Public MySettingsEstaServidorHistorico As String = "N"
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsUsuarioLogin As String = ""

    Private Shared ReadOnly Chaves() As String = {"CaixaEntrada", "Ano", "Mes", "COD_PART_IP", "COD_PART_IT"}
    Private Shared ReadOnly Colunas() As String = {"COD_PART_IP", "COD_PART_IT", "TOT_VS", "TOT_ISS", "TOT_OUTROS"}
    Private Dados As DataTable

    Public Shared Function NovaTabela() As DataTable
        Dim Tabela As New DataTable("R1601")
        For Each Coluna As String In New String() {"CaixaEntrada", "Ano", "Mes", "COD_PART_IP", "COD_PART_IT"}
            Tabela.Columns.Add(Coluna, GetType(String))
        Next
        For Each Coluna As String In New String() {"TOT_VS", "TOT_ISS", "TOT_OUTROS"}
            Tabela.Columns.Add(Coluna, GetType(Decimal))
        Next
        Return Tabela
    End Function

    ''' <summary>O que impede gravar a linha ("" quando nada impede).</summary>
    Public Shared Function ConsistenciaR1601(ByVal Linha As DataRow) As String
        Dim IP As String = Linha("COD_PART_IP").ToString.Trim
        Dim IT As String = Linha("COD_PART_IT").ToString.Trim
        If IP.Length <> 14 OrElse Not TORROREXMonitorFuncoes.ValidaCNPJ_CPF(IP) Then Return "CNPJ da Instituição de Pagamento Inválido: '" & IP & "'"
        If IT.Length <> 0 AndAlso (IT.Length <> 14 OrElse Not TORROREXMonitorFuncoes.ValidaCNPJ_CPF(IT)) Then Return "CNPJ do Intermediador Inválido: " & IT
        For Each Coluna As String In New String() {"TOT_VS", "TOT_ISS", "TOT_OUTROS"}
            If Not IsDBNull(Linha(Coluna)) AndAlso CDec(Linha(Coluna)) < 0D Then Return "Valor Negativo em " & Coluna & " (" & IP & ")"
        Next
        Return ""
    End Function

    Private Sub frmR1601_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        DataGridView1.AutoGenerateColumns = False
        txtAno.Text = If(MySettingsExercicioEscolhido.Trim.Length = 4, MySettingsExercicioEscolhido.Trim, Format(Today, "yyyy"))
        txtMes.Text = Format(Today, "MM")
        Dim SomenteLeitura As Boolean = (MySettingsEstaServidorHistorico = "S")
        btnNovo.Enabled = Not SomenteLeitura
        btnSalvar.Enabled = Not SomenteLeitura
        btnExcluir.Enabled = Not SomenteLeitura
        DataGridView1.ReadOnly = SomenteLeitura
        Dados = NovaTabela()
        DataGridView1.DataSource = Dados
        If ConnectionStringSPED.Trim.Length <> 0 Then Pesquisar()
    End Sub

    Private Function Competencia(ByRef Ano As String, ByRef Mes As String) As Boolean
        Ano = txtAno.Text.Trim
        Mes = Format(Val(txtMes.Text), "00")
        If Ano.Length <> 4 OrElse Val(Ano) < 2000 OrElse Val(Mes) < 1 OrElse Val(Mes) > 12 Then
            MsgBox("Competência Inválida", MsgBoxStyle.Exclamation, "MENSAGEM")
            Return False
        End If
        Return True
    End Function

    Private Sub Pesquisar()
        Dim Ano As String = "", Mes As String = ""
        If Not Competencia(Ano, Mes) Then Exit Sub
        Try
            Dados = AcessoBanco.Consultar(ConnectionStringSPED,
                "SELECT CaixaEntrada, Ano, Mes, COD_PART_IP, COD_PART_IT, TOT_VS, TOT_ISS, TOT_OUTROS FROM R1601 (NOLOCK) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? ORDER BY COD_PART_IP, COD_PART_IT",
                CaixaEntrada.Trim, Ano, Mes)
            DataGridView1.DataSource = Dados
        Catch ex As Exception
            MsgBox("Erro ao Consultar o Registro 1601: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        If Dados.GetChanges() IsNot Nothing AndAlso MsgBox("Existem Alterações Não Salvas. Deseja Descartá-las?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        Pesquisar()
    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        Dim Ano As String = "", Mes As String = ""
        If Not Competencia(Ano, Mes) Then Exit Sub
        Dim Nova As DataRow = Dados.NewRow
        Nova("CaixaEntrada") = CaixaEntrada.Trim
        Nova("Ano") = Ano
        Nova("Mes") = Mes
        Nova("COD_PART_IT") = ""
        Nova("TOT_VS") = 0D
        Nova("TOT_ISS") = 0D
        Nova("TOT_OUTROS") = 0D
        Dados.Rows.Add(Nova)
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        DataGridView1.EndEdit()
        Me.BindingContext(Dados).EndCurrentEdit()
        For Each Linha As DataRow In Dados.Rows
            If Linha.RowState = DataRowState.Added OrElse Linha.RowState = DataRowState.Modified Then
                Dim Erro As String = ConsistenciaR1601(Linha)
                If Erro.Length <> 0 Then
                    MsgBox(Erro, MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Sub
                End If
            End If
        Next
        Try
            ManutencaoTabela.Gravar(ConnectionStringSPED, "R1601", Dados, Chaves, Colunas)
            MsgBox("Registros Salvos!", MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As Exception
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim Item As DataRowView = TryCast(DataGridView1.CurrentRow.DataBoundItem, DataRowView)
        If Item Is Nothing Then Exit Sub
        If MsgBox("Deseja Excluir a Linha Selecionada?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        Item.Row.Delete()
        btnSalvar_Click(sender, e)
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
