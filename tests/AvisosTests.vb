' Drives the program's forms through their event handlers to check what they write to and read
' from the database for notification recipients, IP cameras, stored snapshots, the map link, GPS
' devices and routes, and the tracker watchdog. Tests seed their own rows with Cuenta, Camara or
' direct Sql, then open forms through Frmmon menu handlers, form methods or private handlers
' called by reflection. A ConSi instance, created before the code that opens dialogs, answers each
' message box with Yes and hands every other modal form to its AlAbrir callback, which fills and
' clicks the form and then closes it. Results are captured into locals inside those callbacks and
' asserted after the dialogs close. The constructor switches var_estacion to 9, and Dispose
' restores it and closes leftover non-modal forms.
Imports System.Reflection

''' <summary>
''' The recipients that an outside sender reads (mail, SMS, WhatsApp/Telegram, Android
''' levels) of an account, a group and a GPRS stick; IP cameras, their list, viewers and pop-ups;
''' stored snapshots from the image server; the map link; GPS devices and routes; the tracker
''' watchdog. Accounts 9001-9099, station 9, event types "T9 ...".
''' </summary>
Public Class AvisosTests
    Implements IDisposable

    ''' <summary>
    ''' Private instance members; ConSi uses these flags to read the msgbox_text field of a
    ''' message-box form.
    ''' </summary>
    Private Const Privado As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    ''' <summary>
    ''' The program's default form instances, so menu handlers run on the same Frmmon and frm_events
    ''' that the program itself uses.
    ''' </summary>
    Private ReadOnly Formas As Tellatra.My.MyProject.MyForms = Tellatra.My.MyProject.Forms
    ''' <summary>
    ''' The station in force before the test, put back by Dispose.
    ''' </summary>
    Private ReadOnly estacion_antes As String

    Public Sub New()
        Preparar()
        ' database() runs only while rst19 is still Nothing, so later test instances skip it.
        If rst19 Is Nothing Then database()
        estacion_antes = var_estacion
        ' Station 9 marks every row these tests create; Cuenta writes it into cliente, and the GPS
        ' tests check that saved devices and routes carry it.
        var_estacion = "9"
        For Each t In {"T9 ALARMA", "T9 FALLA"}
            ' Each event type is inserted only when missing, so repeated runs never duplicate it;
            ' these are the entries that Marcar ticks in each recipient form's ListView2.
            If Valor("select count(*) from tipos where nombre = ?", t) = "0" Then Sql("insert into tipos (nombre) values (?)", t)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        var_estacion = estacion_antes
        ' ToList takes a copy first, because closing a form removes it from OpenForms during the
        ' loop; the console, any modal form and frmpass stay open.
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If Not TypeOf f Is Frmmon AndAlso Not f.Modal AndAlso Not TypeOf f Is frmpass Then f.Close()
        Next
    End Sub

    ' ---- helpers ----

    ''' <summary>Test input: account cuenta (station 9) with partition 001 and zone 003.</summary>
    Private Shared Sub Cuenta(cuenta As String)
        ' Rows left by an earlier run are deleted first, so each test starts from one client with
        ' one partition and one zone; the table names come from this fixed list, and only the
        ' account is bound as a parameter.
        For Each t In {"particiones", "zonas", "camaraIP", "rutas_asigned", "ruta_bastones"}
            Sql("delete from " & t & " where cuenta_mst = ?", cuenta)
        Next
        ' The recipient tables key the account as cuenta, whereas the tables above use cuenta_mst.
        For Each t In {"correos_conf", "correos_tipo", "sms_msj_conf", "sms_msj_tipo", "whats_msj_conf", "whats_msj_tipo"}
            Sql("delete from " & t & " where cuenta = ?", cuenta)
        Next
        Sql("delete from cliente where cuenta = ?", cuenta)
        ' maps_google holds "-0.18 -78.46", which the map-link test expects at the end of the
        ' Frm_web title.
        Sql("insert into cliente (cuenta, nombre, direccion, estacion, maps_google) values (?,?,?,?,?)", cuenta, "CLIENTE " & cuenta, "CALLE " & cuenta, "9", "-0.18 -78.46")
        Sql("insert into particiones (cuenta_mst, nom_cuenta, num_part, particion) values (?,?,?,?)", cuenta, "CLIENTE " & cuenta, "001", "PRINCIPAL")
        ' Zone 003 is the zone the camera tests pick in ComboBox1 and match with "ROBO ZONA (3)".
        Sql("insert into zonas (cuenta_mst, nom_cuenta, num_part, zona, descripcion) values (?,?,?,?,?)", cuenta, "CLIENTE " & cuenta, "001", "003", "PUERTA")
    End Sub

    ''' <summary>Selects (and focuses) the item of lv whose column col reads texto.</summary>
    Private Shared Function Elegir(lv As ListView, texto As String, Optional col As Integer = 0) As ListViewItem
        ' Walks up the parents to the nearest TabPage and selects it in its TabControl, so the
        ' list view sits on the shown page before its item is chosen; a list view outside any tab
        ' is left as it is.
        Dim pagina = lv.Parent
        Do Until pagina Is Nothing OrElse TypeOf pagina Is TabPage
            pagina = pagina.Parent
        Loop
        If pagina IsNot Nothing Then CType(pagina.Parent, TabControl).SelectedTab = CType(pagina, TabPage)
        ' First throws InvalidOperationException when no item's column col matches; inside an
        ' AlAbrir callback ConSi catches it, records it in Mensajes and closes the form.
        Dim it = lv.Items.Cast(Of ListViewItem)().First(Function(x) x.SubItems(col).Text = texto)
        ' Both Focused and Selected are set, so a handler that reads either the focused item or
        ' the selection finds the same row.
        it.Focused = True
        it.Selected = True
        Return it
    End Function

    ''' <summary>Ticks (or unticks) the item of lv that reads texto.</summary>
    Private Shared Function Marcar(lv As ListView, texto As String) As ListViewItem
        Dim it = lv.Items.Cast(Of ListViewItem)().First(Function(x) x.Text = texto)
        ' Marcar toggles rather than sets the tick, so two calls on one item leave it as it was;
        ' FichaAbreCorreos ticks and then unticks T9 FALLA, which leaves only T9 ALARMA stored.
        it.Checked = Not it.Checked
        Return it
    End Function

    ''' <summary>
    ''' Esperar polls the condition every 50 ms and pumps messages with DoEvents between polls, so
    ''' forms on this thread keep processing events; with segundos = 20 that is up to about 400
    ''' polls before it returns False.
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

    ''' <summary>The last open form of type T (Nothing when none).</summary>
    Private Shared Function Abierta(Of T As Form)() As T
        ' OpenForms lists forms in the order they were opened, so LastOrDefault gives the most
        ' recent one of type T.
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    ''' <summary>
    ''' Like Dialogos, but answers each MsgBox with Yes (the deletes ask Yes/No): it keeps the text of
    ''' each MsgBox, and hands other modal forms to AlAbrir once they are shown (or closes them).
    ''' </summary>
    Private Class ConSi
        Implements IDisposable
        ''' <summary>
        ''' Message texts in the order the boxes appeared, followed by any exception that an AlAbrir
        ''' callback throws, prefixed with the form's name.
        ''' </summary>
        Public ReadOnly Mensajes As New List(Of String)
        ''' <summary>
        ''' This must be set before the call that shows the dialog, because the timer reads it on
        ''' the tick that first sees the form.
        ''' </summary>
        Public AlAbrir As Action(Of Form)
        ''' <summary>
        ''' Forms already handled, so each showing of a dialog is acted on only once.
        ''' </summary>
        Private ReadOnly vistos As New HashSet(Of Form)
        ''' <summary>
        ''' A Windows Forms timer ticks through the message loop of the UI thread, and that loop
        ''' includes the one a modal dialog runs, so the tick still fires while ShowDialog keeps the
        ''' test's own code blocked.
        ''' </summary>
        Private WithEvents reloj As New Timer With {.Interval = 50}

        Public Sub New()
            reloj.Start()
        End Sub

        Private Sub reloj_Tick(sender As Object, e As EventArgs) Handles reloj.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                ' HashSet.Add returns False for a form that is already in the set, so non-modal
                ' forms, hidden forms and dialogs already handled are all skipped.
                If Not f.Modal OrElse Not f.Visible OrElse Not vistos.Add(f) Then Continue For
                ' A default instance shown modally again is a new dialog.
                AddHandler f.FormClosed, Sub(o, ev) vistos.Remove(CType(o, Form))
                ' Message-box forms are recognised by having a private msgbox_text field; on a
                ' modal form, setting DialogResult to Yes closes it and makes ShowDialog return
                ' Yes.
                Dim texto = f.GetType().GetField("msgbox_text", Privado)
                If texto IsNot Nothing Then
                    Mensajes.Add(CStr(texto.GetValue(f)))
                    f.DialogResult = DialogResult.Yes
                ElseIf AlAbrir IsNot Nothing Then
                    Dim g = f
                    ' BeginInvoke queues the callback to run after this tick returns, inside the
                    ' dialog's own message loop, so the callback can click buttons that open
                    ' further dialogs, and the timer keeps ticking to handle those.
                    f.BeginInvoke(Sub()
                                      Try
                                          AlAbrir(g)
                                      Catch ex As Exception
                                          Mensajes.Add(g.Name & ": " & ex.ToString())
                                          g.Close()
                                      End Try
                                  End Sub)
                Else
                    ' With no callback set, any other modal form is closed at once so the code
                    ' that opened it can go on.
                    f.Close()
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' The timer stops before disposal, so it no longer acts on dialogs that later tests
            ' open.
            reloj.Stop()
            reloj.Dispose()
        End Sub
    End Class

    ''' <summary>Opens frm_client on the account as "Modificar Cuenta" does; boton is the handler of
    ''' the button or menu item that then runs on it; the form closes afterwards.</summary>
    Private Shared Sub EnFicha(d As ConSi, cuenta As String, boton As String, otros As Action(Of Form))
        ' The client record arrives first as a modal frm_client; the callback calls its private
        ' handler with a null sender, and that handler opens the recipient form as another modal
        ' form, which ConSi then passes to otros. The record closes once the handler returns.
        d.AlAbrir = Sub(f)
                        If TypeOf f Is frm_client Then
                            LlamarPrivado(f, boton, Nothing, EventArgs.Empty)
                            f.Close()
                        Else
                            otros(f)
                        End If
                    End Sub
        ' modif_cli stays blocked until the modal frm_client has gone through the callback above,
        ' so every capture made by otros is complete once this line returns.
        Assert.True(Tellatra.My.MyProject.Forms.frm_opclient.modif_cli(cuenta))
    End Sub

    ' ---- recipients of an account, a group and a stick ----

    <Fact>
    Public Sub FichaAbreCorreosQueAgregaEligeTiposYBorra()
        Cuenta("9001")
        Dim tipos As String = "", tras_borrar As String = ""
        Using d As New ConSi
            EnFicha(d, "9001", "Button7_Click", Sub(f)
                                                    Dim c = CType(f, frm_correos)
                                                    ' An address without "@" is rejected first, giving
                                                    ' the one message asserted after the callback, and
                                                    ' nothing is stored.
                                                    c.TextBox1.Text = "gerente9001.correo.example"
                                                    c.Button1.PerformClick()
                                                    c.TextBox1.Text = "gerente@correo9001.example"
                                                    c.TextBox2.Text = "GERENTE"
                                                    c.Button1.PerformClick()
                                                    ' Column 1 of ListView1 holds the address; choosing
                                                    ' that row is what ties the type ticks below to it.
                                                    Elegir(c.ListView1, "gerente@correo9001.example", 1)
                                                    Marcar(c.ListView2, "T9 ALARMA")
                                                    Marcar(c.ListView2, "T9 FALLA")
                                                    Marcar(c.ListView2, "T9 FALLA")
                                                    ' tipos is read while the address still exists,
                                                    ' because Button2 deletes it next; the query joins
                                                    ' referencia ("GERENTE") with each ticked type, so
                                                    ' "GERENTE T9 ALARMA" shows that only one type row
                                                    ' survived the toggling.
                                                    tipos = Valor("select group_concat(concat(c.referencia, ' ', t.tipo)) from correos_tipo t join correos_conf c on c.id = t.id_mail where c.cuenta = ? and t.cuenta = c.cuenta and c.mail = ?", "9001", "gerente@correo9001.example")
                                                    c.Button2.PerformClick()
                                                    ' The two counts are joined, so "00" means that both
                                                    ' the address row and its type rows are gone.
                                                    tras_borrar = Valor("select count(*) from correos_conf where cuenta = ?", "9001") & Valor("select count(*) from correos_tipo where cuenta = ?", "9001")
                                                    c.Close()
                                                End Sub)
            Assert.Equal({"La Dirección de Correo no es Válida!!! Ejm usuario@correo.example"}, d.Mensajes)
        End Using
        Assert.Equal("GERENTE T9 ALARMA", tipos)
        Assert.Equal("00", tras_borrar)
    End Sub

    <Fact>
    Public Sub FichaAbreSmsConSuPuertoYWhatsConTelegram()
        Cuenta("9002")
        Dim puerto_leido As Boolean
        Using d As New ConSi
            EnFicha(d, "9002", "Button6_Click", Sub(f)
                                                    Dim c = CType(f, frm_sms)
                                                    c.TextBox1.Text = "0999009002"
                                                    ' RadioButton2 is stored as puerto 2, as the query
                                                    ' after the Using block shows ("0999009002 2 T9
                                                    ' FALLA").
                                                    c.RadioButton2.Checked = True
                                                    c.Button1.PerformClick()
                                                    Elegir(c.ListView1, "0999009002", 1)
                                                    ' Once the stored number is chosen again,
                                                    ' RadioButton2 must still be checked; puerto_leido
                                                    ' records that the form reflects the saved port.
                                                    puerto_leido = c.RadioButton2.Checked
                                                    Marcar(c.ListView2, "T9 FALLA")
                                                    c.Close()
                                                End Sub)
            EnFicha(d, "9002", "Button10_Click", Sub(f)
                                                     Dim c = CType(f, frm_whats)
                                                     c.TextBox1.Text = "0988009002"
                                                     c.TextBox2.Text = "DUEÑO"
                                                     ' In frm_whats, RadioButton1 saves send_telegram as
                                                     ' True and send_whatsapp as False.
                                                     c.RadioButton1.Checked = True
                                                     c.Button1.PerformClick()
                                                     Elegir(c.ListView1, "0988009002", 1)
                                                     Marcar(c.ListView2, "T9 ALARMA")
                                                     c.Close()
                                                 End Sub)
            Assert.Empty(d.Mensajes)
        End Using
        Assert.True(puerto_leido)
        Assert.Equal("0999009002 2 T9 FALLA", Valor("select concat(c.num_sms, ' ', c.puerto, ' ', t.tipo) from sms_msj_conf c join sms_msj_tipo t on t.id_sms = c.id and t.cuenta = c.cuenta where c.cuenta = ?", "9002"))
        Assert.Equal("0988009002 DUEÑO True False T9 ALARMA", Valor("select concat(c.num_sms, ' ', c.referencia, ' ', c.send_telegram, ' ', c.send_whatsapp, ' ', t.tipo) from whats_msj_conf c join whats_msj_tipo t on t.id_sms = c.id and t.cuenta = c.cuenta where c.cuenta = ?", "9002"))
    End Sub

    <Fact>
    Public Sub GruposDeMiscelaneasGuardanCorreoSmsYWhatsConSusTipos()
        Sql("delete from grupos where nombre = ?", "GRUPO 9")
        ' The group is recreated on each run; its new id keys all three recipient tables checked
        ' at the end.
        Sql("insert into grupos (nombre, descripcion) values (?, ?)", "GRUPO 9", "PRUEBA")
        Dim grupo = Valor("select id from grupos where nombre = ?", "GRUPO 9")
        Using d As New ConSi
            d.AlAbrir = Sub(f)
                            If TypeOf f Is frm_misc Then
                                Dim m = CType(f, frm_misc)
                                ' Each of the three handlers opens one of the group recipient
                                ' forms for the chosen group; the group row is chosen again before
                                ' each call.
                                For Each boton In {"Button18_Click", "Button14_Click", "Button15_Click"}
                                    Elegir(m.ListView2, "GRUPO 9")
                                    LlamarPrivado(m, boton, Nothing, EventArgs.Empty)
                                Next
                                m.Close()
                            ElseIf TypeOf f Is frm_correos_group Then
                                Dim c = CType(f, frm_correos_group)
                                c.TextBox1.Text = "central@grupo9.example"
                                c.Button1.PerformClick()
                                Elegir(c.ListView1, "central@grupo9.example", 1)
                                Marcar(c.ListView2, "T9 ALARMA")
                                c.Close()
                            ElseIf TypeOf f Is Frm_sms_group Then
                                Dim c = CType(f, Frm_sms_group)
                                c.TextBox1.Text = "0999000009"
                                ' RadioButton1 in Frm_sms_group is stored as puerto 1 ("0999000009
                                ' 1 T9 FALLA").
                                c.RadioButton1.Checked = True
                                c.Button1.PerformClick()
                                Elegir(c.ListView1, "0999000009", 1)
                                Marcar(c.ListView2, "T9 FALLA")
                                c.Close()
                            ElseIf TypeOf f Is frm_whats_group Then
                                Dim c = CType(f, frm_whats_group)
                                c.TextBox1.Text = "0988000009"
                                ' RadioButton2 in frm_whats_group stores send_telegram False and
                                ' send_whatsapp True.
                                c.RadioButton2.Checked = True
                                c.Button1.PerformClick()
                                Elegir(c.ListView1, "0988000009", 1)
                                Marcar(c.ListView2, "T9 ALARMA")
                                c.Close()
                            End If
                        End Sub
            ' The menu handler shows frm_misc modally, and ConSi routes it and the three dialogs
            ' it opens to the branches above.
            LlamarPrivado(Formas.Frmmon, "MiscelaneasToolStripMenuItem_Click", Nothing, EventArgs.Empty)
            Assert.Empty(d.Mensajes)
        End Using
        Assert.Equal("central@grupo9.example T9 ALARMA", Valor("select concat(c.mail, ' ', t.tipo) from correos_group_conf c join correos_group_tipo t on t.id_mail = c.id and t.grupo = c.grupo where c.grupo = ?", grupo))
        Assert.Equal("0999000009 1 T9 FALLA", Valor("select concat(c.num_sms, ' ', c.puerto, ' ', t.tipo) from sms_msj_group_conf c join sms_msj_group_tipo t on t.id_sms = c.id and t.grupo = c.grupo where c.grupo = ?", grupo))
        Assert.Equal("0988000009 False True T9 ALARMA", Valor("select concat(c.num_sms, ' ', c.send_telegram, ' ', c.send_whatsapp, ' ', t.tipo) from whats_msj_group_conf c join whats_msj_group_tipo t on t.id_sms = c.id and t.grupo = c.grupo where c.grupo = ?", grupo))
    End Sub

    <Fact>
    Public Sub BastonesGprsGuardaRenombraBorraYAbreSusDestinatarios()
        Sql("delete from disp_gps where id_disp = ?", "TAG9001")
        For Each t In {"correos_tag_gprs_conf", "sms_msj_tag_gprs_conf", "whats_msj_tag_gprs_conf"}
            ' A delete that throws here is ignored, so clearing recipient rows never stops the
            ' test.
            Try
                Sql("delete from " & t & " where tag = ?", "TAG9001")
            Catch ex As Exception
            End Try
        Next
        Dim fila As String = "", nombre As String = "", borrado As String = ""
        Using d As New ConSi
            d.AlAbrir = Sub(f)
                            If TypeOf f Is frm_batones Then
                                Dim b = CType(f, frm_batones)
                                b.TextBox1.Text = "TAG9001"
                                b.TextBox2.Text = "BASTON NORTE"
                                b.Button1.PerformClick()
                                ' Each of these buttons opens one of the tag's recipient forms
                                ' handled by the branches below, with the tag row chosen again
                                ' before each click.
                                For Each boton In {b.Button18, b.Button3, b.Button4}
                                    Elegir(b.ListView1, "TAG9001", 1)
                                    boton.PerformClick()
                                Next
                                Dim it = Elegir(b.ListView1, "TAG9001", 1)
                                fila = String.Join("|", it.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Skip(1).Select(Function(x) x.Text))
                                b.TextBox2.Text = "BASTON SUR"
                                ' Saving again under an existing tag renames it rather than adding
                                ' a row: the count stays 1 with the new name, giving "1BASTON
                                ' SUR".
                                b.Button1.PerformClick()
                                nombre = Valor("select concat(count(*), name) from disp_gps where id_disp = ?", "TAG9001")
                                Elegir(b.ListView1, "TAG9001", 1)
                                ' The delete first asks "Desea Eliminar el Registro", which ConSi
                                ' answers Yes; borrado joins the database count and the list-row
                                ' count, so "00" means the tag is gone from both.
                                b.Button2.PerformClick()
                                borrado = Valor("select count(*) from disp_gps where id_disp = ?", "TAG9001") & b.ListView1.Items.Cast(Of ListViewItem)().Count(Function(x) x.SubItems(1).Text = "TAG9001")
                                b.Close()
                            ElseIf TypeOf f Is frm_correos_tag_gprs Then
                                Dim c = CType(f, frm_correos_tag_gprs)
                                c.TextBox1.Text = "ronda@bastones9.example"
                                c.Button1.PerformClick()
                                Elegir(c.ListView1, "ronda@bastones9.example", 1)
                                Marcar(c.ListView2, "T9 ALARMA")
                                c.Close()
                            ElseIf TypeOf f Is frm_sms_tag_gprs Then
                                Dim c = CType(f, frm_sms_tag_gprs)
                                c.TextBox1.Text = "0999119001"
                                c.RadioButton3.Checked = True
                                c.Button1.PerformClick()
                                c.Close()
                            ElseIf TypeOf f Is frm_whats_tag_gprs Then
                                Dim c = CType(f, frm_whats_tag_gprs)
                                c.TextBox1.Text = "0988119001"
                                c.RadioButton1.Checked = True
                                c.Button1.PerformClick()
                                c.Close()
                            End If
                        End Sub
            LlamarPrivado(Formas.Frmmon, "BastonesGPRSEBSToolStripMenuItem_Click", Nothing, EventArgs.Empty)
            Assert.Equal({"Desea Eliminar el Registro"}, d.Mensajes)
        End Using
        Assert.Equal("TAG9001|BASTON NORTE|ronda@bastones9.example|0999119001|3", fila)
        Assert.Equal("1BASTON SUR", nombre)
        Assert.Equal("00", borrado)
        ' These recipient rows are read after the tag was deleted, so deleting a tag leaves its
        ' mail and WhatsApp recipients in place.
        Assert.Equal("T9 ALARMA", Valor("select t.tipo from correos_tag_gprs_conf c join correos_tag_gprs_tipo t on t.id_mail = c.id and t.tag = c.tag where c.tag = ?", "TAG9001"))
        Assert.Equal("0988119001 True", Valor("select concat(num_sms, ' ', send_telegram) from whats_msj_tag_gprs_conf where tag = ?", "TAG9001"))
    End Sub

    ' ---- Android notification levels (of a group and of a stick; frm_notify, those of an
    ' account, is opened by no form: the README names it) ----

    <Fact>
    Public Sub NivelesAndroidDeGrupoYDeBastonConSusTipos()
        Sql("delete from grupos where nombre = ?", "GRUPO 9N")
        Sql("insert into grupos (nombre, descripcion) values (?, ?)", "GRUPO 9N", "PRUEBA")
        Dim grupo = Valor("select id from grupos where nombre = ?", "GRUPO 9N")
        Sql("delete from disp_gps where id_disp = ?", "TAG9002")
        Sql("delete from notify_tag_gprs_conf where tag = ?", "TAG9002")
        Sql("insert into disp_gps (id_disp, name, estacion) values (?, ?, ?)", "TAG9002", "BASTON N", "9")
        ' The group and tag level forms are filled alike, by finding controls by name; Find with
        ' True searches nested containers, and indexing (0) throws when a control is missing,
        ' which ConSi then logs.
        Dim nivel As Action(Of Form) = Sub(f)
                                           Dim combo = CType(f.Controls.Find("ComboBox1", True)(0), ComboBox)
                                           Dim caja = CType(f.Controls.Find("TextBox1", True)(0), TextBox)
                                           Dim lv1 = CType(f.Controls.Find("ListView1", True)(0), ListView)
                                           combo.SelectedItem = "2"
                                           caja.Text = "SUPERVISOR"
                                           CType(f.Controls.Find("Button1", True)(0), Button).PerformClick()
                                           ' The saved level "2" appears in column 1 of ListView1,
                                           ' and choosing it ties the T9 FALLA tick to that level.
                                           Elegir(lv1, "2", 1)
                                           Marcar(CType(f.Controls.Find("ListView2", True)(0), ListView), "T9 FALLA")
                                           f.Close()
                                       End Sub
        Using d As New ConSi
            d.AlAbrir = Sub(f)
                            If TypeOf f Is frm_misc Then
                                Elegir(CType(f, frm_misc).ListView2, "GRUPO 9N")
                                ' Button16_Click opens the group's level form, and Button5 on
                                ' frm_batones opens the tag's; both reach the Else branch and go
                                ' to nivel.
                                LlamarPrivado(f, "Button16_Click", Nothing, EventArgs.Empty)
                                f.Close()
                            ElseIf TypeOf f Is frm_batones Then
                                Elegir(CType(f, frm_batones).ListView1, "TAG9002", 1)
                                CType(f, frm_batones).Button5.PerformClick()
                                f.Close()
                            Else
                                nivel(f)
                            End If
                        End Sub
            ' Each menu handler returns only after its modal form has closed, so the two menus run
            ' one after the other.
            LlamarPrivado(Formas.Frmmon, "MiscelaneasToolStripMenuItem_Click", Nothing, EventArgs.Empty)
            LlamarPrivado(Formas.Frmmon, "BastonesGPRSEBSToolStripMenuItem_Click", Nothing, EventArgs.Empty)
            Assert.Empty(d.Mensajes)
        End Using
        Assert.Equal("2 SUPERVISOR T9 FALLA", Valor("select concat(c.nivel, ' ', c.referencia, ' ', t.tipo) from notify_group_conf c join notify_group_tipo t on t.id_nivel = c.id and t.grupo = c.grupo where c.grupo = ?", grupo))
        Assert.Equal("2 SUPERVISOR T9 FALLA", Valor("select concat(c.nivel, ' ', c.referencia, ' ', t.tipo) from notify_tag_gprs_conf c join notify_tag_gprs_tipo t on t.id_nivel = c.id and t.tag = c.tag where c.tag = ?", "TAG9002"))
    End Sub

    <Fact>
    Public Sub ChequeosDeDestinatariosDanElMensajeDelCodigo()
        Cuenta("9003")
        Using d As New ConSi
            ' These forms are created without being shown, and their handlers are called directly;
            ' the message boxes they raise are still modal, so ConSi answers them.
            Dim c As New frm_correos
            c.cargar_correo("9003", "CLIENTE 9003")
            ' Five inputs give four messages: empty, no "@", no dot after the "@", then the valid
            ' address saved silently, then the same address reported as already present.
            For Each texto In {"", "sin.arroba", "sin@punto", "bien@correo.example", "bien@correo.example"}
                c.TextBox1.Text = texto
                LlamarPrivado(c, "Button1_Click", Nothing, EventArgs.Empty)
            Next
            Assert.Equal({"Ingrese el Correo para Envío de Mensajes", "La Dirección de Correo no es Válida!!! Ejm usuario@correo.example",
                          "La Dirección de Correo no es Válida!!! Ejm usuario@correo.example", "El Correo Ya esta Ingresado"}, d.Mensajes)
            d.Mensajes.Clear()
            Dim s As New frm_sms
            s.cargar_sms("9003", "CLIENTE 9003")
            ' The steps are: no number, then a number with no provider chosen, then port 1 saved,
            ' then port 1 again (a duplicate), then port 5 saved; the same number under another
            ' port is accepted, giving "1,5".
            For Each paso In {"", "-", "1", "1", "5"}
                s.TextBox1.Text = If(paso = "", "", "0999009003")
                If paso = "1" Then s.RadioButton1.Checked = True
                If paso = "5" Then s.RadioButton5.Checked = True
                LlamarPrivado(s, "Button1_Click", Nothing, EventArgs.Empty)
            Next
            Assert.Equal({"Ingrese el Número de Teléfono para Envío de Mensajes", "Elija el Proveedor de Telefonía que va a usar", "El Número Ya esta Ingresado"}, d.Mensajes)
            Assert.Equal("1,5", Valor("select group_concat(puerto order by puerto) from sms_msj_conf where cuenta = ?", "9003"))
            d.Mensajes.Clear()
            Dim w As New frm_whats
            w.cargar_sms("9003", "CLIENTE 9003")
            ' An empty number and then a number with no service chosen each stop with a message,
            ' so no WhatsApp row is stored.
            For Each paso In {"", "-"}
                w.TextBox1.Text = If(paso = "", "", "0988009003")
                LlamarPrivado(w, "Button1_Click", Nothing, EventArgs.Empty)
            Next
            Assert.Equal({"Ingrese el Número de Teléfono para Envío de Mensajes", "Elija el Servicio para Envío de Mensajes"}, d.Mensajes)
            ' The forms were never shown or closed, so they are disposed here.
            c.Dispose() : s.Dispose() : w.Dispose()
        End Using
        Assert.Equal("bien@correo.example", Valor("select group_concat(mail) from correos_conf where cuenta = ?", "9003"))
        Assert.Equal("0", Valor("select count(*) from whats_msj_conf where cuenta = ?", "9003"))
    End Sub

    ' ---- IP cameras, their list, viewers and pop-ups ----

    Private Shared Sub Camara(cuenta As String, zona As String, area As String, direccion As String, usuario As String, clave As String, vlc As String, grabador As String)
        ' chrome is always stored as "False", while vlc_player and grabador take the strings
        ' "True" or "False".
        Sql("insert into camaraIP (cuenta_mst, nom_cuenta, zona, area, direccion_ip, usuario, password, chrome, vlc_player, grabador) values (?,?,?,?,?,?,?,?,?,?)",
            cuenta, "CLIENTE " & cuenta, zona, area, direccion, usuario, clave, "False", vlc, grabador)
    End Sub

    <Fact>
    Public Sub CamarasDeLaFichaSeGuardanEditanYBorran()
        Cuenta("9004")
        Dim guardada As String = "", editada As String = "", borrada As String = ""
        Using d As New ConSi
            EnFicha(d, "9004", "CámarasIPToolStripMenuItem_Click", Sub(f)
                                                                       Dim k = CType(f, Frm_Cam_IP)
                                                                       k.TextBox1.Text = "rtsp://127.0.0.1:8554/puerta"
                                                                       k.TextBox2.Text = "PUERTA"
                                                                       k.ComboBox1.SelectedItem = "003"
                                                                       k.TextBox3.Text = "admin"
                                                                       k.TextBox4.Text = "clave9"
                                                                       ' CheckBox2 is saved as vlc_player True; in the
                                                                       ' expected row the last three fields read chrome
                                                                       ' False, vlc_player True, grabador False.
                                                                       k.CheckBox2.Checked = True
                                                                       k.Button1.PerformClick()
                                                                       guardada = Valor("select concat_ws('|', nom_cuenta, zona, area, direccion_ip, usuario, password, chrome, vlc_player, grabador) from camaraIP where cuenta_mst = ?", "9004")
                                                                       Elegir(k.ListView1, "PUERTA")
                                                                       ' A double click loads the row for editing, so the
                                                                       ' next save updates it in place; the group_concat
                                                                       ' then shows a single row under the new area.
                                                                       LlamarPrivado(k, "ListView1_DoubleClick", Nothing, EventArgs.Empty)
                                                                       k.TextBox2.Text = "PUERTA NORTE"
                                                                       k.Button1.PerformClick()
                                                                       editada = Valor("select group_concat(concat_ws('|', area, zona, usuario, vlc_player)) from camaraIP where cuenta_mst = ?", "9004")
                                                                       Elegir(k.ListView1, "PUERTA NORTE")
                                                                       ' Button2 asks "Desea Eliminar el Registro?", which
                                                                       ' is answered Yes; "00" means no database row and an
                                                                       ' empty list.
                                                                       k.Button2.PerformClick()
                                                                       borrada = Valor("select count(*) from camaraIP where cuenta_mst = ?", "9004") & k.ListView1.Items.Count
                                                                       k.Close()
                                                                   End Sub)
            Assert.Equal({"Desea Eliminar el Registro?"}, d.Mensajes)
        End Using
        Assert.Equal("CLIENTE 9004|003|PUERTA|rtsp://127.0.0.1:8554/puerta|admin|clave9|False|True|False", guardada)
        Assert.Equal("PUERTA NORTE|003|admin|True", editada)
        Assert.Equal("00", borrada)
    End Sub

    <Fact>
    Public Sub EventoAbreLaCamaraDeSuZonaYLaListaLaElegida()
        Cuenta("9005")
        Camara("9005", "003", "PUERTA", "rtsp://127.0.0.1:8554/puerta", "", "", "True", "False")
        Camara("9005", "005", "PATIO", "127.0.0.1:8080/patio", "admin", "clave9", "False", "False")
        Dim ev = Formas.frm_events
        ' The labels hold what the event form reads: Label2 the account, Label3 its name, Label21
        ' the priority and Label25 the description, whose number in brackets names the zone.
        ev.Label2.Text = "9005"
        ev.Label3.Text = "CLIENTE 9005"
        ev.Label21.Text = "1"
        ev.Label25.Text = "ROBO ZONA (3)"
        ' Priority 1 with zone 3 opens PUERTA directly; its vlc_player is True, so it opens in
        ' Frm_web2 with the camera's rtsp address in the player.
        LlamarPrivado(ev, "Button10_Click", Nothing, EventArgs.Empty)
        Dim vlc = Abierta(Of Frm_web2)()
        Assert.Equal("CUENTA = 9005 - CLIENTE = CLIENTE 9005 - PUERTA", vlc.Text)
        Assert.Equal("VLC: rtsp://127.0.0.1:8554/puerta", vlc.AxVLCPlugin21.Pantalla)
        Assert.False(Application.OpenForms.OfType(Of Frm_lst_IP)().Any(Function(f) f.Visible))
        vlc.Close()
        ' Zone 5 is PATIO, whose vlc_player is False, so it opens in Frm_web1.
        ev.Label25.Text = "ROBO ZONA (5)"
        LlamarPrivado(ev, "Button10_Click", Nothing, EventArgs.Empty)
        Assert.Equal("CUENTA = 9005 - CLIENTE = CLIENTE 9005 - PATIO", Abierta(Of Frm_web1)()?.Text)
        Abierta(Of Frm_web1)().Close()
        ' With priority 2 no camera opens by itself; a modal Frm_lst_IP lists area and zone per
        ' camera, and double-clicking PATIO opens it in Frm_web1.
        ev.Label21.Text = "2"
        Dim lista As String = "", pagina As String = ""
        Using d As New ConSi
            d.AlAbrir = Sub(f)
                            Dim l = CType(f, Frm_lst_IP)
                            lista = String.Join(",", l.ListView1.Items.Cast(Of ListViewItem)().Select(Function(x) x.SubItems(1).Text & " " & x.SubItems(2).Text))
                            Elegir(l.ListView1, "PATIO", 1)
                            LlamarPrivado(l, "ListView1_DoubleClick", Nothing, EventArgs.Empty)
                            pagina = Abierta(Of Frm_web1)().Text
                            l.Close()
                        End Sub
            LlamarPrivado(ev, "Button10_Click", Nothing, EventArgs.Empty)
            Assert.Empty(d.Mensajes)
        End Using
        Assert.False(Application.OpenForms.OfType(Of Frm_lst_IP)().Any(Function(f) f.Visible))
        Assert.Equal("PUERTA 003,PATIO 005", lista)
        Assert.Equal("CUENTA = 9005 - CLIENTE = CLIENTE 9005 - PATIO", pagina)
    End Sub

    <Fact>
    Public Sub MenuCamarasIpDeLaConsolaMuestraLaListaDeLaCuentaUnaVez()
        Cuenta("9005")
        Camara("9005", "003", "PUERTA", "rtsp://127.0.0.1:8554/puerta", "", "", "True", "False")
        Dim m As New Frmmon
        ' Items.Add("") fills SubItems(0), so the added texts land at indices 1 to 9: the account
        ' at 2, its name at 3 and the partition at 5.
        Dim fila = m.ListView1.Items.Add("")
        For Each texto In {"", "9005", "CLIENTE 9005", "", "001", "", "", "", ""}
            fila.SubItems.Add(texto)
        Next
        ' Focusing the row lets the context-menu handler find the console row it acts on.
        fila.Focused = True
        Dim vistas As New List(Of String)
        Using d As New ConSi
            d.AlAbrir = Sub(f)
                            Dim l = CType(f, Frm_lst_IP)
                            vistas.Add(l.Label2.Text & " " & l.Label4.Text & " " & l.ListView1.Items.Count)
                            l.Close()
                        End Sub
            ' The event arguments carry a menu item titled "Cámaras IP", as a click on that entry
            ' of ContextMenuStrip1 would.
            LlamarPrivado(m, "ContextMenuStrip1_ItemClicked", m.ContextMenuStrip1, New ToolStripItemClickedEventArgs(New ToolStripMenuItem("Cámaras IP")))
        End Using
        m.Dispose()
        ' A single entry proves that the list opened once, showing the account, its name and its
        ' one camera.
        Assert.Equal({"9005 CLIENTE 9005 1"}, vistas)
    End Sub

    ''' <summary>
    ''' Which camera carga_IP opens by itself for a priority-1 event: the first whose zone is the
    ''' event's, else the first recorder camera without a zone; in Frm_web2 when vlc_player is set,
    ''' else in Frm_web1. Another priority shows the list instead.
    ''' </summary>
    <Fact>
    Public Sub CamaraQueAbreSegunZonaGrabadorYVisor()
        Cuenta("9006")
        Camara("9006", "005", "OTRA", "127.0.0.1:8080/otra", "", "", "False", "False")
        Camara("9006", "003", "PUERTA", "127.0.0.1:8080/puerta", "", "", "False", "False")
        Camara("9006", "", "GRABADOR", "rtsp://127.0.0.1:8554/grabador", "", "", "True", "True")
        Camara("9006", "", "OTRO GRABADOR", "127.0.0.1:8080/grabador", "", "", "False", "True")
        ' abre sets the event's priority and description, opens a list of the account's cameras
        ' with carga_IP, and returns the type name and area of each viewer that appeared; the area
        ' is the text after the last " - " of the title.
        Dim abre = Function(prioridad As String, descripcion As String) As String
                       Formas.frm_events.Label21.Text = prioridad
                       Formas.frm_events.Label25.Text = descripcion
                       Dim antes = Application.OpenForms.Cast(Of Form)().ToList()
                       Dim l As New Frm_lst_IP
                       l.carga_IP("9006", "CLIENTE 9006", True)
                       l.Show()
                       Application.DoEvents()
                       ' Except(antes) keeps only the forms that this call opened.
                       Dim visores = Application.OpenForms.Cast(Of Form)().Except(antes).Where(Function(f) TypeOf f Is Frm_web1 OrElse TypeOf f Is Frm_web2).ToList()
                       Dim r = String.Join(",", visores.Select(Function(f) f.GetType().Name & " " & f.Text.Substring(f.Text.LastIndexOf(" - ") + 3)))
                       visores.ForEach(Sub(f) f.Close())
                       l.Close()
                       Return r
                   End Function
        ' Zone 3 matches PUERTA even though OTRA was inserted first; its vlc_player is False, so
        ' it opens in Frm_web1.
        Assert.Equal("Frm_web1 PUERTA", abre("1", "ROBO ZONA (3)"))
        ' No camera has zone 7, so the first recorder without a zone, GRABADOR, opens; its
        ' vlc_player is True, so it goes to Frm_web2, and OTRO GRABADOR is not used.
        Assert.Equal("Frm_web2 GRABADOR", abre("1", "ROBO ZONA (7)"))
        Dim filas As Integer
        Using d As New ConSi
            d.AlAbrir = Sub(f)
                            filas = CType(f, Frm_lst_IP).ListView1.Items.Count
                            f.Close()
                        End Sub
            ' Priority 2 opens no viewer, so abre returns ""; the modal list that appears instead
            ' is caught by ConSi and holds all four cameras.
            Assert.Equal("", abre("2", "ROBO ZONA (3)"))
        End Using
        Assert.Equal(4, filas)
    End Sub

    <Fact>
    Public Sub PopUpsAbrenConCheckBox2YSeCierranAlDesmarcarlo()
        Cuenta("9007")
        Sql("delete from pop_up_cam where cuenta_mst = ?", "9007")
        Sql("delete from temporales where cuenta_mst = ?", "9007")
        ' What the receiver side writes: the camera to pop up, and the event that keeps it up.
        For Each c In {({"", "GRABADOR", "127.0.0.1:8080/grabador", "admin", "clave9", "False", "True"}), ({"3", "POP", "rtsp://127.0.0.1:8554/pop", "", "", "True", "False"})}
            Sql("insert into pop_up_cam (cuenta_mst, zona, area, direccion_ip, usuario, password, chrome, vlc_player, grabador) values (?,?,?,?,?,?,?,?,?)",
                "9007", c(0), c(1), c(2), c(3), c(4), "False", c(5), c(6))
            Sql("insert into temporales (fecha, hora, cuenta_mst, nom_cuenta, num_part, prioridad, descripcion, id_pop_up) values (?,?,?,?,?,?,?,?)",
                Format(Now, "dd/MM/yyyy"), Format(Now, "HH:mm:ss"), "9007", "CLIENTE 9007", "001", "1", "ROBO ZONA (3)", Valor("select max(id) from pop_up_cam where cuenta_mst = ?", "9007"))
        Next
        Dim m As New Frmmon
        ' Reading Handle creates the console's window without showing it.
        Dim consola = m.Handle
        ' Among the open forms, as the shown console is: under Mono a modal window disables those.
        GetType(Application).GetMethod("AddForm", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, {m})
        ' With CheckBox2 ticked, the loop started below opens the pop-ups; unticking it later
        ' closes them.
        m.CheckBox2.Checked = True
        ' The console's pop-up loop; it idles once CheckBox2 is unticked. When the run ends, its Catch
        ' cannot start another loop, which ends the thread here.
        Dim hilo As New Threading.Thread(Sub()
                                             Try
                                                 LlamarPrivado(m, "abrir_popup")
                                             Catch ex As Exception
                                             End Try
                                         End Sub) With {.IsBackground = True}
        ' Windows Forms and ActiveX controls need a single-threaded apartment, and the pop-ups,
        ' including the VLC player, are created on this thread.
        hilo.SetApartmentState(Threading.ApartmentState.STA)
        hilo.Start()
        Dim pops As List(Of Form) = Nothing
        ' Waits up to 20 s for exactly two open forms whose names end in "_pop_up_frm".
        Assert.True(Esperar(Function()
                                pops = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Name.EndsWith("_pop_up_frm")).ToList()
                                Return pops.Count = 2
                            End Function, 20))
        ' Single throws unless exactly one pop-up is a Frm_web1; the other one is the VLC window.
        Dim pagina = pops.OfType(Of Frm_web1)().Single()
        Dim video = pops.Except({pagina}).Single()
        Dim vlc = CType(video.Controls.Find("AxVLCPlugin21", False)(0), AxAXVLC.AxVLCPlugin2)
        Assert.Equal("CUENTA = 9007 - CLIENTE = CLIENTE 9007 - GRABADOR", pagina.Text)
        Assert.Equal("CUENTA = 9007 - CLIENTE = CLIENTE 9007 - POP", video.Text)
        Assert.Equal("VLC: rtsp://127.0.0.1:8554/pop", vlc.Pantalla)
        ' The first four characters of each pop-up's name match an indice_vt in vt_pop_up, and
        ' both rows link to pop_up_cam rows of account 9007.
        Assert.Equal("2", Valor("select count(*) from vt_pop_up v join pop_up_cam p on p.id = v.id_pop_up_vt where p.cuenta_mst = ? and v.indice_vt in (?, ?)", "9007", pagina.Name.Substring(0, 4), video.Name.Substring(0, 4)))
        ' The console stays usable while the VLC pop-up shows and after it has closed.
        Assert.True(m.Enabled AndAlso m.MenuStrip1.Enabled)
        m.CheckBox2.Checked = False
        Assert.True(Esperar(Function() pagina.IsDisposed AndAlso video.IsDisposed, 10))
        ' Once its window has closed, the player reads "VLC: stop".
        Assert.Equal("VLC: stop", vlc.Pantalla)
        Assert.True(m.Enabled AndAlso m.MenuStrip1.Enabled)
        ' The pop-up rows are removed so the console loop finds nothing to open for this account
        ' later.
        Sql("delete from temporales where cuenta_mst = ?", "9007")
        Sql("delete from pop_up_cam where cuenta_mst = ?", "9007")
    End Sub

    ' ---- stored snapshots from the image server ----

    <Fact>
    Public Sub ImagenesGuardadasSeListanYSeCarganDelServidorDeImagenes()
        Cuenta("9008")
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "imagenes9008")
        IO.Directory.CreateDirectory(carpeta)
        ' Only cam9008b.png is written to disk as a 7×5 image; cam9008a.png exists only as a
        ' database row.
        Using b As New Drawing.Bitmap(7, 5)
            b.Save(IO.Path.Combine(carpeta, "cam9008b.png"), Drawing.Imaging.ImageFormat.Png)
        End Using
        Sql("delete from images_log.images_hst where cuenta_mst = ?", "9008")
        For Each archivo In {"cam9008a.png", "cam9008b.png"}
            Sql("insert into images_log.images_hst (cuenta_mst, num_part, fecha, hora, file_ubic) values (?,?,?,?,?)", "9008", "001", "01/02/2024", "10:00:00", archivo)
        Next
        Dim ev = Formas.frm_events
        ev.Label2.Text = "9008"
        ev.Label3.Text = "CLIENTE 9008"
        ev.Label5.Text = "001"
        Dim lista As String = "", tamano As Drawing.Size
        Using servidor As New ServidorImagenes(carpeta, "127.0.0.1", 8031), d As New ConSi
            servidor.Iniciar()
            d.AlAbrir = Sub(f)
                            Dim l = CType(f, frm_cam_list)
                            ' Column 2 holds the file name; the expected order lists cam9008b.png
                            ' before cam9008a.png.
                            lista = String.Join(",", l.ListView1.Items.Cast(Of ListViewItem)().Select(Function(x) x.SubItems(2).Text))
                            Elegir(l.ListView1, "cam9008b.png", 2)
                            LlamarPrivado(l, "ListView1_Click", Nothing, EventArgs.Empty)
                            ' A 7×5 image shows that the chosen file was fetched from the server
                            ' and decoded into PictureBox1.
                            tamano = l.PictureBox1.Image.Size
                            l.Close()
                        End Sub
            LlamarPrivado(ev, "Button19_Click", Nothing, EventArgs.Empty)
            Assert.Empty(d.Mensajes)
        End Using
        Assert.Equal("cam9008b.png,cam9008a.png", lista)
        Assert.Equal(New Drawing.Size(7, 5), tamano)
    End Sub

    ' ---- the map link of an account ----

    <Fact>
    Public Sub MapaDeFotosMuestraElEnlaceDeLaCuenta()
        Cuenta("9009")
        Using d As New ConSi
            ' The map entry of frm_img shows Frm_web titled with the account, the name and the
            ' stored maps_google value.
            Formas.frm_img.carga_img("9009", "CLIENTE 9009")
            LlamarPrivado(Formas.frm_img, "MapaToolStripMenuItem_Click", Nothing, EventArgs.Empty)
            Assert.Empty(d.Mensajes)
        End Using
        Assert.True(Formas.Frm_web.Visible)
        Assert.Equal("9009 - CLIENTE 9009 - -0.18 -78.46", Formas.Frm_web.Text)
        Formas.Frm_web.Close()
    End Sub

    ' ---- GPS devices and routes ----

    <Fact>
    Public Sub DispositivosGpsGuardaEditaAsignaRutaYBorra()
        Cuenta("9010")
        Sql("delete from disp_gps where id_disp = ?", "900710")
        Sql("delete from rutas where nombre = ?", "RUTA 9010")
        Sql("delete from rutas_asigned where nm_ruta = ?", "RUTA 9010")
        ' The same phone id under another station is left alone.
        Sql("insert into disp_gps (id_disp, phone, name, estacion) values (?, ?, ?, ?)", "900710", "0999000000", "OTRA", "8")
        Dim guardado As String = "", editado As String = "", asignado As String = "", borrado As String = ""
        Using d As New ConSi
            d.AlAbrir = Sub(f)
                            If TypeOf f Is Frm_dispositivos Then
                                Dim g = CType(f, Frm_dispositivos)
                                g.TextBox1.Text = "900710"
                                g.TextBox2.Text = "0999009010"
                                g.TextBox3.Text = "MOVIL NORTE"
                                g.Button1.PerformClick()
                                ' The new device row carries station 9, the value the constructor
                                ' set in var_estacion.
                                guardado = Valor("select concat_ws('|', phone, name, estacion) from disp_gps where id_disp = ? and estacion = ?", "900710", "9")
                                Elegir(g.ListView1, "900710", 1)
                                ' The double click loads the device for editing, so the next save
                                ' renames it and the count stays 1, giving "1MOVIL SUR".
                                LlamarPrivado(g, "ListView1_DoubleClick", Nothing, EventArgs.Empty)
                                g.TextBox3.Text = "MOVIL SUR"
                                g.Button1.PerformClick()
                                editado = Valor("select concat(count(*), name) from disp_gps where id_disp = ? and estacion = ?", "900710", "9")
                                ' Button3 opens Frm_rutas, handled by the branch below, which
                                ' creates RUTA 9010 and ticks account 9010 in frm_aplicar_rutas;
                                ' that makes the route available in ComboBox1 for the assignment.
                                g.Button3.PerformClick()
                                g.ComboBox1.SelectedItem = "RUTA 9010"
                                Elegir(g.ListView1, "900710", 1)
                                g.Button4.PerformClick()
                                ' The check joins nm_ruta from disp_gps, column 4 of the device's
                                ' list row, and the ruta_bastones rows copied from the route's
                                ' partition.
                                asignado = Valor("select nm_ruta from disp_gps where id_disp = ?", "900710") & "|" & Elegir(g.ListView1, "900710", 1).SubItems(4).Text & "|" &
                                           Valor("select group_concat(concat(cuenta_mst, ' ', num_part, ' ', nom_cuenta)) from ruta_bastones where id_disp = ?", "900710")
                                ' Button2 asks "Desea Eliminar el Registro", which ConSi answers
                                ' Yes; only the station-9 row goes.
                                g.Button2.PerformClick()
                                borrado = Valor("select count(*) from disp_gps where id_disp = ? and estacion = ?", "900710", "9")
                                g.Close()
                            ElseIf TypeOf f Is Frm_rutas Then
                                Dim r = CType(f, Frm_rutas)
                                r.TextBox1.Text = "RUTA 9010"
                                r.Button1.PerformClick()
                                Elegir(r.ListView1, "RUTA 9010")
                                r.Button3.PerformClick()
                                r.Close()
                            ElseIf TypeOf f Is frm_aplicar_rutas Then
                                Dim a = CType(f, frm_aplicar_rutas)
                                Marcar(a.ListView1, "9010")
                                a.Close()
                            End If
                        End Sub
            LlamarPrivado(Formas.Frmmon, "DispositivosGPSToolStripMenuItem_Click", Nothing, EventArgs.Empty)
            Assert.Equal({"Desea Eliminar el Registro"}, d.Mensajes)
        End Using
        Assert.Equal("0999009010|MOVIL NORTE|9", guardado)
        Assert.Equal("1MOVIL SUR", editado)
        Assert.Equal("RUTA 9010|RUTA 9010|9010 001 CLIENTE 9010", asignado)
        Assert.Equal("0", borrado)
        Assert.Equal("0999000000|OTRA", Valor("select concat_ws('|', phone, name) from disp_gps where id_disp = ?", "900710"))
        ' The route keeps station 9 after the device that used it is deleted.
        Assert.Equal("9", Valor("select estacion from rutas where nombre = ?", "RUTA 9010"))
    End Sub

    ''' <summary>
    ''' A route's partitions are the ticked ones of frm_aplicar_rutas; assigning a route gives the
    ''' device one ruta_bastones row per partition of the route, replacing the earlier ones; a route
    ''' and a device must be chosen.
    ''' </summary>
    <Fact>
    Public Sub AsignarRutaCopiaSusParticionesYReemplazaLasAnteriores()
        Cuenta("9011")
        Cuenta("9012")
        Sql("delete from disp_gps where id_disp = ?", "901101")
        Sql("insert into disp_gps (id_disp, phone, name, estacion) values (?,?,?,?)", "901101", "0999009011", "MOVIL 9011", "9")
        Sql("delete from ruta_bastones where id_disp = ?", "901101")
        Dim ids As New List(Of String)
        For Each ruta In {"RUTA 9A", "RUTA 9B"}
            Sql("delete from rutas_asigned where nm_ruta = ?", ruta)
            Sql("delete from rutas where nombre = ?", ruta)
            Sql("insert into rutas (nombre, estacion) values (?, ?)", ruta, "9")
            ids.Add(Valor("select id from rutas where nombre = ?", ruta))
        Next
        ' RUTA 9A gets accounts 9011 and 9012, and RUTA 9B only 9012, each with partition 001.
        For Each p In {({"0", "9011"}), ({"0", "9012"}), ({"1", "9012"})}
            Sql("insert into rutas_asigned (id_ruta, nm_ruta, cuenta_mst, nom_cuenta, num_part, particion) values (?,?,?,?,?,?)", ids(CInt(p(0))), If(p(0) = "0", "RUTA 9A", "RUTA 9B"), p(1), "CLIENTE " & p(1), "001", "PRINCIPAL")
        Next
        Dim a As New frm_aplicar_rutas
        a.cargar_evento(ids(1), "RUTA 9B")
        a.Show()
        ' The ticks are read before Marcar changes them; limiting them to the "901" accounts
        ' ignores rows of other tests, and only 9012 starts out ticked for RUTA 9B.
        Dim marcadas = a.ListView1.Items.Cast(Of ListViewItem)().Where(Function(x) x.Text.StartsWith("901") AndAlso x.Checked).Select(Function(x) x.Text).ToList()
        ' Ticking 9011 and unticking 9012 is written at once, so RUTA 9B ends up holding only
        ' 9011.
        Marcar(a.ListView1, "9011")
        Marcar(a.ListView1, "9012")
        a.Close()
        Assert.Equal({"9012"}, marcadas)
        Assert.Equal("9011", Valor("select group_concat(cuenta_mst) from rutas_asigned where id_ruta = ?", ids(1)))
        Using d As New ConSi
            Dim g As New Frm_dispositivos
            g.Show()
            ' Button4 with no route chosen gives "Elija Ruta"; with a route but no device row
            ' chosen it gives "Elija Registro"; the third click assigns RUTA 9A, whose two
            ' partitions become "9011,9012".
            g.Button4.PerformClick()
            g.ComboBox1.SelectedItem = "RUTA 9A"
            g.Button4.PerformClick()
            Elegir(g.ListView1, "901101", 1)
            g.Button4.PerformClick()
            Dim primera = Valor("select group_concat(cuenta_mst order by cuenta_mst) from ruta_bastones where id_disp = ?", "901101")
            g.ComboBox1.SelectedItem = "RUTA 9B"
            Elegir(g.ListView1, "901101", 1)
            ' Assigning RUTA 9B replaces the earlier rows, leaving only 9011, and sets the
            ' device's nm_ruta to RUTA 9B.
            g.Button4.PerformClick()
            g.Close()
            Assert.Equal({"Elija Ruta", "Elija Registro"}, d.Mensajes)
            Assert.Equal("9011,9012", primera)
        End Using
        Assert.Equal("9011", Valor("select group_concat(cuenta_mst) from ruta_bastones where id_disp = ?", "901101"))
        Assert.Equal("RUTA 9B", Valor("select nm_ruta from disp_gps where id_disp = ?", "901101"))
    End Sub

    ' ---- the tracker ----

    ''' <summary>True while a process runs the tracker program (its command line names the .exe).</summary>
    Private Shared Function RastreadorCorre() As Boolean
        ' Reads the Linux /proc tree: each process folder holds a cmdline file with its arguments.
        ' Folders that are not processes, or processes that end during the scan, throw and are
        ' skipped.
        For Each d In IO.Directory.GetDirectories("/proc")
            Try
                If IO.File.ReadAllText(d & "/cmdline").Contains("Rastreador_GPS_Gmap_Tellatra.exe") Then Return True
            Catch ex As Exception
            End Try
        Next
        Return False
    End Function

    <Fact>
    Public Sub RastreadorArrancaConGpsRegYCerrarAppLoTermina()
        ' The tracker program where scripts/start.sh copies it.
        Dim salida = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(AvisosTests).Assembly.Location), "../../../.."))
        ' The first candidate folder holding the tracker is used; First throws when neither holds
        ' it.
        Dim exe = {"App/bin/Debug/net48", "003_My/src/bin/Debug/net48"}.Select(Function(c) IO.Path.Combine(salida, c, "Rastreador_GPS_Gmap_Tellatra.exe")).First(Function(c) IO.File.Exists(c))
        ' The copy goes into the program's own appdata folder, the place from which the tracker is
        ' expected to be started.
        IO.File.Copy(exe, (Environ("appdata") & "/tellatra/Rastreador_GPS_Gmap_Tellatra.exe"), True)
        ' The tracker must not be running at the start, so a later process can only have come from
        ' the watchdog.
        Assert.False(RastreadorCorre())
        Sql("delete from gps_reg where cuenta_mst = ?", "9013")
        ' With a gps_reg row present, the watchdog started below is expected to start the tracker
        ' within 20 s.
        Sql("insert into gps_reg (cuenta_mst) values (?)", "9013")
        Dim m As New Frmmon
        Dim vigia As New Threading.Thread(Sub() LlamarPrivado(m, "sms_msj")) With {.IsBackground = True}
        vigia.Start()
        Try
            Assert.True(Esperar(AddressOf RastreadorCorre, 20))
            ' cerrar_app is given the process name without ".exe"; the wait then confirms that no
            ' process names the tracker any more.
            LlamarPrivado(m, "cerrar_app", "Rastreador_GPS_Gmap_Tellatra")
            Assert.True(Esperar(Function() Not RastreadorCorre(), 10))
        Finally
            Sql("delete from gps_reg where cuenta_mst = ?", "9013")
            ' Interrupt ends the watchdog's 60 s wait, so it goes into its Catch; Abort then ends
            ' the Catch's own wait before it starts another watchdog.
            vigia.Interrupt()
            Threading.Thread.Sleep(300)
            vigia.Abort()
        End Try
    End Sub

End Class
