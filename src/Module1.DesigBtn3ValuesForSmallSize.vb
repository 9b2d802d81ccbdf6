' Fills a numbered series of size-selection buttons on frmCyvibex with values read from the active
' data table, then shows the currently chosen small size on the main Btn3 button. Everything it
' touches is shared module state: the row range, the table, the column and the units suffix. The
' suffix is held in the shared ListUnitsSign only while the buttons are labelled, and is restored
' before returning.
Partial Module Module1


    ''' <summary>
    ''' Writes one button label per table row and changes no table data. Button texts are only ever
    ''' assigned, never cleared, so buttons left without a row keep whatever text they already had.
    ''' </summary>
    Sub DesigBtn3ValuesForSmallSize() '******************************Set Design values in the program for the smaller runline

        ' c is the button number being filled. It starts at 1 for the first row in the range and
        ' goes up by one for each row, whatever the row index is.
        c = 1
        ' The original suffix is saved here because the next step may blank the shared value,
        ' which other code reads after this routine returns.
        TempListUnitsSign = ListUnitsSign
        ' For tabs whose name starts with "Grtj" or "Stus", and for the tab "Nuts1", the values
        ' are shown without a units suffix.
        If Mid(ActiveTab, 1, 4) = "Grtj" Or Mid(ActiveTab, 1, 4) = "Stus" Or ActiveTab = "Nuts1" Then
            ListUnitsSign = ""
        End If

        ' Example: with MinMainSize = 3 and LineQtyDbase1 = 7, rows 3 to 7 label Btn3_1 to Btn3_5.
        ' If MinMainSize is greater than LineQtyDbase1, no button is labelled.
        For i As Object = MinMainSize To LineQtyDbase1 Step 1
            ' Each label is the row's value in column ListCol of the table's first dimension,
            ' followed by the suffix.
            If c = 1 Then frmCyvibex.Btn3_1.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 2 Then frmCyvibex.Btn3_2.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 3 Then frmCyvibex.Btn3_3.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 4 Then frmCyvibex.Btn3_4.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 5 Then frmCyvibex.Btn3_5.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 6 Then frmCyvibex.Btn3_6.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 7 Then frmCyvibex.Btn3_7.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 8 Then frmCyvibex.Btn3_8.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 9 Then frmCyvibex.Btn3_9.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 10 Then frmCyvibex.Btn3_10.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 11 Then frmCyvibex.Btn3_11.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 12 Then frmCyvibex.Btn3_12.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 13 Then frmCyvibex.Btn3_13.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 14 Then frmCyvibex.Btn3_14.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 15 Then frmCyvibex.Btn3_15.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 16 Then frmCyvibex.Btn3_16.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 17 Then frmCyvibex.Btn3_17.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 18 Then frmCyvibex.Btn3_18.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 19 Then frmCyvibex.Btn3_19.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 20 Then frmCyvibex.Btn3_20.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 21 Then frmCyvibex.Btn3_21.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 22 Then frmCyvibex.Btn3_22.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 23 Then frmCyvibex.Btn3_23.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 24 Then frmCyvibex.Btn3_24.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 25 Then frmCyvibex.Btn3_25.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 26 Then frmCyvibex.Btn3_26.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 27 Then frmCyvibex.Btn3_27.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 28 Then frmCyvibex.Btn3_28.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 29 Then frmCyvibex.Btn3_29.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 30 Then frmCyvibex.Btn3_30.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 31 Then frmCyvibex.Btn3_31.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 32 Then frmCyvibex.Btn3_32.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 33 Then frmCyvibex.Btn3_33.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 34 Then frmCyvibex.Btn3_34.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 35 Then frmCyvibex.Btn3_35.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 36 Then frmCyvibex.Btn3_36.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 37 Then frmCyvibex.Btn3_37.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 38 Then frmCyvibex.Btn3_38.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 39 Then frmCyvibex.Btn3_39.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 40 Then frmCyvibex.Btn3_40.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 41 Then frmCyvibex.Btn3_41.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 42 Then frmCyvibex.Btn3_42.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            If c = 43 Then frmCyvibex.Btn3_43.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            ' Only 44 buttons exist. Rows that give c a value above 44 match none of these tests
            ' and are not shown.
            If c = 44 Then frmCyvibex.Btn3_44.Text = ActiveDba(1, i, ListCol) & (ListUnitsSign)

            c += 1
        Next
        ' On every tab except "Piwt", the main button also shows the chosen small size.
        If Not ActiveTab = "Piwt" Then
            frmCyvibex.Btn3.Text = ActiveDba(1, SmallSize, ListCol) & (ListUnitsSign)
            ' The status label is changed only when the button's tooltip reads exactly "Pipe 2
            ' Size".
            If frmCyvibex.Btn3.ToolTipText = "Pipe 2 Size" Then frmCyvibex.StatusStrip_Btn3_Label.Text = "Size 2"
        End If
        ' On the "Piwt" tab the main button gets the same text, but the status label is left
        ' unchanged.
        If ActiveTab = "Piwt" Then frmCyvibex.Btn3.Text = ActiveDba(1, SmallSize, ListCol) & (ListUnitsSign)
        ' This restores the suffix saved on entry, which undoes the blanking done for the
        ' suffix-free tabs.
        ListUnitsSign = TempListUnitsSign
    End Sub

End Module
