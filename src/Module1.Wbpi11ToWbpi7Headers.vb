' Sets up the Wbpi11 and Wbpi12 screens and fills the header labels for the Wbpi1 to Wbpi7 cases.
' Each setup sub stores its tab, size limits, database names and folders in module-level globals,
' loads the tables, pulls MainSize back inside the loaded rows and sets the button tooltips. If
' the chosen size has no usable entry it shows an error and stops; otherwise it writes the headers
' and calls GotoForm. Each header sub reads the ActiveDba rows for MainSize and SmallSize, writes
' the title and weight to Label1 and Label2, stores a derived length in column 10 of the main row
' (column 9 too in some), clears Label3 to Label6 and docks Label7 above the status strip.
Partial Module Module1

    Sub Wbpi11()
        'PT to PT, Elbow to Elbow and Elbow to PT with 90 deg of separation
        SubTab = "Wbpi11"
        TabbCount = 11
        TabbQty = 12
        MinMainSize = 5
        LowerLimit = 5
        ' HigherLimit copies MainSize as it stands here, so the clamp further down does not change
        ' it.
        HigherLimit = MainSize
        DataBaseName1 = "PipeSTD"
        DataBaseName2 = "Pipt4"
        DataBaseName3 = "90ElbowSTD"
        DataFolder1 = "Pipe"
        DataFolder2 = "Wbpi"
        DataFolder3 = "Ftbw"
        ' The size check below reads column Sensor1 of the main row.
        Sensor1 = 3
        Sensor2 = 3
        Sensor3 = 3
        ' The loads come before the clamp because LineQtyDbase1, the row count it compares
        ' against, belongs to the loaded data.
        LoadDataBase1()
        LoadDataBase2()
        LoadDataBase3()

        ' A MainSize past the last row is pulled back to the row count: 30 with 24 rows becomes
        ' 24. The new value is saved before Clicker runs, and later lookups stay inside the table.
        If MainSize > LineQtyDbase1 Then                'LineQtydbase is the databases' rows count
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Branch Size"
        frmCyvibex.Btn3.ToolTipText = "ASME Class"
        DesigBtns()
        ChkType = "U_C_Z_M"
        ' Btn3_3 and ASMEClassEnabled(3) are switched off together, so the button and the flag
        ' agree.
        frmCyvibex.Btn3_3.Enabled = False
        ASMEClassEnabled(3) = False


        ' An empty or "N/A" entry shows ErrorMessageSizeClass and leaves before the headers are
        ' written or GotoForm runs. Or evaluates both sides, and both read the same cell.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then ErrorMessageSizeClass() : Exit Sub

        Wbpi11_Headers()

        GotoForm()

    End Sub

    ''' <summary>
    ''' Repeats Wbpi11's setup but loads only the pipe and Wbpi tables. DataBaseName3, DataFolder3
    ''' and Sensor3 keep whatever values they already held.
    ''' </summary>
    Sub Wbpi12()
        SubTab = "Wbpi12"
        TabbCount = 12
        TabbQty = 12
        MinMainSize = 5
        LowerLimit = 5
        HigherLimit = MainSize

        DataBaseName1 = "PipeSTD"
        DataBaseName2 = "Pipt4"
        DataFolder1 = "Pipe"
        DataFolder2 = "Wbpi"
        Sensor1 = 3
        Sensor2 = 3
        LoadDataBase1()
        LoadDataBase2()

        If MainSize > LineQtyDbase1 Then                'LineQtydbase is the databases' rows count
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Branch Size"
        frmCyvibex.Btn3.ToolTipText = "ASME Class"
        DesigBtns()
        ChkType = "U_C_Z_M"
        frmCyvibex.Btn3_3.Enabled = False
        ASMEClassEnabled(3) = False


        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then ErrorMessageSizeClass() : Exit Sub

        Wbpi12_Headers()

        GotoForm()

    End Sub

    Sub Wbpi1_Headers()
        ' Both the main and branch sizes come from table 1's ListCol column, followed by the units
        ' sign, Title and schedule.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(1, SmallSize, ListCol) & ListUnitsSign & " NB " & Title & " Sch - " & Sch
        ' Weight is column 5 of the branch row times WeightFactor, rounded to 2 decimals: 3.456 *
        ' 2.2 = 7.6032 gives 7.6.
        TempString = Math.Round(Val(ActiveDba(2, SmallSize, 5)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        ' Half the main row's column 3 plus the branch row's column 3: 100 and 64 give 114. Str
        ' adds a leading space for non-negative numbers, so the cell holds " 114".
        ActiveDba(1, MainSize, 9) = Str(Val(ActiveDba(1, MainSize, 3)) / 2 + Val(ActiveDba(2, SmallSize, 3))) 'straight run between centerline's
        ' Column 10 copies the branch row's column 4 text unchanged.
        ActiveDba(1, MainSize, 10) = ActiveDba(2, SmallSize, 4)
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        ' Label7 sits 8 pixels above the status strip, is half its width and is right-aligned 8
        ' pixels in. A strip at Top 500, Left 0 and Width 800 with a 20-pixel label gives Top 472,
        ' Width 400 and Left 392.
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    Sub Wbpi2_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(1, SmallSize, ListCol) & ListUnitsSign & " NB " & Title & " Sch - " & Sch

        ' In this case the weight comes from column 4 of the branch row, not column 5.
        TempString = Math.Round(Val(ActiveDba(2, SmallSize, 4)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        AnyInt = Val(ActiveDba(1, MainSize, 3)) / 2
        ' Finds the other leg of a right triangle whose hypotenuse is R + h and whose first leg is
        ' R, where R is column 5 of table 3's main row and h is the half value above. It then adds
        ' branch column 3. With R = 3 and h = 2: sqrt(25 - 9) = 4.
        ActiveDba(1, MainSize, 10) = Val(ActiveDba(2, SmallSize, 3)) + (((Val(ActiveDba(3, MainSize, 5)) + AnyInt) ^ 2 - ((Val(ActiveDba(3, MainSize, 5))) ^ 2)) ^ 0.5)
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    Sub Wbpi3_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(1, SmallSize, ListCol) & ListUnitsSign & " NB " & Title & " Sch - " & Sch
        TempString = Math.Round(Val(ActiveDba(2, SmallSize, 4)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign

        AnyInt = Val(ActiveDba(1, MainSize, 3)) / 2

        ' Multiplies the half value by the square root of 2, the diagonal of a square with that
        ' side. For 50 the expression gives about 70.71 before it is stored in AnyInt.
        AnyInt = ((AnyInt ^ 2) * 2) ^ 0.5

        ActiveDba(1, MainSize, 10) = AnyInt + Val(ActiveDba(2, SmallSize, 3))

        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    Sub Wbpi4_Headers()
        ' From Wbpi4 onward the branch size comes from table 2, and Rating replaces the schedule
        ' text.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(2, SmallSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(2, SmallSize, 5)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        ' Same straight-run value as in Wbpi1_Headers, written as text with Str.
        ActiveDba(1, MainSize, 9) = Str(Val(ActiveDba(1, MainSize, 3)) / 2 + Val(ActiveDba(2, SmallSize, 3))) 'straight run between centerline's
        ActiveDba(1, MainSize, 10) = ActiveDba(2, SmallSize, 4)
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    Sub Wbpi5_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(2, SmallSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(2, SmallSize, 4)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        AnyInt = Val(ActiveDba(1, MainSize, 3)) / 2

        ' Same right-triangle leg as in Wbpi2_Headers, plus column 3 of the branch row.
        ActiveDba(1, MainSize, 10) = Val(ActiveDba(2, SmallSize, 3)) + (((Val(ActiveDba(3, MainSize, 5)) + AnyInt) ^ 2 - ((Val(ActiveDba(3, MainSize, 5))) ^ 2)) ^ 0.5)

        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    Sub Wbpi6_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(2, SmallSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(2, SmallSize, 4)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        AnyInt = Val(ActiveDba(1, MainSize, 3)) / 2

        ' Same square-root-of-2 diagonal as in Wbpi3_Headers.
        AnyInt = ((AnyInt ^ 2) * 2) ^ 0.5

        ActiveDba(1, MainSize, 10) = AnyInt + Val(ActiveDba(2, SmallSize, 3))

        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    Sub Wbpi7_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(2, SmallSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(2, SmallSize, 5)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        ' Gives the same column 9 and 10 values as Wbpi4_Headers. Setting them after the labels
        ' are cleared does not change the result.
        ActiveDba(1, MainSize, 9) = Str(Val(ActiveDba(1, MainSize, 3)) / 2 + Val(ActiveDba(2, SmallSize, 3))) 'straight run between centerline's
        ActiveDba(1, MainSize, 10) = ActiveDba(2, SmallSize, 4)
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

End Module
