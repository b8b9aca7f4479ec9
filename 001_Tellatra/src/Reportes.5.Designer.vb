Option Strict Off
Option Explicit On

Partial Public Class Reportes
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rpt_horarioDataTable
        Inherits Global.System.Data.TypedTableBase(Of rpt_horarioRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property lunes_ap1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnlunes_ap1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property martes_ap1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmartes_ap1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property miercoles_ap1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmiercoles_ap1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property jueves_ap1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnjueves_ap1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property viernes_ap1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnviernes_ap1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sabado_ap1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsabado_ap1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property domingo_ap1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndomingo_ap1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property activo2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnactivo2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property activo1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnactivo1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property lunes_ap2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnlunes_ap2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property martes_ap2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmartes_ap2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property miercoles_ap2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmiercoles_ap2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property jueves_ap2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnjueves_ap2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property viernes_ap2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnviernes_ap2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sabado_ap2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsabado_ap2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property domingo_ap2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndomingo_ap2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property lunes_ci1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnlunes_ci1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property martes_ci1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmartes_ci1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property miercoles_ci1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmiercoles_ci1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property jueves_ci1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnjueves_ci1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property viernes_ci1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnviernes_ci1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sabado_ci1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsabado_ci1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property domingo_ci1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndomingo_ci1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property lunes_ci2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnlunes_ci2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property martes_ci2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmartes_ci2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property miercoles_ci2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnmiercoles_ci2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property jueves_ci2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnjueves_ci2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property viernes_ci2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnviernes_ci2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sabado_ci2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsabado_ci2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property domingo_ci2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndomingo_ci2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As rpt_horarioRow
            Get
                Return CType(Me.Rows(index),rpt_horarioRow)
            End Get
        End Property
        
        Public Event rpt_horarioRowChanging As rpt_horarioRowChangeEventHandler
        
        Public Event rpt_horarioRowChanged As rpt_horarioRowChangeEventHandler
        
        Public Event rpt_horarioRowDeleting As rpt_horarioRowChangeEventHandler
        
        Public Event rpt_horarioRowDeleted As rpt_horarioRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addrpt_horarioRow(ByVal row As rpt_horarioRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addrpt_horarioRow( _
                    ByVal cuenta_mst As String,  _
                    ByVal num_part As String,  _
                    ByVal lunes_ap1 As String,  _
                    ByVal martes_ap1 As String,  _
                    ByVal miercoles_ap1 As String,  _
                    ByVal jueves_ap1 As String,  _
                    ByVal viernes_ap1 As String,  _
                    ByVal sabado_ap1 As String,  _
                    ByVal domingo_ap1 As String,  _
                    ByVal activo2 As String,  _
                    ByVal activo1 As String,  _
                    ByVal lunes_ap2 As String,  _
                    ByVal martes_ap2 As String,  _
                    ByVal miercoles_ap2 As String,  _
                    ByVal jueves_ap2 As String,  _
                    ByVal viernes_ap2 As String,  _
                    ByVal sabado_ap2 As String,  _
                    ByVal domingo_ap2 As String,  _
                    ByVal lunes_ci1 As String,  _
                    ByVal martes_ci1 As String,  _
                    ByVal miercoles_ci1 As String,  _
                    ByVal jueves_ci1 As String,  _
                    ByVal viernes_ci1 As String,  _
                    ByVal sabado_ci1 As String,  _
                    ByVal domingo_ci1 As String,  _
                    ByVal lunes_ci2 As String,  _
                    ByVal martes_ci2 As String,  _
                    ByVal miercoles_ci2 As String,  _
                    ByVal jueves_ci2 As String,  _
                    ByVal viernes_ci2 As String,  _
                    ByVal sabado_ci2 As String,  _
                    ByVal domingo_ci2 As String) As rpt_horarioRow
            Dim rowrpt_horarioRow As rpt_horarioRow = CType(Me.NewRow,rpt_horarioRow)
            Dim columnValuesArray() As Object = New Object() {cuenta_mst, num_part, lunes_ap1, martes_ap1, miercoles_ap1, jueves_ap1, viernes_ap1, sabado_ap1, domingo_ap1, activo2, activo1, lunes_ap2, martes_ap2, miercoles_ap2, jueves_ap2, viernes_ap2, sabado_ap2, domingo_ap2, lunes_ci1, martes_ci1, miercoles_ci1, jueves_ci1, viernes_ci1, sabado_ci1, domingo_ci1, lunes_ci2, martes_ci2, miercoles_ci2, jueves_ci2, viernes_ci2, sabado_ci2, domingo_ci2}
            rowrpt_horarioRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowrpt_horarioRow)
            Return rowrpt_horarioRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As rpt_horarioDataTable = CType(MyBase.Clone,rpt_horarioDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New rpt_horarioDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columncuenta_mst = MyBase.Columns("cuenta_mst")
            Me.columnnum_part = MyBase.Columns("num_part")
            Me.columnlunes_ap1 = MyBase.Columns("lunes_ap1")
            Me.columnmartes_ap1 = MyBase.Columns("martes_ap1")
            Me.columnmiercoles_ap1 = MyBase.Columns("miercoles_ap1")
            Me.columnjueves_ap1 = MyBase.Columns("jueves_ap1")
            Me.columnviernes_ap1 = MyBase.Columns("viernes_ap1")
            Me.columnsabado_ap1 = MyBase.Columns("sabado_ap1")
            Me.columndomingo_ap1 = MyBase.Columns("domingo_ap1")
            Me.columnactivo2 = MyBase.Columns("activo2")
            Me.columnactivo1 = MyBase.Columns("activo1")
            Me.columnlunes_ap2 = MyBase.Columns("lunes_ap2")
            Me.columnmartes_ap2 = MyBase.Columns("martes_ap2")
            Me.columnmiercoles_ap2 = MyBase.Columns("miercoles_ap2")
            Me.columnjueves_ap2 = MyBase.Columns("jueves_ap2")
            Me.columnviernes_ap2 = MyBase.Columns("viernes_ap2")
            Me.columnsabado_ap2 = MyBase.Columns("sabado_ap2")
            Me.columndomingo_ap2 = MyBase.Columns("domingo_ap2")
            Me.columnlunes_ci1 = MyBase.Columns("lunes_ci1")
            Me.columnmartes_ci1 = MyBase.Columns("martes_ci1")
            Me.columnmiercoles_ci1 = MyBase.Columns("miercoles_ci1")
            Me.columnjueves_ci1 = MyBase.Columns("jueves_ci1")
            Me.columnviernes_ci1 = MyBase.Columns("viernes_ci1")
            Me.columnsabado_ci1 = MyBase.Columns("sabado_ci1")
            Me.columndomingo_ci1 = MyBase.Columns("domingo_ci1")
            Me.columnlunes_ci2 = MyBase.Columns("lunes_ci2")
            Me.columnmartes_ci2 = MyBase.Columns("martes_ci2")
            Me.columnmiercoles_ci2 = MyBase.Columns("miercoles_ci2")
            Me.columnjueves_ci2 = MyBase.Columns("jueves_ci2")
            Me.columnviernes_ci2 = MyBase.Columns("viernes_ci2")
            Me.columnsabado_ci2 = MyBase.Columns("sabado_ci2")
            Me.columndomingo_ci2 = MyBase.Columns("domingo_ci2")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columncuenta_mst = New Global.System.Data.DataColumn("cuenta_mst", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncuenta_mst)
            Me.columnnum_part = New Global.System.Data.DataColumn("num_part", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnum_part)
            Me.columnlunes_ap1 = New Global.System.Data.DataColumn("lunes_ap1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlunes_ap1)
            Me.columnmartes_ap1 = New Global.System.Data.DataColumn("martes_ap1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmartes_ap1)
            Me.columnmiercoles_ap1 = New Global.System.Data.DataColumn("miercoles_ap1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmiercoles_ap1)
            Me.columnjueves_ap1 = New Global.System.Data.DataColumn("jueves_ap1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjueves_ap1)
            Me.columnviernes_ap1 = New Global.System.Data.DataColumn("viernes_ap1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnviernes_ap1)
            Me.columnsabado_ap1 = New Global.System.Data.DataColumn("sabado_ap1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsabado_ap1)
            Me.columndomingo_ap1 = New Global.System.Data.DataColumn("domingo_ap1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndomingo_ap1)
            Me.columnactivo2 = New Global.System.Data.DataColumn("activo2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnactivo2)
            Me.columnactivo1 = New Global.System.Data.DataColumn("activo1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnactivo1)
            Me.columnlunes_ap2 = New Global.System.Data.DataColumn("lunes_ap2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlunes_ap2)
            Me.columnmartes_ap2 = New Global.System.Data.DataColumn("martes_ap2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmartes_ap2)
            Me.columnmiercoles_ap2 = New Global.System.Data.DataColumn("miercoles_ap2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmiercoles_ap2)
            Me.columnjueves_ap2 = New Global.System.Data.DataColumn("jueves_ap2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjueves_ap2)
            Me.columnviernes_ap2 = New Global.System.Data.DataColumn("viernes_ap2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnviernes_ap2)
            Me.columnsabado_ap2 = New Global.System.Data.DataColumn("sabado_ap2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsabado_ap2)
            Me.columndomingo_ap2 = New Global.System.Data.DataColumn("domingo_ap2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndomingo_ap2)
            Me.columnlunes_ci1 = New Global.System.Data.DataColumn("lunes_ci1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlunes_ci1)
            Me.columnmartes_ci1 = New Global.System.Data.DataColumn("martes_ci1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmartes_ci1)
            Me.columnmiercoles_ci1 = New Global.System.Data.DataColumn("miercoles_ci1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmiercoles_ci1)
            Me.columnjueves_ci1 = New Global.System.Data.DataColumn("jueves_ci1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjueves_ci1)
            Me.columnviernes_ci1 = New Global.System.Data.DataColumn("viernes_ci1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnviernes_ci1)
            Me.columnsabado_ci1 = New Global.System.Data.DataColumn("sabado_ci1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsabado_ci1)
            Me.columndomingo_ci1 = New Global.System.Data.DataColumn("domingo_ci1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndomingo_ci1)
            Me.columnlunes_ci2 = New Global.System.Data.DataColumn("lunes_ci2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlunes_ci2)
            Me.columnmartes_ci2 = New Global.System.Data.DataColumn("martes_ci2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmartes_ci2)
            Me.columnmiercoles_ci2 = New Global.System.Data.DataColumn("miercoles_ci2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmiercoles_ci2)
            Me.columnjueves_ci2 = New Global.System.Data.DataColumn("jueves_ci2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjueves_ci2)
            Me.columnviernes_ci2 = New Global.System.Data.DataColumn("viernes_ci2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnviernes_ci2)
            Me.columnsabado_ci2 = New Global.System.Data.DataColumn("sabado_ci2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsabado_ci2)
            Me.columndomingo_ci2 = New Global.System.Data.DataColumn("domingo_ci2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndomingo_ci2)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newrpt_horarioRow() As rpt_horarioRow
            Return CType(Me.NewRow,rpt_horarioRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New rpt_horarioRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(rpt_horarioRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.rpt_horarioRowChangedEvent) Is Nothing) Then
                RaiseEvent rpt_horarioRowChanged(Me, New rpt_horarioRowChangeEvent(CType(e.Row,rpt_horarioRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.rpt_horarioRowChangingEvent) Is Nothing) Then
                RaiseEvent rpt_horarioRowChanging(Me, New rpt_horarioRowChangeEvent(CType(e.Row,rpt_horarioRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.rpt_horarioRowDeletedEvent) Is Nothing) Then
                RaiseEvent rpt_horarioRowDeleted(Me, New rpt_horarioRowChangeEvent(CType(e.Row,rpt_horarioRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.rpt_horarioRowDeletingEvent) Is Nothing) Then
                RaiseEvent rpt_horarioRowDeleting(Me, New rpt_horarioRowChangeEvent(CType(e.Row,rpt_horarioRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removerpt_horarioRow(ByVal row As rpt_horarioRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As Reportes = New Reportes()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "rpt_horarioDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class rpt_list_clienteDataTable
        Inherits Global.System.Data.TypedTableBase(Of rpt_list_clienteRow)
        
        Private columncuenta_mst As Global.System.Data.DataColumn
        
        Private columnnom_cuenta As Global.System.Data.DataColumn
        
        Private columnnum_part As Global.System.Data.DataColumn
        
        Private columnparticion As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "rpt_list_cliente"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cuenta_mstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncuenta_mst
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nom_cuentaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnom_cuenta
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property num_partColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnum_part
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property particionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnparticion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As rpt_list_clienteRow
            Get
                Return CType(Me.Rows(index),rpt_list_clienteRow)
            End Get
        End Property
        
        Public Event rpt_list_clienteRowChanging As rpt_list_clienteRowChangeEventHandler
        
        Public Event rpt_list_clienteRowChanged As rpt_list_clienteRowChangeEventHandler
        
        Public Event rpt_list_clienteRowDeleting As rpt_list_clienteRowChangeEventHandler
        
    End Class
    
End Class
