' Shows rule explanations for the divergence and entry reports as a printable help page. Each
' public Sub joins a fixed Portuguese text into one string. It stores that string in the COD_PART
' column of a single row of a DTE113 typed table, puts the table in a new DataSet and binds it to
' an rpt_Help_Regras report. The report's Titulo formula gets the method's title constant, and the
' report is handed to a new rptViewer opened with ShowDialog. The methods share no fields and keep
' no state between calls, so they need no call order and can run any number of times.
Imports System.Data.SqlClient
Imports System.Xml
Imports System.Text.RegularExpressions.Regex
Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Help for report 11, which compares computed ICMS ST values with collection documents.
    ''' Besides the listing criteria, its text spells out the ICMS and ICMS ST base and value
    ''' formulas and how IVA or Pauta is chosen. All of it reaches the report as one string.
    ''' </summary>
    Public Sub HelpRelDivergenciasSubsExterna()

        ' Used twice: as the report's Titulo formula and as the caption of the error message box,
        ' so both always show the same title.
        Const TITULO = "11 - Valores do ICMS ST (C112) versus Documentos Arrecadação (DA)"
        Dim mensagem As String = ""

        ' Assignment, not concatenation, starts the text. Each paragraph ends with three vbCrLf,
        ' which leaves two blank lines before the next one: ' a- ...;' followed by three breaks
        ' puts ' b- ...' on the third line below it.
        mensagem = " Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios: " & vbCrLf & vbCrLf & vbCrLf
        ' With String operands '+' concatenates too, and it binds tighter than '&', so mensagem +
        ' "x" & vbCrLf is read as (mensagem + "x") & vbCrLf. That gives the same string as using
        ' '&' throughout.
        mensagem = mensagem + "1- Critérios/Regras de listagem das Notas no Relatório:  " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + " a-  São apresentadas Notas Fiscais/Itens de Operações Interestadual; " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + " b-  Somente Itens com Substituição Tributária no Cadastro de Produtos ( CST 10,60 ou 70);  " & vbCrLf & vbCrLf & vbCrLf
        ' Only two breaks here, so the bullet that follows sits after a single blank line and
        ' reads as part of item c.
        mensagem = mensagem + " c-  Somente Itens que não possuam Protocolo entre os Estados;" & vbCrLf & vbCrLf
        mensagem = mensagem + "  • O Protocolo é analisado através do Cadastro de Produtos, Aba Impostos Estadual na opção Protocolos;  " & vbCrLf & vbCrLf & vbCrLf
        ' A doubled quote inside a VB literal yields one quote character, so the page shows "GNRE"
        ' in quotes.
        mensagem = mensagem + " d- Somente Notas Fiscais que tenham o Lançamento da ""GNRE"" na Tela de Validação na Aba DOC REFER ( e-Malote); " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + " e-  No Relatório são apresentadas Notas Fiscais com ou sem Diferença no Cálculo da GNRE. No momento da Impressão será apresentada a opção de imprimir apenas as Notas Fiscais com Diferença ou Todas as Notas; " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + " f-  Não são consideradas Notas Fiscais Canceladas, Denegadas e Inutilizadas." & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + " g-  No cálculo do ICMS próprio será analisado se existe ""Redução"" de Base de Cálculo na ""Aba Interestadual"" conforme a UF da Caixa de Entrada.." & vbCrLf & vbCrLf
        mensagem = mensagem + "  • Exceção da regra: Se o Produto pertencer ao Artigo 3° (Produtos de Cesta Básica) a regra aplicará a redução da Base de Cálculo do ICMS seguindo a ""Aba Indústria""." & vbCrLf & vbCrLf & vbCrLf
        ' These two breaks add to the three that ended item g, which widens the gap between
        ' section 1 and section 2.
        mensagem = mensagem + vbCrLf & vbCrLf
        mensagem = mensagem + "2- Como são Preenchidas as Colunas; " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + " O Cálculo da GNRE é realizado somente nos casos em que houverem o lançamento da ""GNRE"" recolhida na Tela de Validação na Aba DOC REFER. O objetivo do Relatório é apresentar se existem diferenças entre os valores calculados x Valores Recolhidos.  " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + " Nos casos em que a GNRE não estiver lançada as Notas Fiscais não serão apresentadas no Relatório e nem no Registro C112 do EFD ICMS/IPI.  " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + " Para preenchimento do Registro C112 é obrigatório os dados de pagamento da GNRE . " & vbCrLf & vbCrLf & vbCrLf

        mensagem = mensagem + " a-  As Colunas Fornecedor, UF, Número, DT Entrada são preenchidas de acordo com o arquivo XML; " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + " b-  As colunas Base de Cálculo ICMS e Valor ICMS são preenchidos através das seguintes Fórmulas:" & vbCrLf & vbCrLf
        ' The gap between 'i.' and 'Fórmula' is a tab character inside the literal, not spaces.
        mensagem = mensagem + "  i.	Fórmula Base de Cálculo ICMS: Valor do Item + Frete + Seguros + Outras Despesas – Desconto (Aplica Redução de houver);" & vbCrLf & vbCrLf
        mensagem = mensagem + "  ii.	Fórmula Valor ICMS: Base de Cálculo ICMS x Alíquota Interestadual;" & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + " c-  As colunas Base de Cálculo ST, Valor ST são preenchidos através das seguintes Fórmulas: " & vbCrLf & vbCrLf
        mensagem = mensagem + "  i.	Fórmula Base de Cálculo ICMS ST: Valor do Item + Frete + Seguros + IPI + Outras Despesas – Desconto x IVA ou Pauta (Aplica Redução se houver);" & vbCrLf & vbCrLf
        mensagem = mensagem + "  ii.	Fórmula Valor ICMS ST: Base de Cálculo ICMS ST x Alíquota Interna – ICMS próprio;" & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + " d- As Colunas IVA e Pauta são preenchidas de acordo com os critérios abaixo:  " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + " Para Produtos com MVA é realizada a seguinte analise: " & vbCrLf & vbCrLf
        mensagem = mensagem + "  • Quando a Alíquota utilizada é igual a 4% aplica IVA Importado;" & vbCrLf & vbCrLf
        mensagem = mensagem + "  • Quando a alíquota final do Produto é maior que 12% é aplicado o IVA Ajustado;" & vbCrLf & vbCrLf
        mensagem = mensagem + "  • Nos demais casos é aplicado o IVA Original; " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "Para Produtos Pautados é realizada a seguinte analise:  " & vbCrLf & vbCrLf
        mensagem = mensagem + "  • Para Pauta é analisado se o Custo do Produto é maior que a Pauta do Cadastro de produtos. Se o Custo for maior é aplico o IVA no cálculo e se a Pauta for Maior é aplicado a Pauta no Cálculo;  " & vbCrLf & vbCrLf
        mensagem = mensagem + "  • Fórmula da Base de Cálculo ICMS ST (Pauta): Qtde x Fator de Conversão x Valor Pauta Cadastro de Produtos;" & vbCrLf & vbCrLf & vbCrLf
        ' Last paragraph of section 2. It ends with three breaks like the others, so the text
        ' closes with two blank lines.
        mensagem = mensagem + " e-  As Colunas DA, UF, Nº DA, Cod. Rec, Cod. Autorização, Valor Principal, Valor DA, Dt Vcto e Dt Pagto são preenchidas de acordo com as informações da Tela de Validação digitadas na Aba Doc Refer.  " & vbCrLf & vbCrLf & vbCrLf

        ' In the As clauses Relatorio names the typed dataset's types. In expressions such as
        ' Relatorio.NewRow and Relatorio.Rows it names this local table.
        Dim Relatorio As New Relatorio.DTE113DataTable
        ' Setting Namespace on the table itself keeps it from taking the namespace of the DataSet
        ' it joins below.
        Relatorio.Namespace = "DTE113"


        'Popula o row
        Dim dtr As Relatorio.DTE113Row = Relatorio.NewRow
        ' The implicit cast to DTE113Row above holds at run time because NewRow on a typed table
        ' creates a typed row. The whole help text goes into this one column of this one row, and
        ' no other column is set.
        dtr.COD_PART = mensagem


        ' The table, the row and this Add run outside the Try. A failure up to this point reaches
        ' the caller, while a failure after it is shown to the user in a message box.
        Relatorio.Rows.Add(dtr)
        ' Any exception from binding through closing the viewer is caught and its message is shown
        ' to the user. The method then returns normally.
        Try

            ' A new DataSet on each call. A DataTable can belong to only one DataSet, and this
            ' table was created in this call, so Tables.Add never meets a table already owned
            ' elsewhere.
            Dim Ds As New DataSet
            Ds.Tables.Add(Relatorio)
            Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportClass = New CrystalDecisions.CrystalReports.Engine.ReportClass

            Dim Report As New rpt_Help_Regras


            ' The rpt_Help_Regras instance is handled through the ReportClass variable, so
            ' SetDataSource and the formula fields below come from the ReportClass API.
            rpt = Report
            ' The data source is the whole DataSet, whose only table is the one-row DTE113 table.
            ' It is bound before any formula text is set.
            rpt.SetDataSource(Ds)

            ' The title constant passes through Funcoes.aspas, and the result becomes the source
            ' text of the report's Titulo formula.
            rpt.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(TITULO)
            ' When the bound table has no rows, SubMensagem gets a notice wrapped in single
            ' quotes, which Crystal formula syntax reads as a string literal.
            If Relatorio.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If


            ' A new viewer on each call, so every help page gets its own window.
            Dim rptV As New rptViewer
            rptV.rptDocument = rpt
            rptV.ShowDialog()

        Catch ex As Exception
            ' Only the message text reaches the user. The exception is not rethrown, so the caller
            ' sees a normal return whether or not the page opened.
            System.Windows.Forms.MessageBox.Show(ex.Message, TITULO)
        End Try

    End Sub

    ''' <summary>
    ''' Help for report 12, which checks the item type in the product register against the item use
    ''' booked in the ledger. Its text includes a two-column table pairing each item type with its
    ''' expected use.
    ''' </summary>
    Public Sub HelpRelDivergenciaTipoItem()

        Const TITULO = "Relatório 12- Relatório Entrada Tipo Item Cadastro x Nota "
        Dim mensagem As String = ""

        mensagem = "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "1- Critérios/Regras de listagem das Notas no Relatório: " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + " a- Produtos/Itens que estejam com o Tipo Item do Cadastro de Produtos Divergente do Uso Item Escriturado;" & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "Regra De/Para analisada: " & vbCrLf & vbCrLf & vbCrLf
        ' The sentence says rows that differ from the pairs below are listed. The pairs are
        ' therefore the accepted combinations, not the divergent ones.
        mensagem = mensagem + "Itens Divergente desta combinações serão apresentados no Relatório." & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "Tipo Item Uso/Item " & vbCrLf & vbCrLf
        ' Each pair ends with a single vbCrLf, so the pairs print on consecutive lines. The spaces
        ' line up the two columns only if the report shows the text in a fixed-width font. Type 00
        ' pairs with use 1, and both 01 and 02 pair with use 2.
        mensagem = mensagem + "  00          1" & vbCrLf
        mensagem = mensagem + "  01          2" & vbCrLf
        mensagem = mensagem + "  02          2" & vbCrLf
        mensagem = mensagem + "  07          3" & vbCrLf
        mensagem = mensagem + "  08          4" & vbCrLf
        ' The last pair closes with three breaks, which restores the usual paragraph gap before
        ' item b.
        mensagem = mensagem + "  09          5" & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + " b- Não são consideradas Notas Fiscais Canceladas, Denegadas e Inutilizadas." & vbCrLf & vbCrLf & vbCrLf
        ' The CFOP values appear here only as text for the reader. This method filters nothing by
        ' them.
        mensagem = mensagem + " c- Não são considerados no relatório Itens com CFOP do XML igual a 5.554, 5.912, 5.915, 5.916, 5.922, 5.923, 5.949, 6.912, 6.915, 6.916, 6.922 ,6.923 e 6.949 e Uso Item Escriturado igual a 5." & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + vbCrLf & vbCrLf
        mensagem = mensagem + "2- Como são Preenchidas as Colunas;  " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + " a- As Colunas CNPJ Emitente, Número , Série, Emissão , Produto, Descrição e NCM são preenchidas de acordo com o Escrituração;  " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + " b- As Colunas ""CFOP"" é preenchida de acordo com o XML;  " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + " c- A coluna ""Uso Item Escrit"" é preenchida de acordo com o Uso/Item utilizado na Escrituração;  " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + " d- A Coluna ""Tipo do Item Cad"" é preenchida de acordo com o Tipo Item informado no Cadastro de Produtos ( Dados Cadastrais)." & vbCrLf & vbCrLf & vbCrLf


        ' Same one-row table and report as in the help for report 11. Only the text and TITULO
        ' differ.
        Dim Relatorio As New Relatorio.DTE113DataTable
        Relatorio.Namespace = "DTE113"

        'Popula o row
        Dim dtr As Relatorio.DTE113Row = Relatorio.NewRow
        dtr.COD_PART = mensagem

        Relatorio.Rows.Add(dtr)
        Try

            Dim Ds As New DataSet
            Ds.Tables.Add(Relatorio)
            Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportClass = New CrystalDecisions.CrystalReports.Engine.ReportClass

            Dim Report As New rpt_Help_Regras


            rpt = Report
            rpt.SetDataSource(Ds)

            ' The title in the Titulo formula matches the caption used in the Catch below.
            rpt.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(TITULO)
            If Relatorio.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If


            Dim rptV As New rptViewer
            rptV.rptDocument = rpt
            rptV.ShowDialog()

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, TITULO)
        End Try

    End Sub

    ''' <summary>
    ''' Help for report 14, which covers items with ICMS ST and a collection document that were not
    ''' calculated at XML validation. Its text explains the report's purpose before the criteria. It
    ''' also notes that the calculation columns come out as zero.
    ''' </summary>
    Public Sub HelpRelDivergenciasSubsExternaNaoCalculado()

        Const TITULO = "14 - Itens com ICMS ST e D.A. Não Calculados na Validação"
        Dim mensagem As String = ""

        mensagem = "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "Este Relatório foi desenvolvido para identificar as Notas Fiscais que atendam todos os critérios definidos e por algum motivo não realizou o Cálculo da GNRE no momento da Validação do XML.  " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "De acordo com esta informação será possível identificar o que ocorreu com a Nota Fiscal/Item antes do fechamento da Competência.  " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf
        ' Two extra breaks separate the introductory paragraphs from section 1.
        mensagem = mensagem + vbCrLf & vbCrLf
        mensagem = mensagem + "1- Critérios/Regras de listagem das Notas no Relatório: " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "  a-  São apresentadas Notas Fiscais/Itens de Operações Interestadual; " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "  b-  Somente Itens com Substituição Tributária no Cadastro de Produtos ( CST 10,60 ou 70);  " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "  c-  Somente Itens que não possuam Protocolo entre os Estados. " & vbCrLf & vbCrLf
        mensagem = mensagem + "   • O Protocolo é analisado através do Cadastro de Produtos, Aba Impostos Estadual na opção Protocolos;  " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "  d-  Somente Notas Fiscais que Tenham o Lançamento da ""GNRE"" na Tela de Validação na Aba DOC REFER ( e-Malote); " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "  e-  No Relatório são apresentadas Notas Fiscais com o sem Diferença no Cálculo da GNRE. No momento da Impressão será apresentada a opção de imprimir apenas as Notas Fiscais com Diferença ou Todas as Notas;     " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "  f-  Não são consideradas Notas Fiscais Canceladas, Denegadas e Inutilizadas." & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + vbCrLf & vbCrLf
        mensagem = mensagem + "2- Como são Preenchidas as Colunas; " & vbCrLf & vbCrLf & vbCrLf
        ' The trailing spaces inside the literal are kept in the text as they stand.
        mensagem = mensagem + "   a-  As Colunas Fornecedor, UF, Número, DT Entrada são preenchidas de acordo com o XML;          " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "   b-  As Colunas DA, UF, Nº DA, Cod. Rec, Cod. Autorização, Valor Principal, Valor DA, Dt Vcto e Dt Pagto são preenchidas de acordo com as informações da Tela de Validação digitadas na Aba Doc Refer;    " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "   c-  Neste Relatório as colunas de Cálculo serão apresentadas com os Valores Zerados pois não ocorreu o Cálculo no momento da Validação do XML." & vbCrLf & vbCrLf & vbCrLf


        Dim Relatorio As New Relatorio.DTE113DataTable
        Relatorio.Namespace = "DTE113"


        'Popula o row
        Dim dtr As Relatorio.DTE113Row = Relatorio.NewRow
        ' As in the other methods, the full text is the value of COD_PART and is the only data the
        ' report gets.
        dtr.COD_PART = mensagem


        Relatorio.Rows.Add(dtr)
        Try

            Dim Ds As New DataSet
            Ds.Tables.Add(Relatorio)
            Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportClass = New CrystalDecisions.CrystalReports.Engine.ReportClass

            Dim Report As New rpt_Help_Regras


            rpt = Report
            rpt.SetDataSource(Ds)

            ' The same constant also titles the error box, so a failure is shown under the
            ' report's own title.
            rpt.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(TITULO)
            If Relatorio.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If


            Dim rptV As New rptViewer
            rptV.rptDocument = rpt
            rptV.ShowDialog()

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, TITULO)
        End Try

    End Sub

    ''' <summary>
    ''' Help for report 15, validated incoming NF-e. Its text is short: two listing criteria and one
    ''' line on how the columns are filled.
    ''' </summary>
    Public Sub HelpRelValidadasEntradas()

        Const TITULO = "15 - NFe Entrada Validadas"
        Dim mensagem As String = ""

        mensagem = "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "1- Critérios/Regras de listagem das Notas no Relatório: " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + " a- Notas Fiscais de Emissão Própria Modelo 55;  " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + " b- Notas Fiscais Manuais escrituradas na Competência Selecionada." & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + vbCrLf & vbCrLf
        mensagem = mensagem + "2- Como são Preenchidas as Colunas;  " & vbCrLf & vbCrLf & vbCrLf
        ' The literal holds a tab after 'a-', which passes into the text unchanged.
        mensagem = mensagem + " a-	As Colunas são preenchidas de acordo com o Arquivo XML; ados pois não ocorreu o Cálculo no momento da Validação do XML." & vbCrLf & vbCrLf & vbCrLf

        Dim Relatorio As New Relatorio.DTE113DataTable
        Relatorio.Namespace = "DTE113"

        'Popula o row
        Dim dtr As Relatorio.DTE113Row = Relatorio.NewRow
        dtr.COD_PART = mensagem

        Relatorio.Rows.Add(dtr)
        Try

            Dim Ds As New DataSet
            Ds.Tables.Add(Relatorio)
            Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportClass = New CrystalDecisions.CrystalReports.Engine.ReportClass

            Dim Report As New rpt_Help_Regras


            rpt = Report
            rpt.SetDataSource(Ds)

            ' Formula text is set after SetDataSource, the same order as in the other help
            ' methods.
            rpt.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(TITULO)
            If Relatorio.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If


            Dim rptV As New rptViewer
            rptV.rptDocument = rpt
            rptV.ShowDialog()

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, TITULO)
        End Try

    End Sub

    ''' <summary>
    ''' Help for report 16, which lists notes with no GNRE entry. Its criteria follow those of
    ''' report 11 but keep the notes where the entry was not found. It adds exclusions for CFOP 6105
    ''' notes referenced by a 5923 or 6923 note and for item uses 3, 4 and 7.
    ''' </summary>
    Public Sub HelpRelNotasSemGNRE()

        Const TITULO = "16 - ZALSALIX - Notas sem Lançamento GNRE"
        Dim mensagem As String = ""

        mensagem = "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "1- Critérios/Regras de listagem das Notas no Relatório: " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "  a-   Notas Fiscais Interestaduais ( Modelo 55);   " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "  b-	Somente Itens com Substituição Tributária no Cadastro de Produtos (CST 10,60 ou 70);  " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "  c-	Somente Itens que não possuam Protocolo entre os Estados;" & vbCrLf & vbCrLf
        ' This bullet line starts with tabs, while the bullets in the other methods are indented
        ' with spaces.
        mensagem = mensagem + "	•	O Protocolo é analisado através do Cadastro de Produtos, Aba Impostos Estadual na opção Protocolos." & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "  d-	Serão apresentadas somente Notas Fiscais que atendam os critérios acima e que não foram localizadas o lançamento da GNRE na Tela de Validação na Aba DOC REFER; " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "  e-  Não são consideradas Notas Fiscais Canceladas, Denegadas e Inutilizadas.  " & vbCrLf & vbCrLf & vbCrLf
        ' The longest criterion is a single literal with no breaks inside. Any wrapping of it is
        ' left to the report, and the three breaks after it keep the usual gap.
        mensagem = mensagem + "  f-  Se a CFOP da Nota Original for igual a 6105 e houver uma Nota Referenciando a Chave de Acesso da Nota Original, será verificado se a mesma tem a CFOP 5923 ou 6923 e se o valor do ICMS-ST foi destacado. Se atender os critérios apresentados, a Nota Original não será apresentada no Relatório (Estes Itens são tratados na regra do Armazém e não devem solicitar GNRE); " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "  g-  São ignorados no relatório os Itens com Uso Item 3, 4 e 7. " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + vbCrLf & vbCrLf
        mensagem = mensagem + "2- Como são Preenchidas as Colunas;  " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + " a-  As Colunas Fornecedor, UF, Número, DT Entrada são preenchidas de acordo com o XML;" & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + " b-  As Colunas DA, UF, Nº DA, Cod. Rec, Cod. Autorização, Valor Principal, Valor DA, Dt Vcto e Dt Pagto são preenchidas de acordo com as informações da Tela de Validação digitadas na Aba Doc Refer.  " & vbCrLf & vbCrLf & vbCrLf

        Dim Relatorio As New Relatorio.DTE113DataTable
        Relatorio.Namespace = "DTE113"


        'Popula o row
        Dim dtr As Relatorio.DTE113Row = Relatorio.NewRow
        dtr.COD_PART = mensagem


        Relatorio.Rows.Add(dtr)
        Try

            Dim Ds As New DataSet
            Ds.Tables.Add(Relatorio)
            Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportClass = New CrystalDecisions.CrystalReports.Engine.ReportClass

            Dim Report As New rpt_Help_Regras


            rpt = Report
            rpt.SetDataSource(Ds)

            ' The title that starts with '16 -' goes to the Titulo formula and to the caption in
            ' the Catch.
            rpt.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(TITULO)
            If Relatorio.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If


            Dim rptV As New rptViewer
            rptV.rptDocument = rpt
            rptV.ShowDialog()

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, TITULO)
        End Try

    End Sub

    ''' <summary>
    ''' Help for report 1, the listing of own-issued notes. Its text starts with mensagem = mensagem
    ''' + on the empty string, which yields the same text as a plain assignment.
    ''' </summary>
    Public Sub HelpRelNotasSaidasEmissaoPropria()

        ' The literal has a tab between '1-' and the words, and it reaches both the Titulo formula
        ' and the error caption.
        Const TITULO = "1-	Listagem das Notas com Emissão Própria"
        Dim mensagem As String = ""

        mensagem = mensagem + "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "1- Critérios/Regras de listagem das Notas no Relatório:  " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "  a- Notas Fiscais de Emissão Própria Modelo 55 ( Entradas e Saídas); " & vbCrLf & vbCrLf & vbCrLf
        ' The COD_SIT codes are shown as text so the user can tell which situations each group of
        ' notes covers.
        mensagem = mensagem + "  b- Notas Fiscais Validadas no e-Malote ( COD_SIT 00,01,06,07 e 08);" & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "  c- Notas Canceladas ( COD_SIT 02 e 03);" & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "  d- Notas Denegadas e Inutilizadas ( COD_SIT 04 e 05); " & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + "  e- Notas Fiscais que apresentem quebra de sequencial ( Números Ausentes)." & vbCrLf & vbCrLf & vbCrLf
        mensagem = mensagem + vbCrLf & vbCrLf
        mensagem = mensagem + "2- Como são Preenchidas as Colunas;  " & vbCrLf & vbCrLf & vbCrLf
        ' The whole column list is one criterion line, so every listed column is described as
        ' filled from the XML.
        mensagem = mensagem + "   a-  As Colunas SER, NUM_DOC, Data Emissão, Data Evento, Descrição Evento, Data Inutilização, COD_PART, PARTICIPANTE, VL_OPR, STATUS, COD_SIT e Cancel após 24 horas são preenchidas de acordo com o XML. " & vbCrLf & vbCrLf & vbCrLf

        Dim Relatorio As New Relatorio.DTE113DataTable
        Relatorio.Namespace = "DTE113"


        'Popula o row
        Dim dtr As Relatorio.DTE113Row = Relatorio.NewRow
        ' The single row carries the whole text in COD_PART, as in every other help method here.
        dtr.COD_PART = mensagem


        Relatorio.Rows.Add(dtr)
        Try

            Dim Ds As New DataSet
            Ds.Tables.Add(Relatorio)
            Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportClass = New CrystalDecisions.CrystalReports.Engine.ReportClass

            Dim Report As New rpt_Help_Regras


            rpt = Report
            rpt.SetDataSource(Ds)

            rpt.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(TITULO)
            If Relatorio.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If


            Dim rptV As New rptViewer
            rptV.rptDocument = rpt
            rptV.ShowDialog()

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, TITULO)
        End Try

    End Sub
    ''' <summary>
    ''' Help for report 5, extemporaneous credit on outgoing notes. Its paragraphs end with two
    ''' breaks instead of three, so items are separated by single blank lines. Its text also has a
    ''' third section listing when notes are left out.
    ''' </summary>
    Public Sub HelpRelCreditoExtemporaneoSaidas()


        Const TITULO = "5-  Crédito Extemporâneo"
        Dim mensagem As String = ""

        mensagem = "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf
        mensagem = mensagem + " 1- Critérios/Regras de listagem das Notas no Relatório:  " & vbCrLf & vbCrLf
        mensagem = mensagem + "    a- Notas Fiscais de Saídas Modelo 55; " & vbCrLf & vbCrLf
        mensagem = mensagem + "    b- Produtos/Item com Tipo Item no Cadastro de Produtos igual a 07 ou 08; " & vbCrLf & vbCrLf
        mensagem = mensagem + "    c-  Produtos/Item que no Cadastro de Produtos não sejam Substituição Tributária ( CST 10,60 ou 70);   " & vbCrLf & vbCrLf
        mensagem = mensagem + "    d- Não são consideradas Notas Fiscais Canceladas, Denegadas e Inutilizadas." & vbCrLf & vbCrLf
        mensagem = mensagem + " 2- Como são Preenchidas as Colunas;  " & vbCrLf & vbCrLf
        ' The column lines begin with a space and a tab, so their indentation depends on how the
        ' report renders tabs.
        mensagem = mensagem + " 	a-	As Colunas DT_DOC, NUM_DOC, COD_PART, PARTICIPANTE, COD_ITEM, DESCR_COMPL e CFOP são preenchidas de acordo com a Escrituração; " & vbCrLf & vbCrLf
        mensagem = mensagem + " 	b-	Os Campos CST, VL_BC_ICMS, ALIQ e Valor ICMS são preenchidos de acordo com a Escrituração; " & vbCrLf & vbCrLf
        ' Only one break here, so the bullet about saving the adjustment prints directly under
        ' item c.
        mensagem = mensagem + " 	c-	A coluna ""E113"" será preenchida quando o ajustes for salvo, sendo S (Sim) e N (Não). " & vbCrLf
        mensagem = mensagem + " 	 •	O Ajuste é salvo na tela do relatório através do botão salvar. " & vbCrLf & vbCrLf
        mensagem = mensagem + " 3 - Não serão apresentadas Notas fiscais neste relatório se:  " & vbCrLf & vbCrLf
        ' The four exclusion lines below are joined by 'E', so the text describes one combined
        ' condition, not four separate ones.
        mensagem = mensagem + " 	- O CFOP for 5921,6921; " & vbCrLf & vbCrLf
        mensagem = mensagem + " 	- E CST do XML for 40; " & vbCrLf & vbCrLf
        mensagem = mensagem + " 	- E CST escriturada for 40; " & vbCrLf & vbCrLf
        ' The last line has no trailing break, so the text ends right after the final condition.
        mensagem = mensagem + " 	- E base e valor de ICMS escriturado for igual a 0. "

        Dim Relatorio As New Relatorio.DTE113DataTable
        Relatorio.Namespace = "DTE113"

        'Popula o row
        Dim dtr As Relatorio.DTE113Row = Relatorio.NewRow
        dtr.COD_PART = mensagem

        Relatorio.Rows.Add(dtr)
        ' Everything from the DataSet onward runs inside Try, the same as in the other help
        ' methods.
        Try

            Dim Ds As New DataSet
            Ds.Tables.Add(Relatorio)
            Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportClass = New CrystalDecisions.CrystalReports.Engine.ReportClass

            Dim Report As New rpt_Help_Regras


            rpt = Report
            rpt.SetDataSource(Ds)

            rpt.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(TITULO)
            If Relatorio.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If


            Dim rptV As New rptViewer
            rptV.rptDocument = rpt
            rptV.ShowDialog()

        Catch ex As Exception
            ' On failure the caption is '5-  Crédito Extemporâneo', matching the report title.
            System.Windows.Forms.MessageBox.Show(ex.Message, TITULO)
        End Try


    End Sub



End Class
