' Form code that blanks the detail fields on frm_events, builds a right-click menu for ListView1
' and moves rows from temporales_bkp into temporales. The menu builder reads the shared connection
' dbs, the global idioma for the menu language, and the operator index shown in Label4. The backup
' routine writes through the same dbs connection. None of the three routines calls another, so
' their order is free.
Imports ADODB
Imports System.Net.Sockets
Imports System.Globalization.CultureInfo
Imports System.Globalization.NumberFormatInfo
Imports System.Math
Imports IVSPort

Partial Public Class Frmmon
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the listed labels, TextBox1 and CheckBox1 on frm_events to empty text or unchecked.
    ''' </summary>
    Private Sub limpia_evt()
        frm_events.Label2.Text = ""
        frm_events.Label3.Text = ""
        frm_events.Label5.Text = ""
        frm_events.Label6.Text = ""
        frm_events.Label8.Text = ""
        frm_events.Label10.Text = ""
        frm_events.Label53.Text = ""
        frm_events.Label55.Text = ""
        frm_events.Label14.Text = ""
        frm_events.Label15.Text = ""
        frm_events.Label16.Text = ""
        frm_events.Label18.Text = ""
        frm_events.Label19.Text = ""
        frm_events.Label20.Text = ""
        frm_events.Label21.Text = ""
        frm_events.Label23.Text = ""
        frm_events.Label25.Text = ""
        frm_events.Label26.Text = ""
        frm_events.Label29.Text = ""
        frm_events.Label30.Text = ""
        frm_events.Label31.Text = ""
        frm_events.Label32.Text = ""
        frm_events.Label33.Text = ""
        frm_events.Label34.Text = ""
        frm_events.Label35.Text = ""
        frm_events.Label36.Text = ""
        frm_events.Label37.Text = ""
        frm_events.Label38.Text = ""
        frm_events.Label39.Text = ""
        frm_events.Label40.Text = ""
        frm_events.Label41.Text = ""
        frm_events.CheckBox1.Checked = False
        frm_events.label45.Text = ""
        frm_events.Label46.Text = ""
        frm_events.Label48.Text = ""
        frm_events.Label50.Text = ""
        frm_events.Label51.Text = ""
        frm_events.Label56.Text = ""
        frm_events.TextBox1.Text = ""
    End Sub
    ''' <summary>
    ''' Rebuilds ContextMenuStrip1 on a right click. The operator row decides which edit entry
    ''' appears, and whether the focused item's account exists in cliente decides between the short
    ''' and the full menu.
    ''' </summary>
    Private Sub ListView1_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        If (e.Button = MouseButtons.Right) Then
            Dim actB As String
            ' Clearing first stops entries from an earlier click from piling up.
            ContextMenuStrip1.Items.Clear()
            Dim rs As New ADODB.Recordset
            Dim cmdOp As New ADODB.Command
            cmdOp.ActiveConnection = dbs
            cmdOp.CommandText = "select indice,e,f,g from operador where indice = ?"
            ' Val turns the text of Label4 into a number, and non-numeric text yields 0.
            cmdOp.Parameters.Append(cmdOp.CreateParameter("indice", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, , Val(Me.Label4.Text)))
            rs.Open(cmdOp, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' When no operator row matches, no items are added, but the menu below is still shown,
            ' empty.
            If rs.EOF = False Then
                Dim rsD As New ADODB.Recordset
                ' The third column (index 2) of the focused row supplies the account number.
                actB = ListView1.FocusedItem.SubItems(2).Text
                Dim cmdCli As New ADODB.Command
                cmdCli.ActiveConnection = dbs
                cmdCli.CommandText = "select * from cliente where cuenta = ?"
                ' The size is at least 1, so an empty account text still gets a positive parameter
                ' size. For example, "1234" gives size 4.
                cmdCli.Parameters.Append(cmdCli.CreateParameter("cuenta", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, actB.Length), actB))
                rsD.Open(cmdCli, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                ' For an account not found in cliente, only Add Account (when field e is True) and
                ' History are offered.
                If rsD.EOF = True Then
                    With ContextMenuStrip1.Items
                        If rs.Fields("e").Value = True Then
                            If idioma = "English" Then
                                .Add("Add Account")
                            Else
                                .Add("Agregar Cuenta")
                            End If
                        End If
                        If idioma = "English" Then
                            .Add("History")
                        Else
                            .Add("Historia")
                        End If
                    End With
                Else
                    With ContextMenuStrip1.Items
                        ' For a known account, Modify Account needs field f to be True, and the
                        ' other entries are added unconditionally.
                        If rs.Fields("f").Value = True Then
                            If idioma = "English" Then
                                .Add("Modify Account")
                            Else
                                .Add("Modificar Cuenta")
                            End If
                        End If
                        ' Any idioma value other than "English" produces the Spanish texts.
                        If idioma = "English" Then
                            .Add("History")
                            .Add("Users")
                            .Add("Zoning")
                            .Add("Schedules")
                            .Add("Photos")
                            .Add("Reminders")
                            .Add("IP Cameras")
                            .Add("State Partitioned")
                        Else
                            .Add("Historia")
                            .Add("Usuarios")
                            .Add("Zonificación")
                            .Add("Horarios")
                            .Add("Fotos")
                            .Add("Recordatorios")
                            .Add("Cámaras IP")
                            .Add("Estado de Particiones")
                        End If
                    End With
                End If
                ' A State above 0 means the recordset is open, so only an open recordset gets
                ' closed.
                If rsD.State > 0 Then
                    rsD.Close()
                End If
                rsD = Nothing
            End If
            If rs.State > 0 Then
                rs.Close()
            End If
            ' The menu opens at the click point, relative to ListView1.
            ContextMenuStrip1.Show(Me.ListView1, e.Location)
            rs = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Copies each row of temporales_bkp into temporales, passing the fourteen named columns as
    ''' text, and deletes each source row right after its insert.
    ''' </summary>
    Private Sub temp_bkp()
        Dim rso As New ADODB.Recordset
        Dim ins As String
        Dim recsa As Object
        ' These names are used both to read the backup row and as parameter names, and their order
        ' must match the INSERT column list.
        Dim campos() As String = {"fecha", "hora", "cuenta_mst", "nom_cuenta", "particion", "tipo", "prioridad", "codigo", "descripcion", "num_part", "estado", "color", "receptor", "linea"}
        Try
            rso.Open("select * from temporales_bkp", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Do While rso.EOF = False
                ins = "INSERT INTO temporales (fecha,hora,cuenta_mst,nom_cuenta,particion,tipo,prioridad,codigo,descripcion,num_part,estado,color,receptor,linea) VALUES(?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                Dim cmdIns As New ADODB.Command
                cmdIns.ActiveConnection = dbs
                cmdIns.CommandText = ins
                For Each campo As String In campos
                    Dim valor As String = rso.Fields(campo).Value.ToString
                    ' Each value is sent as a wide string. A null field becomes empty text with
                    ' size 1, and a 10-character value gets size 10.
                    cmdIns.Parameters.Append(cmdIns.CreateParameter(campo, DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, valor.Length), valor))
                Next
                ' Option 1 runs the command text as SQL.
                cmdIns.Execute(recsa, , 1)
                ' Delete(1) removes only the current backup row. Because it runs after the insert,
                ' a failed insert leaves that row in the backup table.
                rso.Delete(1)
                rso.MoveNext()
            Loop
        Catch ex As Exception
        Finally
            ' Any exception ends the loop silently: rows already moved stay moved, the rest remain
            ' in temporales_bkp, and the recordset is closed either way.
            If rso.State > 0 Then
                rso.Close()
            End If
        End Try
    End Sub
End Class
