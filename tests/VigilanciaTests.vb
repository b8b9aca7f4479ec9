''' <summary>
''' The guard-vigilance window (Frmmon menu Control Vigilancia → Frm_Vig_Registros) with the
''' forms it opens, and the equipment register (Frmmon menu Registro Equipos → frm_equipos → Frm_system
''' → frm_device). Accounts 1071…1083.
''' </summary>
Public Class VigilanciaTests

    Public Sub New()
        Preparar()
    End Sub

    ''' <summary>The program's default form instances (Frmmon, Frm_Vig_Registros ...).</summary>
    Private Shared ReadOnly Property Formas As Tellatra.My.MyProject.MyForms
        Get
            Return Tellatra.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' The vigilance window; shown, it opens dbs_vigilancia, on which the forms it opens work.
    ''' </summary>
    Private Shared ReadOnly Property Ventana As Frm_Vig_Registros
        Get
            Return Formas.Frm_Vig_Registros
        End Get
    End Property

    ''' <summary>
    ''' Delete then insert makes the call repeatable: a second run with the same account replaces
    ''' its cliente row instead of adding another. The forms list such a client as "nombre -
    ''' cuenta", as the combo texts in the tests show.
    ''' </summary>
    Private Shared Sub Cliente(cuenta As String, nombre As String)
        Sql("delete from cliente where cuenta = ?", cuenta)
        Sql("insert into cliente (cuenta, nombre, estacion) values (?, ?, ?)", cuenta, nombre, "")
    End Sub

    <Fact>
    Public Sub ControlVigilanciaAbreLaVentanaConSusListasYLosFormulariosDeSuMenu()
        ' One row in each of the four vigilancia tables for account 1071. The ids 7101, 7102 and
        ' 7103 let each assertion tell which list a row reached.
        Sql("insert into vigilancia.siglas (cuenta_mst, cliente, sigla, estacion) values (?, ?, ?, ?)", "1071", "VIG UNO - 1071", "VU1", "")
        Sql("insert into vigilancia.ingreso (id, cuenta_mst, cliente, vigilante, empresa, turno, puestos, evento, fecha, estacion) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
            "7101", "1071", "VIG UNO - 1071", "JUAN", "EMP - 1", "DIA", "PUERTA", "INGRESO", "2024-05-01 08:00:00", "0")
        Sql("insert into vigilancia.no_ingreso (id, cuenta_mst, cliente, empresa, turno, puesto, fecha, estacion) values (?, ?, ?, ?, ?, ?, ?, ?)",
            "7102", "1071", "VIG UNO - 1071", "EMP - 1", "NOCHE", "PUERTA", "2024-05-01 20:00:00", "0")
        Sql("insert into vigilancia.no_reportes (id, cuenta_mst, cliente, empresa, puesto, estacion) values (?, ?, ?, ?, ?, ?)",
            "7103", "1071", "VIG UNO - 1071", "EMP - 1", "PUERTA", "0")
        ' As at the program's start: the window opens the vigilance connection itself.
        If dbs_vigilancia IsNot Nothing AndAlso dbs_vigilancia.State > 0 Then dbs_vigilancia.Close()
        ' With the connection gone, the State check below passes only if showing the window opens
        ' dbs_vigilancia on its own.
        dbs_vigilancia = Nothing
        ' The window is reached through the main form's menu, as a user would reach it. Ventana
        ' then reads the same default instance that the click showed.
        Formas.Frmmon.ControlVigilanciaToolStripMenuItem.PerformClick()
        Dim v = Ventana
        Try
            Assert.True(v.Visible)
            ' ConnectionState.Open has the value 1, so this checks that the window left its
            ' connection open.
            Assert.Equal(1, CInt(dbs_vigilancia.State))
            Assert.Contains("VIG UNO - 1071", v.ComboBox1.Items.Cast(Of Object)().Select(Function(x) x.ToString()))
            ' Setting the combo text selects the client, and the three lists are expected to fill
            ' from it. The row id sits in subitem 6, 5 and 3 of ListView1, ListView2 and
            ' ListView3.
            v.ComboBox1.Text = "VIG UNO - 1071"
            Assert.Equal({"7101"}, v.ListView1.Items.Cast(Of ListViewItem)().Select(Function(x) x.SubItems(6).Text))
            Assert.Equal({"7102"}, v.ListView2.Items.Cast(Of ListViewItem)().Select(Function(x) x.SubItems(5).Text))
            Assert.Equal({"7103"}, v.ListView3.Items.Cast(Of ListViewItem)().Select(Function(x) x.SubItems(3).Text))
            Dim abiertos As New List(Of String)
            Using d As New Dialogos
                ' Each form that opens while d is in use is handed to this callback. Closing it at
                ' once lets a modal ShowDialog return so the next click can run, and the recorded
                ' names give the order in which the forms opened.
                d.AlAbrir = Sub(f)
                                abiertos.Add(f.Name)
                                f.Close()
                            End Sub
                v.SiglasToolStripMenuItem.PerformClick()
                v.ControlIngresoToolStripMenuItem.PerformClick()
                v.ControlReportesToolStripMenuItem.PerformClick()
                v.ReportesToolStripMenuItem.PerformClick()
            End Using
            ' The order of the names follows the order of the four menu clicks above.
            Assert.Equal({"Frm_Siglas", "Frm_Vig_ctr", "Frm_vig_repo", "Frm_rep_vig"}, abiertos)
        Finally
            ' Closing in Finally lets the next test get a fresh window from Formas even when an
            ' assertion fails.
            v.Close()
        End Try
    End Sub

    <Fact>
    Public Sub UnIngresoSeListaAunqueSuIdSeaElComienzoDeOtraColumna()
        ' Ids 20 and 30: the row of id 30 (listed first, newest) shows a date that begins with "20".
        Sql("insert into vigilancia.siglas (cuenta_mst, cliente, sigla, estacion) values (?, ?, ?, ?)", "1072", "VIG DOS - 1072", "VD2", "")
        For Each fila In {({"20", "2024-05-01 08:00:00"}), ({"30", "2024-06-01 08:00:00"})}
            Sql("insert into vigilancia.ingreso (id, cuenta_mst, cliente, vigilante, empresa, turno, puestos, evento, fecha, estacion) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                fila(0), "1072", "VIG DOS - 1072", "ANA", "EMP - 1", "DIA", "PUERTA", "INGRESO", fila(1), "0")
        Next
        Dim v = Ventana
        v.Show()
        Try
            v.ComboBox1.Text = "VIG DOS - 1072"
            ' The newest row comes first. The check is that row 30 is still listed by its own id
            ' although its date column starts with "20", the other row's id.
            Assert.Equal({"30", "20"}, v.ListView1.Items.Cast(Of ListViewItem)().Select(Function(x) x.SubItems(6).Text))
            ' A row deleted from ingreso leaves the list at the next refresh.
            Sql("delete from vigilancia.ingreso where id = ?", "30")
            ' The window's private Timer1_Tick handler is called by name, with the timer as
            ' sender, so the refresh happens at once instead of after the timer's interval.
            LlamarPrivado(v, "Timer1_Tick", v.Timer1, EventArgs.Empty)
            Assert.Equal({"20"}, v.ListView1.Items.Cast(Of ListViewItem)().Select(Function(x) x.SubItems(6).Text))
        Finally
            v.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SiglasAgregaCambiaYBorraLaSiglaDeUnaCuenta()
        Cliente("1073", "VIG SIGLA")
        ' Assigning Nothing to the My.Forms property drops any instance an earlier test left
        ' behind, so the next read builds a fresh form.
        Formas.Frm_Siglas = Nothing
        Dim f = Formas.Frm_Siglas
        ' The two Yes answers let the change and the deletion go ahead. Mensajes is checked at the
        ' end to show that both questions were asked, in that order.
        Using si As New DialogosSi
            Ventana.Show()
            f.Show()
            Try
                f.ComboBox1.Text = "VIG SIGLA - 1073"
                f.TextBox1.Text = "VS3"
                ' The first save inserts a new row with sigla VS3 for account 1073.
                f.Button1.PerformClick()
                Assert.Equal("VIG SIGLA - 1073", Valor("select cliente from vigilancia.siglas where cuenta_mst = ? and sigla = ?", "1073", "VS3"))
                Elegir(f.ListView1, "VS3")
                ' The double click loads the selected row into the form. The next save then
                ' changes that row rather than adding one, which the group_concat returning only
                ' "VS4" proves.
                LlamarPrivado(f, "ListView1_DoubleClick", f.ListView1, EventArgs.Empty)
                f.TextBox1.Text = "VS4"
                f.Button1.PerformClick()
                Assert.Equal("VS4", Valor("select group_concat(sigla) from vigilancia.siglas where cuenta_mst = ?", "1073"))
                ' Closing, it has the window list the client of the new sigla.
                f.Close()
                Assert.Contains("VIG SIGLA - 1073", Ventana.ComboBox1.Items.Cast(Of Object)().Select(Function(x) x.ToString()))
                ' Close disposed the default instance, so reading Formas.Frm_Siglas again builds a
                ' new form.
                f = Formas.Frm_Siglas
                f.Show()
                Elegir(f.ListView1, "VS4")
                ' Button2 deletes the selected row once the question is answered Yes, and the
                ' count of 0 confirms that no sigla is left for 1073.
                f.Button2.PerformClick()
                Assert.Equal("0", Valor("select count(*) from vigilancia.siglas where cuenta_mst = ?", "1073"))
                Assert.Equal({"Desea Cambiar el registro??", "Desea borrar el registro??"}, si.Mensajes)
            Finally
                f.Close()
                Ventana.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ControlDeIngresoGuardaElHorarioDeUnPuesto()
        ' Vigilancia seeds the shift NOCHE, the post PUERTA NORTE and a company for this client,
        ' the values this form's combos are set to below.
        Dim empresa = Vigilancia("1074", "VIG CTR")
        Formas.Frm_Vig_ctr = Nothing
        Dim f = Formas.Frm_Vig_ctr
        Ventana.Show()
        f.Show()
        Try
            f.ComboBox1.Text = "VIG CTR - 1074"
            f.ComboBox2.Text = "NOCHE"
            f.ComboBox3.Text = "PUERTA NORTE"
            f.ComboBox4.Text = empresa
            ' Only the time part is expected to reach the hora column: 22 hours after midnight
            ' today is stored as 22:00:00.
            f.DateTimePicker1.Value = Today.AddHours(22)
            f.CheckBox1.Checked = True
            ' CheckBox1 and CheckBox5 are expected to map to lunes and viernes. The row then reads
            ' True|False|True for lunes, martes and viernes, and the list joins the checked days
            ' as "Lunes,Viernes".
            f.CheckBox5.Checked = True
            f.Button1.PerformClick()
            Assert.Equal("VIG CTR - 1074|22:00:00|NOCHE|PUERTA NORTE|True|False|True|" & empresa,
                         Valor("select concat_ws('|', cliente, hora, turno, puestos, lunes, martes, viernes, empresa) from vigilancia.control_ingreso where cuenta_mst = ?", "1074"))
            Assert.Contains(f.ListView1.Items.Cast(Of ListViewItem)(), Function(x) x.Text = "VIG CTR - 1074" AndAlso x.SubItems(2).Text = "Lunes,Viernes")
        Finally
            f.Close()
            Ventana.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ControlDeReportesGuardaElHorarioDeReportesDeUnPuesto()
        Dim empresa = Vigilancia("1075", "VIG REPO")
        Formas.Frm_vig_repo = Nothing
        Dim f = Formas.Frm_vig_repo
        Ventana.Show()
        f.Show()
        Try
            f.ComboBox1.Text = "VIG REPO - 1075"
            f.ComboBox2.Text = empresa
            f.ComboBox3.Text = "PUERTA NORTE"
            ' The start 08:00, end 18:00 and interval of one hour are expected in hora_ini,
            ' hora_fin and intervalo as plain times.
            f.DateTimePicker1.Value = Today.AddHours(8)
            f.DateTimePicker2.Value = Today.AddHours(18)
            f.DateTimePicker3.Value = Today.AddHours(1)
            f.Button1.PerformClick()
            Assert.Equal("VIG REPO - 1075|08:00:00|18:00:00|01:00:00|PUERTA NORTE|" & empresa,
                         Valor("select concat_ws('|', cliente, hora_ini, hora_fin, intervalo, puesto, empresa) from vigilancia.control_reportes where cuenta_mst = ?", "1075"))
        Finally
            f.Close()
            Ventana.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ElHorarioDeIngresoRechazaClienteVacioYLaMismaCuentaTurnoPuestoYHora()
        Dim empresa = Vigilancia("1076", "VIG DUP")
        Formas.Frm_Vig_ctr = Nothing
        Dim f = Formas.Frm_Vig_ctr
        Ventana.Show()
        f.Show()
        Try
            Using d As New Dialogos
                ' A save with no client picked must give "Seleccione Cliente" and write nothing.
                f.Button1.PerformClick()
                ' Hour and Tuesday: the second save differs from the first only in its days, which
                ' are not part of the key.
                For Each vez In {({7, 0}), ({7, 1}), ({9, 0})}
                    f.ComboBox1.Text = "VIG DUP - 1076"
                    f.ComboBox2.Text = "NOCHE"
                    f.ComboBox3.Text = "PUERTA NORTE"
                    f.ComboBox4.Text = empresa
                    ' The three passes run as follows. At 7h with Tuesday off the row is saved. At
                    ' 7h with Tuesday on, same account, shift, post and hour, the form answers "El
                    ' Registro ya Existe". At 9h the row is saved. That leaves the two rows, both
                    ' with martes False, that the query below expects.
                    f.DateTimePicker1.Value = Today.AddHours(vez(0))
                    f.CheckBox2.Checked = (vez(1) = 1)
                    f.Button1.PerformClick()
                Next
                Assert.Equal({"Seleccione Cliente", "El Registro ya Existe"}, d.Mensajes)
            End Using
            Assert.Equal("07:00:00 False,09:00:00 False", Valor("select group_concat(concat(hora, ' ', martes) order by hora) from vigilancia.control_ingreso where cuenta_mst = ?", "1076"))
        Finally
            f.Close()
            Ventana.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SiglasYReportesPeriodicosRechazanClienteVacioYDuplicados()
        Dim empresa = Vigilancia("1077", "VIG DOBLE")
        Formas.Frm_Siglas = Nothing
        Formas.Frm_vig_repo = Nothing
        Dim s = Formas.Frm_Siglas
        Dim r = Formas.Frm_vig_repo
        Ventana.Show()
        s.Show()
        r.Show()
        Try
            Using d As New Dialogos
                ' Siglas is tried first with no client, giving "Seleccione Cliente", then with a
                ' client and an empty sigla, giving "Ingrese Nombre Sigla". The loop saves VD7
                ' once and is refused the second time, giving "El Registro Ya Existe".
                s.TextBox1.Text = "VD7"
                s.Button1.PerformClick()
                s.ComboBox1.Text = "VIG DOBLE - 1077"
                s.TextBox1.Text = ""
                s.Button1.PerformClick()
                For i = 1 To 2
                    s.ComboBox1.Text = "VIG DOBLE - 1077"
                    s.TextBox1.Text = "VD7"
                    s.Button1.PerformClick()
                Next
                ' The periodic-report form follows the same pattern. An empty save gives "Debe
                ' Elegir un Cliente", the loop's first pass saves and its second gives "El
                ' Registro ya Existe". That makes five messages in all and one row in each table.
                r.Button1.PerformClick()
                For i = 1 To 2
                    r.ComboBox1.Text = "VIG DOBLE - 1077"
                    r.ComboBox2.Text = empresa
                    r.ComboBox3.Text = "PUERTA NORTE"
                    r.Button1.PerformClick()
                Next
                Assert.Equal({"Seleccione Cliente", "Ingrese Nombre Sigla", "El Registro Ya Existe", "Debe Elegir un Cliente", "El Registro ya Existe"}, d.Mensajes)
            End Using
            Assert.Equal("1", Valor("select count(*) from vigilancia.siglas where sigla = ?", "VD7"))
            Assert.Equal("1", Valor("select count(*) from vigilancia.control_reportes where cuenta_mst = ?", "1077"))
        Finally
            s.Close()
            r.Close()
            Ventana.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RutasMarcaYDesmarcaLasCuentasDeUnaRuta()
        Cliente("1078", "VIG RUTA")
        Sql("insert into rutas (nombre, estacion) values (?, ?)", "RUTA VIG 1078", "")
        ' The route's id is read back by name with max(id), so the assignment row below points at
        ' the route just inserted.
        Dim ruta = Valor("select max(id) from rutas where nombre = ?", "RUTA VIG 1078")
        ' The account starts assigned to the route, so its row in the route form is expected to
        ' open checked.
        Sql("insert into vigilancia.rutas_asigned_vig (id_ruta, cuenta_mst, nom_cuenta, estacion) values (?, ?, ?, ?)", ruta, "1078", "VIG RUTA", "")
        Dim asignada = "select count(*) from vigilancia.rutas_asigned_vig where id_ruta = ? and cuenta_mst = ? and nom_cuenta = ?"
        Dim v = Ventana
        v.Show()
        Try
            ' The route entries are read from the dropdown after it is shown, and the one for the
            ' new route is found by its text.
            v.RutasToolStripMenuItem.ShowDropDown()
            Dim entrada = v.RutasToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem)().First(Function(x) x.Text = "RUTA VIG 1078")
            Dim vistos As New List(Of String)
            Using d As New Dialogos
                d.AlAbrir = Sub(f)
                                Dim r = CType(f, Frm_Ruta_Vig)
                                Dim fila = r.ListView1.Items.Cast(Of ListViewItem)().First(Function(x) x.Text = "1078")
                                ' Each change to Checked is expected to write or delete the
                                ' assignment row at once. The count query read after each step
                                ' gives the pairs True 1, False 0 and True 1.
                                vistos.Add(fila.Checked & " " & Valor(asignada, ruta, "1078", "VIG RUTA"))
                                fila.Checked = False
                                vistos.Add(fila.Checked & " " & Valor(asignada, ruta, "1078", "VIG RUTA"))
                                fila.Checked = True
                                vistos.Add(fila.Checked & " " & Valor(asignada, ruta, "1078", "VIG RUTA"))
                                r.Close()
                            End Sub
                entrada.PerformClick()
                Assert.Empty(d.Mensajes)
            End Using
            v.RutasToolStripMenuItem.HideDropDown()
            Assert.Equal({"True 1", "False 0", "True 1"}, vistos)
        Finally
            v.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ReportesDeVigilanciaLlevanLosIngresosDelClienteAlVisor()
        Cliente("1079", "VIG REP")
        ' One check-in on 2030-01-10 with an empty estacion is the single row the report must
        ' carry.
        Registro("1079", "VIG REP - 1079", "2030-01-10 10:00:00", "")
        Dim filas As DataTable = Nothing
        Dim v = Ventana
        v.Show()
        Try
            Using d As New Dialogos
                d.AlAbrir = Sub(f)
                                If TypeOf f Is Frm_rep_vig Then
                                    Dim r = CType(f, Frm_rep_vig)
                                    ' BeginInvoke defers filling the form until the message loop
                                    ' runs again after the form opens. The report viewer that
                                    ' Button1 opens then reaches this callback and takes the Else
                                    ' branch.
                                    r.BeginInvoke(Sub()
                                                      r.DateTimePicker1.Value = #1/10/2030#
                                                      r.DateTimePicker2.Value = #1/10/2030#
                                                      r.ComboBox1.Text = "VIG REP - 1079"
                                                      r.RadioButton1.Checked = True
                                                      r.Button1.PerformClick()
                                                      r.Close()
                                                  End Sub)
                                Else
                                    ' Tabla returns the rpt_ctr_vig table that the viewer's report
                                    ' was given, kept here for the assertion after the dialogs
                                    ' end.
                                    filas = Tabla(f, "rpt_ctr_vig")
                                    f.Close()
                                End If
                            End Sub
                v.ReportesToolStripMenuItem.PerformClick()
                Assert.Empty(d.Mensajes)
            End Using
            ' The one check-in seeded above must arrive with its client, account, date, guard and
            ' post.
            Assert.Equal({"VIG REP - 1079|1079|2030-01-10 10:00:00|JUAN|PUERTA"}, filas.Rows.Cast(Of DataRow)().Select(Function(x) String.Join("|", x("cliente"), x("cuenta_mst"), x("fecha"), x("vigilante"), x("puestos"))))
        Finally
            v.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LosReportesDeVigilanciaFiltranPorFechasClienteYEstacion()
        Cliente("1081", "VIG FILTRO")
        ' Four check-ins for 1081 sit around the 10–12 February interval. The rows at 23:59:59 on
        ' the 9th and at 00:00 on the 13th fall just outside it; two rows have an empty estacion
        ' and two have "7".
        For Each fila In {({"2030-02-09 23:59:59", ""}), ({"2030-02-10 08:00:00", ""}), ({"2030-02-12 23:59:59", "7"}), ({"2030-02-13 00:00:00", "7"})}
            Registro("1081", "VIG FILTRO - 1081", fila(0), fila(1))
        Next
        ' A second client at station 7 inside the interval shows whether the client and station
        ' filters hold.
        Registro("1082", "VIG OTRO - 1082", "2030-02-11 12:00:00", "7")
        ' Novedades keep their date and hour in separate columns. Only the 1081 row on the 11th
        ' lies inside the interval for that client.
        For Each fila In {({"VIG FILTRO - 1081", "2030-02-11", "10:00:00"}), ({"VIG FILTRO - 1081", "2030-02-13", "00:00:00"}), ({"VIG OTRO - 1082", "2030-02-11", "11:00:00"})}
            Sql("insert into vigilancia.novedades (cliente, empresa, vigilante, comentario, id_disp, fecha, hora, estacion) values (?, ?, ?, ?, ?, ?, ?, ?)",
                fila(0), "EMP - 1", "JUAN", "PUERTA ABIERTA", "D1", fila(1), fila(2), "")
        Next
        ' The operator's station is saved so the Finally block can restore it after it is changed
        ' to 7 below.
        Dim estacion = est_num_opr
        Dim v = Ventana
        v.Show()
        Formas.Frm_rep_vig = Nothing
        Dim r = Formas.Frm_rep_vig
        r.Show()
        Try
            ' Each search with a Dialogos of its own: the report window, the same form each time,
            ' opens again before a Dialogos in use could see it closed.
            Dim vistas As New List(Of String)
            Dim mensajes As New List(Of String)
            Dim buscar = Sub()
                             Using d As New Dialogos
                                 d.AlAbrir = Sub(f)
                                                 Dim t = Tabla(f, If(r.RadioButton1.Checked, "rpt_ctr_vig", "novedades"))
                                                 ' The dates are sorted so the comparison does not
                                                 ' depend on row order, and the hour is added for
                                                 ' novedades because their date column has no time.
                                                 vistas.Add(String.Join(" ", t.Rows.Cast(Of DataRow)().Select(Function(x) x("fecha") & If(r.RadioButton1.Checked, "", " " & x("hora"))).OrderBy(Function(x) x)))
                                                 f.Close()
                                             End Sub
                                 r.Button1.PerformClick()
                                 mensajes.AddRange(d.Mensajes)
                             End Using
                         End Sub
            r.DateTimePicker1.Value = #2/12/2030#
            ' A start date after the end date is expected to give "Corrija el Intervalo de Fechas"
            ' and open no report.
            r.DateTimePicker2.Value = #2/10/2030#
            buscar()
            r.DateTimePicker1.Value = #2/10/2030#
            r.DateTimePicker2.Value = #2/12/2030#
            ' The dates are valid now, but no report type is chosen, so the expected message is
            ' "Elija un Tipo de Reporte".
            buscar()
            r.RadioButton1.Checked = True
            r.ComboBox1.Text = "VIG FILTRO - 1081"
            ' Check-ins for 1081 give the 10th at 08:00 and the 12th at 23:59:59, so the end day
            ' counts in full.
            buscar()
            r.ComboBox1.Text = ""
            ' With the client combo empty, the 1082 row on the 11th joins the list.
            buscar()
            est_num_opr = 7
            ' Station 7 leaves only the rows stored with estacion "7" inside the interval, the
            ' 11th at 12:00 and the 12th at 23:59:59.
            buscar()
            est_num_opr = estacion
            r.RadioButton3.Checked = True
            r.ComboBox1.Text = "VIG FILTRO - 1081"
            ' Novedades for 1081 give only the 11th at 10:00, since the row on the 13th is outside
            ' the interval.
            buscar()
            Assert.Equal({"Corrija el Intervalo de Fechas", "Elija un Tipo de Reporte"}, mensajes)
            Assert.Equal({"2030-02-10 08:00:00 2030-02-12 23:59:59",
                          "2030-02-10 08:00:00 2030-02-11 12:00:00 2030-02-12 23:59:59",
                          "2030-02-11 12:00:00 2030-02-12 23:59:59",
                          "2030-02-11 10:00:00"}, vistas)
        Finally
            est_num_opr = estacion
            r.Close()
            v.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ElReportePeriodicoSeExportaAXlsConLasFilasDelIntervalo()
        Cliente("1080", "VIG XLS")
        ' Both pickers are set to the 10th, so only the 09:00 row is expected. The row at midnight
        ' on the 11th lies outside the interval.
        For Each fecha In {"2030-03-10 09:00:00", "2030-03-11 00:00:00"}
            Sql("insert into vigilancia.registros_repo (cuenta_mst, cliente, empresa, puesto, latitud, longitud, id_disp, fecha, estacion) values (?, ?, ?, ?, ?, ?, ?, ?, ?)",
                "1080", "VIG XLS - 1080", "EMP - 1", "PUERTA", "-0.18", "-78.47", "D1080", fecha, "")
        Next
        ' In a folder of its own: the save dialog lists the folder on a thread of its own.
        Dim carpeta = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "vig_" & Guid.NewGuid().ToString("N"))).FullName
        Dim archivo = IO.Path.Combine(carpeta, "vigilancia_1080.xls")
        Dim v = Ventana
        v.Show()
        Formas.Frm_rep_vig = Nothing
        Dim r = Formas.Frm_rep_vig
        r.Show()
        Try
            Dim abiertos As New List(Of String)
            Using d As New Dialogos
                ' The file name is typed into the save dialog and accepted; closing it would cancel
                ' the export. It is accepted once it has listed the folder, which its own thread does.
                d.AlAbrir = Sub(f)
                                abiertos.Add(f.Text)
                                ' A Windows Forms timer ticks on the UI thread while the dialog's
                                ' modal loop runs. Disposing it on the first tick makes it fire
                                ' only once.
                                Dim espera As New Timer With {.Interval = 1500}
                                AddHandler espera.Tick, Sub()
                                                            espera.Dispose()
                                                            ' The save dialog's only editable drop-down combo is
                                                            ' taken as its file-name box, and the full path is
                                                            ' typed into it.
                                                            Dialogos.Todos(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = archivo
                                                            ' The dialog's AcceptButton is its save button, and
                                                            ' clicking it accepts the path so the export goes
                                                            ' on.
                                                            CType(f.AcceptButton, Button).PerformClick()
                                                        End Sub
                                espera.Start()
                            End Sub
                r.DateTimePicker1.Value = #3/10/2030#
                r.DateTimePicker2.Value = #3/10/2030#
                r.ComboBox1.Text = "VIG XLS - 1080"
                r.RadioButton2.Checked = True
                r.CheckBox1.Checked = True
                ' The dialog's file name is preset to the same path that is typed into it above.
                r.SaveFileDialog1.FileName = archivo
                r.Button1.PerformClick()
                Assert.Empty(d.Mensajes)
            End Using
            Assert.Equal({"Guardar Como"}, abiertos)
            ' The exported .xls is read as XML in the SpreadsheetML namespace, where each Row
            ' holds Cell elements.
            Dim ss As XNamespace = "urn:schemas-microsoft-com:office:spreadsheet"
            Dim filas = XDocument.Load(archivo).Descendants(ss + "Row").Select(Function(x) x.Elements(ss + "Cell").Select(Function(c) c.Value).ToList()).ToList()
            ' There are two rows, a header and the single row of the interval.
            Assert.Equal(2, filas.Count)
            ' Columns are found by their header text, so the check holds whatever order the export
            ' writes them in.
            Assert.Equal("2030-03-10 09:00:00", filas(1)(filas(0).IndexOf("fecha")))
            Assert.Equal("D1080", filas(1)(filas(0).IndexOf("id_disp")))
        Finally
            r.Close()
            v.Close()
            ' The folder and the exported file are removed even when an assertion fails.
            IO.Directory.Delete(carpeta, True)
        End Try
    End Sub

    <Fact>
    Public Sub RegistroDeEquiposGuardaElSistemaYElDispositivoDeUnaCuenta()
        Cliente("1083", "EQUIPOS DIEZ")
        ' The sixteen values are typed into TextBox1 to TextBox16 of the device form, in that
        ' order.
        Dim valores = {"CAMARA 1", "HIKVISION", "SN1083", "DS-2CD", "V5.4", "192.168.10.83", "255.255.255.0", "192.168.10.1", "AA:BB:CC:DD:EE:83", "8.8.8.8", "ACT-1083", "admin", "clave", "PUERTA", "EXTERIOR", "ACTIVO"}
        Dim lista As String = ""
        Dim sistemas As String = ""
        Using d As New Dialogos
            d.AlAbrir = Sub(f)
                            ' Each form is driven after it has opened. Clicking frm_equipos'
                            ' Button1 opens Frm_system, whose Dispositivos entry opens frm_device,
                            ' so the branches run nested and each ends by closing its own form.
                            f.BeginInvoke(Sub()
                                              If TypeOf f Is frm_equipos Then
                                                  Dim e = CType(f, frm_equipos)
                                                  e.ComboBox2.Text = "EQUIPOS DIEZ - 1083"
                                                  e.Button1.PerformClick()
                                                  ' The expected list is an empty first item followed
                                                  ' by the new system shown as "CCTV(id)". Item 1 is
                                                  ' then selected so ListView1 shows that system's
                                                  ' device.
                                                  sistemas = String.Join(",", e.ComboBox1.Items.Cast(Of Object)())
                                                  e.ComboBox1.Text = e.ComboBox1.Items(1).ToString()
                                                  lista = String.Join("|", e.ListView1.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Take(17).Select(Function(x) x.Text))
                                              ElseIf TypeOf f Is Frm_system Then
                                                  Dim s = CType(f, Frm_system)
                                                  s.TextBox1.Text = "CCTV"
                                                  s.Button1.PerformClick()
                                                  Elegir(s.ListView1, "CCTV")
                                                  ' A new menu item with the text "Dispositivos"
                                                  ' stands in for the clicked entry, so the handler is
                                                  ' expected to choose by the item's text.
                                                  LlamarPrivado(s, "ContextMenuStrip1_ItemClicked", s.ContextMenuStrip1, New ToolStripItemClickedEventArgs(New ToolStripMenuItem("Dispositivos")))
                                              Else
                                                  Dim dv = CType(f, frm_device)
                                                  Dim cajas = {dv.TextBox1, dv.TextBox2, dv.TextBox3, dv.TextBox4, dv.TextBox5, dv.TextBox6, dv.TextBox7, dv.TextBox8, dv.TextBox9, dv.TextBox10, dv.TextBox11, dv.TextBox12, dv.TextBox13, dv.TextBox14, dv.TextBox15, dv.TextBox16}
                                                  For i = 0 To 15
                                                      cajas(i).Text = valores(i)
                                                  Next
                                                  ' The install date is expected as text "15/03/2024"
                                                  ' in fecha_install, which lies between dns and
                                                  ' cod_activo.
                                                  dv.DateTimePicker1.Value = #3/15/2024#
                                                  dv.Button1.PerformClick()
                                              End If
                                              f.Close()
                                          End Sub)
                        End Sub
            Formas.Frmmon.RegistroEquiposToolStripMenuItem.PerformClick()
            Assert.Empty(d.Mensajes)
        End Using
        Dim sistema = Valor("select id from reg_equipos.sistemas where cuenta_mst = ? and equipo = ? and nom_cuenta = ?", "1083", "CCTV", "EQUIPOS DIEZ")
        Assert.Equal(",CCTV(" & sistema & ")", sistemas)
        ' The ten values, the date and the last six values make 17 fields, one per column listed,
        ' and the same 17 as the subitems read from the list.
        Assert.Equal(String.Join("|", valores.Take(10)) & "|15/03/2024|" & String.Join("|", valores.Skip(10)),
                     Valor("select concat_ws('|', nombre, marca, serie, modelo, version, direccion_ip, mask, gateway, direccion_mac, dns, fecha_install, cod_activo, usuario, password, ubicacion, detalles, estado) from reg_equipos.dispositivos where id_sistema = ?", sistema))
        Assert.Equal(String.Join("|", valores.Take(10)) & "|15/03/2024|" & String.Join("|", valores.Skip(10)), lista)
    End Sub

    ''' <summary>A guard check-in of registros (vigilancia) at fecha ('yyyy-MM-dd HH:mm:ss').</summary>
    Private Shared Sub Registro(cuenta As String, cliente As String, fecha As String, estacion As String)
        ' Each check-in gets the id_disp "D" plus the account, and the station it is given, which
        ' is what the station filter of the reports looks at.
        Sql("insert into vigilancia.registros (cuenta_mst, cliente, empresa, vigilante, turno, puestos, evento, latitud, longitud, id_disp, fecha, estacion) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
            cuenta, cliente, "EMP - 1", "JUAN", "DIA", "PUERTA", "INGRESO", "-0.18", "-78.47", "D" & cuenta, fecha, estacion)
    End Sub

    ''' <summary>The table of that name in the DataSet that the report window (Frm_reportes) was handed.</summary>
    Private Shared Function Tabla(f As Form, nombre As String) As DataTable
        ' The viewer's ReportSource is a ReportDocument, and its DataSet holds tables such as
        ' rpt_ctr_vig and novedades.
        Return CType(CType(f, Frm_reportes).CrystalReportViewer1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).DataSet.Tables(nombre)
    End Function

    ''' <summary>
    ''' A client of tellatra with its shift NOCHE and post PUERTA NORTE in vigilancia and a company
    ''' of its own; returns the company as the forms list it ("name - id").
    ''' </summary>
    Private Shared Function Vigilancia(cuenta As String, nombre As String) As String
        Cliente(cuenta, nombre)
        Sql("insert into vigilancia.turnos (cliente, turno, estacion) values (?, ?, ?)", nombre & " - " & cuenta, "NOCHE", "")
        Sql("insert into vigilancia.puestos (cliente, puesto, estacion) values (?, ?, ?)", nombre & " - " & cuenta, "PUERTA NORTE", "")
        Sql("insert into vigilancia.empresa (nombre_emp, estacion) values (?, ?)", "SEGURIDAD " & cuenta, "")
        ' The company's id is read back with max(id) to build the "SEGURIDAD cuenta - id" text
        ' that the forms' company combos list.
        Return "SEGURIDAD " & cuenta & " - " & Valor("select max(id) from vigilancia.empresa where nombre_emp = ?", "SEGURIDAD " & cuenta)
    End Function

    ''' <summary>Selects and focuses the row of a list whose first column is texto.</summary>
    Private Shared Sub Elegir(lista As ListView, texto As String)
        ' First throws when no row's first column equals texto, which fails the test rather than
        ' acting on the wrong row.
        Dim fila = lista.Items.Cast(Of ListViewItem)().First(Function(x) x.Text = texto)
        fila.Selected = True
        ' Both selecting and focusing the row let a handler find it whether it reads the selection
        ' or the focused item.
        fila.Focused = True
    End Sub

    ''' <summary>
    ''' Answers Yes to each message box shown while it is in use (the code's Yes/No questions), keeping
    ''' its text.
    ''' </summary>

End Class
