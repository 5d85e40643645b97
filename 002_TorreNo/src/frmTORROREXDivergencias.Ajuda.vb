' Builds and shows fixed help screens for the divergence form. The Help button reads the
' document-type combo and the checked report option, then calls one routine that writes the
' Portuguese rule text for that report. Each routine follows the same path: it joins the listing
' criteria and column rules into one string, stores it in the COD_PART field of a single new
' DTE113 row, wraps that table in a DataSet, binds it to an rpt_Help_Regras Crystal report with
' the Titulo formula set, and shows it modally in rptViewer. The routines share no state; each
' builds and releases its own table, report and viewer.
Imports System.Data.OleDb
Imports System
Imports System.Data.SqlClient
Imports System.Xml
Imports TORROREXFuncoes.TORROREXMonitorFuncoes.GeraXLS

Partial Public Class frmTORROREXDivergencias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses the help in two stages: first by a substring of the combo's text, then by which
    ''' option button is checked. String.Contains compares ordinally, so case and accents must match
    ''' exactly; a text spelled "Saida" without the accent falls through every branch. Branches are
    ''' tested in order, so a text holding both "Entrada" and a later key word is handled as
    ''' Entrada. When no listed option fits the chosen type, this block shows nothing.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click

        If cmbTipoDocumento.Text.Contains("Entrada") Then
            ' optXMLEscrituracao and optXML_VERSUS_Escrituracao are tested in both the Entrada and
            ' Saída branches, so the same button opens the entry or the exit text depending on the
            ' combo.
            If optXMLEscrituracao.Checked Then
                HelpEntradasVsCadastro()
            ElseIf optXML_VERSUS_Escrituracao.Checked Then
                HelpXMLVsEscrituracao()
            ElseIf optNFEntradasComCreditoProdutoEssencial.Checked Then
                HelpNFEntradasComCreditoProdutoEssencial()
            End If
        ElseIf cmbTipoDocumento.Text.Contains("Saída") Then
            If optXMLEscrituracao.Checked Then
                HelpEscrituradoVsCadastroSaidas()
            ElseIf optXML_VERSUS_Escrituracao.Checked Then
                HelpXMLVsEscrituradoSaidas()
            ElseIf optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Checked Then
                HelpDivergenciaBaseCalculoOuValorPisCofinsEscrituradoVsXML_Saidas()
            End If
        ElseIf cmbTipoDocumento.Text.Contains("ECF") Then
            ' ECF has a single help option here; with any other option checked, the ECF branch
            ' shows nothing.
            If optPisCofins_ECF.Checked Then
                HelpCadastroVsSPEDECF()
            End If
        ElseIf cmbTipoDocumento.Text.Contains("SAT") Then
            If optPisCofins_SAT.Checked Then
                HelpXMLVsCadastroSAT()
            ElseIf optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Checked Then
                HelpDivergenciaBaseCalculoOuValorPisCofinsEscrituradoVsXML_SAT()
            End If
        ElseIf cmbTipoDocumento.Text.Contains("NFC") Then
            If optNFC_EscrituracaoVsCadastro.Checked Then
                HelpEscrituradoVsCadastroNFC()
            ElseIf optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Checked Then
                HelpDivergenciaBaseCalculoOuValorPisCofinsEscrituradoVsXML_NFC()
            End If
        End If

        ' Tested outside the document-type chain, so the NCM help can open for any combo text;
        ' when a help above was already called, this call runs only after that routine has
        ' returned.
        If optRelNCM_EscrituracaoVsCadastro.Checked Then
            HelpNCM_Escrituracao_vs_Cadastro()
        End If

    End Sub

    ''' <summary>
    ''' Help for the entry report comparing bookkeeping with the product register. The text lists
    ''' three divergences, any of which puts an item in the report, one being CST 50 with a zero
    ''' booked PIS/COFINS value. It defines DIF as booked value minus register value, e.g. booked
    ''' 1.65 and register 0.65 give a DIF of 1.00.
    ''' </summary>
    Sub HelpEntradasVsCadastro()
        Dim dr113 As Relatorio.DTE113Row = Nothing
        Dim t113 As Relatorio.DTE113DataTable = Nothing
        Dim texto As String
        ' Trailing spaces in the title are passed to the report as part of the Titulo text.
        Dim tituloRPT As String = "Entradas - Escriturado x Cadastro "

        texto = ""
        ' Each item ends with three vbCrLf, leaving blank lines between items in the report; keep
        ' this spacing when adding items so the layout matches the other help texts.
        texto = "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf
        texto &= "1- Critérios/Regras de listagem das Notas no Relatório:  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "a-" & vbTab & "Notas Fiscais/Item de Entradas (Todos os Modelos);  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "b-" & vbTab & "Serão apresentadas somente Notas Fiscais/Item que tenham Divergência de: " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "    •" & vbTab & "CST de PIS/COFINS entre o Escriturado e Cadastro de Produtos ou " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "    •" & vbTab & "Alíquota de PIS/COFINS entre o Escriturado e Cadastro de Produtos ou " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "    •" & vbTab & "Itens com CST de PIS/COFINS Escriturado igual 50 e o Valor de PIS/COFINS Escriturado igual a zero. " & vbCrLf & vbCrLf & vbCrLf
        ' Doubled quotes inside the literal produce one quote character, so the report shows
        ' "Status de Corretos" in quotes.
        texto &= vbTab & "c-" & vbTab & "Notas Fiscais/Itens que estejam no ""Status de Corretos""; " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "d-" & vbTab & "Não são consideradas Notas Fiscais Canceladas, Denegadas, Inutilizadas e Nota Complementar." & vbCrLf & vbCrLf & vbCrLf
        texto &= vbCrLf & vbCrLf

        texto &= "2- Como são Preenchidas as Colunas;  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "a-" & vbTab & "As Colunas Ser, Número, Data Entrada, Item, Descrição, CFOP e Modelo são preenchidas de acordo com a Escrituração;  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "b-" & vbTab & "As Colunas da Sessão ""Escriturado (Escr)"" são preenchidas de acordo com a Escrituração; " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "c-" & vbTab & "As Colunas da Sessão ""Cadastro"" são preenchidas de acordo com o Cadastro de Produtos; " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "d-" & vbTab & "A Coluna ""DIF"" é preenchida de acordo com a Fórmula:  Valor Escriturado – Valor Cadastro. " & vbCrLf & vbCrLf & vbCrLf

        ' The typed DTE113 table from the Relatorio dataset serves only as a carrier here: its
        ' COD_PART column holds the whole help text.
        t113 = New Relatorio.DTE113DataTable
        t113.Namespace = "DTE113"

        ' The new row stays detached until Rows.Add, so it must be added before the table goes
        ' into the DataSet or the report would receive an empty table.
        dr113 = t113.NewRow
        dr113.COD_PART = texto
        t113.Rows.Add(dr113)
        ' Any exception from binding, setting formulas or showing the viewer is caught below and
        ' its message is shown to the user.
        Try
            Dim dsMSG As New DataSet
            ' A DataTable can belong to only one DataSet at a time, which is why every call
            ' creates a fresh table instead of keeping one in a field.
            dsMSG.Tables.Add(t113)
            Dim rptMSG As New CrystalDecisions.CrystalReports.Engine.ReportClass
            ' rpt_Help_Regras is the single layout used by every help routine in this file; only
            ' the text row and the title change between them.
            Dim rptDocumentoMSG As New rpt_Help_Regras
            rptMSG = rptDocumentoMSG
            ' SetDataSource must come before the viewer opens so the report reads the one row
            ' built above.
            rptMSG.SetDataSource(dsMSG)
            ' The title passes through Funcoes.aspas before it becomes formula text; the
            ' SubMensagem line below writes its own single-quoted literal because a formula's text
            ' is read as a Crystal expression.
            rptMSG.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(tituloRPT)
            If t113.Rows.Count = 0 Then
                rptMSG.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If
            ' A new viewer is built per call, and its rptDocument is set before ShowDialog, which
            ' does not return until the user closes the viewer.
            Dim frm As New rptViewer
            frm.rptDocument = rptMSG

            ' A form shown with ShowDialog is not disposed when closed, so Dispose follows here;
            ' the report is closed and disposed only after the viewer is gone, since the viewer
            ' displays it until then.
            frm.ShowDialog()
            frm.Dispose()
            rptMSG.Close()
            rptMSG.Dispose()
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Help for report 3, entry notes with PIS/COFINS credit on essential products. Unlike the
    ''' other entry texts it limits scope to model 55 and explains that CST 06 to 09 in the register
    ''' keeps the essential-product rule from applying at import. It names CFOP XML as the only
    ''' column taken from the XML.
    ''' </summary>
    Sub HelpNFEntradasComCreditoProdutoEssencial()
        Dim dr113 As Relatorio.DTE113Row = Nothing
        Dim t113 As Relatorio.DTE113DataTable = Nothing
        Dim texto As String
        Dim tituloRPT As String = "3 - Notas de Entradas com Crédito de Pis/Cofins ( Produto Essencial)"

        texto = ""
        ' This heading ends with two line breaks rather than three, so the gap before the first
        ' rule is shorter than in the other routines.
        texto = "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf
        texto &= "1- Critérios/Regras de listagem das Notas no Relatório:  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "a-" & vbTab & "Notas Fiscais de Entradas Modelo 55;   " & vbCrLf & vbCrLf
        texto &= vbTab & "b-" & vbTab & "Itens Importados como Produto Essencial ou Itens que não foram importados como Produto Essencial, porém estão marcados no Cadastros Produtos como Produto Essencial. " & vbCrLf & vbCrLf & vbCrLf
        ' This line has no letter or tab after the leading tab and spaces, so it prints as a
        ' continuation of item b.
        texto &= vbTab & "    Regra Detalhada do Processo de importação na Base de Conhecimento: 15.25) Regra Importação - Botão Produto Essencial do Cadastro de Produtos.  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "c-" & vbTab & "Não será considerado Cod_Sit igual a 02,03,04 e 05 (Canceladas, Denegadas e Inutilizadas);  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "d-" & vbTab & "Se a CST do Produto for igual a 06,07,08 ou 09 no Cadastro de Produtos a regra de Produto Essencial não será aplicada na importação da Nota Fiscal, mesmo que o Produto esteja marcado na Tela do Cadastro como Produto Essencial. " & vbCrLf & vbCrLf & vbCrLf
        texto &= "2- Como são Preenchidas as Colunas;  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "a-" & vbTab & "As colunas de Número, data, Código Produto, Descrição, CFOP Escr, CST Pis/Cofins, Valor do Item, Base de Cálculo de Pis/Cofins, alíquota de Pis/Cofins e Valor de Pis/Cofins são preenchidas de acordo com a escrituração.   " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "b-" & vbTab & "A coluna CFOP XML é preenchida de acordo com o XML.  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "c-" & vbTab & "A coluna Flag Prod Essencial é preenchida de acordo com o Cadastro de Produtos.   " & vbCrLf & vbCrLf & vbCrLf

        t113 = New Relatorio.DTE113DataTable
        t113.Namespace = "DTE113"

        dr113 = t113.NewRow
        dr113.COD_PART = texto
        t113.Rows.Add(dr113)
        ' From here the binding and viewing steps match HelpEntradasVsCadastro; a change to how
        ' help reports are shown has to be repeated in every routine of this file.
        Try
            Dim dsMSG As New DataSet
            dsMSG.Tables.Add(t113)
            Dim rptMSG As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptDocumentoMSG As New rpt_Help_Regras
            rptMSG = rptDocumentoMSG
            rptMSG.SetDataSource(dsMSG)
            rptMSG.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(tituloRPT)
            If t113.Rows.Count = 0 Then
                rptMSG.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If
            Dim frm As New rptViewer
            frm.rptDocument = rptMSG

            frm.ShowDialog()
            frm.Dispose()
            rptMSG.Close()
            rptMSG.Dispose()
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Help for the entry report comparing XML with bookkeeping. Its column section adds item d for
    ''' suppliers in the simplified regime or over the sublimit, where the XML CST is compared with
    ''' the register CST and items without divergence are left out.
    ''' </summary>
    Sub HelpXMLVsEscrituracao()
        Dim dr113 As Relatorio.DTE113Row = Nothing
        Dim t113 As Relatorio.DTE113DataTable = Nothing
        Dim texto As String
        Dim tituloRPT As String = "Entradas - XML x Escrituração   "

        texto = ""
        texto = "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf
        texto &= "1- Critérios/Regras de listagem das Notas no Relatório:  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "a-" & vbTab & "Notas Fiscais/Item de Entradas (Todos os Modelos);  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "b-" & vbTab & "Serão apresentadas somente Notas Fiscais/Item que tenham Divergência de CST de Pis/Cofins ou Alíquota de Pis/Cofins entre o XML e a Escrituração.  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "c-" & vbTab & "Notas Fiscais/Itens que estejam no ""Status de Corretos""; " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "d-" & vbTab & "Não são consideradas Notas Fiscais Canceladas, Denegadas, Inutilizadas e Nota Complementar." & vbCrLf & vbCrLf & vbCrLf

        texto &= "2- Como são Preenchidas as Colunas;  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "a-" & vbTab & "As Colunas Ser, Número, Data Entrada, Item, Descrição, CFOP e Modelo são preenchidas de acordo com a Escrituração;  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "b-" & vbTab & "As Colunas da Sessão ""Escriturado (Escr)"" são preenchidas de acordo com a Escrituração; " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "c-" & vbTab & "As Colunas da Sessão ""XML"" são preenchidas de acordo com o XML;  " & vbCrLf & vbCrLf & vbCrLf
        ' These three lines end in a single vbCrLf so they print as one paragraph under item d,
        ' with the continuation lines indented by a tab and spaces; the text ends here without the
        ' trailing blank lines the other routines add.
        texto &= vbTab & "d- Se o Fornecedor for Optante do Simples Nacional (Cadastro de Participante) ou tenha ultrapassado o Sublimite, será analisado as Tributações de acordo com a CST do" & vbCrLf
        texto &= vbTab & "   Pis/Cofins do XML x CST Pis/Cofins do Cadastro de Produtos. Nos casos em que não forem identificado divergência as Notas Fiscais/Itens serão ignoradas no Relatório. " & vbCrLf
        texto &= vbTab & "   A Tabela com a Regra De/Para esta disponível em nossa Base de Homologação (Regra Optante do Simples Nacional)" & vbCrLf

        t113 = New Relatorio.DTE113DataTable
        t113.Namespace = "DTE113"

        dr113 = t113.NewRow
        dr113.COD_PART = texto
        t113.Rows.Add(dr113)
        ' The text, title and binding sequence here follow the same pattern as the first routine;
        ' only the string contents differ.
        Try
            Dim dsMSG As New DataSet
            dsMSG.Tables.Add(t113)
            Dim rptMSG As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptDocumentoMSG As New rpt_Help_Regras
            rptMSG = rptDocumentoMSG
            rptMSG.SetDataSource(dsMSG)
            rptMSG.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(tituloRPT)
            If t113.Rows.Count = 0 Then
                rptMSG.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If
            Dim frm As New rptViewer
            frm.rptDocument = rptMSG

            frm.ShowDialog()
            frm.Dispose()
            rptMSG.Close()
            rptMSG.Dispose()
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Help for the exit report comparing bookkeeping with the register. Its text adds two rules
    ''' absent from the entry version: only differences above 0,05 are listed, and both sales and
    ''' return CFOPs are analysed.
    ''' </summary>
    Sub HelpEscrituradoVsCadastroSaidas()
        Dim dr113 As Relatorio.DTE113Row = Nothing
        Dim t113 As Relatorio.DTE113DataTable = Nothing
        Dim texto As String
        Dim tituloRPT As String = "Saídas- Escriturado x Cadastro  "

        texto = ""
        texto = "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf
        texto &= "1- Critérios/Regras de listagem das Notas no Relatório:  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "a-" & vbTab & "Notas Fiscais/Item de Saídas Modelo 55;   " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "b-" & vbTab & "Serão apresentadas Notas Fiscais/Item que tenham Divergência de CST de Pis/Cofins ou Alíquota de Pis/Cofins entre o Escriturado e Cadastro de Produtos. " & vbCrLf & vbCrLf & vbCrLf
        ' The 0,05 threshold appears only in this help text; nothing in this file applies it to
        ' data.
        texto &= vbTab & "c-" & vbTab & "Somente Notas Fiscais/Item que o Valor da Diferença seja maior que 0,05 centavos será apresentada no relatório; " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "d-" & vbTab & "Na análise são consideradas CFOPs de Vendas e Devoluções; " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "e-" & vbTab & "Notas Fiscais/Itens que estejam no ""Status de Corretos""; " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "f-" & vbTab & "Não são consideradas Notas Fiscais Canceladas, Denegadas, Inutilizadas e Nota Complementar." & vbCrLf & vbCrLf & vbCrLf
        ' Two extra line breaks separate section 1 from section 2, as in the entry version.
        texto &= vbCrLf & vbCrLf

        texto &= "2- Como são Preenchidas as Colunas;  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "a-" & vbTab & "As Colunas Ser, Número, Data Entrada, Item, Descrição, CFOP e Modelo são preenchidas de acordo com a Escrituração;  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "b-" & vbTab & "As Colunas da Sessão ""Escriturado (Escr)"" são preenchidas de acordo com a Escrituração; " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "c-" & vbTab & "As Colunas da Sessão ""Cadastro"" são preenchidas de acordo com o Cadastro de Produtos; " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "d-" & vbTab & "A Coluna ""DIF"" é preenchida de acordo com a Fórmula:  Valor Escriturado – Valor Cadastro. " & vbCrLf & vbCrLf & vbCrLf

        ' Same single-row carrier as in the other routines; only the text and the title differ.
        t113 = New Relatorio.DTE113DataTable
        t113.Namespace = "DTE113"

        dr113 = t113.NewRow
        dr113.COD_PART = texto
        t113.Rows.Add(dr113)
        Try
            Dim dsMSG As New DataSet
            dsMSG.Tables.Add(t113)
            Dim rptMSG As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptDocumentoMSG As New rpt_Help_Regras
            rptMSG = rptDocumentoMSG
            rptMSG.SetDataSource(dsMSG)
            rptMSG.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(tituloRPT)
            If t113.Rows.Count = 0 Then
                rptMSG.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If
            Dim frm As New rptViewer
            frm.rptDocument = rptMSG

            frm.ShowDialog()
            frm.Dispose()
            rptMSG.Close()
            rptMSG.Dispose()
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Help for the exit report comparing XML with bookkeeping. Its rules match
    ''' HelpXMLVsEscrituracao except that scope is model 55 exits and it has no simplified-regime
    ''' item.
    ''' </summary>
    Sub HelpXMLVsEscrituradoSaidas()
        Dim dr113 As Relatorio.DTE113Row = Nothing
        Dim t113 As Relatorio.DTE113DataTable = Nothing
        Dim texto As String
        Dim tituloRPT As String = "Saídas - XML x Escriturado"

        texto = ""
        texto = "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf
        texto &= "1- Critérios/Regras de listagem das Notas no Relatório:  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "a-" & vbTab & "Notas Fiscais/Item de Saídas Modelo 55;   " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "b-" & vbTab & "Serão apresentadas somente Notas Fiscais/Item que tenham Divergência de CST de Pis/Cofins ou Alíquota de Pis/Cofins entre o XML e a Escrituração.  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "c-" & vbTab & "Notas Fiscais/Itens que estejam no ""Status de Corretos""; " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "d-" & vbTab & "Não são consideradas Notas Fiscais Canceladas, Denegadas, Inutilizadas e Nota Complementar." & vbCrLf & vbCrLf & vbCrLf
        ' The extra breaks end section 1 with the same gap used in the Escriturado x Cadastro
        ' texts.
        texto &= vbCrLf & vbCrLf

        texto &= "2- Como são Preenchidas as Colunas;  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "a-" & vbTab & "As Colunas Ser, Número, Data Entrada, Item, Descrição, CFOP e Modelo são preenchidas de acordo com a Escrituração;  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "b-" & vbTab & "As Colunas da Sessão ""Escriturado (Escr)"" são preenchidas de acordo com a Escrituração; " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "c-" & vbTab & "As Colunas da Sessão ""XML"" são preenchidas de acordo com o XML;  " & vbCrLf & vbCrLf & vbCrLf

        t113 = New Relatorio.DTE113DataTable
        t113.Namespace = "DTE113"

        dr113 = t113.NewRow
        dr113.COD_PART = texto
        t113.Rows.Add(dr113)
        Try
            Dim dsMSG As New DataSet
            dsMSG.Tables.Add(t113)
            Dim rptMSG As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptDocumentoMSG As New rpt_Help_Regras
            rptMSG = rptDocumentoMSG
            rptMSG.SetDataSource(dsMSG)
            rptMSG.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(tituloRPT)
            If t113.Rows.Count = 0 Then
                rptMSG.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If
            Dim frm As New rptViewer
            frm.rptDocument = rptMSG

            frm.ShowDialog()
            frm.Dispose()
            rptMSG.Close()
            rptMSG.Dispose()
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Help for the ECF coupon report. It excludes only cancelled documents, and its column section
    ''' names three sources: bookkeeping, the ECF file and the product register.
    ''' </summary>
    Sub HelpCadastroVsSPEDECF()
        Dim dr113 As Relatorio.DTE113Row = Nothing
        Dim t113 As Relatorio.DTE113DataTable = Nothing
        Dim texto As String
        Dim tituloRPT As String = "ECF - Cadastro x SPED "

        texto = ""
        ' The opening sentence speaks of coupons rather than notes, while the section 1 heading
        ' keeps the shared wording used by every routine.
        texto = "Neste Relatório são apresentados Cupons Fiscais ECFs que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf
        texto &= "1- Critérios/Regras de listagem das Notas no Relatório:  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "a-" & vbTab & "Emissor de Cupons Fiscais ECFs;    " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "b-" & vbTab & "Serão apresentadas somente ECFs que tenham Divergência de CST de Pis/Cofins ou Alíquota de Pis/Cofins entre o ECF e a Escrituração.  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "c-" & vbTab & "Não são consideradas Notas Fiscais Canceladas. " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbCrLf & vbCrLf

        texto &= "2- Como são Preenchidas as Colunas;  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "a-" & vbTab & "As Colunas Ser, Número ECF, Dt_Doc, Item, Descrição são preenchidas de acordo com a Escrituração;  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "b-" & vbTab & "As Colunas da Sessão ""Escriturado (Escr)"" são preenchidas de acordo com a Escrituração; " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "c-" & vbTab & "As Colunas da Sessão ""ECF"" são preenchidas de acordo com o Arquivo ECF; " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "d-" & vbTab & "As colunas da Sessão ""Cadastro"" são preenchidas de acordo com o Cadastro de Produtos.  " & vbCrLf & vbCrLf & vbCrLf

        t113 = New Relatorio.DTE113DataTable
        t113.Namespace = "DTE113"

        dr113 = t113.NewRow
        dr113.COD_PART = texto
        t113.Rows.Add(dr113)
        Try
            Dim dsMSG As New DataSet
            dsMSG.Tables.Add(t113)
            Dim rptMSG As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptDocumentoMSG As New rpt_Help_Regras
            rptMSG = rptDocumentoMSG
            rptMSG.SetDataSource(dsMSG)
            ' The Titulo formula gets "ECF - Cadastro x SPED " including its trailing space, the
            ' same way every routine passes its title.
            rptMSG.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(tituloRPT)
            If t113.Rows.Count = 0 Then
                rptMSG.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If
            Dim frm As New rptViewer
            frm.rptDocument = rptMSG

            frm.ShowDialog()
            frm.Dispose()
            rptMSG.Close()
            rptMSG.Dispose()
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Help for the NFC-e report (model 65). It is the only text here that lists Nat Rec among the
    ''' compared fields and a 0,15 difference threshold, and it excludes cancelled and voided notes
    ''' but does not mention denied ones. Columns come from bookkeeping, the register and the XML.
    ''' </summary>
    Sub HelpEscrituradoVsCadastroNFC()
        Dim dr113 As Relatorio.DTE113Row = Nothing
        Dim t113 As Relatorio.DTE113DataTable = Nothing
        Dim texto As String
        Dim tituloRPT As String = "NFC-e Escriturado x Cadastro"

        texto = ""
        texto = "Neste Relatório são apresentadas NFC-es que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf
        texto &= "1- Critérios/Regras de listagem das Notas no Relatório:  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "a-" & vbTab & "Notas Fiscais de Consumidor Eletrônica -NFC-e (Modelo 65);    " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "b-" & vbTab & "Serão apresentadas NFC-es que tenham Divergência de CST de Pis/Cofins, Nat Rec ou Alíquota de Pis/Cofins entre o Escriturado e Cadastro de Produtos. " & vbCrLf & vbCrLf & vbCrLf
        ' The 0,15 threshold stated here differs from the 0,05 in the exit text; both exist only
        ' as help wording in this file.
        texto &= vbTab & "c-" & vbTab & "Somente NFC-e que o Valor da Diferença seja maior que 0,15 centavos serão apresentadas no relatório; " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "d-" & vbTab & "Notas Fiscais/Itens que estejam no ""Status de Corretos""; " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "e-" & vbTab & "Não são consideradas Notas Fiscais Canceladas e Inutilizadas; " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbCrLf & vbCrLf

        texto &= "2- Como são Preenchidas as Colunas;  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "a-" & vbTab & "As Colunas Ser, Número NFC-e, Dt_Doc, Item e Descrição são preenchidas de acordo com a Escrituração;  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "b-" & vbTab & "As Colunas da Sessão ""Escriturado (Escr)"" são preenchidas de acordo com a Escrituração; " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "c-" & vbTab & "As Colunas da Sessão ""Cadastro"" são preenchidas de acordo com o Cadastro de Produtos; " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "d-" & vbTab & "As Colunas da Sessão ""XML"" são preenchidas de acordo com o XML; " & vbCrLf & vbCrLf & vbCrLf

        ' As in the other routines, the table namespace is set to DTE113 before the row is added
        ' and the table is placed in the DataSet.
        t113 = New Relatorio.DTE113DataTable
        t113.Namespace = "DTE113"

        dr113 = t113.NewRow
        dr113.COD_PART = texto
        t113.Rows.Add(dr113)
        Try
            Dim dsMSG As New DataSet
            dsMSG.Tables.Add(t113)
            Dim rptMSG As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptDocumentoMSG As New rpt_Help_Regras
            rptMSG = rptDocumentoMSG
            rptMSG.SetDataSource(dsMSG)
            rptMSG.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(tituloRPT)
            If t113.Rows.Count = 0 Then
                rptMSG.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If
            Dim frm As New rptViewer
            frm.rptDocument = rptMSG

            frm.ShowDialog()
            frm.Dispose()
            rptMSG.Close()
            rptMSG.Dispose()
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Help for the SAT report (model 59) comparing XML with the register. Its column section
    ''' starts with Item, Descrição, NCM and NCM Cad instead of document number and date, and it
    ''' excludes only cancelled SATs.
    ''' </summary>
    Sub HelpXMLVsCadastroSAT()
        Dim dr113 As Relatorio.DTE113Row = Nothing
        Dim t113 As Relatorio.DTE113DataTable = Nothing
        Dim texto As String
        Dim tituloRPT As String = "SAT - XML x Cadastro"

        texto = ""
        texto = "Neste Relatório são apresentados Cupons Fiscais Eletrônicos- SAT que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf
        texto &= "1- Critérios/Regras de listagem das Notas no Relatório:  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "a-" & vbTab & "Cupons Fiscais Eletrônicos –SAT ( Modelo 59);   " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "b-" & vbTab & "Serão apresentados somente SATs que tenham Divergência de CST de Pis/Cofins ou Alíquota de Pis/Cofins entre o XML e o Cadastro de Produtos.   " & vbCrLf & vbCrLf & vbCrLf
        ' Unlike the other texts, this item describes the Status de Corretos filter as the scope
        ' of the analysis rather than as a listing rule.
        texto &= vbTab & "c-" & vbTab & "A análise será realizada em SATs que estejam no ""Status de Corretos""; " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "d-" & vbTab & "Não são considerados SATs cancelados; " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbCrLf & vbCrLf

        texto &= "2- Como são Preenchidas as Colunas;  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "a-" & vbTab & "As Colunas Item, Descrição, NCM e NCM Cad são preenchidas de acordo com a Escrituração;  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "b-" & vbTab & "As Colunas da Sessão ""Escriturado (Escr)"" são preenchidas de acordo com a Escrituração; " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "c-" & vbTab & "As Colunas da Sessão ""XML"" são preenchidas de acordo com o XML;  " & vbCrLf & vbCrLf & vbCrLf
        texto &= vbTab & "d-" & vbTab & "As Colunas da Sessão ""Cadastro"" são preenchidas de acordo com o Cadastro de Produtos;  " & vbCrLf & vbCrLf & vbCrLf

        t113 = New Relatorio.DTE113DataTable
        t113.Namespace = "DTE113"

        dr113 = t113.NewRow
        dr113.COD_PART = texto
        t113.Rows.Add(dr113)
        Try
            Dim dsMSG As New DataSet
            dsMSG.Tables.Add(t113)
            Dim rptMSG As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptDocumentoMSG As New rpt_Help_Regras
            rptMSG = rptDocumentoMSG
            ' Binding happens before the title formula is set, matching the order used in every
            ' routine of this file.
            rptMSG.SetDataSource(dsMSG)
            rptMSG.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(tituloRPT)
            If t113.Rows.Count = 0 Then
                rptMSG.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If
            Dim frm As New rptViewer
            frm.rptDocument = rptMSG

            ' The dialog blocks this routine, and therefore btnHelp_Click, until the user closes
            ' the SAT help viewer.
            frm.ShowDialog()
            frm.Dispose()
            rptMSG.Close()
            rptMSG.Dispose()
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
