' Fills the small-size button panel on frmCyvibex from the ActiveDba table, using the row for the
' current MainSize. It first finds the lowest row to offer by scanning that row's columns, then
' sets the highest row to MainSize - 1, and lets certain ActiveTab values replace either bound
' with numbers stored in the table. SmallSize is pulled into the resulting range. Buttons Btn2_1
' onward are labelled with consecutive rows, and Btn2 shows the label of the selected SmallSize
' row.
Partial Module Module1
    Sub DesigBtn2ForSmallSize()

        ' Columns 4 to 38 of row MainSize are scanned for the first nonzero entry whose left
        ' neighbour is "0" or the unit marker. The "Comp1" tab reads table 3 and every other tab
        ' reads table 1. If no column matches, LowerLimit keeps whatever value it already had.
        Dim i As Integer
        For i = 4 To 38
            If ActiveTab = "Comp1" Then
                A = ActiveDba(3, MainSize, i)
                AnyString = ActiveDba(3, MainSize, i - 1)
            Else
                A = ActiveDba(1, MainSize, i)
                AnyString = ActiveDba(1, MainSize, i - 1)
            End If
            ' AnyString2 is "1" for Imperial and "25" for Metric. Any other Units value leaves it
            ' unchanged from earlier use.
            If Units = "Imperial" Then AnyString2 = "1"
            If Units = "Metric" Then AnyString2 = "25"
            If (A <> "0" And AnyString = "0") Or (A <> "0" And AnyString = AnyString2) Then
                ' The matched column index, minus 2, becomes the first row offered. For example, a
                ' match at i = 7 makes LowerLimit 5.
                LowerLimit = i - 2
                Exit For
            End If
        Next i
        ' By default the list ends one row below the main size.
        HigherLimit = MainSize - 1
        ' These tabs store their own bounds in fixed columns of table 1 for row MainSize. Val
        ' turns a text entry into a number, so non-numeric text becomes 0. Tabs that set only
        ' LowerLimit keep MainSize - 1 as the upper bound.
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

        ' Both Flre tabs start the list at row 4 whatever the scan found.
        If ActiveTab = "Flre1" Then
            LowerLimit = 4
        End If

        If ActiveTab = "Flre2" Then
            LowerLimit = 4
        End If

        ' The upper bound is applied first, so if LowerLimit exceeds HigherLimit, SmallSize ends
        ' at LowerLimit.
        If SmallSize > HigherLimit Then SmallSize = HigherLimit
        If SmallSize < LowerLimit Then SmallSize = LowerLimit
        ' c numbers the buttons from 1 while j walks the table rows.
        c = 1
        Dim j As Integer
        ' With LowerLimit 5 and HigherLimit 12, Btn2_1 through Btn2_8 get rows 5 through 12. Once
        ' c passes 40, rows are skipped. Buttons beyond the range keep their earlier text.
        For j = LowerLimit To HigherLimit
            If c = 1 Then frmCyvibex.Btn2_1.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 2 Then frmCyvibex.Btn2_2.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 3 Then frmCyvibex.Btn2_3.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 4 Then frmCyvibex.Btn2_4.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 5 Then frmCyvibex.Btn2_5.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 6 Then frmCyvibex.Btn2_6.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 7 Then frmCyvibex.Btn2_7.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 8 Then frmCyvibex.Btn2_8.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 9 Then frmCyvibex.Btn2_9.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 10 Then frmCyvibex.Btn2_10.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 11 Then frmCyvibex.Btn2_11.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 12 Then frmCyvibex.Btn2_12.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 13 Then frmCyvibex.Btn2_13.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 14 Then frmCyvibex.Btn2_14.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 15 Then frmCyvibex.Btn2_15.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 16 Then frmCyvibex.Btn2_16.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 17 Then frmCyvibex.Btn2_17.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 18 Then frmCyvibex.Btn2_18.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 19 Then frmCyvibex.Btn2_19.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 20 Then frmCyvibex.Btn2_20.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 21 Then frmCyvibex.Btn2_21.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 22 Then frmCyvibex.Btn2_22.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 23 Then frmCyvibex.Btn2_23.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 24 Then frmCyvibex.Btn2_24.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 25 Then frmCyvibex.Btn2_25.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 26 Then frmCyvibex.Btn2_26.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 27 Then frmCyvibex.Btn2_27.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 28 Then frmCyvibex.Btn2_28.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 29 Then frmCyvibex.Btn2_29.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 30 Then frmCyvibex.Btn2_30.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 31 Then frmCyvibex.Btn2_31.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 32 Then frmCyvibex.Btn2_32.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 33 Then frmCyvibex.Btn2_33.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 34 Then frmCyvibex.Btn2_34.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 35 Then frmCyvibex.Btn2_35.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 36 Then frmCyvibex.Btn2_36.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 37 Then frmCyvibex.Btn2_37.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 38 Then frmCyvibex.Btn2_38.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 39 Then frmCyvibex.Btn2_39.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            If c = 40 Then frmCyvibex.Btn2_40.Text = ActiveDba(1, j, ListCol) & ListUnitsSign
            c = c + 1
        Next j

        ' The main button shows the clamped SmallSize row, formatted the same way as the list
        ' buttons.
        frmCyvibex.Btn2.Text = ActiveDba(1, SmallSize, ListCol) & ListUnitsSign
        frmCyvibex.StatusStrip_Btn2_Label.Text = "Small Size "

    End Sub
End Module
