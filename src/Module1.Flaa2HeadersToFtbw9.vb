Partial Module Module1
    Public SchMenuItemQty As Object

    ''' <summary>
    ''' Fills the header labels for this flange table. Labels 4 and 5 carry ring-joint data, so they
    ''' are blanked unless Face is "RTJ".
    ''' </summary>
    Public Sub Flaa2_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face 'Line 1
        ' Flange weight is rounded to the nearest 5 in the display unit. For example, 123 kg x
        ' 2.20462 = 271.2 lb, and /5 = 54.2 rounds to 54, giving 270. Math.Round rounds halves to
        ' even by default, so 52.5 gives 52 (260), not 265.
        TempString = Math.Round((Val(ActiveDba(1, MainSize, 29)) * WeightFactor) / 5) * 5
        FormatDim()
        frmCyvibex.Label2.Text = "Flange Wt = " & TempString & " " & WeightSign
        ' The hole count is read from column 20 and written to column 60, and the diameter from 25
        ' to 61. Source and target differ, so running this again rebuilds the same text instead of
        ' appending to it.
        ActiveDba(1, MainSize, 60) = ActiveDba(1, MainSize, 20) & " Holes"
        ActiveDba(1, MainSize, 61) = ActiveDba(1, MainSize, 25) & Chr(34) & " Dia"
        ' Bolt weight and stud length are picked by facing: columns 39 + FaceIndex and 22 +
        ' FaceIndex. FaceIndex must keep both inside the row.
        TempString = ActiveDba(1, MainSize, 39 + FaceIndex) 'This is used to display S/Bolts and Nuts in lb but databases contain kg
        FormatDim() 'If imperial this function converts TempString into lb and if metric it does nothing
        frmCyvibex.Label3.Text = "S/Bolts and Nuts = " & TempString & " " & WeightSign 'Bolt and nut weight
        ' Label6 is placed first, 8 px above the status strip. Label5 and Label4 are then stacked
        ' upward from it, so this order must be kept.
        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8  'Using Label6 for stud info
        frmCyvibex.Label6.Text = "StudBolt Size : " & ActiveDba(1, MainSize, 21) & Chr(34) & " UNC  (or M" & ActiveDba(1, MainSize, 26) & ")  x " & ActiveDba(1, MainSize, 22 + FaceIndex) & Inchsign & " Long"
        ' Label5 is cleared before it is positioned, so a non-RTJ flange never shows leftover ring
        ' data.
        If Face <> "RTJ" Then frmCyvibex.Label5.Text = "" 'Blank line as it is only used for RTJ flgs
        frmCyvibex.Label5.Top = frmCyvibex.Label6.Top - frmCyvibex.Label5.Height - 8
        If Face = "RTJ" Then frmCyvibex.Label5.Text = "RTJ Distance Between Flgs : " & ActiveDba(1, MainSize, 16) & Inchsign
        If Face <> "RTJ" Then frmCyvibex.Label4.Text = "" 'Blank line as it is only used for RTJ flgs
        frmCyvibex.Label4.Top = frmCyvibex.Label5.Top - frmCyvibex.Label4.Height - 8
        If Face = "RTJ" Then frmCyvibex.Label4.Text = "RTJ Ring No : " & ActiveDba(1, MainSize, 15)
        'Activity, Spec and Long in Lower RH corner
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        ' Label7 takes half the status strip width and is right-aligned with an 8 px margin. For
        ' example, Left 0 and Width 800 give Width 400 and Left 392.
        frmCyvibex.Label7.Width = CInt(frmCyvibex.StatusStrip1.Width / 2)
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    Public Sub Flap1_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face 'Line 1
        ' Weight is scaled by WeightFactor but not rounded to 5, unlike Flaa2_Headers.
        TempString = Val(ActiveDba(1, MainSize, 16)) * WeightFactor 'Line 2 not rounded for threaded or slip on flgs
        FormatDim()
        frmCyvibex.Label2.Text = "Flange Wt = " & TempString & " " & WeightSign
        ' Column 21 is passed unscaled; FormatDim does any unit conversion of the bolt weight.
        TempString = ActiveDba(1, MainSize, 21)
        FormatDim()
        frmCyvibex.Label3.Text = "S/Bolts and Nuts = " & TempString & " " & WeightSign 'Bolt and nut weight
        ' This reads columns 7 and 9 and writes 49 and 50, so a rerun does not compound the text.
        ActiveDba(1, MainSize, 49) = ActiveDba(1, MainSize, 7) & " Holes"
        ActiveDba(1, MainSize, 50) = ActiveDba(1, MainSize, 9) & Chr(34) & " Dia"
        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8  'Using Label6 for stud info
        frmCyvibex.Label6.Text = "StudBolt Size : " & ActiveDba(1, MainSize, 8) & Chr(34) & " UNC  (or M" & ActiveDba(1, MainSize, 18) & ")  x " & ActiveDba(1, MainSize, 10) & Inchsign & " Long"
        'Used for RTJ flanges line 5, blank rest of RTJ info here
        frmCyvibex.Label5.Text = "" 'Blank line as it is only used for RTJ flgs
        frmCyvibex.Label4.Text = "" 'Blank lines here as it is only used for RTJ flgs
        'Activity, Spec and Long in Lower RH corner
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = CInt(frmCyvibex.StatusStrip1.Width / 2)
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    ''' <summary>
    ''' This method fills the labels in the same way as Flap1_Headers.
    ''' </summary>
    Public Sub Flap2_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face 'Line 1
        TempString = Val(ActiveDba(1, MainSize, 16)) * WeightFactor 'Line 2 not rounded for threaded or slip on flgs
        FormatDim()
        frmCyvibex.Label2.Text = "Flange Wt = " & TempString & " " & WeightSign
        TempString = ActiveDba(1, MainSize, 21)
        FormatDim()
        frmCyvibex.Label3.Text = "S/Bolts and Nuts = " & TempString & " " & WeightSign 'Bolt and nut weight
        ActiveDba(1, MainSize, 49) = ActiveDba(1, MainSize, 7) & " Holes"
        ActiveDba(1, MainSize, 50) = ActiveDba(1, MainSize, 9) & Chr(34) & " Dia"
        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8  'Using Label6 for stud info
        frmCyvibex.Label6.Text = "StudBolt Size : " & ActiveDba(1, MainSize, 8) & Chr(34) & " UNC  (or M" & ActiveDba(1, MainSize, 18) & ")  x " & ActiveDba(1, MainSize, 10) & Inchsign & " Long"
        'Used for RTJ flanges line 5, blank rest of RTJ info here
        frmCyvibex.Label5.Text = "" 'Blank line as it is only used for RTJ flgs
        frmCyvibex.Label4.Text = "" 'Blank lines here as it is only used for RTJ flgs
        'Activity, Spec and Long in Lower RH corner
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = CInt(frmCyvibex.StatusStrip1.Width / 2)
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    ''' <summary>
    ''' Loads the 45-degree elbow table for the current schedule and unit system. It then shows the
    ''' headers, or an error if that size has no data.
    ''' </summary>
    Public Sub Ftbw1() 'Button1
        '45-Degree Elbow
        SubTab = "Ftbw1a"
        TabbCount = 1
        TabbQty = 11
        ' MinMainSize differs by fitting: 3 here, 5 for most others and 6 for reducers.
        MinMainSize = 3
        ' Imperial tables have "_Imperial_" before the schedule, metric ones have nothing. Any new
        ' data file must follow this naming. WeightFactor 2.20462 converts kg to lb; metric keeps
        ' 1 and no inch sign.
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "45Elbow_Imperial_" & Sch
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "45Elbow" & Sch
        End If
        DataFolder1 = "Ftbw"
        ' Sensor1 is the column probed below to test whether this size exists for the schedule. It
        ' differs per fitting: 6 here, 7 for returns, 3 for the reducing tee and reducers, 9 for
        ' caps.
        Sensor1 = 6
        LoadDataBase1()
        ' When the new table has fewer rows than the last selection, MainSize is clamped to the
        ' last row. This keeps ActiveDba(1, MainSize, ...) in range. The clamped size is saved
        ' before Clicker runs.
        If MainSize > LineQtyDbase1 Then
            MainSize = CInt(LineQtyDbase1)
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Schedule"
        DesigBtns() 'Adjusts visible buttons
        ChkType = "U_S_Z"
        ' On single-size fittings the schedule is on Btn2, so Btn2_2 is disabled.
        frmCyvibex.Btn2_2.Enabled = False
        ScheduleEnabled(2) = False
        ' An empty cell or "N/A" in the probe column means the size/schedule pair has no data. The
        ' headers are then skipped and an error is shown. Or does not short-circuit, so both tests
        ' always run.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeSchedule()
        Else
            Ftbw1_Headers()
            GotoForm() 'Goes straight to the form to display the database
        End If
    End Sub

    Public Sub Ftbw2() 'Button1
        '90-Degree Elbow
        SubTab = "Ftbw2a"
        TabbCount = 2
        TabbQty = 11
        MinMainSize = 5
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "90Elbow_Imperial_" & Sch
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "90Elbow" & Sch
        End If
        DataFolder1 = "Ftbw"
        Sensor1 = 6
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = CInt(LineQtyDbase1)
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Schedule"
        DesigBtns() 'Adjusts visible buttons
        ChkType = "U_S_Z"
        frmCyvibex.Btn2_2.Enabled = False
        ScheduleEnabled(2) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeSchedule()
        Else
            Ftbw2_Headers()
            GotoForm() 'Goes straight to the form to display the database
        End If
    End Sub

    ''' <summary>
    ''' Same flow as Ftbw1, but the return table is probed at column 7.
    ''' </summary>
    Public Sub Ftbw3() 'Button1
        '180-Degree Return
        SubTab = "Ftbw3a"
        TabbCount = 3
        TabbQty = 11
        MinMainSize = 5
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Return_Imperial_" & Sch
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Return" & Sch
        End If
        DataFolder1 = "Ftbw"
        Sensor1 = 7
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = CInt(LineQtyDbase1)
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Schedule"
        DesigBtns() 'Adjusts visible buttons
        ChkType = "U_S_Z"
        frmCyvibex.Btn2_2.Enabled = False
        ScheduleEnabled(2) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeSchedule()
        Else
            Ftbw3_Headers()
            GotoForm() 'Goes straight to the form to display the database
        End If
    End Sub

    Public Sub Ftbw4() 'Button1
        'Short Radius 90-Degree Elbow
        SubTab = "Ftbw4a"
        TabbCount = 4
        TabbQty = 11
        MinMainSize = 5
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "90ShortRadiusElbow_Imperial_" & Sch
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "90ShortRadiusElbow" & Sch
        End If
        DataFolder1 = "Ftbw"
        Sensor1 = 6
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = CInt(LineQtyDbase1)
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Schedule"
        DesigBtns() 'Adjusts visible buttons
        ChkType = "U_S_Z"
        frmCyvibex.Btn2_2.Enabled = False
        ScheduleEnabled(2) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeSchedule()
        Else
            Ftbw4_Headers()
            GotoForm() 'Goes straight to the form to display the database
        End If
    End Sub

    Public Sub Ftbw5() 'Button1
        ' Short Radius 180-Degree Return
        SubTab = "Ftbw5a"
        TabbCount = 5
        TabbQty = 11
        MinMainSize = 5
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "ShortRadiusReturn_Imperial_" & Sch
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "ShortRadiusReturn" & Sch
        End If
        DataFolder1 = "Ftbw"
        Sensor1 = 7
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = CInt(LineQtyDbase1)
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Schedule"
        DesigBtns() 'Adjusts visible buttons
        ChkType = "U_S_Z"
        frmCyvibex.Btn2_2.Enabled = False
        ScheduleEnabled(2) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeSchedule()
        Else
            Ftbw5_Headers()
            GotoForm() 'Goes straight to the form to display the database
        End If
    End Sub

    Public Sub Ftbw6() 'Button1
        'Straight Outlet Tee
        SubTab = "Ftbw6a"
        TabbCount = 6
        TabbQty = 11
        MinMainSize = 5
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "StraightTee_Imperial_" & Sch
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "StraightTee" & Sch
        End If
        DataFolder1 = "Ftbw"
        Sensor1 = 6
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = CInt(LineQtyDbase1)
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Schedule"
        DesigBtns() 'Adjusts visible buttons
        ChkType = "U_S_Z"
        frmCyvibex.Btn2_2.Enabled = False
        ScheduleEnabled(2) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeSchedule()
        Else
            Ftbw6_Headers()
            GotoForm() 'Goes straight to the form to display the database
        End If
    End Sub

    ''' <summary>
    ''' Reducing tee: a second size selector moves the schedule to Btn3, so Btn3_2 is disabled
    ''' instead of Btn2_2. ChkType gains "_M" alongside that extra button.
    ''' </summary>
    Public Sub Ftbw7() 'Button1
        'Reducing Outlet Tee
        SubTab = "Ftbw7a"
        TabbCount = 7
        TabbQty = 11
        MinMainSize = 5
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "ReducingTee_Imperial_" & Sch
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "ReducingTee" & Sch
        End If
        DataFolder1 = "Ftbw"
        ' Probe column 3 is also used by Ftbw9.
        Sensor1 = 3
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = CInt(LineQtyDbase1)
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Small Size"
        frmCyvibex.Btn3.ToolTipText = "Schedule"
        DesigBtns() 'Adjusts visible buttons
        ChkType = "U_S_Z_M"
        frmCyvibex.Btn3_2.Enabled = False
        ScheduleEnabled(2) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeSchedule()
        Else
            Ftbw7_Headers()
            GotoForm() 'Goes straight to the form to display the database
        End If
    End Sub

    Public Sub Ftbw8() 'Button1
        'Pipe Caps (Item used in Ftbw8a, b, & c)
        SubTab = "Ftbw8a"
        ' SchMenuItemQty is set only by the cap routine here.
        SchMenuItemQty = 17
        TabbCount = 8
        TabbQty = 11
        MinMainSize = 5
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Cap_Imperial_" & Sch
            ' Cap and pipe tables are loaded for the same schedule and unit system. The pipe table
            ' uses Sensor2 = 4.
            DataBaseName2 = "Pipe_Imperial_" & Sch
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Cap" & Sch
            DataBaseName2 = "Pipe" & Sch
        End If
        DataFolder1 = "Ftbw"
        DataFolder2 = "Pipe"
        Sensor1 = 9
        Sensor2 = 4
        LoadDataBase1()
        LoadDataBase2()
        ' The clamp and the availability check below use only the cap table (LineQtyDbase1,
        ' Sensor1). A size present in caps but short in the pipe table is not caught here.
        If MainSize > LineQtyDbase1 Then
            MainSize = CInt(LineQtyDbase1)
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Schedule"
        DesigBtns() 'Adjusts visible buttons
        ChkType = "U_S_Z"
        frmCyvibex.Btn2_2.Enabled = False
        ScheduleEnabled(2) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeSchedule()
        Else
            Ftbw8_Headers()
            GotoForm() 'Goes straight to the form to display the database
        End If
    End Sub

    ''' <summary>
    ''' Reducers follow the reducing tee layout: a small size on Btn2, the schedule on Btn3, and
    ''' probe column 3.
    ''' </summary>
    Public Sub Ftbw9() 'Button1
        'Reducers
        SubTab = "Ftbw7a"
        TabbCount = 9
        TabbQty = 11
        MinMainSize = 6
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Reducers_Imperial_" & Sch
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Reducers" & Sch
        End If
        DataFolder1 = "Ftbw"
        Sensor1 = 3
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = CInt(LineQtyDbase1)
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Small Size"
        frmCyvibex.Btn3.ToolTipText = "Schedule"
        DesigBtns() 'Adjusts visible buttons
        ChkType = "U_S_Z_M"
        frmCyvibex.Btn3_2.Enabled = False
        ScheduleEnabled(2) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeSchedule()
        Else
            Ftbw9_Headers()
            GotoForm() 'Goes straight to the form to display the database
        End If
    End Sub

End Module
