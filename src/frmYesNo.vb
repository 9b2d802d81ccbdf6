''' <summary>
''' Shows frmYesNoTitle and frmYesNoText, which must be set before it loads, and Button1 only closes
''' it.
''' </summary>
Public Class frmYesNo

    Private Sub frmYesNo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = frmYesNoTitle
        Label1.Text = frmYesNoText
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
