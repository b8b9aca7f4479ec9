' Keeps the pictures of one account in a separate database. Load copies the account key from
' frm_client, makes sure the db_img schema and the imagenes table exist, opens the form's own
' connection and fills the eight name boxes from the stored row. Each of the eight buttons passes
' its slot number to guarda_imagen, which reads the chosen file and writes its name and bytes into
' that slot's two columns, creating the account's row on first use. cajas() ties slot n to index n
' - 1 for both reading and writing, and Load must have opened dbs_img before any slot can be
' saved.
Imports ADODB
''' <summary>
''' Stores up to eight pictures of the account shown in frm_client in db_img.imagenes, the row
''' frm_img shows: slot n keeps the file name in nombre n and the bytes in ubicacion n. Load makes
''' sure the database and the table exist (as Module1.carga_logo does for db_img) and shows the
''' stored names; Browse n (Button n) picks a picture and stores it in slot n.
''' </summary>
Public Class frm_img1
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Own connection to db_img, opened on Load and closed on FormClosed.
    ''' </summary>
    Dim dbs_img As ADODB.Connection
    ''' <summary>
    ''' Account key for every query of this form, copied once from frm_client.Label1 on Load; a
    ''' later change in frm_client is not seen until the form loads again.
    ''' </summary>
    Dim cuenta_img As String = ""

    Private Function cajas() As TextBox()
        ' Builds a new array on each call, in slot order: index n - 1 is the box of slot n, so
        ' TextBox3 shows what nombre3 holds.
        Return New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8}
    End Function

    Private Sub frm_img1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_img1()
        cuenta_img = frm_client.Label1.Text
        Label9.Text = frm_client.Label1.Text & " - " & frm_client.TextBox1.Text
        For Each txt As TextBox In cajas()
            txt.Text = ""
        Next
        Dim rst As New ADODB.Recordset
        Try
            dbs_img = New ADODB.Connection
            ' The unqualified schemata table is read through base_ver, and crear_basdat runs only
            ' when no db_img row comes back; the schema has to exist before carga_db opens dbs_img
            ' on it.
            rst.Open("select schema_name from schemata WHERE schema_name = 'db_img'", base_ver)
            If rst.EOF Then
                crear_basdat(base_ver, "db_img")
            End If
            rst.Close()
            carga_db(dbs_img, "db_img")
            ' Runs after the connection is open and before muestra_nombres, so the first read on a
            ' new installation finds an empty table; "if not exists" leaves an existing table and
            ' its pictures as they are.
            dbs_img.Execute("create table if not exists imagenes (cuenta_mst varchar(255) null, nombre1 varchar(255) null, ubicacion1 longblob null, nombre2 varchar(255) null, ubicacion2 longblob null, nombre3 varchar(255) null, ubicacion3 longblob null, nombre4 varchar(255) null, ubicacion4 longblob null, nombre5 varchar(255) null, ubicacion5 longblob null, nombre6 varchar(255) null, ubicacion6 longblob null, nombre7 varchar(255) null, ubicacion7 longblob null, nombre8 varchar(255) null, ubicacion8 longblob null)")
            muestra_nombres()
        Catch ex As Exception
            ' Any failure in the steps above ends up here, so the later steps are skipped and the
            ' boxes keep the empty text set above.
            If rst.State > 0 Then rst.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the stored file name of each slot.
    ''' </summary>
    Private Sub muestra_nombres()
        ' Has no handler of its own: being private and called only from Load, its errors reach the
        ' Try there.
        Dim rst As New ADODB.Recordset
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs_img
        cmd.CommandText = "select cuenta_mst,nombre1,nombre2,nombre3,nombre4,nombre5,nombre6,nombre7,nombre8 from imagenes where cuenta_mst = ?"
        ' The size is at least 1, so an empty key still declares a one-character parameter, while
        ' a key such as A12 gives size 3.
        cmd.Parameters.Append(cmd.CreateParameter("cuenta_mst", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(cuenta_img)), cuenta_img))
        rst.Open(cmd, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
        ' With no row for the account, the boxes stay empty from Load; a slot never filled returns
        ' a database null, whose ToString is an empty string.
        If Not rst.EOF Then
            Dim txts() As TextBox = cajas()
            For n As Integer = 1 To 8
                txts(n - 1).Text = rst.Fields("nombre" & n).Value.ToString
            Next
        End If
        rst.Close()
    End Sub

    ''' <summary>
    ''' Stores the chosen picture in slot n of the account's row: the file name as text and the
    ''' bytes as a binary parameter; the row is inserted when the account has none.
    ''' </summary>
    Private Sub guarda_imagen(ByVal n As Integer)
        Dim rst As New ADODB.Recordset
        Try
            If idioma = "English" Then
                OpenFileDialog1.Filter = "Images|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
                OpenFileDialog1.Title = "Image " & n
            Else
                OpenFileDialog1.Filter = "Imágenes|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
                OpenFileDialog1.Title = "Imagen " & n
            End If
            ' Clearing the name stops the dialog from offering the file picked for an earlier
            ' slot; Cancel leaves before any file or database work.
            OpenFileDialog1.FileName = ""
            If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Dim bytes() As Byte = IO.File.ReadAllBytes(OpenFileDialog1.FileName)
            Dim nombre As String = IO.Path.GetFileName(OpenFileDialog1.FileName)

            Dim cmd_b As New ADODB.Command
            cmd_b.ActiveConnection = dbs_img
            cmd_b.CommandText = "select cuenta_mst from imagenes where cuenta_mst = ?"
            cmd_b.Parameters.Append(cmd_b.CreateParameter("cuenta_mst", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(cuenta_img)), cuenta_img))
            rst.Open(cmd_b, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            ' Chooses between update and insert: the first picture stored for an account creates
            ' its row, and the other seven slots stay null.
            Dim existe As Boolean = Not rst.EOF
            rst.Close()

            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = dbs_img
            cmd.CommandType = CommandTypeEnum.adCmdText
            If existe Then
                ' Only the slot number is built into the SQL text; because n comes from the eight
                ' buttons, it names the columns nombre1 to nombre8 and ubicacion1 to ubicacion8.
                cmd.CommandText = "update imagenes set nombre" & n & " = ?, ubicacion" & n & " = ? where cuenta_mst = ?"
            Else
                cmd.CommandText = "insert into imagenes (nombre" & n & ", ubicacion" & n & ", cuenta_mst) values (?,?,?)"
            End If
            ' Parameters bind to the ? marks by position, and both statements take name, bytes and
            ' account in that order, so one set of appends serves both the update and the insert.
            cmd.Parameters.Append(cmd.CreateParameter("nombre", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, nombre.Length), nombre))
            cmd.Parameters.Append(cmd.CreateParameter("ubicacion", DataTypeEnum.adLongVarBinary, ParameterDirectionEnum.adParamInput, Math.Max(1, bytes.Length), bytes))
            cmd.Parameters.Append(cmd.CreateParameter("cuenta_mst", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(cuenta_img)), cuenta_img))
            cmd.Execute()
            ' The box changes only after Execute succeeds; if it fails, the box keeps the previous
            ' name.
            cajas()(n - 1).Text = nombre
        Catch ex As Exception
            If rst.State > 0 Then rst.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        guarda_imagen(1)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        guarda_imagen(2)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        guarda_imagen(3)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        guarda_imagen(4)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        guarda_imagen(5)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        guarda_imagen(6)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        guarda_imagen(7)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        guarda_imagen(8)
    End Sub

    Private Sub frm_img1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If dbs_img IsNot Nothing Then
            ' A state above zero means the connection is open; if carga_db failed in Load, there
            ' is nothing to close. Load creates a new connection each time the form opens.
            If dbs_img.State > 0 Then dbs_img.Close()
            dbs_img = Nothing
        End If
    End Sub

    Private Sub frm_img1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Close()
    End Sub
End Class
