' Links the account shown in frm_client to groups through rows of grupos1, each pairing an
' id_grupo with a cuenta_mst. Load takes the account number from frm_client. It fills the combo
' from grupos, with two lists that follow the combo's item order, then lists the account's groups
' through a join of grupos and grupos1. Add checks for an existing pair before inserting it.
' Remove deletes the pair using the id kept in the chosen list row. Both then reload the list, so
' it always shows what grupos1 now holds.
Imports ADODB
''' <summary>
''' Groups of the account shown in frm_client. ComboBox1 lists every group (grupos) by name and
''' Label3 shows the chosen group's description; Add (Button1) puts the account in that group
''' (a grupos1 row) and Remove (Button2) takes it out of the group chosen in ListView1, which lists
''' the account's groups with the group id in column 2.
''' </summary>
Public Class Frm_grupo
    Dim lengua As New lenguaje
    ''' <summary>
    ''' Account number copied from frm_client.Label1 at Load; every grupos1 query and insert is
    ''' bound to it.
    ''' </summary>
    Dim cuenta_gr As String = ""

    ''' <summary>
    ''' Builds a text command on dbs with one adVarWChar input parameter per value, in the order of
    ''' the ? marks. Nothing becomes "", and the size is the text length but at least 1, so an empty
    ''' value still gets a size.
    ''' </summary>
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

    ''' <summary>
    ''' Id and description of each ComboBox1 item, at the same index.
    ''' </summary>
    Dim ids_grupo As New List(Of String)
    ''' <summary>
    ''' Must stay the same length and order as ComboBox1.Items, because ComboBox1.SelectedIndex is
    ''' used directly as an index into both lists.
    ''' </summary>
    Dim desc_grupo As New List(Of String)

    ''' <summary>
    ''' Fills the combo with every group by name.
    ''' </summary>
    Private Sub carga_grupos()
        Dim rst As New ADODB.Recordset
        Try
            ' The combo and both lists are cleared together so that a reload cannot leave their
            ' indexes out of step.
            ComboBox1.Items.Clear()
            ids_grupo.Clear()
            desc_grupo.Clear()
            ' Items are added in name order, and the id and description of each row are added at
            ' the same moment, which is what keeps index i of all three the same group.
            rst.Open("select * from grupos order by nombre asc", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            While Not rst.EOF
                ComboBox1.Items.Add(rst.Fields("nombre").Value.ToString)
                ids_grupo.Add(rst.Fields("id").Value.ToString)
                desc_grupo.Add(rst.Fields("descripcion").Value.ToString)
                rst.MoveNext()
            End While
            rst.Close()
        Catch ex As Exception
            If rst.State > 0 Then rst.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Lists the groups the account belongs to.
    ''' </summary>
    Private Sub actualiza_lv1()
        Dim rst As New ADODB.Recordset
        Try
            ListView1.Items.Clear()
            ' Only groups with a grupos1 row for this account come back, sorted by name like the
            ' combo; the id is fetched so it can be kept in the row.
            rst.Open(comando_sql("select grupos.id, grupos.nombre, grupos.descripcion from grupos, grupos1 where grupos.id = grupos1.id_grupo and grupos1.cuenta_mst = ? order by grupos.nombre asc", cuenta_gr), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            While Not rst.EOF
                With ListView1.Items.Add(rst.Fields("nombre").Value.ToString)
                    .SubItems.Add(rst.Fields("descripcion").Value.ToString)
                    ' The group id goes in SubItems(2), which Button2 reads to know which grupos1
                    ' pair to delete.
                    .SubItems.Add(rst.Fields("id").Value.ToString)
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

    Private Sub Frm_grupo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lengua.lgj_frm_grupo()
        ' Label1 and TextBox1 of frm_client are read here, so that form must already hold the
        ' account when this one loads.
        cuenta_gr = frm_client.Label1.Text
        Label1.Text = cuenta_gr
        Label2.Text = frm_client.TextBox1.Text
        Label3.Text = ""
        carga_grupos()
        actualiza_lv1()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.SelectedIndex >= 0 Then
            ' Safe to index only while desc_grupo matches the combo items; -1 (nothing chosen)
            ' clears the label instead.
            Label3.Text = desc_grupo(ComboBox1.SelectedIndex)
        Else
            Label3.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Puts the account in the chosen group unless it is already there.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim rst As New ADODB.Recordset
        Try
            ' SelectedIndex is -1 when nothing is chosen, including when text was typed without
            ' picking an item, so Add requires a real list choice.
            If ComboBox1.SelectedIndex < 0 Then
                If idioma = "English" Then
                    MsgBox("Choose a Group", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Elija un Grupo", MsgBoxStyle.Exclamation)
                End If
                Exit Sub
            End If
            Dim id As String = ids_grupo(ComboBox1.SelectedIndex)
            ' Looking for the exact pair first keeps an account from being added twice to the same
            ' group.
            rst.Open(comando_sql("select cuenta_mst from grupos1 where id_grupo = ? and cuenta_mst = ?", id, cuenta_gr), , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            If rst.EOF Then
                comando_sql("insert into grupos1 (id_grupo,cuenta_mst) values (?,?)", id, cuenta_gr).Execute()
            Else
                If idioma = "English" Then
                    MsgBox("The Account is Already in the Group", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("La Cuenta ya está en el Grupo", MsgBoxStyle.Exclamation)
                End If
            End If
            rst.Close()
            ' The list is reloaded in both branches, after the insert and after the duplicate
            ' message.
            actualiza_lv1()
        Catch ex As Exception
            If rst.State > 0 Then rst.Close()
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Takes the account out of the group chosen in the list.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            If ListView1.SelectedItems.Count = 0 Then
                If idioma = "English" Then
                    MsgBox("Choose a Group of the List", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("Elija un Grupo de la Lista", MsgBoxStyle.Exclamation)
                End If
                Exit Sub
            End If
            ' Only the first selected row is used. The delete matches both group id and account,
            ' so it removes this account's link and leaves the group and other members untouched.
            comando_sql("delete from grupos1 where id_grupo = ? and cuenta_mst = ?", ListView1.SelectedItems(0).SubItems(2).Text, cuenta_gr).Execute()
            actualiza_lv1()
        Catch ex As Exception
            MsgBox(ex.Message)
            Err.Clear()
        End Try
    End Sub

    Private Sub Frm_grupo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Close()
    End Sub
End Class
