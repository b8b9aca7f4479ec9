''' <summary>
''' Lists the current station's stored comments, lets the operator type or pick one, and on accept
''' appends it with the time to the event notes in frm_events.
''' </summary>
Public Class frm_coment
    ''' <summary>
    ''' Used on Load to set this form's texts for the current language.
    ''' </summary>
    Dim lengua As lenguaje = New lenguaje
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Appends a new line holding the current local time in long-time format, " - " and the
        ' typed comment to the event notes.
        frm_events.TextBox1.Text = Trim(frm_events.TextBox1.Text & vbNewLine & FormatDateTime(Now.ToUniversalTime.ToLocalTime, DateFormat.LongTime) & " - " & TextBox1.Text)
        TextBox1.Focus()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without touching the event notes.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox1.Focus()
        Me.Close()
    End Sub
    ''' <summary>
    ''' KeyPreview is on, so F12 reaches the form even while the comment box has focus and behaves
    ''' exactly like Accept.
    ''' </summary>
    Private Sub frm_coment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            Button1_Click(sender, e)
        End If
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        Dim objword = New Object
        Dim word As String
        Dim cadena As String
        Try
            If e.KeyCode = Keys.F7 Then
                objword = CreateObject("Word.Application")

                objword.WordBasic.FileNew()

                objword.WordBasic.Insert(TextBox1.Text)

                objword.WordBasic.ToolsSpelling()

                objword.WordBasic.EditSelectAll()

                objword.WordBasic.SetDocumentVar("MyVar", objword.WordBasic.Selection())

                objword.Visible = False


                word = objword.WordBasic.GetDocumentVar("MyVar")


                cadena = Microsoft.VisualBasic.Strings.Left(word, Len(word) - 1)

                TextBox1.Text = cadena

                objword.Documents.Close(0)        'elimina el documento corriente

                objword.Quit()

                objword = Nothing

                TextBox1.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Same quote-rejecting filter as the client form, without upper-casing.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress


        If Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False

        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            If e.Handled = (e.KeyChar <> "'"c) Then
                e.Handled = True

            ElseIf e.Handled = (e.KeyChar <> """"c) Then
                e.Handled = True

            Else
                e.Handled = False

            End If

        Else
            e.Handled = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Applies the language texts, reloads the station's comment list, then clears and focuses the
    ''' box, so each opening starts empty.
    ''' </summary>
    Private Sub frm_coment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lengua.lgj_frm_coment()

        actualiza_lv1()

        TextBox1.Text = ""
        TextBox1.Focus()

    End Sub
    Private Sub actualiza_lv1()
        Dim rst As ADODB.Recordset
        rst = New ADODB.Recordset

        ListView1.Items.Clear()

        ' The station number comes from Frmmon.Label12 through Val and Str, so non-numeric text
        ' becomes 0 and "15" becomes " 15" in the query, which runs on the shared dbs connection.
        rst.Open("select * from comentarios where estacion = " & Str(Val(Frmmon.Label12.Text)), dbs)
        Do While Not rst.EOF
            ' Only the comentario1 column is shown, and rows where it is null or empty are
            ' skipped.
            If Not IsDBNull(rst("comentario1").Value) And rst("comentario1").Value.ToString <> "" Then
                ListView1.Items.Add(rst("comentario1").Value.ToString)
            End If

            rst.MoveNext()
        Loop

        rst.Close()

        rst = Nothing
    End Sub

    ''' <summary>
    ''' Every change is passed through valida_textbox and the result written back into the box.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub

    ''' <summary>
    ''' Double-clicking copies the focused stored comment into the box so it can be edited before
    ''' Accept.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        If ListView1.Items.Count > 0 Then
            TextBox1.Text = ListView1.FocusedItem.Text
            TextBox1.Focus()
        End If

    End Sub

End Class
