Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DIVERGENCIASRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC481_ALIQ_COFINSNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.C481_ALIQ_COFINSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC481_ALIQ_COFINSNull()
            Me(Me.tableDIVERGENCIAS.C481_ALIQ_COFINSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC405_DT_DOCNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.C405_DT_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC405_DT_DOCNull()
            Me(Me.tableDIVERGENCIAS.C405_DT_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLRealPISAliqSaidaNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.LRealPISAliqSaidaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLRealPISAliqSaidaNull()
            Me(Me.tableDIVERGENCIAS.LRealPISAliqSaidaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLRealCOFINSAliqSaidaNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.LRealCOFINSAliqSaidaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLRealCOFINSAliqSaidaNull()
            Me(Me.tableDIVERGENCIAS.LRealCOFINSAliqSaidaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDIF_VL_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.DIF_VL_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDIF_VL_ICMSNull()
            Me(Me.tableDIVERGENCIAS.DIF_VL_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsECF_FABNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.ECF_FABColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetECF_FABNull()
            Me(Me.tableDIVERGENCIAS.ECF_FABColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAtiv39ICMSNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.Ativ39ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAtiv39ICMSNull()
            Me(Me.tableDIVERGENCIAS.Ativ39ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOrigemMercadoriaNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.OrigemMercadoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOrigemMercadoriaNull()
            Me(Me.tableDIVERGENCIAS.OrigemMercadoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIVA_XMLNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.IVA_XMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIVA_XMLNull()
            Me(Me.tableDIVERGENCIAS.IVA_XMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIVAAjustado_CADPRODNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.IVAAjustado_CADPRODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIVAAjustado_CADPRODNull()
            Me(Me.tableDIVERGENCIAS.IVAAjustado_CADPRODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIVAOpeInt_CADPRODNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.IVAOpeInt_CADPRODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIVAOpeInt_CADPRODNull()
            Me(Me.tableDIVERGENCIAS.IVAOpeInt_CADPRODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_BC_ICMS_STNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.C170_VL_BC_ICMS_STColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_BC_ICMS_STNull()
            Me(Me.tableDIVERGENCIAS.C170_VL_BC_ICMS_STColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_ICMS_STNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.C170_VL_ICMS_STColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_ICMS_STNull()
            Me(Me.tableDIVERGENCIAS.C170_VL_ICMS_STColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_BC_ICMS_ST_CADPRODNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.VL_BC_ICMS_ST_CADPRODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_BC_ICMS_ST_CADPRODNull()
            Me(Me.tableDIVERGENCIAS.VL_BC_ICMS_ST_CADPRODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsICMSAliqOpeInt_CADPRODNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.ICMSAliqOpeInt_CADPRODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetICMSAliqOpeInt_CADPRODNull()
            Me(Me.tableDIVERGENCIAS.ICMSAliqOpeInt_CADPRODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ICMS_ST_CADPRODNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.VL_ICMS_ST_CADPRODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ICMS_ST_CADPRODNull()
            Me(Me.tableDIVERGENCIAS.VL_ICMS_ST_CADPRODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDIF_VL_ICMS_STNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.DIF_VL_ICMS_STColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDIF_VL_ICMS_STNull()
            Me(Me.tableDIVERGENCIAS.DIF_VL_ICMS_STColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsICMSValorPautaNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.ICMSValorPautaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetICMSValorPautaNull()
            Me(Me.tableDIVERGENCIAS.ICMSValorPautaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR200_COD_NCMNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.R200_COD_NCMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR200_COD_NCMNull()
            Me(Me.tableDIVERGENCIAS.R200_COD_NCMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_OUT_DANull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.C170_VL_OUT_DAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_OUT_DANull()
            Me(Me.tableDIVERGENCIAS.C170_VL_OUT_DAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIVAAjustadoImp_CADPRODNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.IVAAjustadoImp_CADPRODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIVAAjustadoImp_CADPRODNull()
            Me(Me.tableDIVERGENCIAS.IVAAjustadoImp_CADPRODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_OPERNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.VL_OPERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_OPERNull()
            Me(Me.tableDIVERGENCIAS.VL_OPERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_FRTNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.C170_VL_FRTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_FRTNull()
            Me(Me.tableDIVERGENCIAS.C170_VL_FRTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_SEGNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.C170_VL_SEGColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_SEGNull()
            Me(Me.tableDIVERGENCIAS.C170_VL_SEGColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_CST_PISNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.C170_CST_PISColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_CST_PISNull()
            Me(Me.tableDIVERGENCIAS.C170_CST_PISColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsConvenioProtocoloNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.ConvenioProtocoloColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetConvenioProtocoloNull()
            Me(Me.tableDIVERGENCIAS.ConvenioProtocoloColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsE113Null() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.E113Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetE113Null()
            Me(Me.tableDIVERGENCIAS.E113Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalE113Null() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.TotalE113Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalE113Null()
            Me(Me.tableDIVERGENCIAS.TotalE113Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_CST_COFINSNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.C170_CST_COFINSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_CST_COFINSNull()
            Me(Me.tableDIVERGENCIAS.C170_CST_COFINSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_ALIQ_PISNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.XML_ALIQ_PISColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_ALIQ_PISNull()
            Me(Me.tableDIVERGENCIAS.XML_ALIQ_PISColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_ALIQ_COFINSNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.XML_ALIQ_COFINSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_ALIQ_COFINSNull()
            Me(Me.tableDIVERGENCIAS.XML_ALIQ_COFINSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAliq_PIS_EscrNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.Aliq_PIS_EscrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAliq_PIS_EscrNull()
            Me(Me.tableDIVERGENCIAS.Aliq_PIS_EscrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAliq_COFINS_EscrNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.Aliq_COFINS_EscrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAliq_COFINS_EscrNull()
            Me(Me.tableDIVERGENCIAS.Aliq_COFINS_EscrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ICMS_ST_FCPNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.VL_ICMS_ST_FCPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ICMS_ST_FCPNull()
            Me(Me.tableDIVERGENCIAS.VL_ICMS_ST_FCPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_BC_ICMS_ST_RefNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.C170_VL_BC_ICMS_ST_RefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_BC_ICMS_ST_RefNull()
            Me(Me.tableDIVERGENCIAS.C170_VL_BC_ICMS_ST_RefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_ICMS_ST_RefNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.C170_VL_ICMS_ST_RefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_ICMS_ST_RefNull()
            Me(Me.tableDIVERGENCIAS.C170_VL_ICMS_ST_RefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ICMS_ST_FCP_RefNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.VL_ICMS_ST_FCP_RefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ICMS_ST_FCP_RefNull()
            Me(Me.tableDIVERGENCIAS.VL_ICMS_ST_FCP_RefColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Livro_E_SRow
        Inherits Global.System.Data.DataRow
        
        Private tableLivro_E_S As Livro_E_SDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLivro_E_S = CType(Me.Table,Livro_E_SDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Pagina() As String
            Get
                Try 
                    Return CType(Me(Me.tableLivro_E_S.PaginaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pagina' in table 'Livro_E_S' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLivro_E_S.PaginaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Texto() As String
            Get
                Try 
                    Return CType(Me(Me.tableLivro_E_S.TextoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Texto' in table 'Livro_E_S' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLivro_E_S.TextoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaginaNull() As Boolean
            Return Me.IsNull(Me.tableLivro_E_S.PaginaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaginaNull()
            Me(Me.tableLivro_E_S.PaginaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTextoNull() As Boolean
            Return Me.IsNull(Me.tableLivro_E_S.TextoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTextoNull()
            Me(Me.tableLivro_E_S.TextoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class Livro_RegistroApuracaoIPIRow
        Inherits Global.System.Data.DataRow
        
        Private tableLivro_RegistroApuracaoIPI As Livro_RegistroApuracaoIPIDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLivro_RegistroApuracaoIPI = CType(Me.Table,Livro_RegistroApuracaoIPIDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GRU01() As String
            Get
                Try 
                    Return CType(Me(Me.tableLivro_RegistroApuracaoIPI.GRU01Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GRU01' in table 'Livro_RegistroApuracaoIPI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLivro_RegistroApuracaoIPI.GRU01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_CONTABIL() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableLivro_RegistroApuracaoIPI.VL_CONTABILColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_CONTABIL' in table 'Livro_RegistroApuracaoIPI' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableLivro_RegistroApuracaoIPI.VL_CONTABILColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_IPI() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableLivro_RegistroApuracaoIPI.VL_IPIColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_IPI' in table 'Livro_RegistroApuracaoIPI' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableLivro_RegistroApuracaoIPI.VL_IPIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_BC_IPI() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableLivro_RegistroApuracaoIPI.VL_BC_IPIColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_BC_IPI' in table 'Livro_RegistroApuracaoIPI' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableLivro_RegistroApuracaoIPI.VL_BC_IPIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_ISENTOS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableLivro_RegistroApuracaoIPI.VL_ISENTOSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_ISENTOS' in table 'Livro_RegistroApuracaoIPI' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableLivro_RegistroApuracaoIPI.VL_ISENTOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_OUTRAS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableLivro_RegistroApuracaoIPI.VL_OUTRASColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_OUTRAS' in table 'Livro_RegistroApuracaoIPI' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableLivro_RegistroApuracaoIPI.VL_OUTRASColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GRU02() As String
            Get
                Try 
                    Return CType(Me(Me.tableLivro_RegistroApuracaoIPI.GRU02Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GRU02' in table 'Livro_RegistroApuracaoIPI' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableLivro_RegistroApuracaoIPI.GRU02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TIPODOCUMENTO() As String
            Get
                Try 
                    Return CType(Me(Me.tableLivro_RegistroApuracaoIPI.TIPODOCUMENTOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TipoDocumento' in table 'Livro_RegistroApuracaoIPI' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableLivro_RegistroApuracaoIPI.TIPODOCUMENTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MES() As String
            Get
                Try 
                    Return CType(Me(Me.tableLivro_RegistroApuracaoIPI.MESColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MES' in table 'Livro_RegistroApuracaoIPI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLivro_RegistroApuracaoIPI.MESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COMPETENCIA() As String
            Get
                Try 
                    Return CType(Me(Me.tableLivro_RegistroApuracaoIPI.COMPETENCIAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMPETENCIA' in table 'Livro_RegistroApuracaoIPI' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLivro_RegistroApuracaoIPI.COMPETENCIAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Layout() As String
            Get
                Try 
                    Return CType(Me(Me.tableLivro_RegistroApuracaoIPI.LayoutColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Layout' in table 'Livro_RegistroApuracaoIPI' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableLivro_RegistroApuracaoIPI.LayoutColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
