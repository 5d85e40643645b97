Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CIAP_ApropriacaoRow
        Inherits Global.System.Data.DataRow
        
        Private tableCIAP_Apropriacao As CIAP_ApropriacaoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL15() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL15Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL15' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL16() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL16Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL16' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL17() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL17Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL17' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL18() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL18Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL18' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL19() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL19Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL19' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL20() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL20Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL20' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL20Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL21() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL21Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL21' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL21Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL22() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL22Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL22' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL22Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL23() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL23Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL23' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL23Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL24() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL24Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL24' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL24Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL25() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL25Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL25' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL25Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL26() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL26Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL26' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL26Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL27() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL27Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL27' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL27Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL28() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL28Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL28' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL28Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL29() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL29Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL29' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL29Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL30() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL30Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL30' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL30Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL31() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL31Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL31' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL31Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL32() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL32Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL32' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL32Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL33() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL33Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL33' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL33Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL34() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL34Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL34' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL34Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL35() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL35Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL35' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL35Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL36() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL36Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL36' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL36Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL37() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL37Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL37' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL37Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL38() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL38Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL38' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL38Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL39() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL39Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL39' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL39Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL40() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL40Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL40' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL40Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL41() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL41Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL41' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL41Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL42() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL42Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL42' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL42Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL43() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL43Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL43' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL43Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL44() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL44Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL44' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL44Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL45() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL45Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL45' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL45Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL46() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL46Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL46' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL46Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL47() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL47Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL47' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL47Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL48() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL48Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL48' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL48Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT01() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT01Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT01' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT02() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT02Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT02' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT03() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT03Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT03' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT04() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT04Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT04' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT04Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT05() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT05Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT05' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT05Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT06() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT06Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT06' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT06Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT07() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT07Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT07' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT07Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT08() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT08Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT08' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT08Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT09() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT09Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT09' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT09Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAT10() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.FAT10Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAT10' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.FAT10Column) = value
            End Set
        End Property
        
    End Class
    
End Class
