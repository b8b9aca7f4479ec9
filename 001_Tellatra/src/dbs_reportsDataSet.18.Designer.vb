Partial Public Class dbs_reportsDataSet
    Inherits Global.System.Data.DataSet
    
    Public Delegate Sub rpt_averiaRowChangeEventHandler(ByVal sender As Object, ByVal e As rpt_averiaRowChangeEvent)
    
    Public Delegate Sub rpt_bitacoraRowChangeEventHandler(ByVal sender As Object, ByVal e As rpt_bitacoraRowChangeEvent)
    
    Public Delegate Sub rpt_clienteRowChangeEventHandler(ByVal sender As Object, ByVal e As rpt_clienteRowChangeEvent)
    
    Public Delegate Sub rpt_etiq_clienteRowChangeEventHandler(ByVal sender As Object, ByVal e As rpt_etiq_clienteRowChangeEvent)
    
    Public Delegate Sub rpt_historiaRowChangeEventHandler(ByVal sender As Object, ByVal e As rpt_historiaRowChangeEvent)
    
    Public Delegate Sub rpt_horarioRowChangeEventHandler(ByVal sender As Object, ByVal e As rpt_horarioRowChangeEvent)
    
    Public Delegate Sub rpt_list_clienteRowChangeEventHandler(ByVal sender As Object, ByVal e As rpt_list_clienteRowChangeEvent)
    
    Public Delegate Sub rpt_list_correoRowChangeEventHandler(ByVal sender As Object, ByVal e As rpt_list_correoRowChangeEvent)
    
    Public Delegate Sub rpt_list_mensajesRowChangeEventHandler(ByVal sender As Object, ByVal e As rpt_list_mensajesRowChangeEvent)
    
    Public Delegate Sub rpt_list_telegramRowChangeEventHandler(ByVal sender As Object, ByVal e As rpt_list_telegramRowChangeEvent)
    
    Public Delegate Sub rpt_operadorRowChangeEventHandler(ByVal sender As Object, ByVal e As rpt_operadorRowChangeEvent)
    
    Public Delegate Sub rpt_panelRowChangeEventHandler(ByVal sender As Object, ByVal e As rpt_panelRowChangeEvent)
    
    Public Delegate Sub rpt_partRowChangeEventHandler(ByVal sender As Object, ByVal e As rpt_partRowChangeEvent)
    
    Public Delegate Sub rpt_usrRowChangeEventHandler(ByVal sender As Object, ByVal e As rpt_usrRowChangeEvent)
    
    Public Delegate Sub rpt_zoneRowChangeEventHandler(ByVal sender As Object, ByVal e As rpt_zoneRowChangeEvent)
    
    Partial Public Class rpt_zoneRowChangeEvent
        Inherits Global.System.EventArgs
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
End Class
