' Builds a Portuguese help screen for each of nine outbound-invoice and NFC-e reports, explaining
' which notes the report lists and where each column's values come from. Every method follows the
' same path. It concatenates its explanation into one string and stores it in the COD_PART column
' of a single new row of a Relatorio.DTE113DataTable. It then wraps that table in a new DataSet,
' binds it to an rpt_Help_Regras report, sets the Titulo formula to its own title and shows the
' report modally in an rptViewer. The methods use only local variables, so they can be called in
' any order and each call rebuilds everything from scratch.
Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Help for report 9; it follows the shared sequence (build text, one row, bind, show), so a
    ''' change to that sequence has to be repeated in all nine methods to keep them alike.
    ''' </summary>
    Sub HelpRelNotasFiscaisComplementarSaidas()


        ' The typed table is created empty on every call, so rows never pile up when the user
        ' opens the same help twice.
        Dim VazioDataSet As New Relatorio.DTE113DataTable
        Dim VazioRow As Relatorio.DTE113Row
        Dim msg As String
        Dim titulo As String
        titulo = "9- Relatório de Nota Fiscal Complementar (Saídas)"
        msg = ""

        ' Every item ends with three CR LF pairs, which leaves two blank lines after it. For
        ' example, "critérios:  " followed by three vbCrLf places the "1-" heading on the third
        ' line below, with two empty lines between.
        msg = "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf


        msg = msg + "1- Critérios/Regras de listagem das Notas no Relatório:  " & vbCrLf & vbCrLf & vbCrLf

        msg = msg + "   a- Notas Fiscais de Saídas Modelo 55 que o COD_SIT seja igual a 06 ( Nota Complementar);  " & vbCrLf & vbCrLf & vbCrLf
        msg = msg + "   b- Não são consideradas Notas Fiscais Canceladas, Denegadas e Inutilizadas; " & vbCrLf & vbCrLf & vbCrLf


        ' These two breaks come after the three that closed item b, so four blank lines separate
        ' section 1 from the "2-" heading.
        msg = msg + vbCrLf + vbCrLf
        msg = msg + "2- Como são Preenchidas as Colunas;  " & vbCrLf & vbCrLf & vbCrLf


        msg = msg + "   a-  As Colunas DT_DOC, NUM_DOC, COD_PART, PARTICIPANTE, COD_ITEM, DESCR_COMPL, CFOP são preenchidas de acordo com a escrituração;  " & vbCrLf & vbCrLf & vbCrLf

        msg = msg + "   b-  As Colunas VL_OPR, CST, VL_BC_ICMS, ALIQ, VL_ICMS, VL_BC_ICMS-ST e VL_ICMS_ST são preenchidas de acordo com a escrituração; " & vbCrLf & vbCrLf & vbCrLf

        VazioDataSet.Namespace = "DTE113"
        ' NewRow returns a DataRow built on the table's schema but not yet part of the table.
        ' Assigning it to a DTE113Row narrows the type, which compiles only with Option Strict
        ' Off. It succeeds because a typed table creates its own row class.
        VazioRow = VazioDataSet.NewRow()
        ' The whole explanation goes into COD_PART and no other column is set. COD_PART is
        ' therefore the only channel through which the text reaches the report.
        VazioRow.COD_PART = msg
        ' The row is added before the Try block, so an exception while adding it reaches the
        ' caller instead of the message box below.
        VazioDataSet.Rows.Add(VazioRow)

        ' Anything thrown from here on is caught and shown with the report title as the caption:
        ' binding the data, setting formulas, or errors raised while the viewer is open.
        Try
            Dim dsRelatorio As New DataSet
            ' A DataTable can belong to only one DataSet, and Tables.Add throws if it already has
            ' one. That holds here because the table is created fresh in this call.
            dsRelatorio.Tables.Add(VazioDataSet)

            Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportClass
            ' The concrete help report is held through a ReportClass variable, so only base-class
            ' members such as SetDataSource and DataDefinition are used on it below.
            Dim rptADD As New rpt_Help_Regras
            rpt = rptADD
            ' The data source must be attached before the viewer opens, because the report reads
            ' the help row from this DataSet when it renders.
            rpt.SetDataSource(dsRelatorio)

            ' Looks up the formula field by the name "Titulo", so a report without that field
            ' makes this line throw, and the catch block reports it. The title goes through
            ' Funcoes.aspas before becoming formula text.
            rpt.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(titulo)

            If VazioDataSet.Rows.Count = 0 Then
                ' The message is wrapped in single quotes, which Crystal formula syntax reads as a
                ' string literal.
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If

            Dim frm As New rptViewer
            frm.rptDocument = rpt
            ' ShowDialog is modal, so this method returns only after the user closes the viewer
            ' window.
            frm.ShowDialog()

        Catch ex As Exception
            ' Only the exception's message is shown. The method then returns normally, so the
            ' caller gets no sign that the help failed to open.
            MessageBox.Show(ex.Message, titulo, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Help for report 10, the Simples Nacional return report; it is the only one here whose text
    ''' ends with an OBS note after section 2.
    ''' </summary>
    Sub HelpRelDevolSimplesNacionalSaidas()

        Dim VazioDataSet As New Relatorio.DTE113DataTable
        Dim VazioRow As Relatorio.DTE113Row
        Dim msg As String
        Dim titulo As String
        titulo = "10 - Relatório de Devolução do Simples Nacional (Saída)"
        msg = ""

        msg = "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf


        msg = msg + "1- Critérios/Regras de listagem das Notas no Relatório:  " & vbCrLf & vbCrLf & vbCrLf


        ' Each operand is a String, so + and & both concatenate. + binds tighter than &, so msg +
        ' vbTab is joined first, giving the same text as using & throughout. The tabs before and
        ' after the letter indent the item and its body.
        msg = msg + vbTab & "a-" & vbTab & "Notas Fiscais de Saídas Modelo 55; " & vbCrLf & vbCrLf & vbCrLf
        ' A doubled quote inside a VB string literal yields one quote mark, so the rendered text
        ' shows "Optante do Simples Nacional" inside quotes.
        msg = msg + vbTab & "b-" & vbTab & "Participantes que estejam como ""Optante do Simples Nacional"" no Cadastro de Participantes; " & vbCrLf & vbCrLf & vbCrLf
        msg = msg + vbTab & "c-" & vbTab & "Somente Itens com a CFOP igual a 5202 e 6202; " & vbCrLf & vbCrLf & vbCrLf
        msg = msg + vbTab & "d-" & vbTab & "Não são consideradas Notas Fiscais Canceladas, Denegadas e Inutilizadas; " & vbCrLf & vbCrLf & vbCrLf


        msg = msg + vbCrLf + vbCrLf
        msg = msg + "2- Como são Preenchidas as Colunas;  " & vbCrLf & vbCrLf & vbCrLf


        msg = msg + "  a-  As Colunas DT_DOC, NUM_DOC, Origem Tela, COD_ITEM, DESCRIÇÃO, CST ESCRIT e CFOP são preenchidas de acordo com a escrituração;  " & vbCrLf & vbCrLf & vbCrLf

        msg = msg + "  b-  As Colunas Regime Tributário e Alíquota Fornecedor são preenchidas de acordo com o Cadastro de Participantes; " & vbCrLf & vbCrLf & vbCrLf
        msg = msg + vbTab & "c – A Coluna ""CST XML"" é preenchida de acordo com o Arquivo XML; " & vbCrLf & vbCrLf & vbCrLf
        msg = msg + vbTab & "d- As Colunas BC ICMS Calc e VL_BC_ICMS são preenchidas de acordo com a Fórmula: Valor do Item Escriturado – Desconto Escriturado" & vbCrLf & vbCrLf & vbCrLf
        ' The text says the ICMS columns equal the calculated base times the supplier's rate from
        ' the participant register. For example, a base of 1000 at 12% gives 120.
        msg = msg + vbTab & "e-" & vbTab & "As Colunas ICMS CALC e Valor Crédito ICMS XML são preenchidas através da Fórmula: Base de Cálculo x Alíquota do Cadastro de Participante " & vbCrLf & vbCrLf & vbCrLf

        ' The OBS paragraph directly follows the last column item, separated only by that item's
        ' trailing three breaks, so it sits two blank lines below it.
        msg = msg + "OBS: Por se tratar de Notas Fiscais de Saídas emitidas em devolução para Optante do Simples Nacional, não é realizado o destaque da alíquota e valores de Base Cálculo e Valor de ICMS no Arquivo XML. " & vbCrLf & vbCrLf & vbCrLf

        msg = msg + "Sendo assim, o Relatório realiza o Cálculo das colunas criando as Bases de Cálculos através de Fórmulas e multiplicando pela alíquota informado no Fornecedor (Cadastro de Participantes).  " & vbCrLf & vbCrLf & vbCrLf


        VazioDataSet.Namespace = "DTE113"
        VazioRow = VazioDataSet.NewRow()
        ' As in the other methods, the help text is placed in this single row's COD_PART column,
        ' not in a column of its own.
        VazioRow.COD_PART = msg
        VazioDataSet.Rows.Add(VazioRow)

        Try
            Dim dsRelatorio As New DataSet
            dsRelatorio.Tables.Add(VazioDataSet)

            Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportClass
            ' A new report instance is built on every call, so title and formula settings from an
            ' earlier help screen never carry over.
            Dim rptADD As New rpt_Help_Regras
            rpt = rptADD
            rpt.SetDataSource(dsRelatorio)

            rpt.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(titulo)

            If VazioDataSet.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If

            Dim frm As New rptViewer
            frm.rptDocument = rpt
            frm.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message, titulo, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Help for report 17 on notes issued within the group; its section 1 is the longest, six items
    ''' a to f, and section 2 holds one item listing the columns.
    ''' </summary>
    Sub HelpRelNotasEmitidasPeloGrupoDormenia()


        Dim VazioDataSet As New Relatorio.DTE113DataTable
        Dim VazioRow As Relatorio.DTE113Row
        Dim msg As String
        Dim titulo As String
        titulo = "17 - Notas De Saídas Emitidas pelo Grupo - Completo"
        msg = ""

        msg = "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf


        msg = msg + "1- Critérios/Regras de listagem das Notas no Relatório:  " & vbCrLf & vbCrLf & vbCrLf


        msg = msg + vbTab & "a-" & vbTab & "Notas Fiscais de Saídas Modelo 55 que o Emitente e o Destinatário façam parte do ""Grupo econômico"";" & vbCrLf & vbCrLf & vbCrLf
        ' Doubled quotes again produce literal quote marks around "Evento de Confirmação" and, on
        ' the line before, "Grupo econômico".
        msg = msg + vbTab & "b-" & vbTab & "Notas Fiscais que não tenham Recebido no e-Malote ""Evento de Confirmação"", ou seja, serão apresentadas Notas Fiscais com Eventos de Ciência, Operação não Realizada, Desconhecimento e sem Evento (Analisamos sempre o último Evento de Manifestação apresentado na Nota Fiscal);  " & vbCrLf & vbCrLf & vbCrLf
        msg = msg + vbTab & "c-" & vbTab & "Notas Fiscais/Item com a CFOP igual a 5927 não são apresentadas no relatório; " & vbCrLf & vbCrLf & vbCrLf

        msg = msg + vbTab & "d-" & vbTab & "Por se tratarem de notas fiscais emitidas entre o Grupo, quando não localizar o Evento na Nota Fiscal de Saída será realizado a verificação na Nota Fiscal de Entrada como contingência." & vbCrLf & vbCrLf & vbCrLf
        msg = msg + vbTab & "e-" & vbTab & "O Relatório verifica através da Chave Referenciada informada na Nota Fiscal de Saída se existe a Nota de Entrada no sistema matando a operação, se existir ele apresenta a Nota Fiscal de Entrada juntamente com a Saída amarrando a operação. " & vbCrLf & vbCrLf & vbCrLf
        msg = msg + vbTab & "f-" & vbTab & "Não são consideradas Notas Fiscais Canceladas, Denegadas e Inutilizadas; " & vbCrLf & vbCrLf & vbCrLf


        msg = msg + vbCrLf + vbCrLf
        msg = msg + "2- Como são Preenchidas as Colunas;  " & vbCrLf & vbCrLf & vbCrLf

        msg = msg + vbTab & "a-" & vbTab & "As Colunas NUM_DOC, Data Emissão, CNPJ Emitente, Razão Social Emitente, UF Emitente, CNPJ Participante, Razão Social Participante, UF Participante, Operação e Valor são preenchidas de acordo com a escrituração;  " & vbCrLf & vbCrLf & vbCrLf


        VazioDataSet.Namespace = "DTE113"
        VazioRow = VazioDataSet.NewRow()
        VazioRow.COD_PART = msg
        ' Rows.Add must run before the table is placed in the DataSet and bound, otherwise the
        ' report would receive an empty table.
        VazioDataSet.Rows.Add(VazioRow)

        Try
            Dim dsRelatorio As New DataSet
            dsRelatorio.Tables.Add(VazioDataSet)

            Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptADD As New rpt_Help_Regras
            rpt = rptADD
            rpt.SetDataSource(dsRelatorio)

            ' The title shown here includes its number prefix "17 - "; the number lives only in
            ' this string and is not computed.
            rpt.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(titulo)

            If VazioDataSet.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If

            Dim frm As New rptViewer
            frm.rptDocument = rpt
            frm.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message, titulo, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Help for report 11, outbound notes against the product register; unlike the others, it nests
    ''' bullet sub-items under items f, g and h.
    ''' </summary>
    Sub HelpRelCarneSaidas()

        Dim VazioDataSet As New Relatorio.DTE113DataTable
        Dim VazioRow As Relatorio.DTE113Row
        Dim msg As String
        Dim titulo As String
        titulo = "11 -  Relatório de Saída x Cadastro (Carne)"
        msg = ""
        ' The string starts empty and is built only by appending, so the order of these lines is
        ' exactly the order of the rendered text.
        msg = msg + "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf


        msg = msg + "1- Critérios/Regras de listagem das Notas no Relatório:  " & vbCrLf & vbCrLf & vbCrLf


        msg = msg + vbTab & "a-" & vbTab & "Notas Fiscais de Saídas Modelo 55; " & vbCrLf & vbCrLf & vbCrLf
        msg = msg + vbTab & "b-" & vbTab & "Notas Fiscais/Item com CFOPs iguais a 5102 e 5152;" & vbCrLf & vbCrLf & vbCrLf
        msg = msg + vbTab & "c-" & vbTab & "Não são consideradas Notas Fiscais Canceladas, Denegadas e Inutilizadas; " & vbCrLf & vbCrLf & vbCrLf


        msg = msg + vbCrLf + vbCrLf
        msg = msg + "2- Como são Preenchidas as Colunas;  " & vbCrLf & vbCrLf & vbCrLf


        msg = msg + vbTab & "a-" & vbTab & "As Colunas DT_DOC, NUM_DOC, COD_PART, PARTICIPANTE, COD_ITEM, DESCR_COMPL, CFOP são preenchidas de acordo com a escrituração;  " & vbCrLf & vbCrLf & vbCrLf
        msg = msg + vbTab & "b-" & vbTab & "As colunas da Sessão ""XML"" são preenchidas de acordo com o Arquivo XML; " & vbCrLf & vbCrLf & vbCrLf
        msg = msg + vbTab & "c-" & vbTab & "As colunas da Sessão ""Cadastro"" são preenchidas de acordo com o Cadastros de Produtos Aba Saídas XML; " & vbCrLf & vbCrLf & vbCrLf

        ' The text's base-of-calculation formula is item minus discount plus freight, insurance
        ' and other charges. For example, 100 − 10 + 5 + 2 + 3 gives 100.
        msg = msg + vbTab & "d-" & vbTab & "Formula para base de cálculo de ICMS: Item - Desconto + Frete + Seguro + Outras Despesas Acessórias; " & vbCrLf & vbCrLf & vbCrLf
        msg = msg + vbTab & "e-" & vbTab & "A Coluna ""Diferença (DIF)"" é preenchida de acordo com a Fórmula: VL ICMS XML – VL ICMS Cadastro = DIF" & vbCrLf & vbCrLf & vbCrLf

        ' This heading ends with only two CR LF pairs, so its first bullet appears one blank line
        ' below it rather than two, which keeps the bullets visually attached.
        msg = msg + vbTab & "f-" & vbTab & "As Colunas ""Cálculo Extemporâneo"" são preenchidas de acordo com os critérios abaixo: " & vbCrLf & vbCrLf
        ' ChrW(8226) yields the Unicode bullet character U+2022. The two spaces and the tab before
        ' it indent the bullet deeper than the lettered items.
        msg = msg + vbTab & "  " & ChrW(8226) & vbTab & "Se o Produto/Item pertencer ao Regime Especial 4,5 (Vigência até 14/01/2021) ou 4,7 (Vigência a partir de 15/01/2021) a CST ICMS será preenchida com 90 e os campos de Alíquota e Valor serão informados Zerado;  " & vbCrLf & vbCrLf
        msg = msg + vbTab & "  " & ChrW(8226) & vbTab & "Se o Produto/Item não pertencer ao Regime Especial será preenchido de acordo com o Cadastro de Produtos (Aba Consumidor Final). " & vbCrLf & vbCrLf & vbCrLf
        msg = msg + vbTab & "g-" & vbTab & "A Coluna E113 é preenchida no momento que o ajuste é salvo na Tela de Ajuste E111/E113, sendo S (Sim) e N (Não); " & vbCrLf & vbCrLf
        ' This bullet uses a single space after the symbol, not a tab, so its text starts closer
        ' to the bullet than in the surrounding bullets.
        msg = msg + vbTab & "  " & ChrW(8226) & " Este Ajuste é gerado automaticamente no momento da Importação da Nota Fiscal. " & vbCrLf & vbCrLf & vbCrLf
        msg = msg + vbTab & "h-" & vbTab & "A Coluna Valor a Creditar é preenchida de acordo com a seguinte regra: " & vbCrLf & vbCrLf
        msg = msg + vbTab & "  " & ChrW(8226) & vbTab & "Se o Produto/Item não pertencer ao Regime Especial este campo é preenchido com ""Zero""; " & vbCrLf & vbCrLf
        msg = msg + vbTab & "  " & ChrW(8226) & vbTab & "Se o Produto/Item houver Convênio é apresentado o Valor do ICMS Escriturado; " & vbCrLf & vbCrLf
        ' The last bullet closes with three breaks, restoring the usual two-blank-line gap before
        ' the next lettered item (or the end of the text).
        msg = msg + vbTab & "  " & ChrW(8226) & vbTab & "Se o Produto/Item não se enquadrar nos critérios acima o campo é preenchido através da Fórmula: Valor ICMS Escriturado – Valor ICMS Extemporâneo. " & vbCrLf & vbCrLf & vbCrLf

        VazioDataSet.Namespace = "DTE113"
        VazioRow = VazioDataSet.NewRow()
        VazioRow.COD_PART = msg
        VazioDataSet.Rows.Add(VazioRow)

        Try
            Dim dsRelatorio As New DataSet
            dsRelatorio.Tables.Add(VazioDataSet)

            Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptADD As New rpt_Help_Regras
            rpt = rptADD
            rpt.SetDataSource(dsRelatorio)

            rpt.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(titulo)

            If VazioDataSet.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If

            Dim frm As New rptViewer
            frm.rptDocument = rpt
            frm.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message, titulo, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Help for report 15, the outbound NF-e list; both sections are short, with two criteria and a
    ''' single column rule.
    ''' </summary>
    Sub HelpRelNFESaidas()

        Dim VazioDataSet As New Relatorio.DTE113DataTable
        Dim VazioRow As Relatorio.DTE113Row
        Dim msg As String
        Dim titulo As String
        titulo = "15 - Relação das NFE´s de Saída"
        msg = ""
        msg = msg + "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf


        msg = msg + "1- Critérios/Regras de listagem das Notas no Relatório:  " & vbCrLf & vbCrLf & vbCrLf


        msg = msg + vbTab & "a-" & vbTab & "Notas Fiscais de Saídas Modelo 55; " & vbCrLf & vbCrLf & vbCrLf
        msg = msg + vbTab & "b-" & vbTab & "Não são consideradas Notas Fiscais Canceladas, Denegadas e Inutilizadas; " & vbCrLf & vbCrLf & vbCrLf


        msg = msg + vbCrLf + vbCrLf
        msg = msg + "2- Como são Preenchidas as Colunas;  " & vbCrLf & vbCrLf & vbCrLf


        ' The only item in section 2 is lettered "c-"; letters here are plain text typed into each
        ' string, not generated.
        msg = msg + vbTab & "c-" & vbTab & "As Colunas são preenchidas de acordo com o Arquivo XML;  " & vbCrLf & vbCrLf & vbCrLf


        VazioDataSet.Namespace = "DTE113"
        VazioRow = VazioDataSet.NewRow()
        VazioRow.COD_PART = msg
        VazioDataSet.Rows.Add(VazioRow)

        Try
            Dim dsRelatorio As New DataSet
            dsRelatorio.Tables.Add(VazioDataSet)

            Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptADD As New rpt_Help_Regras
            rpt = rptADD
            ' Binding replaces any previous data source on the report, but the report is new, so
            ' this is its first and only binding.
            rpt.SetDataSource(dsRelatorio)

            rpt.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(titulo)

            If VazioDataSet.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If

            Dim frm As New rptViewer
            frm.rptDocument = rpt
            frm.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message, titulo, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Help for report 16 on manifestation events; every line except the section separator is
    ''' joined with &amp; and begins with a leading space.
    ''' </summary>
    Sub HelpRelManifestacaoEventoSaidas()


        Dim VazioDataSet As New Relatorio.DTE113DataTable
        Dim VazioRow As Relatorio.DTE113Row
        Dim msg As String
        Dim titulo As String
        titulo = "16 - Gestão de Evento manifestação NFESaídas"
        msg = ""

        ' The leading space indents each line by one character more than the matching lines in the
        ' other methods, because the text is rendered exactly as concatenated.
        msg = msg & " Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf
        msg = msg & " 1- Critérios/Regras de listagem das Notas no Relatório:  " & vbCrLf & vbCrLf & vbCrLf

        msg = msg & " " & vbTab & "a-" & vbTab & "Notas Fiscais de Saídas Modelo 55; " & vbCrLf & vbCrLf & vbCrLf
        msg = msg & " " & vbTab & "b-" & vbTab & "Notas Fiscais de Saídas que apresentem Evento de Operação Não Realizada ou Desconhecimento. Analisamos sempre o último Evento vinculo a NFE; " & vbCrLf & vbCrLf & vbCrLf
        msg = msg & " " & vbTab & "c-" & vbTab & "Não são consideradas Notas Fiscais Canceladas, Denegadas e Inutilizadas; " & vbCrLf & vbCrLf & vbCrLf


        ' The separator uses + while the surrounding lines use &; with only String operands the
        ' text is identical.
        msg = msg + vbCrLf + vbCrLf
        msg = msg & " 2- Como são Preenchidas as Colunas;  " & vbCrLf & vbCrLf & vbCrLf


        msg = msg & " " & vbTab & "d-" & vbTab & "As Colunas são preenchidas de acordo com o Arquivo XML;  " & vbCrLf & vbCrLf & vbCrLf


        VazioDataSet.Namespace = "DTE113"
        VazioRow = VazioDataSet.NewRow()
        VazioRow.COD_PART = msg
        VazioDataSet.Rows.Add(VazioRow)

        Try
            Dim dsRelatorio As New DataSet
            dsRelatorio.Tables.Add(VazioDataSet)

            Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptADD As New rpt_Help_Regras
            rpt = rptADD
            rpt.SetDataSource(dsRelatorio)

            ' The title "16 - Gestão de Evento manifestação NFESaídas" is passed to the Titulo
            ' formula as it stands, including its casing.
            rpt.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(titulo)

            If VazioDataSet.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If

            Dim frm As New rptViewer
            frm.rptDocument = rpt
            frm.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message, titulo, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Help for report 18 on notes refused by the recipient; its criteria require the latest event
    ''' to be a refusal type and describe pairing each outbound note with an inbound note found by
    ''' referenced key.
    ''' </summary>
    Sub HelpRelRecusaPeloDestinatario()


        Dim VazioDataSet As New Relatorio.DTE113DataTable
        Dim VazioRow As Relatorio.DTE113Row
        Dim msg As String
        Dim titulo As String
        titulo = "18 - Relatório de Notas Emitidas Saídas - Recusada Pelo Destinatário"
        msg = ""


        ' A plain assignment here starts the text over, so the empty string set just above has no
        ' effect on the result.
        msg = "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf

        msg = msg + " 1- Critérios/Regras de listagem das Notas no Relatório:  " & vbCrLf & vbCrLf & vbCrLf


        msg = msg + " " & vbTab & "a-" & vbTab & "Notas Fiscais de Saídas Modelo 55; " & vbCrLf & vbCrLf & vbCrLf
        msg = msg + " " & vbTab & "b-" & vbTab & "Notas Fiscais de Saídas que possuam Eventos de Operação Não Realizada e Desconhecimento (Se houver outros Eventos ou sem Eventos a Nota será ignorada).  Será analisado sempre o último evento vinculado a NFE. " & vbCrLf & vbCrLf & vbCrLf
        msg = msg + " " & vbTab & "c-" & vbTab & "O Relatório verifica através da Chave Referenciada informada na Nota Fiscal de Saída se existe a Nota de Entrada no sistema matando a operação, se existir ele apresenta a Nota Fiscal de Entrada juntamente com a Saída amarrando a operação." & vbCrLf & vbCrLf & vbCrLf
        msg = msg + " " & vbTab & "d-" & vbTab & "Não são consideradas Notas Fiscais Canceladas, Denegadas e Inutilizadas; " & vbCrLf & vbCrLf & vbCrLf


        msg = msg + vbCrLf + vbCrLf
        msg = msg + " 2- Como são Preenchidas as Colunas;  " & vbCrLf & vbCrLf & vbCrLf
        ' The column list matches the one in the group report's help word for word except for its
        ' ending punctuation, so edits to one text do not propagate to the other.
        msg = msg + " " & vbTab & "a-" & vbTab & "As Colunas NUM_DOC, Data Emissão, CNPJ Emitente, Razão Social Emitente, UF Emitente, CNPJ Participante, Razão Social Participante, UF Participante, Operação e Valor são preenchidas de acordo com a escrituração. " & vbCrLf & vbCrLf & vbCrLf


        VazioDataSet.Namespace = "DTE113"
        VazioRow = VazioDataSet.NewRow()
        VazioRow.COD_PART = msg
        VazioDataSet.Rows.Add(VazioRow)

        Try
            Dim dsRelatorio As New DataSet
            dsRelatorio.Tables.Add(VazioDataSet)

            Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptADD As New rpt_Help_Regras
            rpt = rptADD
            rpt.SetDataSource(dsRelatorio)

            rpt.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(titulo)

            If VazioDataSet.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If

            Dim frm As New rptViewer
            frm.rptDocument = rpt
            ' The dialog owns no parent here, so it opens as a standalone modal window over the
            ' application.
            frm.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message, titulo, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Help for the NFC-e own-issuance report (model 65); its title has no number prefix, unlike
    ''' the NF-e help screens above.
    ''' </summary>
    Sub HelpRelNFCEmissaoPropria()


        Dim VazioDataSet As New Relatorio.DTE113DataTable
        Dim VazioRow As Relatorio.DTE113Row
        Dim msg As String
        Dim titulo As String
        titulo = "NFC-e Emissão Própria"
        msg = ""
        msg = "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf


        msg = msg + "1- Critérios/Regras de listagem das Notas no Relatório:  " & vbCrLf & vbCrLf & vbCrLf

        msg = msg + vbTab & "a-" & vbTab & "Notas Fiscais de Consumidor Eletrônica - NFC-e (Modelo 65);" & vbCrLf & vbCrLf & vbCrLf
        ' This line joins the letter with & and a space rather than a tab, so item b's text starts
        ' right after "b-" instead of at the next tab stop.
        msg = msg & vbTab & "b-" & " Serão apresentados no Relatório ""Quebras de sequenciais"" de notas ausentes na Competência;" & vbCrLf & vbCrLf & vbCrLf
        msg = msg + vbCrLf + vbCrLf
        msg = msg + "2- Como são Preenchidas as Colunas;  " & vbCrLf & vbCrLf & vbCrLf


        msg = msg + vbTab & "a-" & vbTab & "As Colunas Número NFE, Data Emissão, Valor Total e Situação são preenchidas de acordo com o XML; " & vbCrLf & vbCrLf & vbCrLf
        ' The last item names a second data source, the e-Malote import, for the two
        ' import-tracking columns; the other columns come from the XML.
        msg = msg + vbTab & "b-" & vbTab & "As Colunas Data Importação e Usuário Importação SPED são preenchidas de acordo com o e-Malote. " & vbCrLf & vbCrLf & vbCrLf


        VazioDataSet.Namespace = "DTE113"
        VazioRow = VazioDataSet.NewRow()
        VazioRow.COD_PART = msg
        VazioDataSet.Rows.Add(VazioRow)

        Try
            Dim dsRelatorio As New DataSet
            dsRelatorio.Tables.Add(VazioDataSet)

            Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptADD As New rpt_Help_Regras
            rpt = rptADD
            rpt.SetDataSource(dsRelatorio)

            ' Whatever the title text, the same formula name "Titulo" is used, so all nine help
            ' screens rely on rpt_Help_Regras exposing that field.
            rpt.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(titulo)

            If VazioDataSet.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If

            Dim frm As New rptViewer
            frm.rptDocument = rpt
            frm.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message, titulo, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Help for the NFC-e bookkeeping versus product register report, which lists only notes where
    ''' the two differ.
    ''' </summary>
    Sub HelpRelNFCEscrituracaoVsCadastro()


        Dim VazioDataSet As New Relatorio.DTE113DataTable
        Dim VazioRow As Relatorio.DTE113Row
        Dim msg As String
        Dim titulo As String
        ' The title keeps a trailing space, and that space reaches both the Titulo formula and the
        ' error-box caption unchanged.
        titulo = "NFC-e Escriturado x Cadastro "
        msg = ""

        msg = "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf


        msg = msg + "1- Critérios/Regras de listagem das Notas no Relatório:  " & vbCrLf & vbCrLf & vbCrLf

        msg = msg + vbTab & "a-" & vbTab & "Notas Fiscais de Consumidor Eletrônica - NFC-e (Modelo 65);" & vbCrLf & vbCrLf & vbCrLf
        msg = msg + vbTab & "b-" & " Somente serão apresentas Notas que houverem diferença entre a Escrituração x Cadastro de Produtos; " & vbCrLf & vbCrLf & vbCrLf
        ' Item c excludes only cancelled and voided notes, not denied ones, so this text lists two
        ' excluded states where the NF-e help screens list three.
        msg = msg + vbTab & "c-" & " Não são consideradas Notas Fiscais Canceladas e Inutilizadas." & vbCrLf & vbCrLf & vbCrLf
        msg = msg + vbCrLf + vbCrLf
        msg = msg + "2- Como são Preenchidas as Colunas;  " & vbCrLf & vbCrLf & vbCrLf


        msg = msg + vbTab & "a-" & vbTab & "As Colunas NUM, DT_DOC, COD_ITEM, DESCRIÇÃO e NCM são preenchidas de acordo com a Escrituração; " & vbCrLf & vbCrLf & vbCrLf
        msg = msg + vbTab & "b-" & vbTab & "As Colunas da Sessão ""Escrituração"" são preenchidas de Acordo com a Escrituração; " & vbCrLf & vbCrLf & vbCrLf
        msg = msg + vbTab & "c-" & vbTab & "As Colunas da Sessão ""Cadastro"" são preenchidas de Acordo com o Cadastro de Produtos Aba NFC-e." & vbCrLf & vbCrLf & vbCrLf
        ' The text defines Diferença as booked ICMS minus register ICMS. For example, 18.00 booked
        ' against 12.00 registered gives 6.00, and a register value above the booked one gives a
        ' negative result.
        msg = msg + vbTab & "d-" & vbTab & "A Coluna ""Diferença"" é preenchida de acordo com a Fórmula: Valor ICMS Escriturado – Valor ICMS Cadastro " & vbCrLf & vbCrLf & vbCrLf

        VazioDataSet.Namespace = "DTE113"
        VazioRow = VazioDataSet.NewRow()
        ' The help text fills this row's COD_PART the same way as in the other eight methods, so
        ' all nine screens share one report layout.
        VazioRow.COD_PART = msg
        VazioDataSet.Rows.Add(VazioRow)

        Try
            Dim dsRelatorio As New DataSet
            dsRelatorio.Tables.Add(VazioDataSet)

            Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptADD As New rpt_Help_Regras
            rpt = rptADD
            rpt.SetDataSource(dsRelatorio)

            rpt.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(titulo)

            If VazioDataSet.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If

            Dim frm As New rptViewer
            frm.rptDocument = rpt
            frm.ShowDialog()

        Catch ex As Exception
            ' As in every method, the error box uses this method's own title as its caption, so
            ' the user can tell which help screen failed.
            MessageBox.Show(ex.Message, titulo, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

End Class
