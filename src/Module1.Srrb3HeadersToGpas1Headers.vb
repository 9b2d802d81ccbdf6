' Sets up and labels the main form for a group of selectable items. Each setup routine fills
' shared module-level state: tab position, size limits, which tables to load and which column to
' test. It then loads the tables, pulls MainSize back into the rows of table 1 and configures the
' buttons. Next it tests the cell at row MainSize, column Sensor1 of table 1: an empty or "N/A"
' cell reports an error, otherwise a matching _Headers routine writes the labels from ActiveDba
' and GotoForm follows. Because the _Headers routines read ActiveDba, they depend on those loads
' having run first, and each one docks Label7 in the lower right corner above the status strip.
Partial Module Module1
    '------------------------------------------------------------------------------------
    Sub Srrb3_Headers()
        ' Label1 joins the size text from column ListCol of row MainSize, the units sign, " NB",
        ' Title and ASMEClass.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass
        ' Val reads the leading number of the weight cell in column 8 and gives 0 for an empty or
        ' non-numeric cell, so a missing weight shows as 0. The product is rounded to two places,
        ' e.g. a cell of 10.5 with a factor of 2.2 gives 23.1.
        TempString = Math.Round(CDbl(Val(ActiveDba(1, MainSize, 8))) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        ' Labels 3 to 6 are blanked so that text written by another header routine does not stay
        ' on screen.
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        ' Label7 sits 8 pixels above the status strip, is half the strip's width and ends 8 pixels
        ' short of its right edge. With a strip at Left 0, Top 600, Width 800 and a label 20 high,
        ' this gives Width 400, Left 392 and Top 572.
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    ''' <summary>
    ''' Setup uses one tab of one, a smallest size row of 4, one table chosen by ASME class, and
    ''' column 2 as the presence test.
    ''' </summary>
    Sub Srrc1()
        SubTab = "Srrc1a"
        TabbCount = 1
        TabbQty = 1
        MinMainSize = 4
        LowerLimit = 4
        HigherLimit = MainSize
        ' The last character of ASMEClass is dropped to build the table name, so a value such as
        ' "150#" gives "Srrc1_150". ASMEClass must hold at least one character, since an empty
        ' value passes a negative length to Mid, which raises an ArgumentException.
        DataBaseName1 = "Srrc1_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        DataFolder1 = "Srrc"
        Sensor1 = 2
        ' The table is loaded before the size check because LineQtyDbase1 is read right after it.
        LoadDataBase1()
        ' A stored size past the last row of the loaded table is pulled back to the last row and
        ' saved, so the lookups below stay inside the table.
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"
        ' DesigBtns runs before the class buttons below are disabled, so those disables override
        ' whatever state it gave them.
        DesigBtns()
        ChkType = "U_C_Z"
        ' Each disabled class button also has its ASMEClassEnabled entry cleared, keeping entries
        ' 3 to 7 of the array in step with Btn2_3 to Btn2_7.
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
        ' An empty or "N/A" cell in column Sensor1 of the current size row means this size and
        ' class have no data. In that case the headers and GotoForm are skipped and only the error
        ' shows.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClass()
        Else
            Srrc1_Headers()
            GotoForm()
        End If
    End Sub
    Sub Srrc1_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass
        TempString = Math.Round(CDbl(Val(ActiveDba(1, MainSize, 8))) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & " " & WeightSign
        ' A second weight is read from column 9 with the same Val, factor and rounding as the
        ' first.
        TempString = Math.Round(CDbl(Val(ActiveDba(1, MainSize, 9))) * WeightFactor, 2)
        frmCyvibex.Label3.Text = "Weight Long Option = " & TempString & " " & WeightSign
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Sub Srrd1()
        SubTab = "Srrd1a"
        TabbCount = 1
        TabbQty = 1
        MinMainSize = 4
        LowerLimit = 4
        HigherLimit = MainSize
        ' The name is built from ASMEClass the same way as for Srrc1, so the same one-character
        ' minimum holds.
        DataBaseName1 = "Srrd1_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        DataFolder1 = "Srrd"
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
            Srrd1_Headers()
            GotoForm()
        End If
    End Sub
    Sub Srrd1_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass
        ' This table keeps its two weights one column later than Srrc1's, at columns 9 and 10.
        TempString = Math.Round(CDbl(Val(ActiveDba(1, MainSize, 9))) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & " " & WeightSign
        TempString = Math.Round(CDbl(Val(ActiveDba(1, MainSize, 10))) * WeightFactor, 2)
        frmCyvibex.Label3.Text = "Weight Long Option = " & TempString & " " & WeightSign
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Sub Srre1()
        SubTab = "Srre1a"
        TabbCount = 1
        TabbQty = 1
        MinMainSize = 4
        LowerLimit = 4
        HigherLimit = MainSize
        ' The name is built from ASMEClass the same way as above, so an empty class value fails
        ' here too.
        DataBaseName1 = "Srre1_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        DataFolder1 = "Srre"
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
            Srre1_Headers()
            GotoForm()
        End If
    End Sub
    Sub Srre1_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass
        TempString = Math.Round(CDbl(Val(ActiveDba(1, MainSize, 8))) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    ''' <summary>
    ''' Gpas1 to Gpas4 share the PipeSTD table, and TabbCount gives each one its position among the
    ''' TabbQty of 4 tabs.
    ''' </summary>
    Sub Gpas1()
        SubTab = "Gpas1a"
        TabbCount = 1
        TabbQty = 4
        MinMainSize = 4
        LowerLimit = 4
        HigherLimit = MainSize
        DataBaseName1 = "PipeSTD"
        DataFolder1 = "Pipe"
        ' Column 3 of the pipe table is the presence test for these routines.
        Sensor1 = 3
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Pipe 1 Size"
        frmCyvibex.Btn2.ToolTipText = "Pipe 2 Size"
        DesigBtns()
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClass()
        Else
            Gpas1_Headers()
            GotoForm()
        End If
    End Sub
    Sub Gpas2()
        SubTab = "Gpas2a"
        TabbCount = 2
        TabbQty = 4
        MinMainSize = 4
        LowerLimit = 4
        HigherLimit = MainSize
        DataBaseName1 = "PipeSTD"
        DataFolder1 = "Pipe"
        Sensor1 = 3
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Pipe 1 Size"
        ' Gpas2 adds insulation thickness buttons for each pipe, so the second pipe size moves to
        ' Btn3.
        frmCyvibex.Btn2.ToolTipText = "Pipe 1 Insulation Thickness"
        frmCyvibex.Btn3.ToolTipText = "Pipe 2 Size"
        frmCyvibex.Btn4.ToolTipText = "Pipe 2 Insulation Thickness"
        DesigBtns()
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClass()
        Else
            Gpas2_Headers()
            GotoForm()
        End If
    End Sub
    Sub Gpas3()
        SubTab = "Gpas3a"
        TabbCount = 3
        TabbQty = 4
        MinMainSize = 4
        LowerLimit = 4
        HigherLimit = MainSize
        DataBaseName1 = "PipeSTD"
        ' Two flange tables are named from ASMEClass and ASMEClass2 with the last character
        ' dropped, both from the Flom folder, so each class value needs at least one character.
        DataBaseName2 = "Flg" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        DataBaseName3 = "Flg" & Mid(ASMEClass2, 1, Len(ASMEClass2) - 1)
        DataFolder1 = "Pipe"
        DataFolder2 = "Flom"
        DataFolder3 = "Flom"
        Sensor1 = 3
        Sensor2 = 3
        Sensor3 = 3
        LoadDataBase1()
        LoadDataBase2()
        LoadDataBase3()
        ' Only table 1 drives the clamp and the presence test here. Tables 2 and 3 are loaded, but
        ' their row counts and Sensor columns are not checked in this routine.
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Pipe 1 Size"
        frmCyvibex.Btn2.ToolTipText = "Pipe 1 ASME Class"
        frmCyvibex.Btn3.ToolTipText = "Pipe 2 Size"
        frmCyvibex.Btn4.ToolTipText = "Pipe 2 ASME Class"
        DesigBtns()
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClass()
        Else
            Gpas3_Headers()
            GotoForm()
        End If
    End Sub
    Sub Gpas4()
        SubTab = "Gpas4a"
        TabbCount = 4
        TabbQty = 4
        MinMainSize = 4
        LowerLimit = 4
        HigherLimit = MainSize
        DataBaseName1 = "PipeSTD"
        DataBaseName2 = "Flg" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        DataBaseName3 = "Flg" & Mid(ASMEClass2, 1, Len(ASMEClass2) - 1)
        DataFolder1 = "Pipe"
        DataFolder2 = "Flom"
        DataFolder3 = "Flom"
        Sensor1 = 3
        Sensor2 = 3
        Sensor3 = 3
        LoadDataBase1()
        LoadDataBase2()
        LoadDataBase3()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Pipe 1 Size"
        frmCyvibex.Btn2.ToolTipText = "Pipe 1 ASME Class"
        ' With class and insulation buttons per pipe, each pipe takes three buttons, so pipe 2
        ' starts at Btn4.
        frmCyvibex.Btn3.ToolTipText = "Pipe 1 Insulation Thickness"
        frmCyvibex.Btn4.ToolTipText = "Pipe 2 Size"
        frmCyvibex.Btn5.ToolTipText = "Pipe 2 ASME Class"
        frmCyvibex.Btn6.ToolTipText = "Pipe 2 Insulation Thickness"
        DesigBtns()
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClass()
        Else
            Gpas4_Headers()
            GotoForm()
        End If
    End Sub
    Sub Gpas1_Headers()
        ' Label1 pairs the two pipe sizes, taken from rows MainSize and SmallSize of column
        ' ListCol.
        frmCyvibex.Label1.Text = "Pipe Spacing for : " & ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " / " & ActiveDba(1, SmallSize, ListCol) & ListUnitsSign & " Pipes"
        ' Units is compared with the exact text "Metric"; any other value gives the inch caption.
        If Units = "Metric" Then
            frmCyvibex.Label2.Text = "Space between pipes = 25"
        Else
            frmCyvibex.Label2.Text = "Space between pipes = 1" & Inchsign
        End If
        ' Columns 20 to 24 of the MainSize row in the loaded table are overwritten with pipe
        ' captions, both sizes and the spacing result.
        ActiveDba(1, MainSize, 20) = "Pipe 1"
        ActiveDba(1, MainSize, 21) = "Pipe 2"
        ActiveDba(1, MainSize, 22) = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & "NB"
        ActiveDba(1, MainSize, 23) = ActiveDba(1, SmallSize, ListCol) & ListUnitsSign & "NB"
        ' Ans3 is read only after Gpas1_CalcSpacing has run, so the call must stay ahead of the
        ' store into column 24.
        Gpas1_CalcSpacing()
        ActiveDba(1, MainSize, 24) = Ans3
        ' Label6 is lowered to the same height above the strip as Label7, but its text is not set
        ' here.
        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
End Module
