' Drives the monitoring program's server settings, login, console, live event list and event
' attending by calling its private handlers through reflection, against a database that the
' helpers seed with operators, accounts and rows in temporales. xUnit builds a new instance for
' each test, so Preparar runs before every test and Dispose stops whatever console that test
' opened: its threads, its shared recordsets and the default form instances. Modal dialogs go
' through a Dialogos instance. Its Respuestas queue answers input prompts, AlAbrir receives each
' modal form, and Mensajes holds the message texts the assertions compare. Entrar is the usual way
' into the console, and Esperar pumps the message loop so that the console's timers and worker
' threads can reach the list while a test waits.
Imports System.Reflection
Imports System.Drawing

''' <summary>
''' Server settings, login, the monitoring console, its live event list and attending an
''' event, driven through the program's own handlers. Operators 41-44, accounts 4001-4009,
''' station 44. The registration check in frmpass_Load stays in force: the tests begin behind it.
''' </summary>
Public Class ConsolaTests
    Implements IDisposable

    ''' <summary>
    ''' Flags for the private instance fields of Frmmon, meaning its worker threads and NotClose,
    ''' which Dispose reads and writes.
    ''' </summary>
    Private Const Privado As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>
    ''' The program's default form instances. They survive from one test to the next unless Dispose
    ''' clears their backing fields, so a form's text boxes and visibility can carry over between
    ''' tests.
    ''' </summary>
    Private Shared ReadOnly Property Formas As Tellatra.My.MyProject.MyForms
        Get
            Return Tellatra.My.MyProject.Forms
        End Get
    End Property

    Public Sub New()
        ' Runs before every test, because each test gets a new instance of this class.
        Preparar()
    End Sub

    ' ---- helpers ----

    ''' <summary>Operator n; permisos gives columns A b c d e f g h j as "T"/"F".</summary>
    Private Shared Sub Operador(n As String, clave As String, permisos As String)
        ' Any character other than "T" becomes "False". "FTFTTTTFF", for example, gives False,
        ' True, False, True, True, True, True, False, False for A through j. The string must have
        ' at least nine characters or v(8) throws.
        Dim v = permisos.Select(Function(c) If(c = "T"c, "True", "False")).ToArray()
        ' The old row is deleted first so that the operator has exactly the password and
        ' permissions of this call, whatever an earlier test left. The station column is always
        ' "0".
        Sql("delete from operador where indice = ?", n)
        Sql("insert into operador (indice, nombre, pasword, estacion, A, b, c, d, e, f, g, h, j) values (?,?,?,?,?,?,?,?,?,?,?,?,?)",
            n, "OPERADOR " & n, clave, "0", v(0), v(1), v(2), v(3), v(4), v(5), v(6), v(7), v(8))
    End Sub

    ''' <summary>
    ''' Presses frmpass.Button1 with the operator's number and password; the console's station
    ''' InputBox gets "44" and other modal forms go to otros. The console's threads start without
    ''' the test's execution context, which Dispose would otherwise abort them through.
    ''' </summary>
    Private Shared Sub Entrar(d As Dialogos, n As String, clave As String, Optional otros As Action(Of Form) = Nothing)
        ' Queued before the click, because the console asks for its station during login. "44" is
        ' also the station that Evento stamps on the events the console is expected to list.
        d.Respuestas.Enqueue("44")
        d.AlAbrir = otros
        ' The console opens these shared recordsets once per program run; a new run starts with them closed.
        If rst_est.State > 0 Then rst_est.Close()
        If rst_recordatorio2.State > 0 Then rst_recordatorio2.Close()
        Formas.frmpass.TextBox1.Text = n
        Formas.frmpass.TextBox2.Text = clave
        Using Threading.ExecutionContext.SuppressFlow()
            LlamarPrivado(Formas.frmpass, "Button1_Click", Nothing, EventArgs.Empty)
        End Using
    End Sub

    ''' <summary>
    ''' Checks the condition first, so one that already holds returns True at once. Otherwise it
    ''' pumps messages and sleeps 50 ms per round until the deadline: 10 seconds allow about 200
    ''' rounds. Called with a condition that never holds, it becomes a fixed pump of that many
    ''' seconds that returns False.
    ''' </summary>
    Private Shared Function Esperar(condicion As Func(Of Boolean), segundos As Integer) As Boolean
        Dim fin = Now.AddSeconds(segundos)
        Do Until condicion()
            If Now > fin Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Return True
    End Function

    ''' <summary>What the alarm receiver does: one row into tellatra.temporales. Returns its indice.</summary>
    Private Shared Function Evento(cuenta As String, prioridad As String, estacion As String, Optional tipo As String = "ALARMA", Optional estado As String = "") As String
        ' The date goes in as dd/MM/yyyy and the time as HH:mm:ss. The station number goes into
        ' the color column, and the listing tests show that an event stamped 45 is not listed for
        ' station 44. The code and description are fixed, so every event reads E130 ROBO ZONA (3).
        Sql("insert into temporales (fecha,hora,cuenta_mst,nom_cuenta,particion,num_part,tipo,prioridad,codigo,descripcion,color,receptor,linea,estado) values (?,?,?,?,?,?,?,?,?,?,?,?,?,?)",
            Format(Now, "dd/MM/yyyy"), Format(Now, "HH:mm:ss"), cuenta, "CLIENTE " & cuenta, "PRINCIPAL", "1", tipo, prioridad, "E130", "ROBO ZONA (3)", estacion, "1", "1", estado)
        ' Relies on the row just inserted having the largest indice for its account. The indice
        ' comes back as text, which is how the list's column 9 shows it.
        Return Valor("select max(indice) from temporales where cuenta_mst = ?", cuenta)
    End Function

    ''' <summary>A count on a table that the program may not have created yet (0 then).</summary>
    Private Shared Function Contar(texto As String, ParamArray valores() As Object) As Integer
        ' Any failure, such as a missing history table, counts as 0. A count taken before the
        ' program first writes there therefore makes the later antes + 1 check expect exactly one
        ' row.
        Try
            Return CInt(Valor(texto, valores))
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Private Shared Function Fila(lv As ListView, indice As String) As ListViewItem
        ' Column 9 of each list row holds the event's indice. Nothing means the event is not
        ' listed, which is what the tests wait for when an event is added or removed.
        Return lv.Items.Cast(Of ListViewItem)().FirstOrDefault(Function(x) x.SubItems(9).Text = indice)
    End Function

    Private Shared Sub Cuenta(cuenta As String)
        ' Each entry ends with its account column, so appending " = ?" gives, for example, "delete
        ' from cliente where cuenta = ?". Pending, backup, schedule and user rows left by earlier
        ' runs go too.
        For Each t In {"cliente where cuenta", "particiones where cuenta_mst", "temporales where cuenta_mst", "temporales_bkp where cuenta_mst", "horario where cuenta_mst", "usuarios where cuenta_mst"}
            Sql("delete from " & t & " = ?", cuenta)
        Next
        ' City CIUDAD4 ties the client to the ciudad row that the attend test inserts, and station
        ' 44 matches the console's station.
        Sql("insert into cliente (cuenta, nombre, direccion, ciudad, estacion) values (?,?,?,?,?)", cuenta, "CLIENTE " & cuenta, "CALLE " & cuenta, "CIUDAD4", "44")
        ' The phones 555-n and 556-n are the values the attend test expects frm_events to show.
        Sql("insert into particiones (cuenta_mst, nom_cuenta, num_part, particion, telefono1, telefono2) values (?,?,?,?,?,?)", cuenta, "CLIENTE " & cuenta, "1", "PRINCIPAL", "555-" & cuenta, "556-" & cuenta)
    End Sub

    ''' <summary>
    ''' Stops what a test's console started, so that the run can end: NotClose back to True, so
    ''' closing is not the Salir path (which ends the process); camera pop-ups off; the form closed,
    ''' after which its clock, list and pop-up loops only idle, as background threads. The list
    ''' cleaner starts a new thread every 2 s: aborted in its sleep it starts no other. The tracker
    ''' watchdog's Catch sleeps 60 s and starts another: Abort sends it from its loop into the Catch,
    ''' where Interrupt ends it (or, already in the Catch, Abort ends it). Then the shared
    ''' recordsets that Load opens without renewing them are closed, and the program's default form
    ''' instances are disposed: a form shown modally keeps an owner, and Mono may finalize an owned
    ''' form after its owner's font and fail.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        enable_monitoreo = False
        ' Copied to a list first, because closing a form removes it from OpenForms during the
        ' loop.
        For Each m In Application.OpenForms.OfType(Of Frmmon)().ToList()
            ' Reads one private Thread field of this console by name. A field that was never set
            ' gives Nothing.
            Dim hilo = Function(nombre As String) CType(GetType(Frmmon).GetField(nombre, Privado).GetValue(m), Threading.Thread)
            GetType(Frmmon).GetField("NotClose", Privado).SetValue(m, True)
            m.CheckBox2.Checked = False
            m.Close()
            For Each nombre In {"fecha_hora_thread", "thread_agrega_lv", "thread_pop_up"}
                ' Only threads that are still alive are touched. A background thread does not keep
                ' the process from exiting.
                If hilo(nombre) IsNot Nothing AndAlso hilo(nombre).IsAlive Then hilo(nombre).IsBackground = True
            Next
            ' The field is read again each round, because a cleaner aborted outside its sleep may
            ' already have stored its successor there. Five rounds of at most 3 s each bound the
            ' wait to about 15 s.
            For vuelta = 1 To 5
                Dim limpia = hilo("thread_elimina_lv")
                If limpia Is Nothing OrElse Not limpia.IsAlive Then Exit For
                limpia.Abort()
                limpia.Join(3000)
            Next
            Dim sms = hilo("thread_sms_msj")
            If sms IsNot Nothing AndAlso sms.IsAlive Then
                sms.Abort()
                ' The pause lets Abort move the thread into its Catch block before Interrupt wakes
                ' it from the 60 s sleep there.
                Threading.Thread.Sleep(300)
                If sms.IsAlive Then sms.Interrupt()
            End If
        Next
        If rst_est.State > 0 Then rst_est.Close()
        If rst_recordatorio2.State > 0 Then rst_recordatorio2.Close()
        Dim tipo = GetType(Tellatra.My.MyProject.MyForms)
        ' Only backing fields that already hold a form are touched, because reading the property
        ' itself would create a new instance. Setting a default-instance property to Nothing
        ' disposes that form.
        For Each campo In tipo.GetFields(BindingFlags.Public Or BindingFlags.Instance).Where(Function(c) c.Name.StartsWith("m_"))
            ' Substring(2) turns a field such as m_Frmmon into its property name, Frmmon.
            If campo.GetValue(Formas) IsNot Nothing Then tipo.GetProperty(campo.Name.Substring(2)).SetValue(Formas, Nothing)
        Next
    End Sub

    ' ---- first start and server settings ----

    <Fact>
    Public Sub PrimerArranqueCreaServComYFrmServerGuardaLaFila()
        ' A fresh folder under the temp path holds an empty tellatra folder with no server.dll, so
        ' base_dat takes the first-start path. The expected messages show that path: "No ha
        ' Habilitado el Servidor SQL", then Frm_server.
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "consola_" & Guid.NewGuid().ToString("N"))
        Dim antes = Environ("appdata")
        IO.Directory.CreateDirectory(IO.Path.Combine(carpeta, "tellatra"))
        Try
            ' Changes appdata for this process only, and Environ reads it back from there.
            Environment.SetEnvironmentVariable("appdata", carpeta)
            Using d As New Dialogos
                ' Fills Frm_server once it is shown modally. BeginInvoke posts the click so that
                ' it runs inside the dialog's own message loop, after ShowDialog has started.
                d.AlAbrir = Sub(f)
                                Dim s = DirectCast(f, Frm_server)
                                s.TextBox1.Text = "127.0.0.1"
                                s.TextBox2.Text = "tellatra"
                                s.TextBox3.Text = "tellatra"
                                ' DB_PORT comes from the environment when it is set, otherwise
                                ' 3306.
                                s.TextBox4.Text = If(Environ("DB_PORT"), "3306")
                                s.CheckBox1.Checked = True
                                s.BeginInvoke(Sub() LlamarPrivado(s, "Button1_Click", Nothing, EventArgs.Empty))
                            End Sub
                LlamarPrivado(New frmpass, "base_dat")
                Assert.Equal({"No ha Habilitado el Servidor SQL", "Datos Guardados"}, d.Mensajes)
            End Using
            ' The settings file is created under the redirected appdata folder.
            Assert.True(IO.File.Exists(IO.Path.Combine(carpeta, "tellatra", "server.dll")))
            Dim cn As New ADODB.Connection
            ' The server.dll file is opened as a Jet database, which is what base_dat writes.
            cn.Open("Provider = Microsoft.Jet.OLEDB.4.0; data source=" & carpeta & "\tellatra\server.dll")
            Dim rs = cn.Execute("select campo_srv, campo_usr, lenguaje, justphone from serv_com")
            ' The checked CheckBox1 is stored as justphone True, and the language defaults to
            ' Español.
            Assert.Equal("127.0.0.1|tellatra|Español|True", String.Join("|", rs.Fields(0).Value, rs.Fields(1).Value, rs.Fields(2).Value, rs.Fields(3).Value))
            cn.Close()
            ' The globals are loaded from the same row that was just saved.
            Assert.Equal("127.0.0.1", host_est)
            Assert.Equal("Español", idioma)
            Assert.True(telefono)
        Finally
            Environment.SetEnvironmentVariable("appdata", antes)
            ' Once appdata points back at the real settings, base_dat reloads them, so later tests
            ' talk to the real server again.
            LlamarPrivado(New frmpass, "base_dat")
            IO.Directory.Delete(carpeta, True)
        End Try
    End Sub

    <Fact>
    Public Sub FilaDelServidorVaciaOErradaDaLosMensajesDeFrmpass()
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "consola_" & Guid.NewGuid().ToString("N"))
        Dim antes = Environ("appdata")
        ' Kept because the login attempt below works with dbs, which the Finally puts back.
        Dim dbsAntes = dbs
        IO.Directory.CreateDirectory(IO.Path.Combine(carpeta, "tellatra"))
        Try
            Environment.SetEnvironmentVariable("appdata", carpeta)
            Dim cn = ArchivoDelServidor(carpeta & "\tellatra")
            ' A row with an empty user field, which base_dat rejects with its combined message.
            cn.Execute("insert into serv_com (campo_srv, campo_usr, campo_psw, campo_port) values ('127.0.0.1', '', 'x', '1')")
            Dim abiertos As New List(Of String)
            Using d As New Dialogos
                d.AlAbrir = Sub(f)
                                ' Records each modal form's name and closes it, so that nothing
                                ' blocks the test.
                                abiertos.Add(f.Name)
                                f.Close()
                            End Sub
                LlamarPrivado(New frmpass, "base_dat")
                Assert.Equal({"No ha Habilitado el Servidor SQL, campo Usuario y Contraseña"}, d.Mensajes)
                LlamarPrivado(Formas.frmpass, "ConfiguraciónToolStripMenuItem_Click", Nothing, EventArgs.Empty)
                ' One Frm_server comes from base_dat's incomplete row and the other from the menu
                ' item.
                Assert.Equal({"Frm_server", "Frm_server"}, abiertos)
                ' A full row with a port where no server answers: the login cannot open the database.
                cn.Execute("update serv_com set campo_usr = 'tellatra'")
                d.Mensajes.Clear()
                LlamarPrivado(New frmpass, "base_dat")
                ' With every field filled, base_dat accepts the row without a message.
                Assert.Empty(d.Mensajes)
                ' Cleared so that the login has to connect again, to port 1, where nothing
                ' answers.
                dbs = Nothing
                Formas.frmpass.TextBox1.Text = "41"
                Formas.frmpass.TextBox2.Text = "CLAVE41"
                LlamarPrivado(Formas.frmpass, "Button1_Click", Nothing, EventArgs.Empty)
                ' The failed connection gives one message, and the console never appears.
                Assert.Equal(1, d.Mensajes.Count)
                Assert.False(Formas.Frmmon.Visible)
            End Using
            cn.Close()
        Finally
            dbs = dbsAntes
            Environment.SetEnvironmentVariable("appdata", antes)
            LlamarPrivado(New frmpass, "base_dat")
            IO.Directory.Delete(carpeta, True)
        End Try
    End Sub

    ' ---- login ----

    <Fact>
    Public Sub IngresoCorrectoMuestraLaConsolaYRegistraInicioDeOperador()
        Operador("41", "CLAVE41", "TTTTTTTTF")
        ' The descripcion of an INOP row has the form "name - number". It is counted before the
        ' login because the table may not exist yet.
        Dim antes = Contar("select count(*) from hst_tellatra.t_0000historia where codigo = 'INOP' and descripcion = ?", "OPERADOR 41 - 41")
        Using d As New Dialogos
            Entrar(d, "41", "CLAVE41")
            Assert.Empty(d.Mensajes)
        End Using
        Assert.True(Formas.Frmmon.Visible)
        Assert.Equal("OPERADOR 41", Formas.Frmmon.Label3.Text)
        Assert.Equal("41", Formas.Frmmon.Label4.Text)
        Assert.Equal("OPERADOR 41", operador_trn)
        ' A successful login clears the number box on frmpass.
        Assert.Equal("", Formas.frmpass.TextBox1.Text)
        Assert.Equal(antes + 1, CInt(Valor("select count(*) from hst_tellatra.t_0000historia where codigo = 'INOP' and descripcion = ?", "OPERADOR 41 - 41")))
    End Sub

    <Fact>
    Public Sub IngresoRechazaCamposVaciosNumeroDesconocidoYClaveErrada()
        Operador("41", "CLAVE41", "TTTTTTTTF")
        Sql("delete from operador where indice = ?", "49")
        Using d As New Dialogos
            ' Three attempts: both fields empty, number 49 (deleted just above), and a wrong
            ' password for 41. Each one gives its own message, in this order.
            For Each par In {({"", ""}), ({"49", "CLAVE"}), ({"41", "OTRA"})}
                Formas.frmpass.TextBox1.Text = par(0)
                Formas.frmpass.TextBox2.Text = par(1)
                LlamarPrivado(Formas.frmpass, "Button1_Click", Nothing, EventArgs.Empty)
            Next
            Assert.Equal({"Ingrese el Usuario y la CLave", "El número de usuario es incorrecto", "La Clave es Incorrecta"}, d.Mensajes)
        End Using
        Assert.False(Formas.Frmmon.Visible)
    End Sub

    <Fact>
    Public Sub ClaveCambioAbreFrmChpassQueCambiaLaClave()
        Operador("42", "VIEJA", "TTTTTTTTF")
        Using d As New Dialogos
            d.AlAbrir = Sub(f)
                            Dim c = DirectCast(f, frm_chpass)
                            ' Old password, then the new one twice.
                            c.TextBox1.Text = "VIEJA"
                            c.TextBox2.Text = "NUEVA"
                            c.TextBox3.Text = "NUEVA"
                            c.BeginInvoke(Sub() LlamarPrivado(c, "Button1_Click", Nothing, EventArgs.Empty))
                        End Sub
            Formas.frmpass.TextBox1.Text = "42"
            ' The literal password CAMBIO opens frm_chpass instead of logging in, which is why the
            ' console stays hidden.
            Formas.frmpass.TextBox2.Text = "CAMBIO"
            LlamarPrivado(Formas.frmpass, "Button1_Click", Nothing, EventArgs.Empty)
            Assert.Empty(d.Mensajes)
        End Using
        Assert.Equal("NUEVA", Valor("select pasword from operador where indice = ?", "42"))
        Assert.False(Formas.Frmmon.Visible)
    End Sub

    <Fact>
    Public Sub PermisosDelOperadorHabilitanLosMenusDeLaConsola()
        ' The two strings are opposite in columns A, b, c, d and h, while e, f and g stay T and j
        ' stays F. Each checked menu therefore flips between the two logins, which shows that the
        ' second login on the same console resets the menus instead of keeping them.
        Operador("43", "CLAVE43", "FTFTTTTFF")
        Operador("44", "CLAVE44", "TFTFTTTTF")
        Using d As New Dialogos
            Entrar(d, "43", "CLAVE43")
            Dim m = Formas.Frmmon
            Assert.Equal({False, False, True, False, True, False}, {m.ConfiguraciónToolStripMenuItem.Enabled, m.SalirToolStripMenuItem.Enabled, m.BitácoraToolStripMenuItem.Enabled,
                                                                  m.ReportesToolStripMenuItem.Enabled, m.AdministradorDeClientesToolStripMenuItem.Enabled, m.DesactivarCuentasToolStripMenuItem.Enabled})
            ' Logs in again on the console that is already open. Entrar queues a new station
            ' answer for it.
            Entrar(d, "44", "CLAVE44")
            Assert.Equal({True, True, False, True, False, True}, {m.ConfiguraciónToolStripMenuItem.Enabled, m.SalirToolStripMenuItem.Enabled, m.BitácoraToolStripMenuItem.Enabled,
                                                               m.ReportesToolStripMenuItem.Enabled, m.AdministradorDeClientesToolStripMenuItem.Enabled, m.DesactivarCuentasToolStripMenuItem.Enabled})
            Assert.Equal("OPERADOR 44", m.Label3.Text)
            Assert.False(enable_monitoreo)
        End Using
    End Sub

    ' ---- the console ----

    <Fact>
    Public Sub ConsolaCargaEstacionTitulosYTemporizadoresAunqueNetTimeFalle()
        Operador("41", "CLAVE41", "TTTTTTTTT")
        Cuenta("4003")
        ' registro gets a single row. Its empresa, CENTRAL 4, ends up in the console's title.
        Sql("delete from registro")
        Sql("insert into registro (empresa, serie, estado, tiempo) values (?,?,?,?)", "CENTRAL 4", "S-4", "True", "0")
        ' A backup event for 4003. The asserts below show the console moves it back into
        ' temporales when it loads.
        Sql("insert into temporales_bkp (indice, fecha, hora, cuenta_mst, nom_cuenta, particion, num_part, tipo, prioridad, codigo, descripcion, color, receptor, linea) values (?,?,?,?,?,?,?,?,?,?,?,?,?,?)",
            "0", Format(Now, "dd/MM/yyyy"), "10:00:00", "4003", "CLIENTE 4003", "PRINCIPAL", "1", "ALARMA", "2", "E130", "ROBO ZONA (3)", "44", "1", "1")
        ' The station row is removed so that the wait below can see the console insert it again.
        Sql("delete from estaciones where numero = ?", "44")
        ' Heartbeat rows have trama '@'. One login adds exactly one.
        Dim latidos = CInt(Valor("select count(*) from receiber_serial where trama = '@'"))
        Using d As New Dialogos
            Entrar(d, "41", "CLAVE41")
            Assert.Empty(d.Mensajes)
        End Using
        Dim m = Formas.Frmmon
        Assert.Equal("44", m.Label12.Text)
        Assert.Equal("44", var_estacion)
        Assert.Equal("Sistema Integrado de Seguridad - Estación - CENTRAL 4", m.Text)
        Assert.Equal(latidos + 1, CInt(Valor("select count(*) from receiber_serial where trama = '@'")))
        Assert.Equal("0", Valor("select count(*) from temporales_bkp where cuenta_mst = ?", "4003"))
        Assert.Equal("1", Valor("select count(*) from temporales where cuenta_mst = ?", "4003"))
        Assert.True(m.Timer2.Enabled AndAlso m.Timer3.Enabled AndAlso m.Timer4.Enabled)
        ' The station row must appear within 6 s, and the clock label must change within 4 s,
        ' which shows the clock keeps ticking after load.
        Assert.True(Esperar(Function() Valor("select count(*) from estaciones where numero = ?", "44") = "1", 6))
        Dim hora = m.Label2.Text
        Assert.True(Esperar(Function() m.Label2.Text <> hora, 4))
    End Sub

    <Fact>
    Public Sub NumeroDeEstacionValeDeUnoACuatroDigitos()
        ' A Frmmon that is never shown, disposed at the end, used only for its private check.
        Dim m As New Frmmon
        Dim val_est = Function(t As String) CBool(LlamarPrivado(m, "val_est", t))
        Assert.True(val_est("44") AndAlso val_est("9999"))
        ' An empty string, five digits and a non-digit character are each rejected.
        Assert.False(val_est("") OrElse val_est("12345") OrElse val_est("4a"))
        m.Dispose()
    End Sub

    ' ---- live events ----

    <Fact>
    Public Sub EventoEnTemporalesApareceConSuColorYSaleAlBorrarse()
        Operador("41", "CLAVE41", "TTTTTTTTT")
        Cuenta("4001")
        Cuenta("4002")
        Using d As New Dialogos
            Entrar(d, "41", "CLAVE41")
            Dim lv = Formas.Frmmon.ListView1
            ' Only the event stamped 44 belongs to this console. The one stamped 45 must never be
            ' listed.
            Dim propio = Evento("4001", "1", "44")
            Dim otro = Evento("4002", "1", "45")
            Assert.True(Esperar(Function() Fila(lv, propio) IsNot Nothing, 10))
            ' Priority 1 is drawn in red, and column 3 holds the client name.
            Assert.Equal(Color.Red, Fila(lv, propio).ForeColor)
            Assert.Equal("CLIENTE 4001", Fila(lv, propio).SubItems(3).Text)
            ' The top row has priority 1: Timer3 plays %appdata%\tellatra\s1.wav and counts temporales.
            ' Mono plays on a pool thread, where a sound file that is not there ends the process.
            LlamarPrivado(Formas.Frmmon, "Timer3_Tick", Nothing, EventArgs.Empty)
            ' A fixed 2 s pump lets the tick's sound and count finish before the label is read.
            Esperar(Function() False, 2)
            ' Label10 counts every row in temporales, not only the rows listed for this station.
            Assert.Equal(Valor("select count(*) from temporales"), Formas.Frmmon.Label10.Text)
            Assert.Null(Fila(lv, otro))
            Sql("delete from temporales where indice = ?", propio)
            ' The deleted row must leave the list within 10 s, without any click.
            Assert.True(Esperar(Function() Fila(lv, propio) Is Nothing, 10))
            Assert.Empty(d.Mensajes)
        End Using
    End Sub

    <Fact>
    Public Sub ListaFiltraPorEstacionTipoYOmitidosYQuitaLoQueSalio()
        Cuenta("4004")
        ' The events are a (priority 2), b (priority 1, INCENDIO), c (station 45) and e (priority
        ' 3).
        Dim a = Evento("4004", "2", "44", "ROBO")
        Dim b = Evento("4004", "1", "44", "INCENDIO")
        Dim c = Evento("4004", "1", "45", "ROBO")
        ' An event is listed even when another listed row has text that starts with its indice.
        Dim e = Evento("4004", "3", "44", "ROBO")
        ' Makes b's description start with e's indice, the case the comment above describes.
        Sql("update temporales set descripcion = ? where indice = ?", e & " ZONA", b)
        ' A standalone form and list, so that apendtext fills the list in the call itself, with no
        ' console threads.
        Using f As New Form, lv As New ListView
            f.Controls.Add(lv)
            Dim listar = Function(estacion As String) As String()
                             lv.Items.Clear()
                             delegates_agrega_lv.agrega_lv.agrega_lv.apendtext(f, lv, estacion, 1)
                             ' Keeps only these four indices, so other rows in temporales do not
                             ' affect the result.
                             Return lv.Items.Cast(Of ListViewItem)().Select(Function(x) x.SubItems(9).Text).Where(Function(x) {a, b, c, e}.Contains(x)).ToArray()
                         End Function
            Try
                ' Station 44 drops c. The rest come in priority order 1, 2, 3, that is b, a, e.
                Assert.Equal({b, a, e}, listar("44"))
                ' filtrar_evento keeps only type ROBO, dropping b. omitir_evento ROBO then does
                ' the opposite and leaves only b.
                filtrar_evento = "ROBO"
                Assert.Equal({a, e}, listar("44"))
                filtrar_evento = ""
                omitir_evento = "ROBO"
                Assert.Equal({b}, listar("44"))
            Finally
                ' Both filters are globals, so they are reset even when an assert fails, or later
                ' tests would see filtered lists.
                filtrar_evento = ""
                omitir_evento = ""
            End Try
            ' Refills the list with all three, so the cleaner below has a listed row whose source
            ' has gone.
            listar("44")
            Sql("delete from temporales where indice = ?", a)
            ' Removes listed rows whose indice is no longer in temporales, and keeps b, which
            ' still is.
            delegates_elimina_lv.elimina_lv.elimina_lv.apendtext(f, lv)
            Assert.Null(Fila(lv, a))
            Assert.NotNull(Fila(lv, b))
        End Using
        Sql("delete from temporales where cuenta_mst = ?", "4004")
    End Sub

    <Fact>
    Public Sub ColorDeCadaPrioridad()
        ' A private static method, reached through reflection.
        Dim tipo_prio1 = GetType(delegates_agrega_lv.agrega_lv.agrega_lv).GetMethod("tipo_prio1", BindingFlags.NonPublic Or BindingFlags.Static)
        Using lv As New ListView
            ' Ten rows, for priorities 0 to 9. The first is skipped, leaving nine colors, one for
            ' each priority from 1 to 9.
            For p = 0 To 9
                tipo_prio1.Invoke(Nothing, New Object() {Now, "4005", "CLIENTE", "P", "1", p, "E130", "ALARMA", "D", CLng(p), lv, "1", "1"})
            Next
            Assert.Equal({Color.Red, Color.Green, Color.IndianRed, Color.Blue, Color.SlateBlue, Color.DarkViolet, Color.OliveDrab, Color.DarkGoldenrod, Color.Gray},
                         lv.Items.Cast(Of ListViewItem)().Skip(1).Select(Function(x) x.ForeColor).ToArray())
            Assert.Equal(Color.Black, lv.Items(0).BackColor)
            Assert.Equal(Color.AliceBlue, lv.Items(1).BackColor)
        End Using
    End Sub

    ' ---- attending an event ----

    <Fact>
    Public Sub ValorUsrDaCeroSiElUltimoParentesisNoTieneDigitos()
        ' Digits inside the parentheses are what a description such as ROBO ZONA (3) carries.
        ' Letters give 0 here instead of an error.
        Assert.Equal(0, CInt(LlamarPrivado(Formas.Frmmon, "Valor_usr", "PUERTA (A)")))
    End Sub

    <Fact>
    Public Sub DobleClicAbreElEventoYAtendidoLoPasaALaHistoria()
        Operador("41", "CLAVE41", "TTTTTTTTT")
        Cuenta("4006")
        ' The city row supplies the 911-4 and 912-4 phones that frm_events shows for CIUDAD4.
        Sql("delete from ciudad where nombre = ?", "CIUDAD4")
        Sql("insert into ciudad (nombre, telef_pol1, telef_bomb1) values (?,?,?)", "CIUDAD4", "911-4", "912-4")
        ' usr '3' is the same number as the (3) in Evento's fixed description. The expected data
        ' ends with this row's cargo, GERENTE.
        Sql("insert into usuarios (cuenta_mst, num_part, usr, nombre, cargo) values (?,?,?,?,?)", "4006", "1", "3", "ANA", "GERENTE")
        Dim datos As String = ""
        Using d As New Dialogos
            Entrar(d, "41", "CLAVE41", Sub(f)
                                           If TypeOf f Is frm_events Then
                                               Dim ev = DirectCast(f, frm_events)
                                               ' Taken before any key is pressed, while the labels
                                               ' still show the event's data.
                                               datos = String.Join("|", ev.Label2.Text, ev.Label3.Text, ev.Label8.Text, ev.Label14.Text, ev.Label15.Text, ev.Label33.Text, ev.Label34.Text, ev.Label48.Text)
                                               ' F4 asks frm_coment for a comment, F10 attends.
                                               ev.BeginInvoke(Sub()
                                                                  ' Posted with BeginInvoke so that the keys arrive
                                                                  ' inside frm_events' modal loop. F4's frm_coment is
                                                                  ' handled by the branch below before F10 runs.
                                                                  LlamarPrivado(ev, "frm_events_KeyDown", ev, New KeyEventArgs(Keys.F4))
                                                                  LlamarPrivado(ev, "frm_events_KeyDown", ev, New KeyEventArgs(Keys.F10))
                                                              End Sub)
                                           ElseIf TypeOf f Is frm_coment Then
                                               Dim c = DirectCast(f, frm_coment)
                                               c.TextBox1.Text = "REVISADO"
                                               c.BeginInvoke(Sub() LlamarPrivado(c, "Button1_Click", Nothing, EventArgs.Empty))
                                           Else
                                               f.Close()
                                           End If
                                       End Sub)
            Dim m = Formas.Frmmon
            Dim indice = Evento("4006", "2", "44", "ALARMA", "O")
            Assert.True(Esperar(Function() Fila(m.ListView1, indice) IsNot Nothing, 10))
            ' Double-click opens the focused row, so the event's row is given focus first.
            Fila(m.ListView1, indice).Focused = True
            LlamarPrivado(m, "ListView1_DoubleClick", m.ListView1, EventArgs.Empty)
            Assert.Empty(d.Mensajes)
            Assert.Equal("4006|CLIENTE 4006|CALLE 4006|555-4006|556-4006|911-4|912-4|GERENTE", datos)
            ' Attending removes the row from the list during the call itself, without waiting.
            Assert.Null(Fila(m.ListView1, indice))
        End Using
        Assert.Equal("0", Valor("select count(*) from temporales where cuenta_mst = ?", "4006"))
        Assert.Equal("0", Valor("select count(*) from temporales_bkp where cuenta_mst = ?", "4006"))
        ' Each account has its own history table, named t_ plus the account number. The newest row
        ' has the highest id.
        Dim historia = Valor("select concat(codigo, '|', prioridad, '|', clacificar, '|', opr, '|', comentario) from hst_tellatra.t_4006historia order by id desc")
        Assert.StartsWith("E130|2|Sin Clasificar|OPERADOR 41|", historia)
        ' The stored comment is a HH:mm:ss time, a dash, and the text typed in frm_coment.
        Assert.Matches("\d\d:\d\d:\d\d - REVISADO$", historia)
    End Sub

    <Fact>
    Public Sub PendienteVuelveATemporalesConPrioridad9()
        Operador("41", "CLAVE41", "TTTTTTTTT")
        Cuenta("4007")
        Using d As New Dialogos
            Entrar(d, "41", "CLAVE41", Sub(f)
                                           If TypeOf f Is frm_events Then
                                               Dim ev = DirectCast(f, frm_events)
                                               ' The text for the pending event, which F11 saves as
                                               ' its comment.
                                               ev.TextBox1.Text = "EN CURSO"
                                               ev.BeginInvoke(Sub() LlamarPrivado(ev, "frm_events_KeyDown", ev, New KeyEventArgs(Keys.F11)))
                                           Else
                                               f.Close()
                                           End If
                                       End Sub)
            Dim m = Formas.Frmmon
            Dim indice = Evento("4007", "1", "44")
            Assert.True(Esperar(Function() Fila(m.ListView1, indice) IsNot Nothing, 10))
            Fila(m.ListView1, indice).Focused = True
            Fila(m.ListView1, indice).Selected = True
            ' Enter on the selected, focused row opens the event, as a double-click does.
            LlamarPrivado(m, "Frmmon_KeyDown", m, New KeyEventArgs(Keys.Enter))
            Assert.Empty(d.Mensajes)
        End Using
        ' A pending event stays in temporales with priority 9, com 1 and the typed comment, and
        ' nothing goes to the backup table.
        Assert.Equal("9|1|EN CURSO", Valor("select concat(prioridad, '|', com, '|', comentario) from temporales where cuenta_mst = ?", "4007"))
        Assert.Equal("0", Valor("select count(*) from temporales_bkp where cuenta_mst = ?", "4007"))
    End Sub

    <Fact>
    Public Sub AtendidoPideClasificacionObligatoriaYComentarioEnPrioridad1()
        ' The default frm_events instance is filled directly and never shown, so Button8_Click
        ' reads these labels as if an event were open.
        Dim ev = Formas.frm_events
        ev.Label2.Text = "4008"
        ' Label5 "1" together with the empty TextBox1 are what lead to the second message,
        ' "Ingrese un Comentario".
        ev.Label5.Text = "1"
        ev.Label19.Text = Format(Now, "dd/MM/yyyy")
        ev.Label20.Text = "10:00:00"
        ev.Label21.Text = "1"
        ev.Label46.Text = ""
        ev.TextBox1.Text = ""
        Sql("delete from clacificar where nombre = ?", "REAL 4")
        ' An obligatorio True row makes classification mandatory, so the first click stops at
        ' "Debe Elegir Clasificación".
        Sql("insert into clacifi_obl (obligatorio) values ('True')")
        Sql("insert into clacificar (nombre) values (?)", "REAL 4")
        Try
            Using d As New Dialogos
                LlamarPrivado(ev, "Button8_Click", Nothing, EventArgs.Empty)
                ' Without that row, the second click gets past classification to the comment
                ' check.
                Sql("delete from clacifi_obl")
                LlamarPrivado(ev, "Button8_Click", Nothing, EventArgs.Empty)
                Assert.Equal({"Debe Elegir Clasificación", "Ingrese un Comentario"}, d.Mensajes)
            End Using
        Finally
            Sql("delete from clacifi_obl")
            Sql("delete from clacificar where nombre = ?", "REAL 4")
        End Try
        ' An empty result means no history table was created for 4008, so neither click stored the
        ' event.
        Assert.Equal("", Valor("select table_name from information_schema.tables where table_schema = 'hst_tellatra' and table_name = 't_4008historia'"))
    End Sub

    <Fact>
    Public Sub HistDatCreaLaTablaDeLaCuentaEInsertaLaFila()
        ' The global operator name is what hist_dat writes to the opr column.
        operador_trn = "OPERADOR 49"
        hist_dat("4009", "1", "E130", "ALARMA", "3", "ROBO", "CLIENTE 4009", "PRINCIPAL", "10:05:00", Format(Now, "dd/MM/yyyy"), "NOTA", "1", "1", "REAL", Nothing)
        ' The date is passed as dd/MM/yyyy and comes back as yyyy-MM-dd.
        Assert.Equal("4009|10:05:00|" & Format(Now, "yyyy-MM-dd") & "|NOTA|REAL|OPERADOR 49", Valor("select concat(cuenta_mst, '|', hora, '|', fecha, '|', comentario, '|', clacificar, '|', opr) from hst_tellatra.t_4009historia order by id desc"))
        ' An account with a hyphen makes hist_dat return False, and no table is created for it, as
        ' the last assert checks.
        Assert.False(hist_dat("40-9", "1", "E130", "ALARMA", "3", "ROBO", "X", "P", "10:05:00", Format(Now, "dd/MM/yyyy"), "", "1", "1", "", Nothing))
        ' An event with no priority whose receptor is too long for its column is not stored, and
        ' the failure stays inside hist_dat.
        hist_dat("4009", "1", "E130", "ALARMA", "", "ROBO", "CLIENTE 4009", "PRINCIPAL", "10:06:00", Format(Now, "dd/MM/yyyy"), "", "123456", "1", "", Nothing)
        Assert.Equal("0", Valor("select count(*) from hst_tellatra.t_4009historia where hora = ?", "10:06:00"))
        Assert.Equal("", Valor("select table_name from information_schema.tables where table_schema = 'hst_tellatra' and table_name like 't_40-9%'"))
    End Sub

    ' ---- operator change and the console's menu ----

    <Fact>
    Public Sub CambioDeOperadorRegistraYVuelveAlIngreso()
        Operador("41", "CLAVE41", "TTTTTTTTF")
        Using d As New Dialogos
            Entrar(d, "41", "CLAVE41")
        End Using
        ' Counted after the login, whose INOP row has the same descripcion but a different code.
        Dim antes = Contar("select count(*) from hst_tellatra.t_0000historia where codigo = 'CIOP' and tipo = 'CAMBIO DE OPERADOR' and descripcion = ?", "OPERADOR 41 - 41")
        ' frmpass comes back through Show; its Load holds the registration check, which the tests stand behind.
        Dim carga = CType([Delegate].CreateDelegate(GetType(EventHandler), Formas.frmpass, "frmpass_Load"), EventHandler)
        RemoveHandler Formas.frmpass.Load, carga
        Try
            Using d As New Dialogos
                Formas.Frmmon.CambioDeOperadorToolStripMenuItem.PerformClick()
                Assert.Empty(d.Mensajes)
            End Using
            Assert.False(Formas.Frmmon.Visible)
            Assert.True(Formas.frmpass.Visible)
            ' The menu leaves bt_cancel at 1.
            Assert.Equal(1, bt_cancel)
        Finally
            ' Hides frmpass, puts its Load handler back and resets bt_cancel, because all three
            ' are shared with later tests.
            Formas.frmpass.Hide()
            AddHandler Formas.frmpass.Load, carga
            bt_cancel = 0
        End Try
        Assert.Equal(antes + 1, CInt(Valor("select count(*) from hst_tellatra.t_0000historia where codigo = 'CIOP' and tipo = 'CAMBIO DE OPERADOR' and descripcion = ?", "OPERADOR 41 - 41")))
    End Sub

    <Fact>
    Public Sub CadaMenuDeLaConsolaAbreSuFormulario()
        Operador("41", "CLAVE41", "TTTTTTTTF")
        Dim abiertos As New List(Of String)
        Using d As New Dialogos
            Entrar(d, "41", "CLAVE41")
            ' Replaces the callback Entrar installed. A name is added only when it differs from
            ' the last one, so a form that opens twice in a row counts once.
            d.AlAbrir = Sub(f)
                            If abiertos.Count = 0 OrElse abiertos.Last() <> f.Name Then abiertos.Add(f.Name)
                            f.Close()
                        End Sub
            Dim m = Formas.Frmmon
            Dim items = {m.BitácoraDeNovedadesToolStripMenuItem, m.BastonesGPRSEBSToolStripMenuItem, m.PizarraDigitalToolStripMenuItem, m.AdministrarCuentasToolStripMenuItem,
                         m.DesactivarCuentasToolStripMenuItem, m.EstadoDeCuentasToolStripMenuItem, m.UltimosHistoricosDeLasCuentasToolStripMenuItem, m.TablasDeEventosToolStripMenuItem,
                         m.MiscelaneasToolStripMenuItem, m.MonitoreoDeAlarmasToolStripMenuItem, m.ReportesDeBitácoraToolStripMenuItem, m.BuscarUsuariosToolStripMenuItem,
                         m.AuditoriaDeMantenimientoToolStripMenuItem, m.ControlVigilanciaToolStripMenuItem, m.PollingToolStripMenuItem, m.DispositivosGPSToolStripMenuItem,
                         m.RegistroEquiposToolStripMenuItem}
            For Each item In items
                ' Snapshot of the open forms, so that forms shown modelessly, which AlAbrir does
                ' not receive, can be found and closed after each click.
                Dim antes = Application.OpenForms.Cast(Of Form)().ToList()
                item.PerformClick()
                For Each f In Application.OpenForms.Cast(Of Form)().Except(antes).ToList()
                    abiertos.Add(f.Name)
                    f.Close()
                Next
            Next
        End Using
        ' One name per menu item, 17 in all, in the order of items. Each item opens its form even
        ' though this operator's j column is F.
        Assert.Equal({"frm_Bitacora", "frm_batones", "Frm_averia", "frm_opclient", "frm_desh", "Frm_ctr_aper_cie", "Frm_est_hst", "frm_tabla", "frm_misc", "frm_repf",
                      "frm_rep_bit", "frm_bscUsr", "Frm_mantenimiento_list", "Frm_Vig_Registros", "frm_polling", "Frm_dispositivos", "frm_equipos"}, abiertos)
    End Sub

End Class
