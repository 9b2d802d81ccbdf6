' Prepares frmCyvibex for several calculator screens. Each entry routine (Piwt1, Wbol1, Wbol2)
' sets module-wide unit settings, database names and folders, then loads tables into the shared
' ActiveDba array. It clamps MainSize to the loaded row count, sets up the buttons, and calls a
' header routine followed by GotoForm. Header routines read row MainSize of table 1, write the
' label texts and place Label7 at the lower right above the status strip. Data passes between
' routines through module-level variables such as MainSize, PipeNominalBore, PipeWallThk and
' TempString, so each routine depends on what earlier ones set. Another group loads two-column CSV
' lists into ConterterValue and swaps PipeNominalBore or PipeWallThk between the paired columns.
Partial Module Module1


    Sub Vlsw2_Headers()

        'Assign Headers texts.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ValveClass
        ' Val reads the leading number of column 9 (empty or non-numeric text gives 0), multiplies
        ' it by WeightFactor and rounds to two decimals. For example, "12.5" with factor 2.20462
        ' gives 27.55775, shown as 27.56.
        TempString = Math.Round((Val(ActiveDba(1, MainSize, 9)) * WeightFactor), 2) : frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        ' Keeps an 8 pixel gap above the status strip and from its right edge. With strip Top 500,
        ' Left 0, Width 800 and label Height 20, the label gets Top 472, Width 400 and Left 392.
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8


    End Sub

    Sub Vlsw3_Headers()

        'Assign Headers texts.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ValveClass
        ' Same as Vlsw2_Headers except the weight is read from column 5.
        TempString = Math.Round((Val(ActiveDba(1, MainSize, 5)) * WeightFactor), 2) : frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8


    End Sub

    Sub Vlsw4_Headers()

        'Assign Headers texts.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ValveClass
        ' Weight from column 5, as in Vlsw3_Headers.
        TempString = Math.Round((Val(ActiveDba(1, MainSize, 5)) * WeightFactor), 2) : frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub


    Sub Vlsw5_Headers()

        'Assign Headers texts.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ValveClass
        ' Weight from column 11; the rest matches the other Vlsw header routines.
        TempString = Math.Round((Val(ActiveDba(1, MainSize, 11)) * WeightFactor), 2) : frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub

    Public Sub Piwt1()

        SubTab = "Piwt1a"
        TabbCount = 1
        TabbQty = 1


        ' First row index scanned by Piwt1_Headers; DesigWallThkList starts at a literal 4
        ' instead.
        MinMainSize = 4

        ' Imperial picks a double-quote inch sign and its own table, so the units decide which
        ' rows are loaded, not only the labels.
        If Units = "Imperial" Then
            Inchsign = ChrW(34)
            WeightFactor = 2.20462
            WeightSign = "lb/ft"

            DataBaseName1 = "Piwt1_CarbonSteel_Imperial"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg/m"
            DataBaseName1 = "Piwt1_CarbonSteel_Metric"
        End If


        DataFolder1 = "Piwt"


        Sensor1 = 4

        ' Must run before the clamp below, which compares MainSize with LineQtyDbase1.
        LoadDataBase1()

        ' Pulls the size index back to the last row so ActiveDba(1, MainSize, …) stays in range;
        ' the corrected value is saved and Clicker is called with it.
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If

        ' Runs before the check and the headers because it may replace PipeWallThk with a
        ' thickness listed for PipeNominalBore, which Piwt1_Headers then matches.
        DesigWallThkList()



        frmCyvibex.Btn1.ToolTipText = "Nominal Bore"
        frmCyvibex.Btn2.ToolTipText = "Wall Thickness"

        DesigBtns()

        ' An empty or "N/A" cell in sensor column 4 of the chosen row stops here, before the
        ' headers and GotoForm.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeSchedule()
            Exit Sub
        End If

        Piwt1_Headers()

        GotoForm()

    End Sub

    Public Sub Piwt1_Headers()

        'vilkau po 3 pol gauna skilt penkita pagal viena pol.
        For c As Integer = MinMainSize To LineQtyDbase1

            A = ActiveDba(1, c, 1 + ListCol)

            ' The loop does not exit, so the last matching row wins; if no row matches, row
            ' MainSize keeps its earlier values.
            If ActiveDba(1, c, ListCol) = PipeNominalBore And ActiveDba(1, c, 4) = PipeWallThk Then
                ActiveDba(1, MainSize, 1) = ActiveDba(1, c, 1)
                ActiveDba(1, MainSize, 2) = ActiveDba(1, c, 2)
                ActiveDba(1, MainSize, 3) = ActiveDba(1, c, 3)
                ActiveDba(1, MainSize, 4) = ActiveDba(1, c, 4)
                ActiveDba(1, MainSize, 5) = ActiveDba(1, c, 5)
                ' Column 8 is column 3 minus twice column 4 and column 9 is half of column 3; e.g.
                ' 168.3 and 7.11 give 154.08 and 84.15.
                ActiveDba(1, MainSize, 8) = Val(ActiveDba(1, c, 3)) - (Val(ActiveDba(1, c, 4)) * 2)
                ActiveDba(1, MainSize, 9) = Val(ActiveDba(1, c, 3)) / 2
            End If

        Next


        'Assign Headers texts.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB  Sch-" & Sch & " " & Title
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " Pipe x " & ActiveDba(1, MainSize, 4) & Inchsign & " Wall Thickness"
        ' FormatDim is called with TempString set and the value is read back on the next line, so
        ' this order must stay.
        TempString = ActiveDba(1, MainSize, 5)
        FormatDim()
        frmCyvibex.Label2.Text = "Wt =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub

    Public Sub DesigWallThkList()

        'Ieskom 1-4 p/s sekanciu meniu sarasuose.
        LoadDataBase1()

        ' Ieskom ir prideda visus vienodu pmr(jei rasta dydzio nustojam ieskoti).
        ssc = 0
        ' Collects into WThk(1..n) the column 4 value of every row from 4 on whose ListCol equals
        ' PipeNominalBore, so n is the number of thicknesses listed for that size.
        For c As Object = 4 To LineQtyDbase1

            If ActiveDba(1, c, ListCol) = PipeNominalBore Then
                ssc = ssc + 1
                WThk(ssc) = ActiveDba(1, c, 4)
            End If

        Next c

        'gauname kokia viso vartotojas pasirinke sio dydzio sienu storiu kiekiuWall Thickness.
        WThkQty = ssc


        ' String flag, "Yes" or "No", set by the scan below.
        WT_Found = "No"

        For c As Integer = 1 To WThkQty

            If WThk(c) = PipeWallThk Then WT_Found = "Yes"

        Next c


        If WT_Found = "No" Then

            ' An unmatched thickness falls back to the middle entry. The index WThkQty / 2 is
            ' rounded to even, so 4 entries pick 2, 3 entries pick 2 (1.5) and 5 entries pick 2
            ' (2.5); with 0 entries index 0 is read.
            PipeWallThk = WThk(If(WThkQty = 1, 1, WThkQty / 2))

        End If

    End Sub

    Sub Convert_Inch_to_Metric()

        ' Refills ConterterValue from the CSV in DataFolder1, so the folder set by the last entry
        ' routine decides which list is used.
        LoadCoverterList()

        ' Any row whose column 1 equals PipeNominalBore replaces it with that row's column 2;
        ' Convert_Metric_to_Inch does the reverse.
        For c As Integer = 1 To 44
            If PipeNominalBore = ConterterValue(c, 1) Then PipeNominalBore = ConterterValue(c, 2)
        Next

    End Sub

    Sub Convert_Metric_to_Inch()

        LoadCoverterList()

        For c As Integer = 1 To 44
            If PipeNominalBore = ConterterValue(c, 2) Then PipeNominalBore = ConterterValue(c, 1)
        Next

    End Sub

    Sub Convert_WT_Metric_to_Inch()

        LoadWallThicknessConverter()

        ' For wall thickness, column 1 maps to column 2 here and Convert_WT_Inch_to_Metric does
        ' the reverse.
        For c As Integer = 1 To 766
            If PipeWallThk = ConterterValue(c, 1) Then PipeWallThk = ConterterValue(c, 2)
        Next

    End Sub

    Sub Convert_WT_Inch_to_Metric()

        LoadWallThicknessConverter()

        For c As Integer = 1 To 766
            If PipeWallThk = ConterterValue(c, 2) Then PipeWallThk = ConterterValue(c, 1)
        Next

    End Sub

    Sub LoadCoverterList()

        'Conterter Array.
        c = 1 'konvertuojamu reiksmiu skaitliukas.

        'Open a database text file as One Big String.
        Using MyReader As New System.IO.StreamReader("DataBase\" & DataFolder1 & "\ConverterList.csv")

            'Dauguma skaiciukateliu sudarancios conversion listus nueina i array. Tik 6 didziausius size userformas tiesiog tvarko automatiskai.
            Do While MyReader.Peek() > -1

                ' Peek returns -1 at end of stream, so every line is read, including blank ones.
                FileLine = MyReader.ReadLine() 'Ieskom naujos eilutes simobolio ir nutrauksim.

                ' Only the first two fields are stored in columns 1 and 2 of row c, starting from
                ' row 1. Extra fields are ignored, and a line without a comma throws
                ' IndexOutOfRangeException at FileFields(1).
                FileFields = FileLine.Split(",") ' Atskiriam pagal kableli.
                For b = 0 To 1

                    ConterterValue(c, b + 1) = FileFields(b)

                Next
                c = c + 1
            Loop

        End Using

        'Conterter Array.
        'mazinam per viena(nes 1 yra simbolis lauzymas per 1).
        'Sized iki cia, nes veliau finkcija SaveSttings tikrina imones didziausio Pipe dydzio kintamajai,
        'ir jei jis didesnis uz konterteriu kiekvieno lentelese tai kintamasis grazinamas prie skaiciu saraso virsunes.
        ConterterValueQty = (c - 1)


        A = ConterterValue(3, 2)

    End Sub

    Sub LoadWallThicknessConverter()

        'Conterter Array.
        c = 1 'konvertuojamu reiksmiu skaitliukas.

        'Open a database text file as One Big String.
        Using MyReader As New System.IO.StreamReader("DataBase\" & DataFolder1 & "\WallThicknessConverter.csv")

            'Dauguma skaiciukateliu sudarancios conversion listus nueina i array. Tik 6 didziausius size userformas tiesiog tvarko automatiskai.
            Do While MyReader.Peek() > -1

                ' Same two-field parsing as LoadCoverterList, over WallThicknessConverter.csv.
                FileLine = MyReader.ReadLine() 'Ieskom naujos eilutes simobolio ir nutrauksim.

                FileFields = FileLine.Split(",") ' Atskiriam pagal kableli.
                For b = 0 To 1

                    ConterterValue(c, b + 1) = FileFields(b)

                Next
                c = c + 1
            Loop

        End Using

        'Conterter Array.
        'mazinam per viena(nes 1 yra simbolis lauzymas per 1).
        'Sized iki cia, nes veliau finkcija SaveSttings tikrina imones didziausio Pipe dydzio kintamajai,
        'ir jei jis didesnis uz konterteriu kiekvieno lentelese tai kintamasis grazinamas prie skaiciu saraso virsunes.
        ConterterValueQty = (c - 1)


        A = ConterterValue(3, 2)

    End Sub

    Public Sub Wbol1()

        SubTab = "Wbola"
        TabbCount = 1
        TabbQty = 13

        ' Table rows start at 5 for this screen, one later than in Piwt1.
        MinMainSize = 5

        LowerLimit = 5
        HigherLimit = MainSize

        If Units = "Imperial" Then
            Inchsign = ChrW(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            ' Both unit branches load the same tables and differ only in signs and factor; the
            ' second name follows the current Sch, e.g. Sch "80" gives "Wol80".
            DataBaseName1 = "PipeSTD"
            DataBaseName2 = "Wol" & Sch
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "PipeSTD"
            DataBaseName2 = "Wol" & Sch
        End If


        DataFolder1 = "Pipe"
        DataFolder2 = "Wbol"


        Sensor1 = 3
        Sensor2 = 3

        ' Both tables are loaded before the clamp, but only LineQtyDbase1 limits MainSize.
        LoadDataBase1()
        LoadDataBase2()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If


        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Branch Size"
        frmCyvibex.Btn3.ToolTipText = "Schedule"

        DesigBtns()


        ChkType = "U_S_Z_M"

        ' Only schedule buttons 8, 12, 17 and 18 stay enabled. Each disabled button also clears
        ' its ScheduleEnabled entry, while the entries of the enabled ones are not written here
        ' and keep their earlier values.
        frmCyvibex.Btn3_1.Enabled = False
        ScheduleEnabled(1) = False
        frmCyvibex.Btn3_2.Enabled = False
        ScheduleEnabled(2) = False
        frmCyvibex.Btn3_3.Enabled = False
        ScheduleEnabled(3) = False
        frmCyvibex.Btn3_4.Enabled = False
        ScheduleEnabled(4) = False
        frmCyvibex.Btn3_5.Enabled = False
        ScheduleEnabled(5) = False
        frmCyvibex.Btn3_6.Enabled = False
        ScheduleEnabled(6) = False
        frmCyvibex.Btn3_7.Enabled = False
        ScheduleEnabled(7) = False
        frmCyvibex.Btn3_8.Enabled = True
        frmCyvibex.Btn3_9.Enabled = False
        ScheduleEnabled(9) = False
        frmCyvibex.Btn3_10.Enabled = False
        ScheduleEnabled(10) = False
        frmCyvibex.Btn3_11.Enabled = False
        ScheduleEnabled(11) = False
        frmCyvibex.Btn3_12.Enabled = True
        frmCyvibex.Btn3_13.Enabled = False
        ScheduleEnabled(13) = False
        frmCyvibex.Btn3_14.Enabled = False
        ScheduleEnabled(14) = False
        frmCyvibex.Btn3_15.Enabled = False
        ScheduleEnabled(15) = False
        frmCyvibex.Btn3_16.Enabled = False
        ScheduleEnabled(16) = False
        frmCyvibex.Btn3_17.Enabled = True
        frmCyvibex.Btn3_18.Enabled = True

        ' Only table 1 is checked for an empty or "N/A" cell.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
            Exit Sub
        End If

        Wbol1_Headers()

        GotoForm()

    End Sub

    Public Sub Wbol2()

        SubTab = "Wbola"
        TabbCount = 2
        TabbQty = 13

        MinMainSize = 5

        LowerLimit = 5
        HigherLimit = MainSize

        If Units = "Imperial" Then
            Inchsign = ChrW(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "PipeSTD"
            ' Mid drops the last character of Rating, so "150X" gives "Eol150"; an empty Rating
            ' gives a length of -1 and Mid throws ArgumentException.
            DataBaseName2 = "Eol" & Mid(Rating, 1, Len(Rating) - 1)
            DataBaseName3 = "90ElbowSTD"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "PipeSTD"
            DataBaseName2 = "Eol" & Mid(Rating, 1, Len(Rating) - 1)
            DataBaseName3 = "90ElbowSTD"
        End If

        DataFolder1 = "Pipe"
        DataFolder2 = "Wbol"
        DataFolder3 = "Ftbw"

        Sensor1 = 3
        Sensor2 = 3
        Sensor3 = 3

        ' Three tables are loaded, the third from the Ftbw folder, before MainSize is clamped to
        ' table 1.
        LoadDataBase1()
        LoadDataBase2()
        LoadDataBase3()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If


        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Branch Size"
        frmCyvibex.Btn3.ToolTipText = "Rating"

        DesigBtns()

        ChkType = "U_R_Z_M"

        ' Only rating buttons 1 and 4 are changed here, each with its RatingEnabled flag cleared.
        frmCyvibex.Btn3_1.Enabled = False
        RatingEnabled(1) = False

        frmCyvibex.Btn3_4.Enabled = False
        RatingEnabled(4) = False


        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
            Exit Sub
        End If

        Wbol2_Headers()

        GotoForm()

    End Sub


End Module
