''' <summary>
''' Contas contábeis das CFOPs para a escrituração (RFDCFOP da base do centralizador): para cada
''' CFOP, as contas de débito e crédito, o histórico padrão e seu complemento e se movimenta
''' estoque, que a integração contábil usa. A lista de CFOPs é fixa; a tela altera esses campos.
''' </summary>
Public Class frmTORROREXMonitorCFOP

    Public IDCentralizador As String = ""
    Public CaixaEntrada As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public CaixaEntradaBaseRelacionaProduto As String = ""
    Public ListaCaixasCentralizadores As String = ""
    Public UsuarioLogin As String = ""
    Public OrigemTela As String = ""

    Private Shared ReadOnly Colunas() As String = {"ContaContabilDebito", "ContaContabilCredito", "CodigoHistoricoPadrao", "ComplementoHistoricoPadrao", "MovimentaEstoque"}
    Private Dados As DataTable

    ''' <summary>O que impede gravar a linha da CFOP ("" quando nada impede).</summary>
    Public Shared Function ConsistenciaCFOP(ByVal Linha As DataRow) As String
        Dim MovimentaEstoque As String = Linha("MovimentaEstoque").ToString.Trim.ToUpper
        If MovimentaEstoque.Length <> 0 AndAlso MovimentaEstoque <> "S" AndAlso MovimentaEstoque <> "N" Then Return "Movimenta Estoque Deve Ser S ou N (CFOP " & Linha("CFOP").ToString.Trim & ")"
        If Linha("ComplementoHistoricoPadrao").ToString.Trim.Length <> 0 AndAlso Linha("CodigoHistoricoPadrao").ToString.Trim.Length = 0 Then
            Return "Complemento Sem Histórico Padrão (CFOP " & Linha("CFOP").ToString.Trim & ")"
        End If
        Return ""
    End Function

    Private Sub frmTORROREXMonitorCFOP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        DataGridView1.AutoGenerateColumns = False
        If MySettingsConnectionStringCENTRALIZADOR.Trim.Length <> 0 Then Pesquisar()
    End Sub

    Private Sub Pesquisar()
        Try
            Dados = AcessoBanco.Consultar(MySettingsConnectionStringCENTRALIZADOR,
                "SELECT CFOP, Descricao, ContaContabilDebito, ContaContabilCredito, CodigoHistoricoPadrao, ComplementoHistoricoPadrao, MovimentaEstoque" &
                " FROM RFDCFOP (NOLOCK) WHERE CFOP LIKE ? ORDER BY CFOP", txtFiltroCFOP.Text.Trim.Replace(".", "") & "%")
            DataGridView1.DataSource = Dados
        Catch ex As Exception
            MsgBox("Erro ao Consultar as CFOPs: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        If Dados IsNot Nothing AndAlso Dados.GetChanges() IsNot Nothing AndAlso MsgBox("Existem Alterações Não Salvas. Deseja Descartá-las?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        If MySettingsConnectionStringCENTRALIZADOR.Trim.Length <> 0 Then Pesquisar()
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        If Dados Is Nothing Then Exit Sub
        DataGridView1.EndEdit()
        Me.BindingContext(Dados).EndCurrentEdit()
        Try
            For Each Linha As DataRow In Dados.Rows
                If Linha.RowState <> DataRowState.Modified Then Continue For
                Dim Erro As String = ConsistenciaCFOP(Linha)
                For Each Conta As String In New String() {"ContaContabilDebito", "ContaContabilCredito"}
                    If Erro.Length = 0 AndAlso Linha(Conta).ToString.Trim.Length <> 0 AndAlso Not TORROREXMonitorFuncoes.ValidaContaContabil(Linha(Conta), MySettingsConnectionStringCENTRALIZADOR) Then
                        Erro = "Conta Contábil Inválida: " & Linha(Conta).ToString.Trim & " (CFOP " & Linha("CFOP").ToString.Trim & ")"
                    End If
                Next
                If Erro.Length <> 0 Then
                    MsgBox(Erro, MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Sub
                End If
                Linha("MovimentaEstoque") = Linha("MovimentaEstoque").ToString.Trim.ToUpper
            Next
            ManutencaoTabela.Gravar(MySettingsConnectionStringCENTRALIZADOR, "RFDCFOP", Dados, New String() {"CFOP"}, Colunas)
            MsgBox("Contas das CFOPs Salvas!", MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As Exception
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
