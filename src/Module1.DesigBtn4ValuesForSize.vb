' Labels the Btn4 buttons on frmCyvibex with values from column ListCol of the first table in
' ActiveDba, one row per button. It reads rows MinMainSize up to the smaller of LineQtyDbase1 and
' LineQtyDbase3, and appends ListUnitsSign to each. The shared counter c matches each row to the
' next button in order, starting at Btn4_1. Only Btn4_1 to Btn4_44 exist as targets, and buttons
' not reached in a call keep the text they already had.
Partial Module Module1
    ''' <summary>
    ''' Public and kept after the call, so other code can read the last row bound used here; it is
    ''' declared Object, so the comparison and loop bound that use it are late-bound.
    ''' </summary>
    Public ListQty As Object

    Public Sub DesigBtn4ValuesForSize()
        ' c is shared module state, so it must be reset before each fill, or labelling would start
        ' at a later button or skip every button.
        c = 1
        ListQty = LineQtyDbase1
        ' Takes the smaller of the two row counts, so no row beyond either limit is read; for
        ' example, 10 and 7 give 7.
        If LineQtyDbase3 < ListQty Then ListQty = LineQtyDbase3
        ' With MinMainSize 3 and ListQty 7, w runs 3 to 7 and fills Btn4_1 to Btn4_5. If ListQty
        ' is below MinMainSize, the loop never runs and every button keeps its old text.
        For w As Object = MinMainSize To ListQty Step 1
            ' Each pass matches at most one of these tests. Once c passes 44, no test matches and
            ' later rows are read but never shown.
            If (c = 1) Then frmCyvibex.Btn4_1.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 2) Then frmCyvibex.Btn4_2.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 3) Then frmCyvibex.Btn4_3.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 4) Then frmCyvibex.Btn4_4.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 5) Then frmCyvibex.Btn4_5.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 6) Then frmCyvibex.Btn4_6.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 7) Then frmCyvibex.Btn4_7.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 8) Then frmCyvibex.Btn4_8.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 9) Then frmCyvibex.Btn4_9.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 10) Then frmCyvibex.Btn4_10.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 11) Then frmCyvibex.Btn4_11.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 12) Then frmCyvibex.Btn4_12.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 13) Then frmCyvibex.Btn4_13.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 14) Then frmCyvibex.Btn4_14.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 15) Then frmCyvibex.Btn4_15.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 16) Then frmCyvibex.Btn4_16.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 17) Then frmCyvibex.Btn4_17.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 18) Then frmCyvibex.Btn4_18.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 19) Then frmCyvibex.Btn4_19.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 20) Then frmCyvibex.Btn4_20.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 21) Then frmCyvibex.Btn4_21.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 22) Then frmCyvibex.Btn4_22.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 23) Then frmCyvibex.Btn4_23.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 24) Then frmCyvibex.Btn4_24.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 25) Then frmCyvibex.Btn4_25.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 26) Then frmCyvibex.Btn4_26.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 27) Then frmCyvibex.Btn4_27.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 28) Then frmCyvibex.Btn4_28.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 29) Then frmCyvibex.Btn4_29.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 30) Then frmCyvibex.Btn4_30.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 31) Then frmCyvibex.Btn4_31.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 32) Then frmCyvibex.Btn4_32.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 33) Then frmCyvibex.Btn4_33.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 34) Then frmCyvibex.Btn4_34.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 35) Then frmCyvibex.Btn4_35.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 36) Then frmCyvibex.Btn4_36.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 37) Then frmCyvibex.Btn4_37.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 38) Then frmCyvibex.Btn4_38.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 39) Then frmCyvibex.Btn4_39.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 40) Then frmCyvibex.Btn4_40.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 41) Then frmCyvibex.Btn4_41.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 42) Then frmCyvibex.Btn4_42.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 43) Then frmCyvibex.Btn4_43.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            If (c = 44) Then frmCyvibex.Btn4_44.Text = ActiveDba(1, w, ListCol) + ListUnitsSign
            ' Keeps c equal to w minus MinMainSize plus 1. After the loop, c is one more than the
            ' number of rows walked.
            c = c + 1
        Next w
    End Sub
End Module
