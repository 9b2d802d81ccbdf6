' Works out the highest allowed pressure for a carbon steel pipe from its class and design
' temperature, and shows it on frmCyvibex. Ptem1 loads the pipe standard database, clamps the
' selected size and checks that the size has an entry before it calls Ptem1_Headers. Ptem1_Headers
' runs PtemCalculate, which picks one of five temperature–pressure tables by ASMEClass and
' interpolates between its points. PtemCalculate and Ptem1_Headers share the module-level DesTemp,
' DesignPressure and TempString.
Partial Module Module1

    ''' <summary>
    ''' PtemCalculate fills this with the entered design pressure before it replaces DesignPressure
    ''' with the rated value; when Units is Metric, the value is divided by the bar-per-psi factor
    ''' first.
    ''' </summary>
    Public DesignPressureForCalc As Object
    ''' <summary>
    ''' Ptem1_Headers multiplies the computed rated pressure by this to get the displayed value; it
    ''' is not assigned in this module.
    ''' </summary>
    Public PressureConverter As Object

#Region "Subs Dims"
    ''' <summary>
    ''' Sets the tab names and the database selection, then fills the screen for the currently
    ''' selected pipe size.
    ''' </summary>
    Public Sub Ptem1()
        SubTab = "Ptem1a"
        SubSubTab = "Ptem1b"
        SubSubSubTab = "Ptem1c"
        SubSubSubSubTab = "Ptem1d"

        TabbCount = 1
        TabbQty = 1
        MinMainSize = 3

        DataBaseName1 = "PipeSTD"
        DataFolder1 = "Pipe"
        Sensor1 = 4
        LoadDataBase1()
        ' The selected size cannot be larger than LineQtyDbase1; when it is clamped, the new size
        ' is saved and Clicker runs.
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "ASME Class"
        frmCyvibex.Btn2.ToolTipText = "Design Temperature"
        DesigBtns()
        frmCyvibex.Btn1_3.Enabled = False
        frmCyvibex.Btn1_7.Enabled = False

        ' An empty or "N/A" entry in column Sensor1 (4) of the selected row means the size has no
        ' data, so an error is shown and neither the headers nor the form are shown.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClass()
            Exit Sub
        End If
        Ptem1_Headers()
        GotoForm()
    End Sub
    Public Sub Ptem1_Headers()
        frmCyvibex.Label1.Text = ASMEClass + " Carbon Steel " + Title
        ' PtemCalculate replaces DesignPressure with the rated pressure, so it must run before the
        ' pressure text is built below.
        PtemCalculate()
        WhiteBlock()
        ' TempString is reused here for display; PtemCalculate has already restored DesTemp from
        ' it, so overwriting it now is harmless.
        TempString = DesignPressure * PressureConverter
        FormatDim()
        frmCyvibex.Label2.Text = "Maximum Pressure = " & TempString & " " & PressureSign
        ' Imperial units replace the formatted text with a whole number, so 245.4 shows as "245".
        If Units = "Imperial" Then
            frmCyvibex.Label2.Text = "Maximum Pressure = " & Trim(Str(Math.Round(Val(TempString)))) & " " & PressureSign
        End If

        ' Column 5 of the current row gets the caption before ConfigureAxisText runs.
        ActiveDba(1, MainSize, 5) = "Maximum Pressure"
        ConfigureAxisText()

        frmCyvibex.Label7.Text = ActivitySpecLong
        ' Places Label7 in the bottom-right corner above the status strip, with an 8-pixel margin,
        ' at half the strip's width.
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

#End Region
    ''' <summary>
    ''' Each table fills indices 1 to 11 with temperatures from 0 to 1000 in steps of 100
    ''' (Fahrenheit, because PtemCalculate converts to Fahrenheit before the lookup) and pressures
    ''' that never rise as temperature rises.
    ''' </summary>
    Public Sub DesigTempPress1_150()
        Ptem_Temp(1) = 0
        Ptem_Press(1) = 285
        Ptem_Temp(2) = 100
        Ptem_Press(2) = 285
        Ptem_Temp(3) = 200
        Ptem_Press(3) = 260
        Ptem_Temp(4) = 300
        Ptem_Press(4) = 230
        Ptem_Temp(5) = 400
        Ptem_Press(5) = 200
        Ptem_Temp(6) = 500
        Ptem_Press(6) = 170
        Ptem_Temp(7) = 600
        Ptem_Press(7) = 140
        Ptem_Temp(8) = 700
        Ptem_Press(8) = 110
        Ptem_Temp(9) = 800
        Ptem_Press(9) = 80
        Ptem_Temp(10) = 900
        Ptem_Press(10) = 50
        Ptem_Temp(11) = 1000
        Ptem_Press(11) = 20
    End Sub
    Public Sub DesigTempPress1_300()
        Ptem_Temp(1) = 0
        Ptem_Press(1) = 740
        Ptem_Temp(2) = 100
        Ptem_Press(2) = 740
        Ptem_Temp(3) = 200
        Ptem_Press(3) = 680
        Ptem_Temp(4) = 300
        Ptem_Press(4) = 655
        Ptem_Temp(5) = 400
        Ptem_Press(5) = 635
        Ptem_Temp(6) = 500
        Ptem_Press(6) = 605
        Ptem_Temp(7) = 600
        Ptem_Press(7) = 570
        Ptem_Temp(8) = 700
        Ptem_Press(8) = 530
        Ptem_Temp(9) = 800
        Ptem_Press(9) = 410
        Ptem_Temp(10) = 900
        Ptem_Press(10) = 230
        Ptem_Temp(11) = 1000
        Ptem_Press(11) = 85
    End Sub
    Public Sub DesigTempPress1_600()
        Ptem_Temp(1) = 0
        Ptem_Press(1) = 1480
        Ptem_Temp(2) = 100
        Ptem_Press(2) = 1480
        Ptem_Temp(3) = 200
        Ptem_Press(3) = 1360
        Ptem_Temp(4) = 300
        Ptem_Press(4) = 1310
        Ptem_Temp(5) = 400
        Ptem_Press(5) = 1265
        Ptem_Temp(6) = 500
        Ptem_Press(6) = 1205
        Ptem_Temp(7) = 600
        Ptem_Press(7) = 1135
        Ptem_Temp(8) = 700
        Ptem_Press(8) = 1060
        Ptem_Temp(9) = 800
        Ptem_Press(9) = 825
        Ptem_Temp(10) = 900
        Ptem_Press(10) = 460
        Ptem_Temp(11) = 1000
        Ptem_Press(11) = 170
    End Sub
    Public Sub DesigTempPress1_900()
        Ptem_Temp(1) = 0
        Ptem_Press(1) = 2220
        Ptem_Temp(2) = 100
        Ptem_Press(2) = 2220
        Ptem_Temp(3) = 200
        Ptem_Press(3) = 2035
        Ptem_Temp(4) = 300
        Ptem_Press(4) = 1965
        Ptem_Temp(5) = 400
        Ptem_Press(5) = 1900
        Ptem_Temp(6) = 500
        Ptem_Press(6) = 1810
        Ptem_Temp(7) = 600
        Ptem_Press(7) = 1705
        Ptem_Temp(8) = 700
        Ptem_Press(8) = 1590
        Ptem_Temp(9) = 800
        Ptem_Press(9) = 1235
        Ptem_Temp(10) = 900
        Ptem_Press(10) = 690
        Ptem_Temp(11) = 1000
        Ptem_Press(11) = 255
    End Sub
    Public Sub DesigTempPress1_1500()
        Ptem_Temp(1) = 0
        Ptem_Press(1) = 3705
        Ptem_Temp(2) = 100
        Ptem_Press(2) = 3705
        Ptem_Temp(3) = 200
        Ptem_Press(3) = 3395
        Ptem_Temp(4) = 300
        Ptem_Press(4) = 3270
        Ptem_Temp(5) = 400
        Ptem_Press(5) = 3170
        Ptem_Temp(6) = 500
        Ptem_Press(6) = 3015
        Ptem_Temp(7) = 600
        Ptem_Press(7) = 2840
        Ptem_Temp(8) = 700
        Ptem_Press(8) = 2655
        Ptem_Temp(9) = 800
        Ptem_Press(9) = 2055
        Ptem_Temp(10) = 900
        Ptem_Press(10) = 1150
        Ptem_Temp(11) = 1000
        Ptem_Press(11) = 430
    End Sub


    ''' <summary>
    ''' Converts the design temperature to Fahrenheit, loads the table for ASMEClass and
    ''' interpolates a pressure into DesignPressure; if no class matches, DesignPressure is left
    ''' unchanged.
    ''' </summary>
    Public Sub PtemCalculate()
        Dim x As Integer
        ' The original temperature is kept so that the Celsius conversion below does not leak out
        ' to callers.
        TempString = DesTemp
        If TempSign = "C" Then
            ' For example, 120 °C becomes 120 × 1.8 + 32 = 248 °F.
            DesTemp = DesTemp * 1.8 + 32
        Else
            DesTemp = DesTemp
        End If
        If Units = "Metric" Then
            DesignPressureForCalc = DesignPressure / 0.0689475728
        Else
            DesignPressureForCalc = DesignPressure
        End If

        If ASMEClass = "150#" Then
            DesigTempPress1_150()
            ' This is the first table pressure, which stays in place if no segment matches.
            DesignPressure = Ptem_Press(1)
            For x = 11 To 1 Step -1
                ' Scans from the hottest segment downward and stops at the first lower point below
                ' DesTemp; a temperature equal to a table point lands on the upper end of the
                ' segment below it, so 200 gives exactly 260 for 150#.
                If DesTemp > Ptem_Temp(x - 1) Then
                    ' A is the fraction of the way along the segment: for 150# at 250 °F, the
                    ' segment is 200–300, so A = 0.5 and DesignPressure = 260 − 30 × 0.5 = 245.
                    ' Above 1000, A exceeds 1 and the 900–1000 segment is extended.
                    A = (DesTemp - Ptem_Temp(x - 1)) / (Ptem_Temp(x) - Ptem_Temp(x - 1))
                    DesignPressure = Ptem_Press(x - 1) - ((Ptem_Press(x - 1) - Ptem_Press(x)) * A)
                    Exit For
                End If
            Next
        End If
        If ASMEClass = "300#" Then
            DesigTempPress1_300()
            DesignPressure = Ptem_Press(1)
            For x = 11 To 1 Step -1
                If DesTemp > Ptem_Temp(x - 1) Then
                    A = (DesTemp - Ptem_Temp(x - 1)) / (Ptem_Temp(x) - Ptem_Temp(x - 1))
                    DesignPressure = Ptem_Press(x - 1) - ((Ptem_Press(x - 1) - Ptem_Press(x)) * A)
                    Exit For
                End If
            Next
        End If
        If ASMEClass = "600#" Then
            DesigTempPress1_600()
            DesignPressure = Ptem_Press(1)
            For x = 11 To 1 Step -1
                If DesTemp > Ptem_Temp(x - 1) Then
                    A = (DesTemp - Ptem_Temp(x - 1)) / (Ptem_Temp(x) - Ptem_Temp(x - 1))
                    DesignPressure = Ptem_Press(x - 1) - ((Ptem_Press(x - 1) - Ptem_Press(x)) * A)
                    Exit For
                End If
            Next
        End If
        If ASMEClass = "900#" Then
            DesigTempPress1_900()
            DesignPressure = Ptem_Press(1)
            For x = 11 To 1 Step -1
                If DesTemp > Ptem_Temp(x - 1) Then
                    A = (DesTemp - Ptem_Temp(x - 1)) / (Ptem_Temp(x) - Ptem_Temp(x - 1))
                    DesignPressure = Ptem_Press(x - 1) - ((Ptem_Press(x - 1) - Ptem_Press(x)) * A)
                    Exit For
                End If
            Next
        End If
        If ASMEClass = "1500#" Then
            DesigTempPress1_1500()
            DesignPressure = Ptem_Press(1)
            For x = 11 To 1 Step -1
                If DesTemp > Ptem_Temp(x - 1) Then
                    A = (DesTemp - Ptem_Temp(x - 1)) / (Ptem_Temp(x) - Ptem_Temp(x - 1))
                    DesignPressure = Ptem_Press(x - 1) - ((Ptem_Press(x - 1) - Ptem_Press(x)) * A)
                    Exit For
                End If
            Next
        End If
        ' Puts back the temperature as entered, so DesTemp stays in the user's unit.
        DesTemp = TempString
    End Sub

End Module
