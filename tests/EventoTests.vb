''' <summary>
''' Handling an event — the event window's tools (frm_events → frm_dat_ev, frm_img,
''' Frm_procedimiento_evt, frm_seguimiento, Frm_Recordatorios1), links (Frm_enlace), account
''' information (Frmmon F9 → frm_hist), the delegates search (frm_bscUsr), the console's event
''' filters and dialing. Accounts 6001 to 6099.
''' </summary>
Public Class EventoTests
    Implements IDisposable
    ''' <summary>
    ''' My.Forms hands back the program's default instance of each form, so a window these tests
    ''' fill or click is the same object the program's own code refers to, and fields set by one
    ''' test can still be there in the next.
    ''' </summary>
    Private ReadOnly Formas As Tellatra.My.MyProject.MyForms = Tellatra.My.MyProject.Forms

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test; Preparar returns
    ''' at once after its first run, leaving only the rst21 check to repeat.
    ''' </summary>
    Public Sub New()
        Preparar()
        ' database() is called only while rst21 is still Nothing, so it runs once per test run
        ' however many tests there are.
        If rst21 Is Nothing Then database()
    End Sub

    ''' <summary>The events and event types these tests add leave the console's list and filters.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The bounds are bound as text; every account these tests use, 6001 to 6017, falls between
        ' them, so each test's pending events are cleared after it whether it passed or failed.
        Sql("delete from temporales where cuenta_mst between ? and ?", "6001", "6099")
        Sql("delete from tipos where nombre in (?, ?, ?)", "ROBO6", "FUEGO6", "ASALTO6")
    End Sub

    ''' <summary>Each row of a list as its columns joined by "|".</summary>
    Private Shared Function Filas(lv As ListView) As List(Of String)
        ' SubItems(0) is the item's own text, so a row with text "1" and one subitem "PUERTA"
        ' becomes "1|PUERTA", the form the expected lists use.
        Return lv.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))).ToList()
    End Function

    ''' <summary>
    ''' Runs accion and notes each modal window it opens — "name: caption", then the rows of its
    ''' lists and the text of its text boxes — before closing it; modal windows open before are left
    ''' alone. MsgBox texts go to mensajes.
    ''' </summary>
    Private Shared Function Abre(accion As Action, Optional mensajes As List(Of String) = Nothing) As List(Of String)
        ' Filled by the AlAbrir handler below while accion runs; its timer ticks are pumped by the
        ' modal loop of each window accion opens.
        Dim vistas As New List(Of String)
        ' Taken before accion runs: when Abre is called from inside a handler that is still
        ' holding a modal window, as the F9 test does with frm_hist, the new Dialogos would
        ' otherwise see that window and close it.
        Dim abiertas = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
        Using d As New Dialogos
            d.AlAbrir = Sub(f As Form)
                            If abiertas.Contains(f) Then Exit Sub
                            vistas.Add(f.Name & ": " & f.Text)
                            For Each c In Dialogos.Todos(f)
                                If TypeOf c Is ListView Then vistas.AddRange(Filas(CType(c, ListView)))
                                ' Empty text boxes are skipped, so the expected lists hold only
                                ' boxes with text.
                                If TypeOf c Is TextBox AndAlso c.Text <> "" Then vistas.Add(c.Text)
                            Next
                            ' Closing ends the window's modal loop, which lets accion return and
                            ' the Using dispose the timer.
                            f.Close()
                        End Sub
            accion()
            ' Copied after accion returns and before Dispose, so only the MsgBox texts raised
            ' during accion are added.
            If mensajes IsNot Nothing Then mensajes.AddRange(d.Mensajes)
        End Using
        Return vistas
    End Function

    ''' <summary>A pending event in temporales (station "0"); returns its indice.</summary>
    Private Shared Function Temporal(cuenta As String, num_part As String, prioridad As String, codigo As String, tipo As String, Optional com As String = "") As String
        ' Date 05/03/2024, hour 10:00:00, receptor "1" and linea "2" are fixed here; they reappear
        ' in the expected rows, for example "05/03/2024|10:00:00|E130|ROBO|EVENTO E130||2|1",
        ' where the empty column is com.
        Sql("insert into temporales (fecha, hora, cuenta_mst, nom_cuenta, particion, num_part, tipo, prioridad, codigo, descripcion, color, receptor, linea, com) values (?,?,?,?,?,?,?,?,?,?,?,?,?,?)",
            "05/03/2024", "10:00:00", cuenta, "CLIENTE " & cuenta, "CASA", num_part, tipo, prioridad, codigo, "EVENTO " & codigo, "0", "1", "2", com)
        ' The highest indice of the account is taken as the row just added; tests compare it with
        ' the indice column of the lists.
        Return Valor("select max(indice) from temporales where cuenta_mst = ?", cuenta)
    End Function

    ''' <summary>The event window holding an event of the account and partition, as Frmmon.ini_evt fills it.</summary>
    Private Function Evento(cuenta As String, num_part As String, prioridad As String) As frm_events
        ' The shared instance keeps earlier tests' text, so every label the window's tools read is
        ' set again and the comment box is emptied, since several tests write into TextBox1.
        Dim ev = Formas.frm_events
        ev.Label2.Text = cuenta
        ev.Label3.Text = "CLIENTE " & cuenta
        ev.Label5.Text = num_part
        ev.Label6.Text = "CASA"
        ev.Label21.Text = prioridad
        ev.TextBox1.Text = ""
        Return ev
    End Function

    ''' <summary>The reminders table, as the program creates it (Frmmon.recordatorio_rec).</summary>
    Private Shared Sub Recordatorio(cuenta As String, desde As Date, hasta As Date, mensaje As String)
        ' Created only when absent, so repeated calls just add rows; the dates are kept as
        ' dd/MM/yyyy text.
        Sql("CREATE TABLE if not exists recordatorio (cuenta_mst  VARCHAR(255)  NULL,nom_cuenta  VARCHAR(255)  NULL,fecha_ini  VARCHAR(255)  NULL,indice  serial,fecha_fin  VARCHAR(255)  NULL,mensaje  TEXT  NULL)")
        ' #3/1/2024# is March 1, formatted "01/03/2024", which is the first column the reminders
        ' list is expected to show.
        Sql("insert into recordatorio (cuenta_mst, nom_cuenta, fecha_ini, fecha_fin, mensaje) values (?,?,?,?,?)", cuenta, "CLIENTE " & cuenta, Format(desde, "dd/MM/yyyy"), Format(hasta, "dd/MM/yyyy"), mensaje)
    End Sub

    ''' <summary>
    ''' Gives ContextMenuStrip1_ItemClicked a clicked item with the menu text, "Marcar" or
    ''' "Registrar", without showing the menu.
    ''' </summary>
    Private Shared Function Clic(texto As String) As ToolStripItemClickedEventArgs
        Return New ToolStripItemClickedEventArgs(New ToolStripMenuItem(texto))
    End Function

    ' ---- Job 1: the event window's tools ----

    <Fact>
    Public Sub TeclasDelEventoAbrenHistoriaZonaUsuariosHorariosYFotos()
        Const c = "6001"
        ' With the archive database gone, F2 has only temporales to read, which is the case the
        ' first assertion checks.
        Sql("drop database if exists hst_tellatra")
        Temporal(c, "001", "3", "E130", "ROBO")
        ' Before any event is archived there is no archive database; the pending event still shows.
        Dim ev = Evento(c, "001", "3")
        ' The history window is expected to show only the pending event, as one row after its
        ' "name: caption" line.
        Assert.Equal({"frm_dat_ev: HISTORIA - CUENTA : 6001 - CLIENTE 6001 PARTICION: 001 - CASA", "05/03/2024|10:00:00|E130|ROBO|EVENTO E130||2|1"},
                     Abre(Sub() LlamarPrivado(ev, "frm_events_KeyDown", ev, New KeyEventArgs(Keys.F2))))
        ' Puts a closed R401 event of 04/03/2024 into the account's archive, so the next F2 shows
        ' it after the pending event.
        hist_dat(c, "001", "R401", "CIERRE", "3", "CIERRE USUARIO 1", "CLIENTE 6001", "CASA", "09:00:00", "04/03/2024", "cerrado", "1", "2", "Sin Clasificar", Nothing)
        Sql("insert into zonas (cuenta_mst, num_part, zona, descripcion) values (?,?,?,?)", c, "001", "1", "PUERTA")
        Sql("insert into usuarios (cuenta_mst, num_part, usr, nombre, telefono1) values (?,?,?,?,?)", c, "001", "1", "ANA", "555")
        Sql("insert into usuarios (cuenta_mst, num_part, usr, telefono1) values (?,?,?,?)", c, "001", "2", "556")
        Sql("insert into horario (cuenta_mst, num_part, lun_ap1, lun_ci1, vie_ap1, activo1) values (?,?,?,?,?,?)", c, "001", "08:00", "18:00", "09:00", "True")
        Dim vistas As New List(Of String)
        ' The keys open, in order, history, zoning, users, schedules and images; each window's
        ' notes are appended in that order, which the expected list follows.
        For Each k In {Keys.F2, Keys.F3, Keys.F6, Keys.F7, Keys.F9}
            vistas.AddRange(Abre(Sub() LlamarPrivado(ev, "frm_events_KeyDown", ev, New KeyEventArgs(k))))
        Next
        ' User 2 has no name, so its second column is empty; the one horario row fills four rows,
        ' with lun_ap1 08:00, vie_ap1 09:00 and activo1 True in the first and lun_ci1 18:00 in the
        ' second.
        Assert.Equal({"frm_dat_ev: HISTORIA - CUENTA : 6001 - CLIENTE 6001 PARTICION: 001 - CASA",
                      "05/03/2024|10:00:00|E130|ROBO|EVENTO E130||2|1",
                      "04/03/2024|09:00:00|R401|CIERRE|CIERRE USUARIO 1|cerrado|2|1",
                      "frm_dat_ev: ZONIFICACION - CUENTA : 6001 - CLIENTE 6001 PARTICION: 001 - CASA",
                      "1|PUERTA",
                      "frm_dat_ev: USUARIOS - CUENTA : 6001 - CLIENTE 6001 PARTICION: 001 - CASA",
                      "1|ANA|||555||||", "2||||556||||",
                      "frm_dat_ev: HORARIOS - CUENTA : 6001 - CLIENTE 6001 PARTICION: 001 - CASA",
                      "HORARIO 1: |08:00||||09:00|||True", "|18:00||||||", "HORARIO 2:|||||||", " |||||||",
                      "frm_img: Imágenes"}, vistas)
    End Sub

    ''' <summary>
    ''' Each of the four buttons opens one window; the tracing button is checked apart because its
    ''' window saves data instead of only showing it.
    ''' </summary>
    <Fact>
    Public Sub BotonesDelEventoMuestranRecordatoriosParticionesProcedimientoYEmergenciasYGuardanElSeguimiento()
        Const c = "6002"
        Recordatorio(c, #3/1/2024#, #3/31/2024#, "LLAVES EN PORTERIA")
        Sql("insert into apertura (cuenta_mst, num_part, particion, apertura) values (?,?,?,?)", c, "001", "CASA", "1")
        Sql("insert into cierre (cuenta_mst, num_part, particion, cierre) values (?,?,?,?)", c, "002", "BODEGA", "1")
        Sql("insert into emergentes (cuenta_mst, numero, nombre, relacion, prioridad) values (?,?,?,?,?)", c, "0991112223", "JUAN", "HIJO", "1")
        Dim ev = Evento(c, "001", "3")
        ' Sets the text that Button14's procedure window is expected to show.
        ev.carga_procedimiento("LLAMAR AL CLIENTE Y A LA POLICIA")
        Dim vistas As New List(Of String)
        For Each b In {"Button9_Click", "Button12_Click", "Button14_Click", "Button17_Click"}
            vistas.AddRange(Abre(Sub() LlamarPrivado(ev, b, Nothing, EventArgs.Empty)))
        Next
        ' apertura "1" on partition 001 is expected as "Abierta" and cierre "1" on 002 as
        ' "Cerrada".
        Assert.Equal({"frm_dat_ev: RECORDATORIOS - CUENTA : 6002 - CLIENTE 6002",
                      "01/03/2024|31/03/2024|LLAVES EN PORTERIA",
                      "frm_dat_ev: ESTADO DE PARTICIONES - CUENTA : 6002 - CLIENTE 6002 PARTICION: 001 - CASA",
                      "001|CASA|Abierta", "002|BODEGA|Cerrada",
                      "Frm_procedimiento_evt: Procedimiento", "LLAMAR AL CLIENTE Y A LA POLICIA",
                      "frm_dat_ev: NUMEROS DE EMERGENCIA - CUENTA : 6002 - CLIENTE 6002",
                      "0991112223|JUAN|HIJO|1|"}, vistas)
        Dim cuenta = ""
        Using d As New Dialogos
            ' Button15 opens frm_seguimiento modally; the handler reads its account label, types a
            ' note and clicks its save button before closing it, so the row can be read back
            ' below.
            d.AlAbrir = Sub(f As Form)
                            Dim s = CType(f, frm_seguimiento)
                            cuenta = s.Label10.Text
                            s.TextBox1.Text = "SE LLAMO AL CLIENTE"
                            LlamarPrivado(s, "Button1_Click", Nothing, EventArgs.Empty)
                            s.Close()
                        End Sub
            LlamarPrivado(ev, "Button15_Click", Nothing, EventArgs.Empty)
        End Using
        Assert.Equal(c, cuenta)
        ' Shows the save button wrote the typed note to seguimiento under the event's account.
        Assert.Equal("SE LLAMO AL CLIENTE", Valor("select detalle from seguimiento where cuenta_mst = ?", c))
    End Sub

    <Fact>
    Public Sub AlAbrirElEventoSeMuestranSuProcedimientoYElRecordatorioDeHoy()
        Const c = "6003"
        ' A range from yesterday to tomorrow is current whatever day the test runs.
        Recordatorio(c, Today.AddDays(-1), Today.AddDays(1), "PERRO SUELTO")
        Dim m = Formas.Frmmon
        ' Readies the reminder for the account; the event window, once shown, opens it along with
        ' the procedure.
        LlamarPrivado(m, "recordatorios", c, "CLIENTE 6003")
        Dim ev = Evento(c, "001", "1")
        ev.carga_procedimiento("VERIFICAR CAMARAS")
        Dim vistas As New List(Of String)
        Try
            Using d As New Dialogos
                d.AlAbrir = Sub(f As Form)
                                vistas.Add(f.Name & ": " & f.Text)
                                vistas.AddRange(Dialogos.Todos(f).OfType(Of TextBox)().Select(Function(t) t.Text.Trim()))
                                f.Close()
                            End Sub
                ' Show is not modal and returns at once; the loop below pumps messages for two
                ' seconds so the windows the event window opens are shown and the 50 ms timer can
                ' close them.
                ev.Show()
                Dim fin = Now.AddSeconds(2)
                Do While Now < fin
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                Loop
            End Using
        Finally
            ev.Close()
            ' frm_rec is reset so later tests that show the event window do not get this reminder.
            m.frm_rec = 0
        End Try
        ' Texts were trimmed in the handler; the reminder text puts start and end dates on one
        ' line and the message on the next.
        Assert.Equal({"Frm_procedimiento_evt: Procedimiento", "VERIFICAR CAMARAS",
                      "Frm_Recordatorios1: Recordatorio CLIENTE 6003",
                      "Fecha Inicio : " & Format(Today.AddDays(-1), "dd/MM/yyyy") & "      -   Fecha Fin : " & Format(Today.AddDays(1), "dd/MM/yyyy") & vbCrLf & " Mensaje : PERRO SUELTO"}, vistas)
    End Sub

    <Fact>
    Public Sub SoloSeAvisanLosRecordatoriosVigentesHoy()
        ' Of the five reminders, only "HOY UNO" (today to today) and "HOY DOS" (three days before
        ' to three after) cover today; the expired, future and other-account ones must not show.
        Recordatorio("6011", Today, Today, "HOY UNO")
        Recordatorio("6011", Today.AddDays(-10), Today.AddDays(-1), "VENCIDO")
        Recordatorio("6011", Today.AddDays(1), Today.AddDays(5), "FUTURO")
        Recordatorio("6011", Today.AddDays(-3), Today.AddDays(3), "HOY DOS")
        Recordatorio("6012", Today.AddDays(2), Today.AddDays(3), "MAS ADELANTE")
        Dim m = Formas.Frmmon
        Try
            LlamarPrivado(m, "recordatorios", "6011", "CLIENTE 6011")
            Dim texto = Formas.Frm_Recordatorios1.TextBox1.Text
            ' frm_rec becomes 1 when the account has at least one current reminder.
            Assert.Equal(1, m.frm_rec)
            Assert.Contains("HOY UNO", texto)
            Assert.Contains("HOY DOS", texto)
            Assert.DoesNotContain("VENCIDO", texto)
            Assert.DoesNotContain("FUTURO", texto)
            ' An account whose reminders are not for today leaves nothing of the previous one.
            LlamarPrivado(m, "recordatorios", "6012", "CLIENTE 6012")
            ' Account 6012 has only a future reminder, so frm_rec returns to 0 instead of keeping
            ' 6011's value.
            Assert.Equal(0, m.frm_rec)
        Finally
            m.frm_rec = 0
        End Try
    End Sub

    ' ---- Job 2: links ----

    <Fact>
    Public Sub EnlacesAtiendeJuntosLosEventosMarcadosDeLaCuenta()
        Const c = "6004"
        ' The attend step below runs with clacifi_obl empty, and the archived classification is
        ' then expected to be "Sin Clasificar".
        Sql("delete from clacifi_obl")
        ' Dropping the archive table leaves the reads below only this test's rows.
        Sql("drop table if exists hst_tellatra.t_6004historia")
        Dim a = Temporal(c, "001", "3", "E130", "ROBO")
        Dim b = Temporal(c, "001", "4", "E131", "ROBO")
        Dim ev = Evento(c, "001", "3")
        ev.TextBox1.Text = "ENLAZADOS POR EL OPERADOR"
        Dim lista As New List(Of String)
        Dim atendidos As Object = Nothing
        Using d As New Dialogos
            d.AlAbrir = Sub(f As Form)
                            Dim en = CType(f, Frm_enlace)
                            lista.AddRange(Filas(en.ListView1))
                            ' Only the first row, event a, is checked, so b must stay pending.
                            en.ListView1.Items(0).Checked = True
                            atendidos = LlamarPrivado(en, "atender_marcados")
                            en.Close()
                        End Sub
            LlamarPrivado(ev, "Button11_Click", Nothing, EventArgs.Empty)
        End Using
        ' Rows are hour, code, type, description, indice and account, in insertion order.
        Assert.Equal({"10:00:00|E130|ROBO|EVENTO E130|" & a & "|6004", "10:00:00|E131|ROBO|EVENTO E131|" & b & "|6004"}, lista)
        Assert.True(CBool(atendidos))
        ' Only b is left in temporales, so the unchecked event was not attended.
        Assert.Equal(b, Valor("select group_concat(indice) from temporales where cuenta_mst = ?", c))
        Assert.Equal("E130|3|Sin Clasificar", Valor("select concat_ws('|', codigo, prioridad, clacificar) from hst_tellatra.t_6004historia"))
        ' The archived comment ends with "Atención del Evento!!!", a line break, then the
        ' operator's text from the event window.
        Assert.EndsWith("Atención del Evento!!!" & vbCrLf & "ENLAZADOS POR EL OPERADOR", Valor("select comentario from hst_tellatra.t_6004historia"))
    End Sub

    <Fact>
    Public Sub EnlazarTodoPasaALaHistoriaLosDemasEventosDeLaCuentaYParticion()
        Const c = "6005"
        Sql("drop table if exists hst_tellatra.t_6005historia")
        Temporal(c, "001", "3", "E130", "ROBO")
        Temporal(c, "001", "9", "E132", "ROBO")
        Temporal(c, "002", "3", "E133", "ROBO")
        Dim ev = Evento(c, "001", "3")
        ev.Button13.Enabled = True
        Dim m As New List(Of String)
        ' TextBox1 is still empty from Evento, so the first click is expected only to raise
        ' "Ingrese un Comentario".
        Abre(Sub() LlamarPrivado(ev, "Button13_Click", Nothing, EventArgs.Empty), m)
        Assert.Equal({"Ingrese un Comentario"}, m)
        ev.TextBox1.Text = "APERTURA ENLAZADA"
        LlamarPrivado(ev, "Button13_Click", Nothing, EventArgs.Empty)
        ' The event left pending (priority 9) and the other partition's stay in the queue.
        Assert.Equal("0019,0023", Valor("select group_concat(concat(num_part, prioridad) order by indice) from temporales where cuenta_mst = ?", c))
        Assert.Equal("E130", Valor("select group_concat(codigo) from hst_tellatra.t_6005historia"))
        Assert.Contains("Registro Automático del Evento por Enlace Apertura", Valor("select comentario from hst_tellatra.t_6005historia"))
    End Sub

    <Fact>
    Public Sub ProcesarTodoDelFiltroEnlazaLosEventosDelTipoFiltrado()
        Sql("drop table if exists hst_tellatra.t_6014historia")
        Sql("insert into tipos (nombre) values (?)", "ASALTO6")
        Dim e1 = Temporal("6013", "001", "3", "E122", "ASALTO6")
        Dim e2 = Temporal("6014", "001", "9", "E122", "ASALTO6")
        Temporal("6014", "001", "3", "E130", "ROBO")
        Dim m = Formas.Frmmon
        ' The station label is saved to be restored, then set to "0", the station Temporal gives
        ' each event.
        Dim estacion = m.Label12.Text
        Dim lista As New List(Of String)
        Try
            m.Label12.Text = "0"
            ' Button4 opens the filter panel and Button5 applies the type typed into ComboBox1,
            ' which sets filtrar_evento.
            LlamarPrivado(m, "Button4_Click", Nothing, EventArgs.Empty)
            m.ComboBox1.Text = "ASALTO6"
            LlamarPrivado(m, "Button5_Click", Nothing, EventArgs.Empty)
            m.CheckBox1.Checked = True
            Using d As New Dialogos
                d.AlAbrir = Sub(f As Form)
                                Dim en = CType(f, Frm_enlace)
                                lista.AddRange(Filas(en.ListView1))
                                ' Every listed event is marked, then attended, before the window
                                ' closes.
                                LlamarPrivado(en, "MarcarTodoToolStripMenuItem_Click", Nothing, EventArgs.Empty)
                                LlamarPrivado(en, "atender_marcados")
                                en.Close()
                            End Sub
                LlamarPrivado(m, "Button6_Click", Nothing, EventArgs.Empty)
            End Using
        Finally
            m.Label12.Text = estacion
            m.CheckBox1.Checked = False
            ' filtrar_evento is module state, so it is cleared here or the next test's lists would
            ' still be filtered.
            filtrar_evento = ""
        End Try
        ' Both ASALTO6 events are listed, including the priority 9 one, while the ROBO event of
        ' account 6014 is not.
        Assert.Equal({"10:00:00|E122|ASALTO6|EVENTO E122|" & e1 & "|6013", "10:00:00|E122|ASALTO6|EVENTO E122|" & e2 & "|6014"}, lista)
        ' Only E130 is left of the two accounts' events, so both filtered events were archived.
        Assert.Equal("E130", Valor("select group_concat(codigo) from temporales where cuenta_mst in (?, ?)", "6013", "6014"))
        Assert.Contains("por filtrado", Valor("select comentario from hst_tellatra.t_6014historia where codigo = ?", "E122"))
    End Sub

    <Fact>
    Public Sub EnlacesListaLosPendientesSoloConLaCasillaYPideComentarioEnPrioridadUnoYDos()
        Const c = "6015"
        Sql("drop table if exists hst_tellatra.t_6015historia")
        Dim p1 = Temporal(c, "001", "1", "E120", "PANICO")
        Dim p9 = Temporal(c, "001", "9", "E130", "ROBO", "2")
        Dim en = Formas.Frm_enlace
        en.enlaces_cta(c, "CLIENTE 6015", "001", "CASA", False, "FALSA ALARMA", "")
        ' Column 4 of each row is the indice; with the fifth argument False only the priority 1
        ' event is listed.
        Assert.Equal({p1}, Filas(en.ListView1).Select(Function(f) f.Split("|"c)(4)))
        en.enlaces_cta(c, "CLIENTE 6015", "001", "CASA", True, "FALSA ALARMA", "")
        ' With it True, the priority 9 event left pending is listed too.
        Assert.Equal({p1, p9}, Filas(en.ListView1).Select(Function(f) f.Split("|"c)(4)))
        ' Priority 1, or 2 kept in com for one left pending, needs a comment; nothing is written without it.
        For Each item As ListViewItem In en.ListView1.Items
            item.Checked = True
        Next
        Dim m As New List(Of String)
        Dim atendidos As Object = Nothing
        ' Both marked, no comment given: attending is expected to fail, raise only "Ingrese un
        ' Comentario" and leave both rows in temporales.
        Abre(Sub() atendidos = LlamarPrivado(en, "atender_marcados"), m)
        Assert.False(CBool(atendidos))
        Assert.Equal({"Ingrese un Comentario"}, m)
        Assert.Equal("2", Valor("select count(*) from temporales where cuenta_mst = ?", c))
        ' With the comment, an event attended meanwhile by another station is skipped, the rest attended
        ' with the priority kept in com.
        en.enlaces_cta(c, "CLIENTE 6015", "001", "CASA", True, "FALSA ALARMA", "REVISADO")
        For Each item As ListViewItem In en.ListView1.Items
            item.Checked = True
        Next
        ' Removing p1 behind the window's back stands for another station attending it first;
        ' attending must still succeed.
        Sql("delete from temporales where indice = ?", p1)
        Assert.True(CBool(LlamarPrivado(en, "atender_marcados")))
        en.Close()
        Assert.Equal("0", Valor("select count(*) from temporales where cuenta_mst = ?", c))
        ' Only E130 reaches the archive, with priority "2" taken from com and "FALSA ALARMA" as
        ' its classification.
        Assert.Equal("E130|2|FALSA ALARMA", Valor("select group_concat(concat_ws('|', codigo, prioridad, clacificar)) from hst_tellatra.t_6015historia"))
    End Sub

    ' ---- Job 3: account information ----

    <Fact>
    Public Sub InformacionDeCuentaF9LlenaCadaOpcionYGuardaElTiempoDeCierre()
        Const c = "6007"
        ' The station column takes var_estacion, or "" when it is Nothing.
        Sql("insert into cliente (cuenta, nombre, direccion, estacion) values (?,?,?,?)", c, "CLIENTE 6007", "AV. CENTRAL", If(var_estacion, ""))
        Sql("insert into particiones (cuenta_mst, num_part, particion, telefono1) values (?,?,?,?)", c, "001", "CASA", "042222222")
        Sql("insert into horario (cuenta_mst, num_part, lun_ap1) values (?,?,?)", c, "001", "07:00")
        Sql("insert into zonas (cuenta_mst, num_part, zona, descripcion) values (?,?,?,?)", c, "001", "3", "VENTANA")
        Sql("insert into usuarios (cuenta_mst, num_part, usr, nombre) values (?,?,?,?)", c, "001", "4", "EVA")
        Sql("insert into seguimiento (cuenta_mst, fecha, hora, detalle) values (?,?,?,?)", c, "01/03/2024", "10:00:00", "VISITA TECNICA")
        Sql("insert into panel (cuenta_mst, marca, modelo) values (?,?,?)", c, "MARCA6", "MODELO6")
        Sql("insert into emergentes (cuenta_mst, numero, nombre) values (?,?,?)", c, "911", "POLICIA")
        Sql("insert into camaraIP (cuenta_mst, area, zona) values (?,?,?)", c, "PATIO", "3")
        Recordatorio(c, #3/1/2024#, #3/2/2024#, "PINTORES")
        Sql("drop table if exists hst_tellatra.t_6007historia")
        ' The archived closing event is the row option1 is expected to list.
        hist_dat(c, "001", "R401", "CIERRE", "3", "CIERRE", "CLIENTE 6007", "CASA", "09:00:00", "04/03/2024", "", "1", "2", "", Nothing)
        Dim vistas As New Dictionary(Of String, List(Of String))
        Using d As New Dialogos
            d.AlAbrir = Sub(f As Form)
                            Dim h = TryCast(f, frm_hist)
                            If h Is Nothing Then Exit Sub
                            ' The combo text takes the "name - account" form, and the first list
                            ' item is selected and focused before any option is clicked.
                            h.ComboBox1.Text = "CLIENTE 6007 - 6007"
                            h.ListView1.Items(0).Selected = True
                            h.ListView1.Items(0).Focused = True
                            ' Each option's click goes through a nested Abre; its snapshot of open
                            ' modal windows keeps frm_hist from being closed. Item (1) of each
                            ' result is the first row after the "name: caption" line.
                            For Each o In {"option1", "option2", "option3", "option4", "RadioButton1", "RadioButton2", "RadioButton3", "RadioButton4", "RadioButton5", "RadioButton6"}
                                vistas(o) = Abre(Sub() LlamarPrivado(h, o & "_Click", Nothing, EventArgs.Empty))
                            Next
                            ' Today at 21:30 is set before Button1 saves the closing time checked
                            ' at the end of the test.
                            h.DateTimePicker1.Value = Today.AddHours(21.5)
                            LlamarPrivado(h, "Button1_Click", Nothing, EventArgs.Empty)
                            h.Close()
                        End Sub
            LlamarPrivado(Formas.Frmmon, "Frmmon_KeyDown", Formas.Frmmon, New KeyEventArgs(Keys.F9))
        End Using
        Assert.Equal("04/03/2024|09:00:00|R401|CIERRE|CIERRE||2|1", vistas("option1")(1))
        Assert.Equal("3|VENTANA", vistas("option2")(1))
        Assert.StartsWith("4|EVA", vistas("option3")(1))
        Assert.Equal("HORARIO 1: |07:00||||||", vistas("option4")(1))
        ' The camera id is read back from the table because the database assigns it.
        Assert.Equal({"Frm_lst_IP: Listado de Cámaras IP", Valor("select id from camaraIP where cuenta_mst = ?", c) & "|PATIO|3"}, vistas("RadioButton1"))
        Assert.Equal("01/03/2024|02/03/2024|PINTORES", vistas("RadioButton2")(1))
        ' Only entries holding "|" are kept, dropping the caption line and text-box text.
        Assert.Equal({"DIRECCION: |AV. CENTRAL", "Teléfono 1:|042222222"}, vistas("RadioButton3").Where(Function(v) v.Contains("|")))
        Assert.Equal("01/03/2024|10:00:00|VISITA TECNICA", vistas("RadioButton4")(1))
        Assert.Equal({"frm_dat_ev: DATOS DE PANEL - CUENTA : 6007 - CLIENTE 6007", "MARCA6|MODELO6|||||||"}, vistas("RadioButton5"))
        Assert.Equal("911|POLICIA|||", vistas("RadioButton6")(1))
        ' Weekday with vbMonday gives 1 for Monday up to 7 for Sunday; on a Wednesday, 3 minus 1
        ' picks "mie", so the ret_cie_mie column is read.
        Dim dia = {"lun", "mar", "mie", "jue", "vie", "sab", "dom"}(Weekday(Now, vbMonday) - 1)
        ' Expected value is the active flag and the full date with 21:30:00.
        Assert.Equal("True " & Format(Today.AddHours(21.5), "dd/MM/yyyy HH:mm:ss"), Valor("select concat(ret_cie_activo, ' ', ret_cie_" & dia & ") from horario where cuenta_mst = ?", c))
    End Sub

    ' ---- Job 4: search of alarm delegates ----

    <Fact>
    Public Sub BuscarDelegadosMuestraLosUsuariosDeLaCuenta()
        Sql("insert into usuarios (cuenta_mst, nom_cuenta, num_part, particion, usr, nombre, clave) values (?,?,?,?,?,?,?)", "6008", "CLIENTE 6008", "001", "CASA", "1", "ANA", "1111")
        Sql("insert into usuarios (cuenta_mst, nom_cuenta, num_part, particion, usr, nombre, clave) values (?,?,?,?,?,?,?)", "6008", "CLIENTE 6008", "002", "BODEGA", "2", "LUIS", "2222")
        Dim vistas As New List(Of String)
        Using d As New Dialogos
            d.AlAbrir = Sub(f As Form)
                            Dim b = CType(f, frm_bscUsr)
                            b.TextBox1.Text = "6008"
                            ' Button1 finds the first delegate of the account and Button2 moves to
                            ' the next; Label15 counts position over total, "1 / 2" then "2 / 2".
                            LlamarPrivado(b, "Button1_Click", Nothing, EventArgs.Empty)
                            vistas.Add(String.Join("|", b.Label4.Text, b.Label5.Text, b.Label8.Text, b.Label9.Text, b.Label12.Text, b.Label13.Text, b.Label15.Text))
                            LlamarPrivado(b, "Button2_Click", Nothing, EventArgs.Empty)
                            vistas.Add(String.Join("|", b.Label8.Text, b.Label12.Text, b.Label13.Text, b.Label15.Text))
                            b.Close()
                        End Sub
            LlamarPrivado(Formas.Frmmon, "BuscarUsuariosToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        End Using
        Assert.Equal({"6008|CLIENTE 6008|001|CASA|1|ANA|1 / 2", "002|2|LUIS|2 / 2"}, vistas)
    End Sub

    <Fact>
    Public Sub BuscarDelegadosUsaCadaCriterioDadoYAvisaSinCriterioOSinCoincidencias()
        Sql("insert into usuarios (cuenta_mst, num_part, usr, nombre, clave) values (?,?,?,?,?)", "6016", "001", "1", "RITA", "7777")
        Sql("insert into usuarios (cuenta_mst, num_part, usr, nombre, clave) values (?,?,?,?,?)", "6016", "001", "2", "OMAR", "8888")
        Sql("insert into usuarios (cuenta_mst, num_part, usr, nombre, clave) values (?,?,?,?,?)", "6016", "002", "2", "PAZ", "8888")
        Dim b = Formas.frm_bscUsr
        Dim m As New List(Of String)
        ' Fills the four search boxes, runs the search with MsgBox texts going to m, and returns
        ' name and counter.
        Dim buscar = Function(cuenta As String, part As String, usr As String, clave As String) As String
                         b.TextBox1.Text = cuenta : b.TextBox2.Text = part : b.TextBox3.Text = usr : b.TextBox4.Text = clave
                         Abre(Sub() LlamarPrivado(b, "Button1_Click", Nothing, EventArgs.Empty), m)
                         Return b.Label13.Text & " " & b.Label15.Text
                     End Function
        ' Account, partition and user narrow to OMAR alone; key 8888 alone finds two, OMAR first;
        ' partition 002 with user 2 and key 8888 finds PAZ.
        Assert.Equal("OMAR 1 / 1", buscar("6016", "001", "2", ""))
        Assert.Equal("OMAR 1 / 2", buscar("6016", "", "", "8888"))
        Assert.Equal("PAZ 1 / 1", buscar("", "002", "2", "8888"))
        Assert.Empty(m)
        ' With no criteria, and with a partition the account lacks, both labels are expected to
        ' end up blank and one message each to be raised.
        Assert.Equal(" ", buscar("", "", "", ""))
        Assert.Equal(" ", buscar("6016", "003", "", ""))
        Assert.Equal({"Ingrese un Criterio de Búsqueda", "No se Encontraron Delegados"}, m)
        b.Close()
    End Sub

    ' ---- Job 5: the console's event filters ----

    <Fact>
    Public Sub PanelesDeFiltroRestringenYOmitenTiposEnLaLista()
        Sql("insert into tipos (nombre) values (?)", "ROBO6")
        Sql("insert into tipos (nombre) values (?)", "FUEGO6")
        Dim robo = Temporal("6006", "001", "3", "E130", "ROBO6")
        Dim fuego = Temporal("6006", "001", "3", "E110", "FUEGO6")
        Dim m = Formas.Frmmon
        ' Column 9 of each console row is the indice.
        Dim indices = Function() Filas(m.ListView1).Select(Function(f) f.Split("|"c)(9)).ToList()
        Try
            ' Omit panel (Button8): the chosen type leaves the list.
            LlamarPrivado(m, "Button8_Click", Nothing, EventArgs.Empty)
            ' Button8 opened the omit panel; FUEGO6 is selected in its list, then the selection
            ' handler is called by hand.
            Dim it = m.ListView2.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "FUEGO6")
            it.Selected = True
            it.Focused = True
            LlamarPrivado(m, "ListView2_SelectedIndexChanged", Nothing, EventArgs.Empty)
            ' The console list is rebuilt for station "0" so the omit setting takes effect.
            delegates_agrega_lv.agrega_lv.agrega_lv.apendtext(m, m.ListView1, "0", 1)
            Assert.Contains(robo, indices())
            Assert.DoesNotContain(fuego, indices())
            ' The omit setting is cleared before the filter check, so only the filter decides what
            ' is listed.
            omitir_evento = ""
            ' Filter panel (Button4, Button5): only the chosen type is listed.
            LlamarPrivado(m, "Button4_Click", Nothing, EventArgs.Empty)
            Assert.Contains("ROBO6", m.ComboBox1.Items.Cast(Of String)())
            m.ComboBox1.Text = "ROBO6"
            LlamarPrivado(m, "Button5_Click", Nothing, EventArgs.Empty)
            delegates_agrega_lv.agrega_lv.agrega_lv.apendtext(m, m.ListView1, "0", 1)
            Assert.Equal({robo}, indices())
        Finally
            filtrar_evento = ""
            omitir_evento = ""
        End Try
    End Sub

    ' ---- Job 6: dialing ----

    <Fact>
    Public Sub ClicEnLosTelefonosDeLaParticionLosMarca()
        ' Each test gets a fresh empty file; the test expects each dialed number written there as
        ' one line.
        Dim log = IO.Path.GetTempFileName()
        Environment.SetEnvironmentVariable("JUSTPHONE_LOG", log)
        Dim ev = Evento("6009", "001", "3")
        ev.Label14.Text = "042345671"
        ev.Label15.Text = "042345672"
        ev.Label16.Text = "042345673"
        For Each l In {"Label14_Click", "Label15_Click", "Label16_Click"}
            LlamarPrivado(ev, l, Nothing, EventArgs.Empty)
        Next
        ' One line per label click, in click order.
        Assert.Equal({"042345671", "042345672", "042345673"}, IO.File.ReadAllLines(log))
    End Sub

    <Fact>
    Public Sub MarcarYRegistrarAnotanHoraNumeroYNombreEnElEventoOEnElSeguimientoYMarcarLlamaAlUsuario()
        Dim log = IO.Path.GetTempFileName()
        Environment.SetEnvironmentVariable("JUSTPHONE_LOG", log)
        Sql("insert into emergentes (cuenta_mst, numero, nombre, prioridad) values (?,?,?,?)", "6010", "0997654321", "BOMBEROS", "1")
        ' Time, number, name and the fixed text, one per line.
        Dim linea = "^\d\d:\d\d:\d\d - 0997654321 - BOMBEROS - NUMBERO MARCADO$"
        ' Selects the first emergency number, dials it, then records it; both steps add a comment
        ' line, so two lines are expected, but only Marcar dials.
        Dim usar = Sub(f As Form)
                       Dim de = CType(f, frm_dat_ev)
                       Try
                           de.ListView1.Items(0).Selected = True
                           de.ListView1.Items(0).Focused = True
                           LlamarPrivado(de, "ContextMenuStrip1_ItemClicked", de.ContextMenuStrip1, Clic("Marcar"))
                           LlamarPrivado(de, "ContextMenuStrip1_ItemClicked", de.ContextMenuStrip1, Clic("Registrar"))
                       Finally
                           de.Close()
                       End Try
                   End Sub
        ' Emergency numbers of the event window (mode 3): the lines go to its comment.
        Dim ev = Evento("6010", "001", "3")
        Using d As New Dialogos
            d.AlAbrir = usar
            LlamarPrivado(ev, "Button17_Click", Nothing, EventArgs.Empty)
        End Using
        ' Both line endings are accepted and empty entries dropped before counting.
        Dim lineas = ev.TextBox1.Text.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(2, lineas.Length)
        Assert.All(lineas, Sub(l) Assert.Matches(linea, l))
        ' From the tracing window (mode 4): the lines go to its note.
        Dim s = Formas.frm_seguimiento
        s.carga_seguimiento("6010", "CLIENTE 6010")
        s.Show()
        Try
            Using d As New Dialogos
                d.AlAbrir = usar
                LlamarPrivado(s, "Button2_Click", Nothing, EventArgs.Empty)
            End Using
            lineas = s.TextBox1.Text.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Assert.Equal(2, lineas.Length)
            Assert.All(lineas, Sub(l) Assert.Matches(linea, l))
        Finally
            s.Close()
        End Try
        ' The users list (F6, mode 1) dials the user's first phone.
        Sql("insert into usuarios (cuenta_mst, num_part, usr, nombre, telefono1) values (?,?,?,?,?)", "6010", "001", "1", "ANA", "0960000001")
        Using d As New Dialogos
            d.AlAbrir = Sub(f As Form)
                            Dim de = CType(f, frm_dat_ev)
                            Try
                                de.ListView1.Items(0).Selected = True
                                de.ListView1.Items(0).Focused = True
                                LlamarPrivado(de, "ContextMenuStrip1_ItemClicked", de.ContextMenuStrip1, Clic("Marcar"))
                            Finally
                                de.Close()
                            End Try
                        End Sub
            LlamarPrivado(ev, "frm_events_KeyDown", ev, New KeyEventArgs(Keys.F6))
        End Using
        ' Marcar dialed each time; Registrar only wrote the line.
        Assert.Equal({"0997654321", "0997654321", "0960000001"}, IO.File.ReadAllLines(log))
    End Sub

    <Fact>
    Public Sub SinJustPhoneLaLlamadaVaPorTapiQueAquiTerminaEnSuManejoDeErrores()
        Dim log = IO.Path.GetTempFileName()
        Environment.SetEnvironmentVariable("JUSTPHONE_LOG", log)
        Sql("insert into emergentes (cuenta_mst, numero, nombre, prioridad) values (?,?,?,?)", "6017", "0981111111", "VECINO", "1")
        Dim ev = Evento("6017", "001", "3")
        ev.Label14.Text = "042999999"
        Dim marcado As Object = Nothing
        ' telefono is module state, so the Finally restores it for later tests.
        telefono = False
        Try
            LlamarPrivado(ev, "Label14_Click", Nothing, EventArgs.Empty)
            Using d As New Dialogos
                d.AlAbrir = Sub(f As Form)
                                Dim de = CType(f, frm_dat_ev)
                                Try
                                    de.ListView1.Items(0).Selected = True
                                    de.ListView1.Items(0).Focused = True
                                    ' With telefono False, marcar_telef is expected to return
                                    ' False.
                                    marcado = LlamarPrivado(de, "marcar_telef", "0981111111", "Tellatra", "Tellatra", "Marcado Asistido por Operador")
                                    LlamarPrivado(de, "ContextMenuStrip1_ItemClicked", de.ContextMenuStrip1, Clic("Marcar"))
                                    LlamarPrivado(de, "ListView1_DoubleClick", Nothing, EventArgs.Empty)
                                Finally
                                    de.Close()
                                End Try
                            End Sub
                LlamarPrivado(ev, "Button17_Click", Nothing, EventArgs.Empty)
            End Using
        Finally
            telefono = True
        End Try
        ' Nothing was written to the log and the event's comment stayed empty, so no call was
        ' dialed or recorded.
        Assert.False(CBool(marcado))
        Assert.Empty(IO.File.ReadAllLines(log))
        Assert.Equal("", ev.TextBox1.Text)
    End Sub

End Class
