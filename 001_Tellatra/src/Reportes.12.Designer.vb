Option Strict Off
Option Explicit On

Partial Public Class Reportes
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rpt_historiaRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property num_part() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_historia.num_partColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'num_part' de la tabla 'rpt_historia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_historia.num_partColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property comentario() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_historia.comentarioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'comentario' de la tabla 'rpt_historia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_historia.comentarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property grupo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_historia.grupoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'grupo' de la tabla 'rpt_historia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_historia.grupoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property opr() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_historia.oprColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'opr' de la tabla 'rpt_historia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_historia.oprColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property linea() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_historia.lineaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'linea' de la tabla 'rpt_historia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_historia.lineaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property receptor() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_historia.receptorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'receptor' de la tabla 'rpt_historia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_historia.receptorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property centro_costos() As String
            Get
                Try 
                    Return CType(Me(Me.tablerpt_historia.centro_costosColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'centro_costos' de la tabla 'rpt_historia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerpt_historia.centro_costosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscuenta_mstNull() As Boolean
            Return Me.IsNull(Me.tablerpt_historia.cuenta_mstColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcuenta_mstNull()
            Me(Me.tablerpt_historia.cuenta_mstColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isfecha_organizacionNull() As Boolean
            Return Me.IsNull(Me.tablerpt_historia.fecha_organizacionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setfecha_organizacionNull()
            Me(Me.tablerpt_historia.fecha_organizacionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ishora_organizacionNull() As Boolean
            Return Me.IsNull(Me.tablerpt_historia.hora_organizacionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sethora_organizacionNull()
            Me(Me.tablerpt_historia.hora_organizacionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isfecha_recepcionNull() As Boolean
            Return Me.IsNull(Me.tablerpt_historia.fecha_recepcionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setfecha_recepcionNull()
            Me(Me.tablerpt_historia.fecha_recepcionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ishora_recepcionNull() As Boolean
            Return Me.IsNull(Me.tablerpt_historia.hora_recepcionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sethora_recepcionNull()
            Me(Me.tablerpt_historia.hora_recepcionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isfecha_despachoNull() As Boolean
            Return Me.IsNull(Me.tablerpt_historia.fecha_despachoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setfecha_despachoNull()
            Me(Me.tablerpt_historia.fecha_despachoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ishora_despachoNull() As Boolean
            Return Me.IsNull(Me.tablerpt_historia.hora_despachoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sethora_despachoNull()
            Me(Me.tablerpt_historia.hora_despachoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ishora_apertura1Null() As Boolean
            Return Me.IsNull(Me.tablerpt_historia.hora_apertura1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sethora_apertura1Null()
            Me(Me.tablerpt_historia.hora_apertura1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ishora_apertura2Null() As Boolean
            Return Me.IsNull(Me.tablerpt_historia.hora_apertura2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sethora_apertura2Null()
            Me(Me.tablerpt_historia.hora_apertura2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ishora_cierre1Null() As Boolean
            Return Me.IsNull(Me.tablerpt_historia.hora_cierre1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sethora_cierre1Null()
            Me(Me.tablerpt_historia.hora_cierre1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ishora_cierre2Null() As Boolean
            Return Me.IsNull(Me.tablerpt_historia.hora_cierre2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sethora_cierre2Null()
            Me(Me.tablerpt_historia.hora_cierre2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsparticionNull() As Boolean
            Return Me.IsNull(Me.tablerpt_historia.particionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetparticionNull()
            Me(Me.tablerpt_historia.particionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreNull() As Boolean
            Return Me.IsNull(Me.tablerpt_historia.nombreColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreNull()
            Me(Me.tablerpt_historia.nombreColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstipoNull() As Boolean
            Return Me.IsNull(Me.tablerpt_historia.tipoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettipoNull()
            Me(Me.tablerpt_historia.tipoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscodigoNull() As Boolean
            Return Me.IsNull(Me.tablerpt_historia.codigoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcodigoNull()
            Me(Me.tablerpt_historia.codigoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionNull() As Boolean
            Return Me.IsNull(Me.tablerpt_historia.descripcionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionNull()
            Me(Me.tablerpt_historia.descripcionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnum_partNull() As Boolean
            Return Me.IsNull(Me.tablerpt_historia.num_partColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnum_partNull()
            Me(Me.tablerpt_historia.num_partColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscomentarioNull() As Boolean
            Return Me.IsNull(Me.tablerpt_historia.comentarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcomentarioNull()
            Me(Me.tablerpt_historia.comentarioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsgrupoNull() As Boolean
            Return Me.IsNull(Me.tablerpt_historia.grupoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetgrupoNull()
            Me(Me.tablerpt_historia.grupoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsoprNull() As Boolean
            Return Me.IsNull(Me.tablerpt_historia.oprColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetoprNull()
            Me(Me.tablerpt_historia.oprColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslineaNull() As Boolean
            Return Me.IsNull(Me.tablerpt_historia.lineaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlineaNull()
            Me(Me.tablerpt_historia.lineaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsreceptorNull() As Boolean
            Return Me.IsNull(Me.tablerpt_historia.receptorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetreceptorNull()
            Me(Me.tablerpt_historia.receptorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscentro_costosNull() As Boolean
            Return Me.IsNull(Me.tablerpt_historia.centro_costosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcentro_costosNull()
            Me(Me.tablerpt_historia.centro_costosColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class rpt_horarioRow
        Inherits Global.System.Data.DataRow
        
        Private tablerpt_horario As rpt_horarioDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerpt_horario = CType(Me.Table,rpt_horarioDataTable)
        End Sub
        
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
        
    End Class
    
End Class
