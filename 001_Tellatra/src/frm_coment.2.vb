''' <summary>
''' Lets the user write a timestamped comment and add it as a new line to the events text on
''' frm_events. On load it applies the language texts through lengua, lists the stored comments for
''' the station shown in Frmmon.Label12, and clears the input; double-clicking a listed comment
''' copies it into the input. Button1 or F12 appends the comment and closes, while Button2 closes
''' without appending. F7 runs the text through Word's spell checker by late-bound automation and
''' writes the checked text back.
''' </summary>
Public Class frm_coment
    Dim lengua As New lenguaje
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The added line is the long-format current time, " - ", then the typed text, after a line
        ' break; Trim then strips outer spaces from the whole result.
        frm_events.TextBox1.Text = Trim(frm_events.TextBox1.Text & vbCrLf & FormatDateTime(Now, DateFormat.LongTime) & " - " & TextBox1.Text)
        TextBox1.Focus()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox1.Focus()
        Me.Close()
    End Sub

    Private Sub frm_coment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 takes the same path as Button1, so it also appends the comment and closes the form.
        If e.KeyCode = Keys.F12 Then Button1_Click(sender, e)
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        Dim oWordApplication = New Object
        Dim Busca As String
        Dim MyVar As String
        Try
            If e.KeyCode = Keys.F7 Then
                ' Starting Word fails where it cannot be created, and that error lands in the
                ' Catch and is shown in a message box. The later Left call drops the last
                ' character of the text read back, and empty text makes that call throw into the
                ' same Catch.
                oWordApplication = CreateObject("Word.Application")
                With oWordApplication
                    ' Abre nuevo documento
                    .WordBasic.FileNew()
                    ' Inserta el contenido de txtLetra
                    .WordBasic.Insert(TextBox1.Text)
                    ' Ortografia
                    .WordBasic.ToolsSpelling()
                    ' Selecciona el texto ortografiado
                    .WordBasic.EditSelectAll()
                    ' Guarda el texto en una variable de tipo Word
                    .WordBasic.SetDocumentVar("MyVar", .WordBasic.Selection)
                    ' Oculta el documento de Word
                    .Visible = False
                    ' Obtiene la variable de tipo Word
                    MyVar = .WordBasic.GetDocumentVar("MyVar")
                    ' .....permitirá acotar el número de caracteres de Busca
                    Busca = Strings.Left(MyVar, Len(MyVar) - 1)
                    ' Metemos en el txtLetra el texto ortografiado
                    TextBox1.Text = Busca
                    ' Passing 0 closes the document without saving before the Word instance quits.
                    .Documents.Close(0)
                    .Quit()
                End With
                oWordApplication = Nothing
                TextBox1.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            ' Handled starts False, so the first test is true only for an apostrophe and the
            ' second only for a double quote, which blocks both. Other punctuation passes, while
            ' symbols such as "+" or "$" fall to the final Else and are blocked.
            If e.Handled = (e.KeyChar <> "'"c) Then
                e.Handled = True
            ElseIf e.Handled = (e.KeyChar <> """"c) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub frm_coment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_coment()
        actualiza_lv1()
        TextBox1.Text = ""
        TextBox1.Focus()
    End Sub
    Private Sub actualiza_lv1()
        Dim rs = New ADODB.Recordset
        ListView1.Items.Clear()
        ' Single quotes in the station text are doubled so they stay inside the SQL string
        ' literal.
        rs.Open("select * from comentarios where estacion = '" & Replace(Frmmon.Label12.Text, "'", "''") & "'", dbs)
        Do Until rs.EOF
            ' Only non-null, non-empty comentario1 values become list items.
            If Not IsDBNull(rs.Fields("comentario1").Value) And (rs.Fields("comentario1").Value.ToString) <> "" Then
                Dim l1 = ListView1.Items.Add(rs.Fields("comentario1").Value.ToString)
                l1 = Nothing
            End If
            rs.MoveNext()
        Loop
        rs.Close()
        rs = Nothing
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Every edit is replaced by whatever valida_textbox returns for it.
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        If ListView1.Items.Count > 0 Then
            TextBox1.Text = ListView1.FocusedItem.Text
            TextBox1.Focus()
        End If
    End Sub
End Class
