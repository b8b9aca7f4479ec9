Partial Public Class Reportes
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rpt_horarioRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sabado_ci1() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.sabado_ci1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'sabado_ci1' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.sabado_ci1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property domingo_ci1() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.domingo_ci1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'domingo_ci1' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.domingo_ci1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lunes_ci2() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.lunes_ci2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'lunes_ci2' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.lunes_ci2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property martes_ci2() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.martes_ci2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'martes_ci2' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.martes_ci2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property miercoles_ci2() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.miercoles_ci2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'miercoles_ci2' de la tabla 'rpt_horario' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.miercoles_ci2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property jueves_ci2() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.jueves_ci2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'jueves_ci2' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.jueves_ci2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property viernes_ci2() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.viernes_ci2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'viernes_ci2' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.viernes_ci2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sabado_ci2() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.sabado_ci2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'sabado_ci2' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.sabado_ci2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property domingo_ci2() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.domingo_ci2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'domingo_ci2' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.domingo_ci2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscuenta_mstNull() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.cuenta_mstColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcuenta_mstNull()
            Me(Me.tablerpt_horario.cuenta_mstColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnum_partNull() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.num_partColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnum_partNull()
            Me(Me.tablerpt_horario.num_partColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islunes_ap1Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.lunes_ap1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlunes_ap1Null()
            Me(Me.tablerpt_horario.lunes_ap1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismartes_ap1Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.martes_ap1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmartes_ap1Null()
            Me(Me.tablerpt_horario.martes_ap1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismiercoles_ap1Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.miercoles_ap1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmiercoles_ap1Null()
            Me(Me.tablerpt_horario.miercoles_ap1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isjueves_ap1Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.jueves_ap1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setjueves_ap1Null()
            Me(Me.tablerpt_horario.jueves_ap1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isviernes_ap1Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.viernes_ap1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setviernes_ap1Null()
            Me(Me.tablerpt_horario.viernes_ap1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issabado_ap1Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.sabado_ap1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsabado_ap1Null()
            Me(Me.tablerpt_horario.sabado_ap1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdomingo_ap1Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.domingo_ap1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdomingo_ap1Null()
            Me(Me.tablerpt_horario.domingo_ap1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isactivo2Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.activo2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setactivo2Null()
            Me(Me.tablerpt_horario.activo2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isactivo1Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.activo1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setactivo1Null()
            Me(Me.tablerpt_horario.activo1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islunes_ap2Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.lunes_ap2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlunes_ap2Null()
            Me(Me.tablerpt_horario.lunes_ap2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismartes_ap2Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.martes_ap2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmartes_ap2Null()
            Me(Me.tablerpt_horario.martes_ap2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismiercoles_ap2Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.miercoles_ap2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmiercoles_ap2Null()
            Me(Me.tablerpt_horario.miercoles_ap2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isjueves_ap2Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.jueves_ap2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setjueves_ap2Null()
            Me(Me.tablerpt_horario.jueves_ap2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isviernes_ap2Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.viernes_ap2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setviernes_ap2Null()
            Me(Me.tablerpt_horario.viernes_ap2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issabado_ap2Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.sabado_ap2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsabado_ap2Null()
            Me(Me.tablerpt_horario.sabado_ap2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdomingo_ap2Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.domingo_ap2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdomingo_ap2Null()
            Me(Me.tablerpt_horario.domingo_ap2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islunes_ci1Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.lunes_ci1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlunes_ci1Null()
            Me(Me.tablerpt_horario.lunes_ci1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismartes_ci1Null() As Boolean
            Return Me.IsNull(Me.tablerpt_horario.martes_ci1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmartes_ci1Null()
            Me(Me.tablerpt_horario.martes_ci1Column) = Global.System.Convert.DBNull
        End Sub
        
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
        Public Property cuenta_mst() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_list_cliente.cuenta_mstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cuenta_mst' de la tabla 'rpt_list_cliente' es DBNu"& _ 
                            "ll.", e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nom_cuenta' de la tabla 'rpt_list_cliente' es DBNu"& _ 
                            "ll.", e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'num_part' de la tabla 'rpt_list_cliente' es DBNul"& _ 
                            "l.", e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'particion' de la tabla 'rpt_list_cliente' es DBNu"& _ 
                            "ll.", e)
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
        Public Property cuenta_mst() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_list_correo.cuenta_mstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cuenta_mst' de la tabla 'rpt_list_correo' es DBNu"& _ 
                            "ll.", e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nom_cuenta' de la tabla 'rpt_list_correo' es DBNu"& _ 
                            "ll.", e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'referencia' de la tabla 'rpt_list_correo' es DBNu"& _ 
                            "ll.", e)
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
    Partial Public Class rpt_list_mensajesRow
        Inherits Global.System.Data.DataRow
        
        Private tablerpt_list_mensajes As rpt_list_mensajesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerpt_list_mensajes = CType(Me.Table,rpt_list_mensajesDataTable)
        End Sub
        
    End Class
    
End Class
