Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DiferimentoSaidaRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.C170_CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_CFOP' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.C170_CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_CST_ICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.C170_CST_ICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_CST_ICMS' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.C170_CST_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_CST_ICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.XML_CST_ICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_CST_ICMS' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.XML_CST_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_CFOPItem() As String
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.XML_CFOPItemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_CFOPItem' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.XML_CFOPItemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_NCM() As String
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.XML_NCMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_NCM' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.XML_NCMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_ValorBaseICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.XML_ValorBaseICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_ValorBaseICMS' in table 'DiferimentoSaida' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.XML_ValorBaseICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.XML_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_ICMS' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.XML_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_vICMSOp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.XML_vICMSOpColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_vICMSOp' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.XML_vICMSOpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_pDif() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.XML_pDifColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_pDif' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.XML_pDifColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_vICMSDif() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.XML_vICMSDifColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_vICMSDif' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.XML_vICMSDifColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_vBCFCP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.XML_vBCFCPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_vBCFCP' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.XML_vBCFCPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_pFCP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.XML_pFCPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_pFCP' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.XML_pFCPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_vFCP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.XML_vFCPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_vFCP' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.XML_vFCPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_pFCPDif() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.XML_pFCPDifColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_pFCPDif' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.XML_pFCPDifColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_vFCPDif() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.XML_vFCPDifColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_vFCPDif' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.XML_vFCPDifColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CADPROD_NCM() As String
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.CADPROD_NCMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CADPROD_NCM' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.CADPROD_NCMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CADPROD_CST_ICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.CADPROD_CST_ICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CADPROD_CST_ICMS' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.CADPROD_CST_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property POSSUI_AJUSTE_SALVO() As String
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.POSSUI_AJUSTE_SALVOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'POSSUI_AJUSTE_SALVO' in table 'DiferimentoSaida' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.POSSUI_AJUSTE_SALVOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_AJUSTE_CALCULADO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.VL_AJUSTE_CALCULADOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_AJUSTE_CALCULADO' in table 'DiferimentoSaida' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.VL_AJUSTE_CALCULADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_DOCNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.DT_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_DOCNull()
            Me(Me.tableDiferimentoSaida.DT_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUM_DOCNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.NUM_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUM_DOCNull()
            Me(Me.tableDiferimentoSaida.NUM_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCHV_NFENull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.CHV_NFEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCHV_NFENull()
            Me(Me.tableDiferimentoSaida.CHV_NFEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSERNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.SERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSERNull()
            Me(Me.tableDiferimentoSaida.SERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_PARTNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.COD_PARTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_PARTNull()
            Me(Me.tableDiferimentoSaida.COD_PARTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR150_PART_NOMENull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.R150_PART_NOMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR150_PART_NOMENull()
            Me(Me.tableDiferimentoSaida.R150_PART_NOMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_NCMNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.C170_NCMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_NCMNull()
            Me(Me.tableDiferimentoSaida.C170_NCMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_NUM_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.C170_NUM_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_NUM_ITEMNull()
            Me(Me.tableDiferimentoSaida.C170_NUM_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_COD_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.C170_COD_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_COD_ITEMNull()
            Me(Me.tableDiferimentoSaida.C170_COD_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_DESCR_COMPLNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.C170_DESCR_COMPLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_DESCR_COMPLNull()
            Me(Me.tableDiferimentoSaida.C170_DESCR_COMPLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_CFOPNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.C170_CFOPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_CFOPNull()
            Me(Me.tableDiferimentoSaida.C170_CFOPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_CST_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.C170_CST_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_CST_ICMSNull()
            Me(Me.tableDiferimentoSaida.C170_CST_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_CST_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.XML_CST_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_CST_ICMSNull()
            Me(Me.tableDiferimentoSaida.XML_CST_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_CFOPItemNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.XML_CFOPItemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_CFOPItemNull()
            Me(Me.tableDiferimentoSaida.XML_CFOPItemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_NCMNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.XML_NCMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_NCMNull()
            Me(Me.tableDiferimentoSaida.XML_NCMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_ValorBaseICMSNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.XML_ValorBaseICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_ValorBaseICMSNull()
            Me(Me.tableDiferimentoSaida.XML_ValorBaseICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.XML_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_ICMSNull()
            Me(Me.tableDiferimentoSaida.XML_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_vICMSOpNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.XML_vICMSOpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_vICMSOpNull()
            Me(Me.tableDiferimentoSaida.XML_vICMSOpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_pDifNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.XML_pDifColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_pDifNull()
            Me(Me.tableDiferimentoSaida.XML_pDifColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_vICMSDifNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.XML_vICMSDifColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_vICMSDifNull()
            Me(Me.tableDiferimentoSaida.XML_vICMSDifColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_vBCFCPNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.XML_vBCFCPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_vBCFCPNull()
            Me(Me.tableDiferimentoSaida.XML_vBCFCPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_pFCPNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.XML_pFCPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_pFCPNull()
            Me(Me.tableDiferimentoSaida.XML_pFCPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_vFCPNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.XML_vFCPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_vFCPNull()
            Me(Me.tableDiferimentoSaida.XML_vFCPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_pFCPDifNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.XML_pFCPDifColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_pFCPDifNull()
            Me(Me.tableDiferimentoSaida.XML_pFCPDifColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_vFCPDifNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.XML_vFCPDifColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_vFCPDifNull()
            Me(Me.tableDiferimentoSaida.XML_vFCPDifColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCADPROD_NCMNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.CADPROD_NCMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCADPROD_NCMNull()
            Me(Me.tableDiferimentoSaida.CADPROD_NCMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCADPROD_CST_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.CADPROD_CST_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCADPROD_CST_ICMSNull()
            Me(Me.tableDiferimentoSaida.CADPROD_CST_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPOSSUI_AJUSTE_SALVONull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.POSSUI_AJUSTE_SALVOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPOSSUI_AJUSTE_SALVONull()
            Me(Me.tableDiferimentoSaida.POSSUI_AJUSTE_SALVOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_AJUSTE_CALCULADONull() As Boolean
            Return Me.IsNull(Me.tableDiferimentoSaida.VL_AJUSTE_CALCULADOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_AJUSTE_CALCULADONull()
            Me(Me.tableDiferimentoSaida.VL_AJUSTE_CALCULADOColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class RetencoesNaoPreenchidasRow
        Inherits Global.System.Data.DataRow
        
        Private tableRetencoesNaoPreenchidas As RetencoesNaoPreenchidasDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRetencoesNaoPreenchidas = CType(Me.Table,RetencoesNaoPreenchidasDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumeroNFE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRetencoesNaoPreenchidas.NumeroNFEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumeroNFE' in table 'RetencoesNaoPreenchidas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRetencoesNaoPreenchidas.NumeroNFEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CNPJCPFEmitente() As String
            Get
                Try 
                    Return CType(Me(Me.tableRetencoesNaoPreenchidas.CNPJCPFEmitenteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CNPJCPFEmitente' in table 'RetencoesNaoPreenchidas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRetencoesNaoPreenchidas.CNPJCPFEmitenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property razaosocial() As String
            Get
                Try 
                    Return CType(Me(Me.tableRetencoesNaoPreenchidas.razaosocialColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'razaosocial' in table 'RetencoesNaoPreenchidas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRetencoesNaoPreenchidas.razaosocialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CodigoProduto() As String
            Get
                Try 
                    Return CType(Me(Me.tableRetencoesNaoPreenchidas.CodigoProdutoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CodigoProduto' in table 'RetencoesNaoPreenchidas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRetencoesNaoPreenchidas.CodigoProdutoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ativ39ICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tableRetencoesNaoPreenchidas.Ativ39ICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ativ39ICMS' in table 'RetencoesNaoPreenchidas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRetencoesNaoPreenchidas.Ativ39ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataEmissao() As String
            Get
                Try 
                    Return CType(Me(Me.tableRetencoesNaoPreenchidas.DataEmissaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataEmissao' in table 'RetencoesNaoPreenchidas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRetencoesNaoPreenchidas.DataEmissaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descricao() As String
            Get
                Try 
                    Return CType(Me(Me.tableRetencoesNaoPreenchidas.DescricaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descricao' in table 'RetencoesNaoPreenchidas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRetencoesNaoPreenchidas.DescricaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CFOPItem() As String
            Get
                Try 
                    Return CType(Me(Me.tableRetencoesNaoPreenchidas.CFOPItemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CFOPItem' in table 'RetencoesNaoPreenchidas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRetencoesNaoPreenchidas.CFOPItemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CSTUsadoCalculo() As String
            Get
                Try 
                    Return CType(Me(Me.tableRetencoesNaoPreenchidas.CSTUsadoCalculoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CSTUsadoCalculo' in table 'RetencoesNaoPreenchidas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRetencoesNaoPreenchidas.CSTUsadoCalculoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property vBCSTRet() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableRetencoesNaoPreenchidas.vBCSTRetColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'vBCSTRet' in table 'RetencoesNaoPreenchidas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRetencoesNaoPreenchidas.vBCSTRetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property vICMSSubstituto() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableRetencoesNaoPreenchidas.vICMSSubstitutoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'vICMSSubstituto' in table 'RetencoesNaoPreenchidas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRetencoesNaoPreenchidas.vICMSSubstitutoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property vICMSSTRet() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableRetencoesNaoPreenchidas.vICMSSTRetColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'vICMSSTRet' in table 'RetencoesNaoPreenchidas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRetencoesNaoPreenchidas.vICMSSTRetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumeroNFENull() As Boolean
            Return Me.IsNull(Me.tableRetencoesNaoPreenchidas.NumeroNFEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumeroNFENull()
            Me(Me.tableRetencoesNaoPreenchidas.NumeroNFEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCNPJCPFEmitenteNull() As Boolean
            Return Me.IsNull(Me.tableRetencoesNaoPreenchidas.CNPJCPFEmitenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCNPJCPFEmitenteNull()
            Me(Me.tableRetencoesNaoPreenchidas.CNPJCPFEmitenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsrazaosocialNull() As Boolean
            Return Me.IsNull(Me.tableRetencoesNaoPreenchidas.razaosocialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetrazaosocialNull()
            Me(Me.tableRetencoesNaoPreenchidas.razaosocialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodigoProdutoNull() As Boolean
            Return Me.IsNull(Me.tableRetencoesNaoPreenchidas.CodigoProdutoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodigoProdutoNull()
            Me(Me.tableRetencoesNaoPreenchidas.CodigoProdutoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAtiv39ICMSNull() As Boolean
            Return Me.IsNull(Me.tableRetencoesNaoPreenchidas.Ativ39ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAtiv39ICMSNull()
            Me(Me.tableRetencoesNaoPreenchidas.Ativ39ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataEmissaoNull() As Boolean
            Return Me.IsNull(Me.tableRetencoesNaoPreenchidas.DataEmissaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataEmissaoNull()
            Me(Me.tableRetencoesNaoPreenchidas.DataEmissaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoNull() As Boolean
            Return Me.IsNull(Me.tableRetencoesNaoPreenchidas.DescricaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoNull()
            Me(Me.tableRetencoesNaoPreenchidas.DescricaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCFOPItemNull() As Boolean
            Return Me.IsNull(Me.tableRetencoesNaoPreenchidas.CFOPItemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCFOPItemNull()
            Me(Me.tableRetencoesNaoPreenchidas.CFOPItemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCSTUsadoCalculoNull() As Boolean
            Return Me.IsNull(Me.tableRetencoesNaoPreenchidas.CSTUsadoCalculoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCSTUsadoCalculoNull()
            Me(Me.tableRetencoesNaoPreenchidas.CSTUsadoCalculoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvBCSTRetNull() As Boolean
            Return Me.IsNull(Me.tableRetencoesNaoPreenchidas.vBCSTRetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvBCSTRetNull()
            Me(Me.tableRetencoesNaoPreenchidas.vBCSTRetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvICMSSubstitutoNull() As Boolean
            Return Me.IsNull(Me.tableRetencoesNaoPreenchidas.vICMSSubstitutoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvICMSSubstitutoNull()
            Me(Me.tableRetencoesNaoPreenchidas.vICMSSubstitutoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvICMSSTRetNull() As Boolean
            Return Me.IsNull(Me.tableRetencoesNaoPreenchidas.vICMSSTRetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvICMSSTRetNull()
            Me(Me.tableRetencoesNaoPreenchidas.vICMSSTRetColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class NFEEventosManifestacaoVsCancelamentoRow
        Inherits Global.System.Data.DataRow
        
        Private tableNFEEventosManifestacaoVsCancelamento As NFEEventosManifestacaoVsCancelamentoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableNFEEventosManifestacaoVsCancelamento = CType(Me.Table,NFEEventosManifestacaoVsCancelamentoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CnpjCpf() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventosManifestacaoVsCancelamento.CnpjCpfColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CnpjCpf' in table 'NFEEventosManifestacaoVsCancelamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventosManifestacaoVsCancelamento.CnpjCpfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RazaoSocial() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventosManifestacaoVsCancelamento.RazaoSocialColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RazaoSocial' in table 'NFEEventosManifestacaoVsCancelamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventosManifestacaoVsCancelamento.RazaoSocialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Serie() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventosManifestacaoVsCancelamento.SerieColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Serie' in table 'NFEEventosManifestacaoVsCancelamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventosManifestacaoVsCancelamento.SerieColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumeroNFE() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventosManifestacaoVsCancelamento.NumeroNFEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumeroNFE' in table 'NFEEventosManifestacaoVsCancelamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventosManifestacaoVsCancelamento.NumeroNFEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataEmissao() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventosManifestacaoVsCancelamento.DataEmissaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataEmissao' in table 'NFEEventosManifestacaoVsCancelamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventosManifestacaoVsCancelamento.DataEmissaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorTotal() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventosManifestacaoVsCancelamento.ValorTotalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorTotal' in table 'NFEEventosManifestacaoVsCancelamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventosManifestacaoVsCancelamento.ValorTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataHoraEnvioCancelamento() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventosManifestacaoVsCancelamento.DataHoraEnvioCancelamentoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataHoraEnvioCancelamento' in table 'NFEEventosManifestacaoVsCancelamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventosManifestacaoVsCancelamento.DataHoraEnvioCancelamentoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JustificativaCancelamento() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventosManifestacaoVsCancelamento.JustificativaCancelamentoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JustificativaCancelamento' in table 'NFEEventosManifestacaoVsCancelamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventosManifestacaoVsCancelamento.JustificativaCancelamentoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataHoraEnvioManifestacao() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventosManifestacaoVsCancelamento.DataHoraEnvioManifestacaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataHoraEnvioManifestacao' in table 'NFEEventosManifestacaoVsCancelamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventosManifestacaoVsCancelamento.DataHoraEnvioManifestacaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TipoEventoManifestacao() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventosManifestacaoVsCancelamento.TipoEventoManifestacaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TipoEventoManifestacao' in table 'NFEEventosManifestacaoVsCancelamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventosManifestacaoVsCancelamento.TipoEventoManifestacaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DescricaoEventoManifestacao() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventosManifestacaoVsCancelamento.DescricaoEventoManifestacaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DescricaoEventoManifestacao' in table 'NFEEventosManifestacaoVsCancelamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventosManifestacaoVsCancelamento.DescricaoEventoManifestacaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCnpjCpfNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventosManifestacaoVsCancelamento.CnpjCpfColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCnpjCpfNull()
            Me(Me.tableNFEEventosManifestacaoVsCancelamento.CnpjCpfColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRazaoSocialNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventosManifestacaoVsCancelamento.RazaoSocialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRazaoSocialNull()
            Me(Me.tableNFEEventosManifestacaoVsCancelamento.RazaoSocialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSerieNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventosManifestacaoVsCancelamento.SerieColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSerieNull()
            Me(Me.tableNFEEventosManifestacaoVsCancelamento.SerieColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumeroNFENull() As Boolean
            Return Me.IsNull(Me.tableNFEEventosManifestacaoVsCancelamento.NumeroNFEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumeroNFENull()
            Me(Me.tableNFEEventosManifestacaoVsCancelamento.NumeroNFEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataEmissaoNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventosManifestacaoVsCancelamento.DataEmissaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataEmissaoNull()
            Me(Me.tableNFEEventosManifestacaoVsCancelamento.DataEmissaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorTotalNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventosManifestacaoVsCancelamento.ValorTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorTotalNull()
            Me(Me.tableNFEEventosManifestacaoVsCancelamento.ValorTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataHoraEnvioCancelamentoNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventosManifestacaoVsCancelamento.DataHoraEnvioCancelamentoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataHoraEnvioCancelamentoNull()
            Me(Me.tableNFEEventosManifestacaoVsCancelamento.DataHoraEnvioCancelamentoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJustificativaCancelamentoNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventosManifestacaoVsCancelamento.JustificativaCancelamentoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJustificativaCancelamentoNull()
            Me(Me.tableNFEEventosManifestacaoVsCancelamento.JustificativaCancelamentoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataHoraEnvioManifestacaoNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventosManifestacaoVsCancelamento.DataHoraEnvioManifestacaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataHoraEnvioManifestacaoNull()
            Me(Me.tableNFEEventosManifestacaoVsCancelamento.DataHoraEnvioManifestacaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTipoEventoManifestacaoNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventosManifestacaoVsCancelamento.TipoEventoManifestacaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTipoEventoManifestacaoNull()
            Me(Me.tableNFEEventosManifestacaoVsCancelamento.TipoEventoManifestacaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoEventoManifestacaoNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventosManifestacaoVsCancelamento.DescricaoEventoManifestacaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoEventoManifestacaoNull()
            Me(Me.tableNFEEventosManifestacaoVsCancelamento.DescricaoEventoManifestacaoColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class InterestaduaisUso3_4_7_ARow
        Inherits Global.System.Data.DataRow
        
        Private tableInterestaduaisUso3_4_7_A As InterestaduaisUso3_4_7_ADataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInterestaduaisUso3_4_7_A = CType(Me.Table,InterestaduaisUso3_4_7_ADataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.DT_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DT_DOC' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.DT_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUM_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.NUM_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_DOC' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.NUM_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_PART() As String
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.COD_PARTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_PART' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.COD_PARTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R150_PART_NOME() As String
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.R150_PART_NOMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R150_PART_NOME' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.R150_PART_NOMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R150_PART_UF() As String
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.R150_PART_UFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R150_PART_UF' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.R150_PART_UFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UsoItem() As String
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.UsoItemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UsoItem' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.UsoItemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassificacaoUsoItem() As String
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.ClassificacaoUsoItemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClassificacaoUsoItem' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.ClassificacaoUsoItemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ativ39ICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.Ativ39ICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ativ39ICMS' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.Ativ39ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NCM() As String
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.NCMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NCM' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.NCMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_COD_ITEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.C170_COD_ITEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_COD_ITEM' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.C170_COD_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_DESCR_COMPL() As String
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.C170_DESCR_COMPLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_DESCR_COMPL' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.C170_DESCR_COMPLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.C170_CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_CFOP' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.C170_CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_CST_ICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.C170_CST_ICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_CST_ICMS' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.C170_CST_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_VL_BC_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.C170_VL_BC_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_VL_BC_ICMS' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.C170_VL_BC_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_ALIQ_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.C170_ALIQ_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_ALIQ_ICMS' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.C170_ALIQ_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_VL_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.C170_VL_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_VL_ICMS' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.C170_VL_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CADPROD_VL_BC_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.CADPROD_VL_BC_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CADPROD_VL_BC_ICMS' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.CADPROD_VL_BC_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CADPROD_ALIQ_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.CADPROD_ALIQ_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CADPROD_ALIQ_ICMS' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.CADPROD_ALIQ_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CADPROD_VL_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.CADPROD_VL_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CADPROD_VL_ICMS' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.CADPROD_VL_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Diferencial_Aliquota() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.Diferencial_AliquotaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Diferencial_Aliquota' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.Diferencial_AliquotaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Diferencial_Valor() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.Diferencial_ValorColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Diferencial_Valor' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.Diferencial_ValorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CADPROD_ALIQ_FCP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.CADPROD_ALIQ_FCPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CADPROD_ALIQ_FCP' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.CADPROD_ALIQ_FCPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CADPROD_VL_FCP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.CADPROD_VL_FCPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CADPROD_VL_FCP' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.CADPROD_VL_FCPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CADPROD_NCM() As String
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.CADPROD_NCMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CADPROD_NCM' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.CADPROD_NCMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Diferencial_Valor_Mais_FCP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.Diferencial_Valor_Mais_FCPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Diferencial_Valor_Mais_FCP' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.Diferencial_Valor_Mais_FCPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C197() As String
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.C197Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C197' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.C197Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property obs1() As String
            Get
                Try 
                    Return CType(Me(Me.tableInterestaduaisUso3_4_7_A.obs1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'obs1' in table 'InterestaduaisUso3_4_7_A' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInterestaduaisUso3_4_7_A.obs1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_DOCNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.DT_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_DOCNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.DT_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUM_DOCNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.NUM_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUM_DOCNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.NUM_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_PARTNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.COD_PARTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_PARTNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.COD_PARTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR150_PART_NOMENull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.R150_PART_NOMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR150_PART_NOMENull()
            Me(Me.tableInterestaduaisUso3_4_7_A.R150_PART_NOMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR150_PART_UFNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.R150_PART_UFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR150_PART_UFNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.R150_PART_UFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUsoItemNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.UsoItemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUsoItemNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.UsoItemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClassificacaoUsoItemNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.ClassificacaoUsoItemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClassificacaoUsoItemNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.ClassificacaoUsoItemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAtiv39ICMSNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.Ativ39ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAtiv39ICMSNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.Ativ39ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNCMNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.NCMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNCMNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.NCMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_COD_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.C170_COD_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_COD_ITEMNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.C170_COD_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_DESCR_COMPLNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.C170_DESCR_COMPLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_DESCR_COMPLNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.C170_DESCR_COMPLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_CFOPNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.C170_CFOPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_CFOPNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.C170_CFOPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_CST_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.C170_CST_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_CST_ICMSNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.C170_CST_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_BC_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.C170_VL_BC_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_BC_ICMSNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.C170_VL_BC_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_ALIQ_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.C170_ALIQ_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_ALIQ_ICMSNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.C170_ALIQ_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.C170_VL_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_ICMSNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.C170_VL_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCADPROD_VL_BC_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.CADPROD_VL_BC_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCADPROD_VL_BC_ICMSNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.CADPROD_VL_BC_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCADPROD_ALIQ_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.CADPROD_ALIQ_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCADPROD_ALIQ_ICMSNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.CADPROD_ALIQ_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCADPROD_VL_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.CADPROD_VL_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCADPROD_VL_ICMSNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.CADPROD_VL_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDiferencial_AliquotaNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.Diferencial_AliquotaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDiferencial_AliquotaNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.Diferencial_AliquotaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDiferencial_ValorNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.Diferencial_ValorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDiferencial_ValorNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.Diferencial_ValorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCADPROD_ALIQ_FCPNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.CADPROD_ALIQ_FCPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCADPROD_ALIQ_FCPNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.CADPROD_ALIQ_FCPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCADPROD_VL_FCPNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.CADPROD_VL_FCPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCADPROD_VL_FCPNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.CADPROD_VL_FCPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCADPROD_NCMNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.CADPROD_NCMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCADPROD_NCMNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.CADPROD_NCMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDiferencial_Valor_Mais_FCPNull() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.Diferencial_Valor_Mais_FCPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDiferencial_Valor_Mais_FCPNull()
            Me(Me.tableInterestaduaisUso3_4_7_A.Diferencial_Valor_Mais_FCPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC197Null() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.C197Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC197Null()
            Me(Me.tableInterestaduaisUso3_4_7_A.C197Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isobs1Null() As Boolean
            Return Me.IsNull(Me.tableInterestaduaisUso3_4_7_A.obs1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setobs1Null()
            Me(Me.tableInterestaduaisUso3_4_7_A.obs1Column) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class RelNFeRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As RelNFeRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As RelNFeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As RelNFeRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DivergenciasNCMRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DivergenciasNCMRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DivergenciasNCMRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DivergenciasNCMRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class SubstituicaoExternaRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As SubstituicaoExternaRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As SubstituicaoExternaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class relatorioRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As relatorioRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As relatorioRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As relatorioRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
