' Labels the numbered buttons Btn1_1 to Btn1_44 on frmCyvibex with the distinct values found in
' column ListCol of the first layer of ActiveDba, then labels the main button Btn1 and the status
' strip label. It reads only shared module state (ActiveDba, MinMainSize, LineQtyDbase1, ListCol,
' ListUnitsSign, PipeNominalBore) and writes only control text. The counter c and the loop index j
' are not declared here, so they are shared with the rest of Module1, and after the call c holds
' one more than the number of value runs found. The array and these bounds must be filled before
' the call.
Partial Module Module1

    ''' <summary>
    ''' Each run of equal adjacent values in the column becomes one button, in row order, and the
    ''' button shows the value with ListUnitsSign appended. Buttons beyond the last run are not
    ''' cleared, so they keep whatever text they had before.
    ''' </summary>
    Public Sub DesigBtn1ForNominalBore()

        ' c is the number of the next button to fill, and it starts at the first button.
        c = 1
        ' At j = LineQtyDbase1 the loop reads the row after it, index LineQtyDbase1 + 1. The last
        ' run is therefore shown only if its value differs from that following entry.
        For j = MinMainSize To LineQtyDbase1


            ' A value is written only on the last row of its run, where the next row holds
            ' something else. For example, if the rows hold 15, 15, 20, 25, 25 and the entry after
            ' them differs, j=2 sets Btn1_1 to 15, j=3 sets Btn1_2 to 20, and j=5 sets Btn1_3 to
            ' 25. At most one of these 44 tests matches for a given c. Once c passes 44, later
            ' runs are counted but no button shows them.
            If c = 1 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_1.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 2 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_2.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 3 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_3.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 4 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_4.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 5 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_5.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 6 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_6.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 7 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_7.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 8 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_8.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 9 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_9.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 10 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_10.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 11 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_11.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 12 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_12.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 13 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_13.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 14 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_14.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 15 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_15.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 16 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_16.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 17 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_17.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 18 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_18.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 19 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_19.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 20 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_20.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 21 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_21.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 22 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_22.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 23 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_23.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 24 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_24.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 25 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_25.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 26 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_26.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 27 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_27.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 28 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_28.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 29 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_29.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 30 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_30.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 31 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_31.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 32 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_32.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 33 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_33.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 34 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_34.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 35 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_35.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 36 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_36.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 37 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_37.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 38 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_38.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 39 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_39.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 40 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_40.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 41 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_41.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 42 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_42.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 43 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_43.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 44 And (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then frmCyvibex.Btn1_44.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            ' c advances only after the chain above has used it. This keeps the button number
            ' equal to the position of the run, counting from 1, and repeated values advance
            ' nothing. The test is the same one the chain uses, so c moves exactly when a button
            ' could have been written.
            If (ActiveDba(1, j, ListCol) <> ActiveDba(1, j + 1, ListCol)) Then
                c = c + 1
            End If

        Next j

        ' After the list is built, the main button shows the current PipeNominalBore with the same
        ' unit sign. It does not depend on the loop, so it is written even when the range is
        ' empty.
        frmCyvibex.Btn1.Text = PipeNominalBore & ListUnitsSign
        ' The status label names what the numbered buttons now list.
        frmCyvibex.StatusStrip_Btn1_Label.Text = "Size"

    End Sub


End Module
