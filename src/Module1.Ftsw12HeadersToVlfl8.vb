' Sets the header labels on frmCyvibex for the Ftsw12–Ftsw14 tables and prepares the Vlfl1–Vlfl8
' valve tables. Each Vlfl routine fills shared module state in a fixed order: tab names, tab
' position, unit sign, weight factor and database name. It then loads the database, clamps
' MainSize to the loaded row count and sets the buttons. Next it checks the selected cell, and
' only then calls its headers routine and GotoForm. The header routines read ActiveDba rows and
' module values such as WeightFactor, WeightSign, ListUnitsSign, Title and Rating, none of which
' they set themselves.
Imports System.Data.OleDb
Imports System.Math
Imports System.IO.File
Imports System.Drawing.Printing


Partial Module Module1

    ''' <summary>
    ''' Builds Label1 with two sizes. The second size is read from the fixed second index 2, not
    ''' from MainSize. Only the exact strings tested below become decimals. For example, "0+3/8"
    ''' becomes "0.375", while an untested value such as "1+1/4" passes through unchanged.
    ''' </summary>
    Public Sub Ftsw12_Headers()
        A = ActiveDba(1, 2, SmallSize + 2)

        ' Each test is an exact, case-sensitive string match. Since at most one can hit, the order
        ' of these checks does not change the result.
        If A = "0+1/8" Then
            A = "0.125"
        End If
        If A = "0+1/4" Then
            A = "0.25"
        End If
        If A = "0+3/8" Then
            A = "0.375"
        End If

        If A = "0+1/2" Then
            A = "0.5"
        End If
        If A = "0+3/4" Then
            A = "0.75"
        End If


        If A = "1+1/2" Then
            A = "1.5"
        End If


        ' For example, a ListCol cell of "2" and A of "0.5" give "2<sign> x 0.5<sign> NB <Title>
        ' <Rating>", where <sign> is ListUnitsSign.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " & A & ListUnitsSign & " NB " & Title & " " & Rating
        ' Val reads the leading number of the cell, and non-numeric text gives 0. With
        ' WeightFactor 2.20462, a cell of "10" gives 22.0462, which rounds to 22.05. TempString
        ' gets the Double converted to text.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 4)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        ' Copies the cells at columns SmallSize+2, SmallSize+12 and SmallSize+22 into fixed
        ' columns 37–39 of the MainSize row. This overwrites those cells in the loaded data in
        ' place, so later readers of columns 37–39 see these values.
        ActiveDba(1, MainSize, 37) = ActiveDba(1, MainSize, SmallSize + 2)
        ActiveDba(1, MainSize, 38) = ActiveDba(1, MainSize, SmallSize + 12)
        ActiveDba(1, MainSize, 39) = ActiveDba(1, MainSize, SmallSize + 22)

        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        ' Label7 sits 8 pixels above the status strip, half its width, right-aligned with an
        ' 8-pixel margin. For example, a strip with Left 0, Width 800 and Top 500 and a label of
        ' height 20 give Top 472, Width 400 and Left 392.
        frmCyvibex.Label7.Text = "ASME Unadopted"
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        ' The division is floating point, and assigning it to the integer Width property rounds
        ' the result, so a strip width of 801 gives 400.
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    ''' <summary>
    ''' Same layout as Ftsw12_Headers, but with a single size in Label1 and weight taken from column
    ''' 5 instead of 4. It converts no fractions and copies no columns.
    ''' </summary>
    Public Sub Ftsw13_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 5)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = "ASME Unadopted"
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    ''' <summary>
    ''' Like Ftsw13_Headers but with no weight line, so Label2 is cleared along with Labels 3–6.
    ''' </summary>
    Public Sub Ftsw14_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        frmCyvibex.Label2.Text = ""
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = "ASME Unadopted"
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub


    ''' <summary>
    ''' Sets up the first valve table. The steps must stay in this order: the database name is built
    ''' before LoadDataBase1, and the MainSize clamp and cell check need the data that call loads.
    ''' </summary>
    Public Sub Vlfl1()
        SubTab = "Vlfl1b"
        SubSubTab = "Vlfl1a"
        SubSubSubTab = "Vlfl1c"

        ' TabbCount is this table's position among the TabbQty tables sharing this setup.
        TabbCount = 1
        TabbQty = 8
        MinMainSize = 3
        ' Only the exact string "Imperial" selects pounds and the inch sign (a double quote,
        ' Chr(34)). Any other value falls to kilograms with no inch sign and a factor of 1.
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            ' Mid keeps all but the last character of ASMEClass, so a value of length n
            ' contributes its first n-1 characters. ASMEClass must have at least one character,
            ' because an empty one gives Mid a length of -1, which raises an ArgumentException.
            DataBaseName1 = "Vlv1_Imperial_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Vlv1" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        DataFolder1 = "Vlfl"
        ' The column checked later is offset by FaceIndex, so FaceIndex 0 checks column 2 and
        ' FaceIndex 1 checks column 3.
        Sensor1 = 2 + FaceIndex
        LoadDataBase1()
        ' Only the upper bound is enforced. For example, a table with 12 rows and a MainSize of 15
        ' becomes 12, is saved and Clicker is run. MinMainSize is set above but not checked here.
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"
        frmCyvibex.Btn3.ToolTipText = "Face Type"
        DesigBtns()
        ' ChkType is left in module state for code that runs after this routine.
        ChkType = "U_F_C_Z"
        ' The button's Enabled state and the ASMEClassEnabled flag are changed together so they
        ' stay in step.
        frmCyvibex.Btn2_3.Enabled = False
        ASMEClassEnabled(3) = False

        ' An empty or "N/A" cell means the chosen size, class and face type have no entry. The
        ' routine shows an error and returns before the headers are set or GotoForm runs. Because
        ' Or is used instead of OrElse, both comparisons are evaluated.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
            Exit Sub
        End If


        Vlfl1Headers()
        GotoForm()
    End Sub


    ''' <summary>
    ''' Same flow as Vlfl1, using the Vlv2 databases and its own tab names and position.
    ''' </summary>
    Public Sub Vlfl2()
        SubTab = "Vlfl2a"
        SubSubTab = "Vlfl2b"
        SubSubSubTab = "Vlfl2c"

        TabbCount = 2
        TabbQty = 8
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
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
        Sensor1 = 2 + FaceIndex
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
        frmCyvibex.Btn2_3.Enabled = False
        ASMEClassEnabled(3) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
            Exit Sub
        End If


        Vlfl2Headers()
        GotoForm()
    End Sub

    ''' <summary>
    ''' Same flow as Vlfl1, using the Vlv3 databases.
    ''' </summary>
    Public Sub Vlfl3()
        SubTab = "Vlfl3a"
        SubSubTab = "Vlfl3b"
        SubSubSubTab = "Vlfl3c"

        TabbCount = 3
        TabbQty = 8
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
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
        Sensor1 = 2 + FaceIndex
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
        frmCyvibex.Btn2_3.Enabled = False
        ASMEClassEnabled(3) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
            Exit Sub
        End If


        Vlfl3Headers()
        GotoForm()
    End Sub

    ''' <summary>
    ''' SubSubTab and SubSubSubTab are not assigned here, so they keep whatever an earlier routine
    ''' left in them.
    ''' </summary>
    Public Sub Vlfl4()
        SubTab = "Vlfl4a"
        TabbCount = 4
        TabbQty = 8
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            ' Both unit branches build the same database name, so only the sign, weight factor and
            ' label differ between Imperial and metric.
            DataBaseName1 = "Vlv4" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Vlv4" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        DataFolder1 = "Vlfl"
        Sensor1 = 2 + FaceIndex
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
        frmCyvibex.Btn2_3.Enabled = False
        ASMEClassEnabled(3) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
            Exit Sub
        End If


        Vlfl4Headers()
        GotoForm()
    End Sub

    ''' <summary>
    ''' Like Vlfl4, but Imperial units load a separate "_Imperial_" database.
    ''' </summary>
    Public Sub Vlfl5()
        SubTab = "Vlfl5a"
        TabbCount = 5
        TabbQty = 8
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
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
        Sensor1 = 2 + FaceIndex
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
        frmCyvibex.Btn2_3.Enabled = False
        ASMEClassEnabled(3) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
            Exit Sub
        End If


        Vlfl5Headers()
        GotoForm()
    End Sub

    ''' <summary>
    ''' Same pattern as Vlfl4: one database name for both unit systems, with the Vlv6 data.
    ''' </summary>
    Public Sub Vlfl6()
        SubTab = "Vlfl6a"
        TabbCount = 6
        TabbQty = 8
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Vlv6" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Vlv6" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        DataFolder1 = "Vlfl"
        Sensor1 = 2 + FaceIndex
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
        frmCyvibex.Btn2_3.Enabled = False
        ASMEClassEnabled(3) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
            Exit Sub
        End If


        Vlfl6Headers()
        GotoForm()
    End Sub

    ''' <summary>
    ''' Differs from Vlfl1–Vlfl6 in several ways. MinMainSize is 4, there is no Face Type tooltip
    ''' and ChkType is "U_C_Z". It also disables four class buttons and uses the size-and-class
    ''' error message.
    ''' </summary>
    Public Sub Vlfl7()
        SubTab = "Vlfl7a"
        TabbCount = 7
        TabbQty = 8
        MinMainSize = 4
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Vlv7" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Vlv7" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        DataFolder1 = "Vlfl"
        Sensor1 = 2 + FaceIndex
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
        ' Classes 3, 5, 6 and 7 are disabled both on the buttons and in ASMEClassEnabled, keeping
        ' the two in step.
        frmCyvibex.Btn2_5.Enabled = False
        ASMEClassEnabled(5) = False
        frmCyvibex.Btn2_6.Enabled = False
        ASMEClassEnabled(6) = False
        frmCyvibex.Btn2_7.Enabled = False
        ASMEClassEnabled(7) = False

        ' The check still uses the FaceIndex-based column, but the error message names only size
        ' and class.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClass()
            Exit Sub
        End If


        Vlfl7Headers()
        GotoForm()
    End Sub

    ''' <summary>
    ''' Identical in flow to Vlfl7, differing only in tab name, TabbCount and the Vlv8 database.
    ''' </summary>
    Public Sub Vlfl8()
        SubTab = "Vlfl8a"
        TabbCount = 8
        TabbQty = 8
        MinMainSize = 4
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Vlv8" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Vlv8" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        DataFolder1 = "Vlfl"
        Sensor1 = 2 + FaceIndex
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
        frmCyvibex.Btn2_5.Enabled = False
        ASMEClassEnabled(5) = False
        frmCyvibex.Btn2_6.Enabled = False
        ASMEClassEnabled(6) = False
        frmCyvibex.Btn2_7.Enabled = False
        ASMEClassEnabled(7) = False

        ' A missing or "N/A" entry stops here, so neither Vlfl8Headers nor GotoForm runs for that
        ' selection.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClass()
            Exit Sub
        End If


        Vlfl8Headers()
        GotoForm()
    End Sub


End Module
