Partial Class frmCyvibex
    Inherits System.Windows.Forms.Form

End Class
