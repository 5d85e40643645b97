' Shows rule-explanation help screens for four divergence reports, each as a modal Crystal Reports
' preview. Every method follows the same path: it concatenates a fixed Portuguese text describing
' the report's selection rules and how its columns are filled, stores that whole text in the
' COD_PART field of a single row of a new DTE113 table, wraps the table in a DataSet, binds it to
' the rpt_Help_Regras layout, sets the title formula and opens an rptViewer dialog. The methods
' share no state with each other or with the rest of the form, so they can be called in any order,
' and each creates and disposes its own report objects.
Imports System.Data.OleDb
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds and shows the help text for the SAT coupon report that compares bookkeeping values
    ''' with the product register. The text is assembled before the Try block, so only report
    ''' binding and display fall under the exception handler.
    ''' </summary>
    Public Sub HelpRelSATEscrituracaoVsCadastro()
        Dim DT As Relatorio.DTE113Row
        Dim DS As Relatorio.DTE113DataTable
        Dim Titulo As String = "SAT - Escriturado x Cadastro "
        Dim Mensagem As String
        Mensagem = ""
        ' The opening sentence ends with one line break and the next statement adds two more,
        ' giving three breaks, or two blank lines, after each block; the same pattern follows
        ' every rule item below.
        Mensagem = "Neste Relatório são apresentados Cupons Fiscais Eletrônicos SAT que atendam os seguintes critérios:  " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "1- Critérios/Regras de listagem das Notas no Relatório:  " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += vbTab & "a- Cupons Fiscais Eletrônicos –SAT ( Modelo 59);   " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += vbTab + "b- Somente serão apresentados SATs que houverem diferença entre a Escrituração x Cadastro de Produtos; " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        ' This item ends with three breaks and the next statement adds two, leaving four blank
        ' lines before the section on how the columns are filled.
        Mensagem += vbTab + "c- Não são considerados Cupons Fiscais SAT Cancelados." & vbNewLine & vbNewLine & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "2- Como são Preenchidas as Colunas;  " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        ' This method indents the item letters and their text with vbTab characters, whereas the
        ' other three methods indent with leading spaces.
        Mensagem += vbTab + "a-" & vbTab + "As Colunas NR_SAT, NUM_CFE, DT_DOC, COD_ITEM, DESCRIÇÃO, NCM e CFOP são preenchidas de acordo com a Escrituração; " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += vbTab + "b-" & vbTab + "As Colunas da Sessão ""Escrituração"" são preenchidas de Acordo com a Escrituração; " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += vbTab + "c-" & vbTab + "As Colunas da Sessão ""Cadastro"" são preenchidas de Acordo com o Cadastro de Produtos Aba SAT." & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += vbTab + "d-" & vbTab + "A Coluna ""Diferença"" é preenchida de acordo com a Fórmula: Valor ICMS Escriturado – Valor ICMS Cadastro " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        ' The help message travels to the report as data, not as report text: one row whose
        ' COD_PART column holds the entire string.
        DS = New Relatorio.DTE113DataTable
        DS.Namespace = "DTE113"
        DT = DS.NewDTE113Row
        DT.COD_PART = Mensagem
        DS.Rows.Add(DT)

        ' Any exception raised from here to the end of the block is caught and discarded. The
        ' method then returns without showing anything, and objects created before the failure are
        ' not disposed by this code.
        Try
            Dim customers As DataSet = New DataSet
            ' A DataTable can belong to only one DataSet, so this table must not be added to
            ' another set while it is attached here.
            customers.Tables.Add(DS)
            Dim reportDocument As ReportClass = New ReportClass
            ' Because rpt_Help_Regras is assignable to a ReportClass variable, it derives from
            ' ReportClass. The instance created on the previous line is replaced, so only the
            ' rpt_Help_Regras object is bound and displayed.
            Dim report As rpt_Help_Regras = New rpt_Help_Regras
            reportDocument = report
            reportDocument.SetDataSource(customers)
            ' Formula fields hold Crystal formula text, so the title is not assigned raw but is
            ' passed through Funcoes.aspas first.
            reportDocument.DataDefinition.FormulaFields.Item("Titulo").Text = Funcoes.aspas(Titulo)
            ' The SubMensagem text already carries its surrounding single quotes, so the formula
            ' evaluates to a string literal and is not parsed as field or function names.
            If DS.Rows.Count = 0 Then reportDocument.DataDefinition.FormulaFields.Item("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            Dim Relatorio As New rptViewer
            Relatorio.rptDocument = reportDocument
            ' ShowDialog blocks until the user closes the viewer, so the two Dispose calls below
            ' run only after the preview window has closed.
            Relatorio.ShowDialog()
            Relatorio.Dispose()
            reportDocument.Dispose()
        Catch Ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds and shows the help text for report 13, which lists outgoing model 55 sales notes
    ''' issued to company participants. The rules listed are four CFOP codes, excluded situation
    ''' codes 02 to 05, a 14-digit participant document, and notes in the correct status.
    ''' </summary>
    Public Sub HelpRelmnuNotasVendaPJ()
        Dim DT As Relatorio.DTE113Row
        Dim DS As Relatorio.DTE113DataTable
        Dim Titulo As String = "13- Saída - Notas de Venda emitidas para PJ "
        Dim Mensagem As String
        Mensagem = ""
        Mensagem = "Neste Relatório são apresentados Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += " 1- Critérios/Regras de listagem das Notas no Relatório:  " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "    a- Notas Fiscais de Saídas (Modelo 55); " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "    b- CFOP igual 5102,5405,6102 e 6404 ;" & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "    c- Não considera notas Canceladas, Inutilizadas e Denegada ( COD_SIT 02,  03,04 e 05);" & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "    d- O Participante deve ser CNPJ ( 14 Dígitos);  " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "    e-  O Participante não pode ser do Grupo Dormenia; " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "    f- As Notas devem estar no Status de Corretos; " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += " 2- Como são Preenchidas as Colunas;  " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "    a-  As Colunas NUM_DOC, SER, Data Emissão, Produto , Descrição, CFOP, Valor Item, Valor Frete e Valor Contábil são preenchidas de acordo com o Escrituração. " & vbNewLine
        Mensagem += vbNewLine & vbNewLine

        ' This is the same single-row pattern as the SAT help; only Mensagem and Titulo differ.
        ' Because all four methods share the rpt_Help_Regras layout and the DTE113 table, a change
        ' to that layout or table affects every help screen alike.
        DS = New Relatorio.DTE113DataTable
        DS.Namespace = "DTE113"
        DT = DS.NewDTE113Row
        DT.COD_PART = Mensagem
        DS.Rows.Add(DT)

        Try
            Dim customers As DataSet = New DataSet
            customers.Tables.Add(DS)
            Dim reportDocument As ReportClass = New ReportClass
            Dim report As rpt_Help_Regras = New rpt_Help_Regras
            reportDocument = report
            reportDocument.SetDataSource(customers)
            ' The numeric prefix "13-" is part of the title string, so it appears in the report
            ' heading exactly as written.
            reportDocument.DataDefinition.FormulaFields.Item("Titulo").Text = Funcoes.aspas(Titulo)
            If DS.Rows.Count = 0 Then reportDocument.DataDefinition.FormulaFields.Item("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            Dim Relatorio As New rptViewer
            Relatorio.rptDocument = reportDocument
            ' The viewer is modal, so the calling form stays blocked until the help preview is
            ' closed.
            Relatorio.ShowDialog()
            Relatorio.Dispose()
            reportDocument.Dispose()
        Catch Ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds and shows the help text for report 6, covering credit from Simples Nacional suppliers
    ''' on entry notes. It is the longest text: selection rules, column sources, three formulas,
    ''' totals split by origin screens 13 and 14, and an extra block of criteria added later.
    ''' </summary>
    Public Sub HelpRelNFsCreditoSimplesNacionalEntrada()
        Dim DT As Relatorio.DTE113Row
        Dim DS As Relatorio.DTE113DataTable
        Dim Titulo As String = "6 - NFs Crédito Simples Nacional Entrada"
        Dim Mensagem As String
        Mensagem = ""
        Mensagem = "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "1- Critérios/Regras de listagem das Notas no Relatório: " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "   a- Notas Fiscais de Entradas Modelo 01 e  55;   " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "   b- Que as CFOPs sejam iguais a 1102 e 2102; " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "   c- Que as CSOSN sejam iguais 101,201 ou 900; " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "   d-  Não são consideradas Notas Fiscais Canceladas, Denegadas e Inutilizadas;" & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "   e- Os Ajustes automáticos com Origem Tela 13 serão gerados no momento da Importação para todos os Itens que atendam este critério acima; " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "   f- Os Ajustes gerados com Origem tela 14 são ajustes com base no lançamento manual realizado pelo usuário na tela de Ajuste E111/E113. Este ajuste não é realizado automaticamente na importação. " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "2- Como são Preenchidas as Colunas;  " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "a- As Colunas Num_Doc, Origem Tela, Cod_Item, Descrição, CFOP são preenchidas de acordo com a Escrituração; " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "b- A coluna Insumo/Consumo é preenchida de acordo com o Cadastro de Produtos;  " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "c- As Colunas Base ICMS, BC ICMC Calc, BC ICMS Escr são preenchida com o Valor do ITEM informado na escrituração; " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "d- As Colunas Aliq XML, Aliq Escr, Valor Crédito XML são preenchidas de acordo com as Tags do XML; " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "e- A Coluna ICMS Calc é calculado com a seguinte Fórmula: " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        ' The formulas are plain text for the reader and nothing here computes them. As an example
        ' of the documented formulas, a calculated base of 1000.00 at an XML rate of 2.5% gives an
        ' ICMS Calc of 25.00. An XML credit of 30.00 then gives a Diferença of 30.00 − 25.00 =
        ' 5.00.
        Mensagem += "                BC ICMS Calc x Aliq XML = ICMS CALC " & vbNewLine
        Mensagem += vbNewLine & vbNewLine


        Mensagem += "f- A Coluna ICMS Escr é calculado com a seguinte Fórmula: " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "                BC ICMS Calc x Aliq Escr = ICMS Calc " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += vbNewLine & vbNewLine

        Mensagem += "g- A Coluna Diferença é calculada com a seguinte Fórmula: " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "               Valor Crédito ICMS XML - ICMS Calc = Diferença " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += vbNewLine & vbNewLine

        ' The totals described for origins 13 and 14 sum different columns (ICMS Escr and ICMS
        ' Calc respectively), which is why the text explains each separately.
        Mensagem += "h-  O Total da Origem tela 13 é composto pela  somatória da Coluna ICMS Escr; " & vbNewLine
        Mensagem += vbNewLine & vbNewLine

        Mensagem += "i - O Total da Origem tela 14 é composto pela somatória da Coluna ICMS Calc; " & vbNewLine
        Mensagem += vbNewLine & vbNewLine

        Mensagem += "j-  Quando o Ajuste é realizado através da Origem tela 13 todos os campos do Relatório são preenchidos; " & vbNewLine
        Mensagem += vbNewLine & vbNewLine

        Mensagem += "k-  Quando o Ajuste é realizado através da Origem tela 14 somente os campos Calculados são preenchidos. Os demais campos ficam zerados; " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "Neste cenário a alíquota fica zerada pois não temos esta informação nos Registros E111/E113 . Lembrando, que a Origem Tela 14 é criada com base no lançamento manual realizado pelo usuário diretamente nos Registros E111/E113. " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "A Coluna Diferença será preenchida sempre com valor negativo na Origem Tela 14  pois os demais campos estão zerados. " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += " g- Incluímos a partir de 23/03/2021 os seguintes critérios: " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "  - Fornecedor Optante do Simples Nacional no Cadastro de Participantes; " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "  - CFOPs do XML igual a 5401 ou 5405 ( Substituição Tributário); " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "  - E a Flag de Insumo/Consumo do Cadastro do Produto estiver marcada; " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "  Atendendo estas condições o Cálculo será realizado utilizando a alíquota do Fornecedores apresentada no Cadastro de Participantes. O Ajuste será salvo de forma automática no Registro E111/E113. " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        ' The message is stored whole in one row with no length cut applied here, so the report
        ' field receives the entire text, including its many blank lines.
        DS = New Relatorio.DTE113DataTable
        DS.Namespace = "DTE113"
        DT = DS.NewDTE113Row
        DT.COD_PART = Mensagem
        DS.Rows.Add(DT)

        Try
            Dim customers As DataSet = New DataSet
            customers.Tables.Add(DS)
            Dim reportDocument As ReportClass = New ReportClass
            Dim report As rpt_Help_Regras = New rpt_Help_Regras
            reportDocument = report
            reportDocument.SetDataSource(customers)
            ' As in the other methods, the title goes through Funcoes.aspas before becoming
            ' formula text.
            reportDocument.DataDefinition.FormulaFields.Item("Titulo").Text = Funcoes.aspas(Titulo)
            If DS.Rows.Count = 0 Then reportDocument.DataDefinition.FormulaFields.Item("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            Dim Relatorio As New rptViewer
            Relatorio.rptDocument = reportDocument
            Relatorio.ShowDialog()
            Relatorio.Dispose()
            reportDocument.Dispose()
        Catch Ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds and shows the help text for report 20, which lists model 55 entry items whose booked
    ''' conversion factor differs from one derived from XML tags. For example, an item with QTrib 12
    ''' and QCom 1 has a calculated factor of 12; if it was booked with factor 1, it would appear in
    ''' the report.
    ''' </summary>
    Public Sub HelpRelFatorConversaoEscrituradoFatorXML()
        Dim DT As Relatorio.DTE113Row
        Dim DS As Relatorio.DTE113DataTable
        Dim Titulo As String = "20- NFs Divergência Fator de Conversão Escriturado x Fator XML"
        Dim Mensagem As String
        Mensagem = ""
        Mensagem = "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "1- Critérios/Regras de listagem das Notas no Relatório: " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "  a- Notas Fiscais de Entradas Modelo 55;  " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "  b- Itens que o Fator de Conversão Escriturado seja diferente do Fator de Conversão Calculado. " & vbNewLine & vbNewLine
        ' The same formula sentence is repeated in the column section further down, so changing
        ' the formula text means editing both strings.
        Mensagem += "      Fórmula Fator de Conversão Calculado : Qtrib / QCom  (Estes campos são tags do arquivo XML). " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "  c-  Não são consideradas Notas Fiscais Canceladas, Denegadas e Inutilizadas;" & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "2- Como são Preenchidas as Colunas;  " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "  a- As Colunas Número, Data Emissão, Produto, Descrição, Fator Escrit  são preenchidas de acordo com a Escrituração; " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        Mensagem += "  b- A coluna Fator XML é composta pela Fórmula mencionada acima; " & vbNewLine
        Mensagem += vbNewLine & vbNewLine
        ' This repeats the criteria formula so the explanation of the Fator XML column can be read
        ' on its own.
        Mensagem += "Fórmula Fator de Conversão Calculado : Qtrib / QCom  (Estes campos são tags do arquivo XML). " & vbNewLine
        Mensagem += vbNewLine & vbNewLine

        ' The row, table and DataSet are rebuilt from scratch on every call, so opening the help
        ' twice never reuses objects disposed by an earlier call.
        DS = New Relatorio.DTE113DataTable
        DS.Namespace = "DTE113"
        DT = DS.NewDTE113Row
        DT.COD_PART = Mensagem
        DS.Rows.Add(DT)

        Try
            Dim customers As DataSet = New DataSet
            customers.Tables.Add(DS)
            Dim reportDocument As ReportClass = New ReportClass
            Dim report As rpt_Help_Regras = New rpt_Help_Regras
            reportDocument = report
            reportDocument.SetDataSource(customers)
            ' The title includes the report number and the comparison it describes, and is shown
            ' in the heading through the Titulo formula field.
            reportDocument.DataDefinition.FormulaFields.Item("Titulo").Text = Funcoes.aspas(Titulo)
            If DS.Rows.Count = 0 Then reportDocument.DataDefinition.FormulaFields.Item("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            Dim Relatorio As New rptViewer
            Relatorio.rptDocument = reportDocument
            ' Closing the viewer returns control here, after which the viewer and then the report
            ' document are disposed in that order.
            Relatorio.ShowDialog()
            Relatorio.Dispose()
            reportDocument.Dispose()
        Catch Ex As Exception
        End Try
    End Sub


End Class
