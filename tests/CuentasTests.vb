''' <summary>
''' Account administration (issue 5): the account manager, the client record, partitions, zones,
''' schedules, apply-to-many, users, emergency numbers, event code tables and the state forms, each
''' from the menu or button that opens it. Accounts 5001 to 5099 belong to these tests.
''' </summary>
Public Class CuentasTests
    Private ReadOnly Formas As Tellatra.My.MyProject.MyForms = Tellatra.My.MyProject.Forms

    Public Sub New()
        Preparar()
        If rst19 Is Nothing Then database()
    End Sub

    ''' <summary>Runs a step on the open modal form from its own message loop, so the dialogs it
    ''' opens are answered too.</summary>
    Private Shared Sub Despues(f As Form, paso As Action)
        f.BeginInvoke(paso)
    End Sub

    ''' <summary>Test input: account cuenta in cliente with partition 001, nothing else.</summary>
    Private Shared Sub NuevaCuenta(cuenta As String, nombre As String)
        For Each tabla In {"particiones", "usuarios", "zonas", "horario", "autotest", "apertura", "cierre", "emergentes", "hist_cuentas"}
            Sql("delete from " & tabla & " where cuenta_mst = ?", cuenta)
        Next
        Sql("delete from cliente where cuenta = ?", cuenta)
        Sql("insert into cliente (cuenta, nombre, direccion, estacion) values (?, ?, ?, ?)", cuenta, nombre, "CALLE " & cuenta, "0")
        Sql("insert into particiones (cuenta_mst, nom_cuenta, num_part, particion, tabla, test, intervalo, sincronico, llamada, ctr_apertura) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", cuenta, nombre, "001", "PRINCIPAL", "01", "False", "00:00:00", "False", "False", "False")
    End Sub

    Private Shared Function Auditoria(cuenta As String, descripcion As String) As String
        Return Valor("select count(*) from aud_tellatra.historia where cuenta_mst = ? and descripcion like ?", cuenta, descripcion & "%")
    End Function

    ''' <summary>Opens frm_client on the account as the monitor's "Modificar Cuenta" does, and runs
    ''' paso on it once it is shown; paso must close it.</summary>
    Private Sub EnCliente(d As Object, cuenta As String, paso As Action(Of frm_client), Optional otros As Action(Of Form) = Nothing)
        Dim alAbrir As Action(Of Form) = Sub(f As Form)
                                              If TypeOf f Is frm_client Then
                                                  Despues(f, Sub() paso(CType(f, frm_client)))
                                              ElseIf otros IsNot Nothing Then
                                                  otros(f)
                                              Else
                                                  f.Close()
                                              End If
                                          End Sub
        d.AlAbrir = alAbrir
        Assert.True(Formas.frm_opclient.modif_cli(cuenta))
    End Sub

    <Fact>
    Public Sub AdministrarCuentasAgregaBuscaYEliminaLaCuenta()
        NuevaCuenta("5001", "X")
        Sql("delete from particiones where cuenta_mst = ?", "5001")
        Sql("delete from cliente where cuenta = ?", "5001")
        Dim buscados As New List(Of String)
        Dim abierta As String = ""
        Using d As New ConSi
            d.AlAbrir = Sub(f As Form)
                            Dim op = TryCast(f, frm_opclient)
                            Dim ev = TryCast(f, frm_dat_ev)
                            If op IsNot Nothing Then
                                Despues(op, Sub()
                                                op.Button1.PerformClick()
                                                op.TextBox1.Text = "5001"
                                                op.Button1.PerformClick()
                                                Sql("update cliente set nombre = ? where cuenta = ?", "BUSCADA CINCO MIL UNO", "5001")
                                                op.TextBox1.Text = "5001"
                                                op.Button1.PerformClick()
                                                op.TextBox4.Text = "CINCO MIL"
                                                op.RadioButton4.Checked = True
                                                op.Button5.PerformClick()
                                                op.TextBox3.Text = "5001"
                                                op.Button2.PerformClick()
                                                op.Close()
                                            End Sub)
                            ElseIf ev IsNot Nothing Then
                                Despues(ev, Sub()
                                                For Each it As ListViewItem In ev.ListView1.Items
                                                    buscados.Add(it.Text)
                                                Next
                                                ev.ListView1.Items(0).Selected = True
                                                ev.ListView1.Items(0).Focused = True
                                                LlamarPrivado(ev, "ListView1_DoubleClick", ev.ListView1, EventArgs.Empty)
                                            End Sub)
                            ElseIf TypeOf f Is frm_client Then
                                abierta &= CType(f, frm_client).Label1.Text & ";"
                                f.Close()
                            Else
                                f.Close()
                            End If
                        End Sub
            Formas.Frmmon.AdministrarCuentasToolStripMenuItem.PerformClick()
            Assert.Equal({"Ingrese el número de Cuenta", "La Cuenta ya está Ingresada", "Desea Eliminar la Cuenta"}, d.Mensajes)
        End Using
        Assert.Equal({"5001"}, buscados)
        Assert.Equal("5001;5001;", abierta)
        Assert.Equal("0", Valor("select count(*) from cliente where cuenta = ?", "5001"))
        Assert.Equal("0", Valor("select count(*) from particiones where cuenta_mst = ?", "5001"))
        Assert.Equal("1", Auditoria("5001", "CREACION NUEVA CUENTA"))
        Assert.Equal("1", Auditoria("5001", "ELIMINA CUENTA"))
    End Sub

    <Fact>
    Public Sub LaFichaDelClienteMuestraLaCiudadYGuardaElNombreEnLasParticiones()
        NuevaCuenta("5002", "NOMBRE VIEJO")
        Sql("delete from ciudad where nombre = ?", "CIUDAD 5002")
        Sql("insert into ciudad (nombre, telef_pol1, telef_bomb1, telef_hosp3) values (?, ?, ?, ?)", "CIUDAD 5002", "101", "102", "103")
        Sql("insert into zonas (cuenta_mst, nom_cuenta, num_part, zona, descripcion) values (?, ?, ?, ?, ?)", "5002", "NOMBRE VIEJO", "001", "001", "PUERTA")
        Dim cargado As String = "", telefonos As String = ""
        Using d As New Dialogos
            EnCliente(d, "5002", Sub(c As frm_client)
                                     cargado = c.TextBox1.Text & "|" & c.TextBox2.Text
                                     c.ComboBox1.SelectedItem = "CIUDAD 5002"
                                     telefonos = c.Label18.Text & c.Label21.Text & c.Label26.Text
                                     c.TextBox1.Text = "NOMBRE NUEVO"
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
                                     c.ComboBox3.Text = "002"
                                     LlamarPrivado(c, "ComboBox3_SelectedIndexChanged", c.ComboBox3, EventArgs.Empty)
                                     c.TextBox4.Text = "BODEGA"
                                     c.ComboBox4.Text = "01"
                                     c.CheckBox1.Checked = True
                                     c.DateTimePicker1.Text = FormatDateTime(CDate("00:30:00"), DateFormat.LongTime)
                                     LlamarPrivado(c, "frm_client_KeyDown", c, New KeyEventArgs(Keys.F2))
                                     guardada = Valor("select concat(particion, '|', tabla, '|', test, '|', intervalo) from particiones where cuenta_mst = ? and num_part = ?", "5003", "002") & "|" &
                                                Valor("select concat(intervalo, '|', nom_cuenta) from autotest where cuenta_mst = ? and num_part = ?", "5003", "002") & "|" &
                                                Valor("select particion from horario where cuenta_mst = ? and num_part = ?", "5003", "002")
                                     c.Button5.PerformClick()
                                     c.Close()
                                 End Sub)
            Assert.Equal({"No Existe la Partición Crear una Nueva", "Desea Eliminar la Partición"}, d.Mensajes)
        End Using
        ' The interval is kept in the culture's long time form, as the picker shows it.
        Dim media = FormatDateTime(CDate("00:30:00"), DateFormat.LongTime)
        Assert.Equal("BODEGA|01|True|" & media & "|" & media & "|CLIENTE 5003|BODEGA", guardada)
        Assert.Equal("1", Auditoria("5003", "CREACION NUEVA PARTICION"))
        Assert.Equal("1", Auditoria("5003", "ELIMINA PARTICION"))
        For Each tabla In {"particiones", "autotest", "horario"}
            Assert.Equal("0", Valor("select count(*) from " & tabla & " where cuenta_mst = ? and num_part = ?", "5003", "002"))
        Next
        Assert.Equal("1", Valor("select count(*) from particiones where cuenta_mst = ?", "5003"))
    End Sub

    ''' <summary>
    ''' Answers every MsgBox with Yes (for the delete questions), types Respuestas into InputBoxes and
    ''' hands other modal forms to AlAbrir, like Dialogos.
    ''' </summary>
    Private Class ConSi
        Implements IDisposable
        Public ReadOnly Mensajes As New List(Of String)
        Public ReadOnly Respuestas As New Queue(Of String)
        Public AlAbrir As Action(Of Form)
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
                ElseIf f.GetType().Assembly Is GetType(Interaction).Assembly Then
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
            reloj.Stop()
            reloj.Dispose()
        End Sub
    End Class

End Class
