Public Class frmChecker

End Class
