' Fills the row of small-size buttons on frmCyvibex with values from the ActiveDba table for the
' current main size. It first works out a row range, LowerLimit to HigherLimit, either by scanning
' the MainSize row for where its values change from "0" to something else, or, for certain
' ActiveTab values, by reading the bounds from fixed columns of that row. SmallSize is then
' clamped into that range. Each row in the range labels one Btn3_n button in order, and Btn3 shows
' the clamped SmallSize row. LowerLimit, HigherLimit, SmallSize and c are shared module state that
' this routine overwrites.
Partial Module Module1

    Sub DesigBtn3ForSmallSize()
        Dim a1 As Int32
        ' Scans columns 6 to 38 of the MainSize row for each place where a column is non-"0" and
        ' the column before it is "0". The last such place wins, because the loop never exits
        ' early. If no such place exists, LowerLimit keeps whatever value it had before this call.
        For a1 = 6 To 38
            A = ActiveDba(1, MainSize, a1)
            AnyString = ActiveDba(1, MainSize, a1 - 1)
            If (A <> "0" And AnyString = "0") Then
                ' The lower limit is set two below the first non-"0" column. For example, if
                ' column 9 is "0" and column 10 is "5", LowerLimit becomes 8.
                LowerLimit = a1 - 2
                A = A
            End If
        Next

        ' This is the default upper bound, used by every tab that does not set its own below,
        ' including Flre1 and Flre2.
        HigherLimit = MainSize - 1

        ' These per-tab overrides replace the scanned bounds with values stored in fixed columns
        ' of the MainSize row. Val turns a non-numeric cell into 0. Ftsc15 replaces only the lower
        ' bound, so it keeps MainSize - 1 as its upper bound.
        If ActiveTab = "Ftsc14" Then
            LowerLimit = Val(ActiveDba(1, MainSize, 16))
            HigherLimit = Val(ActiveDba(1, MainSize, 17))

        End If
        If ActiveTab = "Ftsc15" Then
            LowerLimit = Val(ActiveDba(1, MainSize, 19))
        End If
        If ActiveTab = "Ftsc16" Then
            LowerLimit = Val(ActiveDba(1, MainSize, 6))
            HigherLimit = Val(ActiveDba(1, MainSize, 7))
        End If

        If ActiveTab = "Ftsc25" Then
            LowerLimit = Val(ActiveDba(1, MainSize, 6))
            HigherLimit = Val(ActiveDba(1, MainSize, 7))
        End If

        If ActiveTab = "Ftsw8" Then
            LowerLimit = Val(ActiveDba(1, MainSize, 7))
            HigherLimit = Val(ActiveDba(1, MainSize, 8))

        End If

        If ActiveTab = "Ftsw10" Then
            LowerLimit = Val(ActiveDba(1, MainSize, 5))
            HigherLimit = Val(ActiveDba(1, MainSize, 6))

        End If

        If ActiveTab = "Ftsw11" Then
            LowerLimit = Val(ActiveDba(1, MainSize, 4))
            HigherLimit = Val(ActiveDba(1, MainSize, 5))
        End If

        If ActiveTab = "Ftsw12" Then
            LowerLimit = Val(ActiveDba(1, MainSize, 35))
            HigherLimit = Val(ActiveDba(1, MainSize, 36))
        End If

        If ActiveTab = "Flre1" Then
            LowerLimit = 4
        End If

        If ActiveTab = "Flre2" Then
            LowerLimit = 4
        End If


        ' The upper bound is applied before the lower bound. If LowerLimit ends up above
        ' HigherLimit, SmallSize therefore settles on LowerLimit.
        If SmallSize > HigherLimit Then SmallSize = HigherLimit
        If SmallSize < LowerLimit Then SmallSize = LowerLimit

        ' c is shared module state and is reset here, so that the first row in the range always
        ' lands on Btn3_1.
        c = 1
        Dim b As Int32
        ' Row b goes to button Btn3_(b - LowerLimit + 1). For example, Ftsc14 with bounds 3 and 12
        ' fills Btn3_1 to Btn3_10 with rows 3 to 12. Only 40 buttons exist, so any rows past the
        ' 40th are not shown. Buttons past the end of the range keep their previous text.
        For b = LowerLimit To HigherLimit
            If c = 1 Then frmCyvibex.Btn3_1.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 2 Then frmCyvibex.Btn3_2.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 3 Then frmCyvibex.Btn3_3.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 4 Then frmCyvibex.Btn3_4.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 5 Then frmCyvibex.Btn3_5.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 6 Then frmCyvibex.Btn3_6.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 7 Then frmCyvibex.Btn3_7.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 8 Then frmCyvibex.Btn3_8.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 9 Then frmCyvibex.Btn3_9.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 10 Then frmCyvibex.Btn3_10.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 11 Then frmCyvibex.Btn3_11.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 12 Then frmCyvibex.Btn3_12.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 13 Then frmCyvibex.Btn3_13.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 14 Then frmCyvibex.Btn3_14.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 15 Then frmCyvibex.Btn3_15.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 16 Then frmCyvibex.Btn3_16.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 17 Then frmCyvibex.Btn3_17.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 18 Then frmCyvibex.Btn3_18.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 19 Then frmCyvibex.Btn3_19.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 20 Then frmCyvibex.Btn3_20.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 21 Then frmCyvibex.Btn3_21.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 22 Then frmCyvibex.Btn3_22.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 23 Then frmCyvibex.Btn3_23.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 24 Then frmCyvibex.Btn3_24.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 25 Then frmCyvibex.Btn3_25.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 26 Then frmCyvibex.Btn3_26.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 27 Then frmCyvibex.Btn3_27.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 28 Then frmCyvibex.Btn3_28.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 29 Then frmCyvibex.Btn3_29.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 30 Then frmCyvibex.Btn3_30.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 31 Then frmCyvibex.Btn3_31.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 32 Then frmCyvibex.Btn3_32.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 33 Then frmCyvibex.Btn3_33.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 34 Then frmCyvibex.Btn3_34.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 35 Then frmCyvibex.Btn3_35.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 36 Then frmCyvibex.Btn3_36.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 37 Then frmCyvibex.Btn3_37.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 38 Then frmCyvibex.Btn3_38.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 39 Then frmCyvibex.Btn3_39.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            If c = 40 Then frmCyvibex.Btn3_40.Text = ActiveDba(1, b, ListCol) & ListUnitsSign
            c = c + 1
        Next
        ' The main button shows the clamped SmallSize row, using the same column and units suffix
        ' as the list buttons.
        frmCyvibex.Btn3.Text = ActiveDba(1, SmallSize, ListCol) & ListUnitsSign
    End Sub

End Module
