' Each procedure sets up one sub-tab of frmCyvibex by writing shared module fields rather than
' taking parameters: the tab position, unit labels and weight factor, data file name and folder,
' and Sensor1. It then calls LoadDataBase1 and pulls MainSize back into the loaded list, saving
' and re-firing through SaveSettings and Clicker when it moves. Next it labels the buttons, lays
' them out with DesigBtns and switches off some rating choices. Finally it either reports an
' unusable size and rating through ErrorMessageSizeRating, or builds the sub-tab headers and calls
' GotoForm. The file name must be set before loading, the size must be clamped before the
' ActiveDba lookup, and the headers must be built before GotoForm.
Option Explicit On
Option Strict Off

Imports System.Math
Imports System.String
Imports Microsoft.VisualBasic.PowerPacks

Partial Module Module1

    'Group Module1-44 START *****************************************************************************************************
    Sub Ftsc23()

        ' SubTab is the procedure name with "a" appended, and TabbCount 23 of TabbQty 26 places
        ' this sub-tab in the Ftsc sequence. MinMainSize is stored here, but only Ftsc25 in this
        ' file clamps against it.
        SubTab = "Ftsc23a"
        TabbCount = 23
        TabbQty = 26
        MinMainSize = 4

        ' With Imperial units the inch sign is a single double-quote character and the weight
        ' factor is the kilogram-to-pound ratio, so a weight of 10 multiplied by WeightFactor
        ' displays as 22.0462 lb. Any other Units value keeps factor 1, the kg label and a blank
        ' inch sign.
        If Units = "Imperial" Then
            Inchsign = """"
            WeightFactor = 2.20462
            WeightSign = "lb"
            ' Mid(Rating, 1, Len(Rating) - 3) keeps all but the last three characters, so a
            ' seven-character Rating contributes its first four. Rating must have at least three
            ' characters, because a negative length makes Mid throw an ArgumentException.
            DataBaseName1 = "Ftsc23" & Mid(Rating, 1, Len(Rating) - 3) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            ' Only the unit suffix differs from the Imperial branch, so each rating has one data
            ' file per unit system.
            DataBaseName1 = "Ftsc23" & Mid(Rating, 1, Len(Rating) - 3) & "_Millimetres"
        End If

        DataFolder1 = "Ftsc"

        ' Sensor1 is set before LoadDataBase1 and is reused as the third index of the ActiveDba
        ' lookup below. It is 2 here and 3 or 6 in some Ftsw procedures.
        Sensor1 = 2
        LoadDataBase1()

        ' For example, with MainSize 30 and LineQtyDbase1 22, MainSize becomes 22. SaveSettings
        ' and Clicker run only when this clamp changes the value, and the comparison uses
        ' LineQtyDbase1 as it stands after LoadDataBase1.
        If MainSize > LineQtyDbase1 Then 'Is MainSize larger than the number of items in the database?
            MainSize = LineQtyDbase1 'Yes, then make MainSize the last item in the list
            SaveSettings()
            Clicker()
        End If

        ' This is the two-button layout, and the tooltips are set before DesigBtns runs.
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"

        DesigBtns()

        ' "U_R_Z" goes with the two-button layouts in this file. "U_R_Z_M" goes with the
        ' three-button layouts that add a small size.
        ChkType = "U_R_Z"

        ' Each disabled rating button has its RatingEnabled entry cleared alongside it, which
        ' keeps the two in step. Here entries 1 and 4 are cleared.
        frmCyvibex.Btn2_1.Enabled = False  '150
        RatingEnabled(1) = False
        frmCyvibex.Btn2_4.Enabled = False  '900 
        RatingEnabled(4) = False

        ' A blank or "N/A" entry for the chosen size rejects the selection. Because Or is used
        ' rather than OrElse, both comparisons are always evaluated. Exiting leaves the fields set
        ' above in place but skips the headers and GotoForm.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
            Exit Sub
        End If

        ' The headers are built before GotoForm so the form opens with this sub-tab's columns.
        Ftsc23_Headers()

        GotoForm()

    End Sub   'Generated Code
    ''' <summary>
    ''' This matches Ftsc23 except for the data file prefix, SubTab, TabbCount 24 and the headers
    ''' routine.
    ''' </summary>
    Sub Ftsc24()

        SubTab = "Ftsc24a"
        TabbCount = 24
        TabbQty = 26
        MinMainSize = 4

        If Units = "Imperial" Then
            Inchsign = """"
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsc24" & Mid(Rating, 1, Len(Rating) - 3) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsc24" & Mid(Rating, 1, Len(Rating) - 3) & "_Millimetres"
        End If

        DataFolder1 = "Ftsc"

        Sensor1 = 2
        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then 'Is MainSize larger than the number of items in the database?
            MainSize = LineQtyDbase1 'Yes, then make MainSize the last item in the list
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"

        DesigBtns()

        ChkType = "U_R_Z"

        frmCyvibex.Btn2_1.Enabled = False  '150
        RatingEnabled(1) = False
        frmCyvibex.Btn2_4.Enabled = False  '900 
        RatingEnabled(4) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
            Exit Sub
        End If

        Ftsc24_Headers()

        GotoForm()

    End Sub   'Generated Code
    ''' <summary>
    ''' This differs from Ftsc23 and Ftsc24 in two ways: it uses a third button for the small size
    ''' and it clamps MainSize from below.
    ''' </summary>
    Sub Ftsc25()

        SubTab = "Ftsc25a"
        TabbCount = 25
        TabbQty = 26
        ' This minimum is 6, higher than in the neighbouring procedures, and it is enforced
        ' further down.
        MinMainSize = 6

        If Units = "Imperial" Then
            Inchsign = """"
            WeightFactor = 2.20462
            WeightSign = "lb"
            ' The suffix trimming is the same as in Ftsc23, so Rating again needs at least three
            ' characters.
            DataBaseName1 = "Ftsc25" & Mid(Rating, 1, Len(Rating) - 3) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsc25" & Mid(Rating, 1, Len(Rating) - 3) & "_Millimetres"
        End If

        DataFolder1 = "Ftsc"

        Sensor1 = 2
        LoadDataBase1()

        ' The upper clamp runs first, so the lower clamp below has the final say.
        If MainSize > LineQtyDbase1 Then 'Is MainSize larger than the number of items in the database?
            MainSize = LineQtyDbase1 'Yes, then make MainSize the last item in the list
            SaveSettings()
            Clicker()
        End If

        ' For example, with LineQtyDbase1 5 and MainSize 8, the upper clamp gives 5 and this clamp
        ' then gives 6, so the minimum wins even when it exceeds the list length.
        If MainSize < MinMainSize Then 'Is MainSize less than the minimum list for this subtab?
            MainSize = MinMainSize 'Yes, then make MainSize = minimum list # for this subtab
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        ' The middle button takes the small size, so the rating moves to Btn3 and the disabled
        ' rating buttons are Btn3_1 and Btn3_4.
        frmCyvibex.Btn2.ToolTipText = "Small Size"
        frmCyvibex.Btn3.ToolTipText = "Rating"

        DesigBtns()

        ChkType = "U_R_Z_M"

        ' These are the same RatingEnabled entries 1 and 4 as in Ftsc23, reached through the third
        ' button row.
        frmCyvibex.Btn3_1.Enabled = False  '150
        RatingEnabled(1) = False
        frmCyvibex.Btn3_4.Enabled = False  '900 
        RatingEnabled(4) = False

        ' This lookup runs only after both clamps, so it reads the adjusted MainSize.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
            Exit Sub
        End If

        Ftsc25_Headers()

        GotoForm()

    End Sub   'Generated Code
    ''' <summary>
    ''' Ftsc26 uses a single data file per unit system that does not depend on Rating, and it
    ''' disables no rating buttons.
    ''' </summary>
    Sub Ftsc26()

        SubTab = "Ftsc26a"
        TabbCount = 26
        TabbQty = 26
        MinMainSize = 3

        If Units = "Imperial" Then
            Inchsign = """"
            WeightFactor = 2.20462
            WeightSign = "lb"
            ' No Mid call is made here, so Rating places no length requirement on this procedure.
            DataBaseName1 = "Ftsc26_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsc26_Millimetres"
        End If

        DataFolder1 = "Ftsc"

        Sensor1 = 2
        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then 'Is MainSize larger than the number of items in the database?
            MainSize = LineQtyDbase1 'Yes, then make MainSize the last item in the list
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"

        DesigBtns()

        ChkType = "U_R_Z"

        ' Since nothing is disabled, every rating choice reaches this check.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
            Exit Sub
        End If

        Ftsc26_Headers()

        GotoForm()

    End Sub   'Generated Code

    ''' <summary>
    ''' This begins the Ftsw sequence, where TabbQty is 14 and TabbCount follows the procedure
    ''' number.
    ''' </summary>
    Sub Ftsw1()

        SubTab = "Ftsw1a"
        TabbCount = 1
        TabbQty = 14
        MinMainSize = 3

        If Units = "Imperial" Then
            Inchsign = """"
            WeightFactor = 2.20462
            WeightSign = "lb"
            ' Len(Rating) - 1 drops only the final character, so a five-character Rating
            ' contributes four. Rating must not be empty, or Mid receives a length of -1 and
            ' throws.
            DataBaseName1 = "Ftsw1_Socketwelded_90_Deg_Elbow_" & Mid(Rating, 1, Len(Rating) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsw1_Socketwelded_90_Deg_Elbow_" & Mid(Rating, 1, Len(Rating) - 1) & "_Millimetres"
        End If

        DataFolder1 = "Ftsw"

        ' Sensor1 is 3 for Ftsw1 to Ftsw5 and for Ftsw8.
        Sensor1 = 3
        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then 'Is MainSize larger than the number of items in the database?
            MainSize = LineQtyDbase1 'Yes, then make MainSize the last item in the list
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"

        DesigBtns()

        ChkType = "U_R_Z"

        ' Ftsw1 to Ftsw7 disable only rating entry 1, so entry 4 stays selectable.
        frmCyvibex.Btn2_1.Enabled = False  '150
        RatingEnabled(1) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
            Exit Sub
        End If

        Ftsw1_Headers()

        GotoForm()

    End Sub   'Generated Code
    ''' <summary>
    ''' This is Ftsw1's sequence with the 45-degree elbow file prefix and TabbCount 2.
    ''' </summary>
    Sub Ftsw2()

        SubTab = "Ftsw2a"
        TabbCount = 2
        TabbQty = 14
        MinMainSize = 3

        If Units = "Imperial" Then
            Inchsign = """"
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsw2_Socketwelded_45_Deg_Elbow_" & Mid(Rating, 1, Len(Rating) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsw2_Socketwelded_45_Deg_Elbow_" & Mid(Rating, 1, Len(Rating) - 1) & "_Millimetres"
        End If

        DataFolder1 = "Ftsw"

        Sensor1 = 3
        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then 'Is MainSize larger than the number of items in the database?
            MainSize = LineQtyDbase1 'Yes, then make MainSize the last item in the list
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"

        DesigBtns()

        ChkType = "U_R_Z"

        frmCyvibex.Btn2_1.Enabled = False  '150
        RatingEnabled(1) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
            Exit Sub
        End If

        Ftsw2_Headers()

        GotoForm()

    End Sub   'Generated Code
    ''' <summary>
    ''' This is Ftsw1's sequence with the tee file prefix and TabbCount 3.
    ''' </summary>
    Sub Ftsw3()

        SubTab = "Ftsw3a"
        TabbCount = 3
        TabbQty = 14
        MinMainSize = 3

        If Units = "Imperial" Then
            Inchsign = """"
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsw3_Socketwelded_Tee_" & Mid(Rating, 1, Len(Rating) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsw3_Socketwelded_Tee_" & Mid(Rating, 1, Len(Rating) - 1) & "_Millimetres"
        End If

        DataFolder1 = "Ftsw"

        Sensor1 = 3
        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then 'Is MainSize larger than the number of items in the database?
            MainSize = LineQtyDbase1 'Yes, then make MainSize the last item in the list
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"

        DesigBtns()

        ChkType = "U_R_Z"

        frmCyvibex.Btn2_1.Enabled = False  '150
        RatingEnabled(1) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
            Exit Sub
        End If

        Ftsw3_Headers()

        GotoForm()

    End Sub   'Generated Code
    ''' <summary>
    ''' This is Ftsw1's sequence with the cross file prefix and TabbCount 4.
    ''' </summary>
    Sub Ftsw4()

        SubTab = "Ftsw4a"
        TabbCount = 4
        TabbQty = 14
        MinMainSize = 3

        If Units = "Imperial" Then
            Inchsign = """"
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsw4_Socketwelded_Cross_" & Mid(Rating, 1, Len(Rating) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsw4_Socketwelded_Cross_" & Mid(Rating, 1, Len(Rating) - 1) & "_Millimetres"
        End If

        DataFolder1 = "Ftsw"

        Sensor1 = 3
        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then 'Is MainSize larger than the number of items in the database?
            MainSize = LineQtyDbase1 'Yes, then make MainSize the last item in the list
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"

        DesigBtns()

        ChkType = "U_R_Z"

        frmCyvibex.Btn2_1.Enabled = False  '150
        RatingEnabled(1) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
            Exit Sub
        End If

        Ftsw4_Headers()

        GotoForm()

    End Sub   'Generated Code
    ''' <summary>
    ''' This is Ftsw1's sequence with the coupling file prefix and TabbCount 5.
    ''' </summary>
    Sub Ftsw5()

        SubTab = "Ftsw5a"
        TabbCount = 5
        TabbQty = 14
        MinMainSize = 3

        If Units = "Imperial" Then
            Inchsign = """"
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsw5_Socketwelded_Coupling_" & Mid(Rating, 1, Len(Rating) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsw5_Socketwelded_Coupling_" & Mid(Rating, 1, Len(Rating) - 1) & "_Millimetres"
        End If

        DataFolder1 = "Ftsw"

        Sensor1 = 3
        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then 'Is MainSize larger than the number of items in the database?
            MainSize = LineQtyDbase1 'Yes, then make MainSize the last item in the list
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"

        DesigBtns()

        ChkType = "U_R_Z"

        frmCyvibex.Btn2_1.Enabled = False  '150
        RatingEnabled(1) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
            Exit Sub
        End If

        Ftsw5_Headers()

        GotoForm()

    End Sub   'Generated Code
    Sub Ftsw6()

        SubTab = "Ftsw6a"
        TabbCount = 6
        TabbQty = 14
        MinMainSize = 3

        If Units = "Imperial" Then
            Inchsign = """"
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsw6_Socketwelded_Half_Coupling_" & Mid(Rating, 1, Len(Rating) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsw6_Socketwelded_Half_Coupling_" & Mid(Rating, 1, Len(Rating) - 1) & "_Millimetres"
        End If

        DataFolder1 = "Ftsw"

        ' Ftsw6 and Ftsw7 use Sensor1 6, so the availability check reads a different third index
        ' of ActiveDba than the other Ftsw procedures.
        Sensor1 = 6
        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then 'Is MainSize larger than the number of items in the database?
            MainSize = LineQtyDbase1 'Yes, then make MainSize the last item in the list
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"

        DesigBtns()

        ChkType = "U_R_Z"

        frmCyvibex.Btn2_1.Enabled = False  '150
        RatingEnabled(1) = False

        ' A half coupling whose index-6 entry is blank or "N/A" for this size stops here.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
            Exit Sub
        End If

        Ftsw6_Headers()

        GotoForm()

    End Sub   'Generated Code
    Sub Ftsw7()

        SubTab = "Ftsw7a"
        TabbCount = 7
        TabbQty = 14
        MinMainSize = 3

        If Units = "Imperial" Then
            Inchsign = """"
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsw7_Socketwelded_Cap_" & Mid(Rating, 1, Len(Rating) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsw7_Socketwelded_Cap_" & Mid(Rating, 1, Len(Rating) - 1) & "_Millimetres"
        End If

        DataFolder1 = "Ftsw"

        ' This is the same index 6 as in Ftsw6.
        Sensor1 = 6
        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then 'Is MainSize larger than the number of items in the database?
            MainSize = LineQtyDbase1 'Yes, then make MainSize the last item in the list
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"

        DesigBtns()

        ChkType = "U_R_Z"

        frmCyvibex.Btn2_1.Enabled = False  '150
        RatingEnabled(1) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
            Exit Sub
        End If

        Ftsw7_Headers()

        GotoForm()

    End Sub   'Generated Code
    ''' <summary>
    ''' Ftsw8 switches to the three-button layout with a small size, like Ftsc25, but it sets no
    ''' lower clamp against its MinMainSize of 4.
    ''' </summary>
    Sub Ftsw8()

        SubTab = "Ftsw8a"
        TabbCount = 8
        TabbQty = 14
        MinMainSize = 4

        If Units = "Imperial" Then
            Inchsign = """"
            WeightFactor = 2.20462
            WeightSign = "lb"
            ' The name carries no unit suffix, so both branches set the same file name and the
            ' unit choice only changes the labels and the weight factor. As in Ftsc23, Rating
            ' needs at least three characters.
            DataBaseName1 = "Ftsw8" & Mid(Rating, 1, Len(Rating) - 3)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsw8" & Mid(Rating, 1, Len(Rating) - 3)
        End If

        DataFolder1 = "Ftsw"

        Sensor1 = 3
        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then 'Is MainSize larger than the number of items in the database?
            MainSize = LineQtyDbase1 'Yes, then make MainSize the last item in the list
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Small Size"
        frmCyvibex.Btn3.ToolTipText = "Rating"

        DesigBtns()

        ChkType = "U_R_Z_M"

        ' Rating is the third button here, so entries 1 and 4 are disabled through Btn3_1 and
        ' Btn3_4.
        frmCyvibex.Btn3_1.Enabled = False  '150
        RatingEnabled(1) = False
        frmCyvibex.Btn3_4.Enabled = False  '900 
        RatingEnabled(4) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
            Exit Sub
        End If

        Ftsw8_Headers()

        GotoForm()

    End Sub   'Generated Code
    ''' <summary>
    ''' Ftsw9 uses the same file naming as Ftsw8 but keeps the two-button layout with Sensor1 2.
    ''' </summary>
    Sub Ftsw9()

        SubTab = "Ftsw9a"
        TabbCount = 9
        TabbQty = 14
        MinMainSize = 4

        If Units = "Imperial" Then
            Inchsign = """"
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Ftsw9" & Mid(Rating, 1, Len(Rating) - 3)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Ftsw9" & Mid(Rating, 1, Len(Rating) - 3)
        End If

        DataFolder1 = "Ftsw"

        ' This is the same index as in the Ftsc procedures above rather than the 3 used by Ftsw8.
        Sensor1 = 2
        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then 'Is MainSize larger than the number of items in the database?
            MainSize = LineQtyDbase1 'Yes, then make MainSize the last item in the list
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"

        DesigBtns()

        ChkType = "U_R_Z"

        ' Unlike Ftsw1 to Ftsw7, both entries 1 and 4 are disabled here.
        frmCyvibex.Btn2_1.Enabled = False  '150
        RatingEnabled(1) = False
        frmCyvibex.Btn2_4.Enabled = False  '900 
        RatingEnabled(4) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
            Exit Sub
        End If

        ' This header routine runs only when the ActiveDba entry for the clamped size holds a
        ' usable value.
        Ftsw9_Headers()

        GotoForm()

    End Sub   'Generated Code
    'Group Module1-44 END *****************************************************************************************************

End Module
