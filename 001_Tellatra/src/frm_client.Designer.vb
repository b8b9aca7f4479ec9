' Layout of the client record form. Some of its controls are declared in frm_client.vb, .2 and .3;
' the rest are declared at the end of this file. lenguaje.lgj_frm_client sets the English captions.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_client
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FotosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecordatoriosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CámarasIPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeguimientoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FotosToolStripMenuItem, Me.RecordatoriosToolStripMenuItem, Me.CámarasIPToolStripMenuItem, Me.ToolStripMenuItem1, Me.SeguimientoToolStripMenuItem, Me.SalirToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Size = New System.Drawing.Size(904, 24)
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'FotosToolStripMenuItem
        '
        Me.FotosToolStripMenuItem.Text = "Fotos"
        Me.FotosToolStripMenuItem.Name = "FotosToolStripMenuItem"
        '
        'RecordatoriosToolStripMenuItem
        '
        Me.RecordatoriosToolStripMenuItem.Text = "Recordatorios"
        Me.RecordatoriosToolStripMenuItem.Name = "RecordatoriosToolStripMenuItem"
        '
        'CámarasIPToolStripMenuItem
        '
        Me.CámarasIPToolStripMenuItem.Text = "Cámaras IP"
        Me.CámarasIPToolStripMenuItem.Name = "CámarasIPToolStripMenuItem"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Text = "Datos del Panel"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        '
        'SeguimientoToolStripMenuItem
        '
        Me.SeguimientoToolStripMenuItem.Text = "Seguimiento"
        Me.SeguimientoToolStripMenuItem.Name = "SeguimientoToolStripMenuItem"
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Text = "Salir"
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 38)
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Cuenta"
        Me.Label2.TabIndex = 0
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(150, 38)
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.Text = ""
        Me.Label1.TabIndex = 1
        Me.Label1.Name = "Label1"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(250, 38)
        Me.Label7.AutoSize = True
        Me.Label7.Text = "Estación #:"
        Me.Label7.TabIndex = 2
        Me.Label7.Name = "Label7"
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(340, 35)
        Me.ComboBox2.Size = New System.Drawing.Size(80, 24)
        Me.ComboBox2.TabIndex = 3
        Me.ComboBox2.Name = "ComboBox2"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 68)
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Nombre"
        Me.Label3.TabIndex = 4
        Me.Label3.Name = "Label3"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(150, 65)
        Me.TextBox1.Size = New System.Drawing.Size(270, 22)
        Me.TextBox1.TabIndex = 5
        Me.TextBox1.Name = "TextBox1"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 98)
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Dirección"
        Me.Label4.TabIndex = 6
        Me.Label4.Name = "Label4"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(150, 95)
        Me.TextBox2.Size = New System.Drawing.Size(270, 22)
        Me.TextBox2.TabIndex = 7
        Me.TextBox2.Name = "TextBox2"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 128)
        Me.Label6.AutoSize = True
        Me.Label6.Text = "Ciudad"
        Me.Label6.TabIndex = 8
        Me.Label6.Name = "Label6"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(150, 125)
        Me.ComboBox1.Size = New System.Drawing.Size(270, 24)
        Me.ComboBox1.TabIndex = 9
        Me.ComboBox1.Name = "ComboBox1"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(12, 158)
        Me.Label31.AutoSize = True
        Me.Label31.Text = "Inicio Monitoreo"
        Me.Label31.TabIndex = 10
        Me.Label31.Name = "Label31"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker2.Location = New System.Drawing.Point(150, 155)
        Me.DateTimePicker2.Size = New System.Drawing.Size(120, 22)
        Me.DateTimePicker2.TabIndex = 11
        Me.DateTimePicker2.Name = "DateTimePicker2"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 188)
        Me.Label5.AutoSize = True
        Me.Label5.Text = "Clave General de Pánico"
        Me.Label5.TabIndex = 12
        Me.Label5.Name = "Label5"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(200, 185)
        Me.TextBox8.Size = New System.Drawing.Size(220, 22)
        Me.TextBox8.TabIndex = 13
        Me.TextBox8.Name = "TextBox8"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(12, 218)
        Me.Label29.AutoSize = True
        Me.Label29.Text = "Mapa de Google"
        Me.Label29.TabIndex = 14
        Me.Label29.Name = "Label29"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(150, 215)
        Me.TextBox10.Size = New System.Drawing.Size(270, 22)
        Me.TextBox10.TabIndex = 15
        Me.TextBox10.Name = "TextBox10"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(12, 248)
        Me.Label28.AutoSize = True
        Me.Label28.Text = "Notas y Referencias"
        Me.Label28.TabIndex = 16
        Me.Label28.Name = "Label28"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(12, 270)
        Me.TextBox3.Size = New System.Drawing.Size(408, 90)
        Me.TextBox3.Multiline = True
        Me.TextBox3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox3.TabIndex = 17
        Me.TextBox3.Name = "TextBox3"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButton1)
        Me.GroupBox3.Controls.Add(Me.RadioButton2)
        Me.GroupBox3.Controls.Add(Me.TextBox9)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 370)
        Me.GroupBox3.Size = New System.Drawing.Size(200, 80)
        Me.GroupBox3.Text = "Identificación"
        Me.GroupBox3.TabIndex = 18
        Me.GroupBox3.Name = "GroupBox3"
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(10, 20)
        Me.RadioButton1.Size = New System.Drawing.Size(80, 24)
        Me.RadioButton1.Text = "RUC"
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Name = "RadioButton1"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(100, 20)
        Me.RadioButton2.Size = New System.Drawing.Size(90, 24)
        Me.RadioButton2.Text = "Cédula"
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Name = "RadioButton2"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(10, 48)
        Me.TextBox9.Size = New System.Drawing.Size(180, 22)
        Me.TextBox9.TabIndex = 2
        Me.TextBox9.Name = "TextBox9"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TextBox11)
        Me.GroupBox6.Location = New System.Drawing.Point(220, 370)
        Me.GroupBox6.Size = New System.Drawing.Size(200, 80)
        Me.GroupBox6.Text = "Centro de Costos"
        Me.GroupBox6.TabIndex = 19
        Me.GroupBox6.Name = "GroupBox6"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(10, 35)
        Me.TextBox11.Size = New System.Drawing.Size(180, 22)
        Me.TextBox11.TabIndex = 0
        Me.TextBox11.Name = "TextBox11"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(440, 35)
        Me.Label15.AutoSize = True
        Me.Label15.Text = "Policía"
        Me.Label15.TabIndex = 20
        Me.Label15.Name = "Label15"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(440, 58)
        Me.Label18.Size = New System.Drawing.Size(140, 20)
        Me.Label18.Text = ""
        Me.Label18.TabIndex = 21
        Me.Label18.Name = "Label18"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(440, 80)
        Me.Label19.Size = New System.Drawing.Size(140, 20)
        Me.Label19.Text = ""
        Me.Label19.TabIndex = 22
        Me.Label19.Name = "Label19"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(440, 102)
        Me.Label20.Size = New System.Drawing.Size(140, 20)
        Me.Label20.Text = ""
        Me.Label20.TabIndex = 23
        Me.Label20.Name = "Label20"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(590, 35)
        Me.Label17.AutoSize = True
        Me.Label17.Text = "Bomberos"
        Me.Label17.TabIndex = 24
        Me.Label17.Name = "Label17"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(590, 58)
        Me.Label21.Size = New System.Drawing.Size(140, 20)
        Me.Label21.Text = ""
        Me.Label21.TabIndex = 25
        Me.Label21.Name = "Label21"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(590, 80)
        Me.Label22.Size = New System.Drawing.Size(140, 20)
        Me.Label22.Text = ""
        Me.Label22.TabIndex = 26
        Me.Label22.Name = "Label22"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(590, 102)
        Me.Label23.Size = New System.Drawing.Size(140, 20)
        Me.Label23.Text = ""
        Me.Label23.TabIndex = 27
        Me.Label23.Name = "Label23"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(740, 35)
        Me.Label16.AutoSize = True
        Me.Label16.Text = "Hospital"
        Me.Label16.TabIndex = 28
        Me.Label16.Name = "Label16"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(740, 58)
        Me.Label24.Size = New System.Drawing.Size(140, 20)
        Me.Label24.Text = ""
        Me.Label24.TabIndex = 29
        Me.Label24.Name = "Label24"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(740, 80)
        Me.Label25.Size = New System.Drawing.Size(140, 20)
        Me.Label25.Text = ""
        Me.Label25.TabIndex = 30
        Me.Label25.Name = "Label25"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(740, 102)
        Me.Label26.Size = New System.Drawing.Size(140, 20)
        Me.Label26.Text = ""
        Me.Label26.TabIndex = 31
        Me.Label26.Name = "Label26"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(440, 130)
        Me.Button12.Size = New System.Drawing.Size(145, 30)
        Me.Button12.Text = "Números Emergentes"
        Me.Button12.UseVisualStyleBackColor = True
        Me.Button12.TabIndex = 32
        Me.Button12.Name = "Button12"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(590, 130)
        Me.Button8.Size = New System.Drawing.Size(145, 30)
        Me.Button8.Text = "Grupos"
        Me.Button8.UseVisualStyleBackColor = True
        Me.Button8.TabIndex = 33
        Me.Button8.Name = "Button8"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(740, 130)
        Me.Button14.Size = New System.Drawing.Size(145, 30)
        Me.Button14.Text = "Aplicación Externa"
        Me.Button14.UseVisualStyleBackColor = True
        Me.Button14.TabIndex = 34
        Me.Button14.Name = "Button14"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(440, 165)
        Me.Button6.Size = New System.Drawing.Size(145, 30)
        Me.Button6.Text = "SMS"
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.TabIndex = 35
        Me.Button6.Name = "Button6"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(590, 165)
        Me.Button7.Size = New System.Drawing.Size(145, 30)
        Me.Button7.Text = "Correo"
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.TabIndex = 36
        Me.Button7.Name = "Button7"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(740, 165)
        Me.Button10.Size = New System.Drawing.Size(145, 30)
        Me.Button10.Text = "Telegram"
        Me.Button10.UseVisualStyleBackColor = True
        Me.Button10.TabIndex = 37
        Me.Button10.Name = "Button10"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.ComboBox3)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.TextBox4)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.ComboBox4)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.TextBox5)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.TextBox6)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.TextBox7)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.CheckBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button11)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Location = New System.Drawing.Point(440, 205)
        Me.GroupBox1.Size = New System.Drawing.Size(445, 345)
        Me.GroupBox1.Text = "Particiones"
        Me.GroupBox1.TabIndex = 38
        Me.GroupBox1.Name = "GroupBox1"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 25)
        Me.Label8.AutoSize = True
        Me.Label8.Text = "Número"
        Me.Label8.TabIndex = 0
        Me.Label8.Name = "Label8"
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(90, 22)
        Me.ComboBox3.Size = New System.Drawing.Size(80, 24)
        Me.ComboBox3.TabIndex = 1
        Me.ComboBox3.Name = "ComboBox3"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(180, 25)
        Me.Label9.AutoSize = True
        Me.Label9.Text = "Nombre"
        Me.Label9.TabIndex = 2
        Me.Label9.Name = "Label9"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(245, 22)
        Me.TextBox4.Size = New System.Drawing.Size(190, 22)
        Me.TextBox4.TabIndex = 3
        Me.TextBox4.Name = "TextBox4"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(10, 55)
        Me.Label10.AutoSize = True
        Me.Label10.Text = "Tabla"
        Me.Label10.TabIndex = 4
        Me.Label10.Name = "Label10"
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(90, 52)
        Me.ComboBox4.Size = New System.Drawing.Size(80, 24)
        Me.ComboBox4.TabIndex = 5
        Me.ComboBox4.Name = "ComboBox4"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(180, 55)
        Me.Label14.Size = New System.Drawing.Size(255, 20)
        Me.Label14.Text = ""
        Me.Label14.TabIndex = 6
        Me.Label14.Name = "Label14"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(10, 85)
        Me.Label11.AutoSize = True
        Me.Label11.Text = "Teléfono 1"
        Me.Label11.TabIndex = 7
        Me.Label11.Name = "Label11"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(90, 82)
        Me.TextBox5.Size = New System.Drawing.Size(150, 22)
        Me.TextBox5.TabIndex = 8
        Me.TextBox5.Name = "TextBox5"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(10, 113)
        Me.Label12.AutoSize = True
        Me.Label12.Text = "Teléfono 2"
        Me.Label12.TabIndex = 9
        Me.Label12.Name = "Label12"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(90, 110)
        Me.TextBox6.Size = New System.Drawing.Size(150, 22)
        Me.TextBox6.TabIndex = 10
        Me.TextBox6.Name = "TextBox6"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(10, 141)
        Me.Label13.AutoSize = True
        Me.Label13.Text = "Teléfono 3"
        Me.Label13.TabIndex = 11
        Me.Label13.Name = "Label13"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(90, 138)
        Me.TextBox7.Size = New System.Drawing.Size(150, 22)
        Me.TextBox7.TabIndex = 12
        Me.TextBox7.Name = "TextBox7"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(250, 84)
        Me.CheckBox3.Text = "No Llamar en Aperturas"
        Me.CheckBox3.UseVisualStyleBackColor = True
        Me.CheckBox3.TabIndex = 13
        Me.CheckBox3.Name = "CheckBox3"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(250, 112)
        Me.CheckBox4.Text = "Control Retorno Apertura"
        Me.CheckBox4.UseVisualStyleBackColor = True
        Me.CheckBox4.TabIndex = 14
        Me.CheckBox4.Name = "CheckBox4"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.ComboBox5)
        Me.GroupBox4.Controls.Add(Me.Label30)
        Me.GroupBox4.Controls.Add(Me.Button9)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 168)
        Me.GroupBox4.Size = New System.Drawing.Size(210, 85)
        Me.GroupBox4.Text = ""
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.Name = "GroupBox4"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(8, 22)
        Me.Label27.AutoSize = True
        Me.Label27.Text = "Inactividad"
        Me.Label27.TabIndex = 0
        Me.Label27.Name = "Label27"
        '
        'ComboBox5
        '
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(95, 19)
        Me.ComboBox5.Size = New System.Drawing.Size(50, 24)
        Me.ComboBox5.TabIndex = 1
        Me.ComboBox5.Name = "ComboBox5"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(150, 22)
        Me.Label30.AutoSize = True
        Me.Label30.Text = "Días"
        Me.Label30.TabIndex = 2
        Me.Label30.Name = "Label30"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(8, 48)
        Me.Button9.Size = New System.Drawing.Size(194, 30)
        Me.Button9.Text = "Aplicar a Otras Cuentas"
        Me.Button9.UseVisualStyleBackColor = True
        Me.Button9.TabIndex = 3
        Me.Button9.Name = "Button9"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CheckBox1)
        Me.GroupBox5.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox5.Controls.Add(Me.CheckBox2)
        Me.GroupBox5.Controls.Add(Me.Button13)
        Me.GroupBox5.Location = New System.Drawing.Point(225, 168)
        Me.GroupBox5.Size = New System.Drawing.Size(210, 85)
        Me.GroupBox5.Text = ""
        Me.GroupBox5.TabIndex = 16
        Me.GroupBox5.Name = "GroupBox5"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(8, 20)
        Me.CheckBox1.Text = "Auto Test"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Name = "CheckBox1"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker1.Location = New System.Drawing.Point(105, 18)
        Me.DateTimePicker1.ShowUpDown = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(97, 22)
        Me.DateTimePicker1.TabIndex = 1
        Me.DateTimePicker1.Name = "DateTimePicker1"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(8, 52)
        Me.CheckBox2.Text = "Sincrónico"
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox2.TabIndex = 2
        Me.CheckBox2.Name = "CheckBox2"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(105, 48)
        Me.Button13.Size = New System.Drawing.Size(97, 30)
        Me.Button13.Text = "Aplicar"
        Me.Button13.UseVisualStyleBackColor = True
        Me.Button13.TabIndex = 3
        Me.Button13.Name = "Button13"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(10, 262)
        Me.Button4.Size = New System.Drawing.Size(135, 30)
        Me.Button4.Text = "Grabar"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.TabIndex = 17
        Me.Button4.Name = "Button4"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(155, 262)
        Me.Button5.Size = New System.Drawing.Size(135, 30)
        Me.Button5.Text = "Eliminar"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.TabIndex = 18
        Me.Button5.Name = "Button5"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(300, 262)
        Me.Button11.Size = New System.Drawing.Size(135, 30)
        Me.Button11.Text = "Historia"
        Me.Button11.UseVisualStyleBackColor = True
        Me.Button11.TabIndex = 19
        Me.Button11.Name = "Button11"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(10, 300)
        Me.Button1.Size = New System.Drawing.Size(135, 30)
        Me.Button1.Text = "Horarios"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.TabIndex = 20
        Me.Button1.Name = "Button1"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(155, 300)
        Me.Button2.Size = New System.Drawing.Size(135, 30)
        Me.Button2.Text = "Usuarios"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.TabIndex = 21
        Me.Button2.Name = "Button2"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(300, 300)
        Me.Button3.Size = New System.Drawing.Size(135, 30)
        Me.Button3.Text = "Zonas"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.TabIndex = 22
        Me.Button3.Name = "Button3"
        '
        'frm_client
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(904, 565)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Datos del Cliente"
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frm_client"
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FotosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecordatoriosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CámarasIPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
