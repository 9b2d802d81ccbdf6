' Sets up the shared module state for nine related pricing screens, one routine per screen
' numbered 3 to 11. Each routine runs the same steps in order. It writes tab and size limits,
' picks unit labels and a weight factor from Units, and names the data sets and folders. It then
' loads them and pulls MainSize back to LineQtyDbase1 if it is larger. Next it relabels, enables
' and disables buttons on frmCyvibex. It builds that screen's headers and calls GotoForm only when
' ActiveDba(1, MainSize, Sensor1) returns neither an empty string nor "N/A"; otherwise it shows
' the size/class/face-type error message.
Partial Module Module1
    ''' <summary>
    ''' Its last character is dropped when it forms DataBaseName2 in Wbol3 to Wbol9, so it needs at
    ''' least one character: Mid raises ArgumentException when given a length of -1.
    ''' </summary>
    Public Rating As String 'Used to save the rating in the database selection
    ''' <summary>
    ''' Each routine copies MainSize here as it stands on entry, before MainSize may be lowered to
    ''' LineQtyDbase1.
    ''' </summary>
    Public HigherLimit As Integer
    ''' <summary>
    ''' Every routine in this file sets this to 5, including Wbol4, whose MinMainSize is 4.
    ''' </summary>
    Public LowerLimit As Integer
    ''' <summary>
    ''' Only Wbol8 reads this; it lowers the value to LineQtyDbase2 when it is larger.
    ''' </summary>
    Public SmallSize As Integer
    ''' <summary>
    ''' Declared without a type, so both are Object. Every routine sets Sensor2 to 3; only the
    ''' routines that load a third data set set Sensor3.
    ''' </summary>
    Public Sensor2, Sensor3
    ''' <summary>
    ''' Set to "Ftbw" only by Wbol5, Wbol8 and Wbol11, the routines that also call LoadDataBase3;
    ''' other routines leave its previous value in place.
    ''' </summary>
    Public DataFolder3 As String
    Public DataFolder2 As String
    ''' <summary>
    ''' Set to "90ElbowSTD" only by the three routines that load a third data set.
    ''' </summary>
    Public DataBaseName3 As String
    ''' <summary>
    ''' Built from a per-screen prefix plus Rating (Wbol3 to Wbol9) or ASMEClass (Wbol10, Wbol11),
    ''' with the last character removed.
    ''' </summary>
    Public DataBaseName2 As String
    ''' <summary>
    ''' Used instead of Rating by Wbol10 and Wbol11 and trimmed the same way: "300X" would give
    ''' "Weldoflange300".
    ''' </summary>
    Public ASMEClass As String
    ''' <summary>
    ''' Untyped, so Object; Wbol8 compares the Integer SmallSize against it through late binding.
    ''' </summary>
    Public LineQtyDbase2
#Region "WELDOLET HEADER PP"
    Public Sub Wbol3() 'Sets datasets that will be used for pricing
        ' TabbCount takes the routine's own number (3 here), while TabbQty is 13 in every routine.
        SubTab = "Wbola"
        TabbCount = 3
        TabbQty = 13
        MinMainSize = 5
        LowerLimit = 5
        HigherLimit = MainSize
        ' Any Units value other than "Imperial" takes the kilogram branch. 2.20462 is the number
        ' of pounds in a kilogram; the metric branch uses 1.
        If Units = "Imperial" Then
            ' Chr(34) is the double-quote character; the metric branch leaves the sign empty.
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "PipeSTD"
            ' Mid(Rating, 1, Len(Rating) - 1) keeps every character but the last, so a Rating of
            ' "600Z" yields "Lol600". Both unit branches build the same name.
            DataBaseName2 = "Lol" & Mid(Rating, 1, Len(Rating) - 1)

        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "PipeSTD"
            DataBaseName2 = "Lol" & Mid(Rating, 1, Len(Rating) - 1)

        End If

        DataFolder1 = "Pipe"
        DataFolder2 = "Wbol"
        Sensor1 = 3
        Sensor2 = 3

        ' The loads come after every name, folder and Sensor assignment above, so the loaders see
        ' this screen's values.
        LoadDataBase1()
        LoadDataBase2()
        ' In a single-line If, all colon-joined statements belong to the Then part, so
        ' SaveSettings and Clicker run only when clamping happens. For example, MainSize 30 with
        ' LineQtyDbase1 24 becomes 24.
        If MainSize > LineQtyDbase1 Then MainSize = LineQtyDbase1 : SaveSettings() : Clicker()

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Branch Size"
        frmCyvibex.Btn3.ToolTipText = "Rating"
        ' The individual disables below come after DesigBtns, so they are the last changes made to
        ' Btn3_1 and Btn3_4 in this routine.
        DesigBtns()
        ChkType = "U_R_Z_M"
        frmCyvibex.Btn3_1.Enabled = False
        ' Each RatingEnabled entry written here uses the same index as the suffix of the button
        ' disabled beside it.
        RatingEnabled(1) = False
        frmCyvibex.Btn3_4.Enabled = False
        RatingEnabled(4) = False
        ' Or does not short-circuit, so ActiveDba is evaluated twice. An empty or "N/A" result
        ' shows the error message, and neither the headers nor GotoForm run.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()

        Else
            Wbol3_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Same steps as Wbol3, except for SubTab, TabbCount 4, MinMainSize 4 and the "Tol" prefix.
    ''' </summary>
    Public Sub Wbol4() 'Sets datasets that will be used for pricing
        SubTab = "Wbo4a"
        TabbCount = 4
        TabbQty = 13
        MinMainSize = 4
        LowerLimit = 5
        HigherLimit = MainSize
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "PipeSTD"
            DataBaseName2 = "Tol" & Mid(Rating, 1, Len(Rating) - 1)

        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "PipeSTD"
            DataBaseName2 = "Tol" & Mid(Rating, 1, Len(Rating) - 1)

        End If

        DataFolder1 = "Pipe"
        DataFolder2 = "Wbol"
        Sensor1 = 3
        Sensor2 = 3

        LoadDataBase1()
        LoadDataBase2()
        If MainSize > LineQtyDbase1 Then MainSize = LineQtyDbase1 : SaveSettings() : Clicker()

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Branch Size"
        frmCyvibex.Btn3.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z_M"
        frmCyvibex.Btn3_1.Enabled = False
        RatingEnabled(1) = False
        frmCyvibex.Btn3_4.Enabled = False
        RatingEnabled(4) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()

        Else
            Wbol4_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Adds a third data set ("90ElbowSTD" from "Ftbw") with Sensor3, and uses the "Eol" prefix;
    ''' LoadDataBase3 also runs before the MainSize clamp.
    ''' </summary>
    Public Sub Wbol5() 'Sets datasets that will be used for pricing
        SubTab = "Wbo5a"
        TabbCount = 5
        TabbQty = 13
        MinMainSize = 5
        LowerLimit = 5
        HigherLimit = MainSize
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "PipeSTD"
            DataBaseName2 = "Eol" & Mid(Rating, 1, Len(Rating) - 1)
            DataBaseName3 = "90ElbowSTD"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "PipeSTD"
            DataBaseName2 = "Eol" & Mid(Rating, 1, Len(Rating) - 1)
            DataBaseName3 = "90ElbowSTD"
        End If
        DataFolder1 = "Pipe"
        DataFolder2 = "Wbol"
        DataFolder3 = "Ftbw"
        Sensor1 = 3
        Sensor2 = 3
        Sensor3 = 3


        ' All three loads must finish before the size check and the ActiveDba lookup below.
        LoadDataBase1()
        LoadDataBase2()
        LoadDataBase3()
        If MainSize > LineQtyDbase1 Then MainSize = LineQtyDbase1 : SaveSettings() : Clicker()

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Branch Size"
        frmCyvibex.Btn3.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z_M"
        frmCyvibex.Btn3_1.Enabled = False
        RatingEnabled(1) = False
        frmCyvibex.Btn3_4.Enabled = False
        RatingEnabled(4) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
            Exit Sub
        Else
            Wbol5_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Uses the same data sets and "Lol" prefix as Wbol3; only SubTab, TabbCount and the header
    ''' routine differ.
    ''' </summary>
    Public Sub Wbol6() 'Sets datasets that will be used for pricing
        SubTab = "Wbol6a"
        TabbCount = 6
        TabbQty = 13
        MinMainSize = 5
        LowerLimit = 5
        HigherLimit = MainSize
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "PipeSTD"
            DataBaseName2 = "Lol" & Mid(Rating, 1, Len(Rating) - 1)

        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "PipeSTD"
            DataBaseName2 = "Lol" & Mid(Rating, 1, Len(Rating) - 1)

        End If

        DataFolder1 = "Pipe"
        DataFolder2 = "Wbol"
        Sensor1 = 3
        Sensor2 = 3

        LoadDataBase1()
        LoadDataBase2()
        If MainSize > LineQtyDbase1 Then MainSize = LineQtyDbase1 : SaveSettings() : Clicker()

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Branch Size"
        frmCyvibex.Btn3.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z_M"
        frmCyvibex.Btn3_1.Enabled = False
        RatingEnabled(1) = False
        frmCyvibex.Btn3_4.Enabled = False
        RatingEnabled(4) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()

        Else
            Wbol6_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Same flow as Wbol6, but DataBaseName2 uses the "Sol" prefix.
    ''' </summary>
    Public Sub Wbol7() 'Sets datasets that will be used for pricing
        SubTab = "Wbol7a"
        TabbCount = 7
        TabbQty = 13
        MinMainSize = 5
        LowerLimit = 5
        HigherLimit = MainSize
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "PipeSTD"
            DataBaseName2 = "Sol" & Mid(Rating, 1, Len(Rating) - 1)

        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "PipeSTD"
            DataBaseName2 = "Sol" & Mid(Rating, 1, Len(Rating) - 1)

        End If

        DataFolder1 = "Pipe"
        DataFolder2 = "Wbol"
        Sensor1 = 3
        Sensor2 = 3

        LoadDataBase1()
        LoadDataBase2()
        If MainSize > LineQtyDbase1 Then MainSize = LineQtyDbase1 : SaveSettings() : Clicker()

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Branch Size"
        frmCyvibex.Btn3.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z_M"
        frmCyvibex.Btn3_1.Enabled = False
        RatingEnabled(1) = False
        frmCyvibex.Btn3_4.Enabled = False
        RatingEnabled(4) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()

        Else
            Wbol7_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Loads the same three data sets as Wbol5, and is the only routine here that also clamps
    ''' SmallSize.
    ''' </summary>
    Public Sub Wbol8() 'Sets datasets that will be used for pricing
        SubTab = "Wbol8a"
        TabbCount = 8
        TabbQty = 13
        MinMainSize = 5
        LowerLimit = 5
        HigherLimit = MainSize
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "PipeSTD"
            DataBaseName2 = "Eol" & Mid(Rating, 1, Len(Rating) - 1)
            DataBaseName3 = "90ElbowSTD"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "PipeSTD"
            DataBaseName2 = "Eol" & Mid(Rating, 1, Len(Rating) - 1)
            DataBaseName3 = "90ElbowSTD"
        End If
        DataFolder1 = "Pipe"
        DataFolder2 = "Wbol"
        DataFolder3 = "Ftbw"
        Sensor1 = 3
        Sensor2 = 3
        Sensor3 = 3


        LoadDataBase1()
        LoadDataBase2()
        LoadDataBase3()
        If MainSize > LineQtyDbase1 Then MainSize = LineQtyDbase1 : SaveSettings() : Clicker()
        ' This second clamp checks SmallSize against LineQtyDbase2. If both sizes are too large,
        ' SaveSettings and Clicker run twice, once for each clamp.
        If SmallSize > LineQtyDbase2 Then SmallSize = LineQtyDbase2 : SaveSettings() : Clicker()

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Branch Size"
        frmCyvibex.Btn3.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z_M"
        frmCyvibex.Btn3_1.Enabled = False
        RatingEnabled(1) = False
        frmCyvibex.Btn3_4.Enabled = False
        RatingEnabled(4) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
            Exit Sub
        Else
            Wbol8_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Same data sets as Wbol3 and Wbol6 ("Lol" prefix); it differs only in SubTab, TabbCount and
    ''' the header routine.
    ''' </summary>
    Public Sub Wbol9() 'Sets datasets that will be used for pricing
        SubTab = "Wbol9a"
        TabbCount = 9
        TabbQty = 13
        MinMainSize = 5
        LowerLimit = 5
        HigherLimit = MainSize
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "PipeSTD"
            DataBaseName2 = "Lol" & Mid(Rating, 1, Len(Rating) - 1)

        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "PipeSTD"
            DataBaseName2 = "Lol" & Mid(Rating, 1, Len(Rating) - 1)

        End If

        DataFolder1 = "Pipe"
        DataFolder2 = "Wbol"
        Sensor1 = 3
        Sensor2 = 3

        LoadDataBase1()
        LoadDataBase2()
        If MainSize > LineQtyDbase1 Then MainSize = LineQtyDbase1 : SaveSettings() : Clicker()

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Branch Size"
        frmCyvibex.Btn3.ToolTipText = "Rating"
        DesigBtns()
        ChkType = "U_R_Z_M"
        frmCyvibex.Btn3_1.Enabled = False
        RatingEnabled(1) = False
        frmCyvibex.Btn3_4.Enabled = False
        RatingEnabled(4) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()

        Else
            Wbol9_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Builds DataBaseName2 from ASMEClass instead of Rating, turns the third button into an ASME
    ''' class selector and adds a Schedule button.
    ''' </summary>
    Public Sub Wbol10() 'Sets datasets that will be used for pricing
        SubTab = "Wbol10a"
        TabbCount = 10
        TabbQty = 13
        MinMainSize = 5
        LowerLimit = 5
        HigherLimit = MainSize
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "PipeSTD"
            ' With ASMEClass "150X" this gives "Weldoflange150"; as with Rating, ASMEClass needs
            ' at least one character.
            DataBaseName2 = "Weldoflange" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)

        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "PipeSTD"
            DataBaseName2 = "Weldoflange" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)

        End If

        DataFolder1 = "Pipe"
        DataFolder2 = "Wbol"
        Sensor1 = 3
        Sensor2 = 3

        LoadDataBase1()
        LoadDataBase2()
        If MainSize > LineQtyDbase1 Then MainSize = LineQtyDbase1 : SaveSettings() : Clicker()


        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Branch Size"
        ' Btn4 gets a tooltip only in this routine and Wbol11, the two that use schedules.
        frmCyvibex.Btn3.ToolTipText = "ASME Class"
        frmCyvibex.Btn4.ToolTipText = "Schedule"
        DesigBtns()
        ' ChkType changes from "U_R_Z_M" to "U_C_S_Z_M" in the two class-and-schedule routines.
        ChkType = "U_C_S_Z_M"
        ' Class button 3 and schedule buttons 1 to 3, 10, 11 and 14 to 16 are disabled. The other
        ' buttons from Btn4_1 to Btn4_18 are enabled explicitly, so a previous screen cannot leave
        ' them off.
        frmCyvibex.Btn3_3.Enabled = False
        ASMEClassEnabled(3) = False
        frmCyvibex.Btn4_1.Enabled = False
        ScheduleEnabled(1) = False
        frmCyvibex.Btn4_2.Enabled = False
        ScheduleEnabled(2) = False
        frmCyvibex.Btn4_3.Enabled = False
        ScheduleEnabled(3) = False
        ' Enabled buttons get no matching ScheduleEnabled write; those entries keep whatever value
        ' they held before this routine ran.
        frmCyvibex.Btn4_4.Enabled = True
        frmCyvibex.Btn4_5.Enabled = True
        frmCyvibex.Btn4_6.Enabled = True
        frmCyvibex.Btn4_7.Enabled = True
        frmCyvibex.Btn4_8.Enabled = True
        frmCyvibex.Btn4_9.Enabled = True
        frmCyvibex.Btn4_10.Enabled = False
        ScheduleEnabled(10) = False
        frmCyvibex.Btn4_11.Enabled = False
        ScheduleEnabled(11) = False
        frmCyvibex.Btn4_12.Enabled = True
        frmCyvibex.Btn4_13.Enabled = True
        frmCyvibex.Btn4_14.Enabled = False
        ScheduleEnabled(14) = False
        frmCyvibex.Btn4_15.Enabled = False
        ScheduleEnabled(15) = False
        frmCyvibex.Btn4_16.Enabled = False
        ScheduleEnabled(16) = False
        frmCyvibex.Btn4_17.Enabled = True
        frmCyvibex.Btn4_18.Enabled = True
        ' Only MainSize is looked up; the selected class and schedule play no part in this
        ' availability check.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
        Else
            Wbol10_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Combines Wbol10's class and schedule handling with the three data sets of Wbol5, using the
    ''' "Elboflange" prefix built from ASMEClass.
    ''' </summary>
    Public Sub Wbol11() 'Sets datasets that will be used for pricing
        SubTab = "Wbol11a"
        TabbCount = 11
        TabbQty = 13
        MinMainSize = 5
        LowerLimit = 5
        HigherLimit = MainSize
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "PipeSTD"
            DataBaseName2 = "Elboflange" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
            DataBaseName3 = "90ElbowSTD"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "PipeSTD"
            DataBaseName2 = "Elboflange" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
            DataBaseName3 = "90ElbowSTD"
        End If
        DataFolder1 = "Pipe"
        DataFolder2 = "Wbol"
        DataFolder3 = "Ftbw"
        Sensor1 = 3
        Sensor2 = 3
        Sensor3 = 3


        ' As in Wbol5, the third load finishes before the MainSize clamp, and SmallSize is not
        ' checked here.
        LoadDataBase1()
        LoadDataBase2()
        LoadDataBase3()
        If MainSize > LineQtyDbase1 Then MainSize = LineQtyDbase1 : SaveSettings() : Clicker()

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Branch Size"
        frmCyvibex.Btn3.ToolTipText = "ASME Class"
        frmCyvibex.Btn4.ToolTipText = "Schedule"
        DesigBtns()
        ChkType = "U_C_S_Z_M"
        frmCyvibex.Btn3_3.Enabled = False
        ASMEClassEnabled(3) = False
        frmCyvibex.Btn4_1.Enabled = False
        ScheduleEnabled(1) = False
        frmCyvibex.Btn4_2.Enabled = False
        ScheduleEnabled(2) = False
        frmCyvibex.Btn4_3.Enabled = False
        ScheduleEnabled(3) = False
        frmCyvibex.Btn4_4.Enabled = True
        frmCyvibex.Btn4_5.Enabled = True
        frmCyvibex.Btn4_6.Enabled = True
        frmCyvibex.Btn4_7.Enabled = True
        frmCyvibex.Btn4_8.Enabled = True
        frmCyvibex.Btn4_9.Enabled = True
        ' Unlike Wbol10, schedule buttons 10 and 11 stay available on this screen.
        frmCyvibex.Btn4_10.Enabled = True
        frmCyvibex.Btn4_11.Enabled = True
        frmCyvibex.Btn4_12.Enabled = True
        frmCyvibex.Btn4_13.Enabled = True
        frmCyvibex.Btn4_14.Enabled = False
        ScheduleEnabled(14) = False
        frmCyvibex.Btn4_15.Enabled = False
        ScheduleEnabled(15) = False
        frmCyvibex.Btn4_16.Enabled = False
        ScheduleEnabled(16) = False
        frmCyvibex.Btn4_17.Enabled = True
        frmCyvibex.Btn4_18.Enabled = True

        ' The same lookup as the other routines: an empty or "N/A" result stops before
        ' Wbol11_Headers and GotoForm.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
            Exit Sub
        Else
            Wbol11_Headers()
            GotoForm()
        End If
    End Sub
#End Region

End Module
