Option Strict Off
Option Explicit On

Partial Public Class dbs_reportsDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rpt_etiq_clienteDataTable
        Inherits Global.System.Data.TypedTableBase(Of rpt_etiq_clienteRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addrpt_etiq_clienteRow(ByVal row As rpt_etiq_clienteRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addrpt_etiq_clienteRow(ByVal cuenta_mst As String, ByVal nom_cuenta As String, ByVal direccion As String, ByVal ciudad As String, ByVal num_part As String, ByVal particion As String, ByVal num_id As String) As rpt_etiq_clienteRow
            Dim rpt_etiq_clienteRow As rpt_etiq_clienteRow = CType(Me.NewRow,rpt_etiq_clienteRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, cuenta_mst, nom_cuenta, direccion, ciudad, num_part, particion, num_id}
            rpt_etiq_clienteRow.ItemArray = columnValuesArray
            Me.Rows.Add(rpt_etiq_clienteRow)
            Return rpt_etiq_clienteRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindById(ByVal Id As Integer) As rpt_etiq_clienteRow
            Return CType(Me.Rows.Find(New Object() {Id}),rpt_etiq_clienteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As rpt_etiq_clienteDataTable = CType(MyBase.Clone,rpt_etiq_clienteDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New rpt_etiq_clienteDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnId = MyBase.Columns("Id")
            Me.columncuenta_mst = MyBase.Columns("cuenta_mst")
            Me.columnnom_cuenta = MyBase.Columns("nom_cuenta")
            Me.columndireccion = MyBase.Columns("direccion")
            Me.columnciudad = MyBase.Columns("ciudad")
            Me.columnnum_part = MyBase.Columns("num_part")
            Me.columnparticion = MyBase.Columns("particion")
            Me.columnnum_id = MyBase.Columns("num_id")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnId = New Global.System.Data.DataColumn("Id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnId)
            Me.columncuenta_mst = New Global.System.Data.DataColumn("cuenta_mst", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncuenta_mst)
            Me.columnnom_cuenta = New Global.System.Data.DataColumn("nom_cuenta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnom_cuenta)
            Me.columndireccion = New Global.System.Data.DataColumn("direccion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndireccion)
            Me.columnciudad = New Global.System.Data.DataColumn("ciudad", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnciudad)
            Me.columnnum_part = New Global.System.Data.DataColumn("num_part", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnum_part)
            Me.columnparticion = New Global.System.Data.DataColumn("particion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnparticion)
            Me.columnnum_id = New Global.System.Data.DataColumn("num_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnum_id)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnId}, true))
            Me.columnId.AutoIncrement = true
            Me.columnId.AutoIncrementSeed = -1
            Me.columnId.AutoIncrementStep = -1
            Me.columnId.AllowDBNull = false
            Me.columnId.Unique = true
            Me.columncuenta_mst.MaxLength = 10
            Me.columnnom_cuenta.MaxLength = 255
            Me.columndireccion.MaxLength = 255
            Me.columnciudad.MaxLength = 100
            Me.columnnum_part.MaxLength = 10
            Me.columnparticion.MaxLength = 100
            Me.columnnum_id.MaxLength = 15
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newrpt_etiq_clienteRow() As rpt_etiq_clienteRow
            Return CType(Me.NewRow,rpt_etiq_clienteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New rpt_etiq_clienteRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(rpt_etiq_clienteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.rpt_etiq_clienteRowChangedEvent) Is Nothing) Then
                RaiseEvent rpt_etiq_clienteRowChanged(Me, New rpt_etiq_clienteRowChangeEvent(CType(e.Row,rpt_etiq_clienteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.rpt_etiq_clienteRowChangingEvent) Is Nothing) Then
                RaiseEvent rpt_etiq_clienteRowChanging(Me, New rpt_etiq_clienteRowChangeEvent(CType(e.Row,rpt_etiq_clienteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.rpt_etiq_clienteRowDeletedEvent) Is Nothing) Then
                RaiseEvent rpt_etiq_clienteRowDeleted(Me, New rpt_etiq_clienteRowChangeEvent(CType(e.Row,rpt_etiq_clienteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.rpt_etiq_clienteRowDeletingEvent) Is Nothing) Then
                RaiseEvent rpt_etiq_clienteRowDeleting(Me, New rpt_etiq_clienteRowChangeEvent(CType(e.Row,rpt_etiq_clienteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removerpt_etiq_clienteRow(ByVal row As rpt_etiq_clienteRow)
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
            attribute2.FixedValue = "rpt_etiq_clienteDataTable"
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
    Partial Public Class rpt_historiaDataTable
        Inherits Global.System.Data.TypedTableBase(Of rpt_historiaRow)
        
        Private columnId As Global.System.Data.DataColumn
        
        Private columncuenta_mst As Global.System.Data.DataColumn
        
        Private columnfecha_organizacion As Global.System.Data.DataColumn
        
        Private columnhora_organizacion As Global.System.Data.DataColumn
        
        Private columnfecha_recepcion As Global.System.Data.DataColumn
        
        Private columnhora_recepcion As Global.System.Data.DataColumn
        
        Private columnfecha_despacho As Global.System.Data.DataColumn
        
        Private columnhora_despacho As Global.System.Data.DataColumn
        
        Private columnhora_apertura1 As Global.System.Data.DataColumn
        
        Private columnhora_apertura2 As Global.System.Data.DataColumn
        
        Private columnhora_cierre1 As Global.System.Data.DataColumn
        
        Private columnhora_cierre2 As Global.System.Data.DataColumn
        
        Private columnparticion As Global.System.Data.DataColumn
        
        Private columnnombre As Global.System.Data.DataColumn
        
        Private columntipo As Global.System.Data.DataColumn
        
        Private columncodigo As Global.System.Data.DataColumn
        
        Private columndescripcion As Global.System.Data.DataColumn
        
        Private columnnum_part As Global.System.Data.DataColumn
        
        Private columncomentario As Global.System.Data.DataColumn
        
        Private columngrupo As Global.System.Data.DataColumn
        
        Private columnopr As Global.System.Data.DataColumn
        
        Private columnlinea As Global.System.Data.DataColumn
        
        Private columnreceptor As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "rpt_historia"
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
        Public ReadOnly Property fecha_organizacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfecha_organizacion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hora_organizacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhora_organizacion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fecha_recepcionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfecha_recepcion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hora_recepcionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhora_recepcion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fecha_despachoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfecha_despacho
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hora_despachoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhora_despacho
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hora_apertura1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhora_apertura1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hora_apertura2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhora_apertura2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hora_cierre1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhora_cierre1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hora_cierre2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnhora_cierre2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property particionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnparticion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombre
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tipoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntipo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property codigoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncodigo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property num_partColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnum_part
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property comentarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncomentario
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property grupoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngrupo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property oprColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnopr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property lineaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlinea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property receptorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreceptor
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As rpt_historiaRow
            Get
                Return CType(Me.Rows(index),rpt_historiaRow)
            End Get
        End Property
        
        Public Event rpt_historiaRowChanging As rpt_historiaRowChangeEventHandler
        
        Public Event rpt_historiaRowChanged As rpt_historiaRowChangeEventHandler
        
        Public Event rpt_historiaRowDeleting As rpt_historiaRowChangeEventHandler
        
        Public Event rpt_historiaRowDeleted As rpt_historiaRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addrpt_historiaRow(ByVal row As rpt_historiaRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addrpt_historiaRow(ByVal cuenta_mst As String, ByVal fecha_organizacion As String, ByVal hora_organizacion As String, ByVal fecha_recepcion As String, ByVal hora_recepcion As String, ByVal fecha_despacho As String, ByVal hora_despacho As String, ByVal hora_apertura1 As String, ByVal hora_apertura2 As String, ByVal hora_cierre1 As String, ByVal hora_cierre2 As String, ByVal particion As String, ByVal nombre As String, ByVal tipo As String, ByVal codigo As String, ByVal descripcion As String, ByVal num_part As String, ByVal comentario As String, ByVal grupo As String, ByVal opr As String, ByVal linea As String, ByVal receptor As String) As rpt_historiaRow
            Dim rpt_historiaRow As rpt_historiaRow = CType(Me.NewRow,rpt_historiaRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, cuenta_mst, fecha_organizacion, hora_organizacion, fecha_recepcion, hora_recepcion, fecha_despacho, hora_despacho, hora_apertura1, hora_apertura2, hora_cierre1, hora_cierre2, particion, nombre, tipo, codigo, descripcion, num_part, comentario, grupo, opr, linea, receptor}
            rpt_historiaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rpt_historiaRow)
            Return rpt_historiaRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindById(ByVal Id As Integer) As rpt_historiaRow
            Return CType(Me.Rows.Find(New Object() {Id}),rpt_historiaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As rpt_historiaDataTable = CType(MyBase.Clone,rpt_historiaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New rpt_historiaDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnId = MyBase.Columns("Id")
            Me.columncuenta_mst = MyBase.Columns("cuenta_mst")
            Me.columnfecha_organizacion = MyBase.Columns("fecha_organizacion")
            Me.columnhora_organizacion = MyBase.Columns("hora_organizacion")
            Me.columnfecha_recepcion = MyBase.Columns("fecha_recepcion")
            Me.columnhora_recepcion = MyBase.Columns("hora_recepcion")
            Me.columnfecha_despacho = MyBase.Columns("fecha_despacho")
            Me.columnhora_despacho = MyBase.Columns("hora_despacho")
            Me.columnhora_apertura1 = MyBase.Columns("hora_apertura1")
            Me.columnhora_apertura2 = MyBase.Columns("hora_apertura2")
            Me.columnhora_cierre1 = MyBase.Columns("hora_cierre1")
            Me.columnhora_cierre2 = MyBase.Columns("hora_cierre2")
            Me.columnparticion = MyBase.Columns("particion")
            Me.columnnombre = MyBase.Columns("nombre")
            Me.columntipo = MyBase.Columns("tipo")
            Me.columncodigo = MyBase.Columns("codigo")
            Me.columndescripcion = MyBase.Columns("descripcion")
            Me.columnnum_part = MyBase.Columns("num_part")
            Me.columncomentario = MyBase.Columns("comentario")
            Me.columngrupo = MyBase.Columns("grupo")
            Me.columnopr = MyBase.Columns("opr")
            Me.columnlinea = MyBase.Columns("linea")
            Me.columnreceptor = MyBase.Columns("receptor")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnId = New Global.System.Data.DataColumn("Id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnId)
            Me.columncuenta_mst = New Global.System.Data.DataColumn("cuenta_mst", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncuenta_mst)
            Me.columnfecha_organizacion = New Global.System.Data.DataColumn("fecha_organizacion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfecha_organizacion)
            Me.columnhora_organizacion = New Global.System.Data.DataColumn("hora_organizacion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhora_organizacion)
            Me.columnfecha_recepcion = New Global.System.Data.DataColumn("fecha_recepcion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfecha_recepcion)
            Me.columnhora_recepcion = New Global.System.Data.DataColumn("hora_recepcion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhora_recepcion)
            Me.columnfecha_despacho = New Global.System.Data.DataColumn("fecha_despacho", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfecha_despacho)
            Me.columnhora_despacho = New Global.System.Data.DataColumn("hora_despacho", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhora_despacho)
            Me.columnhora_apertura1 = New Global.System.Data.DataColumn("hora_apertura1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhora_apertura1)
            Me.columnhora_apertura2 = New Global.System.Data.DataColumn("hora_apertura2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhora_apertura2)
            Me.columnhora_cierre1 = New Global.System.Data.DataColumn("hora_cierre1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhora_cierre1)
            Me.columnhora_cierre2 = New Global.System.Data.DataColumn("hora_cierre2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhora_cierre2)
            Me.columnparticion = New Global.System.Data.DataColumn("particion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnparticion)
            Me.columnnombre = New Global.System.Data.DataColumn("nombre", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombre)
            Me.columntipo = New Global.System.Data.DataColumn("tipo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntipo)
            Me.columncodigo = New Global.System.Data.DataColumn("codigo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncodigo)
            Me.columndescripcion = New Global.System.Data.DataColumn("descripcion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcion)
            Me.columnnum_part = New Global.System.Data.DataColumn("num_part", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnum_part)
            Me.columncomentario = New Global.System.Data.DataColumn("comentario", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncomentario)
            Me.columngrupo = New Global.System.Data.DataColumn("grupo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngrupo)
            Me.columnopr = New Global.System.Data.DataColumn("opr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnopr)
            Me.columnlinea = New Global.System.Data.DataColumn("linea", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlinea)
            Me.columnreceptor = New Global.System.Data.DataColumn("receptor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreceptor)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnId}, true))
            Me.columnId.AutoIncrement = true
            Me.columnId.AutoIncrementSeed = -1
            Me.columnId.AutoIncrementStep = -1
            Me.columnId.AllowDBNull = false
            Me.columnId.Unique = true
            Me.columncuenta_mst.MaxLength = 10
            Me.columnfecha_organizacion.MaxLength = 20
            Me.columnhora_organizacion.MaxLength = 20
            Me.columnfecha_recepcion.MaxLength = 25
            Me.columnhora_recepcion.MaxLength = 25
            Me.columnfecha_despacho.MaxLength = 25
            Me.columnhora_despacho.MaxLength = 25
            Me.columnhora_apertura1.MaxLength = 25
            Me.columnhora_apertura2.MaxLength = 25
            Me.columnhora_cierre1.MaxLength = 25
            Me.columnhora_cierre2.MaxLength = 25
            Me.columnparticion.MaxLength = 100
            Me.columnnombre.MaxLength = 255
            Me.columntipo.MaxLength = 100
            Me.columncodigo.MaxLength = 100
            Me.columndescripcion.MaxLength = 255
            Me.columnnum_part.MaxLength = 255
            Me.columncomentario.MaxLength = 536870910
            Me.columngrupo.MaxLength = 100
            Me.columnopr.MaxLength = 100
            Me.columnlinea.MaxLength = 25
            Me.columnreceptor.MaxLength = 25
        End Sub
        
    End Class
    
End Class
