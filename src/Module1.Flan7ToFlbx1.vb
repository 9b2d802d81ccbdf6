' Each sub prepares one flange, orifice-flange or API flange screen by writing module-level state:
' the tab key, unit symbols and weight factor, the data table name and folder, and the column
' index Sensor1. It then calls LoadDataBase1 and pulls MainSize back to LineQtyDbase1 when it is
' larger. Next it labels and restricts the selector buttons, and checks the ActiveDba entry chosen
' by MainSize and Sensor1. An empty or "N/A" entry leads to an error message; otherwise the
' matching _Headers routine runs before GotoForm. Every sub keeps the same order: names before
' LoadDataBase1, and DesigBtns before the button restrictions.
Partial Module Module1

#Region "Fittings"
#Region "Flanges"
    ''' <summary>
    ''' Flan7 reads the Flg tables, takes its column from FaceIndex and sets no Face Type tooltip on
    ''' Btn3.
    ''' </summary>
    Sub Flan7()
        SubTab = "Flan7a"
        ' TabbCount and TabbQty follow the sub's number and its group size: here 7 of 7, while the
        ' Orif subs run 1, 2 and 3 of 3.
        TabbCount = 7
        TabbQty = 7
        ' MinMainSize is 5 here, against 3 in every other sub of this module.
        MinMainSize = 5
        If Units = "Imperial" Then
            ' Chr(34) is the double-quote character, used as the inch mark in imperial mode;
            ' metric mode uses no size sign.
            Inchsign = Chr(34)
            ' 2.20462 is pounds per kilogram, so 10 kg corresponds to 22.0462 lb; metric keeps a
            ' factor of 1.
            WeightFactor = 2.20462
            WeightSign = "lb"
            ' Mid(ASMEClass, 1, Len - 1) drops the last character, so "150#" yields
            ' "FLG_Imperial_150" here and "Flg150" in the metric branch; ASMEClass must not be
            ' empty, because a length of -1 makes Mid raise an ArgumentException.
            DataBaseName1 = "FLG_Imperial_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Flg" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        ' DataBaseName3 always takes the metric-style name, whatever Units holds, and Flan7 is the
        ' only sub here that sets it.
        DataBaseName3 = "Flg" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        DataFolder1 = "Flan"
        ' The column follows the face choice: FaceIndex 1 gives column 13 here, while the Flaa and
        ' Flap subs use 11 + FaceIndex.
        Sensor1 = 12 + FaceIndex
        ' DataBaseName1, DataFolder1 and Sensor1 are all set before this call, and the clamp below
        ' reads LineQtyDbase1 only after the load.
        LoadDataBase1()
        ' Keeps the size inside the loaded table: with MainSize 20 and 15 lines, MainSize becomes
        ' 15, and the new value is saved before Clicker runs.
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"
        ' DesigBtns runs first, so the Enabled changes below are applied on top of whatever it
        ' sets.
        DesigBtns()
        ' ChkType "U_C_Z" goes with screens that set no Face Type tooltip; the Flaa subs and
        ' Orif1, which do set one, use "U_F_C_Z".
        ChkType = "U_C_Z"
        ' Flan7 closes classes 3, 6 and 7, while the Flaa and Flap subs close only 6 and 7.
        frmCyvibex.Btn2_3.Enabled = False
        ASMEClassEnabled(3) = False
        frmCyvibex.Btn2_6.Enabled = False
        ASMEClassEnabled(6) = False
        frmCyvibex.Btn2_7.Enabled = False
        ASMEClassEnabled(7) = False
        ' The first index stays 1 while MainSize and Sensor1 choose the entry; both an empty
        ' string and "N/A" count as no data, and then no headers are built and GotoForm is
        ' skipped.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
        Else
            Flan7_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Flaa1 and Flaa2 differ only in SubTab, TabbCount and the headers routine; both read the Fla
    ''' tables at column 11 + FaceIndex and label a Face Type button.
    ''' </summary>
    Sub Flaa1()
        SubTab = "Flaa1a"
        TabbCount = 1
        TabbQty = 2
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            ' With "300#" this gives "Fla_Imperial_300", and "Fla300" in the metric branch.
            DataBaseName1 = "Fla_Imperial_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Fla" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        Sensor1 = 11 + FaceIndex
        DataFolder1 = "Flaa"
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"
        frmCyvibex.Btn3.ToolTipText = "Face Type"
        DesigBtns()
        ChkType = "U_F_C_Z"
        frmCyvibex.Btn2_6.Enabled = False
        ASMEClassEnabled(6) = False
        frmCyvibex.Btn2_7.Enabled = False
        ASMEClassEnabled(7) = False
        ' At class 150# the second face-type choice, Btn3_2, is disabled; the match is exact, so
        ' any other class text leaves it enabled.
        If ASMEClass = "150#" Then
            frmCyvibex.Btn3_2.Enabled = False
        End If
        ' Missing data here is reported for size, class and face type together.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
        Else
            Flaa1_Headers()
            GotoForm()
        End If
    End Sub
    Sub Flaa2()
        SubTab = "Flaa2a"
        TabbCount = 2
        TabbQty = 2
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Fla_Imperial_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Fla" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        Sensor1 = 11 + FaceIndex
        DataFolder1 = "Flaa"
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"
        frmCyvibex.Btn3.ToolTipText = "Face Type"
        DesigBtns()
        ChkType = "U_F_C_Z"
        frmCyvibex.Btn2_6.Enabled = False
        ASMEClassEnabled(6) = False
        frmCyvibex.Btn2_7.Enabled = False
        ASMEClassEnabled(7) = False
        ' As in Flaa1, the 150# rule runs after DesigBtns and the class restrictions.
        If ASMEClass = "150#" Then
            frmCyvibex.Btn3_2.Enabled = False
        End If
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
        Else
            Flaa2_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Flap1 and Flap2 read the FlgAp tables at column 11 + FaceIndex but set no Face Type tooltip,
    ''' so ChkType is "U_C_Z".
    ''' </summary>
    Sub Flap1()
        SubTab = "Flap1a"
        TabbCount = 1
        TabbQty = 2
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "FlgAp_Imperial_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            ' With "600#" the metric name becomes "FlgAp600".
            DataBaseName1 = "FlgAp" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        Sensor1 = 11 + FaceIndex
        DataFolder1 = "Flap"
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
        frmCyvibex.Btn2_6.Enabled = False
        ASMEClassEnabled(6) = False
        frmCyvibex.Btn2_7.Enabled = False
        ASMEClassEnabled(7) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
        Else
            Flap1_Headers()
            GotoForm()
        End If
    End Sub
    Sub Flap2()
        SubTab = "Flap2a"
        TabbCount = 2
        TabbQty = 2
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "FlgAp_Imperial_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "FlgAp" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        ' Sensor1 still depends on FaceIndex, so the face value already stored changes which
        ' column is checked even though no face button is labelled here.
        Sensor1 = 11 + FaceIndex
        DataFolder1 = "Flap"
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
        frmCyvibex.Btn2_6.Enabled = False
        ASMEClassEnabled(6) = False
        frmCyvibex.Btn2_7.Enabled = False
        ASMEClassEnabled(7) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
        Else
            Flap2_Headers()
            GotoForm()
        End If
    End Sub
#End Region
#Region "Orifice Flanges"
    ''' <summary>
    ''' The Orif subs use the fixed column 3 rather than one based on FaceIndex, and report missing
    ''' data through ErrorMessageSizeClass.
    ''' </summary>
    Sub Orif1()
        SubTab = "Orif1a"
        TabbCount = 1
        TabbQty = 3
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Orif_Imperial_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Orif" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        Sensor1 = 3
        DataFolder1 = "Orif"
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"
        frmCyvibex.Btn3.ToolTipText = "Face Type"
        DesigBtns()
        ChkType = "U_F_C_Z"
        ' Orif1 closes classes 1 and 3 only, whereas Orif2 and Orif3 leave index 2 as the one open
        ' class among 1 to 7.
        frmCyvibex.Btn2_1.Enabled = False
        ASMEClassEnabled(1) = False
        frmCyvibex.Btn2_3.Enabled = False
        ASMEClassEnabled(3) = False
        ' At class 300# the Face Type button and its status label are hidden and SubTab drops its
        ' "a" suffix to become "Orif1"; ChkType keeps the face variant set above.
        If ASMEClass = "300#" Then
            frmCyvibex.Btn3.Visible = False
            frmCyvibex.StatusStrip_Btn3_Label.Visible = False
            SubTab = "Orif1"
        End If
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClass()
        Else
            Orif1_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Orif2 differs from Orif3 only in SubTab, TabbCount and its headers routine; neither labels a
    ''' Face Type button.
    ''' </summary>
    Sub Orif2()
        SubTab = "Orif2a"
        TabbCount = 2
        TabbQty = 3
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Orif_Imperial_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Orif" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        Sensor1 = 3
        DataFolder1 = "Orif"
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
        ' ASMEClass itself is not changed by these lines, so the data check below still uses the
        ' class already stored.
        frmCyvibex.Btn2_1.Enabled = False
        ASMEClassEnabled(1) = False
        frmCyvibex.Btn2_3.Enabled = False
        ASMEClassEnabled(3) = False
        frmCyvibex.Btn2_4.Enabled = False
        ASMEClassEnabled(4) = False
        frmCyvibex.Btn2_5.Enabled = False
        ASMEClassEnabled(5) = False
        frmCyvibex.Btn2_6.Enabled = False
        ASMEClassEnabled(6) = False
        frmCyvibex.Btn2_7.Enabled = False
        ASMEClassEnabled(7) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClass()
        Else
            Orif2_Headers()
            GotoForm()
        End If
    End Sub
    Sub Orif3()
        SubTab = "Orif3a"
        TabbCount = 3
        TabbQty = 3
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Orif_Imperial_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Orif" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        Sensor1 = 3
        DataFolder1 = "Orif"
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
        ' The button states here are set on the form and in ASMEClassEnabled together.
        frmCyvibex.Btn2_1.Enabled = False
        ASMEClassEnabled(1) = False
        frmCyvibex.Btn2_3.Enabled = False
        ASMEClassEnabled(3) = False
        frmCyvibex.Btn2_4.Enabled = False
        ASMEClassEnabled(4) = False
        frmCyvibex.Btn2_5.Enabled = False
        ASMEClassEnabled(5) = False
        frmCyvibex.Btn2_6.Enabled = False
        ASMEClassEnabled(6) = False
        frmCyvibex.Btn2_7.Enabled = False
        ASMEClassEnabled(7) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClass()
        Else
            Orif3_Headers()
            GotoForm()
        End If
    End Sub
#End Region
#Region "API"
    ''' <summary>
    ''' The API subs key their tables on APIRatingIndex instead of ASMEClass and put the unit tag at
    ''' the end: index 2 gives "Fl6b2_Imperial" or "Fl6b2".
    ''' </summary>
    Sub Fl6b1()
        SubTab = "Fl6b1a"
        TabbCount = 1
        TabbQty = 2
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Fl6b" & APIRatingIndex & "_Imperial"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Fl6b" & APIRatingIndex
        End If
        DataFolder1 = "Fl6b"
        ' Fl6b1 checks column 21 of the Fl6b table, whereas Fl6b2 checks column 3 of the same
        ' table, so one rating may have data for one screen and not the other.
        Sensor1 = 21
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "API Size"
        frmCyvibex.Btn2.ToolTipText = "API Rating"
        DesigBtns()
        ChkType = "U_A_Z"
        ' The Fl6b subs close ratings 4 to 6, while Flbx1 closes 1 to 3; each change is mirrored
        ' in APIRatingEnabled.
        frmCyvibex.Btn2_4.Enabled = False
        APIRatingEnabled(4) = False
        frmCyvibex.Btn2_5.Enabled = False
        APIRatingEnabled(5) = False
        frmCyvibex.Btn2_6.Enabled = False
        APIRatingEnabled(6) = False
        ' Missing data here is reported for size and rating only.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
        Else
            Fl6b1_Headers()
            GotoForm()
        End If
    End Sub
    Sub Fl6b2()
        SubTab = "Fl6b2a"
        TabbCount = 2
        TabbQty = 2
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Fl6b" & APIRatingIndex & "_Imperial"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Fl6b" & APIRatingIndex
        End If
        DataFolder1 = "Fl6b"
        Sensor1 = 3
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "API Size"
        frmCyvibex.Btn2.ToolTipText = "API Rating"
        DesigBtns()
        ChkType = "U_A_Z"
        frmCyvibex.Btn2_4.Enabled = False
        APIRatingEnabled(4) = False
        frmCyvibex.Btn2_5.Enabled = False
        APIRatingEnabled(5) = False
        frmCyvibex.Btn2_6.Enabled = False
        APIRatingEnabled(6) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
        Else
            Fl6b2_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Flbx1 reads the FlbxWN tables at the fixed column 2, so APIRatingIndex 5 in metric loads
    ''' "FlbxWN5".
    ''' </summary>
    Sub Flbx1()
        SubTab = "Flbx1a"
        TabbCount = 1
        TabbQty = 2
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "FlbxWN" & APIRatingIndex & "_Imperial"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "FlbxWN" & APIRatingIndex
        End If
        DataFolder1 = "Flbx"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "API Size"
        frmCyvibex.Btn2.ToolTipText = "API Rating"
        DesigBtns()
        ChkType = "U_A_Z"
        ' Ratings 1 to 3 are closed here, leaving 4 to 6 among the indices this module touches.
        frmCyvibex.Btn2_1.Enabled = False
        APIRatingEnabled(1) = False
        frmCyvibex.Btn2_2.Enabled = False
        APIRatingEnabled(2) = False
        frmCyvibex.Btn2_3.Enabled = False
        APIRatingEnabled(3) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
        Else
            ' Headers are built only once the entry exists, and GotoForm follows them, as in every
            ' sub above.
            Flbx1_Headers()
            GotoForm()
        End If
    End Sub
#End Region
#End Region

End Module
