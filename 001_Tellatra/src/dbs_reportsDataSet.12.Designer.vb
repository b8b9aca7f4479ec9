Partial Public Class dbs_reportsDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rpt_averiaRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property detalle() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_averia.detalleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'detalle' de la tabla 'rpt_averia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_averia.detalleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property comentario() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_averia.comentarioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'comentario' de la tabla 'rpt_averia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_averia.comentarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfechaNull() As Boolean
            Return Me.IsNull(Me.tablerpt_averia.fechaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfechaNull()
            Me(Me.tablerpt_averia.fechaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IshoraNull() As Boolean
            Return Me.IsNull(Me.tablerpt_averia.horaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SethoraNull()
            Me(Me.tablerpt_averia.horaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsclienteNull() As Boolean
            Return Me.IsNull(Me.tablerpt_averia.clienteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetclienteNull()
            Me(Me.tablerpt_averia.clienteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isfecha_rNull() As Boolean
            Return Me.IsNull(Me.tablerpt_averia.fecha_rColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setfecha_rNull()
            Me(Me.tablerpt_averia.fecha_rColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ishora_rNull() As Boolean
            Return Me.IsNull(Me.tablerpt_averia.hora_rColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sethora_rNull()
            Me(Me.tablerpt_averia.hora_rColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdtecnicoNull() As Boolean
            Return Me.IsNull(Me.tablerpt_averia.dtecnicoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdtecnicoNull()
            Me(Me.tablerpt_averia.dtecnicoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdetalleNull() As Boolean
            Return Me.IsNull(Me.tablerpt_averia.detalleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdetalleNull()
            Me(Me.tablerpt_averia.detalleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscomentarioNull() As Boolean
            Return Me.IsNull(Me.tablerpt_averia.comentarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcomentarioNull()
            Me(Me.tablerpt_averia.comentarioColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rpt_bitacoraRow
        Inherits Global.System.Data.DataRow
        
        Private tablerpt_bitacora As rpt_bitacoraDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerpt_bitacora = CType(Me.Table,rpt_bitacoraDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Id() As Integer
            Get
                Return CType(Me(Me.tablerpt_bitacora.IdColumn),Integer)
            End Get
            Set
                Me(Me.tablerpt_bitacora.IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fecha() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_bitacora.fechaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'fecha' de la tabla 'rpt_bitacora' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_bitacora.fechaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hora() As Date
            Get
                Try 
                    Return CType(Me(Me.tablerpt_bitacora.horaColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'hora' de la tabla 'rpt_bitacora' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_bitacora.horaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cuenta_mst() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_bitacora.cuenta_mstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cuenta_mst' de la tabla 'rpt_bitacora' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_bitacora.cuenta_mstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombre() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_bitacora.nombreColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombre' de la tabla 'rpt_bitacora' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_bitacora.nombreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property num_part() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_bitacora.num_partColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'num_part' de la tabla 'rpt_bitacora' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_bitacora.num_partColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property particion() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_bitacora.particionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'particion' de la tabla 'rpt_bitacora' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_bitacora.particionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property codigo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_bitacora.codigoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'codigo' de la tabla 'rpt_bitacora' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_bitacora.codigoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tipo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_bitacora.tipoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'tipo' de la tabla 'rpt_bitacora' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_bitacora.tipoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property opr() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_bitacora.oprColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'opr' de la tabla 'rpt_bitacora' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_bitacora.oprColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcion() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_bitacora.descripcionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcion' de la tabla 'rpt_bitacora' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_bitacora.descripcionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property comentario() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_bitacora.comentarioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'comentario' de la tabla 'rpt_bitacora' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_bitacora.comentarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfechaNull() As Boolean
            Return Me.IsNull(Me.tablerpt_bitacora.fechaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfechaNull()
            Me(Me.tablerpt_bitacora.fechaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IshoraNull() As Boolean
            Return Me.IsNull(Me.tablerpt_bitacora.horaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SethoraNull()
            Me(Me.tablerpt_bitacora.horaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscuenta_mstNull() As Boolean
            Return Me.IsNull(Me.tablerpt_bitacora.cuenta_mstColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcuenta_mstNull()
            Me(Me.tablerpt_bitacora.cuenta_mstColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreNull() As Boolean
            Return Me.IsNull(Me.tablerpt_bitacora.nombreColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreNull()
            Me(Me.tablerpt_bitacora.nombreColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnum_partNull() As Boolean
            Return Me.IsNull(Me.tablerpt_bitacora.num_partColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnum_partNull()
            Me(Me.tablerpt_bitacora.num_partColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsparticionNull() As Boolean
            Return Me.IsNull(Me.tablerpt_bitacora.particionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetparticionNull()
            Me(Me.tablerpt_bitacora.particionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscodigoNull() As Boolean
            Return Me.IsNull(Me.tablerpt_bitacora.codigoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcodigoNull()
            Me(Me.tablerpt_bitacora.codigoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstipoNull() As Boolean
            Return Me.IsNull(Me.tablerpt_bitacora.tipoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettipoNull()
            Me(Me.tablerpt_bitacora.tipoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsoprNull() As Boolean
            Return Me.IsNull(Me.tablerpt_bitacora.oprColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetoprNull()
            Me(Me.tablerpt_bitacora.oprColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionNull() As Boolean
            Return Me.IsNull(Me.tablerpt_bitacora.descripcionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionNull()
            Me(Me.tablerpt_bitacora.descripcionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscomentarioNull() As Boolean
            Return Me.IsNull(Me.tablerpt_bitacora.comentarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcomentarioNull()
            Me(Me.tablerpt_bitacora.comentarioColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rpt_clienteRow
        Inherits Global.System.Data.DataRow
        
        Private tablerpt_cliente As rpt_clienteDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerpt_cliente = CType(Me.Table,rpt_clienteDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Id() As Integer
            Get
                Return CType(Me(Me.tablerpt_cliente.IdColumn),Integer)
            End Get
            Set
                Me(Me.tablerpt_cliente.IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cuenta_mst() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_cliente.cuenta_mstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cuenta_mst' de la tabla 'rpt_cliente' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_cliente.cuenta_mstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nom_cuenta() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_cliente.nom_cuentaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nom_cuenta' de la tabla 'rpt_cliente' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_cliente.nom_cuentaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property direccion() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_cliente.direccionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'direccion' de la tabla 'rpt_cliente' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_cliente.direccionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ciudad() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_cliente.ciudadColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ciudad' de la tabla 'rpt_cliente' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_cliente.ciudadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nota() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_cliente.notaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nota' de la tabla 'rpt_cliente' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_cliente.notaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ini_monitoreo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_cliente.ini_monitoreoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ini_monitoreo' de la tabla 'rpt_cliente' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_cliente.ini_monitoreoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property num_id() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_cliente.num_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'num_id' de la tabla 'rpt_cliente' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_cliente.num_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscuenta_mstNull() As Boolean
            Return Me.IsNull(Me.tablerpt_cliente.cuenta_mstColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcuenta_mstNull()
            Me(Me.tablerpt_cliente.cuenta_mstColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnom_cuentaNull() As Boolean
            Return Me.IsNull(Me.tablerpt_cliente.nom_cuentaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnom_cuentaNull()
            Me(Me.tablerpt_cliente.nom_cuentaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdireccionNull() As Boolean
            Return Me.IsNull(Me.tablerpt_cliente.direccionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdireccionNull()
            Me(Me.tablerpt_cliente.direccionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsciudadNull() As Boolean
            Return Me.IsNull(Me.tablerpt_cliente.ciudadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetciudadNull()
            Me(Me.tablerpt_cliente.ciudadColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnotaNull() As Boolean
            Return Me.IsNull(Me.tablerpt_cliente.notaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnotaNull()
            Me(Me.tablerpt_cliente.notaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isini_monitoreoNull() As Boolean
            Return Me.IsNull(Me.tablerpt_cliente.ini_monitoreoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setini_monitoreoNull()
            Me(Me.tablerpt_cliente.ini_monitoreoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnum_idNull() As Boolean
            Return Me.IsNull(Me.tablerpt_cliente.num_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnum_idNull()
            Me(Me.tablerpt_cliente.num_idColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class rpt_etiq_clienteRow
        Inherits Global.System.Data.DataRow
        
        Private tablerpt_etiq_cliente As rpt_etiq_clienteDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerpt_etiq_cliente = CType(Me.Table,rpt_etiq_clienteDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Id() As Integer
            Get
                Return CType(Me(Me.tablerpt_etiq_cliente.IdColumn),Integer)
            End Get
            Set
                Me(Me.tablerpt_etiq_cliente.IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cuenta_mst() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_etiq_cliente.cuenta_mstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cuenta_mst' de la tabla 'rpt_etiq_cliente' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_etiq_cliente.cuenta_mstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nom_cuenta() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_etiq_cliente.nom_cuentaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nom_cuenta' de la tabla 'rpt_etiq_cliente' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_etiq_cliente.nom_cuentaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property direccion() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_etiq_cliente.direccionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'direccion' de la tabla 'rpt_etiq_cliente' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_etiq_cliente.direccionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ciudad() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_etiq_cliente.ciudadColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ciudad' de la tabla 'rpt_etiq_cliente' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_etiq_cliente.ciudadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property num_part() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_etiq_cliente.num_partColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'num_part' de la tabla 'rpt_etiq_cliente' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_etiq_cliente.num_partColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
