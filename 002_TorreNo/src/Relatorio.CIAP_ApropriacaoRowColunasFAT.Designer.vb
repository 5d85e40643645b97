Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CIAP_ApropriacaoRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT11() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT11Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT11' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT12' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT13() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT13Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT13' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT14() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT14Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT14' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT15() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT15Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT15' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT16() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT16Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT16' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT17() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT17Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT17' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT18() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT18Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT18' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT19() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT19Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT19' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT20() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT20Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT20' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT20Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT21() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT21Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT21' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT21Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT22() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT22Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT22' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT22Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT23() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT23Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT23' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT23Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT24() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT24Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT24' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT24Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT25() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT25Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT25' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT25Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT26() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT26Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT26' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT26Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT27() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT27Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT27' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT27Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT28() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT28Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT28' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT28Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT29() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT29Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT29' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT29Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT30() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT30Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT30' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT30Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT31() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT31Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT31' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT31Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT32() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT32Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT32' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT32Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT33() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT33Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT33' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT33Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT34() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT34Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT34' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT34Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT35() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT35Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT35' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT35Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT36() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT36Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT36' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT36Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT37() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT37Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT37' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT37Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT38() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT38Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT38' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT38Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT39() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT39Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT39' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT39Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT40() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT40Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT40' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT40Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT41() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT41Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT41' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT41Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT42() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT42Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT42' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT42Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT43() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT43Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT43' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT43Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT44() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT44Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT44' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT44Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT45() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT45Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT45' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT45Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT46() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT46Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT46' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT46Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT47() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT47Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT47' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT47Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT48() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT48Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT48' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT48Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_IND_BEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COD_IND_BEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_IND_BEM' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COD_IND_BEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_PART() As String
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COD_PARTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_PART' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COD_PARTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL01Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL01Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL01Null()
            Me(Me.tableCIAP_Apropriacao.COL01Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL02Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL02Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL02Null()
            Me(Me.tableCIAP_Apropriacao.COL02Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL03Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL03Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL03Null()
            Me(Me.tableCIAP_Apropriacao.COL03Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL04Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL04Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL04Null()
            Me(Me.tableCIAP_Apropriacao.COL04Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL05Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL05Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL05Null()
            Me(Me.tableCIAP_Apropriacao.COL05Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL06Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL06Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL06Null()
            Me(Me.tableCIAP_Apropriacao.COL06Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL07Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COL07Column)
        End Function
        
    End Class
    
End Class
