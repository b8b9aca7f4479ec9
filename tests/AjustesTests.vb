''' <summary>
''' Issue 7: miscellaneous settings, an account's groups, panel data, photos, reminders, disabling
''' accounts, the external application of a number and polling, each opened as the program opens
''' it. Accounts 7001 to 7099, station 77.
''' </summary>
Public Class AjustesTests
    Private ReadOnly Formas As Tellatra.My.MyProject.MyForms = Tellatra.My.MyProject.Forms

    Public Sub New()
        Preparar()
        If rst19 Is Nothing Then database()
    End Sub

    ''' <summary>The account that frm_client shows, as the account manager leaves it.</summary>
    Private Sub Cliente(cuenta As String, nombre As String)
        Formas.frm_client.Label1.Text = cuenta
        Formas.frm_client.TextBox1.Text = nombre
    End Sub

    ' ---- job 1: miscellaneous settings ----

    <Fact>
    Public Sub MiscelaneasGuardaCiudadGrupoYTipo()
        Sql("delete from ciudad where nombre = ?", "CIUDAD 7001")
        Sql("delete from grupos where nombre = ?", "GRUPO 7001")
        Sql("delete from tipos where nombre = ?", "TIPO 7001")
        Using d As New Dialogos
            d.AlAbrir = Sub(f)
                            Dim m = DirectCast(f, frm_misc)
                            m.Button1.PerformClick()
                            m.TextBox1.Text = "CIUDAD 7001"
                            m.TextBox2.Text = "101"
                            m.TextBox5.Text = "102"
                            m.TextBox8.Text = "103"
                            m.Button2.PerformClick()
                            m.TabControl1.SelectedIndex = 1
                            m.Button6.PerformClick()
                            m.TextBox11.Text = "GRUPO 7001"
                            m.TextBox12.Text = "DESCRIPCION 7001"
                            m.Button7.PerformClick()
                            m.TabControl1.SelectedIndex = 2
                            m.Button11.PerformClick()
                            m.TextBox13.Text = "TIPO 7001"
                            m.Button12.PerformClick()
                            m.Close()
                        End Sub
            Formas.Frmmon.MiscelaneasToolStripMenuItem.PerformClick()
            Assert.Empty(d.Mensajes)
        End Using
        Assert.Equal("101|102|103", Valor("select concat(telef_pol1,'|',telef_bomb1,'|',telef_hosp1) from ciudad where nombre = ?", "CIUDAD 7001"))
        Assert.Equal("DESCRIPCION 7001", Valor("select descripcion from grupos where nombre = ?", "GRUPO 7001"))
        Assert.Equal("TIPO 7001", Valor("select nombre from tipos where nombre = ?", "TIPO 7001"))
    End Sub

End Class
