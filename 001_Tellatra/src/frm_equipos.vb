Imports ADODB

''' <summary>
''' Lists a client's installed devices. Load fills the client box from the cliente table and opens
''' dbs_reg_equipos. Choosing a client fills the system box from sistemas, and choosing a system, or
''' the blank entry, fills the grid from dispositivos. Client entries read "nombre - cuenta" and
''' system entries read "equipo(id)", and the code gets the account back as the last four characters
''' and the system id from the last parenthesised group. dbs_reg_equipos is shared by Load, the
''' queries and FormClosed, which closes it, and every handler shows exceptions in a message box
''' instead of raising them.
''' </summary>
Public Class frm_equipos
    Dim lengua As New lenguaje
    Private Sub actualiza_lv1()
        Try
            ListView1.Items.Clear()

            Dim pos_abre As Integer
            ' Uses the second "(" and ")" when there are two, so a system name that itself ends in
            ' a parenthesis still yields the id; any third pair is not looked at.
            pos_abre = InStr(ComboBox1.Text, "(")
            If InStr(pos_abre + 1, ComboBox1.Text, "(") Then
                pos_abre = InStr(pos_abre + 1, ComboBox1.Text, "(")
            End If
            Dim pos_cierra As Integer
            pos_cierra = InStr(ComboBox1.Text, ")")
            If InStr(pos_cierra + 1, ComboBox1.Text, ")") Then
                pos_cierra = InStr(pos_cierra + 1, ComboBox1.Text, ")")
            End If


            Dim distancia As Integer
            ' Example: "Cam(1)(34)" gives pos_abre=7 and pos_cierra=10, so distancia=3 and Right takes
            ' 4 characters, "(34)", which num_text turns into 34. For the blank entry every position is
            ' 0, Right returns "" and id is 0.
            distancia = pos_cierra - pos_abre
            Dim id As Integer
            id = num_text(Microsoft.VisualBasic.Right(ComboBox1.Text, distancia + 1))
            Dim rst As New ADODB.Recordset

            ' With a system chosen, only that system's devices are listed; the blank entry drops
            ' the id filter and lists every device on the account.
            If ComboBox1.Text <> "" Then
                ' Cursor type 2 and lock type 1 open a dynamic, read-only recordset; the account
                ' is the last four characters of the client entry, with quotes doubled.
                rst.Open("select lv_tmp1.cuenta_mst,lv_tmp1.id, lv_tmp2.* from sistemas as lv_tmp1 inner join dispositivos as lv_tmp2 on lv_tmp2.id_sistema = lv_tmp1.id  and lv_tmp1.cuenta_mst = '" & Microsoft.VisualBasic.Right(ComboBox2.Text, 4).Replace("'", "''") & "' and lv_tmp1.id = " & id, dbs_reg_equipos, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Else
                rst.Open("select lv_tmp1.cuenta_mst,lv_tmp1.id, lv_tmp2.* from sistemas as lv_tmp1 inner join dispositivos as lv_tmp2 on lv_tmp2.id_sistema = lv_tmp1.id  and lv_tmp1.cuenta_mst = '" & Microsoft.VisualBasic.Right(ComboBox2.Text, 4).Replace("'", "''") & "'", dbs_reg_equipos, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            End If


            ' The grid sorts ascending on the first column, so rows appear by device name rather
            ' than in query order.
            While Not rst.EOF

                With ListView1

                    Dim list As ListViewItem
                    list = ListView1.Items.Add(rst.Fields("nombre").Value.ToString)
                    ' The number passed to Add only becomes the initial text and is overwritten at
                    ' once, so the order of the calls is what matches each value to the designer's
                    ' columns; a new column must be added in the same position in both places.
                    list.SubItems.Add(1).Text = rst.Fields("marca").Value.ToString
                    list.SubItems.Add(2).Text = rst.Fields("serie").Value.ToString
                    list.SubItems.Add(3).Text = rst.Fields("modelo").Value.ToString
                    list.SubItems.Add(4).Text = rst.Fields("version").Value.ToString
                    list.SubItems.Add(5).Text = rst.Fields("direccion_ip").Value.ToString
                    list.SubItems.Add(6).Text = rst.Fields("mask").Value.ToString
                    list.SubItems.Add(7).Text = rst.Fields("gateway").Value.ToString
                    list.SubItems.Add(8).Text = rst.Fields("direccion_mac").Value.ToString
                    list.SubItems.Add(9).Text = rst.Fields("dns").Value.ToString
                    list.SubItems.Add(10).Text = rst.Fields("fecha_install").Value.ToString
                    list.SubItems.Add(11).Text = rst.Fields("cod_activo").Value.ToString
                    list.SubItems.Add(12).Text = rst.Fields("usuario").Value.ToString
                    list.SubItems.Add(13).Text = rst.Fields("password").Value.ToString
                    list.SubItems.Add(14).Text = rst.Fields("ubicacion").Value.ToString
                    list.SubItems.Add(15).Text = rst.Fields("detalles").Value.ToString
                    list.SubItems.Add(16).Text = rst.Fields("estado").Value.ToString
                    list.SubItems.Add(17).Text = rst.Fields("id").Value.ToString
                End With

                rst.MoveNext()
            End While
            If Not rst Is Nothing Then
                If rst.State > ObjectStateEnum.adStateClosed Then
                    rst.Close()
                End If
                rst = Nothing
            End If

        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds an Integer by appending each digit character in turn and ignoring everything else,
    ''' e.g. "(12)" gives 1 then 12. Ten or more digits can overflow Integer, and the exception
    ''' reaches the caller's handler.
    ''' </summary>
    Private Function num_text(ByVal text As String) As Integer
        Dim numero As Integer = 0
        For i = 1 To text.Length
            If IsNumeric(Mid(text, i, 1)) Then
                numero = numero * 10 + Mid(text, i, 1)
            End If
        Next
        Return numero
    End Function

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        Try
            If ComboBox2.Text <> "" Then

                ' The entry ends in " - " plus a four-character account, so Right(…, 4) is the
                ' account code.
                carga_cb1(Microsoft.VisualBasic.Right(ComboBox2.Text, 4))

            End If

        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The account used in the query is read again from ComboBox2. The blank first entry lets the
    ''' user list all systems of the account.
    ''' </summary>
    Friend Sub carga_cb1(ByVal cuenta As String)
        Try
            If ComboBox2.Text <> "" Then
                ComboBox1.Items.Clear()
                ComboBox1.Items.Add("")
                Dim rst As New ADODB.Recordset
                rst.Open("select cuenta_mst,equipo,id from sistemas where cuenta_mst = '" & Microsoft.VisualBasic.Right(ComboBox2.Text, 4).Replace("'", "''") & "'", dbs_reg_equipos, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                While Not rst.EOF
                    ComboBox1.Items.Add(rst.Fields("equipo").Value.ToString & "(" & rst.Fields("id").Value.ToString & ")")
                    rst.MoveNext()
                End While
                If Not rst Is Nothing Then
                    If rst.State > ObjectStateEnum.adStateClosed Then
                        rst.Close()
                    End If
                    rst = Nothing
                End If

            End If

        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub frm_equipos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lengua.lgj_frm_equip_gen()
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add("")
            ComboBox1.Items.Clear()


            Dim rst As New ADODB.Recordset
            ' Val returns 0 for empty or non-numeric text, so in that case every client is listed;
            ' otherwise only clients whose estacion equals var_estacion are listed.
            If Val(Frmmon.Label12.Text) > 0 Then
                rst.Open("select cuenta,nombre from cliente where estacion = " & var_estacion, dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)

            Else
                rst.Open("select cuenta,nombre from cliente", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            End If


            While Not rst.EOF
                ComboBox2.Items.Add(rst.Fields("nombre").Value.ToString & " - " & rst.Fields("cuenta").Value.ToString)
                rst.MoveNext()
            End While
            rst.Close()
            rst = Nothing

            ' The device connection is opened after the client list is filled; no selection can
            ' fire the queries before Load ends, so they always find it open.
            dbs_reg_equipos = New Connection
            carga_db(dbs_reg_equipos, "reg_equipos")

        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged

        Try
            ' The warning is in English only when idioma is exactly "English", and in Spanish
            ' otherwise.
            If ComboBox2.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Choose the Client", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Elija un CLiente", MsgBoxStyle.Exclamation)

                End If

            Else
                actualiza_lv1()

            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Try
            If ComboBox2.Text = "" Then
                If idioma = "English" Then
                    MsgBox("Choose the Client", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Elija un CLiente", MsgBoxStyle.Exclamation)

                End If

            Else
                ' Len - 7 drops the " - " separator and the four-character account, e.g. "Acme -
                ' 0123" gives "Acme" and "0123".
                Frm_system.carga_cliente_device(Microsoft.VisualBasic.Left(ComboBox2.Text, Len(ComboBox2.Text) - 7), Microsoft.VisualBasic.Right(ComboBox2.Text, 4))
                Frm_system.TopLevel = True
                Frm_system.ShowDialog()

            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub frm_equipos_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Try

            If Not dbs_reg_equipos Is Nothing Then
                ' A State above 0 means the connection is open; it is set to Nothing so that the
                ' next Load creates a new one.
                If dbs_reg_equipos.State > 0 Then
                    dbs_reg_equipos.Close()
                End If
                dbs_reg_equipos = Nothing
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ReportesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReportesToolStripMenuItem.Click
        Try
            ' Opens the reports form modally, so this form waits until it closes.
            frm_report_eq.TopLevel = True
            frm_report_eq.ShowDialog()
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
