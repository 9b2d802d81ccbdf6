Imports TelvaRel.Module1

''' <summary>
''' Pipe by schedule and by wall thickness, olets, pipets and safe spans, each opened by its menu
''' item and changed through the lower strip's drop-downs. Expected figures are worked by hand
''' from the shipped tables under src/Database.
''' </summary>
<Collection("Program")>
Public Class PipeBranchTests

    Private Shared Function Cell(col As Integer) As Double
        Return Val([Get](Function() CStr(ActiveDba(1, MainSize, col))))
    End Function

    ''' <summary>The captions a drop-down of the lower strip offers.</summary>
    Private Shared Function Offered(button As Func(Of ToolStripDropDownButton)) As String()
        Return [Get](Function() button().DropDownItems.Cast(Of ToolStripItem)().Where(Function(i) i.Available).Select(Function(i) i.Text).ToArray())
    End Function

    <Fact>
    Public Sub PipeByScheduleShowsTheWeightOfTheChosenSchedule()
        StartTrial()
        Run(Sub() Forms.frmCyvibex.PipeTab1.PerformClick())
        Assert.Equal("Pipe1", ActiveTab)
        Assert.Equal("6"" NB  Sch-STD Pipe by Schedule", Label(1))
        ' PipeSTD row 16: (168.3 - 7.11) x 7.11 x 0.02466 = 28.26 kg/m
        Assert.Equal("Wt =  28.26 kg/m", Label(2))
        Run(Sub() Forms.frmCyvibex.Btn2_12.PerformClick())
        Assert.Equal("XS", Saved("Pipe1", 5))
        Assert.Equal("6"" NB  Sch-XS Pipe by Schedule", Label(1))
        ' PipeXS row 16: (168.3 - 10.97) x 10.97 x 0.02466 = 42.56 kg/m; bore 168.3 - 2 x 10.97
        Assert.Equal("Wt =  42.56 kg/m", Label(2))
        Assert.Contains(146.36, PrintedNumbers())
    End Sub

    <Fact>
    Public Sub PipeByWallThicknessOffersTheWallsOfTheChosenBore()
        StartTrial()
        Run(Sub() Forms.frmCyvibex.PipeTab2.PerformClick())
        Assert.False(Shown("frmYesNo"))
        Assert.Equal("Piwt1", ActiveTab)
        Assert.Equal({"2""", "3""", "4""", "6""", "8"""}, Offered(Function() Forms.frmCyvibex.Btn1))
        Assert.Equal({"3.4", "7.11", "10.97", "18.26", "21.95"}, Offered(Function() Forms.frmCyvibex.Btn2))
        Assert.Equal("6"" Pipe x 7.11 Wall Thickness", Label(1))
        Assert.Equal("Wt =  28.26 kg/m", Label(2))
        ' 7.11 is not a wall of 8": the middle one of its five is taken
        Run(Sub() Forms.frmCyvibex.Btn1_5.PerformClick())
        Assert.Equal("8", Saved("Piwt1", 12))
        Assert.Equal({"3.76", "6.35", "8.18", "12.7", "22.23"}, Offered(Function() Forms.frmCyvibex.Btn2))
        Assert.Equal("8"" Pipe x 6.35 Wall Thickness", Label(1))
        Run(Sub() Forms.frmCyvibex.Btn2_4.PerformClick())
        Assert.Equal("12.7", Saved("Piwt1", 13))
        ' Piwt1_CarbonSteel_Metric 8" x 12.7: weight 64.64 kg/m; bore 219.1 - 2 x 12.7 = 193.7
        Assert.Equal("8"" Pipe x 12.7 Wall Thickness", Label(1))
        Assert.Equal("Wt =  64.64 kg/m", Label(2))
        Assert.Contains(193.7, PrintedNumbers())
    End Sub

    <Fact>
    Public Sub PipeByWallThicknessKeepsItsPipeAcrossUnitChanges()
        StartTrial()
        Run(Sub()
                Forms.frmCyvibex.PipeTab2.PerformClick()
                Forms.frmCyvibex.ToolStripButton9.PerformClick()
            End Sub)
        Dim pick = Sub(box As String, item As String) Run(Sub() CType(Forms.frmConfigs.Controls(box), ComboBox).SelectedItem = item)
        pick("ComboBox2", "Millimeters")
        Assert.Equal("150 Pipe x 7.11 Wall Thickness", Label(1))
        pick("ComboBox1", "Imperial")
        Assert.Equal("150 Pipe x 0.280"" Wall Thickness", Label(1))
        Assert.Equal("0.280", Saved("Piwt1", 13))
        pick("ComboBox2", "Inches")
        Assert.Equal("6"" Pipe x 0.280"" Wall Thickness", Label(1))
        Run(Sub() Forms.frmCyvibex.Btn2_3.PerformClick())
        Assert.Equal("6"" Pipe x 0.432"" Wall Thickness", Label(1))
        pick("ComboBox1", "Metric")
        Assert.Equal("6"" Pipe x 10.97 Wall Thickness", Label(1))
        Assert.Equal("Wt =  42.56 kg/m", Label(2))
    End Sub

    <Fact>
    Public Sub OletGivesItsWeightAndCentreToFace()
        StartTrial()
        Assert.True([Get](Function() Forms.frmCyvibex.WeldedBranchTab1.Available AndAlso Forms.frmCyvibex.WeldedBranchTab2.Available AndAlso Forms.frmCyvibex.mnuSafeSpans.Available))
        Run(Sub()
                Forms.frmCyvibex.mnuWeldedBranches.PerformClick()
                Forms.frmCyvibex.WeldedBranchTab1.PerformClick()
            End Sub)
        Assert.False(Shown("frmYesNo"))
        Assert.Equal("Wbol1", ActiveTab)
        Assert.Equal("6"" x 3/4"" NB Weldolet Sch-STD", Label(1))
        ' WolSTD 3/4" row: height 22, weight 0.16; centre to face = 168.3 / 2 + 22
        Assert.Equal("Weight = 0.16kg", Label(2))
        Assert.Equal(106.15, Cell(10))
        Run(Sub() Forms.frmCyvibex.Btn2_6.PerformClick())
        Assert.Equal("10", Saved("Wbol1", 6))
        ' WolSTD 2" row: height 38, weight 0.8
        Assert.Equal("6"" x 2"" NB Weldolet Sch-STD", Label(1))
        Assert.Equal("Weight = 0.8kg", Label(2))
        Assert.Contains(122.15, PrintedNumbers())
    End Sub

    <Fact>
    Public Sub PipetGivesItsWeightAndCentreToEnd()
        StartTrial()
        Run(Sub() Forms.frmCyvibex.WeldedBranchTab2.PerformClick())
        Assert.Equal("Wbpi1", ActiveTab)
        Assert.Equal("6"" x 3/4"" NB Buttweld Pipet Sch - STD", Label(1))
        ' Wbpi1_STD 3/4" row: height 61, weight 0.18; centre to end = 168.3 / 2 + 61
        Assert.Equal("Weight = 0.18kg", Label(2))
        Assert.Contains(145.15, PrintedNumbers())
        Run(Sub() Forms.frmCyvibex.Btn3_17.PerformClick())
        Assert.Equal("160", Saved("Wbpi1", 5))
        ' Wbpi1_160 3/4" row: weight 0.3
        Assert.Equal("6"" x 3/4"" NB Buttweld Pipet Sch - 160", Label(1))
        Assert.Equal("Weight = 0.3kg", Label(2))
    End Sub

    ''' <summary>
    ''' Span of a 6" STD carbon steel pipe full of water with 25 mm insulation, by the sheet's
    ''' formulas from PipeSTD (OD 168.3, bore 154.08): steel 28.26 + water 19.09 + insulation 2.20
    ''' = 49.55 kg/m, I = 0.0491 (168.3^4 - 154.08^4) mm^4; stress gives 7863 mm, deflection 8959.
    ''' 2" STD (OD 60.3, wall 3.91): stress 4838, deflection 4816.
    ''' </summary>
    <Fact>
    Public Sub SafeSpanIsTheShorterOfStressAndDeflection()
        StartTrial()
        Run(Sub() Forms.frmCyvibex.mnuSafeSpans.PerformClick())
        Assert.Equal("Span1", ActiveTab)
        Assert.Equal("6"" NB  Sch-STD Pipe Safe Span", Label(1))
        Assert.Contains(7863.0, PrintedNumbers())
        Assert.Equal("This span in limited by Stress", Label(3))
        Run(Sub() Forms.frmCyvibex.Btn1_8.PerformClick())
        Assert.Equal("10", Saved("Span1", 2))
        Assert.Equal(4816.0, Cell(16))
        Assert.Equal("This span in limited by Deflection", Label(3))
        ' 1" of insulation weighs as 25 mm, not as 1 mm
        Run(Sub()
                Units = "Imperial" : SaveConfigs() : LoadConfigs()
                Forms.frmCyvibex.Btn1_14.PerformClick()
            End Sub)
        Assert.Equal("1""", [Get](Function() Forms.frmCyvibex.Btn5.Text))
        Assert.Equal(7863.0, Cell(16))
    End Sub

    ''' <summary>
    ''' The branch list runs from 1/2" to the smaller of the run size and the last row of the
    ''' branch table (WolSTD ends at 6"); a branch left larger than a new run size is cut to it.
    ''' </summary>
    <Fact>
    Public Sub BranchSizeStaysWithinTheRunAndTheBranchTable()
        StartTrial()
        Run(Sub() Forms.frmCyvibex.WeldedBranchTab1.PerformClick())
        Run(Sub() Forms.frmCyvibex.Btn1_20.PerformClick())
        Dim branches = Offered(Function() Forms.frmCyvibex.Btn2)
        Assert.Equal(12, branches.Length)
        Assert.Equal("1/2""", branches.First())
        Assert.Equal("6""", branches.Last())
        Run(Sub() Forms.frmCyvibex.Btn2_12.PerformClick())
        Assert.Equal("24"" x 6"" NB Weldolet Sch-STD", Label(1))
        Run(Sub() Forms.frmCyvibex.Btn1_3.PerformClick())
        Assert.Equal({"1/2""", "3/4""", "1"""}, Offered(Function() Forms.frmCyvibex.Btn2))
        Assert.Equal("1"" x 1"" NB Weldolet Sch-STD", Label(1))
        Assert.Equal(7, SmallSize)
    End Sub
End Class
