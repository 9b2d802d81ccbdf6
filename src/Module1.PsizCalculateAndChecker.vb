Partial Module Module1

    ''' <summary>
    ''' Counters for the ScrollThrough subs below. Each sub resets its counter to 1 and then enables
    ''' the matching frmChecker timer.
    ''' </summary>
    Public ValveClassCount, TableClassCount, DINClassCount, APIRatingCount, UnitCount, FaceTypeCount, ScheduleCount As Object

    ''' <summary>
    ''' Working values for PsizCalculate. They are late-bound Objects, so they are converted
    ''' wherever arithmetic touches them.
    ''' </summary>
    Public PsizFlowRate_CuFtSec, PsizDia, Visc_Coef1, PsizViscosity, Visc_Coef2, PsizRoughness, Mass, PsizDensity As Object
    Public PsizVelocity As Object

    Public RatingCount, RatingMenuItemQty As Object

    Public ASMEClassCount As Object
    Public UnitsMenuItemQty As Object

    Public FaceMenuItemQty As Object

    Public APIRatingMenuItemQty As Object

    Public AsmeClassMenuItemQty As Object

    ''' <summary>
    ''' Sizes a pipe bore in three steps. It takes a velocity from the density, reduces it by
    ''' viscosity and roughness factors, then solves Q = v·πD²/4 for D. For example, Water in Carbon
    ''' Steel gives Mass 63 and v = 32.5 / 3.979 = 8.168. The factors 0.9995 and 0.9816 reduce that
    ''' to 8.014. At Flowrate 100 the flow is 0.2228 cu ft/s, and D = sqrt(0.8912 / 25.16) * 12 =
    ''' 2.26 in.
    ''' </summary>
    Public Sub PsizCalculate()
        ' Only Water sets density and viscosity here. Any other fluid uses whatever values
        ' PsizDensity and PsizViscosity already hold.
        If Fluid = "Water" Then
            PsizDensity = 1
            PsizViscosity = 1
        End If
        ' If Material is neither steel, PsizRoughness keeps its previous value.
        If Material = "Carbon Steel" Then PsizRoughness = 0.046
        If Material = "Stainless Steel" Then PsizRoughness = 0.045
        Mass = (Val(PsizDensity)) * 63
        PsizVelocity = 32.5 / Mass ^ (1 / 3)
        Visc_Coef1 = 1 - ((Val(PsizViscosity)) / 2000)
        Visc_Coef2 = 1 - ((Val(PsizRoughness)) / 2.5)
        PsizVelocity = PsizVelocity * Visc_Coef1 * Visc_Coef2
        ' Converts gallons per minute to cubic feet per second: 0.13368 cu ft per US gallon, then
        ' divided by 60.
        PsizFlowRate_CuFtSec = (Flowrate * 0.13368055556) / 60
        ' Multiplying by 12 turns the diameter from feet into inches.
        PsizDia = (((PsizFlowRate_CuFtSec * 4) / (PsizVelocity * 3.14)) ^ 0.5) * 12
    End Sub
    ''' <summary>
    ''' All seven controls get the same colour, parsed from the HTML colour string in GroundColor.
    ''' </summary>
    Sub SetColourScheme()
        frmCyvibex.StatusStrip1.BackColor = ColorTranslator.FromHtml(GroundColor)
        frmCyvibex.StatusStrip2.BackColor = ColorTranslator.FromHtml(GroundColor)
        frmCyvibex.ToolStripButton1.BackColor = ColorTranslator.FromHtml(GroundColor)
        frmCyvibex.ToolStripButton2.BackColor = ColorTranslator.FromHtml(GroundColor)
        frmCyvibex.ToolStripButton3.BackColor = ColorTranslator.FromHtml(GroundColor)
        frmCyvibex.ToolStripButton4.BackColor = ColorTranslator.FromHtml(GroundColor)
        frmCyvibex.Combo1.BackColor = ColorTranslator.FromHtml(GroundColor)
    End Sub
    ''' <summary>
    ''' Fills the 1-based menu arrays, with index 0 left unset. Each array's Qty variable gives the
    ''' number of filled entries, so adding an entry means raising its Qty as well.
    ''' </summary>
    Sub DesigClassFaceSchRatingEtc()
        ValveClassMenuItem(1) = "800#"
        ValveClassMenuItem(2) = "1500#"
        ValveClassMenuItemQty = 2
        ASMEClassMenuItem(1) = "150#"
        ASMEClassMenuItem(2) = "300#"
        ASMEClassMenuItem(3) = "400#"
        ASMEClassMenuItem(4) = "600#"
        ASMEClassMenuItem(5) = "900#"
        ASMEClassMenuItem(6) = "1500#"
        ASMEClassMenuItem(7) = "2500#"
        AsmeClassMenuItemQty = 7
        TableMenuItem(1) = "A"
        TableMenuItem(2) = "D"
        TableMenuItem(3) = "E"
        TableMenuItem(4) = "F"
        TableMenuItem(5) = "H"
        TableMenuItem(6) = "J"
        TableMenuItem(7) = "K"
        TableMenuItem(8) = "R"
        TableMenuItem(9) = "S"
        TableMenuItem(10) = "T"
        TableMenuItemQty = 10
        DinClassMenuItem(1) = "2.5"
        DinClassMenuItem(2) = "6"
        DinClassMenuItem(3) = "10"
        DinClassMenuItem(4) = "25"
        DinClassMenuItem(5) = "40"
        DinClassMenuItem(6) = "63"
        DinClassMenuItem(7) = "100"
        DinClassMenuItem(8) = "160"
        DinClassMenuItem(9) = "250"
        DinClassMenuItem(10) = "320"
        DinClassMenuItem(11) = "400"
        DinClassMenuItemQty = 11
        ' The metric ratings are the psi ratings converted to MPa, so 2000 psi * 0.0068948 = 13.8.
        ' If Units is neither value, the API rating entries and their count stay as they were.
        If Units = "Imperial" Then
            APIRatingMenuItem(1) = "2000 PSI"
            APIRatingMenuItem(2) = "3000 PSI"
            APIRatingMenuItem(3) = "5000 PSI"
            APIRatingMenuItem(4) = "10000 PSI"
            APIRatingMenuItem(5) = "15000 PSI"
            APIRatingMenuItem(6) = "20000 PSI"
            APIRatingMenuItemQty = 6
        End If
        If Units = "Metric" Then
            APIRatingMenuItem(1) = "13.8 MPa"
            APIRatingMenuItem(2) = "20.7 MPa"
            APIRatingMenuItem(3) = "34.5 MPa"
            APIRatingMenuItem(4) = "69.0 MPa"
            APIRatingMenuItem(5) = "103.5 MPa"
            APIRatingMenuItem(6) = "138.0 MPa"
            APIRatingMenuItemQty = 6
        End If
        UnitsMenuItem(1) = "Metric"
        UnitsMenuItem(2) = "Imperial"
        UnitsMenuItemQty = 2

        FaceMenuItem(1) = "RF"
        FaceMenuItem(2) = "RTJ"
        FaceMenuItemQty = 2

        SchMenuItem(1) = "5s"
        SchMenuItem(2) = "5"
        SchMenuItem(3) = "10s"
        SchMenuItem(4) = "10"
        SchMenuItem(5) = "20"
        SchMenuItem(6) = "30"
        SchMenuItem(7) = "40s"
        SchMenuItem(8) = "STD"
        SchMenuItem(9) = "40"
        SchMenuItem(10) = "60"
        SchMenuItem(11) = "80s"
        SchMenuItem(12) = "XS"
        SchMenuItem(13) = "80"
        SchMenuItem(14) = "100"
        SchMenuItem(15) = "120"
        SchMenuItem(16) = "140"
        SchMenuItem(17) = "160"
        SchMenuItem(18) = "XXS"
        SchMenuItemQty = 18

        RatingMenuItem(1) = "2000#"
        RatingMenuItem(2) = "3000#"
        RatingMenuItem(3) = "6000#"
        RatingMenuItem(4) = "9000#"
        RatingMenuItemQty = 4
    End Sub

    Sub ScrollThroughUnits()
        UnitCount = 1
        frmChecker.TimerUnits.Enabled = True
    End Sub
    Sub ScrollThroughFaceType()
        FaceTypeCount = 1
        frmChecker.TimerFaceType.Enabled = True
    End Sub
    Sub ScrollThroughASMEClass()
        ASMEClassCount = 1
        frmChecker.TimerASMEClass.Enabled = True
    End Sub
    Sub ScrollThroughAPIRating()
        APIRatingCount = 1
        frmChecker.TimerAPIRating.Enabled = True
    End Sub

    Sub ScrollThroughDINClass()
        DINClassCount = 1
        frmChecker.TimerDINClass.Enabled = True
    End Sub
    Sub ScrollThroughTableClass()
        TableClassCount = 1
        frmChecker.TimerTableClass.Enabled = True
    End Sub
    Sub ScrollThroughRating()
        RatingCount = 1
        frmChecker.TimerRating.Enabled = True
    End Sub
    Sub ScrollThroughValveClass()
        ValveClassCount = 1
        frmChecker.TimerValveClass.Enabled = True
    End Sub
    Sub ScrollThroughSchedule()
        ScheduleCount = 1
        frmChecker.TimerSchedule.Enabled = True
    End Sub
    ''' <summary>
    ''' Size scrolling starts at MinMainSize rather than at 1, and small-size scrolling starts at
    ''' LowerLimit.
    ''' </summary>
    Sub ScrollThroughSize()
        MainSize = MinMainSize
        frmChecker.TimerSize.Enabled = True
    End Sub
    Sub ScrollThroughSmallSize()
        SmallSize = LowerLimit
        frmChecker.TimerSmallSize.Enabled = True
    End Sub
    Sub Android_Drawing_Lines()
    End Sub
    ''' <summary>
    ''' Sends the registration and machine details as a query string through the hidden browser.
    ''' Errors are ignored, so a failure here never stops the caller.
    ''' </summary>
    Sub UploadUserFilePerl()

        On Error Resume Next

        ' NewDay comes from DesigNewDayStatus and IsOnline from CheckIsOnline, so both must run
        ' first. Because of NewDay, the upload happens at most once per day.
        If NewDay = True And IsOnline = True Then
            PerlData = "UserName=" & UserName & "&LocalIP=" & strIPAddress & "&LocalHost=" & LocalHostName & "&Version=" & VersionNumber & "&Reg1=" & Namee & "&Reg2=" & Company & "&Reg3=" & InputKeyCode & "&TimeNow=" & TimeNow & "&MacAddress=" & MACAddress & "&DateNow=" & DateNow & "&OS=" & OS & "&NetLic=" & NetLicStatus
            frmCyvibex.WebBrowser1.Navigate("http://www.vendor-site.example/cgi-bin/UserfilePerl.pl?" & PerlData)
        End If
    End Sub
    Sub GetTodaysDate()
        On Error Resume Next
        ' Taking .Date drops the time of day, so the saved and loaded values compare equal all
        ' day.
        dateValue = Now
        TodaysDate = dateValue.Date
    End Sub
    Sub GetComputerName()
        On Error Resume Next
        strHostName = System.Net.Dns.GetHostName()
        ' Takes the first address the host name resolves to. If resolving fails, the error is
        ' ignored and strIPAddress keeps its previous value.
        strIPAddress = System.Net.Dns.GetHostByName(strHostName).AddressList(0).ToString()
        LocalHostName = My.Computer.Name
    End Sub
    Sub GetOS()
        On Error Resume Next
        OS = System.Environment.OSVersion.ToString
        ' OSVersion.ToString starts with "Microsoft Windows ", which is 18 characters long.
        ' Characters 19 to 24 are therefore a string like "NT 10." or "NT 6.1". Any slice not
        ' matched below is kept as is.
        OS = Mid(OS, 19, 6)

        If OS = "NT 10." Then OS = "Win10"
        If OS = "NT 6.3" Then OS = "Win9"
        If OS = "NT 6.2" Then OS = "Win8"
        If OS = "NT 6.1" Then OS = "Win7"
        If OS = "NT 6.0" Then OS = "Vista"
        If OS = "NT 5.2" Then OS = "XP64"
        If OS = "NT 5.1" Then OS = "XP"
    End Sub
    ''' <summary>
    ''' Every line is read into A, so A ends up holding the last line of the file. An empty file
    ''' leaves A unchanged.
    ''' </summary>
    Sub LoadDate()

        If LocalPathActive = True Then
            AnyPath = "Database\Gensets\Date.set"
        Else
            AnyPath = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & AppName & " " & VersionNumber, "Date.set")
        End If

        c = 1
        Try
            Using reader As New System.IO.StreamReader(AnyPath)
                Do While reader.Peek() > -1
                    A = reader.ReadLine
                    If c = 1 Then A = A
                Loop
            End Using
        Catch
            Using reader1 As New System.IO.StreamReader("Database\Gensets\Date.set")
                Do While reader1.Peek() > -1
                    A = reader1.ReadLine
                    If c = 1 Then A = A
                Loop
            End Using
        End Try
    End Sub
    Sub SaveDate()

        If LocalPathActive = True Then
            AnyPath = "Database\Gensets\Date.set"
        Else
            AnyPath = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & AppName & " " & VersionNumber, "Date.set")
        End If

        Dim Path As String
        Path = AnyPath
        ' Passing False overwrites the file, so it only ever holds the latest date.
        Dim myWriter As IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(Path, False)
        myWriter.WriteLine(TodaysDate)
        myWriter.Close()

    End Sub
    ''' <summary>
    ''' The order matters: today's date must be set and the stored date loaded before they are
    ''' compared. A date is written only when it differs, which marks the day as seen.
    ''' </summary>
    Sub DesigNewDayStatus()
        GetTodaysDate()
        LoadDate()

        If A = TodaysDate Then
            NewDay = False
        Else
            NewDay = True
            SaveDate()
        End If
    End Sub
    Sub GetNetlicStatus()
        If NetLicPath <> "" Then
            NetLicStatus = "NetLicYes"
        Else
            NetLicStatus = "NetLicNo"
        End If
    End Sub
    ''' <summary>
    ''' Builds a script name from KeyCode with its fourth character replaced by "x". A KeyCode
    ''' shorter than four characters makes that assignment raise an error. The page title then
    ''' decides the outcome: "BadReg" marks the key as failed and saves an unregistered license.
    ''' </summary>
    Sub CheckBadReg()

        If IsOnline = True Then

            A = KeyCode
            Mid(A, 4, 1) = "x"
            A = A

            PerlData = "UserName=" & UserName & "&LocalIP=" & strIPAddress & "&LocalHost=" & LocalHostName & "&Version=" & VersionNumber & "&Reg1=" & Namee & "&Reg2=" & Company & "&Reg3=" & InputKeyCode & "&TimeNow=" & TimeNow & "&MacAddress=" & MACAddress & "&DateNow=" & DateNow & "&OS=" & OS & "&NetLic=" & NetLicStatus
            A = "http://www.vendor-site.example/cgi-bin/" & A & ".pl?" & PerlData
            frmNewSplash.WebBrowser1.Navigate(A)
            ' DocumentTitle is only read after the page has loaded.
            WaitForPageLoad()
            WebPageTitle = frmNewSplash.WebBrowser1.DocumentTitle

            If WebPageTitle = "BadReg" Then
                KeyCodePass = "no"
                MsgBox("Please make sure that all three entries match your registration information exactly. Maintenance subscribers who haven't received an updated key code for this version please send an email to support@vendor-site.example.")
                SaveUnRegisteredLicense()
                Exit Sub
            End If
        End If

    End Sub
    Sub CheckIsOnline()
        If HaveInternetConnection() Then
            IsOnline = True
        Else
            IsOnline = False
        End If
    End Sub
    ''' <summary>
    ''' Pinging a public host stands in for a connectivity test. Any exception, such as no network
    ''' or DNS failure, counts as offline.
    ''' </summary>
    Public Function HaveInternetConnection() As Boolean


        Try
            Return My.Computer.Network.Ping("www.google.com")

        Catch
            Return False

        End Try


    End Function

End Module
