''' <summary>
''' Account administration: the account manager, the client record, partitions, zones,
''' schedules, apply-to-many, users, emergency numbers, event code tables and the state forms, each
''' from the menu or button that opens it. Accounts 5001 to 5099, event tables 51 and 52 and station 55
''' belong to these tests.
''' </summary>
Public Class CuentasTests
    Implements IDisposable
    ''' <summary>
    ''' Default-instance collection of the application's forms; Dispose assigns Nothing to its
    ''' entries so each test's next access builds a fresh form rather than reusing one an earlier
    ''' test left configured.
    ''' </summary>
    Private ReadOnly Formas As Tellatra.My.MyProject.MyForms = Tellatra.My.MyProject.Forms

    ''' <summary>
    ''' Station code and monitor label as found before the constructor changes them; Dispose writes
    ''' both back so tests in other classes see the station they started with.
    ''' </summary>
    Private ReadOnly estacionAntes As String, etiquetaAntes As String

    ''' <summary>
    ''' Works as station 55, as the monitor does once its station is typed in (var_estacion and
    ''' Frmmon.Label12); the test accounts belong to it. Dispose puts the station back.
    ''' </summary>
    Public Sub New()
        ' Preparar runs before anything touches the database or the forms; database() is skipped
        ' whenever rst19 already holds a value, so only a construction that finds it Nothing calls
        ' it.
        Preparar()
        If rst19 Is Nothing Then database()
        ' Both values are captured before being overwritten; swapping these lines with the
        ' assignments below would make Dispose restore "55" instead of the original station.
        estacionAntes = var_estacion
        etiquetaAntes = Formas.Frmmon.Label12.Text
        ' "55" matches the estacion column NuevaCuenta writes for every test account, so forms
        ' that filter by the working station list those accounts.
        var_estacion = "55"
        Formas.Frmmon.Label12.Text = "55"
    End Sub

    ''' <summary>
    ''' Disposes the default instances a test opened, inner dialogs first, so the next test gets
    ''' fresh ones and none is left to the finalizer (Mono fails there on a form with an owner).
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' frm_aplicar_horarios is opened from inside the other editors, so it is dropped first,
        ' then the editors, then frm_client and frm_opclient that open them, and the state forms
        ' last.
        Formas.frm_aplicar_horarios = Nothing
        Formas.frm_usr = Nothing
        Formas.frm_emergentes = Nothing
        Formas.frm_zonas = Nothing
        Formas.frm_horarios = Nothing
        Formas.frm_dat_ev = Nothing
        Formas.frm_client = Nothing
        Formas.frm_opclient = Nothing
        Formas.frm_tabla = Nothing
        Formas.Frm_ctr_aper_cie = Nothing
        Formas.Frm_est_hst = Nothing
        Formas.Frm_state = Nothing
        ' The station is put back before the failure check, so it is restored even when the Throw
        ' below ends Dispose with an exception.
        var_estacion = estacionAntes
        Formas.Frmmon.Label12.Text = etiquetaAntes
        ' fallo is shared by every instance; it is read and cleared before throwing, so a failure
        ' is reported once, by the test whose step caused it, and never carries into the next
        ' test.
        Dim ex = fallo
        fallo = Nothing
        If ex IsNot Nothing Then Throw New Exception("A step on an open form failed", ex)
    End Sub

    ''' <summary>Runs a step on the open modal form from its own message loop, so the dialogs it
    ''' opens are answered too.</summary>
    Private Shared Sub Despues(f As Form, paso As Action)
        ' BeginInvoke queues the step on the form's own thread, so it runs from inside the
        ' ShowDialog loop once the form is up; message and input boxes the step opens are pumped
        ' by that same loop and answered by ConSi's timer.
        f.BeginInvoke(Sub()
                          Try
                              paso()
                          Catch ex As Exception
                              ' If(fallo, ex) keeps the earliest exception: with fallo already
                              ' set, later failures are dropped. Catching here also keeps an
                              ' exception from escaping the queued callback into the message loop.
                              fallo = If(fallo, ex)
                          End Try
                          ' A step that should have closed its form and did not leaves a failing
                          ' test, not a hung one.
                          If f.Visible Then f.Close()
                      End Sub)
    End Sub

    ''' <summary>
    ''' First exception thrown by any queued step, shared across instances because Despues is
    ''' Shared; Dispose rethrows it wrapped and resets it to Nothing.
    ''' </summary>
    Private Shared fallo As Exception

    ''' <summary>Test input: account cuenta in cliente with partition 001, nothing else.</summary>
    Private Shared Sub NuevaCuenta(cuenta As String, nombre As String)
        ' Child rows are removed table by table through cuenta_mst before the cliente row itself,
        ' so leftovers from earlier runs cannot change the counts or listings the asserts read.
        For Each tabla In {"particiones", "usuarios", "zonas", "horario", "autotest", "apertura", "cierre", "emergentes", "hist_cuentas"}
            Sql("delete from " & tabla & " where cuenta_mst = ?", cuenta)
        Next
        ' Removing the audit rows resets the counts Auditoria reads, so each test can expect exact
        ' numbers such as "1" for a single creation.
        Try
            Sql("delete from aud_tellatra.historia where cuenta_mst = ?", cuenta)
        Catch ex As Exception
            ' Not there yet: hist_aud creates it with its first entry.
        End Try
        Sql("delete from cliente where cuenta = ?", cuenta)
        ' The address is "CALLE " plus the account, e.g. "CALLE 5002", which the client test reads
        ' back from TextBox2; station "55" ties the account to var_estacion.
        Sql("insert into cliente (cuenta, nombre, direccion, estacion) values (?, ?, ?, ?)", cuenta, nombre, "CALLE " & cuenta, "55")
        ' Flags and interval are stored as text: "False" for test, sincronico, llamada and
        ' ctr_apertura, "00:00:00" for intervalo; 001 named PRINCIPAL with event table "01" is the
        ' one partition every test account starts with.
        Sql("insert into particiones (cuenta_mst, nom_cuenta, num_part, particion, tabla, test, intervalo, sincronico, llamada, ctr_apertura) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", cuenta, nombre, "001", "PRINCIPAL", "01", "False", "00:00:00", "False", "False", "False")
    End Sub

    Private Shared Function Auditoria(cuenta As String, descripcion As String) As String
        ' Counts audit rows whose description starts with the given text, since "%" is appended
        ' for LIKE; "AGREGA ZONA 001" also matches longer entries beginning that way. The count
        ' comes back as a string, so tests compare with "1" or "2".
        Return Valor("select count(*) from aud_tellatra.historia where cuenta_mst = ? and descripcion like ?", cuenta, descripcion & "%")
    End Function

    ''' <summary>Opens frm_client on the account as the monitor's "Modificar Cuenta" does, and runs
    ''' paso on it once it is shown; paso must close it.</summary>
    Private Sub EnCliente(d As ConSi, cuenta As String, paso As Action(Of frm_client), Optional otros As Action(Of Form) = Nothing)
        ' Routes every modal form the timer finds: frm_client gets paso through Despues, any other
        ' form goes to otros when given, and otherwise it is closed at once so it cannot block the
        ' test.
        Dim alAbrir As Action(Of Form) = Sub(f As Form)
                                              If TypeOf f Is frm_client Then
                                                  Despues(f, Sub() paso(CType(f, frm_client)))
                                              ElseIf otros IsNot Nothing Then
                                                  otros(f)
                                              Else
                                                  f.Close()
                                              End If
                                          End Sub
        ' AlAbrir must be in place before modif_cli, since that call shows the form and does not
        ' return until the form is closed by paso or by this handler.
        d.AlAbrir = alAbrir
        ' Editors and message boxes reached from paso are handled by the same ConSi while this
        ' call waits.
        Assert.True(Formas.frm_opclient.modif_cli(cuenta))
    End Sub

    <Fact>
    Public Sub AdministrarCuentasAgregaBuscaYEliminaLaCuenta()
        ' 5009 and 05001 are searchable neighbours; 5001 goes through NuevaCuenta only to clear
        ' its child rows, then its cliente and particiones rows are removed so the manager must
        ' create it.
        NuevaCuenta("5009", "OTRA")
        NuevaCuenta("05001", "CUENTA CON CERO")
        NuevaCuenta("5001", "X")
        Sql("delete from particiones where cuenta_mst = ?", "5001")
        Sql("delete from cliente where cuenta = ?", "5001")
        ' An orphan emergency number left under 5001; deleting the account later must remove it as
        ' well, as checked after the Using block.
        Sql("insert into emergentes (cuenta_mst, numero) values (?, ?)", "5001", "0995001")
        Dim buscados As New List(Of String)
        Dim abierta As String = "", siguiente As String = "", particiones As String = "", cero As String = ""
        ' Every question the manager raises is answered Yes by ConSi, so creation and deletion
        ' proceed without stopping the test.
        Using d As New ConSi
            d.AlAbrir = Sub(f As Form)
                            Dim op = TryCast(f, frm_opclient)
                            Dim ev = TryCast(f, frm_dat_ev)
                            If op IsNot Nothing Then
                                ' The first Button1 click, with the account box still empty, gives
                                ' the first expected message; the second click creates 5001, and
                                ' the third, after the rename, meets the account already entered.
                                Despues(op, Sub()
                                                op.Button1.PerformClick()
                                                op.TextBox1.Text = "5001"
                                                op.Button1.PerformClick()
                                                ' The rename is done straight in the database so
                                                ' that the search for "CINCO MIL" has something to
                                                ' match in 5001.
                                                Sql("update cliente set nombre = ? where cuenta = ?", "BUSCADA CINCO MIL UNO", "5001")
                                                op.TextBox1.Text = "5001"
                                                op.Button1.PerformClick()
                                                op.TextBox4.Text = "CINCO MIL"
                                                ' RadioButton4 chooses the search by name; each
                                                ' search opens frm_dat_ev, handled in the branch
                                                ' below, before Button6 steps through the results.
                                                op.RadioButton4.Checked = True
                                                op.Button5.PerformClick()
                                                op.Button6.PerformClick()
                                                siguiente = op.ListView1.SelectedItems(0).Text
                                                ' A second step after the only match runs past the
                                                ' results and brings "Ya no Existen más Registros".
                                                op.Button6.PerformClick()
                                                ' A new search after the last one ended, for an account with a leading zero.
                                                op.TextBox4.Text = "CUENTA CON CERO"
                                                op.RadioButton4.Checked = True
                                                op.Button5.PerformClick()
                                                op.Button6.PerformClick()
                                                ' Expected to be "05001": the leading zero must
                                                ' survive rather than collapse into account 5001.
                                                cero = op.ListView1.SelectedItems(0).Text
                                                ' Picks the combo entry for 5001 by its ending,
                                                ' since the entry text may carry more than the
                                                ' account number; the partition list is read after
                                                ' the selection.
                                                op.ComboBox2.SelectedItem = op.ComboBox2.Items.Cast(Of String)().First(Function(t) t.EndsWith("5001"))
                                                particiones = String.Join(";", op.ListView2.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
                                                op.TabControl1.SelectedIndex = 1
                                                op.TextBox2.Text = "5001"
                                                op.Button3.PerformClick()
                                                op.TabControl1.SelectedIndex = 2
                                                op.TextBox3.Text = "5001"
                                                ' Button2 on the third tab asks "Desea Eliminar la
                                                ' Cuenta", answered Yes; the asserts afterwards
                                                ' confirm the cliente, particiones and emergentes
                                                ' rows are gone.
                                                op.Button2.PerformClick()
                                                op.Close()
                                            End Sub)
                            ElseIf ev IsNot Nothing Then
                                Despues(ev, Sub()
                                                ' Collects the account of every listed result, then
                                                ' double-clicks the first row through its private
                                                ' handler to take that account.
                                                For Each it As ListViewItem In ev.ListView1.Items
                                                    buscados.Add(it.Text)
                                                Next
                                                ev.ListView1.Items(0).Selected = True
                                                ev.ListView1.Items(0).Focused = True
                                                LlamarPrivado(ev, "ListView1_DoubleClick", ev.ListView1, EventArgs.Empty)
                                            End Sub)
                            Else
                                ' Records the account label of every frm_client that appears and
                                ' closes it, so the sequence of opened accounts can be compared as
                                ' one string.
                                If TypeOf f Is frm_client Then abierta &= CType(f, frm_client).Label1.Text & ";"
                                f.Close()
                            End If
                        End Sub
            Formas.Frmmon.AdministrarCuentasToolStripMenuItem.PerformClick()
            ' ConSi records message texts in the order the boxes appeared, so this compares the
            ' whole exchange with the manager, not only which messages occurred.
            Assert.Equal({"Ingrese el número de Cuenta", "La Cuenta ya está Ingresada", "Ya no Existen más Registros", "Desea Eliminar la Cuenta"}, d.Mensajes)
        End Using
        ' One entry per search window: the name search finds 5001, the leading-zero search 05001.
        Assert.Equal({"5001", "05001"}, buscados)
        ' Four client windows open in all, and only the third belongs to 05001, the account
        ' reached by the leading-zero search.
        Assert.Equal("5001;5001;05001;5001;", abierta)
        Assert.Equal("5001", siguiente)
        Assert.Equal("05001", cero)
        Assert.Equal("001", particiones)
        Assert.Equal("0", Valor("select count(*) from cliente where cuenta = ?", "5001"))
        Assert.Equal("0", Valor("select count(*) from particiones where cuenta_mst = ?", "5001"))
        Assert.Equal("0", Valor("select count(*) from emergentes where cuenta_mst = ?", "5001"))
        ' Exactly one creation and one deletion entry, because NuevaCuenta cleared the audit
        ' history of 5001 beforehand.
        Assert.Equal("1", Auditoria("5001", "CREACION NUEVA CUENTA"))
        Assert.Equal("1", Auditoria("5001", "ELIMINA CUENTA"))
    End Sub

    <Fact>
    Public Sub AgregarCuentaDesdeElMonitorCreaLaCuentaDelEvento()
        ' NuevaCuenta clears every child table of 5040 and the two deletes then remove the
        ' account, so crear_cli starts from an account that does not exist.
        NuevaCuenta("5040", "X")
        Sql("delete from particiones where cuenta_mst = ?", "5040")
        Sql("delete from cliente where cuenta = ?", "5040")
        Dim abierta As String = ""
        Using d As New ConSi
            d.AlAbrir = Sub(f As Form)
                            Dim op = TryCast(f, frm_opclient)
                            If op IsNot Nothing Then
                                ' Button1 on the manager opened by crear_cli creates the account
                                ' with no question and opens its client record, which the other
                                ' branch records.
                                Despues(op, Sub() op.Button1.PerformClick())
                            Else
                                If TypeOf f Is frm_client Then abierta = CType(f, frm_client).Label1.Text
                                f.Close()
                            End If
                        End Sub
            Formas.frm_opclient.crear_cli("5040")
            Assert.Empty(d.Mensajes)
        End Using
        Assert.Equal("5040", abierta)
        ' The new account gets exactly partition 001, the same default NuevaCuenta writes.
        Assert.Equal("001", Valor("select group_concat(num_part) from particiones where cuenta_mst = ?", "5040"))
    End Sub

    <Fact>
    Public Sub LaFichaDelClienteMuestraLaCiudadYGuardaElNombreEnLasParticiones()
        NuevaCuenta("5002", "NOMBRE VIEJO")
        ' A city with three known numbers; selecting it in the client record must fill the three
        ' labels with 101, 102 and 103.
        Sql("delete from ciudad where nombre = ?", "CIUDAD 5002")
        Sql("insert into ciudad (nombre, telef_pol1, telef_bomb1, telef_hosp3) values (?, ?, ?, ?)", "CIUDAD 5002", "101", "102", "103")
        ' A zone still carrying the old client name, so renaming the client can be checked to
        ' reach the zonas table too.
        Sql("insert into zonas (cuenta_mst, nom_cuenta, num_part, zona, descripcion) values (?, ?, ?, ?, ?)", "5002", "NOMBRE VIEJO", "001", "001", "PUERTA")
        Dim cargado As String = "", telefonos As String = ""
        Using d As New ConSi
            EnCliente(d, "5002", Sub(c As frm_client)
                                     ' Name and address read before any edit, checked against the
                                     ' values NuevaCuenta wrote.
                                     cargado = c.TextBox1.Text & "|" & c.TextBox2.Text
                                     c.ComboBox1.SelectedItem = "CIUDAD 5002"
                                     telefonos = c.Label18.Text & c.Label21.Text & c.Label26.Text
                                     c.TextBox1.Text = "NOMBRE NUEVO"
                                     ' Salir saves without a question, as the empty message list
                                     ' confirms; the new name must land in cliente, particiones
                                     ' and zonas.
                                     c.SalirToolStripMenuItem.PerformClick()
                                 End Sub)
            Assert.Empty(d.Mensajes)
        End Using
        Assert.Equal("NOMBRE VIEJO|CALLE 5002", cargado)
        Assert.Equal("101102103", telefonos)
        Assert.Equal("NOMBRE NUEVO|CIUDAD 5002", Valor("select concat(nombre, '|', ciudad) from cliente where cuenta = ?", "5002"))
        Assert.Equal("NOMBRE NUEVO", Valor("select nom_cuenta from particiones where cuenta_mst = ?", "5002"))
        Assert.Equal("NOMBRE NUEVO", Valor("select nom_cuenta from zonas where cuenta_mst = ?", "5002"))
    End Sub

    <Fact>
    Public Sub LaFichaCreaYEliminaUnaParticionConSuAutotestYSuHorario()
        NuevaCuenta("5003", "CLIENTE 5003")
        Dim guardada As String = ""
        Using d As New ConSi
            EnCliente(d, "5003", Sub(c As frm_client)
                                     ' Typing an unknown number and firing the private index
                                     ' handler brings "No Existe la Partición Crear una Nueva",
                                     ' which ConSi answers Yes.
                                     c.ComboBox3.Text = "002"
                                     LlamarPrivado(c, "ComboBox3_SelectedIndexChanged", c.ComboBox3, EventArgs.Empty)
                                     c.TextBox4.Text = "BODEGA"
                                     c.ComboBox4.Text = "01"
                                     c.CheckBox1.Checked = True
                                     ' The picker takes the interval as text in the culture's long
                                     ' time form, which is also the form particiones keeps it in.
                                     c.DateTimePicker1.Text = FormatDateTime(CDate("00:30:00"), DateFormat.LongTime)
                                     ' F2 through the private KeyDown handler saves the partition;
                                     ' guardada is read right after, while the form is still open,
                                     ' before the delete below removes those rows.
                                     LlamarPrivado(c, "frm_client_KeyDown", c, New KeyEventArgs(Keys.F2))
                                     guardada = Valor("select concat(particion, '|', tabla, '|', test, '|', intervalo) from particiones where cuenta_mst = ? and num_part = ?", "5003", "002") & "|" &
                                                Valor("select concat(intervalo, '|', nom_cuenta) from autotest where cuenta_mst = ? and num_part = ?", "5003", "002") & "|" &
                                                Valor("select particion from horario where cuenta_mst = ? and num_part = ?", "5003", "002")
                                     ' Button5 asks "Desea Eliminar la Partición"; after the Yes
                                     ' the partition, its autotest and its horario rows must all
                                     ' be gone.
                                     c.Button5.PerformClick()
                                     c.Close()
                                 End Sub)
            Assert.Equal({"No Existe la Partición Crear una Nueva", "Desea Eliminar la Partición"}, d.Mensajes)
        End Using
        ' The partition keeps the interval in the culture's long time form, as the picker shows
        ' it; autotest keeps it as HH:mm:ss, as its update does.
        Dim media = FormatDateTime(CDate("00:30:00"), DateFormat.LongTime)
        Assert.Equal("BODEGA|01|True|" & media & "|00:30:00|CLIENTE 5003|BODEGA", guardada)
        Assert.Equal("1", Auditoria("5003", "CREACION NUEVA PARTICION"))
        Assert.Equal("1", Auditoria("5003", "ELIMINA PARTICION"))
        For Each tabla In {"particiones", "autotest", "horario"}
            Assert.Equal("0", Valor("select count(*) from " & tabla & " where cuenta_mst = ? and num_part = ?", "5003", "002"))
        Next
        ' Only the default 001 remains, proving the delete took partition 002 alone.
        Assert.Equal("1", Valor("select count(*) from particiones where cuenta_mst = ?", "5003"))
    End Sub

    ''' <summary>Ticks the partition in the apply-to-many list and leaves through Salir, which
    ''' applies.</summary>
    Private Shared Sub Aplicar(f As Form, cuenta As String, num_part As String)
        ' Any modal form other than the apply-to-many list is closed so it cannot hold the test.
        Dim ap = TryCast(f, frm_aplicar_horarios)
        If ap Is Nothing Then
            f.Close()
            Exit Sub
        End If
        Despues(ap, Sub()
                        For Each it As ListViewItem In ap.ListView1.Items
                            ' Exactly one row ends up ticked, the one whose first column is the
                            ' account and third column the partition; every other row is unticked,
                            ' so nothing else is applied.
                            it.Checked = (it.Text = cuenta And it.SubItems(2).Text = num_part)
                        Next
                        ap.SalirToolStripMenuItem.PerformClick()
                    End Sub)
    End Sub

    <Fact>
    Public Sub LasZonasSeAgreganModificanAplicanEliminanYCopian()
        ' 5004 has partitions 001 and 002, the second being the apply target; 5005 holds zones 010
        ' and 011 in 001 as the copy source.
        NuevaCuenta("5004", "CLIENTE 5004")
        Sql("insert into particiones (cuenta_mst, nom_cuenta, num_part, particion) values (?, ?, ?, ?)", "5004", "CLIENTE 5004", "002", "SEGUNDA")
        NuevaCuenta("5005", "CLIENTE 5005")
        For Each z In {"010", "011"}
            Sql("insert into zonas (cuenta_mst, num_part, zona, descripcion, inactiva) values (?, ?, ?, ?, ?)", "5005", "001", z, "ZONA " & z, "False")
        Next
        Dim guardada As String = ""
        Using d As New ConSi
            ' Answers for the copy's two input boxes, account then partition, taken in queue
            ' order.
            d.Respuestas.Enqueue("5005")
            d.Respuestas.Enqueue("001")
            EnCliente(d, "5004", Sub(c As frm_client)
                                     c.ComboBox3.SelectedItem = "001"
                                     c.Button3.PerformClick()
                                     c.Close()
                                 End Sub,
                      Sub(f As Form)
                          Dim z = TryCast(f, frm_zonas)
                          If z Is Nothing Then
                              Aplicar(f, "5004", "002")
                              Exit Sub
                          End If
                          Despues(z, Sub()
                                         z.ComboBox1.Text = "001"
                                         z.TextBox1.Text = "PUERTA PRINCIPAL"
                                         ' Button1 adds zone 001 as PUERTA PRINCIPAL; F2 then
                                         ' saves the change to PUERTA and inactive, and guardada
                                         ' records that row with the partition and client names it
                                         ' was given.
                                         z.Button1.PerformClick()
                                         z.TextBox1.Text = "PUERTA"
                                         z.CheckBox1.Checked = True
                                         LlamarPrivado(z, "frm_zonas_KeyDown", z, New KeyEventArgs(Keys.F2))
                                         guardada = Valor("select concat(descripcion, '|', inactiva, '|', particion, '|', nom_cuenta) from zonas where cuenta_mst = ? and num_part = ? and zona = ?", "5004", "001", "001")
                                         ' Button9 applies zone 001 to the ticked partition 002;
                                         ' two AGREGA ZONA 001 entries are expected, one more than
                                         ' the add above, along with the new row in 002.
                                         z.Button9.PerformClick()
                                         ' Deleting zone 001 leaves partition 001 with no zones of
                                         ' its own, so the copy from 5005/001 is not refused and
                                         ' brings in 010 and 011.
                                         z.Button2.PerformClick()
                                         z.CopiarUsuariosToolStripMenuItem.PerformClick()
                                         z.Close()
                                     End Sub)
                      End Sub)
            Assert.Equal({"La Zona de las Cuentas seleccionadas será Modificada", "Desea Eliminar la Zona", "Zonas Copiadas"}, d.Mensajes)
        End Using
        Assert.Equal("PUERTA|True|PRINCIPAL|CLIENTE 5004", guardada)
        ' The applied zone takes its description from 001 but the partition name SEGUNDA of its
        ' target.
        Assert.Equal("PUERTA|SEGUNDA", Valor("select concat(descripcion, '|', particion) from zonas where cuenta_mst = ? and num_part = ? and zona = ?", "5004", "002", "001"))
        ' Zone 001 is gone; only the two copied zones remain, numbers and descriptions unchanged.
        Assert.Equal("010 ZONA 010|011 ZONA 011", Valor("select group_concat(concat(zona, ' ', descripcion) order by zona separator '|') from zonas where cuenta_mst = ? and num_part = ?", "5004", "001"))
        Assert.Equal("2", Auditoria("5004", "AGREGA ZONA 001"))
        Assert.Equal("1", Auditoria("5004", "MODIFICA ZONA 001"))
        Assert.Equal("1", Auditoria("5004", "ELIMINA ZONA 001"))
    End Sub

    <Fact>
    Public Sub ElHorarioSeCopiaDeOtraCuentaSeAplicaYSeGuarda()
        NuevaCuenta("5006", "CLIENTE 5006")
        NuevaCuenta("5007", "CLIENTE 5007")
        ' 5007 has an empty horario row that the apply must overwrite; 5008/001 holds the times
        ' that will be copied.
        Sql("insert into horario (cuenta_mst, num_part) values (?, ?)", "5007", "001")
        NuevaCuenta("5008", "CLIENTE 5008")
        Sql("insert into horario (cuenta_mst, num_part, lun_ap1, lun_ci1, sab_ap2, sab_ci2, activo1, activo2, ret_cie_activo, ret_cie_dom) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", "5008", "001", "08:00:00", "18:30:00", "13:00:00", "17:00:00", "True", "False", "True", "00:15:00")
        Using d As New ConSi
            ' Answers for the copy: source account 5008, then partition 001.
            d.Respuestas.Enqueue("5008")
            d.Respuestas.Enqueue("001")
            EnCliente(d, "5006", Sub(c As frm_client)
                                     c.ComboBox3.SelectedItem = "001"
                                     c.Button1.PerformClick()
                                     c.Close()
                                 End Sub,
                      Sub(f As Form)
                          Dim h = TryCast(f, frm_horarios)
                          If h Is Nothing Then
                              Aplicar(f, "5007", "001")
                              Exit Sub
                          End If
                          Despues(h, Sub()
                                         ' Copy loads 5008's times into the editor, apply writes
                                         ' them to the ticked 5007/001, and Salir saves them for
                                         ' 5006 itself.
                                         h.CopiarHorariosToolStripMenuItem.PerformClick()
                                         h.AplicarHorariosAToolStripMenuItem.PerformClick()
                                         h.SalirToolStripMenuItem.PerformClick()
                                     End Sub)
                      End Sub)
            Assert.Equal({"Horario Copiado", "Los Horarios de las Cuentas seleccionadas serán Modificados"}, d.Mensajes)
        End Using
        For Each cuenta In {"5006", "5007"}
            ' concat_ws drops NULL values, so mar_ap1 showing "00:00:00" means both rows hold a
            ' midnight time there even though the source row left that column unset.
            Assert.Equal("08:00:00|18:30:00|13:00:00|17:00:00|True|False|True|00:15:00|00:00:00", Valor("select concat_ws('|', lun_ap1, lun_ci1, sab_ap2, sab_ci2, activo1, activo2, ret_cie_activo, ret_cie_dom, mar_ap1) from horario where cuenta_mst = ? and num_part = ?", cuenta, "001"))
        Next
        ' Salir creates a single horario row for 5006, which had none before.
        Assert.Equal("1", Valor("select count(*) from horario where cuenta_mst = ?", "5006"))
        Assert.Equal("1", Auditoria("5006", "AGREGA / MODIFICA HORARIOS"))
    End Sub

    <Fact>
    Public Sub ElAutotestYLaInactividadSeAplicanAOtrasParticiones()
        NuevaCuenta("5010", "CLIENTE 5010")
        Sql("insert into particiones (cuenta_mst, nom_cuenta, num_part, particion, test) values (?, ?, ?, ?, ?)", "5010", "CLIENTE 5010", "002", "SEGUNDA", "False")
        Using d As New ConSi
            EnCliente(d, "5010", Sub(c As frm_client)
                                     c.ComboBox3.SelectedItem = "001"
                                     ' Autotest and the second box are ticked and the picker set
                                     ' to Today plus 15 minutes, an interval of 00:15:00; Button13
                                     ' applies it, then ComboBox5 "3" with Button9 applies three
                                     ' days of inactivity.
                                     c.CheckBox1.Checked = True
                                     c.CheckBox2.Checked = True
                                     c.DateTimePicker1.Value = Today.AddMinutes(15)
                                     c.Button13.PerformClick()
                                     c.ComboBox5.Text = "3"
                                     c.Button9.PerformClick()
                                     c.Close()
                                 End Sub, Sub(f As Form) Aplicar(f, "5010", "002"))
            Assert.Equal({"Los Autotest de las Cuentas seleccionadas serán Modificados", "La Inactividad de las Cuentas seleccionadas será Modificada"}, d.Mensajes)
        End Using
        ' Partition 002 receives the applied values, with fecha_inact set to today's date in
        ' dd/MM/yyyy.
        Assert.Equal("True|00:15:00|True|3|" & Format(Now, "dd/MM/yyyy"), Valor("select concat_ws('|', test, intervalo, sincronico, inactividad, fecha_inact) from particiones where cuenta_mst = ? and num_part = ?", "5010", "002"))
        ' The autotest row for 002 carries the interval, the partition's own name, the flag, and
        ' temp2 equal to convert_hora of the interval plus 2.
        Assert.Equal("00:15:00|SEGUNDA|True|" & (convert_hora("00:15:00") + 2), Valor("select concat_ws('|', intervalo, particion, sincronico, temp2) from autotest where cuenta_mst = ? and num_part = ?", "5010", "002"))
        ' 001, edited on screen but never saved, gets no autotest row: the apply touches only
        ' ticked partitions.
        Assert.Equal("0", Valor("select count(*) from autotest where cuenta_mst = ? and num_part = ?", "5010", "001"))
    End Sub

    <Fact>
    Public Sub LosUsuariosSeGuardanAplicanEliminanYCopian()
        NuevaCuenta("5011", "CLIENTE 5011")
        Sql("insert into particiones (cuenta_mst, nom_cuenta, num_part, particion) values (?, ?, ?, ?)", "5011", "CLIENTE 5011", "002", "SEGUNDA")
        Dim guardado As String = ""
        Using d As New ConSi
            ' Answers for the copy: account 5011, partition 002, where the user will exist after
            ' the apply.
            d.Respuestas.Enqueue("5011")
            d.Respuestas.Enqueue("002")
            EnCliente(d, "5011", Sub(c As frm_client)
                                     c.ComboBox3.SelectedItem = "001"
                                     c.Button2.PerformClick()
                                     c.Close()
                                 End Sub,
                      Sub(f As Form)
                          Dim u = TryCast(f, frm_usr)
                          If u Is Nothing Then
                              Aplicar(f, "5011", "002")
                              Exit Sub
                          End If
                          Despues(u, Sub()
                                         u.ComboBox1.Text = "001"
                                         u.TextBox1.Text = "JUAN PEREZ"
                                         u.TextBox3.Text = "0991234567"
                                         u.TextBox4.Text = "CELULAR"
                                         u.TextBox7.Text = "GERENTE"
                                         ' Button1 saves the user as GERENTE; the F2 then changes
                                         ' the post to DUENO, and guardado captures that row plus
                                         ' the user combo, which must now list 001.
                                         u.Button1.PerformClick()
                                         u.TextBox7.Text = "DUENO"
                                         LlamarPrivado(u, "frm_usr_KeyDown", u, New KeyEventArgs(Keys.F2))
                                         guardado = Valor("select concat_ws('|', nombre, telefono1, titulo1, cargo, particion, nom_cuenta) from usuarios where cuenta_mst = ? and num_part = ? and usr = ?", "5011", "001", "001") & "|" & String.Join(",", u.ComboBox1.Items.Cast(Of String)())
                                         ' Apply user 001 to partition 002, then delete it from
                                         ' 001, giving one ELIMINA USUARIO entry, then copy 002's
                                         ' users back into 001.
                                         u.Button9.PerformClick()
                                         u.Button2.PerformClick()
                                         u.CopiarUsuariosToolStripMenuItem.PerformClick()
                                         u.Close()
                                     End Sub)
                      End Sub)
            Assert.Equal({"El Usuario de las Cuentas seleccionadas será Modificado", "Desea Eliminar el Usuario", "Usuarios Copiados"}, d.Mensajes)
        End Using
        Assert.Equal("JUAN PEREZ|0991234567|CELULAR|DUENO|PRINCIPAL|CLIENTE 5011|001", guardado)
        ' Both partitions end with the same user: 002 through the apply, 001 through the copy
        ' after the delete.
        For Each p In {"001", "002"}
            Assert.Equal("JUAN PEREZ|0991234567|CELULAR|DUENO", Valor("select concat_ws('|', nombre, telefono1, titulo1, cargo) from usuarios where cuenta_mst = ? and num_part = ? and usr = ?", "5011", p, "001"))
        Next
        ' The row in 002 keeps its own partition's name, SEGUNDA.
        Assert.Equal("SEGUNDA", Valor("select particion from usuarios where cuenta_mst = ? and num_part = ?", "5011", "002"))
        Assert.Equal("1", Auditoria("5011", "ELIMINA USUARIO 001"))
    End Sub

    <Fact>
    Public Sub LosNumerosEmergentesSeAgreganAplicanYQuitan()
        NuevaCuenta("5012", "CLIENTE 5012")
        ' 5013 is the apply target for the number added to 5012.
        NuevaCuenta("5013", "CLIENTE 5013")
        Dim listado As String = ""
        Using d As New ConSi
            EnCliente(d, "5012", Sub(c As frm_client)
                                     c.ComboBox3.SelectedItem = "001"
                                     c.Button12.PerformClick()
                                     c.Close()
                                 End Sub,
                      Sub(f As Form)
                          Dim em = TryCast(f, frm_emergentes)
                          If em Is Nothing Then
                              Aplicar(f, "5013", "001")
                              Exit Sub
                          End If
                          Despues(em, Sub()
                                          em.TextBox1.Text = "0998887766"
                                          em.TextBox2.Text = "MARIA"
                                          em.TextBox3.Text = "ESPOSA"
                                          em.ComboBox1.Text = "2"
                                          em.TextBox4.Text = "LLAMAR PRIMERO"
                                          em.Button1.PerformClick()
                                          ' The first row holds the number just added; its columns
                                          ' start with the account, as the expected listado shows.
                                          Dim fila = em.ListView1.Items(0)
                                          listado = String.Join("|", fila.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))
                                          fila.Selected = True
                                          fila.Focused = True
                                          ' Apply copies the number to 5013/001; Button2 then asks
                                          ' "Desea Quitar el Número" and removes it from 5012
                                          ' only.
                                          em.Button9.PerformClick()
                                          em.Button2.PerformClick()
                                          em.Close()
                                      End Sub)
                      End Sub)
            Assert.Equal({"El Numero Emergente de las Cuentas seleccionadas será Modificado", "Desea Quitar el Número"}, d.Mensajes)
        End Using
        Assert.Equal("5012|0998887766|MARIA|ESPOSA|2|LLAMAR PRIMERO", listado)
        Assert.Equal("0", Valor("select count(*) from emergentes where cuenta_mst = ?", "5012"))
        Assert.Equal("MARIA|ESPOSA|2|LLAMAR PRIMERO", Valor("select concat_ws('|', nombre, relacion, prioridad, observacion) from emergentes where cuenta_mst = ? and numero = ?", "5013", "0998887766"))
    End Sub

    <Fact>
    Public Sub LasTablasDeEventosSeCreanEditanCopianYBorran()
        ' The ALARMA type is inserted only when missing, so repeated runs keep a single row.
        If Valor("select count(*) from tipos where nombre = ?", "ALARMA") = "0" Then Sql("insert into tipos (nombre) values (?)", "ALARMA")
        ' Tables 51 and 52 are cleared in both tablas and tabla; 51 is then rebuilt with E130 and
        ' R401 as the copy source, while 52 does not exist yet.
        Sql("delete from tablas where tabla in (?, ?)", "51", "52")
        Sql("delete from tabla where tabla in (?, ?)", "51", "52")
        Sql("insert into tablas (tabla, nombre) values (?, ?)", "51", "ORIGEN")
        Sql("insert into tabla (tabla, codigo, descripcion, tipo, prioridad, nin_tra, autotest, entrada, salida) values (?, ?, ?, ?, ?, ?, ?, ?, ?)", "51", "E130", "ROBO", "ALARMA", "1", "False", "False", "False", "False")
        Sql("insert into tabla (tabla, codigo, descripcion, tipo, prioridad, nin_tra, autotest, entrada, salida, procedimiento) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", "51", "R401", "APERTURA", "APERTURA", "5", "False", "False", "True", "False", "LLAMAR")
        Dim guardado As String = ""
        Using d As New ConSi
            ' "DESTINO" names table 52 when its creation is confirmed; "51" is the source asked
            ' for by the copy.
            d.Respuestas.Enqueue("DESTINO")
            d.Respuestas.Enqueue("51")
            d.AlAbrir = Sub(f As Form)
                            Dim t = TryCast(f, frm_tabla)
                            If t Is Nothing Then
                                f.Close()
                                Exit Sub
                            End If
                            Despues(t, Sub()
                                           t.ComboBox1.Text = "52"
                                           ' Leaving the combo on an unknown table brings "La
                                           ' Tabla no Existe Desea Crearla"; the Yes and the
                                           ' queued name create table 52.
                                           LlamarPrivado(t, "ComboBox1_Leave", t.ComboBox1, EventArgs.Empty)
                                           t.ComboBox2.Text = "E110"
                                           t.TextBox2.Text = "ALARMA"
                                           t.ComboBox3.Text = "ALARMA"
                                           t.ComboBox4.Text = "1"
                                           ' The first Button1 stores E110 as ALARMA; the second,
                                           ' with a new description and CheckBox3 ticked, updates
                                           ' it, so guardado shows entrada True and salida False.
                                           t.Button1.PerformClick()
                                           t.TextBox2.Text = "ALARMA DE ROBO"
                                           t.CheckBox3.Checked = True
                                           t.Button1.PerformClick()
                                           guardado = Valor("select concat_ws('|', descripcion, tipo, prioridad, entrada, salida) from tabla where tabla = ? and codigo = ?", "52", "E110")
                                           ' The copy brings 51's codes into 52; E110 is then
                                           ' deleted, leaving exactly one matching audit entry.
                                           t.CopiarTablaToolStripMenuItem.PerformClick()
                                           t.ComboBox2.Text = "E110"
                                           t.Button2.PerformClick()
                                           t.Close()
                                       End Sub)
                        End Sub
            Formas.Frmmon.TablasDeEventosToolStripMenuItem.PerformClick()
            Assert.Equal({"La Tabla no Existe Desea Crearla", "Tabla Copiada", "Desea Eliminar el Código"}, d.Mensajes)
        End Using
        Assert.Equal("ALARMA DE ROBO|ALARMA|1|True|False", guardado)
        Assert.Equal("DESTINO", Valor("select nombre from tablas where tabla = ?", "52"))
        ' Copied codes take the target table's name DESTINO; coalesce turns a NULL procedimiento
        ' into an empty string, which concat_ws keeps, so the E130 entry ends with a trailing
        ' space.
        Assert.Equal("E130 ROBO DESTINO |R401 APERTURA DESTINO LLAMAR", Valor("select group_concat(concat_ws(' ', codigo, descripcion, nombre, coalesce(procedimiento, '')) order by codigo separator '|') from tabla where tabla = ?", "52"))
        Assert.Equal("1", Valor("select count(*) from aud_tellatra.historia where descripcion = ?", "ELIMINA CODIGO DE TABLA 52 - E110"))
    End Sub

    ''' <summary>Cells of a sheet written by reporte_excel, header and rows in order.</summary>
    Private Shared Function Celdas(archivo As String) As List(Of String)
        ' The lazy match stops each capture at the first closing tag, giving one entry per String
        ' cell in file order; cells of other types are not captured, and text comes back as
        ' written in the file, without unescaping.
        Return Text.RegularExpressions.Regex.Matches(IO.File.ReadAllText(archivo), "<ss:Data ss:Type=""String"">(.*?)</ss:Data>").Cast(Of Text.RegularExpressions.Match)().Select(Function(m) m.Groups(1).Value).ToList()
    End Function

    ''' <summary>Test input for the state forms: account 5020 with partition 001 open and
    ''' 002 closed, and account 5021 whose partitions last reported today, long ago and never.</summary>
    Private Shared Sub CuentasDeEstacion()
        ' The city QUITO and NuevaCuenta's address appear in the last columns of the history rows.
        NuevaCuenta("5020", "CLIENTE 5020")
        NuevaCuenta("5021", "CLIENTE 5021")
        Sql("update cliente set ciudad = ? where cuenta in (?, ?)", "QUITO", "5020", "5021")
        Sql("insert into particiones (cuenta_mst, nom_cuenta, num_part, particion) values (?, ?, ?, ?)", "5020", "CLIENTE 5020", "002", "SEGUNDA")
        ' 5020/001 has an apertura row and 002 a cierre row, giving one open and one closed
        ' partition.
        Sql("insert into apertura (cuenta_mst, nom_cuenta, num_part, particion, apertura) values (?, ?, ?, ?, ?)", "5020", "CLIENTE 5020", "001", "PRINCIPAL", "1")
        Sql("insert into cierre (cuenta_mst, nom_cuenta, num_part, particion, cierre) values (?, ?, ?, ?, ?)", "5020", "CLIENTE 5020", "002", "SEGUNDA", "1")
        For Each p In {"002", "003"}
            Sql("insert into particiones (cuenta_mst, nom_cuenta, num_part, particion) values (?, ?, ?, ?)", "5021", "CLIENTE 5021", p, "PARTE " & p)
        Next
        ' 5021/001 reported today, 002 on a fixed past date, and 003 has no history at all.
        Sql("insert into hist_cuentas (cuenta_mst, nom_cuenta, num_part, particion, codigo, tipo, descripcion, fecha, hora) values (?, ?, ?, ?, ?, ?, ?, ?, ?)", "5021", "CLIENTE 5021", "001", "PRINCIPAL", "E130", "ALARMA", "ROBO", Format(Now, "dd/MM/yyyy"), "10:00:00")
        Sql("insert into hist_cuentas (cuenta_mst, nom_cuenta, num_part, particion, codigo, tipo, descripcion, fecha, hora) values (?, ?, ?, ?, ?, ?, ?, ?, ?)", "5021", "CLIENTE 5021", "002", "PARTE 002", "R401", "APERTURA", "ABRE", "01/02/2020", "08:00:00")
    End Sub

    ''' <summary>Types archivo into Mono's save dialog and presses Save, once the dialog has listed its
    ''' folder (answering it earlier makes its folder thread fail).</summary>
    Private Shared Sub GuardarComo(f As Form, dialogo As SaveFileDialog, archivo As String)
        ' Fires once after one second: the handler disposes its own timer before doing anything
        ' else.
        Dim reloj As New Timer With {.Interval = 1000}
        AddHandler reloj.Tick, Sub()
                                   reloj.Dispose()
                                   ' Writes the file name into the dialog's private combo through
                                   ' reflection, then presses the window's AcceptButton; f must be
                                   ' the dialog's own modal window.
                                   GetType(FileDialog).GetField("fileNameComboBox", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(dialogo).Text = archivo
                                   CType(f.AcceptButton, Button).PerformClick()
                               End Sub
        reloj.Start()
    End Sub

    Private Shared Function Filas(lista As ListView, cuenta As String) As String
        ' Keeps rows whose first or second column is the account, joining each row's columns with
        ' "|" and the rows with ";"; an empty string means no row matched.
        Return String.Join(";", lista.Items.Cast(Of ListViewItem)().Where(Function(i) i.Text = cuenta Or i.SubItems(1).Text = cuenta).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))))
    End Function

    <Fact>
    Public Sub ElEstadoDeCuentasListaParticionesAbiertasYCerradasYLasExporta()
        CuentasDeEstacion()
        ' A group holding 5021, whose two partitions are both open and both closed.
        Sql("delete from grupos1 where id_grupo in (select id from grupos where nombre = ?)", "GRUPO 5021")
        Sql("delete from grupos where nombre = ?", "GRUPO 5021")
        Sql("insert into grupos (nombre, descripcion) values (?, ?)", "GRUPO 5021", "D")
        Sql("insert into grupos1 (id_grupo, cuenta_mst) values (?, ?)", Valor("select id from grupos where nombre = ?", "GRUPO 5021"), "5021")
        For Each p In {"002", "003"}
            ' Every partition of 5021 except 001 gets both an apertura and a cierre row.
            Sql("insert into apertura (cuenta_mst, nom_cuenta, num_part, particion, apertura) values (?, ?, ?, ?, ?)", "5021", "CLIENTE 5021", p, "PARTE " & p, "1")
            Sql("insert into cierre (cuenta_mst, nom_cuenta, num_part, particion, cierre) values (?, ?, ?, ?, ?)", "5021", "CLIENTE 5021", p, "PARTE " & p, "1")
        Next
        Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "cuentas_estado.xls")
        ' Deleted first so Celdas reads only the export written by this run.
        IO.File.Delete(archivo)
        Dim vistas As New List(Of String)
        Dim ec As Frm_ctr_aper_cie = Nothing
        Using d As New ConSi
            d.AlAbrir = Sub(f As Form)
                            ' The only other modal form here is the save dialog opened by the
                            ' export; ec is set by then, because the export runs from ec's own
                            ' step.
                            If TypeOf f IsNot Frm_ctr_aper_cie Then
                                GuardarComo(f, ec.SaveFileDialog1, archivo)
                                Exit Sub
                            End If
                            ec = CType(f, Frm_ctr_aper_cie)
                            Despues(ec, Sub()
                                            ' Each radio button is a view; one snapshot of 5020's
                                            ' rows is taken per view, in the order 3, 4, 2, 1.
                                            For Each r In {ec.RadioButton3, ec.RadioButton4, ec.RadioButton2, ec.RadioButton1}
                                                r.Checked = True
                                                vistas.Add(Filas(ec.ListView1, "5020"))
                                            Next
                                            ec.ExportarAExcelToolStripMenuItem.PerformClick()
                                            ' Filtering by the group leaves 5021, whose open and
                                            ' closed views both show 002 and 003 but not 001.
                                            ec.ComboBox1.Text = "GRUPO 5021"
                                            For Each r In {ec.RadioButton2, ec.RadioButton1}
                                                r.Checked = True
                                                vistas.Add(Filas(ec.ListView1, "5021"))
                                            Next
                                            ec.Close()
                                        End Sub)
                        End Sub
            Formas.Frmmon.EstadoDeCuentasToolStripMenuItem.PerformClick()
            Assert.Empty(d.Mensajes)
        End Using
        Assert.Equal({"5020|CLIENTE 5020|002|SEGUNDA", "5020|CLIENTE 5020|001|PRINCIPAL", "5020|CLIENTE 5020|002|SEGUNDA", "5020|CLIENTE 5020|001|PRINCIPAL",
                      "5021|CLIENTE 5021|002|PARTE 002;5021|CLIENTE 5021|003|PARTE 003", "5021|CLIENTE 5021|002|PARTE 002;5021|CLIENTE 5021|003|PARTE 003"}, vistas)
        Dim hoja = Celdas(archivo)
        ' The sheet row starting at the first "5020" cell holds account, partition name, client
        ' name, number and "Abierto", a different column order from the list.
        Assert.Equal({"5020", "PRINCIPAL", "CLIENTE 5020", "001", "Abierto"}, hoja.Skip(hoja.IndexOf("5020")).Take(5))
    End Sub

    <Fact>
    Public Sub LosUltimosHistoricosSeparanLasParticionesQueReportaronHoyYLosExporta()
        CuentasDeEstacion()
        Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "cuentas_historicos.xls")
        IO.File.Delete(archivo)
        Dim hoy As String = "", otras As String = ""
        Dim eh As Frm_est_hst = Nothing
        Using d As New ConSi
            d.AlAbrir = Sub(f As Form)
                            If TypeOf f IsNot Frm_est_hst Then
                                GuardarComo(f, eh.SaveFileDialog1, archivo)
                                Exit Sub
                            End If
                            eh = CType(f, Frm_est_hst)
                            Despues(eh, Sub()
                                            ' ListView1 holds partitions that reported today and
                                            ' ListView2 the rest, including those never heard
                                            ' from.
                                            hoy = Filas(eh.ListView1, "5021")
                                            otras = Filas(eh.ListView2, "5021")
                                            eh.ExportarAExcelToolStripMenuItem.PerformClick()
                                            eh.Close()
                                        End Sub)
                        End Sub
            Formas.Frmmon.UltimosHistoricosDeLasCuentasToolStripMenuItem.PerformClick()
            Assert.Empty(d.Mensajes)
        End Using
        Assert.Equal("5021|CLIENTE 5021|PRINCIPAL|001|" & Format(Now, "dd/MM/yyyy") & "|10:00:00|E130|ALARMA|ROBO|CALLE 5021|QUITO|", hoy)
        ' A partition with no history is listed with SIN placeholders and the no-events text;
        ' every row ends with an empty column, hence the trailing "|".
        Assert.Equal("5021|CLIENTE 5021|PARTE 002|002|01/02/2020|08:00:00|R401|APERTURA|ABRE|CALLE 5021|QUITO|;" &
                     "5021|CLIENTE 5021|PARTE 003|003|SIN FECHA|SIN HORA|SIN CODIGO|SIN TIPO|NO SE HA RECIVIDO EVENTOS|CALLE 5021|QUITO|", otras)
        Dim hoja = Celdas(archivo)
        ' The export carries a "Normal" cell among its rows.
        Assert.Contains("Normal", hoja)
        Assert.Contains("NO SE HA RECIVIDO EVENTOS", hoja)
    End Sub

    <Fact>
    Public Sub LaPizarraDeParticionesMuestraAperturasYCierresYAbreLaHistoria()
        CuentasDeEstacion()
        Dim historia As String = ""
        Using d As New ConSi
            d.AlAbrir = Sub(f As Form)
                            ' The double-clicked partition opens frm_dat_ev; its window title is
                            ' kept and the window closed.
                            If TypeOf f Is frm_dat_ev Then historia = f.Text
                            f.Close()
                        End Sub
            ' The private Button7 handler opens Frm_state without blocking; ConSi ignores it as it
            ' is not modal, so the test drives it directly through Formas.Frm_state.
            LlamarPrivado(Formas.Frmmon, "Button7_Click", Formas.Frmmon.Button7, EventArgs.Empty)
            Dim st = Formas.Frm_state
            ' The board refreshes every 20 seconds and runs as soon as it opens.
            Assert.Equal(20000, st.Timer1.Interval)
            Assert.True(st.Timer1.Enabled)
            ' CheckBox1 shows open partitions, icon index 0; for 5020 only 001 PRINCIPAL appears.
            ' Columns are read from the second on.
            st.CheckBox1.Checked = True
            Assert.Equal("5020|CLIENTE 5020|001|PRINCIPAL", String.Join(";", st.ListView1.Items.Cast(Of ListViewItem)().Where(Function(i) i.ImageIndex = 0 And i.SubItems(1).Text = "5020").Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Skip(1).Select(Function(s) s.Text)))))
            ' The timer rebuilds the board: a partition opened since shows up on its next tick.
            Sql("insert into apertura (cuenta_mst, num_part, apertura) values (?, ?, ?)", "5021", "001", "1")
            ' Shortening the interval and pumping messages for one second lets the board tick
            ' inside the test; DoEvents also keeps ConSi's timer running meanwhile.
            st.Timer1.Interval = 100
            Dim fin = Now.AddSeconds(1)
            Do While Now < fin
                Application.DoEvents()
            Loop
            Assert.Contains(st.ListView1.Items.Cast(Of ListViewItem)(), Function(i) i.SubItems(1).Text = "5021")
            ' Interval put back so the board does not refresh during the remaining checks.
            st.Timer1.Interval = 20000
            st.CheckBox1.Checked = False
            st.CheckBox2.Checked = True
            ' CheckBox2 shows closed partitions, icon index 1; Single requires exactly one 5020
            ' row there and throws on none or several.
            Dim cerrada = st.ListView1.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = "5020")
            Assert.Equal("002", cerrada.SubItems(3).Text)
            Assert.Equal(1, cerrada.ImageIndex)
            cerrada.Selected = True
            cerrada.Focused = True
            ' The row is selected and focused first, since the private double-click handler acts
            ' on it, opening the history caught in AlAbrir.
            LlamarPrivado(st, "ListView1_DoubleClick", st.ListView1, EventArgs.Empty)
            st.Close()
        End Using
        Assert.Equal("HISTORIA - CUENTA : 5020 - CLIENTE 5020 PARTICION: 002 - SEGUNDA", historia)
    End Sub

    <Fact>
    Public Sub LaParticionSeGuardaSoloConNumeroNombreTablaEIntervalo()
        NuevaCuenta("5030", "CLIENTE 5030")
        Dim recortado As String = ""
        Using d As New ConSi
            EnCliente(d, "5030", Sub(c As frm_client)
                                     ' Ticking autotest before any partition is chosen gives
                                     ' "Elija o Cree una Partición"; each later invalid attempt
                                     ' adds the next message of the expected list and stores
                                     ' nothing.
                                     c.CheckBox1.Checked = True
                                     LlamarPrivado(c, "CheckBox1_Click1", c.CheckBox1, EventArgs.Empty)
                                     c.Button4.PerformClick()
                                     c.Button1.PerformClick()
                                     ' The combo keeps three characters, so "1234" becomes "123";
                                     ' "07" then fails the three-digit check on leaving.
                                     c.ComboBox3.Text = "1234"
                                     recortado = c.ComboBox3.Text
                                     c.ComboBox3.Text = "07"
                                     LlamarPrivado(c, "ComboBox3_Leave", c.ComboBox3, EventArgs.Empty)
                                     c.ComboBox3.Text = "002"
                                     c.TextBox4.Text = ""
                                     c.Button4.PerformClick()
                                     c.TextBox4.Text = "BODEGA"
                                     c.ComboBox4.Text = ""
                                     c.Button4.PerformClick()
                                     c.ComboBox4.Text = "01"
                                     c.CheckBox1.Checked = True
                                     ' A zero interval with autotest ticked is refused both by
                                     ' Button4 and by the autotest apply, hence that message
                                     ' twice.
                                     c.DateTimePicker1.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                                     c.Button4.PerformClick()
                                     c.Button13.PerformClick()
                                     c.CheckBox1.Checked = False
                                     ' Sincronico without autotest is refused, and an empty day
                                     ' count stops the inactivity apply.
                                     c.CheckBox2.Checked = True
                                     c.Button4.PerformClick()
                                     c.ComboBox5.Text = ""
                                     c.Button9.PerformClick()
                                     c.Close()
                                 End Sub)
            Assert.Equal({"Elija o Cree una Partición", "Ingrese el nùmero de Particiòn", "Ingrese el número de Partición",
                          "Ingrese 3 Dígitos para Partición",
                          "Ingrese el Nombre de la Particiòn", "Ingrese el Nùmero de Tabla", "Ingrese el Intervalo del Test", "Ingrese el Intervalo del Test",
                          "Para Habilitar Sincrónico debe habilitar Autotest", "Para Habilitar el Control de Inactividad debe Seleccionar el Número de Días"}, d.Mensajes)
        End Using
        Assert.Equal("123", recortado)
        ' After all the refused attempts only partition 001 exists and no autotest row was
        ' written.
        Assert.Equal("001", Valor("select group_concat(num_part) from particiones where cuenta_mst = ?", "5030"))
        Assert.Equal("0", Valor("select count(*) from autotest where cuenta_mst = ?", "5030"))
    End Sub

    <Fact>
    Public Sub ElHorarioNoSeGuardaNiAplicaSiUnTurnoCierraAntesDeAbrir()
        NuevaCuenta("5031", "CLIENTE 5031")
        ' An empty row for the partition, so intermedio can tell whether any save has filled
        ' mar_ap1 or mar_ci1.
        Sql("insert into horario (cuenta_mst, num_part) values (?, ?)", "5031", "001")
        Dim intermedio As String = ""
        Using d As New ConSi
            EnCliente(d, "5031", Sub(c As frm_client)
                                     c.ComboBox3.SelectedItem = "001"
                                     c.Button1.PerformClick()
                                     c.Close()
                                 End Sub,
                      Sub(f As Form)
                          Dim h = TryCast(f, frm_horarios)
                          If h Is Nothing Then
                              f.Close()
                              Exit Sub
                          End If
                          Despues(h, Sub()
                                         ' 19:00 and 07:00 on this pair of pickers are refused by
                                         ' Salir and again by the apply, each time with "Error en
                                         ' la Asignación de Horario".
                                         h.DateTimePicker2.Value = Today.AddHours(19)
                                         h.DateTimePicker9.Value = Today.AddHours(7)
                                         h.SalirToolStripMenuItem.PerformClick()
                                         h.AplicarHorariosAToolStripMenuItem.PerformClick()
                                         ' With 08:45 and 08:10 and DateTimePicker15 at 20:00,
                                         ' Escape is refused a third time; intermedio is empty
                                         ' because concat_ws over NULL columns gives "" while
                                         ' nothing is saved.
                                         h.DateTimePicker2.Value = Today.AddHours(8).AddMinutes(45)
                                         h.DateTimePicker9.Value = Today.AddHours(8).AddMinutes(10)
                                         h.DateTimePicker15.Value = Today.AddHours(20)
                                         LlamarPrivado(h, "frm_horarios_KeyDown", h, New KeyEventArgs(Keys.Escape))
                                         intermedio = Valor("select concat_ws('|', mar_ap1, mar_ci1) from horario where cuenta_mst = ?", "5031")
                                         ' With DateTimePicker15 back at midnight Salir saves:
                                         ' mar_ap1 08:45, mar_ci1 08:10, lun_ap2 00:00:00, and one
                                         ' audit entry.
                                         h.DateTimePicker15.Value = Today
                                         h.SalirToolStripMenuItem.PerformClick()
                                     End Sub)
                      End Sub)
            Assert.Equal({"Error en la Asignación de Horario", "Error en la Asignación de Horario", "Error en la Asignación de Horario"}, d.Mensajes)
        End Using
        Assert.Equal("", intermedio)
        Assert.Equal("08:45:00|08:10:00|00:00:00", Valor("select concat_ws('|', mar_ap1, mar_ci1, lun_ap2) from horario where cuenta_mst = ?", "5031"))
        Assert.Equal("1", Auditoria("5031", "AGREGA / MODIFICA HORARIOS"))
    End Sub

    <Fact>
    Public Sub AplicarAVariasActualizaLoQueYaExisteYSoloTocaLasMarcadas()
        NuevaCuenta("5032", "CLIENTE 5032")
        For Each p In {"002", "003"}
            ' Partitions 002 and 003 both start with autotest on and an autotest row; zone 005
            ' VIEJA already exists in 002.
            Sql("insert into particiones (cuenta_mst, nom_cuenta, num_part, particion, test) values (?, ?, ?, ?, ?)", "5032", "CLIENTE 5032", p, "PARTE " & p, "True")
            Sql("insert into autotest (cuenta_mst, num_part, intervalo) values (?, ?, ?)", "5032", p, "01:00:00")
        Next
        Sql("insert into zonas (cuenta_mst, num_part, zona, descripcion, inactiva) values (?, ?, ?, ?, ?)", "5032", "002", "005", "VIEJA", "False")
        Using d As New ConSi
            EnCliente(d, "5032", Sub(c As frm_client)
                                     c.ComboBox3.SelectedItem = "001"
                                     ' Autotest off is applied to 002 only: its test turns False
                                     ' and its autotest row goes, while 003 keeps both.
                                     c.CheckBox1.Checked = False
                                     c.Button13.PerformClick()
                                     c.Button3.PerformClick()
                                     c.Close()
                                 End Sub,
                      Sub(f As Form)
                          Dim z = TryCast(f, frm_zonas)
                          If z Is Nothing Then
                              Aplicar(f, "5032", "002")
                              Exit Sub
                          End If
                          Despues(z, Sub()
                                         ' Applying zone 005 as NUEVA updates the row already in
                                         ' 002 rather than adding one; 001 gets no row, and one
                                         ' MODIFICA ZONA 005 entry is audited.
                                         z.ComboBox1.Text = "005"
                                         z.TextBox1.Text = "NUEVA"
                                         z.Button9.PerformClick()
                                         z.Close()
                                     End Sub)
                      End Sub)
        End Using
        Assert.Equal("False|True", Valor("select group_concat(test order by num_part separator '|') from particiones where cuenta_mst = ? and num_part > ?", "5032", "001"))
        Assert.Equal("003", Valor("select group_concat(num_part) from autotest where cuenta_mst = ?", "5032"))
        Assert.Equal("002 NUEVA", Valor("select group_concat(concat(num_part, ' ', descripcion)) from zonas where cuenta_mst = ? and zona = ?", "5032", "005"))
        Assert.Equal("1", Auditoria("5032", "MODIFICA ZONA 005"))
    End Sub

    <Fact>
    Public Sub CopiarZonasYHorariosPideCuentaDeCuatroYParticionDeTresDigitos()
        NuevaCuenta("5033", "CLIENTE 5033")
        Sql("insert into horario (cuenta_mst, num_part, lun_ap1) values (?, ?, ?)", "5033", "001", "09:00:00")
        NuevaCuenta("5034", "CLIENTE 5034")
        Sql("insert into zonas (cuenta_mst, num_part, zona, descripcion) values (?, ?, ?, ?)", "5034", "001", "001", "PUERTA")
        Dim cargado As String = ""
        Using d As New ConSi
            ' Answers for four horario copies, in queue order: "" stops at the account, "503"
            ' fails the four digits, "5034" with "01" fails the three digits, "9999" with "001"
            ' passes both checks.
            For Each r In {"", "503", "5034", "01", "9999", "001"}
                d.Respuestas.Enqueue(r)
            Next
            EnCliente(d, "5033", Sub(c As frm_client)
                                     c.ComboBox3.SelectedItem = "001"
                                     c.Button1.PerformClick()
                                     ' Inserted during the step so partition 001 already has a
                                     ' zone when the zone editor opens; the copy then answers "Ya
                                     ' Existen Zonas en esta Partición", leaving only 009.
                                     Sql("insert into zonas (cuenta_mst, num_part, zona, descripcion) values (?, ?, ?, ?)", "5033", "001", "009", "PROPIA")
                                     c.Button3.PerformClick()
                                     c.Close()
                                 End Sub,
                      Sub(f As Form)
                          Dim h = TryCast(f, frm_horarios)
                          Dim z = TryCast(f, frm_zonas)
                          If h IsNot Nothing Then
                              Despues(h, Sub()
                                             For i = 1 To 4
                                                 ' After the fourth copy the first picker still shows
                                                 ' 09:00, the time loaded from 5033's own row.
                                                 h.CopiarHorariosToolStripMenuItem.PerformClick()
                                             Next
                                             cargado = Format(h.DateTimePicker1.Value, "HH:mm")
                                             h.Close()
                                         End Sub)
                          ElseIf z IsNot Nothing Then
                              Despues(z, Sub()
                                             ' The queue is empty by now; ConSi types "" into any
                                             ' input box this opens.
                                             z.CopiarUsuariosToolStripMenuItem.PerformClick()
                                             z.Close()
                                         End Sub)
                          Else
                              f.Close()
                          End If
                      End Sub)
            Assert.Equal({"Debe Ingresar el número de Cuenta a Copiar", "El Número de Cuenta debe tener 4 Digitos", "El Número de Partición debe tener 3 Digitos", "Ya Existen Zonas en esta Partición"}, d.Mensajes)
        End Using
        Assert.Equal("09:00", cargado)
        Assert.Equal("009", Valor("select group_concat(zona) from zonas where cuenta_mst = ?", "5033"))
    End Sub

    ''' <summary>
    ''' Like Dialogos, but answers every MsgBox with Yes (the delete questions) and takes a form shown
    ''' again (the default instances) as a new window.
    ''' </summary>
    Private Class ConSi
        Implements IDisposable
        ''' <summary>
        ''' Text of every message box, in the order they appeared.
        ''' </summary>
        Public ReadOnly Mensajes As New List(Of String)
        ''' <summary>
        ''' Answers for input boxes, one taken per box; an empty queue answers "".
        ''' </summary>
        Public ReadOnly Respuestas As New Queue(Of String)
        ''' <summary>
        ''' Handler for modal forms that are neither message nor input boxes; without it such forms
        ''' are closed.
        ''' </summary>
        Public AlAbrir As Action(Of Form)
        ''' <summary>
        ''' Forms already handled while open, so one that stays up across many ticks is handled only
        ''' once.
        ''' </summary>
        Private ReadOnly vistos As New HashSet(Of Form)
        ''' <summary>
        ''' Its ticks run on the UI thread from whatever message loop is pumping, including a
        ''' ShowDialog loop started by the test.
        ''' </summary>
        Private WithEvents reloj As New Timer With {.Interval = 50}

        Public Sub New()
            reloj.Start()
        End Sub

        Private Sub reloj_Tick(sender As Object, e As EventArgs) Handles reloj.Tick
            ' ToList copies OpenForms first, since answering or closing a form changes the
            ' collection during the loop.
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                ' Only visible modal forms are handled, each once; HashSet.Add returns False for a
                ' form already seen.
                If Not f.Modal OrElse Not f.Visible OrElse Not vistos.Add(f) Then Continue For
                ' A default instance shown again after closing counts as a new window.
                Dim cerrado As FormClosedEventHandler = Nothing
                ' The handler removes itself along with the form's entry, so a default instance
                ' shown again is handled anew and handlers do not pile up.
                cerrado = Sub()
                              vistos.Remove(f)
                              RemoveHandler f.FormClosed, cerrado
                          End Sub
                AddHandler f.FormClosed, cerrado
                ' A form type with a private msgbox_text field is taken as a message box; its text
                ' is recorded and Yes set as the result, which closes the modal box.
                Dim texto = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                If texto IsNot Nothing Then
                    Mensajes.Add(CStr(texto.GetValue(f)))
                    f.DialogResult = DialogResult.Yes
                ElseIf f.GetType() Is GetType(Form) Then
                    ' Mono's InputBox is a plain Form holding one TextBox.
                    Dialogos.Todos(f).OfType(Of TextBox)().First().Text = If(Respuestas.Count > 0, Respuestas.Dequeue(), "")
                    f.DialogResult = DialogResult.OK
                ElseIf AlAbrir IsNot Nothing Then
                    AlAbrir(f)
                Else
                    f.Close()
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Stopping the timer ends the answering of dialogs, so forms opened after the Using
            ' block are left to the test.
            reloj.Stop()
            reloj.Dispose()
        End Sub
    End Class

End Class
