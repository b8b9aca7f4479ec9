''' <summary>
''' Lets the user narrow a device inventory by client account and, optionally, one system, then
''' either shows it as a printed report or writes it to an Excel file. On load the account list is
''' filled from the cliente table through dbs, and picking an account refills the system list from
''' sistemas through dbs_reg_equipos. Both lists carry their keys inside the display text: an
''' account is the last four characters, and a system is the number in parentheses. Button1_Click
''' parses these back out and runs the device query. It then passes the open recordset either to
''' reporte_excel or to report, which copies the rows into a data table and opens frm_reportes.
''' </summary>
Public Class frm_report_eq
    ''' <summary>
    ''' Created with the form; Load calls it before any list is filled.
    ''' </summary>
    Dim lengua As New lenguaje

    Private Sub SalirToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        Try
            ' Choosing the blank first entry clears the system list, so the Aceptar button then
            ' reports every system of no account.
            If ComboBox1.Text <> "" Then
                ' Account entries end with the account code, so the last four characters are the
                ' key; "Name - 0042" gives "0042".
                carga_cb1(Microsoft.VisualBasic.Right(ComboBox1.Text, 4))
            Else
                ComboBox2.Items.Clear()
            End If

        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds ComboBox2 from the current ComboBox1 text, taking the account from its last four
    ''' characters again rather than from the argument.
    ''' </summary>
    Private Sub carga_cb1(ByVal cuenta As String)
        Try
            If ComboBox1.Text <> "" Then
                ComboBox2.Items.Clear()
                ' The blank first item lets the user leave the system unselected, which makes
                ' Button1_Click report all systems of the account.
                ComboBox2.Items.Add("")
                Dim rst As New ADODB.Recordset
                ' Single quotes are doubled so the account text stays inside the SQL string
                ' literal; cursor type 2 and lock type 1 are the ADO dynamic, read-only constants.
                rst.Open("select cuenta_mst,equipo,id from sistemas where cuenta_mst = '" & Replace(Microsoft.VisualBasic.Right(ComboBox1.Text, 4), "'", "''") & "'", dbs_reg_equipos, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                Do While Not rst.EOF
                    ' Each entry is "equipo(id)", and Button1_Click pulls the id back out from
                    ' between the last pair of parentheses.
                    ComboBox2.Items.Add(rst.Fields("equipo").Value.ToString & "(" & rst.Fields("id").Value.ToString & ")")
                    rst.MoveNext()
                Loop

                If Not rst Is Nothing Then
                    If rst.State > 0 Then rst.Close()
                    rst = Nothing
                End If
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds an integer from the digits of text in order, skipping every other character; "(17)"
    ''' gives 1 and then 1*10+7 = 17, and text with no digits gives 0.
    ''' </summary>
    Private Function num_text(ByVal text As String) As Integer
        Dim cont As Integer = 0
        Dim i As Integer = 0
        Dim length As Integer = text.Length
        For i = 1 To length

            If IsNumeric(Microsoft.VisualBasic.Mid(text, i, 1)) Then
                ' Mid returns a one-character string, which VB converts to a number before the
                ' addition.
                cont = cont * 10 + Microsoft.VisualBasic.Mid(text, i, 1)
            End If
        Next
        Return cont
    End Function

    Private Sub frm_report_eq_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Called before the lists are filled, so the language routine runs even if the query
            ' below fails.
            lengua.lgj_frm_report_equ()
            ComboBox1.Items.Clear()
            ' A blank first account lets the user ask for the device list of all accounts.
            ComboBox1.Items.Add("")
            ComboBox2.Items.Clear()
            Dim rst As New ADODB.Recordset
            ' Val of the station label is positive only when it starts with a number; otherwise
            ' every client is listed.
            If Val(Frmmon.Label12.Text) > 0 Then
                ' The station number is formatted with the invariant culture so the SQL never gets
                ' a locale decimal separator.
                rst.Open("select cuenta,nombre from cliente where estacion = " & Val(Frmmon.Label12.Text).ToString(System.Globalization.CultureInfo.InvariantCulture), dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Else
                rst.Open("select cuenta,nombre from cliente", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            End If
            Do While Not rst.EOF
                ' Entries are "nombre - cuenta", which is the format the last-four-characters
                ' parsing elsewhere relies on.
                ComboBox1.Items.Add(rst.Fields("nombre").Value.ToString & " - " & rst.Fields("cuenta").Value.ToString)
                rst.MoveNext()
            Loop
            rst.Close()
            rst = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If ComboBox1.Text <> "" Then
                If ComboBox2.Text <> "" Then
                    ' Parses the system id from an entry such as "Panel(17)": "(" is at index 5
                    ' and ")" at index 8, so lon is 3 and Right takes 4 characters, "(17)", which
                    ' num_text turns into 17.
                    Dim in_p As Integer = ComboBox2.Text.LastIndexOf("(")
                    Dim lon As Integer = ComboBox2.Text.LastIndexOf(")") - in_p
                    Dim equipo As Integer = num_text(Microsoft.VisualBasic.Right(ComboBox2.Text, lon + 1))
                    Dim rst As New ADODB.Recordset

                    ' Filters by both the account and the parsed system id, and sorts by system
                    ' and then device name, the order the report and the export receive.
                    rst.Open("select * from dispositivos INNER JOIN sistemas on dispositivos.id_sistema = sistemas.id  " _
                    & "and sistemas.cuenta_mst ='" & Replace(Microsoft.VisualBasic.Right(ComboBox1.Text, 4), "'", "''") & "' and sistemas.id = '" & equipo & "' " _
                    & "order by id_sistema,nombre asc", dbs_reg_equipos, 2, 1)

                    ' An empty result shows nothing and gives no message, and the recordset is
                    ' closed on either path.
                    If Not rst.EOF Then
                        If CheckBox1.Checked Then


                            If idioma = "English" Then
                                SaveFileDialog1.Filter = "Exel File xls|*.xls"
                                SaveFileDialog1.Title = "Save as"
                            Else
                                SaveFileDialog1.Filter = "Archivo de Exel xls|*.xls"
                                SaveFileDialog1.Title = "Guardar Como"
                            End If
                            ' Clearing FileName first makes an empty name after ShowDialog mean
                            ' that the user cancelled.
                            SaveFileDialog1.FileName = ""
                            SaveFileDialog1.ShowDialog()
                            If SaveFileDialog1.FileName <> "" Then
                                ' reporte_excel gets the recordset still open, positioned on its
                                ' first row, along with the chosen path.
                                reporte_excel(rst, SaveFileDialog1.FileName)
                            Else

                                If idioma = "English" Then
                                    MsgBox("No File Selected", MsgBoxStyle.Exclamation)
                                Else
                                    MsgBox("No se Seleccionó ningún Archivo", MsgBoxStyle.Exclamation)
                                End If
                            End If
                        Else
                            report(rst, Microsoft.VisualBasic.Right(ComboBox1.Text, 4))
                        End If

                        If Not rst Is Nothing Then
                            If rst.State > 0 Then rst.Close()
                            rst = Nothing
                        End If
                    End If
                    If Not rst Is Nothing AndAlso rst.State > 0 Then rst.Close()

                Else
                    ' No system chosen: every device of the selected account is fetched.
                    Dim rst As New ADODB.Recordset

                    rst.Open("select * from dispositivos INNER JOIN sistemas on dispositivos.id_sistema = sistemas.id " _
                    & " and sistemas.cuenta_mst ='" & Replace(Microsoft.VisualBasic.Right(ComboBox1.Text, 4), "'", "''") & "' order by id_sistema,nombre asc", dbs_reg_equipos, 2, 1)

                    If Not rst.EOF Then
                        If CheckBox1.Checked Then

                            If idioma = "English" Then
                                SaveFileDialog1.Filter = "Exel File xls|*.xls"
                                SaveFileDialog1.Title = "Save as"
                            Else
                                SaveFileDialog1.Filter = "Archivo de Exel xls|*.xls"
                                SaveFileDialog1.Title = "Guardar Como"
                            End If
                            SaveFileDialog1.FileName = ""
                            SaveFileDialog1.ShowDialog()
                            If SaveFileDialog1.FileName <> "" Then
                                reporte_excel(rst, SaveFileDialog1.FileName)
                            Else

                                If idioma = "English" Then
                                    MsgBox("No File Selected", MsgBoxStyle.Exclamation)
                                Else
                                    MsgBox("No se Seleccionó ningún Archivo", MsgBoxStyle.Exclamation)
                                End If
                            End If
                        Else
                            report(rst, Microsoft.VisualBasic.Right(ComboBox2.Text, 4))
                        End If

                        If Not rst Is Nothing Then
                            If rst.State > 0 Then rst.Close()
                            rst = Nothing
                        End If
                    End If
                    If Not rst Is Nothing AndAlso rst.State > 0 Then rst.Close()
                End If
            Else
                ' No account chosen: devices of every account are fetched, limited to the
                ' monitor's station when the Frmmon label holds a positive number.
                Dim rst As New ADODB.Recordset
                If Val(Frmmon.Label12.Text) > 0 Then
                    ' Both the system and the device rows must belong to the station, using the
                    ' label's raw text with its quotes doubled.
                    rst.Open("select * from dispositivos INNER JOIN sistemas on dispositivos.id_sistema = sistemas.id  " _
                            & "and sistemas.estacion = '" & Replace(Frmmon.Label12.Text, "'", "''") & "' and dispositivos.estacion = '" & Replace(Frmmon.Label12.Text, "'", "''") & "' " _
                            & "order by id_sistema,nombre asc", dbs_reg_equipos, 2, 1)
                Else
                    rst.Open("select * from dispositivos INNER JOIN sistemas on dispositivos.id_sistema = sistemas.id " _
                            & "order by id_sistema,nombre asc", dbs_reg_equipos, 2, 1)
                End If

                If Not rst.EOF Then
                    If CheckBox1.Checked Then
                        If idioma = "English" Then
                            SaveFileDialog1.Filter = "Exel File xls|*.xls"
                            SaveFileDialog1.Title = "Save as"
                        Else
                            SaveFileDialog1.Filter = "Archivo de Exel xls|*.xls"
                            SaveFileDialog1.Title = "Guardar Como"
                        End If
                        SaveFileDialog1.FileName = ""
                        SaveFileDialog1.ShowDialog()
                        If SaveFileDialog1.FileName <> "" Then
                            reporte_excel(rst, SaveFileDialog1.FileName)
                        Else
                            If idioma = "English" Then
                                MsgBox("No File Selected", MsgBoxStyle.Exclamation)
                            Else
                                MsgBox("No se Seleccionó ningún Archivo", MsgBoxStyle.Exclamation)
                            End If
                        End If
                    Else
                        report(rst, Microsoft.VisualBasic.Right(ComboBox2.Text, 4))
                    End If

                    If Not rst Is Nothing Then
                        If rst.State > 0 Then rst.Close()
                        rst = Nothing
                    End If
                End If
                If Not rst Is Nothing AndAlso rst.State > 0 Then rst.Close()
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies every remaining row of rst_ado into the rpt_equip table of a new reportviewer, then
    ''' shows it through frm_reportes. Only when at least one row was copied.
    ''' </summary>
    Private Sub report(ByVal rst_ado As ADODB.Recordset, ByVal cuenta6 As String)
        Try

            Dim reportes As New reportviewer
            ' The logo is loaded into the same reportviewer instance before the data rows, so both
            ' reach the report form together.
            Call carga_logo(reportes)
            Dim dt As System.Data.DataTable = reportes.Tables("rpt_equip")

            ' Reads from the recordset's current position to EOF, so the caller must pass it
            ' unread.
            While Not rst_ado.EOF = True

                Dim dr As System.Data.DataRow = dt.NewRow()
                ' Values go through ToString, so a null field (DBNull) becomes an empty string
                ' instead of failing the assignment.
                dr("cuenta_mst") = rst_ado.Fields("cuenta_mst").Value.ToString
                dr("nom_cuenta") = rst_ado.Fields("nom_cuenta").Value.ToString
                dr("equipo") = rst_ado.Fields("equipo").Value.ToString
                dr("nombre") = rst_ado.Fields("nombre").Value.ToString
                dr("marca") = rst_ado.Fields("marca").Value.ToString
                dr("serie") = rst_ado.Fields("serie").Value.ToString
                dr("modelo") = rst_ado.Fields("modelo").Value.ToString
                dr("version") = rst_ado.Fields("version").Value.ToString
                dr("direccion_ip") = rst_ado.Fields("direccion_ip").Value.ToString
                dr("direccion_mac") = rst_ado.Fields("direccion_mac").Value.ToString
                dr("fecha_install") = rst_ado.Fields("fecha_install").Value.ToString
                dr("usuario") = rst_ado.Fields("usuario").Value.ToString
                dr("password") = rst_ado.Fields("password").Value.ToString
                dr("cod_activo") = rst_ado.Fields("cod_activo").Value.ToString
                dr("mask") = rst_ado.Fields("mask").Value.ToString
                dr("gateway") = rst_ado.Fields("gateway").Value.ToString
                dr("dns") = rst_ado.Fields("dns").Value.ToString
                dr("detalles") = rst_ado.Fields("detalles").Value.ToString
                dr("ubicacion") = rst_ado.Fields("ubicacion").Value.ToString
                dr("estado") = rst_ado.Fields("estado").Value.ToString
                dt.Rows.Add(dr)
                rst_ado.MoveNext()
            End While
            If Not dt Is Nothing Then
                If dt.Rows.Count > 0 Then
                    ' frm_reportes is shown modally, so this method returns only after the report
                    ' window closes.
                    frm_reportes.cargar_reporte_equip(reportes)
                    frm_reportes.TopLevel = True
                    frm_reportes.ShowDialog()
                End If
            End If

        Catch ex As Exception
            ' Errors here are cleared and their message shown, like the other handlers in this
            ' form.
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
