Public Class frmDataInput_Pwal

End Class
