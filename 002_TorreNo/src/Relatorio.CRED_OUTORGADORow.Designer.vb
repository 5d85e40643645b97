Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Livro_RegistroApuracaoICMSRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorRecolherFEEF() As String
            Get
                Try 
                    Return CType(Me(Me.tableLivro_RegistroApuracaoICMS.ValorRecolherFEEFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorRecolherFEEF' in table 'Livro_RegistroApuracaoICMS' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLivro_RegistroApuracaoICMS.ValorRecolherFEEFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMESNull() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.MESColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMESNull()
            Me(Me.tableLivro_RegistroApuracaoICMS.MESColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLayoutNull() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.LayoutColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLayoutNull()
            Me(Me.tableLivro_RegistroApuracaoICMS.LayoutColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFolhaNull() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.FolhaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFolhaNull()
            Me(Me.tableLivro_RegistroApuracaoICMS.FolhaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGRU01Null() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.GRU01Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGRU01Null()
            Me(Me.tableLivro_RegistroApuracaoICMS.GRU01Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGRU02Null() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.GRU02Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGRU02Null()
            Me(Me.tableLivro_RegistroApuracaoICMS.GRU02Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL05Null() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.COL05Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL05Null()
            Me(Me.tableLivro_RegistroApuracaoICMS.COL05Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL10Null() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.COL10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL10Null()
            Me(Me.tableLivro_RegistroApuracaoICMS.COL10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL11Null() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.COL11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL11Null()
            Me(Me.tableLivro_RegistroApuracaoICMS.COL11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL12Null() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.COL12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL12Null()
            Me(Me.tableLivro_RegistroApuracaoICMS.COL12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL13Null() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.COL13Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL13Null()
            Me(Me.tableLivro_RegistroApuracaoICMS.COL13Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL14Null() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.COL14Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL14Null()
            Me(Me.tableLivro_RegistroApuracaoICMS.COL14Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL15Null() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.COL15Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL15Null()
            Me(Me.tableLivro_RegistroApuracaoICMS.COL15Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompetenciaNull() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.CompetenciaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompetenciaNull()
            Me(Me.tableLivro_RegistroApuracaoICMS.CompetenciaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTopicoNull() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.TopicoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTopicoNull()
            Me(Me.tableLivro_RegistroApuracaoICMS.TopicoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoComplementarNull() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.DescricaoComplementarColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoComplementarNull()
            Me(Me.tableLivro_RegistroApuracaoICMS.DescricaoComplementarColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUFNull() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.UFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUFNull()
            Me(Me.tableLivro_RegistroApuracaoICMS.UFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsData_ANTNull() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.Data_ANTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetData_ANTNull()
            Me(Me.tableLivro_RegistroApuracaoICMS.Data_ANTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataNull() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.DataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataNull()
            Me(Me.tableLivro_RegistroApuracaoICMS.DataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorICMSNull() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.ValorICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorICMSNull()
            Me(Me.tableLivro_RegistroApuracaoICMS.ValorICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorICMSAtualNull() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.ValorICMSAtualColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorICMSAtualNull()
            Me(Me.tableLivro_RegistroApuracaoICMS.ValorICMSAtualColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorICMS_FEEF_ANTNull() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.ValorICMS_FEEF_ANTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorICMS_FEEF_ANTNull()
            Me(Me.tableLivro_RegistroApuracaoICMS.ValorICMS_FEEF_ANTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalValorICMSNull() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.TotalValorICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalValorICMSNull()
            Me(Me.tableLivro_RegistroApuracaoICMS.TotalValorICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalICMSAtualNull() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.TotalICMSAtualColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalICMSAtualNull()
            Me(Me.tableLivro_RegistroApuracaoICMS.TotalICMSAtualColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalICMS_FEEF_ANTNull() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.TotalICMS_FEEF_ANTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalICMS_FEEF_ANTNull()
            Me(Me.tableLivro_RegistroApuracaoICMS.TotalICMS_FEEF_ANTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsICMSeFEEFNull() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.ICMSeFEEFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetICMSeFEEFNull()
            Me(Me.tableLivro_RegistroApuracaoICMS.ICMSeFEEFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorRecolherFEEFNull() As Boolean
            Return Me.IsNull(Me.tableLivro_RegistroApuracaoICMS.ValorRecolherFEEFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorRecolherFEEFNull()
            Me(Me.tableLivro_RegistroApuracaoICMS.ValorRecolherFEEFColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class CRED_OUTORGADORow
        Inherits Global.System.Data.DataRow
        
        Private tableCRED_OUTORGADO As CRED_OUTORGADODataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCRED_OUTORGADO = CType(Me.Table,CRED_OUTORGADODataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableCRED_OUTORGADO.DT_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DT_DOC' in table 'CRED_OUTORGADO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCRED_OUTORGADO.DT_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _NUM_DOC_COO() As String
            Get
                Try 
                    Return CType(Me(Me.tableCRED_OUTORGADO._NUM_DOC_COOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_DOC/COO' in table 'CRED_OUTORGADO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCRED_OUTORGADO._NUM_DOC_COOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_PART() As String
            Get
                Try 
                    Return CType(Me(Me.tableCRED_OUTORGADO.COD_PARTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_PART' in table 'CRED_OUTORGADO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCRED_OUTORGADO.COD_PARTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NOM_PART() As String
            Get
                Try 
                    Return CType(Me(Me.tableCRED_OUTORGADO.NOM_PARTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NOM_PART' in table 'CRED_OUTORGADO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCRED_OUTORGADO.NOM_PARTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_ITEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableCRED_OUTORGADO.COD_ITEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_ITEM' in table 'CRED_OUTORGADO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCRED_OUTORGADO.COD_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DESCRI_COMPL() As String
            Get
                Try 
                    Return CType(Me(Me.tableCRED_OUTORGADO.DESCRI_COMPLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESCRI_COMPL' in table 'CRED_OUTORGADO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCRED_OUTORGADO.DESCRI_COMPLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableCRED_OUTORGADO.CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CFOP' in table 'CRED_OUTORGADO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCRED_OUTORGADO.CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NroFabricacao() As String
            Get
                Try 
                    Return CType(Me(Me.tableCRED_OUTORGADO.NroFabricacaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NroFabricacao' in table 'CRED_OUTORGADO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCRED_OUTORGADO.NroFabricacaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ECF_CX() As String
            Get
                Try 
                    Return CType(Me(Me.tableCRED_OUTORGADO.ECF_CXColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECF_CX' in table 'CRED_OUTORGADO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCRED_OUTORGADO.ECF_CXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ALIQ() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCRED_OUTORGADO.ALIQColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ALIQ' in table 'CRED_OUTORGADO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCRED_OUTORGADO.ALIQColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCRED_OUTORGADO.VL_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_ICMS' in table 'CRED_OUTORGADO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCRED_OUTORGADO.VL_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CST() As String
            Get
                Try 
                    Return CType(Me(Me.tableCRED_OUTORGADO.CSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CST' in table 'CRED_OUTORGADO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCRED_OUTORGADO.CSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_BC_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCRED_OUTORGADO.VL_BC_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_BC_ICMS' in table 'CRED_OUTORGADO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCRED_OUTORGADO.VL_BC_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_ICMS_Extorno() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCRED_OUTORGADO.VL_ICMS_ExtornoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_ICMS_Extorno' in table 'CRED_OUTORGADO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCRED_OUTORGADO.VL_ICMS_ExtornoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_MOD() As String
            Get
                Try 
                    Return CType(Me(Me.tableCRED_OUTORGADO.COD_MODColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_MOD' in table 'CRED_OUTORGADO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCRED_OUTORGADO.COD_MODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ALI_ICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tableCRED_OUTORGADO.ALI_ICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ALI_ICMS' in table 'CRED_OUTORGADO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCRED_OUTORGADO.ALI_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_BC() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCRED_OUTORGADO.VL_BCColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_BC' in table 'CRED_OUTORGADO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCRED_OUTORGADO.VL_BCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_ITEM() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCRED_OUTORGADO.VL_ITEMColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_ITEM' in table 'CRED_OUTORGADO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCRED_OUTORGADO.VL_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_NCM() As String
            Get
                Try 
                    Return CType(Me(Me.tableCRED_OUTORGADO.COD_NCMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_NCM' in table 'CRED_OUTORGADO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCRED_OUTORGADO.COD_NCMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_ReducaoBaseICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCRED_OUTORGADO.XML_ReducaoBaseICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_ReducaoBaseICMS' in table 'CRED_OUTORGADO' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCRED_OUTORGADO.XML_ReducaoBaseICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_DOCNull() As Boolean
            Return Me.IsNull(Me.tableCRED_OUTORGADO.DT_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_DOCNull()
            Me(Me.tableCRED_OUTORGADO.DT_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_NUM_DOC_COONull() As Boolean
            Return Me.IsNull(Me.tableCRED_OUTORGADO._NUM_DOC_COOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_NUM_DOC_COONull()
            Me(Me.tableCRED_OUTORGADO._NUM_DOC_COOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_PARTNull() As Boolean
            Return Me.IsNull(Me.tableCRED_OUTORGADO.COD_PARTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_PARTNull()
            Me(Me.tableCRED_OUTORGADO.COD_PARTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNOM_PARTNull() As Boolean
            Return Me.IsNull(Me.tableCRED_OUTORGADO.NOM_PARTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNOM_PARTNull()
            Me(Me.tableCRED_OUTORGADO.NOM_PARTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableCRED_OUTORGADO.COD_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_ITEMNull()
            Me(Me.tableCRED_OUTORGADO.COD_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDESCRI_COMPLNull() As Boolean
            Return Me.IsNull(Me.tableCRED_OUTORGADO.DESCRI_COMPLColumn)
        End Function
        
    End Class
    
End Class
