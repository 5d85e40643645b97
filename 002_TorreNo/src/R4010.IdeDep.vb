' Manages parts of the R-4010 form: saving, changing or deleting beneficiary dependents in
' DataGridIdeDep; building the income-nature code list; setting up the payment grid; and loading a
' clicked payment with its child payment details. Every database-facing step builds a fresh
' R4010Funcoes and gives it the two connection strings, CaixaEntrada, the year and month of
' dtpGeracao and txtID, which together pick the stored record. The mode flags AcaoIdeDep and
' AcaoIdePgto ("I", "A", "E") decide which branch a save takes. CriarColunasDataGridIdePgto must
' have built the named columns before a row click reads cells such as "Sequencial" and "natRend".
Imports System.Security.Cryptography.X509Certificates
Imports System.Data.SqlClient
Imports System.Data.Odbc

Imports TORROREXFuncoes


Partial Public Class R4010
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the dependent editor, applies the current AcaoIdeDep mode to DataGridIdeDep and
    ''' the database, writes a REINF log entry and marks the event as needing a save. It returns
    ''' True only on full success. Each validation exit leaves the result unassigned, so the caller
    ''' gets False, the Boolean default. An exception returns False after showing its message.
    ''' </summary>
    Private Function SalvarAlteracaoIdeDep() As Boolean

        Try

            Dim TORROREXReinfPrincipalFuncoes As TORROREXReinfPrincipalFuncoes
            ' Set per branch below. If AcaoIdeDep holds none of "I", "A" or "E", the log is
            ' written with this empty text and the grid is still saved unchanged.
            Dim TextoLog As String = ""

            ' Rejects a blank CPF and a CPF equal to the beneficiary's (txtcpfBenef). The
            ' untrimmed texts are compared, so a value differing only by spaces passes this check.
            If txtcpfDep.Text = "" Or txtcpfDep.Text = txtcpfBenef.Text Then
                MsgBox("Número de Inscrição no CPF deve ser um CPF válido e diferente do CPF do declarante PF e do beneficiário!", MsgBoxStyle.Information, "ATENÇÃO")
                Exit Function
            End If

            ' SelectedValue is turned into a string before comparing, so an empty-string value
            ' counts as "no relation chosen".
            If cmbrelDep.SelectedValue.ToString = "" Then
                MsgBox("Informe a Relação de dependência!", MsgBoxStyle.Information, "ATENÇÃO")
                Exit Function
            End If

            ' The description must be present exactly when the relation is "99". For example,
            ' relation "99" with a blank description is rejected, and so is relation "03" with
            ' description "tio". Relation "03" with a blank description passes.
            If (cmbrelDep.SelectedValue.ToString = "99" And txtdescrDep.Text = "") Or (cmbrelDep.SelectedValue.ToString <> "99" And txtdescrDep.Text <> "") Then
                MsgBox("Descrição da dependência obrigatória e exclusiva se Relação de dependência = ""99 - Agregado/Outros""!", MsgBoxStyle.Information, "ATENÇÃO")
                Exit Function
            End If

            ' The duplicate-CPF scan runs only for inserts. In alter mode a row can be given the
            ' CPF of another row without being stopped here.
            If AcaoIdeDep = "I" Then
                If DataGridIdeDep.Rows.Count > 0 Then
                    For i = 0 To DataGridIdeDep.Rows.Count - 1
                        ' Compares the trimmed editor CPF with each row's stored cell value using
                        ' VB's Object-to-String equality. A matching row stops the insert before
                        ' anything is written.
                        If txtcpfDep.Text.Trim = DataGridIdeDep.Rows(i).Cells("cpfDep").Value Then
                            MsgBox("Dependente do beneficiário com esta Inscrição já informado!", MsgBoxStyle.Information, "ATENÇÃO")
                            Exit Function
                        End If
                    Next
                End If
            End If

            Dim R4010Funcoes As New R4010Funcoes
            Dim Sequencial As Integer
            Dim linha As String
            Dim SequencialExcluir As String

            ' Points the helper at the same databases, period and record ID that the rest of the
            ' form uses. This context is what the later delete, save and log calls depend on.
            R4010Funcoes.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            R4010Funcoes.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            R4010Funcoes.CaixaEntrada = CaixaEntrada
            R4010Funcoes.Ano = dtpGeracao.Value.Year
            R4010Funcoes.Mes = dtpGeracao.Value.Month
            ' The ID is trimmed here but passed untrimmed in CarregarIdePgtoSelecionado, so any
            ' padding in txtID makes the two identify the record differently.
            R4010Funcoes.ID = txtID.Text.Trim

            R4010Funcoes.Usuario = MySettingsUsuarioLogin

            ' Insert appends a new grid row, alter edits the current row in place, and delete
            ' removes the row in the database and then in the grid. Insert and alter reach the
            ' database only through the grid save further down.
            If AcaoIdeDep = "I" Then

                ' The next sequence number is taken from the existing rows before the new row is
                ' added. The new row's empty Sequencial cell therefore plays no part in it.
                Sequencial = ProximoSequencialGrid(DataGridIdeDep)

                DataGridIdeDep.Rows.Add()

                ' GetLastRow returns the index of the last row, here the one just added. It is
                ' stored in a String and converted back to an index on the following lines.
                linha = DataGridIdeDep.Rows.GetLastRow(DataGridViewElementStates.None)

                DataGridIdeDep.Rows(linha).Cells("Sequencial").Value = Sequencial
                DataGridIdeDep.Rows(linha).Cells("cpfDep").Value = txtcpfDep.Text.Trim
                DataGridIdeDep.Rows(linha).Cells("relDep").Value = cmbrelDep.SelectedValue.ToString
                DataGridIdeDep.Rows(linha).Cells("descrDep").Value = txtdescrDep.Text.Trim
                TextoLog = "Identificação dos dependentes incluída manualmente"
            ElseIf AcaoIdeDep = "A" Then

                ' Alter needs a selected row, yet the edit is written into CurrentRow. Both are
                ' expected to refer to the same row. The Sequencial cell is left as it was, so the
                ' grid save updates that dependent rather than adding a new one.
                If DataGridIdeDep.SelectedRows.Count = 0 Then
                    MsgBox("Nenhum item selecionado para Salvar!", MsgBoxStyle.Information, "ATENÇÃO")
                    Exit Function
                Else

                    DataGridIdeDep.CurrentRow.Cells("cpfDep").Value = txtcpfDep.Text.Trim
                    DataGridIdeDep.CurrentRow.Cells("relDep").Value = cmbrelDep.SelectedValue.ToString
                    DataGridIdeDep.CurrentRow.Cells("descrDep").Value = txtdescrDep.Text.Trim
                    TextoLog = "Identificação dos dependentes alterada manualmente"
                End If

            ElseIf AcaoIdeDep = "E" Then
                If DataGridIdeDep.SelectedRows.Count = 0 Then
                    MsgBox("Nenhum item selecionado para Excluir!", MsgBoxStyle.Information, "ATENÇÃO")
                    Exit Function
                Else

                    ' The CPF for the log is read before the row is removed, because the row is
                    ' gone after RemoveAt.
                    TextoLog = "Identificação dos dependentes excluída manualmente. CPF: " & DataGridIdeDep.CurrentRow.Cells("cpfDep").Value.ToString

                    ' The database row is deleted first, keyed by the row's Sequencial. If that
                    ' call throws, control jumps to Catch before RemoveAt, so the grid still shows
                    ' the row.
                    SequencialExcluir = DataGridIdeDep.CurrentRow.Cells("Sequencial").Value
                    R4010Funcoes.ExcluiRegistroIDR4010IdeDep(SequencialExcluir)


                    DataGridIdeDep.Rows.RemoveAt(DataGridIdeDep.CurrentRow.Index)
                End If
            End If

            ' Deletion has already been persisted row by row, so only insert and alter send the
            ' whole grid to SalvaGridR4010IdeDep.
            If Not AcaoIdeDep = "E" Then
                R4010Funcoes.SalvaGridR4010IdeDep(DataGridIdeDep)
            End If

            TORROREXReinfPrincipalFuncoes = New TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            ' Logs R4010Funcoes.SQL as the statement text, as left by the save or delete call
            ' above, together with the screen name, user, event, message, record ID and the action
            ' letter.
            TORROREXReinfPrincipalFuncoes.GravaLogREINF(R4010Funcoes.SQL, "TELA R-4010", MySettingsUsuarioLogin, "R4010", TextoLog, R4010Funcoes.ID, AcaoIdeDep)

            ' Marks the surrounding R-4010 event as changed, so the form asks for the overall
            ' event to be saved.
            ExigirSalvarEventoGeral = True

            SalvarAlteracaoIdeDep = True

        Catch ex As Exception
            SalvarAlteracaoIdeDep = False
            MsgBox(ex.Message, vbCritical, "MENSAGEM")
        End Try

    End Function

    ''' <summary>
    ''' Fills a ComboItem list with the income-nature codes and binds it to a grid combo column or a
    ''' standalone ComboBox. When both are given, only the grid column is bound. When both are
    ''' Nothing, nothing is bound and the result is still True. Each entry's display text begins
    ''' with its five-digit code, and its value is that code as a string. The adds run in order, so
    ''' that order is the dropdown order.
    ''' </summary>
    Public Function CriaComboNatRend(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox) As Boolean
        CriaComboNatRend = False

        Dim combo As New ComboItem()
        combo.add("10001 - Rendimento decorrente do trabalho com vínculo empregatício", "10001")
        combo.add("10002 - Rendimento decorrente do trabalho sem vínculo empregatício", "10002")
        combo.add("10003 - Rendimento decorrente do trabalho pago a trabalhador avulso", "10003")
        combo.add("10004 - Participação nos lucros ou resultados (PLR)", "10004")
        combo.add("10005 - Benefício de Regime Próprio de Previdência Social", "10005")
        combo.add("10006 - Benefício do Regime Geral de Previdência Social", "10006")
        combo.add("10007 - Rendimentos relativos a prestação de serviços de Transporte Rodoviário Internacional de Carga, Auferidos por Transportador Autônomo Pessoa Física, Residente na República do Paraguai, considerado como Sociedade Unipessoal nesse País", "10007")
        combo.add("10008 - Honorários advocatícios de sucumbência recebidos pelos advogados e procuradores públicos de que trata o art. 27 da Lei nº 13.327", "10008")
        combo.add("10009 - Auxílio moradia", "10009")
        combo.add("11001 - Decorrente de Decisão da Justiça do Trabalho", "11001")
        combo.add("11002 - Decorrente de Decisão da Justiça Federal", "11002")
        combo.add("11003 - Decorrente de Decisão da Justiça dos Estados/Distrito Federal", "11003")
        combo.add("11004 - Decisão Judicial – Responsabilidade Civil - juros e indenizações por lucros cessantes, inclusive astreinte", "11004")
        combo.add("11005 - Decisão Judicial – Importâncias pagas a título de indenizações por danos morais, decorrentes de sentença judicial.", "11005")
        combo.add("11007 - Decorrente de Decisão da Justiça dos Estados/Distrito Federal – IRRF pertencente aos Estados/Municípios", "11007")
        combo.add("12001 - Lucro e Dividendo", "12001")
        combo.add("12002 - Resgate de Previdência Complementar - Modalidade Contribuição Definida/Variável - Não Optante pela Tributação Exclusiva", "12002")
        combo.add("12003 - Resgate de Fundo de Aposentadoria Programada Individual (Fapi)- Não Optante pela Tributação Exclusiva", "12003")
        combo.add("12004 - Resgate de Previdência Complementar - Modalidade Benefício Definido - Não Optante pela Tributação Exclusiva", "12004")
        combo.add("12005 - Resgate de Previdência Complementar - Modalidade Contribuição Definida/Variável - Optante pela Tributação Exclusiva", "12005")
        combo.add("12006 - Resgate de Fundo de Aposentadoria Programada Individual (Fapi)- Optante pela Tributação Exclusiva", "12006")
        combo.add("12007 - Resgate de Planos de Seguro de Vida com Cláusula de Cobertura por Sobrevivência- Optante pela Tributação Exclusiva", "12007")
        combo.add("12008 - Resgate de Planos de Seguro de Vida com Cláusula de Cobertura por Sobrevivência - Não Optante pela Tributação Exclusiva", "12008")
        combo.add("12009 - Benefício de Previdência Complementar - Modalidade Contribuição Definida/Variável - Não Optante pela Tributação Exclusiva", "12009")
        combo.add("12010 - Benefício de Fundo de Aposentadoria Programada Individual (Fapi)- Não Optante pela Tributação Exclusiva", "12010")
        combo.add("12011 - Benefício de Previdência Complementar - Modalidade Benefício Definido - Não Optante pela Tributação Exclusiva", "12011")
        combo.add("12012 - Benefício de Previdência Complementar - Modalidade Contribuição Definida/Variável - Optante pela Tributação Exclusiva", "12012")
        combo.add("12013 - Benefício de Fundo de Aposentadoria Programada Individual (Fapi)- Optante pela Tributação Exclusiva", "12013")
        combo.add("12014 - Benefício de Planos de Seguro de Vida com Cláusula de Cobertura por Sobrevivência- Optante pela Tributação Exclusiva", "12014")
        combo.add("12015 - Benefício de Planos de Seguro de Vida com Cláusula de Cobertura por Sobrevivência - Não Optante pela Tributação Exclusiva", "12015")
        combo.add("12016 - Juros sobre o Capital Próprio", "12016")
        combo.add("12017 - Rendimento de Aplicações Financeiras de Renda Fixa, decorrentes de alienação, liquidação (total ou parcial), resgate, cessão ou repactuação do título ou aplicação", "12017")
        combo.add("12018 - Rendimentos auferidos pela entrega de recursos à pessoa jurídica, sob qualquer forma e a qualquer título, independentemente de ser ou não a fonte pagadora instituição autorizada a funcionar pelo Banco Central", "12018")
        combo.add("12019 - Rendimentos predeterminados obtidos em operações conjugadas realizadas: nos mercados de opções de compra e venda em bolsas de valores, de mercadorias e de futuros (box); no mercado a termo nas bolsas de valores, de mercadorias e de futuros, em operações de venda coberta e sem ajustes diários, e no mercado de balcão.", "12019")
        combo.add("12020 - Rendimentos obtidos nas operações de transferência de dívidas realizadas com instituição financeira e outras instituições autorizadas a funcionar pelo Banco Central do Brasil", "12020")
        combo.add("12021 - Rendimentos periódicos produzidos por título ou aplicação, bem como qualquer remuneração adicional aos rendimentos prefixados", "12021")
        combo.add("12022 - Rendimentos auferidos nas operações de mútuo de recursos financeiros entre pessoa física e pessoa jurídica e entre pessoas jurídicas, inclusive controladoras, controladas, coligadas e interligadas", "12022")
        combo.add("12024 - Rendimentos obtidos nas operações de mútuo e de compra vinculada à revenda tendo por objeto ouro, ativo financeiro", "12024")
        combo.add("12026 - Rendimentos auferidos sobre juros produzidos por letras hipotecárias", "12026")
        combo.add("12027 - Rendimentos ou ganhos decorrentes da negociação de títulos ou valores mobiliários de renda fixa em bolsas de valores, de mercadorias, de futuros e assemelhadas", "12027")
        combo.add("12029 - Rendimentos auferidos em Fundo de Investimento", "12029")
        combo.add("12030 - Rendimentos auferidos em Fundos de investimento em quotas de fundos de investimento", "12030")
        combo.add("12031 - Rendimentos produzidos por aplicações em fundos de investimento em ações", "12031")
        combo.add("12032 - Rendimentos produzidos por aplicações em fundos de investimento em quotas de fundos de investimento em ações", "12032")
        combo.add("12033 - Rendimentos produzidos por aplicações em Fundos Mútuos de Privatização com recursos do Fundo de Garantia por Tempo de Serviço (FGTS)", "12033")
        combo.add("12034 - Rendimentos auferidos pela carteira dos Fundos de Investimento Imobiliário", "12034")
        combo.add("12035 - Rendimentos distribuídos pelo Fundo de Investimento Imobiliário aos seus cotistas", "12035")
        combo.add("12036 - Rendimento auferido pelo cotista no resgate de cotas na liquidação do Fundo de Investimento Imobiliário", "12036")
        combo.add("12037 - Rendimentos auferidos pela carteira dos Fundos de Investimento Imobiliário – Distribuição semestral", "12037")
        combo.add("12038 - Rendimentos distribuídos pelo Fundo de Investimento Imobiliário aos seus cotistas - – Distribuição semestral", "12038")
        combo.add("12039 - Rendimento auferido pelo cotista no resgate de cotas na liquidação do Fundo de Investimento Imobiliário - – Distribuição semestral", "12039")
        combo.add("12040 - Rendimentos e ganhos de capital distribuídos pelo Fundo de Investimento Cultural e Artístico (Ficart)", "12040")
        combo.add("12041 - Rendimentos e ganhos de capital distribuídos pelo Fundo de Financiamento da Indústria Cinematográfica Nacional (Funcines)", "12041")
        combo.add("12042 - Rendimentos auferidos no resgate de quotas de fundos de investimento mantidos com recursos provenientes de conversão de débitos externos brasileiros, e de que participem, exclusivamente, residentes ou domiciliados no exterior", "12042")
        combo.add("12043 - Ganho de capital decorrente da integralização de cotas de fundos ou clubes de investimento por meio da entrega de ativos financeiros", "12043")
        combo.add("12044 - Distribuição de Juros sobre o Capital Próprio pela companhia emissora de ações objeto de empréstimo", "12044")
        combo.add("12045 - Rendimentos de Partes Beneficiárias ou de Fundador", "12045")
        combo.add("12046 - Rendimentos auferidos em operações de swap", "12046")
        combo.add("12047 - Rendimentos auferidos em operações day trade realizadas em bolsa de valores, de mercadorias, de futuros e assemelhadas", "12047")
        combo.add("12048 - Rendimento decorrente de Operação realizada em bolsas de valores, de mercadorias, de futuros, e assemelhadas, exceto day trade", "12048")
        combo.add("12049 - Rendimento decorrente de Operação realizada no mercado de balcão, com intermediação, tendo por objeto ações, ouro ativo financeiro e outros valores mobiliários negociados no mercado à vista", "12049")
        combo.add("12050 - Rendimento decorrente de Operação realizada em mercados de liquidação futura fora de bolsa", "12050")
        combo.add("12099 - Demais rendimentos de Capital", "12099")
        combo.add("13001 - Rendimentos de Aforamento", "13001")
        combo.add("13002 - Rendimentos de Aluguéis, Locação ou Sublocação", "13002")
        combo.add("13003 - Rendimentos de Arrendamento ou Subarrendamento", "13003")
        combo.add("13004 - Importâncias pagas por terceiros por conta do locador do bem (juros, comissões etc.)", "13004")
        combo.add("13005 - Importâncias pagas ao locador pelo contrato celebrado (luvas, prêmios etc.)", "13005")
        combo.add("13006 - Benfeitorias e quaisquer melhoramentos realizados no bem locado", "13006")
        combo.add("13007 - Juros decorrente da alienação a prazo de bens", "13007")
        combo.add("13008 - Rendimentos de Direito de Uso ou Passagem de Terrenos e de aproveitamento de águas", "13008")
        combo.add("13009 - Rendimentos de Direito de colher ou extrair recursos vegetais, pesquisar e extrair recursos minerais", "13009")
        combo.add("13010 - Rendimentos de Direito Autoral", "13010")
        combo.add("13011 - Rendimentos de Direito Autoral (quando não percebidos pelo autor ou criador da obra)", "13011")
        combo.add("13012 - Rendimentos de Direito de Imagem", "13012")
        combo.add("13013 - Rendimentos de Direito de exploração de películas cinematográficas, Obras Audiovisuais, e Videofônicas", "13013")
        combo.add("13014 - Rendimento de Direito relativo a radiodifusão de sons e imagens e serviço de comunicação eletrônica de massa por assinatura", "13014")
        combo.add("13015 - Rendimentos de Direito de Conjuntos Industriais e Invenções", "13015")
        combo.add("13016 - Rendimento de Direito de marcas de indústria e comércio, patentes de invenção e processo ou fórmulas de fabricação", "13016")
        combo.add("13017 - Importâncias pagas por terceiros por conta do cedente dos direitos (juros, comissões etc.)", "13017")
        combo.add("13018 - Importâncias pagas ao cedente do direito, pelo contrato celebrado (luvas, prêmios etc.)", "13018")
        combo.add("13019 - Despesas para conservação dos direitos cedidos (quando compensadas pelo uso do bem ou direito)", "13019")
        combo.add("13020 - Juros de mora e quaisquer outras compensações pelo atraso no pagamento de royalties – decorrente de prestação de serviço", "13020")
        combo.add("13021 - Juros de mora e quaisquer outras compensações pelo atraso no pagamento de royalties - decorrente de aquisição de bens", "13021")
        combo.add("13022 - Juros decorrente da alienação a prazo de direitos – decorrente de prestação de serviço", "13022")
        combo.add("13023 - Juros decorrente da alienação a prazo de direitos – decorrente de aquisição de bens", "13023")
        combo.add("13025 - Rendimento de Direito decorrente da transferência atleta profissional", "13025")
        combo.add("13026 - Juros e comissões correspondentes à parcela dos créditos de que trata o inciso XI do art. 1º da Lei nº 9.481, de 1997, não aplicada no financiamento de exportações", "13026")
        combo.add("13098 - Demais rendimentos de Royalties", "13098")
        combo.add("13099 - Demais rendimentos de Direito", "13099")
        combo.add("14001 - Prêmios distribuídos, sob a forma de bens e serviços, mediante loterias, concursos e sorteios, exceto a distribuição realizada por meio de vale-brinde", "14001")
        combo.add("14002 - Prêmios distribuídos, sob a forma de dinheiro, mediante loterias, concursos e sorteios, exceto os de antecipação nos títulos de capitalização e os de amortização e resgate das ações das sociedades anônimas", "14002")
        combo.add("14003 - Prêmios de Proprietários e Criadores de Cavalos de Corrida", "14003")
        combo.add("14004 - Benefícios líquidos mediante sorteio de títulos de capitalização, sem amortização antecipada", "14004")
        combo.add("14005 - Benefícios líquidos resultantes da amortização antecipada, mediante sorteio, dos titulos de capitalização e benefícios atribuídos aos portadores de títulos de capitalização nos lucros da empresa emitente", "14005")
        combo.add("14006 - Prêmios distribuídos, sob a forma de bens e serviços, mediante sorteios de jogos de bingo permanente ou eventual", "14006")
        combo.add("14007 - Prêmios distribuídos, em dinheiro, obtido mediante sorteios de jogos de bingo permanente ou eventual", "14007")
        combo.add("14008 - Importâncias correspondentes a multas e qualquer outra vantagem, ainda que a título de indenização, em virtude de rescisão de contrato", "14008")
        combo.add("14099 - Demais Benefícios Líquidos decorrentes de título de capitalização", "14099")
        combo.add("16001 - Demais Rendimentos de serviços técnicos, de assistência técnica, de assistência administrativa e semelhantes", "16001")
        combo.add("16002 - Demais Rendimentos de juros e comissões", "16002")
        combo.add("16004 - Rendimento de Direito relativo a exploração de obras audiovisuais estrangeiras, radiodifusão de sons e imagens e serviço de comunicação eletrônica de massa por assinatura", "16004")
        combo.add("16005 - Demais Rendimentos de qualquer natureza", "16005")

        ' The grid column takes precedence. A form ComboBox is bound only when no column is
        ' passed, as CriarColunasDataGridIdePgto passes the column with Nothing for the box.
        If Not combogrid Is Nothing Then
            combo.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            combo.Bind(combobox)
        End If

        CriaComboNatRend = True

    End Function

    ''' <summary>
    ''' Rebuilds DataGridIdePgto from scratch with a hidden Sequencial key, a natRend combo column
    ''' and an observations column. Each DataPropertyName matches the field name used when rows are
    ''' read or saved.
    ''' </summary>
    Private Sub CriarColunasDataGridIdePgto()
        ' The DataSource is detached before clearing because a WinForms grid bound to a data
        ' source does not allow Rows.Clear.
        DataGridIdePgto.DataSource = Nothing

        DataGridIdePgto.Rows.Clear()
        DataGridIdePgto.Columns.Clear()

        DataGridIdePgto.Columns.Add("Sequencial", "Sequencial")
        DataGridIdePgto.Columns("Sequencial").DataPropertyName = "Sequencial"
        ' Hidden but kept. CarregarIdePgtoSelecionado reads it to find the payment-detail rows of
        ' the clicked payment.
        DataGridIdePgto.Columns("Sequencial").Visible = False

        Dim comboinfgrid As New DataGridViewComboBoxColumn
        ' Fills the column's item list with the income-nature codes. A natRend cell value is later
        ' matched against each item's code string.
        CriaComboNatRend(comboinfgrid, Nothing)
        ' DisplayStyle Nothing shows the selected description as plain text, with no dropdown
        ' button in the cell.
        comboinfgrid.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        comboinfgrid.Name = "natRend"
        comboinfgrid.HeaderText = "Código da natureza do rendimento"
        ' These are member names looked up on each ComboItem entry. Renaming those members on
        ' ComboItem would leave the cells unable to show or match values.
        comboinfgrid.DisplayMember = "getText"          'Nome do método
        comboinfgrid.ValueMember = "getValue"           'Nome do método
        comboinfgrid.DataPropertyName = "natRend"
        DataGridIdePgto.Columns.Add(comboinfgrid)
        DataGridIdePgto.Columns("natRend").DataPropertyName = "natRend"

        DataGridIdePgto.Columns.Add("observ", "Observações")
        DataGridIdePgto.Columns("observ").DataPropertyName = "observ"

        FormataGrid(DataGridIdePgto, False)

        ' Set after FormataGrid so these sizes win over any it applies. In Fill mode the column
        ' takes the width the other columns leave free.
        DataGridIdePgto.Columns("natRend").Width = 1200
        DataGridIdePgto.Columns("natRend").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    ''' <summary>
    ''' Clicking a payment row with a selection resets the payment editor, loads that payment and
    ''' its details, and then enables and resets the payment-detail editor. A click with no selected
    ''' row does nothing.
    ''' </summary>
    Private Sub DataGridIdePgto_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridIdePgto.CellClick
        If DataGridIdePgto.SelectedRows.Count = 0 Then
        Else
            ' The reset runs before loading, so the values and the "A" mode set by
            ' CarregarIdePgtoSelecionado are what remain afterwards. The handlers receive the
            ' original sender and Nothing for their event arguments.
            btnNovoIdePgto_Click(sender, Nothing)
            CarregarIdePgtoSelecionado()

            grpInfoPgto.Enabled = True
            ' The payment-detail editor is reset after the detail rows have been loaded into
            ' DataGridInfoPgto, leaving the group ready for a new entry under this payment.
            btnNovoInfoPgto_Click(sender, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Copies the current payment row into the editor fields, then queries its stored payment
    ''' details and appends them to DataGridInfoPgto. Any exception, such as a date that CDate
    ''' cannot parse, shows its message and keeps the rows already added.
    ''' </summary>
    Private Sub CarregarIdePgtoSelecionado()
        Try
            Dim R4010Funcoes As R4010Funcoes

            Dim Sequencial_idePgto As String
            ' The Sequencial value is the key passed to BuscaRegistrosIDR4010InfoPgto. It is also
            ' shown in txtSequencial_idePgto so later payment-detail saves can link to this
            ' payment.
            Sequencial_idePgto = DataGridIdePgto.CurrentRow.Cells("Sequencial").Value.ToString.Trim
            txtSequencial_idePgto.Text = Sequencial_idePgto

            ' The combo is set by value. It shows the matching description only when the stored
            ' code exists in the list from CriaComboNatRend.
            cmbnatRend.SelectedValue = DataGridIdePgto.CurrentRow.Cells("natRend").Value.ToString.Trim
            txtobserv.Text = DataGridIdePgto.CurrentRow.Cells("observ").Value

            R4010Funcoes = New R4010Funcoes

            R4010Funcoes.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            R4010Funcoes.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            R4010Funcoes.CaixaEntrada = CaixaEntrada

            R4010Funcoes.Ano = dtpGeracao.Value.Year
            R4010Funcoes.Mes = dtpGeracao.Value.Month
            R4010Funcoes.ID = txtID.Text
            ' Filters by this Sequencial plus the period and ID set above. The result is read from
            ' DataSetInfoPgto's first table.
            R4010Funcoes.BuscaRegistrosIDR4010InfoPgto(Sequencial_idePgto)

            ' Rows are appended and this method does not clear DataGridInfoPgto first. When the
            ' table is empty, the loop body never runs.
            For i = 0 To R4010Funcoes.DataSetInfoPgto.Tables(0).Rows.Count - 1
                DataGridInfoPgto.Rows.Add()

                ' RowCount - 1 addresses the row that Rows.Add just appended. Every field is
                ' trimmed text, as it came from the data set.
                DataGridInfoPgto.Rows(DataGridInfoPgto.RowCount - 1).Cells("Sequencial").Value = R4010Funcoes.DataSetInfoPgto.Tables(0).Rows(i)("Sequencial").ToString.Trim
                DataGridInfoPgto.Rows(DataGridInfoPgto.RowCount - 1).Cells("Sequencial_idePgto").Value = R4010Funcoes.DataSetInfoPgto.Tables(0).Rows(i)("Sequencial_idePgto").ToString.Trim
                ' Stored dates go through CDate, which follows the current culture, and are
                ' reformatted. The payment date shows as day/month/year, and compFP on the next
                ' line keeps only month and year, so any day of a month shows as MM/yyyy.
                DataGridInfoPgto.Rows(DataGridInfoPgto.RowCount - 1).Cells("dtFG").Value = Format(CDate(R4010Funcoes.DataSetInfoPgto.Tables(0).Rows(i)("dtFG").ToString.Trim), "dd/MM/yyyy")
                DataGridInfoPgto.Rows(DataGridInfoPgto.RowCount - 1).Cells("compFP").Value = Format(CDate(R4010Funcoes.DataSetInfoPgto.Tables(0).Rows(i)("compFP").ToString.Trim), "MM/yyyy")
                DataGridInfoPgto.Rows(DataGridInfoPgto.RowCount - 1).Cells("indDecTerc").Value = R4010Funcoes.DataSetInfoPgto.Tables(0).Rows(i)("indDecTerc").ToString.Trim
                DataGridInfoPgto.Rows(DataGridInfoPgto.RowCount - 1).Cells("vlrRendBruto").Value = R4010Funcoes.DataSetInfoPgto.Tables(0).Rows(i)("vlrRendBruto").ToString.Trim
                DataGridInfoPgto.Rows(DataGridInfoPgto.RowCount - 1).Cells("vlrRendTrib").Value = R4010Funcoes.DataSetInfoPgto.Tables(0).Rows(i)("vlrRendTrib").ToString.Trim
                DataGridInfoPgto.Rows(DataGridInfoPgto.RowCount - 1).Cells("vlrIR").Value = R4010Funcoes.DataSetInfoPgto.Tables(0).Rows(i)("vlrIR").ToString.Trim
                DataGridInfoPgto.Rows(DataGridInfoPgto.RowCount - 1).Cells("indRRA").Value = R4010Funcoes.DataSetInfoPgto.Tables(0).Rows(i)("indRRA").ToString.Trim
                DataGridInfoPgto.Rows(DataGridInfoPgto.RowCount - 1).Cells("indFciScp").Value = R4010Funcoes.DataSetInfoPgto.Tables(0).Rows(i)("indFciScp").ToString.Trim
                DataGridInfoPgto.Rows(DataGridInfoPgto.RowCount - 1).Cells("nrInscFciScp").Value = R4010Funcoes.DataSetInfoPgto.Tables(0).Rows(i)("nrInscFciScp").ToString.Trim
                DataGridInfoPgto.Rows(DataGridInfoPgto.RowCount - 1).Cells("percSCP").Value = R4010Funcoes.DataSetInfoPgto.Tables(0).Rows(i)("percSCP").ToString.Trim
                DataGridInfoPgto.Rows(DataGridInfoPgto.RowCount - 1).Cells("indJud").Value = R4010Funcoes.DataSetInfoPgto.Tables(0).Rows(i)("indJud").ToString.Trim
                DataGridInfoPgto.Rows(DataGridInfoPgto.RowCount - 1).Cells("paisResidExt").Value = R4010Funcoes.DataSetInfoPgto.Tables(0).Rows(i)("paisResidExt").ToString.Trim

            Next

            ' Moves the payment editor into alter mode. The nature combo is locked so the code of
            ' an existing payment cannot change while it is edited.
            AcaoIdePgto = "A"
            cmbnatRend.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM")
        End Try

    End Sub

End Class
