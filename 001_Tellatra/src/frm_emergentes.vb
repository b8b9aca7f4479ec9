' Stores and edits the emergency numbers of the account open in frm_client, in the emergentes
' table on dbs. Load takes the account from frm_client, fills the priority list and calls
' actualiza_lv1. Every query and write goes through comando_sql, and actualiza_lv1 rebuilds
' ListView1 after each change, so the list always mirrors the table. Picking a row copies it into
' the edit boxes, so pressing Add without changing the number becomes an update of that same row.
Imports ADODB
''' <summary>
''' Emergency numbers (emergentes) of the account shown in frm_client. ListView1 holds one row per
''' number: Text the account, then SubItems 1 to 5 number, name, relation, priority and observation,
''' the positions frm_aplicar_horarios reads from the focused row. Add (Button1) inserts the number
''' or updates it when the account already has it, Remove (Button2) deletes the focused row, and
''' Button9 applies the focused row to other accounts.
''' </summary>
Public Class frm_emergentes
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Set from frm_client.Label1 in Load and used as the account filter by every query, so nothing
    ''' here works before Load has run.
    ''' </summary>
    Dim cuenta_em As String = ""

    ''' <summary>
    ''' Binds each value, in order, to the next ? marker as Unicode text. A Nothing value becomes an
    ''' empty string, and the size is kept at 1 or more so an empty value still gets a positive
    ''' parameter size.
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

    ''' <summary>
    ''' Lists the numbers of the account by priority.
    ''' </summary>
    Private Sub actualiza_lv1()
        Dim rst As New ADODB.Recordset
        Try
            ListView1.Items.Clear()
            ' ComboBox1 only offers 1 to 9, so rows saved here sort the same whether prioridad
            ' holds text or a number.
            rst.Open(comando_sql("select * from emergentes where cuenta_mst = ? order by prioridad asc", cuenta_em), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            While Not rst.EOF
                ' SubItems.Add appends, so the order of these five calls fixes indexes 1 to 5.
                ' Reordering them changes what SelectedIndexChanged and Remove read back.
                With ListView1.Items.Add(rst.Fields("cuenta_mst").Value.ToString)
                    .SubItems.Add(rst.Fields("numero").Value.ToString)
                    .SubItems.Add(rst.Fields("nombre").Value.ToString)
                    .SubItems.Add(rst.Fields("relacion").Value.ToString)
                    .SubItems.Add(rst.Fields("prioridad").Value.ToString)
                    .SubItems.Add(rst.Fields("observacion").Value.ToString)
                End With
                rst.MoveNext()
            End While
            rst.Close()
        Catch ex As Exception
            ' A State above 0 means the recordset is still open, so a failure in the middle of the
            ' loop closes it before the message is shown.
            If rst.State > 0 Then rst.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub frm_emergentes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_emergente()
        ' Read each time the form loads, so frm_client must already show the account when this
        ' form opens.
        cuenta_em = frm_client.Label1.Text
        Label6.Text = frm_client.Label1.Text & " - " & frm_client.TextBox1.Text
        ComboBox1.Items.Clear()
        ' Priorities are stored as the text "1" to "9". Index 0 makes 1 the default for a new
        ' number.
        For p As Integer = 1 To 9
            ComboBox1.Items.Add(CStr(p))
        Next
        ComboBox1.SelectedIndex = 0
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        actualiza_lv1()
    End Sub

    ''' <summary>
    ''' Number and name are required. A number the account already has is updated, a new one is
    ''' inserted; an audit entry is written either way.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim rst As New ADODB.Recordset
        Try
            If TextBox1.Text = "" Or TextBox2.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter the Number and the Name", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Ingrese el Número y el Nombre", MsgBoxStyle.Exclamation)
                End If
                Exit Sub
            End If
            ' Account plus number form the lookup key. An existing pair is updated in place, while
            ' a changed number counts as new: it inserts another row and leaves the old one as it
            ' was.
            rst.Open(comando_sql("select numero from emergentes where cuenta_mst = ? and numero = ?", cuenta_em, TextBox1.Text), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If Not rst.EOF Then
                ' The values bind in the order of the ? markers: the four edited fields first,
                ' then the account and number of the WHERE clause.
                comando_sql("update emergentes set nombre = ?, relacion = ?, prioridad = ?, observacion = ? where cuenta_mst = ? and numero = ?", TextBox2.Text, TextBox3.Text, ComboBox1.Text, TextBox4.Text, cuenta_em, TextBox1.Text).Execute()
            Else
                comando_sql("insert into emergentes (cuenta_mst,numero,nombre,relacion,prioridad,observacion) values (?,?,?,?,?,?)", cuenta_em, TextBox1.Text, TextBox2.Text, TextBox3.Text, ComboBox1.Text, TextBox4.Text).Execute()
            End If
            ' Closed only after the write. If the write fails, the Catch closes it through the
            ' State check instead.
            rst.Close()
            If idioma = "English" Then
                ' Both languages log the same account, zone text, time, operator and station; only
                ' the event and description texts differ.
                hist_aud(cuenta_em, frm_client.ComboBox3.Text, "CONFIGURATION CHANGED", "EMERGENT NUMBER ADD / EDIT " & TextBox1.Text, hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
            Else
                hist_aud(cuenta_em, frm_client.ComboBox3.Text, "CAMBIA CONFIGURACION", "AGREGA / MODIFICA NUMEROS EMERGENTES " & TextBox1.Text, hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
            End If
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            TextBox4.Text = ""
            ' The boxes are cleared and the list rebuilt, so no row stays selected and the next
            ' Add starts as a fresh entry.
            actualiza_lv1()
        Catch ex As Exception
            If rst.State > 0 Then rst.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Removes the focused number after a Yes/No question.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            If ListView1.SelectedItems.Count = 0 Then
                If idioma = "English" Then
                    MsgBox("Choose a Number to Remove", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Elija un Número para Quitar", MsgBoxStyle.Exclamation)
                End If
                Exit Sub
            End If
            Dim resp As String
            If idioma = "English" Then
                resp = MsgBox("Want to Remove the Number", MsgBoxStyle.YesNo, "Remove")
            Else
                resp = MsgBox("Desea Quitar el Número", MsgBoxStyle.YesNo, "Quitar")
            End If
            If resp = vbYes Then
                ' Taken from the selected row before the delete, so the audit entry can still name
                ' the number after actualiza_lv1 clears the list.
                Dim numero As String = ListView1.SelectedItems(0).SubItems(1).Text
                ' Matches on account and number only, so every row of this account carrying that
                ' number is removed together.
                comando_sql("delete from emergentes where cuenta_mst = ? and numero = ?", cuenta_em, numero).Execute()
                If idioma = "English" Then
                    hist_aud(cuenta_em, frm_client.ComboBox3.Text, "CONFIGURATION CHANGED", "EMERGENT NUMBER REMOVED " & numero, hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                Else
                    hist_aud(cuenta_em, frm_client.ComboBox3.Text, "CAMBIA CONFIGURACION", "ELIMINA NUMERO EMERGENTE " & numero, hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
                End If
                actualiza_lv1()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the chosen row in the boxes so it can be edited and added again.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If ListView1.SelectedItems.Count > 0 Then
            With ListView1.SelectedItems(0)
                TextBox1.Text = .SubItems(1).Text
                TextBox2.Text = .SubItems(2).Text
                TextBox3.Text = .SubItems(3).Text
                ' Only a priority the combo offers is copied. Any other stored value leaves the
                ' combo on its current choice, and saving would then store that choice instead.
                If ComboBox1.Items.Contains(.SubItems(4).Text) Then ComboBox1.Text = .SubItems(4).Text
                TextBox4.Text = .SubItems(5).Text
            End With
        End If
    End Sub

    ''' <summary>
    ''' frm_aplicar_horarios copies the focused row of ListView1 to the accounts ticked there.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Try
            ' Both a focused and a selected row are required because frm_aplicar_horarios reads
            ' the focused row of ListView1.
            If ListView1.FocusedItem Is Nothing Or ListView1.SelectedItems.Count = 0 Then
                If idioma = "English" Then
                    MsgBox("Choose the Number to Apply", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Elija el Número a Aplicar", MsgBoxStyle.Exclamation)
                End If
            Else
                ' The dialog is prepared with "emergentes" before ShowDialog, which blocks this
                ' form until the dialog closes.
                frm_aplicar_horarios.cargar_evento("emergentes")
                frm_aplicar_horarios.TopLevel = True
                frm_aplicar_horarios.ShowDialog()
            End If
        Catch ex As Exception
            ' Errors here are cleared without any message, unlike the other handlers.
            Err.Clear()
        End Try
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Only digits and control keys such as Backspace reach the box, so typed numbers hold
        ' plain digits with no spaces or signs.
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The number box is filtered by KeyPress instead. The name, relation and observation boxes
    ''' pass each change through valida_textbox and take back its result.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = valida_textbox(TextBox2.Text)
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        TextBox3.Text = valida_textbox(TextBox3.Text)
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        TextBox4.Text = valida_textbox(TextBox4.Text)
    End Sub

    Private Sub frm_emergentes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Close()
    End Sub
End Class
