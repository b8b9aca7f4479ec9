''' <summary>
''' Switches each form's captions to English. Every method checks idioma itself, so a method can be
''' called whatever the chosen language is. For any value other than exactly "English", the method
''' returns without touching a control. Nothing here writes a non-English caption. If idioma changes
''' away from "English" later, captions already switched stay in English until something else
''' rewrites them. Exception: the subs for forms whose Designer holds English captions (routes,
''' GPS phones, devices, image list, device report, system) set those captions in Spanish otherwise.
''' </summary>
Public Class lenguaje
#Region "Ingles"


    ''' <summary>
    ''' Takes no arguments and returns nothing. It reads the shared idioma value and writes fixed
    ''' English literals into the Text of controls on frm_averia. Each control named below is a
    ''' member of frm_averia, so renaming or removing one in the designer means editing this sub as
    ''' well. Each call assigns the same values again, so calling it twice gives the same result as
    ''' calling it once.
    ''' </summary>
    Public Sub lgj_frm_averia()
        ' Under VB's default Option Compare Binary, this equality test is case-sensitive. A value
        ' such as "english", or "English" with a trailing space, goes straight to End If and
        ' leaves every caption as it was.
        If idioma = "English" Then
            frm_averia.Text = "Digital Board"
            ' ArchivoToolStripMenuItem, ToolStripMenuItem1 and the other menu items take new
            ' captions only. Changing Text on a ToolStripMenuItem leaves its Click handlers and
            ' its place in the menu unchanged.
            frm_averia.ArchivoToolStripMenuItem.Text = "File"
            frm_averia.ToolStripMenuItem1.Text = "Technical"
            frm_averia.ReportesToolStripMenuItem.Text = "Reports"
            frm_averia.SalirToolStripMenuItem.Text = "Exit"
            frm_averia.Label1.Text = "Client"
            frm_averia.Label2.Text = "Technical / Responsible"
            frm_averia.Label4.Text = "Newness / Comments "
            frm_averia.Label3.Text = "Tasks"
            frm_averia.Button1.Text = "Save"
            frm_averia.Button2.Text = "Clear"
            ' ListView1 needs at least five columns here. Columns(n) throws
            ' ArgumentOutOfRangeException when n is greater than Count - 1, so deleting a column
            ' in the designer makes this sub fail at run time. It does not fail at compile time.
            frm_averia.ListView1.Columns(0).Text = "Technical"
            frm_averia.ListView1.Columns(1).Text = "Date"
            frm_averia.ListView1.Columns(2).Text = "Time"
            frm_averia.ListView1.Columns(3).Text = "Client"
            frm_averia.ListView1.Columns(4).Text = "Newness"
            frm_averia.Text = "Digital Board"
        End If
    End Sub
    ''' <summary>
    ''' Only the form title, the Exit item, Button1 and ListView1 headers 1 to 4 change. The header
    ''' of column 0 keeps whatever the designer or other code gave it, whichever language is chosen.
    ''' </summary>
    Public Sub lgj_frm_seguimiento()
        If idioma = "English" Then
            frm_seguimiento.Text = "Client Tracing"
            frm_seguimiento.SalirToolStripMenuItem.Text = "Exit"
            frm_seguimiento.Button1.Text = "Add"
            ' Headers start at index 1, so ListView1 needs at least five columns. With four
            ' columns, Columns(4) throws before the Message header is set, and the Date, Time and
            ' Operator headers above it have already been changed.
            frm_seguimiento.ListView1.Columns(1).Text = "Date"
            frm_seguimiento.ListView1.Columns(2).Text = "Time"
            frm_seguimiento.ListView1.Columns(3).Text = "Operator"
            frm_seguimiento.ListView1.Columns(4).Text = "Message"
        End If
    End Sub
    ''' <summary>
    ''' The labels are set one by one by number. Any label on Frm_panel that is not listed here
    ''' keeps its designer text in both languages.
    ''' </summary>
    Public Sub lgj_frm_panel()
        If idioma = "English" Then
            Frm_panel.SalirToolStripMenuItem.Text = "Exit"
            Frm_panel.Label1.Text = "Make"
            Frm_panel.Label2.Text = "Model"
            Frm_panel.Label4.Text = "Location"
            Frm_panel.Label5.Text = "Phone Number"
            Frm_panel.Label7.Text = "Backup Phone Number"
            Frm_panel.Label6.Text = "Instalation Date"
            Frm_panel.Label8.Text = "Observation"
            Frm_panel.Label11.Text = "IP Address"
            Frm_panel.Label16.Text = "Technical"
            Frm_panel.Label15.Text = "Holdup"
            Frm_panel.Label12.Text = "Installer"
            ' The title is assigned after the labels. Each statement writes a different control,
            ' so moving this line does not change the result.
            Frm_panel.Text = "Information Alarm Panel"
        End If
    End Sub
    ''' <summary>
    ''' Changes captions on the login form only. The values typed into its inputs are not read or
    ''' cleared here, so calling this sub while a user is typing does not disturb what they entered.
    ''' </summary>
    Public Sub lgj_frm_pass()
        If idioma = "English" Then
            frmpass.ConfiguraciónToolStripMenuItem.Text = "Configuration"
            frmpass.Label1.Text = "User"
            frmpass.Label2.Text = "Password"
            frmpass.Button1.Text = "Accept"
            frmpass.Button2.Text = "Cancel"
            ' The title is one fixed literal that includes the product name, so changing the
            ' wording means editing this string.
            frmpass.Text = "Tellatra 2.0 (User Authentication)"
        End If
    End Sub
    ''' <summary>
    ''' Headers 2 to 5 of ListView1 are renamed, so the list needs at least six columns. Columns 0
    ''' and 1 keep their designer headers.
    ''' </summary>
    Public Sub lgj_frm_bastones()
        If idioma = "English" Then
            frm_batones.SalirToolStripMenuItem.Text = "Exit"
            frm_batones.Label2.Text = "Name"
            frm_batones.Button18.Text = "Mail"
            frm_batones.Button1.Text = "Save"
            frm_batones.Button2.Text = "Delete"
            frm_batones.ListView1.Columns(2).Text = "Name"
            frm_batones.ListView1.Columns(3).Text = "Mail"
            frm_batones.ListView1.Columns(4).Text = "SMS Cell"
            frm_batones.ListView1.Columns(5).Text = "Port"
            frm_batones.Text = "Tags Configuration"
        End If
    End Sub
    ''' <summary>
    ''' All captions in this sub are independent assignments to distinct controls. The only outcome
    ''' is English text on frm_Bitacora; no data, selection or record position on the form is
    ''' touched.
    ''' </summary>
    Public Sub lgj_frm_bitacora()
        If idioma = "English" Then
            frm_Bitacora.SalirToolStripMenuItem.Text = "Exit"
            frm_Bitacora.Label1.Text = "Database"
            frm_Bitacora.Label2.Text = "Location"
            frm_Bitacora.Label3.Text = "Office"
            frm_Bitacora.Label4.Text = "Partition"
            frm_Bitacora.Label5.Text = "Event Type"
            frm_Bitacora.Label6.Text = "Zone Description or Event"
            frm_Bitacora.Label7.Text = "News (News Report)"
            frm_Bitacora.Text = "Newness Binnacle"
            frm_Bitacora.Button1.Text = "New"
            frm_Bitacora.Button2.Text = "Save"
            frm_Bitacora.Button3.Text = "Modify"
            frm_Bitacora.Button4.Text = "Delete"
            frm_Bitacora.Button5.Text = "Cancel"
            ' Button6 to Button9 get three-letter captions, unlike the full words on Button1 to
            ' Button5. Any longer wording must still fit the buttons' designed width, because
            ' setting Text does not resize a button unless AutoSize is on.
            frm_Bitacora.Button6.Text = "Fir"
            frm_Bitacora.Button7.Text = "Pre"
            frm_Bitacora.Button8.Text = "Nex"
            frm_Bitacora.Button9.Text = "Las"

        End If
    End Sub
    ''' <summary>
    ''' frm_bscUsr keeps its designer values for every label not listed here. Search results already
    ''' shown on the form are not relabelled or refreshed by this call.
    ''' </summary>
    Public Sub lgj_frm_bscusr()
        If idioma = "English" Then
            ' The literal begins with a space, and that space shows in the title bar before the
            ' word "Search".
            frm_bscUsr.Text = " Search Alarm Delegates"
            frm_bscUsr.SalirToolStripMenuItem.Text = "Exit"
            frm_bscUsr.Label16.Text = "Search Criteria"
            frm_bscUsr.Label14.Text = "Code"
            frm_bscUsr.Label2.Text = "Account"
            frm_bscUsr.Label3.Text = "Office"
            frm_bscUsr.Label6.Text = "Partition Num"
            frm_bscUsr.Label7.Text = "Partition Name"
            frm_bscUsr.Label10.Text = "User Num"
            frm_bscUsr.Label11.Text = "User Name"
            frm_bscUsr.Button1.Text = "Search"
            frm_bscUsr.Button2.Text = "Next"
        End If
    End Sub
    ''' <summary>
    ''' Only Label1, Label3, Label5 and Label7 get captions here. Any other label on Frm_Cam_IP
    ''' keeps whatever the designer or other code put there.
    ''' </summary>
    Public Sub lgj_frm_camara_ip()
        If idioma = "English" Then
            Frm_Cam_IP.SalirToolStripMenuItem.Text = "Exit"
            Frm_Cam_IP.Label1.Text = "ACCOUNT"
            Frm_Cam_IP.Label3.Text = "CLIENT"
            Frm_Cam_IP.Label5.Text = "ADDRESS"
            Frm_Cam_IP.Label7.Text = "ZONE ASOCIATION"
            ' ListView1 needs at least three columns for indexes 0 to 2.
            Frm_Cam_IP.ListView1.Columns(0).Text = "Area"
            Frm_Cam_IP.ListView1.Columns(1).Text = "Address"
            Frm_Cam_IP.ListView1.Columns(2).Text = "Zone"
            Frm_Cam_IP.Button1.Text = "Save"
            Frm_Cam_IP.Button2.Text = "Delete"
        End If
    End Sub
    ''' <summary>
    ''' No title is assigned for frm_chpass, so its title bar shows the designer text in both
    ''' languages.
    ''' </summary>
    Public Sub lgj_frm_chpass()
        If idioma = "English" Then
            frm_chpass.Label1.Text = "Previous Password"
            frm_chpass.Label2.Text = "New Password"
            frm_chpass.Label3.Text = "Confirmation"
            frm_chpass.Button1.Text = "Acept"
            frm_chpass.Button2.Text = "Cancel"
        End If

    End Sub
    ''' <summary>
    ''' This is the longest single-form sub. Its statements touch menu items, labels, check boxes,
    ''' buttons and group boxes of frm_client in any order without depending on one another, so the
    ''' only constraint is that every named control exists on the form.
    ''' </summary>
    Public Sub lgj_frm_client()
        If idioma = "English" Then
            frm_client.SalirToolStripMenuItem.Text = "Exit"
            frm_client.FotosToolStripMenuItem.Text = "Photos"
            frm_client.RecordatoriosToolStripMenuItem.Text = "Reminders"
            frm_client.CámarasIPToolStripMenuItem.Text = "IP Cameras"
            frm_client.ToolStripMenuItem1.Text = "Panel Data"
            frm_client.SeguimientoToolStripMenuItem.Text = "Tracing"
            frm_client.Label2.Text = "Account"
            frm_client.Label3.Text = "Name"
            frm_client.Label7.Text = "Station #:"
            frm_client.Label4.Text = "Address"
            frm_client.Label6.Text = "City"
            ' On a GroupBox, Text is the caption drawn in the frame's border. Changing it does not
            ' move or relabel the controls inside the frame.
            frm_client.GroupBox1.Text = "Partitions"
            frm_client.Label8.Text = "Number"
            frm_client.Label9.Text = "Name"
            frm_client.Label10.Text = "Table"
            frm_client.Label11.Text = "Phone 1"
            frm_client.Label12.Text = "Phone 2"
            frm_client.Label13.Text = "Phone 3"
            frm_client.Label27.Text = "Inactivity"
            ' Setting Text on a CheckBox changes only its caption. Its Checked state, and any
            ' CheckedChanged handler, are not affected by this assignment.
            frm_client.CheckBox1.Text = "Auto Test"
            frm_client.CheckBox2.Text = "Synchronous"
            frm_client.CheckBox4.Text = "Control Return Opening"
            frm_client.Label30.Text = "Days"
            frm_client.Label31.Text = "Monitoring Start"
            frm_client.CheckBox3.Text = "Not Call in Openings"
            frm_client.Label15.Text = "Police"
            frm_client.Label17.Text = "Firefighters"
            frm_client.Label5.Text = "General Panic Key"
            frm_client.Label29.Text = "Google Map"
            frm_client.Label28.Text = "Notes and References"
            frm_client.Button12.Text = "Emergent Numbers"
            frm_client.Button8.Text = "Groups"
            frm_client.Button4.Text = "Save"
            frm_client.Button5.Text = "Delete"
            frm_client.Button1.Text = "Schedule"
            frm_client.Button2.Text = "Users"
            frm_client.Button3.Text = "Zones"
            frm_client.Button7.Text = "Mail"

            ' The title and GroupBox6 are set after the buttons. Every statement writes a
            ' different property, so this order carries no meaning.
            frm_client.Text = "Client Data"
            frm_client.GroupBox6.Text = "Cost Center"

        End If
    End Sub
    ''' <summary>
    ''' frm_coment and the frm_comentarios form handled in the next sub are separate forms with
    ''' similar names. A caption change made for one does not reach the other.
    ''' </summary>
    Public Sub lgj_frm_coment()
        If idioma = "English" Then
            ' "(F12)" is only part of the caption. Assigning Text binds no key, so the shortcut
            ' must be handled elsewhere for the label to be accurate.
            frm_coment.Button1.Text = "Accept (F12)"
            frm_coment.Button2.Text = "Cancel"
            frm_coment.ListView1.Columns(0).Text = "Comments"
            frm_coment.Label1.Text = "Comment"
            frm_coment.Text = "Comments"
        End If
    End Sub
    Public Sub lgj_frm_comentario()
        If idioma = "English" Then
            ' frm_comentarios has no title assignment, so its title bar keeps the designer text
            ' even in English.
            frm_comentarios.SalirToolStripMenuItem.Text = "Exit"
            frm_comentarios.Label1.Text = "Comment"
            frm_comentarios.ListView1.Columns(0).Text = "Comments"
            frm_comentarios.Button1.Text = "Add"
            frm_comentarios.Button2.Text = "Delete"
        End If
    End Sub
    ''' <summary>
    ''' This sub, lgj_frm_correos_group and lgj_frm_correos_tag_gprs set the same captions on
    ''' controls with matching names on three different forms. A wording change meant for all three
    ''' must be repeated in each sub.
    ''' </summary>
    Public Sub lgj_frm_correos()
        If idioma = "English" Then
            frm_correos.SalirToolStripMenuItem.Text = "Exit"
            frm_correos.Button1.Text = "Save"
            frm_correos.Button2.Text = "Delete"
            ' ListView1 column 0 is left as designed and only column 1 becomes "Mail". ListView2
            ' gets a header for column 0 only, so it needs at least one column.
            frm_correos.ListView1.Columns(1).Text = "Mail"
            frm_correos.ListView2.Columns(0).Text = "Type"
            frm_correos.Label3.Text = "Email Address"
            frm_correos.Label4.Text = "Reference"
        End If
    End Sub
    ''' <summary>
    ''' Same caption set as lgj_frm_correos, applied to frm_correos_group. The two subs share no
    ''' code, so they can drift apart if only one is edited.
    ''' </summary>
    Public Sub lgj_frm_correos_group()
        If idioma = "English" Then
            frm_correos_group.SalirToolStripMenuItem.Text = "Exit"
            frm_correos_group.Button1.Text = "Save"
            frm_correos_group.Button2.Text = "Delete"
            frm_correos_group.ListView1.Columns(1).Text = "Mail"
            frm_correos_group.ListView2.Columns(0).Text = "Type"
            frm_correos_group.Label3.Text = "Email Address"
            frm_correos_group.Label4.Text = "Reference"
        End If
    End Sub
    ''' <summary>
    ''' Third copy of the mail caption set, targeting frm_correos_tag_gprs. ListView1 needs at least
    ''' two columns and ListView2 at least one.
    ''' </summary>
    Public Sub lgj_frm_correos_tag_gprs()
        If idioma = "English" Then
            frm_correos_tag_gprs.SalirToolStripMenuItem.Text = "Exit"
            frm_correos_tag_gprs.Button1.Text = "Save"
            frm_correos_tag_gprs.Button2.Text = "Delete"
            frm_correos_tag_gprs.ListView1.Columns(1).Text = "Mail"
            frm_correos_tag_gprs.ListView2.Columns(0).Text = "Type"
            frm_correos_tag_gprs.Label3.Text = "Email Address"
            frm_correos_tag_gprs.Label4.Text = "Reference"
        End If
    End Sub
    ''' <summary>
    ''' The four radio buttons take new captions only. Which one is checked, and any CheckedChanged
    ''' handler, stay as they were.
    ''' </summary>
    Public Sub lgj_frm_ctr_aper_cie()
        If idioma = "English" Then
            Frm_ctr_aper_cie.SalirToolStripMenuItem.Text = "Exit"
            Frm_ctr_aper_cie.RadioButton1.Text = "Open Partitions"
            Frm_ctr_aper_cie.RadioButton2.Text = "Closed Partitions"
            Frm_ctr_aper_cie.RadioButton3.Text = "Partitions Unopened"
            Frm_ctr_aper_cie.RadioButton4.Text = "Partitions Unclosed"

            Frm_ctr_aper_cie.Label1.Text = "State Partitioned"
            ' Headers 0 to 3 are set, so ListView1 on Frm_ctr_aper_cie needs at least four
            ' columns.
            Frm_ctr_aper_cie.ListView1.Columns(0).Text = "Account"
            Frm_ctr_aper_cie.ListView1.Columns(1).Text = "Client"
            Frm_ctr_aper_cie.ListView1.Columns(2).Text = "Num"
            Frm_ctr_aper_cie.ListView1.Columns(3).Text = "Partition"
        End If
    End Sub
    ''' <summary>
    ''' Only the Exit menu item of frm_dat_ev is translated. Every other caption on that form keeps
    ''' its designer text in both languages.
    ''' </summary>
    Public Sub lgj_frm_dat_ev()
        If idioma = "English" Then
            frm_dat_ev.SalirToolStripMenuItem.Text = "Exit"
        End If
    End Sub
    ''' <summary>
    ''' frm_desh gets its title here, along with labels, two buttons and five ListView1 headers,
    ''' indexes 0 to 4.
    ''' </summary>
    Public Sub lgj_frm_desh()
        If idioma = "English" Then
            frm_desh.Text = "Disabled Accounts"
            frm_desh.SalirToolStripMenuItem.Text = "Exit"
            frm_desh.Label1.Text = "Account"
            frm_desh.Button1.Text = "Add"
            frm_desh.Button2.Text = "Remove"
            ' Columns 0 to 4 are renamed, so ListView1 needs at least five columns or Columns(4)
            ' throws ArgumentOutOfRangeException.
            frm_desh.ListView1.Columns(0).Text = "Date"
            frm_desh.ListView1.Columns(1).Text = "Time"
            frm_desh.ListView1.Columns(2).Text = "Account"
            frm_desh.ListView1.Columns(3).Text = "Name"
            frm_desh.ListView1.Columns(4).Text = "Opr"
        End If
    End Sub
    Public Sub lgj_frm_enlace()
        If idioma = "English" Then
            Frm_enlace.SalirToolStripMenuItem.Text = "Exit"
            Frm_enlace.MarcarTodoToolStripMenuItem.Text = "Mark All"
            Frm_enlace.MarcarTodoToolStripMenuItem.Text = "Unmark All"

            ' ListView1 on Frm_enlace needs at least five columns. The header at index 4 gets the
            ' literal "Index".
            Frm_enlace.ListView1.Columns(0).Text = "Time"
            Frm_enlace.ListView1.Columns(1).Text = "Code"
            Frm_enlace.ListView1.Columns(2).Text = "Type"
            Frm_enlace.ListView1.Columns(3).Text = "Description"
            Frm_enlace.ListView1.Columns(4).Text = "Index"

        End If
    End Sub
    ''' <summary>
    ''' Frm_est_hst has no title assignment here, so only its menu items and Label1 switch to
    ''' English.
    ''' </summary>
    Public Sub lgj_frm_est_hst()
        If idioma = "English" Then
            Frm_est_hst.SalirToolStripMenuItem.Text = "Exit"
            ' Renaming this menu item leaves its Click handler as it was. The export behaviour
            ' does not depend on the caption.
            Frm_est_hst.ExportarAExcelToolStripMenuItem.Text = "Excel Export"
            Frm_est_hst.Label1.Text = "Normal Historical"
            Frm_est_hst.Label1.Text = "Delayed Historical"
        End If
    End Sub
    ''' <summary>
    ''' frm_events has no title or Exit item set here. Only the labels, check box and buttons listed
    ''' below switch, and all other controls on the form keep their designer captions.
    ''' </summary>
    Public Sub lgj_frm_events()
        If idioma = "English" Then
            frm_events.Label1.Text = "Account"
            frm_events.Label4.Text = "Partition"
            frm_events.Label7.Text = "Address"
            frm_events.Label9.Text = "City"
            frm_events.Label13.Text = "Phones"
            frm_events.Label17.Text = "Event"
            frm_events.Label22.Text = "Type"
            frm_events.Label24.Text = "Description"
            frm_events.Label52.Text = "General Keyword"
            frm_events.Label47.Text = "Keyword"
            frm_events.Label42.Text = "Police"
            frm_events.Label43.Text = "Firefighters"
            frm_events.Label27.Text = "Entry"
            frm_events.Label28.Text = "Exit"
            frm_events.Label49.Text = "Station"
            frm_events.CheckBox1.Text = "Binnacle"
            ' The function-key names in these button captions are text only. Assigning Text does
            ' not bind F2, F3 or any other key.
            frm_events.Button1.Text = "Hystory (F2)"
            frm_events.Button2.Text = "Zone (F3)"
            frm_events.Button3.Text = "Users (F6)"
            frm_events.Button4.Text = "Schedules (F7)"
            frm_events.Button5.Text = "Photos (F9)"
            ' In WinForms, "&" in a button's Text marks the next letter as its access key and is
            ' not drawn. "&Reminders" shows an underlined R and reacts to Alt+R, "IP Ca&mera" uses
            ' M, and "&Links" uses L. Moving the "&" changes which Alt combination presses the
            ' button.
            frm_events.Button9.Text = "&Reminders"
            frm_events.Button10.Text = "IP Ca&mera"
            frm_events.Button11.Text = "&Links"
            frm_events.Button12.Text = "Partitions Status"
            frm_events.Button13.Text = "Linking All"
            frm_events.Button14.Text = "Process"
            frm_events.Button15.Text = "Tracing"
            frm_events.Button17.Text = "Emergent Numbers"
            frm_events.Button6.Text = "Comment (F4)"
            frm_events.Button7.Text = "Pending (F11)"
            frm_events.Button8.Text = "Attend (F10)"
            ' Label11, Label12 and Label54 are set after the buttons. Their position in the sub
            ' has no effect on the result.
            frm_events.Label11.Text = "Groups"
            frm_events.Label12.Text = "Receiver"
            frm_events.Label54.Text = "Line"

        End If
    End Sub
    ''' <summary>
    ''' Covers the title, the Exit item, two buttons, four ListView1 headers and four input labels
    ''' of frm_emergentes.
    ''' </summary>
    Public Sub lgj_frm_emergente()
        If idioma = "English" Then
            frm_emergentes.Text = "Emergent Numbres of Support"
            frm_emergentes.SalirToolStripMenuItem.Text = "Exit"
            frm_emergentes.Button1.Text = "Add"
            frm_emergentes.Button2.Text = "Remove"
            ' Headers start at index 1 and end at 4, so ListView1 needs five columns. Column 0
            ' keeps its designer header.
            frm_emergentes.ListView1.Columns(1).Text = "Number"
            frm_emergentes.ListView1.Columns(2).Text = "Name"
            frm_emergentes.ListView1.Columns(3).Text = "Relation"
            frm_emergentes.ListView1.Columns(4).Text = "Observations"

            frm_emergentes.Label1.Text = "Number"
            frm_emergentes.Label2.Text = "Name"
            frm_emergentes.Label3.Text = "Relation"
            frm_emergentes.Label4.Text = "Observations"
        End If
    End Sub
    ''' <summary>
    ''' frm_grupo labels are written in upper case to match the upper-case list headers set below.
    ''' </summary>
    Public Sub lgj_frm_grupo()
        If idioma = "English" Then
            frm_grupo.Text = "Client Groups"
            frm_grupo.SalirToolStripMenuItem.Text = "Exit"
            frm_grupo.Label4.Text = "ACCOUNT"
            frm_grupo.Label5.Text = "NAME"
            frm_grupo.Label6.Text = "GROUPS"
            frm_grupo.Label7.Text = "DESCRIPTION"
            frm_grupo.Button1.Text = "Add"
            frm_grupo.Button2.Text = "Remove"
            ' Three headers, indexes 0 to 2, are set, so ListView1 needs at least three columns.
            frm_grupo.ListView1.Columns(0).Text = "GROUP"
            frm_grupo.ListView1.Columns(1).Text = "DESCRIPTION"
            frm_grupo.ListView1.Columns(2).Text = "Index"
        End If
    End Sub
    ''' <summary>
    ''' frm_hist uses both option1 to option3 and RadioButton1 to RadioButton6. All nine get
    ''' captions through their Text property, whatever kind of control each one is.
    ''' </summary>
    Public Sub lgj_frm_hist()
        If idioma = "English" Then
            frm_hist.Text = "Client Information"
            frm_hist.SalirToolStripMenuItem.Text = "Exit"
            frm_hist.Label1.Text = "Client"
            frm_hist.Label2.Text = "Search"
            ' Headers 0 and 1 are set, so ListView1 needs at least two columns.
            frm_hist.ListView1.Columns(0).Text = "Num_Part"
            frm_hist.ListView1.Columns(1).Text = "PARTITIONS"
            frm_hist.option1.Text = "History"
            frm_hist.option2.Text = "Zoning"
            frm_hist.option3.Text = "Users"
            frm_hist.RadioButton1.Text = "IP Cameras"
            frm_hist.RadioButton2.Text = "Reminders"
            frm_hist.RadioButton3.Text = "Client Data"
            frm_hist.RadioButton4.Text = "Tracing"
            frm_hist.RadioButton5.Text = "Panel Data"
            frm_hist.RadioButton6.Text = "Emerget Numbers"
        End If
    End Sub
    ''' <summary>
    ''' "Open" and "Close" each appear on three different labels. Each label needs its own
    ''' assignment, because a control's Text is not shared with others that have the same wording.
    ''' </summary>
    Public Sub lgj_frm_horario()
        If idioma = "English" Then
            frm_horarios.Text = "Schedule"
            frm_horarios.SalirToolStripMenuItem.Text = "Exit"
            frm_horarios.Label3.Text = "MONDAY"
            frm_horarios.Label4.Text = "TUESDAY"
            frm_horarios.Label5.Text = "WEDNESDAY"
            frm_horarios.Label6.Text = "THURSDAY"
            frm_horarios.Label7.Text = "FRIDAY"
            frm_horarios.Label8.Text = "SATURDAY"
            frm_horarios.Label9.Text = "SUNDAY"
            frm_horarios.Label10.Text = "Schedule 1"
            frm_horarios.Label13.Text = "Open"
            frm_horarios.Label17.Text = "Close"
            frm_horarios.Label11.Text = "Schedule 2"
            frm_horarios.Label14.Text = "Open"
            frm_horarios.Label16.Text = "Close"
            frm_horarios.Label12.Text = "Time Delay Opening / Closing"
            frm_horarios.Label15.Text = "Open"
            frm_horarios.Label18.Text = "Close"
            frm_horarios.Label20.Text = "Opening Delay Time"
            frm_horarios.Label19.Text = "CLOSING TOLERANCE"
            ' CheckBox1 to CheckBox3 change caption only. The active flags they hold are read from
            ' their Checked state, which this sub does not touch.
            frm_horarios.CheckBox1.Text = "Active 1"
            frm_horarios.CheckBox2.Text = "Active 2"
            frm_horarios.CheckBox3.Text = "Active"
        End If
    End Sub
    ''' <summary>
    ''' Only the title and two menu items of frm_img are set.
    ''' </summary>
    Public Sub lgj_frm_img()
        If idioma = "English" Then
            frm_img.Text = "Images"
            frm_img.SalirToolStripMenuItem.Text = "Exit"
            frm_img.MapaToolStripMenuItem.Text = "Maps"
        End If
    End Sub
    ''' <summary>
    ''' frm_img1 gets a title, eight image labels and eight Browse buttons, each assigned on its own
    ''' line.
    ''' </summary>
    Public Sub lgj_frm_img1()
        If idioma = "English" Then

            frm_img1.Text = "Store Images"

            frm_img1.Label1.Text = "Image 1"
            frm_img1.Label2.Text = "Image 2"
            frm_img1.Label3.Text = "Image 3"
            frm_img1.Label4.Text = "Image 4"
            frm_img1.Label5.Text = "Image 5"
            frm_img1.Label6.Text = "Image 6"
            frm_img1.Label7.Text = "Image 7"
            frm_img1.Label8.Text = "Image 8"
            ' The eight Browse buttons each take the same literal in separate statements. A button
            ' added to the form needs its own line here, or it keeps its designer caption.
            frm_img1.Button1.Text = "Browse"
            frm_img1.Button2.Text = "Browse"
            frm_img1.Button3.Text = "Browse"
            frm_img1.Button4.Text = "Browse"
            frm_img1.Button5.Text = "Browse"
            frm_img1.Button6.Text = "Browse"
            frm_img1.Button7.Text = "Browse"
            frm_img1.Button8.Text = "Browse"
            frm_img1.SalirToolStripMenuItem.Text = "Exit"

        End If
    End Sub
    ''' <summary>
    ''' Frm_lst_IP has no Exit item assigned in this sub, unlike most other forms here.
    ''' </summary>
    Public Sub lgj_frm_lst_ip()
        If idioma = "English" Then
            Frm_lst_IP.Text = "IP Cameras List"
            Frm_lst_IP.Label1.Text = "Account"
            Frm_lst_IP.Label3.Text = "Client"
        End If
    End Sub
    ''' <summary>
    ''' frm_misc holds several tabbed sections. The captions are grouped below by tab: cities, then
    ''' groups, then types.
    ''' </summary>
    Public Sub lgj_frm_misc()
        If idioma = "English" Then
            frm_misc.Text = "Miscellaneous Settings"
            frm_misc.SalirToolStripMenuItem.Text = "Exit"
            frm_misc.ToolStripMenuItem1.Text = "Comment"
            frm_misc.RegistroToolStripMenuItem.Text = "Register"

            ' TabPages(n) addresses pages by their position in the collection. Reordering tabs in
            ' the designer puts these titles on the wrong pages, and fewer than six pages makes
            ' TabPages(5) throw ArgumentOutOfRangeException.
            frm_misc.TabControl1.TabPages(0).Text = "Cities"
            frm_misc.TabControl1.TabPages(1).Text = "Groups"
            frm_misc.TabControl1.TabPages(2).Text = "Types"
            frm_misc.TabControl1.TabPages(3).Text = "Holidays"
            frm_misc.TabControl1.TabPages(4).Text = "Backup"
            frm_misc.TabControl1.TabPages(5).Text = "Station"

            frm_misc.Label1.Text = "City"
            frm_misc.Label2.Text = "Police"
            frm_misc.Label3.Text = "Firefighters"
            frm_misc.ListView1.Columns(0).Text = "Cities"
            frm_misc.Button1.Text = "New"
            frm_misc.Button2.Text = "Save"
            frm_misc.Button3.Text = "Modify"
            frm_misc.Button4.Text = "Delete"
            frm_misc.Button5.Text = "Cancel"

            ' Labels and buttons for the groups tab. Button6 to Button10 repeat the New, Save,
            ' Modify, Delete and Cancel captions used on the cities tab.
            frm_misc.Label5.Text = "Group"
            frm_misc.Label6.Text = "Description"
            frm_misc.ListView2.Columns(0).Text = "Group"
            frm_misc.ListView2.Columns(1).Text = "Description"
            frm_misc.Button6.Text = "New"
            frm_misc.Button7.Text = "Save"
            frm_misc.Button8.Text = "Modify"
            frm_misc.Button9.Text = "Delete"
            frm_misc.Button10.Text = "Cancel"
            frm_misc.Button18.Text = "Mail"

            ' Captions for the types tab. This sub sets no controls for the pages titled Holidays,
            ' Backup and Station apart from their tab titles.
            frm_misc.Label7.Text = "Types"
            frm_misc.ListView3.Columns(0).Text = "Types"
            frm_misc.Button11.Text = "New"
            frm_misc.Button12.Text = "Save"
            frm_misc.Button13.Text = "Cancel"

            If frm_misc.TabControl1.TabPages.Count > 2 Then

            End If
        End If
    End Sub
    ''' <summary>
    ''' This sub and the two that follow write the same captions to frm_notify, frm_notify_group and
    ''' frm_notify_tag_gprs. All three forms must carry the same control names.
    ''' </summary>
    Public Sub lgj_frm_notify()
        If idioma = "English" Then

            frm_notify.Text = "Notification Manager Android"
            frm_notify.SalirToolStripMenuItem.Text = "Exit"
            frm_notify.Label3.Text = "Level"
            frm_notify.Label4.Text = "Reference"
            frm_notify.Button1.Text = "Save"
            frm_notify.Button2.Text = "Delete"
            ' Headers 0 to 2 of ListView1 and header 0 of ListView2 are set, so those lists need
            ' at least three columns and one column.
            frm_notify.ListView1.Columns(0).Text = "Id"
            frm_notify.ListView1.Columns(1).Text = "Level"
            frm_notify.ListView1.Columns(2).Text = "Reference"
            frm_notify.ListView2.Columns(0).Text = "Type"
        End If
    End Sub

    ''' <summary>
    ''' Same captions as lgj_frm_notify, targeting frm_notify_group.
    ''' </summary>
    Public Sub lgj_frm_notify_group()
        If idioma = "English" Then
            frm_notify_group.Text = "Notification Manager Android"
            frm_notify_group.SalirToolStripMenuItem.Text = "Exit"
            frm_notify_group.Label3.Text = "Level"
            frm_notify_group.Label4.Text = "Reference"
            frm_notify_group.Button1.Text = "Save"
            frm_notify_group.Button2.Text = "Delete"
            frm_notify_group.ListView1.Columns(0).Text = "Id"
            frm_notify_group.ListView1.Columns(1).Text = "Level"
            frm_notify_group.ListView1.Columns(2).Text = "Reference"
            frm_notify_group.ListView2.Columns(0).Text = "Type"
        End If
    End Sub

    ''' <summary>
    ''' Same captions as lgj_frm_notify, targeting frm_notify_tag_gprs.
    ''' </summary>
    Public Sub lgj_frm_notify_tag_gprs()
        If idioma = "English" Then
            frm_notify_tag_gprs.Text = "Notification Manager Android"
            frm_notify_tag_gprs.SalirToolStripMenuItem.Text = "Exit"
            frm_notify_tag_gprs.Label3.Text = "Level"
            frm_notify_tag_gprs.Label4.Text = "Reference"
            frm_notify_tag_gprs.Button1.Text = "Save"
            frm_notify_tag_gprs.Button2.Text = "Delete"
            frm_notify_tag_gprs.ListView1.Columns(0).Text = "Id"
            frm_notify_tag_gprs.ListView1.Columns(1).Text = "Level"
            frm_notify_tag_gprs.ListView1.Columns(2).Text = "Reference"
            frm_notify_tag_gprs.ListView2.Columns(0).Text = "Type"
        End If
    End Sub

    ''' <summary>
    ''' frm_opclient covers add, edit, remove and list pages. The sub sets labels, buttons, four tab
    ''' titles, many radio buttons, check boxes and two lists.
    ''' </summary>
    Public Sub lgj_frm_opclient()
        If idioma = "English" Then
            frm_opclient.Text = "Add / Edit / Remove / List"
            frm_opclient.SalirToolStripMenuItem.Text = "Exit"

            frm_opclient.Label1.Text = "Account Number"
            frm_opclient.Label2.Text = "Account Number"
            frm_opclient.Label3.Text = "Account Number"
            frm_opclient.Label3.Text = "Groups"
            frm_opclient.Label5.Text = "Client"
            frm_opclient.Label6.Text = "Partitions"

            frm_opclient.Button1.Text = "Add"
            frm_opclient.Button2.Text = "Remove"
            frm_opclient.Button3.Text = "Search"
            frm_opclient.Button4.Text = "Accept"


            ' Four tab titles are set by position, so TabControl1 needs at least four pages and
            ' must keep the Add, Edit, Remove, List order for the titles to match.
            frm_opclient.TabControl1.TabPages(0).Text = "Add"
            frm_opclient.TabControl1.TabPages(1).Text = "Edit"
            frm_opclient.TabControl1.TabPages(2).Text = "Remove"
            frm_opclient.TabControl1.TabPages(3).Text = "List"

            ' RadioButton4 and RadioButton5 are set before RadioButton1 to 3. The numbering does
            ' not follow the order on screen, so each caption is tied to its control name, not to
            ' its position.
            frm_opclient.RadioButton4.Text = "Name"
            frm_opclient.RadioButton5.Text = "Address"
            frm_opclient.RadioButton1.Text = "General Data"
            frm_opclient.RadioButton2.Text = "Assigned Accounts"
            frm_opclient.RadioButton3.Text = "Address Labels"
            frm_opclient.RadioButton6.Text = "Email List"
            frm_opclient.RadioButton7.Text = "SMS List"
            frm_opclient.RadioButton8.Text = "Telegram List"
            frm_opclient.RadioButton9.Text = "Alarm Panel List"

            frm_opclient.CheckBox1.Text = "General Information"
            frm_opclient.CheckBox2.Text = "Users"
            frm_opclient.CheckBox3.Text = "Zones"
            frm_opclient.CheckBox4.Text = "Schedule"
            frm_opclient.CheckBox5.Text = "Excel Export"

            frm_opclient.Label7.Text = "Search"
            frm_opclient.Button5.Text = "Search"
            frm_opclient.Button6.Text = "Next"
            frm_opclient.Button7.Text = "Cancel"
            ' ListView1 needs three columns and ListView2 two columns for these headers.
            frm_opclient.ListView1.Columns(0).Text = "Account"
            frm_opclient.ListView1.Columns(1).Text = "Account Name"
            frm_opclient.ListView1.Columns(2).Text = "Address"
            frm_opclient.ListView2.Columns(0).Text = "Num_Part"
            frm_opclient.ListView2.Columns(1).Text = "Partitions"

        End If
    End Sub

    ''' <summary>
    ''' Only the Exit item of Frm_procedimiento_evt switches. The rest of that form keeps its
    ''' designer text.
    ''' </summary>
    Public Sub lgj_frm_procedimiento()
        If idioma = "English" Then
            Frm_procedimiento_evt.SalirToolStripMenuItem.Text = "Exit"
        End If
    End Sub
    ''' <summary>
    ''' Frm_Recordatorios gets four labels, two buttons and four ListView1 headers, indexes 0 to 3.
    ''' It has no title assignment.
    ''' </summary>
    Public Sub lgj_frm_recordatprios()
        If idioma = "English" Then
            Frm_Recordatorios.SalirToolStripMenuItem.Text = "Exit"
            Frm_Recordatorios.Label1.Text = "Start Date"
            Frm_Recordatorios.Label2.Text = "End Date"
            Frm_Recordatorios.Label3.Text = "Message"
            Frm_Recordatorios.Label4.Text = "List"
            Frm_Recordatorios.Button1.Text = "Add"
            Frm_Recordatorios.Button2.Text = "Remove"
            Frm_Recordatorios.ListView1.Columns(0).Text = "Num"
            Frm_Recordatorios.ListView1.Columns(1).Text = "Start Date"
            Frm_Recordatorios.ListView1.Columns(2).Text = "End Date"
            Frm_Recordatorios.ListView1.Columns(3).Text = "Reminder"
        End If
    End Sub
    ''' <summary>
    ''' Only the Exit item of Frm_Recordatorios1 is translated.
    ''' </summary>
    Public Sub lgj_frm_recordatprios1()
        If idioma = "English" Then
            Frm_Recordatorios1.SalirToolStripMenuItem.Text = "Exit"
        End If
    End Sub
    ''' <summary>
    ''' Report form for the digital board. It sets a date range, client and options captions but no
    ''' Else branch, so in Spanish the designer captions stay.
    ''' </summary>
    Public Sub lgj_frm_rep_averia()
        If idioma = "English" Then
            Frm_rep_averia.Text = "Reports from Digital Board"
            Frm_rep_averia.Label1.Text = "Start Date"
            Frm_rep_averia.Label2.Text = "End Date"
            Frm_rep_averia.Label3.Text = "Client"
            Frm_rep_averia.CheckBox1.Text = "Excel Export"
            Frm_rep_averia.Button1.Text = "Accept"
            Frm_rep_averia.SalirToolStripMenuItem.Text = "Exit"
        End If
    End Sub
    ''' <summary>
    ''' frm_rep_bit adds start and end time labels to the same date-range layout.
    ''' </summary>
    Public Sub lgj_frm_rep_bit()
        If idioma = "English" Then
            frm_rep_bit.Text = "Binnacle Reports"
            frm_rep_bit.Label1.Text = "Start Date"
            frm_rep_bit.Label2.Text = "End Date"
            frm_rep_bit.Label3.Text = "Start Time"
            frm_rep_bit.Label4.Text = "End Time"
            frm_rep_bit.CheckBox1.Text = "Excel Export"
            frm_rep_bit.Button1.Text = "Accept"
            frm_rep_bit.SalirToolStripMenuItem.Text = "Exit"
        End If
    End Sub
    ''' <summary>
    ''' frm_repf carries the widest set of filter labels among the report forms: dates, times,
    ''' account, group, client, partitions and events.
    ''' </summary>
    Public Sub lgj_frm_repf()
        If idioma = "English" Then
            frm_repf.Text = "Alarm Event Report"
            frm_repf.SalirToolStripMenuItem.Text = "Exit"
            frm_repf.Label1.Text = "Start Date"
            frm_repf.Label2.Text = "End Date"
            frm_repf.Label3.Text = "Start Time"
            frm_repf.Label4.Text = "End Time"
            frm_repf.Label7.Text = "Account"
            frm_repf.Label5.Text = "Group"
            frm_repf.Label6.Text = "Client"
            frm_repf.Label8.Text = "Partitions"
            frm_repf.Label9.Text = "Events"
            ' CheckBox1 and CheckBox2 change caption only, so their checked state and any handler
            ' logic stay the same.
            frm_repf.CheckBox1.Text = "Cyclical Report"
            frm_repf.CheckBox2.Text = "Excel Export"
            frm_repf.Button1.Text = "Accept"
        End If
    End Sub
    ''' <summary>
    ''' Frm_server gets its title, Exit item and five labels. Label5 is only renamed; this sub
    ''' neither reads nor stores a language choice.
    ''' </summary>
    Public Sub lgj_frm_server()
        If idioma = "English" Then
            Frm_server.Text = "Mysql Server Settings"
            Frm_server.SalirToolStripMenuItem.Text = "Exit"
            Frm_server.Label1.Text = "Server Name"
            Frm_server.Label2.Text = "User"
            Frm_server.Label3.Text = "Password"
            Frm_server.Label4.Text = "Port"
            Frm_server.Label5.Text = "Language"
        End If
    End Sub
    ''' <summary>
    ''' This sub and the next two give frm_sms, frm_sms_group and frm_sms_tag_gprs identical
    ''' captions, including four modem radio buttons.
    ''' </summary>
    Public Sub lgj_frm_sms()
        If idioma = "English" Then
            frm_sms.Text = "Management Text Messages"
            frm_sms.RadioButton1.Text = "Modem 1"
            frm_sms.RadioButton2.Text = "Modem 2"
            frm_sms.RadioButton3.Text = "Modem 3"
            frm_sms.RadioButton4.Text = "Modem 4"
            frm_sms.Button1.Text = "Save"
            frm_sms.Button2.Text = "Delete"
            ' Headers 0 to 2 of ListView1 and header 0 of ListView2 are set, so those lists need
            ' at least three columns and one column.
            frm_sms.ListView1.Columns(0).Text = "Id"
            frm_sms.ListView1.Columns(1).Text = "Number"
            frm_sms.ListView1.Columns(2).Text = "Reference"
            frm_sms.ListView2.Columns(0).Text = "Type"
            frm_sms.SalirToolStripMenuItem.Text = "Exit"

            frm_sms.Label3.Text = "SMS Number"
            frm_sms.Label4.Text = "Reference"
        End If
    End Sub
    ''' <summary>
    ''' Same captions as lgj_frm_sms, targeting frm_sms_group.
    ''' </summary>
    Public Sub lgj_frm_sms_group()
        If idioma = "English" Then
            frm_sms_group.Text = "Management Text Messages"
            frm_sms_group.RadioButton1.Text = "Modem 1"
            frm_sms_group.RadioButton2.Text = "Modem 2"
            frm_sms_group.RadioButton3.Text = "Modem 3"
            frm_sms_group.RadioButton4.Text = "Modem 4"
            frm_sms_group.Button1.Text = "Save"
            frm_sms_group.Button2.Text = "Delete"
            frm_sms_group.ListView1.Columns(0).Text = "Id"
            frm_sms_group.ListView1.Columns(1).Text = "Number"
            frm_sms_group.ListView1.Columns(2).Text = "Reference"
            frm_sms_group.ListView2.Columns(0).Text = "Type"
            frm_sms_group.SalirToolStripMenuItem.Text = "Exit"

            frm_sms_group.Label3.Text = "SMS Number"
            frm_sms_group.Label4.Text = "Reference"
        End If
    End Sub

    ''' <summary>
    ''' Same captions as lgj_frm_sms, targeting frm_sms_tag_gprs.
    ''' </summary>
    Public Sub lgj_frm_sms_tag_gprs()
        If idioma = "English" Then
            frm_sms_tag_gprs.Text = "Management Text Messages"
            frm_sms_tag_gprs.RadioButton1.Text = "Modem 1"
            frm_sms_tag_gprs.RadioButton2.Text = "Modem 2"
            frm_sms_tag_gprs.RadioButton3.Text = "Modem 3"
            frm_sms_tag_gprs.RadioButton4.Text = "Modem 4"
            frm_sms_tag_gprs.Button1.Text = "Save"
            frm_sms_tag_gprs.Button2.Text = "Delete"
            frm_sms_tag_gprs.ListView1.Columns(0).Text = "Id"
            frm_sms_tag_gprs.ListView1.Columns(1).Text = "Number"
            frm_sms_tag_gprs.ListView1.Columns(2).Text = "Reference"
            frm_sms_tag_gprs.ListView2.Columns(0).Text = "Type"
            frm_sms_tag_gprs.SalirToolStripMenuItem.Text = "Exit"

            frm_sms_tag_gprs.Label3.Text = "SMS Number"
            frm_sms_tag_gprs.Label4.Text = "Reference"
        End If
    End Sub
    ''' <summary>
    ''' frm_tabla check boxes 1, 3, 4 and 5 are set. Any other check box on the form keeps its
    ''' designer caption.
    ''' </summary>
    Public Sub lgj_frm_tabla()
        If idioma = "English" Then
            frm_tabla.Text = "Event Table"
            frm_tabla.SalirToolStripMenuItem.Text = "Exit"
            frm_tabla.CopiarTablaToolStripMenuItem.Text = "Copy Table"
            frm_tabla.Label1.Text = "Table"
            frm_tabla.Label2.Text = "Name"
            frm_tabla.Label3.Text = "Code"
            frm_tabla.Label4.Text = "Description"
            frm_tabla.Label5.Text = "Type"
            frm_tabla.Label6.Text = "Priority"
            frm_tabla.Label8.Text = "Process"
            frm_tabla.CheckBox1.Text = "None Process"
            frm_tabla.CheckBox3.Text = "Open"
            frm_tabla.CheckBox4.Text = "Close"
            frm_tabla.CheckBox5.Text = "Does Not Search Zone"
            frm_tabla.Button1.Text = "Save"
            frm_tabla.Button2.Text = "Delete"

        End If
    End Sub
    ''' <summary>
    ''' Frm_tecnicos list headers are set in an order that differs from the label order: Company is
    ''' header 2 and Mail is header 3.
    ''' </summary>
    Public Sub lgj_frm_tecnicos()
        If idioma = "English" Then
            Frm_tecnicos.Text = "Technical"
            Frm_tecnicos.SalirToolStripMenuItem.Text = "Exit"
            Frm_tecnicos.Label1.Text = "Name"
            Frm_tecnicos.Label2.Text = "Phone"
            Frm_tecnicos.Label3.Text = "Mail"
            Frm_tecnicos.Label4.Text = "Company"
            Frm_tecnicos.Button1.Text = "Save"
            Frm_tecnicos.Button2.Text = "Delete"

            ' Headers 0 to 4 are set, so ListView1 needs at least five columns.
            Frm_tecnicos.ListView1.Columns(0).Text = "Name"
            Frm_tecnicos.ListView1.Columns(1).Text = "Phone"
            Frm_tecnicos.ListView1.Columns(2).Text = "Company"
            Frm_tecnicos.ListView1.Columns(3).Text = "Mail"
            Frm_tecnicos.ListView1.Columns(4).Text = "Id"
        End If
    End Sub
    ''' <summary>
    ''' frm_usr gets its title, two menu items, nine labels and two buttons. No list headers are set
    ''' here.
    ''' </summary>
    Public Sub lgj_frm_usr()
        If idioma = "English" Then
            frm_usr.Text = "Users"
            frm_usr.SalirToolStripMenuItem.Text = "Exit"
            frm_usr.CopiarUsuariosToolStripMenuItem.Text = "Users Copy"
            frm_usr.Label4.Text = "Number"
            frm_usr.Label5.Text = "Name"
            frm_usr.Label6.Text = "Address"
            frm_usr.Label7.Text = "Phone 1"
            frm_usr.Label8.Text = "Title Phone 1"
            frm_usr.Label9.Text = "Phone 2"
            frm_usr.Label10.Text = "Title Phone 2"
            frm_usr.Label11.Text = "Keyword"
            frm_usr.Label12.Text = "Key"
            frm_usr.Button1.Text = "Save"
            frm_usr.Button2.Text = "Delete"
        End If

    End Sub
    ''' <summary>
    ''' frm_zonas gets its title, two menu items, two labels and two buttons. Its menu item shares
    ''' the name CopiarUsuariosToolStripMenuItem with frm_usr but is a separate control on a
    ''' different form.
    ''' </summary>
    Public Sub lgj_frm_zonas()
        If idioma = "English" Then

            frm_zonas.Text = "Zones"
            frm_zonas.SalirToolStripMenuItem.Text = "Exit"
            frm_zonas.CopiarUsuariosToolStripMenuItem.Text = "Zones Copy"
            frm_zonas.Label3.Text = "Zone"
            frm_zonas.Label4.Text = "Description"
            frm_zonas.Button1.Text = "Save"
            frm_zonas.Button2.Text = "Delete"

        End If
    End Sub
    ''' <summary>
    ''' Main monitor window: menus, status labels, list headers, filter buttons and one check box.
    ''' </summary>
    Public Sub lgj_frmmon()
        If idioma = "English" Then
            Frmmon.ArchivoToolStripMenuItem.Text = "File"
            Frmmon.CambioDeOperadorToolStripMenuItem.Text = "Change of Operator"
            Frmmon.SalirToolStripMenuItem.Text = "Exit"
            Frmmon.BitácoraToolStripMenuItem.Text = "Binnacle"
            Frmmon.BitácoraDeNovedadesToolStripMenuItem.Text = "Newness Binnacle"
            Frmmon.BastonesGPRSEBSToolStripMenuItem.Text = "GPRS SingleStick"
            Frmmon.PizarraDigitalToolStripMenuItem.Text = "Digital Board"
            Frmmon.AdministrarCuentasToolStripMenuItem.Text = "Account Manager"
            Frmmon.AdministradorDeClientesToolStripMenuItem.Text = "Clients Manager"
            Frmmon.DesactivarCuentasToolStripMenuItem.Text = "Deactivate Account"
            Frmmon.EstadoDeCuentasToolStripMenuItem.Text = "Statement of Accounts"
            Frmmon.UltimosHistoricosDeLasCuentasToolStripMenuItem.Text = "Last Historical Accounts"

            Frmmon.ConfiguraciónToolStripMenuItem.Text = "Configuration"
            Frmmon.TablasDeEventosToolStripMenuItem.Text = "Event Table"
            Frmmon.MiscelaneasToolStripMenuItem.Text = "Miscellaneous"

            Frmmon.ReportesToolStripMenuItem.Text = "Reports"
            Frmmon.MonitoreoDeAlarmasToolStripMenuItem.Text = "Alarm Monitoring"
            Frmmon.ReportesDeBitácoraToolStripMenuItem.Text = "Binnale Reports"
            Frmmon.BuscarUsuariosToolStripMenuItem.Text = "User Search"

            Frmmon.Label5.Text = "Date"
            Frmmon.Label6.Text = "Time"
            Frmmon.Label7.Text = "Opr:"
            Frmmon.Label8.Text = "Name"
            Frmmon.Label9.Text = "Pending Events"
            Frmmon.Label11.Text = "Active Stations"
            Frmmon.Button1.Text = "Mosaic View"

            ' Headers 1 to 4 and 6 to 8 are set, while columns 0 and 5 keep their designer
            ' headers. ListView1 must have at least nine columns, or Columns(8) throws after the
            ' earlier headers have already changed.
            Frmmon.ListView1.Columns(1).Text = "Time"
            Frmmon.ListView1.Columns(2).Text = "Account"
            Frmmon.ListView1.Columns(3).Text = "Client Name"
            Frmmon.ListView1.Columns(4).Text = "Partition"
            Frmmon.ListView1.Columns(6).Text = "Code"
            Frmmon.ListView1.Columns(7).Text = "Type"
            Frmmon.ListView1.Columns(8).Text = "Description"

            ' Button4 and Button5 both get the same "Filter" caption.
            Frmmon.Button4.Text = "Filter"
            Frmmon.Button5.Text = "Filter"
            Frmmon.Button6.Text = "Proccess all"
            Frmmon.Label22.Text = "Type"

            Frmmon.CheckBox1.Text = "Pending Include"
        End If

    End Sub


    ''' <summary>
    ''' The title literal ends with a space. This sub and the next two give frm_whats,
    ''' frm_whats_group and frm_whats_tag_gprs identical captions.
    ''' </summary>
    Public Sub lgj_frm_whats()
        If idioma = "English" Then
            frm_whats.Text = "Management Telegram Text Messages "
            frm_whats.Button1.Text = "Save"
            frm_whats.Button2.Text = "Delete"
            ' Headers 0 to 2 of ListView1 and header 0 of ListView2 are set, so those lists need
            ' at least three columns and one column.
            frm_whats.ListView1.Columns(0).Text = "Id"
            frm_whats.ListView1.Columns(1).Text = "Number"
            frm_whats.ListView1.Columns(2).Text = "Reference"
            frm_whats.ListView2.Columns(0).Text = "Type"
            frm_whats.SalirToolStripMenuItem.Text = "Exit"
            frm_whats.Label3.Text = "Telegram Number"
            frm_whats.Label4.Text = "Reference"
        End If
    End Sub

    ''' <summary>
    ''' Same captions as lgj_frm_whats, targeting frm_whats_group.
    ''' </summary>
    Public Sub lgj_frm_whats_group()
        If idioma = "English" Then
            frm_whats_group.Text = "Management Telegram Text Messages "
            frm_whats_group.Button1.Text = "Save"
            frm_whats_group.Button2.Text = "Delete"
            frm_whats_group.ListView1.Columns(0).Text = "Id"
            frm_whats_group.ListView1.Columns(1).Text = "Number"
            frm_whats_group.ListView1.Columns(2).Text = "Reference"
            frm_whats_group.ListView2.Columns(0).Text = "Type"
            frm_whats_group.SalirToolStripMenuItem.Text = "Exit"
            frm_whats_group.Label3.Text = "Telegram Number"
            frm_whats_group.Label4.Text = "Reference"
        End If
    End Sub

    ''' <summary>
    ''' Same captions as lgj_frm_whats, targeting frm_whats_tag_gprs.
    ''' </summary>
    Public Sub lgj_frm_whats_tag_gprs()
        If idioma = "English" Then
            frm_whats_tag_gprs.Text = "Management Telegram Text Messages "
            frm_whats_tag_gprs.Button1.Text = "Save"
            frm_whats_tag_gprs.Button2.Text = "Delete"
            frm_whats_tag_gprs.ListView1.Columns(0).Text = "Id"
            frm_whats_tag_gprs.ListView1.Columns(1).Text = "Number"
            frm_whats_tag_gprs.ListView1.Columns(2).Text = "Reference"
            frm_whats_tag_gprs.ListView2.Columns(0).Text = "Type"
            frm_whats_tag_gprs.SalirToolStripMenuItem.Text = "Exit"
            frm_whats_tag_gprs.Label3.Text = "Telegram Number"
            frm_whats_tag_gprs.Label4.Text = "Reference"
        End If
    End Sub

    ''' <summary>
    ''' Route assignment form. Its Designer title is English, so Spanish gets its own title.
    ''' </summary>
    Public Sub lgj_frm_aplica_rutas()
        ' Any idioma other than exactly "English", including an empty string, goes to Else. Only
        ' the title is rewritten there; the Exit item, GroupBox1 and the list headers keep their
        ' current text.
        If idioma = "English" Then
            frm_aplicar_rutas.Text = "Client Routes"
            frm_aplicar_rutas.SalirToolStripMenuItem.Text = "Exit"
            ' Headers 0 to 3 follow, so ListView1 needs at least four columns.
            frm_aplicar_rutas.GroupBox1.Text = "Device Id"
            frm_aplicar_rutas.ListView1.Columns(0).Text = "Account"
            frm_aplicar_rutas.ListView1.Columns(1).Text = "Account Name"
            frm_aplicar_rutas.ListView1.Columns(2).Text = "Part Number"
            frm_aplicar_rutas.ListView1.Columns(3).Text = "Partition Name"
        Else
            frm_aplicar_rutas.Text = "Aplicar Rutas"
        End If
    End Sub

    ''' <summary>
    ''' GPS phones form. The Designer holds some English captions, so Spanish sets those too.
    ''' </summary>
    Public Sub lgj_frm_dispositivos()
        ' Unlike most subs here, both branches write captions. In Spanish the Else branch resets
        ' five of them.
        If idioma = "English" Then
            Frm_dispositivos.Text = "GPS Phones"
            Frm_dispositivos.Label1.Text = "ID PHONE"
            Frm_dispositivos.Label2.Text = "NAME"
            Frm_dispositivos.Label3.Text = "PHONE NUMBER"
            Frm_dispositivos.Button1.Text = "Save"
            Frm_dispositivos.Button2.Text = "Delete"
            Frm_dispositivos.Button3.Text = "Routes"
            Frm_dispositivos.Button4.Text = "Assign"
            Frm_dispositivos.ListView1.Columns(1).Text = "ID PHONE"
            Frm_dispositivos.ListView1.Columns(2).Text = "PHONE NUMBER"
            Frm_dispositivos.ListView1.Columns(3).Text = "NAME"
            Frm_dispositivos.ListView1.Columns(4).Text = "ROUTE"
        Else
            Frm_dispositivos.Text = "Teléfonos GPS"
            Frm_dispositivos.Label1.Text = "ID TELÉFONO"
            Frm_dispositivos.Label3.Text = "NÚMERO DE TELÉFONO"
            Frm_dispositivos.ListView1.Columns(1).Text = "ID TELÉFONO"
            Frm_dispositivos.ListView1.Columns(2).Text = "NÚMERO DE TELÉFONO"
        End If
    End Sub

    ''' <summary>
    ''' Client devices form; ListView1 must have its 18 columns.
    ''' </summary>
    Public Sub lgj_frm_equip_gen()
        If idioma = "English" Then
            frm_equipos.Text = "Devices"
            frm_equipos.ArchivoToolStripMenuItem.Text = "File"
            frm_equipos.ReportesToolStripMenuItem.Text = "Reports"
            frm_equipos.SalirToolStripMenuItem.Text = "Exit"
            frm_equipos.Label1.Text = "Devices"
            frm_equipos.Label6.Text = "Client"
            frm_equipos.Button1.Text = "Devices"
            ' columnas holds 18 names in the left-to-right order of ListView1's columns. Position
            ' i in the array becomes the header of column i.
            Dim columnas() As String = {"Name", "Brand", "Serial", "Model", "Version", "IP Address", "Mask", "Gateway", "MAC", _
                                        "DNS", "Installation Date", "Asset Code", "User", "Password", "Location", "Details", "Status", "id"}
            ' i runs from 0 to columnas.Length - 1, which is 0 to 17. For example, i = 5 writes
            ' "IP Address" to column 5 and i = 17 writes "id" to the last one. A list with more
            ' columns leaves the extra headers untouched; one with fewer throws when i reaches its
            ' Count.
            For i As Integer = 0 To columnas.Length - 1
                frm_equipos.ListView1.Columns(i).Text = columnas(i)
            Next
        Else
            ' Only the title is set back in Spanish. The menus, labels, button and 18 headers keep
            ' the text they already had.
            frm_equipos.Text = "Equipos"
        End If
    End Sub

    ''' <summary>
    ''' Camera image list form.
    ''' </summary>
    Public Sub lgj_frm_img_list()
        ' For English the sub also sets the Exit item and four list headers, indexes 0 to 3, so
        ' ListView1 needs at least four columns.
        If idioma = "English" Then
            frm_cam_list.Text = "Images List"
            frm_cam_list.SalirToolStripMenuItem.Text = "Exit"
            frm_cam_list.GroupBox1.Text = "Image"
            frm_cam_list.ListView1.Columns(0).Text = "Date"
            frm_cam_list.ListView1.Columns(1).Text = "Time"
            frm_cam_list.ListView1.Columns(2).Text = "Location"
            frm_cam_list.ListView1.Columns(3).Text = "index"
        Else
            frm_cam_list.Text = "Lista de Imágenes"
            frm_cam_list.GroupBox1.Text = "Imagen"
        End If
    End Sub

    ''' <summary>
    ''' Maintenance report form: date range, client and options.
    ''' </summary>
    Public Sub lgj_frm_rep_mant()
        ' Unlike the neighbouring subs, this one has no Else branch. With any other idioma,
        ' frm_rep_mant keeps every caption it already has.
        If idioma = "English" Then
            frm_rep_mant.Text = "Maintenance Report"
            frm_rep_mant.Label1.Text = "Start Date"
            frm_rep_mant.Label2.Text = "End Date"
            frm_rep_mant.Label3.Text = "Client"
            frm_rep_mant.CheckBox1.Text = "Excel Export"
            ' CheckBox2 and CheckBox3 change caption only; their checked state is left as it was.
            frm_rep_mant.CheckBox2.Text = "Complete"
            frm_rep_mant.CheckBox3.Text = "History"
            frm_rep_mant.Button1.Text = "Accept"
            frm_rep_mant.SalirToolStripMenuItem.Text = "Exit"
        End If
    End Sub

    ''' <summary>
    ''' Device report form.
    ''' </summary>
    Public Sub lgj_frm_report_equ()
        ' In English this sets the title, two labels, a check box, a button and the Exit item.
        If idioma = "English" Then
            frm_report_eq.Text = "Device Reports"
            frm_report_eq.Label1.Text = "Device"
            frm_report_eq.Label3.Text = "Client"
            frm_report_eq.CheckBox1.Text = "Excel Export"
            frm_report_eq.Button1.Text = "Accept"
            frm_report_eq.SalirToolStripMenuItem.Text = "Exit"
        Else
            frm_report_eq.Text = "Reportes de Equipos"
        End If
    End Sub

    ''' <summary>
    ''' Device types form of a client.
    ''' </summary>
    Public Sub lgj_frm_system_equ()
        ' ListView1 needs at least two columns for the headers at indexes 0 and 1.
        If idioma = "English" Then
            Frm_system.Text = "System"
            Frm_system.ArchivoToolStripMenuItem.Text = "File"
            Frm_system.SalirToolStripMenuItem.Text = "Exit"
            Frm_system.Label1.Text = "Devices"
            Frm_system.Label3.Text = "Account"
            Frm_system.Label5.Text = "Client"
            Frm_system.Button1.Text = "Save"
            Frm_system.Button2.Text = "Delete"
            Frm_system.ListView1.Columns(0).Text = "Devices"
            Frm_system.ListView1.Columns(1).Text = "id"
        Else
            Frm_system.Text = "Sistema"
        End If
    End Sub

#End Region
End Class
