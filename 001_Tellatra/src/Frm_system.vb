Public Class Frm_system
    ''' <summary>
    ''' Field values are only what carga_cliente_device copies in; the labels it fills are what
    ''' every query and insert below actually read.
    ''' </summary>
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Account passed on to the device screen and to frm_equipos.carga_cb1 when this form closes.
    ''' </summary>
    Dim cuenta_device As String = ""
    Dim cliente_device As String = ""
    ''' <summary>
    ''' Zero means the next Guardar inserts a new system; a positive value is the id loaded by the
    ''' context menu Edit option, so that Guardar updates that row instead.
    ''' </summary>
    Dim id_system As Double = 0
    '-------------------------------------------------------------------------------------------------
    Private Sub DispositivosToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    '-------------------------------------------------------------------------------------------------
    Friend Sub carga_cliente_device(ByVal cliente As String, ByVal cuenta As String)
        ' Must run before the form is first shown, because Load calls actualiza_lv1, which filters
        ' by Label2.Text, and the insert in Button1_Click stores Label2 and Label4 as the record's
        ' account and client.
        cuenta_device = cuenta
        cliente_device = cliente
        Me.Label2.Text = cuenta
        Me.Label4.Text = cliente
    End Sub

    '------------------------------------------------------------------------------------------------
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' Every change, including ones made by code such as clearing after a save, is replaced by
        ' whatever valida_textbox returns.
        TextBox1.Text = Module1.valida_textbox(TextBox1.Text)
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Letters and digits pass through, and lowercase letters are turned to uppercase before
        ' they reach the box, so names are typed in capitals.
        If [Char].IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
            If [Char].IsLower(e.KeyChar) Then
                e.KeyChar = UCase(e.KeyChar)
            End If
        ElseIf [Char].IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf [Char].IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf [Char].IsPunctuation(e.KeyChar) Then
            ' Handled is still False on entry, so these comparisons end up rejecting only the
            ' apostrophe and the double quote; any other punctuation is let through by the final
            ' Else.
            If e.Handled = (e.KeyChar <> Microsoft.VisualBasic.ChrW(39)) Then
                e.Handled = True
            ElseIf e.Handled = (e.KeyChar <> Microsoft.VisualBasic.ChrW(34)) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            'the key is not a letter digit control punctuation or separator
            e.Handled = True
        End If


    End Sub
    '------------------------------------------------------------------------------

    '------------------------------------------------------------------------------
    Private Function comando_sql(ByVal sql As String, ByVal ParamArray valores() As Object) As ADODB.Command
        ' Builds a command with positional ? placeholders, binding the values in the order given,
        ' so their order must match the placeholders in the SQL.
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs_reg_equipos
        cmd.CommandText = sql
        For Each valor As Object In valores
            If TypeOf valor Is Double Then
                ' Doubles are sent as numbers; everything else is converted with CStr and sent as
                ' Unicode text.
                cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adDouble, ADODB.ParameterDirectionEnum.adParamInput, , valor))
            Else
                ' Size is the text length with a floor of 1, so an empty string still gets a valid
                ' length; for example "SERVER A" is bound with size 8.
                cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(CStr(valor))), CStr(valor)))
            End If
        Next
        Return cmd
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' An empty name only shows a prompt and changes nothing.
            If TextBox1.Text <> "" Then
                ' A positive id_system means the Edit option has loaded a row, so the name is
                ' overwritten in place and no duplicate check is done.
                If id_system > 0 Then
                    comando_sql("update sistemas set equipo = ? where id = ?", TextBox1.Text, id_system).Execute()
                Else
                    Dim db_var As New ADODB.Recordset
                    ' The duplicate test looks for the same name anywhere in sistemas, not only
                    ' under this account. The cursor arguments are adOpenDynamic and
                    ' adLockReadOnly.
                    db_var.Open(comando_sql("select equipo from sistemas where equipo = ?", TextBox1.Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not db_var.EOF Then
                        If Module1.idioma = "English" Then
                            MsgBox("System Already Exists", MsgBoxStyle.Exclamation)
                        Else
                            MsgBox("El Sistema Ya Existe", MsgBoxStyle.Exclamation)
                        End If
                        If Not db_var Is Nothing Then
                            If db_var.State > 0 Then
                                db_var.Close()
                            End If
                            db_var = Nothing
                        End If
                        Exit Sub
                    End If
                    ' The recordset is closed before the insert on both paths, including the early
                    ' exit above.
                    If Not db_var Is Nothing Then
                        If db_var.State > 0 Then
                            db_var.Close()
                        End If
                        db_var = Nothing
                    End If
                    comando_sql("insert into sistemas (equipo, cuenta_mst, nom_cuenta,estacion) values (?,?,?,?)", TextBox1.Text, Label2.Text, Label4.Text, var_estacion).Execute()
                End If
                ' Runs after either the update or the insert, so both are logged under the same
                ' edit/add action.
                hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "EDITA / AGREGA REGISTRO", "EDITA / AGREGA SISTEMA - EQUIPOS", hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                Call actualiza_lv1()
                ' Returning to insert mode here keeps the next save from overwriting the row that
                ' was just edited.
                id_system = 0
                TextBox1.Text = ""
            Else
                If Module1.idioma = "English" Then
                    MsgBox("Enter System Name", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Ingrese el Nombre del Sistema", MsgBoxStyle.Exclamation)
                End If
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the list from scratch for the account shown in Label2. Column one holds the system
    ''' name and the sub-item holds its id as text, which Edit, Devices and delete later read back.
    ''' </summary>
    Private Sub actualiza_lv1()
        Try
            ListView1.Items.Clear()
            Dim db_var As New ADODB.Recordset
            db_var.Open(comando_sql("select cuenta_mst,equipo,id from sistemas where cuenta_mst = ?", Label2.Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            While Not db_var.EOF
                ' Add(1) creates the sub-item and its text is then set to the id at once; the
                ' list's ascending sort orders the rows by name.
                ListView1.Items.Add(db_var.Fields("equipo").Value.ToString()).SubItems.Add(1).Text = db_var.Fields("id").Value.ToString()
                db_var.MoveNext()
            End While
            If Not db_var Is Nothing Then
                If db_var.State > 0 Then
                    db_var.Close()
                End If
                db_var = Nothing
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    '---------------------------------------------------------------------------------------
    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Frm_system_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Applies the screen's language strings before the list is filled.
            Call lengua.lgj_frm_system_equ()
            TextBox1.Text = ""
            actualiza_lv1()
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ListView1_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseClick
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' The menu is rebuilt on every right click so its captions follow the current
                ' language.
                ContextMenuStrip1.Items.Clear()
                With ContextMenuStrip1.Items
                    If Module1.idioma = "English" Then
                        ' These captions must match opcion_Edit and opcion_Device in
                        ' ContextMenuStrip1_ItemClicked, because the handler chooses the action by
                        ' comparing text.
                        .Add("Edit")
                        .Add("Devices")
                    Else
                        .Add("Editar")
                        .Add("Dispositivos")
                    End If
                End With
                ContextMenuStrip1.Show(Me.ListView1, e.Location)
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ContextMenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ContextMenuStrip1.ItemClicked
        Try
            ' The row used is FocusedItem; with MultiSelect off, a selected item is normally also
            ' the focused one.
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    Dim opcion_Edit As String = ""
                    Dim opcion_Device As String = ""
                    If Module1.idioma = "English" Then
                        opcion_Edit = "Edit"
                        opcion_Device = "Devices"
                    Else
                        opcion_Edit = "Editar"
                        opcion_Device = "Dispositivos"
                    End If
                    Dim accion As String = e.ClickedItem.Text
                    If accion = opcion_Edit Then
                        ' The id text is converted to Double as it is stored, which switches the
                        ' next Guardar to update mode.
                        id_system = Me.ListView1.FocusedItem.SubItems.Item(1).Text
                        TextBox1.Text = Me.ListView1.FocusedItem.Text
                    ElseIf accion = opcion_Device Then
                        ' Passes the system name, its id text and the account, then blocks here
                        ' until the device form closes.
                        frm_device.carga_device(Me.ListView1.FocusedItem.Text, Me.ListView1.FocusedItem.SubItems.Item(1).Text, cuenta_device)
                        frm_device.TopLevel = True
                        frm_device.ShowDialog()
                    End If
                Else
                    If Module1.idioma = "English" Then
                        MsgBox("Select a Item", MsgBoxStyle.Exclamation)
                    Else
                        MsgBox("Elija un Registro", MsgBoxStyle.Exclamation)
                    End If
                End If
            Else
                If Module1.idioma = "English" Then
                    MsgBox("Not Items Exist", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("No Existen Registros", MsgBoxStyle.Exclamation)
                End If
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    Dim db_var As New ADODB.Recordset
                    ' The id is passed as text, so comando_sql binds it as a string parameter,
                    ' while the delete below converts it with CDbl and binds a number.
                    db_var.Open(comando_sql("select id_sistema from dispositivos where id_sistema = ?", Me.ListView1.FocusedItem.SubItems.Item(1).Text), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                    ' Any device still linked to this system stops the delete before the user is
                    ' asked to confirm.
                    If Not db_var.EOF Then
                        If Module1.idioma = "English" Then
                            MsgBox("You must first remove devices included in this system", MsgBoxStyle.Exclamation)
                        Else
                            MsgBox("Primero Elimine los Dispositivos de este Sistema", MsgBoxStyle.Exclamation)
                        End If
                        If Not db_var Is Nothing Then
                            If db_var.State > 0 Then
                                db_var.Close()
                            End If
                            db_var = Nothing
                        End If
                        Exit Sub
                    End If
                    If Not db_var Is Nothing Then
                        If db_var.State > 0 Then
                            db_var.Close()
                        End If
                        db_var = Nothing
                    End If
                    Dim resp As String = ""
                    If Module1.idioma = "English" Then
                        resp = MsgBox("Delete System??", MsgBoxStyle.YesNo)
                    Else
                        resp = MsgBox("Desea Borrar el Sistema??", MsgBoxStyle.YesNo)
                    End If
                    ' Any answer but Yes leaves the record alone.
                    If resp = MsgBoxResult.Yes Then
                        comando_sql("delete from sistemas where id = ?", CDbl(Me.ListView1.FocusedItem.SubItems.Item(1).Text)).Execute()
                        ' Audit row is written only after the delete command has run without an
                        ' exception.
                        hist_aud(frm_client.Label1.Text, frm_client.ComboBox3.Text, "ELIMINA REGISTRO", "ELIMINA SISTEMA - EQUIPOS", hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                        Call actualiza_lv1()
                        TextBox1.Text = ""
                    End If
                Else
                    If Module1.idioma = "English" Then
                        MsgBox("Select a Item", MsgBoxStyle.Exclamation)
                    Else
                        MsgBox("Elija un Registro", MsgBoxStyle.Exclamation)
                    End If
                End If
            Else
                If Module1.idioma = "English" Then
                    MsgBox("Not Items Exist", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("No Existen Registros", MsgBoxStyle.Exclamation)
                End If
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Frm_system_Closed(sender As Object, e As EventArgs) Handles Me.Closed
    End Sub

    Private Sub Frm_system_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Refreshes the caller's list for this account when the form closes, so renames,
            ' additions and deletions show up there.
            frm_equipos.carga_cb1(cuenta_device)
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
