' Prepares shared module state for one fitting tab and then shows it: each sub picks unit symbols,
' a weight factor and data table names, loads the tables, pulls the stored size back into range,
' labels and disables selector buttons, and checks the chosen row before building headers and
' opening the form. Order matters, because LoadDataBase1 and LoadDataBase2 run after the names,
' folders and column indexes are set, and LineQtyDbase1 and ActiveDba are only read after loading.
' The two Ftbw subs load a fitting table and a pipe table whose names end in Sch, while each Ftsc
' sub loads one table whose name is built from Rating. Every sub exits early, with no headers and
' no form, when the chosen cell is empty or N/A.
Partial Module Module1

    ''' <summary>
    ''' Sets up the tab whose fitting table name starts with Reducers, with three selectors (size,
    ''' small size, schedule) and a pipe table loaded beside it.
    ''' </summary>
    Sub Ftbw10()
        ' TabbCount matches the number in the sub name; TabbQty is 11 for both Ftbw subs and 26
        ' for every Ftsc sub, and SubTab is the sub name followed by a.
        SubTab = "Ftbw10a"
        TabbCount = 10
        TabbQty = 11
        MinMainSize = 6
        ' Units is compared with the exact text Imperial; any other value takes the metric branch.
        If Units = "Imperial" Then
            ' Chr(34) is the double-quote character, used as the inch mark; the metric branch
            ' leaves it blank.
            Inchsign = Chr(34)
            ' Pounds per kilogram, paired with the lb sign; the metric branch uses a factor of 1
            ' with kg.
            WeightFactor = 2.20462
            WeightSign = "lb"
            ' Names join a fixed prefix and Sch directly: with Sch equal to X, imperial gives
            ' Reducers_Imperial_X while metric gives ReducersX, with no separator.
            DataBaseName1 = "Reducers_Imperial_" & Sch
            DataBaseName2 = "Pipe_Imperial_" & Sch
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Reducers" & Sch
            DataBaseName2 = "Pipe" & Sch
        End If
        DataFolder1 = "Ftbw"
        DataFolder2 = "Pipe"
        ' Sensor1 is the column that the guard below reads in table 1; Sensor2 is set alongside it
        ' before the pipe table loads.
        Sensor1 = 3
        Sensor2 = 4
        ' Both tables load before LineQtyDbase1 is read, so the clamp below compares against the
        ' value for the table just loaded rather than the previous tab's.
        LoadDataBase1()
        LoadDataBase2()
        ' Pulls a stored size beyond LineQtyDbase1 back to it, e.g. MainSize 14 against 9 becomes
        ' 9; the new value is saved and Clicker is called before continuing. A size at or below
        ' LineQtyDbase1 is kept as is.
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        ' Tooltips name the selectors in order; DesigBtns runs after them and before any button is
        ' disabled, so the disables below act on whatever state DesigBtns leaves.
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Small Size"
        frmCyvibex.Btn3.ToolTipText = "Schedule"
        DesigBtns()
        ' ChkType is a per-tab layout code: Ftbw10 uses U_S_Z_M, Ftbw11 uses U_S_Z and every Ftsc
        ' sub uses U_R_Z.
        ChkType = "U_S_Z_M"
        ' Each button disable is paired with the same index in ScheduleEnabled, here 2 for Btn3_2;
        ' the Ftsc subs pair with RatingEnabled instead, so keep the two in step when changing a
        ' choice.
        frmCyvibex.Btn3_2.Enabled = False
        ScheduleEnabled(2) = False

        ' Reads column Sensor1 of row MainSize in table 1; an empty cell or the text N/A shows the
        ' size and schedule error and leaves before headers or form. Or evaluates both calls, so
        ' ActiveDba is read twice.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeSchedule()
            Exit Sub
        End If

        ' Headers are built only once the selected cell holds a value, and GotoForm runs last.
        Ftbw10_Headers()
        GotoForm()
    End Sub
    ''' <summary>
    ''' Sets up the tab whose fitting table name starts with StubEnd, with two selectors (size,
    ''' schedule) and a MinMainSize of 5 instead of 6.
    ''' </summary>
    Sub Ftbw11()
        SubTab = "Ftbw11a"
        TabbCount = 11
        TabbQty = 11
        MinMainSize = 5
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "StubEnd_Imperial_" & Sch
            DataBaseName2 = "Pipe_Imperial_" & Sch
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "StubEnd" & Sch
            DataBaseName2 = "Pipe" & Sch
        End If
        DataFolder1 = "Ftbw"
        DataFolder2 = "Pipe"
        Sensor1 = 3
        Sensor2 = 4
        LoadDataBase1()
        LoadDataBase2()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Schedule"
        DesigBtns()
        ' Two selectors, so ChkType drops the trailing _M used by Ftbw10.
        ChkType = "U_S_Z"
        ' Schedule buttons 1 to 18 are set one by one: only 1, 3 and 7 are enabled, and each
        ' disabled button also clears ScheduleEnabled at the same index, while the entries for 1,
        ' 3 and 7 are left untouched.
        frmCyvibex.Btn2_1.Enabled = True
        frmCyvibex.Btn2_2.Enabled = False
        ScheduleEnabled(2) = False
        frmCyvibex.Btn2_3.Enabled = True
        frmCyvibex.Btn2_4.Enabled = False
        ScheduleEnabled(4) = False
        frmCyvibex.Btn2_5.Enabled = False
        ScheduleEnabled(5) = False
        frmCyvibex.Btn2_6.Enabled = False
        ScheduleEnabled(6) = False
        frmCyvibex.Btn2_7.Enabled = True
        frmCyvibex.Btn2_8.Enabled = False
        ScheduleEnabled(8) = False
        frmCyvibex.Btn2_9.Enabled = False
        ScheduleEnabled(9) = False
        frmCyvibex.Btn2_10.Enabled = False
        ScheduleEnabled(10) = False
        frmCyvibex.Btn2_11.Enabled = False
        ScheduleEnabled(11) = False
        frmCyvibex.Btn2_12.Enabled = False
        ScheduleEnabled(12) = False
        frmCyvibex.Btn2_13.Enabled = False
        ScheduleEnabled(13) = False
        frmCyvibex.Btn2_14.Enabled = False
        ScheduleEnabled(14) = False
        frmCyvibex.Btn2_15.Enabled = False
        ScheduleEnabled(15) = False
        frmCyvibex.Btn2_16.Enabled = False
        ScheduleEnabled(16) = False
        frmCyvibex.Btn2_17.Enabled = False
        ScheduleEnabled(17) = False
        frmCyvibex.Btn2_18.Enabled = False
        ScheduleEnabled(18) = False

        ' Same guard as Ftbw10, reached only after every schedule button has been set.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeSchedule()
            Exit Sub
        End If

        Ftbw11_Headers()
        GotoForm()
    End Sub
    ''' <summary>
    ''' Tab 1 of the 26; the Ftsc subs differ only in tab number, table name prefix and which rating
    ''' buttons they disable.
    ''' </summary>
    Sub Ftsc1()
        SubTab = "Ftsc1a"
        TabbCount = 1
        TabbQty = 26
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            ' Mid(Rating, 1, Len(Rating) - 1) drops the last character of Rating, so a
            ' five-character rating contributes its first four; Rating needs at least one
            ' character, since a negative length makes Mid throw. The _Inches or _Millimetres
            ' suffix picks the file for the current units.
            DataBaseName1 = "Ftsc1_Threaded_90deg_Elbow_" & Mid(Rating, 1, Len(Rating) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsc1_Threaded_90deg_Elbow_" & Mid(Rating, 1, Len(Rating) - 1) & "_Millimetres"
        End If
        DataFolder1 = "Ftsc"
        ' Column 2 is checked here, not 3 as in the Ftbw subs; only table 1 is named and loaded,
        ' so DataFolder2, DataBaseName2 and Sensor2 keep whatever values they already held.
        Sensor1 = 2
        LoadDataBase1()
        ' Same clamp as the Ftbw subs, against the single threaded table just loaded.
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z"
        ' Every Ftsc sub disables rating button 4 and clears RatingEnabled(4) with it.
        frmCyvibex.Btn2_4.Enabled = False
        RatingEnabled(4) = False

        ' Uses the size and rating message rather than size and schedule, matching the Rating
        ' selector on Btn2.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
            Exit Sub
        End If

        Ftsc1_Headers()
        GotoForm()
    End Sub
    ''' <summary>
    ''' Tee table; otherwise the same as Ftsc1, including disabling only rating 4.
    ''' </summary>
    Sub Ftsc2()
        SubTab = "Ftsc2a"
        TabbCount = 2
        TabbQty = 26
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsc2_Threaded_Tee_" & Mid(Rating, 1, Len(Rating) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsc2_Threaded_Tee_" & Mid(Rating, 1, Len(Rating) - 1) & "_Millimetres"
        End If
        DataFolder1 = "Ftsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z"
        frmCyvibex.Btn2_4.Enabled = False
        RatingEnabled(4) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
            Exit Sub
        End If

        Ftsc2_Headers()
        GotoForm()
    End Sub
    ''' <summary>
    ''' Cross table; same setup as Ftsc1 and Ftsc2, with only rating 4 disabled.
    ''' </summary>
    Sub Ftsc3()
        SubTab = "Ftsc3a"
        TabbCount = 3
        TabbQty = 26
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsc3_Threaded_Cross_" & Mid(Rating, 1, Len(Rating) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsc3_Threaded_Cross_" & Mid(Rating, 1, Len(Rating) - 1) & "_Millimetres"
        End If
        DataFolder1 = "Ftsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z"
        frmCyvibex.Btn2_4.Enabled = False
        RatingEnabled(4) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
            Exit Sub
        End If

        Ftsc3_Headers()
        GotoForm()
    End Sub
    ''' <summary>
    ''' Table name with 45deg_Elbow; the last Ftsc sub that disables only rating 4.
    ''' </summary>
    Sub Ftsc4()
        SubTab = "Ftsc4a"
        TabbCount = 4
        TabbQty = 26
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsc4_Threaded_45deg_Elbow_" & Mid(Rating, 1, Len(Rating) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsc4_Threaded_45deg_Elbow_" & Mid(Rating, 1, Len(Rating) - 1) & "_Millimetres"
        End If
        DataFolder1 = "Ftsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z"
        frmCyvibex.Btn2_4.Enabled = False
        RatingEnabled(4) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
            Exit Sub
        End If

        Ftsc4_Headers()
        GotoForm()
    End Sub
    ''' <summary>
    ''' From this tab through Ftsc10, rating 1 is disabled as well as rating 4.
    ''' </summary>
    Sub Ftsc5()
        SubTab = "Ftsc5a"
        TabbCount = 5
        TabbQty = 26
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsc5_Threaded_90deg_Street_Elbow_" & Mid(Rating, 1, Len(Rating) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsc5_Threaded_90deg_Street_Elbow_" & Mid(Rating, 1, Len(Rating) - 1) & "_Millimetres"
        End If
        DataFolder1 = "Ftsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z"
        ' Rating 1 is switched off here in addition to 4, each with its RatingEnabled entry
        ' cleared.
        frmCyvibex.Btn2_1.Enabled = False
        RatingEnabled(1) = False
        frmCyvibex.Btn2_4.Enabled = False
        RatingEnabled(4) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
            Exit Sub
        End If

        Ftsc5_Headers()
        GotoForm()
    End Sub
    ''' <summary>
    ''' Coupling table; rating buttons 1 and 4 are disabled, as in Ftsc5.
    ''' </summary>
    Sub Ftsc6()
        SubTab = "Ftsc6a"
        TabbCount = 6
        TabbQty = 26
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsc6_Threaded_Coupling_" & Mid(Rating, 1, Len(Rating) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsc6_Threaded_Coupling_" & Mid(Rating, 1, Len(Rating) - 1) & "_Millimetres"
        End If
        DataFolder1 = "Ftsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z"
        frmCyvibex.Btn2_1.Enabled = False
        RatingEnabled(1) = False
        frmCyvibex.Btn2_4.Enabled = False
        RatingEnabled(4) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
            Exit Sub
        End If

        Ftsc6_Headers()
        GotoForm()
    End Sub
    ''' <summary>
    ''' Half coupling table, set up the same way as Ftsc6.
    ''' </summary>
    Sub Ftsc7()
        SubTab = "Ftsc7a"
        TabbCount = 7
        TabbQty = 26
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsc7_Threaded_Half_Coupling_" & Mid(Rating, 1, Len(Rating) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsc7_Threaded_Half_Coupling_" & Mid(Rating, 1, Len(Rating) - 1) & "_Millimetres"
        End If
        DataFolder1 = "Ftsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z"
        frmCyvibex.Btn2_1.Enabled = False
        RatingEnabled(1) = False
        frmCyvibex.Btn2_4.Enabled = False
        RatingEnabled(4) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
            Exit Sub
        End If

        Ftsc7_Headers()
        GotoForm()
    End Sub
    ''' <summary>
    ''' Cap table; same sequence, with rating buttons 1 and 4 disabled.
    ''' </summary>
    Sub Ftsc8()
        SubTab = "Ftsc8a"
        TabbCount = 8
        TabbQty = 26
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsc8_Threaded_Cap_" & Mid(Rating, 1, Len(Rating) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsc8_Threaded_Cap_" & Mid(Rating, 1, Len(Rating) - 1) & "_Millimetres"
        End If
        DataFolder1 = "Ftsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z"
        frmCyvibex.Btn2_1.Enabled = False
        RatingEnabled(1) = False
        frmCyvibex.Btn2_4.Enabled = False
        RatingEnabled(4) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
            Exit Sub
        End If

        Ftsc8_Headers()
        GotoForm()
    End Sub
    ''' <summary>
    ''' Square head plug table; same sequence as Ftsc8.
    ''' </summary>
    Sub Ftsc9()
        SubTab = "Ftsc9a"
        TabbCount = 9
        TabbQty = 26
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsc9_Threaded_Square_Head_Plug_" & Mid(Rating, 1, Len(Rating) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsc9_Threaded_Square_Head_Plug_" & Mid(Rating, 1, Len(Rating) - 1) & "_Millimetres"
        End If
        DataFolder1 = "Ftsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z"
        frmCyvibex.Btn2_1.Enabled = False
        RatingEnabled(1) = False
        frmCyvibex.Btn2_4.Enabled = False
        RatingEnabled(4) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
            Exit Sub
        End If

        Ftsc9_Headers()
        GotoForm()
    End Sub
    ''' <summary>
    ''' Hex head plug table, tab 10 of the 26; setup matches Ftsc9.
    ''' </summary>
    Sub Ftsc10()
        SubTab = "Ftsc10a"
        TabbCount = 10
        TabbQty = 26
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsc10_Threaded_Hex_Head_Plug_" & Mid(Rating, 1, Len(Rating) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsc10_Threaded_Hex_Head_Plug_" & Mid(Rating, 1, Len(Rating) - 1) & "_Millimetres"
        End If
        DataFolder1 = "Ftsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z"
        frmCyvibex.Btn2_1.Enabled = False
        RatingEnabled(1) = False
        frmCyvibex.Btn2_4.Enabled = False
        RatingEnabled(4) = False

        ' Guard shared by all Ftsc subs: an empty or N/A cell in column 2 of the chosen row stops
        ' before Ftsc10_Headers and GotoForm.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
            Exit Sub
        End If

        Ftsc10_Headers()
        GotoForm()
    End Sub
End Module
