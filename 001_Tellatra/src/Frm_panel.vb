' Reads and writes the single panel row of the account shown in frm_client, keyed by cuenta_mst.
' Load clears the twelve text boxes and then fills them from that row if it exists. Save looks for
' the row first and then either updates it or inserts it, passing the boxes as text parameters in
' the same column order Load reads them. After writing, Save records an audit entry through
' hist_aud and confirms. F2 runs Save and Escape closes the form.
Imports ADODB
''' <summary>
''' Alarm panel data (table panel, one row per account) of the account shown in frm_client: make,
''' model, version, location, phone and backup phone, installation date, IP address, holdup,
''' installer, technician and observations. Load shows the row; Save (Button1) updates it, or
''' inserts it when the account has none.
''' </summary>
Public Class Frm_panel
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Account number taken from frm_client.Label1 at Load; it is the key for reading, updating,
    ''' inserting and auditing.
    ''' </summary>
    Dim cuenta_pn As String = ""

    ''' <summary>
    ''' One adVarWChar parameter per value, bound in order to the ? marks; Nothing becomes "" and
    ''' the size is never below 1.
    ''' </summary>
    Private Function comando_sql(ByVal sql As String, ByVal ParamArray valores() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dbs
        cmd.CommandType = CommandTypeEnum.adCmdText
        cmd.CommandText = sql
        For Each valor As String In valores
            Dim texto As String = If(valor, "")
            cmd.Parameters.Append(cmd.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, texto.Length), texto))
        Next
        Return cmd
    End Function

    Private Sub Frm_panel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_panel()
        If idioma = "English" Then
            Button1.Text = "Save"
        End If
        cuenta_pn = frm_client.Label1.Text
        Label9.Text = frm_client.Label1.Text & " - " & frm_client.TextBox1.Text
        ' Clearing first means an account without a panel row shows blank boxes rather than text
        ' left from an earlier load.
        For Each txt As TextBox In New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9, TextBox10, TextBox11, TextBox12}
            txt.Text = ""
        Next
        Dim rst As New ADODB.Recordset
        Try
            ' TextBox1 to TextBox12 map to marca through observaciones in this order; Save depends
            ' on the same order.
            rst.Open(comando_sql("select * from panel where cuenta_mst = ?", cuenta_pn), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If Not rst.EOF Then
                TextBox1.Text = rst.Fields("marca").Value.ToString
                TextBox2.Text = rst.Fields("modelo").Value.ToString
                TextBox3.Text = rst.Fields("version").Value.ToString
                TextBox4.Text = rst.Fields("ubicacion").Value.ToString
                TextBox5.Text = rst.Fields("numero").Value.ToString
                TextBox6.Text = rst.Fields("bkp_numero").Value.ToString
                ' fecha_inst is shown as text and saved back as text, so whatever is typed is
                ' stored without date checking.
                TextBox7.Text = rst.Fields("fecha_inst").Value.ToString
                TextBox8.Text = rst.Fields("direccion_ip").Value.ToString
                TextBox9.Text = rst.Fields("holdup").Value.ToString
                TextBox10.Text = rst.Fields("instalador").Value.ToString
                TextBox11.Text = rst.Fields("tecnico").Value.ToString
                TextBox12.Text = rst.Fields("observaciones").Value.ToString
            End If
            rst.Close()
        Catch ex As Exception
            If rst.State > 0 Then rst.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim rst As New ADODB.Recordset
        Try
            ' Choosing update or insert here keeps at most one panel row per account from this
            ' form.
            rst.Open(comando_sql("select cuenta_mst from panel where cuenta_mst = ?", cuenta_pn), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If Not rst.EOF Then
                ' Twelve box values, then the account for the where clause, which matches the
                ' order of the ? marks.
                comando_sql("update panel set marca = ?, modelo = ?, version = ?, ubicacion = ?, numero = ?, bkp_numero = ?, fecha_inst = ?, direccion_ip = ?, holdup = ?, instalador = ?, tecnico = ?, observaciones = ? where cuenta_mst = ?", TextBox1.Text, TextBox2.Text, TextBox3.Text, TextBox4.Text, TextBox5.Text, TextBox6.Text, TextBox7.Text, TextBox8.Text, TextBox9.Text, TextBox10.Text, TextBox11.Text, TextBox12.Text, cuenta_pn).Execute()
            Else
                ' The account comes first here because cuenta_mst is first in the column list.
                comando_sql("insert into panel (cuenta_mst,marca,modelo,version,ubicacion,numero,bkp_numero,fecha_inst,direccion_ip,holdup,instalador,tecnico,observaciones) values (?,?,?,?,?,?,?,?,?,?,?,?,?)", cuenta_pn, TextBox1.Text, TextBox2.Text, TextBox3.Text, TextBox4.Text, TextBox5.Text, TextBox6.Text, TextBox7.Text, TextBox8.Text, TextBox9.Text, TextBox10.Text, TextBox11.Text, TextBox12.Text).Execute()
            End If
            rst.Close()
            If idioma = "English" Then
                ' Runs only if the write did not throw, since an exception jumps to Catch. It
                ' passes the account, frm_client.ComboBox3's text, fixed type and detail texts, a
                ' stamp of hora_mon and operador_trn, and Frmmon.Label3 and Label4 joined.
                hist_aud(cuenta_pn, frm_client.ComboBox3.Text, "CONFIGURATION CHANGE", "PANEL DATA SAVED", hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                MsgBox("Saved Data", MsgBoxStyle.Information)
            Else
                hist_aud(cuenta_pn, frm_client.ComboBox3.Text, "CAMBIO CONFIGURACION", "GUARDA DATOS DEL PANEL", hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                MsgBox("Datos Guardados", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            If rst.State > 0 Then rst.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Frm_panel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            ' Calls the Save handler directly with Nothing as its EventArgs, which it does not
            ' use.
            Button1_Click(Button1, Nothing)
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Close()
    End Sub
End Class
