' Two setup routines configure shared module state for one tab each: tab name, size limits, unit
' sign and weight factor, and database names built from ASMEClass. They then load both databases,
' clamp MainSize and set the frmCyvibex buttons. Finally they either show an error when the
' MainSize face cell is blank or "N/A", or build headers and call GotoForm. Each _Headers routine
' reads rows of ActiveDba by MainSize and SmallSize, writes a title and a converted weight to the
' form labels, computes face dimensions that it writes back into table 1's MainSize row, and
' places Label7 above the status strip. All state passes through module globals such as
' TempString, AnyInt, WeightFactor and WeightSign, so the unit setup must run before any header
' routine.
Imports System.Math

Partial Module Module1
    ''' <summary>
    ''' Sets up tab Wbol12a and builds its headers only when the face value for the current MainSize
    ''' exists. DataBaseName and DataFolder must be set before LoadDataBase1/2, and the MainSize
    ''' clamp must run before any ActiveDba lookup by MainSize.
    ''' </summary>
    Public Sub Wbol12()

        SubTab = "Wbol12a"
        TabbCount = 12
        TabbQty = 13        ' Sensor Face Diameter                            
        MinMainSize = 5      ' Sensor Face 
        LowerLimit = 5
        ' HigherLimit captures MainSize as it stands here, before the clamp further down.
        HigherLimit = MainSize     ' Sensor Face             
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            ' Header routines multiply table weights by this and round to 2 places, so a table
            ' value of 10 shows as 22.05 lb.
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "PipeSTD"
            ' Mid drops the last character of ASMEClass, e.g. "150L" gives "Latroflange150".
            ' ASMEClass must hold at least one character, because a length of -1 makes Mid throw.
            ' Both unit branches build the same names; only the inch sign and the weight factor
            ' and sign differ.
            DataBaseName2 = "Latroflange" + Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "PipeSTD"
            DataBaseName2 = "Latroflange" + Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        DataFolder1 = "Pipe"
        DataFolder2 = "Wbol"
        Sensor1 = 3   ' Olet Face
        Sensor2 = 3   ' Insert Thck Sch Seck 40                                    

        Call LoadDataBase1()
        Call LoadDataBase2()

        ' Clamps MainSize to the row count of the first database so the ActiveDba(1, MainSize,
        ' ...) lookup below stays within loaded rows. Settings are saved and Clicker runs only
        ' when a clamp happened.
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            Call SaveSettings()
            Call Clicker()
        End If

        ' Desensitise Size Buttons
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Branch Size"
        frmCyvibex.Btn3.ToolTipText = "ASME Class"
        frmCyvibex.Btn4.ToolTipText = "Schedule"

        Call DesigBtns()

        ' Wbol13 uses the same string without S and leaves the Schedule buttons untouched.
        ChkType = "U_C_S_Z_M"

        ' Desensitise Class Buttons
        frmCyvibex.Btn3_3.Enabled = False
        ' Each button disabled here is also recorded as False in its matching Enabled array.
        ASMEClassEnabled(3) = False
        ' Desensitise Schedule                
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
        ' Column Sensor1 (3) of the MainSize row is treated as unavailable when blank or "N/A".
        ' The error message then replaces both the headers and the form.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then      ' Sensor Face  
            Call ErrorMessageSizeClassFaceType()
        Else
            Call Wbol12_Headers()
            Call GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Same setup as Wbol12 for tab Wbol13a with the Nipoflange database, but it sets no Schedule
    ''' tooltip or Schedule buttons.
    ''' </summary>
    Public Sub Wbol13()

        SubTab = "Wbol13a"
        TabbCount = 13
        TabbQty = 13        ' Sensor Face Diameter                            
        MinMainSize = 5      ' Sensor Face 
        LowerLimit = 5
        HigherLimit = MainSize     ' Sensor Face             
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "PipeSTD"
            DataBaseName2 = "Nipoflange" + Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "PipeSTD"
            DataBaseName2 = "Nipoflange" + Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        DataFolder1 = "Pipe"
        DataFolder2 = "Wbol"
        Sensor1 = 3   ' Olet Face
        Sensor2 = 3   ' Insert Thck Sch Seck 40                                    

        Call LoadDataBase1()
        Call LoadDataBase2()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            Call SaveSettings()
            Call Clicker()
        End If

        ' Desensitise Size Buttons
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Branch Size"
        frmCyvibex.Btn3.ToolTipText = "ASME Class"

        Call DesigBtns()

        ChkType = "U_C_Z_M"

        ' Desensitise Class Buttons
        frmCyvibex.Btn3_3.Enabled = False
        ASMEClassEnabled(3) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then      ' Sensor Face  
            Call ErrorMessageSizeClassFaceType()
        Else
            Call Wbol13_Headers()
            Call GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Fills the header labels and copies three derived values from table 2's SmallSize row into
    ''' columns 10 to 12 of table 1's MainSize row. Later readers of ActiveDba(1, MainSize, ...) see
    ''' these overwritten cells.
    ''' </summary>
    Public Sub Wbol1_Headers()

        '   F    Angle = 90 degrees

        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " + ActiveDba(1, SmallSize, ListCol) & ListUnitsSign + " NB " + Title + " Sch-" + Sch

        ' Val yields 0 for a blank cell, so a missing weight shows as 0 rather than failing.
        TempString = Round(Val(ActiveDba(2, SmallSize, 6)) * WeightFactor, 2)      ' Weight
        frmCyvibex.Label2.Text = "Weight = " + TempString + WeightSign       ' nominal size large
        ' Half the main column 3 diameter plus the small column 3 value, e.g. 168.3/2 + 50 =
        ' 134.15. Str prefixes a space for non-negative numbers, so the cell holds " 134.15".
        ActiveDba(1, MainSize, 10) = Str(Val(ActiveDba(1, MainSize, 3)) / 2 + Val(ActiveDba(2, SmallSize, 3)))      ' Olet Face
        ActiveDba(1, MainSize, 11) = ActiveDba(2, SmallSize, 4)        ' Flange Thk B + Barrel
        ActiveDba(1, MainSize, 12) = ActiveDba(2, SmallSize, 5)        ' Flange Bolt Hole Circle
        ' Labels 3 to 6 are blanked so text set by a previously shown fitting does not remain.
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""

        frmCyvibex.Label7.Text = ActivitySpecLong            ' Activity ABCD Spec
        ' Label7 sits 8 pixels above the status strip and is right-aligned 8 pixels in from the
        ' strip's right edge. Width must be set before Left, which uses it; e.g. strip Left 0 and
        ' Width 800 give Width 400 and Left 392.
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8 ' Status Bar top minus label height minus 8 
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2           ' Width of Label 7
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    ''' <summary>
    ''' Like Wbol1 but titled with Rating, with the weight from column 8 and one computed value
    ''' stored in column 10.
    ''' </summary>
    Public Sub Wbol2_Headers()

        '   c
        '   \   Angle = 45 degrees
        '    \
        '     \
        '      \F   Angle = 90 degrees

        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " + ActiveDba(1, SmallSize, ListCol) & ListUnitsSign + " NB " + Title + " " + Rating
        TempString = Round(Val(ActiveDba(2, SmallSize, 8)) * WeightFactor, 2)      ' Weight
        frmCyvibex.Label2.Text = "Weight = " + TempString + WeightSign     ' lb     ' normal weight
        AnyInt = Val(ActiveDba(1, MainSize, 3)) / 2  ' Base Pipe Radius
        ' Adds sqrt((R + r)^2 - R^2) to the small column 3 value, where R is column 5 of table 3's
        ' MainSize row and r the half diameter. For example, R 100 and r 50 give sqrt(22500 -
        ' 10000) = 111.80, plus 30 gives 141.80.
        TempString = Val(ActiveDba(2, SmallSize, 3)) + ((Val(ActiveDba(3, MainSize, 5)) + AnyInt) ^ 2 - (Val(ActiveDba(3, MainSize, 5)) ^ 2)) ^ (1 / 2)

        ' This call sits between computing TempString and storing it, so column 10 receives
        ' whatever the routine leaves in TempString.
        Call FormatDim_Zero_Dec_Places()
        ActiveDba(1, MainSize, 10) = TempString
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""

        frmCyvibex.Label7.Text = ActivitySpecLong            ' Activity ABCD Spec
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8  ' Status Bar top minus label height minus 8 
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2           ' Width of Label 7
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    ''' <summary>
    ''' Differs from Wbol2 only in the distance added to the small column 3 value: the 45 degree
    ''' diagonal c sketched above.
    ''' </summary>
    Public Sub Wbol3_Headers()

        '   c
        '   |\   Angle = 45 degrees
        '   | \
        '   |  \
        '   |   \
        '   |    \d
        '    \
        '     \
        '      \F   Angle = 90 degrees

        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " + ActiveDba(1, SmallSize, ListCol) & ListUnitsSign + " NB " + Title + " " + Rating
        TempString = Round(Val(ActiveDba(2, SmallSize, 8)) * WeightFactor, 2)      ' Weight
        frmCyvibex.Label2.Text = "Weight = " + TempString + WeightSign     ' lb     ' normal weight
        AnyInt = Val(ActiveDba(1, MainSize, 3)) / 2  ' Base Pipe Radius
        ' sqrt(2 r^2) is r times sqrt 2, the diagonal for equal legs at 45 degrees. For example, r
        ' 50 gives 70.71, and adding 30 gives 100.71.
        AnyInt = (AnyInt ^ 2 * 2) ^ (1 / 2)   ' c
        TempString = AnyInt + Val(ActiveDba(2, SmallSize, 3))
        Call FormatDim_Zero_Dec_Places()
        ActiveDba(1, MainSize, 10) = TempString
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""

        frmCyvibex.Label7.Text = ActivitySpecLong            ' Activity ABCD Spec
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8  ' Status Bar top minus label height minus 8 
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2           ' Width of Label 7
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    ''' <summary>
    ''' Same derivation as Wbol1, but the weight comes from column 7 and the results go to columns
    ''' 7, 10 and 11.
    ''' </summary>
    Public Sub Wbol4_Headers()

        '   c
        '   \   Angle = 45 degrees
        '    \
        '     \
        '      \F   Angle = 90 degrees

        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " + ActiveDba(1, SmallSize, ListCol) & ListUnitsSign + " NB " + Title + " " + Rating
        TempString = Round(Val(ActiveDba(2, SmallSize, 7)) * WeightFactor, 2)      ' Weight
        frmCyvibex.Label2.Text = "Weight = " + TempString + WeightSign     ' lb     ' normal weight
        ActiveDba(1, MainSize, 7) = Str(Val(ActiveDba(1, MainSize, 3)) / 2 + Val(ActiveDba(2, SmallSize, 3)))      ' Olet Face
        ActiveDba(1, MainSize, 10) = ActiveDba(2, SmallSize, 4)        ' Flange Thk B + Barrel
        ActiveDba(1, MainSize, 11) = ActiveDba(2, SmallSize, 5)        ' Flange Bolt Hole Circle
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""

        frmCyvibex.Label7.Text = ActivitySpecLong            ' Activity ABCD Spec
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8  ' Status Bar top minus label height minus 8 
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2           ' Width of Label 7
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    ''' <summary>
    ''' Same formula as Wbol2 with the weight from column 7, but the result is stored in column 9,
    ''' which is overwritten in place after formatting.
    ''' </summary>
    Public Sub Wbol5_Headers()

        '   c
        '   |\   Angle = 45 degrees
        '   | \
        '   |  \
        '   |   \
        '   |    \d
        '    \
        '     \
        '      \F   Angle = 90 degrees

        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " + ActiveDba(1, SmallSize, ListCol) & ListUnitsSign + " NB " + Title + " " + Rating
        TempString = Round(Val(ActiveDba(2, SmallSize, 7)) * WeightFactor, 2)      ' Weight
        frmCyvibex.Label2.Text = "Weight = " + TempString + WeightSign     ' lb     ' normal weight
        AnyInt = Val(ActiveDba(1, MainSize, 3)) / 2  ' Base Pipe Radius
        ' Assigning the Double stores its unformatted string form. Column 9 holds that until the
        ' formatted TempString replaces it below.
        ActiveDba(1, MainSize, 9) = Val(ActiveDba(2, SmallSize, 3)) + ((Val(ActiveDba(3, MainSize, 5)) + AnyInt) ^ 2 - (Val(ActiveDba(3, MainSize, 5)) ^ 2)) ^ (1 / 2)
        ' =DF7+((BX6+DJ7)*(BX6+DJ7)-(DJ7*DJ7))^0.5
        TempString = ActiveDba(1, MainSize, 9)
        Call FormatDim_Zero_Dec_Places()
        ActiveDba(1, MainSize, 9) = TempString
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""

        frmCyvibex.Label7.Text = ActivitySpecLong            ' Activity ABCD Spec
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8  ' Status Bar top minus label height minus 8 
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2           ' Width of Label 7
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    ''' <summary>
    ''' Reads the same columns as Wbol3, weight column 8 and the diagonal into column 10, so it
    ''' yields the same labels and value.
    ''' </summary>
    Public Sub Wbol6_Headers()

        '   c
        '   |\   Angle = 45 degrees
        '   | \
        '   |  \
        '   |   \
        '   |    \d
        '    \
        '     \
        '      \F   Angle = 90 degrees

        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " + ActiveDba(1, SmallSize, ListCol) & ListUnitsSign + " NB " + Title + " " + Rating
        TempString = Round(Val(ActiveDba(2, SmallSize, 8)) * WeightFactor, 2)      ' Weight
        frmCyvibex.Label2.Text = "Weight = " + TempString + WeightSign     ' lb     ' normal weight
        AnyInt = Val(ActiveDba(1, MainSize, 3)) / 2  ' Base Pipe Radius
        AnyInt = (AnyInt ^ 2 * 2) ^ (1 / 2)   ' c
        TempString = AnyInt + Val(ActiveDba(2, SmallSize, 3))      ' Olet Face
        Call FormatDim_Zero_Dec_Places()
        ActiveDba(1, MainSize, 10) = TempString
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""

        frmCyvibex.Label7.Text = ActivitySpecLong            ' Activity ABCD Spec
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8  ' Status Bar top minus label height minus 8 
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2           ' Width of Label 7
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
End Module
