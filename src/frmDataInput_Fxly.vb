Public Class frmDataInput_Fxly

End Class
