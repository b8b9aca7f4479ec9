''' <summary>
''' Plain window handed to Delegates_pop_up_cam.pop_up_cam_frm2.Container_pop_up.appendtext by the
''' camera pop-up code (Frmmon.abre_formulario); that code builds and shows its own player window
''' and uses this form only as its owner.
''' </summary>
Public Class Frm_pop_web2

End Class
