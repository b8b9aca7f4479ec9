' Edits a weekly schedule and saves it as one UPDATE of the horario row matched by cuenta_mst and
' num_part, both read from frm_client. The schedule has two time pairs per day (ap1/ci1 and
' ap2/ci2), plus per-day ret_ing, ret_sal, ret_cie and ret_ape times and three active flags.
' Leaving the form, through the menu item or Escape, first runs control_state. If that check
' passes, the handler formats every picker as a 24-hour time string, writes the values through
' graba_horario, logs an audit entry with hist_aud in the current language, and closes the form.
' If the check fails, an error box is shown and the form stays open. On close, rst83 is closed if
' it is still open.
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Data.OleDb
Partial Public Class frm_horarios
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DateTimePicker49 feeds ret_cie_mar. The pickers declared here are wired into graba_horario
    ''' out of numeric order, as traced at the call in SalirToolStripMenuItem_Click.
    ''' </summary>
    Friend WithEvents DateTimePicker49 As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' Its Checked state is saved as ret_cie_activo, as the string "True" or "False".
    ''' </summary>
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' DateTimePicker50 through DateTimePicker56 feed ret_ape_dom back to ret_ape_lun. They run in
    ''' reverse, except that 55 feeds ret_ape_lun and 56 feeds ret_ape_mar.
    ''' </summary>
    Friend WithEvents DateTimePicker50 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker51 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker52 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker53 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker54 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker55 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker56 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CopiarHorariosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AplicarHorariosAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Public Sub graba_horario(ByVal lun_ap1 As String, ByVal mar_ap1 As String, ByVal mie_ap1 As String, _
                      ByVal jue_ap1 As String, ByVal vie_ap1 As String, ByVal sab_ap1 As String, ByVal dom_ap1 As String, _
                      ByVal lun_ci1 As String, ByVal mar_ci1 As String, ByVal mie_ci1 As String, _
                      ByVal jue_ci1 As String, ByVal vie_ci1 As String, ByVal sab_ci1 As String, ByVal dom_ci1 As String, _
                      ByVal lun_ap2 As String, ByVal mar_ap2 As String, ByVal mie_ap2 As String, _
                      ByVal jue_ap2 As String, ByVal vie_ap2 As String, ByVal sab_ap2 As String, ByVal dom_ap2 As String, _
                      ByVal lun_ci2 As String, ByVal mar_ci2 As String, ByVal mie_ci2 As String, _
                      ByVal jue_ci2 As String, ByVal vie_ci2 As String, ByVal sab_ci2 As String, ByVal dom_ci2 As String, _
                      ByVal ret_ing_lun As String, ByVal ret_sal_lun As String, ByVal ret_ing_mar As String, _
                      ByVal ret_sal_mar As String, ByVal ret_ing_mie As String, ByVal ret_sal_mie As String, _
                      ByVal ret_ing_jue As String, ByVal ret_sal_jue As String, ByVal ret_ing_vie As String, _
                      ByVal ret_sal_vie As String, ByVal ret_ing_sab As String, ByVal ret_sal_sab As String, _
                      ByVal ret_ing_dom As String, ByVal ret_sal_dom As String, ByVal ret_cie_lun As String, _
                      ByVal ret_cie_mar As String, ByVal ret_cie_mie As String, ByVal ret_cie_jue As String, _
                      ByVal ret_cie_vie As String, ByVal ret_cie_sab As String, ByVal ret_cie_dom As String, _
                      ByVal ret_ape_lun As String, ByVal ret_ape_mar As String, ByVal ret_ape_mie As String, _
                      ByVal ret_ape_jue As String, ByVal ret_ape_vie As String, ByVal ret_ape_sab As String, _
                      ByVal ret_ape_dom As String, ByVal ret_cie_activo As CheckBox, ByVal activo1 As CheckBox, _
                      ByVal activo2 As CheckBox, ByVal cuenta_mst As String, ByVal num_part As String)
        ' The ADODB placeholders are positional, so parameters bind purely by append order. The
        ' order of the valores array must match the order of the ? marks in the SET list exactly,
        ' or values land in the wrong columns without any error.
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        ' The SQL order differs from the parameter list: ret_cie_dom comes after all seven ret_ape
        ' columns, not after ret_cie_sab. The valores array below follows this SQL order, and this
        ' SQL order is the one that must be kept. If cuenta_mst and num_part match no row, the
        ' UPDATE changes nothing and reports no failure here.
        cmd.CommandText = "UPDATE horario set lun_ap1 = ?, mar_ap1 = ?, mie_ap1 = ?, jue_ap1 = ?, " & _
            "vie_ap1 = ?, sab_ap1 = ?, dom_ap1 = ?, " & _
            "lun_ci1 = ?, mar_ci1 = ?, mie_ci1 = ?, jue_ci1 = ?, " & _
            "vie_ci1 = ?, sab_ci1 = ?, dom_ci1 = ?, " & _
            "lun_ap2 = ?, mar_ap2 = ?, mie_ap2 = ?, jue_ap2 = ?, " & _
            "vie_ap2 = ?, sab_ap2 = ?, dom_ap2 = ?, " & _
            "lun_ci2 = ?, mar_ci2 = ?, mie_ci2 = ?, jue_ci2 = ?, " & _
            "vie_ci2 = ?, sab_ci2 = ?, dom_ci2 = ?, " & _
            "ret_ing_lun = ?, ret_sal_lun = ?, ret_ing_mar = ?, " & _
            "ret_sal_mar = ?, ret_ing_mie = ?, ret_sal_mie = ?, " & _
            "ret_ing_jue= ?, ret_sal_jue= ?, ret_ing_vie = ?, " & _
            "ret_sal_vie = ?, ret_ing_sab = ?, ret_sal_sab = ?, " & _
            "ret_ing_dom = ?, ret_sal_dom = ?, ret_cie_lun= ?, " & _
            "ret_cie_mar= ?, ret_cie_mie = ?, ret_cie_jue = ?, " & _
            "ret_cie_vie = ?, ret_cie_sab = ?, ret_ape_lun = ?, " & _
            "ret_ape_mar = ?, ret_ape_mie = ?, ret_ape_jue = ?, " & _
            "ret_ape_vie = ?, ret_ape_sab = ?, ret_ape_dom = ?, " & _
            "ret_cie_dom = ?, ret_cie_activo = ?, activo1 = ?, " & _
            "activo2 = ? where cuenta_mst = ? and num_part = ?"
        ' There are 61 values: 56 time strings, 3 check-box states and the two key values for the
        ' WHERE clause. The check boxes become "True" or "False" through CStr, so the columns
        ' receive text, not a boolean.
        Dim valores() As String = {lun_ap1, mar_ap1, mie_ap1, jue_ap1, vie_ap1, sab_ap1, dom_ap1, _
            lun_ci1, mar_ci1, mie_ci1, jue_ci1, vie_ci1, sab_ci1, dom_ci1, _
            lun_ap2, mar_ap2, mie_ap2, jue_ap2, vie_ap2, sab_ap2, dom_ap2, _
            lun_ci2, mar_ci2, mie_ci2, jue_ci2, vie_ci2, sab_ci2, dom_ci2, _
            ret_ing_lun, ret_sal_lun, ret_ing_mar, ret_sal_mar, ret_ing_mie, ret_sal_mie, _
            ret_ing_jue, ret_sal_jue, ret_ing_vie, ret_sal_vie, ret_ing_sab, ret_sal_sab, _
            ret_ing_dom, ret_sal_dom, ret_cie_lun, ret_cie_mar, ret_cie_mie, ret_cie_jue, _
            ret_cie_vie, ret_cie_sab, ret_ape_lun, ret_ape_mar, ret_ape_mie, ret_ape_jue, _
            ret_ape_vie, ret_ape_sab, ret_ape_dom, ret_cie_dom, CStr(ret_cie_activo.Checked), _
            CStr(activo1.Checked), CStr(activo2.Checked), cuenta_mst, num_part}
        For Each valor As String In valores
            ' A Nothing argument is sent as an empty string instead of a null parameter.
            Dim texto As String = If(valor, "")
            ' Each parameter is an input wide-string with no name. Its declared size is the text
            ' length, with a floor of 1, so an empty value still gets size 1 rather than 0. For
            ' example, "14:05:00" gets size 8.
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(texto), 1), texto))
        Next
        ' This runs one statement on the dbs connection. Any failure propagates to the caller, and
        ' SalirToolStripMenuItem_Click catches it.
        cmd.Execute()
    End Sub

    ''' <summary>
    ''' Exit doubles as save: there is no path that closes the form without writing, apart from
    ''' closing the window directly. If validation or the write fails, the form stays open.
    ''' </summary>
    Private Sub SalirToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SalirToolStripMenuItem.Click
        Try
            If control_state() = True Then
                ' Arguments go to graba_horario by position, and the picker numbers do not follow
                ' column order past DateTimePicker42. DateTimePicker48 fills ret_cie_lun,
                ' DateTimePicker43 fills ret_cie_dom, DateTimePicker55 fills ret_ape_lun, and
                ' DateTimePicker50 fills ret_ape_dom. Keep this order when editing. "HH:mm:ss"
                ' keeps only the 24-hour time, so 2:05 PM is stored as "14:05:00".
                graba_horario(Format(DateTimePicker1.Value, "HH:mm:ss"), Format(DateTimePicker2.Value, "HH:mm:ss"), Format(DateTimePicker3.Value, "HH:mm:ss"), _
                              Format(DateTimePicker4.Value, "HH:mm:ss"), Format(DateTimePicker5.Value, "HH:mm:ss"), Format(DateTimePicker6.Value, "HH:mm:ss"), Format(DateTimePicker7.Value, "HH:mm:ss"), _
                              Format(DateTimePicker8.Value, "HH:mm:ss"), Format(DateTimePicker9.Value, "HH:mm:ss"), Format(DateTimePicker10.Value, "HH:mm:ss"), _
                              Format(DateTimePicker11.Value, "HH:mm:ss"), Format(DateTimePicker12.Value, "HH:mm:ss"), Format(DateTimePicker13.Value, "HH:mm:ss"), Format(DateTimePicker14.Value, "HH:mm:ss"), _
                              Format(DateTimePicker15.Value, "HH:mm:ss"), Format(DateTimePicker16.Value, "HH:mm:ss"), Format(DateTimePicker17.Value, "HH:mm:ss"), Format(DateTimePicker18.Value, "HH:mm:ss"), _
                              Format(DateTimePicker19.Value, "HH:mm:ss"), Format(DateTimePicker20.Value, "HH:mm:ss"), Format(DateTimePicker21.Value, "HH:mm:ss"), _
                              Format(DateTimePicker22.Value, "HH:mm:ss"), Format(DateTimePicker23.Value, "HH:mm:ss"), Format(DateTimePicker24.Value, "HH:mm:ss"), Format(DateTimePicker25.Value, "HH:mm:ss"), _
                              Format(DateTimePicker26.Value, "HH:mm:ss"), Format(DateTimePicker27.Value, "HH:mm:ss"), Format(DateTimePicker28.Value, "HH:mm:ss"), Format(DateTimePicker29.Value, "HH:mm:ss"), _
                              Format(DateTimePicker30.Value, "HH:mm:ss"), Format(DateTimePicker31.Value, "HH:mm:ss"), Format(DateTimePicker32.Value, "HH:mm:ss"), Format(DateTimePicker33.Value, "HH:mm:ss"), _
                              Format(DateTimePicker34.Value, "HH:mm:ss"), Format(DateTimePicker35.Value, "HH:mm:ss"), Format(DateTimePicker36.Value, "HH:mm:ss"), Format(DateTimePicker37.Value, "HH:mm:ss"), _
                              Format(DateTimePicker38.Value, "HH:mm:ss"), Format(DateTimePicker39.Value, "HH:mm:ss"), Format(DateTimePicker40.Value, "HH:mm:ss"), Format(DateTimePicker41.Value, "HH:mm:ss"), _
                              Format(DateTimePicker42.Value, "HH:mm:ss"), Format(DateTimePicker48.Value, "HH:mm:ss"), Format(DateTimePicker49.Value, "HH:mm:ss"), Format(DateTimePicker47.Value, "HH:mm:ss"), _
                              Format(DateTimePicker46.Value, "HH:mm:ss"), Format(DateTimePicker45.Value, "HH:mm:ss"), Format(DateTimePicker44.Value, "HH:mm:ss"), Format(DateTimePicker43.Value, "HH:mm:ss"), _
                              Format(DateTimePicker55.Value, "HH:mm:ss"), Format(DateTimePicker56.Value, "HH:mm:ss"), Format(DateTimePicker54.Value, "HH:mm:ss"), Format(DateTimePicker53.Value, "HH:mm:ss"), _
                              Format(DateTimePicker52.Value, "HH:mm:ss"), Format(DateTimePicker51.Value, "HH:mm:ss"), Format(DateTimePicker50.Value, "HH:mm:ss"), CheckBox3, CheckBox1, _
                              CheckBox2, frm_client.Label1.Text, frm_client.ComboBox3.Text)
                ' The audit entry uses the same cuenta_mst and num_part values as the UPDATE. Only
                ' its text changes with idioma; any other value selects the Spanish wording.
                If idioma = "English" Then
                    hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "CONFIGURATION CHANGED", "ADD / EDIT SCHEDULES", hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                Else
                    hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "CAMBIA CONFIGURACION", "AGREGA / MODIFICA HORARIOS", hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                End If
                ' Close is reached only after both the UPDATE and the audit call return without an
                ' exception.
                Me.Close()

            Else
                If idioma = "English" Then
                    MsgBox("Error Assigned Schedule", MsgBoxStyle.Critical, "Schedule Error")
                Else
                    MsgBox("Error en la Asignación de Horario", MsgBoxStyle.Critical, "Error de Horario")
                End If
            End If
        Catch ex As Exception
            ' Any exception from the save or the audit is shown as its message, and the form
            ' remains open. An exception raised by hist_aud after graba_horario has finished
            ' leaves the row already updated.
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

#Region "Funcions de control, no se permite colocar la hora de salida menor que la hora de ingreso"

    ''' <summary>
    ''' Returns True when hora1's hour is greater than Hora2's. Only the hour part is compared, and
    ''' minutes and seconds are ignored. For example, 10:00 against 09:59 gives 10 &gt; 9, which is
    ''' True and therefore rejected. 09:50 against 09:10 gives 9 &gt; 9, which is False and
    ''' therefore accepted. Equal hours always pass.
    ''' </summary>
    Private Function ver_hora(ByVal hora1 As Date, ByVal Hora2 As Date) As Boolean
        Dim h1 As Integer
        Dim h2 As Integer

        h1 = Hour(hora1)
        h2 = Hour(Hora2)

        If h1 > h2 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Checks only the fourteen ap/ci pairs: pickers 1–7 against 8–14 for the first pair, and 15–21
    ''' against 22–28 for the second. The ret_ pickers and the check boxes are not validated. The
    ''' function returns False at the first pair whose opening hour is after its closing hour.
    ''' </summary>
    Private Function control_state() As Boolean

        If ver_hora(DateTimePicker1.Value, DateTimePicker8.Value) = True Then
            Return False
        End If
        If ver_hora(DateTimePicker2.Value, DateTimePicker9.Value) = True Then
            Return False
        End If
        If ver_hora(DateTimePicker3.Value, DateTimePicker10.Value) = True Then
            Return False
        End If
        If ver_hora(DateTimePicker4.Value, DateTimePicker11.Value) = True Then
            Return False
        End If
        If ver_hora(DateTimePicker5.Value, DateTimePicker12.Value) = True Then
            Return False
        End If
        If ver_hora(DateTimePicker6.Value, DateTimePicker13.Value) = True Then
            Return False
        End If
        If ver_hora(DateTimePicker7.Value, DateTimePicker14.Value) = True Then
            Return False
        End If
        ' From here the checks cover the second daily pair, ap2 against ci2, in the same
        ' Monday-to-Sunday order.
        If ver_hora(DateTimePicker15.Value, DateTimePicker22.Value) = True Then
            Return False
        End If
        If ver_hora(DateTimePicker16.Value, DateTimePicker23.Value) = True Then
            Return False
        End If
        If ver_hora(DateTimePicker17.Value, DateTimePicker24.Value) = True Then
            Return False
        End If
        If ver_hora(DateTimePicker18.Value, DateTimePicker25.Value) = True Then
            Return False
        End If
        If ver_hora(DateTimePicker19.Value, DateTimePicker26.Value) = True Then
            Return False
        End If
        If ver_hora(DateTimePicker20.Value, DateTimePicker27.Value) = True Then
            Return False
        End If
        If ver_hora(DateTimePicker21.Value, DateTimePicker28.Value) = True Then
            Return False
        End If
        Return True
    End Function


#End Region

    Private Sub frm_horarios_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' State above 0 means rst83 is not closed. Close is called only in that case, so closing
        ' an already closed recordset is avoided.
        If rst83.State > 0 Then
            rst83.Close()
        End If
    End Sub
    ''' <summary>
    ''' Escape is routed through the exit handler, so it validates and saves exactly like the menu
    ''' item rather than discarding changes. Nothing is passed for the event args because that
    ''' handler never reads them.
    ''' </summary>
    Private Sub frm_horarios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            SalirToolStripMenuItem_Click(SalirToolStripMenuItem, Nothing)
        End If
    End Sub

End Class
