''' <summary>
''' Keeps a per-station list of comments in the comentarios table, the station being the text of
''' Frmmon.Label12. Load creates the table if needed and opens a recordset filtered by station;
''' actualiza_lv1 then requeries that same recordset to redraw the list after every insert or
''' delete. Adding is refused when the text is empty or equals a listed comment, and deleting asks
''' Yes/No first. The recordset stays open from Load until FormClosed.
''' </summary>
Public Class frm_comentarios
    'objetos llamada a clases
    Private lengua As New lenguaje()
    ''' <summary>
    ''' Opened once in Load with the station parameter, and reused by actualiza_lv1.
    ''' </summary>
    Private rs_coment As ADODB.Recordset
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Letters, digits, control keys such as Backspace, and separators pass through, while
        ' symbols and other non-punctuation characters are blocked.
        If (Char.IsLetterOrDigit(e.KeyChar)) Then
            'letras y digitos
            e.Handled = False
        ElseIf (Char.IsControl(e.KeyChar)) Then
            'teclas de control como borrar
            e.Handled = False
        ElseIf (Char.IsSeparator(e.KeyChar)) Then
            'Barra espaciadira
            e.Handled = False
        ElseIf (Char.IsPunctuation(e.KeyChar)) Then
            'signos de puntuacion
            If (e.Handled = Not e.KeyChar = "'"c) Then
                'apostrofes
                e.Handled = True
            ElseIf e.Handled = Not e.KeyChar = """"c Then
                'comillas
                e.Handled = True

            Else
                e.Handled = False
            End If
        Else
            'el resto de teclas pulsadas se desactivan
            e.Handled = True
        End If


    End Sub

    Private Sub frm_comentarios_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If rs_coment IsNot Nothing AndAlso rs_coment.State = ADODB.ObjectStateEnum.adStateOpen Then
            rs_coment.Close()
        End If
        rs_coment = Nothing
    End Sub

    Private Sub frm_comentarios_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call lengua.lgj_frm_comentario()
        Try
            ' The serial id column gives each row the number that Delete later uses.
            dbs.Execute("create table if not exists comentarios (comentario1  varchar(255)  null,id serial,estacion  varchar(255)  null)")

            TextBox1.Text = ""
            rs_coment = New ADODB.Recordset
            Dim cmd_coment As New ADODB.Command
            cmd_coment.ActiveConnection = dbs
            cmd_coment.CommandText = "select * from comentarios where estacion = ?"
            ' ADODB parameters need a size of at least 1, so an empty station text still gets size
            ' 1, while "EST01" gets size 5.
            cmd_coment.Parameters.Append(cmd_coment.CreateParameter("estacion", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(Frmmon.Label12.Text)), Frmmon.Label12.Text))
            rs_coment.Open(cmd_coment)
            actualiza_lv1()
            Button1.Enabled = True
            Button2.Enabled = True
        Catch ex As Exception
            ' Any failure here is reported, and adding and deleting are turned off.
            MsgBox(ex.Message)
            Button1.Enabled = False
            Button2.Enabled = False
            Err.Clear()
        End Try
      
    End Sub
    Private Sub actualiza_lv1()
        Me.ListView1.Items.Clear()
        ' Requery re-runs the stored parameterised command, so rows added or deleted since Open
        ' appear.
        rs_coment.Requery()
        While Not rs_coment.EOF
            ' The hidden second column holds the row id. Add(1) creates the subitem with
            ' placeholder text, which is then replaced by the id.
            Me.ListView1.Items.Add(rs_coment.Fields("comentario1").Value.ToString).SubItems.Add(1).Text = rs_coment.Fields("id").Value.ToString
            rs_coment.MoveNext()
        End While
    End Sub
   
    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub


    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' Runs on every change, including pasted text that the KeyPress filter never sees.
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then
            If idioma = "English" Then
                MsgBox("Enter Comment")
            Else
                MsgBox("Debe Ingresar un Comentario")
            End If
            Exit Sub
        End If
        Dim d As Integer
        If Me.ListView1.Items.Count > 0 Then
            For d = 0 To Me.ListView1.Items.Count - 1
                ' The duplicate check only looks at comments listed for this station, not at the
                ' whole table.
                If TextBox1.Text = Me.ListView1.Items(d).Text Then
                    If idioma = "English" Then
                        MsgBox("The Comment is Already Exists")
                    Else
                        MsgBox("El Comentario Ingresado ya Existe")
                    End If

                    Exit Sub
                End If
            Next
        End If
        Dim cmd_insert As New ADODB.Command
        cmd_insert.ActiveConnection = dbs
        cmd_insert.CommandText = "insert into comentarios (comentario1,estacion)values(?,?)"
        ' Same minimum size of 1 as the station parameter.
        cmd_insert.Parameters.Append(cmd_insert.CreateParameter("comentario1", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(TextBox1.Text)), TextBox1.Text))
        cmd_insert.Parameters.Append(cmd_insert.CreateParameter("estacion", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(Frmmon.Label12.Text)), Frmmon.Label12.Text))
        cmd_insert.Execute()

        ' Reloads from the database so the new row shows with its generated id.
        actualiza_lv1()
        TextBox1.Text = ""
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If Me.ListView1.Items.Count > 0 Then
            If Me.ListView1.SelectedItems.Count > 0 Then
                Dim eliminar As String
                If idioma = "English" Then
                    eliminar = MsgBox("Delete Comment ??", MsgBoxStyle.YesNo)

                Else
                    eliminar = MsgBox("Eminar Comentario??", MsgBoxStyle.YesNo)
                End If

                If eliminar = vbYes Then
                    ' The id is read from the selected row's hidden column, and CLng keeps the
                    ' concatenated SQL numeric.
                    dbs.Execute("delete from comentarios where id = " & CLng(Me.ListView1.SelectedItems(0).SubItems(1).Text))
                    actualiza_lv1()
                End If
            Else
                If idioma = "English" Then
                    MsgBox("Select Comment")
                Else
                    MsgBox("Elija un Comentario")
                End If
            End If


        End If
    End Sub
End Class
