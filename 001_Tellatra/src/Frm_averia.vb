' Keeps the entries of the averia table on the shared connection dbs. Load creates the table if
' needed, fills the client and technician combos, clears the fields and lists every entry.
' Choosing a row in the list loads it and sets id_averia, which switches Save from insert to
' update. limpia_campos clears id_averia again after each save or delete, so the next Save
' inserts. Every query that carries a value goes through comando_sql, so values are bound as
' parameters and never pasted into the SQL.
Imports ADODB
''' <summary>
''' Digital board: faults and tasks (table averia) written for a client and a technician. ListView1
''' lists them, newest first, with technician, date, time, client, comment and id. Save (Button1)
''' adds a new one or, when one was chosen in the list, updates it; Delete (Button2) removes the
''' chosen one. fecha and hora keep when the entry was made, fecha_r and hora_r when it was last
''' saved. The menu opens the technicians and the board report.
''' </summary>
Public Class Frm_averia
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Id of the entry chosen in the list; empty while a new one is being written.
    ''' </summary>
    Dim id_averia As String = ""

    ''' <summary>
    ''' Binds each value, in order, to the next ? mark as a text input parameter. For example,
    ''' comando_sql("... where id = ?", "7") gives one parameter of size 1 holding "7".
    ''' </summary>
    Private Function comando_sql(ByVal sql As String, ByVal ParamArray valores() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        cmd.CommandType = CommandTypeEnum.adCmdText
        cmd.CommandText = sql
        For Each valor As String In valores
            ' A Nothing value becomes an empty string, so .Length below cannot fail. The size is
            ' kept at 1 or more, so an empty value still gets a positive size.
            Dim texto As String = If(valor, "")
            cmd.Parameters.Append(cmd.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, texto.Length), texto))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Fills the technician combo with the names of this station's technicians.
    ''' </summary>
    Friend Sub carga_tecnicos()
        Dim rst As New ADODB.Recordset
        Try
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add("")
            ' When var_estacion is above 0, only that station's technicians are listed; otherwise
            ' every technician is listed. Choosing the empty first entry leaves ComboBox2.Text
            ' empty, which Save rejects.
            If var_estacion > 0 Then
                rst.Open(comando_sql("select nombre from tecnicos where estacion = ? order by nombre", CStr(var_estacion)), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            Else
                rst.Open("select nombre from tecnicos order by nombre", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            End If
            While Not rst.EOF
                ComboBox2.Items.Add(rst.Fields("nombre").Value.ToString)
                rst.MoveNext()
            End While
            rst.Close()
        Catch ex As Exception
            ' Close runs only when the recordset is still open, because the failure may have
            ' happened before or after Open.
            If rst.State > 0 Then rst.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the client combo as "name - account", the form frm_Bitacora uses.
    ''' </summary>
    Private Sub carga_clientes()
        Dim rst As New ADODB.Recordset
        Try
            ComboBox1.Items.Clear()
            If var_estacion > 0 Then
                rst.Open(comando_sql("select cuenta,nombre from cliente where estacion = ? order by nombre", CStr(var_estacion)), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            Else
                rst.Open("select cuenta,nombre from cliente order by nombre", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            End If
            While Not rst.EOF
                ' Save writes this "name - account" text unchanged into the cliente column.
                ComboBox1.Items.Add(rst.Fields("nombre").Value.ToString & " - " & rst.Fields("cuenta").Value.ToString)
                rst.MoveNext()
            End While
            rst.Close()
        Catch ex As Exception
            If rst.State > 0 Then rst.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub actualiza_lv1()
        Dim rst As New ADODB.Recordset
        Try
            ListView1.Items.Clear()
            ' fecha and hora are stored as zero-padded text ("yyyy-MM-dd", "HH:mm:ss"), so text
            ' order matches time order. For example, "09:05:00" sorts before "14:30:00".
            rst.Open("select * from averia order by fecha desc, hora desc", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            While Not rst.EOF
                ' The column order puts the id at subitem 5. The selection handler and Delete read
                ' the id from there.
                With ListView1.Items.Add(rst.Fields("dtecnico").Value.ToString)
                    .SubItems.Add(rst.Fields("fecha").Value.ToString)
                    .SubItems.Add(rst.Fields("hora").Value.ToString)
                    .SubItems.Add(rst.Fields("cliente").Value.ToString)
                    .SubItems.Add(rst.Fields("comentario").Value.ToString)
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

    Private Sub limpia_campos()
        ' An empty id_averia puts Save back into insert mode.
        id_averia = ""
        ComboBox1.Text = ""
        ' -1 leaves no technician chosen, unlike the empty entry at index 0.
        ComboBox2.SelectedIndex = -1
        TextBox1.Text = ""
        TextBox2.Text = ""
    End Sub

    ''' <summary>
    ''' Creates the averia table when it is missing, the way frm_comentarios creates its table.
    ''' </summary>
    Private Sub Frm_averia_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_averia()
        Try
            ' The serial id numbers new rows by itself, so the insert in Save leaves id out. Any
            ' failure here is ignored, so the loads below still run and report their own errors.
            dbs.Execute("create table if not exists averia (id serial, fecha varchar(25) null, hora varchar(25) null, cliente varchar(255) null, fecha_r varchar(25) null, hora_r varchar(25) null, dtecnico varchar(255) null, detalle text null, comentario text null)")
        Catch ex As Exception
            Err.Clear()
        End Try
        ' The combos are filled before limpia_campos, which then clears the selections made in
        ' them.
        carga_clientes()
        carga_tecnicos()
        limpia_campos()
        actualiza_lv1()
    End Sub

    ''' <summary>
    ''' Loads the chosen entry into the fields, so Save updates it.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Dim rst As New ADODB.Recordset
        Try
            ' This handler also fires when the selection empties, for example when actualiza_lv1
            ' clears the list. Leaving here keeps the fields and id_averia as they are.
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            rst.Open(comando_sql("select * from averia where id = ?", ListView1.SelectedItems(0).SubItems(5).Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If Not rst.EOF Then
                id_averia = rst.Fields("id").Value.ToString
                ComboBox1.Text = rst.Fields("cliente").Value.ToString
                ComboBox2.Text = rst.Fields("dtecnico").Value.ToString
                TextBox1.Text = rst.Fields("detalle").Value.ToString
                TextBox2.Text = rst.Fields("comentario").Value.ToString
            End If
            rst.Close()
        Catch ex As Exception
            If rst.State > 0 Then rst.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Client, technician and task are required.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' Only client, technician and task are checked; the comment in TextBox2 may be empty.
            If ComboBox1.Text = "" Or ComboBox2.Text = "" Or TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter Client, Technical and Tasks", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Ingrese Cliente, Técnico y Tareas", MsgBoxStyle.Exclamation)
                End If
                Exit Sub
            End If
            ' The formats match the text sort used in actualiza_lv1.
            Dim fecha As String = Format(Now, "yyyy-MM-dd")
            Dim hora As String = Format(Now, "HH:mm:ss")
            ' An update sets only fecha_r and hora_r, so the first fecha and hora stay. An insert
            ' writes the same time into both pairs.
            If id_averia <> "" Then
                comando_sql("update averia set cliente = ?, dtecnico = ?, detalle = ?, comentario = ?, fecha_r = ?, hora_r = ? where id = ?", ComboBox1.Text, ComboBox2.Text, TextBox1.Text, TextBox2.Text, fecha, hora, id_averia).Execute()
            Else
                comando_sql("insert into averia (fecha,hora,cliente,fecha_r,hora_r,dtecnico,detalle,comentario) values (?,?,?,?,?,?,?,?)", fecha, hora, ComboBox1.Text, fecha, hora, ComboBox2.Text, TextBox1.Text, TextBox2.Text).Execute()
            End If
            ' Clearing before reloading returns the form to insert mode with the saved entry now
            ' shown in the list.
            limpia_campos()
            actualiza_lv1()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            If ListView1.SelectedItems.Count = 0 Then
                If idioma = "English" Then
                    MsgBox("Choose a record to delete", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Elija un registro para eliminar", MsgBoxStyle.Exclamation)
                End If
                Exit Sub
            End If
            Dim resp As String
            If idioma = "English" Then
                resp = MsgBox("You Want to Delete Register", MsgBoxStyle.YesNo, "Delete")
            Else
                resp = MsgBox("Desea Eliminar el Registro", MsgBoxStyle.YesNo, "Borrar")
            End If
            If resp = vbYes Then
                ' The id comes from the selected row's subitem 5, not from id_averia.
                comando_sql("delete from averia where id = ?", ListView1.SelectedItems(0).SubItems(5).Text).Execute()
                limpia_campos()
                actualiza_lv1()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' The technician combo is not reloaded here when this dialog closes; carga_tecnicos is
        ' Friend, so it can be called from outside this form.
        Frm_tecnicos.carg_var("averia")
        Frm_tecnicos.TopLevel = True
        Frm_tecnicos.ShowDialog()
    End Sub

    Private Sub ReportesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportesToolStripMenuItem.Click
        Frm_rep_averia.TopLevel = True
        Frm_rep_averia.ShowDialog()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = valida_textbox(TextBox2.Text)
    End Sub

    Private Sub Frm_averia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Close()
    End Sub
End Class
