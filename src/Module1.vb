' Decides at startup whether to open the main form or the startup form by running up to three
' license checks in sequence: a network license, then a local license file together with a stored
' user name, and then a trial period. Each check reads or writes the shared module fields
' StartUpCheckGood, Namee, Company, InputKeyCode, KeyCode, AnyPath, A and c, so their results
' depend on the order of calls. Main sets StartUpCheckGood to True first, and each later check
' runs only if the one before left it False. When LocalPathActive is set, files come from relative
' Database paths. Otherwise they come from a folder under My Documents named from AppName plus
' VersionNumber. WaitForPageLoad and PageWaiter let a caller block until the splash form's browser
' has finished loading.
Imports System.Resources
Imports System.IO
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Security.Permissions
Imports System.Math

Partial Module Module1

    Public OnTabList As Boolean
    Public TablistIndex As Integer
    ''' <summary>
    ''' Untyped arrays like this are Object arrays, and a bound of 100 gives 101 slots, indexed 0 to
    ''' 100.
    ''' </summary>
    Public TabListTab(100)
    Public TabListQty
    Public SearchTab(1000)
    Public SearchRef(1000, 10)
    Public SearchString As String
    Public xs
    Public AboutFormOpen As Boolean
    Public SearchFormOpen As Boolean
    Public SettingsFormOpen As Boolean
    Public IsOnline As Boolean
    Public WebPageTitle As String
    Public BadReg(1000) As String
    Public BadRegQty
    'Check to see if this a new day
    Public NewDay As Boolean
    Public TodaysDate As String
    Public dateValue As Date = #6/11/2008#
    Public strHostName As String
    Public strIPAddress As String
    Public PerlData As String
    Public User_Name, LocalIP, LocalHostName, TimeNow, MACAddress, DateNow, OS As String

#Region "Network License Variables"
    Public NetLicStatus As String
    Public ValveClassEnabled(2)
    Public RatingEnabled(4) As Boolean
    Public TableClassEnabled(12) As Boolean
    Public DINClassEnabled(12) As Boolean
    Public ScheduleEnabled(20) As Boolean
    Public APIRatingEnabled(7) As Boolean
    Public ASMEClassEnabled(7) As Boolean
#End Region

    'Colour Variables
    Public frmYesNoTitle As String
    Public frmYesNoText As String
    Public GroundColor As String
    Public Btn1BaseColor As String
    Public Btn2BaseColor As String
    Public Btn3BaseColor As String
    Public Btn4BaseColor As String
    Public Btn5BaseColor As String
    Public Btn6BaseColor As String
    Public SizeColor As String
    Public ClassColor As String
    Public FaceColor As String
    Public ScheduleColor As String
    Public RatingColor As String
    Public ValveClassColor As String
    Public SmallSizeColor As String


    '------------     License Info-Start ------------
    Public IsApp As Boolean
    Public Btn_Red
    Public Btn_Green
    Public Btn_Blue
    Public UsernamePass, UserName, UsernameSaved As String
    Public KeyCodePass As String
    Public KeyCode As String
    Public ScrambledKeyCodeChkString As String
    Public ScrambledKeyCodeChkString2 As String
    Public ChkNamee, ChkNamee2 As String
    Public Namee As String
    Public Company, InputKeyCode As String
    Public NetLicPath As String
    Public StartUpCheckGood As Boolean
    Public DaysInstalled As Integer
    Public CurrentDate As Date
    Public InstalledDate As Date

    Public AnyString2 As String
    Public Btn3Red
    Public Btn3Green
    Public Btn3Blue
    Public WallThk_Inchsign As String
    Public WtCol As Integer
    Public ShapeIndex As Integer
    Public NominalWeightSign As String
    Public Shape(100) As String
    Public mnuItemNominalWeight(400) As String
    Public VelocityConverter
    Public FlowrateConverter
    Public ViscositySign As String
    Public InvDimFactor
    Public PsizFlowRate
    Public FlowRateSign As String
    Public Fluid As String
    Public Ptem_Temp(20)
    Public Ptem_Press(20)
    Public SubSubSubSubTab As String
    Public DesignTemperature
    Public Orig_CorrosionAllowance
    Public MaxWallThickness
    Public MaxPressure
    Public Orig_DesignPressure
    Public Orig_Destemp
    Public SelectedThickness As String
    Public PwallCyviBex(100, 100) As String
    Public LinesPwal
    Public xxc
    Public iSch(20) As String
    Public SelectedSchedule As String
    Public Material As String
    Public TempPressQty
    Public TempPress(100, 100) As String
    Public PwalTemp
    Public PressureRange As String
    Public TempLowerToCurrent As String
    Public TemperatureRange As String
    Public LowerPressure As String
    Public TemperaturePercent As String
    Public PwalThick As String
    Public PwalThick2 As String
    Public PwalThick3 As String
    Public PwalPressure
    Public AllowableStress As String
    Public MillTolerance As String
    Public Msg As String
    Public PressureSign As String
    Public DegUnits As String
    Public ActiveData As String
    Public TempSign As String
    Public AmbTemp As Single
    Public DesTemp As Single
    Public CalcAmbTemp As Single
    Public CalcDestemp As Single
    Public Length As Single
    Public CalcLength As Single
    Public LimitedBy As String
    Public e As Single
    Public InsulationDensity As Single
    Public OD1 As Single
    Public OD2 As Single
    Public Area As Single
    Public Volume As Single
    Public ID As Single
    Public FullorEmpty As String
    Public InsThkForCalc(20) As Integer
    Public InsThkMenuItem(20) As String
    Public BtnSetStyle As String
    Public Ans1 As String
    Public Ans2 As String
    Public Ans3 As String
    Public Ans4 As String
    Public ASMEClass2 As String
    Public InsThkIndex As Integer
    Public InsThk2Index As Integer
    Public SafeGap As String
    Public ScheduleIndex As Integer
    Public WT_Found As String
    Public ConterterValue(1000, 2) As String
    Public ConterterValueQty As Integer
    Public WThkQty As Integer
    Public WThk(40) As String
    Public ssc As Integer
    Public PipeNominalBore As String
    Public PipeWallThk As String
    Public ValveClassMenuItem(5) As String
    Public ValveClassMenuItemQty
    Public dia As Single
    Public Cyl1Wt As Single
    Public Hole1Wt As Single
    Public Weightt As String
    Public TempListUnitsSign As String
    Public Table As String
    Public ASMEClassIndex As Integer
    Public TableMenuItem(20) As String
    Public TableMenuItemQty As Integer
    Public DistributionMode As String
    Public DinClassMenuItem(20) As String
    Public DinClassMenuItemQty As Integer
    Public DinClass As String
    Public APIRatingIndex As Integer
    Public SectorQty As Integer
    Public DbaseQty(100) As Integer
    Public Sector(100) As String
    Public FlreSmallSize As Integer
    Public Any_c As Integer
    Public Any_y
    Public Any_z
    Public EndDate As String
    Public ActivitySpec As String
    Public ShortVersionNumber As String
    Public CurrentDxf As String
    Public LocalPathActive As Boolean
    Public ActiveComboStyle As String
    Public SizeIndexSelected As Integer
    Public DrawDatum As Integer
    Public ComboClicked As String
    Public AppName As String
    Public Datee As String
    Public VersionNumber As String
    Public AnyDouble As Double
    Public SubSubTab As String
    Public SubSubSubTab As String
    Public ActiveSubSector As String
    Public TextFileName As String
    Public TextFilePath As String
    Public Tabb(100)
    Public SchedCount
    Public CheckCount
    Public Sensor4
    Public FaceIndex As Integer
    Public DesigConfigsCombosActive As String
    Public ListUnits As String
    Public Flange_wt As String
    Public DataFolder4 As String
    Public DataBaseName4 As String
    Public DesigCombosActive As String
    Public UnitsMenuItem(4) As String
    Public SchMenuItem(20) As String
    Public FaceMenuItem(10) As String
    Public RatingMenuItem(10) As String
    Public APIRatingMenuItem(10) As String
    Public ASMEClassMenuItem(10) As String
    Public ActivityTitle As String
    Public TitleArrayQty
    Public TabArray(100) As String
    Public TitleArray(100) As String
    Public DimUnits As String
    Public StartUp As String


    '-------------   Sub Routines ------------

    Private Property pageready As Boolean = False

    ''' <summary>
    ''' Blocks the caller while still pumping messages through DoEvents, so PageWaiter can run on
    ''' the same thread; it returns only after PageWaiter has set pageready.
    ''' </summary>
    Public Sub WaitForPageLoad()
        AddHandler frmNewSplash.WebBrowser1.DocumentCompleted, New WebBrowserDocumentCompletedEventHandler(AddressOf PageWaiter)

        While pageready = False
            Application.DoEvents()
        End While

        ' Reset so that the next call waits for a new load rather than returning at once.
        pageready = False
    End Sub

    Public Sub PageWaiter(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs)

        ' DocumentCompleted can fire more than once per navigation, for example once per frame, so
        ' the flag is set only when the whole browser reports Complete.
        If frmNewSplash.WebBrowser1.ReadyState = WebBrowserReadyState.Complete Then

            pageready = True

            ' A new delegate to the same shared method compares equal to the one that was added,
            ' so this detaches the handler and a later WaitForPageLoad can attach it again without
            ' doubling it.
            RemoveHandler frmNewSplash.WebBrowser1.DocumentCompleted, New WebBrowserDocumentCompletedEventHandler(AddressOf PageWaiter)

        End If
    End Sub


    Public b1 As Bitmap
    Public g1 As Graphics
    Public X11 As Single
    Public Y11 As Single
    Public X22 As Single
    Public Y22 As Single
    Public colr As Integer
    Public lineMem(10000, 10) As String
    Public linetype(10000) As Integer
    Public lineVar2(200000) As String
    Public LineQtyDbase4
    Public LineQtyDbase3
    Public TempTab As String
    Public Face As String
    Public Sch As String
    ''' <summary>
    ''' Allocated when the module initialises: 6 × 1001 × 1001 = 6,012,006 string slots, all Nothing
    ''' until filled.
    ''' </summary>
    Public ActiveDba(5, 1000, 1000) As String
    Public FileLine As String
    Public FileFields() As String
    Public S As String
    Public AnyString As String
    Public AnyPath As String
    Public ActiveTab As String
    Public frmCyvibexTop
    Public frmCyvibexLeft
    Public frmCyvibexWidth
    Public frmCyvibexHeight
    Public PN As String


    Public Sub Notes()
    End Sub


    ''' <summary>
    ''' This check can only clear StartUpCheckGood, never set it. With an installed date 31 days
    ''' back, 31 &gt; 30 clears the flag, while at exactly 30 days the flag is left unchanged.
    ''' </summary>
    Public Sub CheckTrialPeriod()
        GetCurrentDate()
        LoadInstalledDate()
        DaysInstalled = CInt(DateDiff(DateInterval.Day, InstalledDate, CurrentDate))
        If DaysInstalled > 30 Then
            StartUpCheckGood = False
        End If
    End Sub


    Public Sub GetCurrentDate()
        ' The date is formatted to a day-month-year string and then converted implicitly back to
        ' Date, which drops the time of day, so DateDiff in CheckTrialPeriod counts calendar days.
        CurrentDate = (Format((Date.Now), "ddMMMyyyy"))
    End Sub


    ''' <summary>
    ''' Reads the install date from the per-user VB application settings store.
    ''' </summary>
    Public Sub LoadInstalledDate()
        Try
            InstalledDate = (GetSetting("Pdp121", "Settings", "Size", ""))

        Catch
            ' Reached when the stored value is missing or cannot be converted to a Date. It treats
            ' today as the install day and stores it, so the trial clock starts on first run.
            InstalledDate = CurrentDate
            SaveInstalledDate()

        End Try
    End Sub


    Public Sub SaveInstalledDate()
        ' The Date is stored as text and converted back to a Date when LoadInstalledDate reads it.
        SaveSetting("Pdp121", "Settings", "Size", InstalledDate)
    End Sub


    ''' <summary>
    ''' The order matters: the license fields must be loaded before MakeKeyCode and Check run, and
    ''' AdjudicateNetLic acts on the KeyCodePass value that Check leaves behind.
    ''' </summary>
    Public Sub CheckNetLicFile()
        LoadNetLicPath()
        ' An empty path, whether from a failed read or from an earlier rejection, skips the whole
        ' network check.
        If NetLicPath = "" Then
            StartUpCheckGood = False
            Exit Sub
        End If


        LoadNetLicLicense()
        MakeKeyCode()
        Check()
        AdjudicateNetLic()
    End Sub


    Public Sub LoadNetLicPath()
        Try
            AnyPath = "Database\Gensets\NetLicPath.set"
            If LocalPathActive = False Then
                AnyPath = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & AppName & " " & VersionNumber, "NetLicPath.set")
            End If
            Using reader As IO.StreamReader = New IO.StreamReader(AnyPath)
                ' Each line overwrites NetLicPath, so the last line in the file wins.
                While reader.Peek > -1

                    A = reader.ReadLine()

                    NetLicPath = A
                End While
            End Using
        Catch
            ' A missing or unreadable settings file is treated the same as having no network
            ' license configured.
            NetLicPath = ""
        End Try
    End Sub


    ''' <summary>
    ''' Expects a three-line file: name, company and key code. Lines after the third are read but
    ''' ignored.
    ''' </summary>
    Public Sub LoadNetLicLicense()
        Try
            c = 1
            Using reader As IO.StreamReader = New IO.StreamReader(NetLicPath)
                While reader.Peek > -1
                    A = reader.ReadLine()
                    If c = 1 Then
                        Namee = A
                    End If
                    If c = 2 Then
                        Company = A
                    End If
                    If c = 3 Then
                        InputKeyCode = A
                    End If
                    c = c + 1
                End While
            End Using
            ' The unscramble calls run only after a successful read. If the read throws, the catch
            ' leaves Namee, Company and InputKeyCode as they were.
            UnScramble_InputNamee()
            UnScramble_Company()
            UnScramble_InputKeyCode()
        Catch
            A = A
        End Try
    End Sub

    ''' <summary>
    ''' KeyCodePass is a "yes"/"no" string rather than a Boolean, and the adjudicate routines test
    ''' it by exact match. CheckBadReg runs whatever the comparison result.
    ''' </summary>
    Public Sub Check()
        KeyCodePass = "no"
        If KeyCode = InputKeyCode Then
            KeyCodePass = "yes"
        End If
        CheckBadReg()
    End Sub


    Public Sub AdjudicateNetLic()
        If KeyCodePass = "yes" Then
            StartUpCheckGood = True
        Else
            ' Shown on every rejected network license, including an unreadable file whose fields
            ' stayed empty.
            MsgBox("The network license has become curupt or is for an earlier version of Cyvibex-Pro ")
            StartUpCheckGood = False
            ' Writing an empty path means the next startup's LoadNetLicPath reads an empty line,
            ' so CheckNetLicFile exits early rather than showing this message again.
            NetLicPath = ""
            SaveNetlicPath()
        End If
    End Sub

    Public Sub SaveNetlicPath()

        AnyPath = "Database\Gensets\NetLicPath.set"
        If LocalPathActive = False Then
            AnyPath = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & AppName & " " & VersionNumber, "NetLicPath.set")
        End If
        Dim FilePath As String = AnyPath
        ' The False argument overwrites the file instead of appending to it.
        Dim sw As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(FilePath, False)
        sw.WriteLine(NetLicPath)
        sw.Close()
    End Sub


    Sub Main()

        ' Starting at True lets the network check pass by leaving the flag alone, and every
        ' fallback is gated on it being False.
        StartUpCheckGood = True
        CheckNetLicFile()
        If StartUpCheckGood = False Then
            CheckForNormalLicFile()
        End If
        If StartUpCheckGood = False Then
            CheckTrialPeriod()
        End If

        If StartUpCheckGood = False Then
            ' Shown whenever all three checks leave the flag False.
            frmNewStartup.Show()
        Else
            frmCyvibex.Show()
        End If
    End Sub

#Region "NormalLicFile"


    ''' <summary>
    ''' Shares KeyCodePass with the network path, because Check overwrites it here.
    ''' AdjudicateNormalLicense passes only when both the key code and the stored user name match.
    ''' </summary>
    Public Sub CheckForNormalLicFile()
        LoadNormalLicense()
        MakeKeyCode()
        Check()
        CheckUsername()
        AdjudicateNormalLicense()
    End Sub


    Public Sub LoadNormalLicense()
        Try
            ' This relative path is also the fallback in the catch below, so when LocalPathActive
            ' is set both attempts read the same file.
            AnyPath = "Database\Ftsw\Ftsw15.dxf"
            If LocalPathActive = False Then
                AnyPath = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & AppName & " " & VersionNumber, "License.set")
            End If

            c = 1
            Using reader As IO.StreamReader = New IO.StreamReader(AnyPath)
                While reader.Peek > -1
                    A = reader.ReadLine()
                    If c = 1 Then
                        Namee = A
                    End If
                    If c = 2 Then
                        Company = A
                    End If
                    If c = 3 Then
                        InputKeyCode = A
                    End If
                    c = c + 1
                End While
            End Using
        Catch
            ' Any failure reading the My Documents copy falls back to the bundled relative file.
            ' An exception raised here is not caught inside this routine.
            AnyPath = "Database\Ftsw\Ftsw15.dxf"
            c = 1
            Using reader1 As IO.StreamReader = New IO.StreamReader(AnyPath)
                While reader1.Peek > -1
                    A = reader1.ReadLine()

                    If c = 1 Then
                        Namee = A

                    End If
                    If c = 2 Then
                        Company = A

                    End If
                    If c = 3 Then
                        InputKeyCode = A

                    End If
                    c = c + 1
                End While
            End Using
        End Try
        ' Runs after whichever read succeeded, so the three fields are always unscrambled once per
        ' load.
        UnScramble_InputNamee()
        UnScramble_Company()
        UnScramble_InputKeyCode()
    End Sub


    Function GetUserName() As String
        If TypeOf (My.User.CurrentPrincipal) Is System.Security.Principal.WindowsPrincipal Then
            Dim parts() As String = Split(My.User.Name, "\")
            Dim username As String = parts(1)
            UserName = username
            Return username
        Else
            Return My.User.Name
        End If
    End Function


    Public Sub SaveNormalLicense()

        AnyPath = "Database\Ftsw\Ftsw15.dxf"
        If LocalPathActive = False Then
            AnyPath = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & AppName & " " & VersionNumber, "License.set")
        End If
        ' The fields are scrambled in place before writing and unscrambled afterwards, so the file
        ' holds the scrambled form while memory keeps the readable values. Reordering these steps
        ' would leave one side in the wrong form.
        Scramble_InputNamee()
        Scramble_Company()
        Scramble_InputKeyCode()
        Dim FilePath As String = AnyPath
        Dim sw As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(FilePath, False)
        sw.WriteLine(Namee)
        sw.WriteLine(Company)
        sw.WriteLine(InputKeyCode)
        sw.Close()
        UnScramble_InputNamee()
        UnScramble_Company()
        UnScramble_InputKeyCode()
    End Sub

    Public Sub SaveUnRegisteredLicense()

        AnyPath = "Database\Ftsw\Ftsw15.dxf"
        If LocalPathActive = False Then
            AnyPath = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & AppName & " " & VersionNumber, "License.set")
        End If

        Dim FilePath As String = AnyPath
        Dim sw As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(FilePath, False)
        ' Fixed lines in the same three-line layout that LoadNormalLicense reads and unscrambles.
        ' They are written as-is, without the Scramble calls.
        sw.WriteLine("Vezofzgrlm5nlwv")
        sw.WriteLine("Girzo7kvirlw")
        sw.WriteLine("Unregistered")

        sw.Close()
        ' Memory is set directly to "Unregistered", so it can differ from what a later
        ' LoadNormalLicense produces from the file.
        KeyCode = "Unregistered"
        Namee = "Unregistered"
        Company = "Unregistered"
    End Sub


    Public Sub SaveUserName()

        ' The line written below is whatever A holds after ScrambleUserName runs.
        ScrambleUserName()
        ' This absolute path applies only when LocalPathActive is set, and it matches the one
        ' LoadUserName reads.
        AnyPath = "C:\Active\raltavan\Apps\Windows Desktop\Cyvibex-Pro 12.0\bin\Release\Database\FTSC\ftsc29.dxf"
        If LocalPathActive = False Then
            AnyPath = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & AppName & " " & VersionNumber, "Username.set")
        End If
        Dim FilePath As String = AnyPath
        Dim sw As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(FilePath, False)
        sw.WriteLine(A)

        sw.Close()

    End Sub


    ''' <summary>
    ''' The comparison uses A as LoadUserName leaves it, after unscrambling, against the UserName
    ''' field. Any mismatch, including an empty A after a failed read, sets UsernamePass to "no".
    ''' </summary>
    Public Sub CheckUsername()
        LoadUserName()
        UsernamePass = "yes"
        If A <> UserName Then
            UsernamePass = "no"
        End If
    End Sub


    Public Sub LoadUserName()
        If LocalPathActive = True Then
            AnyPath = "C:\Active\raltavan\Apps\Windows Desktop\Cyvibex-Pro 12.0\bin\Release\Database\FTSC\ftsc29.dxf"
        Else
            AnyPath = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & AppName & " " & VersionNumber, "Username.set")
        End If
        Try

            Using reader As IO.StreamReader = New IO.StreamReader(AnyPath)
                While reader.Peek > -1
                    ' Each line overwrites A, so only the last line in the file is used.
                    A = reader.ReadLine()
                    A = A
                End While
            End Using

        Catch
            ' A missing file leaves A empty, and UnScrambleUserName still runs on that value.
            A = ""

        End Try

        UnScrambleUserName()
    End Sub


    ''' <summary>
    ''' This routine can only set the flag to True. On failure it leaves StartUpCheckGood False, so
    ''' Main goes on to CheckTrialPeriod.
    ''' </summary>
    Public Sub AdjudicateNormalLicense()
        If UsernamePass = "yes" And KeyCodePass = "yes" Then
            StartUpCheckGood = True
        End If
    End Sub

#End Region

End Module
