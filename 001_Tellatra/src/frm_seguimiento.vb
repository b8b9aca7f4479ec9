Imports ADODB

''' <summary>
''' Follow-up notes screen for one account: carga_seguimiento must be called before the form is
''' shown, because Load reads the account code and name it stores, displays them and queries that
''' account's seguimiento rows.
''' </summary>
Public Class frm_seguimiento

    ''' <summary>
    ''' Opened in Load, requeried by actualiza_lv1 after every write, and closed and released in
    ''' FormClosed.
    ''' </summary>
    Dim rst_seguimiento As Recordset
    ''' <summary>
    ''' Account code from carga_seguimiento; it is copied into Label10, used in the Load query and
    ''' the list filter, and cleared on close.
    ''' </summary>
    Dim cuenta_mst As String
    Dim nom_cuenta As String
    Dim lengua As New lenguaje

    ''' <summary>
    ''' Saves the text in TextBox1. With a row selected, it updates that row; otherwise it inserts a
    ''' new one. Both paths stamp fecha_mon, hora_mon and the operator from Frmmon.Label3, and
    ''' single quotes are doubled so the values fit inside the SQL string literals.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' An empty message is rejected before any database work, with the warning in the
            ' language chosen by idioma.
            If TextBox1.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Enter the Message", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Ingrese el Mensaje", MsgBoxStyle.Exclamation)

                End If
                Exit Sub
            End If

            ' An empty list cannot have a selected row, so this goes straight to the insert.
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    ' The row is matched by account and by the Id in the first column of the
                    ' focused item.
                    dbs.Execute("update seguimiento set detalle = '" & Replace(TextBox1.Text, "'", "''") & "', operador = '" & Replace(Frmmon.Label3.Text, "'", "''") & "', fecha = '" & fecha_mon & "', hora = '" & hora_mon & "' where cuenta_mst = '" & Replace(Label10.Text, "'", "''") & "' and id = '" & ListView1.FocusedItem.Text & "'")
                    actualiza_lv1()
                    TextBox1.Text = ""
                    ' The update path returns here, so only inserts reach the audit entry below.
                    Exit Sub
                Else
                    dbs.Execute("insert into seguimiento (cuenta_mst,fecha,hora,detalle,operador ) VALUES ('" & Replace(Label10.Text, "'", "''") & "','" & fecha_mon & "','" & hora_mon & "','" & Replace(TextBox1.Text, "'", "''") & "','" & Replace(Frmmon.Label3.Text, "'", "''") & "')")


                End If

            Else
                dbs.Execute("insert into seguimiento (cuenta_mst,fecha,hora,detalle,operador ) VALUES ('" & Replace(Label10.Text, "'", "''") & "','" & fecha_mon & "','" & hora_mon & "','" & Replace(TextBox1.Text, "'", "''") & "','" & Replace(Frmmon.Label3.Text, "'", "''") & "')")

            End If

            ' Rebuilding the list also clears the selection, so the next click inserts again.
            actualiza_lv1()
            ' Writes the audit entry, in English or Spanish, with the time, operador_trn and the
            ' operator details from Frmmon.
            If idioma = "English" Then
                hist_aud(Label10.Text, "001", "CONFIGURATION CHANGED", "TRACING ADD / EDIT ", hora_mon & " - " & operador_trn & " -  Automatic Registration System", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
            Else
                hist_aud(Label10.Text, "001", "CAMBIA CONFIGURACION", "AGREGA / MODIFICA SEGUIMIENTO", hora_mon & " - " & operador_trn & " -  Registro Automático del Sistema", Frmmon.Label3.Text & " - " & Frmmon.Label4.Text)
            End If

            TextBox1.Text = ""

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Only stores the values. They take effect when Load runs, so the call must come first.
    ''' </summary>
    Public Sub carga_seguimiento(ByVal cuenta As String, ByVal nombre As String)
        cuenta_mst = cuenta
        nom_cuenta = nombre
    End Sub

    ''' <summary>
    ''' Applies the language texts, shows the account code and name, opens the recordset and fills
    ''' the list. Errors are cleared without a message, so a failed open leaves an empty list.
    ''' </summary>
    Private Sub frm_seguimiento_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            lengua.lgj_frm_seguimiento()
            ListView1.Items.Clear()
            rst_seguimiento = New Recordset
            Label10.Text = cuenta_mst
            Label9.Text = nom_cuenta
            TextBox1.Text = ""
            ' Single quotes in the account code are doubled to keep the literal intact.
            rst_seguimiento.Open("select * from seguimiento where cuenta_mst = '" & Replace(cuenta_mst, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            actualiza_lv1()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the list from the database. Requery re-runs the Load query so rows written by
    ''' Button1 appear. Each row becomes one item with Id, Fecha, hora, Operador and Detalle in that
    ''' order, and the selection handler and the export read those columns back by index.
    ''' </summary>
    Private Sub actualiza_lv1()
        Try

            ListView1.Items.Clear()
            rst_seguimiento.Requery()
            ' The filter limits the pass to this account and is removed again after the loop.
            rst_seguimiento.Filter = "cuenta_mst = '" & Replace(cuenta_mst, "'", "''") & "'"
            Do While rst_seguimiento.EOF = False
                With ListView1.Items.Add(rst_seguimiento.Fields("id").Value.ToString)
                    .SubItems.Add(1).Text = rst_seguimiento.Fields("fecha").Value.ToString
                    .SubItems.Add(2).Text = rst_seguimiento.Fields("hora").Value.ToString
                    .SubItems.Add(3).Text = rst_seguimiento.Fields("operador").Value.ToString
                    .SubItems.Add(4).Text = rst_seguimiento.Fields("detalle").Value.ToString
                End With
                rst_seguimiento.MoveNext()
            Loop
            rst_seguimiento.Filter = ""
            ' Clearing any selection makes the next Agregar click insert rather than update the
            ' last picked row.
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    ListView1.SelectedItems.Clear()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Copies the Detalle column (subitem 4) of the focused item into the text box, so Agregar then
    ''' updates that note. It reads FocusedItem rather than the item passed in the event.
    ''' </summary>
    Private Sub ListView1_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles ListView1.ItemSelectionChanged
        Try
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    TextBox1.Text = ListView1.FocusedItem.SubItems(4).Text
                End If
            End If
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown

        Dim nc As New Object
        Dim a, DocumentVar As String

        Try
            If 118 = e.KeyValue Then
                nc = CreateObject("Word.Application")
                nc.WordBasic.FileNew()
                nc.WordBasic.Insert(TextBox1.Text)
                nc.WordBasic.ToolsSpelling()
                nc.WordBasic.EditSelectAll()
                nc.WordBasic.SetDocumentVar("MyVar", nc.WordBasic.Selection)
                nc.Visible = False
                DocumentVar = nc.WordBasic.GetDocumentVar("MyVar")
                a = Strings.Left(DocumentVar, Len(DocumentVar) - 1)
                TextBox1.Text = a
                nc.Documents.Close(0)
                nc.Quit()
                nc = Nothing
                TextBox1.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try


    End Sub

    ''' <summary>
    ''' Letters, digits, control keys such as Backspace, and separators are let through. Characters
    ''' in none of the tested categories are blocked by setting Handled.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If [Char].IsLetterOrDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf [Char].IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf [Char].IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf [Char].IsPunctuation(e.KeyChar) Then
            If e.Handled = ("'"c <> e.KeyChar) Then
                e.Handled = True
            ElseIf e.Handled = (""""c <> e.KeyChar) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Every edit, typed or pasted, is passed through valida_textbox and written back into the
        ' box.
        TextBox1.Text = valida_textbox(TextBox1.Text)
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets the account fields and closes the recordset only when its State shows it open, then
    ''' drops the reference.
    ''' </summary>
    Private Sub Frm_Recordatorios_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        cuenta_mst = ""
        nom_cuenta = ""
        If rst_seguimiento.State > 0 Then
            rst_seguimiento.Close()
        End If

        rst_seguimiento = Nothing
    End Sub

    ''' <summary>
    ''' Shows the frm_dat_ev screen modally for this account's code and name. Based on CheckForm, it
    ''' uses a new instance or the default instance.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try

            If CheckForm(frm_dat_ev) = True Then
                Dim re As New frm_dat_ev
                re.emergentes(Label10.Text, Label9.Text, 4)
                re.ShowDialog()
            Else
                frm_dat_ev.emergentes(Label10.Text, Label9.Text, 4)
                frm_dat_ev.ShowDialog()
            End If
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Builds a disconnected recordset whose fields are appended before Open. It copies every list
    ''' row into that recordset together with the account code and name, then passes it to
    ''' reporte_excel with the chosen path. The Id column is not exported.
    ''' </summary>
    Private Sub ExportarAExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportarAExcelToolStripMenuItem.Click
        Dim rst_exportar As New Recordset
        Dim contador As Integer

        Try

            rst_exportar.Fields.Append(("cuenta_mst"), 202, 255, 32)
            rst_exportar.Fields.Append(("fecha"), 202, 255, 32)
            rst_exportar.Fields.Append(("hora"), 202, 255, 32)
            rst_exportar.Fields.Append(("nom_cuenta"), 202, 255, 32)
            rst_exportar.Fields.Append(("operador"), 202, 255, 32)
            rst_exportar.Fields.Append(("detalle"), 203, 1000, 32)

            rst_exportar.Open()

            If ListView1.Items.Count > 0 Then

                For contador = 0 To ListView1.Items.Count - 1

                    rst_exportar.AddNew()
                    With rst_exportar
                        .Fields("cuenta_mst").Value = Label10.Text
                        .Fields("nom_cuenta").Value = Label9.Text
                        .Fields("fecha").Value = ListView1.Items(contador).SubItems(1).Text
                        .Fields("hora").Value = ListView1.Items(contador).SubItems(2).Text
                        .Fields("operador").Value = ListView1.Items(contador).SubItems(3).Text
                        .Fields("detalle").Value = ListView1.Items(contador).SubItems(4).Text
                    End With
                Next
            End If

            ' After the AddNew loop, the current record is the last one added, so EOF is false
            ' only when at least one row was copied.
            If rst_exportar.EOF = False Then

                SaveFileDialog1.Filter = "Archivo de Exel xls|*.xls"
                SaveFileDialog1.Title = "Guardar Como"
                SaveFileDialog1.FileName = ""
                SaveFileDialog1.ShowDialog()

                ' Cancelling is detected by an empty FileName, not by the dialog result.
                If SaveFileDialog1.FileName <> "" Then
                    reporte_excel(rst_exportar, SaveFileDialog1.FileName)
                Else
                    If idioma = "English" Then
                        MsgBox("No file Selected", MsgBoxStyle.Exclamation)
                    Else
                        MsgBox("No se Seleccionó ningún Archivo", MsgBoxStyle.Exclamation)
                    End If
                End If
            Else
                If idioma = "English" Then
                    MsgBox("There are no Records")
                Else
                    MsgBox("No Existen Registros")
                End If
            End If

            rst_exportar.Close()
            rst_exportar = Nothing

        Catch ex As Exception
            ' The recordset is closed and released on failure too, and the error is dropped
            ' without a message.
            rst_exportar.Close()
            rst_exportar = Nothing
            Err.Clear()
        End Try
    End Sub

End Class
