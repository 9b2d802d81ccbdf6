Imports TelvaRel.Module1

''' <summary>The Fittings menu's Threaded and Socketwelded sheets (jobs J7 and J23).</summary>
<Collection("Program")>
Public Class ThreadedSocketweldTests

    ''' <summary>
    ''' The units are saved and read back so the program uses the stored setting. Clicker then
    ''' redraws the open sheet with the other units' table.
    ''' </summary>
    Private Shared Sub ToImperial()
        Run(Sub()
                Units = "Imperial" : SaveConfigs() : LoadConfigs()
                Clicker()
            End Sub)
    End Sub

    <Fact>
    Public Sub ThreadedShowsTheElbowAndARatingOrUnitsChoiceSwitchesTheTable()
        StartTrial()
        Run(Sub() Forms.frmCyvibex.FittingTab2.PerformClick())
        Assert.Equal("Ftsc1", ActiveTab)
        ' Title is read from the program's module, so the test does not fix the item's name.
        Assert.Equal("2+1/2"" NB " & Title & " 3000#", Label(1))
        Assert.Equal("Weight =  2.71 kg", Label(2))

        ' Rating 6000# (Btn2 item 3): another table, saved in the tab's settings
        Run(Sub() Forms.frmCyvibex.Btn2_3.PerformClick())
        ' The table name carries both the rating and the units, so either choice swaps the whole
        ' table.
        Assert.Equal("Ftsc1_Threaded_90deg_Elbow_6000_Millimetres", DataBaseName1)
        Assert.Equal("2+1/2"" NB " & Title & " 6000#", Label(1))
        Assert.Equal("Weight =  4.68 kg", Label(2))
        Assert.Equal("6000#", Saved("Ftsc1", 7))

        ToImperial()
        Assert.Equal("Ftsc1_Threaded_90deg_Elbow_6000_Inches", DataBaseName1)
        ' The figure agrees with the metric one: 4.68 × 2.20462 = 10.32.
        Assert.Equal("Weight =  10.32 lb", Label(2))
    End Sub

    <Fact>
    Public Sub SocketweldedShowsTheElbowAndARatingChoiceSwitchesTheTable()
        StartTrial()
        Run(Sub() Forms.frmCyvibex.FittingTab3.PerformClick())
        Assert.Equal("Ftsw1", ActiveTab)
        Assert.Equal("2+1/2"" NB " & Title & " 3000#", Label(1))
        Assert.Equal("Weight =  2.03 kg", Label(2))

        ' 6000# is made up to 2": the sheet moves to the last size of that table and keeps it
        Run(Sub() Forms.frmCyvibex.Btn2_3.PerformClick())
        Assert.Equal("Ftsw1_Socketwelded_90_Deg_Elbow_6000_Millimetres", DataBaseName1)
        Assert.Equal("2"" NB " & Title & " 6000#", Label(1))
        Assert.Equal("Weight =  2.23 kg", Label(2))
        Assert.Equal({"6000#", "10"}, {Saved("Ftsw1", 7), Saved("Ftsw1", 2)})
    End Sub

    <Fact>
    Public Sub SmallSizeSheetsNameTheSmallSizeFromTheCaptionRow()
        StartTrial()
        Run(Sub() Forms.frmCyvibex.FittingTab3.PerformClick())
        Run(Sub()
                ' The sheet is opened by setting and saving the active tab, then redrawing,
                ' without using a menu item.
                ActiveTab = "Ftsw10" : SaveActiveTab() : Clicker()
            End Sub)
        Assert.Equal("2+1/2"" x 2"" NB " & Title & " 3000#", Label(1))
        ' Small size item 4 of 3/4 .. 2 is 1-1/2, shown as a decimal by the sheet
        Run(Sub() Forms.frmCyvibex.Btn2_4.PerformClick())
        Assert.Equal("2+1/2"" x 1.5"" NB " & Title & " 3000#", Label(1))
        Assert.Equal("9", Saved("Ftsw10", 6))

        ToImperial()
        ' This table name has no units suffix, unlike the Ftsc and Ftsw1 tables above.
        Assert.Equal("Ftsw1030", DataBaseName1)
        Assert.Equal("Weight =  1.12 lb", Label(2))
    End Sub

    <Fact>
    Public Sub HexReducingNippleReadsTheSmallSizesE2ApartFromTheHex()
        StartTrial()
        Run(Sub() Forms.frmCyvibex.FittingTab2.PerformClick())
        Run(Sub() Forms.frmCyvibex.Combo1_Tab15.PerformClick())
        ' the largest nipple, 2" (row 10), and its largest small size, 1-1/2" (column 2 + 9)
        Assert.Equal("2"" x 1.5"" NB " & Title & " 3000#", Label(1))
        ' Num parses with the invariant culture and throws on text, unlike Val, so the E2 cell
        ' must hold a number.
        Dim e2 = Num("Ftsc/Ftsc1530_Millimetres.csv", 10, 11)
        Assert.Contains(e2, PrintedNumbers())
        ' overall length: E + hex + E2
        Assert.Equal(Num("Ftsc/Ftsc1530_Millimetres.csv", 10, 4) + Num("Ftsc/Ftsc1530_Millimetres.csv", 10, 12) + e2, Val([Get](Function() ActiveDba(1, 10, 16))), 3)
    End Sub

    <Fact>
    Public Sub SizesAndRatingsNotMadeShowTheSheetsMessage()
        StartTrial()
        Run(Sub() Forms.frmCyvibex.FittingTab2.PerformClick())
        ' At the default 3000#, the 3-1/2" size has no threaded elbow, and the second hint names
        ' size or rating.
        Run(Sub() Forms.frmCyvibex.Btn1_11.PerformClick())      ' 3-1/2"
        Assert.Equal("Not manufactured with the selected parameters", Label(2))
        Assert.Equal("Try another size or rating", Label(3))

        Run(Sub() Forms.frmCyvibex.FittingTab3.PerformClick())
        Run(Sub() Forms.frmCyvibex.Btn2_4.PerformClick())       ' 9000#
        ' Choosing 9000# on the socketwelded sheet shows 2" in the caption.
        Assert.Equal("2"" NB " & Title & " 9000#", Label(1))
        Run(Sub() Forms.frmCyvibex.Btn1_1.PerformClick())       ' 1/8" is not made at 9000#
        Assert.Equal("Not manufactured with the selected parameters", Label(2))
    End Sub

    <Fact>
    Public Sub The45DegreeElbowLaysOutItsOwnButtons()
        StartTrial()
        Run(Sub() Forms.frmCyvibex.FittingTab2.PerformClick())
        ' These choices are made on Ftsc1, before the 45 degree sheet is opened.
        Run(Sub() Forms.frmCyvibex.Btn2_1.PerformClick())       ' elbow at 2000#
        Run(Sub() Forms.frmCyvibex.Btn1_3.PerformClick())       ' 1/2"
        Run(Sub()
                ActiveTab = "Ftsc4" : SaveActiveTab() : Clicker()
            End Sub)
        Assert.Equal("2+1/2"" NB " & Title & " 3000#", Label(1))
        ' The 45 degree sheet shows its own 2-1/2" and 3000#, so the 2000# and 1/2" choices on
        ' Ftsc1 do not carry over.
        Assert.Equal({"2+1/2""", "3000#"}, [Get](Function() {Forms.frmCyvibex.Btn1.Text, Forms.frmCyvibex.Btn2.Text}))
        ' Its fourth rating item is disabled, unlike on the socketwelded sheet, where Btn2_4 picks
        ' 9000#.
        Assert.False([Get](Function() Forms.frmCyvibex.Btn2_4.Enabled))
    End Sub
End Class
