' Drives the program's own forms through their My.Forms default instances, the way a user opens
' them from the monitor's menus and the account form, and checks what each form leaves in the
' database. Each test first deletes and seeds its own rows with Sql. It then works a form, either
' shown directly or opened modally and handled through Dialogos.AlAbrir, and reads the results
' back as text with Valor. Messages the forms show are gathered in the Mensajes of a Dialogos or
' DialogosSi scope and compared in order. xUnit builds a new instance for every test, so the
' constructor and Dispose bracket each one: the station label reads 77 during the test and is
' restored afterwards.
Imports System.Reflection

''' <summary>
''' Miscellaneous settings, an account's groups, panel data, photos, reminders, disabling
''' accounts, the external application of a number and polling, each opened as the program opens
''' it. Accounts 7001 to 7099, station 77.
''' </summary>
Public Class AjustesTests
    Implements IDisposable

    ''' <summary>
    ''' Reading a My.Forms property creates the form again once it has been disposed, so tests call
    ''' Dispose and then read the property to get a fresh form with no state left by an earlier
    ''' test.
    ''' </summary>
    Private ReadOnly Formas As Tellatra.My.MyProject.MyForms = Tellatra.My.MyProject.Forms
    ''' <summary>
    ''' Holds the station shown on Frmmon before the test, so Dispose can put it back.
    ''' </summary>
    Private ReadOnly estacion As String

    Public Sub New()
        Preparar()
        ' database() runs only while rst19 is still Nothing, so later tests reuse what the first
        ' one set up.
        If rst19 Is Nothing Then database()
        estacion = Formas.Frmmon.Label12.Text
        ' Rows the forms write carry this station; the comentarios and deshabilitada checks below
        ' expect 77.
        Formas.Frmmon.Label12.Text = "77"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a copy first because closing a form removes it from Application.OpenForms
        ' during the loop. Modal forms and Frmmon stay open, and Frmmon keeps the label restored
        ' on the next line.
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal AndAlso Not TypeOf f Is Frmmon Then f.Close()
        Next
        Formas.Frmmon.Label12.Text = estacion
    End Sub

    ''' <summary>The account that frm_client shows, as the account manager leaves it.</summary>
    Private Sub Cliente(cuenta As String, nombre As String)
        ' Forms opened for an account read it from here, e.g. Cliente("7020", "CLIENTE 7020")
        ' makes Frm_panel's header read "7020 - CLIENTE 7020".
        Formas.frm_client.Label1.Text = cuenta
        Formas.frm_client.TextBox1.Text = nombre
    End Sub

    ''' <summary>Runs accion on the modal form of type T once its modal loop runs; closes any other.</summary>
    Private Shared Sub Al(Of T As Form)(d As Dialogos, accion As Action(Of T))
        d.AlAbrir = Sub(f)
                        If TypeOf f Is T Then
                            ' Queuing the action with BeginInvoke lets ShowDialog start its loop
                            ' before the clicks run. The action must end by closing the form, or
                            ' the opener's call never returns.
                            f.BeginInvoke(Sub() accion(DirectCast(f, T)))
                        Else
                            ' Any other form that opens is closed at once, so an unexpected modal
                            ' form cannot block the test.
                            f.Close()
                        End If
                    End Sub
    End Sub

    Private Shared Sub Elegir(lista As ListView, texto As String)
        ' First throws when no row has this text, so the test fails here instead of clicking with
        ' nothing chosen. Both Focused and Selected are set so the row counts as chosen whichever
        ' of the two the form reads.
        Dim fila = lista.Items.Cast(Of ListViewItem)().First(Function(x) x.Text = texto)
        fila.Focused = True
        fila.Selected = True
    End Sub

    ''' <summary>Answers Yes to the code's Yes/No questions while in use, keeping their text.</summary>

    ' ---- miscellaneous settings ----

    <Fact>
    Public Sub MiscelaneasGuardaCiudadGrupoYTipo()
        Sql("delete from ciudad where nombre = ?", "CIUDAD 7001")
        Sql("delete from grupos where nombre = ?", "GRUPO 7001")
        Sql("delete from tipos where nombre = ?", "TIPO 7001")
        Using d As New Dialogos
            Al(Of frm_misc)(d, Sub(m)
                                   ' On each tab the first button is clicked before the boxes are
                                   ' filled. Button2, Button7 and Button12 save the city, group
                                   ' and type, as the empty-name checks of the next test show.
                                   m.Button1.PerformClick()
                                   m.TextBox1.Text = "CIUDAD 7001"
                                   m.TextBox2.Text = "101"
                                   m.TextBox5.Text = "102"
                                   m.TextBox8.Text = "103"
                                   m.Button2.PerformClick()
                                   m.TabControl1.SelectedIndex = 1
                                   m.Button6.PerformClick()
                                   m.TextBox11.Text = "GRUPO 7001"
                                   m.TextBox12.Text = "DESCRIPCION 7001"
                                   m.Button7.PerformClick()
                                   m.TabControl1.SelectedIndex = 2
                                   m.Button11.PerformClick()
                                   m.TextBox13.Text = "TIPO 7001"
                                   m.Button12.PerformClick()
                                   m.Close()
                               End Sub)
            ' The menu opens frm_misc modally, so this call returns only after the queued action
            ' has closed it.
            Formas.Frmmon.MiscelaneasToolStripMenuItem.PerformClick()
            ' An empty list means every save passed the form's checks.
            Assert.Empty(d.Mensajes)
        End Using
        ' TextBox2, TextBox5 and TextBox8 land in telef_pol1, telef_bomb1 and telef_hosp1, which
        ' concat joins as 101|102|103.
        Assert.Equal("101|102|103", Valor("select concat(telef_pol1,'|',telef_bomb1,'|',telef_hosp1) from ciudad where nombre = ?", "CIUDAD 7001"))
        Assert.Equal("DESCRIPCION 7001", Valor("select descripcion from grupos where nombre = ?", "GRUPO 7001"))
        Assert.Equal("TIPO 7001", Valor("select nombre from tipos where nombre = ?", "TIPO 7001"))
    End Sub

    <Fact>
    Public Sub MiscelaneasPideElNombreYNoRepiteNombres()
        ' The city and type are seeded so that saving the same names again hits the duplicate
        ' check.
        Sql("delete from ciudad where nombre = ?", "CIUDAD 7002")
        Sql("insert into ciudad (nombre) values (?)", "CIUDAD 7002")
        Sql("delete from tipos where nombre = ?", "TIPO 7002")
        Sql("insert into tipos (nombre) values (?)", "TIPO 7002")
        Formas.frm_misc.Dispose()
        Dim m = Formas.frm_misc
        m.Show()
        Using d As New Dialogos
            m.TabControl1.SelectedIndex = 0
            ' The three saves with empty names give the three "Ingrese el Nombre" messages.
            m.Button2.PerformClick()
            m.TabControl1.SelectedIndex = 1
            m.Button7.PerformClick()
            m.TabControl1.SelectedIndex = 2
            m.Button12.PerformClick()
            m.TabControl1.SelectedIndex = 0
            m.TextBox1.Text = "CIUDAD 7002"
            ' This save and the type save below reuse the seeded names and give "El Nombre ya
            ' Existe". Button3 with no row selected then gives "Elija un Registro de la Lista".
            m.Button2.PerformClick()
            m.TabControl1.SelectedIndex = 2
            m.TextBox13.Text = "TIPO 7002"
            m.Button12.PerformClick()
            m.TabControl1.SelectedIndex = 0
            m.Button3.PerformClick()
            Application.DoEvents()
            Assert.Equal({"Ingrese el Nombre", "Ingrese el Nombre", "Ingrese el Nombre", "El Nombre ya Existe", "El Nombre ya Existe", "Elija un Registro de la Lista"}, d.Mensajes)
        End Using
        m.Close()
        ' A count of 1 shows the refused saves added no row.
        Assert.Equal("1", Valor("select count(*) from ciudad where nombre = ?", "CIUDAD 7002"))
        Assert.Equal("1", Valor("select count(*) from tipos where nombre = ?", "TIPO 7002"))
    End Sub

    <Fact>
    Public Sub MiscelaneasModificaYEliminaCiudadYGrupo()
        ' The like pattern also removes "CIUDAD 7003 B", the name this test renames the city to.
        Sql("delete from ciudad where nombre like ?", "CIUDAD 7003%")
        Sql("insert into ciudad (nombre, telef_pol1) values (?, ?)", "CIUDAD 7003", "301")
        Sql("delete from cliente where cuenta = ?", "7003")
        ' The client refers to the city by name, so the rename can be checked to reach
        ' cliente.ciudad.
        Sql("insert into cliente (cuenta, ciudad) values (?, ?)", "7003", "CIUDAD 7003")
        Sql("delete from grupos where nombre like ?", "GRUPO 7003%")
        Sql("insert into grupos (nombre, descripcion) values (?, ?)", "GRUPO 7003", "D")
        Dim id = Valor("select id from grupos where nombre = ?", "GRUPO 7003")
        ' grupos1 links the account to the group id; deleting the group must also remove this
        ' link.
        Sql("insert into grupos1 (id_grupo, cuenta_mst) values (?, ?)", id, "7003")
        Formas.frm_misc.Dispose()
        Dim m = Formas.frm_misc
        m.Show()
        m.TabControl1.SelectedIndex = 0
        Elegir(m.ListView1, "CIUDAD 7003")
        ' Button3 loads the selected city into the boxes, which shows in TextBox2 reading 301.
        m.Button3.PerformClick()
        Assert.Equal("301", m.TextBox2.Text)
        m.TextBox1.Text = "CIUDAD 7003 B"
        m.TextBox2.Text = "302"
        ' Saving after a load updates the row in place. The old name is gone, and the client now
        ' points to the new one.
        m.Button2.PerformClick()
        Assert.Equal("302", Valor("select telef_pol1 from ciudad where nombre = ?", "CIUDAD 7003 B"))
        Assert.Equal("0", Valor("select count(*) from ciudad where nombre = ?", "CIUDAD 7003"))
        Assert.Equal("CIUDAD 7003 B", Valor("select ciudad from cliente where cuenta = ?", "7003"))
        m.TabControl1.SelectedIndex = 1
        Elegir(m.ListView2, "GRUPO 7003")
        ' Button8 loads the group. Saving it keeps the same id, so the edit updated the row rather
        ' than adding one.
        m.Button8.PerformClick()
        m.TextBox12.Text = "DESCRIPCION 7003"
        m.Button7.PerformClick()
        Assert.Equal("DESCRIPCION 7003|" & id, Valor("select concat(descripcion,'|',id) from grupos where nombre = ?", "GRUPO 7003"))
        ' DialogosSi answers each confirmation. Button4 deletes the selected city and Button9 the
        ' selected group, each after one question.
        Using s As New DialogosSi
            m.TabControl1.SelectedIndex = 0
            Elegir(m.ListView1, "CIUDAD 7003 B")
            m.Button4.PerformClick()
            m.TabControl1.SelectedIndex = 1
            Elegir(m.ListView2, "GRUPO 7003")
            m.Button9.PerformClick()
            Assert.Equal({"Desea Eliminar el Registro", "Desea Eliminar el Registro"}, s.Mensajes)
        End Using
        m.Close()
        Assert.Equal("0", Valor("select count(*) from ciudad where nombre like ?", "CIUDAD 7003%"))
        Assert.Equal("0", Valor("select count(*) from grupos where id = ?", id))
        ' Deleting the group also removed its grupos1 rows.
        Assert.Equal("0", Valor("select count(*) from grupos1 where id_grupo = ?", id))
    End Sub

    <Fact>
    Public Sub MiscelaneasAbreCorreosDelGrupoComentariosYRegistro()
        Sql("delete from grupos where nombre = ?", "GRUPO 7004")
        Sql("insert into grupos (nombre) values (?)", "GRUPO 7004")
        Dim id = Valor("select id from grupos where nombre = ?", "GRUPO 7004")
        Sql("delete from comentarios where comentario1 = ?", "COMENTARIO 7004")
        Dim grupo = ""
        Formas.frm_misc.Dispose()
        Dim m = Formas.frm_misc
        m.Show()
        Using d As New Dialogos
            ' This handler records frm_correos_group's labels and then closes that form through
            ' the Else branch. It drives frm_comentarios, and it closes every other form that
            ' opens, including the registration one.
            d.AlAbrir = Sub(f)
                            Dim c = TryCast(f, frm_correos_group)
                            If c IsNot Nothing Then grupo = c.Label1.Text & "|" & c.Label2.Text
                            Dim k = TryCast(f, frm_comentarios)
                            If k IsNot Nothing Then
                                ' The first click with an empty box gives "Debe Ingresar un
                                ' Comentario". The second saves the text, and the third, with the
                                ' same text, gives "El Comentario Ingresado ya Existe".
                                f.BeginInvoke(Sub()
                                                  k.Button1.PerformClick()
                                                  k.TextBox1.Text = "COMENTARIO 7004"
                                                  k.Button1.PerformClick()
                                                  k.TextBox1.Text = "COMENTARIO 7004"
                                                  k.Button1.PerformClick()
                                                  k.Close()
                                              End Sub)
                            Else
                                f.Close()
                            End If
                        End Sub
            m.TabControl1.SelectedIndex = 1
            Elegir(m.ListView2, "GRUPO 7004")
            ' Button18 opens the mail list of the group selected in ListView2.
            m.Button18.PerformClick()
            m.ToolStripMenuItem1.PerformClick()
            m.RegistroToolStripMenuItem.PerformClick()
            Assert.Equal({"Debe Ingresar un Comentario", "El Comentario Ingresado ya Existe", "El Programa no está Registrado"}, d.Mensajes)
        End Using
        m.Close()
        ' Label1 shows the group id and Label2 its name.
        Assert.Equal(id & "|GRUPO 7004", grupo)
        ' The duplicate saved nothing: one row, stored with station 77.
        Assert.Equal("1|77", Valor("select concat(count(*),'|',max(estacion)) from comentarios where comentario1 = ?", "COMENTARIO 7004"))
        Formas.frm_coment.Show()
        ' The comments list lists the new comment by its text.
        Assert.Contains("COMENTARIO 7004", Formas.frm_coment.ListView1.Items.Cast(Of ListViewItem)().Select(Function(x) x.Text))
        Formas.frm_coment.Close()
    End Sub

    ' ---- groups of an account ----

    <Fact>
    Public Sub GruposDeLaCuentaAgregaYQuita()
        Sql("delete from grupos where nombre = ?", "GRUPO 7010")
        Sql("insert into grupos (nombre, descripcion) values (?, ?)", "GRUPO 7010", "DESCRIPCION 7010")
        Dim id = Valor("select id from grupos where nombre = ?", "GRUPO 7010")
        Sql("delete from grupos1 where cuenta_mst = ?", "7010")
        Cliente("7010", "CLIENTE 7010")
        Dim mensajes As List(Of String)
        Using d As New Dialogos
            ' The first click with no group chosen gives "Elija un Grupo", and the second adds the
            ' account to GRUPO 7010. The third repeats it and gives "La Cuenta ya está en el
            ' Grupo".
            Al(Of Frm_grupo)(d, Sub(g)
                                    g.Button1.PerformClick()
                                    g.ComboBox1.SelectedItem = "GRUPO 7010"
                                    g.Button1.PerformClick()
                                    g.Button1.PerformClick()
                                    g.Close()
                                End Sub)
            ' The account form's handler is called by name with a null sender, instead of through
            ' a click on its button.
            LlamarPrivado(Formas.frm_client, "Button8_Click", Nothing, EventArgs.Empty)
            mensajes = d.Mensajes
        End Using
        Assert.Equal({"Elija un Grupo", "La Cuenta ya está en el Grupo"}, mensajes)
        Assert.Equal(id, Valor("select id_grupo from grupos1 where cuenta_mst = ?", "7010"))
        Formas.Frm_grupo.Dispose()
        Dim g2 = Formas.Frm_grupo
        g2.Show()
        ' The account's group list shows the description in its second column.
        Assert.Equal("DESCRIPCION 7010", g2.ListView1.Items(0).SubItems(1).Text)
        Using d As New Dialogos
            ' Removing with nothing selected gives "Elija un Grupo de la Lista". Once the row is
            ' selected, Button2 removes the account from the group with no message.
            g2.Button2.PerformClick()
            Elegir(g2.ListView1, "GRUPO 7010")
            g2.Button2.PerformClick()
            Assert.Equal({"Elija un Grupo de la Lista"}, d.Mensajes)
        End Using
        g2.Close()
        Assert.Equal("0", Valor("select count(*) from grupos1 where cuenta_mst = ?", "7010"))
    End Sub

    ' ---- alarm panel data ----

    <Fact>
    Public Sub DatosDelPanelGuardaYMuestraLaFila()
        Sql("delete from panel where cuenta_mst = ?", "7020")
        Cliente("7020", "CLIENTE 7020")
        Using d As New Dialogos
            Al(Of Frm_panel)(d, Sub(p)
                                    p.TextBox1.Text = "MARCA 7020"
                                    p.TextBox5.Text = "555-7020"
                                    p.TextBox9.Text = "HOLDUP 7020"
                                    ' Both saves report "Datos Guardados", and the second updates
                                    ' the same row. The single row for the account ends up with
                                    ' marca from the first save and modelo from the second.
                                    p.Button1.PerformClick()
                                    p.TextBox2.Text = "MODELO 7020"
                                    p.Button1.PerformClick()
                                    p.Close()
                                End Sub)
            Formas.frm_client.ToolStripMenuItem1.PerformClick()
            Assert.Equal({"Datos Guardados", "Datos Guardados"}, d.Mensajes)
        End Using
        Assert.Equal("1", Valor("select count(*) from panel where cuenta_mst = ?", "7020"))
        Assert.Equal("MARCA 7020|MODELO 7020|555-7020|HOLDUP 7020", Valor("select concat(marca,'|',modelo,'|',numero,'|',holdup) from panel where cuenta_mst = ?", "7020"))
        ' tecnico is written directly to check that the form also loads fields the test did not
        ' type; it shows in TextBox11.
        Sql("update panel set tecnico = ? where cuenta_mst = ?", "TECNICO 7020", "7020")
        Formas.Frm_panel.Dispose()
        Dim p2 = Formas.Frm_panel
        p2.Show()
        Assert.Equal("HOLDUP 7020|TECNICO 7020", p2.TextBox9.Text & "|" & p2.TextBox11.Text)
        Assert.Equal("7020 - CLIENTE 7020", p2.Label9.Text)
        p2.Close()
    End Sub

    ' ---- photos ----

    <Fact>
    Public Sub FotosGuardaLaImagenYFrmImgLaMuestra()
        ' A folder with a fresh name keeps runs apart, and it is deleted at the end.
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "ajustes_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        Dim archivo = IO.Path.Combine(carpeta, "foto7030.png")
        ' A 1x1 picture lets the views below be checked by their size, 1x1.
        Using b As New Drawing.Bitmap(1, 1)
            b.SetPixel(0, 0, Drawing.Color.Red)
            b.Save(archivo, Drawing.Imaging.ImageFormat.Png)
        End Using
        Sql("delete from db_img.imagenes where cuenta_mst = ?", "7030")
        Cliente("7030", "CLIENTE 7030")
        Using d As New Dialogos
            ' Button3 of frm_img1 opens its file dialog. That dialog reaches the Else branch,
            ' where reflection on FileDialog's non-public fields fills its name box with the PNG
            ' path and clicks its open button.
            d.AlAbrir = Sub(f)
                            If TypeOf f Is frm_img1 Then
                                f.BeginInvoke(Sub()
                                                  DirectCast(f, frm_img1).Button3.PerformClick()
                                                  f.Close()
                                              End Sub)
                            Else
                                Dim dialogo = Formas.frm_img1.OpenFileDialog1
                                Dim campo = Function(n As String) GetType(FileDialog).GetField(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialogo)
                                DirectCast(campo("fileNameComboBox"), ComboBox).Text = archivo
                                DirectCast(campo("openSaveButton"), Button).PerformClick()
                            End If
                        End Sub
            Formas.frm_client.FotosToolStripMenuItem.PerformClick()
            Assert.Empty(d.Mensajes)
        End Using
        ' Only the file name is stored, not the folder.
        Assert.Equal("foto7030.png", Valor("select nombre3 from db_img.imagenes where cuenta_mst = ?", "7030"))
        ' The event form's F9 shows them, again with the thumbnails after one was clicked to enlarge it.
        Dim vistas = ""
        ' The event form is given the account that its F9 handler looks up.
        Formas.frm_events.Label2.Text = "7030"
        Formas.frm_events.Label3.Text = "CLIENTE 7030"
        Using d As New Dialogos
            Al(Of frm_img)(d, Sub(i)
                                  ' Each opening records PictureBox2's and PictureBox4's picture
                                  ' sizes, or "-" when there is none, and whether PictureBox4 is
                                  ' visible, ending with ";".
                                  vistas &= String.Join("|", {i.PictureBox2, i.PictureBox4}.Select(Function(p) If(p.Image Is Nothing, "-", p.Image.Width & "x" & p.Image.Height))) & "|" & i.PictureBox4.Visible & ";"
                                  ' Clicking the thumbnail enlarges the photo; the form is then
                                  ' closed so the second F9 opens it anew.
                                  LlamarPrivado(i, "PictureBox4_Click", i.PictureBox4, EventArgs.Empty)
                                  i.Close()
                              End Sub)
            LlamarPrivado(Formas.frm_events, "Button5_Click", Nothing, EventArgs.Empty)
            LlamarPrivado(Formas.frm_events, "Button5_Click", Nothing, EventArgs.Empty)
            Assert.Empty(d.Mensajes)
        End Using
        ' Both openings read the same: no picture in PictureBox2, and the 1x1 photo visible in
        ' PictureBox4.
        Assert.Equal("-|1x1|True;-|1x1|True;", vistas)
        IO.Directory.Delete(carpeta, True)
    End Sub

    ' ---- reminders ----

    <Fact>
    Public Sub RecordatoriosAgregaModificaYElimina()
        ' indice serial numbers each reminder in increasing order; the test uses it to pick rows
        ' and to order messages.
        Sql("create table if not exists recordatorio (cuenta_mst VARCHAR(255) NULL,nom_cuenta VARCHAR(255) NULL,fecha_ini VARCHAR(255) NULL,indice serial,fecha_fin VARCHAR(255) NULL,mensaje TEXT NULL)")
        Sql("delete from recordatorio where cuenta_mst = ?", "7040")
        Cliente("7040", "CLIENTE 7040")
        ' Both dates are in the future and the start comes before the end, so the form accepts the
        ' interval.
        Dim inicio = Today.AddDays(1)
        Dim fin = Today.AddDays(5)
        Using d As New Dialogos
            Al(Of Frm_Recordatorios)(d, Sub(r)
                                            r.DateTimePicker1.Value = inicio
                                            r.DateTimePicker2.Value = fin
                                            r.TextBox1.Text = "REVISAR 7040"
                                            r.Button1.PerformClick()
                                            r.Close()
                                        End Sub)
            Formas.frm_client.RecordatoriosToolStripMenuItem.PerformClick()
            Assert.Empty(d.Mensajes)
        End Using
        ' The dates are stored as dd/MM/yyyy text, and nom_cuenta comes from the name Cliente left
        ' on frm_client.
        Assert.Equal(Format(inicio, "dd/MM/yyyy") & "|" & Format(fin, "dd/MM/yyyy") & "|REVISAR 7040|CLIENTE 7040",
                     Valor("select concat(fecha_ini,'|',fecha_fin,'|',mensaje,'|',nom_cuenta) from recordatorio where cuenta_mst = ?", "7040"))
        ' Another reminder of the account with the same dates keeps its own message.
        Sql("insert into recordatorio (cuenta_mst, nom_cuenta, fecha_ini, fecha_fin, mensaje) values (?, ?, ?, ?, ?)", "7040", "CLIENTE 7040", Format(inicio, "dd/MM/yyyy"), Format(fin, "dd/MM/yyyy"), "OTRO 7040")
        Formas.Frm_Recordatorios.Dispose()
        Dim r2 = Formas.Frm_Recordatorios
        r2.Show()
        ' The first column of the list shows indice, and the lowest value is the row the form
        ' saved, since the other one was inserted after it.
        Elegir(r2.ListView1, Valor("select min(indice) from recordatorio where cuenta_mst = ?", "7040"))
        Assert.Equal("REVISAR 7040", r2.TextBox1.Text)
        r2.TextBox1.Text = "LLAMAR 7040"
        r2.Button1.PerformClick()
        ' Ordered by indice, the edited row comes first and the second still reads OTRO 7040, so
        ' the update matched only the chosen row.
        Assert.Equal("LLAMAR 7040|OTRO 7040", Valor("select group_concat(mensaje order by indice separator '|') from recordatorio where cuenta_mst = ?", "7040"))
        ' Removing the other row leaves the account with one reminder, so the select below gives a
        ' single indice.
        Sql("delete from recordatorio where mensaje = ?", "OTRO 7040")
        Using s As New DialogosSi
            Elegir(r2.ListView1, Valor("select indice from recordatorio where cuenta_mst = ?", "7040"))
            ' Button2 deletes the chosen reminder once its question is answered.
            r2.Button2.PerformClick()
            Assert.Equal({"Desea Eliminar el Registro?"}, s.Mensajes)
        End Using
        r2.Close()
        Assert.Equal("0", Valor("select count(*) from recordatorio where cuenta_mst = ?", "7040"))
    End Sub

    <Fact>
    Public Sub RecordatorioConFechasInvertidasOSinMensajeNoSeGuarda()
        Sql("create table if not exists recordatorio (cuenta_mst VARCHAR(255) NULL,nom_cuenta VARCHAR(255) NULL,fecha_ini VARCHAR(255) NULL,indice serial,fecha_fin VARCHAR(255) NULL,mensaje TEXT NULL)")
        Sql("delete from recordatorio where cuenta_mst = ?", "7041")
        Cliente("7041", "CLIENTE 7041")
        Dim r = Formas.Frm_Recordatorios
        r.Show()
        Using d As New Dialogos
            ' A start three days after the end gives "El intervalo de Fechas es Incorrecto".
            r.DateTimePicker1.Value = Today.AddDays(3)
            r.DateTimePicker2.Value = Today
            r.TextBox1.Text = "MENSAJE 7041"
            r.Button1.PerformClick()
            ' With the dates now valid, the empty text gives "Ingrese el Mensaje".
            r.DateTimePicker1.Value = Today
            r.TextBox1.Text = ""
            r.Button1.PerformClick()
            Assert.Equal({"El intervalo de Fechas es Incorrecto", "Ingrese el Mensaje"}, d.Mensajes)
        End Using
        r.Close()
        Assert.Equal("0", Valor("select count(*) from recordatorio where cuenta_mst = ?", "7041"))
    End Sub

    ' ---- disabling and enabling accounts ----

    ''' <summary>The administrator's addresses and a complete SMS port 1, as the settings leave them.</summary>
    Private Shared Sub Administrador()
        ' Every row is deleted, so the forms find only this administrator and this SMS port.
        Sql("delete from administracion")
        Sql("insert into administracion (correo, sms) values (?, ?)", "admin7@correo.ec", "0997000000")
        Sql("delete from sms_conf")
        Sql("insert into sms_conf (puerto1, num_bits1, pariedad1, velocidad1, bits1) values (?,?,?,?,?)", "COM7", "8", "NINGUNA", "9600", "1")
    End Sub

    <Fact>
    Public Sub DesactivarCuentaLaDeshabilitaYAvisaAlAdministrador()
        For Each t In {"deshabilitada", "particiones", "correos", "sms_msj_1"}
            ' correos and sms_msj_1 name the account column cuenta; the other tables use
            ' cuenta_mst.
            Sql("delete from " & t & " where " & If(t = "correos" Or t = "sms_msj_1", "cuenta", "cuenta_mst") & " = ?", "7050")
        Next
        Sql("delete from polling where cuenta = ?", "7050")
        ' activo is text here; disabling the account must turn it into "False".
        Sql("insert into polling (cuenta, activo) values (?, ?)", "7050", "True")
        Sql("insert into particiones (cuenta_mst, nom_cuenta, num_part, particion) values (?,?,?,?)", "7050", "CLIENTE 7050", "001", "PRINCIPAL")
        Administrador()
        Using d As New Dialogos
            Al(Of frm_desh)(d, Sub(f)
                                   f.TextBox1.Text = "7050"
                                   f.Button1.PerformClick()
                                   f.Close()
                               End Sub)
            Formas.Frmmon.DesactivarCuentasToolStripMenuItem.PerformClick()
            Assert.Empty(d.Mensajes)
        End Using
        ' The name comes from the partition row, the station is 77, and the date equals fecha_mon.
        Assert.Equal("CLIENTE 7050|77|" & fecha_mon, Valor("select concat(nom_cuenta,'|',estacion,'|',fecha) from deshabilitada where cuenta_mst = ?", "7050"))
        Assert.True(cuenta_deshabilitada("7050"))
        Assert.Equal("False", Valor("select activo from polling where cuenta = ?", "7050"))
        Assert.Equal("admin7@correo.ec|DESACTIVACION DE CUENTA|PARTICION DESACTIVADA", Valor("select concat(mail,'|',descripcion,'|',particion) from correos where cuenta = ?", "7050"))
        Assert.Equal("0997000000|DESACTIVACION DE CUENTA|CLIENTE 7050", Valor("select concat(num_sms1,'|',descripcion,'|',nom_cuenta) from sms_msj_1 where cuenta = ?", "7050"))
    End Sub

    <Fact>
    Public Sub DesactivarPideLaCuentaNoLaRepiteYHabilitarLaQuita()
        For Each c In {"7051", "7052"}
            Sql("delete from deshabilitada where cuenta_mst = ?", c)
            Sql("delete from particiones where cuenta_mst = ?", c)
            Sql("delete from correos where cuenta = ?", c)
            Sql("delete from sms_msj_1 where cuenta = ?", c)
        Next
        ' Only 7052 gets a partition, so 7051 takes the path of an account that is not found.
        Sql("insert into particiones (cuenta_mst, nom_cuenta, num_part, particion) values (?,?,?,?)", "7052", "CLIENTE 7052", "001", "PRINCIPAL")
        ' Disabled before ten in the morning: the stored hour has a leading zero.
        Sql("insert into deshabilitada (fecha, hora, cuenta_mst, nom_cuenta, estacion, opr) values (?,?,?,?,?,?)", fecha_mon, "09:05:03", "7052", "CLIENTE 7052", "77", "OPR")
        Administrador()
        Formas.frm_desh.Dispose()
        Dim f = Formas.frm_desh
        f.Show()
        Using d As New Dialogos
            ' Empty text gives "Ingrese la Cuenta a Deshabilitar", and 7052, already in
            ' deshabilitada, gives "La Cuenta ya está Ingresada". 7051 is then added with no
            ' message.
            f.Button1.PerformClick()
            f.TextBox1.Text = "7052"
            f.Button1.PerformClick()
            f.TextBox1.Text = "7051"
            f.Button1.PerformClick()
            Assert.Equal({"Ingrese la Cuenta a Deshabilitar", "La Cuenta ya está Ingresada"}, d.Mensajes)
        End Using
        ' Without a partition the account is listed as not found and no notice goes out.
        Assert.Equal("NO ENCONTRADO", Valor("select nom_cuenta from deshabilitada where cuenta_mst = ?", "7051"))
        Assert.Equal("0", Valor("select count(*) from correos where cuenta = ?", "7051"))
        Using s As New DialogosSi
            For Each c In {"7052", "7051"}
                ' Rows are found by the account number in their third column.
                Dim fila = f.ListView1.Items.Cast(Of ListViewItem)().First(Function(x) x.SubItems(2).Text = c)
                fila.Focused = True
                fila.Selected = True
                f.Button2.PerformClick()
            Next
            ' Each enabling asks exactly one question.
            Assert.Equal(2, s.Mensajes.Count)
        End Using
        f.Close()
        Assert.Equal("0", Valor("select count(*) from deshabilitada where cuenta_mst in (?, ?)", "7051", "7052"))
        ' Enabling an account that has no partition queues the administrator's notice.
        Assert.Equal("admin7@correo.ec|ACTIVACION DE CUENTA", Valor("select concat(mail,'|',descripcion) from correos where cuenta = ?", "7051"))
        Assert.Equal("0997000000", Valor("select num_sms1 from sms_msj_1 where cuenta = ?", "7051"))
        ' 7052, which has a partition, gets no activation notice.
        Assert.Equal("0", Valor("select count(*) from correos where cuenta = ?", "7052"))
    End Sub

    ' ---- external application of a number ----

    <Fact>
    Public Sub AplicacionExternaSeAbreParaElClienteYElNumero()
        Cliente("7060", "CLIENTE 7060")
        Dim visto = ""
        Using d As New Dialogos
            Al(Of Frm_App_Ext_Tipo)(d, Sub(a)
                                           ' The form shows the account number in Label1 and its
                                           ' name in Label2.
                                           visto = a.Label1.Text & "|" & a.Label2.Text
                                           ' Salir closes the form, which ends the modal loop so
                                           ' the handler call returns.
                                           a.SalirToolStripMenuItem.PerformClick()
                                       End Sub)
            LlamarPrivado(Formas.frm_client, "Button14_Click", Nothing, EventArgs.Empty)
            Assert.Empty(d.Mensajes)
        End Using
        Assert.Equal("7060|CLIENTE 7060", visto)
    End Sub

    ' ---- polling ----

    <Fact>
    Public Sub PollingAbreSuFormularioYSalirLoCierra()
        Dim abierto = False
        Using d As New Dialogos
            Al(Of frm_polling)(d, Sub(p)
                                      ' Visible is read inside the queued action, so true means
                                      ' the form was shown once its modal loop ran.
                                      abierto = p.Visible
                                      p.SalirToolStripMenuItem.PerformClick()
                                  End Sub)
            Formas.Frmmon.PollingToolStripMenuItem.PerformClick()
            Assert.Empty(d.Mensajes)
        End Using
        Assert.True(abierto)
    End Sub

End Class
