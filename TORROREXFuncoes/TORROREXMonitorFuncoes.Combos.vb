
''' <summary>
''' Combos, grids and report filling: the fixed lists of the fiscal tables (UF, CFOP, CST, origin,
''' freight), the instalment/DI/ECF grids and their text forms, the SQL of the divergence grids,
''' and the reports printed from a grid.
''' </summary>
Partial Public Class TORROREXMonitorFuncoes

    Private Shared ReadOnly CulturaValores As New CultureInfo("pt-BR")

#Region "Combos das tabelas fiscais"

    ''' <summary>
    ''' Fills the combo with the 27 UFs in alphabetical order, text and value the sigla. With
    ''' IncluirBranco the list starts with an empty item, so that "no UF" can be chosen.
    ''' </summary>
    Public Shared Function CriaComboUF(ByRef Combo As ComboBox, ByVal IncluirBranco As Boolean) As Boolean
        Dim Lista As New ComboItem
        If IncluirBranco Then Lista.add("", "")
        Dim Siglas As New List(Of String)
        For i As Integer = 0 To TabelaUFCodigo.GetLength(0) - 1
            Siglas.Add(TabelaUFCodigo(i, 0))
        Next
        Siglas.Sort(StringComparer.Ordinal)
        For Each Sigla As String In Siglas
            Lista.add(Sigla, Sigla)
        Next
        Lista.Bind(Combo)
        Return True
    End Function

    ''' <summary>
    ''' Fills the combo with the CFOPs of the RFDCFOP table, text "CFOP - description" and value
    ''' the CFOP. Filtro, when given, keeps the CFOPs starting with it (e.g. "5" for the
    ''' outgoing ones of the state). A database error is shown and leaves the combo empty, which
    ''' the callers read as "CFOP table not loaded".
    ''' </summary>
    Public Shared Function CriaComboCFOP(ByRef Combo As ComboBox, ByVal Filtro As String, ByVal IncluirBranco As Boolean, ByVal ConnectionString As String) As Boolean
        Dim Lista As New ComboItem
        If IncluirBranco Then Lista.add("", "")
        Try
            Using Conexao As New OleDbConnection(ConnectionString)
                Using Comando As New OleDbCommand("select CFOP, descricao from RFDCFOP with (nolock)", Conexao)
                    If If(Filtro, "").Trim.Length <> 0 Then
                        Comando.CommandText &= " where CFOP like ?"
                        Comando.Parameters.AddWithValue("@CFOP", Filtro.Trim & "%")
                    End If
                    Comando.CommandText &= " order by CFOP"
                    Conexao.Open()
                    Using Leitor As OleDbDataReader = Comando.ExecuteReader()
                        While Leitor.Read()
                            Dim CFOP As String = Convert.ToString(Leitor("CFOP")).Trim
                            Lista.add(CFOP & " - " & Convert.ToString(Leitor("descricao")).Trim, CFOP)
                        End While
                    End Using
                End Using
            End Using
        Catch ex As Exception
            Combo.DataSource = Nothing
            Combo.Items.Clear()
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
        Lista.Bind(Combo)
        Return True
    End Function

    ''' <summary>The purposes of an NF-e (finNFe): text and value differ, the value is "1" to "4".</summary>
    Public Shared Function CriaComboFinalidadeNFE(ByRef Combo As ComboBox) As Boolean
        Dim Lista As New ComboItem
        Lista.add("Normal", "1")
        Lista.add("Complementar", "2")
        Lista.add("Ajuste", "3")
        Lista.add("Normal Sem Calc.Autom.", "4")
        Lista.Bind(Combo)
        Return True
    End Function

    ''' <summary>Who hires the freight (IND_FRT / modFrete), value the code.</summary>
    Public Shared Function CriaComboIND_FRT(ByRef Combo As ComboBox) As Boolean
        Dim Lista As New ComboItem
        Lista.add("0 - Contratação do Frete por conta do Remetente (CIF)", "0")
        Lista.add("1 - Contratação do Frete por conta do Destinatário (FOB)", "1")
        Lista.add("2 - Contratação do Frete por conta de Terceiros", "2")
        Lista.add("3 - Transporte Próprio por conta do Remetente", "3")
        Lista.add("4 - Transporte Próprio por conta do Destinatário", "4")
        Lista.add("9 - Sem Ocorrência de Transporte", "9")
        Lista.Bind(Combo)
        Return True
    End Function

    ''' <summary>
    ''' The origin of the goods (0 to 8). The list goes to the grid column when one is given,
    ''' otherwise to the combo.
    ''' </summary>
    Public Shared Function CriaComboOrigemMercadoria(ByRef ComboGrid As DataGridViewComboBoxColumn, ByRef Combo As ComboBox) As Boolean
        Dim Lista As New ComboItem
        Lista.add("0 - Nacional, exceto 3,4,5 e 8", "0")
        Lista.add("1-Imp.direta", "1")
        Lista.add("2-Imp.Adquirida Merc.Interno", "2")
        Lista.add("3-Nac.Conteúdo Imp > 40% e <= 70%", "3")
        Lista.add("4-Nac.Conf. D/Lei 288/67", "4")
        Lista.add("5-Nac.Contéudo Imp < 40%", "5")
        Lista.add("6-Imp.direta sem similar Camex", "6")
        Lista.add("7-Imp.Adq. Merc.Interno sem similar Camex", "7")
        Lista.add("8-Nac.Conteúdo Imp > 70%", "8")
        LigaLista(Lista, ComboGrid, Combo, Nothing)
        Return True
    End Function

    ''' <summary>The ICMS situations: CST (2 digits) and CSOSN of the Simples Nacional.</summary>
    Public Shared Function CriaComboTributacaoICMS(ByRef ComboGrid As DataGridViewComboBoxColumn, ByRef Combo As ComboBox) As Boolean
        Dim Lista As New ComboItem
        Lista.add("00-Tributada Integralmente", "00")
        Lista.add("10-Tributada / Subst. Tributária", "10")
        Lista.add("20-Com Redução Base Cálculo", "20")
        Lista.add("30-Isenta/Não Tributada c/ Cobrança Subst.Trib.", "30")
        Lista.add("40-Isenta", "40")
        Lista.add("41-Nao Tributada", "41")
        Lista.add("50-Suspensão", "50")
        Lista.add("51-Diferimento", "51")
        Lista.add("60-Cobrado Anteriormente por Subst. Tributária", "60")
        Lista.add("70-Redução Base de Cálculo e Cobrança Subst. Tributada", "70")
        Lista.add("90-Outras", "90")
        Lista.add("101-Tributada pelo Simples Nacional com permissão de crédito", "101")
        Lista.add("102-Tributada pelo Simples Nacional sem permissão de crédito", "102")
        Lista.add("103-Isenção do ICMS no Simples Nacional para faixa de receita bruta", "103")
        Lista.add("201-Tributada S.Nac. com Permissão Crédito com Cobr. ICMS Subst.Trib.", "201")
        Lista.add("202-Tributada S.Nac. sem Permissão Crédito com Cob. ICMS Subst.Trib.", "202")
        Lista.add("203-Isenção ICMS S.Nac. Faixa Rec.Bruta com Cobr. ICMS Subst.Trib.", "203")
        Lista.add("300-Imune", "300")
        Lista.add("400-Não tributada pelo Simples Nacional", "400")
        Lista.add("500-ICMS Cobr. Anteriormente Subst.Trib. (substituído) ou por antecip.", "500")
        Lista.add("900-Outros", "900")
        LigaLista(Lista, ComboGrid, Combo, Nothing)
        Return True
    End Function

    ''' <summary>The IPI situations, entries (00 to 49) and exits (50 to 99).</summary>
    Public Shared Function CriaComboTributacaoIPI(ByRef ComboGrid As DataGridViewComboBoxColumn, ByRef Combo As ComboBox, ByRef ComboEdicao As ComboBox) As Boolean
        Dim Lista As New ComboItem
        Lista.add("00 - Entrada com Recuperação de Crédito", "00")
        Lista.add("01 - Entrada Tributada com Alíquota Zero", "01")
        Lista.add("02 - Entrada Isenta", "02")
        Lista.add("03 - Entrada Não-Tributada", "03")
        Lista.add("04 - Entrada Imune", "04")
        Lista.add("05 - Entrada com Suspensão", "05")
        Lista.add("49 - Outras Entradas", "49")
        Lista.add("50 - Saída Tributada", "50")
        Lista.add("51 - Saída Tributada com Alíquota Zero", "51")
        Lista.add("52 - Saída Isenta", "52")
        Lista.add("53 - Saída Não-Tributada", "53")
        Lista.add("54 - Saída Imune", "54")
        Lista.add("55 - Saída com Suspensão", "55")
        Lista.add("99 - Outras Saídas", "99")
        LigaLista(Lista, ComboGrid, Combo, ComboEdicao)
        Return True
    End Function

    ''' <summary>
    ''' The PIS situations. Tipo "D" gives the codes of the revenues (01 to 49), "C" those of the
    ''' acquisitions with or without credit (50 to 98), "T" all; 99 is in every list.
    ''' </summary>
    Public Shared Function CriaComboTributacaoPIS(ByRef ComboGrid As DataGridViewComboBoxColumn, ByRef Combo As ComboBox, ByRef ComboEdicao As ComboBox, ByVal Tipo As String) As Boolean
        LigaLista(ListaCSTPISCOFINS(Tipo), ComboGrid, Combo, ComboEdicao)
        Return True
    End Function

    ''' <summary>The COFINS situations, the same table and Tipo as the PIS ones.</summary>
    Public Shared Function CriaComboTributacaoCOFINS(ByRef ComboGrid As DataGridViewComboBoxColumn, ByRef Combo As ComboBox, ByRef ComboEdicao As ComboBox, ByVal Tipo As String) As Boolean
        LigaLista(ListaCSTPISCOFINS(Tipo), ComboGrid, Combo, ComboEdicao)
        Return True
    End Function

    Private Shared Function ListaCSTPISCOFINS(ByVal Tipo As String) As ComboItem
        Dim Codigos As String(,) = {
            {"01", "Operação Tributável com Alíquota Básica"},
            {"02", "Operação Tributável com Alíquota Diferenciada"},
            {"03", "Operação Tributável com Alíquota por Unidade de Medida de Produto"},
            {"04", "Operação Tributável Monofásica - Revenda a Alíquota Zero"},
            {"05", "Operação Tributável por Substituição Tributária"},
            {"06", "Operação Tributável a Alíquota Zero"},
            {"07", "Operação Isenta da Contribuição"},
            {"08", "Operação sem Incidência da Contribuição"},
            {"09", "Operação com Suspensão da Contribuição"},
            {"49", "Outras Operações de Saída"},
            {"50", "Operação com Direito a Crédito - Vinculada Exclusivamente a Receita Tributada no Mercado Interno"},
            {"51", "Operação com Direito a Crédito - Vinculada Exclusivamente a Receita Não Tributada no Mercado Interno"},
            {"52", "Operação com Direito a Crédito - Vinculada Exclusivamente a Receita de Exportação"},
            {"53", "Operação com Direito a Crédito - Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno"},
            {"54", "Operação com Direito a Crédito - Vinculada a Receitas Tributadas no Mercado Interno e de Exportação"},
            {"55", "Operação com Direito a Crédito - Vinculada a Receitas Não-Tributadas no Mercado Interno e de Exportação"},
            {"56", "Operação com Direito a Crédito - Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno, e de Exportação"},
            {"60", "Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita Tributada no Mercado Interno"},
            {"61", "Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita Não-Tributada no Mercado Interno"},
            {"62", "Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita de Exportação"},
            {"63", "Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno"},
            {"64", "Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas no Mercado Interno e de Exportação"},
            {"65", "Crédito Presumido - Operação de Aquisição Vinculada a Receitas Não-Tributadas no Mercado Interno e de Exportação"},
            {"66", "Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno, e de Exportação"},
            {"67", "Crédito Presumido - Outras Operações"},
            {"70", "Operação de Aquisição sem Direito a Crédito"},
            {"71", "Operação de Aquisição com Isenção"},
            {"72", "Operação de Aquisição com Suspensão"},
            {"73", "Operação de Aquisição a Alíquota Zero"},
            {"74", "Operação de Aquisição sem Incidência da Contribuição"},
            {"75", "Operação de Aquisição por Substituição Tributária"},
            {"98", "Outras Operações de Entrada"},
            {"99", "Outras Operações"}}
        Dim Escolha As String = If(Tipo, "").Trim.ToUpper
        Dim Lista As New ComboItem
        For i As Integer = 0 To Codigos.GetLength(0) - 1
            Dim Codigo As String = Codigos(i, 0)
            Dim Saida As Boolean = Codigo <= "49"
            If Codigo = "99" OrElse Escolha = "T" OrElse (Escolha = "D" AndAlso Saida) OrElse (Escolha = "C" AndAlso Not Saida) Then
                Lista.add(Codigo & " - " & Codigos(i, 1), Codigo)
            End If
        Next
        Return Lista
    End Function

    ' The grid column takes the list when given, then the combo, then the grid's editing combo.
    Private Shared Sub LigaLista(ByVal Lista As ComboItem, ByVal ComboGrid As DataGridViewComboBoxColumn, ByVal Combo As ComboBox, ByVal ComboEdicao As ComboBox)
        If ComboGrid IsNot Nothing Then
            Lista.BindComboBoxCell(ComboGrid)
        ElseIf Combo IsNot Nothing Then
            Lista.Bind(Combo)
        ElseIf ComboEdicao IsNot Nothing Then
            Lista.Bind(ComboEdicao)
        End If
    End Sub

    ''' <summary>
    ''' Fills the two lists of the FECP screen: lstSim with the CFOPs authorized for the FECP
    ''' additional, lstNao with the other CFOPs of RFDCFOP. Filtro keeps the CFOPs starting with it.
    ''' </summary>
    Public Shared Sub PopularListViewCFOPSAutorizados_FECP(ByRef lstSim As ListView, ByRef lstNao As ListView, ByVal Filtro As String, ByVal ConnectionString As String)
        Dim Prefixo As String = If(Filtro, "").Trim & "%"
        Try
            Using Conexao As New OleDbConnection(ConnectionString)
                Conexao.Open()
                PreencheListaCFOP(lstSim, Conexao, "select CFOP from TORROREXFECP_CFOP with (nolock) where CFOP like ? order by CFOP", Prefixo)
                PreencheListaCFOP(lstNao, Conexao, "select c.CFOP from RFDCFOP c with (nolock) where c.CFOP like ?" &
                                                   " and not exists (select 1 from TORROREXFECP_CFOP f with (nolock) where f.CFOP = c.CFOP) order by c.CFOP", Prefixo)
            End Using
        Catch ex As Exception
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Shared Sub PreencheListaCFOP(ByVal Lista As ListView, ByVal Conexao As OleDbConnection, ByVal SQL As String, ByVal Prefixo As String)
        Lista.BeginUpdate()
        Lista.Items.Clear()
        If Lista.Columns.Count = 0 Then Lista.Columns.Add("CFOP", Math.Max(60, Lista.ClientSize.Width - 4))
        Using Comando As New OleDbCommand(SQL, Conexao)
            Comando.Parameters.AddWithValue("@CFOP", Prefixo)
            Using Leitor As OleDbDataReader = Comando.ExecuteReader()
                While Leitor.Read()
                    Lista.Items.Add(Convert.ToString(Leitor("CFOP")).Trim)
                End While
            End Using
        End Using
        Lista.EndUpdate()
    End Sub

#End Region

#Region "Faturas (duplicatas)"

    ' The instalments kept as text: one block of 30 characters each, the number (8, left),
    ' the due date (dd/MM/yyyy) and the value (12, right, comma decimal), as the grid edits them.
    Private Const TamanhoNumeroFatura As Integer = 8
    Private Const TamanhoValorFatura As Integer = 12
    Private Const TamanhoBlocoFatura As Integer = 30

    ''' <summary>
    ''' The instalments of the grid (columns Numero, Vencimento, Valor) as the text kept with the
    ''' note: one 30-character block each. An instalment numbered NumeroDe takes NumeroPara instead
    ''' (both empty: no change). Empty rows are left out.
    ''' </summary>
    Public Shared Function FaturaAjustaParaStringPodendoTrocaNumeroFaturaNFE(ByRef GridFaturas As DataGridView, ByVal NumeroDe As String, ByVal NumeroPara As String) As String
        Dim Texto As New System.Text.StringBuilder
        For Each Linha As DataGridViewRow In GridFaturas.Rows
            If Linha.IsNewRow Then Continue For
            Dim Numero As String = ValorCelula(Linha, "Numero")
            Dim Vencimento As String = ValorCelula(Linha, "Vencimento")
            Dim Valor As String = ValorCelula(Linha, "Valor")
            If Numero.Length = 0 AndAlso Vencimento.Length = 0 AndAlso Valor.Length = 0 Then Continue For
            If If(NumeroDe, "").Trim.Length <> 0 AndAlso Numero = NumeroDe.Trim Then Numero = If(NumeroPara, "").Trim
            Texto.Append(BlocoFatura(Numero, Vencimento, CDec(MyVal(Valor))))
        Next
        Return Texto.ToString
    End Function

    ''' <summary>
    ''' The instalments (cobr/dup: nDup, dVenc, vDup) of an NF-e XML in the text form of
    ''' FaturaAjustaParaStringPodendoTrocaNumeroFaturaNFE. An XML without instalments, or that does
    ''' not read, gives "".
    ''' </summary>
    Public Shared Function FaturaExtrairDoXMLMontarString(ByVal ConteudoXML As String) As String
        Dim Documento As New Xml.XmlDocument With {.XmlResolver = Nothing}
        Try
            Documento.LoadXml(ConteudoXML)
        Catch ex As Xml.XmlException
            Return ""
        End Try
        Dim Texto As New System.Text.StringBuilder
        For Each Dup As Xml.XmlNode In Documento.SelectNodes("//*[local-name()='cobr']/*[local-name()='dup']")
            Dim Numero As String = FilhoXML(Dup, "nDup")
            Dim Vencimento As String = FilhoXML(Dup, "dVenc")
            Dim Data As Date
            If Date.TryParseExact(Vencimento, "yyyy-MM-dd", CultureInfo.InvariantCulture, DateTimeStyles.None, Data) Then Vencimento = Data.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            Dim Valor As Decimal = 0
            Decimal.TryParse(FilhoXML(Dup, "vDup"), NumberStyles.Float, CultureInfo.InvariantCulture, Valor)
            Texto.Append(BlocoFatura(Numero, Vencimento, Valor))
        Next
        Return Texto.ToString
    End Function

    ''' <summary>
    ''' Lays out the instalment grid (Numero up to 8 characters, Vencimento dd/MM/yyyy, Valor)
    ''' and fills it from the text form; an empty text leaves the grid empty.
    ''' </summary>
    Public Shared Sub FaturaFormataDataGridFaturas(ByRef GridFaturas As DataGridView, ByVal Faturas As String)
        GridFaturas.DataSource = Nothing
        GridFaturas.Rows.Clear()
        GarantaColuna(GridFaturas, "Numero", "Nº Duplicata", 90).MaxInputLength = TamanhoNumeroFatura
        GarantaColuna(GridFaturas, "Vencimento", "Vencimento", 90).MaxInputLength = 10
        Dim ColunaValor As DataGridViewTextBoxColumn = GarantaColuna(GridFaturas, "Valor", "Valor", 100)
        ColunaValor.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Dim Texto As String = If(Faturas, "")
        For Inicio As Integer = 0 To Texto.Length - 1 Step TamanhoBlocoFatura
            Dim Bloco As String = Texto.Substring(Inicio, Math.Min(TamanhoBlocoFatura, Texto.Length - Inicio)).PadRight(TamanhoBlocoFatura)
            If Bloco.Trim.Length = 0 Then Continue For
            Dim Indice As Integer = GridFaturas.Rows.Add()
            GridFaturas.Rows(Indice).Cells("Numero").Value = Bloco.Substring(0, TamanhoNumeroFatura).Trim
            GridFaturas.Rows(Indice).Cells("Vencimento").Value = Bloco.Substring(TamanhoNumeroFatura, 10).Trim
            GridFaturas.Rows(Indice).Cells("Valor").Value = Bloco.Substring(TamanhoNumeroFatura + 10).Trim
        Next
    End Sub

    Private Shared Function BlocoFatura(ByVal Numero As String, ByVal Vencimento As String, ByVal Valor As Decimal) As String
        Dim N As String = If(Numero, "").Trim
        If N.Length > TamanhoNumeroFatura Then N = N.Substring(0, TamanhoNumeroFatura)
        Dim V As String = If(Vencimento, "").Trim
        If V.Length > 10 Then V = V.Substring(0, 10)
        Return N.PadRight(TamanhoNumeroFatura) & V.PadRight(10) & Valor.ToString("0.00", CulturaValores).PadLeft(TamanhoValorFatura)
    End Function

    Private Shared Function FilhoXML(ByVal No As Xml.XmlNode, ByVal Nome As String) As String
        Dim Filho As Xml.XmlNode = No.SelectSingleNode("*[local-name()='" & Nome & "']")
        Return If(Filho Is Nothing, "", Filho.InnerText.Trim)
    End Function

    ' The text column of that name, made when the grid does not have it yet.
    Private Shared Function GarantaColuna(ByVal Grid As DataGridView, ByVal Nome As String, ByVal Cabecalho As String, ByVal Largura As Integer) As DataGridViewTextBoxColumn
        If Not Grid.Columns.Contains(Nome) Then
            Grid.Columns.Add(New DataGridViewTextBoxColumn With {.Name = Nome, .HeaderText = Cabecalho, .Width = Largura})
        End If
        Dim Coluna As DataGridViewTextBoxColumn = TryCast(Grid.Columns(Nome), DataGridViewTextBoxColumn)
        If Coluna Is Nothing Then Coluna = New DataGridViewTextBoxColumn
        Return Coluna
    End Function

#End Region

#Region "Grades da nota: DI, cupons ECF, eventos"

    Private Shared ReadOnly ColunasDI As String(,) = {
        {"nDI", "Nº DI"}, {"dDI", "Data DI"}, {"xLocDesemb", "Local Desembaraço"}, {"UFDesemb", "UF"},
        {"dDesemb", "Data Desembaraço"}, {"cExportador", "Exportador"}, {"nAdicao", "Adição"},
        {"nSeqAdic", "Seq. Adição"}, {"cFabricante", "Fabricante"}, {"vDescDI", "Desconto"}}

    ''' <summary>
    ''' Shows the import declarations of an item: DadosDI holds one record per addition,
    ''' separated by "*", with the ten fields nDI;dDI;xLocDesemb;UFDesemb;dDesemb;cExportador;
    ''' nAdicao;nSeqAdic;cFabricante;vDescDI. The grid is read-only; the screen edits the text.
    ''' </summary>
    Public Shared Sub FormataDataGridDI(ByRef GridDI As DataGridView, ByVal DadosDI As String)
        GridDI.DataSource = Nothing
        GridDI.Rows.Clear()
        GridDI.AllowUserToAddRows = False
        GridDI.ReadOnly = True
        GridDI.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        For i As Integer = 0 To ColunasDI.GetLength(0) - 1
            GarantaColuna(GridDI, ColunasDI(i, 0), ColunasDI(i, 1), 90)
        Next
        For Each Registro As String In If(DadosDI, "").Split("*"c)
            If Registro.Trim.Length = 0 Then Continue For
            Dim Campos As String() = Registro.Split(";"c)
            Dim Indice As Integer = GridDI.Rows.Add()
            For i As Integer = 0 To ColunasDI.GetLength(0) - 1
                GridDI.Rows(Indice).Cells(ColunasDI(i, 0)).Value = If(i < Campos.Length, Campos(i).Trim, "")
            Next
        Next
    End Sub

    ''' <summary>
    ''' Shows the ECF coupons a note refers to: one coupon per line (or per ";"/"|"), each as
    ''' "model, ECF number, COO" (MM, NNN, CCCCCC).
    ''' </summary>
    Public Shared Sub FormataDataGridECFCupons(ByRef GridCupons As DataGridView, ByVal ECFCupons As String)
        GridCupons.DataSource = Nothing
        GridCupons.Rows.Clear()
        GridCupons.AllowUserToAddRows = False
        GridCupons.ReadOnly = True
        GarantaColuna(GridCupons, "Modelo", "Modelo", 60)
        GarantaColuna(GridCupons, "NumeroECF", "Nº ECF", 70)
        GarantaColuna(GridCupons, "COO", "COO", 90)
        For Each Cupom As String In If(ECFCupons, "").Split(New String() {vbCrLf, vbLf, ";", "|"}, StringSplitOptions.RemoveEmptyEntries)
            If Cupom.Trim.Length = 0 Then Continue For
            Dim Campos As String() = Cupom.Split(","c)
            Dim Indice As Integer = GridCupons.Rows.Add()
            GridCupons.Rows(Indice).Cells("Modelo").Value = Campos(0).Trim
            GridCupons.Rows(Indice).Cells("NumeroECF").Value = If(Campos.Length > 1, Campos(1).Trim, "")
            GridCupons.Rows(Indice).Cells("COO").Value = If(Campos.Length > 2, Campos(2).Trim, "")
        Next
    End Sub

    ''' <summary>
    ''' Lays out the grid of the events of a document (as NFEEVE fills it): read-only, the known
    ''' columns with Portuguese headers, dates as dd/MM/yyyy HH:mm:ss, the columns sized to the
    ''' content and the rows in alternating colours.
    ''' </summary>
    Public Shared Sub FormataDataGridEventos(ByRef GridEventos As DataGridView)
        Dim Cabecalhos As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"tpEvento", "Tipo Evento"}, {"descEvento", "Descrição"}, {"xEvento", "Descrição"}, {"nSeqEvento", "Seq."},
            {"dhEvento", "Data/Hora Evento"}, {"dhRegEvento", "Data/Hora Registro"}, {"nProt", "Protocolo"},
            {"cStat", "Status"}, {"xMotivo", "Motivo"}, {"xJust", "Justificativa"}, {"xCorrecao", "Correção"},
            {"CNPJ", "CNPJ Autor"}, {"ChaveAcessoNFE", "Chave de Acesso"}, {"chNFe", "Chave de Acesso"}}
        GridEventos.ReadOnly = True
        GridEventos.AllowUserToAddRows = False
        GridEventos.AllowUserToDeleteRows = False
        GridEventos.RowHeadersVisible = False
        GridEventos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        GridEventos.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(216, 228, 248)
        For Each Coluna As DataGridViewColumn In GridEventos.Columns
            Dim Nome As String = If(Coluna.DataPropertyName <> "", Coluna.DataPropertyName, Coluna.Name)
            If Cabecalhos.ContainsKey(Nome) Then Coluna.HeaderText = Cabecalhos(Nome)
            If Nome.StartsWith("dh", StringComparison.OrdinalIgnoreCase) Then Coluna.DefaultCellStyle.Format = "dd/MM/yyyy HH:mm:ss"
            Coluna.SortMode = DataGridViewColumnSortMode.Automatic
        Next
        GridEventos.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
    End Sub

#End Region

#Region "SQL das grades de divergência"

    ''' <summary>
    ''' The SQL of the ICMS own-tax analysis of the entries: the server procedure with the inbox,
    ''' the month, the range of days (a day of Mes/Ano or a date), the model, UF and note filters,
    ''' the difference to ignore and the date the taxes are looked up by (DT_DOC or DT_E_S).
    ''' </summary>
    Public Shared Function PopulaGridAnaliseICMSProprio(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal DataDe As Object, ByVal DataAte As Object,
                                                        ByVal COD_MOD As String, ByVal UF As String, ByVal NumeroNF As String, ByVal DiferencasIgnorar As String,
                                                        ByVal CampoData As String) As String
        Return "EXEC PrTORROREXDivergNFEEntrada_AnaliseICMSProprio" &
               " @CaixaEntrada = " & aspas(CaixaEntrada) & "," &
               " @Ano = " & CInt(Val(Ano)) & "," &
               " @Mes = " & CInt(Val(Mes)) & "," &
               " @DataInicial = " & SQLDate(DataDoFiltro(DataDe, Ano, Mes)) & "," &
               " @DataFinal = " & SQLDate(DataDoFiltro(DataAte, Ano, Mes)) & "," &
               " @COD_MOD = " & aspas(COD_MOD) & "," &
               " @UF = " & aspas(UF) & "," &
               " @NumeroNF = " & aspas(NumeroNF) & "," &
               " @DiferencasIgnorar = " & SQLDecimalOuZero(DiferencasIgnorar) & "," &
               " @CampoData = " & aspas(If(If(CampoData, "").Trim = "", "DT_E_S", CampoData.Trim))
    End Function

    ''' <summary>
    ''' The SQL of the interstate entries for use and consumption or fixed assets (CFOP x.556 and
    ''' x.551, differential of rates): the server procedure with the inbox, month, range, model,
    ''' adjustment code, UF and note filters, and whether the responsible column is shown ("S").
    ''' </summary>
    Public Shared Function PopulaGridInterestaduaisUso3_4(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal DataDe As Object, ByVal DataAte As Object,
                                                          ByVal COD_MOD As String, ByVal COD_AJ_APUR As String, ByVal UF As String, ByVal NumeroNF As String,
                                                          ByVal ColunaResponsavel As String) As String
        Return "EXEC PrTORROREXDivergNFEEntrada_InterestaduaisUso3_4" &
               " @CaixaEntrada = " & aspas(CaixaEntrada) & "," &
               " @Ano = " & CInt(Val(Ano)) & "," &
               " @Mes = " & CInt(Val(Mes)) & "," &
               " @DataInicial = " & SQLDate(DataDoFiltro(DataDe, Ano, Mes)) & "," &
               " @DataFinal = " & SQLDate(DataDoFiltro(DataAte, Ano, Mes)) & "," &
               " @COD_MOD = " & aspas(COD_MOD) & "," &
               " @COD_AJ_APUR = " & aspas(COD_AJ_APUR) & "," &
               " @UF = " & aspas(UF) & "," &
               " @NumeroNF = " & aspas(NumeroNF) & "," &
               " @ColunaResponsavel = " & aspas(If(If(ColunaResponsavel, "").Trim.ToUpper = "S", "S", "N"))
    End Function

    ''' <summary>
    ''' The SQL of the returns that reference their original NF-e, for the movement type ("E"
    ''' entries, "S" exits, "" both) and the range of dates.
    ''' </summary>
    Public Shared Function PopulaGridDevolucaoNFEReferenciada(ByVal CaixaEntrada As String, ByVal TipoMovimento As String, ByVal DataDe As Date, ByVal DataAte As Date) As String
        Return "EXEC PrTORROREXDivergNFE_DevolucaoReferenciada" &
               " @CaixaEntrada = " & aspas(CaixaEntrada) & "," &
               " @TipoMovimento = " & aspas(If(TipoMovimento, "").Trim.ToUpper) & "," &
               " @DataInicial = " & SQLDate(DataDe.Date) & "," &
               " @DataFinal = " & SQLDate(DataAte.Date)
    End Function

    ''' <summary>
    ''' The SQL of the ICMS ST values against the collection documents (C112/GNRE): the report of
    ''' the button (Relatorio, e.g. btnGFE_ICMSSTvsXML or btnGFE_ICMSSTNaoCalculados), the inbox,
    ''' note filter, range of dates, whether only the divergent notes come, the adjustment code,
    ''' the activity and the date column the range applies to.
    ''' </summary>
    Public Shared Function PopulaGridValoresICMSST_DocumentosDeArrecadacao(ByVal Relatorio As String, ByVal CaixaEntrada As String, ByVal NumeroNF As String,
                                                                           ByVal DataDe As Object, ByVal DataAte As Object, ByVal SomenteDivergencia As Boolean,
                                                                           ByVal COD_AJ_APUR As String, ByVal IndAtiv As String, ByVal CampoData As String) As String
        Return "EXEC PrTORROREXDivergGFE_ICMSST_DocumentosArrecadacao" &
               " @Relatorio = " & aspas(Relatorio) & "," &
               " @CaixaEntrada = " & aspas(CaixaEntrada) & "," &
               " @NumeroNF = " & aspas(NumeroNF) & "," &
               " @DataInicial = " & SQLDate(DataDe) & "," &
               " @DataFinal = " & SQLDate(DataAte) & "," &
               " @SomenteDivergencia = " & aspas(If(SomenteDivergencia, "S", "N")) & "," &
               " @COD_AJ_APUR = " & aspas(COD_AJ_APUR) & "," &
               " @IndAtiv = " & aspas(If(If(IndAtiv, "").Trim = "", "1", IndAtiv.Trim)) & "," &
               " @CampoData = " & aspas(If(If(CampoData, "").Trim = "", "DataEntradaSaidaApuracao", CampoData.Trim))
    End Function

    ' A filter date given as a day of the month (e.g. "05") or as a date.
    Private Shared Function DataDoFiltro(ByVal Valor As Object, ByVal Ano As String, ByVal Mes As String) As Object
        If TypeOf Valor Is Date Then Return Valor
        Dim Texto As String = Convert.ToString(Valor).Trim
        If Texto.Length > 0 AndAlso Texto.Length <= 2 AndAlso IsNumeric(Texto) Then
            Dim A As Integer = CInt(Val(Ano)), M As Integer = CInt(Val(Mes))
            Dim Dia As Integer = Math.Min(CInt(Texto), Date.DaysInMonth(A, M))
            Return New Date(A, M, Math.Max(1, Dia))
        End If
        Return Texto
    End Function

    Private Shared Function SQLDecimalOuZero(ByVal Valor As String) As String
        Dim Literal As String = SQLDecimal(Valor)
        Return If(Literal = "NULL", "0", Literal)
    End Function

#End Region

#Region "Relatórios impressos de uma grade"

    ''' <summary>Prints the ICMS own-tax analysis shown in the grid.</summary>
    Public Shared Sub RelatorioAnaliseICMSProprio(ByRef Grid As DataGridView, ByVal DataInicial As Object, ByVal DataFinal As Object, ByVal CaixaEntrada As String,
                                                  ByVal NomeCaixaEntrada As String, ByVal Titulo As String, ByVal Observacao As String)
        ExibeRelatorio(TabelaDoGrid(Grid, "AnaliseICMSProprio"), "rptAnaliseICMSProprio", Titulo, DataInicial, DataFinal, CaixaEntrada, NomeCaixaEntrada, aspas(Observacao))
    End Sub

    ''' <summary>Prints the interstate entries for use and consumption shown in the grid.</summary>
    Public Shared Sub RelatorioInterestaduaisUso3_4(ByRef Grid As DataGridView, ByVal DataInicial As Object, ByVal DataFinal As Object, ByVal CaixaEntrada As String,
                                                    ByVal NomeCaixaEntrada As String, ByVal Titulo As String, ByVal Observacao As String)
        ExibeRelatorio(TabelaDoGrid(Grid, "InterestaduaisUso3_4"), "rptInterestaduaisUso3_4", Titulo, DataInicial, DataFinal, CaixaEntrada, NomeCaixaEntrada, aspas(Observacao))
    End Sub

    ''' <summary>Prints the returns with a referenced NF-e shown in the grid.</summary>
    Public Shared Sub RelatorioDevolucaoNFEReferenciada(ByRef Grid As DataGridView, ByVal DataInicial As Object, ByVal DataFinal As Object, ByVal CaixaEntrada As String,
                                                        ByVal NomeCaixaEntrada As String, ByVal Titulo As String)
        ExibeRelatorio(TabelaDoGrid(Grid, "DevolucaoNFEReferenciada"), "rptDevolucaoNFEReferenciada", Titulo, DataInicial, DataFinal, CaixaEntrada, NomeCaixaEntrada, "''")
    End Sub

    ''' <summary>
    ''' Prints the ICMS ST values against the collection documents shown in the grid. Observacao
    ''' comes as a formula text already (between its own quotes); an empty one prints nothing.
    ''' </summary>
    Public Shared Sub RelatorioValoresICMSST_DocumentosDeArrecadacao(ByRef Grid As DataGridView, ByVal DataInicial As Object, ByVal DataFinal As Object, ByVal CaixaEntrada As String,
                                                                     ByVal NomeCaixaEntrada As String, ByVal Titulo As String, ByVal Observacao As String)
        ExibeRelatorio(TabelaDoGrid(Grid, "ValoresICMSST_DA"), "rptValoresICMSST_DocumentosDeArrecadacao", Titulo, DataInicial, DataFinal, CaixaEntrada, NomeCaixaEntrada,
                       If(If(Observacao, "").Trim.Length = 0, "''", Observacao))
    End Sub

    ''' <summary>Prints the NF-e events of refusal (unknown or not performed operation) shown in the grid.</summary>
    Public Shared Sub RelNFEEventoRecusa(ByVal CaixaEntrada As String, ByVal NomeCaixaEntrada As String, ByVal DataInicial As Object, ByVal DataFinal As Object, ByRef Grid As DataGridView)
        ExibeRelatorio(TabelaDoGrid(Grid, "NFEEventoRecusa"), "rptNFEEventoRecusa", "NF-e com Eventos de Recusa (Desconhecimento / Operação Não Realizada)",
                       DataInicial, DataFinal, CaixaEntrada, NomeCaixaEntrada, "''")
    End Sub

    ''' <summary>
    ''' Prints the CIAP credits to appropriate in the month (the G125 movements of the inbox with
    ''' their instalment), read from the SPED base.
    ''' </summary>
    Public Shared Sub RelatorioCIAPCreditosApropriarNoPeriodo(ByVal Ano As String, ByVal Mes As String, ByVal CaixaEntrada As String, ByVal NomeCaixaEntrada As String, ByVal ConnectionStringSPED As String)
        Dim Tabela As New DataTable("CIAPCreditosApropriar")
        Try
            Using Conexao As New OleDbConnection(ConnectionStringSPED)
                Using Comando As New OleDbCommand("select COD_IND_BEM, DT_MOV, TIPO_MOV, VL_IMOB_ICMS_OP, VL_IMOB_ICMS_ST, VL_IMOB_ICMS_FRT, VL_IMOB_ICMS_DIF," &
                                                  " NUM_PARC, VL_PARC_PASS from G125 with (nolock)" &
                                                  " where CaixaEntrada = ? and convert(int, Ano) = ? and convert(int, Mes) = ? and isnull(VL_PARC_PASS,0) <> 0" &
                                                  " order by COD_IND_BEM, DT_MOV", Conexao)
                    Comando.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, "").Trim)
                    Comando.Parameters.AddWithValue("@Ano", CInt(Val(Ano)))
                    Comando.Parameters.AddWithValue("@Mes", CInt(Val(Mes)))
                    Using Adaptador As New OleDbDataAdapter(Comando)
                        Adaptador.Fill(Tabela)
                    End Using
                End Using
            End Using
        Catch ex As Exception
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try
        Dim Inicio As New Date(CInt(Val(Ano)), CInt(Val(Mes)), 1)
        ExibeRelatorio(Tabela, "rptCIAPCreditosApropriarNoPeriodo", "CIAP - Créditos a Apropriar no Período", Inicio, Inicio.AddMonths(1).AddDays(-1),
                       CaixaEntrada, NomeCaixaEntrada, "''")
    End Sub

    ' The visible columns of the grid, named as their data, with the values shown.
    Private Shared Function TabelaDoGrid(ByVal Grid As DataGridView, ByVal Nome As String) As DataTable
        Dim Tabela As New DataTable(Nome)
        Dim Colunas As New List(Of DataGridViewColumn)
        For Each Coluna As DataGridViewColumn In Grid.Columns
            If Not Coluna.Visible Then Continue For
            Dim NomeColuna As String = If(Coluna.DataPropertyName <> "", Coluna.DataPropertyName, Coluna.Name)
            If Tabela.Columns.Contains(NomeColuna) Then NomeColuna = Coluna.Name
            If Tabela.Columns.Contains(NomeColuna) Then Continue For
            Tabela.Columns.Add(NomeColuna, GetType(Object)).Caption = Coluna.HeaderText
            Colunas.Add(Coluna)
        Next
        For Each Linha As DataGridViewRow In Grid.Rows
            If Linha.IsNewRow Then Continue For
            Dim Valores As New List(Of Object)
            For Each Coluna As DataGridViewColumn In Colunas
                Dim Valor As Object = Linha.Cells(Coluna.Index).Value
                Valores.Add(If(Valor, DBNull.Value))
            Next
            Tabela.Rows.Add(Valores.ToArray)
        Next
        Return Tabela
    End Function

    ' The report file (Relatorios\<name>.rpt beside the program) with the data and the header
    ' formulas: Titulo, Periodo, CaixaEntrada and Observacao (a formula text already).
    Private Shared Sub ExibeRelatorio(ByVal Tabela As DataTable, ByVal NomeRelatorio As String, ByVal Titulo As String, ByVal DataInicial As Object, ByVal DataFinal As Object,
                                      ByVal CaixaEntrada As String, ByVal NomeCaixaEntrada As String, ByVal FormulaObservacao As String)
        If Tabela.Rows.Count = 0 Then
            MsgBox("Nenhuma linha encontrada para o relatório.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Dim Documento As New ReportDocument
        Documento.Load(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Relatorios", NomeRelatorio & ".rpt"))
        Documento.SetDataSource(Tabela)
        Documento.DataDefinition.FormulaFields("Titulo").Text = aspas(Titulo)
        Documento.DataDefinition.FormulaFields("Periodo").Text = aspas("Período: " & TextoData(DataInicial) & " a " & TextoData(DataFinal))
        Documento.DataDefinition.FormulaFields("CaixaEntrada").Text = aspas(If(CaixaEntrada, "").Trim & " - " & If(NomeCaixaEntrada, "").Trim)
        Documento.DataDefinition.FormulaFields("Observacao").Text = FormulaObservacao

        Using Tela As New Form
            Tela.Text = If(Titulo, "")
            Tela.WindowState = FormWindowState.Maximized
            Dim Visualizador As New CrystalDecisions.Windows.Forms.CrystalReportViewer With {.Dock = DockStyle.Fill}
            Tela.Controls.Add(Visualizador)
            Visualizador.ReportSource = Documento
            Tela.ShowDialog()
        End Using
    End Sub

    Private Shared Function TextoData(ByVal Valor As Object) As String
        Dim Data As Date
        If LeDataDoValor(Valor, Data) Then Return Data.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
        Return Convert.ToString(Valor)
    End Function

#End Region

#Region "Mapa e histograma do SAT"

    ''' <summary>
    ''' Fills Tabela with the summary map (RFDSATMapa) of one SAT device for the days from DataDe to
    ''' DataAte, each row with the last CF-e of the day before (UltimoCfEAnt) and the first of the
    ''' day after (PrimeiroCfePos). With CalculaFaixasAusentes "S", FaixasAusentes lists the CF-e
    ''' numbers between the first and the last of the day that the base does not hold (e.g.
    ''' "101-103, 110").
    ''' </summary>
    Public Shared Sub ExibicaoMapaSATDia(ByRef Tabela As DataTable, ByVal CaixaEntrada As String, ByVal NSerieSAT As String, ByVal ConnectionString As String,
                                         ByVal DataDe As Object, ByVal DataAte As Object, ByVal CalculaFaixasAusentes As String)
        Dim Inicio As Date, Fim As Date
        If Not LeDataDoValor(DataDe, Inicio) OrElse Not LeDataDoValor(DataAte, Fim) Then Throw New ArgumentException("Período Inválido: " & DataDe & " a " & DataAte)
        Tabela.Clear()
        Using Conexao As New OleDbConnection(ConnectionString)
            Conexao.Open()
            Using Comando As New OleDbCommand("select m.*," &
                                              " UltimoCfEAnt = isnull((select top 1 a.UltimoCFe from RFDSATMapa a with (nolock) where a.CaixaEntrada = m.CaixaEntrada" &
                                              " and a.nserieSAT = m.nserieSAT and a.DataEmissao < m.DataEmissao and isnull(a.UltimoCFe,0) > 0 order by a.DataEmissao desc), 0)," &
                                              " PrimeiroCfePos = isnull((select top 1 p.PrimeiroCFe from RFDSATMapa p with (nolock) where p.CaixaEntrada = m.CaixaEntrada" &
                                              " and p.nserieSAT = m.nserieSAT and p.DataEmissao > m.DataEmissao and isnull(p.PrimeiroCFe,0) > 0 order by p.DataEmissao), 0)" &
                                              " from RFDSATMapa m with (nolock)" &
                                              " where m.CaixaEntrada = ? and m.nserieSAT = ? and m.DataEmissao between ? and ? order by m.DataEmissao", Conexao)
                Comando.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, "").Trim)
                Comando.Parameters.AddWithValue("@nserieSAT", If(NSerieSAT, "").Trim)
                Comando.Parameters.AddWithValue("@DataInicial", Inicio.Date)
                Comando.Parameters.AddWithValue("@DataFinal", Fim.Date)
                Using Adaptador As New OleDbDataAdapter(Comando)
                    Adaptador.Fill(Tabela)
                End Using
            End Using
            If Not Tabela.Columns.Contains("FaixasAusentes") Then Tabela.Columns.Add("FaixasAusentes", GetType(String))
            If If(CalculaFaixasAusentes, "").Trim.ToUpper <> "S" Then Exit Sub

            For Each Linha As DataRow In Tabela.Rows
                Dim Dia As Date = CDate(Linha("DataEmissao")).Date
                Dim Numeros As New List(Of Integer)
                Using Comando As New OleDbCommand("select distinct convert(int, substring(ChaveAcessoNFE, 32, 6)) from RFDSAT with (nolock)" &
                                                  " where CaixaEntrada = ? and substring(ChaveAcessoNFE, 23, 9) = ?" &
                                                  " and DataEmissao >= ? and DataEmissao < ?", Conexao)
                    Comando.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, "").Trim)
                    Comando.Parameters.AddWithValue("@nserieSAT", If(NSerieSAT, "").Trim.PadLeft(9, "0"c))
                    Comando.Parameters.AddWithValue("@Dia", Dia)
                    Comando.Parameters.AddWithValue("@DiaSeguinte", Dia.AddDays(1))
                    Using Leitor As OleDbDataReader = Comando.ExecuteReader()
                        While Leitor.Read()
                            Numeros.Add(Convert.ToInt32(Leitor.GetValue(0)))
                        End While
                    End Using
                End Using
                Linha("FaixasAusentes") = FaixasAusentes(CInt(Val(Convert.ToString(Linha("PrimeiroCFe")))), CInt(Val(Convert.ToString(Linha("UltimoCFe")))), Numeros)
            Next
        End Using
    End Sub

    ' The numbers from Primeiro to Ultimo missing in Presentes, as ranges ("101-103, 110").
    Private Shared Function FaixasAusentes(ByVal Primeiro As Integer, ByVal Ultimo As Integer, ByVal Presentes As List(Of Integer)) As String
        Dim Conjunto As New HashSet(Of Integer)(Presentes)
        Dim Faixas As New List(Of String)
        Dim Numero As Integer = Primeiro
        While Numero <= Ultimo
            If Conjunto.Contains(Numero) Then
                Numero += 1
                Continue While
            End If
            Dim InicioFaixa As Integer = Numero
            While Numero <= Ultimo AndAlso Not Conjunto.Contains(Numero)
                Numero += 1
            End While
            Faixas.Add(If(Numero - 1 = InicioFaixa, InicioFaixa.ToString, InicioFaixa & "-" & (Numero - 1)))
        End While
        Return String.Join(", ", Faixas)
    End Function

    ''' <summary>
    ''' Fills Tabela with one row per SAT device (CaixaEntrada, Nome, NSerieSAT, CodigoLocal,
    ''' Status) and the status of its summary map on each day of the month of Competencia
    ''' (d01 to d31). The devices are those of the inbox, or of every inbox the user may see when
    ''' VisaoTodasCaixasEntrada (all of them for an administrator); the deactivated ones only with
    ''' IncluiDesativadas; FiltroNSerieSAT keeps one device. In the new view (Versao "N") a past day
    ''' without a map is marked "I" (inexistent).
    ''' </summary>
    Public Shared Sub ProcessaHistogramaSAT(ByRef Tabela As DataTable, ByVal CaixaEntrada As String, ByVal ConnectionString As String, ByVal VisaoTodasCaixasEntrada As Boolean,
                                            ByVal UsuarioLogin As String, ByVal AdminUser As String, ByVal Competencia As String, ByVal FiltroNSerieSAT As String,
                                            ByVal IncluiDesativadas As Boolean, ByVal ChaveConsultaSATSefaz As String, ByVal Versao As String)
        Dim Mes As Date
        If Not LeDataDoValor(Competencia, Mes) Then Throw New ArgumentException("Competência Inválida: " & Competencia)
        Mes = New Date(Mes.Year, Mes.Month, 1)

        Tabela.Clear()
        Tabela.Columns.Clear()
        For Each Nome As String In {"CaixaEntrada", "Nome", "NSerieSAT", "CodigoLocal", "Status"}
            Tabela.Columns.Add(Nome, GetType(String))
        Next
        For Dia As Integer = 1 To 31
            Tabela.Columns.Add("d" & Format(Dia, "00"), GetType(String))
        Next

        Using Conexao As New OleDbConnection(ConnectionString)
            Conexao.Open()
            Dim Filtro As String = ""
            Dim Valores As New List(Of Object)
            If Not IncluiDesativadas Then Filtro &= " and isnull(e.ativo,'S') = 'S'"
            If Not VisaoTodasCaixasEntrada Then
                Filtro &= " and e.CaixaEntrada = ?"
                Valores.Add(If(CaixaEntrada, "").Trim)
            ElseIf Val(AdminUser) = 0 Then
                Filtro &= " and exists (select 1 from TORROREXUsuariosAdminCaixasEntradas u with (nolock) where u.CPF = ? and u.CaixaEntrada = e.CaixaEntrada)"
                Valores.Add(If(UsuarioLogin, "").Trim)
            End If
            If If(FiltroNSerieSAT, "").Trim.Length <> 0 Then
                Filtro &= " and e.nserieSAT = ?"
                Valores.Add(FiltroNSerieSAT.Trim)
            End If

            Dim Linhas As New Dictionary(Of String, DataRow)
            Using Comando As New OleDbCommand("select e.CaixaEntrada, Nome = isnull(c.Nome,''), e.nserieSAT, CodigoLocal = isnull(e.CodigoLocal,'')," &
                                              " Status = case when isnull(e.ativo,'S') = 'S' then 'Ativo' else 'Desativado' end" &
                                              " from RFDCaixaEntradaEquipamentoSAT e with (nolock)" &
                                              " left join TORROREXCaixaEntrada c with (nolock) on c.Identificacao = e.CaixaEntrada" &
                                              " where 1 = 1" & Filtro & " order by e.CaixaEntrada, e.nserieSAT", Conexao)
                For i As Integer = 0 To Valores.Count - 1
                    Comando.Parameters.AddWithValue("@p" & i, Valores(i))
                Next
                Using Leitor As OleDbDataReader = Comando.ExecuteReader()
                    While Leitor.Read()
                        Dim Linha As DataRow = Tabela.NewRow
                        Linha("CaixaEntrada") = Convert.ToString(Leitor("CaixaEntrada")).Trim
                        Linha("Nome") = Convert.ToString(Leitor("Nome")).Trim
                        Linha("NSerieSAT") = Convert.ToString(Leitor("nserieSAT")).Trim
                        Linha("CodigoLocal") = Convert.ToString(Leitor("CodigoLocal")).Trim
                        Linha("Status") = Convert.ToString(Leitor("Status")).Trim
                        For Dia As Integer = 1 To 31
                            Linha("d" & Format(Dia, "00")) = ""
                        Next
                        Tabela.Rows.Add(Linha)
                        Linhas(Linha("CaixaEntrada").ToString & "|" & Linha("NSerieSAT").ToString) = Linha
                    End While
                End Using
            End Using

            Using Comando As New OleDbCommand("select m.CaixaEntrada, m.nserieSAT, m.DataEmissao, Status = isnull(m.Status,'')" &
                                              " from RFDSATMapa m with (nolock)" &
                                              " where m.DataEmissao >= ? and m.DataEmissao < ?" &
                                              If(VisaoTodasCaixasEntrada, "", " and m.CaixaEntrada = ?"), Conexao)
                Comando.Parameters.AddWithValue("@Inicio", Mes)
                Comando.Parameters.AddWithValue("@Fim", Mes.AddMonths(1))
                If Not VisaoTodasCaixasEntrada Then Comando.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, "").Trim)
                Using Leitor As OleDbDataReader = Comando.ExecuteReader()
                    While Leitor.Read()
                        Dim Chave As String = Convert.ToString(Leitor("CaixaEntrada")).Trim & "|" & Convert.ToString(Leitor("nserieSAT")).Trim
                        If Not Linhas.ContainsKey(Chave) Then Continue While
                        Linhas(Chave)("d" & Format(CDate(Leitor("DataEmissao")).Day, "00")) = Convert.ToString(Leitor("Status")).Trim
                    End While
                End Using
            End Using
        End Using

        If If(Versao, "").Trim.ToUpper = "N" Then
            For Each Linha As DataRow In Tabela.Rows
                For Dia As Integer = 1 To Date.DaysInMonth(Mes.Year, Mes.Month)
                    If Mes.AddDays(Dia - 1) >= Today Then Exit For
                    If Linha("d" & Format(Dia, "00")).ToString.Length = 0 Then Linha("d" & Format(Dia, "00")) = "I"
                Next
            Next
        End If
    End Sub

#End Region


End Class
