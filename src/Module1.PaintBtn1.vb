Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32.Registry
Partial Module Module1

    ''' <summary>
    ''' Refreshes the first toolbar button's drop-down for the mode named in Btn1's tooltip, after
    ''' matching the six status bar label widths to their buttons. This routine only ever sets
    ''' Visible and Checked to True and never to False. Hiding unused entries and clearing the old
    ''' tick therefore has to happen before it runs. Otherwise entries shown or ticked by an earlier
    ''' mode or an earlier size stay that way.
    ''' </summary>
    Public Sub PaintBtn1()
        ' Each status label takes its button's width so its text lines up under that button. These
        ' six lines run in every mode, before the tooltip is checked. If a button's width changes
        ' later, the labels only follow when this routine is called again.
        frmCyvibex.StatusStrip_Btn1_Label.Width = frmCyvibex.Btn1.Width
        ' The six widths are copied independently, each label from its own button, so their order
        ' does not matter. Btn2 to Btn6 are read here even though the rest of this routine only
        ' changes Btn1's drop-down entries. A button whose width is 0 gives its label a width of 0
        ' as well.
        frmCyvibex.StatusStrip_Btn2_Label.Width = frmCyvibex.Btn2.Width
        frmCyvibex.StatusStrip_Btn3_Label.Width = frmCyvibex.Btn3.Width
        frmCyvibex.StatusStrip_Btn4_Label.Width = frmCyvibex.Btn4.Width
        frmCyvibex.StatusStrip_Btn5_Label.Width = frmCyvibex.Btn5.Width
        frmCyvibex.StatusStrip_Btn6_Label.Width = frmCyvibex.Btn6.Width

        ' The mode comes from an exact match on Btn1's tooltip text, tested in separate If blocks
        ' rather than ElseIf. Only one block can match per call because the tooltip holds a single
        ' string. A tooltip that matches none of the listed texts leaves the drop-down unchanged;
        ' only the label widths above are applied.
        If frmCyvibex.Btn1.ToolTipText = "API Size" Then

                  ' Entries with empty text are not made visible. This lets a list shorter than 44
                  ' sizes fill only the first entries. Skipped entries keep whatever Visible value
                  ' they already had; this code does not hide them.
                  If frmCyvibex.Btn1_1.Text <> "" Then
                  ' In Visual Basic string comparison, a Text of Nothing compares equal to "", so
                  ' an entry whose Text is Nothing is skipped the same way as an empty one. Text
                  ' made only of spaces is not empty, so such an entry is shown as a blank-looking
                  ' item.
                  frmCyvibex.Btn1_1.Visible = True
                  End If
                  ' Each entry is tested on its own, and the pass does not stop at the first empty
                  ' one. If Btn1_2 is empty but Btn1_3 has text, Btn1_3 is still shown, while
                  ' Btn1_2 keeps whatever Visible value it had before.
                  If frmCyvibex.Btn1_2.Text <> "" Then
                  frmCyvibex.Btn1_2.Visible = True
                  End If
                  If frmCyvibex.Btn1_3.Text <> "" Then
                  frmCyvibex.Btn1_3.Visible = True
                  End If
                  If frmCyvibex.Btn1_4.Text <> "" Then
                  frmCyvibex.Btn1_4.Visible = True
                  End If
                  If frmCyvibex.Btn1_5.Text <> "" Then
                  frmCyvibex.Btn1_5.Visible = True
                  End If
                  If frmCyvibex.Btn1_6.Text <> "" Then
                  frmCyvibex.Btn1_6.Visible = True
                  End If
                  If frmCyvibex.Btn1_7.Text <> "" Then
                  frmCyvibex.Btn1_7.Visible = True
                  End If
                  If frmCyvibex.Btn1_8.Text <> "" Then
                  frmCyvibex.Btn1_8.Visible = True
                  End If
                  If frmCyvibex.Btn1_9.Text <> "" Then
                  frmCyvibex.Btn1_9.Visible = True
                  End If
                  If frmCyvibex.Btn1_10.Text <> "" Then
                  frmCyvibex.Btn1_10.Visible = True
                  End If
                  ' Showing an entry never ticks it. Selection is decided only by the positional
                  ' tests after the 44 visibility checks, so the two passes can be edited
                  ' separately as long as both keep the same entry order.
                  If frmCyvibex.Btn1_11.Text <> "" Then
                  frmCyvibex.Btn1_11.Visible = True
                  End If
                  If frmCyvibex.Btn1_12.Text <> "" Then
                  frmCyvibex.Btn1_12.Visible = True
                  End If
                  If frmCyvibex.Btn1_13.Text <> "" Then
                  frmCyvibex.Btn1_13.Visible = True
                  End If
                  If frmCyvibex.Btn1_14.Text <> "" Then
                  frmCyvibex.Btn1_14.Visible = True
                  End If
                  If frmCyvibex.Btn1_15.Text <> "" Then
                  frmCyvibex.Btn1_15.Visible = True
                  End If
                  If frmCyvibex.Btn1_16.Text <> "" Then
                  frmCyvibex.Btn1_16.Visible = True
                  End If
                  If frmCyvibex.Btn1_17.Text <> "" Then
                  frmCyvibex.Btn1_17.Visible = True
                  End If
                  If frmCyvibex.Btn1_18.Text <> "" Then
                  frmCyvibex.Btn1_18.Visible = True
                  End If
                  If frmCyvibex.Btn1_19.Text <> "" Then
                  frmCyvibex.Btn1_19.Visible = True
                  End If
                  If frmCyvibex.Btn1_20.Text <> "" Then
                  frmCyvibex.Btn1_20.Visible = True
                  End If
                  If frmCyvibex.Btn1_21.Text <> "" Then
                  frmCyvibex.Btn1_21.Visible = True
                  End If
                  If frmCyvibex.Btn1_22.Text <> "" Then
                  frmCyvibex.Btn1_22.Visible = True
                  End If
                  If frmCyvibex.Btn1_23.Text <> "" Then
                  frmCyvibex.Btn1_23.Visible = True
                  End If
                  If frmCyvibex.Btn1_24.Text <> "" Then
                  frmCyvibex.Btn1_24.Visible = True
                  End If
                  If frmCyvibex.Btn1_25.Text <> "" Then
                  frmCyvibex.Btn1_25.Visible = True
                  End If
                  If frmCyvibex.Btn1_26.Text <> "" Then
                  frmCyvibex.Btn1_26.Visible = True
                  End If
                  If frmCyvibex.Btn1_27.Text <> "" Then
                  frmCyvibex.Btn1_27.Visible = True
                  End If
                  If frmCyvibex.Btn1_28.Text <> "" Then
                  frmCyvibex.Btn1_28.Visible = True
                  End If
                  If frmCyvibex.Btn1_29.Text <> "" Then
                  frmCyvibex.Btn1_29.Visible = True
                  End If
                  If frmCyvibex.Btn1_30.Text <> "" Then
                  frmCyvibex.Btn1_30.Visible = True
                  End If
                  If frmCyvibex.Btn1_31.Text <> "" Then
                  frmCyvibex.Btn1_31.Visible = True
                  End If
                  If frmCyvibex.Btn1_32.Text <> "" Then
                  frmCyvibex.Btn1_32.Visible = True
                  End If
                  If frmCyvibex.Btn1_33.Text <> "" Then
                  frmCyvibex.Btn1_33.Visible = True
                  End If
                  If frmCyvibex.Btn1_34.Text <> "" Then
                  frmCyvibex.Btn1_34.Visible = True
                  End If
                  If frmCyvibex.Btn1_35.Text <> "" Then
                  frmCyvibex.Btn1_35.Visible = True
                  End If
                  If frmCyvibex.Btn1_36.Text <> "" Then
                  frmCyvibex.Btn1_36.Visible = True
                  End If
                  If frmCyvibex.Btn1_37.Text <> "" Then
                  frmCyvibex.Btn1_37.Visible = True
                  End If
                  If frmCyvibex.Btn1_38.Text <> "" Then
                  frmCyvibex.Btn1_38.Visible = True
                  End If
                  If frmCyvibex.Btn1_39.Text <> "" Then
                  frmCyvibex.Btn1_39.Visible = True
                  End If
                  If frmCyvibex.Btn1_40.Text <> "" Then
                  frmCyvibex.Btn1_40.Visible = True
                  End If
                  If frmCyvibex.Btn1_41.Text <> "" Then
                  frmCyvibex.Btn1_41.Visible = True
                  End If
                  If frmCyvibex.Btn1_42.Text <> "" Then
                  frmCyvibex.Btn1_42.Visible = True
                  End If
                  If frmCyvibex.Btn1_43.Text <> "" Then
                  frmCyvibex.Btn1_43.Visible = True
                  End If
                  ' Entries are addressed by fixed control names rather than by a loop. Extending
                  ' the menu past 44 entries therefore means adding a visibility test to each of
                  ' the three text-checked passes and a tick line to each of the three tick lists.
                  If frmCyvibex.Btn1_44.Text <> "" Then
                  frmCyvibex.Btn1_44.Visible = True
                  End If
                  ' The selected size is found by position, not by text. Entry n is ticked when
                  ' MainSize - MinMainSize + 1 = n. For example, MinMainSize 4 and MainSize 9 give
                  ' 9 - 4 + 1 = 6, so Btn1_6 is ticked. Entry 1 must hold the size that
                  ' MinMainSize stands for, and each later entry the next size in the same order.
                  ' A result below 1 or above 44 ticks nothing.
                  If MainSize - MinMainSize + 1 = 1 Then frmCyvibex.Btn1_1.Checked = True
                  ' The offset expression is evaluated again on every line, and each line compares
                  ' it with a different constant, so this block ticks at most one entry per call.
                  ' With MinMainSize 1, a MainSize of 1 gives 1 and ticks Btn1_1, and a MainSize
                  ' of 44 gives 44 and ticks Btn1_44.
                  If MainSize - MinMainSize + 1 = 2 Then frmCyvibex.Btn1_2.Checked = True
                  ' MinMainSize 0 with MainSize 2 gives 2 - 0 + 1 = 3, which ticks Btn1_3. With a
                  ' MinMainSize of 0, each size value k lands on entry k + 1.
                  If MainSize - MinMainSize + 1 = 3 Then frmCyvibex.Btn1_3.Checked = True
                  If MainSize - MinMainSize + 1 = 4 Then frmCyvibex.Btn1_4.Checked = True
                  If MainSize - MinMainSize + 1 = 5 Then frmCyvibex.Btn1_5.Checked = True
                  If MainSize - MinMainSize + 1 = 6 Then frmCyvibex.Btn1_6.Checked = True
                  If MainSize - MinMainSize + 1 = 7 Then frmCyvibex.Btn1_7.Checked = True
                  If MainSize - MinMainSize + 1 = 8 Then frmCyvibex.Btn1_8.Checked = True
                  ' The tick does not look at the entry's Text. If the offset is 9 but Btn1_9 was
                  ' left empty and hidden by earlier code, Btn1_9 is still ticked, and no visible
                  ' entry shows the selection.
                  If MainSize - MinMainSize + 1 = 9 Then frmCyvibex.Btn1_9.Checked = True
                  If MainSize - MinMainSize + 1 = 10 Then frmCyvibex.Btn1_10.Checked = True
                  If MainSize - MinMainSize + 1 = 11 Then frmCyvibex.Btn1_11.Checked = True
                  If MainSize - MinMainSize + 1 = 12 Then frmCyvibex.Btn1_12.Checked = True
                  If MainSize - MinMainSize + 1 = 13 Then frmCyvibex.Btn1_13.Checked = True
                  If MainSize - MinMainSize + 1 = 14 Then frmCyvibex.Btn1_14.Checked = True
                  If MainSize - MinMainSize + 1 = 15 Then frmCyvibex.Btn1_15.Checked = True
                  If MainSize - MinMainSize + 1 = 16 Then frmCyvibex.Btn1_16.Checked = True
                  If MainSize - MinMainSize + 1 = 17 Then frmCyvibex.Btn1_17.Checked = True
                  If MainSize - MinMainSize + 1 = 18 Then frmCyvibex.Btn1_18.Checked = True
                  If MainSize - MinMainSize + 1 = 19 Then frmCyvibex.Btn1_19.Checked = True
                  If MainSize - MinMainSize + 1 = 20 Then frmCyvibex.Btn1_20.Checked = True
                  If MainSize - MinMainSize + 1 = 21 Then frmCyvibex.Btn1_21.Checked = True
                  If MainSize - MinMainSize + 1 = 22 Then frmCyvibex.Btn1_22.Checked = True
                  If MainSize - MinMainSize + 1 = 23 Then frmCyvibex.Btn1_23.Checked = True
                  ' Only the difference between the two sizes matters. MinMainSize 10 with
                  ' MainSize 33 and MinMainSize 20 with MainSize 43 both give 24, and both tick
                  ' Btn1_24.
                  If MainSize - MinMainSize + 1 = 24 Then frmCyvibex.Btn1_24.Checked = True
                  If MainSize - MinMainSize + 1 = 25 Then frmCyvibex.Btn1_25.Checked = True
                  If MainSize - MinMainSize + 1 = 26 Then frmCyvibex.Btn1_26.Checked = True
                  If MainSize - MinMainSize + 1 = 27 Then frmCyvibex.Btn1_27.Checked = True
                  If MainSize - MinMainSize + 1 = 28 Then frmCyvibex.Btn1_28.Checked = True
                  If MainSize - MinMainSize + 1 = 29 Then frmCyvibex.Btn1_29.Checked = True
                  If MainSize - MinMainSize + 1 = 30 Then frmCyvibex.Btn1_30.Checked = True
                  If MainSize - MinMainSize + 1 = 31 Then frmCyvibex.Btn1_31.Checked = True
                  If MainSize - MinMainSize + 1 = 32 Then frmCyvibex.Btn1_32.Checked = True
                  If MainSize - MinMainSize + 1 = 33 Then frmCyvibex.Btn1_33.Checked = True
                  If MainSize - MinMainSize + 1 = 34 Then frmCyvibex.Btn1_34.Checked = True
                  If MainSize - MinMainSize + 1 = 35 Then frmCyvibex.Btn1_35.Checked = True
                  If MainSize - MinMainSize + 1 = 36 Then frmCyvibex.Btn1_36.Checked = True
                  If MainSize - MinMainSize + 1 = 37 Then frmCyvibex.Btn1_37.Checked = True
                  If MainSize - MinMainSize + 1 = 38 Then frmCyvibex.Btn1_38.Checked = True
                  If MainSize - MinMainSize + 1 = 39 Then frmCyvibex.Btn1_39.Checked = True
                  If MainSize - MinMainSize + 1 = 40 Then frmCyvibex.Btn1_40.Checked = True
                  If MainSize - MinMainSize + 1 = 41 Then frmCyvibex.Btn1_41.Checked = True
                  If MainSize - MinMainSize + 1 = 42 Then frmCyvibex.Btn1_42.Checked = True
                  ' With MinMainSize 5 and MainSize 3, the expression is 3 - 5 + 1 = -1. That
                  ' equals none of the constants 1 to 44, so no entry in this block is ticked.
                  If MainSize - MinMainSize + 1 = 43 Then frmCyvibex.Btn1_43.Checked = True
                  ' Btn1_44 is the last entry handled. A size list longer than 44 has no menu
                  ' entry to show or tick past this point.
                  If MainSize - MinMainSize + 1 = 44 Then frmCyvibex.Btn1_44.Checked = True
        End If
        ' Fluid mode shows the first two entries whatever their text holds. Entries 3 to 44 are
        ' not touched here, so any of them left visible earlier remain visible.
        If frmCyvibex.Btn1.ToolTipText = "Fluid" Then
                      ' Fluid mode skips the empty-text test used by the size and bore modes.
                      ' Entries 1 and 2 appear even when their Text is empty, so they must already
                      ' hold the two fluid names before this call.
                      frmCyvibex.Btn1_1.Visible = True
                      frmCyvibex.Btn1_2.Visible = True
                  ' Only "Water" and "Medium Oil" tick an entry, in entries 1 and 2 respectively.
                  ' Any other Fluid value leaves both unticked. The menu must keep Water first and
                  ' Medium Oil second for the tick to land on the right text.
                  If Fluid = "Water" Then frmCyvibex.Btn1_1.Checked = True
                  ' The two tests are separate If lines, but Fluid holds a single string, so at
                  ' most one of them is true. The match is on the whole string, so a value with
                  ' extra spaces, such as "Water ", matches neither line and both entries stay
                  ' unticked.
                  If Fluid = "Medium Oil" Then frmCyvibex.Btn1_2.Checked = True
        End If
        ' ASME Class mode always shows exactly entries 1 to 7, without checking their text.
        ' Entries 8 to 44 are not touched here.
        If frmCyvibex.Btn1.ToolTipText = "ASME Class" Then
                        ' Unlike the size and bore modes, no entry's Text is tested here. All
                        ' seven entries are shown, so each must already hold a class text in the
                        ' order that the tests below assume, or the menu displays wrong or blank
                        ' items.
                        frmCyvibex.Btn1_1.Visible = True
                        frmCyvibex.Btn1_2.Visible = True
                        frmCyvibex.Btn1_3.Visible = True
                        frmCyvibex.Btn1_4.Visible = True
                        frmCyvibex.Btn1_5.Visible = True
                        frmCyvibex.Btn1_6.Visible = True
                        frmCyvibex.Btn1_7.Visible = True
                  ' Each class string maps to a fixed entry: 150# to entry 1, 300# to 2, 400# to
                  ' 3, 600# to 4, 900# to 5, 1500# to 6 and 2500# to 7. The menu entries must stay
                  ' in this order. Adding or reordering a class means changing these lines and the
                  ' visibility lines above together. The comparison includes the "#" suffix, so a
                  ' value without it ticks nothing.
                  If ASMEClass = "150#" Then frmCyvibex.Btn1_1.Checked = True
                  ' Each class string equals exactly one of the seven literals. For example,
                  ' ASMEClass "300#" ticks Btn1_2 and leaves the other six entries unchanged in
                  ' this block.
                  If ASMEClass = "300#" Then frmCyvibex.Btn1_2.Checked = True
                  If ASMEClass = "400#" Then frmCyvibex.Btn1_3.Checked = True
                  If ASMEClass = "600#" Then frmCyvibex.Btn1_4.Checked = True
                  If ASMEClass = "900#" Then frmCyvibex.Btn1_5.Checked = True
                  If ASMEClass = "1500#" Then frmCyvibex.Btn1_6.Checked = True
                  ' 2500# is the last class tested. Any other text, for example "4500#", leaves
                  ' all seven entries unticked by this block, and any tick left from an earlier
                  ' call stays.
                  If ASMEClass = "2500#" Then frmCyvibex.Btn1_7.Checked = True
        End If
        ' Visibility here follows the same empty-text rule as the size modes. Only the way the
        ' tick is chosen differs.
        If frmCyvibex.Btn1.ToolTipText = "Nominal Bore" Then
                  ' If the loaded bore list fills only the first 20 entries, Btn1_1 to Btn1_20 are
                  ' shown here, and Btn1_21 to Btn1_44 keep their earlier Visible value.
                  If frmCyvibex.Btn1_1.Text <> "" Then
                  frmCyvibex.Btn1_1.Visible = True
                  End If
                  If frmCyvibex.Btn1_2.Text <> "" Then
                  frmCyvibex.Btn1_2.Visible = True
                  End If
                  If frmCyvibex.Btn1_3.Text <> "" Then
                  frmCyvibex.Btn1_3.Visible = True
                  End If
                  If frmCyvibex.Btn1_4.Text <> "" Then
                  frmCyvibex.Btn1_4.Visible = True
                  End If
                  If frmCyvibex.Btn1_5.Text <> "" Then
                  frmCyvibex.Btn1_5.Visible = True
                  End If
                  If frmCyvibex.Btn1_6.Text <> "" Then
                  frmCyvibex.Btn1_6.Visible = True
                  End If
                  If frmCyvibex.Btn1_7.Text <> "" Then
                  frmCyvibex.Btn1_7.Visible = True
                  End If
                  If frmCyvibex.Btn1_8.Text <> "" Then
                  frmCyvibex.Btn1_8.Visible = True
                  End If
                  If frmCyvibex.Btn1_9.Text <> "" Then
                  frmCyvibex.Btn1_9.Visible = True
                  End If
                  If frmCyvibex.Btn1_10.Text <> "" Then
                  frmCyvibex.Btn1_10.Visible = True
                  End If
                  If frmCyvibex.Btn1_11.Text <> "" Then
                  frmCyvibex.Btn1_11.Visible = True
                  End If
                  If frmCyvibex.Btn1_12.Text <> "" Then
                  frmCyvibex.Btn1_12.Visible = True
                  End If
                  If frmCyvibex.Btn1_13.Text <> "" Then
                  frmCyvibex.Btn1_13.Visible = True
                  End If
                  If frmCyvibex.Btn1_14.Text <> "" Then
                  frmCyvibex.Btn1_14.Visible = True
                  End If
                  If frmCyvibex.Btn1_15.Text <> "" Then
                  frmCyvibex.Btn1_15.Visible = True
                  End If
                  If frmCyvibex.Btn1_16.Text <> "" Then
                  frmCyvibex.Btn1_16.Visible = True
                  End If
                  If frmCyvibex.Btn1_17.Text <> "" Then
                  frmCyvibex.Btn1_17.Visible = True
                  End If
                  If frmCyvibex.Btn1_18.Text <> "" Then
                  frmCyvibex.Btn1_18.Visible = True
                  End If
                  If frmCyvibex.Btn1_19.Text <> "" Then
                  frmCyvibex.Btn1_19.Visible = True
                  End If
                  If frmCyvibex.Btn1_20.Text <> "" Then
                  frmCyvibex.Btn1_20.Visible = True
                  End If
                  If frmCyvibex.Btn1_21.Text <> "" Then
                  frmCyvibex.Btn1_21.Visible = True
                  End If
                  If frmCyvibex.Btn1_22.Text <> "" Then
                  frmCyvibex.Btn1_22.Visible = True
                  End If
                  If frmCyvibex.Btn1_23.Text <> "" Then
                  frmCyvibex.Btn1_23.Visible = True
                  End If
                  If frmCyvibex.Btn1_24.Text <> "" Then
                  frmCyvibex.Btn1_24.Visible = True
                  End If
                  If frmCyvibex.Btn1_25.Text <> "" Then
                  frmCyvibex.Btn1_25.Visible = True
                  End If
                  If frmCyvibex.Btn1_26.Text <> "" Then
                  frmCyvibex.Btn1_26.Visible = True
                  End If
                  If frmCyvibex.Btn1_27.Text <> "" Then
                  frmCyvibex.Btn1_27.Visible = True
                  End If
                  If frmCyvibex.Btn1_28.Text <> "" Then
                  frmCyvibex.Btn1_28.Visible = True
                  End If
                  If frmCyvibex.Btn1_29.Text <> "" Then
                  frmCyvibex.Btn1_29.Visible = True
                  End If
                  If frmCyvibex.Btn1_30.Text <> "" Then
                  frmCyvibex.Btn1_30.Visible = True
                  End If
                  If frmCyvibex.Btn1_31.Text <> "" Then
                  frmCyvibex.Btn1_31.Visible = True
                  End If
                  If frmCyvibex.Btn1_32.Text <> "" Then
                  frmCyvibex.Btn1_32.Visible = True
                  End If
                  If frmCyvibex.Btn1_33.Text <> "" Then
                  frmCyvibex.Btn1_33.Visible = True
                  End If
                  If frmCyvibex.Btn1_34.Text <> "" Then
                  frmCyvibex.Btn1_34.Visible = True
                  End If
                  If frmCyvibex.Btn1_35.Text <> "" Then
                  frmCyvibex.Btn1_35.Visible = True
                  End If
                  If frmCyvibex.Btn1_36.Text <> "" Then
                  frmCyvibex.Btn1_36.Visible = True
                  End If
                  If frmCyvibex.Btn1_37.Text <> "" Then
                  frmCyvibex.Btn1_37.Visible = True
                  End If
                  If frmCyvibex.Btn1_38.Text <> "" Then
                  frmCyvibex.Btn1_38.Visible = True
                  End If
                  If frmCyvibex.Btn1_39.Text <> "" Then
                  frmCyvibex.Btn1_39.Visible = True
                  End If
                  If frmCyvibex.Btn1_40.Text <> "" Then
                  frmCyvibex.Btn1_40.Visible = True
                  End If
                  If frmCyvibex.Btn1_41.Text <> "" Then
                  frmCyvibex.Btn1_41.Visible = True
                  End If
                  If frmCyvibex.Btn1_42.Text <> "" Then
                  frmCyvibex.Btn1_42.Visible = True
                  End If
                  If frmCyvibex.Btn1_43.Text <> "" Then
                  frmCyvibex.Btn1_43.Visible = True
                  End If
                  If frmCyvibex.Btn1_44.Text <> "" Then
                  ' A ticked entry's Text equals PipeNominalBore & Inchsign. So when that joined
                  ' string is not empty, any entry ticked below also has non-empty text and was
                  ' made visible by this pass.
                  frmCyvibex.Btn1_44.Visible = True
                  End If
                  ' Nominal bore ticks by text, not by position. Each entry's text is compared
                  ' with PipeNominalBore joined to Inchsign, so entry texts must be built with the
                  ' same number formatting and the same sign. A value that renders differently
                  ' matches nothing and no entry is ticked. All 44 entries are compared, so two
                  ' entries with identical text would both be ticked.
                  If frmCyvibex.Btn1_1.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_1.Checked = True
                  ' The & operator turns each operand into text before joining them. When
                  ' PipeNominalBore holds a number, it is formatted with the current culture, so a
                  ' fractional bore may render with a comma as the decimal separator and then
                  ' match no entry written with a point.
                  If frmCyvibex.Btn1_2.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_2.Checked = True
                  ' The joined string is rebuilt on each of the 44 lines. Nothing between these
                  ' lines changes PipeNominalBore or Inchsign, so every line compares against the
                  ' same value.
                  If frmCyvibex.Btn1_3.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_3.Checked = True
                  If frmCyvibex.Btn1_4.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_4.Checked = True
                  If frmCyvibex.Btn1_5.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_5.Checked = True
                  If frmCyvibex.Btn1_6.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_6.Checked = True
                  If frmCyvibex.Btn1_7.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_7.Checked = True
                  If frmCyvibex.Btn1_8.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_8.Checked = True
                  If frmCyvibex.Btn1_9.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_9.Checked = True
                  If frmCyvibex.Btn1_10.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_10.Checked = True
                  If frmCyvibex.Btn1_11.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_11.Checked = True
                  If frmCyvibex.Btn1_12.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_12.Checked = True
                  If frmCyvibex.Btn1_13.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_13.Checked = True
                  If frmCyvibex.Btn1_14.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_14.Checked = True
                  If frmCyvibex.Btn1_15.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_15.Checked = True
                  If frmCyvibex.Btn1_16.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_16.Checked = True
                  If frmCyvibex.Btn1_17.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_17.Checked = True
                  If frmCyvibex.Btn1_18.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_18.Checked = True
                  If frmCyvibex.Btn1_19.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_19.Checked = True
                  If frmCyvibex.Btn1_20.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_20.Checked = True
                  If frmCyvibex.Btn1_21.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_21.Checked = True
                  If frmCyvibex.Btn1_22.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_22.Checked = True
                  ' MainSize and MinMainSize play no part in this mode. Changing them has no
                  ' effect on which bore entry is ticked, and the tick depends only on the entry
                  ' texts and the joined bore string.
                  If frmCyvibex.Btn1_23.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_23.Checked = True
                  If frmCyvibex.Btn1_24.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_24.Checked = True
                  If frmCyvibex.Btn1_25.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_25.Checked = True
                  If frmCyvibex.Btn1_26.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_26.Checked = True
                  If frmCyvibex.Btn1_27.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_27.Checked = True
                  If frmCyvibex.Btn1_28.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_28.Checked = True
                  If frmCyvibex.Btn1_29.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_29.Checked = True
                  If frmCyvibex.Btn1_30.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_30.Checked = True
                  If frmCyvibex.Btn1_31.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_31.Checked = True
                  If frmCyvibex.Btn1_32.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_32.Checked = True
                  If frmCyvibex.Btn1_33.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_33.Checked = True
                  If frmCyvibex.Btn1_34.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_34.Checked = True
                  If frmCyvibex.Btn1_35.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_35.Checked = True
                  If frmCyvibex.Btn1_36.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_36.Checked = True
                  If frmCyvibex.Btn1_37.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_37.Checked = True
                  If frmCyvibex.Btn1_38.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_38.Checked = True
                  If frmCyvibex.Btn1_39.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_39.Checked = True
                  If frmCyvibex.Btn1_40.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_40.Checked = True
                  If frmCyvibex.Btn1_41.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_41.Checked = True
                  If frmCyvibex.Btn1_42.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_42.Checked = True
                  If frmCyvibex.Btn1_43.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_43.Checked = True
                  ' There is no positional fallback here. A bore whose joined text appears in none
                  ' of the 44 entries leaves every entry as it was, and no out-of-range arithmetic
                  ' is involved.
                  If frmCyvibex.Btn1_44.Text = PipeNominalBore & Inchsign Then frmCyvibex.Btn1_44.Checked = True
        End If
        ' This body is identical to the API Size branch. A change to the size rules has to be made
        ' in both places. Or evaluates both comparisons, and either tooltip text selects this
        ' mode.
        If frmCyvibex.Btn1.ToolTipText = "Size" Or frmCyvibex.Btn1.ToolTipText = "Pipe 1 Size" Then

                  ' The same 44 entries are reused for every mode. Which entries have text depends
                  ' on what was loaded into them before this call, not on anything in this
                  ' routine.
                  If frmCyvibex.Btn1_1.Text <> "" Then
                      ' With text loaded into entries 1 to 12 only, this pass shows Btn1_1 to
                      ' Btn1_12 and leaves Btn1_13 to Btn1_44 with their earlier Visible value.
                      ' Nothing inside this block reads or changes the tooltip, so once entered,
                      ' the pass runs over all 44 entries.
                      frmCyvibex.Btn1_1.Visible = True
                  End If
                  If frmCyvibex.Btn1_2.Text <> "" Then
                      frmCyvibex.Btn1_2.Visible = True
                  End If
                  If frmCyvibex.Btn1_3.Text <> "" Then
                      frmCyvibex.Btn1_3.Visible = True
                  End If
                  If frmCyvibex.Btn1_4.Text <> "" Then
                      frmCyvibex.Btn1_4.Visible = True
                  End If
                  If frmCyvibex.Btn1_5.Text <> "" Then
                      frmCyvibex.Btn1_5.Visible = True
                  End If
                  If frmCyvibex.Btn1_6.Text <> "" Then
                      frmCyvibex.Btn1_6.Visible = True
                  End If
                  If frmCyvibex.Btn1_7.Text <> "" Then
                      frmCyvibex.Btn1_7.Visible = True
                  End If
                  If frmCyvibex.Btn1_8.Text <> "" Then
                      frmCyvibex.Btn1_8.Visible = True
                  End If
                  If frmCyvibex.Btn1_9.Text <> "" Then
                      frmCyvibex.Btn1_9.Visible = True
                  End If
                  If frmCyvibex.Btn1_10.Text <> "" Then
                      frmCyvibex.Btn1_10.Visible = True
                  End If
                  If frmCyvibex.Btn1_11.Text <> "" Then
                      frmCyvibex.Btn1_11.Visible = True
                  End If
                  If frmCyvibex.Btn1_12.Text <> "" Then
                      frmCyvibex.Btn1_12.Visible = True
                  End If
                  If frmCyvibex.Btn1_13.Text <> "" Then
                      frmCyvibex.Btn1_13.Visible = True
                  End If
                  If frmCyvibex.Btn1_14.Text <> "" Then
                      frmCyvibex.Btn1_14.Visible = True
                  End If
                  If frmCyvibex.Btn1_15.Text <> "" Then
                      frmCyvibex.Btn1_15.Visible = True
                  End If
                  If frmCyvibex.Btn1_16.Text <> "" Then
                      frmCyvibex.Btn1_16.Visible = True
                  End If
                  If frmCyvibex.Btn1_17.Text <> "" Then
                      frmCyvibex.Btn1_17.Visible = True
                  End If
                  If frmCyvibex.Btn1_18.Text <> "" Then
                      frmCyvibex.Btn1_18.Visible = True
                  End If
                  If frmCyvibex.Btn1_19.Text <> "" Then
                      frmCyvibex.Btn1_19.Visible = True
                  End If
                  If frmCyvibex.Btn1_20.Text <> "" Then
                      frmCyvibex.Btn1_20.Visible = True
                  End If
                  If frmCyvibex.Btn1_21.Text <> "" Then
                      frmCyvibex.Btn1_21.Visible = True
                  End If
                  If frmCyvibex.Btn1_22.Text <> "" Then
                      frmCyvibex.Btn1_22.Visible = True
                  End If
                  If frmCyvibex.Btn1_23.Text <> "" Then
                      frmCyvibex.Btn1_23.Visible = True
                  End If
                  If frmCyvibex.Btn1_24.Text <> "" Then
                      frmCyvibex.Btn1_24.Visible = True
                  End If
                  If frmCyvibex.Btn1_25.Text <> "" Then
                      frmCyvibex.Btn1_25.Visible = True
                  End If
                  If frmCyvibex.Btn1_26.Text <> "" Then
                      frmCyvibex.Btn1_26.Visible = True
                  End If
                  If frmCyvibex.Btn1_27.Text <> "" Then
                      frmCyvibex.Btn1_27.Visible = True
                  End If
                  If frmCyvibex.Btn1_28.Text <> "" Then
                      frmCyvibex.Btn1_28.Visible = True
                  End If
                  If frmCyvibex.Btn1_29.Text <> "" Then
                      frmCyvibex.Btn1_29.Visible = True
                  End If
                  If frmCyvibex.Btn1_30.Text <> "" Then
                      frmCyvibex.Btn1_30.Visible = True
                  End If
                  If frmCyvibex.Btn1_31.Text <> "" Then
                      frmCyvibex.Btn1_31.Visible = True
                  End If
                  If frmCyvibex.Btn1_32.Text <> "" Then
                      frmCyvibex.Btn1_32.Visible = True
                  End If
                  If frmCyvibex.Btn1_33.Text <> "" Then
                      frmCyvibex.Btn1_33.Visible = True
                  End If
                  If frmCyvibex.Btn1_34.Text <> "" Then
                      frmCyvibex.Btn1_34.Visible = True
                  End If
                  If frmCyvibex.Btn1_35.Text <> "" Then
                      frmCyvibex.Btn1_35.Visible = True
                  End If
                  If frmCyvibex.Btn1_36.Text <> "" Then
                      frmCyvibex.Btn1_36.Visible = True
                  End If
                  If frmCyvibex.Btn1_37.Text <> "" Then
                      frmCyvibex.Btn1_37.Visible = True
                  End If
                  If frmCyvibex.Btn1_38.Text <> "" Then
                      frmCyvibex.Btn1_38.Visible = True
                  End If
                  If frmCyvibex.Btn1_39.Text <> "" Then
                      frmCyvibex.Btn1_39.Visible = True
                  End If
                  If frmCyvibex.Btn1_40.Text <> "" Then
                      frmCyvibex.Btn1_40.Visible = True
                  End If
                  If frmCyvibex.Btn1_41.Text <> "" Then
                      frmCyvibex.Btn1_41.Visible = True
                  End If
                  If frmCyvibex.Btn1_42.Text <> "" Then
                      frmCyvibex.Btn1_42.Visible = True
                  End If
                  If frmCyvibex.Btn1_43.Text <> "" Then
                      frmCyvibex.Btn1_43.Visible = True
                  End If
                  If frmCyvibex.Btn1_44.Text <> "" Then
                      ' After this pass, the shown size entries are exactly those with text, in
                      ' order from Btn1_1 to Btn1_44. The tick list below relies on that same
                      ' order through MainSize - MinMainSize + 1.
                      frmCyvibex.Btn1_44.Visible = True
                  End If

                  ' Same positional rule as the API Size branch: entry n is ticked when MainSize -
                  ' MinMainSize + 1 = n. For example, MinMainSize 2 and MainSize 2 give 2 - 2 + 1
                  ' = 1, so Btn1_1 is ticked. The tick is set whether or not the entry has text. A
                  ' position that lands on an empty entry ticks an item the code above did not
                  ' make visible.
                  If MainSize - MinMainSize + 1 = 1 Then frmCyvibex.Btn1_1.Checked = True
                  ' With MinMainSize 3 and MainSize 4, the expression is 4 - 3 + 1 = 2, so this
                  ' line ticks Btn1_2 and the line before it did nothing.
                  If MainSize - MinMainSize + 1 = 2 Then frmCyvibex.Btn1_2.Checked = True
                  If MainSize - MinMainSize + 1 = 3 Then frmCyvibex.Btn1_3.Checked = True
                  If MainSize - MinMainSize + 1 = 4 Then frmCyvibex.Btn1_4.Checked = True
                  If MainSize - MinMainSize + 1 = 5 Then frmCyvibex.Btn1_5.Checked = True
                  If MainSize - MinMainSize + 1 = 6 Then frmCyvibex.Btn1_6.Checked = True
                  If MainSize - MinMainSize + 1 = 7 Then frmCyvibex.Btn1_7.Checked = True
                  If MainSize - MinMainSize + 1 = 8 Then frmCyvibex.Btn1_8.Checked = True
                  If MainSize - MinMainSize + 1 = 9 Then frmCyvibex.Btn1_9.Checked = True
                  If MainSize - MinMainSize + 1 = 10 Then frmCyvibex.Btn1_10.Checked = True
                  If MainSize - MinMainSize + 1 = 11 Then frmCyvibex.Btn1_11.Checked = True
                  If MainSize - MinMainSize + 1 = 12 Then frmCyvibex.Btn1_12.Checked = True
                  If MainSize - MinMainSize + 1 = 13 Then frmCyvibex.Btn1_13.Checked = True
                  If MainSize - MinMainSize + 1 = 14 Then frmCyvibex.Btn1_14.Checked = True
                  If MainSize - MinMainSize + 1 = 15 Then frmCyvibex.Btn1_15.Checked = True
                  If MainSize - MinMainSize + 1 = 16 Then frmCyvibex.Btn1_16.Checked = True
                  ' Any MainSize that is 16 above MinMainSize lands here. For example, MinMainSize
                  ' 10 with MainSize 26 gives 26 - 10 + 1 = 17 and ticks Btn1_17.
                  If MainSize - MinMainSize + 1 = 17 Then frmCyvibex.Btn1_17.Checked = True
                  If MainSize - MinMainSize + 1 = 18 Then frmCyvibex.Btn1_18.Checked = True
                  If MainSize - MinMainSize + 1 = 19 Then frmCyvibex.Btn1_19.Checked = True
                  If MainSize - MinMainSize + 1 = 20 Then frmCyvibex.Btn1_20.Checked = True
                  If MainSize - MinMainSize + 1 = 21 Then frmCyvibex.Btn1_21.Checked = True
                  If MainSize - MinMainSize + 1 = 22 Then frmCyvibex.Btn1_22.Checked = True
                  If MainSize - MinMainSize + 1 = 23 Then frmCyvibex.Btn1_23.Checked = True
                  If MainSize - MinMainSize + 1 = 24 Then frmCyvibex.Btn1_24.Checked = True
                  If MainSize - MinMainSize + 1 = 25 Then frmCyvibex.Btn1_25.Checked = True
                  If MainSize - MinMainSize + 1 = 26 Then frmCyvibex.Btn1_26.Checked = True
                  If MainSize - MinMainSize + 1 = 27 Then frmCyvibex.Btn1_27.Checked = True
                  If MainSize - MinMainSize + 1 = 28 Then frmCyvibex.Btn1_28.Checked = True
                  If MainSize - MinMainSize + 1 = 29 Then frmCyvibex.Btn1_29.Checked = True
                  If MainSize - MinMainSize + 1 = 30 Then frmCyvibex.Btn1_30.Checked = True
                  If MainSize - MinMainSize + 1 = 31 Then frmCyvibex.Btn1_31.Checked = True
                  If MainSize - MinMainSize + 1 = 32 Then frmCyvibex.Btn1_32.Checked = True
                  If MainSize - MinMainSize + 1 = 33 Then frmCyvibex.Btn1_33.Checked = True
                  If MainSize - MinMainSize + 1 = 34 Then frmCyvibex.Btn1_34.Checked = True
                  If MainSize - MinMainSize + 1 = 35 Then frmCyvibex.Btn1_35.Checked = True
                  If MainSize - MinMainSize + 1 = 36 Then frmCyvibex.Btn1_36.Checked = True
                  If MainSize - MinMainSize + 1 = 37 Then frmCyvibex.Btn1_37.Checked = True
                  If MainSize - MinMainSize + 1 = 38 Then frmCyvibex.Btn1_38.Checked = True
                  If MainSize - MinMainSize + 1 = 39 Then frmCyvibex.Btn1_39.Checked = True
                  If MainSize - MinMainSize + 1 = 40 Then frmCyvibex.Btn1_40.Checked = True
                  If MainSize - MinMainSize + 1 = 41 Then frmCyvibex.Btn1_41.Checked = True
                  If MainSize - MinMainSize + 1 = 42 Then frmCyvibex.Btn1_42.Checked = True
                  If MainSize - MinMainSize + 1 = 43 Then frmCyvibex.Btn1_43.Checked = True
                  ' MinMainSize 1 with MainSize 44 reaches this last line. MainSize 45 with the
                  ' same MinMainSize gives 45, which no line compares against, so nothing in this
                  ' block is ticked.
                  If MainSize - MinMainSize + 1 = 44 Then frmCyvibex.Btn1_44.Checked = True
        End If


    End Sub

End Module
