' Builds the header text and result row for three pipe-spacing layouts, and sets up the six option
' buttons on frmCyvibex according to each button's tooltip text. Each header routine sets Label1
' and Label2, writes captions into fixed columns of the ActiveDba row for MainSize, and then runs
' the matching spacing calculation. It stores the calculation's Ans3 in the next free column and
' docks Label7 at the bottom right above the status strip. Each DesigBtn routine clears its
' button, then sets its back colour and options for whichever tooltip matches, and paints it last.
' All routines share module-level state such as ActiveDba, MainSize, SmallSize, ListCol, Units and
' the selected insulation and class values.
Option Explicit On
Partial Module Module1


    ''' <summary>
    ''' Layout for two insulated pipes: captions go in columns 20 to 25 of the MainSize row and the
    ''' spacing result in column 26. Label2 shows the insulation gap as 25 for Metric and as 1 inch
    ''' for any other Units value.
    ''' </summary>
    Public Sub Gpas2_Headers()
        frmCyvibex.Label1.Text = "Pipe Spacing for : " & ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " / " & ActiveDba(1, SmallSize, ListCol) & ListUnitsSign & " Pipes with Insulation"
        If Units = "Metric" Then
            frmCyvibex.Label2.Text = "Space between Insulation = 25"
        Else
            frmCyvibex.Label2.Text = "Space between Insulation = 1" & Inchsign
        End If
        ' Captions are written before the calculation runs, and the result always goes in the
        ' column just after the last caption.
        ActiveDba(1, MainSize, 20) = "Pipe 1"
        ActiveDba(1, MainSize, 21) = "Pipe 2"
        ' The size caption joins the listed size, the unit sign and "NB"; for example "100" with
        ' sign "mm" gives "100mmNB".
        ActiveDba(1, MainSize, 22) = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & "NB"
        ActiveDba(1, MainSize, 23) = ActiveDba(1, SmallSize, ListCol) & ListUnitsSign & "NB"

        'add text for insulation thickness
        ActiveDba(1, MainSize, 24) = "Insulation Thickness " & InsThkMenuItem(InsThkIndex) & Inchsign
        ActiveDba(1, MainSize, 25) = "Insulation Thickness " & InsThkMenuItem(InsThk2Index) & Inchsign


        ' Gpas2_CalcSpacing leaves its answer in the shared Ans3, so it must run before Ans3 is
        ' copied on the next line, or the row would get the value from an earlier calculation.
        Call Gpas2_CalcSpacing()
        ActiveDba(1, MainSize, 26) = Ans3

        frmCyvibex.Label7.Text = ActivitySpecLong
        ' Label7 sits 8 pixels above the status strip, takes half the strip's width and ends 8
        ' pixels inside its right edge. For a strip at Left 0 with width 800, Width is 400 and
        ' Left is 0 + 800 - 400 - 8 = 392. CInt rounds halves to even, so width 801 gives 400.
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = CInt(frmCyvibex.StatusStrip1.Width / 2)
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    ''' <summary>
    ''' Layout for two flanged pipes without insulation: the ASME classes take columns 22 and 23,
    ''' the sizes move to 24 and 25, and the result stays in column 26.
    ''' </summary>
    Public Sub Gpas3_Headers()
        frmCyvibex.Label1.Text = "Pipe Spacing for : " & ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " / " & ActiveDba(1, SmallSize, ListCol) & ListUnitsSign & " Pipes"
        If Units = "Metric" Then
            frmCyvibex.Label2.Text = "Minimum space between pipe and flange = 25"
        Else
            frmCyvibex.Label2.Text = "Minimum space between pipe and flange = 1" & Inchsign
        End If
        ActiveDba(1, MainSize, 20) = "Pipe 1"
        ActiveDba(1, MainSize, 21) = "Pipe 2"
        ActiveDba(1, MainSize, 22) = ASMEClass
        ActiveDba(1, MainSize, 23) = ASMEClass2
        'change  22-23 for classes
        ActiveDba(1, MainSize, 24) = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & "NB"
        ActiveDba(1, MainSize, 25) = ActiveDba(1, SmallSize, ListCol) & ListUnitsSign & "NB"
        Call Gpas3_CalcSpacing()
        ActiveDba(1, MainSize, 26) = Ans3

        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = CInt(frmCyvibex.StatusStrip1.Width / 2)
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    ''' <summary>
    ''' Layout for flanged, insulated pipes with six caption columns, 22 to 27, so the result lands
    ''' in column 28, two columns later than the other two layouts. Code that reads the result must
    ''' use the index for the active layout.
    ''' </summary>
    Public Sub Gpas4_Headers()
        frmCyvibex.Label1.Text = "Pipe Spacing for : " & ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " / " & ActiveDba(1, SmallSize, ListCol) & ListUnitsSign & " Flanged pipes with Insulation"
        If Units = "Metric" Then
            frmCyvibex.Label2.Text = "Minimum space between pipe and insulation = 25"
        Else
            frmCyvibex.Label2.Text = "Minimum space between pipe and insulation = 1" & Inchsign
        End If

        ' Pipe labels stay in columns 20 and 21 for every layout, so only the later columns change
        ' meaning.
        ActiveDba(1, MainSize, 20) = "Pipe 1"
        ActiveDba(1, MainSize, 21) = "Pipe 2"
        ActiveDba(1, MainSize, 22) = ASMEClass
        ActiveDba(1, MainSize, 23) = ASMEClass2
        ActiveDba(1, MainSize, 24) = "Insulation Thickness " & InsThkMenuItem(InsThkIndex) & Inchsign
        ActiveDba(1, MainSize, 25) = "Insulation Thickness " & InsThkMenuItem(InsThk2Index) & Inchsign
        ActiveDba(1, MainSize, 26) = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & "NB"
        ActiveDba(1, MainSize, 27) = ActiveDba(1, SmallSize, ListCol) & ListUnitsSign & "NB"
        Call Gpas4_CalcSpacing()
        ActiveDba(1, MainSize, 28) = Ans3

        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = CInt(frmCyvibex.StatusStrip1.Width / 2)
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    ''' <summary>
    ''' Each test is a separate If rather than ElseIf, so every test runs. The tooltip can equal
    ''' only one of these distinct strings, so at most one branch acts. "Size" and "Pipe 1 Size" get
    ''' the same setup. The API Size and Fluid branches set no back colour here.
    ''' </summary>
    Public Sub DesigBtn1()
        Call ClearBtn1()

        If frmCyvibex.Btn1.ToolTipText = "Nominal Bore" Then
            ' ColorTranslator.FromHtml parses SizeColor as an HTML colour string, such as a
            ' "#RRGGBB" value or a colour name, and throws if the string cannot be parsed.
            frmCyvibex.Btn1.BackColor = System.Drawing.ColorTranslator.FromHtml(SizeColor)
            Call DesigBtn1ForNominalBore()
        End If

        If frmCyvibex.Btn1.ToolTipText = "API Size" Then
            Call DesigBtn1ForAPISize()
        End If

        If frmCyvibex.Btn1.ToolTipText = "Fluid" Then
            Call DesigBtn1ForFluid()
        End If

        If frmCyvibex.Btn1.ToolTipText = "Size" Then
            frmCyvibex.Btn1.BackColor = System.Drawing.ColorTranslator.FromHtml(SizeColor)
            Call DesigBtn1ValuesForMainSize()
        End If

        If frmCyvibex.Btn1.ToolTipText = "Pipe 1 Size" Then
            frmCyvibex.Btn1.BackColor = System.Drawing.ColorTranslator.FromHtml(SizeColor)
            Call DesigBtn1ValuesForMainSize()
        End If


        If frmCyvibex.Btn1.ToolTipText = "ASME Class" Then
            frmCyvibex.Btn1.BackColor = System.Drawing.ColorTranslator.FromHtml(ClassColor)
            Call DesigBtn1ForASMEClass()
        End If

        ' Painting comes after the text, width and colour have been set, so it draws the button in
        ' its final state.
        Call PaintBtn1()

    End Sub

    ''' <summary>
    ''' Btn2 can carry many kinds of options, and the tooltip picks which setup routine fills its
    ''' sub-options and caption. A tooltip that matches none of the strings leaves the button as
    ''' ClearBtn2 left it before painting.
    ''' </summary>
    Public Sub DesigBtn2()
        Call ClearBtn2()

        If frmCyvibex.Btn2.ToolTipText = "Branch Size" Then
            frmCyvibex.Btn2.BackColor = System.Drawing.ColorTranslator.FromHtml(SmallSizeColor)
            Call DesigBtn2ForBranchSize()
        End If

        If frmCyvibex.Btn2.ToolTipText = "Valve Class" Then
            frmCyvibex.Btn2.BackColor = System.Drawing.ColorTranslator.FromHtml(ValveClassColor)
            Call DesigBtn2ForValveClass()
        End If

        If frmCyvibex.Btn2.ToolTipText = "BS Table" Then
            Call DesigBtn2ForBSTable()
        End If

        If frmCyvibex.Btn2.ToolTipText = "PN" Then
            frmCyvibex.Btn2.BackColor = System.Drawing.ColorTranslator.FromHtml(ClassColor)
            Call DesigBtn2ForPN()
        End If

        If frmCyvibex.Btn2.ToolTipText = "API Rating" Then
            frmCyvibex.Btn2.BackColor = System.Drawing.ColorTranslator.FromHtml(ClassColor)
            Call DesigBtn2ForAPIRating()
        End If

        If frmCyvibex.Btn2.ToolTipText = "Rating" Then
            frmCyvibex.Btn2.BackColor = System.Drawing.ColorTranslator.FromHtml(RatingColor)
            Call DesigBtn2ForRating()
        End If

        If frmCyvibex.Btn2.ToolTipText = "Wall Thickness" Then
            Call DesigBtn2ForWallThickness()
        End If

        If frmCyvibex.Btn2.ToolTipText = "Design Temperature" Then
            Call DesigBtn2ForDesignTemperature()
        End If

        If frmCyvibex.Btn2.ToolTipText = "Material" Then
            Call DesigBtn2ForMaterial()
        End If

        If frmCyvibex.Btn2.ToolTipText = "Schedule" Then
            frmCyvibex.Btn2.BackColor = System.Drawing.ColorTranslator.FromHtml(ScheduleColor)
            Call DesigBtn2ForSchedule()
        End If


        ' Both class labels share one setup, so Btn2 behaves the same whether or not the screen
        ' calls it Pipe 1's class.
        If frmCyvibex.Btn2.ToolTipText = "ASME Class" Or frmCyvibex.Btn2.ToolTipText = "Pipe 1 ASME Class" Then
            frmCyvibex.Btn2.BackColor = System.Drawing.ColorTranslator.FromHtml(ClassColor)
            Call DesigBtn2ForASMEClass()
        End If

        If frmCyvibex.Btn2.ToolTipText = "Small Size" Then
            frmCyvibex.Btn2.BackColor = System.Drawing.ColorTranslator.FromHtml(SmallSizeColor)
            Call DesigBtn2ForSmallSize()
        End If

        ' Uses the same setup as "Small Size" but colours the button with SizeColor, not
        ' SmallSizeColor, so the second pipe looks like a main size.
        If frmCyvibex.Btn2.ToolTipText = "Pipe 2 Size" Then
            frmCyvibex.Btn2.BackColor = System.Drawing.ColorTranslator.FromHtml(SizeColor)
            Call DesigBtn2ForSmallSize()
        End If

        If frmCyvibex.Btn2.ToolTipText = "Pipe 1 Insulation Thickness" Then
            Call DesigBtn2ForInsulation()
        End If

        Call PaintBtn2()
    End Sub

    ''' <summary>
    ''' Same clear, match, paint sequence for Btn3. "Pipe 2 Size" here calls
    ''' DesigBtn3ValuesForSmallSize, a routine specific to Btn3.
    ''' </summary>
    Public Sub DesigBtn3()
        Call ClearBtn3()

        If frmCyvibex.Btn3.ToolTipText = "Flow Rate" Then
            Call DesigBtn3ForFlowRate()
        End If

        If frmCyvibex.Btn3.ToolTipText = "Ambient Temperature" Then
            Call DesigBtn3ForAmbientTemperature()
        End If

        If frmCyvibex.Btn3.ToolTipText = "Design Pressure" Then
            Call DesigBtn3ForPressure()
        End If

        If frmCyvibex.Btn3.ToolTipText = "Material" Then
            Call DesigBtn3ForMaterial()
        End If

        If frmCyvibex.Btn3.ToolTipText = "ASME Class" Then
            frmCyvibex.Btn3.BackColor = System.Drawing.ColorTranslator.FromHtml(ClassColor)
            Call DesigBtn3ForASMEClass()
        End If

        If frmCyvibex.Btn3.ToolTipText = "Face Type" Then
            frmCyvibex.Btn3.BackColor = System.Drawing.ColorTranslator.FromHtml(FaceColor)
            Call DesigBtn3ForFace()
        End If

        If frmCyvibex.Btn3.ToolTipText = "Schedule" Then
            frmCyvibex.Btn3.BackColor = System.Drawing.ColorTranslator.FromHtml(ScheduleColor)
            Call DesigBtn3ForSchedule()
        End If

        If frmCyvibex.Btn3.ToolTipText = "Rating" Then
            frmCyvibex.Btn3.BackColor = System.Drawing.ColorTranslator.FromHtml(RatingColor)
            Call DesigBtn3ForRating()
        End If

        If frmCyvibex.Btn3.ToolTipText = "Pipe 1 Insulation Thickness" Then
            Call DesigBtn3ForInsulation()
        End If

        If frmCyvibex.Btn3.ToolTipText = "Pipe 2 Size" Then
            frmCyvibex.Btn3.BackColor = System.Drawing.ColorTranslator.FromHtml(SizeColor)
            Call DesigBtn3ValuesForSmallSize()
        End If

        Call PaintBtn3()
    End Sub

    ''' <summary>
    ''' Btn4 handles the second pipe's size, insulation and ASME class as well as temperatures, face
    ''' type, schedule and the full or empty choice. The class branch calls DesigBtn4ForASMEClass2.
    ''' </summary>
    Public Sub DesigBtn4()
        Call ClearBtn4()

        If frmCyvibex.Btn4.ToolTipText = "Design Temperature" Then
            Call DesigBtn4ForDesignTemperature()
        End If

        If frmCyvibex.Btn4.ToolTipText = "Ambient Temperature" Then
            Call DesigBtn4ForAmbientTemperature()
        End If

        If frmCyvibex.Btn4.ToolTipText = "Full or Empty" Then
            Call DesigBtn4ForFullorEmpty()
        End If

        If frmCyvibex.Btn4.ToolTipText = "Face Type" Then
            frmCyvibex.Btn4.BackColor = System.Drawing.ColorTranslator.FromHtml(FaceColor)
            Call DesigBtn4ForFace()
        End If

        If frmCyvibex.Btn4.ToolTipText = "Schedule" Then
            frmCyvibex.Btn4.BackColor = System.Drawing.ColorTranslator.FromHtml(ScheduleColor)
            Call DesigBtn4ForSchedule()
        End If

        If frmCyvibex.Btn4.ToolTipText = "Pipe 2 Size" Then
            frmCyvibex.Btn4.BackColor = System.Drawing.ColorTranslator.FromHtml(SizeColor)
            Call DesigBtn4ValuesForSmallSize()
        End If

        If frmCyvibex.Btn4.ToolTipText = "Pipe 2 Insulation Thickness" Then
            Call DesigBtn4ForInsulation()
        End If

        If frmCyvibex.Btn4.ToolTipText = "Pipe 2 ASME Class" Then
            frmCyvibex.Btn4.BackColor = System.Drawing.ColorTranslator.FromHtml(ClassColor)
            Call DesigBtn4ForASMEClass2()
        End If

        Call PaintBtn4()
    End Sub

    ''' <summary>
    ''' On Btn5, both anchor-distance tooltips share DesigBtn5ForLength, so the two labels only
    ''' change the wording shown.
    ''' </summary>
    Public Sub DesigBtn5()
        Call ClearBtn5()

        If frmCyvibex.Btn5.ToolTipText = "Corrosion Allowance" Then
            Call DesigBtn5ForCorrosion()
        End If

        If frmCyvibex.Btn5.ToolTipText = "Design Temperature" Then
            Call DesigBtn5ForDesTemp()
        End If

        If frmCyvibex.Btn5.ToolTipText = "Pipe 2 ASME Class" Then
            frmCyvibex.Btn5.BackColor = System.Drawing.ColorTranslator.FromHtml(ClassColor)
            Call DesigBtn5ForASMEClass2()
        End If

        If frmCyvibex.Btn5.ToolTipText = "Insulation Thickness" Then
            Call DesigBtn5ForInsulation()
        End If

        If frmCyvibex.Btn5.ToolTipText = "Distance To Anchor" Or frmCyvibex.Btn5.ToolTipText = "Distance Between Anchors" Then
            Call DesigBtn5ForLength()
        End If

        Call PaintBtn5()
    End Sub

    ''' <summary>
    ''' Btn6 follows the same pattern, and its two anchor-distance labels share DesigBtn6ForLength.
    ''' </summary>
    Public Sub DesigBtn6()
        Call ClearBtn6()

        If frmCyvibex.Btn6.ToolTipText = "Mill Tolerance" Then
            Call DesigBtn6ForMillTolerance()
        End If

        If frmCyvibex.Btn6.ToolTipText = "Pipe 2 Insulation Thickness" Then
            Call DesigBtn6ForInsulation()
        End If

        If frmCyvibex.Btn6.ToolTipText = "Distance To Anchor" Or frmCyvibex.Btn6.ToolTipText = "Distance Between Anchors" Then
            Call DesigBtn6ForLength()
        End If

        Call PaintBtn6()

    End Sub


#Region "Desig Btns"

    ''' <summary>
    ''' Widens Btn2 to 110 so the longer material names fit. It lists the two material choices on
    ''' the sub-buttons, shows the current Material as the caption and names the option in the
    ''' status strip.
    ''' </summary>
    Public Sub DesigBtn2ForMaterial()
        frmCyvibex.Btn2.Width = 110
        frmCyvibex.Btn2_1.Text = "Carbon Steel"
        frmCyvibex.Btn2_2.Text = "Stainless Steel"
        frmCyvibex.Btn2.Text = Material
        frmCyvibex.StatusStrip_Btn2_Label.Text = "Material"
    End Sub

    ''' <summary>
    ''' Same material setup as for Btn2, applied to Btn3 and its status-strip label.
    ''' </summary>
    Public Sub DesigBtn3ForMaterial()
        frmCyvibex.Btn3.Width = 110
        frmCyvibex.Btn3_1.Text = "Carbon Steel"
        frmCyvibex.Btn3_2.Text = "Stainless Steel"
        frmCyvibex.Btn3.Text = Material
        frmCyvibex.StatusStrip_Btn3_Label.Text = "Material"
    End Sub

    ''' <summary>
    ''' Offers RF and RTJ as the face choices and shows the current Face. Btn3's width is not
    ''' changed here, so it keeps whatever width it had before.
    ''' </summary>
    Public Sub DesigBtn3ForFace()
        frmCyvibex.Btn3_1.Text = "RF"
        frmCyvibex.Btn3_2.Text = "RTJ"
        frmCyvibex.Btn3.Text = Face
        frmCyvibex.StatusStrip_Btn3_Label.Text = "Face Type"
    End Sub

    ''' <summary>
    ''' The sub-buttons offer Full and Empty, and the caption shows the current FullorEmpty value.
    ''' </summary>
    Public Sub DesigBtn4ForFullorEmpty()
        frmCyvibex.Btn4_1.Text = "Full"
        frmCyvibex.Btn4_2.Text = "Empty"
        frmCyvibex.Btn4.Text = FullorEmpty
        frmCyvibex.StatusStrip_Btn4_Label.Text = "Full or Empty"
    End Sub

    ''' <summary>
    ''' Same face setup as for Btn3, applied to Btn4, so both buttons show and offer the same shared
    ''' Face value.
    ''' </summary>
    Public Sub DesigBtn4ForFace()
        frmCyvibex.Btn4_1.Text = "RF"
        frmCyvibex.Btn4_2.Text = "RTJ"
        frmCyvibex.Btn4.Text = Face
        frmCyvibex.StatusStrip_Btn4_Label.Text = "Face Type"
    End Sub

#End Region
End Module
