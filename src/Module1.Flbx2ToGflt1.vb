' Each routine prepares one data view by writing shared module-level state and then handing off to
' shared helpers. It first sets the view identity (SubTab, TabbCount, TabbQty, MinMainSize), the
' unit-dependent factors, DataBaseName1, DataFolder1 and Sensor1. Next it calls LoadDataBase1 and
' keeps MainSize within LineQtyDbase1, saving and calling Clicker when MainSize changes. It then
' labels Btn1 and Btn2, calls DesigBtns and disables the Btn2 options that do not apply. Last, it
' checks the ActiveDba entry for the chosen size: an empty or "N/A" entry shows an error, and any
' other value builds the headers and calls GotoForm. The order matters because the load reads the
' names set just before it, and the clamp reads LineQtyDbase1 after the load.
Partial Module Module1


    ''' <summary>
    ''' Typed as Object. The Flco, Fldi and Flbs routines store 25.4 for Imperial and 1 otherwise.
    ''' Flbx2, Flhb1 and Gflt1 never assign it, so in those views it keeps whatever value an earlier
    ''' routine left.
    ''' </summary>
    Public DimFactor As Object

    ''' <summary>
    ''' The database name is built from APIRatingIndex, and Imperial adds a "_Imperial" suffix, so
    ''' each unit system loads its own file. For example, index 3 gives "FlbxBT3_Imperial" or
    ''' "FlbxBT3".
    ''' </summary>
    Sub Flbx2()
        ' SubTab is the routine name followed by "a". TabbCount is this view's position among the
        ' TabbQty views of its group, here 2 of 2.
        SubTab = "Flbx2a"
        TabbCount = 2
        TabbQty = 2
        MinMainSize = 3

        ' Any Units value other than "Imperial" takes the metric branch. WeightFactor 2.20462
        ' converts kilograms to pounds to match WeightSign "lb", and Chr(34) is the double-quote
        ' character used as the inch mark.
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "FlbxBT" & APIRatingIndex & "_Imperial"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "FlbxBT" & APIRatingIndex
        End If

        DataFolder1 = "Flbx"
        Sensor1 = 2

        ' LoadDataBase1 takes no arguments, so DataBaseName1, DataFolder1 and Sensor1 must already
        ' be set. LineQtyDbase1 is only read after this call.
        LoadDataBase1()

        ' This is an upper clamp only. For example, with LineQtyDbase1 12 and MainSize 15,
        ' MainSize becomes 12, the setting is saved, and Clicker runs. MinMainSize is not enforced
        ' in this routine.
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "API Size"
        frmCyvibex.Btn2.ToolTipText = "API Rating"

        ' DesigBtns runs before the disabling lines below, so those Enabled = False settings are
        ' the last ones this routine writes.
        DesigBtns()

        ChkType = "U_A_Z"
        ' Each Btn2 option is disabled together with the matching APIRatingEnabled entry, which
        ' keeps the control and the array in agreement.
        frmCyvibex.Btn2_1.Enabled = False
        APIRatingEnabled(1) = False
        frmCyvibex.Btn2_2.Enabled = False
        APIRatingEnabled(2) = False
        frmCyvibex.Btn2_3.Enabled = False
        APIRatingEnabled(3) = False

        ' An empty or "N/A" entry for the chosen size means no data exists. In that case only the
        ' error message runs: the headers are not built and GotoForm is not called.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
        Else
            Flbx2_Headers()
            GotoForm()
        End If
    End Sub

    ''' <summary>
    ''' Mid drops the last character of ASMEClass, so "1500#" gives "FlcFlg1500". Both unit branches
    ''' build the same name, so Units changes only the display factors, not the file loaded.
    ''' </summary>
    Sub Flco1()
        SubTab = "Flco1a"
        TabbCount = 1
        TabbQty = 3
        MinMainSize = 4

        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            DimFactor = 25.4
            WeightSign = "lb"
            DataBaseName1 = "FlcFlg" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            DimFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "FlcFlg" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If

        DataFolder1 = "Flco"
        Sensor1 = 2

        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"

        DesigBtns()

        ' The Flco, Flco2, Flco3 and Gflt1 routines all use ChkType "U_C_Z", alongside the "ASME
        ' Class" tooltip.
        ChkType = "U_C_Z"
        frmCyvibex.Btn2_1.Enabled = False
        ASMEClassEnabled(1) = False
        frmCyvibex.Btn2_3.Enabled = False
        ASMEClassEnabled(3) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
        Else
            Flco1_Headers()
            GotoForm()
        End If
    End Sub

    ''' <summary>
    ''' Flco2 loads the same database as Flco1 and Flco3 but reads Sensor1 11. It is the only
    ''' routine here that also raises MainSize up to MinMainSize.
    ''' </summary>
    Sub Flco2()
        SubTab = "Flco2a"
        TabbCount = 2
        TabbQty = 3

        ' MinMainSize is 4 when ASMEClass is exactly "1500#" or "2500#". Every other class value,
        ' including an empty one, gives 5.
        If ASMEClass = "1500#" Or ASMEClass = "2500#" Then
            MinMainSize = 4
        Else
            MinMainSize = 5
        End If

        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            DimFactor = 25.4
            WeightSign = "lb"
            DataBaseName1 = "FlcFlg" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            DimFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "FlcFlg" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If

        DataFolder1 = "Flco"
        Sensor1 = 11

        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If

        ' This lower clamp runs after the upper one. For example, MainSize 3 with MinMainSize 5
        ' becomes 5, then is saved and Clicker runs. If LineQtyDbase1 were below MinMainSize,
        ' MinMainSize would be the value left in MainSize.
        If MainSize < MinMainSize Then
            MainSize = MinMainSize
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"

        DesigBtns()

        ChkType = "U_C_Z"
        frmCyvibex.Btn2_1.Enabled = False
        ASMEClassEnabled(1) = False
        frmCyvibex.Btn2_3.Enabled = False
        ASMEClassEnabled(3) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
        Else
            Flco2_Headers()
            GotoForm()
        End If
    End Sub

    ''' <summary>
    ''' Flco3 matches Flco1 except for SubTab, TabbCount and the header routine: both read Sensor1 2
    ''' and keep only the upper clamp.
    ''' </summary>
    Sub Flco3()
        SubTab = "Flco3a"
        TabbCount = 3
        TabbQty = 3
        MinMainSize = 4

        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            DimFactor = 25.4
            WeightSign = "lb"
            DataBaseName1 = "FlcFlg" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            DimFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "FlcFlg" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If

        DataFolder1 = "Flco"
        Sensor1 = 2

        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"

        DesigBtns()

        ChkType = "U_C_Z"
        frmCyvibex.Btn2_1.Enabled = False
        ASMEClassEnabled(1) = False
        frmCyvibex.Btn2_3.Enabled = False
        ASMEClassEnabled(3) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
        Else
            Flco3_Headers()
            GotoForm()
        End If
    End Sub

    ''' <summary>
    ''' All five Fldi routines load the database "Fldi_" &amp; DinClass from the "Fldi" folder under
    ''' both unit systems. They differ in Sensor1 (12, 36, 37, 38, 39), TabbCount, header routine
    ''' and which Btn2 options they disable.
    ''' </summary>
    Sub Fldi1()
        SubTab = "Fldi1a"
        TabbCount = 1
        TabbQty = 5
        MinMainSize = 4

        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            DimFactor = 25.4
            WeightSign = "lb"
            DataBaseName1 = "Fldi_" & DinClass
        Else
            Inchsign = ""
            WeightFactor = 1
            DimFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Fldi_" & DinClass
        End If

        DataFolder1 = "Fldi"
        Sensor1 = 12

        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "PN"

        DesigBtns()

        ' The PN options 9 through 12 are disabled, with DINClassEnabled updated in step with each
        ' button.
        ChkType = "U_D_Z"
        frmCyvibex.Btn2_9.Enabled = False
        DINClassEnabled(9) = False
        frmCyvibex.Btn2_10.Enabled = False
        DINClassEnabled(10) = False
        frmCyvibex.Btn2_11.Enabled = False
        DINClassEnabled(11) = False
        frmCyvibex.Btn2_12.Enabled = False
        DINClassEnabled(12) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ' Unlike the Flco routines, the Fldi routines report a missing entry through
            ' ErrorMessageSizeClassFaceType.
            ErrorMessageSizeClassFaceType()
        Else
            Fldi1_Headers()
            GotoForm()
        End If

    End Sub

    Sub Fldi2()
        SubTab = "Fldi2a"
        TabbCount = 2
        TabbQty = 5
        MinMainSize = 4

        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            DimFactor = 25.4
            WeightSign = "lb"
            DataBaseName1 = "Fldi_" & DinClass
        Else
            Inchsign = ""
            WeightFactor = 1
            DimFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Fldi_" & DinClass
        End If

        DataFolder1 = "Fldi"
        Sensor1 = 36

        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "PN"

        DesigBtns()

        ChkType = "U_D_Z"
        frmCyvibex.Btn2_9.Enabled = False
        DINClassEnabled(9) = False
        frmCyvibex.Btn2_10.Enabled = False
        DINClassEnabled(10) = False
        frmCyvibex.Btn2_11.Enabled = False
        DINClassEnabled(11) = False
        frmCyvibex.Btn2_12.Enabled = False
        DINClassEnabled(12) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
        Else
            Fldi2_Headers()
            GotoForm()
        End If

    End Sub

    Sub Fldi3()
        SubTab = "Fldi3a"
        TabbCount = 3
        TabbQty = 5
        MinMainSize = 4

        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            DimFactor = 25.4
            WeightSign = "lb"
            DataBaseName1 = "Fldi_" & DinClass
        Else
            Inchsign = ""
            WeightFactor = 1
            DimFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Fldi_" & DinClass
        End If

        DataFolder1 = "Fldi"
        Sensor1 = 37

        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "PN"

        DesigBtns()

        ' Fldi3 disables no Btn2 option, so every option keeps the state DesigBtns gave it.
        ChkType = "U_D_Z"

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
        Else
            Fldi3_Headers()
            GotoForm()
        End If

    End Sub

    Sub Fldi4()
        SubTab = "Fldi4a"
        TabbCount = 4
        TabbQty = 5
        MinMainSize = 4

        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            DimFactor = 25.4
            WeightSign = "lb"
            DataBaseName1 = "Fldi_" & DinClass
        Else
            Inchsign = ""
            WeightFactor = 1
            DimFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Fldi_" & DinClass
        End If

        DataFolder1 = "Fldi"
        Sensor1 = 38

        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "PN"

        DesigBtns()

        ChkType = "U_D_Z"
        ' Fldi4 and Fldi5 disable option 1 as well as options 9 through 12, one more option than
        ' Fldi1 and Fldi2.
        frmCyvibex.Btn2_1.Enabled = False
        DINClassEnabled(1) = False
        frmCyvibex.Btn2_9.Enabled = False
        DINClassEnabled(9) = False
        frmCyvibex.Btn2_10.Enabled = False
        DINClassEnabled(10) = False
        frmCyvibex.Btn2_11.Enabled = False
        DINClassEnabled(11) = False
        frmCyvibex.Btn2_12.Enabled = False
        DINClassEnabled(12) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
        Else
            Fldi4_Headers()
            GotoForm()
        End If

    End Sub

    Sub Fldi5()
        SubTab = "Fldi5a"
        TabbCount = 5
        TabbQty = 5
        MinMainSize = 4

        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            DimFactor = 25.4
            WeightSign = "lb"
            DataBaseName1 = "Fldi_" & DinClass
        Else
            Inchsign = ""
            WeightFactor = 1
            DimFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Fldi_" & DinClass
        End If

        DataFolder1 = "Fldi"
        Sensor1 = 39

        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "PN"

        DesigBtns()

        ChkType = "U_D_Z"
        frmCyvibex.Btn2_1.Enabled = False
        DINClassEnabled(1) = False
        frmCyvibex.Btn2_9.Enabled = False
        DINClassEnabled(9) = False
        frmCyvibex.Btn2_10.Enabled = False
        DINClassEnabled(10) = False
        frmCyvibex.Btn2_11.Enabled = False
        DINClassEnabled(11) = False
        frmCyvibex.Btn2_12.Enabled = False
        DINClassEnabled(12) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
        Else
            Fldi5_Headers()
            GotoForm()
        End If

    End Sub

    ''' <summary>
    ''' The database name is "Flhb1" &amp; Sch in both unit branches. TabbCount and TabbQty of 1
    ''' make this a single-view group, and DimFactor is not set here.
    ''' </summary>
    Sub Flhb1()
        SubTab = "Flhb1a"
        TabbCount = 1
        TabbQty = 1
        MinMainSize = 4

        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Flhb1" & Sch
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Flhb1" & Sch
        End If

        DataFolder1 = "Flhb"
        Sensor1 = 3

        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Schedule"

        DesigBtns()

        ' The schedule options 1 to 7, 11, 12, 14 and 16 are disabled. The remaining options keep
        ' whatever state DesigBtns left them in.
        ChkType = "U_S_Z"
        frmCyvibex.Btn2_1.Enabled = False
        ScheduleEnabled(1) = False
        frmCyvibex.Btn2_2.Enabled = False
        ScheduleEnabled(2) = False
        frmCyvibex.Btn2_3.Enabled = False
        ScheduleEnabled(3) = False
        frmCyvibex.Btn2_4.Enabled = False
        ScheduleEnabled(4) = False
        frmCyvibex.Btn2_5.Enabled = False
        ScheduleEnabled(5) = False
        frmCyvibex.Btn2_6.Enabled = False
        ScheduleEnabled(6) = False
        frmCyvibex.Btn2_7.Enabled = False
        ScheduleEnabled(7) = False
        frmCyvibex.Btn2_11.Enabled = False
        ScheduleEnabled(11) = False
        frmCyvibex.Btn2_12.Enabled = False
        ScheduleEnabled(12) = False
        frmCyvibex.Btn2_14.Enabled = False
        ScheduleEnabled(14) = False
        frmCyvibex.Btn2_16.Enabled = False
        ScheduleEnabled(16) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeSchedule()
        Else
            Flhb1_Headers()
            GotoForm()
        End If
    End Sub

    ''' <summary>
    ''' The database name is "Fla" &amp; Table, loaded from the "Flbs" folder. The tooltip labels
    ''' Btn2 as "BS Table", and ChkType becomes "U_T_Z".
    ''' </summary>
    Sub Flbs1()
        SubTab = "Flbs1a"
        TabbCount = 1
        TabbQty = 1
        MinMainSize = 5

        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            DimFactor = 25.4
            WeightSign = "lb"
            DataBaseName1 = "Fla" & Table
        Else
            Inchsign = ""
            WeightFactor = 1
            DimFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Fla" & Table
        End If

        DataFolder1 = "Flbs"
        Sensor1 = 3

        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "BS Table"

        DesigBtns()

        ' No Btn2 option is disabled for this view.
        ChkType = "U_T_Z"

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ' A missing entry is reported through the same message routine that the Fldi views
            ' use.
            ErrorMessageSizeClassFaceType()
        Else
            Flbs1_Headers()
            GotoForm()
        End If
    End Sub

    ''' <summary>
    ''' Like Flbx2, this routine picks a separate "_Imperial" database for Imperial units and leaves
    ''' DimFactor untouched.
    ''' </summary>
    Sub Gflt1()
        SubTab = "Gflt1a"
        TabbCount = 1
        TabbQty = 3
        MinMainSize = 3

        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Gflt1_Imperial"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Gflt1"
        End If

        DataFolder1 = "Gflt"
        ' Sensor1 follows the selected class rather than being fixed. For example, ASMEClassIndex
        ' 1 gives 7 and ASMEClassIndex 2 gives 8, and that value is both used by the load and
        ' checked in ActiveDba below.
        Sensor1 = 6 + ASMEClassIndex

        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"

        DesigBtns()

        ChkType = "U_C_Z"
        ' ASME class options 6 and 7 are disabled, unlike the Flco routines, which disable options
        ' 1 and 3.
        frmCyvibex.Btn2_6.Enabled = False
        ASMEClassEnabled(6) = False
        frmCyvibex.Btn2_7.Enabled = False
        ASMEClassEnabled(7) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ' A missing entry here uses ErrorMessageSizeClass, the only routine in this module
            ' that calls that message.
            ErrorMessageSizeClass()
        Else
            Gflt1_Headers()
            GotoForm()
        End If
    End Sub

End Module
