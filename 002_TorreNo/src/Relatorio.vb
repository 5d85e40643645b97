' Restores this typed DataSet from XML and supplies its XML schema. When the reader says the
' schema is embedded, ReadXmlSerializable loads everything into a scratch DataSet. It then wraps
' each table it recognises in the matching typed table class, copies the DataSet-level settings,
' merges the rows in and calls InitVars. Otherwise it reads straight into the existing structure.
' GetSchemaSerializable round-trips the schema through memory, and the parameterless InitVars is
' the entry point both read paths end with. The base Tables collection is the shared state, and
' its order of filling follows the sequence of checks below.
Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet

#Region "Cód COM Relatorio(partial)"
    ''' <summary>
    ''' Override used by the DataSet's IXmlSerializable path, so it runs when the object is
    ''' deserialized by an XmlSerializer-style caller rather than by a direct ReadXml call.
    ''' </summary>
    <DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        ' DetermineSchemaSerializationMode inspects the reader to decide the branch. IncludeSchema
        ' means the XML carries its own schema, so typed tables must be rebuilt from it. Any other
        ' mode falls through to the plain ReadXml path at the bottom.
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Clears existing tables and relations first. Without it, adding a table whose name is
            ' already in the collection would raise a duplicate-name error, and stale rows would
            ' survive the merge.
            Me.Reset()
            ' A plain DataSet is used as a staging area so the inline schema and data can be read
            ' without touching this instance's typed structure.
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' Reads schema and data together; after this, ds.Tables holds whatever tables the XML
            ' defined, under the names the XML used.
            ds.ReadXml(reader)
            ' Each block looks up one table by its XML name; the indexer returns Nothing when
            ' absent, so tables missing from the input are simply skipped. For example, XML
            ' holding only RelNFe and CIAP adds just those two typed tables.
            If (Not (ds.Tables("RelNFe")) Is Nothing) Then
                ' The typed table is built from the loaded DataTable through its constructor and
                ' added to MyBase.Tables, so later lookups by name find the typed instance.
                MyBase.Tables.Add(New RelNFeDataTable(ds.Tables("RelNFe")))
            End If
            If (Not (ds.Tables("DivergenciasNCM")) Is Nothing) Then
                MyBase.Tables.Add(New DivergenciasNCMDataTable(ds.Tables("DivergenciasNCM")))
            End If
            ' Lookup string is lowercase and matches the table name as stored in the XML, not the
            ' class name casing of this DataSet.
            If (Not (ds.Tables("relatorio")) Is Nothing) Then
                MyBase.Tables.Add(New relatorioDataTable(ds.Tables("relatorio")))
            End If
            If (Not (ds.Tables("SubstituicaoExterna")) Is Nothing) Then
                MyBase.Tables.Add(New SubstituicaoExternaDataTable(ds.Tables("SubstituicaoExterna")))
            End If
            If (Not (ds.Tables("MapaResumo")) Is Nothing) Then
                MyBase.Tables.Add(New MapaResumoDataTable(ds.Tables("MapaResumo")))
            End If
            If (Not (ds.Tables("MapaResumoSub")) Is Nothing) Then
                MyBase.Tables.Add(New MapaResumoSubDataTable(ds.Tables("MapaResumoSub")))
            End If
            If (Not (ds.Tables("AnaliseICMSProprio")) Is Nothing) Then
                MyBase.Tables.Add(New AnaliseICMSProprioDataTable(ds.Tables("AnaliseICMSProprio")))
            End If
            If (Not (ds.Tables("InterestaduaisUso3_4")) Is Nothing) Then
                MyBase.Tables.Add(New InterestaduaisUso3_4DataTable(ds.Tables("InterestaduaisUso3_4")))
            End If
            ' Same pattern; the string must match the table name in the schema exactly as written,
            ' since the typed class is chosen purely by this name.
            If (Not (ds.Tables("DTE113")) Is Nothing) Then
                MyBase.Tables.Add(New DTE113DataTable(ds.Tables("DTE113")))
            End If
            If (Not (ds.Tables("CIAP_Apropriacao")) Is Nothing) Then
                MyBase.Tables.Add(New CIAP_ApropriacaoDataTable(ds.Tables("CIAP_Apropriacao")))
            End If
            If (Not (ds.Tables("CIAP")) Is Nothing) Then
                MyBase.Tables.Add(New CIAPDataTable(ds.Tables("CIAP")))
            End If
            If (Not (ds.Tables("R1400")) Is Nothing) Then
                MyBase.Tables.Add(New R1400DataTable(ds.Tables("R1400")))
            End If
            If (Not (ds.Tables("BUFFER_C400")) Is Nothing) Then
                MyBase.Tables.Add(New BUFFER_C400DataTable(ds.Tables("BUFFER_C400")))
            End If
            If (Not (ds.Tables("DIVERGENCIAS")) Is Nothing) Then
                MyBase.Tables.Add(New DIVERGENCIASDataTable(ds.Tables("DIVERGENCIAS")))
            End If
            If (Not (ds.Tables("Livro_E_S")) Is Nothing) Then
                MyBase.Tables.Add(New Livro_E_SDataTable(ds.Tables("Livro_E_S")))
            End If
            If (Not (ds.Tables("Livro_RegistroApuracaoIPI")) Is Nothing) Then
                MyBase.Tables.Add(New Livro_RegistroApuracaoIPIDataTable(ds.Tables("Livro_RegistroApuracaoIPI")))
            End If
            If (Not (ds.Tables("Livro_RegistroApuracaoICMS")) Is Nothing) Then
                MyBase.Tables.Add(New Livro_RegistroApuracaoICMSDataTable(ds.Tables("Livro_RegistroApuracaoICMS")))
            End If
            If (Not (ds.Tables("CRED_OUTORGADO")) Is Nothing) Then
                MyBase.Tables.Add(New CRED_OUTORGADODataTable(ds.Tables("CRED_OUTORGADO")))
            End If
            If (Not (ds.Tables("Buffer_C800")) Is Nothing) Then
                MyBase.Tables.Add(New Buffer_C800DataTable(ds.Tables("Buffer_C800")))
            End If
            If (Not (ds.Tables("DIVERGENCIAS_IPI")) Is Nothing) Then
                MyBase.Tables.Add(New DIVERGENCIAS_IPIDataTable(ds.Tables("DIVERGENCIAS_IPI")))
            End If
            If (Not (ds.Tables("NFEEventos")) Is Nothing) Then
                MyBase.Tables.Add(New NFEEventosDataTable(ds.Tables("NFEEventos")))
            End If
            If (Not (ds.Tables("Conferencia_ST_IPI")) Is Nothing) Then
                MyBase.Tables.Add(New Conferencia_ST_IPIDataTable(ds.Tables("Conferencia_ST_IPI")))
            End If
            If (Not (ds.Tables("ITENS")) Is Nothing) Then
                MyBase.Tables.Add(New ITENSDataTable(ds.Tables("ITENS")))
            End If
            If (Not (ds.Tables("CONTABILISTA")) Is Nothing) Then
                MyBase.Tables.Add(New CONTABILISTADataTable(ds.Tables("CONTABILISTA")))
            End If
            If (Not (ds.Tables("AjusteEstornoImposto")) Is Nothing) Then
                MyBase.Tables.Add(New AjusteEstornoImpostoDataTable(ds.Tables("AjusteEstornoImposto")))
            End If
            If (Not (ds.Tables("InconsistenciasGIA")) Is Nothing) Then
                MyBase.Tables.Add(New InconsistenciasGIADataTable(ds.Tables("InconsistenciasGIA")))
            End If
            If (Not (ds.Tables("AjusteEstornoImposto_SUM")) Is Nothing) Then
                MyBase.Tables.Add(New AjusteEstornoImposto_SUMDataTable(ds.Tables("AjusteEstornoImposto_SUM")))
            End If
            If (Not (ds.Tables("RelatorioFaturamento")) Is Nothing) Then
                MyBase.Tables.Add(New RelatorioFaturamentoDataTable(ds.Tables("RelatorioFaturamento")))
            End If
            If (Not (ds.Tables("GAREICMS")) Is Nothing) Then
                MyBase.Tables.Add(New GAREICMSDataTable(ds.Tables("GAREICMS")))
            End If
            If (Not (ds.Tables("CPRB_Receitas")) Is Nothing) Then
                MyBase.Tables.Add(New CPRB_ReceitasDataTable(ds.Tables("CPRB_Receitas")))
            End If
            If (Not (ds.Tables("CPRB_Resumo")) Is Nothing) Then
                MyBase.Tables.Add(New CPRB_ResumoDataTable(ds.Tables("CPRB_Resumo")))
            End If
            ' Adding order follows these checks, so the position of a table in Tables depends on
            ' where its block sits in this sequence, not on the order in the XML.
            If (Not (ds.Tables("RelNFEntradasRecebidasDORMENIA")) Is Nothing) Then
                MyBase.Tables.Add(New RelNFEntradasRecebidasDORMENIADataTable(ds.Tables("RelNFEntradasRecebidasDORMENIA")))
            End If
            If (Not (ds.Tables("FEEF")) Is Nothing) Then
                MyBase.Tables.Add(New FEEFDataTable(ds.Tables("FEEF")))
            End If
            If (Not (ds.Tables("G110")) Is Nothing) Then
                MyBase.Tables.Add(New G110DataTable(ds.Tables("G110")))
            End If
            If (Not (ds.Tables("Tabela1")) Is Nothing) Then
                MyBase.Tables.Add(New Tabela1DataTable(ds.Tables("Tabela1")))
            End If
            If (Not (ds.Tables("Tabela2")) Is Nothing) Then
                MyBase.Tables.Add(New Tabela2DataTable(ds.Tables("Tabela2")))
            End If
            If (Not (ds.Tables("Tabela3")) Is Nothing) Then
                MyBase.Tables.Add(New Tabela3DataTable(ds.Tables("Tabela3")))
            End If
            If (Not (ds.Tables("DivergenciaCEST")) Is Nothing) Then
                MyBase.Tables.Add(New DivergenciaCESTDataTable(ds.Tables("DivergenciaCEST")))
            End If
            ' Related tables such as R1400 and R1400Itens are added independently here; each is
            ' added only if its own name is present.
            If (Not (ds.Tables("R1400Itens")) Is Nothing) Then
                MyBase.Tables.Add(New R1400ItensDataTable(ds.Tables("R1400Itens")))
            End If
            If (Not (ds.Tables("DivergenciasOrigemMercadoria")) Is Nothing) Then
                MyBase.Tables.Add(New DivergenciasOrigemMercadoriaDataTable(ds.Tables("DivergenciasOrigemMercadoria")))
            End If
            If (Not (ds.Tables("EANNotaCadastro")) Is Nothing) Then
                MyBase.Tables.Add(New EANNotaCadastroDataTable(ds.Tables("EANNotaCadastro")))
            End If
            If (Not (ds.Tables("NFEReferenciada")) Is Nothing) Then
                MyBase.Tables.Add(New NFEReferenciadaDataTable(ds.Tables("NFEReferenciada")))
            End If
            If (Not (ds.Tables("ApuracaoIRPJCSLL")) Is Nothing) Then
                MyBase.Tables.Add(New ApuracaoIRPJCSLLDataTable(ds.Tables("ApuracaoIRPJCSLL")))
            End If
            If (Not (ds.Tables("Ausencias_FCI")) Is Nothing) Then
                MyBase.Tables.Add(New Ausencias_FCIDataTable(ds.Tables("Ausencias_FCI")))
            End If
            If (Not (ds.Tables("FPC_RJ")) Is Nothing) Then
                MyBase.Tables.Add(New FPC_RJDataTable(ds.Tables("FPC_RJ")))
            End If
            If (Not (ds.Tables("DivergenciasVeiculosUsados")) Is Nothing) Then
                MyBase.Tables.Add(New DivergenciasVeiculosUsadosDataTable(ds.Tables("DivergenciasVeiculosUsados")))
            End If
            If (Not (ds.Tables("REINFGeralR2010")) Is Nothing) Then
                MyBase.Tables.Add(New REINFGeralR2010DataTable(ds.Tables("REINFGeralR2010")))
            End If
            If (Not (ds.Tables("DivergenciasTipoItem")) Is Nothing) Then
                MyBase.Tables.Add(New DivergenciasTipoItemDataTable(ds.Tables("DivergenciasTipoItem")))
            End If
            If (Not (ds.Tables("Portaria66Entradas")) Is Nothing) Then
                MyBase.Tables.Add(New Portaria66EntradasDataTable(ds.Tables("Portaria66Entradas")))
            End If
            If (Not (ds.Tables("Portaria66Saidas")) Is Nothing) Then
                MyBase.Tables.Add(New Portaria66SaidasDataTable(ds.Tables("Portaria66Saidas")))
            End If
            If (Not (ds.Tables("NFEReferenciada2")) Is Nothing) Then
                MyBase.Tables.Add(New NFEReferenciada2DataTable(ds.Tables("NFEReferenciada2")))
            End If
            ' The XML table name contains a hyphen, which is not a legal identifier, so the typed
            ' class carries a different name with a leading underscore; the lookup must keep the
            ' hyphenated form.
            If (Not (ds.Tables("REINFRecibo-R2010")) Is Nothing) Then
                MyBase.Tables.Add(New _REINFRecibo_R2010DataTable(ds.Tables("REINFRecibo-R2010")))
            End If
            If (Not (ds.Tables("NotasVendaRJ")) Is Nothing) Then
                MyBase.Tables.Add(New NotasVendaRJDataTable(ds.Tables("NotasVendaRJ")))
            End If
            If (Not (ds.Tables("DeclanFaturamento")) Is Nothing) Then
                MyBase.Tables.Add(New DeclanFaturamentoDataTable(ds.Tables("DeclanFaturamento")))
            End If
            If (Not (ds.Tables("RelCarneEntradas")) Is Nothing) Then
                MyBase.Tables.Add(New RelCarneEntradasDataTable(ds.Tables("RelCarneEntradas")))
            End If
            If (Not (ds.Tables("CalculoDeRessarcimento")) Is Nothing) Then
                MyBase.Tables.Add(New CalculoDeRessarcimentoDataTable(ds.Tables("CalculoDeRessarcimento")))
            End If
            If (Not (ds.Tables("NFEventosRecusa")) Is Nothing) Then
                MyBase.Tables.Add(New NFEventosRecusaDataTable(ds.Tables("NFEventosRecusa")))
            End If
            If (Not (ds.Tables("ProdutorRuralConsolidado")) Is Nothing) Then
                MyBase.Tables.Add(New ProdutorRuralConsolidadoDataTable(ds.Tables("ProdutorRuralConsolidado")))
            End If
            If (Not (ds.Tables("NFEReferenciada3")) Is Nothing) Then
                MyBase.Tables.Add(New NFEReferenciada3DataTable(ds.Tables("NFEReferenciada3")))
            End If
            If (Not (ds.Tables("DivergenciaCESTSAT")) Is Nothing) Then
                MyBase.Tables.Add(New DivergenciaCESTSATDataTable(ds.Tables("DivergenciaCESTSAT")))
            End If
            If (Not (ds.Tables("DivergenciaCESTSAT_PorProduto")) Is Nothing) Then
                MyBase.Tables.Add(New DivergenciaCESTSAT_PorProdutoDataTable(ds.Tables("DivergenciaCESTSAT_PorProduto")))
            End If
            If (Not (ds.Tables("DivergFatorConvxFatorXML")) Is Nothing) Then
                MyBase.Tables.Add(New DivergFatorConvxFatorXMLDataTable(ds.Tables("DivergFatorConvxFatorXML")))
            End If
            If (Not (ds.Tables("ConsultaLogAlteracaoSAT")) Is Nothing) Then
                MyBase.Tables.Add(New ConsultaLogAlteracaoSATDataTable(ds.Tables("ConsultaLogAlteracaoSAT")))
            End If
            If (Not (ds.Tables("MeioPagamento")) Is Nothing) Then
                MyBase.Tables.Add(New MeioPagamentoDataTable(ds.Tables("MeioPagamento")))
            End If
            If (Not (ds.Tables("Portaria66CFOPEntradas")) Is Nothing) Then
                MyBase.Tables.Add(New Portaria66CFOPEntradasDataTable(ds.Tables("Portaria66CFOPEntradas")))
            End If
            If (Not (ds.Tables("Portaria66CFOPSaidas")) Is Nothing) Then
                MyBase.Tables.Add(New Portaria66CFOPSaidasDataTable(ds.Tables("Portaria66CFOPSaidas")))
            End If
            If (Not (ds.Tables("Portaria66")) Is Nothing) Then
                MyBase.Tables.Add(New Portaria66DataTable(ds.Tables("Portaria66")))
            End If
            If (Not (ds.Tables("ProdutorRuralDetalhado")) Is Nothing) Then
                MyBase.Tables.Add(New ProdutorRuralDetalhadoDataTable(ds.Tables("ProdutorRuralDetalhado")))
            End If
            If (Not (ds.Tables("BufferBem_G125")) Is Nothing) Then
                MyBase.Tables.Add(New BufferBem_G125DataTable(ds.Tables("BufferBem_G125")))
            End If
            If (Not (ds.Tables("G126")) Is Nothing) Then
                MyBase.Tables.Add(New G126DataTable(ds.Tables("G126")))
            End If
            If (Not (ds.Tables("DivergenciasNCM_Escrituracao_vs_Cadastro")) Is Nothing) Then
                MyBase.Tables.Add(New DivergenciasNCM_Escrituracao_vs_CadastroDataTable(ds.Tables("DivergenciasNCM_Escrituracao_vs_Cadastro")))
            End If
            If (Not (ds.Tables("PermissaoCreditoEntradas")) Is Nothing) Then
                MyBase.Tables.Add(New PermissaoCreditoEntradasDataTable(ds.Tables("PermissaoCreditoEntradas")))
            End If
            If (Not (ds.Tables("ConsultaLogAlteracao")) Is Nothing) Then
                MyBase.Tables.Add(New ConsultaLogAlteracaoDataTable(ds.Tables("ConsultaLogAlteracao")))
            End If
            ' Table name is upper case in the XML while the class is ServicosDataTable, another
            ' case where the lookup string and class name differ and both must be kept as they
            ' are.
            If (Not (ds.Tables("SERVICOS")) Is Nothing) Then
                MyBase.Tables.Add(New ServicosDataTable(ds.Tables("SERVICOS")))
            End If
            If (Not (ds.Tables("ApuracaoISS")) Is Nothing) Then
                MyBase.Tables.Add(New ApuracaoISSDataTable(ds.Tables("ApuracaoISS")))
            End If
            If (Not (ds.Tables("DiferimentoSaida")) Is Nothing) Then
                MyBase.Tables.Add(New DiferimentoSaidaDataTable(ds.Tables("DiferimentoSaida")))
            End If
            If (Not (ds.Tables("RetencoesNaoPreenchidas")) Is Nothing) Then
                MyBase.Tables.Add(New RetencoesNaoPreenchidasDataTable(ds.Tables("RetencoesNaoPreenchidas")))
            End If
            If (Not (ds.Tables("NFEEventosManifestacaoVsCancelamento")) Is Nothing) Then
                MyBase.Tables.Add(New NFEEventosManifestacaoVsCancelamentoDataTable(ds.Tables("NFEEventosManifestacaoVsCancelamento")))
            End If
            ' Last typed table. Any table in the XML that none of these blocks names is not
            ' wrapped here, but the Merge below still brings it in as a plain DataTable because of
            ' MissingSchemaAction.Add.
            If (Not (ds.Tables("InterestaduaisUso3_4_7_A")) Is Nothing) Then
                MyBase.Tables.Add(New InterestaduaisUso3_4_7_ADataTable(ds.Tables("InterestaduaisUso3_4_7_A")))
            End If
            ' DataSet-level settings are copied from the staging set before merging, so this
            ' instance serializes back with the same name, prefix and namespace that were read.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            ' Locale and CaseSensitive are set before Merge because they govern string comparison
            ' and key matching while rows are merged.
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            ' Constraint enforcement follows the incoming setting, so a source that had it
            ' switched off is merged without constraint checks here too.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Copies rows from the staging set into the typed tables. preserveChanges False lets
            ' incoming values replace existing ones, and MissingSchemaAction.Add creates any table
            ' or column not already present rather than dropping it.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Called only after every table is in the collection and filled, so it sees the final
            ' structure.
            Me.InitVars()
        Else
            ' Without an inline schema, the XML is read directly into the tables this instance
            ' already has; rows for tables it does not hold follow ReadXml's own defaults.
            Me.ReadXml(reader)
            ' Same follow-up as the schema branch, so both paths leave the object in the same
            ' state for callers.
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Builds the XmlSchema object that describes this DataSet by serializing its own schema and
    ''' parsing it back, rather than constructing schema objects by hand.
    ''' </summary>
    <DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        ' The in-memory stream is both written and read, so no file or external resource is
        ' involved.
        Dim stream As New System.IO.MemoryStream()
        ' Passing Nothing as the encoding makes XmlTextWriter use its default UTF-8 output.
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinding is required. After writing, the position sits at the end of the stream, and
        ' the reader would otherwise see no content and fail to produce a schema.
        stream.Position = 0
        ' A Nothing validation handler means schema errors are raised as exceptions instead of
        ' being reported through a callback.
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    ''' <summary>
    ''' Convenience overload used by both branches of ReadXmlSerializable. It always passes True to
    ''' the Boolean overload, so callers here never choose the other mode.
    ''' </summary>
    <DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

#End Region

End Class
