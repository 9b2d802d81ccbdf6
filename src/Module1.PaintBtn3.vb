' PaintBtn3 prepares the item list under the third toolbar button of frmCyvibex from module-level
' settings. It does this in three passes. First it sizes the six status-strip labels to match the
' six buttons. Next it shows each of the 44 Btn3_ items whose text is non-empty. Last it checks
' the one item that matches the current value of whichever setting Btn3's tooltip names. The
' tooltip text is the only selector, so changing a tooltip string elsewhere silently turns off the
' matching block here. No item is ever hidden or unchecked, so earlier visibility and check marks
' survive the call.
Partial Module Module1

    ''' <summary>
    ''' Called with no arguments; it reads frmCyvibex and the module fields Material, ASMEClass,
    ''' Face, InsThkIndex, Sch, Rating, SmallSize and LowerLimit, and returns nothing.
    ''' </summary>
    Public Sub PaintBtn3()

        ' Each status-strip label takes the width of the toolbar button with the same number, so
        ' label N sits in the same horizontal span as button N as long as both strips lay them out
        ' in the same order.
        frmCyvibex.StatusStrip_Btn1_Label.Width = frmCyvibex.Btn1.Width
        frmCyvibex.StatusStrip_Btn2_Label.Width = frmCyvibex.Btn2.Width
        frmCyvibex.StatusStrip_Btn3_Label.Width = frmCyvibex.Btn3.Width
        frmCyvibex.StatusStrip_Btn4_Label.Width = frmCyvibex.Btn4.Width
        frmCyvibex.StatusStrip_Btn5_Label.Width = frmCyvibex.Btn5.Width
        frmCyvibex.StatusStrip_Btn6_Label.Width = frmCyvibex.Btn6.Width

        ' Visibility is only ever turned on here. An item with empty text keeps whatever Visible
        ' value it already had, and an item that once had text stays shown after its text is
        ' cleared, unless other code hides it first.
        If frmCyvibex.Btn3_1.Text <> "" Then frmCyvibex.Btn3_1.Visible = True
        If frmCyvibex.Btn3_2.Text <> "" Then frmCyvibex.Btn3_2.Visible = True
        If frmCyvibex.Btn3_3.Text <> "" Then frmCyvibex.Btn3_3.Visible = True
        If frmCyvibex.Btn3_4.Text <> "" Then frmCyvibex.Btn3_4.Visible = True
        If frmCyvibex.Btn3_5.Text <> "" Then frmCyvibex.Btn3_5.Visible = True
        If frmCyvibex.Btn3_6.Text <> "" Then frmCyvibex.Btn3_6.Visible = True
        If frmCyvibex.Btn3_7.Text <> "" Then frmCyvibex.Btn3_7.Visible = True
        If frmCyvibex.Btn3_8.Text <> "" Then frmCyvibex.Btn3_8.Visible = True
        If frmCyvibex.Btn3_9.Text <> "" Then frmCyvibex.Btn3_9.Visible = True
        If frmCyvibex.Btn3_10.Text <> "" Then frmCyvibex.Btn3_10.Visible = True
        If frmCyvibex.Btn3_11.Text <> "" Then frmCyvibex.Btn3_11.Visible = True
        If frmCyvibex.Btn3_12.Text <> "" Then frmCyvibex.Btn3_12.Visible = True
        If frmCyvibex.Btn3_13.Text <> "" Then frmCyvibex.Btn3_13.Visible = True
        If frmCyvibex.Btn3_14.Text <> "" Then frmCyvibex.Btn3_14.Visible = True
        If frmCyvibex.Btn3_15.Text <> "" Then frmCyvibex.Btn3_15.Visible = True
        If frmCyvibex.Btn3_16.Text <> "" Then frmCyvibex.Btn3_16.Visible = True
        If frmCyvibex.Btn3_17.Text <> "" Then frmCyvibex.Btn3_17.Visible = True
        If frmCyvibex.Btn3_18.Text <> "" Then frmCyvibex.Btn3_18.Visible = True
        If frmCyvibex.Btn3_19.Text <> "" Then frmCyvibex.Btn3_19.Visible = True
        If frmCyvibex.Btn3_20.Text <> "" Then frmCyvibex.Btn3_20.Visible = True
        If frmCyvibex.Btn3_21.Text <> "" Then frmCyvibex.Btn3_21.Visible = True
        If frmCyvibex.Btn3_22.Text <> "" Then frmCyvibex.Btn3_22.Visible = True
        If frmCyvibex.Btn3_23.Text <> "" Then frmCyvibex.Btn3_23.Visible = True
        If frmCyvibex.Btn3_24.Text <> "" Then frmCyvibex.Btn3_24.Visible = True
        If frmCyvibex.Btn3_25.Text <> "" Then frmCyvibex.Btn3_25.Visible = True
        If frmCyvibex.Btn3_26.Text <> "" Then frmCyvibex.Btn3_26.Visible = True
        If frmCyvibex.Btn3_27.Text <> "" Then frmCyvibex.Btn3_27.Visible = True
        If frmCyvibex.Btn3_28.Text <> "" Then frmCyvibex.Btn3_28.Visible = True
        If frmCyvibex.Btn3_29.Text <> "" Then frmCyvibex.Btn3_29.Visible = True
        If frmCyvibex.Btn3_30.Text <> "" Then frmCyvibex.Btn3_30.Visible = True
        If frmCyvibex.Btn3_31.Text <> "" Then frmCyvibex.Btn3_31.Visible = True
        If frmCyvibex.Btn3_32.Text <> "" Then frmCyvibex.Btn3_32.Visible = True
        If frmCyvibex.Btn3_33.Text <> "" Then frmCyvibex.Btn3_33.Visible = True
        If frmCyvibex.Btn3_34.Text <> "" Then frmCyvibex.Btn3_34.Visible = True
        If frmCyvibex.Btn3_35.Text <> "" Then frmCyvibex.Btn3_35.Visible = True
        If frmCyvibex.Btn3_36.Text <> "" Then frmCyvibex.Btn3_36.Visible = True
        If frmCyvibex.Btn3_37.Text <> "" Then frmCyvibex.Btn3_37.Visible = True
        If frmCyvibex.Btn3_38.Text <> "" Then frmCyvibex.Btn3_38.Visible = True
        If frmCyvibex.Btn3_39.Text <> "" Then frmCyvibex.Btn3_39.Visible = True
        If frmCyvibex.Btn3_40.Text <> "" Then frmCyvibex.Btn3_40.Visible = True
        If frmCyvibex.Btn3_41.Text <> "" Then frmCyvibex.Btn3_41.Visible = True
        If frmCyvibex.Btn3_42.Text <> "" Then frmCyvibex.Btn3_42.Visible = True
        If frmCyvibex.Btn3_43.Text <> "" Then frmCyvibex.Btn3_43.Visible = True
        If frmCyvibex.Btn3_44.Text <> "" Then frmCyvibex.Btn3_44.Visible = True

        ' Only one of the blocks below can run, because the tooltip is compared with a different
        ' literal in each. Material "Carbon Steel" checks item 1 and "Stainless Steel" checks item
        ' 2; any other text checks nothing.
        If frmCyvibex.Btn3.ToolTipText = "Material" Then
            If Material = "Carbon Steel" Then frmCyvibex.Btn3_1.Checked = True
            If Material = "Stainless Steel" Then frmCyvibex.Btn3_2.Checked = True
        End If

        ' The seven classes map in listed order, so "400#" is item 3 and "2500#" is item 7. A
        ' value spelled differently, such as "150" without the mark, matches no line and leaves
        ' every item as it was.
        If frmCyvibex.Btn3.ToolTipText = "ASME Class" Then
            If ASMEClass = "150#" Then frmCyvibex.Btn3_1.Checked = True
            If ASMEClass = "300#" Then frmCyvibex.Btn3_2.Checked = True
            If ASMEClass = "400#" Then frmCyvibex.Btn3_3.Checked = True
            If ASMEClass = "600#" Then frmCyvibex.Btn3_4.Checked = True
            If ASMEClass = "900#" Then frmCyvibex.Btn3_5.Checked = True
            If ASMEClass = "1500#" Then frmCyvibex.Btn3_6.Checked = True
            If ASMEClass = "2500#" Then frmCyvibex.Btn3_7.Checked = True
        End If

        ' Face "RF" checks item 1 and "RTJ" checks item 2. Here too the comparison is against the
        ' whole string, so padded or differently cased text matches nothing unless the project's
        ' comparison rules say otherwise.
        If frmCyvibex.Btn3.ToolTipText = "Face Type" Then
            If Face = "RF" Then frmCyvibex.Btn3_1.Checked = True
            If Face = "RTJ" Then frmCyvibex.Btn3_2.Checked = True
        End If

        ' InsThkIndex is used directly as the item position, 1 through 9. For example, an index of
        ' 4 checks Btn3_4. An index of 0, a negative index or one above 9 checks nothing.
        If frmCyvibex.Btn3.ToolTipText = "Pipe 1 Insulation Thickness" Then
            If InsThkIndex = 1 Then frmCyvibex.Btn3_1.Checked = True
            If InsThkIndex = 2 Then frmCyvibex.Btn3_2.Checked = True
            If InsThkIndex = 3 Then frmCyvibex.Btn3_3.Checked = True
            If InsThkIndex = 4 Then frmCyvibex.Btn3_4.Checked = True
            If InsThkIndex = 5 Then frmCyvibex.Btn3_5.Checked = True
            If InsThkIndex = 6 Then frmCyvibex.Btn3_6.Checked = True
            If InsThkIndex = 7 Then frmCyvibex.Btn3_7.Checked = True
            If InsThkIndex = 8 Then frmCyvibex.Btn3_8.Checked = True
            If InsThkIndex = 9 Then frmCyvibex.Btn3_9.Checked = True
        End If

        ' The schedule strings map to positions 1 to 18 in the order written here. For example,
        ' "40s" is item 7, "STD" is item 8 and "40" is item 9. Because all 18 strings differ, at
        ' most one item gets checked. Adding a schedule means inserting a line and shifting every
        ' later position by one.
        If frmCyvibex.Btn3.ToolTipText = "Schedule" Then
            If Sch = "5s" Then frmCyvibex.Btn3_1.Checked = True
            If Sch = "5" Then frmCyvibex.Btn3_2.Checked = True
            If Sch = "10s" Then frmCyvibex.Btn3_3.Checked = True
            If Sch = "10" Then frmCyvibex.Btn3_4.Checked = True
            If Sch = "20" Then frmCyvibex.Btn3_5.Checked = True
            If Sch = "30" Then frmCyvibex.Btn3_6.Checked = True
            If Sch = "40s" Then frmCyvibex.Btn3_7.Checked = True
            If Sch = "STD" Then frmCyvibex.Btn3_8.Checked = True
            If Sch = "40" Then frmCyvibex.Btn3_9.Checked = True
            If Sch = "60" Then frmCyvibex.Btn3_10.Checked = True
            If Sch = "80s" Then frmCyvibex.Btn3_11.Checked = True
            If Sch = "XS" Then frmCyvibex.Btn3_12.Checked = True
            If Sch = "80" Then frmCyvibex.Btn3_13.Checked = True
            If Sch = "100" Then frmCyvibex.Btn3_14.Checked = True
            If Sch = "120" Then frmCyvibex.Btn3_15.Checked = True
            If Sch = "140" Then frmCyvibex.Btn3_16.Checked = True
            If Sch = "160" Then frmCyvibex.Btn3_17.Checked = True
            If Sch = "XXS" Then frmCyvibex.Btn3_18.Checked = True
        End If

        ' Rating follows the same pattern with four values. For example, "6000#" checks Btn3_3,
        ' and a rating outside the four listed strings checks nothing.
        If frmCyvibex.Btn3.ToolTipText = "Rating" Then
            If Rating = "2000#" Then frmCyvibex.Btn3_1.Checked = True
            If Rating = "3000#" Then frmCyvibex.Btn3_2.Checked = True
            If Rating = "6000#" Then frmCyvibex.Btn3_3.Checked = True
            If Rating = "9000#" Then frmCyvibex.Btn3_4.Checked = True
        End If

        ' The item position is SmallSize minus LowerLimit plus 1, so the size equal to LowerLimit
        ' lands on item 1. For example, SmallSize 7 with LowerLimit 3 gives 7 - 3 + 1 = 5 and
        ' checks Btn3_5. Only positions 1 to 40 are tested, so a result above 40 checks nothing
        ' even though items 41 to 44 exist. A result below 1 also checks nothing.
        If frmCyvibex.Btn3.ToolTipText = "Pipe 2 Size" Then
            If SmallSize - LowerLimit + 1 = 1 Then frmCyvibex.Btn3_1.Checked = True
            If SmallSize - LowerLimit + 1 = 2 Then frmCyvibex.Btn3_2.Checked = True
            If SmallSize - LowerLimit + 1 = 3 Then frmCyvibex.Btn3_3.Checked = True
            If SmallSize - LowerLimit + 1 = 4 Then frmCyvibex.Btn3_4.Checked = True
            If SmallSize - LowerLimit + 1 = 5 Then frmCyvibex.Btn3_5.Checked = True
            If SmallSize - LowerLimit + 1 = 6 Then frmCyvibex.Btn3_6.Checked = True
            If SmallSize - LowerLimit + 1 = 7 Then frmCyvibex.Btn3_7.Checked = True
            If SmallSize - LowerLimit + 1 = 8 Then frmCyvibex.Btn3_8.Checked = True
            If SmallSize - LowerLimit + 1 = 9 Then frmCyvibex.Btn3_9.Checked = True
            If SmallSize - LowerLimit + 1 = 10 Then frmCyvibex.Btn3_10.Checked = True
            If SmallSize - LowerLimit + 1 = 11 Then frmCyvibex.Btn3_11.Checked = True
            If SmallSize - LowerLimit + 1 = 12 Then frmCyvibex.Btn3_12.Checked = True
            If SmallSize - LowerLimit + 1 = 13 Then frmCyvibex.Btn3_13.Checked = True
            If SmallSize - LowerLimit + 1 = 14 Then frmCyvibex.Btn3_14.Checked = True
            If SmallSize - LowerLimit + 1 = 15 Then frmCyvibex.Btn3_15.Checked = True
            If SmallSize - LowerLimit + 1 = 16 Then frmCyvibex.Btn3_16.Checked = True
            If SmallSize - LowerLimit + 1 = 17 Then frmCyvibex.Btn3_17.Checked = True
            If SmallSize - LowerLimit + 1 = 18 Then frmCyvibex.Btn3_18.Checked = True
            If SmallSize - LowerLimit + 1 = 19 Then frmCyvibex.Btn3_19.Checked = True
            If SmallSize - LowerLimit + 1 = 20 Then frmCyvibex.Btn3_20.Checked = True
            If SmallSize - LowerLimit + 1 = 21 Then frmCyvibex.Btn3_21.Checked = True
            If SmallSize - LowerLimit + 1 = 22 Then frmCyvibex.Btn3_22.Checked = True
            If SmallSize - LowerLimit + 1 = 23 Then frmCyvibex.Btn3_23.Checked = True
            If SmallSize - LowerLimit + 1 = 24 Then frmCyvibex.Btn3_24.Checked = True
            If SmallSize - LowerLimit + 1 = 25 Then frmCyvibex.Btn3_25.Checked = True
            If SmallSize - LowerLimit + 1 = 26 Then frmCyvibex.Btn3_26.Checked = True
            If SmallSize - LowerLimit + 1 = 27 Then frmCyvibex.Btn3_27.Checked = True
            If SmallSize - LowerLimit + 1 = 28 Then frmCyvibex.Btn3_28.Checked = True
            If SmallSize - LowerLimit + 1 = 29 Then frmCyvibex.Btn3_29.Checked = True
            If SmallSize - LowerLimit + 1 = 30 Then frmCyvibex.Btn3_30.Checked = True
            If SmallSize - LowerLimit + 1 = 31 Then frmCyvibex.Btn3_31.Checked = True
            If SmallSize - LowerLimit + 1 = 32 Then frmCyvibex.Btn3_32.Checked = True
            If SmallSize - LowerLimit + 1 = 33 Then frmCyvibex.Btn3_33.Checked = True
            If SmallSize - LowerLimit + 1 = 34 Then frmCyvibex.Btn3_34.Checked = True
            If SmallSize - LowerLimit + 1 = 35 Then frmCyvibex.Btn3_35.Checked = True
            If SmallSize - LowerLimit + 1 = 36 Then frmCyvibex.Btn3_36.Checked = True
            If SmallSize - LowerLimit + 1 = 37 Then frmCyvibex.Btn3_37.Checked = True
            If SmallSize - LowerLimit + 1 = 38 Then frmCyvibex.Btn3_38.Checked = True
            If SmallSize - LowerLimit + 1 = 39 Then frmCyvibex.Btn3_39.Checked = True
            If SmallSize - LowerLimit + 1 = 40 Then frmCyvibex.Btn3_40.Checked = True
        End If

    End Sub

End Module
