' Keeps the monitoring form's event list in step with the temporales table. tipo_prio1 adds one
' ListView1 row per event, coloured by priority, and puts the event's indice in column 9.
' busca_indice finds rows by that column, and iguales uses it when an event is attended. iguales
' first logs every matching pending event through hist_dat, then deletes those events from the
' table and from the list, so the history is written before the rows are gone. recordatorios fills
' Frm_Recordatorios1 with the account's due reminders and sets frm_rec to say whether it has any
' text, and the remaining functions check or reshape short code strings.
Imports System.Runtime.InteropServices
Imports AxAXVLC
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports ADODB

Partial Public Class Frmmon
    Inherits Form

#Region "Funciones"
    ''' <summary>
    ''' Keeps the text before the first "(" and appends the integer found between the parentheses,
    ''' which drops leading zeros: "Zona(007)" gives pos1 = 5 and pos2 = 9, reads Mid(6, 3) = "007",
    ''' so nev = 7 and the result is "Zona7". Input with no "(" is returned unchanged.
    ''' </summary>
    Private Function Valor_usr(ByVal Scode As String) As String
        Dim pos1, pos2 As Integer
        Dim ns As String = ""
        Dim nev As Integer

        If InStr(Scode, "(") > 0 Then
            pos1 = InStr(Scode, "(")
            pos2 = InStr(Scode, ")")
            ' If ")" is missing, pos2 is 0 and the length is negative, so Mid throws. Non-numeric
            ' text between the parentheses makes CInt throw instead. No Try block here, so the
            ' exception goes back to the caller.
            nev = CInt(Mid(Scode, pos1 + 1, pos2 - (pos1 + 1)))

            ' When "(" is the first character the length is 0, so the prefix is empty and only the
            ' number is returned.
            ns = Mid(Scode, 1, pos1 - 1)
            ns += CStr(nev)
        Else
            Return Scode
        End If

        Return ns
    End Function

    ''' <summary>
    ''' Runs when an operator attends an event. It removes that event, then clears every pending
    ''' event that shares its account, partition number, code and type. Each cleared event is first
    ''' logged as automatically dispatched, stamped with hora_mon and operador_trn. Events with
    ''' priority below 9 are cleared as a group. A priority 9 event is cleared only when its indice
    ''' equals the one passed in.
    ''' </summary>
    Private Sub iguales(ByVal cuenta As String, ByVal nom_cuenta As String, ByVal particion As String, ByVal num_part As String, ByVal prioridad As Integer, ByVal codigo As String, ByVal tipo As String, ByVal indice As Double, ByVal evento_lv1 As Recordset)
        'se devuelve cuando escucha un alarma y elimina las otras con alarmas similares
        Dim item4 As ListViewItem

        ' The attended row is assumed to be the focused row of ListView1. Its record is removed
        ' from the caller's recordset, so evento_lv1 must already be positioned on that event.
        ListView1.Items.Remove(ListView1.FocusedItem)
        evento_lv1.Delete()

        Dim rs_temp = New Recordset
        Try
            ' Quotes in each value are doubled with Replace so they stay inside the SQL string
            ' literals. The dynamic, optimistic cursor allows rows to be deleted through this
            ' recordset later on.
            rs_temp.Open("select * from temporales where cuenta_mst = '" & Replace(cuenta, "'", "''") & "' and num_part = '" & Replace(num_part, "'", "''") & "' and codigo = '" & Replace(codigo, "'", "''") & "' and tipo = '" & Replace(tipo, "'", "''") & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            While Not rs_temp.EOF

                ' The field text is compared with a number, so VB converts it to a number and "10"
                ' counts as 10. Priority 0 also falls in this branch, and values above 9 match
                ' neither branch. Text that is not numeric throws, which ends up in the Catch
                ' below.
                If rs_temp.Fields("prioridad").Value.ToString() < 9 Then

                    hist_dat(rs_temp.Fields("cuenta_mst").Value.ToString(), rs_temp.Fields("num_part").Value.ToString(), rs_temp.Fields("codigo").Value.ToString(), rs_temp.Fields("tipo").Value.ToString(), _
rs_temp.Fields("prioridad").Value.ToString(), rs_temp.Fields("descripcion").Value.ToString(), rs_temp.Fields("nom_cuenta").Value.ToString(), rs_temp.Fields("particion").Value.ToString, _
CDate(rs_temp.Fields("hora").Value.ToString), CDate(rs_temp.Fields("fecha").Value.ToString), (hora_mon & " - " & operador_trn & " - " & "Despacho Automático del Sistema por Atención de Eventos"), rs_temp.Fields("receptor").Value.ToString(), rs_temp.Fields("linea").Value.ToString)

                ElseIf rs_temp.Fields("prioridad").Value.ToString() = 9 AndAlso indice = rs_temp.Fields("indice").Value Then

                    ' The hora and fecha strings go through CDate, which parses them with the
                    ' current culture's date format.
                    hist_dat(rs_temp.Fields("cuenta_mst").Value.ToString(), rs_temp.Fields("num_part").Value.ToString(), rs_temp.Fields("codigo").Value.ToString(), rs_temp.Fields("tipo").Value.ToString(), _
rs_temp.Fields("prioridad").Value.ToString(), rs_temp.Fields("descripcion").Value.ToString(), rs_temp.Fields("nom_cuenta").Value.ToString(), rs_temp.Fields("particion").Value.ToString, _
CDate(rs_temp.Fields("hora").Value.ToString), CDate(rs_temp.Fields("fecha").Value.ToString), (hora_mon & " - " & operador_trn & " - " & "Despacho Automático del Sistema por Atención de Eventos"), rs_temp.Fields("receptor").Value.ToString(), rs_temp.Fields("linea").Value.ToString)

                End If

                rs_temp.MoveNext()
            End While

            ' Requery runs the same query again and moves back to the first row. The delete pass
            ' therefore sees the same rows that the history pass just logged.
            rs_temp.Requery()

            While Not rs_temp.EOF

                ' This pass uses the same priority test as the logging pass, so only events that
                ' were written to history get deleted.
                If rs_temp.Fields("prioridad").Value.ToString() < 9 Then
                    'hay que eliminar en tiempo real
                    If ListView1.Items.Count > 0 Then
                        ' The row is searched for by its indice in column 9, and the Count check
                        ' skips the search when the list is empty. The table row is deleted even
                        ' if no list row is found.
                        item4 = busca_indice(rs_temp.Fields("indice").Value.ToString)
                        If item4 IsNot Nothing Then
                            ListView1.Items.Remove(item4)
                            item4 = Nothing
                        End If
                    End If
                    rs_temp.Delete()
                ElseIf rs_temp.Fields("prioridad").Value.ToString() = 9 Then
                    ' indice is a Double compared with the field's text, so the text is converted
                    ' to a number first, and "12" equals 12.
                    If indice = rs_temp.Fields("indice").Value.ToString Then
                        If ListView1.Items.Count > 0 Then
                            item4 = busca_indice(rs_temp.Fields("indice").Value.ToString)
                            If item4 IsNot Nothing Then
                                ListView1.Items.Remove(item4)
                                item4 = Nothing
                            End If
                        End If
                        rs_temp.Delete()
                    End If
                End If

                rs_temp.MoveNext()
            End While

            rs_temp.Close()
            rs_temp = Nothing

        Catch ex As Exception
            ' rs_temp is created before the Try block, so it is never Nothing here. It is closed
            ' only if ADO reports it as open.
            If rs_temp.State > 0 Then
                rs_temp.Close()
                rs_temp = Nothing
            End If
            MsgBox(ex.Message & " - Busca Iguales", MsgBoxStyle.Information)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Scans the rows in order and returns the first one whose column 9 text equals indice exactly,
    ''' or Nothing. Rows with ten or fewer columns are skipped, so short rows cannot cause an index
    ''' error.
    ''' </summary>
    Private Function busca_indice(ByVal indice As String) As ListViewItem
        For Each it As ListViewItem In ListView1.Items
            If it.SubItems.Count > 9 AndAlso it.SubItems(9).Text = indice Then Return it
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Stops any sound that My.Computer.Audio is playing.
    ''' </summary>
    Private Sub cierra_sonidos()
        My.Computer.Audio.Stop()
    End Sub

    ''' <summary>
    ''' Collects every reminder for the account whose start date is on or before the monitor date
    ''' fecha_mon, and appends each one to Frm_Recordatorios1's text box. It sets frm_rec to 1 when
    ''' some text was added and to 0 in every other case, closing the form when it ends up empty.
    ''' </summary>
    Private Sub recordatorios(ByVal cuenta As String, ByVal nom_cuenta As String)

        Dim rs_temp As Recordset = Nothing
        Try
            ' Existe is checked first. If it reports no recordatorio table, no query is run and
            ' frm_rec becomes 0.
            If Existe("recordatorio", "tellatra") = True Then
                rs_temp = New Recordset
                rs_temp.Open("select * from recordatorio where cuenta_mst = '" & Replace(cuenta, "'", "''") & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

                If Not rs_temp.EOF Then
                    Dim cad As String
                    Dim x As Date

                    ' The text box is cleared before appending, so reminders from an earlier
                    ' account do not carry over.
                    Frm_Recordatorios1.TextBox1.Text = ""

                    While Not rs_temp.EOF

                        ' The start date text is converted to a Date through VB's implicit
                        ' conversion, which uses the current culture.
                        x = rs_temp.Fields("fecha_ini").Value.ToString
                        ' fecha_mon must be in the form dd/MM/yyyy, otherwise ParseExact throws.
                        ' Only the start date is compared, and fecha_fin is only displayed. For
                        ' example, a reminder starting 01/03 is shown on 05/03.
                        If x <= Date.ParseExact(fecha_mon, "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture) Then
                            cad = "Fecha Inicio : " & rs_temp.Fields("fecha_ini").Value.ToString & "      -   Fecha Fin : " & rs_temp.Fields("fecha_fin").Value.ToString & vbCrLf & " Mensaje : " & rs_temp.Fields("mensaje").Value.ToString & vbCrLf & vbCrLf
                            With Frm_Recordatorios1
                                .Text = "Recordatorio " & nom_cuenta
                                .TextBox1.Text = .TextBox1.Text & cad
                            End With
                        End If

                        rs_temp.MoveNext()

                    End While

                    ' If rows exist but none has started yet, the box stays empty, so the form is
                    ' closed and frm_rec is set to 0.
                    If Frm_Recordatorios1.TextBox1.Text <> "" Then
                        frm_rec = 1
                    Else
                        frm_rec = 0
                        Frm_Recordatorios1.Close()
                    End If
                Else
                    frm_rec = 0
                End If

                rs_temp.Close()
                rs_temp = Nothing
            Else
                frm_rec = 0

            End If
        Catch ex As Exception
            If rs_temp IsNot Nothing AndAlso rs_temp.State > 0 Then
                rs_temp.Close()
                rs_temp = Nothing
            End If
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Returns True only for text 1 to 4 characters long that IsNumeric accepts. "0123" passes,
    ''' while "" and "12345" fail. Because IsNumeric is used, "-1" and "1.5" also pass.
    ''' </summary>
    Private Function val_est(ByVal num_est As String) As Boolean

        If Len(num_est) < 1 Or Len(num_est) > 4 Then
            Return False
        Else
            If IsNumeric(num_est) Then
                Return True
            Else
                Return False
            End If

        End If
    End Function

    ''' <summary>
    ''' Adds one ListView1 row for an event. Column 0 holds the priority, then the time, account,
    ''' account name, partition, partition number, code, type, description, indice, receptor and
    ''' line follow. A priority outside 0 to 9 matches no Case, so no row is added.
    ''' </summary>
    Private Sub tipo_prio1(ByVal hora As Date, ByVal cuenta_mst As String, ByVal nom_cuenta As String, ByVal particion As String, ByVal num_part As String, ByVal prioridad As Integer, ByVal codigo As String, ByVal tipo As String, ByVal descripcion As String, ByVal indice As Long, ByVal receptor As String, ByVal linea As String)
        Dim aux_color, Col_label As Color

        Try
            aux_color = Color.AliceBlue

            ' Each Case sets a text colour for priorities 1 to 9 on an AliceBlue background.
            ' Priority 0 gets a black background and no text colour is set.
            Select Case True
                Case prioridad = 1
                    Col_label = Color.Red

                    Dim myitem As ListViewItem
                    myitem = Me.ListView1.Items.Add(prioridad.ToString)
                    ' SubItems.Add places each value by call order, and the number passed is only
                    ' initial text that is then overwritten. That call order is what puts indice
                    ' at SubItems(9), where busca_indice looks for it.
                    myitem.SubItems.Add(1).Text = (Format(CDate(hora), "HH:mm:ss"))
                    myitem.SubItems.Add(2).Text = cuenta_mst
                    myitem.SubItems.Add(3).Text = nom_cuenta
                    myitem.SubItems.Add(4).Text = particion
                    myitem.SubItems.Add(5).Text = num_part
                    myitem.SubItems.Add(6).Text = codigo
                    myitem.SubItems.Add(7).Text = tipo
                    myitem.SubItems.Add(8).Text = descripcion
                    ' The indice written here is the key that busca_indice and iguales use to find
                    ' this row again.
                    myitem.SubItems.Add(9).Text = indice.ToString()
                    myitem.SubItems.Add(10).Text = receptor
                    myitem.SubItems.Add(11).Text = linea
                    myitem.ForeColor = Col_label
                    myitem.BackColor = aux_color
                    myitem = Nothing

                Case prioridad = 2
                    Col_label = Color.Green

                    Dim myitem2 As ListViewItem
                    myitem2 = Me.ListView1.Items.Add(prioridad.ToString)
                    myitem2.SubItems.Add(1).Text = (Format(CDate(hora), "HH:mm:ss"))
                    myitem2.SubItems.Add(2).Text = cuenta_mst
                    myitem2.SubItems.Add(3).Text = nom_cuenta
                    myitem2.SubItems.Add(4).Text = particion
                    myitem2.SubItems.Add(5).Text = num_part
                    myitem2.SubItems.Add(6).Text = codigo
                    myitem2.SubItems.Add(7).Text = tipo
                    myitem2.SubItems.Add(8).Text = descripcion
                    myitem2.SubItems.Add(9).Text = indice.ToString()
                    myitem2.SubItems.Add(10).Text = receptor
                    myitem2.SubItems.Add(11).Text = linea
                    myitem2.ForeColor = Col_label
                    myitem2.BackColor = aux_color
                    myitem2 = Nothing

                Case prioridad = 3
                    Col_label = Color.Orange

                    Dim myitem3 As ListViewItem
                    myitem3 = Me.ListView1.Items.Add(prioridad.ToString)
                    myitem3.SubItems.Add(1).Text = (Format(CDate(hora), "HH:mm:ss"))
                    myitem3.SubItems.Add(2).Text = cuenta_mst
                    myitem3.SubItems.Add(3).Text = nom_cuenta
                    myitem3.SubItems.Add(4).Text = particion
                    myitem3.SubItems.Add(5).Text = num_part
                    myitem3.SubItems.Add(6).Text = codigo
                    myitem3.SubItems.Add(7).Text = tipo
                    myitem3.SubItems.Add(8).Text = descripcion
                    myitem3.SubItems.Add(9).Text = indice.ToString()
                    myitem3.SubItems.Add(10).Text = receptor
                    myitem3.SubItems.Add(11).Text = linea
                    myitem3.ForeColor = Col_label
                    myitem3.BackColor = aux_color
                    myitem3 = Nothing

                Case prioridad = 4
                    Col_label = Color.Blue

                    Dim myitem4 As ListViewItem
                    myitem4 = Me.ListView1.Items.Add(prioridad.ToString)
                    myitem4.SubItems.Add(1).Text = (Format(CDate(hora), "HH:mm:ss"))
                    myitem4.SubItems.Add(2).Text = cuenta_mst
                    myitem4.SubItems.Add(3).Text = nom_cuenta
                    myitem4.SubItems.Add(4).Text = particion
                    myitem4.SubItems.Add(5).Text = num_part
                    myitem4.SubItems.Add(6).Text = codigo
                    myitem4.SubItems.Add(7).Text = tipo
                    myitem4.SubItems.Add(8).Text = descripcion
                    myitem4.SubItems.Add(9).Text = indice.ToString()
                    myitem4.SubItems.Add(10).Text = receptor
                    myitem4.SubItems.Add(11).Text = linea
                    myitem4.ForeColor = Col_label
                    myitem4.BackColor = aux_color
                    myitem4 = Nothing

                Case prioridad = 5
                    Col_label = Color.SlateBlue

                    Dim myitem5 As ListViewItem
                    myitem5 = Me.ListView1.Items.Add(prioridad.ToString)
                    myitem5.SubItems.Add(1).Text = (Format(CDate(hora), "HH:mm:ss"))
                    myitem5.SubItems.Add(2).Text = cuenta_mst
                    myitem5.SubItems.Add(3).Text = nom_cuenta
                    myitem5.SubItems.Add(4).Text = particion
                    myitem5.SubItems.Add(5).Text = num_part
                    myitem5.SubItems.Add(6).Text = codigo
                    myitem5.SubItems.Add(7).Text = tipo
                    myitem5.SubItems.Add(8).Text = descripcion
                    myitem5.SubItems.Add(9).Text = indice.ToString()
                    myitem5.SubItems.Add(10).Text = receptor
                    myitem5.SubItems.Add(11).Text = linea
                    myitem5.ForeColor = Col_label
                    myitem5.BackColor = aux_color
                    myitem5 = Nothing

                Case prioridad = 6
                    Col_label = Color.Violet

                    Dim myitem6 As ListViewItem
                    myitem6 = Me.ListView1.Items.Add(prioridad.ToString)
                    myitem6.SubItems.Add(1).Text = (Format(CDate(hora), "HH:mm:ss"))
                    myitem6.SubItems.Add(2).Text = cuenta_mst
                    myitem6.SubItems.Add(3).Text = nom_cuenta
                    myitem6.SubItems.Add(4).Text = particion
                    myitem6.SubItems.Add(5).Text = num_part
                    myitem6.SubItems.Add(6).Text = codigo
                    myitem6.SubItems.Add(7).Text = tipo
                    myitem6.SubItems.Add(8).Text = descripcion
                    myitem6.SubItems.Add(9).Text = indice.ToString()
                    myitem6.SubItems.Add(10).Text = receptor
                    myitem6.SubItems.Add(11).Text = linea
                    myitem6.ForeColor = Col_label
                    myitem6.BackColor = aux_color
                    myitem6 = Nothing

                Case prioridad = 7
                    Col_label = Color.OliveDrab

                    Dim myitem7 As ListViewItem
                    myitem7 = Me.ListView1.Items.Add(prioridad.ToString)
                    myitem7.SubItems.Add(1).Text = (Format(CDate(hora), "HH:mm:ss"))
                    myitem7.SubItems.Add(2).Text = cuenta_mst
                    myitem7.SubItems.Add(3).Text = nom_cuenta
                    myitem7.SubItems.Add(4).Text = particion
                    myitem7.SubItems.Add(5).Text = num_part
                    myitem7.SubItems.Add(6).Text = codigo
                    myitem7.SubItems.Add(7).Text = tipo
                    myitem7.SubItems.Add(8).Text = descripcion
                    myitem7.SubItems.Add(9).Text = indice.ToString()
                    myitem7.SubItems.Add(10).Text = receptor
                    myitem7.SubItems.Add(11).Text = linea
                    myitem7.ForeColor = Col_label
                    myitem7.BackColor = aux_color
                    myitem7 = Nothing

                Case prioridad = 8
                    Col_label = Color.Gold

                    Dim myitem8 As ListViewItem
                    myitem8 = Me.ListView1.Items.Add(prioridad.ToString)
                    myitem8.SubItems.Add(1).Text = (Format(CDate(hora), "HH:mm:ss"))
                    myitem8.SubItems.Add(2).Text = cuenta_mst
                    myitem8.SubItems.Add(3).Text = nom_cuenta
                    myitem8.SubItems.Add(4).Text = particion
                    myitem8.SubItems.Add(5).Text = num_part
                    myitem8.SubItems.Add(6).Text = codigo
                    myitem8.SubItems.Add(7).Text = tipo
                    myitem8.SubItems.Add(8).Text = descripcion
                    myitem8.SubItems.Add(9).Text = indice.ToString()
                    myitem8.SubItems.Add(10).Text = receptor
                    myitem8.SubItems.Add(11).Text = linea
                    myitem8.ForeColor = Col_label
                    myitem8.BackColor = aux_color
                    myitem8 = Nothing

                Case prioridad = 9
                    Col_label = Color.Gray

                    Dim myitem9 As ListViewItem
                    myitem9 = Me.ListView1.Items.Add(prioridad.ToString)
                    myitem9.SubItems.Add(1).Text = (Format(CDate(hora), "HH:mm:ss"))
                    myitem9.SubItems.Add(2).Text = cuenta_mst
                    myitem9.SubItems.Add(3).Text = nom_cuenta
                    myitem9.SubItems.Add(4).Text = particion
                    myitem9.SubItems.Add(5).Text = num_part
                    myitem9.SubItems.Add(6).Text = codigo
                    myitem9.SubItems.Add(7).Text = tipo
                    myitem9.SubItems.Add(8).Text = descripcion
                    myitem9.SubItems.Add(9).Text = indice.ToString()
                    myitem9.SubItems.Add(10).Text = receptor
                    myitem9.SubItems.Add(11).Text = linea
                    myitem9.ForeColor = Col_label
                    myitem9.BackColor = aux_color
                    myitem9 = Nothing

                Case prioridad = 0
                    aux_color = Color.Black

                    Dim myitem10 As ListViewItem
                    myitem10 = Me.ListView1.Items.Add(prioridad.ToString)
                    myitem10.SubItems.Add(1).Text = (Format(CDate(hora), "HH:mm:ss"))
                    myitem10.SubItems.Add(2).Text = cuenta_mst
                    myitem10.SubItems.Add(3).Text = nom_cuenta
                    myitem10.SubItems.Add(4).Text = particion
                    myitem10.SubItems.Add(5).Text = num_part
                    myitem10.SubItems.Add(6).Text = codigo
                    myitem10.SubItems.Add(7).Text = tipo
                    myitem10.SubItems.Add(8).Text = descripcion
                    myitem10.SubItems.Add(9).Text = indice.ToString()
                    myitem10.SubItems.Add(10).Text = receptor
                    myitem10.SubItems.Add(11).Text = linea
                    myitem10.BackColor = aux_color
                    myitem10 = Nothing

            End Select

        Catch ex As Exception
            ' Any failure, such as an hora value that CDate cannot convert, is shown in a message
            ' box tagged with this method's name. It is not passed on to the caller.
            MsgBox(ex.Message & " - Tipo Prio Eventos", MsgBoxStyle.Information)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when us_zn is all digits, fits in an Integer and equals bus_uszn. For
    ''' example, bus_uszn = 7 with us_zn = "007" passes the digit loop, TryParse gives 7, and the
    ''' result is True.
    ''' </summary>
    Private Function us_zn1(ByVal bus_uszn As Integer, ByVal us_zn As String) As Boolean
        Dim nev, i As Integer
        Dim nd As Integer
        Dim suu As String
        suu = us_zn

        ' Every character must be numeric on its own, so signs and decimal points are rejected. An
        ' empty string, or more digits than an Integer holds such as "9999999999", returns False.
        nd = Len(suu)
        For i = 1 To nd
            If Not IsNumeric(Mid(suu, i, 1)) Then
                Return False
            End If
        Next
        If Not Integer.TryParse(suu, nev) Then Return False
        ' The string is compared with an Integer, so VB converts it to a number and leading zeros
        ' do not matter.
        If us_zn = bus_uszn Then

            Return True

        End If

        Return False
    End Function

#End Region

End Class
