' Loads one alarm event into the event-attention form frm_events and enriches it with data about
' the event's account from the shared recordsets. Fields from the event row go into frm_events
' labels first. The account is then looked up in rst7 for address, city, note and clave_gen. Only
' when that account is found does the code go on to read partition phones from rst12, today's
' schedule from rst10 and the city's emergency phones from rst6. When the event's estado is "O" or
' "C", it also takes the responsible user's cargo from the usuarios table. Filters set on the
' shared recordsets are cleared before the method ends, so other code sees their full row sets.
Imports System.Threading.Thread
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Management
Imports System.Net.Mail
Imports System.IO.Ports
Partial Public Class Frmmon
    Inherits Form

    ''' <summary>
    ''' Reads only the current row of rst104 and never moves it, so the caller must position it on
    ''' the event first. Relies on frm_events, the connection dbs and the recordsets rst7, rst12,
    ''' rst10 and rst6 already being open, because it only requeries, finds and filters them.
    ''' </summary>
    Private Sub ini_evt(ByVal rst104 As ADODB.Recordset)
        ' Keeps the event's estado for the usuarios lookup near the end. It stays "" when estado
        ' is null or empty, which skips that lookup.
        Dim estad As String = ""
        Try
            frm_events.carga_indice(rst104.Fields("indice").Value.ToString)
            ' Clears the procedure before loading this event's one, so a null or empty
            ' procedimiento leaves it blank instead of showing the previous event's procedure.
            frm_events.carga_procedimiento("")
            If IsDBNull(rst104.Fields("procedimiento").Value) = False Then
                If rst104.Fields("procedimiento").Value.ToString <> "" Then
                    frm_events.carga_procedimiento(rst104.Fields("procedimiento").Value.ToString)
                End If
            End If
            ' These labels are always overwritten. A null field becomes "" because DBNull's
            ' ToString returns an empty string, so no null check is needed here.
            frm_events.Label19.Text = rst104.Fields("fecha").Value.ToString
            frm_events.Label20.Text = rst104.Fields("hora").Value.ToString
            frm_events.Label2.Text = rst104.Fields("cuenta_mst").Value.ToString
            frm_events.Label3.Text = rst104.Fields("nom_cuenta").Value.ToString
            frm_events.Label6.Text = rst104.Fields("particion").Value.ToString
            frm_events.Label5.Text = rst104.Fields("num_part").Value.ToString
            frm_events.Label21.Text = rst104.Fields("prioridad").Value.ToString
            frm_events.Label23.Text = rst104.Fields("tipo").Value.ToString
            frm_events.Label18.Text = rst104.Fields("codigo").Value.ToString
            frm_events.Label25.Text = rst104.Fields("descripcion").Value.ToString
            frm_events.Label50.Text = rst104.Fields("color").Value.ToString
            frm_events.Label53.Text = rst104.Fields("receptor").Value.ToString
            frm_events.Label55.Text = rst104.Fields("linea").Value.ToString
            ' CheckBox1 is reset on every load. Button13 below is only ever enabled here, never
            ' disabled, so its state from an earlier load carries over.
            frm_events.CheckBox1.Checked = False
            If Not IsDBNull(rst104.Fields("estado").Value) Then
                If rst104.Fields("estado").Value.ToString <> "" Then
                    estad = rst104.Fields("estado").Value.ToString
                    ' Only an estado of exactly "O" enables Button13. A "C" is still kept in estad
                    ' for the user lookup.
                    If rst104.Fields("estado").Value.ToString = "O" Then
                        frm_events.Button13.Enabled = True
                    End If
                End If
            End If
            frm_events.carga_cb1(rst104.Fields("cuenta_mst").Value.ToString)
            ' Any idioma other than "English" gets the Spanish caption. Both captions join the
            ' account and its name with " - ".
            If idioma = "English" Then
                frm_events.Text = "Attention Events - Customer :" & rst104.Fields("cuenta_mst").Value.ToString & " - " & rst104.Fields("nom_cuenta").Value.ToString
            Else
                frm_events.Text = "Atención de Eventos - Cliente :" & rst104.Fields("cuenta_mst").Value.ToString & " - " & rst104.Fields("nom_cuenta").Value.ToString
            End If
            If IsDBNull(rst104.Fields("com").Value) = False Then
                ' Null or empty com shows "0". Any other text, numeric or not, is shown unchanged:
                ' "3" shows "3" and "" shows "0".
                If (rst104.Fields("com").Value.ToString <> "") Or (Val(rst104.Fields("com").Value.ToString) > 0) Then
                    frm_events.Label46.Text = rst104.Fields("com").Value.ToString
                Else
                    frm_events.Label46.Text = "0"
                End If
            Else
                frm_events.Label46.Text = "0"
            End If
            ' VB's And evaluates both sides, but a null value gives "" from ToString, so the test
            ' simply fails. TextBox1 keeps its earlier text when comentario is null or empty, and
            ' stored text is trimmed.
            If IsDBNull(rst104.Fields("comentario").Value) = False And rst104.Fields("comentario").Value.ToString <> "" Then
                frm_events.TextBox1.Text = Trim(rst104.Fields("comentario").Value.ToString)
            End If
            ' Label56 has three cases. A null atencion_tmp builds a line from fecha_mon, hora_mon
            ' and this form's Label3. Non-empty text is shown as stored. An empty string uses the
            ' current time.
            If IsDBNull(rst104.Fields("atencion_tmp").Value) = True Then
                If idioma = "English" Then
                    frm_events.Label56.Text = fecha_mon & " - " & hora_mon & " - " & Label3.Text & " - Event Attention!!!"
                Else
                    frm_events.Label56.Text = fecha_mon & " - " & hora_mon & " - " & Label3.Text & " - Atención del Evento!!!"
                End If
            Else
                If rst104.Fields("atencion_tmp").Value.ToString <> "" Then
                    frm_events.Label56.Text = rst104.Fields("atencion_tmp").Value.ToString
                Else
                    If idioma = "English" Then
                        ' Converting to UTC and back yields the local current time, formatted as a
                        ' long time, followed by this form's Label3 text.
                        frm_events.Label56.Text = FormatDateTime(Now.ToUniversalTime.ToLocalTime, DateFormat.LongTime) & " - " & Label3.Text & " - Event Attention!!!"
                    Else
                        frm_events.Label56.Text = FormatDateTime(Now.ToUniversalTime.ToLocalTime, DateFormat.LongTime) & " - " & Label3.Text & " - Atención del Evento!!!"
                    End If
                End If
            End If
            ' Requery refreshes rst7 and returns the cursor to its first row. This matters because
            ' Find searches forward from the current row and would otherwise miss earlier
            ' accounts. When no row matches, Find leaves EOF true.
            rst7.Requery()
            rst7.Find("cuenta = '" & rst104.Fields("cuenta_mst").Value.ToString & "'")
            ' All remaining lookups sit inside this branch. An account missing from rst7 therefore
            ' leaves the address, phones, schedule, emergency numbers and cargo untouched.
            If rst7.EOF = False Then
                If IsDBNull(rst7.Fields("direccion").Value) = False Then
                    If rst7.Fields("direccion").Value.ToString <> "" Then
                        ' Like the other lookup labels, Label8 is only assigned for a non-empty
                        ' value and otherwise keeps whatever text it already had.
                        frm_events.Label8.Text = rst7.Fields("direccion").Value.ToString

                    End If
                End If
                If IsDBNull(rst7.Fields("ciudad").Value) = False Then
                    If rst7.Fields("ciudad").Value.ToString <> "" Then
                        frm_events.Label10.Text = rst7.Fields("ciudad").Value.ToString

                    End If
                End If
                If IsDBNull(rst7.Fields("nota").Value) = False Then
                    If rst7.Fields("nota").Value.ToString <> "" Then
                        frm_events.label45.Text = rst7.Fields("nota").Value.ToString
                        ' Button18 is enabled only when the account has a note, and it is not
                        ' disabled here otherwise.
                        frm_events.Button18.Enabled = True
                    End If
                End If
                If IsDBNull(rst7.Fields("clave_gen").Value) = False Then
                    If rst7.Fields("clave_gen").Value.ToString <> "" Then
                        frm_events.Label51.Text = rst7.Fields("clave_gen").Value.ToString
                    End If
                End If
                rst12.Requery()
                ' The filter narrows rst12 to this account and partition. Only the first matching
                ' row is read, and EOF is true when no row matches.
                rst12.Filter = "cuenta_mst = '" & rst104.Fields("cuenta_mst").Value.ToString & "' and num_part = '" & rst104.Fields("num_part").Value.ToString & "'"
                If rst12.EOF = False Then
                    If IsDBNull(rst12.Fields("telefono1").Value) = False Then
                        If rst12.Fields("telefono1").Value.ToString <> "" Then
                            frm_events.Label14.Text = rst12.Fields("telefono1").Value.ToString
                        End If
                    End If
                    If IsDBNull(rst12.Fields("telefono2").Value) = False Then
                        If rst12.Fields("telefono2").Value.ToString <> "" Then
                            frm_events.Label15.Text = rst12.Fields("telefono2").Value.ToString
                        End If
                    End If
                    If IsDBNull(rst12.Fields("telefono3").Value) = False Then
                        If rst12.Fields("telefono3").Value.ToString <> "" Then
                            frm_events.Label16.Text = rst12.Fields("telefono3").Value.ToString
                        End If
                    End If
                End If
                ' Clearing the filter restores the full row set for other users of rst12.
                rst12.Filter = ""

                Dim DiaSemana As Integer
                ' With Monday as the first day, Weekday returns 1 for Monday through 7 for Sunday.
                ' For example, a Wednesday gives 3, which selects the mie_ columns below.
                DiaSemana = Weekday(Now, FirstDayOfWeek.Monday)
                ' Label26 always shows today's date in long format, even when no schedule row
                ' exists.
                frm_events.Label26.Text = FormatDateTime(Now.ToUniversalTime.ToLocalTime, DateFormat.LongDate)
                rst10.Requery()
                ' Same account-and-partition filter as rst12. Only the first matching schedule row
                ' is used.
                rst10.Filter = "cuenta_mst = '" & rst104.Fields("cuenta_mst").Value.ToString & "' and num_part = '" & rst104.Fields("num_part").Value.ToString & "'"
                If rst10.EOF = False Then
                    ' activo1 is compared as text, so a boolean True (ToString "True") enables
                    ' slot 1. False, null or any other text skips it, and Label29 and Label30 stay
                    ' as they were.
                    If rst10.Fields("activo1").Value.ToString = "True" Then
                        ' Exactly one of these seven branches matches today. On a Wednesday (3),
                        ' mie_ap1 goes into Label29 and mie_ci1 into Label30.
                        If DiaSemana = 1 Then
                            If IsDBNull(rst10.Fields("lun_ap1").Value) = False Then
                                If rst10.Fields("lun_ap1").Value.ToString <> "" Then
                                    frm_events.Label29.Text = rst10.Fields("lun_ap1").Value.ToString
                                End If
                            End If
                            If IsDBNull(rst10.Fields("lun_ci1").Value) = False Then
                                If rst10.Fields("lun_ci1").Value.ToString <> "" Then
                                    frm_events.Label30.Text = rst10.Fields("lun_ci1").Value.ToString
                                End If
                            End If
                        End If
                        If DiaSemana = 2 Then
                            If IsDBNull(rst10.Fields("mar_ap1").Value) = False Then
                                If rst10.Fields("mar_ap1").Value.ToString <> "" Then
                                    frm_events.Label29.Text = rst10.Fields("mar_ap1").Value.ToString
                                End If
                            End If
                            If IsDBNull(rst10.Fields("mar_ci1").Value) = False Then
                                If rst10.Fields("mar_ci1").Value.ToString <> "" Then
                                    frm_events.Label30.Text = rst10.Fields("mar_ci1").Value.ToString
                                End If
                            End If
                        End If
                        If DiaSemana = 3 Then
                            If IsDBNull(rst10.Fields("mie_ap1").Value) = False Then
                                If rst10.Fields("mie_ap1").Value.ToString <> "" Then
                                    frm_events.Label29.Text = rst10.Fields("mie_ap1").Value.ToString
                                End If
                            End If
                            If IsDBNull(rst10.Fields("mie_ci1").Value) = False Then
                                If rst10.Fields("mie_ci1").Value.ToString <> "" Then
                                    frm_events.Label30.Text = rst10.Fields("mie_ci1").Value.ToString
                                End If
                            End If
                        End If
                        If DiaSemana = 4 Then
                            If IsDBNull(rst10.Fields("jue_ap1").Value) = False Then
                                If rst10.Fields("jue_ap1").Value.ToString <> "" Then
                                    frm_events.Label29.Text = rst10.Fields("jue_ap1").Value.ToString
                                End If
                            End If
                            If IsDBNull(rst10.Fields("jue_ci1").Value) = False Then
                                If rst10.Fields("jue_ci1").Value.ToString <> "" Then
                                    frm_events.Label30.Text = rst10.Fields("jue_ci1").Value.ToString
                                End If
                            End If
                        End If
                        If DiaSemana = 5 Then
                            If IsDBNull(rst10.Fields("vie_ap1").Value) = False Then
                                If rst10.Fields("vie_ap1").Value.ToString <> "" Then
                                    frm_events.Label29.Text = rst10.Fields("vie_ap1").Value.ToString
                                End If
                            End If
                            If IsDBNull(rst10.Fields("vie_ci1").Value) = False Then
                                If rst10.Fields("vie_ci1").Value.ToString <> "" Then
                                    frm_events.Label30.Text = rst10.Fields("vie_ci1").Value.ToString
                                End If
                            End If
                        End If
                        If DiaSemana = 6 Then
                            If IsDBNull(rst10.Fields("sab_ap1").Value) = False Then
                                If rst10.Fields("sab_ap1").Value.ToString <> "" Then
                                    frm_events.Label29.Text = rst10.Fields("sab_ap1").Value.ToString
                                End If
                            End If
                            If IsDBNull(rst10.Fields("sab_ci1").Value) = False Then
                                If rst10.Fields("sab_ci1").Value.ToString <> "" Then
                                    frm_events.Label30.Text = rst10.Fields("sab_ci1").Value.ToString
                                End If
                            End If
                        End If
                        If DiaSemana = 7 Then
                            If IsDBNull(rst10.Fields("dom_ap1").Value) = False Then
                                If rst10.Fields("dom_ap1").Value.ToString <> "" Then
                                    frm_events.Label29.Text = rst10.Fields("dom_ap1").Value.ToString
                                End If
                            End If
                            If IsDBNull(rst10.Fields("dom_ci1").Value) = False Then
                                If rst10.Fields("dom_ci1").Value.ToString <> "" Then
                                    frm_events.Label30.Text = rst10.Fields("dom_ci1").Value.ToString
                                End If
                            End If
                        End If
                    End If
                    ' Slot 2 follows the same weekday scheme, gated by activo2, and fills Label31
                    ' with the ap2 value and Label32 with the ci2 value.
                    If rst10.Fields("activo2").Value.ToString = "True" Then
                        If DiaSemana = 1 Then
                            If IsDBNull(rst10.Fields("lun_ap2").Value) = False Then
                                If rst10.Fields("lun_ap2").Value.ToString <> "" Then
                                    frm_events.Label31.Text = rst10.Fields("lun_ap2").Value.ToString
                                End If
                            End If
                            If IsDBNull(rst10.Fields("lun_ci2").Value) = False Then
                                If rst10.Fields("lun_ci2").Value.ToString <> "" Then
                                    frm_events.Label32.Text = rst10.Fields("lun_ci2").Value.ToString
                                End If
                            End If
                        End If
                        If DiaSemana = 2 Then
                            If IsDBNull(rst10.Fields("mar_ap2").Value) = False Then
                                If rst10.Fields("mar_ap2").Value.ToString <> "" Then
                                    frm_events.Label31.Text = rst10.Fields("mar_ap2").Value.ToString
                                End If
                            End If
                            If IsDBNull(rst10.Fields("mar_ci2").Value) = False Then
                                If rst10.Fields("mar_ci2").Value.ToString <> "" Then
                                    frm_events.Label32.Text = rst10.Fields("mar_ci2").Value.ToString
                                End If
                            End If
                        End If
                        If DiaSemana = 3 Then
                            If IsDBNull(rst10.Fields("mie_ap2").Value) = False Then
                                If rst10.Fields("mie_ap2").Value.ToString <> "" Then
                                    frm_events.Label31.Text = rst10.Fields("mie_ap2").Value.ToString
                                End If
                            End If
                            If IsDBNull(rst10.Fields("mie_ci2").Value) = False Then
                                If rst10.Fields("mie_ci2").Value.ToString <> "" Then
                                    frm_events.Label32.Text = rst10.Fields("mie_ci2").Value.ToString
                                End If
                            End If
                        End If
                        If DiaSemana = 4 Then
                            If IsDBNull(rst10.Fields("jue_ap2").Value) = False Then
                                If rst10.Fields("jue_ap2").Value.ToString <> "" Then
                                    frm_events.Label31.Text = rst10.Fields("jue_ap2").Value.ToString
                                End If
                            End If
                            If IsDBNull(rst10.Fields("jue_ci2").Value) = False Then
                                If rst10.Fields("jue_ci2").Value.ToString <> "" Then
                                    frm_events.Label32.Text = rst10.Fields("jue_ci2").Value.ToString
                                End If
                            End If
                        End If
                        If DiaSemana = 5 Then
                            If IsDBNull(rst10.Fields("vie_ap2").Value) = False Then
                                If rst10.Fields("vie_ap2").Value.ToString <> "" Then
                                    frm_events.Label31.Text = rst10.Fields("vie_ap2").Value.ToString
                                End If
                            End If
                            If IsDBNull(rst10.Fields("vie_ci2").Value) = False Then
                                If rst10.Fields("vie_ci2").Value.ToString <> "" Then
                                    frm_events.Label32.Text = rst10.Fields("vie_ci2").Value.ToString
                                End If
                            End If
                        End If
                        If DiaSemana = 6 Then
                            If IsDBNull(rst10.Fields("sab_ap2").Value) = False Then
                                If rst10.Fields("sab_ap2").Value.ToString <> "" Then
                                    frm_events.Label31.Text = rst10.Fields("sab_ap2").Value.ToString
                                End If
                            End If
                            If IsDBNull(rst10.Fields("sab_ci2").Value) = False Then
                                If rst10.Fields("sab_ci2").Value.ToString <> "" Then
                                    frm_events.Label32.Text = rst10.Fields("sab_ci2").Value.ToString
                                End If
                            End If
                        End If
                        If DiaSemana = 7 Then
                            If IsDBNull(rst10.Fields("dom_ap2").Value) = False Then
                                If rst10.Fields("dom_ap2").Value.ToString <> "" Then
                                    frm_events.Label31.Text = rst10.Fields("dom_ap2").Value.ToString
                                End If
                            End If
                            If IsDBNull(rst10.Fields("dom_ci2").Value) = False Then
                                If rst10.Fields("dom_ci2").Value.ToString <> "" Then
                                    frm_events.Label32.Text = rst10.Fields("dom_ci2").Value.ToString
                                End If
                            End If
                        End If
                    End If
                End If
                rst10.Filter = ""
                rst6.Requery()
                ' The city search uses Label10's text. That is the ciudad set above or, when
                ' ciudad was null or empty, whatever Label10 already held, so this step must come
                ' after the address block.
                rst6.Find("nombre = '" & frm_events.Label10.Text & "'")
                ' Only the first city row found is read: police, fire and hospital numbers 1 to 3
                ' fill Label33 to Label41 in that grouping.
                If rst6.EOF = False Then
                    If IsDBNull(rst6.Fields("telef_pol1").Value) = False Then
                        If rst6.Fields("telef_pol1").Value.ToString <> "" Then
                            frm_events.Label33.Text = rst6.Fields("telef_pol1").Value.ToString
                        End If
                    End If
                    If IsDBNull(rst6.Fields("telef_pol2").Value) = False Then
                        If rst6.Fields("telef_pol2").Value.ToString <> "" Then
                            frm_events.Label36.Text = rst6.Fields("telef_pol2").Value.ToString
                        End If
                    End If
                    If IsDBNull(rst6.Fields("telef_pol3").Value) = False Then
                        If rst6.Fields("telef_pol3").Value.ToString <> "" Then
                            frm_events.Label39.Text = rst6.Fields("telef_pol3").Value.ToString
                        End If
                    End If
                    If IsDBNull(rst6.Fields("telef_bomb1").Value) = False Then
                        If rst6.Fields("telef_bomb1").Value.ToString <> "" Then
                            frm_events.Label34.Text = rst6.Fields("telef_bomb1").Value.ToString
                        End If
                    End If
                    If IsDBNull(rst6.Fields("telef_bomb2").Value) = False Then
                        If rst6.Fields("telef_bomb2").Value.ToString <> "" Then
                            frm_events.Label37.Text = rst6.Fields("telef_bomb2").Value.ToString
                        End If
                    End If
                    If IsDBNull(rst6.Fields("telef_bomb3").Value) = False Then
                        If rst6.Fields("telef_bomb3").Value.ToString <> "" Then
                            frm_events.Label40.Text = rst6.Fields("telef_bomb3").Value.ToString
                        End If
                    End If
                    If IsDBNull(rst6.Fields("telef_hosp1").Value) = False Then
                        If rst6.Fields("telef_hosp1").Value.ToString <> "" Then
                            frm_events.Label35.Text = rst6.Fields("telef_hosp1").Value.ToString
                        End If
                    End If
                    If IsDBNull(rst6.Fields("telef_hosp2").Value) = False Then
                        If rst6.Fields("telef_hosp2").Value.ToString <> "" Then
                            frm_events.Label38.Text = rst6.Fields("telef_hosp2").Value.ToString
                        End If
                    End If
                    If IsDBNull(rst6.Fields("telef_hosp3").Value) = False Then
                        If rst6.Fields("telef_hosp3").Value.ToString <> "" Then
                            frm_events.Label41.Text = rst6.Fields("telef_hosp3").Value.ToString
                        End If
                    End If
                End If
                ' rst12 and rst10 were already cleared above. rst6 was only searched with Find, so
                ' these assignments just make sure no filter remains.
                rst12.Filter = ""
                rst10.Filter = ""
                rst6.Filter = ""
                ' The responsible-user lookup runs only for estado "O" or "C". For any other or
                ' empty estado, Label48 keeps its earlier text.
                If estad = "O" Or estad = "C" Then
                    Dim RsT As New ADODB.Recordset
                    ' Replace doubles every single quote so an apostrophe in the account or
                    ' partition stays inside the SQL string literal. The recordset is opened fresh
                    ' on dbs for each call and closed after the loop.
                    RsT.Open("select * from usuarios where cuenta_mst = '" & Replace(rst104.Fields("cuenta_mst").Value.ToString, "'", "''") & "' and num_part = '" & Replace(rst104.Fields("num_part").Value.ToString, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    Do While RsT.EOF = False
                        ' Val reads the leading number of the text, so a non-numeric or empty usr
                        ' becomes 0. For example, "12" gives 12 and "" gives 0.
                        Dim usr As Integer = CInt(Val(RsT.Fields("usr").Value.ToString))
                        ' Each row is compared with Valor_usr of the event description. Every
                        ' match with a role overwrites Label48, so the last such row in the
                        ' recordset wins.
                        If usr = Valor_usr(rst104.Fields("descripcion").Value.ToString) AndAlso (IsDBNull(RsT.Fields("cargo").Value) = False And RsT.Fields("cargo").Value.ToString <> "") Then
                            frm_events.Label48.Text = RsT.Fields("cargo").Value.ToString
                        End If
                        RsT.MoveNext()
                    Loop
                    ' Closing and releasing RsT frees the per-call query. The shared recordsets
                    ' stay open for the next event.
                    RsT.Close()
                    RsT = Nothing
                End If

            End If
        Catch ex As Exception
            ' Any exception stops the filling at that point: fields already set remain, and a
            ' filter assigned before the failure is not cleared by the resets above. The message
            ' is shown to the operator and the VB Err object is reset.
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

End Class
