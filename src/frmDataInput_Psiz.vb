Public Class frmDataInput_Psiz

End Class
