' Loads the schedule record for one client account and partition into a form of 56 time pickers
' and 3 check boxes. The key values are read from the open frm_client form: the account from its
' Label1 and the partition number from ComboBox3. On load, the language routine runs first and the
' controls are reset. The form then looks up the matching horario row. If none exists, it inserts
' a skeleton row and leaves the controls blank. Otherwise the shared recordset rst83 stays open
' and goes to leer_horario.
Imports ADODB

Partial Public Class frm_horarios
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Per-form instance whose lgj_frm_horario is called at load outside the Try, so an exception
    ''' raised there bypasses the handler below.
    ''' </summary>
    Dim lengua As New lenguaje

    ''' <summary>
    ''' Puts the form into its empty state: all 56 pickers at midnight and all 3 check boxes
    ''' unchecked. Called before any lookup and again after a new row is inserted, since a fresh row
    ''' has no times to show.
    ''' </summary>
    Private Sub LIMPIA_CONTROLES()
        ' The string "00:00:00" converts to a Date at midnight, and LongTime renders it in the
        ' system's long-time format (for example "12:00:00 AM" under US settings), which the
        ' picker can parse back.
        DateTimePicker1.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker2.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker3.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker4.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker5.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker6.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker7.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker8.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker9.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker10.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker11.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker12.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker13.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker14.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker15.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker16.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker17.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker18.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker19.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker20.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker21.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker22.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker23.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker24.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker25.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker26.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker27.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker28.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker29.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker30.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker31.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker32.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker33.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker34.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker35.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker36.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker37.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker38.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker39.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker40.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker41.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker42.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker43.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker44.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker45.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker46.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker47.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker48.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker49.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker50.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker51.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker52.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker53.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker54.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker55.Text = FormatDateTime("00:00:00", DateFormat.LongTime)
        DateTimePicker56.Text = FormatDateTime("00:00:00", DateFormat.LongTime)

        ' The check boxes are reset with the pickers so no state from an earlier opening of this
        ' form carries over.
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
    End Sub

    Private Sub frm_horarios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load 'APARTIR DE AQUI EMPIEZA CARGAR DATOS DE  HORARIO
        Call lengua.lgj_frm_horario()
        Try
            Call LIMPIA_CONTROLES()

            ' Echoes the partition number (ComboBox3) and the partition text (TextBox4) from the
            ' client form, the same values used as keys and inserted below.
            Label1.Text = frm_client.ComboBox3.Text
            Label2.Text = frm_client.TextBox4.Text
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = dbs
            ' The ? placeholders are positional, so the Append order below must match cuenta_mst
            ' then num_part.
            cmd.CommandText = "select * from horario where cuenta_mst = ? and num_part = ?"
            ' Math.Max(1, Len(...)) keeps the declared size at least 1, so an empty text box still
            ' yields a valid variable-length parameter instead of a zero-size one.
            cmd.Parameters.Append(cmd.CreateParameter("cuenta_mst", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(frm_client.Label1.Text)), frm_client.Label1.Text))
            cmd.Parameters.Append(cmd.CreateParameter("num_part", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(frm_client.ComboBox3.Text)), frm_client.ComboBox3.Text))
            ' A dynamic, optimistically locked cursor gives an updatable recordset. rst83 is
            ' declared outside this form and is left open for leer_horario on the found-row path.
            rst83.Open(cmd, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            ' EOF straight after opening means no row has this account and partition number, so
            ' this is the first schedule for the pair.
            If rst83.EOF Then
                Dim cmdIns As New ADODB.Command
                cmdIns.ActiveConnection = dbs
                ' Only the four identifying columns are written. Any other column in the new row
                ' takes the table's default or null.
                cmdIns.CommandText = "insert into horario (cuenta_mst,particion,num_part,nom_cuenta) VALUES (?,?,?,?)"
                cmdIns.Parameters.Append(cmdIns.CreateParameter("cuenta_mst", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(frm_client.Label1.Text)), frm_client.Label1.Text))
                cmdIns.Parameters.Append(cmdIns.CreateParameter("particion", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(frm_client.TextBox4.Text)), frm_client.TextBox4.Text))
                cmdIns.Parameters.Append(cmdIns.CreateParameter("num_part", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(frm_client.ComboBox3.Text)), frm_client.ComboBox3.Text))
                cmdIns.Parameters.Append(cmdIns.CreateParameter("nom_cuenta", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(frm_client.TextBox1.Text)), frm_client.TextBox1.Text))
                ' Executed as a separate command; rst83 stays open and is not re-queried to pick
                ' up the new row.
                cmdIns.Execute()
                LIMPIA_CONTROLES()
            Else

                ' The existing row is handed over with the recordset still positioned on it.
                Call leer_horario(rst83)
            End If
        Catch ex As Exception
            ' State greater than zero means the recordset is open. Closing it here lets a later
            ' load reopen the shared rst83, since opening an already-open ADO recordset raises an
            ' error.
            If rst83.State > 0 Then
                rst83.Close()
            End If
            MsgBox(ex.Message)
            ' Resets the Visual Basic Err object so the caught failure is not seen by later code
            ' that checks Err.
            Err.Clear()
        End Try



    End Sub
End Class
