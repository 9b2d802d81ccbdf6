Imports TelvaRel.Module1

''' <summary>Menu > Fittings > Buttwelded, and the ASME Composite and Spacing entries.</summary>
<Collection("Program")>
Public Class ButtweldTests

    <Fact>
    Public Sub MenuButtweldedShowsTheElbowAndAnotherScheduleSwitchesTheTable()
        StartTrial()
        Run(Sub() Forms.frmCyvibex.FittingTab1.PerformClick())
        Assert.Equal("Ftbw1", ActiveTab)
        Assert.Equal("45ElbowSTD", DataBaseName1)
        Assert.Equal("6"" NB 45 Degree Long Radius Elbow  Sch-STD", Label(1))
        Assert.Equal("Weight =  " & Cell("Ftbw/45ElbowSTD.csv", 16, 6) & " kg", Label(2))

        Run(Sub() Forms.frmCyvibex.Btn2_9.PerformClick())   ' Schedule 40
        Assert.Equal("45Elbow40", DataBaseName1)
        Assert.Equal("6"" NB 45 Degree Long Radius Elbow  Sch-40", Label(1))
        Assert.Equal("Weight =  " & Cell("Ftbw/45Elbow40.csv", 16, 6) & " kg", Label(2))
        Assert.Equal("40", IO.File.ReadAllLines(IO.Path.Combine(UserFolder, "Ftbw1.set"))(4))
    End Sub

    <Fact>
    Public Sub ReducingTeeOffersTheOutletsFromItsZeroMarkerUpToOneBelowTheRun()
        StartTrial()
        Run(Sub() Forms.frmCyvibex.FittingTab1.PerformClick())
        Run(Sub() Forms.frmCyvibex.Combo1_Tab7.PerformClick())
        Assert.Equal("Ftbw7", ActiveTab)
        ' 6" run (row 16): outlets are the columns after the last "0" (col k+2 = outlet row k)
        Dim first = Enumerable.Range(4, 35).First(Function(i) Cell("Ftbw/ReducingTeeSTD.csv", 16, i - 1) = "0" AndAlso Cell("Ftbw/ReducingTeeSTD.csv", 16, i) <> "0") - 2
        Assert.Equal(11, first)
        Assert.Equal(first, LowerLimit)
        Assert.Equal(15, HigherLimit)
        Dim offered = [Get](Function() Forms.frmCyvibex.Btn2.DropDownItems.Cast(Of ToolStripItem).Where(Function(x) x.Available).Select(Function(x) x.Text).ToArray())
        Assert.Equal({"2+1/2""", "3""", "3+1/2""", "4""", "5"""}, offered)
        Assert.Equal("6"" x 4"" NB Reducing Tee  Sch-STD", Label(1))

        ' A 3" run (row 12) offers outlets 1-1/4" .. 2-1/2": the stored 4" outlet is cut to 2-1/2"
        Run(Sub() Forms.frmCyvibex.Btn1_8.PerformClick())
        Assert.Equal(12, MainSize)
        Assert.Equal(8, LowerLimit)
        Assert.Equal(11, HigherLimit)
        Assert.Equal(11, SmallSize)
        Assert.Equal("3"" x 2+1/2"" NB Reducing Tee  Sch-STD", Label(1))

        Run(Sub() Forms.frmCyvibex.Btn2_1.PerformClick())   ' the first outlet offered, 1-1/4"
        Assert.Equal(8, SmallSize)
        Assert.Equal("Weight =  " & Cell("Ftbw/ReducingTeeSTD.csv", 12, 8 + 41) & " kg", Label(2))
    End Sub
End Class

<Collection("Program")>
Public Class CompositeSpacingTests

    <Fact>
    Public Sub CompositeAddsFlangeElbowAndTeeFromTheirTables()
        StartTrial()
        Run(Sub() Forms.frmCyvibex.mnuASMEComposite.PerformClick())
        Assert.Equal("Comp1", ActiveTab)
        ' 6" run, 150# RF; the stored 3/4" branch is below the tee's smallest outlet, 2-1/2" (row 11)
        Assert.Equal(11, SmallSize)
        Assert.Equal("6"" x 2+1/2"" 150# RF Flange Elbow and Tee Composite", Label(1))
        ' flange face to elbow axis = flange length through hub + elbow centre to end
        Assert.Equal(Num("Flom/Flg150.csv", 16, 4) + Num("Flom/90ElbowSTD.csv", 16, 5), Val(ActiveDba(1, 16, 15)))
        ' run axis to branch flange face = tee outlet M for 2-1/2" + the 2-1/2" flange length
        Assert.Equal(Num("Ftbw/ReducingTeeSTD.csv", 16, 11 + 2) + Num("Flom/Flg150.csv", 11, 4), Val(ActiveDba(1, 16, 22)))
    End Sub

    <Fact>
    Public Sub SpacingIsHalfOfEachDiameterPlusTheGap()
        StartTrial()
        Run(Sub() Forms.frmCyvibex.mnuSpacing.PerformClick())
        Assert.Equal("Gpas1", ActiveTab)
        Assert.Equal("Bare Pipe Spacing", Title)
        Assert.Equal("Pipe Spacing for : 6"" / 3/4"" Pipes", Label(1))
        Assert.Equal(Num("Pipe/PipeSTD.csv", 16, 3) / 2 + 25 + Num("Pipe/PipeSTD.csv", 6, 3) / 2, CDbl(ActiveDba(1, 16, 24)), 3)

        ' flanged pipes: the larger of (flange 1 beside pipe 2) and (flange 2 beside pipe 1)
        Run(Sub() Forms.frmCyvibex.Combo1_Tab3.PerformClick())
        Assert.Equal("Gpas3", ActiveTab)
        Dim a = Num("Flom/Flg150.csv", 16, 3) / 2 + 25 + Num("Pipe/PipeSTD.csv", 6, 3) / 2
        Dim b = Num("Flom/Flg150.csv", 6, 3) / 2 + 25 + Num("Pipe/PipeSTD.csv", 16, 3) / 2
        Assert.Equal(Math.Max(a, b), CDbl(ActiveDba(1, 16, 26)), 3)

        ' insulated pipes in inches: 1.5" of insulation counts as 38 mm
        Run(Sub()
                Units = "Imperial" : SaveConfigs() : LoadConfigs()
            End Sub)
        Run(Sub() Forms.frmCyvibex.Combo1_Tab2.PerformClick())
        Run(Sub() Forms.frmCyvibex.Btn2_3.PerformClick())
        Run(Sub() Forms.frmCyvibex.Btn4_1.PerformClick())
        Assert.Equal(Num("Pipe/PipeSTD.csv", 16, 3) / 2 + 38 + 25.4 + Num("Pipe/PipeSTD.csv", 6, 3) / 2, CDbl(ActiveDba(1, 16, 26)), 3)
    End Sub
End Class
