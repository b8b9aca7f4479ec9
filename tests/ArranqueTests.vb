''' <summary>
''' The program's own connection and history plumbing against the MariaDB of scripts/db.sh.
''' </summary>
Public Class ArranqueTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for every test method, so Preparar runs once before
    ''' each test.
    ''' </summary>
    Public Sub New()
        Preparar()
    End Sub

    <Fact>
    Public Sub CargaDbYDatabaseAbrenTellatraConLaFilaDelServidor()
        Dim cn As New ADODB.Connection
        Assert.True(carga_db(cn, "tellatra"))
        cn.Close()
        ' A database name that does not exist makes carga_db return False instead of throwing.
        Assert.False(carga_db(New ADODB.Connection, "no_existe"))
        If rst_est.State > 0 Then rst_est.Close()
        database()
        ' In ADO a State of 1 is adStateOpen, so database() has left rst23 open.
        Assert.Equal(1, CInt(rst23.State))
        Assert.Equal("apertura", Valor("select table_name from information_schema.tables where table_schema = ? and table_name = ?", "tellatra", "apertura"))
    End Sub

    <Fact>
    Public Sub HistAudEscribeSuFilaDeAuditoria()
        Dim marca = "aud " & Guid.NewGuid().ToString("N")
        hist_aud("12 34", "001", "MODIFICACION", marca, "comentario", "PRUEBA")
        Assert.Equal("1234", Valor("select cuenta_mst from aud_tellatra.historia where descripcion = ?", marca))
        ' With no server answering, the audit gives up after one more try and returns.
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "arranque_" & Guid.NewGuid().ToString("N"))
        Dim antes = Environ("appdata")
        IO.Directory.CreateDirectory(IO.Path.Combine(carpeta, "tellatra"))
        Try
            ' With appdata pointing at the temp folder, base_dat reads the serv_com row written
            ' below, which names port 1, where no server answers.
            Environment.SetEnvironmentVariable("appdata", carpeta)
            Dim cn = ArchivoDelServidor(carpeta & "\tellatra")
            cn.Execute("insert into serv_com (campo_srv, campo_usr, campo_psw, campo_port) values ('127.0.0.1', 'tellatra', 'tellatra', '1')")
            cn.Close()
            LlamarPrivado(New frmpass, "base_dat")
            base_ver.Close()
            ' Wait returns False once 30 seconds pass, so a hist_aud that keeps retrying fails the
            ' assertion instead of hanging the run.
            Assert.True(Threading.Tasks.Task.Run(Sub() hist_aud("1234", "001", "MODIFICACION", marca, "", "PRUEBA")).Wait(30000))
        Finally
            ' The real appdata comes back before base_dat runs again, so later tests connect to
            ' the working server.
            Environment.SetEnvironmentVariable("appdata", antes)
            LlamarPrivado(New frmpass, "base_dat")
            base_datver()
            IO.Directory.Delete(carpeta, True)
        End Try
    End Sub

End Class
