' Fills the shared display state for the main pipe tab and for the Ftbw1 to Ftbw8 tabs from the
' loaded ActiveDba table, and converts a millimetre value held in TempString to inches for
' Imperial users on certain tabs. Pipe1 sets the unit strings and WeightFactor, picks and loads
' the pipe database, clamps MainSize to its row count and checks the selected row before drawing
' headers and switching forms. Each Ftbw header routine builds a size caption and a weight line
' from fixed columns of the MainSize row, then clears Label3 to Label6 and places Label7 above the
' bottom-right of the status strip. These routines communicate only through module-level variables
' such as MainSize, Sch, Units, TempString and ActiveDba, so those must be set before they run.
Partial Module Module1
    Sub Pipe1()
        SubTab = "Pipe1a"
        TabbCount = 1
        TabbQty = 1
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = ControlChars.Quote
            ' WeightFactor scales every database weight shown in the headers; the metric branch
            ' uses 1, so metric weights appear exactly as stored.
            WeightFactor = 2.20462
            WeightSign = "lb/ft"
            ' The database name joins the current schedule, so Sch must be set before Pipe1 runs;
            ' for example Sch "40" gives "Pipe_Imperial_40" or "Pipe40".
            DataBaseName1 = "Pipe_Imperial_" & Sch
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg/m"
            DataBaseName1 = "Pipe" & Sch
        End If
        DataFolder1 = "Pipe"
        ' Sensor1 is the column checked below to decide whether the selected size and schedule
        ' have data.
        Sensor1 = 4
        Call LoadDataBase1()

        ' LineQtyDbase1 is compared only after LoadDataBase1 has run; a MainSize beyond it is
        ' pulled back to the last row and saved, so later ActiveDba lookups stay inside the table.
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Call Clicker()
        End If

        '<NEW Buttons>
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Schedule"
        Call DesigBtns()
        '</NEW Buttons>

        ChkType = "U_S_Z"
        ' A row whose Sensor1 column is empty or "N/A" shows the size/schedule error instead of
        ' headers, and GotoForm is not called.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            Call ErrorMessageSizeSchedule()
        Else
            Call Pipe1_Headers()
            Call GotoForm()
        End If
    End Sub
    Sub Ftbw1_Headers()
        ' With a size column value of "6", ListUnitsSign empty, Title "Pipe" and Sch "40", the
        ' caption reads "6 NB Pipe  Sch-40".
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & "  Sch-" & Sch
        ' Val returns 0 for text that is not numeric, so a blank weight column shows "0"; for
        ' example 28.26 with the Imperial factor 2.20462 gives 62.30256, which rounds to 62.3.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 6)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        ' Label7 sits 8 pixels above the status strip, is half its width, and ends 8 pixels short
        ' of its right edge; a strip at Left 0 that is 800 wide gives Width 400 and Left 392.
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Sub Ftbw2_Headers()
        ' Same as Ftbw1_Headers, reading the weight from column 6.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & "  Sch-" & Sch
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 6)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Sub Ftbw3_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & "  Sch-" & Sch
        ' Differs from Ftbw1_Headers only in reading the weight from column 7.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 7)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Sub Ftbw4_Headers()
        ' Same as Ftbw1_Headers, with the weight in column 6.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & "  Sch-" & Sch
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 6)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Sub Ftbw5_Headers()
        ' Same as Ftbw1_Headers, with the weight in column 6.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & "  Sch-" & Sch
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 6)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Sub Ftbw6_Headers()
        ' Same as Ftbw1_Headers, with the weight in column 6.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & "  Sch-" & Sch
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 6)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Sub Ftbw7_Headers()
        ' A reducing item shows both sizes, the MainSize row size and then the SmallSize row size,
        ' each followed by ListUnitsSign.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(1, SmallSize, ListCol) & ListUnitsSign & " NB " & Title & "  Sch-" & Sch
        ' This writes into the shared table: column 39 of the MainSize row gets the value at
        ' SmallSize + 2, so SmallSize 3 copies column 5, and later readers of column 39 see it.
        ActiveDba(1, MainSize, 39) = ActiveDba(1, MainSize, SmallSize + 2)
        ' The weight for each small size sits at SmallSize + 41, so SmallSize 3 reads column 44;
        ' the text "N/A" skips the scaling and is shown as is, followed by the unit.
        TempString = ActiveDba(1, MainSize, SmallSize + 41)
        If TempString <> "N/A" Then
            TempString = Val(ActiveDba(1, MainSize, SmallSize + 41)) * WeightFactor
            TempString = Math.Round(CDbl(TempString), 2)
        End If
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Sub Ftbw8_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & "  Sch-" & Sch
        ' Here the weight is read from column 9.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 9)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        ' Column 4 of the MainSize row is overwritten: it normally takes column 5, but takes
        ' column 8 when column 7 is numerically below column 4 of the same row in table 2, with
        ' text that is not numeric counting as 0.
        ActiveDba(1, MainSize, 4) = ActiveDba(1, MainSize, 5)
        If Val(ActiveDba(1, MainSize, 7)) < Val(ActiveDba(2, MainSize, 4)) Then
            ActiveDba(1, MainSize, 4) = ActiveDba(1, MainSize, 8)
        End If
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    ''' <summary>
    ''' Only on Imperial, and only for the listed tab prefixes, TempString is divided by 25.4
    ''' (millimetres per inch) and rounded to 2 places, so "50.8" becomes 2. No prefix is the start
    ''' of another, so at most one division happens per call. A value that is not numeric, such as
    ''' "N/A", becomes 0.
    ''' </summary>
    Sub ImperialiseWereNecessary()
        If Units = "Imperial" Then
            If ActiveTab.StartsWith("Gpa") = True Then TempString = Math.Round((Val(TempString) / 25.4), 2)
            If ActiveTab.StartsWith("Srr") = True Then TempString = Math.Round((Val(TempString) / 25.4), 2)
            If ActiveTab.StartsWith("Nuts") = True Then TempString = Math.Round((Val(TempString) / 25.4), 2)
            If ActiveTab.StartsWith("Wbpi") = True Then TempString = Math.Round((Val(TempString) / 25.4), 2)
            If ActiveTab.StartsWith("Wbol") = True Then TempString = Math.Round((Val(TempString) / 25.4), 2)
            If ActiveTab.StartsWith("Flbs") = True Then TempString = Math.Round((Val(TempString) / 25.4), 2)
            If ActiveTab.StartsWith("Flhb") = True Then TempString = Math.Round((Val(TempString) / 25.4), 2)
            If ActiveTab.StartsWith("Fldi") = True Then TempString = Math.Round((Val(TempString) / 25.4), 2)
            If ActiveTab.StartsWith("Flco") = True Then TempString = Math.Round((Val(TempString) / 25.4), 2)
            If ActiveTab.StartsWith("Vlfl4") = True Then TempString = Math.Round((Val(TempString) / 25.4), 2)
            If ActiveTab.StartsWith("Vlfl6") = True Then TempString = Math.Round((Val(TempString) / 25.4), 2)
            If ActiveTab.StartsWith("Vlfl7") = True Then TempString = Math.Round((Val(TempString) / 25.4), 2)
            If ActiveTab.StartsWith("Vlfl8") = True Then TempString = Math.Round((Val(TempString) / 25.4), 2)
            If ActiveTab.StartsWith("Vlsc") = True Then TempString = Math.Round((Val(TempString) / 25.4), 2)
            If ActiveTab.StartsWith("Vlsw") = True Then TempString = Math.Round((Val(TempString) / 25.4), 2)
            If ActiveTab.StartsWith("Span1") = True Then TempString = Math.Round((Val(TempString) / 25.4), 2)
            ' For Ftsw tabs, the number after the first four characters must be above 7 and the
            ' tab must not be Ftsw14: "Ftsw10" converts, while "Ftsw7" and "Ftsw14" stay
            ' unchanged, and a bare "Ftsw" reads as 0.
            If ActiveTab <> "Ftsw14" Then If Mid(ActiveTab, 1, 4) = "Ftsw" And Val(Mid(ActiveTab, 5, Len(ActiveTab) - 4)) > 7 Then TempString = Math.Round((Val(TempString) / 25.4), 2)
        End If
    End Sub

End Module
