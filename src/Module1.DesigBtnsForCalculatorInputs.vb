' Fills the text of the calculator's drop-down buttons Btn2 to Btn6 on frmCyvibex, their numbered
' sub-items and the matching status-strip labels from module-level input values such as
' temperatures, pressure, flow rate, ASME class, nominal weight and insulation thickness. Each
' routine serves one kind of input in one button slot, so the caller picks the routine that fits
' the current layout. Several routines share TempString with FormatDim: the raw value is put in
' TempString, FormatDim is called, and the button text is then read back from TempString. Units,
' "Metric" or "Imperial", decides any conversion.
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System
Imports System.Windows.Forms
Imports Microsoft.Win32.Registry

Partial Module Module1



    ''' <summary>
    ''' Rebuilds the nominal-weight list from rows of ActiveDba whose first column equals the
    ''' current shape, then labels the Btn2 sub-items and picks the shown entry.
    ''' </summary>
    Sub DesigBtn2ForNominalWeight()

        Dim Z As Integer, j
        ' All 50 slots are cleared first, so entries left over from a shape with more matches
        ' cannot survive; the "" tests below depend on this.
        For Z = 1 To 50
            mnuItemNominalWeight(Z) = ""
        Next

        ' sc is the next free 1-based slot, so after the loop it is one past the last match. For
        ' example, three matching rows fill slots 1 to 3, leave sc at 4 and give a count of 3.
        sc = 1
        ' Matching rows add their second column in table order.
        For j = 1 To LineQtyDbase1
            If ActiveDba(1, j, 1) = Shape(ShapeIndex) Then
                mnuItemNominalWeight(sc) = ActiveDba(1, j, 2)
                sc = sc + 1
            End If
        Next j


        NominalWeightMnuItemQty = sc - 1

        ' Keeps the selection inside the new list, so index 12 with 8 items becomes 8. When
        ' nothing matches, the count is 0 and the index becomes 0.
        If NominalWeightIndex > NominalWeightMnuItemQty Then NominalWeightIndex = NominalWeightMnuItemQty

        ' Only sub-items whose slot is filled get new text. Sub-items beyond the count keep their
        ' earlier text, and only the first 37 slots are shown.
        If mnuItemNominalWeight(1) <> "" Then frmCyvibex.Btn2_1.Text = mnuItemNominalWeight(1) & " " & NominalWeightSign
        If mnuItemNominalWeight(2) <> "" Then frmCyvibex.Btn2_2.Text = mnuItemNominalWeight(2) & " " & NominalWeightSign
        If mnuItemNominalWeight(3) <> "" Then frmCyvibex.Btn2_3.Text = mnuItemNominalWeight(3) & " " & NominalWeightSign
        If mnuItemNominalWeight(4) <> "" Then frmCyvibex.Btn2_4.Text = mnuItemNominalWeight(4) & " " & NominalWeightSign
        If mnuItemNominalWeight(5) <> "" Then frmCyvibex.Btn2_5.Text = mnuItemNominalWeight(5) & " " & NominalWeightSign
        If mnuItemNominalWeight(6) <> "" Then frmCyvibex.Btn2_6.Text = mnuItemNominalWeight(6) & " " & NominalWeightSign
        If mnuItemNominalWeight(7) <> "" Then frmCyvibex.Btn2_7.Text = mnuItemNominalWeight(7) & " " & NominalWeightSign
        If mnuItemNominalWeight(8) <> "" Then frmCyvibex.Btn2_8.Text = mnuItemNominalWeight(8) & " " & NominalWeightSign
        If mnuItemNominalWeight(9) <> "" Then frmCyvibex.Btn2_9.Text = mnuItemNominalWeight(9) & " " & NominalWeightSign
        If mnuItemNominalWeight(10) <> "" Then frmCyvibex.Btn2_10.Text = mnuItemNominalWeight(10) & " " & NominalWeightSign
        If mnuItemNominalWeight(11) <> "" Then frmCyvibex.Btn2_11.Text = mnuItemNominalWeight(11) & " " & NominalWeightSign
        If mnuItemNominalWeight(12) <> "" Then frmCyvibex.Btn2_12.Text = mnuItemNominalWeight(12) & " " & NominalWeightSign
        If mnuItemNominalWeight(13) <> "" Then frmCyvibex.Btn2_13.Text = mnuItemNominalWeight(13) & " " & NominalWeightSign
        If mnuItemNominalWeight(14) <> "" Then frmCyvibex.Btn2_14.Text = mnuItemNominalWeight(14) & " " & NominalWeightSign
        If mnuItemNominalWeight(15) <> "" Then frmCyvibex.Btn2_15.Text = mnuItemNominalWeight(15) & " " & NominalWeightSign
        If mnuItemNominalWeight(16) <> "" Then frmCyvibex.Btn2_16.Text = mnuItemNominalWeight(16) & " " & NominalWeightSign
        If mnuItemNominalWeight(17) <> "" Then frmCyvibex.Btn2_17.Text = mnuItemNominalWeight(17) & " " & NominalWeightSign
        If mnuItemNominalWeight(18) <> "" Then frmCyvibex.Btn2_18.Text = mnuItemNominalWeight(18) & " " & NominalWeightSign
        If mnuItemNominalWeight(19) <> "" Then frmCyvibex.Btn2_19.Text = mnuItemNominalWeight(19) & " " & NominalWeightSign
        If mnuItemNominalWeight(20) <> "" Then frmCyvibex.Btn2_20.Text = mnuItemNominalWeight(20) & " " & NominalWeightSign
        If mnuItemNominalWeight(21) <> "" Then frmCyvibex.Btn2_21.Text = mnuItemNominalWeight(21) & " " & NominalWeightSign
        If mnuItemNominalWeight(22) <> "" Then frmCyvibex.Btn2_22.Text = mnuItemNominalWeight(22) & " " & NominalWeightSign
        If mnuItemNominalWeight(23) <> "" Then frmCyvibex.Btn2_23.Text = mnuItemNominalWeight(23) & " " & NominalWeightSign
        If mnuItemNominalWeight(24) <> "" Then frmCyvibex.Btn2_24.Text = mnuItemNominalWeight(24) & " " & NominalWeightSign
        If mnuItemNominalWeight(25) <> "" Then frmCyvibex.Btn2_25.Text = mnuItemNominalWeight(25) & " " & NominalWeightSign
        If mnuItemNominalWeight(26) <> "" Then frmCyvibex.Btn2_26.Text = mnuItemNominalWeight(26) & " " & NominalWeightSign
        If mnuItemNominalWeight(27) <> "" Then frmCyvibex.Btn2_27.Text = mnuItemNominalWeight(27) & " " & NominalWeightSign
        If mnuItemNominalWeight(28) <> "" Then frmCyvibex.Btn2_28.Text = mnuItemNominalWeight(28) & " " & NominalWeightSign
        If mnuItemNominalWeight(29) <> "" Then frmCyvibex.Btn2_29.Text = mnuItemNominalWeight(29) & " " & NominalWeightSign
        If mnuItemNominalWeight(30) <> "" Then frmCyvibex.Btn2_30.Text = mnuItemNominalWeight(30) & " " & NominalWeightSign
        If mnuItemNominalWeight(31) <> "" Then frmCyvibex.Btn2_31.Text = mnuItemNominalWeight(31) & " " & NominalWeightSign
        If mnuItemNominalWeight(32) <> "" Then frmCyvibex.Btn2_32.Text = mnuItemNominalWeight(32) & " " & NominalWeightSign
        If mnuItemNominalWeight(33) <> "" Then frmCyvibex.Btn2_33.Text = mnuItemNominalWeight(33) & " " & NominalWeightSign
        If mnuItemNominalWeight(34) <> "" Then frmCyvibex.Btn2_34.Text = mnuItemNominalWeight(34) & " " & NominalWeightSign
        If mnuItemNominalWeight(35) <> "" Then frmCyvibex.Btn2_35.Text = mnuItemNominalWeight(35) & " " & NominalWeightSign
        If mnuItemNominalWeight(36) <> "" Then frmCyvibex.Btn2_36.Text = mnuItemNominalWeight(36) & " " & NominalWeightSign
        If mnuItemNominalWeight(37) <> "" Then frmCyvibex.Btn2_37.Text = mnuItemNominalWeight(37) & " " & NominalWeightSign

        ' The main button shows the entry at the clamped index, followed by the weight sign.
        frmCyvibex.Btn2.Text = mnuItemNominalWeight(NominalWeightIndex) & " " & NominalWeightSign

    End Sub

    ''' <summary>
    ''' Shows the design temperature rounded to whole degrees, with Chr(176) as the degree sign and
    ''' the drop-down arrow hidden.
    ''' </summary>
    Sub DesigBtn2ForDesignTemperature()

        frmCyvibex.Btn2.ShowDropDownArrow = False
        frmCyvibex.Btn2.Text = Round(DesTemp, 0) & Chr(176) & TempSign

        ' The label depends on the ActiveTab prefix; for any other tab it is left unchanged.
        If ActiveTab.StartsWith("Fxly") Then frmCyvibex.StatusStrip_Btn2_Label.Text = "Design"
        If ActiveTab.StartsWith("Ptem") Then frmCyvibex.StatusStrip_Btn2_Label.Text = "Temperature"

    End Sub

    ''' <summary>
    ''' Offers the same seven fixed class labels, while the main button shows the current ASMEClass.
    ''' </summary>
    Sub DesigBtn2ForASMEClass()

        frmCyvibex.Btn2_1.Text = "150#"
        frmCyvibex.Btn2_2.Text = "300#"
        frmCyvibex.Btn2_3.Text = "400#"
        frmCyvibex.Btn2_4.Text = "600#"
        frmCyvibex.Btn2_5.Text = "900#"
        frmCyvibex.Btn2_6.Text = "1500#"
        frmCyvibex.Btn2_7.Text = "2500#"
        frmCyvibex.Btn2.Text = ASMEClass

        frmCyvibex.StatusStrip_Btn2_Label.Text = "Class"
        ' "Class" is the default and is replaced by "Class 1" only when the tooltip is exactly
        ' "Pipe 1 ASME Class".
        If frmCyvibex.Btn2.ToolTipText = "Pipe 1 ASME Class" Then frmCyvibex.StatusStrip_Btn2_Label.Text = "Class 1"

    End Sub


    Sub DesigBtn3ForFlowRate()

        frmCyvibex.Btn3.ShowDropDownArrow = False

        ' Metric multiplies Flowrate by the constant and rounds the result to a whole number.
        ' Math.Round sends midpoints to the even neighbour, so 2.5 becomes 2 and 3.5 becomes 4.
        If Units = "Metric" Then
            TempString = Flowrate * 0.0689475728
            frmCyvibex.Btn3.Text = Round(Val(TempString)) & " " & FlowRateSign
        End If

        ' Imperial rounds the stored value without converting it. A Units value other than the two
        ' checked leaves the button text unchanged.
        If Units = "Imperial" Then frmCyvibex.Btn3.Text = Round(Val(Flowrate)) & " " & FlowRateSign
        frmCyvibex.StatusStrip_Btn3_Label.Text = "Flow Rate"

    End Sub

    Sub DesigBtn3ForPressure()

        frmCyvibex.Btn3.ShowDropDownArrow = False

        ' Metric formats the pressure through FormatDim and puts a space before the sign. Imperial
        ' rounds to a whole number and adds no space.
        If Units = "Metric" Then
            TempString = DesignPressure
            FormatDim()
            frmCyvibex.Btn3.Text = TempString & " " & PressureSign
        End If

        If Units = "Imperial" Then frmCyvibex.Btn3.Text = Round(Val(DesignPressure)) & PressureSign
        frmCyvibex.StatusStrip_Btn3_Label.Text = "Pressure"

    End Sub

    ''' <summary>
    ''' Gives Btn3 the same seven classes as Btn2, so either slot can hold the class input.
    ''' </summary>
    Sub DesigBtn3ForASMEClass()

        frmCyvibex.Btn3_1.Text = "150#"
        frmCyvibex.Btn3_2.Text = "300#"
        frmCyvibex.Btn3_3.Text = "400#"
        frmCyvibex.Btn3_4.Text = "600#"
        frmCyvibex.Btn3_5.Text = "900#"
        frmCyvibex.Btn3_6.Text = "1500#"
        frmCyvibex.Btn3_7.Text = "2500#"
        frmCyvibex.Btn3.Text = ASMEClass

        frmCyvibex.StatusStrip_Btn3_Label.Text = "Class"

    End Sub

    ''' <summary>
    ''' Sets up the class list for the second pipe. Unlike the Btn2 version, there is no default
    ''' label: the status text changes only when the tooltip names pipe 2.
    ''' </summary>
    Sub DesigBtn4ForASMEClass2()

        frmCyvibex.Btn4_1.Text = "150#"
        frmCyvibex.Btn4_2.Text = "300#"
        frmCyvibex.Btn4_3.Text = "400#"
        frmCyvibex.Btn4_4.Text = "600#"
        frmCyvibex.Btn4_5.Text = "900#"
        frmCyvibex.Btn4_6.Text = "1500#"
        frmCyvibex.Btn4_7.Text = "2500#"
        frmCyvibex.Btn4.Text = ASMEClass2

        If frmCyvibex.Btn4.ToolTipText = "Pipe 2 ASME Class" Then frmCyvibex.StatusStrip_Btn4_Label.Text = "Class 2"

    End Sub

    ''' <summary>
    ''' Same as the Btn4 routine but for the Btn5 slot, again changing the label only when the
    ''' tooltip matches.
    ''' </summary>
    Sub DesigBtn5ForASMEClass2()

        frmCyvibex.Btn5_1.Text = "150#"
        frmCyvibex.Btn5_2.Text = "300#"
        frmCyvibex.Btn5_3.Text = "400#"
        frmCyvibex.Btn5_4.Text = "600#"
        frmCyvibex.Btn5_5.Text = "900#"
        frmCyvibex.Btn5_6.Text = "1500#"
        frmCyvibex.Btn5_7.Text = "2500#"
        frmCyvibex.Btn5.Text = ASMEClass2

        If frmCyvibex.Btn5.ToolTipText = "Pipe 2 ASME Class" Then frmCyvibex.StatusStrip_Btn5_Label.Text = "Class 2"

    End Sub

    ''' <summary>
    ''' Fills three parallel lists for indexes 1 to 9: the menu text, the sub-item captions and the
    ''' thickness used in calculations.
    ''' </summary>
    Sub DesigBtn4ForInsulation()

        If Units = "Metric" Then
            InsThkMenuItem(1) = "0"
            InsThkMenuItem(2) = "25"
            InsThkMenuItem(3) = "40"
            InsThkMenuItem(4) = "50"
            InsThkMenuItem(5) = "65"
            InsThkMenuItem(6) = "75"
            InsThkMenuItem(7) = "100"
            InsThkMenuItem(8) = "150"
            InsThkMenuItem(9) = "200"

            frmCyvibex.Btn4_1.Text = "0"
            frmCyvibex.Btn4_2.Text = "25"
            frmCyvibex.Btn4_3.Text = "40"
            frmCyvibex.Btn4_4.Text = "50"
            frmCyvibex.Btn4_5.Text = "65"
            frmCyvibex.Btn4_6.Text = "75"
            frmCyvibex.Btn4_7.Text = "100"
            frmCyvibex.Btn4_8.Text = "150"
            frmCyvibex.Btn4_9.Text = "200"

            ' In metric, the calculation values equal the displayed millimetre values.
            InsThkForCalc(1) = 0
            InsThkForCalc(2) = 25
            InsThkForCalc(3) = 40
            InsThkForCalc(4) = 50
            InsThkForCalc(5) = 65
            InsThkForCalc(6) = 75
            InsThkForCalc(7) = 100
            InsThkForCalc(8) = 150
            InsThkForCalc(9) = 200
        Else
            InsThkMenuItem(1) = "0"
            InsThkMenuItem(2) = "1"
            InsThkMenuItem(3) = "1.5"
            InsThkMenuItem(4) = "2"
            InsThkMenuItem(5) = "2.5"
            InsThkMenuItem(6) = "3"
            InsThkMenuItem(7) = "4"
            InsThkMenuItem(8) = "6"
            InsThkMenuItem(9) = "8"

            frmCyvibex.Btn4_1.Text = "0" & Inchsign
            frmCyvibex.Btn4_2.Text = "1" & Inchsign
            frmCyvibex.Btn4_3.Text = "1.5" & Inchsign
            frmCyvibex.Btn4_4.Text = "2" & Inchsign
            frmCyvibex.Btn4_5.Text = "2.5" & Inchsign
            frmCyvibex.Btn4_6.Text = "3" & Inchsign
            frmCyvibex.Btn4_7.Text = "4" & Inchsign
            frmCyvibex.Btn4_8.Text = "6" & Inchsign
            frmCyvibex.Btn4_9.Text = "8" & Inchsign

            ' In imperial, each value is the inch figure times 25.4, rounded, so InsThkForCalc
            ' uses the same unit in both systems. For example, 2.5 gives 63.5 and is stored as 64,
            ' and 1.5 gives 38.1 and is stored as 38.
            InsThkForCalc(1) = 0
            InsThkForCalc(2) = 25
            InsThkForCalc(3) = 38
            InsThkForCalc(4) = 51
            InsThkForCalc(5) = 64
            InsThkForCalc(6) = 76
            InsThkForCalc(7) = 102
            InsThkForCalc(8) = 152
            InsThkForCalc(9) = 203
        End If

        ' InsThk2Index picks from the list just filled, so it must be between 1 and 9.
        frmCyvibex.Btn4.Text = InsThkMenuItem(InsThk2Index) & Inchsign

        ' The status label changes only when the tooltip marks Btn4 as the pipe 2 insulation
        ' input.
        If frmCyvibex.Btn4.ToolTipText = "Pipe 2 Insulation Thickness" Then frmCyvibex.StatusStrip_Btn4_Label.Text = "Insul Thk 2"

    End Sub

    ''' <summary>
    ''' Shows the ambient temperature rounded to whole degrees in the Btn3 slot.
    ''' </summary>
    Sub DesigBtn3ForAmbientTemperature()

        frmCyvibex.Btn3.ShowDropDownArrow = False
        frmCyvibex.Btn3.Text = Round(AmbTemp, 0) & Chr(176) & TempSign
        frmCyvibex.StatusStrip_Btn3_Label.Text = "Ambient"

    End Sub

    ''' <summary>
    ''' Unlike the Btn3 version, AmbTemp is shown unrounded and no status label is set.
    ''' </summary>
    Sub DesigBtn4ForAmbientTemperature()

        frmCyvibex.Btn4.ShowDropDownArrow = False
        frmCyvibex.Btn4.Text = AmbTemp & Chr(176) & TempSign

    End Sub

    ''' <summary>
    ''' Shows the rounded design temperature in the Btn4 slot. "Design" is the default label, and
    ''' tabs starting with "Pwal" replace it with "Temperature".
    ''' </summary>
    Sub DesigBtn4ForDesignTemperature()

        frmCyvibex.Btn4.ShowDropDownArrow = False
        frmCyvibex.Btn4.Text = Round(DesTemp, 0) & Chr(176) & TempSign

        frmCyvibex.StatusStrip_Btn4_Label.Text = "Design"
        If ActiveTab.StartsWith("Fxly") Then frmCyvibex.StatusStrip_Btn4_Label.Text = "Design"
        If ActiveTab.StartsWith("Pwal") Then frmCyvibex.StatusStrip_Btn4_Label.Text = "Temperature"

    End Sub

    ''' <summary>
    ''' Imperial formats CorrosionAllowance as stored, while metric first multiplies it by 25.4, so
    ''' 0.125 becomes 3.175 before FormatDim. Both results are read from TempString afterwards.
    ''' </summary>
    Sub DesigBtn5ForCorrosion()

        frmCyvibex.Btn5.ShowDropDownArrow = False
        If Units = "Imperial" Then
            TempString = CorrosionAllowance
            FormatDim()
        End If
        If Units = "Metric" Then
            TempString = Val(CorrosionAllowance) * 25.4
            FormatDim()
        End If
        frmCyvibex.Btn5.Text = TempString & Inchsign
        frmCyvibex.StatusStrip_Btn5_Label.Text = "Corrosion"

    End Sub

    ''' <summary>
    ''' Shows DesTemp unrounded, with the degree sign and no status label.
    ''' </summary>
    Sub DesigBtn5ForDesTemp()

        frmCyvibex.Btn5.ShowDropDownArrow = False
        frmCyvibex.Btn5.Text = DesTemp & Chr(176) & TempSign

    End Sub

    ''' <summary>
    ''' Mill tolerance goes through FormatDim with no unit conversion and gets a percent sign, so
    ''' the same text appears in both unit systems.
    ''' </summary>
    Sub DesigBtn6ForMillTolerance()

        frmCyvibex.Btn6.ShowDropDownArrow = False
        TempString = MillTolerance
        FormatDim()
        frmCyvibex.Btn6.Text = TempString & "%"
        frmCyvibex.StatusStrip_Btn6_Label.Text = "Mill Tolerance"

    End Sub


End Module
