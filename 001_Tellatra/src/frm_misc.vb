' Edits four lookup tables over the shared dbs connection and opens related windows. Every query
' with user values goes through comando_sql, which binds its string arguments to the ? marks in
' order, or through existe, which only asks whether a query returns a row. Cities and groups
' follow the same pattern. A *_mod field is empty for a new entry or holds the key of the row
' being modified; Save reads it to choose insert or update, and list selection checks it so that
' an edit in progress is not overwritten. Cities are keyed by name and groups by id, so renaming a
' city also rewrites cliente rows.
Imports ADODB
''' <summary>
''' Miscellaneous settings. TabControl1 pages: Cities (ciudad: name with three police, three
''' firefighter and three hospital phones; Button1 to Button5 New, Save, Modify, Delete, Cancel),
''' Groups (grupos: name and description; Button6 to Button10 the same, Button18 opens the group's
''' mail list in frm_correos_group and Button14 to Button16 its SMS, WhatsApp and notification
''' lists), Types (tipos: Button11 to Button13 New, Save, Cancel), Holidays, Backup and Station (this
''' station and the stations now running). New clears the fields, Modify takes the row chosen in
''' the list, Save inserts a new row or updates the modified one, Cancel drops the edit. The menu
''' opens the comments (frm_comentarios) and shows the registration state.
''' </summary>
Public Class frm_misc
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Name of the city and id of the group being modified; empty while a new one is entered.
    ''' </summary>
    Dim ciudad_mod As String = ""
    Dim grupo_mod As String = ""

    ''' <summary>
    ''' Builds a command on the shared dbs connection and appends every value, in argument order, as
    ''' a wide-text input parameter, so the values must follow the order of the ? marks. A Nothing
    ''' value is sent as an empty string, and each size is at least 1: "Lima" gives 4 and "" gives
    ''' 1.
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

    ''' <summary>
    ''' Returns True when the query yields at least one row; the recordset is closed before
    ''' returning, and errors are left to the caller's Try.
    ''' </summary>
    Private Function existe(ByVal sql As String, ByVal ParamArray valores() As String) As Boolean
        Dim rst As New ADODB.Recordset
        rst.Open(comando_sql(sql, valores), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
        Dim hay As Boolean = Not rst.EOF
        rst.Close()
        Return hay
    End Function

    Private Sub mensaje_nombre()
        If idioma = "English" Then
            MsgBox("Enter the Name", MsgBoxStyle.Exclamation)
        Else
            MsgBox("Ingrese el Nombre", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub mensaje_elegir()
        If idioma = "English" Then
            MsgBox("Choose a Record of the List", MsgBoxStyle.Exclamation)
        Else
            MsgBox("Elija un Registro de la Lista", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub mensaje_existe()
        If idioma = "English" Then
            MsgBox("The Name Already Exists", MsgBoxStyle.Exclamation)
        Else
            MsgBox("El Nombre ya Existe", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the user answers Yes; the title and text follow idioma.
    ''' </summary>
    Private Function borrar_si() As Boolean
        Dim resp As String
        If idioma = "English" Then
            resp = MsgBox("You Want to Delete Register", MsgBoxStyle.YesNo, "Delete")
        Else
            resp = MsgBox("Desea Eliminar el Registro", MsgBoxStyle.YesNo, "Borrar")
        End If
        Return resp = vbYes
    End Function

    ''' <summary>
    ''' Both editors start in new-entry mode. Each list then fills under its own Try, so one failing
    ''' table does not stop the others from loading.
    ''' </summary>
    Private Sub frm_misc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_misc()
        limpia_ciudad()
        limpia_grupo()
        TextBox13.Text = ""
        actualiza_ciudades()
        actualiza_grupos()
        actualiza_tipos()
        actualiza_estaciones()
    End Sub

#Region "Ciudades"
    ''' <summary>
    ''' The order matches carga_ciudad: TextBox1 is the name, 2 to 4 police, 5 to 7 firefighters, 8
    ''' to 10 hospital.
    ''' </summary>
    Private Function cajas_ciudad() As TextBox()
        Return New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9, TextBox10}
    End Function

    ''' <summary>
    ''' Also leaves modify mode, so the next Save inserts.
    ''' </summary>
    Private Sub limpia_ciudad()
        ciudad_mod = ""
        For Each txt As TextBox In cajas_ciudad()
            txt.Text = ""
        Next
    End Sub

    ''' <summary>
    ''' The list shows the name and only the first phone of each service; the name in the first
    ''' column is the key that carga_ciudad, Modify and Delete read.
    ''' </summary>
    Private Sub actualiza_ciudades()
        Dim rst As New ADODB.Recordset
        Try
            ListView1.Items.Clear()
            rst.Open("select * from ciudad order by nombre asc", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            While Not rst.EOF
                With ListView1.Items.Add(rst.Fields("nombre").Value.ToString)
                    .SubItems.Add(rst.Fields("telef_pol1").Value.ToString)
                    .SubItems.Add(rst.Fields("telef_bomb1").Value.ToString)
                    .SubItems.Add(rst.Fields("telef_hosp1").Value.ToString)
                End With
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
    ''' Shows the chosen city's phones.
    ''' </summary>
    Private Sub carga_ciudad(ByVal nombre As String)
        Dim rst As New ADODB.Recordset
        Try
            ' Reads by name, the city key in this form; if no row matches, the boxes keep what
            ' they had.
            rst.Open(comando_sql("select * from ciudad where nombre = ?", nombre), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If Not rst.EOF Then
                TextBox1.Text = rst.Fields("nombre").Value.ToString
                TextBox2.Text = rst.Fields("telef_pol1").Value.ToString
                TextBox3.Text = rst.Fields("telef_pol2").Value.ToString
                TextBox4.Text = rst.Fields("telef_pol3").Value.ToString
                TextBox5.Text = rst.Fields("telef_bomb1").Value.ToString
                TextBox6.Text = rst.Fields("telef_bomb2").Value.ToString
                TextBox7.Text = rst.Fields("telef_bomb3").Value.ToString
                TextBox8.Text = rst.Fields("telef_hosp1").Value.ToString
                TextBox9.Text = rst.Fields("telef_hosp2").Value.ToString
                TextBox10.Text = rst.Fields("telef_hosp3").Value.ToString
            End If
            rst.Close()
        Catch ex As Exception
            If rst.State > 0 Then rst.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        ' Selection only previews while no city is being modified, so clicking another row during
        ' an edit cannot overwrite the boxes being edited.
        If ListView1.SelectedItems.Count > 0 And ciudad_mod = "" Then
            carga_ciudad(ListView1.SelectedItems(0).Text)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        limpia_ciudad()
        TextBox1.Focus()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            If TextBox1.Text = "" Then
                mensaje_nombre()
                Exit Sub
            End If
            ' In modify mode the duplicate check runs only when the name has changed, because the
            ' city's own row would always match its old name. For example, changing Lima to Cusco
            ' is refused when Cusco exists, while editing only Lima's phones skips the check.
            If ciudad_mod <> "" Then
                If TextBox1.Text <> ciudad_mod AndAlso existe("select nombre from ciudad where nombre = ?", TextBox1.Text) Then
                    mensaje_existe()
                    Exit Sub
                End If
                ' The where clause takes ciudad_mod, the name before the edit, as the eleventh
                ' parameter after the ten new values.
                comando_sql("update ciudad set nombre = ?, telef_pol1 = ?, telef_pol2 = ?, telef_pol3 = ?, telef_bomb1 = ?, telef_bomb2 = ?, telef_bomb3 = ?, telef_hosp1 = ?, telef_hosp2 = ?, telef_hosp3 = ? where nombre = ?", TextBox1.Text, TextBox2.Text, TextBox3.Text, TextBox4.Text, TextBox5.Text, TextBox6.Text, TextBox7.Text, TextBox8.Text, TextBox9.Text, TextBox10.Text, ciudad_mod).Execute()
                ' Clients store their city by name, so every cliente row with the old name is
                ' moved to the new one.
                comando_sql("update cliente set ciudad = ? where ciudad = ?", TextBox1.Text, ciudad_mod).Execute()
            Else
                ' New city: any existing row with the same name blocks the insert.
                If existe("select nombre from ciudad where nombre = ?", TextBox1.Text) Then
                    mensaje_existe()
                    Exit Sub
                End If
                comando_sql("insert into ciudad (nombre,telef_pol1,telef_pol2,telef_pol3,telef_bomb1,telef_bomb2,telef_bomb3,telef_hosp1,telef_hosp2,telef_hosp3) values (?,?,?,?,?,?,?,?,?,?)", TextBox1.Text, TextBox2.Text, TextBox3.Text, TextBox4.Text, TextBox5.Text, TextBox6.Text, TextBox7.Text, TextBox8.Text, TextBox9.Text, TextBox10.Text).Execute()
            End If
            ' Reached only after a successful write; the early exits above keep the fields and the
            ' mode so the entry can be corrected.
            limpia_ciudad()
            actualiza_ciudades()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If ListView1.SelectedItems.Count = 0 Then
            mensaje_elegir()
            Exit Sub
        End If
        ' ciudad_mod takes the list text, the name as stored, so later typing in TextBox1 does not
        ' change which row the update targets.
        carga_ciudad(ListView1.SelectedItems(0).Text)
        ciudad_mod = ListView1.SelectedItems(0).Text
        TextBox1.Focus()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            If ListView1.SelectedItems.Count = 0 Then
                mensaje_elegir()
                Exit Sub
            End If
            If borrar_si() Then
                ' Deletes by the selected row's name, whether or not an edit is in progress.
                comando_sql("delete from ciudad where nombre = ?", ListView1.SelectedItems(0).Text).Execute()
                limpia_ciudad()
                actualiza_ciudades()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        limpia_ciudad()
    End Sub
#End Region

#Region "Grupos"
    ''' <summary>
    ''' Leaves modify mode, so the next Save inserts.
    ''' </summary>
    Private Sub limpia_grupo()
        grupo_mod = ""
        TextBox11.Text = ""
        TextBox12.Text = ""
    End Sub

    Private Sub actualiza_grupos()
        Dim rst As New ADODB.Recordset
        Try
            ListView2.Items.Clear()
            rst.Open("select * from grupos order by nombre asc", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            While Not rst.EOF
                ' The third column holds the id, the key that every group action reads through
                ' SubItems(2).
                With ListView2.Items.Add(rst.Fields("nombre").Value.ToString)
                    .SubItems.Add(rst.Fields("descripcion").Value.ToString)
                    .SubItems.Add(rst.Fields("id").Value.ToString)
                End With
                rst.MoveNext()
            End While
            rst.Close()
        Catch ex As Exception
            If rst.State > 0 Then rst.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub ListView2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged
        ' Fills the boxes straight from the list columns without a query, and only outside modify
        ' mode.
        If ListView2.SelectedItems.Count > 0 And grupo_mod = "" Then
            TextBox11.Text = ListView2.SelectedItems(0).Text
            TextBox12.Text = ListView2.SelectedItems(0).SubItems(1).Text
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        limpia_grupo()
        TextBox11.Focus()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Try
            If TextBox11.Text = "" Then
                mensaje_nombre()
                Exit Sub
            End If
            If grupo_mod <> "" Then
                ' Excluding the group's own id lets a modified group keep its name; for example,
                ' renaming group 4 to Norte is refused only when another id already uses Norte.
                If existe("select id from grupos where nombre = ? and id <> ?", TextBox11.Text, grupo_mod) Then
                    mensaje_existe()
                    Exit Sub
                End If
                ' The row is found by id, so a rename needs no change in other tables.
                comando_sql("update grupos set nombre = ?, descripcion = ? where id = ?", TextBox11.Text, TextBox12.Text, grupo_mod).Execute()
            Else
                If existe("select id from grupos where nombre = ?", TextBox11.Text) Then
                    mensaje_existe()
                    Exit Sub
                End If
                ' Only the name and description are inserted; the id is not supplied here, so the
                ' table provides it.
                comando_sql("insert into grupos (nombre,descripcion) values (?,?)", TextBox11.Text, TextBox12.Text).Execute()
            End If
            limpia_grupo()
            actualiza_grupos()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If ListView2.SelectedItems.Count = 0 Then
            mensaje_elegir()
            Exit Sub
        End If
        TextBox11.Text = ListView2.SelectedItems(0).Text
        TextBox12.Text = ListView2.SelectedItems(0).SubItems(1).Text
        ' Stores the id, not the name, as the key for the update.
        grupo_mod = ListView2.SelectedItems(0).SubItems(2).Text
        TextBox11.Focus()
    End Sub

    ''' <summary>
    ''' Deletes the chosen group and takes its accounts out of it (grupos1).
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Try
            If ListView2.SelectedItems.Count = 0 Then
                mensaje_elegir()
                Exit Sub
            End If
            If borrar_si() Then
                ' Read once so both deletes use the same id; the memberships in grupos1 go first,
                ' then the group row.
                Dim id As String = ListView2.SelectedItems(0).SubItems(2).Text
                comando_sql("delete from grupos1 where id_grupo = ?", id).Execute()
                comando_sql("delete from grupos where id = ?", id).Execute()
                limpia_grupo()
                actualiza_grupos()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        limpia_grupo()
    End Sub

    ''' <summary>
    ''' Mail list of the chosen group: frm_correos_group keys its rows on the group id.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Try
            If ListView2.SelectedItems.Count = 0 Then
                mensaje_elegir()
                Exit Sub
            End If
            ' Loads the group id and name into the default instance of frm_correos_group before
            ' showing it modally. ShowDialog requires a top-level form, and this form waits until
            ' the list window closes.
            frm_correos_group.cargar_correo(ListView2.SelectedItems(0).SubItems(2).Text, ListView2.SelectedItems(0).Text)
            frm_correos_group.TopLevel = True
            frm_correos_group.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Try
            If ListView2.SelectedItems.Count = 0 Then
                mensaje_elegir()
                Exit Sub
            End If
            ' Same sequence as the mail list, for the SMS list window.
            Frm_sms_group.cargar_sms(ListView2.SelectedItems(0).SubItems(2).Text, ListView2.SelectedItems(0).Text)
            Frm_sms_group.TopLevel = True
            Frm_sms_group.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Try
            If ListView2.SelectedItems.Count = 0 Then
                mensaje_elegir()
                Exit Sub
            End If
            ' Same sequence again; this window's loader is also named cargar_sms.
            frm_whats_group.cargar_sms(ListView2.SelectedItems(0).SubItems(2).Text, ListView2.SelectedItems(0).Text)
            frm_whats_group.TopLevel = True
            frm_whats_group.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Try
            If ListView2.SelectedItems.Count = 0 Then
                mensaje_elegir()
                Exit Sub
            End If
            ' Same sequence, with cargar_notify for the notification list.
            frm_notify_group.cargar_notify(ListView2.SelectedItems(0).SubItems(2).Text, ListView2.SelectedItems(0).Text)
            frm_notify_group.TopLevel = True
            frm_notify_group.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub
#End Region

#Region "Tipos"
    ''' <summary>
    ''' Types only have New, Save and Cancel here; the list is rebuilt after each insert.
    ''' </summary>
    Private Sub actualiza_tipos()
        Dim rst As New ADODB.Recordset
        Try
            ListView3.Items.Clear()
            rst.Open("select nombre from tipos order by nombre asc", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            While Not rst.EOF
                ListView3.Items.Add(rst.Fields("nombre").Value.ToString)
                rst.MoveNext()
            End While
            rst.Close()
        Catch ex As Exception
            If rst.State > 0 Then rst.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        TextBox13.Text = ""
        TextBox13.Focus()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Try
            If TextBox13.Text = "" Then
                mensaje_nombre()
                Exit Sub
            End If
            ' Duplicate names are refused before the insert; types have no modify mode.
            If existe("select nombre from tipos where nombre = ?", TextBox13.Text) Then
                mensaje_existe()
                Exit Sub
            End If
            comando_sql("insert into tipos (nombre) values (?)", TextBox13.Text).Execute()
            TextBox13.Text = ""
            actualiza_tipos()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' Cancel only clears the box, since types have no edit state to drop.
        TextBox13.Text = ""
    End Sub
#End Region

    ''' <summary>
    ''' Station page: this station's number and the stations registered as running (estaciones).
    ''' </summary>
    Private Sub actualiza_estaciones()
        Dim rst As New ADODB.Recordset
        Try
            ' Shows var_estacion for this station before reading the table. Unlike the other
            ' loaders, a failure here shows no message and leaves the list as far as it was
            ' filled.
            Label9.Text = var_estacion
            ListView4.Items.Clear()
            rst.Open("select numero from estaciones order by numero", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            While Not rst.EOF
                ListView4.Items.Add(rst.Fields("numero").Value.ToString)
                rst.MoveNext()
            End While
            rst.Close()
        Catch ex As Exception
            If rst.State > 0 Then rst.Close()
            Err.Clear()
        End Try
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' The comments window opens modally, on top of this form.
        frm_comentarios.TopLevel = True
        frm_comentarios.ShowDialog()
    End Sub

    ''' <summary>
    ''' Registration stays with Procesos.VerificaRegistro; this menu only reports its answer.
    ''' </summary>
    Private Sub RegistroToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistroToolStripMenuItem.Click
        ' Each answer follows idioma; the unregistered answer uses the Critical icon.
        If Procesos.VerificaRegistro() Then
            If idioma = "English" Then
                MsgBox("The Program is Registered", MsgBoxStyle.Information)
            Else
                MsgBox("El Programa está Registrado", MsgBoxStyle.Information)
            End If
        Else
            If idioma = "English" Then
                MsgBox("The Program is not Registered", MsgBoxStyle.Critical)
            Else
                MsgBox("El Programa no está Registrado", MsgBoxStyle.Critical)
            End If
        End If
    End Sub

    Private Sub frm_misc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' A form-level KeyDown sees keys typed in child controls only when KeyPreview is on.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Close()
    End Sub
End Class
