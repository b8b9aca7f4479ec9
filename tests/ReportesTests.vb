Imports System.Xml.Linq

''' <summary>
''' Issue 8: the reports, the logbook, the maintenance audits and the digital board, each opened
''' where the program opens it. A report works when the program fills a DataSet and hands it to the
''' viewer of Frm_reportes; an "Excel" output is a SpreadsheetML file. Accounts 8001…8099.
''' </summary>
Public Class ReportesTests

    Public Sub New()
        Preparar()
        If rst19 Is Nothing Then database()
    End Sub

    Private Shared ReadOnly Property Formas As Tellatra.My.MyProject.MyForms
        Get
            Return Tellatra.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Test input: client cuenta of station estacion with partition 001 PRINCIPAL.</summary>
    Private Shared Sub Cliente(cuenta As String, nombre As String, Optional estacion As String = "0")
        Sql("delete from particiones where cuenta_mst = ?", cuenta)
        Sql("delete from cliente where cuenta = ?", cuenta)
        Sql("insert into cliente (cuenta, nombre, direccion, ciudad, estacion) values (?, ?, ?, ?, ?)", cuenta, nombre, "CALLE " & cuenta, "QUITO", estacion)
        Sql("insert into particiones (cuenta_mst, nom_cuenta, num_part, particion, telefono1) values (?, ?, ?, ?, ?)", cuenta, nombre, "001", "PRINCIPAL", "099" & cuenta)
    End Sub

    ''' <summary>An event of partition 001 in the account's history, written by the program's history writer.</summary>
    Private Shared Sub Evento(cuenta As String, nombre As String, fecha As String, hora As String, descripcion As String, Optional tipo As String = "ALARMA")
        hist_dat_id(cuenta, "001", "E130", tipo, "1", descripcion, nombre, "PRINCIPAL", hora, fecha, "", "1", "1", "")
    End Sub

    ''' <summary>Column campo of the rows of table tabla.</summary>
    Private Shared Function Columna(ds As DataSet, tabla As String, campo As String) As String()
        Return ds.Tables(tabla).Rows.Cast(Of DataRow)().Select(Function(r) r(campo).ToString()).ToArray()
    End Function

    ''' <summary>The rows of a SpreadsheetML file, each as its cells' text; the file must parse as XML.</summary>
    Private Shared Function Hoja(ruta As String) As String()()
        Dim ss As XNamespace = "urn:schemas-microsoft-com:office:spreadsheet"
        Return XDocument.Load(ruta).Descendants(ss + "Row").Select(Function(r) r.Descendants(ss + "Data").Select(Function(c) c.Value).ToArray()).ToArray()
    End Function

    Private Shared Function Archivo(nombre As String) As String
        Return IO.Path.Combine(IO.Path.GetTempPath(), "issue8_" & nombre & "_" & Guid.NewGuid().ToString("N") & ".xls")
    End Function

    ''' <summary>
    ''' Answers the modal windows the program opens while a test drives it, as the operator would:
    ''' a message box gets Yes (its text kept in Mensajes), a report window gives the DataSet its
    ''' viewer shows to Reportes and closes, a save dialog gets Ruta typed and Save pressed, a form
    ''' with a step in Pasos runs it from its own message loop, and any other window is closed.
    ''' </summary>
    Private Class Ventanas
        Implements IDisposable
        Public ReadOnly Mensajes As New List(Of String)
        Public ReadOnly Reportes As New List(Of DataSet)
        Public ReadOnly Pasos As New Dictionary(Of Type, Action(Of Form))
        Public Ruta As String
        Private ReadOnly vistos As New HashSet(Of Form)
        Private WithEvents reloj As New Timer With {.Interval = 50}

        Public Sub New()
            reloj.Start()
        End Sub

        Private Sub reloj_Tick(sender As Object, e As EventArgs) Handles reloj.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If Not f.Modal OrElse Not vistos.Add(f) Then Continue For
                Dim texto = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                If texto IsNot Nothing Then
                    Mensajes.Add(CStr(texto.GetValue(f)))
                    f.DialogResult = DialogResult.Yes
                ElseIf TypeOf f Is Frm_reportes Then
                    Reportes.Add(CType(CType(f, Frm_reportes).CrystalReportViewer1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).DataSet)
                    f.Close()
                ElseIf Pasos.ContainsKey(f.GetType()) Then
                    Dim paso = Pasos(f.GetType())
                    f.BeginInvoke(Sub() paso(f))
                ElseIf Ruta IsNot Nothing AndAlso TypeOf f.AcceptButton Is Button Then
                    Dialogos.Todos(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Ruta
                    CType(f.AcceptButton, Button).PerformClick()
                Else
                    f.Close()
                End If
            Next
        End Sub

        ''' <summary>The DataSet of the only report shown.</summary>
        Public ReadOnly Property Reporte As DataSet
            Get
                Return Reportes.Single()
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            reloj.Stop()
            reloj.Dispose()
        End Sub
    End Class

    ' ---------------------------------------------------------------------------------------
    ' 1. Alarm event report (Reportes > Monitoreo de Alarmas → frm_repf → Container_hst.appendText)
    ' ---------------------------------------------------------------------------------------

    Private Shared Function Repf(cuenta As String, nombre As String) As frm_repf
        Formas.Frmmon.MonitoreoDeAlarmasToolStripMenuItem.PerformClick()
        Dim f = Formas.frm_repf
        Assert.True(f.Visible)
        f.ComboBox2.SelectedItem = nombre & " - " & cuenta
        f.ListBox1.SelectedIndex = 0
        Return f
    End Function

    <Fact>
    Public Sub MonitoreoDeAlarmasMuestraLosEventosDeLaCuentaEnElVisorOEnExcel()
        Cliente("8001", "REP HIST")
        Evento("8001", "REP HIST", "2024-03-05", "10:00:00", "ROBO UNO")
        Evento("8001", "REP HIST", "2024-03-07", "10:00:00", "ROBO FUERA")
        Dim f = Repf("8001", "REP HIST")
        Try
            f.DateTimePicker1.Value = #3/5/2024#
            f.DateTimePicker2.Value = #3/6/2024#
            Using v As New Ventanas
                f.Button1.PerformClick()
                Assert.Equal({"ROBO UNO"}, Columna(v.Reporte, "rpt_historia", "descripcion"))
            End Using
            f.CheckBox2.Checked = True
            Using v As New Ventanas With {.Ruta = Archivo("hist")}
                f.Button1.PerformClick()
                Dim filas = Hoja(v.Ruta)
                Assert.Equal(2, filas.Length)
                Assert.Contains("descripcion", filas(0))
                Assert.Contains("ROBO UNO", filas(1))
            End Using
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ElRangoDelReporteVaDeLaFechaYHoraInicialALaFinalSeguidas()
        Cliente("8021", "REP RANGO")
        Evento("8021", "REP RANGO", "2024-03-05", "08:00:00", "DIA1 MANANA")
        Evento("8021", "REP RANGO", "2024-03-05", "20:00:00", "DIA1 NOCHE")
        Evento("8021", "REP RANGO", "2024-03-06", "08:00:00", "DIA2 MANANA")
        Evento("8021", "REP RANGO", "2024-03-06", "20:00:00", "DIA2 NOCHE")
        Dim f = Repf("8021", "REP RANGO")
        Try
            f.DateTimePicker1.Value = #3/5/2024#
            f.DateTimePicker2.Value = #3/6/2024#
            f.DateTimePicker3.Value = #3/5/2024 12:00:00 PM#
            f.DateTimePicker4.Value = #3/5/2024 9:00:00 AM#
            Using v As New Ventanas
                f.Button1.PerformClick()
                Assert.Equal({"DIA2 MANANA", "DIA1 NOCHE"}, Columna(v.Reporte, "rpt_historia", "descripcion"))
            End Using
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ElReporteDeEventosRechazaUnInicioPosteriorYUnaCuentaSinParticiones()
        Cliente("8022", "REP REGLAS")
        Evento("8022", "REP REGLAS", "2024-03-05", "10:00:00", "NO SALE")
        Dim f = Repf("8022", "REP REGLAS")
        Try
            Using v As New Ventanas
                f.DateTimePicker1.Value = #3/6/2024#
                f.DateTimePicker2.Value = #3/5/2024#
                f.Button1.PerformClick()
                f.DateTimePicker1.Value = #3/5/2024#
                f.ListBox1.ClearSelected()
                f.Button1.PerformClick()
                f.ComboBox1.Text = "UN GRUPO"
                f.Button1.PerformClick()
                f.ComboBox1.Text = ""
                f.RadioButton2.Checked = True
                f.Button1.PerformClick()
                Assert.Equal({"La Fecha y Hora Inicial debe ser anterior a la Fecha y Hora Final", "Elija una o varias Particiones",
                              "Elija un Grupo o una Cuenta, no ambos", "Marque una o varias Particiones"}, v.Mensajes)
                Assert.Empty(v.Reportes)
            End Using
        Finally
            f.Close()
        End Try
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' 2. Logbook (Bitácora de Novedades → frm_Bitacora) and its reports (frm_rep_bit)
    ' ---------------------------------------------------------------------------------------

    ''' <summary>Runs paso with the monitor on station 8, as an operator who chose station 8 at login.</summary>
    Private Shared Sub EnEstacion8(paso As Action)
        Dim etiqueta = Formas.Frmmon.Label12.Text, estacion = var_estacion
        Formas.Frmmon.Label12.Text = "8"
        var_estacion = "8"
        Try
            paso()
        Finally
            Formas.Frmmon.Label12.Text = etiqueta
            var_estacion = estacion
        End Try
    End Sub

    Private Shared Sub Tipo(nombre As String)
        Sql("insert into tipos (nombre) select ? from dual where not exists (select 1 from tipos where nombre = ?)", nombre, nombre)
    End Sub

    <Fact>
    Public Sub LaBitacoraAgregaModificaRecorreYBorraNovedadesDeUnaCuenta()
        Cliente("8002", "REP BIT", "8")
        Tipo("NOVEDAD")
        EnEstacion8(
            Sub()
                Formas.Frmmon.BitácoraDeNovedadesToolStripMenuItem.PerformClick()
                Dim b = Formas.frm_Bitacora
                Try
                    Assert.True(b.Visible)
                    Using v As New Ventanas
                        b.ComboBox1.SelectedItem = "REP BIT - 8002"
                        For Each n In {({"PUERTA ABIERTA", "5"}), ({"LUZ", "6"})}
                            b.Button1.PerformClick()
                            b.ComboBox2.SelectedItem = "001 - PRINCIPAL"
                            b.ComboBox3.Text = "NOVEDAD"
                            b.TextBox1.Text = n(0)
                            b.DateTimePicker2.Value = New Date(2024, 3, CInt(n(1)))
                            b.DateTimePicker3.Value = New Date(2024, 3, 1, 10, 0, 0)
                            LlamarPrivado(b, "frm_Bitacora_KeyDown", b, New KeyEventArgs(Keys.F2))
                        Next
                        Assert.Equal("2024-03-05|10:00:00|REP BIT|001|PRINCIPAL|NOVEDAD|RMBT|8",
                                     Valor("select concat_ws('|', fecha, hora, nombre, num_part, particion, tipo, codigo, estacion) from bit_tellatra.historia where cuenta_mst = ? and descripcion = ?", "8002", "PUERTA ABIERTA"))
                        b.Button6.PerformClick()
                        Assert.Equal("PUERTA ABIERTA", b.TextBox1.Text)
                        b.Button8.PerformClick()
                        Assert.Equal("LUZ", b.TextBox1.Text)
                        b.Button7.PerformClick()
                        Assert.Equal("PUERTA ABIERTA", b.TextBox1.Text)
                        b.Button3.PerformClick()
                        b.TextBox1.Text = "PUERTA CERRADA"
                        b.Button2.PerformClick()
                        b.Button1.PerformClick()
                        b.TextBox1.Text = "NO SE GUARDA"
                        b.Button5.PerformClick()
                        b.Button9.PerformClick()
                        Assert.Equal("LUZ", b.TextBox1.Text)
                        b.Button4.PerformClick()
                        Assert.Equal("PUERTA CERRADA", Valor("select group_concat(descripcion) from bit_tellatra.historia where cuenta_mst = ?", "8002"))
                        Assert.Equal({"Desea Borrar el Registro ?"}, v.Mensajes)
                    End Using
                Finally
                    b.Close()
                End Try
            End Sub)
    End Sub

    ''' <summary>Test input: a logbook entry, in the table the logbook form creates.</summary>
    Private Shared Sub Novedad(cuenta As String, nombre As String, tipo As String, fecha As String, estacion As String, descripcion As String)
        Sql("insert into bit_tellatra.historia (fecha, hora, nombre, particion, tipo, codigo, descripcion, comentario, num_part, cuenta_mst, prioridad, estacion, opr) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
            fecha, "10:00:00", nombre, "PRINCIPAL", tipo, "RMBT", descripcion, "", "001", cuenta, "7", estacion, "OPR")
    End Sub

    ''' <summary>Opens the logbook on the account and closes it, so the program creates its table.</summary>
    Private Shared Sub AbrirBitacora(cuenta As String, nombre As String)
        Dim b = Formas.frm_Bitacora
        b.Show()
        b.ComboBox1.SelectedItem = nombre & " - " & cuenta
        b.Close()
    End Sub

    <Fact>
    Public Sub ReportesDeBitacoraFiltraPorClienteTipoEstacionYFechas()
        Cliente("8012", "REP BIT DOS", "8")
        Cliente("8013", "REP BIT TRES", "8")
        Tipo("NOVEDAD")
        Tipo("OTRO")
        EnEstacion8(
            Sub()
                AbrirBitacora("8012", "REP BIT DOS")
                Novedad("8012", "REP BIT DOS", "NOVEDAD", "2024-04-01", "8", "A SI")
                Novedad("8012", "REP BIT DOS", "OTRO", "2024-04-01", "8", "B OTRO TIPO")
                Novedad("8013", "REP BIT TRES", "NOVEDAD", "2024-04-01", "8", "C OTRO CLIENTE")
                Novedad("8012", "REP BIT DOS", "NOVEDAD", "2024-04-01", "9", "D OTRA ESTACION")
                Novedad("8012", "REP BIT DOS", "NOVEDAD", "2024-04-02", "8", "E OTRO DIA")
                Using v As New Ventanas
                    Dim descripciones As New List(Of String())
                    v.Pasos(GetType(frm_rep_bit)) =
                        Sub(f As Form)
                            Dim r = CType(f, frm_rep_bit)
                            r.DateTimePicker1.Value = #4/1/2024#
                            r.DateTimePicker2.Value = #4/1/2024#
                            r.ComboBox1.SelectedItem = "REP BIT DOS - 8012"
                            r.ComboBox3.Text = "NOVEDAD"
                            r.Button1.PerformClick()
                            r.ComboBox1.SelectedItem = ""
                            r.ComboBox3.Text = ""
                            r.Button1.PerformClick()
                            r.DateTimePicker1.Value = #4/2/2024#
                            r.Button1.PerformClick()
                            r.Close()
                        End Sub
                    Formas.Frmmon.ReportesDeBitácoraToolStripMenuItem.PerformClick()
                    Assert.Equal(2, v.Reportes.Count)
                    Assert.Equal({"A SI"}, Columna(v.Reportes(0), "rpt_bitacora", "descripcion"))
                    Assert.Equal({"A SI", "B OTRO TIPO", "C OTRO CLIENTE"}, Columna(v.Reportes(1), "rpt_bitacora", "descripcion").OrderBy(Function(x) x))
                    Assert.Equal({"Corrija el Intervalo de Fechas"}, v.Mensajes)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub ReportesDeBitacoraEnExcelEscribeLasNovedades()
        Cliente("8014", "REP BIT XLS", "8")
        EnEstacion8(
            Sub()
                AbrirBitacora("8014", "REP BIT XLS")
                Novedad("8014", "REP BIT XLS", "NOVEDAD", "2024-04-03", "8", "TOMA & DACA <1>")
                Using v As New Ventanas With {.Ruta = Archivo("bit")}
                    v.Pasos(GetType(frm_rep_bit)) =
                        Sub(f As Form)
                            Dim r = CType(f, frm_rep_bit)
                            r.DateTimePicker1.Value = #4/3/2024#
                            r.DateTimePicker2.Value = #4/3/2024#
                            r.ComboBox1.SelectedItem = "REP BIT XLS - 8014"
                            r.CheckBox1.Checked = True
                            r.Button1.PerformClick()
                            r.Close()
                        End Sub
                    Formas.Frmmon.ReportesDeBitácoraToolStripMenuItem.PerformClick()
                    Dim filas = Hoja(v.Ruta)
                    Assert.Equal(2, filas.Length)
                    Assert.Contains("TOMA & DACA 1", filas(1))
                End Using
            End Sub)
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' 3. Maintenance audits (Auditoría de Mantenimiento → Frm_mantenimiento_list → Frm_mantenimiento)
    ' ---------------------------------------------------------------------------------------

    Private Shared Sub Zona(cuenta As String, zona As String, descripcion As String)
        Sql("insert into zonas (cuenta_mst, nom_cuenta, num_part, particion, zona, descripcion) values (?, ?, ?, ?, ?, ?)", cuenta, "", "001", "PRINCIPAL", zona, descripcion)
    End Sub

    <Fact>
    Public Sub AuditoriaDeMantenimientoCreaLaVisitaConLasZonasYLaGuardaAlEditar()
        Cliente("8003", "REP MANT")
        Sql("delete from zonas where cuenta_mst = ?", "8003")
        Zona("8003", "001", "PUERTA")
        Zona("8003", "002", "VENTANA")
        Sql("insert into tecnicos (nombre, estacion) values (?, ?)", "TEC MANT", "0")
        Dim tecnico = "TEC MANT - " & Valor("select max(id) from tecnicos where nombre = ?", "TEC MANT")
        Sql("delete from operador where indice = ?", "81")
        Sql("insert into operador (indice, nombre, pasword, estacion) values (?, ?, ?, ?)", "81", "OPR MANT", "X", "0")
        Formas.Frmmon.AuditoriaDeMantenimientoToolStripMenuItem.PerformClick()
        Dim l = Formas.Frm_mantenimiento_list
        Try
            Assert.True(l.Visible)
            l.ComboBox2.SelectedItem = "REP MANT - 8003"
            Dim zonas As String() = Nothing, registros As Integer
            Using v As New Ventanas
                v.Pasos(GetType(Frm_mantenimiento)) =
                    Sub(f As Form)
                        Dim m = CType(f, Frm_mantenimiento)
                        m.ComboBox2.SelectedItem = tecnico
                        m.CheckBox3.Checked = True
                        m.ComboBox4.SelectedItem = "PRINCIPAL - 001"
                        zonas = m.ListView2.Items.Cast(Of ListViewItem)().Select(Function(x) x.Text).ToArray()
                        m.ListView2.Items(1).Focused = True
                        m.ListView2.Items(1).Selected = True
                        m.CheckBox1.Checked = True
                        m.ComboBox3.SelectedItem = "OPR MANT"
                        m.Button1.PerformClick()
                        registros = m.ListView1.Items.Count
                        m.Close()
                    End Sub
                l.Button1.PerformClick()
                Assert.Equal({"Desea Crear el Registro?"}, v.Mensajes)
            End Using
            Assert.Equal({"001", "002"}, zonas)
            Assert.Equal(1, registros)
            Dim id = Valor("select max(id) from mantenimiento.registros where cuenta = ?", "8003")
            Assert.Equal("REP MANT|" & tecnico & "|True|False", Valor("select concat_ws('|', nombre, tecnico, falla_ac_r, falla_ac_v) from mantenimiento.registros where id = ?", id))
            Assert.Equal("001:,002:True", Valor("select group_concat(concat(zona, ':', ifnull(prueba_r, '')) order by zona) from mantenimiento.zonas where id_cli = ?", id))
            Assert.Equal("OPR MANT", Valor("select operador from mantenimiento.log_opr where id_cli = ?", id))
            l.Button3.PerformClick()
            Assert.Equal({id}, l.ListView1.Items.Cast(Of ListViewItem)().Select(Function(x) x.SubItems(5).Text))
            l.ListView1.Items(0).Focused = True
            l.ListView1.Items(0).Selected = True
            Using v As New Ventanas
                l.Button2.PerformClick()
                Assert.Equal({"Desea Eliminar el Registro?"}, v.Mensajes)
            End Using
            Assert.Equal("0", Valor("select count(*) from mantenimiento.registros where id = ?", id))
        Finally
            l.Close()
        End Try
    End Sub

End Class
