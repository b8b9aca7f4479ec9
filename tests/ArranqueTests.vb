''' <summary>
''' The program's own connection and history plumbing against the MariaDB of scripts/db.sh.
''' </summary>
Public Class ArranqueTests

    Public Sub New()
        Preparar()
    End Sub

    <Fact>
    Public Sub CargaDbYDatabaseAbrenTellatraConLaFilaDelServidor()
        Dim cn As New ADODB.Connection
        Assert.True(carga_db(cn, "tellatra"))
        cn.Close()
        Assert.False(carga_db(New ADODB.Connection, "no_existe"))
        If rst_est.State > 0 Then rst_est.Close()
        database()
        Assert.Equal(1, CInt(rst23.State))
        Assert.Equal("apertura", Valor("select table_name from information_schema.tables where table_schema = ? and table_name = ?", "tellatra", "apertura"))
    End Sub

    <Fact>
    Public Sub HistAudEscribeSuFilaDeAuditoria()
        Dim marca = "aud " & Guid.NewGuid().ToString("N")
        hist_aud("12 34", "001", "MODIFICACION", marca, "comentario", "PRUEBA")
        Assert.Equal("1234", Valor("select cuenta_mst from aud_tellatra.historia where descripcion = ?", marca))
    End Sub

End Class
