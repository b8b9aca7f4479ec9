'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("Reportes"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class Reportes
    Inherits Global.System.Data.DataSet
    
    Private tablerpt_averia As rpt_averiaDataTable
    
    Private tablerpt_bitacora As rpt_bitacoraDataTable
    
    Private tablerpt_cliente As rpt_clienteDataTable
    
    Private tablerpt_etiq_cliente As rpt_etiq_clienteDataTable
    
    Private tablerpt_historia As rpt_historiaDataTable
    
    Private tablerpt_horario As rpt_horarioDataTable
    
    Private tablerpt_list_cliente As rpt_list_clienteDataTable
    
    Private tablerpt_list_correo As rpt_list_correoDataTable
    
    Private tablerpt_list_mensajes As rpt_list_mensajesDataTable
    
    Private tablerpt_list_telegram As rpt_list_telegramDataTable
    
    Private tablerpt_operador As rpt_operadorDataTable
    
    Private tablerpt_panel As rpt_panelDataTable
    
    Private tablerpt_part As rpt_partDataTable
    
    Private tablerpt_user As rpt_userDataTable
    
    Private tablerpt_zone As rpt_zoneDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("rpt_averia")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_averiaDataTable(ds.Tables("rpt_averia")))
            End If
            If (Not (ds.Tables("rpt_bitacora")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_bitacoraDataTable(ds.Tables("rpt_bitacora")))
            End If
            If (Not (ds.Tables("rpt_cliente")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_clienteDataTable(ds.Tables("rpt_cliente")))
            End If
            If (Not (ds.Tables("rpt_etiq_cliente")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_etiq_clienteDataTable(ds.Tables("rpt_etiq_cliente")))
            End If
            If (Not (ds.Tables("rpt_historia")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_historiaDataTable(ds.Tables("rpt_historia")))
            End If
            If (Not (ds.Tables("rpt_horario")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_horarioDataTable(ds.Tables("rpt_horario")))
            End If
            If (Not (ds.Tables("rpt_list_cliente")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_list_clienteDataTable(ds.Tables("rpt_list_cliente")))
            End If
            If (Not (ds.Tables("rpt_list_correo")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_list_correoDataTable(ds.Tables("rpt_list_correo")))
            End If
            If (Not (ds.Tables("rpt_list_mensajes")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_list_mensajesDataTable(ds.Tables("rpt_list_mensajes")))
            End If
            If (Not (ds.Tables("rpt_list_telegram")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_list_telegramDataTable(ds.Tables("rpt_list_telegram")))
            End If
            If (Not (ds.Tables("rpt_operador")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_operadorDataTable(ds.Tables("rpt_operador")))
            End If
            If (Not (ds.Tables("rpt_panel")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_panelDataTable(ds.Tables("rpt_panel")))
            End If
            If (Not (ds.Tables("rpt_part")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_partDataTable(ds.Tables("rpt_part")))
            End If
            If (Not (ds.Tables("rpt_user")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_userDataTable(ds.Tables("rpt_user")))
            End If
            If (Not (ds.Tables("rpt_zone")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_zoneDataTable(ds.Tables("rpt_zone")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rpt_averia() As rpt_averiaDataTable
        Get
            Return Me.tablerpt_averia
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rpt_bitacora() As rpt_bitacoraDataTable
        Get
            Return Me.tablerpt_bitacora
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rpt_cliente() As rpt_clienteDataTable
        Get
            Return Me.tablerpt_cliente
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rpt_etiq_cliente() As rpt_etiq_clienteDataTable
        Get
            Return Me.tablerpt_etiq_cliente
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rpt_historia() As rpt_historiaDataTable
        Get
            Return Me.tablerpt_historia
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rpt_horario() As rpt_horarioDataTable
        Get
            Return Me.tablerpt_horario
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rpt_list_cliente() As rpt_list_clienteDataTable
        Get
            Return Me.tablerpt_list_cliente
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rpt_list_correo() As rpt_list_correoDataTable
        Get
            Return Me.tablerpt_list_correo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rpt_list_mensajes() As rpt_list_mensajesDataTable
        Get
            Return Me.tablerpt_list_mensajes
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rpt_list_telegram() As rpt_list_telegramDataTable
        Get
            Return Me.tablerpt_list_telegram
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rpt_operador() As rpt_operadorDataTable
        Get
            Return Me.tablerpt_operador
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rpt_panel() As rpt_panelDataTable
        Get
            Return Me.tablerpt_panel
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rpt_part() As rpt_partDataTable
        Get
            Return Me.tablerpt_part
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rpt_user() As rpt_userDataTable
        Get
            Return Me.tablerpt_user
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rpt_zone() As rpt_zoneDataTable
        Get
            Return Me.tablerpt_zone
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As Reportes = CType(MyBase.Clone,Reportes)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("rpt_averia")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_averiaDataTable(ds.Tables("rpt_averia")))
            End If
            If (Not (ds.Tables("rpt_bitacora")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_bitacoraDataTable(ds.Tables("rpt_bitacora")))
            End If
            If (Not (ds.Tables("rpt_cliente")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_clienteDataTable(ds.Tables("rpt_cliente")))
            End If
            If (Not (ds.Tables("rpt_etiq_cliente")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_etiq_clienteDataTable(ds.Tables("rpt_etiq_cliente")))
            End If
            If (Not (ds.Tables("rpt_historia")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_historiaDataTable(ds.Tables("rpt_historia")))
            End If
            If (Not (ds.Tables("rpt_horario")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_horarioDataTable(ds.Tables("rpt_horario")))
            End If
            If (Not (ds.Tables("rpt_list_cliente")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_list_clienteDataTable(ds.Tables("rpt_list_cliente")))
            End If
            If (Not (ds.Tables("rpt_list_correo")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_list_correoDataTable(ds.Tables("rpt_list_correo")))
            End If
            If (Not (ds.Tables("rpt_list_mensajes")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_list_mensajesDataTable(ds.Tables("rpt_list_mensajes")))
            End If
            If (Not (ds.Tables("rpt_list_telegram")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_list_telegramDataTable(ds.Tables("rpt_list_telegram")))
            End If
            If (Not (ds.Tables("rpt_operador")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_operadorDataTable(ds.Tables("rpt_operador")))
            End If
            If (Not (ds.Tables("rpt_panel")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_panelDataTable(ds.Tables("rpt_panel")))
            End If
            If (Not (ds.Tables("rpt_part")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_partDataTable(ds.Tables("rpt_part")))
            End If
            If (Not (ds.Tables("rpt_user")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_userDataTable(ds.Tables("rpt_user")))
            End If
            If (Not (ds.Tables("rpt_zone")) Is Nothing) Then
                MyBase.Tables.Add(New rpt_zoneDataTable(ds.Tables("rpt_zone")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tablerpt_averia = CType(MyBase.Tables("rpt_averia"),rpt_averiaDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerpt_averia) Is Nothing) Then
                Me.tablerpt_averia.InitVars
            End If
        End If
        Me.tablerpt_bitacora = CType(MyBase.Tables("rpt_bitacora"),rpt_bitacoraDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerpt_bitacora) Is Nothing) Then
                Me.tablerpt_bitacora.InitVars
            End If
        End If
        Me.tablerpt_cliente = CType(MyBase.Tables("rpt_cliente"),rpt_clienteDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerpt_cliente) Is Nothing) Then
                Me.tablerpt_cliente.InitVars
            End If
        End If
        Me.tablerpt_etiq_cliente = CType(MyBase.Tables("rpt_etiq_cliente"),rpt_etiq_clienteDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerpt_etiq_cliente) Is Nothing) Then
                Me.tablerpt_etiq_cliente.InitVars
            End If
        End If
        Me.tablerpt_historia = CType(MyBase.Tables("rpt_historia"),rpt_historiaDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerpt_historia) Is Nothing) Then
                Me.tablerpt_historia.InitVars
            End If
        End If
        Me.tablerpt_horario = CType(MyBase.Tables("rpt_horario"),rpt_horarioDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerpt_horario) Is Nothing) Then
                Me.tablerpt_horario.InitVars
            End If
        End If
        Me.tablerpt_list_cliente = CType(MyBase.Tables("rpt_list_cliente"),rpt_list_clienteDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerpt_list_cliente) Is Nothing) Then
                Me.tablerpt_list_cliente.InitVars
            End If
        End If
        Me.tablerpt_list_correo = CType(MyBase.Tables("rpt_list_correo"),rpt_list_correoDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerpt_list_correo) Is Nothing) Then
                Me.tablerpt_list_correo.InitVars
            End If
        End If
        Me.tablerpt_list_mensajes = CType(MyBase.Tables("rpt_list_mensajes"),rpt_list_mensajesDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerpt_list_mensajes) Is Nothing) Then
                Me.tablerpt_list_mensajes.InitVars
            End If
        End If
        Me.tablerpt_list_telegram = CType(MyBase.Tables("rpt_list_telegram"),rpt_list_telegramDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerpt_list_telegram) Is Nothing) Then
                Me.tablerpt_list_telegram.InitVars
            End If
        End If
        Me.tablerpt_operador = CType(MyBase.Tables("rpt_operador"),rpt_operadorDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerpt_operador) Is Nothing) Then
                Me.tablerpt_operador.InitVars
            End If
        End If
        Me.tablerpt_panel = CType(MyBase.Tables("rpt_panel"),rpt_panelDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerpt_panel) Is Nothing) Then
                Me.tablerpt_panel.InitVars
            End If
        End If
        Me.tablerpt_part = CType(MyBase.Tables("rpt_part"),rpt_partDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerpt_part) Is Nothing) Then
                Me.tablerpt_part.InitVars
            End If
        End If
        Me.tablerpt_user = CType(MyBase.Tables("rpt_user"),rpt_userDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerpt_user) Is Nothing) Then
                Me.tablerpt_user.InitVars
            End If
        End If
        Me.tablerpt_zone = CType(MyBase.Tables("rpt_zone"),rpt_zoneDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerpt_zone) Is Nothing) Then
                Me.tablerpt_zone.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "Reportes"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Reportes.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablerpt_averia = New rpt_averiaDataTable()
        MyBase.Tables.Add(Me.tablerpt_averia)
        Me.tablerpt_bitacora = New rpt_bitacoraDataTable()
        MyBase.Tables.Add(Me.tablerpt_bitacora)
        Me.tablerpt_cliente = New rpt_clienteDataTable()
        MyBase.Tables.Add(Me.tablerpt_cliente)
        Me.tablerpt_etiq_cliente = New rpt_etiq_clienteDataTable()
        MyBase.Tables.Add(Me.tablerpt_etiq_cliente)
        Me.tablerpt_historia = New rpt_historiaDataTable()
        MyBase.Tables.Add(Me.tablerpt_historia)
        Me.tablerpt_horario = New rpt_horarioDataTable()
        MyBase.Tables.Add(Me.tablerpt_horario)
        Me.tablerpt_list_cliente = New rpt_list_clienteDataTable()
        MyBase.Tables.Add(Me.tablerpt_list_cliente)
        Me.tablerpt_list_correo = New rpt_list_correoDataTable()
        MyBase.Tables.Add(Me.tablerpt_list_correo)
        Me.tablerpt_list_mensajes = New rpt_list_mensajesDataTable()
        MyBase.Tables.Add(Me.tablerpt_list_mensajes)
        Me.tablerpt_list_telegram = New rpt_list_telegramDataTable()
        MyBase.Tables.Add(Me.tablerpt_list_telegram)
        Me.tablerpt_operador = New rpt_operadorDataTable()
        MyBase.Tables.Add(Me.tablerpt_operador)
        Me.tablerpt_panel = New rpt_panelDataTable()
        MyBase.Tables.Add(Me.tablerpt_panel)
        Me.tablerpt_part = New rpt_partDataTable()
        MyBase.Tables.Add(Me.tablerpt_part)
        Me.tablerpt_user = New rpt_userDataTable()
        MyBase.Tables.Add(Me.tablerpt_user)
        Me.tablerpt_zone = New rpt_zoneDataTable()
        MyBase.Tables.Add(Me.tablerpt_zone)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerpt_averia() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerpt_bitacora() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerpt_cliente() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerpt_etiq_cliente() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerpt_historia() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerpt_horario() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerpt_list_cliente() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerpt_list_correo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerpt_list_mensajes() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerpt_list_telegram() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerpt_operador() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerpt_panel() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerpt_part() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerpt_user() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerpt_zone() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As Reportes = New Reportes()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class rpt_averiaDataTable
        Inherits Global.System.Data.TypedTableBase(Of rpt_averiaRow)
        
        Private columnfecha As Global.System.Data.DataColumn
        
        Private columnhora As Global.System.Data.DataColumn
        
        Private columncliente As Global.System.Data.DataColumn
        
        Private columnfecha_r As Global.System.Data.DataColumn
        
        Private columnhora_r As Global.System.Data.DataColumn
        
        Private columndtecnico As Global.System.Data.DataColumn
        
        Private columndetalle As Global.System.Data.DataColumn
        
        Private columncomentario As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "rpt_averia"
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
        Public ReadOnly Property fechaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfecha
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property horaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhora
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property clienteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncliente
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fecha_rColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfecha_r
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hora_rColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhora_r
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event rpt_averiaRowChanging As rpt_averiaRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event rpt_averiaRowChanged As rpt_averiaRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event rpt_averiaRowDeleting As rpt_averiaRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event rpt_averiaRowDeleted As rpt_averiaRowChangeEventHandler
        
    End Class
    
End Class
