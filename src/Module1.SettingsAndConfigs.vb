' Saves and restores the program's per-tab settings and global unit choices as plain text files
' holding one value per line. LocalPathActive picks the folder: either a local "Database" tree or
' a versioned folder under the user's Documents. LoadSettings reads values by line position, so
' the WriteLine order in SaveSettings must match its line numbering exactly. LoadConfigs reads the
' three unit choices and turns them into shared signs and conversion factors.
' InitializeforDistribution resets tabs, units, window geometry, license path and date through the
' save routines, then reloads configs. The routines pass data through module-level variables such
' as A, c, AnyPath and ActiveTab rather than through parameters or return values.
Option Strict Off
Option Explicit On

Imports System.IO
Partial Module Module1

    ''' <summary>
    ''' Restores the settings of the tab named by ActiveTab from its .set file, then derives
    ''' FaceIndex, ASMEClassIndex and ScheduleIndex from the text values just read.
    ''' </summary>
    Public Sub LoadSettings()


        ' A takes the first four characters of the tab name. For "Flan1", A is "Flan", so the
        ' local path becomes Database\Flan\Flan1.set.
        A = Mid(ActiveTab, 1, 4)
        If LocalPathActive = True Then
            AnyPath = "Database" & "\" & A & "\" & ActiveTab & ".set"
        Else
            ' Outside local mode, every tab file sits flat in Documents\<AppName> <VersionNumber>,
            ' with no subfolder per four-character prefix.
            AnyPath = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & AppName & " " & VersionNumber, ActiveTab & ".set")
        End If


        ' c is the 1-based line counter, and each line number selects one setting. Lines after 28
        ' are read and ignored. A shorter file leaves the remaining settings with whatever values
        ' they already held.
        c = 1
        Try
            Using reader As StreamReader = New StreamReader(AnyPath)
                Do While (reader.Peek() > -1)
                    A = reader.ReadLine()
                    If c = 1 Then
                        ' The first stored line replaces ActiveTab itself, so the tab name in the
                        ' file wins over the one used to build the path.
                        ActiveTab = A
                    End If
                    If c = 2 Then
                        MainSize = A
                    End If
                    If c = 3 Then
                        ASMEClass = A
                    End If
                    If c = 4 Then
                        Face = A
                    End If
                    If c = 5 Then
                        Sch = A
                    End If
                    If c = 6 Then
                        SmallSize = A
                    End If
                    If c = 7 Then
                        Rating = A
                    End If
                    If c = 8 Then
                        ' Val keeps only a leading number, so non-numeric text yields 0.
                        APIRatingIndex = Val(A)
                    End If
                    If c = 9 Then
                        DinClass = A
                    End If
                    If c = 10 Then
                        Table = A
                    End If
                    If c = 11 Then
                        ValveClass = A
                    End If
                    If c = 12 Then
                        PipeNominalBore = A
                    End If
                    If c = 13 Then
                        PipeWallThk = A
                    End If
                    If c = 14 Then
                        ASMEClass2 = A
                    End If
                    If c = 15 Then
                        InsThkIndex = A
                    End If
                    If c = 16 Then
                        InsThk2Index = A
                    End If
                    If c = 17 Then
                        Material = A
                    End If
                    If c = 18 Then
                        FullorEmpty = A
                    End If
                    If c = 19 Then
                        AmbTemp = A
                    End If
                    If c = 20 Then
                        DesTemp = A
                    End If
                    If c = 21 Then
                        Length = A
                    End If
                    If c = 22 Then
                        DesignPressure = A
                    End If
                    If c = 23 Then
                        CorrosionAllowance = A
                    End If
                    If c = 24 Then
                        MillTolerance = A
                    End If
                    If c = 25 Then
                        Fluid = A
                    End If
                    If c = 26 Then
                        Flowrate = A
                    End If
                    If c = 27 Then
                        ShapeIndex = A
                    End If
                    If c = 28 Then
                        NominalWeightIndex = A
                    End If


                    c = c + 1

                Loop
            End Using
        Catch ex As Exception
            c = 1
            Using reader As StreamReader = New StreamReader("Database" & "\" & Mid(ActiveTab, 1, 4) & "/" & ActiveTab & ".set")
                Do While (reader.Peek() > -1)
                    A = reader.ReadLine()
                    If c = 1 Then
                        ActiveTab = A
                    End If
                    If c = 2 Then
                        MainSize = A
                    End If

                    If c = 3 Then
                        ASMEClass = A
                    End If
                    If c = 4 Then
                        Face = A
                    End If
                    If c = 5 Then
                        Sch = A
                    End If
                    If c = 6 Then
                        SmallSize = A
                    End If
                    If c = 7 Then
                        Rating = A
                    End If
                    If c = 8 Then
                        APIRatingIndex = Val(A)
                    End If
                    If c = 9 Then
                        DinClass = A
                    End If
                    If c = 10 Then
                        Table = A
                    End If
                    If c = 11 Then
                        ValveClass = A
                    End If
                    If c = 12 Then
                        PipeNominalBore = A
                    End If
                    If c = 13 Then
                        PipeWallThk = A
                    End If
                    If c = 14 Then
                        ASMEClass2 = A
                    End If
                    If c = 15 Then
                        InsThkIndex = A
                    End If
                    If c = 16 Then
                        InsThk2Index = A
                    End If
                    If c = 17 Then
                        Material = A
                    End If
                    If c = 18 Then
                        FullorEmpty = A
                    End If
                    If c = 19 Then
                        AmbTemp = A
                    End If
                    If c = 20 Then
                        DesTemp = A
                    End If
                    If c = 21 Then
                        Length = A
                    End If
                    If c = 22 Then
                        DesignPressure = A
                    End If
                    If c = 23 Then
                        CorrosionAllowance = A
                    End If
                    If c = 24 Then
                        MillTolerance = A
                    End If
                    If c = 25 Then
                        Fluid = A
                    End If
                    If c = 26 Then
                        Flowrate = A
                    End If
                    If c = 27 Then
                        ShapeIndex = A
                    End If
                    If c = 28 Then
                        NominalWeightIndex = A
                    End If

                    c = c + 1
                Loop
            End Using
        End Try

        ' Only the exact text "RF" gives 1; any other value, including an empty one, gives 2.
        If Face = "RF" Then
            FaceIndex = 1
        Else
            FaceIndex = 2
        End If

        ' Class text maps to 1 through 7 in ascending order, for example "600#" to 4. A value
        ' matching none of these leaves ASMEClassIndex unchanged from before.
        If ASMEClass = "150#" Then
            ASMEClassIndex = 1
        End If
        If ASMEClass = "300#" Then
            ASMEClassIndex = 2
        End If
        If ASMEClass = "400#" Then
            ASMEClassIndex = 3
        End If
        If ASMEClass = "600#" Then
            ASMEClassIndex = 4
        End If

        If ASMEClass = "900#" Then
            ASMEClassIndex = 5
        End If

        If ASMEClass = "1500#" Then
            ASMEClassIndex = 6
        End If

        If ASMEClass = "2500#" Then
            ASMEClassIndex = 7
        End If

        ' Schedule text maps to 1 through 18 in the listed order, for example "STD" to 8 and "XXS"
        ' to 18. Unmatched text leaves ScheduleIndex at its previous value.
        If Sch = "5s" Then
            ScheduleIndex = 1
        End If
        If Sch = "5" Then
            ScheduleIndex = 2
        End If
        If Sch = "10s" Then
            ScheduleIndex = 3
        End If
        If Sch = "10" Then
            ScheduleIndex = 4
        End If

        If Sch = "20" Then
            ScheduleIndex = 5
        End If

        If Sch = "30" Then
            ScheduleIndex = 6
        End If

        If Sch = "40s" Then
            ScheduleIndex = 7
        End If
        If Sch = "STD" Then
            ScheduleIndex = 8
        End If


        If Sch = "40" Then
            ScheduleIndex = 9
        End If
        If Sch = "60" Then
            ScheduleIndex = 10
        End If

        If Sch = "80s" Then
            ScheduleIndex = 11
        End If
        If Sch = "XS" Then
            ScheduleIndex = 12
        End If
        If Sch = "80" Then
            ScheduleIndex = 13
        End If
        If Sch = "100" Then
            ScheduleIndex = 14
        End If
        If Sch = "120" Then
            ScheduleIndex = 15
        End If
        If Sch = "140" Then
            ScheduleIndex = 16
        End If
        If Sch = "160" Then
            ScheduleIndex = 17
        End If
        If Sch = "XXS" Then
            ScheduleIndex = 18
        End If

    End Sub

    ''' <summary>
    ''' Writes the 28 tab settings to the same path LoadSettings reads, one per line, in the order
    ''' LoadSettings numbers them.
    ''' </summary>
    Public Sub SaveSettings()

        A = Mid(ActiveTab, 1, 4)

        If LocalPathActive = True Then
            AnyPath = "Database" & "\" & A & "\" & ActiveTab & ".set"
        Else

            AnyPath = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & AppName & " " & VersionNumber, ActiveTab & ".set")
        End If

        Dim FileToOpen As String = AnyPath
        ' The False argument overwrites the file instead of appending to it, so the file always
        ' holds just the current 28 lines.
        Dim mySaveFile As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(FileToOpen, False)


        mySaveFile.WriteLine(ActiveTab)
        mySaveFile.WriteLine(MainSize)
        mySaveFile.WriteLine(ASMEClass)
        mySaveFile.WriteLine(Face)
        mySaveFile.WriteLine(Sch)
        mySaveFile.WriteLine(SmallSize)
        mySaveFile.WriteLine(Rating)
        ' The index is written as its number's text, which LoadSettings turns back into a number
        ' with Val.
        mySaveFile.WriteLine(APIRatingIndex)
        mySaveFile.WriteLine(DinClass)
        mySaveFile.WriteLine(Table)
        mySaveFile.WriteLine(ValveClass)
        mySaveFile.WriteLine(PipeNominalBore)
        mySaveFile.WriteLine(PipeWallThk)
        mySaveFile.WriteLine(ASMEClass2)
        mySaveFile.WriteLine(InsThkIndex)
        mySaveFile.WriteLine(InsThk2Index)
        mySaveFile.WriteLine(Material)
        mySaveFile.WriteLine(FullorEmpty)
        mySaveFile.WriteLine(AmbTemp)
        mySaveFile.WriteLine(DesTemp)
        mySaveFile.WriteLine(Length)
        mySaveFile.WriteLine(DesignPressure)
        mySaveFile.WriteLine(CorrosionAllowance)
        mySaveFile.WriteLine(MillTolerance)
        mySaveFile.WriteLine(Fluid)
        mySaveFile.WriteLine(Flowrate)
        mySaveFile.WriteLine(ShapeIndex)
        mySaveFile.WriteLine(NominalWeightIndex)

        mySaveFile.Close()

    End Sub


    ''' <summary>
    ''' Resets the program to a first-run state with one tab named "Flan1", metric units and default
    ''' geometry, license, path and date.
    ''' </summary>
    Public Sub InitializeforDistribution()


        frmCyvibex.ToolStripButton15.Width = 40

        KillBaks()

        ActiveTab = "Flan1"

        ' Besides ActiveTab.set, this also writes the sub-sector file for the "Flan" prefix.
        SaveActiveTab()

        TabListQty = 1

        ' The tab list is 1-based: TabListQty 1 with entry 1 set describes a single tab.
        TabListTab(1) = "Flan1"

        SaveTablist()

        TablistIndex = 1

        SaveTabListIndex()

        Units = "Metric"
        ListUnits = "Inches"
        DegUnits = "Celsius"
        ' Configs are saved here and reloaded further down, so the derived signs and factors end
        ' up matching Metric, Inches and Celsius.
        SaveConfigs()

        frmCyvibexTop = 0
        frmCyvibexLeft = 0
        ' Window top, left, width and height are all saved as zero.
        frmCyvibexWidth = 0
        frmCyvibexHeight = 0

        SaveSizeAndLocation()

        AddDefaultSettings()

        LoadConfigs()

        SaveUnRegisteredLicense()

        NetLicPath = ""

        SaveNetlicPath()

        ' ActiveTab is set and saved again after the calls in between, so the stored active tab
        ' ends as "Flan1" whatever those calls left in the variable.
        ActiveTab = "Flan1"

        SaveActiveTab()

        ' The text "NotSet" is stored in place of a real date.
        TodaysDate = "NotSet"

        SaveDate()

        WhiteBlock()

        Clicker()

        CopyEXE()

    End Sub

    ''' <summary>
    ''' Reads Units, ListUnits and DegUnits from Configs.set, then fills the display signs and
    ''' conversion factors that depend on them.
    ''' </summary>
    Public Sub LoadConfigs()

        If LocalPathActive = True Then
            AnyPath = "Database" & "\" & "Gensets" & "\" & "Configs.set"
        Else

            AnyPath = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & AppName & " " & VersionNumber, "Configs" & ".set")
        End If


        c = 1
        Try
            Using reader As StreamReader = New StreamReader(AnyPath)
                Do While (reader.Peek() > -1)
                    A = reader.ReadLine()
                    If c = 1 Then
                        Units = A
                    End If
                    If c = 2 Then
                        ListUnits = A
                    End If
                    If c = 3 Then
                        DegUnits = A
                    End If


                    c = c + 1
                Loop
            End Using
        Catch ex As Exception

            ' The fallback always uses the local Gensets folder, whatever LocalPathActive says.
            Using reader As StreamReader = New StreamReader("Database" & "\" & "Gensets" & "\" & "Configs.set")
                Do While (reader.Peek() > -1)
                    A = reader.ReadLine()
                    If c = 1 Then
                        Units = A
                    End If
                    If c = 2 Then
                        ListUnits = A
                    End If
                    If c = 3 Then
                        DegUnits = A
                    End If


                    c = c + 1
                Loop
            End Using
        End Try

        ' Only the exact text "Imperial" selects this branch; any other value, including empty,
        ' selects the metric branch.
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            ' DimFactor and InvDimFactor swap between 25.4 and 1. Imperial gives DimFactor 25.4
            ' and InvDimFactor 1; metric gives DimFactor 1 and InvDimFactor 25.4.
            DimFactor = 25.4
            InvDimFactor = 1
            WeightFactor = 2.2 '(in kg)
            WeightSign = "lb"
            PressureSign = "psig"
            ' In imperial mode the pressure, flow and velocity converters are all 1, so values
            ' pass through unchanged.
            PressureConverter = 1
            FlowRateSign = "gpm"
            ViscositySign = "ft/sec"

            FlowrateConverter = 1
            VelocityConverter = 1
            NominalWeightSign = "lb/ft"
        Else
            Inchsign = ""
            DimFactor = 1
            WeightFactor = 1
            InvDimFactor = 25.4
            WeightSign = "kg"
            PressureSign = "Barg"
            ' 0.0689475728 is bar per psi. For example, 100 × 0.0689475728 gives about 6.89 Barg.
            PressureConverter = 0.0689475728
            FlowRateSign = "l/s"
            ViscositySign = "mtrs/sec"
            ' 0.0630901964 is litres per second per US gallon per minute, and 0.3048 is metres per
            ' foot.
            FlowrateConverter = 0.0630901964
            VelocityConverter = 0.3048
            NominalWeightSign = "kg/m"
        End If

        ' Any ListUnits value other than "Inches" selects column 2 with no unit sign. Chr(34) is
        ' the double-quote inch mark.
        If ListUnits = "Inches" Then
            ListUnitsSign = Chr(34)
            ListCol = 1
        Else
            ListUnitsSign = ""
            ListCol = 2
        End If

        ' Any DegUnits value other than "Celsius" shows temperatures with "F".
        If DegUnits = "Celsius" Then
            TempSign = "C"
        Else
            TempSign = "F"
        End If

    End Sub

    ''' <summary>
    ''' Writes the three unit choices in the order LoadConfigs reads them, replacing any earlier
    ''' content.
    ''' </summary>
    Public Sub SaveConfigs()

        If LocalPathActive = True Then
            AnyPath = "Database" & "\" & "Gensets" & "\" & "Configs.set"
        Else

            AnyPath = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & AppName & " " & VersionNumber, "Configs" & ".set")
        End If

        Dim FileToOpen As String = AnyPath

        Dim mySaveFile As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(FileToOpen, False)


        mySaveFile.WriteLine(Units)
        mySaveFile.WriteLine(ListUnits)
        mySaveFile.WriteLine(DegUnits)

        mySaveFile.Close()

    End Sub

    ''' <summary>
    ''' Records the current tab in ActiveTab.set, then records it again in the sub-sector file for
    ''' its four-character prefix.
    ''' </summary>
    Public Sub SaveActiveTab()

        If LocalPathActive = True Then
            AnyPath = "Database" & "\" & "Gensets" & "\" & "ActiveTab.set"
        Else
            AnyPath = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & AppName & " " & VersionNumber, "ActiveTab" & ".set")
        End If
        Dim FileToOpen As String = AnyPath
        Dim mySaveFile As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(FileToOpen, False)

        mySaveFile.WriteLine(ActiveTab)

        mySaveFile.Close()

        SaveActiveSubSector()

    End Sub

    ''' <summary>
    ''' Writes the same tab name to a separate DxfActiveTab.set. Unlike SaveActiveTab, it does not
    ''' update the sub-sector file.
    ''' </summary>
    Public Sub SaveDxfActiveTab()
        If LocalPathActive = True Then
            AnyPath = "Database" & "\" & "Gensets" & "\" & "DxfActiveTab.set"
        Else
            AnyPath = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & AppName & " " & VersionNumber, "DxfActiveTab" & ".set")
        End If
        Dim FileToOpen As String = AnyPath
        Dim mySaveFile As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(FileToOpen, False)

        mySaveFile.WriteLine(ActiveTab)

        mySaveFile.Close()

    End Sub

    ''' <summary>
    ''' Stores the current tab name in a file named after its first four characters. For "Flan1",
    ''' that file is Database\Flan\Flan.set in local mode, or Flan.set beside the tab files under
    ''' Documents.
    ''' </summary>
    Public Sub SaveActiveSubSector()


        A = Mid(ActiveTab, 1, 4)

        If LocalPathActive = True Then
            AnyPath = "Database" & "\" & A & "\" & A & ".set"
        Else

            AnyPath = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & AppName & " " & VersionNumber, A & ".set")
        End If


        Dim FileToOpen As String = AnyPath
        ' The file is overwritten, so it holds only the last tab saved for this prefix.
        Dim mySaveFile As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(FileToOpen, False)

        mySaveFile.WriteLine(ActiveTab)

        mySaveFile.Close()

    End Sub
End Module
