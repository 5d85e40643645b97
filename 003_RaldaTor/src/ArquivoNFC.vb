' Loads and lists electronic invoice records from the RFDNFC and RFDNFCItem tables, and builds the
' WinForms combo lists and grid columns used to show them. Every data method goes through one
' shared OleDb connection and command: it opens DB if it is closed, puts concatenated SQL into
' cmd.CommandText, reads the rows, and closes DB in its Finally block. PopulaDadosGeralNF needs
' CNPJCPFEmitente, Serie and NumeroNFE set beforehand. It fills the public header fields, adds a
' TabItens table to the caller's DataSet and loads ConteudoXML. CriaColunasDataGridItens names its
' columns after the TabItens columns so a grid bound to that table shows them.
#Region " Imports "

Imports System.Data
Imports System.Data.OleDb

Imports TORROREXFuncoes.TORROREXMonitorFuncoes


#End Region

''' <summary>
''' An instance keeps one note's header values in public string fields between calls. Every call
''' overwrites SQL, cmd.CommandText and RS, so calls on the same instance must not run at the same
''' time.
''' </summary>
Public Class ArquivoNFC

#Region " Atributos "

    ''' <summary>
    ''' Helper instance that supplies aspas for building SQL literals, ParseCharXML for text fields,
    ''' the PIS/COFINS combo builders and ARCHIVE_XMLNFC.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Public so callers can reach the connection. Its connection string is set in the constructor,
    ''' and each method opens it only for the length of its own query.
    ''' </summary>
    Public DB As New System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' Bound to DB in the constructor and reused by every query. PopulaDadosGeralNF also passes it
    ''' to Funcoes.ARCHIVE_XMLNFC.
    ''' </summary>
    Private cmd As New OleDbCommand
    Dim objTran As OleDbTransaction
    ''' <summary>
    ''' PopulaGridNotasNova declares locals with the same names as these fields, so its fills never
    ''' go through these instances.
    ''' </summary>
    Private DataSet As New DataSet
    Private dtAdapter As New OleDbDataAdapter
    ''' <summary>
    ''' Shared reader. PopulaDadosGeralNF closes it before it reuses cmd for the item query, because
    ''' the connection is not given a second reader while one is open.
    ''' </summary>
    Private RS As OleDb.OleDbDataReader
    Private SQL As String

    ''' <summary>
    ''' Header fields hold text. The monetary ones are formatted with two decimals using the current
    ''' culture's decimal separator, ready for display.
    ''' </summary>
    Public CaixaEntrada As String = ""
    ''' <summary>
    ''' CNPJCPFEmitente, Serie and NumeroNFE are the key PopulaDadosGeralNF searches by. After a
    ''' successful read, NumeroNFE is replaced by the value stored in the row.
    ''' </summary>
    Public CNPJCPFEmitente As String = ""
    Public Serie As String = ""
    Public NumeroNFE As String = ""
    Public TipoEmissao As String = ""
    Public DataEmissao As String = ""
    ''' <summary>
    ''' Set by PopulaDadosGeralNF from the 'X' markers in the TipoEntrada and TipoSaida columns. At
    ''' most one of the two is True after a load.
    ''' </summary>
    Public TipoEntrada As Boolean = False
    Public TipoSaida As Boolean = False
    Public ChaveAcessoNFE As String = ""
    Public Status As String = ""
    Public NaturezaOperacao As String = ""
    Public CnpjCpf As String = ""
    Public RazaoSocial As String = ""
    Public BaseICMS As String = ""
    Public ValorICMS As String = ""
    Public TotalProduto As String = ""
    Public ValorFrete As String = ""
    Public ValorSeguro As String = ""
    Public ValorOutras As String = ""
    Public Desconto As String = ""
    Public TotalPIS As String = ""
    Public TotalCOFINS As String = ""
    Public TotalServicos As String = ""
    Public ValorISS As String = ""
    Public TotalPISServicos As String = ""
    Public TotalCOFINSServicos As String = ""
    Public vTotTrib As String = ""
    Public vICMSDeson As String = ""
    Public ValorTotal As String = ""
    Public CnpjCpfAutXML As String = ""
    Public DataHoraImpSPED As String = ""
    Public UsuarioImpSPED As String = ""
    Public Endereco As String = ""
    Public Nro As String = ""
    Public Complemento As String = ""
    Public Bairro As String = ""
    Public CodigoCidade As String = ""
    Public Cidade As String = ""
    Public UF As String = ""
    Public CEP As String = ""
    Public EmitenteTransp As String = ""
    Public DestinatarioTransp As String = ""
    Public TerceirosTransp As String = ""
    Public SemFreteTransp As String = ""
    Public FinalidadeNFE As String = ""
    Public CodObsFisco As String = ""
    Public ObsFisco As String = ""
    Public ObsContribuinte As String = ""
    Public IndicadorPagto As String = ""
    Public NFEReferenciada As String = ""
    Public VersaoNF As String = ""
    Public AmbienteSubmetido As String = ""
    Public DataHoraEnvio As String = ""
    Public CodigoResposta As String = ""
    Public MensagemResposta As String = ""
    Public ProtocoloSefaz As String = ""
    Public DataHoraContingencia As String = ""
    Public Microcomputador As String = ""
    Public DataHoraGravacao As String = ""
    Public DataHoraConsultaEventoRobo As String = ""
    Public DataHoraContabil As String = ""

    ''' <summary>
    ''' Filled during PopulaDadosGeralNF by Funcoes.ARCHIVE_XMLNFC. If non-empty content lacks an
    ''' XML declaration, one is prepended.
    ''' </summary>
    Public ConteudoXML As String = ""

#End Region

    ''' <summary>
    ''' Only configures the connection and command; nothing is opened here.
    ''' </summary>
    Public Sub New()
        DB.ConnectionString = My.Settings.ConnectionStringDB
        cmd.Connection = DB
    End Sub

    Public Sub PopulaComboNserieNFC(ByRef combobox As System.Windows.Forms.ToolStripComboBox, caixaentrada As String)

        ' Cleared before the Try, so the old items are gone even when the query fails.
        combobox.Items.Clear()

        Try

            ' Opening only when closed lets the method run whatever state the caller left DB in.
            ' The Finally block closes it again either way.
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select distinct Serie"
            SQL += " from RFDNFC with (nolock) "
            SQL += " where CaixaEntrada = " & Funcoes.aspas(caixaentrada)
            SQL += " order by Serie"

            cmd.CommandText = SQL

            RS = cmd.ExecuteReader

            combobox.Items.Add("<todos>")
            While RS.Read
                ' Trimmed so padded values from the column display and compare without trailing
                ' spaces.
                combobox.Items.Add(RS("Serie").ToString.Trim)
            End While

            ' Closed inside the Try. On an exception the reader is left as is and only the
            ' connection is closed in Finally.
            RS.Close()

        Catch ex As OleDb.OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox("Mensagem do Processamento: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Binds four purpose options with values "1" to "4" to the ComboBox. It returns True once
    ''' binding completes, and any exception from ComboItem propagates to the caller instead of
    ''' producing False.
    ''' </summary>
    Public Function CriaComboFinalidadeNFE(ByRef combo As System.Windows.Forms.ComboBox) As Boolean
        CriaComboFinalidadeNFE = False
        Dim combox As New TORROREXFuncoes.ComboItem
        combox.add("Normal", "1")
        combox.add("Complementar", "2")
        combox.add("Ajuste", "3")
        combox.add("Normal Sem Calc.Autom.", "4")
        combox.Bind(combo)
        CriaComboFinalidadeNFE = True
    End Function

    ''' <summary>
    ''' Builds a filtered query over RFDNFC for one caixa entrada and binds the grid to the result
    ''' as table "Tabela". The filters are status, an emission date range, optional series or note
    ''' numbers, and optional product codes. Failures are rethrown as System.Exception carrying a
    ''' prefixed message.
    ''' </summary>
    Public Sub PopulaGridNotasNova(ByRef DataGridView1 As DataGridView, Status As String, SerieEspecifico As String, NumeroEspecifico As String, MySettingsCaixaEntradaCorrente As String, DataInicio As String, DataFinal As String, Optional FiltroProdEfetivado As String = "")

        Try

            ' The data source is detached first because a DataGridView refuses Rows.Clear while
            ' bound. The columns are cleared so the grid regenerates them from this query's
            ' result.
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            DataGridView1.Columns.Clear()

            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select "
            SQL += "e.Serie,"
            SQL += "e.NumeroNFE,"
            SQL += "e.DataEmissao,"
            SQL += "e.ValorTotal,"
            SQL += "e.ChaveAcessoNFE,"
            SQL += "e.CnpjCpf,"
            SQL += "e.RazaoSocial,"
            SQL += "e.Status,"
            ' Yields 'E' only when TipoEntrada is 'X'. Every other value, including NULL, is
            ' reported as 'S'.
            SQL += "EntradaSaida = case when e.TipoEntrada = 'X' then 'E' else 'S' end,"
            SQL += "e.DataHoraEnvio,"
            SQL += "e.UF,"
            SQL += "e.CodigoResposta,"
            SQL += "e.MensagemResposta,"
            SQL += "e.ProtocoloSefaz,"
            SQL += "e.CNPJCPFEmitente,"
            SQL += "e.DataHoraGravacao,"
            SQL += "e.Microcomputador,"
            SQL += "e.DataHoraConsultaEventoRobo,"
            SQL += "e.DataHoraConsultaEventoManual,"
            SQL += "e.DataHoraImpSPED,"
            SQL += "e.UsuarioImpSPED,"
            SQL += "e.DataHoraUltimaExclusao,"
            ' The user name comes from a left join, so notes with no matching user are still
            ' listed. The len(rtrim(u.cpf))>0 condition stops users with a blank cpf from matching
            ' notes whose UsuarioImpSPED is blank.
            SQL += "IdentificaoUsuarioImpSPED = u.nome,"
            ' Correlated count of RFDNFCEVE rows for the same caixa entrada and access key. Notes
            ' with no events show 0.
            SQL += "QtdeEventos = (select count(*) from RFDNFCEVE v with (nolock) where v.CaixaEntrada = e.CaixaEntrada and v.ChaveAcessoNFC = e.ChaveAcessoNFE),"
            SQL += "e.CnpjCpfAutXML,"
            SQL += "e.DataHoraContabil"
            SQL += " from RFDNFC e with (nolock) "
            SQL += " left join Usuario u with (NOLOCK) on (u.cpf=e.UsuarioImpSPED) and len(rtrim(u.cpf))>0 "
            SQL += " where e.CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)

            ' Only the exact string "<" leaves out the status filter. Any other value, including
            ' an empty string, is matched by equality.
            If Status <> "<" Then SQL += " and e.Status = " & Funcoes.aspas(Status)

            ' CDate parses the input with the current culture, and the value is then rewritten as
            ' year/month/day text. Both bounds are inclusive comparisons.
            SQL += " and e.DataEmissao >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
            SQL += " and e.DataEmissao <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd"))

            ' Series and number filters apply only when at least one of them is non-blank.
            If SerieEspecifico.Trim.Length <> 0 Or NumeroEspecifico.Trim.Length <> 0 Then

                If SerieEspecifico.Trim.Length <> 0 Then
                    SQL += " and e.Serie     = " & Funcoes.aspas(SerieEspecifico.Trim)
                End If

                If NumeroEspecifico.Trim.Length <> 0 Then
                    ' The number field may hold a comma-separated list. A single entry goes
                    ' through Val and is compared by equality, so "00123" becomes 123, and text
                    ' that is not numeric becomes 0.
                    Dim VetorrNumeroNFC() As String = NumeroEspecifico.Trim.Split(",")
                    If VetorrNumeroNFC.Count = 1 Then
                        SQL += " and e.NumeroNFE  = " & Val(NumeroEspecifico.Trim)
                    Else
                        Dim NumeroNFEIN As String = ""
                        For i = 0 To VetorrNumeroNFC.Count - 1
                            ' Entries whose Val is 0 are dropped. For example, "10, 0, x, 15"
                            ' becomes "10,15,", which the next step trims to IN (10,15). If every
                            ' entry drops out, no number filter is added at all.
                            If Val(VetorrNumeroNFC(i).Trim) <> 0 Then
                                NumeroNFEIN += Val(VetorrNumeroNFC(i).Trim) & ","
                            End If
                        Next
                        If NumeroNFEIN.Trim.Length <> 0 Then
                            ' Removes the trailing comma left by the loop.
                            NumeroNFEIN = Mid(NumeroNFEIN, 1, Len(NumeroNFEIN) - 1)
                            SQL += " and e.NumeroNFE IN (" & NumeroNFEIN & ")"
                        End If
                    End If
                End If

                ' A series given without a number also limits the results to notes whose
                ' CNPJCPFEmitente equals the current caixa entrada value.
                If SerieEspecifico.Trim.Length <> 0 And NumeroEspecifico.Trim.Length = 0 Then
                    SQL += " and e.CNPJCPFEmitente = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
                End If

            End If

            ' Keeps only notes that have at least one item matching the product filter on
            ' CodigoProduto, EAN or EANTrib.
            If FiltroProdEfetivado.Trim.Length <> 0 Then

                SQL += " and exists (select 1 from RFDNFCitem i with (nolock)"
                SQL += " where i.CaixaEntrada = e.CaixaEntrada"
                SQL += " and i.CNPJCPFEmitente = e.CNPJCPFEmitente"
                SQL += " and i.serie = e.serie"
                SQL += " and i.NumeroNFE = e.NumeroNFE"

                If FiltroProdEfetivado.Trim.Length <> 0 Then

                    Dim VetorrNumeroNFC() As String = FiltroProdEfetivado.Trim.Split(",")

                    If VetorrNumeroNFC.Count = 1 Then
                        ' isnull makes a NULL CodigoProduto compare as an empty string, so the
                        ' equality still evaluates for those rows.
                        SQL += " and (isnull(i.CodigoProduto, '')  = " & Funcoes.aspas(FiltroProdEfetivado.Trim)
                        SQL += " or i.EAN = " & Funcoes.aspas(FiltroProdEfetivado.Trim)
                        SQL += " or i.EANTrib = " & Funcoes.aspas(FiltroProdEfetivado.Trim)
                        SQL += ") "
                    Else
                        Dim NumeroNFEIN As String = ""
                        For i = 0 To VetorrNumeroNFC.Count - 1
                            ' Only entries whose Val is nonzero are kept, but each one is quoted
                            ' as its trimmed original text. For example, "789, ABC, 0012" keeps
                            ' '789' and '0012' and drops ABC.
                            If Val(VetorrNumeroNFC(i).Trim) <> 0 Then
                                NumeroNFEIN += Funcoes.aspas(VetorrNumeroNFC(i).Trim) & ","
                            End If
                        Next
                        ' If no entry survives, no code condition is added. The exists clause then
                        ' only requires the note to have some item.
                        If NumeroNFEIN.Trim.Length <> 0 Then
                            NumeroNFEIN = Mid(NumeroNFEIN, 1, Len(NumeroNFEIN) - 1)
                            SQL += " and (isnull(i.CodigoProduto, '') IN (" & NumeroNFEIN & ")"
                            SQL += " or i.EAN IN (" & NumeroNFEIN & ")"
                            SQL += " or i.EANTrib IN (" & NumeroNFEIN & "))"
                        End If
                    End If

                End If

                ' Closes the exists subquery opened above.
                SQL += ")"

            End If

            ' Results are sorted by note number, ascending.
            SQL += " order by e.numeroNFE"

            cmd.CommandText = SQL

            ' A fresh DataSet and adapter on each call, so earlier results are never appended to.
            Dim DataSet As New DataSet
            Dim dtAdapter As New OleDbDataAdapter

            dtAdapter.SelectCommand = cmd

            ' Fill runs on the already open connection. The filled DataSet stays usable after
            ' Finally closes DB, so the grid keeps its rows.
            dtAdapter.Fill(DataSet, "Tabela")

            DataGridView1.DataSource = DataSet
            DataGridView1.DataMember = "Tabela"

        Catch ex As OleDb.OleDbException
            ' Only the message text is carried over. Callers receive a plain System.Exception with
            ' no inner exception.
            Throw New System.Exception("Aviso do Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New System.Exception("Mensagem do Processamento: " & ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the item grid's columns in a fixed order. Each column's Name and DataPropertyName
    ''' match a TabItens column from PopulaDadosGeralNF, so binding that table fills them. NFP
    ''' decides whether the BaseCalculoICMS column is added, and NFP and ExecutandoRaldaTor are also
    ''' passed to CriaComboTributacaoICMS.
    ''' </summary>
    Public Sub CriaColunasDataGridItens(ByRef DataGridItens As DataGridView, ByVal NFP As Boolean, ExecutandoRaldaTor As Boolean)

        DataGridItens.DataSource = Nothing
        DataGridItens.Rows.Clear()
        DataGridItens.Columns.Clear()

        ' Combo column with the values "P" and "S". Its DisplayMember and ValueMember name the
        ' getText and getValue members of the ComboItem entries bound to it.
        Dim ComboGridTipoItem As New System.Windows.Forms.DataGridViewComboBoxColumn
        Dim combox As New TORROREXFuncoes.ComboItem
        combox.add("Produto", "P")
        combox.add("Serviço", "S")
        combox.BindComboBoxCell(ComboGridTipoItem)
        ComboGridTipoItem.Name = "TipoItem"
        ComboGridTipoItem.HeaderText = "(*) Tipo Item"
        ComboGridTipoItem.DisplayMember = "getText"
        ComboGridTipoItem.ValueMember = "getValue"
        ComboGridTipoItem.DataPropertyName = "TipoItem"
        DataGridItens.Columns.Add(ComboGridTipoItem)
        DataGridItens.Columns("TipoItem").DataPropertyName = "TipoItem"

        DataGridItens.Columns.Add("CodigoProduto", "Codigo")
        DataGridItens.Columns("CodigoProduto").DataPropertyName = "CodigoProduto"

        DataGridItens.Columns.Add("EAN", "EAN/GTIN")
        DataGridItens.Columns("EAN").DataPropertyName = "EAN"

        DataGridItens.Columns.Add("EANTrib", "EAN Trib")
        DataGridItens.Columns("EANTrib").DataPropertyName = "EANTrib"

        DataGridItens.Columns.Add("CEST", "CEST")
        DataGridItens.Columns("CEST").DataPropertyName = "CEST"

        DataGridItens.Columns.Add("NCM", "NCM")
        DataGridItens.Columns("NCM").DataPropertyName = "NCM"

        DataGridItens.Columns.Add("Descricao", "(*) Descrição do Item")
        DataGridItens.Columns("Descricao").DataPropertyName = "Descricao"

        DataGridItens.Columns.Add("Unidade", "(*) Unidade")
        DataGridItens.Columns("Unidade").DataPropertyName = "Unidade"

        DataGridItens.Columns.Add("Qtde", "(*) Qtde")
        DataGridItens.Columns("Qtde").DataPropertyName = "Qtde"

        DataGridItens.Columns.Add("ValUni", "(*) Valor Unit.")
        DataGridItens.Columns("ValUni").DataPropertyName = "ValUni"

        DataGridItens.Columns.Add("ValTot", "Valor Total")
        DataGridItens.Columns("ValTot").DataPropertyName = "ValTot"

        DataGridItens.Columns.Add("CFOPItem", "CFOP")
        DataGridItens.Columns("CFOPItem").DataPropertyName = "CFOPItem"

        Dim ComboGridOrigemMercadoria As New System.Windows.Forms.DataGridViewComboBoxColumn
        ' Nothing is passed for the ComboBox, so CriaComboOrigemMercadoria binds its list to this
        ' grid column.
        CriaComboOrigemMercadoria(ComboGridOrigemMercadoria, Nothing)
        ComboGridOrigemMercadoria.Name = "OrigemMercadoria"
        ComboGridOrigemMercadoria.HeaderText = "(*) Origem Mercadoria"
        ComboGridOrigemMercadoria.DisplayMember = "getText"
        ComboGridOrigemMercadoria.ValueMember = "getValue"
        ComboGridOrigemMercadoria.DataPropertyName = "OrigemMercadoria"
        DataGridItens.Columns.Add(ComboGridOrigemMercadoria)
        DataGridItens.Columns("OrigemMercadoria").DataPropertyName = "OrigemMercadoria"

        Dim ComboGridTributacao As New System.Windows.Forms.DataGridViewComboBoxColumn
        CriaComboTributacaoICMS(ComboGridTributacao, Nothing, NFP, ExecutandoRaldaTor)
        ComboGridTributacao.Name = "Tributacao"
        ComboGridTributacao.HeaderText = "(*) Tributacao"
        ComboGridTributacao.DisplayMember = "getText"
        ComboGridTributacao.ValueMember = "getValue"
        ComboGridTributacao.DataPropertyName = "Tributacao"
        DataGridItens.Columns.Add(ComboGridTributacao)
        DataGridItens.Columns("Tributacao").DataPropertyName = "Tributacao"

        ' With NFP True this column is not created, even though TabItens still carries a
        ' BaseCalculoICMS column.
        If NFP = False Then
            DataGridItens.Columns.Add("BaseCalculoICMS", "(*) Modalidade Base Calculo ICMS")
            DataGridItens.Columns("BaseCalculoICMS").DataPropertyName = "BaseCalculoICMS"
        End If

        DataGridItens.Columns.Add("ICMS", "(*) % ICMS")
        DataGridItens.Columns("ICMS").DataPropertyName = "ICMS"

        ' AliqIVA, ICMSSubs, the two ST reduction columns, the two ST value columns and
        ' SitTribISSQN have no matching column in TabItens, so they stay empty when the grid is
        ' bound to that table.
        DataGridItens.Columns.Add("AliqIVA", "% IVA")
        DataGridItens.Columns("AliqIVA").DataPropertyName = "AliqIVA"

        DataGridItens.Columns.Add("ICMSSubs", "% ICMS Subst")
        DataGridItens.Columns("ICMSSubs").DataPropertyName = "ICMSSubs"

        DataGridItens.Columns.Add("ReducaoBaseICMS", "% Red.ICMS")
        DataGridItens.Columns("ReducaoBaseICMS").DataPropertyName = "ReducaoBaseICMS"

        DataGridItens.Columns.Add("ReducaoBaseICMSSubs", "% Red.ICMS Subst")
        DataGridItens.Columns("ReducaoBaseICMSSubs").DataPropertyName = "ReducaoBaseICMSSubs"

        DataGridItens.Columns.Add("ValorBaseICMS", "Valor Base ICMS")
        DataGridItens.Columns("ValorBaseICMS").DataPropertyName = "ValorBaseICMS"

        DataGridItens.Columns.Add("ValorICMS", "Valor ICMS")
        DataGridItens.Columns("ValorICMS").DataPropertyName = "ValorICMS"

        DataGridItens.Columns.Add("ValorBaseICMSSubs", "Valor Base ICMS Subst")
        DataGridItens.Columns("ValorBaseICMSSubs").DataPropertyName = "ValorBaseICMSSubs"

        DataGridItens.Columns.Add("ValorICMSSubs", "Valor ICMS Subst")
        DataGridItens.Columns("ValorICMSSubs").DataPropertyName = "ValorICMSSubs"

        DataGridItens.Columns.Add("AliqCredICMSSimplesNac", "% Cred.ICMS SNac")
        DataGridItens.Columns("AliqCredICMSSimplesNac").DataPropertyName = "AliqCredICMSSimplesNac"

        DataGridItens.Columns.Add("ValorCredICMSSimplesNac", "Val. Cred.ICMS SNac")
        DataGridItens.Columns("ValorCredICMSSimplesNac").DataPropertyName = "ValorCredICMSSimplesNac"

        Dim ComboGridPis As New System.Windows.Forms.DataGridViewComboBoxColumn
        ' The PIS and COFINS lists come from the shared Funcoes builders rather than from this
        ' class. They take the same arguments and are bound the same way.
        Funcoes.CriaComboTributacaoPIS(ComboGridPis, Nothing, Nothing, "T")
        ComboGridPis.Name = "TributacaoPIS"
        ComboGridPis.HeaderText = "(*) Tributação PIS"
        ComboGridPis.DisplayMember = "getText"
        ComboGridPis.ValueMember = "getValue"
        ComboGridPis.DataPropertyName = "TributacaoPIS"
        DataGridItens.Columns.Add(ComboGridPis)
        DataGridItens.Columns("TributacaoPIS").DataPropertyName = "TributacaoPIS"

        DataGridItens.Columns.Add("vBCPis", "Valor Base PIS")
        DataGridItens.Columns("vBCPis").DataPropertyName = "vBCPis"

        DataGridItens.Columns.Add("PIS", "% PIS")
        DataGridItens.Columns("PIS").DataPropertyName = "PIS"

        DataGridItens.Columns.Add("ValorPIS", "Valor do PIS")
        DataGridItens.Columns("ValorPIS").DataPropertyName = "ValorPIS"

        Dim ComboGridCofins As New System.Windows.Forms.DataGridViewComboBoxColumn
        Funcoes.CriaComboTributacaoCOFINS(ComboGridCofins, Nothing, Nothing, "T")
        ComboGridCofins.Name = "TributacaoCOFINS"
        ComboGridCofins.HeaderText = "(*) Tributação COFINS"
        ComboGridCofins.DisplayMember = "getText"
        ComboGridCofins.ValueMember = "getValue"
        ComboGridCofins.DataPropertyName = "TributacaoCOFINS"
        DataGridItens.Columns.Add(ComboGridCofins)
        DataGridItens.Columns("TributacaoCOFINS").DataPropertyName = "TributacaoCOFINS"

        DataGridItens.Columns.Add("vBCCofins", "Valor Base COFINS")
        DataGridItens.Columns("vBCCofins").DataPropertyName = "vBCCofins"

        DataGridItens.Columns.Add("COFINS", "% COFINS")
        DataGridItens.Columns("COFINS").DataPropertyName = "COFINS"

        DataGridItens.Columns.Add("ValorCOFINS", "Valor do COFINS")
        DataGridItens.Columns("ValorCOFINS").DataPropertyName = "ValorCOFINS"

        DataGridItens.Columns.Add("ISS", "% ISS")
        DataGridItens.Columns("ISS").DataPropertyName = "ISS"

        DataGridItens.Columns.Add("ValorISS", "Valor ISS")
        DataGridItens.Columns("ValorISS").DataPropertyName = "ValorISS"

        ' The header tells the user which codes the free-text field accepts. The column is a plain
        ' text column, not a combo.
        DataGridItens.Columns.Add("SitTribISSQN", "Sit. Trib. ISS (N/R/S/I)")
        DataGridItens.Columns("SitTribISSQN").DataPropertyName = "SitTribISSQN"

        DataGridItens.Columns.Add("CodigoServicoISS", "Codigo Serviço")
        DataGridItens.Columns("CodigoServicoISS").DataPropertyName = "CodigoServicoISS"

        DataGridItens.Columns.Add("ValorFreteItem", "Valor Frete")
        DataGridItens.Columns("ValorFreteItem").DataPropertyName = "ValorFreteItem"

        DataGridItens.Columns.Add("ValorSeguroItem", "Valor Seguro")
        DataGridItens.Columns("ValorSeguroItem").DataPropertyName = "ValorSeguroItem"

        DataGridItens.Columns.Add("ValorOutrasItem", "Valor Outras")
        DataGridItens.Columns("ValorOutrasItem").DataPropertyName = "ValorOutrasItem"

        DataGridItens.Columns.Add("DescontoItem", "Valor Desconto")
        DataGridItens.Columns("DescontoItem").DataPropertyName = "DescontoItem"

        DataGridItens.Columns.Add("infAdProd", "Inf. Adicionais Produto (integração)")
        DataGridItens.Columns("infAdProd").DataPropertyName = "infAdProd"

        DataGridItens.Columns.Add("indTot", "Indicator Totalização")
        DataGridItens.Columns("indTot").DataPropertyName = "indTot"

        DataGridItens.Columns.Add("vTotTrib", "Lei Federal 12741")
        DataGridItens.Columns("vTotTrib").DataPropertyName = "vTotTrib"

        DataGridItens.Columns.Add("vBCFCP", "Valor Base ICMS FCP")
        DataGridItens.Columns("vBCFCP").DataPropertyName = "vBCFCP"

        DataGridItens.Columns.Add("vBCFCPST", "Valor Base ICMS ST FCP")
        DataGridItens.Columns("vBCFCPST").DataPropertyName = "vBCFCPST"

        DataGridItens.Columns.Add("pFCP", "% ICMS FCP")
        DataGridItens.Columns("pFCP").DataPropertyName = "pFCP"

        DataGridItens.Columns.Add("pFCPST", "% ICMS ST FCP")
        DataGridItens.Columns("pFCPST").DataPropertyName = "pFCPST"

        DataGridItens.Columns.Add("vFCP", "Valor ICMS FCP")
        DataGridItens.Columns("vFCP").DataPropertyName = "vFCP"

        DataGridItens.Columns.Add("vFCPST", "Valor ICMS ST FCP")
        DataGridItens.Columns("vFCPST").DataPropertyName = "vFCPST"

        DataGridItens.Columns.Add("vBCSTRet", "Valor da BC do ICMS ST retido")
        DataGridItens.Columns("vBCSTRet").DataPropertyName = "vBCSTRet"

        DataGridItens.Columns.Add("pST", "Alíquota suportada pelo Consumidor Final")
        DataGridItens.Columns("pST").DataPropertyName = "pST"

        DataGridItens.Columns.Add("vICMSSubstituto", "Valor do ICMS próprio do Substituto")
        DataGridItens.Columns("vICMSSubstituto").DataPropertyName = "vICMSSubstituto"

        DataGridItens.Columns.Add("vICMSSTRet", "Valor do ICMS ST retido")
        DataGridItens.Columns("vICMSSTRet").DataPropertyName = "vICMSSTRet"

        DataGridItens.Columns.Add("vBCFCPSTRet", "Valor Base ICMS ST FCP Retido")
        DataGridItens.Columns("vBCFCPSTRet").DataPropertyName = "vBCFCPSTRet"

        DataGridItens.Columns.Add("pFCPSTRet", "% ICMS ST FCP Retido")
        DataGridItens.Columns("pFCPSTRet").DataPropertyName = "pFCPSTRet"

        DataGridItens.Columns.Add("vFCPSTRet", "Valor ICMS ST FCP Retido")
        DataGridItens.Columns("vFCPSTRet").DataPropertyName = "vFCPSTRet"

        ' Tributacao por Substituicao Tributaria (ST) 
        DataGridItens.Columns.Add("pRedBCEfet", "Percentual de redução da base de cálculo efetiva")
        DataGridItens.Columns("pRedBCEfet").DataPropertyName = "pRedBCEfet"

        DataGridItens.Columns.Add("vBCEfet", "Valor da base de cálculo efetiva")
        DataGridItens.Columns("vBCEfet").DataPropertyName = "vBCEfet"

        DataGridItens.Columns.Add("pICMSEfet", "Alíquota do ICMS efetiva")
        DataGridItens.Columns("pICMSEfet").DataPropertyName = "pICMSEfet"

        DataGridItens.Columns.Add("vICMSEfet", "Valor do ICMS efetivo")
        DataGridItens.Columns("vICMSEfet").DataPropertyName = "vICMSEfet"

    End Sub

    ''' <summary>
    ''' Reads the RFDNFC row keyed by caixa entrada, CNPJCPFEmitente, NumeroNFE and Serie, copies it
    ''' into the public fields, then builds TabItens from its RFDNFCItem rows and adds that table to
    ''' DataSetItens. If no row matches, the fields, the DataSet and ConteudoXML are left untouched.
    ''' </summary>
    Public Sub PopulaDadosGeralNF(ByRef DataSetItens As DataSet, MySettingsCaixaEntradaCorrente As String)

        Dim Item As DataRow
        ' Passed as False to every ParseCharXML call in this method.
        Dim Websefaz As Boolean = False

        Try


            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select n1.* "
            SQL += " from RFDNFC n1"
            SQL += " where n1.CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
            SQL += " and  n1.CNPJCPFEmitente  = " & Funcoes.aspas(CNPJCPFEmitente)
            ' The number goes through Val, so "00123" queries 123, and a value that is not numeric
            ' queries 0.
            SQL += " and n1.NumeroNFE  = " & Val(NumeroNFE)
            SQL += " and n1.Serie = " & Funcoes.aspas(Serie)

            cmd.CommandText = SQL

            RS = cmd.ExecuteReader

            If RS.Read Then

                ChaveAcessoNFE = RS("ChaveAcessoNFE").ToString.Trim

                ' The "/" in the pattern is replaced by the current culture's date separator.
                DataEmissao = Format(RS("DataEmissao"), "dd/MM/yyyy")

                ' Entry takes precedence when both columns are marked. Both flags are cleared
                ' first, so values from an earlier load do not carry over.
                TipoEntrada = False
                TipoSaida = False
                If RS("TipoEntrada").ToString.Trim = "X" Then
                    TipoEntrada = True
                ElseIf RS("TipoSaida").ToString.Trim = "X" Then
                    TipoSaida = True
                End If

                ' Natureza is upper-cased before ParseCharXML, unlike the other text fields, which
                ' keep their stored case.
                NaturezaOperacao = Funcoes.ParseCharXML(RS("NaturezaOperacao").ToString.Trim.ToUpper, Websefaz)
                EmitenteTransp = RS("EmitenteTransp").ToString.Trim
                CnpjCpf = Funcoes.ParseCharXML(RS("CnpjCpf").ToString.Trim, Websefaz)
                RazaoSocial = Funcoes.ParseCharXML(RS("RazaoSocial").ToString.Trim, Websefaz)
                Endereco = Funcoes.ParseCharXML(RS("Endereco").ToString.Trim, Websefaz)
                Nro = Funcoes.ParseCharXML(RS("Nro").ToString.Trim, Websefaz)
                Bairro = Funcoes.ParseCharXML(RS("Bairro").ToString.Trim, Websefaz)
                Cidade = Funcoes.ParseCharXML(RS("Cidade").ToString.Trim, Websefaz)
                CEP = Funcoes.ParseCharXML(RS("CEP").ToString.Trim, Websefaz)
                UF = Funcoes.ParseCharXML(RS("UF").ToString.Trim, Websefaz)

                ' These totals are formatted straight from the field value with at least one
                ' integer digit and two decimals.
                BaseICMS = Format(RS("BaseICMS"), "###########0.00")
                ValorICMS = Format(RS("ValorICMS"), "###########0.00")
                TotalProduto = Format(RS("TotalProduto"), "###########0.00")
                ValorFrete = Format(RS("ValorFrete"), "###########0.00")
                ValorSeguro = Format(RS("ValorSeguro"), "###########0.00")
                ValorOutras = Format(RS("ValorOutras"), "###########0.00")
                Desconto = Format(RS("Desconto"), "###########0.00")
                ValorTotal = Format(RS("ValorTotal"), "###########0.00")
                TotalServicos = Format(RS("TotalServicos"), "###########0.00")
                ValorISS = Format(RS("ValorISS"), "###########0.00")

                ObsFisco = Funcoes.ParseCharXML(RS("ObsFisco").ToString.Trim, Websefaz)
                CodObsFisco = Funcoes.ParseCharXML(RS("CodObsFisco").ToString.Trim, Websefaz)
                ObsContribuinte = Funcoes.ParseCharXML(RS("ObsContribuinte").ToString.Trim, Websefaz)
                ' Replaced by the stored, trimmed value, which the item query below uses without
                ' quotes.
                NumeroNFE = RS("NumeroNFE").ToString.Trim
                CodigoCidade = Funcoes.ParseCharXML(RS("CodigoCidade").ToString.Trim, Websefaz)
                Complemento = Funcoes.ParseCharXML(RS("Complemento").ToString.Trim, Websefaz)
                NFEReferenciada = Funcoes.ParseCharXML(RS("NFEReferenciada").ToString.Trim, Websefaz)
                IndicadorPagto = Funcoes.ParseCharXML(RS("IndicadorPagto").ToString.Trim, Websefaz)
                FinalidadeNFE = Funcoes.ParseCharXML(RS("FinalidadeNFE").ToString.Trim, Websefaz)

                ' The comma is swapped for a period because Val only reads "." as the decimal
                ' point. For example, "12,5" becomes "12.5", Val gives 12.5, and the result is
                ' formatted with two decimals. An empty or NULL field gives 0.
                TotalPIS = Format(Val(RS("TotalPIS").ToString.Replace(",", ".")), "###########0.00")
                TotalCOFINS = Format(Val(RS("TotalCOFINS").ToString.Replace(",", ".")), "###########0.00")
                TotalPISServicos = Format(Val(RS("TotalPISServicos").ToString.Replace(",", ".")), "###########0.00")
                TotalCOFINSServicos = Format(Val(RS("TotalCOFINSServicos").ToString.Replace(",", ".")), "###########0.00")
                vTotTrib = Format(Val(RS("vTotTrib").ToString.Replace(",", ".")), "###########0.00")

                ' Must be closed before cmd runs the item query on the same connection.
                RS.Close()

                ' Columns added by name only, so each one holds strings. The names match the
                ' grid's DataPropertyNames from CriaColunasDataGridItens.
                Dim TabItens As New DataTable("TabItens")

                TabItens.Columns.Add("TipoItem")
                TabItens.Columns.Add("CodigoProduto")
                TabItens.Columns.Add("EAN")
                TabItens.Columns.Add("EANTrib")
                TabItens.Columns.Add("CEST")
                TabItens.Columns.Add("NCM")
                TabItens.Columns.Add("Descricao")
                TabItens.Columns.Add("Qtde")
                TabItens.Columns.Add("Unidade")
                TabItens.Columns.Add("ValUni")
                TabItens.Columns.Add("ValTot")
                TabItens.Columns.Add("CFOPItem")
                TabItens.Columns.Add("OrigemMercadoria")
                TabItens.Columns.Add("Tributacao")
                TabItens.Columns.Add("BaseCalculoICMS")
                TabItens.Columns.Add("ICMS")
                TabItens.Columns.Add("ReducaoBaseICMS")
                TabItens.Columns.Add("ValorBaseICMS")
                TabItens.Columns.Add("ValorICMS")
                TabItens.Columns.Add("AliqCredICMSSimplesNac")
                TabItens.Columns.Add("ValorCredICMSSimplesNac")
                TabItens.Columns.Add("TributacaoPIS")
                TabItens.Columns.Add("PIS")
                TabItens.Columns.Add("vBCPis")
                TabItens.Columns.Add("ValorPIS")
                TabItens.Columns.Add("TributacaoCOFINS")
                TabItens.Columns.Add("COFINS")
                TabItens.Columns.Add("vBCCofins")
                TabItens.Columns.Add("ValorCOFINS")
                TabItens.Columns.Add("ISS")
                TabItens.Columns.Add("ValorISS")
                TabItens.Columns.Add("CodigoServicoISS")
                TabItens.Columns.Add("infAdProd")
                TabItens.Columns.Add("ValorFreteItem")
                TabItens.Columns.Add("ValorSeguroItem")
                TabItens.Columns.Add("ValorOutrasItem")
                TabItens.Columns.Add("DescontoItem")
                TabItens.Columns.Add("indTot")
                TabItens.Columns.Add("vTotTrib")
                TabItens.Columns.Add("Sequencial")
                TabItens.Columns.Add("vBCFCPST")
                TabItens.Columns.Add("pFCPST")
                TabItens.Columns.Add("vFCPST")
                TabItens.Columns.Add("vBCFCP")
                TabItens.Columns.Add("pFCP")
                TabItens.Columns.Add("vFCP")
                TabItens.Columns.Add("vBCSTRet")
                TabItens.Columns.Add("pST")
                TabItens.Columns.Add("vICMSSubstituto")
                TabItens.Columns.Add("vICMSSTRet")
                TabItens.Columns.Add("vBCFCPSTRet")
                TabItens.Columns.Add("pFCPSTRet")
                TabItens.Columns.Add("vFCPSTRet")
                TabItens.Columns.Add("pRedBCEfet")
                TabItens.Columns.Add("vBCEfet")
                TabItens.Columns.Add("pICMSEfet")
                TabItens.Columns.Add("vICMSEfet")

                ' caso a linha de baixo tenha que ser alterada, lembrar de alterar também lá no evento no FORM
                SQL = "select i.* "
                SQL += " from RFDNFCItem i (nolock)"
                SQL += " where i.CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
                SQL += " and i.CNPJCPFEmitente = " & Funcoes.aspas(CNPJCPFEmitente)
                SQL += " and i.Serie  = " & Funcoes.aspas(Serie)
                ' NumeroNFE is inlined unquoted here; it now holds the value just read from
                ' RFDNFC.
                SQL += " and i.NumeroNFE   = " & NumeroNFE
                SQL += " order by i.Sequencial"


                cmd.CommandText = SQL
                RS = cmd.ExecuteReader
                While RS.Read

                    Item = TabItens.NewRow

                    Item("CodigoProduto") = Funcoes.ParseCharXML(RS("CodigoProduto").ToString.Trim, Websefaz)
                    Item("CodigoServicoISS") = Funcoes.ParseCharXML(RS("CodigoServicoISS").ToString.Trim, Websefaz)
                    ' Rates and amounts are normalized the same way as the header totals. PIS and
                    ' COFINS rates get four decimals, ICMS-related rates "#0.00", quantities four
                    ' decimals and unit values six decimals.
                    Item("COFINS") = Format(Val(RS("COFINS").ToString.Replace(",", ".")), "###########0.0000")
                    Item("DescontoItem") = Format(Val(RS("DescontoItem").ToString.Replace(",", ".")), "###########0.00")
                    Item("Descricao") = Funcoes.ParseCharXML(RS("Descricao").ToString.Trim, Websefaz)
                    Item("EAN") = Funcoes.ParseCharXML(RS("EAN").ToString.Trim, Websefaz)
                    Item("EANTrib") = Funcoes.ParseCharXML(RS("EANTrib").ToString.Trim, Websefaz)
                    Item("infAdProd") = Funcoes.ParseCharXML(RS("infAdProd").ToString.Trim, Websefaz)
                    Item("ISS") = Format(Val(RS("ISS").ToString.Replace(",", ".")), "###########0.00")
                    Item("CEST") = Funcoes.ParseCharXML(RS("CEST").ToString.Trim, Websefaz)
                    Item("NCM") = Funcoes.ParseCharXML(RS("NCM").ToString.Trim, Websefaz)
                    Item("OrigemMercadoria") = Funcoes.ParseCharXML(RS("OrigemMercadoria").ToString.Trim, Websefaz)
                    Item("PIS") = Format(Val(RS("PIS").ToString.Replace(",", ".")), "###########0.0000")
                    ' Qtde, ValTot and ValUni are formatted straight from the field value, without
                    ' the comma-to-period step.
                    Item("Qtde") = Format(RS("Qtde"), "######0.0000")
                    Item("ReducaoBaseICMS") = Format(Val(RS("ReducaoBaseICMS").ToString.Replace(",", ".")), "#0.00")
                    Item("TipoItem") = Funcoes.ParseCharXML(RS("TipoItem").ToString.Trim, Websefaz)
                    Item("Tributacao") = Funcoes.ParseCharXML(RS("Tributacao").ToString.Trim, Websefaz)
                    Item("TributacaoCOFINS") = Funcoes.ParseCharXML(RS("TributacaoCOFINS").ToString.Trim, Websefaz)
                    Item("TributacaoPIS") = Funcoes.ParseCharXML(RS("TributacaoPIS").ToString.Trim, Websefaz)
                    Item("Unidade") = Funcoes.ParseCharXML(RS("Unidade").ToString.Trim, Websefaz)
                    Item("CFOPItem") = Funcoes.ParseCharXML(RS("CFOPItem").ToString.Trim, Websefaz)
                    Item("AliqCredICMSSimplesNac") = Format(Val(RS("AliqCredICMSSimplesNac").ToString.Replace(",", ".")), "#0.00")
                    Item("BaseCalculoICMS") = RS("BaseCalculoICMS").ToString.Trim
                    Item("ICMS") = Format(Val(RS("ICMS").ToString.Trim.Replace(",", ".")), "#0.00")
                    Item("ValorBaseICMS") = Format(Val(RS("ValorBaseICMS").ToString.Replace(",", ".")), "###########0.00")
                    Item("ValorCOFINS") = Format(Val(RS("ValorCOFINS").ToString.Replace(",", ".")), "###########0.00")
                    Item("ValorCredICMSSimplesNac") = Format(Val(RS("ValorCredICMSSimplesNac").ToString.Replace(",", ".")), "###########0.00")
                    Item("ValorFreteItem") = Format(Val(RS("ValorFreteItem").ToString.Replace(",", ".")), "###########0.00")
                    Item("ValorICMS") = Format(Val(RS("ValorICMS").ToString.Replace(",", ".")), "###########0.00")
                    Item("ValorISS") = Format(Val(RS("ValorISS").ToString.Replace(",", ".")), "###########0.00")
                    Item("ValorOutrasItem") = Format(Val(RS("ValorOutrasItem").ToString.Replace(",", ".")), "###########0.00")
                    Item("ValorPIS") = Format(Val(RS("ValorPIS").ToString.Replace(",", ".")), "###########0.00")
                    Item("ValorSeguroItem") = Format(Val(RS("ValorSeguroItem").ToString.Replace(",", ".")), "###########0.00")
                    Item("ValTot") = Format(RS("ValTot"), "###########0.00")

                    Item("ValUni") = Format(RS("ValUni"), "##########0.000000")
                    ' A blank indTot defaults to "1", and any other value is kept trimmed.
                    Item("indTot") = IIf(RS("indTot").ToString.Trim.Length = 0, "1", RS("indTot").ToString.Trim)
                    Item("vTotTrib") = Format(Val(RS("vTotTrib").ToString.Replace(",", ".")), "###########0.00")

                    Item("Sequencial") = RS("Sequencial").ToString.Trim
                    ' The FCP and retained-ST fields are copied as trimmed raw text, without
                    ' numeric formatting.
                    Item("vBCFCPST") = RS("vBCFCPST").ToString.Trim
                    Item("pFCPST") = RS("pFCPST").ToString.Trim
                    Item("vFCPST") = RS("vFCPST").ToString.Trim
                    Item("vBCFCP") = RS("vBCFCP").ToString.Trim
                    Item("pFCP") = RS("pFCP").ToString.Trim
                    Item("vFCP") = RS("vFCP").ToString.Trim
                    Item("vBCSTRet") = RS("vBCSTRet").ToString.Trim
                    Item("pST") = RS("pST").ToString.Trim
                    Item("vICMSSubstituto") = RS("vICMSSubstituto").ToString.Trim
                    Item("vICMSSTRet") = RS("vICMSSTRet").ToString.Trim
                    Item("vBCFCPSTRet") = RS("vBCFCPSTRet").ToString.Trim
                    Item("pFCPSTRet") = RS("pFCPSTRet").ToString.Trim
                    Item("vFCPSTRet") = RS("vFCPSTRet").ToString.Trim
                    Item("vBCPis") = Format(Val(RS("vBCPis").ToString.Replace(",", ".")), "###########0.00")
                    Item("vBCCofins") = Format(Val(RS("vBCCofins").ToString.Replace(",", ".")), "###########0.00")

                    ' Tributacao por Substituicao Tributaria (ST) 
                    Item("pRedBCEfet") = RS("pRedBCEfet").ToString.Trim
                    Item("vBCEfet") = RS("vBCEfet").ToString.Trim
                    Item("pICMSEfet") = RS("pICMSEfet").ToString.Trim
                    Item("vICMSEfet") = RS("vICMSEfet").ToString.Trim
                    TabItens.Rows.Add(Item)


                End While

                RS.Close()

                ' DataSet.Tables.Add throws if DataSetItens already holds a table named TabItens.
                ' That error is rethrown below with the "Mensagem do Processamento" prefix, so
                ' callers must pass a DataSet without that table.
                DataSetItens.Tables.Add(TabItens)

                Dim CabecalhoVersao = "<?xml version=""1.0"" encoding=""UTF-8""?>"

                ' gravar o retorno do XML do sefaz
                Funcoes.ARCHIVE_XMLNFC(cmd, ChaveAcessoNFE, ConteudoXML)
                ' Whatever ARCHIVE_XMLNFC left in ConteudoXML is checked here. Empty content is
                ' left as is, and a declaration is prepended only when none appears anywhere in
                ' the text.
                If ConteudoXML.Trim.Length <> 0 Then
                    If ConteudoXML.IndexOf("<?xml version") < 0 Then
                        ConteudoXML = CabecalhoVersao & ConteudoXML
                    End If
                End If


            End If

            ' Covers the path where no row was found. When a row was found the reader was already
            ' closed above, and closing it again has no effect.
            RS.Close()

        Catch ex As OleDb.OleDbException
            Throw New System.Exception("Aviso do Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New System.Exception("Mensagem do Processamento: " & ex.Message)
        Finally
            ' The connection is closed on every path. The loaded fields and TabItens need no open
            ' connection afterward.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Builds the goods-origin list with values "0" to "8" and binds it to the grid column when one
    ''' is given, otherwise to the ComboBox. If both are Nothing, the list is built and discarded,
    ''' and True is still returned.
    ''' </summary>
    Public Function CriaComboOrigemMercadoria(ByRef combogrid As System.Windows.Forms.DataGridViewComboBoxColumn, ByRef combobox As System.Windows.Forms.ComboBox) As Boolean
        CriaComboOrigemMercadoria = False
        Dim combox As New TORROREXFuncoes.ComboItem
        combox.add("0 - Nacional, exceto 3,4,5 e 8", "0")
        combox.add("1-Imp.direta", "1")
        combox.add("2-Imp.Adquirida Merc.Interno", "2")
        combox.add("3-Nac.Conteúdo Imp > 40% e <= 70%", "3")
        combox.add("4-Nac.Conf. D/Lei 288/67", "4")
        combox.add("5-Nac.Contéudo Imp < 40%", "5")
        combox.add("6-Imp.direta sem smiliar Camex ", "6")
        combox.add("7-Imp.Adq. Merc.Interno sem smiliar Camex ", "7")
        combox.add("8-Nac.Conteúdo Imp > 70%", "8")

        If Not combogrid Is Nothing Then
            combox.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            combox.Bind(combobox)
        End If
        CriaComboOrigemMercadoria = True
    End Function

    ''' <summary>
    ''' Builds the ICMS situation list: the two-digit codes from "00" to "90" followed by the
    ''' three-digit codes from "101" to "900". It is bound with the same grid-column-first rule as
    ''' CriaComboOrigemMercadoria, and the list is the same for every NFP and ExecutandoRaldaTor
    ''' value.
    ''' </summary>
    Public Function CriaComboTributacaoICMS(ByRef combogrid As System.Windows.Forms.DataGridViewComboBoxColumn, ByRef combobox As System.Windows.Forms.ComboBox, ByVal NFP As Boolean, ExecutandoRaldaTor As Boolean) As Boolean
        CriaComboTributacaoICMS = False
        Dim combox As New TORROREXFuncoes.ComboItem

        combox.add("00-Tributada Integralmente", "00")
        combox.add("10-Tributada / Subst. Tributária", "10")
        combox.add("20-Com Redução Base Cálculo", "20")
        combox.add("30-Isenta/Não Tributada c/ Cobrança Subst.Trib.", "30")
        combox.add("40-Isenta", "40")
        combox.add("41-Nao Tributada", "41")
        combox.add("50-Suspensão", "50")
        combox.add("51-Diferimento", "51")
        combox.add("60-Cobrado Anteriormente por Subst. Tributária", "60")
        combox.add("70-Redução Base de Cálculo e Cobrança Subst. Tributada", "70")
        combox.add("90-Outras", "90")
        combox.add("101–Tributada pelo Simples Nacional com permissão de crédito", "101")
        combox.add("102–Tributada pelo Simples Nacional sem permissão de crédito", "102")
        combox.add("103–Isenção do ICMS no Simples Nacional para faixa de receita bruta", "103")
        combox.add("201–Tributada S.Nac. com Permissão Crédito com Cobr. ICMS Subst.Trib.", "201")
        combox.add("202–Tributada S.Nac. sem Permissão Crédito com Cob. ICMS Subst.Trib.", "202")
        combox.add("203–Isenção ICMS S.Nac. Faixa Rec.Bruta com Cobr. ICMS Subst.Trib.", "203")
        combox.add("300–Imune", "300")
        combox.add("400–Não tributada pelo Simples Nacional", "400")
        combox.add("500–ICMS Cobr. Anteriormente Subst.Trib. (substituído) ou por antecip.", "500")
        combox.add("900-Outros", "900")

        If Not combogrid Is Nothing Then
            combox.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            combox.Bind(combobox)
        End If
        CriaComboTributacaoICMS = True
    End Function

End Class
