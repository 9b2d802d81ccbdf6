Imports TelvaRel.Module1

''' <summary>
''' The calculators take typed input through their data-input forms, opened by the lower-strip
''' buttons as a user clicks them. Expected results are worked out by hand from the code's formulas,
''' Database\Pipe\PipeSTD.csv (10" row 18: OD 273 mm) and Database\Pwal\Carbon Steel.csv.
''' </summary>
<Collection("Program")>
Public Class CalculatorTests

    ''' <summary>Reaches a tab the way the history and the tab picker do (Pwal1, Ptem1, Psiz1 have no visible menu).</summary>
    Private Shared Sub Open(tab As String)
        ' Setting ActiveTab, saving it and calling Clicker in that order opens tabs that no
        ' visible menu entry reaches.
        Run(Sub()
                ActiveTab = tab
                SaveActiveTab()
                Clicker()
            End Sub)
    End Sub

    ''' <summary>Types into the form's box and presses OK; the form is fetched afresh, as the validators may have replaced it.</summary>
    Private Shared Sub Type(form As Func(Of Form), text As String)
        ' Controls are looked up by name, so every data-input form must keep its box named
        ' TextBox1 and its OK button named Button1.
        Run(Sub()
                form().Controls("TextBox1").Text = text
                CType(form().Controls("Button1"), Button).PerformClick()
            End Sub)
    End Sub

    ''' <summary>
    ''' Reads the box before typing, so a test sees the stored value the form opened with.
    ''' </summary>
    Private Shared Function Box(form As Func(Of Form)) As String
        Return [Get](Function() form().Controls("TextBox1").Text)
    End Function

    ''' <summary>
    ''' Reads column col of the first table at the current MainSize row, which is where the
    ''' calculators' results are checked.
    ''' </summary>
    Private Shared Function Cell(col As Integer) As String
        Return [Get](Function() CStr(ActiveDba(1, MainSize, col)))
    End Function

    <Fact>
    Public Sub PipeFlexibilityTakesTypedDistanceAndTemperature()
        StartTrial()
        ' The Pipe Flexibility menu opens on Fxly2, where Btn5 opens the distance box and Btn4
        ' opens the temperature box.
        Run(Sub() Forms.frmCyvibex.mnuPipeFlexibility.PerformClick())
        Assert.Equal("Fxly2", ActiveTab)
        Dim fxly As Func(Of Form) = Function() Forms.frmDataInput_Fxly

        Run(Sub() Forms.frmCyvibex.Btn5.PerformClick())
        Assert.True(Shown("frmDataInput_Fxly"))
        ' 2000 is the stored distance shown before anything is typed.
        Assert.Equal("2000", Box(fxly))
        Type(fxly, "10000")
        ' Calc_LoopLeg, carbon steel, 86 to 176 C: 0.65 * (273 / 25.4 * 90 * 10000) ^ 0.5 = 2021.6;
        ' growth 0.012 * 90 * 10000 / 1000 / 2 = 5.4
        Assert.False(Shown("frmDataInput_Fxly"))
        Assert.Equal(10000, Length)
        ' The typed distance must reach both Length and Fxly2's saved settings at entry 21.
        Assert.Equal("10000", Saved("Fxly2", 21))
        Assert.Equal(2021.62, Math.Round(Val(Cell(16)), 2))
        Assert.Equal(5.4, Math.Round(Val(Cell(17)), 3))
        Assert.Equal("Fxly2", [Get](Function() CurrentDxf))

        ' A design temperature below ambient shows the contraction drawing.
        Run(Sub() Forms.frmCyvibex.Btn4.PerformClick())
        Assert.Equal("176", Box(fxly))
        Type(fxly, "20")
        Assert.Equal(20, DesTemp)
        ' From 86 down to 20 C is 66 degrees, so 0.012 * 66 * 10000 / 1000 / 2 = 3.96.
        Assert.Equal(3.96, Math.Round(Val(Cell(17)), 3))
        Assert.Equal("Fxly2a", [Get](Function() CurrentDxf))
    End Sub

    <Fact>
    Public Sub WallThicknessTakesTypedTemperature()
        StartTrial()
        Run(Sub() Forms.frmCyvibex.mnuPipeFlexibility.PerformClick())
        Open("Pwal1")
        ' Before a temperature is typed, none of labels 1 to 7 carries a Temp: line.
        Assert.DoesNotContain(Enumerable.Range(1, 7).Select(AddressOf Label), Function(l) l.Contains("Temp:"))
        Dim pwal As Func(Of Form) = Function() Forms.frmDataInput_Pwal
        Run(Sub() Forms.frmCyvibex.Btn4.PerformClick())
        Assert.True(Shown("frmDataInput_Pwal"))
        Assert.Equal("176", Box(pwal))
        Type(pwal, "260")
        ' 260 C = 500 F: chart row 500 F, 18.9 ksi. 100 Barg = 1450.38 psi, OD 10.748 in:
        ' 1450.38 * 10.748 / (2 * 18900) = 0.4124 + 0.06 in = 0.4724 / (1 - 0.125) = 0.5399 in = 13.71 mm
        Assert.False(Shown("frmDataInput_Pwal"))
        Assert.Equal(260, DesTemp)
        Assert.Equal("260", Saved("Pwal1", 20))
        ' The thickness is compared as text, so it must show exactly two decimals.
        Assert.Equal("13.71", Cell(10))
        Assert.Equal("Pwal1", [Get](Function() CurrentDxf))
    End Sub

    <Fact>
    Public Sub WallThicknessRejectsTextAndPressureOutOfRange()
        StartTrial()
        Open("Pwal1")
        Dim pwal As Func(Of Form) = Function() Forms.frmDataInput_Pwal
        ' On Pwal1, Btn3 opens the pressure box, which shows the stored 100.
        Run(Sub() Forms.frmCyvibex.Btn3.PerformClick())
        Assert.Equal("100", Box(pwal))
        ' Non-numeric text is refused with a message, and the stored pressure is not touched.
        Type(pwal, "ten")
        Assert.Contains("Please enter a valid numerical value", Messages)
        ' 1500 is above the 1400 Barg limit, so the value is refused and the form reopens showing
        ' 100.
        Type(pwal, "1500")
        Assert.Contains("Maximum Pressure for Calculation is 1400 Barg", Messages)
        ' The validator reopened the form with the stored value.
        Assert.True(Shown("frmDataInput_Pwal"))
        Assert.Equal("100", Box(pwal))
        Assert.Equal(100, Val(DesignPressure))
    End Sub

    <Fact>
    Public Sub WallThicknessRejectsCorrosionAllowanceOutOfRangeInInches()
        StartTrial()
        ' Units is changed, saved and then reloaded, so the later defaults and limits are read in
        ' inches.
        Run(Sub()
                Units = "Imperial"
                SaveConfigs()
                LoadConfigs()
            End Sub)
        Open("Pwal1")
        Dim pwal As Func(Of Form) = Function() Forms.frmDataInput_Pwal
        Run(Sub() Forms.frmCyvibex.Btn5.PerformClick())
        ' 0.06 is the stored corrosion allowance in inches.
        Assert.Equal("0.06", Box(pwal))
        ' 0.5 in is above the 0.375 in limit, so CorrosionAllowance keeps 0.06.
        Type(pwal, "0.5")
        Assert.Contains("Maximum Corrosion Allowance for Calculation is 0.375 Inches", Messages)
        Assert.True(Shown("frmDataInput_Pwal"))
        Assert.Equal(0.06, Val(CorrosionAllowance))
    End Sub

    <Fact>
    Public Sub FlangeSafePressureTakesTypedTemperature()
        StartTrial()
        Open("Ptem1")
        Dim ptem As Func(Of Form) = Function() Forms.frmDataInput_Ptem
        ' On Ptem1, Btn2 opens the temperature box, which shows the stored 176.
        Run(Sub() Forms.frmCyvibex.Btn2.PerformClick())
        Assert.True(Shown("frmDataInput_Ptem"))
        Assert.Equal("176", Box(ptem))
        Type(ptem, "150")
        ' 150 C = 302 F, 150# band 300-400 F (230-200 psig): 230 - 30 * 0.02 = 229.4 psig = 15.817 Barg
        Assert.False(Shown("frmDataInput_Ptem"))
        Assert.Equal(150, DesTemp)
        ' Label2 carries the result rounded to three decimals.
        Assert.Equal("Maximum Pressure = 15.817 Barg", [Get](Function() Forms.frmCyvibex.Label2.Text))
        Assert.Equal("Ptem1_C_Metric", [Get](Function() CurrentDxf))
    End Sub

    <Fact>
    Public Sub FlangeSafePressureRejectsTextAndTemperatureOutOfRange()
        StartTrial()
        Open("Ptem1")
        Dim ptem As Func(Of Form) = Function() Forms.frmDataInput_Ptem
        Run(Sub() Forms.frmCyvibex.Btn2.PerformClick())
        Type(ptem, "hot")
        Assert.Contains("Please enter a valid numerical value", Messages)
        Assert.Equal("176", Box(ptem))
        ' 600 C is above the 538 C limit, so DesTemp stays at 176.
        Type(ptem, "600")
        Assert.Contains("Maximum Temperature for Calculation is 538 Deg C", Messages)
        Assert.True(Shown("frmDataInput_Ptem"))
        Assert.Equal(176, DesTemp)
    End Sub

    <Fact>
    Public Sub PipeSizeTakesTypedFlowRate()
        StartTrial()
        Run(Sub()
                Units = "Imperial"
                SaveConfigs()
                LoadConfigs()
            End Sub)
        Open("Psiz1")
        Dim psiz As Func(Of Form) = Function() Forms.frmDataInput_Psiz
        ' On Psiz1, Btn3 opens the flow-rate box, which shows the stored 1000.
        Run(Sub() Forms.frmCyvibex.Btn3.PerformClick())
        Assert.True(Shown("frmDataInput_Psiz"))
        Assert.Equal("1000", Box(psiz))
        Type(psiz, "500")
        ' Water in carbon steel: 32.5 / 63 ^ (1/3) * (1 - 1/2000) * (1 - 0.046/2.5) = 8.013 ft/sec;
        ' 500 gpm = 1.114 cu ft/sec; (1.114 * 4 / (8.013 * 3.14)) ^ 0.5 * 12 = 5.05 in
        Assert.False(Shown("frmDataInput_Psiz"))
        Assert.Equal(500, Val(Flowrate))
        Assert.Equal("Optimum Velocity 8.013 ft/sec", [Get](Function() Forms.frmCyvibex.Label2.Text))
        ' The size is shown in inches with two decimals and a trailing inch mark.
        Assert.Equal("5.05""", Cell(10))
        Assert.Equal("Psiz1", [Get](Function() CurrentDxf))
    End Sub

    <Fact>
    Public Sub PipeSizeRejectsTextAndFlowRateOutOfRange()
        StartTrial()
        Run(Sub()
                Units = "Imperial"
                SaveConfigs()
                LoadConfigs()
            End Sub)
        Open("Psiz1")
        Dim psiz As Func(Of Form) = Function() Forms.frmDataInput_Psiz
        Run(Sub() Forms.frmCyvibex.Btn3.PerformClick())
        Type(psiz, "lots")
        Assert.Contains("Please enter a valid numerical value", Messages)
        Assert.Equal("1000", Box(psiz))
        ' 50000 is above the 45000 limit, so Flowrate keeps 1000 and the form reopens.
        Type(psiz, "50000")
        Assert.Contains("Maximum Flow Rate for Calculation is 45000 gmp", Messages)
        Assert.True(Shown("frmDataInput_Psiz"))
        Assert.Equal(1000, Val(Flowrate))
    End Sub
End Class
