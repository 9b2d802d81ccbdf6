Imports TelvaRel.Module1

''' <summary>
''' The Gaskets, Valves, Line Blanks, Nuts and Strainers entries of the menu (jobs J8-J10, J14, J15)
''' and a second choice on their lower-strip buttons (J23). Expected figures come from the table the
''' sheet ought to read, at the row (size) and column the sheet's code names.
''' </summary>
<Collection("Program")>
Public Class GasketValveBlankNutStrainerTests

    ''' <summary>A weight cell as the sheets show it: times the factor, to 2 places.</summary>
    Private Shared Function Wt(name As String, row As Integer, col As Integer, Optional factor As Double = 1) As String
        ' Val turns the raw cell text into a number, or 0 if it is not numeric. The number is
        ' multiplied by the factor and rounded with Math.Round. CStr then prints it with no
        ' trailing zeros, so a nut table figure of 150 with factor 0.01 gives "1.5".
        Return CStr(Math.Round(Val(Cell(name & ".csv", row, col)) * factor, 2))
    End Function

    ''' <summary>
    ''' The item is passed as a function so the control is looked up on the program's thread inside
    ''' Run. Run then pumps events, so the click's handlers have finished before the next assertion
    ''' reads a label.
    ''' </summary>
    Private Shared Sub Click(item As Func(Of ToolStripItem))
        Run(Sub() item().PerformClick())
    End Sub

    ''' <summary>
    ''' This is the exact Label2 text the valve and nut sheets show when the chosen parameters have
    ''' no table entry.
    ''' </summary>
    Private Const NotMade = "Not manufactured with the selected parameters"

    <Fact>
    Public Sub GasketsShowTheClassColumnAndAClassChoiceReadsAnother()
        ' StartTrial deletes the user folder and the install setting first. Each test therefore
        ' starts from a new user's defaults, not from settings an earlier test saved.
        StartTrial()
        Click(Function() Forms.frmCyvibex.GasketTab1)
        Assert.Equal("Gflt1", ActiveTab)
        Assert.Equal("6"" NB Flat Ring Gasket B16.5 300# RF", Label(1))
        ' row 16 = 6"; 300# is class index 2: weight in column 13 + 2, outside diameter in 6 + 2
        Assert.Equal("Weight =  " & Wt("Gflt/Gflt1", 16, 15) & " kg", Label(2))
        ' The sheet's data cell must equal the raw CSV text of the 300# diameter column. This
        ' shows the value is copied across as text, not reformatted.
        Assert.Equal(Cell("Gflt/Gflt1.csv", 16, 8), [Get](Function() ActiveDba(1, 16, 12)))
        Assert.Equal("Gflt1", CurrentDxf)

        ' The 150# choice is class index 1, so every read moves one column left: weight 13 + 1 =
        ' 14 and diameter 6 + 1 = 7.
        Click(Function() Forms.frmCyvibex.Btn2_1)
        Assert.Equal("6"" NB Flat Ring Gasket B16.5 150# RF", Label(1))
        Assert.Equal("Weight =  " & Wt("Gflt/Gflt1", 16, 14) & " kg", Label(2))
        Assert.Equal(Cell("Gflt/Gflt1.csv", 16, 7), [Get](Function() ActiveDba(1, 16, 12)))
        Assert.Equal("150#", Saved("Gflt1", 3))

        ' The spiral wound sheet still reads 300# after the flat gasket's 150# choice, so each tab
        ' keeps its own class.
        Click(Function() Forms.frmCyvibex.GasketTab2)
        Assert.Equal("6"" NB Spiral Wound Gasket B16.5 300# RF", Label(1))
        Assert.Equal("Weight =  " & Wt("Gspr/Gspr1", 16, 27) & " kg", Label(2))
        Assert.Equal("Gspr1", CurrentDxf)

        Click(Function() Forms.frmCyvibex.GasketTab3)
        ' The RTJ caption takes the ring designation from column 1 of the size row instead of a
        ' nominal size.
        Assert.Equal("RTJ soft iron ring type " & Cell("Grtj/Grtj1.csv", 16, 1), Label(1))
        Assert.Equal("Weight =  " & Wt("Grtj/Grtj1", 16, 9) & " kg", Label(2))
        Assert.Equal("Grtj1", CurrentDxf)
    End Sub

    <Fact>
    Public Sub ValvesPickTheirDrawingByFaceAndSizeAndSayWhatIsNotMade()
        StartTrial()
        Click(Function() Forms.frmCyvibex.ValveTab1)
        Assert.Equal("6"" NB Flanged Gate Valve 300# RF", Label(1))
        ' The flanged valve label says "Valve Weight" and has no space before kg, unlike the other
        ' valve sheets.
        Assert.Equal("Valve Weight = " & Wt("Vlfl/Vlv1300", 16, 11) & "kg", Label(2))
        Assert.Equal("Vlfl1b", CurrentDxf)          ' RF from 5" (row 15) up at 300#
        ' Column 3 appears among the printed numbers, so the RF drawing really prints that cell.
        Assert.Contains(Val(Cell("Vlfl/Vlv1300.csv", 16, 3)), PrintedNumbers())

        ' The RTJ face changes both the drawing (b to c) and the printed column (3 to 4), while
        ' the same 300# table is kept.
        Click(Function() Forms.frmCyvibex.Btn3_2)
        Assert.Equal("6"" NB Flanged Gate Valve 300# RTJ", Label(1))
        Assert.Equal("Vlfl1c", CurrentDxf)
        Assert.Contains(Val(Cell("Vlfl/Vlv1300.csv", 16, 4)), PrintedNumbers())
        Assert.Equal("RTJ", Saved("Vlfl1", 4))

        ' 150# RTJ at 2" (item 8 from row 3) is not made
        Click(Function() Forms.frmCyvibex.Btn2_1)
        ' The class is set to 150# first; size item 8 then lands on a combination with no entry,
        ' and all three labels change.
        Click(Function() Forms.frmCyvibex.Btn1_8)
        Assert.Equal({"Flanged Gate Valve", NotMade, "Try another size, class or face type"}, {Label(1), Label(2), Label(3)})

        ' The buttweld valve reads its weight from column 12 of the flanged valve's table and
        ' shows 300# again. The 150# choice made on the flanged tab is not shared.
        Click(Function() Forms.frmCyvibex.ValveTab2)
        Assert.Equal("6"" NB Buttweld Gate Valve 300#", Label(1))
        Assert.Equal("Weight = " & Wt("Vlfl/Vlv1300", 16, 12) & "kg", Label(2))
        Assert.Equal("Vlbw1", CurrentDxf)

        Click(Function() Forms.frmCyvibex.ValveTab3)
        Assert.Equal("6"" NB Threaded Gate Valve 800#", Label(1))
        Assert.Equal("Weight = " & Wt("Vlsc/Vlsc1_800", 16, 9) & "kg", Label(2))
        ' The second class item swaps the whole table for its 1500 counterpart; the size row and
        ' weight column stay the same.
        Click(Function() Forms.frmCyvibex.Btn2_2)
        Assert.Equal("Vlsc1_1500", DataBaseName1)
        Assert.Equal("Weight = " & Wt("Vlsc/Vlsc1_1500", 16, 9) & "kg", Label(2))

        Click(Function() Forms.frmCyvibex.ValveTab4)
        Assert.Equal("6"" NB Socket Weld Gate Valve 800#", Label(1))
        ' The socket weld sheet shares the threaded valve's folder and 800# table, and only its
        ' drawing differs. It shows 800# even though the threaded tab was set to 1500.
        Assert.Equal({"Vlsc", "Vlsc1_800", "Vlsw1"}, {DataFolder1, DataBaseName1, CurrentDxf})
    End Sub

    <Fact>
    Public Sub LineBlanksReadTheTableOfTheirClassFaceAndUnits()
        StartTrial()
        Click(Function() Forms.frmCyvibex.mnuLineBlanks)
        Assert.Equal("6"" NB Spectacle Blind 300# RF", Label(1))
        ' The table name is built from the drawing name, a "_2_" segment, the class and the units,
        ' as the expected file name shows.
        Assert.Equal("Weight = " & Wt("Blnu/Blnu1_2_300_Millimetres", 16, 12) & "kg", Label(2))
        Assert.Equal("Blnu1", CurrentDxf)

        ' The second Btn3 item moves both the table and the drawing to the "a" variant.
        Click(Function() Forms.frmCyvibex.Btn3_2)
        Assert.Equal("Weight = " & Wt("Blnu/Blnu1a_2_300_Millimetres", 16, 12) & "kg", Label(2))
        Assert.Equal("Blnu1a", CurrentDxf)
        Assert.Contains(Val(Cell("Blnu/Blnu1a_2_300_Millimetres.csv", 16, 3)), PrintedNumbers())

        Run(Sub()
                ' The units are saved and read back so the program works from the stored setting.
                ' Clicker then redraws the sheet that is already open.
                Units = "Imperial" : SaveConfigs() : LoadConfigs()
                Clicker()
            End Sub)
        Assert.Equal("Blnu1a_2_300_Inches", DataBaseName1)
        ' Only the name's units suffix changes. The label multiplies the Inches table's cell by
        ' 2.20462 and prints lb.
        Assert.Equal("Weight = " & Wt("Blnu/Blnu1a_2_300_Inches", 16, 12, 2.20462) & "lb", Label(2))
        Assert.Contains(Val(Cell("Blnu/Blnu1a_2_300_Inches.csv", 16, 3)), PrintedNumbers())
    End Sub

    <Fact>
    Public Sub NutsShowTheirSizeAsWrittenAndAnUnavailableSizeSaysSo()
        StartTrial()
        Click(Function() Forms.frmCyvibex.mnuNuts)
        ' The nut caption shows the metric size as written, with no NB prefix.
        Assert.Equal("M48 Metric Heavy Hex Nut", Label(1))
        ' the table holds kg per 100 nuts
        Assert.Equal("Weight = " & Wt("Nuts/Nuts1", 16, 9, 0.01) & "kg", Label(2))
        Assert.Equal("Nuts1", CurrentDxf)
        Assert.Contains(Val(Cell("Nuts/Nuts1.csv", 16, 3)), PrintedNumbers())

        ' M33 (item 9 from row 3) is not made: the screen says so instead of keeping the M48 figures
        Click(Function() Forms.frmCyvibex.Btn1_9)
        ' Only a size can be changed on this sheet, so the hint offers nothing but another size.
        Assert.Equal({"Metric Heavy Hex Nut", NotMade, "Try another size"}, {Label(1), Label(2), Label(3)})

        ' The second picker entry opens the Nuts2 sheet at its own default size.
        Click(Function() Forms.frmCyvibex.Combo1_Tab2)
        Assert.Equal("2+1/4"" Heavy Hex Nut", Label(1))
        Click(Function() Forms.frmCyvibex.Btn1_1)
        Assert.Equal("1/2"" Heavy Hex Nut", Label(1))
        ' Item 1 reads row 3, matching the earlier "item n from row 3" rule. Nuts2 keeps its
        ' weight one column further right than Nuts1.
        Assert.Equal("Weight = " & Wt("Nuts/Nuts2", 3, 10, 0.01) & "kg", Label(2))
    End Sub

    <Fact>
    Public Sub StrainersShowTheirSheetAndAClassChoiceReadsAnotherTable()
        StartTrial()
        Click(Function() Forms.frmCyvibex.StrainersTab1)
        Assert.Equal("6"" NB Flanged Y Strainer 150#", Label(1))
        Assert.Equal("Weight = " & Wt("Srra/SrrA1_150", 16, 8) & "kg", Label(2))
        ' This cell is composed by the sheet: column 6 with " NPT Drain" appended.
        Assert.Equal(Cell("Srra/SrrA1_150.csv", 16, 6) & """ NPT Drain", [Get](Function() ActiveDba(1, 16, 10)))

        ' The 300# choice switches to the SrrA1_300 table and reads the same row and column.
        Click(Function() Forms.frmCyvibex.Btn2_2)
        Assert.Equal("6"" NB Flanged Y Strainer 300#", Label(1))
        Assert.Equal("Weight = " & Wt("Srra/SrrA1_300", 16, 8) & "kg", Label(2))

        For Each entry In {(2, "Srrb1", "Simplex Basket Strainer"), (3, "Srrc1", "Witch Hat Strainer"),
                           (4, "Srrd1", "Top Hat Strainer"), (5, "Srre1", "Bath Tub Strainer")}
            ' The tab is found by name in the menu's drop-down inside the lambda, so the lookup
            ' runs on the program's thread.
            Click(Function() CType(Forms.frmCyvibex.mnuStrainers.DropDownItems("StrainersTab" & entry.Item1), ToolStripItem))
            ' Each of these tabs shows 150#, so tab 1's 300# choice is not carried over.
            Assert.Equal("6"" NB " & entry.Item3 & " 150#", Label(1))
            Assert.Equal(entry.Item2, CurrentDxf)
        Next
        ' Bath Tub, after Top Hat, has no long option: no weight of Top Hat's stays
        Assert.Equal("", Label(3))
    End Sub
End Class
