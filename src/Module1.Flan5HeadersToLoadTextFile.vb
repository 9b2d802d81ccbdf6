' Fills the flange detail labels on the main form, steps a timer-driven check through table rows,
' loads one DXF drawing's entity lines into a buffer, and copies data files and executables
' between fixed folders. The header routines read the row at index MainSize of the shared
' ActiveDba table and write two display columns back into it. The drawing path runs through
' GotoForm, which calls LoadDrawing before the drawing routines that follow it. Most routines work
' through module-level globals such as A, c, TempString, ActiveTab and Sector instead of
' parameters, so the order of calls decides what each one sees.
Partial Module Module1
    Sub Flan5_Headers()
        ' The heading joins the size from column ListCol with the unit sign, title, class and face
        ' for the current MainSize row of table 1.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face
        ' Columns 48 and 49 are written back as display text, so later readers of those columns
        ' get strings. For example, "8" in column 20 becomes "8 Holes", and 0.75 in column 25
        ' becomes 0.75" Dia, using Chr(34) as the inch mark.
        ActiveDba(1, MainSize, 48) = ActiveDba(1, MainSize, 20) & " Holes"
        ActiveDba(1, MainSize, 49) = ActiveDba(1, MainSize, 25) & Chr(34) & " Dia"
        ' Val turns the stored text into a number, scales it by WeightFactor and rounds it to two
        ' decimals. For example, 10.5 × 2.2046 = 23.1483 shows as 23.15. Text with no leading
        ' number gives 0.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 28)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Flange Wt =  " & TempString & " " & WeightSign
        ' FaceIndex offsets the column so each face type reads its own bolt-and-nut weight. The
        ' stud length on the later line uses the same offset from column 22.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 39 + FaceIndex)) * WeightFactor, 2)
        frmCyvibex.Label3.Text = "S/Bolts and Nuts =  " & TempString & " " & WeightSign
        ' The bottom labels stack upward from the status strip with 8-pixel gaps: Label6 first,
        ' then Label5 above it, then Label4 above Label5. Each Top therefore depends on the one
        ' set just before it.
        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8
        frmCyvibex.Label6.Text = "StudBolt Size : " & ActiveDba(1, MainSize, 21) & Chr(34) & " UNC  (or M" & ActiveDba(1, MainSize, 26) & ")  x " & ActiveDba(1, MainSize, 22 + FaceIndex) & Inchsign & " Long"
        ' Only RTJ flanges show the ring number and the distance between flanges. For other faces
        ' both labels are blanked, but they are still positioned.
        If Face <> "RTJ" Then frmCyvibex.Label5.Text = ""
        frmCyvibex.Label5.Top = frmCyvibex.Label6.Top - frmCyvibex.Label5.Height - 8
        If Face = "RTJ" Then frmCyvibex.Label5.Text = "RTJ Distance Between Flgs : " & ActiveDba(1, MainSize, 16) & Inchsign
        If Face <> "RTJ" Then frmCyvibex.Label4.Text = ""
        frmCyvibex.Label4.Top = frmCyvibex.Label5.Top - frmCyvibex.Label4.Height - 8
        If Face = "RTJ" Then frmCyvibex.Label4.Text = "RTJ Ring No : " & ActiveDba(1, MainSize, 15)
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        ' Label7 shares Label6's row but takes the right half of the status strip, with its right
        ' edge 8 pixels inside the strip. For example, with Left 0 and Width 800, Label7 is 400
        ' wide at Left 392.
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    ''' <summary>
    ''' Same layout as Flan5_Headers, but the heading adds the schedule and the stud length is
    ''' computed from two tables instead of read from a face-indexed column.
    ''' </summary>
    Sub Flan6_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face & " Sch-" & Sch
        ActiveDba(1, MainSize, 48) = ActiveDba(1, MainSize, 20) & " Holes"
        ActiveDba(1, MainSize, 49) = ActiveDba(1, MainSize, 25) & Chr(34) & " Dia"
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 28)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Flange Wt =  " & TempString & " " & WeightSign
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 39 + FaceIndex)) * WeightFactor, 2)
        frmCyvibex.Label3.Text = "S/Bolts and Nuts =  " & TempString & " " & WeightSign
        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8
        ' The stud length is column 23 of table 1 plus twice column 4 of table 2 in the same row.
        ' For example, 4.5 + 2 × 0.25 = 5.
        c = Val(ActiveDba(2, MainSize, 4)) * 2
        TempString = Math.Round((Val(ActiveDba(1, MainSize, 23)) + c) / 100)
        FormatDim()
        ' TempString is assigned again here, so only this second FormatDim call shapes the text
        ' that reaches Label6. Str gives a leading space for positive numbers, such as " 5".
        c = Val(ActiveDba(2, MainSize, 4)) * 2
        TempString = Str(Val(ActiveDba(1, MainSize, 23)) + c)
        FormatDim()
        frmCyvibex.Label6.Text = "StudBolt Size : " & ActiveDba(1, MainSize, 21) & Chr(34) & " UNC  (or M" & ActiveDba(1, MainSize, 26) & ")  x " & TempString & Inchsign & " Long"
        ' Label4 and Label5 are always cleared here and are not repositioned.
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    ''' <summary>
    ''' Same as Flan5_Headers except that the flange weight comes from column 27 and the heading
    ''' adds the schedule.
    ''' </summary>
    Sub Flan7_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face & " Sch-" & Sch
        ActiveDba(1, MainSize, 48) = ActiveDba(1, MainSize, 20) & " Holes"
        ActiveDba(1, MainSize, 49) = ActiveDba(1, MainSize, 25) & Chr(34) & " Dia"
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 27)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Flange Wt =  " & TempString & " " & WeightSign
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 39 + FaceIndex)) * WeightFactor, 2)
        frmCyvibex.Label3.Text = "S/Bolts and Nuts =  " & TempString & " " & WeightSign
        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8
        frmCyvibex.Label6.Text = "StudBolt Size : " & ActiveDba(1, MainSize, 21) & Chr(34) & " UNC  (or M" & ActiveDba(1, MainSize, 26) & ")  x " & ActiveDba(1, MainSize, 22 + FaceIndex) & Inchsign & " Long"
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
    ''' <summary>
    ''' Runs once per tick of frmChecker's size timer and processes one row each time. After the row
    ''' equal to LineQtyDbase1 the timer is disabled, and MainSize ends one past that value.
    ''' </summary>
    Sub CheckFlan1()
        SaveSettings()
        Clicker()
        If MainSize = LineQtyDbase1 Then frmChecker.TimerSize.Enabled = False
        MainSize = MainSize + 1
    End Sub
    Sub CheckAPIFlanges()

    End Sub
    Sub CheckDinFlanges()

    End Sub
    Sub CheckBSFlanges()

    End Sub
    Sub CheckRTJGaskets()

    End Sub
    Sub CheckBWFittings()

    End Sub
    Sub CheckThreadedFittings()

    End Sub
    ''' <summary>
    ''' Builds the drawing view in order: navigation buttons, then the DXF line buffer, then the
    ''' line and drawing routines that follow it.
    ''' </summary>
    Sub GotoForm()
        SortNavigationButtons()
        LoadDrawing()
        Drawlines1()
        DoDrawing()
    End Sub
    ''' <summary>
    ''' Collects entity blocks from the current tab's DXF file into lineVar2, starting at index 1
    ''' and counting up in sc.
    ''' </summary>
    Sub LoadDrawing()
        GetSubTab()
        ' WhiteBlock runs only when the tab differs from the last loaded drawing. CurrentDxf then
        ' records the new tab so the next call can compare against it.
        If ActiveTab <> CurrentDxf Then WhiteBlock()
        CurrentDxf = ActiveTab
        xx = 1
        sc = 1
        ' Clears all 20000 buffer slots so nothing from a longer earlier drawing is left past the
        ' new entries.
        For P = 1 To 20000
            lineVar2(P) = ""
        Next
        ' The folder is the first four characters of ActiveTab under DataBase, and the file name
        ' is the whole tab name with .dxf.
        Dim sr As New System.IO.StreamReader("DataBase\" & Mid(ActiveTab, 1, 4) & "\" & ActiveTab & ".dxf")
        Using sr
            Do While sr.Peek() > -1
                A = sr.ReadLine()
                ' c marks the line number, counted in xx, of the latest AcDbEntity marker.
                If A = "AcDbEntity" Then c = xx
                If (xx > 26) And (xx > c - 1) And (xx - c < 25) Then
                    lineVar2(sc) = A
                    sc = sc + 1
                End If
                xx = xx + 1
            Loop
        End Using
        DropSubTab()
    End Sub
    Sub CopyToV11()
        MsgBox("NOT done")
    End Sub
    ''' <summary>
    ''' On Error Resume Next lets the Kill calls go on when a destination folder has no matching
    ''' files. Copy failures are passed over the same way.
    ''' </summary>
    Sub CopyToB4A()
        On Error Resume Next
        Dim sourceFolder As String
        Dim DestFolder As String
        Sector(1) = "Blnu"
        Sector(2) = "Comp"
        Sector(3) = "Fl6b"
        Sector(4) = "Flaa"
        Sector(5) = "Flan"
        Sector(6) = "Flap"
        Sector(7) = "Flbs"
        Sector(8) = "Flbx"
        Sector(9) = "Flco"
        Sector(10) = "Fldi"
        Sector(11) = "Flhb"
        Sector(12) = "Flom"
        Sector(13) = "Flre"
        Sector(14) = "Ftbw"
        Sector(15) = "Ftsc"
        Sector(16) = "Ftsw"
        Sector(17) = "Fxly"
        Sector(18) = "Gflt"
        Sector(19) = "Gpas"
        Sector(20) = "Grtj"
        Sector(21) = "Gspr"
        Sector(22) = "Nuts"
        Sector(23) = "Orif"
        Sector(24) = "Pipe"
        Sector(25) = "Piwt"
        Sector(26) = "Psiz"
        Sector(27) = "Ptem"
        Sector(28) = "Pwal"
        Sector(29) = "Span"
        Sector(30) = "SrrA"
        Sector(31) = "SrrB"
        Sector(32) = "SrrC"
        Sector(33) = "SrrD"
        Sector(34) = "SrrE"
        Sector(35) = "Vlbw"
        Sector(36) = "Vlfl"
        Sector(37) = "Vlsc"
        Sector(38) = "Vlsw"
        Sector(39) = "Wbol"
        Sector(40) = "Wbpi"
        ' Only the first 27 of the 40 sector names are copied. For each one, the destination's DXF
        ' and CSV files are deleted and then replaced with the source's files.
        SectorQty = 27
        For i = 1 To SectorQty
            sourceFolder = "C:\Active\raltavan\Apps\Windows Desktop\Cyvibex-Pro 12.0\bin\Release\Database\" & Sector(i)
            DestFolder = "C:\Active\raltavan\Cyvibex-Pro11\Data\" & Sector(i)
            Kill(DestFolder & "\*.dxf")
            Kill(DestFolder & "\*.csv")
            Dim di As New System.IO.DirectoryInfo(sourceFolder)
            For Each fi In di.GetFiles("*.dxf")
                fi.CopyTo(DestFolder & "\" & fi.Name)
            Next
            Dim di1 As New System.IO.DirectoryInfo(sourceFolder)
            For Each fi1 In di1.GetFiles("*.csv")
                fi1.CopyTo(DestFolder & "\" & fi1.Name)
            Next
        Next
        MsgBox("done")
        Exit Sub
    End Sub
    ''' <summary>
    ''' Copies the CSV named by DataBaseName1 from the sector folder given by the first four
    ''' characters of ActiveTab, overwriting any existing copy.
    ''' </summary>
    Sub CsvToB4A()
        Dim destcsv, sourcecsv As String
        A = Mid(ActiveTab, 1, 4)
        sourcecsv = "C:\Active\raltavan\Apps\Windows Desktop\Cyvibex-Pro 12.0\bin\Release\Database\" & A & "\" & DataBaseName1 & ".csv"
        destcsv = "C:\Active\raltavan\Software Development\B4A\25 - csvs\" & A & "\" & DataBaseName1 & ".csv"
        System.IO.File.Copy(sourcecsv, destcsv, True)
        MsgBox("done")
        Exit Sub
    End Sub
    Sub DxfToB4A()
        GetSubTab()
        ActiveTab = ActiveTab
        SaveDxfActiveTab()
        ' The converters receive the current global A as their argument. Shell returns without
        ' waiting, so DropSubTab and SaveActiveTab run while the first tool may still be working.
        Shell("C:\Active\raltavan\Software Development\DxfConverter\DxfConverter.exe " & A, vbNormalFocus)
        DropSubTab()
        SaveActiveTab()
        Shell("C:\Active\raltavan\Software Development\FixedLenStrings\FixedLenStrings.exe " & A, vbNormalFocus)
    End Sub
    ''' <summary>
    ''' Uses the same sector list, count of 27, source and destination folders, and steps as
    ''' CopyToB4A.
    ''' </summary>
    Sub CopyB4AtoB4i()
        On Error Resume Next
        Dim sourceFolder As String
        Dim DestFolder As String
        Sector(1) = "Blnu"
        Sector(2) = "Comp"
        Sector(3) = "Fl6b"
        Sector(4) = "Flaa"
        Sector(5) = "Flan"
        Sector(6) = "Flap"
        Sector(7) = "Flbs"
        Sector(8) = "Flbx"
        Sector(9) = "Flco"
        Sector(10) = "Fldi"
        Sector(11) = "Flhb"
        Sector(12) = "Flom"
        Sector(13) = "Flre"
        Sector(14) = "Ftbw"
        Sector(15) = "Ftsc"
        Sector(16) = "Ftsw"
        Sector(17) = "Fxly"
        Sector(18) = "Gflt"
        Sector(19) = "Gpas"
        Sector(20) = "Grtj"
        Sector(21) = "Gspr"
        Sector(22) = "Nuts"
        Sector(23) = "Orif"
        Sector(24) = "Pipe"
        Sector(25) = "Piwt"
        Sector(26) = "Psiz"
        Sector(27) = "Ptem"
        Sector(28) = "Pwal"
        Sector(29) = "Span"
        Sector(30) = "SrrA"
        Sector(31) = "SrrB"
        Sector(32) = "SrrC"
        Sector(33) = "SrrD"
        Sector(34) = "SrrE"
        Sector(35) = "Vlbw"
        Sector(36) = "Vlfl"
        Sector(37) = "Vlsc"
        Sector(38) = "Vlsw"
        Sector(39) = "Wbol"
        Sector(40) = "Wbpi"


        SectorQty = 27
        For i = 1 To SectorQty
            sourceFolder = "C:\Active\raltavan\Apps\Windows Desktop\Cyvibex-Pro 12.0\bin\Release\Database\" & Sector(i)
            DestFolder = "C:\Active\raltavan\Cyvibex-Pro11\Data\" & Sector(i)
            Kill(DestFolder & "\*.dxf")
            Kill(DestFolder & "\*.csv")
            Dim di As New System.IO.DirectoryInfo(sourceFolder)
            For Each fi In di.GetFiles("*.dxf")
                fi.CopyTo(DestFolder & "\" & fi.Name)
            Next
            Dim di1 As New System.IO.DirectoryInfo(sourceFolder)
            For Each fi1 In di1.GetFiles("*.csv")
                fi1.CopyTo(DestFolder & "\" & fi1.Name)
            Next
        Next
        MsgBox("done")
        Exit Sub
    End Sub
    Sub CopyEXE()
        Dim sourceFile As String
        Dim destFile As String
        If AppName = "Cyvibex" Then
            ' Kill raises an error if no file matches, and there is no error handler here, so it
            ' runs only when the old copy exists.
            If System.IO.File.Exists("C:\Active\raltavan\Apps\Windows Desktop\Cyvibex-Pro 12.0\bin\Release\Cyvibex 1.0.exe") Then Kill("C:\Active\raltavan\Apps\Windows Desktop\Cyvibex-Pro 12.0\bin\Release\Cyvibex 1.0.exe")
            sourceFile = "C:\Active\raltavan\Apps\Windows Desktop\Cyvibex-Pro 12.0\bin\Release\Cyvibex-Pro 12.0.exe"
            destFile = "C:\Active\raltavan\Apps\Windows Desktop\Cyvibex-Pro 12.0\bin\Release\Cyvibex 1.0.exe"
            If System.IO.File.Exists(sourceFile) = True Then
                ' File.Copy is called without overwrite, so the old copy must be deleted first or
                ' this call would fail.
                System.IO.File.Copy(sourceFile, destFile)
                MessageBox.Show("Initialize for distribution complete and exe Copied")
            End If
        End If
        If AppName = "Cyvibex-Plus" Then
            If System.IO.File.Exists("C:\Active\raltavan\Apps\Windows Desktop\Cyvibex-Pro 12.0\bin\Release\Cyvibex-Plus 1.0.exe") Then Kill("C:\Active\raltavan\Apps\Windows Desktop\Cyvibex-Pro 12.0\bin\Release\Cyvibex-Plus 1.0.exe")
            sourceFile = "C:\Active\raltavan\Apps\Windows Desktop\Cyvibex-Pro 12.0\bin\Release\Cyvibex-Pro 12.0.exe"
            destFile = "C:\Active\raltavan\Apps\Windows Desktop\Cyvibex-Pro 12.0\bin\Release\Cyvibex-Plus 1.0.exe"
            If System.IO.File.Exists(sourceFile) = True Then
                System.IO.File.Copy(sourceFile, destFile)
                MessageBox.Show("Initialize for distribution complete and exe Copied")
            End If

        End If


        ' For this AppName value only the message is shown and no file is copied.
        If AppName = "Cyvibex-Pro" Then
            MessageBox.Show("Initialize for distribution complete and exe Copied")
        End If
    End Sub
    ''' <summary>
    ''' Reads the whole file at TextFilePath into frmAbout's text box. A missing file is reported
    ''' using TextFileName instead.
    ''' </summary>
    Sub LoadTextFile()
        Dim filepath As String = TextFilePath
        Dim Content As String = ""

        If System.IO.File.Exists(filepath) Then
            Dim infile As New System.IO.StreamReader(filepath)

            Do While infile.Peek() <> -1 ' Read till end of file
                ' Each line gets CR LF appended, so the text always ends with a line break. An
                ' empty file leaves the box empty.
                Content = Content & infile.ReadLine() & Chr(13) & Chr(10)

            Loop
            infile.Close()
            frmAbout.TextBox1.Text = Content
        Else
            MessageBox.Show(TextFileName & " Does Not Exist")

        End If


    End Sub
End Module
