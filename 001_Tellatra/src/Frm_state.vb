Imports ADODB
''' <summary>
''' Frm_state rebuilds its whole tile list from the shared connection dbs on load, on every Timer1
''' tick and whenever a status checkbox changes. All of this runs on the UI thread, so the form does
''' not respond to input while a rebuild is querying. Each tile's text is the particiones id, and
''' its four subitems are always added in the order account, account name, partition number,
''' partition. The double-click handler reads subitems 1 and 3 by position, and the right-click
''' handler reads the tile text as the id, so that order must be kept in every branch.
''' </summary>
Public Class Frm_state

    ''' <summary>
    ''' Holds the apertura-table query for one partition while the "Aperturas" box is being
    ''' processed. It is opened and closed within a single pass of the partition loop. The error
    ''' handler in act_lv1 closes it if a failure leaves it open.
    ''' </summary>
    Dim rst_apertura As Recordset
    ''' <summary>
    ''' Holds the cierre-table query for one partition while the "Cierres" box is being processed.
    ''' It follows the same open-and-close-per-pass pattern as rst_apertura, and act_lv1's error
    ''' handler closes it as well.
    ''' </summary>
    Dim rst_cierre As Recordset
    ''' <summary>
    ''' Cursor over particiones that drives the act_lv1 loops. The right-click handler also assigns,
    ''' opens and closes it. The two uses do not clash, because both run on the UI thread one after
    ''' the other.
    ''' </summary>
    Dim rst_part As Recordset
    ''' <summary>
    ''' Cursor over the accounts of the group chosen in ComboBox1. It is only opened when
    ''' ComboBox1.Text is not empty, and it forms the outer loop of that branch.
    ''' </summary>
    Dim rst_grp As Recordset
    ''' <summary>
    ''' Lookup on cliente used only for the station filter. The instance created here is replaced
    ''' before every use and set to Nothing right after its EOF test, so nothing is carried between
    ''' partitions.
    ''' </summary>
    Dim rst_clientes As New Recordset

    ''' <summary>
    ''' Fills the group filter, then builds the tile list once synchronously, and only then starts
    ''' the timer. Periodic refreshes therefore always follow a completed first fill.
    ''' </summary>
    Private Sub Frm_state_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Clearing first means the list only ever holds the blank entry plus the groups read
        ' below, even if Load runs again.
        ComboBox1.Items.Clear()
        ' Choosing this blank entry makes ComboBox1.Text empty, which act_lv1 treats as "no group
        ' filter". Because the box uses DropDownList style and nothing is selected at load, its
        ' text also starts out empty.
        ComboBox1.Items.Add("")
        Dim rst3 As New Recordset
        ' Loads every group row in whatever order the provider returns them. A changed selection
        ' takes effect at the next act_lv1 call, from a timer tick or a checkbox change. Load has
        ' no Try, so an error in this query leaves Load before act_lv1 runs and before the timer
        ' starts.
        rst3.Open("Select * from grupos", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
        While (rst3.EOF <> True)
            ' A null nombre gives an empty string from ToString, which adds a second blank entry
            ' that also acts as "no filter". Two groups with the same name give two entries that
            ' select the same accounts, because act_lv1 matches groups by name.
            ComboBox1.Items.Add(rst3.Fields("nombre").Value.ToString)
            rst3.MoveNext()
        End While
        ' The cursor is closed before the first rebuild, so Load never has two of its own cursors
        ' open at once.
        rst3.Close()
        rst3 = Nothing
        ' The designer leaves all three checkboxes unchecked. This first pass therefore only adds
        ' the column headers and no tiles until the user checks a box.
        act_lv1()
        ' 20000 milliseconds gives one rebuild every 20 seconds.
        Timer1.Interval = 20000
        ' Windows Forms timer ticks are raised on the UI thread, so a tick cannot interrupt a
        ' rebuild already in progress. Timer1 sits in the form's components container, so it is
        ' disposed together with the form.
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Returns True, which the callers show as image 2, only when all of these hold: aper_1 is 1;
    ''' the tolerance time is not midnight; an apertura row with apertura '1' exists; no cierre row
    ''' with cierre '1' exists; and the CDate of SumarHoras applied to the opening hour and the
    ''' tolerance is earlier than the current hour and minute. Every other path returns False,
    ''' including any exception.
    ''' </summary>
    Private Function sin_apertura_ret_cierr(ByVal cuenta As String, ByVal particion As String, ByVal nom_cuenta As String, ByVal num_part As String, ByVal hora_ret_cie As DateTime, ByVal aper_1 As Integer, ByVal cier_1 As Integer) As Boolean
        Dim rst1, rst2 As Recordset
        Dim hora_apertura As DateTime = Nothing
        Dim hora_apertura1 As DateTime = Nothing
        ' hora_consulta and the opening hour are both built from hour-and-minute text, so they
        ' carry no seconds and share the same base date.
        Dim hora_consulta As DateTime = Nothing
        Dim hora_cierre As DateTime = Nothing
        Dim hora_cierre1 As DateTime = Nothing
        Dim rst7 As New Recordset
        Try
            ' "00:00:00" formatted as ShortTime becomes "00:00". Assigning it back to a DateTime
            ' gives 00:00 on 1 January of year 1. This is the midnight reference that a tolerance
            ' is compared against.
            hora_cierre = FormatDateTime("00:00:00", DateFormat.ShortTime)
            ' Converting to UTC and back yields the local time, which is then cut to hours and
            ' minutes. For example, 14:07:45 becomes "14:07" and is stored as 14:07 on the base
            ' date, so seconds never affect the comparison further down.
            hora_consulta = FormatDateTime(Now.ToUniversalTime.ToLocalTime, DateFormat.ShortTime)
            ' Under VB's loose comparison the Integer aper_1 is compared numerically with "1", so
            ' only the value 1 passes. Callers pass midnight as the tolerance when the day's
            ' column is null or reads 00:00:00. In that case the whole check is skipped and the
            ' method returns False.
            If aper_1 = "1" AndAlso (hora_ret_cie <> hora_cierre Or IsDBNull(hora_ret_cie) = True) Then
                rst1 = New Recordset
                ' Quotes in the account and partition number are doubled before being placed in
                ' the SQL text. If several apertura rows match, only the first one the cursor
                ' returns is read.
                rst1.Open("select * from apertura where cuenta_mst = '" & Replace(cuenta, "'", "''") & "' and num_part = '" & Replace(num_part, "'", "''") & "' and apertura = '1'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                If rst1.EOF <> True Then
                    hora_apertura = FormatDateTime(rst1.Fields("fecha").Value.ToString, DateFormat.ShortDate)
                    ' The opening hour is cut to HH:mm. For example, a hora of 22:05:30 becomes
                    ' "22:05", which matches the form of hora_consulta.
                    hora_apertura1 = FormatDateTime(rst1.Fields("hora").Value.ToString, DateFormat.ShortTime)
                    rst2 = New Recordset
                    ' Any matching cierre row counts as a recorded close. A partition that has one
                    ' is never flagged, however late the current time is.
                    rst2.Open("select * from cierre WHERE cuenta_mst = '" & Replace(cuenta, "'", "''") & "' and num_part = '" & Replace(num_part, "'", "''") & "' and cierre = '1'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                    If rst2.EOF <> True Then
                        ' Both cursors are closed before this early return, so this path leaves
                        ' nothing open.
                        rst1.Close()
                        rst1 = Nothing
                        rst2.Close()
                        rst2 = Nothing
                        Return False
                    End If
                    rst2.Close()
                    rst2 = Nothing
                    ' The comparison is strictly "earlier than". For example, if the CDate result
                    ' is 09:30 on the base date and the clock reads 09:30:59, hora_consulta is
                    ' 09:30 and the result stays False. It becomes True from 09:31 onward.
                    If CDate(SumarHoras(hora_apertura1, hora_ret_cie)) < hora_consulta Then
                        ' This is the only path that returns True, and it closes rst1 before
                        ' leaving.
                        rst1.Close()
                        rst1 = Nothing
                        Return True
                    End If
                End If
                rst1.Close()
                rst1 = Nothing
            End If
            ' Reached when aper_1 is not 1, when the tolerance is midnight, when no apertura row
            ' is found, or when the deadline has not yet passed.
            Return False
        Catch ex As Exception
            Try
                If rst1 IsNot Nothing Then
                    ' A State above zero means the cursor is not closed (adStateClosed is 0), so
                    ' Close is only called on a cursor that is open.
                    If rst1.State > 0 Then
                        rst1.Close()
                    End If
                    rst1 = Nothing
                End If
                ' rst2 is only assigned after rst1 returned a row, so on an early failure it is
                ' still Nothing and is skipped here.
                If rst2 IsNot Nothing Then
                    If rst2.State > 0 Then
                        rst2.Close()
                    End If
                    rst2 = Nothing
                End If
            Catch ex1 As Exception
                ' A failure while closing is swallowed, so that the logging step below still runs.
                Err.Clear()
            End Try
            Try
                ' Logs the message of the original failure, taken from ex, tagged with the form
                ' and routine name, through errors_log.
                errors_log(ex.Message, "Frm_State - sin_apertura_ret_cierre")
            Catch ex2 As Exception
                ' A failure inside errors_log is swallowed too, so logging problems never reach
                ' the caller.
                Err.Clear()
            End Try
            ' Clearing Err keeps this handled error from being seen by later code that inspects
            ' Err.
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds every tile from scratch. Partitions come from particiones, either all of them or
    ''' only those of the chosen group's accounts. The station filter and the disabled-account check
    ''' then apply. After that, each checked box appends its own tiles. A single partition can
    ''' therefore produce several tiles in one pass, for example an image 0 from apertura, another
    ''' from horario, and an image 1 from cierre.
    ''' </summary>
    Private Sub act_lv1()
        Dim rst1 As Recordset
        Dim hora_apertura As DateTime = Nothing
        Dim apertura As Integer = Nothing
        Dim cierre As Integer = Nothing
        Dim hora_consulta As DateTime = Nothing
        Try
            ' Clear removes columns as well as items, which is why the headers are added again
            ' below. Tiles from the previous pass disappear even if this pass then fails part-way.
            ListView1.Clear()
            ' Re-applies tile view and the image list on every pass. Image 0 is verde_on.png, 1 is
            ' modem_off.png and 2 is "boton rojo 1.png", as indexed by the Items.Add calls below.
            ListView1.View = View.Tile
            ListView1.LargeImageList = ImageList1
            ' The first column shows each tile's text, which is the particiones id. Each following
            ' column matches one subitem, in the order the subitems are added.
            ListView1.Columns.Add("ID", 60, HorizontalAlignment.Left)
            ListView1.Columns.Add("CUENTA", 60, HorizontalAlignment.Left)
            ListView1.Columns.Add("NOM CUENTA", 200, HorizontalAlignment.Left)
            ListView1.Columns.Add("NUM_PART", 100, HorizontalAlignment.Left)
            ' This fifth column carries SubItems(4), which is filled with the particion value.
            ListView1.Columns.Add("NUM_PART", 60, HorizontalAlignment.Left)

            ' An empty ComboBox1.Text means no group filter. Any other text is matched against
            ' grupos.nombre in the Else branch.
            If ComboBox1.Text = "" Then
                rst_part = New Recordset
                ' No ORDER BY is used. The ListView is set to ascending Sorting, which orders
                ' tiles by their id text as strings, so ids 9, 10 and 100 appear as 10, 100, 9.
                rst_part.Open("select cuenta_mst, nom_cuenta, num_part, particion,id from particiones", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                While (rst_part.EOF <> True)
                    ' Partitions whose account cuenta_deshabilitada reports as disabled are
                    ' skipped entirely. In this branch that check comes before the station check,
                    ' so disabled accounts never cost a cliente query.
                    If cuenta_deshabilitada(rst_part.Fields("cuenta_mst").Value.ToString) = False Then
                        ' Val of an empty or non-numeric label gives 0, which turns the station
                        ' filter off. A label of "3" keeps only accounts that have a cliente row
                        ' with estacion '3'.
                        If Val(Frmmon.Label12.Text) > 0 Then
                            rst_clientes = New Recordset
                            ' The lookup runs once per partition row, so an account with four
                            ' partitions is checked four times per refresh.
                            rst_clientes.Open("select * from cliente where cuenta = '" & Replace(rst_part.Fields("cuenta_mst").Value.ToString, "'", "''") & "' and estacion = '" & Replace(Frmmon.Label12.Text, "'", "''") & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                            If rst_clientes.EOF = True Then
                                rst_clientes.Close()
                                rst_clientes = Nothing
                                ' Jumps to the paso label at the end of this If block. This skips
                                ' all three status checks and lands just before MoveNext, so the
                                ' loop continues with the next partition.
                                GoTo paso
                            Else
                                rst_clientes.Close()
                                rst_clientes = Nothing
                            End If
                        End If
                        ' With "Aperturas" checked, an apertura row adds one image 0 tile. The
                        ' horario check that follows can add a second tile for the same partition.
                        If CheckBox1.Checked = True Then
                            rst_apertura = New Recordset
                            ' Any positive apertura counts here, whereas sin_apertura_ret_cierr
                            ' only looks at rows with apertura '1'.
                            rst_apertura.Open("select cuenta_mst, num_part, apertura from apertura where cuenta_mst = '" & Replace(rst_part.Fields("cuenta_mst").Value.ToString, "'", "''") & "' and num_part = '" & Replace(rst_part.Fields("num_part").Value.ToString, "'", "''") & "' and apertura > 0", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                            If rst_apertura.EOF <> True Then
                                ' Items.Add(text, 0) sets the id as the tile text and image 0. In
                                ' SubItems.Add(1) and the calls that follow, the number is only
                                ' initial text that .Text overwrites at once. The position of each
                                ' subitem comes from the order of the calls.
                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                            End If
                            ' Closed on every pass whether or not a row was found, so the next
                            ' partition opens a fresh cursor.
                            rst_apertura.Close()
                            rst_apertura = Nothing
                            rst1 = New Recordset
                            ' Reads the partition's schedule row. The same query runs again under
                            ' "Tolerancia de Cierres", so with both boxes checked it is evaluated
                            ' twice per partition.
                            rst1.Open("select cuenta_mst,num_part,ret_cie_activo,ret_cie_lun,apertura,cierre,nom_cuenta,particion,ret_cie_mar,ret_cie_mie,ret_cie_jue,ret_cie_vie,ret_cie_sab,ret_cie_dom from horario where cuenta_mst = '" & Replace(rst_part.Fields("cuenta_mst").Value.ToString, "'", "''") & "' and num_part = '" & Replace(rst_part.Fields("num_part").Value.ToString, "'", "''") & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                            If rst1.EOF <> True Then
                                ' Boolean fields convert to the text "True". Only partitions whose
                                ' closing tolerance is switched on get a horario tile; the others
                                ' add nothing more here.
                                If rst1.Fields("ret_cie_activo").Value.ToString = "True" Then
                                    ' Resetting these on every partition stops values from the
                                    ' previous partition carrying into the next one.
                                    hora_apertura = Nothing
                                    apertura = 0
                                    cierre = 0
                                    hora_consulta = FormatDateTime(Now.ToUniversalTime.ToLocalTime, DateFormat.ShortTime)
                                    ' Weekday with FirstDayOfWeek.Monday (value 2) numbers Monday
                                    ' 1 through Sunday 7. Each Case reads that day's ret_cie
                                    ' column.
                                    Select Case Weekday(Now(), 2)
                                        Case 1
                                            ' On Monday ret_cie_lun is the tolerance. And
                                            ' evaluates both sides, but a DBNull converts to an
                                            ' empty string, so the ToString does not throw.
                                            If IsDBNull(rst1.Fields("ret_cie_lun").Value) = False And rst1.Fields("ret_cie_lun").Value.ToString <> "00:00:00" Then
                                                ' A value of "01:30:00" becomes "01:30" and is
                                                ' stored as 01:30 on the base date before being
                                                ' passed on.
                                                hora_apertura = FormatDateTime(rst1.Fields("ret_cie_lun").Value.ToString, DateFormat.ShortTime)
                                            Else
                                                ' The midnight sentinel makes sin_apertura_ret_cierr
                                                ' return False at once, so the tile shows image 0.
                                                hora_apertura = "00:00:00"
                                            End If
                                            If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                ' The string is converted to Integer on assignment,
                                                ' so "1" becomes 1. Non-numeric text throws
                                                ' InvalidCastException, which ends the whole refresh
                                                ' in the Catch block with only the tiles added so
                                                ' far.
                                                apertura = rst1.Fields("apertura").Value.ToString
                                            Else
                                                ' A null or empty apertura is treated as 0, which
                                                ' can never satisfy the check for 1.
                                                apertura = "0"
                                            End If
                                            If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                ' cierre is filled with the same null and empty
                                                ' handling and passed on as the last argument.
                                                cierre = rst1.Fields("cierre").Value.ToString
                                            Else
                                                cierre = "0"
                                            End If
                                            ' The current partition is passed with its Monday
                                            ' tolerance. A True result marks the tile as past its
                                            ' closing tolerance.
                                            If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                ' Image 2 marks the partition as past its tolerance.
                                                ' The subitem order is the same as in every other
                                                ' branch.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            Else
                                                ' Any other outcome, including a failure inside
                                                ' sin_apertura_ret_cierr, gives a plain image 0
                                                ' tile.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            End If
                                        ' Tuesday reads ret_cie_mar. The other fields are handled
                                        ' exactly as on Monday.
                                        Case 2
                                            ' A text of "00:00:45" is not equal to "00:00:00", so
                                            ' it is formatted. That gives "00:00", which is
                                            ' midnight, and the result is the same as having no
                                            ' tolerance.
                                            If IsDBNull(rst1.Fields("ret_cie_mar").Value) = False And rst1.Fields("ret_cie_mar").Value.ToString <> "00:00:00" Then
                                                hora_apertura = FormatDateTime(rst1.Fields("ret_cie_mar").Value.ToString, DateFormat.ShortTime)
                                            Else
                                                ' A null ret_cie_mar falls back to midnight, so no
                                                ' Tuesday tile is ever flagged for that partition.
                                                hora_apertura = "00:00:00"
                                            End If
                                            If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                ' apertura comes from horario, not from the apertura
                                                ' table queried above, so the two can disagree for
                                                ' the same partition.
                                                apertura = rst1.Fields("apertura").Value.ToString
                                            Else
                                                apertura = "0"
                                            End If
                                            If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                cierre = rst1.Fields("cierre").Value.ToString
                                            Else
                                                cierre = "0"
                                            End If
                                            ' Called with Tuesday's tolerance. It runs two further
                                            ' queries per partition whenever apertura is 1.
                                            If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                ' Tuesday's flagged tile, using image 2.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            Else
                                                ' Tuesday's unflagged tile, using image 0.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            End If
                                        ' Wednesday reads ret_cie_mie.
                                        Case 3
                                            If IsDBNull(rst1.Fields("ret_cie_mie").Value) = False And rst1.Fields("ret_cie_mie").Value.ToString <> "00:00:00" Then
                                                ' A value of "02:15:00" becomes a tolerance of 02:15
                                                ' on the base date.
                                                hora_apertura = FormatDateTime(rst1.Fields("ret_cie_mie").Value.ToString, DateFormat.ShortTime)
                                            Else
                                                hora_apertura = "00:00:00"
                                            End If
                                            If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                ' For example, an apertura of "1" makes the check go
                                                ' on to the apertura and cierre tables.
                                                apertura = rst1.Fields("apertura").Value.ToString
                                            Else
                                                apertura = "0"
                                            End If
                                            If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                cierre = rst1.Fields("cierre").Value.ToString
                                            Else
                                                cierre = "0"
                                            End If
                                            ' Called with Wednesday's tolerance. An open apertura
                                            ' row combined with any cierre '1' row still returns
                                            ' False.
                                            If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                ' Wednesday's flagged tile, using image 2.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            Else
                                                ' Wednesday's unflagged tile, using image 0.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            End If
                                        ' Thursday reads ret_cie_jue.
                                        Case 4
                                            If IsDBNull(rst1.Fields("ret_cie_jue").Value) = False And rst1.Fields("ret_cie_jue").Value.ToString <> "00:00:00" Then
                                                hora_apertura = FormatDateTime(rst1.Fields("ret_cie_jue").Value.ToString, DateFormat.ShortTime)
                                            Else
                                                ' A null ret_cie_jue gives midnight, so the
                                                ' partition can only show image 0 on Thursdays.
                                                hora_apertura = "00:00:00"
                                            End If
                                            If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                ' apertura "0" here means the method returns False
                                                ' without querying further.
                                                apertura = rst1.Fields("apertura").Value.ToString
                                            Else
                                                apertura = "0"
                                            End If
                                            If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                cierre = rst1.Fields("cierre").Value.ToString
                                            Else
                                                cierre = "0"
                                            End If
                                            ' Called with Thursday's tolerance and the horario
                                            ' row's own account, partition name and number.
                                            If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                ' Thursday's flagged tile, using image 2.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            Else
                                                ' Thursday's unflagged tile, using image 0.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            End If
                                        ' Friday reads ret_cie_vie.
                                        Case 5
                                            If IsDBNull(rst1.Fields("ret_cie_vie").Value) = False And rst1.Fields("ret_cie_vie").Value.ToString <> "00:00:00" Then
                                                hora_apertura = FormatDateTime(rst1.Fields("ret_cie_vie").Value.ToString, DateFormat.ShortTime)
                                            Else
                                                hora_apertura = "00:00:00"
                                            End If
                                            If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                ' An empty apertura text falls through to the Else
                                                ' below, giving 0 and an image 0 tile.
                                                apertura = rst1.Fields("apertura").Value.ToString
                                            Else
                                                apertura = "0"
                                            End If
                                            If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                ' A cierre text of "1" becomes 1 on assignment.
                                                cierre = rst1.Fields("cierre").Value.ToString
                                            Else
                                                cierre = "0"
                                            End If
                                            ' Called with Friday's tolerance.
                                            If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                ' Friday's flagged tile, using image 2.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            Else
                                                ' Friday's unflagged tile, using image 0.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            End If
                                        ' Saturday reads ret_cie_sab.
                                        Case 6
                                            If IsDBNull(rst1.Fields("ret_cie_sab").Value) = False And rst1.Fields("ret_cie_sab").Value.ToString <> "00:00:00" Then
                                                ' The tolerance is cut to hours and minutes, so
                                                ' "00:45:59" becomes a tolerance of 00:45.
                                                hora_apertura = FormatDateTime(rst1.Fields("ret_cie_sab").Value.ToString, DateFormat.ShortTime)
                                            Else
                                                hora_apertura = "00:00:00"
                                            End If
                                            If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                apertura = rst1.Fields("apertura").Value.ToString
                                            Else
                                                apertura = "0"
                                            End If
                                            If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                cierre = rst1.Fields("cierre").Value.ToString
                                            Else
                                                ' A null cierre becomes 0.
                                                cierre = "0"
                                            End If
                                            ' Called with Saturday's tolerance.
                                            If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                ' Saturday's flagged tile, using image 2.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            Else
                                                ' Saturday's unflagged tile, using image 0.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            End If
                                        ' Sunday is day 7 under the Monday-first numbering and
                                        ' reads ret_cie_dom.
                                        Case 7
                                            If IsDBNull(rst1.Fields("ret_cie_dom").Value) = False And rst1.Fields("ret_cie_dom").Value.ToString <> "00:00:00" Then
                                                hora_apertura = FormatDateTime(rst1.Fields("ret_cie_dom").Value.ToString, DateFormat.ShortTime)
                                            Else
                                                ' Midnight fallback for Sunday.
                                                hora_apertura = "00:00:00"
                                            End If
                                            If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                apertura = rst1.Fields("apertura").Value.ToString
                                            Else
                                                apertura = "0"
                                            End If
                                            If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                cierre = rst1.Fields("cierre").Value.ToString
                                            Else
                                                cierre = "0"
                                            End If
                                            ' Called with Sunday's tolerance.
                                            If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                ' Sunday's flagged tile, using image 2.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            Else
                                                ' Sunday's unflagged tile, using image 0.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            End If
                                    End Select
                                End If
                            End If
                            ' Closed whether the horario row was missing, inactive or evaluated.
                            rst1.Close()
                            rst1 = Nothing
                        End If
                        ' With "Cierres" checked, any cierre row above 0 adds a tile with image 1
                        ' (modem_off.png). This is independent of the apertura tiles above.
                        If CheckBox2.Checked = True Then
                            rst_cierre = New Recordset
                            ' cierre > 0 accepts any positive value, while sin_apertura_ret_cierr
                            ' tests only for '1'.
                            rst_cierre.Open("select cuenta_mst, num_part, cierre from cierre where cuenta_mst = '" & Replace(rst_part.Fields("cuenta_mst").Value.ToString, "'", "''") & "' and num_part = '" & Replace(rst_part.Fields("num_part").Value.ToString, "'", "''") & "' and cierre > 0", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                            If rst_cierre.EOF <> True Then
                                ' This is the only place in this branch where image 1 is used. The
                                ' subitem order matches the other tiles.
                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 1)
                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                            End If
                            ' Closed after each partition, even when no row matched.
                            rst_cierre.Close()
                            rst_cierre = Nothing
                        End If
                        ' "Tolerancia de Cierres" runs the same schedule evaluation as the
                        ' "Aperturas" branch. With only this box checked, a partition with an
                        ' active tolerance still gets an image 0 tile when it is not overdue.
                        If CheckBox3.Checked = True Then
                            rst1 = New Recordset
                            ' The same horario query as above. A partition with no schedule row
                            ' adds no tile from this box.
                            rst1.Open("select cuenta_mst,num_part,ret_cie_activo,ret_cie_lun,apertura,cierre,nom_cuenta,particion,ret_cie_mar,ret_cie_mie,ret_cie_jue,ret_cie_vie,ret_cie_sab,ret_cie_dom from horario where cuenta_mst = '" & Replace(rst_part.Fields("cuenta_mst").Value.ToString, "'", "''") & "' and num_part = '" & Replace(rst_part.Fields("num_part").Value.ToString, "'", "''") & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                            If rst1.EOF <> True Then
                                ' A row with the tolerance switched off adds nothing under this
                                ' box.
                                If rst1.Fields("ret_cie_activo").Value.ToString = "True" Then
                                    ' Cleared so that a previous partition's tolerance or flags
                                    ' cannot leak into this one.
                                    hora_apertura = Nothing
                                    apertura = 0
                                    cierre = 0
                                    hora_consulta = FormatDateTime(Now.ToUniversalTime.ToLocalTime, DateFormat.ShortTime)
                                    ' Monday is 1 and Sunday is 7, the same mapping as in the
                                    ' "Aperturas" branch.
                                    Select Case Weekday(Now(), 2)
                                        Case 1
                                            ' Monday tolerance from ret_cie_lun, for this box.
                                            If IsDBNull(rst1.Fields("ret_cie_lun").Value) = False And rst1.Fields("ret_cie_lun").Value.ToString <> "00:00:00" Then
                                                hora_apertura = FormatDateTime(rst1.Fields("ret_cie_lun").Value.ToString, DateFormat.ShortTime)
                                            Else
                                                ' Falls back to midnight, which is read as "no
                                                ' tolerance".
                                                hora_apertura = "00:00:00"
                                            End If
                                            If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                ' Conversion to Integer; non-numeric text aborts the
                                                ' refresh in the Catch block.
                                                apertura = rst1.Fields("apertura").Value.ToString
                                            Else
                                                apertura = "0"
                                            End If
                                            If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                cierre = rst1.Fields("cierre").Value.ToString
                                            Else
                                                cierre = "0"
                                            End If
                                            ' Monday evaluation for the tolerance box.
                                            If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                ' Flagged, image 2.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            Else
                                                ' Not flagged, image 0.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            End If
                                        ' Tuesday, ret_cie_mar.
                                        Case 2
                                            If IsDBNull(rst1.Fields("ret_cie_mar").Value) = False And rst1.Fields("ret_cie_mar").Value.ToString <> "00:00:00" Then
                                                ' For example, "03:00:00" becomes 03:00.
                                                hora_apertura = FormatDateTime(rst1.Fields("ret_cie_mar").Value.ToString, DateFormat.ShortTime)
                                            Else
                                                hora_apertura = "00:00:00"
                                            End If
                                            If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                apertura = rst1.Fields("apertura").Value.ToString
                                            Else
                                                apertura = "0"
                                            End If
                                            If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                cierre = rst1.Fields("cierre").Value.ToString
                                            Else
                                                cierre = "0"
                                            End If
                                            ' Tuesday evaluation for the tolerance box.
                                            If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                ' Flagged, image 2.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            Else
                                                ' Not flagged, image 0.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            End If
                                        ' Wednesday, ret_cie_mie.
                                        Case 3
                                            If IsDBNull(rst1.Fields("ret_cie_mie").Value) = False And rst1.Fields("ret_cie_mie").Value.ToString <> "00:00:00" Then
                                                hora_apertura = FormatDateTime(rst1.Fields("ret_cie_mie").Value.ToString, DateFormat.ShortTime)
                                            Else
                                                ' Midnight fallback for a null or zero Wednesday
                                                ' tolerance.
                                                hora_apertura = "00:00:00"
                                            End If
                                            If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                apertura = rst1.Fields("apertura").Value.ToString
                                            Else
                                                apertura = "0"
                                            End If
                                            If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                cierre = rst1.Fields("cierre").Value.ToString
                                            Else
                                                cierre = "0"
                                            End If
                                            ' Wednesday evaluation for the tolerance box.
                                            If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                ' Flagged, image 2.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            Else
                                                ' Not flagged, image 0.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            End If
                                        ' Thursday, ret_cie_jue.
                                        Case 4
                                            If IsDBNull(rst1.Fields("ret_cie_jue").Value) = False And rst1.Fields("ret_cie_jue").Value.ToString <> "00:00:00" Then
                                                hora_apertura = FormatDateTime(rst1.Fields("ret_cie_jue").Value.ToString, DateFormat.ShortTime)
                                            Else
                                                hora_apertura = "00:00:00"
                                            End If
                                            If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                ' Integer conversion as in every case; "1" is the
                                                ' only value that leads on to the table checks.
                                                apertura = rst1.Fields("apertura").Value.ToString
                                            Else
                                                apertura = "0"
                                            End If
                                            If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                cierre = rst1.Fields("cierre").Value.ToString
                                            Else
                                                cierre = "0"
                                            End If
                                            ' Thursday evaluation for the tolerance box.
                                            If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                ' Flagged, image 2.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            Else
                                                ' Not flagged, image 0.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            End If
                                        ' Friday, ret_cie_vie.
                                        Case 5
                                            If IsDBNull(rst1.Fields("ret_cie_vie").Value) = False And rst1.Fields("ret_cie_vie").Value.ToString <> "00:00:00" Then
                                                ' Cut to HH:mm before being passed on.
                                                hora_apertura = FormatDateTime(rst1.Fields("ret_cie_vie").Value.ToString, DateFormat.ShortTime)
                                            Else
                                                hora_apertura = "00:00:00"
                                            End If
                                            If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                apertura = rst1.Fields("apertura").Value.ToString
                                            Else
                                                apertura = "0"
                                            End If
                                            If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                cierre = rst1.Fields("cierre").Value.ToString
                                            Else
                                                cierre = "0"
                                            End If
                                            ' Friday evaluation for the tolerance box.
                                            If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                ' Flagged, image 2.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            Else
                                                ' Not flagged, image 0.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            End If
                                        ' Saturday, ret_cie_sab.
                                        Case 6
                                            If IsDBNull(rst1.Fields("ret_cie_sab").Value) = False And rst1.Fields("ret_cie_sab").Value.ToString <> "00:00:00" Then
                                                hora_apertura = FormatDateTime(rst1.Fields("ret_cie_sab").Value.ToString, DateFormat.ShortTime)
                                            Else
                                                ' Midnight fallback for Saturday.
                                                hora_apertura = "00:00:00"
                                            End If
                                            If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                apertura = rst1.Fields("apertura").Value.ToString
                                            Else
                                                apertura = "0"
                                            End If
                                            If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                cierre = rst1.Fields("cierre").Value.ToString
                                            Else
                                                cierre = "0"
                                            End If
                                            ' Saturday evaluation for the tolerance box.
                                            If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                ' Flagged, image 2.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            Else
                                                ' Not flagged, image 0.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            End If
                                        ' Sunday, ret_cie_dom.
                                        Case 7
                                            If IsDBNull(rst1.Fields("ret_cie_dom").Value) = False And rst1.Fields("ret_cie_dom").Value.ToString <> "00:00:00" Then
                                                hora_apertura = FormatDateTime(rst1.Fields("ret_cie_dom").Value.ToString, DateFormat.ShortTime)
                                            Else
                                                ' Midnight fallback for Sunday.
                                                hora_apertura = "00:00:00"
                                            End If
                                            If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                apertura = rst1.Fields("apertura").Value.ToString
                                            Else
                                                apertura = "0"
                                            End If
                                            If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                cierre = rst1.Fields("cierre").Value.ToString
                                            Else
                                                cierre = "0"
                                            End If
                                            ' Sunday evaluation for the tolerance box.
                                            If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                ' Flagged, image 2.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            Else
                                                ' Not flagged, image 0.
                                                Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                            End If
                                    End Select
                                End If
                            End If
                            ' Closed for every partition this box processed.
                            rst1.Close()
                            rst1 = Nothing
                        End If
' Target of the station-filter GoTo. It sits inside the disabled-account If, so a skipped
' partition still reaches MoveNext below.
paso:
                    End If
                    ' Advances to the next partition. Every path through the loop body reaches
                    ' this line, which keeps the loop from repeating a row.
                    rst_part.MoveNext()
                End While
                ' The partitions cursor is closed once the loop has processed every row.
                rst_part.Close()
                rst_part = Nothing
            Else
                ' Joins grupos1 to grupos on the group id, keeping the accounts of every group
                ' whose name equals the selected text. An account listed twice for the group has
                ' its partitions processed, and its tiles added, twice.
                rst_grp = New Recordset
                rst_grp.Open("select grupos1.cuenta_mst,grupos1.id_grupo,grupos.id, grupos.nombre  from grupos1, " & _
                             "grupos  where grupos.nombre = '" & Replace(ComboBox1.Text, "'", "''") & "' and grupos.id = grupos1.id_grupo",
                             dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                While rst_grp.EOF <> True
                    ' In this branch the station check runs once per group account rather than
                    ' once per partition, so a failing account skips all of its partitions in one
                    ' step.
                    If Val(Frmmon.Label12.Text) > 0 Then
                        rst_clientes = New Recordset
                        ' Same cliente lookup as in the other branch, keyed by the group row's
                        ' account.
                        rst_clientes.Open("select * from cliente where cuenta = '" & Replace(rst_grp.Fields("cuenta_mst").Value.ToString, "'", "''") & "' and estacion = '" & Replace(Frmmon.Label12.Text, "'", "''") & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                        If rst_clientes.EOF = True Then
                            rst_clientes.Close()
                            rst_clientes = Nothing
                            ' Jumps past the opening and closing of rst_part, so no partitions
                            ' cursor is touched for a filtered account.
                            GoTo paso1
                        Else
                            rst_clientes.Close()
                            rst_clientes = Nothing
                        End If
                    End If
                    rst_part = New Recordset
                    ' Loads only the partitions of the current group account, one query per
                    ' account.
                    rst_part.Open("select cuenta_mst, nom_cuenta, num_part, particion,id from particiones where cuenta_mst = '" & Replace(rst_grp.Fields("cuenta_mst").Value.ToString, "'", "''") & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                    While rst_part.EOF <> True
                        ' Here the disabled-account check comes after the station check, the
                        ' reverse of the all-partitions branch.
                        If cuenta_deshabilitada(rst_part.Fields("cuenta_mst").Value.ToString) = False Then
                            ' "Aperturas" for the group view. It repeats the all-partitions logic,
                            ' so the same partition can yield both an apertura tile and a horario
                            ' tile.
                            If CheckBox1.Checked = True Then
                                rst_apertura = New Recordset
                                ' Any positive apertura adds a tile with image 0.
                                rst_apertura.Open("select cuenta_mst, num_part, apertura from apertura where cuenta_mst = '" & Replace(rst_part.Fields("cuenta_mst").Value.ToString, "'", "''") & "' and num_part = '" & Replace(rst_part.Fields("num_part").Value.ToString, "'", "''") & "' and apertura > 0", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                                If rst_apertura.EOF <> True Then
                                    ' The subitems must stay in the order account, name, number,
                                    ' partition for the double-click lookup to work.
                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                End If
                                ' Closed after every partition of the group account.
                                rst_apertura.Close()
                                rst_apertura = Nothing
                                rst1 = New Recordset
                                ' Schedule row for the group partition.
                                rst1.Open("select cuenta_mst,num_part,ret_cie_activo,ret_cie_lun,apertura,cierre,nom_cuenta,particion,ret_cie_mar,ret_cie_mie,ret_cie_jue,ret_cie_vie,ret_cie_sab,ret_cie_dom from horario where cuenta_mst = '" & Replace(rst_part.Fields("cuenta_mst").Value.ToString, "'", "''") & "' and num_part = '" & Replace(rst_part.Fields("num_part").Value.ToString, "'", "''") & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                                If rst1.EOF <> True Then
                                    ' Only an active tolerance leads to an evaluation.
                                    If rst1.Fields("ret_cie_activo").Value.ToString = "True" Then
                                        ' Per-partition reset inside the group loop.
                                        hora_apertura = Nothing
                                        apertura = 0
                                        cierre = 0
                                        hora_consulta = FormatDateTime(Now.ToUniversalTime.ToLocalTime, DateFormat.ShortTime)
                                        ' Weekday numbering from Monday; the day is read from Now
                                        ' on every partition, not once per refresh.
                                        Select Case Weekday(Now(), 2)
                                            ' Monday, ret_cie_lun.
                                            Case 1
                                                If IsDBNull(rst1.Fields("ret_cie_lun").Value) = False And rst1.Fields("ret_cie_lun").Value.ToString <> "00:00:00" Then
                                                    hora_apertura = FormatDateTime(rst1.Fields("ret_cie_lun").Value.ToString, DateFormat.ShortTime)
                                                Else
                                                    ' Midnight fallback.
                                                    hora_apertura = "00:00:00"
                                                End If
                                                If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                    ' Integer conversion of horario's apertura.
                                                    apertura = rst1.Fields("apertura").Value.ToString
                                                Else
                                                    apertura = "0"
                                                End If
                                                If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                    cierre = rst1.Fields("cierre").Value.ToString
                                                Else
                                                    cierre = "0"
                                                End If
                                                ' Monday evaluation for the group view.
                                                If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                    ' Flagged, image 2.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                Else
                                                    ' Not flagged, image 0.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                End If
                                            ' Tuesday, ret_cie_mar.
                                            Case 2
                                                If IsDBNull(rst1.Fields("ret_cie_mar").Value) = False And rst1.Fields("ret_cie_mar").Value.ToString <> "00:00:00" Then
                                                    hora_apertura = FormatDateTime(rst1.Fields("ret_cie_mar").Value.ToString, DateFormat.ShortTime)
                                                Else
                                                    ' Midnight fallback.
                                                    hora_apertura = "00:00:00"
                                                End If
                                                If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                    apertura = rst1.Fields("apertura").Value.ToString
                                                Else
                                                    apertura = "0"
                                                End If
                                                If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                    cierre = rst1.Fields("cierre").Value.ToString
                                                Else
                                                    cierre = "0"
                                                End If
                                                ' Tuesday evaluation for the group view.
                                                If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                    ' Flagged, image 2.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                Else
                                                    ' Not flagged, image 0.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                End If
                                            ' Wednesday, ret_cie_mie.
                                            Case 3
                                                If IsDBNull(rst1.Fields("ret_cie_mie").Value) = False And rst1.Fields("ret_cie_mie").Value.ToString <> "00:00:00" Then
                                                    hora_apertura = FormatDateTime(rst1.Fields("ret_cie_mie").Value.ToString, DateFormat.ShortTime)
                                                Else
                                                    ' Midnight fallback.
                                                    hora_apertura = "00:00:00"
                                                End If
                                                If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                    apertura = rst1.Fields("apertura").Value.ToString
                                                Else
                                                    apertura = "0"
                                                End If
                                                If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                    cierre = rst1.Fields("cierre").Value.ToString
                                                Else
                                                    cierre = "0"
                                                End If
                                                ' Wednesday evaluation for the group view.
                                                If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                    ' Flagged, image 2.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                Else
                                                    ' Not flagged, image 0.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                End If
                                            ' Thursday, ret_cie_jue.
                                            Case 4
                                                If IsDBNull(rst1.Fields("ret_cie_jue").Value) = False And rst1.Fields("ret_cie_jue").Value.ToString <> "00:00:00" Then
                                                    hora_apertura = FormatDateTime(rst1.Fields("ret_cie_jue").Value.ToString, DateFormat.ShortTime)
                                                Else
                                                    ' Midnight fallback.
                                                    hora_apertura = "00:00:00"
                                                End If
                                                If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                    apertura = rst1.Fields("apertura").Value.ToString
                                                Else
                                                    apertura = "0"
                                                End If
                                                If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                    cierre = rst1.Fields("cierre").Value.ToString
                                                Else
                                                    cierre = "0"
                                                End If
                                                ' Thursday evaluation for the group view.
                                                If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                    ' Flagged, image 2.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                Else
                                                    ' Not flagged, image 0.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                End If
                                            ' Friday, ret_cie_vie.
                                            Case 5
                                                If IsDBNull(rst1.Fields("ret_cie_vie").Value) = False And rst1.Fields("ret_cie_vie").Value.ToString <> "00:00:00" Then
                                                    hora_apertura = FormatDateTime(rst1.Fields("ret_cie_vie").Value.ToString, DateFormat.ShortTime)
                                                Else
                                                    ' Midnight fallback.
                                                    hora_apertura = "00:00:00"
                                                End If
                                                If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                    apertura = rst1.Fields("apertura").Value.ToString
                                                Else
                                                    apertura = "0"
                                                End If
                                                If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                    cierre = rst1.Fields("cierre").Value.ToString
                                                Else
                                                    cierre = "0"
                                                End If
                                                ' Friday evaluation for the group view.
                                                If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                    ' Flagged, image 2.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                Else
                                                    ' Not flagged, image 0.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                End If
                                            ' Saturday, ret_cie_sab.
                                            Case 6
                                                If IsDBNull(rst1.Fields("ret_cie_sab").Value) = False And rst1.Fields("ret_cie_sab").Value.ToString <> "00:00:00" Then
                                                    hora_apertura = FormatDateTime(rst1.Fields("ret_cie_sab").Value.ToString, DateFormat.ShortTime)
                                                Else
                                                    ' Midnight fallback.
                                                    hora_apertura = "00:00:00"
                                                End If
                                                If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                    apertura = rst1.Fields("apertura").Value.ToString
                                                Else
                                                    apertura = "0"
                                                End If
                                                If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                    cierre = rst1.Fields("cierre").Value.ToString
                                                Else
                                                    cierre = "0"
                                                End If
                                                ' Saturday evaluation for the group view.
                                                If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                    ' Flagged, image 2.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                Else
                                                    ' Not flagged, image 0.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                End If
                                            ' Sunday, day 7, ret_cie_dom.
                                            Case 7
                                                If IsDBNull(rst1.Fields("ret_cie_dom").Value) = False And rst1.Fields("ret_cie_dom").Value.ToString <> "00:00:00" Then
                                                    hora_apertura = FormatDateTime(rst1.Fields("ret_cie_dom").Value.ToString, DateFormat.ShortTime)
                                                Else
                                                    ' Midnight fallback.
                                                    hora_apertura = "00:00:00"
                                                End If
                                                If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                    apertura = rst1.Fields("apertura").Value.ToString
                                                Else
                                                    apertura = "0"
                                                End If
                                                If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                    cierre = rst1.Fields("cierre").Value.ToString
                                                Else
                                                    cierre = "0"
                                                End If
                                                ' Sunday evaluation for the group view.
                                                If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                    ' Flagged, image 2.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                Else
                                                    ' Not flagged, image 0.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                End If
                                        End Select
                                    End If
                                End If
                                ' Closes the schedule cursor for this partition.
                                rst1.Close()
                                rst1 = Nothing
                            End If
                            ' "Cierres" for the group view; any positive cierre adds an image 1
                            ' tile.
                            If CheckBox2.Checked = True Then
                                rst_cierre = New Recordset
                                rst_cierre.Open("select cuenta_mst, num_part, cierre from cierre where cuenta_mst = '" & Replace(rst_part.Fields("cuenta_mst").Value.ToString, "'", "''") & "' and num_part = '" & Replace(rst_part.Fields("num_part").Value.ToString, "'", "''") & "' and cierre > 0", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                                If rst_cierre.EOF <> True Then
                                    ' Image 1 tile for a recorded close.
                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 1)
                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                End If
                                ' Closed after each partition.
                                rst_cierre.Close()
                                rst_cierre = Nothing
                            End If
                            ' "Tolerancia de Cierres" for the group view, evaluated independently
                            ' of the "Aperturas" box.
                            If CheckBox3.Checked = True Then
                                rst1 = New Recordset
                                ' Same horario query, run a second time when both boxes are
                                ' checked.
                                rst1.Open("select cuenta_mst,num_part,ret_cie_activo,ret_cie_lun,apertura,cierre,nom_cuenta,particion,ret_cie_mar,ret_cie_mie,ret_cie_jue,ret_cie_vie,ret_cie_sab,ret_cie_dom from horario where cuenta_mst = '" & Replace(rst_part.Fields("cuenta_mst").Value.ToString, "'", "''") & "' and num_part = '" & Replace(rst_part.Fields("num_part").Value.ToString, "'", "''") & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                                If rst1.EOF <> True Then
                                    ' Inactive or missing schedules add no tile from this box.
                                    If rst1.Fields("ret_cie_activo").Value.ToString = "True" Then
                                        ' Reset before reading this partition's day values.
                                        hora_apertura = Nothing
                                        apertura = 0
                                        cierre = 0
                                        hora_consulta = FormatDateTime(Now.ToUniversalTime.ToLocalTime, DateFormat.ShortTime)
                                        ' Monday 1 through Sunday 7.
                                        Select Case Weekday(Now(), 2)
                                            ' Monday, ret_cie_lun.
                                            Case 1
                                                If IsDBNull(rst1.Fields("ret_cie_lun").Value) = False And rst1.Fields("ret_cie_lun").Value.ToString <> "00:00:00" Then
                                                    hora_apertura = FormatDateTime(rst1.Fields("ret_cie_lun").Value.ToString, DateFormat.ShortTime)
                                                Else
                                                    ' Midnight fallback.
                                                    hora_apertura = "00:00:00"
                                                End If
                                                If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                    apertura = rst1.Fields("apertura").Value.ToString
                                                Else
                                                    apertura = "0"
                                                End If
                                                If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                    cierre = rst1.Fields("cierre").Value.ToString
                                                Else
                                                    cierre = "0"
                                                End If
                                                ' Monday evaluation.
                                                If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                    ' Flagged, image 2.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                Else
                                                    ' Not flagged, image 0.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                End If
                                            ' Tuesday, ret_cie_mar.
                                            Case 2
                                                If IsDBNull(rst1.Fields("ret_cie_mar").Value) = False And rst1.Fields("ret_cie_mar").Value.ToString <> "00:00:00" Then
                                                    hora_apertura = FormatDateTime(rst1.Fields("ret_cie_mar").Value.ToString, DateFormat.ShortTime)
                                                Else
                                                    ' Midnight fallback.
                                                    hora_apertura = "00:00:00"
                                                End If
                                                If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                    apertura = rst1.Fields("apertura").Value.ToString
                                                Else
                                                    apertura = "0"
                                                End If
                                                If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                    cierre = rst1.Fields("cierre").Value.ToString
                                                Else
                                                    cierre = "0"
                                                End If
                                                ' Tuesday evaluation.
                                                If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                    ' Flagged, image 2.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                Else
                                                    ' Not flagged, image 0.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                End If
                                            ' Wednesday, ret_cie_mie.
                                            Case 3
                                                If IsDBNull(rst1.Fields("ret_cie_mie").Value) = False And rst1.Fields("ret_cie_mie").Value.ToString <> "00:00:00" Then
                                                    hora_apertura = FormatDateTime(rst1.Fields("ret_cie_mie").Value.ToString, DateFormat.ShortTime)
                                                Else
                                                    ' Midnight fallback.
                                                    hora_apertura = "00:00:00"
                                                End If
                                                If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                    apertura = rst1.Fields("apertura").Value.ToString
                                                Else
                                                    apertura = "0"
                                                End If
                                                If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                    cierre = rst1.Fields("cierre").Value.ToString
                                                Else
                                                    cierre = "0"
                                                End If
                                                ' Wednesday evaluation.
                                                If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                    ' Flagged, image 2.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                Else
                                                    ' Not flagged, image 0.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                End If
                                            ' Thursday, ret_cie_jue.
                                            Case 4
                                                If IsDBNull(rst1.Fields("ret_cie_jue").Value) = False And rst1.Fields("ret_cie_jue").Value.ToString <> "00:00:00" Then
                                                    hora_apertura = FormatDateTime(rst1.Fields("ret_cie_jue").Value.ToString, DateFormat.ShortTime)
                                                Else
                                                    ' Midnight fallback.
                                                    hora_apertura = "00:00:00"
                                                End If
                                                If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                    apertura = rst1.Fields("apertura").Value.ToString
                                                Else
                                                    apertura = "0"
                                                End If
                                                If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                    cierre = rst1.Fields("cierre").Value.ToString
                                                Else
                                                    cierre = "0"
                                                End If
                                                ' Thursday evaluation.
                                                If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                    ' Flagged, image 2.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                Else
                                                    ' Not flagged, image 0.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                End If
                                            ' Friday, ret_cie_vie.
                                            Case 5
                                                If IsDBNull(rst1.Fields("ret_cie_vie").Value) = False And rst1.Fields("ret_cie_vie").Value.ToString <> "00:00:00" Then
                                                    hora_apertura = FormatDateTime(rst1.Fields("ret_cie_vie").Value.ToString, DateFormat.ShortTime)
                                                Else
                                                    ' Midnight fallback.
                                                    hora_apertura = "00:00:00"
                                                End If
                                                If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                    apertura = rst1.Fields("apertura").Value.ToString
                                                Else
                                                    apertura = "0"
                                                End If
                                                If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                    cierre = rst1.Fields("cierre").Value.ToString
                                                Else
                                                    cierre = "0"
                                                End If
                                                ' Friday evaluation.
                                                If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                    ' Flagged, image 2.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                Else
                                                    ' Not flagged, image 0.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                End If
                                            ' Saturday, ret_cie_sab.
                                            Case 6
                                                If IsDBNull(rst1.Fields("ret_cie_sab").Value) = False And rst1.Fields("ret_cie_sab").Value.ToString <> "00:00:00" Then
                                                    hora_apertura = FormatDateTime(rst1.Fields("ret_cie_sab").Value.ToString, DateFormat.ShortTime)
                                                Else
                                                    ' Midnight fallback.
                                                    hora_apertura = "00:00:00"
                                                End If
                                                If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                    apertura = rst1.Fields("apertura").Value.ToString
                                                Else
                                                    apertura = "0"
                                                End If
                                                If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                    cierre = rst1.Fields("cierre").Value.ToString
                                                Else
                                                    cierre = "0"
                                                End If
                                                ' Saturday evaluation.
                                                If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                    ' Flagged, image 2.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                Else
                                                    ' Not flagged, image 0.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                End If
                                            ' Sunday, ret_cie_dom.
                                            Case 7
                                                If IsDBNull(rst1.Fields("ret_cie_dom").Value) = False And rst1.Fields("ret_cie_dom").Value.ToString <> "00:00:00" Then
                                                    hora_apertura = FormatDateTime(rst1.Fields("ret_cie_dom").Value.ToString, DateFormat.ShortTime)
                                                Else
                                                    ' Midnight fallback.
                                                    hora_apertura = "00:00:00"
                                                End If
                                                If IsDBNull(rst1.Fields("apertura").Value) = False And rst1.Fields("apertura").Value.ToString <> "" Then
                                                    apertura = rst1.Fields("apertura").Value.ToString
                                                Else
                                                    apertura = "0"
                                                End If
                                                If IsDBNull(rst1.Fields("cierre").Value) = False And rst1.Fields("cierre").Value.ToString <> "" Then
                                                    cierre = rst1.Fields("cierre").Value.ToString
                                                Else
                                                    cierre = "0"
                                                End If
                                                ' Sunday evaluation.
                                                If sin_apertura_ret_cierr(rst1.Fields("cuenta_mst").Value.ToString, rst1.Fields("particion").Value.ToString, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("num_part").Value.ToString, hora_apertura, apertura, cierre) = True Then
                                                    ' Flagged, image 2.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 2)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                Else
                                                    ' Not flagged, image 0.
                                                    Dim Lstitms = ListView1.Items.Add(rst_part.Fields("id").Value.ToString, 0)
                                                    Lstitms.SubItems.Add(1).Text = rst_part.Fields("cuenta_mst").Value.ToString
                                                    Lstitms.SubItems.Add(2).Text = rst_part.Fields("nom_cuenta").Value.ToString
                                                    Lstitms.SubItems.Add(3).Text = rst_part.Fields("num_part").Value.ToString
                                                    Lstitms.SubItems.Add(4).Text = rst_part.Fields("particion").Value.ToString
                                                End If
                                        End Select
                                    End If
                                End If
                                ' Schedule cursor closed for this partition.
                                rst1.Close()
                                rst1 = Nothing
                            End If
                        End If
                        ' Next partition of the current group account.
                        rst_part.MoveNext()
                    End While
                    ' Closes this account's partitions cursor before moving to the next account.
                    ' The station-filter jump lands below this line, because in that case no
                    ' cursor was opened.
                    rst_part.Close()
                    rst_part = Nothing
' Target of the station-filter GoTo in the group branch.
paso1:
                    ' Advances the outer loop to the next account of the group.
                    rst_grp.MoveNext()
                End While
                ' Closed once every account of the group has been processed.
                rst_grp.Close()
                rst_grp = Nothing
            End If
        Catch ex As Exception
            ' rst_part is closed here so that the right-click handler and the next rebuild start
            ' from a fresh cursor.
            If rst_part IsNot Nothing Then
                If rst_part.State > 0 Then
                    rst_part.Close()
                End If
                rst_part = Nothing
            End If
            If rst_apertura IsNot Nothing Then
                If rst_apertura.State > 0 Then
                    rst_apertura.Close()
                End If
                rst_apertura = Nothing
            End If
            If rst_cierre IsNot Nothing Then
                If rst_cierre.State > 0 Then
                    rst_cierre.Close()
                End If
                rst_cierre = Nothing
            End If
            If rst1 IsNot Nothing Then
                If rst1.State > 0 Then
                    rst1.Close()
                End If
                rst1 = Nothing
            End If
            If rst_grp IsNot Nothing Then
                If rst_grp.State > 0 Then
                    rst_grp.Close()
                End If
                rst_grp = Nothing
            End If
            If rst_clientes IsNot Nothing Then
                If rst_clientes.State > 0 Then
                    rst_clientes.Close()
                End If
                rst_clientes = Nothing
            End If

            ' A rebuild failure is logged through errors_log. The error is then cleared, and the
            ' next tick simply tries again from the start.
            Try
                errors_log(ex.Message, "Frm_State - act_lv1")
            Catch ex2 As Exception
                Err.Clear()
            End Try
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Each tick, every 20 seconds, rebuilds the list with the current group text and checkbox
    ''' states.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        act_lv1()
    End Sub

    ''' <summary>
    ''' The Salir menu item closes the form.
    ''' </summary>
    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ListView1_Click(sender As Object, e As EventArgs) Handles ListView1.Click

    End Sub

    ''' <summary>
    ''' Opens the event history of the double-clicked partition in frm_dat_ev. The partition is
    ''' identified by the account and partition number on the tile, not by the id.
    ''' </summary>
    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        If ListView1.Items.Count > 0 Then
            ' Both the count checks are needed, because FocusedItem is read below and an empty
            ' list or an empty selection would leave nothing to open.
            If ListView1.SelectedItems.Count > 0 Then
                Dim rst1 As New Recordset
                ' Uses SubItems(1), the account, and SubItems(3), the partition number, so these
                ' rely on the subitem order used in act_lv1. If several rows match, the first one
                ' supplies the names.
                rst1.Open("select cuenta_mst,num_part,nom_cuenta,particion from particiones where cuenta_mst = '" & _
                          Replace(ListView1.FocusedItem.SubItems(1).Text, "'", "''") & "' and num_part = '" & _
                          Replace(ListView1.FocusedItem.SubItems(3).Text, "'", "''") & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                If rst1.EOF = True Then
                    ' The idioma setting picks the placeholder text shown when the partition no
                    ' longer exists in particiones.
                    If idioma = "English" Then
                        frm_dat_ev.historia(ListView1.FocusedItem.SubItems(1).Text, ListView1.FocusedItem.SubItems(3).Text, "NO FOUND", "NO FOUND")
                    Else
                        frm_dat_ev.historia(ListView1.FocusedItem.SubItems(1).Text, ListView1.FocusedItem.SubItems(3).Text, "NO ENCONTRADO", "NO ENCONTRADO")
                    End If
                    ' The dialog is modal, but Timer1 keeps firing inside the modal loop. The tile
                    ' list therefore goes on rebuilding behind the dialog, and rst1 stays open
                    ' until the dialog closes.
                    frm_dat_ev.ShowDialog()
                Else
                    ' Passes the stored account name and partition for display alongside the
                    ' account and number taken from the tile.
                    frm_dat_ev.historia(ListView1.FocusedItem.SubItems(1).Text, ListView1.FocusedItem.SubItems(3).Text, rst1.Fields("nom_cuenta").Value.ToString, rst1.Fields("particion").Value.ToString)
                    frm_dat_ev.ShowDialog()
                End If
                ' Closed on both paths once the dialog has returned.
                rst1.Close()
                rst1 = Nothing
            End If
        End If
    End Sub

    Private Sub ListView1_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles ListView1.ItemSelectionChanged

    End Sub

    Private Sub ListView1_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseClick
        ' Only the right button shows the information menu; left clicks do nothing here.
        If e.Button = MouseButtons.Right Then
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    ContextMenuStrip1.Items.Clear()
                    rst_part = New Recordset
                    ' The tile text is read as the id through Val, so the id goes into the SQL as
                    ' a number without quotes. For example, "42" gives "id = 42", while
                    ' non-numeric text gives 0.
                    rst_part.Open("select nom_cuenta, cuenta_mst, num_part, particion, id from particiones where id = " & Val(ListView1.FocusedItem.Text),
                                  dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                    If rst_part.EOF <> True Then
                        With ContextMenuStrip1.Items
                            ' Two text-only entries, account with name and number with partition.
                            ' No click handlers are attached, so they are purely informational.
                            .Add(rst_part.Fields("cuenta_mst").Value.ToString & " - " & rst_part.Fields("nom_cuenta").Value.ToString)
                            .Add(rst_part.Fields("num_part").Value.ToString & " - " & rst_part.Fields("particion").Value.ToString)
                        End With
                        ' The position is given relative to ListView1, so the menu opens at the
                        ' point that was clicked.
                        ContextMenuStrip1.Show(ListView1, e.Location)
                    End If
                    ' Closed whether or not the id was found, leaving rst_part free for the next
                    ' rebuild.
                    rst_part.Close()
                    rst_part = Nothing
                End If
            End If
        End If
    End Sub

    Private Sub ContextMenuStrip1_Closed(sender As Object, e As ToolStripDropDownClosedEventArgs) Handles ContextMenuStrip1.Closed
        ContextMenuStrip1.Close()
    End Sub

    ''' <summary>
    ''' Changing "Aperturas" rebuilds at once, without waiting for the next tick.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        act_lv1()
    End Sub

    ''' <summary>
    ''' Changing "Cierres" rebuilds at once.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        act_lv1()
    End Sub

    ''' <summary>
    ''' Changing "Tolerancia de Cierres" rebuilds at once.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        act_lv1()
    End Sub

End Class
