Option Strict Off
Option Explicit On

Partial Public Class TORROREXGia
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DIVERGENCIASRowChangeEvent
        Inherits Global.System.EventArgs
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DIVERGENCIASRow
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
    
    Public Delegate Sub DIVERGENCIASRowChangeEventHandler(ByVal sender As Object, ByVal e As DIVERGENCIASRowChangeEvent)
    
    Public Delegate Sub CONTABILISTARowChangeEventHandler(ByVal sender As Object, ByVal e As CONTABILISTARowChangeEvent)
    
    Public Delegate Sub ITENSRowChangeEventHandler(ByVal sender As Object, ByVal e As ITENSRowChangeEvent)
    
    Public Delegate Sub ERROSRowChangeEventHandler(ByVal sender As Object, ByVal e As ERROSRowChangeEvent)
End Class
