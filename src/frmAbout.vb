''' <summary>
''' Sets TextFileName and TextFilePath to About.txt under Database\Gensets and calls LoadTextFile on
''' load, then clears AboutFormOpen on close.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextFileName = "About.txt"
        TextFilePath = IO.Path.Combine("Database", "Gensets", TextFileName)
        LoadTextFile()
    End Sub

    Private Sub frmAbout_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        AboutFormOpen = False
    End Sub

End Class
