''' <summary>
''' Window of the guard-vigilance feature (Frmmon menu Control Vigilancia, shown with Show). Load
''' opens the global dbs_vigilancia on the database vigilancia when it is not open yet; it stays
''' open for the other vigilance forms and Frmmon closes it at exit. ComboBox1 lists the clients
''' that have siglas (cb_siglas, which Frm_Siglas calls again when it closes); the empty entry means
''' every client. Every 5 seconds Timer1 brings the three lists up to date through the
''' delegates_vigilancia modules: guard check-ins (ingreso), missed check-ins (no_ingreso) and
''' missed reports (no_reportes), for the chosen client and the operator's station. The menu opens
''' Frm_Siglas, Frm_Vig_ctr, Frm_Vig_repo, Frm_Ruta_Vig for a route and Frm_rep_vig.
''' </summary>
Public Class Frm_Vig_Registros

    ''' <summary>
    ''' Opens dbs_vigilancia unless it is already open. Returns False, after a message, when the
    ''' vigilancia database cannot be reached.
    ''' </summary>
    Private Function carga_dbs_vig() As Boolean
        Try
            If dbs_vigilancia IsNot Nothing AndAlso dbs_vigilancia.State > 0 Then
                Return True
            End If
            dbs_vigilancia = New ADODB.Connection
            If carga_db(dbs_vigilancia, "vigilancia") = True Then
                Return True
            End If
            If idioma = "English" Then
                MsgBox("The Vigilance Database is not Available", MsgBoxStyle.Exclamation)
            Else
                MsgBox("La Base de Datos de Vigilancia no está Disponible", MsgBoxStyle.Exclamation)
            End If
            Return False
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills ComboBox1 with the clients registered in siglas ("nombre - cuenta", the text the
    ''' delegates take the account from), limited to the station in Frmmon.Label12 when it is above
    ''' 0. The client that was chosen stays chosen when it is still listed.
    ''' </summary>
    Friend Sub cb_siglas()
        Try
            Dim actual As String = ComboBox1.Text
            ComboBox1.Items.Clear()
            ComboBox1.Items.Add("")
            If carga_dbs_vig() = False Then
                Exit Sub
            End If
            Dim rs_siglas As New ADODB.Recordset
            If Val(Frmmon.Label12.Text) > 0 Then
                Dim cmd As New ADODB.Command
                cmd.ActiveConnection = dbs_vigilancia
                cmd.CommandText = "select distinct cliente from siglas where estacion = ? order by cliente asc"
                cmd.Parameters.Append(cmd.CreateParameter("estacion", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(Frmmon.Label12.Text)), Frmmon.Label12.Text))
                rs_siglas.Open(cmd, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Else
                rs_siglas.Open("select distinct cliente from siglas order by cliente asc", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            End If
            Do While Not rs_siglas.EOF
                If rs_siglas.Fields("cliente").Value.ToString <> "" Then
                    ComboBox1.Items.Add(rs_siglas.Fields("cliente").Value.ToString)
                End If
                rs_siglas.MoveNext()
            Loop
            rs_siglas.Close()
            rs_siglas = Nothing
            If ComboBox1.Items.Contains(actual) Then
                ComboBox1.Text = actual
            Else
                ComboBox1.SelectedIndex = 0
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the new rows and drops the rows that are gone or outside the filter, in the three lists.
    ''' </summary>
    Private Sub actualiza_listas()
        Try
            If dbs_vigilancia Is Nothing OrElse dbs_vigilancia.State = 0 Then
                Exit Sub
            End If
            delegates_vigilancia.lv_ingreso.elimina_lv.apendtext_elimina_lv(Me, ListView1, ComboBox1)
            delegates_vigilancia.lv_ingreso.agrega_lv.appendtext_agr_lv(Me, ListView1, ComboBox1)
            delegates_vigilancia.lv_faltos.elimina_lv.apendtext_elimina_lv(Me, ListView2, ComboBox1)
            delegates_vigilancia.lv_faltos.lv_faltos_agr.appendtext_agr_lv(Me, ListView2, ComboBox1)
            delegates_vigilancia.lv_reportes.elimina_lv.apendtext_elimina_lv(Me, ListView3, ComboBox1)
            delegates_vigilancia.lv_reportes.lv_reportes_agr.appendtext_agr_lv(Me, ListView3, ComboBox1)
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    Private Sub Frm_Vig_Registros_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If idioma = "English" Then
                Me.Text = "Vigilance Control"
                SiglasToolStripMenuItem.Text = "Acronyms"
                ControlIngresoToolStripMenuItem.Text = "Check-in Control"
                ControlReportesToolStripMenuItem.Text = "Report Control"
                RutasToolStripMenuItem.Text = "Routes"
                ReportesToolStripMenuItem.Text = "Reports"
                SalirToolStripMenuItem.Text = "Exit"
                Label1.Text = "Client"
                Label2.Text = "Check-ins"
                Label3.Text = "Missed Check-ins"
                Label4.Text = "Missed Reports"
            End If
            cb_siglas()
            actualiza_listas()
            Timer1.Enabled = True
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        actualiza_listas()
        Timer1.Enabled = True
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ListView1.Items.Clear()
        ListView2.Items.Clear()
        ListView3.Items.Clear()
        actualiza_listas()
    End Sub

    Private Sub SiglasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SiglasToolStripMenuItem.Click
        Try
            Frm_Siglas.TopLevel = True
            Frm_Siglas.ShowDialog()
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ControlIngresoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ControlIngresoToolStripMenuItem.Click
        Try
            Frm_Vig_ctr.TopLevel = True
            Frm_Vig_ctr.ShowDialog()
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ControlReportesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ControlReportesToolStripMenuItem.Click
        Try
            Frm_Vig_repo.TopLevel = True
            Frm_Vig_repo.ShowDialog()
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the routes of the rutas table (those of the station when var_estacion is above 0) as
    ''' entries of the Rutas menu; each entry carries the route id in its Tag.
    ''' </summary>
    Private Sub RutasToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles RutasToolStripMenuItem.DropDownOpening
        Try
            RutasToolStripMenuItem.DropDownItems.Clear()
            Dim rs_rutas As New ADODB.Recordset
            If Val(var_estacion) > 0 Then
                Dim cmd As New ADODB.Command
                cmd.ActiveConnection = dbs
                cmd.CommandText = "select id, nombre from rutas where estacion = ? order by nombre asc"
                cmd.Parameters.Append(cmd.CreateParameter("estacion", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(var_estacion)), var_estacion))
                rs_rutas.Open(cmd, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Else
                rs_rutas.Open("select id, nombre from rutas order by nombre asc", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            End If
            Do While Not rs_rutas.EOF
                Dim item_ruta As New ToolStripMenuItem(rs_rutas.Fields("nombre").Value.ToString)
                item_ruta.Tag = rs_rutas.Fields("id").Value.ToString
                AddHandler item_ruta.Click, AddressOf ruta_Click
                RutasToolStripMenuItem.DropDownItems.Add(item_ruta)
                rs_rutas.MoveNext()
            Loop
            rs_rutas.Close()
            rs_rutas = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens Frm_Ruta_Vig for the chosen route, where its client accounts are ticked.
    ''' </summary>
    Private Sub ruta_Click(sender As Object, e As EventArgs)
        Try
            Dim item_ruta As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Frm_Ruta_Vig.carga_ruta_vig(item_ruta.Text, item_ruta.Tag.ToString)
            Frm_Ruta_Vig.TopLevel = True
            Frm_Ruta_Vig.ShowDialog()
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ReportesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReportesToolStripMenuItem.Click
        Try
            Frm_rep_vig.TopLevel = True
            Frm_rep_vig.ShowDialog()
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub Frm_Vig_Registros_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Timer1.Enabled = False
    End Sub
End Class
