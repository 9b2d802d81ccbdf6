''' <summary>
''' Centres itself over frmNewStartup and edits NetLicPath. Button1 saves the trimmed text, closes
''' the form and calls Main, and any close shows frmNewStartup again.
''' </summary>
Public Class frmNetLicPath

    Private Sub frmNetLicPath_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        frmNewStartup.Show()
    End Sub

    Private Sub frmNetLicPath_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Top and Left are Integers, so they take the rounded result of these Double sums.
        Me.Top = frmNewStartup.Top + (frmNewStartup.Height / 2) - (Me.Height / 2)
        Me.Left = frmNewStartup.Left + (frmNewStartup.Width / 2) - (Me.Width / 2)
        TextBox1.Text = NetLicPath
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        NetLicPath = Trim(TextBox1.Text)
        SaveNetlicPath()
        ' Close raises FormClosing, so frmNewStartup is shown before Main runs.
        Me.Close()
        Main()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
