Imports TelvaRel.Module1

''' <summary>
''' Menu > Flanges: each entry's own click shows its sheet from its table and drawing, and a choice on
''' the lower strip reads the table that choice names.
''' </summary>
<Collection("Program")>
Public Class FlangeTests

    ''' <summary>A started program on its first sheet, then the menu item's click.</summary>
    Private Shared Sub Open(item As Func(Of ToolStripMenuItem), Optional units As String = "Metric")
        ' StartTrial comes first, so the item is clicked on a running program, and the Imperial
        ' switch is saved and reloaded before the click so the sheet opens already in inches.
        StartTrial()
        If units = "Imperial" Then
            ' as frmConfigs will do it
            Run(Sub()
                    ' Module1.Units is named in full because the parameter units would otherwise
                    ' hide it.
                    Module1.Units = "Imperial" : SaveConfigs() : LoadConfigs()
                End Sub)
        End If
        ' item is a function, so the menu item is looked up inside Run rather than when the test
        ' builds its arguments.
        Run(Sub() item().PerformClick())
    End Sub

    Private Shared Sub Pick(item As Func(Of ToolStripMenuItem))
        Run(Sub() item().PerformClick())
    End Sub

    <Fact>
    Public Sub AsmeB165ShowsTheWeldNeckSheetAndEachChoiceReadsItsTable()
        Open(Function() Forms.frmCyvibex.FlangeTab1)
        ' The weld neck sheet opens on 6", 300#, RF and Sch-STD, which reads Flg300 for the flange
        ' and PipeSTD for the pipe.
        Assert.Equal("Flg300", DataBaseName1)
        Assert.Equal("6"" NB Weld Neck Flange 300# RF Sch-STD", Label(1))
        Assert.Contains("318", Printed())                 ' flange OD, Flg300
        Assert.Contains("168.3", Printed())               ' pipe OD, PipeSTD
        ' The stud size and length come from the 6" 300# row.
        Assert.Equal("StudBolt Size : 3/4"" UNC  (or M20)  x 130 Long", Label(6))
        Pick(Function() Forms.frmCyvibex.Btn2_4)           ' 600#
        Assert.Equal("Flg600", DataBaseName1)
        Assert.Equal("6"" NB Weld Neck Flange 600# RF Sch-STD", Label(1))
        ' The class choice is written to the third line of Flan1.set in the user folder.
        Assert.Equal("600#", IO.File.ReadAllLines(IO.Path.Combine(UserFolder, "Flan1.set"))(2))
        Pick(Function() Forms.frmCyvibex.Btn3_2)           ' RTJ: the ring-joint drawing
        Assert.Equal("Flan1a", CurrentDxf)
        Assert.Equal("RTJ Ring No : R45", Label(4))
        Pick(Function() Forms.frmCyvibex.Btn4_13)          ' Sch 80
        ' A schedule choice changes only the second, pipe, table.
        Assert.Equal("Pipe80", DataBaseName2)
        Assert.Contains("10.97", Printed())               ' pipe wall, Pipe80
        Pick(Function() Forms.frmCyvibex.Combo1_Tab6)      ' the lap joint sheet: studs over the stub ends
        ' The lap joint sheet keeps 6" and 300#, but its schedule reads 10s and its studs are
        ' longer than the weld neck's 130.
        Assert.Equal("6"" NB Lap Joint Flange 300# RF Sch-10s", Label(1))
        Assert.Equal("Pipe10s", DataBaseName2)
        Assert.EndsWith(" x 136.8 Long", Label(6))
    End Sub

    <Fact>
    Public Sub NotManufacturedSizesAndSchedulesSayWhatToChange()
        Open(Function() Forms.frmCyvibex.FlangeTab1)
        Pick(Function() Forms.frmCyvibex.Btn4_5)           ' Sch 20 has no 6" pipe
        ' When no flange exists, labels 2 and 3 replace the weight with what to change.
        Assert.Equal("Not manufactured with the selected parameters", Label(2))
        Assert.Equal("Select another size, class, face type or Schedule", Label(3))
        Pick(Function() Forms.frmCyvibex.Btn4_8)           ' STD
        Pick(Function() Forms.frmCyvibex.Btn2_5)           ' 900#
        ' Picking 900# and then 3-1/2" forms a pair with no flange, and 4" brings the weight line
        ' back.
        Pick(Function() Forms.frmCyvibex.Btn1_9)           ' 3-1/2": no 900# flange
        Assert.Equal("Not manufactured with the selected parameters", Label(2))
        Pick(Function() Forms.frmCyvibex.Btn1_10)          ' 4"
        Assert.StartsWith("Flange Wt = ", Label(2))
    End Sub

    <Fact>
    Public Sub ImperialUnitsReadTheImperialTablesAndShowInches()
        Open(Function() Forms.frmCyvibex.FlangeTab1, "Imperial")
        ' Imperial units switch to differently named tables, FLG_Imperial_300 and
        ' Pipe_Imperial_STD, and the labels show inches and lb.
        Assert.Equal("FLG_Imperial_300", DataBaseName1)
        Assert.Equal("Pipe_Imperial_STD", DataBaseName2)
        Assert.Contains("12.52", Printed())               ' flange OD in inches
        Assert.EndsWith(" x 5.25"" Long", Label(6))
        Assert.EndsWith(" lb", Label(2))
        ' the reducing sheet reads the same file under the spelling Flg_Imperial_
        Pick(Function() Forms.frmCyvibex.FlangeTab7)
        Assert.Equal("Flg_Imperial_300", DataBaseName1)
        Assert.Equal("1+1/4"" x 1/4"" NB Threaded Reducing Flange 300# RF", Label(1))
    End Sub

    <Fact>
    Public Sub SeriesAOffersNoRingJointAt150()
        Open(Function() Forms.frmCyvibex.FlangeTab2)
        ' Series A opens on 36" 300#, with a flange OD of 1264 and a weight of 580 kg.
        Assert.Equal("Fla300", DataBaseName1)
        Assert.Equal("36"" NB Series A Weld Neck Flange 300# RF", Label(1))
        Assert.Contains("1264", Printed())
        Assert.Equal("Flange Wt = 580 kg", Label(2))
        Pick(Function() Forms.frmCyvibex.Btn2_1)           ' 150#
        Assert.Equal("Fla150", DataBaseName1)
        ' At 150#, Btn3_2, the ring-joint choice, is disabled.
        Assert.False([Get](Function() Forms.frmCyvibex.Btn3_2.Enabled))
    End Sub

    <Fact>
    Public Sub SeriesBReadsTheClassTable()
        Open(Function() Forms.frmCyvibex.FlangeTab3)
        Assert.Equal("FlgAp300", DataBaseName1)
        Assert.Equal("36"" NB Series B Weld Neck Flange 300# RF", Label(1))
        Assert.Contains("1102", Printed())
        Pick(Function() Forms.frmCyvibex.Btn2_5)           ' 900#
        ' A class choice switches the table to FlgAp900, and the title follows.
        Assert.Equal("FlgAp900", DataBaseName1)
        Assert.Equal("36"" NB Series B Weld Neck Flange 900# RF", Label(1))
    End Sub

    <Fact>
    Public Sub OrificeHasNoFaceChoiceAt300()
        Open(Function() Forms.frmCyvibex.FlangeTab4)
        Assert.Equal("Orif300", DataBaseName1)
        Assert.Equal("6"" NB Weld Neck Orifice Flange 300# RF", Label(1))
        Assert.Contains("2 x 0.5in NPT", Printed())
        ' At 300#, the face row Btn3 is hidden, and it becomes visible again at 600#, where 150#
        ' is disabled.
        Assert.False([Get](Function() Forms.frmCyvibex.Btn3.Visible))
        Pick(Function() Forms.frmCyvibex.Btn2_4)           ' 600#
        Assert.Equal("Orif600", DataBaseName1)
        Assert.True([Get](Function() Forms.frmCyvibex.Btn3.Visible))
        Assert.False([Get](Function() Forms.frmCyvibex.Btn2_1.Enabled))
        Pick(Function() Forms.frmCyvibex.Combo1_Tab2)      ' slip-on orifice flanges: 300# only
        Assert.Equal("6"" NB Slip-On Orifice Flange 300# RF", Label(1))
        ' The slip-on sheet is 300# only, so 600# is disabled.
        Assert.False([Get](Function() Forms.frmCyvibex.Btn2_4.Enabled))
    End Sub

    <Fact>
    Public Sub Api6BReadsTheRatingTable()
        Open(Function() Forms.frmCyvibex.FlangeTab5)
        Assert.Equal("Fl6b1", DataBaseName1)
        Assert.Equal("7-1/16"" NB API 6B Threaded Flange 13.8 MPa", Label(1))
        Assert.Contains("335", Printed())
        ' Btn2_2 moves from the 13.8 MPa table Fl6b1 to the 20.7 MPa table Fl6b2.
        Pick(Function() Forms.frmCyvibex.Btn2_2)
        Assert.Equal("Fl6b2", DataBaseName1)
        Assert.Equal("7-1/16"" NB API 6B Threaded Flange 20.7 MPa", Label(1))
        ' Btn2_4 is disabled on this sheet.
        Assert.False([Get](Function() Forms.frmCyvibex.Btn2_4.Enabled))
    End Sub

    <Fact>
    Public Sub Api6BXReadsTheRatingTable()
        Open(Function() Forms.frmCyvibex.FlangeTab6)
        Assert.Equal("FlbxWN4", DataBaseName1)
        Assert.Equal("5-1/8"" NB API 6BX Weld Neck Flange 69.0 MPa", Label(1))
        Assert.Contains("BX-155", Printed())
        Pick(Function() Forms.frmCyvibex.Btn2_5)
        ' Btn2_5 moves from 69.0 MPa FlbxWN4 to 103.5 MPa FlbxWN5, and Btn2_3 is disabled.
        Assert.Equal("FlbxWN5", DataBaseName1)
        Assert.Equal("5-1/8"" NB API 6BX Weld Neck Flange 103.5 MPa", Label(1))
        Assert.False([Get](Function() Forms.frmCyvibex.Btn2_3.Enabled))
    End Sub

    <Fact>
    Public Sub ReducingDrawingFollowsTheSmallSizeAndClass()
        Open(Function() Forms.frmCyvibex.FlangeTab7)
        Assert.Equal("Flg300", DataBaseName1)
        Assert.Equal("1+1/4"" x 1/4"" NB Threaded Reducing Flange 300# RF", Label(1))
        ' The weight comes from row 8 of Flan/Flg300.csv, the 1-1/4" row, at column 27.
        Assert.Equal("Flange Wt =  " & Cell("Flan/Flg300.csv", 8, 27) & " kg", Label(2))
        Assert.Equal("Flre1a", CurrentDxf)                ' small size at or below the limit
        Assert.Contains("Tapped blind flange", Printed())
        Pick(Function() Forms.frmCyvibex.Btn2_2)           ' small size 1/2"
        Assert.Equal("1+1/4"" x 1/2"" NB Threaded Reducing Flange 300# RF", Label(1))
        ' A 1/2" small size leaves the blind-flange drawing for the threaded reducing one, Flre1.
        Assert.Equal("Flre1", CurrentDxf)
        Assert.Contains("Threaded reducing flange", Printed())
        Pick(Function() Forms.frmCyvibex.Btn3_1)           ' 150#
        Assert.Equal("Flg150", DataBaseName1)
        ' At 150#, the table becomes Flg150 and the drawing becomes Flre1b.
        Assert.Equal("Flre1b", CurrentDxf)
        Pick(Function() Forms.frmCyvibex.Combo1_Tab2)
        ' The second reducing sheet starts on the drilled blind drawing, Flre2a.
        Assert.Equal("Flre2a", CurrentDxf)
        Assert.Contains("Drilled blind flange", Printed())
    End Sub

    <Fact>
    Public Sub CompactReadsTheClassTable()
        Open(Function() Forms.frmCyvibex.FlangeTab8)
        Assert.Equal("FlcFlg300", DataBaseName1)
        ' The compact sheet opens on 2" 300#, and 600# disables 150#.
        Assert.Equal("2"" NB Compact Weld Neck Flange 300#", Label(1))
        Assert.Contains("120", Printed())
        Pick(Function() Forms.frmCyvibex.Btn2_4)
        Assert.Equal("FlcFlg600", DataBaseName1)
        Assert.Equal("2"" NB Compact Weld Neck Flange 600#", Label(1))
        Assert.False([Get](Function() Forms.frmCyvibex.Btn2_1.Enabled))
        Pick(Function() Forms.frmCyvibex.Combo1_Tab2)      ' type 2 starts one size up below 1500#
        Assert.Equal("Flco2", ActiveTab)
        Assert.Equal("3/4""", [Get](Function() Forms.frmCyvibex.Btn1_1.Text))
    End Sub

    <Fact>
    Public Sub DinReadsThePressureTable()
        Open(Function() Forms.frmCyvibex.FlangeTab9)
        Assert.Equal("Fldi_40", DataBaseName1)
        ' The DIN sheet opens on 1-1/4" PN 40, and PN 16 disables Btn2_9.
        Assert.Equal("1+1/4"" NB DIN Weld Neck Flange PN 40", Label(1))
        Assert.Contains("147", Printed())
        Pick(Function() Forms.frmCyvibex.Btn2_4)           ' PN 16
        Assert.Equal("Fldi_16", DataBaseName1)
        Assert.Equal("1+1/4"" NB DIN Weld Neck Flange PN 16", Label(1))
        Assert.False([Get](Function() Forms.frmCyvibex.Btn2_9.Enabled))
        Pick(Function() Forms.frmCyvibex.Combo1_Tab3)      ' blind flanges go up to PN 400
        Pick(Function() Forms.frmCyvibex.Btn2_12)
        ' Only the blind sheet offers Btn2_12, which is PN 400.
        Assert.Equal("Fldi_400", DataBaseName1)
        Assert.Equal("1+1/4"" NB DIN Blind Flange PN 400", Label(1))
    End Sub

    <Fact>
    Public Sub HubAndClampReadsTheScheduleTable()
        Open(Function() Forms.frmCyvibex.FlangeTab10)
        Assert.Equal("Flhb1STD", DataBaseName1)
        ' The hub and clamp sheet opens on 4" STD with a bore of 102.3, and Sch 80 gives a bore of
        ' 97.2 and disables Btn2_1.
        Assert.Equal("4"" NB Hub and Clamp Connector  Sch-STD", Label(1))
        Assert.Equal("2 x 7/8"" Studbolts Supplied with Connector", Label(6))
        Assert.Contains("102.3", Printed())               ' bore
        Pick(Function() Forms.frmCyvibex.Btn2_13)          ' Sch 80
        Assert.Equal("Flhb180", DataBaseName1)
        Assert.Contains("97.2", Printed())
        Assert.False([Get](Function() Forms.frmCyvibex.Btn2_1.Enabled))
    End Sub

    <Fact>
    Public Sub Bs10TablesHToTUseTheHubDrawing()
        Open(Function() Forms.frmCyvibex.FlangeTab11)
        Assert.Equal("FlaD", DataBaseName1)
        Assert.Equal("1+1/4"" NB BS10 Flange Table D", Label(1))
        ' Table D uses the Flbs1 drawing, and Table H switches to the hub drawing, Flbs1a.
        Assert.Equal("Flbs1", CurrentDxf)
        Pick(Function() Forms.frmCyvibex.Btn2_5)           ' Table H
        Assert.Equal("FlaH", DataBaseName1)
        Assert.Equal("Flbs1a", CurrentDxf)
    End Sub
End Class
