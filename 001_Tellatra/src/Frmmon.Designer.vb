Partial Class Frmmon
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ArchivoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CambioDeOperadorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BitácoraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BitácoraDeNovedadesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents AdministradorDeClientesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdministrarCuentasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesactivarCuentasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfiguraciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TablasDeEventosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MiscelaneasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonitoreoDeAlarmasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportesDeBitácoraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuscarUsuariosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tellatra_pross As System.Diagnostics.Process
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PizarraDigitalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstadoDeCuentasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UltimosHistoricosDeLasCuentasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ArchivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambioDeOperadorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BitácoraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BitácoraDeNovedadesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BastonesGPRSEBSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PizarraDigitalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdministradorDeClientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdministrarCuentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesactivarCuentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstadoDeCuentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UltimosHistoricosDeLasCuentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfiguraciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TablasDeEventosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MiscelaneasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonitoreoDeAlarmasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportesDeBitácoraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuscarUsuariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuditoriaDeMantenimientoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlVigilanciaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PollingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DispositivosGPSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistroEquiposToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tellatra_pross = New System.Diagnostics.Process()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(5, 55)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(1330, 600)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Pr"
        Me.ColumnHeader1.Width = 30
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Hora"
        Me.ColumnHeader2.Width = 65
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Cuenta"
        Me.ColumnHeader3.Width = 70
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Nombre Cliente"
        Me.ColumnHeader4.Width = 220
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Partición"
        Me.ColumnHeader5.Width = 150
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Num"
        Me.ColumnHeader6.Width = 45
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Código"
        Me.ColumnHeader7.Width = 60
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Tipo"
        Me.ColumnHeader8.Width = 150
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Descripción"
        Me.ColumnHeader9.Width = 300
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Indice"
        Me.ColumnHeader10.Width = 60
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Receptor"
        Me.ColumnHeader11.Width = 70
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Línea"
        Me.ColumnHeader12.Width = 70
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 2000
        '
        'Timer3
        '
        Me.Timer3.Interval = 10000
        '
        'Timer4
        '
        Me.Timer4.Interval = 420000
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(5, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 18)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Fecha"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(48, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 18)
        Me.Label1.TabIndex = 2
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(128, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 18)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Hora"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(166, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 18)
        Me.Label2.TabIndex = 4
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(231, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 18)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Opr:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(266, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 18)
        Me.Label4.TabIndex = 6
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(311, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 18)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Nombre"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(364, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 18)
        Me.Label3.TabIndex = 8
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(519, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(105, 18)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Estaciones Activas"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Location = New System.Drawing.Point(627, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 18)
        Me.Label12.TabIndex = 10
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(672, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 18)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Eventos Pendientes"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Location = New System.Drawing.Point(785, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 18)
        Me.Label10.TabIndex = 12
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivoToolStripMenuItem, Me.BitácoraToolStripMenuItem, Me.PizarraDigitalToolStripMenuItem, Me.AdministradorDeClientesToolStripMenuItem, Me.ConfiguraciónToolStripMenuItem, Me.ReportesToolStripMenuItem, Me.AuditoriaDeMantenimientoToolStripMenuItem, Me.ControlVigilanciaToolStripMenuItem, Me.PollingToolStripMenuItem, Me.DispositivosGPSToolStripMenuItem, Me.RegistroEquiposToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1340, 24)
        Me.MenuStrip1.TabIndex = 20
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ArchivoToolStripMenuItem
        '
        Me.ArchivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CambioDeOperadorToolStripMenuItem, Me.SalirToolStripMenuItem})
        Me.ArchivoToolStripMenuItem.Name = "ArchivoToolStripMenuItem"
        Me.ArchivoToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.ArchivoToolStripMenuItem.Text = "Archivo"
        '
        'CambioDeOperadorToolStripMenuItem
        '
        Me.CambioDeOperadorToolStripMenuItem.Name = "CambioDeOperadorToolStripMenuItem"
        Me.CambioDeOperadorToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.CambioDeOperadorToolStripMenuItem.Text = "Cambio de Operador"
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        Me.SalirToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.SalirToolStripMenuItem.Text = "Salir"
        '
        'BitácoraToolStripMenuItem
        '
        Me.BitácoraToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BitácoraDeNovedadesToolStripMenuItem, Me.BastonesGPRSEBSToolStripMenuItem})
        Me.BitácoraToolStripMenuItem.Name = "BitácoraToolStripMenuItem"
        Me.BitácoraToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.BitácoraToolStripMenuItem.Text = "Bitácora"
        '
        'BitácoraDeNovedadesToolStripMenuItem
        '
        Me.BitácoraDeNovedadesToolStripMenuItem.Name = "BitácoraDeNovedadesToolStripMenuItem"
        Me.BitácoraDeNovedadesToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.BitácoraDeNovedadesToolStripMenuItem.Text = "Bitácora de Novedades"
        '
        'BastonesGPRSEBSToolStripMenuItem
        '
        Me.BastonesGPRSEBSToolStripMenuItem.Name = "BastonesGPRSEBSToolStripMenuItem"
        Me.BastonesGPRSEBSToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.BastonesGPRSEBSToolStripMenuItem.Text = "Bastones GPRS"
        '
        'PizarraDigitalToolStripMenuItem
        '
        Me.PizarraDigitalToolStripMenuItem.Name = "PizarraDigitalToolStripMenuItem"
        Me.PizarraDigitalToolStripMenuItem.Size = New System.Drawing.Size(95, 20)
        Me.PizarraDigitalToolStripMenuItem.Text = "Pizarra Digital"
        '
        'AdministradorDeClientesToolStripMenuItem
        '
        Me.AdministradorDeClientesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdministrarCuentasToolStripMenuItem, Me.DesactivarCuentasToolStripMenuItem, Me.EstadoDeCuentasToolStripMenuItem, Me.UltimosHistoricosDeLasCuentasToolStripMenuItem})
        Me.AdministradorDeClientesToolStripMenuItem.Name = "AdministradorDeClientesToolStripMenuItem"
        Me.AdministradorDeClientesToolStripMenuItem.Size = New System.Drawing.Size(155, 20)
        Me.AdministradorDeClientesToolStripMenuItem.Text = "Administrador de Clientes"
        '
        'AdministrarCuentasToolStripMenuItem
        '
        Me.AdministrarCuentasToolStripMenuItem.Name = "AdministrarCuentasToolStripMenuItem"
        Me.AdministrarCuentasToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.AdministrarCuentasToolStripMenuItem.Text = "Administrar Cuentas"
        '
        'DesactivarCuentasToolStripMenuItem
        '
        Me.DesactivarCuentasToolStripMenuItem.Name = "DesactivarCuentasToolStripMenuItem"
        Me.DesactivarCuentasToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.DesactivarCuentasToolStripMenuItem.Text = "Desactivar Cuentas"
        '
        'EstadoDeCuentasToolStripMenuItem
        '
        Me.EstadoDeCuentasToolStripMenuItem.Name = "EstadoDeCuentasToolStripMenuItem"
        Me.EstadoDeCuentasToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.EstadoDeCuentasToolStripMenuItem.Text = "Estado de Cuentas"
        '
        'UltimosHistoricosDeLasCuentasToolStripMenuItem
        '
        Me.UltimosHistoricosDeLasCuentasToolStripMenuItem.Name = "UltimosHistoricosDeLasCuentasToolStripMenuItem"
        Me.UltimosHistoricosDeLasCuentasToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.UltimosHistoricosDeLasCuentasToolStripMenuItem.Text = "Últimos Históricos de las Cuentas"
        '
        'ConfiguraciónToolStripMenuItem
        '
        Me.ConfiguraciónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TablasDeEventosToolStripMenuItem, Me.MiscelaneasToolStripMenuItem})
        Me.ConfiguraciónToolStripMenuItem.Name = "ConfiguraciónToolStripMenuItem"
        Me.ConfiguraciónToolStripMenuItem.Size = New System.Drawing.Size(95, 20)
        Me.ConfiguraciónToolStripMenuItem.Text = "Configuración"
        '
        'TablasDeEventosToolStripMenuItem
        '
        Me.TablasDeEventosToolStripMenuItem.Name = "TablasDeEventosToolStripMenuItem"
        Me.TablasDeEventosToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.TablasDeEventosToolStripMenuItem.Text = "Tablas de Eventos"
        '
        'MiscelaneasToolStripMenuItem
        '
        Me.MiscelaneasToolStripMenuItem.Name = "MiscelaneasToolStripMenuItem"
        Me.MiscelaneasToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.MiscelaneasToolStripMenuItem.Text = "Misceláneas"
        '
        'ReportesToolStripMenuItem
        '
        Me.ReportesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MonitoreoDeAlarmasToolStripMenuItem, Me.ReportesDeBitácoraToolStripMenuItem, Me.BuscarUsuariosToolStripMenuItem})
        Me.ReportesToolStripMenuItem.Name = "ReportesToolStripMenuItem"
        Me.ReportesToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.ReportesToolStripMenuItem.Text = "Reportes"
        '
        'MonitoreoDeAlarmasToolStripMenuItem
        '
        Me.MonitoreoDeAlarmasToolStripMenuItem.Name = "MonitoreoDeAlarmasToolStripMenuItem"
        Me.MonitoreoDeAlarmasToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.MonitoreoDeAlarmasToolStripMenuItem.Text = "Monitoreo de Alarmas"
        '
        'ReportesDeBitácoraToolStripMenuItem
        '
        Me.ReportesDeBitácoraToolStripMenuItem.Name = "ReportesDeBitácoraToolStripMenuItem"
        Me.ReportesDeBitácoraToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ReportesDeBitácoraToolStripMenuItem.Text = "Reportes de Bitácora"
        '
        'BuscarUsuariosToolStripMenuItem
        '
        Me.BuscarUsuariosToolStripMenuItem.Name = "BuscarUsuariosToolStripMenuItem"
        Me.BuscarUsuariosToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.BuscarUsuariosToolStripMenuItem.Text = "Buscar Usuarios"
        '
        'AuditoriaDeMantenimientoToolStripMenuItem
        '
        Me.AuditoriaDeMantenimientoToolStripMenuItem.Name = "AuditoriaDeMantenimientoToolStripMenuItem"
        Me.AuditoriaDeMantenimientoToolStripMenuItem.Size = New System.Drawing.Size(170, 20)
        Me.AuditoriaDeMantenimientoToolStripMenuItem.Text = "Auditoría de Mantenimiento"
        '
        'ControlVigilanciaToolStripMenuItem
        '
        Me.ControlVigilanciaToolStripMenuItem.Name = "ControlVigilanciaToolStripMenuItem"
        Me.ControlVigilanciaToolStripMenuItem.Size = New System.Drawing.Size(115, 20)
        Me.ControlVigilanciaToolStripMenuItem.Text = "Control Vigilancia"
        '
        'PollingToolStripMenuItem
        '
        Me.PollingToolStripMenuItem.Name = "PollingToolStripMenuItem"
        Me.PollingToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.PollingToolStripMenuItem.Text = "Polling"
        '
        'DispositivosGPSToolStripMenuItem
        '
        Me.DispositivosGPSToolStripMenuItem.Name = "DispositivosGPSToolStripMenuItem"
        Me.DispositivosGPSToolStripMenuItem.Size = New System.Drawing.Size(110, 20)
        Me.DispositivosGPSToolStripMenuItem.Text = "Dispositivos GPS"
        '
        'RegistroEquiposToolStripMenuItem
        '
        Me.RegistroEquiposToolStripMenuItem.Name = "RegistroEquiposToolStripMenuItem"
        Me.RegistroEquiposToolStripMenuItem.Size = New System.Drawing.Size(110, 20)
        Me.RegistroEquiposToolStripMenuItem.Text = "Registro Equipos"
        '
        'tellatra_pross
        '
        Me.tellatra_pross.SynchronizingObject = Me
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(838, 28)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(95, 24)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "Vista Mosaico"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(937, 28)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(115, 24)
        Me.Button2.TabIndex = 14
        Me.Button2.Text = "Ocultar Estaciones"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(1056, 28)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(60, 24)
        Me.Button4.TabIndex = 15
        Me.Button4.Text = "Filtrar"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(1120, 28)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(60, 24)
        Me.Button8.TabIndex = 16
        Me.Button8.Text = "Omitir"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(1184, 28)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(80, 24)
        Me.Button7.TabIndex = 17
        Me.Button7.Text = "Particiones"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(1270, 30)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(68, 20)
        Me.CheckBox2.TabIndex = 18
        Me.CheckBox2.Text = "Cámaras"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel7, Me.ToolStripStatusLabel8, Me.ToolStripStatusLabel9, Me.ToolStripStatusLabel10})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 678)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1340, 22)
        Me.StatusStrip1.TabIndex = 21
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(0, 17)
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button6)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.ComboBox2)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Controls.Add(Me.ComboBox1)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Location = New System.Drawing.Point(900, 55)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(330, 140)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Filtrar Eventos"
        Me.GroupBox2.Visible = False
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(8, 22)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(75, 18)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Tipo"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(86, 20)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(170, 21)
        Me.ComboBox1.TabIndex = 1
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(262, 19)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(60, 23)
        Me.Button5.TabIndex = 2
        Me.Button5.Text = "Filtrar"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 52)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(75, 18)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Clasificación"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(86, 50)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(170, 21)
        Me.ComboBox2.TabIndex = 4
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(8, 80)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(200, 20)
        Me.CheckBox1.TabIndex = 5
        Me.CheckBox1.Text = "Incluir Pendientes"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(8, 106)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(120, 24)
        Me.Button6.TabIndex = 6
        Me.Button6.Text = "Procesar Todo"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ListView2)
        Me.GroupBox3.Location = New System.Drawing.Point(900, 55)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(330, 250)
        Me.GroupBox3.TabIndex = 23
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Omitir Eventos"
        Me.GroupBox3.Visible = False
        '
        'ListView2
        '
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader13})
        Me.ListView2.FullRowSelect = True
        Me.ListView2.HideSelection = False
        Me.ListView2.Location = New System.Drawing.Point(8, 19)
        Me.ListView2.MultiSelect = False
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(314, 222)
        Me.ListView2.TabIndex = 0
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Tipo"
        Me.ColumnHeader13.Width = 290
        '
        'Frmmon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1340, 700)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Frmmon"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sistema Integrado de Seguridad - Estación"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
