' Turns a list choice into a stored setting and works out the centre-to-centre spacing between two
' pipes. Each BtnNSelected routine reads the global ItemSelected and uses its button's ToolTipText
' to pick which setting to write. It writes the matching value, then calls SaveSettings and then
' Clicker. The Gpas routines read diameters from ActiveDba for MainSize and SmallSize and halve
' them into the shared radius fields. They add a fixed gap, and insulation in two of them, and
' leave the result in Ans3. SmallSize and the insulation indexes written by the button routines
' feed those spacing calculations.
Option Strict Off
Option Explicit On
Imports System.Math
Partial Module Module1
	
	'The following are for general pipe specifications
    Public Pipe1_Radius, Pipe1_FlangeRadius As Object
    Public Pipe2_Radius, Pipe2_FlangeRadius As Object
    ''' <summary>
    ''' The ToolTipText is compared as exact text, so at most one block runs. An ItemSelected
    ''' outside a block's listed range leaves that setting as it was.
    ''' </summary>
    Public Sub Btn3Selected()
        frmCyvibex.Btn3.ForeColor = Color.White
        If frmCyvibex.Btn3.ToolTipText = "Material" Then
            If ItemSelected = 1 Then Material = "Carbon Steel"
            If ItemSelected = 2 Then Material = "Stainless Steel"
        End If
        If frmCyvibex.Btn3.ToolTipText = "ASME Class" Then
            If ItemSelected = 1 Then ASMEClass = "150#"
            If ItemSelected = 2 Then ASMEClass = "300#"
            If ItemSelected = 3 Then ASMEClass = "400#"
            If ItemSelected = 4 Then ASMEClass = "600#"
            If ItemSelected = 5 Then ASMEClass = "900#"
            If ItemSelected = 6 Then ASMEClass = "1500#"
            If ItemSelected = 7 Then ASMEClass = "2500#"
        End If
        ' ItemSelected is 1-based and offset from LowerLimit: with LowerLimit 3, item 1 gives
        ' SmallSize 3 and item 4 gives SmallSize 6.
        If frmCyvibex.Btn3.ToolTipText = "Pipe 2 Size" Then SmallSize = LowerLimit + ItemSelected - 1 'Must be carefully programmed for unit type
        If frmCyvibex.Btn3.ToolTipText = "Face Type"  Then
            If ItemSelected = 1 Then Face = "RF"
            If ItemSelected = 2 Then Face = "RTJ"
        End If
        ' Only indexes 1 to 9 are accepted. InsThkIndex later selects the pipe 1 insulation value
        ' through InsThkForCalc in Gpas2 and Gpas4.
        If frmCyvibex.Btn3.ToolTipText = "Pipe 1 Insulation Thickness" Then
            If ItemSelected = 1 Then InsThkIndex = 1
            If ItemSelected = 2 Then InsThkIndex = 2
            If ItemSelected = 3 Then InsThkIndex = 3
            If ItemSelected = 4 Then InsThkIndex = 4
            If ItemSelected = 5 Then InsThkIndex = 5
            If ItemSelected = 6 Then InsThkIndex = 6
            If ItemSelected = 7 Then InsThkIndex = 7
            If ItemSelected = 8 Then InsThkIndex = 8
            If ItemSelected = 9 Then InsThkIndex = 9
        End If
        If frmCyvibex.Btn3.ToolTipText = "Schedule" Then
            If ItemSelected = 1 Then Sch = "5s"
            If ItemSelected = 2 Then Sch = "5"
            If ItemSelected = 3 Then Sch = "10s"
            If ItemSelected = 4 Then Sch = "10"
            If ItemSelected = 5 Then Sch = "20"
            If ItemSelected = 6 Then Sch = "30"
            If ItemSelected = 7 Then Sch = "40s"
            If ItemSelected = 8 Then Sch = "STD"
            If ItemSelected = 9 Then Sch = "40"
            If ItemSelected = 10 Then Sch = "60"
            If ItemSelected = 11 Then Sch = "80s"
            If ItemSelected = 12 Then Sch = "XS"
            If ItemSelected = 13 Then Sch = "80"
            If ItemSelected = 14 Then Sch = "100"
            If ItemSelected = 15 Then Sch = "120"
            If ItemSelected = 16 Then Sch = "140"
            If ItemSelected = 17 Then Sch = "160"
            If ItemSelected = 18 Then Sch = "XXS"
        End If
        If frmCyvibex.Btn3.ToolTipText = "Rating" Then
            If ItemSelected = 1 Then Rating = "2000#"
            If ItemSelected = 2 Then Rating = "3000#"
            If ItemSelected = 3 Then Rating = "6000#"
            If ItemSelected = 4 Then Rating = "9000#"
        End If
        ' Runs on every call, even when no tooltip matched, so unchanged settings are saved again
        ' before Clicker.
        SaveSettings()
        Clicker()
    End Sub
    ''' <summary>
    ''' Face, Sch and SmallSize are the same globals that Btn3Selected writes, so whichever button
    ''' ran last sets them.
    ''' </summary>
    Public Sub Btn4Selected()
        frmCyvibex.Btn4.ForeColor = Color.White
        If frmCyvibex.Btn4.ToolTipText = "Face Type" Then
            If ItemSelected = 1 Then Face = "RF"
            If ItemSelected = 2 Then Face = "RTJ"
        End If
        If frmCyvibex.Btn4.ToolTipText = "Full or Empty" Then
            If ItemSelected = 1 Then FullorEmpty = "Full"
            If ItemSelected = 2 Then FullorEmpty = "Empty"
        End If
        ' Writes ASMEClass2, kept apart from the ASMEClass that Btn3Selected sets.
        If frmCyvibex.Btn4.ToolTipText = "Pipe 2 ASME Class" Then
            If ItemSelected = 1 Then ASMEClass2 = "150#"
            If ItemSelected = 2 Then ASMEClass2 = "300#"
            If ItemSelected = 3 Then ASMEClass2 = "400#"
            If ItemSelected = 4 Then ASMEClass2 = "600#"
            If ItemSelected = 5 Then ASMEClass2 = "900#"
            If ItemSelected = 6 Then ASMEClass2 = "1500#"
            If ItemSelected = 7 Then ASMEClass2 = "2500#"
        End If
        If frmCyvibex.Btn4.ToolTipText = "Pipe 2 Size" Then SmallSize = LowerLimit + ItemSelected - 1 'Must be carefully programmed for unit type
        If frmCyvibex.Btn4.ToolTipText = "Schedule" Then
            If ItemSelected = 1 Then Sch = "5s"
            If ItemSelected = 2 Then Sch = "5"
            If ItemSelected = 3 Then Sch = "10s"
            If ItemSelected = 4 Then Sch = "10"
            If ItemSelected = 5 Then Sch = "20"
            If ItemSelected = 6 Then Sch = "30"
            If ItemSelected = 7 Then Sch = "40s"
            If ItemSelected = 8 Then Sch = "STD"
            If ItemSelected = 9 Then Sch = "40"
            If ItemSelected = 10 Then Sch = "60"
            If ItemSelected = 11 Then Sch = "80s"
            If ItemSelected = 12 Then Sch = "XS"
            If ItemSelected = 13 Then Sch = "80"
            If ItemSelected = 14 Then Sch = "100"
            If ItemSelected = 15 Then Sch = "120"
            If ItemSelected = 16 Then Sch = "140"
            If ItemSelected = 17 Then Sch = "160"
            If ItemSelected = 18 Then Sch = "XXS"
        End If
        ' InsThk2Index is the pipe 2 counterpart of InsThkIndex and is read the same way by the
        ' insulated spacing routines.
        If frmCyvibex.Btn4.ToolTipText = "Pipe 2 Insulation Thickness" Then
            If ItemSelected = 1 Then InsThk2Index = 1
            If ItemSelected = 2 Then InsThk2Index = 2
            If ItemSelected = 3 Then InsThk2Index = 3
            If ItemSelected = 4 Then InsThk2Index = 4
            If ItemSelected = 5 Then InsThk2Index = 5
            If ItemSelected = 6 Then InsThk2Index = 6
            If ItemSelected = 7 Then InsThk2Index = 7
            If ItemSelected = 8 Then InsThk2Index = 8
            If ItemSelected = 9 Then InsThk2Index = 9
        End If
        SaveSettings()
        Clicker()
    End Sub
    ''' <summary>
    ''' The "Insulation Thickness" choice here writes the same InsThkIndex as Btn3's "Pipe 1
    ''' Insulation Thickness".
    ''' </summary>
    Public Sub Btn5Selected()
        frmCyvibex.Btn5.ForeColor = Color.White
        If frmCyvibex.Btn5.ToolTipText = "Insulation Thickness" Then
            If ItemSelected = 1 Then InsThkIndex = 1
            If ItemSelected = 2 Then InsThkIndex = 2
            If ItemSelected = 3 Then InsThkIndex = 3
            If ItemSelected = 4 Then InsThkIndex = 4
            If ItemSelected = 5 Then InsThkIndex = 5
            If ItemSelected = 6 Then InsThkIndex = 6
            If ItemSelected = 7 Then InsThkIndex = 7
            If ItemSelected = 8 Then InsThkIndex = 8
            If ItemSelected = 9 Then InsThkIndex = 9
        End If
        If frmCyvibex.Btn5.ToolTipText = "Pipe 2 ASME Class" Then
            If ItemSelected = 1 Then ASMEClass2 = "150#"
            If ItemSelected = 2 Then ASMEClass2 = "300#"
            If ItemSelected = 3 Then ASMEClass2 = "400#"
            If ItemSelected = 4 Then ASMEClass2 = "600#"
            If ItemSelected = 5 Then ASMEClass2 = "900#"
            If ItemSelected = 6 Then ASMEClass2 = "1500#"
            If ItemSelected = 7 Then ASMEClass2 = "2500#"
        End If
        SaveSettings()
        Clicker()
    End Sub
    ''' <summary>
    ''' Only one tooltip is handled; any other text changes nothing but still saves and calls
    ''' Clicker.
    ''' </summary>
    Public Sub Btn6Selected()
        frmCyvibex.Btn6.ForeColor = Color.White
        If frmCyvibex.Btn6.ToolTipText = "Pipe 2 Insulation Thickness" Then
            If ItemSelected = 1 Then InsThk2Index = 1
            If ItemSelected = 2 Then InsThk2Index = 2
            If ItemSelected = 3 Then InsThk2Index = 3
            If ItemSelected = 4 Then InsThk2Index = 4
            If ItemSelected = 5 Then InsThk2Index = 5
            If ItemSelected = 6 Then InsThk2Index = 6
            If ItemSelected = 7 Then InsThk2Index = 7
            If ItemSelected = 8 Then InsThk2Index = 8
            If ItemSelected = 9 Then InsThk2Index = 9
        End If
        SaveSettings()
        Clicker()
    End Sub
    ''' <summary>
    ''' No tooltip test is made, so any call with ItemSelected 1 to 8 sets SafeGap as a string. The
    ''' spacing routines below use their own fixed gap and do not read SafeGap.
    ''' </summary>
    Public Sub Btn7Selected()
        frmCyvibex.Btn6.ForeColor = Color.White
        If ItemSelected = 1 Then SafeGap = "25"
        If ItemSelected = 2 Then SafeGap = "40"
        If ItemSelected = 3 Then SafeGap = "50"
        If ItemSelected = 4 Then SafeGap = "65"
        If ItemSelected = 5 Then SafeGap = "75"
        If ItemSelected = 6 Then SafeGap = "100"
        If ItemSelected = 7 Then SafeGap = "150"
        If ItemSelected = 8 Then SafeGap = "200"
        SaveSettings()
        Clicker()
    End Sub
    ''' <summary>
    ''' Bare pipe to bare pipe: with diameters 100 and 60 in Metric, the result is 50 + 25 + 30 =
    ''' 105 before FormatDim.
    ''' </summary>
    Public Sub Gpas1_CalcSpacing()
        ' Val yields 0 for blank or non-numeric text, which makes the radius 0.
        Pipe1_Radius = Val(ActiveDba(1, MainSize, 3)) / 2' No Insulation Mods for Flanges
        Pipe2_Radius = Val(ActiveDba(1, SmallSize, 3)) / 2
        ' Any Units value other than exactly "Metric" takes 25.4.
        If Units = "Metric" Then AnyInt = 25 Else AnyInt = 25.4 'This selects 'Safe' gap
        ' With Option Strict Off, the Object sum is converted to text in TempString. FormatDim
        ' then works on it, and Ans3 takes the formatted result.
        TempString = Pipe1_Radius + AnyInt + Pipe2_Radius
        FormatDim()
        Ans3 = TempString
    End Sub
    ''' <summary>
    ''' Same as Gpas1 but adds each pipe's insulation once on its own side of the gap.
    ''' </summary>
    Public Sub Gpas2_CalcSpacing()
        Pipe1_Radius = Val(ActiveDba(1, MainSize, 3)) / 2' No Insulation Mods for Flanges
        Pipe2_Radius = Val(ActiveDba(1, SmallSize, 3)) / 2
        If Units = "Metric" Then AnyInt = 25 Else AnyInt = 25.4 'This selects 'Safe' gap
        ' For example, in Metric with radii 50 and 30 and insulation values 40 and 25, the sum is
        ' 50 + 40 + 25 + 30 + 25 = 170.
        TempString = Pipe1_Radius + InsThkForCalc(InsThkIndex) + AnyInt + Pipe2_Radius + InsThkForCalc(InsThk2Index)
        FormatDim()
        Ans3 = TempString
    End Sub
    ''' <summary>
    ''' Flange beside pipe: two layouts are tried, pipe 1 flange beside the pipe 2 body and pipe 2
    ''' flange beside the pipe 1 body. The larger spacing is kept.
    ''' </summary>
    Public Sub Gpas3_CalcSpacing()
        Pipe1_Radius = Val(ActiveDba(1, MainSize, 3)) / 2
        A = Val(ActiveDba(2, MainSize, 3)) / 2
        Pipe1_FlangeRadius = Val(ActiveDba(2, MainSize, 3)) / 2
        Pipe2_Radius = Val(ActiveDba(1, SmallSize, 3)) / 2
        ' Pipe 2's flange diameter comes from row 3 of ActiveDba, while pipe 1's comes from row 2.
        Pipe2_FlangeRadius = Val(ActiveDba(3, SmallSize, 3)) / 2
        If Units = "Metric" Then AnyInt = 25 Else AnyInt = 25.4 'This selects 'Safe' gap
        ' For example, in Metric with pipe 1 diameters 100 and 200 and pipe 2 diameters 60 and
        ' 150, Ans1 = 100 + 25 + 30 = 155 and Ans2 = 75 + 25 + 50 = 150.
        Ans1 = Pipe1_FlangeRadius + AnyInt + Pipe2_Radius
        Ans2 = Pipe2_FlangeRadius + AnyInt + Pipe1_Radius
        ' CDbl forces a numeric rather than a text comparison, and a tie keeps Ans1. Ans3 gets the
        ' raw number here, with no FormatDim step.
        If CDbl(Ans2) > CDbl(Ans1) Then Ans3 = Ans2 Else Ans3 = Ans1
    End Sub
    ''' <summary>
    ''' Gpas3 with insulation added for both pipes in each layout.
    ''' </summary>
    Public Sub Gpas4_CalcSpacing()
        Pipe1_Radius = Val(ActiveDba(1, MainSize, 3)) / 2
        A = Val(ActiveDba(2, MainSize, 3)) / 2
        Pipe1_FlangeRadius = Val(ActiveDba(2, MainSize, 3)) / 2
        Pipe2_Radius = Val(ActiveDba(1, SmallSize, 3)) / 2
        Pipe2_FlangeRadius = Val(ActiveDba(3, SmallSize, 3)) / 2
        If Units = "Metric" Then AnyInt = 25 Else AnyInt = 25.4 'This selects 'Safe' gap
        ' Both candidates add the same two insulation values, so they cancel in the comparison.
        ' The choice depends only on flange radius versus pipe radius.
        Ans1 = Pipe1_FlangeRadius + InsThkForCalc(InsThkIndex) + AnyInt + Pipe2_Radius + InsThkForCalc(InsThk2Index)
        Ans2 = Pipe2_FlangeRadius + InsThkForCalc(InsThk2Index) + AnyInt + Pipe1_Radius + InsThkForCalc(InsThkIndex)
        ' As in Gpas3, the larger candidate wins, a tie keeps Ans1, and the value is left
        ' unformatted.
        If CDbl(Ans2) > CDbl(Ans1) Then Ans3 = Ans2 Else Ans3 = Ans1
    End Sub
End Module
