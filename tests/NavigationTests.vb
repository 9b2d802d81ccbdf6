Imports TelvaRel.Module1

<Collection("Program")>
Public Class NavigationTests

    Private Shared Function Picker() As String()
        ' Only items with Available set are kept, so entries hidden for other categories are not
        ' counted.
        Return [Get](Function() Forms.frmCyvibex.Combo1.DropDownItems.Cast(Of ToolStripItem).Where(Function(i) i.Available).Select(Function(i) i.Text).ToArray())
    End Function

    Private Shared Function Checked() As String()
        ' The Cast fails if any drop-down item is not a ToolStripMenuItem, so every picker entry
        ' must be one.
        Return [Get](Function() Forms.frmCyvibex.Combo1.DropDownItems.Cast(Of ToolStripMenuItem).Where(Function(i) i.Checked).Select(Function(i) i.Text).ToArray())
    End Function

    <Fact>
    Public Sub EachSheetNamesItsItemAndStandard()
        StartTrial()
        Assert.Equal("6"" NB Weld Neck Flange 300# RF Sch-STD", [Get](Function() Forms.frmCyvibex.Label1.Text))
        ' The window title joins the product caption and the current item's name.
        Assert.Equal("Cyvibex-Pro 12.1 Weld Neck Flange", [Get](Function() Forms.frmCyvibex.Text))
        Assert.Equal("ASME B16.5 Pipe Flanges and Flanged Fittings", [Get](Function() Forms.frmCyvibex.Label7.Text))
        Run(Sub() Forms.frmCyvibex.FittingTab2.PerformClick())
        Assert.Contains(" NB Threaded 90 Degree Elbow ", [Get](Function() Forms.frmCyvibex.Label1.Text))
        Assert.Equal("ASME B16.11 Forged Steel Fittings", [Get](Function() Forms.frmCyvibex.Label7.Text))
    End Sub

    <Fact>
    Public Sub ThePickerListsTheCategoryAndSwitchesSheets()
        StartTrial()
        ' The flange category offers 7 entries and threaded fittings offer 26, so the picker is
        ' rebuilt when the category changes.
        Assert.Equal(7, Picker().Length)
        Assert.Equal({"Weld Neck Flange"}, Checked())
        Run(Sub() Forms.frmCyvibex.FittingTab2.PerformClick())
        Assert.Equal(26, Picker().Length)
        ' Index 1 is the second available entry; hidden items are already filtered out.
        Assert.Equal("Threaded Tee", Picker()(1))
        Run(Sub() Forms.frmCyvibex.Combo1_Tab2.PerformClick())
        Assert.Equal("Ftsc2", ActiveTab)
        Assert.Equal({"Threaded Tee"}, Checked())
        ' Picking from the picker also moves the check mark in the category menu, from FlangeTab1
        ' to FittingTab2.
        Assert.True([Get](Function() Forms.frmCyvibex.FittingTab2.Checked))
        Assert.False([Get](Function() Forms.frmCyvibex.FlangeTab1.Checked))
    End Sub

    <Fact>
    Public Sub HistoryStepsBackAndForwardBetweenVisitedSheets()
        StartTrial()
        Run(Sub()
                Forms.frmCyvibex.FittingTab2.PerformClick()
                Forms.frmCyvibex.Combo1_Tab2.PerformClick()
            End Sub)
        ' In this test ToolStripMenuItem2 steps back through history and ToolStripMenuItem1 steps
        ' forward.
        Dim back = Sub() Forms.frmCyvibex.ToolStripMenuItem2.PerformClick()
        Dim forward = Sub() Forms.frmCyvibex.ToolStripMenuItem1.PerformClick()
        ' At the newest visited sheet, forward starts out disabled.
        Assert.False([Get](Function() Forms.frmCyvibex.ToolStripMenuItem1.Enabled))
        Run(back)
        Assert.Equal("Ftsc1", ActiveTab)
        Run(back)
        ' Two steps back reach the first sheet, Flan1, and there back is disabled.
        Assert.Equal("Flan1", ActiveTab)
        Assert.False([Get](Function() Forms.frmCyvibex.ToolStripMenuItem2.Enabled))
        Run(forward)
        Run(forward)
        ' Two forwards return to Ftsc2, so stepping back did not discard the later entries.
        Assert.Equal("Ftsc2", ActiveTab)
        Assert.False([Get](Function() Forms.frmCyvibex.ToolStripMenuItem1.Enabled))
        Assert.True([Get](Function() Forms.frmCyvibex.ToolStripMenuItem2.Enabled))
    End Sub

    <Fact>
    Public Sub SearchFindsASheetByAWordAndOpensIt()
        StartTrial()
        ' ToolStripButton15 opens frmSearch. Setting TextBox1.Text inside Run lets its text-change
        ' handling fill the list before the assertion.
        Run(Sub() Forms.frmCyvibex.ToolStripButton15.PerformClick())
        Run(Sub() Forms.frmSearch.TextBox1.Text = "wall thickness")
        Assert.Contains("Pipe Wall Thickness", [Get](Function() Forms.frmSearch.ListBox1.Items.Cast(Of String).ToArray()))
        Run(Sub() Forms.frmSearch.TextBox1.Text = "street")
        ' Selecting a result opens that sheet in the main window.
        Run(Sub() Forms.frmSearch.ListBox1.SelectedItem = "Threaded 90 Deg Street Elbow")
        Assert.Equal("Ftsc5", ActiveTab)
        Assert.Contains(" NB Threaded 90 Deg Street Elbow ", [Get](Function() Forms.frmCyvibex.Label1.Text))
        ' A word with no match, a lone bracket and empty text must each leave the list empty
        ' without raising an error.
        For Each nothingFound In {"zzqq", "[", ""}
            Run(Sub() Forms.frmSearch.TextBox1.Text = nothingFound)
            Assert.Equal(0, [Get](Function() Forms.frmSearch.ListBox1.Items.Count))
        Next
        ' Empty results do not change the sheet opened earlier.
        Assert.Equal("Ftsc5", ActiveTab)
        Run(Sub() Forms.frmSearch.Close())
        ' Closing the search window must clear the program's SearchFormOpen flag.
        Assert.False([Get](Function() SearchFormOpen))
    End Sub
End Class
