Option Strict Off
Option Explicit On

Partial Public Class dbs_reportsDataSet
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class rpt_horarioRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismiercoles_ci1Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.miercoles_ci1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmiercoles_ci1Null()
            Me(Me.tablerpt_horario.miercoles_ci1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isjueves_ci1Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.jueves_ci1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setjueves_ci1Null()
            Me(Me.tablerpt_horario.jueves_ci1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isviernes_ci1Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.viernes_ci1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setviernes_ci1Null()
            Me(Me.tablerpt_horario.viernes_ci1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issabado_ci1Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.sabado_ci1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsabado_ci1Null()
            Me(Me.tablerpt_horario.sabado_ci1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdomingo_ci1Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.domingo_ci1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdomingo_ci1Null()
            Me(Me.tablerpt_horario.domingo_ci1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islunes_ci2Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.lunes_ci2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlunes_ci2Null()
            Me(Me.tablerpt_horario.lunes_ci2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismartes_ci2Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.martes_ci2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmartes_ci2Null()
            Me(Me.tablerpt_horario.martes_ci2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismiercoles_ci2Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.miercoles_ci2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmiercoles_ci2Null()
            Me(Me.tablerpt_horario.miercoles_ci2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isjueves_ci2Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.jueves_ci2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setjueves_ci2Null()
            Me(Me.tablerpt_horario.jueves_ci2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isviernes_ci2Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.viernes_ci2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setviernes_ci2Null()
            Me(Me.tablerpt_horario.viernes_ci2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issabado_ci2Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.sabado_ci2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsabado_ci2Null()
            Me(Me.tablerpt_horario.sabado_ci2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdomingo_ci2Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.domingo_ci2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdomingo_ci2Null()
            Me(Me.tablerpt_horario.domingo_ci2Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rpt_list_clienteRow
        Inherits Global.System.Data.DataRow
        
        Private tablerpt_list_cliente As rpt_list_clienteDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerpt_list_cliente = CType(Me.Table,rpt_list_clienteDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Id() As Integer
            Get
                Return CType(Me(Me.tablerpt_list_cliente.IdColumn),Integer)
            End Get
            Set
                Me(Me.tablerpt_list_cliente.IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cuenta_mst() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_list_cliente.cuenta_mstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cuenta_mst' de la tabla 'rpt_list_cliente' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_list_cliente.cuenta_mstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nom_cuenta() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_list_cliente.nom_cuentaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nom_cuenta' de la tabla 'rpt_list_cliente' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_list_cliente.nom_cuentaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property num_part() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_list_cliente.num_partColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'num_part' de la tabla 'rpt_list_cliente' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_list_cliente.num_partColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property particion() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_list_cliente.particionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'particion' de la tabla 'rpt_list_cliente' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_list_cliente.particionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscuenta_mstNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_cliente.cuenta_mstColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcuenta_mstNull()
            Me(Me.tablerpt_list_cliente.cuenta_mstColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnom_cuentaNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_cliente.nom_cuentaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnom_cuentaNull()
            Me(Me.tablerpt_list_cliente.nom_cuentaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnum_partNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_cliente.num_partColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnum_partNull()
            Me(Me.tablerpt_list_cliente.num_partColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsparticionNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_cliente.particionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetparticionNull()
            Me(Me.tablerpt_list_cliente.particionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rpt_list_correoRow
        Inherits Global.System.Data.DataRow
        
        Private tablerpt_list_correo As rpt_list_correoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerpt_list_correo = CType(Me.Table,rpt_list_correoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As Integer
            Get
                Return CType(Me(Me.tablerpt_list_correo.idColumn),Integer)
            End Get
            Set
                Me(Me.tablerpt_list_correo.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cuenta_mst() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_list_correo.cuenta_mstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cuenta_mst' de la tabla 'rpt_list_correo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_list_correo.cuenta_mstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nom_cuenta() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_list_correo.nom_cuentaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nom_cuenta' de la tabla 'rpt_list_correo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_list_correo.nom_cuentaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property correo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_list_correo.correoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'correo' de la tabla 'rpt_list_correo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_list_correo.correoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property referencia() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_list_correo.referenciaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'referencia' de la tabla 'rpt_list_correo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_list_correo.referenciaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscuenta_mstNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_correo.cuenta_mstColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcuenta_mstNull()
            Me(Me.tablerpt_list_correo.cuenta_mstColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnom_cuentaNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_correo.nom_cuentaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnom_cuentaNull()
            Me(Me.tablerpt_list_correo.nom_cuentaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscorreoNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_correo.correoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcorreoNull()
            Me(Me.tablerpt_list_correo.correoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsreferenciaNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_correo.referenciaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetreferenciaNull()
            Me(Me.tablerpt_list_correo.referenciaColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rpt_list_mensajesRow
        Inherits Global.System.Data.DataRow
        
        Private tablerpt_list_mensajes As rpt_list_mensajesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerpt_list_mensajes = CType(Me.Table,rpt_list_mensajesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Id() As Integer
            Get
                Return CType(Me(Me.tablerpt_list_mensajes.IdColumn),Integer)
            End Get
            Set
                Me(Me.tablerpt_list_mensajes.IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cuenta_mst() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_list_mensajes.cuenta_mstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cuenta_mst' de la tabla 'rpt_list_mensajes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_list_mensajes.cuenta_mstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nom_cuenta() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_list_mensajes.nom_cuentaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nom_cuenta' de la tabla 'rpt_list_mensajes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_list_mensajes.nom_cuentaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property num_sms() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_list_mensajes.num_smsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'num_sms' de la tabla 'rpt_list_mensajes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_list_mensajes.num_smsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property referencia() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_list_mensajes.referenciaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'referencia' de la tabla 'rpt_list_mensajes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_list_mensajes.referenciaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscuenta_mstNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_mensajes.cuenta_mstColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcuenta_mstNull()
            Me(Me.tablerpt_list_mensajes.cuenta_mstColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnom_cuentaNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_mensajes.nom_cuentaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnom_cuentaNull()
            Me(Me.tablerpt_list_mensajes.nom_cuentaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnum_smsNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_mensajes.num_smsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnum_smsNull()
            Me(Me.tablerpt_list_mensajes.num_smsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsreferenciaNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_mensajes.referenciaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetreferenciaNull()
            Me(Me.tablerpt_list_mensajes.referenciaColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rpt_list_telegramRow
        Inherits Global.System.Data.DataRow
        
        Private tablerpt_list_telegram As rpt_list_telegramDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerpt_list_telegram = CType(Me.Table,rpt_list_telegramDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Id() As Integer
            Get
                Return CType(Me(Me.tablerpt_list_telegram.IdColumn),Integer)
            End Get
            Set
                Me(Me.tablerpt_list_telegram.IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cuenta_mst() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_list_telegram.cuenta_mstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cuenta_mst' de la tabla 'rpt_list_telegram' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_list_telegram.cuenta_mstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nom_cuenta() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_list_telegram.nom_cuentaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nom_cuenta' de la tabla 'rpt_list_telegram' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_list_telegram.nom_cuentaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property num_telegram() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_list_telegram.num_telegramColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'num_telegram' de la tabla 'rpt_list_telegram' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_list_telegram.num_telegramColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property referencia() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_list_telegram.referenciaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'referencia' de la tabla 'rpt_list_telegram' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_list_telegram.referenciaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscuenta_mstNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_telegram.cuenta_mstColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcuenta_mstNull()
            Me(Me.tablerpt_list_telegram.cuenta_mstColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnom_cuentaNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_telegram.nom_cuentaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnom_cuentaNull()
            Me(Me.tablerpt_list_telegram.nom_cuentaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnum_telegramNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_telegram.num_telegramColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnum_telegramNull()
            Me(Me.tablerpt_list_telegram.num_telegramColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsreferenciaNull() As Boolean
            Return Me.IsNull(Me.tablerpt_list_telegram.referenciaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetreferenciaNull()
            Me(Me.tablerpt_list_telegram.referenciaColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class rpt_operadorRow
        Inherits Global.System.Data.DataRow
        
        Private tablerpt_operador As rpt_operadorDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerpt_operador = CType(Me.Table,rpt_operadorDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Id() As Integer
            Get
                Return CType(Me(Me.tablerpt_operador.IdColumn),Integer)
            End Get
            Set
                Me(Me.tablerpt_operador.IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fecha() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_operador.fechaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'fecha' de la tabla 'rpt_operador' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_operador.fechaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hora() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_operador.horaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'hora' de la tabla 'rpt_operador' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_operador.horaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cuenta_mst() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_operador.cuenta_mstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cuenta_mst' de la tabla 'rpt_operador' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_operador.cuenta_mstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property num_part() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_operador.num_partColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'num_part' de la tabla 'rpt_operador' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_operador.num_partColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
