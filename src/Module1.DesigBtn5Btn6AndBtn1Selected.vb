' Sets up the Btn5 and Btn6 drop-down buttons on frmCyvibex to show a length or an insulation
' thickness, and applies a pick made from the Btn1 drop-down. The length routines pass the shared
' Length value through TempString and FormatDim before showing it. The insulation routine fills
' two parallel 1-based lists, one of labels and one of calculation values, then captions Btn6 from
' them. Btn1Selected decides which global to update from Btn1's tooltip text and the 1-based
' ItemSelected, then calls SaveSettings and Clicker, so ItemSelected must be set before it runs.
Imports System.Drawing
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.PowerPacks

Partial Module Module1
    ''' <summary>
    ''' Holds the 1-based position of the picked Btn1 item; because it is an Object, the sums and
    ''' comparisons in Btn1Selected depend on late-bound conversion of whatever value was stored.
    ''' </summary>
    Public ItemSelected As Object
    '======================================================================================================
    Public Sub DesigBtn5ForLength()
        frmCyvibex.Btn5.ShowDropDownArrow = False
        ' TempString is shared scratch space; it is filled before FormatDim runs and read after
        ' it, so the caption is whatever FormatDim leaves there.
        TempString = Length
        FormatDim()
        frmCyvibex.Btn5.Text = TempString & Inchsign 'Length
        ' Only the Btn5 routine updates its status-strip label; the Btn6 length routine leaves
        ' StatusStrip_Btn6_Label as it was.
        frmCyvibex.StatusStrip_Btn5_Label.Text = "Dim A"
    End Sub
    '======================================================================================================
    Public Sub DesigBtn6ForLength()
        ' Hides the drop-down arrow, as for Btn5, then captions the button with the formatted
        ' Length.
        frmCyvibex.Btn6.ShowDropDownArrow = False
        TempString = Length
        FormatDim()
        frmCyvibex.Btn6.Text = TempString & Inchsign 'Length
    End Sub
    '======================================================================================================
    Public Sub DesigBtn6ForInsulation()
        ' Only the exact text "Metric" selects the first branch; any other Units value, including
        ' an empty one, gets the inch lists; slots 1 to 9 are filled and slot 0 is never touched
        ' here.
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
            frmCyvibex.Btn6_1.Text = "0"
            frmCyvibex.Btn6_2.Text = "25"
            frmCyvibex.Btn6_3.Text = "40"
            frmCyvibex.Btn6_4.Text = "50"
            frmCyvibex.Btn6_5.Text = "65"
            frmCyvibex.Btn6_6.Text = "75"
            frmCyvibex.Btn6_7.Text = "100"
            frmCyvibex.Btn6_8.Text = "150"
            frmCyvibex.Btn6_9.Text = "200"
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
            ' Inch captions carry Inchsign while the metric captions above show bare numbers.
            frmCyvibex.Btn6_1.Text = "0" & Inchsign
            frmCyvibex.Btn6_2.Text = "1" & Inchsign
            frmCyvibex.Btn6_3.Text = "1.5" & Inchsign
            frmCyvibex.Btn6_4.Text = "2" & Inchsign
            frmCyvibex.Btn6_5.Text = "2.5" & Inchsign
            frmCyvibex.Btn6_6.Text = "3" & Inchsign
            frmCyvibex.Btn6_7.Text = "4" & Inchsign
            frmCyvibex.Btn6_8.Text = "6" & Inchsign
            frmCyvibex.Btn6_9.Text = "8" & Inchsign
            ' The calculation values use the same scale as the metric list, with each inch size
            ' multiplied by 25.4 and rounded: 1.5 gives 38.1, stored as 38; 2.5 gives 63.5, stored
            ' as 64; 8 gives 203.2, stored as 203.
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
        ' The caption is read from the list just rebuilt, so InsThk2Index must be between 1 and 9;
        ' the same index gives "40" in metric and "1.5" otherwise, so the pick keeps its position
        ' when units change.
        frmCyvibex.Btn6.Text = InsThkMenuItem(InsThk2Index) & Inchsign 'Global variable
        ' The status label is renamed only when the tooltip marks this button as the pipe 2
        ' thickness.
        If frmCyvibex.Btn6.ToolTipText = "Pipe 2 Insulation Thickness" Then
            frmCyvibex.StatusStrip_Btn6_Label.Text = "Insul Thk 2"
        End If
    End Sub
    '======================================================================================================
    Public Sub Btn1Selected()
        ' The branches below are separate Ifs keyed on exact tooltip text; a tooltip that matches
        ' none changes no value but still reaches SaveSettings and Clicker.
        frmCyvibex.Btn1.ForeColor = Color.White
        If frmCyvibex.Btn1.ToolTipText = "Pipe 1 Size" Then
            ' Item 1 maps to MinMainSize itself; for example, with MinMainSize 2, item 3 gives 2 +
            ' 3 - 1 = 4.
            MainSize = MinMainSize + ItemSelected - 1
        End If
        If frmCyvibex.Btn1.ToolTipText = "API Size" Then
            MainSize = MinMainSize + ItemSelected - 1
        End If
        If frmCyvibex.Btn1.ToolTipText = "Size" Then
            MainSize = MinMainSize + ItemSelected - 1
            TempListUnitsSign = ListUnitsSign
            ' Turn off the inch sign BECAUSE 25 IS BETWEEN 20 and 30 SO USER ASSUMES 25 IS ORDERABLE
            If Mid(ActiveTab, 1, 4) = "Grtj" Then ListUnitsSign = ""
            ListUnitsSign = TempListUnitsSign
        End If
        If frmCyvibex.Btn1.ToolTipText = "Nominal Bore" Then
            ' Copies the caption of the picked entry, items 1 to 44; any other ItemSelected leaves
            ' PipeNominalBore as it was.
            If ItemSelected = 1 Then PipeNominalBore = frmCyvibex.Btn1_1.Text
            If ItemSelected = 2 Then PipeNominalBore = frmCyvibex.Btn1_2.Text
            If ItemSelected = 3 Then PipeNominalBore = frmCyvibex.Btn1_3.Text
            If ItemSelected = 4 Then PipeNominalBore = frmCyvibex.Btn1_4.Text
            If ItemSelected = 5 Then PipeNominalBore = frmCyvibex.Btn1_5.Text
            If ItemSelected = 6 Then PipeNominalBore = frmCyvibex.Btn1_6.Text
            If ItemSelected = 7 Then PipeNominalBore = frmCyvibex.Btn1_7.Text
            If ItemSelected = 8 Then PipeNominalBore = frmCyvibex.Btn1_8.Text
            If ItemSelected = 9 Then PipeNominalBore = frmCyvibex.Btn1_9.Text
            If ItemSelected = 10 Then PipeNominalBore = frmCyvibex.Btn1_10.Text
            If ItemSelected = 11 Then PipeNominalBore = frmCyvibex.Btn1_11.Text
            If ItemSelected = 12 Then PipeNominalBore = frmCyvibex.Btn1_12.Text
            If ItemSelected = 13 Then PipeNominalBore = frmCyvibex.Btn1_13.Text
            If ItemSelected = 14 Then PipeNominalBore = frmCyvibex.Btn1_14.Text
            If ItemSelected = 15 Then PipeNominalBore = frmCyvibex.Btn1_15.Text
            If ItemSelected = 16 Then PipeNominalBore = frmCyvibex.Btn1_16.Text
            If ItemSelected = 17 Then PipeNominalBore = frmCyvibex.Btn1_17.Text
            If ItemSelected = 18 Then PipeNominalBore = frmCyvibex.Btn1_18.Text
            If ItemSelected = 19 Then PipeNominalBore = frmCyvibex.Btn1_19.Text
            If ItemSelected = 20 Then PipeNominalBore = frmCyvibex.Btn1_20.Text
            If ItemSelected = 21 Then PipeNominalBore = frmCyvibex.Btn1_21.Text
            If ItemSelected = 22 Then PipeNominalBore = frmCyvibex.Btn1_22.Text
            If ItemSelected = 23 Then PipeNominalBore = frmCyvibex.Btn1_23.Text
            If ItemSelected = 24 Then PipeNominalBore = frmCyvibex.Btn1_24.Text
            If ItemSelected = 25 Then PipeNominalBore = frmCyvibex.Btn1_25.Text
            If ItemSelected = 26 Then PipeNominalBore = frmCyvibex.Btn1_26.Text
            If ItemSelected = 27 Then PipeNominalBore = frmCyvibex.Btn1_27.Text
            If ItemSelected = 28 Then PipeNominalBore = frmCyvibex.Btn1_28.Text
            If ItemSelected = 29 Then PipeNominalBore = frmCyvibex.Btn1_29.Text
            If ItemSelected = 30 Then PipeNominalBore = frmCyvibex.Btn1_30.Text
            If ItemSelected = 31 Then PipeNominalBore = frmCyvibex.Btn1_31.Text
            If ItemSelected = 32 Then PipeNominalBore = frmCyvibex.Btn1_32.Text
            If ItemSelected = 33 Then PipeNominalBore = frmCyvibex.Btn1_33.Text
            If ItemSelected = 34 Then PipeNominalBore = frmCyvibex.Btn1_34.Text
            If ItemSelected = 35 Then PipeNominalBore = frmCyvibex.Btn1_35.Text
            If ItemSelected = 36 Then PipeNominalBore = frmCyvibex.Btn1_36.Text
            If ItemSelected = 37 Then PipeNominalBore = frmCyvibex.Btn1_37.Text
            If ItemSelected = 38 Then PipeNominalBore = frmCyvibex.Btn1_38.Text
            If ItemSelected = 39 Then PipeNominalBore = frmCyvibex.Btn1_39.Text
            If ItemSelected = 40 Then PipeNominalBore = frmCyvibex.Btn1_40.Text
            If ItemSelected = 41 Then PipeNominalBore = frmCyvibex.Btn1_41.Text
            If ItemSelected = 42 Then PipeNominalBore = frmCyvibex.Btn1_42.Text
            If ItemSelected = 43 Then PipeNominalBore = frmCyvibex.Btn1_43.Text
            If ItemSelected = 44 Then PipeNominalBore = frmCyvibex.Btn1_44.Text
            ' In inch listings the entry's last character is dropped, so a caption that ends in
            ' the inch mark keeps only the number.
            If ListUnits = "Inches" Then PipeNominalBore = Mid(PipeNominalBore, 1, Len(PipeNominalBore) - 1)
        End If
        ' Only items 1 and 2 are mapped; any other pick keeps the previous Fluid.
        If frmCyvibex.Btn1.ToolTipText = "Fluid" Then
            If ItemSelected = 1 Then Fluid = "Water"
            If ItemSelected = 2 Then Fluid = "Medium Oil"
        End If
        If frmCyvibex.Btn1.ToolTipText = "ASME Class" Then
            ' Classes are stored as text with a trailing "#", e.g. item 4 gives "600#", not as
            ' numbers.
            If ItemSelected = 1 Then ASMEClass = "150#"
            If ItemSelected = 2 Then ASMEClass = "300#"
            If ItemSelected = 3 Then ASMEClass = "400#"
            If ItemSelected = 4 Then ASMEClass = "600#"
            If ItemSelected = 5 Then ASMEClass = "900#"
            If ItemSelected = 6 Then ASMEClass = "1500#"
            If ItemSelected = 7 Then ASMEClass = "2500#"
        End If

        ' Runs after every branch, so the updated globals are saved before Clicker is called.
        SaveSettings()
        Clicker()

    End Sub
End Module
