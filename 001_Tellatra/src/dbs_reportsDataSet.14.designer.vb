Option Strict Off
Option Explicit On

Partial Public Class dbs_reportsDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rpt_horarioRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cuenta_mst() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.cuenta_mstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cuenta_mst' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.cuenta_mstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property num_part() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.num_partColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'num_part' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.num_partColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lunes_ap1() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.lunes_ap1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'lunes_ap1' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.lunes_ap1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property martes_ap1() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.martes_ap1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'martes_ap1' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.martes_ap1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property miercoles_ap1() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.miercoles_ap1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'miercoles_ap1' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.miercoles_ap1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property jueves_ap1() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.jueves_ap1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'jueves_ap1' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.jueves_ap1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property viernes_ap1() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.viernes_ap1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'viernes_ap1' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.viernes_ap1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sabado_ap1() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.sabado_ap1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'sabado_ap1' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.sabado_ap1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property domingo_ap1() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.domingo_ap1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'domingo_ap1' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.domingo_ap1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property activo2() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.activo2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'activo2' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.activo2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property activo1() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.activo1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'activo1' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.activo1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lunes_ap2() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.lunes_ap2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'lunes_ap2' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.lunes_ap2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property martes_ap2() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.martes_ap2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'martes_ap2' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.martes_ap2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property miercoles_ap2() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.miercoles_ap2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'miercoles_ap2' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.miercoles_ap2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property jueves_ap2() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.jueves_ap2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'jueves_ap2' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.jueves_ap2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property viernes_ap2() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.viernes_ap2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'viernes_ap2' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.viernes_ap2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sabado_ap2() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.sabado_ap2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'sabado_ap2' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.sabado_ap2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property domingo_ap2() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.domingo_ap2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'domingo_ap2' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.domingo_ap2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lunes_ci1() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.lunes_ci1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'lunes_ci1' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.lunes_ci1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property martes_ci1() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.martes_ci1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'martes_ci1' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.martes_ci1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property miercoles_ci1() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.miercoles_ci1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'miercoles_ci1' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.miercoles_ci1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property jueves_ci1() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.jueves_ci1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'jueves_ci1' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.jueves_ci1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property viernes_ci1() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_horario.viernes_ci1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'viernes_ci1' de la tabla 'rpt_horario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_horario.viernes_ci1Column) = value
            End Set
        End Property
        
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'miercoles_ci2' de la tabla 'rpt_horario' es DBNull.", e)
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
        
    End Class
    
End Class
