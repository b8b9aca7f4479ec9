Partial Public Class frm_client
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Of these designer controls, the code below uses Label1 as the account key, ComboBox3 as the
    ''' partition number, TextBox1 and TextBox4 as the new account and partition names, CheckBox1 to
    ''' switch the test signal on, CheckBox2 as the synchronous flag and DateTimePicker1 as the
    ''' interval.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents SeguimientoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Button14 As System.Windows.Forms.Button

    ''' <summary>
    ''' Holds the account passed to carga_cuenta, which only stores the value.
    ''' </summary>
    Dim cuenta_tmp As String

    Friend Sub carga_cuenta(ByVal cuenta As String)
        cuenta_tmp = cuenta
    End Sub

    ''' <summary>
    ''' Runs one SQL statement on dbs, binding each value in valores to the "?" placeholders in the
    ''' order given, so callers must list values in placeholder order.
    ''' </summary>
    Private Sub ejecutar_sql(ByVal sql As String, ByVal ParamArray valores() As String)
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        cmd.CommandText = sql
        For Each valor As String In valores
            ' Every value is sent as a wide string, with its size set to its length but never
            ' below one, so an empty text box still binds.
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(valor), 1), valor))
        Next
        cmd.Execute()
    End Sub

    ''' <summary>
    ''' Saves the test schedule for the account in Label1 and partition in ComboBox3: a row with
    ''' CheckBox1 cleared is deleted, a row with it ticked is updated, no row with it ticked gets an
    ''' insert, and no row with it cleared does nothing.
    ''' </summary>
    Private Sub auto_test()
        Try
            ' Requery first so the existence check sees rows written since the recordset was
            ' opened.
            rst82.Requery()
            ' Single quotes are doubled so a name such as O'Hara stays inside the filter literal.
            rst82.Filter = "cuenta_mst   = '" & Replace(Label1.Text, "'", "''") & "' and num_part = '" & Replace(ComboBox3.Text, "'", "''") & "'"
            If rst82.EOF = False Then
                If CheckBox1.Checked = False Then
                    ' Deletes the current record of the filtered recordset, which is the first row
                    ' matching the account and partition.
                    rst82.Delete()

                Else
                    ' The start time and date are taken from the clock at save time, and the
                    ' checkbox is stored as the text "True" or "False".
                    ejecutar_sql("Update autotest SET hor_ini = ?, intervalo = ?,nom_cuenta = ?, particion = ?,sincronico = ?,fecha = ? where cuenta_mst = ? and num_part = ?", Format(Now().ToUniversalTime.ToLocalTime, "HH:mm:ss"), Format(DateTimePicker1.Value, "HH:mm:ss"), TextBox1.Text, TextBox4.Text, CStr(CheckBox2.Checked), Format(Now().ToUniversalTime.ToLocalTime, "dd/MM/yyyy"), Label1.Text, ComboBox3.Text)
                End If

            Else
                If CheckBox1.Checked = True Then
                    ejecutar_sql("insert into autotest (hor_ini,intervalo,nom_cuenta,particion,num_part,cuenta_mst,sincronico,fecha) VALUES (?,?,?,?,?,?,?,?)", Format(Now().ToUniversalTime.ToLocalTime, "HH:mm:ss"), Format(DateTimePicker1.Value, "HH:mm:ss"), TextBox1.Text, TextBox4.Text, ComboBox3.Text, Label1.Text, CStr(CheckBox2.Checked), Format(Now().ToUniversalTime.ToLocalTime, "dd/MM/yyyy"))
                End If

            End If
            ' Clearing the filter on both the normal and error paths leaves rst82 showing all rows
            ' for its other users.
            rst82.Filter = ""
        Catch ex As Exception
            rst82.Filter = ""
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub


    ''' <summary>
    ''' Copies the partition name in TextBox4 and the account name in TextBox1 into seven tables.
    ''' The key (Label1, ComboBox3) is unchanged, so account "1001" with partition "2" and TextBox4
    ''' "Office" sets particion to "Office" on every 1001/2 row.
    ''' </summary>
    Private Sub update_dat()

        Try

            ' Each table has its own Try, so a failing update is dropped without a message and the
            ' remaining tables are still updated.
            Try
                ejecutar_sql("update usuarios set particion = ?, nom_cuenta = ? where cuenta_mst = ? and num_part = ?", TextBox4.Text, TextBox1.Text, Label1.Text, ComboBox3.Text)
            Catch ex As Exception
                Err.Clear()
            End Try

            Try
                ejecutar_sql("update zonas set particion = ?, nom_cuenta = ? where cuenta_mst = ? and num_part = ?", TextBox4.Text, TextBox1.Text, Label1.Text, ComboBox3.Text)
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                ejecutar_sql("update autotest set particion = ?, nom_cuenta = ? where cuenta_mst = ? and num_part = ?", TextBox4.Text, TextBox1.Text, Label1.Text, ComboBox3.Text)
            Catch ex As Exception
                Err.Clear()
            End Try

            Try
                ejecutar_sql("update horario set particion = ?, nom_cuenta = ? where cuenta_mst = ? and num_part = ?", TextBox4.Text, TextBox1.Text, Label1.Text, ComboBox3.Text)
            Catch ex As Exception
                Err.Clear()
            End Try

            Try
                ejecutar_sql("update apertura set particion = ?, nom_cuenta = ? where cuenta_mst = ? and num_part = ?", TextBox4.Text, TextBox1.Text, Label1.Text, ComboBox3.Text)
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                ejecutar_sql("update cierre set particion = ?, nom_cuenta = ? where cuenta_mst = ? and num_part = ?", TextBox4.Text, TextBox1.Text, Label1.Text, ComboBox3.Text)
            Catch ex As Exception
                Err.Clear()
            End Try
            Try
                ejecutar_sql("update deshabilitada set particion = ?, nom_cuenta = ? where cuenta_mst = ? and num_part = ?", TextBox4.Text, TextBox1.Text, Label1.Text, ComboBox3.Text)
            Catch ex As Exception
                Err.Clear()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

End Class
