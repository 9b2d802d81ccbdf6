Public Class frmNewSplash

End Class
