Option Strict Off
Option Explicit On

Partial Public Class TSPED_Relatorio
    Inherits Global.System.Data.DataSet
    
    Public Delegate Sub APURRowChangeEventHandler(ByVal sender As Object, ByVal e As APURRowChangeEvent)
    
    Public Delegate Sub APUR_SUB01RowChangeEventHandler(ByVal sender As Object, ByVal e As APUR_SUB01RowChangeEvent)
    
    Public Delegate Sub APUR_SUB02RowChangeEventHandler(ByVal sender As Object, ByVal e As APUR_SUB02RowChangeEvent)
    
    Public Delegate Sub APUR_SUB03RowChangeEventHandler(ByVal sender As Object, ByVal e As APUR_SUB03RowChangeEvent)
    
    Public Delegate Sub APUR_SUB04RowChangeEventHandler(ByVal sender As Object, ByVal e As APUR_SUB04RowChangeEvent)
    
    Public Delegate Sub APUR_SUB05RowChangeEventHandler(ByVal sender As Object, ByVal e As APUR_SUB05RowChangeEvent)
    
    Public Delegate Sub ConsultaLogAlteracaoRowChangeEventHandler(ByVal sender As Object, ByVal e As ConsultaLogAlteracaoRowChangeEvent)
    
    Public Delegate Sub ConsultaLogAlteracaoSATRowChangeEventHandler(ByVal sender As Object, ByVal e As ConsultaLogAlteracaoSATRowChangeEvent)
    
    Public Delegate Sub TSPED_FiltrarPorUFRowChangeEventHandler(ByVal sender As Object, ByVal e As TSPED_FiltrarPorUFRowChangeEvent)
    
    Public Delegate Sub TSPED_RegistroApuracaoICMSAliquotasRowChangeEventHandler(ByVal sender As Object, ByVal e As TSPED_RegistroApuracaoICMSAliquotasRowChangeEvent)
    
    Public Delegate Sub TSPED_RegistroApuracaoICMSRowChangeEventHandler(ByVal sender As Object, ByVal e As TSPED_RegistroApuracaoICMSRowChangeEvent)
    
    Public Delegate Sub TSPED_RessarcimentoFase2RowChangeEventHandler(ByVal sender As Object, ByVal e As TSPED_RessarcimentoFase2RowChangeEvent)
    
    Public Delegate Sub TSPED_RessarcimentoRowChangeEventHandler(ByVal sender As Object, ByVal e As TSPED_RessarcimentoRowChangeEvent)
    
    Partial Public Class APUR_SUB05RowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
End Class
