' Stand-in for the program's registration (licence) check, whose code is not among these files.
' It never finds a registration: the program stops at frmpass_Load, as on an unregistered machine.
' No key, file, setting or date makes it pass.
Public Class Procesos

    Public Shared Function VerificaRegistro() As Boolean
        Return False
    End Function

End Class
