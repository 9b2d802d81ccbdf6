Public Class frmNetLicPath

End Class
