Partial Class Frmmon
    Inherits System.Windows.Forms.Form

End Class
