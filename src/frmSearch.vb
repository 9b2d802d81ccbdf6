Public Class frmSearch

End Class
