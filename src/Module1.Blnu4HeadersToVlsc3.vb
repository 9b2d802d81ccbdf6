' Fills in the form for a set of valve data tabs. Each setup routine first records the active tab,
' picks the unit sign and weight factor, builds a table name from the class string, loads that
' table and keeps the selected size within its row count. It then checks one sensor column of the
' selected row. A blank or "N/A" cell leads to an error message; otherwise a matching header
' routine fills the form's labels from that row and the form is shown. All routines share
' module-level state such as MainSize, WeightFactor, WeightSign and ActiveDba, so a setup routine
' must run before its header routine reads those values.
Partial Module Module1

    'GLOBAL VARIABLES
    '****************************************************************************

Public Sub Blnu4_Headers()
        ' Label1 joins the size text from the ListCol column of the selected row with the unit
        ' sign, title and class to make one heading.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass
        ' Columns 12 and 13 of the selected row hold the blank and spacer weights in kg. Each is
        ' scaled by WeightFactor and rounded to two places, so 10.5 in Imperial gives 10.5 ×
        ' 2.20462 = 23.14851, shown as 23.15lb with no space before the sign. Val reads a
        ' non-numeric cell as 0.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 12)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Paddle Blank Weight = " & TempString & WeightSign
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 13)) * WeightFactor, 2)
        frmCyvibex.Label3.Text = "Paddle Spacer Weight = " & TempString & WeightSign
        ' Labels 4 to 6 are cleared so that text from a tab shown earlier does not stay on screen.
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        ' Label7 sits at the bottom right, 8 pixels above the status strip and 8 pixels in from
        ' its right edge, at half the strip's width. For a strip at Left 0, Top 600 and Width 800,
        ' and a label 20 high, it ends at Top 572, Width 400 and Left 392.
        frmCyvibex.Label7.Top = (frmCyvibex.StatusStrip1.Top) - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        ' Left is computed from the width set on the line above, so Width must be assigned first.
        frmCyvibex.Label7.Left = (frmCyvibex.StatusStrip1.Left) + frmCyvibex.StatusStrip1.Width - (frmCyvibex.Label7.Width) - 8

    End Sub


''' <summary>
''' Sets up the first of four tabs (TabbCount 1 of TabbQty 4). The other Vlbw routines follow the
''' same steps and differ only in tab number, minimum size, table prefix, sensor column and header
''' routine.
''' </summary>
Public Sub Vlbw1()
        SubTab = "Vlbw1a"
        TabbCount = 1
        TabbQty = 4
        MinMainSize = 3
        ' Any Units value other than "Imperial" takes the metric branch, which leaves weights
        ' unscaled with a factor of 1.
        If Units = "Imperial" Then
            Inchsign = ChrW(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            ' The table name is the class string without its last character, so a class of "600#"
            ' gives Vlv1_Imperial_600. An empty class would pass Mid a length of -1, which it
            ' rejects with an exception.
            DataBaseName1 = "Vlv1_Imperial_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            ' The metric name has no underscore after the prefix, so the same class gives Vlv1600.
            DataBaseName1 = "Vlv1" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        DataFolder1 = "Vlfl"
        Sensor1 = 5
        LoadDataBase1()
        ' A size above the row count LineQtyDbase1 is lowered to that count and saved, so the row
        ' lookups below stay within it. This comparison must come after LoadDataBase1.
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"
        DesigBtns()
        ChkType = "U_C_Z"
        ' Btn2_3 and entry 3 of ASMEClassEnabled are both switched off for this tab. This happens
        ' before the data check, so it also holds on the error path.
        frmCyvibex.Btn2_3.Enabled = False
        ASMEClassEnabled(3) = False
        ' Column Sensor1 of the selected row decides whether data exists for this size and class.
        ' An empty cell or "N/A" shows the size/class error and skips both the header routine and
        ' GotoForm.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClass()
        Else
            Vlbw1Headers()
            GotoForm()
        End If
    End Sub
''' <summary>
''' Follows the same steps as Vlbw1 for tab 2, loading tables with the Vlv2 prefix.
''' </summary>
Public Sub Vlbw2()
        SubTab = "Vlbw2a"
        TabbCount = 2
        TabbQty = 4
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = ChrW(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Vlv2_Imperial_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Vlv2" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        DataFolder1 = "Vlfl"
        Sensor1 = 5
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
        frmCyvibex.Btn2_3.Enabled = False
        ASMEClassEnabled(3) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClass()
        Else
            Vlbw2Headers()
            GotoForm()
        End If

    End Sub
''' <summary>
''' Tab 3 has minimum size 7 and uses sensor column 4 instead of 5, and its header routine reads the
''' weight from column 13.
''' </summary>
Public Sub Vlbw3()
        SubTab = "Vlbw3a"
        TabbCount = 3
        TabbQty = 4
        MinMainSize = 7
        If Units = "Imperial" Then
            Inchsign = ChrW(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Vlv3_Imperial_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Vlv3" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        DataFolder1 = "Vlfl"
        Sensor1 = 4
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
        frmCyvibex.Btn2_3.Enabled = False
        ASMEClassEnabled(3) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClass()
        Else
            Vlbw3Headers()
            GotoForm()
        End If

    End Sub
''' <summary>
''' Tab 4 loads tables named with the Vlv5 prefix, with minimum size 7 and sensor column 5.
''' </summary>
Public Sub Vlbw4()
        SubTab = "Vlbw4a"
        TabbCount = 4
        TabbQty = 4
        MinMainSize = 7
        If Units = "Imperial" Then
            Inchsign = ChrW(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Vlv5_Imperial_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Vlv5" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        DataFolder1 = "Vlfl"
        Sensor1 = 5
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
        frmCyvibex.Btn2_3.Enabled = False
        ASMEClassEnabled(3) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClass()
        Else
            Vlbw4Headers()
            GotoForm()
        End If

    End Sub

    ''' <summary>
    ''' Header for tab 1: the weight comes from column 12 scaled by WeightFactor, and Labels 3 to 6
    ''' are cleared.
    ''' </summary>
    Public Sub Vlbw1Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 12)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = (frmCyvibex.StatusStrip1.Top) - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = (frmCyvibex.StatusStrip1.Left) + frmCyvibex.StatusStrip1.Width - (frmCyvibex.Label7.Width) - 8
    End Sub
''' <summary>
''' Gives the same output as Vlbw1Headers.
''' </summary>
Public Sub Vlbw2Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 12)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = (frmCyvibex.StatusStrip1.Top) - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = (frmCyvibex.StatusStrip1.Left) + frmCyvibex.StatusStrip1.Width - (frmCyvibex.Label7.Width) - 8
    End Sub
Public Sub Vlbw3Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass
        ' Tab 3 takes its weight from column 13, not 12.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 13)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        ' Label6 uses the same bottom-offset formula as Label7 and keeps its left position, so the
        ' note on the weight source sits just above the status strip.
        frmCyvibex.Label6.Top = (frmCyvibex.StatusStrip1.Top) - frmCyvibex.Label6.Height - 8
        frmCyvibex.Label6.Text = "Weight base on 'Cameron' reduced bore ball valve"
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = (frmCyvibex.StatusStrip1.Top) - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = (frmCyvibex.StatusStrip1.Left) + frmCyvibex.StatusStrip1.Width - (frmCyvibex.Label7.Width) - 8
    End Sub
''' <summary>
''' Gives the same output as Vlbw1Headers, with the weight read from column 12.
''' </summary>
Public Sub Vlbw4Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 12)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = (frmCyvibex.StatusStrip1.Top) - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = (frmCyvibex.StatusStrip1.Left) + frmCyvibex.StatusStrip1.Width - (frmCyvibex.Label7.Width) - 8
    End Sub


''' <summary>
''' Sets up tab 1 of five for the Vlsc tables. Unlike the Vlbw routines, it builds the table name
''' from ValveClass, labels the button "Valve Class", uses sensor column 2 and disables no class
''' button.
''' </summary>
Public Sub Vlsc1()
        SubTab = "Ftsc1a"
        TabbCount = 1
        TabbQty = 5
        MinMainSize = 5
        If Units = "Imperial" Then
            Inchsign = ChrW(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            ' Both unit branches build the same table name, so Units only changes the sign, factor
            ' and weight label. ValveClass loses its last character in the same way as ASMEClass,
            ' with the same failure on an empty string.
            DataBaseName1 = "Vlsc1_" & Mid(ValveClass, 1, Len(ValveClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Vlsc1_" & Mid(ValveClass, 1, Len(ValveClass) - 1)
        End If
        DataFolder1 = "Vlsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Valve Class"
        DesigBtns()
        ChkType = "U_V_Z"
        ' Missing data here shows the size/valve-class error message instead of the size/class
        ' one.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeValveClass()
        Else
            Vlsc1_Headers()
            GotoForm()
        End If
    End Sub
''' <summary>
''' Follows the same steps as Vlsc1 for tab 2, with Vlsc2 tables and Vlsc2_Headers.
''' </summary>
Public Sub Vlsc2()
        SubTab = "Ftsc2a"
        TabbCount = 2
        TabbQty = 5
        MinMainSize = 5
        If Units = "Imperial" Then
            Inchsign = ChrW(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Vlsc2_" & Mid(ValveClass, 1, Len(ValveClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Vlsc2_" & Mid(ValveClass, 1, Len(ValveClass) - 1)
        End If
        DataFolder1 = "Vlsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Valve Class"
        DesigBtns()
        ChkType = "U_V_Z"
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeValveClass()
        Else
            Vlsc2_Headers()
            GotoForm()
        End If
    End Sub
''' <summary>
''' Follows the same steps as Vlsc1 for tab 3, with Vlsc3 tables and Vlsc3_Headers.
''' </summary>
Public Sub Vlsc3()
        SubTab = "Ftsc3a"
        TabbCount = 3
        TabbQty = 5
        MinMainSize = 5
        If Units = "Imperial" Then
            Inchsign = ChrW(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Vlsc3_" & Mid(ValveClass, 1, Len(ValveClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Vlsc3_" & Mid(ValveClass, 1, Len(ValveClass) - 1)
        End If
        DataFolder1 = "Vlsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Valve Class"
        DesigBtns()
        ChkType = "U_V_Z"
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeValveClass()
        Else
            Vlsc3_Headers()
            GotoForm()
        End If
    End Sub


End Module
