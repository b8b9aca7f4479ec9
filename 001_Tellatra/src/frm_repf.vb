' Fills the report form's picklists from the grupos, cliente, tipos and particiones tables on the
' shared dbs connection. When var_estacion is above zero, accounts and partitions are limited to
' that station. Button1 checks the choices and then passes the controls themselves to
' Container_hst.appendText. Picking an account in ComboBox2 refills its partitions by reading the
' account back out of the combo text, so the "name - account" format built on Load and the cut in
' ComboBox2_SelectedIndexChanged must stay in step. Each handler reuses one Recordset, which its
' Catch closes only while it is still open.
Imports ADODB
''' <summary>
''' Alarm event report. Gathers the choices and hands them to
''' Delegates_reporte_hist.reporte_hist.Container_hst.appendText, which builds the report: the date
''' range (DateTimePicker1, DateTimePicker2) and time range (DateTimePicker3, DateTimePicker4), then
''' either RadioButton1 with all clients (both combos empty), a group (ComboBox1) or one account
''' (ComboBox2, items "name - account", with its partitions chosen in ListBox1), or RadioButton2
''' with the partitions ticked in ListView1 (Text the account, SubItems(2) the partition number).
''' ListBox2 limits the event types, CheckBox1 picks the cyclical layout and CheckBox2 the Excel
''' export; ProgressBar1 and Label11 show the progress.
''' </summary>
Public Class frm_repf
    Dim lengua As New lenguaje

    ''' <summary>
    ''' Binds each value to the next "?" marker in order as wide-text input, so the count of values
    ''' must match the count of markers. A Nothing value becomes an empty string, and its declared
    ''' size is raised to 1.
    ''' </summary>
    Private Function comando_sql(ByVal sql As String, ByVal ParamArray valores() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        cmd.CommandType = CommandTypeEnum.adCmdText
        cmd.CommandText = sql
        For Each valor As String In valores
            Dim texto As String = If(valor, "")
            cmd.Parameters.Append(cmd.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, texto.Length), texto))
        Next
        Return cmd
    End Function

    Private Sub frm_repf_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_repf()
        If idioma = "English" Then
            RadioButton1.Text = "All / Group / Account"
            RadioButton2.Text = "Checked Partitions"
        End If
        Dim rst As New ADODB.Recordset
        Try
            DateTimePicker1.Value = Today
            DateTimePicker2.Value = Today
            DateTimePicker3.Value = Today
            ' The default range covers the whole of today: desde becomes today at 00:00:00 and
            ' hasta becomes today at 23:59:59 once Button1 joins the dates with these times.
            DateTimePicker4.Value = Today.AddHours(23).AddMinutes(59).AddSeconds(59)
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            RadioButton1.Checked = True
            ProgressBar1.Value = 0
            Label10.Text = ""
            Label11.Text = ""
            ListBox1.Items.Clear()

            ComboBox1.Items.Clear()
            ' The blank first entry lets the user go back to no group, because Button1 treats an
            ' empty Text as nothing chosen.
            ComboBox1.Items.Add("")
            rst.Open("select nombre from grupos order by nombre asc", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            While Not rst.EOF
                ComboBox1.Items.Add(rst.Fields("nombre").Value.ToString)
                rst.MoveNext()
            End While
            rst.Close()

            ComboBox2.Items.Clear()
            ComboBox2.Items.Add("")
            ' A station of zero or less lists every client; a positive station filters through the
            ' bound parameter as text.
            If var_estacion > 0 Then
                rst.Open(comando_sql("select cuenta,nombre from cliente where estacion = ? order by nombre", CStr(var_estacion)), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            Else
                rst.Open("select cuenta,nombre from cliente order by nombre", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            End If
            While Not rst.EOF
                ' ComboBox2_SelectedIndexChanged takes the last four characters of this text as
                ' the account, for example "Acme - 0123" gives "0123", so it relies on
                ' four-character accounts.
                ComboBox2.Items.Add(rst.Fields("nombre").Value.ToString & " - " & rst.Fields("cuenta").Value.ToString)
                rst.MoveNext()
            End While
            rst.Close()

            ListBox2.Items.Clear()
            rst.Open("select nombre from tipos order by nombre asc", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            While Not rst.EOF
                ' Types with an empty name are left out of the filter list.
                If rst.Fields("nombre").Value.ToString <> "" Then ListBox2.Items.Add(rst.Fields("nombre").Value.ToString)
                rst.MoveNext()
            End While
            rst.Close()

            ListView1.Items.Clear()
            If var_estacion > 0 Then
                rst.Open(comando_sql("select particiones.cuenta_mst, particiones.nom_cuenta, particiones.num_part, particiones.particion from particiones, cliente where particiones.cuenta_mst = cliente.cuenta and cliente.estacion = ? order by particiones.cuenta_mst, particiones.num_part", CStr(var_estacion)), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            Else
                rst.Open("select cuenta_mst, nom_cuenta, num_part, particion from particiones order by cuenta_mst, num_part", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            End If
            While Not rst.EOF
                ' ListViewItem.SubItems(0) is the item's own Text, so the three added subitems
                ' land at indexes 1 to 3, which puts num_part at SubItems(2).
                With ListView1.Items.Add(rst.Fields("cuenta_mst").Value.ToString)
                    .SubItems.Add(rst.Fields("nom_cuenta").Value.ToString)
                    .SubItems.Add(rst.Fields("num_part").Value.ToString)
                    .SubItems.Add(rst.Fields("particion").Value.ToString)
                End With
                rst.MoveNext()
            End While
            rst.Close()
        Catch ex As Exception
            ' State above zero means the recordset is still open; closing it only then keeps Close
            ' from raising a second error inside the Catch.
            If rst.State > 0 Then rst.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Lists the partitions of the chosen account as "number name", the form appendText cuts the
    ''' number from.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Dim rst As New ADODB.Recordset
        Try
            ListBox1.Items.Clear()
            Label10.Text = ""
            If ComboBox2.Text = "" Then Exit Sub
            ' For "Acme - 0123" this gives "0123"; the blank first entry returns earlier with the
            ' list and label left empty.
            Dim cuenta As String = Microsoft.VisualBasic.Right(ComboBox2.Text, 4)
            rst.Open(comando_sql("select num_part, particion, nom_cuenta from particiones where cuenta_mst = ? order by num_part", cuenta), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            While Not rst.EOF
                ListBox1.Items.Add(rst.Fields("num_part").Value.ToString & " " & rst.Fields("particion").Value.ToString)
                ' Label10 keeps the account name from the last row read; with no partitions it
                ' stays empty.
                Label10.Text = rst.Fields("nom_cuenta").Value.ToString
                rst.MoveNext()
            End While
            rst.Close()
        Catch ex As Exception
            If rst.State > 0 Then rst.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Checks the choices and builds the report through Container_hst.appendText.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' Takes the day from one picker and the time of day from the other: day D from
            ' DateTimePicker1 and 08:00 from DateTimePicker3 give day D at 08:00.
            Dim desde As DateTime = DateTimePicker1.Value.Date.Add(DateTimePicker3.Value.TimeOfDay)
            Dim hasta As DateTime = DateTimePicker2.Value.Date.Add(DateTimePicker4.Value.TimeOfDay)
            ' Equal start and end pass; only a start later than the end is refused.
            If desde > hasta Then
                If idioma = "English" Then
                    MsgBox("The Start Date and Time must be before the End Date and Time", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("La Fecha y Hora Inicial debe ser anterior a la Fecha y Hora Final", MsgBoxStyle.Exclamation)
                End If
                Exit Sub
            End If
            If RadioButton1.Checked Then
                ' Only the case of both a group and an account is refused; one of them alone, or
                ' neither, goes on to the report.
                If ComboBox1.Text <> "" And ComboBox2.Text <> "" Then
                    If idioma = "English" Then
                        MsgBox("Choose a Group or an Account, not both", MsgBoxStyle.Exclamation)
                    Else
                        MsgBox("Elija un Grupo o una Cuenta, no ambos", MsgBoxStyle.Exclamation)
                    End If
                    Exit Sub
                End If
            ElseIf RadioButton2.Checked Then
                If ListView1.CheckedItems.Count = 0 Then
                    If idioma = "English" Then
                        MsgBox("Check One or More Partitions", MsgBoxStyle.Exclamation)
                    Else
                        MsgBox("Marque una o varias Particiones", MsgBoxStyle.Exclamation)
                    End If
                    Exit Sub
                End If
            End If
            ' The progress bar is reset before each run because appendText receives ProgressBar1
            ' to report its progress.
            ProgressBar1.Value = 0
            ' Only the time range and the selection mode are checked here; appendText reads the
            ' dates, filters, layout and export choice from the controls it is given.
            Delegates_reporte_hist.reporte_hist.Container_hst.appendText(Me, ComboBox1, ComboBox2, ListBox1, ListBox2, DateTimePicker1, DateTimePicker2, DateTimePicker3, DateTimePicker4, CheckBox1, CheckBox2, SaveFileDialog1, ProgressBar1, Label11, RadioButton1, RadioButton2, ListView1)
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub frm_repf_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Close()
    End Sub
End Class
