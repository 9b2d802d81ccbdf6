Partial Module Module1
    ''' <summary>
    ''' Keeps its last value where a procedure does not set it: Ftsc15 sets it, but Ftsc14 and
    ''' Ftsc16 use the same small-size layout and leave it as it was.
    ''' </summary>
    Public MinSmallSize As Object

    ''' <summary>
    ''' Sets up the tab for this fitting, loads its table and shows the sheet, or shows the
    ''' size/rating error instead.
    ''' </summary>
    Public Sub Ftsc11()
        ' SubTab is the procedure name plus "a", and TabbCount is this fitting's number (11) out
        ' of the TabbQty of 26. Both are set before the table is loaded and the buttons are built
        ' below.
        SubTab = "Ftsc11a"
        TabbCount = 11
        TabbQty = 26
        ' MinMainSize is only stored here. This procedure never compares MainSize with it, so a
        ' MainSize below 3 is not raised by anything in this procedure.
        MinMainSize = 3
        If Units = "Imperial" Then
            ' Chr(34) is the double quote, used as the inch mark; metric sizes get no sign.
            Inchsign = Chr(34)
            ' 2.20462 is the number of pounds in a kilogram. The metric branch sets 1, so
            ' multiplying a kilogram value by WeightFactor leaves it unchanged.
            WeightFactor = 2.20462
            WeightSign = "lb"
            ' Drops the last character of Rating, so a 5-character rating keeps its first 4. An
            ' empty Rating gives Mid a length of -1, which throws.
            DataBaseName1 = "Ftsc11_Threaded_Round_Head_Plug_" & Mid(Rating, 1, Len(Rating) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            ' The name differs from the imperial branch only in its ending, so each rating needs
            ' both a _Inches and a _Millimetres table. A Rating of "ABCDE" gives
            ' "Ftsc11_Threaded_Round_Head_Plug_ABCD_Millimetres".
            DataBaseName1 = "Ftsc11_Threaded_Round_Head_Plug_" & Mid(Rating, 1, Len(Rating) - 1) & "_Millimetres"
        End If
        ' The folder, table name and Sensor1 are all set before LoadDataBase1 is called.
        DataFolder1 = "Ftsc"
        Sensor1 = 2
        ' The clamp and the size check below read LineQtyDbase1 and ActiveDba straight after this
        ' call, so the call must stay ahead of them.
        LoadDataBase1()
        ' Clamps the selected size to LineQtyDbase1 so the ActiveDba lookup below stays in range,
        ' then saves the new size. Both sides are late-bound Objects, and CInt rounds a fractional
        ' count.
        If MainSize > LineQtyDbase1 Then MainSize = CInt(LineQtyDbase1) : SaveSettings() : Clicker()
        ' These tooltips label the two-selector layout. Ftsc14 to Ftsc16 put Small Size on Btn2
        ' and move Rating to Btn3.
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"
        ' Runs before the disables below, so those buttons end up disabled whatever DesigBtns set.
        DesigBtns()
        ' ChkType records the selector layout: "U_R_Z" for size and rating, and "U_R_Z_M" on the
        ' tabs that add a small size.
        ChkType = "U_R_Z"
        ' With two selector buttons, Btn2 holds the ratings, so its sub-buttons are the ones
        ' disabled.
        frmCyvibex.Btn2_1.Enabled = False : RatingEnabled(1) = False
        ' RatingEnabled is kept in step with each button's Enabled flag, so code that reads the
        ' array sees the same choices as the form. Ratings 2 and 3 stay as DesigBtns left them.
        frmCyvibex.Btn2_4.Enabled = False : RatingEnabled(4) = False
        ' An empty cell or "N/A" means this size has no data at this rating. The error is shown
        ' and the headers and form are skipped.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ' The tab values, table and buttons set above stay in place on this branch; only the
            ' headers and GotoForm are skipped.
            ErrorMessageSizeRating() : Exit Sub
        Else
            ' Headers are built only after the size check passes, and GotoForm then shows the
            ' sheet. Each procedure here calls the header routine that carries its own number.
            Ftsc11_Headers()
            GotoForm()
        End If

    End Sub
    ''' <summary>
    ''' Runs the same steps as Ftsc11 for the hex head bushing table: size and rating selectors,
    ''' ratings 1 and 4 disabled, column 2 read and MinMainSize 3.
    ''' </summary>
    Public Sub Ftsc12()
        SubTab = "Ftsc12a"
        TabbCount = 12
        TabbQty = 26
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            ' As in Ftsc11, the last character of Rating is cut off. A Rating of "ABCDE" gives
            ' "Ftsc12_Threaded_Hex_Head_Bushing_ABCD_Inches".
            DataBaseName1 = "Ftsc12_Threaded_Hex_Head_Bushing_" & Mid(Rating, 1, Len(Rating) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsc12_Threaded_Hex_Head_Bushing_" & Mid(Rating, 1, Len(Rating) - 1) & "_Millimetres"
        End If
        DataFolder1 = "Ftsc"
        Sensor1 = 2
        LoadDataBase1()
        ' Suppose LineQtyDbase1 is 10 and MainSize is 12: MainSize becomes 10 and is saved before
        ' ActiveDba(1, 10, 2) is read. A MainSize of 10 or less is left as it is.
        If MainSize > LineQtyDbase1 Then MainSize = CInt(LineQtyDbase1) : SaveSettings() : Clicker()
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z"
        frmCyvibex.Btn2_1.Enabled = False : RatingEnabled(1) = False
        frmCyvibex.Btn2_4.Enabled = False : RatingEnabled(4) = False
        ' Or evaluates both comparisons, so ActiveDba is indexed twice. The clamp above bounds
        ' MainSize from above only; a MainSize below the table's first index is not checked here.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating() : Exit Sub
        Else
            Ftsc12_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Runs the two-selector steps for the flush bushing table; it matches Ftsc12 apart from the
    ''' table name, tab number and header routine.
    ''' </summary>
    Public Sub Ftsc13()
        SubTab = "Ftsc13a"
        TabbCount = 13
        TabbQty = 26
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsc13_Threaded_Flush_Bushing_" & Mid(Rating, 1, Len(Rating) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsc13_Threaded_Flush_Bushing_" & Mid(Rating, 1, Len(Rating) - 1) & "_Millimetres"
        End If
        DataFolder1 = "Ftsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then MainSize = CInt(LineQtyDbase1) : SaveSettings() : Clicker()
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z"
        frmCyvibex.Btn2_1.Enabled = False : RatingEnabled(1) = False
        frmCyvibex.Btn2_4.Enabled = False : RatingEnabled(4) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating() : Exit Sub
        Else
            Ftsc13_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' This is the first three-selector tab: Btn1 is size, Btn2 is small size and Btn3 is rating.
    ''' Ratings 1, 3 and 4 are disabled, so only rating 2 keeps the state DesigBtns gave it.
    ''' </summary>
    Public Sub Ftsc14()
        SubTab = "Ftsc14a"
        TabbCount = 14
        TabbQty = 26
        ' A size/small-size/rating tab: Btn3 holds the ratings and ChkType gains "_M".
        MinMainSize = 5
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            ' Drops the last three characters of Rating. A Rating shorter than 3 characters gives
            ' Mid a negative length, which throws.
            DataBaseName1 = "Ftsc14" & Mid(Rating, 1, Len(Rating) - 3) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            ' From here on, the table name has no descriptive part and no underscore after the
            ' fitting code. A Rating of "ABCDEF" gives "Ftsc14ABC_Millimetres".
            DataBaseName1 = "Ftsc14" & Mid(Rating, 1, Len(Rating) - 3) & "_Millimetres"
        End If
        DataFolder1 = "Ftsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then MainSize = CInt(LineQtyDbase1) : SaveSettings() : Clicker()
        frmCyvibex.Btn1.ToolTipText = "Size"
        ' This tooltip replaces the "Rating" text that a two-selector tab puts on Btn2.
        frmCyvibex.Btn2.ToolTipText = "Small Size"
        frmCyvibex.Btn3.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z_M"
        ' The Btn3 sub-buttons are disabled here, not Btn2's, because Btn2 is the small-size
        ' selector on this layout.
        frmCyvibex.Btn3_1.Enabled = False : RatingEnabled(1) = False
        ' Ftsc14 also disables rating 3, which Ftsc15 and Ftsc16 leave enabled.
        frmCyvibex.Btn3_3.Enabled = False : RatingEnabled(3) = False
        frmCyvibex.Btn3_4.Enabled = False : RatingEnabled(4) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating() : Exit Sub
        Else
            Ftsc14_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Three-selector tab like Ftsc14, but with MinMainSize 4, MinSmallSize 2, the table read at
    ''' column 3, and only ratings 1 and 4 disabled.
    ''' </summary>
    Public Sub Ftsc15()
        SubTab = "Ftsc15a"
        TabbCount = 15
        TabbQty = 26
        MinMainSize = 4
        ' Only this fitting sets the minimum small size.
        MinSmallSize = 2
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsc15" & Mid(Rating, 1, Len(Rating) - 3) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsc15" & Mid(Rating, 1, Len(Rating) - 3) & "_Millimetres"
        End If
        DataFolder1 = "Ftsc"
        ' This table is read at column index 3, where the other tables use 2; the size check below
        ' uses the same index.
        Sensor1 = 3
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then MainSize = CInt(LineQtyDbase1) : SaveSettings() : Clicker()
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Small Size"
        frmCyvibex.Btn3.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z_M"
        frmCyvibex.Btn3_1.Enabled = False : RatingEnabled(1) = False
        frmCyvibex.Btn3_4.Enabled = False : RatingEnabled(4) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating() : Exit Sub
        Else
            Ftsc15_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Same selector layout and disabled ratings as Ftsc15, but it reads column 2 and sets
    ''' MinMainSize to 5.
    ''' </summary>
    Public Sub Ftsc16()
        SubTab = "Ftsc16a"
        TabbCount = 16
        TabbQty = 26
        MinMainSize = 5
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsc16" & Mid(Rating, 1, Len(Rating) - 3) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsc16" & Mid(Rating, 1, Len(Rating) - 3) & "_Millimetres"
        End If
        DataFolder1 = "Ftsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then MainSize = CInt(LineQtyDbase1) : SaveSettings() : Clicker()
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Small Size"
        frmCyvibex.Btn3.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z_M"
        frmCyvibex.Btn3_1.Enabled = False : RatingEnabled(1) = False
        frmCyvibex.Btn3_4.Enabled = False : RatingEnabled(4) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating() : Exit Sub
        Else
            Ftsc16_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Returns to the two-selector layout but keeps the short table name used from Ftsc14 on. The
    ''' name is "Ftsc17" plus Rating less its last three characters.
    ''' </summary>
    Public Sub Ftsc17()
        SubTab = "Ftsc17a"
        TabbCount = 17
        TabbQty = 26
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsc17" & Mid(Rating, 1, Len(Rating) - 3) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsc17" & Mid(Rating, 1, Len(Rating) - 3) & "_Millimetres"
        End If
        DataFolder1 = "Ftsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then MainSize = CInt(LineQtyDbase1) : SaveSettings() : Clicker()
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"
        DesigBtns()
        ' Assigning ChkType outright replaces any "U_R_Z_M" an earlier three-selector tab may have
        ' left.
        ChkType = "U_R_Z"
        frmCyvibex.Btn2_1.Enabled = False : RatingEnabled(1) = False
        frmCyvibex.Btn2_4.Enabled = False : RatingEnabled(4) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating() : Exit Sub
        Else
            Ftsc17_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Same steps as Ftsc17, except that MinMainSize is 4.
    ''' </summary>
    Public Sub Ftsc18()
        SubTab = "Ftsc18a"
        TabbCount = 18
        TabbQty = 26
        MinMainSize = 4
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsc18" & Mid(Rating, 1, Len(Rating) - 3) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsc18" & Mid(Rating, 1, Len(Rating) - 3) & "_Millimetres"
        End If
        DataFolder1 = "Ftsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then MainSize = CInt(LineQtyDbase1) : SaveSettings() : Clicker()
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z"
        frmCyvibex.Btn2_1.Enabled = False : RatingEnabled(1) = False
        frmCyvibex.Btn2_4.Enabled = False : RatingEnabled(4) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating() : Exit Sub
        Else
            Ftsc18_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Two-selector tab with MinMainSize 4. Its table, named from "Ftsc19", is also the one loaded
    ''' by Ftsc20, Ftsc21 and Ftsc22.
    ''' </summary>
    Public Sub Ftsc19()
        SubTab = "Ftsc19a"
        TabbCount = 19
        TabbQty = 26
        MinMainSize = 4
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsc19" & Mid(Rating, 1, Len(Rating) - 3) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsc19" & Mid(Rating, 1, Len(Rating) - 3) & "_Millimetres"
        End If
        DataFolder1 = "Ftsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then MainSize = CInt(LineQtyDbase1) : SaveSettings() : Clicker()
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z"
        frmCyvibex.Btn2_1.Enabled = False : RatingEnabled(1) = False
        ' Ftsc19 through Ftsc22 disable rating 3 as well as 1 and 4, leaving only rating 2
        ' selectable.
        frmCyvibex.Btn2_3.Enabled = False : RatingEnabled(3) = False
        frmCyvibex.Btn2_4.Enabled = False : RatingEnabled(4) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating() : Exit Sub
        Else
            Ftsc19_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Builds DataBaseName1 from "Ftsc19", so for a given Rating and unit system it loads the same
    ''' table as Ftsc19. Only SubTab, TabbCount and the Ftsc20_Headers call differ.
    ''' </summary>
    Public Sub Ftsc20()
        SubTab = "Ftsc20a"
        TabbCount = 20
        TabbQty = 26
        MinMainSize = 4
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            ' For a Rating of "ABCDEF" with imperial units, the name is "Ftsc19ABC_Inches", the
            ' same string Ftsc19 builds.
            DataBaseName1 = "Ftsc19" & Mid(Rating, 1, Len(Rating) - 3) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsc19" & Mid(Rating, 1, Len(Rating) - 3) & "_Millimetres"
        End If
        DataFolder1 = "Ftsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then MainSize = CInt(LineQtyDbase1) : SaveSettings() : Clicker()
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z"
        frmCyvibex.Btn2_1.Enabled = False : RatingEnabled(1) = False
        frmCyvibex.Btn2_3.Enabled = False : RatingEnabled(3) = False
        frmCyvibex.Btn2_4.Enabled = False : RatingEnabled(4) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating() : Exit Sub
        Else
            Ftsc20_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Same steps as Ftsc20 and reads the same Ftsc19-named table; only SubTab, TabbCount and the
    ''' header routine differ.
    ''' </summary>
    Public Sub Ftsc21()
        SubTab = "Ftsc21a"
        TabbCount = 21
        TabbQty = 26
        MinMainSize = 4
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsc19" & Mid(Rating, 1, Len(Rating) - 3) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsc19" & Mid(Rating, 1, Len(Rating) - 3) & "_Millimetres"
        End If
        DataFolder1 = "Ftsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then MainSize = CInt(LineQtyDbase1) : SaveSettings() : Clicker()
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z"
        frmCyvibex.Btn2_1.Enabled = False : RatingEnabled(1) = False
        frmCyvibex.Btn2_3.Enabled = False : RatingEnabled(3) = False
        frmCyvibex.Btn2_4.Enabled = False : RatingEnabled(4) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating() : Exit Sub
        Else
            Ftsc21_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Last of the tabs that load the Ftsc19-named table. Its TabbCount of 22 stays within the
    ''' TabbQty of 26 that every procedure here sets.
    ''' </summary>
    Public Sub Ftsc22()
        SubTab = "Ftsc22a"
        TabbCount = 22
        TabbQty = 26
        MinMainSize = 4
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsc19" & Mid(Rating, 1, Len(Rating) - 3) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsc19" & Mid(Rating, 1, Len(Rating) - 3) & "_Millimetres"
        End If
        DataFolder1 = "Ftsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then MainSize = CInt(LineQtyDbase1) : SaveSettings() : Clicker()
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z"
        frmCyvibex.Btn2_1.Enabled = False : RatingEnabled(1) = False
        frmCyvibex.Btn2_3.Enabled = False : RatingEnabled(3) = False
        frmCyvibex.Btn2_4.Enabled = False : RatingEnabled(4) = False
        ' An empty or "N/A" cell runs ErrorMessageSizeRating and skips GotoForm, which is the same
        ' outcome as in every procedure above.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating() : Exit Sub
        Else
            Ftsc22_Headers()
            ' GotoForm is reached only on the Else branch, after Ftsc22_Headers has run.
            GotoForm()
        End If
    End Sub


End Module
