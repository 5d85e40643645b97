' Builds a fixed-width register text file from the invoices selected in a grid, with one text line
' per record. For each selected row it runs GeraNovaContabilizacaoNF, then gathers the results
' into five in-memory tables keyed by record type (50, 51, 53, 54 and 75). Once every note is
' processed, each table is written in turn as lines appended to ArquivoSaida. In normal mode the
' file is deleted first, framed by a header from RetornaRegistro10_11, and closed by a type 90
' record holding per-type counts. When the caller passes any check flag, the method runs in
' background mode instead: it writes only the checked types, no header, no 75 lines and no 90
' line, and returns the counts through the ByRef parameters. The method depends on form state set
' elsewhere: cmbModelo, txtDe, txtAte, Identificacao, CaixaEntradaIE and the settings used to
' build GeraNovaContabilizacaoNF.
Imports System.Data.OleDb
Imports System.IO
Partial Public Class frm08
    Inherits System.Windows.Forms.Form

    'Monta Arquivo Sintegra a partir dos dados das Notas Fiscais Eletrônicas
    Public Sub MontaArquivoSINTEGRA_NF_(ByVal dgv As System.Windows.Forms.DataGridView, ByRef _Tab50 As Integer, ByRef _Tab51 As Integer, ByRef _Tab53 As Integer, ByRef _Tab54 As Integer, ByRef _Tab75 As DataTable, ByVal RegNFCompletos As Boolean, ByVal ArquivoSaida As String, Optional ByVal check50 As Boolean = False, Optional ByVal check51 As Boolean = False, Optional ByVal check53 As Boolean = False, Optional ByVal check54 As Boolean = False)
        'VARIÁVEIS AUXILIARES
        Dim flg As Boolean = True

        ' Any check flag switches to background mode. flg turns False, so each record block below
        ' is written only when its own checkX is True. The header, 75 and 90 records and the
        ' deletion of the old file are all skipped. modoBackGround is set here and never cleared
        ' in this method, so it stays True on the form after the call returns.
        If check50 Or check51 Or check53 Or check54 Then
            'Efetua a Geração dos Arquivos da Central
            modoBackGround = True
            ' flg False is what later limits output to the checked record types and keeps the 75
            ' and 90 records out of the file.
            flg = False

            'Atribui as Notas Selecionadas no dgv para a Grid interno ja existente. (bypass)
            DataGridView1 = dgv
            ' The main loop reads DataGridView1.SelectedRows. Selecting all rows of the caller's
            ' grid makes every row it passed in a note to process.
            DataGridView1.SelectAll()
        End If

        'DataTable Para os Registros Tabela 50
        Dim Tab50 As New DataTable("Tab50")
        ' Every column below is added without a type, so it holds strings. Amounts are kept as
        ' text and converted with Val whenever they are summed or written.
        With Tab50
            .Columns.Add("CNPJ")         'Tab50 I (TEXTO)
            .Columns.Add("IE")           'Tab50 II (TEXTO)
            .Columns.Add("DataEmissao")  'Tab50 III (TEXTO)
            .Columns.Add("UF")           'Tab50 IV (TEXTO)
            .Columns.Add("Modelo")       'Tab50 V (TEXTO)
            .Columns.Add("Serie")        'Tab50 VI (TEXTO)
            .Columns.Add("Numero")       'Tab50 VII (TEXTO)
            .Columns.Add("CFOPItem")     'Tab50 VIII (TEXTO)
            .Columns.Add("Emitente")     'Tab50 IX (TEXTO)
            .Columns.Add("ValorTotal")   'Tab50 X (TEXTO)
            .Columns.Add("ValorBaseICMS")  'Tab50 XI (TEXTO)
            .Columns.Add("ValorICMS")      'Tab50 XII (TEXTO)
            .Columns.Add("IsentoICMS")     'Tab50 XIII (TEXTO)
            .Columns.Add("OutrasICMS")     'Tab50 XIV (TEXTO)
            .Columns.Add("ICMS")           'Tab50 XV (TEXTO)
            .Columns.Add("Situacao")       'Tab50 XVI (TEXTO)
        End With
        'DataTable Para os Registros Tabela 51
        Dim Tab51 As New DataTable("Tab51")
        ' Tab51 gets at most one row per note, added only when the note has a nonzero IPI base,
        ' and rows are never merged.
        With Tab51
            .Columns.Add("CNPJ")         'Tab51 I (TEXTO)
            .Columns.Add("IE")           'Tab51 II (TEXTO)
            .Columns.Add("DataEmissao")  'Tab51 III (TEXTO)
            .Columns.Add("UF")           'Tab51 IV (TEXTO)
            .Columns.Add("Serie")        'Tab51 V (TEXTO)
            .Columns.Add("Numero")       'Tab51 VI (TEXTO)
            .Columns.Add("CFOPItem")     'Tab51 VII (TEXTO)
            .Columns.Add("ValorTotal")   'Tab51 VIII (TEXTO)
            .Columns.Add("ValorIPI")     'Tab51 IX (TEXTO)
            .Columns.Add("ValorIsentas")  'Tab51 X (TEXTO)
            .Columns.Add("ValorOutras")   'Tab51 XI (TEXTO)
            .Columns.Add("Situacao")      'Tab51 XII (TEXTO)
        End With
        'DataTable Para os Registros Tabela 53
        Dim Tab53 As New DataTable("Tab53")
        ' Tab53 rows are merged per note and CFOP. Unlike Tab50, the ICMS rate is not part of the
        ' key, so several rates under one CFOP add into a single row.
        With Tab53
            .Columns.Add("CNPJ")         'Tab53 I (TEXTO)
            .Columns.Add("IE")           'Tab53 II (TEXTO)
            .Columns.Add("DataEmissao")  'Tab53 III (TEXTO)
            .Columns.Add("UF")           'Tab53 IV (TEXTO)
            .Columns.Add("Modelo")       'Tab53 V (TEXTO)
            .Columns.Add("Serie")        'Tab53 VI (TEXTO)
            .Columns.Add("Numero")       'Tab53 VII (TEXTO)
            .Columns.Add("CFOPItem")     'Tab53 VIII (TEXTO)
            .Columns.Add("Emitente")     'Tab53 IX (TEXTO)
            .Columns.Add("ValorBaseICMSSubs")   'Tab53 X (TEXTO)
            .Columns.Add("ValorICMSSubs")       'Tab53 XI (TEXTO)
            .Columns.Add("DespesasAcessorias")  'Tab53 XII (TEXTO)
            .Columns.Add("Situacao")            'Tab53 XIII (TEXTO)
        End With
        'DataTable Para os Registros Tabela 54 (NF_Itens)
        Dim Tab54 As New DataTable("Tab54")
        ' Tab54 gets one row per item of each note and is filled whether or not RegNFCompletos is
        ' set.
        With Tab54
            .Columns.Add("CNPJ")         'Tab54 I (TEXTO)
            .Columns.Add("Modelo")       'Tab54 II (TEXTO)
            .Columns.Add("Serie")        'Tab54 III (TEXTO)
            .Columns.Add("Numero")       'Tab54 IV (TEXTO)
            .Columns.Add("CFOPItem")     'Tab54 V (TEXTO)
            .Columns.Add("CST")          'Tab54 VI (TEXTO)
            .Columns.Add("Sequencial")   'Tab54 VII (TEXTO)
            .Columns.Add("CodigoProduto")  'Tab54 VIII (TEXTO)
            .Columns.Add("Qtde")           'Tab54 IX (TEXTO)
            .Columns.Add("ValTot")         'Tab54 X (TEXTO)
            .Columns.Add("DescontoItem")   'Tab54 XI (TEXTO)
            .Columns.Add("ValorBaseICMS")  'Tab54 XII (TEXTO)
            .Columns.Add("ValorBaseICMSSubs")  'Tab54 XIII (TEXTO)
            .Columns.Add("ValorIPI")           'Tab54 XIV (TEXTO)
            .Columns.Add("ICMS")               'Tab54 XV (TEXTO)
        End With
        'DataTable Para os Registros Tabela 75 (Cadastro de Produtos)
        Dim Tab75 As New DataTable("Tab75")
        ' Tab75 keeps one row per distinct product code across all processed notes and is returned
        ' to the caller through _Tab75.
        With Tab75
            .Columns.Add("CodigoProduto")
            .Columns.Add("Descricao")
            .Columns.Add("Unidade")
            .Columns.Add("AliqICMS")
            .Columns.Add("NCM")
            .Columns.Add("IPI")
            .Columns.Add("ReducaoBaseICMS")
        End With

        ' The connection is opened only in complete mode, and only when it is still closed. The
        ' Finally block at the end closes and disposes it on every exit path, including the Exit
        ' Sub after a failed delete.
        Dim Conn As New OleDbConnection
        Dim Comm As New OleDbCommand
        Dim R As DataRow
        Conn.ConnectionString = My.Settings.ConnectionStringDB
        Comm.Connection = Conn
        'Defino Reg Vazio para Adição dos Registros
        Dim Reg As String = ""
        ' The model code is taken from the form's combo box and applies to every note in the run.
        ' It also decides later whether NumeroNFE or the grid's Numero fills the number field, and
        ' whether the emitter can be marked third party.
        Dim Tp As String = IIf(cmbModelo.Text = "NFe", "55", "01")
        Try
            'Primeiro Loop de Notas(Compoe Tabela 50)
            For i = 0 To DataGridView1.SelectedRows.Count - 1
                Dim Serie As String
                Dim Doc As String
                ' Serie and Numero are read straight from the grid row and trimmed. These same
                ' values are stored in every record built for this note.
                Serie = DataGridView1.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                Doc = DataGridView1.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                Dim CNPJEmitente As String = ""
                Dim NumNF As String = ""
                Dim Chave As String = ""
                CNPJEmitente = DataGridView1.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                NumNF = DataGridView1.SelectedRows(i).Cells("NumeroNFE").Value.ToString.Trim
                Chave = DataGridView1.SelectedRows(i).Cells("ChaveAcessoNFE").Value.ToString.Trim
                'Ultimo Parametro "S" = Retorna DataTables Preenchidos
                Dim RS As New GeraNovaContabilizacaoNF(My.Settings.ConnectionStringDB, CNPJEmitente, Serie, Doc, NumNF, Chave, "S", Identificacao, NomeRegraConversaoICMS, NomeRegraConversaoIPI, NomeRegraConversaoPISCOFINS, DefaulUsoNFEntrada, RegraConversaoCadProdutos)
                'CHAMA RUTINA GERACAO DADOS CONTABILIZACAO
                RS.GeraDadosContabilizacao()
                'Variável para gravar Situação do Documento:
                '   S = Doc. Contabilizado
                '   N = Doc. Não Contabilizado
                Dim Situ As String = IIf(RS.RS.ComandoNFP.Trim = "C", "S", "N")
                'Variável para definição do Emitente:
                '   P - Próprio
                '   T - Terceiros
                Dim Emit As String = "P"
                'Verifica Se o Emitente é Proprio ou Terceiro
                If Tp = "55" Then
                    'Compara os CNPJ
                    If CNPJEmitente <> Identificacao Then
                        ' Only with the "55" model is the emitter's CNPJ compared with
                        ' Identificacao. Under "01" every note keeps Emit = "P".
                        Emit = "T" 'Emitente Terceiro
                    End If
                End If
                'Verifico se é para Gerar o Arquivo de Forma Completa ou Parcial
                If RegNFCompletos = True Then
                    'Abro a Conexao com o Banco de Dados
                    If Conn.State = ConnectionState.Closed Then Conn.Open()
                    'Monta Dataset com os Registros CodigoCFOP/Valor Total/Valor ICMS (Soma dos Itens)
                    For j = 0 To RS.TotaisCFOP.Rows.Count - 1
                        ' Each TotaisCFOP row is one CFOP and ICMS rate block of the current note.
                        ' Together with the note's party, date, UF, model, series and number,
                        ' these two values form the Tab50 merge key.
                        Dim CFOPItemCFOP As String = RS.TotaisCFOP.Rows(j).Item("CFOPItem").ToString.Trim
                        Dim ICMSItemCFOP As String = RS.TotaisCFOP.Rows(j).Item("ICMS").ToString.Trim
                        Dim CNPJLocal As String = ""
                        Dim IELocal As String = ""
                        Dim DataEmissaoLocal As String = ""
                        Dim NumNFLocal As String = ""
                        If RS.RS.TipoEntrada = True Then
                            ' Entry notes take the party from the emitter fields, and other notes
                            ' take it from CnpjCpf and IE. PadRight then Substring forces exactly
                            ' 14 characters, so keys compare equal from one note to the next. For
                            ' example, a 12-character IE gets two trailing spaces.
                            CNPJLocal = RS.RS.CNPJCPFEmitente.Trim.PadRight(14, " ").Substring(0, 14)
                            IELocal = RS.RS.IEEmitente.Trim.PadRight(14, " ").Substring(0, 14)
                        Else
                            CNPJLocal = RS.RS.CnpjCpf.Trim.PadRight(14, " ").Substring(0, 14)
                            IELocal = RS.RS.IE.Trim.PadRight(14, " ").Substring(0, 14)
                        End If
                        ' An unfilled masked date "__/__/____" leaves DataEmissaoLocal empty.
                        ' Otherwise CDate parses the text and the date is stored as yyyyMMdd, e.g.
                        ' "05/03/2020" becomes "20200305" under a day-first culture.
                        DataEmissaoLocal = ""
                        If RS.RS.TipoEntrada = True Then
                            ' Entry notes are dated by DataEntradaSaida and other notes by
                            ' DataEmissao.
                            If RS.RS.DataEntradaSaida <> "__/__/____" Then DataEmissaoLocal = Format(CDate(RS.RS.DataEntradaSaida), "yyyyMMdd")
                        Else
                            If RS.RS.DataEmissao <> "__/__/____" Then DataEmissaoLocal = Format(CDate(RS.RS.DataEmissao), "yyyyMMdd")
                        End If
                        Dim UFEmitente As String
                        If RS.RS.TipoEntrada = True Then
                            ' The UF is cut or space-padded to exactly 2 characters, for the same
                            ' key comparison as CNPJ and IE.
                            UFEmitente = RS.RS.UFEmitente.Trim.PadRight(2, " ").Substring(0, 2)
                        Else
                            UFEmitente = RS.RS.UF.Trim.PadRight(2, " ").Substring(0, 2)
                        End If
                        ' With model "55" the number comes from the accounting result's NumeroNFE;
                        ' otherwise the grid's Numero is used.
                        NumNFLocal = IIf(Tp = "55", RS.RS.NumeroNFE, Doc)
                        ' Linear search for a Tab50 row whose nine key fields all match. Index
                        ' stays -1 when none does, and the first match ends the search.
                        Dim Index As Integer = -1
                        For k = 0 To Tab50.Rows.Count - 1
                            If Tab50.Rows(k).Item("CNPJ").ToString = CNPJLocal Then
                                If Tab50.Rows(k).Item("IE").ToString = IELocal Then
                                    If Tab50.Rows(k).Item("DataEmissao").ToString = DataEmissaoLocal Then
                                        If Tab50.Rows(k).Item("UF").ToString = UFEmitente Then
                                            If Tab50.Rows(k).Item("Modelo").ToString = Tp Then
                                                If Tab50.Rows(k).Item("Serie").ToString = Serie Then
                                                    If Tab50.Rows(k).Item("Numero").ToString = NumNFLocal Then
                                                        If Tab50.Rows(k).Item("CFOPItem").ToString = CFOPItemCFOP Then
                                                            ' Because the ICMS rate is in the key, one CFOP that
                                                            ' carries two rates in the same note yields two
                                                            ' separate 50 records.
                                                            If Tab50.Rows(k).Item("ICMS").ToString = ICMSItemCFOP Then
                                                                Index = k
                                                                Exit For
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Next
                        ' A new key adds a fresh row. ValorTotal holds the whole note's total, not
                        ' the CFOP block's share, and the other amounts come from this TotaisCFOP
                        ' block.
                        If Index = -1 Then
                            R = Tab50.NewRow()
                            R.Item("CNPJ") = CNPJLocal
                            R.Item("IE") = IELocal
                            R.Item("DataEmissao") = DataEmissaoLocal
                            R.Item("UF") = UFEmitente
                            R.Item("Modelo") = Tp
                            R.Item("Serie") = Serie
                            R.Item("Numero") = NumNFLocal
                            R.Item("CFOPItem") = CFOPItemCFOP
                            R.Item("Emitente") = Emit
                            R.Item("ValorTotal") = RS.RS.ValorTotal.Trim
                            R.Item("ValorBaseICMS") = RS.TotaisCFOP.Rows(j).Item("ValorBaseICMS").ToString.Trim
                            R.Item("ValorICMS") = RS.TotaisCFOP.Rows(j).Item("ValorICMS").ToString.Trim
                            R.Item("IsentoICMS") = RS.TotaisCFOP.Rows(j).Item("BaseICMSIsento").ToString.Trim
                            R.Item("OutrasICMS") = RS.TotaisCFOP.Rows(j).Item("BaseOutrasICMS").ToString.Trim
                            R.Item("ICMS") = RS.TotaisCFOP.Rows(j).Item("ICMS").ToString.Trim
                            R.Item("Situacao") = Situ
                            Tab50.Rows.Add(R)
                        Else
                            'Incrementa Valores nos Campos Totais:
                            Tab50.Rows(Index).Item("ValorTotal") = Format(Val(Tab50.Rows(Index).Item("ValorTotal").ToString.Replace(",", ".")) + Val(RS.RS.ValorTotal.Trim.Replace(",", ".")), "#0.00")
                            ' Merging adds the block's values to the stored text. Both sides have
                            ' "," swapped for "." so Val reads the decimals, and the sum is stored
                            ' back through "#0.00". For example, "100,50" plus "20,25" gives
                            ' 120.75, stored with the culture's decimal separator.
                            Tab50.Rows(Index).Item("ValorBaseICMS") = Format(Val(Tab50.Rows(Index).Item("ValorBaseICMS").ToString.Replace(",", ".")) + Val(RS.TotaisCFOP.Rows(j).Item("ValorBaseICMS").ToString.Trim.Replace(",", ".")), "#0.00")
                            ' ValorICMS is summed the same way. The ICMS rate is not summed,
                            ' because it is part of the key.
                            Tab50.Rows(Index).Item("ValorICMS") = Format(Val(Tab50.Rows(Index).Item("ValorICMS").ToString.Replace(",", ".")) + Val(RS.TotaisCFOP.Rows(j).Item("ValorICMS").ToString.Trim.Replace(",", ".")), "#0.00")
                            Tab50.Rows(Index).Item("IsentoICMS") = Format(Val(Tab50.Rows(Index).Item("IsentoICMS").ToString.Replace(",", ".")) + Val(RS.TotaisCFOP.Rows(j).Item("BaseICMSIsento").ToString.Trim.Replace(",", ".")), "#0.00")
                            ' The same note total is also added again in this branch for each
                            ' extra block that merges into the row.
                            Tab50.Rows(Index).Item("OutrasICMS") = Format(Val(Tab50.Rows(Index).Item("OutrasICMS").ToString.Replace(",", ".")) + Val(RS.TotaisCFOP.Rows(j).Item("BaseOutrasICMS").ToString.Trim.Replace(",", ".")), "#0.00")
                        End If
                    Next
                    'Monta Dataset com os Registros Tabela 51(BaseGeralTributadaIPI)
                    If Val(RS.BaseGeralTributadaIPI.Replace(",", ".")) + Val(RS.BaseGeralIsentasIPI.Replace(",", ".")) + Val(RS.BaseGeralOutrasIPI.Replace(",", ".")) <> 0 Then
                        ' A 51 row is added only when the taxed, exempt and other IPI bases
                        ' together are nonzero. For example, 0 + 0 + 0 skips the note, while 0 +
                        ' 150,00 + 0 adds a row.
                        R = Tab51.NewRow()
                        If RS.RS.TipoEntrada = True Then
                            R.Item("CNPJ") = RS.RS.CNPJCPFEmitente.Trim.PadRight(14, " ").Substring(0, 14)
                            R.Item("IE") = RS.RS.IEEmitente.Trim.PadRight(14, " ").Substring(0, 14)
                        Else
                            R.Item("CNPJ") = RS.RS.CnpjCpf.Trim.PadRight(14, " ").Substring(0, 14)
                            R.Item("IE") = RS.RS.IE.Trim.PadRight(14, " ").Substring(0, 14)
                        End If
                        ' Here DataEmissao is always parsed with CDate, with no placeholder check
                        ' and no entry/exit choice as in the 50 block.
                        R.Item("DataEmissao") = Format(CDate(RS.RS.DataEmissao), "yyyyMMdd")
                        If RS.RS.TipoEntrada = True Then
                            R.Item("UF") = RS.RS.UFEmitente.Trim.PadRight(2, " ").Substring(0, 2)
                        Else
                            R.Item("UF") = RS.RS.UF.Trim.PadRight(2, " ").Substring(0, 2)
                        End If
                        R.Item("Serie") = Serie
                        R.Item("Numero") = IIf(Tp = "55", RS.RS.NumeroNFE, Doc)
                        ' The CFOP for the 51 record comes from the note header (RS.RS.CFOP), not
                        ' from any item or block.
                        Dim CFOPItemMaior As String = RS.RS.CFOP.Trim
                        R.Item("CFOPItem") = CFOPItemMaior  'PEGAR NA MAIOR BASE
                        R.Item("ValorTotal") = RS.RS.ValorTotal.Trim
                        ' ValorIPI takes ValorIPITributada, while the exempt and other fields take
                        ' the IPI bases.
                        R.Item("ValorIPI") = RS.ValorIPITributada.Trim
                        R.Item("ValorIsentas") = RS.BaseGeralIsentasIPI.Trim
                        R.Item("ValorOutras") = RS.BaseGeralOutrasIPI.Trim
                        R.Item("Situacao") = Situ
                        Tab51.Rows.Add(R)
                    End If
                    'Monta Dataset com os Registros Tabela 53(BaseGeralRetidoICMS)
                    'Existe Retido ou Substituição Tributária:
                    For k = 0 To RS.TotaisCFOP.Rows.Count - 1
                        'Condiciono as linhas(blocos totais) diferentes de Zero
                        If Val(RS.TotaisCFOP.Rows(k).Item("ValorBaseICMSSubs").ToString.Trim.Replace(",", ".")) <> 0 Then
                            ' Only TotaisCFOP blocks with a nonzero substitution base get here.
                            ' Blocks at zero produce no 53 record.
                            Dim CFOPItemCFOP As String = RS.TotaisCFOP.Rows(k).Item("CFOPItem").ToString.Trim
                            Dim CNPJLocal As String = ""
                            Dim IELocal As String = ""
                            Dim DataEmissaoLocal As String = ""
                            Dim NumNFLocal As String = ""
                            If RS.RS.TipoEntrada = True Then
                                CNPJLocal = RS.RS.CNPJCPFEmitente.Trim.PadRight(14, " ").Substring(0, 14)
                                IELocal = RS.RS.IEEmitente.Trim.PadRight(14, " ").Substring(0, 14)
                            Else
                                CNPJLocal = RS.RS.CnpjCpf.Trim.PadRight(14, " ").Substring(0, 14)
                                IELocal = RS.RS.IE.Trim.PadRight(14, " ").Substring(0, 14)
                            End If
                            ' The 53 date always uses DataEmissao, even for entry notes.
                            DataEmissaoLocal = Format(CDate(RS.RS.DataEmissao), "yyyyMMdd")
                            Dim UFEmitente As String
                            If RS.RS.TipoEntrada = True Then
                                UFEmitente = RS.RS.UFEmitente.Trim.PadRight(2, " ").Substring(0, 2)
                            Else
                                UFEmitente = RS.RS.UF.Trim.PadRight(2, " ").Substring(0, 2)
                            End If
                            NumNFLocal = IIf(Tp = "55", RS.RS.NumeroNFE, Doc)
                            Dim Index As Integer = -1
                            ' Search on eight key fields. This is the Tab50 key without the ICMS
                            ' rate.
                            For l = 0 To Tab53.Rows.Count - 1
                                If Tab53.Rows(l).Item("CNPJ").ToString = CNPJLocal Then
                                    If Tab53.Rows(l).Item("IE").ToString = IELocal Then
                                        If Tab53.Rows(l).Item("DataEmissao").ToString = DataEmissaoLocal Then
                                            If Tab53.Rows(l).Item("UF").ToString = UFEmitente Then
                                                If Tab53.Rows(l).Item("Modelo").ToString = Tp Then
                                                    If Tab53.Rows(l).Item("Serie").ToString = Serie Then
                                                        If Tab53.Rows(l).Item("Numero").ToString = NumNFLocal Then
                                                            If Tab53.Rows(l).Item("CFOPItem").ToString = CFOPItemCFOP Then
                                                                Index = l
                                                                Exit For
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                            ' A new key stores the block's substitution base, the substituted ICMS
                            ' and the accessory expenses as they are. Otherwise the three values
                            ' are added to the matching row.
                            If Index = -1 Then
                                R = Tab53.NewRow()
                                R.Item("CNPJ") = CNPJLocal
                                R.Item("IE") = IELocal
                                R.Item("DataEmissao") = DataEmissaoLocal
                                R.Item("UF") = UFEmitente
                                R.Item("Modelo") = Tp
                                R.Item("Serie") = Serie
                                R.Item("Numero") = NumNFLocal
                                R.Item("CFOPItem") = CFOPItemCFOP
                                R.Item("Emitente") = Emit
                                R.Item("ValorBaseICMSSubs") = RS.TotaisCFOP.Rows(k).Item("ValorBaseICMSSubs").ToString.Trim
                                R.Item("ValorICMSSubs") = RS.TotaisCFOP.Rows(k).Item("ValorICMSSubs").ToString.Trim
                                R.Item("DespesasAcessorias") = RS.TotaisCFOP.Rows(k).Item("DespesasAcessorias").ToString.Trim
                                R.Item("Situacao") = Situ
                                Tab53.Rows.Add(R)
                            Else
                                'Incrementa Valores nos Campos Totais:
                                Tab53.Rows(Index).Item("ValorBaseICMSSubs") = Format(Val(Tab53.Rows(Index).Item("ValorBaseICMSSubs").ToString.Replace(",", ".")) + Val(RS.TotaisCFOP.Rows(k).Item("ValorBaseICMSSubs").ToString.Trim.Replace(",", ".")), "#0.00")
                                ' Same text-to-number-to-"#0.00" summing as in Tab50. For example,
                                ' "10,00" plus "5,5" gives 15.50.
                                Tab53.Rows(Index).Item("ValorICMSSubs") = Format(Val(Tab53.Rows(Index).Item("ValorICMSSubs").ToString.Replace(",", ".")) + Val(RS.TotaisCFOP.Rows(k).Item("ValorICMSSubs").ToString.Trim.Replace(",", ".")), "#0.00")
                                Tab53.Rows(Index).Item("DespesasAcessorias") = Format(Val(Tab53.Rows(Index).Item("DespesasAcessorias").ToString.Replace(",", ".")) + Val(RS.TotaisCFOP.Rows(k).Item("DespesasAcessorias").ToString.Trim.Replace(",", ".")), "#0.00")
                            End If
                        End If
                    Next
                End If  'RegNFCompletos = True
                'Monta Dataset com os Registros Tabela 54 (Tab_NF_Itens) - Loop Detalhe Produtos da Nota Fiscal
                For j = 0 To RS.DataItens.Rows.Count - 1
                    ' Item fields are read once, for both the 54 row and the possible new 75 row.
                    ' Only CodigoProduto and Descricao are trimmed here; the 75 writer trims the
                    ' others later.
                    Dim CodProduto As String = RS.DataItens.Rows(j).Item("CodigoProduto").ToString.Trim
                    Dim DesProduto As String = RS.DataItens.Rows(j).Item("Descricao").ToString.Trim
                    Dim UniProduto As String = RS.DataItens.Rows(j).Item("Unidade").ToString
                    Dim AliqICMS As String = RS.DataItens.Rows(j).Item("ICMS").ToString
                    Dim ReducaoBaseICMS As String = RS.DataItens.Rows(j).Item("ReducaoBaseICMS").ToString
                    Dim AliqIPI As String = RS.DataItens.Rows(j).Item("IPI").ToString
                    Dim NCM As String = RS.DataItens.Rows(j).Item("NCM").ToString
                    If NCM.Trim.Length = 0 Then  'necessário alimentar o codigo com Zero senão o sintegra eh rejeitado
                        NCM = "0"
                    End If
                    ' Every item becomes a 54 row. No merge is done, so repeated products within a
                    ' note give repeated rows.
                    R = Tab54.NewRow()
                    If RS.RS.TipoEntrada = True Then
                        ' The CNPJ follows the same entry/exit choice as the 50 records and is cut
                        ' or padded to 14 characters.
                        R.Item("CNPJ") = RS.RS.CNPJCPFEmitente.Trim.PadRight(14, " ").Substring(0, 14)
                    Else
                        R.Item("CNPJ") = RS.RS.CnpjCpf.Trim.PadRight(14, " ").Substring(0, 14)
                    End If
                    R.Item("Modelo") = Tp
                    R.Item("Serie") = Serie
                    R.Item("Numero") = IIf(Tp = "55", RS.RS.NumeroNFE, Doc)
                    Dim CFOPItemMaior As String
                    CFOPItemMaior = RS.DataItens.Rows(j).Item("CFOPItem").ToString.Trim
                    R.Item("CFOPItem") = CFOPItemMaior
                    ' The CST field joins the origin and taxation codes. The writer later keeps
                    ' only the first 3 characters.
                    R.Item("CST") = RS.DataItens.Rows(j).Item("OrigemMercadoria").ToString.Trim & RS.DataItens.Rows(j).Item("Tributacao").ToString.Trim
                    ' The item sequence restarts at 1 for each note because j restarts: the third
                    ' item becomes "003". Past 999 items the format gives four digits and the
                    ' record grows by one character.
                    R.Item("Sequencial") = Format(j + 1, "000")
                    R.Item("CodigoProduto") = CodProduto
                    R.Item("Qtde") = RS.DataItens.Rows(j).Item("Qtde").ToString.Trim
                    R.Item("ValTot") = RS.DataItens.Rows(j).Item("ValTot").ToString.Trim
                    ' The discount is always written as zero.
                    R.Item("DescontoItem") = "0,00"
                    R.Item("ValorBaseICMS") = RS.DataItens.Rows(j).Item("ValorBaseICMS").ToString.Trim
                    R.Item("ValorBaseICMSSubs") = RS.DataItens.Rows(j).Item("ValorBaseICMSSubs").ToString.Trim
                    R.Item("ValorIPI") = RS.DataItens.Rows(j).Item("ValorIPI").ToString.Trim
                    R.Item("ICMS") = RS.DataItens.Rows(j).Item("ICMS").ToString.Trim
                    Tab54.Rows.Add(R)

                    'Aqui Monta Dataset com os Registros Tabela 75
                    Dim index75 As Integer = -1
                    ' Product codes are matched trimmed and case-insensitively, so "ab1" and "AB1
                    ' " count as one product. The first item seen for a code supplies its
                    ' description, unit, NCM and rates.
                    For k = 0 To Tab75.Rows.Count - 1
                        If Tab75.Rows(k).Item("CodigoProduto").ToString.Trim.ToUpper = CodProduto.Trim.ToUpper Then
                            ' Only the -1 test below reads index75, so any other value simply
                            ' means "already present".
                            index75 = 1 'Já existe na Tabela 75
                            Exit For
                        End If
                    Next
                    ' The NCM stored for 75 already has "0" in place of an empty code.
                    If index75 = -1 Then
                        R = Tab75.NewRow()
                        R.Item("CodigoProduto") = CodProduto
                        R.Item("Descricao") = DesProduto
                        R.Item("Unidade") = UniProduto
                        R.Item("AliqICMS") = AliqICMS
                        R.Item("NCM") = NCM
                        R.Item("IPI") = AliqIPI
                        R.Item("ReducaoBaseICMS") = ReducaoBaseICMS
                        Tab75.Rows.Add(R)
                    End If
                Next
            Next
            'SOMENTE APÓS JÁ TER SIDO CARREGADO A DATATABLE DE CADASTROS TEMOS ESTE LOOP
            _Tab75 = Tab75
            'Monto Arquivo
            'Excluir Arquivo Anterior
            If modoBackGround = False Then
                Try
                    ' Only normal mode deletes the old file. Background mode appends to whatever
                    ' is already at ArquivoSaida, so callers that split the work across calls keep
                    ' adding to one file.
                    If System.IO.File.Exists(ArquivoSaida) Then System.IO.File.Delete(ArquivoSaida)
                Catch ex As Exception
                    MsgBox("Erro ao Excluir o Arquivo " & ArquivoSaida & " Existente! Verifique se o mesmo não se encontra Aberto Por Outro Programa", MsgBoxStyle.Critical, "MENSAGEM")
                    ' Exit Sub still runs the outer Finally, so the connection is closed even on
                    ' this early return.
                    Exit Sub
                End Try
            End If
            ' The header lines come from RetornaRegistro10_11 and are written only in normal mode,
            ' before any detail record.
            If modoBackGround = False Then System.IO.File.AppendAllText(ArquivoSaida, RetornaRegistro10_11() + vbNewLine, System.Text.Encoding.ASCII)
            ' Each block runs in normal mode, or in background mode when its own check flag is
            ' set. Its row count is passed back only when it runs.
            If flg = True Or check50 = True Then
                For k = 0 To Tab50.Rows.Count - 1
                    Reg = "50"      'Código Emissor
                    ' Dots, slashes and hyphens are stripped from the CNPJ and the result is
                    ' zero-prefixed and cut to 14 through Funcoes.MyRight. For example,
                    ' "12.345.678/0001-90" becomes "12345678000190".
                    Reg = Reg + Funcoes.MyRight("00000000000000" & Trim(Replace(Replace(Replace(Tab50.Rows(k).Item("CNPJ").ToString, ".", ""), "/", ""), "-", "")), 14) 'CNPJ Emitente
                    If Tab50.Rows(k).Item("IE").ToString <> "ISENTO" Then    'IE
                        ' The IE field is space-padded and truncated to exactly 14 characters.
                        Reg = Reg + (Tab50.Rows(k).Item("IE").ToString & Space(14)).Substring(0, 14)
                    Else
                        Reg = Reg + Funcoes.MyRight("00000000000000" & Trim(Replace(Replace(Replace(Tab50.Rows(k).Item("IE").ToString, ".", ""), "/", ""), "-", "")), 14)
                    End If
                    Reg = Reg + Tab50.Rows(k).Item("DataEmissao").ToString
                    Reg = Reg + (Tab50.Rows(k).Item("UF").ToString & Space(2)).Substring(0, 2)
                    Reg = Reg + Tab50.Rows(k).Item("Modelo").ToString
                    ' The series is space-padded or cut to 3 characters, so "1" becomes "1  ".
                    Reg = Reg + (Tab50.Rows(k).Item("Serie").ToString & Space(3)).Substring(0, 3)
                    ' The number is parsed with Val and zero-filled to 6 digits, so "123" becomes
                    ' "000123". Val returns 0 for text that does not start with a digit.
                    Reg = Reg + Funcoes.MyRight(Format(Val(Tab50.Rows(k).Item("Numero").ToString), "000000"), 6)
                    Reg = Reg + (Tab50.Rows(k).Item("CFOPItem").ToString & Space(4)).Substring(0, 4)
                    Reg = Reg + Tab50.Rows(k).Item("Emitente").ToString
                    ' Amounts become 13 digits with two implied decimals. "1234,5" turns into
                    ' 1234.5, then "00000001234.50", and finally "0000000123450". Both "." and ","
                    ' are stripped because Format emits the current culture's decimal separator.
                    Reg = Reg + Format(Val(Tab50.Rows(k).Item("ValorTotal").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                    Reg = Reg + Format(Val(Tab50.Rows(k).Item("ValorBaseICMS").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                    Reg = Reg + Format(Val(Tab50.Rows(k).Item("ValorICMS").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                    Reg = Reg + Format(Val(Tab50.Rows(k).Item("IsentoICMS").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                    Reg = Reg + Format(Val(Tab50.Rows(k).Item("OutrasICMS").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                    ' The ICMS rate is written as 4 digits: 18 becomes "18.00" and then "1800".
                    Reg = Reg + Format(Val(Tab50.Rows(k).Item("ICMS").ToString.Replace(",", ".")), "00.00").Replace(".", "").Replace(",", "")
                    Reg = Reg + Tab50.Rows(k).Item("Situacao").ToString
                    ' Each line opens, appends to and closes the file. ASCII encoding turns any
                    ' non-ASCII character, such as accented letters, into "?".
                    System.IO.File.AppendAllText(ArquivoSaida, Reg + vbNewLine, System.Text.Encoding.ASCII)
                Next                               'Loop Tabela 50
                ' The count returned to the caller is the number of 50 lines written, after
                ' merging.
                _Tab50 = Tab50.Rows.Count          'Grava Quantidade de Registros Tabela 50
            End If
            'Tabela 51 - IPI
            If flg = True Or check51 = True Then
                For k = 0 To Tab51.Rows.Count - 1
                    Reg = "51"      'Código Emissor
                    Reg = Reg + Funcoes.MyRight("00000000000000" & Trim(Replace(Replace(Replace(Tab51.Rows(k).Item("CNPJ").ToString, ".", ""), "/", ""), "-", "")), 14) 'CNPJ Emitente
                    If Tab51.Rows(k).Item("IE").ToString <> "ISENTO" Then    'IE
                        ' The 51 record uses the same 14-character IE rule as the 50 record.
                        Reg = Reg + (Tab51.Rows(k).Item("IE").ToString & Space(14)).Substring(0, 14)
                    Else
                        Reg = Reg + Funcoes.MyRight("00000000000000" & Trim(Replace(Replace(Replace(Tab51.Rows(k).Item("IE").ToString, ".", ""), "/", ""), "-", "")), 14)
                    End If
                    Reg = Reg + Tab51.Rows(k).Item("DataEmissao").ToString
                    Reg = Reg + (Tab51.Rows(k).Item("UF").ToString & Space(2)).Substring(0, 2)
                    ' The 51 line has no model field, unlike 50 and 53, so the series follows UF
                    ' directly.
                    Reg = Reg + (Tab51.Rows(k).Item("Serie").ToString & Space(3)).Substring(0, 3)
                    Reg = Reg + Funcoes.MyRight(Format(Val(Tab51.Rows(k).Item("Numero").ToString), "000000"), 6)
                    Reg = Reg + (Tab51.Rows(k).Item("CFOPItem").ToString & Space(4)).Substring(0, 4)
                    Reg = Reg + Format(Val(Tab51.Rows(k).Item("ValorTotal").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                    ' The IPI value and the exempt and other bases use the same 13-digit,
                    ' two-decimal encoding as ValorTotal.
                    Reg = Reg + Format(Val(Tab51.Rows(k).Item("ValorIPI").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                    Reg = Reg + Format(Val(Tab51.Rows(k).Item("ValorIsentas").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                    Reg = Reg + Format(Val(Tab51.Rows(k).Item("ValorOutras").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                    ' A fixed 20-space filler sits between the amounts and the situation flag.
                    Reg = Reg + Space(20)
                    Reg = Reg + Tab51.Rows(k).Item("Situacao").ToString
                    System.IO.File.AppendAllText(ArquivoSaida, Reg + vbNewLine, System.Text.Encoding.ASCII)
                Next
                ' The count returned is the number of 51 rows, which is at most one per processed
                ' note.
                _Tab51 = Tab51.Rows.Count
            End If
            'Registro 53 ( Retido ou Substituição Tributária)
            If flg = True Or check53 = True Then
                For k = 0 To Tab53.Rows.Count - 1
                    Reg = "53"      'Código Emissor
                    Reg = Reg + Funcoes.MyRight("00000000000000" & Trim(Replace(Replace(Replace(Tab53.Rows(k).Item("CNPJ").ToString, ".", ""), "/", ""), "-", "")), 14) 'CNPJ Emitente
                    If Tab53.Rows(k).Item("IE").ToString <> "ISENTO" Then    'IE
                        ' The 53 record uses the same 14-character IE rule as the 50 record.
                        Reg = Reg + (Tab53.Rows(k).Item("IE").ToString & Space(14)).Substring(0, 14)
                    Else
                        Reg = Reg + Funcoes.MyRight("00000000000000" & Trim(Replace(Replace(Replace(Tab53.Rows(k).Item("IE").ToString, ".", ""), "/", ""), "-", "")), 14)
                    End If
                    Reg = Reg + Tab53.Rows(k).Item("DataEmissao").ToString
                    Reg = Reg + (Tab53.Rows(k).Item("UF").ToString & Space(2)).Substring(0, 2)
                    Reg = Reg + Tab53.Rows(k).Item("Modelo").ToString
                    Reg = Reg + (Tab53.Rows(k).Item("Serie").ToString & Space(3)).Substring(0, 3)
                    Reg = Reg + Funcoes.MyRight(Format(Val(Tab53.Rows(k).Item("Numero").ToString), "000000"), 6)
                    Reg = Reg + (Tab53.Rows(k).Item("CFOPItem").ToString & Space(4)).Substring(0, 4)
                    Reg = Reg + Tab53.Rows(k).Item("Emitente").ToString
                    ' Substitution base, substituted ICMS and accessory expenses each take 13
                    ' digits with two implied decimals.
                    Reg = Reg + Format(Val(Tab53.Rows(k).Item("ValorBaseICMSSubs").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                    Reg = Reg + Format(Val(Tab53.Rows(k).Item("ValorICMSSubs").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                    Reg = Reg + Format(Val(Tab53.Rows(k).Item("DespesasAcessorias").ToString.Replace(",", ".")), "00000000000.00").Replace(".", "").Replace(",", "")
                    ' Situacao is "S" when ComandoNFP is "C" and "N" otherwise, as set per note in
                    ' the main loop.
                    Reg = Reg + Tab53.Rows(k).Item("Situacao").ToString
                    ' The 53 line ends with 30 spaces after the situation flag.
                    Reg = Reg + Space(30)
                    System.IO.File.AppendAllText(ArquivoSaida, Reg + vbNewLine, System.Text.Encoding.ASCII)
                Next
                ' The count returned is the number of 53 rows after merging.
                _Tab53 = Tab53.Rows.Count
            End If
            'Registro 54 ( Produtos de cada Nota)
            If flg = True Or check54 = True Then
                For k = 0 To Tab54.Rows.Count - 1
                    Reg = "54"      'Código Emissor
                    Reg = Reg + Funcoes.MyRight("00000000000000" & Trim(Replace(Replace(Replace(Tab54.Rows(k).Item("CNPJ").ToString, ".", ""), "/", ""), "-", "")), 14) 'CNPJ Emitente
                    ' The 54 line has no IE, date or UF; the model follows the CNPJ directly.
                    Reg = Reg + Tab54.Rows(k).Item("Modelo").ToString
                    Reg = Reg + (Tab54.Rows(k).Item("Serie").ToString & Space(3)).Substring(0, 3)
                    Reg = Reg + Funcoes.MyRight(Format(Val(Tab54.Rows(k).Item("Numero").ToString), "000000"), 6)
                    Reg = Reg + (Tab54.Rows(k).Item("CFOPItem").ToString & Space(4)).Substring(0, 4)
                    ' The CST is padded or cut to 3 characters. For example, "0" & "00" stays
                    ' "000".
                    Reg = Reg + (Tab54.Rows(k).Item("CST").ToString & Space(3)).Substring(0, 3)
                    ' Sequencial is already a zero-filled 3-digit string from the item loop.
                    Reg = Reg + Tab54.Rows(k).Item("Sequencial").ToString
                    ' Product codes longer than 14 characters are truncated here, while Tab75
                    ' matched them in full.
                    Reg = Reg + (Tab54.Rows(k).Item("CodigoProduto").ToString & Space(14)).Substring(0, 14)
                    ' The quantity takes 11 digits with three implied decimals: "2,5" becomes
                    ' "00000002.500" and then "00000002500".
                    Reg = Reg + Format(Val(Tab54.Rows(k).Item("Qtde").ToString.Replace(",", ".")), "00000000.000").Replace(".", "").Replace(",", "")
                    ' Item amounts use 12 digits with two implied decimals, one digit fewer than
                    ' the 50, 51 and 53 amounts.
                    Reg = Reg + Format(Val(Tab54.Rows(k).Item("ValTot").ToString.Replace(",", ".")), "0000000000.00").Replace(".", "").Replace(",", "")
                    Reg = Reg + Format(Val(Tab54.Rows(k).Item("DescontoItem").ToString.Replace(",", ".")), "0000000000.00").Replace(".", "").Replace(",", "")
                    Reg = Reg + Format(Val(Tab54.Rows(k).Item("ValorBaseICMS").ToString.Replace(",", ".")), "0000000000.00").Replace(".", "").Replace(",", "")
                    Reg = Reg + Format(Val(Tab54.Rows(k).Item("ValorBaseICMSSubs").ToString.Replace(",", ".")), "0000000000.00").Replace(".", "").Replace(",", "")
                    Reg = Reg + Format(Val(Tab54.Rows(k).Item("ValorIPI").ToString.Replace(",", ".")), "0000000000.00").Replace(".", "").Replace(",", "")
                    ' The item's ICMS rate is encoded like the 50 rate, e.g. 12 becomes "1200".
                    Reg = Reg + Format(Val(Tab54.Rows(k).Item("ICMS").ToString.Replace(",", ".")), "00.00").Replace(".", "").Replace(",", "")
                    System.IO.File.AppendAllText(ArquivoSaida, Reg + vbNewLine, System.Text.Encoding.ASCII)
                Next
                ' The count returned is the number of item lines across all notes.
                _Tab54 = Tab54.Rows.Count
            End If
            'Monto Registro 75 (Cadastro de Produtos)
            If flg = True And modoBackGround = False Then
                ' The 75 records are written only in normal mode with no check flags, one per
                ' distinct product code.
                For k = 0 To Tab75.Rows.Count - 1
                    Reg = "75"      'Código Emissor
                    ' Every 75 line carries the same period, taken from the form's date pickers
                    ' and not from the notes.
                    Reg = Reg + Format(txtDe.Value, "yyyyMMdd")
                    Reg = Reg + Format(txtAte.Value, "yyyyMMdd")
                    Reg = Reg + (Tab75.Rows(k).Item("CodigoProduto").ToString.Trim & Space(14)).Substring(0, 14)
                    Reg = Reg + (Tab75.Rows(k).Item("NCM").ToString.Trim & Space(8)).Substring(0, 8)
                    ' The description is padded or cut to 53 characters. As an ASCII line,
                    ' accented characters appear as "?".
                    Reg = Reg + (Tab75.Rows(k).Item("Descricao").ToString.Trim & Space(53)).Substring(0, 53)
                    Reg = Reg + (Tab75.Rows(k).Item("Unidade").ToString.Trim & Space(6)).Substring(0, 6)
                    ' IPI and the ICMS base reduction are written as 5 digits with two implied
                    ' decimals (7 becomes "00700"), and the ICMS rate as 4 digits.
                    Reg = Reg + Format(Val(Tab75.Rows(k).Item("IPI").ToString.Trim.Replace(",", ".")), "000.00").Replace(".", "").Replace(",", "")
                    Reg = Reg + Format(Val(Tab75.Rows(k).Item("AliqICMS").ToString.Trim.Replace(",", ".")), "00.00").Replace(".", "").Replace(",", "")
                    Reg = Reg + Format(Val(Tab75.Rows(k).Item("ReducaoBaseICMS").ToString.Trim.Replace(",", ".")), "000.00").Replace(".", "").Replace(",", "")
                    ' A fixed string of 13 zeros ends each 75 line.
                    Reg = Reg + "0000000000000"
                    System.IO.File.AppendAllText(ArquivoSaida, Reg + vbNewLine, System.Text.Encoding.ASCII)
                Next
            End If
            'Monta Finalizador
            If flg = True And modoBackGround = False Then
                ' The closing 90 record is written only in normal mode. It carries Identificacao,
                ' the IE padded to 14 characters, and the per-type counts.
                Reg = "90"      'Código Emissor
                Reg = Reg + Identificacao
                Reg = Reg + (CaixaEntradaIE.Trim & Space(14)).Substring(0, 14)
                Dim TreeList As String = ""
                ' Each nonempty table adds a 10-character entry: the type code plus an 8-digit
                ' count. For example, 37 rows give "5000000037", and empty tables add nothing.
                TreeList = TreeList & IIf(Tab50.Rows.Count > 0, "50" & Tab50.Rows.Count.ToString.Trim.PadLeft(8, "0"), "")
                TreeList = TreeList & IIf(Tab51.Rows.Count > 0, "51" & Tab51.Rows.Count.ToString.Trim.PadLeft(8, "0"), "")
                TreeList = TreeList & IIf(Tab53.Rows.Count > 0, "53" & Tab53.Rows.Count.ToString.Trim.PadLeft(8, "0"), "")
                TreeList = TreeList & IIf(Tab54.Rows.Count > 0, "54" & Tab54.Rows.Count.ToString.Trim.PadLeft(8, "0"), "")
                TreeList = TreeList & IIf(Tab75.Rows.Count > 0, "75" & Tab75.Rows.Count.ToString.Trim.PadLeft(8, "0"), "")
                ' The "99" total adds 3 to the sum of the five table counts. For example, 37 + 2 +
                ' 0 + 120 + 15 gives "00000177".
                TreeList = TreeList + "99" & Format((Tab50.Rows.Count + Tab51.Rows.Count + Tab53.Rows.Count + Tab54.Rows.Count + Tab75.Rows.Count + 3), "00000000") 'Formata o Tamanho do Arquivo
                ' The filler assumes the prefix written so far is 30 characters long. With at most
                ' six 10-character entries, 125 - (30 + 60) still leaves 35 spaces, so the space
                ' count never goes negative.
                Reg = Reg + TreeList.Trim + Space(125 - (30 + TreeList.Trim.Length))
                ' A fixed "1" closes the 90 line.
                Reg = Reg + "1"
                System.IO.File.AppendAllText(ArquivoSaida, Reg + vbNewLine, System.Text.Encoding.ASCII)
                ' The completion message appears only in normal mode. Background callers get no
                ' dialog.
                MsgBox("Processamento Concluído!", MsgBoxStyle.Exclamation, "MENSAGEM")
            End If
        Catch ex As Exception
            ' Any failure, including a CDate parse error or a file write error, comes out as a new
            ' Exception. Only the original message text is kept, behind a "Mensagem: " prefix, and
            ' no inner exception is attached.
            Throw New Exception("Mensagem: " & ex.Message)
        Finally
            ' This runs on success, on the rethrow and on the Exit Sub after a failed delete.
            Conn.Close()
            Conn.Dispose()
        End Try
    End Sub

End Class
