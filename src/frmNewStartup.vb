''' <summary>
''' Startup screen that shows the trial days left from DaysInstalled and passes control on. Button1
''' runs CheckTrialExpiered, and Button2 and Button3 hide this form behind frmRegister or
''' frmNetLicPath. Button4 ends the program.
''' </summary>
Public Class frmNewStartup

    Private Sub frmNewStartup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' DaysInstalled was counted by CheckTrialPeriod in Main.
        If DaysInstalled > 30 Then
            Label1.Text = "The 30 day trial period has expired. Please register " & AppName & "."
        Else
            ' Day 12 shows 18 of 30 left, and day 30 still takes this branch and shows 0.
            Label1.Text = "Trial version: " & (30 - DaysInstalled) & " of 30 days left."
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        CheckTrialExpiered()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        frmRegister.Show()
        Me.Hide()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        frmNetLicPath.Show()
        Me.Hide()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        End
    End Sub

End Class
