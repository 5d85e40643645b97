Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CIAP_ApropriacaoRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL07Null()
            Me(Me.tableCIAP_Apropriacao.COL07Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL08Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL08Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL08Null()
            Me(Me.tableCIAP_Apropriacao.COL08Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL09Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL09Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL09Null()
            Me(Me.tableCIAP_Apropriacao.COL09Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL10Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL10Null()
            Me(Me.tableCIAP_Apropriacao.COL10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL11Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL11Null()
            Me(Me.tableCIAP_Apropriacao.COL11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL12Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL12Null()
            Me(Me.tableCIAP_Apropriacao.COL12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL13Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL13Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL13Null()
            Me(Me.tableCIAP_Apropriacao.COL13Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL14Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL14Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL14Null()
            Me(Me.tableCIAP_Apropriacao.COL14Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL15Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL15Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL15Null()
            Me(Me.tableCIAP_Apropriacao.COL15Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL16Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL16Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL16Null()
            Me(Me.tableCIAP_Apropriacao.COL16Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL17Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL17Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL17Null()
            Me(Me.tableCIAP_Apropriacao.COL17Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL18Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL18Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL18Null()
            Me(Me.tableCIAP_Apropriacao.COL18Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL19Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL19Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL19Null()
            Me(Me.tableCIAP_Apropriacao.COL19Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL20Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL20Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL20Null()
            Me(Me.tableCIAP_Apropriacao.COL20Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL21Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL21Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL21Null()
            Me(Me.tableCIAP_Apropriacao.COL21Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL22Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL22Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL22Null()
            Me(Me.tableCIAP_Apropriacao.COL22Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL23Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL23Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL23Null()
            Me(Me.tableCIAP_Apropriacao.COL23Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL24Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL24Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL24Null()
            Me(Me.tableCIAP_Apropriacao.COL24Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL25Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL25Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL25Null()
            Me(Me.tableCIAP_Apropriacao.COL25Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL26Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL26Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL26Null()
            Me(Me.tableCIAP_Apropriacao.COL26Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL27Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL27Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL27Null()
            Me(Me.tableCIAP_Apropriacao.COL27Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL28Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL28Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL28Null()
            Me(Me.tableCIAP_Apropriacao.COL28Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL29Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL29Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL29Null()
            Me(Me.tableCIAP_Apropriacao.COL29Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL30Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL30Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL30Null()
            Me(Me.tableCIAP_Apropriacao.COL30Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL31Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL31Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL31Null()
            Me(Me.tableCIAP_Apropriacao.COL31Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL32Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL32Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL32Null()
            Me(Me.tableCIAP_Apropriacao.COL32Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL33Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL33Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL33Null()
            Me(Me.tableCIAP_Apropriacao.COL33Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL34Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL34Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL34Null()
            Me(Me.tableCIAP_Apropriacao.COL34Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL35Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL35Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL35Null()
            Me(Me.tableCIAP_Apropriacao.COL35Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL36Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL36Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL36Null()
            Me(Me.tableCIAP_Apropriacao.COL36Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL37Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL37Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL37Null()
            Me(Me.tableCIAP_Apropriacao.COL37Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL38Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL38Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL38Null()
            Me(Me.tableCIAP_Apropriacao.COL38Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL39Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL39Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL39Null()
            Me(Me.tableCIAP_Apropriacao.COL39Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL40Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL40Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL40Null()
            Me(Me.tableCIAP_Apropriacao.COL40Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL41Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL41Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL41Null()
            Me(Me.tableCIAP_Apropriacao.COL41Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL42Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL42Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL42Null()
            Me(Me.tableCIAP_Apropriacao.COL42Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL43Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL43Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL43Null()
            Me(Me.tableCIAP_Apropriacao.COL43Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL44Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL44Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL44Null()
            Me(Me.tableCIAP_Apropriacao.COL44Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL45Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL45Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL45Null()
            Me(Me.tableCIAP_Apropriacao.COL45Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL46Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL46Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL46Null()
            Me(Me.tableCIAP_Apropriacao.COL46Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL47Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL47Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL47Null()
            Me(Me.tableCIAP_Apropriacao.COL47Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL48Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL48Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL48Null()
            Me(Me.tableCIAP_Apropriacao.COL48Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT01Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT01Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT01Null()
            Me(Me.tableCIAP_Apropriacao.FAT01Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT02Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT02Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT02Null()
            Me(Me.tableCIAP_Apropriacao.FAT02Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT03Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT03Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT03Null()
            Me(Me.tableCIAP_Apropriacao.FAT03Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT04Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT04Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT04Null()
            Me(Me.tableCIAP_Apropriacao.FAT04Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT05Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT05Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT05Null()
            Me(Me.tableCIAP_Apropriacao.FAT05Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT06Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT06Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT06Null()
            Me(Me.tableCIAP_Apropriacao.FAT06Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT07Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT07Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT07Null()
            Me(Me.tableCIAP_Apropriacao.FAT07Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT08Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT08Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT08Null()
            Me(Me.tableCIAP_Apropriacao.FAT08Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT09Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT09Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT09Null()
            Me(Me.tableCIAP_Apropriacao.FAT09Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT10Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT10Null()
            Me(Me.tableCIAP_Apropriacao.FAT10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT11Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT11Null()
            Me(Me.tableCIAP_Apropriacao.FAT11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT12Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT12Null()
            Me(Me.tableCIAP_Apropriacao.FAT12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT13Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT13Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT13Null()
            Me(Me.tableCIAP_Apropriacao.FAT13Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT14Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT14Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT14Null()
            Me(Me.tableCIAP_Apropriacao.FAT14Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT15Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT15Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT15Null()
            Me(Me.tableCIAP_Apropriacao.FAT15Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT16Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT16Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT16Null()
            Me(Me.tableCIAP_Apropriacao.FAT16Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT17Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT17Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT17Null()
            Me(Me.tableCIAP_Apropriacao.FAT17Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT18Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT18Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT18Null()
            Me(Me.tableCIAP_Apropriacao.FAT18Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT19Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT19Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT19Null()
            Me(Me.tableCIAP_Apropriacao.FAT19Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT20Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT20Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT20Null()
            Me(Me.tableCIAP_Apropriacao.FAT20Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT21Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT21Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT21Null()
            Me(Me.tableCIAP_Apropriacao.FAT21Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT22Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT22Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT22Null()
            Me(Me.tableCIAP_Apropriacao.FAT22Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT23Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT23Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT23Null()
            Me(Me.tableCIAP_Apropriacao.FAT23Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT24Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT24Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT24Null()
            Me(Me.tableCIAP_Apropriacao.FAT24Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT25Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT25Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT25Null()
            Me(Me.tableCIAP_Apropriacao.FAT25Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT26Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT26Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT26Null()
            Me(Me.tableCIAP_Apropriacao.FAT26Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT27Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT27Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT27Null()
            Me(Me.tableCIAP_Apropriacao.FAT27Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT28Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT28Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT28Null()
            Me(Me.tableCIAP_Apropriacao.FAT28Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT29Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT29Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT29Null()
            Me(Me.tableCIAP_Apropriacao.FAT29Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT30Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT30Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT30Null()
            Me(Me.tableCIAP_Apropriacao.FAT30Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT31Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT31Column)
        End Function
        
    End Class
    
End Class
