' Opens the Srra and Srrb fitting views of the main form by preparing shared module state and
' filling its header labels. Each entry sub (Srra2–Srra4, Srrb1–Srrb3) sets the tab name, tab
' count, size limits, data file name and folder, and the check column held in Sensor1, then calls
' LoadDataBase1 and clamps MainSize to LineQtyDbase1. Each entry sub then sets tooltips and
' ChkType, and some disable ASME class buttons. If the ActiveDba cell at (1, MainSize, Sensor1) is
' blank or "N/A", an error message is shown and nothing else runs. Otherwise the matching _Headers
' sub writes Label1–Label7 and GotoForm follows, so the labels are filled before the form is
' shown.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Partial Module Module1

    'Srra Fittings


    Sub Srra2()

        ' SubTab, TabbCount and TabbQty say which tab of the fitting family is active: this is tab
        ' 2 of the 4 Srra tabs, and Srrb uses 3 tabs.
        SubTab = "Srra2a"
        TabbCount = 2
        TabbQty = 4
        MinMainSize = 3
        LowerLimit = 3
        ' HigherLimit is assigned before the clamp below, so it keeps the MainSize that was
        ' current on entry, not the clamped value.
        HigherLimit = MainSize
        ' Mid with length Len - 1 drops the last character of ASMEClass, so a class "ABC" selects
        ' file "SrrA2_AB". An empty ASMEClass would give a length of -1, which Mid rejects with an
        ' ArgumentException.
        DataBaseName1 = "SrrA2_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        DataFolder1 = "Srra"
        Sensor1 = 3
        LoadDataBase1()
        ' After loading, the selected size may be past the table's row count (MainSize 20 with 15
        ' rows becomes 15). The clamped value is saved with SaveSettings before Clicker runs, and
        ' the lookups below read only that row.
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"
        DesigBtns()
        ChkType = "U_C_Z"
        'initialize ASME Class buttons
        frmCyvibex.Btn2_3.Enabled = False
        ' Each Btn2_n button and ASMEClassEnabled(n) are set together so the array matches what
        ' the form shows. Classes 3 to 7 are turned off for this fitting.
        ASMEClassEnabled(3) = False
        frmCyvibex.Btn2_4.Enabled = False
        ASMEClassEnabled(4) = False
        frmCyvibex.Btn2_5.Enabled = False
        ASMEClassEnabled(5) = False
        frmCyvibex.Btn2_6.Enabled = False
        ASMEClassEnabled(6) = False
        frmCyvibex.Btn2_7.Enabled = False
        ASMEClassEnabled(7) = False


        ' Both sides of Or are evaluated. A size row with no data in the Sensor1 column (column 3
        ' for Srra) counts as unavailable for this class, so no labels are written and the form is
        ' not opened.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClass()
            Exit Sub
        End If

        ' The headers are written before GotoForm, so the form shows this fitting's text as soon
        ' as it appears.
        Srra2_Headers()
        GotoForm()

    End Sub
    Sub Srra3()

        SubTab = "Srra3a"
        TabbCount = 3
        TabbQty = 4
        MinMainSize = 3
        LowerLimit = 3
        HigherLimit = MainSize
        DataBaseName1 = "SrrA3_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        DataFolder1 = "Srra"
        Sensor1 = 3
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If

        ' Srra3 and Srra4 set only the Size tooltip and leave the ASME class buttons as they are.
        ' They use ChkType "U_Z" in place of "U_C_Z".
        frmCyvibex.Btn1.ToolTipText = "Size"

        DesigBtns()
        ChkType = "U_Z"

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ' A missing row here shows the nuts message rather than the size and class message
            ' used by Srra2 and the Srrb subs.
            ErrorMessageNuts()
            Exit Sub
        End If

        Srra3_Headers()
        GotoForm()

    End Sub
    Sub Srra4()

        SubTab = "Srra4a"
        TabbCount = 4
        TabbQty = 4
        MinMainSize = 3
        LowerLimit = 3
        HigherLimit = MainSize
        DataBaseName1 = "SrrA4_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        DataFolder1 = "Srra"
        Sensor1 = 3
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"

        DesigBtns()
        ChkType = "U_Z"

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageNuts()
            Exit Sub
        End If

        Srra4_Headers()
        GotoForm()

    End Sub
    ''' <summary>
    ''' Srra1_Headers follows the same pattern as the other header subs, and also writes back into
    ''' the loaded table.
    ''' </summary>
    Sub Srra1_Headers()

        ' Label1 joins size, units sign, " NB", Title and ASMEClass with single spaces between
        ' them.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass
        ' Val turns a non-numeric or blank weight cell into 0, so the label then shows zero
        ' instead of failing. For example, "10" with a WeightFactor of 2.2046 gives 22.046, which
        ' rounds to 22.05.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 8)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        ' Column 10 is rebuilt from column 6 with an inch mark (Chr 34), so "0.5" becomes 0.5" NPT
        ' Drain. Because it is recomputed each call, repeated calls overwrite it rather than
        ' append to it.
        ActiveDba(1, MainSize, 10) = ActiveDba(1, MainSize, 6) & Chr(34) & " NPT Drain"
        ' Labels 3 to 6 are cleared so text left over from a previously shown fitting does not
        ' remain.
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        ' Label7 is placed so its bottom edge sits 8 pixels above the status strip. The current
        ' Height is read here, so Label7 should be sized before this line runs.
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        ' Width must be set before Left, because the Left formula reads it. With a strip at Left 0
        ' and Width 800, the label is 400 wide at Left 392, leaving 8 pixels to the strip's right
        ' edge. An odd width such as 801 gives 400.5, which is converted to Integer by rounding to
        ' even (400).
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub
    Sub Srra2_Headers()

        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 8)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub
    Sub Srra3_Headers()

        ' Srra3 and Srra4 headers leave ASMEClass out of Label1, matching their entry subs, which
        ' do not offer class buttons.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 8)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8


    End Sub
    Sub Srra4_Headers()

        ' The size text comes from the ListCol column.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 8)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8


    End Sub

    'Srrb Fittings  

    Sub Srrb1()

        SubTab = "Srrb1a"
        TabbCount = 1
        TabbQty = 3
        MinMainSize = 3
        LowerLimit = 3
        HigherLimit = MainSize
        DataBaseName1 = "Srrb1_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        DataFolder1 = "Srrb"
        ' Srrb tables are checked on column 2 rather than column 3.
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
        'initialize ASME Class buttons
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
            Exit Sub
        End If

        Srrb1_Headers()
        GotoForm()

    End Sub
    Sub Srrb2()

        SubTab = "Srrb2a"
        TabbCount = 2
        TabbQty = 3
        MinMainSize = 3
        LowerLimit = 3
        HigherLimit = MainSize
        DataBaseName1 = "Srrb2_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        DataFolder1 = "Srrb"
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
        ' Srrb2 is the only entry here that also disables class 2, so it leaves fewer classes
        ' selectable than Srrb1 and Srrb3.
        frmCyvibex.Btn2_2.Enabled = False
        ASMEClassEnabled(2) = False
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
            Exit Sub
        End If

        Srrb2_Headers()
        GotoForm()

    End Sub
    Sub Srrb3()

        SubTab = "Srrb3a"
        TabbCount = 3
        TabbQty = 3
        MinMainSize = 3
        LowerLimit = 3
        HigherLimit = MainSize
        DataBaseName1 = "Srrb3_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        DataFolder1 = "Srrb"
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
        'initialize ASME Class buttons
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
            Exit Sub
        End If

        Srrb3_Headers()
        GotoForm()

    End Sub
    Sub Srrb1_Headers()

        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass
        ' Srrb weights are read from column 12, whereas Srra weights come from column 8. Rounding
        ' and units follow the same rules as the Srra headers.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 12)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub
    Sub Srrb2_Headers()

        ' Srrb2_Headers writes the same labels and layout as Srrb1_Headers, including the class in
        ' Label1.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 12)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub


End Module
