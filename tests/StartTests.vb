Imports TelvaRel.Module1

<Collection("Program")>
Public Class StartTests

    <Fact>
    Public Sub FirstStartWithoutLicenceShowsTheStartupWindow()
        ' No install date is set, so the startup window opens instead of the main window.
        FreshStart()
        Assert.True(Shown("frmNewStartup"))
        Assert.False(Shown("frmCyvibex"))
    End Sub

    <Fact>
    Public Sub ContinueTrialShowsTheFirstSheet()
        StartTrial()
        Assert.True(Shown("frmCyvibex"))
        Assert.False(Shown("frmNewStartup"))
        ' Continue trial on a new install lands on Flan1.
        Assert.Equal("Flan1", ActiveTab)
        Assert.StartsWith("6"" NB ", [Get](Function() Forms.frmCyvibex.Label1.Text))
    End Sub
End Class

<Collection("Program")>
Public Class LicenceTests

    <Fact>
    Public Sub ContinueIsRefusedPastThirtyDays()
        ' The install date is set 31 days back. The refusal text is caught by Ui's timer, which
        ' answers message boxes.
        FreshStart(installedDaysAgo:=31)
        Run(Sub() Forms.frmNewStartup.Button1.PerformClick())
        Assert.Contains(Messages, Function(m) m.Contains("trial period has expired"))
        Assert.False(Shown("frmCyvibex"))
        Assert.True(Shown("frmNewStartup"))
    End Sub

    <Fact>
    Public Sub RegisterWithEntriesThatDoNotMatchIsRefused()
        FreshStart()
        ' Namee is read before registering so the test can show that a refused registration leaves
        ' it unchanged.
        Dim stored = Namee
        Run(Sub() Forms.frmNewStartup.Button2.PerformClick())
        Assert.True(Shown("frmRegister"))
        Run(Sub()
                Forms.frmRegister.TextBox1.Text = "A Engineer"
                ' The second entry is left empty so the three entries cannot match.
                Forms.frmRegister.TextBox2.Text = ""
                Forms.frmRegister.TextBox3.Text = "123-45678"
                Forms.frmRegister.Button1.PerformClick()
            End Sub)
        Assert.Contains(Messages, Function(m) m.StartsWith("Please make sure that all three entries match"))
        Assert.Equal(stored, Namee)
        Assert.False(Shown("frmCyvibex"))
    End Sub

    <Fact>
    Public Sub NetworkLicenceThatFailsIsClearedAndTheStartFallsBack()
        Dim licence = IO.Path.GetTempFileName()
        ' The licence file holds three lines in the same shape as the register entries.
        IO.File.WriteAllLines(licence, {"Someone", "Somewhere", "000-00000"})
        FreshStart()
        ' Button3 opens frmNetLicPath, where the licence path is typed.
        Run(Sub() Forms.frmNewStartup.Button3.PerformClick())
        Run(Sub()
                Forms.frmNetLicPath.TextBox1.Text = licence
                Forms.frmNetLicPath.Button1.PerformClick()
            End Sub)
        Assert.Contains(Messages, Function(m) m.StartsWith("The network license has become curupt"))
        ' After the failure, the saved path file in the user folder is left empty apart from
        ' whitespace.
        Assert.Equal("", IO.File.ReadAllText(IO.Path.Combine(UserFolder, "NetLicPath.set")).Trim())
        Assert.True(Shown("frmNewStartup"))
        Assert.False(Shown("frmCyvibex"))
    End Sub
End Class
