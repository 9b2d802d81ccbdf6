' Prepares the pipe size ready reckoner screen and the axis labels that go with it. Psiz1 sets the
' shared tab and database globals, loads the pipe database and keeps MainSize within its row
' count. It then configures the buttons, checks that the selected row has data and exits early if
' it does not. Psiz1_Headers turns the results of PsizCalculate into label text and into cells 10
' and 11 of the ActiveDba row for MainSize. ConfigureAxisText writes pressure and temperature axis
' labels into that same row. Whichever of these two writes cells 10 and 11 last decides what they
' hold.
Partial Module Module1


#Region "Psiz"

    Sub Psiz1()
        SubTab = "Pwal1a"
        TabbCount = 1               'used in clear btn
        TabbQty = 1                  'Not used : number of tabs to download
        MinMainSize = 3            'Same as minimum mainsize row

        ' These three values are assigned before LoadDataBase1 runs. Sensor1 is also the column
        ' that the row check further down reads.
        DataBaseName1 = "PipeSTD"
        DataFolder1 = "Pipe"
        Sensor1 = 4

        ' LineQtyDbase1 is used right after this call and is compared with MainSize, so the load
        ' must come first.
        LoadDataBase1()

        ' This keeps the stored selection inside the loaded table. For example, a saved MainSize
        ' of 40 against a 30-row database becomes 30. The clamped value is saved and Clicker is
        ' called, and both happen only when clamping occurs.
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Fluid"
        frmCyvibex.Btn2.ToolTipText = "Material"
        frmCyvibex.Btn3.ToolTipText = "Flow Rate"

        ' The buttons are set up before the data check, so they are configured even when the check
        ' below exits early.
        DesigBtns()

        ' If the Sensor1 column of the selected row is empty or holds "N/A", an error message is
        ' shown. The sub then returns before the headers are built and before GotoForm, so the
        ' form is not reached through this path.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeSchedule()
            Exit Sub
        End If

        ' The headers are filled before GotoForm, so the row cells and labels are already set when
        ' the form is shown.
        Psiz1_Headers()
        GotoForm()

    End Sub
    ''' <summary>
    ''' Writes the title, the velocity line and the minimum inside diameter, and places Label7 in
    ''' the lower right corner. It reads MainSize as the row index, so MainSize must already be
    ''' valid, as Psiz1 ensures.
    ''' </summary>
    Sub Psiz1_Headers()
        frmCyvibex.Label1.Text = "Pipe Size Ready Reckoner"

        ' PsizVelocity and PsizDia are read only after this call, so it has to run first.
        PsizCalculate()
        ' TempString is shared. It is set here, FormatDim is then called, and the label reads
        ' TempString afterwards, so these three steps must stay in this order.
        TempString = PsizVelocity * VelocityConverter
        FormatDim()
        frmCyvibex.Label2.Text = "Optimum Velocity " & TempString & " " & ViscositySign

        ' TempString is reused for the diameter, scaled by InvDimFactor. It goes through the same
        ' set, format, read sequence as the velocity value.
        TempString = PsizDia * InvDimFactor
        FormatDim()
        ' This overwrites cells 10 and 11 of the MainSize row. ConfigureAxisText also writes those
        ' two cells as pressure labels, so the later call wins.
        ActiveDba(1, MainSize, 10) = TempString & Inchsign
        ActiveDba(1, MainSize, 11) = "Minimum Inside Diameter"

        ' Label7 shows ActivitySpecLong and is then sized and placed relative to StatusStrip1.
        frmCyvibex.Label7.Text = ActivitySpecLong
        ' The bottom of Label7 sits 8 pixels above the top of the status strip.
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        ' This right-aligns Label7 with an 8 pixel margin. For a strip with Left 0 and Width 800,
        ' the label is 400 wide and Left becomes 0 + 800 − 400 − 8 = 392.
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub
#End Region

#Region "Axis"
    ''' <summary>
    ''' Fills axis label text into the MainSize row of ActiveDba, using ASMEClass and Units to pick
    ''' one of eight fixed sets. These are separate If blocks rather than ElseIf, but each tests a
    ''' different pair of class and unit strings, so at most one block runs. For any other class or
    ''' unit value nothing is written, and the cells keep their earlier text.
    ''' </summary>
    Sub ConfigureAxisText()

        ' Imperial branches write four pressure labels into cells 10 to 13. Each label is a step
        ' times 1 to 4, and the step here is 100, giving 100, 200, 300 and 400.
        If ASMEClass = "150#" And Units = "Imperial" Then
            ActiveDba(1, MainSize, 10) = "100 " + PressureSign
            ActiveDba(1, MainSize, 11) = "200 " + PressureSign
            ActiveDba(1, MainSize, 12) = "300 " + PressureSign
            ActiveDba(1, MainSize, 13) = "400 " + PressureSign

            ' The temperature labels are the same in every branch: cell 20 holds a bare "0", and
            ' cells 21 to 30 hold 100 to 1000 in steps of 100. Each is followed by Chr(176), the
            ' degree sign, and TempSign.
            ActiveDba(1, MainSize, 20) = "0"
            ActiveDba(1, MainSize, 21) = "100" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 22) = "200" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 23) = "300" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 24) = "400" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 25) = "500" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 26) = "600" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 27) = "700" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 28) = "800" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 29) = "900" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 30) = "1000" + Chr(176) + TempSign
        End If

        ' Metric branches write six pressure labels into cells 10 to 15. Cells 14 and 15 are not
        ' touched by imperial branches, so after a switch to imperial they still hold the metric
        ' text. The step here is 5, giving 5 to 30.
        If ASMEClass = "150#" And Units = "Metric" Then
            ActiveDba(1, MainSize, 10) = "5 " + PressureSign
            ActiveDba(1, MainSize, 11) = "10 " + PressureSign
            ActiveDba(1, MainSize, 12) = "15 " + PressureSign
            ActiveDba(1, MainSize, 13) = "20 " + PressureSign
            ActiveDba(1, MainSize, 14) = "25 " + PressureSign
            ActiveDba(1, MainSize, 15) = "30 " + PressureSign

            ActiveDba(1, MainSize, 20) = "0"
            ActiveDba(1, MainSize, 21) = "100" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 22) = "200" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 23) = "300" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 24) = "400" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 25) = "500" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 26) = "600" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 27) = "700" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 28) = "800" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 29) = "900" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 30) = "1000" + Chr(176) + TempSign
        End If

        ' The imperial step is 300, giving 300, 600, 900 and 1200.
        If ASMEClass = "300#" And Units = "Imperial" Then
            ActiveDba(1, MainSize, 10) = "300 " + PressureSign
            ActiveDba(1, MainSize, 11) = "600 " + PressureSign
            ActiveDba(1, MainSize, 12) = "900 " + PressureSign
            ActiveDba(1, MainSize, 13) = "1200 " + PressureSign

            ActiveDba(1, MainSize, 20) = "0"
            ActiveDba(1, MainSize, 21) = "100" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 22) = "200" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 23) = "300" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 24) = "400" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 25) = "500" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 26) = "600" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 27) = "700" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 28) = "800" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 29) = "900" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 30) = "1000" + Chr(176) + TempSign
        End If

        ' The metric step is 20, giving 20 to 120 across six cells.
        If ASMEClass = "300#" And Units = "Metric" Then
            ActiveDba(1, MainSize, 10) = "20 " + PressureSign
            ActiveDba(1, MainSize, 11) = "40 " + PressureSign
            ActiveDba(1, MainSize, 12) = "60 " + PressureSign
            ActiveDba(1, MainSize, 13) = "80 " + PressureSign
            ActiveDba(1, MainSize, 14) = "100 " + PressureSign
            ActiveDba(1, MainSize, 15) = "120 " + PressureSign

            ActiveDba(1, MainSize, 20) = "0"
            ActiveDba(1, MainSize, 21) = "100" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 22) = "200" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 23) = "300" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 24) = "400" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 25) = "500" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 26) = "600" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 27) = "700" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 28) = "800" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 29) = "900" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 30) = "1000" + Chr(176) + TempSign
        End If

        ' The imperial step is 500, so cell 13 ends at 4 × 500 = 2000.
        If ASMEClass = "600#" And Units = "Imperial" Then
            ActiveDba(1, MainSize, 10) = "500 " + PressureSign
            ActiveDba(1, MainSize, 11) = "1000 " + PressureSign
            ActiveDba(1, MainSize, 12) = "1500 " + PressureSign
            ActiveDba(1, MainSize, 13) = "2000 " + PressureSign

            ActiveDba(1, MainSize, 20) = "0"
            ActiveDba(1, MainSize, 21) = "100" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 22) = "200" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 23) = "300" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 24) = "400" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 25) = "500" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 26) = "600" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 27) = "700" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 28) = "800" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 29) = "900" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 30) = "1000" + Chr(176) + TempSign
        End If

        ' The metric step is 40, so cell 15 ends at 6 × 40 = 240.
        If ASMEClass = "600#" And Units = "Metric" Then
            ActiveDba(1, MainSize, 10) = "40 " + PressureSign
            ActiveDba(1, MainSize, 11) = "80 " + PressureSign
            ActiveDba(1, MainSize, 12) = "120 " + PressureSign
            ActiveDba(1, MainSize, 13) = "160 " + PressureSign
            ActiveDba(1, MainSize, 14) = "200 " + PressureSign
            ActiveDba(1, MainSize, 15) = "240 " + PressureSign

            ActiveDba(1, MainSize, 20) = "0"
            ActiveDba(1, MainSize, 21) = "100" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 22) = "200" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 23) = "300" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 24) = "400" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 25) = "500" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 26) = "600" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 27) = "700" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 28) = "800" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 29) = "900" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 30) = "1000" + Chr(176) + TempSign
        End If

        ' The imperial step is 750, giving 750, 1500, 2250 and 3000.
        If ASMEClass = "900#" And Units = "Imperial" Then
            ActiveDba(1, MainSize, 10) = "750 " + PressureSign
            ActiveDba(1, MainSize, 11) = "1500 " + PressureSign
            ActiveDba(1, MainSize, 12) = "2250 " + PressureSign
            ActiveDba(1, MainSize, 13) = "3000 " + PressureSign

            ActiveDba(1, MainSize, 20) = "0"
            ActiveDba(1, MainSize, 21) = "100" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 22) = "200" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 23) = "300" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 24) = "400" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 25) = "500" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 26) = "600" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 27) = "700" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 28) = "800" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 29) = "900" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 30) = "1000" + Chr(176) + TempSign
        End If

        ' The metric step is 50, giving 50 to 300.
        If ASMEClass = "900#" And Units = "Metric" Then
            ActiveDba(1, MainSize, 10) = "50 " + PressureSign
            ActiveDba(1, MainSize, 11) = "100 " + PressureSign
            ActiveDba(1, MainSize, 12) = "150 " + PressureSign
            ActiveDba(1, MainSize, 13) = "200 " + PressureSign
            ActiveDba(1, MainSize, 14) = "250 " + PressureSign
            ActiveDba(1, MainSize, 15) = "300 " + PressureSign

            ActiveDba(1, MainSize, 20) = "0"
            ActiveDba(1, MainSize, 21) = "100" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 22) = "200" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 23) = "300" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 24) = "400" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 25) = "500" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 26) = "600" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 27) = "700" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 28) = "800" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 29) = "900" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 30) = "1000" + Chr(176) + TempSign
        End If

        ' The imperial step is 1500, so the top label in cell 13 is 6000.
        If ASMEClass = "1500#" And Units = "Imperial" Then
            ActiveDba(1, MainSize, 10) = "1500 " + PressureSign
            ActiveDba(1, MainSize, 11) = "3000 " + PressureSign
            ActiveDba(1, MainSize, 12) = "4500 " + PressureSign
            ActiveDba(1, MainSize, 13) = "6000 " + PressureSign

            ActiveDba(1, MainSize, 20) = "0"
            ActiveDba(1, MainSize, 21) = "100" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 22) = "200" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 23) = "300" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 24) = "400" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 25) = "500" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 26) = "600" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 27) = "700" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 28) = "800" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 29) = "900" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 30) = "1000" + Chr(176) + TempSign
        End If

        ' The metric step is 100, so cells 10 to 15 run from 100 to 600.
        If ASMEClass = "1500#" And Units = "Metric" Then
            ActiveDba(1, MainSize, 10) = "100 " + PressureSign
            ActiveDba(1, MainSize, 11) = "200 " + PressureSign
            ActiveDba(1, MainSize, 12) = "300 " + PressureSign
            ActiveDba(1, MainSize, 13) = "400 " + PressureSign
            ActiveDba(1, MainSize, 14) = "500 " + PressureSign
            ActiveDba(1, MainSize, 15) = "600 " + PressureSign

            ActiveDba(1, MainSize, 20) = "0"
            ActiveDba(1, MainSize, 21) = "100" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 22) = "200" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 23) = "300" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 24) = "400" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 25) = "500" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 26) = "600" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 27) = "700" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 28) = "800" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 29) = "900" + Chr(176) + TempSign
            ActiveDba(1, MainSize, 30) = "1000" + Chr(176) + TempSign
        End If

    End Sub
#End Region

End Module
