' Brings the Btn2 drop-down on frmCyvibex in line with the program's current selections each time
' it is called. First it sizes the six status-strip labels to match their buttons. Next it shows
' each of the 44 Btn2 sub-items that carries text. Then it reads Btn2's tooltip to choose which
' module-level value (valve class, table, schedule, PN, material, insulation, API rating, ASME
' class, rating, wall thickness or small size) picks the item to tick. Items are only ever made
' visible or checked, never hidden or unchecked, so a visible item or check mark left from an
' earlier state stays as it was unless cleared before the call.
Partial Module Module1

    ''' <summary>
    ''' Takes no arguments and returns nothing. It works entirely through the form's controls and
    ''' module-level variables, so its result depends on what those hold at the moment of the call,
    ''' including the item texts and Btn2's tooltip.
    ''' </summary>
    Sub PaintBtn2()
        With frmCyvibex

            ' Each status-strip label gets the width of the toolbar button with the same number,
            ' so Btn1 through Btn6 each line up with their label. This step runs whatever Btn2's
            ' tooltip says.
            .StatusStrip_Btn1_Label.Width = .Btn1.Width
            .StatusStrip_Btn2_Label.Width = .Btn2.Width
            .StatusStrip_Btn3_Label.Width = .Btn3.Width
            .StatusStrip_Btn4_Label.Width = .Btn4.Width
            .StatusStrip_Btn5_Label.Width = .Btn5.Width
            .StatusStrip_Btn6_Label.Width = .Btn6.Width


            ' An item is shown when its Text is not empty. An empty item is left alone rather than
            ' hidden, so it keeps whatever Visible state it already had. For a list filled with
            ' seven entries in Btn2_1 to Btn2_7, exactly those seven turn visible here, and the
            ' remaining items show only if they were already visible.
            If .Btn2_1.Text <> "" Then .Btn2_1.Visible = True
            If .Btn2_2.Text <> "" Then .Btn2_2.Visible = True
            If .Btn2_3.Text <> "" Then .Btn2_3.Visible = True
            If .Btn2_4.Text <> "" Then .Btn2_4.Visible = True
            If .Btn2_5.Text <> "" Then .Btn2_5.Visible = True
            If .Btn2_6.Text <> "" Then .Btn2_6.Visible = True
            If .Btn2_7.Text <> "" Then .Btn2_7.Visible = True
            If .Btn2_8.Text <> "" Then .Btn2_8.Visible = True
            If .Btn2_9.Text <> "" Then .Btn2_9.Visible = True
            If .Btn2_10.Text <> "" Then .Btn2_10.Visible = True

            ' Items 11 to 20 follow the same rule. The ten-item groups are only a layout of the
            ' source; each line is independent of the others.
            If .Btn2_11.Text <> "" Then .Btn2_11.Visible = True
            If .Btn2_12.Text <> "" Then .Btn2_12.Visible = True
            If .Btn2_13.Text <> "" Then .Btn2_13.Visible = True
            If .Btn2_14.Text <> "" Then .Btn2_14.Visible = True
            If .Btn2_15.Text <> "" Then .Btn2_15.Visible = True
            If .Btn2_16.Text <> "" Then .Btn2_16.Visible = True
            If .Btn2_17.Text <> "" Then .Btn2_17.Visible = True
            If .Btn2_18.Text <> "" Then .Btn2_18.Visible = True
            If .Btn2_19.Text <> "" Then .Btn2_19.Visible = True
            If .Btn2_20.Text <> "" Then .Btn2_20.Visible = True

            ' Items 21 to 30, same text test.
            If .Btn2_21.Text <> "" Then .Btn2_21.Visible = True
            If .Btn2_22.Text <> "" Then .Btn2_22.Visible = True
            If .Btn2_23.Text <> "" Then .Btn2_23.Visible = True
            If .Btn2_24.Text <> "" Then .Btn2_24.Visible = True
            If .Btn2_25.Text <> "" Then .Btn2_25.Visible = True
            If .Btn2_26.Text <> "" Then .Btn2_26.Visible = True
            If .Btn2_27.Text <> "" Then .Btn2_27.Visible = True
            If .Btn2_28.Text <> "" Then .Btn2_28.Visible = True
            If .Btn2_29.Text <> "" Then .Btn2_29.Visible = True
            If .Btn2_30.Text <> "" Then .Btn2_30.Visible = True

            ' Items 31 to 40, same text test.
            If .Btn2_31.Text <> "" Then .Btn2_31.Visible = True
            If .Btn2_32.Text <> "" Then .Btn2_32.Visible = True
            If .Btn2_33.Text <> "" Then .Btn2_33.Visible = True
            If .Btn2_34.Text <> "" Then .Btn2_34.Visible = True
            If .Btn2_35.Text <> "" Then .Btn2_35.Visible = True
            If .Btn2_36.Text <> "" Then .Btn2_36.Visible = True
            If .Btn2_37.Text <> "" Then .Btn2_37.Visible = True
            If .Btn2_38.Text <> "" Then .Btn2_38.Visible = True
            If .Btn2_39.Text <> "" Then .Btn2_39.Visible = True
            If .Btn2_40.Text <> "" Then .Btn2_40.Visible = True


            ' Items 41 to 44 close the set; no item past Btn2_44 is referenced anywhere in this
            ' procedure.
            If .Btn2_41.Text <> "" Then .Btn2_41.Visible = True
            If .Btn2_42.Text <> "" Then .Btn2_42.Visible = True
            If .Btn2_43.Text <> "" Then .Btn2_43.Visible = True
            If .Btn2_44.Text <> "" Then .Btn2_44.Visible = True


            '==================================================================================================
            If .Btn2.ToolTipText = "Valve Class" Then
                ' Each block below runs only when the tooltip equals its literal exactly as a
                ' string. A tooltip that matches none of them leaves every item unchecked. The
                ' blocks are not joined by Else, but one tooltip can equal only one literal, so at
                ' most one block's value is applied. Here "800#" ticks the first item and "1500#"
                ' the second; any other ValveClass value ticks nothing.
                If ValveClass = "800#" Then .Btn2_1.Checked = True
                If ValveClass = "1500#" Then .Btn2_2.Checked = True
            End If

            If .Btn2.ToolTipText = "BS Table" Then

                ' The ten table letters map by position: A to Btn2_1 through T to Btn2_10, so
                ' Table = "H" ticks Btn2_5. This relies on the menu listing the letters in this
                ' same order. A letter not in the list, such as "B", ticks nothing.
                If Table = "A" Then .Btn2_1.Checked = True
                If Table = "D" Then .Btn2_2.Checked = True
                If Table = "E" Then .Btn2_3.Checked = True
                If Table = "F" Then .Btn2_4.Checked = True
                If Table = "H" Then .Btn2_5.Checked = True
                If Table = "J" Then .Btn2_6.Checked = True
                If Table = "K" Then .Btn2_7.Checked = True
                If Table = "R" Then .Btn2_8.Checked = True
                If Table = "S" Then .Btn2_9.Checked = True
                If Table = "T" Then .Btn2_10.Checked = True

            End If

            If .Btn2.ToolTipText = "Schedule" Then

                ' Eighteen schedule strings map to items 1 to 18 in the order written. The match
                ' is on text, so "40" and "40s" are different values: "40s" ticks Btn2_7 and "40"
                ' ticks Btn2_9, while "STD" lands on Btn2_8 between them.
                If Sch = "5s" Then .Btn2_1.Checked = True
                If Sch = "5" Then .Btn2_2.Checked = True
                If Sch = "10s" Then .Btn2_3.Checked = True
                If Sch = "10" Then .Btn2_4.Checked = True
                If Sch = "20" Then .Btn2_5.Checked = True
                If Sch = "30" Then .Btn2_6.Checked = True
                If Sch = "40s" Then .Btn2_7.Checked = True
                If Sch = "STD" Then .Btn2_8.Checked = True
                If Sch = "40" Then .Btn2_9.Checked = True
                If Sch = "60" Then .Btn2_10.Checked = True
                If Sch = "80s" Then .Btn2_11.Checked = True
                If Sch = "XS" Then .Btn2_12.Checked = True
                If Sch = "80" Then .Btn2_13.Checked = True
                If Sch = "100" Then .Btn2_14.Checked = True
                If Sch = "120" Then .Btn2_15.Checked = True
                If Sch = "140" Then .Btn2_16.Checked = True
                If Sch = "160" Then .Btn2_17.Checked = True
                If Sch = "XXS" Then .Btn2_18.Checked = True
            End If

            '=================================================================================================
            If .Btn2.ToolTipText = "PN" Then

                ' Pressure classes are held and compared as strings. So "2.5" ticks Btn2_1, but a
                ' value written as "2.50" would match nothing. "16" ticks Btn2_4, and "400" ticks
                ' the last one, Btn2_12.
                If DinClass = "2.5" Then .Btn2_1.Checked = True
                If DinClass = "6" Then .Btn2_2.Checked = True
                If DinClass = "10" Then .Btn2_3.Checked = True
                If DinClass = "16" Then .Btn2_4.Checked = True
                If DinClass = "25" Then .Btn2_5.Checked = True
                If DinClass = "40" Then .Btn2_6.Checked = True
                If DinClass = "63" Then .Btn2_7.Checked = True
                If DinClass = "100" Then .Btn2_8.Checked = True
                If DinClass = "160" Then .Btn2_9.Checked = True
                If DinClass = "250" Then .Btn2_10.Checked = True
                If DinClass = "320" Then .Btn2_11.Checked = True
                If DinClass = "400" Then .Btn2_12.Checked = True


            End If

            '=============================================================================================================

            If .Btn2.ToolTipText = "Material" Then
                ' Material must equal the full name exactly: "Carbon Steel" ticks Btn2_1 and
                ' "Stainless Steel" ticks Btn2_2.
                If Material = "Carbon Steel" Then .Btn2_1.Checked = True
                If Material = "Stainless Steel" Then .Btn2_2.Checked = True
            End If
            '============================================================================================



            If .Btn2.ToolTipText = "Pipe 1 Insulation Thickness" Then
                ' The insulation index is used directly as the item number, from 1 to 9, so
                ' InsThkIndex = 4 ticks Btn2_4. Zero, a negative value or anything above 9 ticks
                ' nothing.
                If InsThkIndex = 1 Then .Btn2_1.Checked = True
                If InsThkIndex = 2 Then .Btn2_2.Checked = True
                If InsThkIndex = 3 Then .Btn2_3.Checked = True
                If InsThkIndex = 4 Then .Btn2_4.Checked = True
                If InsThkIndex = 5 Then .Btn2_5.Checked = True
                If InsThkIndex = 6 Then .Btn2_6.Checked = True
                If InsThkIndex = 7 Then .Btn2_7.Checked = True
                If InsThkIndex = 8 Then .Btn2_8.Checked = True
                If InsThkIndex = 9 Then .Btn2_9.Checked = True


            End If
            '===========================================================================================

            '============================================================================================

            If .Btn2.ToolTipText = "API Rating" Then

                ' API rating uses the same direct index scheme, covering items 1 to 6, so
                ' APIRatingIndex = 3 ticks Btn2_3; values outside 1 to 6 tick nothing.
                If APIRatingIndex = 1 Then .Btn2_1.Checked = True
                If APIRatingIndex = 2 Then .Btn2_2.Checked = True

                If APIRatingIndex = 3 Then .Btn2_3.Checked = True

                If APIRatingIndex = 4 Then .Btn2_4.Checked = True

                If APIRatingIndex = 5 Then .Btn2_5.Checked = True

                If APIRatingIndex = 6 Then .Btn2_6.Checked = True

            End If

            '============================================================================================

            If .Btn2.ToolTipText = "Pipe 1 ASME Class" Then

                ' Seven ASME classes map to items 1 to 7; for example, "900#" ticks Btn2_5. This
                ' block and the next read the same ASMEClass variable with the same mapping. A
                ' change to the class list has to be made in both to keep the two tooltips
                ' consistent.
                If ASMEClass = "150#" Then .Btn2_1.Checked = True
                If ASMEClass = "300#" Then .Btn2_2.Checked = True
                If ASMEClass = "400#" Then .Btn2_3.Checked = True
                If ASMEClass = "600#" Then .Btn2_4.Checked = True
                If ASMEClass = "900#" Then .Btn2_5.Checked = True
                If ASMEClass = "1500#" Then .Btn2_6.Checked = True
                If ASMEClass = "2500#" Then .Btn2_7.Checked = True

            End If

            '=====================================================================================================

            If .Btn2.ToolTipText = "ASME Class" Then

                ' For the plain "ASME Class" tooltip, the mapping is identical to the "Pipe 1 ASME
                ' Class" block above. The tooltip can equal only one of the two literals, so at
                ' most one of them acts.
                If ASMEClass = "150#" Then .Btn2_1.Checked = True
                If ASMEClass = "300#" Then .Btn2_2.Checked = True
                If ASMEClass = "400#" Then .Btn2_3.Checked = True
                If ASMEClass = "600#" Then .Btn2_4.Checked = True
                If ASMEClass = "900#" Then .Btn2_5.Checked = True
                If ASMEClass = "1500#" Then .Btn2_6.Checked = True
                If ASMEClass = "2500#" Then .Btn2_7.Checked = True

            End If

            '=====================================================================================================

            If .Btn2.ToolTipText = "Rating" Then

                ' Four ratings map to items 1 to 4, so "6000#" ticks Btn2_3 and "9000#" ticks
                ' Btn2_4.
                If Rating = "2000#" Then .Btn2_1.Checked = True
                If Rating = "3000#" Then .Btn2_2.Checked = True
                If Rating = "6000#" Then .Btn2_3.Checked = True
                If Rating = "9000#" Then .Btn2_4.Checked = True

            End If

            '=================================================================================================

            If .Btn2.ToolTipText = "Wall Thickness" Then

                If .Btn2_1.Text <> "" Then .Btn2_1.Visible = True
                If .Btn2_2.Text <> "" Then .Btn2_2.Visible = True
                If .Btn2_3.Text <> "" Then .Btn2_3.Visible = True
                If .Btn2_4.Text <> "" Then .Btn2_4.Visible = True
                If .Btn2_5.Text <> "" Then .Btn2_5.Visible = True
                If .Btn2_6.Text <> "" Then .Btn2_6.Visible = True
                If .Btn2_7.Text <> "" Then .Btn2_7.Visible = True
                If .Btn2_8.Text <> "" Then .Btn2_8.Visible = True
                If .Btn2_9.Text <> "" Then .Btn2_9.Visible = True
                If .Btn2_10.Text <> "" Then .Btn2_10.Visible = True

                If .Btn2_11.Text <> "" Then .Btn2_11.Visible = True
                If .Btn2_12.Text <> "" Then .Btn2_12.Visible = True
                If .Btn2_13.Text <> "" Then .Btn2_13.Visible = True
                If .Btn2_14.Text <> "" Then .Btn2_14.Visible = True
                If .Btn2_15.Text <> "" Then .Btn2_15.Visible = True
                If .Btn2_16.Text <> "" Then .Btn2_16.Visible = True
                If .Btn2_17.Text <> "" Then .Btn2_17.Visible = True
                If .Btn2_18.Text <> "" Then .Btn2_18.Visible = True
                If .Btn2_19.Text <> "" Then .Btn2_19.Visible = True
                If .Btn2_20.Text <> "" Then .Btn2_20.Visible = True

                If .Btn2_21.Text <> "" Then .Btn2_21.Visible = True
                If .Btn2_22.Text <> "" Then .Btn2_22.Visible = True
                If .Btn2_23.Text <> "" Then .Btn2_23.Visible = True
                If .Btn2_24.Text <> "" Then .Btn2_24.Visible = True
                If .Btn2_25.Text <> "" Then .Btn2_25.Visible = True
                If .Btn2_26.Text <> "" Then .Btn2_26.Visible = True
                If .Btn2_27.Text <> "" Then .Btn2_27.Visible = True
                If .Btn2_28.Text <> "" Then .Btn2_28.Visible = True
                If .Btn2_29.Text <> "" Then .Btn2_29.Visible = True
                If .Btn2_30.Text <> "" Then .Btn2_30.Visible = True

                If .Btn2_31.Text <> "" Then .Btn2_31.Visible = True
                If .Btn2_32.Text <> "" Then .Btn2_32.Visible = True
                If .Btn2_33.Text <> "" Then .Btn2_33.Visible = True
                If .Btn2_34.Text <> "" Then .Btn2_34.Visible = True
                If .Btn2_35.Text <> "" Then .Btn2_35.Visible = True
                If .Btn2_36.Text <> "" Then .Btn2_36.Visible = True
                If .Btn2_37.Text <> "" Then .Btn2_37.Visible = True
                If .Btn2_38.Text <> "" Then .Btn2_38.Visible = True
                If .Btn2_39.Text <> "" Then .Btn2_39.Visible = True
                If .Btn2_40.Text <> "" Then .Btn2_40.Visible = True

                If .Btn2_41.Text <> "" Then .Btn2_41.Visible = True
                If .Btn2_42.Text <> "" Then .Btn2_42.Visible = True
                If .Btn2_43.Text <> "" Then .Btn2_43.Visible = True
                If .Btn2_44.Text <> "" Then .Btn2_44.Visible = True


                ' Wall thickness is matched on item text rather than position. The target string
                ' is PipeWallThk joined with Inchsign, and each of the 44 items is compared
                ' against it. Joining with & turns a number into its default text form, so the
                ' item text must be written the same way for a match. If two items carry the same
                ' text, both get ticked.
                If .Btn2_1.Text = PipeWallThk & Inchsign Then .Btn2_1.Checked = True
                If .Btn2_2.Text = PipeWallThk & Inchsign Then .Btn2_2.Checked = True
                If .Btn2_3.Text = PipeWallThk & Inchsign Then .Btn2_3.Checked = True
                If .Btn2_4.Text = PipeWallThk & Inchsign Then .Btn2_4.Checked = True
                If .Btn2_5.Text = PipeWallThk & Inchsign Then .Btn2_5.Checked = True
                If .Btn2_6.Text = PipeWallThk & Inchsign Then .Btn2_6.Checked = True
                If .Btn2_7.Text = PipeWallThk & Inchsign Then .Btn2_7.Checked = True
                If .Btn2_8.Text = PipeWallThk & Inchsign Then .Btn2_8.Checked = True
                If .Btn2_9.Text = PipeWallThk & Inchsign Then .Btn2_9.Checked = True
                If .Btn2_10.Text = PipeWallThk & Inchsign Then .Btn2_10.Checked = True

                ' Items 11 to 20 are tested against the same target text.
                If .Btn2_11.Text = PipeWallThk & Inchsign Then .Btn2_11.Checked = True
                If .Btn2_12.Text = PipeWallThk & Inchsign Then .Btn2_12.Checked = True
                If .Btn2_13.Text = PipeWallThk & Inchsign Then .Btn2_13.Checked = True
                If .Btn2_14.Text = PipeWallThk & Inchsign Then .Btn2_14.Checked = True
                If .Btn2_15.Text = PipeWallThk & Inchsign Then .Btn2_15.Checked = True
                If .Btn2_16.Text = PipeWallThk & Inchsign Then .Btn2_16.Checked = True
                If .Btn2_17.Text = PipeWallThk & Inchsign Then .Btn2_17.Checked = True
                If .Btn2_18.Text = PipeWallThk & Inchsign Then .Btn2_18.Checked = True
                If .Btn2_19.Text = PipeWallThk & Inchsign Then .Btn2_19.Checked = True
                If .Btn2_20.Text = PipeWallThk & Inchsign Then .Btn2_20.Checked = True

                ' Items 21 to 30, same target text.
                If .Btn2_21.Text = PipeWallThk & Inchsign Then .Btn2_21.Checked = True
                If .Btn2_22.Text = PipeWallThk & Inchsign Then .Btn2_22.Checked = True
                If .Btn2_23.Text = PipeWallThk & Inchsign Then .Btn2_23.Checked = True
                If .Btn2_24.Text = PipeWallThk & Inchsign Then .Btn2_24.Checked = True
                If .Btn2_25.Text = PipeWallThk & Inchsign Then .Btn2_25.Checked = True
                If .Btn2_26.Text = PipeWallThk & Inchsign Then .Btn2_26.Checked = True
                If .Btn2_27.Text = PipeWallThk & Inchsign Then .Btn2_27.Checked = True
                If .Btn2_28.Text = PipeWallThk & Inchsign Then .Btn2_28.Checked = True
                If .Btn2_29.Text = PipeWallThk & Inchsign Then .Btn2_29.Checked = True
                If .Btn2_30.Text = PipeWallThk & Inchsign Then .Btn2_30.Checked = True

                ' Items 31 to 40, same target text.
                If .Btn2_31.Text = PipeWallThk & Inchsign Then .Btn2_31.Checked = True
                If .Btn2_32.Text = PipeWallThk & Inchsign Then .Btn2_32.Checked = True
                If .Btn2_33.Text = PipeWallThk & Inchsign Then .Btn2_33.Checked = True
                If .Btn2_34.Text = PipeWallThk & Inchsign Then .Btn2_34.Checked = True
                If .Btn2_35.Text = PipeWallThk & Inchsign Then .Btn2_35.Checked = True
                If .Btn2_36.Text = PipeWallThk & Inchsign Then .Btn2_36.Checked = True
                If .Btn2_37.Text = PipeWallThk & Inchsign Then .Btn2_37.Checked = True
                If .Btn2_38.Text = PipeWallThk & Inchsign Then .Btn2_38.Checked = True
                If .Btn2_39.Text = PipeWallThk & Inchsign Then .Btn2_39.Checked = True
                If .Btn2_40.Text = PipeWallThk & Inchsign Then .Btn2_40.Checked = True

                ' Items 41 to 44 are the last ones tested. Unlike the size block below, wall
                ' thickness reaches every one of the 44 items.
                If .Btn2_41.Text = PipeWallThk & Inchsign Then .Btn2_41.Checked = True
                If .Btn2_42.Text = PipeWallThk & Inchsign Then .Btn2_42.Checked = True
                If .Btn2_43.Text = PipeWallThk & Inchsign Then .Btn2_43.Checked = True
                If .Btn2_44.Text = PipeWallThk & Inchsign Then .Btn2_44.Checked = True
            End If

            '=========================================================================================================
            If .Btn2.ToolTipText = "Small Size" Or .Btn2.ToolTipText = "Branch Size" Then

                ' The item position is SmallSize minus LowerLimit plus one, so position one
                ' corresponds to SmallSize equal to LowerLimit. For SmallSize = 5 and LowerLimit =
                ' 3, the position is 5 - 3 + 1 = 3 and Btn2_3 is ticked. A SmallSize below
                ' LowerLimit gives zero or less and ticks nothing. The "Small Size" and "Branch
                ' Size" tooltips share this one mapping.
                If SmallSize - LowerLimit + 1 = 1 Then .Btn2_1.Checked = True
                If SmallSize - LowerLimit + 1 = 2 Then .Btn2_2.Checked = True
                If SmallSize - LowerLimit + 1 = 3 Then .Btn2_3.Checked = True
                If SmallSize - LowerLimit + 1 = 4 Then .Btn2_4.Checked = True
                If SmallSize - LowerLimit + 1 = 5 Then .Btn2_5.Checked = True
                If SmallSize - LowerLimit + 1 = 6 Then .Btn2_6.Checked = True
                If SmallSize - LowerLimit + 1 = 7 Then .Btn2_7.Checked = True
                If SmallSize - LowerLimit + 1 = 8 Then .Btn2_8.Checked = True
                If SmallSize - LowerLimit + 1 = 9 Then .Btn2_9.Checked = True
                If SmallSize - LowerLimit + 1 = 10 Then .Btn2_10.Checked = True

                ' Positions 11 to 20 use the same offset formula.
                If SmallSize - LowerLimit + 1 = 11 Then .Btn2_11.Checked = True
                If SmallSize - LowerLimit + 1 = 12 Then .Btn2_12.Checked = True
                If SmallSize - LowerLimit + 1 = 13 Then .Btn2_13.Checked = True
                If SmallSize - LowerLimit + 1 = 14 Then .Btn2_14.Checked = True
                If SmallSize - LowerLimit + 1 = 15 Then .Btn2_15.Checked = True
                If SmallSize - LowerLimit + 1 = 16 Then .Btn2_16.Checked = True
                If SmallSize - LowerLimit + 1 = 17 Then .Btn2_17.Checked = True
                If SmallSize - LowerLimit + 1 = 18 Then .Btn2_18.Checked = True
                If SmallSize - LowerLimit + 1 = 19 Then .Btn2_19.Checked = True
                If SmallSize - LowerLimit + 1 = 20 Then .Btn2_20.Checked = True

                ' Positions 21 to 30 use the same offset formula.
                If SmallSize - LowerLimit + 1 = 21 Then .Btn2_21.Checked = True
                If SmallSize - LowerLimit + 1 = 22 Then .Btn2_22.Checked = True
                If SmallSize - LowerLimit + 1 = 23 Then .Btn2_23.Checked = True
                If SmallSize - LowerLimit + 1 = 24 Then .Btn2_24.Checked = True
                If SmallSize - LowerLimit + 1 = 25 Then .Btn2_25.Checked = True
                If SmallSize - LowerLimit + 1 = 26 Then .Btn2_26.Checked = True
                If SmallSize - LowerLimit + 1 = 27 Then .Btn2_27.Checked = True
                If SmallSize - LowerLimit + 1 = 28 Then .Btn2_28.Checked = True
                If SmallSize - LowerLimit + 1 = 29 Then .Btn2_29.Checked = True
                If SmallSize - LowerLimit + 1 = 30 Then .Btn2_30.Checked = True

                ' Positions 31 to 40 are the highest this block checks. A position from 41 to 44
                ' ticks no item, even though those items can be visible.
                If SmallSize - LowerLimit + 1 = 31 Then .Btn2_31.Checked = True
                If SmallSize - LowerLimit + 1 = 32 Then .Btn2_32.Checked = True
                If SmallSize - LowerLimit + 1 = 33 Then .Btn2_33.Checked = True
                If SmallSize - LowerLimit + 1 = 34 Then .Btn2_34.Checked = True
                If SmallSize - LowerLimit + 1 = 35 Then .Btn2_35.Checked = True
                If SmallSize - LowerLimit + 1 = 36 Then .Btn2_36.Checked = True
                If SmallSize - LowerLimit + 1 = 37 Then .Btn2_37.Checked = True
                If SmallSize - LowerLimit + 1 = 38 Then .Btn2_38.Checked = True
                If SmallSize - LowerLimit + 1 = 39 Then .Btn2_39.Checked = True
                If SmallSize - LowerLimit + 1 = 40 Then .Btn2_40.Checked = True

            End If

        End With
    End Sub

End Module
