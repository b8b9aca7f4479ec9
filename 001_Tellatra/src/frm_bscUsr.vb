' Searches the usuarios table and pages through the matches one at a time. Button1 closes any
' earlier search, builds a parameterized query from the filled criteria and opens it into rst_bsc.
' It then counts the rows by walking to the end and goes back to the first. rst_bsc, total_bsc and
' pos_bsc are shared by Button1, Button2 and muestra_fila. Next therefore works only after a
' search has left rst_bsc open. cierra_busqueda releases the recordset on a new search, on a
' failure, on an empty result and when the form closes.
Imports ADODB
''' <summary>
''' Searches alarm delegates (usuarios) by account, partition number, user number and code (clave),
''' any of them. Search (Button1) finds the matching rows and shows the first: account and office
''' (Label4, Label5), partition (Label8, Label9) and user (Label12, Label13); Next (Button2) shows
''' the following match. No criteria, no match or no further match gives a message.
''' </summary>
Public Class frm_bscUsr
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Matches of the last search, walked by Next; closed when the form closes.
    ''' </summary>
    Dim rst_bsc As ADODB.Recordset
    ''' <summary>
    ''' total_bsc is the match count and pos_bsc the 1-based position of the match shown.
    ''' muestra_fila shows them as "pos / total", for example "2 / 5".
    ''' </summary>
    Dim total_bsc As Integer = 0
    Dim pos_bsc As Integer = 0

    Private Sub limpia_resultado()
        Label4.Text = ""
        Label5.Text = ""
        Label8.Text = ""
        Label9.Text = ""
        Label12.Text = ""
        Label13.Text = ""
        Label15.Text = ""
    End Sub

    ''' <summary>
    ''' Sets rst_bsc to Nothing after closing it, which is what Button2 checks to tell that no
    ''' search is open.
    ''' </summary>
    Private Sub cierra_busqueda()
        If rst_bsc IsNot Nothing Then
            If rst_bsc.State > 0 Then rst_bsc.Close()
            rst_bsc = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Reads the current row of rst_bsc, so callers must leave it on a valid record, not at EOF.
    ''' </summary>
    Private Sub muestra_fila()
        Label4.Text = rst_bsc.Fields("cuenta_mst").Value.ToString
        Label5.Text = rst_bsc.Fields("nom_cuenta").Value.ToString
        Label8.Text = rst_bsc.Fields("num_part").Value.ToString
        Label9.Text = rst_bsc.Fields("particion").Value.ToString
        Label12.Text = rst_bsc.Fields("usr").Value.ToString
        Label13.Text = rst_bsc.Fields("nombre").Value.ToString
        Label15.Text = pos_bsc & " / " & total_bsc
    End Sub

    Private Sub frm_bscUsr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_bscusr()
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        limpia_resultado()
    End Sub

    ''' <summary>
    ''' Builds the query from the filled criteria only, each one bound as a parameter.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            cierra_busqueda()
            limpia_resultado()
            If TextBox1.Text = "" And TextBox2.Text = "" And TextBox3.Text = "" And TextBox4.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter a Search Criteria", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Ingrese un Criterio de Búsqueda", MsgBoxStyle.Exclamation)
                End If
                Exit Sub
            End If
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = dbs
            cmd.CommandType = CommandTypeEnum.adCmdText
            ' The 1 = 1 condition lets every filled criterion be appended with " and " alone.
            ' Column names come from the fixed array; only the typed values are parameters.
            Dim sql As String = "select * from usuarios where 1 = 1"
            Dim criterios() As TextBox = {TextBox1, TextBox2, TextBox3, TextBox4}
            Dim columnas() As String = {"cuenta_mst", "num_part", "usr", "clave"}
            For i As Integer = 0 To 3
                ' The placeholder and its parameter are added in the same pass, so their order
                ' matches. For example, account 100 and user 5 give "and cuenta_mst = ? and usr =
                ' ?" with parameters 100 then 5.
                If criterios(i).Text <> "" Then
                    sql &= " and " & columnas(i) & " = ?"
                    cmd.Parameters.Append(cmd.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, criterios(i).Text.Length), criterios(i).Text))
                End If
            Next
            cmd.CommandText = sql & " order by cuenta_mst, num_part, usr"
            rst_bsc = New ADODB.Recordset
            ' A static cursor gives a fixed, scrollable result, which the counting pass with
            ' MoveFirst and the MoveLast in Button2 rely on.
            rst_bsc.Open(cmd, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            total_bsc = 0
            ' Counts by walking the whole result once; total_bsc feeds the position label.
            While Not rst_bsc.EOF
                total_bsc += 1
                rst_bsc.MoveNext()
            End While
            If total_bsc = 0 Then
                cierra_busqueda()
                If idioma = "English" Then
                    MsgBox("No Delegates Found", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("No se Encontraron Delegados", MsgBoxStyle.Exclamation)
                End If
                Exit Sub
            End If
            ' Goes back to the first match after counting and shows it as 1 of total.
            rst_bsc.MoveFirst()
            pos_bsc = 1
            muestra_fila()
        Catch ex As Exception
            cierra_busqueda()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            If rst_bsc Is Nothing Then
                If idioma = "English" Then
                    MsgBox("Search First", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Realice primero la Búsqueda", MsgBoxStyle.Exclamation)
                End If
                Exit Sub
            End If
            ' Moving past the last match puts the cursor back on it with MoveLast. pos_bsc and the
            ' labels still describe the last match, and each further Next gives the same message.
            rst_bsc.MoveNext()
            If rst_bsc.EOF Then
                rst_bsc.MoveLast()
                If idioma = "English" Then
                    MsgBox("There are no more Delegates", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("No existen más Delegados", MsgBoxStyle.Exclamation)
                End If
                Exit Sub
            End If
            pos_bsc += 1
            muestra_fila()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub frm_bscUsr_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the open search recordset together with the form.
        cierra_busqueda()
    End Sub

    Private Sub frm_bscUsr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Close()
    End Sub
End Class
