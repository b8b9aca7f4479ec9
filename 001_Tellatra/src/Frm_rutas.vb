''' <summary>
''' Keeps the rutas table of dbs (routes of the GPS sticks, opened from Frm_dispositivos Button3):
''' Guardar adds a route under the current station, Eliminar deletes the selected one together with
''' its partitions in rutas_asigned, and Particiones (or a double-click) opens
''' frm_aplicar_rutas.cargar_evento for the selected route to choose its partitions. When the form
''' closes, Frm_dispositivos reloads its route list.
''' </summary>
Public Class Frm_rutas

    ''' <summary>
    ''' Builds a command on dbs with one text parameter per value, bound in order to the ? marks.
    ''' </summary>
    Private Function crear_comando(ByVal sql As String, ByVal ParamArray valores() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        cmd.CommandText = sql
        For Each valor As String In valores
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(valor), 1), If(valor, "")))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Lists the routes (name and id); with a station above 0 only that station's routes, as
    ''' Frm_dispositivos.carga_cb1 does.
    ''' </summary>
    Private Sub actualiza_lv1()
        Try
            ListView1.Items.Clear()
            Dim rs_rutas As New ADODB.Recordset
            If Val(var_estacion) > 0 Then
                rs_rutas.Open(crear_comando("select id, nombre from rutas where estacion = ? order by nombre asc", var_estacion), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Else
                rs_rutas.Open("select id, nombre from rutas order by nombre asc", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            End If
            Do While Not rs_rutas.EOF
                ListView1.Items.Add(rs_rutas.Fields("nombre").Value.ToString).SubItems.Add(rs_rutas.Fields("id").Value.ToString)
                rs_rutas.MoveNext()
            Loop
            rs_rutas.Close()
            rs_rutas = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Frm_rutas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If idioma = "English" Then
            Me.Text = "Routes"
            SalirToolStripMenuItem.Text = "Exit"
            Label1.Text = "Route Name"
            Button1.Text = "Save"
            Button2.Text = "Delete"
            Button3.Text = "Partitions"
            ListView1.Columns(0).Text = "Route"
        End If
        TextBox1.Text = ""
        actualiza_lv1()
    End Sub

    ''' <summary>
    ''' Adds a route with the typed name; a name that already exists is refused.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            If TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter the Route Name", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Ingrese el Nombre de la Ruta", MsgBoxStyle.Exclamation)
                End If
                Exit Sub
            End If
            Dim rs_ruta As New ADODB.Recordset
            rs_ruta.Open(crear_comando("select nombre from rutas where nombre = ?", TextBox1.Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Dim existe As Boolean = Not rs_ruta.EOF
            rs_ruta.Close()
            rs_ruta = Nothing
            If existe Then
                If idioma = "English" Then
                    MsgBox("Route Already Exists", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("La Ruta Ya Existe", MsgBoxStyle.Exclamation)
                End If
                Exit Sub
            End If
            crear_comando("insert into rutas (nombre, estacion) values (?,?)", TextBox1.Text, var_estacion).Execute()
            TextBox1.Text = ""
            actualiza_lv1()
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected route and its partition list after a Yes/No question, so a later route
    ''' with the same name starts empty.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            If ListView1.Items.Count > 0 AndAlso ListView1.SelectedItems.Count > 0 Then
                Dim resp As String
                If idioma = "English" Then
                    resp = MsgBox("Delete Route??", MsgBoxStyle.YesNo)
                Else
                    resp = MsgBox("Desea Borrar la Ruta??", MsgBoxStyle.YesNo)
                End If
                If resp = MsgBoxResult.Yes Then
                    crear_comando("delete from rutas_asigned where id_ruta = ?", ListView1.FocusedItem.SubItems(1).Text).Execute()
                    crear_comando("delete from rutas where id = ?", ListView1.FocusedItem.SubItems(1).Text).Execute()
                    actualiza_lv1()
                End If
            Else
                If idioma = "English" Then
                    MsgBox("Select a Route", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Elija una Ruta", MsgBoxStyle.Exclamation)
                End If
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the partition list of the selected route (id and name), modally.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click, ListView1.DoubleClick
        Try
            If ListView1.Items.Count > 0 AndAlso ListView1.SelectedItems.Count > 0 Then
                frm_aplicar_rutas.cargar_evento(ListView1.FocusedItem.SubItems(1).Text, ListView1.FocusedItem.Text)
                frm_aplicar_rutas.TopLevel = True
                frm_aplicar_rutas.ShowDialog()
            Else
                If idioma = "English" Then
                    MsgBox("Select a Route", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Elija una Ruta", MsgBoxStyle.Exclamation)
                End If
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub Frm_rutas_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Routes added or deleted here show up in the route list of Frm_dispositivos.
        Frm_dispositivos.carga_cb1()
    End Sub
End Class
