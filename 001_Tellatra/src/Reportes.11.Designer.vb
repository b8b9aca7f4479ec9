Partial Public Class Reportes
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rpt_bitacoraRow
        Inherits Global.System.Data.DataRow
        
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
    Public Class rpt_etiq_clienteRow
        Inherits Global.System.Data.DataRow
        
        Private tablerpt_etiq_cliente As rpt_etiq_clienteDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerpt_etiq_cliente = CType(Me.Table,rpt_etiq_clienteDataTable)
        End Sub
        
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property particion() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_etiq_cliente.particionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'particion' de la tabla 'rpt_etiq_cliente' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_etiq_cliente.particionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property num_id() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_etiq_cliente.num_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'num_id' de la tabla 'rpt_etiq_cliente' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_etiq_cliente.num_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscuenta_mstNull() As Boolean
            Return Me.IsNull(Me.tablerpt_etiq_cliente.cuenta_mstColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcuenta_mstNull()
            Me(Me.tablerpt_etiq_cliente.cuenta_mstColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnom_cuentaNull() As Boolean
            Return Me.IsNull(Me.tablerpt_etiq_cliente.nom_cuentaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnom_cuentaNull()
            Me(Me.tablerpt_etiq_cliente.nom_cuentaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdireccionNull() As Boolean
            Return Me.IsNull(Me.tablerpt_etiq_cliente.direccionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdireccionNull()
            Me(Me.tablerpt_etiq_cliente.direccionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsciudadNull() As Boolean
            Return Me.IsNull(Me.tablerpt_etiq_cliente.ciudadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetciudadNull()
            Me(Me.tablerpt_etiq_cliente.ciudadColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnum_partNull() As Boolean
            Return Me.IsNull(Me.tablerpt_etiq_cliente.num_partColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnum_partNull()
            Me(Me.tablerpt_etiq_cliente.num_partColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsparticionNull() As Boolean
            Return Me.IsNull(Me.tablerpt_etiq_cliente.particionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetparticionNull()
            Me(Me.tablerpt_etiq_cliente.particionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnum_idNull() As Boolean
            Return Me.IsNull(Me.tablerpt_etiq_cliente.num_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnum_idNull()
            Me(Me.tablerpt_etiq_cliente.num_idColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class rpt_historiaRow
        Inherits Global.System.Data.DataRow
        
        Private tablerpt_historia As rpt_historiaDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerpt_historia = CType(Me.Table,rpt_historiaDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cuenta_mst() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_historia.cuenta_mstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cuenta_mst' de la tabla 'rpt_historia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_historia.cuenta_mstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fecha_organizacion() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_historia.fecha_organizacionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'fecha_organizacion' de la tabla 'rpt_historia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_historia.fecha_organizacionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hora_organizacion() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_historia.hora_organizacionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'hora_organizacion' de la tabla 'rpt_historia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_historia.hora_organizacionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fecha_recepcion() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_historia.fecha_recepcionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'fecha_recepcion' de la tabla 'rpt_historia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_historia.fecha_recepcionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hora_recepcion() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_historia.hora_recepcionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'hora_recepcion' de la tabla 'rpt_historia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_historia.hora_recepcionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fecha_despacho() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_historia.fecha_despachoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'fecha_despacho' de la tabla 'rpt_historia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_historia.fecha_despachoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hora_despacho() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_historia.hora_despachoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'hora_despacho' de la tabla 'rpt_historia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_historia.hora_despachoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hora_apertura1() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_historia.hora_apertura1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'hora_apertura1' de la tabla 'rpt_historia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_historia.hora_apertura1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hora_apertura2() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_historia.hora_apertura2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'hora_apertura2' de la tabla 'rpt_historia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_historia.hora_apertura2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hora_cierre1() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_historia.hora_cierre1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'hora_cierre1' de la tabla 'rpt_historia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_historia.hora_cierre1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hora_cierre2() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_historia.hora_cierre2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'hora_cierre2' de la tabla 'rpt_historia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_historia.hora_cierre2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property particion() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_historia.particionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'particion' de la tabla 'rpt_historia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_historia.particionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombre() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_historia.nombreColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombre' de la tabla 'rpt_historia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_historia.nombreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tipo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_historia.tipoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'tipo' de la tabla 'rpt_historia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_historia.tipoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property codigo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_historia.codigoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'codigo' de la tabla 'rpt_historia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_historia.codigoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcion() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_historia.descripcionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcion' de la tabla 'rpt_historia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_historia.descripcionColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
