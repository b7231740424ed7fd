Partial Class Frm_adjust
    Inherits System.Windows.Forms.Form

End Class
