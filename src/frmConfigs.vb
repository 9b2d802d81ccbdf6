Public Class frmConfigs

End Class
