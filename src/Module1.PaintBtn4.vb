Partial Module Module1

    ''' <summary>
    ''' Refreshes the Btn4 dropdown. The ToolTipText of Btn4 selects which current value gets a
    ''' tick, so the same Btn4_1 to Btn4_44 entries serve every list.
    ''' </summary>
    Public Sub PaintBtn4()
        ' Each status label gets the width of its toolbar button so it spans the same width as the
        ' button it belongs to.
        frmCyvibex.StatusStrip_Btn1_Label.Width = frmCyvibex.Btn1.Width
        ' The six assignments do not depend on each other, so their order does not matter. Each
        ' one copies the button's width as it is now, so a label only follows a later change in
        ' button width when this method runs again.
        frmCyvibex.StatusStrip_Btn2_Label.Width = frmCyvibex.Btn2.Width
        frmCyvibex.StatusStrip_Btn3_Label.Width = frmCyvibex.Btn3.Width
        frmCyvibex.StatusStrip_Btn4_Label.Width = frmCyvibex.Btn4.Width
        frmCyvibex.StatusStrip_Btn5_Label.Width = frmCyvibex.Btn5.Width
        frmCyvibex.StatusStrip_Btn6_Label.Width = frmCyvibex.Btn6.Width

        ' This only ever sets Visible to True. An entry with empty text keeps whatever visibility
        ' it already had.
        If frmCyvibex.Btn4_1.Text <> "" Then frmCyvibex.Btn4_1.Visible = True
        ' Each of the 44 entries gets the same test. An entry's text decides whether it is shown
        ' here, so the entries of the current list must have their text set before this method
        ' runs for them to appear.
        If frmCyvibex.Btn4_2.Text <> "" Then frmCyvibex.Btn4_2.Visible = True
        If frmCyvibex.Btn4_3.Text <> "" Then frmCyvibex.Btn4_3.Visible = True
        If frmCyvibex.Btn4_4.Text <> "" Then frmCyvibex.Btn4_4.Visible = True
        If frmCyvibex.Btn4_5.Text <> "" Then frmCyvibex.Btn4_5.Visible = True
        If frmCyvibex.Btn4_6.Text <> "" Then frmCyvibex.Btn4_6.Visible = True
        If frmCyvibex.Btn4_7.Text <> "" Then frmCyvibex.Btn4_7.Visible = True
        If frmCyvibex.Btn4_8.Text <> "" Then frmCyvibex.Btn4_8.Visible = True
        If frmCyvibex.Btn4_9.Text <> "" Then frmCyvibex.Btn4_9.Visible = True
        If frmCyvibex.Btn4_10.Text <> "" Then frmCyvibex.Btn4_10.Visible = True
        If frmCyvibex.Btn4_11.Text <> "" Then frmCyvibex.Btn4_11.Visible = True
        If frmCyvibex.Btn4_12.Text <> "" Then frmCyvibex.Btn4_12.Visible = True
        If frmCyvibex.Btn4_13.Text <> "" Then frmCyvibex.Btn4_13.Visible = True
        If frmCyvibex.Btn4_14.Text <> "" Then frmCyvibex.Btn4_14.Visible = True
        If frmCyvibex.Btn4_15.Text <> "" Then frmCyvibex.Btn4_15.Visible = True
        If frmCyvibex.Btn4_16.Text <> "" Then frmCyvibex.Btn4_16.Visible = True
        If frmCyvibex.Btn4_17.Text <> "" Then frmCyvibex.Btn4_17.Visible = True
        If frmCyvibex.Btn4_18.Text <> "" Then frmCyvibex.Btn4_18.Visible = True
        If frmCyvibex.Btn4_19.Text <> "" Then frmCyvibex.Btn4_19.Visible = True
        If frmCyvibex.Btn4_20.Text <> "" Then frmCyvibex.Btn4_20.Visible = True
        If frmCyvibex.Btn4_21.Text <> "" Then frmCyvibex.Btn4_21.Visible = True
        If frmCyvibex.Btn4_22.Text <> "" Then frmCyvibex.Btn4_22.Visible = True
        If frmCyvibex.Btn4_23.Text <> "" Then frmCyvibex.Btn4_23.Visible = True
        If frmCyvibex.Btn4_24.Text <> "" Then frmCyvibex.Btn4_24.Visible = True
        If frmCyvibex.Btn4_25.Text <> "" Then frmCyvibex.Btn4_25.Visible = True
        If frmCyvibex.Btn4_26.Text <> "" Then frmCyvibex.Btn4_26.Visible = True
        If frmCyvibex.Btn4_27.Text <> "" Then frmCyvibex.Btn4_27.Visible = True
        If frmCyvibex.Btn4_28.Text <> "" Then frmCyvibex.Btn4_28.Visible = True
        If frmCyvibex.Btn4_29.Text <> "" Then frmCyvibex.Btn4_29.Visible = True
        If frmCyvibex.Btn4_30.Text <> "" Then frmCyvibex.Btn4_30.Visible = True
        If frmCyvibex.Btn4_31.Text <> "" Then frmCyvibex.Btn4_31.Visible = True
        If frmCyvibex.Btn4_32.Text <> "" Then frmCyvibex.Btn4_32.Visible = True
        If frmCyvibex.Btn4_33.Text <> "" Then frmCyvibex.Btn4_33.Visible = True
        If frmCyvibex.Btn4_34.Text <> "" Then frmCyvibex.Btn4_34.Visible = True
        If frmCyvibex.Btn4_35.Text <> "" Then frmCyvibex.Btn4_35.Visible = True
        If frmCyvibex.Btn4_36.Text <> "" Then frmCyvibex.Btn4_36.Visible = True
        If frmCyvibex.Btn4_37.Text <> "" Then frmCyvibex.Btn4_37.Visible = True
        If frmCyvibex.Btn4_38.Text <> "" Then frmCyvibex.Btn4_38.Visible = True
        If frmCyvibex.Btn4_39.Text <> "" Then frmCyvibex.Btn4_39.Visible = True
        If frmCyvibex.Btn4_40.Text <> "" Then frmCyvibex.Btn4_40.Visible = True
        If frmCyvibex.Btn4_41.Text <> "" Then frmCyvibex.Btn4_41.Visible = True
        If frmCyvibex.Btn4_42.Text <> "" Then frmCyvibex.Btn4_42.Visible = True
        If frmCyvibex.Btn4_43.Text <> "" Then frmCyvibex.Btn4_43.Visible = True
        ' Btn4_44 is the last entry, so no list in this dropdown can show more than 44 items.
        If frmCyvibex.Btn4_44.Text <> "" Then frmCyvibex.Btn4_44.Visible = True


        '****************************************************************************
        'Check ToolTipText Of Btn4******************************************************
        '****************************************************************************
        If frmCyvibex.Btn4.ToolTipText = "Pipe 2 ASME Class" Then
            ' The tooltip tests below compare exact strings. If a tooltip is renamed without
            ' matching the text here, no entry is ticked. The blocks are separate Ifs, but the
            ' tooltip strings differ, so at most one block runs.
            If ASMEClass2 = "150#" Then frmCyvibex.Btn4_1.Checked = True
            ' Like Visible above, Checked is only ever set to True in this method and never
            ' cleared. A tick left on an entry by an earlier call therefore stays unless Checked
            ' was reset before this call. The class value needs its trailing "#"; for example
            ' "300" without it ticks nothing.
            If ASMEClass2 = "300#" Then frmCyvibex.Btn4_2.Checked = True
            If ASMEClass2 = "400#" Then frmCyvibex.Btn4_3.Checked = True
            If ASMEClass2 = "600#" Then frmCyvibex.Btn4_4.Checked = True
            If ASMEClass2 = "900#" Then frmCyvibex.Btn4_5.Checked = True
            If ASMEClass2 = "1500#" Then frmCyvibex.Btn4_6.Checked = True
            ' The class list fills entries 1 to 7, with "400#" at entry 3 between "300#" and
            ' "600#". Entries 8 to 44 get no tick from this block, and a value that is not one of
            ' these seven texts ticks none.
            If ASMEClass2 = "2500#" Then frmCyvibex.Btn4_7.Checked = True
        End If

        ' Entries 1 and 2 are reused here, so their meaning depends on the tooltip. Under "Full or
        ' Empty", Btn4_1 stands for "Full", while under the class list it stands for "150#".
        If frmCyvibex.Btn4.ToolTipText = "Full or Empty" Then
            ' Only the exact texts "Full" and "Empty" tick an entry.
            If FullorEmpty = "Full" Then frmCyvibex.Btn4_1.Checked = True
            ' Each test in a block compares the same variable with a different text, so a single
            ' value can tick at most one entry in the block.
            If FullorEmpty = "Empty" Then frmCyvibex.Btn4_2.Checked = True
        End If

        ' Face and FullorEmpty both use only entries 1 and 2. Any further entry shown by the
        ' checks at the top keeps its visibility but is never ticked by these blocks.
        If frmCyvibex.Btn4.ToolTipText = "Face Type" Then
            ' Only "RF" and "RTJ" tick an entry. Any other facing value leaves both unticked.
            If Face = "RF" Then frmCyvibex.Btn4_1.Checked = True
            ' A value with extra spaces, such as "RF ", does not equal "RF" and ticks nothing.
            If Face = "RTJ" Then frmCyvibex.Btn4_2.Checked = True
        End If


        ' This is the only block driven by a number instead of a text, so the value is compared
        ' with the whole numbers 1 to 9.
        If frmCyvibex.Btn4.ToolTipText = "Pipe 2 Insulation Thickness" Then
            ' InsThk2Index is 1-based and maps straight to entries 1 to 9. An index of 0, or above
            ' 9, ticks nothing.
            If InsThk2Index = 1 Then frmCyvibex.Btn4_1.Checked = True
            ' For example, InsThk2Index 2 matches only this test and ticks Btn4_2. A negative
            ' index matches none of the nine tests.
            If InsThk2Index = 2 Then frmCyvibex.Btn4_2.Checked = True
            If InsThk2Index = 3 Then frmCyvibex.Btn4_3.Checked = True
            If InsThk2Index = 4 Then frmCyvibex.Btn4_4.Checked = True
            If InsThk2Index = 5 Then frmCyvibex.Btn4_5.Checked = True
            If InsThk2Index = 6 Then frmCyvibex.Btn4_6.Checked = True
            If InsThk2Index = 7 Then frmCyvibex.Btn4_7.Checked = True
            If InsThk2Index = 8 Then frmCyvibex.Btn4_8.Checked = True
            ' Entry 9 is the last insulation thickness entry, and entries 10 to 44 stay unticked
            ' by this block.
            If InsThk2Index = 9 Then frmCyvibex.Btn4_9.Checked = True
        End If

        ' Sch is compared as text, so "40" and "040" are different values, and only the exact
        ' spellings below tick an entry.
        If frmCyvibex.Btn4.ToolTipText = "Schedule" Then
            ' The entry positions must follow the order of the schedule texts in the menu. "5" and
            ' "5s", "10" and "10s", "40" and "40s", and "80" and "80s" are separate entries, as
            ' are STD, XS and XXS.
            If Sch = "5s" Then frmCyvibex.Btn4_1.Checked = True
            ' With 18 schedule texts, the list fills entries 1 to 18. For example, Sch "40" ticks
            ' Btn4_9, two places after "40s" at Btn4_7, because "STD" sits between them.
            If Sch = "5" Then frmCyvibex.Btn4_2.Checked = True
            If Sch = "10s" Then frmCyvibex.Btn4_3.Checked = True
            If Sch = "10" Then frmCyvibex.Btn4_4.Checked = True
            If Sch = "20" Then frmCyvibex.Btn4_5.Checked = True
            If Sch = "30" Then frmCyvibex.Btn4_6.Checked = True
            If Sch = "40s" Then frmCyvibex.Btn4_7.Checked = True
            ' "STD" at Btn4_8, "XS" at Btn4_12 and "XXS" at Btn4_18 sit among the numbered
            ' schedules, not at the end. Inserting a schedule text in the menu shifts every later
            ' position here as well.
            If Sch = "STD" Then frmCyvibex.Btn4_8.Checked = True
            If Sch = "40" Then frmCyvibex.Btn4_9.Checked = True
            If Sch = "60" Then frmCyvibex.Btn4_10.Checked = True
            If Sch = "80s" Then frmCyvibex.Btn4_11.Checked = True
            If Sch = "XS" Then frmCyvibex.Btn4_12.Checked = True
            If Sch = "80" Then frmCyvibex.Btn4_13.Checked = True
            If Sch = "100" Then frmCyvibex.Btn4_14.Checked = True
            If Sch = "120" Then frmCyvibex.Btn4_15.Checked = True
            If Sch = "140" Then frmCyvibex.Btn4_16.Checked = True
            If Sch = "160" Then frmCyvibex.Btn4_17.Checked = True
            ' A Sch value that is not one of these 18 texts leaves the whole schedule list
            ' unticked.
            If Sch = "XXS" Then frmCyvibex.Btn4_18.Checked = True
        End If

        ' Unlike the other blocks, the position here is computed, not listed. The same expression
        ' is worked out again on each of the 44 lines, and each line compares it with a different
        ' number, so at most one entry is ticked.
        If frmCyvibex.Btn4.ToolTipText = "Pipe 2 Size" Then
            ' SmallSize - LowerLimit + 1 gives the 1-based position of the size in the list that
            ' starts at LowerLimit. For example, LowerLimit 3 and SmallSize 5 give 5 - 3 + 1 = 3,
            ' which ticks Btn4_3. If SmallSize equals LowerLimit, the result is 1 and Btn4_1 is
            ' ticked.
            If SmallSize - LowerLimit + 1 = 1 Then frmCyvibex.Btn4_1.Checked = True
            ' A result below 1 or above 44 ticks nothing. For example, LowerLimit 3 with SmallSize
            ' 2 gives 2 - 3 + 1 = 0, and LowerLimit 3 with SmallSize 48 gives 48 - 3 + 1 = 46, so
            ' both leave every entry unticked.
            If SmallSize - LowerLimit + 1 = 2 Then frmCyvibex.Btn4_2.Checked = True
            If SmallSize - LowerLimit + 1 = 3 Then frmCyvibex.Btn4_3.Checked = True
            If SmallSize - LowerLimit + 1 = 4 Then frmCyvibex.Btn4_4.Checked = True
            If SmallSize - LowerLimit + 1 = 5 Then frmCyvibex.Btn4_5.Checked = True
            If SmallSize - LowerLimit + 1 = 6 Then frmCyvibex.Btn4_6.Checked = True
            If SmallSize - LowerLimit + 1 = 7 Then frmCyvibex.Btn4_7.Checked = True
            If SmallSize - LowerLimit + 1 = 8 Then frmCyvibex.Btn4_8.Checked = True
            If SmallSize - LowerLimit + 1 = 9 Then frmCyvibex.Btn4_9.Checked = True
            If SmallSize - LowerLimit + 1 = 10 Then frmCyvibex.Btn4_10.Checked = True
            If SmallSize - LowerLimit + 1 = 11 Then frmCyvibex.Btn4_11.Checked = True
            If SmallSize - LowerLimit + 1 = 12 Then frmCyvibex.Btn4_12.Checked = True
            If SmallSize - LowerLimit + 1 = 13 Then frmCyvibex.Btn4_13.Checked = True
            If SmallSize - LowerLimit + 1 = 14 Then frmCyvibex.Btn4_14.Checked = True
            If SmallSize - LowerLimit + 1 = 15 Then frmCyvibex.Btn4_15.Checked = True
            If SmallSize - LowerLimit + 1 = 16 Then frmCyvibex.Btn4_16.Checked = True
            If SmallSize - LowerLimit + 1 = 17 Then frmCyvibex.Btn4_17.Checked = True
            If SmallSize - LowerLimit + 1 = 18 Then frmCyvibex.Btn4_18.Checked = True
            If SmallSize - LowerLimit + 1 = 19 Then frmCyvibex.Btn4_19.Checked = True
            If SmallSize - LowerLimit + 1 = 20 Then frmCyvibex.Btn4_20.Checked = True
            If SmallSize - LowerLimit + 1 = 21 Then frmCyvibex.Btn4_21.Checked = True
            If SmallSize - LowerLimit + 1 = 22 Then frmCyvibex.Btn4_22.Checked = True
            ' The size list is the only one that can use the full range of entries. With
            ' LowerLimit 1, SmallSize 23 gives 23 - 1 + 1 = 23 and ticks Btn4_23.
            If SmallSize - LowerLimit + 1 = 23 Then frmCyvibex.Btn4_23.Checked = True
            If SmallSize - LowerLimit + 1 = 24 Then frmCyvibex.Btn4_24.Checked = True
            If SmallSize - LowerLimit + 1 = 25 Then frmCyvibex.Btn4_25.Checked = True
            If SmallSize - LowerLimit + 1 = 26 Then frmCyvibex.Btn4_26.Checked = True
            If SmallSize - LowerLimit + 1 = 27 Then frmCyvibex.Btn4_27.Checked = True
            If SmallSize - LowerLimit + 1 = 28 Then frmCyvibex.Btn4_28.Checked = True
            If SmallSize - LowerLimit + 1 = 29 Then frmCyvibex.Btn4_29.Checked = True
            If SmallSize - LowerLimit + 1 = 30 Then frmCyvibex.Btn4_30.Checked = True
            If SmallSize - LowerLimit + 1 = 31 Then frmCyvibex.Btn4_31.Checked = True
            If SmallSize - LowerLimit + 1 = 32 Then frmCyvibex.Btn4_32.Checked = True
            If SmallSize - LowerLimit + 1 = 33 Then frmCyvibex.Btn4_33.Checked = True
            If SmallSize - LowerLimit + 1 = 34 Then frmCyvibex.Btn4_34.Checked = True
            If SmallSize - LowerLimit + 1 = 35 Then frmCyvibex.Btn4_35.Checked = True
            If SmallSize - LowerLimit + 1 = 36 Then frmCyvibex.Btn4_36.Checked = True
            If SmallSize - LowerLimit + 1 = 37 Then frmCyvibex.Btn4_37.Checked = True
            If SmallSize - LowerLimit + 1 = 38 Then frmCyvibex.Btn4_38.Checked = True
            If SmallSize - LowerLimit + 1 = 39 Then frmCyvibex.Btn4_39.Checked = True
            If SmallSize - LowerLimit + 1 = 40 Then frmCyvibex.Btn4_40.Checked = True
            If SmallSize - LowerLimit + 1 = 41 Then frmCyvibex.Btn4_41.Checked = True
            If SmallSize - LowerLimit + 1 = 42 Then frmCyvibex.Btn4_42.Checked = True
            If SmallSize - LowerLimit + 1 = 43 Then frmCyvibex.Btn4_43.Checked = True
            ' Btn4_44 is the highest position that can be ticked, so only 44 sizes counted from
            ' LowerLimit can get a tick. With LowerLimit 3, the largest SmallSize that is ticked
            ' is 46.
            If SmallSize - LowerLimit + 1 = 44 Then frmCyvibex.Btn4_44.Checked = True
        End If


    End Sub

End Module
