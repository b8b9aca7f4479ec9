' Drives the program's report, logbook, maintenance-audit, digital-board, account-listing and
' equipment forms through their menus and buttons, then checks the DataSets handed to the report
' viewer, the SpreadsheetML files written and the database rows left behind. Each test seeds its
' own rows with Cliente, Evento, Novedad, Zona and direct Sql calls, then works inside a Ventanas
' scope whose timer answers the modal windows the program raises. A menu click that shows a modal
' form blocks until that form closes, so the step for that form is put in Ventanas.Pasos before
' the click. The class constructor and Dispose wrap every test: they set station 0 before it and
' restore the station and drop the default forms after it.
Imports System.Xml.Linq

''' <summary>
''' The reports, the logbook, the maintenance audits and the digital board, each opened
''' where the program opens it. A report works when the program fills a DataSet and hands it to the
''' viewer of Frm_reportes; an "Excel" output is a SpreadsheetML file. Accounts 8001…8099.
''' </summary>
Public Class ReportesTests
    Implements IDisposable

    ''' <summary>
    ''' The station and the monitor label as they were before this test. xUnit builds one instance
    ''' per test, so each test gives back exactly what it found.
    ''' </summary>
    Private ReadOnly estacionAntes As String, etiquetaAntes As String

    ''' <summary>
    ''' Works as a monitor of no particular station (var_estacion and Frmmon.Label12 at 0), so the
    ''' forms list every account: another test's login may have left its station. Dispose puts the
    ''' station back and disposes the default forms the tests opened, so a later test gets fresh ones.
    ''' </summary>
    Public Sub New()
        Preparar()
        ' database() is called only while rst19 is still Nothing, so later tests in the same
        ' process skip it.
        If rst19 Is Nothing Then database()
        ' Both values are read before they are overwritten with "0"; in the other order Dispose
        ' would restore "0" instead of the earlier values.
        estacionAntes = var_estacion
        etiquetaAntes = Formas.Frmmon.Label12.Text
        var_estacion = "0"
        Formas.Frmmon.Label12.Text = "0"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        var_estacion = estacionAntes
        Formas.Frmmon.Label12.Text = etiquetaAntes
        ' Frmmon is not in this list, so the monitor form and its Label12 live on across tests,
        ' while every form below is created anew on its next read through Formas.
        Formas.Frm_reportes = Nothing
        Formas.frm_report_eq = Nothing
        Formas.frm_equipos = Nothing
        Formas.Frm_rep_averia = Nothing
        Formas.Frm_averia = Nothing
        Formas.frm_opclient = Nothing
        Formas.frm_rep_mant = Nothing
        Formas.Frm_tecnicos = Nothing
        Formas.frm_zonas = Nothing
        Formas.Frm_mantenimiento = Nothing
        Formas.Frm_mantenimiento_list = Nothing
        Formas.frm_rep_bit = Nothing
        Formas.frm_Bitacora = Nothing
        Formas.frm_repf = Nothing
    End Sub

    ''' <summary>
    ''' The program's My.Forms default instances. Reading a property returns the same form each time
    ''' until it is set to Nothing, and the next read then creates a new one.
    ''' </summary>
    Private Shared ReadOnly Property Formas As Tellatra.My.MyProject.MyForms
        Get
            Return Tellatra.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Test input: client cuenta of station estacion with partition 001 PRINCIPAL.</summary>
    Private Shared Sub Cliente(cuenta As String, nombre As String, Optional estacion As String = "0")
        ' Partitions and client are deleted before being inserted again, so a database kept from
        ' an earlier run still ends up with exactly one client row and one partition for the
        ' account.
        Sql("delete from particiones where cuenta_mst = ?", cuenta)
        Sql("delete from cliente where cuenta = ?", cuenta)
        ' Address and phone are built from the account, which later tests check: account 8005 gets
        ' the address "CALLE 8005", and the phone "099" & "8005" = "0998005" that reaches the
        ' rpt_part table.
        Sql("insert into cliente (cuenta, nombre, direccion, ciudad, estacion) values (?, ?, ?, ?, ?)", cuenta, nombre, "CALLE " & cuenta, "QUITO", estacion)
        Sql("insert into particiones (cuenta_mst, nom_cuenta, num_part, particion, telefono1) values (?, ?, ?, ?, ?)", cuenta, nombre, "001", "PRINCIPAL", "099" & cuenta)
    End Sub

    ''' <summary>An event of partition 001 in the account's history, written by the program's history writer.</summary>
    Private Shared Sub Evento(cuenta As String, nombre As String, fecha As String, hora As String, descripcion As String, Optional tipo As String = "ALARMA")
        ' Partition 001, code E130 and the trailing arguments are fixed. Only account, name, type,
        ' description, date and hour vary, which is all that the report tests filter on.
        hist_dat_id(cuenta, "001", "E130", tipo, "1", descripcion, nombre, "PRINCIPAL", hora, fecha, "", "1", "1", "")
    End Sub

    ''' <summary>Column campo of the rows of table tabla.</summary>
    Private Shared Function Columna(ds As DataSet, tabla As String, campo As String) As String()
        ' Every cell goes through ToString, so a DBNull cell reads as an empty string. Rows keep
        ' the order in which the program filled the table, so a test that does not care about
        ' order has to sort the result.
        Return ds.Tables(tabla).Rows.Cast(Of DataRow)().Select(Function(r) r(campo).ToString()).ToArray()
    End Function

    ''' <summary>The rows of a SpreadsheetML file, each as its cells' text; the file must parse as XML.</summary>
    Private Shared Function Hoja(ruta As String) As String()()
        ' Row and Data elements of SpreadsheetML live in this namespace; names without it would
        ' match nothing.
        Dim ss As XNamespace = "urn:schemas-microsoft-com:office:spreadsheet"
        ' Descendants gathers rows from every worksheet into one list, so this suits single-sheet
        ' files. Only Data elements count as cells. Loading also proves that the writer escaped
        ' the text, because a raw & or < in a cell makes XDocument.Load throw.
        Return XDocument.Load(ruta).Descendants(ss + "Row").Select(Function(r) r.Descendants(ss + "Data").Select(Function(c) c.Value).ToArray()).ToArray()
    End Function

    Private Shared Function Archivo(nombre As String) As String
        ' A fresh Guid in "N" form (32 hex digits) makes every call return a new path in the temp
        ' folder, so repeated runs and several files in one test never share a file.
        Return IO.Path.Combine(IO.Path.GetTempPath(), "reporte_" & nombre & "_" & Guid.NewGuid().ToString("N") & ".xls")
    End Function

    ''' <summary>
    ''' Answers the modal windows the program opens while a test drives it, as the operator would:
    ''' a message box gets Yes (its text kept in Mensajes), a report window gives the DataSet its
    ''' viewer shows to Reportes (the report's class to Clases) and closes, a save dialog gets Ruta
    ''' typed and Save pressed, a form with a step in Pasos runs it from its own message loop (the
    ''' step's failure is raised at the end, and the form is closed after it), and any other window
    ''' is closed.
    ''' </summary>
    Private Class Ventanas
        Implements IDisposable
        ''' <summary>
        ''' Texts of the message boxes in the order they were answered; tests compare the whole
        ''' list, so an extra or missing prompt fails.
        ''' </summary>
        Public ReadOnly Mensajes As New List(Of String)
        ''' <summary>
        ''' Reportes and Clases are filled together, so index i of each belongs to the same report
        ''' window.
        ''' </summary>
        Public ReadOnly Reportes As New List(Of DataSet)
        Public ReadOnly Clases As New List(Of String)
        ''' <summary>
        ''' The key is the form's exact runtime type, as returned by GetType; a step runs once each
        ''' time a form of that type is shown modally.
        ''' </summary>
        Public ReadOnly Pasos As New Dictionary(Of Type, Action(Of Form))
        ''' <summary>
        ''' Typed into every save dialog; while it is Nothing, save dialogs fall to the last branch
        ''' and are closed.
        ''' </summary>
        Public Ruta As String
        ''' <summary>
        ''' Only the first failing step is kept; later failures are dropped so that the first cause
        ''' is the one reported.
        ''' </summary>
        Private fallo As Exception
        ''' <summary>
        ''' Forms already answered. Without this set, every 50 ms tick would answer or close the
        ''' same form again while it was still open.
        ''' </summary>
        Private ReadOnly vistos As New HashSet(Of Form)
        ''' <summary>
        ''' When each system dialog was first seen, used for the 500 ms wait before answering it.
        ''' </summary>
        Private ReadOnly abiertos As New Dictionary(Of Form, Date)
        ''' <summary>
        ''' A WinForms Timer ticks through the UI thread's message loop. A modal form's own loop
        ''' keeps pumping those messages, so the tick still runs while the code under test is
        ''' blocked in ShowDialog.
        ''' </summary>
        Private WithEvents reloj As New Timer With {.Interval = 50}

        Public Sub New()
            ' Ticking starts with the Using block, before the test clicks anything that opens a
            ' window.
            reloj.Start()
        End Sub

        Private Sub reloj_Tick(sender As Object, e As EventArgs) Handles reloj.Tick
            ' ToList takes a snapshot, because closing a form inside the loop changes
            ' Application.OpenForms and would break the enumeration.
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                ' Forms shown without ShowDialog, such as frm_repf or Frm_mantenimiento_list, are
                ' not modal and stay for the test to drive. A form without a handle yet is left
                ' for a later tick.
                If Not f.Modal OrElse Not f.IsHandleCreated OrElse vistos.Contains(f) Then Continue For
                ' GetField returns Nothing for every type that does not declare a non-public
                ' instance field msgbox_text, so only those forms take the message-box branch.
                Dim texto = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                ' A save dialog is answered once it has listed its folder, which it does on a thread
                ' of its own that fails if the dialog is gone.
                If texto Is Nothing AndAlso f.GetType().Assembly Is GetType(Form).Assembly Then
                    ' Example: a dialog first seen at time t is answered at the first tick at or
                    ' after t + 500 ms, about the tenth tick at the 50 ms interval.
                    If Not abiertos.ContainsKey(f) Then abiertos(f) = Now
                    If Now < abiertos(f).AddMilliseconds(500) Then Continue For
                End If
                ' The form is marked before it is acted on, so a step still running through later
                ' ticks is not started a second time.
                vistos.Add(f)
                ' A report window shown again is the same form, hidden in between.
                AddHandler f.VisibleChanged, Sub(x, e2) If Not CType(x, Form).Visible Then vistos.Remove(CType(x, Form))
                If texto IsNot Nothing Then
                    Mensajes.Add(CStr(texto.GetValue(f)))
                    ' Setting DialogResult on a modal form closes it and makes ShowDialog return
                    ' Yes, so the program goes on as if the operator had agreed.
                    f.DialogResult = DialogResult.Yes
                ElseIf TypeOf f Is Frm_reportes Then
                    ' The viewer's ReportSource is cast to ReportDocument; the DataSet recorded is
                    ' the one that report carries, which is what the tests check instead of
                    ' rendered output.
                    Dim reporte = CType(CType(f, Frm_reportes).CrystalReportViewer1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                    Reportes.Add(reporte.DataSet)
                    ' The runtime class name tells which report design the program chose, for
                    ' example Historicos or Historicos_clicl.
                    Clases.Add(reporte.GetType().Name)
                    f.Close()
                ElseIf Pasos.ContainsKey(f.GetType()) Then
                    Dim paso = Pasos(f.GetType())
                    ' BeginInvoke posts the step to the form's own message queue, so the step runs
                    ' inside the modal loop after this tick has returned, and the timer can still
                    ' answer any window the step opens.
                    f.BeginInvoke(Sub()
                                      Try
                                          paso(f)
                                      Catch ex As Exception
                                          ' The exception is kept instead of rethrown, because on
                                          ' the UI thread it would not reach the test; Dispose
                                          ' raises it when the Using block ends.
                                          If fallo Is Nothing Then fallo = ex
                                      Finally
                                          ' Closing in Finally ends the ShowDialog that the test's
                                          ' click is blocked on, so the test goes on even when the
                                          ' step failed.
                                          If Not f.IsDisposed Then f.Close()
                                      End Try
                                  End Sub)
                ElseIf Ruta IsNot Nothing AndAlso TypeOf f.AcceptButton Is Button Then
                    ' The first editable (DropDown) combo box among the dialog's controls gets the
                    ' path; if there is no such combo box, First throws inside the tick.
                    Dialogos.Todos(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Ruta
                    ' Pressing the dialog's accept button saves to Ruta, so the file the program
                    ' writes is there for Hoja to read.
                    CType(f.AcceptButton, Button).PerformClick()
                Else
                    ' An unexpected modal window is closed without being recorded, so it does not
                    ' hang the test; its effect shows only as a missing report, message or row.
                    f.Close()
                End If
            Next
        End Sub

        ''' <summary>The DataSet of the only report shown.</summary>
        Public ReadOnly Property Reporte As DataSet
            Get
                ' Single throws when no report or more than one was shown, so reading Reporte also
                ' checks that exactly one was.
                Return Reportes.Single()
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            ' The timer stops before anything is raised, so no tick runs after the scope has
            ' ended.
            reloj.Stop()
            reloj.Dispose()
            ' A failed assertion inside a step fails the test here. When the Using body has
            ' already thrown, this exception replaces that one.
            If fallo IsNot Nothing Then Throw New Exception("En una ventana: " & fallo.Message, fallo)
        End Sub
    End Class

    ' ---------------------------------------------------------------------------------------
    ' 1. Alarm event report (Reportes > Monitoreo de Alarmas → frm_repf → Container_hst.appendText)
    ' ---------------------------------------------------------------------------------------

    ''' <summary>Opens the report from the monitor's menu on the account, with its partition chosen.</summary>
    Private Shared Function Repf(cuenta As String, nombre As String) As frm_repf
        ' The menu item opens frm_repf without ShowDialog, so the call returns and the test drives
        ' the form directly.
        Formas.Frmmon.MonitoreoDeAlarmasToolStripMenuItem.PerformClick()
        Dim f = Formas.frm_repf
        Assert.True(f.Visible)
        ' ComboBox2 lists accounts as "nombre - cuenta", the same format used by every account
        ' combo in these tests.
        f.ComboBox2.SelectedItem = nombre & " - " & cuenta
        ' Index 0 is partition 001, the only partition that Cliente creates.
        f.ListBox1.SelectedIndex = 0
        Return f
    End Function

    ''' <summary>
    ''' The events fall on the 5th and 7th and the range runs from the 5th to the 6th, so only "ROBO
    ''' UNO" is in range. The three presses give the plain report, then the CheckBox1 report, then
    ''' with CheckBox2 an Excel file and no viewer window, which is why Clases holds just two names.
    ''' </summary>
    <Fact>
    Public Sub MonitoreoDeAlarmasMuestraLosEventosDeLaCuentaEnElVisorOEnExcel()
        Cliente("8001", "REP HIST")
        Evento("8001", "REP HIST", "2024-03-05", "10:00:00", "ROBO UNO")
        Evento("8001", "REP HIST", "2024-03-07", "10:00:00", "ROBO FUERA")
        Using v As New Ventanas With {.Ruta = Archivo("hist")}
            Dim f = Repf("8001", "REP HIST")
            Try
                f.DateTimePicker1.Value = #3/5/2024#
                f.DateTimePicker2.Value = #3/6/2024#
                f.Button1.PerformClick()
                f.CheckBox1.Checked = True
                f.Button1.PerformClick()
                f.CheckBox2.Checked = True
                f.Button1.PerformClick()
            Finally
                f.Close()
            End Try
            ' Both viewer reports carry the same rows; only their class differs.
            Assert.Equal({"Historicos", "Historicos_clicl"}, v.Clases)
            Assert.All(v.Reportes, Sub(ds) Assert.Equal({"ROBO UNO"}, Columna(ds, "rpt_historia", "descripcion")))
            Dim filas = Hoja(v.Ruta)
            ' The header row and one row for the single event in range.
            Assert.Equal(2, filas.Length)
            Assert.Contains("descripcion", filas(0))
            Assert.Contains("ROBO UNO", filas(1))
            Assert.Empty(v.Mensajes)
        End Using
    End Sub

    ''' <summary>
    ''' Pickers 1 and 2 give the days and pickers 3 and 4 the start and end times, so the range runs
    ''' without a break from the 5th at 12:00 to the 6th at 09:00. DIA1 MANANA (the 5th, 08:00) is
    ''' before the start, DIA2 NOCHE (the 6th, 20:00) is after the end, and the two events between
    ''' them remain.
    ''' </summary>
    <Fact>
    Public Sub ElRangoDelReporteVaDeLaFechaYHoraInicialALaFinalSeguidas()
        Cliente("8021", "REP RANGO")
        Evento("8021", "REP RANGO", "2024-03-05", "08:00:00", "DIA1 MANANA")
        Evento("8021", "REP RANGO", "2024-03-05", "20:00:00", "DIA1 NOCHE")
        Evento("8021", "REP RANGO", "2024-03-06", "08:00:00", "DIA2 MANANA")
        Evento("8021", "REP RANGO", "2024-03-06", "20:00:00", "DIA2 NOCHE")
        Using v As New Ventanas
            Dim f = Repf("8021", "REP RANGO")
            Try
                f.DateTimePicker1.Value = #3/5/2024#
                f.DateTimePicker2.Value = #3/6/2024#
                f.DateTimePicker3.Value = #3/5/2024 12:00:00 PM#
                f.DateTimePicker4.Value = #3/5/2024 9:00:00 AM#
                f.Button1.PerformClick()
            Finally
                f.Close()
            End Try
            ' The expected order, DIA2 MANANA before DIA1 NOCHE, also fixes the row order the
            ' report hands to the viewer.
            Assert.Equal({"DIA2 MANANA", "DIA1 NOCHE"}, Columna(v.Reporte, "rpt_historia", "descripcion"))
        End Using
    End Sub

    ''' <summary>
    ''' Each press breaks one rule and gets exactly one message and no report: a start after the
    ''' end; no partition selected; a group and an account at once; and RadioButton2 with the
    ''' partition list still cleared. The event "NO SALE" is in range, so an empty Reportes shows
    ''' that the checks stop the report.
    ''' </summary>
    <Fact>
    Public Sub ElReporteDeEventosRechazaUnInicioPosteriorYUnaCuentaSinParticiones()
        Cliente("8022", "REP REGLAS")
        Evento("8022", "REP REGLAS", "2024-03-05", "10:00:00", "NO SALE")
        Using v As New Ventanas
            Dim f = Repf("8022", "REP REGLAS")
            Try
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
            Finally
                f.Close()
            End Try
            Assert.Equal({"La Fecha y Hora Inicial debe ser anterior a la Fecha y Hora Final", "Elija una o varias Particiones",
                          "Elija un Grupo o una Cuenta, no ambos", "Marque una o varias Particiones"}, v.Mensajes)
            Assert.Empty(v.Reportes)
        End Using
    End Sub

    <Fact>
    Public Sub ElLogoActivoVaConElReporteYSinLogoElReporteTambienSeMuestra()
        Cliente("8031", "REP LOGO")
        Evento("8031", "REP LOGO", "2024-03-05", "10:00:00", "CON LOGO")
        Sql("delete from db_img.logo_tellatra")
        Using v As New Ventanas
            Dim f = Repf("8031", "REP LOGO")
            Try
                f.DateTimePicker1.Value = #3/5/2024#
                f.DateTimePicker2.Value = #3/5/2024#
                f.Button1.PerformClick()
                Sql("insert into db_img.logo_tellatra (logo, enable) values (?, ?)", "LOGO", "True")
                f.Button1.PerformClick()
            Finally
                ' The logo table is emptied again in Finally, so later tests always see no logo,
                ' even when this one fails.
                Sql("delete from db_img.logo_tellatra")
                f.Close()
            End Try
            ' Without a logo row the report is still shown, with an empty logo_tellatra table next
            ' to its events.
            Assert.Equal(0, v.Reportes(0).Tables("logo_tellatra").Rows.Count)
            Assert.Equal({"CON LOGO"}, Columna(v.Reportes(0), "rpt_historia", "descripcion"))
            Assert.Equal("LOGO", Text.Encoding.ASCII.GetString(CType(v.Reportes(1).Tables("logo_tellatra").Rows.Cast(Of DataRow)().Single()("logo"), Byte())))
        End Using
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' 2. Logbook (Bitácora de Novedades → frm_Bitacora) and its reports (Reportes de Bitácora → frm_rep_bit)
    ' ---------------------------------------------------------------------------------------

    ''' <summary>Runs paso with the monitor on station 8, as an operator who chose station 8 at login.</summary>
    Private Shared Sub EnEstacion8(paso As Action)
        ' Both places that hold the station are saved and set together, and both are restored in
        ' Finally, so a failing step still leaves the station as the constructor set it.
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
        ' The insert runs only when no row has that name yet, so repeated runs keep one row; the
        ' name is passed twice, once for each placeholder.
        Sql("insert into tipos (nombre) select ? from dual where not exists (select 1 from tipos where nombre = ?)", nombre, nombre)
    End Sub

    ''' <summary>
    ''' Two entries are saved for the 5th and the 6th through the form's F2 handler. The navigation
    ''' buttons move to the first, next and previous entry. One entry is edited, a new one is
    ''' cancelled, and the second is deleted after one confirmation, leaving only "PUERTA CERRADA"
    ''' for the account.
    ''' </summary>
    <Fact>
    Public Sub LaBitacoraAgregaModificaRecorreYBorraNovedadesDeUnaCuenta()
        Cliente("8002", "REP BIT", "8")
        Tipo("NOVEDAD")
        Using v As New Ventanas
            EnEstacion8(
                Sub()
                    Formas.Frmmon.BitácoraDeNovedadesToolStripMenuItem.PerformClick()
                    Dim b = Formas.frm_Bitacora
                    Try
                        Assert.True(b.Visible)
                        b.ComboBox1.SelectedItem = "REP BIT - 8002"
                        For Each n In {({"PUERTA ABIERTA", "5"}), ({"LUZ", "6"})}
                            b.Button1.PerformClick()
                            b.ComboBox2.SelectedItem = "001 - PRINCIPAL"
                            b.ComboBox3.Text = "NOVEDAD"
                            b.TextBox1.Text = n(0)
                            b.DateTimePicker2.Value = New Date(2024, 3, CInt(n(1)))
                            b.DateTimePicker3.Value = New Date(2024, 3, 1, 10, 0, 0)
                            ' The form's private KeyDown handler is called through LlamarPrivado
                            ' with F2, as if that key had been pressed, and this saves the entry.
                            LlamarPrivado(b, "frm_Bitacora_KeyDown", b, New KeyEventArgs(Keys.F2))
                        Next
                        ' Code RMBT and station 8 are not typed by the test; the form fills them
                        ' in, and the station comes from EnEstacion8.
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
                        ' After the edit is saved, "PUERTA ABIERTA" no longer exists; the final
                        ' group_concat shows that the edit replaced the row instead of adding one.
                        b.Button2.PerformClick()
                        b.Button1.PerformClick()
                        b.TextBox1.Text = "NO SE GUARDA"
                        ' The text typed after the new entry is not kept: the final query finds
                        ' only one description for the account.
                        b.Button5.PerformClick()
                        b.Button9.PerformClick()
                        Assert.Equal("LUZ", b.TextBox1.Text)
                        Assert.Equal(#3/6/2024#, b.DateTimePicker2.Value.Date)
                        ' Deletes the entry shown, "LUZ", after the single confirmation that
                        ' Mensajes records.
                        b.Button4.PerformClick()
                    Finally
                        b.Close()
                    End Try
                End Sub)
            Assert.Equal("PUERTA CERRADA", Valor("select group_concat(descripcion) from bit_tellatra.historia where cuenta_mst = ?", "8002"))
            Assert.Equal({"Desea Borrar el Registro ?"}, v.Mensajes)
        End Using
    End Sub

    ''' <summary>Test input: a logbook entry, in the table that the logbook form creates.</summary>
    Private Shared Sub Novedad(cuenta As String, nombre As String, tipo As String, fecha As String, estacion As String, descripcion As String)
        ' Hour 10:00, partition 001 PRINCIPAL, code RMBT, priority 7 and operator OPR are fixed;
        ' the filter test varies only account, type, date, station and description.
        Sql("insert into bit_tellatra.historia (fecha, hora, nombre, particion, tipo, codigo, descripcion, comentario, num_part, cuenta_mst, prioridad, estacion, opr) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
            fecha, "10:00:00", nombre, "PRINCIPAL", tipo, "RMBT", descripcion, "", "001", cuenta, "7", estacion, "OPR")
    End Sub

    ''' <summary>Opens the logbook on the account and closes it, so the program creates its table.</summary>
    Private Shared Sub AbrirBitacora(cuenta As String, nombre As String)
        Dim b = Formas.frm_Bitacora
        ' Show does not block, so the account can be chosen and the form closed right away.
        b.Show()
        b.ComboBox1.SelectedItem = nombre & " - " & cuenta
        b.Close()
    End Sub

    ''' <summary>
    ''' Each entry differs from "A SI" in one field: type, client, station or day. With client and
    ''' type set, only A SI is in the report. With both cleared, C and B join it, while D is still
    ''' left out by station 8 and E by date. A start on the 2nd after an end on the 1st gives the
    ''' message and no third report.
    ''' </summary>
    <Fact>
    Public Sub ReportesDeBitacoraFiltraPorClienteTipoEstacionYFechas()
        Cliente("8012", "REP BIT DOS", "8")
        Cliente("8013", "REP BIT TRES", "8")
        Tipo("NOVEDAD")
        Tipo("OTRO")
        Using v As New Ventanas
            EnEstacion8(
                Sub()
                    AbrirBitacora("8012", "REP BIT DOS")
                    Novedad("8012", "REP BIT DOS", "NOVEDAD", "2024-04-01", "8", "A SI")
                    Novedad("8012", "REP BIT DOS", "OTRO", "2024-04-01", "8", "B OTRO TIPO")
                    Novedad("8013", "REP BIT TRES", "NOVEDAD", "2024-04-01", "8", "C OTRO CLIENTE")
                    Novedad("8012", "REP BIT DOS", "NOVEDAD", "2024-04-01", "9", "D OTRA ESTACION")
                    Novedad("8012", "REP BIT DOS", "NOVEDAD", "2024-04-02", "8", "E OTRO DIA")
                    ' The step is registered before the menu click, because the click blocks in
                    ' frm_rep_bit's ShowDialog until the step ends and the form is closed.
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
                        End Sub
                    Formas.Frmmon.ReportesDeBitácoraToolStripMenuItem.PerformClick()
                End Sub)
            Assert.Equal({"Reporte_Bitacora", "Reporte_Bitacora"}, v.Clases)
            Assert.Equal({"A SI"}, Columna(v.Reportes(0), "rpt_bitacora", "descripcion"))
            ' Sorted because the order between accounts and types is not what is under test.
            Assert.Equal({"A SI", "B OTRO TIPO", "C OTRO CLIENTE"}, Columna(v.Reportes(1), "rpt_bitacora", "descripcion").OrderBy(Function(x) x))
            Assert.Equal({"Corrija el Intervalo de Fechas"}, v.Mensajes)
        End Using
    End Sub

    ''' <summary>
    ''' The description "TOMA &amp; DACA &lt;1&gt;" comes back as "TOMA &amp; DACA 1": the &amp;
    ''' survives as escaped XML and the angle brackets are not in the cell.
    ''' </summary>
    <Fact>
    Public Sub ReportesDeBitacoraEnExcelEscribeLasNovedades()
        Cliente("8014", "REP BIT XLS", "8")
        Using v As New Ventanas With {.Ruta = Archivo("bit")}
            EnEstacion8(
                Sub()
                    AbrirBitacora("8014", "REP BIT XLS")
                    Novedad("8014", "REP BIT XLS", "NOVEDAD", "2024-04-03", "8", "TOMA & DACA <1>")
                    v.Pasos(GetType(frm_rep_bit)) =
                        Sub(f As Form)
                            Dim r = CType(f, frm_rep_bit)
                            r.DateTimePicker1.Value = #4/3/2024#
                            r.DateTimePicker2.Value = #4/3/2024#
                            r.ComboBox1.SelectedItem = "REP BIT XLS - 8014"
                            r.CheckBox1.Checked = True
                            r.Button1.PerformClick()
                        End Sub
                    Formas.Frmmon.ReportesDeBitácoraToolStripMenuItem.PerformClick()
                End Sub)
            Dim filas = Hoja(v.Ruta)
            Assert.Equal(2, filas.Length)
            Assert.Contains("TOMA & DACA 1", filas(1))
        End Using
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' 3. Maintenance audits (Auditoría de Mantenimiento → Frm_mantenimiento_list → Frm_mantenimiento,
    '    Frm_tecnicos, frm_zonas; Archivo > Reportes → frm_rep_mant)
    ' ---------------------------------------------------------------------------------------

    Private Shared Sub Zona(cuenta As String, zona As String, descripcion As String)
        ' nom_cuenta is left empty, which is why the second field of the Zone Data row in the
        ' Excel test is empty.
        Sql("insert into zonas (cuenta_mst, nom_cuenta, num_part, particion, zona, descripcion) values (?, ?, ?, ?, ?, ?)", cuenta, "", "001", "PRINCIPAL", zona, descripcion)
    End Sub

    ''' <summary>
    ''' The list's Nuevo asks "Desea Crear el Registro?" and then shows Frm_mantenimiento modally,
    ''' where the step fills the visit and marks only zone 002. After saving, the visit keeps its
    ''' flags, zone 002 alone has prueba_r True, and the operator goes to log_opr. The Mensajes
    ''' check shows that the whole test raised one creation prompt and one deletion prompt.
    ''' </summary>
    <Fact>
    Public Sub AuditoriaDeMantenimientoCreaLaVisitaConLasZonasLaGuardaAlEditarLaFiltraYLaBorra()
        Cliente("8003", "REP MANT")
        Sql("delete from zonas where cuenta_mst = ?", "8003")
        Zona("8003", "001", "PUERTA")
        Zona("8003", "002", "VENTANA")
        Sql("insert into tecnicos (nombre, estacion) values (?, ?)", "TEC MANT", "0")
        ' Frm_mantenimiento lists technicians as "nombre - id"; max(id) takes the newest of the
        ' rows this test may have added on earlier runs.
        Dim tecnico = "TEC MANT - " & Valor("select max(id) from tecnicos where nombre = ?", "TEC MANT")
        Sql("delete from operador where indice = ?", "81")
        Sql("insert into operador (indice, nombre, pasword, estacion) values (?, ?, ?, ?)", "81", "OPR MANT", "X", "0")
        ' The step runs inside the form's modal loop, so it stores what it saw in these captured
        ' locals, and the test reads them after the click returns.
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
                End Sub
            Formas.Frmmon.AuditoriaDeMantenimientoToolStripMenuItem.PerformClick()
            Dim l = Formas.Frm_mantenimiento_list
            Try
                Assert.True(l.Visible)
                l.ComboBox2.SelectedItem = "REP MANT - 8003"
                l.Button1.PerformClick()
                Assert.Equal({"001", "002"}, zonas)
                Assert.Equal(1, registros)
                Dim id = Valor("select max(id) from mantenimiento.registros where cuenta = ?", "8003")
                Assert.Equal("REP MANT|" & tecnico & "|True|False", Valor("select concat_ws('|', nombre, tecnico, falla_ac_r, falla_ac_v) from mantenimiento.registros where id = ?", id))
                ' ifnull turns the untouched zone's null into an empty string, giving "001:" next
                ' to "002:True".
                Assert.Equal("001:,002:True", Valor("select group_concat(concat(zona, ':', ifnull(prueba_r, '')) order by zona) from mantenimiento.zonas where id_cli = ?", id))
                Assert.Equal("OPR MANT", Valor("select operador from mantenimiento.log_opr where id_cli = ?", id))
                ' A second Nuevo leaves the first visit as it was saved.
                v.Pasos.Remove(GetType(Frm_mantenimiento))
                l.Button1.PerformClick()
                Assert.Equal("REP MANT|" & tecnico & "|True|False", Valor("select concat_ws('|', nombre, tecnico, falla_ac_r, falla_ac_v) from mantenimiento.registros where id = ?", id))
                ' Any visit with a higher id, such as one the second Nuevo may have made, is
                ' deleted, so the listing from Button3 holds only the first visit.
                Sql("delete from mantenimiento.registros where id > ?", id)
                l.Button3.PerformClick()
                ' SubItems(5) of each list row holds the visit id.
                Assert.Equal({id}, l.ListView1.Items.Cast(Of ListViewItem)().Select(Function(x) x.SubItems(5).Text))
                l.ListView1.Items(0).Focused = True
                l.ListView1.Items(0).Selected = True
                l.Button2.PerformClick()
                Assert.Equal("0", Valor("select count(*) from mantenimiento.registros where id = ?", id))
            Finally
                l.Close()
            End Try
            Assert.Equal({"Desea Crear el Registro?", "Desea Eliminar el Registro?"}, v.Mensajes)
        End Using
    End Sub

    ''' <summary>
    ''' The visit is written straight into the tables and found with the list's Enter search.
    ''' Double-clicking it opens Frm_mantenimiento without ShowDialog, so the test drives it
    ''' directly. Leaving the notes box saves only observaciones, and fecha_ini stays as it was.
    ''' </summary>
    <Fact>
    Public Sub UnaVisitaAbiertaDeLaListaGuardaAlEditarRegistraCorreccionesYLosTecnicos()
        Cliente("8023", "REP VISITA")
        Sql("delete from zonas where cuenta_mst = ?", "8023")
        Zona("8023", "001", "PUERTA")
        Using v As New Ventanas
            Formas.Frmmon.AuditoriaDeMantenimientoToolStripMenuItem.PerformClick()
            Dim l = Formas.Frm_mantenimiento_list
            Try
                Sql("insert into mantenimiento.registros (nombre, cuenta, fecha_ini, fecha_fin, estacion) values (?, ?, ?, ?, ?)", "REP VISITA", "8023", "2024-05-01", "2024-05-02", "0")
                Dim id = Valor("select max(id) from mantenimiento.registros where cuenta = ?", "8023")
                Sql("insert into mantenimiento.zonas (zona, cuenta_mst, num_part, descripcion, id_cli) values (?, ?, ?, ?, ?)", "001", "8023", "001", "PUERTA", id)
                l.TextBox1.Text = "8023"
                LlamarPrivado(l, "TextBox1_KeyDown", l.TextBox1, New KeyEventArgs(Keys.Enter))
                l.ListView1.Items(0).Focused = True
                l.ListView1.Items(0).Selected = True
                LlamarPrivado(l, "ListView1_DoubleClick", l.ListView1, EventArgs.Empty)
                Dim m = Formas.Frm_mantenimiento
                Try
                    Assert.True(m.Visible)
                    ' The labels show name and account, and DateTimePicker2 shows the visit's
                    ' fecha_fin.
                    Assert.Equal("REP VISITA|8023|2024-05-02", m.Label18.Text & "|" & m.Label19.Text & "|" & Format(m.DateTimePicker2.Value, "yyyy-MM-dd"))
                    m.TextBox2.Text = "REVISADO"
                    LlamarPrivado(m, "TextBox2_Leave", m.TextBox2, EventArgs.Empty)
                    Assert.Equal("REVISADO|2024-05-01", Valor("select concat_ws('|', observaciones, fecha_ini) from mantenimiento.registros where id = ?", id))
                    m.ComboBox4.SelectedItem = "PRINCIPAL - 001"
                    ' The account's zones change after the visit was stored: zone 001 gets a new
                    ' description and zone 002 is added, so the form has differences to mark.
                    Sql("update zonas set descripcion = ? where cuenta_mst = ? and zona = ?", "PUERTA NORTE", "8023", "001")
                    Zona("8023", "002", "PATIO")
                    Dim abiertos As New List(Of String)
                    ' Both windows open modally from the visit form; the steps record that
                    ' frm_zonas opened and which values the technicians list shows for the new
                    ' technician.
                    v.Pasos(GetType(frm_zonas)) = Sub(f As Form) abiertos.Add(f.Name)
                    v.Pasos(GetType(Frm_tecnicos)) =
                        Sub(f As Form)
                            Dim t = CType(f, Frm_tecnicos)
                            t.TextBox1.Text = "TEC NUEVO"
                            t.TextBox2.Text = "0991234567"
                            t.TextBox3.Text = "tec@nuevo.ec"
                            t.TextBox4.Text = "EMPRESA T"
                            t.Button1.PerformClick()
                            ' The technicians list shows phone, company and mail in that order,
                            ' which is not the order of the text boxes.
                            abiertos.Add(String.Join("|", t.ListView1.Items.Cast(Of ListViewItem)().Where(Function(x) x.Text = "TEC NUEVO").Select(Function(x) x.SubItems(1).Text & "|" & x.SubItems(2).Text & "|" & x.SubItems(3).Text)))
                        End Sub
                    m.Button3.PerformClick()
                    m.ToolStripMenuItem1.PerformClick()
                    Assert.Equal({"frm_zonas", "0991234567|EMPRESA T|tec@nuevo.ec"}, abiertos)
                    ' Zone 001 shows its new description with the earlier one in the remark, and
                    ' zone 002 is marked as added.
                    Assert.Equal({"001|PUERTA NORTE|ZONA ACTUALIZADA - PUERTA", "002|PATIO|ZONA AGREGADA"},
                                 m.ListView2.Items.Cast(Of ListViewItem)().Select(Function(x) x.Text & "|" & x.SubItems(1).Text & "|" & x.SubItems(2).Text))
                    Dim tecnico = "TEC NUEVO - " & Valor("select id from tecnicos where nombre = ? and correo = ? and empresa = ?", "TEC NUEVO", "tec@nuevo.ec", "EMPRESA T")
                    ' The new technician appears in ComboBox2 as "nombre - id" while the visit
                    ' form is still open.
                    Assert.Contains(tecnico, m.ComboBox2.Items.Cast(Of Object)().Select(Function(x) x.ToString()))
                Finally
                    m.Close()
                End Try
            Finally
                l.Close()
            End Try
            Assert.Empty(v.Mensajes)
        End Using
    End Sub

    ''' <summary>
    ''' A finished visit with one tested zone, one operator row and one history event on the same
    ''' day is written directly. The step shows the report with CheckBox2 and CheckBox3 set, then
    ''' with CheckBox1 writes the Excel file. Reporte expects a single viewer window, so the Excel
    ''' press shows none.
    ''' </summary>
    <Fact>
    Public Sub ElReporteDeMantenimientoLlevaLasVisitasConSusZonasRegistrosEHistoria()
        Cliente("8033", "REP MANT REP")
        Evento("8033", "REP MANT REP", "2024-06-10", "10:00:00", "PRUEBA DE ROBO")
        Using v As New Ventanas With {.Ruta = Archivo("mant")}
            Formas.Frmmon.AuditoriaDeMantenimientoToolStripMenuItem.PerformClick()
            Dim l = Formas.Frm_mantenimiento_list
            Try
                Sql("insert into mantenimiento.registros (nombre, cuenta, tecnico, fecha_ini, fecha_fin, estacion, culminado) values (?, ?, ?, ?, ?, ?, ?)", "REP MANT REP", "8033", "TEC", "2024-06-10", "2024-06-11", "0", "True")
                Dim id = Valor("select max(id) from mantenimiento.registros where cuenta = ?", "8033")
                Sql("insert into mantenimiento.zonas (zona, cuenta_mst, num_part, descripcion, id_cli, prueba_r) values (?, ?, ?, ?, ?, ?)", "001", "8033", "001", "PUERTA", id, "True")
                Sql("insert into mantenimiento.log_opr (operador, fecha, hora, cuenta_mst, id_cli) values (?, ?, ?, ?, ?)", "OPR", "2024-06-10", "09:00:00", "8033", id)
                v.Pasos(GetType(frm_rep_mant)) =
                    Sub(f As Form)
                        Dim r = CType(f, frm_rep_mant)
                        r.DateTimePicker1.Value = #6/10/2024#
                        r.DateTimePicker2.Value = #6/10/2024#
                        r.ComboBox1.SelectedItem = "REP MANT REP - 8033"
                        r.CheckBox2.Checked = True
                        r.CheckBox3.Checked = True
                        r.Button1.PerformClick()
                        r.CheckBox1.Checked = True
                        r.Button1.PerformClick()
                    End Sub
                l.ReportesToolStripMenuItem.PerformClick()
            Finally
                l.Close()
            End Try
            Dim ds = v.Reporte
            ' culminado reads "True" as stored; tecnico is the free text written above, not a
            ' "nombre - id" entry.
            Assert.Equal({"8033|TEC|True"}, ds.Tables("mantenimientos").Rows.Cast(Of DataRow)().Select(Function(x) x("cuenta").ToString() & "|" & x("tecnico").ToString() & "|" & x("culminado").ToString()))
            Assert.Equal({"PUERTA"}, Columna(ds, "zonas_mant", "descripcion"))
            Assert.Equal({"OPR"}, Columna(ds, "log_opr_mant", "operador"))
            Assert.Equal({"PRUEBA DE ROBO"}, Columna(ds, "report_mant_hst", "descripcion"))
            Dim filas = Hoja(v.Ruta)
            ' Each text is looked for in any row, since the file puts several parts of the report
            ' on its rows.
            For Each texto In {"REP MANT REP", "PUERTA", "OPR", "PRUEBA DE ROBO"}
                Assert.Contains(filas, Function(x) x.Contains(texto))
            Next
            Assert.Empty(v.Mensajes)
        End Using
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' 4. Digital board (Pizarra Digital → Frm_averia, its Reportes → Frm_rep_averia)
    ' ---------------------------------------------------------------------------------------

    <Fact>
    Public Sub LaPizarraDigitalGuardaTareasYSuReporteLasMuestra()
        Cliente("8004", "REP AVERIA")
        Sql("insert into tecnicos (nombre, estacion) values (?, ?)", "TEC AVERIA", "0")
        Dim guardadas As String = "", borradas As String = ""
        Using v As New Ventanas
            v.Pasos(GetType(Frm_averia)) =
                Sub(f As Form)
                    Dim a = CType(f, Frm_averia)
                    ' Text instead of SelectedItem: the client is typed into the combo box.
                    a.ComboBox1.Text = "REP AVERIA - 8004"
                    a.ComboBox2.SelectedItem = "TEC AVERIA"
                    a.TextBox1.Text = "CAMBIAR BATERIA"
                    a.TextBox2.Text = "PANEL SIN ENERGIA"
                    a.Button1.PerformClick()
                    ' Read inside the step, while the board is still open and before the deletion
                    ' below.
                    guardadas = Valor("select concat_ws('|', cliente, dtecnico, detalle, comentario) from averia where cliente = ?", "REP AVERIA - 8004")
                    a.ReportesToolStripMenuItem.PerformClick()
                    ' The row is picked by the client shown in SubItems(3), so rows left by other
                    ' runs are not deleted.
                    a.ListView1.Items.Cast(Of ListViewItem)().First(Function(x) x.SubItems(3).Text = "REP AVERIA - 8004").Selected = True
                    a.Button2.PerformClick()
                    borradas = Valor("select count(*) from averia where cliente = ?", "REP AVERIA - 8004")
                End Sub
            v.Pasos(GetType(Frm_rep_averia)) =
                Sub(f As Form)
                    Dim r = CType(f, Frm_rep_averia)
                    r.ComboBox1.SelectedItem = "REP AVERIA - 8004"
                    r.Button1.PerformClick()
                End Sub
            Formas.Frmmon.PizarraDigitalToolStripMenuItem.PerformClick()
            Assert.Equal("REP AVERIA - 8004|TEC AVERIA|CAMBIAR BATERIA|PANEL SIN ENERGIA", guardadas)
            Assert.Equal({"reporte_averia"}, v.Clases)
            Assert.Equal({"CAMBIAR BATERIA"}, Columna(v.Reporte, "rpt_averia", "detalle"))
            Assert.Equal("0", borradas)
            Assert.Equal({"Desea Eliminar el Registro"}, v.Mensajes)
        End Using
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' 5. Account listings (Administrar Cuentas → frm_opclient, List tab, Button4)
    ' ---------------------------------------------------------------------------------------

    ''' <summary>
    ''' Test input: account 8005 with a user, a zone, a schedule, a mail, an SMS and a Telegram number
    ''' and an alarm panel.
    ''' </summary>
    Private Shared Sub CuentaCompleta()
        ' Rows in each dependent table are deleted before one row of each is inserted, so every
        ' listing holds exactly one row for account 8005.
        Cliente("8005", "REP LISTAS")
        For Each tabla In {"usuarios", "zonas", "horario", "panel"}
            Sql("delete from " & tabla & " where cuenta_mst = ?", "8005")
        Next
        For Each tabla In {"correos_conf", "sms_msj_conf", "whats_msj_conf"}
            Sql("delete from " & tabla & " where cuenta = ?", "8005")
        Next
        Sql("insert into usuarios (cuenta_mst, nom_cuenta, num_part, particion, usr, nombre, telefono1) values (?, ?, ?, ?, ?, ?, ?)", "8005", "REP LISTAS", "001", "PRINCIPAL", "01", "ANA PEREZ", "0987654321")
        Zona("8005", "001", "PUERTA LISTA")
        Sql("insert into horario (cuenta_mst, nom_cuenta, num_part, particion, activo1, lun_ap1, lun_ci1) values (?, ?, ?, ?, ?, ?, ?)", "8005", "REP LISTAS", "001", "PRINCIPAL", "True", "08:00:00", "18:00:00")
        Sql("insert into correos_conf (cuenta, mail, referencia) values (?, ?, ?)", "8005", "listas@correo.ec", "GERENCIA")
        Sql("insert into sms_msj_conf (cuenta, num_sms, referencia, puerto) values (?, ?, ?, ?)", "8005", "0991111111", "SMS REF", "1")
        Sql("insert into whats_msj_conf (cuenta, num_sms, referencia) values (?, ?, ?)", "8005", "0992222222", "TG REF")
        Sql("insert into panel (cuenta_mst, marca, modelo) values (?, ?, ?)", "8005", "DSC", "PC1864")
    End Sub

    ''' <summary>On the account manager's List tab, for account 8005, sets each option in turn and
    ''' presses Accept.</summary>
    Private Shared Sub EnListado(v As Ventanas, ParamArray opciones() As Action(Of frm_opclient))
        ' All options run in one step inside frm_opclient's modal loop; the menu click returns
        ' only after they are done and the form is closed.
        v.Pasos(GetType(frm_opclient)) =
            Sub(f As Form)
                Dim o = CType(f, frm_opclient)
                ' Index 3 is the List tab.
                o.TabControl1.SelectedIndex = 3
                ' CheckBox5 is cleared once before the loop, not for each option; an option that
                ' sets it leaves it set for the options after it.
                o.CheckBox5.Checked = False
                o.ComboBox2.SelectedItem = "REP LISTAS - 8005"
                For Each opcion In opciones
                    opcion(o)
                    o.Button4.PerformClick()
                Next
            End Sub
        Formas.Frmmon.AdministrarCuentasToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' The options map in order to their report classes: RadioButton7 to listado_sms_msj, 8 to
    ''' listado_telegram, 2 to listado_cliente, 3 to etiqueta_cliente, 6 to listado_correo and 9 to
    ''' listado_panel.
    ''' </summary>
    <Fact>
    Public Sub CadaListadoDeCuentasLlegaASuReporte()
        CuentaCompleta()
        Using v As New Ventanas
            EnListado(v, Sub(o) o.RadioButton7.Checked = True, Sub(o) o.RadioButton8.Checked = True, Sub(o) o.RadioButton2.Checked = True,
                      Sub(o) o.RadioButton3.Checked = True, Sub(o) o.RadioButton6.Checked = True, Sub(o) o.RadioButton9.Checked = True)
            Assert.Equal({"listado_sms_msj", "listado_telegram", "listado_cliente", "etiqueta_cliente", "listado_correo", "listado_panel"}, v.Clases)
            Assert.Equal({"0991111111"}, Columna(v.Reportes(0), "rpt_list_mensajes", "num_sms"))
            ' The Telegram number, stored in whats_msj_conf.num_sms, reaches the report as
            ' num_telegram, and correos_conf.mail becomes correo.
            Assert.Equal({"0992222222"}, Columna(v.Reportes(1), "rpt_list_telegram", "num_telegram"))
            Assert.Equal({"PRINCIPAL"}, Columna(v.Reportes(2), "rpt_list_cliente", "particion"))
            Assert.Equal({"REP LISTAS|CALLE 8005|QUITO|001"}, v.Reportes(3).Tables("rpt_etiq_cliente").Rows.Cast(Of DataRow)().Select(Function(x) String.Join("|", {x("nom_cuenta"), x("direccion"), x("ciudad"), x("num_part")})))
            Assert.Equal({"listas@correo.ec|GERENCIA"}, v.Reportes(4).Tables("rpt_list_correo").Rows.Cast(Of DataRow)().Select(Function(x) x("correo").ToString() & "|" & x("referencia").ToString()))
            Assert.Equal({"REP LISTAS|DSC|PC1864"}, v.Reportes(5).Tables("rpt_panel").Rows.Cast(Of DataRow)().Select(Function(x) String.Join("|", {x("nom_cuenta"), x("marca"), x("modelo")})))
            Assert.Empty(v.Mensajes)
        End Using
    End Sub

    <Fact>
    Public Sub LosDatosGeneralesUsanElReporteDeLasPartesElegidas()
        CuentaCompleta()
        ' CheckBox1 to CheckBox4 per run. Users only gives reporte_usuarios; the last two parts
        ' give reporte_zonas_horario; the first alone gives Reporte_Datos_sin_adicionales; all
        ' four give Reporte_Datos.
        Dim partes = {({False, True, False, False}), ({False, False, True, True}), ({True, False, False, False}), ({True, True, True, True})}
        Using v As New Ventanas
            ' The cast makes each lambda an Action(Of frm_opclient), and ToArray turns them into
            ' the ParamArray for EnListado.
            EnListado(v, partes.Select(Function(p) CType(Sub(o As frm_opclient)
                                                              o.RadioButton1.Checked = True
                                                              o.CheckBox1.Checked = p(0)
                                                              o.CheckBox2.Checked = p(1)
                                                              o.CheckBox3.Checked = p(2)
                                                              o.CheckBox4.Checked = p(3)
                                                          End Sub, Action(Of frm_opclient))).ToArray())
            Assert.Equal({"reporte_usuarios", "reporte_zonas_horario", "Reporte_Datos_sin_adicionales", "Reporte_Datos"}, v.Clases)
            Assert.Equal({"ANA PEREZ"}, Columna(v.Reportes(0), "rpt_user", "nom_usr"))
            Assert.Equal(0, v.Reportes(0).Tables("rpt_cliente").Rows.Count)
            Assert.Equal({"PUERTA LISTA"}, Columna(v.Reportes(1), "rpt_zone", "descripcion"))
            ' The schedule's lun_ap1 and lun_ci1 come back as lunes_ap1 and lunes_ci1.
            Assert.Equal({"08:00:00|18:00:00|True"}, v.Reportes(1).Tables("rpt_horario").Rows.Cast(Of DataRow)().Select(Function(x) String.Join("|", {x("lunes_ap1"), x("lunes_ci1"), x("activo1")})))
            Assert.Equal({"CALLE 8005"}, Columna(v.Reportes(2), "rpt_cliente", "direccion"))
            Assert.Equal({"0998005"}, Columna(v.Reportes(2), "rpt_part", "telefono1"))
            Assert.Equal(0, v.Reportes(2).Tables("rpt_user").Rows.Count)
            For Each tabla In {"rpt_cliente", "rpt_part", "rpt_user", "rpt_zone", "rpt_horario"}
                Assert.Equal(1, v.Reportes(3).Tables(tabla).Rows.Count)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' The first option sets CheckBox5, which EnListado does not clear again, so the second option
    ''' also goes to Excel. Ruta is changed before each Button4, so each save dialog gets its own
    ''' file. Reportes stays empty because no viewer opens.
    ''' </summary>
    <Fact>
    Public Sub LosDatosGeneralesYLosListadosVanAExcel()
        CuentaCompleta()
        Dim datos = Archivo("datos"), correos = Archivo("correos")
        Using v As New Ventanas
            EnListado(v,
                      Sub(o)
                          v.Ruta = datos
                          o.CheckBox5.Checked = True
                          o.RadioButton1.Checked = True
                          For Each c In {o.CheckBox1, o.CheckBox2, o.CheckBox3, o.CheckBox4}
                              c.Checked = True
                          Next
                      End Sub,
                      Sub(o)
                          v.Ruta = correos
                          o.RadioButton6.Checked = True
                      End Sub)
            Assert.Empty(v.Reportes)
        End Using
        Dim ss As XNamespace = "urn:schemas-microsoft-com:office:spreadsheet"
        ' Sheets are read one by one, keyed by their ss:Name attribute, because Hoja would merge
        ' them; ToDictionary throws if two sheets share a name.
        Dim hojas = XDocument.Load(datos).Root.Elements(ss + "Worksheet").ToDictionary(Function(h) h.Attribute(ss + "Name").Value, Function(h) h.Descendants(ss + "Row").Select(Function(r) String.Join("|", r.Descendants(ss + "Data").Select(Function(c) c.Value))).ToArray())
        Assert.Equal({"Client Data", "Users Data", "Schedulle Data", "Zone Data"}, hojas.Keys)
        ' The empty fields at the end are the client columns that Cliente never fills.
        Assert.Equal("8005|REP LISTAS|CALLE 8005|QUITO|||", hojas("Client Data")(1))
        Assert.Equal("8005|REP LISTAS|001|PRINCIPAL|01|ANA PEREZ||0987654321||||", hojas("Users Data")(1))
        Assert.Equal(5, hojas("Schedulle Data").Length)
        Assert.Equal("8005|REP LISTAS|001|PRINCIPAL|08:00:00|||||||True", hojas("Schedulle Data")(1))
        Assert.Equal("8005||001|PRINCIPAL|001|PUERTA LISTA", hojas("Zone Data")(1))
        Assert.Equal({({"cuenta_mst", "nom_cuenta", "correo", "referencia"}), ({"8005", "REP LISTAS", "listas@correo.ec", "GERENCIA"})}, Hoja(correos))
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' 6. Equipment report (Registro Equipos → frm_equipos, its Reportes → frm_report_eq)
    ' ---------------------------------------------------------------------------------------

    <Fact>
    Public Sub ElReporteDeEquiposMuestraLosDispositivosDeLaCuenta()
        Cliente("8006", "REP EQUIPOS")
        ' A system name of its own: the program refuses a name that any account already uses.
        Sql("insert into reg_equipos.sistemas (cuenta_mst, nom_cuenta, equipo, estacion) values (?, ?, ?, ?)", "8006", "REP EQUIPOS", "CCTV 8006", "0")
        ' The device is linked to the system through the newest id for the account.
        Dim sistema = Valor("select max(id) from reg_equipos.sistemas where cuenta_mst = ?", "8006")
        Sql("insert into reg_equipos.dispositivos (id_sistema, estacion, nombre, marca, direccion_ip, estado) values (?, ?, ?, ?, ?, ?)", sistema, "0", "CAMARA 1", "HIK", "10.0.0.5", "ACTIVO")
        Using v As New Ventanas
            v.Pasos(GetType(frm_equipos)) = Sub(f As Form) CType(f, frm_equipos).ReportesToolStripMenuItem.PerformClick()
            v.Pasos(GetType(frm_report_eq)) =
                Sub(f As Form)
                    Dim r = CType(f, frm_report_eq)
                    r.ComboBox1.SelectedItem = "REP EQUIPOS - 8006"
                    r.Button1.PerformClick()
                End Sub
            Formas.Frmmon.RegistroEquiposToolStripMenuItem.PerformClick()
            Assert.Equal({"8006|CCTV 8006|CAMARA 1|HIK|10.0.0.5|ACTIVO"}, v.Reporte.Tables("rpt_equip").Rows.Cast(Of DataRow)().Select(Function(x) String.Join("|", {"cuenta_mst", "equipo", "nombre", "marca", "direccion_ip", "estado"}.Select(Function(c) x(c).ToString()))))
            Assert.Empty(v.Mensajes)
        End Using
    End Sub

    ' ---------------------------------------------------------------------------------------
    ' The SpreadsheetML writer (Module1.reporte_excel)
    ' ---------------------------------------------------------------------------------------

    <Fact>
    Public Sub LaHojaDeExcelEsXmlConLaCabeceraYUnaFilaPorRegistro()
        Dim rs As New ADODB.Recordset
        rs.Fields.Append("cuenta_mst", ADODB.DataTypeEnum.adVarWChar, 255, ADODB.FieldAttributeEnum.adFldIsNullable)
        rs.Fields.Append("descripcion", ADODB.DataTypeEnum.adVarWChar, 255, ADODB.FieldAttributeEnum.adFldIsNullable)
        rs.Open()
        Dim ruta = Archivo("vacia")
        reporte_excel(rs, ruta)
        Assert.Equal({({"cuenta_mst", "descripcion"})}, Hoja(ruta))
        For Each d In {"A & B <C>", Nothing}
            rs.AddNew()
            rs.Fields("cuenta_mst").Value = "8099"
            ' The two-argument If gives d unless it is Nothing, so the second record stores
            ' DBNull.
            rs.Fields("descripcion").Value = If(d, CObj(DBNull.Value))
            rs.Update()
        Next
        ruta = Archivo("filas")
        reporte_excel(rs, ruta)
        ' The & is kept and escaped, the angle brackets are not in the cell, and DBNull becomes an
        ' empty cell.
        Assert.Equal({({"cuenta_mst", "descripcion"}), ({"8099", "A & B C"}), ({"8099", ""})}, Hoja(ruta))
        ' reporte_excel leaves the recordset at EOF, so a caller that reads it again has to move
        ' back to the first record.
        Assert.True(rs.EOF)
    End Sub

End Class
