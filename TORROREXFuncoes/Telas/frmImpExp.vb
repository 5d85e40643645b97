''' <summary>
''' Importação e exportação do cadastro de produtos da caixa de entrada (tabela Produtos da base
''' SPED) por arquivo texto separado por ";", com uma linha de cabeçalho com os nomes das colunas:
''' a exportação grava o cadastro; a importação lê um arquivo nesse formato, mostra as linhas,
''' aponta as que não passam nas consistências do cadastro e grava as demais (incluindo os
''' produtos novos e atualizando os existentes). Com TelaOrigem "SomenteExportarINTE" só exporta.
''' </summary>
Public Class frmImpExp

    Public CaixaEntrada As String = ""
    Public ConnectionStringSPED As String = ""
    Public EstaServidorHistorico As String = "N"
    Public PRD As String = "N"
    Public INTE As String = "N"
    Public TSPED As String = "N"
    Public MySettingsPerfilUsuario As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsIDCentralizador As String = ""
    Public RegimeEspecialICMS2 As String = ""
    Public RegimeTributario As String = ""
    Public CaixaEntradaBaseRelacionaProduto As String = ""
    Public IndAtiv As String = ""
    Public TelaOrigem As String = ""
    Public WSProducaoPRD As String = ""

    ''' <summary>As colunas do arquivo, na ordem em que a exportação as grava.</summary>
    Public Shared ReadOnly ColunasArquivo() As String = {"Produto", "CB", "Descricao", "Apelido", "capitulo", "item", "UnidadeEstoque", "TipoItem", "CodigoServico",
                                                        "ProdutoEssencial", "ContaContabil", "ContaContabilEntradas", "ProdutoReferencialSPED", "Desativado"}
    Private Importados As DataTable

    ''' <summary>
    ''' As linhas de um arquivo de produtos: o cabeçalho diz a ordem das colunas (as que faltam ficam
    ''' vazias, as desconhecidas são ignoradas); a coluna Inconsistencia traz o que impede gravar a linha.
    ''' </summary>
    Public Shared Function LerArquivoProdutos(ByVal Arquivo As String) As DataTable
        Dim Tabela As New DataTable("Produtos")
        For Each Coluna As String In ColunasArquivo
            Tabela.Columns.Add(Coluna, GetType(String))
        Next
        Tabela.Columns.Add("Inconsistencia", GetType(String))
        Using Leitor As New FileIO.TextFieldParser(Arquivo, System.Text.Encoding.UTF8)
            Leitor.TextFieldType = FileIO.FieldType.Delimited
            Leitor.SetDelimiters(";")
            Leitor.HasFieldsEnclosedInQuotes = True
            If Leitor.EndOfData Then Return Tabela
            Dim Cabecalho() As String = Leitor.ReadFields()
            Dim Posicao As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
            For i As Integer = 0 To Cabecalho.Length - 1
                Posicao(Cabecalho(i).Trim) = i
            Next
            If Not Posicao.ContainsKey("Produto") Then Throw New Exception("Arquivo Sem a Coluna 'Produto' no Cabeçalho")
            While Not Leitor.EndOfData
                Dim Campos() As String = Leitor.ReadFields()
                If Campos Is Nothing OrElse Campos.All(Function(c) c.Trim.Length = 0) Then Continue While
                Dim Linha As DataRow = Tabela.NewRow
                For Each Coluna As String In ColunasArquivo
                    Linha(Coluna) = If(Posicao.ContainsKey(Coluna) AndAlso Posicao(Coluna) < Campos.Length, Campos(Posicao(Coluna)).Trim, "")
                Next
                Linha("Inconsistencia") = frmProduto.ConsistenciaProduto(Linha)
                Tabela.Rows.Add(Linha)
            End While
        End Using
        Return Tabela
    End Function

    Private Sub frmImpExp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim SomenteExportar As Boolean = (TelaOrigem = "SomenteExportarINTE" OrElse EstaServidorHistorico = "S")
        btnImportar.Visible = Not SomenteExportar
        btnGravar.Visible = Not SomenteExportar
        btnGravar.Enabled = False
    End Sub

    Private Sub btnExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportar.Click
        Using Dialogo As New SaveFileDialog
            Dialogo.Filter = "Arquivo Texto (*.txt)|*.txt|Todos os Arquivos (*.*)|*.*"
            Dialogo.FileName = "Produtos_" & CaixaEntrada.Trim & ".txt"
            If Dialogo.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            Try
                Dim Produtos As DataTable = AcessoBanco.Consultar(ConnectionStringSPED, "SELECT " & String.Join(", ", ColunasArquivo) & " FROM Produtos (NOLOCK) ORDER BY Produto")
                Dim Dados As New DataSet
                Dados.Tables.Add(Produtos)
                TORROREXMonitorFuncoes.DatatableToCSV(Dados, Dialogo.FileName, ";")
                lblStatus.Text = Produtos.Rows.Count & " Produto(s) Exportado(s) Para " & Dialogo.FileName
                MsgBox("Exportação Concluída: " & Produtos.Rows.Count & " Produto(s)", MsgBoxStyle.Information, "MENSAGEM")
            Catch ex As Exception
                MsgBox("Erro na Exportação: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            End Try
        End Using
    End Sub

    Private Sub btnImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportar.Click
        Using Dialogo As New OpenFileDialog
            Dialogo.Filter = "Arquivo Texto (*.txt;*.csv)|*.txt;*.csv|Todos os Arquivos (*.*)|*.*"
            If Dialogo.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            Try
                Importados = LerArquivoProdutos(Dialogo.FileName)
                DataGridView1.DataSource = Importados
                Dim ComErro As Integer = Importados.Rows.Cast(Of DataRow).Count(Function(r) r("Inconsistencia").ToString.Length <> 0)
                lblStatus.Text = Importados.Rows.Count & " Linha(s) Lida(s), " & ComErro & " Com Inconsistência"
                btnGravar.Enabled = (Importados.Rows.Count - ComErro) > 0
            Catch ex As Exception
                MsgBox("Erro na Leitura do Arquivo: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            End Try
        End Using
    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        If Importados Is Nothing Then Exit Sub
        Dim Validas As List(Of DataRow) = Importados.Rows.Cast(Of DataRow).Where(Function(r) r("Inconsistencia").ToString.Length = 0).ToList
        If MsgBox("Deseja Gravar " & Validas.Count & " Produto(s)? As Linhas Com Inconsistência Não Serão Gravadas.", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        Dim Colunas As String() = ColunasArquivo.Skip(1).ToArray
        Dim Comandos As New List(Of ManutencaoTabela.Comando)
        For Each Linha As DataRow In Validas
            Dim c As New ManutencaoTabela.Comando
            c.SQL = "UPDATE Produtos SET " & String.Join(", ", Colunas.Select(Function(x) x & " = ?")) & " WHERE Produto = ?" &
                    " IF @@ROWCOUNT = 0 INSERT INTO Produtos (" & String.Join(", ", ColunasArquivo) & ") VALUES (" & String.Join(", ", ColunasArquivo.Select(Function(x) "?")) & ")"
            For Each Coluna As String In Colunas
                c.Valores.Add(ValorColuna(Linha, Coluna))
            Next
            c.Valores.Add(Linha("Produto").ToString.Trim)
            For Each Coluna As String In ColunasArquivo
                c.Valores.Add(ValorColuna(Linha, Coluna))
            Next
            Comandos.Add(c)
        Next
        Try
            ManutencaoTabela.Executar(ConnectionStringSPED, Comandos)
            lblStatus.Text = Validas.Count & " Produto(s) Gravado(s)"
            btnGravar.Enabled = False
            MsgBox("Importação Gravada: " & Validas.Count & " Produto(s)", MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As Exception
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    ''' <summary>O valor a gravar: campo vazio do arquivo vira NULL.</summary>
    Private Shared Function ValorColuna(ByVal Linha As DataRow, ByVal Coluna As String) As Object
        Dim Valor As String = Linha(Coluna).ToString.Trim
        If Valor.Length = 0 Then Return DBNull.Value
        Return Valor
    End Function

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
