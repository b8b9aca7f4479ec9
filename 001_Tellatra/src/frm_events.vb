Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Text.RegularExpressions.Regex
''' <summary>
''' Shows one event taken from temporales_bkp and closes it in one of two ways. Button8 (Atendido)
''' writes it to history; Button7 (Pendiente) re-queues it into temporales with priority "9". Either
''' way its temporales_bkp row is deleted and the form closes. Callers must call carga_indice and,
''' when a procedure exists, carga_procedimiento before the form loads.
''' </summary>
Public Class frm_events
    Private lengua As New lenguaje
    ''' <summary>
    ''' Key of this event's row in temporales_bkp. reg_stacion marks that row, and Button7 and
    ''' Button8 delete it by this key.
    ''' </summary>
    Dim indice_evt As String
    ''' <summary>
    ''' Procedure text set by carga_procedimiento. Load shows it automatically for priority "1"
    ''' events, and Button14 shows it on demand.
    ''' </summary>
    Dim procedimiento_evt As String = ""
    ''' <summary>
    ''' Recordset reused by Button13 to walk and delete the queued rows for this account and
    ''' partition.
    ''' </summary>
    Dim rst_enlace_ap As Recordset = New Recordset
    ''' <summary>
    ''' Builds a parameterized ADO command whose "?" placeholders are bound in the same order as
    ''' valores. Every value is sent as a wide-character string, so the database handles any numeric
    ''' or date conversion.
    ''' </summary>
    Private Function comando_sql(conexion As ADODB.Connection, sql As String, ParamArray valores() As String) As ADODB.Command
        Dim cmd As ADODB.Command = New ADODB.Command
        cmd.ActiveConnection = conexion
        cmd.CommandText = sql
        For Each valor As String In valores
            ' A Nothing value is sent as an empty string, so no parameter is ever null.
            Dim texto As String = If(valor, "")
            ' The declared size is the text length but at least 1, so an empty string still gets a
            ' positive size. For example, "" gets size 1 and "1234" gets size 4.
            cmd.Parameters.Append(cmd.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, texto.Length), texto))
        Next
        Return cmd
    End Function
    ''' <summary>
    ''' Each detail button below passes the account (Label2), partition number (Label5), and account
    ''' and partition names (Label3, Label6) to frm_dat_ev, then shows it modally. Any error is
    ''' swallowed, so a failed query just shows nothing.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            frm_dat_ev.historia(Label2.Text, Label5.Text, Label3.Text, Label6.Text)
            frm_dat_ev.ShowDialog()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            frm_dat_ev.zonas(Label2.Text, Label5.Text, Label3.Text, Label6.Text)
            frm_dat_ev.ShowDialog()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            frm_dat_ev.usuarios(Label2.Text, Label5.Text, Label3.Text, Label6.Text, 1)
            frm_dat_ev.ShowDialog()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Try
            frm_dat_ev.horario(Label2.Text, Label5.Text, Label3.Text, Label6.Text)
            frm_dat_ev.ShowDialog()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Stores the temporales_bkp key and marks that row right away, before the 2-second Timer2
    ''' refresh starts.
    ''' </summary>
    Friend Sub carga_indice(indice As String)
        indice_evt = indice
        reg_stacion()
    End Sub
    Friend Sub carga_procedimiento(procedimiento As String)
        procedimiento_evt = ""
        procedimiento_evt = procedimiento
    End Sub
    ''' <summary>
    ''' Modal comment dialog; F4 also reaches this through KeyDown.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Try
            frm_coment.ShowDialog()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Stops both timers so reg_stacion no longer updates temporales_bkp after the form is gone.
    ''' Load only ever sets Button10 to cyan, so this reset is what clears it if the same instance
    ''' is shown again.
    ''' </summary>
    Private Sub frm_events_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        rst_enlace_ap = Nothing
        Timer2.Stop()
        Timer1.Stop()
        Button10.BackColor = System.Drawing.Color.Cornsilk
        Button19.BackColor = System.Drawing.Color.Cornsilk
    End Sub
    ''' <summary>
    ''' KeyPreview is on, so these function keys work whichever control has focus. The handlers are
    ''' called with Nothing as EventArgs because none of them read e.
    ''' </summary>
    Private Sub frm_events_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F10 Then
            Button8_Click(Button8, Nothing)
            ' Only F10 suppresses the key press, which keeps the key from also reaching the
            ' focused control after the form closes.
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.F11 Then
            Button7_Click(Button7, Nothing)
        ElseIf e.KeyCode = Keys.F4 Then
            Button6_Click(Button6, Nothing)
        ElseIf e.KeyCode = Keys.F2 Then
            Button1_Click(Button1, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            Button2_Click(Button2, Nothing)
        ElseIf e.KeyCode = Keys.F6 Then
            Button3_Click(Button3, Nothing)
        ElseIf e.KeyCode = Keys.F7 Then
            Button4_Click(Button4, Nothing)
        ElseIf e.KeyCode = Keys.F9 Then
            Button5_Click(Button5, Nothing)
        End If
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try
            frm_img.carga_img(Label2.Text, Label3.Text)
            frm_img.ShowDialog()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Sets reg_estacion to 'True' on this event's temporales_bkp row. It runs once from
    ''' carga_indice and then on every Timer2 tick until the form closes. Database errors are
    ''' ignored so a missed tick does not interrupt the operator.
    ''' </summary>
    Private Sub reg_stacion()
        Try
            comando_sql(dbs, "update temporales_bkp set reg_estacion = 'True' where indice  = ?", indice_evt).Execute()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the language texts and the classification list, sets both timers to 2000 ms, and
    ''' handles priority "1" events specially. It then colours the camera and image buttons cyan
    ''' when the account has entries for them.
    ''' </summary>
    Private Sub frm_events_Load(sender As Object, e As EventArgs) Handles Me.Load
        lengua.lgj_frm_events()
        Timer1.Interval = 2000
        Timer2.Interval = 2000
        Timer2.Enabled = True
        carga_cb2()
        ' Label21 holds the event priority; it is passed in the priority position to hist_dat.
        ' Only priority "1" starts Timer1 and opens the procedure dialog. That dialog is modal, so
        ' the event form waits until the operator closes it.
        If Label21.Text = "1" Then
            Timer1.Enabled = True
            If procedimiento_evt <> "" Then
                Frm_procedimiento_evt.carga_procedimeinto(procedimiento_evt)
                Frm_procedimiento_evt.TopLevel = True
                Frm_procedimiento_evt.ShowDialog()
            End If
        End If
        Dim rst_ip As Recordset = New Recordset
        ' Any camaraIP row for this account turns Button10 cyan. No row leaves its colour
        ' unchanged.
        rst_ip.Open(comando_sql(dbs, "select * from camaraIP where cuenta_mst = ?", Label2.Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If Not rst_ip.EOF Then
            Button10.BackColor = System.Drawing.Color.Cyan
        End If
        rst_ip.Close()
        Dim con_img_hst As New ADODB.Connection
        Dim r, rst As Recordset
        Try
            r = New Recordset
            ' The images_log schema is checked first through base_ver. Only if it exists is a
            ' separate connection opened and the images_hst table checked, so installations
            ' without that database skip the image lookup without error.
            r.Open("select schema_name from schemata WHERE schema_name = 'images_log'", base_ver)
            If Not r.EOF Then
                If Module1.carga_db(con_img_hst, "images_log") Then
                    If Module1.Existe("images_hst", "images_log") Then
                        rst = New Recordset
                        ' Val turns the partition text into a number before it is joined into the
                        ' SQL. For example, "03" becomes 3, and text with no leading digits
                        ' becomes 0.
                        rst.Open(comando_sql(con_img_hst, "select * from images_hst where cuenta_mst = ? and num_part = " & Val(Label5.Text), Label2.Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                        If Not rst.EOF Then
                            Button19.BackColor = System.Drawing.Color.Cyan
                        End If
                        ' Each recordset and the extra connection are closed only when State is
                        ' above 0, i.e. open. The same cleanup is repeated in the Catch block so a
                        ' failure midway still releases whatever was opened.
                        If Not rst Is Nothing Then
                            If rst.State > 0 Then rst.Close()
                            rst = Nothing
                        End If
                    End If
                    If Not con_img_hst Is Nothing Then
                        If con_img_hst.State > 0 Then con_img_hst.Close()
                        con_img_hst = Nothing
                    End If
                End If
            End If
            If Not r Is Nothing Then
                If r.State > 0 Then r.Close()
                r = Nothing
            End If
        Catch ex As Exception
            If Not rst Is Nothing Then
                If rst.State > 0 Then rst.Close()
                rst = Nothing
            End If
            If Not con_img_hst Is Nothing Then
                If con_img_hst.State > 0 Then con_img_hst.Close()
                con_img_hst = Nothing
            End If
            If Not r Is Nothing Then
                If r.State > 0 Then r.Close()
                r = Nothing
            End If
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Fills the groups combo for an account from the grupos/grupos1 join. A blank first entry is
    ''' added before the group names.
    ''' </summary>
    Friend Sub carga_cb1(cuenta_mst As String)
        Dim rst_grupo As Recordset = New Recordset
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("")
        rst_grupo.Open(comando_sql(dbs, "select * from grupos, grupos1 where grupos1.cuenta_mst = ? and grupos1.id_grupo =  grupos.id", cuenta_mst), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
        While Not rst_grupo.EOF
            ComboBox1.Items.Add(rst_grupo.Fields("nombre").Value.ToString)
            rst_grupo.MoveNext()
        End While
        rst_grupo.Close()
    End Sub
    ''' <summary>
    ''' Fills the classification combo from clacificar with a blank first entry. Blank is later
    ''' turned into "Unclassified" or "Sin Clasificar" by the closing buttons.
    ''' </summary>
    Private Sub carga_cb2()
        Try
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add("")
            Dim rst_c As Recordset = New Recordset
            rst_c.Open("select nombre from clacificar", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            While Not rst_c.EOF
                ComboBox2.Items.Add(rst_c.Fields("nombre").Value.ToString)
                rst_c.MoveNext()
            End While
            rst_c.Close()
            rst_c = Nothing
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Dials the number shown in Label14; Label15 and Label16 below follow the same steps for their
    ''' own numbers. The global telefono picks the remote-phone application when True and a TAPI
    ''' operator-assisted call request otherwise; the TAPI object is created only for that route, so
    ''' where telephony (COM) is missing the remote phone still dials. idioma only changes the text
    ''' passed with the TAPI request.
    ''' </summary>
    Private Sub Label14_Click(sender As Object, e As EventArgs) Handles Label14.Click
        Try
            If Not Label14.Text = "" Then
                Dim objCall As TAPI3Lib.RequestMakeCall = If(telefono, Nothing, New TAPI3Lib.RequestMakeCall)
                Dim Aplication As New JustRemotePhone.RemotePhoneService.Application("JustPhone")
                ' In English mode the remote phone is used only if it already reports Connected;
                ' otherwise nothing is dialed. The Spanish branch connects without that check.
                If idioma = "English" Then
                    If telefono = True Then
                        If Aplication.State = JustRemotePhone.RemotePhoneService.ApplicationState.Connected Then
                            Aplication.BeginConnect(True)
                            ' The wait ends two seconds after t, which is now plus this small
                            ' offset. DoEvents keeps the window painting and responding during
                            ' that time, and the number is dialed only after the wait.
                            Dim TiempoDeterminado As Double = 0.00001157407407407407
                            Dim cantidadSegundos As Double = 2
                            Dim t As DateTime = Now
                            t = t.AddSeconds(TiempoDeterminado)
                            Dim espera As DateTime
                            espera = t.AddSeconds(cantidadSegundos)
                            While Now <= espera
                                Application.DoEvents()
                            End While
                            Aplication.Phone.Call(Label14.Text)
                            Aplication.BeginDisconnect()
                            Aplication = Nothing
                        End If
                    Else
                        objCall.MakeCall(Label14.Text, "Tellatra", "Tellatra", "Operator-Assisted Dialing")
                    End If
                Else
                    If telefono = True Then
                        Aplication.BeginConnect(True)
                        Dim TiempoDeterminado As Double = 0.00001157407407407407
                        Dim cantidadSegundos As Double = 2
                        Dim t As DateTime = Now
                        t = t.AddSeconds(TiempoDeterminado)
                        Dim espera As DateTime
                        espera = t.AddSeconds(cantidadSegundos)
                        While Now <= espera
                            Application.DoEvents()
                        End While
                        Aplication.Phone.Call(Label14.Text)
                        Aplication.BeginDisconnect()
                        Aplication = Nothing
                    Else
                        objCall.MakeCall(Label14.Text, "Tellatra", "Tellatra", "Marcado Asistido por Operador")
                    End If
                End If
                objCall = Nothing
            End If
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    Private Sub Label15_Click(sender As Object, e As EventArgs) Handles Label15.Click
        Try
            If Not Label15.Text = "" Then
                Dim objCall As TAPI3Lib.RequestMakeCall = If(telefono, Nothing, New TAPI3Lib.RequestMakeCall)
                Dim Aplication As New JustRemotePhone.RemotePhoneService.Application("JustPhone")
                If idioma = "English" Then
                    If telefono = True Then
                        If Aplication.State = JustRemotePhone.RemotePhoneService.ApplicationState.Connected Then
                            Aplication.BeginConnect(True)
                            Dim TiempoDeterminado As Double = 0.00001157407407407407
                            Dim cantidadSegundos As Double = 2
                            Dim t As DateTime = Now
                            t = t.AddSeconds(TiempoDeterminado)
                            Dim espera As DateTime
                            espera = t.AddSeconds(cantidadSegundos)
                            While Now <= espera
                                Application.DoEvents()
                            End While
                            Aplication.Phone.Call(Label15.Text)
                            Aplication.BeginDisconnect()
                            Aplication = Nothing
                        End If
                    Else
                        objCall.MakeCall(Label15.Text, "Tellatra", "Tellatra", "Operator-Assisted Dialing")
                    End If
                Else
                    If telefono = True Then
                        Aplication.BeginConnect(True)
                        Dim TiempoDeterminado As Double = 0.00001157407407407407
                        Dim cantidadSegundos As Double = 2
                        Dim t As DateTime = Now
                        t = t.AddSeconds(TiempoDeterminado)
                        Dim espera As DateTime
                        espera = t.AddSeconds(cantidadSegundos)
                        While Now <= espera
                            Application.DoEvents()
                        End While
                        Aplication.Phone.Call(Label15.Text)
                        Aplication.BeginDisconnect()
                        Aplication = Nothing
                    Else
                        objCall.MakeCall(Label15.Text, "Tellatra", "Tellatra", "Marcado Asistido por Operador")
                    End If
                End If
                objCall = Nothing
            End If
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    Private Sub Label16_Click(sender As Object, e As EventArgs) Handles Label16.Click
        Try
            If Not Label16.Text = "" Then
                Dim objCall As TAPI3Lib.RequestMakeCall = If(telefono, Nothing, New TAPI3Lib.RequestMakeCall)
                Dim Aplication As New JustRemotePhone.RemotePhoneService.Application("JustPhone")
                If idioma = "English" Then
                    If telefono = True Then
                        If Aplication.State = JustRemotePhone.RemotePhoneService.ApplicationState.Connected Then
                            Aplication.BeginConnect(True)
                            Dim TiempoDeterminado As Double = 0.00001157407407407407
                            Dim cantidadSegundos As Double = 2
                            Dim t As DateTime = Now
                            t = t.AddSeconds(TiempoDeterminado)
                            Dim espera As DateTime
                            espera = t.AddSeconds(cantidadSegundos)
                            While Now <= espera
                                Application.DoEvents()
                            End While
                            Aplication.Phone.Call(Label16.Text)
                            Aplication.BeginDisconnect()
                            Aplication = Nothing
                        End If
                    Else
                        objCall.MakeCall(Label16.Text, "Tellatra", "Tellatra", "Operator-Assisted Dialing")
                    End If
                Else
                    If telefono = True Then
                        Aplication.BeginConnect(True)
                        Dim TiempoDeterminado As Double = 0.00001157407407407407
                        Dim cantidadSegundos As Double = 2
                        Dim t As DateTime = Now
                        t = t.AddSeconds(TiempoDeterminado)
                        Dim espera As DateTime
                        espera = t.AddSeconds(cantidadSegundos)
                        While Now <= espera
                            Application.DoEvents()
                        End While
                        Aplication.Phone.Call(Label16.Text)
                        Aplication.BeginDisconnect()
                        Aplication = Nothing
                    Else
                        objCall.MakeCall(Label16.Text, "Tellatra", "Tellatra", "Marcado Asistido por Operador")
                    End If
                End If
                objCall = Nothing
            End If
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    Private Sub Label48_Click(sender As Object, e As EventArgs) Handles Label48.Click
    End Sub
    ''' <summary>
    ''' Reminders for the account, shown modally.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Try
            frm_dat_ev.recordatorios(Label2.Text, Label3.Text)
            frm_dat_ev.ShowDialog()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' The camera list opens non-modally with Show, so the operator can keep working on this event
    ''' while it is open.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Try
            Frm_lst_IP.carga_IP(Label2.Text, Label3.Text, "True")
            ' Not again after carga_IP showed the list modally itself (another priority than 1).
            If Frm_lst_IP.DialogResult = DialogResult.None Then Frm_lst_IP.Show()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the link dialog with the current classification and comment.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Try
            Dim rst_obl As Recordset
            ' When clacifi_obl has a row with obligatorio 'True' and clacificar has at least one
            ' name, an empty classification stops the action with a message. Errors inside this
            ' check are swallowed and the action continues as if no rule applied.
            Try
                rst_obl = New Recordset
                rst_obl.Open("select obligatorio from clacifi_obl where obligatorio = 'True'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                If Not rst_obl.EOF Then
                    Dim rst As Recordset = New Recordset
                    rst.Open("select nombre from clacificar", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                    If Not rst.EOF Then
                        If ComboBox2.Text = "" Then
                            If idioma = "English" Then
                                MsgBox("Choose Clasification", MsgBoxStyle.Exclamation, Nothing)
                            Else
                                MsgBox("Debe Elegir Clasificación", MsgBoxStyle.Exclamation, Nothing)
                            End If
                            rst.Close()
                            rst = Nothing
                            rst_obl.Close()
                            rst_obl = Nothing
                            Exit Sub
                        End If
                    End If
                    rst.Close()
                    rst = Nothing
                End If
                rst_obl.Close()
                rst_obl = Nothing
            Catch ex As Exception
                Err.Clear()
            End Try
            ' An empty combo becomes "Unclassified" or "Sin Clasificar" depending on idioma. The
            ' same rule is used in Button7, Button8 and Button13.
            Dim tmp As String = TextBox1.Text
            Dim clasif As String = ""
            If Not ComboBox2.Text = "" Then
                clasif = ComboBox2.Text
            Else
                If idioma = "English" Then
                    clasif = "Unclassified"
                Else
                    clasif = "Sin Clasificar"
                End If
            End If
            Frm_enlace.enlaces_cta(Label2.Text, Label3.Text, Label5.Text, Label6.Text, False, clasif, tmp)
            Frm_enlace.ShowDialog()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Try
            frm_dat_ev.est_part(Label2.Text, Label5.Text, Label3.Text, Label6.Text)
            frm_dat_ev.ShowDialog()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Runs after the form is first displayed, so the reminder dialog appears on top of the visible
    ''' event screen when Frmmon.frm_rec is 1.
    ''' </summary>
    Private Sub frm_events_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Frmmon.frm_rec = 1 Then
            Frm_Recordatorios1.TopLevel = True
            Frm_Recordatorios1.ShowDialog()
        End If
    End Sub
    Private Sub label45_Click(sender As Object, e As EventArgs) Handles label45.Click
    End Sub
    ''' <summary>
    ''' Moves every queued temporales row for this account and partition into history and deletes
    ''' it. A comment is required first. Rows with priority "9", which Button7 inserts for pending
    ''' events, are left in the queue.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Try
            If TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter a Comment", MsgBoxStyle.Exclamation, Nothing)
                Else
                    MsgBox("Ingrese un Comentario", MsgBoxStyle.Exclamation, Nothing)
                End If
            Else
                Dim comm As String = TextBox1.Text
                Dim clasif As String = ""
                If Not ComboBox2.Text = "" Then
                    clasif = ComboBox2.Text
                Else
                    If idioma = "English" Then
                        clasif = "Unclassified"
                    Else
                        clasif = "Sin Clasificar"
                    End If
                End If
                rst_enlace_ap = New Recordset
                rst_enlace_ap.Open(comando_sql(dbs, "select * from temporales where cuenta_mst = ? and num_part = ?", Label2.Text, Label5.Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                While Not rst_enlace_ap.EOF
                    ' The row key (indice) is read into a Double from its text form.
                    Dim ind As Double = rst_enlace_ap.Fields("indice").Value.ToString()
                    If Not rst_enlace_ap.Fields("prioridad").Value.ToString() = "9" Then
                        Dim textoaccion As String

                        If idioma = "English" Then
                            textoaccion = "Automatic Event Log by Link Opening by the Operator "
                        Else
                            ' The Spanish text starts with the monitor time and operator; the
                            ' English text has no such prefix. Both are followed by
                            ' Frmmon.Label3's text.
                            textoaccion = hora_mon & " - " & operador_trn & " -  Registro Automático del Evento por Enlace Apertura por el Operador "
                        End If
                        ' Arguments follow hist_dat's order: account, partition number, code,
                        ' type, priority, description, account name, partition name, time, date,
                        ' action text, receiver, line, classification. Time and date are parsed
                        ' from the row's text, so a value DateTime.Parse cannot read raises and
                        ' stops the loop.
                        hist_dat(rst_enlace_ap.Fields("cuenta_mst").Value.ToString(), rst_enlace_ap.Fields("num_part").Value.ToString(), rst_enlace_ap.Fields("codigo").Value.ToString(), rst_enlace_ap.Fields("tipo").Value.ToString(), rst_enlace_ap.Fields("prioridad").Value.ToString(), rst_enlace_ap.Fields("descripcion").Value.ToString(), rst_enlace_ap.Fields("nom_cuenta").Value.ToString(), rst_enlace_ap.Fields("particion").Value.ToString(), DateTime.Parse(rst_enlace_ap.Fields("hora").Value.ToString()), DateTime.Parse(rst_enlace_ap.Fields("fecha").Value.ToString()), textoaccion & Frmmon.Label3.Text, rst_enlace_ap.Fields("receptor").Value.ToString(), rst_enlace_ap.Fields("linea").Value.ToString(), clasif, Nothing)
                        ' Delete then MoveNext on the same updatable recordset removes the current
                        ' row and continues with the next one.
                        rst_enlace_ap.Delete()
                    End If
                    rst_enlace_ap.MoveNext()
                End While
                rst_enlace_ap.Close()
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the stored procedure text without a Try, so an error here is not caught in this
    ''' handler.
    ''' </summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Frm_procedimiento_evt.carga_procedimeinto(procedimiento_evt)
        Frm_procedimiento_evt.TopLevel = True
        Frm_procedimiento_evt.ShowDialog()
    End Sub
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Try
            frm_seguimiento.carga_seguimiento(Label2.Text, Label3.Text)
            frm_seguimiento.TopLevel = True
            frm_seguimiento.ShowDialog()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Try
            frm_dat_ev.datos_panel(Label2.Text, Label3.Text)
            frm_dat_ev.ShowDialog()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        Try
            frm_dat_ev.emergentes(Label2.Text, Label3.Text, 3)
            frm_dat_ev.ShowDialog()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Repeats the station mark every 2 seconds while the form is open.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        reg_stacion()
    End Sub
    ''' <summary>
    ''' GroupBox2 and the read-only label45 text box share the same location. label45 was added last
    ''' and sits behind the group. Hiding GroupBox2 reveals label45 and turns the button orange-red;
    ''' showing it again turns the button dark green.
    ''' </summary>
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        If GroupBox2.Visible Then
            GroupBox2.Visible = False
            Button18.BackColor = Color.OrangeRed
        ElseIf GroupBox2.Visible = False Then
            GroupBox2.Visible = True
            Button18.BackColor = Color.DarkGreen
        End If
    End Sub
    Private Sub frm_events_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
    End Sub
    ''' <summary>
    ''' Only loads the camera list; any display is left to frm_cam_list. Errors are shown to the
    ''' operator.
    ''' </summary>
    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        Try
            frm_cam_list.carga_ip(Label2.Text, Label5.Text, Label3.Text)
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Marks the event pending by re-inserting it into temporales with priority "9". It then
    ''' deletes its temporales_bkp row and closes.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' A priority of "1" or "2" is copied into the hidden Label46 and stored in the com column.
        ' That keeps the original priority while the queued row carries "9".
        If Label21.Text = "1" Or Label21.Text = "2" Then
            Label46.Text = Label21.Text
        End If
        Try
            Dim recep As String
            ' recep becomes "O" when Button13 is enabled and empty otherwise, and is stored in the
            ' estado column.
            If Button13.Enabled = True Then
                recep = "O"
            Else
                recep = ""
            End If
            Dim clasif As String = ""
            If Not ComboBox2.Text = "" Then
                clasif = ComboBox2.Text
            Else
                If idioma = "English" Then
                    clasif = "Unclassified"
                Else
                    clasif = "Sin Clasificar"
                End If
            End If
            ' Date and time are re-formatted from Label19 and Label20, so text DateTime.Parse
            ' cannot read raises before anything is written. The insert runs before the
            ' temporales_bkp delete. A failed insert jumps to Catch, leaving the backup row and
            ' the open form in place.
            comando_sql(dbs, "insert into temporales (fecha,hora,cuenta_mst,nom_cuenta,particion,num_part,codigo,prioridad,tipo,descripcion,atencion_tmp,comentario,com,color,procedimiento,receptor,linea,estado,clacificar) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", FormatDateTime(DateTime.Parse(Label19.Text), DateFormat.ShortDate), FormatDateTime(DateTime.Parse(Label20.Text), DateFormat.LongTime), Label2.Text, Label3.Text, Label6.Text, Label5.Text, Label18.Text, "9".ToString, Label23.Text, Label25.Text, Label56.Text, TextBox1.Text, Label46.Text, Label50.Text, procedimiento_evt, Label53.Text, Label55.Text, recep, clasif).Execute()
            ' The monitor's status bar shows the event just handled, with "9" as its priority.
            Frmmon.ToolStripStatusLabel1.Text = FormatDateTime(Label20.Text, DateFormat.LongTime)
            Frmmon.ToolStripStatusLabel2.Text = Label2.Text
            Frmmon.ToolStripStatusLabel3.Text = Label3.Text
            Frmmon.ToolStripStatusLabel4.Text = Label5.Text
            Frmmon.ToolStripStatusLabel5.Text = Label6.Text
            Frmmon.ToolStripStatusLabel6.Text = "9".ToString
            Frmmon.ToolStripStatusLabel7.Text = Label18.Text
            Frmmon.ToolStripStatusLabel8.Text = Label23.Text
            Frmmon.ToolStripStatusLabel9.Text = Label25.Text
            comando_sql(dbs, "delete from temporales_bkp where indice = ?", indice_evt).Execute()
            Button13.Enabled = False
            Close()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Marks the event attended. It enforces the mandatory-classification rule and, for priority 1
    ''' or 2, a comment. It then writes history, optionally writes the log (bitácora), deletes the
    ''' temporales_bkp row and closes.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Try
            Dim rst_obl As Recordset
            Try
                rst_obl = New Recordset
                rst_obl.Open("select obligatorio from clacifi_obl where obligatorio = 'True'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                If Not rst_obl.EOF Then
                    Dim rst As Recordset = New Recordset
                    rst.Open("select nombre from clacificar", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                    If Not rst.EOF Then
                        If ComboBox2.Text = "" Then
                            If idioma = "English" Then
                                MsgBox("Choose Clasification", MsgBoxStyle.Exclamation, Nothing)
                            Else
                                MsgBox("Debe Elegir Clasificación", MsgBoxStyle.Exclamation, Nothing)
                            End If
                            rst.Close()
                            rst = Nothing
                            rst_obl.Close()
                            rst_obl = Nothing
                            Exit Sub
                        End If
                    End If
                    rst.Close()
                    rst = Nothing
                End If
                rst_obl.Close()
                rst_obl = Nothing
            Catch ex As Exception
                Err.Clear()
            End Try

            ' Both the current priority (Label21) and the saved one (Label46) are checked. A
            ' pending event that started at priority "2" therefore still needs a comment.
            If Label21.Text = "1" Or Label21.Text = "2" Or Label46.Text = "1" Or Label46.Text = "2" Then
                If TextBox1.Text = "" Then
                    If idioma = "English" Then
                        MsgBox("Enter a Comment", MsgBoxStyle.Exclamation, Nothing)
                    Else
                        MsgBox("Ingrese un Comentario", MsgBoxStyle.Exclamation, Nothing)
                    End If
                    Exit Sub
                End If
            End If
            ' A positive Label46 replaces the priority that is logged. For example, Label21 "9"
            ' with Label46 "2" writes history with priority "2". An empty Label46 gives Val 0 and
            ' keeps Label21.
            If Val(Label46.Text) > 0 Then Label21.Text = Label46.Text
            Dim clasif As String = ""
            If Not ComboBox2.Text = "" Then
                clasif = ComboBox2.Text
            Else
                If idioma = "English" Then
                    clasif = "Unclassified"
                Else
                    clasif = "Sin Clasificar"
                End If
            End If
            ' The history text is Label56 and the comment on separate lines. Time (Label20) and
            ' date (Label19) go in hist_dat's time and date positions.
            hist_dat(Label2.Text, Label5.Text, Label18.Text, Label23.Text, Label21.Text, Label25.Text, Label3.Text, Label6.Text, Label20.Text, Label19.Text, Label56.Text & vbCrLf & TextBox1.Text, Label53.Text, Label55.Text, clasif, Nothing)
            ' When the Bitácora box is checked, the same data is also written through
            ' Frmmon.bitc_dat_e with Frmmon.Label12's text as the last argument.
            If CheckBox1.Checked = "True" Then
                Frmmon.bitc_dat_e(Label2.Text, Label5.Text, Label18.Text, Label23.Text, Label21.Text, Label25.Text, Label3.Text, Label6.Text, Label56.Text & vbCrLf & TextBox1.Text, Label20.Text, Label19.Text, Frmmon.Label12.Text)
            End If
            Frmmon.ToolStripStatusLabel1.Text = FormatDateTime(DateTime.Parse(Label20.Text), DateFormat.LongTime)
            Frmmon.ToolStripStatusLabel2.Text = Label2.Text
            Frmmon.ToolStripStatusLabel3.Text = Label3.Text
            Frmmon.ToolStripStatusLabel4.Text = Label5.Text
            Frmmon.ToolStripStatusLabel5.Text = Label6.Text
            Frmmon.ToolStripStatusLabel6.Text = Label21.Text
            Frmmon.ToolStripStatusLabel7.Text = Label18.Text
            Frmmon.ToolStripStatusLabel8.Text = Label23.Text
            Frmmon.ToolStripStatusLabel9.Text = Label25.Text
            ' The backup row is deleted only after history is written. A failure in the steps
            ' above skips this through Catch, and the form stays open.
            comando_sql(dbs, "delete from temporales_bkp where indice = ?", indice_evt).Execute()
            Button13.Enabled = False
            Close()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Every change to the comment text is passed through valida_textbox, and its result replaces
    ''' the text.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub
End Class
