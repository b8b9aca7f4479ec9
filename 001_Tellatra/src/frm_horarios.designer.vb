<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_horarios
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker5 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker6 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker7 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker8 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker9 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker10 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker11 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker12 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker13 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker14 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker15 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker16 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker17 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker18 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker19 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker20 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker21 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker22 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker23 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker24 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker25 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker26 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker27 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker28 = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarHorariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AplicarHorariosAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateTimePicker31 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker32 = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.DateTimePicker29 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker30 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker33 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker34 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker35 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker36 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker37 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker38 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker39 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker40 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker41 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker42 = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.DateTimePicker43 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker44 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker45 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker46 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker47 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker48 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker49 = New System.Windows.Forms.DateTimePicker()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.DateTimePicker50 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker51 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker52 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker53 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker54 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker55 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker56 = New System.Windows.Forms.DateTimePicker()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "00:00:00"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker2.Location = New System.Drawing.Point(178, 132)
        Me.DateTimePicker2.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.ShowUpDown = True
        Me.DateTimePicker2.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker2.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 24)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 27)
        Me.Label1.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 61)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(431, 28)
        Me.Label2.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(72, 92)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 25)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "LUNES"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(172, 92)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 25)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "MARTES"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(272, 92)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 25)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "MIERCOLES"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(368, 92)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 25)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "JUEVES"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(464, 92)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 25)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "VIERNES"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(560, 92)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 25)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "SABADO"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(656, 92)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 25)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "DOMINGO"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.CustomFormat = "00:00:00"
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker3.Location = New System.Drawing.Point(275, 132)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.ShowUpDown = True
        Me.DateTimePicker3.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker3.TabIndex = 3
        '
        'DateTimePicker4
        '
        Me.DateTimePicker4.CustomFormat = "00:00:00"
        Me.DateTimePicker4.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker4.Location = New System.Drawing.Point(371, 132)
        Me.DateTimePicker4.Name = "DateTimePicker4"
        Me.DateTimePicker4.ShowUpDown = True
        Me.DateTimePicker4.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker4.TabIndex = 4
        '
        'DateTimePicker5
        '
        Me.DateTimePicker5.CustomFormat = "00:00:00"
        Me.DateTimePicker5.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker5.Location = New System.Drawing.Point(467, 132)
        Me.DateTimePicker5.Name = "DateTimePicker5"
        Me.DateTimePicker5.ShowUpDown = True
        Me.DateTimePicker5.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker5.TabIndex = 5
        '
        'DateTimePicker6
        '
        Me.DateTimePicker6.CustomFormat = "00:00:00"
        Me.DateTimePicker6.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker6.Location = New System.Drawing.Point(563, 132)
        Me.DateTimePicker6.Name = "DateTimePicker6"
        Me.DateTimePicker6.ShowUpDown = True
        Me.DateTimePicker6.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker6.TabIndex = 6
        '
        'DateTimePicker7
        '
        Me.DateTimePicker7.CustomFormat = "00:00:00"
        Me.DateTimePicker7.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker7.Location = New System.Drawing.Point(659, 132)
        Me.DateTimePicker7.Name = "DateTimePicker7"
        Me.DateTimePicker7.ShowUpDown = True
        Me.DateTimePicker7.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker7.TabIndex = 7
        '
        'DateTimePicker8
        '
        Me.DateTimePicker8.CustomFormat = "00:00:00"
        Me.DateTimePicker8.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker8.Location = New System.Drawing.Point(80, 161)
        Me.DateTimePicker8.Name = "DateTimePicker8"
        Me.DateTimePicker8.ShowUpDown = True
        Me.DateTimePicker8.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker8.TabIndex = 8
        '
        'DateTimePicker9
        '
        Me.DateTimePicker9.CustomFormat = "00:00:00"
        Me.DateTimePicker9.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker9.Location = New System.Drawing.Point(178, 161)
        Me.DateTimePicker9.Name = "DateTimePicker9"
        Me.DateTimePicker9.ShowUpDown = True
        Me.DateTimePicker9.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker9.TabIndex = 9
        '
        'DateTimePicker10
        '
        Me.DateTimePicker10.CustomFormat = "00:00:00"
        Me.DateTimePicker10.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker10.Location = New System.Drawing.Point(275, 161)
        Me.DateTimePicker10.Name = "DateTimePicker10"
        Me.DateTimePicker10.ShowUpDown = True
        Me.DateTimePicker10.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker10.TabIndex = 10
        '
        'DateTimePicker11
        '
        Me.DateTimePicker11.CustomFormat = "00:00:00"
        Me.DateTimePicker11.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker11.Location = New System.Drawing.Point(371, 161)
        Me.DateTimePicker11.Name = "DateTimePicker11"
        Me.DateTimePicker11.ShowUpDown = True
        Me.DateTimePicker11.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker11.TabIndex = 11
        '
        'DateTimePicker12
        '
        Me.DateTimePicker12.CustomFormat = "00:00:00"
        Me.DateTimePicker12.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker12.Location = New System.Drawing.Point(467, 161)
        Me.DateTimePicker12.Name = "DateTimePicker12"
        Me.DateTimePicker12.ShowUpDown = True
        Me.DateTimePicker12.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker12.TabIndex = 12
        '
        'DateTimePicker13
        '
        Me.DateTimePicker13.CustomFormat = "00:00:00"
        Me.DateTimePicker13.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker13.Location = New System.Drawing.Point(563, 161)
        Me.DateTimePicker13.Name = "DateTimePicker13"
        Me.DateTimePicker13.ShowUpDown = True
        Me.DateTimePicker13.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker13.TabIndex = 13
        '
        'DateTimePicker14
        '
        Me.DateTimePicker14.CustomFormat = "00:00:00"
        Me.DateTimePicker14.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker14.Location = New System.Drawing.Point(659, 161)
        Me.DateTimePicker14.Name = "DateTimePicker14"
        Me.DateTimePicker14.ShowUpDown = True
        Me.DateTimePicker14.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker14.TabIndex = 14
        '
        'DateTimePicker15
        '
        Me.DateTimePicker15.CustomFormat = "00:00:00"
        Me.DateTimePicker15.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker15.Location = New System.Drawing.Point(80, 208)
        Me.DateTimePicker15.Name = "DateTimePicker15"
        Me.DateTimePicker15.ShowUpDown = True
        Me.DateTimePicker15.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker15.TabIndex = 16
        '
        'DateTimePicker16
        '
        Me.DateTimePicker16.CustomFormat = "00:00:00"
        Me.DateTimePicker16.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker16.Location = New System.Drawing.Point(178, 208)
        Me.DateTimePicker16.Name = "DateTimePicker16"
        Me.DateTimePicker16.ShowUpDown = True
        Me.DateTimePicker16.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker16.TabIndex = 17
        '
        'DateTimePicker17
        '
        Me.DateTimePicker17.CustomFormat = "00:00:00"
        Me.DateTimePicker17.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker17.Location = New System.Drawing.Point(275, 208)
        Me.DateTimePicker17.Name = "DateTimePicker17"
        Me.DateTimePicker17.ShowUpDown = True
        Me.DateTimePicker17.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker17.TabIndex = 18
        '
        'DateTimePicker18
        '
        Me.DateTimePicker18.CustomFormat = "00:00:00"
        Me.DateTimePicker18.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker18.Location = New System.Drawing.Point(371, 208)
        Me.DateTimePicker18.Name = "DateTimePicker18"
        Me.DateTimePicker18.ShowUpDown = True
        Me.DateTimePicker18.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker18.TabIndex = 19
        '
        'DateTimePicker19
        '
        Me.DateTimePicker19.CustomFormat = "00:00:00"
        Me.DateTimePicker19.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker19.Location = New System.Drawing.Point(467, 208)
        Me.DateTimePicker19.Name = "DateTimePicker19"
        Me.DateTimePicker19.ShowUpDown = True
        Me.DateTimePicker19.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker19.TabIndex = 20
        '
        'DateTimePicker20
        '
        Me.DateTimePicker20.CustomFormat = "00:00:00"
        Me.DateTimePicker20.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker20.Location = New System.Drawing.Point(563, 208)
        Me.DateTimePicker20.Name = "DateTimePicker20"
        Me.DateTimePicker20.ShowUpDown = True
        Me.DateTimePicker20.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker20.TabIndex = 21
        '
        'DateTimePicker21
        '
        Me.DateTimePicker21.CustomFormat = "00:00:00"
        Me.DateTimePicker21.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker21.Location = New System.Drawing.Point(659, 208)
        Me.DateTimePicker21.Name = "DateTimePicker21"
        Me.DateTimePicker21.ShowUpDown = True
        Me.DateTimePicker21.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker21.TabIndex = 22
        '
        'DateTimePicker22
        '
        Me.DateTimePicker22.CustomFormat = "00:00:00"
        Me.DateTimePicker22.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker22.Location = New System.Drawing.Point(80, 236)
        Me.DateTimePicker22.Name = "DateTimePicker22"
        Me.DateTimePicker22.ShowUpDown = True
        Me.DateTimePicker22.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker22.TabIndex = 23
        '
        'DateTimePicker23
        '
        Me.DateTimePicker23.CustomFormat = "00:00:00"
        Me.DateTimePicker23.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker23.Location = New System.Drawing.Point(178, 236)
        Me.DateTimePicker23.Name = "DateTimePicker23"
        Me.DateTimePicker23.ShowUpDown = True
        Me.DateTimePicker23.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker23.TabIndex = 24
        '
        'DateTimePicker24
        '
        Me.DateTimePicker24.CustomFormat = "00:00:00"
        Me.DateTimePicker24.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker24.Location = New System.Drawing.Point(275, 236)
        Me.DateTimePicker24.Name = "DateTimePicker24"
        Me.DateTimePicker24.ShowUpDown = True
        Me.DateTimePicker24.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker24.TabIndex = 25
        '
        'DateTimePicker25
        '
        Me.DateTimePicker25.CustomFormat = "00:00:00"
        Me.DateTimePicker25.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker25.Location = New System.Drawing.Point(371, 236)
        Me.DateTimePicker25.Name = "DateTimePicker25"
        Me.DateTimePicker25.ShowUpDown = True
        Me.DateTimePicker25.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker25.TabIndex = 26
        '
        'DateTimePicker26
        '
        Me.DateTimePicker26.CustomFormat = "00:00:00"
        Me.DateTimePicker26.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker26.Location = New System.Drawing.Point(467, 236)
        Me.DateTimePicker26.Name = "DateTimePicker26"
        Me.DateTimePicker26.ShowUpDown = True
        Me.DateTimePicker26.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker26.TabIndex = 27
        '
        'DateTimePicker27
        '
        Me.DateTimePicker27.CustomFormat = "00:00:00"
        Me.DateTimePicker27.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker27.Location = New System.Drawing.Point(563, 236)
        Me.DateTimePicker27.Name = "DateTimePicker27"
        Me.DateTimePicker27.ShowUpDown = True
        Me.DateTimePicker27.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker27.TabIndex = 28
        '
        'DateTimePicker28
        '
        Me.DateTimePicker28.CustomFormat = "00:00:00"
        Me.DateTimePicker28.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker28.Location = New System.Drawing.Point(659, 236)
        Me.DateTimePicker28.Name = "DateTimePicker28"
        Me.DateTimePicker28.ShowUpDown = True
        Me.DateTimePicker28.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker28.TabIndex = 29
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(378, 113)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 16)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "Horario 1"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(378, 189)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(66, 16)
        Me.Label11.TabIndex = 38
        Me.Label11.Text = "Horario 2"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(755, 149)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(77, 20)
        Me.CheckBox1.TabIndex = 15
        Me.CheckBox1.Text = "Activo 1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(755, 224)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(77, 20)
        Me.CheckBox2.TabIndex = 30
        Me.CheckBox2.Text = "Activo 2"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SalirToolStripMenuItem, Me.CopiarHorariosToolStripMenuItem, Me.AplicarHorariosAToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(837, 24)
        Me.MenuStrip1.TabIndex = 41
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        Me.SalirToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.SalirToolStripMenuItem.Text = "Salir"
        '
        'CopiarHorariosToolStripMenuItem
        '
        Me.CopiarHorariosToolStripMenuItem.Name = "CopiarHorariosToolStripMenuItem"
        Me.CopiarHorariosToolStripMenuItem.Size = New System.Drawing.Size(93, 20)
        Me.CopiarHorariosToolStripMenuItem.Text = "Copiar Horarios"
        '
        'AplicarHorariosAToolStripMenuItem
        '
        Me.AplicarHorariosAToolStripMenuItem.Name = "AplicarHorariosAToolStripMenuItem"
        Me.AplicarHorariosAToolStripMenuItem.Size = New System.Drawing.Size(115, 20)
        Me.AplicarHorariosAToolStripMenuItem.Text = "Aplicar Horarios a..."
        '
        'DateTimePicker31
        '
        Me.DateTimePicker31.CustomFormat = "00:00:00"
        Me.DateTimePicker31.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker31.Location = New System.Drawing.Point(179, 287)
        Me.DateTimePicker31.Name = "DateTimePicker31"
        Me.DateTimePicker31.ShowUpDown = True
        Me.DateTimePicker31.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker31.TabIndex = 32
        '
        'DateTimePicker32
        '
        Me.DateTimePicker32.CustomFormat = "00:00:00"
        Me.DateTimePicker32.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker32.Location = New System.Drawing.Point(179, 316)
        Me.DateTimePicker32.Name = "DateTimePicker32"
        Me.DateTimePicker32.ShowUpDown = True
        Me.DateTimePicker32.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker32.TabIndex = 39
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(275, 271)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(359, 13)
        Me.Label12.TabIndex = 42
        Me.Label12.Text = "Tiempo de Retardo de Apertura /Cierre (Max 2 HH)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker1.Location = New System.Drawing.Point(80, 133)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.ShowUpDown = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker1.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 136)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(63, 16)
        Me.Label13.TabIndex = 45
        Me.Label13.Text = "Apertura"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 211)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(63, 16)
        Me.Label14.TabIndex = 46
        Me.Label14.Text = "Apertura"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 290)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(63, 16)
        Me.Label15.TabIndex = 47
        Me.Label15.Text = "Apertura"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(24, 239)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(47, 16)
        Me.Label16.TabIndex = 48
        Me.Label16.Text = "Cierre"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(27, 164)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(47, 16)
        Me.Label17.TabIndex = 49
        Me.Label17.Text = "Cierre"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(25, 319)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(47, 16)
        Me.Label18.TabIndex = 50
        Me.Label18.Text = "Cierre"
        '
        'DateTimePicker29
        '
        Me.DateTimePicker29.CustomFormat = "00:00:00"
        Me.DateTimePicker29.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker29.Location = New System.Drawing.Point(80, 287)
        Me.DateTimePicker29.Name = "DateTimePicker29"
        Me.DateTimePicker29.ShowUpDown = True
        Me.DateTimePicker29.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker29.TabIndex = 31
        '
        'DateTimePicker30
        '
        Me.DateTimePicker30.CustomFormat = "00:00:00"
        Me.DateTimePicker30.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker30.Location = New System.Drawing.Point(80, 316)
        Me.DateTimePicker30.Name = "DateTimePicker30"
        Me.DateTimePicker30.ShowUpDown = True
        Me.DateTimePicker30.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker30.TabIndex = 38
        '
        'DateTimePicker33
        '
        Me.DateTimePicker33.CustomFormat = "00:00:00"
        Me.DateTimePicker33.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker33.Location = New System.Drawing.Point(275, 287)
        Me.DateTimePicker33.Name = "DateTimePicker33"
        Me.DateTimePicker33.ShowUpDown = True
        Me.DateTimePicker33.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker33.TabIndex = 33
        '
        'DateTimePicker34
        '
        Me.DateTimePicker34.CustomFormat = "00:00:00"
        Me.DateTimePicker34.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker34.Location = New System.Drawing.Point(275, 316)
        Me.DateTimePicker34.Name = "DateTimePicker34"
        Me.DateTimePicker34.ShowUpDown = True
        Me.DateTimePicker34.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker34.TabIndex = 40
        '
        'DateTimePicker35
        '
        Me.DateTimePicker35.CustomFormat = "00:00:00"
        Me.DateTimePicker35.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker35.Location = New System.Drawing.Point(371, 287)
        Me.DateTimePicker35.Name = "DateTimePicker35"
        Me.DateTimePicker35.ShowUpDown = True
        Me.DateTimePicker35.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker35.TabIndex = 34
        '
        'DateTimePicker36
        '
        Me.DateTimePicker36.CustomFormat = "00:00:00"
        Me.DateTimePicker36.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker36.Location = New System.Drawing.Point(371, 316)
        Me.DateTimePicker36.Name = "DateTimePicker36"
        Me.DateTimePicker36.ShowUpDown = True
        Me.DateTimePicker36.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker36.TabIndex = 41
        '
        'DateTimePicker37
        '
        Me.DateTimePicker37.CustomFormat = "00:00:00"
        Me.DateTimePicker37.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker37.Location = New System.Drawing.Point(467, 287)
        Me.DateTimePicker37.Name = "DateTimePicker37"
        Me.DateTimePicker37.ShowUpDown = True
        Me.DateTimePicker37.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker37.TabIndex = 35
        '
        'DateTimePicker38
        '
        Me.DateTimePicker38.CustomFormat = "00:00:00"
        Me.DateTimePicker38.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker38.Location = New System.Drawing.Point(467, 316)
        Me.DateTimePicker38.Name = "DateTimePicker38"
        Me.DateTimePicker38.ShowUpDown = True
        Me.DateTimePicker38.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker38.TabIndex = 42
        '
        'DateTimePicker39
        '
        Me.DateTimePicker39.CustomFormat = "00:00:00"
        Me.DateTimePicker39.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker39.Location = New System.Drawing.Point(563, 287)
        Me.DateTimePicker39.Name = "DateTimePicker39"
        Me.DateTimePicker39.ShowUpDown = True
        Me.DateTimePicker39.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker39.TabIndex = 36
        '
        'DateTimePicker40
        '
        Me.DateTimePicker40.CustomFormat = "00:00:00"
        Me.DateTimePicker40.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker40.Location = New System.Drawing.Point(563, 316)
        Me.DateTimePicker40.Name = "DateTimePicker40"
        Me.DateTimePicker40.ShowUpDown = True
        Me.DateTimePicker40.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker40.TabIndex = 43
        '
        'DateTimePicker41
        '
        Me.DateTimePicker41.CustomFormat = "00:00:00"
        Me.DateTimePicker41.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker41.Location = New System.Drawing.Point(659, 287)
        Me.DateTimePicker41.Name = "DateTimePicker41"
        Me.DateTimePicker41.ShowUpDown = True
        Me.DateTimePicker41.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker41.TabIndex = 37
        '
        'DateTimePicker42
        '
        Me.DateTimePicker42.CustomFormat = "00:00:00"
        Me.DateTimePicker42.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker42.Location = New System.Drawing.Point(659, 316)
        Me.DateTimePicker42.Name = "DateTimePicker42"
        Me.DateTimePicker42.ShowUpDown = True
        Me.DateTimePicker42.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker42.TabIndex = 44
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(329, 386)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(254, 19)
        Me.Label19.TabIndex = 51
        Me.Label19.Text = "TOLERANCIA DE CIERRE (Max 2HH)"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DateTimePicker43
        '
        Me.DateTimePicker43.CustomFormat = "00:00:00"
        Me.DateTimePicker43.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker43.Location = New System.Drawing.Point(659, 408)
        Me.DateTimePicker43.Name = "DateTimePicker43"
        Me.DateTimePicker43.ShowUpDown = True
        Me.DateTimePicker43.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker43.TabIndex = 58
        '
        'DateTimePicker44
        '
        Me.DateTimePicker44.CustomFormat = "00:00:00"
        Me.DateTimePicker44.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker44.Location = New System.Drawing.Point(563, 408)
        Me.DateTimePicker44.Name = "DateTimePicker44"
        Me.DateTimePicker44.ShowUpDown = True
        Me.DateTimePicker44.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker44.TabIndex = 57
        '
        'DateTimePicker45
        '
        Me.DateTimePicker45.CustomFormat = "00:00:00"
        Me.DateTimePicker45.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker45.Location = New System.Drawing.Point(467, 408)
        Me.DateTimePicker45.Name = "DateTimePicker45"
        Me.DateTimePicker45.ShowUpDown = True
        Me.DateTimePicker45.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker45.TabIndex = 56
        '
        'DateTimePicker46
        '
        Me.DateTimePicker46.CustomFormat = "00:00:00"
        Me.DateTimePicker46.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker46.Location = New System.Drawing.Point(371, 408)
        Me.DateTimePicker46.Name = "DateTimePicker46"
        Me.DateTimePicker46.ShowUpDown = True
        Me.DateTimePicker46.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker46.TabIndex = 55
        '
        'DateTimePicker47
        '
        Me.DateTimePicker47.CustomFormat = "00:00:00"
        Me.DateTimePicker47.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker47.Location = New System.Drawing.Point(275, 408)
        Me.DateTimePicker47.Name = "DateTimePicker47"
        Me.DateTimePicker47.ShowUpDown = True
        Me.DateTimePicker47.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker47.TabIndex = 54
        '
        'DateTimePicker48
        '
        Me.DateTimePicker48.CustomFormat = "00:00:00"
        Me.DateTimePicker48.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker48.Location = New System.Drawing.Point(80, 408)
        Me.DateTimePicker48.Name = "DateTimePicker48"
        Me.DateTimePicker48.ShowUpDown = True
        Me.DateTimePicker48.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker48.TabIndex = 52
        '
        'DateTimePicker49
        '
        Me.DateTimePicker49.CustomFormat = "00:00:00"
        Me.DateTimePicker49.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker49.Location = New System.Drawing.Point(179, 408)
        Me.DateTimePicker49.Name = "DateTimePicker49"
        Me.DateTimePicker49.ShowUpDown = True
        Me.DateTimePicker49.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker49.TabIndex = 53
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(755, 410)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(66, 20)
        Me.CheckBox3.TabIndex = 59
        Me.CheckBox3.Text = "Activo"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'DateTimePicker50
        '
        Me.DateTimePicker50.CustomFormat = "00:00:00"
        Me.DateTimePicker50.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker50.Location = New System.Drawing.Point(659, 361)
        Me.DateTimePicker50.Name = "DateTimePicker50"
        Me.DateTimePicker50.ShowUpDown = True
        Me.DateTimePicker50.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker50.TabIndex = 67
        '
        'DateTimePicker51
        '
        Me.DateTimePicker51.CustomFormat = "00:00:00"
        Me.DateTimePicker51.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker51.Location = New System.Drawing.Point(563, 361)
        Me.DateTimePicker51.Name = "DateTimePicker51"
        Me.DateTimePicker51.ShowUpDown = True
        Me.DateTimePicker51.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker51.TabIndex = 66
        '
        'DateTimePicker52
        '
        Me.DateTimePicker52.CustomFormat = "00:00:00"
        Me.DateTimePicker52.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker52.Location = New System.Drawing.Point(467, 361)
        Me.DateTimePicker52.Name = "DateTimePicker52"
        Me.DateTimePicker52.ShowUpDown = True
        Me.DateTimePicker52.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker52.TabIndex = 65
        '
        'DateTimePicker53
        '
        Me.DateTimePicker53.CustomFormat = "00:00:00"
        Me.DateTimePicker53.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker53.Location = New System.Drawing.Point(371, 361)
        Me.DateTimePicker53.Name = "DateTimePicker53"
        Me.DateTimePicker53.ShowUpDown = True
        Me.DateTimePicker53.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker53.TabIndex = 64
        '
        'DateTimePicker54
        '
        Me.DateTimePicker54.CustomFormat = "00:00:00"
        Me.DateTimePicker54.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker54.Location = New System.Drawing.Point(275, 361)
        Me.DateTimePicker54.Name = "DateTimePicker54"
        Me.DateTimePicker54.ShowUpDown = True
        Me.DateTimePicker54.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker54.TabIndex = 63
        '
        'DateTimePicker55
        '
        Me.DateTimePicker55.CustomFormat = "00:00:00"
        Me.DateTimePicker55.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker55.Location = New System.Drawing.Point(80, 361)
        Me.DateTimePicker55.Name = "DateTimePicker55"
        Me.DateTimePicker55.ShowUpDown = True
        Me.DateTimePicker55.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker55.TabIndex = 61
        '
        'DateTimePicker56
        '
        Me.DateTimePicker56.CustomFormat = "00:00:00"
        Me.DateTimePicker56.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker56.Location = New System.Drawing.Point(179, 361)
        Me.DateTimePicker56.Name = "DateTimePicker56"
        Me.DateTimePicker56.ShowUpDown = True
        Me.DateTimePicker56.Size = New System.Drawing.Size(90, 22)
        Me.DateTimePicker56.TabIndex = 62
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(278, 339)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(279, 19)
        Me.Label20.TabIndex = 60
        Me.Label20.Text = "Tiempo de Retraso de Apertura (Max 2HH)"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_horarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(837, 480)
        Me.ControlBox = False
        Me.Controls.Add(Me.DateTimePicker50)
        Me.Controls.Add(Me.DateTimePicker51)
        Me.Controls.Add(Me.DateTimePicker52)
        Me.Controls.Add(Me.DateTimePicker53)
        Me.Controls.Add(Me.DateTimePicker54)
        Me.Controls.Add(Me.DateTimePicker55)
        Me.Controls.Add(Me.DateTimePicker56)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.DateTimePicker43)
        Me.Controls.Add(Me.DateTimePicker44)
        Me.Controls.Add(Me.DateTimePicker45)
        Me.Controls.Add(Me.DateTimePicker46)
        Me.Controls.Add(Me.DateTimePicker47)
        Me.Controls.Add(Me.DateTimePicker48)
        Me.Controls.Add(Me.DateTimePicker49)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.DateTimePicker41)
        Me.Controls.Add(Me.DateTimePicker42)
        Me.Controls.Add(Me.DateTimePicker39)
        Me.Controls.Add(Me.DateTimePicker40)
        Me.Controls.Add(Me.DateTimePicker37)
        Me.Controls.Add(Me.DateTimePicker38)
        Me.Controls.Add(Me.DateTimePicker35)
        Me.Controls.Add(Me.DateTimePicker36)
        Me.Controls.Add(Me.DateTimePicker33)
        Me.Controls.Add(Me.DateTimePicker34)
        Me.Controls.Add(Me.DateTimePicker29)
        Me.Controls.Add(Me.DateTimePicker30)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.DateTimePicker31)
        Me.Controls.Add(Me.DateTimePicker32)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.DateTimePicker28)
        Me.Controls.Add(Me.DateTimePicker27)
        Me.Controls.Add(Me.DateTimePicker26)
        Me.Controls.Add(Me.DateTimePicker25)
        Me.Controls.Add(Me.DateTimePicker24)
        Me.Controls.Add(Me.DateTimePicker23)
        Me.Controls.Add(Me.DateTimePicker22)
        Me.Controls.Add(Me.DateTimePicker21)
        Me.Controls.Add(Me.DateTimePicker20)
        Me.Controls.Add(Me.DateTimePicker19)
        Me.Controls.Add(Me.DateTimePicker18)
        Me.Controls.Add(Me.DateTimePicker17)
        Me.Controls.Add(Me.DateTimePicker16)
        Me.Controls.Add(Me.DateTimePicker15)
        Me.Controls.Add(Me.DateTimePicker14)
        Me.Controls.Add(Me.DateTimePicker13)
        Me.Controls.Add(Me.DateTimePicker12)
        Me.Controls.Add(Me.DateTimePicker11)
        Me.Controls.Add(Me.DateTimePicker10)
        Me.Controls.Add(Me.DateTimePicker9)
        Me.Controls.Add(Me.DateTimePicker8)
        Me.Controls.Add(Me.DateTimePicker7)
        Me.Controls.Add(Me.DateTimePicker6)
        Me.Controls.Add(Me.DateTimePicker5)
        Me.Controls.Add(Me.DateTimePicker4)
        Me.Controls.Add(Me.DateTimePicker3)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_horarios"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Horarios"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
