' Runs the main monitoring window: loading it prepares the data, asks for a station number and
' checks it, sets the window title and timers, then starts background threads. One thread
' refreshes the date and time labels every second, and another repeatedly calls the add-to-list
' routine every two seconds. Timer2 calls estaciones every 2 s. Timer3 plays an alarm sound chosen
' by the top list item and shows the row count of temporales every 10 s. Timer4 syncs the clock
' with a server every 100 minutes. Menu items open other forms and then refocus the list, and the
' filter buttons share filtrar_evento and filtrar_n.
Imports System.Runtime.InteropServices
Imports System.Threading
Imports Tellatra.Delegates_Lbl_dlgt
Imports Tellatra.delegates_agrega_lv
Partial Public Class Frmmon
    Inherits System.Windows.Forms.Form

    Private Sub Frmmon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lengua.lgj_frmmon()

        Try
            ' database runs before recordatorio_rec and before Timer4_Tick, which both use dbs or
            ' server_rst.
            database()
            recordatorio_rec()
            NotClose = True
            ' Takes the first two characters of the appdata path, the drive letter and colon (e.g.
            ' "C:"), so the disk serial is read from the drive holding the tellatra folder.
            seriediscolocal = NumeroSerieDisco(Mid(Environ("appdata") & "\tellatra", 1, 2))
            Dim serial_n As String
            If idioma = "English" Then
                serial_n = InputBox("Enter Station Number, Numbers 1 to 9999", "Number of Station")
            Else
                serial_n = InputBox("Ingrese el Número de Estación en Números del 1 al 9999", "Numero de Estación")
            End If


            ' If est_num_opr is 0, any number that val_est accepts is taken. Otherwise the numbers
            ' are compared as Double, so "0012" matches 12. A mismatch or a failed check ends the
            ' whole process with End.
            If val_est(serial_n) Then
                If est_num_opr = 0 Then
                    Label12.Text = serial_n
                ElseIf est_num_opr <> 0 Then
                    If CDbl(serial_n) = est_num_opr Then
                        Label12.Text = serial_n
                    Else
                        If idioma = "English" Then
                            MsgBox("Not Authorized to this Station")
                        Else
                            MsgBox("No Tiene Autorización para esta Estación")
                        End If

                        End
                    End If
                End If
            ElseIf Not val_est(serial_n) Then
                If idioma = "English" Then
                    MsgBox("The Station Number is Wrong")
                Else
                    MsgBox("El Número de Estación es Incorrecto")
                End If

                End
            End If

            ' Only reached with a station number that passed both checks, because every other path
            ' calls End first.
            var_estacion = serial_n

            Timer1.Interval = 1000
            Timer2.Interval = 2000
            ' Timer3 fires every 10 s. Timer4 fires every 6,000,000 ms, which is 100 minutes.
            Timer3.Interval = 10000
            Timer4.Interval = 6000000
            ' Called directly so the clock sync runs once at startup instead of only after the
            ' first 100-minute interval.
            Timer4_Tick(Timer4, Nothing)
            ' Fills fecha_mon and hora_mon now so they hold values before the fecha_hora thread
            ' starts. The "dd/MM/yyyy" format must match the ParseExact calls in the operator
            ' change handler.
            fecha_mon = Format(Now, "dd/MM/yyyy")
            hora_mon = Format(Now, "HH:mm:ss")
            Me.Label1.Text = FormatDateTime(Now, DateFormat.ShortDate)
            Me.Label2.Text = FormatDateTime(Now, DateFormat.LongTime)

            If idioma = "English" Then
                caption_mdi = "Integrated Security System - Station"
            Else
                caption_mdi = "Sistema Integrado de Seguridad - Estación"
            End If
            ' When rst18 has no rows, the window title is left as it is. A non-empty "serie" shows
            ' the company name, and otherwise the demo days come from "tiempo", with Val giving 0
            ' for non-numeric text.
            If Not rst18.EOF Then
                rst18.MoveFirst()
                If Not IsDBNull(rst18.Fields("serie").Value) And Not rst18.Fields("serie").Value.ToString = "" Then
                    Me.Text = caption_mdi & " - " & rst18.Fields("empresa").Value.ToString
                Else
                    Me.Text = caption_mdi & "  - Le quedan " & Val(rst18.Fields("tiempo").Value.ToString) & " días en modo DEMO"
                End If
            End If
            temp_bkp()
            ' Clears any selection left on the list so no event starts out selected.
            If Me.ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    ListView1.SelectedItems.Clear()
                End If
            End If

            fecha_hora_thread = New Thread(AddressOf fecha_hora)
            fecha_hora_thread.Start()
            thread_agrega_lv = New Thread(AddressOf agr_lv1)
            thread_agrega_lv.Start()
            thread_elimina_lv = New Thread(AddressOf elim_lv1)
            thread_elimina_lv.Start()
            thread_sms_msj = New Thread(AddressOf sms_msj)
            thread_sms_msj.Start()
            ' Timers are enabled last. If any earlier step throws, the Catch shows the message and
            ' the timers and threads after that point never start.
            Me.Timer1.Enabled = True
                Me.Timer2.Enabled = True
                Me.Timer3.Enabled = True
                Me.Timer4.Enabled = True


        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub recordatorio_rec()
        Try
            ' Creates the reminder table only when it is missing, so repeated loads keep the
            ' existing rows. The open uses ADO cursor type 2 (dynamic) and lock type 3
            ' (optimistic), so the recordset can be edited.
            dbs.Execute("CREATE TABLE if not exists recordatorio (cuenta_mst  VARCHAR(255)  NULL,nom_cuenta  VARCHAR(255)  NULL,fecha_ini  VARCHAR(255)  NULL,indice  serial,fecha_fin  VARCHAR(255)  NULL,mensaje  TEXT  NULL)")
            rst_recordatorio2.Open("select * from recordatorio", dbs, 2, 3)
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Public Sub agr_lv1()
        ' When bloq_lv is nonzero, this pass skips the add step but still schedules the next pass.
        If bloq_lv = 0 Then
            agrega_lv.agrega_lv.apendtext(Me, Me.ListView1, Me.Label12.Text)
        End If
        Threading.Thread.Sleep(2000)
        ' Each thread ends after starting its replacement, which forms a chain with one pass every
        ' 2 s rather than a loop inside a single thread.
        incia_agr_lv()
    End Sub

    Private Sub incia_agr_lv()
        Try
            thread_agrega_lv = New Thread(AddressOf agr_lv1)
            thread_agrega_lv.Start()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    Private Sub fecha_hora()
        Try
            ' Loops forever on its own thread. The labels are written through
            ' Container_lbl.appendText with the form passed in, not set directly.
            While True
                fecha_mon = Format(Now, "dd/MM/yyyy")
                hora_mon = Format(Now, "HH:mm:ss")
                label_lbl_dlgt.Container_lbl.appendText(Me, Me.Label1, fecha_mon)
                label_lbl_dlgt.Container_lbl.appendText(Me, Me.Label2, hora_mon)
                Thread.Sleep(1000)
            End While
        Catch ex As Exception
            Err.Clear()
            ' Any exception inside the loop restarts the routine on a fresh thread, so the clock
            ' labels keep updating.
            fecha_hora_thread = New Thread(AddressOf fecha_hora)
            fecha_hora_thread.Start()
        End Try
    End Sub

    Private Sub Frmmon_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.ListView1.Top = 55
        Me.ListView1.Left = 5
        ' Keeps the list at a fixed offset and fills the rest of the form. For example, an 800 by
        ' 600 form gives a list 780 wide and 495 high.
        Me.ListView1.Width = Me.Width - 20
        Me.ListView1.Height = Me.Height - 105
    End Sub

    Private Sub CambioDeOperadorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambioDeOperadorToolStripMenuItem.Click
        Try
            Dim rst_p_m As New ADODB.Recordset
            ' Opens as dynamic and read-only (2, 1) and only reads the first matching partition of
            ' account 0000.
            rst_p_m.Open("select * from particiones where cuenta_mst = '0000'", dbs, 2, 1)
            ' With no partition row, the history entry uses fixed account "0000" and partition
            ' "001". Otherwise it takes the account, partition number and names from the first
            ' row.
            If rst_p_m.EOF Then
                If Module1.idioma = "English" Then
                    hist_dat("0000", "001", "CIOP", "CHANGE OF OPERATOR", "9", Label3.Text & " - " & Label4.Text, "MONITORING SYSTEM", "MAINTENANCE", Module1.hora_mon, Date.ParseExact(Module1.fecha_mon, "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), Module1.hora_mon & " - " & operador_trn & " - Automatic Registration System", "0", "0")
                Else
                    hist_dat("0000", "001", "CIOP", "CAMBIO DE OPERADOR", "9", Label3.Text & " - " & Label4.Text, "SISTEMA DE MONITOREO", "MANTENIMIENTO", Module1.hora_mon, Date.ParseExact(Module1.fecha_mon, "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), Module1.hora_mon & " - " & operador_trn & " - Registro Automático del Sistema", "0", "0")
                End If
            Else
                If Module1.idioma = "English" Then
                    hist_dat(rst_p_m.Fields("cuenta_mst").Value.ToString, rst_p_m.Fields("num_part").Value.ToString, "CIOP", "CHANGE OF OPERATOR", "9", Me.Label3.Text & " - " & Me.Label4.Text, rst_p_m.Fields("nom_cuenta").Value.ToString, rst_p_m.Fields("particion").Value.ToString, Module1.hora_mon, Date.ParseExact(Module1.fecha_mon, "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), Module1.hora_mon & " - " & Module1.operador_trn & " - Automatic Registration System", "0", "0")
                Else
                    hist_dat(rst_p_m.Fields("cuenta_mst").Value.ToString, rst_p_m.Fields("num_part").Value.ToString, "CIOP", "CAMBIO DE OPERADOR", "9", Me.Label3.Text & " - " & Me.Label4.Text, rst_p_m.Fields("nom_cuenta").Value.ToString, rst_p_m.Fields("particion").Value.ToString, Module1.hora_mon, Date.ParseExact(Module1.fecha_mon, "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), Module1.hora_mon & " - " & Module1.operador_trn & " - Registro Automático del Sistema", "0", "0")
                End If
            End If

            Dim cambio_oper As String
            ' The frame ends with Chr(20) and is queued in receiber_serial with tipo '1' and canal
            ' 'ESTACION'.
            cambio_oper = "S100[#0000|NCIOP]" & Chr(20)
            Module1.dbs.Execute("insert into receiber_serial (trama,tipo,canal) values ('" & cambio_oper & "','1','ESTACION')")
            rst_p_m.Close()
            rst_p_m = Nothing
            ' bt_cancel and NotClose are set before frmpass is shown, so they already hold these
            ' values when that form opens.
            Module1.bt_cancel = 1
            NotClose = False
            frmpass.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        estaciones()
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Try
            If Me.ListView1.Items.Count > 0 Then
                ' Only the top item's text picks the sound. Texts "1" to "6" map to s1.wav to
                ' s6.wav in the tellatra appdata folder, and any other text plays nothing.
                If Me.ListView1.Items.Item(0).Text = "1" Then
                    My.Computer.Audio.Play(Environ("appdata") & "\tellatra\s1.wav")
                ElseIf Me.ListView1.Items.Item(0).Text = "2" Then
                    My.Computer.Audio.Play(Environ("appdata") & "\tellatra\s2.wav")
                ElseIf Me.ListView1.Items.Item(0).Text = "3" Then
                    My.Computer.Audio.Play(Environ("appdata") & "\tellatra\s3.wav")
                ElseIf Me.ListView1.Items.Item(0).Text = "4" Then
                    My.Computer.Audio.Play(Environ("appdata") & "\tellatra\s4.wav")
                ElseIf Me.ListView1.Items.Item(0).Text = "5" Then
                    My.Computer.Audio.Play(Environ("appdata") & "\tellatra\s5.wav")
                ElseIf Me.ListView1.Items.Item(0).Text = "6" Then
                    My.Computer.Audio.Play(Environ("appdata") & "\tellatra\s6.wav")
                End If
            End If

            total_evt = New ADODB.RecordsetClass
            ' Execute option 1 runs the text as a plain command, and the single row carries the
            ' count in Total_Filas.
            total_evt = dbs.Execute("SELECT Count(*) as Total_Filas FROM temporales", , 1)
            Me.Label10.Text = total_evt.Fields("total_filas").Value.ToString
            total_evt.Close()
            total_evt = Nothing

        Catch ex As Exception
            ' Errors are swallowed, so a missing sound file or a failed count leaves Label10 at
            ' its last value until the next tick.
            Err.Clear()
        End Try
    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Dim servidor As String = server_rst.Fields("campo_srv").Value.ToString
        ' The Like pattern matches when any character is outside letters, digits, dot, underscore
        ' and hyphen. For example, "srv-01" passes, while "srv 01" or "a&b" leaves without running
        ' the command.
        If servidor Like "*[!A-Za-z0-9._-]*" Then Exit Sub
        Dim gettingTime As String = "NET TIME \\" & servidor & " /set /yes" ' Command for getting net time
        ' The command runs hidden through Shell, and its result is not read.
        Shell(gettingTime, vbHide)
    End Sub

    Private Sub BitácoraDeNovedadesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BitácoraDeNovedadesToolStripMenuItem.Click

        frm_Bitacora.TopLevel = True
        ' The dialog blocks until it closes, and then the top event in the list is selected again.
        frm_Bitacora.ShowDialog()
        ListView1.Focus()
        If Me.ListView1.Items.Count > 0 Then
            Me.ListView1.Items.Item(0).Selected = True
        End If

    End Sub

    Private Sub TablasDeEventosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TablasDeEventosToolStripMenuItem.Click

        frm_tabla.TopLevel = True
        frm_tabla.ShowDialog()
        ListView1.Focus()
        If Me.ListView1.Items.Count > 0 Then
            Me.ListView1.Items.Item(0).Selected = True
        End If

    End Sub

    Private Sub MonitoreoDeAlarmasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonitoreoDeAlarmasToolStripMenuItem.Click
        Try
            frm_repf.TopLevel = True
            frm_repf.Show()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    Private Sub PuertrodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub EstadoDeCuentasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstadoDeCuentasToolStripMenuItem.Click
        Frm_ctr_aper_cie.TopLevel = True
        Frm_ctr_aper_cie.ShowDialog()
        ListView1.Focus()
        If Me.ListView1.Items.Count > 0 Then
            Me.ListView1.Items.Item(0).Selected = True
        End If

    End Sub

    Private Sub PizarraDigitalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PizarraDigitalToolStripMenuItem.Click
        Frm_averia.TopLevel = True
        Frm_averia.ShowDialog()
        ListView1.Focus()
        If Me.ListView1.Items.Count > 0 Then
            Me.ListView1.Items.Item(0).Selected = True
        End If
    End Sub

    Private Sub UltimosHistoricosDeLasCuentasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltimosHistoricosDeLasCuentasToolStripMenuItem.Click
        Frm_est_hst.TopLevel = True
        Frm_est_hst.ShowDialog()
        ListView1.Focus()
        If Me.ListView1.Items.Count > 0 Then
            Me.ListView1.Items.Item(0).Selected = True
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The button text names the view the next click will switch to. Any view other than
        ' Details or Tile is left unchanged.
        If ListView1.View = View.Details Then
            ListView1.View = View.Tile
            If idioma = "English" Then
                Button1.Text = "View Details"
            Else
                Button1.Text = "Vista Detalles"
            End If
        ElseIf ListView1.View = View.Tile Then
            ListView1.View = View.Details
            If idioma = "English" Then
                Button1.Text = "Mosaic View"
            Else
                Button1.Text = "Vista Mosaico"
            End If
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Loads the filter choices before the panel is shown. Hiding the panel clears
        ' filtrar_evento and resets filtrar_n to 0.
        If Me.GroupBox2.Visible = False Then
            carga_cb_filtro()
            Me.GroupBox2.Visible = True
        Else
            Me.GroupBox2.Visible = False
            filtrar_evento = ""
            filtrar_n = 0
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If ComboBox1.Text = "" Then
            Exit Sub
        End If
        ' An empty selection changes nothing. Otherwise the list is cleared and filtrar_n is set
        ' to 1, marking the filter as active.
        filtrar_evento = ComboBox1.Text
        ListView1.Items.Clear()
        filtrar_n = 1
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Acts only while a filter from Button5 is active, meaning filtrar_n equals 1.
        If filtrar_n <> 1 Then Exit Sub
        Frm_enlace.enlaces_cta("", "", "", "", Me.CheckBox1)
        Frm_enlace.ShowDialog()
    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Shown without blocking, unlike the menu forms, which open with ShowDialog.
        Frm_state.Show()
    End Sub

    Private Sub BastonesGPRSEBSToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BastonesGPRSEBSToolStripMenuItem.Click
        ' Opens modally and, unlike the other menu forms, does not refocus the list or reselect
        ' its top item afterwards.
        frm_batones.TopLevel = True
        frm_batones.ShowDialog()


    End Sub
 
End Class
