Public Class frmDataInput_Ptem

End Class
