' Keeps the monitoring form's live event list (ListView1) in step with the `temporales` table of
' pending alarm events. `tipo_prio1` appends one colour-coded row per received event.
' `elim_lv1_tmp` later removes list rows whose `indice` is no longer in `temporales`. `elim_tmp`
' first copies matching pending rows into history through `reg_lv1_tmp` and `hist_dat_id`, and
' only then deletes them. `elim_lv1` and `inicia_elim_lv` form a background thread chain that
' repeats roughly every two seconds. The code shares the connection `dbs`, the recordset `rst12`,
' `hora_mon`, `operador_trn`, `bloq_lv` and `thread_elimina_lv`, and `elim_lv1_tmp` relies on the
' column order written by `tipo_prio1`.
Imports ADODB
Imports System.Threading

Partial Public Class Frmmon
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one list row for an event. The item text is the priority, followed by eleven subitems
    ''' in a fixed order: time, account, account name, partition, partition number, code, type,
    ''' description, indice, receptor and line. Counting the item text as subitem 0, indice lands at
    ''' subitem 9, which is the position `elim_lv1_tmp` reads, so the columns must not be reordered.
    ''' </summary>
    Private Sub tipo_prio1(ByVal hora As Date, ByVal cuenta_mst As String, ByVal nom_cuenta As String, ByVal particion As String, ByVal num_part As String, _
                          ByVal prioridad As Integer, ByVal codigo As String, ByVal tipo As String, ByVal descripcion As String, ByVal indice As Long, receptor As String, linea As String)
        'agregacion en tiempo real de la cadena recibida del panel
        Try
            Dim LListitem As ListViewItem
            ' Every row gets an AliceBlue background and a foreground chosen by priority, except
            ' priority 0, which swaps to a black background instead.
            Dim colorFondo As New Color, bColor As New Color
            colorFondo = System.Drawing.Color.AliceBlue
            ' A priority outside 0 to 9 matches no case, so no row is added and no error is
            ' raised.
            Select Case prioridad
                Case 1
                    '  rojo
                    bColor = System.Drawing.Color.Red
                    LListitem = ListView1.Items.Add(prioridad.ToString)
                    With LListitem
                        ' Each `SubItems.Add` creates the subitem with placeholder text, which the
                        ' `.Text` assignment overwrites at once, so the numbers "1" to "11" never
                        ' show.
                        .SubItems.Add("1").Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add("2").Text = cuenta_mst
                        .SubItems.Add("3").Text = nom_cuenta
                        .SubItems.Add("4").Text = particion
                        .SubItems.Add("5").Text = num_part
                        .SubItems.Add("6").Text = codigo
                        .SubItems.Add("7").Text = tipo
                        .SubItems.Add("8").Text = descripcion
                        .SubItems.Add("9").Text = indice.ToString
                        .SubItems.Add("10").Text = receptor
                        .SubItems.Add("11").Text = linea
                        .ForeColor = bColor
                        .BackColor = colorFondo
                    End With

                Case 2
                    ' Verde
                    bColor = System.Drawing.Color.Green
                    LListitem = ListView1.Items.Add(prioridad.ToString)
                    With LListitem
                        .SubItems.Add("1").Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add("2").Text = cuenta_mst
                        .SubItems.Add("3").Text = nom_cuenta
                        .SubItems.Add("4").Text = particion
                        .SubItems.Add("5").Text = num_part
                        .SubItems.Add("6").Text = codigo
                        .SubItems.Add("7").Text = tipo
                        .SubItems.Add("8").Text = descripcion
                        .SubItems.Add("9").Text = indice.ToString
                        .SubItems.Add("10").Text = receptor
                        .SubItems.Add("11").Text = linea
                        .ForeColor = bColor
                        .BackColor = colorFondo
                    End With
                Case 3
                    '  color naranja
                    bColor = System.Drawing.Color.Orange
                    LListitem = ListView1.Items.Add(prioridad.ToString)
                    With LListitem
                        .SubItems.Add("1").Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add("2").Text = cuenta_mst
                        .SubItems.Add("3").Text = nom_cuenta
                        .SubItems.Add("4").Text = particion
                        .SubItems.Add("5").Text = num_part
                        .SubItems.Add("6").Text = codigo
                        .SubItems.Add("7").Text = tipo
                        .SubItems.Add("8").Text = descripcion
                        .SubItems.Add("9").Text = indice.ToString
                        .SubItems.Add("10").Text = receptor
                        .SubItems.Add("11").Text = linea
                        .ForeColor = bColor
                        .BackColor = colorFondo
                    End With
                Case 4
                    ' color azul
                    bColor = System.Drawing.Color.Blue
                    LListitem = ListView1.Items.Add(prioridad.ToString)
                    With LListitem
                        .SubItems.Add("1").Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add("2").Text = cuenta_mst
                        .SubItems.Add("3").Text = nom_cuenta
                        .SubItems.Add("4").Text = particion
                        .SubItems.Add("5").Text = num_part
                        .SubItems.Add("6").Text = codigo
                        .SubItems.Add("7").Text = tipo
                        .SubItems.Add("8").Text = descripcion
                        .SubItems.Add("9").Text = indice.ToString
                        .SubItems.Add("10").Text = receptor
                        .SubItems.Add("11").Text = linea
                        .ForeColor = bColor
                        .BackColor = colorFondo
                    End With
                Case 5
                    ' color pizarra
                    bColor = System.Drawing.Color.SlateBlue
                    LListitem = ListView1.Items.Add(prioridad.ToString)
                    With LListitem
                        .SubItems.Add("1").Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add("2").Text = cuenta_mst
                        .SubItems.Add("3").Text = nom_cuenta
                        .SubItems.Add("4").Text = particion
                        .SubItems.Add("5").Text = num_part
                        .SubItems.Add("6").Text = codigo
                        .SubItems.Add("7").Text = tipo
                        .SubItems.Add("8").Text = descripcion
                        .SubItems.Add("9").Text = indice.ToString
                        .SubItems.Add("10").Text = receptor
                        .SubItems.Add("11").Text = linea
                        .ForeColor = bColor
                        .BackColor = colorFondo
                    End With
                Case 6
                    'color violeta
                    bColor = System.Drawing.Color.Violet
                    LListitem = ListView1.Items.Add(prioridad.ToString)
                    With LListitem
                        .SubItems.Add("1").Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add("2").Text = cuenta_mst
                        .SubItems.Add("3").Text = nom_cuenta
                        .SubItems.Add("4").Text = particion
                        .SubItems.Add("5").Text = num_part
                        .SubItems.Add("6").Text = codigo
                        .SubItems.Add("7").Text = tipo
                        .SubItems.Add("8").Text = descripcion
                        .SubItems.Add("9").Text = indice.ToString
                        .SubItems.Add("10").Text = receptor
                        .SubItems.Add("11").Text = linea
                        .ForeColor = bColor
                        .BackColor = colorFondo
                    End With
                Case 7
                    'color oliva
                    bColor = System.Drawing.Color.OliveDrab
                    LListitem = ListView1.Items.Add(prioridad.ToString)
                    With LListitem
                        .SubItems.Add("1").Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add("2").Text = cuenta_mst
                        .SubItems.Add("3").Text = nom_cuenta
                        .SubItems.Add("4").Text = particion
                        .SubItems.Add("5").Text = num_part
                        .SubItems.Add("6").Text = codigo
                        .SubItems.Add("7").Text = tipo
                        .SubItems.Add("8").Text = descripcion
                        .SubItems.Add("9").Text = indice.ToString
                        .SubItems.Add("10").Text = receptor
                        .SubItems.Add("11").Text = linea
                        .ForeColor = bColor
                        .BackColor = colorFondo
                    End With
                Case 8
                    'color oro
                    bColor = System.Drawing.Color.Gold
                    LListitem = ListView1.Items.Add(prioridad.ToString)
                    With LListitem
                        .SubItems.Add("1").Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add("2").Text = cuenta_mst
                        .SubItems.Add("3").Text = nom_cuenta
                        .SubItems.Add("4").Text = particion
                        .SubItems.Add("5").Text = num_part
                        .SubItems.Add("6").Text = codigo
                        .SubItems.Add("7").Text = tipo
                        .SubItems.Add("8").Text = descripcion
                        .SubItems.Add("9").Text = indice.ToString
                        .SubItems.Add("10").Text = receptor
                        .SubItems.Add("11").Text = linea
                        .ForeColor = bColor
                        .BackColor = colorFondo
                    End With

                Case 9
                    'color gris
                    bColor = System.Drawing.Color.Gray
                    LListitem = ListView1.Items.Add(prioridad.ToString)
                    With LListitem
                        .SubItems.Add("1").Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add("2").Text = cuenta_mst
                        .SubItems.Add("3").Text = nom_cuenta
                        .SubItems.Add("4").Text = particion
                        .SubItems.Add("5").Text = num_part
                        .SubItems.Add("6").Text = codigo
                        .SubItems.Add("7").Text = tipo
                        .SubItems.Add("8").Text = descripcion
                        .SubItems.Add("9").Text = indice.ToString
                        .SubItems.Add("10").Text = receptor
                        .SubItems.Add("11").Text = linea
                        .ForeColor = bColor
                        .BackColor = colorFondo
                    End With

                ' Priority 0 sets only `BackColor`, so the row keeps the list's default foreground
                ' colour on black.
                Case 0
                    'color negro
                    colorFondo = System.Drawing.Color.Black
                    LListitem = ListView1.Items.Add(prioridad.ToString)
                    With LListitem
                        .SubItems.Add("1").Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add("2").Text = cuenta_mst
                        .SubItems.Add("3").Text = nom_cuenta
                        .SubItems.Add("4").Text = particion
                        .SubItems.Add("5").Text = num_part
                        .SubItems.Add("6").Text = codigo
                        .SubItems.Add("7").Text = tipo
                        .SubItems.Add("8").Text = descripcion
                        .SubItems.Add("9").Text = indice.ToString
                        .SubItems.Add("10").Text = receptor
                        .SubItems.Add("11").Text = linea
                        .BackColor = colorFondo
                    End With


            End Select
        Catch ex As Exception
            ' Any failure while adding the row is shown to the operator and then dropped; the
            ' event is not retried.
            MsgBox(ex.Message + " - Tipo Prio Eventos", MsgBoxStyle.Information)
            Err.Clear()

        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when `us_zn` is made up solely of digits and parses to the same integer as
    ''' `bus_uszn`. For example, "012" against 12 gives True, "12A" gives False, and an empty string
    ''' skips the loop but fails `TryParse`, so it gives False.
    ''' </summary>
    Private Function us_zn1(ByVal bus_uszn As Integer, ByVal us_zn As String) As Boolean
        'verifica que sea un us_zn por si la alarma trae atrasada el codigo de prioridad == 1
        Dim i, j As Integer
        Dim tmp As Integer
        Dim cad As String

        ' `cad` holds the length as text and is converted back to a number for the loop bound.
        cad = Len(us_zn)
        For i = 1 To cad
            ' A sign or decimal point is not numeric on its own, so inputs such as "-5" are
            ' rejected here.
            If Not IsNumeric(Mid(us_zn, i, 1)) Then
                Return False    'es posible que sea un activar o desactivar es decir un usuario
            End If
        Next
        ' An all-digit string too large for Integer, such as "99999999999", passes the loop but
        ' fails here, so the result is False rather than an overflow.
        If Not Integer.TryParse(us_zn, tmp) Then
            Return False
        End If
        If tmp = bus_uszn Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' prioridad, nom_cuenta and particion are not read here. The history copy looks up rows by
    ''' account, partition and code.
    ''' </summary>
    Friend Sub elim_tmp(ByVal cuenta_mst As String, ByVal num_part As String, ByVal prioridad As Integer, ByVal nom_cuenta As String, _
                        ByVal particion As String, ByVal codigo1 As String, ByVal codigo2 As String)
        'elimina de la tabla los codigos de alarmas tmp
        Try
            ' History is written before the delete. `reg_lv1_tmp` rethrows its errors, so a failed
            ' history copy lands in the Catch below and the delete never runs.
            reg_lv1_tmp(cuenta_mst, num_part, particion, nom_cuenta, codigo1, codigo2) 'registra en histotico los eventos pendientes que se van a eliminar
            Dim cmd_elim As New ADODB.Command
            cmd_elim.ActiveConnection = dbs
            ' AND binds tighter than OR, so this removes rows matching either (account, partition,
            ' codigo1) or (account, partition, codigo2).
            cmd_elim.CommandText = "delete from temporales where cuenta_mst = ? and num_part = ? and codigo = ? or " & _
                        "cuenta_mst = ? and num_part = ? and codigo = ?"
            ' Parameters are positional, so the array order must match the order of the `?`
            ' markers. Appending `""` turns a Nothing argument into an empty string.
            For Each valor As String In New String() {cuenta_mst & "", num_part & "", codigo1 & "", cuenta_mst & "", num_part & "", codigo2 & ""}
                ' The declared size is kept at least 1 so that an empty value still gets a valid
                ' varchar size.
                cmd_elim.Parameters.Append(cmd_elim.CreateParameter("", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, Math.Max(Len(valor), 1), valor))
            Next
            cmd_elim.Execute()

        Catch ex As Exception
            MsgBox(ex.Message & " - Elim_Tmp")
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Copies each `temporales` row for the account, partition and codigo1, then for codigo2 when
    ''' one is given, into history via `hist_dat_id`, stamped with `hora_mon` and `operador_trn`.
    ''' The `particion` and `nom_cuenta` arguments are not used; those values come from each row.
    ''' Errors are not swallowed but passed back to the caller.
    ''' </summary>
    Sub reg_lv1_tmp(ByVal cuenta_mst As String, ByVal num_part As String, ByVal particion As String, ByVal nom_cuenta As String, _
                   ByVal codigo1 As String, ByVal codigo2 As String)
        'registrar los eventos pendientes en la tabla temporales cuando se cambia o corrige una cuenta
        Dim rs_uszn As New ADODB.Recordset
        Dim cmd_uszn As New ADODB.Command
        'para el codigo 1
        On Error GoTo sali
        cmd_uszn.ActiveConnection = dbs
        cmd_uszn.CommandText = "select * from temporales where cuenta_mst = ? and num_part = ? and codigo = ?"
        cmd_uszn.Parameters.Append(cmd_uszn.CreateParameter("", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, Math.Max(Len(cuenta_mst), 1), cuenta_mst & ""))
        cmd_uszn.Parameters.Append(cmd_uszn.CreateParameter("", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, Math.Max(Len(num_part), 1), num_part & ""))
        cmd_uszn.Parameters.Append(cmd_uszn.CreateParameter("", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, Math.Max(Len(codigo1), 1), codigo1 & ""))
        ' The command carries codigo1 as its third parameter. It is replaced in place for codigo2
        ' further down.
        rs_uszn.Open(cmd_uszn, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' Each field is converted to text, and `hora` and `fecha` are re-parsed with
        ' `DateTime.Parse`. A value that cannot be parsed jumps to `sali` and aborts the whole
        ' copy.
        Do While Not rs_uszn.EOF
            'Resultado 1
            hist_dat_id(rs_uszn.Fields("cuenta_mst").Value.ToString, rs_uszn.Fields("num_part").Value.ToString, rs_uszn.Fields("codigo").Value.ToString, rs_uszn.Fields("tipo").Value.ToString, _
                        rs_uszn.Fields("prioridad").Value.ToString, rs_uszn.Fields("descripcion").Value.ToString, rs_uszn.Fields("nom_cuenta").Value.ToString, _
                        rs_uszn.Fields("particion").Value.ToString, DateTime.Parse(rs_uszn.Fields("hora").Value.ToString), DateTime.Parse(rs_uszn.Fields("fecha").Value.ToString), _
                        hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", rs_uszn.Fields("receptor").Value.ToString, rs_uszn.Fields("linea").Value.ToString, "")
            rs_uszn.MoveNext()
        Loop
        rs_uszn.Close()

        ' When `codigo2` is empty, only the codigo1 rows are copied.
        If codigo2 <> "" Then
            'para el codigo 2
            cmd_uszn.Parameters(2).Size = Len(codigo2)
            cmd_uszn.Parameters(2).Value = codigo2
            rs_uszn.Open(cmd_uszn, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            Do While Not rs_uszn.EOF
                'Resultado 2
                hist_dat_id(rs_uszn.Fields("cuenta_mst").Value.ToString, rs_uszn.Fields("num_part").Value.ToString, rs_uszn.Fields("codigo").Value.ToString, rs_uszn.Fields("tipo").Value.ToString, _
                                rs_uszn.Fields("prioridad").Value.ToString, rs_uszn.Fields("descripcion").Value.ToString, rs_uszn.Fields("nom_cuenta").Value.ToString, _
                                rs_uszn.Fields("particion").Value.ToString, DateTime.Parse(rs_uszn.Fields("hora").Value.ToString), DateTime.Parse(rs_uszn.Fields("fecha").Value.ToString), _
                                hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", rs_uszn.Fields("receptor").Value.ToString, rs_uszn.Fields("linea").Value.ToString, "")

                rs_uszn.MoveNext()
            Loop
            rs_uszn.Close()
        End If

        rs_uszn = Nothing
        Exit Sub
sali:
        ' The exception is captured before `Err.Clear` so that the original error survives. After
        ' the recordset is closed if open (State 0 means closed), it is rethrown to `elim_tmp`.
        Dim errSali As Exception = Err.GetException()
        If rs_uszn.State > 0 Then rs_uszn.Close()
        Err.Clear()
        Throw errSali
    End Sub

    ''' <summary>
    ''' Runs one pass on the background thread, then sleeps two seconds and starts a new thread for
    ''' the next pass, so the chain repeats until starting a thread fails.
    ''' </summary>
    Sub elim_lv1()
        'Proceso para eliminar el listview para que no se sature la memoria
        If bloq_lv = 0 Then
            ' When `bloq_lv` is non-zero, this pass skips touching the list, but the chain still
            ' continues.
            delegates_elimina_lv.elimina_lv.elimina_lv.apendtext(Me, ListView1)
        End If
        Thread.Sleep(2000)
        inicia_elim_lv()
    End Sub

    ''' <summary>
    ''' Starts a new thread running `elim_lv1` and keeps it in `thread_elimina_lv`, replacing the
    ''' previous reference. A failure to start is silently cleared, which ends the chain.
    ''' </summary>
    Private Sub inicia_elim_lv()
        'delegado de proceso identico para limpiar la memoria de eventos de monitoreo
        Try
            thread_elimina_lv = New Threading.Thread(AddressOf elim_lv1)
            thread_elimina_lv.Start()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Removes list rows whose indice column has no matching row in `temporales`. Any error,
    ''' including non-numeric indice text, jumps to `sali`, where it is cleared without notice.
    ''' </summary>
    Sub elim_lv1_tmp()
        'compara los codigos de la tabla temp contra los que estan en el listview
        Dim i As Integer
        Dim rs_uszn As New ADODB.Recordset
        Dim indice As Long
        On Error GoTo sali
        ' Every indice of temporales is read, so a list row whose indice is not among
        ' them is treated as no longer pending and removed.
        rs_uszn.Open("select indice from temporales", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

' After each removal the scan restarts from row 0, because removal shifts later rows down and the
' `For` bound was fixed at the old count. For example, with rows 5, 7, 9 and a table holding 5 and
' 9, row 7 is removed at i=1, the rescan finds 5 and 9, and the loop ends.
L0:
        If ListView1.Items.Count > 0 Then
            For i = 0 To ListView1.Items.Count - 1
                ' Subitem 9 is the indice column written by `tipo_prio1`; its text is converted to
                ' Long here.
                indice = CStr(ListView1.Items(i).SubItems.Item(9).Text)
                ' `Find` searches forward from the current record, so the cursor is rewound before
                ' each lookup. The rewind is skipped when the recordset is empty, because
                ' `MoveFirst` would fail there.
                If Not (rs_uszn.BOF And rs_uszn.EOF) Then rs_uszn.MoveFirst()
                rs_uszn.Find("indice = '" & indice & "'")
                ' EOF after `Find` means the indice is not in the table.
                If rs_uszn.EOF Then
                    'no encontro el registro en la tabla temporales
                    ListView1.Items.Item(i).Remove()
                    GoTo L0
                End If
            Next
        End If
        rs_uszn.Close()
        rs_uszn = Nothing
        Exit Sub

' The recordset is closed only if it was opened, and the error is cleared, so the caller never
' sees it.
sali:
        If rs_uszn.State > 0 Then
            rs_uszn.Close()
            rs_uszn = Nothing
        End If
        Err.Clear()
    End Sub


    ''' <summary>
    ''' Removes only space characters, so tabs and other whitespace are kept. For example, " 12 34 "
    ''' becomes "1234", and an empty account gives an empty string.
    ''' </summary>
    Private Function val_cuenta(ByVal cuenta As String) As String
        'revisa si la cuenta tiene espacios en blanco y los elimina, X precaucion si se cae el server de Sup.1
        Dim i As Integer
        Dim tmp As String
        Dim cta As String
        tmp = ""
        cta = ""
        For i = 1 To Len(cuenta)
            tmp = Mid(cuenta, i, 1)
            If tmp <> " " Then cta = cta & tmp
        Next
        val_cuenta = cta
    End Function

    ''' <summary>
    ''' Writes an operator-start entry to history with code INOP and priority "9", describing it
    ''' from `Label3` and `Label4`. `idioma` selects English or Spanish text.
    ''' </summary>
    Sub in_opr()
        Try
            ' `Requery` refreshes the rows and leaves the cursor on the first record, so `Find`
            ' scans the whole set.
            rst12.Requery()
            rst12.Find("cuenta_mst = '0000'")
            ' When no row for account "0000" exists, fixed account, partition and name values are
            ' written. Otherwise, the found row supplies the partition number, account name and
            ' partition.
            If rst12.EOF Then
                'si no existe el inicio de operador primera alarma del dia
                If idioma = "English" Then
                    hist_dat_id("0000", "001", "INOP", "START OPERATOR", "9", Label3.Text & " - " & Label4.Text, "MONITORING SYSTEM", "MAINTENANCE", hora_mon, fecha_mon, hora_mon & " - " & operador_trn & " -  Automatic Registration System", "0", "0", "")
                Else
                    hist_dat_id("0000", "001", "INOP", "INICIO DE OPERADOR", "9", Label3.Text & " - " & Label4.Text, "SISTEMA DE MONITOREO", "MANTENIMIENTO", hora_mon, fecha_mon, hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", "0", "0", "")
                End If
            Else
                If idioma = "English" Then
                    hist_dat_id(rst12.Fields("cuenta_mst").Value.ToString, rst12.Fields("num_part").Value.ToString, "INOP", "START OPERATOR", "9", Label3.Text & " - " & Label4.Text, rst12.Fields("nom_cuenta").Value.ToString, rst12.Fields("particion").Value.ToString, hora_mon, fecha_mon, hora_mon & " - " & operador_trn & " -  Automatic Registration System", "0", "0", "")
                Else
                    hist_dat_id(rst12.Fields("cuenta_mst").Value.ToString, rst12.Fields("num_part").Value.ToString, "INOP", "INICIO DE OPERADOR", "9", Label3.Text & " - " & Label4.Text, rst12.Fields("nom_cuenta").Value.ToString, rst12.Fields("particion").Value.ToString, hora_mon, fecha_mon, hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", "0", "0", "")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message())
            Err.Clear()
        End Try
    End Sub

End Class
