Public Class Frm_Siglas
    ''' <summary>
    ''' Holds the edit mode for Button1: 0 means the next save inserts a new sigla; a value above 0
    ''' is the id loaded by a double-click on the list, so the next save updates that row. It goes
    ''' back to 0 after each save.
    ''' </summary>
    Dim indi_emp As Integer = 0

    ''' <summary>
    ''' Fills the client list from the dbs connection as "nombre - cuenta" entries, limited to the
    ''' current station when Frmmon.Label12 holds a number above 0. In ADODB, Open with 2, 1 means a
    ''' dynamic cursor with read-only locking.
    ''' </summary>
    Private Sub cb_cliente()
        Try
            Me.ComboBox1.Items.Clear()
            ' The empty entry is the "no client" choice. With Sorted on, it sorts to index 0,
            ' which limpia_ctr selects to clear the form.
            Me.ComboBox1.Items.Add("")
            Dim rs3_cb As New ADODB.Recordset
            If Val(Frmmon.Label12.Text) > 0 Then
                rs3_cb.Open("select cuenta, nombre from cliente  where estacion = " & Val(Frmmon.Label12.Text) & " order by nombre asc", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Else
                rs3_cb.Open("select cuenta, nombre from cliente order by nombre asc", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            End If
            Do While Not rs3_cb.EOF = True
                Me.ComboBox1.Items.Add(rs3_cb.Fields("nombre").Value.ToString & " - " & rs3_cb.Fields("cuenta").Value.ToString)
                rs3_cb.MoveNext()
            Loop
            rs3_cb.Close()
            rs3_cb = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub limpia_ctr()
        Try
            ' When the index actually changes, ComboBox1_SelectedIndexChanged fires and reloads
            ' the list with no client filter.
            Me.ComboBox1.SelectedIndex = 0
            Me.TextBox1.Text = ""
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress

        ' Letters and digits are kept and lower case is raised to upper case. Control keys such as
        ' backspace and separators such as space pass through. Any other non-punctuation key is
        ' dropped.
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
            If Char.IsLower(e.KeyChar) Then
                e.KeyChar = UCase(e.KeyChar)
            End If
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            ' These tests compare e.Handled, still False on entry, with Not (char = quote), so
            ' they are true only for the quote itself. For example, "'" and """" are blocked,
            ' while "-" fails both tests and is allowed.
            If e.Handled = Not (e.KeyChar = "'"c) Then
                e.Handled = True
            ElseIf e.Handled = Not (e.KeyChar = """"c) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Lists siglas from dbs_vigilancia. An empty cliente lists every account, and the station
    ''' filter works as in cb_cliente. The ListView sorts ascending on its first column, so rows
    ''' show in sigla order whatever the SQL order is.
    ''' </summary>
    Private Sub actualiza_lv1(ByVal cliente As String)
        Try
            Me.ListView1.Items.Clear()
            Dim rs3_lv1 As New ADODB.Recordset
            If cliente <> "" Then
                If Val(Frmmon.Label12.Text) > 0 Then
                    rs3_lv1.Open("select * from siglas where estacion = " & Val(Frmmon.Label12.Text) & " and cuenta_mst = '" & Replace(cliente, "'", "''") & "' order by cuenta_mst asc", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                Else
                    rs3_lv1.Open("select * from siglas where cuenta_mst = '" & Replace(cliente, "'", "''") & "' order by cuenta_mst asc", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                End If
            Else
                If Val(Frmmon.Label12.Text) > 0 Then
                    rs3_lv1.Open("select * from siglas where estacion = " & Val(Frmmon.Label12.Text) & " order by cuenta_mst asc", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                Else
                    rs3_lv1.Open("select * from siglas order by cuenta_mst asc", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                End If
            End If
            Do While Not rs3_lv1.EOF = True
                With Me.ListView1.Items.Add(rs3_lv1.Fields("sigla").Value.ToString)
                    ' Add(1) creates the subitem with the text "1", which the field value then
                    ' replaces at once. Columns are sigla, cliente and id, and Button2 and the
                    ' double-click read the id at index 2.
                    .SubItems.Add(1).Text = rs3_lv1.Fields("cliente").Value.ToString
                    .SubItems.Add(2).Text = rs3_lv1.Fields("id").Value.ToString
                End With
                rs3_lv1.MoveNext()
            Loop
            rs3_lv1.Close()
            rs3_lv1 = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            If Me.ComboBox1.Text <> "" Then
                If Me.TextBox1.Text <> "" Then

                    Dim rs1_btngr As New ADODB.Recordset
                    Dim cuenta_mst As String

                    If indi_emp = 0 Then
                        ' The duplicate check covers the whole siglas table, across all clients
                        ' and stations. It runs only in insert mode.
                        rs1_btngr.Open("select sigla from siglas where sigla = '" & Replace(Me.TextBox1.Text, "'", "''") & "'", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                        If rs1_btngr.EOF = False Then

                            If idioma = "English" Then
                                MsgBox("Already Exists Register")
                            Else
                                MsgBox("El Registro Ya Existe")
                            End If

                            ' Leaving here skips the refresh and reset below, so the user's input
                            ' stays on screen.
                            Exit Sub
                        End If

                        ' The account is taken as the last four characters of the entry. For
                        ' example, "ACME - 0123" gives "0123".
                        cuenta_mst = Microsoft.VisualBasic.Right(Me.ComboBox1.Text, 4)

                        ' The full combo text is stored as cliente so that a later double-click
                        ' can select the same entry again. The station is stored as the label's
                        ' raw text.
                        dbs_vigilancia.Execute("insert into siglas(cuenta_mst,cliente,sigla,estacion) values ('" & Replace(cuenta_mst, "'", "''") & "','" & Replace(Me.ComboBox1.Text, "'", "''") & "','" & Replace(Me.TextBox1.Text, "'", "''") & "','" & Replace(Frmmon.Label12.Text, "'", "''") & "')")

                    ElseIf indi_emp > 0 Then

                        rs1_btngr.Open("select id from siglas where id = " & indi_emp, dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                        If rs1_btngr.EOF = False Then

                            Dim respuesta As String = ""
                            If idioma = "English" Then
                                respuesta = MsgBox("Do You Whant Upgrade Register", MsgBoxStyle.YesNo)
                            Else
                                respuesta = MsgBox("Desea Cambiar el registro??", MsgBoxStyle.YesNo)
                            End If
                            If respuesta = MsgBoxResult.Yes Then
                                ' Only the sigla is changed. A different client chosen in the
                                ' combo is not written to the row.
                                dbs_vigilancia.Execute("update siglas set sigla = '" & Replace(Me.TextBox1.Text, "'", "''") &
                                                       "' where id = " & indi_emp)
                            End If

                        End If

                    End If
                    rs1_btngr.Close()
                    rs1_btngr = Nothing
                    ' This runs whether the user answered Yes or No, so edit mode always ends
                    ' after a save attempt.
                    actualiza_lv1("")
                    limpia_ctr()
                    indi_emp = 0
                Else

                    If idioma = "English" Then
                        MsgBox("Input Sigla Name")
                    Else
                        MsgBox("Ingrese Nombre Sigla")
                    End If

                    Exit Sub
                End If
            Else

                If idioma = "English" Then
                    MsgBox("Choose the Client")
                Else
                    MsgBox("Seleccione Cliente")
                End If

            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            If Me.ListView1.Items.Count > 0 Then
                If Me.ListView1.SelectedItems.Count > 0 Then
                    Dim respuesta As String = ""
                    If idioma = "English" Then
                        respuesta = MsgBox("You want to delete the registry??", MsgBoxStyle.YesNo)
                    Else
                        respuesta = MsgBox("Desea borrar el registro??", MsgBoxStyle.YesNo)
                    End If
                    If respuesta = MsgBoxResult.Yes Then
                        ' The id comes from the focused row's third column and is passed as a
                        ' quoted string.
                        dbs_vigilancia.Execute("delete from siglas where id = '" & Replace(Me.ListView1.FocusedItem.SubItems(2).Text, "'", "''") & "'")
                        actualiza_lv1("")
                    End If
                End If
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Frm_Siglas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The combo must be filled before limpia_ctr can select index 0.
            Call cb_cliente()
            Call actualiza_lv1("")
            Call limpia_ctr()
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        ' ControlBox is off, so this menu item is the way the user closes the form.
        Me.Close()
    End Sub

    Private Sub Frm_Siglas_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Each close, with or without changes, makes Frm_Vig_Registros run cb_siglas.
        Frm_Vig_Registros.cb_siglas()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            ' The same last-four-characters rule as in Button1 is used. The empty entry gives "",
            ' so the list shows all accounts.
            Call actualiza_lv1(Microsoft.VisualBasic.Right(Me.ComboBox1.Text, 4))
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        Try
            If Me.ListView1.Items.Count > 0 Then
                If Me.ListView1.SelectedItems.Count > 0 Then
                    Dim rs_3op As New ADODB.Recordset
                    rs_3op.Open("select * from siglas where id = " & Val(Me.ListView1.FocusedItem.SubItems(2).Text), dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If rs_3op.EOF = False Then
                        Me.TextBox1.Text = rs_3op.Fields("sigla").Value.ToString
                        ' On a DropDownList, setting Text selects the item with matching text.
                        ' That fires SelectedIndexChanged, which filters the list to that account.
                        Me.ComboBox1.Text = rs_3op.Fields("cliente").Value.ToString
                        ' The id string is converted to Integer when assigned, which puts Button1
                        ' into update mode for this row.
                        indi_emp = rs_3op.Fields("id").Value.ToString
                    End If
                    rs_3op.Close()
                    rs_3op = Nothing
                End If
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
