' Handles part of the monitoring form's work when an event is attended. iguales removes the
' focused event, then archives through hist_dat_id the pending rows in temporales with the same
' account, partition, code and type whose description carries the same number, which Valor_usr
' extracts from the last parentheses. Each archived row is deleted by its indice, and its list
' item, found by busca_indice, leaves ListView1. Other routines set the caption from the
' registration row in rst18, gather an account's reminders for fecha_mon into Frm_Recordatorios1
' and flag them in frm_rec, stop sound, and check a short numeric string.
Imports ADODB

Partial Public Class Frmmon
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a number from the digits after the last "(" in Scode, leaving out its final
    ''' character. Example: "Zona (12)" has its "(" at 6 and length 9, so Mid takes "(12" and the
    ''' result is 12. With no "(" the result is 0.
    ''' </summary>
    Private Function Valor_usr(ByVal Scode As String) As Integer
        Dim Lazo As Integer
        Dim Temporal As String
        Dim posdoble As Integer
        Dim sal_val As String = "0"

        Try
            If InStr(Scode, "(") > 0 Then    'si tiene el caracter f que so el segmento abgn no tiene abertura
                posdoble = InStr(Scode, "(")
                'Este lazo busca la posicion de la ulitmo ( que indica la secuencia
                While InStr(posdoble + 1, Scode, "(") > 0
                    ' With two or more "(", posdoble ends one past the last one. With a single "("
                    ' it stays on it, which adds no digit. Example: "A (1) B (34)" moves posdoble
                    ' from 3 to 9 and then 10, and Mid(…, 10, 2) gives "34".
                    posdoble = InStr(posdoble + 1, Scode, "(")
                    posdoble += 1
                End While
                'Aqui obtengo la secuencia y la almaceno en sal_Val
                'si la secuencia tiene el caracter f que es exclusivo de aberturas tomo unicamente la secuencia
                Temporal = Mid(Scode, posdoble, Len(Scode) - posdoble)
                Lazo = 0
                sal_val = ""
                ' Only digit characters are kept, so "(1a2" yields 12, and digits from earlier
                ' groups never count.
                For Lazo = 1 To Len(Temporal)
                    If IsNumeric(Mid(Temporal, Lazo, 1)) Then
                        sal_val &= Mid(Temporal, Lazo, 1)
                    End If
                Next
                Return CInt(sal_val)
            Else
                Return CInt(sal_val)
            End If
        Catch ex As Exception
            ' A run of digits too large for Integer also makes CInt fail and ends here as 0.
            Err.Clear()
            ' No digits in the last group leave sal_val empty, which reads as 0.
            sal_val = "0"
            Return CInt(sal_val)
        Finally
            Valor_usr = CInt(sal_val)
        End Try
    End Function

    ''' <summary>
    ''' Removes the focused list item and the current row of evento_lv1, then archives and deletes
    ''' the temporales rows matching cuenta, num_part, codigo and tipo whose descripcion gives the
    ''' same Valor_usr number. All matching rows below priority 9 go, a priority 9 row goes only
    ''' when its indice equals indice, and higher priorities stay.
    ''' </summary>
    Private Sub iguales(ByVal cuenta As String, ByVal nom_cuenta As String, ByVal particion As String, ByVal num_part As String, ByVal prioridad As Integer, ByVal codigo As String, ByVal tipo As String, ByVal descripcion As String, ByVal indice As Double, ByVal evento_lv1 As Recordset)
        ' Both removals happen before the query, so the attended event is gone even if the search
        ' below fails.
        ListView1.Items.Remove(ListView1.FocusedItem)
        evento_lv1.Delete()

        Dim lvitems As ListViewItem
        Dim rst2 As New Recordset
        Dim txt_usuario As String = ""

        If idioma = "English" Then
            txt_usuario = "Automatic System Dispatch by Event Response"
        Else
            txt_usuario = "Despacho Automático del Sistema por Atención de Eventos"
        End If

        Try
            ' Both sides go through Valor_usr, so a description without parentheses gives 0 and
            ' matches every other such row.
            Dim usr As Integer = Valor_usr(descripcion)
            Dim cmd As New Command
            cmd.ActiveConnection = dbs
            cmd.CommandText = "select * from temporales where cuenta_mst = ? and num_part = ? and codigo = ? and tipo = ?"
            ' Null arguments become empty strings through If(x, ""), so no parameter is given a
            ' null value.
            cmd.Parameters.Append(cmd.CreateParameter("cuenta_mst", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, 255, If(cuenta, "")))
            cmd.Parameters.Append(cmd.CreateParameter("num_part", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, 255, If(num_part, "")))
            cmd.Parameters.Append(cmd.CreateParameter("codigo", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, 255, If(codigo, "")))
            cmd.Parameters.Append(cmd.CreateParameter("tipo", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, 255, If(tipo, "")))
            rst2.Open(cmd, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, -1)
            Do While Not rst2.EOF
                If usr = Valor_usr(rst2.Fields("descripcion").Value.ToString) Then
                    ' paso is read before archiving, so the delete and the list lookup use this
                    ' row's own indice.
                    Dim paso As Integer = Val(rst2.Fields("indice").Value.ToString)
                    If CDbl(rst2.Fields("prioridad").Value.ToString) < 9 Then
                        ' The history note joins hora_mon, operador_trn and the language text
                        ' chosen above. If hora or fecha fails to parse as a date, the loop stops
                        ' and the catch shows the error.
                        hist_dat_id(rst2.Fields("cuenta_mst").Value.ToString, rst2.Fields("num_part").Value.ToString, rst2.Fields("codigo").Value.ToString, rst2.Fields("tipo").Value.ToString, rst2.Fields("prioridad").Value.ToString, rst2.Fields("descripcion").Value.ToString, rst2.Fields("nom_cuenta").Value.ToString, rst2.Fields("particion").Value.ToString, Date.Parse(rst2.Fields("hora").Value.ToString), Date.Parse(rst2.Fields("fecha").Value.ToString), hora_mon + " - " + operador_trn + " - " + txt_usuario, rst2.Fields("receptor").Value.ToString, rst2.Fields("linea").Value.ToString, "")
                        dbs.Execute("delete from temporales where indice = " & paso)
                        If ListView1.Items.Count > 0 Then
                            lvitems = New ListViewItem
                            ' The list item is looked up by the indice in its tenth column, so
                            ' only the item of that row is removed.
                            lvitems = busca_indice(paso.ToString)
                            If lvitems IsNot Nothing Then
                                ListView1.Items.Remove(lvitems)
                                lvitems = Nothing
                            End If
                        End If
                    Else
                        ' A priority 9 row is archived only if it is the event passed in as
                        ' indice, so other priority 9 rows of the group stay pending.
                        If CDbl(rst2.Fields("prioridad").Value.ToString) = 9 Then
                            If indice = rst2.Fields("indice").Value Then
                                hist_dat_id(rst2.Fields("cuenta_mst").Value.ToString, rst2.Fields("num_part").Value.ToString, rst2.Fields("codigo").Value.ToString, rst2.Fields("tipo").Value.ToString, rst2.Fields("prioridad").Value.ToString, rst2.Fields("descripcion").Value.ToString, rst2.Fields("nom_cuenta").Value.ToString, rst2.Fields("particion").Value.ToString, Date.Parse(rst2.Fields("hora").Value.ToString), Date.Parse(rst2.Fields("fecha").Value.ToString), hora_mon + " - " + operador_trn + " - " + txt_usuario, rst2.Fields("receptor").Value.ToString, rst2.Fields("linea").Value.ToString, "")
                                dbs.Execute("delete from temporales where indice = " & paso)
                                If ListView1.Items.Count > 0 Then
                                    lvitems = New ListViewItem
                                    lvitems = busca_indice(paso.ToString)
                                    If lvitems IsNot Nothing Then
                                        ListView1.Items.Remove(lvitems)
                                        lvitems = Nothing
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                rst2.MoveNext()
            Loop

            rst2.Close()
            rst2 = Nothing
        Catch ex As Exception
            ' An opened recordset is closed before the error is shown with the " - Busca Iguales"
            ' tag, and rows archived so far stay archived.
            If rst2.State > 0 Then
                rst2.Close()
                rst2 = Nothing
            End If
            MsgBox(ex.Message + " - Busca Iguales", MsgBoxStyle.Information)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Scans ListView1 in order and returns the first item whose tenth column equals indice, or
    ''' Nothing. Items with fewer than ten subitems are skipped instead of throwing.
    ''' </summary>
    Private Function busca_indice(ByVal indice As String) As ListViewItem
        For Each it As ListViewItem In ListView1.Items
            If it.SubItems.Count > 9 AndAlso it.SubItems(9).Text = indice Then Return it
        Next
        Return Nothing
    End Function

    Private Sub cierra_sonidos()
        ' Stops whatever sound My.Computer.Audio is playing.
        My.Computer.Audio.Stop()
    End Sub
    ''' <summary>
    ''' Sets the caption from the first row of rst18 after a Requery. Without a serie, estado False
    ''' shows a demo-expired message and estado True shows the days left from tiempo. With a serie,
    ''' estado True shows empresa and stores it in nm_empresa, while estado False shows a locked
    ''' notice. Errors are swallowed and leave the caption as it was.
    ''' </summary>
    Private Sub registro()
        Try
            rst18.Requery()
            If Not rst18.EOF Then
                rst18.MoveFirst()
                If IsDBNull(rst18.Fields("serie").Value) Then
                    If rst18.Fields("estado").Value = False Then
                        If idioma = "English" Then
                            MsgBox("Time of Use Demo Mode to Expired...!!!" + vbCrLf + "Contact info@soporte.example" + "For Delivery Code Registration", MsgBoxStyle.Exclamation)
                        Else
                            MsgBox("El Tiempo de Uso en modo Demo a expirado...!!!" + vbCrLf + "Comuníquese con info@soporte.example" + "Para la entrega del código de Registro", MsgBoxStyle.Exclamation)
                        End If
                    Else
                        If idioma = "English" Then
                            ' Val reads the leading number of tiempo, so an empty or non-numeric
                            ' value shows 0 days.
                            Me.Text = caption_mdi + "  - Remaining " & Val(rst18.Fields("tiempo").Value.ToString) & " Days in Demo Mode"
                        Else
                            Me.Text = caption_mdi + "  - Le quedan " & Val(rst18.Fields("tiempo").Value.ToString) & " días en modo DEMO"
                        End If
                    End If
                Else
                    ' The text converts to Boolean only when it reads as True, False or a number.
                    ' Anything else throws and is swallowed below.
                    Dim valor As Boolean = rst18.Fields("estado").Value.ToString
                    If valor = True Then
                        Me.Text = caption_mdi + " - " + rst18.Fields("empresa").Value.ToString
                        nm_empresa = rst18.Fields("empresa").Value.ToString
                    Else
                        If rst18.Fields("estado").Value = False Then
                            If idioma = "English" Then
                                Me.Text = caption_mdi + "THIS IS AN ILLEGAL COPY OF TELLATRA - Contact: info@soporte.example - Register Locked"
                            Else
                                Me.Text = caption_mdi + "ESTA ES UNA COPIA ILEGAL DE TELLATRA - COMUNIQUESE A: registro@soporte.example - Registro Bloqueado"
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Lists in Frm_Recordatorios1, titled with nom_cuenta, each reminder of cuenta whose date
    ''' range contains fecha_mon. It sets frm_rec to 1 when any was listed, otherwise sets it to 0
    ''' and closes that form.
    ''' </summary>
    Private Sub recordatorios(ByVal cuenta As String, ByVal nom_cuenta As String)
        Dim registros As Recordset = Nothing
        Try
            ' Without the recordatorio table in tellatra, no query runs and frm_rec is 0.
            If Existe("recordatorio", "tellatra") = True Then
                registros = New Recordset
                Dim cmd As New Command
                cmd.ActiveConnection = dbs
                cmd.CommandText = "select * from recordatorio where cuenta_mst = ?"
                cmd.Parameters.Append(cmd.CreateParameter("cuenta_mst", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, 255, If(cuenta, "")))
                registros.Open(cmd, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, -1)
                If Not registros.EOF Then
                    ' Cleared once per account, so every reminder of today is listed and none of an
                    ' earlier account's stays.
                    Frm_Recordatorios1.TextBox1.Text = ""
                    Do While Not registros.EOF
                        ' A reminder is for today when fecha_mon lies from its start to its end date.
                        If CDate(registros.Fields("fecha_ini").Value.ToString) <= Date.ParseExact(fecha_mon, "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture) And CDate(registros.Fields("fecha_fin").Value.ToString) >= Date.ParseExact(fecha_mon, "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture) Then
                            Dim tx_mensaje As String = "Fecha Inicio : " & registros.Fields("fecha_ini").Value.ToString & "      -   Fecha Fin : " & registros.Fields("fecha_fin").Value.ToString & vbCrLf & " Mensaje : " & registros.Fields("mensaje").Value.ToString & vbCrLf + vbCrLf
                            Frm_Recordatorios1.Text = "Recordatorio " + nom_cuenta
                            Frm_Recordatorios1.TextBox1.Text = Frm_Recordatorios1.TextBox1.Text + tx_mensaje
                        End If
                        registros.MoveNext()
                    Loop
                    ' The box was cleared before the loop, so text here means at least one
                    ' reminder of this account matched.
                    If Frm_Recordatorios1.TextBox1.Text <> "" Then
                        frm_rec = 1   'Indica que se detecto un recordatorio
                    Else
                        frm_rec = 0
                        Frm_Recordatorios1.Close()
                    End If
                Else
                    ' With no reminders for the account, the box and the form are left untouched.
                    frm_rec = 0
                End If
                registros.Close()
                registros = Nothing
            Else
                frm_rec = 0
            End If
        Catch ex As Exception
            If registros IsNot Nothing AndAlso registros.State > 0 Then
                registros.Close()
                registros = Nothing
            End If
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' True only for one to four characters that IsNumeric accepts, such as "7" or "0123". "" and
    ''' "12345" fail on length, "12a" fails IsNumeric, and forms such as "-12" pass.
    ''' </summary>
    Private Function val_est(ByVal num_est As String) As Boolean
        If Len(num_est) < 1 Or Len(num_est) > 4 Then
            Return False
        ElseIf IsNumeric(num_est) Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
