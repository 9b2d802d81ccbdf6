' Fills the numbered buttons Btn4_1 to Btn4_44 on frmCyvibex with successive values from column
' ListCol of ActiveDba, starting at row MinMainSize and stopping at row LineQtyDbase1. It then
' sets the main Btn4 caption from row SmallSize. Each caption gets ListUnitsSign appended. On tabs
' whose name begins with "Grtj" or "Stus", or equals "Nuts1", the sign is blanked for the length
' of the call and restored at the end. The shared counter c is reset here and advanced once per
' row, mapping each row to one button.
Partial Module Module1

    Sub DesigBtn4ValuesForSmallSize()

        Dim Row As Object
        ' used with list 4 items

        c = 1 'reset for displaying btn 4

        ' The saved copy lets the unit sign be blanked below for certain tabs and put back at the
        ' end, so routines that read ListUnitsSign afterwards still see its original value.
        TempListUnitsSign = ListUnitsSign

        ' Only the first four characters are compared for "Grtj" and "Stus", so any tab name with
        ' either prefix matches, while "Nuts1" must match exactly.
        If Mid(ActiveTab, 1, 4) = "Grtj" Or Mid(ActiveTab, 1, 4) = "Stus" _
           Or ActiveTab = "Nuts1" Then

            ListUnitsSign = ""

        End If

        ' Example: with MinMainSize 3 and LineQtyDbase1 10, rows 3 to 10 fill Btn4_1 through
        ' Btn4_8, and buttons 9 to 44 keep their earlier text. Rows beyond the 44th push c past 44
        ' and match no button. If LineQtyDbase1 is below MinMainSize, the loop body never runs and
        ' every button keeps its previous caption.
        For Row = MinMainSize To LineQtyDbase1


            If c = 1 Then frmCyvibex.Btn4_1.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 2 Then frmCyvibex.Btn4_2.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 3 Then frmCyvibex.Btn4_3.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 4 Then frmCyvibex.Btn4_4.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 5 Then frmCyvibex.Btn4_5.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 6 Then frmCyvibex.Btn4_6.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 7 Then frmCyvibex.Btn4_7.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 8 Then frmCyvibex.Btn4_8.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 9 Then frmCyvibex.Btn4_9.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 10 Then frmCyvibex.Btn4_10.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign


            If c = 11 Then frmCyvibex.Btn4_11.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 12 Then frmCyvibex.Btn4_12.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 13 Then frmCyvibex.Btn4_13.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 14 Then frmCyvibex.Btn4_14.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 15 Then frmCyvibex.Btn4_15.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign


            If c = 16 Then frmCyvibex.Btn4_16.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 17 Then frmCyvibex.Btn4_17.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 18 Then frmCyvibex.Btn4_18.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 19 Then frmCyvibex.Btn4_19.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 20 Then frmCyvibex.Btn4_20.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign


            If c = 21 Then frmCyvibex.Btn4_21.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 22 Then frmCyvibex.Btn4_22.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 23 Then frmCyvibex.Btn4_23.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 24 Then frmCyvibex.Btn4_24.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 25 Then frmCyvibex.Btn4_25.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign


            If c = 26 Then frmCyvibex.Btn4_26.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 27 Then frmCyvibex.Btn4_27.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 28 Then frmCyvibex.Btn4_28.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 29 Then frmCyvibex.Btn4_29.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 30 Then frmCyvibex.Btn4_30.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign


            If c = 31 Then frmCyvibex.Btn4_31.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 32 Then frmCyvibex.Btn4_32.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 33 Then frmCyvibex.Btn4_33.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 34 Then frmCyvibex.Btn4_34.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 35 Then frmCyvibex.Btn4_35.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign


            If c = 36 Then frmCyvibex.Btn4_36.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 37 Then frmCyvibex.Btn4_37.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 38 Then frmCyvibex.Btn4_38.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 39 Then frmCyvibex.Btn4_39.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 40 Then frmCyvibex.Btn4_40.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign


            If c = 41 Then frmCyvibex.Btn4_41.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 42 Then frmCyvibex.Btn4_42.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 43 Then frmCyvibex.Btn4_43.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            If c = 44 Then frmCyvibex.Btn4_44.Text = ActiveDba(1, Row, ListCol) & ListUnitsSign

            ' Incremented once per row, so inside the loop c equals Row minus MinMainSize plus 1.
            c = c + 1

        Next Row

        ' Both branches give Btn4 the same caption from row SmallSize. Only the non-"Piwt" branch
        ' also checks the tooltip and may relabel the status strip to "Size 2".
        If ActiveTab <> "Piwt" Then
            frmCyvibex.Btn4.Text = ActiveDba(1, SmallSize, ListCol) & ListUnitsSign
            If frmCyvibex.Btn4.ToolTipText = "Pipe 2 Size" Then
                frmCyvibex.StatusStrip_Btn4_Label.Text = "Size 2"
            End If
        End If

        If ActiveTab = "Piwt" Then
            frmCyvibex.Btn4.Text = ActiveDba(1, SmallSize, ListCol) & ListUnitsSign
        End If

        ' Restores the unit sign saved at the start, undoing the blanking applied for the matched
        ' tabs.
        ListUnitsSign = TempListUnitsSign

    End Sub



End Module
