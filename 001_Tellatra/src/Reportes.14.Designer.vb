Option Strict Off
Option Explicit On

Partial Public Class Reportes
    Inherits Global.System.Data.DataSet

    Partial Public Class rpt_list_mensajesRow
        Inherits Global.System.Data.DataRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property cuenta_mst() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_list_mensajes.cuenta_mstColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cuenta_mst' de la tabla 'rpt_list_mensajes' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_list_mensajes.cuenta_mstColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property nom_cuenta() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_list_mensajes.nom_cuentaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nom_cuenta' de la tabla 'rpt_list_mensajes' es DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_list_mensajes.nom_cuentaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property num_sms() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_list_mensajes.num_smsColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'num_sms' de la tabla 'rpt_list_mensajes' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_list_mensajes.num_smsColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property referencia() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_list_mensajes.referenciaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'referencia' de la tabla 'rpt_list_mensajes' es DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_list_mensajes.referenciaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Iscuenta_mstNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_mensajes.cuenta_mstColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setcuenta_mstNull()
            Me(Me.tablerpt_list_mensajes.cuenta_mstColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isnom_cuentaNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_mensajes.nom_cuentaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setnom_cuentaNull()
            Me(Me.tablerpt_list_mensajes.nom_cuentaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isnum_smsNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_mensajes.num_smsColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setnum_smsNull()
            Me(Me.tablerpt_list_mensajes.num_smsColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsreferenciaNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_mensajes.referenciaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetreferenciaNull()
            Me(Me.tablerpt_list_mensajes.referenciaColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class rpt_list_telegramRow
        Inherits Global.System.Data.DataRow

        Private tablerpt_list_telegram As rpt_list_telegramDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerpt_list_telegram = CType(Me.Table, rpt_list_telegramDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property cuenta_mst() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_list_telegram.cuenta_mstColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cuenta_mst' de la tabla 'rpt_list_telegram' es DBNul"& _ 
                        "l.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_list_telegram.cuenta_mstColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property nom_cuenta() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_list_telegram.nom_cuentaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nom_cuenta' de la tabla 'rpt_list_telegram' es DBNu"& _ 
                        "ll.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_list_telegram.nom_cuentaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property num_telegram() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_list_telegram.num_telegramColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'num_telegram' de la tabla 'rpt_list_telegram' es DB"& _ 
                        "Null.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_list_telegram.num_telegramColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property referencia() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_list_telegram.referenciaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'referencia' de la tabla 'rpt_list_telegram' es DBNu"& _ 
                        "ll.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_list_telegram.referenciaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Iscuenta_mstNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_telegram.cuenta_mstColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setcuenta_mstNull()
            Me(Me.tablerpt_list_telegram.cuenta_mstColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isnom_cuentaNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_telegram.nom_cuentaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setnom_cuentaNull()
            Me(Me.tablerpt_list_telegram.nom_cuentaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isnum_telegramNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_telegram.num_telegramColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setnum_telegramNull()
            Me(Me.tablerpt_list_telegram.num_telegramColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsreferenciaNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_telegram.referenciaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetreferenciaNull()
            Me(Me.tablerpt_list_telegram.referenciaColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class rpt_operadorRow
        Inherits Global.System.Data.DataRow

        Private tablerpt_operador As rpt_operadorDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerpt_operador = CType(Me.Table, rpt_operadorDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property fecha() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_operador.fechaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'fecha' de la tabla 'rpt_operador' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_operador.fechaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property hora() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_operador.horaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'hora' de la tabla 'rpt_operador' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_operador.horaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property cuenta_mst() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_operador.cuenta_mstColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cuenta_mst' de la tabla 'rpt_operador' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_operador.cuenta_mstColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property num_part() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_operador.num_partColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'num_part' de la tabla 'rpt_operador' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_operador.num_partColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property opr() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_operador.oprColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'opr' de la tabla 'rpt_operador' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_operador.oprColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property tipo() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_operador.tipoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'tipo' de la tabla 'rpt_operador' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_operador.tipoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property descripcion() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_operador.descripcionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcion' de la tabla 'rpt_operador' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_operador.descripcionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property comentario() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_operador.comentarioColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'comentario' de la tabla 'rpt_operador' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_operador.comentarioColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsfechaNull() As Boolean
            Return Me.IsNull(Me.tablerpt_operador.fechaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetfechaNull()
            Me(Me.tablerpt_operador.fechaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IshoraNull() As Boolean
            Return Me.IsNull(Me.tablerpt_operador.horaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SethoraNull()
            Me(Me.tablerpt_operador.horaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Iscuenta_mstNull() As Boolean
            Return Me.IsNull(Me.tablerpt_operador.cuenta_mstColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setcuenta_mstNull()
            Me(Me.tablerpt_operador.cuenta_mstColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isnum_partNull() As Boolean
            Return Me.IsNull(Me.tablerpt_operador.num_partColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setnum_partNull()
            Me(Me.tablerpt_operador.num_partColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsoprNull() As Boolean
            Return Me.IsNull(Me.tablerpt_operador.oprColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetoprNull()
            Me(Me.tablerpt_operador.oprColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IstipoNull() As Boolean
            Return Me.IsNull(Me.tablerpt_operador.tipoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SettipoNull()
            Me(Me.tablerpt_operador.tipoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdescripcionNull() As Boolean
            Return Me.IsNull(Me.tablerpt_operador.descripcionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdescripcionNull()
            Me(Me.tablerpt_operador.descripcionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscomentarioNull() As Boolean
            Return Me.IsNull(Me.tablerpt_operador.comentarioColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcomentarioNull()
            Me(Me.tablerpt_operador.comentarioColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class rpt_panelRow
        Inherits Global.System.Data.DataRow

        Private tablerpt_panel As rpt_panelDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerpt_panel = CType(Me.Table, rpt_panelDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property cuenta_mst() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_panel.cuenta_mstColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cuenta_mst' de la tabla 'rpt_panel' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_panel.cuenta_mstColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property nom_cuenta() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_panel.nom_cuentaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nom_cuenta' de la tabla 'rpt_panel' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_panel.nom_cuentaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property marca() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_panel.marcaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'marca' de la tabla 'rpt_panel' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_panel.marcaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property modelo() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_panel.modeloColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'modelo' de la tabla 'rpt_panel' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_panel.modeloColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property version() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_panel.versionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'version' de la tabla 'rpt_panel' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_panel.versionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ubicacion() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_panel.ubicacionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ubicacion' de la tabla 'rpt_panel' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_panel.ubicacionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property numero() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_panel.numeroColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'numero' de la tabla 'rpt_panel' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_panel.numeroColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property bkp_numero() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_panel.bkp_numeroColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'bkp_numero' de la tabla 'rpt_panel' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_panel.bkp_numeroColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property observaciones() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_panel.observacionesColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'observaciones' de la tabla 'rpt_panel' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_panel.observacionesColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property fecha_inst() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_panel.fecha_instColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'fecha_inst' de la tabla 'rpt_panel' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_panel.fecha_instColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property direccion_ip() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_panel.direccion_ipColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'direccion_ip' de la tabla 'rpt_panel' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_panel.direccion_ipColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property tecnico() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_panel.tecnicoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'tecnico' de la tabla 'rpt_panel' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_panel.tecnicoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property coaccion_cod() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_panel.coaccion_codColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'coaccion_cod' de la tabla 'rpt_panel' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_panel.coaccion_codColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property master_cod() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_panel.master_codColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'master_cod' de la tabla 'rpt_panel' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_panel.master_codColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property install_cod() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_panel.install_codColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'install_cod' de la tabla 'rpt_panel' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_panel.install_codColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property dls_cod() As String
            Get
                Try
                    Return CType(Me(Me.tablerpt_panel.dls_codColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'dls_cod' de la tabla 'rpt_panel' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerpt_panel.dls_codColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Iscuenta_mstNull() As Boolean
            Return Me.IsNull(Me.tablerpt_panel.cuenta_mstColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setcuenta_mstNull()
            Me(Me.tablerpt_panel.cuenta_mstColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isnom_cuentaNull() As Boolean
            Return Me.IsNull(Me.tablerpt_panel.nom_cuentaColumn)
        End Function
    End Class

End Class
