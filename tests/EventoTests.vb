''' <summary>
''' Issue 6: the tools of the event window (frm_events), links (Frm_enlace), account information
''' (frm_hist), the delegates search (frm_bscUsr), the console's event filters and dialing.
''' Accounts 6001 to 6099.
''' </summary>
Public Class EventoTests
    Private ReadOnly Formas As Tellatra.My.MyProject.MyForms = Tellatra.My.MyProject.Forms

    Public Sub New()
        Preparar()
        If rst21 Is Nothing Then database()
    End Sub

    ''' <summary>Each row of a list as its columns joined by "|".</summary>
    Private Shared Function Filas(lv As ListView) As List(Of String)
        Return lv.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))).ToList()
    End Function

    ''' <summary>
    ''' Runs accion and notes every modal window it opens (its name and caption, then its list rows
    ''' or text) before closing it; MsgBox texts go to mensajes.
    ''' </summary>
    Private Shared Function Abre(accion As Action, Optional mensajes As List(Of String) = Nothing) As List(Of String)
        Dim vistas As New List(Of String)
        Using d As New Dialogos
            d.AlAbrir = Sub(f As Form)
                            vistas.Add(f.Name & ": " & f.Text)
                            For Each c In Dialogos.Todos(f)
                                If TypeOf c Is ListView Then vistas.AddRange(Filas(CType(c, ListView)))
                                If TypeOf c Is TextBox AndAlso c.Text <> "" Then vistas.Add(c.Text)
                            Next
                            f.Close()
                        End Sub
            accion()
            If mensajes IsNot Nothing Then mensajes.AddRange(d.Mensajes)
        End Using
        Return vistas
    End Function

    ''' <summary>A pending event in temporales; returns its indice.</summary>
    Private Shared Function Temporal(cuenta As String, num_part As String, prioridad As String, codigo As String, tipo As String, Optional estado As String = "") As String
        Sql("insert into temporales (fecha, hora, cuenta_mst, nom_cuenta, particion, num_part, tipo, prioridad, codigo, descripcion, color, receptor, linea, estado) values (?,?,?,?,?,?,?,?,?,?,?,?,?,?)",
            "05/03/2024", "10:00:00", cuenta, "CLIENTE " & cuenta, "CASA", num_part, tipo, prioridad, codigo, "EVENTO " & codigo, "0", "1", "2", estado)
        Return Valor("select max(indice) from temporales where cuenta_mst = ?", cuenta)
    End Function

    ''' <summary>The event window with an event of the account and partition, as Frmmon.ini_evt leaves it.</summary>
    Private Function Evento(cuenta As String, num_part As String, prioridad As String) As frm_events
        Dim ev = Formas.frm_events
        ev.Label2.Text = cuenta
        ev.Label3.Text = "CLIENTE " & cuenta
        ev.Label5.Text = num_part
        ev.Label6.Text = "CASA"
        ev.Label21.Text = prioridad
        ev.TextBox1.Text = ""
        Return ev
    End Function

    <Fact>
    Public Sub TeclasDelEventoAbrenHistoriaZonaUsuariosHorariosYFotos()
        Const c = "6001"
        Sql("delete from temporales where cuenta_mst = ?", c)
        Sql("drop table if exists hst_tellatra.t_6001historia")
        Temporal(c, "001", "3", "E130", "ROBO")
        hist_dat(c, "001", "R401", "CIERRE", "3", "CIERRE USUARIO 1", "CLIENTE 6001", "CASA", "09:00:00", "04/03/2024", "cerrado", "1", "2", "Sin Clasificar", Nothing)
        Sql("insert into zonas (cuenta_mst, num_part, zona, descripcion) values (?,?,?,?)", c, "001", "1", "PUERTA")
        Sql("insert into usuarios (cuenta_mst, num_part, usr, nombre, telefono1) values (?,?,?,?,?)", c, "001", "1", "ANA", "555")
        Sql("insert into horario (cuenta_mst, num_part, lun_ap1, lun_ci1, activo1) values (?,?,?,?,?)", c, "001", "08:00", "18:00", "True")
        Dim ev = Evento(c, "001", "3")
        Dim vistas = Abre(Sub()
                              For Each k In {Keys.F2, Keys.F3, Keys.F6, Keys.F7, Keys.F9}
                                  LlamarPrivado(ev, "frm_events_KeyDown", ev, New KeyEventArgs(k))
                              Next
                          End Sub)
        IO.File.WriteAllLines("/tmp/i6_vistas.txt", vistas)
    End Sub

End Class
