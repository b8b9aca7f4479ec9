Imports ADODB
''' <summary>
''' Attends several pending events (temporales) together. enlaces_cta lists either the events of one
''' account and partition (from frm_events) or, with no account, the events the console's filter
''' shows (from Frmmon), with or without the pending ones of priority 9. Salir attends the ticked
''' rows after a Yes/No question: each is written to history through hist_dat with the
''' classification and comment handed in, as attending one event in frm_events does, and removed
''' from temporales.
''' </summary>
Public Class Frm_enlace
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Classification and comment handed to enlaces_cta, written with every attended event.
    ''' </summary>
    Dim clasif_enl As String = ""
    Dim comentario_enl As String = ""
    ''' <summary>
    ''' True while MarcarTodoToolStripMenuItem is set to untick every row.
    ''' </summary>
    Dim marcado As Boolean = False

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

    Private Sub texto_marcar()
        If marcado Then
            MarcarTodoToolStripMenuItem.Text = If(idioma = "English", "Unmark All", "Desmarcar Todo")
        Else
            MarcarTodoToolStripMenuItem.Text = If(idioma = "English", "Mark All", "Marcar Todo")
        End If
    End Sub

    ''' <summary>
    ''' Lists the pending events. cuenta, nom_cuenta, num_part and particion name the account and
    ''' partition (all empty for the console's filter); incluir_pendientes also lists the events
    ''' left pending with priority 9; clasificacion and comentario go to history with each attended
    ''' event.
    ''' </summary>
    Friend Sub enlaces_cta(ByVal cuenta As String, ByVal nom_cuenta As String, ByVal num_part As String, ByVal particion As String, ByVal incluir_pendientes As Boolean, ByVal clasificacion As String, ByVal comentario As String)
        lengua.lgj_frm_enlace()
        clasif_enl = clasificacion
        comentario_enl = comentario
        marcado = False
        texto_marcar()
        ListView1.Items.Clear()
        Dim rst As New ADODB.Recordset
        Try
            Dim sql As String = "select * from temporales where "
            Dim valores As New List(Of String)
            If cuenta <> "" Then
                Label1.Text = cuenta & " - " & nom_cuenta & "   " & num_part & " - " & particion
                sql &= "cuenta_mst = ?"
                valores.Add(cuenta)
                If num_part <> "" Then
                    sql &= " and num_part = ?"
                    valores.Add(num_part)
                End If
            ElseIf filtrar_evento <> "" Then
                Label1.Text = filtrar_evento
                sql &= "tipo = ? and color = ?"
                valores.Add(filtrar_evento)
                valores.Add(Frmmon.Label12.Text)
            ElseIf omitir_evento <> "" Then
                Label1.Text = "<> " & omitir_evento
                sql &= "tipo <> ? and color = ?"
                valores.Add(omitir_evento)
                valores.Add(Frmmon.Label12.Text)
            ElseIf Val(Frmmon.Label12.Text) > 0 Then
                Label1.Text = Frmmon.Label12.Text
                sql &= "color = ?"
                valores.Add(Frmmon.Label12.Text)
            Else
                Label1.Text = ""
                sql &= "1 = 1"
            End If
            If Not incluir_pendientes Then
                sql &= " and prioridad <> '9'"
            End If
            sql &= " order by prioridad asc, fecha, hora"
            rst.Open(comando_sql(sql, valores.ToArray()), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            While Not rst.EOF
                With ListView1.Items.Add(rst.Fields("hora").Value.ToString)
                    .SubItems.Add(rst.Fields("codigo").Value.ToString)
                    .SubItems.Add(rst.Fields("tipo").Value.ToString)
                    .SubItems.Add(rst.Fields("descripcion").Value.ToString)
                    .SubItems.Add(rst.Fields("indice").Value.ToString)
                    .SubItems.Add(rst.Fields("cuenta_mst").Value.ToString)
                End With
                rst.MoveNext()
            End While
            rst.Close()
        Catch ex As Exception
            If rst.State > 0 Then rst.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub MarcarTodoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarcarTodoToolStripMenuItem.Click
        marcado = Not marcado
        For Each item As ListViewItem In ListView1.Items
            item.Checked = marcado
        Next
        texto_marcar()
    End Sub

    ''' <summary>
    ''' Writes each ticked event to history and removes it from temporales. As in frm_events, the
    ''' history text is the attention stamp and the comment, a priority saved in com replaces the
    ''' event's priority, and priority 1 and 2 events need a comment. An event no longer in
    ''' temporales was attended by someone else and is skipped. Returns False when a comment is
    ''' missing, before anything is written.
    ''' </summary>
    Private Function atender_marcados() As Boolean
        Dim indices As New List(Of String)
        For Each item As ListViewItem In ListView1.CheckedItems
            indices.Add(item.SubItems(4).Text)
        Next
        Dim filas As New List(Of Object())
        Dim rst As ADODB.Recordset
        Try
            For Each indice As String In indices
                rst = New ADODB.Recordset
                rst.Open(comando_sql("select * from temporales where indice = ?", indice), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                If Not rst.EOF Then
                    Dim prioridad As String = rst.Fields("prioridad").Value.ToString
                    Dim com As String = rst.Fields("com").Value.ToString
                    If comentario_enl = "" And (prioridad = "1" Or prioridad = "2" Or com = "1" Or com = "2") Then
                        rst.Close()
                        If idioma = "English" Then
                            MsgBox("Enter a Comment", MsgBoxStyle.Exclamation, Nothing)
                        Else
                            MsgBox("Ingrese un Comentario", MsgBoxStyle.Exclamation, Nothing)
                        End If
                        Return False
                    End If
                    If Val(com) > 0 Then prioridad = com
                    Dim atencion As String = rst.Fields("atencion_tmp").Value.ToString
                    If atencion = "" Then
                        If idioma = "English" Then
                            atencion = fecha_mon & " - " & hora_mon & " - " & Frmmon.Label3.Text & " - Event Attention!!!"
                        Else
                            atencion = fecha_mon & " - " & hora_mon & " - " & Frmmon.Label3.Text & " - Atención del Evento!!!"
                        End If
                    End If
                    filas.Add(New Object() {rst.Fields("cuenta_mst").Value.ToString, rst.Fields("num_part").Value.ToString, rst.Fields("codigo").Value.ToString, rst.Fields("tipo").Value.ToString, prioridad, rst.Fields("descripcion").Value.ToString, rst.Fields("nom_cuenta").Value.ToString, rst.Fields("particion").Value.ToString, rst.Fields("hora").Value.ToString, rst.Fields("fecha").Value.ToString, atencion & vbCrLf & comentario_enl, rst.Fields("receptor").Value.ToString, rst.Fields("linea").Value.ToString, clasif_enl, indice})
                End If
                rst.Close()
            Next
            Me.Cursor = Cursors.WaitCursor
            For Each f As Object() In filas
                hist_dat(f(0), f(1), f(2), f(3), f(4), f(5), f(6), f(7), f(8), f(9), f(10), f(11), f(12), f(13), Nothing)
                comando_sql("delete from temporales where indice = ?", CStr(f(14))).Execute()
            Next
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
            Err.Clear()
        End Try
        Return True
    End Function

    ''' <summary>
    ''' With rows ticked, asks whether to attend them and does so on Yes; closes unless a required
    ''' comment is missing.
    ''' </summary>
    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        If ListView1.CheckedItems.Count > 0 Then
            Dim aviso As String
            If idioma = "English" Then
                aviso = "The checked Events will be Attended"
            Else
                aviso = "Los Eventos marcados serán Atendidos"
            End If
            Dim respuesta As String = MsgBox(aviso, MsgBoxStyle.YesNo)
            If respuesta = vbYes Then
                If Not atender_marcados() Then Exit Sub
            End If
        End If
        Close()
    End Sub
End Class
