Imports ADODB
''' <summary>
''' Technicians (tecnicos) of this station: name, phone, mail and company. Choosing a row of
''' ListView1 loads it for editing; Save (Button1) updates the chosen technician or adds a new one,
''' Delete (Button2) removes the chosen one. carg_var tells which form opened this one, so that form's
''' technician list is refreshed when this one closes.
''' </summary>
Public Class Frm_tecnicos
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Name of the calling form, set by carg_var ("mantenimiento" or "averia").
    ''' </summary>
    Dim var_llamada As String = ""
    ''' <summary>
    ''' Id of the technician loaded for editing; empty when a new one is being entered.
    ''' </summary>
    Dim id_tecnico As String = ""

    Friend Sub carg_var(ByVal llamada As String)
        var_llamada = llamada
    End Sub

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

    Private Sub limpia_campos()
        id_tecnico = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
    End Sub

    ''' <summary>
    ''' Lists the technicians of this station (all of them when no station is set), as
    ''' Frm_mantenimiento does for its combo.
    ''' </summary>
    Private Sub actualiza_lv1()
        Dim rst As New ADODB.Recordset
        Try
            ListView1.Items.Clear()
            If var_estacion > 0 Then
                rst.Open(comando_sql("select * from tecnicos where estacion = ? order by nombre", CStr(var_estacion)), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            Else
                rst.Open("select * from tecnicos order by nombre", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            End If
            While Not rst.EOF
                With ListView1.Items.Add(rst.Fields("nombre").Value.ToString)
                    .SubItems.Add(rst.Fields("telefono").Value.ToString)
                    .SubItems.Add(rst.Fields("empresa").Value.ToString)
                    .SubItems.Add(rst.Fields("correo").Value.ToString)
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

    Private Sub Frm_tecnicos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_tecnicos()
        limpia_campos()
        actualiza_lv1()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If ListView1.SelectedItems.Count > 0 Then
            With ListView1.SelectedItems(0)
                TextBox1.Text = .Text
                TextBox2.Text = .SubItems(1).Text
                TextBox4.Text = .SubItems(2).Text
                TextBox3.Text = .SubItems(3).Text
                id_tecnico = .SubItems(4).Text
            End With
        End If
    End Sub

    ''' <summary>
    ''' The name is required. Updates the technician loaded from the list, or adds a new one under
    ''' this station.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter the Name of the Technical", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Ingrese el Nombre del Técnico", MsgBoxStyle.Exclamation)
                End If
                Exit Sub
            End If
            If id_tecnico <> "" Then
                comando_sql("update tecnicos set nombre = ?, telefono = ?, correo = ?, empresa = ? where id = ?", TextBox1.Text, TextBox2.Text, TextBox3.Text, TextBox4.Text, id_tecnico).Execute()
            Else
                comando_sql("insert into tecnicos (nombre,telefono,correo,empresa,estacion) values (?,?,?,?,?)", TextBox1.Text, TextBox2.Text, TextBox3.Text, TextBox4.Text, CStr(var_estacion)).Execute()
            End If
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
                comando_sql("delete from tecnicos where id = ?", ListView1.SelectedItems(0).SubItems(4).Text).Execute()
            End If
            limpia_campos()
            actualiza_lv1()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the technician list of the form that opened this one.
    ''' </summary>
    Private Sub Frm_tecnicos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            If var_llamada = "mantenimiento" Then
                Frm_mantenimiento.actualiza_cb2()
            ElseIf var_llamada = "averia" Then
                Frm_averia.carga_tecnicos()
            End If
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    Private Sub Frm_tecnicos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Close()
    End Sub
End Class
