''' <summary>
''' Finds a running program by the name Windows gives its process (the file name without ".exe"),
''' as the GPS tracker watchdog (Frmmon.sms_msj) and cerrar_app do. Under Mono a managed .exe runs
''' inside the runtime's own process, whose name is "mono" or "mono-sgen"; there the program's .exe
''' shows only among the modules of that process.
''' </summary>
Friend Module procesos_gps

    ''' <summary>
    ''' True when p is the program nombre. A process that ended meanwhile or can't be read is not.
    ''' </summary>
    Friend Function es_proceso(ByVal p As Process, ByVal nombre As String) As Boolean
        Try
            If p.ProcessName = nombre Then Return True
            If Type.GetType("Mono.Runtime") Is Nothing OrElse Not p.ProcessName.StartsWith("mono") Then Return False
            For Each m As ProcessModule In p.Modules
                If String.Compare(m.ModuleName, nombre & ".exe", True) = 0 Then Return True
            Next
        Catch ex As Exception
            Err.Clear()
        End Try
        Return False
    End Function

End Module
