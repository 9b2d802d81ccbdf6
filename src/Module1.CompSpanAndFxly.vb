Partial Module Module1


    Public DefMax, Rad As Object

    Public Total_Wt_Mtr As Object
    Public Insul_Wt_Mtr As Object

    Public Kg_Per_WtrMtr As Object
    Public Kg_Per_Mtr As Object
    Public vol As Object
    Public OD As Object

    Public YoungsModulus_Imperial, LimitingStress_Imperial, Density_Imperial As Object
    Public YoungsModulus, LimitingStress, Density As Object

    Public xx As Object


    '
    'Stuff needed for Component 1 (90 Elbow and Reducing Tee), Span1, Fxly1
    '

    Sub Comp1()

        '(Standard Fitting) 90 Elbow and (STD Fitting) Tee

        SubTab = "Comp1aa"
        TabbCount = 1
        TabbQty = 1          '(GotoForm() uses this to create correct amount of tabs)
        MinMainSize = 6     'min size eg 10NB
        HigherLimit = MainSize

        If Units = "Imperial" Then
            'Getting right database here
            DataBaseName1 = "FLG_Imperial_" + Mid(ASMEClass, 1, Len(ASMEClass) - 1)
            DataBaseName2 = "90Elbow_Imperial_STD"              'Sizes comming from here Standard fitting attached to line 
            DataBaseName3 = "ReducingTee_Imperial_STD"                    'Sizes comming from here Standard fitting attached to line 
        Else
            'Getting right database here
            DataBaseName1 = "Flg" + Mid(ASMEClass, 1, Len(ASMEClass) - 1)
            DataBaseName2 = "90ElbowSTD"              'Sizes comming from here Standard fitting attached to line 
            DataBaseName3 = "ReducingTeeSTD"
        End If
        DataFolder1 = "Flom"
        DataFolder2 = "Flom"
        DataFolder3 = "Ftbw"

        ' The face dimension column moves with FaceIndex; the check below reads this column.
        Sensor1 = 3 + FaceIndex 'Find Face Column (Face to Socket,LF, WHF etc)
        Sensor2 = 3 'Sizes are Dim A
        Sensor3 = 3 'WGHDSE

        'Every load up
        LoadDataBase1()
        LoadDataBase2()
        LoadDataBase3()

        'First Run Only
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            Call SaveSettings()
            Call Clicker()
        End If

        'Labels
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Small Size"
        frmCyvibex.Btn3.ToolTipText = "ASME Class"
        frmCyvibex.Btn4.ToolTipText = "Face Type"

        Call DesigBtns()

        ChkType = "U_F_C_Z_M" '=U only if A->Z Dims are done,

        ' A blank or N/A cell means no data for this size and class, so the headers and form are
        ' skipped.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            Call ErrorMessageSizeClass()
        Else
            Call Comp1_Headers()
            Call GotoForm()
        End If
    End Sub

    Sub Comp1_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) + ListUnitsSign + " x " + ActiveDba(1, SmallSize, ListCol) + ListUnitsSign + " " + ASMEClass + " " + Face + " " + Title
        frmCyvibex.Label2.Text = "Weld gap allowance = 0"

        ' Columns 10 to 22 of the main row are overwritten on every call from tables 2 and 3, so
        ' anything stored there is lost.
        ActiveDba(1, MainSize, 10) = ActiveDba(3, MainSize, 4)
        ActiveDba(1, MainSize, 11) = ActiveDba(2, MainSize, 5)
        ActiveDba(1, MainSize, 12) = ActiveDba(2, MainSize, 7)

        ActiveDba(1, MainSize, 13) = ActiveDba(1, MainSize, 3 + FaceIndex)
        ' Table 3 keeps one column per small size, offset by 2.
        ActiveDba(1, MainSize, 14) = ActiveDba(3, MainSize, SmallSize + 2)
        ' Str puts a leading space before positive numbers, and Val reads blank or text cells as
        ' 0; 100 and 50 give " 150".
        ActiveDba(1, MainSize, 15) = Str(Val(ActiveDba(1, MainSize, 3 + FaceIndex)) + Val(ActiveDba(2, MainSize, 5)))
        ActiveDba(1, MainSize, 16) = Str(Val(ActiveDba(3, MainSize, 4)) + Val(ActiveDba(1, MainSize, 3 + FaceIndex)))
        ActiveDba(1, MainSize, 17) = Str(Val(ActiveDba(2, MainSize, 5)) + Val(ActiveDba(3, MainSize, 4)))
        ' Reads columns 12 and 13 written just above, so those lines must come first.
        ActiveDba(1, MainSize, 18) = Str(Val(ActiveDba(1, MainSize, 13)) + Val(ActiveDba(1, MainSize, 12)))

        ActiveDba(1, MainSize, 19) = Str(Val(ActiveDba(1, MainSize, 12)) * 2)
        ' 0.7853985 rad is 45°; a column 12 of 100 gives column 19 of 200 and column 20 of 141.42.
        ActiveDba(1, MainSize, 20) = Str(System.Math.Round(Math.Sin(0.7853985) * Val(ActiveDba(1, MainSize, 19)), 2))


        ActiveDba(1, MainSize, 21) = (ActiveDba(1, SmallSize, 3 + FaceIndex))
        ' Needs column 14 from above and column 21 from the SmallSize row.
        ActiveDba(1, MainSize, 22) = Str(Val(ActiveDba(1, MainSize, 14)) + Val(ActiveDba(1, MainSize, 21)))

        frmCyvibex.Label7.Text = ActivitySpecLong
        ' Places Label7 bottom-right at half the status strip width, 8 px clear of it.
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub


    Sub Span1()

        SubTab = "Span1a"
        TabbCount = 1
        TabbQty = 1          '(GotoForm() uses this to create correct amount of tabs)
        MinMainSize = 3     'min size eg 10NB

        DataBaseName1 = "Pipe" + Sch
        DataFolder1 = "Pipe"
        Sensor1 = 4 'Find Pressure rating (STD,XH etc)

        LoadDataBase1()

        'First run only
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            Call SaveSettings()
            Call Clicker()
        End If

        'Labels
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Schedule"
        frmCyvibex.Btn3.ToolTipText = "Material"
        frmCyvibex.Btn4.ToolTipText = "Full or Empty"
        frmCyvibex.Btn5.ToolTipText = "Insulation Thickness"

        Call DesigBtns()

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            Call ErrorMessageSizeSchedule()
        Else
            Call Span1_Headers()
            Call GotoForm()
        End If

    End Sub


    Sub Span1_Headers()

        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) + ListUnitsSign + " NB  Sch-" + Sch + " " + Title

        'Insulation Thickness

        TempString = ActiveDba(1, MainSize, 7)
        ' FormatDim reads TempString, so it has to be set first.
        Call FormatDim() 'Sort out Dim Z into mm,000 if needed, when reading dims from dba and writing them somewhere


        frmCyvibex.Label2.Text = "For parameters please refer to the 'About' form."

        'Calculates Safe Span, writes values for Stress, Deflection and Actual used into Ans1,Ans2,Ans3
        'Limitedby states which one is the smallest
        Call Calc_Safe_Span()
        ' Calc_Safe_Span must have run first, since Ans3 is only set there.
        ActiveDba(1, MainSize, 16) = Ans3

        frmCyvibex.Label3.Text = "This span in limited by " + LimitedBy
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8
        frmCyvibex.Label6.Text = "These spans can be used for vertical guide spacing."


        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub

    ''' <summary>
    ''' Only "Carbon Steel" and "Stainless Steel" set these constants; any other Material leaves the
    ''' values from the last run in place.
    ''' </summary>
    Sub Calc_Safe_Span()

        'Take YoungsModulus from right TABLE UNIT 2!
        If Material = "Carbon Steel" Then
            YoungsModulus = 203395 'MPa
            LimitingStress = 22 'Metric MPa
            Density = 7850 'Kg/m3
            YoungsModulus_Imperial = 13169 'Psi
            LimitingStress_Imperial = 1.4 'ksi
            Density_Imperial = 490 'lb/ft3
        End If

        If Material = "Stainless Steel" Then
            YoungsModulus = 195121 'MPa
            LimitingStress = 24 'Metric MPa
            Density = 8000 'Kg/m3
            YoungsModulus_Imperial = 12633 'Psi
            LimitingStress_Imperial = 1.6 'ksi
            Density_Imperial = 499 'lb/ft3
        End If

        OD = Val(ActiveDba(1, MainSize, 3)) 'Size OD in mm from dba
        ' ID is OD less two walls; OD 60.3 with wall 3.91 gives 52.48.
        ID = Val(ActiveDba(1, MainSize, 3)) - (Val(ActiveDba(1, MainSize, 4)) * 2) 'Fitting ID in mm from dba
        ' These must run after OD and ID are set and before the span formulas, which read their
        ' results.
        Call CalcInsulWt()                        'returns value for Insul_Wt_Mtr = insulation weight per meter (from InsThkIndex)
        Call ClacWeightPerMtr_ForSafeSpan()       'returns value for Kg_Per_Mtr   = weight per meter of Empty Pipe (No water and no insulation)
        Call ClacWeightPerMtrAndWtr_ForSafeSpan() 'returns value for Kg_Per_WtrMtr = weight per meter of water in the Pipe
        Call CalcMomentOfInertia_ForSafeSpan()    'calculate Moment of Inertia (Base on Fitting ID and OD)

        ' Any other FullorEmpty value leaves Total_Wt_Mtr from the last run.
        If FullorEmpty = "Empty" Then
            Total_Wt_Mtr = Kg_Per_Mtr + Insul_Wt_Mtr
        End If

        If FullorEmpty = "Full" Then
            Total_Wt_Mtr = Kg_Per_Mtr + Kg_Per_WtrMtr + Insul_Wt_Mtr
        End If

        Rad = OD / 2

        'Do both calculation here UNITS1

        'Stress Max Safe Span (1)
        xx = (((LimitingStress / 10 * 10 * I) / ((Total_Wt_Mtr / 1000) * Rad)))
        AnyInt = xx ^ 0.5
        Ans1 = Str(AnyInt)


        'Deflection Max Safe Span (2)
        e = YoungsModulus * 0.1019716212978
        ' e is E converted from MPa to kgf/mm² so it matches weights in kg; 203395 gives about
        ' 20741. Allowed deflection is 8, rising to 13 when OD is over 65 mm.
        DefMax = 8
        If OD > 65 Then DefMax = 13
        xx = (((DefMax * 1920 * e * I)) / ((19 * Total_Wt_Mtr) / 1000))
        Ans2 = xx ^ 0.25


        ' The shorter span governs, and LimitedBy names the check that produced it.
        If Val(Ans2) < Val(Ans1) Then
            ' Rounding happens before the divide by 100, so Ans3 ends up a whole number;
            ' Math.Round sends halves to the even neighbour.
            Ans3 = Str(System.Math.Round((Val(Ans2) * 100) / 100))
            LimitedBy = "Deflection"
        Else
            Ans3 = Str(System.Math.Round((Val(Ans1) * 100) / 100))
            LimitedBy = "Stress"
        End If

    End Sub

    Sub CalcInsulWt()
        ' 0.000000145 kg/mm³ is 145 kg/m³.
        InsulationDensity = 0.000000145    'kG/mm3
        OD1 = Val(ActiveDba(1, MainSize, 3))
        ' InsThkIndex must be a valid index into InsThkForCalc, which holds the thickness in mm
        ' in both unit systems (1" is 25).
        OD2 = Val(ActiveDba(1, MainSize, 3)) + (InsThkForCalc(InsThkIndex) * 2)
        ' Annulus area in mm² between pipe OD and insulation OD; times 1000 mm gives volume per
        ' metre. OD 60.3 with 50 thick gives about 17326 mm² and 2.51 kg/m.
        Area = ((3.1416 * OD2 ^ 2) / 4) - ((3.1416 * OD1 ^ 2) / 4)
        Volume = (Area * 1000)
        Insul_Wt_Mtr = Volume * InsulationDensity
    End Sub

    ''' <summary>
    ''' mm² times 1000 mm is mm³ per metre; times kg/m³ over 1e9 gives kg/m, rounded to 2 places. OD
    ''' 60.3 and ID 52.48 give about 5.44 kg/m.
    ''' </summary>
    Sub ClacWeightPerMtr_ForSafeSpan()
        'Worksheet Att 5 pg 13
        vol = (((3.1415927 * OD ^ 2) / 4) - (3.1415927 * ID ^ 2 / 4)) * 1000
        Kg_Per_Mtr = (vol * Density) / 1000000000 'Steel weight/M
        Kg_Per_Mtr = Math.Round(Kg_Per_Mtr * 100) / 100
    End Sub

    ''' <summary>
    ''' Bore area in mm² divided by 1000 is the kg of water in one metre, scaled by 1.024. ID 52.48
    ''' gives about 2.22 kg/m.
    ''' </summary>
    Sub ClacWeightPerMtrAndWtr_ForSafeSpan()
        'Worksheet Att.1 page 17, water/M = Area (m2) * 1M * density water 1.024 metric, 8.54 imperial
        Kg_Per_WtrMtr = (3.1415927 * (ID ^ 2) / 4) / 1000 * 1.024
    End Sub

    Sub CalcMomentOfInertia_ForSafeSpan()
        'MomentOfInertia
        I = 0.0491 * ((OD ^ 4) - (ID ^ 4))
    End Sub

    Sub Fxly1()

        SubTab = "Fxly1a"
        TabbCount = 1
        ' Fxly1 and Fxly2 share a two-tab form; TabbCount picks which tab this is.
        TabbQty = 2
        MinMainSize = 3     'min size eg 10NB

        DataBaseName1 = "Pipe" + Sch
        DataFolder1 = "Pipe"
        Sensor1 = 4 'Find Pressure rating (STD,XH etc)

        LoadDataBase1()

        'First run only
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            Call SaveSettings()
            Call Clicker()
        End If

        'Labels
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Material"
        frmCyvibex.Btn3.ToolTipText = "Ambient Temperature"
        frmCyvibex.Btn4.ToolTipText = "Design Temperature"
        frmCyvibex.Btn5.ToolTipText = "Distance To Anchor"

        Call DesigBtns()

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            Call ErrorMessageSizeSchedule()
        Else
            Call Fxly1_Headers()
            Call GotoForm()
        End If

    End Sub

    Sub Fxly2()

        SubTab = "Fxly2a"
        TabbCount = 2
        TabbQty = 2
        MinMainSize = 3     'min size eg 10NB

        DataBaseName1 = "Pipe" + Sch
        DataFolder1 = "Pipe"
        Sensor1 = 4 'Find Pressure rating (STD,XH etc)

        LoadDataBase1()

        'First run only
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            Call SaveSettings()
            Call Clicker()
        End If

        'Labels
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Material"
        frmCyvibex.Btn3.ToolTipText = "Ambient Temperature"
        frmCyvibex.Btn4.ToolTipText = "Design Temperature"
        frmCyvibex.Btn5.ToolTipText = "Distance Between Anchors"

        Call DesigBtns()

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            Call ErrorMessageSizeSchedule()
        Else
            Call Fxly2_Headers()
            Call GotoForm()
        End If

    End Sub


    Sub Fxly1_Headers()

        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) + ListUnitsSign + " NB " + Title + " " + Material

        frmCyvibex.Label2.Text = "Ambient Temp: " & AmbTemp & Chr(176) & TempSign
        frmCyvibex.Label3.Text = "Design Temp: " & DesTemp & Chr(176) & TempSign
        'WorkSheetPage = 24 - 28
        'By using supporting formulaes this page is used to find the deflection of a leg

        Call Calc_Leg()

        'Rows 16/17 hold Ans1/Ans2 = Deflection of leg/displacement value
        'Actual text of answers is in Sub Calc_Leg

        ActiveDba(1, MainSize, 14) = Length
        ' Leg results are rounded to 2 places here, while Fxly2 stores its answers unrounded.
        ActiveDba(1, MainSize, 16) = Math.Round(Val(Ans1), 2)
        ActiveDba(1, MainSize, 17) = Math.Round(Val(Ans2), 2)

        ActiveDba(1, MainSize, 18) = "Anchor"
        ActiveDba(1, MainSize, 19) = "First Guide"
        ActiveDba(1, MainSize, 20) = "Dim A"

        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8
        frmCyvibex.Label6.Text = "Calculates required distance to first guide"

        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub

    Sub Fxly2_Headers()

        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) + ListUnitsSign + " NB " + Title + " " + Material

        frmCyvibex.Label2.Text = "Ambient Temp: " & AmbTemp & Chr(176) & TempSign
        frmCyvibex.Label3.Text = "Design Temp: " & DesTemp & Chr(176) & TempSign
        'WorkSheetPage = 24 - 28
        'By using supporting formulaes this page is used to find the deflection of a leg

        Call Calc_LoopLeg()

        'Rows 16/17 hold Ans1/Ans2 = Deflection of leg/displacement value
        'Actual text of answers is in Sub Calc_LoopLeg

        ActiveDba(1, MainSize, 14) = Length
        ActiveDba(1, MainSize, 16) = Ans1
        ActiveDba(1, MainSize, 17) = Ans2

        ActiveDba(1, MainSize, 15) = "Anchor"
        ActiveDba(1, MainSize, 19) = "First Guide"
        ActiveDba(1, MainSize, 20) = "Dim A"

        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8
        frmCyvibex.Label6.Text = "Calculates required loop size"

        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub

End Module
