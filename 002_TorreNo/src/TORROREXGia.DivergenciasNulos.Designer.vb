Option Strict Off
Option Explicit On

Partial Public Class TORROREXGia
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DIVERGENCIASRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_ICMS_CADPROD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDIVERGENCIAS.VL_ICMS_CADPRODColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_ICMS_CADPROD' in table 'DIVERGENCIAS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDIVERGENCIAS.VL_ICMS_CADPRODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_ESTORNO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDIVERGENCIAS.VL_ESTORNOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_ESTORNO' in table 'DIVERGENCIAS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDIVERGENCIAS.VL_ESTORNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COBRAR_NF_COMPL() As String
            Get
                Try 
                    Return CType(Me(Me.tableDIVERGENCIAS.COBRAR_NF_COMPLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COBRAR_NF_COMPL' in table 'DIVERGENCIAS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDIVERGENCIAS.COBRAR_NF_COMPLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TIPO_E_S() As String
            Get
                Try 
                    Return CType(Me(Me.tableDIVERGENCIAS.TIPO_E_SColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TIPO_E_S' in table 'DIVERGENCIAS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDIVERGENCIAS.TIPO_E_SColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_REDUCAOBASEICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDIVERGENCIAS.XML_REDUCAOBASEICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_REDUCAOBASEICMS' in table 'DIVERGENCIAS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDIVERGENCIAS.XML_REDUCAOBASEICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_BC_ICMS_CADPROD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDIVERGENCIAS.VL_BC_ICMS_CADPRODColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_BC_ICMS_CADPROD' in table 'DIVERGENCIAS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDIVERGENCIAS.VL_BC_ICMS_CADPRODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CADPROD_ICMSREDUCOPEINT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDIVERGENCIAS.CADPROD_ICMSREDUCOPEINTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CADPROD_ICMSREDUCOPEINT' in table 'DIVERGENCIAS' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableDIVERGENCIAS.CADPROD_ICMSREDUCOPEINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableDIVERGENCIAS.C170_CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_CFOP' in table 'DIVERGENCIAS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDIVERGENCIAS.C170_CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HEADER() As String
            Get
                Try 
                    Return CType(Me(Me.tableDIVERGENCIAS.HEADERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HEADER' in table 'DIVERGENCIAS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDIVERGENCIAS.HEADERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TITLE_REPORT() As String
            Get
                Try 
                    Return CType(Me(Me.tableDIVERGENCIAS.TITLE_REPORTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TITLE_REPORT' in table 'DIVERGENCIAS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDIVERGENCIAS.TITLE_REPORTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_PARTNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.COD_PARTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_PARTNull()
            Me(Me.tableDIVERGENCIAS.COD_PARTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSERNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.SERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSERNull()
            Me(Me.tableDIVERGENCIAS.SERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUM_DOCNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.NUM_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUM_DOCNull()
            Me(Me.tableDIVERGENCIAS.NUM_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_E_SNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.DT_E_SColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_E_SNull()
            Me(Me.tableDIVERGENCIAS.DT_E_SColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.COD_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_ITEMNull()
            Me(Me.tableDIVERGENCIAS.COD_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_CSTPisNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.XML_CSTPisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_CSTPisNull()
            Me(Me.tableDIVERGENCIAS.XML_CSTPisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCSTPisSaidaNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.CSTPisSaidaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCSTPisSaidaNull()
            Me(Me.tableDIVERGENCIAS.CSTPisSaidaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_CSTCofinsNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.XML_CSTCofinsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_CSTCofinsNull()
            Me(Me.tableDIVERGENCIAS.XML_CSTCofinsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCSTCofinsSaidaNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.CSTCofinsSaidaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCSTCofinsSaidaNull()
            Me(Me.tableDIVERGENCIAS.CSTCofinsSaidaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCAIXAENTRADANull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.CAIXAENTRADAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCAIXAENTRADANull()
            Me(Me.tableDIVERGENCIAS.CAIXAENTRADAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOMPETENCIANull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.COMPETENCIAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOMPETENCIANull()
            Me(Me.tableDIVERGENCIAS.COMPETENCIAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_BC_PISNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.C170_VL_BC_PISColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_BC_PISNull()
            Me(Me.tableDIVERGENCIAS.C170_VL_BC_PISColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_ALIQ_PISNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.C170_ALIQ_PISColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_ALIQ_PISNull()
            Me(Me.tableDIVERGENCIAS.C170_ALIQ_PISColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_PISNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.C170_VL_PISColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_PISNull()
            Me(Me.tableDIVERGENCIAS.C170_VL_PISColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLRealPISAliqNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.LRealPISAliqColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLRealPISAliqNull()
            Me(Me.tableDIVERGENCIAS.LRealPISAliqColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCALC_PISNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.CALC_PISColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCALC_PISNull()
            Me(Me.tableDIVERGENCIAS.CALC_PISColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDIF_PISNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.DIF_PISColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDIF_PISNull()
            Me(Me.tableDIVERGENCIAS.DIF_PISColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_ALIQ_COFINSNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.C170_ALIQ_COFINSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_ALIQ_COFINSNull()
            Me(Me.tableDIVERGENCIAS.C170_ALIQ_COFINSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_COFINSNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.C170_VL_COFINSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_COFINSNull()
            Me(Me.tableDIVERGENCIAS.C170_VL_COFINSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLRealCOFINSAliqNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.LRealCOFINSAliqColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLRealCOFINSAliqNull()
            Me(Me.tableDIVERGENCIAS.LRealCOFINSAliqColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCALC_COFINSNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.CALC_COFINSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCALC_COFINSNull()
            Me(Me.tableDIVERGENCIAS.CALC_COFINSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDIF_COFINSNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.DIF_COFINSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDIF_COFINSNull()
            Me(Me.tableDIVERGENCIAS.DIF_COFINSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_DESCR_COMPLNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.C170_DESCR_COMPLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_DESCR_COMPLNull()
            Me(Me.tableDIVERGENCIAS.C170_DESCR_COMPLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_MODNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.COD_MODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_MODNull()
            Me(Me.tableDIVERGENCIAS.COD_MODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR150_PART_NOMENull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.R150_PART_NOMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR150_PART_NOMENull()
            Me(Me.tableDIVERGENCIAS.R150_PART_NOMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_DOCNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.DT_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_DOCNull()
            Me(Me.tableDIVERGENCIAS.DT_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_BC_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.C170_VL_BC_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_BC_ICMSNull()
            Me(Me.tableDIVERGENCIAS.C170_VL_BC_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXMLCST_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.XMLCST_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXMLCST_ICMSNull()
            Me(Me.tableDIVERGENCIAS.XMLCST_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_ALIQ_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.C170_ALIQ_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_ALIQ_ICMSNull()
            Me(Me.tableDIVERGENCIAS.C170_ALIQ_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.C170_VL_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_ICMSNull()
            Me(Me.tableDIVERGENCIAS.C170_VL_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_CST_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.C170_CST_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_CST_ICMSNull()
            Me(Me.tableDIVERGENCIAS.C170_CST_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR200_ALIQ_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.R200_ALIQ_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR200_ALIQ_ICMSNull()
            Me(Me.tableDIVERGENCIAS.R200_ALIQ_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ICMS_CADPRODNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.VL_ICMS_CADPRODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ICMS_CADPRODNull()
            Me(Me.tableDIVERGENCIAS.VL_ICMS_CADPRODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ESTORNONull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.VL_ESTORNOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ESTORNONull()
            Me(Me.tableDIVERGENCIAS.VL_ESTORNOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOBRAR_NF_COMPLNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.COBRAR_NF_COMPLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOBRAR_NF_COMPLNull()
            Me(Me.tableDIVERGENCIAS.COBRAR_NF_COMPLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTIPO_E_SNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.TIPO_E_SColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTIPO_E_SNull()
            Me(Me.tableDIVERGENCIAS.TIPO_E_SColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_REDUCAOBASEICMSNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.XML_REDUCAOBASEICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_REDUCAOBASEICMSNull()
            Me(Me.tableDIVERGENCIAS.XML_REDUCAOBASEICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_BC_ICMS_CADPRODNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.VL_BC_ICMS_CADPRODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_BC_ICMS_CADPRODNull()
            Me(Me.tableDIVERGENCIAS.VL_BC_ICMS_CADPRODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCADPROD_ICMSREDUCOPEINTNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.CADPROD_ICMSREDUCOPEINTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCADPROD_ICMSREDUCOPEINTNull()
            Me(Me.tableDIVERGENCIAS.CADPROD_ICMSREDUCOPEINTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_CFOPNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.C170_CFOPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_CFOPNull()
            Me(Me.tableDIVERGENCIAS.C170_CFOPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHEADERNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.HEADERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHEADERNull()
            Me(Me.tableDIVERGENCIAS.HEADERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTITLE_REPORTNull() As Boolean
            Return Me.IsNull(Me.tableDIVERGENCIAS.TITLE_REPORTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTITLE_REPORTNull()
            Me(Me.tableDIVERGENCIAS.TITLE_REPORTColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ITENSRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ITENSRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ITENSRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ITENSRow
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
    Public Class CONTABILISTARowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CONTABILISTARow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As CONTABILISTARow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As CONTABILISTARow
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
    Public Class ERROSRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ERROSRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ERROSRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ERROSRow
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
    Partial Public Class DIVERGENCIASRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DIVERGENCIASRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DIVERGENCIASRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
    End Class
    
End Class
