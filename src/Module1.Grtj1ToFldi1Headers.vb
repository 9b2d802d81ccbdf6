' These routines set up and fill the display for one ring or flange table on frmCyvibex. Each Grtj
' routine sets shared module state for one tab of a three-tab set: unit signs, weight factor,
' table name and folder, and the Sensor column. It then loads the table, clamps MainSize to the
' loaded row count and builds the size buttons. If the selected row has a usable entry, it runs
' the matching _Headers routine and calls GotoForm. The _Headers routines write captions and
' weights into the form labels and overwrite cells of ActiveDba row MainSize with caption text, so
' the table must be loaded, MainSize clamped and WeightFactor/Inchsign set before they run. Flbs1,
' Flhb1 and Fldi1 headers follow the same pattern but read ListCol, ListUnitsSign, DimFactor, Face
' and other globals set elsewhere.
Partial Module Module1

    Sub Grtj1()
        SubTab = "Grtj1a"
        TabbCount = 1
        TabbQty = 3
        MinMainSize = 3
        ' The Imperial branch adds Chr(34) as the inch mark and converts kilograms to pounds, so a
        ' table weight of 1.5 shows as 3.31 lb after the header routine rounds it; the metric
        ' branch adds no unit mark.
        If Units = "Imperial" Then
            Inchsign = CStr(Chr(34))
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Grtj1_Imperial"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Grtj1"
        End If
        DataFolder1 = "Grtj"
        Sensor1 = 3
        LoadDataBase1()
        ' A stored size index past the loaded rows is pulled back to the last row and saved before
        ' any ActiveDba lookup. For example, MainSize 20 against 15 rows becomes 15.
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()

        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        DesigBtns()
        ChkType = "U_Z"
        ' An empty or "N/A" cell in the Sensor1 column means the selected size has no entry, so
        ' the routine stops before the headers and GotoForm run.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then ErrorMessageSizeClass() : Exit Sub
        Grtj1_Headers()
        GotoForm()
    End Sub

    Sub Grtj2()
        SubTab = "Grtj2a"
        TabbCount = 2
        TabbQty = 3
        MinMainSize = 3
        If Units = "Imperial" Then
            Inchsign = CStr(Chr(34))
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Grtj2_Imperial"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Grtj2"
        End If
        DataFolder1 = "Grtj"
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
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then ErrorMessageSizeClass() : Exit Sub
        Grtj2_Headers()
        GotoForm()
    End Sub

    ''' <summary>
    ''' Unlike the first two tabs, this tab loads a second table. In Imperial mode that table stays
    ''' "Grtj3", and Grtj3_Headers reads its cylinder sizes from it for the weight.
    ''' </summary>
    Sub Grtj3()
        SubTab = "Grtj3a"
        TabbCount = 3
        TabbQty = 3
        MinMainSize = 4
        If Units = "Imperial" Then
            Inchsign = CStr(Chr(34))
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Grtj3_Imperial"
            DataBaseName2 = "Grtj3"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Grtj3"
            DataBaseName2 = "Grtj3"
        End If
        DataFolder1 = "Grtj"
        DataFolder2 = "Grtj"
        Sensor1 = 2
        Sensor2 = 2
        LoadDataBase1()
        LoadDataBase2()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        DesigBtns()
        ChkType = "U_Z"
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then ErrorMessageSizeClass() : Exit Sub
        Grtj3_Headers()
        GotoForm()
    End Sub

    Sub Grtj1_Headers()
        frmCyvibex.Label1.Text = "RTJ soft iron ring type " & ActiveDba(1, MainSize, 1)
        ' Val turns non-numeric text into 0, so a blank weight cell shows as 0. The result is
        ' rounded to hundredths after the unit conversion, not before.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 9)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        ' The value already in column 8 gets the inch mark and " Rad" appended in place, for
        ' example 0.06 becomes 0.06" Rad in Imperial. Cells 10 to 13 are replaced with fixed
        ' captions.
        ActiveDba(1, MainSize, 8) = ActiveDba(1, MainSize, 8) & Inchsign & " Rad"
        ActiveDba(1, MainSize, 10) = "Rad"
        ActiveDba(1, MainSize, 11) = "23*"
        ActiveDba(1, MainSize, 12) = "Octagonal Type"
        ActiveDba(1, MainSize, 13) = "Oval Type"
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        ' Label7 sits 8 pixels above the status strip, is half its width and is right-aligned with
        ' an 8 pixel margin. A strip at Left 0 and Width 800 gives Width 400 and Left 392.
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    Sub Grtj2_Headers()
        frmCyvibex.Label1.Text = "RTJ soft iron ring type " & ActiveDba(1, MainSize, 1)
        ' This table keeps the weight in column 10 and the radius in column 9, one column later
        ' than Grtj1.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 10)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        ActiveDba(1, MainSize, 9) = ActiveDba(1, MainSize, 9) & Inchsign & " Rad"
        ActiveDba(1, MainSize, 12) = "23*"
        ActiveDba(1, MainSize, 13) = "ID"
        ActiveDba(1, MainSize, 14) = "OD"
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    Sub Grtj3_Headers()
        frmCyvibex.Label1.Text = "RTJ soft iron ring type " & ActiveDba(1, MainSize, 1)
        ' The weight comes from the second table as a hollow cylinder. CalcCylWeight reads dia and
        ' Length and leaves its result in Weight. The routine runs once for the outer diameter
        ' (column 3) and once for the hole (column 4), both with the column 5 length, and the hole
        ' is subtracted.
        dia = Val(ActiveDba(2, MainSize, 3))
        Length = Val(ActiveDba(2, MainSize, 5))
        CalcCylWeight()
        Cyl1Wt = Weight
        dia = Val(ActiveDba(2, MainSize, 4))
        Length = Val(ActiveDba(2, MainSize, 5))
        CalcCylWeight()
        Hole1Wt = Weight
        Weight = Cyl1Wt - Hole1Wt
        ' The net weight is rounded to hundredths as text; Trim drops the leading space Str gives
        ' positive numbers. For example, 1.234 minus 0.2 gives "1.03", which becomes 2.27 lb after
        ' conversion.
        Weightt = Trim(Str(Math.Round(Weight * 100) / 100))

        TempString = Math.Round(Val(Weightt) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        ' Columns 12 and 14 are built from columns 9 and 8, so those source cells keep their raw
        ' values.
        ActiveDba(1, MainSize, 12) = ActiveDba(1, MainSize, 9) & Inchsign & " Rad"
        ActiveDba(1, MainSize, 13) = "23*"
        A = ActiveDba(1, MainSize, 9)
        ActiveDba(1, MainSize, 14) = ActiveDba(1, MainSize, 8) & Inchsign & " Dia hole"
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    Sub Flbs1_Headers()
        ' The size caption comes from the ListCol column of the row, followed by ListUnitsSign and
        ' the flange table.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB BS10 Flange Table " & Table
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 12)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Flange Wt =  " & TempString & " " & WeightSign
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 13)) * WeightFactor, 2)
        frmCyvibex.Label3.Text = "S/Bolts and Nuts =  " & TempString & " " & WeightSign
        ActiveDba(1, MainSize, 30) = "Holes"
        ActiveDba(1, MainSize, 31) = "Dia"
        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8

        ' Column 22 is divided by DimFactor and rounded to hundredths; for example, with DimFactor
        ' 2, 151 gives 75.5. FormatDim is called before TempString goes into the stud bolt
        ' caption.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 22)) / DimFactor * 100) / 100
        FormatDim()

        ' The UNC size always gets Chr(34), whatever the units; only the length uses Inchsign.
        frmCyvibex.Label6.Text = "StudBolt Size : " & ActiveDba(1, MainSize, 10) & Chr(34) & " UNC " & " (or M" & ActiveDba(1, MainSize, 11) & ") " & " x " & TempString & Inchsign & " Long"
        ' Labels 5 and 4 are stacked upward from Label6 with 8 pixel gaps. They are positioned in
        ' every case but get text only when Face is "RTJ", otherwise they are blanked.
        If Face <> "RTJ" Then frmCyvibex.Label5.Text = ""
        frmCyvibex.Label5.Top = frmCyvibex.Label6.Top - frmCyvibex.Label5.Height - 8
        If Face = "RTJ" Then frmCyvibex.Label5.Text = "RTJ Distance Between Flgs : " & ActiveDba(1, MainSize, 16) & Inchsign

        If Face <> "RTJ" Then frmCyvibex.Label4.Text = ""
        frmCyvibex.Label4.Top = frmCyvibex.Label5.Top - frmCyvibex.Label4.Height - 8
        If Face = "RTJ" Then frmCyvibex.Label4.Text = "RTJ Ring No : " & ActiveDba(1, MainSize, 15)

        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Sub Flhb1_Headers()
        ' The caption joins the size with Title and Sch. Label6 later reports the studbolt count
        ' from column 10.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & "  Sch-" & Sch
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 11)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Connection Weight =  " & TempString & " " & WeightSign
        ' Columns 30 to 34 of the row are overwritten with fixed part captions.
        ActiveDba(1, MainSize, 30) = "Seal Ring"
        ActiveDba(1, MainSize, 31) = "Butt Welded Hub"
        ActiveDba(1, MainSize, 32) = "37.5*"
        ActiveDba(1, MainSize, 33) = "Blind Hub"
        ActiveDba(1, MainSize, 34) = "Nozzle"
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8
        frmCyvibex.Label6.Text = ActiveDba(1, MainSize, 10) & " Studbolts Supplied with Connector"
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Sub Fldi1_Headers()
        ' This table keeps the flange weight in column 35, the bolt and nut weight in column 45,
        ' the bolt length in column 40 and the metric bolt size in column 7.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " PN " & DinClass
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 35)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Flange Wt =  " & TempString & " " & WeightSign
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 45)) * WeightFactor, 2)
        frmCyvibex.Label3.Text = "S/Bolts and Nuts =  " & TempString & " " & WeightSign
        ActiveDba(1, MainSize, 60) = "Holes"
        ActiveDba(1, MainSize, 61) = "Dia"
        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8

        ' The bolt length is scaled by DimFactor and rounded to hundredths, as in Flbs1_Headers.
        ' Labels 4 and 5 are always cleared here because this routine has no RTJ case.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 40)) / DimFactor * 100) / 100

        FormatDim()

        frmCyvibex.Label6.Text = "StudBolt Size : M" & ActiveDba(1, MainSize, 7) & " x " & TempString & Inchsign & " Long"
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
End Module
