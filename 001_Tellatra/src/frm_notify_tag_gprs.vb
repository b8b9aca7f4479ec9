''' <summary>
''' Manages the notification levels stored for one tag in notify_tag_gprs_conf, and the types linked
''' to each level in notify_tag_gprs_tipo. cargar_notify must be called first: it puts the tag in
''' Label1, and every later query and insert reads the tag back from Label1. Selecting a row in
''' ListView1 fills ListView2 with every row of tipos and ticks those already linked to the focused
''' level. Ticking or unticking an entry then writes straight to the database. Button1 adds a level
''' with its reference, and Button2 deletes the focused level together with its linked types.
''' </summary>
Public Class frm_notify_tag_gprs
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Set to 1 by actualiza_lv2 just before it ticks an item in code. The ItemCheck event raised
    ''' by that tick then skips the database and resets the flag to 0, instead of inserting a link
    ''' that already exists.
    ''' </summary>
    Dim val_check As Integer = 0
    ''' <summary>
    ''' The recordsets are kept as fields, recreated before each Open and released in FormClosed.
    ''' </summary>
    Dim rst_notify As New ADODB.Recordset
    Dim rst_tipos As New ADODB.Recordset
    Dim rst_tipos_notify As New ADODB.Recordset
    Friend Sub cargar_notify(ByVal tag_gprs As String, ByVal nom_tag_gprs As String)
        Me.ComboBox1.Items.Clear()
        ' The empty first entry is what Button1 rejects as "no level chosen"; the loop then adds 1
        ' to 999 as text.
        Me.ComboBox1.Items.Add("")


        For x = 1 To 999
            Me.ComboBox1.Items.Add(CStr(x))
        Next


        ' Label1 holds the tag for the life of the form, and the other handlers read it from here.
        Me.Label1.Text = tag_gprs
        Me.Label2.Text = nom_tag_gprs
        Me.ListView1.Items.Clear()
        Me.ListView2.Items.Clear()
        Call actualiza_lv1(tag_gprs)
    End Sub

    ''' <summary>
    ''' Builds a command on the shared dbs connection whose ? placeholders are bound in order to
    ''' valores, each as an input Unicode string. Nothing becomes an empty string, and the size is
    ''' at least 1 so an empty value still gets a usable length: "12" is bound with size 2, and ""
    ''' with size 1.
    ''' </summary>
    Private Function crear_comando(ByVal sql As String, ByVal ParamArray valores() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        cmd.CommandText = sql
        For Each valor As String In valores
            If valor Is Nothing Then valor = ""
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(valor.Length, 1), valor))
        Next
        Return cmd
    End Function

    Private Sub actualiza_lv1(ByVal tag_gprs As String)
        rst_notify = New ADODB.Recordset
        Me.ListView1.Items.Clear()
            rst_notify.Open(crear_comando("select * from notify_tag_gprs_conf where   tag = ?", tag_gprs), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            While rst_notify.EOF = False


                ' Each row becomes an item whose text is the id, with subitem 1 the level and
                ' subitem 2 the reference. Button1 compares against subitem 1, and Button2 and
                ' ListView2 use the item text as the id.
                With Me.ListView1.Items.Add(rst_notify.Fields("id").Value.ToString)

                    ' Add(1) creates a subitem with text "1", which is then overwritten with the
                    ' field value.
                    .SubItems.Add(1).Text = rst_notify.Fields("nivel").Value.ToString

                    ' A null reference leaves the item without a subitem 2.
                    If IsDBNull(rst_notify.Fields("referencia").Value) = False Then

                        .SubItems.Add(2).Text = rst_notify.Fields("referencia").Value.ToString


                    End If

                End With


                rst_notify.MoveNext()
            End While

            rst_notify.Close()
        

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try


            If Me.ComboBox1.Text = "" Then

                If idioma = "English" Then
                    MsgBox("Choose Level for Sending Notifications", MsgBoxStyle.Critical, "Error")

                Else
                    MsgBox("Elija el Nivel para Envío de Notificaciones", MsgBoxStyle.Critical, "Error")
                End If
                Exit Sub

            End If
            
            If Me.TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter Reference for Sending Notifications", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("Ingrese Referencia para Envío de Notificaciones", MsgBoxStyle.Critical, "Error")
                End If
                Exit Sub

            End If


            If Me.ListView1.Items.Count > 0 Then

                For x = 0 To Me.ListView1.Items.Count - 1

                    ' A level may appear only once per tag. Choosing "3" when a listed row already
                    ' has level 3 stops here, with no insert.
                    If Me.ComboBox1.Text = Me.ListView1.Items(x).SubItems(1).Text Then

                        If idioma = "English" Then
                            MsgBox("Level Already Exists", MsgBoxStyle.Critical, "Error")

                        Else
                            MsgBox("El Nivel Ya esta Ingresado", MsgBoxStyle.Critical, "Error")
                        End If
                        Exit Sub
                    End If

                Next
            End If

            ' Tag, level and reference are bound to the three placeholders in that order. The list
            ' is reloaded afterwards so the new row shows its id.
            crear_comando("Insert into notify_tag_gprs_conf(tag,nivel,referencia)values(?,?,?)", Me.Label1.Text, Me.ComboBox1.Text, Me.TextBox1.Text).Execute()


            Me.ComboBox1.Text = ""
            Me.TextBox1.Text = ""
            Call actualiza_lv1(Me.Label1.Text)

        Catch ex As Exception
            ' A failure shows its message, and because the clearing comes after the insert, the
            ' inputs keep what was typed.
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Me.ListView1.Items.Count > 0 Then


            If Me.ListView1.SelectedItems.Count > 0 Then


                ' The row acted on is FocusedItem, while the check above only requires some
                ' selection. The id from the item text passes through CLng and is joined into the
                ' SQL as a number, while tag and level are bound, and the row must match all
                ' three.
                crear_comando("delete from notify_tag_gprs_conf where   id = " & CLng(Me.ListView1.FocusedItem.Text) & " and tag = ? and nivel = ?", Me.Label1.Text, Me.ListView1.FocusedItem.SubItems(1).Text).Execute()

                ' Linked types are removed by tag and id_nivel, which holds the level row's id,
                ' not the level number.
                crear_comando("delete from notify_tag_gprs_tipo where tag = ? and id_nivel = ?", Me.Label1.Text, Me.ListView1.FocusedItem.Text).Execute()

                Call actualiza_lv1(Me.Label1.Text)
                ' ListView2 is cleared because its ticks belonged to the deleted level.
                Me.ListView2.Items.Clear()

            Else

                If idioma = "English" Then
                    MsgBox("Choose a Number for Delete", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("Debe Elejir un Número para Eliminar", MsgBoxStyle.Critical, "Error")
                End If
            End If

        Else

            If idioma = "English" Then
                MsgBox("There are no Numbers to Remove", MsgBoxStyle.Critical, "Error")
            Else
                MsgBox("No Existen Números para Eliminar", MsgBoxStyle.Critical, "Error")
            End If
        End If
    End Sub

    Private Sub ListView2_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ListView2.ItemCheck
        Try


            ' ItemCheck fires before the check state changes, so Checked False below means the
            ' item is being ticked, and True means it is being unticked.
            If val_check = 0 Then
                If Me.ListView1.Items.Count > 0 Then


                    If Me.ListView1.SelectedItems.Count > 0 Then

                        If Me.ListView2.Items.Count > 0 Then


                            If Me.ListView2.Items(e.Index).Checked = False Then
                                rst_tipos_notify = New ADODB.Recordset
                                ' The link is inserted only when no row for this level, tag and
                                ' type exists yet.
                                rst_tipos_notify.Open(crear_comando("select * from notify_tag_gprs_tipo where id_nivel = ? and tag = ? and tipo = ?", Me.ListView1.FocusedItem.Text, Me.Label1.Text, Me.ListView2.Items(e.Index).Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                                If rst_tipos_notify.EOF = True Then
                                    crear_comando("insert into notify_tag_gprs_tipo(tag,id_nivel,tipo) values (?,?,?)", Me.Label1.Text, Me.ListView1.FocusedItem.Text, Me.ListView2.Items(e.Index).Text).Execute()
                                End If
                                rst_tipos_notify.Close()


                            ElseIf Me.ListView2.Items(e.Index).Checked = True Then
                                ' Unticking removes every matching link row for this level, tag
                                ' and type.
                                crear_comando("delete from notify_tag_gprs_tipo where id_nivel = ? and tag = ? and tipo = ?", Me.ListView1.FocusedItem.Text, Me.Label1.Text, Me.ListView2.Items(e.Index).Text).Execute()

                            End If

                        End If

                    End If

                End If

            Else
                ' This event came from a tick made in code, so the database is left alone and the
                ' flag is cleared.
                val_check = 0

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub ListView2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged

    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If Me.ListView1.Items.Count > 0 Then
            If Me.ListView1.SelectedItems.Count > 0 Then

                ' ListView2 is refilled for the focused level whenever a selection exists.
                Call actualiza_lv2(Me.Label1.Text, Me.ListView1.FocusedItem.Text)

            End If
        End If
    End Sub

    ''' <summary>
    ''' The rows are chosen by the focused ListView1 item and Label1.
    ''' </summary>
    Private Sub actualiza_lv2(ByVal cuenta As String, ByVal id_sms As Long)
        Try

       

            Dim itemx As System.Windows.Forms.ListViewItem

            rst_tipos_notify = New ADODB.Recordset
            rst_tipos_notify.Open(crear_comando("select * from notify_tag_gprs_tipo where id_nivel = ? and tag = ?", Me.ListView1.FocusedItem.Text, Me.Label1.Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            Me.ListView2.Items.Clear()
            rst_tipos = New ADODB.Recordset
            ' Every type is listed alphabetically by nombre, whether it is linked or not.
            rst_tipos.Open("select * from tipos  order by nombre asc", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            While rst_tipos.EOF = False

                itemx = Me.ListView2.Items.Add(rst_tipos.Fields("nombre").Value.ToString)
                itemx = Nothing

                ' Requery rewinds the link rows so the scan starts again for each type. With 5
                ' types and 2 links, 10 comparisons are made.
                rst_tipos_notify.Requery()
                While rst_tipos_notify.EOF = False

                    If rst_tipos_notify.Fields("tipo").Value.ToString = rst_tipos.Fields("nombre").Value.ToString Then
                        ' The flag must be set before Checked is assigned, because the assignment
                        ' raises ItemCheck at once and that handler reads the flag.
                        val_check = 1
                        Me.ListView2.Items(Me.ListView2.Items.Count - 1).Checked = True
                    End If

                    rst_tipos_notify.MoveNext()
                End While

                rst_tipos.MoveNext()
            End While
            rst_tipos.Close()

            rst_tipos_notify.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub


    Private Sub frm_correos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        rst_notify = Nothing
        rst_tipos = Nothing
        rst_tipos_notify = Nothing

    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub frm_notify_tag_gprs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_notify_tag_gprs()
        Me.TextBox1.Text = ""

    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Letters, digits, control keys such as Backspace, and separators such as space pass. Any
        ' other non-punctuation character, for example + or $, is blocked.
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            ' e.Handled is still False here and is compared with each Case value. For ' the first
            ' expression is False and matches, so the key is blocked; " matches the second case
            ' the same way. Other punctuation, such as ".", makes both expressions True, so Case
            ' Else lets it through.
            Select Case e.Handled
                Case Not e.KeyChar = CChar("'")
                    e.Handled = True
                Case Not e.KeyChar = CChar("""")
                    e.Handled = True
                Case Else
                    e.Handled = False
            End Select
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' The text is replaced on every change with what valida_textbox returns, which also covers
        ' pasted text that KeyPress does not filter.
        Me.TextBox1.Text = valida_textbox(Me.TextBox1.Text)

    End Sub
End Class
