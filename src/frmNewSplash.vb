Public Class frmNewSplash

    Private Sub frmNewSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AppName = "Cyvibex-Pro"
        VersionNumber = "12.1"
        ShortVersionNumber = "12.1"
        Label1.Text = AppName & " " & VersionNumber
    End Sub

    Private Sub frmNewSplash_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Refresh()
        ' GetAppPath comes first: its ChDir is what every relative Database path rests on, and
        ' the My Documents folder must exist before the licence checks read and write there.
        GetAppPath()
        MyDocsCreatFolder()
        GetUserName()
        CheckIsOnline()
        GetComputerName()
        GetOS()
        DesigNewDayStatus()
        Main()
        Me.Close()
    End Sub

End Class
