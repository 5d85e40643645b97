Partial Public Class frmNF

    ''' <summary>The DANFE's columns (002's RelDANFE) that carry the names of the note's fields (ArquivoNF1).</summary>
    Private Shared ReadOnly CamposCabecalhoDANFE() As String = {"Serie", "Numero", "DataEmissao", "DataEntradaSaida", "NaturezaOperacao", "CFOP", "IESubst",
        "CnpjCpf", "RazaoSocial", "Endereco", "Nro", "Bairro", "Complemento", "Cidade", "UF", "CEP", "IE", "BaseICMS", "ValorICMS", "BaseICMSSubs",
        "ValorICMSSubs", "TotalProduto", "ValorFrete", "ValorSeguro", "ValorOutras", "Desconto", "TotalIPI", "ValorTotal", "TotalServicos", "ValorISS",
        "Transportador", "EnderecoTransp", "CidadeTransp", "UFTransp", "CGCTransp", "IETransp", "PlacaTransp", "UFPlaca", "QtdeVolume", "MarcaVolume",
        "EspecieVolume", "NumeroVolume", "PesoLiquido", "PesoBruto", "ObsFisco", "ObsContribuinte", "ChaveAcessoNFE", "Telefone", "Faturas", "ANTTPlaca"}

    ''' <summary>
    ''' The DANFE of the notes selected in the grid: each note is read as the grid click reads it
    ''' (ArquivoNF1.PopulaDadosGeralNF) and printed by 002's rptDANFE in its report viewer.
    ''' </summary>
    Private Sub btnDANFE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDANFE2.Click, btnDANFE22.Click

        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Selecione na Grid as Notas para Visualizar a DANFE", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim Dados As New TorreNo.RelDANFE
            For Each Linha As DataGridViewRow In DataGridView1.SelectedRows
                Dim Nota As New ArquivoNF1
                Nota.DB.ConnectionString = My.Settings.ConnectionStringDB
                Nota.Serie = Linha.Cells("Serie").Value.ToString.Trim
                Nota.Numero = Linha.Cells("Numero").Value.ToString.Trim
                Nota.CNPJCPFEmitente = Linha.Cells("CNPJCPFEmitente").Value.ToString.Trim
                Nota.ChaveAcessoNFE = Linha.Cells("ChaveAcessoNFE").Value.ToString.Trim
                Dim Tanques As New DataSet
                Dim Itens As New DataSet
                Nota.PopulaDadosGeralNF(Tanques, Itens, New DataGridView, New DataGridView, NFP, False, My.Settings.NotaFiscalSQL, Identificacao, "", "", "", DefaulUsoNFEntrada)
                AdicionaLinhasDANFE(Dados._RelDANFE, Nota, If(Itens.Tables.Contains("TabItens"), Itens.Tables("TabItens"), Nothing), WorkStation)
            Next
            Dim Relatorio As New TorreNo.rptDANFE
            Relatorio.SetDataSource(Dados)
            Dim Visualizador As New TorreNo.rptViewer
            Visualizador.rptDocument = Relatorio
            Me.Cursor = Cursors.Default
            Visualizador.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' One DANFE row for each item of the note (one with the header alone when it has no items): the
    ''' header repeats on every row, the item's columns come from the items table of the note.
    ''' </summary>
    Friend Shared Sub AdicionaLinhasDANFE(ByVal Tabela As TorreNo.RelDANFE.RelDANFEDataTable, ByVal Nota As ArquivoNF1, ByVal Itens As DataTable, ByVal Estacao As String)
        Dim Linhas As New List(Of DataRow)
        If Itens IsNot Nothing Then Linhas.AddRange(Itens.Rows.Cast(Of DataRow))
        If Linhas.Count = 0 Then Linhas.Add(Nothing)
        Dim Sequencia As Integer = 0
        For Each Item As DataRow In Linhas
            Dim Linha As TorreNo.RelDANFE.RelDANFERow = Tabela.NewRelDANFERow()
            Linha.estacao = If(Estacao, "")
            For Each Campo As String In CamposCabecalhoDANFE
                Linha(Campo) = If(CStr(GetType(ArquivoNF1).GetField(Campo).GetValue(Nota)), "").Trim
            Next
            Linha.TipoEntradaSaida = If(Nota.TipoEntrada, "0", "1")
            Linha.DataEntrada = If(Nota.TipoEntrada, Linha.DataEntradaSaida, "")
            Linha.DataSaida = If(Nota.TipoEntrada, "", Linha.DataEntradaSaida)
            Linha.ChaveAcessoNFEMascara = ChaveAcessoMascara(Linha.ChaveAcessoNFE)
            If Item IsNot Nothing Then
                Sequencia += 1
                Linha.Sequencial = CInt(Val(Celula(Item, "Sequencial")))
                If Linha.Sequencial = 0 Then Linha.Sequencial = Sequencia
                Linha.CodigoProduto = Celula(Item, "CodigoProduto")
                Linha.Descricao = Celula(Item, "Descricao")
                Linha.NCM = Celula(Item, "NCM")
                Linha.CodigoBarra = Celula(Item, "EAN")
                Linha.CST = Celula(Item, "OrigemMercadoria") & Celula(Item, "Tributacao")
                Linha.CFOPItem = Celula(Item, "CFOPItem")
                Linha.Unidade = Celula(Item, "Unidade")
                Linha.Qtde = Celula(Item, "Qtde")
                Linha.ValUni = Celula(Item, "ValUni")
                Linha.ValTot = Celula(Item, "ValTot")
                Linha.BaseCalculoICMSItem = Celula(Item, "ValorBaseICMS")
                Linha.ValorICMSItem = Celula(Item, "ValorICMS")
                Linha.ValorIPI = Celula(Item, "ValorIPI")
                Linha.ICMS = Celula(Item, "ICMS")
                Linha.IPI = Celula(Item, "IPI")
                Linha.infAdProd = Celula(Item, "infAdProd")
            End If
            Tabela.AddRelDANFERow(Linha)
        Next
    End Sub

    Private Shared Function Celula(ByVal Item As DataRow, ByVal Coluna As String) As String
        If Not Item.Table.Columns.Contains(Coluna) Then Return ""
        Return If(Item(Coluna), "").ToString.Trim
    End Function

    ''' <summary>The access key as the DANFE prints it: groups of four digits.</summary>
    Friend Shared Function ChaveAcessoMascara(ByVal Chave As String) As String
        Dim Digitos As String = If(Chave, "").Trim
        Dim Grupos As New List(Of String)
        For i As Integer = 0 To Digitos.Length - 1 Step 4
            Grupos.Add(Mid(Digitos, i + 1, 4))
        Next
        Return String.Join(" ", Grupos)
    End Function

End Class
