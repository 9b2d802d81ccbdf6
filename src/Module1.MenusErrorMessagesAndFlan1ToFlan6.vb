' Sets up the main form for one of three product setups, and prepares flange tabs Flan1 to Flan6
' to show data. Each setup sub stores colour codes in shared fields and then calls
' SetColourScheme. The Cyvibex and Plus setups also show or hide menu items and tabs. Each FlanN
' sub first chooses table names from Units, ASMEClass and Sch, loads those tables and clamps
' MainSize to the row count of table 1. It then sets the selector tooltips and ChkType, and looks
' up the chosen cell with ActiveDba. A filled cell leads to FlanN_Headers and GotoForm, while an
' empty or "N/A" cell leads to one of the shared ErrorMessage subs. All state moves through
' module-level fields and the frmCyvibex controls.
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Reflection
Imports System.Windows.Forms
Imports System.DBNull
Imports System.Drawing.Bitmap
Imports System.Math
Imports System.Media
Partial Module Module1
    ''' <summary>
    ''' Shows the Fittings, Gaskets, Valves, Line Blanks and Welded Branches menus, flange tabs 1 to
    ''' 3 and both pipe tabs, and hides every other item listed here.
    ''' </summary>
    Public Sub DesigMenusForCyvibex()
        'The Button Base Colors
        GroundColor = "#404040"
        GroundColor = "#404040"
        Btn1BaseColor = "#404040"
        Btn2BaseColor = "#404040"
        Btn3BaseColor = "#404040"
        Btn4BaseColor = "#404040"
        Btn5BaseColor = "#404040"
        Btn6BaseColor = "#404040"
        SizeColor = "#404040"
        ClassColor = "#404040"
        FaceColor = "#404040"
        ScheduleColor = "#404040"
        RatingColor = "#404040"
        ValveClassColor = "#404040"
        ' SetColourScheme is called only after every colour field has been assigned, so it reads
        ' the values for this setup and not the ones left from an earlier call.
        SetColourScheme()
        DrawDatum = 1030
        'Main menu main menu item
        frmCyvibex.mnuFittings.Visible = True
        frmCyvibex.mnuGaskets.Visible = True
        frmCyvibex.mnuValves.Visible = True
        frmCyvibex.mnuLineBlanks.Visible = True
        frmCyvibex.mnuWeldedBranches.Visible = True
        frmCyvibex.mnuNuts.Visible = False
        frmCyvibex.mnuStrainers.Visible = False
        frmCyvibex.mnuASMEComposite.Visible = False
        frmCyvibex.mnuSpacing.Visible = False
        frmCyvibex.mnuSafeSpans.Visible = False
        frmCyvibex.mnuPipeFlexibility.Visible = False
        frmCyvibex.mnuWallThicknesCalculator.Visible = False
        frmCyvibex.mnuFlangeSafePressure.Visible = False
        frmCyvibex.mnuPipeSize.Visible = False
        'Flange Tabs
        frmCyvibex.FlangeTab1.Visible = True
        frmCyvibex.FlangeTab2.Visible = True
        frmCyvibex.FlangeTab3.Visible = True
        frmCyvibex.FlangeTab4.Visible = False
        frmCyvibex.FlangeTab5.Visible = False
        frmCyvibex.FlangeTab6.Visible = False
        frmCyvibex.FlangeTab7.Visible = False
        frmCyvibex.FlangeTab8.Visible = False
        frmCyvibex.FlangeTab9.Visible = False
        frmCyvibex.FlangeTab10.Visible = False
        frmCyvibex.FlangeTab11.Visible = False
        'Pipe Tabs
        frmCyvibex.PipeTab1.Visible = True
        frmCyvibex.PipeTab2.Visible = True
        frmCyvibex.WeldedBranchTab1.Visible = False
        frmCyvibex.WeldedBranchTab2.Visible = False
    End Sub
    ''' <summary>
    ''' Unlike the Cyvibex setup, this one never sets Visible on the Fittings to Welded Branches
    ''' menus, flange tabs 1 to 3 or the pipe tabs, so those keep their previous state; it also
    ''' turns on Safe Spans and flange tab 4.
    ''' </summary>
    Public Sub DesigMenusForCyvibexPlus()
        'The Button Base Colors
        GroundColor = "#278CE1"
        GroundColor = "#278CE1"
        Btn1BaseColor = "#55A3BA"
        Btn2BaseColor = "#55A3BA"
        Btn3BaseColor = "#55A3BA"
        Btn4BaseColor = "#55A3BA"
        Btn5BaseColor = "#55A3BA"
        Btn6BaseColor = "#55A3BA"
        SizeColor = "#E3C62C"
        ClassColor = "#F06463"
        FaceColor = "#F8A53D"
        ScheduleColor = "#66BE70"
        RatingColor = "#F8A53D"
        ValveClassColor = "#55A3BA"
        ' SmallSizeColor is set only in this edition; the Cyvibex and Pro setups leave it at
        ' whatever value it already had.
        SmallSizeColor = "#55A3BA"
        SetColourScheme()
        DrawDatum = 1030
        'Main menu item
        frmCyvibex.mnuNuts.Visible = False
        frmCyvibex.mnuStrainers.Visible = False
        frmCyvibex.mnuASMEComposite.Visible = False
        frmCyvibex.mnuSpacing.Visible = False
        frmCyvibex.mnuSafeSpans.Visible = True
        frmCyvibex.mnuPipeFlexibility.Visible = False
        frmCyvibex.mnuWallThicknesCalculator.Visible = False
        frmCyvibex.mnuFlangeSafePressure.Visible = False
        frmCyvibex.mnuPipeSize.Visible = False
        'Flange Tabs
        frmCyvibex.FlangeTab4.Visible = True
        frmCyvibex.FlangeTab5.Visible = False
        frmCyvibex.FlangeTab6.Visible = False
        frmCyvibex.FlangeTab7.Visible = False
        frmCyvibex.FlangeTab8.Visible = False
        frmCyvibex.FlangeTab9.Visible = False
        frmCyvibex.FlangeTab10.Visible = False
        frmCyvibex.FlangeTab11.Visible = False
    End Sub
    ''' <summary>
    ''' Every colour field gets the same blue here. Only three menu items are hidden and no tab
    ''' visibility is touched, so all other menus and tabs stay as an earlier setup left them.
    ''' </summary>
    Public Sub DesigMenusForCyvibexPro()
        'The Button Base Colors
        GroundColor = "#278CE1"
        GroundColor = "#278CE1"
        Btn1BaseColor = "#278CE1"
        Btn2BaseColor = "#278CE1"
        Btn3BaseColor = "#278CE1"
        Btn4BaseColor = "#278CE1"
        Btn5BaseColor = "#278CE1"
        Btn6BaseColor = "#278CE1"
        SizeColor = "#278CE1"
        ClassColor = "#278CE1"
        FaceColor = "#278CE1"
        ScheduleColor = "#278CE1"
        RatingColor = "#278CE1"
        ValveClassColor = "#278CE1"
        frmCyvibex.mnuWallThicknesCalculator.Visible = False
        frmCyvibex.mnuFlangeSafePressure.Visible = False
        frmCyvibex.mnuPipeSize.Visible = False
        SetColourScheme()
        DrawDatum = 1030
    End Sub
    ''' <summary>
    ''' Loads four tables: a flange and a pipe table in the chosen units (1 and 2), plus metric
    ''' flange and pipe tables (3 and 4). The selected size counts as available only when both the
    ''' flange cell and the pipe cell hold data. Only this FlanN sub sets ActiveTab.
    ''' </summary>
    Public Sub Flan1()
        A = frmCyvibex.Btn5.ToolTipText
        SubTab = "Flan1a"
        TabbCount = 1
        TabbQty = 7
        MinMainSize = 5
        ActiveTab = "Flan1"
        If Units = "Imperial" Then
            ' Chr(34) is the double-quote character used as the inch mark, and 2.20462 converts
            ' kilograms to pounds; the metric branch keeps weights as they are with a factor of 1.
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            ' Mid(ASMEClass, 1, Len - 1) drops the last character of the class, so a class of
            ' "150#" would give "FLG_Imperial_150"; an empty ASMEClass gives a length of -1, which
            ' Mid rejects with an exception.
            DataBaseName1 = "FLG_Imperial_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
            DataBaseName2 = "Pipe_Imperial_" & Sch
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Flg" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
            DataBaseName2 = "Pipe" & Sch
        End If
        ' Tables 3 and 4 always use the metric names whatever Units holds, so they can differ from
        ' tables 1 and 2 only in the Imperial case.
        DataBaseName3 = "Flg" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        DataBaseName4 = "Pipe" & Sch
        DataFolder1 = "Flan"
        DataFolder2 = "Pipe"
        DataFolder3 = "Flan"
        DataFolder4 = "Pipe"
        ' Tables 1 and 3 are read at the same face-dependent column, and tables 2 and 4 at column
        ' 4.
        Sensor1 = 11 + FaceIndex '11 or 12
        Sensor2 = 4
        Sensor3 = 11 + FaceIndex '11 or 12
        Sensor4 = 4
        ' All loads must finish before LineQtyDbase1 is read and before ActiveDba is queried
        ' below.
        LoadDataBase1()
        LoadDataBase2()
        LoadDataBase3()
        LoadDataBase4()
        ' Only table 1's row count limits MainSize: with MainSize 30 and a 24-row table, MainSize
        ' becomes 24 and is saved, and then Clicker runs.
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"
        frmCyvibex.Btn3.ToolTipText = "Face Type"
        frmCyvibex.Btn4.ToolTipText = "Schedule"
        DesigBtns()
        ' The ChkType value differs between tabs, in step with which selector buttons get
        ' tooltips: Flan1 labels Size, Class, Face and Schedule, and Flan6 labels Size, Class and
        ' Schedule.
        ChkType = "U_F_C_S_Z"
        A = ActiveDba(2, MainSize, Sensor2) 'Header code
        ' VB's Or does not short-circuit, so all four ActiveDba lookups run even when the first
        ' one already fails. An empty or "N/A" result in either table selects the four-parameter
        ' message.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Or ActiveDba(2, MainSize, Sensor2) = "" Or ActiveDba(2, MainSize, Sensor2) = "N/A" Then
            A = frmCyvibex.StatusStrip_Btn6_Label.Text
            ErrorMessageSizeClassFaceTypeSchedule()
        Else
            Flan1_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' The six ErrorMessage subs differ only in the Label3 hint. Each clears the header text, calls
    ''' WhiteBlock, then shows the activity title and a fixed "not manufactured" line.
    ''' </summary>
    Public Sub ErrorMessageSizeClassFaceTypeSchedule()
        ClearHeaderText()
        WhiteBlock()
        frmCyvibex.Label1.Visible = True
        frmCyvibex.Label2.Visible = True
        frmCyvibex.Label3.Visible = True
        frmCyvibex.Label1.Text = ActivityTitle
        frmCyvibex.Label2.Text = "Not manufactured with the selected parameters"
        frmCyvibex.Label3.Text = "Select another size, class, face type or Schedule"
    End Sub
    Public Sub ErrorMessageSizeClassFaceType()
        ClearHeaderText()
        WhiteBlock()
        frmCyvibex.Label1.Visible = True
        frmCyvibex.Label2.Visible = True
        frmCyvibex.Label3.Visible = True
        frmCyvibex.Label1.Text = ActivityTitle
        frmCyvibex.Label2.Text = "Not manufactured with the selected parameters"
        frmCyvibex.Label3.Text = "Try another size, class or face type"
    End Sub
    Public Sub ErrorMessageSizeClass()
        ClearHeaderText()
        WhiteBlock()
        frmCyvibex.Label1.Visible = True
        frmCyvibex.Label2.Visible = True
        frmCyvibex.Label3.Visible = True
        frmCyvibex.Label1.Text = ActivityTitle
        frmCyvibex.Label2.Text = "Not manufactured with the selected parameters"
        frmCyvibex.Label3.Text = "Try another size or class"
    End Sub
    Public Sub ErrorMessageSizeRating()
        ClearHeaderText()
        WhiteBlock()
        frmCyvibex.Label1.Visible = True
        frmCyvibex.Label2.Visible = True
        frmCyvibex.Label3.Visible = True
        frmCyvibex.Label1.Text = ActivityTitle
        frmCyvibex.Label2.Text = "Not manufactured with the selected parameters"
        frmCyvibex.Label3.Text = "Try another size or rating"
    End Sub
    Public Sub ErrorMessageSizeValveClass()
        ClearHeaderText()
        WhiteBlock()
        frmCyvibex.Label1.Visible = True
        frmCyvibex.Label2.Visible = True
        frmCyvibex.Label3.Visible = True
        frmCyvibex.Label1.Text = ActivityTitle
        frmCyvibex.Label2.Text = "Not manufactured with the selected parameters"
        frmCyvibex.Label3.Text = "Try another size or Valve Class"
    End Sub
    Public Sub ErrorMessageSizeSchedule()
        ClearHeaderText()
        WhiteBlock()
        frmCyvibex.Label1.Visible = True
        frmCyvibex.Label2.Visible = True
        frmCyvibex.Label3.Visible = True
        frmCyvibex.Label1.Text = ActivityTitle
        frmCyvibex.Label2.Text = "Not manufactured with the selected parameters"
        frmCyvibex.Label3.Text = "Try another size or Schedule"
    End Sub
    ''' <summary>
    ''' Uses only the flange table, read at column 7 whatever the face type, so its check depends on
    ''' size and class alone, although the error hint also mentions face type.
    ''' </summary>
    Public Sub Flan2()
        SubTab = "Flan2a"
        TabbCount = 2
        TabbQty = 7
        MinMainSize = 5
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "FLG_Imperial_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Flg" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        DataFolder1 = "Flan"
        Sensor1 = 7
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
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
        Else
            Flan2_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Same flow as Flan2, but it reads the face-dependent column 12 + FaceIndex, one column past
    ''' the 11 + FaceIndex that Flan1 uses.
    ''' </summary>
    Public Sub Flan3()
        SubTab = "Flan3a"
        TabbCount = 3
        TabbQty = 7
        MinMainSize = 5
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "FLG_Imperial_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Flg" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        DataFolder1 = "Flan"
        Sensor1 = 12 + FaceIndex '13 or 14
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
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
        Else
            Flan3_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Reads the same table and column 7 as Flan2, so the two tabs accept the same sizes; they
    ''' differ in SubTab, TabbCount and the headers sub called.
    ''' </summary>
    Public Sub Flan4()
        SubTab = "Flan4a"
        TabbCount = 4
        TabbQty = 7
        MinMainSize = 5
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "FLG_Imperial_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Flg" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        DataFolder1 = "Flan"
        Sensor1 = 7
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
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
        Else
            Flan4_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Reads fixed column 17 of the flange table; DataBaseName3 is set here, but only table 1 is
    ''' loaded.
    ''' </summary>
    Public Sub Flan5()
        SubTab = "Flan5a"
        TabbCount = 5
        TabbQty = 7
        MinMainSize = 5
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "FLG_Imperial_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Flg" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        DataBaseName3 = "Flg" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        DataFolder1 = "Flan"
        Sensor1 = 17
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
        ' These are set after DesigBtns, so they are the state these three class buttons have when
        ' this tab opens.
        frmCyvibex.Btn2_3.Enabled = False 'CL150 has RF only; not safe to say they are FF
        frmCyvibex.Btn2_5.Enabled = False
        frmCyvibex.Btn2_7.Enabled = False
        ChkType = "U_F_C_Z"
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
        Else
            Flan5_Headers()
            GotoForm()
        End If
    End Sub
    ''' <summary>
    ''' Loads the flange table and the pipe table in the chosen units, with no metric copies. The
    ''' third selector is Schedule here, not Face Type.
    ''' </summary>
    Public Sub Flan6()
        SubTab = "Flan6a"
        TabbCount = 6
        TabbQty = 7
        MinMainSize = 5
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "FLG_Imperial_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
            DataBaseName2 = "Pipe_Imperial_" & Sch
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Flg" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
            DataBaseName2 = "Pipe" & Sch
        End If
        DataFolder1 = "Flan"
        ' Each table's folder and column are set just before its own load, while Flan1 sets all
        ' four before loading any table.
        Sensor1 = 12 + FaceIndex ' 13 or 14
        LoadDataBase1()
        DataFolder2 = "Pipe"
        Sensor2 = 4
        LoadDataBase2()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"
        frmCyvibex.Btn3.ToolTipText = "Schedule"
        DesigBtns()
        ChkType = "U_C_S_Z"
        ' Of the schedule buttons listed, only 3_1, 3_3 and 3_7 are left untouched, so those stay
        ' as DesigBtns left them.
        frmCyvibex.Btn3_2.Enabled = False
        frmCyvibex.Btn3_4.Enabled = False
        frmCyvibex.Btn3_5.Enabled = False
        frmCyvibex.Btn3_6.Enabled = False
        frmCyvibex.Btn3_8.Enabled = False
        frmCyvibex.Btn3_9.Enabled = False
        frmCyvibex.Btn3_10.Enabled = False
        frmCyvibex.Btn3_11.Enabled = False
        frmCyvibex.Btn3_12.Enabled = False
        frmCyvibex.Btn3_13.Enabled = False
        frmCyvibex.Btn3_14.Enabled = False
        frmCyvibex.Btn3_15.Enabled = False
        frmCyvibex.Btn3_16.Enabled = False
        frmCyvibex.Btn3_17.Enabled = False
        frmCyvibex.Btn3_18.Enabled = False
        ' Only the flange cell decides the outcome here; the pipe cell at Sensor2 is loaded but
        ' not tested. That is why the message offers only size or class.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClass()
        Else
            Flan6_Headers()
            GotoForm()
        End If
    End Sub
End Module
