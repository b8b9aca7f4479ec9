''' <summary>
''' Lets the operator pick a monitored client, list its partitions and open detail dialogs for the
''' client or for one of its partitions. Load opens two ADODB recordsets over cliente and
''' particiones and fills the combo with "name - account" entries. Every later lookup requeries the
''' client recordset and Finds the account taken from the last four characters of the combo text.
''' Choosing a combo entry, directly or through the account or name search boxes, refills the
''' partition list through SelectedIndexChanged. The radio buttons act as one-shot commands: each
''' handler checks the selection, calls a loader on frm_dat_ev or Frm_lst_IP, shows the dialog and
''' then unchecks every option, while Button1 writes the picked time into today's closing column of
''' horario for the chosen partition.
''' </summary>
Public Class frm_hist
    Dim lengua As New lenguaje
    ''' <summary>
    ''' These are shared cursors. Every Requery and Find in the handlers below moves
    ''' rst_hst_clientes, so its current row only means something right after such a call.
    ''' rst_hst_particiones is narrowed to one client at a time with Filter. Load replaces both
    ''' instances and FormClosed closes them.
    ''' </summary>
    Dim rst_hst_clientes, rst_hst_particiones As New ADODB.Recordset
    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub frm_hist_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Both recordsets opened in Load are released only here.
        If rst_hst_particiones.State <> ADODB.ObjectStateEnum.adStateClosed Then rst_hst_particiones.Close()
        If rst_hst_clientes.State <> ADODB.ObjectStateEnum.adStateClosed Then rst_hst_clientes.Close()
    End Sub

    Private Sub frm_hist_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form from any child control because KeyPreview is True, so the form
        ' sees the key before the focused control does.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Resets the controls, opens both recordsets and fills the client combo. The search boxes and
    ''' every command handler rely on these recordsets being open.
    ''' </summary>
    Private Sub frm_hist_Load(sender As Object, e As EventArgs) Handles Me.Load
        lengua.lgj_frm_hist()
        Try
            Dim tbusqueda As String
            ' When the status label on the main monitor form holds text, that text prefills the
            ' account search box, so the form opens ready for an Enter lookup.
            tbusqueda = Frmmon.ToolStripStatusLabel2.Text

            TextBox1.Text = ""
            ' Midnight stands for "no time chosen". Button1 refuses to write while the picker
            ' still shows this value.
            DateTimePicker1.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
            ComboBox1.Items.Clear()
            ' The blank first entry lets the combo hold an empty selection. Because the combo is
            ' Sorted, an empty string stays at the top.
            ComboBox1.Items.Add("")
            ListView1.Items.Clear()
            RadioButton1.Checked = False
            RadioButton2.Checked = False
            RadioButton3.Checked = False
            option1.Checked = False
            option2.Checked = False
            option3.Checked = False
            option4.Checked = False

            If tbusqueda <> "" Then
                TextBox1.Text = tbusqueda
            End If

            ' Fresh recordset instances replace whatever the fields held before they are opened.
            rst_hst_particiones = New ADODB.Recordset
            rst_hst_clientes = New ADODB.Recordset
            ' Cursor type 2 and lock type 3 are ADO's adOpenDynamic and adLockOptimistic, and -1
            ' leaves the command type unspecified. The whole partition table is read once here and
            ' filtered per client later.
            rst_hst_particiones.Open("select * from particiones", dbs, 2, 3, -1)
            ' A var_estacion of 0 lists every client. Any other value limits the list to clients
            ' of that station.
            If var_estacion = 0 Then
                rst_hst_clientes.Open("select * from cliente", dbs, 2, 3, -1)
            Else
                rst_hst_clientes.Open("select * from cliente where estacion = " & var_estacion, dbs, 2, 3, -1)
            End If

            While Not rst_hst_clientes.EOF
                Dim rst_hst = rst_hst_clientes.Fields("nombre").Value
                If Not IsDBNull(rst_hst) Then
                    If rst_hst.ToString <> "" Then
                        ' Each entry is built as "name - account", and the handlers rely on the
                        ' account being its last four characters; for example, "TIENDA - 0A12"
                        ' yields "0A12". Clients with a null or empty name get no entry, so they
                        ' cannot be picked from the list.
                        ComboBox1.Items.Add(rst_hst.ToString + " - " + rst_hst_clientes.Fields("cuenta").Value.ToString)
                    End If
                End If
                rst_hst_clientes.MoveNext()
            End While

            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    ListView1.SelectedItems.Clear()
                End If
            End If
            TextBox1.Focus()
        Catch ex As Exception
            ' Any load error is discarded, and the form opens with whatever had been filled so
            ' far.
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Runs whenever the combo's selection changes, including when the search boxes assign its
    ''' Text.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            ListView1.Items.Clear()
            ' Requery refreshes the partition rows before the Filter narrows them to the account
            ' in the last four characters of the entry. Choosing the blank entry gives an empty
            ' suffix, so only rows with an empty cuenta_mst would match.
            rst_hst_particiones.Requery()
            rst_hst_particiones.Filter = "cuenta_mst = '" + Microsoft.VisualBasic.Right(ComboBox1.Text, 4) + "'"
            While rst_hst_particiones.EOF = False
                ' The first column gets num_part. SubItems.Add(1) creates the second column with
                ' the text "1", which is then overwritten with the partition name. The list sorts
                ' descending on the first column.
                ListView1.Items.Add(rst_hst_particiones.Fields("num_part").Value.ToString).SubItems.Add(1).Text = rst_hst_particiones.Fields("particion").Value.ToString
                rst_hst_particiones.MoveNext()
            End While
            ' Clearing the Filter restores the full set for the next client. The Catch clears it
            ' too, so an error part-way through the loop does not leave the recordset narrowed.
            rst_hst_particiones.Filter = ""
        Catch ex As Exception
            rst_hst_particiones.Filter = ""
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' This is a partition-level command, so a highlighted partition is required. Requery returns
    ''' the client cursor to the start, so Find (skip 0, forward) scans every client for the
    ''' account. On a match, historia receives the account, partition number, client name and
    ''' partition name, and the dialog opens modally. If the partition list is empty, no message is
    ''' shown and only the reset runs.
    ''' </summary>
    Private Sub option1_Click(sender As Object, e As EventArgs) Handles option1.Click
        Try
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    rst_hst_clientes.Requery()
                    rst_hst_clientes.Find("cuenta = '" & Microsoft.VisualBasic.Right(ComboBox1.Text, 4) & "'", 0, 1)
                    If rst_hst_clientes.EOF = False Then
                        frm_dat_ev.historia(rst_hst_clientes.Fields("cuenta").Value.ToString, ListView1.FocusedItem.Text, rst_hst_clientes.Fields("nombre").Value.ToString, ListView1.FocusedItem.SubItems(1).Text)
                    End If
                    frm_dat_ev.ShowDialog()
                Else
                    If idioma = "English" Then
                        MsgBox("Choose a Partition", MsgBoxStyle.Exclamation, "Error Message")
                    Else
                        MsgBox("Elija una Partición", MsgBoxStyle.Exclamation, "Mensaje de Error")
                    End If
                End If
            End If

            ' Unchecking every option after the action makes the radio buttons behave like
            ' buttons: none stays selected, and the same choice can be clicked again.
            RadioButton1.Checked = False
            RadioButton2.Checked = False
            RadioButton3.Checked = False
            RadioButton4.Checked = False
            RadioButton6.Checked = False
            RadioButton5.Checked = False
            option1.Checked = False
            option2.Checked = False
            option3.Checked = False
            option4.Checked = False
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as option1_Click, loading zones through zonas.
    ''' </summary>
    Private Sub option2_Click(sender As Object, e As EventArgs) Handles option2.Click
        Try
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    rst_hst_clientes.Requery()
                    rst_hst_clientes.Find("cuenta = '" & Microsoft.VisualBasic.Right(ComboBox1.Text, 4) & "'", 0, 1)
                    If rst_hst_clientes.EOF = False Then
                        frm_dat_ev.zonas(rst_hst_clientes.Fields("cuenta").Value.ToString, ListView1.FocusedItem.Text, rst_hst_clientes.Fields("nombre").Value.ToString, ListView1.FocusedItem.SubItems(1).Text)
                    End If
                    frm_dat_ev.ShowDialog()
                Else
                    If idioma = "English" Then
                        MsgBox("Choose a Partition", MsgBoxStyle.Exclamation, "Error Message")
                    Else
                        MsgBox("Elija una Partición", MsgBoxStyle.Exclamation, "Mensaje de Error")
                    End If
                End If
            End If

            RadioButton1.Checked = False
            RadioButton2.Checked = False
            RadioButton3.Checked = False
            RadioButton4.Checked = False
            RadioButton6.Checked = False
            RadioButton5.Checked = False
            option1.Checked = False
            option2.Checked = False
            option3.Checked = False
            option4.Checked = False
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as option1_Click, calling usuarios with the fixed value 5 as its last argument.
    ''' </summary>
    Private Sub option3_Click(sender As Object, e As EventArgs) Handles option3.Click
        Try
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    rst_hst_clientes.Requery()
                    rst_hst_clientes.Find("cuenta = '" & Microsoft.VisualBasic.Right(ComboBox1.Text, 4) & "'", 0, 1)
                    If rst_hst_clientes.EOF = False Then
                        frm_dat_ev.usuarios(rst_hst_clientes.Fields("cuenta").Value.ToString, ListView1.FocusedItem.Text, rst_hst_clientes.Fields("nombre").Value.ToString, ListView1.FocusedItem.SubItems(1).Text, 5)
                    End If
                    frm_dat_ev.ShowDialog()
                Else
                    If idioma = "English" Then
                        MsgBox("Choose a Partition", MsgBoxStyle.Exclamation, "Error Message")
                    Else
                        MsgBox("Elija una Partición", MsgBoxStyle.Exclamation, "Mensaje de Error")
                    End If
                End If
            End If

            RadioButton1.Checked = False
            RadioButton2.Checked = False
            RadioButton3.Checked = False
            RadioButton4.Checked = False
            RadioButton6.Checked = False
            RadioButton5.Checked = False
            option1.Checked = False
            option2.Checked = False
            option3.Checked = False
            option4.Checked = False
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as option1_Click, loading schedules through horario.
    ''' </summary>
    Private Sub option4_Click(sender As Object, e As EventArgs) Handles option4.Click
        Try
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    rst_hst_clientes.Requery()
                    rst_hst_clientes.Find("cuenta = '" & Microsoft.VisualBasic.Right(ComboBox1.Text, 4) & "'", 0, 1)
                    If rst_hst_clientes.EOF = False Then
                        frm_dat_ev.horario(rst_hst_clientes.Fields("cuenta").Value.ToString, ListView1.FocusedItem.Text, rst_hst_clientes.Fields("nombre").Value.ToString, ListView1.FocusedItem.SubItems(1).Text)
                    End If
                    frm_dat_ev.ShowDialog()
                Else
                    If idioma = "English" Then
                        MsgBox("Choose a Partition", MsgBoxStyle.Exclamation, "Error Message")
                    Else
                        MsgBox("Elija una Partición", MsgBoxStyle.Exclamation, "Mensaje de Error")
                    End If
                End If
            End If

            RadioButton1.Checked = False
            RadioButton2.Checked = False
            RadioButton3.Checked = False
            RadioButton4.Checked = False
            RadioButton6.Checked = False
            RadioButton5.Checked = False
            option1.Checked = False
            option2.Checked = False
            option3.Checked = False
            option4.Checked = False
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' This is a client-level command, so only non-empty combo text is required, not a partition.
    ''' On a match, carga_IP receives the account, the name and False. Unlike the other commands,
    ''' this handler opens no dialog itself.
    ''' </summary>
    Private Sub RadioButton1_Click(sender As Object, e As EventArgs) Handles RadioButton1.Click
        Try
            If ComboBox1.Text <> "" Then
                rst_hst_clientes.Requery()
                rst_hst_clientes.Find("cuenta = '" & Microsoft.VisualBasic.Right(ComboBox1.Text, 4) & "'", 0, 1)
                If rst_hst_clientes.EOF = False Then
                    Frm_lst_IP.carga_IP(rst_hst_clientes.Fields("cuenta").Value.ToString, rst_hst_clientes.Fields("nombre").Value.ToString, Boolean.Parse("False"))
                End If
            Else
                If idioma = "English" Then
                    MsgBox("Choose a Client", MsgBoxStyle.Exclamation, "Error Message")
                Else
                    MsgBox("Elija un Client", MsgBoxStyle.Exclamation, "Mensaje de Error")
                End If
            End If

            RadioButton1.Checked = False
            RadioButton2.Checked = False
            RadioButton3.Checked = False
            RadioButton4.Checked = False
            RadioButton6.Checked = False
            RadioButton5.Checked = False
            option1.Checked = False
            option2.Checked = False
            option3.Checked = False
            option4.Checked = False
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Client-level command that loads reminders through recordatorios and then shows frm_dat_ev
    ''' modally.
    ''' </summary>
    Private Sub RadioButton2_Click(sender As Object, e As EventArgs) Handles RadioButton2.Click
        Try
            If ComboBox1.Text <> "" Then
                rst_hst_clientes.Requery()
                rst_hst_clientes.Find("cuenta = '" & Microsoft.VisualBasic.Right(ComboBox1.Text, 4) & "'", 0, 1)
                If rst_hst_clientes.EOF = False Then
                    frm_dat_ev.recordatorios(rst_hst_clientes.Fields("cuenta").Value.ToString, rst_hst_clientes.Fields("nombre").Value.ToString)
                End If
                frm_dat_ev.ShowDialog()
            Else
                If idioma = "English" Then
                    MsgBox("Choose a Client", MsgBoxStyle.Exclamation, "Error Message")
                Else
                    MsgBox("Elija un Cliente", MsgBoxStyle.Exclamation, "Mensaje de Error")
                End If
            End If

            RadioButton1.Checked = False
            RadioButton2.Checked = False
            RadioButton3.Checked = False
            RadioButton4.Checked = False
            RadioButton6.Checked = False
            RadioButton5.Checked = False
            option1.Checked = False
            option2.Checked = False
            option3.Checked = False
            option4.Checked = False
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Partition-level command with the same checks as option1_Click, loading partition data
    ''' through datos_part.
    ''' </summary>
    Private Sub RadioButton3_Click(sender As Object, e As EventArgs) Handles RadioButton3.Click
        Try
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    rst_hst_clientes.Requery()
                    rst_hst_clientes.Find("cuenta = '" & Microsoft.VisualBasic.Right(ComboBox1.Text, 4) & "'", 0, 1)
                    If rst_hst_clientes.EOF = False Then
                        frm_dat_ev.datos_part(rst_hst_clientes.Fields("cuenta").Value.ToString, ListView1.FocusedItem.Text, rst_hst_clientes.Fields("nombre").Value.ToString, ListView1.FocusedItem.SubItems(1).Text)
                    End If
                    frm_dat_ev.ShowDialog()
                Else
                    If idioma = "English" Then
                        MsgBox("Choose a Partition", MsgBoxStyle.Exclamation, "Error Message")
                    Else
                        MsgBox("Elija una Partición", MsgBoxStyle.Exclamation, "Mensaje de Error")
                    End If
                End If
            End If

            RadioButton1.Checked = False
            RadioButton2.Checked = False
            RadioButton3.Checked = False
            RadioButton4.Checked = False
            RadioButton6.Checked = False
            RadioButton5.Checked = False
            option1.Checked = False
            option2.Checked = False
            option3.Checked = False
            option4.Checked = False
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Enter looks up the exact account typed, which KeyPress has already uppercased. On a match,
    ''' assigning the "name - account" string to the DropDownList combo selects that entry, which
    ''' raises SelectedIndexChanged and lists its partitions. With no match, the combo is left as it
    ''' was.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            rst_hst_clientes.Requery()
            rst_hst_clientes.Find("cuenta = '" & TextBox1.Text & "'", 0, 1)
            If rst_hst_clientes.EOF = False Then

                ComboBox1.Text = rst_hst_clientes.Fields("nombre").Value.ToString + " - " + rst_hst_clientes.Fields("cuenta").Value.ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Letters are uppercased as they are typed, while control keys such as Backspace and
    ''' separators pass through. Any character that is not punctuation is dropped.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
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

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' valida_textbox runs on every change, including pasted text and text set by code, which
        ' the KeyPress filter never sees.
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub

    ''' <summary>
    ''' Enter requeries and then finds the first client whose name contains the typed text, using
    ''' ADO's * wildcard on both sides; for example, "MAR" matches any name containing MAR. A match
    ''' is selected in the combo and enables Siguiente so the operator can step through later
    ''' matches.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            rst_hst_clientes.Requery()
            rst_hst_clientes.Find("nombre like '*" + TextBox2.Text + "*'", 0, 1)
            If rst_hst_clientes.EOF = False Then

                ComboBox1.Text = rst_hst_clientes.Fields("nombre").Value.ToString + " - " + rst_hst_clientes.Fields("cuenta").Value.ToString
                Button2.Enabled = True
            End If
        End If
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = valida_textbox(TextBox2.Text)
    End Sub

    ''' <summary>
    ''' Same key filter as TextBox1_KeyPress: letters are uppercased, apostrophes and double quotes
    ''' are refused, and other punctuation passes.
    ''' </summary>
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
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
    ''' Client-level command that loads follow-up data through seguimiento and then shows frm_dat_ev
    ''' modally.
    ''' </summary>
    Private Sub RadioButton4_Click(sender As Object, e As EventArgs) Handles RadioButton4.Click
        Try
            If ComboBox1.Text <> "" Then
                rst_hst_clientes.Requery()
                rst_hst_clientes.Find("cuenta = '" & Microsoft.VisualBasic.Right(ComboBox1.Text, 4) & "'", 0, 1)
                If rst_hst_clientes.EOF = False Then
                    frm_dat_ev.seguimiento(rst_hst_clientes.Fields("cuenta").Value.ToString, rst_hst_clientes.Fields("nombre").Value.ToString)
                End If
                frm_dat_ev.ShowDialog()
            Else
                If idioma = "English" Then
                    MsgBox("Choose a Client", MsgBoxStyle.Exclamation, "Error Message")
                Else
                    MsgBox("Elija un Cliente", MsgBoxStyle.Exclamation, "Mensaje de Error")
                End If
            End If

            RadioButton1.Checked = False
            RadioButton2.Checked = False
            RadioButton3.Checked = False
            RadioButton4.Checked = False
            RadioButton6.Checked = False
            RadioButton5.Checked = False
            option1.Checked = False
            option2.Checked = False
            option3.Checked = False
            option4.Checked = False
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Client-level command that loads panel data through datos_panel and then shows frm_dat_ev
    ''' modally.
    ''' </summary>
    Private Sub RadioButton5_Click(sender As Object, e As EventArgs) Handles RadioButton5.Click
        Try
            If ComboBox1.Text <> "" Then
                rst_hst_clientes.Requery()
                rst_hst_clientes.Find("cuenta = '" & Microsoft.VisualBasic.Right(ComboBox1.Text, 4) & "'", 0, 1)
                If rst_hst_clientes.EOF = False Then
                    frm_dat_ev.datos_panel(rst_hst_clientes.Fields("cuenta").Value.ToString, rst_hst_clientes.Fields("nombre").Value.ToString)
                End If
                frm_dat_ev.ShowDialog()
            Else
                If idioma = "English" Then
                    MsgBox("Choose a Client", MsgBoxStyle.Exclamation, "Error Message")
                Else
                    MsgBox("Elija un Cliente", MsgBoxStyle.Exclamation, "Mensaje de Error")
                End If
            End If

            RadioButton1.Checked = False
            RadioButton2.Checked = False
            RadioButton3.Checked = False
            RadioButton4.Checked = False
            RadioButton6.Checked = False
            RadioButton5.Checked = False
            option1.Checked = False
            option2.Checked = False
            option3.Checked = False
            option4.Checked = False
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Client-level command that calls emergentes with the fixed value 6 as its last argument and
    ''' then shows frm_dat_ev modally.
    ''' </summary>
    Private Sub RadioButton6_Click(sender As Object, e As EventArgs) Handles RadioButton6.Click
        Try
            If ComboBox1.Text <> "" Then
                rst_hst_clientes.Requery()
                rst_hst_clientes.Find("cuenta = '" & Microsoft.VisualBasic.Right(ComboBox1.Text, 4) & "'", 0, 1)
                If rst_hst_clientes.EOF = False Then
                    frm_dat_ev.emergentes(rst_hst_clientes.Fields("cuenta").Value.ToString, rst_hst_clientes.Fields("nombre").Value.ToString, 6)
                End If
                frm_dat_ev.ShowDialog()
            Else
                If idioma = "English" Then
                    MsgBox("Choose a Client", MsgBoxStyle.Exclamation, "Error Message")
                Else
                    MsgBox("Elija un Cliente", MsgBoxStyle.Exclamation, "Mensaje de Error")
                End If
            End If

            RadioButton1.Checked = False
            RadioButton2.Checked = False
            RadioButton3.Checked = False
            RadioButton4.Checked = False
            RadioButton6.Checked = False
            RadioButton5.Checked = False
            option1.Checked = False
            option2.Checked = False
            option3.Checked = False
            option4.Checked = False
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Requires a client, a highlighted partition and a time other than midnight, checked in that
    ''' order, and each failure shows its own message. The account written comes from the client
    ''' recordset row found by Find, not from the combo text.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            If ComboBox1.Text <> "" Then
                If ListView1.Items.Count > 0 Then
                    If ListView1.SelectedItems.Count > 0 Then
                        ' The picker text is compared with the same formatted midnight that Load
                        ' wrote, so the check follows the current culture's long-time format.
                        If DateTimePicker1.Text <> FormatDateTime("00:00:00", DateFormat.LongTime) Then
                            rst_hst_clientes.Requery()
                            rst_hst_clientes.Find("cuenta = '" & Microsoft.VisualBasic.Right(ComboBox1.Text, 4) & "'", 0, 1)
                            If rst_hst_clientes.EOF = False Then
                                ' Single quotes in the account and partition number are doubled so
                                ' they stay inside the SQL string literals.
                                Dim auxmd = Replace(rst_hst_clientes.Fields("cuenta").Value.ToString, "'", "''")
                                Dim auxnp = Replace(ListView1.FocusedItem.Text, "'", "''")
                                Dim auxn = rst_hst_clientes.Fields("nombre").Value.ToString
                                Dim auxp = ListView1.FocusedItem.SubItems(1).Text
                                ' vbMonday numbers Monday as 1 through Sunday as 7, so only
                                ' today's column is written; on a Wednesday, for example, Weekday
                                ' returns 3 and ret_cie_mie gets the time. ret_cie_activo is set
                                ' to 'True' in the same statement. Value.ToString writes the
                                ' picker's full date and time in the current culture's format.
                                Select Case Weekday(Now, vbMonday)
                                    Case 1
                                        dbs.Execute("update horario set ret_cie_activo = " & "'" & "True" & "', ret_cie_lun = '" & DateTimePicker1.Value.ToString & "' where cuenta_mst = '" & auxmd & "' and num_part = '" & auxnp & "'")
                                    Case 2
                                        dbs.Execute("update horario set ret_cie_activo = " & "'" & "True" & "', ret_cie_mar = '" & DateTimePicker1.Value.ToString & "' where cuenta_mst = '" & auxmd & "' and num_part = '" & auxnp & "'")
                                    Case 3
                                        dbs.Execute("update horario set ret_cie_activo = " & "'" & "True" & "', ret_cie_mie = '" & DateTimePicker1.Value.ToString & "' where cuenta_mst = '" & auxmd & "' and num_part = '" & auxnp & "'")
                                    Case 4
                                        dbs.Execute("update horario set ret_cie_activo = " & "'" & "True" & "', ret_cie_jue = '" & DateTimePicker1.Value.ToString & "' where cuenta_mst = '" & auxmd & "' and num_part = '" & auxnp & "'")
                                    Case 5
                                        dbs.Execute("update horario set ret_cie_activo = " & "'" & "True" & "', ret_cie_vie = '" & DateTimePicker1.Value.ToString & "' where cuenta_mst = '" & auxmd & "' and num_part = '" & auxnp & "'")
                                    Case 6
                                        dbs.Execute("update horario set ret_cie_activo = " & "'" & "True" & "', ret_cie_sab = '" & DateTimePicker1.Value.ToString & "' where cuenta_mst = '" & auxmd & "' and num_part = '" & auxnp & "'")
                                    Case 7
                                        dbs.Execute("update horario set ret_cie_activo = " & "'" & "True" & "', ret_cie_dom = '" & DateTimePicker1.Value.ToString & "' where cuenta_mst = '" & auxmd & "' and num_part = '" & auxnp & "'")
                                End Select
                            End If
                        Else
                            If idioma = "English" Then
                                MsgBox("Change Time Select", MsgBoxStyle.Exclamation, "Error Message")
                            Else
                                MsgBox("Cambie el Tiempo Necesario", MsgBoxStyle.Exclamation, "Mensaje de Error")
                            End If

                        End If
                    Else
                        If idioma = "English" Then
                            MsgBox("Choose a Partition", MsgBoxStyle.Exclamation, "Error Message")
                        Else
                            MsgBox("Elija una Partición", MsgBoxStyle.Exclamation, "Mensaje de Error")
                        End If
                    End If
                Else
                    If idioma = "English" Then
                        MsgBox("Choose a Partition", MsgBoxStyle.Exclamation, "Error Message")
                    Else
                        MsgBox("Elija una Partición", MsgBoxStyle.Exclamation, "Mensaje de Error")
                    End If
                End If
            Else
                If idioma = "English" Then
                    MsgBox("Choose a Client", MsgBoxStyle.Exclamation, "Error Message")
                Else
                    MsgBox("Elija un Cliente", MsgBoxStyle.Exclamation, "Mensaje de Error")
                End If
            End If
        Catch ex As Exception
            If idioma = "English" Then
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Message")
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Mensaje de Error")
            End If
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Continues the name search from the current client row. A skip of 1 starts at the next
    ''' record, so each click moves to the following match without a Requery. Other handlers requery
    ''' and reposition the shared cursor, so a click made after one of them searches from wherever
    ''' that handler left it.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If TextBox2.Text <> "" AndAlso rst_hst_clientes.EOF = False Then
            rst_hst_clientes.Find("nombre like '*" + TextBox2.Text + "*'", 1, 1)
            ' When no later match exists, the cursor reaches EOF and the combo keeps the last
            ' match.
            If rst_hst_clientes.EOF = False Then

                ComboBox1.Text = rst_hst_clientes.Fields("nombre").Value.ToString + " - " + rst_hst_clientes.Fields("cuenta").Value.ToString
            End If
        End If
    End Sub
End Class
