Imports System.Reflection

''' <summary>
''' Issue 9: the recipients that an outside sender reads (mail, SMS, WhatsApp/Telegram, Android
''' levels) of an account, a group and a GPRS stick; IP cameras, their list, viewers and pop-ups;
''' stored snapshots from the image server; the map link; GPS devices and routes; the tracker
''' watchdog. Accounts 9001-9099, station 9, event types "T9 ...".
''' </summary>
Public Class AvisosTests
    Implements IDisposable

    Private Const Privado As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    Private ReadOnly Formas As Tellatra.My.MyProject.MyForms = Tellatra.My.MyProject.Forms
    Private ReadOnly estacion_antes As String

    Public Sub New()
        Preparar()
        estacion_antes = var_estacion
        var_estacion = "9"
        For Each t In {"T9 ALARMA", "T9 FALLA"}
            If Valor("select count(*) from tipos where nombre = ?", t) = "0" Then Sql("insert into tipos (nombre) values (?)", t)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        var_estacion = estacion_antes
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If Not TypeOf f Is Frmmon AndAlso Not f.Modal AndAlso Not TypeOf f Is frmpass Then f.Close()
        Next
    End Sub

    ' ---- helpers ----

    ''' <summary>Test input: account cuenta (station 9) with partition 001 and zone 003.</summary>
    Private Shared Sub Cuenta(cuenta As String)
        For Each t In {"particiones", "zonas", "camaraIP", "rutas_asigned", "ruta_bastones"}
            Sql("delete from " & t & " where cuenta_mst = ?", cuenta)
        Next
        For Each t In {"correos_conf", "correos_tipo", "sms_msj_conf", "sms_msj_tipo", "whats_msj_conf", "whats_msj_tipo"}
            Sql("delete from " & t & " where cuenta = ?", cuenta)
        Next
        Sql("delete from cliente where cuenta = ?", cuenta)
        Sql("insert into cliente (cuenta, nombre, direccion, estacion, maps_google) values (?,?,?,?,?)", cuenta, "CLIENTE " & cuenta, "CALLE " & cuenta, "9", "-0.18 -78.46")
        Sql("insert into particiones (cuenta_mst, nom_cuenta, num_part, particion) values (?,?,?,?)", cuenta, "CLIENTE " & cuenta, "001", "PRINCIPAL")
        Sql("insert into zonas (cuenta_mst, nom_cuenta, num_part, zona, descripcion) values (?,?,?,?,?)", cuenta, "CLIENTE " & cuenta, "001", "003", "PUERTA")
    End Sub

    ''' <summary>Selects (and focuses) the item of lv whose column col reads texto.</summary>
    Private Shared Function Elegir(lv As ListView, texto As String, Optional col As Integer = 0) As ListViewItem
        Dim it = lv.Items.Cast(Of ListViewItem)().First(Function(x) x.SubItems(col).Text = texto)
        it.Focused = True
        it.Selected = True
        Return it
    End Function

    Private Shared Function Marcar(lv As ListView, texto As String) As ListViewItem
        Dim it = lv.Items.Cast(Of ListViewItem)().First(Function(x) x.Text = texto)
        it.Checked = Not it.Checked
        Return it
    End Function

    Private Shared Function Esperar(condicion As Func(Of Boolean), segundos As Integer) As Boolean
        Dim fin = Now.AddSeconds(segundos)
        Do Until condicion()
            If Now > fin Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Return True
    End Function

    Private Shared Function Abierta(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    ''' <summary>
    ''' Like Dialogos, but answers each MsgBox with Yes (the deletes ask Yes/No): it keeps the text of
    ''' each MsgBox, and hands other modal forms to AlAbrir once they are shown (or closes them).
    ''' </summary>
    Private Class ConSi
        Implements IDisposable
        Public ReadOnly Mensajes As New List(Of String)
        Public AlAbrir As Action(Of Form)
        Private ReadOnly vistos As New HashSet(Of Form)
        Private WithEvents reloj As New Timer With {.Interval = 50}

        Public Sub New()
            reloj.Start()
        End Sub

        Private Sub reloj_Tick(sender As Object, e As EventArgs) Handles reloj.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If Not f.Modal OrElse Not f.Visible OrElse Not vistos.Add(f) Then Continue For
                Dim texto = f.GetType().GetField("msgbox_text", Privado)
                If texto IsNot Nothing Then
                    Mensajes.Add(CStr(texto.GetValue(f)))
                    f.DialogResult = DialogResult.Yes
                ElseIf AlAbrir IsNot Nothing Then
                    Dim g = f
                    f.BeginInvoke(Sub() AlAbrir(g))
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

    ''' <summary>Opens frm_client on the account as "Modificar Cuenta" does; boton is the handler of
    ''' the button or menu item that then runs on it; the form closes afterwards.</summary>
    Private Shared Sub EnFicha(d As ConSi, cuenta As String, boton As String, otros As Action(Of Form))
        d.AlAbrir = Sub(f)
                        If TypeOf f Is frm_client Then
                            LlamarPrivado(f, boton, Nothing, EventArgs.Empty)
                            f.Close()
                        Else
                            otros(f)
                        End If
                    End Sub
        Assert.True(Tellatra.My.MyProject.Forms.frm_opclient.modif_cli(cuenta))
    End Sub

    ' ---- job 1: recipients of an account, a group and a stick ----

    <Fact>
    Public Sub FichaAbreCorreosQueAgregaEligeTiposYBorra()
        Cuenta("9001")
        Dim tipos As String = "", tras_borrar As String = ""
        Using d As New ConSi
            EnFicha(d, "9001", "Button7_Click", Sub(f)
                                                    Dim c = CType(f, frm_correos)
                                                    c.TextBox1.Text = "gerente9001.correo.example"
                                                    c.Button1.PerformClick()
                                                    c.TextBox1.Text = "gerente@correo9001.example"
                                                    c.TextBox2.Text = "GERENTE"
                                                    c.Button1.PerformClick()
                                                    Elegir(c.ListView1, "gerente@correo9001.example", 1)
                                                    Marcar(c.ListView2, "T9 ALARMA")
                                                    Marcar(c.ListView2, "T9 FALLA")
                                                    Marcar(c.ListView2, "T9 FALLA")
                                                    tipos = Valor("select group_concat(concat(c.referencia, ' ', t.tipo)) from correos_tipo t join correos_conf c on c.id = t.id_mail where c.cuenta = ? and t.cuenta = c.cuenta and c.mail = ?", "9001", "gerente@correo9001.example")
                                                    c.Button2.PerformClick()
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
                                                    c.RadioButton2.Checked = True
                                                    c.Button1.PerformClick()
                                                    Elegir(c.ListView1, "0999009002", 1)
                                                    puerto_leido = c.RadioButton2.Checked
                                                    Marcar(c.ListView2, "T9 FALLA")
                                                    c.Close()
                                                End Sub)
            EnFicha(d, "9002", "Button10_Click", Sub(f)
                                                     Dim c = CType(f, frm_whats)
                                                     c.TextBox1.Text = "0988009002"
                                                     c.TextBox2.Text = "DUEÑO"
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
        Sql("insert into grupos (nombre, descripcion) values (?, ?)", "GRUPO 9", "PRUEBA")
        Dim grupo = Valor("select id from grupos where nombre = ?", "GRUPO 9")
        Using d As New ConSi
            d.AlAbrir = Sub(f)
                            If TypeOf f Is frm_misc Then
                                Dim m = CType(f, frm_misc)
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
                                c.RadioButton1.Checked = True
                                c.Button1.PerformClick()
                                Elegir(c.ListView1, "0999000009", 1)
                                Marcar(c.ListView2, "T9 FALLA")
                                c.Close()
                            ElseIf TypeOf f Is frm_whats_group Then
                                Dim c = CType(f, frm_whats_group)
                                c.TextBox1.Text = "0988000009"
                                c.RadioButton2.Checked = True
                                c.Button1.PerformClick()
                                Elegir(c.ListView1, "0988000009", 1)
                                Marcar(c.ListView2, "T9 ALARMA")
                                c.Close()
                            End If
                        End Sub
            LlamarPrivado(Formas.Frmmon, "MiscelaneasToolStripMenuItem_Click", Nothing, EventArgs.Empty)
            Assert.Empty(d.Mensajes)
        End Using
        Assert.Equal("central@grupo9.example T9 ALARMA", Valor("select concat(c.mail, ' ', t.tipo) from correos_group_conf c join correos_group_tipo t on t.id_mail = c.id and t.grupo = c.grupo where c.grupo = ?", grupo))
        Assert.Equal("0999000009 1 T9 FALLA", Valor("select concat(c.num_sms, ' ', c.puerto, ' ', t.tipo) from sms_msj_group_conf c join sms_msj_group_tipo t on t.id_sms = c.id and t.grupo = c.grupo where c.grupo = ?", grupo))
        Assert.Equal("0988000009 False True T9 ALARMA", Valor("select concat(c.num_sms, ' ', c.send_telegram, ' ', c.send_whatsapp, ' ', t.tipo) from whats_msj_group_conf c join whats_msj_group_tipo t on t.id_sms = c.id and t.grupo = c.grupo where c.grupo = ?", grupo))
    End Sub

    ''' <summary>
    ''' Recipients that no form opens: frm_notify (Android levels of an account) is opened only by
    ''' the left-out frm_client.6.vb; the README names it.
    ''' </summary>
    <Fact>
    Public Sub BastonesGprsGuardaRenombraBorraYAbreSusDestinatarios()
        Sql("delete from disp_gps where id_disp = ?", "TAG9001")
        For Each t In {"correos_tag_gprs_conf", "sms_msj_tag_gprs_conf", "whats_msj_tag_gprs_conf"}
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
                                For Each boton In {b.Button18, b.Button3, b.Button4}
                                    Elegir(b.ListView1, "TAG9001", 1)
                                    boton.PerformClick()
                                Next
                                Dim it = Elegir(b.ListView1, "TAG9001", 1)
                                fila = String.Join("|", it.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Skip(1).Select(Function(x) x.Text))
                                b.TextBox2.Text = "BASTON SUR"
                                b.Button1.PerformClick()
                                nombre = Valor("select concat(count(*), name) from disp_gps where id_disp = ?", "TAG9001")
                                Elegir(b.ListView1, "TAG9001", 1)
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
        Assert.Equal("T9 ALARMA", Valor("select t.tipo from correos_tag_gprs_conf c join correos_tag_gprs_tipo t on t.id_mail = c.id and t.tag = c.tag where c.tag = ?", "TAG9001"))
        Assert.Equal("0988119001 True", Valor("select concat(num_sms, ' ', send_telegram) from whats_msj_tag_gprs_conf where tag = ?", "TAG9001"))
    End Sub

    ' ---- job 2: Android notification levels (of a group and of a stick) ----

    <Fact>
    Public Sub NivelesAndroidDeGrupoYDeBastonConSusTipos()
        Sql("delete from grupos where nombre = ?", "GRUPO 9N")
        Sql("insert into grupos (nombre, descripcion) values (?, ?)", "GRUPO 9N", "PRUEBA")
        Dim grupo = Valor("select id from grupos where nombre = ?", "GRUPO 9N")
        Sql("delete from disp_gps where id_disp = ?", "TAG9002")
        Sql("delete from notify_tag_gprs_conf where tag = ?", "TAG9002")
        Sql("insert into disp_gps (id_disp, name, estacion) values (?, ?, ?)", "TAG9002", "BASTON N", "9")
        Dim nivel As Action(Of Form) = Sub(f)
                                           Dim combo = CType(f.Controls.Find("ComboBox1", True)(0), ComboBox)
                                           Dim caja = CType(f.Controls.Find("TextBox1", True)(0), TextBox)
                                           Dim lv1 = CType(f.Controls.Find("ListView1", True)(0), ListView)
                                           combo.SelectedItem = "2"
                                           caja.Text = "SUPERVISOR"
                                           CType(f.Controls.Find("Button1", True)(0), Button).PerformClick()
                                           Elegir(lv1, "2", 1)
                                           Marcar(CType(f.Controls.Find("ListView2", True)(0), ListView), "T9 FALLA")
                                           f.Close()
                                       End Sub
        Using d As New ConSi
            d.AlAbrir = Sub(f)
                            If TypeOf f Is frm_misc Then
                                Elegir(CType(f, frm_misc).ListView2, "GRUPO 9N")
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
            Dim c As New frm_correos
            c.cargar_correo("9003", "CLIENTE 9003")
            For Each texto In {"", "sin.arroba", "sin@punto", "bien@correo.example", "bien@correo.example"}
                c.TextBox1.Text = texto
                LlamarPrivado(c, "Button1_Click", Nothing, EventArgs.Empty)
            Next
            Assert.Equal({"Ingrese el Correo para Envío de Mensajes", "La Dirección de Correo no es Válida!!! Ejm usuario@correo.example",
                          "La Dirección de Correo no es Válida!!! Ejm usuario@correo.example", "El Correo Ya esta Ingresado"}, d.Mensajes)
            d.Mensajes.Clear()
            Dim s As New frm_sms
            s.cargar_sms("9003", "CLIENTE 9003")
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
            For Each paso In {"", "-"}
                w.TextBox1.Text = If(paso = "", "", "0988009003")
                LlamarPrivado(w, "Button1_Click", Nothing, EventArgs.Empty)
            Next
            Assert.Equal({"Ingrese el Número de Teléfono para Envío de Mensajes", "Elija el Servicio para Envío de Mensajes"}, d.Mensajes)
            c.Dispose() : s.Dispose() : w.Dispose()
        End Using
        Assert.Equal("bien@correo.example", Valor("select group_concat(mail) from correos_conf where cuenta = ?", "9003"))
        Assert.Equal("0", Valor("select count(*) from whats_msj_conf where cuenta = ?", "9003"))
    End Sub

End Class
