' Keeps the GPRS sticks stored in disp_gps and links each one to its notification settings.
' actualiza_lv1 fills ListView1 from disp_gps, filtered by var_estacion. For each stick it calls
' primer_valor three times to fetch the first mail, SMS number and port set up for the tag. All
' queries go through comando_sql, which binds values by position. Picking a row copies its tag and
' name into the text boxes, and Save uses them to choose between update and insert. Delete and the
' four notification buttons check elegido first. The list is rebuilt after saving, after deleting
' and when the mail or SMS form closes.
Imports ADODB
''' <summary>
''' GPRS sticks: the GPS devices of disp_gps, whose id_disp is the tag the notification forms
''' (frm_correos_tag_gprs, frm_sms_tag_gprs, frm_whats_tag_gprs, frm_notify_tag_gprs) key their
''' rows on. ListView1 shows id, tag, name, the first mail and the first SMS number with its port
''' configured for the tag. Save (Button1) renames the stick of the typed tag or adds it, Delete
''' (Button2) removes the chosen stick, and Mail (Button18), SMS, WhatsApp and Notify open the
''' matching form for the chosen stick.
''' </summary>
Public Class frm_batones
    Dim lengua As New lenguaje

    ''' <summary>
    ''' Builds a text command on dbs whose values bind in order to the ? marks of sql, each as a
    ''' Unicode input parameter. Nothing becomes empty text, and the size is the text length but
    ''' never below 1, so an empty value still gets a positive size.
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
    ''' Returns the given column of the first row of a query on the tag, or "" when there is none
    ''' or the table is missing.
    ''' </summary>
    Private Function primer_valor(ByVal sql As String, ByVal tag As String, ByVal columna As String) As String
        Dim rst As New ADODB.Recordset
        Dim valor As String = ""
        Try
            ' The tag is the only parameter, so sql must hold exactly one ? mark.
            rst.Open(comando_sql(sql, tag), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If Not rst.EOF Then valor = rst.Fields(columna).Value.ToString
            rst.Close()
        Catch ex As Exception
            If rst.State > 0 Then rst.Close()
            Err.Clear()
        End Try
        Return valor
    End Function

    ''' <summary>
    ''' Rebuilds ListView1 with columns in a fixed order: id as item text, then tag, name, mail, SMS
    ''' number and port. The selection handler, Delete and the notification buttons read these
    ''' positions, so a change here must be matched there.
    ''' </summary>
    Private Sub actualiza_lv1()
        Dim rst As New ADODB.Recordset
        Try
            ListView1.Items.Clear()
            ' A station above zero limits the list to its own sticks; zero or less shows every
            ' stick.
            If var_estacion > 0 Then
                rst.Open(comando_sql("select * from disp_gps where estacion = ?", CStr(var_estacion)), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            Else
                rst.Open("select * from disp_gps", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            End If
            While Not rst.EOF
                Dim tag As String = rst.Fields("id_disp").Value.ToString
                With ListView1.Items.Add(rst.Fields("id").Value.ToString)
                    .SubItems.Add(tag)
                    .SubItems.Add(rst.Fields("name").Value.ToString)
                    ' Each stick costs three extra queries. Because of order by id, the earliest
                    ' configured row wins: with two mails set up for one tag, the one with the
                    ' lower id is shown.
                    .SubItems.Add(primer_valor("select mail from correos_tag_gprs_conf where tag = ? order by id", tag, "mail"))
                    .SubItems.Add(primer_valor("select num_sms from sms_msj_tag_gprs_conf where tag = ? order by id", tag, "num_sms"))
                    ' Number and port come from two queries with the same filter and order, so
                    ' both belong to the tag's lowest-id SMS row.
                    .SubItems.Add(primer_valor("select puerto from sms_msj_tag_gprs_conf where tag = ? order by id", tag, "puerto"))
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

    Private Sub frm_batones_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_bastones()
        TextBox1.Text = ""
        TextBox2.Text = ""
        actualiza_lv1()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If ListView1.SelectedItems.Count > 0 Then
            ' Copies tag and name but not the id, so Save works from whatever tag is in TextBox1;
            ' changing that text makes Save look up a different stick.
            TextBox1.Text = ListView1.SelectedItems(0).SubItems(1).Text
            TextBox2.Text = ListView1.SelectedItems(0).SubItems(2).Text
        End If
    End Sub

    ''' <summary>
    ''' Tag and name are required; the tag decides between renaming and adding.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim rst As New ADODB.Recordset
        Try
            If TextBox1.Text = "" Or TextBox2.Text = "" Then
                If idioma = "English" Then
                    MsgBox("You must fill out the required fields")
                Else
                    MsgBox("Debe llenar los campos Obligatorios")
                End If
                Exit Sub
            End If
            ' The lookup is on the tag alone, not the station, so a tag already stored under any
            ' station is renamed in place rather than added. A new stick is stored under
            ' var_estacion.
            rst.Open(comando_sql("select id_disp from disp_gps where id_disp = ?", TextBox1.Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If Not rst.EOF Then
                comando_sql("update disp_gps set name = ? where id_disp = ?", TextBox2.Text, TextBox1.Text).Execute()
            Else
                comando_sql("insert into disp_gps (id_disp,name,estacion) values (?,?,?)", TextBox1.Text, TextBox2.Text, CStr(var_estacion)).Execute()
            End If
            rst.Close()
            TextBox1.Text = ""
            TextBox2.Text = ""
            actualiza_lv1()
        Catch ex As Exception
            ' Closes the lookup recordset if the update or insert failed while it was still open.
            If rst.State > 0 Then rst.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            If Not elegido() Then Exit Sub
            Dim re As String
            If idioma = "English" Then
                re = MsgBox("You Want to Delete Register", MsgBoxStyle.YesNo, "Delete")
            Else
                re = MsgBox("Desea Eliminar el Registro", MsgBoxStyle.YesNo, "Borrar")
            End If
            If re = vbYes Then
                ' Deletes by the row's id from the first column, not by the tag. The fields are
                ' cleared and the list reloaded only when the user confirms.
                comando_sql("delete from disp_gps where id = ?", ListView1.SelectedItems(0).Text).Execute()
                TextBox1.Text = ""
                TextBox2.Text = ""
                actualiza_lv1()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' True when a stick is chosen in the list; otherwise a message is shown.
    ''' </summary>
    Private Function elegido() As Boolean
        ' Guard before every action that reads SelectedItems(0), which would throw on an empty
        ' selection.
        If ListView1.SelectedItems.Count > 0 Then Return True
        If idioma = "English" Then
            MsgBox("Choose a Tag of the List", MsgBoxStyle.Exclamation)
        Else
            MsgBox("Elija un Bastón de la Lista", MsgBoxStyle.Exclamation)
        End If
        Return False
    End Function

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Try
            If Not elegido() Then Exit Sub
            ' Passes tag and name to the form's loader before ShowDialog, so the form opens
            ' already set to this stick. ShowDialog blocks until that form closes, so the reload
            ' then shows any mail changed there.
            frm_correos_tag_gprs.cargar_correo(ListView1.SelectedItems(0).SubItems(1).Text, ListView1.SelectedItems(0).SubItems(2).Text)
            frm_correos_tag_gprs.TopLevel = True
            frm_correos_tag_gprs.ShowDialog()
            actualiza_lv1()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            If Not elegido() Then Exit Sub
            ' Same pattern for SMS; the reload picks up a changed first number or port.
            frm_sms_tag_gprs.cargar_sms(ListView1.SelectedItems(0).SubItems(1).Text, ListView1.SelectedItems(0).SubItems(2).Text)
            frm_sms_tag_gprs.TopLevel = True
            frm_sms_tag_gprs.ShowDialog()
            actualiza_lv1()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            If Not elegido() Then Exit Sub
            ' The WhatsApp form's loader is also called cargar_sms. No reload follows, because no
            ' list column comes from WhatsApp settings.
            frm_whats_tag_gprs.cargar_sms(ListView1.SelectedItems(0).SubItems(1).Text, ListView1.SelectedItems(0).SubItems(2).Text)
            frm_whats_tag_gprs.TopLevel = True
            frm_whats_tag_gprs.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            If Not elegido() Then Exit Sub
            frm_notify_tag_gprs.cargar_notify(ListView1.SelectedItems(0).SubItems(1).Text, ListView1.SelectedItems(0).SubItems(2).Text)
            frm_notify_tag_gprs.TopLevel = True
            frm_notify_tag_gprs.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub frm_batones_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, like the Salir menu item.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Close()
    End Sub
End Class
