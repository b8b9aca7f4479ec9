''' <summary>
''' Edits, for one GPRS stick tag, the mail recipients stored in correos_tag_gprs_conf and the event
''' types each one receives in correos_tag_gprs_tipo, the way frm_sms_tag_gprs / frm_whats_tag_gprs /
''' frm_notify_tag_gprs do for their channels and frm_correos does for an account's mail. A caller
''' runs cargar_correo first: Label1 then holds the tag every later query and write uses. Picking an
''' address rebuilds ListView2 from tipos, ticking the types already stored; ticking or unticking
''' inserts or deletes one tipo row at once. All SQL goes through crear_comando on dbs.
''' </summary>
Public Class frm_correos_tag_gprs
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Set to 1 by actualiza_lv2 just before it ticks an item in code, so ListView2_ItemCheck skips
    ''' the database write; the handler puts it back to 0 after every event.
    ''' </summary>
    Dim val_check As Integer = 0
    Dim rst_correos As New ADODB.Recordset
    Dim rst_tipos As New ADODB.Recordset
    Dim rst_tipos_correos As New ADODB.Recordset

    ''' <summary>
    ''' Values bind to the ? markers in the order given, all as Unicode text.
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
    ''' Label1 becomes the tag used by every later query; ListView2 stays empty until an address is
    ''' picked.
    ''' </summary>
    Friend Sub cargar_correo(ByVal tag_gprs As String, ByVal nom_tag_gprs As String)
        Label1.Text = tag_gprs
        Label2.Text = nom_tag_gprs
        ListView1.Items.Clear()
        ListView2.Items.Clear()
        Try
            ' The two tables are the mail counterparts of the sms/whats/notify tag tables and are
            ' created on first use.
            dbs.Execute("CREATE TABLE if not exists correos_tag_gprs_conf (id serial, tag VARCHAR(255) NULL, mail VARCHAR(255) NULL, referencia VARCHAR(255) NULL)")
            dbs.Execute("CREATE TABLE if not exists correos_tag_gprs_tipo (tag VARCHAR(255) NULL, id_mail VARCHAR(255) NULL, tipo VARCHAR(255) NULL)")
            actualiza_lv1(tag_gprs)
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 from the addresses stored for the tag: id, address, then the reference
    ''' when there is one.
    ''' </summary>
    Private Sub actualiza_lv1(ByVal tag_gprs As String)
        rst_correos = New ADODB.Recordset
        ListView1.Items.Clear()
        rst_correos.Open(crear_comando("select * from correos_tag_gprs_conf where tag = ?", tag_gprs), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
        Do While rst_correos.EOF = False
            Dim lvx As ListViewItem = ListView1.Items.Add(rst_correos.Fields("id").Value.ToString)
            lvx.SubItems.Add(1).Text = rst_correos.Fields("mail").Value.ToString
            If IsDBNull(rst_correos.Fields("referencia").Value) = False _
            AndAlso rst_correos.Fields("referencia").Value.ToString <> "" Then
                lvx.SubItems.Add(2).Text = rst_correos.Fields("referencia").Value.ToString
            End If
            lvx = Nothing
            rst_correos.MoveNext()
        Loop
        rst_correos.Close()
    End Sub

    ''' <summary>
    ''' Same checks as frm_correos: not empty, contains "@", a "." at or after the "@", and not
    ''' already listed for this tag.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter the Mail for Messaging", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("Ingrese el Correo para Envío de Mensajes", MsgBoxStyle.Critical, "Error")
                End If
                Exit Sub
            End If

            If InStr(TextBox1.Text, "@") = 0 OrElse InStr(InStr(TextBox1.Text, "@"), TextBox1.Text, ".") = 0 Then
                If idioma = "English" Then
                    MsgBox("The Email Address is not Valid!!! Exm usuario@correo.example", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("La Dirección de Correo no es Válida!!! Ejm usuario@correo.example", MsgBoxStyle.Critical, "Error")
                End If
                Exit Sub
            End If

            Dim key As Integer
            If ListView1.Items.Count > 0 Then
                For key = 0 To ListView1.Items.Count - 1
                    If TextBox1.Text = ListView1.Items(key).SubItems(1).Text Then
                        If idioma = "English" Then
                            MsgBox("Mail Address Already Exists", MsgBoxStyle.Critical, "Error")
                        Else
                            MsgBox("El Correo Ya esta Ingresado", MsgBoxStyle.Critical, "Error")
                        End If
                        Exit Sub
                    End If
                Next
            End If

            crear_comando("Insert into correos_tag_gprs_conf(tag,mail,referencia)values(?,?,?)", Label1.Text, TextBox1.Text, TextBox2.Text).Execute()

            TextBox1.Text = ""
            TextBox2.Text = ""
            actualiza_lv1(Label1.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the focused address of this tag and every type row linked to it.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    crear_comando("delete from correos_tag_gprs_conf where id = ? and tag = ? and mail = ?", ListView1.FocusedItem.Text, Label1.Text, ListView1.FocusedItem.SubItems(1).Text).Execute()
                    crear_comando("delete from correos_tag_gprs_tipo where tag = ? and id_mail = ?", Label1.Text, ListView1.FocusedItem.Text).Execute()
                    actualiza_lv1(Label1.Text)
                    ListView2.Items.Clear()
                Else
                    If idioma = "English" Then
                        MsgBox("You Must Choose a Mail for Delete", MsgBoxStyle.Critical, "Error")
                    Else
                        MsgBox("Debe Elejir un Correo para Eliminar", MsgBoxStyle.Critical, "Error")
                    End If
                End If
            Else
                If idioma = "English" Then
                    MsgBox("There are no Mails to Delete", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("No Existen Correos para Eliminar", MsgBoxStyle.Critical, "Error")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Letters, digits, control keys, separators and punctuation other than the two quotes.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) = True Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) = True Then
            If e.KeyChar = "'"c OrElse e.KeyChar = """"c Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the box changes: Checked False means the user is ticking the type
    ''' (a row is added if none exists), True means unticking (the row is removed).
    ''' </summary>
    Private Sub ListView2_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ListView2.ItemCheck
        Try
            If val_check = 0 Then
                If ListView1.Items.Count > 0 AndAlso ListView1.SelectedItems.Count > 0 Then
                    If ListView2.Items.Count > 0 Then
                        If ListView2.Items(e.Index).Checked = False Then
                            rst_tipos_correos = New ADODB.Recordset
                            rst_tipos_correos.Open(crear_comando("select * from correos_tag_gprs_tipo where id_mail = ? and tag = ? and tipo = ?", ListView1.FocusedItem.Text, Label1.Text, ListView2.Items(e.Index).Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                            If rst_tipos_correos.EOF Then
                                crear_comando("insert into correos_tag_gprs_tipo(tag,id_mail,tipo) values (?,?,?)", Label1.Text, ListView1.FocusedItem.Text, ListView2.Items(e.Index).Text).Execute()
                            End If
                            rst_tipos_correos.Close()
                        Else
                            crear_comando("delete from correos_tag_gprs_tipo where id_mail = ? and tag = ? and tipo = ?", ListView1.FocusedItem.Text, Label1.Text, ListView2.Items(e.Index).Text).Execute()
                        End If
                    End If
                End If
            End If
            val_check = 0
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems.Count > 0 Then
                actualiza_lv2()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists every type from tipos in name order and ticks those stored for the focused address.
    ''' </summary>
    Private Sub actualiza_lv2()
        Try
            rst_tipos_correos = New ADODB.Recordset
            rst_tipos_correos.Open(crear_comando("select * from correos_tag_gprs_tipo where id_mail = ? and tag = ?", ListView1.FocusedItem.Text, Label1.Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            ListView2.Items.Clear()
            rst_tipos = New ADODB.Recordset
            rst_tipos.Open("select * from tipos order by nombre asc", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Do While rst_tipos.EOF = False
                ListView2.Items.Add(rst_tipos.Fields("nombre").Value.ToString)
                rst_tipos_correos.Requery()
                Do While rst_tipos_correos.EOF = False
                    If rst_tipos_correos.Fields("tipo").Value.ToString = rst_tipos.Fields("nombre").Value.ToString Then
                        val_check = 1
                        ListView2.Items(ListView2.Items.Count - 1).Checked = True
                    End If
                    rst_tipos_correos.MoveNext()
                Loop
                rst_tipos.MoveNext()
            Loop
            rst_tipos.Close()
            rst_tipos_correos.Close()
            val_check = 0
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub frm_correos_tag_gprs_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        rst_correos = Nothing
        rst_tipos = Nothing
        rst_tipos_correos = Nothing
    End Sub

    Private Sub frm_correos_tag_gprs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_correos_tag_gprs()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = valida_textbox(TextBox2.Text)
    End Sub
End Class
