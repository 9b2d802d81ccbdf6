Imports TelvaRel.Module1

''' <summary>
''' Putting the class in the "Program" collection makes xUnit run these tests one after another with
''' any other class in that collection, never in parallel.
''' </summary>
<Collection("Program")>
Public Class WindowTests

    <Fact>
    Public Sub AboutShowsTheTextAndOpensAgainAfterClosing()
        StartTrial()
        Run(Sub() Forms.frmCyvibex.AboutToolStripMenuItem.PerformClick())
        ' Only the start of the text is checked, so anything after "Cyvibex-Pro 12.1" may change
        ' freely.
        Assert.StartsWith("Cyvibex-Pro 12.1", [Get](Function() Forms.frmAbout.TextBox1.Text))
        Run(Sub() Forms.frmAbout.Close())
        ' Clicking the menu again after Close checks that the About window can come back; Shown
        ' looks the window up by form name.
        Run(Sub() Forms.frmCyvibex.AboutToolStripMenuItem.PerformClick())
        Assert.True(Shown("frmAbout"))
    End Sub

    <Fact>
    Public Sub TheBaseEditionShowsTheUpsellBoxWithItsTitleAndText()
        StartTrial()
        Run(Sub()
                ' AppName is switched to the base edition only around the tab click and restored
                ' within the same lambda, so later steps see "Cyvibex-Pro" again.
                AppName = "Cyvibex"
                Forms.frmCyvibex.FlangeTab2.PerformClick()
                AppName = "Cyvibex-Pro"
            End Sub)
        Assert.Equal("ASME B16.47 Series A Flanges", [Get](Function() Forms.frmYesNo.Text))
        Assert.Equal("For ASME B16.47 Series A Flanges, Please use Cyvibex-Plus.", [Get](Function() Forms.frmYesNo.Label1.Text))
        ' The refused tab must not become active: the sheet stays on "Flan1".
        Assert.Equal("Flan1", ActiveTab)
        Run(Sub() Forms.frmYesNo.Button1.PerformClick())
        Assert.False(Shown("frmYesNo"))
    End Sub

    <Fact>
    Public Sub SupportOfflineSaysSo()
        StartTrial()
        Run(Sub() Forms.frmCyvibex.ToolStripButton18.PerformClick())
        Assert.Contains("Not online: Support not available", Messages)
    End Sub

    <Fact>
    Public Sub ClosingTheMainWindowSavesItsPlaceForTheNextStart()
        StartTrial()
        Run(Sub()
                ' The window is moved before its bounds are read, so the saved values include Top
                ' 40 and Left 60.
                Forms.frmCyvibex.Top = 40
                Forms.frmCyvibex.Left = 60
            End Sub)
        Dim bounds = [Get](Function() Forms.frmCyvibex.Bounds)
        Run(Sub() Forms.frmCyvibex.Close())
        ' The file must hold exactly four lines in this order: Top, Left, Width, Height, each an
        ' integer written with CStr.
        Assert.Equal({bounds.Top, bounds.Left, bounds.Width, bounds.Height}.Select(Function(n) CStr(n)),
                     IO.File.ReadAllLines(IO.Path.Combine(UserFolder, "SizeAndLocation.set")))
        Restart()
        ' After the restart, the startup form's Button1 brings the main window back, and it must
        ' sit at the saved location.
        Run(Sub() Forms.frmNewStartup.Button1.PerformClick())
        Assert.Equal(bounds.Location, [Get](Function() Forms.frmCyvibex.Location))
    End Sub

    <Fact>
    Public Sub UnitsChangeRedrawsTheSheetInInchesAndLasts()
        StartTrial()
        Run(Sub() Forms.frmCyvibex.ToolStripButton9.PerformClick())
        Assert.Equal("Dimension and Weight Units = Millimeter/Kilogram System", [Get](Function() Forms.frmConfigs.Label4.Text))
        Run(Sub() Forms.frmConfigs.ComboBox1.SelectedItem = "Imperial")
        Assert.Equal("Dimension and Weight Units = Inch/Pound System", [Get](Function() Forms.frmConfigs.Label4.Text))
        ' Choosing "Imperial" also switches DataBaseName1 and redraws the sheet in pounds at once,
        ' before the settings window closes.
        Assert.Equal("FLG_Imperial_300", DataBaseName1)
        Assert.Contains(" lb", [Get](Function() Forms.frmCyvibex.Label2.Text))
        Run(Sub() Forms.frmConfigs.Close())
        Assert.False([Get](Function() SettingsFormOpen))
        ' Configs.set keeps the unit system on its first line.
        Assert.Equal("Imperial", IO.File.ReadAllLines(IO.Path.Combine(UserFolder, "Configs.set"))(0))
        ' Changing tabs redraws the sheet, and the units must still be pounds.
        Run(Sub() Forms.frmCyvibex.FlangeTab1.PerformClick())
        Assert.Contains(" lb", [Get](Function() Forms.frmCyvibex.Label2.Text))
    End Sub

    <Fact>
    Public Sub QuickPrintSendsThePageOfTheNarrowedSheetToThePrinter()
        StartTrial()
        ' The PDF printer writes into PDF/ in the home the system gives the job's owner.
        Dim pdfs = IO.File.ReadAllLines("/etc/passwd").Select(Function(l) l.Split(":"c)).First(Function(f) f(0) = Environment.UserName)(5) & "/PDF"
        Dim before = If(IO.Directory.Exists(pdfs), IO.Directory.GetFiles(pdfs).Length, 0)
        Dim width = [Get](Function() Forms.frmCyvibex.Width)
        ' The border is the outer width minus the client width, e.g. 666 − 650 = 16.
        Dim border = width - [Get](Function() Forms.frmCyvibex.ClientSize.Width)
        Run(Sub()
                ' Started before the click, this timer ticks every 200 ms while a dialog opened by
                ' the click is up. It clicks the AcceptButton of the first visible other window,
                ' and stops first so it answers only once.
                Dim answer As New Windows.Forms.Timer With {.Interval = 200}
                AddHandler answer.Tick, Sub()
                                            For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                                If f.Visible AndAlso f.AcceptButton IsNot Nothing AndAlso f.Name <> "frmCyvibex" Then answer.Stop() : f.AcceptButton.PerformClick()
                                            Next
                                        End Sub
                answer.Start()
                Forms.frmCyvibex.ToolStripButton17.PerformClick()
            End Sub)
        Assert.Equal(width, [Get](Function() Forms.frmCyvibex.Width))
        Assert.True([Get](Function() Forms.frmCyvibex.MenuStrip1.Visible))
        Dim page = ""
        ' Polls for up to 100 × 200 ms = 20 s, reading the newest file. It stops only once "%%EOF"
        ' appears, since the file may still be growing.
        For wait = 1 To 100
            Threading.Thread.Sleep(200)
            If Not IO.Directory.Exists(pdfs) OrElse IO.Directory.GetFiles(pdfs).Length = before Then Continue For
            page = IO.File.ReadAllText(IO.Directory.GetFiles(pdfs).OrderBy(Function(p) IO.File.GetLastWriteTime(p)).Last(), Text.Encoding.ASCII)
            If page.Contains("%%EOF") Then Exit For
        Next
        Assert.Equal(before + 1, IO.Directory.GetFiles(pdfs).Length)
        ' With a border of 16 the page must contain "/Width 634".
        Assert.Contains("/Width " & (650 - border), page)
    End Sub

    <Fact>
    Public Sub TheLowerStripKeepsItsButtonsInsideTheWindowAndApart()
        StartTrial()
        Dim check = Sub()
                        Dim f = Forms.frmCyvibex
                        Assert.False(f.Combo1.Bounds.IntersectsWith(f.Btn1.Bounds))
                        Assert.True(f.StatusStrip_Tab_Label.Visible)
                        ' The label's centre is found with integer division: edges 100 and 141
                        ' give 120, which must lie within Btn1's span.
                        Assert.InRange((f.StatusStrip_Btn1_Label.Bounds.Left + f.StatusStrip_Btn1_Label.Bounds.Right) \ 2, f.Btn1.Bounds.Left, f.Btn1.Bounds.Right)
                        For Each b In {f.ToolStripButton15, f.ToolStripButton17, f.ToolStripButton9, f.ToolStripButton18}
                            Assert.InRange(b.Bounds.Right, 1, f.ClientSize.Width)
                        Next
                    End Sub
        ' The same layout check runs at start, after FittingTab2, and after FlangeTab11 then
        ' FlangeTab1.
        Run(check)
        Run(Sub() Forms.frmCyvibex.FittingTab2.PerformClick())
        Run(check)
        Run(Sub()
                Forms.frmCyvibex.FlangeTab11.PerformClick()
                Forms.frmCyvibex.FlangeTab1.PerformClick()
            End Sub)
        Run(check)
    End Sub
End Class
