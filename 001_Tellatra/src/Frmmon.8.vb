' Runs the station monitoring console. At load it asks for a station number, checks it against the
' operator's assigned station, and ends the program if the number is refused; otherwise it starts
' timers and background threads. Those threads poll the shared dbs connection in endless loops:
' one updates the date and clock labels, one refreshes ListView1 through a delegate, one starts a
' GPS tracker program when gps_reg has rows, and one opens camera pop-up windows for pending
' alarms. When one of these four loops hits an exception, it starts a fresh thread running the
' same routine and lets the failing thread end. Each pop-up is recorded in vt_pop_up under a
' four-digit number that also begins its form name, and FormularioActivo reads that number back to
' tell whether a pop-up is still open.
Imports ADODB
Imports System.Threading
Imports System.Net.Mail

Partial Public Class Frmmon
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order matters here: database() must open dbs before recordatorio_rec uses it, and
    ''' var_estacion must be set before the pop-up thread starts, because that thread filters by it.
    ''' An exception anywhere in the sequence is shown in a message box, and the remaining steps,
    ''' including the thread starts, are skipped.
    ''' </summary>
    Private Sub Frmmon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lengua.lgj_frmmon()

        Try
            database() '////// conexionbd en el módulo general //////
            recordatorio_rec()

            NotClose = True
            Dim var_actualizar As String
            If idioma = "English" Then
                var_actualizar = InputBox("Enter Station Number, Numbers 1 to 9999", "Number of Station")
            Else
                var_actualizar = InputBox("Ingrese el Número de Estación en Números del 1 al 9999", "Numero de Estación")
            End If

            ' val_est decides whether the typed text is a valid station number. When est_num_opr
            ' is 0, any valid station is accepted. Otherwise the entry must equal est_num_opr:
            ' with est_num_opr = 12, typing 12 is accepted and typing 7 ends the program.
            If val_est(var_actualizar) = True Then
                If est_num_opr = 0 Then
                    ' Label12 keeps the accepted station number, and agr_lv1 passes it on every
                    ' refresh.
                    Label12.Text = var_actualizar
                ElseIf est_num_opr <> 0 Then
                    If var_actualizar = est_num_opr Then
                        Label12.Text = var_actualizar
                    Else
                        ' End stops the whole process right after the message, so the Exit Sub
                        ' that follows it is never reached; the same holds for the wrong-number
                        ' branch below.
                        If idioma = "English" Then
                            MsgBox("Not Authorized to this Station")
                        Else
                            MsgBox("No Tiene Autorización para esta Estación")
                        End If
                        End
                        Exit Sub
                    End If
                End If
            ElseIf val_est(var_actualizar) = False Then
                If idioma = "English" Then
                    MsgBox("The Station Number is Wrong")
                Else
                    MsgBox("El Número de Estación es Incorrecto")
                End If
                End
                Exit Sub
            End If

            ' abrir_popup reads var_estacion to limit pop-ups to this station's clients, so it has
            ' to be set before that thread starts below.
            var_estacion = var_actualizar
            Timer1.Interval = 1000
            Timer2.Interval = 2000
            Timer3.Interval = 10000
            ' Intervals are in milliseconds: 1 s, 2 s, 10 s, and 420000 ms, which is 7 minutes.
            Timer4.Interval = 420000
            ' Calling the handler directly makes its first pass run now instead of after the first
            ' 7-minute tick.
            Timer4_Tick(Timer4, Nothing) '////// cada 7 minutos resumir base de datos //////

            ' Converting to UTC and back gives the local time again, so these are the current
            ' local date and time; fecha_hora then refreshes the same strings every second.
            fecha_mon = Format(Now.ToUniversalTime().ToLocalTime(), "dd/MM/yyyy")
            hora_mon = Format(Now.ToUniversalTime().ToLocalTime(), "HH:mm:ss")

            Label1.Text = fecha_mon
            Label2.Text = hora_mon

            If idioma = "English" Then
                caption_mdi = "Integrated Security System - Station"
            Else
                caption_mdi = "Sistema Integrado de Seguridad - Estación"
            End If


            registro() '////// escribir archivo de registro //////
            temp_bkp()

            ' Clears any selection left in ListView1, so the list starts with no row selected.
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    ListView1.SelectedItems.Clear()
                End If
            End If

            ' The clock thread runs whether or not monitoring is enabled. The list, GPS and pop-up
            ' threads and Timer1 to Timer3 start only when enable_monitoreo is set, while Timer4
            ' is enabled in both cases.
            fecha_hora_thread = New Thread(AddressOf fecha_hora)
            fecha_hora_thread.Start()

            If enable_monitoreo Then
                thread_agrega_lv = New Thread(AddressOf agr_lv1)
                thread_agrega_lv.Start()

                thread_elimina_lv = New Thread(AddressOf elim_lv1)
                thread_elimina_lv.Start()

                thread_sms_msj = New Threading.Thread(AddressOf sms_msj)
                thread_sms_msj.Start()

                thread_pop_up = New Thread(AddressOf abrir_popup)
                ' Apartment state can only be set before a thread starts, so STA is chosen here,
                ' ahead of Start.
                thread_pop_up.SetApartmentState(ApartmentState.STA)
                thread_pop_up.Start()

                Timer1.Enabled = True
                Timer2.Enabled = True
                Timer3.Enabled = True
            End If

            Timer4.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Polls every 2 seconds while CheckBox2 is ticked. For each pop_up_cam row it looks in
    ''' temporales for a matching alarm. If there is none, the request is stale and its rows are
    ''' deleted. If there is one, it opens a window, unless vt_pop_up already records this request
    ''' and FormularioActivo finds a recorded pop-up still open.
    ''' </summary>
    Private Sub abrir_popup()
        Dim rst_popup_cam As ADODB.Recordset
        Dim rst_vt_pop_cam As ADODB.Recordset
        Dim rst_temporal_pop_cam As ADODB.Recordset
        Try

            ' An exception inside one pass is swallowed by the inner Try, so the loop goes on.
            ' Because the Sleep is inside that Try, a pass that fails is retried at once, without
            ' the 2-second wait.
            Do While True
                Try
                    If CheckBox2.Checked = True Then
                        rst_popup_cam = New ADODB.RecordsetClass

                        ' With a station set, only requests whose cuenta_mst belongs to a cliente
                        ' of this station are read; a station of 0 or less reads every request.
                        If var_estacion > 0 Then
                            rst_popup_cam.Open("select tmp_pop.*,tmp_cli.cuenta,tmp_cli.estacion from pop_up_cam as tmp_pop inner join cliente as tmp_cli on tmp_pop.cuenta_mst = tmp_cli.cuenta where tmp_cli.estacion = '" & var_estacion & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                        Else
                            rst_popup_cam.Open("select * from pop_up_cam", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                        End If

                        Do Until rst_popup_cam.EOF
                            ' This id is quoted into the temporales, vt_pop_up and delete
                            ' statements below.
                            Dim id_pop_able As Double = rst_popup_cam.Fields("id").Value.ToString

                            rst_temporal_pop_cam = New ADODB.RecordsetClass
                            rst_temporal_pop_cam.Open("select indice, id_pop_up, descripcion,cuenta_mst, nom_cuenta from temporales where id_pop_up = '" & id_pop_able & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)

                            If rst_temporal_pop_cam.EOF = False Then

                                rst_vt_pop_cam = New ADODB.RecordsetClass
                                rst_vt_pop_cam.Open("select * from vt_pop_up where id_pop_up_vt = '" & id_pop_able & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)

                                If rst_vt_pop_cam.EOF = False Then
                                    Try
                                        ' A vt_pop_up row means a window was opened for this
                                        ' request before; a new one opens only when
                                        ' FormularioActivo reports that no recorded pop-up is
                                        ' still open.
                                        If FormularioActivo(rst_vt_pop_cam.Fields("indice_vt").Value.ToString) = False Then

                                            Dim Variable_Numerica As Integer
                                            Dim tempr As New Random

                                            ' Random.Next excludes its upper bound, so the number
                                            ' falls in 9001..9998 and always has four digits.
                                            ' FormularioActivo relies on this to read the number
                                            ' back from the first four characters of the form
                                            ' name: for example, 9123 gives "9123_pop_up_frm".
                                            Variable_Numerica = tempr.Next(9001, 9999)

                                            ' The number is stored against the request id before
                                            ' the window opens, so the next pass finds this row
                                            ' and asks FormularioActivo instead of opening another
                                            ' window straight away.
                                            dbs.Execute("insert into vt_pop_up (indice_vt,id_pop_up_vt) values ('" & Variable_Numerica & "','" & id_pop_able & "')")

                                            ' The slots follow the order abre_formulario reads
                                            ' them: 0 zone, 1 and 2 the chrome and VLC flags, 3
                                            ' address, 4 area, 5 and 6 credentials, 7 grabador, 8
                                            ' to 10 the alarm description and account, and 11 the
                                            ' form name. Slot 12 stays unset.
                                            Dim cadena_pop_up(12) As String
                                            Try
                                                cadena_pop_up(0) = rst_popup_cam.Fields("zona").Value.ToString
                                                cadena_pop_up(1) = rst_popup_cam.Fields("chrome").Value.ToString
                                                cadena_pop_up(2) = rst_popup_cam.Fields("vlc_player").Value.ToString
                                                cadena_pop_up(3) = rst_popup_cam.Fields("direccion_ip").Value.ToString
                                                cadena_pop_up(4) = rst_popup_cam.Fields("area").Value.ToString
                                                cadena_pop_up(5) = rst_popup_cam.Fields("usuario").Value.ToString
                                                cadena_pop_up(6) = rst_popup_cam.Fields("password").Value.ToString
                                                cadena_pop_up(7) = rst_popup_cam.Fields("grabador").Value.ToString
                                                cadena_pop_up(8) = rst_temporal_pop_cam.Fields("descripcion").Value.ToString
                                                cadena_pop_up(9) = rst_temporal_pop_cam.Fields("cuenta_mst").Value.ToString
                                                cadena_pop_up(10) = rst_temporal_pop_cam.Fields("nom_cuenta").Value.ToString
                                                cadena_pop_up(11) = Variable_Numerica & "_pop_up_frm"
                                                abre_formulario(cadena_pop_up)
                                            Catch ex As Exception
                                                Err.Clear()
                                            End Try

                                        End If
                                    Catch ex As Exception
                                        Err.Clear()
                                    End Try
                                Else
                                    ' No vt_pop_up row exists yet for this request, so a window is
                                    ' opened without consulting FormularioActivo.
                                    Dim Variable_Numerica As Integer
                                    Dim tempr As New Random


                                    Variable_Numerica = tempr.Next(9001, 9999)

                                    dbs.Execute("insert into vt_pop_up (indice_vt,id_pop_up_vt) values ('" & Variable_Numerica & "','" & id_pop_able & "')")

                                    Dim cadena_pop_up(12) As String
                                    Try
                                        cadena_pop_up(0) = rst_popup_cam.Fields("zona").Value.ToString
                                        cadena_pop_up(1) = rst_popup_cam.Fields("chrome").Value.ToString
                                        cadena_pop_up(2) = rst_popup_cam.Fields("vlc_player").Value.ToString
                                        cadena_pop_up(3) = rst_popup_cam.Fields("direccion_ip").Value.ToString
                                        cadena_pop_up(4) = rst_popup_cam.Fields("area").Value.ToString
                                        cadena_pop_up(5) = rst_popup_cam.Fields("usuario").Value.ToString
                                        cadena_pop_up(6) = rst_popup_cam.Fields("password").Value.ToString
                                        cadena_pop_up(7) = rst_popup_cam.Fields("grabador").Value.ToString
                                        cadena_pop_up(8) = rst_temporal_pop_cam.Fields("descripcion").Value.ToString
                                        cadena_pop_up(9) = rst_temporal_pop_cam.Fields("cuenta_mst").Value.ToString
                                        cadena_pop_up(10) = rst_temporal_pop_cam.Fields("nom_cuenta").Value.ToString
                                        cadena_pop_up(11) = Variable_Numerica & "_pop_up_frm"
                                        abre_formulario(cadena_pop_up)
                                    Catch ex As Exception
                                        Err.Clear()
                                    End Try

                                End If

                                rst_vt_pop_cam.Close()
                                rst_vt_pop_cam = Nothing
                            Else
                                ' No temporales row refers to this request any more, so both the
                                ' request and its vt_pop_up bookkeeping are removed.
                                dbs.Execute("delete from pop_up_cam where id = '" & id_pop_able & "'")
                                dbs.Execute("delete from vt_pop_up where id_pop_up_vt = '" & id_pop_able & "'")
                            End If

                            rst_temporal_pop_cam.Close()
                            rst_temporal_pop_cam = Nothing

                            rst_popup_cam.MoveNext()
                        Loop
                        rst_popup_cam.Close()
                        rst_popup_cam = Nothing
                    End If
                    Threading.Thread.Sleep(2000)
                Catch ex As Exception
                    Err.Clear()
                End Try
            Loop
        Catch ex As Exception
            ' Releases whichever recordsets are still open, then starts a replacement thread
            ' running abrir_popup; the current thread returns and ends.
            Err.Clear()
            If Not rst_popup_cam Is Nothing Then
                If rst_popup_cam.State > 0 Then
                    rst_popup_cam.Close()
                End If
                rst_popup_cam = Nothing
            End If
            If Not rst_vt_pop_cam Is Nothing Then
                If rst_vt_pop_cam.State > 0 Then
                    rst_vt_pop_cam.Close()
                End If
                rst_vt_pop_cam = Nothing
            End If
            If Not rst_temporal_pop_cam Is Nothing Then
                If rst_temporal_pop_cam.State > 0 Then
                    rst_temporal_pop_cam.Close()
                End If
                rst_temporal_pop_cam = Nothing
            End If
            inicia_pop_up()
        End Try
    End Sub

    ''' <summary>
    ''' Looks only at open forms whose name contains "pop_up_frm", and takes the number from the
    ''' first four characters of each name. It returns True as soon as one number equals
    ''' NmbFormulario, or as soon as one number is still present as an indice_vt in vt_pop_up,
    ''' whichever request that row belongs to. With no such form, or on any exception, it returns
    ''' False.
    ''' </summary>
    Private Function FormularioActivo(ByVal NmbFormulario As String) As Boolean
        Dim rst_formularios As ADODB.Recordset
        Try
            For Each frm As Form In Application.OpenForms
                If InStr(frm.Name, "pop_up_frm") > 0 Then
                    ' Val turns both sides into numbers, so an indice_vt stored as "9123" matches
                    ' the form named "9123_pop_up_frm".
                    If Val(Microsoft.VisualBasic.Left(frm.Name, 4)) = Val(NmbFormulario) Then
                        Return True
                    Else
                        rst_formularios = New ADODB.RecordsetClass
                        rst_formularios.Open("select indice_vt from vt_pop_up where indice_vt = '" & Val(Microsoft.VisualBasic.Left(frm.Name, 4)) & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                        If rst_formularios.EOF = False Then
                            rst_formularios.Close()
                            rst_formularios = Nothing
                            Return True
                        End If
                        rst_formularios.Close()
                        rst_formularios = Nothing
                    End If
                End If
            Next
            Return False
        Catch ex As Exception
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Called from abrir_popup's outer handler, so the replacement thread is started by the failing
    ''' one. If the first start throws, it tries once more with a fresh Thread object.
    ''' </summary>
    Private Sub inicia_pop_up()
        Try
            thread_pop_up = New Thread(AddressOf abrir_popup)
            thread_pop_up.Start()
        Catch ex As Exception
            Err.Clear()
            thread_pop_up = New Thread(AddressOf abrir_popup)
            thread_pop_up.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Takes the array built by abrir_popup and picks a viewer. A vlc_player value of "True" sends
    ''' the request to pop_up_cam_frm2; "iexplorer" sends it to pop_up_cam_frm1. It returns True
    ''' once a request is handed over. When no case applies, or an exception is cleared, it reaches
    ''' End Function without a Return and yields False.
    ''' </summary>
    Private Function abre_formulario(ByVal variables As Object) As Boolean
        Dim Num_vt As String = variables(0)
        Dim chrome As String = variables(1)
        Dim vlc_player As String = variables(2)
        Dim direccion_ip As String = variables(3)
        Dim area As String = variables(4)
        Dim usuario As String = variables(5)
        Dim password As String = variables(6)
        Dim grabador As String = variables(7)
        Dim descripcion As String = variables(8)
        Dim cuenta_mst As String = variables(9)
        Dim nom_cuenta As String = variables(10)
        Dim indice As String = variables(11)
        Try
            Dim id_pop As String = ""
            ' vlc_player is checked after chrome, so when both are "True" the VLC viewer wins;
            ' "iexplorer" is chosen only when neither flag is "True".
            If chrome = "True" Then
                id_pop = "chome"
            End If
            If vlc_player = "True" Then
                id_pop = "vlc_player"
            End If
            If id_pop = "" Then
                id_pop = "iexplorer"
            End If
            ' Slot 0 holds the address as stored, slots 1 to 3 the account number, account name
            ' and area, and slot 4 the form name built in abrir_popup. Slot 5 stays unset.
            Dim string_crear_instancia(5) As String
            string_crear_instancia(0) = direccion_ip
            string_crear_instancia(1) = cuenta_mst
            string_crear_instancia(2) = nom_cuenta
            string_crear_instancia(3) = area
            string_crear_instancia(4) = indice
            ' With a zone, the window opens only when the zone equals what Valor_usr returns for
            ' the alarm description. Without a zone, it opens only when grabador is "True".
            ' Web pages and VLC windows are handed the console (Me), so they open on its thread,
            ' which pumps their messages, and leave it usable; a window made on this thread would
            ' freeze, or, shown modally, disable the console.
            If Num_vt <> "" Then
                ' Val reads the leading number of the zone text and CInt makes it an Integer, so a
                ' zone of "3" matches only when Valor_usr(descripcion) gives 3; a zone with no
                ' leading number becomes 0.
                Select Case CInt(Val(Num_vt))
                    Case Valor_usr(descripcion)
                        Select Case True
                            Case id_pop = "vlc_player"
                                Delegates_pop_up_cam.pop_up_cam_frm2.Container_pop_up.appendtext(Me, string_crear_instancia)
                                Return True
                            Case id_pop = "iexplorer"
                                If usuario <> "" Then
                                    If password <> "" Then
                                        Dim string_instancia(5) As String
                                        string_instancia(0) = "http://" & usuario & ":" & password & "@" & direccion_ip
                                        string_instancia(1) = cuenta_mst
                                        string_instancia(2) = nom_cuenta
                                        string_instancia(3) = area
                                        string_instancia(4) = indice
                                        Delegates_pop_up_cam.pop_up_cam_frm1.Container_pop_up.appendtext(Me, string_instancia)
                                        Return True
                                    Else
                                        Delegates_pop_up_cam.pop_up_cam_frm1.Container_pop_up.appendtext(Me, string_crear_instancia)
                                        Return True
                                    End If
                                Else
                                    Delegates_pop_up_cam.pop_up_cam_frm1.Container_pop_up.appendtext(Me, string_crear_instancia)
                                    Return True
                                End If
                        End Select
                End Select
            Else
                If grabador = "True" Then
                    Select Case True
                        Case id_pop = "vlc_player"
                            Delegates_pop_up_cam.pop_up_cam_frm2.Container_pop_up.appendtext(Me, string_crear_instancia)
                            Return True
                        Case id_pop = "iexplorer"
                            If usuario <> "" Then
                                If password <> "" Then
                                    Dim string_instancia(5) As String
                                    string_instancia(0) = "http://" & usuario & ":" & password & "@" & direccion_ip
                                    string_instancia(1) = cuenta_mst
                                    string_instancia(2) = nom_cuenta
                                    string_instancia(3) = area
                                    string_instancia(4) = indice
                                    Delegates_pop_up_cam.pop_up_cam_frm1.Container_pop_up.appendtext(Me, string_instancia)
                                    Return True
                                Else
                                    Delegates_pop_up_cam.pop_up_cam_frm1.Container_pop_up.appendtext(Me, string_crear_instancia)
                                    Return True
                                End If
                            Else
                                Delegates_pop_up_cam.pop_up_cam_frm1.Container_pop_up.appendtext(Me, string_crear_instancia)
                                Return True
                            End If
                    End Select
                End If
            End If
        Catch ex As Exception
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Checks gps_reg once a minute over the shared dbs connection. On an exception it closes the
    ''' recordset, waits another 60 seconds, and starts a new thread running this same loop before
    ''' the current thread ends.
    ''' </summary>
    Private Sub sms_msj()
        Dim rst_gps_reg As ADODB.RecordsetClass = Nothing
        Try
            Do While True

                rst_gps_reg = New ADODB.RecordsetClass
                rst_gps_reg.Open("select cuenta_mst from gps_reg", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)

                ' The process name is taken without ".exe" (es_proceso also finds it under Mono). The
                ' tracker is started only when gps_reg has at least one row and no copy is already running.
                If rst_gps_reg.EOF = False AndAlso (Process.GetProcesses().Count(Function(p) es_proceso(p, "Rastreador_GPS_Gmap_Tellatra"))) = 0 Then
                    ' The tracker program is looked for in the tellatra subfolder of the current
                    ' user's application-data folder.
                    Process.Start(Environ("appdata") & "\tellatra\Rastreador_GPS_Gmap_Tellatra.exe")
                End If
                rst_gps_reg.Close()
                Threading.Thread.Sleep(60000)
            Loop
        Catch ex As Exception
            Err.Clear()
            If rst_gps_reg IsNot Nothing AndAlso rst_gps_reg.State > 0 Then rst_gps_reg.Close()
            Threading.Thread.Sleep(60000)
            inicia_thread_sms_msj()
        End Try

    End Sub

    ''' <summary>
    ''' Replaces thread_sms_msj with a new thread running sms_msj; an exception while starting it is
    ''' cleared and not retried.
    ''' </summary>
    Private Sub inicia_thread_sms_msj()
        Try
            thread_sms_msj = New Thread(AddressOf sms_msj)
            thread_sms_msj.Start()
        Catch ex As Exception
            Err.Clear()
        End Try

    End Sub


    ''' <summary>
    ''' Needs dbs open, so it runs after database(). It creates the recordatorio table only when the
    ''' table is missing, then leaves rst_recordatorio2 open on it with optimistic locking, which
    ''' makes the recordset updatable. Errors are shown to the user, and loading continues.
    ''' </summary>
    Private Sub recordatorio_rec()
        Try

            dbs.Execute("CREATE TABLE if not exists recordatorio (cuenta_mst  VARCHAR(255)  NULL,nom_cuenta  VARCHAR(255)  NULL,fecha_ini  VARCHAR(255)  NULL,indice  serial,fecha_fin  VARCHAR(255)  NULL,mensaje  TEXT  NULL)")
            rst_recordatorio2.Open("select * from recordatorio", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Every 2 seconds, unless bloq_lv is non-zero, it hands the form, ListView1, the station
    ''' number from Label12 and ver_estaciones to the agrega_lv delegate. On an exception it starts
    ''' a replacement thread through incia_agr_lv, and the current thread ends.
    ''' </summary>
    Public Sub agr_lv1()
        Try
            Do While True
                If bloq_lv = 0 Then
                    delegates_agrega_lv.agrega_lv.agrega_lv.apendtext(Me, ListView1, Label12.Text, ver_estaciones)
                End If
                Thread.Sleep(2000)
            Loop

        Catch ex As Exception
            Err.Clear()
            incia_agr_lv()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces thread_agrega_lv with a new thread running agr_lv1; a failure to start it is
    ''' cleared and not retried.
    ''' </summary>
    Private Sub incia_agr_lv()
        Try
            thread_agrega_lv = New Thread(AddressOf agr_lv1)
            thread_agrega_lv.Start()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Once a second it refreshes the shared fecha_mon and hora_mon strings and writes them to
    ''' Label1 and Label2 through the label delegate. After an exception, a new thread is started
    ''' from inside the handler, fecha_hora_thread is pointed at it, and this thread ends.
    ''' </summary>
    Private Sub fecha_hora()
        Try
            Do While True
                fecha_mon = Format(Now.ToUniversalTime().ToLocalTime(), "dd/MM/yyyy")
                hora_mon = Format(Now.ToUniversalTime().ToLocalTime(), "HH:mm:ss")
                Delegates_Lbl_dlgt.label_lbl_dlgt.Container_lbl.appendText(Me, Label1, fecha_mon)
                Delegates_Lbl_dlgt.label_lbl_dlgt.Container_lbl.appendText(Me, Label2, hora_mon)
                Threading.Thread.Sleep(1000)
            Loop
        Catch ex As Exception
            Err.Clear()
            fecha_hora_thread = New Thread(AddressOf fecha_hora)
            fecha_hora_thread.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Keeps ListView1 filling the form below a 55-pixel top band, 5 pixels in from the left. For
    ''' example, an 800 by 600 form gives a 780 by 495 list.
    ''' </summary>
    Private Sub Frmmon_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ListView1.Top = 55
        ListView1.Left = 5
        ListView1.Width = Me.Width - 20
        ListView1.Height = Me.Height - 105
    End Sub

End Class
