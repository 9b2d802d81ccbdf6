Public Class frmYesNo

End Class
