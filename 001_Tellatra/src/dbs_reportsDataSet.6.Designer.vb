Option Strict Off
Option Explicit On

Partial Public Class dbs_reportsDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rpt_horarioDataTable
        Inherits Global.System.Data.TypedTableBase(Of rpt_horarioRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnId = New Global.System.Data.DataColumn("Id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnId)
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
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnId}, true))
            Me.columnId.AutoIncrement = true
            Me.columnId.AutoIncrementSeed = -1
            Me.columnId.AutoIncrementStep = -1
            Me.columnId.AllowDBNull = false
            Me.columnId.Unique = true
            Me.columncuenta_mst.MaxLength = 10
            Me.columnnum_part.MaxLength = 10
            Me.columnlunes_ap1.MaxLength = 10
            Me.columnmartes_ap1.MaxLength = 10
            Me.columnmiercoles_ap1.MaxLength = 10
            Me.columnjueves_ap1.MaxLength = 10
            Me.columnviernes_ap1.MaxLength = 10
            Me.columnsabado_ap1.MaxLength = 10
            Me.columndomingo_ap1.MaxLength = 10
            Me.columnactivo2.MaxLength = 10
            Me.columnactivo1.MaxLength = 10
            Me.columnlunes_ap2.MaxLength = 10
            Me.columnmartes_ap2.MaxLength = 10
            Me.columnmiercoles_ap2.MaxLength = 10
            Me.columnjueves_ap2.MaxLength = 10
            Me.columnviernes_ap2.MaxLength = 10
            Me.columnsabado_ap2.MaxLength = 10
            Me.columndomingo_ap2.MaxLength = 10
            Me.columnlunes_ci1.MaxLength = 10
            Me.columnmartes_ci1.MaxLength = 10
            Me.columnmiercoles_ci1.MaxLength = 10
            Me.columnjueves_ci1.MaxLength = 10
            Me.columnviernes_ci1.MaxLength = 10
            Me.columnsabado_ci1.MaxLength = 10
            Me.columndomingo_ci1.MaxLength = 10
            Me.columnlunes_ci2.MaxLength = 10
            Me.columnmartes_ci2.MaxLength = 10
            Me.columnmiercoles_ci2.MaxLength = 10
            Me.columnjueves_ci2.MaxLength = 10
            Me.columnviernes_ci2.MaxLength = 10
            Me.columnsabado_ci2.MaxLength = 10
            Me.columndomingo_ci2.MaxLength = 10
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
            Dim ds As dbs_reportsDataSet = New dbs_reportsDataSet()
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
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class rpt_list_clienteDataTable
        Inherits Global.System.Data.TypedTableBase(Of rpt_list_clienteRow)
        
        Private columnId As Global.System.Data.DataColumn
        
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
        Public ReadOnly Property IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnId
            End Get
        End Property
        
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
        
        Public Event rpt_list_clienteRowDeleted As rpt_list_clienteRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addrpt_list_clienteRow(ByVal row As rpt_list_clienteRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addrpt_list_clienteRow(ByVal cuenta_mst As String, ByVal nom_cuenta As String, ByVal num_part As String, ByVal particion As String) As rpt_list_clienteRow
            Dim rowrpt_list_clienteRow As rpt_list_clienteRow = CType(Me.NewRow,rpt_list_clienteRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, cuenta_mst, nom_cuenta, num_part, particion}
            rowrpt_list_clienteRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowrpt_list_clienteRow)
            Return rowrpt_list_clienteRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindById(ByVal Id As Integer) As rpt_list_clienteRow
            Return CType(Me.Rows.Find(New Object() {Id}),rpt_list_clienteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As rpt_list_clienteDataTable = CType(MyBase.Clone,rpt_list_clienteDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New rpt_list_clienteDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnId = MyBase.Columns("Id")
            Me.columncuenta_mst = MyBase.Columns("cuenta_mst")
            Me.columnnom_cuenta = MyBase.Columns("nom_cuenta")
            Me.columnnum_part = MyBase.Columns("num_part")
            Me.columnparticion = MyBase.Columns("particion")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnId = New Global.System.Data.DataColumn("Id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnId)
            Me.columncuenta_mst = New Global.System.Data.DataColumn("cuenta_mst", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncuenta_mst)
            Me.columnnom_cuenta = New Global.System.Data.DataColumn("nom_cuenta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnom_cuenta)
            Me.columnnum_part = New Global.System.Data.DataColumn("num_part", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnum_part)
            Me.columnparticion = New Global.System.Data.DataColumn("particion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnparticion)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnId}, true))
            Me.columnId.AutoIncrement = true
            Me.columnId.AutoIncrementSeed = -1
            Me.columnId.AutoIncrementStep = -1
            Me.columnId.AllowDBNull = false
            Me.columnId.Unique = true
            Me.columncuenta_mst.MaxLength = 10
            Me.columnnom_cuenta.MaxLength = 255
            Me.columnnum_part.MaxLength = 10
            Me.columnparticion.MaxLength = 100
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newrpt_list_clienteRow() As rpt_list_clienteRow
            Return CType(Me.NewRow,rpt_list_clienteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New rpt_list_clienteRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(rpt_list_clienteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.rpt_list_clienteRowChangedEvent) Is Nothing) Then
                RaiseEvent rpt_list_clienteRowChanged(Me, New rpt_list_clienteRowChangeEvent(CType(e.Row,rpt_list_clienteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.rpt_list_clienteRowChangingEvent) Is Nothing) Then
                RaiseEvent rpt_list_clienteRowChanging(Me, New rpt_list_clienteRowChangeEvent(CType(e.Row,rpt_list_clienteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.rpt_list_clienteRowDeletedEvent) Is Nothing) Then
                RaiseEvent rpt_list_clienteRowDeleted(Me, New rpt_list_clienteRowChangeEvent(CType(e.Row,rpt_list_clienteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.rpt_list_clienteRowDeletingEvent) Is Nothing) Then
                RaiseEvent rpt_list_clienteRowDeleting(Me, New rpt_list_clienteRowChangeEvent(CType(e.Row,rpt_list_clienteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removerpt_list_clienteRow(ByVal row As rpt_list_clienteRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
