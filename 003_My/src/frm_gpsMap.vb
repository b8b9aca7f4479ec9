''' <summary>
''' Declares the frm_gpsMap form class, with an empty body here.
''' </summary>
Public Class frm_gpsMap

End Class
