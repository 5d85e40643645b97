''' <summary>
''' Registro F600 da EFD Contribuições (contribuição retida na fonte) da caixa de entrada e
''' competência: consulta, inclusão, alteração e exclusão das retenções. Aberta de uma nota de
''' serviço (Acao "NF"), a tela já traz a retenção da nota (nf...) como linha nova da competência.
''' </summary>
Public Class frmF600

    Public CaixaEntrada As String = ""
    Public ConnectionStringSPED As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsEstaServidorHistorico As String = "N"
    Public MySettingsExercicioEscolhido As String = ""
    Public TSPED As String = "N"
    Public Acao As String = ""
    Public nfCNPJ As String = ""
    Public nfVL_RET_PIS As Object = ""
    Public nfVL_RET_COFINS As Object = ""
    Public nfVL_BC_RET As Object = ""

    Private Shared ReadOnly Chaves() As String = {"CaixaEntrada", "Ano", "Mes", "IND_NAT_RET", "DT_RET", "CNPJ", "COD_REC"}
    Private Shared ReadOnly Colunas() As String = {"IND_NAT_RET", "DT_RET", "VL_BC_RET", "VL_RET", "COD_REC", "IND_NAT_REC", "CNPJ", "VL_RET_PIS", "VL_RET_COFINS", "IND_DEC"}
    Private Dados As DataTable

    ''' <summary>Um valor digitado (em reais, "1.234,56") ou já numérico, como Decimal; vazio é zero.</summary>
    Public Shared Function ValorDecimal(ByVal Valor As Object) As Decimal
        If Valor Is Nothing OrElse IsDBNull(Valor) Then Return 0D
        If TypeOf Valor Is String Then
            Dim Texto As String = DirectCast(Valor, String).Trim
            If Texto.Length = 0 Then Return 0D
            Return Decimal.Parse(Texto, Globalization.NumberStyles.Number, New Globalization.CultureInfo("pt-BR"))
        End If
        Return Convert.ToDecimal(Valor)
    End Function

    ''' <summary>A tabela das retenções, com as colunas do F600.</summary>
    Public Shared Function NovaTabela() As DataTable
        Dim Tabela As New DataTable("F600")
        For Each Coluna As String In New String() {"CaixaEntrada", "Ano", "Mes", "IND_NAT_RET", "COD_REC", "IND_NAT_REC", "CNPJ", "IND_DEC"}
            Tabela.Columns.Add(Coluna, GetType(String))
        Next
        Tabela.Columns.Add("DT_RET", GetType(Date))
        For Each Coluna As String In New String() {"VL_BC_RET", "VL_RET", "VL_RET_PIS", "VL_RET_COFINS"}
            Tabela.Columns.Add(Coluna, GetType(Decimal))
        Next
        Return Tabela
    End Function

    ''' <summary>
    ''' A retenção da nota de serviço como linha nova da competência: fonte pagadora, base e as
    ''' parcelas de PIS e COFINS; o valor retido é a soma das duas.
    ''' </summary>
    Public Function NovaRetencaoDaNota(ByVal Tabela As DataTable, ByVal Ano As String, ByVal Mes As String) As DataRow
        Dim Linha As DataRow = Tabela.NewRow
        Linha("CaixaEntrada") = CaixaEntrada.Trim
        Linha("Ano") = Ano
        Linha("Mes") = Mes
        Linha("CNPJ") = nfCNPJ.Trim
        Linha("VL_BC_RET") = ValorDecimal(nfVL_BC_RET)
        Linha("VL_RET_PIS") = ValorDecimal(nfVL_RET_PIS)
        Linha("VL_RET_COFINS") = ValorDecimal(nfVL_RET_COFINS)
        Linha("VL_RET") = CDec(Linha("VL_RET_PIS")) + CDec(Linha("VL_RET_COFINS"))
        Linha("IND_NAT_REC") = "0"
        Linha("IND_DEC") = "0"
        Tabela.Rows.Add(Linha)
        Return Linha
    End Function

    ''' <summary>O que impede gravar a retenção da linha ("" quando nada impede).</summary>
    Public Shared Function ConsistenciaRetencao(ByVal Linha As DataRow) As String
        Dim IndNatRet As String = Linha("IND_NAT_RET").ToString.Trim
        If Array.IndexOf(New String() {"01", "02", "03", "04", "05", "99"}, IndNatRet) < 0 Then Return "Natureza da Retenção Inválida: '" & IndNatRet & "' (01, 02, 03, 04, 05 ou 99)"
        If IsDBNull(Linha("DT_RET")) Then Return "Data da Retenção Não Informada"
        Dim DataRetencao As Date = CDate(Linha("DT_RET"))
        If DataRetencao.Year <> Val(Linha("Ano").ToString) OrElse DataRetencao.Month <> Val(Linha("Mes").ToString) Then Return "Data da Retenção Fora da Competência: " & Format(DataRetencao, "dd/MM/yyyy")
        Dim CNPJ As String = Linha("CNPJ").ToString.Trim
        If CNPJ.Length <> 14 OrElse Not TORROREXMonitorFuncoes.ValidaCNPJ_CPF(CNPJ) Then Return "CNPJ da Fonte Pagadora Inválido: " & CNPJ
        If Linha("IND_NAT_REC").ToString.Trim <> "0" AndAlso Linha("IND_NAT_REC").ToString.Trim <> "1" Then Return "Natureza da Receita Inválida (0 ou 1)"
        If Linha("IND_DEC").ToString.Trim <> "0" AndAlso Linha("IND_DEC").ToString.Trim <> "1" Then Return "Indicador do Declarante Inválido (0 ou 1)"
        If ValorDecimal(Linha("VL_RET")) <= 0D Then Return "Valor Retido Não Informado"
        Return ""
    End Function

    Private Sub frmF600_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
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
        If Acao = "NF" AndAlso Not SomenteLeitura Then NovaRetencaoDaNota(Dados, txtAno.Text.Trim, txtMes.Text.Trim)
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
                "SELECT CaixaEntrada, Ano, Mes, " & String.Join(", ", Colunas) & " FROM F600 (NOLOCK) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? ORDER BY DT_RET",
                CaixaEntrada.Trim, Ano, Mes)
            DataGridView1.DataSource = Dados
        Catch ex As Exception
            MsgBox("Erro ao Consultar o F600: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        If Dados IsNot Nothing AndAlso Dados.GetChanges() IsNot Nothing Then
            If MsgBox("Existem Alterações Não Salvas. Deseja Descartá-las?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        End If
        Pesquisar()
    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        Dim Ano As String = "", Mes As String = ""
        If Not Competencia(Ano, Mes) Then Exit Sub
        Dim Nova As DataRow = Dados.NewRow
        Nova("CaixaEntrada") = CaixaEntrada.Trim
        Nova("Ano") = Ano
        Nova("Mes") = Mes
        Nova("IND_NAT_REC") = "0"
        Nova("IND_DEC") = "0"
        Dados.Rows.Add(Nova)
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        DataGridView1.EndEdit()
        Me.BindingContext(Dados).EndCurrentEdit()
        For Each Linha As DataRow In Dados.Rows
            If Linha.RowState = DataRowState.Added OrElse Linha.RowState = DataRowState.Modified Then
                Dim Erro As String = ConsistenciaRetencao(Linha)
                If Erro.Length <> 0 Then
                    MsgBox(Erro, MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Sub
                End If
            End If
        Next
        Try
            ManutencaoTabela.Gravar(ConnectionStringSPED, "F600", Dados, Chaves, Colunas)
            MsgBox("Retenções Salvas!", MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As Exception
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim Item As DataRowView = TryCast(DataGridView1.CurrentRow.DataBoundItem, DataRowView)
        If Item Is Nothing Then Exit Sub
        If MsgBox("Deseja Excluir a Retenção Selecionada?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        Item.Row.Delete()
        btnSalvar_Click(sender, e)
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
