' Turns a click on the form's context menu into a dialog for the account in the focused row of
' ListView1. The handler rebuilds the menu captions in the active language, matches the clicked
' item's text against them, and most branches first look up the row in the particiones table
' through the shared dbs connection. Column 2 of the focused row supplies the account and column 5
' the partition number. One ADODB recordset serves whichever branch runs, and that branch closes
' it before the menu is closed.
Imports System.DateTime
Imports System.Data.OleDb
Imports System.Math
Imports ADODB
Partial Public Class Frmmon
    Inherits System.Windows.Forms.Form

    Private Sub ContextMenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStrip1.ItemClicked
        ' Each querying branch opens and closes this recordset itself, so it never stays open
        ' across branches.
        Dim matrix As New Recordset
        Dim mi1, mi2, mi3, mi4, mi5, mi6, mi7, mi8, mi9, mi10 As String

        ' These captions must equal the menu item texts exactly. Any value of idioma other than
        ' "English" selects the Spanish set, and a click whose text matches neither set does
        ' nothing except close the menu.
        If idioma = "English" Then

            mi1 = "Add Account"
            mi2 = "History"
            mi3 = "Modify Account"
            mi4 = "Users"
            mi5 = "Zoning"
            mi6 = "Photos"
            mi7 = "Schedules"
            mi8 = "Reminders"
            mi9 = "IP Cameras"
            mi10 = "State Partitioned"

        Else

            mi1 = "Agregar Cuenta"
            mi2 = "Historia"
            mi3 = "Modificar Cuenta"
            mi4 = "Usuarios"
            mi5 = "Zonificación"
            mi6 = "Fotos"
            mi7 = "Horarios"
            mi8 = "Recordatorios"
            mi9 = "Cámaras IP"
            mi10 = "Estado de Particiones"

        End If

        ' Matching is by caption text, so the order of the cases below does not matter. Every
        ' branch reads ListView1.FocusedItem, so a row must have focus when the menu is used.
        Select Case e.ClickedItem.Text

            Case mi1
                ' Only the account from column 2 is passed; no lookup is done first.
                frm_opclient.crear_cli(ListView1.FocusedItem.SubItems(2).Text)
            Case mi2
                ' Doubling single quotes keeps each value inside its SQL literal, for example
                ' O'Neil becomes O''Neil. The row must match both account and partition.
                matrix.Open("select cuenta_mst,num_part,nom_cuenta,particion from particiones where cuenta_mst = '" & Replace(ListView1.FocusedItem.SubItems(2).Text, "'", "''") & "' and num_part = '" & Replace(ListView1.FocusedItem.SubItems(5).Text, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                ' Unlike the other branches, History still opens when no partition row exists,
                ' passing "NO ENCONTRADO" in place of the account name and partition.
                If matrix.EOF Then
                    frm_dat_ev.historia(ListView1.FocusedItem.SubItems(2).Text, ListView1.FocusedItem.SubItems(5).Text, "NO ENCONTRADO", "NO ENCONTRADO")
                    frm_dat_ev.ShowDialog()
                Else
                    frm_dat_ev.historia(ListView1.FocusedItem.SubItems(2).Text, ListView1.FocusedItem.SubItems(5).Text, matrix.Fields("nom_cuenta").Value.ToString(), matrix.Fields("particion").Value.ToString)
                    frm_dat_ev.ShowDialog()
                End If
                matrix.Close()
            Case mi3
                If frm_opclient.modif_cli(ListView1.FocusedItem.SubItems(2).Text) = True Then


                End If

            Case mi4
                ' The dialog opens only when the account and partition pair exists; otherwise the
                ' click has no visible effect.
                matrix.Open("select cuenta_mst,num_part,nom_cuenta,particion from particiones where cuenta_mst = '" & Replace(ListView1.FocusedItem.SubItems(2).Text, "'", "''") & "' and num_part = '" & Replace(ListView1.FocusedItem.SubItems(5).Text, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                If matrix.EOF = False Then
                    frm_dat_ev.usuarios(ListView1.FocusedItem.SubItems(2).Text, ListView1.FocusedItem.SubItems(5).Text, matrix.Fields("nom_cuenta").Value.ToString(), matrix.Fields("particion").Value.ToString, 0)
                    frm_dat_ev.ShowDialog()
                End If
                matrix.Close()
            Case mi5
                ' As with Users, the zoning dialog is shown only when the partition row is found.
                matrix.Open("select cuenta_mst,num_part,nom_cuenta,particion from particiones where cuenta_mst = '" & Replace(ListView1.FocusedItem.SubItems(2).Text, "'", "''") & "' and num_part = '" & Replace(ListView1.FocusedItem.SubItems(5).Text, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                If matrix.EOF = False Then

                    frm_dat_ev.zonas(ListView1.FocusedItem.SubItems(2).Text, ListView1.FocusedItem.SubItems(5).Text, matrix.Fields("nom_cuenta").Value.ToString(), matrix.Fields("particion").Value.ToString)
                    frm_dat_ev.ShowDialog()
                End If
                matrix.Close()
            Case mi7

                ' Schedules follows the same lookup, and nothing is shown when no row is found.
                matrix.Open("select cuenta_mst,num_part,nom_cuenta,particion from particiones where cuenta_mst = '" & Replace(ListView1.FocusedItem.SubItems(2).Text, "'", "''") & "' and num_part = '" & Replace(ListView1.FocusedItem.SubItems(5).Text, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                If matrix.EOF = False Then
                    frm_dat_ev.horario(ListView1.FocusedItem.SubItems(2).Text, ListView1.FocusedItem.SubItems(5).Text, matrix.Fields("nom_cuenta").Value.ToString(), matrix.Fields("particion").Value.ToString)
                    frm_dat_ev.ShowDialog()
                End If
                matrix.Close()
            Case mi6
                ' This lookup filters on the account alone, so any partition of the account is
                ' enough. The photo loader receives column 3 instead of the partition in column 5.
                matrix.Open("select cuenta_mst from particiones where cuenta_mst = '" & Replace(ListView1.FocusedItem.SubItems(2).Text, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                If matrix.EOF = False Then
                    frm_img.carga_img(ListView1.FocusedItem.SubItems(2).Text, ListView1.FocusedItem.SubItems(3).Text)
                    frm_img.ShowDialog()

                End If
                matrix.Close()
            Case mi8
                matrix.Open("select cuenta_mst,num_part,nom_cuenta,particion from particiones where cuenta_mst = '" & Replace(ListView1.FocusedItem.SubItems(2).Text, "'", "''") & "' and num_part = '" & Replace(ListView1.FocusedItem.SubItems(5).Text, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                If matrix.EOF = False Then
                    ' Although the query returns name and partition, only the account and
                    ' partition from the list are passed here.
                    frm_dat_ev.recordatorios(ListView1.FocusedItem.SubItems(2).Text, ListView1.FocusedItem.SubItems(5).Text)

                    frm_dat_ev.ShowDialog()
                End If
                matrix.Close()
            Case mi9
                ' This branch never calls ShowDialog here, unlike the others.
                matrix.Open("select cuenta_mst,num_part,nom_cuenta,particion from particiones where cuenta_mst = '" & Replace(ListView1.FocusedItem.SubItems(2).Text, "'", "''") & "' and num_part = '" & Replace(ListView1.FocusedItem.SubItems(5).Text, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                If matrix.EOF = False Then
                    ' carga_IP shows the list itself (modally) when status is False.
                    Frm_lst_IP.carga_IP(ListView1.FocusedItem.SubItems(2).Text, matrix.Fields("nom_cuenta").Value.ToString(), Boolean.Parse("False"))
                End If
                matrix.Close()
            Case mi10
                ' The partition-state dialog gets the stored account name and partition along with
                ' the list values.
                matrix.Open("select cuenta_mst,num_part,nom_cuenta,particion from particiones where cuenta_mst = '" & Replace(ListView1.FocusedItem.SubItems(2).Text, "'", "''") & "' and num_part = '" & Replace(ListView1.FocusedItem.SubItems(5).Text, "'", "''") & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                If matrix.EOF = False Then

                    frm_dat_ev.est_part(ListView1.FocusedItem.SubItems(2).Text, ListView1.FocusedItem.SubItems(5).Text, matrix.Fields("nom_cuenta").Value.ToString(), matrix.Fields("particion").Value.ToString)
                    frm_dat_ev.ShowDialog()
                End If
                matrix.Close()

        End Select

        ' ShowDialog blocks until the chosen dialog closes, so the menu is closed only after the
        ' user has finished with it.
        Me.ContextMenuStrip1.Close()
        ' This releases the reference to the recordset, which was already closed by whichever
        ' branch opened it.
        matrix = Nothing
    End Sub
End Class
