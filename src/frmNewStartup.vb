Public Class frmNewStartup

End Class
