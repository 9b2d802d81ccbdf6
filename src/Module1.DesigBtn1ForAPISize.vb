' Fills the frmCyvibex size buttons with size entries from ActiveDba, then sets the main button
' and the status label. Btn1_1 to Btn1_20 take consecutive rows from MinMainSize to LineQtyDbase1,
' read from column ListCol. Btn1 takes row MainSize. Every caption ends with ListUnitsSign. The
' routine works through shared module state: c, ListUnitsSign, TempListUnitsSign and the row
' bounds.
Partial Module Module1

    '---Designate Btn1(For frmCyvibex) 1st,2nd size to chosen API from lstList

    Public Sub DesigBtn1ForAPISize()
        Dim i As Object 'loop iteratons

        ' c picks the button to fill, and it is reset here so the first row of the range always
        ' lands on Btn1_1, whatever c held before.
        c = 1
        ' ListUnitsSign is saved here so it can be put back once all captions are built.
        TempListUnitsSign = ListUnitsSign

        'assign API size

        For i = MinMainSize To LineQtyDbase1 Step 1

            ' c and i advance together, so button c shows row MinMainSize + c - 1. For example,
            ' MinMainSize 3 and LineQtyDbase1 6 fill Btn1_1 to Btn1_4 from rows 3 to 6, and Btn1_5
            ' to Btn1_20 keep their earlier text. Rows past the twentieth match no button. If
            ' LineQtyDbase1 is below MinMainSize, no button is filled.
            If (c = 1) Then
                frmCyvibex.Btn1_1.Text = ActiveDba(1, i, ListCol) + ListUnitsSign
            End If
            If (c = 2) Then
                frmCyvibex.Btn1_2.Text = ActiveDba(1, i, ListCol) + ListUnitsSign
            End If
            If (c = 3) Then
                frmCyvibex.Btn1_3.Text = ActiveDba(1, i, ListCol) + ListUnitsSign
            End If

            If (c = 4) Then
                frmCyvibex.Btn1_4.Text = ActiveDba(1, i, ListCol) + ListUnitsSign
            End If
            If (c = 5) Then
                frmCyvibex.Btn1_5.Text = ActiveDba(1, i, ListCol) + ListUnitsSign
            End If
            If (c = 6) Then
                frmCyvibex.Btn1_6.Text = ActiveDba(1, i, ListCol) + ListUnitsSign
            End If
            If (c = 7) Then
                frmCyvibex.Btn1_7.Text = ActiveDba(1, i, ListCol) + ListUnitsSign
            End If
            If (c = 8) Then
                frmCyvibex.Btn1_8.Text = ActiveDba(1, i, ListCol) + ListUnitsSign
            End If

            If (c = 9) Then
                frmCyvibex.Btn1_9.Text = ActiveDba(1, i, ListCol) + ListUnitsSign
            End If

            If (c = 10) Then
                frmCyvibex.Btn1_10.Text = ActiveDba(1, i, ListCol) + ListUnitsSign
            End If
            If (c = 11) Then
                frmCyvibex.Btn1_11.Text = ActiveDba(1, i, ListCol) + ListUnitsSign
            End If

            If (c = 12) Then
                frmCyvibex.Btn1_12.Text = ActiveDba(1, i, ListCol) + ListUnitsSign
            End If
            If (c = 13) Then
                frmCyvibex.Btn1_13.Text = ActiveDba(1, i, ListCol) + ListUnitsSign
            End If

            If (c = 14) Then
                frmCyvibex.Btn1_14.Text = ActiveDba(1, i, ListCol) + ListUnitsSign
            End If

            If (c = 15) Then
                frmCyvibex.Btn1_15.Text = ActiveDba(1, i, ListCol) + ListUnitsSign
            End If

            If (c = 16) Then
                frmCyvibex.Btn1_16.Text = ActiveDba(1, i, ListCol) + ListUnitsSign
            End If
            If (c = 17) Then
                frmCyvibex.Btn1_17.Text = ActiveDba(1, i, ListCol) + ListUnitsSign
            End If
            If (c = 18) Then
                frmCyvibex.Btn1_18.Text = ActiveDba(1, i, ListCol) + ListUnitsSign
            End If
            If (c = 19) Then
                frmCyvibex.Btn1_19.Text = ActiveDba(1, i, ListCol) + ListUnitsSign
            End If
            If (c = 20) Then
                frmCyvibex.Btn1_20.Text = ActiveDba(1, i, ListCol) + ListUnitsSign
            End If
            ' c is incremented once per row, even when no button matches it.
            c = c + 1
        Next

        'Main size 
        frmCyvibex.Btn1.Text = ActiveDba(1, MainSize, ListCol) + ListUnitsSign
        ' ListUnitsSign gets back the value it had on entry.
        ListUnitsSign = TempListUnitsSign


        frmCyvibex.StatusStrip_Btn1_Label.Text = "API Size"

    End Sub

End Module
